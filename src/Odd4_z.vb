''' <summary>
''' A Windows Forms dialog that edits six counts (rows 0401, 0402 and 0416, columns 02 and 03) of
''' one record in table sv18_01A of the shared dataset ds_01A, whose position is given by the shared
''' currentRecordIndex. On load it fills the boxes from that row, or with zeros when the index is
''' -1. Each box's Validating handler checks its format and flags problems through ErrorProvider1.
''' OK refuses to continue while any such flag remains, then runs cross-field checks through
''' ErrorProvider2 and asks whether to save despite them. It then either inserts a new row through
''' da_01A or runs a parameterized UPDATE, and both OK and Cancel clear the two providers before
''' closing the dialog.
''' </summary>
Public Class Odd4_z
    Private Sub Odd4_z_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The school label is read from VyberKodsko_z's default instance, so that form must
        ' already hold the selected school.
        lblSkola.Text = VyberKodsko_z.lblSkola.Text
        Try
            ' An index of -1 means the school has no row yet; any other value is a row position in
            ' sv18_01A, and each cell is converted implicitly to text.
            If currentRecordIndex > -1 Then
                TB401_02.Text = ds_01A.Tables("sv18_01A").Rows(currentRecordIndex).Item("P0401_02")
                TB401_03.Text = ds_01A.Tables("sv18_01A").Rows(currentRecordIndex).Item("P0401_03")
                TB402_02.Text = ds_01A.Tables("sv18_01A").Rows(currentRecordIndex).Item("P0402_02")
                TB402_03.Text = ds_01A.Tables("sv18_01A").Rows(currentRecordIndex).Item("P0402_03")
                TB416_02.Text = ds_01A.Tables("sv18_01A").Rows(currentRecordIndex).Item("P0416_02")
                TB416_03.Text = ds_01A.Tables("sv18_01A").Rows(currentRecordIndex).Item("P0416_03")
            Else
                ' A new record starts with "0" in every box, so IsNumeric passes and every sum
                ' check holds (0 = 0 + 0) until the user types.
                TB401_02.Text = "0"
                TB401_03.Text = "0"
                TB402_02.Text = "0"
                TB402_03.Text = "0"
                TB416_02.Text = "0"
                TB416_03.Text = "0"
            End If
            ' Focusing and selecting the first box lets the user overwrite its value by typing.
            TB401_02.Focus()
            TB401_02.Select(0, TB401_02.Text.Length)

        Catch

        End Try
    End Sub

    Private Sub OkButon_Click(sender As Object, e As EventArgs) Handles OkButon.Click
        Dim commandUPDATE As String
        Dim err As String
        Dim chybaO4 As Boolean = False

        ' The command builder attaches to da_01A and supplies the insert command that
        ' da_01A.Update uses for a new row, so it must exist before that call.
        Dim cmbuilder_01A As New OleDb.OleDbCommandBuilder(da_01A)
        Dim _control As Control
        ' OK does nothing while any text box still shows a format error from ErrorProvider1;
        ' Me.Controls holds only the form's direct children, so boxes inside containers are not
        ' checked here.
        For Each _control In Me.Controls
            If TypeOf _control Is System.Windows.Forms.TextBox Then
                If ErrorProvider1.GetError(_control) <> "" Then
                    Exit Sub
                End If
            End If
        Next _control


        'kontrola správnosti zápisu KS
        err = "Riadok 0416_02 sa nerovná súčtu 0401_02+0402_02 !"
        ' Val reads the leading number and gives 0 for empty text; for example, 0401_02 = 5 and
        ' 0402_02 = 7 require 0416_02 = 12, and 13 flags the box.
        If Val(TB416_02.Text) <> (Val(TB401_02.Text) + Val(TB402_02.Text)) Then
            TB416_02.Focus()
            TB416_02.Select(0, TB416_02.Text.Length)
            ErrorProvider2.SetError(TB416_02, err)
        Else
            ErrorProvider2.SetError(TB416_02, Nothing)
        End If
        err = "Riadok 0416_03 sa nerovná súčtu 0401_03+0402_03 !"
        ' The same sum rule applies to column 03, but the box is flagged without moving focus.
        If Val(TB416_03.Text) <> (Val(TB401_03.Text) + Val(TB402_03.Text)) Then
            ErrorProvider2.SetError(TB416_03, err)
        Else
            ErrorProvider2.SetError(TB416_03, Nothing)
        End If
        err = "V riadku 0401 neplatí s2 >= s3 !"
        ' Within a row, column 03 may not exceed column 02; 0401_02 = 4 with 0401_03 = 6 flags
        ' TB401_02.
        If Val(TB401_03.Text) > Val(TB401_02.Text) Then
            ErrorProvider2.SetError(TB401_02, err)
        Else
            ErrorProvider2.SetError(TB401_02, Nothing)
        End If
        err = "V riadku 0402 neplatí s2 >= s3 !"
        If Val(TB402_03.Text) > Val(TB402_02.Text) Then
            ErrorProvider2.SetError(TB402_02, err)
        Else
            ErrorProvider2.SetError(TB402_02, Nothing)
        End If

        ' Only the four cross-field flags are checked here. Answering No keeps the dialog open at
        ' the first box, and Yes continues and records the choice in chybaO4.
        If ErrorProvider2.GetError(TB416_02) <> "" Or ErrorProvider2.GetError(TB416_03) <> "" Or
           ErrorProvider2.GetError(TB401_02) <> "" Or ErrorProvider2.GetError(TB402_02) <> "" Then
            If MessageBox.Show("Ešte ste neopravili všetky chyby, chcete vetu zapisať aj s chybami ?", "Chyba",
                               MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                TB401_02.Focus()
                TB401_02.Select(0, TB401_02.Text.Length)
                Exit Sub
            Else
                chybaO4 = True
            End If

        End If


        ' With no existing row, a complete new row is built and inserted; otherwise only this
        ' page's columns are updated.
        If currentRecordIndex = -1 Then
            ' Every column of the new row is set, so fields belonging to other pages (P0116…,
            ' P0216…, P03…) start at 0 and their error flags at False.
            dsNewRow = ds_01A.Tables("sv18_01A").NewRow()
            ' Period and school identity come from the shared strRok and strMesiac and from the
            ' text boxes of VyberKodsko_z.
            dsNewRow.Item("rok") = strRok
            dsNewRow.Item("mesiac") = strMesiac
            dsNewRow.Item("kodsko") = VyberKodsko_z.TBkodsko.Text
            dsNewRow.Item("icrkoko") = VyberKodsko_z.TBIcrkoko.Text
            dsNewRow.Item("druhsk") = VyberKodsko_z.TBDruh.Text
            dsNewRow.Item("zriadz") = VyberKodsko_z.TBzriadz.Text
            dsNewRow.Item("formaz") = VyberKodsko_z.TBFormaz.Text
            dsNewRow.Item("samsko") = VyberKodsko_z.TBSamsko.Text
            dsNewRow.Item("kodskom") = VyberKodsko_z.TBKodskoPrid.Text
            ' Box text is assigned as is, and the DataTable converts it to each column's type.
            dsNewRow.Item("P0401_02") = TB401_02.Text
            dsNewRow.Item("P0401_03") = TB401_03.Text
            dsNewRow.Item("P0402_02") = TB402_02.Text
            dsNewRow.Item("P0402_03") = TB402_03.Text
            dsNewRow.Item("P0416_02") = TB416_02.Text
            dsNewRow.Item("P0416_03") = TB416_03.Text
            dsNewRow.Item("P0116_02") = 0
            dsNewRow.Item("P0116_03") = 0
            dsNewRow.Item("P0116_04") = 0
            dsNewRow.Item("P0116_05") = 0
            dsNewRow.Item("P0116_06") = 0
            dsNewRow.Item("P0116_07") = 0
            dsNewRow.Item("P0116_08") = 0
            dsNewRow.Item("P0116_09") = 0
            dsNewRow.Item("P0116_10") = 0
            dsNewRow.Item("P0116_11") = 0
            dsNewRow.Item("P0116_12") = 0
            dsNewRow.Item("P0216_02") = 0
            dsNewRow.Item("P0216_03") = 0
            dsNewRow.Item("P0216_04") = 0
            dsNewRow.Item("P0216_05") = 0
            dsNewRow.Item("P0216_06") = 0
            dsNewRow.Item("P0216_07") = 0
            dsNewRow.Item("P0216_08") = 0
            dsNewRow.Item("P0216_09") = 0
            dsNewRow.Item("P0216_10") = 0
            dsNewRow.Item("P0216_11") = 0
            dsNewRow.Item("P0216_12") = 0
            dsNewRow.Item("P0216_13") = 0
            dsNewRow.Item("P0216_14") = 0
            dsNewRow.Item("P0216_15") = 0
            dsNewRow.Item("P0301_02") = 0
            dsNewRow.Item("P0302_02") = 0
            dsNewRow.Item("P0303_02") = 0
            dsNewRow.Item("P0304_02") = 0
            dsNewRow.Item("P0305_02") = 0
            dsNewRow.Item("P0316_02") = 0
            dsNewRow.Item("CHYBA_KS1") = False
            dsNewRow.Item("CHYBA_KS2") = False
            dsNewRow.Item("CHYBA_O1") = False
            dsNewRow.Item("CHYBA_O2") = False
            dsNewRow.Item("CHYBA_O3") = False
            ' chyba_o4 is True only when the user chose to save despite cross-field errors.
            If chybaO4 Then
                dsNewRow.Item("chyba_o4") = True
            Else
                dsNewRow.Item("chyba_o4") = False
            End If

            ' The row must be in the table before Update, which sends only added or changed rows
            ' to the database.
            ds_01A.Tables("sv18_01A").Rows.Add(dsNewRow)

            da_01A.Update(ds_01A, "sv18_01A")
            ' This re-reads the index of the record just inserted for this school, so a later save
            ' takes the UPDATE branch instead of adding a second row, and opens the school's view
            ' (viewKodsko), so that Naspäť checks the new report.
            otvor01A_View()
        Else
            ' OleDb binds ? placeholders by position, not by name, so the AddWithValue calls below
            ' must follow the SET list and then the WHERE value in this exact order.
            commandUPDATE = "UPDATE sv18_01A SET " &
                "P0401_02 = ? " &
                ",P0401_03=? " &
                ",P0402_02= ? " &
                ",P0402_03 = ? " &
                ",P0416_02=? " &
                ",P0416_03= ? " &
                ",chyba_o4=?" &
                      " WHERE KODSKO = ?"
            ' The statement runs on the shared connection con_01ab, which is opened only around
            ' ExecuteNonQuery and closed right after it.
            da_01A.SelectCommand = New System.Data.OleDb.OleDbCommand(commandUPDATE, con_01ab)
            da_01A.SelectCommand.Parameters.AddWithValue("@P0401_02", TB401_02.Text)
            da_01A.SelectCommand.Parameters.AddWithValue("@P0401_03", TB401_03.Text)
            da_01A.SelectCommand.Parameters.AddWithValue("@P0402_02", TB402_02.Text)
            da_01A.SelectCommand.Parameters.AddWithValue("@P0402_03", TB402_03.Text)
            da_01A.SelectCommand.Parameters.AddWithValue("@P0416_02", TB416_02.Text)
            da_01A.SelectCommand.Parameters.AddWithValue("@P0416_03", TB416_03.Text)
            da_01A.SelectCommand.Parameters.AddWithValue("@chyba_o4", chybaO4)
            da_01A.SelectCommand.Parameters.AddWithValue("@KODSKO", VyberKodsko_z.TBkodsko.Text)
            con_01ab.Open()
            da_01A.SelectCommand.ExecuteNonQuery()
            con_01ab.Close()
            ' iniDS_01A runs only after the write has finished and the connection is closed.
            iniDS_01A()
        End If

        ' Both providers' icons are cleared before returning, and setting DialogResult closes the
        ' modal dialog with OK.
        vymazErory()
        Me.DialogResult = DialogResult.OK

    End Sub

    ''' <summary>
    ''' Returns True when every box is empty or exactly "0"; text such as "00" or " 0" counts as
    ''' non-zero. With no As clause, the result is an Object that holds a Boolean.
    ''' </summary>
    Function suNuloveHodnoty()

        If (TB401_02.Text.Length = 0 Or TB401_02.Text = "0") And
           (TB401_03.Text.Length = 0 Or TB401_03.Text = "0") And
           (TB402_02.Text.Length = 0 Or TB402_02.Text = "0") And
           (TB402_03.Text.Length = 0 Or TB402_03.Text = "0") And
           (TB416_02.Text.Length = 0 Or TB416_02.Text = "0") And
           (TB416_03.Text.Length = 0 Or TB416_03.Text = "0") Then

            suNuloveHodnoty = True
        Else
            suNuloveHodnoty = False
        End If
    End Function
    ''' <summary>
    ''' Cancel writes nothing; it only clears the error icons and closes with DialogResult.Cancel.
    ''' </summary>
    Private Sub CancelButon_Click(sender As Object, e As EventArgs) Handles CancelButon.Click
        vymazErory()
        Me.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Enter (character 13) is turned into Tab, so the focus moves on in tab order and the box's
    ''' Validating handler runs as it would for a real Tab.
    ''' </summary>
    Private Sub TB401_02_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TB401_02.KeyPress
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
    Private Sub TB401_03_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TB401_03.KeyPress
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
    Private Sub TB402_02_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TB402_02.KeyPress
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
    Private Sub TB402_03_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TB402_03.KeyPress
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
    Private Sub TB416_02_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TB416_02.KeyPress
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
    Private Sub TB416_03_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TB416_03.KeyPress
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' More than three characters or non-numeric text cancels the focus change, so the user cannot
    ''' leave the box. For example, "1000" fails the length rule, "abc" fails IsNumeric, and empty
    ''' text also fails IsNumeric.
    ''' </summary>
    Private Sub TB416_02_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TB416_02.Validating
        Dim err As String
        err = "Položka môže mať maximálne 3 znaky a musí byť numerická !"
        If TB416_02.Text.Length > 3 Or Not IsNumeric(TB416_02.Text) Then
            e.Cancel = True
            TB416_02.Focus()
            TB416_02.Select(0, TB416_02.Text.Length)
            ErrorProvider1.SetError(TB416_02, err)
        Else
            ErrorProvider1.SetError(TB416_02, Nothing)
        End If
    End Sub
    Private Sub TB416_03_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TB416_03.Validating
        Dim err As String
        err = "Položka môže mať maximálne 3 znaky a musí byť numerická !"

        If TB416_03.Text.Length > 3 Or Not IsNumeric(TB416_03.Text) Then
            e.Cancel = True
            TB416_03.Focus()
            TB416_03.Select(0, TB416_03.Text.Length)
            ErrorProvider1.SetError(TB416_03, err)
        Else
            ErrorProvider1.SetError(TB416_03, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' The same three-character numeric rule is applied to every other box; err is declared as
    ''' Object here but only ever holds the message text.
    ''' </summary>
    Private Sub TB401_02_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TB401_02.Validating
        Dim err As Object
        err = "Položka môže mať maximálne 3 znaky a musí byť numerická !"
        If TB401_02.Text.Length > 3 Or Not IsNumeric(TB401_02.Text) Then
            e.Cancel = True
            TB401_02.Focus()
            TB401_02.Select(0, TB401_02.Text.Length)
            ErrorProvider1.SetError(TB401_02, err)
        Else
            ErrorProvider1.SetError(TB401_02, Nothing)
        End If
    End Sub
    Private Sub TB401_03_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TB401_03.Validating
        Dim err As Object
        err = "Položka môže mať maximálne 3 znaky a musí byť numerická !"
        If TB401_03.Text.Length > 3 Or Not IsNumeric(TB401_03.Text) Then
            e.Cancel = True
            TB401_03.Focus()
            TB401_03.Select(0, TB401_03.Text.Length)
            ErrorProvider1.SetError(TB401_03, err)
        Else
            ErrorProvider1.SetError(TB401_03, Nothing)
        End If
    End Sub
    Private Sub TB402_02_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TB402_02.Validating
        Dim err As Object

        err = "Položka môže mať maximálne 3 znaky a musí byť numerická !"
        If TB402_02.Text.Length > 3 Or Not IsNumeric(TB402_02.Text) Then
            e.Cancel = True
            TB402_02.Focus()
            TB402_02.Select(0, TB402_02.Text.Length)
            ErrorProvider1.SetError(TB402_02, err)
        Else
            ErrorProvider1.SetError(TB402_02, Nothing)
        End If
    End Sub
    Private Sub TB402_03_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TB402_03.Validating
        Dim err As Object
        err = "Položka môže mať maximálne 3 znaky a musí byť numerická !"
        If TB402_03.Text.Length > 3 Or Not IsNumeric(TB402_03.Text) Then
            e.Cancel = True
            TB402_03.Focus()
            TB402_03.Select(0, TB402_03.Text.Length)
            ErrorProvider1.SetError(TB402_03, err)
        Else
            ErrorProvider1.SetError(TB402_03, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Answering Yes clears the ErrorProvider1 flags on both 0416 boxes. Answering No focuses the
    ''' first flagged box and exits without setting a result, which leaves Nothing (False when
    ''' converted to Boolean).
    ''' </summary>
    Private Function zaverecnaKontrola()
        Dim _control As Control

        If ErrorProvider1.GetError(TB416_02) <> "" Or ErrorProvider1.GetError(TB416_03) <> "" Then
            If MessageBox.Show("Chcete zapísať vetu aj s chybami kontrolného súčtu?", "Chyba",
                         MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ErrorProvider1.SetError(TB416_02, Nothing)
                ErrorProvider1.SetError(TB416_03, Nothing)
            Else
                If ErrorProvider1.GetError(TB416_02) <> "" Then
                    TB416_02.Focus()
                    TB416_02.Select(0, TB416_02.Text.Length)
                    Exit Function
                Else
                    TB416_03.Focus()
                    TB416_03.Select(0, TB416_03.Text.Length)
                    Exit Function
                End If
            End If
        End If

        ' Any remaining ErrorProvider1 flag on a direct-child text box shows a message and returns
        ' False; the function returns True only if none is found.
        For Each _control In Me.Controls
            If TypeOf _control Is System.Windows.Forms.TextBox Then
                If ErrorProvider1.GetError(_control) <> "" Then
                    MessageBox.Show("Ešte ste neopravili všetky chyby !", "Chyba",
                         MessageBoxButtons.OK, MessageBoxIcon.Error)
                    zaverecnaKontrola = False
                    Exit Function
                End If
            End If
        Next _control
        zaverecnaKontrola = True
    End Function

    ''' <summary>
    ''' Clears both providers on every text box that is a direct child of the form, so no icons
    ''' remain the next time the dialog is shown.
    ''' </summary>
    Sub vymazErory()
        Dim _control As Control
        For Each _control In Me.Controls
            If TypeOf _control Is System.Windows.Forms.TextBox Then
                ErrorProvider1.SetError(_control, Nothing)
                ErrorProvider2.SetError(_control, Nothing)
            End If
        Next _control
    End Sub
End Class
