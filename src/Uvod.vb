''' <summary>
''' A startup dialog that checks a year, a month and a password as focus leaves each text box,
''' writing accepted values into heslo, strRok and strMesiac, which are declared outside this class.
''' Load resets those three, so values from an earlier pass are not reused. Each Validating handler
''' cancels the focus change and shows an ErrorProvider mark until its input passes. The password
''' box compares its text with the last line of heslo.txt beside the executable and, on a match,
''' sets heslo and shows the Menu form, while the button handlers only set DialogResult.
''' </summary>
Public Class Uvod
    Private Sub Uvod_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        heslo = False
        strRok = ""
        strMesiac = ""
    End Sub

    Private Sub OkButon_Click(sender As Object, e As EventArgs) Handles OkButon.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    Private Sub TBheslo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TBHeslo.KeyPress
        ' Enter (character 13) moves focus to the next control, which also raises this box's
        ' Validating check.
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub TBRok_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TBRok.KeyPress
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub TBMesiac_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TBMesiac.KeyPress
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub TBRok_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TBRok.Validating

        Dim strErrorMessage As String = "Chybne zadaný rok !"

        ' Val reads the leading number, so "2024" passes while "1999" or "20245" fails, and the
        ' length test also rejects entries like "2010.5".
        If Val(TBRok.Text) < 2010 Or TBRok.Text.Length <> 4 Then
            e.Cancel = True
            TBRok.Focus()
            TBRok.Select(0, TBRok.Text.Length)
            ErrorProvider1.SetError(TBRok, strErrorMessage)
            Exit Sub
        Else
            ErrorProvider1.SetError(TBRok, Nothing)
        End If

        strRok = TBRok.Text

    End Sub

    Private Sub TBMesiac_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TBMesiac.Validating

        Dim strErrorMessage As String = "Chybne zadaný mesiac !"

        If Not IsNumeric(TBMesiac.Text) Or Val(TBMesiac.Text) < 1 Or Val(TBMesiac.Text) > 12 Or TBMesiac.Text.Length > 2 Then
            e.Cancel = True
            TBMesiac.Focus()
            TBMesiac.Select(0, TBMesiac.Text.Length)
            ErrorProvider1.SetError(TBMesiac, strErrorMessage)
            Exit Sub
        Else
            ' A single digit is zero-padded, so "3" becomes "03" and strMesiac keeps two
            ' characters.
            If TBMesiac.Text.Length = 1 Then
                TBMesiac.Text = "0" + TBMesiac.Text
            End If
            ErrorProvider1.SetError(TBMesiac, Nothing)
        End If
        strMesiac = TBMesiac.Text

    End Sub

    Private Sub TBheslo_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TBHeslo.Validating

        Dim passfrom_file As String = ""
        Dim passLoaded As Boolean = False
        Dim strpath As String = Application.StartupPath
        Try
            FileOpen(1, strpath + "\heslo.txt", OpenMode.Input)
            ' Only the last line read is kept, so the password is the file's final line, and on a
            ' read error passLoaded stays False and any entry is refused.
            While Not EOF(1)
                passfrom_file = LineInput(1)
            End While
            passLoaded = True
        Catch
            MsgBox("Chyba pri otváraní súboru !", , Err.Description)
        Finally
            FileClose(1)
        End Try
        Dim strErrorMessage As String = "Chybne zadané heslo !"
        If passLoaded AndAlso TBHeslo.Text = Trim(passfrom_file) Then
            heslo = True
            ErrorProvider1.SetError(TBHeslo, Nothing)
            FileClose(1)
            My.Forms.Menu.Show()
        Else
            e.Cancel = True
            TBHeslo.Focus()
            TBHeslo.Select(0, TBHeslo.Text.Length)
            ErrorProvider1.SetError(TBHeslo, strErrorMessage)
        End If

    End Sub

    ' Closing the window does not wait for a valid year, month or password.
    Private Sub Uvod_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        e.Cancel = False
    End Sub

    Private Sub CancelButon_Click(sender As Object, e As EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub

    Private Sub TBHeslo_TextChanged(sender As Object, e As EventArgs) Handles TBHeslo.TextChanged

    End Sub
End Class
