''' <summary>
''' Edits six numeric items (P0301_02 to P0305_02 and P0316_02) of one record in table sv18_01A,
''' using the shared ds_01A, da_01A, con_01ab and currentRecordIndex. Load fills the boxes from the
''' row at currentRecordIndex, or with zeros when it is -1. TB_Validating allows at most three
''' numeric characters per box. OK checks that 0316 equals the sum of the other five, then either
''' adds a new row through the adapter or runs a parameterized UPDATE keyed by KODSKO. Both OK and
''' Cancel clear all error marks before closing.
''' </summary>
Public Class Odd3_z
    Private Sub Odd3_z_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblSkola.Text = VyberKodsko_z.lblSkola.Text
        Try
            ' A value of -1 means the record is not in the table yet; the boxes start at "0",
            ' which already satisfies the sum check on OK (0 = 0+0+0+0+0).
            If currentRecordIndex > -1 Then
                TB301_02.Text = ds_01A.Tables("sv18_01A").Rows(currentRecordIndex).Item("P0301_02")
                TB302_02.Text = ds_01A.Tables("sv18_01A").Rows(currentRecordIndex).Item("P0302_02")
                TB303_02.Text = ds_01A.Tables("sv18_01A").Rows(currentRecordIndex).Item("P0303_02")
                TB304_02.Text = ds_01A.Tables("sv18_01A").Rows(currentRecordIndex).Item("P0304_02")
                TB305_02.Text = ds_01A.Tables("sv18_01A").Rows(currentRecordIndex).Item("P0305_02")
                TB316_02.Text = ds_01A.Tables("sv18_01A").Rows(currentRecordIndex).Item("P0316_02")
            Else
                TB301_02.Text = "0"
                TB302_02.Text = "0"
                TB303_02.Text = "0"
                TB304_02.Text = "0"
                TB305_02.Text = "0"
                TB316_02.Text = "0"
            End If
            ' Selecting the whole text lets the first keystroke replace the loaded value.
            TB301_02.Focus()
            TB301_02.Select(0, TB301_02.Text.Length)

        Catch

        End Try
    End Sub

    Private Sub OkButon_Click(sender As Object, e As EventArgs) Handles OkButon.Click
        Dim commandUPDATE As String
        Dim err As String
        Dim chybaO3 As Boolean = False

        Dim cmbuilder_01A As New OleDb.OleDbCommandBuilder(da_01A)
        Dim _control As Control
        ' Any box still carrying an ErrorProvider1 message from TB_Validating stops the save
        ' silently, with no prompt.
        For Each _control In Me.Controls
            If TypeOf _control Is System.Windows.Forms.TextBox Then
                If ErrorProvider1.GetError(_control) <> "" Then
                    Exit Sub
                End If
            End If
        Next _control

        'kontrola správnosti zápisu KS
        err = "Riadok 0316 sa nerovná súčtu 0301+0302+0303+0304+0305 !"
        ' Val reads unparsable text as 0. For example, 1+2+3+4+5 requires 15 in 0316; any other
        ' value marks 0316 and asks whether to save anyway, in which case CHYBA_O3 is stored as
        ' True.
        If Val(TB316_02.Text) <> (Val(TB301_02.Text) + Val(TB302_02.Text) + Val(TB303_02.Text) +
                                  Val(TB304_02.Text) + Val(TB305_02.Text)) Then
            TB316_02.Focus()
            TB316_02.Select(0, TB316_02.Text.Length)
            ErrorProvider2.SetError(TB316_02, err)
            If MessageBox.Show("Ešte ste neopravili všetky chyby, chcete vetu zapisať aj s chybami ?", "Chyba",
                               MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                Exit Sub
            Else
                chybaO3 = True
            End If
        Else
            ErrorProvider2.SetError(TB316_02, Nothing)
        End If

        If currentRecordIndex = -1 Then
            dsNewRow = ds_01A.Tables("sv18_01A").NewRow()
            dsNewRow.Item("rok") = strRok
            dsNewRow.Item("mesiac") = strMesiac
            dsNewRow.Item("kodsko") = VyberKodsko_z.TBkodsko.Text
            dsNewRow.Item("icrkoko") = VyberKodsko_z.TBIcrkoko.Text
            dsNewRow.Item("druhsk") = VyberKodsko_z.TBDruh.Text
            dsNewRow.Item("zriadz") = VyberKodsko_z.TBzriadz.Text
            dsNewRow.Item("formaz") = VyberKodsko_z.TBFormaz.Text
            dsNewRow.Item("samsko") = VyberKodsko_z.TBSamsko.Text
            dsNewRow.Item("kodskom") = VyberKodsko_z.TBKodskoPrid.Text
            '*** P0116 az P0416 nuly, chyby False
            For i As Integer = 9 To 45
                ' Columns 9–45 and 46–51 are filled by position, so this depends on the table's
                ' column order; the named P03xx and CHYBA_O3 assignments below then overwrite
                ' their positions.
                dsNewRow(i) = 0
            Next
            For i As Integer = 46 To 51
                dsNewRow(i) = False
            Next
            dsNewRow.Item("P0301_02") = TB301_02.Text
            dsNewRow.Item("P0302_02") = TB302_02.Text
            dsNewRow.Item("P0303_02") = TB303_02.Text
            dsNewRow.Item("P0304_02") = TB304_02.Text
            dsNewRow.Item("P0305_02") = TB305_02.Text
            dsNewRow.Item("P0316_02") = TB316_02.Text
            dsNewRow.Item("CHYBA_O3") = chybaO3

            ' The row is in the Added state, and da_01A.Update inserts it; the OleDbCommandBuilder
            ' created at the start is what makes Update accept Added rows, otherwise it throws.
            ds_01A.Tables("sv18_01A").Rows.Add(dsNewRow)

            da_01A.Update(ds_01A, "sv18_01A")
            otvor01A_View()
        Else
            ' Parameters bind to the "?" marks only by order, so the AddWithValue calls must
            ' follow the SET list and then the WHERE value; their names play no role.
            commandUPDATE = "UPDATE sv18_01A SET " &
                "P0301_02 = ? " &
                ",P0302_02 = ? " &
                ",P0303_02 = ? " &
                ",P0304_02 = ? " &
                ",P0305_02 = ? " &
                ",P0316_02 = ? " &
                ",chyba_o3 = ?" &
                      " WHERE KODSKO = ?"
            ' This replaces da_01A.SelectCommand with the UPDATE, so the adapter keeps that text
            ' until SelectCommand is set again.
            da_01A.SelectCommand = New System.Data.OleDb.OleDbCommand(commandUPDATE, con_01ab)
            da_01A.SelectCommand.Parameters.AddWithValue("@P0301_02", TB301_02.Text)
            da_01A.SelectCommand.Parameters.AddWithValue("@P0302_02", TB302_02.Text)
            da_01A.SelectCommand.Parameters.AddWithValue("@P0303_02", TB303_02.Text)
            da_01A.SelectCommand.Parameters.AddWithValue("@P0304_02", TB304_02.Text)
            da_01A.SelectCommand.Parameters.AddWithValue("@P0305_02", TB305_02.Text)
            da_01A.SelectCommand.Parameters.AddWithValue("@P0316_02", TB316_02.Text)
            da_01A.SelectCommand.Parameters.AddWithValue("@chyba_o3", chybaO3)
            da_01A.SelectCommand.Parameters.AddWithValue("@KODSKO", VyberKodsko_z.TBkodsko.Text)
            ' ExecuteNonQuery throws unless the connection is open, and Open throws if it already
            ' is.
            con_01ab.Open()
            da_01A.SelectCommand.ExecuteNonQuery()
            con_01ab.Close()
            iniDS_01A()
        End If

        ' Clearing both providers means the next display of the form starts without stale marks.
        vymazErory()
        Me.DialogResult = DialogResult.OK

    End Sub

    Private Sub CancelButon_Click(sender As Object, e As EventArgs) Handles CancelButon.Click
        vymazErory()
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub TB_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TB301_02.KeyPress, TB302_02.KeyPress,
            TB303_02.KeyPress, TB304_02.KeyPress, TB305_02.KeyPress, TB316_02.KeyPress
        ' Enter acts as Tab, so moving to the next box also runs TB_Validating on the one being
        ' left.
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub TB_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TB301_02.Validating, TB302_02.Validating,
            TB303_02.Validating, TB304_02.Validating, TB305_02.Validating, TB316_02.Validating
        Dim tb As TextBox = sender
        Dim err As String
        err = "Položka môže mať maximálne 3 znaky a musí byť numerická !"
        ' "1000" fails on length, "12a" and "" fail IsNumeric, while "-12" passes; e.Cancel keeps
        ' focus in the box until it is corrected.
        If tb.Text.Length > 3 Or Not IsNumeric(tb.Text) Then
            e.Cancel = True
            tb.Focus()
            tb.Select(0, tb.Text.Length)
            ErrorProvider1.SetError(tb, err)
        Else
            ErrorProvider1.SetError(tb, Nothing)
        End If
    End Sub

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
