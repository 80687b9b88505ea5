' Stand-in for the OLE DB provider (Microsoft ACE, "Extended Properties=DBASE III"), which Mono
' lacks: this file runs the SQL the program sends on the .dbf files (see DbfTabulka.vb), no more:
'   select with *, col, col as alias, 'text', a & ' , ' & b, left(col,n), count(col), sum(col);
'          where col = value [and ...]; group by expression; order by col [asc|desc], ...
'   update T set col = ?|literal, ... [where col = ? and ...]   (? bound by position)
'   delete from T [where col = ? and ...]                       (records marked '*')
'   and the insert of one DataRow (for OleDbDataAdapter.Update).
' Export's v18.mdb is a FOLDER named v18.mdb with one .dbf per table, read the same way.
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Runs the SQL text the forms send against the .dbf files of a folder. Vyber parses a select
    ''' into a filter, a sort, result columns and groups, and fills a new DataTable. Vykonaj parses
    ''' an update or a delete and takes the ? values from a queue in text order, set before where.
    ''' It then changes or marks the matching records and saves only when at least one matched. Vloz
    ''' appends the columns of one DataRow that the file has, and any text the regular expressions
    ''' don't match throws.
    ''' </summary>
    Friend NotInheritable Class SqlPrikaz
        Private Const Volby As RegexOptions = RegexOptions.IgnoreCase Or RegexOptions.Singleline
        Private Const MenoTabulky As String = "(?<tabulka>\[[^\]]+\]|[^\s,;]+)"
        Private Shared ReadOnly inv As CultureInfo = CultureInfo.InvariantCulture

        ''' <summary>Vykoná SELECT a vráti nový DataTable so stĺpcami typov ako v ADO.NET.</summary>
        Public Shared Function Vyber(priecinok As String, sql As String) As DataTable
            Dim m = Regex.Match(sql, "^\s*select\s+(?<zoznam>.+?)\s+from\s+" & MenoTabulky &
                "(\s+where\s+(?<kde>.+?))?(\s+group\s+by\s+(?<skupina>.+?))?(\s+order\s+by\s+(?<poradie>.+?))?\s*$", Volby)
            ' Unsupported text throws InvalidOperationException here, whereas the ACE provider
            ' reports SQL errors as OleDbException, so a Catch for OleDbException will not see it.
            If Not m.Success Then Throw New InvalidOperationException("Nepodporovaný príkaz SQL: " & sql)
            Dim tab As New DbfTabulka(priecinok, m.Groups("tabulka").Value)

            Dim podmienky = NacitajPodmienky(tab, m.Groups("kde").Value, Nothing)
            Dim zaznamy = tab.Zaznamy.FindAll(Function(z) Not DbfTabulka.Zmazany(z) AndAlso Splna(tab, z, podmienky))
            If m.Groups("poradie").Success Then zaznamy = Zorad(tab, zaznamy, m.Groups("poradie").Value)

            ' stĺpce výsledku: vyrazy(i) naplní stĺpec i
            Dim vysledok As New DataTable
            Dim vyrazy As New List(Of String)
            For Each polozka In Rozdel(m.Groups("zoznam").Value, ","c)
                If polozka.Trim() = "*" Then
                    For Each s In tab.Stlpce
                        vyrazy.Add(s.Meno)
                        vysledok.Columns.Add(s.Meno, s.TypNet)
                    Next
                    Continue For
                End If
                Dim a = Regex.Match(polozka, "^\s*(?<vyraz>.+?)\s*\bas\s+(?<alias>\w+)\s*$", Volby)
                Dim vyraz = If(a.Success, a.Groups("vyraz").Value, polozka).Trim()
                Dim meno = If(a.Success, a.Groups("alias").Value, If(Regex.IsMatch(vyraz, "^\w+$"), vyraz, "Expr" & (1000 + vyrazy.Count)))
                vyrazy.Add(vyraz)
                vysledok.Columns.Add(meno, TypVyrazu(tab, vyraz))
            Next

            ' skupiny záznamov: podľa group by, jedna pre agregáciu bez group by, inak po jednom
            Dim skupiny As New List(Of List(Of Byte()))
            If m.Groups("skupina").Success Then
                Dim podlaKluca As New SortedDictionary(Of String, List(Of Byte()))(StringComparer.OrdinalIgnoreCase)
                For Each z In zaznamy
                    Dim kluc = Convert.ToString(Hodnota(tab, z, m.Groups("skupina").Value), inv)
                    If Not podlaKluca.ContainsKey(kluc) Then podlaKluca(kluc) = New List(Of Byte())
                    podlaKluca(kluc).Add(z)
                Next
                skupiny.AddRange(podlaKluca.Values)
            ElseIf vyrazy.Exists(Function(v) Agregacia(v).Success) Then
                skupiny.Add(zaznamy)
            Else
                skupiny = zaznamy.ConvertAll(Function(z) New List(Of Byte()) From {z})
            End If

            For Each skupina In skupiny
                Dim riadok = vysledok.NewRow()
                For i = 0 To vyrazy.Count - 1
                    riadok(i) = HodnotaSkupiny(tab, skupina, vyrazy(i))
                Next
                vysledok.Rows.Add(riadok)
            Next
            Return vysledok
        End Function

        ''' <summary>Vykoná UPDATE alebo DELETE s parametrami "?" podľa poradia; vráti počet záznamov.</summary>
        Public Shared Function Vykonaj(priecinok As String, sql As String, parametre As IEnumerable(Of Object)) As Integer
            Dim fronta As New Queue(Of Object)(parametre)
            Dim zmeny As New List(Of KeyValuePair(Of DbfStlpec, Object))
            Dim tab As DbfTabulka
            Dim kde As Group
            Dim u = Regex.Match(sql, "^\s*update\s+" & MenoTabulky & "\s+set\s+(?<zmeny>.+?)(\s+where\s+(?<kde>.+?))?\s*$", Volby)
            Dim d = Regex.Match(sql, "^\s*delete\s+(\*\s+)?from\s+" & MenoTabulky & "(\s+where\s+(?<kde>.+?))?\s*$", Volby)
            If u.Success Then
                tab = New DbfTabulka(priecinok, u.Groups("tabulka").Value)
                For Each zmena In Rozdel(u.Groups("zmeny").Value, ","c)
                    Dim p = Regex.Match(zmena, "^\s*(?<stlpec>\w+)\s*=\s*(?<hodnota>.+?)\s*$", Volby)
                    If Not p.Success Then Throw New InvalidOperationException("Nepodporované priradenie: " & zmena)
                    zmeny.Add(New KeyValuePair(Of DbfStlpec, Object)(tab.Stlpec(p.Groups("stlpec").Value), Literal(p.Groups("hodnota").Value, fronta)))
                Next
                kde = u.Groups("kde")
            ElseIf d.Success Then
                tab = New DbfTabulka(priecinok, d.Groups("tabulka").Value)
                kde = d.Groups("kde")
            Else
                Throw New InvalidOperationException("Nepodporovaný príkaz SQL: " & sql)
            End If

            Dim podmienky = NacitajPodmienky(tab, kde.Value, fronta)
            Dim pocet = 0
            For Each z In tab.Zaznamy
                If DbfTabulka.Zmazany(z) OrElse Not Splna(tab, z, podmienky) Then Continue For
                If u.Success Then
                    For Each zmena In zmeny
                        tab.Zapis(z, zmena.Key, zmena.Value)
                    Next
                Else
                    z(0) = AscW("*"c)
                End If
                pocet += 1
            Next
            If pocet > 0 Then tab.Uloz()
            Return pocet
        End Function

        ''' <summary>Pridá riadok ako nový záznam; stĺpce, ktoré súbor nemá (napr. citaj), vynechá.</summary>
        Public Shared Sub Vloz(priecinok As String, tabulka As String, riadok As DataRow)
            Dim tab As New DbfTabulka(priecinok, tabulka)
            Dim zaznam = tab.NovyZaznam()
            For Each stlpec As DataColumn In riadok.Table.Columns
                If tab.MaStlpec(stlpec.ColumnName) Then tab.Zapis(zaznam, tab.Stlpec(stlpec.ColumnName), riadok(stlpec))
            Next
            tab.Zaznamy.Add(zaznam)
            tab.Uloz()
        End Sub

        ''' <summary>Meno tabuľky z príkazu (za FROM, UPDATE alebo INTO).</summary>
        Public Shared Function Tabulka(sql As String) As String
            Dim m = Regex.Match(sql, "\b(from|update|into)\s+" & MenoTabulky, Volby)
            If Not m.Success Then Throw New InvalidOperationException("V príkaze chýba tabuľka: " & sql)
            Return m.Groups("tabulka").Value
        End Function

        ' --- výrazy ---

        Private Shared Function Agregacia(vyraz As String) As Match
            Return Regex.Match(vyraz, "^\s*(?<funkcia>count|sum)\s*\(\s*(?<stlpec>\w+)\s*\)\s*$", Volby)
        End Function

        Private Shared Function TypVyrazu(tab As DbfTabulka, vyraz As String) As Type
            Dim a = Agregacia(vyraz)
            If a.Success Then
                tab.Stlpec(a.Groups("stlpec").Value)
                Return If(a.Groups("funkcia").Value.ToLowerInvariant() = "count", GetType(Integer), GetType(Double))
            End If
            If Rozdel(vyraz, "&"c).Count > 1 OrElse vyraz.StartsWith("'") OrElse Regex.IsMatch(vyraz, "^left\s*\(", Volby) Then Return GetType(String)
            Return tab.Stlpec(vyraz).TypNet
        End Function

        ''' <summary>Hodnota výrazu pre skupinu: count a sum cez všetky jej záznamy, inak z prvého.</summary>
        Private Shared Function HodnotaSkupiny(tab As DbfTabulka, skupina As List(Of Byte()), vyraz As String) As Object
            Dim a = Agregacia(vyraz)
            If a.Success Then
                Dim s = tab.Stlpec(a.Groups("stlpec").Value)
                ' Counts every record of the group, null or not, unlike SQL COUNT(col), which
                ' skips records where col is null.
                If a.Groups("funkcia").Value.ToLowerInvariant() = "count" Then Return skupina.Count
                ' A group with no records, as in an aggregate select whose where matches nothing,
                ' sums to 0 here, whereas SQL SUM over no rows gives Null.
                Dim suma As Double = 0
                For Each z In skupina
                    suma += Convert.ToDouble(tab.Citaj(z, s), inv)
                Next
                Return suma
            End If
            If skupina.Count = 0 Then Return DBNull.Value
            Return Hodnota(tab, skupina(0), vyraz)
        End Function

        ''' <summary>Hodnota výrazu pre jeden záznam: stĺpec, 'text', left(stĺpec,n) alebo ich spojenie cez &amp;.</summary>
        Private Shared Function Hodnota(tab As DbfTabulka, zaznam As Byte(), vyraz As String) As Object
            Dim casti = Rozdel(vyraz, "&"c)
            If casti.Count > 1 Then
                Dim spojene As New StringBuilder
                For Each cast In casti
                    Dim h = Hodnota(tab, zaznam, cast)
                    If Not IsDBNull(h) Then spojene.Append(Convert.ToString(h, inv))
                Next
                Return spojene.ToString()
            End If
            vyraz = vyraz.Trim()
            If vyraz.StartsWith("'") Then Return Literal(vyraz, Nothing)
            Dim l = Regex.Match(vyraz, "^left\s*\(\s*(?<stlpec>\w+)\s*,\s*(?<n>\d+)\s*\)$", Volby)
            If l.Success Then
                Dim text = Convert.ToString(Hodnota(tab, zaznam, l.Groups("stlpec").Value), inv)
                Return text.Substring(0, Math.Min(CInt(l.Groups("n").Value), text.Length))
            End If
            Return tab.Citaj(zaznam, tab.Stlpec(vyraz))
        End Function

        ''' <summary>Konštanta z príkazu: ? (ďalší parameter), 'text', True, False alebo číslo.</summary>
        Private Shared Function Literal(text As String, parametre As Queue(Of Object)) As Object
            text = text.Trim()
            If text = "?" Then
                If parametre Is Nothing OrElse parametre.Count = 0 Then Throw New InvalidOperationException("Chýba hodnota parametra (?).")
                Return parametre.Dequeue()
            End If
            If text.Length >= 2 AndAlso text.StartsWith("'") AndAlso text.EndsWith("'") Then Return text.Substring(1, text.Length - 2).Replace("''", "'")
            If text.Equals("True", StringComparison.OrdinalIgnoreCase) Then Return True
            If text.Equals("False", StringComparison.OrdinalIgnoreCase) Then Return False
            Dim cislo As Double
            If Double.TryParse(text, NumberStyles.Float, inv, cislo) Then Return cislo
            Throw New InvalidOperationException("Nepodporovaná hodnota v príkaze: " & text)
        End Function

        ' --- where, order by ---

        ''' <summary>Podmienky "stĺpec = hodnota" spojené cez AND; parametre sa berú hneď, v poradí textu.</summary>
        Private Shared Function NacitajPodmienky(tab As DbfTabulka, kde As String, parametre As Queue(Of Object)) As List(Of KeyValuePair(Of DbfStlpec, Object))
            Dim zoznam As New List(Of KeyValuePair(Of DbfStlpec, Object))
            If String.IsNullOrWhiteSpace(kde) Then Return zoznam
            For Each podmienka In Regex.Split(kde, "\s+and\s+", Volby)
                Dim p = Regex.Match(podmienka, "^\s*(?<stlpec>\w+)\s*=\s*(?<hodnota>.+?)\s*$", Volby)
                ' Only col = value conditions joined by AND are accepted; OR, <, >, LIKE or IS
                ' NULL, which ACE accepts, throw here.
                If Not p.Success Then Throw New InvalidOperationException("Nepodporovaná podmienka: " & podmienka)
                zoznam.Add(New KeyValuePair(Of DbfStlpec, Object)(tab.Stlpec(p.Groups("stlpec").Value), Literal(p.Groups("hodnota").Value, parametre)))
            Next
            Return zoznam
        End Function

        Private Shared Function Splna(tab As DbfTabulka, zaznam As Byte(), podmienky As List(Of KeyValuePair(Of DbfStlpec, Object))) As Boolean
            For Each p In podmienky
                Dim hodnota = tab.Citaj(zaznam, p.Key)
                If p.Value Is Nothing OrElse IsDBNull(p.Value) OrElse IsDBNull(hodnota) Then Return False
                Select Case p.Key.Typ
                    Case "N"c, "F"c
                        If CDbl(hodnota) <> Convert.ToDouble(p.Value, inv) Then Return False
                    Case "L"c
                        If CBool(hodnota) <> DbfTabulka.Logicka(p.Value) Then Return False
                    Case "D"c
                        If CDate(hodnota) <> Convert.ToDateTime(p.Value, inv) Then Return False
                    Case Else
                        If Not String.Equals(CStr(hodnota), Convert.ToString(p.Value, inv).TrimEnd(), StringComparison.OrdinalIgnoreCase) Then Return False
                End Select
            Next
            Return True
        End Function

        ''' <summary>Stabilné zoradenie podľa stĺpcov "order by a [desc], b".</summary>
        Private Shared Function Zorad(tab As DbfTabulka, zaznamy As List(Of Byte()), poradie As String) As List(Of Byte())
            Dim kluce As New List(Of KeyValuePair(Of String, Integer))
            For Each cast In Rozdel(poradie, ","c)
                Dim p = Regex.Match(cast, "^\s*(?<vyraz>.+?)(\s+(?<smer>asc|desc))?\s*$", Volby)
                kluce.Add(New KeyValuePair(Of String, Integer)(p.Groups("vyraz").Value, If(p.Groups("smer").Value.ToLowerInvariant() = "desc", -1, 1)))
            Next
            Dim poradove = Enumerable.Range(0, zaznamy.Count).ToList()
            poradove.Sort(Function(x, y)
                              For Each k In kluce
                                  Dim a = Hodnota(tab, zaznamy(x), k.Key), b = Hodnota(tab, zaznamy(y), k.Key)
                                  Dim vysledok = If(TypeOf a Is String, String.Compare(CStr(a), CStr(b), StringComparison.InvariantCultureIgnoreCase),
                                                    Global.System.Collections.Comparer.Default.Compare(a, b))
                                  If vysledok <> 0 Then Return vysledok * k.Value
                              Next
                              Return x.CompareTo(y)
                          End Function)
            Return poradove.ConvertAll(Function(i) zaznamy(i))
        End Function

        ''' <summary>Rozdelí text podľa oddeľovača mimo apostrofov a zátvoriek.</summary>
        Private Shared Function Rozdel(text As String, oddelovac As Char) As List(Of String)
            Dim casti As New List(Of String)
            Dim hlbka = 0, vUvodzovkach = False, zaciatok = 0
            For i = 0 To text.Length - 1
                Dim c = text(i)
                If c = "'"c Then
                    vUvodzovkach = Not vUvodzovkach
                ElseIf Not vUvodzovkach AndAlso c = "("c Then
                    hlbka += 1
                ElseIf Not vUvodzovkach AndAlso c = ")"c Then
                    hlbka -= 1
                ElseIf Not vUvodzovkach AndAlso hlbka = 0 AndAlso c = oddelovac Then
                    casti.Add(text.Substring(zaciatok, i - zaciatok))
                    zaciatok = i + 1
                End If
            Next
            casti.Add(text.Substring(zaciatok))
            Return casti
        End Function
    End Class

End Namespace
