''' <summary>
''' Searches samples, lists them in gridUserNav and acts on them, with behaviour split by Mode,
''' which Load reads once. The Search button (also pressed by F3 in a search field and by Enter in
''' the barcode box) and RunDefaultSearch call PopulateDG, unless the date check fails. PopulateDG
''' queries clsDatabaseFunctions, binds the first table, and turns export, label printing and
''' select-all on or off by row count. Outside Select mode, edit actions copy the active row into a
''' clsSample for frmSampleEdit, and deletes re-run the search. In Select mode, choosing a row
''' writes its sample number into a parent frmSampleEdit and closes this form.
''' </summary>
Public Class frmSampleView

    ''' <summary>
    ''' Tooltip for the last activated grid cell. It is replaced on each cell activation and
    ''' disabled after each search.
    ''' </summary>
    Private tipInfo As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo
    'variable holding the mode for this form
    Private m_mode As clsGlobal.FormMode
    Private lngSampleID As Long
    ''' <summary>
    ''' The form passed to the first constructor. Load copies its WindowState outside Select mode.
    ''' The select handlers write the chosen sample number into it when it is a frmSampleEdit.
    ''' </summary>
    Private frmParent As Form
    ''' <summary>
    ''' Set by Enter in the barcode box and read and cleared by PopulateDG. If a scan finds no rows
    ''' outside Select mode, a new frmSampleEdit opens for the scanned text.
    ''' </summary>
    Private m_blnScannerIsActive As Boolean = False

    ''' <summary>
    ''' Keeps the caller as frmParent. Use this constructor whenever Load or the select handlers
    ''' will read frmParent.
    ''' </summary>
    Public Sub New(ByRef frm As Form)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        frmParent = frm
    End Sub
    ''' <summary>
    ''' frmParent stays Nothing here. Load reads frmParent.WindowState outside Select mode, and the
    ''' select actions read frmParent, so those paths need the other constructor.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

