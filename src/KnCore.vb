Imports System.Runtime.InteropServices
Imports PgnLib

Public Class KnCore

#Region "#### プロパティ ####"

    <DllImport("user32.dll", EntryPoint:="SendMessage", CharSet:=CharSet.Auto)> _
    Private Shared Function SendMessage( _
        ByVal hWnd As IntPtr, _
        ByVal msg As Integer, _
        ByVal wParam As Integer, _
        ByVal lParam As Integer) As IntPtr
    End Function
    <DllImport("user32", EntryPoint:="SendMessage")> _
    Private Shared Function SendMessage(ByVal Hwnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As IntPtr) As Integer
    End Function
    <DllImport("user32", EntryPoint:="PostMessage")> _
    Private Shared Function PostMessage(ByVal Hwnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As IntPtr) As Integer
    End Function
    <DllImport("user32.dll", EntryPoint:="ShowWindow")> _
    Private Shared Function ShowWindow(ByVal hwnd As IntPtr, ByVal cmd As Integer) As Integer
    End Function
    <DllImport("user32.dll", EntryPoint:="GetWindowRect")> _
    Private Shared Function GetWindowRect(ByVal hwnd As IntPtr, ByRef lpRect As KnScreen.RECT) As Integer
    End Function
    <DllImport("user32.dll", EntryPoint:="SetForegroundWindow")> _
    Private Shared Function SetForegroundWindow(ByVal hWnd As IntPtr) As Boolean
    End Function
    <DllImport("user32.dll", EntryPoint:="MoveWindow")> _
    Private Shared Function MoveWindow(ByVal hWnd As IntPtr, ByVal X As Integer, ByVal Y As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal bRepaint As Boolean) As Boolean
    End Function
    <DllImport("user32.dll", EntryPoint:="IsIconic")> _
    Private Shared Function IsIconic(ByVal hWnd As IntPtr) As Boolean
    End Function
    <DllImport("user32.dll", EntryPoint:="OpenIcon")> _
    Private Shared Function OpenIcon(ByVal hWnd As IntPtr) As Boolean
    End Function

    Public Const WM_QUIT As Integer = &H12
    Public Const WM_CLOSE As Integer = &H10
    Public Const WM_CLICK As Integer = &HF5
    Public Const WM_SETREDRAW As Integer = &HB
    Public Const WM_SETTEXT As Integer = &HC
    Public Const WM_KEYDOWN As Integer = &H100
    Public Const WM_KEYUP As Integer = &H101

    Public Const VK_RETURN As Integer = &HD
    Public Const VK_SPACE As Integer = &H20
    Public Const VK_LEFT As Integer = &H25
    Public Const VK_UP As Integer = &H26
    Public Const VK_RIGHT As Integer = &H27
    Public Const VK_DOWN As Integer = &H28
    Public Const VK_PRIOR As Integer = &H21
    Public Const VK_NEXT As Integer = &H22

    Public Const Win32False As Integer = 0
    Public Const Win32True As Integer = 1
    Public Const WIN_HIDE As Integer = 0
    Public Const WIN_SHOWNORMAL As Integer = 1
    Public Const WIN_SHOWMINIMIZED As Integer = 2
    Public Const WIN_SHOWMAXIMIZED As Integer = 3
    Public Const WIN_SHOWNOACTIVATE As Integer = 4
    Public Const WIN_SHOW As Integer = 5
    Public Const WIN_MINIMIZE As Integer = 6
    Public Const WIN_SHOWMINNOACTIVE As Integer = 7
    Public Const WIN_SHOWNA As Integer = 8
    Public Const WIN_RESTORE As Integer = 9


    Private Declare Function FindWindow Lib "user32" Alias _
        "FindWindowA" (ByVal lpClassName As String, _
        ByVal lpWindowName As String) As Long

    Private Declare Function EnumWindows Lib "user32" _
        (ByVal lpEnumFunc As Long, _
        ByVal lPalam As Long) As Long

    Private Declare Function GetWindowText Lib "user32" Alias _
        "GetWindowTextA" (ByVal hwnd As Long, _
        ByVal lpString As String, _
        ByVal cch As Long) As Long

    Private Declare Function CloseWindow Lib "user32" _
        (ByVal hWnd As Long) As Long

    Private Declare Function SetActiveWindow Lib "user32" _
        (ByVal hWnd As Long) As Long

    Private Declare Function BringWindowToTop Lib "user32" _
        (ByVal hWnd As Long) As Long

    Private Declare Function LockWindowUpdate Lib "user32" _
        (ByVal hWnd As Long) As Long

    Private Declare Function TerminateProcess Lib "KERNEL32" _
        (ByVal hProcess As Long, _
        ByVal uExitCode As Long) As Long

    Private Const PR_SYNCHRONIZE As Long = &H100000
    Private Const PR_TERMINATE As Long = &H1


    Public Message_01_1001 As String = _
        "対象ウィンドウの情報が取得できませんでした。"

    Public Message_01_2001 As String = _
    "現在のソフトのセッティング状態では１回の起動に於ける 方式:影縫い/鎌鼬 での実行回数に制限がかかっています。" + vbCrLf + _
    "実行(利用)する場合はソフトを再起動させてください。" + vbCrLf + _
    "または別途リリースされている 制限解除ソフト を準備願います。"

    Public Message_01_2002 As String = _
    "方式:影縫い/鎌鼬 の場合、対象ウィンドウの上端を画面最上部より48px以上あけてください。"

    Public Message_01_2003 As String = _
    "方式:影縫い/鎌鼬 の場合、対象ウィンドウの左端を画面最左部より120px以上あけてください。"

    Public Trace As PgnTracer

    Public KnForm As Form01
    Public SubForm1 As System.Windows.Forms.Form
    Public SubForm2 As System.Windows.Forms.Form
    Public KnProp As New KnProperty
    Public ExecCount As Integer
    Public CycleCount As Integer
    Public ExecClock As Integer
    Public ExecState As Integer
    Public KnScreen As KnScreen
    Public TgWindow As IntPtr
    Public MyWindow As IntPtr
    Public TgRect As New KnScreen.RECT
    Public SpRect As New KnScreen.RECT
    ''' <summary>
    ''' Read once when the object is created, so later changes to the display resolution are not
    ''' picked up.
    ''' </summary>
    Private ScreenWidth As Integer = Screen.PrimaryScreen.Bounds.Width
    Private ScreenHeight As Integer = Screen.PrimaryScreen.Bounds.Height

    ' *** 付加プロパティ部 ****

    Private PgnLicence As New PgnLib.PgnLicense

