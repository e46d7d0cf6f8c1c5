Imports STS

Public Class LoginTests
    ''' <summary>Job 1: the start's connection test passes on the stored ConnectionString.</summary>
    Public Sub ConnectionScreenTestsTheStoredConnection()
        Dim frm As New frmDBConnect
        Check(frm.IsConnectionOk, "the stored connection string should connect")
    End Sub

    ''' <summary>Job 2: an active user with the right password logs in.</summary>
    Public Sub ActiveUserWithRightPasswordLogsIn()
        g_intLogInResult = -1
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
        clsDatabaseFunctions.UserInsert("7", "Inactive", "pw", False)
        Dim frm As New frmLogIn
        frm.Show()
        For Each attempt In {({"1", "wrong"}), ({"99", "admin"}), ({"7", "pw"})}
            g_intLogInResult = -1
            frm.utxtUserNo.Text = attempt(0)
            frm.utxtPassword.Text = attempt(1)
            frm.ubtnLogIn.PerformClick()
            Check(g_intLogInResult <= 0, "login must be refused for " & attempt(0))
        Next
        Equal(3, Messages.Count, "messages shown")
        Check(frm.Visible, "the form stays open")
        frm.utxtUserNo.Text = ""
        frm.utxtPassword.Text = ""
        frm.ubtnLogIn.PerformClick()
        Equal(Color.Red, frm.utxtUserNo.Appearance.BackColor, "empty user no colour")
        Equal(Color.Red, frm.utxtPassword.Appearance.BackColor, "empty password colour")
    End Sub
End Class
