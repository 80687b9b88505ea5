' PLACEHOLDER until the issue "Oddiel I (Odd1) is missing" writes the form.
Public Class Odd1
    Inherits System.Windows.Forms.Form
    Friend WithEvents DataGridView1 As New DataGridView
End Class
