<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class jednotkovy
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(jednotkovy))
        Me.rbPodlaKodu = New System.Windows.Forms.RadioButton()
        Me.rbPodlaKriterii = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CBKodsko_z = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TBKodskoPrid = New System.Windows.Forms.TextBox()
        Me.TBSamsko = New System.Windows.Forms.TextBox()
        Me.TBFormaz = New System.Windows.Forms.TextBox()
        Me.TBkodsko = New System.Windows.Forms.TextBox()
        Me.TBzriadz = New System.Windows.Forms.TextBox()
        Me.TBDruh = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TBIcrkoko = New System.Windows.Forms.TextBox()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.cmdUrobZostavu = New System.Windows.Forms.Button()
        Me.cmdNaspat = New System.Windows.Forms.Button()
        Me.cmdNahlad = New System.Windows.Forms.Button()
        Me.cmdVzhlad = New System.Windows.Forms.Button()
        Me.cmdTlac = New System.Windows.Forms.Button()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.RichTextBoxEx1 = New RichTextBoxEx()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.RectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.GroupBox1.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rbPodlaKodu
        '
        Me.rbPodlaKodu.AutoSize = True
        Me.rbPodlaKodu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.rbPodlaKodu.Location = New System.Drawing.Point(13, 28)
        Me.rbPodlaKodu.Name = "rbPodlaKodu"
        Me.rbPodlaKodu.Size = New System.Drawing.Size(110, 17)
        Me.rbPodlaKodu.TabIndex = 0
        Me.rbPodlaKodu.TabStop = True
        Me.rbPodlaKodu.Text = "Výber podľa kódu"
        Me.rbPodlaKodu.UseVisualStyleBackColor = True
        '
        'rbPodlaKriterii
        '
        Me.rbPodlaKriterii.AutoSize = True
        Me.rbPodlaKriterii.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.rbPodlaKriterii.Location = New System.Drawing.Point(13, 51)
        Me.rbPodlaKriterii.Name = "rbPodlaKriterii"
        Me.rbPodlaKriterii.Size = New System.Drawing.Size(115, 17)
        Me.rbPodlaKriterii.TabIndex = 1
        Me.rbPodlaKriterii.TabStop = True
        Me.rbPodlaKriterii.Text = "Výber podľa kritérií"
        Me.rbPodlaKriterii.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbPodlaKriterii)
        Me.GroupBox1.Controls.Add(Me.rbPodlaKodu)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(27, 18)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(164, 74)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Spôsob výberu škôl"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7.Location = New System.Drawing.Point(712, 110)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(87, 15)
        Me.Label7.TabIndex = 43
        Me.Label7.Text = "pridružená k"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.Location = New System.Drawing.Point(317, 110)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(131, 15)
        Me.Label6.TabIndex = 42
        Me.Label6.Text = "Samostatnosť školy"
        '
        'CBKodsko_z
        '
        Me.CBKodsko_z.CausesValidation = False
        Me.CBKodsko_z.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CBKodsko_z.FormattingEnabled = True
        Me.CBKodsko_z.Location = New System.Drawing.Point(715, 31)
        Me.CBKodsko_z.Name = "CBKodsko_z"
        Me.CBKodsko_z.Size = New System.Drawing.Size(297, 23)
        Me.CBKodsko_z.TabIndex = 35
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.Location = New System.Drawing.Point(712, 85)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 15)
        Me.Label5.TabIndex = 41
        Me.Label5.Text = "Forma"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.Location = New System.Drawing.Point(317, 85)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(78, 15)
        Me.Label4.TabIndex = 40
        Me.Label4.Text = "Prevádzkár"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.Location = New System.Drawing.Point(712, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(74, 15)
        Me.Label3.TabIndex = 39
        Me.Label3.Text = "Druh školy"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(317, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 15)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = "Okres"
        '
        'TBKodskoPrid
        '
        Me.TBKodskoPrid.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TBKodskoPrid.Location = New System.Drawing.Point(818, 106)
        Me.TBKodskoPrid.Name = "TBKodskoPrid"
        Me.TBKodskoPrid.ReadOnly = True
        Me.TBKodskoPrid.Size = New System.Drawing.Size(194, 21)
        Me.TBKodskoPrid.TabIndex = 34
        '
        'TBSamsko
        '
        Me.TBSamsko.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TBSamsko.Location = New System.Drawing.Point(464, 106)
        Me.TBSamsko.Name = "TBSamsko"
        Me.TBSamsko.ReadOnly = True
        Me.TBSamsko.Size = New System.Drawing.Size(194, 21)
        Me.TBSamsko.TabIndex = 33
        '
        'TBFormaz
        '
        Me.TBFormaz.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TBFormaz.Location = New System.Drawing.Point(818, 81)
        Me.TBFormaz.Name = "TBFormaz"
        Me.TBFormaz.ReadOnly = True
        Me.TBFormaz.Size = New System.Drawing.Size(194, 21)
        Me.TBFormaz.TabIndex = 32
        '
        'TBkodsko
        '
        Me.TBkodsko.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TBkodsko.Location = New System.Drawing.Point(464, 31)
        Me.TBkodsko.Name = "TBkodsko"
        Me.TBkodsko.Size = New System.Drawing.Size(194, 21)
        Me.TBkodsko.TabIndex = 28
        '
        'TBzriadz
        '
        Me.TBzriadz.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TBzriadz.Location = New System.Drawing.Point(464, 81)
        Me.TBzriadz.Name = "TBzriadz"
        Me.TBzriadz.ReadOnly = True
        Me.TBzriadz.Size = New System.Drawing.Size(194, 21)
        Me.TBzriadz.TabIndex = 31
        '
        'TBDruh
        '
        Me.TBDruh.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TBDruh.Location = New System.Drawing.Point(818, 56)
        Me.TBDruh.Name = "TBDruh"
        Me.TBDruh.ReadOnly = True
        Me.TBDruh.Size = New System.Drawing.Size(194, 21)
        Me.TBDruh.TabIndex = 30
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(317, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(113, 15)
        Me.Label1.TabIndex = 37
        Me.Label1.Text = "Ident. číslo školy"
        '
        'TBIcrkoko
        '
        Me.TBIcrkoko.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TBIcrkoko.Location = New System.Drawing.Point(464, 56)
        Me.TBIcrkoko.Name = "TBIcrkoko"
        Me.TBIcrkoko.ReadOnly = True
        Me.TBIcrkoko.Size = New System.Drawing.Size(194, 21)
        Me.TBIcrkoko.TabIndex = 29
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'cmdUrobZostavu
        '
        Me.cmdUrobZostavu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdUrobZostavu.Location = New System.Drawing.Point(27, 154)
        Me.cmdUrobZostavu.Name = "cmdUrobZostavu"
        Me.cmdUrobZostavu.Size = New System.Drawing.Size(138, 30)
        Me.cmdUrobZostavu.TabIndex = 47
        Me.cmdUrobZostavu.Text = "Vytvor zostavu"
        Me.cmdUrobZostavu.UseVisualStyleBackColor = True
        '
        'cmdNaspat
        '
        Me.cmdNaspat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdNaspat.Location = New System.Drawing.Point(902, 154)
        Me.cmdNaspat.Name = "cmdNaspat"
        Me.cmdNaspat.Size = New System.Drawing.Size(119, 30)
        Me.cmdNaspat.TabIndex = 48
        Me.cmdNaspat.Text = "Naspäť"
        Me.cmdNaspat.UseVisualStyleBackColor = True
        '
        'cmdNahlad
        '
        Me.cmdNahlad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdNahlad.Location = New System.Drawing.Point(416, 154)
        Me.cmdNahlad.Name = "cmdNahlad"
        Me.cmdNahlad.Size = New System.Drawing.Size(109, 30)
        Me.cmdNahlad.TabIndex = 51
        Me.cmdNahlad.Text = "Náhľad"
        Me.cmdNahlad.UseVisualStyleBackColor = True
        '
        'cmdVzhlad
        '
        Me.cmdVzhlad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdVzhlad.Location = New System.Drawing.Point(301, 154)
        Me.cmdVzhlad.Name = "cmdVzhlad"
        Me.cmdVzhlad.Size = New System.Drawing.Size(109, 30)
        Me.cmdVzhlad.TabIndex = 52
        Me.cmdVzhlad.Text = "Vzhľad"
        Me.cmdVzhlad.UseVisualStyleBackColor = True
        '
        'cmdTlac
        '
        Me.cmdTlac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdTlac.Location = New System.Drawing.Point(531, 154)
        Me.cmdTlac.Name = "cmdTlac"
        Me.cmdTlac.Size = New System.Drawing.Size(109, 30)
        Me.cmdTlac.TabIndex = 53
        Me.cmdTlac.Text = "Tlač"
        Me.cmdTlac.UseVisualStyleBackColor = True
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'RichTextBoxEx1
        '
        Me.RichTextBoxEx1.Font = New System.Drawing.Font("Courier New", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBoxEx1.Location = New System.Drawing.Point(27, 190)
        Me.RichTextBoxEx1.Name = "RichTextBoxEx1"
        Me.RichTextBoxEx1.Size = New System.Drawing.Size(998, 343)
        Me.RichTextBoxEx1.TabIndex = 50
        Me.RichTextBoxEx1.Text = ""
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RectangleShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(1037, 545)
        Me.ShapeContainer1.TabIndex = 54
        Me.ShapeContainer1.TabStop = False
        '
        'RectangleShape1
        '
        Me.RectangleShape1.BorderWidth = 2
        Me.RectangleShape1.Location = New System.Drawing.Point(301, 22)
        Me.RectangleShape1.Name = "RectangleShape1"
        Me.RectangleShape1.Size = New System.Drawing.Size(719, 115)
        '
        'jednotkovy
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1037, 545)
        Me.Controls.Add(Me.cmdTlac)
        Me.Controls.Add(Me.cmdVzhlad)
        Me.Controls.Add(Me.cmdNahlad)
        Me.Controls.Add(Me.RichTextBoxEx1)
        Me.Controls.Add(Me.cmdNaspat)
        Me.Controls.Add(Me.cmdUrobZostavu)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.CBKodsko_z)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TBKodskoPrid)
        Me.Controls.Add(Me.TBSamsko)
        Me.Controls.Add(Me.TBFormaz)
        Me.Controls.Add(Me.TBkodsko)
        Me.Controls.Add(Me.TBzriadz)
        Me.Controls.Add(Me.TBDruh)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TBIcrkoko)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Name = "jednotkovy"
        Me.Text = "Form2"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rbPodlaKodu As System.Windows.Forms.RadioButton
    Friend WithEvents rbPodlaKriterii As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CBKodsko_z As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TBKodskoPrid As System.Windows.Forms.TextBox
    Friend WithEvents TBSamsko As System.Windows.Forms.TextBox
    Friend WithEvents TBFormaz As System.Windows.Forms.TextBox
    Friend WithEvents TBkodsko As System.Windows.Forms.TextBox
    Friend WithEvents TBzriadz As System.Windows.Forms.TextBox
    Friend WithEvents TBDruh As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TBIcrkoko As System.Windows.Forms.TextBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents cmdNaspat As System.Windows.Forms.Button
    Friend WithEvents cmdUrobZostavu As System.Windows.Forms.Button
    Friend WithEvents RichTextBoxEx1 As RichTextBoxEx
    Friend WithEvents cmdTlac As System.Windows.Forms.Button
    Friend WithEvents cmdVzhlad As System.Windows.Forms.Button
    Friend WithEvents cmdNahlad As System.Windows.Forms.Button
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents RectangleShape1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
End Class
