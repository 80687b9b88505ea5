''' <summary>
''' Tests the Odd1 form, reached by clicking Button1 on VyberKodsko_z. Each test first runs
''' NovyStart on the window thread. SOdpovedami then opens the form, answers each message box from
''' its queue in the order the boxes appear and collects their texts, while NaOdd1 runs the test
''' steps inside the open Odd1. The steps must stay in their order, because any click may raise a
''' message box that takes the next queued answer. After the form closes, the tests check the rows
''' and CHYBA flags in ds_01A and ds_01B.
''' </summary>
Public Class Odd1Tests

    ''' <summary>Škola 017050003 (813, samostatná) vybraná vo VyberKodsko_z, ako ju vyberie používateľ.</summary>
    Private Function VyberSkolu() As Global.v18.VyberKodsko_z
        ' Takes the default My.Forms instance, so a later test step can reach the same form again
        ' through My.MyProject.Forms.VyberKodsko_z with its selection still set.
        Dim v = Global.v18.My.MyProject.Forms.VyberKodsko_z
        v.Show()
        ' The trailing " ," matches only the exact code and not a longer one with the same prefix;
        ' FindString returns -1 when nothing matches, which leaves no school selected.
        v.CBKodsko_z.SelectedIndex = v.CBKodsko_z.FindString("017050003 ,")
        v.TBSamsko.Text = "1"
        Return v
    End Function

    ''' <summary>Kroky na otvorenom Odd1 až po návrate z časovača, aby Pomocnik odpovedal aj na ich hlásky.</summary>
    Private Function NaOdd1(kroky As Action(Of Global.v18.Odd1)) As Action(Of Form)
        ' Builds the naOkne callback for SOdpovedami. BeginInvoke posts the steps so they run
        ' after the timer's Tick handler has returned, so the timer can fire again and answer
        ' message boxes the steps raise. If any other modal form comes here, the DirectCast
        ' throws.
        Return Sub(f) f.BeginInvoke(New Action(Sub() kroky(DirectCast(f, Global.v18.Odd1))))
    End Function

    ''' <summary>
    ''' prvyTB 1 fills riadokTB() and any other value (141 in these tests) fills ksTB(), from the
    ''' first box on; only Text is set, so Validating does not run, unlike Pomocnik.Zadaj; passing
    ''' more values than there are boxes throws.
    ''' </summary>
    Private Sub Zadaj(o As Global.v18.Odd1, prvyTB As Integer, ParamArray hodnoty() As Integer)
        Dim tbs = If(prvyTB = 1, o.riadokTB(), o.ksTB())
        For i = 0 To hodnoty.Length - 1
            tbs(i).Text = hodnoty(i).ToString()
        Next
    End Sub

    ''' <summary>"Oddiel I.": dva jazyky (druhý s chybou, zapísaný na Áno), kontrolný súčet, oprava, výmaz, Naspäť.</summary>
    <Fact>
    Sub OddielI_ZapisJazykovKontrolnyOpravaVymaz()
        NaUI(Sub() NovyStart())
        Dim grid As New List(Of String)
        ' The three answers go, in order, to the question about writing with errors, the notice
        ' that the check sum was written, and the confirmation of the delete.
        Dim hlasky = SOdpovedami(Sub() VyberSkolu().Button1.PerformClick(), {DialogResult.Yes, DialogResult.OK, DialogResult.Yes},
            NaOdd1(Sub(o)
                o.cmdJazykyZapis.PerformClick()
                o.cmbJazykyZapis.SelectedItem = "anglický jazyk"
                Zadaj(o, 1, 2, 20, 5)
                o.cmdZapis.PerformClick()
                o.cmbJazykyZapis.SelectedItem = "nemecký jazyk"
                ' 30 in the first box breaks s2 <= s3 (30 <= 20 is false), so this write raises
                ' the question answered Yes; the English row 2, 20, 5 passes and raises no
                ' message.
                Zadaj(o, 1, 30, 20, 5)
                o.cmdZapis.PerformClick()
                ' 32, 40, 10 are the column sums of both rows: 2+30, 20+20 and 5+5.
                Zadaj(o, 141, 32, 40, 10)
                o.cmdZapisKS.PerformClick()
                o.cmdJazykyOprava.PerformClick()
                o.cmbJazykyOprava.SelectedItem = "anglický jazyk"
                ' In correction mode cmdZapis rewrites the selected English row, here changing its
                ' first item to 3, and raises no message.
                o.TextBox1.Text = "3"
                o.cmdZapis.PerformClick()
                o.cmbJazykyOprava.SelectedItem = "nemecký jazyk"
                o.cmdVymazJazyk.PerformClick()
                For Each r As DataGridViewRow In o.DataGridView1.Rows
                    ' The last grid row is the empty new row, whose five Nothing cells join into
                    ' four spaces.
                    grid.Add(String.Join(" ", r.Cells.Cast(Of DataGridViewCell).Take(5).Select(Function(c) c.Value)))
                Next
                ' Naspäť raises no message here, even though the check sum 32, 40, 10 no longer
                ' equals the remaining English row.
                o.cmdCancel.PerformClick()
            End Sub))
        Assert.Equal({"Ešte ste neopravili všetky chyby, chcete vetu zapísať aj s chybami ?",
                      "Kontrolný súčet oddielu I. bol zapísaný !",
                      "Naozaj chcete vymazať vetu s jazykom :nemecký jazyk ?"}, hlasky)
        Assert.Equal({"anglický jazyk 0101 3 20 5", "    "}, grid)
        Dim b = ds_01B.Tables("sv18_01B").Select("kodsko='017050003'")
        Assert.Equal({"EN"}, b.Select(Function(r) r("JAZMZN")))
        ' Columns 4 to 7 of the 01B row hold the first four items; the fourth is 0 because only
        ' three were entered.
        Assert.Equal({3.0, 20.0, 5.0, 0.0}, {b(0)(4), b(0)(5), b(0)(6), b(0)(7)})
        Dim a = ds_01A.Tables("sv18_01A").Rows(dodajIndexRow01A("017050003"))
        Assert.Equal({32.0, 40.0, 10.0}, {a("P0116_02"), a("P0116_03"), a("P0116_04")})
        ' Both flags are False, even though the German row was written with an error, because that
        ' row was deleted.
        Assert.False(a("CHYBA_KS1"))
        Assert.False(a("CHYBA_O1"))
    End Sub

    ''' <summary>Riadok zapísaný s chybou nesie CHYBA_O1; Load ho vráti do gridu a do zoznamu na opravu.</summary>
    <Fact>
    Sub ZapisSChybou_ChybaO1_LoadNaplniGridAZoznamy()
        NaUI(Sub() NovyStart())
        Dim zoznamy As New List(Of Object)
        ' Only two answers are queued; any further message box gets OK.
        SOdpovedami(Sub() VyberSkolu().Button1.PerformClick(), {DialogResult.Yes, DialogResult.Yes},
            NaOdd1(Sub(o)
                ' The item count is taken before the German language is written; after the reload
                ' the expected count is one less, because German has moved to the correction list.
                zoznamy.Add(o.cmbJazykyZapis.Items.Count)
                o.cmbJazykyZapis.SelectedItem = "nemecký jazyk"
                Zadaj(o, 1, 30, 20, 5)
                o.cmdZapis.PerformClick()
                Zadaj(o, 141, 30, 20, 5)
                o.cmdZapisKS.PerformClick()
                o.cmdCancel.PerformClick()
            End Sub))
        Assert.True(ds_01B.Tables("sv18_01B").Rows(dodajIndexRow01B("017050003", "DE"))("CHYBA_O1"))
        ' The second open uses the same selection form and queues no answers, so loading the saved
        ' data must raise no message box that needs Yes.
        SOdpovedami(Sub() Global.v18.My.MyProject.Forms.VyberKodsko_z.Button1.PerformClick(), {},
            NaOdd1(Sub(o)
                ' Cell 1 holds the row code "0101", cell 2 holds the first item as a Double
                ' (30.0), and TextBox141 shows the saved check sum as text.
                zoznamy.AddRange({o.cmbJazykyZapis.Items.Count, o.cmbJazykyOprava.Items(0), o.DataGridView1.Rows(0).Cells(1).Value,
                                  o.DataGridView1.Rows(0).Cells(2).Value, o.TextBox141.Text})
                o.cmdCancel.PerformClick()
            End Sub))
        Assert.Equal({zoznamy(0), zoznamy(0) - 1, "nemecký jazyk", "0101", 30.0, "30"}, zoznamy)
    End Sub

    ''' <summary>
    ''' Prázdna položka jazyka a nečíselná v kontrolnom súčte: Validating ich označí a zápis nič
    ''' nezapíše ani nezavrie okno; opravené sa zapíšu.
    ''' </summary>
    <Fact>
    Sub ChybnaPolozka_ZapisOdmietnuty_OpravenaSaZapise()
        NaUI(Sub() NovyStart())
        Dim z As New List(Of Object)
        ' With no answers queued, every message box gets OK; only the check sum notice is
        ' expected.
        Dim hlasky = SOdpovedami(Sub() VyberSkolu().Button1.PerformClick(), {},
            NaOdd1(Sub(o)
                o.cmdJazykyZapis.PerformClick()
                o.cmbJazykyZapis.SelectedItem = "anglický jazyk"
                Zadaj(o, 1, 2, 20, 5)
                ' Qualified with Pomocnik, because this class's private Zadaj has the same name;
                ' this version focuses the box and tabs away, so Validating runs.
                Pomocnik.Zadaj(o.TextBox2, "")
                o.cmdZapis.PerformClick()
                ' dodajIndexRow01A returns -1 because no 01A row was created, and Visible stays
                ' True, which shows the rejected write neither saved anything nor closed the form.
                z.AddRange({o.ErrorProvider1.GetError(o.TextBox2), dodajIndexRow01A("017050003"), o.Visible})
                Pomocnik.Zadaj(o.TextBox2, "20")
                o.cmdZapis.PerformClick()
                Zadaj(o, 141, 2, 20, 5)
                Pomocnik.Zadaj(o.TextBox141, "x")
                o.cmdZapisKS.PerformClick()
                z.Add(o.ErrorProvider1.GetError(o.TextBox141))
                Pomocnik.Zadaj(o.TextBox141, "2")
                o.cmdZapisKS.PerformClick()
                o.cmdCancel.PerformClick()
            End Sub))
        Dim err = "Položka môže mať maximálne 3 znaky a musí byť numerická !"
        Assert.Equal({err, -1, True, err}, z)
        Assert.Equal({"Kontrolný súčet oddielu I. bol zapísaný !"}, hlasky)
        ' After the correction the English row holds 20 in P0100_03.
        Assert.Equal(20.0, ds_01B.Tables("sv18_01B").Rows(dodajIndexRow01B("017050003", "EN"))("P0100_03"))
    End Sub

    ''' <summary>kontrolujRiadokOdd1 cez kontrolujOdd1 / kontrolujKS1: pravidlá riadku a súčty stĺpcov.</summary>
    <Fact>
    Sub Kontroly_RiadokKontrolnySucetASuctyStlpcov()
        NaUI(Sub() NovyStart())
        Dim chyby As New List(Of String)
        SOdpovedami(Sub() VyberSkolu().Button1.PerformClick(), {},
            NaOdd1(Sub(o)
                ' Box i is checked as s(i+2). With 5, 3, 4, 0, 1, 2, 2, 1, 0, 3, 2 the failing
                ' pairs are 5 <= 3, 3 >= 4, 1 >= 2, 2 <= 1 and 3 <= 2, which are the five messages
                ' expected below.
                Zadaj(o, 1, 5, 3, 4, 0, 1, 2, 2, 1, 0, 3, 2)
                o.cmdKontrola.PerformClick()
                ' Keeps all 11 entries, empty ones included, so each error's position is checked
                ' too.
                chyby.AddRange(o.riadokTB().Select(Function(t) o.ErrorProvider2.GetError(t)))
                Zadaj(o, 141, 1, 1, 1, 0, 0, 0, 0, 0, 0, 0, 0)
                ' The grid row is added directly. Its last value is 1 while the last check sum box
                ' is 0, so only the column-sum check for s12 fails.
                o.DataGridView1.Rows.Add("anglický jazyk", "0101", "1", "1", "1", "0", "0", "0", "0", "0", "0", "0", "1")
                o.cmdKontrolaKS.PerformClick()
                chyby.AddRange(o.ksTB().Select(Function(t) o.ErrorProvider2.GetError(t)).Where(Function(s) s <> ""))
                ' Column-sum errors are shown on labels, not on the text boxes, so they are
                ' gathered separately and only non-empty ones are kept.
                chyby.AddRange(o.Controls.OfType(Of Label).Select(Function(l) o.ErrorProvider2.GetError(l)).Where(Function(s) s <> ""))
                o.cmdCancel.PerformClick()
            End Sub))
        Assert.Equal({"neplatí, že s2 <= s3 !", "neplatí, že s3 >= s4 !", "", "", "neplatí, že s6 >= s7 !", "",
                      "neplatí, že s8 <= s9 !", "", "", "neplatí, že s11 <= s12 !", "",
                      "Chyba kontrolného súčtu - s12"}, chyby)
    End Sub

    ''' <summary>Bez jazyka, s nulami a Naspäť pri nesúlade jazykov a kontrolného súčtu sa nezapíše ani nezavrie.</summary>
    <Fact>
    Sub Odmietnutia_BezJazyka_Nuly_NaspatBezKontrolnehoSuctu()
        NaUI(Sub() NovyStart())
        Dim otvorene As Boolean
        Dim hlasky = SOdpovedami(Sub() VyberSkolu().Button1.PerformClick(), {},
            NaOdd1(Sub(o)
                ' The first click has no language selected, the second has only zero items; each
                ' shows its message and writes nothing.
                o.cmdZapis.PerformClick()
                o.cmbJazykyZapis.SelectedItem = "anglický jazyk"
                o.cmdZapis.PerformClick()
                Zadaj(o, 1, 1, 2, 2)
                o.cmdZapis.PerformClick()
                o.cmdCancel.PerformClick()
                otvorene = o.Visible
                Zadaj(o, 141, 1, 2, 2)
                ' Once the check sum 1, 2, 2 matches the written row, it is saved and the
                ' following Naspäť closes the form.
                o.cmdZapisKS.PerformClick()
                o.cmdCancel.PerformClick()
            End Sub))
        Assert.True(otvorene)
        Assert.Equal({"Nebol vybraný žiaden jazyk na zápis alebo opravu, nebude zápis !",
                      "Všetky hodnoty položiek sú nulové, nebude zápis !",
                      "Sú zapísané(ý) jazyk(y) ale zapísaný kontrolný súčet je nulový, doplňte kontrolný súčet, alebo vymaže jazyk",
                      "Kontrolný súčet oddielu I. bol zapísaný !"}, hlasky)
    End Sub

End Class
