<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Uvod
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TBHeslo = New System.Windows.Forms.TextBox()
        Me.OkButon = New System.Windows.Forms.Button()
        Me.TBRok = New System.Windows.Forms.TextBox()
        Me.TBMesiac = New System.Windows.Forms.TextBox()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(244, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(179, 48)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Škol (MŠVVŠ SR) 18 - 01" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Výkaz o jazykovej škole" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "podľa stavu k 15. 9. 2015"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(60, 126)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Zadávateľ :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.Location = New System.Drawing.Point(60, 153)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(125, 39)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Inštitúcia  Mesto" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ulica 1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Tel.: 00/ 000 00 000"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(461, 126)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Autor :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7.Location = New System.Drawing.Point(461, 153)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(122, 39)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Oddelenie" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Jana Príkladová" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "00/ 0000 0000" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.150944!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(171, 237)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 65)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "ROK :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "MESIAC :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "HESLO :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'TBHeslo
        '
        Me.TBHeslo.Location = New System.Drawing.Point(264, 289)
        Me.TBHeslo.Name = "TBHeslo"
        Me.TBHeslo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TBHeslo.Size = New System.Drawing.Size(103, 20)
        Me.TBHeslo.TabIndex = 3
        '
        'OkButon
        '
        Me.OkButon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.OkButon.Location = New System.Drawing.Point(510, 355)
        Me.OkButon.Name = "OkButon"
        Me.OkButon.Size = New System.Drawing.Size(102, 22)
        Me.OkButon.TabIndex = 11
        Me.OkButon.Text = "Štart"
        Me.OkButon.UseVisualStyleBackColor = True
        '
        'TBRok
        '
        Me.TBRok.Location = New System.Drawing.Point(264, 237)
        Me.TBRok.Name = "TBRok"
        Me.TBRok.Size = New System.Drawing.Size(52, 20)
        Me.TBRok.TabIndex = 1
        '
        'TBMesiac
        '
        Me.TBMesiac.Location = New System.Drawing.Point(264, 263)
        Me.TBMesiac.Name = "TBMesiac"
        Me.TBMesiac.Size = New System.Drawing.Size(51, 20)
        Me.TBMesiac.TabIndex = 2
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'Uvod
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(669, 389)
        Me.Controls.Add(Me.TBMesiac)
        Me.Controls.Add(Me.TBRok)
        Me.Controls.Add(Me.OkButon)
        Me.Controls.Add(Me.TBHeslo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Uvod"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "v18"
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents OkButon As System.Windows.Forms.Button
    Public WithEvents TBHeslo As System.Windows.Forms.TextBox
    Friend WithEvents TBRok As System.Windows.Forms.TextBox
    Friend WithEvents TBMesiac As System.Windows.Forms.TextBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
End Class
