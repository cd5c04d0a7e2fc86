''' <summary>
''' Drives the 設定 dialog. OpenSettings queues the action with WhenIdle and then clicks Button02, so
''' the action runs once the modal dialog's own loop is idle. Each action ends with 確定 (Button01) or
''' キャンセル (Button02) so that ShowDialog returns. Results are read from the KnProperty the dialog
''' opens on and writes on 確定, and from the main window's labels that follow it. Several tests
''' preset stored values so the dialog opens in a given state, then change one combo box and check
''' how the others were forced or capped and which messages appeared.
''' </summary>
Public Class SettingsTests

    ' Opens 設定 from the main window and runs the action inside the dialog.
    Private Shared Sub OpenSettings(ByVal main As app.Form01, ByVal action As Action(Of app.Form11))
        ' The handler must be registered before the click, because PerformClick blocks inside
        ' ShowDialog; the next idle after that is inside the dialog.
        Program.WhenIdle(Sub() action(CType(main.KnCore.SubForm1, app.Form11)))
        main.Button02.PerformClick()
    End Sub

    <Fact>
    Public Sub OkStoresEveryChoiceAndTheLabelsFollow()
        Dim folder As String = Program.NewFolder()
        Program.Run(
            Sub(main)
                Dim prop As app.KnProperty = main.KnCore.KnProp
                OpenSettings(main,
                    Sub(settings)
                        ' Each combo box lists the property's text entries in the same order, so
                        ' an index stored in KnProp names the same entry in the dialog.
                        Assert.Equal(prop.range_text, settings.ComboBox11.Items.Cast(Of String)())
                        Assert.Equal(prop.target_text, settings.ComboBox12.Items.Cast(Of String)())
                        Assert.Equal(prop.count_text, settings.ComboBox13.Items.Cast(Of String)())
                        Assert.Equal(prop.interval_text, settings.ComboBox14.Items.Cast(Of String)())
                        Assert.Equal(prop.action_text, settings.ComboBox15.Items.Cast(Of String)())
                        Assert.Equal(prop.tech_text, settings.ComboBox16.Items.Cast(Of String)())
                        Assert.Equal(prop.disp_text, settings.ComboBox17.Items.Cast(Of String)())
                        Assert.Equal(prop.graphic_text, settings.ComboBox21.Items.Cast(Of String)())
                        Assert.Equal(prop.name_text, settings.ComboBox22.Items.Cast(Of String)())
                        Assert.Equal(prop.size_text, settings.ComboBox23.Items.Cast(Of String)())
                        settings.ComboBox13.SelectedIndex = 3   ' 10
                        settings.ComboBox14.SelectedIndex = 2   ' 8
                        settings.ComboBox17.SelectedIndex = 1   ' 制御無し
                        settings.ComboBox21.SelectedIndex = 2   ' png
                        settings.ComboBox22.SelectedIndex = 1   ' 日時
                        settings.TextBox24.Text = folder
                        settings.Button01.PerformClick()        ' 確定
                    End Sub)

                ' Choices not made here keep index 0, and size reads 4, the index the whole-screen
                ' range forces in WholeScreenForcesAndDisablesTheWindowChoices.
                Assert.Equal({0, 3, 2, 0, 0, 1, 2, 4}, {prop.range, prop.count, prop.interval, prop.action, prop.tech, prop.disp, prop.graphic, prop.size})
                ' name is stored as text, so index 1 (日時) becomes "1".
                Assert.Equal("1", prop.name)
                Assert.Equal(folder, prop.path)
                Assert.Equal("全体", prop.target)
                Assert.Equal("全体", main.Label21.Text)
                ' Label22 shows done over total, three digits each: count index 3 gives 10, hence
                ' 000/010.
                Assert.Equal("000/010", main.Label22.Text)
                ' Interval index 2 gives 8, shown after a 0 as 0/8.
                Assert.Equal("0/8", main.Label23.Text)
                Assert.Equal("無し", main.Label24.Text)
                Assert.Equal("通常", main.Label25.Text)
                Dim size As Drawing.Size = Screen.PrimaryScreen.Bounds.Size
                ' Label31 shows capture width and height in four digits each; for the whole screen
                ' that is the primary screen size.
                Assert.Equal(size.Width.ToString("D4") & "/" & size.Height.ToString("D4"), main.Label31.Text)
                Assert.Empty(Program.Messages)
            End Sub)
    End Sub

    <Fact>
    Public Sub CancelKeepsTheStoredValues()
        Program.Run(
            Sub(main)
                main.KnCore.KnProp.count = 3
                OpenSettings(main,
                    Sub(settings)
                        ' The dialog opens on the stored count.
                        Assert.Equal(3, settings.ComboBox13.SelectedIndex)
                        settings.ComboBox13.SelectedIndex = 1
                        settings.ComboBox21.SelectedIndex = 1
                        settings.Button02.PerformClick()        ' キャンセル
                    End Sub)
                ' Cancel writes nothing back: count stays 3 and graphic keeps its default 0.
                Assert.Equal(3, main.KnCore.KnProp.count)
                Assert.Equal(0, main.KnCore.KnProp.graphic)

                OpenSettings(main,
                    Sub(settings)
                        ' On reopening, the stored values show again, so choices made before the
                        ' cancel are gone from the dialog too.
                        Assert.Equal(3, settings.ComboBox13.SelectedIndex)
                        Assert.Equal(0, settings.ComboBox21.SelectedIndex)
                        settings.Button02.PerformClick()
                    End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub WholeScreenForcesAndDisablesTheWindowChoices()
        Program.Run(
            Sub(main)
                Dim prop As app.KnProperty = main.KnCore.KnProp
                ' A window range with values that choosing the whole screen must override.
                prop.range = 1
                prop.action = 2
                prop.size = 0
                OpenSettings(main,
                    Sub(settings)
                        Assert.True(settings.ComboBox15.Enabled)
                        settings.ComboBox11.SelectedIndex = 0   ' 画面全体
                        ' Choosing 画面全体 resets target, action and tech to index 0 and size to
                        ' index 4, and greys them out along with 更新.
                        Assert.Equal({0, 0, 0, 4}, {settings.ComboBox12.SelectedIndex, settings.ComboBox15.SelectedIndex, settings.ComboBox16.SelectedIndex, settings.ComboBox23.SelectedIndex})
                        Assert.False(settings.ComboBox12.Enabled Or settings.ComboBox15.Enabled Or settings.ComboBox16.Enabled Or settings.ComboBox23.Enabled Or settings.Button12.Enabled)
                        settings.Button02.PerformClick()
                    End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub KagenuiForcesItsSettingsAndCapsCountAndSize()
        Program.Run(
            Sub(main)
                Dim prop As app.KnProperty = main.KnCore.KnProp
                prop.range = 1
                prop.count = 3
                prop.disp = 1
                prop.name = "1"
                prop.size = 4
                OpenSettings(main,
                    Sub(settings)
                        ' Choosing 影縫い sets disp and name to 0 and interval to 1, cuts count from
                        ' 3 to 1 and cuts size from 4 to 1.
                        settings.ComboBox16.SelectedIndex = 1   ' 影縫い
                        Assert.Equal({0, 0, 1, 1, 1}, {settings.ComboBox17.SelectedIndex, settings.ComboBox22.SelectedIndex, settings.ComboBox14.SelectedIndex, settings.ComboBox13.SelectedIndex, settings.ComboBox23.SelectedIndex})
                        Assert.False(settings.ComboBox17.Enabled Or settings.ComboBox22.Enabled)
                        ' Exactly three warnings appear, in this order.
                        Assert.Equal({settings.Message_02_1001, settings.Message_02_1002, settings.Message_02_1006}, Program.Messages)
                        settings.Button02.PerformClick()
                    End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub KamaitachiAllowsOneCountOnly()
        Program.Run(
            Sub(main)
                Dim prop As app.KnProperty = main.KnCore.KnProp
                prop.range = 1
                prop.count = 1
                prop.interval = 2
                prop.disp = 1
                prop.name = "1"
                OpenSettings(main,
                    Sub(settings)
                        ' Size is set to 1 first, so choosing 鎌鼬 has no size to change; count is
                        ' then cut from 1 to 0, while interval 2 and name 1 are kept.
                        settings.ComboBox23.SelectedIndex = 1
                        settings.ComboBox16.SelectedIndex = 2   ' 鎌鼬
                        Assert.Equal({0, 1, 0, 2}, {settings.ComboBox17.SelectedIndex, settings.ComboBox22.SelectedIndex, settings.ComboBox13.SelectedIndex, settings.ComboBox14.SelectedIndex})
                        Assert.False(settings.ComboBox17.Enabled)
                        Assert.True(settings.ComboBox22.Enabled)
                        ' Only one warning appears.
                        Assert.Equal({settings.Message_02_1003}, Program.Messages)
                        settings.Button02.PerformClick()
                    End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub EveryMethodRefuses800Captures()
        Program.Run(
            Sub(main)
                OpenSettings(main,
                    Sub(settings)
                        ' Index 5 (800) is refused whatever the method: the box drops back to 4
                        ' and one message is shown.
                        settings.ComboBox13.SelectedIndex = 5   ' 800
                        Assert.Equal(4, settings.ComboBox13.SelectedIndex)
                        Assert.Equal({settings.Message_02_1008}, Program.Messages)
                        settings.Button02.PerformClick()
                    End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub UpdateRebuildsTheWindowListKeepingTheChoiceStillThere()
        Program.Run(
            Sub(main)
                main.KnCore.KnProp.range = 1
                OpenSettings(main,
                    Sub(settings)
                        ' An entry that no running window has is added and chosen, so the rebuild
                        ' has something to drop.
                        settings.ComboBox12.SelectedIndex = settings.ComboBox12.Items.Add("gone : window")
                        settings.Button12.PerformClick()        ' 更新
                        ' The added entry is gone after 更新; with only 全体 left in this run, it
                        ' becomes the choice.
                        Assert.Equal({"全体"}, settings.ComboBox12.Items.Cast(Of String)())
                        Assert.Equal("全体", settings.ComboBox12.Text)
                        settings.Button02.PerformClick()
                    End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub ChooseFolderPutsTheChosenFolderIntoThePath()
        Program.Run(
            Sub(main)
                OpenSettings(main,
                    Sub(settings)
                        ' A new folder goes in first, so the later check shows the choice replaced
                        ' it.
                        settings.TextBox24.Text = Program.NewFolder()
                        ' Queued before the click, so it runs inside the folder dialog's loop. It
                        ' takes the newest open form as that dialog, selects the tree's root and
                        ' clicks OK.
                        Program.WhenIdle(
                            Sub()
                                Dim dialog As Form = Application.OpenForms.Cast(Of Form)().Last()
                                Dim tree As TreeView = dialog.Controls.OfType(Of TreeView)().Single()
                                tree.SelectedNode = tree.Nodes(0)   ' the desktop, the root
                                dialog.Controls.OfType(Of Button)().Single(Function(b) b.Text = "OK").PerformClick()
                            End Sub)
                        settings.Button24.PerformClick()        ' 選択
                        Assert.Equal("保存先選択", settings.FolderDialog11.Description)
                        ' The root is the desktop, so the desktop's path lands in TextBox24.
                        Assert.Equal(Environment.GetFolderPath(Environment.SpecialFolder.Desktop), settings.TextBox24.Text)
                        settings.Button02.PerformClick()
                    End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub OkWithNoWindowChosenTakesTheProgramsOwnEntry()
        Program.Run(
            Sub(main)
                Dim own As Process = Process.GetCurrentProcess()
                ' Built in the "name : title" form that the window list's entries use.
                Dim entry As String = own.ProcessName & " : " & own.MainWindowTitle
                OpenSettings(main,
                    Sub(settings)
                        settings.ComboBox11.SelectedIndex = 1   ' 指定ウィンドウ
                        ' Added but not selected: on 確定 the test expects this entry to be stored
                        ' as the target.
                        settings.ComboBox12.Items.Add(entry)
                        settings.Button01.PerformClick()
                    End Sub)
                Assert.Equal(1, main.KnCore.KnProp.range)
                Assert.Equal(entry, main.KnCore.KnProp.target)
                Assert.Equal(entry, main.Label21.Text)
                ' Label31 reads zeros for this target, in the same four-digit form as for the
                ' whole screen.
                Assert.Equal("0000/0000", main.Label31.Text)
            End Sub)
    End Sub

End Class
