' Stand-in for the WScript.Shell COM object: Run starts a program from a command line whose
' program path is quoted, without waiting for it.
Imports System.Runtime.InteropServices

Namespace WScript
    <ProgId("WScript.Shell"), ComVisible(True)>
    Public Class Shell
        Public Function Run(ByVal command As String, ByVal windowStyle As Integer) As Integer
            Dim closing = command.IndexOf(""""c, 1)
            Dim program = command.Substring(1, closing - 1)
            Dim arguments = command.Substring(closing + 1)
            Process.Start(New ProcessStartInfo(program, arguments) With {.UseShellExecute = False})
            Return 0
        End Function
    End Class
End Namespace
