Imports System.IO
Imports System.Reflection
Imports DevExpress.Utils.Taskbar
Imports DevExpress.Utils.Taskbar.Core
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Alerter
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraTabbedMdi
Imports System.Net
Imports DevExpress.XtraDialogs

Partial Friend Class frmMain
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    ''' <summary>
    ''' List of updated file names from the most recent completed document update. It is replaced
    ''' only when the update worker returns an ArrayList, and AlertClick hands it to frmUpdated when
    ''' the user clicks the completion alert.
    ''' </summary>
    Private m_updatedFiles As New ArrayList

    ''' <summary>
    ''' Registers the UI-thread exception handler before anything else runs. Bonus skins are
    ''' registered before InitializeComponent so skinned controls can find them while loading, and
    ''' the GemBox licenses are set here so every later document or spreadsheet call is covered.
    ''' </summary>
    Public Sub New()
        AddHandler Application.ThreadException, AddressOf OnThreadException
        DevExpress.UserSkins.BonusSkins.Register()
        InitializeComponent()
        DevExpress.Skins.SkinManager.EnableFormSkins()
        GemBox.Document.ComponentInfo.SetLicense("YOUR-GEMBOX-DOCUMENT-KEY")
        GemBox.Spreadsheet.SpreadsheetInfo.SetLicense("YOUR-GEMBOX-SPREADSHEET-KEY")
    End Sub

    ''' <summary>
    ''' Startup sequence, run once when the window first appears. It restores the window, handles
    ''' the UX reporting prompt or upload, does the database-dependent first-run, backup and
    ''' navigation steps, then account checks, the document library repair, and finally update or
    ''' subscription checks. The long tasks go to background workers so the form stays responsive.
    ''' </summary>
    Private Sub frmMain_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        LogUXEvent(MethodBase.GetCurrentMethod.Name, Me.Name)

        ' Saved size and location are applied only when the restored state is not maximized. A
        ' saved location is used only if it is non-empty and lies inside the screen's working
        ' area; otherwise the default Windows start position is requested.
        Me.WindowState = My.Settings.MainWindowState
        If Not Me.WindowState = FormWindowState.Maximized Then
            Me.Size = My.Settings.MainWindowSize
            If Not My.Settings.MainWindowLocation.IsEmpty Then
                If My.Computer.Screen.WorkingArea.Contains(My.Settings.MainWindowLocation) Then
                    Me.Location = My.Settings.MainWindowLocation
                Else
                    Me.StartPosition = FormStartPosition.WindowsDefaultLocation
                End If
            End If
        End If
        Me.BringToFront()
        CheckLicenseStatus()

        ' Non-beta users who have not yet seen the UX prompt get the dialog instead of an upload,
        ' so no report is sent on that launch.
        If Not My.Settings.IsBeta And Not My.Settings.UXPromptShown Then
            Using myReportDlg As New dlgUxReporting
                myReportDlg.ShowDialog()
            End Using
        Else
            ' An upload starts when reporting is enabled, no upload is running, and one of three
            ' things holds: more than 7 days have passed, the build is a beta and at least 1 day
            ' has passed, or no report date is stored. For example, 8 days since the last report
            ' qualifies for everyone, while exactly 7 days qualifies only on a beta.
            If My.Settings.EnableUXReporting AndAlso (DateDiff(DateInterval.Day, My.Settings.LastUXReportDate, Date.Today) > 7 Or (My.Settings.IsBeta And DateDiff(DateInterval.Day, My.Settings.LastUXReportDate, Date.Today) >= 1) Or My.Settings.LastUXReportDate = Nothing) AndAlso Not UXReportWorker.IsBusy Then
                Try
                    UXReportWorker.RunWorkerAsync()
                Catch ex As Exception
                    My.Application.Log.WriteEntry("Unable to start report worker thread.")
                    My.Application.Log.WriteException(ex)
                End Try
            End If
        End If


        ' Everything in this block reads from or writes to the database, so all of it is skipped
        ' when the database is not ready.
        If BranoBexDB.TL2Database.DatabaseReady Then
            ' The template relocation dialog is shown on every start while the
            ' UserTemplatesRelocated setting is false.
            If Not My.Settings.UserTemplatesRelocated Then
                Using dTemplates As New dlgUserTemplateUpdate
                    dTemplates.ShowDialog()
                End Using
            End If

            If Not My.Settings.NeverShowWelcomeWizard Then
                ' The wizard appears on first run when the firm has no phone number or no
                ' attorneys are stored. If loading either one throws, the default objects created
                ' above are checked instead.
                If isFirstRun() Then
                    Dim thisFirm As New BranoBexDB.FirmInfo
                    Dim myAttorneys As New ArrayList
                    Try
                        thisFirm = BranoBexDB.FirmInfo.GetFirm
                        myAttorneys = BranoBexDB.Attorney.GetAttorneys
                    Catch ex As Exception
                        My.Application.Log.WriteEntry("Problem getting firm info or attorney info for Welcome Wizard check!")
                        My.Application.Log.WriteException(ex)
                    End Try
                    If thisFirm.phone.Length = 0 Or myAttorneys.Count = 0 Then
                        ShowWelcomeWizard()
                    End If
                End If
            End If

            ' An empty recent-files menu is seeded with the current database file so it always has
            ' at least that entry.
            If BarOpenRecentItem.ItemLinks.Count = 0 Then
                AddToMRUList(BranoBexDB.TL2Database.DatabaseFileName)
            End If

            ' An interval of 0 or less disables the reminder. For example, with an interval of 14
            ' days and the last backup 15 days ago, 15 > 14 and the user is asked.
            If My.Settings.BackupReminderInterval > 0 Then
                If DateDiff(DateInterval.Day, My.Settings.lastBackupDate, Date.Today) > My.Settings.BackupReminderInterval Then
                    If XtraMessageBox.Show("It's time to backup " & My.Application.Info.ProductName & "!" & vbCrLf & "Would you like to start the backup now?", "Backup Due", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        BackupBranoBex()
                    End If
                End If
            End If

            ' The case navigator is opened, or brought forward, whenever the database is ready.
            ShowCases()
        End If

        ' A negative interval disables the account check, and 0 makes it run on every start. With
        ' an interval of 30 and the last check 30 days ago, 30 >= 30 and it runs. The firm's phone
        ' number is passed to the worker, and the check is skipped when that number is empty.
        If My.Settings.AccountCheckInterval >= 0 AndAlso DateDiff(DateInterval.Day, My.Settings.lastAccountCheckDate, Date.Today) >= My.Settings.AccountCheckInterval AndAlso (BranoBexDB.TL2Database.DatabaseReady And Not isFirstRun()) Then
            Dim thisFirm As New BranoBexDB.FirmInfo
            thisFirm = BranoBexDB.FirmInfo.GetFirm
            If thisFirm.phone.Length > 0 AndAlso Not AccountCheckWorker.IsBusy Then
                AccountCheckWorker.RunWorkerAsync(thisFirm.phone)
            End If
        End If

        ' The document library is reinstalled on a fresh install, and the flag is then cleared.
        ' After that, it is reinstalled at most once per calendar day through the date check.
        If LCase(Utilities.GetOldSetting("NewlyInstalled")) = "true" Then
            ReinstallAllDocuments()
            SaveOldSetting("NewlyInstalled", "False")
        Else
            If My.Settings.LastDocReinstallDate <> Date.Today Then
                ReinstallAllDocuments()
                My.Settings.LastDocReinstallDate = Date.Today
                My.Settings.Save()
            Else
                ' On a day when a reinstall has already happened, the library is still reinstalled
                ' if it is empty.
                If BranoBexDB.Document.GetDocuments("", "", "").Count = 0 Then
                    ReinstallAllDocuments()
                End If

                ' The first nonzero document count is stored as a baseline. If the count later
                ' falls below it (for example 480 now against a stored 500), the library is
                ' reinstalled. Otherwise the one-time cleanup runs until CleanupHasFinished is
                ' set.
                If My.Settings.DocumentCount = 0 Then My.Settings.DocumentCount = BranoBexDB.Document.GetDocuments("", "", "").Count

                If BranoBexDB.Document.GetDocuments("", "", "").Count < My.Settings.DocumentCount Then
                    ReinstallAllDocuments()
                Else
                    If Not My.Settings.CleanupHasFinished And My.Settings.DocumentCount > 0 Then
                        BeginCleanup()
                    End If
                End If
            End If
        End If



        ' With automatic updates on, the update path runs and the subscription reminder worker is
        ' not started; with them off, only the subscription worker runs.
        If My.Settings.autoUpdates Then
            DoAutomaticUpdate()
        End If

        ' Status bar and menu state are refreshed last so they reflect the database and license
        ' state set by the steps above.
        RefreshStatusBar()
        MenuStatusUpdate()


        If Not My.Settings.autoUpdates And Not SubscriptionCheckWorker.IsBusy Then
            SubscriptionCheckWorker.RunWorkerAsync()
        End If

    End Sub

    ''' <summary>
    ''' Keeps a single case navigator among the MDI children. An existing one is brought to the
    ''' front; otherwise a new one is created, parented to this form and shown. The loop ends up
    ''' with the last matching child if there are several.
    ''' </summary>
    Private Sub ShowCases()
        Dim thisForm As New Form
        Dim foundFrm As Boolean = False
        For Each frm As Form In Me.MdiChildren
            If TypeOf frm Is frmNav Then
                thisForm = frm
                foundFrm = True
            End If
        Next
        If foundFrm Then
            thisForm.BringToFront()
            Exit Sub
        Else
            thisForm = New frmNav
        End If
        thisForm.MdiParent = Me
        thisForm.Show()
    End Sub

    ''' <summary>
    ''' Same single-instance pattern as ShowCases for the document search window, stopping at the
    ''' first match.
    ''' </summary>
    Private Sub ShowSearchDocs()
        Dim thisForm As New Form
        Dim foundFrm As Boolean = False
        For Each frm As Form In Me.MdiChildren
            If TypeOf frm Is frmSearchDocs Then
                thisForm = frm
                foundFrm = True
                Exit For
            End If
        Next
        If foundFrm Then
            thisForm.BringToFront()
            Exit Sub
        Else
            thisForm = New frmSearchDocs
        End If
        thisForm.MdiParent = Me
        thisForm.Show()
    End Sub

    ''' <summary>
    ''' Same single-instance pattern for the firm details window.
    ''' </summary>
    Private Sub ShowMyFirm()
        Dim thisForm As New Form
        Dim foundFrm As Boolean = False
        For Each frm As Form In Me.MdiChildren
            If TypeOf frm Is frmMyFirm Then
                thisForm = frm
                foundFrm = True
            End If
        Next
        If foundFrm Then
            thisForm.BringToFront()
            Exit Sub
        Else
            thisForm = New frmMyFirm
        End If
        thisForm.MdiParent = Me
        thisForm.Show()
    End Sub

    ''' <summary>
    ''' Runs off the UI thread. It sets Result to True only when a subscription reminder is due, and
    ''' to False when there is no registration code or when the user is recorded as a subscriber. In
    ''' every other case Result stays Nothing, which the completed handler treats as no reminder.
    ''' </summary>
    Private Sub SubscriptionCheckWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles SubscriptionCheckWorker.DoWork
        Dim thisCode As String = Utilities.GetRegistrationCode()
        If thisCode.Length = 0 Then
            e.Result = False
            Exit Sub
        End If

        ' The day count is measured from today to the date taken from the code. For example, a
        ' date 10 days ahead with a 30-day trial period gives 10 < 30, so the branch is entered,
        ' provided the user is not already marked as a subscriber.
        If DateDiff(DateInterval.Day, Date.Today, extractDateFromCode(thisCode)) < My.Settings.TrialPeriod And Not My.Settings.isSubscriber Then
            If BranoBexDB.TL2Database.DatabaseReady Then
                ' A subscription type of 3 for the firm's phone marks the user as a subscriber for
                ' good, and no reminder is shown. When the database is not ready, the user is
                ' marked as a subscriber as well.
                If GetSubscriptionType(BranoBexDB.FirmInfo.GetFirm.phone) = 3 Then
                    My.Settings.isSubscriber = True
                    My.Settings.Save()
                    e.Result = False
                    Exit Sub
                End If
            Else
                My.Settings.isSubscriber = True
                My.Settings.Save()
                e.Result = False
                Exit Sub
            End If

            ' A reminder is due when at least reminderInterval days have passed since
            ' lastReminderDate.
            If DateDiff(DateInterval.Day, My.Settings.lastReminderDate, Date.Today) >= My.Settings.reminderInterval Then
                e.Result = True
            Else
                e.Result = False
            End If
        End If
    End Sub

    Private Sub SubscriptionCheckWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles SubscriptionCheckWorker.RunWorkerCompleted
        ' The Nothing check covers the paths in DoWork that leave Result unset.
        If Not e.Result Is Nothing AndAlso CBool(e.Result) Then
            ShowUpdatesAndSupportReminder()
        End If
    End Sub

    ''' <summary>
    ''' Uploads the UX log from the user's application data folder to the configured URL. It uses
    ''' the system proxy with the current user's default credentials. If the upload fails, it
    ''' returns before deleting the file, so the log stays on disk.
    ''' </summary>
    Private Sub UXReportWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles UXReportWorker.DoWork
        Dim myReport As String = Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "uxdata.log")
        Try
            Dim Client As New WebClient()
            Dim proxy As IWebProxy = WebRequest.GetSystemWebProxy()
            proxy.Credentials = CredentialCache.DefaultCredentials
            Client.Proxy = proxy
            Client.UploadFile(My.Settings.UXReportURL, myReport)
        Catch ex As Exception
            My.Application.Log.WriteEntry("Unable to send UX data")
            My.Application.Log.WriteException(ex)
            Exit Sub
        End Try

        Try
            My.Computer.FileSystem.DeleteFile(myReport)
        Catch ex As Exception
            My.Application.Log.WriteEntry("Unable to delete UX data file")
            My.Application.Log.WriteException(ex)
        End Try
        ' The worker's argument, if one was given, is passed back as the result.
        If Not e.Argument Is Nothing Then
            e.Result = e.Argument
        End If

    End Sub

    ''' <summary>
    ''' Today's date is stored as soon as the worker finishes, whether or not the upload succeeded.
    ''' The next attempt therefore waits for the interval checked in frmMain_Shown.
    ''' </summary>
    Private Sub UXReportWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles UXReportWorker.RunWorkerCompleted
        My.Settings.LastUXReportDate = Date.Today
        My.Settings.Save()
    End Sub


    Private Sub btnConfigureForNetwork_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnConfigureForNetwork.ItemClick
        LogUXEvent(MethodBase.GetCurrentMethod.Name, Me.Name)
        ShowNetworkWizard()
    End Sub

    ''' <summary>
    ''' What a click on the alert does depends on its content. For a downloaded program update, it
    ''' launches the update setup and then exits the application. For a completed document update,
    ''' it lists the updated files. Otherwise, if the license is not valid, it opens activation.
    ''' </summary>
    Private Sub myAlertControl_AlertClick(sender As Object, e As AlertClickEventArgs) Handles myAlertControl.AlertClick
        If UpdateUtils.newUpdateURL.Length > 0 And My.Settings.AutoProgramUpdate Then
            My.Settings.UpdateWaiting = False
            My.Settings.Save()
            ' The pending flag is cleared before launching. If the setup file is not found, the
            ' alert just closes and the application keeps running.
            Dim updateSetup As String = Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "branobex_update.exe")
            If My.Computer.FileSystem.FileExists(updateSetup) Then
                Try
                    Process.Start(updateSetup)
                Catch ex As Exception
                    XtraMessageBox.Show("BranoBex was unable to launch the update setup because of this error:" & vbCrLf & "'" & ex.Message & "'", "Error Launching Update Setup", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.AlertForm.Close()
                    Exit Sub
                End Try
                Application.Exit()
            End If
            e.AlertForm.Close()
            Exit Sub
        End If

        If m_updatedFiles.Count > 0 Then
            Using updatedDlg As New frmUpdated
                updatedDlg.Tag = m_updatedFiles
                updatedDlg.ShowDialog(Me)
            End Using
            Exit Sub
        End If

        If Not Licensing.validproduct Then
            ShowActivationWindow()
        End If
    End Sub

    ''' <summary>
    ''' While a program update is pending, the alert is drawn fully opaque.
    ''' </summary>
    Private Sub myAlertControl_BeforeFormShow(sender As Object, e As AlertFormEventArgs) Handles myAlertControl.BeforeFormShow
        If UpdateUtils.newUpdateURL.Length > 0 Then
            e.AlertForm.OpacityLevel = 1.0
        End If
    End Sub

    ''' <summary>
    ''' A pending-update alert ignores its display timeout and stays open until it is clicked or
    ''' closed some other way.
    ''' </summary>
    Private Sub myAlertControl_FormClosing(sender As Object, e As AlertFormClosingEventArgs) Handles myAlertControl.FormClosing
        If e.CloseReason = AlertFormCloseReason.TimeUp AndAlso UpdateUtils.newUpdateURL.Length > 0 Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Attached at run time rather than through Handles, and detached in
    ''' btnCheckForUpdates_ItemClick. On error, the progress indicators are reset before the
    ''' exception is rethrown to the UI thread.
    ''' </summary>
    Private Sub updateCheckWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        If e.Error IsNot Nothing Then
            TLUpdateProgressBar.Visibility = BarItemVisibility.Never
            TLStatusBarText.Visibility = BarItemVisibility.Always
            MyTaskbarAssistant.ProgressMode = TaskbarButtonProgressMode.NoProgress
            Throw e.Error
        End If

        Dim updateList As ArrayList
        Dim docAOP As BranoBexDB.AOPInfo
        Dim checkList As ArrayList
        If Not e.Cancelled Then
            updateList = New ArrayList
            ' The result is the list of document files needing an update. Anything other than an
            ' ArrayList leaves the list empty and leads to the up-to-date alert.
            If e.Result IsNot Nothing AndAlso TypeOf e.Result Is ArrayList Then
                updateList = CType(e.Result, ArrayList)
                checkList = New ArrayList
                ' A copy is enumerated because removing items from an ArrayList while iterating
                ' over it with For Each throws. Items are removed from updateList, which is the
                ' same object as e.Result.
                checkList.AddRange(updateList)
                For Each docFile As String In checkList
                    docAOP = UpdateUtils.GetDocumentAOPInfo(docFile)
                    If My.Settings.IgnoreAOPs.Contains(docAOP.FullAOPName) Then
                        updateList.Remove(docFile)
                    End If
                Next
            End If

            ' When every candidate belongs to an ignored AOP, the update worker is not started and
            ' the no-update alert is shown. The alert text depends on whether the license is
            ' valid.
            If updateList.Count > 0 Then
                If Not UpdateUtils.DoUpdateWorker.IsBusy Then
                    UpdateUtils.DoUpdateWorker.RunWorkerAsync(updateList)
                End If
            Else
                TLUpdateProgressBar.Visibility = BarItemVisibility.Never
                TLStatusBarText.Visibility = BarItemVisibility.Always
                MyTaskbarAssistant.ProgressMode = TaskbarButtonProgressMode.NoProgress
                If Licensing.validproduct Then
                    myAlertControl.Show(Me, "No Updates Needed", "BranoBex is up-to-date, no new updates are needed.", My.Resources.agt_action_success_32)
                Else
                    myAlertControl.Show(Me, "Partial Update Complete", "Your BranoBex program is up-to-date, but document updates were not checked due to a problem with your license.", My.Resources.agt_update_recommended1)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' A progress value of 100 marks the stage after downloading: it switches to the update-style
    ''' bar and an indeterminate taskbar. Any other value shows the download bar and mirrors it on
    ''' the taskbar; for example, 45 shows 45 on both. UserState supplies the name in the caption.
    ''' </summary>
    Private Sub doUpdateWorker_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs)
        If e.ProgressPercentage = 100 Then
            TLUpdateProgressBar.Edit = RepositoryItemUpdateProgressBar
            If MyTaskbarAssistant.ProgressMode <> TaskbarButtonProgressMode.Indeterminate Then
                MyTaskbarAssistant.ProgressMode = TaskbarButtonProgressMode.Indeterminate
            End If
        Else
            TLUpdateProgressBar.Edit = RepositoryItemDownloadProgressBar
            TLUpdateProgressBar.EditValue = e.ProgressPercentage
            If MyTaskbarAssistant.ProgressMode <> TaskbarButtonProgressMode.Normal Then
                MyTaskbarAssistant.ProgressMode = TaskbarButtonProgressMode.Normal
            End If
            MyTaskbarAssistant.ProgressCurrentValue = e.ProgressPercentage
        End If
        TLUpdateProgressBar.Caption = "Updating: " & e.UserState
    End Sub

    ''' <summary>
    ''' Records which files were updated, appends them to the update history file, then shows either
    ''' an "update ready" alert (a program installer is waiting) or a summary that depends on how
    ''' many files were updated.
    ''' </summary>
    Private Sub doUpdateWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        If e.Error IsNot Nothing Then
            Throw e.Error
        End If

        Dim alertText As String
        Dim alertCaption As String
        Dim historyFile As String
        Dim historyWriter As StreamWriter
        If Not e.Cancelled Then
            If e.Result IsNot Nothing And TypeOf e.Result Is ArrayList Then
                m_updatedFiles = CType(e.Result, ArrayList)
                historyFile = Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, My.Settings.UpdateHistoryFileName)
                ' The writer opens in append mode, so each run adds a timestamped block under the
                ' earlier ones.
                historyWriter = New StreamWriter(historyFile, True)
                historyWriter.WriteLine("Files updated on " & Date.Now.ToString & ":")
                For Each updatedFile As String In m_updatedFiles
                    historyWriter.WriteLine(updatedFile)
                Next
                historyWriter.Close()
            End If

            ' With a program update waiting and automatic program updates enabled, UpdateWaiting
            ' is persisted and a taskbar overlay icon is set. Clicking this alert is then handled
            ' by the first branch of myAlertControl_AlertClick.
            If UpdateUtils.newUpdateURL.Length > 0 And My.Settings.AutoProgramUpdate Then
                My.Settings.UpdateWaiting = True
                My.Settings.Save()
                alertCaption = "Update Ready"
                alertText = "A new update is ready to be installed. Click here to install the new update."
                MyTaskbarAssistant.OverlayIcon = My.Resources.software_update_available_16
                MyTaskbarAssistant.Refresh()
            Else
                alertCaption = "BranoBex Update Complete"
                ' The message counts files from m_updatedFiles. This may still hold an earlier
                ' run's list if this run returned no ArrayList.
                If m_updatedFiles.Count = 0 Then
                    alertText = "Your BranoBex program is up-to-date, no new updates were needed."
                ElseIf m_updatedFiles.Count = 1 Then
                    alertText = "BranoBex has been updated - 1 new document or file was updated." & vbCrLf & "Click here to see what was updated."
                Else
                    alertText = "BranoBex has been updated - " & m_updatedFiles.Count & " new documents or files were updated." & vbCrLf & "Click here to see what was updated."
                End If
            End If

            TLUpdateProgressBar.Visibility = BarItemVisibility.Never
            TLStatusBarText.Visibility = BarItemVisibility.Always
            MyTaskbarAssistant.ProgressMode = TaskbarButtonProgressMode.NoProgress
            myAlertControl.Show(Me, alertCaption, alertText, My.Resources.download_32)
        End If
    End Sub

    ''' <summary>
    ''' Sets the tab icon for each known MDI child type; pages for other forms keep their default
    ''' image.
    ''' </summary>
    Private Sub MainTabMdiManager_PageAdded(sender As Object, e As MdiTabPageEventArgs) Handles MainTabMdiManager.PageAdded
        If TypeOf e.Page.MdiChild Is frmBlankDocs Then
            e.Page.Image = My.Resources.kedit_24
        ElseIf TypeOf e.Page.MdiChild Is frmCaseDocs Then
            e.Page.Image = My.Resources.my_documents_24
        ElseIf TypeOf e.Page.MdiChild Is frmNav Then
            e.Page.Image = My.Resources.file_manager_24
        ElseIf TypeOf e.Page.MdiChild Is frmSearchDocs Then
            e.Page.Image = My.Resources.search_24
        ElseIf TypeOf e.Page.MdiChild Is frmText Then
            e.Page.Image = My.Resources.txt_24
        ElseIf TypeOf e.Page.MdiChild Is frmMyFirm Then
            e.Page.Image = My.Resources.user_suit
        ElseIf TypeOf e.Page.MdiChild Is frmParties Then
            e.Page.Image = My.Resources.system_users_24
        End If
    End Sub

    ''' <summary>
    ''' Receives the firm phone number from frmMain_Shown, and does nothing with any other argument
    ''' type.
    ''' </summary>
    Private Sub AccountCheckWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles AccountCheckWorker.DoWork
        If TypeOf e.Argument Is String Then
            e.Result = CheckAccountStatus(CStr(e.Argument))
        End If
    End Sub

    Private Sub AccountCheckWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles AccountCheckWorker.RunWorkerCompleted
        ' A result longer than one character is treated as an email address and put into the
        ' past-due message in place of the [email] placeholder. In every case the check date is
        ' stamped afterwards.
        If e.Result IsNot Nothing Then
            Dim accountEmail As String = e.Result.ToString
            If accountEmail.Length > 1 Then
                Using pastDueDlg As New dlgPastDueWarning
                    pastDueDlg.lblMessage.Text = pastDueDlg.lblMessage.Text.Replace("[email]", accountEmail)
                    pastDueDlg.ShowDialog()
                End Using
            End If
        End If
        My.Settings.lastAccountCheckDate = Date.Today
    End Sub

    Private Sub btnCases_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnCases.ItemClick
        LogUXEvent(MethodBase.GetCurrentMethod.Name, Me.Name)
        ShowCases()
    End Sub

    Private Sub btnSearchDocs_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnSearchDocs.ItemClick
        LogUXEvent(MethodBase.GetCurrentMethod.Name, Me.Name)
        ShowSearchDocs()
    End Sub

    Private Sub btnMyFirm_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnMyFirm.ItemClick
        LogUXEvent(MethodBase.GetCurrentMethod.Name, Me.Name)
        ShowMyFirm()
    End Sub

    Private Sub btnAbout_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnAbout.ItemClick
        LogUXEvent(MethodBase.GetCurrentMethod.Name, Me.Name)
        Using New dlgAbout
            My.Forms.dlgAbout.ShowDialog(Me)
        End Using
    End Sub

    Private Sub btnBackupBranoBex_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnBackupBranoBex.ItemClick
        LogUXEvent(MethodBase.GetCurrentMethod.Name, Me.Name)
        BackupBranoBex()
    End Sub

    Private Sub btnCheckForUpdates_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnCheckForUpdates.ItemClick
        LogUXEvent(MethodBase.GetCurrentMethod.Name, Me.Name)
        ' Manual checks are refused while any shared update worker is busy. Otherwise, this form's
        ' completion and progress handlers are detached first, so a run started from the update
        ' dialog does not also trigger this form's background alerts. Removing a handler that is
        ' not attached does nothing.
        If Not (UpdateUtils.SubscriptionWorker.IsBusy Or UpdateUtils.UpdateCheckWorker.IsBusy Or UpdateUtils.DoUpdateWorker.IsBusy) Then
            RemoveHandler UpdateUtils.UpdateCheckWorker.RunWorkerCompleted, AddressOf updateCheckWorker_RunWorkerCompleted
            RemoveHandler UpdateUtils.DoUpdateWorker.RunWorkerCompleted, AddressOf doUpdateWorker_RunWorkerCompleted
            RemoveHandler UpdateUtils.DoUpdateWorker.ProgressChanged, AddressOf doUpdateWorker_ProgressChanged
            Using updateDlg As New frmUpdate
                updateDlg.ShowDialog(Me)
            End Using
        Else
            XtraMessageBox.Show(My.Application.Info.ProductName & " is already checking for and downloading updates in the background. You will be notified once the update is complete.", "Update Already Running", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub btnCleanupOldDocs_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnCleanupOldDocs.ItemClick
        LogUXEvent(MethodBase.GetCurrentMethod.Name, Me.Name)
        Using New dlgCleanup
            ' The confirmation appears only when the cleanup dialog returns OK.
            If My.Forms.dlgCleanup.ShowDialog() = Windows.Forms.DialogResult.OK Then
                XtraMessageBox.Show("Document library cleanup completed successfully.", "Cleanup Finished", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End Using
    End Sub

    Private Sub btnConsultationList_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnConsultationList.ItemClick
        LogUXEvent(MethodBase.GetCurrentMethod.Name, Me.Name)
        Using consultDlg As New dlgConsultationList
            consultDlg.ShowDialog()
        End Using
    End Sub
End Class
