' Handles the section II screen of the Odd2 form, with two rows of fourteen numeric boxes.
' TextBox1 to TextBox14 hold the row of one language, kept in dvNew_01B columns 15 to 28.
' TextBox141 to TextBox154 hold the school's control sum, kept in sv18_01A columns 20 to 33
' (P0216_02 to P0216_15). On load, the language combos and a grid of languages that already have
' section II values are filled, and the stored control sum is shown. The user picks a language to
' enter ("z" mode) or to correct ("o" mode), and the shared ZapisOprava flag decides what the
' delete button may do. Saving the control sum writes either a new sv18_01A row or an UPDATE, and
' checks rows against each other and against the grid column sums.
Imports System.Data.OleDb


Partial Public Class Odd2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Control sum boxes, in order TextBox141 to TextBox154, map one to one to P0216_02 to
    ''' P0216_15, so any list of them must keep this order.
    ''' </summary>
    Friend WithEvents TextBox154 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox153 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox152 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox151 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox150 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox149 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox148 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox147 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox146 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox145 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox144 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox143 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox142 As System.Windows.Forms.TextBox

    Private Sub cmdZapisKS_Click(sender As Object, e As EventArgs) Handles cmdZapisKS.Click
        Dim chybaKS2 As Boolean = False
        Dim jeChyba As Boolean = False
        Dim cmbuilder_01A As New OleDb.OleDbCommandBuilder(da_01A)
        Dim strSQL As String

        ' A box with an ErrorProvider1 message failed TB_Validating, so saving stops without any
        ' prompt until it is corrected.
        For Each ctl As Control In Me.Controls      'kontrola chyby vo TextBoxoch
            If TypeOf (ctl) Is TextBox Then
                If ErrorProvider1.GetError(ctl) <> "" Then Exit Sub
            End If
        Next ctl

        KontrolaPriebZaverKS()

        ' ErrorProvider2 marks are only warnings: the user may save anyway, and that choice is
        ' stored as chyba_ks2.
        For Each ctl As Control In Me.Controls      'kontrola chyby vo labeloch k kontrolnym suctom
            If (TypeOf (ctl) Is TextBox) Or (TypeOf (ctl) Is Label) Then
                If ErrorProvider2.GetError(ctl) <> "" Then jeChyba = True
            End If
        Next ctl
        If jeChyba Then
            If MessageBox.Show("Ešte ste neopravili všetky chyby, chcete vetu zapísať aj s chybami ?", "Chyba", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                chybaKS2 = True
            Else
                Me.TextBox141.Focus()
                Me.TextBox141.Select(0, Me.TextBox141.Text.Length)
                Return
            End If
        End If

        ' No sv18_01A row for this school yet, so a complete row is built: school identifiers come
        ' from VyberKodsko_z, every other section gets 0, and only the P0216 columns take the
        ' boxes' text.
        If dvNew_01A.Count = 0 Then                                             'zapise sa aj kontrolny sucet namiesto ziadneho  na zaciatku
            dsNewRow = ds_01A.Tables("sv18_01A").NewRow()
            dsNewRow("rok") = strRok
            dsNewRow("mesiac") = strMesiac
            dsNewRow("kodsko") = VyberKodsko_z.TBkodsko.Text
            dsNewRow("icrkoko") = VyberKodsko_z.TBIcrkoko.Text
            dsNewRow("druhsk") = VyberKodsko_z.TBDruh.Text
            dsNewRow("zriadz") = VyberKodsko_z.TBzriadz.Text
            dsNewRow("formaz") = VyberKodsko_z.TBFormaz.Text
            dsNewRow("samsko") = VyberKodsko_z.TBSamsko.Text
            ' The Text string is compared with the number 1 by VB conversion, so with TBSamsko "1"
            ' kodskom is left empty.
            If VyberKodsko_z.TBSamsko.Text = 1 Then
                dsNewRow("kodskom") = ""
            Else
                dsNewRow("kodskom") = VyberKodsko_z.TBKodskoPrid.Text
            End If
            dsNewRow("P0301_02") = 0
            dsNewRow("P0302_02") = 0
            dsNewRow("P0303_02") = 0
            dsNewRow("P0304_02") = 0
            dsNewRow("P0305_02") = 0
            dsNewRow("P0316_02") = 0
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
            dsNewRow("P0216_02") = TextBox141.Text
            dsNewRow("P0216_03") = TextBox142.Text
            dsNewRow("P0216_04") = TextBox143.Text
            dsNewRow("P0216_05") = TextBox144.Text
            dsNewRow("P0216_06") = TextBox145.Text
            dsNewRow("P0216_07") = TextBox146.Text
            dsNewRow("P0216_08") = TextBox147.Text
            dsNewRow("P0216_09") = TextBox148.Text
            dsNewRow("P0216_10") = TextBox149.Text
            dsNewRow("P0216_11") = TextBox150.Text
            dsNewRow("P0216_12") = TextBox151.Text
            dsNewRow("P0216_13") = TextBox152.Text
            dsNewRow("P0216_14") = TextBox153.Text
            dsNewRow("P0216_15") = TextBox154.Text
            dsNewRow("P0401_02") = 0
            dsNewRow("P0401_03") = 0
            dsNewRow("P0402_02") = 0
            dsNewRow("P0402_03") = 0
            dsNewRow("P0416_02") = 0
            dsNewRow("P0416_03") = 0
            If chybaKS2 Then                        'podla hodnoty premennej chybaKS2 dopiseme check do db alebo false
                dsNewRow("chyba_ks2") = True
            Else
                dsNewRow("chyba_ks2") = False
            End If
            ds_01A.Tables("sv18_01A").Rows.Add(dsNewRow)

            ' The adapter's Update inserts the added row, and the row index is then looked up
            ' again by school code so that cmdCancel11 and suNuloveHodnoty read the stored row.
            da_01A.Update(ds_01A, "sv18_01A")
            currentRecordIndex = dodajIndexRow01A(VyberKodsko_z.TBkodsko.Text)

        Else
            ' OleDb binds "?" parameters by position, so the fourteen values below must be added
            ' in the same order as P0216_02 to P0216_15, and KODSKO must be added last.
            strSQL = "UPDATE sv18_01A SET P0216_02 = ? ,P0216_03= ? ,P0216_04= ?" &
                            " ,P0216_05 = ? ,P0216_06= ? ,P0216_07= ?" &
                            " ,P0216_08 = ? ,P0216_09= ? ,P0216_10= ?" &
                            " ,P0216_11 = ? ,P0216_12= ? ,P0216_13= ?" &
                            " ,P0216_14= ? ,P0216_15= ?" &
                             " ,chyba_ks2= " & chybaKS2 & " WHERE KODSKO = ?"

            ' The adapter's SelectCommand is reused only to carry the UPDATE, which
            ' ExecuteNonQuery runs on the opened connection before iniDS_01A is called.
            da_01A.SelectCommand = New OleDb.OleDbCommand(strSQL, con_01ab)
            For Each tb As TextBox In {TextBox141, TextBox142, TextBox143, TextBox144, TextBox145, TextBox146, TextBox147, TextBox148, TextBox149, TextBox150, TextBox151, TextBox152, TextBox153, TextBox154}
                da_01A.SelectCommand.Parameters.AddWithValue("?", tb.Text)
            Next tb
            da_01A.SelectCommand.Parameters.AddWithValue("?", VyberKodsko_z.TBkodsko.Text)
            con_01ab.Open()
            da_01A.SelectCommand.ExecuteNonQuery()
            con_01ab.Close()
            iniDS_01A()
        End If
        MessageBox.Show("Kontrolný súčet oddielu II. bol zapísaný !", "Oznam", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Runs the same check that saving runs, without writing anything.
    ''' </summary>
    Private Sub cmdKontrolaKS_Click(sender As Object, e As EventArgs) Handles cmdKontrolaKS.Click
        KontrolaPriebZaverKS()
    End Sub

    Private Sub cmbJazykyOprava_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbJazykyOprava.SelectedIndexChanged
        ' Items.RemoveAt of the selected language (cmdVymazJazyk_Click) raises this with no
        ' selection under Mono; the label must keep the language then.
        If cmbJazykyOprava.SelectedIndex = -1 Then Exit Sub
        ' "o" marks an existing language under correction, which is the only mode in which
        ' cmdVymazJazyk deletes.
        ZapisOprava = "o"

        enabluj101()

        ' Fills TextBox1 to TextBox14 with the stored values of the chosen language before its
        ' name is shown in LabelJazyk.
        nacitajJazykDoTextBox(cmbJazykyOprava.SelectedItem)

        LabelJazyk.Text = cmbJazykyOprava.SelectedItem

        Me.TextBox1.Focus()
        Me.TextBox1.Select(0, Me.TextBox1.Text.Length)

    End Sub

    Private Sub cmbJazykyZapis_SelectedIndexChanged1(sender As Object, e As EventArgs) Handles cmbJazykyZapis.SelectedIndexChanged
        ' Likewise for zapisJazykO2's Items.RemoveAt of the saved language.
        If cmbJazykyZapis.SelectedIndex = -1 Then Exit Sub
        ' "z" marks a language not yet saved, so its row starts at zeros and cmdVymazJazyk refuses
        ' to delete it.
        ZapisOprava = "z"

        enabluj101()

        LabelJazyk.Text = cmbJazykyZapis.SelectedItem
        nuluj101()

        Me.TextBox1.Focus()
        Me.TextBox1.Select(0, Me.TextBox1.Text.Length)
    End Sub

    ''' <summary>
    ''' Turns the display name into the JAZMZN code and copies columns 15 to 28 of the matching
    ''' dvNew_01B row into TextBox1 to TextBox14. The loop does not stop at a match, so with several
    ''' matches the last one wins. With no match, the boxes keep their previous text.
    ''' </summary>
    Public Sub nacitajJazykDoTextBox(dlhyJazyk As Object)
        Dim i As Integer
        Dim kratkyJazyk As String

        kratkyJazyk = dajSkratkuJazyka(dlhyJazyk)

        For i = 0 To dvNew_01B.Count - 1
            If dvNew_01B(i).Item("JAZMZN") = kratkyJazyk Then
                TextBox1.Text = dvNew_01B(i).Item(15)
                TextBox2.Text = dvNew_01B(i).Item(16)
                TextBox3.Text = dvNew_01B(i).Item(17)
                TextBox4.Text = dvNew_01B(i).Item(18)
                TextBox5.Text = dvNew_01B(i).Item(19)
                TextBox6.Text = dvNew_01B(i).Item(20)
                TextBox7.Text = dvNew_01B(i).Item(21)
                TextBox8.Text = dvNew_01B(i).Item(22)
                TextBox9.Text = dvNew_01B(i).Item(23)
                TextBox10.Text = dvNew_01B(i).Item(24)
                TextBox11.Text = dvNew_01B(i).Item(25)
                TextBox12.Text = dvNew_01B(i).Item(26)
                TextBox13.Text = dvNew_01B(i).Item(27)
                TextBox14.Text = dvNew_01B(i).Item(28)
            End If
        Next i

    End Sub

    Private Sub cmdVymazJazyk_Click(sender As Object, e As EventArgs) Handles cmdVymazJazyk.Click
        Dim cmbuilder_01B As New OleDb.OleDbCommandBuilder(da_01B)
        Dim i As Integer

        Dim kratkyJazyk As String

        ' An empty label means neither combo has selected a language since the last reset.
        If LabelJazyk.Text.Length = 0 Then
            MessageBox.Show("Nebol vybraný žiaden jazyk na výmaz !", "Oznam", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If


        If ZapisOprava = "z" Then
            MessageBox.Show("Vybraný jazyk nie je možné vymazať !", "Oznam", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If ZapisOprava = "o" Then
            kratkyJazyk = dajSkratkuJazyka(LabelJazyk.Text)
            If jeO1O2Nulove(CInt(dodajIndexDVNew01B(VyberKodsko_z.TBkodsko.Text, kratkyJazyk)), 4, 14) Then
                If MessageBox.Show("Naozaj chcete vymazať vetu s jazykom :" & LabelJazyk.Text & " ?", "Otázka", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                    Me.TextBox1.Focus()
                    Me.TextBox1.Select(0, Me.TextBox1.Text.Length)
                    Exit Sub
                End If
            Else
                If MessageBox.Show("Veta s jazykom :" & LabelJazyk.Text & " má vyplnený 1.oddiel, napriek tomu ho chcete vymazať ?", "Otázka", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                    Me.TextBox1.Focus()
                    Me.TextBox1.Select(0, Me.TextBox1.Text.Length)
                    Exit Sub
                End If

            End If

            ' The key values are bound in order: school code first, then the short language code.
            Dim delete As String = "delete from  sv18_01b.dbf  WHERE KODSKO = ? and JAZMZN= ?"

            da_01B.SelectCommand = New OleDb.OleDbCommand(delete, con_01ab)
            da_01B.SelectCommand.Parameters.AddWithValue("?", VyberKodsko_z.TBkodsko.Text)
            da_01B.SelectCommand.Parameters.AddWithValue("?", kratkyJazyk)
            con_01ab.Open()
            da_01B.SelectCommand.ExecuteNonQuery()
            con_01ab.Close()
            iniDS_01B()

            ' Removing the selected item fires SelectedIndexChanged with index -1, which that
            ' handler ignores. The language returns to the write combo so that it can be entered
            ' again.
            Me.cmbJazykyOprava.Items.RemoveAt(cmbJazykyOprava.SelectedIndex)
            cmbJazykyZapis.Items.Add(LabelJazyk.Text)

            ' Exit For follows the first removal, because RemoveAt shifts the later rows and
            ' Rows.Count would no longer match the loop bound. The Try ignores a RemoveAt that
            ' throws.
            For i = 0 To DataGridView1.Rows.Count() - 1
                If DataGridView1.Rows(i).Cells(0).Value = LabelJazyk.Text Then
                    Try
                        DataGridView1.Rows.RemoveAt(i)
                    Catch ex As Exception
                    End Try
                    Exit For
                End If
            Next i

            ' A count of 1 means only the grid's new-row line is left, so no language remains
            ' while columns 20 to 33 of the stored row are not all zero.
            If DataGridView1.Rows.Count = 1 AndAlso Not suNuloveHodnoty(20, 33, currentRecordIndex) Then
                MessageBox.Show("Nie je zapísaný žiaden jazyk ale kontrolný súčet je nenulový !", "Oznam", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            nuluj101()
            disabluj101()
            LabelJazyk.Text = ""
            Me.TextBox141.Focus()
            Me.TextBox141.Select(0, Me.TextBox141.Text.Length)

        End If

    End Sub

    ''' <summary>
    ''' Restores the control sum boxes from columns 20 to 33 of the current sv18_01A row. With index
    ''' -1 (no row for the school) the boxes keep what they hold, which on load are the zeros from
    ''' nuluj216.
    ''' </summary>
    Private Sub cmdCancel11_Click(sender As Object, e As EventArgs) Handles cmdCancel11.Click
        If currentRecordIndex <> -1 Then
            Me.TextBox141.Text = ds_01A.Tables("sv18_01A").Rows(currentRecordIndex).Item(20)
            Me.TextBox142.Text = ds_01A.Tables("sv18_01A").Rows(currentRecordIndex).Item(21)
            Me.TextBox143.Text = ds_01A.Tables("sv18_01A").Rows(currentRecordIndex).Item(22)
            Me.TextBox144.Text = ds_01A.Tables("sv18_01A").Rows(currentRecordIndex).Item(23)
            Me.TextBox145.Text = ds_01A.Tables("sv18_01A").Rows(currentRecordIndex).Item(24)
            Me.TextBox146.Text = ds_01A.Tables("sv18_01A").Rows(currentRecordIndex).Item(25)
            Me.TextBox147.Text = ds_01A.Tables("sv18_01A").Rows(currentRecordIndex).Item(26)
            Me.TextBox148.Text = ds_01A.Tables("sv18_01A").Rows(currentRecordIndex).Item(27)
            Me.TextBox149.Text = ds_01A.Tables("sv18_01A").Rows(currentRecordIndex).Item(28)
            Me.TextBox150.Text = ds_01A.Tables("sv18_01A").Rows(currentRecordIndex).Item(29)
            Me.TextBox151.Text = ds_01A.Tables("sv18_01A").Rows(currentRecordIndex).Item(30)
            Me.TextBox152.Text = ds_01A.Tables("sv18_01A").Rows(currentRecordIndex).Item(31)
            Me.TextBox153.Text = ds_01A.Tables("sv18_01A").Rows(currentRecordIndex).Item(32)
            Me.TextBox154.Text = ds_01A.Tables("sv18_01A").Rows(currentRecordIndex).Item(33)
        End If

    End Sub

    Private Sub cmdNulujKS_Click(sender As Object, e As EventArgs) Handles cmdNulujKS.Click
        nuluj216()

    End Sub

    ''' <summary>
    ''' Zeros the control sum row. Both error providers are then cleared, so this also clears the
    ''' marks on the language row.
    ''' </summary>
    Public Sub nuluj216()
        Me.TextBox141.Text = 0
        Me.TextBox142.Text = 0
        Me.TextBox143.Text = 0
        Me.TextBox144.Text = 0
        Me.TextBox145.Text = 0
        Me.TextBox146.Text = 0
        Me.TextBox147.Text = 0
        Me.TextBox148.Text = 0
        Me.TextBox149.Text = 0
        Me.TextBox150.Text = 0
        Me.TextBox151.Text = 0
        Me.TextBox152.Text = 0
        Me.TextBox153.Text = 0
        Me.TextBox154.Text = 0

        mazeErroryO2()
    End Sub

    ''' <summary>
    ''' Each of the twenty-eight boxes accepts only numeric text of at most three characters: "12"
    ''' passes, while "1234", "ab" and the empty string fail. Setting e.Cancel keeps focus in the
    ''' box, and the ErrorProvider1 message is what blocks cmdZapisKS.
    ''' </summary>
    Private Sub TB_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox1.Validating,
            TextBox2.Validating, TextBox3.Validating, TextBox4.Validating, TextBox5.Validating, TextBox6.Validating,
            TextBox7.Validating, TextBox8.Validating, TextBox9.Validating, TextBox10.Validating, TextBox11.Validating,
            TextBox12.Validating, TextBox13.Validating, TextBox14.Validating, TextBox141.Validating, TextBox142.Validating,
            TextBox143.Validating, TextBox144.Validating, TextBox145.Validating, TextBox146.Validating, TextBox147.Validating,
            TextBox148.Validating, TextBox149.Validating, TextBox150.Validating, TextBox151.Validating, TextBox152.Validating,
            TextBox153.Validating, TextBox154.Validating
        Dim tb As TextBox = sender
        Dim err As String
        err = "Položka môže mať maximálne 3 znaky a musí byť numerická !"
        If tb.Text.Length > 3 Or Not IsNumeric(tb.Text) Then
            e.Cancel = True
            tb.Focus()
            tb.Select(0, tb.Text.Length)
            ErrorProvider1.SetError(tb, err)
        Else
            ErrorProvider1.SetError(tb, Nothing)
        End If
    End Sub

    Private Sub TextBox12_TextChanged(sender As Object, e As EventArgs) Handles TextBox12.TextChanged

    End Sub

    ''' <summary>
    ''' The order matters here: the correction arrays are reset before naplnComboJazyky fills them,
    ''' the combos are filled and then left disabled, and the grid is filled before the boxes are
    ''' reset.
    ''' </summary>
    Private Sub Odd2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim i, j As Integer
        Dim riadok(15) As Object

        lblSkola.Text = VyberKodsko_z.lblSkola.Text
        ' naplnComboJazyky leaves the correction arrays as they were when no language of this
        ' school has section II values, so they start empty here.
        ReDim PoleJazykovComboOprava(0)
        ReDim poleJazykovSkratky_oprava(0)
        naplnComboJazyky(15, 28)
        cmbJazykyZapis.Items.Clear()
        cmbJazykyZapis.Items.AddRange(PoleJazykovComboZapis)
        cmbJazykyOprava.Items.Clear()
        For i = 0 To UBound(PoleJazykovComboOprava)
            ' Empty array entries are skipped, so the single empty slot from the ReDim above adds
            ' no blank item.
            If PoleJazykovComboOprava(i) <> "" Then cmbJazykyOprava.Items.Add(PoleJazykovComboOprava(i))
        Next
        cmbJazykyZapis.Enabled = False
        cmbJazykyOprava.Enabled = False

        '*** do gridu jazyky so zapisanym 2.oddielom, stlpce 15 az 28
        DataGridView1.Rows.Clear()
        For i = 0 To dvNew_01B.Count - 1
            ' Only languages whose columns 15 to 28 are not all zero are listed. Column 1 gets "0"
            ' plus 201 plus the view index, so view row 0 gives "0201" and row 5 gives "0206".
            If Not jeO1O2Nulove(i, 15, 28) Then
                riadok(0) = dajTextJazyka(dvNew_01B(i)("JAZMZN"))
                riadok(1) = "0" & (201 + i).ToString()
                For j = 0 To 13
                    ' Grid cells 2 to 15 receive view columns 15 to 28, the same order that
                    ' kontrolujKS2 sums.
                    riadok(2 + j) = dvNew_01B(i)(15 + j)
                Next
                DataGridView1.Rows.Add(riadok)
            End If
        Next

        ZapisOprava = ""
        LabelJazyk.Text = ""
        nuluj101()
        disabluj101()
        ' Zeros, then the stored control sum when the school has its sv18_01A row.
        nuluj216()
        cmdCancel11_Click(sender, e)
        TextBox141.Focus()
    End Sub

    ''' <summary>
    ''' TextBox1 to TextBox14, the language row P0200_02 to P0200_15.
    ''' </summary>
    Private Function riadok0200() As TextBox()
        Return New TextBox() {TextBox1, TextBox2, TextBox3, TextBox4, TextBox5, TextBox6, TextBox7, _
                              TextBox8, TextBox9, TextBox10, TextBox11, TextBox12, TextBox13, TextBox14}
    End Function

    Public Sub nuluj101()
        For Each tb As TextBox In riadok0200()
            tb.Text = "0"
        Next
    End Sub

    Public Sub enabluj101()
        For Each tb As TextBox In riadok0200()
            tb.Enabled = True
        Next
    End Sub

    Public Sub disabluj101()
        For Each tb As TextBox In riadok0200()
            tb.Enabled = False
        Next
    End Sub

    Public Sub mazeErroryO2()
        ErrorProvider1.Clear()
        ErrorProvider2.Clear()
    End Sub

    ''' <summary>
    ''' Val turns empty or non-numeric text into 0, so such boxes count as zero here.
    ''' </summary>
    Function suNuloveTB() As Boolean
        For Each tb As TextBox In riadok0200()
            If Val(tb.Text) <> 0 Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' Rows 0 to 13 hold the language row and 14 to 27 the control sum row, each box at its
    ''' TabIndex minus 59, with "t" in column 1 where s2 &gt; s3, s4 &gt; s5 ... s14 &gt; s15.
    ''' </summary>
    Function kontrolujOdd2() As Object
        Dim i As Integer
        ' Column 0 holds the box text and column 1 a flag, with "f" meaning fine. The 42 rows are
        ' 14 for the language row, 14 for the control sum row and 14 for the sum comparison.
        Dim stStr(41, 1) As String
        For i = 0 To 41
            stStr(i, 1) = "f"
        Next
        For Each con As Control In Me.Controls
            If TypeOf con Is TextBox Then
                ' Each TextBox on the form must have a TabIndex from 59 to 100, or the array index
                ' goes out of range.
                stStr(con.TabIndex - 59, 0) = con.Text
            End If
        Next
        ' The language row and the control sum row are each checked pairwise, as
        ' kontrolujRiadokOdd2 does.
        kontrolujRiadokOdd2(0, stStr)
        kontrolujRiadokOdd2(14, stStr)
        Return stStr
    End Function

    ''' <summary>
    ''' As kontrolujOdd2, and rows 28 to 41 get "t" where the sum of a grid column differs from
    ''' the control sum value of that column.
    ''' </summary>
    Function kontrolujKS2() As Object
        Dim i, j As Integer
        Dim suPol As Double
        ' The array is returned as Object and converted back to a string matrix here.
        Dim stStr(,) As String = kontrolujOdd2()

        For i = 0 To 13
            suPol = 0
            ' With a grid holding 3 and 4 in cell 2 and TextBox141 at "7", row 28 stays "f". With
            ' TextBox141 at "8", row 28 gets "t".
            For j = 0 To DataGridView1.Rows.Count - 1
                ' The new-row line has empty cells, which Val takes as 0.
                suPol += Val(DataGridView1.Rows(j).Cells(2 + i).Value)
            Next
            If suPol <> Val(stStr(14 + i, 0)) Then
                stStr(28 + i, 1) = "t"
            End If
        Next
        Return stStr
    End Function

    ''' <summary>
    ''' Flags the first box of each pair from indexOd where it is bigger than the second.
    ''' </summary>
    Sub kontrolujRiadokOdd2(indexOd As Integer, strArr As String(,))
        ' Steps by two across seven pairs. For indexOd 14, box 14 is compared with 15, then 16
        ' with 17, up to 26 with 27. With "5" and "3", row 14 is flagged. Text that is not numeric
        ' counts as 0 through Val.
        For i As Integer = indexOd To indexOd + 12 Step 2
            If Val(strArr(i, 0)) > Val(strArr(i + 1, 0)) Then
                strArr(i, 1) = "t"
            End If
        Next
    End Sub
End Class
