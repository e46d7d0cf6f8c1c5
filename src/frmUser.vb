''' <summary>
''' A Windows form for finding, adding, editing and deleting user records through
''' clsDatabaseFunctions, with matches listed in gridUserNav. The search fields feed PopulateDG,
''' which rebinds the grid and shows the ugridNav pager only when rows come back. A double-click,
''' Enter or Space, or the Edit menu copies a row into the entry fields, stores its ID in intUserID
''' and sets mode to Edit; Save reads mode to choose between insert and update. Every outcome is
''' reported through SetResultText, whose timer blanks the label after one tick. Load reads the size
''' and window state of m_frmParent, so the form expects the constructor that takes a parent.
''' </summary>
Public Class frmUser
#Region "Variables"
    ''' <summary>
    ''' Tooltip for the active grid cell, rebuilt on each cell activation; PopulateDG disables it
    ''' after a rebind so text from a cell that may no longer be shown is not kept.
    ''' </summary>
    Dim tipInfo As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo
    ''' <summary>
    ''' Create or Edit. Save inserts in Create and updates intUserID in Edit. The row-loading
    ''' handlers set Edit; Load, Clear, the Insert menu and a successful save set Create.
    ''' </summary>
    Private mode As clsGlobal.FormMode
    ''' <summary>
    ''' ID of the row last loaded for editing, taken from the UserID cell. It is passed to
    ''' UserUpdate and compared with the owner of an existing user number.
    ''' </summary>
    Dim intUserID As Integer
    ''' <summary>
    ''' Set only by the parameterless-free constructor below; Nothing when the form is built with
    ''' New().
    ''' </summary>
    Dim m_frmParent As Form
#End Region

#Region "constructor"
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub
#End Region

#Region "constructor-m_frmParent"
    ''' <summary>
    ''' Keeps a reference to the parent form so that Load can match its window state and size the
    ''' grid from its height.
    ''' </summary>
    Public Sub New(ByRef frm As Form)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        m_frmParent = frm
    End Sub
#End Region

#Region "Functions"

#Region "form_load"
    Private Sub frmUser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.uchkIsActive.Checked = True
        Me.uchkSearchIsActive.Checked = True
        ' Load starts in Create mode, so a save before any row is picked inserts a new user.
        mode = clsGlobal.FormMode.Create
        Me.gridUserNav.ContextMenuStrip = Me.ctxMenuStrip
        ' Initial fill uses the empty search boxes and the active-only filter that was just
        ' checked.
        PopulateDG(Me.utxtSearchUserName.Text, Me.utxtSearchUserNo.Text, uchkSearchIsActive.Checked)
        If m_frmParent.WindowState = Windows.Forms.FormWindowState.Maximized Then
            Me.WindowState = Windows.Forms.FormWindowState.Maximized
        Else
            Me.WindowState = Windows.Forms.FormWindowState.Normal
        End If

        ' Grid height comes from the parent, not this form. For example, a parent 800 high and a
        ' search group 150 high give a grid 800 - 150 - 120 = 530 high; the width is unchanged.
        Me.gridUserNav.Size = New Size(Me.gridUserNav.Size.Width, Me.m_frmParent.Size.Height - Me.ugrpbxSearchUser.Height - 120)
        Me.utxtSearchUserNo.Focus()
        Me.ulblLogInAs.Text = "You are logged in as ' " & clsGlobal.g_CurrentUser.Name & " '"
        Me.ugridNav.MyGrid = gridUserNav
        ' The pager is bound to the grid and placed 5 pixels below it. This depends on the grid
        ' height set just above.
        Me.ugridNav.Location = New Point(Me.gridUserNav.Location.X, Me.gridUserNav.Location.Y + Me.gridUserNav.Height + 5)
    End Sub
#End Region

#Region "ValidateInput"
    ''' <summary>
    ''' Check all required information to be entered or not
    ''' </summary>
    ''' <returns>True if All input information is correct</returns>
    ''' <remarks></remarks>
    Private Function ValidateInput() As Boolean
        ' Every field is checked with no early return, so all empty fields turn red in one pass.
        ' Only zero length fails; a field of spaces counts as filled.
        Dim valid As Boolean = True

        If Me.utxtUserNo.TextLength = 0 Then
            Me.utxtUserNo.Appearance.BackColor = Color.Red
            valid = False
        Else
            Me.utxtUserNo.Appearance.BackColor = Color.White
        End If

        If Me.utxtUserName.TextLength = 0 Then
            Me.utxtUserName.Appearance.BackColor = Color.Red
            valid = False
        Else
            Me.utxtUserName.Appearance.BackColor = Color.White
        End If

        If Me.utxtPassword.TextLength = 0 Then
            Me.utxtPassword.Appearance.BackColor = Color.Red
            valid = False
        Else
            Me.utxtPassword.Appearance.BackColor = Color.White
        End If

        Return valid
    End Function
