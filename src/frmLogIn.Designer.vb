<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogIn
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ulblUserNo = New Infragistics.Win.Misc.UltraLabel()
        Me.ulblPassword = New Infragistics.Win.Misc.UltraLabel()
        Me.utxtUserNo = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.utxtPassword = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.ubtnLogIn = New Infragistics.Win.Misc.UltraButton()
        Me.ubtnCancel = New Infragistics.Win.Misc.UltraButton()
        CType(Me.utxtUserNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.utxtPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ulblUserNo
        '
        Me.ulblUserNo.Location = New System.Drawing.Point(20, 24)
        Me.ulblUserNo.Name = "ulblUserNo"
        Me.ulblUserNo.Size = New System.Drawing.Size(90, 20)
        Me.ulblUserNo.TabIndex = 4
        Me.ulblUserNo.Text = "User No"
        '
        'ulblPassword
        '
        Me.ulblPassword.Location = New System.Drawing.Point(20, 60)
        Me.ulblPassword.Name = "ulblPassword"
        Me.ulblPassword.Size = New System.Drawing.Size(90, 20)
        Me.ulblPassword.TabIndex = 5
        Me.ulblPassword.Text = "Password"
        '
        'utxtUserNo
        '
        Me.utxtUserNo.Location = New System.Drawing.Point(120, 20)
        Me.utxtUserNo.MaxLength = 50
        Me.utxtUserNo.Name = "utxtUserNo"
        Me.utxtUserNo.Size = New System.Drawing.Size(180, 21)
        Me.utxtUserNo.TabIndex = 0
        '
        'utxtPassword
        '
        Me.utxtPassword.Location = New System.Drawing.Point(120, 56)
        Me.utxtPassword.MaxLength = 50
        Me.utxtPassword.Name = "utxtPassword"
        Me.utxtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.utxtPassword.Size = New System.Drawing.Size(180, 21)
        Me.utxtPassword.TabIndex = 1
        '
        'ubtnLogIn
        '
        Me.ubtnLogIn.Location = New System.Drawing.Point(120, 96)
        Me.ubtnLogIn.Name = "ubtnLogIn"
        Me.ubtnLogIn.Size = New System.Drawing.Size(85, 25)
        Me.ubtnLogIn.TabIndex = 2
        Me.ubtnLogIn.Text = "&Log In"
        '
        'ubtnCancel
        '
        Me.ubtnCancel.Location = New System.Drawing.Point(215, 96)
        Me.ubtnCancel.Name = "ubtnCancel"
        Me.ubtnCancel.Size = New System.Drawing.Size(85, 25)
        Me.ubtnCancel.TabIndex = 3
        Me.ubtnCancel.Text = "&Cancel"
        '
        'frmLogIn
        '
        Me.AcceptButton = Me.ubtnLogIn
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(324, 140)
        Me.Controls.Add(Me.ubtnCancel)
        Me.Controls.Add(Me.ubtnLogIn)
        Me.Controls.Add(Me.utxtPassword)
        Me.Controls.Add(Me.utxtUserNo)
        Me.Controls.Add(Me.ulblPassword)
        Me.Controls.Add(Me.ulblUserNo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLogIn"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Log In"
        CType(Me.utxtUserNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.utxtPassword, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ulblUserNo As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ulblPassword As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents utxtUserNo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents utxtPassword As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ubtnLogIn As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ubtnCancel As Infragistics.Win.Misc.UltraButton
End Class
