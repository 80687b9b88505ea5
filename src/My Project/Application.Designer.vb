Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.v18.Menu
        End Sub
    End Class
End Namespace
