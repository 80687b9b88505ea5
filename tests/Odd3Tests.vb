''' <summary>
''' Tests the Odd3_z form, opened with Button3 from VyberKodsko_z after NovyStart. VyberSkolu
''' prepares the selection on the window thread. Each SOdpovedami callback fills the Odd3_z boxes,
''' then posts the OkButon click, so the timer can answer the message boxes that click raises.
''' Riadok reloads ds_01A from the files, so the checks see saved data, and Zatvor disposes both
''' forms on the window thread at the end.
''' </summary>
Public Class Odd3Tests

    Private Function VyberSkolu(kodsko As String) As Global.v18.VyberKodsko_z
        Dim vyber As Global.v18.VyberKodsko_z = Nothing
        NaUI(Sub()
                 vyber = Global.v18.My.MyProject.Forms.VyberKodsko_z
                 vyber.Show()
                 ' The " ," suffix matches only the exact code; no match gives -1 and leaves
                 ' nothing selected.
                 vyber.CBKodsko_z.SelectedIndex = vyber.CBKodsko_z.FindString(kodsko & " ,")
                 vyber.TBSamsko.Text = "1"
             End Sub)
        Return vyber
    End Function

    ''' <summary>Odd3_z (skryté, s vlastníkom) a VyberKodsko_z zatvorené na vlákne okien, nie až finalizátorom.</summary>
    Private Sub Zatvor(vyber As Global.v18.VyberKodsko_z)
        NaUI(Sub()
                 ' Disposing the default Odd3_z here keeps it from being left to the finalizer.
                 Global.v18.My.MyProject.Forms.Odd3_z.Dispose()
                 vyber.Dispose()
             End Sub)
    End Sub

    Private Function Riadok(kodsko As String) As DataRow
        Dim r As DataRow = Nothing
        NaUI(Sub()
                 iniDS_01A()
                 ' Single throws unless exactly one row has this code, so each call also checks
                 ' that there are no duplicates.
                 r = ds_01A.Tables("sv18_01A").Select("kodsko='" & kodsko & "'").Single()
             End Sub)
        Return r
    End Function

    ''' <summary>
    ''' Oddiel III. z VyberKodsko_z: nová veta s nulami v ostatných oddieloch, potom oprava, ktorej
    ''' 0316 nesedí: "Nie" nechá okno otvorené s chybou na 0316, "Áno" zapíše opravu a chyba_o3.
    ''' </summary>
    <Fact>
    Sub Zapis_Oprava_NesuhlasSuctuPoPotvrdeni()
        NaUI(Sub() NovyStart())
        Dim vyber = VyberSkolu("017050003")
        Dim nacitane As String = ""
        Dim poNie As String = ""
        ' No answers are queued: 3+2+1+0+4 = 10 equals 0316, so the write raises no question.
        SOdpovedami(Sub() vyber.Button3.PerformClick(), {}, Sub(f)
                                                               Dim o3 = DirectCast(f, Global.v18.Odd3_z)
                                                               ' A new school starts with 0 in both boxes, giving
                                                               ' "00".
                                                               nacitane = o3.TB301_02.Text & o3.TB316_02.Text
                                                               o3.TB301_02.Text = "3" : o3.TB302_02.Text = "2" : o3.TB303_02.Text = "1"
                                                               o3.TB305_02.Text = "4" : o3.TB316_02.Text = "10"
                                                               o3.BeginInvoke(Sub() o3.OkButon.PerformClick())
                                                           End Sub)
        Assert.Equal("00", nacitane)
        Dim r = Riadok("017050003")
        ' Columns 34 to 39 hold 0301 to 0305 and 0316; TB304_02 was not set and stays 0.
        Assert.Equal({3.0, 2, 1, 0, 4, 10}, Enumerable.Range(34, 6).Select(Function(i) CDbl(r(i))))
        ' The new row's other sections are written as zeros, so P0116_02 is 0.
        Assert.Equal(0.0, r("P0116_02"))
        Assert.Equal("1", r("samsko"))
        Assert.False(r("CHYBA_O3"))

        ' Now 5+2+1+0+4 = 12 is not 10, so each OK click asks a question: the first, answered No,
        ' leaves the form open with the error on 0316; the second, answered Yes, writes the row
        ' with CHYBA_O3.
        Dim hlasky = SOdpovedami(Sub() vyber.Button3.PerformClick(), {DialogResult.No, DialogResult.Yes},
                                 Sub(f)
                                     Dim o3 = DirectCast(f, Global.v18.Odd3_z)
                                     nacitane = o3.TB301_02.Text & o3.TB316_02.Text
                                     o3.TB301_02.Text = "5"
                                     o3.BeginInvoke(Sub()
                                                        o3.OkButon.PerformClick()
                                                        ' Joining the Boolean Visible to the message text
                                                        ' appends "True".
                                                        poNie = o3.ErrorProvider2.GetError(o3.TB316_02) & o3.Visible
                                                        o3.OkButon.PerformClick()
                                                    End Sub)
                                 End Sub)
        Assert.Equal("310", nacitane)
        Assert.Equal("Riadok 0316 sa nerovná súčtu 0301+0302+0303+0304+0305 !True", poNie)
        Assert.Equal(2, hlasky.Count)
        Assert.All(hlasky, Sub(h) Assert.Equal("Ešte ste neopravili všetky chyby, chcete vetu zapisať aj s chybami ?", h))
        r = Riadok("017050003")
        ' Still one row, so the correction updated the existing row instead of adding one.
        Assert.Equal(1, ds_01A.Tables("sv18_01A").Rows.Count)
        Assert.Equal({5.0, 2, 1, 0, 4, 10}, Enumerable.Range(34, 6).Select(Function(i) CDbl(r(i))))
        Assert.True(r("CHYBA_O3"))
        Zatvor(vyber)
    End Sub

    ''' <summary>
    ''' Položka nad 3 znaky alebo nečíselná: Validating ju označí, Zápis potom nič nezapíše ani sa
    ''' nepýta, Naspäť značky zmaže a odíde bez zápisu.
    ''' </summary>
    <Fact>
    Sub ChybnaPolozka_ZapisNicNerobi_NaspatOdide()
        NaUI(Sub() NovyStart())
        Dim vyber = VyberSkolu("017050003")
        Dim chyby As New List(Of String)
        Dim hlasky = SOdpovedami(Sub() vyber.Button3.PerformClick(), {},
                                 Sub(f)
                                     Dim o3 = DirectCast(f, Global.v18.Odd3_z)
                                     ' Four characters exceed the 3-character limit;
                                     ' ValidateChildren runs Validating on every box, which marks
                                     ' the error.
                                     o3.TB302_02.Text = "1234"
                                     o3.ValidateChildren()
                                     chyby.Add(o3.ErrorProvider1.GetError(o3.TB302_02))
                                     o3.TB316_02.Text = "x"
                                     o3.ValidateChildren()
                                     chyby.Add(o3.ErrorProvider1.GetError(o3.TB316_02))
                                     ' With marked boxes, OK neither writes nor asks a question;
                                     ' the form stays visible, and the Boolean is stored in the
                                     ' string list as "True".
                                     o3.OkButon.PerformClick()
                                     chyby.Add(o3.Visible)
                                     ' Naspäť clears the marks and closes without writing, so
                                     ' TB302_02's error becomes empty.
                                     o3.CancelButon.PerformClick()
                                     chyby.Add(o3.ErrorProvider1.GetError(o3.TB302_02))
                                 End Sub)
        Dim err = "Položka môže mať maximálne 3 znaky a musí byť numerická !"
        Assert.Equal({err, err, "True", ""}, chyby)
        Assert.Empty(hlasky)
        NaUI(Sub() iniDS_01A())
        ' Zero rows after the reload show that nothing was saved.
        Assert.Equal(0, ds_01A.Tables("sv18_01A").Rows.Count)
        Zatvor(vyber)
    End Sub

End Class
