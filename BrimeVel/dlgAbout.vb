Imports System.Reflection

Friend Class dlgAbout
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Top edge of the credits text in panel coordinates. It starts at the panel height, just below
    ''' the visible area.
    ''' </summary>
    Private yPos As Integer
    Private Sub dlgAbout_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Set the title of the form.
        Text = "About " & My.Application.Info.ProductName

        ' Initialize all of the text displayed on the About Box.
        lblVersion.Text = String.Format("Version {0}.{1}{2}", My.Application.Info.Version.Major,
            My.Application.Info.Version.Minor, My.Application.Info.Version.Build) + " - Build " + CStr(My.Application.Info.Version.Revision)
        ' Any level other than "Release" is appended, e.g. Major 2, Minor 1, Build 3, Revision 4
        ' and level "Beta" give "Version 2.13 - Build 4 (Beta)".
        If My.Settings.ReleaseLevel <> "Release" Then lblVersion.Text += " (" & My.Settings.ReleaseLevel & ")"
        If My.Settings.LicenseNumber = 0 Then lblVersion.Text += " (Not Activated)"
        lblCopyright.Text = My.Application.Info.Copyright
        lblTrademark.Text = My.Application.Info.Trademark
        ' A license number of zero takes its status from the registration code's date; any other
        ' number takes it from Licensing.validproduct.
        If My.Settings.LicenseNumber = 0 Then
            Dim s As String = Utilities.GetRegistrationCode()
            If s.Length > 0 Then
                ' Whole days from today to the date in the code: a date ten days ahead gives 10,
                ' yesterday gives -1, and today gives 0, which still counts as remaining.
                Dim LicenseExpires = CInt(DateDiff(DateInterval.Day, Today, TurboLawCode.extractDateFromCode(s)))
                If LicenseExpires < 0 Then
                    lblLicenseStatus.Text = "Support expired on " & TurboLawCode.extractDateFromCode(s).ToShortDateString & " (no support remaining)"
                Else
                    lblLicenseStatus.Text = "Support expires on " & TurboLawCode.extractDateFromCode(s).ToShortDateString & " (" & CStr(LicenseExpires) & " day(s) remaining)"
                End If
            Else
                lblLicenseStatus.Text = "No License Number Entered"
            End If
        ElseIf Licensing.validproduct Then
            lblLicenseStatus.Text = String.Format("License number: {0} (Activated)", My.Settings.LicenseNumber)
        Else
            lblLicenseStatus.Text = String.Format("License number: {0} (not validated)", My.Settings.LicenseNumber)
        End If

        ' Set on each load so every opening of the dialog starts the credits below the panel.
        yPos = CreditsPanel.Height

    End Sub

    Private Sub CreditsPanel_Paint(sender As Object, e As PaintEventArgs) Handles CreditsPanel.Paint
        ' Once the timer stops, paints draw nothing, so the panel stays blank after the credits
        ' finish.
        If tmrCredits.Enabled Then
            Dim C As New StringFormat
            C.Alignment = StringAlignment.Center
            C.LineAlignment = StringAlignment.Center
            C.FormatFlags = StringFormatFlags.FitBlackBox

            Dim F As New Font(FontFamily.GenericSansSerif, 10, FontStyle.Regular)
            ' The height with the text wrapped to the panel width sizes the drawing rectangle and
            ' decides when scrolling ends.
            Dim SizeF As SizeF = e.Graphics.MeasureString(My.Resources.credits, F, CreditsPanel.Width, C)

            Dim RectF As New RectangleF(0, yPos, CreditsPanel.Width, SizeF.Height)

            e.Graphics.DrawString(My.Resources.credits, F, Brushes.Black, RectF, C)
            F.Dispose()
            C.Dispose()
            ' One pixel per paint, so the timer interval sets the scroll speed.
            yPos -= 1

            ' The text is gone once its bottom passes the top, e.g. a 300-pixel-high text stops at
            ' yPos -300.
            If yPos <= -SizeF.Height Then _
                tmrCredits.Enabled = False
        End If
    End Sub

    Private Sub tmrCredits_Tick(sender As Object, e As EventArgs) Handles tmrCredits.Tick
        ' Refresh repaints at once, which runs the Paint handler that advances the scroll.
        CreditsPanel.Refresh()
    End Sub

    Private Sub lnkCrystalIcons_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkCrystalIcons.LinkClicked
        Utilities.LogUXEvent(MethodInfo.GetCurrentMethod().Name, MyBase.Name)
        Help.ShowHelp(Me, "http://www.crystal-icons.example/crystal/")
    End Sub

    Private Sub lnkTangoIcons_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkTangoIcons.LinkClicked
        Utilities.LogUXEvent(MethodInfo.GetCurrentMethod().Name, MyBase.Name)
        Help.ShowHelp(Me, "http://tango.freedesktop.org")
    End Sub

    Private Sub lnkFamFamFamIcons_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkFamFamFamIcons.LinkClicked
        Utilities.LogUXEvent(MethodInfo.GetCurrentMethod().Name, MyBase.Name)
        Help.ShowHelp(Me, "http://www.silk-icons.example")
    End Sub


    ''' <summary>
    ''' Points F1 help at the help file in the program folder whenever the dialog is shown.
    ''' </summary>
    Private Sub dlgAbout_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Ensure that the offline help file is found
        myHelpProvider.HelpNamespace = System.IO.Path.Combine(My.Settings.ProgramPath, "BranoBex.chm")
    End Sub

    Private Sub picLogo_Click(sender As Object, e As EventArgs) Handles picLogo.Click
        Utilities.LogUXEvent(MethodInfo.GetCurrentMethod().Name, MyBase.Name)
        Help.ShowHelp(Me, "http://www.product-site.example")
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Utilities.LogUXEvent(MethodInfo.GetCurrentMethod().Name, MyBase.Name)
        Close()
    End Sub

End Class
