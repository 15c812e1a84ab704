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
        If main Is Nothing OrElse main.IsDisposed Then
            Dim thread As New Thread(Sub() RGM.My.MyApplication.Main(New String() {}))
            thread.SetApartmentState(ApartmentState.STA)
            thread.IsBackground = True
            thread.Start()
            While Application.OpenForms.Count = 0 OrElse Not Application.OpenForms(0).Visible
                Thread.Sleep(50)
            End While
            main = Application.OpenForms(0)
        End If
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
        done.WaitOne()
        If failure IsNot Nothing Then Throw New TargetInvocationException(failure)
    End Sub

End Module
