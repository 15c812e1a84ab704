Public Class HelpTests

    ''' <summary>
    ''' The form names the help file in the program's folder (Application.StartupPath, which under the
    ''' test host is the host's folder), and the build puts the file beside RGM.exe.
    ''' </summary>
    <Fact>
    Public Sub Help_names_the_help_file_beside_the_program()
        Program.Run(Sub()
                        Dim main = Program.Forms.Import_form
                        Dim helpFile = main.Help_rgm.HelpNamespace
                        Assert.Equal(Path.Combine(Application.StartupPath, "Random group maker_help.chm"), helpFile)
                        Dim programFolder = Path.GetDirectoryName(New Uri(GetType(RGM.Import_form).Assembly.CodeBase).LocalPath)
                        Assert.True(File.Exists(Path.Combine(programFolder, Path.GetFileName(helpFile))))
                        main.menu_h_help.PerformClick()
                    End Sub)
    End Sub

End Class
