' Stand-in for the maker's DorvitraLib.DorvitraUtil, which can't be had: only is_numeric(),
' True exactly when Integer.Parse takes the text, since every caller parses it right after.
Namespace DorvitraLib

    Public Class DorvitraUtil

        Public Function is_numeric(ByVal text As String) As Boolean
            Dim value As Integer
            Return Integer.TryParse(text, value)
        End Function

    End Class

End Namespace
