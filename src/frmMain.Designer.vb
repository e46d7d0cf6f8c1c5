<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim exgrpbxSample As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim uxplrbarSampleVial As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Dim exgrpbxProject As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim uxplrbarProject As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim exgrpbxUser As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim uxplrbarUser As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim exgrpbxReports As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim uxplrbarReportTree As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim uxplrbarReportProject As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim uxplerbarReportLocation As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim exgrpImports As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim uexplerbarExcelImport As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.MenuStrip = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SelectLabelSoftwareMnuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LabelConfigMnuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.LogOutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.uxplerMenu = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
        Me.MenuStrip.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.uxplerMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(1014, 24)
        Me.MenuStrip.TabIndex = 0
        Me.MenuStrip.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectLabelSoftwareMnuItem, Me.LabelConfigMnuItem, Me.ToolStripSeparator2, Me.LogOutToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'SelectLabelSoftwareMnuItem
        '
        Me.SelectLabelSoftwareMnuItem.Name = "SelectLabelSoftwareMnuItem"
        Me.SelectLabelSoftwareMnuItem.Size = New System.Drawing.Size(225, 22)
        Me.SelectLabelSoftwareMnuItem.Text = "Select PrintLabel Application"
        '
        'LabelConfigMnuItem
        '
        Me.LabelConfigMnuItem.Name = "LabelConfigMnuItem"
        Me.LabelConfigMnuItem.Size = New System.Drawing.Size(225, 22)
        Me.LabelConfigMnuItem.Text = "Label Format Configurations"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(222, 6)
        '
        'LogOutToolStripMenuItem
        '
        Me.LogOutToolStripMenuItem.Name = "LogOutToolStripMenuItem"
        Me.LogOutToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.LogOutToolStripMenuItem.Text = "Log Out"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 24)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.uxplerMenu)
        Me.SplitContainer1.Size = New System.Drawing.Size(1014, 714)
        Me.SplitContainer1.SplitterDistance = 161
        Me.SplitContainer1.TabIndex = 2
        '
        'uxplerMenu
        '
        Me.uxplerMenu.AcceptsFocus = Infragistics.Win.DefaultableBoolean.[False]
        Me.uxplerMenu.Dock = System.Windows.Forms.DockStyle.Fill
        uxplrbarSampleVial.Key = "View Samples"
        Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        uxplrbarSampleVial.Settings.AppearancesSmall.Appearance = Appearance3
        uxplrbarSampleVial.Text = "View Samples (Vials)"
        exgrpbxSample.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {uxplrbarSampleVial})
        exgrpbxSample.Key = "Sample"
        exgrpbxSample.Text = "Samples (Vials)"
        uxplrbarProject.Key = "Manage Projects"
        Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        uxplrbarProject.Settings.AppearancesSmall.Appearance = Appearance2
        uxplrbarProject.Text = "Manage Projects"
        exgrpbxProject.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {uxplrbarProject})
        exgrpbxProject.Key = "Projects"
        exgrpbxProject.Text = "Projects"
        exgrpbxUser.Expanded = False
        uxplrbarUser.Key = "Manage Users"
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        uxplrbarUser.Settings.AppearancesSmall.Appearance = Appearance1
        uxplrbarUser.Text = "Manage Users"
        exgrpbxUser.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {uxplrbarUser})
        exgrpbxUser.Key = "Users"
        exgrpbxUser.Text = "Users"
        uxplrbarReportTree.Key = "Tree Report"
        Appearance4.Image = CType(resources.GetObject("Appearance4.Image"), Object)
        uxplrbarReportTree.Settings.AppearancesSmall.Appearance = Appearance4
        uxplrbarReportTree.Text = "Tree Structure Report"
        uxplrbarReportProject.Key = "Project Report"
        Appearance5.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        uxplrbarReportProject.Settings.AppearancesSmall.Appearance = Appearance5
        uxplrbarReportProject.Text = "Project Report"
        uxplerbarReportLocation.Key = "Location Report"
        Appearance6.Image = CType(resources.GetObject("Appearance6.Image"), Object)
        uxplerbarReportLocation.Settings.AppearancesSmall.Appearance = Appearance6
        uxplerbarReportLocation.Text = "Location Report"
        exgrpbxReports.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {uxplrbarReportTree, uxplrbarReportProject, uxplerbarReportLocation})
        exgrpbxReports.Text = "Reports"
        uexplerbarExcelImport.Key = "Imports from Excel"
        Appearance7.Image = CType(resources.GetObject("Appearance7.Image"), Object)
        uexplerbarExcelImport.Settings.AppearancesSmall.Appearance = Appearance7
        uexplerbarExcelImport.Text = "Imports from Excel"
        exgrpImports.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {uexplerbarExcelImport})
        exgrpImports.Key = "Imports"
        exgrpImports.Text = "Imports"
        Me.uxplerMenu.Groups.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup() {exgrpbxSample, exgrpbxProject, exgrpbxUser, exgrpbxReports, exgrpImports})
        Me.uxplerMenu.GroupSettings.Style = Infragistics.Win.UltraWinExplorerBar.GroupStyle.SmallImagesWithText
        Me.uxplerMenu.ImageSizeLarge = New System.Drawing.Size(60, 60)
        Me.uxplerMenu.Location = New System.Drawing.Point(0, 0)
        Me.uxplerMenu.Name = "uxplerMenu"
        Me.uxplerMenu.Size = New System.Drawing.Size(157, 710)
        Me.uxplerMenu.Style = Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarStyle.Listbar
        Me.uxplerMenu.TabIndex = 0
        Me.uxplerMenu.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        Me.uxplerMenu.ViewStyle = Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarViewStyle.Office2007
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1014, 738)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.MenuStrip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.MinimumSize = New System.Drawing.Size(1022, 736)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Sample (Vial) Tracking System"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.uxplerMenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents uxplerMenu As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LogOutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SelectLabelSoftwareMnuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LabelConfigMnuItem As System.Windows.Forms.ToolStripMenuItem

End Class
