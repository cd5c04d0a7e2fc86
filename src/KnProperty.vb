' Holds the chosen option for each capture setting alongside tables of display labels and runtime
' values. text() and data() map the selections through those tables into two 12-slot arrays with
' the same layout. Slots 0-6 hold capture settings, slot 7 is an empty string, and slots 8-11 hold
' output settings. Any index outside its table's bounds makes the lookup throw
' IndexOutOfRangeException.
Imports System.Drawing.Imaging

Public Class KnProperty

    ''' <summary>
    ''' Except for target and path, these fields are used as zero-based positions into the *_text
    ''' and *_data arrays with the same prefix. target and path are copied into the results as text.
    ''' </summary>
    Public range As Integer
    Public target As String
    Public count As Integer
    Public interval As Integer
    Public action As Integer
    Public tech As Integer
    Public disp As Integer

    Public graphic As Integer
    Public name As String
    Public size As Integer
    Public path As String

    Public range_text() As String = {"画面全体", "指定ウィンドウ"}
    Public target_text() As String = {"全体"}
    Public count_text() As String = {"1", "2", "4", "10", "100", "800"}
    Public interval_text() As String = {"2", "4", "8"}
    Public action_text() As String = {"無し", "→", "←", "↑", "↓", "PGUP", "PGDN"}
    Public tech_text() As String = {"通常", "影縫い", "鎌鼬"}
    Public disp_text() As String = {"キャプチャ時以外は最前面", "制御無し"}

    Public graphic_text() As String = {"bmp", "jpg", "png"}
    Public name_text() As String = {"番号", "日時"}
    Public size_text() As String = {"20%", "40%", "60%", "80%", "100%"}
    Public path_text() As String = {""}

    ''' <summary>
    ''' Each *_data array lines up by position with the *_text array of the same prefix, so a new
    ''' option must be added at the same index in both.
    ''' </summary>
    Public range_data() As String = {"", ""}
    Public target_data() As String = {""}
    Public count_data() As Integer = {1, 2, 4, 10, 100, 800}
    Public interval_data() As Integer = {2, 4, 8}
    ''' <summary>
    ''' The braced key names follow SendKeys notation. Index 0 is an empty string for the no-key
    ''' choice.
    ''' </summary>
    Public action_data() As String = {"", "{RIGHT}", "{LEFT}", "{UP}", "{DOWN}", "{PGUP}", "{PGDN}"}
    Public tech_data() As String = {"", "", ""}
    Public disp_data() As String = {"", ""}

    ''' <summary>
    ''' Declared as Object because the entries are ImageFormat instances rather than strings. For
    ''' example, graphic = 2 yields ImageFormat.Png.
    ''' </summary>
    Public graphic_data() As Object = {ImageFormat.Bmp, ImageFormat.Jpeg, ImageFormat.Png}
    Public name_data() As String = {"num", "date"}
    Public size_data() As Integer = {20, 40, 60, 80, 100}
    Public path_data() As String = {""}

    ''' <summary>
    ''' Builds labels for display. For example, count = 3 gives "10" in slot 2, and size = 4 gives
    ''' "100%" in slot 10.
    ''' </summary>
    Public Function text() As String()
        Return New String() {range_text(range), target, count_text(count), interval_text(interval), _
            action_text(action), tech_text(tech), disp_text(disp), "", _
            graphic_text(graphic), name_text(name), size_text(size), path}
    End Function

    ''' <summary>
    ''' Uses the same slot order as text(), so slot i in both results describes one setting. For
    ''' example, count = 3 gives the Integer 10 in slot 2, and size = 0 gives 20 in slot 10.
    ''' </summary>
    Public Function data() As Object()
        Return New Object() {range_data(range), target, count_data(count), interval_data(interval), _
            action_data(action), tech_data(tech), disp_data(disp), "", _
            graphic_data(graphic), name_data(name), size_data(size), path}
    End Function

End Class
