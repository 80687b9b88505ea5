''' <summary>
''' Tests the Odd2 form, opened with Button2 from VyberKodsko_z. OtvorOdd2 selects the school, then
''' runs the test steps as a posted call inside the open modal form while SOdpovedami answers
''' message boxes. An exception thrown by those steps is stored, the form is closed if it is still
''' open, and the exception is thrown again after the modal loop ends. Some tests then call
''' iniDS_01A and iniDS_01B to reload from the program's files and check what was saved. The
''' check-rule test builds an Odd2 that is never shown and calls kontrolujOdd2 and kontrolujKS2
''' directly.
''' </summary>
Public Class Odd2Tests

    ''' <summary>
    ''' VyberKodsko_z so školou 017050003 (samostatná) a "Oddiel II."; naOdd2 beží v otvorenom Odd2 cez
    ''' BeginInvoke, mimo časovača SOdpovedami (Mono ho počas jeho Tick znovu nespustí a okná správ by
    ''' ostali bez odpovede).
    ''' </summary>
    Private Function OtvorOdd2(naOdd2 As Action(Of Global.v18.Odd2), odpovede As DialogResult()) As List(Of String)
        ' Both locals are set inside closures that run on the window thread and are read back on
        ' the test thread.
        Dim vyber As Global.v18.VyberKodsko_z = Nothing
        Dim chyba As Exception = Nothing
        NaUI(Sub()
                 vyber = Global.v18.My.MyProject.Forms.VyberKodsko_z
                 vyber.Show()
                 Application.DoEvents() ' Mono spúšťa Load až zo správy okna
                 ' Index 2 depends on the item order in the template data; the test body checks it
                 ' through lblSkola starting with "017050003 ,".
                 vyber.CBKodsko_z.SelectedIndex = 2
                 vyber.TBSamsko.Text = "1"
             End Sub)
        Dim hlasky = SOdpovedami(Sub() vyber.Button2.PerformClick(), odpovede,
                                 Sub(f) f.BeginInvoke(New Action(Sub()
                                                                     Try
                                                                         naOdd2(DirectCast(f, Global.v18.Odd2))
                                                                     Catch ex As Exception
                                                                         ' The failure is stored here instead of being thrown
                                                                         ' inside the posted call, so that it is thrown from
                                                                         ' OtvorOdd2 once SOdpovedami has returned.
                                                                         chyba = ex
                                                                     End Try
                                                                     ' Closing a form that is still visible lets the
                                                                     ' modal loop return even when the steps failed or
                                                                     ' ended before Naspäť closed it.
                                                                     If f.Visible Then f.Close()
                                                                 End Sub)))
        If chyba IsNot Nothing Then Throw New Exception(chyba.Message, chyba)
        Return hlasky
    End Function

    ''' <summary>
    ''' Writes 14 space-separated values into TextBox{prvy} to TextBox{prvy+13}; for example, prvy
    ''' 141 fills TextBox141 to TextBox154. Fewer than 14 values throws, and a name not found
    ''' directly in f.Controls yields Nothing.
    ''' </summary>
    Private Sub Vypln(f As Global.v18.Odd2, prvy As Integer, hodnoty As String)
        Dim h = hodnoty.Split(" "c)
        For i = 0 To 13
            f.Controls("TextBox" & (prvy + i)).Text = h(i)
        Next
    End Sub

    <Fact>
    Sub Zapis_Oprava_Vymaz_KontrolnySucet_Naspat()
        NaUI(Sub() NovyStart())
        Dim skola As String = Nothing
        Dim hlasky = OtvorOdd2(Sub(f)
                                   skola = f.lblSkola.Text
                                   ' A count of 1 is only the grid's empty new row, so no language
                                   ' is saved yet.
                                   Assert.Equal(1, f.DataGridView1.RowCount)
                                   For Each jazyk In {"nemecký jazyk", "anglický jazyk"}
                                       ' Both languages get the same values, which pass every
                                       ' rule, so these writes raise no message.
                                       f.cmdJazykyZapis.PerformClick()
                                       f.cmbJazykyZapis.SelectedItem = jazyk
                                       Vypln(f, 1, "2 20 1 8 0 0 1 6 0 0 0 0 1 3")
                                       f.cmdZapis.PerformClick()
                                   Next
                                   f.cmdJazykyOprava.PerformClick()
                                   f.cmbJazykyOprava.SelectedItem = "anglický jazyk"
                                   f.TextBox1.Text = "4"
                                   f.cmdZapis.PerformClick()
                                   f.cmbJazykyOprava.SelectedItem = "nemecký jazyk"
                                   ' The Yes confirmation deletes German; it leaves the correction
                                   ' list and returns to the list of languages to write.
                                   f.cmdVymazJazyk.PerformClick()
                                   Assert.Equal({"anglický jazyk"}, f.cmbJazykyOprava.Items.Cast(Of String))
                                   Assert.Contains("nemecký jazyk", f.cmbJazykyZapis.Items.Cast(Of String))
                                   ' English is written but the check sum is zero, so Naspäť shows
                                   ' a message (answered OK) and the form stays open.
                                   f.cmdCancel.PerformClick()
                                   ' The eighth value is 7 while the English row has 6, so only s9
                                   ' fails and its label is marked; the question about writing
                                   ' with errors gets Yes, and the following notice gets OK from
                                   ' the empty queue.
                                   Vypln(f, 141, "4 20 1 8 0 0 1 7 0 0 0 0 1 3")
                                   f.cmdZapisKS.PerformClick()
                                   Assert.Equal("Chyba kontrolného súčtu - s9", f.ErrorProvider2.GetError(f.Label35))
                                   Assert.Equal("", f.ErrorProvider2.GetError(f.Label34))
                                   f.cmdJazykyZapis.PerformClick()
                                   f.cmbJazykyZapis.SelectedItem = "arabský jazyk"
                                   ' Rejected with the all-zero message, which shows the item
                                   ' boxes hold zeros at this point.
                                   f.cmdZapis.PerformClick()
                                   ' A language and a non-zero check sum are both present, so
                                   ' Naspäť closes the form without a message.
                                   f.cmdCancel.PerformClick()
                               End Sub, {DialogResult.Yes, DialogResult.OK, DialogResult.Yes})
        Assert.Equal({"Naozaj chcete vymazať vetu s jazykom :nemecký jazyk ?",
                      "Sú zapísané(ý) jazyk(y) ale zapísaný kontrolný súčet je nulový, doplňte kontrolný súčet, alebo vymaže jazyk",
                      "Ešte ste neopravili všetky chyby, chcete vetu zapísať aj s chybami ?",
                      "Kontrolný súčet oddielu II. bol zapísaný !",
                      "Všetky hodnoty položiek sú nulové, nebude zápis !"}, hlasky)
        Assert.StartsWith("017050003 ,", skola)

        ' Zo súborov nanovo: jeden jazyk s opravou, kontrolný súčet s chybou.
        NaUI(Sub()
                 ' Reloading from the files shows the writes reached the saved data, not only the
                 ' in-memory tables.
                 iniDS_01A()
                 iniDS_01B()
             End Sub)
        Dim jazyky = ds_01B.Tables("sv18_01B").Select("kodsko='017050003'")
        Assert.Equal({"EN"}, jazyky.Select(Function(r) r("JAZMZN").ToString()))
        ' Columns 15 to 28 of the 01B row hold the 14 items; the 4.0 is the correction, and the
        ' Integer literals widen to Double in the array.
        Assert.Equal({4.0, 20, 1, 8, 0, 0, 1, 6, 0, 0, 0, 0, 1, 3}, Enumerable.Range(15, 14).Select(Function(i) CDbl(jazyky(0)(i))))
        Dim a = ds_01A.Tables("sv18_01A").Select("kodsko='017050003'")(0)
        Assert.Equal(7.0, a("P0216_09"))
        ' The check sum was saved with its error, so CHYBA_KS2 is set and P0216_09 holds the
        ' mismatched 7.
        Assert.True(a("CHYBA_KS2"))

        ' Znovu otvorený oddiel ukáže zapísané.
        OtvorOdd2(Sub(f)
                      ' Two rows: the saved English row and the empty new row.
                      Assert.Equal(2, f.DataGridView1.RowCount)
                      Assert.Equal("anglický jazyk", f.DataGridView1.Rows(0).Cells(0).Value)
                      Assert.Equal({"anglický jazyk"}, f.cmbJazykyOprava.Items.Cast(Of String))
                      Assert.DoesNotContain("anglický jazyk", f.cmbJazykyZapis.Items.Cast(Of String))
                      Assert.Equal("7", f.TextBox148.Text)
                      f.cmdCancel.PerformClick()
                  End Sub, {})
    End Sub

    <Fact>
    Sub Naspat_KontrolnySucetBezJazyka_NepustiPokialNieJeVynulovany()
        NaUI(Sub() NovyStart())
        Dim zatvorene As Boolean
        Dim hlasky = OtvorOdd2(Sub(f)
                                   ' A check sum with no language raises the question about
                                   ' writing with errors, answered with the single queued Yes.
                                   f.TextBox150.Text = "2"
                                   f.cmdZapisKS.PerformClick()
                                   ' This Naspäť is refused with a message, because a non-zero
                                   ' check sum is saved with no language.
                                   f.cmdCancel.PerformClick()
                                   ' After cmdNulujKS, the zero check sum is written and the next
                                   ' Naspäť closes the form.
                                   f.cmdNulujKS.PerformClick()
                                   f.cmdZapisKS.PerformClick()
                                   f.cmdCancel.PerformClick()
                                   ' Read inside the steps, before OtvorOdd2 closes the form
                                   ' itself.
                                   zatvorene = f.DialogResult = DialogResult.Cancel
                               End Sub, {DialogResult.Yes})
        Assert.Equal({"Ešte ste neopravili všetky chyby, chcete vetu zapísať aj s chybami ?",
                      "Kontrolný súčet oddielu II. bol zapísaný !",
                      "Nie je zapísaný žiaden jazyk ale zapísaný kontrolný súčet je nenulový,vymažte kontrolný súčet, alebo doplňte jazyk",
                      "Kontrolný súčet oddielu II. bol zapísaný !"}, hlasky)
        Assert.True(zatvorene)
    End Sub

    ''' <summary>
    ''' Prázdna položka jazyka a nečíselná v kontrolnom súčte: Validating ich označí a zápis nič
    ''' nezapíše ani nezavrie okno; opravené sa zapíšu a jazyk má v gride riadok 0201.
    ''' </summary>
    <Fact>
    Sub ChybnaPolozka_ZapisOdmietnuty_OpravenaSaZapise()
        NaUI(Sub() NovyStart())
        Dim z As New List(Of Object)
        Dim hlasky = OtvorOdd2(Sub(f)
                                   f.cmdJazykyZapis.PerformClick()
                                   f.cmbJazykyZapis.SelectedItem = "francúzsky jazyk"
                                   Vypln(f, 1, "2 20 1 8 0 0 1 6 0 0 0 0 1 3")
                                   ' This is Pomocnik.Zadaj, which focuses the box and tabs away
                                   ' to run Validating; this class defines no Zadaj of its own.
                                   Zadaj(f.TextBox1, "")
                                   f.cmdZapis.PerformClick()
                                   ' -1 and True show that the empty item blocked the write
                                   ' without saving a 01A row or closing the form.
                                   z.AddRange({f.ErrorProvider1.GetError(f.TextBox1), dodajIndexRow01A("017050003"), f.Visible})
                                   Zadaj(f.TextBox1, "2")
                                   f.cmdZapis.PerformClick()
                                   ' The French row's code is "0201", the first code in this
                                   ' section.
                                   z.Add(f.DataGridView1.Rows(0).Cells(1).Value)
                                   Vypln(f, 141, "2 20 1 8 0 0 1 6 0 0 0 0 1 3")
                                   Zadaj(f.TextBox141, "x")
                                   f.cmdZapisKS.PerformClick()
                                   z.Add(f.ErrorProvider1.GetError(f.TextBox141))
                                   Zadaj(f.TextBox141, "2")
                                   f.cmdZapisKS.PerformClick()
                                   f.cmdCancel.PerformClick()
                               End Sub, {})
        Dim err = "Položka môže mať maximálne 3 znaky a musí byť numerická !"
        Assert.Equal({err, -1, True, "0201", err}, z)
        Assert.Equal({"Kontrolný súčet oddielu II. bol zapísaný !"}, hlasky)
        ' The first French item, P0200_02, holds the corrected 2.
        Assert.Equal(2.0, ds_01B.Tables("sv18_01B").Rows(dodajIndexRow01B("017050003", "FR"))("P0200_02"))
    End Sub

    ''' <summary>s2 &gt; s3 ... s14 &gt; s15 v oboch riadkoch a súčty stĺpcov gridu proti kontrolnému súčtu.</summary>
    <Fact>
    Sub KontrolujOdd2_KontrolujKS2_Pravidla()
        Dim chyby As String(,) = Nothing, chybyKS As String(,) = Nothing
        NaUI(Sub()
                 ' The form is created but never shown, and disposed when the block ends; the
                 ' check methods run against its boxes and grid directly.
                 Using f As New Global.v18.Odd2
                     Vypln(f, 1, "5 2 2 5 3 3 0 1 1 0 x 9 9 8")
                     Vypln(f, 141, "3 5 7 0 0 0 0 0 0 0 0 0 9 8")
                     ' The grid column sums are 1+2=3, 2+3=5 and 3+3=6, against the check sum
                     ' boxes 3, 5 and 7.
                     f.DataGridView1.Rows.Add("a", "0101", 1, 2, 3)
                     f.DataGridView1.Rows.Add("b", "0102", 2, 3, 3)
                     chyby = f.kontrolujOdd2()
                     chybyKS = f.kontrolujKS2()
                 End Using
             End Sub)
        ' Each array has 42 rows; column 1 holds "t" for a flagged entry and column 0 holds the
        ' entered text, as the "x" and "8" checks show.
        Dim oznacene = Function(ch As String(,)) Enumerable.Range(0, 42).Where(Function(i) ch(i, 1) = "t").ToArray()
        Assert.Equal({0, 8, 12, 16, 26}, oznacene(chyby))
        Assert.Equal("x", chyby(10, 0))
        Assert.Equal("8", chyby(27, 0))
        Assert.Equal({0, 8, 12, 16, 26, 30, 40, 41}, oznacene(chybyKS))
    End Sub

End Class
