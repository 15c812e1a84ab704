''' <summary>The export window's jobs: export to txt, new groups or members, search, show and close.</summary>
Public Class ExportTests

    ''' <summary>
    ''' Three names in groups of two members leave one cell empty. Each cell is padded to the longest
    ''' name (9), which itself gets no padding, and the empty cell is all padding.
    ''' </summary>
    <Fact>
    Public Sub Export_to_txt_writes_the_table_with_its_header()
        ' Earlier output is deleted first, so the read below sees only what this run writes;
        ' File.Delete does nothing when the file is missing.
        Dim file = Path.Combine(Path.GetTempPath(), "rgm-export.txt")
        IO.File.Delete(file)
        ' The grid's cells are copied out inside Run and compared with the file after it.
        Dim cells As New List(Of String())
        Program.Run(Sub()
                        Program.Fill("Anna", "Bo", "Christina")
                        Program.Forms.Import_form.menu_cg_cbox.SelectedIndex = 1
                        Program.Forms.Import_form.menu_grg.PerformClick()
                        Dim grid = Program.Forms.Export_form.dg2
                        For Each row As DataGridViewRow In grid.Rows
                            cells.Add(row.Cells.Cast(Of DataGridViewCell)().Select(Function(c) CStr(c.Value)).ToArray())
                        Next
                        Program.Answer(Program.Choose(file, "Save"))
                        Program.Forms.Export_form.cmenu_e_et_txt.PerformClick()
                    End Sub)
        ' Splitting on CRLF with None keeps empty pieces, so blank lines keep their indexes.
        Dim lines = IO.File.ReadAllText(file).Split({vbCrLf}, StringSplitOptions.None)
        ' The boxed header is 74 characters wide: "##     Random groups maker" is 26, plus 46
        ' spaces and the closing "##"; the version line is 20 + 52 + 2.
        Assert.Equal(New String("#"c, 74), lines(0))
        Assert.Equal("##     Random groups maker" & Space(46) & "##", lines(1))
        Assert.Equal("##     Version 1.2.9" & Space(52) & "##", lines(2))
        ' Only the start is checked, with today's date in dd.MM.yyyy form.
        Assert.StartsWith("##     Date created: " & Date.Now.ToString("dd.MM.yyyy"), lines(3))
        Assert.Equal("##     License: Free, GNU see at http://www.gnu.org/licenses" & Space(12) & "##", lines(4))
        ' lines(5) is not checked; lines(6) is the blank line before the table.
        Assert.Equal("", lines(6))
        ' The 10 leading spaces match "Member 1" plus its two spaces, and each group name is
        ' padded to 9, the length of "Christina", so "Group1" gets three spaces.
        Assert.Equal(Space(10) & "| Group1   | | Group2   | ", lines(7))
        Assert.Equal(2, cells.Count)
        ' The second grid row is the one holding the empty cell.
        Assert.Contains(Nothing, cells(1))
        For r = 0 To cells.Count - 1
            ' Each data line starts "Member r+1" and lists grid row r, each cell as " | ", the
            ' value padded to 9, then " |"; the empty cell becomes nine spaces.
            Assert.Equal("Member " & (r + 1) & "  " & String.Concat(cells(r).Select(Function(v) " | " & If(v, "").PadRight(9) & " |")), lines(8 + r))
        Next
        ' Ten pieces means the file ends right after the last member line with no closing CRLF,
        ' since Split would otherwise add an empty last piece.
        Assert.Equal(10, lines.Length)
    End Sub

    ''' <summary>
    ''' "Member 1" here means the grid has member columns, "Group 1" that it has group columns.
    ''' </summary>
    Private Shared Function FirstColumn() As String
        Return Program.Forms.Export_form.dg2.Columns(0).Name
    End Function

    <Fact>
    Public Sub New_groups_and_new_members_are_made_after_OK_only()
        Program.Run(Sub()
                        Dim export = Program.Forms.Export_form
                        Program.Fill("Anna", "Bo", "Cato", "Dag")
                        Program.Forms.Import_form.menu_grm.PerformClick()
                        ' After Cancel, cmenu_e_nrg leaves the grid as menu_grm built it.
                        Program.Answer(Program.Click("Cancel"))
                        export.cmenu_e_nrg.PerformClick()
                        Assert.Equal("Group 1", FirstColumn())
                        ' With OK the grid is rebuilt with member columns, and cmenu_e_grm with OK
                        ' switches it back to group columns.
                        Program.Answer(Program.Click("OK"))
                        export.cmenu_e_nrg.PerformClick()
                        Assert.Equal("Member 1", FirstColumn())
                        Program.Answer(Program.Click("OK"))
                        export.cmenu_e_grm.PerformClick()
                        Assert.Equal("Group 1", FirstColumn())
                    End Sub)
    End Sub

    ''' <summary>The grid is read column by column, so the last match is the one lowest in the last column.</summary>
    <Fact>
    Public Sub Search_selects_the_last_match_or_reports_none()
        Program.Run(Sub()
                        Dim export = Program.Forms.Export_form
                        ' A hand-built grid of 3 rows by 2 columns, with "anna" in three spellings
                        ' at (row 0, column 0), (1, 0) and (1, 1).
                        export.dg2.Rows.Clear()
                        export.dg2.ColumnCount = 2
                        export.dg2.Rows.Add("Anna", "Bo")
                        export.dg2.Rows.Add("anna", "ANNA")
                        export.dg2.Rows.Add("Bo", "Cato")
                        Program.Answer(Program.Enter("anna"))
                        ' Case is ignored, and reading column 0 top to bottom before column 1
                        ' makes (1, 1) the last match, so that cell becomes current and its row is
                        ' selected.
                        export.cmenu_e_search.PerformClick()
                        Assert.Same(export.dg2.Rows(1).Cells(1), export.dg2.CurrentCell)
                        Assert.True(export.dg2.Rows(1).Selected)
                        Program.Answer(Program.Enter("Ann"), Program.Click("OK"))
                        ' "Ann" begins three cells yet is expected to find nothing, so only
                        ' whole-cell matches count.
                        export.cmenu_e_search.PerformClick()
                        ' The expected message follows the stored language setting.
                        Assert.Equal(If(RGM.My.Settings.setting_languege = RGM.Import_form.Norwegian_L, "Ingen data funnet", "No data found"), Program.Messages.Last())
                    End Sub)
    End Sub

    <Fact>
    Public Sub Close_hides_the_export_window_and_keeps_its_table()
        Program.Run(Sub()
                        Dim export = Program.Forms.Export_form
                        Program.Fill("Anna", "Bo", "Cato")
                        Program.Forms.Import_form.menu_grg.PerformClick()
                        ' The row count is taken before closing, to show the table survives both
                        ' ways of closing.
                        Dim rows = export.dg2.RowCount
                        export.cmenu_e_close_form.PerformClick()
                        Assert.False(export.Visible)
                        export.Show()
                        ' Form.Close is expected to hide the window rather than dispose it, so the
                        ' same instance can be shown again.
                        export.Close()
                        Assert.False(export.Visible)
                        Assert.False(export.IsDisposed)
                        Assert.Equal(rows, export.dg2.RowCount)
                        export.Show()
                        ' cmenu_e_sif is expected to bring back the main window.
                        export.cmenu_e_sif.PerformClick()
                        Assert.True(Program.Forms.Import_form.Visible)
                    End Sub)
    End Sub

End Class
