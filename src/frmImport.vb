' Loads users, projects or samples from an .xls spreadsheet into a grid and then inserts the
' grid's rows into the database. Each Browse button reads a file through clsUtility.ReadFromExcel
' into one of three DataSet fields and binds it to its grid. The matching right-menu item checks
' that the field has rows, asks for confirmation and runs the import function, which walks
' Tables(0) row by row and inserts each row through clsDatabaseFunctions. Three check boxes act as
' a single choice, enabling only the chosen grid, Browse button and menu item. Sample rows look up
' project, user and parent sample by name or number, so those must already be in the database to
' be linked.
Imports SampleTrackingSystemDKBusinessFramework
Imports System.IO

Public Class frmImport
    'Private Member Variables
    Private DtSetUser As DataSet = Nothing
    Private DtSetProject As DataSet = Nothing
    Private DtSetSample As DataSet = Nothing
    ''' <summary>
    ''' Set only by the parameterized constructor. Load reads its WindowState, so the form has to be
    ''' built with that constructor before it is shown.
    ''' </summary>
    Private frmParent As Form
#Region "New"
    'Parameterized Constructor
    Public Sub New(ByRef frm As Form)
        Me.InitializeComponent()
        Me.frmParent = frm
    End Sub
    'Default Constructor
    Public Sub New()
        Me.InitializeComponent()
    End Sub
#End Region

#Region "Form Load"
    ' Handles the Load event of the form.
    Private Sub frmImport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If Me.frmParent.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Maximized
            ' The samples grid takes whatever height is left after the other two grids and a fixed
            ' margin (210 when maximized, 265 otherwise). For example, a form 800 high with two
            ' 150-high grids gives 800 - 150 - 150 - 210 = 290.
            Me.gridImportSamples.Size = New System.Drawing.Size(Me.gridImportSamples.Size.Width, Me.Size.Height - Me.gridImportUsers.Height - Me.gridImportProjects.Height - 210)
        Else
            Me.WindowState = FormWindowState.Normal
            Me.gridImportSamples.Size = New System.Drawing.Size(Me.gridImportSamples.Size.Width, Me.Size.Height - Me.gridImportUsers.Height - Me.gridImportProjects.Height - 265)
        End If
    End Sub

#End Region

