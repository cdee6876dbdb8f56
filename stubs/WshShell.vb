' Stand-in for WScript.Shell, Windows' COM shell object, which is not on this machine. It holds
' only Run, the member the program calls: it starts the program of a Windows command line, where
' "\" is the folder separator, and can wait for it to end.
<System.Runtime.InteropServices.ProgId("WScript.Shell")> _
Public Class WshShell

    Public Function Run(ByVal Command As String, ByVal WindowStyle As Integer, ByVal WaitOnReturn As Boolean) As Integer
        Dim wk As String = Trim(Replace(Command, "\", "/"))
        Dim p As Integer
        Dim prog As String
        Dim args As String

        ' The first token is the program, quoted or not; the rest are its arguments.
        If Left(wk, 1) = """" Then
            p = InStr(2, wk, """")
            prog = Mid(wk, 2, p - 2)
        Else
            p = InStr(wk & " ", " ")
            prog = Left(wk, p - 1)
        End If
        args = Trim(Mid(wk, p + 1))

        Dim info As New ProcessStartInfo(prog, args)
        info.UseShellExecute = False
        Dim proc As Process = Process.Start(info)
        If Not WaitOnReturn Then
            Return 0
        End If
        proc.WaitForExit()
        Return proc.ExitCode
    End Function

End Class
