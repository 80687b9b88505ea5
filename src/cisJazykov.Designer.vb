<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cisJazykov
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
        Me.RectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.LineShape7 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TBKodJazyka = New System.Windows.Forms.TextBox()
        Me.TBTextJazyka = New System.Windows.Forms.TextBox()
        Me.TBPoznamka = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lbJazyky = New System.Windows.Forms.ListBox()
        Me.cmdZapisat = New System.Windows.Forms.Button()
        Me.cmdVymaz = New System.Windows.Forms.Button()
        Me.cmdNovyJazyk = New System.Windows.Forms.Button()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.cmdNaspat = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RectangleShape1
        '
        Me.RectangleShape1.BorderWidth = 2
        Me.RectangleShape1.Location = New System.Drawing.Point(82, 70)
        Me.RectangleShape1.Name = "RectangleShape1"
        Me.RectangleShape1.Size = New System.Drawing.Size(392, 93)
        '
        'LineShape7
        '
        Me.LineShape7.BorderWidth = 2
        Me.LineShape7.Name = "LineShape7"
        Me.LineShape7.X1 = 272
        Me.LineShape7.X2 = 272
        Me.LineShape7.Y1 = 70
        Me.LineShape7.Y2 = 162
        '
        'LineShape2
        '
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 81
        Me.LineShape2.X2 = 474
        Me.LineShape2.Y1 = 132
        Me.LineShape2.Y2 = 132
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 81
        Me.LineShape1.X2 = 474
        Me.LineShape1.Y1 = 101
        Me.LineShape1.Y2 = 101
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1, Me.LineShape2, Me.LineShape7, Me.RectangleShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(761, 409)
        Me.ShapeContainer1.TabIndex = 0
        Me.ShapeContainer1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(122, 82)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Kód jazyka"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(120, 113)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Text jazyka"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.Location = New System.Drawing.Point(124, 139)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(74, 15)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Poznámka"
        '
        'TBKodJazyka
        '
        Me.TBKodJazyka.Location = New System.Drawing.Point(283, 77)
        Me.TBKodJazyka.Name = "TBKodJazyka"
        Me.TBKodJazyka.Size = New System.Drawing.Size(175, 20)
        Me.TBKodJazyka.TabIndex = 4
        Me.TBKodJazyka.Tag = ""
        '
        'TBTextJazyka
        '
        Me.TBTextJazyka.Location = New System.Drawing.Point(283, 108)
        Me.TBTextJazyka.Name = "TBTextJazyka"
        Me.TBTextJazyka.Size = New System.Drawing.Size(175, 20)
        Me.TBTextJazyka.TabIndex = 5
        '
        'TBPoznamka
        '
        Me.TBPoznamka.Location = New System.Drawing.Point(283, 139)
        Me.TBPoznamka.Name = "TBPoznamka"
        Me.TBPoznamka.Size = New System.Drawing.Size(175, 20)
        Me.TBPoznamka.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.Location = New System.Drawing.Point(517, 45)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(206, 15)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Výber jazyka na aktualizáciu/výmaz"
        '
        'lbJazyky
        '
        Me.lbJazyky.AllowDrop = True
        Me.lbJazyky.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbJazyky.FormattingEnabled = True
        Me.lbJazyky.ItemHeight = 14
        Me.lbJazyky.Location = New System.Drawing.Point(520, 65)
        Me.lbJazyky.Name = "lbJazyky"
        Me.lbJazyky.Size = New System.Drawing.Size(210, 270)
        Me.lbJazyky.TabIndex = 10
        '
        'cmdZapisat
        '
        Me.cmdZapisat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdZapisat.Location = New System.Drawing.Point(81, 190)
        Me.cmdZapisat.Name = "cmdZapisat"
        Me.cmdZapisat.Size = New System.Drawing.Size(148, 30)
        Me.cmdZapisat.TabIndex = 12
        Me.cmdZapisat.Text = "Zapísať jazyk"
        Me.cmdZapisat.UseVisualStyleBackColor = True
        '
        'cmdVymaz
        '
        Me.cmdVymaz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdVymaz.Location = New System.Drawing.Point(520, 341)
        Me.cmdVymaz.Name = "cmdVymaz"
        Me.cmdVymaz.Size = New System.Drawing.Size(111, 30)
        Me.cmdVymaz.TabIndex = 13
        Me.cmdVymaz.Text = "Vymazať"
        Me.cmdVymaz.UseVisualStyleBackColor = True
        '
        'cmdNovyJazyk
        '
        Me.cmdNovyJazyk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdNovyJazyk.Location = New System.Drawing.Point(327, 190)
        Me.cmdNovyJazyk.Name = "cmdNovyJazyk"
        Me.cmdNovyJazyk.Size = New System.Drawing.Size(148, 30)
        Me.cmdNovyJazyk.TabIndex = 14
        Me.cmdNovyJazyk.Text = "Nový jazyk"
        Me.cmdNovyJazyk.UseVisualStyleBackColor = True
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'cmdNaspat
        '
        Me.cmdNaspat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdNaspat.Location = New System.Drawing.Point(85, 341)
        Me.cmdNaspat.Name = "cmdNaspat"
        Me.cmdNaspat.Size = New System.Drawing.Size(148, 30)
        Me.cmdNaspat.TabIndex = 15
        Me.cmdNaspat.Text = "Naspäť"
        Me.cmdNaspat.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.Location = New System.Drawing.Point(78, 50)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(116, 15)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Aktualizácia údajov"
        '
        'cisJazykov
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(761, 409)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmdNaspat)
        Me.Controls.Add(Me.cmdNovyJazyk)
        Me.Controls.Add(Me.cmdVymaz)
        Me.Controls.Add(Me.cmdZapisat)
        Me.Controls.Add(Me.lbJazyky)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TBPoznamka)
        Me.Controls.Add(Me.TBTextJazyka)
        Me.Controls.Add(Me.TBKodJazyka)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Name = "cisJazykov"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Aktualizácia číselníka jazykov"
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RectangleShape1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents LineShape7 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TBKodJazyka As System.Windows.Forms.TextBox
    Friend WithEvents TBTextJazyka As System.Windows.Forms.TextBox
    Friend WithEvents TBPoznamka As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lbJazyky As System.Windows.Forms.ListBox
    Friend WithEvents cmdZapisat As System.Windows.Forms.Button
    Friend WithEvents cmdVymaz As System.Windows.Forms.Button
    Friend WithEvents cmdNovyJazyk As System.Windows.Forms.Button
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents cmdNaspat As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
