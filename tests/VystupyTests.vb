Imports System.IO
Imports v18

' Výstupy: výber kritérií, jednotkový, analytický výkaz, sumár poslucháčov a kurzov, koniec.
Public Class VystupyTests

    ''' <summary>
    ''' My.Forms hands back the same default Menu instance while it lives, and a new one once it is
    ''' disposed, so Koniec_ZatvoriMenu keeps its own reference to the closed form.
    ''' </summary>
    Private ReadOnly Property Menu As Menu
        Get
            Return Global.v18.My.MyProject.Forms.Menu
        End Get
    End Property

    ''' <summary>
    ''' Shared, so it outlives a single test instance: a print preview that was hooked once is never
    ''' hooked a second time. HashSet.Add returns False for an already seen dialog, which keeps one
    ''' VisibleChanged handler per dialog.
    ''' </summary>
    Private Shared ReadOnly nahlady As New HashSet(Of Form)

    ''' <summary>
    ''' Spustí položku ponuky. Náhľad tlače zatvorí (aj keď sa ten istý otvorí znova, ktorý SOdpovedami
    ''' vidí len raz); iné modálne okno dostane naOkne cez BeginInvoke, mimo časovača, aby aj okná
    ''' správ, ktoré potom otvorí, dostali odpoveď.
    ''' </summary>
    Private Function Spusti(polozka As ToolStripMenuItem, odpovede As DialogResult(), naOkne As Action(Of Form)) As List(Of String)
        ' Set by the UI callback below and read after SOdpovedami returns; it carries a failure
        ' from inside a modal window back to the test thread.
        Dim chyba As Exception = Nothing
        ' The list that SOdpovedami returns is the result; the tests compare it with message box
        ' texts, e.g. three "zapísaný" messages after three cmdZapis clicks.
        Spusti = SOdpovedami(Sub() polozka.PerformClick(), odpovede,
                           Sub(f)
                               If Not TypeOf f Is PrintPreviewDialog Then
                                   ' BeginInvoke queues naOkne on the form's message loop, so it
                                   ' runs after this callback returns and while ShowDialog is
                                   ' pumping. That lets naOkne open further message boxes that
                                   ' still get their answers.
                                   f.BeginInvoke(Sub()
                                                     Try
                                                         naOkne(f)
                                                     Catch ex As Exception
                                                         ' Setting DialogResult on a modal form ends its
                                                         ' ShowDialog; without Abort a failing naOkne would
                                                         ' leave the dialog open and the test would hang.
                                                         chyba = ex : f.DialogResult = DialogResult.Abort
                                                     End Try
                                                 End Sub)
                                   Return
                               End If
                               ' The handler closes the dialog each later time it becomes visible.
                               ' Close is deferred through BeginInvoke because the dialog is still
                               ' being shown when VisibleChanged fires.
                               If nahlady.Add(f) Then AddHandler f.VisibleChanged, Sub() If f.Visible Then f.BeginInvoke(Sub() f.Close())
                               ' Handles the current showing, whether or not the handler was just
                               ' added.
                               f.Close()
                           End Sub)
        ' Rethrown on the calling thread with the original as inner exception, so the test fails
        ' with the message from inside the window.
        If chyba IsNot Nothing Then Throw New Exception(chyba.Message, chyba)
    End Function

    ''' <summary>
    ''' Zapíše výkaz školy z registra tak, ako ho ukladajú formuláre (nový riadok v datasetoch Module2
    ''' a Update ich adaptérov). jazyky: "EN P0100_02=2 P0100_03=20"; súčty 0116 a 0216 sa dopočítajú,
    ''' "A P0401_02=3" zapíše stĺpce sv18_01A.
    ''' </summary>
    Private Sub Vykaz(kodsko As String, samsko As String, kodskom As String, ParamArray jazyky() As String)
        NaUI(Sub()
                 ' ACE OLEDB with DBASE III treats the folder Adresar as the database and each
                 ' table as a file in it, so the tests read and write the same files the forms
                 ' use.
                 con_01ab.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Adresar & ";Extended Properties=DBASE III;"
                 iniDS_01A() : iniDS_01B() : iniDS_J()
                 ' Select(...)(0) takes the first register row with this kodsko; a code missing
                 ' from the register throws here, so Vykaz only accepts codes that are in it.
                 Dim reg = ds_01ABJ.Tables("register").Select("kodsko='" & kodsko & "'")(0)
                 ' Nuly gives every column a value, so the += below starts from 0 rather than
                 ' DBNull and no column of the new row stays null.
                 Dim a = Nuly(ds_01A.Tables("sv18_01A").NewRow())
                 a("rok") = strRok : a("mesiac") = strMesiac : a("kodsko") = kodsko : a("icrkoko") = reg("icrkoko")
                 a("druhsk") = "813" : a("zriadz") = reg("zriadz") : a("formaz") = reg("formaz") : a("samsko") = samsko : a("kodskom") = kodskom
                 For Each j In jazyky
                     Dim polia = j.Split(" "c)
                     ' A token "A" writes straight into the sv18_01A row; any other language code
                     ' gets its own new sv18_01B row.
                     Dim b = If(polia(0) = "A", a, Nuly(ds_01B.Tables("sv18_01B").NewRow()))
                     If b IsNot a Then
                         b("rok") = strRok : b("kodsko") = kodsko : b("jazmzn") = polia(0) : b("p_a") = dajTextJazyka(polia(0))
                         ds_01B.Tables("sv18_01B").Rows.Add(b)
                     End If
                     For Each p In polia.Skip(1)
                         Dim kv = p.Split("="c)
                         b(kv(0)) = CInt(kv(1))
                         ' Only sv18_01B values are summed into A. For 017050001 the EN and DE
                         ' rows give P0116_02=2, P0116_03=20, P0116_04=5, P0116_05=1, P0116_06=12
                         ' and P0216_02=1, P0216_03=8; values from an "A" token are written once
                         ' and not added again.
                         If b IsNot a Then a(kv(0).Replace("P0100", "P0116").Replace("P0200", "P0216")) += CInt(kv(1))
                     Next
                 Next
                 ' The A row is added only after the loop, so the sums it holds are complete when
                 ' it is saved.
                 ds_01A.Tables("sv18_01A").Rows.Add(a)
                 OleDb("OleDbCommandBuilder", da_01A) : OleDb("OleDbCommandBuilder", da_01B)
                 da_01A.Update(ds_01A, "sv18_01A")
                 da_01B.Update(ds_01B, "sv18_01B")
             End Sub)
    End Sub

    ''' <summary>
    ''' Fills every column of r by type: False for Boolean, "" for String and 0 for any other type.
    ''' It returns the same row so that it can be used inline.
    ''' </summary>
    Private Function Nuly(r As DataRow) As DataRow
        For Each c As DataColumn In r.Table.Columns
            r(c) = If(c.DataType Is GetType(Boolean), CObj(False), If(c.DataType Is GetType(String), CObj(""), CObj(0)))
        Next
        Return r
    End Function

    ''' <summary>Dve školy z Bratislavského kraja: samostatná 017050001 a pridružená 017050002.</summary>
    Private Sub DveSkoly()
        ' 017050001 is independent (samsko "1", empty kodskom) with English, German and extra A
        ' columns; 017050002 is attached (samsko "0") to 000699942 and has English only.
        Vykaz("017050001", "1", "", "EN P0100_02=2 P0100_03=20 P0100_04=5 P0200_02=1 P0200_03=8", "DE P0100_05=1 P0100_06=12", "A P0401_02=3 P0401_03=2 P0416_02=3 P0416_03=2")
        Vykaz("017050002", "0", "000699942", "EN P0100_02=1 P0100_03=10 P0100_04=4")
    End Sub

    Private Function Subor(meno As String) As String()
        Return File.ReadAllLines(Path.Combine(Adresar, meno))
    End Function

    <Fact>
    Public Sub Kriteria_ZTrochPonuk_ZapiseSvojSubor_TlacOtvoriZostavu()
        NovyStart()
        ' Each tuple holds the menu item, the criteria file it writes, the word in the window
        ' title and the Name of the report form that Button1 opens.
        For Each p In {(Menu.PodľaZoznamuToolStripMenuItem, "kriteria_j.txt", "Jednotkové", "jednotkovy"),
                       (Menu.VýberKritériíToolStripMenuItem1, "kriteria_s.txt", "Sumárne", "sumarny"),
                       (Menu.VýberKritériíToolStripMenuItem, "kriteria_a.txt", "Analytické", "analyticky")}
            Dim titul As String = Nothing, zostava As String = Nothing
            Dim hlasky = Spusti(p.Item1, {}, Sub(f)
                                                 ' A form other than kriteria is the report opened by
                                                 ' Button1; its name is recorded and cmdNaspat closes
                                                 ' it, so control returns to the criteria window.
                                                 If Not TypeOf f Is kriteria Then
                                                     zostava = f.Name : DirectCast(f.Controls("cmdNaspat"), Button).PerformClick()
                                                     Return
                                                 End If
                                                 Dim k = DirectCast(f, kriteria)
                                                 titul = k.Text
                                                 ' Each group picks a category, checks an item and
                                                 ' saves it. The prevádzkár check on the next line is
                                                 ' not saved before the category changes, so the file
                                                 ' ends with only three lines and three messages.
                                                 k.cmdOkres.PerformClick() : k.clbVsetko.SetItemChecked(0, True) : k.cmdZapis.PerformClick()
                                                 k.cmdKraj.PerformClick() : k.clbVsetko.SetItemChecked(5, True) : k.cmdZapis.PerformClick()
                                                 k.cmdPrevadzkar.PerformClick() : k.clbVsetko.SetItemChecked(3, True)
                                                 k.cmdZriadovatel.PerformClick() : k.clbVsetko.SetItemChecked(1, True) : k.cmdZapis.PerformClick()
                                                 k.Button1.PerformClick()
                                                 k.cmdCancel.PerformClick()
                                             End Sub)
            Assert.Equal("Výber kritérií - " & p.Item3 & " zostavy", titul)
            Assert.Equal(Enumerable.Repeat("Aktuálny súbor kritérií bol zapísaný !", 3), hlasky)
            ' The check indexes map to these file lines: okres 0, kraj 5 and zriaďovateľ 1.
            Assert.Equal({"okres,101,Bratislava I", "kraj,6,Banskobystrický kraj", "forma zriaďovateľa,2,súkromná"}, Subor(p.Item2))
            Assert.Equal(p.Item4, zostava)
        Next
    End Sub

    <Fact>
    Public Sub Kriteria_VymazeZaskrtnuteRiadky()
        NovyStart()
        ' Three seeded lines; rows 0 and 2 are checked and cmdZrus removes them, so only the
        ' middle line must remain in the file.
        File.WriteAllLines(Path.Combine(Adresar, "kriteria_j.txt"), {"okres,101,Bratislava I", "okres,102,Bratislava II", "prevádzkár,1,Okresný úrad v sídle kraja"})
        Spusti(Menu.PodľaZoznamuToolStripMenuItem, {}, Sub(f)
                                                           Dim k = DirectCast(f, kriteria)
                                                           k.DataGridView1.Rows(0).Cells(0).Value = True
                                                           k.DataGridView1.Rows(2).Cells(0).Value = True
                                                           k.cmdZrus.PerformClick()
                                                           k.cmdCancel.PerformClick()
                                                       End Sub)
        Assert.Equal({"okres,102,Bratislava II"}, Subor("kriteria_j.txt"))
    End Sub

    ''' <summary>
    ''' Výkaz podľa kódu, Naspäť a tá istá položka znova: okno bez značky chyby pustí výber podľa
    ''' kritérií aj výkaz podľa iného kódu.
    ''' </summary>
    <Fact>
    Public Sub Jednotkovy_PodlaKodu_DvakratZPonuky()
        NovyStart()
        DveSkoly()
        Dim texty As New List(Of String)
        Dim znova As String = Nothing
        ' The attached school comes first; on the second pass texty already holds one text, which
        ' triggers the focus check below.
        For Each kod In {"017050002", "017050001"}
            Spusti(Menu.PodľaKODSKOToolStripMenuItem, {}, Sub(f)
                                                              Dim j = DirectCast(f, jednotkovy)
                                                              If texty.Count = 1 Then
                                                                  j.rbPodlaKriterii.Focus()
                                                                  ' An empty error and a focus that really moved to
                                                                  ' rbPodlaKriterii show that a reopened window
                                                                  ' carries no validation error left from the previous
                                                                  ' run.
                                                                  znova = j.ErrorProvider1.GetError(j.TBkodsko) & "|" & j.ActiveControl.Name
                                                              End If
                                                              j.rbPodlaKodu.Checked = True
                                                              ' Moving focus from TBkodsko to the button raises
                                                              ' its validation, just as a user leaving the field
                                                              ' would, before the report is built.
                                                              j.TBkodsko.Focus() : j.TBkodsko.Text = kod : j.cmdUrobZostavu.Focus()
                                                              j.cmdUrobZostavu.PerformClick()
                                                              texty.Add(j.RichTextBoxEx1.Text)
                                                              j.cmdNaspat.PerformClick()
                                                          End Sub)
        Next
        Assert.Contains("NÁZOV  :Jazyková škola pri Gymnáziu Jura Hronca", texty(0))
        Assert.Contains("PRIDRUŽENÁ k (názov a adresa školy) :Gymnázium Jura Hronca, Bratislava, Novohradská 3, 821 09", texty(0))
        Assert.Contains("│anglický jazyk                 │  0100 │        1│       10│        4│", texty(0))
        Assert.Equal("|rbPodlaKriterii", znova)
        Assert.Contains("NÁZOV  :Štátna jazyková škola", texty(1))
    End Sub

    <Fact>
    Public Sub Jednotkovy_OdmietneSkoluBezVykazuAPrazdneKriteria_PodlaKriterii()
        NovyStart()
        DveSkoly()
        Dim chyba As String = Nothing, text As String = Nothing, kod As String = Nothing
        Dim hlasky = Spusti(Menu.PodľaKODSKOToolStripMenuItem, {}, Sub(f)
                                                                       Dim j = DirectCast(f, jednotkovy)
                                                                       j.rbPodlaKodu.Checked = True
                                                                       j.TBkodsko.Focus() : j.TBkodsko.Text = "017050003" : j.cmdUrobZostavu.Focus()
                                                                       ' Read after focus has left TBkodsko, so the
                                                                       ' validation for the unknown code has already run.
                                                                       chyba = j.ErrorProvider1.GetError(j.TBkodsko)
                                                                       ' The four clicks give, in turn: the bad-code
                                                                       ' message, the empty-criteria message, no schools
                                                                       ' for kraj 7, and finally a report for kraj 1 with
                                                                       ' prevádzkár 3.
                                                                       j.cmdUrobZostavu.PerformClick()
                                                                       j.rbPodlaKriterii.Checked = True
                                                                       j.cmdUrobZostavu.PerformClick()
                                                                       File.WriteAllLines(Path.Combine(Adresar, "kriteria_j.txt"), {"kraj,7,Prešovský kraj"})
                                                                       j.cmdUrobZostavu.PerformClick()
                                                                       File.WriteAllLines(Path.Combine(Adresar, "kriteria_j.txt"), {"kraj,1,Bratislavský kraj", "prevádzkár,3,Samosprávny kraj"})
                                                                       j.cmdUrobZostavu.PerformClick()
                                                                       text = j.RichTextBoxEx1.Text
                                                                       ' Back in code mode the report is built for a single
                                                                       ' code, so its text must not list the criteria.
                                                                       j.rbPodlaKodu.Checked = True
                                                                       j.TBkodsko.Focus() : j.TBkodsko.Text = "017050001" : j.cmdUrobZostavu.Focus()
                                                                       j.cmdUrobZostavu.PerformClick()
                                                                       kod = j.RichTextBoxEx1.Text
                                                                       j.cmdNaspat.PerformClick()
                                                                   End Sub)
        Assert.Equal("Kód školy sa nenašiel v číselníku", chyba)
        Assert.Equal({"Musí byť zadaný správny kód školy !", "Súbor kritérií je prázdny, zostavu nebolo možné vytvoriť !",
                      "Zvoleným kritériám nezodpovedajú žiadne školy !"}, hlasky)
        Assert.Contains("NÁZOV  :Jazyková škola pri Gymnáziu Jura Hronca", text)
        Assert.DoesNotContain("Štátna jazyková škola", text)
        Assert.Contains("kraj - 1(Bratislavský kraj)", text)
        Assert.Contains("NÁZOV  :Štátna jazyková škola", kod)
        Assert.DoesNotContain("Zoznam kritérií", kod)
    End Sub

    <Fact>
    Public Sub Analyticky_ZaVsetkySkoly()
        NovyStart()
        DveSkoly()
        Dim text As String = Nothing
        ' The single Yes answers the question about the empty criteria file, and the report then
        ' covers both schools.
        Dim hlasky = Spusti(Menu.AnalytickýVýkazToolStripMenuItem, {DialogResult.Yes}, Sub(f)
                                                                                           Dim a = DirectCast(f, analyticky)
                                                                                           a.cmdUrobZostavu.PerformClick()
                                                                                           text = a.RichTextBoxEx1.Text
                                                                                           a.cmdNaspat.PerformClick()
                                                                                       End Sub)
        Assert.Equal({"Súbor kritérií je prázdny, analytický výkaz bude pre všetky školy ?"}, hlasky)
        Assert.Contains("Počet škôl celkom       :2", text)
        Assert.Contains("Počet pridružených škôl :1", text)
        ' The expected row matches sums of the DveSkoly data: 4 = 2+1+1 from P0100_02 of both
        ' schools and P0200_02, 38 = 20+10+8 and 9 = 5+4.
        Assert.Contains("│anglický jazyk                 │               4│                    38│                     9│", text)
        Assert.Contains("│Spolu počet                    │               5│                    50│                     9│", text)
    End Sub

    <Fact>
    Public Sub PosKur_PodlaKrajov()
        NovyStart()
        DveSkoly()
        ' A third, French-only school; the assertions below expect it under Banská Bystrica, so
        ' the Slovensko row is 5+1 = 6 and 50+7 = 57.
        Vykaz("017050007", "1", "", "FR P0100_02=1 P0100_03=7")
        Dim text As String = Nothing
        Spusti(Menu.NovýVýkazToolStripMenuItem, {}, Sub(f)
                                                        Dim p = DirectCast(f, pos_kur)
                                                        p.cmdUrobZostavu.PerformClick()
                                                        text = p.RichTextBoxEx1.Text
                                                        p.cmdNaspat.PerformClick()
                                                    End Sub)
        Assert.Contains("│Kraj Bratislava                │               5│                    50│", text)
        Assert.Contains("│Kraj Banská Bystrica           │               1│                     7│", text)
        Assert.Contains("│Slovensko                      │               6│                    57│", text)
    End Sub

    ''' <summary>
    ''' Finds the controls by name, so it works for any report form that has cmdUrobZostavu,
    ''' RichTextBoxEx1 and cmdNaspat.
    ''' </summary>
    Private Function Zostava(polozka As ToolStripMenuItem, odpovede As DialogResult()) As String
        Dim text As String = Nothing
        Spusti(polozka, odpovede, Sub(f)
                                      DirectCast(f.Controls("cmdUrobZostavu"), Button).PerformClick()
                                      text = f.Controls("RichTextBoxEx1").Text
                                      DirectCast(f.Controls("cmdNaspat"), Button).PerformClick()
                                  End Sub)
        Return text
    End Function

    ''' <summary>
    ''' Sumár poslucháčov plní tabuľku sv18_01A v ds_01A inými stĺpcami; zostavy, ktoré ju potom
    ''' čítajú (sumárny výkaz po pozícii stĺpca), musia dať to isté ako bez neho.
    ''' </summary>
    <Fact>
    Public Sub Zostavy_NezavisiaOdPoradia()
        NovyStart()
        DveSkoly()
        Dim sumar = Zostava(Menu.SumárnyVýkazToolStripMenuItem, {DialogResult.Yes})
        Dim analyt = Zostava(Menu.AnalytickýVýkazToolStripMenuItem, {DialogResult.Yes})
        ' Second round: the same data, but the pos_kur report runs first and fills sv18_01A with
        ' its own columns before the other two reports read it.
        NovyStart()
        DveSkoly()
        ds_01A = New DataSet ' ako po štarte programu: Vykaz tabuľku sv18_01A už naplnil
        Assert.Contains("Kraj Bratislava", Zostava(Menu.NovýVýkazToolStripMenuItem, {}))
        Assert.Equal(sumar, Zostava(Menu.SumárnyVýkazToolStripMenuItem, {DialogResult.Yes}))
        Assert.Equal(analyt, Zostava(Menu.AnalytickýVýkazToolStripMenuItem, {DialogResult.Yes}))
    End Sub

    <Fact>
    Public Sub Koniec_ZatvoriMenu()
        NovyStart()
        Dim m As Form = Nothing
        NaUI(Sub()
                 ' The reference is taken before the click; after disposal the Menu property would
                 ' give a new instance and the IsDisposed check would prove nothing.
                 m = Menu
                 Menu.UkončeniePráceToolStripMenuItem.PerformClick()
             End Sub)
        Assert.True(m.IsDisposed)
    End Sub

End Class
