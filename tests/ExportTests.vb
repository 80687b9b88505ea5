Imports System.IO

' Export (Výstupy > Export) a hľadanie register.dbf pri štarte; dialóg Mono vracia cesty s "/".
Public Class ExportTests

    ' Dialóg súborov Mono: cesta do poľa s menom súboru (TabIndex 1) a tlačidlo Otvoriť.
    Private Shared Sub Vyber(f As Form, subor As String)
        ' First throws if the dialog has no ComboBox with TabIndex 1, so a changed dialog layout
        ' fails the test at this point.
        f.Controls.OfType(Of ComboBox)().First(Function(c) c.TabIndex = 1).Text = subor
        CType(f.AcceptButton, Button).PerformClick()
    End Sub

    ''' <summary>
    ''' Reads through the same provider string the program uses, with Data Source set to a folder;
    ''' Fill opens and closes the connection itself.
    ''' </summary>
    Private Shared Function Citaj(adresar As String, sql As String) As DataTable
        Dim cn As Object = OleDb("OleDbConnection")
        cn.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & adresar & ";Extended Properties=DBASE III;"
        Dim da As Object = OleDb("OleDbDataAdapter")
        da.SelectCommand = OleDb("OleDbCommand", sql, cn)
        Dim ds As New DataSet
        da.Fill(ds, "t")
        Return ds.Tables("t")
    End Function

    ''' <summary>
    ''' One temp folder is shared by every export test, and each run rewrites vystup.dbf in it.
    ''' </summary>
    Private ReadOnly ciel As String = Path.Combine(Path.GetTempPath(), "v18export")

    ' Výstupy > Export, tlačidlo formulára export a v dialógu súbor ciel/vystup.dbf.
    Private Function Spusti(tlacidlo As Func(Of export, Button)) As List(Of String)
        Directory.CreateDirectory(ciel)
        File.WriteAllText(Path.Combine(ciel, "vystup.dbf"), "") ' dialóg Otvoriť chce existujúci súbor
        ' The tests compare the returned list to the exact message texts shown during the run.
        Return SOdpovedami(Sub() Global.v18.My.MyProject.Forms.Menu.ExportToolStripMenuItem.PerformClick(), {},
                           Sub(f)
                               ' Časovač Mono počas svojho Tick ďalej netiká, preto tlačidlo až po ňom.
                               If TypeOf f Is export Then
                                   f.BeginInvoke(Sub()
                                                     tlacidlo(f).PerformClick()
                                                     ' The export form is closed right after the button's
                                                     ' work returns.
                                                     f.Close()
                                                 End Sub)
                               Else
                                   ' Every other form that appears is treated as the file dialog
                                   ' and given the target path.
                                   Vyber(f, Path.Combine(ciel, "vystup.dbf"))
                               End If
                           End Sub)
    End Function

    ' Výstup má riadky tabuľky z v18.mdb s ich hodnotami.
    Private Sub Porovnaj(tabulka As String)
        Dim zdroj = Citaj(Path.Combine(Adresar, "v18.mdb"), "select * from " & tabulka)
        Dim vystup = Citaj(ciel, "select * from [vystup.dbf]")
        ' An empty source would let the loops below pass without comparing anything.
        Assert.NotEqual(0, zdroj.Rows.Count)
        Assert.Equal(zdroj.Rows.Count, vystup.Rows.Count)
        For i = 0 To zdroj.Rows.Count - 1
            ' Only the output's columns are compared, and only by their text, so a source column
            ' missing from the output passes, as does a type change that keeps the text.
            For Each c As DataColumn In vystup.Columns
                Assert.Equal(zdroj.Rows(i)(c.ColumnName).ToString, vystup.Rows(i)(c.ColumnName).ToString)
            Next
        Next
    End Sub

    <Fact>
    Public Sub Export01A()
        NovyStart()
        Assert.Equal({"Export tabuľky sv18_01A do dbf formátu bol ukončený !"}, Spusti(Function(f) f.cmd_01A))
        Porovnaj("sv18_01A")
    End Sub

    <Fact>
    Public Sub Export01B()
        NovyStart()
        Assert.Equal({"Export tabuľky sv18_01B do dbf formátu bol ukončený !"}, Spusti(Function(f) f.cmd_01B))
        Porovnaj("sv18_01B")
    End Sub

    <Fact>
    Public Sub BezVzoruHlasiChybu()
        NovyStart()
        ' With the template gone, the export must stop with just this one message.
        File.Delete(Path.Combine(Adresar, "VZOR_01A.dbf"))
        Assert.Equal({"Súbor VZOR_01A.dbf sa nenachádza v adresári " & Adresar & " doplňte ho z inštalácie !"}, Spusti(Function(f) f.cmd_01A))
    End Sub

    ' Bez register.dbf v adresári programu sa štart pýta na súbor a číta register z jeho adresára;
    ' adresár bez registra dostane dialóg znova.
    <Fact>
    Public Sub BezRegistraSaPytaNaAdresar()
        NovyStart()
        Dim iny = Path.Combine(Path.GetTempPath(), "v18register")
        Dim bezRegistra = Path.Combine(Path.GetTempPath(), "v18bezregistra")
        Directory.CreateDirectory(bezRegistra)
        File.WriteAllText(Path.Combine(bezRegistra, "iny.dbf"), "")
        Directory.CreateDirectory(iny)
        File.Copy(Path.Combine(Adresar, "register.dbf"), Path.Combine(iny, "register.dbf"), True)
        ' register.dbf now exists only in iny, and bezRegistra holds only an empty iny.dbf.
        File.Delete(Path.Combine(Adresar, "register.dbf"))
        ds_01ABJ = New DataSet
        Dim hlasky = SOdpovedami(Sub()
                                     ' Setting the My.Forms entry to Nothing makes the next access
                                     ' create a new Menu, so its start code runs again.
                                     Global.v18.My.MyProject.Forms.Menu.Dispose()
                                     Global.v18.My.MyProject.Forms.Menu = Nothing
                                     Global.v18.My.MyProject.Forms.Menu.Show()
                                 End Sub, {}, Sub(f)
                                                  ' The first time the dialog appears, it gets a file
                                                  ' in a folder without register.dbf; when it becomes
                                                  ' visible again, the handler picks the copied
                                                  ' register instead.
                                                  AddHandler f.VisibleChanged, Sub() If f.Visible Then f.BeginInvoke(Sub() Vyber(f, Path.Combine(iny, "register.dbf")))
                                                  Vyber(f, Path.Combine(bezRegistra, "iny.dbf"))
                                              End Sub)

        ' Only one message is expected, even though the dialog is shown twice.
        Assert.Equal({"V domovskom adresári sa nenašiel register.dbf, nasleduje dialóg na vyhľadanie!"}, hlasky)
        ' register_path holds the folder, not the file path.
        Assert.Equal(iny, register_path)
        Assert.NotEqual(0, ds_01ABJ.Tables("register").Rows.Count)
    End Sub

End Class
