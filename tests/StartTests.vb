''' <summary>
''' Checks the main window as it first shows: title, button text, and the labels built from the
''' default KnProp values.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartShowsTheMainWindow()
        Program.Run(
            Sub(main)
                Assert.True(main.Visible)
                Assert.Equal("影縫い", main.Text)
                Assert.Equal("実行", main.Button01.Text)
                Assert.Equal("全体", main.Label21.Text)
                Assert.Equal("000/001", main.Label22.Text)
                Assert.Equal("0/2", main.Label23.Text)
            End Sub)
    End Sub

End Class
