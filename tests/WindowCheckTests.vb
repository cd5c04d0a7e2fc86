''' <summary>
''' Drives the 確認 dialog. OpenCheck queues the action with WhenIdle and then clicks Button03, whose
''' ShowDialog blocks until the action closes the dialog with 閉じる. Both ranges are covered. For the
''' whole screen, the size and position boxes show the screen and are locked. For a target window,
''' the boxes are open, and 強制変更 (Button11) checks each against limits derived from the primary
''' screen size. A box that fails shows its own message, which Program records.
''' </summary>
Public Class WindowCheckTests

    ' Opens 確認 from the main window and runs the action inside the dialog.
    Private Shared Sub OpenCheck(ByVal main As app.Form01, ByVal action As Action(Of app.Form12))
        Program.WhenIdle(Sub() action(CType(main.KnCore.SubForm2, app.Form12)))
        main.Button03.PerformClick()
    End Sub

    <Fact>
    Public Sub WholeScreenShowsTheScreenWithEveryFieldLocked()
        Dim size As Drawing.Size = Screen.PrimaryScreen.Bounds.Size
        Program.Run(
            Sub(main)
                OpenCheck(main,
                    Sub(check)
                        Assert.Equal("全体", check.Label13a.Text)
                        Assert.Equal("--", check.Label14a.Text)
                        ' Width and height are the screen size and left and top are 0, all without
                        ' the padding Label31 uses.
                        Assert.Equal({size.Width.ToString(), size.Height.ToString(), "0", "0"}, {check.TextBox11a.Text, check.TextBox11b.Text, check.TextBox12a.Text, check.TextBox12b.Text})
                        Assert.False(check.TextBox11a.Enabled Or check.TextBox11b.Enabled Or check.TextBox12a.Enabled Or check.TextBox12b.Enabled Or check.Button11.Enabled)
                        check.Button01.PerformClick()           ' 閉じる
                    End Sub)
                ' 閉じる ends the dialog with OK, and Label31 then shows the same size padded to four
                ' digits.
                Assert.Equal(DialogResult.OK, main.KnCore.SubForm2.DialogResult)
                Assert.Equal(size.Width.ToString("D4") & "/" & size.Height.ToString("D4"), main.Label31.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub TargetWindowShowsWhatTheWindowLookupFinds()
        Program.Run(
            Sub(main)
                main.KnCore.KnProp.range = 1
                OpenCheck(main,
                    Sub(check)
                        Assert.Equal("全体", check.Label13a.Text)
                        Assert.Equal("表示", check.Label14a.Text)
                        ' The target text 全体 names no open window, so every box reads 0.
                        Assert.Equal({"0", "0", "0", "0"}, {check.TextBox11a.Text, check.TextBox11b.Text, check.TextBox12a.Text, check.TextBox12b.Text})
                        Assert.True(check.TextBox11a.Enabled And check.TextBox11b.Enabled And check.TextBox12a.Enabled And check.TextBox12b.Enabled And check.Button11.Enabled)
                        check.Button01.PerformClick()
                    End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub ForceChangeChecksEveryField()
        Dim w As Integer = Screen.PrimaryScreen.Bounds.Width
        Dim h As Integer = Screen.PrimaryScreen.Bounds.Height
        Program.Run(
            Sub(main)
                main.KnCore.KnProp.range = 1
                OpenCheck(main,
                    Sub(check)
                        Dim force =
                            Function(width As String, height As String, left As String, top As String) As String()
                                check.TextBox11a.Text = width
                                check.TextBox11b.Text = height
                                check.TextBox12a.Text = left
                                check.TextBox12b.Text = top
                                ' Clearing before each click makes each call return only that
                                ' attempt's warnings.
                                Program.Messages.Clear()
                                check.Button11.PerformClick()   ' 強制変更
                                ' each check that fails puts the focus into its box, and leaving a
                                ' box runs its check again, so a message may come more than once
                                Return Program.Messages.Distinct().ToArray()
                            End Function
                        ' None of these (letters, empty, a decimal or an exponent) parse as an
                        ' integer, so each box gives its 数値 message.
                        Assert.Equal({"幅: 数値を入力してください", "高: 数値を入力してください", "左: 数値を入力してください", "上: 数値を入力してください"},
                                     force("a", "", "1.5", "1e3"))
                        ' 199 is refused for width and height and -9 for left and top; 200 and -8
                        ' pass, as the empty results below show.
                        Assert.Equal({"幅:200px以下には変更できません", "高:200px以下には変更できません", "左:-9px以下には変更できません", "上:-9px以下には変更できません"},
                                     force("199", "199", "-9", "-9"))
                        ' Upper limits follow the screen: up to screen plus 200 for width and
                        ' height, and up to screen minus 200 for left and top. On a 1920-wide
                        ' screen, width 2121 and left 1721 are refused, while 2120 and 1720 pass.
                        Assert.Equal({"幅:" & (w + 200) & "px以上には変更できません", "高:" & (h + 200) & "px以上には変更できません", "左:" & (w - 200) & "px以上には変更できません", "上:" & (h - 200) & "px以上には変更できません"},
                                     force(CStr(w + 201), CStr(h + 201), CStr(w - 199), CStr(h - 199)))
                        ' The boundary values themselves pass, tried as low width with high height
                        ' and the other way round, so no message comes.
                        Assert.Empty(force("200", CStr(h + 200), "-8", CStr(h - 200)))
                        Assert.Empty(force(CStr(w + 200), "200", CStr(w - 200), "-8"))
                        check.Button01.PerformClick()
                    End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub LeavingAFieldRunsItsCheck()
        Program.Run(
            Sub(main)
                main.KnCore.KnProp.range = 1
                OpenCheck(main,
                    Sub(check)
                        check.TextBox11a.Text = "200"
                        check.TextBox11b.Text = "200"
                        ' Focus enters TextBox12b before the bad text goes in, then leaves it for
                        ' TextBox11a, so only leaving the box runs its check, without 強制変更.
                        check.TextBox12b.Focus()
                        check.TextBox12b.Text = "x"
                        Program.Messages.Clear()
                        check.TextBox11a.Focus()
                        ' Only the box that was left is checked, so 上 alone is reported.
                        Assert.Equal({"上: 数値を入力してください"}, Program.Messages)
                        check.Button01.PerformClick()
                    End Sub)
            End Sub)
    End Sub

End Class
