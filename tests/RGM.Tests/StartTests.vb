''' <summary>
''' Checks that the window Program.Run started is showing its title, import menu text and count
''' label in the stored language, with the count taken from the grid's current row count.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub Start_opens_the_main_window_in_the_stored_language()
        Program.Run(Sub()
                        Dim main = Program.Forms.Import_form
                        Assert.True(main.Visible)
                        Assert.Equal("Random Groups Maker", main.Text)
                        Dim norwegian = RGM.My.Settings.setting_languege = RGM.Import_form.Norwegian_L
                        Assert.Equal(If(norwegian, "Import fra Excel eller txt fil", "Import from Excel or txt file"), main.menu_if.Text)
                        Assert.Equal(If(norwegian, "Antall: ", "Count: ") & main.dg1.RowCount, main.l_c.Text)
                    End Sub)
    End Sub

End Class
