' Lets the user create a new sample record or edit an existing one, and writes a one-record label
' data file so that a label can be printed. The constructor that is used sets the mode: the one
' taking a clsSample fills the fields and switches to Edit, and the others stay in Create. Load
' binds the project and parent combos. Save validates the required fields, checks the sample
' number against the database, inserts or updates, writes the label file, shows the saved sample
' in the grid and resets the form to Create. A timer hides each status message, and closing
' refreshes the opener's grid when the opener is a frmSampleView.
Imports STS.clsGlobal
Imports STS.clsUtility


Public Class frmSampleEdit

    ''' <summary>
    ''' Selects between insert and update in ubtnSave_Click. A successful save and closing the form
    ''' both set it back to Create.
    ''' </summary>
    Private Enum FormMode
        Create
        Edit
    End Enum

    ''' <summary>
    ''' Tooltip for the grid cell that is currently active. It is rebuilt on each cell activation
    ''' and disabled after the grid is rebound.
    ''' </summary>
    Private tipInfo As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo
    Private mode As FormMode = FormMode.Create
    Private m_objSample As clsSample = Nothing
    ''' <summary>
    ''' Database ID of the sample being edited. SampleUpdate uses it as the key, and the
    ''' duplicate-number check compares against it.
    ''' </summary>
    Private m_lngSampleID As Long
    ''' <summary>
    ''' Form that opened this one. FormClosing uses it to refresh that form's grid.
    ''' </summary>
    Private m_frmParent As Form


    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    ''' <summary>
    ''' Create mode. The opener is kept so that its grid can be refreshed on close.
    ''' </summary>
    Public Sub New(ByRef frm As Form)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        m_frmParent = frm
    End Sub
    ''' <summary>
    ''' Create mode with the barcode box prefilled from the value passed in.
    ''' </summary>
    Public Sub New(ByRef frm As Form, ByVal strBarcode As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        m_frmParent = frm
        utxtSampleBarcode.Text = strBarcode
    End Sub

    ''' <summary>
    ''' Edit mode. Every field is loaded from the given sample before Load binds the combo data
    ''' sources.
    ''' </summary>
    Public Sub New(ByRef objSample As clsSample, ByRef frm As Form)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        mode = FormMode.Edit
        m_objSample = objSample
        m_lngSampleID = m_objSample.ID
        utxtSampleNo.Text = m_objSample.No
        utxtSampleName.Text = m_objSample.Name
        utxtSampleLocAA.Text = m_objSample.AA
        utxtSampleLocTN.Text = m_objSample.TN
        utxtSampleLocRN.Text = m_objSample.RN
        utxtSampleLocCN.Text = m_objSample.CN
        utxtSampleLocVN.Text = m_objSample.VN
        cbxProjectName.Value = m_objSample.ProjID
        ' A ParentID of 0 leaves the parent combo unset, so that case reads as no parent.
        If m_objSample.ParentID <> 0 Then
            cbxSampleParentNo.Value = m_objSample.ParentID
        End If
        utxtSampleBarcode.Text = m_objSample.Barcode
        utxtSampleNotes.Text = m_objSample.Notes
        ' The checkbox shows the inverse of IsActive. Checked means inactive, and Save stores Not
        ' Checked.
        uchkIsActive.Checked = Not m_objSample.IsActive
        m_frmParent = frm
    End Sub

    Private Sub frmSampleEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitProjectName()
        InitParentNo()

        ' Makes the grid fill the form height that remains below the group box, less a 100-pixel
        ' margin. The navigator sits 5 pixels under the grid. Resize repeats these two steps.
        gridUserNav.Size = New Size(gridUserNav.Size.Width, Me.Size.Height - ugrpbxUpdateSample.Height - 100)
        ugridNav.Location = New Point(gridUserNav.Location.X, gridUserNav.Location.Y + gridUserNav.Height + 5)

    End Sub

    ''' <summary>
    ''' Binds the project combo so that it displays ProjectName and returns ProjectID as its Value.
    ''' ValidateInput and Save depend on that Value.
    ''' </summary>
    Public Sub InitProjectName()
        'Set up project Name combo
        cbxProjectName.DisplayMember = "ProjectName"
        cbxProjectName.ValueMember = "ProjectID"
        cbxProjectName.DataSource = clsDatabaseFunctions.ProjectGetAll()
        cbxProjectName.DataBind()
        ' Hides every column first, so only the columns set visible below appear in the drop-down,
        ' whatever columns the query returns.
        clsUtility.HideAllColumnInBands(cbxProjectName.DisplayLayout.Bands)
        cbxProjectName.DisplayLayout.Bands(0).Columns("ProjectName").Hidden = False
        cbxProjectName.DisplayLayout.Bands(0).Columns("ProjectID").Hidden = True

        cbxProjectName.DisplayLayout.Bands(0).Columns("ProjectName").Header.Caption = "Project Name"
        cbxProjectName.DisplayLayout.Bands(0).Columns("ProjectName").Width = 200
    End Sub

    ''' <summary>
    ''' Loads all samples as parent candidates, keyed by SampleID. Save calls it again after a
    ''' successful save so the list reflects the latest data.
    ''' </summary>
    Public Sub InitParentNo()
        'Set up sample parent No combo
        Me.cbxSampleParentNo.DisplayMember = "SampleNo"
        Me.cbxSampleParentNo.ValueMember = "SampleID"
        Me.cbxSampleParentNo.DataSource = clsDatabaseFunctions.SampleGetAll()
        Me.cbxSampleParentNo.DataBind()
        clsUtility.HideAllColumnInBands(cbxSampleParentNo.DisplayLayout.Bands)
        cbxSampleParentNo.DisplayLayout.Bands(0).Columns("SampleNo").Hidden = False
        cbxSampleParentNo.DisplayLayout.Bands(0).Columns("SampleName").Hidden = False

        cbxSampleParentNo.DisplayLayout.Bands(0).Columns("SampleNo").Header.Caption = "Sample No"
        cbxSampleParentNo.DisplayLayout.Bands(0).Columns("SampleName").Header.Caption = "Sample Name"
        cbxSampleParentNo.DisplayLayout.Bands(0).Columns("SampleName").Width = 200
    End Sub


    ''' <summary>
    ''' Shows the label format dialog modally and passes on its result. ubtnPrintLabel_Click creates
    ''' a label only when this returns OK.
    ''' </summary>
    Private Function SelectLabelFormat() As DialogResult
        Dim f As New frmLabelFormat(True)
        Dim dlg As DialogResult = f.ShowDialog
        f.Dispose()

        Return dlg

    End Function

    ''' <summary>
    ''' Every field is checked, with no early exit, so each empty field turns red in one pass and
    ''' filled fields are reset to white. Notes and barcode are required too. The parent combo is
    ''' the only input that is not checked.
    ''' </summary>
    Private Function ValidateInput() As Boolean
        Dim blnFlag As Boolean = True
        If utxtSampleNo.TextLength = 0 Then
            utxtSampleNo.Appearance.BackColor = Color.Red
            blnFlag = False
        Else
            utxtSampleNo.Appearance.BackColor = Color.White
        End If

        If utxtSampleName.TextLength = 0 Then
            utxtSampleName.Appearance.BackColor = Color.Red
            blnFlag = False
        Else
            utxtSampleName.Appearance.BackColor = Color.White
        End If

        If utxtSampleLocAA.TextLength = 0 Then
            utxtSampleLocAA.Appearance.BackColor = Color.Red
            blnFlag = False
        Else
            utxtSampleLocAA.Appearance.BackColor = Color.White
        End If

        If utxtSampleLocTN.TextLength = 0 Then
            utxtSampleLocTN.Appearance.BackColor = Color.Red
            blnFlag = False
        Else
            utxtSampleLocTN.Appearance.BackColor = Color.White
        End If

        If utxtSampleLocRN.TextLength = 0 Then
            utxtSampleLocRN.Appearance.BackColor = Color.Red
            blnFlag = False
        Else
            utxtSampleLocRN.Appearance.BackColor = Color.White
        End If

        If utxtSampleLocCN.TextLength = 0 Then
            utxtSampleLocCN.Appearance.BackColor = Color.Red
            blnFlag = False
        Else
            utxtSampleLocCN.Appearance.BackColor = Color.White
        End If

        If utxtSampleLocVN.TextLength = 0 Then
            utxtSampleLocVN.Appearance.BackColor = Color.Red
            blnFlag = False
        Else
            utxtSampleLocVN.Appearance.BackColor = Color.White
        End If

        ' Or evaluates both tests. Text in the combo without a selected item (Value is Nothing)
        ' still fails, so Save can safely call Value.ToString().
        If cbxProjectName.Text.Length = 0 Or cbxProjectName.Value Is Nothing Then
            cbxProjectName.Appearance.BackColor = Color.Red
            blnFlag = False
        Else
            cbxProjectName.Appearance.BackColor = Color.White
        End If

        If utxtSampleBarcode.TextLength = 0 Then
            utxtSampleBarcode.Appearance.BackColor = Color.Red
            blnFlag = False
        Else
            utxtSampleBarcode.Appearance.BackColor = Color.White
        End If

        If utxtSampleNotes.TextLength = 0 Then
            utxtSampleNotes.Appearance.BackColor = Color.Red
            blnFlag = False
        Else
            utxtSampleNotes.Appearance.BackColor = Color.White
        End If

        Return blnFlag
    End Function

    Private Sub SetResultText(ByVal strText As String)
        Me.ulblResult.Text = strText
        ' If the timer is already running, a new message restarts it. If it is stopped, the
        ' message starts it. The tick passes an empty string, which always stops the timer, so a
        ' message is cleared about one second (Interval 1000) after the last one.
        If tmrResult.Enabled = True Then
            tmrResult.Stop()
            tmrResult.Start()
        Else
            tmrResult.Enabled = True
            tmrResult.Start()

        End If
        If strText.Length = 0 Then
            tmrResult.Stop()
            tmrResult.Enabled = False
        End If

        ' Right-aligns the label with the grid's right edge, moved 4 pixels to the right, and
        ' places it 10 pixels below the grid, so it follows the grid after a resize.
        ulblResult.Location = New Point(gridUserNav.Width - ulblResult.Width + 4, gridUserNav.Location.Y + gridUserNav.Height + 10)
        ulblResult.Visible = True

    End Sub

    ''' <summary>
    ''' Empties every input and resets the highlight on each validated field. Because the parent
    ''' combo is cleared through Text rather than Value, later saves should be checked to see
    ''' whether its Value still holds the earlier choice.
    ''' </summary>
    Public Sub ClearText()
        utxtSampleNo.Text = ""
        utxtSampleName.Text = ""
        utxtSampleLocAA.Text = ""
        utxtSampleLocTN.Text = ""
        utxtSampleLocRN.Text = ""
        utxtSampleLocCN.Text = ""
        utxtSampleLocVN.Text = ""
        cbxProjectName.Value = ""
        utxtSampleBarcode.Text = ""
        utxtSampleNotes.Text = ""
        cbxSampleParentNo.Text = ""
        utxtSampleNo.Appearance.BackColor = Color.White
        utxtSampleName.Appearance.BackColor = Color.White
        utxtSampleLocAA.Appearance.BackColor = Color.White
        utxtSampleLocTN.Appearance.BackColor = Color.White
        utxtSampleLocRN.Appearance.BackColor = Color.White
        utxtSampleLocCN.Appearance.BackColor = Color.White
        utxtSampleLocVN.Appearance.BackColor = Color.White
        cbxProjectName.Appearance.BackColor = Color.White
        utxtSampleBarcode.Appearance.BackColor = Color.White
        utxtSampleNotes.Appearance.BackColor = Color.White

    End Sub


    ''' <summary>
    ''' Loads the search result for the saved sample into the grid. The barcode comes from the text
    ''' box, so this must run before ClearText empties it.
    ''' </summary>
    Private Sub PopulateDG(ByVal strSampleNo As String, ByVal strSampleName As String, _
                           ByVal strLoc As String, ByVal dtStartDate As Date, ByVal dtEndDate As Date, _
                           ByVal strProjID As String, ByVal blnIsActive As Boolean)

        Try
            Dim ds As DataSet
            ' Carriage returns are removed from the barcode and it is trimmed before the search.
            ds = clsDatabaseFunctions.GetSampleWithRelationship(strSampleNo, strSampleName, strLoc, strProjID, dtStartDate, dtEndDate, _
                                                                False, Me.utxtSampleBarcode.Text.Replace(Chr(13), "").Trim(), blnIsActive)

            ' A null DataSet leaves the grid showing its earlier rows.
            If Not (ds Is Nothing) Then
                gridUserNav.DataSource = ds.Tables(0).DefaultView
                gridUserNav.DataBind()

            End If

            ' Turns off the tooltip from the earlier binding, because the cell it described may no
            ' longer be shown.
            If Not (tipInfo Is Nothing) Then
                tipInfo.Enabled = Infragistics.Win.DefaultableBoolean.False
            End If

        Catch ex As Exception
            ' Errors are only logged, so a failed search shows no message to the user.
            WriteToLogFile("PopulateDG(SampleEdit)", ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Runs when the grid gets a data source. All columns are hidden and then only the listed
    ''' columns are shown, so extra query columns stay invisible.
    ''' </summary>
    Private Sub gridUserNav_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles gridUserNav.InitializeLayout
        clsUtility.HideAllColumnInBands(gridUserNav.DisplayLayout.Bands)
        gridUserNav.DisplayLayout.Bands(0).Columns("SampleNo").Hidden = False
        gridUserNav.DisplayLayout.Bands(0).Columns("SampleNo").Header.Caption = "Sample No."
        gridUserNav.DisplayLayout.Bands(0).Columns("SampleNo").Width = 100

        gridUserNav.DisplayLayout.Bands(0).Columns("SampleParentNo").Hidden = False
        gridUserNav.DisplayLayout.Bands(0).Columns("SampleParentNo").Header.Caption = "Parent No."
        gridUserNav.DisplayLayout.Bands(0).Columns("SampleParentNo").Width = 100

        gridUserNav.DisplayLayout.Bands(0).Columns("SampleName").Hidden = False
        gridUserNav.DisplayLayout.Bands(0).Columns("SampleName").Header.Caption = "Sample Name"
        gridUserNav.DisplayLayout.Bands(0).Columns("SampleName").Width = 200


        gridUserNav.DisplayLayout.Bands(0).Columns("SampleDate").Hidden = False
        gridUserNav.DisplayLayout.Bands(0).Columns("SampleDate").Header.Caption = "Date"
        ' Shows the date as day, month and two-digit year, each two digits and separated by
        ' slashes.
        gridUserNav.DisplayLayout.Bands(0).Columns("SampleDate").Format = "dd/MM/yy"

        gridUserNav.DisplayLayout.Bands(0).Columns("SampleLocation").Hidden = False
        gridUserNav.DisplayLayout.Bands(0).Columns("SampleLocation").Header.Caption = "Sample Location"

        gridUserNav.DisplayLayout.Bands(0).Columns("SampleNotes").Hidden = False
        gridUserNav.DisplayLayout.Bands(0).Columns("SampleNotes").Header.Caption = "Sample Notes"


        gridUserNav.DisplayLayout.Bands(0).Columns("ProjectName").Hidden = False
        gridUserNav.DisplayLayout.Bands(0).Columns("ProjectName").Header.Caption = "Project Name"

        gridUserNav.DisplayLayout.Bands(0).Columns("SampleBarCode").Hidden = False
        gridUserNav.DisplayLayout.Bands(0).Columns("SampleBarCode").Header.Caption = "Sample Barcode"

    End Sub

    Private Sub gridUserNav_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridUserNav.DoubleClick
    End Sub

    ''' <summary>
    ''' Validates the inputs, then inserts (Create) or updates (Edit) after a sample-number
    ''' uniqueness check. On success it writes the label file, refreshes the grid and resets to
    ''' Create. blnFlag records whether every step succeeded.
    ''' </summary>
    Private Sub ubtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ubtnSave.Click
        Dim ds As DataSet = Nothing
        Dim blnFlag As Boolean = True
        Dim blnLabelSaved As Boolean = False
        ' Bundles the five location boxes for the insert or update and for the label file.
        Dim objLoc As New clsLocation(Me.utxtSampleLocAA.Text, Me.utxtSampleLocTN.Text, _
                                          Me.utxtSampleLocRN.Text, Me.utxtSampleLocCN.Text, _
                                          Me.utxtSampleLocVN.Text)

        Try
            If ValidateInput() Then
                Dim intParentID As Integer
                Dim strParentNo As String
                ' With no parent chosen, -1 is sent as the parent ID and the label's parent number
                ' is empty.
                If cbxSampleParentNo.Value IsNot Nothing Then
                    intParentID = clsUtility.ConvertToInteger(cbxSampleParentNo.Value.ToString())
                    strParentNo = cbxSampleParentNo.Text
                Else
                    intParentID = -1
                    strParentNo = ""
                End If
                If mode = FormMode.Create Then
                    ' Exact search by number. No rows means the number is unused and the insert
                    ' can proceed. Otherwise the number is highlighted and the save is refused.
                    ds = clsDatabaseFunctions.SampleSearchExactByNo(utxtSampleNo.Text)
                    If ds.Tables(0).Rows.Count = 0 Then 'create
                        If clsDatabaseFunctions.SampleInsert(utxtSampleNo.Text, utxtSampleName.Text, objLoc, _
                                                                 clsUtility.ConvertToInteger(cbxProjectName.Value.ToString()), _
                                                                    intParentID, _
                                                                    utxtSampleBarcode.Text, _
                                                                    utxtSampleNotes.Text, _
                                                                    Today, _
                                                                    clsGlobal.g_CurrentUser.ID, Not uchkIsActive.Checked) Then

                            ' The label file is written only after the database insert succeeds.
                            ' Its result alone decides whether printing is enabled.
                            blnLabelSaved = SaveSampleToFile(g_strLabelDataPath, utxtSampleNo.Text, utxtSampleName.Text, _
                                             strParentNo, objLoc, _
                                             cbxProjectName.Text, _
                                                                    utxtSampleBarcode.Text, _
                                                                    utxtSampleNotes.Text, _
                                                                    Today, g_CurrentUser.Name)

                            SetResultText("Saved")
                        Else
                            SetResultText("Error!Not saved")
                            blnFlag = False
                        End If
                    Else
                        utxtSampleNo.Appearance.BackColor = Color.Red
                        SetResultText("Sample Existed! Try again")
                        blnFlag = False
                    End If
                Else
                    ' When editing, the number is free if no sample has it (349), or if the only
                    ' match is this same sample (373).
                    ds = clsDatabaseFunctions.SampleSearchExactByNo(utxtSampleNo.Text)
                    If ds.Tables(0).Rows.Count = 0 Then 'update, number not taken
                        If clsDatabaseFunctions.SampleUpdate(m_lngSampleID,
                                                             utxtSampleNo.Text, utxtSampleName.Text, objLoc, _
                                                                 clsUtility.ConvertToInteger(cbxProjectName.Value.ToString()), _
                                                                    intParentID, _
                                                                    utxtSampleBarcode.Text, _
                                                                    utxtSampleNotes.Text, _
                                                                    Today, _
                                                                    clsGlobal.g_CurrentUser.ID, Not uchkIsActive.Checked) Then


                            blnLabelSaved = SaveSampleToFile(g_strLabelDataPath, utxtSampleNo.Text, utxtSampleName.Text, _
                                             strParentNo, objLoc, _
                                                                    cbxProjectName.Text, _
                                                                    utxtSampleBarcode.Text, _
                                                                    utxtSampleNotes.Text, _
                                                                    Today, g_CurrentUser.Name)

                            SetResultText("Updated Sample")
                        Else
                            SetResultText("Error! Sample not updated")
                            blnFlag = False
                        End If
                    Else
                        ' Compares the first column of the first matching row with the edited ID
                        ' as strings. Editing sample 42 with its number unchanged returns 42 and
                        ' the update goes ahead. If the search returns 57, another sample owns the
                        ' number and the save is refused.
                        If ds.Tables(0).Rows(0).Item(0).ToString().Equals(m_lngSampleID.ToString()) Then
                            If clsDatabaseFunctions.SampleUpdate(m_lngSampleID, _
                                                                 utxtSampleNo.Text, utxtSampleName.Text, objLoc, _
                                                                     clsUtility.ConvertToInteger(cbxProjectName.Value.ToString()), _
                                                                        intParentID, _
                                                                        utxtSampleBarcode.Text, _
                                                                        utxtSampleNotes.Text, _
                                                                        Today, _
                                                                        clsGlobal.g_CurrentUser.ID, Not uchkIsActive.Checked) Then

                                blnLabelSaved = SaveSampleToFile(g_strLabelDataPath, utxtSampleNo.Text, utxtSampleName.Text, _
                                             strParentNo, objLoc, _
                                                                        cbxProjectName.Text, _
                                                                        utxtSampleBarcode.Text, _
                                                                        utxtSampleNotes.Text, _
                                                                        Today, g_CurrentUser.Name)

                                SetResultText("Updated Sample")
                            Else
                                SetResultText("Error! Sample not updated")
                                blnFlag = False
                            End If

                        Else
                            SetResultText("Sample Existed! Try again")
                            blnFlag = False
                            ' Selects the conflicting number so the user can retype it at once.
                            utxtSampleNo.SelectAll()
                        End If

                    End If
                End If
            Else
                blnFlag = False
                SetResultText("Red fields are required")
            End If

            ' Only after a fully successful save: show the saved sample, reload the parent
            ' candidates, point the navigator at the grid, then clear the inputs. ClearText has to
            ' come after PopulateDG.
            If blnFlag Then
                PopulateDG(utxtSampleNo.Text, utxtSampleName.Text, "", Date.Today, Date.Today, cbxProjectName.Value.ToString(), Not uchkIsActive.Checked)
                InitParentNo()
                ugridNav.MyGrid = gridUserNav
                gridUserNav.Select()
                ClearText()
                If mode = FormMode.Create Then
                    utxtSampleBarcode.SelectAll()
                End If
                ' The next save always inserts, even if this form was opened for editing.
                mode = FormMode.Create
                ' Printing becomes possible once the label data file holds this sample. The button
                ' starts disabled and only a save that wrote the file enables it.
                Me.ubtnPrintLabel.Enabled = blnLabelSaved
            End If


        Catch ex As Exception
            ' Any exception during the save reports failure and is logged. The grid refresh and
            ' reset are skipped, and the entered values stay in place.
            SetResultText("Error!Not saved")
            WriteToLogFile("Save(Edit)", ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Writes a one-record CSV (a header line and one data line) that label printing reads. A value
    ''' that holds a comma is quoted. Returns False if writing throws; the error goes to the log.
    ''' </summary>
    Public Function SaveSampleToFile(ByVal FullPath As String, ByVal strNo As String, ByVal strName As String, ByVal strParentNo As String, ByVal objLoc As clsLocation, _
                                ByVal strProjName As String, ByVal strBarcode As String, ByVal strNotes As String, ByVal dtDate As Date, ByVal strUserName As String) As Boolean
        Dim blnRes As Boolean = False
        Dim writer As System.IO.StreamWriter = Nothing


        Try
            'replace any earlier label data file
            If System.IO.File.Exists(FullPath) Then
                System.IO.File.Delete(FullPath)
            End If

            ' Append is False, so the file is overwritten even if the delete above had no effect.
            writer = New System.IO.StreamWriter(FullPath, False)
            writer.WriteLine("Barcode,SampleNo,Name,ParentNo,Date,Location,Notes,ProjectName,UserName")
            ' Fields follow the header order. The location is joined with hyphens in
            ' AA-TN-RN-CN-VN order, for example "A1-02-03-04-05". The date is written through
            ' default string conversion, without CsvField.
            writer.WriteLine(CsvField(strBarcode) & "," & CsvField(strNo) & "," & CsvField(strName) & "," & CsvField(strParentNo) & "," & dtDate & "," & _
                             CsvField(objLoc.AA & "-" & objLoc.TN & "-" & objLoc.RN & "-" & objLoc.CN & "-" & objLoc.VN) & "," & CsvField(strNotes) & "," & CsvField(strProjName) & "," & CsvField(strUserName))
            writer.Close()

            ' Set only after Close returns, so True means the whole file was written.
            blnRes = True
        Catch ex As Exception
            clsUtility.WriteToLogFile("SaveSampleToFile", ex.Message)
        End Try
        Return blnRes
    End Function


    ''' <summary>
    ''' Fires one interval after the last message. Stopping the timer before SetResultText("") means
    ''' the call clears the label rather than starting another countdown.
    ''' </summary>
    Private Sub tmrResult_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrResult.Tick
        tmrResult.Stop()
        tmrResult.Enabled = False
        SetResultText("")
    End Sub

    ''' <summary>
    ''' Only empties the inputs. The grid, the mode and the print button stay as they were.
    ''' </summary>
    Private Sub ubtnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ubtnClear.Click
        ClearText()
    End Sub

#Region "Navigate between cells for location property"
    ''' <summary>
    ''' Moves focus to the next location box once two characters have been typed. For example,
    ''' typing "A1" into AA moves focus to TN. VN is the last box and has no handler.
    ''' </summary>
    Private Sub utxtSampleLocAA_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles utxtSampleLocAA.TextChanged
        If utxtSampleLocAA.Text.Length = 2 Then
            utxtSampleLocTN.Focus()
        End If
    End Sub

    Private Sub utxtSampleLocTN_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles utxtSampleLocTN.TextChanged
        If utxtSampleLocTN.Text.Length = 2 Then
            utxtSampleLocRN.Focus()
        End If
    End Sub

    Private Sub utxtSampleLocRN_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles utxtSampleLocRN.TextChanged
        If utxtSampleLocRN.Text.Length = 2 Then
            utxtSampleLocCN.Focus()
        End If
    End Sub

    Private Sub utxtSampleLocCN_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles utxtSampleLocCN.TextChanged
        If utxtSampleLocCN.Text.Length = 2 Then
            utxtSampleLocVN.Focus()
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Opens the project list modally in Select mode and passes this form in. The dialog is
    ''' disposed as soon as it closes.
    ''' </summary>
    Private Sub btnSearchProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchProject.Click
        Dim f As New frmProject(clsGlobal.FormMode.Select, Me)
        f.FormBorderStyle = Windows.Forms.FormBorderStyle.Fixed3D
        f.MaximizeBox = False
        f.WindowState = Windows.Forms.FormWindowState.Normal
        f.Text = "Project - Select Only Mode"
        f.ShowDialog()
        f.Dispose()
    End Sub

    Private Sub ubtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ubtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' RunDefaultSearch runs before ShowDialog, so the sample list is already filled when the
    ''' select-mode dialog appears.
    ''' </summary>
    Private Sub ubtnSearchParent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ubtnSearchParent.Click
        Dim f As New frmSampleView(Me)
        f.Mode = clsGlobal.FormMode.Select
        f.FormBorderStyle = Windows.Forms.FormBorderStyle.Fixed3D
        f.MaximizeBox = False
        f.WindowState = Windows.Forms.FormWindowState.Normal
        f.Text = "Samples (Vials) - Select Only Mode"
        f.RunDefaultSearch()
        f.ShowDialog()
        f.Dispose()
    End Sub

    ''' <summary>
    ''' Creates a new tooltip holding the active cell's text, mask literals included, and shows it
    ''' on the grid straight away.
    ''' </summary>
    Private Sub gridUserNav_AfterCellActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridUserNav.AfterCellActivate
        If Not (Me.gridUserNav.ActiveCell Is Nothing) Then
            If Not tipInfo Is Nothing Then
                tipInfo = Nothing
            End If
            tipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo(Me.gridUserNav.ActiveCell.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth), _
                    Infragistics.Win.ToolTipImage.Default, "", Infragistics.Win.DefaultableBoolean.True)
            UltraToolTipManager1.SetUltraToolTip(Me.gridUserNav, tipInfo)
            UltraToolTipManager1.ShowToolTip(Me.gridUserNav)

        End If
    End Sub

    ''' <summary>
    ''' Resets the mode. If the opener is a frmSampleView, its grid is reloaded using its own date
    ''' range and active filter, so that it reflects any saves made here.
    ''' </summary>
    Private Sub frmSampleEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        mode = FormMode.Create
        ' The test compares runtime types, so any frmSampleView instance passes, not only the
        ' default one.
        If m_frmParent.GetType Is My.Forms.frmSampleView.GetType Then
            Dim frmView As frmSampleView = m_frmParent
            frmView.PopulateDG("", "", "", CDate(frmView.udtpkSampleStartDate.Value), _
                      CDate(frmView.udtpkSampleEndDate.Value), "", "", Not frmView.uchkIsActive.Checked)

        End If
    End Sub

    ''' <summary>
    ''' Enter in the barcode box does not save. It selects the text so that the next input replaces
    ''' it.
    ''' </summary>
    Private Sub utxtSampleBarcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles utxtSampleBarcode.KeyDown
        If e.KeyCode = Keys.Enter Then
            If utxtSampleBarcode.Focused Then
                utxtSampleBarcode.SelectAll()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter in this field and in each field below triggers Save, as if the button were clicked, so
    ''' all validation still applies.
    ''' </summary>
    Private Sub utxtSampleNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles utxtSampleNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            ubtnSave.PerformClick()
        End If
    End Sub

    Private Sub utxtSampleName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles utxtSampleName.KeyDown
        If e.KeyCode = Keys.Enter Then
            ubtnSave.PerformClick()
        End If
    End Sub

    Private Sub utxtSampleLocAA_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles utxtSampleLocAA.KeyDown
        If e.KeyCode = Keys.Enter Then
            ubtnSave.PerformClick()
        End If
    End Sub

    Private Sub utxtSampleLocTN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles utxtSampleLocTN.KeyDown
        If e.KeyCode = Keys.Enter Then
            ubtnSave.PerformClick()
        End If
    End Sub

    Private Sub utxtSampleLocRN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles utxtSampleLocRN.KeyDown
        If e.KeyCode = Keys.Enter Then
            ubtnSave.PerformClick()
        End If
    End Sub

    Private Sub utxtSampleLocCN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles utxtSampleLocCN.KeyDown
        If e.KeyCode = Keys.Enter Then
            ubtnSave.PerformClick()
        End If
    End Sub

    Private Sub utxtSampleLocVN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles utxtSampleLocVN.KeyDown
        If e.KeyCode = Keys.Enter Then
            ubtnSave.PerformClick()
        End If
    End Sub

    Private Sub cbxSampleParentNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbxSampleParentNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            ubtnSave.PerformClick()
        End If
    End Sub

    Private Sub cbxProjectName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbxProjectName.KeyDown
        If e.KeyCode = Keys.Enter Then
            ubtnSave.PerformClick()
        End If
    End Sub

    Private Sub utxtSampleNotes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles utxtSampleNotes.KeyDown
        If e.KeyCode = Keys.Enter Then
            ubtnSave.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Looks up the label software path, then asks for a format. A label is created only when the
    ''' format dialog returns OK. It reads the file written by SaveSampleToFile.
    ''' </summary>
    Private Sub ubtnPrintLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ubtnPrintLabel.Click
        clsUtility.GetLabelSoftwarePath()
        If SelectLabelFormat() = Windows.Forms.DialogResult.OK Then
            clsUtility.CreateLabel()
        End If
    End Sub

    ''' <summary>
    ''' Keeps the grid and navigator layout the same as in Load whenever the form height changes.
    ''' </summary>
    Private Sub frmSampleEdit_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        gridUserNav.Size = New Size(gridUserNav.Size.Width, Me.Size.Height - ugrpbxUpdateSample.Height - 100)
        ugridNav.Location = New Point(gridUserNav.Location.X, gridUserNav.Location.Y + gridUserNav.Height + 5)

    End Sub
End Class
