Imports System.Drawing
Imports System.IO

''' <summary>
''' Each test sends the run's output to a fresh temp folder, starts the run with Button01 and steps
''' it with Program.Tick. Captures then land in the folder's screen subfolder without waiting on the
''' real timer.
''' </summary>
Public Class RunTests

    <Fact>
    Public Sub RunSavesEachCaptureIntoTheScreenFolder()
        Dim folder As String = Program.NewFolder()
        Program.Run(
            Sub(main)
                main.KnCore.KnProp.count = 1    ' 2 captures
                main.KnCore.KnProp.graphic = 2  ' png
                main.KnCore.KnProp.path = folder
                main.Button01.PerformClick()
                Assert.Equal("中断", main.Button01.Text)
                Assert.False(main.Button02.Enabled)

                ' Twenty ticks is more than two captures need; Tick stops early once the run turns
                ' the timer off.
                Program.Tick(main, 20)

                Dim screenSize As Size = Screen.PrimaryScreen.Bounds.Size
                ' Names carry a four-digit number from 0001, so sorting by name gives capture
                ' order.
                Assert.Equal({"img-0001.png", "img-0002.png"},
                             Directory.GetFiles(Path.Combine(folder, "screen")).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f))
                Using first As Image = Image.FromFile(Path.Combine(folder, "screen", "img-0001.png")),
                      last As Bitmap = New Bitmap(Path.Combine(folder, "screen", "img-0002.png"))
                    Assert.Equal(screenSize, first.Size)
                    Assert.Equal(screenSize, last.Size)
                    Dim shown As Bitmap = CType(main.PictureBox1.Image, Bitmap)
                    Assert.Equal(screenSize, shown.Size)
                    ' Sampling every 41st column and 37th row compares the shown image with the
                    ' last capture without reading every pixel.
                    For y As Integer = 0 To screenSize.Height - 1 Step 37
                        For x As Integer = 0 To screenSize.Width - 1 Step 41
                            Assert.Equal(last.GetPixel(x, y).ToArgb(), shown.GetPixel(x, y).ToArgb())
                        Next
                    Next
                End Using
                Assert.Equal("実行", main.Button01.Text)
                Assert.True(main.Button02.Enabled)
                Assert.True(main.Button03.Enabled)
                Assert.False(main.Timer1.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub StopEndsTheRunPartWay()
        Dim folder As String = Program.NewFolder()
        Program.Run(
            Sub(main)
                main.KnCore.KnProp.count = 3    ' 10 captures
                main.KnCore.KnProp.path = folder
                main.Button01.PerformClick()
                Program.Tick(main, 6)           ' one capture, half of the next cycle
                main.Button01.PerformClick()    ' 中断

                Assert.Equal("実行", main.Button01.Text)
                Assert.False(main.Timer1.Enabled)
                ' Tick returns at once while the timer is off, so these ticks call nothing. The
                ' file check then sees only what was taken before the stop.
                Program.Tick(main, 20)
                ' With graphic left at its default, the capture is a .bmp.
                Assert.Equal({Path.Combine(folder, "screen", "img-0001.bmp")},
                             Directory.GetFiles(Path.Combine(folder, "screen")))
            End Sub)
    End Sub

    <Fact>
    Public Sub ClosingTheMainWindowStopsTheRun()
        Dim folder As String = Program.NewFolder()
        Program.Run(
            Sub(main)
                main.KnCore.KnProp.count = 3
                main.KnCore.KnProp.path = folder
                main.Button01.PerformClick()
                Program.Tick(main, 2)
                ' Core and timer are taken before Close so they can still be checked after the
                ' form is gone.
                Dim core As app.KnCore = main.KnCore
                Dim timer As Timer = main.Timer1

                main.Close()

                Assert.Equal(0, core.ExecState)
                Assert.False(timer.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub DateNamesHoldTheDateAndTime()
        Dim folder As String = Program.NewFolder()
        Program.Run(
            Sub(main)
                main.KnCore.KnProp.name = "1"   ' 日時
                main.KnCore.KnProp.path = folder
                ' The bounds use the same yyyyMMddHHmmss form as the file name, so InRange's
                ' string comparison orders them as times.
                Dim before As String = Now.ToString("yyyyMMddHHmmss")
                main.Button01.PerformClick()
                Program.Tick(main, 4)
                Dim after As String = Now.ToString("yyyyMMddHHmmss")

                ' With the default count of one capture, four ticks must leave exactly one file.
                Dim name As String = Path.GetFileName(Directory.GetFiles(Path.Combine(folder, "screen")).Single())
                Assert.Matches("^img-[0-9]{14}\.bmp$", name)
                ' Characters 4 to 17 are what follows the "img-" prefix.
                Assert.InRange(name.Substring(4, 14), before, after)
            End Sub)
    End Sub

    <Fact>
    Public Sub TargetWindowThatIsNotThereDoesNotStart()
        Program.Run(
            Sub(main)
                main.KnCore.KnProp.range = 1    ' 指定ウィンドウ, 全体: no window has that text
                main.Button01.PerformClick()

                ' The refusal shows exactly one message box, which Program closes and records, and
                ' the run never starts.
                Assert.Equal({main.KnCore.Message_01_1001}, Program.Messages)
                Assert.Equal("実行", main.Button01.Text)
                Assert.False(main.Timer1.Enabled)
            End Sub)
    End Sub

End Class
