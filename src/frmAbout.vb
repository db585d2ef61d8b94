Public Class frmAbout

    'Shows the program's name and version from its assembly information
    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.lblProductName.Text = My.Application.Info.ProductName
        ' Two parts, so that 0.1 reads as in the main window's title.
        Me.lblVersion.Text = "Version " & My.Application.Info.Version.ToString(2)
    End Sub

End Class
