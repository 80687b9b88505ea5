Imports System.Drawing.Printing
Imports System.IO
Imports System.Text.RegularExpressions

Public Class TlacTests

    ''' <summary>
    ''' Výkaz dlhší ako strana: PrintPage formulára stránkuje cez FormatRange až po koniec textu
    ''' a každá ďalšia strana začína riadkom hneď za posledným, ktorý sa zmestil na predošlú
    ''' (nič sa nestratí ani nezopakuje).
    ''' </summary>
    <Fact>
    Public Sub DlhyVykazIdeNaViacStranBezStraty()
        ' The whole test runs on the UI thread, where the form and its print document live.
        NaUI(Sub()
                 Dim f = Global.v18.My.MyProject.Forms.pos_kur
                 Dim riadkov As Integer = 250
                 Dim konce As New List(Of Integer)
                 Dim naStranu As Integer = 0
                 Dim pozicia = f.GetType().GetField("m_nFirstCharOnPage", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                 ' With wrapping off, each of the 250 lines prints as exactly one line. A page
                 ' therefore holds floor(margin height / line height) lines.
                 f.RichTextBoxEx1.WordWrap = False
                 ' The closing "│" after each number keeps the later IndexOf searches exact: "│
                 ' Riadok 1 │" cannot match inside "│ Riadok 10 │".
                 f.RichTextBoxEx1.Text = String.Join(vbCrLf, Enumerable.Range(1, riadkov).Select(Function(i) "│ Riadok " & i & " │"))
                 ' Records m_nFirstCharOnPage after each page. The expectation below treats it as
                 ' the first character of the following page, or as the text length after the last
                 ' page.
                 AddHandler f.PrintDocument1.PrintPage, Sub(s, e)
                                                            ' This is computed inside the handler because the
                                                            ' page Graphics is only available here. It gets the
                                                            ' same value on every page.
                                                            naStranu = CInt(Math.Floor(e.MarginBounds.Height / f.RichTextBoxEx1.Font.GetHeight(e.Graphics)))
                                                            konce.Add(pozicia.GetValue(f))
                                                        End Sub
                 ' PreviewPrintController renders the pages in memory, so no printer is involved.
                 f.PrintDocument1.PrintController = New PreviewPrintController
                 f.PrintDocument1.Print()

                 Dim text = f.RichTextBoxEx1.Text
                 Dim ocakavane = Enumerable.Range(1, CInt(Math.Ceiling(riadkov / naStranu))).Select(Function(k) If(k * naStranu < riadkov, text.IndexOf("│ Riadok " & (k * naStranu + 1) & " │"), text.Length)).ToList()
                 ' More than one recorded page proves the text really overflowed a page.
                 Assert.True(konce.Count > 1)
                 Assert.Equal(ocakavane, konce)
                 f.Dispose()
             End Sub)
    End Sub

    ''' <summary>
    ''' Protokol s Vzhľadom na šírku a ľavým okrajom 10 mm vytlačený do tlačiarne PDF (.ci/tlaciaren):
    ''' hárok na šírku, text od okraja 10 mm (28 bodov) a celé riadky.
    ''' </summary>
    <Fact>
    Public Sub Protokol_VzhladNaSirkuSOkrajom_DoTlace()
        NaUI(Sub() NovyStart())
        Dim adresarPdf = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        ' A snapshot of the PDF folder, so Except can tell apart the file this print creates.
        Dim pred = If(Directory.Exists(adresarPdf), Directory.GetFiles(adresarPdf), New String() {})
        Dim obsah As String = Nothing
        ' Each window the click opens is handled once its message loop runs. The protocol window
        ' generates the text, keeps a copy, opens the layout settings, prints and closes. A window
        ' containing radio_landscape gets landscape and a 10 mm left margin. Any other window is
        ' confirmed with its first button labelled OK.
        SOdpovedami(Sub() Global.v18.My.MyProject.Forms.Menu.ProtokolToolStripMenuItem.PerformClick(), {},
                    Sub(f) f.BeginInvoke(Sub()
                                             Dim p = TryCast(f, Global.v18.protokol)
                                             If p IsNot Nothing Then
                                                 p.urobProtokol.PerformClick()
                                                 obsah = p.RichTextBoxEx1.Text
                                                 p.cmdVzhlad.PerformClick()
                                                 p.cmdTlac.PerformClick()
                                                 p.cmdSpat.PerformClick()
                                             ElseIf f.Controls.Find("radio_landscape", True).Length > 0 Then
                                                 DirectCast(f.Controls.Find("radio_landscape", True)(0), RadioButton).Checked = True
                                                 f.Controls.Find("textbox_left", True)(0).Text = "10"
                                                 DirectCast(f.Controls.Find("button_ok", True)(0), Button).PerformClick()
                                             Else
                                                 Ovladace(f).OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
                                             End If
                                         End Sub))
        Dim pdf As String = Nothing
        ' Polls for up to about 20 seconds (100 × 200 ms) until a new file exists and pdfinfo can
        ' already report its page size.
        For i = 1 To 100
            pdf = If(Directory.Exists(adresarPdf), Directory.GetFiles(adresarPdf).Except(pred).FirstOrDefault(), Nothing)
            If pdf IsNot Nothing AndAlso Vystup("pdfinfo", pdf).Contains("Page size") Then Exit For
            Threading.Thread.Sleep(200)
        Next
        ' Expects a landscape sheet 841 points wide and between 590 and 599 points high.
        Assert.Matches("Page size: +841 x 59\d pts", Vystup("pdfinfo", pdf))
        Dim slova = Regex.Matches(Vystup("pdftotext", "-bbox " & pdf & " -"), "xMin=""([0-9.]+)""")
        ' 10 mm is 10 × 72 / 25.4 ≈ 28.3 points, so the leftmost word must start between 26 and
        ' 30. Val parses the decimal point regardless of the current culture.
        Assert.InRange(slova.Cast(Of Match).Min(Function(m) CDbl(Val(m.Groups(1).Value))), 26.0, 30.0)
        ' Whitespace runs are collapsed on both sides, so only the words of each line and their
        ' order are compared, not the column spacing.
        Dim vytlacene = Jednoriadkovo(Vystup("pdftotext", "-layout " & pdf & " -"))
        For Each riadok In obsah.Split(vbLf).Select(AddressOf Jednoriadkovo).Where(Function(r) r <> "")
            Assert.Contains(riadok, vytlacene)
        Next
    End Sub

    ''' <summary>
    ''' Lazily yields every nested control depth-first, each control before its children.
    ''' </summary>
    Private Function Ovladace(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(Ovladace(x)))
    End Function

    Private Function Vystup(program As String, argumenty As String) As String
        ' Standard output is read to the end before WaitForExit, so a large output cannot fill the
        ' pipe and stall the child process.
        Using p = Process.Start(New ProcessStartInfo(program, argumenty) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Vystup = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
        End Using
    End Function

    Private Function Jednoriadkovo(s As String) As String
        Return Regex.Replace(s, "\s+", " ").Trim()
    End Function

End Class
