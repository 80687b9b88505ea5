Imports System.Data
Imports System.Data.OleDb
Imports System.Data.DataRow
Imports System.Drawing.Printing
Imports System.ComponentModel

Public Class jednotkovy
    ''' <summary>
    ''' One column per combo item, in the order the items were added, so CBKodsko_z.SelectedIndex
    ''' indexes it directly: row 0 holds the bare school code and row 1 the "code,name,street,town"
    ''' text shown in the list.
    ''' </summary>
    Dim poleCombo(,) As String
    ''' <summary>
    ''' Criteria text appended after the footer; urobWhere rebuilds it on each criteria report and
    ''' the code report empties it.
    ''' </summary>
    Dim retKriteria As String = ""
    ''' <summary>
    ''' Character index where the next printed page starts; BeginPrint sets it to 0 and each
    ''' PrintPage moves it forward.
    ''' </summary>
    Private m_nFirstCharOnPage As Integer
    ''' <summary>
    ''' Page settings object that the page-setup dialog edits and that is then copied to
    ''' PrintDocument1.
    ''' </summary>
    Private NastavenieStrankyPreTlac As New PageSettings
    Private tlacenyRetazec As String
    Dim ds_jednotkovy As New DataSet
    ''' <summary>
    ''' Schools (sv18_01A rows); the report, the combo handler and the code check each reset its
    ''' RowFilter, and the row builders read it by position.
    ''' </summary>
    Dim dv_01A As New DataView
    Dim dv_01A_vyb As New DataView
    ''' <summary>
    ''' Language rows (sv18_01B) of one school at a time, filtered by kodsko inside the report loop.
    ''' </summary>
    Dim dv_01B As New DataView
    ''' <summary>
    ''' Register rows, filtered by urobHlavickuO1 first to the associated school and then to the
    ''' school itself.
    ''' </summary>
    Dim dv_REG As New DataView
    Dim da_01A As New OleDbDataAdapter
    Dim da_01A_zos As New OleDbDataAdapter
    Dim da_01B As New OleDbDataAdapter
    Dim da_reg As New OleDbDataAdapter
    Dim da_reg_z As New OleDbDataAdapter
    ''' <summary>
    ''' Loads the data, then builds the combo list; iniDS_jednotkovy must run first because the loop
    ''' below walks the relation it creates.
    ''' </summary>
    Private Sub jednotkovy_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim re, r1 As DataRow()
        Dim n As Integer = -1
        Dim rel As DataRelation
        Dim i As Integer
        Dim dt_r As New DataTable
        iniDS_jednotkovy()
        iniDS_J()
        dt_r = ds_jednotkovy.Tables("sv18_01A")
        ' Starts with one empty column so that poleCombo(1, 0) exists even when no school is
        ' found, which is what the Len check below relies on.
        ReDim poleCombo(1, 0)
        ' For each sv18_01A row, GetParentRows returns the register rows with the same kodsko.
        ' Each match adds one column. A school code with a register row gives an item such as
        ' "code,name,street,town", with street before town, as CBKodsko_z shows it.
        For Each rel In dt_r.ParentRelations
            For Each v As DataRow In dt_r.Rows
                re = v.GetParentRows(rel)
                For i = 0 To re.Length - 1 Step 1
                    n = n + 1
                    ' Only the last dimension of a two-dimensional array can grow under ReDim
                    ' Preserve, which is why the columns, not the rows, count the items.
                    ReDim Preserve poleCombo(1, n)
                    poleCombo(0, n) = re(i).Item("kodsko")
                    poleCombo(1, n) = re(i).Item("kodsko") & "," & re(i).Item("nazovo") & "," & re(i).Item("adruli") & "," & re(i).Item("adrobe")
                Next
            Next
        Next
        CBKodsko_z.DataSource = Nothing
        CBKodsko_z.Items.Clear()
        ' With no schools, poleCombo(1, 0) is still Nothing and Len gives 0, so the combo stays
        ' empty instead of getting one blank item.
        If Len(poleCombo(1, 0)) <> 0 Then
            For i = 0 To UBound(poleCombo, 2) Step 1
                CBKodsko_z.Items.Add(poleCombo(1, i))
            Next
        End If
        CBKodsko_z.Refresh()
        RichTextBoxEx1.Text = ""
    End Sub
    Private Sub CBKodsko_z_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBKodsko_z.SelectedIndexChanged
        ' The combo's index maps straight to the poleCombo column because both were filled in the
        ' same loop order. Every combo code came from an sv18_01A row, so dv_01A(0) below has a
        ' row to read.
        TBkodsko.Text = poleCombo(0, CBKodsko_z.SelectedIndex)
        dv_01A.RowFilter = "kodsko='" & TBkodsko.Text & "'"
        TBIcrkoko.Text = dv_01A(0).Item("icrkoko")
        TBDruh.Text = dv_01A(0).Item("druhsk")
        TBzriadz.Text = dv_01A(0).Item("zriadz")
        TBFormaz.Text = dv_01A(0).Item("formaz")
        TBSamsko.Text = dv_01A(0).Item("samsko")
        ' kodskom is shown only for a school with samsko 0, in line with the header's meaning of
        ' 0; any other school leaves the box empty.
        If dv_01A(0).Item("samsko") = 0 Then TBKodskoPrid.Text = dv_01A(0).Item("kodskom") Else TBKodskoPrid.Text = ""
    End Sub
    ''' <summary>
    ''' Sets the row filters of dvNew_01A and dvNew_01B to the code typed in VyberKodsko_z.TBkodsko
    ''' and stores that code and the index that dodajIndexRow01A returns for it.
    ''' </summary>
    Public Sub otvorO1B_View(where)
        dvNew_01A.Table = ds_jednotkovy.Tables("sv18_01A")
        dvNew_01A.RowFilter = "kodsko='" & VyberKodsko_z.TBkodsko.Text & "'"
        dvNew_01B.Table = ds_jednotkovy.Tables("sv18_01B")
        dvNew_01B.RowFilter = "kodsko='" & VyberKodsko_z.TBkodsko.Text & "'"
        currentRecordIndex = dodajIndexRow01A(VyberKodsko_z.TBkodsko.Text)
        viewKodsko = VyberKodsko_z.TBkodsko.Text
    End Sub
    Private Sub TBkodsko_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TBkodsko.KeyPress
        ' Enter acts as Tab, so leaving the box this way runs TBkodsko_Validating at once.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
    Private Sub TBkodsko_Validating(sender As Object, e As CancelEventArgs) Handles TBkodsko.Validating
        Dim Msg As String
        Msg = "Kód školy sa nenašiel v číselníku"
        ' FindString matches from the start of an item, so the added comma stops a short code from
        ' matching a longer one. For example, "12" becomes "12," and does not match an item that
        ' starts "123,".
        If CBKodsko_z.FindString(TBkodsko.Text & ",") = -1 Then
            ' Cancelling keeps the focus in TBkodsko; the text is selected so that it can be typed
            ' over, and the error mark is what cmdUrobZostavu_Click checks later.
            e.Cancel = True
            TBkodsko.Focus()
            TBkodsko.Select(0, TBkodsko.Text.Length)
            ErrorProvider1.SetError(TBkodsko, Msg)
            Exit Sub
        End If
        dv_01A.RowFilter = "kodsko='" & TBkodsko.Text & "'"
        TBIcrkoko.Text = dv_01A(0).Item("icrkoko")
        TBDruh.Text = dv_01A(0).Item("druhsk")
        TBzriadz.Text = dv_01A(0).Item("zriadz")
        TBFormaz.Text = dv_01A(0).Item("formaz")
        TBSamsko.Text = dv_01A(0).Item("samsko")
        ' Unlike the combo handler, this fills TBKodskoPrid from kodskom whatever samsko holds.
        TBKodskoPrid.Text = dv_01A(0).Item("kodskom")
        e.Cancel = False
        ErrorProvider1.SetError(TBkodsko, Nothing)
    End Sub
    Private Sub cmdUrobZostavu_Click(sender As Object, e As EventArgs) Handles cmdUrobZostavu.Click
        Dim obj As Control
        Dim where, riadok, kontrolny_S As String
        Dim x, ii, y As Integer
        RichTextBoxEx1.WordWrap = False
        RichTextBoxEx1.ScrollBars = RichTextBoxScrollBars.ForcedBoth
        RichTextBoxEx1.Text = ""

        PrintPreviewDialog1.WindowState = FormWindowState.Maximized
        ' Code mode needs a non-empty code and no error mark on any TextBox. For Each over
        ' Me.Controls sees only the form's direct children.
        If rbPodlaKodu.Checked = True Then
            If TBkodsko.TextLength <> 0 Then
                For Each obj In Me.Controls
                    If TypeOf (obj) Is TextBox Then
                        If ErrorProvider1.GetError(obj) <> "" Then
                            MessageBox.Show("Musí byť zadaný správny kód školy !", "Chyba", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If
                    End If
                Next
            Else
                MessageBox.Show("Musí byť zadaný správny kód školy !", "Chyba", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            Console.WriteLine("KUKUKUK")
            dv_01A.RowFilter = "kodsko='" & TBkodsko.Text & "'"
            ' A report by code lists no criteria, whatever an earlier report by criteria left here.
            retKriteria = ""
            Console.WriteLine("KUKUKUK")
        Else
            ' Criteria mode takes its filter from kriteria_j.txt. An empty result, which also
            ' covers a missing file or an empty line in it, stops the report.
            where = urobWhere()
            If Len(where) <> 0 Then
                dv_01A.RowFilter = where
            Else
                MessageBox.Show("Súbor kritérií je prázdny, zostavu nebolo možné vytvoriť !", "Chyba", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        End If
        Console.WriteLine("KUKUKUK")
        If dv_01A.Count = 0 Then
            MessageBox.Show("Zvoleným kritériám nezodpovedajú žiadne školy !", "Oznam", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Console.WriteLine("KUKUKUK")
        ' x indexes the filtered dv_01A. Column position 2 is used as the school's code both for
        ' the header and for the dv_01B filter.
        For x = 0 To dv_01A.Count - 1 Step 1
            Console.WriteLine("KUKUKUK")
            Console.WriteLine(dv_01A(x).Item("kodskom") & ",")
            Console.WriteLine(dv_01A(x).Item("icrkoko") & ",")
            Console.WriteLine(dv_01A(x).Item("zriadz") & ",")
            Console.WriteLine(dv_01A(x).Item("samsko") & ",")
            urobHlavickuO1(dv_01A(x).Item(2), dv_01A(x).Item("kodskom"), dv_01A(x).Item("icrkoko"), dv_01A(x).Item("zriadz"), dv_01A(x).Item("samsko"))
            Console.WriteLine("KUKUKUK")
            ' dv_01B must be filtered to this school before the loops below, because urobRiadokO1,
            ' urobRiadokO2 and jeO1O2Plne all read dv_01B by position.
            dv_01B.RowFilter = "kodsko='" & dv_01A(x).Item(2) & "'"
            Console.WriteLine("KUKUKUK")
            ii = 0
            For y = 0 To dv_01B.Count - 1 Step 1
                If jeO1O2Plne(y, 4, 14) Then
                    ii = ii + 1
                    riadok = urobRiadokO1(y)
                    RichTextBoxEx1.Text += riadok & vbCrLf
                End If
            Next
            Console.WriteLine("KUKUKUKYYYYYYY")
            ' The totals row comes from the school's own dv_01A row x, not from adding the printed
            ' language rows.
            riadok = urobRiadokKSO1(x)
            RichTextBoxEx1.Text += riadok & vbCrLf

            RichTextBoxEx1.Text += " ─────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────" & vbCrLf & vbCrLf & vbCrLf

            ii = 0
            urobHlavickuO2()
            For y = 0 To dv_01B.Count - 1 Step 1
                ' Section II uses the same rows but tests columns 15 to 28, so a language can
                ' appear in one section and not the other.
                If jeO1O2Plne(y, 15, 28) Then
                    ii = ii + 1
                    riadok = urobRiadokO2(y)
                    RichTextBoxEx1.Text += riadok & vbCrLf
                End If
            Next
            riadok = urobRiadokKSO2(x)
            RichTextBoxEx1.Text += riadok & vbCrLf

            RichTextBoxEx1.Text += " ─────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────" & vbCrLf & vbCrLf & vbCrLf

            urobO3(x)
        Next

        ' The footer and the criteria list are appended once, after the last school.
        urobPaticku()
        RichTextBoxEx1.Text += retKriteria
        ' The same text goes to the preview, which prints it page by page through
        ' PrintDocument1_PrintPage.
        tlacenyRetazec = RichTextBoxEx1.Text
        PrintPreviewDialog1.Document = PrintDocument1
        PrintPreviewDialog1.PrintPreviewControl.Document = PrintDocument1
        PrintPreviewDialog1.PrintPreviewControl.AutoZoom = True
        PrintPreviewDialog1.PrintPreviewControl.Zoom = 1.5
        ' One row and one column of pages make the preview show a single page at a time.
        PrintPreviewDialog1.PrintPreviewControl.Rows = 1
        PrintPreviewDialog1.PrintPreviewControl.Columns = 1
        PrintPreviewDialog1.PrintPreviewControl.InvalidatePreview()
        PrintPreviewDialog1.ShowDialog()
    End Sub
    ''' <summary>
    ''' Builds the same report as cmdUrobZostavu_Click without the console lines. In code mode it
    ''' keeps retKriteria as the last urobWhere call left it, so that list still follows the footer.
    ''' </summary>
    Private Sub cmdUrobZostavu_pov__Click(sender As Object, e As EventArgs)
        Dim obj As Control
        Dim where, riadok, kontrolny_S As String
        Dim x, ii, y As Integer
        RichTextBoxEx1.WordWrap = False
        RichTextBoxEx1.ScrollBars = RichTextBoxScrollBars.ForcedBoth
        RichTextBoxEx1.Text = ""

        PrintPreviewDialog1.WindowState = FormWindowState.Maximized
        If rbPodlaKodu.Checked = True Then
            If TBkodsko.TextLength <> 0 Then
                For Each obj In Me.Controls
                    If TypeOf (obj) Is TextBox Then
                        If ErrorProvider1.GetError(obj) <> "" Then
                            MessageBox.Show("Musí byť zadaný správny kód školy !", "Chyba", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If
                    End If
                Next
            Else
                MessageBox.Show("Musí byť zadaný správny kód školy !", "Chyba", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            dv_01A.RowFilter = "kodsko='" & TBkodsko.Text & "'"
        Else
            where = urobWhere()
            If Len(where) <> 0 Then
                dv_01A.RowFilter = where
            Else
                MessageBox.Show("Súbor kritérií je prázdny, zostavu nebolo možné vytvoriť !", "Chyba", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        End If

        If dv_01A.Count = 0 Then
            MessageBox.Show("Zvoleným kritériám nezodpovedajú žiadne školy !", "Oznam", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        For x = 0 To dv_01A.Count - 1 Step 1
            urobHlavickuO1(dv_01A(x).Item(2), dv_01A(x).Item("kodskom"), dv_01A(x).Item("icrkoko"), dv_01A(x).Item("zriadz"), dv_01A(x).Item("samsko"))
            dv_01B.RowFilter = "kodsko='" & dv_01A(x).Item(2) & "'"
            ii = 0
            For y = 0 To dv_01B.Count - 1 Step 1
                If jeO1O2Plne(y, 4, 14) Then
                    ii = ii + 1
                    riadok = urobRiadokO1(y)
                    RichTextBoxEx1.Text += riadok & vbCrLf
                End If
            Next
            riadok = urobRiadokKSO1(x)
            RichTextBoxEx1.Text += riadok & vbCrLf

            RichTextBoxEx1.Text += " ─────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────" & vbCrLf & vbCrLf & vbCrLf

            ii = 0
            urobHlavickuO2()
            For y = 0 To dv_01B.Count - 1 Step 1
                If jeO1O2Plne(y, 15, 28) Then
                    ii = ii + 1
                    riadok = urobRiadokO2(y)
                    RichTextBoxEx1.Text += riadok & vbCrLf
                End If
            Next
            riadok = urobRiadokKSO2(x)
            RichTextBoxEx1.Text += riadok & vbCrLf

            RichTextBoxEx1.Text += " ─────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────" & vbCrLf & vbCrLf & vbCrLf

            urobO3(x)
        Next

        urobPaticku()
        RichTextBoxEx1.Text += retKriteria
        tlacenyRetazec = RichTextBoxEx1.Text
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
    ''' Appends the signature and contact block once, at the end of the whole report.
    ''' </summary>
    Sub urobPaticku()
        RichTextBoxEx1.Text += "Odoslané dňa                  Pečiatka                       Podpis vedúceho                       Výkaz zostavil ..................................." & vbCrLf &
            "                                                             spravodajskej jednotky" & vbCrLf &
            "                                                                                                   Telefón .......................Klapka ............" & vbCrLf & vbCrLf &
            ".............                                                                                      Email   ..........................................."
    End Sub
    Sub urobHlavickuO1(kodsko, kodskom, icrkoko, zriadz, samsko)
        Dim fontKS As New Font(RichTextBoxEx1.Font.ToString, 6, FontStyle.Bold)
        Dim fontSSR As New Font("Courier", 6, FontStyle.Regular)
        Dim fontN = New Font("Courier", 9, FontStyle.Bold)
        Dim fontD = New Font("Courier", 8, FontStyle.Regular)
        Dim fontZ = New Font("Courier", 9, FontStyle.Regular)
        Dim ret_pridruz As String
        Dim ram1 As String = " ─────────────────────────────────── "
        Dim ram2 As String = "│          Škol(MŠ SR) 18 - 01      │"
        Dim ram3 As String = "│  Rok  │mes│ Identifikačné   │ okr.│"
        Dim ram4 As String = "│       │iac│  č.organizácie  │     │"
        Dim ram5 As String = "│2│0│2│4│0│9│ │ │ │ │ │ │ │ │ │ │ │ │"
        Dim ram5_r As String = "│ Druh│  Prevá- │ x/  │ x/ 0 = JŠ ako súčasť ZŠ alebo SŠ"
        Dim ram8_r As String = "│školy│  dzkár  │     │    1 = samostatná               "
        Dim ram6 As String = "│8│1│3│         │     │"
        Dim ram7 As String = " ───────────────────── "
        Dim i As Integer = 1
        Dim cifry(8) As String

        ' Splits the code into single characters so that each one fills its own boxed cell in
        ' ram5.
        For i = 0 To 8 Step 1
            cifry(i) = kodsko.substring(i, 1)
        Next

        ' Fills the empty cells of the ram5 template with the nine code characters and the first
        ' three icrkoko characters, after its fixed leading cells.
        ram5 = "│2│0│2│4│0│9│" & cifry(0) & "│" & cifry(1) & "│" & cifry(2) & "│" & cifry(3) & "│" & cifry(4) & "│" & cifry(5) & "│" & cifry(6) & "│" & cifry(7) & "│" & cifry(8) & "│" &
            icrkoko.substring(0, 1) & "│" & icrkoko.substring(1, 1) & "│" & icrkoko.substring(2, 1) & "│"

        ' The prevádzkár and samsko values go into the cells under the "Prevá-dzkár" and "x/"
        ' heads of ram5_r.
        ram6 = "│8│1│3│    " & zriadz & "    │  " & samsko & "  │"

        ' PadLeft(138) right-aligns each box line so that its right edge sits at column 138;
        ' PadRight and PadLeft never truncate, so a text longer than its width stays as it is.
        RichTextBoxEx1.Text += ("Ministerstvo školstva, výskumu, vývoja a mládeže SR".PadRight(21) + ram1.PadLeft(90) + vbCrLf +
            ram2.PadLeft(138) + vbCrLf +
            ram1.PadLeft(138) + vbCrLf +
            ram3.PadLeft(138) + vbCrLf +
            ram4.PadLeft(138) + vbCrLf +
            ram1.PadLeft(138) + vbCrLf +
            ram5.PadLeft(138) + vbCrLf +
            ram1.PadLeft(138) + vbCrLf +
            "Za ochranu dôverných údajov".PadRight(45) + ram5_r.PadLeft(112) + vbCrLf +
            "zodpovedá MŠVVM SR.".PadRight(45) + ram8_r.PadLeft(112) + vbCrLf +
            "Riaditeľstvo školy odošle výkaz do 20.09.2024".PadRight(41) + ram7.PadLeft(79) + vbCrLf +
            " 2 x príslušnému RÚŠS".PadRight(45) + ram6.PadLeft(79) + vbCrLf + ram7.PadLeft(124) + vbCrLf + vbCrLf + vbCrLf)
        RichTextBoxEx1.Text += ("  Výkaz o jazykovej škole  ".PadLeft(85) + vbCrLf + vbCrLf +
            " podľa stavu k 15. 09. 2024".PadLeft(85) + vbCrLf + vbCrLf + vbCrLf)


        ' For a school with samsko 0 the associated school (kodskom) is looked up first. dv_REG is
        ' shared, so this lookup has to come before the filter below resets the view to the school
        ' itself. Otherwise ret_pridruz stays Nothing and prints as empty.
        If samsko = 0 Then
            dv_REG.RowFilter = "kodsko='" & kodskom & "'"
            ' dv_REG(0) throws if kodskom has no register row.
            ret_pridruz = dv_REG(0).Item("nazovo") & ", " & dv_REG(0).Item("adrobe") & ", " & dv_REG(0).Item("adruli") & ", " & dv_REG(0).Item("psc")
        End If
        dv_REG.RowFilter = "kodsko='" & kodsko & "'"
        RichTextBoxEx1.Text += ("                            NÁZOV  :" & dv_REG(0).Item("nazovo") & vbCrLf & vbCrLf &
            "                            MIESTO :" & dv_REG(0).Item("adrobe") & "      PSČ  : " & dv_REG(0).Item("psc") & vbCrLf & vbCrLf &
            "                            ULICA  :" & dv_REG(0).Item("adruli") & vbCrLf & vbCrLf &
            "                            PRIDRUŽENÁ k (názov a adresa školy) :" & ret_pridruz & vbCrLf & vbCrLf & vbCrLf & vbCrLf)
        ' The column numbers 1 to 12 under this head match the 0100 code and the eleven cells that
        ' urobRiadokO1 and urobRiadokKSO1 write.
        RichTextBoxEx1.Text += ("I. Poslucháči podľa jazyka a stupňa náročnosti jazykového vzdelania" & vbCrLf)
        RichTextBoxEx1.Text += (" ─────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────" & vbCrLf)
        RichTextBoxEx1.Text += ("│                               │       │    Základné kurzy A1 - A2   │     Stredné kurzy B1 - B2   │    Vyššie kurzy B2 - C1     │Špecializovaný kurz│" & vbCrLf)
        RichTextBoxEx1.Text += ("│                               │       │─────────────────────────────│─────────────────────────────│─────────────────────────────│  pre absolventov  │" & vbCrLf)
        RichTextBoxEx1.Text += ("│          Cudzí                │ I.r.  │ počet   │    poslucháči     │ počet   │    poslucháči     │  počet  │     poslucháči    │  stredných škôl   │" & vbCrLf)
        RichTextBoxEx1.Text += ("│                               │       │         │───────────────────│         │───────────────────│         │───────────────────│───────────────────│" & vbCrLf)
        RichTextBoxEx1.Text += ("│          jazyk                │       │ kurzov  │  spolu  │z toho ž.│ kurzov  │  spolu  │z toho ž.│  kurzov │  spolu  │z toho ž.│         │         │" & vbCrLf)
        RichTextBoxEx1.Text += ("│                               │       │         │         │ ZŠ a SŠ │         │         │ ZŠ a SŠ │         │         │ ZŠ a SŠ │ kurzy   │posluch. │" & vbCrLf)
        RichTextBoxEx1.Text += ("│───────────────────────────────│───────│─────────│─────────│─────────│─────────│─────────│─────────│─────────│─────────│─────────│─────────│─────────│" & vbCrLf)
        RichTextBoxEx1.Text += ("│             a                 │  1    │    2    │    3    │    4    │    5    │    6    │   7     │    8    │    9    │   10    │   11    │   12    │" & vbCrLf)
        RichTextBoxEx1.Text += (" ─────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────" & vbCrLf)
    End Sub
    ''' <summary>
    ''' Appends the section II column heads; cells 2 to 15 match the fourteen 7-wide values of
    ''' urobRiadokO2 and urobRiadokKSO2.
    ''' </summary>
    Sub urobHlavickuO2()
        RichTextBoxEx1.Text += ("II. Poslucháči v konverzačných a prípravných kurzoch podľa jazyka" & vbCrLf)
        RichTextBoxEx1.Text += (" ─────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────" & vbCrLf)
        RichTextBoxEx1.Text += ("│                               │     │   Konverz. kurzy nadväzuj. na │           Prípravné kurzy na štátne jazykové skúšky           │               │" & vbCrLf)
        RichTextBoxEx1.Text += ("│                               │     │───────────────────────────────│───────────────────────────────────────────────────────────────│ Špeciálny kurz│" & vbCrLf)
        RichTextBoxEx1.Text += ("│          Cudzí                │I.r. │základné kurzy │stredné kurzy  │  základné B2  │  odborné C1   │  všeobecné C1 │ špeciálne C2  │               │" & vbCrLf)
        RichTextBoxEx1.Text += ("│                               │     │───────────────│───────────────│───────────────│───────────────│───────────────│───────────────│───────────────│" & vbCrLf)
        RichTextBoxEx1.Text += ("│          jazyk                │     │ kurzy │poslu- │ kurzy │poslu- │ kurzy │poslu- │ kurzy │poslu- │ kurzy │poslu- │ kurzy │poslu- │ kurzy │poslu- │" & vbCrLf)
        RichTextBoxEx1.Text += ("│                               │     │       │cháči  │       │cháči  │       │cháči  │       │cháči  │       │cháči  │       │cháči  │       │cháči  │" & vbCrLf)
        RichTextBoxEx1.Text += ("│───────────────────────────────│─────│───────│───────│───────│───────│───────│───────│───────│───────│───────│───────│───────│───────│───────│───────│" & vbCrLf)
        RichTextBoxEx1.Text += ("│             a                 │ 1   │   2   │   3   │   4   │  5    │  6    │  7    │  8    │   9   │ 10    │ 11    │  12   │ 13    │ 14    │ 15    │" & vbCrLf)
        RichTextBoxEx1.Text += (" ─────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────────" & vbCrLf)
    End Sub

    ''' <summary>
    ''' iRow indexes the currently filtered dv_01B. The language text comes from dajTextJazyka for
    ''' column 2. Every language row carries the line code 0100. Columns 4 to 14 are each
    ''' right-aligned to width 9, so 12 becomes "       12", which fits the 9-wide header cells.
    ''' </summary>
    Function urobRiadokO1(iRow)
        Dim ret, jazyk As String
        jazyk = dajTextJazyka(dv_01B(iRow).Item(2))
        ret = "│" & jazyk.PadRight(31) & "│  0100 │" & dv_01B(iRow).Item(4).ToString.PadLeft(9) & "│" & dv_01B(iRow).Item(5).ToString.PadLeft(9) & "│" & dv_01B(iRow).Item(6).ToString.PadLeft(9) & "│" &
        dv_01B(iRow).Item(7).ToString.PadLeft(9) & "│" & dv_01B(iRow).Item(8).ToString.PadLeft(9) & "│" & dv_01B(iRow).Item(9).ToString.PadLeft(9) & "│" & dv_01B(iRow).Item(10).ToString.PadLeft(9) & "│" &
        dv_01B(iRow).Item(11).ToString.PadLeft(9) & "│" & dv_01B(iRow).Item(12).ToString.PadLeft(9) & "│" & dv_01B(iRow).Item(13).ToString.PadLeft(9) & "│" & dv_01B(iRow).Item(14).ToString.PadLeft(9) & "│"
        Return ret
    End Function
    ''' <summary>
    ''' iRow indexes dv_01A, not dv_01B, and the totals are taken from that school's columns 9 to
    ''' 19, eleven cells like a language row.
    ''' </summary>
    Function urobRiadokKSO1(iRow)
        Dim ret As String
        ret = "│" & "Spolu (0101 až 0110)".PadRight(31) & "│  0100 │" & dv_01A(iRow).Item(9).ToString.PadLeft(9) & "│" & dv_01A(iRow).Item(10).ToString.PadLeft(9) & "│" & dv_01A(iRow).Item(11).ToString.PadLeft(9) & "│" &
        dv_01A(iRow).Item(12).ToString.PadLeft(9) & "│" & dv_01A(iRow).Item(13).ToString.PadLeft(9) & "│" & dv_01A(iRow).Item(14).ToString.PadLeft(9) & "│" & dv_01A(iRow).Item(15).ToString.PadLeft(9) & "│" &
        dv_01A(iRow).Item(16).ToString.PadLeft(9) & "│" & dv_01A(iRow).Item(17).ToString.PadLeft(9) & "│" & dv_01A(iRow).Item(18).ToString.PadLeft(9) & "│" & dv_01A(iRow).Item(19).ToString.PadLeft(9) & "│"

        Return ret
    End Function
    ''' <summary>
    ''' Same layout as urobRiadokO1 with dv_01B columns 15 to 28, fourteen values at width 7.
    ''' </summary>
    Function urobRiadokO2(iRow)
        Dim ret, jazyk As String
        jazyk = dajTextJazyka(dv_01B(iRow).Item(2))
        ret = "│" & jazyk.PadRight(31) & "│ 0200│" & dv_01B(iRow).Item(15).ToString.PadLeft(7) & "│" & dv_01B(iRow).Item(16).ToString.PadLeft(7) & "│" & dv_01B(iRow).Item(17).ToString.PadLeft(7) & "│" &
        dv_01B(iRow).Item(18).ToString.PadLeft(7) & "│" & dv_01B(iRow).Item(19).ToString.PadLeft(7) & "│" & dv_01B(iRow).Item(20).ToString.PadLeft(7) & "│" & dv_01B(iRow).Item(21).ToString.PadLeft(7) & "│" &
        dv_01B(iRow).Item(22).ToString.PadLeft(7) & "│" & dv_01B(iRow).Item(23).ToString.PadLeft(7) & "│" & dv_01B(iRow).Item(24).ToString.PadLeft(7) & "│" & dv_01B(iRow).Item(25).ToString.PadLeft(7) & "│" &
        dv_01B(iRow).Item(26).ToString.PadLeft(7) & "│" & dv_01B(iRow).Item(27).ToString.PadLeft(7) & "│" & dv_01B(iRow).Item(28).ToString.PadLeft(7) & "│"

        Return ret
    End Function
    ''' <summary>
    ''' Section II totals from dv_01A columns 20 to 33, printed on line code 0216.
    ''' </summary>
    Function urobRiadokKSO2(iRow)
        Dim ret As String
        ret = "│" & "Spolu (0201 až 0210)".PadRight(31) & "│ 0216│" & dv_01A(iRow).Item(20).ToString.PadLeft(7) & "│" & dv_01A(iRow).Item(21).ToString.PadLeft(7) & "│" & dv_01A(iRow).Item(22).ToString.PadLeft(7) & "│" &
        dv_01A(iRow).Item(23).ToString.PadLeft(7) & "│" & dv_01A(iRow).Item(24).ToString.PadLeft(7) & "│" & dv_01A(iRow).Item(25).ToString.PadLeft(7) & "│" & dv_01A(iRow).Item(26).ToString.PadLeft(7) & "│" &
        dv_01A(iRow).Item(27).ToString.PadLeft(7) & "│" & dv_01A(iRow).Item(28).ToString.PadLeft(7) & "│" & dv_01A(iRow).Item(29).ToString.PadLeft(7) & "│" & dv_01A(iRow).Item(30).ToString.PadLeft(7) & "│" &
        dv_01A(iRow).Item(31).ToString.PadLeft(7) & "│" & dv_01A(iRow).Item(32).ToString.PadLeft(7) & "│" & dv_01A(iRow).Item(33).ToString.PadLeft(7) & "│"

        Return ret
    End Function
    ''' <summary>
    ''' Writes sections III and IV side by side for dv_01A row iRow. Each section III line is padded
    ''' to 73 characters so that section IV starts at the same column on every line. Section III
    ''' reads columns 34 to 38 with its check sum in 39; section IV reads columns 40 to 45.
    ''' </summary>
    Function urobO3(iRow)
        Dim ret As String
        RichTextBoxEx1.Text += "III. Poslucháči".PadRight(73) + "IV. Evidenčný počet učiteľov (fyzické osoby)" & vbCrLf
        RichTextBoxEx1.Text += " ───────────────────────────────────────────────────────────────────".PadRight(73) + " ──────────────────────────────────────────────────────────────────────────" & vbCrLf
        RichTextBoxEx1.Text += "│                                                     │ I.r. │Spolu │".PadRight(73) + "│                                                     │ I.r. │Spolu │ženy  │" & vbCrLf
        RichTextBoxEx1.Text += "│ ────────────────────────────────────────────────────│──────│──────│".PadRight(73) + "│─────────────────────────────────────────────────────│──────│──────│──────│" & vbCrLf
        RichTextBoxEx1.Text += "│                         a                           │ 1    │  2   │".PadRight(73) + "│                         a                           │ 1    │  2   │ 3    │" & vbCrLf
        RichTextBoxEx1.Text += "│─────────────────────────────────────────────────────│──────│──────│".PadRight(73) + "│─────────────────────────────────────────────────────│──────│──────│──────│" & vbCrLf
        ' Each ret is one section III row; it is padded to 73 before the matching section IV text
        ' is joined to it.
        ret = "│        Počet poslucháčov,          │ základnú       │0301  │" & dv_01A(iRow).Item(34).ToString.PadLeft(6) & "│"
        RichTextBoxEx1.Text += ret.PadRight(73) + "│Učitelia │na ustanovený pracovný čas(plný úväzok)    │0401  │" & dv_01A(iRow).Item(40).ToString.PadLeft(6) & "│" & dv_01A(iRow).Item(41).ToString.PadLeft(6) & "│" & vbCrLf
        ret = "│         ktorí v minulom            │ odbornú        │0302  │" & dv_01A(iRow).Item(35).ToString.PadLeft(6) & "│"
        RichTextBoxEx1.Text += ret.PadRight(73) + "│         │na kratší pracovný čas                     │0402  │" & dv_01A(iRow).Item(42).ToString.PadLeft(6) & "│" & dv_01A(iRow).Item(43).ToString.PadLeft(6) & "│" & vbCrLf
        ret = "│      školskom roku zložili         │ všeobecnú      │0303  │" & dv_01A(iRow).Item(36).ToString.PadLeft(6) & "│"
        RichTextBoxEx1.Text += ret.PadRight(73) + " ──────────────────────────────────────────────────────────────────────────│" & vbCrLf
        ret = "│      štátnu jazykovú skúšku        │ špeciálnu      │0304  │" & dv_01A(iRow).Item(37).ToString.PadLeft(6) & "│"
        RichTextBoxEx1.Text += ret.PadRight(73) + "│ Kontrolný súčet (0401 až 0402)                      │0416  │" & dv_01A(iRow).Item(44).ToString.PadLeft(6) & "│" & dv_01A(iRow).Item(45).ToString.PadLeft(6) & "│" & vbCrLf
        RichTextBoxEx1.Text += "│─────────────────────────────────────────────────────│──────│──────│".PadRight(73) + " ──────────────────────────────────────────────────────────────────────────" & vbCrLf

        ' From here on only section III has lines, so nothing is padded or appended on the right.
        RichTextBoxEx1.Text += "│  Počet vydaných osvedčení o ukončení kurzov         │0305  │" & dv_01A(iRow).Item(38).ToString.PadLeft(6) & "│" & vbCrLf
        RichTextBoxEx1.Text += "│─────────────────────────────────────────────────────│──────│──────│" & vbCrLf
        RichTextBoxEx1.Text += "│  Kontrolný súčet (0301 až 0305)                     │0316  │" & dv_01A(iRow).Item(39).ToString.PadLeft(6) & "│" & vbCrLf
        RichTextBoxEx1.Text += " ───────────────────────────────────────────────────────────────────" & vbCrLf & vbCrLf & vbCrLf
    End Function
    ''' <summary>
    ''' Writes section IV alone, with the same dv_01A columns 40 to 45 that urobO3 places beside
    ''' section III.
    ''' </summary>
    Function urobO4(iRow)
        Dim ret As String
        RichTextBoxEx1.Text += "IV. Evidenčný počet učiteľov (fyzické osoby)" & vbCrLf
        RichTextBoxEx1.Text += " ──────────────────────────────────────────────────────────────────────────" & vbCrLf
        RichTextBoxEx1.Text += "│                                                     │ I.r. │Spolu │ženy  │" & vbCrLf
        RichTextBoxEx1.Text += "│─────────────────────────────────────────────────────│──────│──────│──────│" & vbCrLf
        RichTextBoxEx1.Text += "│                         a                           │ 1    │  2   │ 3    │" & vbCrLf
        RichTextBoxEx1.Text += "│─────────────────────────────────────────────────────│──────│──────│──────│" & vbCrLf
        RichTextBoxEx1.Text += "│Učitelia │na ustanovený pracovný čas(plný úväzok)    │0401  │" & dv_01A(iRow).Item(40).ToString.PadLeft(6) & "│" & dv_01A(iRow).Item(41).ToString.PadLeft(6) & "│" & vbCrLf
        RichTextBoxEx1.Text += "│         │na kratší pracovný čas                     │0402  │" & dv_01A(iRow).Item(42).ToString.PadLeft(6) & "│" & dv_01A(iRow).Item(43).ToString.PadLeft(6) & "│" & vbCrLf
        RichTextBoxEx1.Text += " ──────────────────────────────────────────────────────────────────────────│" & vbCrLf
        RichTextBoxEx1.Text += "│ Kontrolný súčet (0401 až 0402)                      │0416  │" & dv_01A(iRow).Item(44).ToString.PadLeft(6) & "│" & dv_01A(iRow).Item(45).ToString.PadLeft(6) & "│" & vbCrLf
        RichTextBoxEx1.Text += " ──────────────────────────────────────────────────────────────────────────" & vbCrLf
    End Function
    Sub urobIneFonty()
        Dim fontKS As New Font("Courier", 6, FontStyle.Bold)
        Dim fontSSR As New Font("Courier", 6, FontStyle.Regular)
        Dim fontN = New Font("Courier", 9, FontStyle.Bold)
        Dim fontD = New Font("Courier", 8, FontStyle.Regular)
        Dim fontZ = New Font("Courier", 9, FontStyle.Regular)
        Dim ret As String
        Dim i As Integer
        ' RichTextBox.Find selects the matched text and returns its start, which is written back
        ' to SelectionStart, so SelectionFont applies to that match.
        RichTextBoxEx1.SelectionStart = RichTextBoxEx1.Find("inisterstvo školstva SR") 'urcuje poziciu tlace'
        RichTextBoxEx1.SelectionFont = fontKS
        ' i starts at 0 and rises by 2 on each pass that passes the test, so it takes 0, 2, 4 up
        ' to 24: the first 13 lines get fontSSR, and after that i only grows by 1 and fails the i
        ' <= 25 test.
        For Each ret In RichTextBoxEx1.Lines
            If i <> 1 And i <= 25 Then
                RichTextBoxEx1.SelectionStart = RichTextBoxEx1.Find(ret)
                RichTextBoxEx1.SelectionFont = fontSSR
                i = i + 1
            End If
            i = i + 1
        Next

        RichTextBoxEx1.SelectionStart = RichTextBoxEx1.Find("  Výkaz o jazykovej škole  ")
        RichTextBoxEx1.SelectionFont = fontN
        RichTextBoxEx1.SelectionStart = RichTextBoxEx1.Find(" podľa stavu k 15. 09. 2024")
        RichTextBoxEx1.SelectionFont = fontN
        RichTextBoxEx1.SelectionStart = RichTextBoxEx1.Find("        Názov  .....................................................................                                 ")
        RichTextBoxEx1.SelectionFont = fontN
        RichTextBoxEx1.SelectionStart = RichTextBoxEx1.Find("        Miesto ........................................................PSČ .........                                 ")
        RichTextBoxEx1.SelectionFont = fontN
        RichTextBoxEx1.SelectionStart = RichTextBoxEx1.Find("        Ulica.......................................................................                                 ")
        RichTextBoxEx1.SelectionFont = fontN
        RichTextBoxEx1.SelectionStart = RichTextBoxEx1.Find("        Pridružená k (názov a adresa školy)..........................................................................")
        RichTextBoxEx1.SelectionFont = fontN
        RichTextBoxEx1.SelectionStart = RichTextBoxEx1.Find("I. Poslucháči podľa jazyka a stupňa náročnosti jazykového vzdelania")
        RichTextBoxEx1.SelectionFont = fontN
    End Sub
    ''' <summary>
    ''' Replaces the whole text with an older header layout, not appending to it. ram1 and ram2
    ''' build the year, month, ID and district cells centred with doStredu.
    ''' </summary>
    Sub urobHlavicku2(kodsko)
        Dim fontKS As New Font("Courier", 6, FontStyle.Bold)
        Dim fontSSR As New Font("Courier", 6, FontStyle.Bold)
        Dim fontN = New Font("Courier", 9, FontStyle.Bold)
        Dim fontD = New Font("Courier", 8, FontStyle.Regular)
        Dim fontZ = New Font("Courier", 9, FontStyle.Regular)
        Dim ret As String
        Dim rams As String() = New String() {"─────────────────────────────", "Škol(MŠ SR) 18 - 01", "─────────────────────────────", "Rok  │ Mes │       Identifikačné         │  Okres  │", "│        │iac  │    číslo organizácie        │         │"}
        Dim ram1 As String = "│" & doStredu("Rok", 6) & "│" & doStredu("mes", 5) & "│" & doStredu("Identifikačné", 20) & "│" & doStredu("Okres", 7) & "│"
        Dim ram2 As String = "│" & "│".PadLeft(6) & "│" & doStredu("iac", 5) & "│" & doStredu("číslo organizácie", 20) & "│" & "│".PadLeft(7)
        Dim riadok As Integer = 1
        RichTextBoxEx1.WordWrap = False
        RichTextBoxEx1.ScrollBars = RichTextBoxScrollBars.ForcedBoth
        RichTextBoxEx1.Text = ("Ministerstvo školstva,výskumu, vývoja a mládeže SR".PadRight(21) + rams(0).PadLeft(97) + vbCrLf +
            "Registrované ŠÚ SR".PadRight(45) + rams(1).PadLeft(100) + vbCrLf +
            "č. Vk. 342/2014 z 12.12.2013".PadRight(45) + rams(2).PadLeft(100) + vbCrLf +
            "V rámci Programu štátnych štatistických".PadRight(45) + ram1.PadLeft(100) + vbCrLf +
            "zisťovaní schváleného na roky 2012-2014.".PadRight(45) + ram2.PadLeft(100) + vbCrLf +
            "Ochranu dôverných údajov upravuje" + vbCrLf +
            "zákon č. 540/2001 Z.z. o štátnej štatistike".PadRight(45) + vbCrLf +
            "v znení neskorších predpisov." + vbCrLf +
            "Za ochranu dôverných údajov".PadRight(45) + vbCrLf +
            "zodpovedá MŠVVM SR." + vbCrLf +
            "Riaditeľstvo školy odošle výkaz do 20.09.2024" + vbCrLf +
            " 2 x príslušnému RÚŠS".PadRight(45))

        RichTextBoxEx1.SelectionStart = RichTextBoxEx1.Find("Ministerstvo školstva,výskumu, vývoja a mládeže SR") 'urcuje poziciu tlace'
        RichTextBoxEx1.SelectionFont = fontKS

        For Each ret In RichTextBoxEx1.Lines
            If riadok <> 1 Then
                RichTextBoxEx1.SelectionStart = RichTextBoxEx1.Find(ret)
                RichTextBoxEx1.SelectionFont = fontSSR
                riadok = riadok + 1
            End If
        Next

    End Sub
    ''' <summary>
    ''' Centres ret in a field dlz wide. Half of dlz + length is converted to Integer with
    ''' round-half-to-even. For example, "Identifikačné" (13 characters) in 20 gives 16.5, which
    ''' becomes 16, so 3 leading and 4 trailing spaces. "mes" in 5 gives " mes ". A text longer than
    ''' dlz comes back unchanged.
    ''' </summary>
    Function doStredu(ret As String, dlz As Integer)
        Dim pole(1), i, x As Integer
        Dim dret As String
        dret = ret
        ret = dret.PadLeft((dlz + Len(dret)) / 2).PadRight(dlz)
        Return ret
    End Function

    ''' <summary>
    ''' Reads kriteria_j.txt from the startup folder, one "category,value,description" line per
    ''' criterion. Values of one category are OR-ed and the categories are AND-ed. For example, the
    ''' lines okres 101, okres 102 and prevádzkár 1 give "(icrkoko='101'or icrkoko='102') and
    ''' (zriadz='1')". A line with fewer than three fields throws at pole(2), and a missing file
    ''' gives no filter.
    ''' </summary>
    Function urobWhere()
        Dim s As String
        Dim put As String = Application.StartupPath
        Dim ret As String
        Dim pole(2) As String
        Dim where_forma, where_okres, where_kraj, where_zriad, where_full, where_kraj2 As String
        Dim noveRet As Integer
        where_forma = ""
        where_okres = ""
        where_zriad = ""
        where_kraj = ""
        where_kraj2 = ""
        where_full = ""
        ' The list is started again on every call, so a report shows only the criteria read this
        ' time.
        retKriteria = vbCrLf & vbCrLf & vbCrLf & vbCrLf & "Zoznam kritérií :" & vbCrLf & vbCrLf
        ' A missing file counts as an empty one.
        If Not IO.File.Exists(put & "\kriteria_j.txt") Then Return ""
        ' File number 1 is freed by FileClose on both exits below, so the next call can open it
        ' again.
        FileOpen(1, put & "\kriteria_j.txt", OpenMode.Input)
        Do Until EOF(1)
            ret = LineInput(1)
            ' An empty line stops reading and discards the whole filter, even when earlier lines
            ' matched, though retKriteria keeps the lines read so far.
            If ret.Length = 0 Then
                FileClose(1)
                Return ""
            Else
                pole = Split(ret, ",")
                ' Every line is listed, even one whose category matches no Case below; such a line
                ' reaches Continue Do and adds nothing to the filter.
                retKriteria += pole(0) & " - " & pole(1) & "(" & pole(2) & ")" & vbCrLf
                Select Case pole(0)
                    Case "forma zriaďovateľa"
                        If Len(where_forma) = 0 Then
                            where_forma = "formaz='" & pole(1) & "'"
                        Else
                            ' No space is put before "or", so the values join as "formaz='1'or
                            ' formaz='2'".
                            where_forma += "or formaz='" & pole(1) & "'"
                        End If
                    Case "okres"
                        If Len(where_okres) = 0 Then
                            where_okres = "icrkoko='" & pole(1) & "'"
                        Else
                            where_okres += "or icrkoko='" & pole(1) & "'"
                        End If
                    Case "kraj"
                        If Len(where_kraj) = 0 Then
                            ' A kraj value is compared with the first character of icrkoko, so
                            ' kraj 1 matches every icrkoko that starts with 1.
                            where_kraj = "substring(icrkoko,1,1)='" & pole(1) & "'"
                        Else
                            where_kraj += "or substring(icrkoko,1,1)='" & pole(1) & "'"
                        End If
                    Case "prevádzkár"
                        If Len(where_zriad) = 0 Then
                            where_zriad = "zriadz='" & pole(1) & "'"
                        Else
                            where_zriad += "or zriadz='" & pole(1) & "'"
                        End If
                    Case Else
                        Continue Do
                End Select
            End If
        Loop
        FileClose(1)
        ' The groups are joined in a fixed order: forma, okres, kraj, prevádzkár. Each group is
        ' wrapped in brackets so that its "or" terms do not mix with the "and" between groups.
        If Len(where_forma) <> 0 Then where_full = "(" & where_forma & ")"
        If Len(where_okres) <> 0 Then
            where_okres = "(" & where_okres & ")"
            If Len(where_full) <> 0 Then
                where_full += " and " & where_okres
            Else
                where_full = where_okres
            End If
        End If
        If Len(where_kraj) <> 0 Then
            where_kraj = "(" & where_kraj & ")"
            If Len(where_full) <> 0 Then
                where_full += " and " & where_kraj
            Else
                where_full = where_kraj
            End If
        End If
        If Len(where_zriad) <> 0 Then
            where_zriad = "(" & where_zriad & ")"
            If Len(where_full) <> 0 Then
                where_full += " and " & where_zriad
            Else
                where_full = where_zriad
            End If
        End If
        Return where_full
    End Function
    Private Sub cmdNaspat_Click(sender As Object, e As EventArgs) Handles cmdNaspat.Click
        ' Clears the fields before closing; FormClosing then resets focus and the error mark.
        refreshAll()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Mono validates every control when a form closes, so the empty or unknown code in TBkodsko
    ''' would cancel Naspäť and the window's close box. Closing never depends on the code, and the
    ''' focus and mark that this check left in TBkodsko go back to how the form first opens.
    ''' </summary>
    Private Sub jednotkovy_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        e.Cancel = False
        ' CausesValidation is off only while the focus moves to rbPodlaKodu, so that move does not
        ' run TBkodsko_Validating, and is on again for the next time the form is used.
        TBkodsko.CausesValidation = False
        rbPodlaKodu.Select()
        TBkodsko.CausesValidation = True
        ErrorProvider1.SetError(TBkodsko, Nothing)
    End Sub
    ''' <summary>
    ''' Clears the school fields, the report text and the code's error mark; the combo selection and
    ''' the view filters stay as they were.
    ''' </summary>
    Private Sub refreshAll()
        TBFormaz.Text = ""
        TBIcrkoko.Text = ""
        TBkodsko.Text = ""
        TBKodskoPrid.Text = ""
        TBSamsko.Text = ""
        TBDruh.Text = ""
        TBzriadz.Text = ""
        RichTextBoxEx1.Text = ""
        ErrorProvider1.SetError(TBkodsko, Nothing)
    End Sub
    Private Sub Nahlad_Click(sender As Object, e As EventArgs) Handles cmdNahlad.Click
        Try
            ' Shows the text already in RichTextBoxEx1 without rebuilding the report.
            tlacenyRetazec = RichTextBoxEx1.Text

            PrintPreviewDialog1.Document = PrintDocument1
            PrintPreviewDialog1.ShowDialog() 'Toto zabezpečí dialógové okno s náhľadom

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub Vzhlad_Click(sender As Object, e As EventArgs) Handles cmdVzhlad.Click
        Try

            PageSetupDialog1.PageSettings = NastavenieStrankyPreTlac
            PageSetupDialog1.ShowDialog()
            ' Orientation chosen here is overridden on each page, because QueryPageSettings always
            ' sets Landscape.
            PrintDocument1.DefaultPageSettings = NastavenieStrankyPreTlac

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub Tlac_Click(sender As Object, e As EventArgs) Handles cmdTlac.Click
        Try

            PrintDialog1.Document = PrintDocument1
            If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Mono's preview leaves its own controller on the document: without this a print after
                ' a preview never reaches the printer.
                PrintDocument1.PrintController = New StandardPrintController
                PrintDocument1.Print()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub PrintDocument1_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' FormatRange draws the text from m_nFirstCharOnPage on this page, and its return value is
        ' used as the start of the next page; printing ends once that reaches TextLength.
        m_nFirstCharOnPage = RichTextBoxEx1.FormatRange(False, e, m_nFirstCharOnPage, RichTextBoxEx1.TextLength)
        ' Check for more pages
        If m_nFirstCharOnPage < RichTextBoxEx1.TextLength Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
    End Sub
    Function jeO1O2Plne(indRow As Integer, iOd As Integer, iDo As Integer)
        Dim ii As Integer
        For ii = 0 To iDo - iOd Step 1
            If dv_01B(indRow).Item(iOd + ii) <> 0 Then
                Return True
            End If
        Next
        Return False
    End Function
    Private Sub PrintDocument1_QueryPageSettings(sender As Object, e As QueryPageSettingsEventArgs) Handles PrintDocument1.QueryPageSettings
        ' Runs before each page, so every page is landscape whatever the page setup holds.
        e.PageSettings.Landscape = True
    End Sub

    Private Sub PrintDocument1_BeginPrint(sender As Object, e As PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Each preview or print starts from the first character; without this reset a second run
        ' would start where the last one stopped.
        m_nFirstCharOnPage = 0
    End Sub


    Sub iniDS_jednotkovy()
        Dim put As String
        ' The connection string is set only once. Data Source is the startup folder, and the dBASE
        ' driver reads each .dbf file in it as a table.
        If con_01ab.ConnectionString = "" Then
            put = Application.StartupPath
            con_01ab.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & put & ";Extended Properties=DBASE III;"
        End If
        ' Rows and relations are cleared first so that a reload does not add rows twice or try to
        ' add the relation "01A_REG" a second time.
        ds_jednotkovy.Clear()
        ds_jednotkovy.Relations.Clear()

        ' register is ordered by kodsko; citaj joins code, name, street and town into one text
        ' column.
        cmd = New OleDbCommand("select datzan as datzan,kodsko as kodsko,kodskom as kodskom,icrkoko as icrkoko,druhsk as druhsk ,zriadz as zriadz,formaz as formaz, psc as psc,nazovo as nazovo,adruli as adruli, adrobe as adrobe,kodsko & ' , ' & nazovo & ', ' & adruli & ', ' & adrobe AS citaj from register.dbf order by kodsko", con_01ab)
        da_reg.SelectCommand = cmd
        da_reg.Fill(ds_jednotkovy, "register")


        cmd = New OleDbCommand("select * from sv18_01B.dbf", con_01ab)
        da_01B.SelectCommand = cmd
        da_01B.Fill(ds_jednotkovy, "sv18_01B")

        cmd = New OleDbCommand("select * from sv18_01A.dbf", con_01ab)
        da_01A.SelectCommand = cmd
        da_01A.Fill(ds_jednotkovy, "sv18_01A")

        ' This is created only after both tables are filled. The relation also adds constraints:
        ' register.kodsko must be unique and every sv18_01A kodsko must exist in register, or Add
        ' throws.
        Dim rel As New DataRelation("01A_REG", ds_jednotkovy.Tables("register").Columns("kodsko"), ds_jednotkovy.Tables("sv18_01A").Columns("kodsko"))
        ds_jednotkovy.Relations.Add(rel)
        ' The views are bound to the freshly filled tables; their RowFilter values are set later
        ' by the handlers.
        dv_01A.Table = ds_jednotkovy.Tables("sv18_01A")
        dv_01B.Table = ds_jednotkovy.Tables("sv18_01B")

        dv_REG.Table = ds_jednotkovy.Tables("register")

    End Sub
    Private Sub PrintPreviewDialog1_Load(sender As Object, e As EventArgs) Handles PrintPreviewDialog1.Load
    End Sub

    Private Sub TBkodsko_TextChanged(sender As Object, e As EventArgs) Handles TBkodsko.TextChanged
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub RichTextBoxEx1_TextChanged(sender As Object, e As EventArgs) Handles RichTextBoxEx1.TextChanged
    End Sub
End Class
