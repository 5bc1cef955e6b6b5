Namespace MoveTurboLaw
Public Class frmAbout
    Private Sub lnkIconCredit_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkIconCredit.LinkClicked
        ' Help.ShowHelp is given a web address rather than a help file, so the credit page opens
        ' outside this form.
        Help.ShowHelp(Me, "http://www.iconcredit.example/crystal/")
    End Sub

    Private Sub frmAbout_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblCopyright.Text = My.Application.Info.Copyright
        lblTrademark.Text = My.Application.Info.Trademark

        lblVersion.Text = String.Format(lblVersion.Text, My.Application.Info.Version.Major, My.Application.Info.Version.Minor, My.Application.Info.Version.Build, My.Application.Info.Version.Revision)
    End Sub
End Class
End Namespace
