<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class protokol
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(protokol))
        Me.cmdOtvor = New System.Windows.Forms.Button()
        Me.cmdTlac = New System.Windows.Forms.Button()
        Me.cmdNahlad = New System.Windows.Forms.Button()
        Me.cmdZapis = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.cmdVzhlad = New System.Windows.Forms.Button()
        Me.cmdSpat = New System.Windows.Forms.Button()
        Me.urobProtokol = New System.Windows.Forms.Button()
        Me.RichTextBoxEx1 = New RichTextBoxEx()
        Me.SuspendLayout()
        '
        'cmdOtvor
        '
        Me.cmdOtvor.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdOtvor.Location = New System.Drawing.Point(137, 12)
        Me.cmdOtvor.Name = "cmdOtvor"
        Me.cmdOtvor.Size = New System.Drawing.Size(122, 30)
        Me.cmdOtvor.TabIndex = 1
        Me.cmdOtvor.Text = "Otvoriť súbor"
        Me.cmdOtvor.UseVisualStyleBackColor = True
        '
        'cmdTlac
        '
        Me.cmdTlac.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdTlac.Location = New System.Drawing.Point(447, 44)
        Me.cmdTlac.Name = "cmdTlac"
        Me.cmdTlac.Size = New System.Drawing.Size(76, 30)
        Me.cmdTlac.TabIndex = 2
        Me.cmdTlac.Text = "Tlač"
        Me.cmdTlac.UseVisualStyleBackColor = True
        '
        'cmdNahlad
        '
        Me.cmdNahlad.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdNahlad.Location = New System.Drawing.Point(361, 44)
        Me.cmdNahlad.Name = "cmdNahlad"
        Me.cmdNahlad.Size = New System.Drawing.Size(80, 30)
        Me.cmdNahlad.TabIndex = 3
        Me.cmdNahlad.Text = "Náhľad"
        Me.cmdNahlad.UseVisualStyleBackColor = True
        '
        'cmdZapis
        '
        Me.cmdZapis.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdZapis.Location = New System.Drawing.Point(136, 44)
        Me.cmdZapis.Name = "cmdZapis"
        Me.cmdZapis.Size = New System.Drawing.Size(123, 30)
        Me.cmdZapis.TabIndex = 4
        Me.cmdZapis.Text = "Zápis  do súboru"
        Me.cmdZapis.UseVisualStyleBackColor = True
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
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
        'cmdVzhlad
        '
        Me.cmdVzhlad.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdVzhlad.Location = New System.Drawing.Point(274, 44)
        Me.cmdVzhlad.Name = "cmdVzhlad"
        Me.cmdVzhlad.Size = New System.Drawing.Size(81, 30)
        Me.cmdVzhlad.TabIndex = 5
        Me.cmdVzhlad.Text = "Vzhľad "
        Me.cmdVzhlad.UseVisualStyleBackColor = True
        '
        'cmdSpat
        '
        Me.cmdSpat.Location = New System.Drawing.Point(576, 44)
        Me.cmdSpat.Name = "cmdSpat"
        Me.cmdSpat.Size = New System.Drawing.Size(99, 30)
        Me.cmdSpat.TabIndex = 6
        Me.cmdSpat.Text = "Naspäť"
        Me.cmdSpat.UseVisualStyleBackColor = True
        '
        'urobProtokol
        '
        Me.urobProtokol.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.urobProtokol.Location = New System.Drawing.Point(12, 44)
        Me.urobProtokol.Name = "urobProtokol"
        Me.urobProtokol.Size = New System.Drawing.Size(118, 30)
        Me.urobProtokol.TabIndex = 7
        Me.urobProtokol.Text = "Vytvor protokol"
        Me.urobProtokol.UseVisualStyleBackColor = True
        '
        'RichTextBoxEx1
        '
        Me.RichTextBoxEx1.Location = New System.Drawing.Point(13, 83)
        Me.RichTextBoxEx1.Name = "RichTextBoxEx1"
        Me.RichTextBoxEx1.Size = New System.Drawing.Size(662, 477)
        Me.RichTextBoxEx1.TabIndex = 8
        Me.RichTextBoxEx1.Text = ""
        '
        'protokol
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(705, 572)
        Me.Controls.Add(Me.RichTextBoxEx1)
        Me.Controls.Add(Me.urobProtokol)
        Me.Controls.Add(Me.cmdSpat)
        Me.Controls.Add(Me.cmdVzhlad)
        Me.Controls.Add(Me.cmdZapis)
        Me.Controls.Add(Me.cmdNahlad)
        Me.Controls.Add(Me.cmdTlac)
        Me.Controls.Add(Me.cmdOtvor)
        Me.Name = "protokol"
        Me.Text = "Protokol zo zápisu vstupných údajov z výkazu V18-01 o jazykovej škole"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents cmdOtvor As Button
    Friend WithEvents cmdTlac As Button
    Friend WithEvents cmdNahlad As Button
    Friend WithEvents cmdZapis As Button
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents PrintDocument1 As Drawing.Printing.PrintDocument
    Friend WithEvents PrintDialog1 As PrintDialog
    Friend WithEvents PageSetupDialog1 As PageSetupDialog
    Friend WithEvents PrintPreviewDialog1 As PrintPreviewDialog
    Friend WithEvents cmdVzhlad As Button
    Friend WithEvents cmdSpat As Button
    Friend WithEvents urobProtokol As Button
    Friend WithEvents RichTextBoxEx1 As RichTextBoxEx
End Class