#Region "Private Functions"
    ''' <summary>
    ''' The spreadsheet needs the columns "User No", "User Name", "Password" and "IsActive".
    ''' UserInsert's return value is not checked, so True only means that no call threw. An
    ''' exception stops the loop at that row: earlier rows stay inserted, later rows are skipped,
    ''' and the result is False.
    ''' </summary>
    Private Function ImportUsersToDatabaseFromExcel() As Boolean
        Dim bResult As Boolean = True
        Try
            'To Check is there any Valid DataSet or Not
            If Me.DtSetUser Is Nothing Then
                Return False
            End If
            Dim I As Integer
            For I = 0 To Me.DtSetUser.Tables(0).Rows.Count - 1
                ' CBool accepts "True" or "False" in any case, or a numeric string (non-zero is
                ' True). Any other text throws and ends the import at this row.
                clsDatabaseFunctions.UserInsert(Me.DtSetUser.Tables(0).Rows(I)("User No").ToString(), Me.DtSetUser.Tables(0).Rows(I)("User Name").ToString(), Me.DtSetUser.Tables(0).Rows(I)("Password").ToString(), CBool(Me.DtSetUser.Tables(0).Rows(I)("IsActive").ToString()))
            Next I
        Catch ex As Exception
            clsUtility.WriteToLogFile("ImportUserToDB", ex.Message)
            bResult = False
        End Try
        Return bResult
    End Function
    ''' <summary>
    ''' The spreadsheet needs the columns "Project No", "Project Name", "Project Date" and
    ''' "IsActive". As with users, an exception stops the loop and returns False, and the rows
    ''' already inserted remain.
    ''' </summary>
    Private Function ImportProjectsToDatabaseFromExcel() As Boolean
        Dim bIsActive As Boolean = True
        Dim bResult As Boolean = True
        Try
            'To Check is there any Valid DataSet or Not
            Dim I As Integer
            If Me.DtSetProject Is Nothing Then
                Return False
            End If
            For I = 0 To Me.DtSetProject.Tables(0).Rows.Count - 1
                ' Unlike the user import, only the text "true" (any case) counts as active here.
                ' "1", an empty cell or any other value makes the project inactive.
                If Me.DtSetProject.Tables(0).Rows(I)("IsActive").ToString().ToLower.Equals("true") Then
                    bIsActive = True
                Else
                    bIsActive = False
                End If
                ' CDate parses the cell text with the current culture. An empty or unparseable
                ' date throws, which ends the loop and makes the result False.
                clsDatabaseFunctions.ProjectInsert(Me.DtSetProject.Tables(0).Rows(I)("Project No").ToString(), Me.DtSetProject.Tables(0).Rows(I)("Project Name").ToString(), CDate(Me.DtSetProject.Tables(0).Rows(I)("Project Date").ToString()), bIsActive)
            Next I
        Catch ex As Exception
            clsUtility.WriteToLogFile("ImportProjectToDB", ex.Message)
            bResult = False
        End Try
        Return bResult
    End Function
    ''' <summary>
    ''' For each row, this function resolves the project by name, the user by exact name and the
    ''' parent sample by number, taking the first matching row of each lookup, and then inserts the
    ''' sample with those IDs. Unlike the other two imports, it also folds each SampleInsert result
    ''' into the return value.
    ''' </summary>
    Private Function ImportSamplesToDatabaseFromExcel() As Boolean
        Dim bIsActive As Boolean = True
        Dim bResult As Boolean = True
        Dim ds As DataSet = Nothing
        Dim projectId As String = ""
        Dim userId As String = ""
        Dim parentId As Integer = 0

        Try

            'To Check is there any Valid DataSet or Not
            Dim I As Integer
            If Me.DtSetSample Is Nothing Then
                Return False
            End If
            For I = 0 To Me.DtSetSample.Tables(0).Rows.Count - 1
                ' The IDs are reset for every row so that a lookup that finds nothing does not
                ' reuse the ID found for the previous row.
                projectId = ""
                userId = ""
                parentId = 0
                ' When several projects match the name, the first row returned is used.
                ds = clsDatabaseFunctions.ProjectGetDataSetByName(Me.DtSetSample.Tables(0).Rows(I)("Project Name").ToString())
                If ds IsNot Nothing Then
                    If ds.Tables(0).Rows.Count > 0 Then projectId = ds.Tables(0).Rows(0)("ProjectID").ToString()
                End If

                ds = clsDatabaseFunctions.UserGetByNameExact(Me.DtSetSample.Tables(0).Rows(I)("User Name").ToString())
                If ds IsNot Nothing Then
                    If ds.Tables(0).Rows.Count > 0 Then userId = ds.Tables(0).Rows(0)("UserID").ToString()
                End If

                ' An empty Parent No skips the lookup and parentId stays 0. A Parent No with no
                ' match also leaves it 0.
                If Me.DtSetSample.Tables(0).Rows(I)("Parent No").ToString().Length > 0 Then
                    ds = clsDatabaseFunctions.SampleSearchExactByNo(Me.DtSetSample.Tables(0).Rows(I)("Parent No").ToString())
                    If ds IsNot Nothing Then
                        If ds.Tables(0).Rows.Count > 0 Then parentId = clsUtility.ConvertToInteger(ds.Tables(0).Rows(0)("SampleID").ToString())
                    End If
                End If
                ' Same rule as for projects: only "true" in any case makes the sample active.
                If Me.DtSetSample.Tables(0).Rows(I)("Sample IsActive").ToString().ToLower.Equals("true") Then
                    bIsActive = True
                Else
                    bIsActive = False
                End If
                ' A row whose insert fails makes the result False; the later rows are still
                ' inserted (And, not AndAlso, so each row's insert runs).
                bResult = bResult And clsDatabaseFunctions.SampleInsert(Me.DtSetSample.Tables(0).Rows(I)("Sample No").ToString(), Me.DtSetSample.Tables(0).Rows(I)("Sample Name").ToString, Me.DtSetSample.Tables(0).Rows(I)("Location").ToString, clsUtility.ConvertToInteger(projectId), parentId, Me.DtSetSample.Tables(0).Rows(I)("Barcode").ToString(), Me.DtSetSample.Tables(0).Rows(I)("Notes").ToString(), CDate(Me.DtSetSample.Tables(0).Rows(I)("Date").ToString()), clsUtility.ConvertToInteger(userId), bIsActive)
            Next I
        Catch ex As Exception
            clsUtility.WriteToLogFile("ImportSampleToDB", ex.Message)
            bResult = False
        End Try
        Return bResult
    End Function
#End Region

#Region "Events"
    'Select File Users
    Private Sub ubtnBrowseUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ubtnBrowseUsers.Click
        ' The stream from OpenFile is only used to check that the chosen file can be opened. The
        ' data itself is read by path through ReadFromExcel, and the stream is closed in Finally.
        ' Cancelling the dialog leaves DtSetUser and the grid unchanged.
        Dim strmImportFile As Stream = Nothing
        Dim OFD As New OpenFileDialog()

        Try

            OFD.Filter = "Excel Format files (*.xls)|*.xls"
            OFD.FilterIndex = 1
            OFD.RestoreDirectory = True
            If OFD.ShowDialog() = DialogResult.OK Then
                Cursor.Current = Cursors.WaitCursor

                'Read The Excel and Show
                strmImportFile = OFD.OpenFile()
                If (strmImportFile IsNot Nothing) Then
                    Me.DtSetUser = clsUtility.ReadFromExcel(OFD.FileName)
                    Me.gridImportUsers.DataSource = Me.DtSetUser
                    ' The grid binds to the table named "Table", while the import uses Tables(0).
                    ' Both refer to the same data only when the dataset's first table has that
                    ' name.
                    Me.gridImportUsers.DataMember = "Table"
                End If

                Cursor.Current = Cursors.Default
            End If

        Catch Ex As Exception
            ' A failure is only logged, with no message to the user. If ReadFromExcel throws,
            ' DtSetUser keeps the data from the previous read.
            clsUtility.WriteToLogFile("Browse Sample Users File", Ex.Message)
        Finally
            If strmImportFile IsNot Nothing Then
                strmImportFile.Close()
            End If

        End Try
    End Sub
    'Select File Projects
    Private Sub ubtnBrowseProjects_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ubtnBrowseProjects.Click
        ' Same flow as the users Browse button, but it fills DtSetProject and the projects grid.
        Dim strmImportFile As Stream = Nothing
        Dim OFD As New OpenFileDialog()

        Try

            OFD.Filter = "Excel Format files (*.xls)|*.xls"
            OFD.FilterIndex = 1
            OFD.RestoreDirectory = True
            If OFD.ShowDialog() = DialogResult.OK Then
                Cursor.Current = Cursors.WaitCursor

                'Read The Excel and Show
                strmImportFile = OFD.OpenFile()
                If (strmImportFile IsNot Nothing) Then
                    Me.DtSetProject = clsUtility.ReadFromExcel(OFD.FileName)
                    Me.gridImportProjects.DataSource = Me.DtSetProject
                    Me.gridImportProjects.DataMember = "Table"
                End If

                Cursor.Current = Cursors.Default
            End If

        Catch Ex As Exception
            ' Only logged, as for users; DtSetProject keeps its previous value if the read fails.
            clsUtility.WriteToLogFile("Browse Projects Excel File", Ex.Message)
        Finally
            If strmImportFile IsNot Nothing Then
                strmImportFile.Close()
            End If

        End Try
    End Sub
    'Select File Samples
    Private Sub ubtnBrowseSamples_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ubtnBrowseSamples.Click
        ' Same flow as the users Browse button, but it fills DtSetSample and the samples grid.
        Dim strmImportFile As Stream = Nothing
        Dim OFD As New OpenFileDialog()

        Try

            OFD.Filter = "Excel Format files (*.xls)|*.xls"
            OFD.FilterIndex = 1
            OFD.RestoreDirectory = True
            If OFD.ShowDialog() = DialogResult.OK Then
                Cursor.Current = Cursors.WaitCursor

                'Read The Excel and Show
                strmImportFile = OFD.OpenFile()
                If (strmImportFile IsNot Nothing) Then
                    Me.DtSetSample = clsUtility.ReadFromExcel(OFD.FileName)
                    Me.gridImportSamples.DataSource = Me.DtSetSample
                    Me.gridImportSamples.DataMember = "Table"
                End If

                Cursor.Current = Cursors.Default
            End If

        Catch Ex As Exception
            ' Only logged; DtSetSample keeps its previous value if the read fails.
            clsUtility.WriteToLogFile("Browse Samples Excel File", Ex.Message)
        Finally
            If strmImportFile IsNot Nothing Then
                strmImportFile.Close()
            End If

        End Try
    End Sub
    'Enable Disable The Option to import User,Project or Sample
    'Checked Change event for -- User
    Private Sub chkUser_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUser.CheckedChanged
        ' Unchecking the other two boxes raises their CheckedChanged handlers, which run their
        ' Else branches and disable their own controls before this branch sets the same states
        ' again. Unchecking this box touches only its own controls, so all three options can end
        ' up unchecked with everything disabled.
        If Me.chkUser.Checked Then
            'Disable other Option
            Me.chkProject.Checked = False
            Me.chkSample.Checked = False
            'Enable Related Option
            Me.gridImportUsers.Enabled = True
            'Disable other Parts -- grid, Menu
            Me.gridImportProjects.Enabled = False
            Me.gridImportSamples.Enabled = False
            'Enable/ Disable Right Menu
            Me.uexplerRightMenu.Groups("General").Items("Import Users").Settings.Enabled = Infragistics.Win.DefaultableBoolean.True
            Me.uexplerRightMenu.Groups("General").Items("Import Projects").Settings.Enabled = Infragistics.Win.DefaultableBoolean.False
            Me.uexplerRightMenu.Groups("General").Items("Import Samples").Settings.Enabled = Infragistics.Win.DefaultableBoolean.False
            'Enable Browse button
            Me.ubtnBrowseUsers.Enabled = True
            Me.ubtnBrowseProjects.Enabled = False
            Me.ubtnBrowseSamples.Enabled = False
        Else
            Me.ubtnBrowseUsers.Enabled = False
            Me.gridImportUsers.Enabled = False
            Me.uexplerRightMenu.Groups("General").Items("Import Users").Settings.Enabled = Infragistics.Win.DefaultableBoolean.False
        End If
    End Sub
    'Checked Change event for -- Project
    Private Sub chkProject_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkProject.CheckedChanged
        ' Mirrors the user handler, with projects as the enabled option.
        If Me.chkProject.Checked Then
            Me.chkUser.Checked = False
            Me.chkSample.Checked = False

            Me.gridImportProjects.Enabled = True
            Me.gridImportUsers.Enabled = False
            Me.gridImportSamples.Enabled = False

            Me.uexplerRightMenu.Groups("General").Items("Import Projects").Settings.Enabled = Infragistics.Win.DefaultableBoolean.True
            Me.uexplerRightMenu.Groups("General").Items("Import Users").Settings.Enabled = Infragistics.Win.DefaultableBoolean.False
            Me.uexplerRightMenu.Groups("General").Items("Import Samples").Settings.Enabled = Infragistics.Win.DefaultableBoolean.False

            Me.ubtnBrowseProjects.Enabled = True
            Me.ubtnBrowseUsers.Enabled = False
            Me.ubtnBrowseSamples.Enabled = False
        Else
            Me.ubtnBrowseProjects.Enabled = False
            Me.gridImportProjects.Enabled = False
            Me.uexplerRightMenu.Groups("General").Items("Import Projects").Settings.Enabled = Infragistics.Win.DefaultableBoolean.False
        End If
    End Sub
    'Checked Change event for -- Sample
    Private Sub chkSample_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSample.CheckedChanged
        ' Mirrors the user handler, with samples as the enabled option.
        If Me.chkSample.Checked Then
            Me.chkUser.Checked = False
            Me.chkProject.Checked = False

            Me.gridImportSamples.Enabled = True
            Me.gridImportProjects.Enabled = False
            Me.gridImportUsers.Enabled = False

            Me.uexplerRightMenu.Groups("General").Items("Import Samples").Settings.Enabled = Infragistics.Win.DefaultableBoolean.True
            Me.uexplerRightMenu.Groups("General").Items("Import Projects").Settings.Enabled = Infragistics.Win.DefaultableBoolean.False
            Me.uexplerRightMenu.Groups("General").Items("Import Users").Settings.Enabled = Infragistics.Win.DefaultableBoolean.False

            Me.ubtnBrowseSamples.Enabled = True
            Me.ubtnBrowseProjects.Enabled = False
            Me.ubtnBrowseUsers.Enabled = False
        Else
            Me.ubtnBrowseSamples.Enabled = False
            Me.gridImportSamples.Enabled = False
            Me.uexplerRightMenu.Groups("General").Items("Import Samples").Settings.Enabled = Infragistics.Win.DefaultableBoolean.False
        End If
    End Sub

    'Show the Import Result
    Private Sub SetResultText(ByVal strText As String)
        Me.ulblResult.Text = strText
        ' Each call starts the timer afresh: if it is already running it is restarted, otherwise it
        ' is started. The Tick handler stops the timer before calling here with "", so that call
        ' lands in the start branch, and only the empty-text check below stops it again. Keep
        ' Tick's Stop ahead of its call to this method.
        If Me.tmrResult.Enabled Then
            Me.tmrResult.Stop()
            Me.tmrResult.Start()
        Else
            Me.tmrResult.Enabled = True
            Me.tmrResult.Start()
        End If
        If strText.Length = 0 Then
            Me.tmrResult.Stop()
            Me.tmrResult.Enabled = False
        End If
        ' The label's right edge is placed near the samples grid's right edge, 10 pixels below the
        ' grid. For example, a grid 700 wide and a label 120 wide give x = 700 - 120 + 4 = 584.
        ' The label is made visible even when the text is empty.
        Me.ulblResult.Location = New Point(Me.gridImportSamples.Width - Me.ulblResult.Width + 4, _
                                 Me.gridImportSamples.Location.Y + Me.gridImportSamples.Height + 10)
        Me.ulblResult.Visible = True
    End Sub
    ''' <summary>
    ''' The menu item keys "Import Users", "Import Projects" and "Import Samples" choose the dataset
    ''' and import function. A missing or empty dataset returns silently, with no message.
    ''' </summary>
    Private Sub uexplerRightMenu_ItemClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles uexplerRightMenu.ItemClick
        Try
            Dim itmKey As String = e.Item.Key
            If itmKey = "Import Users" Then
                'Check if the data set is not having that much records do not allow user insert
                If Me.DtSetUser Is Nothing Then
                    Exit Sub
                End If
                If Me.DtSetUser.Tables(0).Rows.Count = 0 Then
                    Exit Sub
                End If

                ' Nothing is written unless the user answers Yes. The outcome then appears in the
                ' result label until the timer clears it.
                If MsgBox("Are you sure to import these Users to Database?", MsgBoxStyle.YesNo, "Importing Users") = MsgBoxResult.Yes Then
                    If Me.ImportUsersToDatabaseFromExcel() Then
                        SetResultText("Users Imported")
                    Else
                        SetResultText("Error Importing Users")
                    End If
                End If
            ElseIf itmKey = "Import Projects" Then
                'Check if the data set is not having that much records do not allow user insert
                If Me.DtSetProject Is Nothing Then
                    Exit Sub
                End If
                If Me.DtSetProject.Tables(0).Rows.Count = 0 Then
                    Exit Sub
                End If
                ' The project import reports failure only when an exception was caught, because
                ' individual insert results are not checked.
                If MsgBox("Are you sure to import these Projects to Database?", MsgBoxStyle.YesNo, "Importing Projects") = MsgBoxResult.Yes Then
                    If Me.ImportProjectsToDatabaseFromExcel() Then
                        SetResultText("Projects Imported")
                    Else
                        SetResultText("Error Importing Projects")
                    End If
                End If
            ElseIf itmKey = "Import Samples" Then
                'Check if the data set is not having that much records do not allow user insert
                If Me.DtSetSample Is Nothing Then
                    Exit Sub
                End If
                If Me.DtSetSample.Tables(0).Rows.Count = 0 Then
                    Exit Sub
                End If
                ' The sample import reports failure if any row's insert returned False or an
                ' exception stopped the loop.
                If MsgBox("Are you sure to import these Samples to Database?", MsgBoxStyle.YesNo, "Importing Samples") = MsgBoxResult.Yes Then
                    If Me.ImportSamplesToDatabaseFromExcel() Then
                        SetResultText("Samples Imported")
                    Else
                        SetResultText("Error Importing Samples")
                    End If
                End If
            End If
        Catch ex As Exception
            ' The import functions catch their own exceptions, so this catch sees only failures
            ' from the checks, the message box or SetResultText.
            clsUtility.WriteToLogFile("View Right Menu", ex.Message)
        End Try
    End Sub
    'For Users Success/ Fail Test Result 
    Private Sub tmrResult_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrResult.Tick
        ' Fires once per result message: it stops the timer and clears the label text, while the
        ' label itself stays visible.
        Me.tmrResult.Stop()
        Me.tmrResult.Enabled = False
        SetResultText("")
    End Sub
    Private Sub gridImportProjects_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles gridImportProjects.InitializeLayout
        ' These column keys must exist in the spreadsheet that was read, because the layout is
        ' applied when the grid is bound to it.
        Me.gridImportProjects.DisplayLayout.Bands(0).Columns("Project No").Width = 80
        Me.gridImportProjects.DisplayLayout.Bands(0).Columns("Project Name").Width = 400
        Me.gridImportProjects.DisplayLayout.Bands(0).Columns("Project Date").Width = 100
    End Sub
    Private Sub gridImportUsers_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles gridImportUsers.InitializeLayout
        ' The user grid needs the columns "User No", "User Name" and "Password". The samples grid
        ' has no layout handler and keeps its default widths.
        Me.gridImportUsers.DisplayLayout.Bands(0).Columns("User No").Width = 80
        Me.gridImportUsers.DisplayLayout.Bands(0).Columns("User Name").Width = 400
        Me.gridImportUsers.DisplayLayout.Bands(0).Columns("Password").Width = 100
    End Sub
#End Region

End Class
