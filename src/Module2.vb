''' <summary>
''' Keeps module-wide datasets, OleDb adapters, filtered views and arrays that the forms share, plus
''' helper routines over them. The iniDS_ routines load sv18_01A.dbf, sv18_01B.dbf and the jazmzn
''' list through con_01ab and set primary keys; the first two then filter dvNew_01A and dvNew_01B to
''' the kodsko typed into VyberKodsko_z. Most other helpers read those views or tables, so the loads
''' and views must be set up before them. Column-range zero checks decide which language rows count
''' as filled, and naplnComboJazyky splits the catalog into filled and free languages in parallel
''' text and code arrays. kontrolujOdd1 and kontrolujKS1 read Odd1's text boxes and grid and return
''' arrays of values with 't'/'f' flags.
''' </summary>
Module Module2
    Public ds_01ABJ As New DataSet
    Public ds_01A As New DataSet
    Public ds_01B As New DataSet
    Public con_01ab As New OleDb.OleDbConnection
    ''' <summary>
    ''' Row position in the sv18_01A table, or -1; jeZapOdd3, jeZapOdd4 and otvor01A_View overwrite
    ''' it as a side effect.
    ''' </summary>
    Public currentRecordIndex As Integer
    Public ds_01J As New DataSet
    Public da_01A As New OleDb.OleDbDataAdapter
    Public da_01A_zos As New OleDb.OleDbDataAdapter
    Public da_01B As New OleDb.OleDbDataAdapter
    Public da_01J As New OleDb.OleDbDataAdapter
    Public da_reg As New OleDb.OleDbDataAdapter
    Public da_reg_z As New OleDb.OleDbDataAdapter
    Public da_icrko As New OleDb.OleDbDataAdapter
    Public da_zriad As New OleDb.OleDbDataAdapter
    Public da_forma As New OleDb.OleDbDataAdapter
    Public da_Jazmzn As New OleDb.OleDbDataAdapter
    Public con As New OleDb.OleDbConnection
    Public con_J As New OleDb.OleDbConnection
    ''' <summary>
    ''' The kodsko that dvNew_01A and dvNew_01B were last filtered on.
    ''' </summary>
    Public viewKodsko As String
    Public dt As New DataTable
    Public dvNew_01A As New DataView
    Public dvNew_01B As New DataView
    Public dvNew_reg_dot As New DataView
    Public dvNew_reg_z As New DataView
    Public dvNew_01J As New DataView
    ''' <summary>
    ''' Eleven slots (0 to 10), filled by naplnKs from columns 9 to 19 of the first dvNew_01A row.
    ''' </summary>
    Public poleKSO1(10) As String
    Public con_register As New OleDb.OleDbConnection
    Public ktoreKriteria As Integer
    Public maxRecordIndex As Integer
    Public register_path As String
    Public cmd As OleDb.OleDbCommand
    Public dsNewRow As DataRow
    Public strRok As String
    Public strROK2 As String
    Public strMesiac As String
    Public heslo As Boolean
    Public Oprava As String
    Public poleObsadeneJazyky() As String
    Public PoleJazykovComboZapis() As String
    Public PoleJazykovComboOprava() As String
    Public poleJazykovSkratky() As String
    Public poleJazykovSkratky_oprava() As String
    Public PoleZapisaneJazyky(,) As String

    Public drFound_01A() As DataRow
    Public drFound_01B() As DataRow
    Public drFound_reg_z() As DataRow
    Public drFound_reg_dot() As DataRow
    Public uzSuDataView As String
    ''' <summary>
    ''' All members are Private, so code outside the structure cannot read or set them.
    ''' </summary>
    Structure sv18_A_zaznam
        Private rok As String
        Private mesiac As String
        Private kodsko As String
        Private icrkoko As String
        Private druhsk As String
        Private zriadz As String
    End Structure


    ''' <summary>
    ''' True only when a sv18_01A row with this kodsko exists and at least one of its columns 34 to
    ''' 39 is non-zero.
    ''' </summary>
    Function jeZapOdd3(kodsko As Object) As Object
        currentRecordIndex = dodajIndexRow01A(kodsko)
        If currentRecordIndex = -1 Then
            jeZapOdd3 = False
        Else
            If suNuloveHodnoty(34, 39, currentRecordIndex) Then
                jeZapOdd3 = False
            Else
                jeZapOdd3 = True
            End If

        End If

    End Function

    ''' <summary>
    ''' Same test as jeZapOdd3, over columns 40 to 45.
    ''' </summary>
    Function jeZapOdd4(kodsko As Object) As Object
        currentRecordIndex = dodajIndexRow01A(kodsko)
        If currentRecordIndex = -1 Then
            jeZapOdd4 = False
        Else
            If suNuloveHodnoty(40, 45, currentRecordIndex) Then
                jeZapOdd4 = False
            Else
                jeZapOdd4 = True
            End If

        End If

    End Function


    ''' <summary>
    ''' Both bounds are inclusive; returns True only if every column in the range of the given table
    ''' row equals 0. With od_index 34 and do_index 39, six columns are tested.
    ''' </summary>
    Function suNuloveHodnoty(od_index As Integer, do_index As Integer, curRecInd As Integer) As Object
        For i As Integer = od_index To do_index
            If ds_01A.Tables("sv18_01A").Rows(curRecInd).Item(i) <> 0 Then
                suNuloveHodnoty = False
                Exit Function
            End If
        Next
        suNuloveHodnoty = True
    End Function

    Sub otvor01A_View()
        ' Call only after sv18_01A is filled, as iniDS_01A does, since both the view and the index
        ' lookup read that table.
        dvNew_01A.Table = ds_01A.Tables("sv18_01A")
        dvNew_01A.RowFilter = "kodsko='" & VyberKodsko_z.TBkodsko.Text & "'"

        currentRecordIndex = dodajIndexRow01A(VyberKodsko_z.TBkodsko.Text)
        viewKodsko = VyberKodsko_z.TBkodsko.Text

    End Sub

    Sub otvor01B_View()

        dvNew_01B.Table = ds_01B.Tables("sv18_01B")
        dvNew_01B.RowFilter = "kodsko='" & VyberKodsko_z.TBkodsko.Text & "'"

        viewKodsko = VyberKodsko_z.TBkodsko.Text

    End Sub


    ''' <summary>
    ''' Returns True as soon as one row of dvNew_01B has all columns indexOd to indexDo equal to 0;
    ''' an empty view gives False.
    ''' </summary>
    Function volneO1O2(indexOd, indexDo)
        'kontroluje O1 aj O2  súčasne
        Dim indJaz As Integer
        For zazNam = 0 To dvNew_01B.Count - 1
            For indJaz = indexOd To indexDo
                If dvNew_01B(zazNam)(indJaz) <> 0 Then
                    Exit For
                End If
            Next

            ' The inner loop ends with indJaz = indexDo + 1 only when no column broke out early,
            ' i.e. the whole range was zero.
            If indJaz > indexDo Then
                volneO1O2 = True
                Exit Function
            End If

        Next
        volneO1O2 = False
    End Function

    ''' <summary>
    ''' Empties both row arrays, then fills drFound_reg_z with the register_r rows whose druhsk_r is
    ''' '813'; drFound_reg_dot is left empty.
    ''' </summary>
    Function naplnNove()
        ReDim drFound_reg_z(-1)
        ReDim drFound_reg_dot(-1)
        drFound_reg_z = ds_01ABJ.Tables("register_r").Select("druhsk_r='813'")


        Return True
    End Function
    Sub iniDS_pos_kur_01A()
        Dim dt As DataTable
        Dim pk(1) As DataColumn

        ' Reset, not Clear: after iniDS_01A the table keeps its key on kodsko, which the grouped
        ' rows below leave empty.
        ds_01A.Reset()
        ' Builds one row per first character of icrkoko, with counts of samsko and kodsko values
        ' and sums of the P0116 and P0216 columns, replacing the per-kodsko rows in sv18_01A.
        cmd = New OleDb.OleDbCommand("SELECT count(samsko) as pocet_sam,count(kodsko) as pocet_skol,left(icrkoko,1)as kraj,sum(P0116_02) as SK_116_02 ,sum(P0116_05) as Sk_116_05,sum(P0116_08) as Sk_116_08,sum(P0116_11) as SK_116_11,sum(P0116_03) as SP_116_03,sum(P0116_06) as SP_116_06,sum(P0116_09) as SP_116_09,sum(P0116_12) as SP_116_12,sum(P0216_02) as SK_216_02,sum(P0216_04) as SK_216_04,sum(P0216_06) as SK_216_06,sum(P0216_08) as SK_216_08,sum(P0216_10) as SK_216_10,sum(P0216_12) as SK_216_12,sum(P0216_14) as SK_216_14,sum(P0216_03) as SP_216_03,sum(P0216_05) as SP_216_05,sum(P0216_07) as SP_216_07,sum(P0216_09) as SP_216_09,sum(P0216_11) as SP_216_11,sum(P0216_13) as SP_216_13,sum(P0216_15) as SP_216_15  FROM sv18_01a.dbf GROUP BY left(icrkoko,1)", con_01ab)
        da_01A.SelectCommand = cmd
        da_01A.Fill(ds_01A, "sv18_01A")
        dt = ds_01A.Tables("sv18_01A")
        pk(0) = dt.Columns("kodsko")
        ReDim pk(1)
        dt.PrimaryKey = pk
    End Sub
    ''' <summary>
    ''' Collects the JAZMZN codes of dvNew_01B rows other than DE, EN, ES, FR and IT into
    ''' poleObsadeneJazyky, and copies columns 9 to 19 into poleKSO1 when dvNew_01A holds exactly
    ''' one row.
    ''' </summary>
    Function NaplniTabulkyO1(ByRef pO1AU As Object, ByRef pIRow As Object)

        Dim i As Integer
        Dim kod_jaz As String

        i = -1
        Dim iObsJaz = 0
        For rowDVNew01B = 0 To dvNew_01B.Count - 1
            kod_jaz = dvNew_01B(rowDVNew01B)("JAZMZN")

            If kod_jaz <> "DE" Then
                If kod_jaz <> "EN" Then
                    If kod_jaz <> "ES" Then
                        If kod_jaz <> "FR" Then
                            If kod_jaz <> "IT" Then

                                iObsJaz = iObsJaz + 1
                                i = i + 1
                                ' Each ReDim Preserve sets the upper bound to i, so the array ends
                                ' with one element per collected code even if an earlier call left
                                ' it longer.
                                ReDim Preserve poleObsadeneJazyky(i)
                                poleObsadeneJazyky(i) = dvNew_01B(rowDVNew01B)("JAZMZN")
                            End If
                        End If
                    End If

                End If
            End If

        Next

        If dvNew_01A.Count = 1 Then
            naplnKs(9, 19, poleKSO1)
        End If

        ' With no codes collected, the array is reset to a single empty element rather than kept
        ' from an earlier call.
        If i = -1 Then
            ReDim poleObsadeneJazyky(0)
        End If


        Return True


    End Function

    ''' <summary>
    ''' Walks each cell of each table in the given DataSet, reading it into currentValue.
    ''' </summary>
    Sub GetTables(ByVal dataSet As DataSet)

        Dim table As DataTable
        Dim col As DataColumn
        Dim row As DataRow
        Dim currentValue As Object

        For Each table In dataSet.Tables

            For Each row In table.Rows

                For Each col In table.Columns

                    currentValue = row(col)
                Next
            Next
        Next

    End Sub
    ''' <summary>
    ''' If the column range of dvNew_01B row indRow is all zero, marks pO1O2AU(indexPoleStandard)
    ''' with "u" and leaves pStaJaz untouched; otherwise copies the range into pStaJaz from slot 2
    ''' and sets slot 0 to "f".
    ''' </summary>
    Sub naplnStand(ByVal indexOd As Object, ByVal indexDo As Object, ByVal indRow As Object, ByVal indexPoleStandard As Object, ByRef pStaJaz As Object, ByRef pO1O2AU As Object)
        Dim j As Integer

        If jeO1O2Nulove(indRow, indexOd, indexDo) Then
            pO1O2AU(indexPoleStandard) = "u"
            Exit Sub
        End If

        ' Example: indexOd 10, indexDo 14 gives indexDo2 6 and newIndOd 8, so j runs 2 to 6 and
        ' reads columns 10 to 14 into slots 2 to 6.
        Dim indexDo2 As Integer = indexDo - indexOd + 2
        Dim newIndOd As Integer = indexOd - 2

        For j = 2 To indexDo2
            pStaJaz(indexPoleStandard, j) = dvNew_01B(indRow)(newIndOd + j)

        Next
        pStaJaz(indexPoleStandard, 0) = "f"
    End Sub

    ''' <summary>
    ''' Like naplnStand, but slot 1 always gets the P_A value; for an all-zero row it also sets slot
    ''' 0 to "t", records the language code in pIRow and marks pO1O2AU at index 5 plus
    ''' indexPoleOstatne.
    ''' </summary>
    Sub naplnOstatne(ByVal indexOd As Object, ByVal indexDo As Object, ByVal indRow As Object, ByVal indexPoleOstatne As Object, ByRef POstJaz As Object, ByRef pO1O2AU As Object, ByRef pIRow As Object)

        Dim j As Integer

        If jeO1O2Nulove(indRow, indexOd, indexDo) Then
            POstJaz(indexPoleOstatne, 1) = dvNew_01B(indRow)("P_A")
            POstJaz(indexPoleOstatne, 0) = "t"
            pO1O2AU(5 + indexPoleOstatne) = "u"
            pIRow(indexPoleOstatne) = dvNew_01B(indRow)("JAZMZN")

        Else
            Dim newIndOd As Integer = indexOd - 2
            Dim newIndDo As Integer = indexDo - indexOd + 2
            For j = 2 To newIndDo
                POstJaz(indexPoleOstatne, j) = dvNew_01B(indRow)(newIndOd + j)
            Next
            POstJaz(indexPoleOstatne, 0) = "f"
            POstJaz(indexPoleOstatne, 1) = dvNew_01B(indRow)("P_A")
        End If




    End Sub


    ''' <summary>
    ''' Both bounds inclusive; True when every column iOd to iDo of view row indRow is 0.
    ''' </summary>
    Function jeO1O2Nulove(indRow, iOd, iDo)

        For i As Integer = 0 To iDo - iOd
            If dvNew_01B(indRow).Item(iOd + i) <> 0 Then
                jeO1O2Nulove = False
                Exit Function
            End If
        Next
        jeO1O2Nulove = True
    End Function


    ''' <summary>
    ''' Linear search over the whole sv18_01A table, not the filtered view; returns the first
    ''' matching position or -1.
    ''' </summary>
    Function dodajIndexRow01A(ByVal kodsko As Object) As Object

        For i = 0 To ds_01A.Tables("sv18_01A").Rows.Count - 1
            If ds_01A.Tables("sv18_01A").Rows(i)("kodsko") = kodsko Then
                dodajIndexRow01A = i
                Exit Function
            End If
        Next
        dodajIndexRow01A = -1
    End Function
    ''' <summary>
    ''' Compares the upper-cased KOD_POLOZ with kod_jazyka as given; if no row matches, the function
    ''' returns without assigning a value.
    ''' </summary>
    Function dodajIndexRowJAZMZN(ByVal kod_jazyka)

        For i = 0 To ds_01ABJ.Tables("JAZMZN").Rows.Count - 1
            If (ds_01ABJ.Tables("JAZMZN").Rows(i).Item("KOD_POLOZ").ToUpper = kod_jazyka) Then
                dodajIndexRowJAZMZN = i
                Exit For
            End If
        Next

    End Function
    ''' <summary>
    ''' In VB And binds tighter than Or, so the scan runs when editing ("akt") with a code different
    ''' from the selected list item, or when adding ("app"). Editing an entry whose code stays the
    ''' same returns False without a scan.
    ''' </summary>
    Function jeDuplicita(kod_jazyka As Object) As Object

        If (cisJazykov.TBKodJazyka.Tag = "akt" And Trim(kod_jazyka) <> Trim(CType(cisJazykov.lbJazyky.SelectedItem, DataRowView)("KOD_POLOZ").ToString) Or cisJazykov.TBKodJazyka.Tag = "app") Then

            For i = 0 To ds_01J.Tables("JAZMZN").Rows.Count - 1
                If ds_01J.Tables("JAZMZN").Rows(i).Item("KOD_POLOZ") = kod_jazyka Then
                    jeDuplicita = True
                    Exit Function
                End If
            Next
        End If
        jeDuplicita = False
    End Function
    ''' <summary>
    ''' Checks the code of the item selected in cisJazykov.lbJazyky, not kod_jazyka, against every
    ''' sv18_01B row; the scan runs when editing with a changed code or when deleting ("del").
    ''' </summary>
    Function jeJazykV01B(kod_jazyka As Object) As Object
        Dim skr_jaz As String

        skr_jaz = Trim(CType(cisJazykov.lbJazyky.SelectedItem, DataRowView)("KOD_POLOZ").ToString)

        If (cisJazykov.TBKodJazyka.Tag = "akt" And Trim(kod_jazyka) <> skr_jaz Or cisJazykov.TBKodJazyka.Tag = "del") Then

            For i = 0 To ds_01B.Tables("sv18_01B").Rows.Count - 1
                If (ds_01B.Tables("sv18_01B").Rows(i).Item("JAZMZN") = skr_jaz.ToUpper) Then
                    jeJazykV01B = True
                    Exit Function
                End If
            Next
        End If
        jeJazykV01B = False
    End Function

    ''' <summary>
    ''' Matches the same kodsko and JAZMZN pair that iniDS_01B sets as the table's key; returns -1
    ''' when absent.
    ''' </summary>
    Function dodajIndexRow01B(ByVal kodsko As Object, ByVal kratkyNazov As Object) As Object

        For i = 0 To ds_01B.Tables("sv18_01B").Rows.Count - 1
            If ds_01B.Tables("sv18_01B").Rows(i).Item("kodsko") = kodsko And ds_01B.Tables("sv18_01B").Rows(i).Item("JAZMZN") = kratkyNazov Then
                dodajIndexRow01B = i
                Exit Function
            End If
        Next
        dodajIndexRow01B = -1
    End Function
    ''' <summary>
    ''' Gives a position in the filtered view; with no match nothing is assigned, so the caller gets
    ''' Nothing rather than -1.
    ''' </summary>
    Function nastavIndexDV01B(skr_jaz)
        For i = 0 To dvNew_01B.Count - 1
            If dvNew_01B(i).Item("jazmzn") = skr_jaz Then

                nastavIndexDV01B = i
                Exit For
            End If
        Next
    End Function

    Function dodajIndexDVNew01B(ByVal kodsko As Object, ByVal kratkyNazov As Object)

        For i = 0 To dvNew_01B.Count - 1
            If dvNew_01B(i).Item("kodsko") = kodsko And dvNew_01B(i).Item("JAZMZN") = kratkyNazov Then
                dodajIndexDVNew01B = i
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' pole is an array reference, so the writes reach the caller's array; (9, 19) copies 11 values
    ''' into slots 0 to 10.
    ''' </summary>
    Sub naplnKs(ByVal indexOd As Object, ByVal indexDo As Object, ByVal pole As Object)

        For i As Integer = 0 To indexDo - indexOd
            pole(i) = dvNew_01A(0).Item(indexOd + i)
        Next

    End Sub


    ''' <summary>
    ''' First lists the languages of dvNew_01B with a non-zero column range as text and code, then
    ''' lists catalog languages not among them; the second step depends on the first through
    ''' jeMedziObsadenymi.
    ''' </summary>
    Sub naplnComboJazyky(ByVal indexOd As Object, ByVal indexDo As Object)

        Dim fPole As Integer

        Dim mal1 = ds_01J.Tables("JAZMZN").Rows.Count - 1
        Dim lbj As Integer = -1

        Dim mal2 = dvNew_01B.Count - 1
        ' An empty view leaves one empty entry in each array, so the bound checks in
        ' jeMedziObsadenymi still have an element to read.
        If mal2 = -1 Then
            ReDim Preserve PoleJazykovComboOprava(0)
            PoleJazykovComboOprava(0) = ""

            ReDim Preserve poleJazykovSkratky_oprava(0)
            poleJazykovSkratky_oprava(0) = ""

        Else
            Dim fdvNew_01B As Integer
            For fdvNew_01B = 0 To mal2

                If Not jeO1O2Nulove(fdvNew_01B, indexOd, indexDo) Then
                    lbj = lbj + 1
                    ReDim Preserve PoleJazykovComboOprava(lbj)
                    PoleJazykovComboOprava(lbj) = dajTextJazyka(dvNew_01B(fdvNew_01B)("JAZMZN"))

                    ReDim Preserve poleJazykovSkratky_oprava(lbj)
                    poleJazykovSkratky_oprava(lbj) = dvNew_01B(fdvNew_01B)("JAZMZN")

                End If
            Next
        End If

        lbj = -1

        For fPole = 0 To mal1          'mal1 -------- doplnenie pola do comba pocet prvkov v ds-ku
            ' ak je jazyk v zozname ktory nema povolene zapisovanie nevypise ho

            If Not jeMedziObsadenymi(fPole) Then
                lbj = lbj + 1
                ReDim Preserve PoleJazykovComboZapis(lbj)
                ReDim Preserve poleJazykovSkratky(lbj)

                ' Item(2) is TXT_POLOZ and Item(1) is KOD_POLOZ, following the column order of the
                ' query in iniDS_J.
                PoleJazykovComboZapis(lbj) = ds_01J.Tables("JAZMZN").Rows(fPole).Item(2)
                poleJazykovSkratky(lbj) = ds_01J.Tables("JAZMZN").Rows(fPole).Item(1)

            End If
        Next
    End Sub

    ''' <summary>
    ''' The loop bound comes from PoleJazykovComboOprava, which naplnComboJazyky resizes in step
    ''' with poleJazykovSkratky_oprava.
    ''' </summary>
    Function jeMedziObsadenymi(indJazmzn) As Object
        For i = 0 To UBound(PoleJazykovComboOprava)
            If ds_01J.Tables("JAZMZN").Rows(indJazmzn).Item(1) = poleJazykovSkratky_oprava(i) Then
                jeMedziObsadenymi = True
                Exit Function
            End If
        Next
        jeMedziObsadenymi = False
    End Function

    ''' <summary>
    ''' Maps a language text to its code; returns False, not an empty string, when no row matches.
    ''' </summary>
    Function dajSkratkuJazyka(jazyk) As Object
        For iRow = 0 To ds_01J.Tables("JAZMZN").Rows.Count - 1
            If jazyk = ds_01J.Tables("JAZMZN").Rows(iRow).Item(2) Then
                dajSkratkuJazyka = ds_01J.Tables("JAZMZN").Rows(iRow).Item(1)
                Exit Function
            End If
        Next
        dajSkratkuJazyka = False
    End Function

    ''' <summary>
    ''' Inverse of dajSkratkuJazyka: code to text, False when not found.
    ''' </summary>
    Function dajTextJazyka(skratka) As Object
        For iRow = 0 To ds_01J.Tables("JAZMZN").Rows.Count - 1
            If skratka = ds_01J.Tables("JAZMZN").Rows(iRow).Item(1) Then
                dajTextJazyka = ds_01J.Tables("JAZMZN").Rows(iRow).Item(2)
                Exit Function
            End If
        Next
        dajTextJazyka = False
    End Function

    '********************************************************************************************************
    Function kontrolujKS1() As Object
        ' kontroluje zapisanie hodnot medzi podskupinami

        Dim i As Integer
        Dim j As Integer
        Dim suPol As Integer
        Dim indVstKo As Integer
        ' Rows 0 to 21 hold text box values and rows 22 to 32 hold sum flags; column 1 is "t" for
        ' a failed check, otherwise "f".
        Dim stStr(32, 1) As String


        For i = 0 To 32
            stStr(i, 1) = "f"
        Next

        indVstKo = 22
        ' Text boxes are stored from index 21 downward in enumeration order, so the first one
        ' found lands at 21 and at most 22 are taken.
        For Each con As Control In Odd1.Controls

            If TypeOf con Is TextBox And indVstKo > 0 Then
                indVstKo = indVstKo - 1
                stStr(indVstKo, 0) = con.Text
            End If
        Next

        Call kontrolujRiadokOdd1(11, 21, stStr)

        ' cyklus jednotlivych stlpcov - riadkov
        For i = 0 To 10
            suPol = 0
            ' Sums column 2 + i over every grid row; Val treats empty or non-numeric cells as 0.
            ' Example: cells 3 and 4 give 7, and if text box value 11 + i is 8 the flag at 22 + i
            ' becomes "t".
            For j = 0 To Odd1.DataGridView1.Rows.Count - 1
                suPol += Val(Odd1.DataGridView1.Rows(j).Cells(2 + i).Value)
            Next

            If suPol <> Val(stStr(11 + i, 0)) Then
                stStr(i + 22, 1) = "t"
            End If
        Next
        Return stStr
    End Function

    Function kontrolujOdd1() As Object
        ' kontroluje zapisanie hodnot medzi podskupinami

        Dim i As Integer
        Dim stStr(21, 1) As String
        For i = 0 To 21
            stStr(i, 1) = "f"
        Next

        '**********************************************************
        i = 22
        For Each con As Control In Odd1.Controls
            If TypeOf con Is TextBox And i > 0 Then
                i = i - 1
                stStr(i, 0) = con.Text
            End If
        Next
        ' Checks only the first eleven values; kontrolujKS1 runs the same check on 11 to 21.
        Call kontrolujRiadokOdd1(0, 10, stStr)


        Return stStr
    End Function

    ''' <summary>
    ''' Flags offset k when its value exceeds the one after it (k = 0, 3, 6, 9) and offset k when it
    ''' is below the one after it (k = 1, 4, 7). Example: values 5 and 3 at offsets 0 and 1 flag
    ''' offset 0.
    ''' </summary>
    Sub kontrolujRiadokOdd1(indexOd, indexDo, ByRef strArr)


        If Val(strArr(indexOd, 0)) > Val(strArr(indexOd + 1, 0)) Then
            strArr(indexOd, 1) = "t"
        End If

        If Val(strArr(indexOd + 1, 0)) < Val(strArr(indexOd + 2, 0)) Then
            strArr(indexOd + 1, 1) = "t"
        End If
        If Val(strArr(indexOd + 3, 0)) > Val(strArr(indexOd + 4, 0)) Then
            strArr(indexOd + 3, 1) = "t"
        End If
        If Val(strArr(indexOd + 4, 0)) < Val(strArr(indexOd + 5, 0)) Then
            strArr(indexOd + 4, 1) = "t"
        End If
        If Val(strArr(indexOd + 6, 0)) > Val(strArr(indexOd + 7, 0)) Then
            strArr(indexOd + 6, 1) = "t"
        End If
        If Val(strArr(indexOd + 7, 0)) < Val(strArr(indexOd + 8, 0)) Then
            strArr(indexOd + 7, 1) = "t"
        End If
        If Val(strArr(indexOd + 9, 0)) > Val(strArr(indexOd + 10, 0)) Then
            strArr(indexOd + 9, 1) = "t"
        End If


    End Sub

    Sub iniDS_01A()
        Dim dt As DataTable
        Dim pk(1) As DataColumn
        ' Clear keeps the table schema and empties the rows before refilling.
        ds_01A.Clear()
        cmd = New OleDb.OleDbCommand("select * from sv18_01A.dbf", con_01ab)
        da_01A.SelectCommand = cmd
        da_01A.Fill(ds_01A, "sv18_01A")
        dt = ds_01A.Tables("sv18_01A")
        ' ReDim without Preserve gives a one-element array, so the key is kodsko alone.
        ReDim pk(0)
        pk(0) = dt.Columns("kodsko")
        dt.PrimaryKey = pk
        otvor01A_View()

    End Sub


    Sub iniDS_01B()
        Dim dt As DataTable
        Dim pk(1) As DataColumn
        ds_01B.Clear()
        cmd = New OleDb.OleDbCommand("select * from sv18_01B.dbf", con_01ab)
        da_01B.SelectCommand = cmd
        da_01B.Fill(ds_01B, "sv18_01B")
        dt = ds_01B.Tables("sv18_01B")
        ' Composite key: each kodsko and jazmzn pair may appear once.
        ReDim pk(1)
        pk(0) = dt.Columns("kodsko")
        pk(1) = dt.Columns("jazmzn")
        dt.PrimaryKey = pk
        otvor01B_View()
    End Sub

    Sub iniDS_J()
        Dim pk(1) As DataColumn
        Dim dt As DataTable

        ds_01J.Clear()
        ' The citaj column joins the code and text for display; rows come sorted by KOD_POLOZ.
        cmd = New OleDb.OleDbCommand("select KOD_CIS, KOD_POLOZ,TXT_POLOZ , POZNAMKA ,KOD_POLOZ & '  - ' & TXT_POLOZ as citaj from jazmzn order by KOD_POLOZ ", con_01ab)
        da_01J.SelectCommand = cmd
        da_01J.Fill(ds_01J, "JAZMZN")
        dt = ds_01J.Tables("JAZMZN")
        pk(0) = dt.Columns("KOD_POLOZ")
        dt.PrimaryKey = pk
    End Sub

End Module
