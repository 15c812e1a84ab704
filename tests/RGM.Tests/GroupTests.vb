''' <summary>Count member in groups, random groups, random members and pick random.</summary>
Public Class GroupTests

    ''' <summary>The names in each column of the export grid, empty cells left out.</summary>
    Private Shared Function Columns() As List(Of String())
        Dim grid = Program.Forms.Export_form.dg2
        Return Enumerable.Range(0, grid.ColumnCount).Select(Function(c) grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(c).Value)).Where(Function(v) Not String.IsNullOrEmpty(v)).ToArray()).ToList()
    End Function

    <Fact>
    Public Sub Count_member_boxes_set_the_group_size_and_the_menu_texts()
        Program.Run(Sub()
                        Dim main = Program.Forms.Import_form
                        main.menu_cg_cbox.SelectedIndex = 2
                        Assert.Equal(2, RGM.Gmem.count_teaam)
                        Assert.Equal(2, main.cmenu_cg_cbox.SelectedIndex)
                        Assert.EndsWith("(3)", main.menu_count_group.Text)
                        main.cmenu_cg_cbox.SelectedIndex = 4
                        Assert.Equal(4, RGM.Gmem.count_teaam)
                        Assert.Equal(4, main.menu_cg_cbox.SelectedIndex)
                        Assert.EndsWith("(5)", main.cmenu_count_group.Text)
                    End Sub)
    End Sub

    ''' <summary>
    ''' Seven names in groups of three members: each column takes its slice of the shuffle, the
    ''' remainder lands in the last column, and the empty names ("" and a blank cell) are dropped.
    ''' </summary>
    <Fact>
    Public Sub Random_groups_shows_the_shuffled_names_in_groups()
        Program.Run(Sub()
                        Dim main = Program.Forms.Import_form
                        Dim names = {"Anna", "Bo", "Cato", "Dag", "Eva", "Finn", "Gro"}
                        Program.Fill("Anna", "Bo", "", "Cato", Nothing, "Dag", "Eva", "Finn", "Gro")
                        main.menu_cg_cbox.SelectedIndex = 2
                        main.menu_grg.PerformClick()
                        Dim export = Program.Forms.Export_form
                        Assert.True(export.Visible)
                        Assert.Equal({"Member 1", "Member 2", "Member 3"}, export.dg2.Columns.Cast(Of DataGridViewColumn)().Select(Function(c) c.Name))
                        Assert.Equal("Group 2", export.dg2.Rows(1).HeaderCell.Value)
                        Dim groups = Columns()
                        Assert.Equal({2, 2, 3}, groups.Select(Function(g) g.Length))
                        Assert.Equal(names, groups.SelectMany(Function(g) g).OrderBy(Function(n) n))
                    End Sub)
    End Sub

    ''' <summary>
    ''' Eight names and a blank cell in three groups: the remainder lands in the last two groups.
    ''' </summary>
    <Fact>
    Public Sub Random_members_shows_the_groups_as_columns()
        Program.Run(Sub()
                        Dim main = Program.Forms.Import_form
                        Program.Fill("Anna", "Bo", "Cato", Nothing, "Dag", "Eva", "Finn", "Gro", "Hans")
                        main.menu_cg_cbox.SelectedIndex = 2
                        main.menu_grm.PerformClick()
                        Dim export = Program.Forms.Export_form
                        Assert.Equal({"Group 1", "Group 2", "Group 3"}, export.dg2.Columns.Cast(Of DataGridViewColumn)().Select(Function(c) c.Name))
                        Assert.Equal("Member 2", export.dg2.Rows(1).HeaderCell.Value)
                        Assert.Equal({2, 3, 3}, Columns().Select(Function(g) g.Length))
                    End Sub)
    End Sub

    Private Shared Function Pick(count As String) As Action(Of Form)
        Return Sub(f)
                   Program.Forms.Prfl.t1.Text = count
                   Program.Forms.Prfl.OK_Button.PerformClick()
               End Sub
    End Function

    <Fact>
    Public Sub Pick_random_shows_that_many_names_or_refuses_more_than_the_list()
        Program.Run(Sub()
                        Dim main = Program.Forms.Import_form
                        Dim picked As String() = Nothing
                        Program.Fill("Anna", "Bo", "Cato", "Dag")
                        ' The export window as random groups leaves it once closed: shown, then hidden.
                        Program.Forms.Export_form.Show()
                        Program.Forms.Export_form.Close()
                        Program.Answer(Pick("2"), Sub(export)
                                                      Assert.Same(Program.Forms.Export_form, export)
                                                      picked = Columns()(0)
                                                      export.Close()
                                                  End Sub)
                        main.menu_pick_random.PerformClick()
                        Assert.Equal(2, picked.Distinct().Count())
                        Assert.Subset(New HashSet(Of String)({"Anna", "Bo", "Cato", "Dag"}), New HashSet(Of String)(picked))
                        ' Closing the pick window, by its title bar or its menu, enables the main window again.
                        Assert.True(main.Enabled)
                        Program.Answer(Pick("3"), Sub(export) DirectCast(export, RGM.Export_form).cmenu_e_close_form.PerformClick())
                        main.cmenu_pick_random.PerformClick()
                        Assert.True(main.Enabled)
                        Program.Answer(Pick("5"), Program.Click("OK"))
                        main.cmenu_pick_random.PerformClick()
                        Assert.Equal(If(RGM.My.Settings.setting_languege = RGM.Import_form.Norwegian_L, "Put tall mindre eller like antall skjemaet", "Put number less or like count form"), Program.Messages.Last())
                        ' An empty count is refused, and the dialog stays open for another try.
                        Program.Answer(Pick(""), Program.Click("OK"), Sub(f) Program.Forms.Prfl.Cancel_Button.PerformClick())
                        main.cmenu_pick_random.PerformClick()
                        Assert.Equal("Invalid Input! Numbers Only.", Program.Messages.Last())
                    End Sub)
    End Sub

End Class
