' Exports two tables from the Access database v18.mdb in the application's startup folder into
' dBASE III files chosen by the user. Each export button copies a template .dbf (VZOR_01A or
' VZOR_01B) from the startup folder over the chosen file. It then fills one DataSet from the
' Access table and another from that file, copies each source row field by field into new rows of
' the dBASE table, and writes them with a single adapter Update. No connection is opened
' explicitly: Fill and Update open a closed connection themselves and close it again afterwards. A
' back button ends the form with Cancel.
Imports System.Data.OleDb
Imports System.IO

Public Class export

    ''' <summary>
    ''' Reads sv18_01B and sv18_01a from v18.mdb and sv18_01a.dbf directly from the startup folder,
    ''' then appends each 01A row to that dBASE table. Unlike the button handlers it copies no
    ''' template first, so sv18_01a.dbf must already exist next to the executable.
    ''' </summary>
    Private Sub kakacka()
        Dim cnex As New OleDbConnection
        Dim cnms As New OleDbConnection
        Dim workdir As String
        Dim dsms As New DataSet
        Dim dsex As New DataSet
        Dim dams01A As New OleDbDataAdapter
        Dim dams01B As New OleDbDataAdapter
        Dim daex As New OleDbDataAdapter
        Dim damd As New OleDbDataAdapter
        ' The builder supplies daex's insert and update commands from its select when Update runs.
        Dim exportb As New OleDbCommandBuilder(daex)
        Dim cmd As OleDbCommand

        Dim nr As DataRow
        Dim i As Integer

        Dim table As DataTable
        Dim row As DataRow
        Dim col As DataColumn
        Dim filePath As String
        Dim newFilePath As String

        workdir = Application.StartupPath()

        cnms.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & workdir & "\v18.mdb"
        ' For the dBASE provider the Data Source is a folder, not a file; each .dbf file in that
        ' folder is addressed as a table.
        cnex.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & workdir & ";Extended Properties=DBASE III;"

        cmd = New OleDbCommand("select * from sv18_01B", cnms)

        dams01B.SelectCommand = cmd
        dams01B.Fill(dsms, "sv18_01B")

        cmd = New OleDbCommand("select * from sv18_01a", cnms)

        dams01A.SelectCommand = cmd
        dams01A.Fill(dsms, "sv18_01a")

        ' The table name carries the .dbf extension here, so the file sv18_01a.dbf in the startup
        ' folder is read.
        cmd = New OleDbCommand("select * from sv18_01a.dbf", cnex)

        daex.SelectCommand = cmd
        daex.Fill(dsex, "sv18_01a")

        filePath = "C:\Users\Owner\Documents\test.txt"
        newFilePath = "C:\Users\Owner\Documents\NewTest.txt"

        ' File.Copy without the overwrite flag throws IOException when the target file already
        ' exists, so this copy succeeds only while that file is absent.
        If IO.File.Exists(filePath) = True Then
            IO.File.Copy(filePath, newFilePath)
            MsgBox("File Copied")
        End If

        For Each table In dsms.Tables
            For Each row In table.Rows
                For Each col In table.Columns
                Next
            Next
        Next

        ' Rok and mesiac are taken by position (columns 0 and 1), so they depend on the column
        ' order of the Access table, while the other fields are matched by name.
        For i = 0 To dsms.Tables("sv18_01A").Rows.Count - 1
            nr = dsex.Tables("sv18_01A").NewRow

            nr("rok") = dsms.Tables("sv18_01A").Rows(i).Item(0)
            nr("mesiac") = dsms.Tables("sv18_01A").Rows(i).Item(1)
            nr("kodsko") = dsms.Tables("sv18_01A").Rows(i).Item("kodsko")
            nr("icrkoko") = dsms.Tables("sv18_01A").Rows(i).Item("icrkoko")
            nr("druhsk") = dsms.Tables("sv18_01A").Rows(i).Item("druhsk")
            nr("zriadz") = dsms.Tables("sv18_01A").Rows(i).Item("zriadz")
            nr("formaz") = dsms.Tables("sv18_01A").Rows(i).Item("formaz")
            nr("samsko") = dsms.Tables("sv18_01A").Rows(i).Item("samsko")
            nr("kodskom") = dsms.Tables("sv18_01A").Rows(i).Item("kodskom")
            dsex.Tables("sv18_01A").Rows.Add(nr)
            daex.Update(dsex, "sv18_01A")
            'aktualizacia riadok 6
            nr("P0301_02") = dsms.Tables("sv18_01A").Rows(i).Item("P0301_02")
            nr("P0302_02") = dsms.Tables("sv18_01A").Rows(i).Item("P0302_02")
            nr("P0303_02") = dsms.Tables("sv18_01A").Rows(i).Item("P0303_02")
            nr("P0304_02") = dsms.Tables("sv18_01A").Rows(i).Item("P0304_02")
            nr("P0305_02") = dsms.Tables("sv18_01A").Rows(i).Item("P0305_02")
            nr("P0316_02") = dsms.Tables("sv18_01A").Rows(i).Item("P0306_02")
            'Aktualizacia ostatnych riadkov
            nr("P0116_02") = dsms.Tables("sv18_01A").Rows(i).Item("P0116_02")
            nr("P0116_03") = dsms.Tables("sv18_01A").Rows(i).Item("P0116_03")
            nr("P0116_04") = dsms.Tables("sv18_01A").Rows(i).Item("P0116_04")
            nr("P0116_05") = dsms.Tables("sv18_01A").Rows(i).Item("P0116_05")
            nr("P0116_06") = dsms.Tables("sv18_01A").Rows(i).Item("P0116_06")
            nr("P0116_07") = dsms.Tables("sv18_01A").Rows(i).Item("P0116_07")
            nr("P0116_08") = dsms.Tables("sv18_01A").Rows(i).Item("P0116_08")
            nr("P0116_09") = dsms.Tables("sv18_01A").Rows(i).Item("P0116_09")
            nr("P0116_10") = dsms.Tables("sv18_01A").Rows(i).Item("P0116_10")
            nr("P0116_11") = dsms.Tables("sv18_01A").Rows(i).Item("P0116_11")
            nr("P0116_12") = dsms.Tables("sv18_01A").Rows(i).Item("P0116_12")

            nr("P0216_02") = dsms.Tables("sv18_01A").Rows(i).Item("P0216_02")
            nr("P0216_03") = dsms.Tables("sv18_01A").Rows(i).Item("P0216_03")
            nr("P0216_04") = dsms.Tables("sv18_01A").Rows(i).Item("P0216_04")
            nr("P0216_05") = dsms.Tables("sv18_01A").Rows(i).Item("P0216_05")
            nr("P0216_06") = dsms.Tables("sv18_01A").Rows(i).Item("P0216_06")
            nr("P0216_07") = dsms.Tables("sv18_01A").Rows(i).Item("P0216_07")
            nr("P0216_08") = dsms.Tables("sv18_01A").Rows(i).Item("P0216_08")
            nr("P0216_09") = dsms.Tables("sv18_01A").Rows(i).Item("P0216_09")
            nr("P0216_10") = dsms.Tables("sv18_01A").Rows(i).Item("P0216_10")
            nr("P0216_11") = dsms.Tables("sv18_01A").Rows(i).Item("P0216_11")
            nr("P0216_12") = dsms.Tables("sv18_01A").Rows(i).Item("P0216_22")
            nr("P0216_13") = dsms.Tables("sv18_01A").Rows(i).Item("P0216_13")
            nr("P0216_14") = dsms.Tables("sv18_01A").Rows(i).Item("P0216_14")
            nr("P0216_15") = dsms.Tables("sv18_01A").Rows(i).Item("P0216_15")
            nr("P0401_02") = dsms.Tables("sv18_01A").Rows(i).Item("P0401_02")
            nr("P0401_03") = dsms.Tables("sv18_01A").Rows(i).Item("P0401_03")
            nr("P0402_02") = dsms.Tables("sv18_01A").Rows(i).Item("P0402_02")
            nr("P0402_03") = dsms.Tables("sv18_01A").Rows(i).Item("P0402_03")

            nr("P0416_02") = dsms.Tables("sv18_01A").Rows(i).Item("P0416_02")
            nr("P0416_03") = dsms.Tables("sv18_01A").Rows(i).Item("P0416_03")

            daex.Update(dsex, "sv18_01A")
        Next

    End Sub


    ''' <summary>
    ''' Asks for a target .dbf, replaces it with the VZOR_01A template, then appends every sv18_01a
    ''' row from v18.mdb and writes all of them in one Update.
    ''' </summary>
    Private Sub cmd_01A_Click(sender As Object, e As EventArgs) Handles cmd_01A.Click

        Dim cnex As New OleDbConnection
        Dim cnms As New OleDbConnection
        Dim cmd As OleDbCommand
        Dim dsms As New DataSet
        Dim dsex As New DataSet

        Dim workdir As String
        Dim dams As New OleDbDataAdapter
        Dim daex As New OleDbDataAdapter
        ' The builder derives the InsertCommand from daex's select when Update runs. Without
        ' it, Update has no command for the added rows.
        Dim exportb As New OleDbCommandBuilder(daex)
        Dim nr As DataRow
        Dim i As Integer

        workdir = Application.StartupPath()

        ' The filter only limits what the dialog lists; a typed name can still carry another
        ' extension, which the steps below replace with .dbf.
        OpenFileDialog1.Filter = "Databázové súbory (*.dbf)|*.dbf"
        If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub

        ' Guards against an empty file name even after OK.
        If OpenFileDialog1.FileName = "" Then Exit Sub

        Dim cvcesta As String = OpenFileDialog1.FileName
        Dim cvnazov As String
        Dim cvmiesto As Integer

        ' Splits the chosen path into folder and table name, forcing a lowercase .dbf extension:
        ' "D:\data\vystup.DBF" becomes "D:\data\vystup", then "D:\data\vystup.dbf"; the last
        ' separator splits it into cvnazov = "vystup.dbf" and cvcesta = "D:\data".
        cvmiesto = cvcesta.LastIndexOf(".")
        cvcesta = cvcesta.Remove(cvmiesto)
        cvcesta = cvcesta + ".dbf"
        cvmiesto = cvcesta.LastIndexOf(Path.DirectorySeparatorChar)
        cvnazov = cvcesta.Substring(cvmiesto + 1)
        cvcesta = cvcesta.Remove(cvmiesto)

        ' The chosen file is deleted only inside this branch, so a missing template aborts the
        ' export without touching the user's file.
        If File.Exists(workdir + "\VZOR_01A.dbf") Then   'nakopirovanie vzorovej tabulky zo startup adresaru

            ' File.Copy below does not overwrite, so any existing file is removed first, once the
            ' template is known to be there.
            File.Delete(cvcesta + "\" + cvnazov) 'vymazanie suboru

            File.Copy(workdir + "\VZOR_01A.dbf", cvcesta + "\" + cvnazov)

        Else
            MessageBox.Show("Súbor VZOR_01A.dbf sa nenachádza v adresári " + workdir + " doplňte ho z inštalácie !", "Chyba", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        cnms.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & workdir & "\v18.mdb"
        ' The folder of the chosen file is the dBASE data source, and cvnazov is used as the table
        ' name in the select below.
        cnex.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & cvcesta & ";Extended Properties=DBASE III;"

        cmd = New OleDbCommand("select * from sv18_01a", cnms)  'zdroj dat
        dams.SelectCommand = cmd
        dams.Fill(dsms, "sv18_01a")

        ' Square brackets make the file name, including its dot and any spaces, one table
        ' identifier.
        cmd = New OleDbCommand("select * from [" & cvnazov & "]", cnex)
        daex.SelectCommand = cmd
        ' Fill brings in the template's schema (and any rows it holds), so NewRow below gets
        ' exactly the dbf's columns. The table is named "sv18_01a" but looked up as "sv18_01A";
        ' DataSet table lookup ignores case when only one table matches.
        daex.Fill(dsex, "sv18_01a")


        ' One new dBASE row per source row; with an empty source table no rows are added, Update
        ' writes nothing and the completion message still appears.
        For i = 0 To dsms.Tables("sv18_01A").Rows.Count - 1
            'rozpad roku
            nr = dsex.Tables("sv18_01A").NewRow

            ' Rok and mesiac come from column positions 0 and 1 of the Access table, the rest by
            ' column name; reordering the Access columns changes what lands in these two fields.
            nr("rok") = dsms.Tables("sv18_01A").Rows(i).Item(0)
            nr("mesiac") = dsms.Tables("sv18_01A").Rows(i).Item(1)

            ' Each named column must exist in both tables; a missing name makes the DataRow
            ' indexer throw ArgumentException and the export stops before Update, leaving only the
            ' freshly copied template on disk.
            nr("kodsko") = dsms.Tables("sv18_01A").Rows(i).Item("kodsko")
            nr("icrkoko") = dsms.Tables("sv18_01A").Rows(i).Item("icrkoko")
            nr("druhsk") = dsms.Tables("sv18_01A").Rows(i).Item("druhsk")
            nr("zriadz") = dsms.Tables("sv18_01A").Rows(i).Item("zriadz")
            nr("formaz") = dsms.Tables("sv18_01A").Rows(i).Item("formaz")
            nr("samsko") = dsms.Tables("sv18_01A").Rows(i).Item("samsko")
            nr("kodskom") = dsms.Tables("sv18_01A").Rows(i).Item("kodskom")
            'aktualizacia riadok 6
            nr("P0301_02") = dsms.Tables("sv18_01A").Rows(i).Item("P0301_02")
            nr("P0302_02") = dsms.Tables("sv18_01A").Rows(i).Item("P0302_02")
            nr("P0303_02") = dsms.Tables("sv18_01A").Rows(i).Item("P0303_02")
            nr("P0304_02") = dsms.Tables("sv18_01A").Rows(i).Item("P0304_02")
            nr("P0305_02") = dsms.Tables("sv18_01A").Rows(i).Item("P0305_02")
            nr("P0316_02") = dsms.Tables("sv18_01A").Rows(i).Item("P0316_02")
            'Aktualizacia ostatnych riadkov
            nr("P0116_02") = dsms.Tables("sv18_01A").Rows(i).Item("P0116_02")
            nr("P0116_03") = dsms.Tables("sv18_01A").Rows(i).Item("P0116_03")
            nr("P0116_04") = dsms.Tables("sv18_01A").Rows(i).Item("P0116_04")
            nr("P0116_05") = dsms.Tables("sv18_01A").Rows(i).Item("P0116_05")
            nr("P0116_06") = dsms.Tables("sv18_01A").Rows(i).Item("P0116_06")
            nr("P0116_07") = dsms.Tables("sv18_01A").Rows(i).Item("P0116_07")
            nr("P0116_08") = dsms.Tables("sv18_01A").Rows(i).Item("P0116_08")
            nr("P0116_09") = dsms.Tables("sv18_01A").Rows(i).Item("P0116_09")
            nr("P0116_10") = dsms.Tables("sv18_01A").Rows(i).Item("P0116_10")
            nr("P0116_11") = dsms.Tables("sv18_01A").Rows(i).Item("P0116_11")
            nr("P0116_12") = dsms.Tables("sv18_01A").Rows(i).Item("P0116_12")

            nr("P0216_02") = dsms.Tables("sv18_01A").Rows(i).Item("P0216_02")
            nr("P0216_03") = dsms.Tables("sv18_01A").Rows(i).Item("P0216_03")
            nr("P0216_04") = dsms.Tables("sv18_01A").Rows(i).Item("P0216_04")
            nr("P0216_05") = dsms.Tables("sv18_01A").Rows(i).Item("P0216_05")
            nr("P0216_06") = dsms.Tables("sv18_01A").Rows(i).Item("P0216_06")
            nr("P0216_07") = dsms.Tables("sv18_01A").Rows(i).Item("P0216_07")
            nr("P0216_08") = dsms.Tables("sv18_01A").Rows(i).Item("P0216_08")
            nr("P0216_09") = dsms.Tables("sv18_01A").Rows(i).Item("P0216_09")
            nr("P0216_10") = dsms.Tables("sv18_01A").Rows(i).Item("P0216_10")
            nr("P0216_11") = dsms.Tables("sv18_01A").Rows(i).Item("P0216_11")
            nr("P0216_12") = dsms.Tables("sv18_01A").Rows(i).Item("P0216_12")
            nr("P0216_13") = dsms.Tables("sv18_01A").Rows(i).Item("P0216_13")
            nr("P0216_14") = dsms.Tables("sv18_01A").Rows(i).Item("P0216_14")
            nr("P0216_15") = dsms.Tables("sv18_01A").Rows(i).Item("P0216_15")
            nr("P0401_02") = dsms.Tables("sv18_01A").Rows(i).Item("P0401_02")
            nr("P0401_03") = dsms.Tables("sv18_01A").Rows(i).Item("P0401_03")
            nr("P0402_02") = dsms.Tables("sv18_01A").Rows(i).Item("P0402_02")
            nr("P0402_03") = dsms.Tables("sv18_01A").Rows(i).Item("P0402_03")

            nr("P0416_02") = dsms.Tables("sv18_01A").Rows(i).Item("P0416_02")
            nr("P0416_03") = dsms.Tables("sv18_01A").Rows(i).Item("P0416_03")

            ' Rows.Add marks the row as Added; nothing reaches the file until Update below.
            dsex.Tables("sv18_01A").Rows.Add(nr)
        Next

        ' Update sends one INSERT per Added row through the builder-generated command, opening and
        ' closing cnex around the batch.
        daex.Update(dsex, "sv18_01A")   'updatovanie riadkov z v18.mdb sv18_01A do vystupnej dbf tabulky
        MessageBox.Show("Export tabuľky sv18_01A do dbf formátu bol ukončený !", "Oznam", MessageBoxButtons.OK, MessageBoxIcon.Information)  'informacia o priebehu

    End Sub

    ''' <summary>
    ''' Same sequence as cmd_01A_Click, using the VZOR_01B template and the sv18_01B table; here
    ''' every field, including rok, is matched by name, and there is no mesiac field.
    ''' </summary>
    Private Sub cmd_01B_Click(sender As Object, e As EventArgs) Handles cmd_01B.Click

        Dim cnex As New OleDbConnection
        Dim cnms As New OleDbConnection
        Dim cmd As OleDbCommand
        Dim dsms As New DataSet
        Dim dsex As New DataSet

        Dim workdir As String
        Dim dams As New OleDbDataAdapter
        Dim daex As New OleDbDataAdapter
        Dim exportb As New OleDbCommandBuilder(daex)
        Dim nr As DataRow
        Dim i As Integer


        workdir = Application.StartupPath()

        ' As in the 01A export, the filter only shapes the dialog list; the extension is
        ' normalised to .dbf below.
        OpenFileDialog1.Filter = "Databázové súbory (*.dbf)|*.dbf"
        If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub

        If OpenFileDialog1.FileName = "" Then Exit Sub

        Dim cvcesta As String = OpenFileDialog1.FileName
        Dim cvnazov As String
        Dim cvmiesto As Integer

        ' Same path split as in cmd_01A_Click: the extension is forced to .dbf, then the path is
        ' cut at the last separator into folder (cvcesta) and table name (cvnazov).
        cvmiesto = cvcesta.LastIndexOf(".")
        cvcesta = cvcesta.Remove(cvmiesto)
        cvcesta = cvcesta + ".dbf"
        cvmiesto = cvcesta.LastIndexOf(Path.DirectorySeparatorChar)
        cvnazov = cvcesta.Substring(cvmiesto + 1)
        cvcesta = cvcesta.Remove(cvmiesto)

        ' The target is deleted and replaced only when the template exists, so without
        ' VZOR_01B.dbf the chosen file stays as it was.
        If File.Exists(workdir + "\VZOR_01B.dbf") Then   'nakopirovanie vzorovej tabulky zo startup adresaru

            ' File.Copy below does not overwrite, so any existing file is removed first.
            File.Delete(cvcesta + "\" + cvnazov) 'vymazanie suboru
            File.Copy(workdir + "\VZOR_01B.dbf", cvcesta + "\" + cvnazov)

        Else
            MessageBox.Show("Súbor VZOR_01B.dbf sa nenachádza v adresári " + workdir + " doplňte ho z inštalácie !", "Chyba", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        cnms.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & workdir & "\v18.mdb"
        ' The folder of the chosen file becomes the dBASE data source; the file itself is selected
        ' by name below.
        cnex.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & cvcesta & ";Extended Properties=DBASE III;"

        cmd = New OleDbCommand("select * from sv18_01B", cnms)  'zdroj dat
        dams.SelectCommand = cmd
        dams.Fill(dsms, "sv18_01B")

        cmd = New OleDbCommand("select * from [" & cvnazov & "]", cnex)
        daex.SelectCommand = cmd
        ' The table is stored as "sv18_01b" and later read as "sv18_01B" and "sv18_01b"; all
        ' resolve to the same table because lookup falls back to a case-insensitive match.
        daex.Fill(dsex, "sv18_01b")


        ' Zero source rows leaves the template unchanged, and the completion message is still
        ' shown.
        For i = 0 To dsms.Tables("sv18_01B").Rows.Count - 1

            nr = dsex.Tables("sv18_01B").NewRow
            ' A column name missing from either table throws ArgumentException here, before
            ' anything is written to the file.
            nr("rok") = dsms.Tables("sv18_01b").Rows(i).Item("rok")
            nr("kodsko") = dsms.Tables("sv18_01b").Rows(i).Item("kodsko")
            nr("JAZMZN") = dsms.Tables("sv18_01b").Rows(i).Item("JAZMZN")
            nr("P_A") = dsms.Tables("sv18_01b").Rows(i).Item("P_A")
            nr("P0100_02") = dsms.Tables("sv18_01b").Rows(i).Item("P0100_02")
            nr("P0100_03") = dsms.Tables("sv18_01b").Rows(i).Item("P0100_03")
            nr("P0100_04") = dsms.Tables("sv18_01b").Rows(i).Item("P0100_04")
            nr("P0100_05") = dsms.Tables("sv18_01b").Rows(i).Item("P0100_05")
            nr("P0100_06") = dsms.Tables("sv18_01b").Rows(i).Item("P0100_06")
            nr("P0100_07") = dsms.Tables("sv18_01b").Rows(i).Item("P0100_07")
            nr("P0100_08") = dsms.Tables("sv18_01b").Rows(i).Item("P0100_08")
            nr("P0100_09") = dsms.Tables("sv18_01b").Rows(i).Item("P0100_09")
            nr("P0100_10") = dsms.Tables("sv18_01b").Rows(i).Item("P0100_10")
            nr("P0100_11") = dsms.Tables("sv18_01b").Rows(i).Item("P0100_11")
            nr("P0100_12") = dsms.Tables("sv18_01b").Rows(i).Item("P0100_12")
            nr("P0200_02") = dsms.Tables("sv18_01b").Rows(i).Item("P0200_02")
            nr("P0200_03") = dsms.Tables("sv18_01b").Rows(i).Item("P0200_03")
            nr("P0200_04") = dsms.Tables("sv18_01b").Rows(i).Item("P0200_04")
            nr("P0200_05") = dsms.Tables("sv18_01b").Rows(i).Item("P0200_05")
            nr("P0200_06") = dsms.Tables("sv18_01b").Rows(i).Item("P0200_06")
            nr("P0200_07") = dsms.Tables("sv18_01b").Rows(i).Item("P0200_07")
            nr("P0200_08") = dsms.Tables("sv18_01b").Rows(i).Item("P0200_08")
            nr("P0200_09") = dsms.Tables("sv18_01b").Rows(i).Item("P0200_09")
            nr("P0200_10") = dsms.Tables("sv18_01b").Rows(i).Item("P0200_10")
            nr("P0200_11") = dsms.Tables("sv18_01b").Rows(i).Item("P0200_11")
            nr("P0200_12") = dsms.Tables("sv18_01b").Rows(i).Item("P0200_12")
            nr("P0200_13") = dsms.Tables("sv18_01b").Rows(i).Item("P0200_13")
            nr("P0200_14") = dsms.Tables("sv18_01b").Rows(i).Item("P0200_14")
            nr("P0200_15") = dsms.Tables("sv18_01b").Rows(i).Item("P0200_15")

            ' Rows.Add only marks the row as Added; the file is written by the Update after the
            ' loop.
            dsex.Tables("sv18_01B").Rows.Add(nr)

        Next

        ' A single Update writes all Added rows as inserts through the command builder.
        daex.Update(dsex, "sv18_01B")  'updatovaniu vystupnej tabulky sv18_01B z databazy v18.mdb
        MessageBox.Show("Export tabuľky sv18_01B do dbf formátu bol ukončený !", "Oznam", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    ''' <summary>
    ''' When the form is shown with ShowDialog, setting DialogResult closes it and returns Cancel to
    ''' the caller.
    ''' </summary>
    Private Sub cmdNaspat_Click(sender As Object, e As EventArgs) Handles cmdNaspat.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

End Class
