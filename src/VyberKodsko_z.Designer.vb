<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VyberKodsko_z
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
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.lblSkola = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.cmdNovaSkola = New System.Windows.Forms.Button()
        Me.CancelButon = New System.Windows.Forms.Button()
        Me.TBkodsko = New System.Windows.Forms.TextBox()
        Me.TBIcrkoko = New System.Windows.Forms.TextBox()
        Me.TBDruh = New System.Windows.Forms.TextBox()
        Me.TBzriadz = New System.Windows.Forms.TextBox()
        Me.TBFormaz = New System.Windows.Forms.TextBox()
        Me.TBSamsko = New System.Windows.Forms.TextBox()
        Me.TBKodskoPrid = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CBKodskoPrid = New System.Windows.Forms.ComboBox()
        Me.CBKodsko_z = New System.Windows.Forms.ComboBox()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.RectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.LineShape7 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape6 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape5 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'lblSkola
        '
        Me.lblSkola.AutoSize = True
        Me.lblSkola.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblSkola.Location = New System.Drawing.Point(83, 21)
        Me.lblSkola.Name = "lblSkola"
        Me.lblSkola.Size = New System.Drawing.Size(0, 16)
        Me.lblSkola.TabIndex = 28
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button1.Location = New System.Drawing.Point(87, 288)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(128, 26)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "Oddiel I."
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button2.Location = New System.Drawing.Point(87, 312)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(128, 26)
        Me.Button2.TabIndex = 9
        Me.Button2.Text = "Oddiel II."
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button3.Location = New System.Drawing.Point(87, 336)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(128, 26)
        Me.Button3.TabIndex = 10
        Me.Button3.Text = "Oddiel III."
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button4.Location = New System.Drawing.Point(87, 360)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(128, 26)
        Me.Button4.TabIndex = 11
        Me.Button4.Text = "Oddiel IV."
        Me.Button4.UseVisualStyleBackColor = True
        '
        'cmdNovaSkola
        '
        Me.cmdNovaSkola.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdNovaSkola.Location = New System.Drawing.Point(277, 286)
        Me.cmdNovaSkola.Name = "cmdNovaSkola"
        Me.cmdNovaSkola.Size = New System.Drawing.Size(144, 30)
        Me.cmdNovaSkola.TabIndex = 12
        Me.cmdNovaSkola.Text = "Nová škola"
        Me.cmdNovaSkola.UseVisualStyleBackColor = True
        '
        'CancelButon
        '
        Me.CancelButon.CausesValidation = False
        Me.CancelButon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CancelButon.Location = New System.Drawing.Point(636, 286)
        Me.CancelButon.Name = "CancelButon"
        Me.CancelButon.Size = New System.Drawing.Size(144, 30)
        Me.CancelButon.TabIndex = 13
        Me.CancelButon.Text = "Naspäť"
        Me.CancelButon.UseVisualStyleBackColor = True
        '
        'TBkodsko
        '
        Me.TBkodsko.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TBkodsko.Location = New System.Drawing.Point(296, 65)
        Me.TBkodsko.Name = "TBkodsko"
        Me.TBkodsko.Size = New System.Drawing.Size(109, 21)
        Me.TBkodsko.TabIndex = 0
        '
        'TBIcrkoko
        '
        Me.TBIcrkoko.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TBIcrkoko.Location = New System.Drawing.Point(296, 92)
        Me.TBIcrkoko.Name = "TBIcrkoko"
        Me.TBIcrkoko.Size = New System.Drawing.Size(109, 21)
        Me.TBIcrkoko.TabIndex = 2
        '
        'TBDruh
        '
        Me.TBDruh.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TBDruh.Location = New System.Drawing.Point(296, 117)
        Me.TBDruh.Name = "TBDruh"
        Me.TBDruh.Size = New System.Drawing.Size(109, 21)
        Me.TBDruh.TabIndex = 3
        '
        'TBzriadz
        '
        Me.TBzriadz.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TBzriadz.Location = New System.Drawing.Point(296, 143)
        Me.TBzriadz.Name = "TBzriadz"
        Me.TBzriadz.Size = New System.Drawing.Size(109, 21)
        Me.TBzriadz.TabIndex = 4
        '
        'TBFormaz
        '
        Me.TBFormaz.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TBFormaz.Location = New System.Drawing.Point(296, 170)
        Me.TBFormaz.Name = "TBFormaz"
        Me.TBFormaz.Size = New System.Drawing.Size(109, 21)
        Me.TBFormaz.TabIndex = 5
        '
        'TBSamsko
        '
        Me.TBSamsko.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TBSamsko.Location = New System.Drawing.Point(296, 196)
        Me.TBSamsko.Name = "TBSamsko"
        Me.TBSamsko.Size = New System.Drawing.Size(109, 21)
        Me.TBSamsko.TabIndex = 6
        '
        'TBKodskoPrid
        '
        Me.TBKodskoPrid.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TBKodskoPrid.Location = New System.Drawing.Point(296, 222)
        Me.TBKodskoPrid.Name = "TBKodskoPrid"
        Me.TBKodskoPrid.Size = New System.Drawing.Size(109, 21)
        Me.TBKodskoPrid.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(98, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(159, 15)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "Identifikačné číslo školy"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(98, 100)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 15)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Okres"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.Location = New System.Drawing.Point(97, 125)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(74, 15)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "Druh školy"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.Location = New System.Drawing.Point(97, 150)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(78, 15)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "Prevádzkár"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.Location = New System.Drawing.Point(98, 176)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 15)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "Forma"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.Location = New System.Drawing.Point(97, 202)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(131, 15)
        Me.Label6.TabIndex = 26
        Me.Label6.Text = "Samostatnosť školy"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7.Location = New System.Drawing.Point(97, 228)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(143, 15)
        Me.Label7.TabIndex = 27
        Me.Label7.Text = "Škola je pridružená k"
        '
        'CBKodskoPrid
        '
        Me.CBKodskoPrid.CausesValidation = False
        Me.CBKodskoPrid.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CBKodskoPrid.FormattingEnabled = True
        Me.CBKodskoPrid.Location = New System.Drawing.Point(412, 222)
        Me.CBKodskoPrid.Name = "CBKodskoPrid"
        Me.CBKodskoPrid.Size = New System.Drawing.Size(365, 23)
        Me.CBKodskoPrid.TabIndex = 15
        '
        'CBKodsko_z
        '
        Me.CBKodsko_z.CausesValidation = False
        Me.CBKodsko_z.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CBKodsko_z.FormattingEnabled = True
        Me.CBKodsko_z.Location = New System.Drawing.Point(411, 64)
        Me.CBKodsko_z.Name = "CBKodsko_z"
        Me.CBKodsko_z.Size = New System.Drawing.Size(365, 23)
        Me.CBKodsko_z.TabIndex = 14
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RectangleShape1, Me.LineShape7, Me.LineShape6, Me.LineShape5, Me.LineShape4, Me.LineShape3, Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(843, 423)
        Me.ShapeContainer1.TabIndex = 31
        Me.ShapeContainer1.TabStop = False
        '
        'RectangleShape1
        '
        Me.RectangleShape1.BorderWidth = 2
        Me.RectangleShape1.Location = New System.Drawing.Point(87, 59)
        Me.RectangleShape1.Name = "RectangleShape1"
        Me.RectangleShape1.Size = New System.Drawing.Size(691, 194)
        '
        'LineShape7
        '
        Me.LineShape7.BorderWidth = 2
        Me.LineShape7.Name = "LineShape7"
        Me.LineShape7.X1 = 277
        Me.LineShape7.X2 = 277
        Me.LineShape7.Y1 = 59
        Me.LineShape7.Y2 = 252
        '
        'LineShape6
        '
        Me.LineShape6.Name = "LineShape6"
        Me.LineShape6.X1 = 87
        Me.LineShape6.X2 = 775
        Me.LineShape6.Y1 = 220
        Me.LineShape6.Y2 = 220
        '
        'LineShape5
        '
        Me.LineShape5.Name = "LineShape5"
        Me.LineShape5.X1 = 89
        Me.LineShape5.X2 = 775
        Me.LineShape5.Y1 = 194
        Me.LineShape5.Y2 = 194
        '
        'LineShape4
        '
        Me.LineShape4.Name = "LineShape4"
        Me.LineShape4.X1 = 89
        Me.LineShape4.X2 = 775
        Me.LineShape4.Y1 = 168
        Me.LineShape4.Y2 = 168
        '
        'LineShape3
        '
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 87
        Me.LineShape3.X2 = 775
        Me.LineShape3.Y1 = 142
        Me.LineShape3.Y2 = 142
        '
        'LineShape2
        '
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 86
        Me.LineShape2.X2 = 775
        Me.LineShape2.Y1 = 116
        Me.LineShape2.Y2 = 116
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 86
        Me.LineShape1.X2 = 775
        Me.LineShape1.Y1 = 90
        Me.LineShape1.Y2 = 90
        '
        'VyberKodsko_z
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(843, 423)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.CBKodskoPrid)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.CancelButon)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.CBKodsko_z)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmdNovaSkola)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblSkola)
        Me.Controls.Add(Me.TBKodskoPrid)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TBSamsko)
        Me.Controls.Add(Me.TBFormaz)
        Me.Controls.Add(Me.TBkodsko)
        Me.Controls.Add(Me.TBzriadz)
        Me.Controls.Add(Me.TBDruh)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TBIcrkoko)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Name = "VyberKodsko_z"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Výber kódu školy pred zápisom/opravou školy"
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents lblSkola As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents CancelButon As System.Windows.Forms.Button
    Friend WithEvents cmdNovaSkola As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TBKodskoPrid As System.Windows.Forms.TextBox
    Friend WithEvents TBSamsko As System.Windows.Forms.TextBox
    Friend WithEvents TBFormaz As System.Windows.Forms.TextBox
    Friend WithEvents TBzriadz As System.Windows.Forms.TextBox
    Friend WithEvents TBDruh As System.Windows.Forms.TextBox
    Friend WithEvents TBIcrkoko As System.Windows.Forms.TextBox
    Friend WithEvents TBkodsko As System.Windows.Forms.TextBox
    Friend WithEvents CBKodskoPrid As System.Windows.Forms.ComboBox
    Friend WithEvents CBKodsko_z As System.Windows.Forms.ComboBox
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape6 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape5 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape7 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents RectangleShape1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
End Class
