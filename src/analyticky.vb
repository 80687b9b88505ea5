' Builds a fixed-width text report of language-school figures in RichTextBoxEx1, then previews,
' sets up and prints it. When a report is made, urobWhere turns the criteria file into a RowFilter
' for the school view dv_01A. zosumujJazyk then fills one column of sumarA for each language that
' has data, and urobHlavicku and urobRiadokA write the header and the box-drawn rows. The three
' DataViews are bound on form load, so they are ready before any report is built. Printing walks
' through the box's text with m_nFirstCharOnPage, which BeginPrint resets and each PrintPage
' advances.
Imports System.Drawing.Printing
Public Class analyticky
    ''' <summary>
    ''' Index of the first character not yet printed, shared by BeginPrint and PrintPage across all
    ''' pages of one print or preview run.
    ''' </summary>
    Dim m_nFirstCharOnPage As Integer

    Dim NastavenieStrankyPreTlac As New PageSettings 'nastavenie stranky pre tlac

    Dim tlacenyRetazec As String 'retazec ktury sa ma vytlacit
    ''' <summary>
    ''' Description of the active criteria, rebuilt by urobWhere and copied into the header by
    ''' urobHlavicku, so urobWhere must run before the header is written.
    ''' </summary>
    Dim retKriteria As String = ""


    Dim dv_01B As New DataView 'view pre tabulku dorazu 01b na roky 
    Dim dv_01A As New DataView 'view pre tabulku dorazu 91a
    Dim dv_01J As New DataView 'view pre tabulku jazykov

    ''' <summary>
    ''' Each column is one report row: index 0 holds the label and 1 to 3 hold the three counts, and
    ''' the last column holds the grand total. Values are stored as strings and summed through
    ''' implicit conversion.
    ''' </summary>
    Dim sumarA(,) As String

    Private Sub cmdNahlad_Click(sender As Object, e As EventArgs) Handles cmdNahlad.Click
        Try
            tlacenyRetazec = RichTextBoxEx1.Text
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub

    Private Sub cmdUrobZostavu_Click(sender As Object, e As EventArgs) Handles cmdUrobZostavu.Click
        Dim txt As String
        Dim iRow As Integer


        Dim sel As String
        Dim iPred As Integer
        Dim iSam As Integer

        Dim iUbnd As Integer

        RichTextBoxEx1.WordWrap = False
        RichTextBoxEx1.ScrollBars = RichTextBoxScrollBars.ForcedBoth
        RichTextBoxEx1.Text = ""
        PrintPreviewDialog1.WindowState = FormWindowState.Maximized

        ' An empty result comes from no criteria, a missing criteria file or an empty line in it,
        ' and all of these lead to the all-schools branch.
        sel = urobWhere()

        If Len(sel) <> 0 Then 'ak bol zadany aspon jeden parameter
            ' The filter stays on dv_01A, so the school counts and every language sum below cover
            ' only the matching schools.
            dv_01A.RowFilter = sel
            If dv_01A.Count = 0 Then
                MessageBox.Show("Zvoleným kritériám nezodpovedajú žiadne školy !", "Oznam", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        Else 'ak nebol zadany ani jeden parameter
            dv_01A.RowFilter = ""
            dv_01A.Sort = "kodsko"
            If MessageBox.Show("Súbor kritérií je prázdny, analytický výkaz bude pre všetky školy ?", "Otázka", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                Exit Sub
            Else
                If dv_01A.Count = 0 Then
                    MessageBox.Show("Nie sú ešte zapísané žiadne výkazy !", "Oznam", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            End If
        End If

        '************************************************************************************************

        'zosumujem pocet ZS pre jednotlive jazyky
        ReDim sumarA(4, 0)
        Dim iJ As Integer

        iJ = -1

        Dim j As Integer
        iPred = 0
        iSam = 0

        For j = 0 To dv_01J.Count - 1
            txt = dv_01J(j).Item("KOD_POLOZ")
            ' dv_01B is narrowed to one language per pass and keeps the last language's filter
            ' after the loop.
            dv_01B.RowFilter = "jazmzn='" & txt & "'"
            dv_01B.Sort = "kodsko"
            ' A language with no dv_01B rows gets no row at all. A language whose rows belong only
            ' to filtered-out schools still gets a row of zeros.
            If dv_01B.Count = 0 Then
            Else
                iJ += 1
                ' ReDim Preserve can only grow the last dimension, which is why report rows are
                ' stored as columns of sumarA.
                ReDim Preserve sumarA(4, iJ)
                sumarA(0, iJ) = dv_01J(j).Item("TXT_POLOZ")
                zosumujJazyk(iJ)

            End If
        Next

        ' Adds the total column. If no language had data, iJ goes from -1 to 0 and the report
        ' shows only the total row.
        iJ += 1
        ReDim Preserve sumarA(4, iJ)

        'zrobim riadok s celkovym sumarom

        Dim spoluZS As Integer
        Dim spoluZSALej As Integer
        Dim spoluPrij As Integer

        spoluZS = 0
        spoluZSALej = 0
        spoluPrij = 0
        ' The upper bound minus one leaves out the total column itself. For example, two languages
        ' with 4 and 6 in slot 1 give spoluZS = 10.
        For j = 0 To UBound(sumarA, 2) - 1
            spoluZS = spoluZS + sumarA(1, j)
            spoluZSALej = spoluZSALej + sumarA(2, j)
            spoluPrij = spoluPrij + sumarA(3, j)
        Next

        sumarA(0, iJ) = "Spolu počet"
        sumarA(1, iJ) = spoluZS
        sumarA(2, iJ) = spoluZSALej
        sumarA(3, iJ) = spoluPrij

        '************************************************************************************************

        'idem poolozky spocitat pocet skol(sam aj pridruzenych)

        For iRow = 0 To dv_01A.Count - 1
            ' samsko 0 is counted in iPred and any other value in iSam. urobHlavicku takes them in
            ' the order iSam, iPred.
            If dv_01A.Item(iRow).Item("samsko") = 0 Then
                iPred = iPred + 1
            Else
                iSam = iSam + 1
            End If
        Next
        '**********************************************************
        'urobixm hlavicku

        urobHlavicku(iSam, iPred)

        '*********************************************************

        ' urobim riadok A
        For iUbnd = 0 To UBound(sumarA, 2) - 1
            txt = urobRiadokA(iUbnd)

            RichTextBoxEx1.Text = RichTextBoxEx1.Text & txt & vbNewLine
        Next

        '*********************************************************
        'aby vo vytlacenom retazci bol oddelovac pred riadkom spolu toto vkladam takto natvrdo
        RichTextBoxEx1.Text = RichTextBoxEx1.Text & " ──────────────────────────────────────────────────────────────────────────────────────────────" & vbNewLine
        'urobim riadok celkom za vsetky
        txt = urobRiadokA(iJ)

        RichTextBoxEx1.Text = RichTextBoxEx1.Text & txt & vbNewLine
        RichTextBoxEx1.Text = RichTextBoxEx1.Text & " ──────────────────────────────────────────────────────────────────────────────────────────────"


        tlacenyRetazec = RichTextBoxEx1.Text

        '**********************************************************
        tlacenyRetazec = RichTextBoxEx1.Text
        ' Points the preview at the print document and shows one page at a time. InvalidatePreview
        ' forces the pages to be drawn again from the new text.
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
    ''' Reads kriteria_a.txt from the application folder, one criterion per line as category, value
    ''' and description, and returns a DataView filter. Values of the same category are joined with
    ''' or, and the category groups are joined with and in the order forma zriaďovateľa, okres,
    ''' kraj, prevádzkár. For example, two okres lines and one kraj line give (icrkoko='A'or
    ''' icrkoko='B') and (substring(icrkoko,1,1)='C').
    ''' </summary>
    Function urobWhere()

        Dim riadok As String

        Dim oddelovac As String
        Dim t(2) As String
        Dim iParam As Integer
        Dim nazovSuboru As String

        Dim sfz As String
        Dim sOkres As String
        Dim sKraj As String
        Dim sPrevadzkar As String
        Dim sFilter As String

        Dim popKr As String 'popis kriterii

        oddelovac = ","
        nazovSuboru = Application.StartupPath
        sfz = ""
        sOkres = ""
        sKraj = ""
        sPrevadzkar = ""
        sFilter = ""
        retKriteria = "Zoznam kritérií :"
        iParam = 0
        ' A missing file counts as an empty one.
        If Not IO.File.Exists(nazovSuboru & "\kriteria_a.txt") Then Return ""
        ' Uses the legacy numbered file handle 1, which is closed on both exits that follow.
        FileOpen(1, nazovSuboru & "\kriteria_a.txt", OpenMode.Input)
        While Not EOF(1)
            riadok = LineInput(1) 'cita dokedy neda vsetko riadky 
            ' An empty line ends reading and drops every criterion read before it, returning no
            ' filter.
            If riadok.Length() = 0 Then
                FileClose(1)
                retKriteria += " žiadne" & vbNewLine & vbNewLine
                Return ""
            End If

            ' Each line needs at least three comma-separated fields, or t(1) and t(2) throw. A
            ' description that contains a comma is cut at that comma.
            t = Split(riadok, oddelovac)
            iParam += 1

            ' The first criterion follows the "Zoznam kritérií :" label, and later ones are
            ' indented to line up under it.
            If iParam = 1 Then
                popKr += t(0) & " - " & t(1) & "(" & t(2) & ")" & vbNewLine
            Else
                popKr += "                 " & t(0) & " - " & t(1) & "(" & t(2) & ")" & vbNewLine
            End If

            ' A category not listed here still shows up in the description but adds nothing to the
            ' filter.
            Select Case t(0)
                Case "forma zriaďovateľa"
                    If Len(sfz) = 0 Then
                        sfz = "formaz='" & t(1) & "'"
                    Else
                        sfz = sfz & "or formaz='" & t(1) & "'"
                    End If
                Case "okres"
                    If Len(sOkres) = 0 Then
                        sOkres = "icrkoko='" & t(1) & "'"
                    Else
                        sOkres = sOkres & "or icrkoko='" & t(1) & "'"
                    End If
                Case "kraj"
                    If Len(sKraj) = 0 Then
                        ' kraj is matched against the first character of icrkoko.
                        sKraj = "substring(icrkoko,1,1)='" & t(1) & "'"
                    Else
                        sKraj = sKraj & "or substring(icrkoko,1,1)='" & t(1) & "'"
                    End If
                Case "prevádzkár"
                    If Len(sPrevadzkar) = 0 Then
                        sPrevadzkar = "zriadz='" & t(1) & "'"
                    Else
                        sPrevadzkar = sPrevadzkar & "or zriadz='" & t(1) & "'"
                    End If
            End Select
        End While

        FileClose(1)

        ' Each non-empty group is wrapped in parentheses before and-joining, so its internal or
        ' terms stay together.
        If Len(sfz) <> 0 Then
            sFilter = "(" & sfz & ")"
        End If

        If Len(sOkres) <> 0 Then
            sOkres = "(" & sOkres & ")"
            If Len(sFilter) <> 0 Then
                sFilter += " and " & sOkres
            Else
                sFilter = sOkres
            End If
        End If

        If Len(sKraj) <> 0 Then
            sKraj = "(" & sKraj & ")"
            If Len(sFilter) <> 0 Then
                sFilter += " and " & sKraj
            Else
                sFilter = sKraj
            End If
        End If

        If Len(sPrevadzkar) <> 0 Then
            sPrevadzkar = "(" & sPrevadzkar & ")"
            If Len(sFilter) <> 0 Then
                sFilter += " and " & sPrevadzkar
            Else
                sFilter = sPrevadzkar
            End If
        End If
        retKriteria += popKr & vbNewLine & vbNewLine
        Return sFilter
    End Function

    Private Sub analyticky_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The connection string is set only if it is empty. The dBASE provider treats Data Source
        ' as a folder, so the tables are read from the application folder.
        If con_01ab.ConnectionString = "" Then 'ak este nebol naplneny udajami 
            Dim s As String
            s = Application.StartupPath
            con_01ab.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & s & ";Extended Properties=DBASE III;"
        End If

        ' The datasets must be filled before the views below are bound to their tables.
        Module2.iniDS_01A()
        Module2.iniDS_01B()
        Module2.iniDS_J()


        dv_01A.Table = ds_01A.Tables("sv18_01A")
        dv_01B.Table = ds_01B.Tables("sv18_01B")
        dv_01J.Table = ds_01J.Tables("JAZMZN")

        RichTextBoxEx1.Text = ""
    End Sub


    ''' <summary>
    ''' Sums three groups of columns for the language currently filtered into dv_01B, over every
    ''' school in dv_01A, and stores them in column index of sumarA. For each school, only the first
    ''' dv_01B row with the same kodsko counts, because Exit For ends the inner scan. For example, a
    ''' matching row with P0100_02 = 3, P0200_02 = 2 and the other first-group fields 0 adds 5 to
    ''' pocZS.
    ''' </summary>
    Sub zosumujJazyk(ByVal index As Integer)
        Dim i As Integer
        Dim j As Integer

        Dim pocZS As Integer
        Dim pocZSALej As Integer
        Dim pocPrij As Integer

        pocZS = 0
        pocZSALej = 0
        pocPrij = 0

        ' Cost grows as schools times language rows, since each school rescans dv_01B.
        For i = 0 To dv_01A.Count - 1
            For j = 0 To dv_01B.Count - 1
                If dv_01B.Item(j).Item("kodsko") = dv_01A.Item(i).Item("kodsko") Then
                    pocZS += dv_01B.Item(j).Item("P0100_02") + dv_01B.Item(j).Item("P0100_05") + dv_01B.Item(j).Item("P0100_08") + dv_01B.Item(j).Item("P0100_11") +
                             dv_01B.Item(j).Item("P0200_02") + dv_01B.Item(j).Item("P0200_04") + dv_01B.Item(j).Item("P0200_06") + dv_01B.Item(j).Item("P0200_08") +
                             dv_01B.Item(j).Item("P0200_10") + dv_01B.Item(j).Item("P0200_12") + dv_01B.Item(j).Item("P0200_14")
                    pocZSALej += dv_01B.Item(j).Item("P0100_03") + dv_01B.Item(j).Item("P0100_06") + dv_01B.Item(j).Item("P0100_09") + dv_01B.Item(j).Item("P0100_12") +
                                 dv_01B.Item(j).Item("P0200_03") + dv_01B.Item(j).Item("P0200_05") + dv_01B.Item(j).Item("P0200_07") + dv_01B.Item(j).Item("P0200_09") +
                                 dv_01B.Item(j).Item("P0200_11") + dv_01B.Item(j).Item("P0200_13") + dv_01B.Item(j).Item("P0200_15")
                    pocPrij += dv_01B.Item(j).Item("P0100_04") + dv_01B.Item(j).Item("P0100_07") + dv_01B.Item(j).Item("P0100_10")
                    Exit For

                End If
            Next
        Next
        sumarA(1, index) = pocZS
        sumarA(2, index) = pocZSALej
        sumarA(3, index) = pocPrij

    End Sub

    ''' <summary>
    ''' Takes the independent count first and the attached count second. PadLeft right-aligns the
    ''' title lines to fixed widths so they sit centred, and the box columns match the widths 31,
    ''' 16, 22 and 22 used by urobRiadokA.
    ''' </summary>
    Sub urobHlavicku(pocSam As Object, pocPrid As Object)
        Dim ss As Integer
        ss = pocSam + pocPrid

        RichTextBoxEx1.Text += "Analytický výkaz o jazykovej škole".PadLeft(67) & vbNewLine & vbNewLine & "podľa stavu k 15. 09. 2024".PadLeft(64) & vbNewLine & vbNewLine & vbNewLine

        RichTextBoxEx1.Text += "Počet škôl celkom       :".PadLeft(63) & ss.ToString & vbNewLine & "Počet samostatných škôl :".PadLeft(63) & pocSam.ToString & vbNewLine &
                              "Počet pridružených škôl :".PadLeft(63) & pocPrid.ToString & vbNewLine & vbNewLine & vbNewLine & vbNewLine

        RichTextBoxEx1.Text += retKriteria & vbNewLine & vbNewLine

        RichTextBoxEx1.Text += " ──────────────────────────────────────────────────────────────────────────────────────────────" & vbNewLine
        RichTextBoxEx1.Text += "│                               │                │                      │                      │" & vbNewLine

        RichTextBoxEx1.Text += "│    Cudzí jazyk                │ Počet kurzov   │  Počet poslucháčov   │    Žiaci ZŠ a SŠ     │" & vbNewLine
        RichTextBoxEx1.Text += "│                               │                │                      │                      │" & vbNewLine
        RichTextBoxEx1.Text += " ──────────────────────────────────────────────────────────────────────────────────────────────" & vbNewLine

    End Sub
    Function urobRiadokA(iRow)

        ' PadRight does not truncate, so a label longer than 31 characters pushes its row's
        ' borders out of line.
        Return "│" & sumarA(0, iRow).PadRight(31) & "│" & sumarA(1, iRow).ToString.PadLeft(16) & "│" & sumarA(2, iRow).ToString.PadLeft(22) & "│" & sumarA(3, iRow).ToString.PadLeft(22) & "│"

    End Function

    Private Sub cmdVzhlad_Click(sender As Object, e As EventArgs) Handles cmdVzhlad.Click
        Try
            ' The same PageSettings object is reused on each call, so choices carry over for the
            ' form's lifetime. It is assigned back to the document whatever the dialog returns.
            PageSetupDialog1.PageSettings = NastavenieStrankyPreTlac

            PageSetupDialog1.ShowDialog()
            PrintDocument1.DefaultPageSettings = NastavenieStrankyPreTlac
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub

    Private Sub cmdTlac_Click(sender As Object, e As EventArgs) Handles cmdTlac.Click
        Try
            PrintDialog1.Document = PrintDocument1
            If PrintDialog1.ShowDialog = DialogResult.OK Then
                ' Mono's preview leaves its own controller on the document: without this a print after
                ' a preview never reaches the printer.
                PrintDocument1.PrintController = New StandardPrintController
                PrintDocument1.Print()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub PrintDocument1_PrintPage(sender As Object, e As Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Tell the RichTextBox control to print to the
        ' current page.
        m_nFirstCharOnPage = Me.RichTextBoxEx1.FormatRange(False, e, m_nFirstCharOnPage, RichTextBoxEx1.TextLength)

        ' Check If there are more pages To print
        If (m_nFirstCharOnPage < RichTextBoxEx1.TextLength) Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If

    End Sub

    Private Sub cmdNaspat_Click(sender As Object, e As EventArgs) Handles cmdNaspat.Click
        refreshAll()
        ' Setting DialogResult closes the form when it is shown modally.
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub refreshAll()

        RichTextBoxEx1.Text = ""
    End Sub

    Private Sub PrintDocument1_BeginPrint(sender As Object, e As Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Start at the beginning of the text
        m_nFirstCharOnPage = 0

    End Sub

End Class
