Imports System.Drawing.Printing

Public Class TlacTests

    ''' <summary>
    ''' Výkaz dlhší ako strana: PrintPage formulára stránkuje cez FormatRange až po koniec textu
    ''' a každá ďalšia strana začína riadkom hneď za posledným, ktorý sa zmestil na predošlú
    ''' (nič sa nestratí ani nezopakuje).
    ''' </summary>
    <Fact>
    Public Sub DlhyVykazIdeNaViacStranBezStraty()
        NaUI(Sub()
                 Dim f = Global.v18.My.MyProject.Forms.pos_kur
                 Dim riadkov As Integer = 250
                 Dim konce As New List(Of Integer)
                 Dim naStranu As Integer = 0
                 Dim pozicia = f.GetType().GetField("m_nFirstCharOnPage", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                 f.RichTextBoxEx1.WordWrap = False
                 f.RichTextBoxEx1.Text = String.Join(vbCrLf, Enumerable.Range(1, riadkov).Select(Function(i) "│ Riadok " & i & " │"))
                 AddHandler f.PrintDocument1.PrintPage, Sub(s, e)
                                                            naStranu = CInt(Math.Floor(e.MarginBounds.Height / f.RichTextBoxEx1.Font.GetHeight(e.Graphics)))
                                                            konce.Add(pozicia.GetValue(f))
                                                        End Sub
                 f.PrintDocument1.PrintController = New PreviewPrintController
                 f.PrintDocument1.Print()

                 Dim text = f.RichTextBoxEx1.Text
                 Dim ocakavane = Enumerable.Range(1, CInt(Math.Ceiling(riadkov / naStranu))).Select(Function(k) If(k * naStranu < riadkov, text.IndexOf("│ Riadok " & (k * naStranu + 1) & " │"), text.Length)).ToList()
                 Assert.True(konce.Count > 1)
                 Assert.Equal(ocakavane, konce)
                 f.Dispose()
             End Sub)
    End Sub

End Class
