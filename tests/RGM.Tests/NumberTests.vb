''' <summary>Generate random number in Grn_form, F1 there, and the Min-Max setting.</summary>
Public Class NumberTests

    <Fact>
    Public Sub Random_number_is_drawn_from_the_range_and_F1_draws_again()
        Program.Run(Sub()
                        Dim settings = RGM.My.Settings
                        ' The stored range is saved here and restored in Finally, because the
                        ' program keeps running between tests and would otherwise keep 5..6 or
                        ' 8..7.
                        Dim min = settings.Setting_min, max = settings.Setting_max
                        Try
                            settings.Setting_min = 5
                            settings.Setting_max = 6
                            ' Only distinct labels are kept, so 40 draws over two values should
                            ' leave exactly both values in the set.
                            Dim drawn As New HashSet(Of String)
                            Dim grn = Program.Forms.Grn_form
                            ' Both ends of the range are drawn, in the menu and by F1.
                            For i = 1 To 40
                                Program.Forms.Import_form.menu_grn.PerformClick()
                                drawn.Add(grn.l_msg1.Text)
                            Next
                            Assert.True(grn.Visible)
                            ' The set is sorted before comparing because a HashSet gives no fixed
                            ' order.
                            Assert.Equal({"5", "6"}, drawn.OrderBy(Function(v) v))
                            Assert.EndsWith("(5,6)", grn.l_range.Text)
                            ' A min above the max draws from the same range the other way round.
                            settings.Setting_min = 8
                            settings.Setting_max = 7
                            drawn.Clear()
                            For i = 1 To 40
                                ' Raise calls the form's protected OnKeyDown by reflection, as a
                                ' real F1 press on the form would.
                                Program.Raise(grn, "OnKeyDown", New KeyEventArgs(Keys.F1))
                                drawn.Add(grn.l_msg1.Text)
                            Next
                            Assert.Equal({"7", "8"}, drawn.OrderBy(Function(v) v))
                            Assert.EndsWith("(8,7)", grn.l_range.Text)
                            ' A menu draw after the reversed range must also give one of the two
                            ' values just seen.
                            Program.Forms.Import_form.menu_grn.PerformClick()
                            Assert.Contains(grn.l_msg1.Text, drawn)
                            grn.Close()
                        Finally
                            settings.Setting_min = min
                            settings.Setting_max = max
                        End Try
                    End Sub)
    End Sub

    <Fact>
    Public Sub Min_Max_boxes_take_digits_and_minus_and_store_whole_numbers()
        Program.Run(Sub()
                        Dim box = Program.Forms.Import_form.menu_s_mm_min
                        Dim settings = RGM.My.Settings
                        Dim min = settings.Setting_min
                        Try
                            Dim typed = {New KeyPressEventArgs("7"c), New KeyPressEventArgs("-"c), New KeyPressEventArgs("a"c)}
                            ' The answer is set up before the key presses because the rejected "a"
                            ' opens a modal message box that would block this thread; it clicks OK
                            ' and records the text.
                            Program.Answer(Program.Click("OK"))
                            For Each key In typed
                                Program.Raise(box, "OnKeyPress", key)
                            Next
                            ' Handled is True only for the letter, which marks it rejected, while
                            ' the digit and the minus sign pass through.
                            Assert.Equal({False, False, True}, typed.Select(Function(k) k.Handled))
                            Assert.Equal("Invalid Input! Numbers Only.", Program.Messages.Last())
                            box.Text = "12"
                            ' Leaving the box with the mouse is what stores its text, so 12
                            ' becomes the new minimum.
                            Program.Raise(box, "OnMouseLeave", EventArgs.Empty)
                            Assert.Equal(12, settings.Setting_min)
                            ' "1-2" uses only allowed characters but is not a whole number, so the
                            ' stored 12 must stay unchanged.
                            box.Text = "1-2"
                            Program.Raise(box, "OnMouseLeave", EventArgs.Empty)
                            Assert.Equal(12, settings.Setting_min)
                        Finally
                            settings.Setting_min = min
                            ' The box text is reset as well, since it still shows "1-2".
                            box.Text = min.ToString()
                        End Try
                    End Sub)
    End Sub

End Class
