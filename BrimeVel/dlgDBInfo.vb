' Builds a diagnostic summary when the dialog loads and shows it in txtInfo. The summary covers
' database state, configured paths, network and offline settings, and operating system and user
' details. Each fact is appended as a labelled line to one StringBuilder, and the text box is
' filled once at the end. Closing through btnClose logs the event and returns OK.
Imports DevExpress.XtraEditors

Public Class dlgDBInfo
    Private Sub dlgDBInfo_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Help resolves against the program folder from settings rather than the working
        ' directory.
        myHelpProvider.HelpNamespace = IO.Path.Combine(My.Settings.ProgramPath, "BranoBex.chm")

        Dim statusBuilder As System.Text.StringBuilder = New System.Text.StringBuilder

        statusBuilder.Append("Database is currently ")

        ' Readiness is read once at load, so the text is a snapshot and does not change if the
        ' database opens or closes while the dialog is up.
        If BranoBexDB.TL2Database.DatabaseReady = True Then
            statusBuilder.Append("OPEN")
        Else
            statusBuilder.Append("CLOSED")
        End If
        statusBuilder.AppendLine()

        statusBuilder.Append("Networked?: ")

        If My.Settings.tlNetwork = True Then
            statusBuilder.Append("YES")
        Else
            statusBuilder.Append("NO")
        End If
        statusBuilder.AppendLine()

        statusBuilder.Append("Database file name: ")
        statusBuilder.Append(My.Settings.databaseFileName)
        statusBuilder.AppendLine()

        statusBuilder.Append("Cases Path: ")
        statusBuilder.Append(My.Settings.CasesPath)
        statusBuilder.AppendLine()

        statusBuilder.Append("Documents Path: ")
        statusBuilder.Append(My.Settings.DocumentsPath)
        statusBuilder.AppendLine()

        statusBuilder.Append("Program Path: ")
        statusBuilder.Append(My.Settings.ProgramPath)
        statusBuilder.AppendLine()

        statusBuilder.Append("AppData Path: ")
        statusBuilder.Append(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData)
        statusBuilder.AppendLine()

        statusBuilder.Append("ProgramData Path: ")
        ' This folder is built from the system common application data folder, not read from
        ' settings.
        statusBuilder.Append(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData),
                                             "BranoBex"))
        statusBuilder.AppendLine()

        ' The network lines appear only when tlNetwork is True, so the summary has a different
        ' number of lines on networked setups.
        If My.Settings.tlNetwork = True Then
            statusBuilder.AppendLine("Using BranoBex on a NETWORK")
            statusBuilder.Append("Network Path: ")
            statusBuilder.Append(My.Settings.NetworkPath)
            statusBuilder.AppendLine()

        End If
        statusBuilder.Append("Working offline: ")
        ' This value is written with ToString rather than mapped to YES/NO like the networked
        ' flag.
        statusBuilder.Append(My.Settings.WorkOffline.ToString)
        statusBuilder.AppendLine()

        statusBuilder.Append("Windows Version: ")
        statusBuilder.Append(My.Computer.Info.OSVersion)
        statusBuilder.Append(" (")
        statusBuilder.Append(My.Computer.Info.OSFullName)
        statusBuilder.Append(")")
        statusBuilder.AppendLine()

        statusBuilder.Append("Windows Family: ")
        statusBuilder.Append(My.Computer.Info.OSPlatform)
        statusBuilder.AppendLine()

        statusBuilder.Append("Windows computer\user name: ")
        statusBuilder.Append(My.User.Name)
        statusBuilder.AppendLine()

        txtInfo.Text = statusBuilder.ToString


    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        ' The log entry records this handler's own name and the form's Name.
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
