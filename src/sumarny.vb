' Builds a summary report for language schools. It filters the per-school rows of the 01A table by
' criteria read from a text file, then adds up their figures and the matching 01B rows for each
' language. The result is written as fixed-width, box-drawn text into RichTextBoxEx1.
' cmdUrobZostavu_Click drives the whole pass in order: urobWhere sets the filter and the criteria
' text, the prisumuj methods fill the form-level sum arrays, and the urob methods append the
' header, language rows, totals, sections III and IV and the footer. Print and preview send that
' text through PrintDocument1 page by page, with m_nFirstCharOnPage carrying the position from one
' page to the next.
Imports System.Drawing.Printing

Public Class sumarny
    ''' <summary>
    ''' Starts each run as the label "Zoznam kritérií :" and then gets one line per criterion, or "
    ''' žiadne" when the file holds an empty line; a missing file leaves only the label.
    ''' </summary>
    Dim retKriteria As String = ""
    ''' <summary>
    ''' Index of the first RichTextBoxEx1 character not yet printed; BeginPrint resets it to 0 and
    ''' each PrintPage moves it forward, so one print or preview pass walks through the text in
    ''' order.
    ''' </summary>
    Dim m_nFirstCharOnPage As Integer
    ''' <summary>
    ''' One page-settings object shared by the page setup dialog and PrintDocument1: the dialog
    ''' edits it in place and cmdVzhlad_Click then hands it to the document.
    ''' </summary>
    Dim NastavenieStrankyPreTlac As New System.Drawing.Printing.PageSettings
    Dim tlacenyRetazec As String

    ''' <summary>
    ''' dv_01A holds one row per school from table sv18_01A and keeps the RowFilter of the last run;
    ''' dv_01B views sv18_01B and is refiltered to one school's rows inside the summing loop.
    ''' </summary>
    Dim dv_01A As New DataView
    Dim dv_01A_vyb As New DataView
    Dim dv_01B As New DataView
    Dim dv_REG As New DataView
    ''' <summary>
    ''' Per-language sums: index 0 of the first dimension holds the language code JAZMZN, indexes 1
    ''' to 11 (sumarO1) or 1 to 14 (sumarO2) hold the column sums, and the second dimension gains
    ''' one slot per language found.
    ''' </summary>
    Dim sumarO1 As String(,)
    Dim sumarO2 As String(,)

    ''' <summary>
    ''' Totals taken straight from 01A columns, one element per column: six columns each for sumarO3
    ''' and sumarO4, eleven for sumarKS1 and fourteen for sumarKS2, so each upper bound is the
    ''' column count minus one.
    ''' </summary>
    Dim sumarO3(5) As Integer
    Dim sumarO4(5) As Integer
    Dim sumarKS1(10) As Integer
    Dim sumarKS2(13) As Integer

    ''' <summary>
    ''' Runs before every page, so landscape is forced even when the page setup dialog chose
    ''' portrait.
    ''' </summary>
    Private Sub PrintDocument1_QueryPageSettings(ByVal sender As Object, ByVal e As System.Drawing.Printing.QueryPageSettingsEventArgs) Handles PrintDocument1.QueryPageSettings
        e.PageSettings.Landscape = True
    End Sub

    Private Sub cmdVzhlad_Click(sender As Object, e As EventArgs) Handles cmdVzhlad.Click
        Try
            ' The dialog edits NastavenieStrankyPreTlac directly; the result of ShowDialog is not
            ' checked, so the object goes to the document whichever button closes the dialog.
            PageSetupDialog1.PageSettings = NastavenieStrankyPreTlac
            PageSetupDialog1.ShowDialog()
            PrintDocument1.DefaultPageSettings = NastavenieStrankyPreTlac
        Catch exp As Exception
            MessageBox.Show(exp.Message)

        End Try
    End Sub

    Private Sub cmdNahlad_Click(sender As System.Object, e As System.EventArgs) Handles cmdNahlad.Click
        Try
            tlacenyRetazec = RichTextBoxEx1.Text
            ' The preview renders through the BeginPrint and PrintPage handlers, so it shows the
            ' current RichTextBoxEx1 text exactly as printing would lay it out.
            PrintPreviewDialog1.Document = PrintDocument1
            PrintPreviewDialog1.ShowDialog()
        Catch exp As Exception
            MessageBox.Show(exp.Message)

        End Try
    End Sub

    Private Sub cmdTlac_Click(sender As System.Object, e As System.EventArgs) Handles cmdTlac.Click
        Try
            PrintDialog1.Document = PrintDocument1
            If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Mono's preview leaves its own controller on the document: without this a print after
                ' a preview never reaches the printer.
                PrintDocument1.PrintController = New StandardPrintController
                PrintDocument1.Print()
            End If
        Catch exp As Exception
            MessageBox.Show(exp.Message)
        End Try
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' FormatRange lays out text from m_nFirstCharOnPage toward TextLength on this page and
        ' returns the index where the next page must start. Example: 5000 characters with 2100
        ' fitting per page returns 2100, 4200 and then 5000, giving three pages, because
        ' HasMorePages stays True until the index reaches TextLength.
        m_nFirstCharOnPage = RichTextBoxEx1.FormatRange(False, e, m_nFirstCharOnPage, RichTextBoxEx1.TextLength)
        If (m_nFirstCharOnPage < RichTextBoxEx1.TextLength) Then e.HasMorePages = True Else e.HasMorePages = False
    End Sub

    Private Sub cmdUrobZostavu_Click(sender As System.Object, e As System.EventArgs) Handles cmdUrobZostavu.Click

        Dim pocetRiadkovO1O2 As Integer
        Dim textRiadku As String
        Dim kriteria As String
        Dim pocetSkol As Integer, pocetPridruzenych As Integer

        PrintPreviewDialog1.WindowState = FormWindowState.Maximized
        ' With word wrap off, each wide row stays on one line, so the box-drawn columns stay
        ' aligned.
        RichTextBoxEx1.WordWrap = False
        RichTextBoxEx1.ScrollBars = RichTextBoxScrollBars.ForcedBoth
        ' Cleared first because every later step only appends to Text.
        RichTextBoxEx1.Text = ""

        ' This must run before urobHlavickuO1, because it also fills retKriteria, which the header
        ' prints. A missing criteria file gives no filter, as an empty one does.
        kriteria = urobWhere()
        ' A non-empty filter that matches no school ends the run before any sum is touched,
        ' leaving the box empty.
        If Len(kriteria) <> 0 Then
            dv_01A.RowFilter = kriteria
            If dv_01A.Count = 0 Then
                MessageBox.Show("Zvoleným kritériám nezodpovedajú žiadne školy !", "Oznam", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        Else
            ' Clearing the filter matters: without it, the filter of an earlier run would still
            ' limit dv_01A.
            dv_01A.RowFilter = ""
            Dim vysledok As DialogResult = MessageBox.Show("Súbor kritérií je prázdny, sumárny výkaz bude pre všetky školy ?", "Otázka", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If vysledok = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            ' With no filter, an empty view means the 01A table has no rows at all.
            If dv_01A.Count = 0 Then
                MessageBox.Show("Nie sú ešte zapísané žiadne výkazy !", "Oznam", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        End If

        ' ReDim without Preserve drops the languages of the previous run and leaves one empty slot
        ' 0, which prisumujO1O2 fills with the first language before growing the array. The first
        ' bounds 11 and 14 equal the column counts 14-4+1 and 28-15+1, which ReDim Preserve there
        ' rebuilds.
        ReDim sumarO1(11, 0)
        ReDim sumarO2(14, 0)

        ' These fixed-size arrays are form fields that keep their values between runs, so they are
        ' zeroed by hand here.
        For i As Integer = 0 To 5
            sumarO3(i) = 0 : sumarO4(i) = 0
        Next
        For i As Integer = 0 To 10
            sumarKS1(i) = 0
        Next

        For i As Integer = 0 To 13
            sumarKS2(i) = 0
        Next

        Dim poslednyIndex As Integer
        pocetSkol = 0
        pocetPridruzenych = 0
        ' The count is taken once, after the filter is set; nothing inside the loop refilters
        ' dv_01A.
        poslednyIndex = dv_01A.Count - 1

        For i As Integer = 0 To poslednyIndex
            ' A samsko of "0" counts the school as attached, any other value as independent; both
            ' counts go to the header.
            If dv_01A(i)("samsko") = "0" Then pocetPridruzenych += 1 Else pocetSkol += 1
            ' Item(2) of the 01A row is the school code that links it to its 01B rows through
            ' kodsko, placed between single quotes in the filter expression.
            dv_01B.RowFilter = "kodsko='" & dv_01A(i).Item(2) & "'"
            If dv_01B.Count <> 0 Then Call prisumujO1()
            If dv_01B.Count <> 0 Then Call prisumujO2()

            Call prisumujO3(i)
            Call prisumujO4(i)
            Call prisumujKS1(i)
            Call prisumujKS2(i)
        Next

        ' The header prints the counts, so it can only be written after the loop has seen every
        ' school.
        urobHlavickuO1(pocetSkol, pocetPridruzenych)

        ' Languages whose sums are all zero are left out. The total row after them comes from the
        ' 01A columns summed in sumarKS1, not from adding these rows, so it can show numbers even
        ' when no language row prints.
        For indRow As Integer = 0 To UBound(sumarO1, 2)
            If jeO1O2Plne(indRow, sumarO1) Then
                textRiadku = urobRiadokO1(indRow)
                RichTextBoxEx1.Text = RichTextBoxEx1.Text + textRiadku & vbCrLf
                pocetRiadkovO1O2 += 1
            End If
        Next
        textRiadku = urobRiadokKSO1()
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + textRiadku & vbCrLf
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + " ─────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────" & vbCrLf & vbCrLf & vbCrLf

        urobHlavickuO2()

        ' sumarO2 holds its slots in the same language order as sumarO1, since both are filled
        ' from the same dv_01B rows, but a language can appear in one section and not the other
        ' when its sums there are all zero.
        For indRow As Integer = 0 To UBound(sumarO2, 2)
            If jeO1O2Plne(indRow, sumarO2) Then
                textRiadku = urobRiadokO2(indRow)
                RichTextBoxEx1.Text = RichTextBoxEx1.Text + textRiadku & vbCrLf
                pocetRiadkovO1O2 += 1
            End If
        Next
        textRiadku = urobRiadokKSO2()
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + textRiadku & vbCrLf
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + " ─────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────" & vbCrLf & vbCrLf & vbCrLf

        RichTextBoxEx1.Text = RichTextBoxEx1.Text + vbCrLf

        ' urobO3O4 reads sumarO3 and sumarO4, filled in the loop; the footer is appended last.
        urobO3O4()
        urobPaticku()

        tlacenyRetazec = RichTextBoxEx1.Text
        ' Rows and Columns set to 1 show one page at a time, and InvalidatePreview makes the
        ' control render the new text rather than reuse pages from an earlier preview.
        PrintPreviewDialog1.Document = PrintDocument1
        PrintPreviewDialog1.PrintPreviewControl.Document = PrintDocument1
        PrintPreviewDialog1.PrintPreviewControl.AutoZoom = True
        PrintPreviewDialog1.PrintPreviewControl.Zoom = 1.5
        PrintPreviewDialog1.PrintPreviewControl.Rows = 1
        PrintPreviewDialog1.PrintPreviewControl.Columns = 1
        PrintPreviewDialog1.PrintPreviewControl.InvalidatePreview()
        PrintPreviewDialog1.ShowDialog()

    End Sub

    ''' <summary>
    ''' Scans a one-dimensional array from index 1, skipping index 0, and returns True at the first
    ''' element that is not 0; an array with only index 0 gives False.
    ''' </summary>
    Public Function jeSumarPlny(poleO1O2)
        For j As Integer = 1 To UBound(poleO1O2, 1)
            If poleO1O2(j) <> 0 Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Same test for one language slot of sumarO1 or sumarO2: index 0 holds the language code and
    ''' is skipped, so the language counts as filled when any of its sums is not 0.
    ''' </summary>
    Public Function jeO1O2Plne(indRow, poleO1O2)
        For j As Integer = 1 To UBound(poleO1O2, 1)
            If poleO1O2(j, indRow) <> 0 Then Return True
        Next
        Return False
    End Function

    Sub prisumujO1() ' 01B stlpce 4-14 (P0100_02..12) do sumarO1
        ' Column c goes to index c - 3, so 01B columns 4 to 14 land on sumarO1 indexes 1 to 11.
        prisumujO1O2(sumarO1, 4, 14)
    End Sub

    Sub prisumujO2() ' 01B stlpce 15-28 (P0200_02..15) do sumarO2
        ' Column c goes to index c - 14, so 01B columns 15 to 28 land on sumarO2 indexes 1 to 14.
        prisumujO1O2(sumarO2, 15, 28)
    End Sub

    ''' <summary>
    ''' Adds the 01B rows of one school (dv_01B) into poleO1O2, one slot of dimension 2 per
    ''' language, keyed by JAZMZN in field 0. A new language takes the empty slot 0 that
    ''' cmdUrobZostavu_Click leaves, or else a slot added at the end.
    ''' </summary>
    Sub prisumujO1O2(ByRef poleO1O2 As String(,), iOd As Integer, iDo As Integer)
        For ri As Integer = 0 To dv_01B.Count - 1
            Dim indexJazyka As Integer
            ' Linear search over the slots filled so far; when no code matches, the For loop
            ' leaves indexJazyka one past the upper bound, which the test below relies on.
            For indexJazyka = 0 To UBound(poleO1O2, 2)
                If dv_01B(ri)("JAZMZN") = poleO1O2(0, indexJazyka) Then Exit For
            Next
            If indexJazyka > UBound(poleO1O2, 2) Then ' novy jazyk
                ' ReDim Preserve may only change the last dimension, so the first bound is rebuilt
                ' from iDo - iOd + 1 to match the one set in cmdUrobZostavu_Click. Example on a
                ' fresh sumarO1(11, 0): EN takes slot 0; DE then matches nothing, gets indexJazyka
                ' 1, and the array grows to (11, 1).
                If Len(poleO1O2(0, 0)) = 0 Then indexJazyka = 0 Else ReDim Preserve poleO1O2(iDo - iOd + 1, indexJazyka)
                poleO1O2(0, indexJazyka) = dv_01B(ri)("JAZMZN")
            End If
            For c As Integer = iOd To iDo
                ' Rows always add into their language slot, so rows of the same language from one
                ' school or from several schools accumulate together.
                poleO1O2(c - iOd + 1, indexJazyka) += dv_01B(ri)(c)
            Next
        Next
    End Sub

    Sub prisumujO1O2_old(poleO1O2, iOd, iDo) ' tu musim zadat ci 0100-0110 alebo 0200-0203,(
        Dim col_d_O1O2, pocetStlpcov As Integer

        pocetStlpcov = iDo - iOd + 1

        For ri As Integer = 0 To dv_01B.Count - 1 ' prechadzam 01B sumujem 01A do poleO1
            Dim indexJazyka As Integer
            For indexJazyka = 0 To UBound(poleO1O2, 2)
                If dv_01B(ri)("P_A") = poleO1O2(0, indexJazyka) Then
                    For c As Integer = iOd To iDo
                        poleO1O2(c - iOd + 1, indexJazyka) += dv_01B(ri)(c)
                    Next
                    Exit For
                End If
            Next

            If indexJazyka > UBound(poleO1O2, 2) Then
                If Len(poleO1O2(0, UBound(poleO1O2, 2))) = 0 Then
                    col_d_O1O2 = 0
                Else
                    ReDim Preserve poleO1O2(pocetStlpcov, indexJazyka)
                    col_d_O1O2 = indexJazyka
                End If
                For c As Integer = iOd To iDo
                    poleO1O2(c - iOd + 1, col_d_O1O2) = dv_01B(ri)(c)
                Next
                poleO1O2(0, col_d_O1O2) = dv_01B(ri)("P_A")
            End If

        Next

    End Sub

    ''' <summary>
    ''' Adds 01A columns 34 to 39 of row irow into sumarO3 indexes 0 to 5; irow indexes the filtered
    ''' view, not the table.
    ''' </summary>
    Sub prisumujO3(irow)
        Dim iStlpec As Integer
        For iStlpec = 34 To 39
            sumarO3(iStlpec - 34) += dv_01A(irow).Item(iStlpec)
        Next
    End Sub

    ''' <summary>
    ''' Columns 40 to 45 go to sumarO4 indexes 0 to 5, in the same way.
    ''' </summary>
    Sub prisumujO4(irow)
        Dim iStlpec As Integer
        For iStlpec = 40 To 45
            sumarO4(iStlpec - 40) += dv_01A(irow).Item(iStlpec)
        Next
    End Sub

    ''' <summary>
    ''' Columns 20 to 33 go to sumarKS2 indexes 0 to 13, which urobRiadokKSO2 prints as the section
    ''' II total row.
    ''' </summary>
    Sub prisumujKS2(irow)
        Dim iStlpec As Integer
        For iStlpec = 20 To 33
            sumarKS2(iStlpec - 20) += dv_01A(irow).Item(iStlpec)
        Next
    End Sub

    Sub prisumujKS1(irow)
        Dim iStlpec As Integer
        For iStlpec = 9 To 19
            sumarKS1(iStlpec - 9) += dv_01A(irow).Item(iStlpec)
        Next
    End Sub

    Sub prisumujO3O4_old(ByRef poleO3O4, iRow, iOd, iDo) ' tu musim zadat ci I1 alebo I2,
        For c As Integer = iOd To iDo
            poleO3O4(c - iOd) += dv_01A(iRow)(c)
        Next
    End Sub

    ''' <summary>
    ''' Writes sections III and IV side by side. Each left-hand line is padded to 73 characters so
    ''' the right-hand table always starts in the same column. After row 0304 the right table has
    ''' ended, so the last left rows print alone. sumarO4 is read in pairs: 0 and 1 for row 0401, 2
    ''' and 3 for 0402, 4 and 5 for 0416.
    ''' </summary>
    Public Function urobO3O4()

        RichTextBoxEx1.Text = RichTextBoxEx1.Text + "III. Poslucháči".PadRight(73) + "IV. Evidenčný počet učiteľov (fyzické osoby)" & vbCrLf
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + " ───────────────────────────────────────────────────────────────────".PadRight(73) + " ──────────────────────────────────────────────────────────────────────────" & vbCrLf
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + "│                                                     │ I.r. │Spolu │".PadRight(73) + "│                                                     │ I.r. │Spolu │ženy  │" & vbCrLf
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + "│ ────────────────────────────────────────────────────│──────│──────│".PadRight(73) + "│─────────────────────────────────────────────────────│──────│──────│──────│" & vbCrLf
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + "│                         a                           │ 1    │  2   │".PadRight(73) + "│                         a                           │  1   │  2   │ 3    │" & vbCrLf
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + "│─────────────────────────────────────────────────────│──────│──────│".PadRight(73) + "│─────────────────────────────────────────────────────│──────│──────│──────│" & vbCrLf
        ' Numbers are padded to width 6 to fill the six-character cells of the heading above.
        Dim textRiadku As String = "│        Počet poslucháčov,          │ základnú       │0301  │" & sumarO3(0).ToString.PadLeft(6) & "│"
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + textRiadku.PadRight(73) + "│Učitelia │na ustanovený pracovný čas(plný úväzok)    │0401  │" & sumarO4(0).ToString.PadLeft(6) & "│" & sumarO4(1).ToString.PadLeft(6) & "│" & vbCrLf
        textRiadku = "│         ktorí v minulom            │ odbornú        │0302  │" & sumarO3(1).ToString.PadLeft(6) & "│"
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + textRiadku.PadRight(73) + "│         │na kratší pracovný čas                     │0402  │" & sumarO4(2).ToString.PadLeft(6) & "│" & sumarO4(3).ToString.PadLeft(6) & "│" & vbCrLf
        textRiadku = "│      školskom roku zložili         │ všeobecnú      │0303  │" & sumarO3(2).ToString.PadLeft(6) & "│"
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + textRiadku.PadRight(73) + " ──────────────────────────────────────────────────────────────────────────│" & vbCrLf
        textRiadku = "│      štátnu jazykovú skúšku        │ špeciálnu      │0304  │" & sumarO3(3).ToString.PadLeft(6) & "│"
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + textRiadku.PadRight(73) + "│ Kontrolný súčet (0401 až 0402)                      │0416  │" & sumarO4(4).ToString.PadLeft(6) & "│" & sumarO4(5).ToString.PadLeft(6) & "│" & vbCrLf
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + "│─────────────────────────────────────────────────────│──────│──────│".PadRight(73) + " ──────────────────────────────────────────────────────────────────────────" & vbCrLf
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + "│  Počet vydaných osvedčení o ukončení kurzov         │0305  │" & sumarO3(4).ToString.PadLeft(6) & "│" & vbCrLf
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + "│─────────────────────────────────────────────────────│──────│──────│" & vbCrLf
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + "│  Kontrolný súčet (0301 až 0305)                     │0316  │" & sumarO3(5).ToString.PadLeft(6) & "│" & vbCrLf
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + " ───────────────────────────────────────────────────────────────────" & vbCrLf & vbCrLf & vbCrLf
    End Function

    ''' <summary>
    ''' Reads kriteria_s.txt from the program folder, one criterion per line as kind, value and
    ''' label split on commas. Values of one kind are joined with "or" and the kinds with "and",
    ''' each group in parentheses. Example: lines "okres,A,x", "okres,B,y" and "kraj,C,z" give
    ''' (icrkoko='A'or icrkoko='B') and (substring(icrkoko,1,1)='C').
    ''' </summary>
    Function urobWhere()
        Dim buf As String
        Dim retKriteriaNova As String ' text jednej kriteria
        Dim ar(2), kriteriaFormaZriad, kriteriaSKOKO, kriteriaKraj, kriteriaPrevadzkar, kriteriaFinal As String
        Dim path As String = System.Windows.Forms.Application.StartupPath
        Dim pocet_riad As Integer = 0

        kriteriaFormaZriad = ""
        kriteriaSKOKO = ""
        kriteriaKraj = ""
        kriteriaPrevadzkar = ""
        kriteriaFinal = ""

        retKriteria = "Zoznam kritérií :"
        ' A missing file counts as an empty one.
        If Not IO.File.Exists(path & "\kriteria_s.txt") Then Return ""
        ' File number 1 is closed on both exits below: the empty-line return and the end of the
        ' file.
        FileOpen(1, path & "\kriteria_s.txt", OpenMode.Input)
        Do Until EOF(1)
            buf = LineInput(1)
            ' An empty line ends reading and returns no filter at all, discarding criteria read on
            ' earlier lines; their text never reaches retKriteria, which gets only " žiadne".
            If buf.Length = 0 Then
                FileClose(1)
                retKriteria += " žiadne" & vbCrLf & vbCrLf
                Return ""
            End If
            ar = Split(buf, ",")
            pocet_riad += 1
            ' The first criterion follows the label on the same line; later ones are indented by
            ' 17 spaces, the length of "Zoznam kritérií :", so they line up under it.
            If pocet_riad = 1 Then
                retKriteriaNova += ar(0) & " - " & ar(1) & "(" & ar(2) & ")" & vbCrLf
            Else : retKriteriaNova += "                 " & ar(0) & " - " & ar(1) & "(" & ar(2) & ")" & vbCrLf
            End If

            ' A kind not listed here is still shown in retKriteria but adds nothing to the filter.
            Select Case ar(0)
                Case "forma zriaďovateľa"
                    If Len(kriteriaFormaZriad) = 0 Then kriteriaFormaZriad = "formaz='" & ar(1) & "'" Else kriteriaFormaZriad += "or formaz='" & ar(1) & "'"

                Case "okres"
                    If Len(kriteriaSKOKO) = 0 Then kriteriaSKOKO = "icrkoko='" & ar(1) & "'" Else kriteriaSKOKO += "or icrkoko='" & ar(1) & "'"

                Case "kraj"
                    ' Filters on the first character of icrkoko, the same field that okres
                    ' compares in full.
                    If Len(kriteriaKraj) = 0 Then kriteriaKraj = "substring(icrkoko,1,1)='" & ar(1) & "'" Else kriteriaKraj += "or substring(icrkoko,1,1)='" & ar(1) & "'"

                Case "prevádzkár"
                    If Len(kriteriaPrevadzkar) = 0 Then
                        kriteriaPrevadzkar = "zriadz='" & ar(1) & "'"
                    Else
                        kriteriaPrevadzkar += "or zriadz='" & ar(1) & "'"
                    End If

                Case Else

            End Select
        Loop
        FileClose(1)

        ' Groups are joined in a fixed order (forma zriaďovateľa, okres, kraj, prevádzkár), and
        ' only non-empty groups take part, so an "and" never starts or ends the result.
        If Len(kriteriaFormaZriad) <> 0 Then kriteriaFinal = "(" & kriteriaFormaZriad & ")"
        If Len(kriteriaSKOKO) <> 0 Then
            kriteriaSKOKO = "(" & kriteriaSKOKO & ")"
            If Len(kriteriaFinal) <> 0 Then kriteriaFinal += " and " & kriteriaSKOKO Else kriteriaFinal = kriteriaSKOKO
        End If
        If Len(kriteriaKraj) <> 0 Then
            kriteriaKraj = "(" & kriteriaKraj & ")"
            If Len(kriteriaFinal) <> 0 Then kriteriaFinal += " and " & kriteriaKraj Else kriteriaFinal = kriteriaKraj
        End If
        If Len(kriteriaPrevadzkar) <> 0 Then
            kriteriaPrevadzkar = "(" & kriteriaPrevadzkar & ")"
            If Len(kriteriaFinal) <> 0 Then kriteriaFinal += " and " & kriteriaPrevadzkar Else kriteriaFinal = kriteriaPrevadzkar
        End If

        retKriteria += retKriteriaNova & vbCrLf & vbCrLf

        Return kriteriaFinal
    End Function

    ''' <summary>
    ''' Appended last, with no final line break after the email line.
    ''' </summary>
    Sub urobPaticku()
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + "Odoslané dňa                  Pečiatka                       Podpis vedúceho                       Výkaz zostavil ..................................." & vbCrLf &
                "                                                             spravodajskej jednotky" & vbCrLf &
                "                                                                                                   Telefón .......................Klapka ............" & vbCrLf & vbCrLf &
                ".............                                                                                      Email   ..........................................."

    End Sub

    Sub urobHlavickuO1_K()
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + "Sumárny výkaz o jazykovej škole".PadLeft(85) + vbCrLf + vbCrLf +
                "podľa stavu k 15. 09. 2014".PadLeft(80) + vbCrLf + vbCrLf + vbCrLf
    End Sub

    Sub urobHlavickuO1(pocSam, pocPrid)
        Dim celkom As Integer = pocSam + pocPrid
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + "Sumárny výkaz o jazykovej škole".PadLeft(85) + vbCrLf + vbCrLf +
                "podľa stavu k 15. 09. 2024".PadLeft(83) + vbCrLf + vbCrLf + vbCrLf
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + "Počet škôl celkom       :".PadLeft(82) & celkom.ToString & vbCrLf +
                "Počet samostatných škôl :".PadLeft(82) & pocSam.ToString & vbCrLf +
                "Počet pridružených škôl :".PadLeft(82) & pocPrid.ToString & vbCrLf & vbCrLf & vbCrLf & vbCrLf
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + retKriteria + vbCrLf & vbCrLf
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + "I. Poslucháči podľa jazyka a stupňa náročnosti jazykového vzdelania" & vbCrLf
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + " ─────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────" & vbCrLf
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + "│                               │       │    Základné kurzy A1 - A2   │     Stredné kurzy B1 - B2   │    Vyššie kurzy B2 - C1     │Špecializovaný kurz│" & vbCrLf
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + "│                               │       │─────────────────────────────│─────────────────────────────│─────────────────────────────│  pre absolventov  │" & vbCrLf
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + "│          Cudzí                │ I.r.  │ počet   │    poslucháči     │ počet   │    poslucháči     │  počet  │     poslucháči    │  stredných škôl   │" & vbCrLf
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + "│                               │       │         │───────────────────│         │───────────────────│         │───────────────────│───────────────────│" & vbCrLf
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + "│          jazyk                │       │ kurzov  │  spolu  │z toho ž.│ kurzov  │  spolu  │z toho ž.│  kurzov │  spolu  │z toho ž.│         │         │" & vbCrLf
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + "│                               │       │         │         │ ZŠ a SŠ │         │         │ ZŠ a SŠ │         │         │ ZŠ a SŠ │ kurzy   │posluch. │" & vbCrLf
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + "│───────────────────────────────│───────│─────────│─────────│─────────│─────────│─────────│─────────│─────────│─────────│─────────│─────────│─────────│" & vbCrLf
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + "│             a                 │  1    │    2    │    3    │    4    │    5    │    6    │   7     │    8    │    9    │   10    │   11    │   12    │" & vbCrLf
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + " ─────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────" & vbCrLf
    End Sub

    ''' <summary>
    ''' Section II headings; its cells are seven characters wide, matching the PadLeft(7) in
    ''' urobRiadokO2 and urobRiadokKSO2.
    ''' </summary>
    Sub urobHlavickuO2()
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + "II. Poslucháči v konverzačných a prípravných kurzoch podľa jazyka" & vbCrLf
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + " ─────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────" & vbCrLf
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + "│                               │     │   Konverz. kurzy nadväzuj. na │           Prípravné kurzy na štátne jazykové skúšky           │               │" & vbCrLf
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + "│                               │     │───────────────────────────────│───────────────────────────────────────────────────────────────│ Špeciálny kurz│" & vbCrLf
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + "│          Cudzí                │I.r. │základné kurzy │stredné kurzy  │  základné B2  │  odborné C1   │  všeobecné C1 │ špeciálne C2  │               │" & vbCrLf
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + "│                               │     │───────────────│───────────────│───────────────│───────────────│───────────────│───────────────│───────────────│" & vbCrLf
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + "│          jazyk                │     │ kurzy │poslu- │ kurzy │poslu- │ kurzy │poslu- │ kurzy │poslu- │ kurzy │poslu- │ kurzy │poslu- │ kurzy │poslu- │" & vbCrLf
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + "│                               │     │       │cháči  │       │cháči  │       │cháči  │       │cháči  │       │cháči  │       │cháči  │       │cháči  │" & vbCrLf
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + "│───────────────────────────────│─────│───────│───────│───────│───────│───────│───────│───────│───────│───────│───────│───────│───────│───────│───────│" & vbCrLf
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + "│             a                 │ 1   │   2   │   3   │   4   │  5    │  6    │  7    │  8    │   9   │ 10    │ 11    │  12   │ 13    │ 14    │ 15    │" & vbCrLf
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + " ─────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────" & vbCrLf
    End Sub

    Function urobRiadokO1(iRow)
        Dim jazyk As String = dajTextJazyka(sumarO1(0, iRow))
        Return ("│" & jazyk.PadRight(31) & "│  0100 │" & sumarO1(1, iRow).ToString.PadLeft(9) & "│" & sumarO1(2, iRow).ToString.PadLeft(9) & "│" & sumarO1(3, iRow).ToString.PadLeft(9) & "│" & sumarO1(4, iRow).ToString.PadLeft(9) & "│" & sumarO1(5, iRow).ToString.PadLeft(9) & "│" & sumarO1(6, iRow).ToString.PadLeft(9) & "│" & sumarO1(7, iRow).ToString.PadLeft(9) & "│" & sumarO1(8, iRow).ToString.PadLeft(9) & "│" & sumarO1(9, iRow).ToString.PadLeft(9) & "│" & sumarO1(10, iRow).ToString.PadLeft(9) & "│" & sumarO1(11, iRow).ToString.PadLeft(9) & "│")
    End Function

    Function urobRiadokKSO1()
        Return ("│" & "Spolu (0101 až 0110)".PadRight(31) & "│  0100 │" & sumarKS1(0).ToString.PadLeft(9) & "│" & sumarKS1(1).ToString.PadLeft(9) & "│" & sumarKS1(2).ToString.PadLeft(9) & "│" & sumarKS1(3).ToString.PadLeft(9) & "│" & sumarKS1(4).ToString.PadLeft(9) & "│" & sumarKS1(5).ToString.PadLeft(9) & "│" & sumarKS1(6).ToString.PadLeft(9) & "│" & sumarKS1(7).ToString.PadLeft(9) & "│" & sumarKS1(8).ToString.PadLeft(9) & "│" & sumarKS1(9).ToString.PadLeft(9) & "│" & sumarKS1(10).ToString.PadLeft(9) & "│")
    End Function

    ''' <summary>
    ''' Section II line for slot iRow: the language text, then the fourteen sums right-aligned in
    ''' seven-character cells.
    ''' </summary>
    Function urobRiadokO2(iRow)
        Dim jazyk As String = dajTextJazyka(sumarO2(0, iRow))
        Return ("│" & jazyk.PadRight(31) & "│ 0200│" & sumarO2(1, iRow).ToString.PadLeft(7) & "│" & sumarO2(2, iRow).ToString.PadLeft(7) & "│" & sumarO2(3, iRow).ToString.PadLeft(7) & "│" & sumarO2(4, iRow).ToString.PadLeft(7) & "│" & sumarO2(5, iRow).ToString.PadLeft(7) & "│" & sumarO2(6, iRow).ToString.PadLeft(7) & "│" & sumarO2(7, iRow).ToString.PadLeft(7) & "│" & sumarO2(8, iRow).ToString.PadLeft(7) & "│" & sumarO2(9, iRow).ToString.PadLeft(7) & "│" & sumarO2(10, iRow).ToString.PadLeft(7) & "│" & sumarO2(11, iRow).ToString.PadLeft(7) & "│" & sumarO2(12, iRow).ToString.PadLeft(7) & "│" & sumarO2(13, iRow).ToString.PadLeft(7) & "│" & sumarO2(14, iRow).ToString.PadLeft(7) & "│")
    End Function

    ''' <summary>
    ''' Total line of section II from sumarKS2, in the same seven-character layout.
    ''' </summary>
    Function urobRiadokKSO2()
        Return ("│" & "Spolu (0201 až 0210)".PadRight(31) & "│ 0216│" & sumarKS2(0).ToString.PadLeft(7) & "│" & sumarKS2(1).ToString.PadLeft(7) & "│" & sumarKS2(2).ToString.PadLeft(7) & "│" & sumarKS2(3).ToString.PadLeft(7) & "│" & sumarKS2(4).ToString.PadLeft(7) & "│" & sumarKS2(5).ToString.PadLeft(7) & "│" & sumarKS2(6).ToString.PadLeft(7) & "│" & sumarKS2(7).ToString.PadLeft(7) & "│" & sumarKS2(8).ToString.PadLeft(7) & "│" & sumarKS2(9).ToString.PadLeft(7) & "│" & sumarKS2(10).ToString.PadLeft(7) & "│" & sumarKS2(11).ToString.PadLeft(7) & "│" & sumarKS2(12).ToString.PadLeft(7) & "│" & sumarKS2(13).ToString.PadLeft(7) & "│")
    End Function

    Function urobO3(ByVal sumarO3, ByVal sumarO4)
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + "III. Poslucháči".PadRight(73) + "IV. Evidenčný počet učiteľov (fyzické osoby)" & vbCrLf
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + " ───────────────────────────────────────────────────────────────────".PadRight(73) + " ──────────────────────────────────────────────────────────────────────────" & vbCrLf
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + "│                                                     │ I.r. │Spolu │".PadRight(73) + "│                                                     │ I.r. │Spolu │ženy  │" & vbCrLf
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + "│ ────────────────────────────────────────────────────│──────│──────│".PadRight(73) + "│─────────────────────────────────────────────────────│──────│──────│──────│" & vbCrLf
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + "│                         a                           │ 1    │  2   │".PadRight(73) + "│                         a                           │ 1    │  2   │ 3    │" & vbCrLf
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + "│─────────────────────────────────────────────────────│──────│──────│".PadRight(73) + "│─────────────────────────────────────────────────────│──────│──────│──────│" & vbCrLf
        Dim textRiadku As String = "│        Počet poslucháčov,          │ základnú       │0301  │" & sumarO3(0).ToString.PadLeft(6) & "│"
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + textRiadku.PadRight(73) + "│Učitelia │na ustanovený pracovný čas(plný úväzok)    │0401  │" & sumarO4(0).ToString.PadLeft(6) & "│" & sumarO4(1).ToString.PadLeft(6) & "│" & vbCrLf
        textRiadku = "│         ktorí v minulom            │ odbornú        │0302  │" & sumarO3(1).ToString.PadLeft(6) & "│"
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + textRiadku.PadRight(73) + "│         │na kratší pracovný čas                     │0402  │" & sumarO4(2).ToString.PadLeft(6) & "│" & sumarO4(3).ToString.PadLeft(6) & "│" & vbCrLf
        textRiadku = "│      školskom roku zložili         │ všeobecnú      │0303  │" & sumarO3(2).ToString.PadLeft(6) & "│"
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + textRiadku.PadRight(73) + " ──────────────────────────────────────────────────────────────────────────│" & vbCrLf
        textRiadku = "│      štátnu jazykovú skúšku        │ špeciálnu      │0304  │" & sumarO3(3).ToString.PadLeft(6) & "│"
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + textRiadku.PadRight(73) + "│ Kontrolný súčet (0401 až 0402)                      │0416  │" & sumarO4(4).ToString.PadLeft(6) & "│" & sumarO4(5).ToString.PadLeft(6) & "│" & vbCrLf
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + "│─────────────────────────────────────────────────────│──────│──────│".PadRight(73) + " ──────────────────────────────────────────────────────────────────────────" & vbCrLf
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + "│  Počet vydaných osvedčení o ukončení kurzov         │0305  │" & sumarO3(4).ToString.PadLeft(6) & "│" & vbCrLf
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + "│─────────────────────────────────────────────────────│──────│──────│" & vbCrLf
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + "│  Kontrolný súčet (0301 až 0305)                     │0316  │" & sumarO3(5).ToString.PadLeft(6) & "│" & vbCrLf
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + " ───────────────────────────────────────────────────────────────────" & vbCrLf & vbCrLf & vbCrLf
    End Function

    ''' <summary>
    ''' With no connection string set yet, con_01ab points at the program folder through the ACE OLE
    ''' DB provider with dBase III properties, so the tables are files in that folder. The views are
    ''' bound only after iniDS_01A and iniDS_01B, since they take their tables from ds_01A and
    ''' ds_01B.
    ''' </summary>
    Private Sub sumarny_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If con_01ab.ConnectionString = "" Then
            Dim path As String
            path = System.Windows.Forms.Application.StartupPath
            con_01ab.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & path & ";Extended Properties=DBASE III;"
        End If
        iniDS_01A()
        iniDS_01B()
        iniDS_J()
        dv_01A.Table = ds_01A.Tables("sv18_01A")
        dv_01B.Table = ds_01B.Tables("sv18_01B")
        RichTextBoxEx1.Text = ""
    End Sub

    ''' <summary>
    ''' Setting DialogResult closes the form when it is shown modally and reports Cancel to the
    ''' caller.
    ''' </summary>
    Private Sub cmdNaspat_Click(sender As Object, e As EventArgs) Handles cmdNaspat.Click
        refreshAll()
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub refreshAll()
        RichTextBoxEx1.Text = ""
    End Sub

    ''' <summary>
    ''' Resets the print position for each pass, so a print after a preview, or a second preview,
    ''' starts again at the first character instead of at the end.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        m_nFirstCharOnPage = 0
    End Sub

End Class
