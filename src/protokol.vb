' Builds a validation protocol for V18-01 reports in a rich text box, and lets the user save,
' reopen, preview and print it. On load, iniDS_protokol fills ds_protokol from the dBASE tables
' register, sv18_01A and sv18_01B, and binds three views to them. urobProtokol_Click then walks
' each sv18_01A row and filters its sv18_01B rows by kodsko. It runs the kontroluj checks into
' shared message arrays, writes the messages out and lists register entries that have no report.
' Last, it sets heading fonts and fills the count placeholders. Printing keeps its paging position
' in m_nFirstCharOnPage between BeginPrint, PrintPage and EndPrint.
Imports System.Data.OleDb

Public Class protokol

    ''' <summary>
    ''' Index of the first character still to be printed. BeginPrint sets it to 0, and each
    ''' PrintPage moves it to where the next page starts.
    ''' </summary>
    Private m_nFirstCharOnPage As Integer
    ''' <summary>
    ''' A single page-settings object kept for the form's lifetime, so choices made in the page
    ''' setup dialog persist between openings and reach PrintDocument1 through cmdVzhlad_Click.
    ''' </summary>
    Dim NastavenieStrankyPreTlac As System.Drawing.Printing.PageSettings = New System.Drawing.Printing.PageSettings
    Dim tlacenyRetazec As String
    Dim pismoTlace As New Font("Arial", 10)

    ''' <summary>
    ''' Holds the tables register, sv18_01A and sv18_01B, plus the relation from register to
    ''' sv18_01A. iniDS_protokol refills it.
    ''' </summary>
    Dim ds_protokol As New DataSet
    ''' <summary>
    ''' View over sv18_01A, used only to test by kodsko filter whether a register entry has a
    ''' report.
    ''' </summary>
    Dim dv_01A As New DataView
    ''' <summary>
    ''' View over sv18_01B whose RowFilter is narrowed to one kodsko per report in
    ''' urobProtokol_Click. The zisti functions and the per-row checks all read through this filter,
    ''' so they must run after it is set.
    ''' </summary>
    Dim dv_01B As New DataView
    ''' <summary>
    ''' View over register. It is unfiltered while the list of all schools is collected, then
    ''' filtered to one kodsko to fetch the heading of a faulty report.
    ''' </summary>
    Dim dvNew_reg_p As New DataView

    ''' <summary>
    ''' One message array per check, for the current report. urobProtokol_Click resets each to a
    ''' single empty element before a faulty report, so an empty first element means no message was
    ''' added.
    ''' </summary>
    Dim poleOdd1Chyby() As String
    Dim poleOdd2Chyby() As String
    Dim Odd3Chyby As String
    Dim poleOdd4Chyby() As String
    Dim poleKS1Chyby() As String
    Dim poleKS2Chyby() As String
    Dim poleKS1LogChyby() As String
    Dim poleKS2LogChyby() As String
    ''' <summary>
    ''' Last used index in poleOdd1Chyby and poleOdd2Chyby. It is kept at class level because
    ''' kontrolujO1 and kontrolujO2 are called once per sv18_01B row and must keep appending for the
    ''' whole report, starting from -1.
    ''' </summary>
    Dim indexPoleCHyb1, indexPoleCHyb2 As Int32
    Dim offset As Int32

    ''' <summary>
    ''' Clears the box and loads the tables, so the protocol button works on data read when the form
    ''' opened.
    ''' </summary>
    Private Sub protokol_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        RichTextBoxEx1.Text = ""
        iniDS_protokol()

    End Sub

    Function zisti_ci_je_chyba_v_01b_O1()
        For iRow = 0 To dv_01B.Count - 1

            If dv_01B(iRow)("CHYBA_O1") = True Then

                Return True

            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Same scan as zisti_ci_je_chyba_v_01b_O1, for the CHYBA_O2 flag that gates the section II
    ''' checks.
    ''' </summary>
    Function zisti_ci_je_chyba_v_01b_O2()
        For iRow = 0 To dv_01B.Count - 1

            If dv_01B(iRow)("CHYBA_O2") = True Then

                Return True

            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Compares the stored checksum row of sv18_01A against sums built by pripocitajO1 and
    ''' pripocitajO2. Column 9+i of the sv18_01A row matches Pks1(i), the total of sv18_01B column
    ''' 4+i. Column 20+i matches Pks2(i), the total of column 15+i. ipor turns i into the label, so
    ''' i = 0 is s2. Example: two sv18_01B rows holding 3 and 5 in column 4 give Pks1(0) = 8. If
    ''' column 9 holds 7, the message for row 0116 s2 is added.
    ''' </summary>
    Public Sub kontrolujKS(ByVal iRow, ByVal Pks1, ByVal Pks2)
        Dim i As Integer
        Dim ipor() As String = {"s2", "s3", "s4", "s5", "s6", "s7", "s8", "s9", "s10",
                                "s11", "s12", "s13", "s14", "s15"}
        Dim indexPola As Int32 = -1

        For i = 0 To 10

            If ds_protokol.Tables("sv18_01a").Rows(iRow).Item(9 + i) <> Pks1(i) Then

                indexPola += 1
                ReDim Preserve poleKS1Chyby(indexPola)
                poleKS1Chyby(indexPola) = "Nesprávny kontrolný súčet v I. oddiely - riadok 0116 " & ipor(i)

            End If
        Next
        indexPola = -1
        ' poleKS2Chyby is reset here but poleKS1Chyby is not, so each call rebuilds the KS2 list
        ' from scratch while the KS1 list depends on the reset in urobProtokol_Click.
        ReDim poleKS2Chyby(0)
        ' Fourteen section II columns, labelled s2 to s15, which uses the whole ipor list.
        For i = 0 To 13

            If ds_protokol.Tables("sv18_01a").Rows(iRow).Item(20 + i) <> Pks2(i) Then

                indexPola += 1
                ReDim Preserve poleKS2Chyby(indexPola)
                poleKS2Chyby(indexPola) = "Nesprávny kontrolný súčet v II. oddiely - riadok 0216 " & ipor(i)

            End If
        Next

    End Sub

    ''' <summary>
    ''' Rows 0301..0305 are columns 34..38 and 0316 is column 39. Odd3Chyby is set only on a
    ''' mismatch; otherwise it stays "" from urobProtokol_Click and only blank lines are printed.
    ''' </summary>
    Public Sub kontrolujO3(ByVal iRow)

        ' Example: 0301 to 0305 holding 4, 2, 0, 1 and 3 sum to 10. A 0316 value of 10 leaves
        ' Odd3Chyby unchanged, while 11 sets the message.
        If ds_protokol.Tables("sv18_01a").Rows(iRow)(39) <> ds_protokol.Tables("sv18_01a").Rows(iRow)(34) + ds_protokol.Tables("sv18_01a").Rows(iRow)(35) +
            ds_protokol.Tables("sv18_01a").Rows(iRow)(36) + ds_protokol.Tables("sv18_01a").Rows(iRow)(37) + ds_protokol.Tables("sv18_01a").Rows(iRow)(38) Then
            Odd3Chyby = "Riadok 0316 sa nerovná súčtu 0301+0302+0303+0304+0305 !"

        End If

    End Sub

    ''' <summary>
    ''' Checks section IV of the sv18_01A row. Columns 40/41 and 42/43 are s2/s3 of rows 0401 and
    ''' 0402, and columns 44 and 45 are their totals. Messages go into poleOdd4Chyby from index 0,
    ''' while the array itself is reset by urobProtokol_Click.
    ''' </summary>
    Public Sub kontrolujO4(ByVal iRow)

        Dim indexPola As Int32 = -1

        If ds_protokol.Tables("sv18_01a").Rows(iRow)(41) > ds_protokol.Tables("sv18_01a").Rows(iRow)(40) Then

            indexPola += 1
            ReDim Preserve poleOdd4Chyby(indexPola)
            poleOdd4Chyby(indexPola) = "V riadku 0401 neplatí s2 >= s3 !"

        End If

        If ds_protokol.Tables("sv18_01a").Rows(iRow)(43) > ds_protokol.Tables("sv18_01a").Rows(iRow)(42) Then

            indexPola += 1
            ReDim Preserve poleOdd4Chyby(indexPola)
            poleOdd4Chyby(indexPola) = "V riadku 0402 neplatí s2 >= s3 !"

        End If

        ' Example: 0401_02 = 6 and 0402_02 = 4 require column 44 to hold 10.
        If ds_protokol.Tables("sv18_01a").Rows(iRow)(44) <> ds_protokol.Tables("sv18_01a").Rows(iRow)(40) + ds_protokol.Tables("sv18_01a").Rows(iRow)(42) Then

            indexPola += 1
            ReDim Preserve poleOdd4Chyby(indexPola)
            poleOdd4Chyby(indexPola) = "Riadok 0416_02 sa nerovná súčtu 0401_02+0402_02 !"

        End If

        If ds_protokol.Tables("sv18_01a").Rows(iRow)(45) <> ds_protokol.Tables("sv18_01a").Rows(iRow)(41) + ds_protokol.Tables("sv18_01a").Rows(iRow)(43) Then

            indexPola += 1
            ReDim Preserve poleOdd4Chyby(indexPola)
            poleOdd4Chyby(indexPola) = "Riadok 0416_03 sa nerovná súčtu 0401_03+0402_03 !"

        End If

    End Sub

    ''' <summary>
    ''' Adds columns 4 to 14 of dv_01B row iRow into poleS(0) to poleS(10) in place. It is called
    ''' once per row, so after the loop poleS holds the column totals over all rows of one kodsko.
    ''' The caller zeroes poleS1 before each report.
    ''' </summary>
    Public Sub pripocitajO1(ByVal iRow, ByRef poleS)
        Dim i As Int32

        For i = 0 To 10

            poleS(i) += dv_01B(iRow)(4 + i)

        Next

    End Sub

    ''' <summary>
    ''' Same as pripocitajO1 for section II: columns 15 to 28 go into poleS(0) to poleS(13).
    ''' </summary>
    Public Sub pripocitajO2(ByVal iRow, ByRef poleS)
        Dim i As Int32

        For i = 0 To 13

            poleS(i) += dv_01B(iRow)(15 + i)

        Next

    End Sub

    Public Sub kontrolujO1(ByVal iRow)

        If dv_01B(iRow)(4) > dv_01B(iRow)(5) Then
            indexPoleCHyb1 += 1
            ReDim Preserve poleOdd1Chyby(indexPoleCHyb1)
            poleOdd1Chyby(indexPoleCHyb1) = "Oddiel I. - " & dv_01B(iRow)(3) & " : neplatí, že s2 <= s3 !"

        End If

        If dv_01B(iRow)(5) < dv_01B(iRow)(6) Then
            indexPoleCHyb1 += 1
            ReDim Preserve poleOdd1Chyby(indexPoleCHyb1)
            poleOdd1Chyby(indexPoleCHyb1) = "Oddiel I. - " & dv_01B(iRow)(3) & " : neplatí, že s3 >= s4 !"

        End If

        If dv_01B(iRow)(7) > dv_01B(iRow)(8) Then
            indexPoleCHyb1 += 1
            ReDim Preserve poleOdd1Chyby(indexPoleCHyb1)
            poleOdd1Chyby(indexPoleCHyb1) = "Oddiel I. - " & dv_01B(iRow)(3) & " : neplatí, že s5 <= s6 !"

        End If

        If dv_01B(iRow)(8) < dv_01B(iRow)(9) Then
            indexPoleCHyb1 += 1
            ReDim Preserve poleOdd1Chyby(indexPoleCHyb1)
            poleOdd1Chyby(indexPoleCHyb1) = "Oddiel I. - " & dv_01B(iRow)(3) & " : neplatí, že s6 >= s7 !"

        End If

        If dv_01B(iRow)(10) > dv_01B(iRow)(11) Then
            indexPoleCHyb1 += 1
            ReDim Preserve poleOdd1Chyby(indexPoleCHyb1)
            poleOdd1Chyby(indexPoleCHyb1) = "Oddiel I. - " & dv_01B(iRow)(3) & " : neplatí, že s8 <= s9 !"

        End If

        If dv_01B(iRow)(11) < dv_01B(iRow)(12) Then
            indexPoleCHyb1 += 1
            ReDim Preserve poleOdd1Chyby(indexPoleCHyb1)
            poleOdd1Chyby(indexPoleCHyb1) = "Oddiel I. - " & dv_01B(iRow)(3) & " : neplatí, že s9 >= s10 !"

        End If

        If dv_01B(iRow)(13) > dv_01B(iRow)(14) Then
            indexPoleCHyb1 += 1
            ReDim Preserve poleOdd1Chyby(indexPoleCHyb1)
            poleOdd1Chyby(indexPoleCHyb1) = "Oddiel I. - " & dv_01B(iRow)(3) & " : neplatí, že s11 <= s12 !"

        End If

    End Sub

    Public Sub kontrolujKS1_log(ByVal iRow)

        Dim indexPola As Int32 = -1

        If ds_protokol.Tables("sv18_01a").Rows(iRow)(9) > ds_protokol.Tables("sv18_01a").Rows(iRow)(10) Then

            indexPola += 1
            ReDim Preserve poleKS1LogChyby(indexPola)
            poleKS1LogChyby(indexPola) = "V kontrolnom súčte oddielu I. -  neplatí, že s2 <= s3 !"

        End If

        If ds_protokol.Tables("sv18_01a").Rows(iRow)(10) < ds_protokol.Tables("sv18_01a").Rows(iRow)(11) Then

            indexPola += 1
            ReDim Preserve poleKS1LogChyby(indexPola)
            poleKS1LogChyby(indexPola) = "V kontrolnom súčte oddielu I. -  neplatí, že s3 >= s4 !"

        End If

        If ds_protokol.Tables("sv18_01a").Rows(iRow)(12) > ds_protokol.Tables("sv18_01a").Rows(iRow)(13) Then

            indexPola += 1
            ReDim Preserve poleKS1LogChyby(indexPola)
            poleKS1LogChyby(indexPola) = "V kontrolnom súčte oddielu I. -  neplatí, že s5 <= s6 !"

        End If

        If ds_protokol.Tables("sv18_01a").Rows(iRow)(13) < ds_protokol.Tables("sv18_01a").Rows(iRow)(14) Then

            indexPola += 1
            ReDim Preserve poleKS1LogChyby(indexPola)
            poleKS1LogChyby(indexPola) = "V kontrolnom súčte oddielu I. -  neplatí, že s6 >= s7 !"

        End If

        If ds_protokol.Tables("sv18_01a").Rows(iRow)(15) > ds_protokol.Tables("sv18_01a").Rows(iRow)(16) Then

            indexPola += 1
            ReDim Preserve poleKS1LogChyby(indexPola)
            poleKS1LogChyby(indexPola) = "V kontrolnom súčte oddielu I. -  neplatí, že s8 <= s9 !"

        End If

        If ds_protokol.Tables("sv18_01a").Rows(iRow)(16) < ds_protokol.Tables("sv18_01a").Rows(iRow)(17) Then

            indexPola += 1
            ReDim Preserve poleKS1LogChyby(indexPola)
            poleKS1LogChyby(indexPola) = "V kontrolnom súčte oddielu I. -  neplatí, že s9 >= s10 !"

        End If

        If ds_protokol.Tables("sv18_01a").Rows(iRow)(18) > ds_protokol.Tables("sv18_01a").Rows(iRow)(19) Then

            indexPola += 1
            ReDim Preserve poleKS1LogChyby(indexPola)
            poleKS1LogChyby(indexPola) = "V kontrolnom súčte oddielu I. -  neplatí, že s11 <= s12 !"

        End If

    End Sub

    ''' <summary>
    ''' Section II checks on one sv18_01B row. Columns 15 to 28 are s2 to s15, and each pair s(2k)
    ''' &lt;= s(2k+1) is tested. It appends through indexPoleCHyb2, like kontrolujO1.
    ''' </summary>
    Public Sub kontrolujO2(ByVal iRow)

        If dv_01B(iRow)(15) > dv_01B(iRow)(16) Then
            indexPoleCHyb2 += 1
            ReDim Preserve poleOdd2Chyby(indexPoleCHyb2)
            poleOdd2Chyby(indexPoleCHyb2) = "Oddiel II. - " & dv_01B(iRow)(3) & " : neplatí, že s2 <= s3 !"

        End If

        If dv_01B(iRow)(17) > dv_01B(iRow)(18) Then
            indexPoleCHyb2 += 1
            ReDim Preserve poleOdd2Chyby(indexPoleCHyb2)
            poleOdd2Chyby(indexPoleCHyb2) = "Oddiel II. - " & dv_01B(iRow)(3) & " : neplatí, že s4 <= s5 !"

        End If

        If dv_01B(iRow)(19) > dv_01B(iRow)(20) Then
            indexPoleCHyb2 += 1
            ReDim Preserve poleOdd2Chyby(indexPoleCHyb2)
            poleOdd2Chyby(indexPoleCHyb2) = "Oddiel II. - " & dv_01B(iRow)(3) & " : neplatí, že s6 <= s7 !"

        End If

        If dv_01B(iRow)(21) > dv_01B(iRow)(22) Then
            indexPoleCHyb2 += 1
            ReDim Preserve poleOdd2Chyby(indexPoleCHyb2)
            poleOdd2Chyby(indexPoleCHyb2) = "Oddiel II. - " & dv_01B(iRow)(3) & " : neplatí, že s8 <= s9 !"

        End If

        If dv_01B(iRow)(23) > dv_01B(iRow)(24) Then
            indexPoleCHyb2 += 1
            ReDim Preserve poleOdd2Chyby(indexPoleCHyb2)
            poleOdd2Chyby(indexPoleCHyb2) = "Oddiel II. - " & dv_01B(iRow)(3) & " : neplatí, že s10 <= s11 !"

        End If

        If dv_01B(iRow)(25) > dv_01B(iRow)(26) Then
            indexPoleCHyb2 += 1
            ReDim Preserve poleOdd2Chyby(indexPoleCHyb2)
            poleOdd2Chyby(indexPoleCHyb2) = "Oddiel II. - " & dv_01B(iRow)(3) & " : neplatí, že s12 <= s13 !"

        End If

        If dv_01B(iRow)(27) > dv_01B(iRow)(28) Then
            indexPoleCHyb2 += 1
            ReDim Preserve poleOdd2Chyby(indexPoleCHyb2)
            poleOdd2Chyby(indexPoleCHyb2) = "Oddiel II. - " & dv_01B(iRow)(3) & " : neplatí, že s14 <= s15 !"

        End If

    End Sub

    ''' <summary>
    ''' Runs the kontrolujO2 checks on the sv18_01A checksum columns 20 to 33, again shifted by 5
    ''' from sv18_01B.
    ''' </summary>
    Public Sub kontrolujKS2_log(ByVal iRow)

        Dim indexPola As Int32 = -1

        If ds_protokol.Tables("sv18_01a").Rows(iRow)(20) > ds_protokol.Tables("sv18_01a").Rows(iRow)(21) Then

            indexPola += 1
            ReDim Preserve poleKS2LogChyby(indexPola)
            poleKS2LogChyby(indexPola) = "V kontrolnom súčte oddielu II. -  neplatí, že s2 <= s3 !"

        End If

        If ds_protokol.Tables("sv18_01a").Rows(iRow)(22) > ds_protokol.Tables("sv18_01a").Rows(iRow)(23) Then

            indexPola += 1
            ReDim Preserve poleKS2LogChyby(indexPola)
            poleKS2LogChyby(indexPola) = "V kontrolnom súčte oddielu II. -  neplatí, že s4 <= s5 !"

        End If

        If ds_protokol.Tables("sv18_01a").Rows(iRow)(24) > ds_protokol.Tables("sv18_01a").Rows(iRow)(25) Then

            indexPola += 1
            ReDim Preserve poleKS2LogChyby(indexPola)
            poleKS2LogChyby(indexPola) = "V kontrolnom súčte oddielu II. -  neplatí, že s6 <= s7 !"

        End If

        If ds_protokol.Tables("sv18_01a").Rows(iRow)(26) > ds_protokol.Tables("sv18_01a").Rows(iRow)(27) Then

            indexPola += 1
            ReDim Preserve poleKS2LogChyby(indexPola)
            poleKS2LogChyby(indexPola) = "V kontrolnom súčte oddielu II. -  neplatí, že s8 <= s9 !"

        End If

        If ds_protokol.Tables("sv18_01a").Rows(iRow)(28) > ds_protokol.Tables("sv18_01a").Rows(iRow)(29) Then

            indexPola += 1
            ReDim Preserve poleKS2LogChyby(indexPola)
            poleKS2LogChyby(indexPola) = "V kontrolnom súčte oddielu II. -  neplatí, že s10 <= s11 !"

        End If

        If ds_protokol.Tables("sv18_01a").Rows(iRow)(30) > ds_protokol.Tables("sv18_01a").Rows(iRow)(31) Then

            indexPola += 1
            ReDim Preserve poleKS2LogChyby(indexPola)
            poleKS2LogChyby(indexPola) = "V kontrolnom súčte oddielu II. -  neplatí, že s12 <= s13 !"

        End If

        If ds_protokol.Tables("sv18_01a").Rows(iRow)(32) > ds_protokol.Tables("sv18_01a").Rows(iRow)(33) Then

            indexPola += 1
            ReDim Preserve poleKS2LogChyby(indexPola)
            poleKS2LogChyby(indexPola) = "V kontrolnom súčte oddielu II. -  neplatí, že s14 <= s15 !"

        End If

    End Sub

    ''' <summary>
    ''' Loads a saved protocol back into the box. The filter offers only .rtf files.
    ''' </summary>
    Private Sub cmdOtvor_Click(sender As Object, e As EventArgs) Handles cmdOtvor.Click

        Dim cesta As String

        OpenFileDialog1.Filter = "Textové súbory (*.rtf)|*.rtf"
        If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        If OpenFileDialog1.FileName = "" Then Exit Sub
        cesta = OpenFileDialog1.FileName
        RichTextBoxEx1.LoadFile(cesta)

    End Sub

    ''' <summary>
    ''' Saves the box as RTF. Whatever extension the chosen name has is replaced by .rtf, so
    ''' "protokol.txt" becomes "protokol.rtf".
    ''' </summary>
    Private Sub cmdZapis_Click(sender As Object, e As EventArgs) Handles cmdZapis.Click

        Dim cesta As String
        Dim bodka As Integer

        SaveFileDialog1.Filter = "Textové súbory (*.rtf)|*.rtf"
        If SaveFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub

        If SaveFileDialog1.FileName = "" Then Exit Sub


        cesta = SaveFileDialog1.FileName
        Console.WriteLine("CESTA SUB pre RTB" & cesta)
        ' LastIndexOf takes the last dot, so "a.b.txt" keeps "a.b" before ".rtf" is added.
        bodka = cesta.LastIndexOf(".")

        cesta = cesta.Remove(bodka)
        cesta &= ".rtf"

        ' Mono's RTF writer spoils letters past code 255 (č, ľ, š ...), so they go as \uN? instead.
        Dim rtf As String = RichTextBoxEx1.Rtf
        ' Scans the plain text rather than the RTF to find characters above code 255. A character
        ' that occurs again repeats the same Replace, which then changes nothing.
        For Each znak As Char In RichTextBoxEx1.Text
            If AscW(znak) > 255 Then rtf = rtf.Replace("\'" & Hex(AscW(znak)), "\u" & AscW(znak) & "?")
        Next
        ' The patched string is written straight to the file, so the substitutions above reach
        ' disk.
        IO.File.WriteAllText(cesta, rtf)

    End Sub

    ''' <summary>
    ''' Prints on the printer chosen in the dialog. PrintDocument1 then raises BeginPrint, PrintPage
    ''' and EndPrint, as it does for preview.
    ''' </summary>
    Private Sub cmdTlac_Click(sender As Object, e As EventArgs) Handles cmdTlac.Click

        PrintDialog1.Document = PrintDocument1

        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            ' Mono's preview leaves its own controller on the document: without this a print after
            ' a preview never reaches the printer.
            PrintDocument1.PrintController = New System.Drawing.Printing.StandardPrintController
            PrintDocument1.Print()
        End If
    End Sub

    ''' <summary>
    ''' Runs before the first page of every print or preview, so each run starts from character 0
    ''' rather than from where the previous run stopped.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint

        ' Zaciatok tlace dokumentu, inicializujeme poomocnu premennu, od ktorej 
        ' bude zaciatok tlace dalsej strany.

        m_nFirstCharOnPage = 0

    End Sub

    ''' <summary>
    ''' Runs after the last page and ends the FormatRange work done in PrintPage.
    ''' </summary>
    Private Sub PrintDocument1_EndPrint(ByVal sender As Object, ByVal e As Drawing.Printing.PrintEventArgs) Handles PrintDocument1.EndPrint

        ' Uvolnime objekt tlace rozformatovaneho dokumentu.

        RichTextBoxEx1.FormatRangeDone()

    End Sub

    Private Sub TlacTextu(ByVal sender As Object, ByVal ev As Drawing.Printing.PrintPageEventArgs)

        ev.HasMorePages = False
    End Sub

    ''' <summary>
    ''' Preview goes through the same PrintDocument1 events as printing. Any exception from it is
    ''' shown as a message, and the form stays open.
    ''' </summary>
    Private Sub cmdNahlad_Click(sender As Object, e As EventArgs) Handles cmdNahlad.Click

        Try

            ' Priradime obsahu TextBoxu (textu na tlac) do premennej.
            tlacenyRetazec = RichTextBoxEx1.Text

            PrintPreviewDialog1.Document = PrintDocument1
            PrintPreviewDialog1.ShowDialog()

        Catch ex As Exception

            MessageBox.Show(ex.Message)
            Return

        End Try

    End Sub

    ''' <summary>
    ''' The dialog edits NastavenieStrankyPreTlac directly. Assigning it afterwards to
    ''' DefaultPageSettings makes later previews and prints use it, and the assignment happens
    ''' whatever the dialog returns.
    ''' </summary>
    Private Sub cmdVzhlad_Click(sender As Object, e As EventArgs) Handles cmdVzhlad.Click
        Try

            PageSetupDialog1.PageSettings = NastavenieStrankyPreTlac
            PageSetupDialog1.ShowDialog()
            PrintDocument1.DefaultPageSettings = NastavenieStrankyPreTlac

        Catch ex As Exception

            MessageBox.Show(ex.Message)
            Return

        End Try
    End Sub

    ''' <summary>
    ''' Setting DialogResult on a modally shown form closes it and hands Cancel to the caller.
    ''' </summary>
    Private Sub cmdSpat_Click(sender As Object, e As EventArgs) Handles cmdSpat.Click

        DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub

    ''' <summary>
    ''' Builds the whole protocol. The register list is collected while dvNew_reg_p is unfiltered,
    ''' and the body is then written with plain Text appends. Fonts and placeholder values are
    ''' applied through selections only at the end, because each Text append rewrites the whole
    ''' content and would drop formatting set earlier.
    ''' </summary>
    Private Sub urobProtokol_Click(sender As Object, e As EventArgs) Handles urobProtokol.Click
        Dim i, j As Int32
        Dim pocChybnych As Int32 = 0
        Dim iRow, iKOl As Int32

        Dim poleS1(10), poleS2(13) As Int32
        Dim pozVstup As Int32

        ' Starts empty with upper bound -1, so UBound + 1 counts the register entries, giving 0
        ' when the register is empty.
        Dim poleKodskoLost(-1) As String

        ' Built from the control's font before the text is reset, so the underline keeps the face
        ' and size the control had then (Mono's SelectionFont throws on a box never selected in).
        Dim pismoV24 As New Font(RichTextBoxEx1.Font, FontStyle.Underline)

        Dim pismoVystup As New Font("Arial", 8, FontStyle.Regular)

        RichTextBoxEx1.Text = ""
        Dim poleChybnychVykazov() As String
        Dim CHYBA_O1 As Boolean
        Dim CHYBA_O2 As Boolean

        ' Clears the filter left by an earlier run, which would otherwise limit the list to the
        ' last faulty school.
        dvNew_reg_p.RowFilter = String.Empty

        For i = 0 To dvNew_reg_p.Count - 1
            ReDim Preserve poleKodskoLost(i)
            ' Each entry is the citaj text followed by datzan. Its first nine characters are later
            ' taken as kodsko.
            poleKodskoLost(i) = dvNew_reg_p(i)("citaj") & ", " & dvNew_reg_p(i)("datzan")
        Next

        ' The font is set before the text so the body comes out in 8 pt Arial. Headings get their
        ' fonts later by selection.
        RichTextBoxEx1.Font = pismoVystup
        RichTextBoxEx1.Text = "Protokol zo zápisu vstupných údajov z výkazu V18-01 o jazykovej škole" & vbNewLine & vbNewLine &
        "za :" & vbNewLine & vbNewLine & "Počet vykazujúcich jednotiek podľa registra : xxxx" & vbNewLine & "Počet vykazujúcich jednotiek podľa výkazov : yyyy" & vbNewLine &
        "Počet správnych výkazov : zzzz" & vbNewLine & "Počet chybných výkazov :qqqq" & vbNewLine & vbNewLine & "VÝPIS CHYBNÝCH VÝKAZOV" & vbNewLine & vbNewLine

        For iRow = 0 To ds_protokol.Tables("sv18_01A").Rows.Count - 1

            ' Narrows dv_01B to the rows of this report. The zisti functions and the kontrolujO1
            ' and kontrolujO2 loops below read through it.
            dv_01B.Table = ds_protokol.Tables("sv18_01B")
            dv_01B.RowFilter = "kodsko='" & ds_protokol.Tables("sv18_01A").Rows(iRow)("kodsko") & "'"
            CHYBA_O1 = zisti_ci_je_chyba_v_01b_O1()
            CHYBA_O2 = zisti_ci_je_chyba_v_01b_O2()


            ' A report is faulty when any of its four sv18_01A flags is True or any of its
            ' sv18_01B rows carries a flag. Otherwise it only increases pozVstup.
            If ds_protokol.Tables("sv18_01A").Rows(iRow)("chyba_ks1") = True Or ds_protokol.Tables("sv18_01A").Rows(iRow)("chyba_ks2") = True _
                Or ds_protokol.Tables("sv18_01A").Rows(iRow)("chyba_o3") = True Or ds_protokol.Tables("sv18_01A").Rows(iRow)("chyba_o4") = True _
                Or CHYBA_O1 Or CHYBA_O2 Then

                ' ReDim(0) leaves each array with one element that is Nothing. Len of Nothing is
                ' 0, which the Len tests below read as "no messages". Zeroing the sums keeps
                ' totals from carrying over between reports.
                ReDim poleOdd1Chyby(0)
                ReDim poleOdd2Chyby(0)
                ReDim poleOdd4Chyby(0)
                ReDim poleKS1Chyby(0)
                ReDim poleKS2Chyby(0)
                ReDim poleKS1LogChyby(0)
                ReDim poleKS2LogChyby(0)
                Odd3Chyby = ""
                For i = 0 To 10
                    poleS1(i) = 0
                Next
                For i = 0 To 13
                    poleS2(i) = 0
                Next
                dvNew_reg_p.RowFilter = "kodsko='" & ds_protokol.Tables("sv18_01A").Rows(iRow)("kodsko") & "'"

                ' The heading is the register citaj for this kodsko. The same string is kept in
                ' poleChybnychVykazov so it can be underlined later.
                RichTextBoxEx1.Text += dvNew_reg_p(0)("citaj") & vbNewLine & vbNewLine
                ' pocChybnych counts faulty reports, is the next free index in
                ' poleChybnychVykazov and becomes qqqq.
                ReDim Preserve poleChybnychVykazov(pocChybnych)
                poleChybnychVykazov(pocChybnych) = dvNew_reg_p(0)("citaj")
                pocChybnych += 1
                ' Restarting the shared indexes makes the first message of this report land at
                ' index 0.
                indexPoleCHyb1 = -1
                indexPoleCHyb2 = -1
                If CHYBA_O1 = True Or ds_protokol.Tables("sv18_01A").Rows(iRow)("chyba_ks1") = True Then

                    ' iKOl runs over the sv18_01B rows of the report, checking each row and adding
                    ' it into poleS1.
                    For iKOl = 0 To dv_01B.Count - 1

                        kontrolujO1(iKOl)
                        pripocitajO1(iKOl, poleS1)

                    Next
                    ' A non-empty first element means at least one message was added since the
                    ' reset.
                    If Len(poleOdd1Chyby(0)) <> 0 Then

                        For j = 0 To UBound(poleOdd1Chyby)

                            RichTextBoxEx1.Text += poleOdd1Chyby(j) & vbNewLine

                        Next

                        RichTextBoxEx1.Text += vbNewLine

                    End If
                End If

                If ds_protokol.Tables("sv18_01A").Rows(iRow)("chyba_KS1") = True Or ds_protokol.Tables("sv18_01A").Rows(iRow)("chyba_KS2") = True Then
                    ' Only the KS1 part of this first call is used. KS2 is checked again below,
                    ' after poleS2 has been summed over the languages, and kontrolujKS resets poleKS2Chyby
                    ' itself, so only that second result is printed.
                    kontrolujKS(iRow, poleS1, poleS2)
                End If

                If ds_protokol.Tables("sv18_01A").Rows(iRow)("chyba_KS1") = True Then
                    ' The KS1 mismatch messages come from the first kontrolujKS call above.
                    ' kontrolujKS1_log adds the ordering messages for the same checksum row.
                    kontrolujKS1_log(iRow)

                    If Len(poleKS1Chyby(0)) <> 0 Then

                        For j = 0 To UBound(poleKS1Chyby)

                            RichTextBoxEx1.Text += poleKS1Chyby(j) & vbNewLine

                        Next

                        RichTextBoxEx1.Text += vbNewLine

                    End If

                    If Len(poleKS1LogChyby(0)) <> 0 Then

                        For j = 0 To UBound(poleKS1LogChyby)

                            RichTextBoxEx1.Text += poleKS1LogChyby(j) & vbNewLine

                        Next

                        RichTextBoxEx1.Text += vbNewLine

                    End If

                End If

                If CHYBA_O2 Or ds_protokol.Tables("sv18_01A").Rows(iRow)("chyba_ks2") = True Then
                    For iKOl = 0 To dv_01B.Count - 1

                        kontrolujO2(iKOl)
                        pripocitajO2(iKOl, poleS2)

                    Next
                    If Len(poleOdd2Chyby(0)) <> 0 Then

                        For j = 0 To UBound(poleOdd2Chyby)

                            RichTextBoxEx1.Text += poleOdd2Chyby(j) & vbNewLine

                        Next

                        RichTextBoxEx1.Text += vbNewLine

                    End If

                End If

                If ds_protokol.Tables("sv18_01A").Rows(iRow)("chyba_KS1") = True Or ds_protokol.Tables("sv18_01A").Rows(iRow)("chyba_KS2") = True Then
                    kontrolujKS(iRow, poleS1, poleS2)

                End If

                If ds_protokol.Tables("sv18_01A").Rows(iRow)("chyba_KS2") = True Then     ' logicka chyba v kontrole KS2
                    kontrolujKS2_log(iRow)  ' logicka chyba v kontrole KS2


                    If Len(poleKS2Chyby(0)) <> 0 Then

                        For j = 0 To UBound(poleKS2Chyby)

                            RichTextBoxEx1.Text += poleKS2Chyby(j) & vbNewLine

                        Next

                        RichTextBoxEx1.Text += vbNewLine

                    End If

                    If Len(poleKS2LogChyby(0)) <> 0 Then

                        For j = 0 To UBound(poleKS2LogChyby)

                            RichTextBoxEx1.Text += poleKS2LogChyby(j) & vbNewLine

                        Next

                        RichTextBoxEx1.Text += vbNewLine

                    End If

                End If

                If ds_protokol.Tables("sv18_01A").Rows(iRow)("chyba_O3") = True Then
                    kontrolujO3(iRow)
                    RichTextBoxEx1.Text += Odd3Chyby & vbNewLine
                    RichTextBoxEx1.Text += vbNewLine

                End If

                If ds_protokol.Tables("sv18_01A").Rows(iRow)("chyba_O4") = True Then
                    ' Unlike the other lists, this one is printed without a Len test. When no
                    ' check fails, the single empty element gives one blank line before the
                    ' separator.
                    kontrolujO4(iRow)

                    For j = 0 To UBound(poleOdd4Chyby)

                        RichTextBoxEx1.Text += poleOdd4Chyby(j) & vbNewLine

                    Next
                    RichTextBoxEx1.Text += vbNewLine

                End If

            Else
                ' pozVstup counts reports with no flag set, and it becomes zzzz.
                pozVstup += 1

            End If
        Next

        RichTextBoxEx1.Text += "Výpis chýbajúcich výkazov" & vbNewLine & vbNewLine

        ' A school counts as missing when it is in the register but has no sv18_01A row. If the
        ' register query returned no rows, poleKodskoLost stays empty and the loop does not run.
        For j = 0 To UBound(poleKodskoLost)

            ' dv_01A carries no filter other than this one, so Count = 0 means no sv18_01A row has
            ' the kodsko taken from the first nine characters of the entry.
            dv_01A.RowFilter = "kodsko='" & poleKodskoLost(j).Substring(0, 9) & "'"
            If dv_01A.Count = 0 Then

                RichTextBoxEx1.Text += poleKodskoLost(j) & vbNewLine

            End If

        Next

        RichTextBoxEx1.Text += vbNewLine & "Záver : Potvrdzujem, že uvedený súbor zapísaných údajov je úplný a súhlasím s ďalším spracovaním." _
                               & vbNewLine & vbNewLine & "Meno zodpovedného zamestnanca :" & vbNewLine & vbNewLine & "Telefón :" & vbNewLine & "E-mail :" & vbNewLine _
                               & "Dátum :" & vbNewLine & "Podpis : ......................................"

        ' Headings use 12 pt bold. Each length passed to Select is the length of its heading: 69,
        ' 4, 22, 25 and 7 characters.
        Dim pismoOdsek As New Font("Arial", 12, FontStyle.Bold)
        ' Find under Mono does not select the match, so Select marks the whole phrase for the font.
        RichTextBoxEx1.Select(RichTextBoxEx1.Find("Protokol zo zápisu vstupných údajov z výkazu V18-01 o jazykovej škole"), 69)
        RichTextBoxEx1.SelectionFont = pismoOdsek

        RichTextBoxEx1.Select(RichTextBoxEx1.Find("za :"), 4)
        RichTextBoxEx1.SelectionFont = pismoOdsek

        RichTextBoxEx1.Select(RichTextBoxEx1.Find("VÝPIS CHYBNÝCH VÝKAZOV"), 22)
        RichTextBoxEx1.SelectionFont = pismoOdsek

        RichTextBoxEx1.Select(RichTextBoxEx1.Find("Výpis chýbajúcich výkazov"), 25)
        RichTextBoxEx1.SelectionFont = pismoOdsek

        ' Skipped when no report was faulty, because poleChybnychVykazov is then never dimensioned
        ' and UBound could not read it.
        If pocChybnych <> 0 Then

            For j = 0 To UBound(poleChybnychVykazov)
                ' Find returns the first match, which is the heading written for the faulty report; the missing
                ' list comes later and only names schools without a report.
                RichTextBoxEx1.Select(RichTextBoxEx1.Find(poleChybnychVykazov(j)), poleChybnychVykazov(j).Length)
                RichTextBoxEx1.SelectionFont = pismoV24

            Next

        End If

        RichTextBoxEx1.Select(RichTextBoxEx1.Find("Záver :"), 7)
        RichTextBoxEx1.SelectionFont = pismoOdsek

        'Zadefinuje miesta v protokole, kde sa vypíšu hodnoty čísel

        RichTextBoxEx1.Select(RichTextBoxEx1.Find("xxxx"), 4)
        ' Each placeholder is replaced in place through the selection over it. Example: 50
        ' register rows, 47 reports, 40 without flags give xxxx = 50, yyyy = 47, zzzz = 40, qqqq =
        ' 7.
        RichTextBoxEx1.SelectedText = (UBound(poleKodskoLost) + 1).ToString

        RichTextBoxEx1.Select(RichTextBoxEx1.Find("yyyy"), 4)
        ' yyyy is the number of sv18_01A rows, which no filter affects.
        RichTextBoxEx1.SelectedText = ds_protokol.Tables("sv18_01A").Rows.Count.ToString

        RichTextBoxEx1.Select(RichTextBoxEx1.Find("zzzz"), 4)
        RichTextBoxEx1.SelectedText = pozVstup.ToString

        RichTextBoxEx1.Select(RichTextBoxEx1.Find("qqqq"), 4)
        RichTextBoxEx1.SelectedText = pocChybnych.ToString

        ' Puts the caret at the first count line.
        RichTextBoxEx1.SelectionStart = RichTextBoxEx1.Find("Počet")

    End Sub
    ''' <summary>
    ''' Writes all eight message collections of the current report in section order. Every array
    ''' must already hold an element, as urobProtokol_Click leaves them after a faulty report,
    ''' because element 0 is read. Odd3Chyby is tested by its length instead.
    ''' </summary>
    Public Sub nic()
        Dim j As Integer

        If Len(poleOdd1Chyby(0)) <> 0 Then

            For j = 0 To UBound(poleOdd1Chyby)

                RichTextBoxEx1.Text += poleOdd1Chyby(j) & vbNewLine

            Next

            RichTextBoxEx1.Text += vbNewLine

        End If

        If Len(poleOdd2Chyby(0)) <> 0 Then

            For j = 0 To UBound(poleOdd2Chyby)

                RichTextBoxEx1.Text += poleOdd2Chyby(j) & vbNewLine

            Next

            RichTextBoxEx1.Text += vbNewLine

        End If

        If Len(Odd3Chyby) <> 0 Then
            RichTextBoxEx1.Text += Odd3Chyby & vbNewLine
            RichTextBoxEx1.Text += vbNewLine

        End If

        If Len(poleOdd4Chyby(0)) <> 0 Then

            For j = 0 To UBound(poleOdd4Chyby)

                RichTextBoxEx1.Text += poleOdd4Chyby(j) & vbNewLine

            Next

            RichTextBoxEx1.Text += vbNewLine

        End If

        If Len(poleKS1Chyby(0)) <> 0 Then

            For j = 0 To UBound(poleKS1Chyby)

                RichTextBoxEx1.Text += poleKS1Chyby(j) & vbNewLine

            Next

            RichTextBoxEx1.Text += vbNewLine

        End If

        If Len(poleKS1LogChyby(0)) <> 0 Then

            For j = 0 To UBound(poleKS1LogChyby)

                RichTextBoxEx1.Text += poleKS1LogChyby(j) & vbNewLine

            Next

            RichTextBoxEx1.Text += vbNewLine

        End If

        If Len(poleKS2Chyby(0)) <> 0 Then

            For j = 0 To UBound(poleKS2Chyby)

                RichTextBoxEx1.Text += poleKS2Chyby(j) & vbNewLine

            Next

            RichTextBoxEx1.Text += vbNewLine

        End If

        If Len(poleKS2LogChyby(0)) <> 0 Then

            For j = 0 To UBound(poleKS2LogChyby)

                RichTextBoxEx1.Text += poleKS2LogChyby(j) & vbNewLine

            Next

            RichTextBoxEx1.Text += vbNewLine

        End If
    End Sub

    ''' <summary>
    ''' The value returned by FormatRange is taken as the first character of the next page. Example:
    ''' with 5000 characters and 2100 fitting on page one, 2100 &lt; 5000, so another page follows.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        ' Tlac jednej strany textu.

        m_nFirstCharOnPage = RichTextBoxEx1.FormatRange(False, e, m_nFirstCharOnPage, RichTextBoxEx1.TextLength)

        If m_nFirstCharOnPage < RichTextBoxEx1.TextLength Then
            ' Ak chystame tlacit dalsiu stranu, nastavime premennu e.HasMorePages.
            e.HasMorePages = True
        Else
            ' V tomto prıpade je tlac posledna. 
            e.HasMorePages = False
        End If

    End Sub

    ''' <summary>
    ''' Fills the dataset and is called from protokol_Load before any protocol is built. The
    ''' connection string is set only when empty, pointing the ACE provider at the application
    ''' folder, where each .dbf file is read as a table.
    ''' </summary>
    Public Sub iniDS_protokol()

        If con_01ab.ConnectionString = "" Then
            Dim s_cesta As String

            s_cesta = Application.StartupPath

            con_01ab.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & s_cesta & ";Extended Properties=DBASE III;"

        End If

        ' Clearing rows and relations lets the method run again without duplicate rows or a second
        ' relation named 01A_REG.
        ds_protokol.Clear()
        ds_protokol.Relations.Clear()

        ' citaj starts with kodsko followed by " , ", which the Substring(0, 9) in urobProtokol_Click relies on.
        ' Sorting by kodsko sets the order of the missing-report list.
        cmd = New OleDbCommand("select datzan as datzan,kodsko as kodsko,kodskom as kodskom,icrkoko as icrkoko,druhsk as druhsk ,zriadz as zriadz,formaz as formaz, psc as psc,nazovo as nazovo,adruli as adruli, adrobe as adrobe,kodsko & ' , ' & nazovo & ', ' & adruli & ', ' & adrobe AS citaj" _
                                & " from register.dbf where druhsk ='813' order by kodsko", con_01ab)

        ' register is filled first and sv18_01A last. The relation is created only after all three
        ' tables hold data.
        da_reg.SelectCommand = cmd

        da_reg.Fill(ds_protokol, "register")

        cmd = New OleDbCommand("select * from sv18_01B.dbf", con_01ab)
        da_01B.SelectCommand = cmd
        da_01B.Fill(ds_protokol, "sv18_01B")

        cmd = New OleDbCommand("select * from sv18_01A.dbf", con_01ab)
        da_01A.SelectCommand = cmd
        da_01A.Fill(ds_protokol, "sv18_01A")

        Dim relation As DataRelation
        ' Adding this relation with default constraints requires kodsko to be unique in register
        ' and every sv18_01A kodsko to be present there (register holds only druhsk '813');
        ' otherwise Add throws. The lookup of dvNew_reg_p(0) in urobProtokol_Click depends on that.
        relation = New DataRelation("01A_REG", ds_protokol.Tables("register").Columns("kodsko"), ds_protokol.Tables("sv18_01A").Columns("kodsko"))
        ds_protokol.Relations.Add(relation)

        ' The views are bound to the freshly filled tables. urobProtokol_Click relies on these
        ' bindings and on dvNew_reg_p starting unfiltered.
        dv_01A.Table = ds_protokol.Tables("sv18_01A")
        dv_01B.Table = ds_protokol.Tables("sv18_01B")
        dvNew_reg_p.Table = ds_protokol.Tables("register")
        dvNew_reg_p.RowFilter = String.Empty

    End Sub

    Private Sub OpenFileDialog1_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk

    End Sub

End Class
