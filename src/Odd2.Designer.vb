<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Odd2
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
        Me.lblSkola = New System.Windows.Forms.Label()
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
        Me.LabelJazyk = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.cmdJazykyZapis = New System.Windows.Forms.Button()
        Me.cmbJazykyZapis = New System.Windows.Forms.ComboBox()
        Me.cmdJazykyOprava = New System.Windows.Forms.Button()
        Me.cmbJazykyOprava = New System.Windows.Forms.ComboBox()
        Me.cmdZapis = New System.Windows.Forms.Button()
        Me.cmdKontrola = New System.Windows.Forms.Button()
        Me.cmdCancel1 = New System.Windows.Forms.Button()
        Me.cmdVymazJazyk = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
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
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.TextBox141 = New System.Windows.Forms.TextBox()
        Me.TextBox142 = New System.Windows.Forms.TextBox()
        Me.TextBox143 = New System.Windows.Forms.TextBox()
        Me.TextBox144 = New System.Windows.Forms.TextBox()
        Me.TextBox145 = New System.Windows.Forms.TextBox()
        Me.TextBox146 = New System.Windows.Forms.TextBox()
        Me.TextBox147 = New System.Windows.Forms.TextBox()
        Me.TextBox148 = New System.Windows.Forms.TextBox()
        Me.TextBox149 = New System.Windows.Forms.TextBox()
        Me.TextBox150 = New System.Windows.Forms.TextBox()
        Me.TextBox151 = New System.Windows.Forms.TextBox()
        Me.TextBox152 = New System.Windows.Forms.TextBox()
        Me.TextBox153 = New System.Windows.Forms.TextBox()
        Me.TextBox154 = New System.Windows.Forms.TextBox()
        Me.cmdZapisKS = New System.Windows.Forms.Button()
        Me.cmdKontrolaKS = New System.Windows.Forms.Button()
        Me.cmdCancel11 = New System.Windows.Forms.Button()
        Me.cmdNulujKS = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ErrorProvider2 = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblSkola
        '
        Me.lblSkola.AutoSize = True
        Me.lblSkola.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblSkola.Location = New System.Drawing.Point(10, 8)
        Me.lblSkola.Name = "lblSkola"
        Me.lblSkola.Size = New System.Drawing.Size(0, 16)
        Me.lblSkola.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(420, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "II. Poslucháči v konverzačných a prípravných kurzoch podľa jazyka"
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Location = New System.Drawing.Point(10, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(171, 79)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Cudzí jazyk"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Location = New System.Drawing.Point(180, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 79)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "I.r."
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Location = New System.Drawing.Point(225, 58)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(221, 27)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Konverzačné kurzy nadväzujúce na"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Location = New System.Drawing.Point(445, 58)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(441, 27)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Prípravné kurzy na štátne jazykové skúšky"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Location = New System.Drawing.Point(885, 58)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 53)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Špeciálny kurz"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Location = New System.Drawing.Point(225, 84)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(111, 27)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "základné kurzy"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Location = New System.Drawing.Point(335, 84)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(111, 27)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "stredné kurzy"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Location = New System.Drawing.Point(445, 84)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(111, 27)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "základné B2"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Location = New System.Drawing.Point(555, 84)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(111, 27)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "odborné C1"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Location = New System.Drawing.Point(665, 84)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(111, 27)
        Me.Label11.TabIndex = 11
        Me.Label11.Text = "všeobecné C1"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Location = New System.Drawing.Point(775, 84)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(111, 27)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "špeciálne C2"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Location = New System.Drawing.Point(225, 110)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(56, 27)
        Me.Label13.TabIndex = 13
        Me.Label13.Text = "kurzy"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Location = New System.Drawing.Point(280, 110)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(56, 27)
        Me.Label14.TabIndex = 14
        Me.Label14.Text = "poslu-" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "cháči"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Location = New System.Drawing.Point(335, 110)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(56, 27)
        Me.Label15.TabIndex = 15
        Me.Label15.Text = "kurzy"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.Location = New System.Drawing.Point(390, 110)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(56, 27)
        Me.Label16.TabIndex = 16
        Me.Label16.Text = "poslu-" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "cháči"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.Location = New System.Drawing.Point(445, 110)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(56, 27)
        Me.Label17.TabIndex = 17
        Me.Label17.Text = "kurzy"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.Location = New System.Drawing.Point(500, 110)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(56, 27)
        Me.Label18.TabIndex = 18
        Me.Label18.Text = "poslu-" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "cháči"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Location = New System.Drawing.Point(555, 110)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(56, 27)
        Me.Label19.TabIndex = 19
        Me.Label19.Text = "kurzy"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.Location = New System.Drawing.Point(610, 110)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(56, 27)
        Me.Label20.TabIndex = 20
        Me.Label20.Text = "poslu-" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "cháči"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.Location = New System.Drawing.Point(665, 110)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(56, 27)
        Me.Label21.TabIndex = 21
        Me.Label21.Text = "kurzy"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.Location = New System.Drawing.Point(720, 110)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(56, 27)
        Me.Label22.TabIndex = 22
        Me.Label22.Text = "poslu-" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "cháči"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.Location = New System.Drawing.Point(775, 110)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(56, 27)
        Me.Label23.TabIndex = 23
        Me.Label23.Text = "kurzy"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.Location = New System.Drawing.Point(830, 110)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(56, 27)
        Me.Label24.TabIndex = 24
        Me.Label24.Text = "poslu-" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "cháči"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.Location = New System.Drawing.Point(885, 110)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(56, 27)
        Me.Label25.TabIndex = 25
        Me.Label25.Text = "kurzy"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label26
        '
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label26.Location = New System.Drawing.Point(940, 110)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(55, 27)
        Me.Label26.TabIndex = 26
        Me.Label26.Text = "poslu-" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "cháči"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelJazyk
        '
        Me.LabelJazyk.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelJazyk.Location = New System.Drawing.Point(10, 142)
        Me.LabelJazyk.Name = "LabelJazyk"
        Me.LabelJazyk.Size = New System.Drawing.Size(170, 22)
        Me.LabelJazyk.TabIndex = 27
        Me.LabelJazyk.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(180, 142)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(45, 22)
        Me.Label27.TabIndex = 28
        Me.Label27.Text = "0200"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(226, 142)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(37, 21)
        Me.TextBox1.TabIndex = 59
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(281, 142)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(37, 21)
        Me.TextBox2.TabIndex = 60
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(336, 142)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(37, 21)
        Me.TextBox3.TabIndex = 61
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(391, 142)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(37, 21)
        Me.TextBox4.TabIndex = 62
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(446, 142)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(37, 21)
        Me.TextBox5.TabIndex = 63
        Me.TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(501, 142)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(37, 21)
        Me.TextBox6.TabIndex = 64
        Me.TextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(556, 142)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(37, 21)
        Me.TextBox7.TabIndex = 65
        Me.TextBox7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(611, 142)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(37, 21)
        Me.TextBox8.TabIndex = 66
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(666, 142)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(37, 21)
        Me.TextBox9.TabIndex = 67
        Me.TextBox9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(721, 142)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(37, 21)
        Me.TextBox10.TabIndex = 68
        Me.TextBox10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(776, 142)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(37, 21)
        Me.TextBox11.TabIndex = 69
        Me.TextBox11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(831, 142)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(37, 21)
        Me.TextBox12.TabIndex = 70
        Me.TextBox12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(886, 142)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(37, 21)
        Me.TextBox13.TabIndex = 71
        Me.TextBox13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(941, 142)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(37, 21)
        Me.TextBox14.TabIndex = 72
        Me.TextBox14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdJazykyZapis
        '
        Me.cmdJazykyZapis.Location = New System.Drawing.Point(10, 172)
        Me.cmdJazykyZapis.Name = "cmdJazykyZapis"
        Me.cmdJazykyZapis.Size = New System.Drawing.Size(130, 24)
        Me.cmdJazykyZapis.TabIndex = 50
        Me.cmdJazykyZapis.Text = "Zápis nového jazyka"
        Me.cmdJazykyZapis.UseVisualStyleBackColor = True
        '
        'cmbJazykyZapis
        '
        Me.cmbJazykyZapis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbJazykyZapis.Enabled = False
        Me.cmbJazykyZapis.FormattingEnabled = True
        Me.cmbJazykyZapis.Location = New System.Drawing.Point(145, 173)
        Me.cmbJazykyZapis.Name = "cmbJazykyZapis"
        Me.cmbJazykyZapis.Size = New System.Drawing.Size(190, 22)
        Me.cmbJazykyZapis.TabIndex = 51
        '
        'cmdJazykyOprava
        '
        Me.cmdJazykyOprava.Location = New System.Drawing.Point(350, 172)
        Me.cmdJazykyOprava.Name = "cmdJazykyOprava"
        Me.cmdJazykyOprava.Size = New System.Drawing.Size(130, 24)
        Me.cmdJazykyOprava.TabIndex = 52
        Me.cmdJazykyOprava.Text = "Oprava jazyka"
        Me.cmdJazykyOprava.UseVisualStyleBackColor = True
        '
        'cmbJazykyOprava
        '
        Me.cmbJazykyOprava.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbJazykyOprava.Enabled = False
        Me.cmbJazykyOprava.FormattingEnabled = True
        Me.cmbJazykyOprava.Location = New System.Drawing.Point(485, 173)
        Me.cmbJazykyOprava.Name = "cmbJazykyOprava"
        Me.cmbJazykyOprava.Size = New System.Drawing.Size(190, 22)
        Me.cmbJazykyOprava.TabIndex = 53
        '
        'cmdZapis
        '
        Me.cmdZapis.Location = New System.Drawing.Point(10, 202)
        Me.cmdZapis.Name = "cmdZapis"
        Me.cmdZapis.Size = New System.Drawing.Size(130, 24)
        Me.cmdZapis.TabIndex = 54
        Me.cmdZapis.Text = "Zápis jazyka"
        Me.cmdZapis.UseVisualStyleBackColor = True
        '
        'cmdKontrola
        '
        Me.cmdKontrola.Location = New System.Drawing.Point(145, 202)
        Me.cmdKontrola.Name = "cmdKontrola"
        Me.cmdKontrola.Size = New System.Drawing.Size(130, 24)
        Me.cmdKontrola.TabIndex = 55
        Me.cmdKontrola.Text = "Kontrola"
        Me.cmdKontrola.UseVisualStyleBackColor = True
        '
        'cmdCancel1
        '
        Me.cmdCancel1.Location = New System.Drawing.Point(280, 202)
        Me.cmdCancel1.Name = "cmdCancel1"
        Me.cmdCancel1.Size = New System.Drawing.Size(130, 24)
        Me.cmdCancel1.TabIndex = 56
        Me.cmdCancel1.Text = "Vynulovanie"
        Me.cmdCancel1.UseVisualStyleBackColor = True
        '
        'cmdVymazJazyk
        '
        Me.cmdVymazJazyk.Location = New System.Drawing.Point(415, 202)
        Me.cmdVymazJazyk.Name = "cmdVymazJazyk"
        Me.cmdVymazJazyk.Size = New System.Drawing.Size(130, 24)
        Me.cmdVymazJazyk.TabIndex = 57
        Me.cmdVymazJazyk.Text = "Výmaz jazyka"
        Me.cmdVymazJazyk.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column8, Me.Column9, Me.Column10, Me.Column11, Me.Column12, Me.Column13, Me.Column14, Me.Column15, Me.Column16})
        Me.DataGridView1.Location = New System.Drawing.Point(10, 234)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.Size = New System.Drawing.Size(987, 200)
        Me.DataGridView1.TabIndex = 58
        '
        'Column1
        '
        Me.Column1.HeaderText = "Jazyk"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.Width = 170
        '
        'Column2
        '
        Me.Column2.HeaderText = "I.r."
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column2.Width = 45
        '
        'Column3
        '
        Me.Column3.HeaderText = "2"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column3.Width = 55
        '
        'Column4
        '
        Me.Column4.HeaderText = "3"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column4.Width = 55
        '
        'Column5
        '
        Me.Column5.HeaderText = "4"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column5.Width = 55
        '
        'Column6
        '
        Me.Column6.HeaderText = "5"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column6.Width = 55
        '
        'Column7
        '
        Me.Column7.HeaderText = "6"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column7.Width = 55
        '
        'Column8
        '
        Me.Column8.HeaderText = "7"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column8.Width = 55
        '
        'Column9
        '
        Me.Column9.HeaderText = "8"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column9.Width = 55
        '
        'Column10
        '
        Me.Column10.HeaderText = "9"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column10.Width = 55
        '
        'Column11
        '
        Me.Column11.HeaderText = "10"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        Me.Column11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column11.Width = 55
        '
        'Column12
        '
        Me.Column12.HeaderText = "11"
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        Me.Column12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column12.Width = 55
        '
        'Column13
        '
        Me.Column13.HeaderText = "12"
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = True
        Me.Column13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column13.Width = 55
        '
        'Column14
        '
        Me.Column14.HeaderText = "13"
        Me.Column14.Name = "Column14"
        Me.Column14.ReadOnly = True
        Me.Column14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column14.Width = 55
        '
        'Column15
        '
        Me.Column15.HeaderText = "14"
        Me.Column15.Name = "Column15"
        Me.Column15.ReadOnly = True
        Me.Column15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column15.Width = 55
        '
        'Column16
        '
        Me.Column16.HeaderText = "15"
        Me.Column16.Name = "Column16"
        Me.Column16.ReadOnly = True
        Me.Column16.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column16.Width = 55
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(226, 442)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(37, 18)
        Me.Label28.TabIndex = 234
        Me.Label28.Text = "s2"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(281, 442)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(37, 18)
        Me.Label29.TabIndex = 235
        Me.Label29.Text = "s3"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(336, 442)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(37, 18)
        Me.Label30.TabIndex = 236
        Me.Label30.Text = "s4"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(391, 442)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(37, 18)
        Me.Label31.TabIndex = 237
        Me.Label31.Text = "s5"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(446, 442)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(37, 18)
        Me.Label32.TabIndex = 238
        Me.Label32.Text = "s6"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(501, 442)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(37, 18)
        Me.Label33.TabIndex = 239
        Me.Label33.Text = "s7"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(556, 442)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(37, 18)
        Me.Label34.TabIndex = 240
        Me.Label34.Text = "s8"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(611, 442)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(37, 18)
        Me.Label35.TabIndex = 241
        Me.Label35.Text = "s9"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(666, 442)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(37, 18)
        Me.Label36.TabIndex = 242
        Me.Label36.Text = "s10"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(721, 442)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(37, 18)
        Me.Label37.TabIndex = 243
        Me.Label37.Text = "s11"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(776, 442)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(37, 18)
        Me.Label38.TabIndex = 244
        Me.Label38.Text = "s12"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(831, 442)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(37, 18)
        Me.Label39.TabIndex = 245
        Me.Label39.Text = "s13"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(886, 442)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(37, 18)
        Me.Label40.TabIndex = 246
        Me.Label40.Text = "s14"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(941, 442)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(37, 18)
        Me.Label41.TabIndex = 247
        Me.Label41.Text = "s15"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(10, 462)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(170, 22)
        Me.Label42.TabIndex = 29
        Me.Label42.Text = "Kontrolný súčet (0201 až 0210)"
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(180, 462)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(45, 22)
        Me.Label43.TabIndex = 30
        Me.Label43.Text = "0216"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox141
        '
        Me.TextBox141.Location = New System.Drawing.Point(226, 462)
        Me.TextBox141.Name = "TextBox141"
        Me.TextBox141.Size = New System.Drawing.Size(37, 21)
        Me.TextBox141.TabIndex = 73
        Me.TextBox141.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox142
        '
        Me.TextBox142.Location = New System.Drawing.Point(281, 462)
        Me.TextBox142.Name = "TextBox142"
        Me.TextBox142.Size = New System.Drawing.Size(37, 21)
        Me.TextBox142.TabIndex = 74
        Me.TextBox142.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox143
        '
        Me.TextBox143.Location = New System.Drawing.Point(336, 462)
        Me.TextBox143.Name = "TextBox143"
        Me.TextBox143.Size = New System.Drawing.Size(37, 21)
        Me.TextBox143.TabIndex = 75
        Me.TextBox143.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox144
        '
        Me.TextBox144.Location = New System.Drawing.Point(391, 462)
        Me.TextBox144.Name = "TextBox144"
        Me.TextBox144.Size = New System.Drawing.Size(37, 21)
        Me.TextBox144.TabIndex = 76
        Me.TextBox144.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox145
        '
        Me.TextBox145.Location = New System.Drawing.Point(446, 462)
        Me.TextBox145.Name = "TextBox145"
        Me.TextBox145.Size = New System.Drawing.Size(37, 21)
        Me.TextBox145.TabIndex = 77
        Me.TextBox145.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox146
        '
        Me.TextBox146.Location = New System.Drawing.Point(501, 462)
        Me.TextBox146.Name = "TextBox146"
        Me.TextBox146.Size = New System.Drawing.Size(37, 21)
        Me.TextBox146.TabIndex = 78
        Me.TextBox146.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox147
        '
        Me.TextBox147.Location = New System.Drawing.Point(556, 462)
        Me.TextBox147.Name = "TextBox147"
        Me.TextBox147.Size = New System.Drawing.Size(37, 21)
        Me.TextBox147.TabIndex = 79
        Me.TextBox147.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox148
        '
        Me.TextBox148.Location = New System.Drawing.Point(611, 462)
        Me.TextBox148.Name = "TextBox148"
        Me.TextBox148.Size = New System.Drawing.Size(37, 21)
        Me.TextBox148.TabIndex = 80
        Me.TextBox148.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox149
        '
        Me.TextBox149.Location = New System.Drawing.Point(666, 462)
        Me.TextBox149.Name = "TextBox149"
        Me.TextBox149.Size = New System.Drawing.Size(37, 21)
        Me.TextBox149.TabIndex = 81
        Me.TextBox149.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox150
        '
        Me.TextBox150.Location = New System.Drawing.Point(721, 462)
        Me.TextBox150.Name = "TextBox150"
        Me.TextBox150.Size = New System.Drawing.Size(37, 21)
        Me.TextBox150.TabIndex = 82
        Me.TextBox150.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox151
        '
        Me.TextBox151.Location = New System.Drawing.Point(776, 462)
        Me.TextBox151.Name = "TextBox151"
        Me.TextBox151.Size = New System.Drawing.Size(37, 21)
        Me.TextBox151.TabIndex = 83
        Me.TextBox151.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox152
        '
        Me.TextBox152.Location = New System.Drawing.Point(831, 462)
        Me.TextBox152.Name = "TextBox152"
        Me.TextBox152.Size = New System.Drawing.Size(37, 21)
        Me.TextBox152.TabIndex = 84
        Me.TextBox152.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox153
        '
        Me.TextBox153.Location = New System.Drawing.Point(886, 462)
        Me.TextBox153.Name = "TextBox153"
        Me.TextBox153.Size = New System.Drawing.Size(37, 21)
        Me.TextBox153.TabIndex = 85
        Me.TextBox153.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox154
        '
        Me.TextBox154.Location = New System.Drawing.Point(941, 462)
        Me.TextBox154.Name = "TextBox154"
        Me.TextBox154.Size = New System.Drawing.Size(37, 21)
        Me.TextBox154.TabIndex = 86
        Me.TextBox154.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdZapisKS
        '
        Me.cmdZapisKS.Location = New System.Drawing.Point(10, 492)
        Me.cmdZapisKS.Name = "cmdZapisKS"
        Me.cmdZapisKS.Size = New System.Drawing.Size(130, 24)
        Me.cmdZapisKS.TabIndex = 87
        Me.cmdZapisKS.Text = "Zápis KS"
        Me.cmdZapisKS.UseVisualStyleBackColor = True
        '
        'cmdKontrolaKS
        '
        Me.cmdKontrolaKS.Location = New System.Drawing.Point(145, 492)
        Me.cmdKontrolaKS.Name = "cmdKontrolaKS"
        Me.cmdKontrolaKS.Size = New System.Drawing.Size(130, 24)
        Me.cmdKontrolaKS.TabIndex = 88
        Me.cmdKontrolaKS.Text = "Kontrola KS"
        Me.cmdKontrolaKS.UseVisualStyleBackColor = True
        '
        'cmdCancel11
        '
        Me.cmdCancel11.Location = New System.Drawing.Point(280, 492)
        Me.cmdCancel11.Name = "cmdCancel11"
        Me.cmdCancel11.Size = New System.Drawing.Size(130, 24)
        Me.cmdCancel11.TabIndex = 89
        Me.cmdCancel11.Text = "Pôvodný KS"
        Me.cmdCancel11.UseVisualStyleBackColor = True
        '
        'cmdNulujKS
        '
        Me.cmdNulujKS.Location = New System.Drawing.Point(415, 492)
        Me.cmdNulujKS.Name = "cmdNulujKS"
        Me.cmdNulujKS.Size = New System.Drawing.Size(130, 24)
        Me.cmdNulujKS.TabIndex = 90
        Me.cmdNulujKS.Text = "Vynulovanie KS"
        Me.cmdNulujKS.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.CausesValidation = False
        Me.cmdCancel.Location = New System.Drawing.Point(867, 492)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(130, 24)
        Me.cmdCancel.TabIndex = 91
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
        'Odd2
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1007, 528)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdNulujKS)
        Me.Controls.Add(Me.cmdCancel11)
        Me.Controls.Add(Me.cmdKontrolaKS)
        Me.Controls.Add(Me.cmdZapisKS)
        Me.Controls.Add(Me.TextBox154)
        Me.Controls.Add(Me.TextBox153)
        Me.Controls.Add(Me.TextBox152)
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
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.cmdVymazJazyk)
        Me.Controls.Add(Me.cmdCancel1)
        Me.Controls.Add(Me.cmdKontrola)
        Me.Controls.Add(Me.cmdZapis)
        Me.Controls.Add(Me.cmbJazykyOprava)
        Me.Controls.Add(Me.cmdJazykyOprava)
        Me.Controls.Add(Me.cmbJazykyZapis)
        Me.Controls.Add(Me.cmdJazykyZapis)
        Me.Controls.Add(Me.TextBox14)
        Me.Controls.Add(Me.TextBox13)
        Me.Controls.Add(Me.TextBox12)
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
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.LabelJazyk)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblSkola)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Name = "Odd2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "II. Poslucháči v konverzačných a prípravných kurzoch podľa jazyka"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblSkola As System.Windows.Forms.Label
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
    Friend WithEvents cmdJazykyZapis As System.Windows.Forms.Button
    Friend WithEvents cmdJazykyOprava As System.Windows.Forms.Button
    Friend WithEvents cmdZapis As System.Windows.Forms.Button
    Friend WithEvents cmdKontrola As System.Windows.Forms.Button
    Friend WithEvents cmdCancel1 As System.Windows.Forms.Button
    Friend WithEvents cmdVymazJazyk As System.Windows.Forms.Button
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
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents cmdZapisKS As System.Windows.Forms.Button
    Friend WithEvents cmdKontrolaKS As System.Windows.Forms.Button
    Friend WithEvents cmdCancel11 As System.Windows.Forms.Button
    Friend WithEvents cmdNulujKS As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
End Class
