<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class export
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
        Me.cmd_01A = New System.Windows.Forms.Button()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.cmd_01B = New System.Windows.Forms.Button()
        Me.cmdNaspat = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SuspendLayout()
        '
        'cmd_01A
        '
        Me.cmd_01A.Location = New System.Drawing.Point(25, 31)
        Me.cmd_01A.Name = "cmd_01A"
        Me.cmd_01A.Size = New System.Drawing.Size(147, 30)
        Me.cmd_01A.TabIndex = 0
        Me.cmd_01A.Text = "Export SV18_01A"
        Me.cmd_01A.UseVisualStyleBackColor = True
        '
        'cmd_01B
        '
        Me.cmd_01B.Location = New System.Drawing.Point(25, 77)
        Me.cmd_01B.Name = "cmd_01B"
        Me.cmd_01B.Size = New System.Drawing.Size(147, 30)
        Me.cmd_01B.TabIndex = 1
        Me.cmd_01B.Text = "Export SV18_01B"
        Me.cmd_01B.UseVisualStyleBackColor = True
        '
        'cmdNaspat
        '
        Me.cmdNaspat.Location = New System.Drawing.Point(309, 77)
        Me.cmdNaspat.Name = "cmdNaspat"
        Me.cmdNaspat.Size = New System.Drawing.Size(144, 30)
        Me.cmdNaspat.TabIndex = 2
        Me.cmdNaspat.Text = "Naspäť"
        Me.cmdNaspat.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'export
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(487, 143)
        Me.Controls.Add(Me.cmdNaspat)
        Me.Controls.Add(Me.cmd_01B)
        Me.Controls.Add(Me.cmd_01A)
        Me.Name = "export"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Export tabuliek sv18_01A a sv18_01B do dbf formátu"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmd_01A As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents cmd_01B As System.Windows.Forms.Button
    Friend WithEvents cmdNaspat As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
