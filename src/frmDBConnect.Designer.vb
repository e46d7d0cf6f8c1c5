<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDBConnect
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDBConnect))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cbxServerName = New System.Windows.Forms.ComboBox()
        Me.cbxDBName = New System.Windows.Forms.ComboBox()
        Me.utxtPassword = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.utxtUserName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.ubtnSave = New Infragistics.Win.Misc.UltraButton()
        Me.btnExit = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.Panel1.SuspendLayout()
        CType(Me.utxtPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.utxtUserName, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cbxServerName)
        Me.Panel1.Controls.Add(Me.cbxDBName)
        Me.Panel1.Controls.Add(Me.utxtPassword)
        Me.Panel1.Controls.Add(Me.utxtUserName)
        Me.Panel1.Controls.Add(Me.ubtnSave)
        Me.Panel1.Controls.Add(Me.btnExit)
        Me.Panel1.Controls.Add(Me.UltraLabel4)
        Me.Panel1.Controls.Add(Me.UltraLabel3)
        Me.Panel1.Controls.Add(Me.UltraLabel2)
        Me.Panel1.Controls.Add(Me.UltraLabel1)
        Me.Panel1.Location = New System.Drawing.Point(0, 1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(441, 219)
        Me.Panel1.TabIndex = 0
        '
        'cbxServerName
        '
        Me.cbxServerName.FormattingEnabled = True
        Me.cbxServerName.Location = New System.Drawing.Point(136, 20)
        Me.cbxServerName.Name = "cbxServerName"
        Me.cbxServerName.Size = New System.Drawing.Size(287, 21)
        Me.cbxServerName.TabIndex = 5
        '
        'cbxDBName
        '
        Me.cbxDBName.FormattingEnabled = True
        Me.cbxDBName.Location = New System.Drawing.Point(136, 58)
        Me.cbxDBName.Name = "cbxDBName"
        Me.cbxDBName.Size = New System.Drawing.Size(287, 21)
        Me.cbxDBName.TabIndex = 6
        '
        'utxtPassword
        '
        Me.utxtPassword.Location = New System.Drawing.Point(136, 135)
        Me.utxtPassword.MaxLength = 256
        Me.utxtPassword.Name = "utxtPassword"
        Me.utxtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.utxtPassword.Size = New System.Drawing.Size(288, 21)
        Me.utxtPassword.TabIndex = 8
        '
        'utxtUserName
        '
        Me.utxtUserName.Location = New System.Drawing.Point(136, 96)
        Me.utxtUserName.MaxLength = 256
        Me.utxtUserName.Name = "utxtUserName"
        Me.utxtUserName.Size = New System.Drawing.Size(288, 21)
        Me.utxtUserName.TabIndex = 7
        '
        'ubtnSave
        '
        Me.ubtnSave.Location = New System.Drawing.Point(221, 174)
        Me.ubtnSave.Name = "ubtnSave"
        Me.ubtnSave.Size = New System.Drawing.Size(98, 32)
        Me.ubtnSave.TabIndex = 9
        Me.ubtnSave.Text = "Save"
        '
        'btnExit
        '
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Location = New System.Drawing.Point(325, 174)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(98, 32)
        Me.btnExit.TabIndex = 10
        Me.btnExit.Text = "Exit"
        '
        'UltraLabel4
        '
        Me.UltraLabel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel4.Location = New System.Drawing.Point(17, 135)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(115, 24)
        Me.UltraLabel4.TabIndex = 4
        Me.UltraLabel4.Text = "Password"
        '
        'UltraLabel3
        '
        Me.UltraLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(17, 97)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(115, 24)
        Me.UltraLabel3.TabIndex = 3
        Me.UltraLabel3.Text = "User Name"
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(17, 21)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(115, 22)
        Me.UltraLabel2.TabIndex = 1
        Me.UltraLabel2.Text = "Server Name"
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(17, 59)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(115, 31)
        Me.UltraLabel1.TabIndex = 2
        Me.UltraLabel1.Text = "Database Name"
        '
        'frmDBConnect
        '
        Me.AcceptButton = Me.ubtnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(443, 219)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmDBConnect"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Sample Tracking System - Database Settings"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.utxtPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.utxtUserName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnExit As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ubtnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents utxtPassword As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents utxtUserName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cbxServerName As System.Windows.Forms.ComboBox
    Friend WithEvents cbxDBName As System.Windows.Forms.ComboBox
End Class
