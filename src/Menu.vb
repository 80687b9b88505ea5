' Loads the dBase tables that the rest of the program works on into the dataset ds_01ABJ and then
' serves as the main menu that opens the other forms. Menu_Load reads every .dbf through the ACE
' OLE DB provider, where a folder acts as the database and each file acts as a table. If
' register.dbf is missing, it asks the user for its folder before it reads the code tables and
' builds the relation and views. Writing is blocked until Button1 succeeds through the Uvod
' dialog.
Imports System.Data.OleDb

Public Class Menu


    Private Sub Menu_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim miesto As Integer

        Dim registerNacitany As Boolean
        Dim registerNajdeny As Boolean
        Dim tb As DataTable
        Dim Rel As DataRelation
        Dim dc(1) As DataColumn
        Dim ds1 As DataSet = New DataSet()
        Dim da1 As OleDbDataAdapter = New OleDbDataAdapter()

        ' These two write items stay disabled until Button1_Click checks year, month and heslo.
        ZápisToolStripMenuItem.Enabled = False
        ZápisOpravaVČíselnikuJazykovToolStripMenuItem.Enabled = False


        'priradenie tabuliek 01A a 01B do dataset DS_01ABJ


        register_path = System.Windows.Forms.Application.StartupPath

        Console.WriteLine("CESTAaaaaaa*****" + register_path)
        ' Data Source is a folder, not a file, so every select below names a .dbf file found in
        ' the program's startup directory.
        con.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & register_path & ";Extended Properties=DBASE III;"
        Console.WriteLine("***conection string***" & con.ConnectionString)
        '***********************************
        '*** file 01B.dbf
        ds_01ABJ.Clear()
        ' Clear removes rows but keeps existing tables, so running this again refills the same
        ' tables.
        cmd = New OleDbCommand("select * from sv18_01B.dbf", con)
        da_01B.SelectCommand = cmd
        da_01B.Fill(ds_01ABJ, "sv18_01B")
        tb = ds_01ABJ.Tables("sv18_01B")
        ' sv18_01B is keyed on the pair kodsko and jazmzn, so one kodsko may have several rows
        ' that differ in jazmzn. Fill fails if a pair is repeated.
        dc(0) = tb.Columns("kodsko")
        dc(1) = tb.Columns("jazmzn")
        tb.PrimaryKey = dc

        '*********************************
        '*** file 01A.dbf
        cmd = New OleDbCommand("select * from sv18_01A.dbf", con)
        da_01A.SelectCommand = cmd
        da_01A.Fill(ds_01ABJ, "sv18_01A")
        tb = ds_01ABJ.Tables("sv18_01A")
        ' ReDim gives a fresh one-element array, so sv18_01A is keyed on kodsko alone.
        ReDim dc(0)
        dc(0) = tb.Columns("kodsko")
        tb.PrimaryKey = dc

        '*** file jazmzn.dbf
        cmd = New OleDbCommand("select KOD_CIS, KOD_POLOZ,TXT_POLOZ , POZNAMKA ,KOD_POLOZ & '  - ' & TXT_POLOZ as citaj from jazmzn.dbf order by KOD_POLOZ ", con)
        da_01J.SelectCommand = cmd
        da_01J.Fill(ds_01ABJ, "JAZMZN")
        ' registerNacitany records whether the register is loaded. It is set True here so the catch below
        ' can clear it.
        registerNacitany = True


        Try
            '************************************
            '*** file register.dbf
            cmd = New OleDbCommand("select datzan as datzan,kodsko as kodsko,kodskom as kodskom,icrkoko as icrkoko,druhsk as druhsk ,zriadz as zriadz,formaz as formaz, psc as psc,nazovo as nazovo,adruli as adruli, adrobe as adrobe,kodsko & ' , ' & nazovo & ', ' & adruli & ', ' & adrobe AS citaj from register.dbf order by kodsko", con)
            da_reg.SelectCommand = cmd
            da_reg.Fill(ds_01ABJ, "register")
            Console.WriteLine("V menu naplnil dataset 01abj ****  tabulkou REGISTER")
        Catch ex As Exception
            registerNacitany = False
        End Try
        If Not (registerNacitany) Then
            MessageBox.Show("V domovskom adresári sa nenašiel register.dbf, nasleduje dialóg na vyhľadanie!", "Oznam", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1, MessageBoxOptions.ServiceNotification)
            registerNajdeny = False
            ' The loop repeats until a folder holding a readable register.dbf is chosen or the
            ' user quits.
            While Not (registerNajdeny)

                '*******************************************************
                OpenFileDialog1.Filter = "Databázové súbory (*.dbf)|*.dbf"
                OpenFileDialog1.FileName = ""
                OpenFileDialog1.ShowDialog()
                '*******************************************************

                '*** register_path obsahuje CESTU k register.dbf
                If OpenFileDialog1.FileName <> "" Then
                    Dim str As String
                    str = OpenFileDialog1.FileName
                    ' Only the folder is kept. For example, "D:\data\x.dbf" gives "D:\data". The
                    ' query always reads register.dbf in that folder, whatever file was picked.
                    miesto = str.LastIndexOf(IO.Path.DirectorySeparatorChar)
                    register_path = str.Remove(miesto)

                    ' Only the register uses con_register. The code tables below are still read
                    ' through con from the startup folder.
                    con_register.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & register_path & ";Extended Properties=DBASE III;"
                    '************************************
                    '*** file register.dbf
                    cmd = New OleDbCommand("select datzan as datzan,kodsko as kodsko,kodskom as kodskom,icrkoko as icrkoko,druhsk as druhsk ,zriadz as zriadz,formaz as formaz, psc as psc,nazovo as nazovo,adruli as adruli, adrobe as adrobe,kodsko & ' , ' & nazovo & ', ' & adruli & ', ' & adrobe AS citaj from register.dbf order by kodsko", con_register)
                    da_reg.SelectCommand = cmd
                    ' A folder without register.dbf gets the dialog again.
                    Try
                        da_reg.Fill(ds_01ABJ, "register")
                    Catch ex As Exception
                        Continue While
                    End Try
                    Console.WriteLine("V menu naplnil dataset tabulkou REGISTER")
                    registerNacitany = True
                    registerNajdeny = True
                Else
                    ' Yes ends the program. No loops back and shows the dialog again.
                    If MessageBox.Show("Nebol nájdený register.dbf, končíte s programom (áno) ? alebo budete vyhľadávať (nie) ?", "Otázka", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.ServiceNotification) = DialogResult.Yes Then
                        MessageBox.Show("Nie je dostupný žiaden register.dbf, program bude ukončený !", "Oznam", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1, MessageBoxOptions.ServiceNotification)
                        ' Exit While leaves registerNacitany False, so the check below stops the load before
                        ' the code tables are read.
                        Me.Close()
                        Exit While
                    End If

                End If
            End While
        End If
        ' Stops before the code tables and relation are built, which all need the register table.
        If Not (registerNacitany) Then
            Me.Close()
            Exit Sub
        End If
        Console.WriteLine("FRCKA")

        '*** file icrkoko.dbf
        cmd = New OleDbCommand("select kod, nazov, kod & '- ' & nazov as citaj  from icrkoko.dbf order by kod", con)
        da_icrko.SelectCommand = cmd
        da_icrko.Fill(ds_01ABJ, "icrkoko")
        '*** file zriadz.dbf
        cmd = New OleDbCommand("select kod, nazov, kod & '- ' & nazov as citaj from zriadz.dbf order by kod", con)
        da_zriad.SelectCommand = cmd
        da_zriad.Fill(ds_01ABJ, "zriadz")
        '*** file forma.dbf
        cmd = New OleDbCommand("select kod, nazov, kod & '- ' & nazov as citaj from forma.dbf order by kod", con)
        da_forma.SelectCommand = cmd
        da_forma.Fill(ds_01ABJ, "forma")

        ' register is the parent and sv18_01A the child on kodsko. Adding the relation creates
        ' constraints by default, so it throws if register has duplicate kodsko values or if
        ' sv18_01A holds a kodsko missing from register.
        Rel = New DataRelation("01A_REG", ds_01ABJ.Tables("register").Columns("kodsko"), ds_01ABJ.Tables("sv18_01A").Columns("kodsko"))
        Console.WriteLine("KUK1")
        ds_01ABJ.Relations.Add(Rel)
        Console.WriteLine("KUK1")
        dvNew_reg_dot.Table = ds_01ABJ.Tables("register")
        Console.WriteLine("KUK1")
        ' This view shows only register rows whose druhsk equals the text '813'. dvNew_reg_z shows
        ' the whole table unfiltered.
        dvNew_reg_dot.RowFilter = "druhsk='813'"
        Console.WriteLine("KUK1")
        dvNew_reg_z.Table = ds_01ABJ.Tables("register")
        Console.WriteLine("KUK1")
    End Sub
    Private Sub UkončeniePráceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UkončeniePráceToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub VstupyToolStripMenuItem_DropDownClosed(sender As Object, e As EventArgs) Handles VstupyToolStripMenuItem.DropDownClosed
    End Sub


    Private Sub VstupyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VstupyToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Runs Uvod as a dialog. The write items are enabled and this button hidden only when the
    ''' dialog returns OK, strRok and strMesiac are non-empty and heslo is True. Any other OK result
    ''' disables the items again, and Cancel changes nothing.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If Uvod.ShowDialog = Windows.Forms.DialogResult.OK Then
            If strRok.Length = 0 Or strMesiac.Length = 0 Or Not (heslo) Then
                ZápisToolStripMenuItem.Enabled = False
                ZápisOpravaVČíselnikuJazykovToolStripMenuItem.Enabled = False
                Button1.Visible = True
            Else
                ZápisToolStripMenuItem.Enabled = True
                ZápisOpravaVČíselnikuJazykovToolStripMenuItem.Enabled = True
                Button1.Visible = False
            End If
        End If
    End Sub

    Private Sub ZápisToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZápisToolStripMenuItem.Click
        ' Opens a modal dialog, reachable only after Button1 has enabled this item.
        VyberKodsko_z.ShowDialog()

    End Sub

    Private Sub ProtokolToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProtokolToolStripMenuItem.Click
        protokol.ShowDialog()

    End Sub



    Private Sub VýberKritériíToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles VýberKritériíToolStripMenuItem1.Click
        ' ktoreKriteria tells the shared kriteria form which menu opened it: 1 by list, 2 and 3
        ' for the two criteria items. It must be set before ShowDialog.
        ktoreKriteria = 2
        kriteria.ShowDialog()

    End Sub

    Private Sub PodľaKODSKOToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PodľaKODSKOToolStripMenuItem.Click
        jednotkovy.ShowDialog()
    End Sub

    Private Sub PodľaZoznamuToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PodľaZoznamuToolStripMenuItem.Click
        ktoreKriteria = 1
        kriteria.ShowDialog()
    End Sub

    Private Sub SumárnyVýkazToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SumárnyVýkazToolStripMenuItem.Click
        sumarny.ShowDialog()
    End Sub

    ''' <summary>
    ''' This handler has no Handles clause, so nothing in this class attaches it.
    ''' ExportToolStripMenuItem_Click opens the same export form.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs)
        export.ShowDialog()
    End Sub

    Private Sub VýberKritériíToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VýberKritériíToolStripMenuItem.Click
        ktoreKriteria = 3
        kriteria.ShowDialog()

    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs)

    End Sub

    Private Sub AnalytickýVýkazToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnalytickýVýkazToolStripMenuItem.Click
        analyticky.ShowDialog()
    End Sub

    ''' <summary>
    ''' Like Zápis, this item is enabled only after a successful Button1 login.
    ''' </summary>
    Private Sub ZápisOpravaVČíselnikuJazykovToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZápisOpravaVČíselnikuJazykovToolStripMenuItem.Click
        cisJazykov.ShowDialog()
    End Sub

    Private Sub ExportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportToolStripMenuItem.Click
        export.ShowDialog()
    End Sub


    ''' <summary>
    ''' Each report or entry item opens its form modally, so the menu waits until that form closes.
    ''' </summary>
    Private Sub NovýVýkazToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NovýVýkazToolStripMenuItem.Click
        pos_kur.ShowDialog()
    End Sub

    Private Sub VýberKritériíToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles VýberKritériíToolStripMenuItem2.Click

    End Sub

    Private Sub NovéToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NovéToolStripMenuItem.Click

    End Sub

    Private Sub VýstupyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VýstupyToolStripMenuItem.Click

    End Sub
End Class
