' Stand-in for the OLE DB provider (Microsoft ACE, "Extended Properties=DBASE III"), which Mono
' lacks: this file reads and writes one dBASE III table, the file T.dbf in the Data Source folder
' (its name found in any case). Export's Access database v18.mdb is kept as a FOLDER named v18.mdb
' holding one .dbf per table (sv18_01a.dbf, sv18_01b.dbf), since nothing here writes Access files.
' Format: header (0x03, date, record count, header length, record length), 32-byte field
' descriptors ended by 0x0D, records led by ' ' or '*' (deleted), 0x1A at the end. Fields C, N, L
' and D, text in code page 1250, numbers in the invariant culture. dBASE III has no null: a blank
' N reads 0, a blank L False, a blank C "".
Imports System.Globalization
Imports System.IO
Imports System.Text

Namespace Global.System.Data.OleDb

    ''' <summary>Jeden stĺpec (pole) súboru .dbf.</summary>
    Friend Class DbfStlpec
        Public Meno As String
        Public Typ As Char
        Public Dlzka As Integer
        Public Desatinne As Integer
        ''' <summary>Poloha v zázname; na pozícii 0 je príznak výmazu.</summary>
        Public Posun As Integer

        Public ReadOnly Property TypNet As Type
            Get
                Select Case Typ
                    Case "N"c, "F"c : Return GetType(Double)
                    Case "L"c : Return GetType(Boolean)
                    Case "D"c : Return GetType(Date)
                    Case Else : Return GetType(String)
                End Select
            End Get
        End Property
    End Class

    ''' <summary>Celý súbor .dbf v pamäti: hlavička, stĺpce a surové záznamy.</summary>
    Friend Class DbfTabulka
        Private Shared ReadOnly kodovanie As Encoding = Encoding.GetEncoding(1250)
        Private Shared ReadOnly inv As CultureInfo = CultureInfo.InvariantCulture
        Private ReadOnly cesta As String
        Private ReadOnly hlavicka As Byte()
        Public ReadOnly Stlpce As New List(Of DbfStlpec)
        Public ReadOnly Zaznamy As New List(Of Byte())
        Private ReadOnly dlzkaZaznamu As Integer

        Public Sub New(priecinok As String, tabulka As String)
            cesta = NajdiSubor(priecinok, tabulka)
            Dim data = File.ReadAllBytes(cesta)
            If data.Length < 33 OrElse (data(0) And 7) <> 3 Then
                Throw New InvalidOperationException("Súbor '" & cesta & "' nie je tabuľka dBASE III.")
            End If
            Dim pocet = BitConverter.ToInt32(data, 4)
            Dim dlzkaHlavicky As Integer = BitConverter.ToUInt16(data, 8)
            dlzkaZaznamu = BitConverter.ToUInt16(data, 10)
            hlavicka = New Byte(dlzkaHlavicky - 1) {}
            Array.Copy(data, hlavicka, dlzkaHlavicky)

            Dim posun = 1
            Dim i = 32
            While i + 32 <= dlzkaHlavicky AndAlso data(i) <> &HD
                Dim stlpec As New DbfStlpec With {
                    .Meno = Encoding.ASCII.GetString(data, i, 11).Split(ChrW(0))(0).Trim(),
                    .Typ = ChrW(data(i + 11)), .Dlzka = data(i + 16), .Desatinne = data(i + 17), .Posun = posun}
                posun += stlpec.Dlzka
                Stlpce.Add(stlpec)
                i += 32
            End While

            For z = 0 To pocet - 1
                Dim od = dlzkaHlavicky + z * dlzkaZaznamu
                If od + dlzkaZaznamu > data.Length Then Exit For
                Dim zaznam(dlzkaZaznamu - 1) As Byte
                Array.Copy(data, od, zaznam, 0, dlzkaZaznamu)
                Zaznamy.Add(zaznam)
            Next
        End Sub

        ''' <summary>Súbor tabuľky v priečinku: "T", "T.dbf" aj "[T.dbf]", v hocijakej veľkosti písmen.</summary>
        Public Shared Function NajdiSubor(priecinok As String, tabulka As String) As String
            Dim meno = tabulka.Trim().Trim("["c, "]"c, "`"c, """"c)
            If Not meno.EndsWith(".dbf", StringComparison.OrdinalIgnoreCase) Then meno &= ".dbf"
            If Directory.Exists(priecinok) Then
                Dim subory = Directory.GetFiles(priecinok)
                For Each porovnanie In {StringComparison.Ordinal, StringComparison.OrdinalIgnoreCase}
                    For Each subor In subory
                        If String.Equals(Path.GetFileName(subor), meno, porovnanie) Then Return subor
                    Next
                Next
            End If
            Throw New InvalidOperationException("Tabuľka '" & meno & "' sa nenašla v priečinku '" & priecinok & "'.")
        End Function

        ''' <summary>Stĺpec podľa mena (bez ohľadu na veľkosť písmen), inak výnimka.</summary>
        Public Function Stlpec(meno As String) As DbfStlpec
            For Each s In Stlpce
                If String.Equals(s.Meno, meno.Trim(), StringComparison.OrdinalIgnoreCase) Then Return s
            Next
            Throw New InvalidOperationException("Stĺpec '" & meno.Trim() & "' nie je v tabuľke '" & Path.GetFileName(cesta) & "'.")
        End Function

        Public Function MaStlpec(meno As String) As Boolean
            Return Stlpce.Exists(Function(s) String.Equals(s.Meno, meno, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Shared Function Zmazany(zaznam As Byte()) As Boolean
            Return zaznam(0) = AscW("*"c)
        End Function

        Public Function NovyZaznam() As Byte()
            Dim zaznam(dlzkaZaznamu - 1) As Byte
            For i = 0 To zaznam.Length - 1 : zaznam(i) = 32 : Next
            Return zaznam
        End Function

        Public Function Citaj(zaznam As Byte(), s As DbfStlpec) As Object
            Dim text = kodovanie.GetString(zaznam, s.Posun, s.Dlzka)
            Select Case s.Typ
                Case "N"c, "F"c
                    Dim cislo As Double
                    Double.TryParse(text.Trim(), NumberStyles.Float, inv, cislo)
                    Return cislo
                Case "L"c
                    Return "TtYy".IndexOf(text(0)) >= 0
                Case "D"c
                    Dim datum As Date
                    If Date.TryParseExact(text, "yyyyMMdd", inv, DateTimeStyles.None, datum) Then Return datum
                    Return DBNull.Value
                Case Else
                    Return text.TrimEnd(" "c, ChrW(0))
            End Select
        End Function

        ''' <summary>Zapíše hodnotu do záznamu v tvare stĺpca; čo sa nedá previesť alebo nezmestí, vyhodí výnimku.</summary>
        Public Sub Zapis(zaznam As Byte(), s As DbfStlpec, hodnota As Object)
            Dim text = ""
            If hodnota IsNot Nothing AndAlso Not IsDBNull(hodnota) Then
                Select Case s.Typ
                    Case "N"c, "F"c
                        Dim cislo As Double
                        If TypeOf hodnota Is String Then
                            If Not Double.TryParse(CStr(hodnota).Trim(), NumberStyles.Float, inv, cislo) Then
                                Throw New InvalidOperationException("Hodnota '" & CStr(hodnota) & "' nie je číslo (stĺpec " & s.Meno & ").")
                            End If
                        Else
                            cislo = Convert.ToDouble(hodnota, inv)
                        End If
                        text = cislo.ToString("F" & s.Desatinne, inv).PadLeft(s.Dlzka)
                    Case "L"c
                        text = If(Logicka(hodnota), "T", "F")
                    Case "D"c
                        text = Convert.ToDateTime(hodnota, inv).ToString("yyyyMMdd", inv)
                    Case Else
                        text = Convert.ToString(hodnota, inv)
                End Select
            End If
            Dim bajty = kodovanie.GetBytes(text)
            If bajty.Length > s.Dlzka Then
                Throw New InvalidOperationException("Hodnota '" & text & "' sa nezmestí do stĺpca " & s.Meno & " (" & s.Typ & " " & s.Dlzka & ").")
            End If
            For i = 0 To s.Dlzka - 1
                zaznam(s.Posun + i) = If(i < bajty.Length, bajty(i), CByte(32))
            Next
        End Sub

        Public Shared Function Logicka(hodnota As Object) As Boolean
            If TypeOf hodnota Is Boolean Then Return CBool(hodnota)
            If TypeOf hodnota Is String Then
                Select Case CStr(hodnota).Trim().ToUpperInvariant()
                    Case "T", "TRUE", "Y", "1", "-1" : Return True
                    Case "F", "FALSE", "N", "0", "" : Return False
                End Select
                Throw New InvalidOperationException("Hodnota '" & CStr(hodnota) & "' nie je logická.")
            End If
            Return Convert.ToDouble(hodnota, inv) <> 0
        End Function

        ''' <summary>Zapíše celý súbor znova: hlavičku s dnešným dátumom a počtom záznamov, záznamy, 0x1A.</summary>
        Public Sub Uloz()
            Dim dnes = Date.Today
            hlavicka(1) = CByte(dnes.Year - 1900)
            hlavicka(2) = CByte(dnes.Month)
            hlavicka(3) = CByte(dnes.Day)
            BitConverter.GetBytes(Zaznamy.Count).CopyTo(hlavicka, 4)
            Using subor As New FileStream(cesta, FileMode.Create, FileAccess.Write)
                subor.Write(hlavicka, 0, hlavicka.Length)
                For Each zaznam In Zaznamy
                    subor.Write(zaznam, 0, zaznam.Length)
                Next
                subor.WriteByte(&H1A)
            End Using
        End Sub
    End Class

End Namespace
