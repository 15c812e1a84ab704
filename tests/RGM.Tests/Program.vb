Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program as its users start it (My.MyApplication.Main, on a thread of its own, so its
''' default form instances live there) and runs each test's body on that thread.
''' </summary>
Friend Module Program

    Private main As Form

    ''' <summary>The program's default form instances, as seen from its thread.</summary>
    Friend ReadOnly Property Forms As RGM.My.MyProject.MyForms
        Get
            Return RGM.My.MyProject.Forms
        End Get
    End Property

    Friend Sub Run(body As Action)
        If main Is Nothing OrElse main.IsDisposed OrElse Not main.Visible Then
            Dim thread As New Thread(Sub() RGM.My.MyApplication.Main(New String() {}))
            thread.SetApartmentState(ApartmentState.STA)
            thread.IsBackground = True
            thread.Start()
            Dim started As Form = Nothing
            While started Is Nothing
                Thread.Sleep(50)
                started = Application.OpenForms.OfType(Of RGM.Import_form)().FirstOrDefault(Function(f) f.Visible AndAlso f IsNot main)
            End While
            main = started
        End If
        ' Mono's Control.Invoke can run the body on the calling thread; BeginInvoke does not.
        Dim failure As Exception = Nothing
        Dim done As New ManualResetEvent(False)
        main.BeginInvoke(Sub()
                             Try
                                 body()
                             Catch ex As Exception
                                 failure = ex
                             End Try
                             done.Set()
                         End Sub)
        If Not done.WaitOne(TimeSpan.FromMinutes(1)) Then Throw New TimeoutException("a window was left unanswered")
        If failure IsNot Nothing Then Throw New TargetInvocationException(failure)
    End Sub

    ''' <summary>Fills the program's list as an import leaves it: dtable, the grid and the count.</summary>
    Friend Sub Fill(ParamArray names() As String)
        Dim main = Forms.Import_form
        If main.dtable.Columns.Count = 0 Then main.dtable.Columns.Add("Name", GetType(String))
        main.dtable.Clear()
        For Each name In names
            main.dtable.Rows.Add(name)
        Next
        main.Refresh_DG()
        main.Show_datacount()
    End Sub

    ''' <summary>The texts of the message boxes that Click answered, in order.</summary>
    Friend ReadOnly Messages As New List(Of String)

    ''' <summary>
    ''' Answers the modal windows that the test's next steps open, one answer each, in order, once
    ''' each window is on top (a dialog again after the message box it opened was answered). Called
    ''' on the program's thread, before the step that opens them.
    ''' </summary>
    Friend Sub Answer(ParamArray answers() As Action(Of Form))
        Dim pending As New Queue(Of Action(Of Form))(answers)
        Dim answered As Form = Nothing
        Dim poll As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler poll.Tick, Sub()
                                  Dim shown = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
                                  If shown Is Nothing Then answered = Nothing
                                  If shown Is Nothing OrElse shown Is answered Then Return
                                  answered = shown
                                  Dim reply = pending.Dequeue()
                                  shown.BeginInvoke(Sub() reply(shown))
                                  If pending.Count = 0 Then poll.Dispose()
                              End Sub
        poll.Start()
    End Sub

    ''' <summary>An answer that notes a message box's text and clicks its button of that text.</summary>
    Friend Function Click(button As String) As Action(Of Form)
        Return Sub(box)
                   Messages.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                   box.Controls.OfType(Of Button)().Single(Function(b) b.Text = button).PerformClick()
               End Sub
    End Function

    ''' <summary>An answer that types a path into a file dialog and clicks its button of that text.</summary>
    Friend Function Choose(file As String, button As String) As Action(Of Form)
        Return Sub(dialog)
                   dialog.Controls.OfType(Of ComboBox)().Single(Function(b) b.GetType() Is GetType(ComboBox) AndAlso b.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                   dialog.Controls.OfType(Of Button)().Single(Function(b) b.Text = button).PerformClick()
               End Sub
    End Function

    ''' <summary>Raises an event of a form, control or menu item through its On... method.</summary>
    Friend Sub Raise(target As Object, method As String, e As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {e})
    End Sub

    ''' <summary>An answer that types a text into the Add_ dialog (add or search) and clicks OK.</summary>
    Friend Function Enter(text As String) As Action(Of Form)
        Return Sub(dialog)
                   Forms.Add_.t1.Text = text
                   Forms.Add_.OK_Button.PerformClick()
               End Sub
    End Function

End Module
