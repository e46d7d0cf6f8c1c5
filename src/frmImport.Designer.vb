<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImport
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
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarGroup1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim UltraExplorerBarItem4 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImport))
        Dim UltraExplorerBarItem1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem2 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.tmrResult = New System.Windows.Forms.Timer(Me.components)
        Me.ulblResult = New Infragistics.Win.Misc.UltraLabel
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.chkSample = New System.Windows.Forms.CheckBox
        Me.chkUser = New System.Windows.Forms.CheckBox
        Me.chkProject = New System.Windows.Forms.CheckBox
        Me.ubtnBrowseSamples = New Infragistics.Win.Misc.UltraButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.gridImportSamples = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.ubtnBrowseProjects = New Infragistics.Win.Misc.UltraButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.gridImportProjects = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.ubtnBrowseUsers = New Infragistics.Win.Misc.UltraButton
        Me.lblTitle1 = New System.Windows.Forms.Label
        Me.gridImportUsers = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.uexplerRightMenu = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
        Me.cbxSearchProjectName = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.gridImportSamples, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridImportProjects, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridImportUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uexplerRightMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxSearchProjectName, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tmrResult
        '
        Me.tmrResult.Interval = 2000
        '
        'ulblResult
        '
        Me.ulblResult.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.ForeColor = System.Drawing.Color.Red
        Appearance1.TextHAlignAsString = "Center"
        Me.ulblResult.Appearance = Appearance1
        Me.ulblResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ulblResult.Location = New System.Drawing.Point(383, 728)
        Me.ulblResult.Name = "ulblResult"
        Me.ulblResult.Size = New System.Drawing.Size(365, 27)
        Me.ulblResult.TabIndex = 22
        Me.ulblResult.Visible = False
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.chkSample)
        Me.SplitContainer1.Panel1.Controls.Add(Me.chkUser)
        Me.SplitContainer1.Panel1.Controls.Add(Me.chkProject)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ubtnBrowseSamples)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.gridImportSamples)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ubtnBrowseProjects)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.gridImportProjects)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ubtnBrowseUsers)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblTitle1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ulblResult)
        Me.SplitContainer1.Panel1.Controls.Add(Me.gridImportUsers)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.uexplerRightMenu)
        Me.SplitContainer1.Size = New System.Drawing.Size(861, 768)
        Me.SplitContainer1.SplitterDistance = 752
        Me.SplitContainer1.TabIndex = 42
        '
        'chkSample
        '
        Me.chkSample.AutoSize = True
        Me.chkSample.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSample.Location = New System.Drawing.Point(310, 505)
        Me.chkSample.Name = "chkSample"
        Me.chkSample.Size = New System.Drawing.Size(15, 14)
        Me.chkSample.TabIndex = 42
        Me.chkSample.UseVisualStyleBackColor = True
        '
        'chkUser
        '
        Me.chkUser.AutoSize = True
        Me.chkUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUser.Location = New System.Drawing.Point(310, 26)
        Me.chkUser.Name = "chkUser"
        Me.chkUser.Size = New System.Drawing.Size(15, 14)
        Me.chkUser.TabIndex = 41
        Me.chkUser.UseVisualStyleBackColor = True
        '
        'chkProject
        '
        Me.chkProject.AutoSize = True
        Me.chkProject.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkProject.Location = New System.Drawing.Point(310, 266)
        Me.chkProject.Name = "chkProject"
        Me.chkProject.Size = New System.Drawing.Size(15, 14)
        Me.chkProject.TabIndex = 40
        Me.chkProject.UseVisualStyleBackColor = True
        '
        'ubtnBrowseSamples
        '
        Me.ubtnBrowseSamples.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ubtnBrowseSamples.Enabled = False
        Me.ubtnBrowseSamples.Location = New System.Drawing.Point(646, 491)
        Me.ubtnBrowseSamples.MaximumSize = New System.Drawing.Size(98, 32)
        Me.ubtnBrowseSamples.Name = "ubtnBrowseSamples"
        Me.ubtnBrowseSamples.Size = New System.Drawing.Size(98, 32)
        Me.ubtnBrowseSamples.TabIndex = 38
        Me.ubtnBrowseSamples.Text = "Browse"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 503)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(298, 16)
        Me.Label2.TabIndex = 37
        Me.Label2.Text = "Please select excel file to import Samples"
        '
        'gridImportSamples
        '
        Me.gridImportSamples.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.SystemColors.Window
        Appearance2.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.gridImportSamples.DisplayLayout.Appearance = Appearance2
        Me.gridImportSamples.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.gridImportSamples.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.gridImportSamples.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance3.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance3.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance3.BorderColor = System.Drawing.SystemColors.Window
        Me.gridImportSamples.DisplayLayout.GroupByBox.Appearance = Appearance3
        Appearance4.ForeColor = System.Drawing.SystemColors.GrayText
        Me.gridImportSamples.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance4
        Me.gridImportSamples.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance5.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance5.BackColor2 = System.Drawing.SystemColors.Control
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance5.ForeColor = System.Drawing.SystemColors.GrayText
        Me.gridImportSamples.DisplayLayout.GroupByBox.PromptAppearance = Appearance5
        Me.gridImportSamples.DisplayLayout.MaxColScrollRegions = 1
        Me.gridImportSamples.DisplayLayout.MaxRowScrollRegions = 1
        Appearance6.BackColor = System.Drawing.SystemColors.Window
        Appearance6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gridImportSamples.DisplayLayout.Override.ActiveCellAppearance = Appearance6
        Appearance7.BackColor = System.Drawing.SystemColors.Highlight
        Appearance7.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.gridImportSamples.DisplayLayout.Override.ActiveRowAppearance = Appearance7
        Me.gridImportSamples.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes
        Me.gridImportSamples.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridImportSamples.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridImportSamples.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.gridImportSamples.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance8.BackColor = System.Drawing.SystemColors.Window
        Me.gridImportSamples.DisplayLayout.Override.CardAreaAppearance = Appearance8
        Appearance9.BorderColor = System.Drawing.Color.Silver
        Appearance9.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.gridImportSamples.DisplayLayout.Override.CellAppearance = Appearance9
        Me.gridImportSamples.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.gridImportSamples.DisplayLayout.Override.CellPadding = 0
        Appearance10.BackColor = System.Drawing.SystemColors.Control
        Appearance10.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance10.BorderColor = System.Drawing.SystemColors.Window
        Me.gridImportSamples.DisplayLayout.Override.GroupByRowAppearance = Appearance10
        Appearance11.ForeColor = System.Drawing.Color.Red
        Appearance11.TextHAlignAsString = "Left"
        Me.gridImportSamples.DisplayLayout.Override.HeaderAppearance = Appearance11
        Me.gridImportSamples.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.gridImportSamples.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance12.BackColor = System.Drawing.SystemColors.Window
        Appearance12.BorderColor = System.Drawing.Color.Silver
        Me.gridImportSamples.DisplayLayout.Override.RowAppearance = Appearance12
        Me.gridImportSamples.DisplayLayout.Override.RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.SeparateElement
        Me.gridImportSamples.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Appearance13.BackColor = System.Drawing.SystemColors.ControlLight
        Me.gridImportSamples.DisplayLayout.Override.TemplateAddRowAppearance = Appearance13
        Me.gridImportSamples.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridImportSamples.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridImportSamples.Enabled = False
        Me.gridImportSamples.Location = New System.Drawing.Point(3, 528)
        Me.gridImportSamples.Margin = New System.Windows.Forms.Padding(0)
        Me.gridImportSamples.Name = "gridImportSamples"
        Me.gridImportSamples.Size = New System.Drawing.Size(741, 178)
        Me.gridImportSamples.TabIndex = 36
        Me.gridImportSamples.Text = "UltraGrid1"
        '
        'ubtnBrowseProjects
        '
        Me.ubtnBrowseProjects.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ubtnBrowseProjects.Enabled = False
        Me.ubtnBrowseProjects.Location = New System.Drawing.Point(647, 252)
        Me.ubtnBrowseProjects.MaximumSize = New System.Drawing.Size(98, 32)
        Me.ubtnBrowseProjects.Name = "ubtnBrowseProjects"
        Me.ubtnBrowseProjects.Size = New System.Drawing.Size(98, 32)
        Me.ubtnBrowseProjects.TabIndex = 34
        Me.ubtnBrowseProjects.Text = "Browse"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 264)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(294, 16)
        Me.Label1.TabIndex = 33
        Me.Label1.Text = "Please select excel file to import Projects"
        '
        'gridImportProjects
        '
        Me.gridImportProjects.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance17.BackColor = System.Drawing.SystemColors.Window
        Appearance17.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.gridImportProjects.DisplayLayout.Appearance = Appearance17
        Me.gridImportProjects.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.gridImportProjects.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.gridImportProjects.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance18.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance18.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance18.BorderColor = System.Drawing.SystemColors.Window
        Me.gridImportProjects.DisplayLayout.GroupByBox.Appearance = Appearance18
        Appearance19.ForeColor = System.Drawing.SystemColors.GrayText
        Me.gridImportProjects.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance19
        Me.gridImportProjects.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance20.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance20.BackColor2 = System.Drawing.SystemColors.Control
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance20.ForeColor = System.Drawing.SystemColors.GrayText
        Me.gridImportProjects.DisplayLayout.GroupByBox.PromptAppearance = Appearance20
        Me.gridImportProjects.DisplayLayout.MaxColScrollRegions = 1
        Me.gridImportProjects.DisplayLayout.MaxRowScrollRegions = 1
        Appearance21.BackColor = System.Drawing.SystemColors.Window
        Appearance21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gridImportProjects.DisplayLayout.Override.ActiveCellAppearance = Appearance21
        Appearance22.BackColor = System.Drawing.SystemColors.Highlight
        Appearance22.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.gridImportProjects.DisplayLayout.Override.ActiveRowAppearance = Appearance22
        Me.gridImportProjects.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes
        Me.gridImportProjects.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridImportProjects.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridImportProjects.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.gridImportProjects.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance23.BackColor = System.Drawing.SystemColors.Window
        Me.gridImportProjects.DisplayLayout.Override.CardAreaAppearance = Appearance23
        Appearance24.BorderColor = System.Drawing.Color.Silver
        Appearance24.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.gridImportProjects.DisplayLayout.Override.CellAppearance = Appearance24
        Me.gridImportProjects.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.gridImportProjects.DisplayLayout.Override.CellPadding = 0
        Appearance25.BackColor = System.Drawing.SystemColors.Control
        Appearance25.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance25.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance25.BorderColor = System.Drawing.SystemColors.Window
        Me.gridImportProjects.DisplayLayout.Override.GroupByRowAppearance = Appearance25
        Appearance26.ForeColor = System.Drawing.Color.Red
        Appearance26.TextHAlignAsString = "Left"
        Me.gridImportProjects.DisplayLayout.Override.HeaderAppearance = Appearance26
        Me.gridImportProjects.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.gridImportProjects.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance27.BackColor = System.Drawing.SystemColors.Window
        Appearance27.BorderColor = System.Drawing.Color.Silver
        Me.gridImportProjects.DisplayLayout.Override.RowAppearance = Appearance27
        Me.gridImportProjects.DisplayLayout.Override.RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.SeparateElement
        Me.gridImportProjects.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Appearance28.BackColor = System.Drawing.SystemColors.ControlLight
        Me.gridImportProjects.DisplayLayout.Override.TemplateAddRowAppearance = Appearance28
        Me.gridImportProjects.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridImportProjects.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridImportProjects.Enabled = False
        Me.gridImportProjects.Location = New System.Drawing.Point(4, 289)
        Me.gridImportProjects.Margin = New System.Windows.Forms.Padding(0)
        Me.gridImportProjects.Name = "gridImportProjects"
        Me.gridImportProjects.Size = New System.Drawing.Size(741, 178)
        Me.gridImportProjects.TabIndex = 32
        Me.gridImportProjects.Text = "UltraGrid1"
        '
        'ubtnBrowseUsers
        '
        Me.ubtnBrowseUsers.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ubtnBrowseUsers.Enabled = False
        Me.ubtnBrowseUsers.Location = New System.Drawing.Point(646, 12)
        Me.ubtnBrowseUsers.MaximumSize = New System.Drawing.Size(98, 32)
        Me.ubtnBrowseUsers.Name = "ubtnBrowseUsers"
        Me.ubtnBrowseUsers.Size = New System.Drawing.Size(98, 32)
        Me.ubtnBrowseUsers.TabIndex = 30
        Me.ubtnBrowseUsers.Text = "Browse"
        '
        'lblTitle1
        '
        Me.lblTitle1.AutoSize = True
        Me.lblTitle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle1.Location = New System.Drawing.Point(6, 24)
        Me.lblTitle1.Name = "lblTitle1"
        Me.lblTitle1.Size = New System.Drawing.Size(278, 16)
        Me.lblTitle1.TabIndex = 29
        Me.lblTitle1.Text = "Please select excel file to import Users"
        '
        'gridImportUsers
        '
        Me.gridImportUsers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance29.BackColor = System.Drawing.SystemColors.Window
        Appearance29.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.gridImportUsers.DisplayLayout.Appearance = Appearance29
        Me.gridImportUsers.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.gridImportUsers.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.gridImportUsers.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance30.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance30.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance30.BorderColor = System.Drawing.SystemColors.Window
        Me.gridImportUsers.DisplayLayout.GroupByBox.Appearance = Appearance30
        Appearance31.ForeColor = System.Drawing.SystemColors.GrayText
        Me.gridImportUsers.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance31
        Me.gridImportUsers.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance32.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance32.BackColor2 = System.Drawing.SystemColors.Control
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance32.ForeColor = System.Drawing.SystemColors.GrayText
        Me.gridImportUsers.DisplayLayout.GroupByBox.PromptAppearance = Appearance32
        Me.gridImportUsers.DisplayLayout.MaxColScrollRegions = 1
        Me.gridImportUsers.DisplayLayout.MaxRowScrollRegions = 1
        Appearance33.BackColor = System.Drawing.SystemColors.Window
        Appearance33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gridImportUsers.DisplayLayout.Override.ActiveCellAppearance = Appearance33
        Appearance34.BackColor = System.Drawing.SystemColors.Highlight
        Appearance34.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.gridImportUsers.DisplayLayout.Override.ActiveRowAppearance = Appearance34
        Me.gridImportUsers.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes
        Me.gridImportUsers.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridImportUsers.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridImportUsers.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.gridImportUsers.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance35.BackColor = System.Drawing.SystemColors.Window
        Me.gridImportUsers.DisplayLayout.Override.CardAreaAppearance = Appearance35
        Appearance36.BorderColor = System.Drawing.Color.Silver
        Appearance36.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.gridImportUsers.DisplayLayout.Override.CellAppearance = Appearance36
        Me.gridImportUsers.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.gridImportUsers.DisplayLayout.Override.CellPadding = 0
        Appearance37.BackColor = System.Drawing.SystemColors.Control
        Appearance37.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance37.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance37.BorderColor = System.Drawing.SystemColors.Window
        Me.gridImportUsers.DisplayLayout.Override.GroupByRowAppearance = Appearance37
        Appearance38.ForeColor = System.Drawing.Color.Red
        Appearance38.TextHAlignAsString = "Left"
        Me.gridImportUsers.DisplayLayout.Override.HeaderAppearance = Appearance38
        Me.gridImportUsers.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.gridImportUsers.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance39.BackColor = System.Drawing.SystemColors.Window
        Appearance39.BorderColor = System.Drawing.Color.Silver
        Me.gridImportUsers.DisplayLayout.Override.RowAppearance = Appearance39
        Me.gridImportUsers.DisplayLayout.Override.RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.SeparateElement
        Me.gridImportUsers.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Appearance40.BackColor = System.Drawing.SystemColors.ControlLight
        Me.gridImportUsers.DisplayLayout.Override.TemplateAddRowAppearance = Appearance40
        Me.gridImportUsers.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridImportUsers.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridImportUsers.Enabled = False
        Me.gridImportUsers.Location = New System.Drawing.Point(3, 49)
        Me.gridImportUsers.Margin = New System.Windows.Forms.Padding(0)
        Me.gridImportUsers.Name = "gridImportUsers"
        Me.gridImportUsers.Size = New System.Drawing.Size(741, 178)
        Me.gridImportUsers.TabIndex = 28
        Me.gridImportUsers.Text = "UltraGrid1"
        '
        'uexplerRightMenu
        '
        Me.uexplerRightMenu.Dock = System.Windows.Forms.DockStyle.Fill
        UltraExplorerBarItem4.Key = "Import Users"
        Appearance14.Image = CType(resources.GetObject("Appearance14.Image"), Object)
        UltraExplorerBarItem4.Settings.AppearancesSmall.Appearance = Appearance14
        UltraExplorerBarItem4.Settings.Enabled = Infragistics.Win.DefaultableBoolean.[False]
        UltraExplorerBarItem4.Text = "Import Users"
        UltraExplorerBarItem1.Key = "Import Projects"
        Appearance15.Image = CType(resources.GetObject("Appearance15.Image"), Object)
        UltraExplorerBarItem1.Settings.AppearancesSmall.Appearance = Appearance15
        UltraExplorerBarItem1.Settings.Enabled = Infragistics.Win.DefaultableBoolean.[False]
        UltraExplorerBarItem1.Text = "Import Projects"
        UltraExplorerBarItem2.Key = "Import Samples"
        Appearance16.Image = CType(resources.GetObject("Appearance16.Image"), Object)
        UltraExplorerBarItem2.Settings.AppearancesSmall.Appearance = Appearance16
        UltraExplorerBarItem2.Settings.Enabled = Infragistics.Win.DefaultableBoolean.[False]
        UltraExplorerBarItem2.Text = "Import Samples"
        UltraExplorerBarGroup1.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UltraExplorerBarItem4, UltraExplorerBarItem1, UltraExplorerBarItem2})
        UltraExplorerBarGroup1.Key = "General"
        UltraExplorerBarGroup1.Text = "General"
        Me.uexplerRightMenu.Groups.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup() {UltraExplorerBarGroup1})
        Me.uexplerRightMenu.Location = New System.Drawing.Point(0, 0)
        Me.uexplerRightMenu.Name = "uexplerRightMenu"
        Me.uexplerRightMenu.Size = New System.Drawing.Size(101, 764)
        Me.uexplerRightMenu.Style = Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarStyle.Listbar
        Me.uexplerRightMenu.TabIndex = 0
        Me.uexplerRightMenu.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        Me.uexplerRightMenu.ViewStyle = Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarViewStyle.Office2000
        '
        'cbxSearchProjectName
        '
        Me.cbxSearchProjectName.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Appearance41.BackColor = System.Drawing.SystemColors.Window
        Appearance41.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.cbxSearchProjectName.DisplayLayout.Appearance = Appearance41
        Me.cbxSearchProjectName.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cbxSearchProjectName.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance42.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance42.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance42.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance42.BorderColor = System.Drawing.SystemColors.Window
        Me.cbxSearchProjectName.DisplayLayout.GroupByBox.Appearance = Appearance42
        Appearance43.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cbxSearchProjectName.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance43
        Me.cbxSearchProjectName.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance44.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance44.BackColor2 = System.Drawing.SystemColors.Control
        Appearance44.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance44.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cbxSearchProjectName.DisplayLayout.GroupByBox.PromptAppearance = Appearance44
        Me.cbxSearchProjectName.DisplayLayout.MaxColScrollRegions = 1
        Me.cbxSearchProjectName.DisplayLayout.MaxRowScrollRegions = 1
        Appearance45.BackColor = System.Drawing.SystemColors.Window
        Appearance45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxSearchProjectName.DisplayLayout.Override.ActiveCellAppearance = Appearance45
        Appearance46.BackColor = System.Drawing.SystemColors.Highlight
        Appearance46.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.cbxSearchProjectName.DisplayLayout.Override.ActiveRowAppearance = Appearance46
        Me.cbxSearchProjectName.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.cbxSearchProjectName.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance47.BackColor = System.Drawing.SystemColors.Window
        Me.cbxSearchProjectName.DisplayLayout.Override.CardAreaAppearance = Appearance47
        Appearance48.BorderColor = System.Drawing.Color.Silver
        Appearance48.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.cbxSearchProjectName.DisplayLayout.Override.CellAppearance = Appearance48
        Me.cbxSearchProjectName.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.cbxSearchProjectName.DisplayLayout.Override.CellPadding = 0
        Appearance49.BackColor = System.Drawing.SystemColors.Control
        Appearance49.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance49.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance49.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance49.BorderColor = System.Drawing.SystemColors.Window
        Me.cbxSearchProjectName.DisplayLayout.Override.GroupByRowAppearance = Appearance49
        Appearance50.TextHAlignAsString = "Left"
        Me.cbxSearchProjectName.DisplayLayout.Override.HeaderAppearance = Appearance50
        Me.cbxSearchProjectName.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.cbxSearchProjectName.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance51.BackColor = System.Drawing.SystemColors.Window
        Appearance51.BorderColor = System.Drawing.Color.Silver
        Me.cbxSearchProjectName.DisplayLayout.Override.RowAppearance = Appearance51
        Me.cbxSearchProjectName.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance52.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cbxSearchProjectName.DisplayLayout.Override.TemplateAddRowAppearance = Appearance52
        Me.cbxSearchProjectName.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.cbxSearchProjectName.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.cbxSearchProjectName.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.cbxSearchProjectName.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.[Default]
        Me.cbxSearchProjectName.Location = New System.Drawing.Point(105, 142)
        Me.cbxSearchProjectName.Name = "cbxSearchProjectName"
        Me.cbxSearchProjectName.Size = New System.Drawing.Size(288, 22)
        Me.cbxSearchProjectName.TabIndex = 19
        '
        'frmImport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnableAllowFocusChange
        Me.ClientSize = New System.Drawing.Size(861, 768)
        Me.Controls.Add(Me.SplitContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmImport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmImport"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.gridImportSamples, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridImportProjects, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridImportUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uexplerRightMenu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxSearchProjectName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tmrResult As System.Windows.Forms.Timer
    Friend WithEvents ulblResult As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents gridImportUsers As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents uexplerRightMenu As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
    Friend WithEvents cbxSearchProjectName As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents lblTitle1 As System.Windows.Forms.Label
    Friend WithEvents ubtnBrowseUsers As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ubtnBrowseSamples As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents gridImportSamples As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents ubtnBrowseProjects As Infragistics.Win.Misc.UltraButton
    Friend WithEvents gridImportProjects As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents chkSample As System.Windows.Forms.CheckBox
    Friend WithEvents chkUser As System.Windows.Forms.CheckBox
    Friend WithEvents chkProject As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
