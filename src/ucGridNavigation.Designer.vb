<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucGridNavigation
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.btnGridStart = New Infragistics.Win.Misc.UltraButton
        Me.btnGridFinalRecord = New Infragistics.Win.Misc.UltraButton
        Me.txtGridLocation = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.btnGridNext = New Infragistics.Win.Misc.UltraButton
        Me.btnGridPrevious = New Infragistics.Win.Misc.UltraButton
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.txtGridLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraGroupBox1
        '
        Me.UltraGroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.UltraGroupBox1.Controls.Add(Me.btnGridStart)
        Me.UltraGroupBox1.Controls.Add(Me.btnGridFinalRecord)
        Me.UltraGroupBox1.Controls.Add(Me.txtGridLocation)
        Me.UltraGroupBox1.Controls.Add(Me.btnGridNext)
        Me.UltraGroupBox1.Controls.Add(Me.btnGridPrevious)
        Me.UltraGroupBox1.Location = New System.Drawing.Point(2, 2)
        Me.UltraGroupBox1.Margin = New System.Windows.Forms.Padding(0)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(238, 33)
        Me.UltraGroupBox1.TabIndex = 22
        '
        'btnGridStart
        '
        Me.btnGridStart.Location = New System.Drawing.Point(7, 3)
        Me.btnGridStart.Name = "btnGridStart"
        Me.btnGridStart.Size = New System.Drawing.Size(28, 26)
        Me.btnGridStart.TabIndex = 17
        Me.btnGridStart.Text = "I<"
        '
        'btnGridFinalRecord
        '
        Me.btnGridFinalRecord.Location = New System.Drawing.Point(203, 4)
        Me.btnGridFinalRecord.Name = "btnGridFinalRecord"
        Me.btnGridFinalRecord.Size = New System.Drawing.Size(25, 26)
        Me.btnGridFinalRecord.TabIndex = 19
        Me.btnGridFinalRecord.Text = ">I"
        '
        'txtGridLocation
        '
        Me.txtGridLocation.Location = New System.Drawing.Point(70, 6)
        Me.txtGridLocation.Name = "txtGridLocation"
        Me.txtGridLocation.ReadOnly = True
        Me.txtGridLocation.Size = New System.Drawing.Size(103, 21)
        Me.txtGridLocation.TabIndex = 20
        Me.txtGridLocation.Text = "0 of 0"
        '
        'btnGridNext
        '
        Me.btnGridNext.Location = New System.Drawing.Point(179, 4)
        Me.btnGridNext.Name = "btnGridNext"
        Me.btnGridNext.Size = New System.Drawing.Size(23, 26)
        Me.btnGridNext.TabIndex = 18
        Me.btnGridNext.Text = ">"
        '
        'btnGridPrevious
        '
        Me.btnGridPrevious.Location = New System.Drawing.Point(41, 3)
        Me.btnGridPrevious.Name = "btnGridPrevious"
        Me.btnGridPrevious.Size = New System.Drawing.Size(23, 26)
        Me.btnGridPrevious.TabIndex = 16
        Me.btnGridPrevious.Text = "<"
        '
        'ucGridNavigation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.UltraGroupBox1)
        Me.Name = "ucGridNavigation"
        Me.Size = New System.Drawing.Size(240, 35)
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.UltraGroupBox1.PerformLayout()
        CType(Me.txtGridLocation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents btnGridStart As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnGridFinalRecord As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtGridLocation As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents btnGridNext As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnGridPrevious As Infragistics.Win.Misc.UltraButton

End Class
