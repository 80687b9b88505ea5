' PLACEHOLDER until the issue "Oddiel II (Odd2) has no designer part" writes it.
Partial Class Odd2
    Inherits System.Windows.Forms.Form
    Sub nuluj101()
    End Sub
    Sub enabluj101()
    End Sub
    Sub disabluj101()
    End Sub
    Sub mazeErroryO2()
    End Sub
    Function suNuloveTB() As Boolean
        Return False
    End Function
    Function kontrolujOdd2() As Object
        Return Nothing
    End Function
    Function kontrolujKS2() As Object
        Return Nothing
    End Function
End Class
