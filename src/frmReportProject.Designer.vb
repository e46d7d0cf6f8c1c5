<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportProject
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReportProject))
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.btnSearchProject = New Infragistics.Win.Misc.UltraButton
        Me.uchkSelectAll = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.ubtnClear = New Infragistics.Win.Misc.UltraButton
        Me.ubtnRun = New Infragistics.Win.Misc.UltraButton
        Me.cbxProject = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.ulblProject = New Infragistics.Win.Misc.UltraLabel
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.cbxProject, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraGroupBox1
        '
        Me.UltraGroupBox1.Controls.Add(Me.btnSearchProject)
        Me.UltraGroupBox1.Controls.Add(Me.uchkSelectAll)
        Me.UltraGroupBox1.Controls.Add(Me.ubtnClear)
        Me.UltraGroupBox1.Controls.Add(Me.ubtnRun)
        Me.UltraGroupBox1.Controls.Add(Me.cbxProject)
        Me.UltraGroupBox1.Controls.Add(Me.ulblProject)
        Me.UltraGroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(442, 126)
        Me.UltraGroupBox1.TabIndex = 1
        Me.UltraGroupBox1.Text = "Project"
        '
        'btnSearchProject
        '
        Me.btnSearchProject.Location = New System.Drawing.Point(383, 27)
        Me.btnSearchProject.Name = "btnSearchProject"
        Me.btnSearchProject.Size = New System.Drawing.Size(43, 23)
        Me.btnSearchProject.TabIndex = 15
        Me.btnSearchProject.Text = "..."
        '
        'uchkSelectAll
        '
        Me.uchkSelectAll.Location = New System.Drawing.Point(89, 55)
        Me.uchkSelectAll.Name = "uchkSelectAll"
        Me.uchkSelectAll.Size = New System.Drawing.Size(120, 28)
        Me.uchkSelectAll.TabIndex = 4
        Me.uchkSelectAll.Text = "Select All"
        '
        'ubtnClear
        '
        Me.ubtnClear.Location = New System.Drawing.Point(328, 88)
        Me.ubtnClear.MaximumSize = New System.Drawing.Size(98, 32)
        Me.ubtnClear.Name = "ubtnClear"
        Me.ubtnClear.Size = New System.Drawing.Size(98, 32)
        Me.ubtnClear.TabIndex = 6
        Me.ubtnClear.Text = "Clear"
        '
        'ubtnRun
        '
        Me.ubtnRun.Location = New System.Drawing.Point(224, 88)
        Me.ubtnRun.MaximumSize = New System.Drawing.Size(98, 32)
        Me.ubtnRun.Name = "ubtnRun"
        Me.ubtnRun.Size = New System.Drawing.Size(98, 32)
        Me.ubtnRun.TabIndex = 5
        Me.ubtnRun.Text = "Run Report"
        '
        'cbxProject
        '
        Me.cbxProject.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Appearance1.BackColor = System.Drawing.SystemColors.Window
        Appearance1.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.cbxProject.DisplayLayout.Appearance = Appearance1
        Me.cbxProject.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cbxProject.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance2.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance2.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance2.BorderColor = System.Drawing.SystemColors.Window
        Me.cbxProject.DisplayLayout.GroupByBox.Appearance = Appearance2
        Appearance3.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cbxProject.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance3
        Me.cbxProject.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance4.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance4.BackColor2 = System.Drawing.SystemColors.Control
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Appearance4.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cbxProject.DisplayLayout.GroupByBox.PromptAppearance = Appearance4
        Me.cbxProject.DisplayLayout.MaxColScrollRegions = 1
        Me.cbxProject.DisplayLayout.MaxRowScrollRegions = 1
        Appearance5.BackColor = System.Drawing.SystemColors.Window
        Appearance5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxProject.DisplayLayout.Override.ActiveCellAppearance = Appearance5
        Appearance6.BackColor = System.Drawing.SystemColors.Highlight
        Appearance6.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.cbxProject.DisplayLayout.Override.ActiveRowAppearance = Appearance6
        Me.cbxProject.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.cbxProject.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance7.BackColor = System.Drawing.SystemColors.Window
        Me.cbxProject.DisplayLayout.Override.CardAreaAppearance = Appearance7
        Appearance8.BorderColor = System.Drawing.Color.Silver
        Appearance8.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.cbxProject.DisplayLayout.Override.CellAppearance = Appearance8
        Me.cbxProject.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.cbxProject.DisplayLayout.Override.CellPadding = 0
        Appearance9.BackColor = System.Drawing.SystemColors.Control
        Appearance9.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Appearance9.BorderColor = System.Drawing.SystemColors.Window
        Me.cbxProject.DisplayLayout.Override.GroupByRowAppearance = Appearance9
        Appearance10.TextHAlignAsString = "Left"
        Me.cbxProject.DisplayLayout.Override.HeaderAppearance = Appearance10
        Me.cbxProject.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.cbxProject.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance11.BackColor = System.Drawing.SystemColors.Window
        Appearance11.BorderColor = System.Drawing.Color.Silver
        Me.cbxProject.DisplayLayout.Override.RowAppearance = Appearance11
        Me.cbxProject.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance12.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cbxProject.DisplayLayout.Override.TemplateAddRowAppearance = Appearance12
        Me.cbxProject.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.cbxProject.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.cbxProject.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.cbxProject.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.[Default]
        Me.cbxProject.Location = New System.Drawing.Point(89, 27)
        Me.cbxProject.Name = "cbxProject"
        Me.cbxProject.Size = New System.Drawing.Size(288, 22)
        Me.cbxProject.TabIndex = 3
        '
        'ulblProject
        '
        Me.ulblProject.Location = New System.Drawing.Point(6, 31)
        Me.ulblProject.Name = "ulblProject"
        Me.ulblProject.Size = New System.Drawing.Size(87, 22)
        Me.ulblProject.TabIndex = 2
        Me.ulblProject.Text = "Select Project:"
        '
        'frmReportProject
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(448, 141)
        Me.Controls.Add(Me.UltraGroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmReportProject"
        Me.Text = "Project Report"
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.UltraGroupBox1.PerformLayout()
        CType(Me.cbxProject, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents cbxProject As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents ulblProject As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ubtnClear As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ubtnRun As Infragistics.Win.Misc.UltraButton
    Friend WithEvents uchkSelectAll As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents btnSearchProject As Infragistics.Win.Misc.UltraButton
End Class