#End Region

#Region "#### メソッド（全般） ####"

    Public Sub init(ByRef form As System.Windows.Forms.Form)

        KnForm = CType(form, Form01)

        Trace = KnForm.Trace

    End Sub

    Public Sub load()

        ' Defaults: range 0 is the whole screen, and the output folder is the user's desktop.
        KnProp.range = 0
        KnProp.target = KnProp.target_text(0)
        KnProp.count = 0
        KnProp.interval = 0
        KnProp.action = 0
        KnProp.tech = 0
        KnProp.graphic = 0
        KnProp.name = CStr(0)
        KnProp.size = 0
        KnProp.path = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        SubForm1 = New Form11
        SubForm1.Owner = KnForm

        SubForm2 = New Form12
        SubForm2.Owner = KnForm

        ExecCount = 0
        CycleCount = 0

        ' Puts the buttons and timer into the stopped state before the first display() call.
        exec_stop()
        display()

        Form01.Text = "影縫い"

    End Sub

    Public Sub close()

        SubForm1.Dispose()

        ' Stops and restores the windows only if a run is active, so closing while idle leaves the
        ' windows as they are.
        If ExecState <> 0 Then
            exec_stop()
            exec_finalize()
        End If

    End Sub

#End Region

#Region "#### メソッド（メニュー以外） ####"

    Public Sub timer01()
        control()
    End Sub

    Public Sub click01()

        ' One button both starts and stops. Its label switches between "実行" and "中断" in exec_start
        ' and exec_stop.
        If ExecState = 0 Then
            exec_initialize()
            exec_start()
        Else
            exec_stop()
            exec_finalize()
        End If
        display()

    End Sub

    Public Sub click02()

        Dim objWindow As app.KnWindow

        If SubForm1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            display()

            If (KnProp.range = 0) Then

                ' For the whole-screen range, Label31 shows the screen size. For a window, it
                ' shows the window's left/top position.
                KnForm.Label31.Text = ScreenWidth.ToString("D4") & "/" & ScreenHeight.ToString("D4")

            Else

                objWindow = New app.KnWindow()
                TgWindow = objWindow.get_target(KnProp.target)

                ' A minimized window reports a parked off-screen rect, so no position is shown for
                ' it.
                If IsIconic(TgWindow) Then

                    KnForm.Label31.Text = "-/-"

                Else

                    GetWindowRect(TgWindow, TgRect)
                    KnForm.Label31.Text = TgRect.left.ToString("D4") & "/" & TgRect.top.ToString("D4")

                End If

            End If

        End If

    End Sub

    Public Sub click03()

        Dim objWindow As app.KnWindow

        If SubForm2.ShowDialog() = Windows.Forms.DialogResult.OK Then

            display()

            If (KnProp.range = 0) Then

                KnForm.Label31.Text = ScreenWidth.ToString("D4") & "/" & ScreenHeight.ToString("D4")

            Else

                objWindow = New app.KnWindow()
                TgWindow = objWindow.get_target(KnProp.target)

                If IsIconic(TgWindow) Then

                    KnForm.Label31.Text = "-/-"

                Else

                    GetWindowRect(TgWindow, TgRect)
                    KnForm.Label31.Text = TgRect.left.ToString("D4") & "/" & TgRect.top.ToString("D4")

                End If

            End If

        End If

    End Sub

