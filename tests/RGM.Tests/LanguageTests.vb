''' <summary>
''' Checks that choosing a language in the main window's box stores it as setting 1 or 2 and
''' rewrites menu texts, tooltips and the count label in both the main and the export window, then
''' puts back the language that was stored.
''' </summary>
Public Class LanguageTests

    <Fact>
    Public Sub Language_box_switches_the_texts_of_both_windows()
        Program.Run(Sub()
                        Dim main = Program.Forms.Import_form
                        Dim export = Program.Forms.Export_form
                        ' The setting outlasts this test, so it is saved here and restored in
                        ' Finally; the box index is the setting minus 1, so index 0 is setting 1
                        ' and index 1 is setting 2.
                        Dim stored = RGM.My.Settings.setting_languege
                        Try
                            main.menu_s_l_cbox.SelectedIndex = 0
                            Assert.Equal(1, RGM.My.Settings.setting_languege)
                            Assert.Equal("Endre import skjema", main.cmenu_s_lef.Text)
                            Assert.Equal("Søk (CTR+S)", export.cmenu_e_search.ToolTipText)
                            main.menu_s_l_cbox.SelectedIndex = 1
                            Assert.Equal(2, RGM.My.Settings.setting_languege)
                            Assert.Equal("Edit import list", main.menu_s_lef.Text)
                            Assert.Equal("Edit import list", main.cmenu_s_lef.Text)
                            Assert.Equal("Edit import list", main.cmenu_s_lef.ToolTipText)
                            Assert.Equal("Count: " & main.dg1.RowCount, main.l_c.Text)
                            Assert.Equal("Close Export Form", export.cmenu_e_close_form.Text)
                            Assert.Equal("Search (CTR+S)", export.cmenu_e_search.ToolTipText)
                        Finally
                            main.menu_s_l_cbox.SelectedIndex = stored - 1
                        End Try
                    End Sub)
    End Sub

End Class