#End Region

#Region "PopulateDG, for User"
    ''' <summary>
    ''' The three values are filters for UserGetDataSetByNoName. Any failure is only logged, and the
    ''' grid keeps whatever it was bound to before.
    ''' </summary>
    Private Sub PopulateDG(ByVal strUserName As String, ByVal strUserNo As String, ByVal blnIsActive As Boolean)
        Dim ds As DataSet = Nothing
        Try
            ds = clsDatabaseFunctions.UserGetDataSetByNoName(strUserNo, strUserName, blnIsActive)
            Me.gridUserNav.DataSource = ds
            Me.gridUserNav.DataBind()
            Me.ugridNav.MyGrid = Me.gridUserNav
            ' An empty result hides the pager rather than showing it with no rows.
            If gridUserNav.Rows.Count = 0 Then
                Me.ugridNav.Visible = False
            Else
                Me.ugridNav.Visible = True
            End If
            If Not tipInfo Is Nothing Then
                tipInfo.Enabled = Infragistics.Win.DefaultableBoolean.False
            End If
        Catch ex As Exception
            clsUtility.WriteToLogFile("PopulateDG(User)", ex.Message)
        End Try

    End Sub
#End Region

#Region "ClearSearchText"
    Private Sub ClearSearchText()
        Me.utxtSearchUserName.Text = ""
        Me.utxtSearchUserNo.Text = ""
    End Sub
#End Region

#Region "ClearInsertText"
    Private Sub ClearInsertText()
        Me.utxtUserName.Text = ""
        Me.utxtUserNo.Text = ""
        Me.utxtPassword.Text = ""

        Me.utxtUserName.Appearance.BackColor = Color.White
        Me.utxtUserNo.Appearance.BackColor = Color.White
        Me.utxtPassword.Appearance.BackColor = Color.White
    End Sub
#End Region

#Region "SetResultText"
    ''' <summary>
    ''' Shows a message that the result timer clears on its next tick. An empty string means clear
    ''' it now.
    ''' </summary>
    Private Sub SetResultText(ByVal strText As String)
        Me.ulblResult.Text = strText
        ' Stopping and starting restarts the interval, so a new message gets the full display time
        ' even if an old one was still showing.
        If Me.tmrResult.Enabled Then
            Me.tmrResult.Stop()
            Me.tmrResult.Start()
        Else
            Me.tmrResult.Enabled = True
            Me.tmrResult.Start()

        End If
        ' The tick handler clears the label by passing "". The timer is stopped here so that the
        ' clear does not schedule another tick.
        If strText.Length = 0 Then
            tmrResult.Stop()
            tmrResult.Enabled = False
        End If
        ' X is the grid width minus the label width plus 4. For example, a grid 600 wide and a
        ' label 80 wide give X = 524. Y is 10 pixels below the grid's bottom edge.
        Me.ulblResult.Location = New Point(Me.gridUserNav.Width - Me.ulblResult.Width + 4, Me.gridUserNav.Location.Y + Me.gridUserNav.Height + 10)
        Me.ulblResult.Visible = True
    End Sub
#End Region
#End Region

#Region "Events"

