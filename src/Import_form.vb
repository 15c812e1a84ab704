' Holds the name list behind a grid and offers import, add, number-list creation, delete, clear,
' search, random pick and group generation, plus language, edit-lock, member-count and min-max
' settings. Data lives in dtable, and the grid dg1 is rebuilt from it row by row after each
' change. Every filler and rebuilder keeps grid row i equal to dtable row i, which Delete_multi
' and Dg1_Changed depend on. Menu bar and context menu items come in pairs and call the same
' methods, and each pair is kept in step with My.Settings. Labels are chosen by comparing
' setting_languege with Norwegian_L and English_L.
Imports System.IO
Public Class Import_form

    ''' <summary>
    ''' Resolved against the executable's folder, so the help file must sit beside the program; Load
    ''' copies it into Help_rgm before Help_Provider can use it.
    ''' </summary>
    Private ReadOnly strHelpPath As String = Path.Combine(Application.StartupPath, "Random group maker_help.chm")
    ''' <summary>
    ''' Values stored in My.Settings.setting_languege; the language boxes hold them at index value
    ''' minus one.
    ''' </summary>
    Public Const Norwegian_L As Integer = 1
    Public Const English_L As Integer = 2
    Public dts As DataSet
    ''' <summary>
    ''' Backing list for the grid: one string column "Name", created on first use by whichever of
    ''' Import_file, Add_data or Create_number_list runs first.
    ''' </summary>
    Public dtable As New DataTable()

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Brings both copies of each menu control in line with My.Settings, fills the combo boxes and
    ''' then applies the language through Change_languege.
    ''' </summary>
    Private Sub Import_form_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Help_rgm.HelpNamespace = strHelpPath


        ' The lock setting drives both the grid's ReadOnly flag and the check marks on both lock
        ' menu items.
        If My.Settings.setting_lock_edit = True Then
            dg1.ReadOnly = True
            Me.menu_s_lef.Checked = True
            Me.cmenu_s_lef.Checked = True
        End If
        If My.Settings.setting_lock_edit = False Then
            dg1.ReadOnly = False
            Me.menu_s_lef.Checked = False
            Me.cmenu_s_lef.Checked = False
        End If


        ' The count guards stop a second Load of the same form instance from adding the entries
        ' twice.
        If Me.cmenu_cg_cbox.Items.Count <> 10 Then
            Me.cmenu_cg_cbox.Items.Add("1")
            Me.cmenu_cg_cbox.Items.Add("2")
            Me.cmenu_cg_cbox.Items.Add("3")
            Me.cmenu_cg_cbox.Items.Add("4")
            Me.cmenu_cg_cbox.Items.Add("5")
            Me.cmenu_cg_cbox.Items.Add("6")
            Me.cmenu_cg_cbox.Items.Add("7")
            Me.cmenu_cg_cbox.Items.Add("8")
            Me.cmenu_cg_cbox.Items.Add("9")
            Me.cmenu_cg_cbox.Items.Add("10")
        End If

        If Me.menu_cg_cbox.Items.Count <> 10 Then
            Me.menu_cg_cbox.Items.Add("1")
            Me.menu_cg_cbox.Items.Add("2")
            Me.menu_cg_cbox.Items.Add("3")
            Me.menu_cg_cbox.Items.Add("4")
            Me.menu_cg_cbox.Items.Add("5")
            Me.menu_cg_cbox.Items.Add("6")
            Me.menu_cg_cbox.Items.Add("7")
            Me.menu_cg_cbox.Items.Add("8")
            Me.menu_cg_cbox.Items.Add("9")
            Me.menu_cg_cbox.Items.Add("10")
        End If


        If Me.cmenu_s_l_cbox.Items.Count <> 2 Then
            Me.cmenu_s_l_cbox.Items.Add("Norwegian")
            Me.cmenu_s_l_cbox.Items.Add("English")
        End If


        If Me.menu_s_l_cbox.Items.Count <> 2 Then
            Me.menu_s_l_cbox.Items.Add("Norwegian")
            Me.menu_s_l_cbox.Items.Add("English")
        End If


        ' count_teaam is a zero-based index into the ten entries, so 0 means "1" member and 9
        ' means "10".
        Me.cmenu_cg_cbox.SelectedIndex = (count_teaam)
        Me.menu_cg_cbox.SelectedIndex = (count_teaam)
        ' Settings hold 1 or 2, so subtracting one gives the box index: English (2) selects index
        ' 1.
        Me.cmenu_s_l_cbox.SelectedIndex = My.Settings.setting_languege - 1
        Me.menu_s_l_cbox.SelectedIndex = My.Settings.setting_languege - 1

        Dim txt As String = ""
        If My.Settings.setting_languege = Norwegian_L Then
            txt = "Antall deltakere"
        End If
        If My.Settings.setting_languege = English_L Then
            txt = "Count member"
        End If
        ' The label shows the one-based count, for example index 3 gives "Count member (4)".
        Me.menu_count_group.Text = txt & " (" & (Me.menu_cg_cbox.SelectedIndex + 1).ToString & ")"
        Me.cmenu_count_group.Text = txt & " (" & (Me.menu_cg_cbox.SelectedIndex + 1).ToString & ")"

        ' Both min-max boxes show the stored range; the MouseLeave handlers write edits back.
        Me.menu_s_mm_min.Text = My.Settings.Setting_min
        Me.menu_s_mm_max.Text = My.Settings.Setting_max
        Me.cmenu_s_mm_min.Text = My.Settings.Setting_min
        Me.cmenu_s_mm_max.Text = My.Settings.Setting_max

        Change_languege()

    End Sub


    ''' <summary>
    ''' This fills the list from the first worksheet of an .xlsx or .xls file, reading column A, or
    ''' from a .txt file with one name per line. A cancelled dialog leaves the list unchanged.
    ''' </summary>
    Public Sub Import_file()

        ' Any failure in the dialog, workbook or file read ends up in the message box, and the
        ' grid keeps whatever it held before the failing step.
        Try
            Dim xWB As Microsoft.Office.Interop.Excel.Workbook = Nothing
            Dim xWS As Microsoft.Office.Interop.Excel.Worksheet

            Dim lines() As String
            Dim list As ArrayList = New ArrayList()
            Dim ext As String = Nothing


            Dim opfd As New OpenFileDialog
            opfd.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments


            ' The first filter entry lists all three accepted extensions; the second limits the
            ' dialog to text files.
            opfd.Filter = "Excel, text files (.xlsx, .xls, .txt)|*.xlsx;*.txt;*.xls|text files (.txt)|*.txt"

            If opfd.ShowDialog(Me) = DialogResult.OK Then

                Dim fileName As String = opfd.FileName


                ' Extension is lower-cased so ".XLSX" and ".xlsx" take the same branch; other
                ' extensions load nothing.
                ext = LCase(Path.GetExtension(fileName))

                If ext = ".xlsx" Or ext = ".xls" Then

                    ' GetObject opens the workbook through COM, so Excel must be installed for
                    ' this branch.
                    xWB = GetObject(fileName)


                    xWS = xWB.Worksheets(1)
                    xWS.Activate()
                    ' Finds the last filled row of the sheet by jumping up from the sheet's bottom
                    ' row, as Ctrl+Up would; a sheet with names in A2:A6 gives 6.
                    Dim lastRow As Integer = xWS.Rows(xWS.Rows.Count).End(Microsoft.Office.Interop.Excel.XlDirection.xlUp).Row


                    ' The column is created only once; later imports reuse it and Clear removes
                    ' the rows only.
                    If dtable.Columns.Count = 0 Then

                        dtable.Columns.Add("Name", GetType(String))
                    End If

                    dtable.Clear()

                    ' Row 1 is treated as a header and skipped, so lastRow 6 reads cells A2 to A6
                    ' into five rows.
                    For p = 1 To lastRow - 1
                        dtable.Rows.Add(xWS.Cells(p + 1, 1).value)
                    Next


                    ' The Excel branch rebuilds the grid inline instead of calling Refresh_DG, and
                    ' renames the grid column to "Name".
                    dg1.ColumnCount = 1
                    dg1.Columns(0).Name = "Name"

                    dg1.Rows.Clear()

                    For f = 0 To dtable.Rows.Count - 1
                        ' The row is first added with its number, then the cell is overwritten
                        ' with the name; the header cell shows the one-based row number.
                        dg1.Rows.Add(New String() {(f + 1).ToString()})
                        dg1.Rows(f).Cells(0).Value = dtable.Rows(f).Item(0)
                        dg1.Rows(f).HeaderCell.Value = (f + 1).ToString
                    Next

                    xWB.Close()

                End If

                If ext = ".txt" Then

                    ' Every line becomes one entry, blank lines included, so a file with an empty
                    ' last line gives a blank name.
                    lines = File.ReadAllLines(fileName)

                    For i = 0 To lines.GetUpperBound(0)
                        list.Add(lines(i))
                    Next


                    If dtable.Columns.Count = 0 Then


                        dtable.Columns.Add("Name", GetType(String))

                    End If



                    ' An import replaces the list rather than appending to it.
                    dtable.Clear()

                    For i As Integer = 0 To list.Count - 1

                        dtable.Rows.Add(list(i))

                    Next


                    Refresh_DG()


                End If
            End If
            ' Runs on cancel as well, so the count label is refreshed in any case.
            Show_datacount()

        Catch ex As Exception

            MsgBox(ex.Message)
        End Try

    End Sub
    Private Sub DeleteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles cmenu_delete.Click
        Delete_multi()
    End Sub

    ''' <summary>
    ''' Swallowing Delete here stops the grid from removing rows by itself, which would leave dtable
    ''' out of step; rows are removed only through Delete_multi.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If keyData = Keys.Delete Then
            Return True
        End If

        Return MyBase.ProcessCmdKey(msg, keyData)

    End Function
    ''' <summary>
    ''' Removes the selected rows from dtable and rebuilds the grid. It relies on grid row i being
    ''' dtable row i, which Refresh_DG and Dg1_Changed keep true.
    ''' </summary>
    Public Sub Delete_multi()

        ' If setting_languege holds neither 1 nor 2 the prompt stays empty but is still shown.
        Dim message As Object = ""
        Dim list As ArrayList = New ArrayList()

        If My.Settings.setting_languege = Norwegian_L Then
            message = "Vil du slette ?"
        End If
        If My.Settings.setting_languege = English_L Then
            message = "Are you sure to delete ?"
        End If


        Try

            Dim result = MsgBox(message, MsgBoxStyle.YesNo)

            If result = MsgBoxResult.Yes Then

                If dg1.Rows.Count <> 0 Then

                    ' Grid indexes are collected before any removal, since each removal shifts the
                    ' later rows.
                    For Each row As DataGridViewRow In dg1.SelectedRows

                        list.Add(row.Index)

                    Next

                    ' Sorting descending means the highest index is removed first: for selected
                    ' rows 1 and 3, row 3 goes first, so row 1 still points at the same entry.
                    list.Sort(New MyReverserClass())

                    For f = 0 To list.Count - 1
                        ' Removes from dtable, not from the grid; Refresh_DG then rebuilds the
                        ' grid from the shortened table.
                        dtable.Rows.RemoveAt(list(f))
                    Next

                    Refresh_DG()

                End If
                Show_datacount()
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Rebuilds dg1 from dtable: clears all grid rows, then adds one row per table row with the
    ''' name in cell 0 and its one-based number in the header cell.
    ''' </summary>
    Public Sub Refresh_DG()

        dg1.Rows.Clear()

        ' The column is named "Number" only when the grid has none yet; an existing "Name" column
        ' keeps its name.
        If dg1.ColumnCount = 0 Then

            dg1.ColumnCount = 1
            dg1.Columns(0).Name = "Number"

        End If


        For i As Integer = 0 To dtable.Rows.Count - 1


            dg1.Rows.Add(New String() {(i + 1).ToString()})
            dg1.Rows(i).Cells(0).Value = dtable.Rows(i)(0)

        Next

        For i = 0 To dtable.Rows.Count - 1
            dg1.Rows(i).HeaderCell.Value = (i + 1).ToString
        Next

    End Sub
    ''' <summary>
    ''' A cell edit or a sort by the column header changes only the grid, so the grid is copied
    ''' back into dtable: an edit then survives the next rebuild, and grid row i stays dtable row i.
    ''' </summary>
    Private Sub Dg1_Changed(sender As Object, e As EventArgs) Handles dg1.CellEndEdit, dg1.Sorted
        ' Copies by position, so dtable needs at least as many rows as the grid; after a sort the
        ' table takes on the grid's new order.
        For i = 0 To dg1.RowCount - 1
            dtable.Rows(i)(0) = dg1.Rows(i).Cells(0).Value
        Next
    End Sub
    Private Sub GenerateRandomGrupeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles cmenu_grg.Click
        Generate_random_list()
    End Sub
    ''' <summary>
    ''' Asks for one name through the Add_ dialog, appends it to dtable and rebuilds the grid so
    ''' numbering stays continuous.
    ''' </summary>
    Public Sub Add_data()


        Dim txt As String = ""
        Dim txtAdd As String = ""

        If My.Settings.setting_languege = Norwegian_L Then
            txt = "Legg til list"
        End If
        If My.Settings.setting_languege = English_L Then
            txt = "Add to list"
        End If

        Try
            ' Add_ is shared with Search; the label text tells the user which action the dialog
            ' serves.
            Add_.l1.Text = txt

            Add_.ShowDialog()

            ' t_add is cleared right after reading so a later cancelled dialog can't add the old
            ' value again.
            txtAdd = t_add
            t_add = String.Empty

            ' An empty or cancelled entry adds nothing, and the grid is left unchanged.
            If Not String.IsNullOrEmpty(txtAdd) Then
                If dtable.Columns.Count = 0 Then

                    dtable.Columns.Add("Name", GetType(String))

                End If

                dtable.Rows.Add(txtAdd)


                If Not String.IsNullOrEmpty(txtAdd) Then

                    If dg1.ColumnCount = 0 Then

                        dg1.ColumnCount = 1
                        dg1.Columns(0).Name = "Name"

                    End If

                    dg1.Rows.Clear()

                    For d = 0 To dtable.Rows.Count - 1
                        dg1.Rows.Add(New String() {(d + 1).ToString()})
                        dg1.Rows(d).Cells(0).Value = dtable.Rows(d)(0)
                    Next

                    For i = 0 To dtable.Rows.Count - 1
                        dg1.Rows(i).HeaderCell.Value = (i + 1).ToString
                    Next

                End If

            End If

            Show_datacount()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Builds a run of whole numbers as names; the range and mode come from the Cnl dialog through
    ''' cln_f, cln_t and cln_mode.
    ''' </summary>
    Public Sub Create_number_list()

        Try
            ' Anything but OK leaves the list untouched.
            If Cnl.ShowDialog() <> DialogResult.OK Then Exit Sub

            ' Mode 2 replaces the list; any other mode appends the numbers after the existing
            ' names.
            If cln_mode = 2 Then

                dtable.Clear()

            End If

            If dtable.Columns.Count = 0 Then

                dtable.Columns.Add("Name", GetType(String))
            End If


            ' Both ends are included: cln_f 1 and cln_t 5 add "1" to "5"; when cln_f is above
            ' cln_t no rows are added.
            For f = cln_f To cln_t
                dtable.Rows.Add(f.ToString)
            Next


            If dg1.ColumnCount = 0 Then

                dg1.ColumnCount = 1
                dg1.Columns(0).Name = "Number"

            End If

            dg1.Rows.Clear()

            For d = 0 To dtable.Rows.Count - 1
                dg1.Rows.Add(New String() {(d + 1).ToString()})
                dg1.Rows(d).Cells(0).Value = dtable.Rows(d)(0)
            Next

            For i = 0 To dtable.Rows.Count - 1
                dg1.Rows(i).HeaderCell.Value = (i + 1).ToString
            Next


            Show_datacount()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub


    Private Sub AddToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles cmenu_add.Click
        ' Add_data already refreshes the count, so the second call only repeats it.
        Add_data()
        Show_datacount()
    End Sub
    Private Sub ImportFromExcelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles cmenu_if.Click
        Import_file()
        Show_datacount()
    End Sub
    ''' <summary>
    ''' Reads the context menu box and copies its index to the menu bar box, so both labels and
    ''' count_teaam agree.
    ''' </summary>
    Private Sub CountGroupToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles cmenu_count_group.Click
        Dim txt As String = ""

        count_teaam = cmenu_cg_cbox.SelectedIndex()

        If My.Settings.setting_languege = Norwegian_L Then
            txt = "Antall deltakere"
        End If
        If My.Settings.setting_languege = English_L Then
            txt = "Count member"
        End If


        ' The value shown is one more than the stored index, matching the entries "1" to "10".
        cmenu_count_group.Text = txt & " (" & (count_teaam + 1).ToString() & ")"
        ' Setting the other box's index runs that box's own change handler, which copies the same
        ' value back.
        menu_cg_cbox.SelectedIndex = (count_teaam)
        menu_count_group.Text = txt & " (" & (count_teaam + 1).ToString & ")"
    End Sub
    Private Sub Cmenu_cg_cbox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmenu_cg_cbox.SelectedIndexChanged
        Dim txt As String = ""

        count_teaam = cmenu_cg_cbox.SelectedIndex()

        If My.Settings.setting_languege = Norwegian_L Then
            txt = "Antall deltakere"
        End If
        If My.Settings.setting_languege = English_L Then
            txt = "Count member"
        End If

        cmenu_count_group.Text = txt & " (" & (count_teaam + 1).ToString() & ")"
        menu_cg_cbox.SelectedIndex = (count_teaam)
        menu_count_group.Text = txt & " (" & (count_teaam + 1).ToString & ")"
    End Sub

    Private Sub CloseApplicationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles cmenu_close_app.Click
        Me.Close()
    End Sub

    Private Sub SearchToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles cmenu_search.Click
        Search()
    End Sub
    ''' <summary>
    ''' Finds one name by exact, case-insensitive comparison with grid cell 0, then selects and
    ''' scrolls to it.
    ''' </summary>
    Public Sub Search()

        Dim txtSearch As String = Nothing
        Dim txtFound As String = Nothing
        Dim txt As String = Nothing
        Dim rowNumFound As Integer

        If My.Settings.setting_languege = Norwegian_L Then
            txt = "Søk"
        End If
        If My.Settings.setting_languege = English_L Then
            txt = "Search"
        End If

        If My.Settings.setting_languege = Norwegian_L Then
            txtFound = "Ingen data funnet"
        End If

        If My.Settings.setting_languege = English_L Then
            txtFound = "No data found"
        End If

        Try
            ' Same Add_ dialog as Add_data, with the label switched to the search text; the
            ' entered text comes back in t_search.
            Add_.l1.Text = txt

            Add_.ShowDialog()

            txtSearch = t_search

            ' Only a dialog outcome of 2 runs the search; any other value does nothing.
            If result = 2 Then

                dg1.ClearSelection()
                Dim isFound As Boolean = False
                Dim cell As DataGridViewCell

                ' The loop keeps going after a match, so when a name appears twice the last
                ' matching row is the one selected.
                For j As Integer = 0 To dg1.Rows.Count - 1
                    cell = dg1.Rows(j).Cells(0)

                    ' LCase on both sides makes "anna" match "Anna"; a partial name does not
                    ' match.
                    If LCase(cell.Value) = LCase(txtSearch) Then

                        isFound = True
                        rowNumFound = j

                    End If

                Next

                If isFound Then

                    dg1.Rows(rowNumFound).Selected = True
                    ' Scrolls so the found row is the first visible one.
                    dg1.FirstDisplayedScrollingRowIndex = rowNumFound

                    Exit Sub

                Else

                    MsgBox(txtFound, MsgBoxStyle.Information)

                End If


            End If
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)

        End Try

    End Sub


    ''' <summary>
    ''' Counts grid rows, not dtable rows, so it must run after the grid is rebuilt to show the new
    ''' total.
    ''' </summary>
    Public Sub Show_datacount()
        Dim txt As String = ""
        If My.Settings.setting_languege = Norwegian_L Then
            txt = "Antall: "
        End If
        If My.Settings.setting_languege = English_L Then
            txt = "Count: "
        End If
        l_c.Text = txt & dg1.RowCount.ToString
    End Sub
    ''' <summary>
    ''' Click and SelectedIndexChanged on each count box do the same work, so picking an entry keeps
    ''' both boxes and count_teaam in step.
    ''' </summary>
    Private Sub Menu_cg_cbox_Click(sender As Object, e As EventArgs) Handles menu_cg_cbox.Click
        Dim txt As String = ""

        count_teaam = menu_cg_cbox.SelectedIndex()

        If My.Settings.setting_languege = Norwegian_L Then
            txt = "Antall deltakere"
        End If
        If My.Settings.setting_languege = English_L Then
            txt = "Count member"
        End If
        menu_count_group.Text = txt & " (" & (count_teaam + 1).ToString & ")"
        cmenu_cg_cbox.SelectedIndex = (count_teaam)
        cmenu_count_group.Text = txt & " (" & (count_teaam + 1).ToString() & ")"
    End Sub
    Private Sub Menu_cg_cbox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles menu_cg_cbox.SelectedIndexChanged
        Dim txt As String = ""

        count_teaam = menu_cg_cbox.SelectedIndex()

        If My.Settings.setting_languege = Norwegian_L Then
            txt = "Antall deltakere"
        End If
        If My.Settings.setting_languege = English_L Then
            txt = "Count member"
        End If
        ' Differs from the other handlers only by the missing space before the bracket in this
        ' label.
        menu_count_group.Text = txt & "(" & (count_teaam + 1).ToString & ")"
        cmenu_cg_cbox.SelectedIndex = (count_teaam)
        cmenu_count_group.Text = txt & " (" & (count_teaam + 1).ToString & ")"
    End Sub

    Private Sub Menu_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles menustrip.ItemClicked

    End Sub


    Private Sub GenerateRandomGroupToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles menu_grg.Click
        Generate_random_list()

    End Sub
    Private Sub ImportFromExcelToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles menu_if.Click
        Import_file()
        Show_datacount()
    End Sub

    Private Sub SearchToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles menu_search.Click
        Search()
    End Sub

    Private Sub AddToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles menu_add.Click
        Add_data()
        Show_datacount()
    End Sub


    Private Sub HelpToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles cmenu_h_help.Click
        Help_Provider()
    End Sub
    Private Sub HelpToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles menu_h_help.Click
        Help_Provider()
    End Sub
    ''' <summary>
    ''' Asks for confirmation, then empties the grid, dtable and the Export_form result grid
    ''' together so no old names remain shown anywhere.
    ''' </summary>
    Public Sub Clear_list()

        Dim message As Object = ""

        If My.Settings.setting_languege = Norwegian_L Then
            message = "Vil du klare listen ?"
        End If

        If My.Settings.setting_languege = English_L Then
            message = "Are you sure to clear the list ?"
        End If

        Try

            Dim result = MsgBox(message, MsgBoxStyle.YesNo)

            If result = MsgBoxResult.Yes Then

                dg1.Rows.Clear()
                ' Rows.Clear keeps the "Name" column, so later adds reuse it.
                dtable.Rows.Clear()
                Export_form.dg2.Rows.Clear()
                Show_datacount()
            End If

        Catch ex As Exception

            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub ClearListToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles cmenu_clear.Click
        Clear_list()
    End Sub

    Private Sub ClearListToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles menu_clear.Click
        Clear_list()

    End Sub

    Private Sub DeleteToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles menu_delete.Click
        Delete_multi()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles cmenu_h_about.Click
        ' Modal here, while the menu bar item opens the same box modeless.
        AboutBox.ShowDialog()
    End Sub

    Private Sub ShowExportFormToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles cmenu_sef.Click
        Export_form.Show()

    End Sub
    Private Sub ShowExportFormToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles menu_sef.Click
        Export_form.Show()

    End Sub
    Private Sub Menu_l_about_Click(sender As Object, e As EventArgs) Handles menu_l_about.Click
        AboutBox.Show()
    End Sub


    ''' <summary>
    ''' Opens the table of contents of the help file whose path Load placed in
    ''' Help_rgm.HelpNamespace.
    ''' </summary>
    Public Sub Help_Provider()
        Help.ShowHelp(Me, Help_rgm.HelpNamespace, HelpNavigator.TableOfContents)

    End Sub

    Private Sub Menu_close_app_Click(sender As Object, e As EventArgs) Handles menu_close_app.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' My.Computer.Keyboard reads the live Ctrl state rather than e.Modifiers; Ctrl+W adds, Ctrl+D
    ''' deletes, Ctrl+S searches, F3 opens help and F1 draws a random number.
    ''' </summary>
    Private Sub Dg1_KeyDown(sender As Object, e As KeyEventArgs) Handles dg1.KeyDown
        If My.Computer.Keyboard.CtrlKeyDown And e.KeyCode = Keys.W Then
            Add_data()
        End If
        If My.Computer.Keyboard.CtrlKeyDown And e.KeyCode = Keys.D Then
            Delete_multi()
        End If
        If My.Computer.Keyboard.CtrlKeyDown And e.KeyCode = Keys.S Then
            Search()
        End If
        If (e.KeyCode = Keys.F3) Then
            Help_Provider()
        End If
        If (e.KeyCode = Keys.F1) Then
            Generate_random_number()
        End If

    End Sub

    ''' <summary>
    ''' Shows the zero-based indexes of the selected grid rows as one comma-separated message, each
    ''' followed by ", ".
    ''' </summary>
    Private Sub Multi()

        Dim list As ArrayList = New ArrayList()
        Dim txt As String = ""


        For Each row As DataGridViewRow In dg1.SelectedRows

            list.Add(row.Index)

        Next
        For b = 0 To list.Count - 1

            txt = txt & list(b).ToString() & ", "

        Next
        MsgBox(txt)

    End Sub


    Private Sub PickRandomlyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles menu_pick_random.Click
        Pick_random()
    End Sub
    ''' <summary>
    ''' Draws t_pick names at random from the grid and shows them numbered in Export_form; the count
    ''' is entered in the Prfl dialog.
    ''' </summary>
    Public Sub Pick_random()
        Dim txt_info As String = Nothing
        Dim txt As String = Nothing
        Dim txt_too_many As String = Nothing

        If My.Settings.setting_languege = Norwegian_L Then
            txt_info = "Import skjemaet er tomt"
        End If
        If My.Settings.setting_languege = English_L Then
            txt_info = "Import form is empety"
        End If

        If My.Settings.setting_languege = Norwegian_L Then
            txt = "Skrive antallet som skal plukkes"
        End If
        If My.Settings.setting_languege = English_L Then
            txt = "Please write count"
        End If

        If My.Settings.setting_languege = Norwegian_L Then
            txt_too_many = "Put tall mindre eller like antall skjemaet"
        End If
        If My.Settings.setting_languege = English_L Then
            txt_too_many = "Put number less or like count form"
        End If
        Dim list As ArrayList = New ArrayList()
        Dim list_p As ArrayList = New ArrayList()
        Dim rng As Random = New Random()

        Try

            Prfl.l1.Text = txt

            Prfl.ShowDialog()

            ' As in Search, only a dialog outcome of 2 continues.
            If result = 2 Then

                If dg1.RowCount > 0 Then

                    ' A request larger than the list is refused with txt_too_many instead of being
                    ' cut down.
                    If t_pick <= dg1.RowCount Then

                        Dim f As Short, d As Integer

                        For f = 0 To dg1.RowCount - 1

                            ' Reads names from the grid, so the draw uses the order and contents
                            ' the user currently sees.
                            list.Add(dg1.Rows(f).Cells(0).Value())

                        Next

                        ' This draws without replacement. Each pass removes the drawn item, so
                        ' list_p ends as a random order of the non-empty names. With 4 names and
                        ' t_pick 2, the first two of that order are shown. Blank entries are not
                        ' drawn, so fewer than t_pick names can be left to show.
                        While list.Count > 0

                            d = rng.Next(0, list.Count)

                            Dim drawn = list(d)

                            list.RemoveAt(d)

                            If drawn <> "" Then
                                list_p.Add(drawn)
                            End If

                        End While


                        Export_form.dg2.Rows.Clear()

                        ' The result grid is reset to a single column before the picked names are
                        ' added.
                        Export_form.dg2.ColumnCount = 1
                        Export_form.dg2.Columns(0).Name = " List "

                        ' Math.Min keeps the loop inside list_p when blank entries left fewer
                        ' names than t_pick.
                        For r = 0 To Math.Min(t_pick, list_p.Count) - 1

                            Export_form.dg2.Rows.Add(list_p(r).ToString)
                            Export_form.dg2.Rows.Item(r).HeaderCell.Value = " " & (r + 1).ToString
                            ' Header cells show the one-based pick order, for example " 1", " 2",
                            ' in brown.
                            Export_form.dg2.Rows.Item(r).HeaderCell.Style.ForeColor = Color.Brown

                        Next

                        ' A window left open by Show can't be shown as a dialog.
                        Export_form.Hide()
                        Export_form.ShowDialog()


                    Else

                        MsgBox(txt_too_many, MsgBoxStyle.Information)


                    End If

                Else

                    MsgBox(txt_info, MsgBoxStyle.Information)

                End If


            End If


        Catch ex As Exception


            MsgBox(ex.Message)

        End Try
    End Sub

    Private Sub Cmenu_pick_random_Click(sender As Object, e As EventArgs) Handles cmenu_pick_random.Click
        Pick_random()
    End Sub

    ''' <summary>
    ''' Toggles the edit lock from the menu bar: an unchecked item turns the lock on, a checked one
    ''' turns it off, and the new value goes to the setting, the grid and both menu items.
    ''' </summary>
    Private Sub Menu_s_lef_Click(sender As Object, e As EventArgs) Handles menu_s_lef.Click
        If Me.menu_s_lef.Checked = False Then
            My.Settings.setting_lock_edit = True
            dg1.ReadOnly = My.Settings.setting_lock_edit
            cmenu_s_lef.Checked = My.Settings.setting_lock_edit
            menu_s_lef.Checked = My.Settings.setting_lock_edit

            ' Exit Sub stops the second test from seeing the check state just set and undoing the
            ' toggle.
            Exit Sub
        End If
        If Me.menu_s_lef.Checked = True Then
            My.Settings.setting_lock_edit = False
            dg1.ReadOnly = My.Settings.setting_lock_edit
            cmenu_s_lef.Checked = My.Settings.setting_lock_edit
            menu_s_lef.Checked = My.Settings.setting_lock_edit

            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Same toggle as the menu bar item, started from the context menu copy.
    ''' </summary>
    Private Sub Cmenu_s_lef_Click(sender As Object, e As EventArgs) Handles cmenu_s_lef.Click
        If Me.cmenu_s_lef.Checked = False Then
            My.Settings.setting_lock_edit = True
            dg1.ReadOnly = My.Settings.setting_lock_edit
            menu_s_lef.Checked = My.Settings.setting_lock_edit
            cmenu_s_lef.Checked = My.Settings.setting_lock_edit

            Exit Sub
        End If
        If Me.cmenu_s_lef.Checked = True Then
            My.Settings.setting_lock_edit = False
            dg1.ReadOnly = My.Settings.setting_lock_edit
            menu_s_lef.Checked = My.Settings.setting_lock_edit
            cmenu_s_lef.Checked = My.Settings.setting_lock_edit

            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Index 0 stores Norwegian_L (1) and index 1 stores English_L (2); Change_languege then
    ''' relabels the form.
    ''' </summary>
    Private Sub Cmenu_s_l_cbox_Click(sender As Object, e As EventArgs) Handles cmenu_s_l_cbox.Click
        If Me.cmenu_s_l_cbox.SelectedIndex = 0 Then
            My.Settings.setting_languege = Norwegian_L
        End If
        If Me.cmenu_s_l_cbox.SelectedIndex = 1 Then
            My.Settings.setting_languege = English_L
        End If

        Change_languege()
    End Sub

    Private Sub Menu_s_l_cbox_Click(sender As Object, e As EventArgs) Handles menu_s_l_cbox.Click
        If Me.menu_s_l_cbox.SelectedIndex = 0 Then
            My.Settings.setting_languege = Norwegian_L
        End If
        If Me.menu_s_l_cbox.SelectedIndex = 1 Then
            My.Settings.setting_languege = English_L
        End If

        Change_languege()

    End Sub

    Private Sub Menu_s_l_cbox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles menu_s_l_cbox.SelectedIndexChanged
        If Me.menu_s_l_cbox.SelectedIndex = 0 Then
            My.Settings.setting_languege = Norwegian_L
        End If
        If Me.menu_s_l_cbox.SelectedIndex = 1 Then
            My.Settings.setting_languege = English_L
        End If

        Change_languege()

    End Sub

    Private Sub Cmenu_s_l_cbox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmenu_s_l_cbox.SelectedIndexChanged

        If Me.cmenu_s_l_cbox.SelectedIndex = 0 Then
            My.Settings.setting_languege = Norwegian_L
        End If
        If Me.cmenu_s_l_cbox.SelectedIndex = 1 Then
            My.Settings.setting_languege = English_L
        End If

        Change_languege()

    End Sub
    Private Sub Menu_grn_Click(sender As Object, e As EventArgs) Handles menu_grn.Click
        Generate_random_number()
    End Sub
    Private Sub Cmenu_grn_Click(sender As Object, e As EventArgs) Handles cmenu_grn.Click
        Generate_random_number()
    End Sub
    ''' <summary>
    ''' Only text that parses as an Integer is saved; anything else leaves Setting_min as it was.
    ''' </summary>
    Private Sub Menu_s_mm_min_MouseLeave(sender As Object, e As EventArgs) Handles menu_s_mm_min.MouseLeave
        Dim value As Integer
        If Integer.TryParse(Me.menu_s_mm_min.Text, value) Then
            My.Settings.Setting_min = value
        End If
    End Sub
    Private Sub Menu_s_mm_max_MouseLeave(sender As Object, e As EventArgs) Handles menu_s_mm_max.MouseLeave

        Dim value As Integer
        If Integer.TryParse(Me.menu_s_mm_max.Text, value) Then
            My.Settings.Setting_max = value
        End If
    End Sub
    ''' <summary>
    ''' Shared, so it reads only My.Settings and the default Grn_form instance, not this form's
    ''' fields.
    ''' </summary>
    Public Shared Sub Generate_random_number()
        Dim txt_msg1 As String = Nothing
        Dim txt_msg2 As String = Nothing
        Dim txt_msg3 As String = Nothing
        Dim value As Integer

        Dim r As New Random()

        If My.Settings.setting_languege = Norwegian_L Then
            txt_msg3 = "For å bytte rekkevidde gå til Menu/Innstilling/Min-Max"
        End If
        If My.Settings.setting_languege = English_L Then
            txt_msg3 = "For change range go to Menu/Setting/Min-Max"
        End If

        If My.Settings.setting_languege = Norwegian_L Then
            txt_msg2 = "Trykk F1 til ny random"
        End If
        If My.Settings.setting_languege = English_L Then
            txt_msg2 = "Press F1 to new random"
        End If

        If My.Settings.setting_languege = Norwegian_L Then
            txt_msg1 = "Rekkevidde (" & My.Settings.Setting_min.ToString & "," & My.Settings.Setting_max.ToString & ")"
        End If
        If My.Settings.setting_languege = English_L Then
            txt_msg1 = "Range (" & My.Settings.Setting_min.ToString & "," & My.Settings.Setting_max.ToString & ")"
        End If

        ' Random.Next excludes the upper bound, so 1 is added: with min 1 and max 10 the value is
        ' 1 to 10. A min above max is taken as the same range the other way round.
        value = r.Next(Math.Min(My.Settings.Setting_min, My.Settings.Setting_max), Math.Max(My.Settings.Setting_min, My.Settings.Setting_max) + 1)

        ' Show keeps Grn_form modeless, and each call rewrites the labels of the same instance
        ' with a fresh value.
        Grn_form.l_des.Text = "Random : "
        Grn_form.l_msg1.Text = value.ToString
        Grn_form.l_msg2.Text = txt_msg2
        Grn_form.l_msg3.Text = txt_msg3
        Grn_form.l_range.Text = txt_msg1
        Grn_form.Show()


    End Sub

    Private Sub Cmenu_s_mm_min_MouseLeave(sender As Object, e As EventArgs) Handles cmenu_s_mm_min.MouseLeave
        Dim value As Integer
        If Integer.TryParse(Me.cmenu_s_mm_min.Text, value) Then
            My.Settings.Setting_min = value
        End If
    End Sub
    Private Sub Cmenu_s_mm_max_MouseLeave(sender As Object, e As EventArgs) Handles cmenu_s_mm_max.MouseLeave
        Dim value As Integer
        If Integer.TryParse(Me.cmenu_s_mm_max.Text, value) Then
            My.Settings.Setting_max = value
        End If
    End Sub

    ''' <summary>
    ''' Lets through digits, the minus sign, Enter and Backspace; any other key shows an error and
    ''' is dropped by setting Handled.
    ''' </summary>
    Private Sub Cmenu_s_mm_min_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmenu_s_mm_min.KeyPress

        If e.KeyChar <> ChrW(Keys.Back) Then
            ' The minus sign is accepted anywhere in the text, so the MouseLeave TryParse still
            ' decides whether the value is saved.
            If Char.IsNumber(e.KeyChar) Or
               e.KeyChar = "-" Or
               e.KeyChar = ChrW(Keys.Enter) Then

                ' valid numeric input

            Else

                MessageBox.Show(
                    "Invalid Input! Numbers Only.",
                    "Error Message",
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Error
                )

                ' discard entry
                e.Handled = True
            End If
        End If

    End Sub
    Private Sub Cmenu_s_mm_max_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmenu_s_mm_max.KeyPress
        If e.KeyChar <> ChrW(Keys.Back) Then
            If Char.IsNumber(e.KeyChar) Or
             e.KeyChar = "-" Or
               e.KeyChar = ChrW(Keys.Enter) Then

                ' valid numeric input

            Else

                MessageBox.Show(
                    "Invalid Input! Numbers Only.",
                    "Error Message",
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Error
                )

                ' discard entry
                e.Handled = True
            End If
        End If

    End Sub

    Private Sub Menu_s_mm_min_KeyPress(sender As Object, e As KeyPressEventArgs) Handles menu_s_mm_min.KeyPress

        If e.KeyChar <> ChrW(Keys.Back) Then
            If Char.IsNumber(e.KeyChar) Or
             e.KeyChar = "-" Or
               e.KeyChar = ChrW(Keys.Enter) Then

                ' valid numeric input

            Else

                MessageBox.Show(
                    "Invalid Input! Numbers Only.",
                    "Error Message",
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Error
                )

                ' discard entry
                e.Handled = True
            End If

        End If

    End Sub

    Private Sub Menu_s_mm_max_KeyPress(sender As Object, e As KeyPressEventArgs) Handles menu_s_mm_max.KeyPress
        If e.KeyChar <> ChrW(Keys.Back) Then
            If Char.IsNumber(e.KeyChar) Or
             e.KeyChar = "-" Or
               e.KeyChar = ChrW(Keys.Enter) Then

                ' valid numeric input

            Else

                MessageBox.Show(
                    "Invalid Input! Numbers Only.",
                    "Error Message",
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Error
                )

                ' discard entry
                e.Handled = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Keys pressed while the context menu is open: here Ctrl+A adds, while the grid uses Ctrl+W
    ''' for the same action.
    ''' </summary>
    Private Sub Cmenu_tools_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles Cmenu_tools.PreviewKeyDown

        If My.Computer.Keyboard.CtrlKeyDown And e.KeyCode = Keys.A Then
            Add_data()
        End If
        If My.Computer.Keyboard.CtrlKeyDown And e.KeyCode = Keys.D Then
            Delete_multi()
        End If

        If My.Computer.Keyboard.CtrlKeyDown And e.KeyCode = Keys.S Then
            Search()
        End If

        If (e.KeyCode = Keys.F1) Then
            Generate_random_number()
        End If

    End Sub

    Private Sub CreateNumberListToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles menu_cnl.Click
        Create_number_list()

    End Sub

    Private Sub Cmenu_cnl_Click(sender As Object, e As EventArgs) Handles cmenu_cnl.Click
        Create_number_list()
    End Sub

    Private Sub Menu_grm_Click(sender As Object, e As EventArgs) Handles menu_grm.Click
        Generate_random_groups()

    End Sub

    Private Sub Cmenu_grm_Click(sender As Object, e As EventArgs) Handles Cmenu_grm.Click
        Generate_random_groups()
    End Sub

    ''' <summary>
    ''' Comparer that swaps its arguments, so ArrayList.Sort orders the collected row indexes from
    ''' highest to lowest.
    ''' </summary>
    Public Class MyReverserClass
        Implements IComparer

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            ' Passing y before x reverses the normal order: for indexes 1 and 3 it puts 3 first.
            Return New CaseInsensitiveComparer().Compare(y, x)
        End Function
    End Class
End Class
