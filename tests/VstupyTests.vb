''' <summary>Vstupy: výber školy, oddiel IV, číselník jazykov a protokol, cez formuláre programu.</summary>
Public Class VstupyTests
    Implements IDisposable

    ''' <summary>Okná tohto testu zavrie na vlákne okien; Mono ich inak ruší až pri konci procesu a padá.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Assigning Nothing to a My.Forms property disposes that default form, so the next test's
        ' access creates a fresh window.
        NaUI(Sub()
                 With Global.v18.My.MyProject.Forms
                     .VyberKodsko_z = Nothing : .Odd4_z = Nothing : .cisJazykov = Nothing : .protokol = Nothing
                 End With
             End Sub)
    End Sub

    ''' <summary>
    ''' Škola kódom (neznámy kód odmietnutý, Nová škola vyčistí výber), nový oddiel IV: Naspäť sa
    ''' pýta na jazyky a Áno nechá okno otvorené; potom oprava: nesprávny 0416 sa zapíše len na Áno,
    ''' s chyba_o4; Naspäť bez jazyka a Nie výkaz vymaže.
    ''' </summary>
    <Fact>
    Sub VyberSkoly_Kodom_OddielIVNovyAOpraveny_NaspatVymaze()
        NaUI(Sub() NovyStart())
        Dim z As New List(Of String)
        Dim bezJazyka = "Ešte ste nezapísali ani jeden jazyk chcete opraviť (Áno) alebo vymazať celý výkaz (Nie) ?"
        ' The first pass answers Yes to the single question about missing languages, which leaves
        ' the selection window open.
        Assert.Equal({bezJazyka}, SOdpovedami(AddressOf OtvorVyber, {DialogResult.Yes}, Neskor(
            Sub(f)
                If TypeOf f Is Global.v18.VyberKodsko_z Then
                    Dim v = DirectCast(f, Global.v18.VyberKodsko_z)
                    Zadaj(v.TBkodsko, "017050001")
                    ' Nová škola clears the code and the region and leaves the code box editable,
                    ' recorded as "||True".
                    v.cmdNovaSkola.PerformClick()
                    z.Add(v.TBkodsko.Text & "|" & v.TBIcrkoko.Text & "|" & v.TBkodsko.Enabled)
                    Zadaj(v.TBkodsko, "999999999")
                    z.Add(v.ErrorProvider1.GetError(v.TBkodsko))
                    ' A registered code fills region 207 and samsko 0 with no error text.
                    Zadaj(v.TBkodsko, "017050003")
                    z.Add(v.TBIcrkoko.Text & "|" & v.TBSamsko.Text & "|" & v.ErrorProvider1.GetError(v.TBkodsko))
                    Zadaj(v.TBSamsko, "1")
                    ' Opens section IV, whose handler below enters 12, 5, 3, 1, 15, 6. Since 15 =
                    ' 12 + 3 and 6 = 5 + 1, the row is stored with CHYBA_O4 False.
                    v.Button4.PerformClick()
                    ' This runs after the nested section IV window has closed, so the row already
                    ' holds the entered values.
                    z.Add(Riadok01A("017050003"))
                    v.CancelButon.PerformClick()
                    z.Add(v.Visible)
                    v.Close()
                Else
                    Dim o = DirectCast(f, Global.v18.Odd4_z)
                    Vypln(o, "12", "5", "3", "1", "15", "6")
                    o.OkButon.PerformClick()
                End If
            End Sub)))
        ' The second pass answers No to saving 416_02 = 16 with errors and Yes on the second try.
        ' It then answers No to the missing-language question, which deletes the whole report.
        Dim hlasky = SOdpovedami(AddressOf OtvorVyber, {DialogResult.No, DialogResult.Yes, DialogResult.No}, Neskor(
            Sub(f)
                If TypeOf f Is Global.v18.VyberKodsko_z Then
                    Dim v = DirectCast(f, Global.v18.VyberKodsko_z)
                    Zadaj(v.TBkodsko, "017050003")
                    v.Button4.PerformClick()
                    z.Add(Riadok01A("017050003"))
                    v.CancelButon.PerformClick()
                Else
                    Dim o = DirectCast(f, Global.v18.Odd4_z)
                    ' The reopened section IV shows the stored values 12 and 15.
                    z.Add(o.TB401_02.Text & "|" & o.TB416_02.Text)
                    o.TB416_02.Text = "16"
                    o.OkButon.PerformClick()
                    ' After the No answer the error text is set and the stored row is still
                    ' unchanged.
                    z.Add(o.ErrorProvider2.GetError(o.TB416_02) & "|" & Riadok01A("017050003"))
                    ' The second OK is answered Yes and writes 16 with CHYBA_O4 True.
                    o.OkButon.PerformClick()
                End If
            End Sub))
        Assert.Equal({"||True", "Kód školy sa nenašiel v číselníku", "207|0|", "1||12,5,3,1,15,6,False", "True", "12|15",
                      "Riadok 0416_02 sa nerovná súčtu 0401_02+0402_02 !|1||12,5,3,1,15,6,False",
                      "1||12,5,3,1,16,6,True"}, z)
        Assert.Equal({"Ešte ste neopravili všetky chyby, chcete vetu zapisať aj s chybami ?",
                      "Ešte ste neopravili všetky chyby, chcete vetu zapisať aj s chybami ?",
                      bezJazyka}, hlasky)
        Assert.Equal(0, Subor("sv18_01A").Rows.Count)
    End Sub

    <Fact>
    Sub Naspat_NovyVykazLenOddielIII_NieVymaze()
        NaUI(Sub() NovyStart())
        ' A report holding only section III is removed as well when the section 4 question is
        ' answered No.
        Dim hlasky = SOdpovedami(AddressOf OtvorVyber, {DialogResult.No}, Neskor(
            Sub(f)
                If TypeOf f Is Global.v18.VyberKodsko_z Then
                    Dim v = DirectCast(f, Global.v18.VyberKodsko_z)
                    Zadaj(v.TBkodsko, "017050005")
                    Zadaj(v.TBSamsko, "1")
                    v.Button3.PerformClick()
                    v.CancelButon.PerformClick()
                Else
                    Dim o = DirectCast(f, Global.v18.Odd3_z)
                    o.TB301_02.Text = "2" : o.TB316_02.Text = "2"
                    o.OkButon.PerformClick()
                End If
            End Sub))
        Assert.Equal({"Ešte ste nezapísali povinný Oddiel 4, chcete sa vrátiť (Áno) alebo vymazať celý výkaz (Nie) ?"}, hlasky)
        Assert.Equal(0, Subor("sv18_01A").Rows.Count)
    End Sub

    ''' <summary>Pridružená škola zo zoznamu: bez kódu a s neznámym kódom odmietnutá, so správnym uložená a znovu načítaná pri výbere kódom.</summary>
    <Fact>
    Sub PridruzenaSkola_ZoZoznamu_KodPridruzeniaPovinny_PriVyberePodlaKoduSaNacita()
        NaUI(Sub() NovyStart())
        Dim z As New List(Of String)
        SOdpovedami(AddressOf OtvorVyber, {}, Neskor(
            Sub(f)
                If TypeOf f Is Global.v18.VyberKodsko_z Then
                    Dim v = DirectCast(f, Global.v18.VyberKodsko_z)
                    ' FindString picks the first list entry beginning with the code. This fills
                    ' the code and samsko "0" and leaves the affiliation code empty.
                    v.CBKodsko_z.SelectedIndex = v.CBKodsko_z.FindString("017050002 ,")
                    z.Add(v.TBkodsko.Text & "|" & v.TBSamsko.Text & "|" & v.TBKodskoPrid.Text)
                    ' Without an affiliation code, a school that is not independent is refused
                    ' before section IV opens.
                    v.Button4.PerformClick()
                    z.Add(v.ErrorProvider1.GetError(v.TBKodskoPrid))
                    Zadaj(v.TBKodskoPrid, "000000001")
                    z.Add(v.ErrorProvider1.GetError(v.TBKodskoPrid))
                    ' Only this affiliation code is accepted. Section IV then gets 2, 1, 0, 0, 2,
                    ' 1, whose totals match: 2 = 2 + 0 and 1 = 1 + 0.
                    Zadaj(v.TBKodskoPrid, "000699942")
                    v.Button4.PerformClick()
                    z.Add(Riadok01A("017050002"))
                    v.Close()
                Else
                    Dim o = DirectCast(f, Global.v18.Odd4_z)
                    Vypln(o, "2", "1", "0", "0", "2", "1")
                    o.OkButon.PerformClick()
                End If
            End Sub))
        SOdpovedami(AddressOf OtvorVyber, {}, Neskor(
            Sub(f)
                Dim v = DirectCast(f, Global.v18.VyberKodsko_z)
                ' Entering the code alone reloads samsko and the affiliation code from the saved
                ' row.
                Zadaj(v.TBkodsko, "017050002")
                z.Add(v.TBSamsko.Text & "|" & v.TBKodskoPrid.Text)
                v.Close()
            End Sub))
        Assert.Equal({"017050002|0|", "Ak škola nie je samostatná vyplňte kód školy",
                      "Kód školy sa nenašiel v číselníku prid", "0|000699942|2,1,0,0,2,1,False", "0|000699942"}, z)
    End Sub

    <Fact>
    Sub Naspat_VykazBezOddieluIV_NieVymazeObaSubory()
        NaUI(Sub() NovyStart())
        Dim zapisane = 0
        Dim hlasky = SOdpovedami(AddressOf OtvorVyber, {DialogResult.No}, Neskor(
            Sub(f)
                Dim v = DirectCast(f, Global.v18.VyberKodsko_z)
                Zadaj(v.TBkodsko, "017050005")
                Zadaj(v.TBSamsko, "1")
                ' Writes section III and one language directly, so sv18_01B already has a row
                ' before Naspäť is pressed.
                ZapisVykaz("017050005", "P0216_02=4,P0216_03=4", "EN", "P0200_02=4,P0200_03=4")
                zapisane = Subor("sv18_01B").Rows.Count
                v.CancelButon.PerformClick()
            End Sub))
        Assert.Equal(1, zapisane)
        Assert.Equal({"Ešte ste nezapísali povinný Oddiel 4, chcete sa vrátiť (Áno) alebo vymazať celý výkaz (Nie) ?"}, hlasky)
        Assert.Equal(0, Subor("sv18_01A").Rows.Count)
        ' The No answer empties both tables, not only sv18_01A.
        Assert.Equal(0, Subor("sv18_01B").Rows.Count)
    End Sub

    ''' <summary>Po súhrne kurzov (pos_kur plní ten istý ds_01A) sa úplný výkaz nesmie javiť ako bez oddielu IV.</summary>
    <Fact>
    Sub NovaSkola_PoSumariKurzov_UplnyVykazBezOtazky()
        NaUI(Sub()
                 NovyStart()
                 ' A complete report with section IV values, written before ds_01A is replaced.
                 ZapisVykaz("017050001", "P0216_02=4,P0401_02=2,P0416_02=2", "EN", "P0200_02=4")
             End Sub)
        ' Ako po novom štarte prvé okno Súmar poslucháčov a kurzov.
        NaUI(Sub() ds_01A = New DataSet)
        SOdpovedami(Sub() Global.v18.My.MyProject.Forms.Menu.NovýVýkazToolStripMenuItem.PerformClick(), {})
        Dim kod = ""
        ' Yes and No are only fallbacks. The test requires that no question is asked at all, that
        ' Nová škola clears the code, and that the stored row survives.
        Dim hlasky = SOdpovedami(AddressOf OtvorVyber, {DialogResult.Yes, DialogResult.No}, Neskor(
            Sub(f)
                Dim v = DirectCast(f, Global.v18.VyberKodsko_z)
                Zadaj(v.TBkodsko, "017050001")
                v.cmdNovaSkola.PerformClick()
                kod = v.TBkodsko.Text
                v.CancelButon.PerformClick()
            End Sub))
        Assert.Empty(hlasky)
        Assert.Equal("", kod)
        Assert.Equal(1, Subor("sv18_01A").Rows.Count)
    End Sub

    <Fact>
    Sub CiselnikJazykov_Pridat_Opravit_Vymazat_DuplicitaAPouzivanyKodOdmietnute()
        NaUI(Sub()
                 NovyStart()
                 ZapisVykaz("017050001", "P0216_02=4", "EN", "P0200_02=4")
             End Sub)
        Dim z As New List(Of String)
        Dim hlasky = SOdpovedami(Sub()
                                     Global.v18.My.MyProject.Forms.Menu.ZápisOpravaVČíselnikuJazykovToolStripMenuItem.Enabled = True
                                     Global.v18.My.MyProject.Forms.Menu.ZápisOpravaVČíselnikuJazykovToolStripMenuItem.PerformClick()
                                 End Sub,
                                 {DialogResult.OK, DialogResult.OK, DialogResult.Yes}, Neskor(
            Sub(f)
                Dim c = DirectCast(f, Global.v18.cisJazykov)
                c.cmdNovyJazyk.PerformClick()
                ' The note is expected to come back as "poznámka", without the trailing 12.
                c.TBKodJazyka.Text = "cs" : c.TBTextJazyka.Text = "český jazyk" : c.TBPoznamka.Text = "poznámka12"
                c.cmdZapisat.PerformClick()
                VyberJazyk(c, "CS")
                c.TBTextJazyka.Text = "čeština"
                c.cmdZapisat.PerformClick()
                z.Add(Jazyk("CS"))
                c.cmdNovyJazyk.PerformClick()
                ' "de" is refused as a duplicate of the existing DE entry.
                c.TBKodJazyka.Text = "de" : c.TBTextJazyka.Text = "iný"
                c.cmdZapisat.PerformClick()
                z.Add(c.ErrorProvider1.GetError(c.TBKodJazyka))
                VyberJazyk(c, "EN")
                ' EN is used by the report written above, so both changing and deleting it are
                ' refused, and its text stays "anglický jazyk".
                c.TBKodJazyka.Text = "EX"
                c.cmdZapisat.PerformClick()
                z.Add(c.ErrorProvider1.GetError(c.TBKodJazyka))
                VyberJazyk(c, "EN")
                c.cmdVymaz.PerformClick()
                z.Add(c.ErrorProvider1.GetError(c.TBKodJazyka) & "|" & Jazyk("EN"))
                VyberJazyk(c, "CS")
                c.cmdVymaz.PerformClick()
                ' Jazyk returns "" because CS is gone; the list holds 12 items after the deletion.
                z.Add(Jazyk("CS") & "|" & c.lbJazyky.Items.Count)
                c.cmdNaspat.PerformClick()
            End Sub))
        Assert.Equal({"čeština|poznámka", "Tento kód jazyka by bol duplicitný v číselníku!",
                      "Kód jazyka nemôže byť menený - je používaný vo výkaze !",
                      "Kód jazyka nemôže byť odstránený - je používaný vo výkaze !|anglický jazyk|", "|12"}, z)
        Assert.Equal({"Ešte ste neopravili všetky chyby, jazyk nemôže byť zapísaný !",
                      "Ešte ste neopravili všetky chyby, jazyk nemôže byť zapísaný !",
                      "Naozaj chcete vymazať vetu s jazykom :CS ?"}, hlasky)
    End Sub

    ''' <summary>
    ''' Protokol najprv bez výkazov, potom nad správnym, dvoma chybnými a chýbajúcimi výkazmi;
    ''' zápis do .rtf a jeho otvorenie vrátia ten istý text; zrušený dialóg súbor ani text nezmení.
    ''' </summary>
    <Fact>
    Sub Protokol_PoctyChybneAChybajuceVykazy_ZapisAOtvorenieRtf()
        NaUI(Sub() NovyStart())
        Dim texty As New List(Of String)
        Dim ulozeny = ""
        Dim subor = IO.Path.Combine(Adresar, "protokol_test.rtf")
        IO.File.Delete(subor)
        ' The first protocol is only read. The second is saved to the .rtf, cleared and reopened,
        ' then replaced with "iný" and saved and opened again.
        Dim protokol As Action(Of Form) = Sub(f)
                                              Dim p = DirectCast(f, Global.v18.protokol)
                                              p.urobProtokol.PerformClick()
                                              ' Carriage returns are removed so the text compares
                                              ' with strings joined by vbLf.
                                              texty.Add(p.RichTextBoxEx1.Text.Replace(vbCr, ""))
                                              If texty.Count = 2 Then
                                                  p.cmdZapis.PerformClick()
                                                  p.RichTextBoxEx1.Text = ""
                                                  p.cmdOtvor.PerformClick()
                                                  texty.Add(p.RichTextBoxEx1.Text.Replace(vbCr, ""))
                                                  ulozeny = IO.File.ReadAllText(subor)
                                                  p.RichTextBoxEx1.Text = "iný"
                                                  p.cmdZapis.PerformClick()
                                                  p.cmdOtvor.PerformClick()
                                                  texty.Add(p.RichTextBoxEx1.Text)
                                              End If
                                              p.cmdSpat.PerformClick()
                                          End Sub
        Dim naOkne = Sub(f As Form)
                         If TypeOf f Is Global.v18.protokol Then
                             protokol(f)
                         Else
                             ' Ten istý dialóg sa druhý raz zruší.
                             AddHandler f.VisibleChanged, Sub() If f.Visible Then f.BeginInvoke(Sub() f.Close())
                             VyberSubor(f, subor)
                         End If
                     End Sub
        SOdpovedami(Sub() Global.v18.My.MyProject.Forms.Menu.ProtokolToolStripMenuItem.PerformClick(), {}, Neskor(naOkne))
        NaUI(Sub()
                 ZapisVykaz("017050001", "P0216_02=4,P0401_02=2,P0401_03=1,P0416_02=2,P0416_03=1", "EN", "P0200_02=4")
                 ZapisVykaz("017050003", "P0216_02=4,P0401_02=2,P0416_02=3,CHYBA_O4=True", "EN", "P0200_02=4")
                 ZapisVykaz("017050005", "P0116_02=5,P0116_03=3,P0401_02=1,P0416_02=1", "EN", "P0100_02=5,P0100_03=3,CHYBA_O1=True")
             End Sub)
        SOdpovedami(Sub() Global.v18.My.MyProject.Forms.Menu.ProtokolToolStripMenuItem.PerformClick(), {}, Neskor(naOkne))

        ' With no reports yet, 7 registered units give 0 reporting, 0 correct and 0 faulty.
        Assert.Contains("podľa registra : 7" & vbLf & "Počet vykazujúcich jednotiek podľa výkazov : 0" & vbLf &
                        "Počet správnych výkazov : 0" & vbLf & "Počet chybných výkazov :0", texty(0))
        Dim t = texty(1)
        ' 3 of the 7 registered units reported: 1 correct and 2 with errors.
        Assert.Contains("podľa registra : 7" & vbLf & "Počet vykazujúcich jednotiek podľa výkazov : 3" & vbLf &
                        "Počet správnych výkazov : 1" & vbLf & "Počet chybných výkazov :2", t)
        Assert.Contains("017050003 , Jazyková škola, Hollého 6, Trnava" & vbLf & vbLf & "Riadok 0416_02 sa nerovná súčtu 0401_02+0402_02 !", t)
        Assert.Contains("Oddiel I. - anglický jazyk : neplatí, že s2 <= s3 !", t)
        Dim chybajuce = t.Substring(t.IndexOf("Výpis chýbajúcich výkazov"))
        ' The 7 − 3 = 4 registered schools without a report, in list order.
        Assert.Equal({"017050002", "017050004", "017050006", "017050007"},
                     chybajuce.Split(vbLf).Where(Function(r) r.StartsWith("0170")).Select(Function(r) r.Substring(0, 9)))
        Assert.DoesNotContain("xxxx", t)
        ' The reopened text differs only by trailing line feeds.
        Assert.Equal(t, texty(2).TrimEnd(vbLf))
        Assert.Equal("iný", texty(3))
        ' The cancelled save left the file as it was after the first save.
        Assert.Equal(ulozeny, IO.File.ReadAllText(subor))
    End Sub

    ' ---------------------------------------------------------------------------------------

    ''' <summary>
    ''' Kroky na okne pustí až z jeho frontu správ: časovač SOdpovedami počas svojho Tick nebeží
    ''' znova (Mono), a vnorené okná (oddiel IV, správy) by inak ostali otvorené.
    ''' </summary>
    Private Function Neskor(naOkne As Action(Of Form)) As Action(Of Form)
        ' Pumps messages for about 300 ms (10 × 30 ms) so the window finishes opening before the
        ' steps run. Any exception is printed and the window closed, so a failing step does not
        ' leave a modal window open.
        Return Sub(f) f.BeginInvoke(New MethodInvoker(Sub()
                                                          Try
                                                              For i = 1 To 10
                                                                  Application.DoEvents() : Threading.Thread.Sleep(30)
                                                              Next
                                                              naOkne(f)
                                                          Catch ex As Exception
                                                              Console.WriteLine(ex.ToString())
                                                              f.Close()
                                                          End Try
                                                      End Sub))
    End Function

    ''' <summary>Vstupy > Zápis, odomknuté ako po prihlásení.</summary>
    Private Sub OtvorVyber()
        Global.v18.My.MyProject.Forms.Menu.ZápisToolStripMenuItem.Enabled = True
        Global.v18.My.MyProject.Forms.Menu.ZápisToolStripMenuItem.PerformClick()
    End Sub

    Private Sub Vypln(o As Global.v18.Odd4_z, ParamArray h() As String)
        ' The order is 401_02, 401_03, 402_02, 402_03, 416_02, 416_03. For example, 12, 5, 3, 1,
        ' 15, 6 satisfies 15 = 12 + 3 and 6 = 5 + 1.
        o.TB401_02.Text = h(0) : o.TB401_03.Text = h(1) : o.TB402_02.Text = h(2)
        o.TB402_03.Text = h(3) : o.TB416_02.Text = h(4) : o.TB416_03.Text = h(5)
    End Sub

    Private Sub VyberJazyk(c As Global.v18.cisJazykov, kod As String)
        ' FindString matches the start of an item regardless of case. It returns -1 when nothing
        ' matches, which clears the selection.
        c.lbJazyky.SelectedIndex = c.lbJazyky.FindString(kod)
    End Sub

    ''' <summary>Súborový dialóg Mono: napíše cestu a stlačí Uložiť / Otvoriť.</summary>
    Private Sub VyberSubor(f As Form, cesta As String)
        Dim pole = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        ' The shown form holds its FileDialog in the private "owner" field. The path is written
        ' into that dialog's file-name combo box, and then its Save/Open button is clicked.
        Dim dialog = f.GetType().GetField("owner", pole).GetValue(f)
        GetType(FileDialog).GetField("fileNameComboBox", pole).GetValue(dialog).Text = cesta
        DirectCast(GetType(FileDialog).GetField("openSaveButton", pole).GetValue(dialog), Button).PerformClick()
    End Sub

    ''' <summary>Tabuľka zo súboru .dbf v adresári programu.</summary>
    Private Function Subor(tabulka As String) As DataTable
        ' Reads the .dbf anew through its own adapter and DataSet, so assertions see what was
        ' written rather than the program's in-memory datasets.
        Dim da = OleDb("OleDbDataAdapter")
        da.SelectCommand = OleDb("OleDbCommand", "select * from " & tabulka & ".dbf", con)
        Dim ds As New DataSet
        da.Fill(ds, tabulka)
        Return ds.Tables(0)
    End Function

    ''' <summary>samsko|kodskom|P0401_02..P0416_03,CHYBA_O4 riadku školy v sv18_01A.dbf.</summary>
    Private Function Riadok01A(kodsko As String) As String
        ' Requires an existing row for the school. Positions 40 to 45 are joined, giving for
        ' example "1||12,5,3,1,15,6,False".
        Dim r = Subor("sv18_01A").Select("kodsko='" & kodsko & "'")(0)
        Return r("samsko") & "|" & r("kodskom") & "|" & String.Join(",", Enumerable.Range(40, 6).Select(Function(i) r(i).ToString)) & "," & r("CHYBA_O4")
    End Function

    Private Function Jazyk(kod As String) As String
        Dim r = Subor("jazmzn").Select("KOD_POLOZ='" & kod & "'")
        ' Returns an empty string when the code is not in jazmzn.
        Return If(r.Length = 0, "", r(0)("TXT_POLOZ") & "|" & r(0)("POZNAMKA"))
    End Function

    ''' <summary>
    ''' Zapíše výkaz školy cez ds_01A/ds_01B a ich adaptéry, ako ho ukladajú oddiely I a II: riadok
    ''' sv18_01A s nulami a jeden jazyk v sv18_01B; hodnoty "stĺpec=hodnota,...".
    ''' </summary>
    Private Sub ZapisVykaz(kodsko As String, hodnoty01A As String, jazyk As String, hodnoty01B As String)
        con_01ab.ConnectionString = con.ConnectionString
        ' This is set before the iniDS calls. Those calls run again at the end, so the datasets
        ' are reloaded after both writes.
        Global.v18.My.MyProject.Forms.VyberKodsko_z.TBkodsko.Text = kodsko
        iniDS_01A() : iniDS_01B()
        Dim r = ds_01A.Tables("sv18_01A").NewRow()
        r("rok") = strRok : r("mesiac") = strMesiac : r("kodsko") = kodsko : r("druhsk") = "813" : r("samsko") = "1"
        ' The columns start at zero so Nastav only has to name the nonzero ones.
        For i = 9 To 45 : r(i) = 0 : Next
        For i = 46 To 51 : r(i) = False : Next
        Nastav(r, hodnoty01A)
        ds_01A.Tables("sv18_01A").Rows.Add(r)
        Dim cbA = OleDb("OleDbCommandBuilder", da_01A)
        da_01A.Update(ds_01A, "sv18_01A")
        r = ds_01B.Tables("sv18_01B").NewRow()
        ' P_A is always "anglický jazyk", whatever language code is passed.
        r("rok") = strRok : r("kodsko") = kodsko : r("JAZMZN") = jazyk : r("P_A") = "anglický jazyk"
        For i = 4 To 28 : r(i) = 0 : Next
        r(29) = False : r(30) = False
        Nastav(r, hodnoty01B)
        ds_01B.Tables("sv18_01B").Rows.Add(r)
        Dim cbB = OleDb("OleDbCommandBuilder", da_01B)
        da_01B.Update(ds_01B, "sv18_01B")
        iniDS_01A() : iniDS_01B()
    End Sub

    Private Sub Nastav(r As DataRow, hodnoty As String)
        ' Each pair is "column=value" and its value is assigned as a string. hodnoty must
        ' therefore hold at least one pair, and every pair needs an "=", for index (1) to exist.
        For Each h In hodnoty.Split(","c)
            r(h.Split("="c)(0)) = h.Split("="c)(1)
        Next
    End Sub

End Class
