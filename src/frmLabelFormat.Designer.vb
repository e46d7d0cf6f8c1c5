<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLabelFormat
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLabelFormat))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lstBxLabelFormat = New System.Windows.Forms.ListBox
        Me.ubtnAdd = New Infragistics.Win.Misc.UltraButton
        Me.ubtnRemove = New Infragistics.Win.Misc.UltraButton
        Me.ulblLabelFormat = New Infragistics.Win.Misc.UltraLabel
        Me.ubtnSelect = New Infragistics.Win.Misc.UltraButton
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.ubtnExit = New Infragistics.Win.Misc.UltraButton
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.ulblLastSelect = New Infragistics.Win.Misc.UltraLabel
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lstBxLabelFormat)
        Me.Panel1.Location = New System.Drawing.Point(2, 44)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(285, 178)
        Me.Panel1.TabIndex = 1
        '
        'lstBxLabelFormat
        '
        Me.lstBxLabelFormat.FormattingEnabled = True
        Me.lstBxLabelFormat.Location = New System.Drawing.Point(2, 3)
        Me.lstBxLabelFormat.Name = "lstBxLabelFormat"
        Me.lstBxLabelFormat.ScrollAlwaysVisible = True
        Me.lstBxLabelFormat.Size = New System.Drawing.Size(280, 173)
        Me.lstBxLabelFormat.TabIndex = 4
        '
        'ubtnAdd
        '
        Me.ubtnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ubtnAdd.Location = New System.Drawing.Point(293, 82)
        Me.ubtnAdd.MaximumSize = New System.Drawing.Size(98, 32)
        Me.ubtnAdd.Name = "ubtnAdd"
        Me.ubtnAdd.Size = New System.Drawing.Size(98, 32)
        Me.ubtnAdd.TabIndex = 6
        Me.ubtnAdd.Text = "Add"
        '
        'ubtnRemove
        '
        Me.ubtnRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ubtnRemove.Location = New System.Drawing.Point(293, 120)
        Me.ubtnRemove.MaximumSize = New System.Drawing.Size(98, 32)
        Me.ubtnRemove.Name = "ubtnRemove"
        Me.ubtnRemove.Size = New System.Drawing.Size(98, 32)
        Me.ubtnRemove.TabIndex = 7
        Me.ubtnRemove.Text = "Remove"
        '
        'ulblLabelFormat
        '
        Me.ulblLabelFormat.Location = New System.Drawing.Point(2, 23)
        Me.ulblLabelFormat.Name = "ulblLabelFormat"
        Me.ulblLabelFormat.Size = New System.Drawing.Size(81, 15)
        Me.ulblLabelFormat.TabIndex = 3
        Me.ulblLabelFormat.Text = "Label Formats:"
        '
        'ubtnSelect
        '
        Me.ubtnSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ubtnSelect.Location = New System.Drawing.Point(293, 44)
        Me.ubtnSelect.MaximumSize = New System.Drawing.Size(98, 32)
        Me.ubtnSelect.Name = "ubtnSelect"
        Me.ubtnSelect.Size = New System.Drawing.Size(98, 32)
        Me.ubtnSelect.TabIndex = 5
        Me.ubtnSelect.Text = "Select"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Panel2.Location = New System.Drawing.Point(4, 39)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(392, 1)
        Me.Panel2.TabIndex = 31
        '
        'ubtnExit
        '
        Me.ubtnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ubtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ubtnExit.Location = New System.Drawing.Point(293, 158)
        Me.ubtnExit.MaximumSize = New System.Drawing.Size(98, 32)
        Me.ubtnExit.Name = "ubtnExit"
        Me.ubtnExit.Size = New System.Drawing.Size(98, 32)
        Me.ubtnExit.TabIndex = 8
        Me.ubtnExit.Text = "Exit"
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Location = New System.Drawing.Point(2, 4)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(81, 15)
        Me.UltraLabel1.TabIndex = 1
        Me.UltraLabel1.Text = "Last Selection:"
        '
        'ulblLastSelect
        '
        Me.ulblLastSelect.Location = New System.Drawing.Point(89, 4)
        Me.ulblLastSelect.Name = "ulblLastSelect"
        Me.ulblLastSelect.Size = New System.Drawing.Size(302, 15)
        Me.ulblLastSelect.TabIndex = 2
        Me.ulblLastSelect.Text = "N/A"
        '
        'frmLabelFormat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ubtnExit
        Me.ClientSize = New System.Drawing.Size(397, 225)
        Me.Controls.Add(Me.ulblLastSelect)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.ubtnExit)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.ubtnSelect)
        Me.Controls.Add(Me.ulblLabelFormat)
        Me.Controls.Add(Me.ubtnRemove)
        Me.Controls.Add(Me.ubtnAdd)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLabelFormat"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Label Format List"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ubtnAdd As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ubtnRemove As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ulblLabelFormat As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ubtnSelect As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lstBxLabelFormat As System.Windows.Forms.ListBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ubtnExit As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ulblLastSelect As Infragistics.Win.Misc.UltraLabel
End Class
