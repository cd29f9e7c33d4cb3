''' <summary>
''' Fills the About window's name and version labels from the application's assembly info when it
''' loads.
''' </summary>
Public Class About
    Private Sub About_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lbl_name.Text = My.Application.Info.ProductName
        lbl_version.Text = "Version " & My.Application.Info.Version.ToString
    End Sub
End Class
