''' <summary>
''' Dialog that hands its typed text to other code through shared Gmem fields, with Gmem.result as
''' the outcome: 0 while the dialog is active, 2 after OK, 1 after Cancel.
''' </summary>
Public Class Add_

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click

        DialogResult = System.Windows.Forms.DialogResult.OK

        ' The same text goes to both t_search and t_add, and the box is cleared only after
        ' copying.
        Gmem.t_search = t1.Text
        Gmem.t_add = t1.Text
        Gmem.result = 2

        t1.Text = ""
        Close()

    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click

        DialogResult = System.Windows.Forms.DialogResult.Cancel
        t1.Text = ""
        Gmem.t_pick = 0
        Gmem.t_search = Nothing
        Gmem.t_add = Nothing
        Gmem.result = 1
        Close()

    End Sub

    Private Sub Add__Activated(sender As Object, e As EventArgs) Handles MyBase.Activated

        t1.Select()
        ' Resetting on every activation keeps a result left over from an earlier use from being
        ' read as this one.
        Gmem.result = 0


    End Sub

    Private Sub Add__Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
