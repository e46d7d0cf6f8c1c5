<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSampleEdit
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
        Me.components = New System.ComponentModel.Container()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSampleEdit))
        Me.ugrpbxUpdateSample = New Infragistics.Win.Misc.UltraGroupBox()
        Me.uchkIsActive = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.ubtnPrintLabel = New Infragistics.Win.Misc.UltraButton()
        Me.ubtnSearchParent = New Infragistics.Win.Misc.UltraButton()
        Me.ubtnExit = New Infragistics.Win.Misc.UltraButton()
        Me.btnSearchProject = New Infragistics.Win.Misc.UltraButton()
        Me.cbxSampleParentNo = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.utxtSampleNotes = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel15 = New Infragistics.Win.Misc.UltraLabel()
        Me.utxtSampleBarcode = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel14 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel13 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel11 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel12 = New Infragistics.Win.Misc.UltraLabel()
        Me.utxtSampleLocVN = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.utxtSampleLocCN = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.utxtSampleLocRN = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.utxtSampleLocTN = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.utxtSampleLocAA = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.cbxProjectName = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.ubtnClear = New Infragistics.Win.Misc.UltraButton()
        Me.ubtnSave = New Infragistics.Win.Misc.UltraButton()
        Me.ulblSampleName = New Infragistics.Win.Misc.UltraLabel()
        Me.utxtSampleName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.ulblSampleNo = New Infragistics.Win.Misc.UltraLabel()
        Me.utxtSampleNo = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.gridUserNav = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.ulblResult = New Infragistics.Win.Misc.UltraLabel()
        Me.tmrResult = New System.Windows.Forms.Timer(Me.components)
        Me.UltraToolTipManager1 = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.ugridNav = New STS.ucGridNavigation()
        CType(Me.ugrpbxUpdateSample, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugrpbxUpdateSample.SuspendLayout()
        CType(Me.cbxSampleParentNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.utxtSampleNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.utxtSampleBarcode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.utxtSampleLocVN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.utxtSampleLocCN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.utxtSampleLocRN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.utxtSampleLocTN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.utxtSampleLocAA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxProjectName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.utxtSampleName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.utxtSampleNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridUserNav, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ugrpbxUpdateSample
        '
        Me.ugrpbxUpdateSample.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ugrpbxUpdateSample.Controls.Add(Me.uchkIsActive)
        Me.ugrpbxUpdateSample.Controls.Add(Me.ubtnPrintLabel)
        Me.ugrpbxUpdateSample.Controls.Add(Me.ubtnSearchParent)
        Me.ugrpbxUpdateSample.Controls.Add(Me.ubtnExit)
        Me.ugrpbxUpdateSample.Controls.Add(Me.btnSearchProject)
        Me.ugrpbxUpdateSample.Controls.Add(Me.cbxSampleParentNo)
        Me.ugrpbxUpdateSample.Controls.Add(Me.utxtSampleNotes)
        Me.ugrpbxUpdateSample.Controls.Add(Me.UltraLabel15)
        Me.ugrpbxUpdateSample.Controls.Add(Me.utxtSampleBarcode)
        Me.ugrpbxUpdateSample.Controls.Add(Me.UltraLabel14)
        Me.ugrpbxUpdateSample.Controls.Add(Me.UltraLabel13)
        Me.ugrpbxUpdateSample.Controls.Add(Me.UltraLabel9)
        Me.ugrpbxUpdateSample.Controls.Add(Me.UltraLabel10)
        Me.ugrpbxUpdateSample.Controls.Add(Me.UltraLabel11)
        Me.ugrpbxUpdateSample.Controls.Add(Me.UltraLabel12)
        Me.ugrpbxUpdateSample.Controls.Add(Me.utxtSampleLocVN)
        Me.ugrpbxUpdateSample.Controls.Add(Me.utxtSampleLocCN)
        Me.ugrpbxUpdateSample.Controls.Add(Me.utxtSampleLocRN)
        Me.ugrpbxUpdateSample.Controls.Add(Me.utxtSampleLocTN)
        Me.ugrpbxUpdateSample.Controls.Add(Me.utxtSampleLocAA)
        Me.ugrpbxUpdateSample.Controls.Add(Me.cbxProjectName)
        Me.ugrpbxUpdateSample.Controls.Add(Me.UltraLabel3)
        Me.ugrpbxUpdateSample.Controls.Add(Me.UltraLabel4)
        Me.ugrpbxUpdateSample.Controls.Add(Me.ubtnClear)
        Me.ugrpbxUpdateSample.Controls.Add(Me.ubtnSave)
        Me.ugrpbxUpdateSample.Controls.Add(Me.ulblSampleName)
        Me.ugrpbxUpdateSample.Controls.Add(Me.utxtSampleName)
        Me.ugrpbxUpdateSample.Controls.Add(Me.ulblSampleNo)
        Me.ugrpbxUpdateSample.Controls.Add(Me.utxtSampleNo)
        Me.ugrpbxUpdateSample.Location = New System.Drawing.Point(12, 12)
        Me.ugrpbxUpdateSample.Name = "ugrpbxUpdateSample"
        Me.ugrpbxUpdateSample.Size = New System.Drawing.Size(1000, 172)
        Me.ugrpbxUpdateSample.TabIndex = 1
        Me.ugrpbxUpdateSample.Text = "Create/Update Sample"
        '
        'uchkIsActive
        '
        Me.uchkIsActive.Location = New System.Drawing.Point(550, 134)
        Me.uchkIsActive.Name = "uchkIsActive"
        Me.uchkIsActive.Size = New System.Drawing.Size(120, 22)
        Me.uchkIsActive.TabIndex = 26
        Me.uchkIsActive.Text = "Is Inactive"
        '
        'ubtnPrintLabel
        '
        Me.ubtnPrintLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ubtnPrintLabel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ubtnPrintLabel.Enabled = False
        Me.ubtnPrintLabel.Location = New System.Drawing.Point(896, 98)
        Me.ubtnPrintLabel.MaximumSize = New System.Drawing.Size(98, 32)
        Me.ubtnPrintLabel.Name = "ubtnPrintLabel"
        Me.ubtnPrintLabel.Size = New System.Drawing.Size(98, 32)
        Me.ubtnPrintLabel.TabIndex = 29
        Me.ubtnPrintLabel.Text = "Print Label"
        '
        'ubtnSearchParent
        '
        Me.ubtnSearchParent.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ubtnSearchParent.Location = New System.Drawing.Point(841, 27)
        Me.ubtnSearchParent.Name = "ubtnSearchParent"
        Me.ubtnSearchParent.Size = New System.Drawing.Size(43, 23)
        Me.ubtnSearchParent.TabIndex = 22
        Me.ubtnSearchParent.Text = "..."
        '
        'ubtnExit
        '
        Me.ubtnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ubtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ubtnExit.Location = New System.Drawing.Point(896, 136)
        Me.ubtnExit.MaximumSize = New System.Drawing.Size(98, 32)
        Me.ubtnExit.Name = "ubtnExit"
        Me.ubtnExit.Size = New System.Drawing.Size(98, 32)
        Me.ubtnExit.TabIndex = 30
        Me.ubtnExit.Text = "Exit"
        '
        'btnSearchProject
        '
        Me.btnSearchProject.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSearchProject.Location = New System.Drawing.Point(841, 65)
        Me.btnSearchProject.Name = "btnSearchProject"
        Me.btnSearchProject.Size = New System.Drawing.Size(43, 23)
        Me.btnSearchProject.TabIndex = 24
        Me.btnSearchProject.Text = "..."
        '
        'cbxSampleParentNo
        '
        Me.cbxSampleParentNo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbxSampleParentNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Appearance35.BackColor = System.Drawing.SystemColors.Window
        Appearance35.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.cbxSampleParentNo.DisplayLayout.Appearance = Appearance35
        Me.cbxSampleParentNo.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cbxSampleParentNo.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance28.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance28.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance28.BorderColor = System.Drawing.SystemColors.Window
        Me.cbxSampleParentNo.DisplayLayout.GroupByBox.Appearance = Appearance28
        Appearance14.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cbxSampleParentNo.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance14
        Me.cbxSampleParentNo.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance15.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance15.BackColor2 = System.Drawing.SystemColors.Control
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance15.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cbxSampleParentNo.DisplayLayout.GroupByBox.PromptAppearance = Appearance15
        Me.cbxSampleParentNo.DisplayLayout.MaxColScrollRegions = 1
        Me.cbxSampleParentNo.DisplayLayout.MaxRowScrollRegions = 1
        Appearance16.BackColor = System.Drawing.SystemColors.Window
        Appearance16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxSampleParentNo.DisplayLayout.Override.ActiveCellAppearance = Appearance16
        Appearance17.BackColor = System.Drawing.SystemColors.Highlight
        Appearance17.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.cbxSampleParentNo.DisplayLayout.Override.ActiveRowAppearance = Appearance17
        Me.cbxSampleParentNo.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.cbxSampleParentNo.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance18.BackColor = System.Drawing.SystemColors.Window
        Me.cbxSampleParentNo.DisplayLayout.Override.CardAreaAppearance = Appearance18
        Appearance23.BorderColor = System.Drawing.Color.Silver
        Appearance23.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.cbxSampleParentNo.DisplayLayout.Override.CellAppearance = Appearance23
        Me.cbxSampleParentNo.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.cbxSampleParentNo.DisplayLayout.Override.CellPadding = 0
        Appearance29.BackColor = System.Drawing.SystemColors.Control
        Appearance29.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance29.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance29.BorderColor = System.Drawing.SystemColors.Window
        Me.cbxSampleParentNo.DisplayLayout.Override.GroupByRowAppearance = Appearance29
        Appearance33.TextHAlignAsString = "Left"
        Me.cbxSampleParentNo.DisplayLayout.Override.HeaderAppearance = Appearance33
        Me.cbxSampleParentNo.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.cbxSampleParentNo.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance48.BackColor = System.Drawing.SystemColors.Window
        Appearance48.BorderColor = System.Drawing.Color.Silver
        Me.cbxSampleParentNo.DisplayLayout.Override.RowAppearance = Appearance48
        Me.cbxSampleParentNo.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance30.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cbxSampleParentNo.DisplayLayout.Override.TemplateAddRowAppearance = Appearance30
        Me.cbxSampleParentNo.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.cbxSampleParentNo.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.cbxSampleParentNo.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.cbxSampleParentNo.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.[Default]
        Me.cbxSampleParentNo.Location = New System.Drawing.Point(550, 28)
        Me.cbxSampleParentNo.Name = "cbxSampleParentNo"
        Me.cbxSampleParentNo.Size = New System.Drawing.Size(288, 22)
        Me.cbxSampleParentNo.TabIndex = 21
        '
        'utxtSampleNotes
        '
        Me.utxtSampleNotes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.utxtSampleNotes.Location = New System.Drawing.Point(550, 103)
        Me.utxtSampleNotes.MaxLength = 256
        Me.utxtSampleNotes.Name = "utxtSampleNotes"
        Me.utxtSampleNotes.Size = New System.Drawing.Size(288, 21)
        Me.utxtSampleNotes.TabIndex = 25
        '
        'UltraLabel15
        '
        Me.UltraLabel15.Location = New System.Drawing.Point(451, 105)
        Me.UltraLabel15.Name = "UltraLabel15"
        Me.UltraLabel15.Size = New System.Drawing.Size(93, 18)
        Me.UltraLabel15.TabIndex = 20
        Me.UltraLabel15.Text = "Sample Notes:"
        '
        'utxtSampleBarcode
        '
        Me.utxtSampleBarcode.Location = New System.Drawing.Point(110, 29)
        Me.utxtSampleBarcode.MaxLength = 256
        Me.utxtSampleBarcode.Name = "utxtSampleBarcode"
        Me.utxtSampleBarcode.Size = New System.Drawing.Size(288, 21)
        Me.utxtSampleBarcode.TabIndex = 6
        '
        'UltraLabel14
        '
        Me.UltraLabel14.Location = New System.Drawing.Point(11, 32)
        Me.UltraLabel14.Name = "UltraLabel14"
        Me.UltraLabel14.Size = New System.Drawing.Size(93, 18)
        Me.UltraLabel14.TabIndex = 2
        Me.UltraLabel14.Text = "Sample Barcode:"
        '
        'UltraLabel13
        '
        Me.UltraLabel13.Location = New System.Drawing.Point(451, 31)
        Me.UltraLabel13.Name = "UltraLabel13"
        Me.UltraLabel13.Size = New System.Drawing.Size(103, 18)
        Me.UltraLabel13.TabIndex = 18
        Me.UltraLabel13.Text = "Sample Parent No:"
        '
        'UltraLabel9
        '
        Appearance31.TextHAlignAsString = "Center"
        Appearance31.TextVAlignAsString = "Middle"
        Me.UltraLabel9.Appearance = Appearance31
        Me.UltraLabel9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel9.Location = New System.Drawing.Point(345, 140)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(10, 18)
        Me.UltraLabel9.TabIndex = 16
        Me.UltraLabel9.Text = "-"
        '
        'UltraLabel10
        '
        Appearance25.TextHAlignAsString = "Center"
        Appearance25.TextVAlignAsString = "Middle"
        Me.UltraLabel10.Appearance = Appearance25
        Me.UltraLabel10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel10.Location = New System.Drawing.Point(282, 140)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(10, 18)
        Me.UltraLabel10.TabIndex = 14
        Me.UltraLabel10.Text = "-"
        '
        'UltraLabel11
        '
        Appearance42.TextHAlignAsString = "Center"
        Appearance42.TextVAlignAsString = "Middle"
        Me.UltraLabel11.Appearance = Appearance42
        Me.UltraLabel11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel11.Location = New System.Drawing.Point(218, 140)
        Me.UltraLabel11.Name = "UltraLabel11"
        Me.UltraLabel11.Size = New System.Drawing.Size(10, 18)
        Me.UltraLabel11.TabIndex = 12
        Me.UltraLabel11.Text = "-"
        '
        'UltraLabel12
        '
        Appearance39.TextHAlignAsString = "Center"
        Appearance39.TextVAlignAsString = "Middle"
        Me.UltraLabel12.Appearance = Appearance39
        Me.UltraLabel12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel12.Location = New System.Drawing.Point(153, 140)
        Me.UltraLabel12.Name = "UltraLabel12"
        Me.UltraLabel12.Size = New System.Drawing.Size(10, 18)
        Me.UltraLabel12.TabIndex = 10
        Me.UltraLabel12.Text = "-"
        '
        'utxtSampleLocVN
        '
        Appearance22.TextHAlignAsString = "Center"
        Me.utxtSampleLocVN.Appearance = Appearance22
        Me.utxtSampleLocVN.Location = New System.Drawing.Point(363, 140)
        Me.utxtSampleLocVN.MaxLength = 2
        Me.utxtSampleLocVN.Name = "utxtSampleLocVN"
        Me.utxtSampleLocVN.Size = New System.Drawing.Size(35, 21)
        Me.utxtSampleLocVN.TabIndex = 17
        '
        'utxtSampleLocCN
        '
        Appearance20.TextHAlignAsString = "Center"
        Me.utxtSampleLocCN.Appearance = Appearance20
        Me.utxtSampleLocCN.Location = New System.Drawing.Point(303, 140)
        Me.utxtSampleLocCN.MaxLength = 2
        Me.utxtSampleLocCN.Name = "utxtSampleLocCN"
        Me.utxtSampleLocCN.Size = New System.Drawing.Size(35, 21)
        Me.utxtSampleLocCN.TabIndex = 15
        '
        'utxtSampleLocRN
        '
        Appearance26.TextHAlignAsString = "Center"
        Me.utxtSampleLocRN.Appearance = Appearance26
        Me.utxtSampleLocRN.Location = New System.Drawing.Point(239, 140)
        Me.utxtSampleLocRN.MaxLength = 2
        Me.utxtSampleLocRN.Name = "utxtSampleLocRN"
        Me.utxtSampleLocRN.Size = New System.Drawing.Size(35, 21)
        Me.utxtSampleLocRN.TabIndex = 13
        '
        'utxtSampleLocTN
        '
        Appearance1.TextHAlignAsString = "Center"
        Me.utxtSampleLocTN.Appearance = Appearance1
        Me.utxtSampleLocTN.Location = New System.Drawing.Point(173, 139)
        Me.utxtSampleLocTN.MaxLength = 2
        Me.utxtSampleLocTN.Name = "utxtSampleLocTN"
        Me.utxtSampleLocTN.Size = New System.Drawing.Size(35, 21)
        Me.utxtSampleLocTN.TabIndex = 11
        '
        'utxtSampleLocAA
        '
        Appearance19.TextHAlignAsString = "Center"
        Me.utxtSampleLocAA.Appearance = Appearance19
        Me.utxtSampleLocAA.Location = New System.Drawing.Point(110, 139)
        Me.utxtSampleLocAA.MaxLength = 2
        Me.utxtSampleLocAA.Name = "utxtSampleLocAA"
        Me.utxtSampleLocAA.Size = New System.Drawing.Size(35, 21)
        Me.utxtSampleLocAA.TabIndex = 9
        '
        'cbxProjectName
        '
        Me.cbxProjectName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbxProjectName.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Appearance44.BackColor = System.Drawing.SystemColors.Window
        Appearance44.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.cbxProjectName.DisplayLayout.Appearance = Appearance44
        Me.cbxProjectName.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cbxProjectName.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance11.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance11.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance11.BorderColor = System.Drawing.SystemColors.Window
        Me.cbxProjectName.DisplayLayout.GroupByBox.Appearance = Appearance11
        Appearance2.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cbxProjectName.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance2
        Me.cbxProjectName.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance3.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance3.BackColor2 = System.Drawing.SystemColors.Control
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance3.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cbxProjectName.DisplayLayout.GroupByBox.PromptAppearance = Appearance3
        Me.cbxProjectName.DisplayLayout.MaxColScrollRegions = 1
        Me.cbxProjectName.DisplayLayout.MaxRowScrollRegions = 1
        Appearance4.BackColor = System.Drawing.SystemColors.Window
        Appearance4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxProjectName.DisplayLayout.Override.ActiveCellAppearance = Appearance4
        Appearance5.BackColor = System.Drawing.SystemColors.Highlight
        Appearance5.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.cbxProjectName.DisplayLayout.Override.ActiveRowAppearance = Appearance5
        Me.cbxProjectName.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.cbxProjectName.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance47.BackColor = System.Drawing.SystemColors.Window
        Me.cbxProjectName.DisplayLayout.Override.CardAreaAppearance = Appearance47
        Appearance6.BorderColor = System.Drawing.Color.Silver
        Appearance6.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.cbxProjectName.DisplayLayout.Override.CellAppearance = Appearance6
        Me.cbxProjectName.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.cbxProjectName.DisplayLayout.Override.CellPadding = 0
        Appearance7.BackColor = System.Drawing.SystemColors.Control
        Appearance7.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance7.BorderColor = System.Drawing.SystemColors.Window
        Me.cbxProjectName.DisplayLayout.Override.GroupByRowAppearance = Appearance7
        Appearance8.TextHAlignAsString = "Left"
        Me.cbxProjectName.DisplayLayout.Override.HeaderAppearance = Appearance8
        Me.cbxProjectName.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.cbxProjectName.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance9.BackColor = System.Drawing.SystemColors.Window
        Appearance9.BorderColor = System.Drawing.Color.Silver
        Me.cbxProjectName.DisplayLayout.Override.RowAppearance = Appearance9
        Me.cbxProjectName.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance10.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cbxProjectName.DisplayLayout.Override.TemplateAddRowAppearance = Appearance10
        Me.cbxProjectName.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.cbxProjectName.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.cbxProjectName.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.cbxProjectName.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.[Default]
        Me.cbxProjectName.Location = New System.Drawing.Point(550, 65)
        Me.cbxProjectName.Name = "cbxProjectName"
        Me.cbxProjectName.Size = New System.Drawing.Size(288, 22)
        Me.cbxProjectName.TabIndex = 23
        '
        'UltraLabel3
        '
        Me.UltraLabel3.Location = New System.Drawing.Point(11, 142)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(93, 19)
        Me.UltraLabel3.TabIndex = 5
        Me.UltraLabel3.Text = "Sample Location:"
        '
        'UltraLabel4
        '
        Me.UltraLabel4.Location = New System.Drawing.Point(451, 69)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(93, 19)
        Me.UltraLabel4.TabIndex = 19
        Me.UltraLabel4.Text = "Project Name:"
        '
        'ubtnClear
        '
        Me.ubtnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ubtnClear.Location = New System.Drawing.Point(896, 60)
        Me.ubtnClear.MaximumSize = New System.Drawing.Size(98, 32)
        Me.ubtnClear.Name = "ubtnClear"
        Me.ubtnClear.Size = New System.Drawing.Size(98, 32)
        Me.ubtnClear.TabIndex = 28
        Me.ubtnClear.Text = "Clear"
        '
        'ubtnSave
        '
        Me.ubtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ubtnSave.Location = New System.Drawing.Point(896, 22)
        Me.ubtnSave.MaximumSize = New System.Drawing.Size(98, 32)
        Me.ubtnSave.Name = "ubtnSave"
        Me.ubtnSave.Size = New System.Drawing.Size(98, 32)
        Me.ubtnSave.TabIndex = 27
        Me.ubtnSave.Text = "Create / Update"
        '
        'ulblSampleName
        '
        Me.ulblSampleName.Location = New System.Drawing.Point(11, 104)
        Me.ulblSampleName.Name = "ulblSampleName"
        Me.ulblSampleName.Size = New System.Drawing.Size(93, 19)
        Me.ulblSampleName.TabIndex = 4
        Me.ulblSampleName.Text = "Sample Name:"
        '
        'utxtSampleName
        '
        Me.utxtSampleName.Location = New System.Drawing.Point(110, 103)
        Me.utxtSampleName.MaxLength = 50
        Me.utxtSampleName.Name = "utxtSampleName"
        Me.utxtSampleName.Size = New System.Drawing.Size(288, 21)
        Me.utxtSampleName.TabIndex = 8
        '
        'ulblSampleNo
        '
        Me.ulblSampleNo.Location = New System.Drawing.Point(11, 69)
        Me.ulblSampleNo.Name = "ulblSampleNo"
        Me.ulblSampleNo.Size = New System.Drawing.Size(93, 19)
        Me.ulblSampleNo.TabIndex = 3
        Me.ulblSampleNo.Text = "Sample Number:"
        '
        'utxtSampleNo
        '
        Me.utxtSampleNo.Location = New System.Drawing.Point(110, 67)
        Me.utxtSampleNo.MaxLength = 50
        Me.utxtSampleNo.Name = "utxtSampleNo"
        Me.utxtSampleNo.Size = New System.Drawing.Size(288, 21)
        Me.utxtSampleNo.TabIndex = 7
        '
        'gridUserNav
        '
        Me.gridUserNav.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance12.BackColor = System.Drawing.SystemColors.Window
        Appearance12.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.gridUserNav.DisplayLayout.Appearance = Appearance12
        Me.gridUserNav.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.gridUserNav.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.gridUserNav.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance13.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance13.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance13.BorderColor = System.Drawing.SystemColors.Window
        Me.gridUserNav.DisplayLayout.GroupByBox.Appearance = Appearance13
        Appearance21.ForeColor = System.Drawing.SystemColors.GrayText
        Me.gridUserNav.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance21
        Me.gridUserNav.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance24.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance24.BackColor2 = System.Drawing.SystemColors.Control
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance24.ForeColor = System.Drawing.SystemColors.GrayText
        Me.gridUserNav.DisplayLayout.GroupByBox.PromptAppearance = Appearance24
        Me.gridUserNav.DisplayLayout.MaxColScrollRegions = 1
        Me.gridUserNav.DisplayLayout.MaxRowScrollRegions = 1
        Appearance27.BackColor = System.Drawing.SystemColors.Window
        Appearance27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gridUserNav.DisplayLayout.Override.ActiveCellAppearance = Appearance27
        Appearance32.BackColor = System.Drawing.SystemColors.Highlight
        Appearance32.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.gridUserNav.DisplayLayout.Override.ActiveRowAppearance = Appearance32
        Me.gridUserNav.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridUserNav.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridUserNav.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridUserNav.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.gridUserNav.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance34.BackColor = System.Drawing.SystemColors.Window
        Me.gridUserNav.DisplayLayout.Override.CardAreaAppearance = Appearance34
        Appearance38.BorderColor = System.Drawing.Color.Silver
        Appearance38.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.gridUserNav.DisplayLayout.Override.CellAppearance = Appearance38
        Me.gridUserNav.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.gridUserNav.DisplayLayout.Override.CellPadding = 0
        Appearance43.BackColor = System.Drawing.SystemColors.Control
        Appearance43.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance43.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance43.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance43.BorderColor = System.Drawing.SystemColors.Window
        Me.gridUserNav.DisplayLayout.Override.GroupByRowAppearance = Appearance43
        Appearance36.ForeColor = System.Drawing.Color.Red
        Appearance36.TextHAlignAsString = "Left"
        Me.gridUserNav.DisplayLayout.Override.HeaderAppearance = Appearance36
        Me.gridUserNav.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.gridUserNav.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance37.BackColor = System.Drawing.SystemColors.Window
        Appearance37.BorderColor = System.Drawing.Color.Silver
        Me.gridUserNav.DisplayLayout.Override.RowAppearance = Appearance37
        Me.gridUserNav.DisplayLayout.Override.RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.SeparateElement
        Me.gridUserNav.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Appearance40.BackColor = System.Drawing.SystemColors.ControlLight
        Me.gridUserNav.DisplayLayout.Override.TemplateAddRowAppearance = Appearance40
        Me.gridUserNav.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridUserNav.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridUserNav.Location = New System.Drawing.Point(12, 190)
        Me.gridUserNav.Name = "gridUserNav"
        Me.gridUserNav.Size = New System.Drawing.Size(1000, 475)
        Me.gridUserNav.TabIndex = 29
        Me.gridUserNav.Text = "UltraGrid1"
        '
        'ulblResult
        '
        Me.ulblResult.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance41.ForeColor = System.Drawing.Color.Red
        Appearance41.TextHAlignAsString = "Center"
        Me.ulblResult.Appearance = Appearance41
        Me.ulblResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ulblResult.Location = New System.Drawing.Point(620, 693)
        Me.ulblResult.Name = "ulblResult"
        Me.ulblResult.Size = New System.Drawing.Size(376, 27)
        Me.ulblResult.TabIndex = 42
        Me.ulblResult.Visible = False
        '
        'tmrResult
        '
        Me.tmrResult.Interval = 1000
        '
        'UltraToolTipManager1
        '
        Me.UltraToolTipManager1.AutoPopDelay = 500
        Me.UltraToolTipManager1.ContainingControl = Me
        '
        'ugridNav
        '
        Me.ugridNav.Location = New System.Drawing.Point(12, 671)
        Me.ugridNav.MyGrid = Nothing
        Me.ugridNav.Name = "ugridNav"
        Me.ugridNav.Size = New System.Drawing.Size(240, 35)
        Me.ugridNav.TabIndex = 43
        '
        'frmSampleEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ubtnExit
        Me.ClientSize = New System.Drawing.Size(1014, 732)
        Me.Controls.Add(Me.gridUserNav)
        Me.Controls.Add(Me.ugridNav)
        Me.Controls.Add(Me.ulblResult)
        Me.Controls.Add(Me.ugrpbxUpdateSample)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(1022, 736)
        Me.Name = "frmSampleEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Insert, Update Samples (Vials)"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.ugrpbxUpdateSample, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugrpbxUpdateSample.ResumeLayout(False)
        Me.ugrpbxUpdateSample.PerformLayout()
        CType(Me.cbxSampleParentNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.utxtSampleNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.utxtSampleBarcode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.utxtSampleLocVN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.utxtSampleLocCN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.utxtSampleLocRN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.utxtSampleLocTN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.utxtSampleLocAA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxProjectName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.utxtSampleName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.utxtSampleNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridUserNav, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ugrpbxUpdateSample As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents cbxSampleParentNo As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents utxtSampleNotes As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel15 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents utxtSampleBarcode As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel14 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel13 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel12 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents utxtSampleLocVN As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents utxtSampleLocCN As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents utxtSampleLocRN As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents utxtSampleLocTN As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents utxtSampleLocAA As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cbxProjectName As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ubtnClear As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ubtnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ulblSampleName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents utxtSampleName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ulblSampleNo As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents utxtSampleNo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents gridUserNav As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents ulblResult As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents tmrResult As System.Windows.Forms.Timer
    Friend WithEvents btnSearchProject As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ubtnExit As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ubtnSearchParent As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraToolTipManager1 As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
    Friend WithEvents ugridNav As STS.ucGridNavigation
    Friend WithEvents ubtnPrintLabel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents uchkIsActive As Infragistics.Win.UltraWinEditors.UltraCheckEditor
End Class
