<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Odd1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TextBox151 = New System.Windows.Forms.TextBox()
        Me.TextBox150 = New System.Windows.Forms.TextBox()
        Me.TextBox149 = New System.Windows.Forms.TextBox()
        Me.TextBox148 = New System.Windows.Forms.TextBox()
        Me.TextBox147 = New System.Windows.Forms.TextBox()
        Me.TextBox146 = New System.Windows.Forms.TextBox()
        Me.TextBox145 = New System.Windows.Forms.TextBox()
        Me.TextBox144 = New System.Windows.Forms.TextBox()
        Me.TextBox143 = New System.Windows.Forms.TextBox()
        Me.TextBox142 = New System.Windows.Forms.TextBox()
        Me.TextBox141 = New System.Windows.Forms.TextBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.LabelJazyk = New System.Windows.Forms.Label()
        Me.lblSkola = New System.Windows.Forms.Label()
        Me.cmdJazykyZapis = New System.Windows.Forms.Button()
        Me.cmbJazykyZapis = New System.Windows.Forms.ComboBox()
        Me.cmdJazykyOprava = New System.Windows.Forms.Button()
        Me.cmbJazykyOprava = New System.Windows.Forms.ComboBox()
        Me.cmdZapis = New System.Windows.Forms.Button()
        Me.cmdKontrola = New System.Windows.Forms.Button()
        Me.cmdCancel1 = New System.Windows.Forms.Button()
        Me.cmdVymazJazyk = New System.Windows.Forms.Button()
        Me.cmdZapisKS = New System.Windows.Forms.Button()
        Me.cmdKontrolaKS = New System.Windows.Forms.Button()
        Me.cmdCancel11 = New System.Windows.Forms.Button()
        Me.cmdNulujKS = New System.Windows.Forms.Button()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ErrorProvider2 = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TextBox151
        '
        Me.TextBox151.Location = New System.Drawing.Point(935, 182)
        Me.TextBox151.Name = "TextBox151"
        Me.TextBox151.Size = New System.Drawing.Size(62, 21)
        Me.TextBox151.TabIndex = 80
        Me.TextBox151.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox150
        '
        Me.TextBox150.Location = New System.Drawing.Point(865, 182)
        Me.TextBox150.Name = "TextBox150"
        Me.TextBox150.Size = New System.Drawing.Size(62, 21)
        Me.TextBox150.TabIndex = 79
        Me.TextBox150.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox149
        '
        Me.TextBox149.Location = New System.Drawing.Point(795, 182)
        Me.TextBox149.Name = "TextBox149"
        Me.TextBox149.Size = New System.Drawing.Size(62, 21)
        Me.TextBox149.TabIndex = 78
        Me.TextBox149.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox148
        '
        Me.TextBox148.Location = New System.Drawing.Point(725, 182)
        Me.TextBox148.Name = "TextBox148"
        Me.TextBox148.Size = New System.Drawing.Size(62, 21)
        Me.TextBox148.TabIndex = 77
        Me.TextBox148.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox147
        '
        Me.TextBox147.Location = New System.Drawing.Point(655, 182)
        Me.TextBox147.Name = "TextBox147"
        Me.TextBox147.Size = New System.Drawing.Size(62, 21)
        Me.TextBox147.TabIndex = 76
        Me.TextBox147.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox146
        '
        Me.TextBox146.Location = New System.Drawing.Point(585, 182)
        Me.TextBox146.Name = "TextBox146"
        Me.TextBox146.Size = New System.Drawing.Size(62, 21)
        Me.TextBox146.TabIndex = 75
        Me.TextBox146.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox145
        '
        Me.TextBox145.Location = New System.Drawing.Point(515, 182)
        Me.TextBox145.Name = "TextBox145"
        Me.TextBox145.Size = New System.Drawing.Size(62, 21)
        Me.TextBox145.TabIndex = 74
        Me.TextBox145.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox144
        '
        Me.TextBox144.Location = New System.Drawing.Point(445, 182)
        Me.TextBox144.Name = "TextBox144"
        Me.TextBox144.Size = New System.Drawing.Size(62, 21)
        Me.TextBox144.TabIndex = 73
        Me.TextBox144.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox143
        '
        Me.TextBox143.Location = New System.Drawing.Point(375, 182)
        Me.TextBox143.Name = "TextBox143"
        Me.TextBox143.Size = New System.Drawing.Size(62, 21)
        Me.TextBox143.TabIndex = 72
        Me.TextBox143.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox142
        '
        Me.TextBox142.Location = New System.Drawing.Point(305, 182)
        Me.TextBox142.Name = "TextBox142"
        Me.TextBox142.Size = New System.Drawing.Size(62, 21)
        Me.TextBox142.TabIndex = 71
        Me.TextBox142.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox141
        '
        Me.TextBox141.Location = New System.Drawing.Point(235, 182)
        Me.TextBox141.Name = "TextBox141"
        Me.TextBox141.Size = New System.Drawing.Size(62, 21)
        Me.TextBox141.TabIndex = 70
        Me.TextBox141.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(935, 152)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(62, 21)
        Me.TextBox11.TabIndex = 69
        Me.TextBox11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(865, 152)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(62, 21)
        Me.TextBox10.TabIndex = 68
        Me.TextBox10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(795, 152)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(62, 21)
        Me.TextBox9.TabIndex = 67
        Me.TextBox9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(725, 152)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(62, 21)
        Me.TextBox8.TabIndex = 66
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(655, 152)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(62, 21)
        Me.TextBox7.TabIndex = 65
        Me.TextBox7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(585, 152)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(62, 21)
        Me.TextBox6.TabIndex = 64
        Me.TextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(515, 152)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(62, 21)
        Me.TextBox5.TabIndex = 63
        Me.TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(445, 152)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(62, 21)
        Me.TextBox4.TabIndex = 62
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(375, 152)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(62, 21)
        Me.TextBox3.TabIndex = 61
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(305, 152)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(62, 21)
        Me.TextBox2.TabIndex = 60
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(235, 152)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(62, 21)
        Me.TextBox1.TabIndex = 59
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(20, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(600, 18)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "I. Poslucháči podľa jazyka a stupňa náročnosti jazykového vzdelania"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(235, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(202, 34)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Základné kurzy A1 - A2"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.Location = New System.Drawing.Point(445, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(202, 34)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Stredné kurzy B1 - B2"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.Location = New System.Drawing.Point(655, 60)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(202, 34)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Vyššie kurzy B2 - C1"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.Location = New System.Drawing.Point(865, 60)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(132, 34)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Špecializovaný kurz pre absolventov stredných škôl"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.Location = New System.Drawing.Point(235, 96)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(62, 30)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "počet kurzov"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7.Location = New System.Drawing.Point(305, 96)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(62, 30)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "poslucháči spolu"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label8.Location = New System.Drawing.Point(375, 96)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(62, 30)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "z toho žiaci ZŠ a SŠ"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label9.Location = New System.Drawing.Point(445, 96)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(62, 30)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "počet kurzov"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label10.Location = New System.Drawing.Point(515, 96)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(62, 30)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "poslucháči spolu"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label11.Location = New System.Drawing.Point(585, 96)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(62, 30)
        Me.Label11.TabIndex = 11
        Me.Label11.Text = "z toho žiaci ZŠ a SŠ"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label12.Location = New System.Drawing.Point(655, 96)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(62, 30)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "počet kurzov"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label13.Location = New System.Drawing.Point(725, 96)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(62, 30)
        Me.Label13.TabIndex = 13
        Me.Label13.Text = "poslucháči spolu"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label14.Location = New System.Drawing.Point(795, 96)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(62, 30)
        Me.Label14.TabIndex = 14
        Me.Label14.Text = "z toho žiaci ZŠ a SŠ"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label15.Location = New System.Drawing.Point(865, 96)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(62, 30)
        Me.Label15.TabIndex = 15
        Me.Label15.Text = "kurzy"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label16.Location = New System.Drawing.Point(935, 96)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(62, 30)
        Me.Label16.TabIndex = 16
        Me.Label16.Text = "poslucháči"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label17.Location = New System.Drawing.Point(20, 110)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(150, 16)
        Me.Label17.TabIndex = 17
        Me.Label17.Text = "Cudzí jazyk"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label18.Location = New System.Drawing.Point(175, 110)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(50, 16)
        Me.Label18.TabIndex = 18
        Me.Label18.Text = "I.r."
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label19.Location = New System.Drawing.Point(20, 185)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(150, 16)
        Me.Label19.TabIndex = 19
        Me.Label19.Text = "Kontrolný súčet"
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label20.Location = New System.Drawing.Point(175, 185)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(50, 16)
        Me.Label20.TabIndex = 20
        Me.Label20.Text = "0116"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label21.Location = New System.Drawing.Point(235, 130)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(62, 16)
        Me.Label21.TabIndex = 234
        Me.Label21.Text = "2"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label22.Location = New System.Drawing.Point(305, 130)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(62, 16)
        Me.Label22.TabIndex = 235
        Me.Label22.Text = "3"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label23.Location = New System.Drawing.Point(375, 130)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(62, 16)
        Me.Label23.TabIndex = 236
        Me.Label23.Text = "4"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label24.Location = New System.Drawing.Point(445, 130)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(62, 16)
        Me.Label24.TabIndex = 237
        Me.Label24.Text = "5"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label25.Location = New System.Drawing.Point(515, 130)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(62, 16)
        Me.Label25.TabIndex = 238
        Me.Label25.Text = "6"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label26.Location = New System.Drawing.Point(585, 130)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(62, 16)
        Me.Label26.TabIndex = 239
        Me.Label26.Text = "7"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label27.Location = New System.Drawing.Point(655, 130)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(62, 16)
        Me.Label27.TabIndex = 240
        Me.Label27.Text = "8"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label28.Location = New System.Drawing.Point(725, 130)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(62, 16)
        Me.Label28.TabIndex = 241
        Me.Label28.Text = "9"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label29.Location = New System.Drawing.Point(795, 130)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(62, 16)
        Me.Label29.TabIndex = 242
        Me.Label29.Text = "10"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label30.Location = New System.Drawing.Point(865, 130)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(62, 16)
        Me.Label30.TabIndex = 243
        Me.Label30.Text = "11"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label31.Location = New System.Drawing.Point(935, 130)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(62, 16)
        Me.Label31.TabIndex = 244
        Me.Label31.Text = "12"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelJazyk
        '
        Me.LabelJazyk.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelJazyk.Location = New System.Drawing.Point(20, 155)
        Me.LabelJazyk.Name = "LabelJazyk"
        Me.LabelJazyk.Size = New System.Drawing.Size(205, 16)
        Me.LabelJazyk.TabIndex = 21
        '
        'lblSkola
        '
        Me.lblSkola.AutoSize = True
        Me.lblSkola.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblSkola.Location = New System.Drawing.Point(20, 10)
        Me.lblSkola.Name = "lblSkola"
        Me.lblSkola.Size = New System.Drawing.Size(0, 16)
        Me.lblSkola.TabIndex = 0
        '
        'cmdJazykyZapis
        '
        Me.cmdJazykyZapis.Location = New System.Drawing.Point(20, 220)
        Me.cmdJazykyZapis.Name = "cmdJazykyZapis"
        Me.cmdJazykyZapis.Size = New System.Drawing.Size(130, 26)
        Me.cmdJazykyZapis.TabIndex = 50
        Me.cmdJazykyZapis.Text = "Zápis jazyka"
        Me.cmdJazykyZapis.UseVisualStyleBackColor = True
        '
        'cmbJazykyZapis
        '
        Me.cmbJazykyZapis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbJazykyZapis.Location = New System.Drawing.Point(155, 222)
        Me.cmbJazykyZapis.Name = "cmbJazykyZapis"
        Me.cmbJazykyZapis.Size = New System.Drawing.Size(200, 22)
        Me.cmbJazykyZapis.TabIndex = 51
        '
        'cmdJazykyOprava
        '
        Me.cmdJazykyOprava.Location = New System.Drawing.Point(380, 220)
        Me.cmdJazykyOprava.Name = "cmdJazykyOprava"
        Me.cmdJazykyOprava.Size = New System.Drawing.Size(130, 26)
        Me.cmdJazykyOprava.TabIndex = 52
        Me.cmdJazykyOprava.Text = "Oprava jazyka"
        Me.cmdJazykyOprava.UseVisualStyleBackColor = True
        '
        'cmbJazykyOprava
        '
        Me.cmbJazykyOprava.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbJazykyOprava.Location = New System.Drawing.Point(515, 222)
        Me.cmbJazykyOprava.Name = "cmbJazykyOprava"
        Me.cmbJazykyOprava.Size = New System.Drawing.Size(200, 22)
        Me.cmbJazykyOprava.TabIndex = 53
        '
        'cmdZapis
        '
        Me.cmdZapis.Location = New System.Drawing.Point(20, 255)
        Me.cmdZapis.Name = "cmdZapis"
        Me.cmdZapis.Size = New System.Drawing.Size(100, 26)
        Me.cmdZapis.TabIndex = 81
        Me.cmdZapis.Text = "Zápis"
        Me.cmdZapis.UseVisualStyleBackColor = True
        '
        'cmdKontrola
        '
        Me.cmdKontrola.Location = New System.Drawing.Point(125, 255)
        Me.cmdKontrola.Name = "cmdKontrola"
        Me.cmdKontrola.Size = New System.Drawing.Size(100, 26)
        Me.cmdKontrola.TabIndex = 82
        Me.cmdKontrola.Text = "Kontrola"
        Me.cmdKontrola.UseVisualStyleBackColor = True
        '
        'cmdCancel1
        '
        Me.cmdCancel1.Location = New System.Drawing.Point(230, 255)
        Me.cmdCancel1.Name = "cmdCancel1"
        Me.cmdCancel1.Size = New System.Drawing.Size(100, 26)
        Me.cmdCancel1.TabIndex = 83
        Me.cmdCancel1.Text = "Zrušiť"
        Me.cmdCancel1.UseVisualStyleBackColor = True
        '
        'cmdVymazJazyk
        '
        Me.cmdVymazJazyk.Location = New System.Drawing.Point(335, 255)
        Me.cmdVymazJazyk.Name = "cmdVymazJazyk"
        Me.cmdVymazJazyk.Size = New System.Drawing.Size(100, 26)
        Me.cmdVymazJazyk.TabIndex = 84
        Me.cmdVymazJazyk.Text = "Výmaz jazyka"
        Me.cmdVymazJazyk.UseVisualStyleBackColor = True
        '
        'cmdZapisKS
        '
        Me.cmdZapisKS.Location = New System.Drawing.Point(520, 255)
        Me.cmdZapisKS.Name = "cmdZapisKS"
        Me.cmdZapisKS.Size = New System.Drawing.Size(100, 26)
        Me.cmdZapisKS.TabIndex = 85
        Me.cmdZapisKS.Text = "Zápis KS"
        Me.cmdZapisKS.UseVisualStyleBackColor = True
        '
        'cmdKontrolaKS
        '
        Me.cmdKontrolaKS.Location = New System.Drawing.Point(625, 255)
        Me.cmdKontrolaKS.Name = "cmdKontrolaKS"
        Me.cmdKontrolaKS.Size = New System.Drawing.Size(100, 26)
        Me.cmdKontrolaKS.TabIndex = 86
        Me.cmdKontrolaKS.Text = "Kontrola KS"
        Me.cmdKontrolaKS.UseVisualStyleBackColor = True
        '
        'cmdCancel11
        '
        Me.cmdCancel11.Location = New System.Drawing.Point(730, 255)
        Me.cmdCancel11.Name = "cmdCancel11"
        Me.cmdCancel11.Size = New System.Drawing.Size(100, 26)
        Me.cmdCancel11.TabIndex = 87
        Me.cmdCancel11.Text = "Zrušiť KS"
        Me.cmdCancel11.UseVisualStyleBackColor = True
        '
        'cmdNulujKS
        '
        Me.cmdNulujKS.Location = New System.Drawing.Point(835, 255)
        Me.cmdNulujKS.Name = "cmdNulujKS"
        Me.cmdNulujKS.Size = New System.Drawing.Size(100, 26)
        Me.cmdNulujKS.TabIndex = 88
        Me.cmdNulujKS.Text = "Nulovanie KS"
        Me.cmdNulujKS.UseVisualStyleBackColor = True
        '
        'Column1
        '
        Me.Column1.HeaderText = "Jazyk"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 150
        '
        'Column2
        '
        Me.Column2.HeaderText = "I.r."
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 45
        '
        'Column3
        '
        Me.Column3.HeaderText = "2"
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 60
        '
        'Column4
        '
        Me.Column4.HeaderText = "3"
        Me.Column4.Name = "Column4"
        Me.Column4.Width = 60
        '
        'Column5
        '
        Me.Column5.HeaderText = "4"
        Me.Column5.Name = "Column5"
        Me.Column5.Width = 60
        '
        'Column6
        '
        Me.Column6.HeaderText = "5"
        Me.Column6.Name = "Column6"
        Me.Column6.Width = 60
        '
        'Column7
        '
        Me.Column7.HeaderText = "6"
        Me.Column7.Name = "Column7"
        Me.Column7.Width = 60
        '
        'Column8
        '
        Me.Column8.HeaderText = "7"
        Me.Column8.Name = "Column8"
        Me.Column8.Width = 60
        '
        'Column9
        '
        Me.Column9.HeaderText = "8"
        Me.Column9.Name = "Column9"
        Me.Column9.Width = 60
        '
        'Column10
        '
        Me.Column10.HeaderText = "9"
        Me.Column10.Name = "Column10"
        Me.Column10.Width = 60
        '
        'Column11
        '
        Me.Column11.HeaderText = "10"
        Me.Column11.Name = "Column11"
        Me.Column11.Width = 60
        '
        'Column12
        '
        Me.Column12.HeaderText = "11"
        Me.Column12.Name = "Column12"
        Me.Column12.Width = 60
        '
        'Column13
        '
        Me.Column13.HeaderText = "12"
        Me.Column13.Name = "Column13"
        Me.Column13.Width = 60
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column8, Me.Column9, Me.Column10, Me.Column11, Me.Column12, Me.Column13})
        Me.DataGridView1.Location = New System.Drawing.Point(20, 295)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.Size = New System.Drawing.Size(977, 200)
        Me.DataGridView1.TabIndex = 89
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(859, 510)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(138, 26)
        Me.cmdCancel.TabIndex = 90
        Me.cmdCancel.Text = "Naspäť"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'ErrorProvider2
        '
        Me.ErrorProvider2.ContainerControl = Me
        '
        'Odd1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1020, 550)
        Me.Controls.Add(Me.TextBox151)
        Me.Controls.Add(Me.TextBox150)
        Me.Controls.Add(Me.TextBox149)
        Me.Controls.Add(Me.TextBox148)
        Me.Controls.Add(Me.TextBox147)
        Me.Controls.Add(Me.TextBox146)
        Me.Controls.Add(Me.TextBox145)
        Me.Controls.Add(Me.TextBox144)
        Me.Controls.Add(Me.TextBox143)
        Me.Controls.Add(Me.TextBox142)
        Me.Controls.Add(Me.TextBox141)
        Me.Controls.Add(Me.TextBox11)
        Me.Controls.Add(Me.TextBox10)
        Me.Controls.Add(Me.TextBox9)
        Me.Controls.Add(Me.TextBox8)
        Me.Controls.Add(Me.TextBox7)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.LabelJazyk)
        Me.Controls.Add(Me.lblSkola)
        Me.Controls.Add(Me.cmdJazykyZapis)
        Me.Controls.Add(Me.cmbJazykyZapis)
        Me.Controls.Add(Me.cmdJazykyOprava)
        Me.Controls.Add(Me.cmbJazykyOprava)
        Me.Controls.Add(Me.cmdZapis)
        Me.Controls.Add(Me.cmdKontrola)
        Me.Controls.Add(Me.cmdCancel1)
        Me.Controls.Add(Me.cmdVymazJazyk)
        Me.Controls.Add(Me.cmdZapisKS)
        Me.Controls.Add(Me.cmdKontrolaKS)
        Me.Controls.Add(Me.cmdCancel11)
        Me.Controls.Add(Me.cmdNulujKS)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Name = "Odd1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "I. Poslucháči podľa jazyka a stupňa náročnosti jazykového vzdelania"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox151 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox150 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox149 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox148 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox147 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox146 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox145 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox144 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox143 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox142 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox141 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents LabelJazyk As System.Windows.Forms.Label
    Friend WithEvents lblSkola As System.Windows.Forms.Label
    Friend WithEvents cmdJazykyZapis As System.Windows.Forms.Button
    Friend WithEvents cmbJazykyZapis As System.Windows.Forms.ComboBox
    Friend WithEvents cmdJazykyOprava As System.Windows.Forms.Button
    Friend WithEvents cmbJazykyOprava As System.Windows.Forms.ComboBox
    Friend WithEvents cmdZapis As System.Windows.Forms.Button
    Friend WithEvents cmdKontrola As System.Windows.Forms.Button
    Friend WithEvents cmdCancel1 As System.Windows.Forms.Button
    Friend WithEvents cmdVymazJazyk As System.Windows.Forms.Button
    Friend WithEvents cmdZapisKS As System.Windows.Forms.Button
    Friend WithEvents cmdKontrolaKS As System.Windows.Forms.Button
    Friend WithEvents cmdCancel11 As System.Windows.Forms.Button
    Friend WithEvents cmdNulujKS As System.Windows.Forms.Button
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents ErrorProvider2 As System.Windows.Forms.ErrorProvider
End Class
