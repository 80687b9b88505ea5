' PLACEHOLDER until the issue "Oddiel III (Odd3_z) is missing" writes the form.
Public Class Odd3_z
    Inherits System.Windows.Forms.Form
End Class
