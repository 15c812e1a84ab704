''' <summary>
''' Collects a start and end number and a choice between making a new list and adding to the current
''' import list, then stores them in shared Gmem fields. The key handlers refuse anything but
''' digits, Backspace and Enter. Enter in the second box runs the same checks as OK. OK_Button_Click
''' parses both boxes as Int16 and needs the end to exceed the start, then Out_cnl caps the end at
''' 2000, stores mode and range, and closes with OK.
''' </summary>
Public Class Cnl

    Private Sub T1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles t1.KeyPress
        ' Backspace always passes so digits can be erased; any other key but a digit or Enter is
        ' swallowed after the message.
        If e.KeyChar <> ChrW(Keys.Back) Then
            ' Char.IsNumber also accepts non-ASCII numeric characters; those Int16.TryParse cannot
            ' read are refused later in OK_Button_Click.
            If Char.IsNumber(e.KeyChar) = True Or e.KeyChar = ChrW(Keys.Enter) Then
            Else
                MessageBox.Show("Invalid Input! Numbers Only.", "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
                e.Handled = True
            End If
        End If

    End Sub

    Private Sub T2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles t2.KeyPress
        If e.KeyChar <> ChrW(Keys.Back) Then
            If Char.IsNumber(e.KeyChar) = True Or e.KeyChar = ChrW(Keys.Enter) Then
                ' Enter here submits as OK does, with its tests.
                If e.KeyChar = ChrW(Keys.Enter) Then
                    OK_Button_Click(sender, e)

                End If
            Else
                MessageBox.Show("Invalid Input! Numbers Only.", "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
                e.Handled = True
            End If
        End If
    End Sub


    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click

        ' t2 should be always bigger then t1
        Dim difference As Int16
        Dim x1, x2 As Int16
        ' An empty box or a number beyond Int16 is refused as a typed letter is.
        If Not Int16.TryParse(t1.Text, x1) Or Not Int16.TryParse(t2.Text, x2) Then
            MessageBox.Show("Invalid Input! Numbers Only.", "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
        ' Example: from 5 to 12 gives -7 and goes on to Out_cnl; from 12 to 12 gives 0, so equal
        ' numbers are refused too.
        difference = x1 - x2

        If difference >= 0 Then
            MsgBox("x2 should be greater than x1")
        Else
            Out_cnl()
        End If
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        ' Only this Cancel path resets these shared values; Out_cnl leaves them untouched.
        Gmem.t_pick = 0
        Gmem.t_search = Nothing
        Gmem.t_add = Nothing
        Gmem.result = 1
        t1.Text = ""
        Close()
    End Sub

    Private Sub Cnl_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        ' langueage enternational block start ---------------------
        Dim l1_text As String = ""
        Dim l2_text As String = ""
        Dim rb_c_text As String = ""
        Dim rb_new_text As String = ""
        ' Runs on each activation, so a changed language shows the next time the dialog gains
        ' focus; a setting matching neither language leaves all four captions empty.
        If My.Settings.setting_languege = Norwegian_L Then
            l1_text = "fra"
        End If
        If My.Settings.setting_languege = Norwegian_L Then
            rb_new_text = "Skap en ny list"
        End If
        If My.Settings.setting_languege = Norwegian_L Then
            l2_text = "til"
        End If
        If My.Settings.setting_languege = Norwegian_L Then
            rb_c_text = "Legg til Import list"
        End If
        If My.Settings.setting_languege = English_L Then
            l1_text = "from"
        End If
        If My.Settings.setting_languege = English_L Then
            rb_new_text = "Create new list"
        End If
        If My.Settings.setting_languege = English_L Then
            rb_c_text = "Add to the current Import list"
        End If

        If My.Settings.setting_languege = English_L Then
            l2_text = "to"
        End If
        l1.Text = l1_text
        l2.Text = l2_text
        rb_new.Text = rb_new_text
        rb_c.Text = rb_c_text
        ' langueage enternational block end  ---------------------
    End Sub

    Private Sub Out_cnl()
        ' Only the end number is capped. OK_Button_Click has checked that both boxes hold numbers.
        If Convert.ToInt16(t2.Text) > 2000 Then
            MsgBox("Not allow more 2000 ")
        Else
            ' Mode 2 goes with the new-list button, mode 1 with adding to the current import list.
            If rb_new.Checked = True Then
                Gmem.cln_mode = 2
            Else
                Gmem.cln_mode = 1
            End If
            Gmem.cln_f = Convert.ToInt16(t1.Text)
            Gmem.cln_t = Convert.ToInt16(t2.Text)
            ' OK tells Create_number_list to make the list; Cancel and the title bar leave it.
            DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub Cnl_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Preselecting a new list means a mode is set even if the user never touches the radio
        ' buttons.
        rb_new.Checked = True

    End Sub
End Class
