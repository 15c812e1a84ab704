Imports System.Threading

''' <summary>Show Export Form, About, and Close App.</summary>
Public Class WindowTests

    <Fact>
    Public Sub Show_export_form_shows_the_export_window()
        Program.Run(Sub()
                        Dim export = Program.Forms.Export_form
                        ' Hiding the window first means Visible can only be True because the menu
                        ' click showed it.
                        export.Hide()
                        Program.Forms.Import_form.menu_sef.PerformClick()
                        Assert.True(export.Visible)
                    End Sub)
    End Sub

    <Fact>
    Public Sub About_shows_the_version_licence_and_privacy_text()
        Program.Run(Sub()
                        Program.Forms.Import_form.menu_l_about.PerformClick()
                        Dim about = Program.Forms.AboutBox
                        Assert.True(about.Visible)
                        ' These are exact texts, so any change to the About labels fails this
                        ' test.
                        Assert.Equal("Version: 1.3.0", about.l_a_version.Text)
                        Assert.Equal("Free, GNU see at http://www.gnu.org/licenses", about.l_a_lincens.Text)
                        Assert.StartsWith("This application does not collect", about.Label3.Text)
                        about.Close()
                    End Sub)
    End Sub

    <Fact>
    Public Sub Close_app_ends_the_program_and_saves_the_settings()
        ' The event lives outside the body because the save can happen after the body returns,
        ' while the program shuts down.
        Dim saved As New ManualResetEvent(False)
        Program.Run(Sub()
                        ' The handler is attached before the click so the save raised by closing
                        ' is caught.
                        AddHandler RGM.My.Settings.SettingsSaving, Sub() saved.Set()
                        Program.Forms.Import_form.menu_close_app.PerformClick()
                    End Sub)
        ' This waits on the test thread for up to ten seconds; the next Run then starts the
        ' program again, since this window is closed.
        Assert.True(saved.WaitOne(10000))
    End Sub

End Class
