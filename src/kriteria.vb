''' <summary>
''' Lets the user keep a list of selection criteria, stored as comma-separated lines in a text file
''' beside the executable; which file is used depends on the shared ktoreKriteria value. On load the
''' file fills the grid, whose first column is a checkbox and whose other three columns hold type,
''' code and text, and the checked list box is bound to a code table. The category buttons swap the
''' list box's contents and set ktoreKriterium, which VyberZCiselnika reads to label new rows.
''' cmdZapis_Click adds the checked list items and rewrites the file through Zapis; cmdZrus_Click
''' removes ticked grid rows and rewrites it too.
''' </summary>
Public Class kriteria

    Dim mypath As String = Application.StartupPath
    ''' <summary>
    ''' Row buffer reused for every added row: index 0 is the checkbox value, 1 the criterion type,
    ''' 2 the code and 3 the text. Each Rows.Add takes its current values.
    ''' </summary>
    Dim poleGrid(3) As String
    ''' <summary>
    ''' One-letter tag for the list now shown, "P", "O", "Z" or "K"; set on load and by each
    ''' category button.
    ''' </summary>
    Dim ktoreKriterium As String

    Private Sub kriteria_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim pole(2) As String
        Dim ds_kraj As New System.Data.DataView
        Dim ds_okres As New System.Data.DataView
        Dim ds_zriadz As New System.Data.DataView
        Dim poleKrajov() As String = {"Bratislavský kraj", "Trnavský kraj", "Trenčiansky kraj", "Nitriansky kraj",
                               "Žilinský kraj", "Banskobystrický kraj", "Prešovský kraj", "Košický kraj"}
        DataGridView1.RowCount = 1
        ' Values 1 and 2 pick their own files; any other value reads the analytic file.
        If ktoreKriteria = 1 Then
            FileOpen(1, mypath & "\kriteria_j.txt", OpenMode.Input) ' Open file.

            Me.Text = "Výber kritérií - Jednotkové zostavy"
        ElseIf ktoreKriteria = 2 Then
            FileOpen(1, mypath & "\kriteria_s.txt", OpenMode.Input) ' Open file.

            Me.Text = "Výber kritérií - Sumárne zostavy"
        Else
            FileOpen(1, mypath & "\kriteria_a.txt", OpenMode.Input) ' Open file.

            Me.Text = "Výber kritérií - Analytické zostavy"
        End If
        ' Each line needs at least three comma-separated fields, e.g. "okres,5,Nitra" becomes the
        ' row False | okres | 5 | Nitra; a line with fewer fields throws on pole(2). An empty line
        ' ends reading, so lines after it are ignored.
        Do While Not EOF(1) ' Loop until end of file.
            Dim oneLine As String
            oneLine = LineInput(1) ' Read line of data.
            If oneLine.Length = 0 Then
                Exit Do
            End If
            pole = Split(oneLine, ",")
            ' False put into a String array becomes "False", which the checkbox column shows as
            ' unchecked and CType later turns back into a Boolean.
            poleGrid(0) = False
            poleGrid(1) = pole(0)
            poleGrid(2) = pole(1)
            poleGrid(3) = pole(2)
            DataGridView1.Rows.Add(poleGrid)
        Loop
        FileClose(1)

        ' Sorting by type groups criteria of one kind; Zapis writes rows in grid order, so the
        ' file comes out in this order on the next write.
        Me.DataGridView1.Sort(DataGridView1.Columns(1), System.ComponentModel.ListSortDirection.Ascending)
        ' Only column 0, the checkbox, stays editable.
        Me.DataGridView1.Columns(1).ReadOnly = True
        Me.DataGridView1.Columns(2).ReadOnly = True
        Me.DataGridView1.Columns(3).ReadOnly = True

        Me.DataGridView1.RowsDefaultCellStyle.BackColor = Color.LightGray
        Me.DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.White

        Me.DataGridView1.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        Me.DataGridView1.ColumnHeadersDefaultCellStyle.BackColor = Color.Black
        Me.DataGridView1.RowHeadersDefaultCellStyle.BackColor = Color.Black

        ' The grid keeps painting with this font, so it is not disposed (Mono paints with the GDI+
        ' font itself and fails on a disposed one).
        Dim ColumnFont As New Font(DataGridView1.DefaultCellStyle.Font.FontFamily, 9, FontStyle.Bold)
        DataGridView1.Columns(3).DefaultCellStyle.Font = ColumnFont
        With Me.clbVsetko
            .DataSource = ds_01ABJ.Tables("zriadz")
            .DisplayMember = "citaj"
            .ValueMember = "kod"
        End With
        Me.clbVsetko.CheckOnClick = True
        LblVyber.Visible = True
        LblVyber.Text = "Výber prevádzkára"
        ktoreKriterium = "P"
    End Sub

    Private Sub cmdOkres_Click(sender As Object, e As EventArgs) Handles cmdOkres.Click
        ' The binding is removed before Items.Clear because the items of a data-bound list box
        ' cannot be changed directly.
        clbVsetko.DataSource = Nothing
        clbVsetko.Items.Clear()
        With Me.clbVsetko
            .DataSource = ds_01ABJ.Tables("icrkoko")
            .DisplayMember = "citaj"
            .ValueMember = "kod"
        End With
        clbVsetko.Refresh()
        clbVsetko.Size = New Size(200, 334)
        clbVsetko.Location = New Point(439, 26)
        LblVyber.Text = "Výber okresu"
        ktoreKriterium = "O"
    End Sub

    Public Sub GetSortDisplay(ByVal Input As String)
        Dim numbers() As Integer
        Dim i As Integer
        Dim j As Integer
        If numbers(i) < numbers(j) Then
            Swap(numbers(i), numbers(j))
        End If
    End Sub

    ''' <summary>
    ''' The temporary is an Integer, so the value in a must convert to Integer.
    ''' </summary>
    Public Sub Swap(ByRef a As Object, ByRef b As Object)
        Dim t As Integer
        t = a
        a = b
        b = t
    End Sub

    Private Sub cmdZrus_Click(sender As Object, e As EventArgs) Handles cmdZrus.Click
        ' Ticks are copied into row selection, so SelectedRows afterwards holds the ticked rows
        ' only; rows selected by mouse but not ticked are deselected.
        For Each Row As DataGridViewRow In Me.DataGridView1.Rows
            If CType(Row.Cells(0).Value, Boolean) = True Then
                Row.Selected = True
            Else
                Row.Selected = False
            End If
        Next
        For Each row1 As DataGridViewRow In Me.DataGridView1.SelectedRows
            DataGridView1.Rows.Remove(row1)
        Next
        ' The file is rewritten at once, so a removal is saved without pressing Zapíš.
        Zapis()
    End Sub

    Private Sub Zapis()
        If ktoreKriteria = 1 Then
            FileOpen(1, mypath & "\kriteria_j.txt", OpenMode.Output) ' Open file.
        ElseIf ktoreKriteria = 2 Then
            FileOpen(1, mypath & "\kriteria_s.txt", OpenMode.Output) ' Open file.
        ElseIf ktoreKriteria = 3 Then
            FileOpen(1, mypath & "\kriteria_a.txt", OpenMode.Output) ' Open file.
        End If
        ' The last grid row is not written; with 4 rows, indices 0 to 2 are saved. This matches
        ' the empty new-row line a grid shows when users may add rows.
        For i = 0 To DataGridView1.Rows.Count - 2
            ' Fields are joined in the column order the load loop reads them back; a comma inside
            ' the text would become an extra field, and only the first three are read on load.
            PrintLine(1, DataGridView1.Rows(i).Cells(1).Value & "," &
                        DataGridView1.Rows(i).Cells(2).Value & "," &
                        DataGridView1.Rows(i).Cells(3).Value)
        Next
        FileClose(1) ' Close file.
        MessageBox.Show("Aktuálny súbor kritérií bol zapísaný !", "Oznam", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        ' Setting DialogResult on a form shown as a dialog closes it and returns this value to the
        ' caller.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel


    End Sub

    Private Sub clbOkres_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles clbVsetko.ItemCheck
        Dim Vybran As CheckState = e.NewValue
        Select Case Vybran
            Case CheckState.Unchecked ' Ak je checkbox nezaškrtnutý.

            Case Else ' Ak bol checkbox zaškrtnutý
        End Select
    End Sub

    ''' <summary>
    ''' This appends every checked item to the grid without checking for rows already there.
    ''' cmdZapis_Click unchecks them afterwards, so pressing Zapíš again does not add them twice.
    ''' </summary>
    Private Sub VyberZCiselnika()
        ' The new rows go after the existing ones; the grid is not sorted again here.
        Dim i As Integer
        ' Region items are plain strings like "3-Trenčiansky kraj", split on the hyphen into code
        ' "3" and text "Trenčiansky kraj".
        If ktoreKriterium = "K" Then
            Dim pole1(1) As String
            For Each Item In Me.clbVsetko.CheckedItems
                poleGrid(0) = False
                poleGrid(1) = "kraj"
                pole1 = Split(Item, "-")
                poleGrid(2) = pole1(0)
                poleGrid(3) = pole1(1)
                DataGridView1.Rows.Add(poleGrid)
            Next
        Else
            ' The other lists are bound to DataTables, so their checked items are DataRowView;
            ' columns 0 and 1 of each row give code and text. With nothing checked the array's
            ' upper bound is -1 and the loop does not run.
            Dim objArray(clbVsetko.CheckedItems.Count - 1) As DataRowView
            clbVsetko.CheckedItems.CopyTo(objArray, 0)
            For i = 0 To UBound(objArray)
                poleGrid(0) = False
                Select Case ktoreKriterium
                    Case "O"
                        poleGrid(1) = "okres"
                    Case "Z"
                        poleGrid(1) = "forma zriaďovateľa"
                    Case "P"
                        poleGrid(1) = "prevádzkár"
                End Select
                poleGrid(2) = objArray(i)(0)
                poleGrid(3) = objArray(i)(1)
                DataGridView1.Rows.Add(poleGrid)
            Next
            DataGridView1.Refresh()
        End If
    End Sub

    Private Sub cmdOdznac_Click(sender As Object, e As EventArgs) Handles cmdOdznac.Click
        ' Unchecks items by index; the ItemCheck handler takes no action for either state.
        For zaskrt = 0 To Me.clbVsetko.Items.Count - 1
            Me.clbVsetko.SetItemChecked(zaskrt, False)
        Next
    End Sub

    Private Sub cmdKraj_Click(sender As Object, e As EventArgs) Handles cmdKraj.Click
        Dim poleKrajov() As String = {"1-Bratislavský kraj", "2-Trnavský kraj", "3-Trenčiansky kraj", "4-Nitriansky kraj",
                               "5-Žilinský kraj", "6-Banskobystrický kraj", "7-Prešovský kraj", "8-Košický kraj"}
        clbVsetko.DataSource = Nothing
        clbVsetko.Items.Clear()
        ' The eight strings are added as unbound items, so VyberZCiselnika handles them through
        ' the "K" branch.
        For i = 0 To 7
            clbVsetko.Items.Add(poleKrajov(i))
        Next
        cmdOdznac.Visible = True
        clbVsetko.Size = New Size(200, 334)
        clbVsetko.Location = New Point(439, 26)
        clbVsetko.Visible = True
        LblVyber.Visible = True
        LblVyber.Text = "Výber kraja"
        ktoreKriterium = "K"
    End Sub

    Private Sub cmdZriadovatel_Click(sender As Object, e As EventArgs) Handles cmdZriadovatel.Click
        ' Binding the DataSource replaces whatever list was shown; DisplayMember shows the "citaj"
        ' column, while ValueMember holds "kod".
        With Me.clbVsetko
            .DataSource = ds_01ABJ.Tables("forma")
            .DisplayMember = "citaj"
            .ValueMember = "kod"
        End With
        clbVsetko.Refresh()
        cmdOdznac.Visible = True
        clbVsetko.Size = New Size(253, 334)
        clbVsetko.Location = New Point(439, 26)
        clbVsetko.Visible = True
        LblVyber.Visible = True
        LblVyber.Text = "Výber formy zriaďovateľa"
        ktoreKriterium = "Z"
    End Sub

    Private Sub cmdPrevadzkar_Click(sender As Object, e As EventArgs) Handles cmdPrevadzkar.Click
        With Me.clbVsetko
            .DataSource = ds_01ABJ.Tables("zriadz")
            .DisplayMember = "citaj"
            .ValueMember = "kod"
        End With
        clbVsetko.Refresh()
        clbVsetko.Size = New Size(250, 334)
        clbVsetko.Location = New Point(439, 26)
        cmdOdznac.Visible = True
        clbVsetko.Visible = True
        LblVyber.Visible = True
        LblVyber.Text = "Výber prevádzkára"
        ktoreKriterium = "P"
    End Sub

    Private Sub clbVsetko_SelectedIndexChanged(sender As Object, e As EventArgs) Handles clbVsetko.SelectedIndexChanged

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If ktoreKriteria = 1 Then
            ' Opens the report form that matches ktoreKriteria; when that form returns OK, this
            ' dialog closes with Cancel.
            If jednotkovy.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Exit Sub
            End If
        ElseIf ktoreKriteria = 2 Then
            If sumarny.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Exit Sub
            End If
        Else
            If analyticky.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Exit Sub
            End If
        End If
    End Sub

    Private Sub cmdZapis_Click(sender As Object, e As EventArgs) Handles cmdZapis.Click
        ' Rows are taken from the checked items before unchecking clears them, and Zapis runs last
        ' so the written file includes the new rows.
        VyberZCiselnika()
        ' The items are in the grid now, so a second Zapíš does not add them again.
        cmdOdznac_Click(sender, e)
        Zapis()
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

End Class
