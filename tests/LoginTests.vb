Imports STS

Public Class LoginTests
    ''' <summary>
    ''' Without a stored connection the screen lists this machine's server and its catalogs;
    ''' an empty field gets its message; Save writes a ConnectionString that the start's test accepts.
    ''' </summary>
    Public Sub ConnectionScreenSavesAWorkingConnection()
        ' Keeps the current connection setting so the Finally block can put it back, whatever
        ' happens in between.
        Dim stored = ConnectionString
        ' Without the setting, frmDBConnect starts with no stored connection, which the first
        ' Check relies on.
        clsAppconfigSettings.RemoveSetting("ConnectionString")
        Try
            Dim frm As New frmDBConnect
            Check(Not frm.IsConnectionOk, "no stored connection")
            frm.Show()
            ' Processes pending window messages so whatever showing the form queued has run before
            ' index 0 is selected.
            Application.DoEvents()
            frm.cbxServerName.SelectedIndex = 0
            Equal("127.0.0.1", frm.cbxServerName.Text, "server listed")
            Check(frm.cbxDBName.Items.Contains("SampleTrackingSystem"), "catalog listed")
            frm.cbxDBName.Text = "SampleTrackingSystem"
            frm.utxtPassword.Text = "secret"
            frm.ubtnSave.PerformClick()
            ' The first Save has a password but no login name, so exactly one message is expected
            ' and the setting must stay absent.
            Check(Messages.Single().Contains("Please enter your login name."), "empty login name: " & Messages.Single())
            Check(clsAppconfigSettings.ReadSetting("ConnectionString") Is Nothing, "nothing saved yet")
            frm.utxtUserName.Text = "sa"
            frm.ubtnSave.PerformClick()
            Equal(DialogResult.Retry, frm.DialogResult, "result")
            ' A fresh form reads the saved setting, so this checks the stored string rather than
            ' the open form's state.
            Check(New frmDBConnect().IsConnectionOk, "the saved connection is accepted")
        Finally
            ' Runs even when a Check throws, so later tests see the original connection.
            clsAppconfigSettings.WriteSetting("ConnectionString", stored)
        End Try
    End Sub

    ''' <summary>An active user with the right password logs in.</summary>
    Public Sub ActiveUserWithRightPasswordLogsIn()
        ' The globals are cleared first so the checks can pass only if this login sets them.
        g_intLogInResult = -1
        g_CurrentUser = Nothing
        Dim frm As New frmLogIn
        frm.Show()
        frm.utxtUserNo.Text = "1"
        frm.utxtPassword.Text = "admin"
        frm.ubtnLogIn.PerformClick()
        Check(g_intLogInResult > 0, "login result should be positive")
        Equal("Administrator", g_CurrentUser.Name, "current user")
    End Sub

    ''' <summary>Wrong password, unknown or inactive user: refused with a message; empty fields red.</summary>
    Public Sub LoginRefusals()
        ' User 7 exists but is inactive, so the third attempt is refused for that reason and not
        ' as an unknown user.
        clsDatabaseFunctions.UserInsert("7", "Inactive", "pw", False)
        Dim frm As New frmLogIn
        frm.Show()
        ' The attempts are a wrong password for user 1, an unknown user 99 and the inactive user
        ' 7.
        For Each attempt In {({"1", "wrong"}), ({"99", "admin"}), ({"7", "pw"})}
            g_intLogInResult = -1
            frm.utxtUserNo.Text = attempt(0)
            frm.utxtPassword.Text = attempt(1)
            frm.ubtnLogIn.PerformClick()
            Check(g_intLogInResult <= 0, "login must be refused for " & attempt(0))
        Next
        ' One message for each refused attempt.
        Equal(3, Messages.Count, "messages shown")
        Check(frm.Visible, "the form stays open")
        frm.utxtUserNo.Text = ""
        frm.utxtPassword.Text = ""
        frm.ubtnLogIn.PerformClick()
        Equal(Color.Red, frm.utxtUserNo.Appearance.BackColor, "empty user no colour")
        Equal(Color.Red, frm.utxtPassword.Appearance.BackColor, "empty password colour")
    End Sub
End Class
