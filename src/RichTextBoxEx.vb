Imports System.Drawing.Printing

' RichTextBox, ktorým formuláre výkazov tlačia: FormatRange kladie text na stranu tlače po
' riadkoch písmom ovládača a kreslí ho cez e.Graphics.
Public Class RichTextBoxEx
    Inherits RichTextBox

    ''' <summary>
    ''' Kladie text od znaku charFrom po charTo do e.MarginBounds, riadok pod riadok, kým sa
    ''' zmestí; ak nie je measureOnly, aj ho kreslí. Vráti index prvého znaku, ktorý sa na stranu
    ''' nezmestil (charTo, ak sa zmestil všetok). Pri WordWrap sa dlhý riadok zalomí na šírku
    ''' strany a ďalšia časť ide na ďalší riadok; bez WordWrap ostane riadok celý.
    ''' </summary>
    Public Function FormatRange(measureOnly As Boolean, e As PrintPageEventArgs, charFrom As Integer, charTo As Integer) As Integer
        Dim text As String = Me.Text
        Dim okraje As Rectangle = e.MarginBounds
        Dim vyska As Single = Font.GetHeight(e.Graphics)
        Dim y As Single = okraje.Top
        Dim i As Integer = charFrom
        Dim koniec, dalsi, od, po, stred As Integer
        Dim riadok As String
        Dim posun As Single = 0

        ' Mono: tlačiareň (cups; jej strana nemá výrez) berie jednotku za bod, nie za stotinu palca,
        ' tak sa kreslenie zmenší. Náhľad kladie každú stranu na obrázok na výšku (PageBounds sa
        ' neotočia) a tlač na hárok podľa DefaultPageSettings dokumentu, nie podľa strany z
        ' QueryPageSettings: strana na šírku na hárku na výšku sa otočí. Otáča sa bez posunu a posunie
        ' sa text: posun v transformácii tlačiareň pri texte zmenší ešte raz. Inak by časť strany padla
        ' mimo hárok.
        Dim tlac As Boolean = e.Graphics.VisibleClipBounds.IsEmpty
        Using otocenie As New Drawing2D.Matrix
            If tlac Then
                otocenie.Scale(0.72F, 0.72F)
            End If
            If e.PageSettings.Landscape AndAlso e.PageBounds.Width < e.PageBounds.Height AndAlso Not (tlac AndAlso harokNaSirku()) Then
                otocenie.Rotate(-90)
                posun = -e.PageBounds.Height
            End If
            e.Graphics.Transform = otocenie
        End Using

        Using format As New StringFormat(StringFormat.GenericTypographic)
            format.FormatFlags = StringFormatFlags.NoWrap
            Do While i < charTo AndAlso y + vyska <= okraje.Bottom
                koniec = text.IndexOf(vbLf, i, charTo - i)
                If koniec < 0 Then koniec = charTo : dalsi = charTo Else dalsi = koniec + 1
                riadok = text.Substring(i, koniec - i).TrimEnd(ChrW(13))

                ' Zalomenie: najdlhší začiatok riadku, ktorý sa zmestí na šírku, skrátený po poslednú
                ' medzeru v ňom, ak nejaká je.
                If WordWrap AndAlso e.Graphics.MeasureString(riadok, Font, PointF.Empty, format).Width > okraje.Width Then
                    od = 1 : po = riadok.Length - 1
                    Do While od < po
                        stred = (od + po + 1) \ 2
                        If e.Graphics.MeasureString(riadok.Substring(0, stred), Font, PointF.Empty, format).Width <= okraje.Width Then od = stred Else po = stred - 1
                    Loop
                    If riadok.LastIndexOf(" "c, od - 1) > 0 Then od = riadok.LastIndexOf(" "c, od - 1) + 1
                    riadok = riadok.Substring(0, od)
                    dalsi = i + od
                End If

                If Not measureOnly Then
                    e.Graphics.DrawString(riadok, Font, Brushes.Black, okraje.Left + posun, y, format)
                End If
                y += vyska
                i = dalsi
            Loop
        End Using

        Return i
    End Function

    ''' <summary>
    ''' Hárok tlače na šírku: DefaultPageSettings dokumentu (PrintDocument) formulára, ktorý text tlačí.
    ''' </summary>
    Private Function harokNaSirku() As Boolean
        Dim formular As Form = FindForm()
        For Each pole As Reflection.FieldInfo In formular.GetType().GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            If pole.FieldType Is GetType(PrintDocument) Then Return CType(pole.GetValue(formular), PrintDocument).DefaultPageSettings.Landscape
        Next
        Return False
    End Function

    ''' <summary>Koniec behu tlače: medzi stranami sa nič neuchováva, niet čo uvoľniť.</summary>
    Public Sub FormatRangeDone()
    End Sub
End Class
