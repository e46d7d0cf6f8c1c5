' Manages project records: it searches them into an Infragistics grid, creates, edits and deletes
' them, and in Select mode hands one project's ID back to the calling form. Load settles the mode,
' trims the context menu and fills the grid through PopulateDG. Every successful save or delete
' calls PopulateDG again with the current search fields. A double-click, Enter or Space on a row,
' or the Update menu item copies the active row into the edit fields and sets intProjectID and
' Edit mode. Save checks the project number against existing rows before inserting or updating,
' then returns to Create. The shared mode field decides which path each handler takes, and
' SetResultText with tmrResult shows a short-lived status message.
Imports SampleTrackingSystemDKBusinessFramework.DataEntities
Imports SampleTrackingSystemDKBusinessFramework.DatabaseFunctions
Imports SampleTrackingSystemDKBusinessFramework.BusinessFunctions
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolTip.UltraToolTipInfo
Imports Infragistics.Win.UltraWinToolTip

Public Class frmProject
    ''' <summary>
    ''' Tooltip for the active grid cell, rebuilt on each cell activation and disabled by PopulateDG
    ''' after a rebind so text from an old row is not shown.
    ''' </summary>
    Private tipInfo As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo
    ''' <summary>
    ''' Shared by every handler: Select turns the form into a picker, Edit makes Save update
    ''' intProjectID, and anything else is treated as Create.
    ''' </summary>
    Private mode As clsGlobal.FormMode
    ''' <summary>
    ''' Holds the ID that an update writes to. It is set from the row loaded into the edit fields.
    ''' </summary>
    Private intProjectID As Integer 'Database Project id
    ''' <summary>
    ''' Supplies the window state and the size used to lay out the grid in Load; in Select mode it
    ''' is also the form that receives the chosen ProjectID.
    ''' </summary>
    Private frmParent As Form

#Region " CTOR "

    ''' <summary>
    ''' The caller picks the mode here, but Load keeps only Select and turns every other value into
    ''' Create.
    ''' </summary>
    Public Sub New(ByVal frmMode As clsGlobal.FormMode, ByRef frm As Form)
        InitializeComponent()
        Me.mode = frmMode
        Me.frmParent = frm
    End Sub

    ''' <summary>
    ''' mode keeps its default value here, and Load replaces it with Create unless that default is
    ''' Select.
    ''' </summary>
    Public Sub New(ByRef frm As Form)
        InitializeComponent()
        Me.frmParent = frm
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

#End Region

    '// Load form and corresponding usercontrol
    Private Sub frmProject_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.uchkIsActive.Checked = True
        Me.uchkSearchIsActive.Checked = True
        Try
            ' The menu items are removed by index. Outside Select mode, item 3 (the select entry)
            ' goes. In Select mode, each RemoveAt(0) shifts the remaining items down, so three
            ' calls drop the original items 0, 1 and 2.
            If mode <> clsGlobal.FormMode.Select Then
                mode = clsGlobal.FormMode.Create
                ctxMenuStrip.Items.RemoveAt(3)  '// Remove item for selecting project.

                If frmParent.WindowState = FormWindowState.Maximized Then
                    Me.WindowState = FormWindowState.Maximized
                Else
                    Me.WindowState = FormWindowState.Normal
                End If
            Else
                ctxMenuStrip.Items.RemoveAt(0)
                ctxMenuStrip.Items.RemoveAt(0)
                ctxMenuStrip.Items.RemoveAt(0)
                ' The edit frame is disabled so a picker cannot change projects.
                ugrpbxUpdateProject.Enabled = False
            End If

            ' The grid height follows the parent: with a parent 800 high and a search group 100
            ' high, the grid gets 800 - 100 - 120 = 580.
            gridUserNav.Size = New Size(gridUserNav.Size.Width, frmParent.Size.Height - Me.ugrpbxSearchProject.Height - 120)
            gridUserNav.ContextMenuStrip = Me.ctxMenuStrip
            ugridNav.MyGrid = Me.gridUserNav
            ' The navigation control sits 5 pixels below the grid's bottom edge and is bound to
            ' the same grid.
            ugridNav.Location = New Point(gridUserNav.Location.X, gridUserNav.Location.Y + gridUserNav.Height + 5)

            ' The first fill uses whatever is in the search boxes, with the active filter checked
            ' just above.
            PopulateDG(utxtSearchProjName.Text, utxtSearchProjNo.Text, uchkSearchIsActive.Checked)
            utxtSearchProjNo.Focus()
        Catch ex As Exception
            clsUtility.WriteToLogFile("Load(Proj)", ex.Message)
        End Try
    End Sub

    '// Validate input
    Private Function ValidateInput() As Boolean
        ' Both fields are checked on every call, so both turn red at once when both are empty, and
        ' the result is False if either one is. TextLength counts spaces, so a field holding only
        ' spaces passes.
        Dim isValid As Boolean = True
        If utxtProjNo.TextLength = 0 Then
            utxtProjNo.Appearance.BackColor = Color.Red
            isValid = False
        Else
            utxtProjNo.Appearance.BackColor = Color.White
        End If
        If utxtProjName.TextLength = 0 Then
            utxtProjName.Appearance.BackColor = Color.Red
            isValid = False
        Else
            utxtProjName.Appearance.BackColor = Color.White
        End If
        Return isValid
    End Function

    '// Populate data to the DataGrid
    Private Sub PopulateDG(ByVal strProjName As String, ByVal strProjNo As String, ByVal blnIsActive As Boolean)
        Dim ds As DataSet = Nothing
        Try
            ' The database call takes the number before the name, while this method takes the name
            ' first. If the call throws, DataSource is never reassigned and the grid keeps its
            ' previous rows.
            ds = clsDatabaseFunctions.ProjectGetDataSetByNoName(strProjNo, strProjName, blnIsActive)
            gridUserNav.DataSource = ds
            gridUserNav.DataBind()
            ugridNav.MyGrid = gridUserNav
            ' The navigation control is hidden when the search matches nothing, because there are
            ' no rows to move through.
            If gridUserNav.Rows.Count = 0 Then
                ugridNav.Visible = False
            Else
                ugridNav.Visible = True
            End If
            '// reset the tip to null
            If Not tipInfo Is Nothing Then
                tipInfo.Enabled = DefaultableBoolean.False
            End If
        Catch ex As Exception
            clsUtility.WriteToLogFile("PopulateDG(Proj)", ex.Message)
        End Try
    End Sub

    '// Clear search text
    Private Sub ClearSearchText()
        utxtSearchProjName.Text = ""
        utxtSearchProjNo.Text = ""
    End Sub

    '// Clear input text
    Private Sub ClearInsertText()
        ' Only the text and colours are reset; uchkIsActive and mode are left as they are.
        utxtProjName.Text = ""
        utxtProjNo.Text = ""
        utxtProjName.Appearance.BackColor = Color.White
        utxtProjNo.Appearance.BackColor = Color.White
    End Sub

    '// Set result text
    Private Sub SetResultText(ByVal strText As String)
        ulblResult.Text = strText
        ' Restarting a running timer gives the newest message a full interval, instead of the time
        ' left over from an earlier message.
        If tmrResult.Enabled = True Then 'Reset the timer if call more than once
            tmrResult.Stop()
            tmrResult.Start()
        Else
            tmrResult.Enabled = True
            tmrResult.Start()
        End If
        ' An empty text stops the timer that was just started. This is also how tmrResult_Tick
        ' ends the cycle when it clears the label.
        If strText.Length = 0 Then 'Stop the timer when the text is cleared
            tmrResult.Stop()
            tmrResult.Enabled = False
        End If
        ' The label's right edge sits 4 pixels past the grid's right edge, 10 pixels below the
        ' grid. For example, a grid 700 wide and a label 100 wide give an x of 604.
        ulblResult.Location = New Point(gridUserNav.Width - ulblResult.Width + 4, gridUserNav.Location.Y + gridUserNav.Height + 10)
        ulblResult.Visible = True
    End Sub

#Region "Menu Item Click"

    '// Menu Item Insert Click
    Private Sub InsertMnuItm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertMnuItm.Click
        mode = clsGlobal.FormMode.Create
        ClearInsertText()
        utxtProjNo.Focus()
        ' ClearInsertText has just made the number field white, so it is turned red again here as
        ' a required-field cue for the new entry.
        utxtProjNo.Appearance.BackColor = Color.Red
    End Sub

    '// Menu Item Update Click
    Private Sub UpdateMnuItm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateMnuItm.Click
        ' mode becomes Edit before the row check, so with no active row the edit fields and
        ' intProjectID keep whatever they last held.
        mode = clsGlobal.FormMode.Edit
        Try
            If Not gridUserNav.ActiveRow Is Nothing Then
                ClearInsertText()

                intProjectID = CInt(gridUserNav.ActiveRow.Cells("ProjectID").Value.ToString)
                utxtProjNo.Text = gridUserNav.ActiveRow.Cells("ProjectNo").Value.ToString
                utxtProjName.Text = gridUserNav.ActiveRow.Cells("ProjectName").Value.ToString

                ' The flag is compared as text, case-insensitively. A Boolean True renders as
                ' "True" and matches, while False or an empty value leaves the box unchecked.
                If gridUserNav.ActiveRow.Cells("ProjectIsActive").Value.ToString.ToLower.Equals("true") = True Then
                    uchkIsActive.Checked = True
                Else
                    uchkIsActive.Checked = False
                End If
                utxtProjNo.Focus()
            End If
        Catch ex As Exception
            clsUtility.WriteToLogFile("UpdtMnuItem(Proj)", ex.Message)
        End Try
    End Sub

    '// Menu Item Delete Click
    Private Sub DeleteMnuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteMnuItem.Click
        Dim result As Integer
        Try
            If Not gridUserNav.ActiveRow Is Nothing Then
                result = MsgBox("Are you sure to delete this Project?", MsgBoxStyle.YesNo, "Delete Project")
                ' Any answer other than Yes leaves the project in place.
                If result = MsgBoxResult.Yes Then
                    ' Cells(0) is read by position and relies on ProjectID being the first column,
                    ' which InitializeLayout hides but does not remove.
                    Dim intDeleteProjectID As Integer = CInt(gridUserNav.ActiveRow.Cells(0).Value)
                    ' A False result is reported as the project being in use, separately from the
                    ' exception path below.
                    If clsDatabaseFunctions.ProjectDelete(intDeleteProjectID) = True Then
                        SetResultText("Project Deleted")
                        ClearInsertText()
                        PopulateDG(utxtSearchProjName.Text, utxtSearchProjNo.Text, uchkSearchIsActive.Checked)
                    Else
                        SetResultText("Error Delete! Project is in use")
                    End If
                End If
            End If
        Catch ex As Exception
            SetResultText("Error Delete")
            clsUtility.WriteToLogFile("DelMnuItem(Proj)", ex.Message)
        End Try
    End Sub

    '// Menu Item Select Click
    Private Sub SelectMnuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectMnuItem.Click
        Try
            ' The row must hold a ProjectID before anything is passed back; otherwise the form
            ' simply closes.
            If Not gridUserNav.ActiveRow Is Nothing AndAlso Not gridUserNav.ActiveRow.Cells("ProjectID").Value Is Nothing Then
                ' The parent's runtime type is compared with each known caller's type, and the ID
                ' goes to the combo box of the one that matches. A parent of any other type
                ' receives nothing.
                If frmParent.GetType Is frmSampleView.GetType() Then    'If frmSampleView
                    CType(frmParent, frmSampleView).cbxSearchProjectName.Value = gridUserNav.ActiveRow.Cells("ProjectID").Value
                ElseIf frmParent.GetType Is frmSampleEdit.GetType() Then 'If frmSampleEdit
                    CType(frmParent, frmSampleEdit).cbxProjectName.Value = gridUserNav.ActiveRow.Cells("ProjectID").Value
                ElseIf frmParent.GetType Is frmReportProject.GetType Then    'If frmReportProject
                    CType(frmParent, frmReportProject).cbxProject.Value = gridUserNav.ActiveRow.Cells("ProjectID").Value
                End If
            End If
            ' The form closes even when no row was chosen.
            Me.Close()
        Catch ex As Exception
            clsUtility.WriteToLogFile("SelectMnuItem(Proj)", ex.Message)
        End Try
    End Sub

#End Region

#Region " Button Click "

    '// Button Clear search clicked
    Private Sub ubtnClearSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ubtnClearSearch.Click
        ClearSearchText()
        ' Unchecking the active filter does not search again; the grid changes only on the next
        ' search.
        uchkSearchIsActive.Checked = False
    End Sub

    '// Button Clear in Create Project frame clicked
    Private Sub ubtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ubtnClear.Click
        ClearInsertText()
        ' Unlike Load, which checks the box, Clear leaves a new project unchecked.
        uchkIsActive.Checked = False
        mode = clsGlobal.FormMode.Create
        If Me.utxtProjName.Appearance.BackColor = Color.Red Then
            utxtProjName.Appearance.BackColor = Color.White
        End If
        If Me.utxtProjNo.Appearance.BackColor = Color.Red Then
            utxtProjNo.Appearance.BackColor = Color.White
        End If
    End Sub

    '// Button Save clicked
    Private Sub ubtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ubtnSave.Click
        Dim result As Boolean
        Dim dsTemp As DataSet = Nothing
        Dim blnRun As Boolean = True
        Try
            If ValidateInput() = True Then
                If mode = clsGlobal.FormMode.Create Then 'Create mode
                    ' A project number may belong to only one project, so an exact-number lookup
                    ' with no rows means the number is free to insert.
                    dsTemp = clsDatabaseFunctions.ProjectGetByNoExact(utxtProjNo.Text, True)
                    If dsTemp.Tables(0).Rows.Count = 0 Then
                        result = clsDatabaseFunctions.ProjectInsert(utxtProjNo.Text, utxtProjName.Text, uchkIsActive.Checked)
                        If result = True Then
                            SetResultText("Saved")
                        Else
                            SetResultText("Error!Not saved")
                            blnRun = False
                        End If
                    Else
                        utxtProjNo.Appearance.BackColor = Color.Red
                        SetResultText("Project Existed! Try again")
                        blnRun = False
                    End If
                Else    'Is in update mode
                    ' There are three outcomes when editing. No row with this number means it is
                    ' free. A first row whose ID equals intProjectID means the project kept its
                    ' own number. Any other ID means another project owns it. For example, when
                    ' editing ID 7 with number P10, a returned ID 7 updates and a returned ID 9 is
                    ' rejected.
                    dsTemp = clsDatabaseFunctions.ProjectGetByNoExact(utxtProjNo.Text, True)
                    If dsTemp.Tables(0).Rows.Count = 0 Then
                        result = clsDatabaseFunctions.ProjectUpdate(intProjectID, utxtProjNo.Text.Trim, utxtProjName.Text.Trim, uchkIsActive.Checked)
                        If result = True Then
                            SetResultText("Updated Project")
                        Else
                            SetResultText("Error! Project not updated")
                            blnRun = False
                        End If
                    Else
                        ' Only the first returned row is compared, and its first column is taken
                        ' as the project ID.
                        If dsTemp.Tables(0).Rows(0).Item(0).ToString.Equals(intProjectID.ToString) = True Then
                            result = clsDatabaseFunctions.ProjectUpdate(intProjectID, utxtProjNo.Text.Trim, utxtProjName.Text.Trim, uchkIsActive.Checked)
                            If result = True Then
                                SetResultText("Updated Project")
                            Else
                                SetResultText("Error! Project not updated")
                                blnRun = False
                            End If
                        Else
                            SetResultText("Project Existed! Try again")
                            utxtProjNo.Focus()
                            blnRun = False
                        End If
                    End If
                End If
            Else
                blnRun = False
                SetResultText("Red fields are required")
            End If
            ' blnRun stays True only when the insert or update succeeded, so failed saves keep the
            ' typed values for correction.
            If blnRun = True Then
                PopulateDG(utxtSearchProjName.Text, utxtSearchProjNo.Text, uchkSearchIsActive.Checked)
                gridUserNav.Select()
                ClearInsertText()
                ' mode still reflects the path just taken, so focus returns to the number box only
                ' after a create.
                If mode = clsGlobal.FormMode.Create Then
                    utxtProjNo.Focus()
                End If
                ' Back in Create mode, as after Clear, so the next save adds a new project.
                mode = clsGlobal.FormMode.Create
            End If
        Catch ex As Exception
            clsUtility.WriteToLogFile("Save(Proj)", ex.Message)
        End Try
    End Sub

    '// Button Search clicked
    Private Sub ubtnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ubtnSearch.Click
        PopulateDG(utxtSearchProjName.Text, utxtSearchProjNo.Text, uchkSearchIsActive.Checked)
    End Sub

    '// Button Delete clicked
    Private Sub ubtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ubtnDelete.Click
        Dim result As Integer
        Try
            result = MsgBox("Are you sure to delete this Project?", MsgBoxStyle.YesNo, "Delete User")
            If result = MsgBoxResult.Yes Then
                ' There is no ActiveRow check here. With no row selected, the exception below
                ' shows the error text, and unlike the menu path it writes nothing to the log.
                Dim intDeleteProjectID As Integer = CInt(gridUserNav.ActiveRow.Cells(0).Value)
                If clsDatabaseFunctions.ProjectDelete(intDeleteProjectID) = True Then
                    SetResultText("Project Deleted")
                    ClearInsertText()
                    PopulateDG(utxtSearchProjName.Text, utxtSearchProjNo.Text, uchkSearchIsActive.Checked)
                Else
                    SetResultText("Error Delete! Project is currently in use")
                End If
            End If
        Catch ex As Exception
            SetResultText("Error Delete!")
        End Try
    End Sub

#End Region

#Region " Grid Navigation "

    '// Double click in grid
    Private Sub gridUserNav_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles gridUserNav.DoubleClickRow
        Try
            ' In Select mode a double-click behaves like the Select menu item: it sends the ID to
            ' the parent and closes.
            If mode = clsGlobal.FormMode.Select Then
                If Not gridUserNav.ActiveRow.Cells("ProjectID").Value Is Nothing Then
                    If frmParent.GetType Is frmSampleView.GetType() Then    'If frmSampleView
                        CType(frmParent, frmSampleView).cbxSearchProjectName.Value = gridUserNav.ActiveRow.Cells("ProjectID").Value
                    ElseIf frmParent.GetType Is frmSampleEdit.GetType() Then 'If frmSampleEdit
                        CType(frmParent, frmSampleEdit).cbxProjectName.Value = gridUserNav.ActiveRow.Cells("ProjectID").Value
                    ElseIf frmParent.GetType Is frmReportProject.GetType Then    'If frmReportProject
                        CType(frmParent, frmReportProject).cbxProject.Value = gridUserNav.ActiveRow.Cells("ProjectID").Value
                    End If
                End If
                Me.Close()
            Else
                mode = clsGlobal.FormMode.Edit

                ' The clicked row comes from e.Row rather than ActiveRow. The fields are
                ' overwritten directly without ClearInsertText, so the red required colours are
                ' not reset here.
                intProjectID = CInt(e.Row.Cells("ProjectID").Value.ToString)
                utxtProjNo.Text = e.Row.Cells("ProjectNo").Value.ToString
                utxtProjName.Text = e.Row.Cells("ProjectName").Value.ToString

                If e.Row.Cells("ProjectIsActive").Value.ToString.ToLower.Equals("true") = True Then
                    uchkIsActive.Checked = True
                Else
                    uchkIsActive.Checked = False
                End If
                utxtProjNo.Focus()
            End If
        Catch ex As Exception
            clsUtility.WriteToLogFile("GridDblClick(Proj)", ex.Message)
        End Try
    End Sub

    '// Timer Result tick event
    Private Sub tmrResult_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrResult.Tick
        ' The message is one-shot: the timer stops and the label is cleared. SetResultText("")
        ' briefly restarts the timer, then stops it again because the text is empty.
        tmrResult.Stop()
        tmrResult.Enabled = False
        SetResultText("")
    End Sub

    '// Grid Initialize layout
    Private Sub gridUserNav_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles gridUserNav.InitializeLayout
        ' ProjectID is only hidden, so the handlers above can still read it by name and at index
        ' 0.
        gridUserNav.DisplayLayout.Bands(0).Columns("ProjectID").Hidden = True
        gridUserNav.DisplayLayout.Bands(0).Columns("ProjectName").Width = 530
        gridUserNav.DisplayLayout.Bands(0).Columns("ProjectNo").Width = 70
        gridUserNav.DisplayLayout.Bands(0).Columns("ProjectDate").Width = 80
        gridUserNav.DisplayLayout.Bands(0).Columns("ProjectIsActive").Width = 89
    End Sub

    '// Action after cell activate in grid
    Private Sub gridUserNav_AfterCellActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridUserNav.AfterCellActivate
        If Not gridUserNav.ActiveCell Is Nothing Then
            If Not tipInfo Is Nothing Then
                tipInfo = Nothing
            End If
            ' The tooltip shows the active cell's text, including mask literals and prompt
            ' characters, and is shown straight away rather than on hover.
            tipInfo = New UltraToolTipInfo(gridUserNav.ActiveCell.GetText(UltraWinMaskedEdit.MaskMode.IncludeBoth), Infragistics.Win.ToolTipImage.Default, "", Infragistics.Win.DefaultableBoolean.True)
            UltraToolTipManager1.SetUltraToolTip(gridUserNav, tipInfo)
            UltraToolTipManager1.ShowToolTip(gridUserNav)
        End If
    End Sub

    '// Grid Navigation KeyDown
    Private Sub gridUserNav_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gridUserNav.KeyDown
        ' In Select mode the grid ignores every key handled here, including F3, so the picker
        ' cannot edit or delete.
        If mode = clsGlobal.FormMode.Select Then
            Exit Sub
        End If

        ' Enter and Space load the active row for editing, in the same way as the Update menu
        ' item.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Space Then
            mode = clsGlobal.FormMode.Edit
            Try
                If Not gridUserNav.ActiveRow Is Nothing Then
                    ClearInsertText()
                    intProjectID = CInt(gridUserNav.ActiveRow.Cells("ProjectID").Value.ToString)
                    utxtProjNo.Text = gridUserNav.ActiveRow.Cells("ProjectNo").Value.ToString
                    utxtProjName.Text = gridUserNav.ActiveRow.Cells("ProjectName").Value.ToString

                    If gridUserNav.ActiveRow.Cells("ProjectIsActive").Value.ToString.ToLower.Equals("true") = True Then
                        uchkIsActive.Checked = True
                    Else
                        uchkIsActive.Checked = False
                    End If
                    utxtProjNo.Focus()
                End If
            Catch ex As Exception
                SetResultText("Error Delete!")
                clsUtility.WriteToLogFile("GridKeyPress(Proj)", ex.Message)
            End Try
        End If

        ' The Delete key follows the same confirm, delete and refresh steps as the Delete button,
        ' and it also writes to the log.
        If e.KeyCode = Keys.Delete Then
            Try
                Dim result As Integer = MsgBox("Are you sure to delete this Project?", MsgBoxStyle.YesNo, "Delete User")
                If result = MsgBoxResult.Yes Then
                    Dim intDeleteProjectID As Integer = CInt(gridUserNav.ActiveRow.Cells(0).Value)
                    If clsDatabaseFunctions.ProjectDelete(intDeleteProjectID) = True Then
                        SetResultText("Project Deleted")
                        ClearInsertText()
                        PopulateDG(utxtSearchProjName.Text, utxtSearchProjNo.Text, uchkSearchIsActive.Checked)
                    Else
                        SetResultText("Error Delete! Project is currently in use")
                    End If
                End If
            Catch ex As Exception
                SetResultText("Error Delete!")
                clsUtility.WriteToLogFile("GridKeyPressDelete(Proj)", ex.Message)
            End Try
        End If

        If e.KeyCode = Keys.F3 Then
            ' PerformClick routes F3 through ubtnSearch_Click, so every search uses the same three
            ' fields.
            ubtnSearch.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' F3 in the number search box runs the search without leaving the field.
    ''' </summary>
    Private Sub utxtSearchProjNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles utxtSearchProjNo.KeyDown
        If e.KeyCode = Keys.F3 Then
            ubtnSearch.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' F3 in the name search box behaves the same way.
    ''' </summary>
    Private Sub utxtSearchProjName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles utxtSearchProjName.KeyDown
        If e.KeyCode = Keys.F3 Then
            ubtnSearch.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' F3 on the active filter checkbox also runs the search, using the box's current state.
    ''' </summary>
    Private Sub uchkSearchIsActive_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles uchkSearchIsActive.KeyDown
        If e.KeyCode = Keys.F3 Then
            ubtnSearch.PerformClick()
        End If
    End Sub

#End Region

    '// Menu Strip export to excel
    Private Sub ExportMnuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportMnuItem.Click
        ' The export covers whatever rows the last search left in gridUserNav.
        clsUtility.ExportExcel("Project", gridUserNav, gridExport)
    End Sub

End Class
