' Lets a user enter and correct fourteen text values per language for one selected record, and
' stores them by language code in the OleDb table sv18_01B. A language is picked in cmbJazykyZapis
' and parked in LabelJazyk, the values are typed into TextBox1–TextBox14, and cmdZapis_Click gates
' the write through ErrorProvider1 (blocking) and ErrorProvider2 (warnings the user may accept).
' zapisJazykO2 then either runs an UPDATE in correction mode or first makes sure a parent sv18_01A
' row exists and inserts or updates the sv18_01B row. Afterwards it mirrors the values into
' DataGridView1 and moves the language from cmbJazykyZapis to cmbJazykyOprava. LabelJazyk.Text and
' currentRecordIndex (-1 meaning no parent row yet) are the shared state every step reads.
Imports System.Data.OleDb
Partial Public Class Odd2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ErrorProvider1 errors on any TextBox make cmdZapis_Click stop without writing or showing a
    ''' message, while ErrorProvider2 holds the range and checksum warnings that the user may choose
    ''' to save anyway.
    ''' </summary>
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents ErrorProvider2 As System.Windows.Forms.ErrorProvider
    ''' <summary>
    ''' Cell 0 holds the language text that opravJazykVGrid matches on, cell 1 holds a generated
    ''' code, and cells 2 to 15 mirror TextBox1 to TextBox14 in order.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents cmbJazykyOprava As System.Windows.Forms.ComboBox
    Friend WithEvents cmbJazykyZapis As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Receives focus after a successful write, so the cursor leaves the fourteen value boxes that
    ''' have just been cleared.
    ''' </summary>
    Friend WithEvents TextBox141 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' TextBox1 to TextBox14 are written in this order to grid cells 2–15, to row ordinals 15–28
    ''' and to the first fourteen UPDATE parameters, so reordering them shifts every stored value.
    ''' </summary>
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Holds the language being entered or corrected; an empty text means nothing is selected, and
    ''' cmdZapis_Click refuses to write in that case.
    ''' </summary>
    Friend WithEvents LabelJazyk As System.Windows.Forms.Label

    ''' <summary>
    ''' When it equals "o", zapisJazykO2 takes the correction path (a plain UPDATE followed by an
    ''' early exit); any other value goes through the insert-or-update path.
    ''' </summary>
    Dim ZapisOprava As String

    ''' <summary>
    ''' chyba is untyped and is stored as the row's error flag (CHYBA_O2 in the UPDATE, ordinal 30
    ''' on insert); cmdZapis_Click passes True only after the user agrees to save despite warnings.
    ''' </summary>
    Public Sub zapisJazykO2(ByVal chyba)
        '/**Zapise hodnoty do DB a aj editovane zaznamy**/
        Dim strSQL As String
        ' Creating an OleDbCommandBuilder on an adapter lets the later Update calls generate
        ' INSERT commands for rows added to the DataSet, so these builders must exist before
        ' da_01A.Update and da_01B.Update run.
        Dim cmbuilder_01B As OleDbCommandBuilder = New OleDbCommandBuilder(da_01B)
        Dim cmbuilder_01A As OleDbCommandBuilder = New OleDbCommandBuilder(da_01A)
        ' The language code from dajSkratkuJazyka is the JAZMZN key, which together with KODSKO
        ' identifies the sv18_01B row.
        Dim strJaz As String = dajSkratkuJazyka(LabelJazyk.Text)
        If ZapisOprava = "o" Then

            ' OleDb binds "?" placeholders by position, not by name: the 17 markers here (14
            ' values, CHYBA_O2, KODSKO, JAZMZN) must match the order in which pridajParametreO2
            ' adds parameters.
            strSQL = "UPDATE sv18_01B " & "SET " & " P0200_02 = ?" & _
                         " ,P0200_03=? ,P0200_04= ? ,P0200_05 = ?" & _
                         " ,P0200_06=? ,P0200_07= ? ,P0200_08 = ?" & _
                         " ,P0200_09=? ,P0200_10= ? ,P0200_11 = ?" & _
                         " ,P0200_12=? ,P0200_13=? ,P0200_14=?" & _
                         " ,P0200_15=?, CHYBA_O2=?" & _
                         " WHERE KODSKO = ? and JAZMZN = ?"
            da_01B.SelectCommand = New OleDbCommand(strSQL, con_01ab)
            pridajParametreO2(da_01B.SelectCommand, chyba, strJaz)
            ' ExecuteNonQuery needs an open connection, unlike adapter Fill/Update, which open and
            ' close it on their own, so the connection is opened explicitly just around the call.
            con_01ab.Open()
            da_01B.SelectCommand.ExecuteNonQuery()
            con_01ab.Close()

            ' In correction mode the language already has a grid row and sits in cmbJazykyOprava,
            ' so the grid row is overwritten in place, and Exit Sub skips the combo moves and the
            ' extra grid row added at the end.
            opravJazykVGrid(LabelJazyk.Text)
            nuluj101()
            disabluj101()
            LabelJazyk.Text = ""
            ' Reloading the sv18_01B data keeps the in-memory copy in step with the row the direct
            ' UPDATE just changed.
            iniDS_01B()
            Exit Sub
        End If
        'zapisuje nove zaznamy 
        If currentRecordIndex = -1 Then
            dsNewRow = ds_01A.Tables("sv18_01A").NewRow()
            dsNewRow("rok") = strRok
            dsNewRow("mesiac") = strMesiac
            dsNewRow("kodsko") = VyberKodsko_z.TBkodsko.Text
            dsNewRow("icrkoko") = VyberKodsko_z.TBIcrkoko.Text
            dsNewRow("druhsk") = VyberKodsko_z.TBDruh.Text
            dsNewRow("zriadz") = VyberKodsko_z.TBzriadz.Text
            dsNewRow("formaz") = VyberKodsko_z.TBFormaz.Text
            dsNewRow("samsko") = VyberKodsko_z.TBSamsko.Text
            ' CDbl throws on text that is not a number; when TBSamsko is 1, kodskom is stored
            ' empty, otherwise it takes TBKodskoPrid.
            If CDbl(VyberKodsko_z.TBSamsko.Text) = 1 Then
                dsNewRow("kodskom") = ""
            Else
                dsNewRow("kodskom") = VyberKodsko_z.TBKodskoPrid.Text
            End If
            '*** P03 oddiel
            dsNewRow("P0301_02") = 0
            dsNewRow("P0302_02") = 0
            dsNewRow("P0303_02") = 0
            dsNewRow("P0304_02") = 0
            dsNewRow("P0305_02") = 0
            dsNewRow("P0316_02") = 0
            '*** P01 oddiel
            dsNewRow("P0116_02") = 0
            dsNewRow("P0116_03") = 0
            dsNewRow("P0116_04") = 0
            dsNewRow("P0116_05") = 0
            dsNewRow("P0116_06") = 0
            dsNewRow("P0116_07") = 0
            dsNewRow("P0116_08") = 0
            dsNewRow("P0116_09") = 0
            dsNewRow("P0116_10") = 0
            dsNewRow("P0116_11") = 0
            dsNewRow("P0116_12") = 0
            '*** P02 oddiel
            dsNewRow("P0216_02") = 0
            dsNewRow("P0216_03") = 0
            dsNewRow("P0216_04") = 0
            dsNewRow("P0216_05") = 0
            dsNewRow("P0216_06") = 0
            dsNewRow("P0216_07") = 0
            dsNewRow("P0216_08") = 0
            dsNewRow("P0216_09") = 0
            dsNewRow("P0216_10") = 0
            dsNewRow("P0216_11") = 0
            dsNewRow("P0216_12") = 0
            dsNewRow("P0216_13") = 0
            dsNewRow("P0216_14") = 0
            dsNewRow("P0216_15") = 0
            '*** P04 oddiel
            dsNewRow("P0401_02") = 0
            dsNewRow("P0401_03") = 0
            dsNewRow("P0402_02") = 0
            dsNewRow("P0402_03") = 0
            dsNewRow("P0416_02") = 0
            dsNewRow("P0416_03") = 0
            dsNewRow("CHYBA_KS1") = False
            dsNewRow("CHYBA_KS2") = False
            dsNewRow("CHYBA_O3") = False
            dsNewRow("CHYBA_O4") = False
            '
            ' **** appending the row 
            '
            ds_01A.Tables("sv18_01A").Rows.Add(dsNewRow)
            '
            '*** update adapta
            '
            da_01A.Update(ds_01A, "sv18_01A")
            ' The index is looked up again after Update so that later calls see the new parent row
            ' and do not insert a second one.
            currentRecordIndex = dodajIndexRow01A(VyberKodsko_z.TBkodsko.Text)
        End If

        ' dodajIndexRow01B returns -1 when no sv18_01B row exists for this record and language
        ' code; that case inserts a new row, and any other result updates the existing row through
        ' the same parameterised UPDATE.
        If dodajIndexRow01B(VyberKodsko_z.TBkodsko.Text, strJaz) = -1 Then
            dsNewRow = ds_01B.Tables("sv18_01B").NewRow()
            dsNewRow("rok") = strRok
            dsNewRow("kodsko") = VyberKodsko_z.TBkodsko.Text
            dsNewRow("JAZMZN") = strJaz
            dsNewRow("P_A") = LabelJazyk.Text
            '*** P0200 pisomna cast
            dsNewRow(15) = TextBox1.Text
            dsNewRow(16) = TextBox2.Text
            dsNewRow(17) = TextBox3.Text
            dsNewRow(18) = TextBox4.Text
            dsNewRow(19) = TextBox5.Text
            dsNewRow(20) = TextBox6.Text
            dsNewRow(21) = TextBox7.Text
            dsNewRow(22) = TextBox8.Text
            dsNewRow(23) = TextBox9.Text
            dsNewRow(24) = TextBox10.Text
            dsNewRow(25) = TextBox11.Text
            dsNewRow(26) = TextBox12.Text
            dsNewRow(27) = TextBox13.Text
            dsNewRow(28) = TextBox14.Text
            '
            '*** P0401 jazyk vysvetlivky
            dsNewRow(4) = 0
            dsNewRow(5) = 0
            dsNewRow(6) = 0
            dsNewRow(7) = 0
            dsNewRow(8) = 0
            dsNewRow(9) = 0
            dsNewRow(10) = 0
            dsNewRow(11) = 0
            dsNewRow(12) = 0
            dsNewRow(13) = 0
            dsNewRow(14) = 0
            '
            dsNewRow(29) = False
            dsNewRow(30) = chyba
            '
            ' **** appending the row 
            '
            ds_01B.Tables("sv18_01B").Rows.Add(dsNewRow)
            '
            '*** update adapta
            '
            da_01B.Update(ds_01B, "sv18_01B")
            ' Reloading after the insert lets the next dodajIndexRow01B call find this row, so
            ' saving the same language again goes down the UPDATE branch.
            iniDS_01B()
        Else
            '
            ' *** update rows
            '
            strSQL = "UPDATE sv18_01B " & "SET " & " P0200_02 = ?" & _
                         " ,P0200_03=? ,P0200_04= ? ,P0200_05 = ?" & _
                         " ,P0200_06=? ,P0200_07= ? ,P0200_08 = ?" & _
                         " ,P0200_09=? ,P0200_10= ? ,P0200_11 = ?" & _
                         " ,P0200_12=? ,P0200_13=? ,P0200_14=?" & _
                         " ,P0200_15=?, CHYBA_O2=?" & _
                         " WHERE KODSKO = ? and JAZMZN = ?"
            da_01B.SelectCommand = New OleDbCommand(strSQL, con_01ab)
            pridajParametreO2(da_01B.SelectCommand, chyba, strJaz)
            con_01ab.Open()
            da_01B.SelectCommand.ExecuteNonQuery()
            con_01ab.Close()
            iniDS_01B()
        End If

        ' Runs after both the insert and the update branch. The item at
        ' cmbJazykyZapis.SelectedIndex is assumed to still be the language just written; it is
        ' removed from that list and added to cmbJazykyOprava, so each language appears in only
        ' one of the two lists.
        pridajJazykDoGrid(LabelJazyk.Text)
        cmbJazykyZapis.Items.RemoveAt(cmbJazykyZapis.SelectedIndex)
        cmbJazykyOprava.Items.Add(LabelJazyk.Text)
        nuluj101()
        disabluj101()
        LabelJazyk.Text = ""
    End Sub

    ''' <summary>
    ''' Adds the 17 positional parameters in the order the UPDATE's "?" markers expect:
    ''' TextBox1–TextBox14, then chyba, the record code and the language code.
    ''' </summary>
    Private Sub pridajParametreO2(ByVal prikaz As OleDbCommand, ByVal chyba As Object, ByVal strJaz As String)
        Dim tb As TextBox
        For Each tb In New TextBox() {TextBox1, TextBox2, TextBox3, TextBox4, TextBox5, TextBox6, TextBox7, _
                                      TextBox8, TextBox9, TextBox10, TextBox11, TextBox12, TextBox13, TextBox14}
            prikaz.Parameters.AddWithValue("?", tb.Text)
        Next
        prikaz.Parameters.AddWithValue("?", chyba)
        prikaz.Parameters.AddWithValue("?", VyberKodsko_z.TBkodsko.Text)
        ' A Nothing language code is passed as an empty string, so JAZMZN is compared with ""
        ' rather than left without a value.
        prikaz.Parameters.AddWithValue("?", If(strJaz, ""))
    End Sub

    ''' <summary>
    ''' Overwrites cells 2–15 of the first row whose cell 0 equals jazyk and then stops; if no row
    ''' matches, the grid is left unchanged.
    ''' </summary>
    Public Sub opravJazykVGrid(ByVal jazyk)
        Dim i As Integer
        For i = 0 To DataGridView1.Rows.Count - 1
            If DataGridView1.Rows(i).Cells(0).Value = jazyk Then
                '** Cells 0 oznacenie vety , cells 1 kod vety
                DataGridView1.Rows(i).Cells(2).Value = TextBox1.Text
                DataGridView1.Rows(i).Cells(3).Value = TextBox2.Text
                DataGridView1.Rows(i).Cells(4).Value = TextBox3.Text
                DataGridView1.Rows(i).Cells(5).Value = TextBox4.Text
                DataGridView1.Rows(i).Cells(6).Value = TextBox5.Text
                DataGridView1.Rows(i).Cells(7).Value = TextBox6.Text
                DataGridView1.Rows(i).Cells(8).Value = TextBox7.Text
                DataGridView1.Rows(i).Cells(9).Value = TextBox8.Text
                DataGridView1.Rows(i).Cells(10).Value = TextBox9.Text
                DataGridView1.Rows(i).Cells(11).Value = TextBox10.Text
                DataGridView1.Rows(i).Cells(12).Value = TextBox11.Text
                DataGridView1.Rows(i).Cells(13).Value = TextBox12.Text
                DataGridView1.Rows(i).Cells(14).Value = TextBox13.Text
                DataGridView1.Rows(i).Cells(15).Value = TextBox14.Text
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Appends one row built from LabelJazyk.Text and the text boxes; the jazyk argument is not
    ''' read. The code cell is "0" followed by 200 plus the count of dvNew_01B, for example a count
    ''' of 3 gives "0203".
    ''' </summary>
    Public Sub pridajJazykDoGrid(ByVal jazyk)
        DataGridView1.Rows.Add( _
            New Object() _
                {LabelJazyk.Text, "0" & (200 + dvNew_01B.Count).ToString(), TextBox1.Text, TextBox2.Text, TextBox3.Text, _
                 TextBox4.Text, TextBox5.Text, TextBox6.Text, TextBox7.Text, TextBox8.Text, TextBox9.Text, TextBox10.Text, TextBox11.Text, TextBox12.Text, TextBox13.Text, TextBox14.Text})
    End Sub

    ''' <summary>
    ''' Keeps each language either in the combo list or in LabelJazyk: the newly picked item leaves
    ''' the list, and the language that was in the label goes back to the list. "žiaden jazyk" is
    ''' turned into an empty label.
    ''' </summary>
    Private Sub cmbJazykyZapis_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim strJaz As String
        If cmbJazykyZapis.SelectedIndex >= 0 Then
            strJaz = cmbJazykyZapis.SelectedItem
            If strJaz = "žiaden jazyk" Then
                strJaz = ""
            End If
        End If

        ' Item 0 resets the input area and clears the error marks, and it is not removed from the
        ' list; any other item is removed and the boxes are enabled for typing.
        If cmbJazykyZapis.SelectedIndex = 0 Then
            nuluj101()
            disabluj101()
            mazeErroryO2()
        Else
            cmbJazykyZapis.Items.RemoveAt(cmbJazykyZapis.SelectedIndex)
            enabluj101()
        End If
        ' Returning the old label text before overwriting it keeps a language from being lost when
        ' the user switches choice without writing.
        If LabelJazyk.Text.Length <> 0 Then
            cmbJazykyZapis.Items.Add(LabelJazyk.Text)
        End If

        LabelJazyk.Text = strJaz
        TextBox1.Focus()
        TextBox1.Select(0, TextBox1.Text.Length)
    End Sub

    Private Sub cmdKontrola_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKontrola.Click
        KontrolaPriebZaver()
    End Sub

    ''' <summary>
    ''' The checks run in a fixed order: a language must be chosen, the values must not all be zero,
    ''' ErrorProvider1 must be empty, and ErrorProvider2 warnings must be either absent or accepted.
    ''' Only then is zapisJazykO2 called.
    ''' </summary>
    Private Sub cmdZapis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdZapis.Click
        Dim ctl As Control
        Dim Chyba, jeChyba As Boolean
        Dim cmbuilder_01A As OleDbCommandBuilder = New OleDbCommandBuilder(da_01A)
        Chyba = False
        jeChyba = False


        If LabelJazyk.Text.Length = 0 Then
            MessageBox.Show("Nebol vybraný žiaden jazyk na zápis alebo opravu, nebude zápis !", "Oznam", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Exit Sub
        End If
        jeChyba = suNuloveTB()
        If jeChyba = True Then
            MessageBox.Show("Všetky hodnoty položiek sú nulové, nebude zápis !", "Oznam", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Exit Sub
        End If

        ' Leaves without any message when ErrorProvider1 marks any TextBox on the form.
        For Each ctl In Me.Controls
            'neumoznuje zapis pokial su tam chyby 1.druhu
            If TypeOf ctl Is TextBox Then
                If ErrorProvider1.GetError(ctl) <> "" Then
                    Exit Sub
                End If
            End If
        Next
        ' The ErrorProvider2 marks are recomputed just before they are read, so stale warnings
        ' from an earlier edit do not decide the outcome.
        KontrolaPriebZaver()
        For Each ctl In Me.Controls
            If TypeOf ctl Is TextBox Then
                If ErrorProvider2.GetError(ctl) <> "" Then
                    jeChyba = True
                End If
            End If
        Next
        If jeChyba = True Then
            ' Answering Yes sets Chyba to True, and that value is stored as the row's error flag;
            ' answering No returns focus to TextBox1 without writing.
            If MessageBox.Show("Ešte ste neopravili všetky chyby, chcete vetu zapísať aj s chybami ?", "Chyba", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Chyba = True
            Else
                TextBox1.Focus()
                TextBox1.Select(0, TextBox1.Text.Length)
                Exit Sub
            End If
        End If

        zapisJazykO2(Chyba)
        TextBox141.Focus()
        TextBox141.Select(0, TextBox141.Text.Length)
        mazeErroryO2()
    End Sub

    ''' <summary>
    ''' Before closing, the grid must agree with the checksum fields of the current parent row
    ''' (suNuloveHodnoty over 20 to 33). A single grid row is treated as no language written and
    ''' requires the sums to be zero, while more than one row requires them to be nonzero.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        If currentRecordIndex <> -1 Then
            Dim su_nule_KS2 As Boolean = suNuloveHodnoty(20, 33, currentRecordIndex)
            If DataGridView1.RowCount = 1 Then
                If su_nule_KS2 = False Then
                    MessageBox.Show("Nie je zapísaný žiaden jazyk ale zapísaný kontrolný súčet je nenulový,vymažte kontrolný súčet, alebo doplňte jazyk", "Chyba", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            ElseIf DataGridView1.RowCount > 1 Then
                '*** Je zapísaný viac jazykov musí byť vyplnený kontr súčet
                If su_nule_KS2 = True Then
                    MessageBox.Show("Sú zapísané(ý) jazyk(y) ale zapísaný kontrolný súčet je nulový, doplňte kontrolný súčet, alebo vymaže jazyk", "Chyba", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            End If
        End If
        ' Setting DialogResult closes the form when it is shown modally; the checks above can
        ' block the close with a message.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        mazeErroryO2()
    End Sub

    ''' <summary>
    ''' Applies the checksum results from kontrolujKS2 in two passes. TextBoxes map to the rows of
    ''' chyba by TabIndex minus 59, and only the even indexes 14 to 26 get a message. Labels with
    ''' TabIndex 234 to 247 map to indexes 0 to 13 and read row index+28; for example, TabIndex 236
    ''' gives index 2, which reads chyby(30,1) and shows the s4 checksum message.
    ''' </summary>
    Public Sub KontrolaPriebZaverKS()
        Dim index As Integer
        Dim ctl As Windows.Forms.Control
        Dim chyby(41, 1) As String
        Dim PopisChyby() As String = _
        {"neplatí, že s2 <= s3 !", "neplatí, že s4 <= s5 !", _
                           "neplatí, že s6 <= s7 !", "neplatí, že s8 <= s9 !", _
                           "neplatí, že s10 <= s11 !", "neplatí, že s12 <= s13 !", _
                           "neplatí, že s14 <= s15 !"}
        Dim PopisChybyKS() As String = _
        {"Chyba kontrolného súčtu - s2", _
                        "Chyba kontrolného súčtu - s3", "Chyba kontrolného súčtu - s4", _
                        "Chyba kontrolného súčtu - s5", "Chyba kontrolného súčtu - s6", _
                        "Chyba kontrolného súčtu - s7", "Chyba kontrolného súčtu - s8", _
                        "Chyba kontrolného súčtu - s9", "Chyba kontrolného súčtu - s10", _
                        "Chyba kontrolného súčtu - s11", "Chyba kontrolného súčtu - s12", _
                         "Chyba kontrolného súčtu - s13", "Chyba kontrolného súčtu - s14", _
                         "Chyba kontrolného súčtu - s15"}


        chyby = kontrolujKS2()
        For Each ctl In Me.Controls
            If TypeOf ctl Is TextBox Then
                ' Every TextBox's TabIndex minus 59 must be a valid row of the returned array, or
                ' the lookup below throws.
                index = ctl.TabIndex - 59
                ' ** kazdy druhy test ma iny index v chyby
                If chyby(index, 1) = "t" Then
                    Select Case index
                        Case 14
                            ErrorProvider2.SetError(ctl, PopisChyby(0))
                        Case 16
                            ErrorProvider2.SetError(ctl, PopisChyby(1))
                        Case 18
                            ErrorProvider2.SetError(ctl, PopisChyby(2))
                        Case 20
                            ErrorProvider2.SetError(ctl, PopisChyby(3))
                        Case 22
                            ErrorProvider2.SetError(ctl, PopisChyby(4))
                        Case 24
                            ErrorProvider2.SetError(ctl, PopisChyby(5))
                        Case 26
                            ErrorProvider2.SetError(ctl, PopisChyby(6))
                    End Select
                Else
                    Select Case index
                        Case 14
                            ErrorProvider2.SetError(ctl, Nothing)
                        Case 16
                            ErrorProvider2.SetError(ctl, Nothing)
                        Case 18
                            ErrorProvider2.SetError(ctl, Nothing)
                        Case 20
                            ErrorProvider2.SetError(ctl, Nothing)
                        Case 22
                            ErrorProvider2.SetError(ctl, Nothing)
                        Case 24
                            ErrorProvider2.SetError(ctl, Nothing)
                        Case 26
                            ErrorProvider2.SetError(ctl, Nothing)
                    End Select
                End If
            End If
        Next

        For Each ctl In Me.Controls
            If TypeOf ctl Is Label Then

                index = ctl.TabIndex - 234
                '** pri sucte kontrolnych suctov
                Select Case index
                    Case 0 To 13
                        If chyby(index + 28, 1) = "t" Then
                            ErrorProvider2.SetError(ctl, PopisChybyKS(index))
                        Else
                            ErrorProvider2.SetError(ctl, Nothing)
                        End If
                End Select
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same mapping as KontrolaPriebZaverKS but using the kontrolujOdd2 results and the even
    ''' indexes 0 to 12. For example, a TextBox with TabIndex 61 gives index 2, and a "t" in
    ''' chyby(2,1) shows the "s4 &lt;= s5" message; odd indexes are never marked or cleared here.
    ''' </summary>
    Public Sub KontrolaPriebZaver()
        Dim index As Integer
        Dim ctl As Windows.Forms.Control
        Dim chyby(41, 1) As String
        Dim PopisChyby() As String = _
        {"neplatí, že s2 <= s3 !", "neplatí, že s4 <= s5 !", _
                           "neplatí, že s6 <= s7 !", "neplatí, že s8 <= s9 !", _
                           "neplatí, že s10 <= s11 !", "neplatí, že s12 <= s13 !", _
                           "neplatí, že s14 <= s15 !"}


        chyby = kontrolujOdd2()

        For Each ctl In Me.Controls
            If TypeOf ctl Is TextBox Then
                index = ctl.TabIndex - 59
                ' ** kazdy druhy test ma iny index v chyby
                If chyby(index, 1) = "t" Then
                    Select Case index
                        Case 0
                            ErrorProvider2.SetError(ctl, PopisChyby(0))
                        Case 2
                            ErrorProvider2.SetError(ctl, PopisChyby(1))
                        Case 4
                            ErrorProvider2.SetError(ctl, PopisChyby(2))
                        Case 6
                            ErrorProvider2.SetError(ctl, PopisChyby(3))
                        Case 8
                            ErrorProvider2.SetError(ctl, PopisChyby(4))
                        Case 10
                            ErrorProvider2.SetError(ctl, PopisChyby(5))
                        Case 12
                            ErrorProvider2.SetError(ctl, PopisChyby(6))
                    End Select
                Else
                    Select Case index
                        Case 0
                            ErrorProvider2.SetError(ctl, Nothing)
                        Case 2
                            ErrorProvider2.SetError(ctl, Nothing)
                        Case 4
                            ErrorProvider2.SetError(ctl, Nothing)
                        Case 6
                            ErrorProvider2.SetError(ctl, Nothing)
                        Case 8
                            ErrorProvider2.SetError(ctl, Nothing)
                        Case 10
                            ErrorProvider2.SetError(ctl, Nothing)
                        Case 12
                            ErrorProvider2.SetError(ctl, Nothing)
                    End Select
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Only clears the input boxes; LabelJazyk and both combo lists keep their current contents.
    ''' </summary>
    Private Sub cmdCancel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel1.Click
        nuluj101()

    End Sub

    ''' <summary>
    ''' The combo gets focus and its text is selected, so the user can pick a language right away.
    ''' </summary>
    Private Sub cmdJazykyZapis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdJazykyZapis.Click
        cmbJazykyZapis.Enabled = True
        cmbJazykyZapis.Focus()
        cmbJazykyZapis.Select(0, cmbJazykyZapis.Text.Length)
    End Sub

    Private Sub cmdJazykyOprava_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdJazykyOprava.Click
        cmbJazykyOprava.Enabled = True
        cmbJazykyOprava.Focus()
        cmbJazykyOprava.Select(0, cmbJazykyOprava.Text.Length)
    End Sub

    ''' <summary>
    ''' A carriage return (character 13) is turned into a Tab keystroke, so Enter moves focus to the
    ''' next control in tab order; each value box below repeats this handler.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress

        If e.KeyChar = Convert.ToChar(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub TextBox2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        If e.KeyChar = Convert.ToChar(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub TextBox3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress
        If e.KeyChar = Convert.ToChar(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub TextBox4_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress
        If e.KeyChar = Convert.ToChar(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub TextBox5_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox5.KeyPress
        If e.KeyChar = Convert.ToChar(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub TextBox6_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox6.KeyPress
        If e.KeyChar = Convert.ToChar(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub TextBox7_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox7.KeyPress
        If e.KeyChar = Convert.ToChar(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub TextBox8_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox8.KeyPress
        If e.KeyChar = Convert.ToChar(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub TextBox9_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox9.KeyPress
        If e.KeyChar = Convert.ToChar(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub TextBox10_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox10.KeyPress
        If e.KeyChar = Convert.ToChar(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub TextBox11_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox11.KeyPress
        If e.KeyChar = Convert.ToChar(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub TextBox12_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox12.KeyPress
        If e.KeyChar = Convert.ToChar(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub TextBox13_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox13.KeyPress
        If e.KeyChar = Convert.ToChar(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub TextBox14_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox14.KeyPress
        If e.KeyChar = Convert.ToChar(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' The second group of boxes, TextBox141 onward, moves focus on Enter in the same way.
    ''' </summary>
    Private Sub TextBox141_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox141.KeyPress
        If e.KeyChar = Convert.ToChar(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub TextBox142_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox142.KeyPress
        If e.KeyChar = Convert.ToChar(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub TextBox143_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox143.KeyPress
        If e.KeyChar = Convert.ToChar(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub TextBox144_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox144.KeyPress
        If e.KeyChar = Convert.ToChar(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub TextBox145_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox145.KeyPress
        If e.KeyChar = Convert.ToChar(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub TextBox146_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox146.KeyPress
        If e.KeyChar = Convert.ToChar(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub TextBox147_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox147.KeyPress
        If e.KeyChar = Convert.ToChar(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub TextBox148_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox148.KeyPress
        If e.KeyChar = Convert.ToChar(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub TextBox149_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox149.KeyPress
        If e.KeyChar = Convert.ToChar(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub TextBox150_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox150.KeyPress
        If e.KeyChar = Convert.ToChar(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub TextBox151_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox151.KeyPress
        If e.KeyChar = Convert.ToChar(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub TextBox152_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox152.KeyPress
        If e.KeyChar = Convert.ToChar(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
End Class
