Public Class Odd1

    ''' <summary>
    ''' "o" opravuje zapísaný jazyk, "z" zapisuje nový.
    ''' </summary>
    Dim ZapisOprava As String

    ''' <summary>
    ''' Hlášky k chybám kontrolujRiadokOdd1, podľa poradia stĺpca v riadku (s2 až s12).
    ''' </summary>
    Dim PopisChyby() As String = _
        {"neplatí, že s2 <= s3 !", "neplatí, že s3 >= s4 !", "", _
         "neplatí, že s5 <= s6 !", "neplatí, že s6 >= s7 !", "", _
         "neplatí, že s8 <= s9 !", "neplatí, že s9 >= s10 !", "", _
         "neplatí, že s11 <= s12 !", ""}

    ' stĺpce s2 až s12 riadku jazyka (P0100_02..12) a kontrolného súčtu 0116 (P0116_02..12)
    Function riadokTB() As TextBox()
        ' Index i holds column s(i+2), so riadokTB(i) pairs with row column 4 + i of sv18_01B in
        ' zapisJazykO1, naplnGrid and cmbJazykyOprava_SelectedIndexChanged. A new array is built
        ' on each call.
        Return New TextBox() {TextBox1, TextBox2, TextBox3, TextBox4, TextBox5, TextBox6, _
                              TextBox7, TextBox8, TextBox9, TextBox10, TextBox11}
    End Function

    Function ksTB() As TextBox()
        ' ksTB(i) pairs with column 9 + i of sv18_01A in zapisVetu01A and cmdCancel11_Click, and
        ' with P0116_(i+2) in the UPDATE of cmdZapisKS_Click.
        Return New TextBox() {TextBox141, TextBox142, TextBox143, TextBox144, TextBox145, TextBox146, _
                              TextBox147, TextBox148, TextBox149, TextBox150, TextBox151}
    End Function

    Private Sub Odd1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblSkola.Text = VyberKodsko_z.lblSkola.Text
        ' naplnComboJazyky necháva polia z predošlého volania, keď nemá čo zapísať
        ReDim PoleJazykovComboZapis(0)
        ReDim PoleJazykovComboOprava(0)
        ReDim poleJazykovSkratky_oprava(0)
        ' Columns 4 to 14 are section I. The arrays reset above are read after this call, and
        ' their empty items are skipped.
        naplnComboJazyky(4, 14)
        cmbJazykyZapis.Items.Clear()
        cmbJazykyOprava.Items.Clear()
        For Each jazyk As String In PoleJazykovComboZapis
            If jazyk <> "" Then cmbJazykyZapis.Items.Add(jazyk)
        Next
        For Each jazyk As String In PoleJazykovComboOprava
            If jazyk <> "" Then cmbJazykyOprava.Items.Add(jazyk)
        Next
        ' Both lists stay disabled until cmdJazykyZapis or cmdJazykyOprava enables them.
        cmbJazykyZapis.Enabled = False
        cmbJazykyOprava.Enabled = False

        naplnGrid()
        ' nuluj116 runs before cmdCancel11_Click, so a school without an sv18_01A row shows zeros
        ' in the control sum, while one with a row shows its stored values.
        nuluj116()
        cmdCancel11_Click(Nothing, Nothing)
        ' The language row starts zeroed and disabled with an empty label, and cmdZapis_Click and
        ' cmdVymazJazyk_Click refuse to act until a list choice fills LabelJazyk.
        nuluj101()
        disabluj101()
        LabelJazyk.Text = ""
        mazeErroryO1()
    End Sub

    ''' <summary>
    ''' Do gridu idú jazyky školy s nenulovým oddielom I. (stĺpce 4 až 14 sv18_01B).
    ''' </summary>
    Sub naplnGrid()
        Dim riadok(12) As Object
        DataGridView1.Rows.Clear()
        For i As Integer = 0 To dvNew_01B.Count - 1
            If Not jeO1O2Nulove(i, 4, 14) Then
                riadok(0) = dajTextJazyka(dvNew_01B(i)("JAZMZN"))
                ' The row code follows the grid's row count, not i, so skipped languages leave no
                ' gaps. With the new-row line counted, the first shown language gets "0101" and
                ' the next "0102".
                riadok(1) = "0" & (100 + DataGridView1.Rows.Count).ToString()
                ' Row columns 4 to 14 (P0100_02 to P0100_12) fill grid cells 2 to 12.
                Array.Copy(dvNew_01B(i).Row.ItemArray, 4, riadok, 2, 11)
                DataGridView1.Rows.Add(riadok)
            End If
        Next
    End Sub

    Public Sub zapisJazykO1(ByVal chyba As Boolean)
        Dim strSQL As String
        Dim cmbuilder_01B As New OleDb.OleDbCommandBuilder(da_01B)
        Dim strJaz As String = dajSkratkuJazyka(LabelJazyk.Text)
        Dim i As Integer

        ' A language row is written only after the school's sv18_01A row exists. When
        ' currentRecordIndex is -1, that row is created first with a zero control sum and no error
        ' flags.
        If currentRecordIndex = -1 Then
            zapisVetu01A(False, False)
        End If

        ' -1 means no stored row exists for this school and language code, so a new row is added.
        ' Otherwise the existing row is updated.
        If dodajIndexRow01B(VyberKodsko_z.TBkodsko.Text, strJaz) = -1 Then
            dsNewRow = ds_01B.Tables("sv18_01B").NewRow()
            dsNewRow("rok") = strRok
            dsNewRow("kodsko") = VyberKodsko_z.TBkodsko.Text
            dsNewRow("JAZMZN") = strJaz
            dsNewRow("P_A") = LabelJazyk.Text
            ' Columns 4 to 14 take the text of TextBox1 to TextBox11, in order.
            For i = 0 To 10
                dsNewRow(4 + i) = riadokTB(i).Text
            Next
            '*** P0200 oddiel
            For i = 15 To 28
                dsNewRow(i) = 0
            Next
            ' Column 29 takes the flag passed from cmdZapis_Click, which is True when the user
            ' chose to save despite check errors. Column 30 starts False.
            dsNewRow(29) = chyba
            dsNewRow(30) = False
            ds_01B.Tables("sv18_01B").Rows.Add(dsNewRow)
            da_01B.Update(ds_01B, "sv18_01B")
        Else
            ' The ? markers are bound by position: eleven figures, then the error flag, then the
            ' school code and the language code for the WHERE clause. The parameters below are
            ' added in that same order.
            strSQL = "UPDATE sv18_01B SET P0100_02 = ? ,P0100_03=? ,P0100_04= ? ,P0100_05 = ?" & _
                     " ,P0100_06=? ,P0100_07= ? ,P0100_08 = ? ,P0100_09=? ,P0100_10= ?" & _
                     " ,P0100_11 = ? ,P0100_12=?, CHYBA_O1=? WHERE KODSKO = ? and JAZMZN = ?"
            da_01B.SelectCommand = New OleDb.OleDbCommand(strSQL, con_01ab)
            For Each tb As TextBox In riadokTB()
                da_01B.SelectCommand.Parameters.AddWithValue("?", tb.Text)
            Next
            da_01B.SelectCommand.Parameters.AddWithValue("?", chyba)
            da_01B.SelectCommand.Parameters.AddWithValue("?", VyberKodsko_z.TBkodsko.Text)
            da_01B.SelectCommand.Parameters.AddWithValue("?", strJaz)
            con_01ab.Open()
            da_01B.SelectCommand.ExecuteNonQuery()
            con_01ab.Close()
        End If
        ' naplnGrid reads dvNew_01B, so iniDS_01B has to run first for the grid to show the
        ' written values.
        iniDS_01B()
        naplnGrid()

        ' zapísaný jazyk prechádza zo zoznamu na zápis do zoznamu na opravu
        If ZapisOprava = "z" Then
            cmbJazykyOprava.Items.Add(LabelJazyk.Text)
            ' If removing the selected item raises SelectedIndexChanged with no selection, the
            ' handler's index check stops it from refilling LabelJazyk.
            cmbJazykyZapis.Items.RemoveAt(cmbJazykyZapis.SelectedIndex)
        Else
            ' Clearing the selection lets the same language be picked again to reload it, and the
            ' handler ignores index -1.
            cmbJazykyOprava.SelectedIndex = -1
        End If
        ' The row fields are zeroed and locked again until another language is chosen.
        nuluj101()
        disabluj101()
        LabelJazyk.Text = ""
    End Sub

    ''' <summary>
    ''' Nová veta sv18_01A školy: všetky hodnoty 0, príznaky False; s kontrolným súčtom oddielu I.
    ''' z TextBox141..151 a chyba_ks1, ak sKS.
    ''' </summary>
    Sub zapisVetu01A(ByVal sKS As Boolean, ByVal chybaKS1 As Boolean)
        Dim cmbuilder_01A As New OleDb.OleDbCommandBuilder(da_01A)
        Dim i As Integer
        dsNewRow = ds_01A.Tables("sv18_01A").NewRow()
        dsNewRow("rok") = strRok
        dsNewRow("mesiac") = strMesiac
        dsNewRow("kodsko") = VyberKodsko_z.TBkodsko.Text
        dsNewRow("icrkoko") = VyberKodsko_z.TBIcrkoko.Text
        dsNewRow("druhsk") = VyberKodsko_z.TBDruh.Text
        dsNewRow("zriadz") = VyberKodsko_z.TBzriadz.Text
        dsNewRow("formaz") = VyberKodsko_z.TBFormaz.Text
        dsNewRow("samsko") = VyberKodsko_z.TBSamsko.Text
        dsNewRow("kodskom") = VyberKodsko_z.TBKodskoPrid.Text
        '*** P0116 az P0416
        For i = 9 To 45
            dsNewRow(i) = 0
        Next
        If sKS Then
            For i = 0 To 10
                dsNewRow(9 + i) = ksTB(i).Text
            Next
        End If
        dsNewRow("CHYBA_KS1") = chybaKS1
        dsNewRow("CHYBA_KS2") = False
        dsNewRow("CHYBA_O1") = False
        dsNewRow("CHYBA_O2") = False
        dsNewRow("CHYBA_O3") = False
        dsNewRow("CHYBA_O4") = False
        ds_01A.Tables("sv18_01A").Rows.Add(dsNewRow)
        da_01A.Update(ds_01A, "sv18_01A")
        ' The index of the new row is stored, so later writes take the UPDATE branches and
        ' cmdCancel11_Click can restore from this row.
        currentRecordIndex = dodajIndexRow01A(VyberKodsko_z.TBkodsko.Text)
    End Sub

    Private Sub cmdZapis_Click(sender As Object, e As EventArgs) Handles cmdZapis.Click
        Dim Chyba As Boolean = False

        ' The checks run in order: a language is chosen, at least one figure is nonzero, no format
        ' error sits in ErrorProvider1, and then the rule check runs, which the user can override
        ' by answering Yes.
        If LabelJazyk.Text.Length = 0 Then
            MessageBox.Show("Nebol vybraný žiaden jazyk na zápis alebo opravu, nebude zápis !", "Oznam", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Exit Sub
        End If
        ' Val reads each text as a number, so "0" and "00" both count as zero, and an all-zero row
        ' is never stored.
        If suNuloveTB() Then
            MessageBox.Show("Všetky hodnoty položiek sú nulové, nebude zápis !", "Oznam", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Exit Sub
        End If
        If maChybuZapisu() Then Exit Sub
        If KontrolaPriebZaver() Then
            If MessageBox.Show("Ešte ste neopravili všetky chyby, chcete vetu zapísať aj s chybami ?", "Chyba", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Chyba = True
            Else
                TextBox1.Focus()
                TextBox1.Select(0, TextBox1.Text.Length)
                Exit Sub
            End If
        End If

        zapisJazykO1(Chyba)
        ' After saving, focus goes to the first control sum box and all error marks are cleared.
        TextBox141.Focus()
        TextBox141.Select(0, TextBox141.Text.Length)
        mazeErroryO1()
    End Sub

    Private Sub cmdKontrola_Click(sender As Object, e As EventArgs) Handles cmdKontrola.Click
        KontrolaPriebZaver()
    End Sub

    Private Sub cmdKontrolaKS_Click(sender As Object, e As EventArgs) Handles cmdKontrolaKS.Click
        KontrolaPriebZaverKS()
    End Sub

    ''' <summary>
    ''' Chyby riadku jazyka (kontrolujOdd1, indexy 0 až 10) na jeho TextBoxoch; True, ak je chyba.
    ''' </summary>
    Public Function KontrolaPriebZaver() As Boolean
        ' oznacChyby sets or clears the mark on each of the eleven language boxes and returns True
        ' if any box is flagged.
        Return oznacChyby(kontrolujOdd1(), 0)
    End Function

    ''' <summary>
    ''' Chyby riadku 0116 (kontrolujKS1, indexy 11 až 21) na jeho TextBoxoch a chyby súčtov
    ''' stĺpcov (indexy 22 až 32) na číslach stĺpcov, Labeloch s TabIndex 234 až 244.
    ''' </summary>
    Public Function KontrolaPriebZaverKS() As Boolean
        Dim chyby(,) As String = kontrolujKS1()
        Dim index As Integer
        ' The boxes are marked first, and jeChyba then also turns True for any flagged column sum.
        Dim jeChyba As Boolean = oznacChyby(chyby, 11)
        For Each ctl As Control In Me.Controls
            ' TabIndex 234 maps to index 0 and s2, and TabIndex 244 maps to index 10 and s12.
            ' Other labels fall outside 0 to 10 and are left untouched.
            index = ctl.TabIndex - 234
            If TypeOf ctl Is Label And index >= 0 And index <= 10 Then
                If chyby(index + 22, 1) = "t" Then
                    ErrorProvider2.SetError(ctl, "Chyba kontrolného súčtu - s" & (index + 2).ToString())
                    jeChyba = True
                Else
                    ErrorProvider2.SetError(ctl, Nothing)
                End If
            End If
        Next
        Return jeChyba
    End Function

    ' TextBox s TabIndex 59 + n nesie chybu n, teda riadok jazyka 59..69, riadok 0116 70..80
    Function oznacChyby(ByVal chyby(,) As String, ByVal indexOd As Integer) As Boolean
        Dim index As Integer
        Dim jeChyba As Boolean = False
        For Each ctl As Control In Me.Controls
            ' With indexOd 11, a TextBox at TabIndex 70 gives index 11 and reads chyby(11, 1).
            ' When flagged, it shows PopisChyby(0), the s2 <= s3 message. Boxes outside the eleven
            ' indexes are left untouched.
            index = ctl.TabIndex - 59
            If TypeOf ctl Is TextBox And index >= indexOd And index <= indexOd + 10 Then
                If chyby(index, 1) = "t" Then
                    ' PopisChyby is indexed by column position, so the same messages serve both
                    ' the language row and the control sum row.
                    ErrorProvider2.SetError(ctl, PopisChyby(index - indexOd))
                    jeChyba = True
                Else
                    ErrorProvider2.SetError(ctl, Nothing)
                End If
            End If
        Next
        Return jeChyba
    End Function

    Private Sub cmdZapisKS_Click(sender As Object, e As EventArgs) Handles cmdZapisKS.Click
        Dim chybaKS1 As Boolean = False
        Dim strSQL As String

        ' Only format errors and a No to the rule question can stop this write. An all-zero
        ' control sum is still stored.
        If maChybuZapisu() Then Exit Sub
        If KontrolaPriebZaverKS() Then
            If MessageBox.Show("Ešte ste neopravili všetky chyby, chcete vetu zapísať aj s chybami ?", "Chyba", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                chybaKS1 = True
            Else
                TextBox141.Focus()
                TextBox141.Select(0, TextBox141.Text.Length)
                Return
            End If
        End If

        ' Without an sv18_01A row, the control sum is written as part of a new row. Otherwise only
        ' P0116_02 to P0116_12 and chyba_ks1 are updated.
        If currentRecordIndex = -1 Then
            zapisVetu01A(True, chybaKS1)
        Else
            ' The parameters follow the ? order: the eleven ksTB values, then chybaKS1, then the
            ' school code for the WHERE clause.
            strSQL = "UPDATE sv18_01A SET P0116_02 = ? ,P0116_03= ? ,P0116_04= ?" & _
                             " ,P0116_05 = ? ,P0116_06= ? ,P0116_07= ? ,P0116_08 = ? ,P0116_09= ?" & _
                             " ,P0116_10= ? ,P0116_11 = ? ,P0116_12= ? ,chyba_ks1= ? WHERE KODSKO = ?"
            da_01A.SelectCommand = New OleDb.OleDbCommand(strSQL, con_01ab)
            For Each tb As TextBox In ksTB()
                da_01A.SelectCommand.Parameters.AddWithValue("?", tb.Text)
            Next tb
            da_01A.SelectCommand.Parameters.AddWithValue("?", chybaKS1)
            da_01A.SelectCommand.Parameters.AddWithValue("?", VyberKodsko_z.TBkodsko.Text)
            con_01ab.Open()
            da_01A.SelectCommand.ExecuteNonQuery()
            con_01ab.Close()
            ' iniDS_01A runs after the direct UPDATE, because cmdCancel11_Click reads the control
            ' sum from ds_01A.
            iniDS_01A()
        End If
        MessageBox.Show("Kontrolný súčet oddielu I. bol zapísaný !", "Oznam", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub cmbJazykyZapis_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbJazykyZapis.SelectedIndexChanged
        ' Index -1 comes when the selection is cleared, and it must not overwrite LabelJazyk or
        ' reset the fields.
        If cmbJazykyZapis.SelectedIndex < 0 Then Exit Sub
        ZapisOprava = "z"
        enabluj101()
        LabelJazyk.Text = cmbJazykyZapis.SelectedItem
        nuluj101()
        TextBox1.Focus()
        TextBox1.Select(0, TextBox1.Text.Length)
    End Sub

    Private Sub cmbJazykyOprava_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbJazykyOprava.SelectedIndexChanged
        If cmbJazykyOprava.SelectedIndex < 0 Then Exit Sub
        ZapisOprava = "o"
        enabluj101()
        LabelJazyk.Text = cmbJazykyOprava.SelectedItem
        ' The row is looked up by school code and language code, and its columns 4 to 14 are
        ' copied into TextBox1 to TextBox11.
        Dim iRow As Integer = dodajIndexDVNew01B(VyberKodsko_z.TBkodsko.Text, dajSkratkuJazyka(LabelJazyk.Text))
        For i As Integer = 0 To 10
            riadokTB(i).Text = dvNew_01B(iRow).Item(4 + i)
        Next
        TextBox1.Focus()
        TextBox1.Select(0, TextBox1.Text.Length)
    End Sub

    Private Sub cmdJazykyZapis_Click(sender As Object, e As EventArgs) Handles cmdJazykyZapis.Click
        ' This only enables the list. The choice itself is handled in SelectedIndexChanged.
        cmbJazykyZapis.Enabled = True
        cmbJazykyZapis.Focus()
    End Sub

    Private Sub cmdJazykyOprava_Click(sender As Object, e As EventArgs) Handles cmdJazykyOprava.Click
        cmbJazykyOprava.Enabled = True
        cmbJazykyOprava.Focus()
    End Sub

    Private Sub cmdVymazJazyk_Click(sender As Object, e As EventArgs) Handles cmdVymazJazyk.Click
        Dim kratkyJazyk As String

        If LabelJazyk.Text.Length = 0 Then
            MessageBox.Show("Nebol vybraný žiaden jazyk na výmaz !", "Oznam", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' Only a language chosen from the correction list has a stored row to delete.
        If ZapisOprava = "z" Then
            MessageBox.Show("Vybraný jazyk nie je možné vymazať !", "Oznam", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        kratkyJazyk = dajSkratkuJazyka(LabelJazyk.Text)
        ' veta jazyka nesie aj oddiel II. (stĺpce 15 až 28), výmaz ho zoberie tiež
        If jeO1O2Nulove(CInt(dodajIndexDVNew01B(VyberKodsko_z.TBkodsko.Text, kratkyJazyk)), 15, 28) Then
            If MessageBox.Show("Naozaj chcete vymazať vetu s jazykom :" & LabelJazyk.Text & " ?", "Otázka", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        ElseIf MessageBox.Show("Veta s jazykom :" & LabelJazyk.Text & " má vyplnený 2.oddiel, napriek tomu ho chcete vymazať ?", "Otázka", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' The two ? markers take the school code and then the language code, in the order the
        ' parameters are added.
        Dim delete As String = "delete from  sv18_01b.dbf  WHERE KODSKO = ? and JAZMZN= ?"
        da_01B.SelectCommand = New OleDb.OleDbCommand(delete, con_01ab)
        da_01B.SelectCommand.Parameters.AddWithValue("?", VyberKodsko_z.TBkodsko.Text)
        da_01B.SelectCommand.Parameters.AddWithValue("?", kratkyJazyk)
        con_01ab.Open()
        da_01B.SelectCommand.ExecuteNonQuery()
        con_01ab.Close()
        iniDS_01B()
        naplnGrid()

        ' The deleted language goes back to the entry list and leaves the correction list.
        cmbJazykyZapis.Items.Add(LabelJazyk.Text)
        cmbJazykyOprava.Items.RemoveAt(cmbJazykyOprava.SelectedIndex)

        ' A row count of 1 leaves only the new-row line, so no language remains. The warning then
        ' reports a control sum that is nonzero in columns 9 to 19.
        If DataGridView1.Rows.Count = 1 AndAlso Not suNuloveHodnoty(9, 19, currentRecordIndex) Then
            MessageBox.Show("Nie je zapísaný žiaden jazyk ale kontrolný súčet je nenulový !", "Oznam", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        nuluj101()
        disabluj101()
        LabelJazyk.Text = ""
        TextBox141.Focus()
        TextBox141.Select(0, TextBox141.Text.Length)
    End Sub

    Private Sub cmdCancel1_Click(sender As Object, e As EventArgs) Handles cmdCancel1.Click
        nuluj101()
    End Sub

    ' kontrolný súčet späť na zapísané hodnoty P0116_02..12 (stĺpce 9 až 19 sv18_01A)
    Private Sub cmdCancel11_Click(sender As Object, e As EventArgs) Handles cmdCancel11.Click
        If currentRecordIndex <> -1 Then
            For i As Integer = 0 To 10
                ksTB(i).Text = ds_01A.Tables("sv18_01A").Rows(currentRecordIndex).Item(9 + i)
            Next
        End If
    End Sub

    Private Sub cmdNulujKS_Click(sender As Object, e As EventArgs) Handles cmdNulujKS.Click
        nuluj116()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        ' With no sv18_01A row there is nothing to compare, and the dialog closes directly.
        If currentRecordIndex <> -1 Then
            Dim su_nule_KS1 As Boolean = suNuloveHodnoty(9, 19, currentRecordIndex)
            ' riadok gridu na nový záznam je vždy, teda 1 riadok = žiaden jazyk
            If DataGridView1.RowCount = 1 And Not su_nule_KS1 Then
                MessageBox.Show("Nie je zapísaný žiaden jazyk ale zapísaný kontrolný súčet je nenulový,vymažte kontrolný súčet, alebo doplňte jazyk", "Chyba", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            ElseIf DataGridView1.RowCount > 1 And su_nule_KS1 Then
                MessageBox.Show("Sú zapísané(ý) jazyk(y) ale zapísaný kontrolný súčet je nulový, doplňte kontrolný súčet, alebo vymaže jazyk", "Chyba", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        End If
        ' Error marks are cleared before DialogResult is set, which closes a form shown as a
        ' dialog.
        mazeErroryO1()
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Sub nuluj101()
        For Each tb As TextBox In riadokTB()
            tb.Text = "0"
        Next
    End Sub

    Sub nuluj116()
        For Each tb As TextBox In ksTB()
            tb.Text = "0"
        Next
        ' Zeroing the control sum also clears the error marks of both providers.
        mazeErroryO1()
    End Sub

    Sub enabluj101()
        For Each tb As TextBox In riadokTB()
            tb.Enabled = True
        Next
    End Sub

    Sub disabluj101()
        For Each tb As TextBox In riadokTB()
            tb.Enabled = False
        Next
    End Sub

    Sub mazeErroryO1()
        For Each ctl As Control In Me.Controls
            ' Labels carry only ErrorProvider2 marks, the column-sum errors, while TextBoxes can
            ' carry marks from both providers.
            If TypeOf ctl Is TextBox Or TypeOf ctl Is Label Then ErrorProvider2.SetError(ctl, Nothing)
            If TypeOf ctl Is TextBox Then ErrorProvider1.SetError(ctl, Nothing)
        Next
    End Sub

    ' chyby 1.druhu (ErrorProvider1) neumožňujú zápis, bez hlášky
    Function maChybuZapisu() As Boolean
        For Each ctl As Control In Me.Controls
            ' Only the form's direct children are scanned, and any format mark among them blocks
            ' saving.
            If TypeOf ctl Is TextBox AndAlso ErrorProvider1.GetError(ctl) <> "" Then Return True
        Next
        Return False
    End Function

    Private Sub TB_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles _
        TextBox1.Validating, TextBox2.Validating, TextBox3.Validating, TextBox4.Validating, TextBox5.Validating, _
        TextBox6.Validating, TextBox7.Validating, TextBox8.Validating, TextBox9.Validating, TextBox10.Validating, _
        TextBox11.Validating, TextBox141.Validating, TextBox142.Validating, TextBox143.Validating, TextBox144.Validating, _
        TextBox145.Validating, TextBox146.Validating, TextBox147.Validating, TextBox148.Validating, TextBox149.Validating, _
        TextBox150.Validating, TextBox151.Validating
        Dim tb As TextBox = sender
        ' For example, "12" passes, while "1000" (four characters), "ab" or an empty text fails.
        ' Cancel keeps focus in the box until the value is fixed.
        If tb.Text.Length > 3 Or Not IsNumeric(tb.Text) Then
            e.Cancel = True
            tb.Focus()
            tb.Select(0, tb.Text.Length)
            ErrorProvider1.SetError(tb, "Položka môže mať maximálne 3 znaky a musí byť numerická !")
        Else
            ErrorProvider1.SetError(tb, Nothing)
        End If
    End Sub

    Function suNuloveTB() As Boolean
        For Each tb As TextBox In riadokTB()
            ' Val gives 0 for empty or non-numeric text, so such a box does not count as nonzero.
            If Val(tb.Text) <> 0 Then Return False
        Next
        Return True
    End Function

    Private Sub TextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles _
        TextBox1.KeyPress, TextBox2.KeyPress, TextBox3.KeyPress, TextBox4.KeyPress, TextBox5.KeyPress, _
        TextBox6.KeyPress, TextBox7.KeyPress, TextBox8.KeyPress, TextBox9.KeyPress, TextBox10.KeyPress, _
        TextBox11.KeyPress, TextBox141.KeyPress, TextBox142.KeyPress, TextBox143.KeyPress, TextBox144.KeyPress, _
        TextBox145.KeyPress, TextBox146.KeyPress, TextBox147.KeyPress, TextBox148.KeyPress, TextBox149.KeyPress, _
        TextBox150.KeyPress, TextBox151.KeyPress
        ' Enter (character 13) is turned into Tab, which moves to the next box and triggers the
        ' Validating check of the box being left.
        If e.KeyChar = Convert.ToChar(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
End Class
