''' <summary>
''' Checks a log-in against the database and reports the result through shared globals. Log In marks
''' empty fields red and stops, then fetches the active user with the typed number. When none exists
''' or the stored password differs, it sets g_intLogInResult to -1 and keeps the form open. On a
''' match it builds g_CurrentUser from the row, sets g_intLogInResult to its ID and closes with OK;
''' Cancel sets -1 and closes.
''' </summary>
Public Class frmLogIn

    Private Sub ubtnLogIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ubtnLogIn.Click
        Dim ds As DataSet
        Try
            Me.utxtUserNo.Appearance.BackColor = IIf(Me.utxtUserNo.TextLength = 0, Color.Red, Color.White)
            Me.utxtPassword.Appearance.BackColor = IIf(Me.utxtPassword.TextLength = 0, Color.Red, Color.White)
            If Me.utxtUserNo.TextLength = 0 Or Me.utxtPassword.TextLength = 0 Then Exit Sub

            ' Only an active user with this exact number can log in.
            ds = clsDatabaseFunctions.UserGetByNoExact(Me.utxtUserNo.Text, True)
            ' OrElse keeps Rows(0) from being read when no user was found.
            If ds.Tables(0).Rows.Count = 0 OrElse ds.Tables(0).Rows(0).Item("UserPassword") <> Me.utxtPassword.Text Then
                g_intLogInResult = -1
                MsgBox("Invalid User No or Password.", MsgBoxStyle.Information, "Log In")
                Me.utxtPassword.SelectAll()
                Exit Sub
            End If
            With ds.Tables(0).Rows(0)
                g_CurrentUser = New clsUser(.Item("UserID"), .Item("UserNo"), .Item("UserName"), .Item("UserPassword"), .Item("UserIsActive"))
                g_intLogInResult = g_CurrentUser.ID
            End With
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            clsUtility.WriteToLogFile("LogIn", ex.Message)
            MsgBox("Log In Error! Please see log file.", MsgBoxStyle.Information, "Log In")
        End Try
    End Sub

    Private Sub ubtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ubtnCancel.Click
        g_intLogInResult = -1
        Me.Close()
    End Sub
End Class
