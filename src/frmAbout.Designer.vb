<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbout))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.ulblCompanyName = New Infragistics.Win.Misc.UltraLabel
        Me.ulblCopyright = New Infragistics.Win.Misc.UltraLabel
        Me.ulblVersion = New Infragistics.Win.Misc.UltraLabel
        Me.ulblProductName = New Infragistics.Win.Misc.UltraLabel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.utxtDescription = New System.Windows.Forms.TextBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.OKButton = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Location = New System.Drawing.Point(1, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(412, 107)
        Me.Panel1.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.InitialImage = CType(resources.GetObject("PictureBox1.InitialImage"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(412, 107)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.ulblCompanyName)
        Me.Panel2.Controls.Add(Me.ulblCopyright)
        Me.Panel2.Controls.Add(Me.ulblVersion)
        Me.Panel2.Controls.Add(Me.ulblProductName)
        Me.Panel2.Location = New System.Drawing.Point(1, 113)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(170, 126)
        Me.Panel2.TabIndex = 1
        '
        'ulblCompanyName
        '
        Me.ulblCompanyName.Location = New System.Drawing.Point(3, 104)
        Me.ulblCompanyName.Name = "ulblCompanyName"
        Me.ulblCompanyName.Size = New System.Drawing.Size(150, 19)
        Me.ulblCompanyName.TabIndex = 3
        Me.ulblCompanyName.Text = "Company Name"
        '
        'ulblCopyright
        '
        Me.ulblCopyright.Location = New System.Drawing.Point(3, 70)
        Me.ulblCopyright.Name = "ulblCopyright"
        Me.ulblCopyright.Size = New System.Drawing.Size(150, 19)
        Me.ulblCopyright.TabIndex = 2
        Me.ulblCopyright.Text = "Copyright"
        '
        'ulblVersion
        '
        Me.ulblVersion.Location = New System.Drawing.Point(3, 37)
        Me.ulblVersion.Name = "ulblVersion"
        Me.ulblVersion.Size = New System.Drawing.Size(150, 19)
        Me.ulblVersion.TabIndex = 1
        Me.ulblVersion.Text = "Version"
        '
        'ulblProductName
        '
        Me.ulblProductName.Location = New System.Drawing.Point(3, 6)
        Me.ulblProductName.Name = "ulblProductName"
        Me.ulblProductName.Size = New System.Drawing.Size(150, 19)
        Me.ulblProductName.TabIndex = 0
        Me.ulblProductName.Text = "Product Name"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.utxtDescription)
        Me.Panel3.Location = New System.Drawing.Point(177, 113)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(236, 126)
        Me.Panel3.TabIndex = 2
        '
        'utxtDescription
        '
        Me.utxtDescription.Location = New System.Drawing.Point(3, 3)
        Me.utxtDescription.Multiline = True
        Me.utxtDescription.Name = "utxtDescription"
        Me.utxtDescription.ReadOnly = True
        Me.utxtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.utxtDescription.Size = New System.Drawing.Size(222, 122)
        Me.utxtDescription.TabIndex = 0
        Me.utxtDescription.Text = "Description :"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.OKButton)
        Me.Panel4.Location = New System.Drawing.Point(1, 245)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(412, 36)
        Me.Panel4.TabIndex = 3
        '
        'OKButton
        '
        Me.OKButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OKButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.OKButton.Location = New System.Drawing.Point(334, 10)
        Me.OKButton.Name = "OKButton"
        Me.OKButton.Size = New System.Drawing.Size(75, 23)
        Me.OKButton.TabIndex = 1
        Me.OKButton.Text = "&OK"
        '
        'frmAbout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.OKButton
        Me.ClientSize = New System.Drawing.Size(414, 283)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmAbout"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About"
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents utxtDescription As System.Windows.Forms.TextBox
    Friend WithEvents ulblCompanyName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ulblCopyright As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ulblVersion As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ulblProductName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents OKButton As System.Windows.Forms.Button

End Class
