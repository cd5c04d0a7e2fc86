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
                main.Close()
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

End Module
