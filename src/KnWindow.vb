''' <summary>
''' Searches every running process that has a main window for one whose "ProcessName :
''' MainWindowTitle" text equals name. If several match, the last one enumerated wins, and
''' IntPtr.Zero means no match.
''' </summary>
Public Class KnWindow

    Public Function get_target(ByRef name As String) As IntPtr

        Dim window As IntPtr = IntPtr.Zero
        For Each proc As Process In System.Diagnostics.Process.GetProcesses()
            If Not proc.MainWindowHandle.Equals(IntPtr.Zero) Then
                Dim title As String = proc.ProcessName & " : " & proc.MainWindowTitle
                If title = name Then
                    window = proc.MainWindowHandle
                End If
            End If
        Next
        Return window

    End Function

End Class