#Region "Clear button"
    Private Sub ubtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ubtnClear.Click
        ClearInsertText()
        ' Unlike Load, which checks this box, Clear leaves the active box unchecked.
        Me.uchkIsActive.Checked = False
        mode = clsGlobal.FormMode.Create
        If Me.utxtUserName.Appearance.BackColor = Color.Red Then
            Me.utxtUserName.Appearance.BackColor = Color.White
        End If
        If Me.utxtUserNo.Appearance.BackColor = Color.Red Then
            Me.utxtUserNo.Appearance.BackColor = Color.White
        End If
        If Me.utxtPassword.Appearance.BackColor = Color.Red Then
            Me.utxtPassword.Appearance.BackColor = Color.White
        End If
    End Sub
#End Region

#Region "save"
    Private Sub ubtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ubtnSave.Click

        Dim blnSuccess As Boolean
        Dim ds As DataSet = Nothing
        blnSuccess = True
        Try
            ' Empty required fields end the save before any database call.
            If ValidateInput() Then
                If mode = clsGlobal.FormMode.Create Then
                    ' The user number must not already exist. The lookup and the insert both use
                    ' the untrimmed number, while the name is trimmed.
                    ds = clsDatabaseFunctions.UserGetByNoExact(Me.utxtUserNo.Text, True)
                    If ds.Tables(0).Rows.Count = 0 Then
                        If clsDatabaseFunctions.UserInsert(Me.utxtUserNo.Text, Me.utxtUserName.Text.Trim(), Me.utxtPassword.Text, Me.uchkIsActive.Checked) = True Then
                            SetResultText("Saved")
                        Else
                            SetResultText("Error!Not saved")
                            blnSuccess = False
                        End If
                    Else
                        ' A taken number marks the number field red, just as validation does.
                        Me.utxtUserNo.Appearance.BackColor = Color.Red
                        SetResultText("User Existed! Try again")
                        blnSuccess = False
                    End If
                Else
                    ' In Edit mode the number is looked up again to see who owns it. If no row
                    ' comes back, the number was changed to a free one and the update goes ahead.
                    ds = clsDatabaseFunctions.UserGetByNoExact(Me.utxtUserNo.Text, True)
                    If ds.Tables(0).Rows.Count = 0 Then
                        If clsDatabaseFunctions.UserUpdate(intUserID, Me.utxtUserNo.Text.Trim, Me.utxtUserName.Text.Trim, Me.utxtPassword.Text, Me.uchkIsActive.Checked) = True Then
                            SetResultText("Updated User")
                        Else
                            SetResultText("Error! User not updated")
                            blnSuccess = False
                        End If
                    Else
                        ' The first column of the match is compared as text with intUserID.
                        ' Editing user 7 while keeping its number returns ID 7, and "7" = "7"
                        ' allows the update. If user 9 already holds that number, the save is
                        ' rejected.
                        If ds.Tables(0).Rows(0).Item(0).ToString.Equals(intUserID.ToString()) Then
                            If clsDatabaseFunctions.UserUpdate(intUserID, Me.utxtUserNo.Text.Trim, Me.utxtUserName.Text.Trim, Me.utxtPassword.Text, Me.uchkIsActive.Checked) = True Then
                                SetResultText("Updated User")
                            Else
                                SetResultText("Error! User not updated")
                                blnSuccess = False
                            End If
                        Else
                            SetResultText("User Existed! Try again")
                            Me.utxtUserNo.Focus()
                            blnSuccess = False
                        End If

                    End If
                End If

            Else
                blnSuccess = False
                SetResultText("Red fields are required")
            End If
            ' On success the grid is refreshed with the current search filters and the entry
            ' fields are emptied.
            If blnSuccess Then
                PopulateDG(Me.utxtSearchUserName.Text.Trim, Me.utxtSearchUserNo.Text, uchkSearchIsActive.Checked)
                ClearInsertText()
                ' mode still holds its value from before this save, so the number field takes
                ' focus only after an insert.
                If mode = clsGlobal.FormMode.Create Then
                    Me.utxtUserNo.Focus()
                End If
                ' Back in Create mode, as after Clear, so the next save adds a new user.
                mode = clsGlobal.FormMode.Create
            End If
        Catch ex As Exception
            ' Any exception during lookup or save, including a lookup returning no tables, ends up
            ' here and is logged.
            SetResultText("Error!Not saved")
            clsUtility.WriteToLogFile("Save(User)", ex.Message)
        End Try
    End Sub
