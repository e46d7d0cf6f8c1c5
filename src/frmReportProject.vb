' Lets the user choose one project from a bound combo, or tick select-all, and opens a report
' viewer for that choice. On load the combo is filled with all projects, and the global report
' file name is set to the project report. The combo's and the checkbox's change handlers keep the
' two choices apart: ticking the box empties the combo, and picking a value while it is ticked
' unticks it. Run validates first, then opens the viewer with ID 0 and an empty name for all
' projects, or with the selected ID and text.
Imports BusinessObjects

Public Class frmReportProject

    Private Sub frmReportProject_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'init control data
        InitProjectName()
        'init global report file
        clsGlobal.g_strReportFileName = "\Reports\rptProject.rpt"
    End Sub

    ''' <summary>
    ''' The result fails if either check fails, but the colour reflects only the second check. For
    ''' example, empty text with a leftover value turns the combo red, then white again, yet still
    ''' returns False.
    ''' </summary>
    Private Function ValidateInput() As Boolean
        Dim blnValidate As Boolean = True

        If (cbxProject.Text.Length = 0) And (uchkSelectAll.Checked = False) Then
            cbxProject.Appearance.BackColor = Color.Red
            blnValidate = False
        Else
            cbxProject.Appearance.BackColor = Color.White
        End If

        If (cbxProject.Value Is Nothing) And (uchkSelectAll.Checked = False) Then
            cbxProject.Appearance.BackColor = Color.Red
            blnValidate = False
        Else
            cbxProject.Appearance.BackColor = Color.White
        End If

        Return blnValidate
    End Function

#Region "Init ultragrid ultracombo drop down data source"
    ''' <summary>
    ''' ValueMember supplies the ID that Run converts to an integer, and DisplayMember supplies the
    ''' text Run passes as the name.
    ''' </summary>
    Private Sub InitProjectName()
        cbxProject.DisplayMember = "ProjectName"
        cbxProject.ValueMember = "ProjectID"
        cbxProject.DataSource = clsDatabaseFunctions.ProjectGetAll()
        cbxProject.DataBind()

        'hide all colums
        clsUtility.HideAllColumnInBands(cbxProject.DisplayLayout.Bands)

        'show column that is necessary
        cbxProject.DisplayLayout.Bands(0).Columns("ProjectName").Hidden = False
        cbxProject.DisplayLayout.Bands(0).Columns("ProjectID").Hidden = True

        'header caption
        cbxProject.DisplayLayout.Bands(0).Columns("ProjectName").Header.Caption = "Project Name"
        cbxProject.DisplayLayout.Bands(0).Columns("ProjectName").Width = 200

    End Sub
#End Region

    Private Sub ubtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ubtnClear.Click
        cbxProject.Text = ""
        uchkSelectAll.Checked = False
    End Sub

    Private Sub ubtnRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ubtnRun.Click
        If ValidateInput() = False Then Exit Sub
        Dim objReport As frmReportViewer
        If uchkSelectAll.Checked Then
            objReport = New frmReportViewer(0, "")
        Else
            ' ValidateInput has already ensured Value is not Nothing when select-all is off, so
            ' ToString cannot fail here.
            objReport = New frmReportViewer(clsUtility.ConvertToInteger(cbxProject.Value.ToString), cbxProject.Text)
        End If
        objReport.Show()
    End Sub

    Private Sub cbxProject_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxProject.ValueChanged
        If uchkSelectAll.Checked Then
            If Not cbxProject.Value Is Nothing Then
                cbxProject.Appearance.BackColor = Color.White
                uchkSelectAll.Checked = False
            End If
        End If
    End Sub

    Private Sub uchkSelectAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uchkSelectAll.CheckedChanged
        If uchkSelectAll.Checked Then
            cbxProject.Text = ""
            cbxProject.Appearance.BackColor = Color.White
        End If
    End Sub

    Private Sub btnSearchProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchProject.Click
        ' The form opens modally in show-only mode with this form passed in. It is disposed
        ' explicitly because a form shown with ShowDialog is not disposed when it closes.
        Dim frm As New frmProject(clsGlobal.FormMode.ShowOnly, Me)
        frm.FormBorderStyle = Windows.Forms.FormBorderStyle.Fixed3D
        frm.MaximizeBox = False

        ' show the form
        frm.WindowState = FormWindowState.Normal
        frm.Text = "Project - Select Only Mode"
        frm.ShowDialog()
        frm.Dispose()

    End Sub
End Class