#End Region

#Region "#### メソッド（内部制御） ####"

    '#################################################
    ' 「制御」
    '#################################################

    Private Sub control()

        ' Runs once per timer tick and counts each call as 500 ms of the current cycle. A step
        ' fires only when ExecClock equals its offset exactly, so any offset that is not a
        ' multiple of 500 is never reached.
        Const tc_section As String = "control"

        Dim vMyData As Object()
        Dim wiRate As Integer
        Dim wiTick As Integer
        Dim vImage As Image

        Trace.print(tc_section, "start")

        ExecClock = ExecClock + 500

        ' システムの設定値
        vMyData = KnProp.data

        ' vMyData(3) is the cycle length in seconds. wiTick is one eighth of it and sets the
        ' spacing of the steps before the capture. Example: 8 s gives wiRate 8000 and wiTick 1000,
        ' so steps fall at 4000, 5000, 6000, 7000 and 8000.
        wiRate = CInt(vMyData(3) * 1000)
        wiTick = wiRate \ 8

        Trace.print(tc_section, "clock=" & wiRate.ToString & " tick=" & wiTick.ToString)

        ' The timer stays off while this step runs. It is turned back on at the end only if the
        ' run is still active, so an exec_stop inside the step leaves it off.
        If ExecState <> 0 Then
            KnForm.Timer1.Enabled = False
        End If

        '----------------------------------------------------------------------

        If (KnProp.range = 0) Then

            '------------------------------------------------------------------
            ' 「自端末画面」に対し、「使用しないタイマー」で対応する
            '------------------------------------------------------------------

            If (ExecClock = 500) Then

                '--------------------------------------------------------------
                ' 自端末表示中＞非表示にしない設定なら、後処理
                '--------------------------------------------------------------
                If (KnProp.disp = 0) Then
                    ' When disp is 0, this window is shown at the start of each cycle and hidden
                    ' two ticks before the screen capture, so it stays out of the image.
                    show_window(MyWindow)
                End If

            ElseIf (ExecClock = (wiRate - (wiTick * 2))) Then

                '--------------------------------------------------------------
                ' タイミング最適化
                '--------------------------------------------------------------
                If (KnProp.disp = 0) Then
                    hide_window(MyWindow)
                End If

            ElseIf (ExecClock = wiRate) Then

                CycleCount = CycleCount + 1

                vImage = KnForm.PictureBox1.Image
                KnForm.PictureBox1.Image = KnScreen.CaptureScreen()
                If vImage IsNot Nothing Then vImage.Dispose()
                save_image(CycleCount, KnForm.PictureBox1)

                If CycleCount >= vMyData(2) Then

                    exec_stop()
                    exec_finalize()

                End If

            End If

            '------------------------------------------------------------------
            ' 「自端末画面」に対する応答処理--END
            '------------------------------------------------------------------

        Else


            '------------------------------------------------------------------
            ' 「自端末画面」以外のウィンドウに対し「使用するタイマー」で対応する
            '------------------------------------------------------------------

            If KnProp.tech = 1 Then


                '--------------------------------------------------------------
                ' 鎌鼬シャドウキャプチャ実行
                '--------------------------------------------------------------

                If (ExecClock = 500) Then

                    '----------------------------------------------------------
                    ' 自端末表示
                    '----------------------------------------------------------
                    show_window(MyWindow)

                ElseIf (ExecClock = (wiRate - (wiTick * 4))) Then

                    '----------------------------------------------------------
                    ' 対象ウィンドウを表示
                    '----------------------------------------------------------
                    show_window(TgWindow)

                ElseIf (ExecClock = (wiRate - (wiTick * 3))) Then
                    '--------------------------------------------------------------
                    ' タイミング最適化
                    '--------------------------------------------------------------
                    If ExecState = 2 Then
                        '----------------------------------------------------------
                        ' キー送信（背景が後側となり、次の処理で消してはまずい場合の処理）
                        '----------------------------------------------------------
                        send_key()
                    End If

                ElseIf (ExecClock = (wiRate - (wiTick * 2))) Then

                    '----------------------------------------------------------
                    ' ウィンドウ位置を保存
                    '----------------------------------------------------------
                    GetWindowRect(TgWindow, TgRect)

                    '----------------------------------------------------------
                    ' 対象ウィンドウの画面描画をロック
                    '----------------------------------------------------------
                    bind_window(TgWindow)

                ElseIf (ExecClock = (wiRate - (wiTick * 1))) Then

                    '----------------------------------------------------------
                    ' 対象ウィンドウを非表示
                    '----------------------------------------------------------
                    hide_window(TgWindow)

                ElseIf (ExecClock = wiRate) Then

                    CycleCount = CycleCount + 1
                    ' Marks the run as past its first capture, which enables send_key in the
                    ' following cycles.
                    ExecState = 2

                    ' The capture uses TgRect from the earlier step, not the target's current
                    ' position, because the target is hidden by now. vMyData(10) is divided by
                    ' 100, so 100 gives a factor of 1.0.
                    vImage = KnForm.PictureBox1.Image
                    KnForm.PictureBox1.Image = KnScreen.CaptureShadow(TgRect, CSng(vMyData(10) / 100))
                    If vImage IsNot Nothing Then vImage.Dispose()
                    save_image(CycleCount, KnForm.PictureBox1)

                    '----------------------------------------------------------
                    ' 部分画面を再描画
                    '----------------------------------------------------------
                    unbind_window(TgWindow)

                    If CycleCount >= vMyData(2) Then

                        exec_stop()
                        exec_finalize()

                    Else

                        '------------------------------------------------------
                        ' 自端末非表示
                        '------------------------------------------------------
                        hide_window(MyWindow)

                    End If


                End If

            ElseIf (KnProp.tech = 2) Then

                '--------------------------------------------------------------
                ' 影縫いシャドウキャプチャ実行
                '--------------------------------------------------------------

                If (ExecClock = 500) Then

                    '----------------------------------------------------------
                    ' 自端末表示
                    '----------------------------------------------------------
                    show_window(MyWindow)

                ElseIf (ExecClock = ((wiRate - (wiTick * 5)))) Then

                    '----------------------------------------------------------
                    ' 対象ウィンドウを表示
                    '----------------------------------------------------------
                    show_window(TgWindow)

                ElseIf (ExecClock = ((wiRate - (wiTick * 4)))) Then

                    '----------------------------------------------------------
                    ' タイミング最適化
                    '----------------------------------------------------------
                    If ExecState = 2 Then
                        send_key()
                    End If

                ElseIf (ExecClock = ((wiRate - (wiTick * 3)))) Then

                    '----------------------------------------------------------
                    ' ウィンドウ位置を保存
                    '----------------------------------------------------------
                    GetWindowRect(TgWindow, TgRect)

                    '----------------------------------------------------------
                    ' 対象ウィンドウの画面描画をロック
                    '----------------------------------------------------------
                    bind_window(TgWindow)

                ElseIf (ExecClock = ((wiRate - (wiTick * 2)))) Then

                    '----------------------------------------------------------
                    ' 対象ウィンドウを非表示
                    '----------------------------------------------------------
                    hide_window(TgWindow)

                    '----------------------------------------------------------
                    ' 対象ウィンドウをクローズ
                    '----------------------------------------------------------
                    kill_window(TgWindow)
                ElseIf (ExecClock = wiRate) Then

                    CycleCount = CycleCount + 1
                    ExecState = 2

                    vImage = KnForm.PictureBox1.Image
                    KnForm.PictureBox1.Image = KnScreen.CaptureShadow(TgRect, CSng(vMyData(10) / 100))
                    If vImage IsNot Nothing Then vImage.Dispose()
                    save_image(CycleCount, KnForm.PictureBox1)

                    '----------------------------------------------------------
                    ' 部分画面を再描画
                    '----------------------------------------------------------
                    unbind_window(TgWindow)

                    ' No CycleCount check here: tech 2 always ends after one capture.
                    exec_stop()
                    exec_finalize()

                End If

            Else

                '--------------------------------------------------------------
                ' 通常部分画面キャプチャを実行
                '--------------------------------------------------------------

                If (ExecClock = 500) Then

                    '--------------------------------------------------------------
                    ' 自端末表示中＞非表示にしない設定なら、後処理
                    '--------------------------------------------------------------
                    If (KnProp.disp = 0) Then
                        show_window(MyWindow)
                    End If

                ElseIf (ExecClock = ((wiRate - (wiTick * 2)))) Then

                    '--------------------------------------------------------------
                    ' 対象ウィンドウの再表示
                    '--------------------------------------------------------------
                    show_window(TgWindow)

                ElseIf (ExecClock = wiRate) Then

                    CycleCount = CycleCount + 1
                    ExecState = 2

                    ' The normal mode captures the window by its handle, so the target is shown
                    ' again at wiRate - 2 ticks but never hidden.
                    vImage = KnForm.PictureBox1.Image
                    KnForm.PictureBox1.Image = KnScreen.CaptureWindow(TgWindow, CSng(vMyData(10) / 100))
                    If vImage IsNot Nothing Then vImage.Dispose()
                    save_image(CycleCount, KnForm.PictureBox1)

                    '------------------------------------------------------------------
                    ' 最終サイクルでキャプチャした後に対象ウィンドウを復活
                    ' 切れている可能性が高いため排除。
                    '------------------------------------------------------------------
                    If CycleCount >= vMyData(2) Then

                        exec_stop()
                        exec_finalize()

                    Else

                        ' タイミング最適化
                        System.Threading.Thread.Sleep(100)

                        '--------------------------------------------------------------
                        ' キー送信（背景が後側となり、次の処理で消してはまずい場合の処理）
                        '--------------------------------------------------------------
                        send_key()

                    End If

                End If

            End If


            '------------------------------------------------------------------
            ' 「自端末画面」以外のウィンドウに対する応答処理--END
            '------------------------------------------------------------------

        End If

        '------------------------------------------------------------------
        ' 共通処理
        '------------------------------------------------------------------
        ' 表示部の更新
        If ExecClock Mod 1000 = 0 Then
            display()
        End If

        '------------------------------------------------------------------
        ' サイクルの終了処理
        '------------------------------------------------------------------
        If ExecClock = wiRate Then
            ExecClock = 0
        End If

        '------------------------------------------------------
        ' タイマーの終了処理
        '------------------------------------------------------
        If ExecState <> 0 Then
            KnForm.Timer1.Enabled = True
        End If

        '10sec
        If ExecClock >= 10000 Then
            exec_stop()
            exec_finalize()
        End If

    End Sub


    Private Sub exec_initialize()

        Const tc_section As String = "exec_initialize"

        Trace.print(tc_section, "done")

        MyWindow = Process.GetCurrentProcess.MainWindowHandle

    End Sub

    Private Sub exec_finalize()

        Const tc_section As String = "exec_finalize"

        Trace.print(tc_section, "done")


        ' The hidden-window modes may stop while the target is hidden or not redrawing, so it is
        ' shown again here. This window gets its saved size back from SpRect.
        If KnProp.tech = 1 Or KnProp.tech = 2 Then

            hide_window(TgWindow)
            show_window(TgWindow)

            hide_window(MyWindow)
            show_window(MyWindow)
            ' Needs the SpRect saved by spread_window in exec_start. SpRect is overwritten on
            ' every hidden-window run.
            narrow_window(MyWindow)

        Else

            show_window(MyWindow)

        End If

    End Sub

    Private Sub exec_start()

        Const tc_section As String = "exec_start"

        Dim objWindow As app.KnWindow
        Dim vModule As String
        Dim vTitle As String

        Trace.print(tc_section, "done")

        If KnProp.range <> 0 Then

            vModule = KnProp.target
            ' KnProp.target has the form "class : title". For "Notepad : a.txt" the class part is
            ' "Notepad " (with a trailing space) and the title is "a.txt". These values are used
            ' only for the trace.
            vModule = vModule.Substring(0, vModule.IndexOf(" : ") + 1)
            vTitle = KnProp.target
            vTitle = vTitle.Substring(vTitle.IndexOf(" : ") + 3)

            Trace.print(tc_section, "target window - class=" & vModule & " title=" & vTitle)

            objWindow = New app.KnWindow()
            TgWindow = objWindow.get_target(KnProp.target)

            ' Leaving here keeps ExecState at 0 and the timer off, so nothing starts when the
            ' window is not found.
            If TgWindow = 0 Then
                MessageBox.Show(Message_01_1001)
                Exit Sub
            End If

        End If

        If KnProp.tech = 1 Or KnProp.tech = 2 Then

            ' ExecCount counts hidden-window runs since this process started and is never reset
            ' here, so only a restart clears the limit.
            If Me.ExecCount >= PgnLicence.kn_exec_kagenui Then

                MessageBox.Show(Message_01_2001)
                Exit Sub

            End If

            ' Returns 2 when the target's left edge is under 120 px, and 0 otherwise. Either
            ' non-zero result cancels the start.
            Select Case check_kagenui()

                Case 1
                    MessageBox.Show(Message_01_2002)
                    Exit Sub

                Case 2
                    MessageBox.Show(Message_01_2003)
                    Exit Sub

            End Select

            ' Counted only after the licence and position checks pass. A refused start does not
            ' use up a run.
            ExecCount = ExecCount + 1

            ' キャプチャ後にジェネレートするウィンドウの原寸サイズを保存
            spread_window(MyWindow)

        End If

        ' 1 means running, before the first capture. 2 means at least one capture is done. 0 means
        ' stopped.
        ExecState = 1

        KnForm.Timer1.Enabled = True
        KnForm.Button01.Text = "中断"

        KnForm.Button02.Enabled = False
        KnForm.Button03.Enabled = False

        ' Both counters start from zero on every run, so the first tick makes ExecClock 500.
        ExecClock = 0
        CycleCount = 0

    End Sub

    Private Sub exec_stop()

        Const tc_section As String = "exec_stop"

        Trace.print(tc_section, "done")

        ExecState = 0

        KnForm.Timer1.Enabled = False
        KnForm.Button01.Text = "実行"

        KnForm.Button02.Enabled = True
        KnForm.Button03.Enabled = True

    End Sub

    Private Sub display()

        Const tc_section As String = "display"

        Dim vMyData As Object()
        Dim vMyText As String()

        Trace.print(tc_section, "done")

        ' システムの設定値
        vMyData = KnProp.data
        vMyText = KnProp.text

        'プロセステクスト
        KnForm.Label21.Text = vMyText(1)
        'サイクルカウント
        KnForm.Label22.Text = CycleCount.ToString("D3") & "/" & DirectCast(vMyData(2), Integer).ToString("D3")
        '経過秒数
        KnForm.Label23.Text = (ExecClock \ 1000).ToString("D1") & "/" & DirectCast(vMyData(3), Integer).ToString("D1")
        '取得後の操作
        KnForm.Label24.Text = vMyText(4)
        '術(方式)
        KnForm.Label25.Text = vMyText(5)

    End Sub


