Imports Infragistics.Win.UltraWinGrid
Imports SampleTrackingSystemDKBusinessFramework.clsSampleDK
Public Class frmMain

    ''' <summary>
    ''' Holds the one child form on screen. Each menu item disposes it before replacing it, and
    ''' Resize reads it to fit its grids.
    ''' </summary>
    Private frm As Form

#Region "Form Event"

    ''' <summary>
    ''' Also called again after a successful re-login with Nothing for sender and e, so the handler
    ''' must not use either argument.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        'Initializing Sample ExplorerBar
        uxplerMenu.Groups.Item("Sample").Selected = True
        uxplerMenu.Groups.Item("Sample").Items.Item("View Samples").Active = True
        uxplerMenu.PerformAction(Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarAction.ToggleExpansionActiveGroupHeader)

        'Loading Label format Configuration on loading the Main form
        LoadLabelFormatList()
    End Sub

    ''' <summary>
    ''' The grid height follows the main window height minus the fixed controls above it. For
    ''' example, a 738 high window with a 100 high search group and a 20 high select-all box gives
    ''' 738 - 100 - 20 - 125 = 493. Child forms of other types only have their WindowState changed.
    ''' </summary>
    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        'Resize Child Form and Resize Gridnavigation Control that is part of Child Form 
        If frm Is Nothing Then Exit Sub
        If Me.WindowState = FormWindowState.Maximized Then
            'Maximise the Child Form
            frm.WindowState = FormWindowState.Maximized

            'Resize the gridUserNav control and  Gridnavigation control that is part of child form. 
            Dim objChildFormType = frm.GetType

            'Resize the gridUserNav control and  Gridnavigation control that is part of frmSampleView. 
            If objChildFormType Is frmSampleView.GetType Then

                'Resizing GridUserNav  Control 
                Dim gridSize As New Drawing.Size(DirectCast(frm, frmSampleView).gridUserNav.Size.Width, Me.Size.Height - DirectCast(frm, frmSampleView).ugrpbxSearchSample.Height - DirectCast(frm, frmSampleView).uchkSelectAll.Height - 125)
                ' The grid is resized before the navigation control is moved, because the new
                ' location is computed from the grid's new height. The navigation control sits 5
                ' pixels below the grid's bottom edge.
                DirectCast(frm, frmSampleView).gridUserNav.Size = gridSize

                'Reset Location for Gridnavigation control
                DirectCast(frm, frmSampleView).ugridNav.Location = New Point(DirectCast(frm, frmSampleView).gridUserNav.Location.X, DirectCast(frm, frmSampleView).gridUserNav.Location.Y + DirectCast(frm, frmSampleView).gridUserNav.Height + 5)

                'Resize the gridUserNav control and  Gridnavigation control that is part of frmProject
            ElseIf objChildFormType Is frmProject.GetType Then

                'Resizing GridUserNav  Control 
                Dim gridSize As New Drawing.Size(DirectCast(frm, frmProject).gridUserNav.Size.Width, Me.Size.Height - DirectCast(frm, frmProject).ugrpbxSearchProject.Height - 120)
                DirectCast(frm, frmProject).gridUserNav.Size = gridSize

                'Reset Location for Gridnavigation control
                DirectCast(frm, frmProject).ugridNav.Location = New Point(DirectCast(frm, frmProject).gridUserNav.Location.X, DirectCast(frm, frmProject).gridUserNav.Location.Y + DirectCast(frm, frmProject).gridUserNav.Height + 5)
                'Resize the gridUserNav control and  Gridnavigation control that is part of frmUser

            ElseIf objChildFormType Is frmUser.GetType Then

                'Resizing GridUserNav  Control 
                Dim gridSize As New Drawing.Size(DirectCast(frm, frmUser).gridUserNav.Size.Width, Me.Size.Height - DirectCast(frm, frmUser).ugrpbxSearchUser.Height - 120)
                DirectCast(frm, frmUser).gridUserNav.Size = gridSize

                'Reset Location for Gridnavigation control
                DirectCast(frm, frmUser).ugridNav.Location = New Point(DirectCast(frm, frmUser).gridUserNav.Location.X, DirectCast(frm, frmUser).gridUserNav.Location.Y + DirectCast(frm, frmUser).gridUserNav.Height + 5)

            ElseIf objChildFormType Is frmImport.GetType Then
                ' Only the samples grid is resized here. Its height is the window height minus
                ' both other import grids minus 265; for example 738 - 150 - 150 - 265 = 173.
                Dim gridSize As New Drawing.Size(DirectCast(frm, frmImport).gridImportSamples.Size.Width, Me.Size.Height - DirectCast(frm, frmImport).gridImportUsers.Height - DirectCast(frm, frmImport).gridImportProjects.Height - 265)
                DirectCast(frm, frmImport).gridImportSamples.Size = gridSize
            End If

        ElseIf Me.WindowState = FormWindowState.Normal And Not frm Is Nothing Then

            'Restore the Child Form
            frm.WindowState = FormWindowState.Normal

            'Resize the gridUserNav control and  Gridnavigation control that is part of child form. 
            Dim objChildFormType = frm.GetType()

            'Resize the gridUserNav control and  Gridnavigation control that is part of frmSampleView. 
            If objChildFormType Is frmSampleView.GetType() Then

                'Resizing GridUserNav  Control 
                Dim gridSize As New Drawing.Size(DirectCast(frm, frmSampleView).gridUserNav.Size.Width, Me.Size.Height - DirectCast(frm, frmSampleView).ugrpbxSearchSample.Height - DirectCast(frm, frmSampleView).uchkSelectAll.Height - 125)
                DirectCast(frm, frmSampleView).gridUserNav.Size = gridSize

                'Reset Location for Gridnavigation control
                DirectCast(frm, frmSampleView).ugridNav.Location = New Point(DirectCast(frm, frmSampleView).gridUserNav.Location.X, DirectCast(frm, frmSampleView).gridUserNav.Location.Y + DirectCast(frm, frmSampleView).gridUserNav.Height + 5)

                'Resize the gridUserNav control and  Gridnavigation control that is part of frmProject
            ElseIf objChildFormType Is frmProject.GetType Then
                
                'Resizing GridUserNav  Control 
                Dim gridSize As New Drawing.Size(DirectCast(frm, frmProject).gridUserNav.Size.Width, Me.Size.Height - DirectCast(frm, frmProject).ugrpbxSearchProject.Height - 120)
                DirectCast(frm, frmProject).gridUserNav.Size = gridSize

                'Reset Location for Gridnavigation control
                DirectCast(frm, frmProject).ugridNav.Location = New Point(DirectCast(frm, frmProject).gridUserNav.Location.X, DirectCast(frm, frmProject).gridUserNav.Location.Y + DirectCast(frm, frmProject).gridUserNav.Height + 5)

                'Resize the gridUserNav control and  Gridnavigation control that is part of frmUser
            ElseIf objChildFormType Is frmUser.GetType Then
                'Resizing GridUserNav  Control 
                Dim gridSize As New Drawing.Size(DirectCast(frm, frmUser).gridUserNav.Size.Width, Me.Size.Height - DirectCast(frm, frmUser).ugrpbxSearchUser.Height - 120)
                DirectCast(frm, frmUser).gridUserNav.Size = gridSize

                'Reset Location for Gridnavigation control
                DirectCast(frm, frmUser).ugridNav.Location = New Point(DirectCast(frm, frmUser).gridUserNav.Location.X, DirectCast(frm, frmUser).gridUserNav.Location.Y + DirectCast(frm, frmUser).gridUserNav.Height + 5)

            ElseIf objChildFormType Is frmImport.GetType Then
                Dim gridSize As New Drawing.Size(DirectCast(frm, frmImport).gridImportSamples.Size.Width, Me.Size.Height - DirectCast(frm, frmImport).gridImportUsers.Height - DirectCast(frm, frmImport).gridImportProjects.Height - 265)
                DirectCast(frm, frmImport).gridImportSamples.Size = gridSize
            End If
        End If
    End Sub

    ''' <summary>
    ''' Cancels closing only when the user picks Cancel; OK lets the form close.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        'Handled Form Closing event to allow the user to cancel its closing
        e.Cancel = IIf(MessageBox.Show("Are you sure to close this application?", "Exit Application", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Cancel, True, False)
    End Sub

#End Region

#Region "Load Label Format"

    ''' <summary>
    ''' Reads the "LabelFormatList" setting as a comma separated list of format paths. A missing
    ''' setting adds nothing, and any exception is only logged so the main form still loads.
    ''' </summary>
    Private Sub LoadLabelFormatList()
        Try
            Dim arrStrLabelFormats As String() = Nothing
            Dim strLabelFormatList As String = clsAppconfigSettings.ReadSetting("LabelFormatList")
            ' Emptied first: Load runs again after each new login.
            g_objFormatArr.Clear()
            If Not strLabelFormatList Is Nothing Then

                'To create Name and Path of  Label Format array from comma separated list string
                arrStrLabelFormats = strLabelFormatList.Split(",")
            End If
            If Not arrStrLabelFormats Is Nothing Then
                For Each lblformat In arrStrLabelFormats

                    ' Splits on "/" first and falls back to "\". An entry with neither separator
                    ' is skipped. The display name is the last path segment, so
                    ' "C:\Labels\vial.lbl" becomes "vial.lbl".
                    Dim arrStrLabelFormatsPath As String() = lblformat.Split("/")
                    If arrStrLabelFormatsPath.Length < 2 Then
                        arrStrLabelFormatsPath = lblformat.Split("\")
                    End If
                    If arrStrLabelFormatsPath.Length > 1 Then
                        Dim objLabelFormat As New clsLabelFormat(lblformat, arrStrLabelFormatsPath(arrStrLabelFormatsPath.Length - 1))
                        g_objFormatArr.Add(objLabelFormat)
                    End If
                Next
            End If
        Catch ex As Exception
            clsUtility.WriteToLogFile("LoadLabelFormatList", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The result of the dialog is returned, but the menu handler ignores it.
    ''' </summary>
    Private Function SelectLabelFormat() As DialogResult
        Dim frmSelect = New frmLabelFormat(False)
        Dim result = frmSelect.ShowDialog
        frmSelect.Dispose()
        Return result
    End Function

#End Region

#Region "ExplorerBar Item Click"

    ''' <summary>
    ''' These keys must match the Key values set on the explorer bar items in the designer, or the
    ''' click does nothing.
    ''' </summary>
    Private Sub uxplerMenu_ItemClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles uxplerMenu.ItemClick
        Select Case e.Item.Key
            Case "View Samples"
                If Not frm Is Nothing Then frm.Dispose()
                frm = New frmSampleView(Me)
                ShowChildForm(frm)

            Case "Manage Projects"
                If Not frm Is Nothing Then frm.Dispose()
                frm = New frmProject(clsGlobal.FormMode.View, Me)
                ShowChildForm(frm)

            Case "Manage Users"
                If Not frm Is Nothing Then frm.Dispose()
                frm = New frmUser(Me)
                ShowChildForm(frm)

            Case "Project Report"
                If Not frm Is Nothing Then frm.Dispose()
                frm = New frmReportProject
                ShowChildForm(frm)

            Case "Location Report"
                If Not frm Is Nothing Then frm.Dispose()
                frm = New frmReportLocation
                ShowChildForm(frm)

            ' This report is opened with Show rather than ShowChildForm, so it is neither an MDI
            ' child nor placed in the right panel, and Resize adjusts only its WindowState. The
            ' report path is assigned before the viewer is created.
            Case "Tree Report"
                If Not frm Is Nothing Then frm.Dispose()
                g_strReportFileName = "\Reports\rptTreeStructure.rpt"
                frm = New frmReportViewer
                frm.Show()

            Case "Imports from Excel"
                If Not frm Is Nothing Then frm.Dispose()
                frm = New frmImport(Me)
                ShowChildForm(frm)
        End Select
    End Sub

#End Region

#Region "Showing Child Form"

    ''' <summary>
    ''' The child is made a non-top-level form so it can be placed inside the right panel of the
    ''' split container (Mono refuses a form with an MDI parent there). It takes the panel's size
    ''' before Load, which sizes its grid from it, and fills the panel as a maximized MDI child does.
    ''' </summary>
    Private Sub ShowChildForm(ByVal frmChild As Form)
        'Docking the child form into SplitContainer1.Panel2 (right panel of SplitContainer1)
        frmChild.TopLevel = False
        frmChild.Parent = SplitContainer1.Panel2
        frmChild.Size = SplitContainer1.Panel2.ClientSize
        frmChild.Dock = DockStyle.Fill
        frmChild.Show()
    End Sub

#End Region

#Region "MenuStrip ItemClick Event"

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        'Close the Main Form 
        Me.Close()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        Dim frmAboutBox As Form = New frmAbout
        frmAboutBox.ShowDialog()
        frmAboutBox.Dispose()
    End Sub

    Private Sub LogOutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogOutToolStripMenuItem.Click

        Dim frmLogin = New frmLogIn()
        Me.Hide()
        ' Reset before the dialog so a result left over from an earlier login cannot count; a
        ' value above zero is read as a successful login.
        g_intLogInResult = -1

        'Shows logIn Form
        frmLogin.ShowDialog()
        frmLogin.Dispose()

        'g_intLogInResult set by frmLogin
        If g_intLogInResult > 0 Then
            If Not IsNothing(frm) Then
                frm.Dispose()
            End If
            ' Re-running Load reselects the Sample group and reloads the label formats.
            frmMain_Load(Nothing, Nothing)

            Me.Show()
        Else
            ' Any login result other than a positive value ends the application.
            Me.Dispose()
            Me.Close()
            Application.Exit()
        End If
    End Sub

    Private Sub SelectLabelSoftwareMnuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectLabelSoftwareMnuItem.Click
        clsUtility.SelectLabelSoftwarePath()
    End Sub

    Private Sub LabelConfigMnuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelConfigMnuItem.Click
        SelectLabelFormat()
    End Sub

#End Region


End Class
