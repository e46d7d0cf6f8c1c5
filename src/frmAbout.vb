' Fills an About dialog from the assembly metadata in My.Application.Info when it loads, and
' closes it from the OK button.
Imports System.Reflection.Assembly
Public Class frmAbout

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set the title of the form.
        Dim applicationTitle As String
        ' With no title attribute the caption falls back to the assembly name minus any extension,
        ' so "Tool.exe" would show "About Tool".
        If My.Application.Info.Title <> "" Then
            applicationTitle = My.Application.Info.Title
        Else
            applicationTitle = System.IO.Path. _
                GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("About {0}", applicationTitle)
        ' Initialize all of the text displayed on the About Box.
        Me.ulblProductName.Text = My.Application.Info.ProductName
        Me.ulblVersion.Text = String.Format("Version {0}", My.Application.Info.Version.ToString)
        Me.ulblCopyright.Text = My.Application.Info.Copyright
        Me.ulblCompanyName.Text = My.Application.Info.CompanyName
        Me.utxtDescription.Text = My.Application.Info.Description
        ' Gives OK the initial focus so the keyboard can dismiss the box at once.
        Me.OKButton.Select()
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

End Class
