' Stand-in for the WScript.Shell COM object: Run starts a program from a command line whose
' program path is quoted, without waiting for it.
Imports System.Runtime.InteropServices

Namespace WScript
    <ProgId("WScript.Shell"), ComVisible(True)>
    Public Class Shell
        Public Function Run(ByVal command As String, ByVal windowStyle As Integer) As Integer
            Dim program As String
            Dim arguments As String
            If command.StartsWith("""") Then
                Dim closing = command.IndexOf(""""c, 1)
                program = command.Substring(1, closing - 1)
                arguments = command.Substring(closing + 1)
            Else
                Dim space = (command & " ").IndexOf(" "c)
                program = command.Substring(0, space)
                arguments = command.Substring(Math.Min(space + 1, command.Length))
            End If
            Process.Start(New ProcessStartInfo(program, arguments) With {.UseShellExecute = False})
            Return 0
        End Function
    End Class
End Namespace
