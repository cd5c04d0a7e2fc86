''' <summary>
''' A settings dialog loads option lists and current values from the KnProperty held by the owner
''' form's KnCore, and the user edits them through combo boxes and a folder path. Values are written
''' back only when Button01 is pressed. Every selection change reruns formalize, which disables and
''' forces dependent choices and clamps count and size to limits read from a PgnLicense instance,
''' showing a message whenever it overrides a choice. listProcess rebuilds ComboBox12 from
''' Prop.target_text followed by the open windows, then reselects a remembered entry by exact text.
''' The owner must be a Form01 before the form loads, because Load casts Owner to reach KnCore.
''' </summary>
Public Class Form11
    ''' <summary>
    ''' Texts shown by formalize just before it changes a choice: 1001 for interval index 0 under
    ''' tech 1 or 2, 1002 for count over kn_loop_kagenui, 1003 for count above index 0 under tech 2,
    ''' 1006 for size over kn_size_kagenui, 1008 for count over kn_loop_max.
    ''' </summary>
    Public Message_02_1001 As String = "術(方式):影縫い/鎌鼬 の場合、間隔は４秒以上に設定する必要があります。"
    Public Message_02_1002 As String = "術(方式):影縫い の場合、現在のソフトのセッティング状態では処理回数に制限がかかっています。" & vbCrLf & "選択(利用)する場合は別途リリースされている 制限解除ソフト を準備願います。"
    Public Message_02_1003 As String = "術(方式):鎌鼬 の場合、処理回数は１回のみとなります。" & vbCrLf & "この回数制限は別途リリースされている 制限解除ソフト を用いても解除されません。"
    Public Message_02_1006 As String = "術(方式):影縫い/鎌鼬 の場合、現在のソフトのセッティング状態では保存縮小率に制限がかかっています。" & vbCrLf & "選択(利用)する場合は別途リリースされている 制限解除ソフト を準備願います。"
    Public Message_02_1008 As String = "現在のソフトのセッティング状態では選択できません。" & vbCrLf & "選択(利用)する場合は別途リリースされている 制限解除ソフト を準備願います。"

    Private Trace As PgnLib.PgnTracer
    Private Prop As KnProperty
    Private PgnLicense As PgnLib.PgnLicense

    Private MyParent As System.Windows.Forms.Form
    Private KnCore As KnCore

    Private Sub Form11_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' MyParent is set only here, so the lists are filled on the first Load alone; if the same
        ' instance is shown again, the lists are kept and only the selections below are refreshed
        ' from Prop.
        If MyParent Is Nothing Then
            MyParent = Me.Owner
            KnCore = CType(Me.Owner, Form01).KnCore
            Trace = KnCore.Trace

            Prop = KnCore.KnProp

            PgnLicense = New PgnLib.PgnLicense

            ComboBox11.Items.Clear()
            For Each txt In Prop.range_text
                ComboBox11.Items.Add(txt)
            Next
            ComboBox13.Items.Clear()
            For Each txt In Prop.count_text
                ComboBox13.Items.Add(txt)
            Next
            ComboBox14.Items.Clear()
            For Each txt In Prop.interval_text
                ComboBox14.Items.Add(txt)
            Next
            ComboBox15.Items.Clear()
            For Each txt In Prop.action_text
                ComboBox15.Items.Add(txt)
            Next
            ComboBox16.Items.Clear()
            For Each txt In Prop.tech_text
                ComboBox16.Items.Add(txt)
            Next
            ComboBox17.Items.Clear()
            For Each txt In Prop.disp_text
                ComboBox17.Items.Add(txt)
            Next
            ComboBox21.Items.Clear()
            For Each txt In Prop.graphic_text
                ComboBox21.Items.Add(txt)
            Next
            ComboBox22.Items.Clear()
            For Each txt In Prop.name_text
                ComboBox22.Items.Add(txt)
            Next
            ComboBox23.Items.Clear()
            For Each txt In Prop.size_text
                ComboBox23.Items.Add(txt)
            Next
        End If

        Const id As String = "Form11.Load"
        Trace.print(id, "start")

        ' Each SelectedIndex assignment raises its change handler, so formalize runs after every
        ' one of these with the rest only partly loaded; the final pass sees all values. Each
        ' stored value must be a valid index into the list filled above, or the assignment throws.
        ComboBox11.SelectedIndex = Prop.range
        ComboBox13.SelectedIndex = Prop.count
        ComboBox14.SelectedIndex = Prop.interval
        ComboBox15.SelectedIndex = Prop.action
        ComboBox16.SelectedIndex = Prop.tech
        ComboBox17.SelectedIndex = Prop.disp
        ComboBox21.SelectedIndex = Prop.graphic
        ' Prop.name holds the index as text, e.g. "2", converted here and converted back in
        ' Button01_Click.
        ComboBox22.SelectedIndex = CType(Prop.name, Integer)
        ComboBox23.SelectedIndex = Prop.size
        TextBox24.Text = Prop.path

        'Combobox12の再設定
        listProcess(ComboBox12, Prop.target)

        '表示状態を整える
        formalize()

    End Sub

    ''' <summary>
    ''' All nine change handlers only trace and rerun formalize, so any change reapplies every rule.
    ''' When formalize itself sets a SelectedIndex, these handlers run formalize again nested; that
    ''' ends because the inner pass finds the values already within limits.
    ''' </summary>
    Private Sub ComboBox11_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox11.SelectedIndexChanged
        Const id As String = "ComboBox11.Changed"
        Trace.print(id, "start")

        '表示状態を整える
        formalize()
    End Sub

    Private Sub ComboBox12_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox12.SelectedIndexChanged
        Const id As String = "ComboBox12.Changed"
        Trace.print(id, "start")

        '表示状態を整える
        formalize()
    End Sub

    Private Sub ComboBox13_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox13.SelectedIndexChanged
        Const id As String = "ComboBox13.Changed"
        Trace.print(id, "start")

        '表示状態を整える
        formalize()
    End Sub

    Private Sub ComboBox14_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox14.SelectedIndexChanged
        Const id As String = "ComboBox14.Changed"
        Trace.print(id, "start")

        '表示状態を整える
        formalize()
    End Sub

    Private Sub ComboBox15_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox15.SelectedIndexChanged
        Const id As String = "ComboBox15.Changed"
        Trace.print(id, "start")

        '表示状態を整える
        formalize()
    End Sub

    Private Sub ComboBox16_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox16.SelectedIndexChanged
        Const id As String = "ComboBox16.Changed"
        Trace.print(id, "start")

        '表示状態を整える
        formalize()
    End Sub

    Private Sub ComboBox17_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox17.SelectedIndexChanged
        Const id As String = "ComboBox17.Changed"
        Trace.print(id, "start")

        '表示状態を整える
        formalize()
    End Sub

    Private Sub ComboBox21_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox21.SelectedIndexChanged
        Const id As String = "ComboBox21.Changed"
        Trace.print(id, "start")

        '表示状態を整える
        formalize()
    End Sub

    Private Sub ComboBox22_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox22.SelectedIndexChanged
        Const id As String = "ComboBox22.Changed"
        Trace.print(id, "start")

        '表示状態を整える
        formalize()
    End Sub

    Private Sub ComboBox23_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox23.SelectedIndexChanged
        Const id As String = "ComboBox23.Changed"
        Trace.print(id, "start")

        '表示状態を整える
        formalize()
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Const id As String = "Button12.Click"
        Trace.print(id, "start")

        '現在選択している文字列(ウィンドウ名)を取り置きする
        Dim target As String = ComboBox12.Text

        'Combobox12の再設定
        listProcess(ComboBox12, target)

    End Sub

    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        Const id As String = "Button24.Click"
        Trace.print(id, "start")

        FolderDialog11.Description = "保存先選択"
        ' The dialog tree starts at the desktop; the chosen path only reaches Prop.path when
        ' Button01 is pressed.
        FolderDialog11.RootFolder = Environment.SpecialFolder.Desktop

        '［フォルダ]ボタンをクリック、OK 時、[ファイル名]受け皿にフルパスをセットする
        If FolderDialog11.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            TextBox24.Text = FolderDialog11.SelectedPath
        End If
    End Sub

    Private Sub Button01_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button01.Click
        Const id As String = "Button01.Click"
        Trace.print(id, "start")

        Dim process_this As System.Diagnostics.Process = System.Diagnostics.Process.GetCurrentProcess()
        ' Built in the same "ProcessName : MainWindowTitle" form as listProcess uses, so Equals
        ' can match this application's own entry.
        Dim this_process As String = process_this.ProcessName & " : " & process_this.MainWindowTitle

        '範囲選択で[指定]して、指定ウィンドウの選択が空白の場合、本アプリを割り当てる
        If (ComboBox11.SelectedIndex = 1) Then
            With ComboBox12
                If (.SelectedIndex = 0) Then
                    Dim i As Integer
                    For i = 0 To .Items.Count - 1
                        Trace.print(id, "[" & i.ToString() & "] " & .Items(i).ToString())
                        If (.Items(i).Equals(this_process)) Then
                            .SelectedIndex = i
                        End If
                    Next i
                End If
            End With
        End If

        ' Prop is written only here; closing through Button02 discards every change, and the next
        ' Load restores the choices from Prop.
        Prop.range = ComboBox11.SelectedIndex
        Prop.count = ComboBox13.SelectedIndex
        Prop.interval = ComboBox14.SelectedIndex
        Prop.action = ComboBox15.SelectedIndex
        Prop.tech = ComboBox16.SelectedIndex
        Prop.disp = ComboBox17.SelectedIndex
        Prop.graphic = ComboBox21.SelectedIndex
        Prop.name = CType(ComboBox22.SelectedIndex, String)
        Prop.size = ComboBox23.SelectedIndex
        Prop.path = TextBox24.Text

        ' Stored as text, not index, because the window list differs each time it is rebuilt.
        Prop.target = ComboBox12.Text

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Button02_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button02.Click
        Const id As String = "Button02.Click"
        Trace.print(id, "start")

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub listProcess(ByRef combo As ComboBox, ByRef target As String)
        Const id As String = "listProcess"
        Trace.print(id, "start - target=" & target)

        ' Fixed entries from target_text come first, so index 0 is always the first of them;
        ' target_text must not be empty, or setting index 0 below throws.
        combo.Items.Clear()
        For Each txt In Prop.target_text
            combo.Items.Add(txt)
        Next

        For Each p As System.Diagnostics.Process In System.Diagnostics.Process.GetProcesses()
            ' Processes without a main window handle are skipped, so only windows that can be
            ' chosen are listed.
            If Not (p.MainWindowHandle.Equals(IntPtr.Zero)) Then
                Dim windowtitle As String = p.ProcessName & " : " & p.MainWindowTitle
                combo.Items.Add(windowtitle)
            End If
        Next

        ' Index 0 is the default; an exact text match then overrides it, the last match winning.
        ' Each assignment raises ComboBox12's change handler and therefore formalize.
        combo.SelectedIndex = 0
        Dim i As Integer
        For i = 0 To combo.Items.Count - 1
            Trace.print(id, "[" & i.ToString() & "] " & combo.Items(i).ToString())
            If (combo.Items(i).Equals(target)) Then
                combo.SelectedIndex = i
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Rules run in a fixed order: range first, then tech, then the general count cap last, so the
    ''' cap applies even after a tech clamp. Example: tech 1, count index 5, kn_loop_kagenui 2 shows
    ''' 1002 and sets 2; if kn_loop_max is 1, 1008 then sets 1.
    ''' </summary>
    Private Sub formalize()
        Const id As String = "formalize"
        Trace.print(id, "start")

        '範囲選択で[しない]の場合、指定ウィンドウを選択せず、アクティブウィンドウとする
        If ComboBox11.SelectedIndex = 0 Then
            ' Forcing tech to 0 here means the tech branches below are skipped for range index 0;
            ' size is forced to index 4, which size_text must contain.
            ComboBox12.SelectedIndex = 0
            ComboBox12.Enabled = False
            ComboBox15.SelectedIndex = 0
            ComboBox15.Enabled = False
            ComboBox16.SelectedIndex = 0
            ComboBox16.Enabled = False
            ComboBox23.SelectedIndex = 4
            ComboBox23.Enabled = False
            Button12.Enabled = False
        Else
            ComboBox12.Enabled = True
            ComboBox15.Enabled = True
            ComboBox16.Enabled = True
            ComboBox23.Enabled = True
            Button12.Enabled = True
        End If

        If ComboBox16.SelectedIndex = 1 Then
            '影縫いの場合
            ComboBox17.SelectedIndex = 0
            ComboBox17.Enabled = False
            ComboBox22.SelectedIndex = 0
            ComboBox22.Enabled = False
            'インターバル時間をチェックし、設定変更
            If ComboBox14.SelectedIndex = 0 Then
                MessageBox.Show(Message_02_1001)
                ComboBox14.SelectedIndex = 1
            End If
            '取得回数に制限をかける
            If ComboBox13.SelectedIndex > PgnLicense.kn_loop_kagenui Then
                MessageBox.Show(Message_02_1002)
                ComboBox13.SelectedIndex = PgnLicense.kn_loop_kagenui
            End If
            '保存縮小率に制限をかける
            If ComboBox23.SelectedIndex > PgnLicense.kn_size_kagenui Then
                MessageBox.Show(Message_02_1006)
                ComboBox23.SelectedIndex = PgnLicense.kn_size_kagenui
            End If
        ElseIf ComboBox16.SelectedIndex = 2 Then
            '鎌鼬の場合
            ComboBox17.SelectedIndex = 0
            ' Tech 2 locks only disp and leaves name selectable.
            ComboBox17.Enabled = False
            ComboBox22.Enabled = True
            'インターバル時間をチェックし、設定変更
            If ComboBox14.SelectedIndex = 0 Then
                MessageBox.Show(Message_02_1001)
                ComboBox14.SelectedIndex = 1
            End If
            '取得回数に制限をかける
            If ComboBox13.SelectedIndex > 0 Then
                MessageBox.Show(Message_02_1003)
                ComboBox13.SelectedIndex = 0
            End If
            '保存縮小率に制限をかける
            If ComboBox23.SelectedIndex > PgnLicense.kn_size_kagenui Then
                MessageBox.Show(Message_02_1006)
                ComboBox23.SelectedIndex = PgnLicense.kn_size_kagenui
            End If
        Else
            ' Other tech values unlock disp and name but keep whatever index was forced earlier.
            ComboBox17.Enabled = True
            ComboBox22.Enabled = True
        End If

        '取得回数に制限をかける
        If ComboBox13.SelectedIndex > PgnLicense.kn_loop_max Then
            MessageBox.Show(Message_02_1008)
            ComboBox13.SelectedIndex = PgnLicense.kn_loop_max
        End If
    End Sub
End Class
