' Maintains a list of language codes kept in the dBASE table JAZMZN in the application's startup
' folder, using a list box and text boxes for the code, text and note. Selecting a list entry
' copies its row into the boxes, stores its code in odlKod and tags the code box "akt". The
' new-entry button tags the box "app" instead, and zapisJazyk reads that tag to choose between an
' UPDATE and an insert. Saving and deleting both refuse codes for which jeJazykV01B returns True,
' and both finish by calling zaplnListBox to reload the table and rebind the list. Validation
' errors are held in ErrorProvider1 and collected by scanning the form's text boxes.
Imports System.ComponentModel
Imports System.Data.OleDb
Imports RTBExVB

Public Class cisJazykov
    Private mypath As String
    ''' <summary>
    ''' Code of the most recently selected list row. The UPDATE and DELETE statements use it as
    ''' their WHERE key, so an edited code still finds the row it came from.
    ''' </summary>
    Private odlKod As String
    Private Sub cisJazykov_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim path As String
        path = Application.StartupPath
        ' With DBASE III extended properties, Data Source is a folder and each .dbf file in it is
        ' a table.
        con_01ab.ConnectionString = ("Provider=Microsoft.ACE.OLEDB.12.0;" + "Data Source=" + path + ";Extended Properties=DBASE III;")
        iniDS_01B()
        zaplnListBox()
        ' The edit boxes stay disabled until a list row is selected or a new entry is started.
        TBKodJazyka.Enabled = False
        TBPoznamka.Enabled = False
        TBTextJazyka.Enabled = False
    End Sub

    Private Sub cmdZapisat_Click(sender As Object, e As EventArgs) Handles cmdZapisat.Click
        Dim cbd As OleDbCommandBuilder = New OleDbCommandBuilder(da_01J)
        Dim ctr As Control
        Dim chybaVentry As Boolean = False
        ' The empty-field checks only set errors. Whether to abort is decided later, from the
        ' error scan.
        If TBKodJazyka.TextLength = 0 Then
            TBKodJazyka.Focus()
            TBKodJazyka.Select(0, TBKodJazyka.Text.Length)
            ErrorProvider1.SetError(TBKodJazyka, "Údaj musí byť neprázdny !")
        End If
        If TBTextJazyka.TextLength = 0 Then
            TBTextJazyka.Focus()
            TBTextJazyka.Select(0, TBTextJazyka.Text.Length)
            ErrorProvider1.SetError(TBTextJazyka, "Údaj musí byť neprázdny !")
        End If
        chybaVentry = jeJazykV01B(TBKodJazyka.Text.ToUpper)
        If chybaVentry Then
            ErrorProvider1.SetError(TBKodJazyka, "Kód jazyka nemôže byť menený - je používaný vo výkaze !")
        End If
        For Each ctr In Me.Controls
            If TypeOf ctr Is TextBox Then
                If ErrorProvider1.GetError(ctr) <> "" Then
                    chybaVentry = True
                End If
            End If
        Next

        ' This call overwrites the flag set above, so the second scan below collects the earlier
        ' errors again. Without it, an in-use or empty-field error would be lost whenever the code
        ' is not a duplicate.
        chybaVentry = jeDuplicita(TBKodJazyka.Text.ToUpper) 'ak kod uz v DBF je znamena duplicita
        If chybaVentry Then
            ' The error stays on the code box until its Validating handler or a list selection
            ' clears it. Later saves keep failing until then.
            ErrorProvider1.SetError(TBKodJazyka, "Tento kód jazyka by bol duplicitný v číselníku!")
        End If
        For Each ctr In Me.Controls
            If TypeOf ctr Is TextBox Then
                If ErrorProvider1.GetError(ctr) <> "" Then
                    chybaVentry = True
                End If
            End If
        Next


        ' Nothing is written while any text box still shows an error, including the
        ' exactly-two-characters error from TBKodJazyka_Validating.
        If chybaVentry Then
            MessageBox.Show("Ešte ste neopravili všetky chyby, jazyk nemôže byť zapísaný !", "Chyba", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TBKodJazyka.Focus()
            TBKodJazyka.Select(0, TBKodJazyka.Text.Length)
            Exit Sub
        End If
        lbJazyky.Refresh()
        zapisJazyk()

        TBKodJazyka.Enabled = False
        TBPoznamka.Enabled = False
        TBTextJazyka.Enabled = False

    End Sub

    Private Sub TBKodJazyka_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TBKodJazyka.KeyPress
        ' Enter behaves like Tab and moves focus to the next control.
        If (e.KeyChar = ChrW(Keys.Enter)) Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
    End Sub
    Private Sub TBPoznamka_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TBPoznamka.KeyPress
        If (e.KeyChar = ChrW(Keys.Enter)) Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
    End Sub
    Private Sub TBTextJazyka_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TBTextJazyka.KeyPress
        If (e.KeyChar = ChrW(Keys.Enter)) Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub cmdNaspat_Click(sender As Object, e As EventArgs) Handles cmdNaspat.Click
        ErrorProvider1.SetError(TBKodJazyka, Nothing)
        ErrorProvider1.SetError(TBPoznamka, Nothing)
        ErrorProvider1.SetError(TBTextJazyka, Nothing)
        ' Setting DialogResult closes the form when it is shown modally. The errors are cleared
        ' first so they are not shown again the next time.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub TBKodJazyka_Validating(sender As Object, e As CancelEventArgs) Handles TBKodJazyka.Validating
        Dim message As String = "Povolený je neprázdny maximálne dvojznakový alfabetický reťazec !"
        ' The length must be exactly 2. The insert in zapisJazyk depends on this because it takes
        ' Substring(0, 2).
        If (TBKodJazyka.Text.Length) <> 2 Then
            TBKodJazyka.Focus()
            TBKodJazyka.Select(0, TBKodJazyka.Text.Length)
            ErrorProvider1.SetError(Me.TBKodJazyka, message)
        Else
            ErrorProvider1.SetError(Me.TBKodJazyka, Nothing)
        End If
        Dim pos As Short = lbJazyky.FindString(TBKodJazyka.Text + " ,")
    End Sub

    Private Sub cmdNovyjazyk_Click(sender As Object, e As EventArgs) Handles cmdNovyJazyk.Click
        ' "app" marks insert mode. zapisJazyk updates only when the tag is "akt".
        TBKodJazyka.Tag = "app"
        TBKodJazyka.Text = ""
        TBKodJazyka.Enabled = True
        TBPoznamka.Text = ""
        TBPoznamka.Enabled = True
        TBTextJazyka.Text = ""
        TBTextJazyka.Enabled = True
        TBKodJazyka.Focus()
        TBKodJazyka.Select(0, TBKodJazyka.Text.Length)
    End Sub
    Private Sub zaplnListBox()
        Dim dtb As DataTable
        Dim polePK(1) As DataColumn
        mypath = Application.StartupPath

        ' Closing first also closes a connection left open by the UPDATE in zapisJazyk or the
        ' delete in cmdVymaz_Click.
        con_J.Close()
        con_J.ConnectionString = ("Provider=Microsoft.ACE.OLEDB.12.0;" + "Data Source=" + mypath + ";Extended Properties=DBASE III;")
        ds_01J.Clear()
        ' The computed column citaj, for example "EN  - English", is the text the list box
        ' displays.
        cmd = New OleDb.OleDbCommand("select KOD_CIS, KOD_POLOZ,TXT_POLOZ , POZNAMKA ,KOD_POLOZ & '  - ' & TXT_POLOZ as citaj from jazmzn order by KOD_POLOZ ", con_J)
        da_01J.SelectCommand = cmd
        da_01J.Fill(ds_01J, "JAZMZN")
        With lbJazyky
            dtb = ds_01J.Tables("JAZMZN")
            ' The DataTable primary key on KOD_POLOZ makes Rows.Add throw if a code that is
            ' already loaded is added again.
            polePK(0) = dtb.Columns("KOD_POLOZ") : dtb.PrimaryKey = polePK
            ' Unbound first and members before DataSource: under Mono a refill while bound, or
            ' members set after DataSource, leave no row selected.
            .DataSource = Nothing
            .DisplayMember = "citaj"
            .ValueMember = "KOD_POLOZ"
            .DataSource = ds_01J.Tables.Item("jazmzn")
        End With
        lbJazyky.Refresh()
    End Sub
    Private Function zapisJazyk()
        Dim cbd As OleDbCommandBuilder = New OleDbCommandBuilder(da_01J)
        Dim vysledok
        Dim kod_Jaz As String = TBKodJazyka.Text.ToUpper
        Dim text_jaz As String = TBTextJazyka.Text
        Dim pozn As String = TBPoznamka.Text
        Dim command As String
        ' The note is cut to 8 characters. For example, "abcdefghij" becomes "abcdefgh".
        If pozn.Length > 8 Then
            pozn = pozn.Substring(0, 8)
        End If
        ' The list is unbound before writing, and zaplnListBox rebinds it at the end.
        lbJazyky.DataSource = Nothing
        lbJazyky.Items.Clear()
        If TBKodJazyka.Tag = "akt" Then
            command = "UPDATE JAZMZN SET KOD_POLOZ = ? ,TXT_POLOZ= ? ,POZNAMKA= ? WHERE KOD_POLOZ = ?"
            da_01J.SelectCommand = New OleDb.OleDbCommand(command, con_J)
            ' OleDb parameters bind by position, not name. The four AddWithValue calls must follow
            ' the order of the ? marks: new code, text, note, then the old code.
            da_01J.SelectCommand.Parameters.AddWithValue("@kod", kod_Jaz)
            da_01J.SelectCommand.Parameters.AddWithValue("@txt", text_jaz)
            da_01J.SelectCommand.Parameters.AddWithValue("@pozn", pozn)
            ' If no row was selected, odlKod is Nothing and an empty string is sent in its place.
            da_01J.SelectCommand.Parameters.AddWithValue("@odl", If(odlKod, ""))
            con_J.Open()
            da_01J.SelectCommand.ExecuteNonQuery()
        Else

            dsNewRow = ds_01J.Tables("JAZMZN").NewRow
            dsNewRow("KOD_POLOZ") = TBKodJazyka.Text.ToUpper.Substring(0, 2)
            dsNewRow("TXT_POLOZ") = TBTextJazyka.Text
            dsNewRow("POZNAMKA") = pozn
            ' KOD_CIS is always 1 for rows added here.
            dsNewRow("KOD_CIS") = 1
            ds_01J.Tables("JAZMZN").Rows.Add(dsNewRow)
            ' Update sends the added row through the INSERT that cbd generates from the adapter's
            ' SelectCommand, which is the select set by zaplnListBox.
            da_01J.Update(ds_01J, "JAZMZN")
        End If
        zaplnListBox()

        Return vysledok
    End Function

    Private Sub cmdVymaz_Click(sender As Object, e As EventArgs) Handles cmdVymaz.Click
        Dim cbd As OleDbCommandBuilder = New OleDbCommandBuilder(da_01J)
        Dim command
        TBKodJazyka.Tag = "del"
        ' Codes for which jeJazykV01B returns True cannot be deleted. The tag "del" is left set in
        ' that case.
        If jeJazykV01B(TBKodJazyka.Text.ToUpper) Then
            ErrorProvider1.SetError(TBKodJazyka, "Kód jazyka nemôže byť odstránený - je používaný vo výkaze !")
            Exit Sub
        End If
        If MessageBox.Show("Naozaj chcete vymazať vetu s jazykom :" + TBKodJazyka.Text + " ?",
                           "Otázka", MessageBoxButtons.YesNo,
                           MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            cmdNovyJazyk.Focus()
            Exit Sub
        End If

        ' The row deleted is the one whose code is in odlKod, the last selected list entry, not
        ' whatever is currently typed in TBKodJazyka.
        command = "delete from  JAZMZN  WHERE KOD_POLOZ = ?"
        da_01J.SelectCommand = New OleDb.OleDbCommand(command, con_J)
        da_01J.SelectCommand.Parameters.AddWithValue("@odl", If(odlKod, ""))
        con_J.Open()
        da_01J.SelectCommand.ExecuteNonQuery()
        zaplnListBox()
    End Sub

    Private Sub lbJazyky_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lbJazyky.SelectedIndexChanged
        Dim strValue As String
        ' The guard skips the -1 index the list reports while it is unbound or cleared during a
        ' reload.
        If lbJazyky.SelectedIndex >= 0 Then
            strValue = CType(lbJazyky.SelectedItem, DataRowView)("KOD_POLOZ").ToString
            TBKodJazyka.Text = strValue
            ' The code is stored here so that a later save or delete still targets this row after
            ' the code box is edited.
            odlKod = strValue
            strValue = CType(lbJazyky.SelectedItem, DataRowView)("TXT_POLOZ").ToString
            TBTextJazyka.Text = strValue
            strValue = CType(lbJazyky.SelectedItem, DataRowView)("POZNAMKA").ToString
            TBPoznamka.Text = strValue
            TBKodJazyka.Enabled = True
            TBPoznamka.Enabled = True
            TBTextJazyka.Enabled = True
            TBKodJazyka.Tag = "akt"
            ErrorProvider1.SetError(TBKodJazyka, Nothing)
        End If
    End Sub

    Private Sub cmdZrus_Click(sender As Object, e As EventArgs)

    End Sub


End Class
