Public Class frmSplashScreen

    Private Sub frmSplashScreen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Shown by frmMain's SplashScreenManager while the main window starts.
        lblProduct.Text = My.Application.Info.ProductName
        ' Minor and Build are joined with no separator, so version 3.1.5 reads "Version 3.15".
        lblVersion.Text = String.Format("Version {0}.{1}{2}", My.Application.Info.Version.Major,
            My.Application.Info.Version.Minor, My.Application.Info.Version.Build)
        lblCopyright.Text = My.Application.Info.Copyright
    End Sub

End Class
