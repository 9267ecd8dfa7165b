Public Class Splash
    Private Sub Me_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Keeps the form the same size as the auto-sized picture.
        Me.Size = pbSplash.Size
    End Sub

    ''' <summary>
    ''' Sets the startup path that SelfService compares against Debug.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Declarer.startPath = Application.StartupPath

    End Sub

End Class
