<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pos_kur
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(pos_kur))
        Me.cmdUrobZostavu = New System.Windows.Forms.Button()
        Me.cmdVzhlad = New System.Windows.Forms.Button()
        Me.cmdNahlad = New System.Windows.Forms.Button()
        Me.cmdTlac = New System.Windows.Forms.Button()
        Me.cmdNaspat = New System.Windows.Forms.Button()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.RichTextBoxEx1 = New v18.RichTextBoxEx()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.SuspendLayout()
        '
        'cmdUrobZostavu
        '
        Me.cmdUrobZostavu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdUrobZostavu.Location = New System.Drawing.Point(17, 43)
        Me.cmdUrobZostavu.Name = "cmdUrobZostavu"
        Me.cmdUrobZostavu.Size = New System.Drawing.Size(146, 30)
        Me.cmdUrobZostavu.TabIndex = 1
        Me.cmdUrobZostavu.Text = "Urob zostavu"
        Me.cmdUrobZostavu.UseVisualStyleBackColor = True
        '
        'cmdVzhlad
        '
        Me.cmdVzhlad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdVzhlad.Location = New System.Drawing.Point(275, 43)
        Me.cmdVzhlad.Name = "cmdVzhlad"
        Me.cmdVzhlad.Size = New System.Drawing.Size(112, 30)
        Me.cmdVzhlad.TabIndex = 2
        Me.cmdVzhlad.Text = "Vzhľad"
        Me.cmdVzhlad.UseVisualStyleBackColor = True
        '
        'cmdNahlad
        '
        Me.cmdNahlad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdNahlad.Location = New System.Drawing.Point(393, 43)
        Me.cmdNahlad.Name = "cmdNahlad"
        Me.cmdNahlad.Size = New System.Drawing.Size(105, 30)
        Me.cmdNahlad.TabIndex = 3
        Me.cmdNahlad.Text = "Náhľad"
        Me.cmdNahlad.UseVisualStyleBackColor = True
        '
        'cmdTlac
        '
        Me.cmdTlac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdTlac.Location = New System.Drawing.Point(504, 43)
        Me.cmdTlac.Name = "cmdTlac"
        Me.cmdTlac.Size = New System.Drawing.Size(99, 30)
        Me.cmdTlac.TabIndex = 4
        Me.cmdTlac.Text = "Tlač"
        Me.cmdTlac.UseVisualStyleBackColor = True
        '
        'cmdNaspat
        '
        Me.cmdNaspat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdNaspat.Location = New System.Drawing.Point(876, 43)
        Me.cmdNaspat.Name = "cmdNaspat"
        Me.cmdNaspat.Size = New System.Drawing.Size(127, 30)
        Me.cmdNaspat.TabIndex = 5
        Me.cmdNaspat.Text = "Naspäť"
        Me.cmdNaspat.UseVisualStyleBackColor = True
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
        'RichTextBoxEx1
        '
        Me.RichTextBoxEx1.Font = New System.Drawing.Font("Courier New", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBoxEx1.Location = New System.Drawing.Point(0, 97)
        Me.RichTextBoxEx1.Name = "RichTextBoxEx1"
        Me.RichTextBoxEx1.Size = New System.Drawing.Size(1003, 439)
        Me.RichTextBoxEx1.TabIndex = 0
        Me.RichTextBoxEx1.Text = ""
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 526)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1016, 22)
        Me.StatusStrip1.TabIndex = 7
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'pos_kur
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 548)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.cmdNaspat)
        Me.Controls.Add(Me.cmdTlac)
        Me.Controls.Add(Me.cmdNahlad)
        Me.Controls.Add(Me.cmdVzhlad)
        Me.Controls.Add(Me.cmdUrobZostavu)
        Me.Controls.Add(Me.RichTextBoxEx1)
        Me.Name = "pos_kur"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form5"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents RichTextBoxEx1 As v18.RichTextBoxEx
    Friend WithEvents cmdUrobZostavu As Button
    Friend WithEvents cmdVzhlad As Button
    Friend WithEvents cmdNahlad As Button
    Friend WithEvents cmdTlac As Button
    Friend WithEvents cmdNaspat As Button
    Friend WithEvents PrintDialog1 As PrintDialog
    Friend WithEvents PrintDocument1 As Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As PrintPreviewDialog
    Friend WithEvents PageSetupDialog1 As PageSetupDialog
    Friend WithEvents StatusStrip1 As StatusStrip
End Class
