<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class kriteria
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
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LblVyber = New System.Windows.Forms.Label()
        Me.clbVsetko = New System.Windows.Forms.CheckedListBox()
        Me.cmdOkres = New System.Windows.Forms.Button()
        Me.cmdKraj = New System.Windows.Forms.Button()
        Me.cmdPrevadzkar = New System.Windows.Forms.Button()
        Me.cmdZriadovatel = New System.Windows.Forms.Button()
        Me.cmdZrus = New System.Windows.Forms.Button()
        Me.cmdZapis = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOdznac = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Button1 = New System.Windows.Forms.Button()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4})
        Me.DataGridView1.Location = New System.Drawing.Point(9, 26)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(424, 334)
        Me.DataGridView1.TabIndex = 0
        '
        'Column1
        '
        Me.Column1.HeaderText = "Výber"
        Me.Column1.Name = "Column1"
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column1.Width = 30
        '
        'Column2
        '
        Me.Column2.FillWeight = 50.0!
        Me.Column2.HeaderText = "Typ kritéria"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 120
        '
        'Column3
        '
        Me.Column3.HeaderText = "Kód"
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 30
        '
        'Column4
        '
        Me.Column4.HeaderText = "Kritérium"
        Me.Column4.Name = "Column4"
        Me.Column4.Width = 200
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Zvolené kritériá"
        '
        'LblVyber
        '
        Me.LblVyber.AutoSize = True
        Me.LblVyber.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblVyber.Location = New System.Drawing.Point(439, 9)
        Me.LblVyber.Name = "LblVyber"
        Me.LblVyber.Size = New System.Drawing.Size(42, 15)
        Me.LblVyber.TabIndex = 6
        Me.LblVyber.Text = "Okres"
        Me.LblVyber.Visible = False
        '
        'clbVsetko
        '
        Me.clbVsetko.FormattingEnabled = True
        Me.clbVsetko.Location = New System.Drawing.Point(439, 26)
        Me.clbVsetko.Name = "clbVsetko"
        Me.clbVsetko.Size = New System.Drawing.Size(253, 334)
        Me.clbVsetko.TabIndex = 10
        '
        'cmdOkres
        '
        Me.cmdOkres.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdOkres.Location = New System.Drawing.Point(714, 62)
        Me.cmdOkres.Name = "cmdOkres"
        Me.cmdOkres.Size = New System.Drawing.Size(125, 30)
        Me.cmdOkres.TabIndex = 14
        Me.cmdOkres.Text = "okres"
        Me.cmdOkres.UseVisualStyleBackColor = True
        '
        'cmdKraj
        '
        Me.cmdKraj.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdKraj.Location = New System.Drawing.Point(714, 98)
        Me.cmdKraj.Name = "cmdKraj"
        Me.cmdKraj.Size = New System.Drawing.Size(125, 30)
        Me.cmdKraj.TabIndex = 15
        Me.cmdKraj.Text = "kraj"
        Me.cmdKraj.UseVisualStyleBackColor = True
        '
        'cmdPrevadzkar
        '
        Me.cmdPrevadzkar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdPrevadzkar.Location = New System.Drawing.Point(714, 134)
        Me.cmdPrevadzkar.Name = "cmdPrevadzkar"
        Me.cmdPrevadzkar.Size = New System.Drawing.Size(125, 30)
        Me.cmdPrevadzkar.TabIndex = 16
        Me.cmdPrevadzkar.Text = "prevádzkár"
        Me.cmdPrevadzkar.UseVisualStyleBackColor = True
        '
        'cmdZriadovatel
        '
        Me.cmdZriadovatel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdZriadovatel.Location = New System.Drawing.Point(714, 170)
        Me.cmdZriadovatel.Name = "cmdZriadovatel"
        Me.cmdZriadovatel.Size = New System.Drawing.Size(125, 30)
        Me.cmdZriadovatel.TabIndex = 17
        Me.cmdZriadovatel.Text = "forma zriaďovateľa"
        Me.cmdZriadovatel.UseVisualStyleBackColor = True
        '
        'cmdZrus
        '
        Me.cmdZrus.Location = New System.Drawing.Point(9, 366)
        Me.cmdZrus.Name = "cmdZrus"
        Me.cmdZrus.Size = New System.Drawing.Size(120, 30)
        Me.cmdZrus.TabIndex = 19
        Me.cmdZrus.Text = "Vymaž kritériá"
        Me.cmdZrus.UseVisualStyleBackColor = True
        '
        'cmdZapis
        '
        Me.cmdZapis.Location = New System.Drawing.Point(156, 366)
        Me.cmdZapis.Name = "cmdZapis"
        Me.cmdZapis.Size = New System.Drawing.Size(120, 30)
        Me.cmdZapis.TabIndex = 20
        Me.cmdZapis.Text = "Zapíš kritériá"
        Me.cmdZapis.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(715, 366)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(124, 30)
        Me.cmdCancel.TabIndex = 21
        Me.cmdCancel.Text = "Naspäť"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOdznac
        '
        Me.cmdOdznac.Location = New System.Drawing.Point(714, 289)
        Me.cmdOdznac.Name = "cmdOdznac"
        Me.cmdOdznac.Size = New System.Drawing.Size(125, 29)
        Me.cmdOdznac.TabIndex = 22
        Me.cmdOdznac.Text = "Zruš selekciu"
        Me.cmdOdznac.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(707, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(143, 14)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "Číselníky pre typ kritéria"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape4, Me.LineShape3, Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(862, 417)
        Me.ShapeContainer1.TabIndex = 24
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape4
        '
        Me.LineShape4.Name = "LineShape4"
        Me.LineShape4.X1 = 707
        Me.LineShape4.X2 = 847
        Me.LineShape4.Y1 = 50
        Me.LineShape4.Y2 = 50
        '
        'LineShape3
        '
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 847
        Me.LineShape3.X2 = 847
        Me.LineShape3.Y1 = 50
        Me.LineShape3.Y2 = 208
        '
        'LineShape2
        '
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 707
        Me.LineShape2.X2 = 847
        Me.LineShape2.Y1 = 208
        Me.LineShape2.Y2 = 208
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 706
        Me.LineShape1.X2 = 706
        Me.LineShape1.Y1 = 50
        Me.LineShape1.Y2 = 208
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(310, 366)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(120, 30)
        Me.Button1.TabIndex = 25
        Me.Button1.Text = "Tlač zostavy"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'kriteria
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(862, 417)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdOdznac)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdZapis)
        Me.Controls.Add(Me.cmdZrus)
        Me.Controls.Add(Me.cmdZriadovatel)
        Me.Controls.Add(Me.cmdPrevadzkar)
        Me.Controls.Add(Me.cmdKraj)
        Me.Controls.Add(Me.cmdOkres)
        Me.Controls.Add(Me.clbVsetko)
        Me.Controls.Add(Me.LblVyber)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Name = "kriteria"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Výber kritérií"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LblVyber As System.Windows.Forms.Label
    Friend WithEvents clbVsetko As System.Windows.Forms.CheckedListBox
    Friend WithEvents cmdOkres As System.Windows.Forms.Button
    Friend WithEvents cmdKraj As System.Windows.Forms.Button
    Friend WithEvents cmdPrevadzkar As System.Windows.Forms.Button
    Friend WithEvents cmdZriadovatel As System.Windows.Forms.Button
    Friend WithEvents cmdZrus As System.Windows.Forms.Button
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdZapis As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdOdznac As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
