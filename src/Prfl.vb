Public Class Prfl
    Private Sub T1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles t1.KeyPress
        ' Only digits, Backspace and Enter get through; any other key is blocked and shows an error.
        If Not e.KeyChar = ChrW(Keys.Back) AndAlso Not (Char.IsNumber(e.KeyChar) Or e.KeyChar = ChrW(Keys.Enter)) Then
            MessageBox.Show("Invalid Input! Numbers Only.", "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Handled = True
        End If
    End Sub
    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OK_Button.Click
        ' An empty box or a number too large to read is refused, and the dialog stays open.
        If Not Integer.TryParse(t1.Text, t_pick) Then
            MessageBox.Show("Invalid Input! Numbers Only.", "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
        result = 2
        t1.Text = ""
        Me.Close()
    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Cancel_Button.Click
        ' Cancel clears all shared inputs; an Integer set to Nothing becomes 0.
        t_pick = Nothing
        t_search = Nothing
        t_add = Nothing
        result = 1
        t1.Text = ""
        Me.Close()
    End Sub
    Private Sub Prfl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
End Class