#End Region

#Region "#### メソッド（ウィンドウ制御） ####"

    Private Sub show_window(ByRef window As IntPtr)
        Dim vIconic As Boolean
        Const tc_section As String = "show_window"

        Trace.print(tc_section, "done")

        vIconic = IsIconic(window)
        Trace.print(tc_section, "target window - isIconic=" & vIconic.ToString)

        ' ShowWindow with WIN_SHOW does not restore a minimized window, so the window is opened
        ' from the icon first.
        If (IsIconic(window)) Then
            Trace.print(tc_section, "target window - openIcon")
            OpenIcon(window)
        End If

        ShowWindow(window, WIN_SHOW)

        ' send_key uses SendKeys, which goes to the foreground window, so the target must be
        ' brought to the front before keys are sent.
        SetForegroundWindow(window)

    End Sub

    Private Sub hide_window(ByRef window As IntPtr)

        Const tc_section As String = "hide_window"

        Trace.print(tc_section, "done")

        ShowWindow(window, WIN_HIDE)

    End Sub

    Private Sub kill_window(ByRef window As IntPtr)

        Const tc_section As String = "kill_window"

        Trace.print(tc_section, "done")

        PostMessage(window, WM_CLOSE, 0, Nothing)

    End Sub

    Private Sub bind_window(ByRef window As IntPtr)

        Const tc_section As String = "bind_window"

        Trace.print(tc_section, "done")

        '----------------------------------------------------------
        ' 対象ウィンドウの画面描画をロック
        '----------------------------------------------------------
        PostMessage(window, WM_SETREDRAW, Win32False, Nothing)

    End Sub

    Private Sub unbind_window(ByRef window As IntPtr)

        Const tc_section As String = "unbind_window"

        Trace.print(tc_section, "done")

        '----------------------------------------------------------
        ' 部分画面を再描画
        '----------------------------------------------------------
        PostMessage(window, WM_SETREDRAW, Win32True, Nothing)

    End Sub

    Private Sub spread_window(ByRef window As IntPtr)

        Const tc_section As String = "spread_window"
        Dim vWidth As Integer
        Dim vHeight As Integer

        Trace.print(tc_section, "done")

        vWidth = Screen.PrimaryScreen.Bounds.Width
        vHeight = Screen.PrimaryScreen.Bounds.Height

        GetWindowRect(window, SpRect)

        MoveWindow(window, 0, 0, vWidth, vHeight, True)

    End Sub

    Private Sub narrow_window(ByRef window As IntPtr)

        Const tc_section As String = "narrow_window"

        Dim vSpreadWidth As Integer
        Dim vSpreadHeight As Integer

        Trace.print(tc_section, "done")

        vSpreadWidth = SpRect.right - SpRect.left
        vSpreadHeight = SpRect.bottom - SpRect.top

        MoveWindow(window, SpRect.left, SpRect.top, vSpreadWidth, vSpreadHeight, True)

    End Sub


    Private Sub send_key()

        Const tc_section As String = "send_key"

        Dim vMyData As Object()

        Trace.print(tc_section, "done")

        ' システムの設定値
        vMyData = KnProp.data

        ' アクション: キー信号送信
        If (KnProp.action <> 0) Then
            ' The value uses SendKeys syntax. SendWait returns only after the keys have been
            ' processed.
            SendKeys.SendWait(CStr(vMyData(4)))
            Trace.print(tc_section, "send - key=" + vMyData(4))
        End If

    End Sub

    Private Sub save_image(ByVal page As Integer, _
        ByRef picture As PictureBox)

        Const tc_section As String = "save_image"

        Dim vName As String
        Dim vPath As String
        Dim vMyData As Object()
        Dim vMyText As String()
        Dim vNow As DateTime

        Trace.print(tc_section, "done")

        ' システムの設定値
        vMyText = KnProp.text
        vMyData = KnProp.data

        vPath = vMyText(11)

        Trace.print(tc_section, "----" + vMyData(9) + "----")

        ' Date names are only accurate to the second, so two saves within the same second get the
        ' same file name.
        If vMyData(9) = "date" Then
            vNow = Now
            vName = "img-" _
                & Year(vNow).ToString("D4") _
                & Month(vNow).ToString("D2") _
                & DateAndTime.Day(vNow).ToString("D2") _
                & Hour(vNow).ToString("D2") _
                & Minute(vNow).ToString("D2") _
                & Second(vNow).ToString("D2")
        Else
            ' Numbered names use the cycle count, for example page 12 becomes "img-0012".
            vName = "img-" & page.ToString("D4")
        End If

        ' Try to create the directory.
        If vPath.LastIndexOf(IO.Path.DirectorySeparatorChar) <> vPath.Length - 1 Then
            vPath = vPath & IO.Path.DirectorySeparatorChar
        End If
        System.IO.Directory.CreateDirectory(vPath & "screen")

        ' vMyData(8) must hold an ImageFormat, and vMyText(8) is the extension that goes with
        ' it.
        picture.Image.Save(vPath & "screen" & IO.Path.DirectorySeparatorChar & vName & "." & vMyText(8), CType(vMyData(8), System.Drawing.Imaging.ImageFormat))

    End Sub

    Private Function check_kagenui() As Integer

        Const tc_section As String = "check_kagenui"


        Trace.print(tc_section, "done")

        ' Refreshes TgRect, which click02/click03 may have set for a window that has moved since.
        GetWindowRect(TgWindow, TgRect)

        Trace.print(tc_section, "rect - " & TgRect.right.ToString() & " " & TgRect.left.ToString() & " " & TgRect.bottom.ToString() & " " & TgRect.top.ToString())

        Dim vOrientation As String = "V"

        Select Case vOrientation

            Case "H"

                If (TgRect.top < 120) Then

                    Return 1

                End If

            Case "V"

                If (TgRect.left < 120) Then

                    Return 2

                End If

        End Select

        Return 0

    End Function

#End Region

End Class
