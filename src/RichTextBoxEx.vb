' PLACEHOLDER until the issue "PowerPacks stand-in, and RichTextBoxEx" writes FormatRange.
Public Class RichTextBoxEx
    Inherits RichTextBox

    Public Function FormatRange(measureOnly As Boolean, e As System.Drawing.Printing.PrintPageEventArgs, charFrom As Integer, charTo As Integer) As Integer
        Return charTo
    End Function

    Public Sub FormatRangeDone()
    End Sub
End Class
