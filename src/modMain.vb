Module modMain
    ''' <summary>
    ''' Tests the stored connection until it works (Retry: new settings were saved), then logs in
    ''' and runs the main window.
    ''' </summary>
    Public Sub Main()
        Application.EnableVisualStyles()
        Dim frmConnect As New frmDBConnect
        While Not frmConnect.IsConnectionOk
            If frmConnect.ShowDialog() <> DialogResult.Retry Then Exit Sub
            frmConnect = New frmDBConnect
        End While
        Dim frmLogin As New frmLogIn
        frmLogin.ShowDialog()
        If g_intLogInResult > 0 Then Application.Run(New frmMain)
    End Sub
End Module
