' Stand-in for the maker's PgnLib.PgnTracer, which can't be had: only print(), which writes
' one line with the section and the text to standard output.
Namespace PgnLib

    Public Class PgnTracer

        Public Sub print(ByVal section As String, ByVal text As String)
            System.Console.WriteLine(section & " : " & text)
        End Sub

    End Class

End Namespace
