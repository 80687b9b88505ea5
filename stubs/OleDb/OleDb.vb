' Stand-in for the OLE DB provider (Microsoft ACE, "Extended Properties=DBASE III"): under Mono
' `New OleDbConnection` throws "OleDb is not implemented", so these classes, compiled into v18 in
' the same namespace, take precedence. They hold only the members the program calls and do the
' real work on the .dbf files (SqlPrikaz.vb runs the SQL, DbfTabulka.vb reads and writes a file).
' Data Source is a folder; table T is the file T.dbf in it. Export's Access database v18.mdb
' (Data Source = <StartupPath>\v18.mdb, no Extended Properties) is kept as a FOLDER named v18.mdb
' holding one .dbf per table (sv18_01a.dbf, sv18_01b.dbf), since nothing here writes Access
' files; it is read through the same code. Paths with "\" are turned to "/" on Unix.
Imports System.IO

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Private otvorene As Boolean
        Private retazec As String = ""

        Public Property ConnectionString As String
            Get
                Return retazec
            End Get
            Set(value As String)
                retazec = If(value, "")
            End Set
        End Property

        Public Sub Open()
            If otvorene Then Throw New InvalidOperationException("Spojenie je už otvorené.")
            If Not Directory.Exists(Priecinok) Then
                Throw New InvalidOperationException("'" & Priecinok & "' nie je platná cesta k údajom.")
            End If
            otvorene = True
        End Sub

        Public Sub Close()
            otvorene = False
        End Sub

        Friend ReadOnly Property JeOtvorene As Boolean
            Get
                Return otvorene
            End Get
        End Property

        ''' <summary>Priečinok z "Data Source=..." (pre v18.mdb priečinok toho mena).</summary>
        Friend ReadOnly Property Priecinok As String
            Get
                For Each cast In retazec.Split(";"c)
                    Dim rovnaSa = cast.IndexOf("="c)
                    If rovnaSa > 0 AndAlso cast.Substring(0, rovnaSa).Trim().Equals("Data Source", StringComparison.OrdinalIgnoreCase) Then
                        Dim cesta = cast.Substring(rovnaSa + 1).Trim().Trim(""""c)
                        If Path.DirectorySeparatorChar = "/"c Then cesta = cesta.Replace("\"c, "/"c)
                        Return cesta
                    End If
                Next
                Throw New InvalidOperationException("V ConnectionString chýba Data Source.")
            End Get
        End Property
    End Class

    Public Class OleDbParameter
        Public Property ParameterName As String
        Public Property Value As Object
    End Class

    ''' <summary>Parametre sa viažu na "?" len podľa poradia; mená nehrajú úlohu.</summary>
    Public Class OleDbParameterCollection
        Inherits Global.System.Collections.ObjectModel.Collection(Of OleDbParameter)

        Public Function AddWithValue(parameterName As String, value As Object) As OleDbParameter
            Dim parameter As New OleDbParameter With {.ParameterName = parameterName, .Value = value}
            Add(parameter)
            Return parameter
        End Function
    End Class

    Public Class OleDbCommand
        Public Property CommandText As String
        Public Property Connection As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New(cmdText As String, connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        ''' <summary>UPDATE alebo DELETE; spojenie musí byť otvorené, ako pri skutočnom poskytovateľovi.</summary>
        Public Function ExecuteNonQuery() As Integer
            If Connection Is Nothing OrElse Not Connection.JeOtvorene Then
                Throw New InvalidOperationException("ExecuteNonQuery potrebuje otvorené spojenie (Connection.Open).")
            End If
            Return SqlPrikaz.Vykonaj(Connection.Priecinok, CommandText, Parameters.Select(Function(p) p.Value))
        End Function
    End Class

    Public Class OleDbDataAdapter
        Public Property SelectCommand As OleDbCommand
        ''' <summary>Nastaví ho OleDbCommandBuilder; bez neho Update nevie vkladať riadky.</summary>
        Friend Staviac As OleDbCommandBuilder

        ''' <summary>Vytvorí alebo rozšíri tabuľku srcTable v dataSet a pridá do nej riadky (stav Unchanged).</summary>
        Public Function Fill(dataSet As DataSet, srcTable As String) As Integer
            Dim vysledok = SqlPrikaz.Vyber(Spojenie().Priecinok, SelectCommand.CommandText)
            Dim tabulka = dataSet.Tables(srcTable)
            If tabulka Is Nothing Then tabulka = dataSet.Tables.Add(srcTable)
            For Each stlpec As DataColumn In vysledok.Columns
                If Not tabulka.Columns.Contains(stlpec.ColumnName) Then tabulka.Columns.Add(stlpec.ColumnName, stlpec.DataType)
            Next
            For Each zdroj As DataRow In vysledok.Rows
                Dim riadok = tabulka.NewRow()
                For Each stlpec As DataColumn In vysledok.Columns
                    riadok(stlpec.ColumnName) = zdroj(stlpec)
                Next
                tabulka.Rows.Add(riadok)
                riadok.AcceptChanges()
            Next
            Return vysledok.Rows.Count
        End Function

        ''' <summary>Vloží do súboru riadky v stave Added (tabuľka podľa SelectCommand) a prijme ich zmeny.</summary>
        Public Function Update(dataSet As DataSet, srcTable As String) As Integer
            Dim tabulka = dataSet.Tables(srcTable)
            If tabulka Is Nothing Then Throw New InvalidOperationException("Update nenašiel tabuľku '" & srcTable & "' v DataSet.")
            Dim pocet = 0
            For Each riadok In tabulka.Rows.Cast(Of DataRow)().ToList()
                Select Case riadok.RowState
                    Case DataRowState.Added
                        If Staviac Is Nothing Then Throw New InvalidOperationException("Update potrebuje InsertCommand (OleDbCommandBuilder) pre nové riadky.")
                        SqlPrikaz.Vloz(Spojenie().Priecinok, SqlPrikaz.Tabulka(SelectCommand.CommandText), riadok)
                        riadok.AcceptChanges()
                        pocet += 1
                    Case DataRowState.Modified, DataRowState.Deleted
                        ' dBASE tabuľka nedáva kľúč, z ktorého by sa dal odvodiť UPDATE alebo DELETE.
                        Throw New InvalidOperationException("Update vie len vkladať nové riadky; zmeny a výmazy treba poslať príkazom UPDATE / DELETE.")
                End Select
            Next
            Return pocet
        End Function

        Private Function Spojenie() As OleDbConnection
            If SelectCommand Is Nothing OrElse SelectCommand.Connection Is Nothing Then
                Throw New InvalidOperationException("SelectCommand alebo jeho Connection nie je nastavený.")
            End If
            Return SelectCommand.Connection
        End Function
    End Class

    ''' <summary>Odvodí INSERT pre OleDbDataAdapter.Update zo SelectCommand adaptéra.</summary>
    Public Class OleDbCommandBuilder
        Public Sub New(adapter As OleDbDataAdapter)
            adapter.Staviac = Me
        End Sub
    End Class

End Namespace