#End Region

#Region "Search button"
    Private Sub ubtnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ubtnSearch.Click
        PopulateDG(Me.utxtSearchUserName.Text, Me.utxtSearchUserNo.Text, uchkSearchIsActive.Checked)
    End Sub
#End Region

#Region "Delete button"
    Private Sub ubtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ubtnDelete.Click
        Dim intBtnClick As Integer
        Try
            If Not Me.gridUserNav.ActiveRow Is Nothing Then
                ' MsgBox returns a MsgBoxResult, which is kept as an Integer and compared with
                ' Yes.
                intBtnClick = MsgBox("Are you sure to delete this User?", MsgBoxStyle.YesNo, "Delete User")
                If intBtnClick = MsgBoxResult.Yes Then
                    'Here call data access Delete function
                    Dim intDeleteUserID As Integer = CType(Me.gridUserNav.ActiveRow.Cells(0).Value, Integer)
                    ' The ID is read from cell 0 by position, not by the UserID name. A False from
                    ' UserDelete is reported as the user being in use.
                    If clsDatabaseFunctions.UserDelete(intDeleteUserID) Then
                        SetResultText("Deleted User")
                        ClearInsertText()
                        ' After a delete the grid is reloaded with the current search filters so
                        ' that the row disappears.
                        PopulateDG(Me.utxtSearchUserName.Text, Me.utxtSearchUserNo.Text, uchkSearchIsActive.Checked)
                    Else
                        SetResultText("Error Delete! User is currently in use")
                    End If

                End If
            End If
        Catch ex As Exception
            SetResultText("Error Delete!")
            clsUtility.WriteToLogFile("Delete(User)", ex.Message)
        End Try
    End Sub
#End Region

#Region "Initialise Layout for Grid"
    ''' <summary>
    ''' Runs when the grid binds. Each named column must exist in the dataset, or the lookup fails.
    ''' UserID and UserPassword stay in the data but are hidden from view.
    ''' </summary>
    Private Sub gridUserNav_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles gridUserNav.InitializeLayout
        Me.gridUserNav.DisplayLayout.Bands(0).Columns("UserID").Hidden = True
        Me.gridUserNav.DisplayLayout.Bands(0).Columns("UserNo").Width = 100
        Me.gridUserNav.DisplayLayout.Bands(0).Columns("UserName").Width = 200
        Me.gridUserNav.DisplayLayout.Bands(0).Columns("UserPassword").Width = 100
        Me.gridUserNav.DisplayLayout.Bands(0).Columns("UserPassword").Hidden = True
        Me.gridUserNav.DisplayLayout.Bands(0).Columns("UserIsActive").Width = 100
    End Sub
#End Region

#Region "DoubleClickRow"
    Private Sub gridUserNav_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles gridUserNav.DoubleClickRow
        Try
            mode = clsGlobal.FormMode.Edit
            ' The ID cell's text is converted implicitly to Integer. A non-numeric value throws,
            ' and the exception is logged with the form unchanged from that point on.
            intUserID = e.Row.Cells("UserID").Value.ToString
            Me.utxtUserNo.Text = e.Row.Cells("UserNo").Value.ToString
            Me.utxtUserName.Text = e.Row.Cells("UserName").Value.ToString
            ' Comparing lowercased text lets a boolean True, shown as "True", match.
            If e.Row.Cells("UserIsActive").Value.ToString.ToLower.Equals("true") Then
                Me.uchkIsActive.Checked = True
            Else
                Me.uchkIsActive.Checked = False
            End If
            ' This path also copies the stored password into the entry field. The menu and
            ' keyboard paths leave it empty, so validation there needs a new password.
            Me.utxtPassword.Text = e.Row.Cells("UserPassword").Value.ToString
            Me.utxtUserNo.Focus()
        Catch ex As Exception
            clsUtility.WriteToLogFile("GridDblClick(User)", ex.Message)
        End Try

    End Sub
