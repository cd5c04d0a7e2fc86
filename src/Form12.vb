' Shows the position and size of a target window and lets the user force-move or resize it through
' the Win32 MoveWindow call. On load it takes the shared core object, tracer and properties from
' the owning Form01. It then fills four text boxes with one of three things: the desktop size,
' placeholders for a minimized window, or the rectangle read by GetWindowRect. Editing is disabled
' in the first two cases. Each box is validated when focus leaves it, and all four are validated
' again before Button11 applies them to the handle stored in TgWindow during load.
Option Explicit On

Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports DorvitraLib

Public Class Form12

    Private Trace As PgnLib.PgnTracer
    ''' <summary>
    ''' MyParent also serves as the marker that the one-time setup in Load has already run.
    ''' </summary>
    Private MyParent As Form
    Private KnCore As KnCore
    Private Prop As KnProperty
    Private Util As DorvitraUtil

    ' ウィンドウサイズ
    Private TgWindow As IntPtr
    ''' <summary>
    ''' Filled by GetWindowRect with the outer frame of the target window in screen coordinates.
    ''' </summary>
    Private TgRect As New KnScreen.RECT()
    ''' <summary>
    ''' Screen size is read once, when the form is constructed, and only from the primary screen;
    ''' every limit in the check functions derives from it.
    ''' </summary>
    Private ScreenWidth As Integer = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width
    Private ScreenHeight As Integer = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height
    ''' <summary>
    ''' These minimums are the lower bound for width and height, and they also widen or narrow the
    ''' upper bounds in the check functions.
    ''' </summary>
    Private WinWidthMin As Integer = 200
    Private WinHeightMin As Integer = 200

    <DllImport("user32.dll", EntryPoint:="GetWindowRect")> _
    Private Shared Function GetWindowRect(ByVal hWnd As IntPtr, ByRef lpRect As KnScreen.RECT) As Integer
    End Function

    <DllImport("user32.dll", EntryPoint:="IsIconic")> _
    Private Shared Function IsIconic(ByVal hWnd As IntPtr) As Boolean
    End Function

    <DllImport("user32.dll", EntryPoint:="MoveWindow")> _
    Private Shared Function MoveWindow(ByVal hWnd As IntPtr, ByVal X As Integer, ByVal Y As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal bRepaint As Boolean) As Boolean
    End Function

    Private Sub Form12_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim KnWindow As KnWindow
        Const param As String = "Form12.Load"

        ' Setup runs only on the first load. The form must be shown with a Form01 as Owner, or
        ' CType throws InvalidCastException.
        If Me.MyParent Is Nothing Then
            Me.MyParent = Me.Owner

            Me.KnCore = CType(Me.Owner, Form01).KnCore
            Me.Trace = Me.KnCore.Trace

            Me.Prop = Me.KnCore.KnProp

            Me.Util = New DorvitraUtil()
        End If

        Trace.print(param, "start")

        Label13a.Text = Me.Prop.target
        ' With range 0 the boxes show the full screen at origin 0,0 and all editing is locked, so
        ' TgWindow is never set and Button11 cannot be pressed.
        If (Me.Prop.range = 0) Then
            ' デスクトップ
            Label14a.Text = "--"
            TextBox11a.Text = ScreenWidth
            TextBox11b.Text = ScreenHeight
            TextBox12a.Text = "0"
            TextBox12b.Text = "0"
            TextBox11a.Enabled = False
            TextBox11b.Enabled = False
            TextBox12a.Enabled = False
            TextBox12b.Enabled = False
            Button11.Enabled = False
            Return
        End If

        ' 指定ウィンドウの取得
        KnWindow = New KnWindow()
        ' TgWindow keeps this handle for Button11_Click, which moves the same window later without
        ' looking it up again.
        TgWindow = KnWindow.get_target(Me.Prop.target)

        ' ウィンドウサイズは最小化されていなければ有効
        If IsIconic(TgWindow) Then
            Label14a.Text = "アイコン"
            TextBox11a.Text = "-"
            TextBox11b.Text = "-"
            TextBox12a.Text = "-"
            TextBox12b.Text = "-"
            TextBox11a.Enabled = False
            TextBox11b.Enabled = False
            TextBox12a.Enabled = False
            TextBox12b.Enabled = False
            Button11.Enabled = False
            Return
        End If

        Label14a.Text = "表示"
        ' GetWindowRect writes into TgRect by reference, so the next lines read the values it just
        ' stored.
        GetWindowRect(TgWindow, TgRect)
        Trace.print(param, "rect - " & TgRect.right.ToString() & " " & TgRect.left.ToString() & " " & TgRect.bottom.ToString() & " " & TgRect.top.ToString())
        ' Width and height are edge differences. For example, left 100 and right 900 give a width
        ' of 800.
        TextBox11a.Text = (TgRect.right - TgRect.left).ToString()
        TextBox11b.Text = (TgRect.bottom - TgRect.top).ToString()
        ' Left and top are screen coordinates of the outer frame and can be slightly negative for
        ' a maximized window, which is why check_12a and check_12b accept down to -8.
        TextBox12a.Text = TgRect.left.ToString()
        TextBox12b.Text = TgRect.top.ToString()
        TextBox11a.Enabled = True
        TextBox11b.Enabled = True
        TextBox12a.Enabled = True
        TextBox12b.Enabled = True
        Button11.Enabled = True
        Return
    End Sub

    Private Sub Button01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button01.Click
        Const param As String = "Button01.Click"

        Trace.print(param, "start")

        ' Closing with OK applies nothing; the window only changes through Button11.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub


    '--------------------------------------------------------------------------------
    ' 指定ウィンドウ／強制変更
    '--------------------------------------------------------------------------------
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Dim width As Integer
        Dim height As Integer
        Dim top As Integer
        Dim left As Integer
        Const param As String = "Button11.Click"

        Trace.print(param, "start")

        ' VB's And does not short-circuit, so all four checks run even after one fails. Each
        ' failure shows its own message and takes focus, so the last failing box ends up focused.
        If check_11a() And check_11b() And check_12a() And check_12b() Then
            width = Integer.Parse(TextBox11a.Text)
            height = Integer.Parse(TextBox11b.Text)
            left = Integer.Parse(TextBox12a.Text)
            top = Integer.Parse(TextBox12b.Text)

            ' MoveWindow takes position before size, so left and top come first here, unlike the
            ' width-first order of the text boxes.
            MoveWindow(TgWindow, left, top, width, height, True)
        End If

        Return
    End Sub


    Private Sub TabPage11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage11.Click

    End Sub

    Private Sub TabPage12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage12.Click

    End Sub

    ''' <summary>
    ''' The check result is discarded here; the call matters only for its message and for putting
    ''' focus back on an invalid box.
    ''' </summary>
    Private Sub TextBox11a_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11a.Leave
        Const param As String = "TextBox11a.Leave"

        Trace.print(param, "start")

        ' 数値チェック
        check_11a()

        Return
    End Sub

    Private Sub TextBox11b_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11b.Leave
        Const param As String = "TextBox11b.Leave"

        Trace.print(param, "start")

        ' 数値チェック
        check_11b()

        Return
    End Sub

    Private Sub TextBox12a_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox12a.Leave
        Const param As String = "TextBox12a.Leave"

        Trace.print(param, "start")

        ' 数値チェック
        check_12a()

        Return
    End Sub

    Private Sub TextBox12b_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox12b.Leave
        Const param As String = "TextBox12b.Leave"

        Trace.print(param, "start")

        ' 数値チェック
        check_12b()

        Return
    End Sub

    Private Function check_11a() As Boolean

        Const param As String = "check_11a"

        Trace.print(param, "start")

        Dim obj As System.Windows.Forms.TextBox = TextBox11a
        Dim int_value As Integer = 0
        ' Allowed width is WinWidthMin through ScreenWidth plus WinWidthMin. On a 1920-pixel
        ' screen, 200 and 2120 pass while 199 and 2121 are rejected, and a non-numeric entry is
        ' rejected before parsing.
        Dim max_value As Integer = ScreenWidth + WinWidthMin
        If Util.is_numeric(obj.Text) Then
            int_value = Integer.Parse(obj.Text)
            If int_value < WinWidthMin Then
                MessageBox.Show("幅:" & WinWidthMin.ToString() & "px以下には変更できません")
                obj.Focus()
                Return False
            End If
            If int_value > max_value Then
                MessageBox.Show("幅:" & max_value.ToString() & "px以上には変更できません")
                obj.Focus()
                Return False
            End If
        Else
            MessageBox.Show("幅: 数値を入力してください")
            obj.Focus()
            Return False
        End If

        Return True
    End Function
    Private Function check_11b() As Boolean
        Const param As String = "check_11b"

        Trace.print(param, "start")

        Dim obj As System.Windows.Forms.TextBox = TextBox11b
        Dim int_value As Integer = 0
        ' Same rule as check_11a for height. On a 1080-pixel screen, values from 200 to 1280 pass.
        Dim max_value As Integer = ScreenHeight + WinHeightMin

        If Util.is_numeric(obj.Text) Then
            int_value = Integer.Parse(obj.Text)
            If int_value < WinHeightMin Then
                MessageBox.Show("高:" & WinHeightMin.ToString() & "px以下には変更できません")
                obj.Focus()
                Return False
            End If
            If int_value > max_value Then
                MessageBox.Show("高:" & max_value.ToString() & "px以上には変更できません")
                obj.Focus()
                Return False
            End If
        Else
            MessageBox.Show("高: 数値を入力してください")
            obj.Focus()
            Return False
        End If

        Return True
    End Function
    Private Function check_12a() As Boolean
        Const param As String = "check_12a"

        Trace.print(param, "start")

        Dim obj As System.Windows.Forms.TextBox = TextBox12a
        Dim int_value As Integer = 0
        ' A left edge is valid from -8 up to ScreenWidth minus WinWidthMin. On a 1920-pixel
        ' screen, -8 and 1720 pass while -9 and 1721 fail, so at least 200 pixels of the window
        ' stay on screen horizontally.
        If Util.is_numeric(obj.Text) Then
            int_value = Integer.Parse(obj.Text)
            If int_value < -8 Then
                MessageBox.Show("左:-9px以下には変更できません")
                obj.Focus()
                Return False
            End If
            If int_value > ScreenWidth - WinWidthMin Then
                MessageBox.Show("左:" & (ScreenWidth - WinWidthMin).ToString() & "px以上には変更できません")
                obj.Focus()
                Return False
            End If
        Else
            MessageBox.Show("左: 数値を入力してください")
            obj.Focus()
            Return False
        End If

        Return True
    End Function
    Private Function check_12b() As Boolean
        Const param As String = "check_12b"

        Trace.print(param, "start")

        Dim obj As System.Windows.Forms.TextBox = TextBox12b
        Dim int_value As Integer = 0
        ' The top edge follows the same rule as check_12a using the height. On a 1080-pixel screen
        ' the range is -8 to 880.
        If Util.is_numeric(obj.Text) Then
            int_value = Integer.Parse(obj.Text)
            If int_value < -8 Then
                MessageBox.Show("上:-9px以下には変更できません")
                obj.Focus()
                Return False
            End If
            If int_value > ScreenHeight - WinHeightMin Then
                MessageBox.Show("上:" & (ScreenHeight - WinHeightMin).ToString() & "px以上には変更できません")
                obj.Focus()
                Return False
            End If
        Else
            MessageBox.Show("上: 数値を入力してください")
            obj.Focus()
            Return False
        End If

        Return True
    End Function


End Class
