Imports System.Runtime.ExceptionServices
Imports System.Threading

''' <summary>
''' Runs the program as it starts itself (My.MyApplication.Main) on its own STA thread, hands
''' the main form to the check once its message loop is idle, then closes it.
''' </summary>
Friend Module Program

    Sub Run(ByVal check As Action(Of app.Form01))
        Dim failure As Exception = Nothing
        Dim done As Boolean = False
        Dim onIdle As EventHandler =
            Sub(sender, e)
                If done Then Return
                done = True
                Dim main As app.Form01 = CType(Application.OpenForms("Form01"), app.Form01)
                Try
                    check(main)
                Catch ex As Exception
                    failure = ex
                End Try
                If Not main.IsDisposed Then main.Close()
            End Sub
        Dim thread As New Thread(
            Sub()
                AddHandler Application.Idle, onIdle
                Try
                    app.My.MyApplication.Main(New String() {})
                Catch ex As Exception
                    failure = ex
                Finally
                    RemoveHandler Application.Idle, onIdle
                End Try
            End Sub)
        thread.SetApartmentState(ApartmentState.STA)
        thread.Start()
        thread.Join()
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>A new empty folder for a run's output.</summary>
    Function NewFolder() As String
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(path)
        Return path
    End Function

    ''' <summary>Drives a run by its timer's tick handler, at most the given number of ticks,
    ''' while the timer is on.</summary>
    Sub Tick(ByVal main As app.Form01, ByVal ticks As Integer)
        For i As Integer = 1 To ticks
            If Not main.Timer1.Enabled Then Return
            main.KnCore.timer01()
        Next
    End Sub

End Module