#End Region

#Region "ClearSearch button"
    ''' <summary>
    ''' Only the search inputs are reset. The grid keeps its rows until the next search.
    ''' </summary>
    Private Sub ubtnClearSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ubtnClearSearch.Click
        ClearSearchText()
        Me.uchkSearchIsActive.Checked = False
    End Sub
#End Region

#Region "Right click event to export excel or choose action to update/ insert"

    Private Sub ctxMenuStrip_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ctxMenuStrip.Opening

    End Sub
#End Region

#Region "Insert Menu Item"
    Private Sub InsertMnuItm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertMnuItm.Click
        mode = clsGlobal.FormMode.Create
        ClearInsertText()
        Me.utxtUserNo.Focus()
        ' The red background stays until validation or a clear resets it.
        Me.utxtUserNo.Appearance.BackColor = Color.Red
    End Sub

#End Region

#Region "Edit Menu Item"
    Private Sub UpdateMnuItm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateMnuItm.Click
        mode = clsGlobal.FormMode.Edit
        Try
            If Not Me.gridUserNav.ActiveRow Is Nothing Then
                ' The fields are cleared first, so the password stays empty and must be retyped
                ' before Save passes validation.
                ClearInsertText()
                ' Cells are read by position 0 to 3, so these handlers depend on the column order
                ' of the dataset.
                intUserID = Me.gridUserNav.ActiveRow.Cells(0).Value.ToString
                Me.utxtUserNo.Text = Me.gridUserNav.ActiveRow.Cells(1).Value.ToString
                Me.utxtUserName.Text = Me.gridUserNav.ActiveRow.Cells(2).Value.ToString
                If Me.gridUserNav.ActiveRow.Cells(3).Value.ToString.ToLower.Equals("true") Then
                    Me.uchkIsActive.Checked = True
                Else
                    Me.uchkIsActive.Checked = False
                End If
                Me.utxtUserNo.Focus()
            End If
        Catch ex As Exception
            clsUtility.WriteToLogFile("UpdtMnuItm(User)", ex.Message)
        End Try

    End Sub
#End Region

#Region "Delete Menu Item"
    Private Sub DeleteMnuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteMnuItem.Click
        Dim intBtnClick As Integer
        Try
            If Not Me.gridUserNav.ActiveRow Is Nothing Then
                intBtnClick = MsgBox("Are you sure to delete this User?", MsgBoxStyle.YesNo, "Delete User")
                If intBtnClick = MsgBoxResult.Yes Then
                    'Here call data access Delete function
                    Dim intDeleteUserID As Integer = CType(Me.gridUserNav.ActiveRow.Cells(0).Value, Integer)
                    If clsDatabaseFunctions.UserDelete(intDeleteUserID) Then
                        SetResultText("Deleted User")
                        ClearInsertText()
                        PopulateDG(Me.utxtSearchUserName.Text, Me.utxtSearchUserNo.Text, uchkSearchIsActive.Checked)
                    Else
                        SetResultText("Error Delete! User is currently in use")
                    End If
                End If
            End If
        Catch ex As Exception
            SetResultText("Error Delete!")
            clsUtility.WriteToLogFile("DeleteMnuItm(User)", ex.Message)
        End Try
    End Sub
#End Region

#Region "TimerResult"
    ''' <summary>
    ''' The timer is stopped before the label is cleared. SetResultText("") then starts the timer
    ''' and stops it again because the text is empty.
    ''' </summary>
    Private Sub tmrResult_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrResult.Tick
        tmrResult.Stop()
        tmrResult.Enabled = False
        SetResultText("")
    End Sub
#End Region

#Region "Mouse over cell(UltraGrid) to show full text"
    Private Sub gridUserNav_AfterCellActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridUserNav.AfterCellActivate
        If Not gridUserNav.ActiveCell Is Nothing Then
            If Not tipInfo Is Nothing Then
                tipInfo = Nothing
            End If
            ' The tooltip text is the active cell's text with both literals and prompts included
            ' (MaskMode.IncludeBoth). It is attached to the whole grid and shown at once.
            tipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo(gridUserNav.ActiveCell.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth), Infragistics.Win.ToolTipImage.Default, String.Empty, Infragistics.Win.DefaultableBoolean.True)
            UltraToolTipManager1.SetUltraToolTip(gridUserNav, tipInfo)
            UltraToolTipManager1.ShowToolTip(gridUserNav)
        End If

    End Sub
#End Region

#Region "Actions on Grid's cell when pressing enter, space or delete"
    Private Sub gridUserNav_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gridUserNav.KeyDown
        ' Enter or Space loads the active row into the edit fields in the same way as the Edit
        ' menu.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Space Then
            mode = clsGlobal.FormMode.Edit
            Try
                If Not Me.gridUserNav.ActiveRow Is Nothing Then
                    ClearInsertText()

                    intUserID = Me.gridUserNav.ActiveRow.Cells(0).Value.ToString
                    Me.utxtUserNo.Text = Me.gridUserNav.ActiveRow.Cells(1).Value.ToString
                    Me.utxtUserName.Text = Me.gridUserNav.ActiveRow.Cells(2).Value.ToString
                    If Me.gridUserNav.ActiveRow.Cells(3).Value.ToString.ToLower.Equals("true") Then
                        Me.uchkIsActive.Checked = True
                    Else
                        Me.uchkIsActive.Checked = False
                    End If
                    Me.utxtUserNo.Focus()
                End If
            Catch ex As Exception
                clsUtility.WriteToLogFile("GridKeyPress(User)", ex.Message)
            End Try
        End If
        ' The Delete key follows the same confirm, delete and refresh steps as the Delete button.
        If e.KeyCode = Keys.Delete Then
            Dim intBtnClick As Integer
            Try
                If Not Me.gridUserNav.ActiveRow Is Nothing Then
                    intBtnClick = MsgBox("Are you sure to delete this User?", MsgBoxStyle.YesNo, "Delete User")
                    If intBtnClick = MsgBoxResult.Yes Then
                        Dim intDeleteUserID As Integer = CType(Me.gridUserNav.ActiveRow.Cells(0).Value, Integer)

                        If clsDatabaseFunctions.UserDelete(intDeleteUserID) Then
                            SetResultText("Deleted User")
                            ClearInsertText()
                            PopulateDG(Me.utxtSearchUserName.Text, Me.utxtSearchUserNo.Text, uchkSearchIsActive.Checked)
                        Else
                            SetResultText("Error Delete! User is currently in use")
                        End If
                    End If
                End If
            Catch ex As Exception
                SetResultText("Error Delete!")
                clsUtility.WriteToLogFile("GridKeyPressDelete(User)", ex.Message)
            End Try
        End If
    End Sub
#End Region

#Region "Actions on Search textboxes, when hitting F3 is the same with clicking Search"
    Private Sub utxtSearchUserNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles utxtSearchUserNo.KeyDown
        If e.KeyCode = Keys.F3 Then
            ' F3 triggers the Search button's Click handler, so it searches with the same three
            ' filters as a button press.
            Me.ubtnSearch.PerformClick()
        End If
    End Sub

    Private Sub utxtSearchUserName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles utxtSearchUserName.KeyDown
        If e.KeyCode = Keys.F3 Then
            Me.ubtnSearch.PerformClick()
        End If
    End Sub

    Private Sub uchkSearchIsActive_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles uchkSearchIsActive.KeyDown
        If e.KeyCode = Keys.F3 Then
            Me.ubtnSearch.PerformClick()
        End If
    End Sub
#End Region

#Region "Excel export"
    Private Sub ExportMnuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExportMnuItem.Click
        ' Export is delegated to clsUtility.ExportExcel, which receives "User", the visible grid
        ' and gridExport.
        clsUtility.ExportExcel("User", gridUserNav, gridExport)
    End Sub

#End Region
#End Region

End Class
