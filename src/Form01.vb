''' <summary>
''' Main window with no logic of its own. Each event writes a trace line tagged with its handler's
''' id, then hands off to one KnCore call. Load binds the core to this form with init and then fills
''' it with load. Timer ticks, the three buttons and closing each map to their own KnCore method.
''' </summary>
Public Class Form01

    Public KnCore As New KnCore
    ' Made with the form, so it is there when KnCore.init reads it in Load.
    Public Trace As New PgnLib.PgnTracer

    Private Sub Form01_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Const id As String = "Form01.Load"
        Trace.print(id, "start")

        ' init comes before load so that load runs against a core already bound to this form.
        KnCore.init(Me)
        KnCore.load()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Const id As String = "Timer1.Tick"
        Trace.print(id, "start")

        ' Tests step a run by calling timer01 directly instead of waiting for this tick, so this
        ' handler adds nothing beyond the trace line.
        KnCore.timer01()
    End Sub

    Private Sub Button01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button01.Click
        Const id As String = "Button01.Click"
        Trace.print(id, "start")

        '実行／中断
        KnCore.click01()
    End Sub

    Private Sub Button02_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button02.Click
        Const id As String = "Button02.Click"
        Trace.print(id, "start")

        '設定
        KnCore.click02()
    End Sub

    Private Sub Button03_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button03.Click
        Const id As String = "Button03.Click"
        Trace.print(id, "start")

        '確認
        KnCore.click03()
    End Sub

    Private Sub Form01_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Const id As String = "Form01.FormClosing"
        Trace.print(id, "start")

        ' The run tests expect this call, even mid-run, to leave ExecState at 0 and Timer1 off.
        KnCore.close()
    End Sub
End Class
