''' <summary>
''' Fills the list with four names and searches through the Add_ dialog. "ANNA" matches two rows
''' ignoring case, and only row 2, the last, must be selected. "Ann" matches no whole cell, so the
''' OK-answered message reports none in the stored language.
''' </summary>
Public Class SearchTests

    <Fact>
    Public Sub Search_selects_the_last_whole_cell_match_or_reports_none()
        Program.Run(Sub()
                        Dim main = Program.Forms.Import_form
                        Program.Fill("Anna", "Bo", "anna", "Cato")
                        Program.Answer(Program.Enter("ANNA"))
                        main.menu_search.PerformClick()
                        Assert.Equal({2}, main.dg1.SelectedRows.Cast(Of DataGridViewRow)().Select(Function(r) r.Index))
                        Program.Answer(Program.Enter("Ann"), Program.Click("OK"))
                        main.menu_search.PerformClick()
                        Assert.Equal(If(RGM.My.Settings.setting_languege = RGM.Import_form.Norwegian_L, "Ingen data funnet", "No data found"), Program.Messages.Last())
                    End Sub)
    End Sub

End Class
