''' <summary>
''' Shows the application's title and version from its assembly information when the form loads, and
''' closes when OK is clicked.
''' </summary>
Public Class About

    Private Sub About_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        lblTitle.Text = My.Application.Info.Title
        lblVersion.Text = "Version " & My.Application.Info.Version.ToString()
    End Sub

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub
End Class
