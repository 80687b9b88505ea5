Imports System.IO

' Sumárny výkaz (sumarny): dve školy s rovnakým jazykom, prvá aj s ďalším jazykom.
Public Class SumarnyTests

    Private Const SKOLA1 As String = "017050001"
    Private Const SKOLA2 As String = "017050003"

    ' Výkazy dvoch škôl zapísané cez dataset a adaptéry Module2 ako pri ukladaní vo formulároch:
    ' SKOLA1 (kraj 1, samostatná) má všade 1, angličtinu 1 a nemčinu 2; SKOLA2 (kraj 2,
    ' pridružená) má všade 10 a angličtinu 10.
    Private Sub ZapisDveSkoly()
        ' Everything runs through NaUI because the datasets and adapters belong to the program's
        ' forms. con_01ab gets the test connection string before iniDS_* builds the datasets. Both
        ' command-builder objects are requested before the two Update calls write the added rows
        ' to sv18_01A and sv18_01B.
        NaUI(Sub()
                 con_01ab.ConnectionString = con.ConnectionString
                 iniDS_01A() : iniDS_01B() : iniDS_J()
                 OleDb("OleDbCommandBuilder", da_01A) : OleDb("OleDbCommandBuilder", da_01B)
                 PridajSkolu(SKOLA1, "101", "1", 1)
                 PridajSkolu(SKOLA2, "207", "0", 10)
                 PridajJazyk(SKOLA1, "EN", 1) : PridajJazyk(SKOLA1, "DE", 2) : PridajJazyk(SKOLA2, "EN", 10)
                 da_01A.Update(ds_01A, "sv18_01A") : da_01B.Update(ds_01B, "sv18_01B")
             End Sub)
    End Sub

    Private Sub PridajSkolu(kodsko As String, icrkoko As String, samsko As String, hodnota As Integer)
        Dim r = ds_01A.Tables("sv18_01A").NewRow()
        r("rok") = strRok : r("mesiac") = strMesiac : r("kodsko") = kodsko : r("icrkoko") = icrkoko
        r("druhsk") = "813" : r("zriadz") = "1" : r("formaz") = "1" : r("samsko") = samsko : r("kodskom") = ""
        ' Columns are set by position, so this relies on the column order iniDS_01A produces.
        ' Every count column gets the same value, which makes the report sums easy to predict: 1 +
        ' 10 = 11.
        For c = 9 To 45 : r(c) = hodnota : Next
        For c = 46 To 51 : r(c) = False : Next
        ds_01A.Tables("sv18_01A").Rows.Add(r)
    End Sub

    Private Sub PridajJazyk(kodsko As String, jazyk As String, hodnota As Integer)
        Dim r = ds_01B.Tables("sv18_01B").NewRow()
        ' P_A comes from dajTextJazyka, the same text RiadokO1 and RiadokO2 expect at the start of
        ' each report row.
        r("rok") = strRok : r("kodsko") = kodsko : r("JAZMZN") = jazyk : r("P_A") = dajTextJazyka(jazyk)
        For c = 4 To 28 : r(c) = hodnota : Next
        r(29) = False : r(30) = False
        ds_01B.Tables("sv18_01B").Rows.Add(r)
    End Sub

    ' Zostava cez tlačidlo formulára; odpovedá Áno na otázku o prázdnych kritériách.
    Private Function Zostava() As String
        Dim f = Global.v18.My.MyProject.Forms.sumarny
        NaUI(Sub() f.Show())
        SOdpovedami(Sub() f.cmdUrobZostavu.PerformClick(), {DialogResult.Yes})
        Return f.RichTextBoxEx1.Text
    End Function

    Private Shared Function RiadokO1(jazyk As String, hodnota As Integer) As String
        Return dajTextJazyka(jazyk).PadRight(31) & "│  0100 │" & String.Concat(Enumerable.Repeat(hodnota.ToString.PadLeft(9) & "│", 11))
    End Function

    ''' <summary>
    ''' The section II counterpart uses a narrower 7-character cell, repeated 14 times.
    ''' </summary>
    Private Shared Function RiadokO2(jazyk As String, hodnota As Integer) As String
        Return dajTextJazyka(jazyk).PadRight(31) & "│ 0200│" & String.Concat(Enumerable.Repeat(hodnota.ToString.PadLeft(7) & "│", 14))
    End Function

    <Fact>
    Public Sub VsetkySkolySpocitaJazykyRaz()
        NovyStart()
        ZapisDveSkoly()
        Dim text = Zostava()

        Assert.Contains(RiadokO1("EN", 11), text) : Assert.Contains(RiadokO1("DE", 2), text)
        Assert.Contains(RiadokO2("EN", 11), text) : Assert.Contains(RiadokO2("DE", 2), text)
        ' Splitting on the padded English text gives one more piece than there are occurrences. A
        ' result of 2 means English appears once in each section, even though both schools report
        ' it.
        Assert.Equal(2, text.Split(New String() {dajTextJazyka("EN").PadRight(31)}, StringSplitOptions.None).Length - 1)
        ' SKOLA1 has samsko "1" and SKOLA2 has "0", which gives one independent school and one
        ' affiliated school.
        Assert.Contains("Počet škôl celkom       :2", text)
        Assert.Contains("Počet samostatných škôl :1", text)
        Assert.Contains("Počet pridružených škôl :1", text)
        Assert.Contains("│0301  │    11│", text) : Assert.Contains("│0416  │    11│    11│", text)
        Assert.Contains("Zoznam kritérií :" & vbCrLf, text)
    End Sub

    ' Chýbajúci súbor kritérií je ako prázdny: výkaz za všetky školy.
    <Fact>
    Public Sub BezSuboruKriteriiVsetkySkoly()
        NovyStart()
        ZapisDveSkoly()
        ' File.Delete does not throw when the file is already absent.
        File.Delete(Path.Combine(Adresar, "kriteria_s.txt"))
        Assert.Contains("Počet škôl celkom       :2", Zostava())
    End Sub

    <Fact>
    Public Sub KrajVyberieLenJehoSkoly()
        NovyStart()
        ZapisDveSkoly()
        FileOpen(1, Path.Combine(Adresar, "kriteria_s.txt"), OpenMode.Output) ' ako kriteria.Zapis
        PrintLine(1, "kraj,1,Bratislavský kraj")
        FileClose(1)
        Dim text = Zostava()

        ' With the region criterion only SKOLA1 remains, so English drops from 11 to 1 while
        ' German stays at 2.
        Assert.Contains(RiadokO1("EN", 1), text) : Assert.Contains(RiadokO1("DE", 2), text)
        Assert.Contains("Počet škôl celkom       :1", text)
        Assert.Contains("│0301  │     1│", text)
        Assert.Contains("Zoznam kritérií :kraj - 1(Bratislavský kraj)", text)
    End Sub

End Class
