Public Class About
    Private Sub About_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Shows the title, version and copyright of the running assembly.
        Me.Text = "About " & My.Application.Info.Title
        lTitle.Text = My.Application.Info.Title
        lVersion.Text = "Version " & My.Application.Info.Version.ToString
        lCopyright.Text = My.Application.Info.Copyright
    End Sub
End Class
