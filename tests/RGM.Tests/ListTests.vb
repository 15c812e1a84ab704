''' <summary>The main window's list jobs: import a .txt file, add, numbers list, delete, clear, lock.</summary>
Public Class ListTests

    ''' <summary>
    ''' The first column of the main list as strings, in display order.
    ''' </summary>
    Private Shared Function Names() As String()
        Return Program.Forms.Import_form.dg1.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(0).Value)).ToArray()
    End Function

    <Fact>
    Public Sub Import_of_a_txt_file_replaces_the_list_with_its_lines()
        ' The file's third line is blank, and the import is expected to keep it as an entry of its
        ' own.
        Dim file = Path.Combine(Path.GetTempPath(), "rgm-import.txt")
        IO.File.WriteAllLines(file, {"Anna", "Bo", "", "Cato"})
        Program.Run(Sub()
                        ' Starting from the single entry "Old" shows the import replaces the list
                        ' instead of appending to it.
                        Program.Fill("Old")
                        Program.Answer(Program.Choose(file, "Open"))
                        Program.Forms.Import_form.cmenu_if.PerformClick()
                        Assert.Equal({"Anna", "Bo", "", "Cato"}, Names())
                        ' The count includes the blank entry: four lines, four entries.
                        Assert.EndsWith(": 4", Program.Forms.Import_form.l_c.Text)
                        ' The extension's case doesn't matter.
                        Dim upper = Path.Combine(Path.GetTempPath(), "RGM-UPPER.TXT")
                        ' The same import through the context menu with an upper-case .TXT name
                        ' must leave only "Dag".
                        IO.File.WriteAllLines(upper, {"Dag"})
                        Program.Answer(Program.Choose(upper, "Open"))
                        Program.Forms.Import_form.cmenu_if.PerformClick()
                        Assert.Equal({"Dag"}, Names())
                    End Sub)
    End Sub

    <Fact>
    Public Sub Add_appends_the_typed_entry_and_cancel_adds_nothing()
        Program.Run(Sub()
                        Dim add = Program.Forms.Add_
                        Program.Fill("Anna")
                        ' "Bo" is typed into the add dialog, and the list and its count grow to
                        ' two.
                        Program.Answer(Program.Enter("Bo"))
                        Program.Forms.Import_form.menu_add.PerformClick()
                        Assert.Equal({"Anna", "Bo"}, Names())
                        Assert.EndsWith(": 2", Program.Forms.Import_form.l_c.Text)
                        ' Text typed into the dialog is dropped when Cancel is clicked.
                        Program.Answer(Sub(f)
                                           add.t1.Text = "Cato"
                                           add.Cancel_Button.PerformClick()
                                       End Sub)
                        Program.Forms.Import_form.cmenu_add.PerformClick()
                        Assert.Equal({"Anna", "Bo"}, Names())
                    End Sub)
    End Sub

    ''' <summary>
    ''' The answer for the numbers dialog: the first and last number go in t1 and t2, rb_new makes a
    ''' new list or rb_c adds to the current one, then OK.
    ''' </summary>
    Private Shared Function Numbers(first As String, last As String, newList As Boolean) As Action(Of Form)
        Return Sub(f)
                   Dim cnl = Program.Forms.Cnl
                   cnl.t1.Text = first
                   cnl.t2.Text = last
                   cnl.rb_new.Checked = newList
                   cnl.rb_c.Checked = Not newList
                   cnl.OK_Button.PerformClick()
               End Sub
    End Function

    <Fact>
    Public Sub Numbers_list_makes_a_new_list_or_adds_to_the_current_one()
        Program.Run(Sub()
                        Program.Fill("Anna")
                        ' 3 to 6 inclusive gives four entries, and the new list drops "Anna".
                        Program.Answer(Numbers("3", "6", True))
                        Program.Forms.Import_form.menu_cnl.PerformClick()
                        Assert.Equal({"3", "4", "5", "6"}, Names())
                        ' With rb_c, 1 and 2 go after the existing entries rather than in sorted
                        ' order.
                        Program.Answer(Numbers("1", "2", False))
                        Program.Forms.Import_form.cmenu_cnl.PerformClick()
                        Assert.Equal({"3", "4", "5", "6", "1", "2"}, Names())
                    End Sub)
    End Sub

    ''' <summary>
    ''' Each refused input leaves the dialog open; Enter in the second box is tested as OK is, and
    ''' Cancel leaves the list as it was.
    ''' </summary>
    <Fact>
    Public Sub Numbers_list_refuses_x2_not_above_x1_and_more_than_2000()
        Program.Run(Sub()
                        Dim cnl = Program.Forms.Cnl
                        Dim stillOpen As New List(Of Boolean)
                        ' retry records whether the numbers dialog is still visible when the next
                        ' answer runs, which shows the previous refusal left it open, then types
                        ' the two numbers and submits.
                        Dim retry = Function(first As String, last As String, submit As Action) As Action(Of Form)
                                        Return Sub(f)
                                                   stillOpen.Add(cnl.Visible)
                                                   cnl.t1.Text = first
                                                   cnl.t2.Text = last
                                                   submit()
                                               End Sub
                                    End Function
                        Dim ok As Action = Sub() cnl.OK_Button.PerformClick()
                        Program.Fill("Anna")
                        ' Answers run in order, each refusal followed by an OK for its message: 5
                        ' to 5 (x2 equal to x1), 1 to 2001, 6 to 5 submitted by Enter in t2, an
                        ' empty first box, and 99999, then Cancel.
                        Program.Answer(Numbers("5", "5", True), Program.Click("OK"),
                                       retry("1", "2001", ok), Program.Click("OK"),
                                       retry("6", "5", Sub() Program.Raise(cnl.t2, "OnKeyPress", New KeyPressEventArgs(ChrW(Keys.Enter)))), Program.Click("OK"),
                                       retry("", "5", ok), Program.Click("OK"),
                                       retry("1", "99999", ok), Program.Click("OK"),
                                       Sub(f)
                                           stillOpen.Add(cnl.Visible)
                                           cnl.Cancel_Button.PerformClick()
                                       End Sub)
                        ' One menu click drives the whole chain, because the dialog stays open
                        ' between tries.
                        Program.Forms.Import_form.menu_cnl.PerformClick()
                        ' The last five messages in order: equal bounds and 6 to 5 both give the
                        ' x2 message, 2001 the 2000 limit (with its trailing space), and both the
                        ' empty box and 99999 the numbers-only message.
                        Assert.Equal({"x2 should be greater than x1", "Not allow more 2000 ", "x2 should be greater than x1", "Invalid Input! Numbers Only.", "Invalid Input! Numbers Only."}, Program.Messages.Skip(Program.Messages.Count - 5))
                        ' Five checks: the four retries and the final Cancel step; the first
                        ' answer records none.
                        Assert.Equal({True, True, True, True, True}, stillOpen)
                        ' Cancel after the refusals leaves the list as it was.
                        Assert.Equal({"Anna"}, Names())
                    End Sub)
    End Sub

    <Fact>
    Public Sub Delete_removes_the_selected_rows_after_Yes_only()
        Program.Run(Sub()
                        Dim main = Program.Forms.Import_form
                        Program.Fill("Anna", "Bo", "Cato", "Dag", "Eva")
                        ' Only rows 1 and 3, "Bo" and "Dag", are selected, so only they may go.
                        main.dg1.ClearSelection()
                        main.dg1.Rows(1).Selected = True
                        main.dg1.Rows(3).Selected = True
                        Program.Answer(Program.Click("Yes"))
                        ' After Yes, the three remaining names keep their order and the count
                        ' label follows.
                        main.menu_delete.PerformClick()
                        Assert.Equal({"Anna", "Cato", "Eva"}, Names())
                        Assert.EndsWith(": 3", main.l_c.Text)
                        main.dg1.Rows(0).Selected = True
                        ' No leaves the list unchanged.
                        Program.Answer(Program.Click("No"))
                        main.cmenu_delete.PerformClick()
                        Assert.Equal({"Anna", "Cato", "Eva"}, Names())
                        ' After a sort by the column header, the selected row is the one removed.
                        main.dg1.Sort(main.dg1.Columns(0), ComponentModel.ListSortDirection.Descending)
                        ' Sorted descending, the rows read Eva, Cato, Anna, so row 0 is now "Eva",
                        ' not "Anna", and "Cato" and "Anna" must remain.
                        main.dg1.ClearSelection()
                        main.dg1.Rows(0).Selected = True
                        Program.Answer(Program.Click("Yes"))
                        main.menu_delete.PerformClick()
                        Assert.Equal({"Cato", "Anna"}, Names())
                    End Sub)
    End Sub

    <Fact>
    Public Sub Clear_empties_the_list_and_the_export_grid_after_Yes()
        Program.Run(Sub()
                        Dim main = Program.Forms.Import_form
                        Program.Fill("Anna", "Bo")
                        ' menu_grg fills the export grid first, so the clear can be seen emptying
                        ' it too.
                        main.menu_grg.PerformClick()
                        Program.Answer(Program.Click("Yes"))
                        main.menu_clear.PerformClick()
                        Assert.Empty(Names())
                        ' Beyond the visible list, dtable and the export grid must both end with
                        ' no rows.
                        Assert.Equal(0, main.dtable.Rows.Count)
                        Assert.Equal(0, Program.Forms.Export_form.dg2.RowCount)
                        Assert.EndsWith(": 0", main.l_c.Text)
                    End Sub)
    End Sub

    <Fact>
    Public Sub Edit_import_list_locks_and_unlocks_the_grid()
        Program.Run(Sub()
                        Dim main = Program.Forms.Import_form
                        ' The lock is a stored setting, so its state is read first and each toggle
                        ' below is undone to leave it as found.
                        Dim locked = RGM.My.Settings.setting_lock_edit
                        ' menu_s_lef flips the setting, dg1.ReadOnly and the context-menu twin's
                        ' check mark; cmenu_s_lef flips them back and keeps menu_s_lef's check
                        ' mark in step.
                        main.menu_s_lef.PerformClick()
                        Assert.Equal(Not locked, RGM.My.Settings.setting_lock_edit)
                        Assert.Equal(Not locked, main.dg1.ReadOnly)
                        Assert.Equal(Not locked, main.cmenu_s_lef.Checked)
                        main.cmenu_s_lef.PerformClick()
                        Assert.Equal(locked, RGM.My.Settings.setting_lock_edit)
                        Assert.Equal(locked, main.dg1.ReadOnly)
                        Assert.Equal(locked, main.menu_s_lef.Checked)
                        ' An edit in the unlocked grid stays when the list is rebuilt.
                        If locked Then main.menu_s_lef.PerformClick()
                        ' If the grid started locked, it was unlocked just above for this edit and
                        ' is locked again at the end.
                        Program.Fill("Anna", "Bo")
                        main.dg1.CurrentCell = main.dg1.Rows(1).Cells(0)
                        main.dg1.BeginEdit(True)
                        ' The edit goes through the editing control and EndEdit, as typing would,
                        ' renaming "Bo" to "Bob".
                        main.dg1.EditingControl.Text = "Bob"
                        main.dg1.EndEdit()
                        Program.Answer(Program.Enter("Cato"))
                        main.menu_add.PerformClick()
                        ' Adding "Cato" must keep "Bob", so the rebuilt list includes the grid
                        ' edit.
                        Assert.Equal({"Anna", "Bob", "Cato"}, Names())
                        If locked Then main.menu_s_lef.PerformClick()
                    End Sub)
    End Sub

End Class
