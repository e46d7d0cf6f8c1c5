<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportLocation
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReportLocation))
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.udtpkSampleEndDate = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.udtpkSampleStartDate = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.uchkEnableDate = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.ubtnClear = New Infragistics.Win.Misc.UltraButton
        Me.ubtnRun = New Infragistics.Win.Misc.UltraButton
        Me.ulblProject = New Infragistics.Win.Misc.UltraLabel
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.udtpkSampleEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udtpkSampleStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraGroupBox1
        '
        Me.UltraGroupBox1.Controls.Add(Me.udtpkSampleEndDate)
        Me.UltraGroupBox1.Controls.Add(Me.udtpkSampleStartDate)
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel1)
        Me.UltraGroupBox1.Controls.Add(Me.uchkEnableDate)
        Me.UltraGroupBox1.Controls.Add(Me.ubtnClear)
        Me.UltraGroupBox1.Controls.Add(Me.ubtnRun)
        Me.UltraGroupBox1.Controls.Add(Me.ulblProject)
        Me.UltraGroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(442, 153)
        Me.UltraGroupBox1.TabIndex = 1
        Me.UltraGroupBox1.Text = "Samples (Vials)"
        '
        'udtpkSampleEndDate
        '
        Me.udtpkSampleEndDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.udtpkSampleEndDate.Enabled = False
        Me.udtpkSampleEndDate.Location = New System.Drawing.Point(89, 63)
        Me.udtpkSampleEndDate.Name = "udtpkSampleEndDate"
        Me.udtpkSampleEndDate.Size = New System.Drawing.Size(336, 21)
        Me.udtpkSampleEndDate.TabIndex = 4
        '
        'udtpkSampleStartDate
        '
        Me.udtpkSampleStartDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.udtpkSampleStartDate.Enabled = False
        Me.udtpkSampleStartDate.Location = New System.Drawing.Point(89, 28)
        Me.udtpkSampleStartDate.Name = "udtpkSampleStartDate"
        Me.udtpkSampleStartDate.Size = New System.Drawing.Size(336, 21)
        Me.udtpkSampleStartDate.TabIndex = 3
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Location = New System.Drawing.Point(6, 66)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(87, 22)
        Me.UltraLabel1.TabIndex = 2
        Me.UltraLabel1.Text = "End Date:"
        '
        'uchkEnableDate
        '
        Me.uchkEnableDate.Location = New System.Drawing.Point(89, 91)
        Me.uchkEnableDate.Name = "uchkEnableDate"
        Me.uchkEnableDate.Size = New System.Drawing.Size(120, 20)
        Me.uchkEnableDate.TabIndex = 5
        Me.uchkEnableDate.Text = "Enable Date"
        '
        'ubtnClear
        '
        Me.ubtnClear.Location = New System.Drawing.Point(327, 115)
        Me.ubtnClear.MaximumSize = New System.Drawing.Size(98, 32)
        Me.ubtnClear.Name = "ubtnClear"
        Me.ubtnClear.Size = New System.Drawing.Size(98, 32)
        Me.ubtnClear.TabIndex = 7
        Me.ubtnClear.Text = "Clear"
        '
        'ubtnRun
        '
        Me.ubtnRun.Location = New System.Drawing.Point(223, 115)
        Me.ubtnRun.MaximumSize = New System.Drawing.Size(98, 32)
        Me.ubtnRun.Name = "ubtnRun"
        Me.ubtnRun.Size = New System.Drawing.Size(98, 32)
        Me.ubtnRun.TabIndex = 6
        Me.ubtnRun.Text = "Run Report"
        '
        'ulblProject
        '
        Me.ulblProject.Location = New System.Drawing.Point(6, 31)
        Me.ulblProject.Name = "ulblProject"
        Me.ulblProject.Size = New System.Drawing.Size(87, 22)
        Me.ulblProject.TabIndex = 1
        Me.ulblProject.Text = "Start Date:"
        '
        'frmReportLocation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(448, 168)
        Me.Controls.Add(Me.UltraGroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmReportLocation"
        Me.Text = "Location Report"
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.UltraGroupBox1.PerformLayout()
        CType(Me.udtpkSampleEndDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udtpkSampleStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents uchkEnableDate As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents ubtnClear As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ubtnRun As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ulblProject As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents udtpkSampleEndDate As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents udtpkSampleStartDate As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
End Class