#Region " PROPERTIES "
    ''' <summary>
    ''' property for this form
    ''' </summary>
    ''' <value>set and get the mode</value>
    ''' <remarks>property for this form</remarks>
    Public Property Mode() As clsGlobal.FormMode
        Get
            Return m_mode
        End Get
        Set(ByVal Value As clsGlobal.FormMode)
            ' Set Mode before the form is shown. Load reads it once to remove menu items and to
            ' show or hide the explorer bar items, and later changes do not redo that.
            m_mode = Value
        End Set
    End Property
#End Region

#Region "PUBLIC METHODS"

    ''' <summary>
    ''' Searches with the current text fields and no project filter, and always asks for active
    ''' samples (True). The Search button instead passes the inverse of uchkIsActive. The barcode
    ''' loses carriage returns and outer spaces, so "AB12" followed by a CR and a space is sent as
    ''' "AB12".
    ''' </summary>
    Public Sub RunDefaultSearch()
        PopulateDG(Me.utxtSearchSampleNo.Text.Trim, Me.utxtSearchSampleName.Text.Trim, Me.utxtSearchSampleLocAA.Text.Trim, Me.udtpkSampleStartDate.Value, Me.udtpkSampleEndDate.Value, "", Me.utxtBarcode.Text.Replace(Chr(13), "").Trim(), True)
    End Sub

#End Region


    ''' <summary>
    ''' Configures the menus for the mode, sizes the grid and navigator, loads the project list and
    ''' puts focus in the barcode box.
    ''' </summary>
    Private Sub frmSample_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.uchkEnableDate.Checked = False
        If Mode <> clsGlobal.FormMode.Select Then
            Mode = clsGlobal.FormMode.Create
            ' Menu items are removed by position, so this depends on the designer order of
            ' ctxMenuStrip. Adding or reordering items changes which item disappears.
            Me.ctxMenuStrip.Items.RemoveAt(3)
            Me.uexplerRightMenu.Groups(0).Items("Insert").Visible = True
            Me.uexplerRightMenu.Groups(0).Items("Update").Visible = True
            Me.uexplerRightMenu.Groups(0).Items("Delete").Visible = True
            Me.uexplerRightMenu.Groups("General").Items("Print Labels").Visible = True
            Me.uexplerRightMenu.Groups(0).Items("Select").Visible = False
            ' Opens maximized when the parent is maximized, otherwise in the normal state. This
            ' reads frmParent, so it must be set here.
            If frmParent.WindowState = FormWindowState.Maximized Then
                Me.WindowState = FormWindowState.Maximized
            Else
                Me.WindowState = FormWindowState.Normal
            End If
        Else
            ' Each RemoveAt(0) shifts the remaining items down, so three calls remove the first
            ' three items as originally ordered.
            Me.ctxMenuStrip.Items.RemoveAt(0)
            Me.ctxMenuStrip.Items.RemoveAt(0)
            Me.ctxMenuStrip.Items.RemoveAt(0)
            Me.uexplerRightMenu.Groups(0).Items("Insert").Visible = False
            Me.uexplerRightMenu.Groups(0).Items("Update").Visible = False
            Me.uexplerRightMenu.Groups(0).Items("Delete").Visible = False
            Me.uexplerRightMenu.Groups("General").Items("Print Labels").Visible = False
            Me.uexplerRightMenu.Groups(0).Items("Select").Visible = True
        End If
        ' Grid height is the form height minus the search group, the select-all checkbox and a 70
        ' pixel margin. For example, 700 - 150 - 20 - 70 gives 460.
        Me.gridUserNav.Size = New Size(Me.gridUserNav.Size.Width, Me.Size.Height - Me.ugrpbxSearchSample.Height - Me.uchkSelectAll.Height - 70)
        Me.gridUserNav.ContextMenuStrip = Me.ctxMenuStrip

        ' The navigator is pointed at the grid and placed 5 pixels below its bottom edge. It
        ' therefore has to run after the grid has been resized.
        Me.ugridNav.MyGrid = Me.gridUserNav
        Me.ugridNav.Location = New Point(Me.gridUserNav.Location.X, Me.gridUserNav.Location.Y + Me.gridUserNav.Height + 5)
        Call InitProjectName()  'project

        ' Focus starts in the barcode box so typed or scanned input goes there first.
        Me.utxtBarcode.Select()
    End Sub


#Region " METHODS/FUNCTIONS "

    ''' <summary>
    ''' Fills the project drop-down. ProjectID is the value member, and its value is what the Search
    ''' button sends to PopulateDG as the project filter.
    ''' </summary>
    Private Sub InitProjectName()
        ''data bind
        Me.cbxSearchProjectName.DisplayMember = "ProjectName"
        Me.cbxSearchProjectName.ValueMember = "ProjectID"
        Me.cbxSearchProjectName.DataSource = clsDatabaseFunctions.ProjectGetAll()
        Me.cbxSearchProjectName.DataBind()
        ' Every column is hidden first, so only columns unhidden below are shown. Any extra column
        ' that ProjectGetAll returns stays hidden.
        clsUtility.HideAllColumnInBands(Me.cbxSearchProjectName.DisplayLayout.Bands)
        'set visible true for ProjectName
        Me.cbxSearchProjectName.DisplayLayout.Bands(0).Columns("ProjectName").Hidden = False
        Me.cbxSearchProjectName.DisplayLayout.Bands(0).Columns("ProjectID").Hidden = True
        Me.cbxSearchProjectName.DisplayLayout.Bands(0).Columns("ProjectName").Header.Caption = "Project Name"
        Me.cbxSearchProjectName.DisplayLayout.Bands(0).Columns("ProjectName").Width = 200
    End Sub

    ''' <summary>
    ''' populate dataset 
    ''' </summary>
    ''' <remarks>subName</remarks>
    Public Sub PopulateDG(ByVal strSampleNo As String, ByVal strSampleName As String, ByVal strLoc As String, ByVal dtStartDate As Date, ByVal dtEndDate As Date, ByVal strProjID As String, ByVal strBarcode As String, ByVal blnIsActive As Boolean)
        ' Runs the query with all filters and binds the result. It then sets the navigator, menu
        ' items and select-all by row count, and handles a pending barcode scan that found
        ' nothing.
        Dim dSet As System.Data.DataSet

        ' Any failure is shown and logged, and the grid keeps whatever the failing step left in
        ' it.
        Try
            ' The date-filter checkbox state is passed alongside the two dates, so the dates are
            ' sent even when date filtering is switched off.
            dSet = clsDatabaseFunctions.GetSampleWithRelationship(strSampleNo, strSampleName, strLoc, strProjID, dtStartDate, dtEndDate, Me.uchkEnableDate.Checked, strBarcode, blnIsActive)
            ' Only the first table of the returned DataSet is bound to the grid.
            gridUserNav.DataSource = dSet.Tables(0)
            gridUserNav.DataBind()
            ' The navigator is given the grid again after the rebind, before the row count is
            ' checked.
            Me.ugridNav.MyGrid = Me.gridUserNav
            ' With no rows, the navigator is hidden and export, label printing and select-all are
            ' turned off.
            If gridUserNav.Rows.Count = 0 Then
                'no row found
                Me.ugridNav.Visible = False
                Me.uexplerRightMenu.Groups("General").Items("Print Labels").Settings.Enabled = Infragistics.Win.DefaultableBoolean.False
                Me.uexplerRightMenu.Groups("General").Items("Export").Settings.Enabled = Infragistics.Win.DefaultableBoolean.False
                Me.uchkSelectAll.Enabled = False

                ' The flag is cleared before the edit form opens, so one scan opens at most one
                ' form. The form gets the raw barcode box text, not the trimmed value used for the
                ' search.
                If m_blnScannerIsActive Then
                    m_blnScannerIsActive = False
                    If Me.Mode <> clsGlobal.FormMode.Select Then
                        Dim frm As New frmSampleEdit(Me, Me.utxtBarcode.Text)
                        frm.Show()
                    End If

                End If
            Else
                ' A search that finds rows ends the scan too, so a later typed search opens nothing.
                m_blnScannerIsActive = False
                Me.ugridNav.Visible = True
                Me.uexplerRightMenu.Groups("General").Items("Export").Settings.Enabled = Infragistics.Win.DefaultableBoolean.True
                Me.uexplerRightMenu.Groups("General").Items("Print Labels").Settings.Enabled = Infragistics.Win.DefaultableBoolean.True

                ' In Select mode this branch leaves select-all in whatever enabled state it
                ' already had.
                If Me.Mode <> clsGlobal.FormMode.Select Then
                    Me.uchkSelectAll.Enabled = True
                End If
            End If
            ' The tooltip of a previously activated cell is switched off, so it does not linger
            ' over the new rows.
            If Not (tipInfo Is Nothing) Then
                tipInfo.Enabled = Infragistics.Win.DefaultableBoolean.False
            End If
            ' Selecting the whole barcode text lets the next scan or typing replace it instead of
            ' appending.
            Me.utxtBarcode.SelectAll()

        Catch ex As Exception
            SetResultText("Error Search!")
            clsUtility.WriteToLogFile("PopulateDG(SampleView)", ex.Message & "++++++" & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' clear search editor 
    ''' </summary>
    ''' <remarks>ClearSearchText</remarks>
    Public Sub ClearSearchText()
        'set default store
        Me.utxtBarcode.Text = ""
        Me.utxtSearchSampleNo.Text = ""
        Me.utxtSearchSampleName.Text = ""
        Me.utxtSearchSampleLocAA.Text = ""
        Me.utxtSearchSampleLocTN.Text = ""
        Me.utxtSearchSampleLocRN.Text = ""
        Me.utxtSearchSampleLocCN.Text = ""
        Me.utxtSearchSampleLocVN.Text = ""
        ' An empty value means no project. The Search button then sends "" as the project filter.
        Me.cbxSearchProjectName.Value = ""
        Me.udtpkSampleStartDate.Value = Today
        Me.udtpkSampleEndDate.Value = Today
        ' Setting Checked to False raises CheckedChanged only if the box was checked, and that
        ' handler disables both pickers. The next line disables the start picker in either case.
        Me.uchkEnableDate.Checked = False
        Me.udtpkSampleStartDate.Enabled = False
        ' Focus goes back to the barcode box, ready for the next scan.
        Me.utxtBarcode.Select()
    End Sub

    ''' <summary>
    '''   build Sample Location from the db location value
    '''   split original string seperate by '-'
    ''' </summary>
    ''' <returns>clsLocation class</returns>
    ''' <remarks>build Sample Location from the db location value</remarks>
    Private Function GetSampleLocation(ByVal strSampleLoc As String) As clsLocation
        ' Splits a stored location on '-' and returns a clsLocation only when there are exactly
        ' five parts. "01-02-03-04-05" gives AA "01" through VN "05". "01-02-03", an empty string,
        ' or a part that itself holds '-' gives Nothing, and callers then leave the sample's
        ' location fields unset.
        Dim location As clsLocation
        Dim s() As String = Nothing
        Dim c As Char() = {"-"c}
        location = Nothing

        s = strSampleLoc.Split(c)
        If s.Length = 5 Then
            location = New clsLocation(s(0), s(1), s(2), s(3), s(4))
        End If

        Return location
    End Function

    ''' <summary>
    ''' show the result
    ''' </summary>
    ''' <param name="strText"></param>
    ''' <remarks>SetResultText</remarks>
    Private Sub SetResultText(ByVal strText As String)
        ' Shows a status message under the grid and starts or restarts tmrResult. An empty message
        ' clears the text and stops the timer instead.
        Me.ulblResult.Text = strText
        ' A call while the timer runs restarts it, so each message gets the full 2000 ms
        ' countdown.
        If Me.tmrResult.Enabled Then
            tmrResult.Stop()
            tmrResult.Start()
        Else
            Me.tmrResult.Enabled = True
            tmrResult.Start()

        End If
        ' The tick handler passes "" here. The timer is started and then stopped at once, so
        ' clearing never schedules another tick. The label stays visible with empty text.
        If strText.Length = 0 Then
            tmrResult.Stop()
            Me.tmrResult.Enabled = False

        End If
        ' The label's right edge is aligned to the grid width and it sits 10 pixels below the
        ' grid. With a grid 800 wide and a label 200 wide, X is 800 - 200 + 4 = 604.
        Me.ulblResult.Location = New Point(Me.gridUserNav.Width - Me.ulblResult.Width + 4, Me.gridUserNav.Location.Y + Me.gridUserNav.Height + 10)
        Me.ulblResult.Visible = True
    End Sub

    ''' <summary>
    ''' Check for start date less than end date
    ''' </summary>
    ''' <remarks>ValidateDateInput</remarks>
    Private Function ValidateDateInput() As Boolean
        ' Returns False, shows a message and resets both pickers to today when the start is later
        ' than the end. Time of day counts: start at noon and end at 9 a.m. on the same day give
        ' +3 hours and are rejected. Equal values give 0 and pass.
        Dim blnResult As Boolean = True
        Dim tspan As New System.TimeSpan
        tspan = Me.udtpkSampleStartDate.Value.Subtract(Me.udtpkSampleEndDate.Value)
        If tspan.TotalHours > 0 Then
            blnResult = False
            MsgBox("Start Date can not be greater than End Date!", MsgBoxStyle.Critical, "Invalid Date")
            Me.udtpkSampleStartDate.Value = Today
            Me.udtpkSampleEndDate.Value = Today
        End If
        Return blnResult
    End Function

    ''' <summary>
    ''' Marks every row in the grid's Rows collection as selected, by index. An empty grid is
    ''' skipped.
    ''' </summary>
    Private Sub SelectAllGridRows()
        If Me.gridUserNav.Rows.Count > 0 Then
            Dim i As Integer = 0
            For i = 0 To Me.gridUserNav.Rows.Count - 1
                Me.gridUserNav.Rows(i).Selected = True
            Next
        End If
    End Sub

    ''' <summary>
    ''' Clears the selection flag on every row in the grid's Rows collection.
    ''' </summary>
    Private Sub SelectNoGridRow()
        If Me.gridUserNav.Rows.Count > 0 Then
            Dim i As Integer = 0
            For i = 0 To Me.gridUserNav.Rows.Count - 1
                Me.gridUserNav.Rows(i).Selected = False

            Next
        End If
    End Sub

    Private Sub PrintLabelForSelected()

        ' Writes the selected rows as CSV to clsGlobal.g_strLabelDataPath and then hands off to
        ' the label utilities. Errors only show a status message and are logged.
        Dim objFile As IO.StreamWriter = Nothing

        Dim row As Infragistics.Win.UltraWinGrid.UltraGridRow
        Dim rEnumerator As Infragistics.Win.UltraWinGrid.RowEnumerator
        Try


            ' Any earlier label data file is removed, so the file holds only this run's rows.
            If IO.File.Exists(clsGlobal.g_strLabelDataPath) Then
                IO.File.Delete(clsGlobal.g_strLabelDataPath)

            End If
            objFile = New IO.StreamWriter(clsGlobal.g_strLabelDataPath, False)
            ' The header column order must match the field order written for each row below.
            objFile.WriteLine("Barcode" & "," & "SampleNo" & "," & "Name" & "," & "ParentNo" & "," & "Date" & "," & "Location" & "," & "Notes" & "," & "ProjectName" & "," & "UserName")
            ' When the grid has no rows, the file gets only the header and the label steps still
            ' run.
            If Me.gridUserNav.Rows.Count > 0 Then
                ' With rows present but none selected, the user is told how to select. The file
                ' keeps only the header, and no label is created.
                If gridUserNav.Selected.Rows.Count = 0 Then
                    MsgBox("Please select data for printing." & ControlChars.NewLine & "Click on Row's Button." & ControlChars.NewLine & "Use Ctrl for multiple rows selection.", MsgBoxStyle.Information, "Label Printing")
                    objFile.Close()
                    Exit Sub
                End If

                ' Only selected rows are written, one line each, in the order of the Selected
                ' collection.
                rEnumerator = gridUserNav.Selected.Rows.GetEnumerator

                While rEnumerator.MoveNext
                    ' SampleDate is written from the cell value's own ToString, not from the
                    ' grid's dd/MM/yy display format.
                    row = rEnumerator.Current()
                    ' Fields are joined with commas, each quoted where it holds one. Value.ToString
                    ' turns DBNull into an empty field.
                    objFile.WriteLine(clsUtility.CsvField(row.Cells("SampleBarCode").Value.ToString) & "," & clsUtility.CsvField(row.Cells("SampleNo").Value.ToString) & "," & clsUtility.CsvField(row.Cells("SampleName").Value.ToString) & "," & clsUtility.CsvField(row.Cells("SampleParentNo").Value.ToString) & "," & clsUtility.CsvField(row.Cells("SampleDate").Value.ToString) & "," & clsUtility.CsvField(row.Cells("SampleLocation").Value.ToString) & "," & clsUtility.CsvField(row.Cells("SampleNotes").Value.ToString) & "," & clsUtility.CsvField(row.Cells("ProjectName").Value.ToString) & "," & clsUtility.CsvField(row.Cells("UserName").Value.ToString))

                End While
            End If
            ' The writer is closed before the label utilities run, so every line is flushed to
            ' disk first.
            objFile.Close()
            clsUtility.GetLabelSoftwarePath()
            clsUtility.CreateLabel()


        Catch ex As Exception
            SetResultText("Error! Labels not printed")
            clsUtility.WriteToLogFile("PrintLabelForSelected", ex.Message)


        End Try


    End Sub

    ''' <summary>
    ''' Shows frmLabelFormat modally and returns its result. Using disposes the dialog. Labels are
    ''' printed only when this returns OK.
    ''' </summary>
    Private Function SelectLabelFormat() As DialogResult
        Using frm As New frmLabelFormat(True)
            Return frm.ShowDialog()
        End Using

    End Function

#End Region

    ''' <summary>
    ''' Sets captions, widths and visibility by column name whenever the grid lays out a new data
    ''' source. The names must match the columns returned by GetSampleWithRelationship.
    ''' </summary>
    Private Sub gridUserNav_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles gridUserNav.InitializeLayout

        ' ID columns are hidden but still bound. The edit and delete handlers read SampleID,
        ' SampleParentID, ProjectID and IsActive from these cells.
        Me.gridUserNav.DisplayLayout.Bands(0).Columns("SampleID").Hidden = True
        Me.gridUserNav.DisplayLayout.Bands(0).Columns("SampleParentID").Hidden = True

        Me.gridUserNav.DisplayLayout.Bands(0).Columns("SampleNo").Header.Caption = "Sample No."
        Me.gridUserNav.DisplayLayout.Bands(0).Columns("SampleNo").Width = 80

        Me.gridUserNav.DisplayLayout.Bands(0).Columns("SampleParentNo").Header.Caption = "Parent No."
        Me.gridUserNav.DisplayLayout.Bands(0).Columns("SampleParentNo").Width = 80


        Me.gridUserNav.DisplayLayout.Bands(0).Columns("SampleName").Header.Caption = "Sample Name"
        Me.gridUserNav.DisplayLayout.Bands(0).Columns("SampleName").Width = 150

        Me.gridUserNav.DisplayLayout.Bands(0).Columns("SampleDate").Header.Caption = "Date"
        Me.gridUserNav.DisplayLayout.Bands(0).Columns("SampleDate").Width = 60

        Me.gridUserNav.DisplayLayout.Bands(0).Columns("SampleLocation").Header.Caption = "Location"
        Me.gridUserNav.DisplayLayout.Bands(0).Columns("SampleLocation").Width = 100

        Me.gridUserNav.DisplayLayout.Bands(0).Columns("SampleNotes").Header.Caption = "Notes"
        Me.gridUserNav.DisplayLayout.Bands(0).Columns("SampleNotes").Width = 100

        Me.gridUserNav.DisplayLayout.Bands(0).Columns("ProjectName").Header.Caption = "Project Name"
        Me.gridUserNav.DisplayLayout.Bands(0).Columns("ProjectName").Width = 90

        Me.gridUserNav.DisplayLayout.Bands(0).Columns("SampleBarCode").Header.Caption = "Barcode"
        Me.gridUserNav.DisplayLayout.Bands(0).Columns("SampleBarCode").Width = 80

        Me.gridUserNav.DisplayLayout.Bands(0).Columns("UserID").Hidden = True
        Me.gridUserNav.DisplayLayout.Bands(0).Columns("UserName").Header.Caption = "User"
        Me.gridUserNav.DisplayLayout.Bands(0).Columns("UserName").Width = 60

        Me.gridUserNav.DisplayLayout.Bands(0).Columns("ProjectID").Hidden = True


        'set format date
        Me.gridUserNav.DisplayLayout.Bands(0).Columns("SampleDate").Format = "dd/MM/yy"

        Me.gridUserNav.DisplayLayout.Bands(0).Columns("IsActive").Hidden = True

    End Sub


#Region " CONTROL EVENTS "


    ''' <summary>
    ''' The four calls differ only in the project argument: "" when none is chosen, otherwise the
    ''' ProjectID value as text. The isActive argument is the inverse of uchkIsActive. Only the
    ''' first location box is sent as the location filter.
    ''' </summary>
    Private Sub ubtnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ubtnSearch.Click
        If uchkEnableDate.Checked = True Then
            ' With date filtering on, nothing is searched when the start date is later than the
            ' end date.
            If (ValidateDateInput() = True) Then
                ' With no project chosen, any typed combo text is cleared so the empty filter
                ' matches what the box shows.
                If Me.cbxSearchProjectName.Value = Nothing Then
                    Me.cbxSearchProjectName.Text = ""
                    PopulateDG(Me.utxtSearchSampleNo.Text.Trim, Me.utxtSearchSampleName.Text.Trim, Me.utxtSearchSampleLocAA.Text.Trim, Me.udtpkSampleStartDate.Value, Me.udtpkSampleEndDate.Value, "", utxtBarcode.Text.Replace(Chr(13), "").Trim(), Not Me.uchkIsActive.Checked)
                Else
                    PopulateDG(Me.utxtSearchSampleNo.Text.Trim, Me.utxtSearchSampleName.Text.Trim, Me.utxtSearchSampleLocAA.Text.Trim, Me.udtpkSampleStartDate.Value, Me.udtpkSampleEndDate.Value, Me.cbxSearchProjectName.Value.ToString(), utxtBarcode.Text.Replace(Chr(13), "").Trim(), Not Me.uchkIsActive.Checked)
                    'search with data base projetID
                End If
            End If
        Else
            If Me.cbxSearchProjectName.Value = Nothing Then
                Me.cbxSearchProjectName.Text = ""
                PopulateDG(Me.utxtSearchSampleNo.Text.Trim, Me.utxtSearchSampleName.Text.Trim, Me.utxtSearchSampleLocAA.Text.Trim, Me.udtpkSampleStartDate.Value, Me.udtpkSampleEndDate.Value, "", utxtBarcode.Text.Replace(Chr(13), "").Trim(), Not Me.uchkIsActive.Checked)
            Else
                PopulateDG(Me.utxtSearchSampleNo.Text.Trim, Me.utxtSearchSampleName.Text.Trim, Me.utxtSearchSampleLocAA.Text.Trim, Me.udtpkSampleStartDate.Value, Me.udtpkSampleEndDate.Value, Me.cbxSearchProjectName.Value.ToString(), utxtBarcode.Text.Replace(Chr(13), "").Trim(), Not Me.uchkIsActive.Checked)
                'search with data base projetID
            End If
        End If

    End Sub

    ''' <summary>
    ''' The date pickers are usable only while date filtering is on. Turning it on moves focus to
    ''' the start date.
    ''' </summary>
    Private Sub uchkEnableDate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uchkEnableDate.CheckedChanged
        If uchkEnableDate.Checked = True Then
            udtpkSampleStartDate.Enabled = True
            udtpkSampleEndDate.Enabled = True
            udtpkSampleStartDate.Focus()
        Else
            udtpkSampleStartDate.Enabled = False
            udtpkSampleEndDate.Enabled = False
        End If
    End Sub


    Private Sub ubtnClearSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ubtnClearSearch.Click
        ClearSearchText()
    End Sub

    ''' <summary>
    ''' In Select mode this uses the active row, writes its SampleNo into the parent only when the
    ''' parent is a frmSampleEdit, and closes this form. Otherwise it opens an edit form for the
    ''' double-clicked row.
    ''' </summary>
    Private Sub gridUserNav_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles gridUserNav.DoubleClickRow
        Dim frm As frmSampleEdit
        Dim objSample As New clsSample
        Dim sampleLoc As clsLocation
        If Mode = clsGlobal.FormMode.Select Then
            If Not Me.gridUserNav.ActiveRow.Cells("SampleNo").Value Is Nothing Then
                If frmParent.GetType Is My.Forms.frmSampleEdit.GetType Then
                    CType(frmParent, frmSampleEdit).cbxSampleParentNo.Text = Me.gridUserNav.ActiveRow.Cells("SampleNo").Value
                End If

                Me.Close()
            End If
        Else
            ' A null parent leaves ParentID at its clsSample default. Other fields are read as
            ' text, so CLng, CInt and CBool need SampleID, ProjectID and IsActive to hold
            ' convertible text.
            If Not e.Row.Cells("SampleParentID").Value Is DBNull.Value Then
                objSample.ParentID = CLng(e.Row.Cells("SampleParentID").Value)
            End If

            ' The same row-to-clsSample copy appears in UpdateMnuItm_Click, the explorer bar
            ' Update case and gridUserNav_KeyDown. A column change must be made in every copy.
            objSample.ID = CLng(e.Row.Cells("SampleID").Value.ToString)
            objSample.No = e.Row.Cells("SampleNo").Value.ToString
            objSample.Name = e.Row.Cells("SampleName").Value.ToString
            objSample.ProjID = CInt(e.Row.Cells("ProjectID").Value.ToString)
            objSample.ProjName = e.Row.Cells("ProjectName").Value.ToString
            objSample.Barcode = e.Row.Cells("SampleBarCode").Value.ToString
            objSample.Notes = e.Row.Cells("SampleNotes").Value.ToString
            objSample.IsActive = CBool(e.Row.Cells("IsActive").Value.ToString)

            ' When the location does not split into five parts, the AA to VN fields stay unset.
            sampleLoc = GetSampleLocation(e.Row.Cells("SampleLocation").Value.ToString)
            If Not sampleLoc Is Nothing Then
                objSample.AA = sampleLoc.AA
                objSample.TN = sampleLoc.TN
                objSample.RN = sampleLoc.RN
                objSample.CN = sampleLoc.CN
                objSample.VN = sampleLoc.VN
            End If

            ' The edit form opens modeless, with this form passed to it.
            frm = New frmSampleEdit(objSample, Me)
            frm.Show()

        End If
    End Sub

    ''' <summary>
    ''' Opens a blank edit form, modeless, with this form passed to it.
    ''' </summary>
    Private Sub InsertMnuItm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertMnuItm.Click
        Dim frm As New frmSampleEdit(Me)
        frm.Show()

    End Sub

    'update sample click sub event
    Private Sub UpdateMnuItm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateMnuItm.Click
        'check for grid rows
        Dim frm As frmSampleEdit
        Dim objSample As clsSample
        Dim sampleLoc As clsLocation
        ' With no active row, nothing opens and focus moves to the sample number box.
        If Not Me.gridUserNav.ActiveRow Is Nothing Then

            objSample = New clsSample


            If Not Me.gridUserNav.ActiveRow.Cells("SampleParentID").Value Is DBNull.Value Then
                objSample.ParentID = CLng(Me.gridUserNav.ActiveRow.Cells("SampleParentID").Value)
            End If

            objSample.ID = CLng(Me.gridUserNav.ActiveRow.Cells("SampleID").Value.ToString)
            objSample.No = Me.gridUserNav.ActiveRow.Cells("SampleNo").Value.ToString
            objSample.Name = Me.gridUserNav.ActiveRow.Cells("SampleName").Value.ToString
            objSample.ProjID = CInt(Me.gridUserNav.ActiveRow.Cells("ProjectID").Value.ToString)
            objSample.ProjName = Me.gridUserNav.ActiveRow.Cells("ProjectName").Value.ToString
            objSample.Barcode = Me.gridUserNav.ActiveRow.Cells("SampleBarCode").Value.ToString
            objSample.Notes = Me.gridUserNav.ActiveRow.Cells("SampleNotes").Value.ToString
            objSample.IsActive = CBool(Me.gridUserNav.ActiveRow.Cells("IsActive").Value.ToString)

            sampleLoc = GetSampleLocation(Me.gridUserNav.ActiveRow.Cells("SampleLocation").Value.ToString)
            If Not sampleLoc Is Nothing Then
                objSample.AA = sampleLoc.AA
                objSample.TN = sampleLoc.TN
                objSample.RN = sampleLoc.RN
                objSample.CN = sampleLoc.CN
                objSample.VN = sampleLoc.VN
            End If

            frm = New frmSampleEdit(objSample, Me)
            frm.Show()
        Else
            utxtSearchSampleNo.Focus()
        End If
    End Sub

    'delete sample click sub event
    Private Sub DeleteMnuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteMnuItem.Click
        ' Deletes the active sample after confirmation. When SampleDelete returns False, the
        ' message asks for child samples to be deleted first.
        If Not Me.gridUserNav.ActiveRow Is Nothing Then
            Dim result As Integer = MsgBox("Are you sure to delete this Sample?", MsgBoxStyle.YesNo, "Delete Sample")
            If result = MsgBoxResult.Yes Then
                If clsDatabaseFunctions.SampleDelete(CLng(Me.gridUserNav.ActiveRow.Cells("SampleID").Value)) = True Then
                    SetResultText("Sample Deleted")

                    ' Re-runs the search through the button, so the grid refreshes with the
                    ' current criteria, including the date check.
                    ubtnSearch.PerformClick()
                Else
                    SetResultText("Error! Please make you delete child samples first")

                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Runs when the message time is up. Passing "" clears the text and leaves the timer stopped.
    ''' </summary>
    Private Sub tmrResult_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrResult.Tick
        tmrResult.Stop()
        Me.tmrResult.Enabled = False
        SetResultText("")
    End Sub

    ''' <summary>
    ''' The location boxes move focus on once two characters are typed: AA to TN, RN, CN, then VN.
    ''' Only a length of exactly two triggers the move.
    ''' </summary>
    Private Sub utxtSearchSampleLocAA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles utxtSearchSampleLocAA.TextChanged
        If utxtSearchSampleLocAA.Text.Length = 2 Then
            utxtSearchSampleLocTN.Focus()
        End If
    End Sub

    Private Sub utxtSearchSampleLocTN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles utxtSearchSampleLocTN.TextChanged
        If utxtSearchSampleLocTN.Text.Length = 2 Then
            utxtSearchSampleLocRN.Focus()
        End If
    End Sub

    Private Sub utxtSearchSampleLocRN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles utxtSearchSampleLocRN.TextChanged
        If utxtSearchSampleLocRN.Text.Length = 2 Then
            utxtSearchSampleLocCN.Focus()
        End If
    End Sub

    Private Sub utxtSearchSampleLocCN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles utxtSearchSampleLocCN.TextChanged
        If utxtSearchSampleLocCN.Text.Length = 2 Then
            utxtSearchSampleLocVN.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Opens the project form in Select mode as a modal dialog and disposes it when it closes.
    ''' </summary>
    Private Sub btnSearchProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchProject.Click
        ' Show Project Form  (Select mode, modal)
        Dim frm As New frmProject(clsGlobal.FormMode.Select, Me)
        frm.FormBorderStyle = Windows.Forms.FormBorderStyle.Fixed3D
        frm.MaximizeBox = False
        frm.WindowState = FormWindowState.Normal
        frm.Text = "Project - Select Only Mode"
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub SelectMnuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectMnuItem.Click

        ' This item stays in the menu only in Select mode, since Load removes it otherwise.
        ' frmParent must then be a frmSampleEdit. Without an active row it only closes.
        If Not Me.gridUserNav.ActiveRow Is Nothing AndAlso Not Me.gridUserNav.ActiveRow.Cells("SampleNo").Value Is Nothing Then
            CType(frmParent, frmSampleEdit).cbxSampleParentNo.Text = Me.gridUserNav.ActiveRow.Cells("SampleNo").Value
        End If

        Me.Close()
    End Sub

    ''' <summary>
    ''' Dispatches explorer bar clicks by item key, so the keys must match the item keys in the
    ''' designer. Any exception is only logged and the user sees no message.
    ''' </summary>
    Private Sub uexplerRightMenu_ItemClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles uexplerRightMenu.ItemClick
        Try

            Select Case e.Item.Key
                ' Opens a blank edit form, as the Insert menu item does.
                Case "Insert"
                    Dim frm As New frmSampleEdit(Me)
                    frm.Show()

                ' Copies the active row into a clsSample and opens the edit form. With no active
                ' row, focus moves to the sample number box.
                Case "Update"
                    If Not Me.gridUserNav.ActiveRow Is Nothing Then
                        Dim objSample As New clsSample
                        Dim frm As frmSampleEdit
                        Dim sampleLoc As clsLocation
                        If Not Me.gridUserNav.ActiveRow.Cells("SampleParentID").Value Is DBNull.Value Then
                            objSample.ParentID = CLng(Me.gridUserNav.ActiveRow.Cells("SampleParentID").Value)
                        End If

                        objSample.ID = CLng(Me.gridUserNav.ActiveRow.Cells("SampleID").Value.ToString)
                        objSample.No = Me.gridUserNav.ActiveRow.Cells("SampleNo").Value.ToString
                        objSample.Name = Me.gridUserNav.ActiveRow.Cells("SampleName").Value.ToString
                        objSample.ProjID = CInt(Me.gridUserNav.ActiveRow.Cells("ProjectID").Value.ToString)
                        objSample.ProjName = Me.gridUserNav.ActiveRow.Cells("ProjectName").Value.ToString
                        objSample.Barcode = Me.gridUserNav.ActiveRow.Cells("SampleBarCode").Value.ToString
                        objSample.Notes = Me.gridUserNav.ActiveRow.Cells("SampleNotes").Value.ToString
                        objSample.IsActive = CBool(Me.gridUserNav.ActiveRow.Cells("IsActive").Value.ToString)

                        sampleLoc = GetSampleLocation(Me.gridUserNav.ActiveRow.Cells("SampleLocation").Value.ToString)
                        If Not sampleLoc Is Nothing Then
                            objSample.AA = sampleLoc.AA
                            objSample.TN = sampleLoc.TN
                            objSample.RN = sampleLoc.RN
                            objSample.CN = sampleLoc.CN
                            objSample.VN = sampleLoc.VN
                        End If

                        frm = New frmSampleEdit(objSample, Me)
                        frm.Show()
                    Else
                        utxtSearchSampleNo.Focus()
                    End If

                ' Confirms, deletes and re-runs the search, as DeleteMnuItem_Click does.
                Case "Delete"
                    If Not Me.gridUserNav.ActiveRow Is Nothing Then
                        Dim result As Integer = MsgBox("Are you sure to delete this Sample?", MsgBoxStyle.YesNo, "Delete Sample")
                        If result = MsgBoxResult.Yes Then
                            If clsDatabaseFunctions.SampleDelete(CLng(Me.gridUserNav.ActiveRow.Cells("SampleID").Value)) = True Then
                                SetResultText("Sample Deleted")

                                ubtnSearch.PerformClick()
                            Else
                                SetResultText("Error! Please make you delete child samples first")

                            End If

                        End If

                    End If

                ' The form closes even when no row is active. In that case nothing is written to
                ' the parent.
                Case "Select"
                    If Not Me.gridUserNav.ActiveRow Is Nothing AndAlso Not Me.gridUserNav.ActiveRow.Cells("SampleNo").Value Is Nothing Then
                        If frmParent.GetType Is My.Forms.frmSampleEdit.GetType Then
                            CType(frmParent, frmSampleEdit).cbxSampleParentNo.Text = Me.gridUserNav.ActiveRow.Cells("SampleNo").Value
                        End If
                    End If

                    Me.Close()
                Case "Export"
                    ' Exports the grid under the title "Samples(Vials)" through clsUtility, also
                    ' passing gridExport.
                    clsUtility.ExportExcel("Samples(Vials)", Me.gridUserNav, gridExport)

                Case "Print Labels"
                    ' Labels are printed only when the format dialog returns OK.
                    If SelectLabelFormat() = System.Windows.Forms.DialogResult.OK Then
                        PrintLabelForSelected()
                    End If


            End Select


        Catch ex As Exception
            clsUtility.WriteToLogFile("View Right Menu", ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Shows the active cell's full text as a grid-wide tooltip. IncludeBoth keeps mask literals
    ''' and prompt characters in that text.
    ''' </summary>
    Private Sub gridUserNav_AfterCellActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridUserNav.AfterCellActivate
        If Not Me.gridUserNav.ActiveCell Is Nothing Then
            If Not tipInfo Is Nothing Then
                tipInfo = Nothing
            End If
            tipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo(Me.gridUserNav.ActiveCell.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth) _
                                                                            , Infragistics.Win.ToolTipImage.Default, "", Infragistics.Win.DefaultableBoolean.True)
            UltraToolTipManager1.SetUltraToolTip(Me.gridUserNav, tipInfo)
            UltraToolTipManager1.ShowToolTip(Me.gridUserNav)

        End If
    End Sub

    ''' <summary>
    ''' Grid keys act only outside Select mode and only with an active row: Enter or Space opens the
    ''' edit form, and Delete asks to delete. Errors are logged without a message.
    ''' </summary>
    Private Sub gridUserNav_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gridUserNav.KeyDown
        If Me.gridUserNav.ActiveRow Is Nothing Then Exit Sub
        Try

            If Mode <> clsGlobal.FormMode.Select Then
                If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Space Then

                    Dim objSample As New clsSample
                    Dim sampleLoc As clsLocation
                    If Mode = clsGlobal.FormMode.Select Then
                        If Not Me.gridUserNav.ActiveRow.Cells("SampleNo").Value Is Nothing Then
                            If frmParent.GetType Is My.Forms.frmSampleEdit.GetType Then
                                CType(frmParent, frmSampleEdit).cbxSampleParentNo.Text = Me.gridUserNav.ActiveRow.Cells("SampleNo").Value
                            End If
                        End If

                        Me.Close()

                    Else
                        ' Builds the clsSample from the active row, with the same conversions as
                        ' the double-click handler.
                        If Not Me.gridUserNav.ActiveRow.Cells("SampleParentID").Value Is DBNull.Value Then
                            objSample.ParentID = CLng(Me.gridUserNav.ActiveRow.Cells("SampleParentID").Value)
                        End If

                        objSample.ID = CLng(Me.gridUserNav.ActiveRow.Cells("SampleID").Value.ToString)
                        objSample.No = Me.gridUserNav.ActiveRow.Cells("SampleNo").Value.ToString
                        objSample.Name = Me.gridUserNav.ActiveRow.Cells("SampleName").Value.ToString
                        objSample.ProjID = CInt(Me.gridUserNav.ActiveRow.Cells("ProjectID").Value.ToString)
                        objSample.ProjName = Me.gridUserNav.ActiveRow.Cells("ProjectName").Value.ToString
                        objSample.Barcode = Me.gridUserNav.ActiveRow.Cells("SampleBarCode").Value.ToString
                        objSample.Notes = Me.gridUserNav.ActiveRow.Cells("SampleNotes").Value.ToString
                        objSample.IsActive = CBool(Me.gridUserNav.ActiveRow.Cells("IsActive").Value.ToString)

                        sampleLoc = GetSampleLocation(Me.gridUserNav.ActiveRow.Cells("SampleLocation").Value.ToString)
                        If Not sampleLoc Is Nothing Then
                            objSample.AA = sampleLoc.AA
                            objSample.TN = sampleLoc.TN
                            objSample.RN = sampleLoc.RN
                            objSample.CN = sampleLoc.CN
                            objSample.VN = sampleLoc.VN
                        End If


                        Dim frm As New frmSampleEdit(objSample, Me)
                        frm.Show()

                    End If


                End If
                ' Same confirm, delete and re-search sequence as the Delete menu item.
                If e.KeyCode = Keys.Delete And Mode <> clsGlobal.FormMode.Select Then
                    Dim result As Integer = MsgBox("Are you sure to delete this Sample?", MsgBoxStyle.YesNo, "Delete Sample")
                    If result = MsgBoxResult.Yes Then
                        If clsDatabaseFunctions.SampleDelete(CLng(Me.gridUserNav.ActiveRow.Cells("SampleID").Value)) = True Then
                            SetResultText("Sample Deleted")

                            ubtnSearch.PerformClick()
                        Else
                            SetResultText("Error! Please make you delete child samples first")

                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            clsUtility.WriteToLogFile("SampleView(KeyPress)", ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' F3 in any search field presses the Search button. The handlers below do the same for each
    ''' remaining field.
    ''' </summary>
    Private Sub utxtSearchSampleNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles utxtSearchSampleNo.KeyDown
        If e.KeyCode = Keys.F3 Then
            Me.ubtnSearch.PerformClick()
        End If
    End Sub
    Private Sub utxtSearchSampleName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles utxtSearchSampleName.KeyDown
        If e.KeyCode = Keys.F3 Then
            Me.ubtnSearch.PerformClick()
        End If
    End Sub
    Private Sub utxtSearchSampleLocAA_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles utxtSearchSampleLocAA.KeyDown
        If e.KeyCode = Keys.F3 Then
            Me.ubtnSearch.PerformClick()
        End If
    End Sub
    Private Sub utxtSearchSampleLocTN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles utxtSearchSampleLocTN.KeyDown
        If e.KeyCode = Keys.F3 Then
            Me.ubtnSearch.PerformClick()
        End If
    End Sub
    Private Sub utxtSearchSampleLocRN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles utxtSearchSampleLocRN.KeyDown
        If e.KeyCode = Keys.F3 Then
            Me.ubtnSearch.PerformClick()
        End If
    End Sub
    Private Sub utxtSearchSampleLocCN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles utxtSearchSampleLocCN.KeyDown
        If e.KeyCode = Keys.F3 Then
            Me.ubtnSearch.PerformClick()
        End If
    End Sub
    Private Sub utxtSearchSampleLocVN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles utxtSearchSampleLocVN.KeyDown
        If e.KeyCode = Keys.F3 Then
            Me.ubtnSearch.PerformClick()
        End If
    End Sub
    Private Sub cbxSearchProjectName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbxSearchProjectName.KeyDown
        If e.KeyCode = Keys.F3 Then
            Me.ubtnSearch.PerformClick()
        End If
    End Sub
    Private Sub udtpkSampleStartDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles udtpkSampleStartDate.KeyDown
        If e.KeyCode = Keys.F3 Then
            Me.ubtnSearch.PerformClick()
        End If

    End Sub
    Private Sub udtpkSampleEndDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles udtpkSampleEndDate.KeyDown
        If e.KeyCode = Keys.F3 Then
            Me.ubtnSearch.PerformClick()
        End If
    End Sub
    Private Sub uchkEnableDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles uchkEnableDate.KeyDown
        If e.KeyCode = Keys.F3 Then
            Me.ubtnSearch.PerformClick()
        End If
    End Sub
    Private Sub utxtBarcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles utxtBarcode.KeyDown

        ' The flag is set before the search because PopulateDG reads it during the search. If the
        ' date check stops the search, the flag stays set until the next search runs.
        If e.KeyCode = Keys.Enter Then
            m_blnScannerIsActive = True
            ubtnSearch.PerformClick()
        End If
    End Sub


#End Region

    ''' <summary>
    ''' Checking selects every grid row, and unchecking clears the whole selection.
    ''' </summary>
    Private Sub uchkSelectAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uchkSelectAll.CheckedChanged
        If uchkSelectAll.Checked = True Then
            SelectAllGridRows()
        Else
            SelectNoGridRow()
        End If
    End Sub

    ''' <summary>
    ''' Activating a row unchecks select-all. That raises CheckedChanged, which clears every row's
    ''' selection.
    ''' </summary>
    Private Sub gridUserNav_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridUserNav.AfterRowActivate
        If uchkSelectAll.Checked = True Then
            uchkSelectAll.Checked = False
        End If

    End Sub
End Class
