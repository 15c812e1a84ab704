' Sets the About window's caption from the application's title when it is opened, falling back to
' the assembly name when no title is set.
Option Strict On
Public NotInheritable Class AboutBox


    Private Sub AboutBox_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim applicationTitle As String
        ' An empty Title falls to the assembly name without its extension, so the caption never
        ' reads just "About ".
        If My.Application.Info.Title <> "" Then
            applicationTitle = My.Application.Info.Title
        Else
            applicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("About {0}", applicationTitle)

    End Sub
    Private Sub OKButton_Click(sender As Object, e As EventArgs)
        Close()
    End Sub

End Class
