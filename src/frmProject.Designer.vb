<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProject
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
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProject))
        Me.ulblResult = New Infragistics.Win.Misc.UltraLabel
        Me.ugrpbxSearchProject = New Infragistics.Win.Misc.UltraGroupBox
        Me.utxtSearchProjName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.utxtSearchProjNo = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.uchkSearchIsActive = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.ubtnClearSearch = New Infragistics.Win.Misc.UltraButton
        Me.ubtnSearch = New Infragistics.Win.Misc.UltraButton
        Me.ulblSrchProjName = New Infragistics.Win.Misc.UltraLabel
        Me.ulblSrchProjNo = New Infragistics.Win.Misc.UltraLabel
        Me.gridUserNav = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.ugrpbxUpdateProject = New Infragistics.Win.Misc.UltraGroupBox
        Me.utxtProjName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.utxtProjNo = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.ubtnDelete = New Infragistics.Win.Misc.UltraButton
        Me.ubtnClear = New Infragistics.Win.Misc.UltraButton
        Me.ubtnSave = New Infragistics.Win.Misc.UltraButton
        Me.uchkIsActive = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.ulblProjName = New Infragistics.Win.Misc.UltraLabel
        Me.ulblProjNo = New Infragistics.Win.Misc.UltraLabel
        Me.ctxMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.InsertMnuItm = New System.Windows.Forms.ToolStripMenuItem
        Me.UpdateMnuItm = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteMnuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SelectMnuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ExportMnuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tmrResult = New System.Windows.Forms.Timer(Me.components)
        Me.UltraToolTipManager1 = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.gridExport = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        Me.ugridNav = New STS.ucGridNavigation
        CType(Me.ugrpbxSearchProject, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugrpbxSearchProject.SuspendLayout()
        CType(Me.utxtSearchProjName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.utxtSearchProjNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridUserNav, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugrpbxUpdateProject, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugrpbxUpdateProject.SuspendLayout()
        CType(Me.utxtProjName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.utxtProjNo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctxMenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'ulblResult
        '
        Me.ulblResult.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance61.ForeColor = System.Drawing.Color.Red
        Appearance61.TextHAlignAsString = "Center"
        Me.ulblResult.Appearance = Appearance61
        Me.ulblResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ulblResult.Location = New System.Drawing.Point(577, 729)
        Me.ulblResult.Name = "ulblResult"
        Me.ulblResult.Size = New System.Drawing.Size(275, 27)
        Me.ulblResult.TabIndex = 21
        Me.ulblResult.Visible = False
        '
        'ugrpbxSearchProject
        '
        Me.ugrpbxSearchProject.Controls.Add(Me.utxtSearchProjName)
        Me.ugrpbxSearchProject.Controls.Add(Me.utxtSearchProjNo)
        Me.ugrpbxSearchProject.Controls.Add(Me.uchkSearchIsActive)
        Me.ugrpbxSearchProject.Controls.Add(Me.ubtnClearSearch)
        Me.ugrpbxSearchProject.Controls.Add(Me.ubtnSearch)
        Me.ugrpbxSearchProject.Controls.Add(Me.ulblSrchProjName)
        Me.ugrpbxSearchProject.Controls.Add(Me.ulblSrchProjNo)
        Me.ugrpbxSearchProject.Location = New System.Drawing.Point(3, 3)
        Me.ugrpbxSearchProject.Margin = New System.Windows.Forms.Padding(0)
        Me.ugrpbxSearchProject.Name = "ugrpbxSearchProject"
        Me.ugrpbxSearchProject.Size = New System.Drawing.Size(419, 138)
        Me.ugrpbxSearchProject.TabIndex = 20
        Me.ugrpbxSearchProject.Text = "Search Project"
        '
        'utxtSearchProjName
        '
        Me.utxtSearchProjName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.utxtSearchProjName.Location = New System.Drawing.Point(117, 64)
        Me.utxtSearchProjName.MaxLength = 50
        Me.utxtSearchProjName.Name = "utxtSearchProjName"
        Me.utxtSearchProjName.Size = New System.Drawing.Size(192, 21)
        Me.utxtSearchProjName.TabIndex = 4
        '
        'utxtSearchProjNo
        '
        Me.utxtSearchProjNo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.utxtSearchProjNo.Location = New System.Drawing.Point(117, 28)
        Me.utxtSearchProjNo.MaxLength = 50
        Me.utxtSearchProjNo.Name = "utxtSearchProjNo"
        Me.utxtSearchProjNo.Size = New System.Drawing.Size(192, 21)
        Me.utxtSearchProjNo.TabIndex = 3
        '
        'uchkSearchIsActive
        '
        Me.uchkSearchIsActive.Location = New System.Drawing.Point(117, 98)
        Me.uchkSearchIsActive.Name = "uchkSearchIsActive"
        Me.uchkSearchIsActive.Size = New System.Drawing.Size(120, 28)
        Me.uchkSearchIsActive.TabIndex = 5
        Me.uchkSearchIsActive.Text = "Is Active"
        '
        'ubtnClearSearch
        '
        Me.ubtnClearSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ubtnClearSearch.Location = New System.Drawing.Point(315, 59)
        Me.ubtnClearSearch.Name = "ubtnClearSearch"
        Me.ubtnClearSearch.Size = New System.Drawing.Size(98, 32)
        Me.ubtnClearSearch.TabIndex = 7
        Me.ubtnClearSearch.Text = "Clear"
        '
        'ubtnSearch
        '
        Me.ubtnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ubtnSearch.Location = New System.Drawing.Point(315, 17)
        Me.ubtnSearch.Name = "ubtnSearch"
        Me.ubtnSearch.Size = New System.Drawing.Size(98, 32)
        Me.ubtnSearch.TabIndex = 6
        Me.ubtnSearch.Text = "Search"
        '
        'ulblSrchProjName
        '
        Me.ulblSrchProjName.Location = New System.Drawing.Point(9, 64)
        Me.ulblSrchProjName.Name = "ulblSrchProjName"
        Me.ulblSrchProjName.Size = New System.Drawing.Size(93, 19)
        Me.ulblSrchProjName.TabIndex = 3
        Me.ulblSrchProjName.Text = "Project Name:"
        '
        'ulblSrchProjNo
        '
        Me.ulblSrchProjNo.Location = New System.Drawing.Point(9, 31)
        Me.ulblSrchProjNo.Name = "ulblSrchProjNo"
        Me.ulblSrchProjNo.Size = New System.Drawing.Size(93, 19)
        Me.ulblSrchProjNo.TabIndex = 2
        Me.ulblSrchProjNo.Text = "Project Number:"
        '
        'gridUserNav
        '
        Me.gridUserNav.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance62.BackColor = System.Drawing.SystemColors.Window
        Appearance62.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.gridUserNav.DisplayLayout.Appearance = Appearance62
        Me.gridUserNav.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.gridUserNav.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.gridUserNav.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance1.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance1.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.BorderColor = System.Drawing.SystemColors.Window
        Me.gridUserNav.DisplayLayout.GroupByBox.Appearance = Appearance1
        Appearance2.ForeColor = System.Drawing.SystemColors.GrayText
        Me.gridUserNav.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance2
        Me.gridUserNav.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance3.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance3.BackColor2 = System.Drawing.SystemColors.Control
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance3.ForeColor = System.Drawing.SystemColors.GrayText
        Me.gridUserNav.DisplayLayout.GroupByBox.PromptAppearance = Appearance3
        Me.gridUserNav.DisplayLayout.MaxColScrollRegions = 1
        Me.gridUserNav.DisplayLayout.MaxRowScrollRegions = 1
        Appearance4.BackColor = System.Drawing.SystemColors.Window
        Appearance4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gridUserNav.DisplayLayout.Override.ActiveCellAppearance = Appearance4
        Appearance5.BackColor = System.Drawing.SystemColors.Highlight
        Appearance5.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.gridUserNav.DisplayLayout.Override.ActiveRowAppearance = Appearance5
        Me.gridUserNav.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridUserNav.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridUserNav.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridUserNav.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.gridUserNav.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance6.BackColor = System.Drawing.SystemColors.Window
        Me.gridUserNav.DisplayLayout.Override.CardAreaAppearance = Appearance6
        Appearance7.BorderColor = System.Drawing.Color.Silver
        Appearance7.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.gridUserNav.DisplayLayout.Override.CellAppearance = Appearance7
        Me.gridUserNav.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect
        Me.gridUserNav.DisplayLayout.Override.CellPadding = 0
        Appearance8.BackColor = System.Drawing.SystemColors.Control
        Appearance8.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance8.BorderColor = System.Drawing.SystemColors.Window
        Me.gridUserNav.DisplayLayout.Override.GroupByRowAppearance = Appearance8
        Appearance9.ForeColor = System.Drawing.Color.Red
        Appearance9.TextHAlignAsString = "Left"
        Me.gridUserNav.DisplayLayout.Override.HeaderAppearance = Appearance9
        Me.gridUserNav.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.gridUserNav.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance10.BackColor = System.Drawing.SystemColors.Window
        Appearance10.BorderColor = System.Drawing.Color.Silver
        Me.gridUserNav.DisplayLayout.Override.RowAppearance = Appearance10
        Me.gridUserNav.DisplayLayout.Override.RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.SeparateElement
        Me.gridUserNav.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Appearance11.BackColor = System.Drawing.SystemColors.ControlLight
        Me.gridUserNav.DisplayLayout.Override.TemplateAddRowAppearance = Appearance11
        Me.gridUserNav.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridUserNav.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridUserNav.Location = New System.Drawing.Point(3, 148)
        Me.gridUserNav.Margin = New System.Windows.Forms.Padding(0)
        Me.gridUserNav.Name = "gridUserNav"
        Me.gridUserNav.Size = New System.Drawing.Size(849, 564)
        Me.gridUserNav.TabIndex = 23
        Me.gridUserNav.Text = "UltraGrid1"
        '
        'ugrpbxUpdateProject
        '
        Me.ugrpbxUpdateProject.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ugrpbxUpdateProject.Controls.Add(Me.utxtProjName)
        Me.ugrpbxUpdateProject.Controls.Add(Me.utxtProjNo)
        Me.ugrpbxUpdateProject.Controls.Add(Me.ubtnDelete)
        Me.ugrpbxUpdateProject.Controls.Add(Me.ubtnClear)
        Me.ugrpbxUpdateProject.Controls.Add(Me.ubtnSave)
        Me.ugrpbxUpdateProject.Controls.Add(Me.uchkIsActive)
        Me.ugrpbxUpdateProject.Controls.Add(Me.ulblProjName)
        Me.ugrpbxUpdateProject.Controls.Add(Me.ulblProjNo)
        Me.ugrpbxUpdateProject.Location = New System.Drawing.Point(433, 3)
        Me.ugrpbxUpdateProject.Margin = New System.Windows.Forms.Padding(0)
        Me.ugrpbxUpdateProject.Name = "ugrpbxUpdateProject"
        Me.ugrpbxUpdateProject.Size = New System.Drawing.Size(419, 138)
        Me.ugrpbxUpdateProject.TabIndex = 22
        Me.ugrpbxUpdateProject.Text = "Create/Update Project"
        '
        'utxtProjName
        '
        Me.utxtProjName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.utxtProjName.Location = New System.Drawing.Point(120, 59)
        Me.utxtProjName.MaxLength = 50
        Me.utxtProjName.Name = "utxtProjName"
        Me.utxtProjName.Size = New System.Drawing.Size(189, 21)
        Me.utxtProjName.TabIndex = 12
        '
        'utxtProjNo
        '
        Me.utxtProjNo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.utxtProjNo.Location = New System.Drawing.Point(120, 28)
        Me.utxtProjNo.MaxLength = 50
        Me.utxtProjNo.Name = "utxtProjNo"
        Me.utxtProjNo.Size = New System.Drawing.Size(189, 21)
        Me.utxtProjNo.TabIndex = 10
        '
        'ubtnDelete
        '
        Me.ubtnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ubtnDelete.Location = New System.Drawing.Point(315, 59)
        Me.ubtnDelete.Name = "ubtnDelete"
        Me.ubtnDelete.Size = New System.Drawing.Size(98, 32)
        Me.ubtnDelete.TabIndex = 16
        Me.ubtnDelete.Text = "Delete"
        '
        'ubtnClear
        '
        Me.ubtnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ubtnClear.Location = New System.Drawing.Point(315, 100)
        Me.ubtnClear.Name = "ubtnClear"
        Me.ubtnClear.Size = New System.Drawing.Size(98, 32)
        Me.ubtnClear.TabIndex = 17
        Me.ubtnClear.Text = "Clear"
        '
        'ubtnSave
        '
        Me.ubtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ubtnSave.Location = New System.Drawing.Point(315, 18)
        Me.ubtnSave.Name = "ubtnSave"
        Me.ubtnSave.Size = New System.Drawing.Size(98, 32)
        Me.ubtnSave.TabIndex = 15
        Me.ubtnSave.Text = "Create / Update"
        '
        'uchkIsActive
        '
        Me.uchkIsActive.Location = New System.Drawing.Point(120, 98)
        Me.uchkIsActive.Name = "uchkIsActive"
        Me.uchkIsActive.Size = New System.Drawing.Size(120, 28)
        Me.uchkIsActive.TabIndex = 14
        Me.uchkIsActive.Text = "Is Active"
        '
        'ulblProjName
        '
        Me.ulblProjName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ulblProjName.Location = New System.Drawing.Point(9, 64)
        Me.ulblProjName.Name = "ulblProjName"
        Me.ulblProjName.Size = New System.Drawing.Size(105, 19)
        Me.ulblProjName.TabIndex = 11
        Me.ulblProjName.Text = "Project Name:"
        '
        'ulblProjNo
        '
        Me.ulblProjNo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ulblProjNo.Location = New System.Drawing.Point(9, 31)
        Me.ulblProjNo.Name = "ulblProjNo"
        Me.ulblProjNo.Size = New System.Drawing.Size(105, 19)
        Me.ulblProjNo.TabIndex = 9
        Me.ulblProjNo.Text = "Project Number:"
        '
        'ctxMenuStrip
        '
        Me.ctxMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InsertMnuItm, Me.UpdateMnuItm, Me.DeleteMnuItem, Me.SelectMnuItem, Me.ToolStripSeparator1, Me.ExportMnuItem})
        Me.ctxMenuStrip.Name = "ctxMenuStrip"
        Me.ctxMenuStrip.Size = New System.Drawing.Size(154, 120)
        '
        'InsertMnuItm
        '
        Me.InsertMnuItm.Name = "InsertMnuItm"
        Me.InsertMnuItm.Size = New System.Drawing.Size(153, 22)
        Me.InsertMnuItm.Text = "Insert"
        '
        'UpdateMnuItm
        '
        Me.UpdateMnuItm.Name = "UpdateMnuItm"
        Me.UpdateMnuItm.Size = New System.Drawing.Size(153, 22)
        Me.UpdateMnuItm.Text = "Update"
        '
        'DeleteMnuItem
        '
        Me.DeleteMnuItem.Name = "DeleteMnuItem"
        Me.DeleteMnuItem.Size = New System.Drawing.Size(153, 22)
        Me.DeleteMnuItem.Text = "Delete"
        '
        'SelectMnuItem
        '
        Me.SelectMnuItem.Name = "SelectMnuItem"
        Me.SelectMnuItem.Size = New System.Drawing.Size(153, 22)
        Me.SelectMnuItem.Text = "Select"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(150, 6)
        '
        'ExportMnuItem
        '
        Me.ExportMnuItem.Name = "ExportMnuItem"
        Me.ExportMnuItem.Size = New System.Drawing.Size(153, 22)
        Me.ExportMnuItem.Text = "Export To Excel"
        '
        'tmrResult
        '
        Me.tmrResult.Interval = 2000
        '
        'UltraToolTipManager1
        '
        Me.UltraToolTipManager1.AutoPopDelay = 500
        Me.UltraToolTipManager1.ContainingControl = Me
        '
        'ugridNav
        '
        Me.ugridNav.Location = New System.Drawing.Point(4, 715)
        Me.ugridNav.MyGrid = Nothing
        Me.ugridNav.Name = "ugridNav"
        Me.ugridNav.Size = New System.Drawing.Size(240, 35)
        Me.ugridNav.TabIndex = 24
        '
        'frmProject
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(861, 768)
        Me.Controls.Add(Me.ugridNav)
        Me.Controls.Add(Me.ugrpbxSearchProject)
        Me.Controls.Add(Me.ugrpbxUpdateProject)
        Me.Controls.Add(Me.gridUserNav)
        Me.Controls.Add(Me.ulblResult)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmProject"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Project"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.ugrpbxSearchProject, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugrpbxSearchProject.ResumeLayout(False)
        Me.ugrpbxSearchProject.PerformLayout()
        CType(Me.utxtSearchProjName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.utxtSearchProjNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridUserNav, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugrpbxUpdateProject, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugrpbxUpdateProject.ResumeLayout(False)
        Me.ugrpbxUpdateProject.PerformLayout()
        CType(Me.utxtProjName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.utxtProjNo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctxMenuStrip.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ulblResult As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ugrpbxSearchProject As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents uchkSearchIsActive As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents ubtnClearSearch As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ubtnSearch As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ulblSrchProjName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents utxtSearchProjName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ulblSrchProjNo As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents utxtSearchProjNo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents gridUserNav As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents ugrpbxUpdateProject As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ubtnDelete As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ubtnClear As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ubtnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents uchkIsActive As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents ulblProjName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents utxtProjName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ulblProjNo As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents utxtProjNo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ctxMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents InsertMnuItm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdateMnuItm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteMnuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmrResult As System.Windows.Forms.Timer
    Friend WithEvents SelectMnuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UltraToolTipManager1 As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
    Friend WithEvents ugridNav As STS.ucGridNavigation
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExportMnuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents gridExport As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
End Class
