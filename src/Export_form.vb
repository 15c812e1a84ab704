' Shows the random groups in the grid dg2 and offers menu actions on them: search, text export,
' making new groups or members, and closing. The search shows the Add_ dialog and then reads the
' shared values t_search and result, which that dialog leaves behind. The export and the
' regeneration calls also rely on shared members such as max_name_length, Generate_random_list and
' Generate_random_groups. Prompts pick Norwegian or English from My.Settings.setting_languege.
' Closing by the user only hides the window, unless it was shown as a dialog.
Imports System.IO

Public Class Export_form
    ''' <summary>
    ''' The user's close is cancelled and the window hidden instead, so this instance and its table
    ''' survive to be shown again. Shown as a dialog (pick random), the close goes on: that only
    ''' hides a dialog, and lets the windows it disabled be enabled again. A close for the program's
    ''' exit or Windows shutting down goes on too.
    ''' </summary>
    Private Sub Export_form_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Me.Modal Or e.CloseReason <> CloseReason.UserClosing Then Return
        ' Hides the form but doesn't close it
        e.Cancel = True
        Me.Hide()

    End Sub

    Private Sub NewGenerateGroupToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles cmenu_e_nrg.Click
        ' The prompt stays empty if the language setting matches neither constant. Only OK
        ' rebuilds the groups, and Cancel leaves the grid as it is.
        Dim message As String = ""
        If My.Settings.setting_languege = Norwegian_L Then message = "Vil du skape på nytt?"
        If My.Settings.setting_languege = English_L Then message = "Do you want make new random groups?"
        Dim style = vbOKCancel + vbQuestion + vbDefaultButton1
        Dim response = MsgBox(message, style)
        If response = vbOK Then
            Call Generate_random_list()
        End If
    End Sub

    Private Sub ShowImportFormToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles cmenu_e_sif.Click
        Import_form.Select()
    End Sub

    ''' <summary>
    ''' Asks for a search text through the Add_ dialog, then looks for a grid cell equal to it,
    ''' ignoring case. A cell must match in full, so "ann" does not find "Anna". The first matching
    ''' row is selected and its cell made current; if nothing matches, a notice is shown.
    ''' </summary>
    Sub Search_export()
        Dim txtSearch As String = Nothing
        Dim txtFound As String = Nothing
        Dim txt As String = Nothing
        If My.Settings.setting_languege = Norwegian_L Then txt = "Søk"
        If My.Settings.setting_languege = English_L Then txt = "Search"
        If My.Settings.setting_languege = Norwegian_L Then txtFound = "Ingen data funnet"
        If My.Settings.setting_languege = English_L Then txtFound = "No data found"
        Try
            Dim rowNumFound As Integer
            Dim colNumFound As Integer

            ' The label is set before ShowDialog because ShowDialog blocks until Add_ closes. Only
            ' then are t_search and result read.
            Add_.l1.Text = txt
            Add_.ShowDialog()
            txtSearch = t_search

            ' The search runs only when result is 2 and the text is not empty. Any other outcome
            ' does nothing and shows no message.
            If result = 2 Then
                If txtSearch <> "" Then
                    ' Clearing first leaves only the found row highlighted, not rows picked
                    ' earlier.
                    dg2.ClearSelection()
                    Dim isFound As Boolean = False
                    ' Columns form the outer loop and rows the inner one. The loop does not stop
                    ' on a hit, so the last match found wins. For example, matches at column 0 row
                    ' 3 and at column 2 row 1 end with column 2 row 1.
                    For i = 0 To dg2.ColumnCount - 1
                        For n = 0 To dg2.Rows.Count - 1
                            Dim cellValue As String = LCase(dg2.Rows(n).Cells(i).Value)
                            If cellValue = LCase(txtSearch) Then
                                isFound = True
                                rowNumFound = n
                                colNumFound = i
                            End If
                        Next
                    Next
                    If isFound = True Then
                        dg2.Rows(rowNumFound).Selected = True
                        ' Setting CurrentCell also moves the grid so the found cell comes into
                        ' view.
                        dg2.CurrentCell = dg2.Rows(rowNumFound).Cells(colNumFound)
                    Else
                        MsgBox(txtFound, MsgBoxStyle.Information)
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any exception from the dialog or the grid is shown as its message instead of ending
            ' the program.
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub SearchInRandomGroupToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles cmenu_e_search.Click
        Call Search_export()
    End Sub

    Private Sub CloseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles cmenu_e_close_form.Click
        ' Not shown as a dialog, FormClosing cancels the close and hides the window.
        Me.Close()
    End Sub

    Private Sub Dg2_KeyDown(sender As Object, e As KeyEventArgs) Handles dg2.KeyDown
        ' Ctrl+S pressed while the grid has focus runs the same search as the menu item.
        If My.Computer.Keyboard.CtrlKeyDown And e.KeyCode = Keys.S Then
            Call Search_export()
        End If
    End Sub

    Private Sub Export_form_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Export_form_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        ' Under Mono, ShowDialog also disables this window when an earlier Show left it open and
        ' hidden, and a disabled window can't be used or closed.
        If Me.Modal And Me.Visible Then Me.Enabled = True
    End Sub

    Private Sub Cmenu_e_et_excel_Click(sender As Object, e As EventArgs) Handles cmenu_e_et_excel.Click
        Call Export_excel()
    End Sub

    Private Sub Cmenu_e_et_txt_Click(sender As Object, e As EventArgs) Handles cmenu_e_et_txt.Click
        Call Export_txt()
    End Sub

    ''' <summary>
    ''' Writes the grid as a plain-text table to a file the user picks. The cells are first copied
    ''' into fileData, indexed column then row. Next come a banner, a header with one "Group N" per
    ''' column, and one line per member row. Cancelling the dialog writes nothing.
    ''' </summary>
    Sub Export_txt()
        Dim SaveFileDialog As New SaveFileDialog()
        Dim created As DateTime = DateTime.Now
        Dim header As String = Nothing
        Dim rowLabel As String = Nothing
        Dim fileData(dg2.ColumnCount + 1, dg2.RowCount + 1) As String
        Dim rowCells As String = Nothing
        Dim createdText As String = Nothing
        ' D2 pads each part to at least two digits, so day 5 becomes 05; a four-digit year stays
        ' as it is. The result reads day.month.year, then hours:minutes:seconds.
        createdText = (created.Day.ToString("D2") + "." + created.Month.ToString("D2") + "." + created.Year.ToString("D2") + "   " + created.Hour.ToString("D2") + ":" + created.Minute.ToString("D2") + ":" + created.Second.ToString("D2"))
        SaveFileDialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        SaveFileDialog.Filter = "text files (.txt)|*.txt"
        Try
            If SaveFileDialog.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                Dim FileName As String = SaveFileDialog.FileName
                ' StreamWriter replaces an existing file of the same name rather than appending to
                ' it.
                Dim write As New StreamWriter(FileName)
                Dim row As Integer
                Dim column As Integer
                Dim difference As Integer
                For row = 0 To dg2.RowCount - 1
                    For column = 0 To dg2.ColumnCount - 1
                        ' Empty grid cells arrive here as Nothing, and the padding below handles
                        ' that case.
                        fileData(column, row) = dg2.Item(column, row).Value
                    Next
                Next
                write.Write("##########################################################################" + vbNewLine)
                write.Write("##" + Space(5) + "Random groups maker" + Space(46) + "##" + vbNewLine)
                write.Write("##" + Space(5) + "Version 1.2.9" + Space(52) + "##" + vbNewLine)
                write.Write("##" + Space(5) + "Date created: " + createdText + Space(30) + "##" + vbNewLine)
                write.Write("##" + Space(5) + "License: Free, GNU see at http://www.gnu.org/licenses" + Space(12) + "##" + vbNewLine)
                write.Write("##########################################################################" + vbNewLine + vbNewLine)
                If dg2.RowCount >= 9 Then
                    ' Ten spaces match the width of the row labels built below, so the group
                    ' headers line up above the cells.
                    header = Space(10)
                Else
                    header = Space(10)
                End If
                For column = 0 To dg2.ColumnCount - 1
                    If max_name_length > 8 Then
                        ' "Group" plus one digit is 6 characters, so max_name_length - 6 pads the
                        ' header toward the cell width, e.g. max_name_length = 10 gives 4 spaces.
                        difference = max_name_length - 6
                        header = header + "| Group" + (column + 1).ToString() + Space(difference) + "| "
                    Else
                        ' When max_name_length is 6 or less, the difference is zero or negative.
                        ' Math.Abs keeps it non-negative because Space rejects negative counts;
                        ' for example, max_name_length = 4 gives 2 spaces.
                        difference = max_name_length - 6
                        difference = Math.Abs(difference)
                        header = header + "| Group" + (column + 1).ToString() + Space(difference) + "| "
                    End If
                Next
                write.Write(header)
                For row = 0 To dg2.RowCount - 1
                    For column = 0 To dg2.ColumnCount - 1
                        ' An empty or missing cell is written as max_name_length spaces so the
                        ' column keeps its width.
                        If String.IsNullOrEmpty(fileData(column, row)) Then
                            difference = max_name_length
                            rowCells &= " | " + fileData(column, row) + Space(difference) + " |"
                        Else
                            ' Cells are padded to width max_name_length, e.g. max_name_length = 10
                            ' and "Anna" gives 6 spaces; values at least max_name_length long are
                            ' written with no padding.
                            If max_name_length > fileData(column, row).Length Then
                                difference = max_name_length - fileData(column, row).Length
                                rowCells &= " | " + fileData(column, row) + Space(difference) + " |"
                            Else
                                rowCells &= " | " + fileData(column, row) + " |"
                            End If
                        End If
                        ' Both branches give a 10-character label. "Member 9" plus two spaces is
                        ' 10, and "Member 10" plus one space is also 10, so rows from 10 on keep
                        ' the same alignment as the rows before them.
                        If row > 8 Then
                            rowLabel = "Member " + (row + 1).ToString() + " "
                        Else
                            rowLabel = "Member " + (row + 1).ToString() + Space(1) + " "
                        End If
                    Next
                    ' Each row starts with a line break, so the first row lands under the header
                    ' line. The file ends without a final newline.
                    write.Write(vbNewLine + rowLabel + rowCells)
                    ' rowCells collects one table row, so it is cleared before the next one starts.
                    rowCells = String.Empty
                    rowLabel = String.Empty
                Next
                ' Closing flushes the buffered text to the file. It is reached only if every write
                ' before it succeeded.
                write.Close()
            End If
        Catch ex As Exception
            ' Errors from the save dialog or from writing the file are shown as a message box.
            MsgBox(ex.Message)
        End Try


    End Sub

    Private Sub Cmenu_e_grm_Click(sender As Object, e As EventArgs) Handles cmenu_e_grm.Click
        Dim message As String = ""
        If My.Settings.setting_languege = Norwegian_L Then message = "Vil du skape på nytt?"
        ' The Norwegian prompt is the same for groups and members, and only the English text
        ' differs. Only OK calls Generate_random_groups.
        If My.Settings.setting_languege = English_L Then message = "Do you want make new random members?"
        Dim style = vbOKCancel + vbQuestion + vbDefaultButton1
        Dim response = MsgBox(message, style)
        If response = vbOK Then
            Call Generate_random_groups()
        End If
    End Sub
End Class
