<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUser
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
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUser))
        Me.ugrpbxUpdateUser = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblPass = New Infragistics.Win.Misc.UltraLabel
        Me.utxtPassword = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.ubtnDelete = New Infragistics.Win.Misc.UltraButton
        Me.ubtnClear = New Infragistics.Win.Misc.UltraButton
        Me.ubtnSave = New Infragistics.Win.Misc.UltraButton
        Me.uchkIsActive = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.ulblUserName = New Infragistics.Win.Misc.UltraLabel
        Me.utxtUserName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.ulblUserNo = New Infragistics.Win.Misc.UltraLabel
        Me.utxtUserNo = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.ulblResult = New Infragistics.Win.Misc.UltraLabel
        Me.ugrpbxSearchUser = New Infragistics.Win.Misc.UltraGroupBox
        Me.ulblLogInAs = New Infragistics.Win.Misc.UltraLabel
        Me.uchkSearchIsActive = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.ubtnClearSearch = New Infragistics.Win.Misc.UltraButton
        Me.ubtnSearch = New Infragistics.Win.Misc.UltraButton
        Me.ulblSrchUserName = New Infragistics.Win.Misc.UltraLabel
        Me.utxtSearchUserName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.ulblSrchUserNo = New Infragistics.Win.Misc.UltraLabel
        Me.utxtSearchUserNo = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.gridUserNav = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.ctxMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.InsertMnuItm = New System.Windows.Forms.ToolStripMenuItem
        Me.UpdateMnuItm = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteMnuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ExportMnuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tmrResult = New System.Windows.Forms.Timer(Me.components)
        Me.UltraToolTipManager1 = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.gridExport = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        Me.ugridNav = New STS.ucGridNavigation
        CType(Me.ugrpbxUpdateUser, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugrpbxUpdateUser.SuspendLayout()
        CType(Me.utxtPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.utxtUserName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.utxtUserNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugrpbxSearchUser, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugrpbxSearchUser.SuspendLayout()
        CType(Me.utxtSearchUserName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.utxtSearchUserNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridUserNav, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctxMenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'ugrpbxUpdateUser
        '
        Me.ugrpbxUpdateUser.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ugrpbxUpdateUser.Controls.Add(Me.lblPass)
        Me.ugrpbxUpdateUser.Controls.Add(Me.utxtPassword)
        Me.ugrpbxUpdateUser.Controls.Add(Me.ubtnDelete)
        Me.ugrpbxUpdateUser.Controls.Add(Me.ubtnClear)
        Me.ugrpbxUpdateUser.Controls.Add(Me.ubtnSave)
        Me.ugrpbxUpdateUser.Controls.Add(Me.uchkIsActive)
        Me.ugrpbxUpdateUser.Controls.Add(Me.ulblUserName)
        Me.ugrpbxUpdateUser.Controls.Add(Me.utxtUserName)
        Me.ugrpbxUpdateUser.Controls.Add(Me.ulblUserNo)
        Me.ugrpbxUpdateUser.Controls.Add(Me.utxtUserNo)
        Me.ugrpbxUpdateUser.Location = New System.Drawing.Point(435, 3)
        Me.ugrpbxUpdateUser.Margin = New System.Windows.Forms.Padding(0)
        Me.ugrpbxUpdateUser.Name = "ugrpbxUpdateUser"
        Me.ugrpbxUpdateUser.Size = New System.Drawing.Size(419, 161)
        Me.ugrpbxUpdateUser.TabIndex = 9
        Me.ugrpbxUpdateUser.Text = "Create/Update User"
        '
        'lblPass
        '
        Me.lblPass.Location = New System.Drawing.Point(19, 98)
        Me.lblPass.Name = "lblPass"
        Me.lblPass.Size = New System.Drawing.Size(85, 23)
        Me.lblPass.TabIndex = 12
        Me.lblPass.Text = "Password:"
        '
        'utxtPassword
        '
        Me.utxtPassword.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.utxtPassword.Location = New System.Drawing.Point(105, 96)
        Me.utxtPassword.MaxLength = 50
        Me.utxtPassword.Name = "utxtPassword"
        Me.utxtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.utxtPassword.Size = New System.Drawing.Size(197, 21)
        Me.utxtPassword.TabIndex = 15
        '
        'ubtnDelete
        '
        Me.ubtnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ubtnDelete.Location = New System.Drawing.Point(309, 58)
        Me.ubtnDelete.MaximumSize = New System.Drawing.Size(98, 32)
        Me.ubtnDelete.Name = "ubtnDelete"
        Me.ubtnDelete.Size = New System.Drawing.Size(98, 32)
        Me.ubtnDelete.TabIndex = 18
        Me.ubtnDelete.Text = "Delete"
        '
        'ubtnClear
        '
        Me.ubtnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ubtnClear.Location = New System.Drawing.Point(309, 100)
        Me.ubtnClear.MaximumSize = New System.Drawing.Size(98, 32)
        Me.ubtnClear.Name = "ubtnClear"
        Me.ubtnClear.Size = New System.Drawing.Size(98, 32)
        Me.ubtnClear.TabIndex = 19
        Me.ubtnClear.Text = "Clear"
        '
        'ubtnSave
        '
        Me.ubtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ubtnSave.Location = New System.Drawing.Point(309, 17)
        Me.ubtnSave.MaximumSize = New System.Drawing.Size(98, 32)
        Me.ubtnSave.Name = "ubtnSave"
        Me.ubtnSave.Size = New System.Drawing.Size(98, 32)
        Me.ubtnSave.TabIndex = 17
        Me.ubtnSave.Text = "Create / Update"
        '
        'uchkIsActive
        '
        Me.uchkIsActive.Location = New System.Drawing.Point(105, 125)
        Me.uchkIsActive.Name = "uchkIsActive"
        Me.uchkIsActive.Size = New System.Drawing.Size(125, 28)
        Me.uchkIsActive.TabIndex = 16
        Me.uchkIsActive.Text = "Is Active"
        '
        'ulblUserName
        '
        Me.ulblUserName.Location = New System.Drawing.Point(19, 65)
        Me.ulblUserName.Name = "ulblUserName"
        Me.ulblUserName.Size = New System.Drawing.Size(85, 23)
        Me.ulblUserName.TabIndex = 11
        Me.ulblUserName.Text = "User Name:"
        '
        'utxtUserName
        '
        Me.utxtUserName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.utxtUserName.Location = New System.Drawing.Point(105, 62)
        Me.utxtUserName.MaxLength = 50
        Me.utxtUserName.Name = "utxtUserName"
        Me.utxtUserName.Size = New System.Drawing.Size(197, 21)
        Me.utxtUserName.TabIndex = 14
        '
        'ulblUserNo
        '
        Me.ulblUserNo.Location = New System.Drawing.Point(19, 31)
        Me.ulblUserNo.Name = "ulblUserNo"
        Me.ulblUserNo.Size = New System.Drawing.Size(85, 19)
        Me.ulblUserNo.TabIndex = 10
        Me.ulblUserNo.Text = "User Number:"
        '
        'utxtUserNo
        '
        Me.utxtUserNo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.utxtUserNo.Location = New System.Drawing.Point(105, 28)
        Me.utxtUserNo.MaxLength = 50
        Me.utxtUserNo.MinimumSize = New System.Drawing.Size(0, 21)
        Me.utxtUserNo.Name = "utxtUserNo"
        Me.utxtUserNo.Size = New System.Drawing.Size(197, 21)
        Me.utxtUserNo.TabIndex = 13
        '
        'ulblResult
        '
        Me.ulblResult.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance9.ForeColor = System.Drawing.Color.Red
        Appearance9.TextHAlignAsString = "Center"
        Me.ulblResult.Appearance = Appearance9
        Me.ulblResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ulblResult.Location = New System.Drawing.Point(488, 729)
        Me.ulblResult.Name = "ulblResult"
        Me.ulblResult.Size = New System.Drawing.Size(361, 27)
        Me.ulblResult.TabIndex = 7
        Me.ulblResult.Visible = False
        '
        'ugrpbxSearchUser
        '
        Me.ugrpbxSearchUser.Controls.Add(Me.ulblLogInAs)
        Me.ugrpbxSearchUser.Controls.Add(Me.uchkSearchIsActive)
        Me.ugrpbxSearchUser.Controls.Add(Me.ubtnClearSearch)
        Me.ugrpbxSearchUser.Controls.Add(Me.ubtnSearch)
        Me.ugrpbxSearchUser.Controls.Add(Me.ulblSrchUserName)
        Me.ugrpbxSearchUser.Controls.Add(Me.utxtSearchUserName)
        Me.ugrpbxSearchUser.Controls.Add(Me.ulblSrchUserNo)
        Me.ugrpbxSearchUser.Controls.Add(Me.utxtSearchUserNo)
        Me.ugrpbxSearchUser.Location = New System.Drawing.Point(4, 3)
        Me.ugrpbxSearchUser.Margin = New System.Windows.Forms.Padding(0)
        Me.ugrpbxSearchUser.Name = "ugrpbxSearchUser"
        Me.ugrpbxSearchUser.Size = New System.Drawing.Size(419, 161)
        Me.ugrpbxSearchUser.TabIndex = 1
        Me.ugrpbxSearchUser.Text = "Search User"
        '
        'ulblLogInAs
        '
        Appearance13.ForeColor = System.Drawing.Color.Maroon
        Me.ulblLogInAs.Appearance = Appearance13
        Me.ulblLogInAs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ulblLogInAs.Location = New System.Drawing.Point(19, 139)
        Me.ulblLogInAs.Name = "ulblLogInAs"
        Me.ulblLogInAs.Size = New System.Drawing.Size(388, 16)
        Me.ulblLogInAs.TabIndex = 22
        Me.ulblLogInAs.Text = "LogInAs"
        '
        'uchkSearchIsActive
        '
        Me.uchkSearchIsActive.Location = New System.Drawing.Point(105, 89)
        Me.uchkSearchIsActive.Name = "uchkSearchIsActive"
        Me.uchkSearchIsActive.Size = New System.Drawing.Size(120, 28)
        Me.uchkSearchIsActive.TabIndex = 6
        Me.uchkSearchIsActive.Text = "Is Active"
        '
        'ubtnClearSearch
        '
        Me.ubtnClearSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ubtnClearSearch.Location = New System.Drawing.Point(309, 58)
        Me.ubtnClearSearch.MaximumSize = New System.Drawing.Size(98, 32)
        Me.ubtnClearSearch.Name = "ubtnClearSearch"
        Me.ubtnClearSearch.Size = New System.Drawing.Size(98, 32)
        Me.ubtnClearSearch.TabIndex = 8
        Me.ubtnClearSearch.Text = "Clear"
        '
        'ubtnSearch
        '
        Me.ubtnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ubtnSearch.Location = New System.Drawing.Point(309, 17)
        Me.ubtnSearch.MaximumSize = New System.Drawing.Size(98, 32)
        Me.ubtnSearch.Name = "ubtnSearch"
        Me.ubtnSearch.Size = New System.Drawing.Size(98, 32)
        Me.ubtnSearch.TabIndex = 7
        Me.ubtnSearch.Text = "Search"
        '
        'ulblSrchUserName
        '
        Me.ulblSrchUserName.Location = New System.Drawing.Point(19, 64)
        Me.ulblSrchUserName.Name = "ulblSrchUserName"
        Me.ulblSrchUserName.Size = New System.Drawing.Size(80, 19)
        Me.ulblSrchUserName.TabIndex = 3
        Me.ulblSrchUserName.Text = "User Name:"
        '
        'utxtSearchUserName
        '
        Me.utxtSearchUserName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.utxtSearchUserName.Location = New System.Drawing.Point(105, 62)
        Me.utxtSearchUserName.MaxLength = 50
        Me.utxtSearchUserName.Name = "utxtSearchUserName"
        Me.utxtSearchUserName.Size = New System.Drawing.Size(197, 21)
        Me.utxtSearchUserName.TabIndex = 5
        '
        'ulblSrchUserNo
        '
        Me.ulblSrchUserNo.Location = New System.Drawing.Point(19, 31)
        Me.ulblSrchUserNo.Name = "ulblSrchUserNo"
        Me.ulblSrchUserNo.Size = New System.Drawing.Size(80, 19)
        Me.ulblSrchUserNo.TabIndex = 2
        Me.ulblSrchUserNo.Text = "User Number:"
        '
        'utxtSearchUserNo
        '
        Me.utxtSearchUserNo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.utxtSearchUserNo.Location = New System.Drawing.Point(105, 28)
        Me.utxtSearchUserNo.MaxLength = 50
        Me.utxtSearchUserNo.Name = "utxtSearchUserNo"
        Me.utxtSearchUserNo.Size = New System.Drawing.Size(197, 21)
        Me.utxtSearchUserNo.TabIndex = 4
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
        Appearance2.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance2.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance2.BorderColor = System.Drawing.SystemColors.Window
        Me.gridUserNav.DisplayLayout.GroupByBox.Appearance = Appearance2
        Appearance3.ForeColor = System.Drawing.SystemColors.GrayText
        Me.gridUserNav.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance3
        Me.gridUserNav.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance4.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance4.BackColor2 = System.Drawing.SystemColors.Control
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Appearance4.ForeColor = System.Drawing.SystemColors.GrayText
        Me.gridUserNav.DisplayLayout.GroupByBox.PromptAppearance = Appearance4
        Me.gridUserNav.DisplayLayout.MaxColScrollRegions = 1
        Me.gridUserNav.DisplayLayout.MaxRowScrollRegions = 1
        Appearance5.BackColor = System.Drawing.SystemColors.Window
        Appearance5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gridUserNav.DisplayLayout.Override.ActiveCellAppearance = Appearance5
        Appearance6.BackColor = System.Drawing.SystemColors.Highlight
        Appearance6.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.gridUserNav.DisplayLayout.Override.ActiveRowAppearance = Appearance6
        Me.gridUserNav.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridUserNav.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridUserNav.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridUserNav.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.gridUserNav.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance7.BackColor = System.Drawing.SystemColors.Window
        Me.gridUserNav.DisplayLayout.Override.CardAreaAppearance = Appearance7
        Appearance8.BorderColor = System.Drawing.Color.Silver
        Appearance8.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.gridUserNav.DisplayLayout.Override.CellAppearance = Appearance8
        Me.gridUserNav.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.gridUserNav.DisplayLayout.Override.CellPadding = 0
        Appearance10.BackColor = System.Drawing.SystemColors.Control
        Appearance10.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Appearance10.BorderColor = System.Drawing.SystemColors.Window
        Me.gridUserNav.DisplayLayout.Override.GroupByRowAppearance = Appearance10
        Appearance11.ForeColor = System.Drawing.Color.Red
        Appearance11.TextHAlignAsString = "Left"
        Me.gridUserNav.DisplayLayout.Override.HeaderAppearance = Appearance11
        Me.gridUserNav.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.gridUserNav.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance12.BackColor = System.Drawing.SystemColors.Window
        Appearance12.BorderColor = System.Drawing.Color.Silver
        Me.gridUserNav.DisplayLayout.Override.RowAppearance = Appearance12
        Me.gridUserNav.DisplayLayout.Override.RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.SeparateElement
        Me.gridUserNav.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Appearance14.BackColor = System.Drawing.SystemColors.ControlLight
        Me.gridUserNav.DisplayLayout.Override.TemplateAddRowAppearance = Appearance14
        Me.gridUserNav.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridUserNav.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridUserNav.Location = New System.Drawing.Point(4, 170)
        Me.gridUserNav.Margin = New System.Windows.Forms.Padding(0)
        Me.gridUserNav.Name = "gridUserNav"
        Me.gridUserNav.Size = New System.Drawing.Size(851, 517)
        Me.gridUserNav.TabIndex = 20
        Me.gridUserNav.Text = "UltraGrid1"
        '
        'ctxMenuStrip
        '
        Me.ctxMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InsertMnuItm, Me.UpdateMnuItm, Me.DeleteMnuItem, Me.ToolStripSeparator1, Me.ExportMnuItem})
        Me.ctxMenuStrip.Name = "ctxMenuStrip"
        Me.ctxMenuStrip.Size = New System.Drawing.Size(154, 98)
        Me.ctxMenuStrip.Text = "Export To Excel"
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
        Me.ugridNav.Location = New System.Drawing.Point(4, 690)
        Me.ugridNav.MyGrid = Nothing
        Me.ugridNav.Name = "ugridNav"
        Me.ugridNav.Size = New System.Drawing.Size(240, 35)
        Me.ugridNav.TabIndex = 21
        '
        'frmUser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(861, 768)
        Me.Controls.Add(Me.ugridNav)
        Me.Controls.Add(Me.ugrpbxSearchUser)
        Me.Controls.Add(Me.ulblResult)
        Me.Controls.Add(Me.ugrpbxUpdateUser)
        Me.Controls.Add(Me.gridUserNav)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmUser"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "User"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.ugrpbxUpdateUser, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugrpbxUpdateUser.ResumeLayout(False)
        Me.ugrpbxUpdateUser.PerformLayout()
        CType(Me.utxtPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.utxtUserName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.utxtUserNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugrpbxSearchUser, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugrpbxSearchUser.ResumeLayout(False)
        Me.ugrpbxSearchUser.PerformLayout()
        CType(Me.utxtSearchUserName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.utxtSearchUserNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridUserNav, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctxMenuStrip.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ugrpbxUpdateUser As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents uchkIsActive As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents ulblUserName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents utxtUserName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ulblUserNo As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents utxtUserNo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ubtnClear As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ubtnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ulblResult As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ugrpbxSearchUser As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ubtnClearSearch As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ubtnSearch As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ulblSrchUserName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents utxtSearchUserName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ulblSrchUserNo As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents utxtSearchUserNo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents gridUserNav As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents ubtnDelete As Infragistics.Win.Misc.UltraButton
    Friend WithEvents uchkSearchIsActive As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents ctxMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents InsertMnuItm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdateMnuItm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteMnuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmrResult As System.Windows.Forms.Timer
    Friend WithEvents lblPass As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents utxtPassword As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraToolTipManager1 As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
    Friend WithEvents ulblLogInAs As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ugridNav As STS.ucGridNavigation
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExportMnuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents gridExport As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
End Class
