<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSampleView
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
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance126 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance116 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance117 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance118 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance79 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance91 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance88 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance150 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance85 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance86 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance87 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance122 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance123 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance124 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarGroup1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim UltraExplorerBarItem1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSampleView))
        Dim UltraExplorerBarItem2 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem3 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem4 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem5 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem6 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.gridUserNav = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.ctxMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.InsertMnuItm = New System.Windows.Forms.ToolStripMenuItem
        Me.UpdateMnuItm = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteMnuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SelectMnuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ulblResult = New Infragistics.Win.Misc.UltraLabel
        Me.tmrResult = New System.Windows.Forms.Timer(Me.components)
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.uchkSelectAll = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.ugridNav = New STS.ucGridNavigation
        Me.ugrpbxSearchSample = New Infragistics.Win.Misc.UltraGroupBox
        Me.uchkIsActive = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.utxtBarcode = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.btnSearchProject = New Infragistics.Win.Misc.UltraButton
        Me.udtpkSampleEndDate = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.utxtSearchSampleLocVN = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.utxtSearchSampleLocCN = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.utxtSearchSampleLocRN = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.utxtSearchSampleLocTN = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.cbxSearchProjectName = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.ulblLoc = New Infragistics.Win.Misc.UltraLabel
        Me.utxtSearchSampleLocAA = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.uchkEnableDate = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.udtpkSampleStartDate = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.ubtnClearSearch = New Infragistics.Win.Misc.UltraButton
        Me.ubtnSearch = New Infragistics.Win.Misc.UltraButton
        Me.ulblSrchSampleName = New Infragistics.Win.Misc.UltraLabel
        Me.utxtSearchSampleName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.ulblSrchSampleNo = New Infragistics.Win.Misc.UltraLabel
        Me.utxtSearchSampleNo = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.uexplerRightMenu = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.UltraToolTipManager1 = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.gridExport = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        CType(Me.gridUserNav, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctxMenuStrip.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.ugrpbxSearchSample, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugrpbxSearchSample.SuspendLayout()
        CType(Me.utxtBarcode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udtpkSampleEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.utxtSearchSampleLocVN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.utxtSearchSampleLocCN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.utxtSearchSampleLocRN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.utxtSearchSampleLocTN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxSearchProjectName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.utxtSearchSampleLocAA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udtpkSampleStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.utxtSearchSampleName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.utxtSearchSampleNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uexplerRightMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gridUserNav
        '
        Me.gridUserNav.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.SystemColors.Window
        Appearance1.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.gridUserNav.DisplayLayout.Appearance = Appearance1
        Me.gridUserNav.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.gridUserNav.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.gridUserNav.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance8.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance8.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance8.BorderColor = System.Drawing.SystemColors.Window
        Me.gridUserNav.DisplayLayout.GroupByBox.Appearance = Appearance8
        Appearance9.ForeColor = System.Drawing.SystemColors.GrayText
        Me.gridUserNav.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance9
        Me.gridUserNav.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance21.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance21.BackColor2 = System.Drawing.SystemColors.Control
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance21.ForeColor = System.Drawing.SystemColors.GrayText
        Me.gridUserNav.DisplayLayout.GroupByBox.PromptAppearance = Appearance21
        Me.gridUserNav.DisplayLayout.MaxColScrollRegions = 1
        Me.gridUserNav.DisplayLayout.MaxRowScrollRegions = 1
        Appearance12.BackColor = System.Drawing.SystemColors.Window
        Appearance12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gridUserNav.DisplayLayout.Override.ActiveCellAppearance = Appearance12
        Appearance22.BackColor = System.Drawing.SystemColors.Highlight
        Appearance22.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.gridUserNav.DisplayLayout.Override.ActiveRowAppearance = Appearance22
        Me.gridUserNav.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridUserNav.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridUserNav.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridUserNav.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.gridUserNav.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance2.BackColor = System.Drawing.SystemColors.Window
        Me.gridUserNav.DisplayLayout.Override.CardAreaAppearance = Appearance2
        Appearance3.BorderColor = System.Drawing.Color.Silver
        Appearance3.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.gridUserNav.DisplayLayout.Override.CellAppearance = Appearance3
        Me.gridUserNav.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.gridUserNav.DisplayLayout.Override.CellPadding = 0
        Appearance4.BackColor = System.Drawing.SystemColors.Control
        Appearance4.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance4.BorderColor = System.Drawing.SystemColors.Window
        Me.gridUserNav.DisplayLayout.Override.GroupByRowAppearance = Appearance4
        Appearance25.ForeColor = System.Drawing.Color.Red
        Appearance25.TextHAlignAsString = "Left"
        Me.gridUserNav.DisplayLayout.Override.HeaderAppearance = Appearance25
        Me.gridUserNav.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.gridUserNav.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance24.BackColor = System.Drawing.SystemColors.Window
        Appearance24.BorderColor = System.Drawing.Color.Silver
        Me.gridUserNav.DisplayLayout.Override.RowAppearance = Appearance24
        Me.gridUserNav.DisplayLayout.Override.RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.SeparateElement
        Me.gridUserNav.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Appearance23.BackColor = System.Drawing.SystemColors.ControlLight
        Me.gridUserNav.DisplayLayout.Override.TemplateAddRowAppearance = Appearance23
        Me.gridUserNav.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridUserNav.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridUserNav.Location = New System.Drawing.Point(3, 199)
        Me.gridUserNav.Margin = New System.Windows.Forms.Padding(0)
        Me.gridUserNav.Name = "gridUserNav"
        Me.gridUserNav.Size = New System.Drawing.Size(745, 521)
        Me.gridUserNav.TabIndex = 28
        Me.gridUserNav.Text = "UltraGrid1"
        '
        'ctxMenuStrip
        '
        Me.ctxMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InsertMnuItm, Me.UpdateMnuItm, Me.DeleteMnuItem, Me.SelectMnuItem})
        Me.ctxMenuStrip.Name = "ctxMenuStrip"
        Me.ctxMenuStrip.Size = New System.Drawing.Size(113, 92)
        '
        'InsertMnuItm
        '
        Me.InsertMnuItm.Name = "InsertMnuItm"
        Me.InsertMnuItm.Size = New System.Drawing.Size(112, 22)
        Me.InsertMnuItm.Text = "Insert"
        '
        'UpdateMnuItm
        '
        Me.UpdateMnuItm.Name = "UpdateMnuItm"
        Me.UpdateMnuItm.Size = New System.Drawing.Size(112, 22)
        Me.UpdateMnuItm.Text = "Update"
        '
        'DeleteMnuItem
        '
        Me.DeleteMnuItem.Name = "DeleteMnuItem"
        Me.DeleteMnuItem.Size = New System.Drawing.Size(112, 22)
        Me.DeleteMnuItem.Text = "Delete"
        '
        'SelectMnuItem
        '
        Me.SelectMnuItem.Name = "SelectMnuItem"
        Me.SelectMnuItem.Size = New System.Drawing.Size(112, 22)
        Me.SelectMnuItem.Text = "Select"
        '
        'ulblResult
        '
        Me.ulblResult.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance126.ForeColor = System.Drawing.Color.Red
        Appearance126.TextHAlignAsString = "Center"
        Me.ulblResult.Appearance = Appearance126
        Me.ulblResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ulblResult.Location = New System.Drawing.Point(383, 731)
        Me.ulblResult.Name = "ulblResult"
        Me.ulblResult.Size = New System.Drawing.Size(365, 27)
        Me.ulblResult.TabIndex = 22
        Me.ulblResult.Visible = False
        '
        'tmrResult
        '
        Me.tmrResult.Interval = 2000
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
        Me.SplitContainer1.Panel1.Controls.Add(Me.uchkSelectAll)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ugridNav)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ugrpbxSearchSample)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ulblResult)
        Me.SplitContainer1.Panel1.Controls.Add(Me.gridUserNav)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.uexplerRightMenu)
        Me.SplitContainer1.Size = New System.Drawing.Size(861, 768)
        Me.SplitContainer1.SplitterDistance = 752
        Me.SplitContainer1.TabIndex = 41
        '
        'uchkSelectAll
        '
        Me.uchkSelectAll.Enabled = False
        Me.uchkSelectAll.Location = New System.Drawing.Point(7, 180)
        Me.uchkSelectAll.Name = "uchkSelectAll"
        Me.uchkSelectAll.Size = New System.Drawing.Size(106, 16)
        Me.uchkSelectAll.TabIndex = 28
        Me.uchkSelectAll.Text = "Select All"
        '
        'ugridNav
        '
        Me.ugridNav.Location = New System.Drawing.Point(3, 723)
        Me.ugridNav.MyGrid = Nothing
        Me.ugridNav.Name = "ugridNav"
        Me.ugridNav.Size = New System.Drawing.Size(240, 35)
        Me.ugridNav.TabIndex = 23
        '
        'ugrpbxSearchSample
        '
        Me.ugrpbxSearchSample.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ugrpbxSearchSample.Controls.Add(Me.uchkIsActive)
        Me.ugrpbxSearchSample.Controls.Add(Me.UltraLabel4)
        Me.ugrpbxSearchSample.Controls.Add(Me.utxtBarcode)
        Me.ugrpbxSearchSample.Controls.Add(Me.btnSearchProject)
        Me.ugrpbxSearchSample.Controls.Add(Me.udtpkSampleEndDate)
        Me.ugrpbxSearchSample.Controls.Add(Me.UltraLabel3)
        Me.ugrpbxSearchSample.Controls.Add(Me.UltraLabel8)
        Me.ugrpbxSearchSample.Controls.Add(Me.UltraLabel7)
        Me.ugrpbxSearchSample.Controls.Add(Me.UltraLabel6)
        Me.ugrpbxSearchSample.Controls.Add(Me.UltraLabel5)
        Me.ugrpbxSearchSample.Controls.Add(Me.utxtSearchSampleLocVN)
        Me.ugrpbxSearchSample.Controls.Add(Me.utxtSearchSampleLocCN)
        Me.ugrpbxSearchSample.Controls.Add(Me.utxtSearchSampleLocRN)
        Me.ugrpbxSearchSample.Controls.Add(Me.utxtSearchSampleLocTN)
        Me.ugrpbxSearchSample.Controls.Add(Me.cbxSearchProjectName)
        Me.ugrpbxSearchSample.Controls.Add(Me.ulblLoc)
        Me.ugrpbxSearchSample.Controls.Add(Me.utxtSearchSampleLocAA)
        Me.ugrpbxSearchSample.Controls.Add(Me.uchkEnableDate)
        Me.ugrpbxSearchSample.Controls.Add(Me.udtpkSampleStartDate)
        Me.ugrpbxSearchSample.Controls.Add(Me.UltraLabel2)
        Me.ugrpbxSearchSample.Controls.Add(Me.UltraLabel1)
        Me.ugrpbxSearchSample.Controls.Add(Me.ubtnClearSearch)
        Me.ugrpbxSearchSample.Controls.Add(Me.ubtnSearch)
        Me.ugrpbxSearchSample.Controls.Add(Me.ulblSrchSampleName)
        Me.ugrpbxSearchSample.Controls.Add(Me.utxtSearchSampleName)
        Me.ugrpbxSearchSample.Controls.Add(Me.ulblSrchSampleNo)
        Me.ugrpbxSearchSample.Controls.Add(Me.utxtSearchSampleNo)
        Me.ugrpbxSearchSample.Location = New System.Drawing.Point(3, 3)
        Me.ugrpbxSearchSample.Name = "ugrpbxSearchSample"
        Me.ugrpbxSearchSample.Size = New System.Drawing.Size(745, 172)
        Me.ugrpbxSearchSample.TabIndex = 1
        Me.ugrpbxSearchSample.Text = "Search"
        '
        'uchkIsActive
        '
        Me.uchkIsActive.Location = New System.Drawing.Point(501, 97)
        Me.uchkIsActive.Name = "uchkIsActive"
        Me.uchkIsActive.Size = New System.Drawing.Size(120, 22)
        Me.uchkIsActive.TabIndex = 26
        Me.uchkIsActive.Text = "Is Inactive"
        '
        'UltraLabel4
        '
        Me.UltraLabel4.Location = New System.Drawing.Point(16, 19)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(57, 19)
        Me.UltraLabel4.TabIndex = 2
        Me.UltraLabel4.Text = "Barcode:"
        '
        'utxtBarcode
        '
        Me.utxtBarcode.AcceptsReturn = True
        Me.utxtBarcode.Location = New System.Drawing.Point(106, 16)
        Me.utxtBarcode.MaxLength = 50
        Me.utxtBarcode.Name = "utxtBarcode"
        Me.utxtBarcode.Size = New System.Drawing.Size(288, 21)
        Me.utxtBarcode.TabIndex = 7
        '
        'btnSearchProject
        '
        Me.btnSearchProject.Location = New System.Drawing.Point(399, 142)
        Me.btnSearchProject.Name = "btnSearchProject"
        Me.btnSearchProject.Size = New System.Drawing.Size(43, 23)
        Me.btnSearchProject.TabIndex = 20
        Me.btnSearchProject.Text = "..."
        '
        'udtpkSampleEndDate
        '
        Me.udtpkSampleEndDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.udtpkSampleEndDate.Enabled = False
        Me.udtpkSampleEndDate.Location = New System.Drawing.Point(501, 50)
        Me.udtpkSampleEndDate.Name = "udtpkSampleEndDate"
        Me.udtpkSampleEndDate.Size = New System.Drawing.Size(231, 21)
        Me.udtpkSampleEndDate.TabIndex = 24
        '
        'UltraLabel3
        '
        Me.UltraLabel3.Location = New System.Drawing.Point(431, 53)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(67, 19)
        Me.UltraLabel3.TabIndex = 22
        Me.UltraLabel3.Text = "End Date:"
        '
        'UltraLabel8
        '
        Appearance5.TextHAlignAsString = "Center"
        Appearance5.TextVAlignAsString = "Middle"
        Me.UltraLabel8.Appearance = Appearance5
        Me.UltraLabel8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel8.Location = New System.Drawing.Point(340, 111)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(10, 18)
        Me.UltraLabel8.TabIndex = 17
        Me.UltraLabel8.Text = "-"
        '
        'UltraLabel7
        '
        Appearance6.TextHAlignAsString = "Center"
        Appearance6.TextVAlignAsString = "Middle"
        Me.UltraLabel7.Appearance = Appearance6
        Me.UltraLabel7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel7.Location = New System.Drawing.Point(277, 111)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(10, 18)
        Me.UltraLabel7.TabIndex = 15
        Me.UltraLabel7.Text = "-"
        '
        'UltraLabel6
        '
        Appearance7.TextHAlignAsString = "Center"
        Appearance7.TextVAlignAsString = "Middle"
        Me.UltraLabel6.Appearance = Appearance7
        Me.UltraLabel6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel6.Location = New System.Drawing.Point(213, 111)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(10, 18)
        Me.UltraLabel6.TabIndex = 13
        Me.UltraLabel6.Text = "-"
        '
        'UltraLabel5
        '
        Appearance54.TextHAlignAsString = "Center"
        Appearance54.TextVAlignAsString = "Middle"
        Me.UltraLabel5.Appearance = Appearance54
        Me.UltraLabel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(148, 109)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(10, 18)
        Me.UltraLabel5.TabIndex = 11
        Me.UltraLabel5.Text = "-"
        '
        'utxtSearchSampleLocVN
        '
        Appearance116.TextHAlignAsString = "Center"
        Me.utxtSearchSampleLocVN.Appearance = Appearance116
        Me.utxtSearchSampleLocVN.Location = New System.Drawing.Point(358, 111)
        Me.utxtSearchSampleLocVN.MaxLength = 2
        Me.utxtSearchSampleLocVN.Name = "utxtSearchSampleLocVN"
        Me.utxtSearchSampleLocVN.Size = New System.Drawing.Size(35, 21)
        Me.utxtSearchSampleLocVN.TabIndex = 18
        '
        'utxtSearchSampleLocCN
        '
        Appearance117.TextHAlignAsString = "Center"
        Me.utxtSearchSampleLocCN.Appearance = Appearance117
        Me.utxtSearchSampleLocCN.Location = New System.Drawing.Point(298, 111)
        Me.utxtSearchSampleLocCN.MaxLength = 2
        Me.utxtSearchSampleLocCN.Name = "utxtSearchSampleLocCN"
        Me.utxtSearchSampleLocCN.Size = New System.Drawing.Size(35, 21)
        Me.utxtSearchSampleLocCN.TabIndex = 16
        '
        'utxtSearchSampleLocRN
        '
        Appearance118.TextHAlignAsString = "Center"
        Me.utxtSearchSampleLocRN.Appearance = Appearance118
        Me.utxtSearchSampleLocRN.Location = New System.Drawing.Point(234, 111)
        Me.utxtSearchSampleLocRN.MaxLength = 2
        Me.utxtSearchSampleLocRN.Name = "utxtSearchSampleLocRN"
        Me.utxtSearchSampleLocRN.Size = New System.Drawing.Size(35, 21)
        Me.utxtSearchSampleLocRN.TabIndex = 14
        '
        'utxtSearchSampleLocTN
        '
        Appearance10.TextHAlignAsString = "Center"
        Me.utxtSearchSampleLocTN.Appearance = Appearance10
        Me.utxtSearchSampleLocTN.Location = New System.Drawing.Point(168, 110)
        Me.utxtSearchSampleLocTN.MaxLength = 2
        Me.utxtSearchSampleLocTN.Name = "utxtSearchSampleLocTN"
        Me.utxtSearchSampleLocTN.Size = New System.Drawing.Size(35, 21)
        Me.utxtSearchSampleLocTN.TabIndex = 12
        '
        'cbxSearchProjectName
        '
        Me.cbxSearchProjectName.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Appearance79.BackColor = System.Drawing.SystemColors.Window
        Appearance79.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.cbxSearchProjectName.DisplayLayout.Appearance = Appearance79
        Me.cbxSearchProjectName.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cbxSearchProjectName.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance91.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance91.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance91.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance91.BorderColor = System.Drawing.SystemColors.Window
        Me.cbxSearchProjectName.DisplayLayout.GroupByBox.Appearance = Appearance91
        Appearance88.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cbxSearchProjectName.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance88
        Me.cbxSearchProjectName.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance37.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance37.BackColor2 = System.Drawing.SystemColors.Control
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance37.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cbxSearchProjectName.DisplayLayout.GroupByBox.PromptAppearance = Appearance37
        Me.cbxSearchProjectName.DisplayLayout.MaxColScrollRegions = 1
        Me.cbxSearchProjectName.DisplayLayout.MaxRowScrollRegions = 1
        Appearance29.BackColor = System.Drawing.SystemColors.Window
        Appearance29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxSearchProjectName.DisplayLayout.Override.ActiveCellAppearance = Appearance29
        Appearance150.BackColor = System.Drawing.SystemColors.Highlight
        Appearance150.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.cbxSearchProjectName.DisplayLayout.Override.ActiveRowAppearance = Appearance150
        Me.cbxSearchProjectName.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.cbxSearchProjectName.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance85.BackColor = System.Drawing.SystemColors.Window
        Me.cbxSearchProjectName.DisplayLayout.Override.CardAreaAppearance = Appearance85
        Appearance86.BorderColor = System.Drawing.Color.Silver
        Appearance86.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.cbxSearchProjectName.DisplayLayout.Override.CellAppearance = Appearance86
        Me.cbxSearchProjectName.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.cbxSearchProjectName.DisplayLayout.Override.CellPadding = 0
        Appearance87.BackColor = System.Drawing.SystemColors.Control
        Appearance87.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance87.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance87.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance87.BorderColor = System.Drawing.SystemColors.Window
        Me.cbxSearchProjectName.DisplayLayout.Override.GroupByRowAppearance = Appearance87
        Appearance122.TextHAlignAsString = "Left"
        Me.cbxSearchProjectName.DisplayLayout.Override.HeaderAppearance = Appearance122
        Me.cbxSearchProjectName.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.cbxSearchProjectName.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance123.BackColor = System.Drawing.SystemColors.Window
        Appearance123.BorderColor = System.Drawing.Color.Silver
        Me.cbxSearchProjectName.DisplayLayout.Override.RowAppearance = Appearance123
        Me.cbxSearchProjectName.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance124.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cbxSearchProjectName.DisplayLayout.Override.TemplateAddRowAppearance = Appearance124
        Me.cbxSearchProjectName.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.cbxSearchProjectName.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.cbxSearchProjectName.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.cbxSearchProjectName.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.[Default]
        Me.cbxSearchProjectName.Location = New System.Drawing.Point(105, 142)
        Me.cbxSearchProjectName.Name = "cbxSearchProjectName"
        Me.cbxSearchProjectName.Size = New System.Drawing.Size(288, 22)
        Me.cbxSearchProjectName.TabIndex = 19
        '
        'ulblLoc
        '
        Me.ulblLoc.Location = New System.Drawing.Point(17, 112)
        Me.ulblLoc.Name = "ulblLoc"
        Me.ulblLoc.Size = New System.Drawing.Size(66, 19)
        Me.ulblLoc.TabIndex = 5
        Me.ulblLoc.Text = "Location:"
        '
        'utxtSearchSampleLocAA
        '
        Appearance60.TextHAlignAsString = "Center"
        Me.utxtSearchSampleLocAA.Appearance = Appearance60
        Me.utxtSearchSampleLocAA.Location = New System.Drawing.Point(105, 110)
        Me.utxtSearchSampleLocAA.MaxLength = 2
        Me.utxtSearchSampleLocAA.Name = "utxtSearchSampleLocAA"
        Me.utxtSearchSampleLocAA.Size = New System.Drawing.Size(35, 21)
        Me.utxtSearchSampleLocAA.TabIndex = 10
        '
        'uchkEnableDate
        '
        Me.uchkEnableDate.Location = New System.Drawing.Point(501, 72)
        Me.uchkEnableDate.Name = "uchkEnableDate"
        Me.uchkEnableDate.Size = New System.Drawing.Size(120, 24)
        Me.uchkEnableDate.TabIndex = 25
        Me.uchkEnableDate.Text = "Enable Date"
        '
        'udtpkSampleStartDate
        '
        Me.udtpkSampleStartDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.udtpkSampleStartDate.Enabled = False
        Me.udtpkSampleStartDate.Location = New System.Drawing.Point(501, 14)
        Me.udtpkSampleStartDate.Name = "udtpkSampleStartDate"
        Me.udtpkSampleStartDate.Size = New System.Drawing.Size(231, 21)
        Me.udtpkSampleStartDate.TabIndex = 23
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Location = New System.Drawing.Point(16, 145)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(83, 19)
        Me.UltraLabel2.TabIndex = 6
        Me.UltraLabel2.Text = "Project Name:"
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Location = New System.Drawing.Point(431, 17)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(67, 19)
        Me.UltraLabel1.TabIndex = 21
        Me.UltraLabel1.Text = "Start Date:"
        '
        'ubtnClearSearch
        '
        Me.ubtnClearSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ubtnClearSearch.Location = New System.Drawing.Point(632, 129)
        Me.ubtnClearSearch.MaximumSize = New System.Drawing.Size(98, 32)
        Me.ubtnClearSearch.Name = "ubtnClearSearch"
        Me.ubtnClearSearch.Size = New System.Drawing.Size(98, 32)
        Me.ubtnClearSearch.TabIndex = 28
        Me.ubtnClearSearch.Text = "Clear"
        '
        'ubtnSearch
        '
        Me.ubtnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ubtnSearch.Location = New System.Drawing.Point(528, 129)
        Me.ubtnSearch.MaximumSize = New System.Drawing.Size(98, 32)
        Me.ubtnSearch.Name = "ubtnSearch"
        Me.ubtnSearch.Size = New System.Drawing.Size(98, 32)
        Me.ubtnSearch.TabIndex = 27
        Me.ubtnSearch.Text = "Search"
        '
        'ulblSrchSampleName
        '
        Me.ulblSrchSampleName.Location = New System.Drawing.Point(16, 80)
        Me.ulblSrchSampleName.Name = "ulblSrchSampleName"
        Me.ulblSrchSampleName.Size = New System.Drawing.Size(83, 19)
        Me.ulblSrchSampleName.TabIndex = 4
        Me.ulblSrchSampleName.Text = "Sample Name:"
        '
        'utxtSearchSampleName
        '
        Me.utxtSearchSampleName.Location = New System.Drawing.Point(105, 78)
        Me.utxtSearchSampleName.MaxLength = 50
        Me.utxtSearchSampleName.Name = "utxtSearchSampleName"
        Me.utxtSearchSampleName.Size = New System.Drawing.Size(288, 21)
        Me.utxtSearchSampleName.TabIndex = 9
        '
        'ulblSrchSampleNo
        '
        Me.ulblSrchSampleNo.Location = New System.Drawing.Point(16, 49)
        Me.ulblSrchSampleNo.Name = "ulblSrchSampleNo"
        Me.ulblSrchSampleNo.Size = New System.Drawing.Size(67, 19)
        Me.ulblSrchSampleNo.TabIndex = 3
        Me.ulblSrchSampleNo.Text = "Sample No:"
        '
        'utxtSearchSampleNo
        '
        Me.utxtSearchSampleNo.Location = New System.Drawing.Point(105, 47)
        Me.utxtSearchSampleNo.MaxLength = 50
        Me.utxtSearchSampleNo.Name = "utxtSearchSampleNo"
        Me.utxtSearchSampleNo.Size = New System.Drawing.Size(288, 21)
        Me.utxtSearchSampleNo.TabIndex = 8
        '
        'uexplerRightMenu
        '
        Me.uexplerRightMenu.Dock = System.Windows.Forms.DockStyle.Fill
        UltraExplorerBarItem1.Key = "Insert"
        Appearance14.Image = CType(resources.GetObject("Appearance14.Image"), Object)
        UltraExplorerBarItem1.Settings.AppearancesSmall.Appearance = Appearance14
        UltraExplorerBarItem1.Text = "Insert"
        UltraExplorerBarItem2.Key = "Update"
        Appearance15.Image = CType(resources.GetObject("Appearance15.Image"), Object)
        UltraExplorerBarItem2.Settings.AppearancesSmall.Appearance = Appearance15
        UltraExplorerBarItem2.Text = "Update"
        UltraExplorerBarItem3.Key = "Delete"
        Appearance16.Image = CType(resources.GetObject("Appearance16.Image"), Object)
        UltraExplorerBarItem3.Settings.AppearancesSmall.Appearance = Appearance16
        UltraExplorerBarItem3.Text = "Delete"
        UltraExplorerBarItem4.Key = "Select"
        Appearance17.Image = CType(resources.GetObject("Appearance17.Image"), Object)
        UltraExplorerBarItem4.Settings.AppearancesSmall.Appearance = Appearance17
        UltraExplorerBarItem4.Text = "Select"
        UltraExplorerBarItem5.Key = "Export"
        Appearance18.Image = CType(resources.GetObject("Appearance18.Image"), Object)
        UltraExplorerBarItem5.Settings.AppearancesSmall.Appearance = Appearance18
        UltraExplorerBarItem5.Settings.Enabled = Infragistics.Win.DefaultableBoolean.[False]
        UltraExplorerBarItem5.Text = "Export Excel"
        UltraExplorerBarItem6.Key = "Print Labels"
        Appearance19.Image = CType(resources.GetObject("Appearance19.Image"), Object)
        UltraExplorerBarItem6.Settings.AppearancesSmall.Appearance = Appearance19
        UltraExplorerBarItem6.Settings.Enabled = Infragistics.Win.DefaultableBoolean.[False]
        UltraExplorerBarItem6.Text = "Print Labels"
        UltraExplorerBarGroup1.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UltraExplorerBarItem1, UltraExplorerBarItem2, UltraExplorerBarItem3, UltraExplorerBarItem4, UltraExplorerBarItem5, UltraExplorerBarItem6})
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
        'UltraToolTipManager1
        '
        Me.UltraToolTipManager1.AutoPopDelay = 500
        Me.UltraToolTipManager1.ContainingControl = Me
        '
        'frmSampleView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnableAllowFocusChange
        Me.ClientSize = New System.Drawing.Size(861, 768)
        Me.Controls.Add(Me.SplitContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSampleView"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Sample (Vial)"
        CType(Me.gridUserNav, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctxMenuStrip.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.ugrpbxSearchSample, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugrpbxSearchSample.ResumeLayout(False)
        Me.ugrpbxSearchSample.PerformLayout()
        CType(Me.utxtBarcode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udtpkSampleEndDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.utxtSearchSampleLocVN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.utxtSearchSampleLocCN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.utxtSearchSampleLocRN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.utxtSearchSampleLocTN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxSearchProjectName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.utxtSearchSampleLocAA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udtpkSampleStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.utxtSearchSampleName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.utxtSearchSampleNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uexplerRightMenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gridUserNav As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents ctxMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents InsertMnuItm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdateMnuItm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteMnuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ulblResult As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents tmrResult As System.Windows.Forms.Timer
    Friend WithEvents SelectMnuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents ugrpbxSearchSample As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents btnSearchProject As Infragistics.Win.Misc.UltraButton
    Friend WithEvents udtpkSampleEndDate As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents utxtSearchSampleLocVN As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents utxtSearchSampleLocCN As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents utxtSearchSampleLocRN As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents utxtSearchSampleLocTN As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cbxSearchProjectName As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents ulblLoc As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents utxtSearchSampleLocAA As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents uchkEnableDate As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents udtpkSampleStartDate As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ubtnClearSearch As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ubtnSearch As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ulblSrchSampleName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents utxtSearchSampleName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ulblSrchSampleNo As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents utxtSearchSampleNo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents uexplerRightMenu As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents UltraToolTipManager1 As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
    Friend WithEvents gridExport As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
    Friend WithEvents ugridNav As ucGridNavigation
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents utxtBarcode As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents uchkSelectAll As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents uchkIsActive As Infragistics.Win.UltraWinEditors.UltraCheckEditor
End Class
