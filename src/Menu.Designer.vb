<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Menu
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
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.VstupyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZápisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProtokolToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZápisOpravaVČíselnikuJazykovToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VýstupyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JednotkovéToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PodľaZoznamuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PodľaKODSKOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VýberKritériíToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnalytickýVýkazToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SumárneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VýberKritériíToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SumárnyVýkazToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NovéToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VýberKritériíToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NovýVýkazToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KoniecToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UkončeniePráceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VstupyToolStripMenuItem, Me.VýstupyToolStripMenuItem, Me.KoniecToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(587, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'VstupyToolStripMenuItem
        '
        Me.VstupyToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ZápisToolStripMenuItem, Me.ProtokolToolStripMenuItem, Me.ZápisOpravaVČíselnikuJazykovToolStripMenuItem})
        Me.VstupyToolStripMenuItem.Name = "VstupyToolStripMenuItem"
        Me.VstupyToolStripMenuItem.Size = New System.Drawing.Size(55, 20)
        Me.VstupyToolStripMenuItem.Text = "Vstupy"
        '
        'ZápisToolStripMenuItem
        '
        Me.ZápisToolStripMenuItem.Name = "ZápisToolStripMenuItem"
        Me.ZápisToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.ZápisToolStripMenuItem.Text = "Zápis / Oprava /Výmaz  výkazov"
        '
        'ProtokolToolStripMenuItem
        '
        Me.ProtokolToolStripMenuItem.Name = "ProtokolToolStripMenuItem"
        Me.ProtokolToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.ProtokolToolStripMenuItem.Text = "Protokol"
        '
        'ZápisOpravaVČíselnikuJazykovToolStripMenuItem
        '
        Me.ZápisOpravaVČíselnikuJazykovToolStripMenuItem.Name = "ZápisOpravaVČíselnikuJazykovToolStripMenuItem"
        Me.ZápisOpravaVČíselnikuJazykovToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.ZápisOpravaVČíselnikuJazykovToolStripMenuItem.Text = "Zápis / Oprava v číselniku jazykov"
        '
        'VýstupyToolStripMenuItem
        '
        Me.VýstupyToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.JednotkovéToolStripMenuItem, Me.ToolStripMenuItem2, Me.SumárneToolStripMenuItem, Me.NovéToolStripMenuItem, Me.ExportToolStripMenuItem})
        Me.VýstupyToolStripMenuItem.Name = "VýstupyToolStripMenuItem"
        Me.VýstupyToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.VýstupyToolStripMenuItem.Text = "Výstupy"
        '
        'JednotkovéToolStripMenuItem
        '
        Me.JednotkovéToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PodľaZoznamuToolStripMenuItem, Me.PodľaKODSKOToolStripMenuItem})
        Me.JednotkovéToolStripMenuItem.Name = "JednotkovéToolStripMenuItem"
        Me.JednotkovéToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.JednotkovéToolStripMenuItem.Text = "Jednotkové"
        '
        'PodľaZoznamuToolStripMenuItem
        '
        Me.PodľaZoznamuToolStripMenuItem.Name = "PodľaZoznamuToolStripMenuItem"
        Me.PodľaZoznamuToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.PodľaZoznamuToolStripMenuItem.Text = "Výber kritérií"
        '
        'PodľaKODSKOToolStripMenuItem
        '
        Me.PodľaKODSKOToolStripMenuItem.Name = "PodľaKODSKOToolStripMenuItem"
        Me.PodľaKODSKOToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.PodľaKODSKOToolStripMenuItem.Text = "Jednotkový výkaz"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VýberKritériíToolStripMenuItem, Me.AnalytickýVýkazToolStripMenuItem})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(225, 22)
        Me.ToolStripMenuItem2.Text = "Analytické"
        '
        'VýberKritériíToolStripMenuItem
        '
        Me.VýberKritériíToolStripMenuItem.Name = "VýberKritériíToolStripMenuItem"
        Me.VýberKritériíToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.VýberKritériíToolStripMenuItem.Text = "Výber kritérií"
        '
        'AnalytickýVýkazToolStripMenuItem
        '
        Me.AnalytickýVýkazToolStripMenuItem.Name = "AnalytickýVýkazToolStripMenuItem"
        Me.AnalytickýVýkazToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.AnalytickýVýkazToolStripMenuItem.Text = "Analytický výkaz"
        '
        'SumárneToolStripMenuItem
        '
        Me.SumárneToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VýberKritériíToolStripMenuItem1, Me.SumárnyVýkazToolStripMenuItem})
        Me.SumárneToolStripMenuItem.Name = "SumárneToolStripMenuItem"
        Me.SumárneToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.SumárneToolStripMenuItem.Text = "Sumárne"
        '
        'VýberKritériíToolStripMenuItem1
        '
        Me.VýberKritériíToolStripMenuItem1.Name = "VýberKritériíToolStripMenuItem1"
        Me.VýberKritériíToolStripMenuItem1.Size = New System.Drawing.Size(153, 22)
        Me.VýberKritériíToolStripMenuItem1.Text = "Výber kritérií"
        '
        'SumárnyVýkazToolStripMenuItem
        '
        Me.SumárnyVýkazToolStripMenuItem.Name = "SumárnyVýkazToolStripMenuItem"
        Me.SumárnyVýkazToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.SumárnyVýkazToolStripMenuItem.Text = "Sumárny výkaz"
        '
        'NovéToolStripMenuItem
        '
        Me.NovéToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VýberKritériíToolStripMenuItem2, Me.NovýVýkazToolStripMenuItem})
        Me.NovéToolStripMenuItem.Name = "NovéToolStripMenuItem"
        Me.NovéToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.NovéToolStripMenuItem.Text = "Sumár poslucháčov a kurzov"
        '
        'VýberKritériíToolStripMenuItem2
        '
        Me.VýberKritériíToolStripMenuItem2.Name = "VýberKritériíToolStripMenuItem2"
        Me.VýberKritériíToolStripMenuItem2.Size = New System.Drawing.Size(225, 22)
        Me.VýberKritériíToolStripMenuItem2.Text = "Výber kritérií"
        '
        'NovýVýkazToolStripMenuItem
        '
        Me.NovýVýkazToolStripMenuItem.Name = "NovýVýkazToolStripMenuItem"
        Me.NovýVýkazToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.NovýVýkazToolStripMenuItem.Text = "Sumár poslucháčov a kurzov"
        '
        'ExportToolStripMenuItem
        '
        Me.ExportToolStripMenuItem.Name = "ExportToolStripMenuItem"
        Me.ExportToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.ExportToolStripMenuItem.Text = "Export"
        '
        'KoniecToolStripMenuItem
        '
        Me.KoniecToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UkončeniePráceToolStripMenuItem})
        Me.KoniecToolStripMenuItem.Name = "KoniecToolStripMenuItem"
        Me.KoniecToolStripMenuItem.Size = New System.Drawing.Size(55, 20)
        Me.KoniecToolStripMenuItem.Text = "Koniec"
        '
        'UkončeniePráceToolStripMenuItem
        '
        Me.UkončeniePráceToolStripMenuItem.Name = "UkončeniePráceToolStripMenuItem"
        Me.UkončeniePráceToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.UkončeniePráceToolStripMenuItem.Text = "Ukončenie práce"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Arial", 10.18868!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button1.Location = New System.Drawing.Point(12, 59)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(206, 32)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Prihlásenie do programu"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Menu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(587, 338)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Menu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents VstupyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZápisToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProtokolToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VýstupyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JednotkovéToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PodľaZoznamuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PodľaKODSKOToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SumárneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KoniecToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UkončeniePráceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VýberKritériíToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SumárnyVýkazToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VýberKritériíToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnalytickýVýkazToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZápisOpravaVČíselnikuJazykovToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents NovéToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VýberKritériíToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents NovýVýkazToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ExportToolStripMenuItem As ToolStripMenuItem
End Class
