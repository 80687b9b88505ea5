' Lets the user pick a school by code, shows its register data, and opens the dialogs Odd1, Odd2,
' Odd3_z and Odd4_z to fill in sections of that school's report. Pressing Enter in a text box acts
' as Tab, which also fires the Validating handlers. A valid code selects the matching row in
' CBKodsko_z; its SelectedIndexChanged handler fills the boxes, filters dvNew_01A and dvNew_01B by
' kodsko and sets the shared currentRecordIndex. On Cancel or a new school, jeVykazPostacujuci
' checks that index, asks the user, and may delete the whole report through con_01ab.
Imports v18.Module2
Imports System.Windows.Forms.DialogResult
Imports System.ComponentModel
Imports System.Data.OleDb
Public Class VyberKodsko_z
    ''' <summary>
    ''' Enter is sent on as a Tab keystroke, so focus moves to the next control in tab order and the
    ''' box being left is validated; the six handlers below do the same for their boxes.
    ''' </summary>
    Private Sub TBkodsko_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TBkodsko.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub TBIcrkoko_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TBIcrkoko.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub TBDruh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TBDruh.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub TBFormaz_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TBFormaz.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub TBSamsko_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TBSamsko.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub TBzriadz_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TBzriadz.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub TBKodskoPrid_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TBKodskoPrid.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub VyberKodsko_z_Activated(sender As Object, e As EventArgs) Handles Me.Activated

    End Sub

    ''' <summary>
    ''' The combos are bound and the form is cleared on each load, so every opening starts with no
    ''' school chosen.
    ''' </summary>
    Private Sub VyberKodsko_z_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim firstCol(1) As DataColumn
        ' Each load resets both shared arrays to a single element.
        ReDim PoleJazykovComboZapis(0)
        ReDim PoleJazykovComboOprava(0)
        Dim homeDir As String
        homeDir = Application.StartupPath
        ' Data Source is the application folder. With the dBASE III extended property, the ACE
        ' provider treats that folder as the database and its .dbf files as tables, which is why
        ' vymazCelyVykaz can name sv18_01A and sv18_01B directly.
        con_01ab.ConnectionString _
            = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" _
              & homeDir & ";Extended Properties=DBASE III;"
        iniDS_01A()
        iniDS_01B()
        iniDS_J()

        ' Items.Clear throws while a DataSource is set, so the binding is removed first.
        CBKodsko_z.DataSource = Nothing : CBKodsko_z.Items.Clear()
        With CBKodsko_z
            .DataSource = dvNew_reg_dot
            ' Both the TBkodsko and TBKodskoPrid validators search the "citaj" display text by
            ' prefix, so each citaj value must start with the code followed by " ,".
            .DisplayMember = "citaj" : .ValueMember = "kodsko"
        End With
        CBKodsko_z.Refresh()
        '----------------------COMBO KODSKO_Z done ---------------------------------
        With CBKodskoPrid
            .DataSource = dvNew_reg_z
            .DisplayMember = "citaj" : .ValueMember = "kodsko"
        End With
        CBKodskoPrid.Refresh()

        ' Binding a non-empty view can select its first row and raise SelectedIndexChanged, which
        ' fills the boxes; refreshAll empties them again.
        refreshAll()

        TBkodsko.Focus()
        TBkodsko.Select(0, TBkodsko.Text.Length)
    End Sub

    ''' <summary>
    ''' Validation of the school code. On failure focus stays in TBkodsko and the error stays set,
    ''' which the four section buttons check before opening a dialog.
    ''' </summary>
    Private Sub TBkodsko_Validating(sender As Object, e As CancelEventArgs) Handles TBkodsko.Validating

        ' With CausesValidation on, clicking a section button runs this handler first, so a code
        ' that was typed but never left is still checked.
        Button1.CausesValidation = True
        Button2.CausesValidation = True
        Button3.CausesValidation = True
        Button4.CausesValidation = True

        Dim indexKodsko As Short
        Dim chybovaHlaseniePrazdne As String = "Kód školy sa nenašiel v číselníku"
        ' FindString matches display text by case-insensitive prefix and returns the first hit.
        ' Typing "123" searches "123 ,", so "1234 , ..." does not match but "123 , ..." does. An
        ' empty box searches " ," and normally fails.
        indexKodsko = CBKodsko_z.FindString(TBkodsko.Text + " ,")

        ' Cancelling the event keeps focus in the box until a listed code is entered.
        If indexKodsko = -1 Then
            e.Cancel = True
            TBkodsko.Focus()
            TBkodsko.Select(0, TBkodsko.Text.Length)

            ErrorProvider1.SetError(TBkodsko, chybovaHlaseniePrazdne)
            Exit Sub
        Else
            e.Cancel = False
            ' Through -1 the index always changes, so CBKodsko_z_SelectedIndexChanged runs also for
            ' the school already selected: it filters dvNew_01A and dvNew_01B, sets
            ' currentRecordIndex and loads samsko and kodskom of an existing report.
            CBKodsko_z.SelectedIndex = -1
            CBKodsko_z.SelectedIndex = indexKodsko
            ' The school's fields are copied from the selected row into the boxes and the label.
            Dim forDisplay0 As String
            forDisplay0 = CType(CBKodsko_z.SelectedItem, DataRowView)("kodsko") '<zrejme netreba
            [TBkodsko].Text = forDisplay0
            forDisplay0 = CType(CBKodsko_z.SelectedItem, DataRowView)("icrkoko") '<zrejme netreba
            [TBIcrkoko].Text = forDisplay0

            forDisplay0 = CType(CBKodsko_z.SelectedItem, DataRowView)("druhsk") '<zrejme netreba
            [TBDruh].Text = forDisplay0

            forDisplay0 = CType(CBKodsko_z.SelectedItem, DataRowView)("zriadz") '<zrejme netreba
            [TBzriadz].Text = forDisplay0

            forDisplay0 = CType(CBKodsko_z.SelectedItem, DataRowView)("formaz") '<zrejme netreba
            [TBFormaz].Text = forDisplay0

            forDisplay0 = CType(CBKodsko_z.SelectedItem, DataRowView)("citaj") '<zrejme netreba
            lblSkola.Text = forDisplay0
        End If

        ' Focus moves on to TBSamsko, and the error from an earlier failed attempt is cleared.
        TBSamsko.Focus()
        ErrorProvider1.SetError(TBkodsko, Nothing)
    End Sub

    ''' <summary>
    ''' Checks the code of the school this one belongs to. The check runs only while TBSamsko is
    ''' "0"; with "1" any text passes.
    ''' </summary>
    Private Sub TBKodskoPrid_Validating(sender As Object, e As CancelEventArgs) Handles TBKodskoPrid.Validating

        Dim indexKodsko As Int16
        Dim chybovaHlaseniePrazdne = "Kód školy sa nenašiel v číselníku prid"

        If TBSamsko.Text = "0" Then
            indexKodsko = CBKodskoPrid.FindString(TBKodskoPrid.Text + " ,")
            If indexKodsko = -1 Then
                e.Cancel = True
                TBKodskoPrid.Focus()
                TBKodskoPrid.Select(0, TBKodskoPrid.Text.Length)
                ErrorProvider1.SetError(TBKodskoPrid, chybovaHlaseniePrazdne)
                Exit Sub
            Else
                e.Cancel = False
                ' Selecting the row raises CBKodskoPrid_SelectedIndexChanged, which rewrites the
                ' box with that row's kodsko.
                CBKodskoPrid.SelectedIndex = indexKodsko
                ErrorProvider1.SetError(TBKodskoPrid, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Also reached from TBkodsko_Validating and from user picks in the list. It resets TBSamsko to
    ''' "0" and empties TBKodskoPrid, then loads the stored values if the school already has a
    ''' report.
    ''' </summary>
    Private Sub CBKodsko_z_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBKodsko_z.SelectedIndexChanged

        ' The guard skips the -1 that TBkodsko_Validating sets before the real index, and a list
        ' that has no selection.
        If CBKodsko_z.SelectedIndex >= 0 Then

            Dim forDisplay As String
            forDisplay = CType(CBKodsko_z.SelectedItem, DataRowView)("kodsko") '<zrejme netreba
            [TBkodsko].Text = forDisplay

            forDisplay = CType(CBKodsko_z.SelectedItem, DataRowView)("icrkoko") '<zrejme netreba
            [TBIcrkoko].Text = forDisplay

            forDisplay = CType(CBKodsko_z.SelectedItem, DataRowView)("druhsk") '<zrejme netreba
            [TBDruh].Text = forDisplay

            forDisplay = CType(CBKodsko_z.SelectedItem, DataRowView)("zriadz") '<zrejme netreba
            [TBzriadz].Text = forDisplay

            forDisplay = CType(CBKodsko_z.SelectedItem, DataRowView)("formaz") '<zrejme netreba
            [TBFormaz].Text = forDisplay

            forDisplay = CType(CBKodsko_z.SelectedItem, DataRowView)("citaj") '<zrejme netreba
            lblSkola.Text = forDisplay

            TBSamsko.Text = "0"
            TBKodskoPrid.Text = ""
            TBSamsko.Focus()
            ErrorProvider1.SetError(TBkodsko, Nothing)

            ' Clearing the filters first means each view is filtered fresh from all rows, not
            ' narrowed from the previous school's subset.
            dvNew_01A.RowFilter = String.Empty : dvNew_01B.RowFilter = String.Empty
            ' Quotes are doubled for the RowFilter string literal, so O'X becomes kodsko='O''X'.
            dvNew_01A.RowFilter = "kodsko='" & TBkodsko.Text.Replace("'", "''") & "'"
            dvNew_01B.RowFilter = "kodsko='" & TBkodsko.Text.Replace("'", "''") & "'"
            ' Exactly one sv18_01A row for the code means a report already exists. With samsko 0
            ' its kodskom goes into TBKodskoPrid; otherwise TBSamsko becomes "1". With zero rows,
            ' or more than one, currentRecordIndex is -1, and jeVykazPostacujuci then checks
            ' nothing.
            If dvNew_01A.Count = 1 Then
                If dvNew_01A(0)("samsko") = 0 Then
                    forDisplay = dvNew_01A(0)("kodskom")
                    TBKodskoPrid.Text = forDisplay
                Else : TBSamsko.Text = "1"
                End If
                currentRecordIndex = dodajIndexRow01A(TBkodsko.Text)
            Else : currentRecordIndex = -1
            End If
        End If
    End Sub
    ''' <summary>
    ''' A pick in the list replaces the typed code with the row's kodsko and clears that box's
    ''' error.
    ''' </summary>
    Private Sub CBKodskoPrid_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBKodskoPrid.SelectedIndexChanged
        If CBKodskoPrid.SelectedIndex >= 0 Then
            Dim forDisplay As String
            forDisplay = CType(CBKodskoPrid.SelectedItem, DataRowView)("kodsko") '<zrejme netreba
            [TBKodskoPrid].Text = forDisplay
            TBKodskoPrid.Focus()

            ErrorProvider1.SetError(TBKodskoPrid, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Only "0" or "1" is accepted. A wrong value leaves the error set, which keeps the section
    ''' buttons from opening dialogs; the event itself is not cancelled.
    ''' </summary>
    Private Sub TBSamsko_Validating(sender As Object, e As CancelEventArgs) Handles TBSamsko.Validating

        Dim chybovaHlaseniePrazdne = "Povolené su len hodnoty 0 alebo 1 !"
        If [TBSamsko].Text <> "0" And [TBSamsko].Text <> "1" Then
            TBSamsko.Focus()
            TBSamsko.Select(0, TBSamsko.Text.Length)
            ErrorProvider1.SetError(TBSamsko, chybovaHlaseniePrazdne)
            Exit Sub
        ElseIf TBSamsko.Text = "0" Then
            '===========================================================
            TBKodskoPrid.Enabled = True
            CBKodskoPrid.Enabled = True

            '===========================================================
        Else

            '===========================================================

            TBKodskoPrid.Text = ""
            TBKodskoPrid.Enabled = False
            CBKodskoPrid.Enabled = False

            '===========================================================
        End If
        ErrorProvider1.SetError(TBSamsko, Nothing)
    End Sub

    ''' <summary>
    ''' Opens section 1. Any text box with a non-empty error blocks it, and an empty school code
    ''' exits silently. With TBSamsko "0", the code of the school this one belongs to is also
    ''' required.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim i As Control
        Dim controlError As Boolean
        ' Controls holds only the form's direct children, so only those text boxes are checked.
        For Each i In Controls
            If TypeOf i Is TextBox Then
                If ErrorProvider1.GetError(i) <> "" Then
                    controlError = True
                End If
            End If

        Next

        If controlError = False Then
            If [TBkodsko].Text.Length = 0 Then
                Exit Sub
            End If
            If [TBSamsko].Text = "0" Then
                If [TBKodskoPrid].Text.Length = 0 Then
                    ErrorProvider1.SetError(TBKodskoPrid, "Ak škola nie je samostatná vyplňte kód školy")
                    TBKodskoPrid.Focus()
                    Exit Sub
                End If
            End If

            ' The school inputs stay locked after the modal dialog returns; only refreshAll,
            ' through Cancel or cmdNovaSkola, unlocks them.
            disablujTB()
            ErrorProvider1.SetError(TBSamsko, Nothing)
            Odd1.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Same checks as Button1_Click, but it opens Odd3_z and clears the TBKodskoPrid error
    ''' afterwards.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim i As Control
        Dim controlError As Boolean

        For Each i In Controls
            If TypeOf i Is TextBox Then
                If ErrorProvider1.GetError(i) <> "" Then
                    controlError = True
                End If
            End If
        Next


        If controlError = False Then
            If [TBkodsko].Text.Length = 0 Then
                Exit Sub
            End If
            If [TBSamsko].Text = "0" Then
                If [TBKodskoPrid].Text.Length = 0 Then
                    ErrorProvider1.SetError(TBKodskoPrid, "Ak škola nie je samostatná vyplňte kód školy")
                    TBKodskoPrid.Focus()
                    Exit Sub
                End If
            End If

            disablujTB()
            Odd3_z.ShowDialog()
            ErrorProvider1.SetError(TBKodskoPrid, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' The form closes, after being cleared, when the code shown differs from viewKodsko or the
    ''' report passes jeVykazPostacujuci. OrElse runs that check only when they are equal, and a
    ''' "Yes" answer in it keeps the form open.
    ''' </summary>
    Private Sub CancelButon_Click(sender As Object, e As EventArgs) Handles CancelButon.Click

        If viewKodsko <> [TBkodsko].Text OrElse jeVykazPostacujuci() Then
            viewKodsko = ""
            refreshAll()
            ' Setting DialogResult on a modal form closes it with Cancel.
            DialogResult = DialogResult.Cancel
        End If

    End Sub

    ''' <summary>
    ''' Same checks as Button1_Click, for section 4 in Odd4_z.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim i As Control
        Dim controlError As Boolean

        For Each i In Controls
            If TypeOf i Is TextBox Then
                If ErrorProvider1.GetError(i) <> "" Then
                    controlError = True
                End If
            End If
        Next


        If controlError = False Then
            If [TBkodsko].Text.Length = 0 Then
                Exit Sub
            End If
            If [TBSamsko].Text = "0" Then
                If [TBKodskoPrid].Text.Length = 0 Then
                    ErrorProvider1.SetError(TBKodskoPrid, "Ak škola nie je samostatná vyplňte kód školy")
                    TBKodskoPrid.Focus()
                    Exit Sub
                End If
            End If

            disablujTB()
            Odd4_z.ShowDialog()
            ErrorProvider1.SetError(TBSamsko, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Unlocks the inputs and empties the boxes and their errors. lblSkola, the combo selections,
    ''' the view filters and currentRecordIndex are left as they are.
    ''' </summary>
    Private Sub refreshAll()
        enablujTB()

        TBFormaz.Text = ""
        TBIcrkoko.Text = ""
        TBkodsko.Text = ""
        TBKodskoPrid.Text = ""
        TBSamsko.Text = ""
        TBDruh.Text = ""
        TBzriadz.Text = ""
        ErrorProvider1.SetError(TBSamsko, Nothing)
        ErrorProvider1.SetError(Button4, Nothing)
        ErrorProvider1.SetError(Button3, Nothing)
        ErrorProvider1.SetError(Button1, Nothing)
        ErrorProvider1.SetError(Button2, Nothing)
        ErrorProvider1.SetError(TBkodsko, Nothing)
        ErrorProvider1.SetError(TBKodskoPrid, Nothing)

    End Sub
    Private Sub cmdNovaSkola_Click(sender As Object, e As EventArgs) Handles cmdNovaSkola.Click
        ' dvNew_01A still holds the filter of the last selected school. With one row, a report
        ' exists and is checked first; the form is cleared only if that check returns True.
        If dvNew_01A.Count = 1 Then
            If jeVykazPostacujuci() Then
                viewKodsko = ""
                refreshAll()
            End If
        Else
            viewKodsko = ""
            refreshAll()
        End If
    End Sub
    ' vrati True ak je v niektorom riadku v stlpcoch indexOd..indexDo nenulova hodnota, inac vrati False
    Function jeAsponJedenJazykZapisany(indexOd, indexDo)
        ' Walks every row of the filtered dvNew_01B and the columns by ordinal from indexOd to
        ' indexDo inclusive. For example, (4, 14) checks 11 columns per row, and an empty view
        ' returns False.
        Dim i, j As Int32
        For i = 0 To dvNew_01B.Count - 1
            For j = indexOd To indexDo
                If dvNew_01B(i)(j) <> 0 Then Return True  'nasiel asponjeden jazyk
            Next
        Next
        Return False ' nenasiel jazyk returns false
    End Function

    ''' <summary>
    ''' Returns False when the user chooses to go back and fix the report, and True when the form
    ''' may move on. True also covers the case where the report was just deleted, and
    ''' currentRecordIndex -1, which means no report.
    ''' </summary>
    Function jeVykazPostacujuci()
        If currentRecordIndex <> -1 Then
            ' The section 4 test runs first, so a report failing both tests gets only this
            ' question.
            If suNuloveHodnoty(40, 45, currentRecordIndex) Then
                If MessageBox.Show("Ešte ste nezapísali povinný Oddiel 4, chcete sa vrátiť (Áno) alebo vymazať celý výkaz (Nie) ?", "Chyba", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Return False
                End If
                vymazCelyVykaz()
                Return True
            End If
            ' Reached only when the section 4 test passes; both column ranges must be true to
            ' prompt.
            If suNuloveHodnoty(9, 19, currentRecordIndex) AndAlso suNuloveHodnoty(20, 33, currentRecordIndex) Then
                If MessageBox.Show("Ešte ste nezapísali ani jeden jazyk chcete opraviť (Áno) alebo vymazať celý výkaz (Nie) ?", "Chyba", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Return False
                End If
                vymazCelyVykaz()
                Return True
            End If
        End If
        Return True
    End Function
    ''' <summary>
    ''' Same section 4 test, then a finer split. When only one of the ranges 9-19 or 20-33 is true,
    ''' jeAsponJedenJazykZapisany checks the matching dvNew_01B columns, 15-28 or 4-14, before
    ''' asking.
    ''' </summary>
    Function jeVykazPostacujuci_old()
        If currentRecordIndex <> -1 Then
            Dim zprava As DialogResult
            If suNuloveHodnoty(40, 45, currentRecordIndex) Then
                zprava = MessageBox.Show("Ešte ste nezapísali povinný Oddiel 4, chcete sa vrátiť (Áno) alebo vymazať celý výkaz (Nie) ?", "Chyba", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If zprava = Windows.Forms.DialogResult.Yes Then
                    Return False
                Else
                    vymazCelyVykaz()
                    Return True
                End If
            End If
            If suNuloveHodnoty(9, 19, currentRecordIndex) Then
                If suNuloveHodnoty(20, 33, currentRecordIndex) Then
                    zprava = MessageBox.Show("Ešte ste nezapísali ani jeden kontrolný súčet chcete opraviť (Áno) alebo vymazať celý výkaz (Nie) ?", "Chyba", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If zprava = Windows.Forms.DialogResult.Yes Then
                        Return False
                    Else
                        vymazCelyVykaz()
                        Return True
                    End If
                Else
                    If jeAsponJedenJazykZapisany(15, 28) Then
                        Return True
                    Else
                        zprava = MessageBox.Show("Nie je zapísaný žiaden jazyk ale kontrolný súčet(O2) je nenulový, chcete opraviť (Áno) alebo vymazať celý výkaz (Nie) ?", "Chyba", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                        If zprava = Windows.Forms.DialogResult.Yes Then
                            Return False
                        Else
                            vymazCelyVykaz()
                            Return True
                        End If
                    End If
                End If
            Else
                If jeAsponJedenJazykZapisany(4, 14) Then
                    Return True
                Else
                    zprava = MessageBox.Show("Nie je zapísaný žiaden jazyk ale kontrolný súčet (O1) je nenulový, chcete opraviť (Áno) alebo vymazať celý výkaz (Nie) ?", "Chyba", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If zprava = Windows.Forms.DialogResult.Yes Then
                        Return False
                    Else
                        vymazCelyVykaz()
                        Return True
                    End If
                End If
            End If
        End If
        Return True
    End Function
    ''' <summary>
    ''' Deletes the current school's report: first each sv18_01B row, then the sv18_01A row, each
    ''' matched by the code in TBkodsko.
    ''' </summary>
    Sub vymazCelyVykaz()
        Dim i As Int32
        Dim celkovyIndex As Integer
        Dim sQLCmd As String

        Dim oleCmbBuilder01B As OleDbCommandBuilder = _
         New OleDbCommandBuilder(da_01B)
        Dim oleCmbBuilder01A As OleDbCommandBuilder = _
            New OleDbCommandBuilder(da_01A)

        ' dvNew_01B is only read inside the loop; iniDS_01B is called once the loop ends, so the
        ' rows being walked do not change mid-loop.
        For i = 0 To dvNew_01B.Count - 1
            celkovyIndex = dodajIndexRow01B(TBkodsko.Text, dvNew_01B(i)("JAZMZN"))
            sQLCmd = "delete from  sv18_01B " _
             & " WHERE kodsko = ?" _
             & " and jazmzn = ?"
            da_01B.SelectCommand = New OleDbCommand(sQLCmd, con_01ab)
            ' OleDb parameters are positional, so they are added in the order of the ? marks:
            ' kodsko, then jazmzn.
            da_01B.SelectCommand.Parameters.AddWithValue("kodsko", TBkodsko.Text)
            da_01B.SelectCommand.Parameters.AddWithValue("jazmzn", dvNew_01B(i)("JAZMZN").ToString())
            ' The connection is opened and closed around each single statement.
            con_01ab.Open()
            da_01B.SelectCommand.ExecuteNonQuery()
            con_01ab.Close()
        Next
        iniDS_01B()
        ' The sv18_01A row goes after all its sv18_01B rows.
        sQLCmd = "delete from  sv18_01A " _
         & " WHERE kodsko = ?"

        da_01A.SelectCommand = New OleDbCommand(sQLCmd, con_01ab)
        da_01A.SelectCommand.Parameters.AddWithValue("kodsko", TBkodsko.Text)
        con_01ab.Open()
        da_01A.SelectCommand.ExecuteNonQuery()
        con_01ab.Close()
        iniDS_01A()

    End Sub
    ''' <summary>
    ''' Locks every school input while a section dialog is open, so the school cannot change under
    ''' it.
    ''' </summary>
    Public Sub disablujTB()
        TBkodsko.Enabled = False
        TBFormaz.Enabled = False
        TBIcrkoko.Enabled = False
        TBKodskoPrid.Enabled = False
        TBSamsko.Enabled = False
        TBzriadz.Enabled = False
        TBDruh.Enabled = False
        CBKodsko_z.Enabled = False
        CBKodskoPrid.Enabled = False
    End Sub
    Public Sub enablujTB()
        TBkodsko.Enabled = True
        TBFormaz.Enabled = True
        TBIcrkoko.Enabled = True
        TBKodskoPrid.Enabled = True
        TBSamsko.Enabled = True
        TBzriadz.Enabled = True
        TBDruh.Enabled = True
        CBKodsko_z.Enabled = True
        CBKodskoPrid.Enabled = True
    End Sub


    ''' <summary>
    ''' Same checks as Button1_Click, for section 2 in Odd2.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        Dim i As Control
        Dim controlError As Boolean
        For Each i In Controls
            If TypeOf i Is TextBox Then
                If ErrorProvider1.GetError(i) <> "" Then
                    controlError = True
                End If
            End If
        Next

        If controlError = False Then
            If [TBkodsko].Text.Length = 0 Then
                Exit Sub
            End If
            If [TBSamsko].Text = "0" Then
                If [TBKodskoPrid].Text.Length = 0 Then
                    ErrorProvider1.SetError(TBKodskoPrid, "Ak škola nie je samostatná vyplňte kód školy")
                    TBKodskoPrid.Focus()
                    Exit Sub
                End If
            End If

            disablujTB()
            ErrorProvider1.SetError(TBSamsko, Nothing)
            Odd2.ShowDialog()
        End If
    End Sub
End Class
