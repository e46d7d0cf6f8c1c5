''' <summary>
''' Drives the project and user maintenance screens as a user would, opening each from the main
''' window's explorer menu, filling its fields and clicking its buttons, then checks the tables with
''' SQL queries. Each test is one fixed sequence whose later steps depend on earlier state. The
''' first save creates the record that the duplicate save collides with. A sample inserted in code
''' makes a record count as in use. The row loaded by Update stays the edit target across the
''' refused delete, so the following save changes that record.
''' </summary>
Public Class ManageTests
    Private main As frmMain

    ''' <summary>
    ''' A fresh frmMain is created and kept in the main field on every call. The explorer group
    ''' holding the item is selected before the item is clicked. Single throws unless exactly one
    ''' window of type T is open afterwards.
    ''' </summary>
    Private Function Open(Of T As Form)(ByVal item As String) As T
        main = New frmMain
        main.Show()
        main.uxplerMenu.Groups.Cast(Of Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup).First(Function(g) g.Items.Cast(Of Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem).Any(Function(i) i.Text = item)).Selected = True
        ClickItem(main.uxplerMenu, item)
        Return Application.OpenForms.OfType(Of T).Single()
    End Function

    ''' <summary>
    ''' Returns the first row whose cell in the named column has this text. First throws when
    ''' nothing matches, so a missing row fails the test at this call.
    ''' </summary>
    Private Function Row(ByVal grid As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal column As String, ByVal value As String) As Infragistics.Win.UltraWinGrid.UltraGridRow
        Return grid.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).First(Function(r) r.Cells(column).Value.ToString() = value)
    End Function

    ''' <summary>Add, search, edit and delete a project; a duplicate number and a project in use are refused; a refused delete keeps the edit on its project; a save after an update adds.</summary>
    Public Sub ManageProjects()
        Dim frm = Open(Of frmProject)("Manage Projects")
        frm.utxtProjNo.Text = "P-1"
        frm.utxtProjName.Text = "Alpha"
        frm.uchkIsActive.Checked = True
        frm.ubtnSave.PerformClick()
        frm.utxtProjNo.Text = "P-1"
        frm.utxtProjName.Text = "Again"
        frm.uchkIsActive.Checked = True
        frm.ubtnSave.PerformClick()
        ' The second save reused number P-1, so a count of one shows the duplicate was refused.
        Equal(1, Sql("SELECT * FROM Project").Rows.Count, "projects after a duplicate")
        clsDatabaseFunctions.ProjectInsert("P-9", "Used", True)
        ' P-9 gets a sample pointing at its ProjectID, and that sample is what makes P-9 a project
        ' in use for the delete below.
        clsDatabaseFunctions.SampleInsert("S-1", "Blood", New clsLocation("1", "2", "3", "4", "5"), CInt(Sql("SELECT ProjectID FROM Project WHERE ProjectNo = 'P-9'").Rows(0)(0)), -1, "B", "N", Today, 1, True)
        frm.uchkSearchIsActive.Checked = True
        frm.ubtnSearch.PerformClick()
        ' P-1 and P-9 are both active, so the active-only search should list two rows.
        Equal(2, frm.gridUserNav.Rows.Count, "active projects")
        frm.gridUserNav.ActiveRow = Row(frm.gridUserNav, "ProjectNo", "P-1")
        ' Loads P-1 for editing. The "Beta" save further down depends on this edit target
        ' surviving the refused delete of P-9.
        frm.UpdateMnuItm.PerformClick()
        Equal("Alpha", frm.utxtProjName.Text, "name filled for edit")
        frm.gridUserNav.ActiveRow = Row(frm.gridUserNav, "ProjectNo", "P-9")
        Answer("Yes")
        frm.DeleteMnuItem.PerformClick()
        Equal(2, Sql("SELECT * FROM Project").Rows.Count, "a project in use is kept")
        frm.utxtProjName.Text = "Beta"
        frm.ubtnSave.PerformClick()
        Equal("Beta", Sql("SELECT ProjectName FROM Project WHERE ProjectNo = 'P-1'").Rows(0)(0), "edited name")
        ' A new number saved right after an update is expected to insert, which takes the count
        ' from two to three.
        frm.utxtProjNo.Text = "P-2"
        frm.utxtProjName.Text = "Gamma"
        frm.ubtnSave.PerformClick()
        Equal(3, Sql("SELECT * FROM Project").Rows.Count, "projects after a new one following an update")
        frm.gridUserNav.ActiveRow = Row(frm.gridUserNav, "ProjectNo", "P-2")
        Answer("Yes")
        frm.DeleteMnuItem.PerformClick()
        Equal(0, Sql("SELECT * FROM Project WHERE ProjectNo = 'P-2'").Rows.Count, "deleted")
    End Sub

    ''' <summary>Add, search, edit, delete users; duplicates and users in use refused; a refused delete keeps the edit on its user; a save after an update adds; "logged in as".</summary>
    Public Sub ManageUsers()
        Dim frm = Open(Of frmUser)("Manage Users")
        Check(frm.ulblLogInAs.Text.Contains("Administrator"), "logged in as")
        frm.utxtUserNo.Text = "2"
        frm.utxtUserName.Text = "Ann"
        frm.utxtPassword.Text = "pw"
        frm.uchkIsActive.Checked = True
        frm.ubtnSave.PerformClick()
        frm.utxtUserNo.Text = "2"
        frm.utxtUserName.Text = "Bob"
        frm.utxtPassword.Text = "pw"
        frm.uchkIsActive.Checked = True
        frm.ubtnSave.PerformClick()
        ' The second save reused number 2 with another name, so one row shows it was refused.
        Equal(1, Sql("SELECT * FROM [User] WHERE UserNo = '2'").Rows.Count, "users numbered 2")
        ' The stored name is "Ann", so this lower-case search expects a match that ignores case.
        frm.utxtSearchUserName.Text = "ann"
        frm.uchkSearchIsActive.Checked = True
        frm.ubtnSearch.PerformClick()
        Equal(1, frm.gridUserNav.Rows.Count, "found")
        frm.gridUserNav.ActiveRow = frm.gridUserNav.Rows(0)
        frm.UpdateMnuItm.PerformClick()
        clsDatabaseFunctions.ProjectInsert("P", "P", True)
        ' This sample row is what keeps user 1 from being deleted further down.
        clsDatabaseFunctions.SampleInsert("S-1", "Blood", New clsLocation("1", "2", "3", "4", "5"), CInt(Sql("SELECT ProjectID FROM Project").Rows(0)(0)), -1, "B", "N", Today, 1, True)
        ' Clearing the name filter and searching again lists every active user, so user 1 can be
        ' selected.
        frm.utxtSearchUserName.Text = ""
        frm.ubtnSearch.PerformClick()
        frm.gridUserNav.ActiveRow = Row(frm.gridUserNav, "UserNo", "1")
        Answer("Yes")
        frm.DeleteMnuItem.PerformClick()
        Equal(1, Sql("SELECT * FROM [User] WHERE UserID = 1").Rows.Count, "a user in use is kept")
        frm.utxtUserName.Text = "Anna"
        frm.utxtPassword.Text = "pw2"
        frm.ubtnSave.PerformClick()
        Equal("Anna", Sql("SELECT UserName FROM [User] WHERE UserNo = '2'").Rows(0)(0), "edited")
        frm.utxtUserNo.Text = "3"
        frm.utxtUserName.Text = "Cy"
        frm.utxtPassword.Text = "pw"
        frm.ubtnSave.PerformClick()
        ' Users 1, 2 and 3 make three rows.
        Equal(3, Sql("SELECT * FROM [User]").Rows.Count, "users after a new one following an update")
        frm.gridUserNav.ActiveRow = Row(frm.gridUserNav, "UserNo", "2")
        Answer("Yes")
        frm.DeleteMnuItem.PerformClick()
        Equal(0, Sql("SELECT * FROM [User] WHERE UserNo = '2'").Rows.Count, "deleted")
    End Sub
End Class
