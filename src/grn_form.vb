''' <summary>
''' Handles F1 on the form by calling data_RGM.Grn; other keys do nothing.
''' </summary>
Public Class Grn_form

    Private Sub Grn_form_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F1 Then
            data_RGM.Grn()
        End If
    End Sub
End Class
