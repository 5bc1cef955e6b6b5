Imports System.Reflection

Public Class dlgChooseRestoreLocation



    Private Sub dlgChooseRestoreLocation_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Help requests on this dialog open the compiled help file stored in the program folder
        ' named by the ProgramPath setting.
        myHelpProvider.HelpNamespace = IO.Path.Combine(My.Settings.ProgramPath, "BranoBex.chm")

    End Sub

    Private Sub dlgChooseRestoreLocation_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Me.Icon = System.Drawing.SystemIcons.Question
    End Sub

    Private Sub linkRestoreDefault_Click(sender As Object, e As EventArgs) Handles linkRestoreDefault.Click
        ' Each choice is logged with the handler's own name and the form name before the result is
        ' set.
        Utilities.LogUXEvent(MethodBase.GetCurrentMethod().Name, Me.Name)
        ' The caller reads Yes as restoring to the default location, No as choosing another
        ' location, and Cancel as neither.
        Me.DialogResult = vbYes
        Me.Close()
    End Sub

    Private Sub linkRestoreOther_Click(sender As Object, e As EventArgs) Handles linkRestoreOther.Click
        Utilities.LogUXEvent(MethodBase.GetCurrentMethod().Name, Me.Name)
        Me.DialogResult = vbNo
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Utilities.LogUXEvent(MethodBase.GetCurrentMethod().Name, Me.Name)
        Me.DialogResult = vbCancel
        ' Closing after setting DialogResult hands that value back from ShowDialog.
        Me.Close()
    End Sub


End Class
