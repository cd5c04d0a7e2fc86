Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

''' <summary>
''' Runs the program as it starts itself (My.MyApplication.Main) on its own STA thread, hands
''' the main form to the check once its message loop is idle, then closes it. Every message box
''' shown meanwhile is closed as soon as it is open, and its text kept in Messages.
''' </summary>
Friend Module Program

    Friend Messages As New List(Of String)
    Private Failure As Exception

    Sub Run(ByVal check As Action(Of app.Form01))
        Messages.Clear()
        Failure = Nothing
        Dim thread As New Thread(
            Sub()
                WhenIdle(
                    Sub()
                        Dim main As app.Form01 = CType(Application.OpenForms("Form01"), app.Form01)
                        Try
                            check(main)
                        Finally
                            If Not main.IsDisposed Then main.Close()
                        End Try
                    End Sub)
                AddHandler Application.Idle, AddressOf CloseMessageBoxes
                Try
                    app.My.MyApplication.Main(New String() {})
                Catch ex As Exception
                    If Failure Is Nothing Then Failure = ex
                Finally
                    RemoveHandler Application.Idle, AddressOf CloseMessageBoxes
                End Try
            End Sub)
        thread.SetApartmentState(ApartmentState.STA)
        thread.Start()
        thread.Join()
        If Failure IsNot Nothing Then ExceptionDispatchInfo.Capture(Failure).Throw()
    End Sub

    ''' <summary>
    ''' Runs the action once, the next time the message loop is idle: after a dialog is opened,
    ''' that is inside it. A failure is kept for Run and closes the open dialogs.
    ''' </summary>
    Sub WhenIdle(ByVal action As Action)
        Dim handler As EventHandler = Nothing
        handler =
            Sub(sender, e)
                RemoveHandler Application.Idle, handler
                Try
                    action()
                Catch ex As Exception
                    If Failure Is Nothing Then Failure = ex
                    For Each form As Form In Application.OpenForms.Cast(Of Form)().ToList()
                        If form.Modal Then form.Close()
                    Next
                End Try
            End Sub
        AddHandler Application.Idle, handler
    End Sub

    Private Sub CloseMessageBoxes(ByVal sender As Object, ByVal e As EventArgs)
        For Each form As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If form.GetType().Name = "MessageBoxForm" AndAlso form.Visible Then
                Dim text As FieldInfo = form.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                Messages.Add(CStr(text.GetValue(form)))
                form.Close()
            End If
        Next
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
