' Builds a per-region report of course and student counts from the sv18_01A rows, shows it in a
' rich text box, and previews or prints it page by page. On load, dv_01A is bound to the table.
' cmdUrobZostavu_Click sums each row's columns into sumarA and adds a national total row. It then
' writes the header through urobHlavicku and one table line per entry through urobRiadokA.
' urobWhere turns kriteria_a.txt into a filter expression plus the retKriteria text that the
' header prints. Printing shares m_nFirstCharOnPage, which BeginPrint resets and each PrintPage
' advances.
Imports System.Data
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Public Class pos_kur
    ''' <summary>
    ''' Index of the first character not yet printed; PrintPage carries it from one page to the
    ''' next.
    ''' </summary>
    Private m_nFirstCharOnPage As Integer
    ''' <summary>
    ''' Page settings edited by the page setup dialog and handed to PrintDocument1 as its defaults.
    ''' </summary>
    Dim NastavenieStrankyPreTlac As New System.Drawing.Printing.PageSettings
    Dim tlacenyRetazec As String
    ''' <summary>
    ''' Criteria listing printed in the report header; urobWhere rebuilds it on each call, and it
    ''' stays empty until then.
    ''' </summary>
    Dim retKriteria As String = ""
    Dim dv_01B As New DataView
    Dim dv_01A As New DataView
    Dim dv_01J As New DataView
    ''' <summary>
    ''' Report table: the first index selects the field (region label, course sum, student sum,
    ''' pocet_sam, pocet_skol), and the second selects the record, with the total row last.
    ''' </summary>
    Dim sumarA(,) As String
    ''' <summary>
    ''' Region names indexed by a row's kraj value; index 0 holds the unknown label and 9 holds the
    ''' abroad label.
    ''' </summary>
    Dim kraje(9) As String

    ''' <summary>
    ''' Previews whatever text the box currently holds, so the report should be built first.
    ''' </summary>
    Private Sub cmdNahlad_Click(sender As Object, e As EventArgs) Handles cmdNahlad.Click
        Try
            tlacenyRetazec = RichTextBoxEx1.Text
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub

    Private Sub cmdUrobZostavu_Click(sender As Object, e As EventArgs) Handles cmdUrobZostavu.Click
        Dim textRiadku As String
        Dim iRow As Integer
        Dim sam1 As Integer
        Dim a1 As Integer
        Dim b1 As Integer
        Dim sam2 As Integer
        Dim a2 As Integer
        Dim b2 As Integer
        Dim i As Integer
        Dim J As Integer

        ' Word wrap stays off so each fixed-width table line remains a single line.
        RichTextBoxEx1.WordWrap = False
        RichTextBoxEx1.ScrollBars = RichTextBoxScrollBars.ForcedBoth
        RichTextBoxEx1.Text = ""
        PrintPreviewDialog1.WindowState = FormWindowState.Maximized


        kraje(0) = "Neznámy"
        kraje(1) = "Bratislava"
        kraje(2) = "Trnava"
        kraje(3) = "Trenčín"
        kraje(4) = "Nitra"
        kraje(5) = "Žilina"
        ' Kraj 6 is Banská Bystrica, as in the register's okres codes and the kriteria list.
        kraje(6) = "Banská Bystrica"
        kraje(7) = "Prešov"
        kraje(8) = "Košice"
        kraje(9) = "Zahraničie"
        Dim celkom As Integer = dv_01A.Count
        Console.WriteLine(celkom.ToString)
        Console.WriteLine(dv_01A.Table.TableName)
        Console.WriteLine("AHOJ 4zostava")
        ' With no rows there is nothing to sum, so the report stops before the box is filled.
        If dv_01A.Count = 0 Then
            MessageBox.Show("Nie sú ešte zapísané žiadne výkazy !", "Oznam", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Console.WriteLine("pocet viet :")
        celkom = dv_01A.Count
        Console.WriteLine(celkom.ToString)
        ' The first dimension has a fixed size of 5 fields; only the second dimension grows,
        ' because ReDim Preserve may resize only the last dimension.
        ReDim sumarA(4, 0)
        a2 = 0
        b2 = 0
        For iRow = 0 To dv_01A.Count - 1
            a1 = 0
            b1 = 0
            ' a1 adds the eleven SK_ columns of this row (course counts), and b1 adds the eleven
            ' SP_ columns (student counts), giving one region line.
            a1 += dv_01A(iRow)("SK_116_02") + dv_01A(iRow)("SK_116_05") + dv_01A(iRow)("SK_116_08") + dv_01A(iRow)("SK_116_11") + dv_01A(iRow)("SK_216_02") + dv_01A(iRow)("SK_216_04") + dv_01A(iRow)("SK_216_06") _
                 + dv_01A(iRow)("SK_216_08") + dv_01A(iRow)("SK_216_10") + dv_01A(iRow)("SK_216_12") + dv_01A(iRow)("SK_216_14")
            b1 += dv_01A(iRow)("SP_116_03") + dv_01A(iRow)("SP_116_06") + dv_01A(iRow)("SP_116_09") + dv_01A(iRow)("SP_116_12") + dv_01A(iRow)("SP_216_03") + dv_01A(iRow)("SP_216_05") + dv_01A(iRow)("SP_216_07") _
                + dv_01A(iRow)("SP_216_09") + dv_01A(iRow)("SP_216_11") + dv_01A(iRow)("SP_216_13") + dv_01A(iRow)("SP_216_15")

            ReDim Preserve sumarA(4, iRow)
            ' The kraj field must be 0 to 9 to index kraje, otherwise an IndexOutOfRangeException
            ' is thrown.
            sumarA(0, iRow) = "Kraj " + kraje(dv_01A(iRow)("kraj"))
            sumarA(1, iRow) = a1
            sumarA(2, iRow) = b1
            sumarA(3, iRow) = dv_01A(iRow)("pocet_sam")
            sumarA(4, iRow) = dv_01A(iRow)("pocet_skol")
            Console.WriteLine("PLNIM POLE " + sumarA(0, iRow) + "H1 " + sumarA(1, iRow) + "H2 " + sumarA(2, iRow))
            a2 += a1
            b2 += b1
            ' sam1 totals pocet_sam and sam2 totals pocet_skol over all rows; both Integer locals
            ' start at 0.
            sam1 += dv_01A(iRow)("pocet_sam")
            sam2 += dv_01A(iRow)("pocet_skol")

        Next iRow

        Console.WriteLine("KONIEC CYKLU, index i " + iRow.ToString)
        ' After the loop, iRow equals dv_01A.Count, so the total row goes one past the last
        ' record; with 3 rows it lands at index 3 and UBound becomes 3. Its fields 3 and 4 stay
        ' unset, and urobRiadokA does not read them.
        ReDim Preserve sumarA(4, iRow)
        sumarA(0, iRow) = "Slovensko"
        sumarA(1, iRow) = a2
        sumarA(2, iRow) = b2
        Console.WriteLine("Slovensk SUMAR " + sumarA(0, iRow) + "H1 " + sumarA(1, iRow) + "H2 " + sumarA(2, iRow))
        ' The second argument is the difference of the totals. For example, pocet_sam totals of 5
        ' and pocet_skol totals of 8 give a header of 8 in total, 5 independent and 3 affiliated.
        urobHlavicku(sam1, sam2 - sam1)

        Console.WriteLine(UBound(sumarA, 2) & "UBOUND SUMARU")
        ' Writes one line per region followed by the Slovensko total line, in row order.
        For imm = 0 To UBound(sumarA, 2)
            textRiadku = urobRiadokA(imm)
            RichTextBoxEx1.Text = RichTextBoxEx1.Text + textRiadku & vbCrLf
        Next imm

        RichTextBoxEx1.Text = RichTextBoxEx1.Text + " ───────────────────────────────────────────────────────────────────────" & vbCrLf

        tlacenyRetazec = RichTextBoxEx1.Text


        tlacenyRetazec = RichTextBoxEx1.Text
        ' The preview is wired to PrintDocument1 here, so later previews and prints render this
        ' text.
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
    ''' Reads kriteria_a.txt line by line as "category,value,label". Values of the same category are
    ''' joined with "or", each group is parenthesized, and groups are joined with " and ". Each line
    ''' is also listed in retKriteria. Unrecognized categories are listed but add no condition.
    ''' </summary>
    Public Function urobWhere()
        Dim kriteria As String
        Dim cesta As String = Application.StartupPath
        Dim strBuff As String
        Dim ch(2) As String
        Dim iCount As Integer = 0
        Dim strFormz As String = ""
        Dim strIcrkoko As String = ""
        Dim strKraj As String = ""
        Dim strZriadz As String = ""
        Dim strFinal As String = ""
        retKriteria = "Zoznam kritérií :"

        ' A missing file counts as an empty one.
        If Not IO.File.Exists(cesta + "\kriteria_a.txt") Then Return ""
        FileOpen(1, cesta + "\kriteria_a.txt", OpenMode.Input)
        Do While Not EOF(1) ' Loop until end of file.
            strBuff = LineInput(1) ' Read all data from line.
            ' An empty line at any position closes the file, marks the criteria as "žiadne" and
            ' returns "". Conditions gathered from earlier lines are dropped.
            If strBuff.Length = 0 Then
                FileClose(1)
                retKriteria += " žiadne" + vbCrLf + vbCrLf
                Return ""
            End If
            ' Each line needs at least three comma-separated fields, because ch(2) is read below.
            ch = Split(strBuff, ",")
            iCount += 1
            ' Later lines are indented by 17 spaces, the length of "Zoznam kritérií :", so that
            ' they align under the first one.
            If iCount = 1 Then
                kriteria += ch(0) + " - " + ch(1) + "(" + ch(2) + ")" + vbCrLf
            Else
                kriteria += "                 " + ch(0) + " - " + ch(1) + "(" + ch(2) + ")" + vbCrLf
            End If
            Select Case ch(0)

                Case "forma zriaďovateľa"
                    If Len(strFormz) = 0 Then
                        strFormz = "formaz='" + ch(1) + "'"
                    Else
                        strFormz += "or formaz='" + ch(1) + "'"
                    End If

                Case "okres"
                    If Len(strIcrkoko) = 0 Then
                        strIcrkoko = "icrkoko='" + ch(1) + "'"
                    Else
                        strIcrkoko += "or icrkoko='" + ch(1) + "'"
                    End If

                Case "kraj"
                    If Len(strKraj) = 0 Then
                        strKraj = "substring(icrkoko,1,1)='" + ch(1) + "'"
                    Else
                        strKraj += "or substring(icrkoko,1,1)='" + ch(1) + "'"
                    End If

                Case "prevádzkár"
                    If Len(strZriadz) = 0 Then
                        strZriadz = "zriadz='" + ch(1) + "'"
                    Else
                        strZriadz += "or zriadz='" + ch(1) + "'"
                    End If

            End Select
        Loop

        FileClose(1)
        ' Example: lines for okres 101 and kraj 2 yield "(icrkoko='101') and
        ' (substring(icrkoko,1,1)='2')". A kraj value is matched against the first character of
        ' icrkoko.
        If Len(strFormz) <> 0 Then
            strFinal = "(" + strFormz + ")"
        End If
        If Len(strIcrkoko) <> 0 Then
            strIcrkoko = "(" + strIcrkoko + ")"
            If Len(strFinal) <> 0 Then
                strFinal += " and " + strIcrkoko
            Else
                strFinal = strIcrkoko
            End If
        End If
        If Len(strKraj) <> 0 Then
            strKraj = "(" + strKraj + ")"
            If Len(strFinal) <> 0 Then
                strFinal += " and " + strKraj
            Else
                strFinal = strKraj
            End If
        End If
        If Len(strZriadz) <> 0 Then
            strZriadz = "(" + strZriadz + ")"
            If Len(strFinal) <> 0 Then
                strFinal += " and " + strZriadz
            Else
                strFinal = strZriadz
            End If
        End If
        retKriteria += kriteria + vbCrLf + vbCrLf
        Return strFinal

    End Function

    Private Sub pos_kur_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim cesta As String
        ' With ACE and DBASE III, the data source is a folder; here it is the startup folder,
        ' where the .dbf tables are expected to be.
        If con_01ab.ConnectionString = "" Then
            cesta = Application.StartupPath
            con_01ab.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" + cesta + ";Extended Properties=DBASE III;"
        End If
        iniDS_pos_kur_01A()
        ' The view needs the table that iniDS_pos_kur_01A has just filled, so it is bound only
        ' after that call.
        dv_01A.Table = ds_01A.Tables("sv18_01A")
        Console.WriteLine(dv_01A.Table.TableName)
        RichTextBoxEx1.Text = ""

    End Sub

    ''' <summary>
    ''' iniDS_pos_kur_01A fills the shared table sv18_01A with its own columns. Reset on leaving, so
    ''' that the next iniDS_01A builds the table again in the file's column order, which other
    ''' forms read by position.
    ''' </summary>
    Private Sub pos_kur_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ds_01A.Tables("sv18_01A").Reset()
    End Sub

    ''' <summary>
    ''' Appends the title block, the three school counts (total = pocSam + pocPrid), the retKriteria
    ''' text and the table's column headings to the box.
    ''' </summary>
    Public Sub urobHlavicku(ByVal pocSam, ByVal pocPrid)
        Dim celkom As Integer = pocSam + pocPrid
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + "Výkaz o jazykovej škole".PadLeft(62) + vbCrLf + vbCrLf + "podľa stavu k 15. 09. 2024".PadLeft(64) + vbCrLf + vbCrLf + vbCrLf
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + "Počet škôl celkom       :".PadLeft(63) +
      celkom.ToString + vbCrLf + "Počet samostatných škôl :".PadLeft(63) +
      pocSam.ToString + vbCrLf + "Počet pridružených škôl :".PadLeft(63) + pocPrid.ToString + vbCrLf + vbCrLf + vbCrLf + vbCrLf

        RichTextBoxEx1.Text = RichTextBoxEx1.Text + retKriteria + vbCrLf + vbCrLf

        ' The inner widths between the bars of the column headings are 31, 16 and 22 characters,
        ' and urobRiadokA pads its values to those same widths.
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + " ───────────────────────────────────────────────────────────────────────" & vbCrLf
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + "│                               │                │                      │" & vbCrLf
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + "│         Územie                │ Počet kurzov   │  Počet poslucháčov   │" & vbCrLf
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + "│                               │                │                      │" & vbCrLf
        RichTextBoxEx1.Text = RichTextBoxEx1.Text + " ───────────────────────────────────────────────────────────────────────" & vbCrLf

    End Sub

    ''' <summary>
    ''' Formats one sumarA entry as a table line. The region label is left-aligned in 31 characters,
    ''' and the two sums are right-aligned in 16 and 22 characters, so the columns line up with the
    ''' header.
    ''' </summary>
    Public Function urobRiadokA(ByVal iRow) As Object
        Console.WriteLine("SOM V UROBRIADIKA" + iRow.ToString + "hodnoty0 " + sumarA(0, iRow) + "hodnoty1 " + sumarA(1, iRow) + "hodnoty2 " + sumarA(2, iRow))
        Return "│" + sumarA(0, iRow).PadRight(31) + "│" +
      sumarA(1, iRow).ToString.PadLeft(16) + "│" + sumarA(2, iRow).ToString.PadLeft(22) + "│"
    End Function

    Private Sub cmdVzhlad_Click(sender As Object, e As EventArgs) Handles cmdVzhlad.Click
        Try
            ' The dialog edits NastavenieStrankyPreTlac in place, and the result becomes
            ' PrintDocument1's default page settings.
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
            If (PrintDialog1.ShowDialog() = DialogResult.OK) Then
                ' Mono's preview leaves its own controller on the document: without this a print after
                ' a preview never reaches the printer.
                PrintDocument1.PrintController = New StandardPrintController
                PrintDocument1.Print()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' FormatRange renders text from m_nFirstCharOnPage up to the end and returns the position
    ''' where the next page must start. Another page is requested while that position is below
    ''' TextLength.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) _
        Handles PrintDocument1.PrintPage

        m_nFirstCharOnPage = RichTextBoxEx1.FormatRange( _
            False, e, m_nFirstCharOnPage, RichTextBoxEx1.TextLength)

        If (m_nFirstCharOnPage < RichTextBoxEx1.TextLength) Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If

    End Sub


    Private Sub cmdNaspat_Click(sender As Object, e As EventArgs) Handles cmdNaspat.Click

        refreshAll()
        ' Setting DialogResult on a form shown with ShowDialog closes it, which then runs
        ' FormClosed and its table reset.
        Me.DialogResult = DialogResult.Cancel


    End Sub

    Private Sub refreshAll()
        RichTextBoxEx1.Text = ""
    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) _
    Handles PrintDocument1.BeginPrint

        ' Each preview or print run starts again from the first character; without this reset, a
        ' second run would begin where the previous one ended.
        m_nFirstCharOnPage = 0

    End Sub

    Private Sub RichTextBoxEx1_TextChanged(sender As Object, e As EventArgs) Handles RichTextBoxEx1.TextChanged

    End Sub
End Class
