''' <summary>
''' Shown by mdiMain_Load while the main window loads, and closed at the end of it.
''' </summary>
Public Class frmSplashScreen
    Private Sub frmSplashScreen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblApplicationTitle.Text = My.Application.Info.Title
        lblVersion.Text = "Version " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor
    End Sub
End Class
