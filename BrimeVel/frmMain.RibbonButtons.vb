' Handles the main window's ribbon commands: help and support actions, option and maintenance
' dialogs, switching to another database file or to offline work, and the periodic license check.
' Most handlers log the click through Utilities.LogUXEvent and then show a modal dialog or an MDI
' child form. Both database switches follow one order: close all MDI children, close or swap the
' database through TL2Database, refresh the menu and status bar, then reopen a navigation form.
' The license timer starts a background validation. Its completion handler may start a background
' activation retry, and that retry's handler drops the timer to a shorter interval on failure.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI
Imports BranoBexDB
Imports System.Collections.Generic
Imports System.IO
Imports System.Management
Imports System.Threading
Imports Ionic.Zip
Imports GemBox.Document
Imports GemBox.Document.Tables
Imports System.ComponentModel
Imports Vista_Api


Partial Friend Class frmMain
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

#Region "BarButtonItems"

#Region "Document Building"



#End Region

#Region "Help"

    Private Sub btnDeleteDuplicateDocs_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnDeleteDuplicateDocs.ItemClick
        Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod().Name, Name)
        Using dialog As New dlgDeleteDuplicates
            dialog.ShowDialog()
        End Using
        ' The confirmation is shown once the dialog closes, whatever result the dialog returned.
        XtraMessageBox.Show("Done deleting duplicate documents!", "Done Deleting Duplicates", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub btnEmailSupport_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnEmailSupport.ItemClick
        Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod().Name, Name)
        Try
            ' Starting a mailto URI hands it to the shell's registered mail handler, so nothing
            ' opens a mail client inside this process.
            System.Diagnostics.Process.Start("mailto:support@helpdesk.example")
        Catch ex As Win32Exception
            XtraMessageBox.Show("BranoBex could not open your email program (perhaps you don't have one because you use webmail?)." & vbNewLine &
                                "To email tech support, please send an email to 'support@helpdesk.example'.", "Error Sending Email", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Private Sub btnExit_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnExit.ItemClick
        Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod().Name, Name)
        ' Closing the main form goes through the normal FormClosing path, so its closing handlers
        ' still run.
        Me.Close()
    End Sub

    Private Sub btnLicenseAgreement_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnLicenseAgreement.ItemClick
        ' The license text is read from the program folder in My.Settings.ProgramPath, not from
        ' the database or cases folder.
        Dim filePath As String = Path.Combine(My.Settings.ProgramPath, "license.txt")
        If My.Computer.FileSystem.FileExists(filePath) Then
            Dim newText As New frmText
            newText.MdiParent = Me
            ' The file is loaded as plain text into the Text property. The "What's New" handler
            ' below loads RTF through the Rtf property instead.
            newText.rtxtText.Text = My.Computer.FileSystem.ReadAllText(filePath)
            newText.Text = "License Agreement"
            newText.Show()
        Else
            XtraMessageBox.Show(My.Application.Info.ProductName & " could not open the license agreement - the file was not found.", "File Not Found", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub btnUserTemplates_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnUserTemplates.ItemClick
        Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod().Name, Name)
        ShowUserTemplates()
    End Sub

#End Region

#Region "Options"

    Private Sub btnOptionsSettings_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnOptionsSettings.ItemClick
        Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod().Name, Name)
        Using dialog As New dlgOptions
            dialog.ShowDialog()
        End Using
        ' The dialog may have changed the stored skin name. The skin is applied to the shared
        ' look-and-feel only when it differs from the one in use, so an unchanged setting causes
        ' no repaint.
        If My.Settings.MySkinName <> MainDefaultLookAndFeel.LookAndFeel.SkinName Then
            MainDefaultLookAndFeel.LookAndFeel.SkinName = My.Settings.MySkinName
        End If
    End Sub

#End Region

#Region "Maintenance"

    Private Sub btnActivate_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnActivate.ItemClick
        Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod().Name, Name)
        ShowActivationWindow()
    End Sub

    Private Sub ShowActivationWindow()
        ' The log entry records both inputs of the decision below, which helps when activation
        ' issues are reported.
        My.Application.Log.WriteEntry(String.Format("Showing activation window - license number {0} and validproduct = {1}", My.Settings.LicenseNumber, Licensing.validproduct))
        ' VB gives Or and OrElse the same precedence, so this reads as (A Or B) OrElse prompt. The
        ' "already activated" prompt appears only when a license number is set and the product is
        ' valid. Only a Yes answer reopens activation. No or Cancel does nothing.
        If (My.Settings.LicenseNumber = 0) Or (Not Licensing.validproduct) OrElse (XtraMessageBox.Show(My.Application.Info.ProductName & " is already activated. Do you want to activate again (e.g., with a new license number)?", "Activation Not Needed", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes) Then
            Using dialog As New dlgActivate
                dialog.ShowDialog()
                ' The status bar is refreshed while the dialog is still in scope, right after it
                ' closes, so a new activation state shows at once.
                Me.RefreshStatusBar()
            End Using
        End If
    End Sub


    Private Sub btnReinstallAllDocs_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnReinstallAllDocs.ItemClick
        Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod().Name, Name)
        ReinstallAllDocuments()
    End Sub


    Private Sub btnRemoteSupport_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRemoteSupport.ItemClick
        Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod().Name, Name)
        ' The URL is opened by the shell's default browser. A Win32Exception, such as no
        ' registered browser, is reported with its message, and other exceptions are rethrown.
        Try
            System.Diagnostics.Process.Start("https://fastsupport.gotoassist.com")
        Catch ex As Win32Exception
            XtraMessageBox.Show("BranoBex could not open the URL: https://fastsupport.gotoassist.com due to the following error:" & vbNewLine & ex.Message, "Error Opening URL", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Private Sub btnRepairDatabase_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRepairDatabase.ItemClick
        Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod().Name, Name)
        Try
            ' CheckDatabase signals a problem by throwing, so the success message is reached only
            ' if it returns normally.
            TL2Database.CheckDatabase()
            XtraMessageBox.Show(My.Application.Info.ProductName & " database repaired and verified!", "Repair/Verify Complete", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            ' The exception text is shown as a warning rather than rethrown, so a failed check
            ' leaves the application running.
            XtraMessageBox.Show(My.Application.Info.ProductName & " detected a problem with your database file: " & ex.Message & vbNewLine & vbNewLine & "Your database file may need to be updated or repaired.", "Problem Checking/Repairing Database", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub btnRestoreBranoBex_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRestoreBranoBex.ItemClick
        Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod().Name, Name)
        RestoreBranoBex()
    End Sub

    Private Sub btnStatus_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStatus.ItemClick
        Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod().Name, Name)
        Using dialog As New dlgDBInfo
            dialog.ShowDialog()
        End Using
    End Sub

    Private Sub btnUpdateOptions_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnUpdateOptions.ItemClick
        Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod().Name, Name)
        Using dialog As New dlgUpdateOptions
            ' The main form is passed as owner so the dialog stays centred over it and above it.
            dialog.ShowDialog(Me)
        End Using
    End Sub

    Private Sub btnWelcomeWizard_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnWelcomeWizard.ItemClick
        Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod().Name, Name)
        ShowWelcomeWizard()
    End Sub

    Private Sub btnWhatsNew_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnWhatsNew.ItemClick
        Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod().Name, Name)
        Dim filePath As String = Path.Combine(My.Settings.ProgramPath, "update-readme.rtf")
        If My.Computer.FileSystem.FileExists(filePath) Then
            Dim newText As New frmText
            newText.MdiParent = Me
            ' The file is assigned to Rtf, so it must contain valid RTF markup or the rich text
            ' box rejects it.
            newText.rtxtText.Rtf = My.Computer.FileSystem.ReadAllText(filePath)
            newText.Text = "What's New"
            newText.Show()
        Else
            XtraMessageBox.Show("The 'What's New' file (update-readme.rtf) could not be found.", "File Not Found", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub btnWorkOffline_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnWorkOffline.ItemClick
        ' Offline work is possible only when the program uses a network database. Otherwise the
        ' handler stops before anything is closed.
        If Not My.Settings.tlNetwork Then
            XtraMessageBox.Show(My.Application.Info.ProductName & " is not connected to a network database, so it is not possible to work offline. To enable this feature, you must first be connected to a network. Use the 'File' menu and choose 'Configure for Network' if you want to be able to undock from a network database.", "Can't Work Offline when Not Networked", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim casesToCheckOut As New List(Of TLCase)
        Dim allCases As New ArrayList
        ' All cases are loaded so that their count can be passed to the progress dialog, whichever
        ' path picks the cases to sync.
        allCases = TLCase.GetCases(True, "")
        Dim allCaseCount As Integer = allCases.Count
        ' When not yet offline, the user picks the cases to check out, and Cancel ends the handler
        ' with nothing changed. When already offline, this acts as going back online, and the
        ' cases already marked available_offline are the ones synced.
        If My.Settings.WorkOffline = False Then
            Using dialog As New dlgChooseCases
                If dialog.ShowDialog() = DialogResult.OK Then
                    casesToCheckOut = dialog.selectedCases
                Else
                    Exit Sub
                End If
            End Using
        Else
            For Each currentCase As TLCase In allCases
                If currentCase.available_offline Then casesToCheckOut.Add(currentCase)
            Next
        End If
        Dim caseFolders As New Dictionary(Of Long, String)
        For Each currentCase As TLCase In casesToCheckOut
            ' Only cases whose custom1 holds more than one character get a custom folder entry,
            ' keyed by case index. Dictionary.Add throws if two selected cases share an index.
            If currentCase.custom1.Length > 1 Then
                caseFolders.Add(currentCase.index, currentCase.custom1)
            End If
        Next
        ' Every MDI child is closed before the database is force-closed, so no open form is left
        ' working against a closed database while the progress dialog runs.
        For Each childForm As Form In Me.MdiChildren
            childForm.Close()
        Next
        TL2Database.ForceCloseDatabase()
        Using dialog As New dlgOfflineProgress
            dialog.customCaseFolders = caseFolders
            dialog.casesToSync = casesToCheckOut
            dialog.totalCaseCount = allCaseCount
            dialog.ShowDialog(Me)
        End Using
        Try
            ' The database is reopened from the stored setting, which the progress dialog may have
            ' pointed at a different file. On failure it is force-closed again, leaving the
            ' program with no database open.
            TL2Database.OpenDatabase(My.Settings.databaseFileName)
        Catch ex As Exception
            XtraMessageBox.Show(My.Application.Info.ProductName & " could not open the database file:" & vbNewLine &
                My.Settings.databaseFileName & vbNewLine &
                "The problem was: " & ex.Message, "Error Opening Database", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TL2Database.ForceCloseDatabase()
        End Try
        MenuStatusUpdate()
        RefreshStatusBar()
        ' The navigation form is shown only when the reopen succeeded. After a failure the
        ' refreshed menus and status bar show the closed state.
        If TL2Database.DatabaseReady Then
            Dim newNav As New frmNav
            newNav.MdiParent = Me
            newNav.Show()
        End If
    End Sub

    Private Sub RibbonPageGroupUpdates_CaptionButtonClick(sender As System.Object, e As DevExpress.XtraBars.Ribbon.RibbonPageGroupEventArgs) Handles RibbonPageGroupUpdates.CaptionButtonClick
        Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod().Name, Name)
        ' The caption button of the Updates group opens the same dialog as the Update Options
        ' button.
        Using dialog As New dlgUpdateOptions
            dialog.ShowDialog(Me)
        End Using
    End Sub

#End Region

#End Region

#Region "Bar Button Methods"

    Private Sub btnOpenDatabase_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnOpenDatabase.ItemClick
        Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod().Name, Name)
        Using fdOpen As New XtraOpenFileDialog
            fdOpen.Title = "Open BranoBex Database"
            Try
                ' If the Documents folder can't be resolved, the dialog starts on the Desktop. Any
                ' other error is rethrown.
                fdOpen.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            Catch ex As DirectoryNotFoundException
                fdOpen.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop
            Catch ex As Exception
                Throw
            End Try
            fdOpen.Filter = "BranoBex Database (branobex.mdb)|branobex.mdb"
            fdOpen.Multiselect = False
            fdOpen.CheckFileExists = True
            fdOpen.CheckPathExists = True
            If fdOpen.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Dim fi As IO.FileInfo = My.Computer.FileSystem.GetFileInfo(fdOpen.FileName)
                ' The filter only suggests file names, and the user can still type another name.
                ' FileInfo.Extension includes the dot, so "branobex.MDB" passes as ".MDB" while
                ' "notes.txt" is rejected before anything is closed.
                If Not fi.Extension.EndsWith("mdb", StringComparison.CurrentCultureIgnoreCase) Then
                    XtraMessageBox.Show("The file '" & fi.Name & "' is not a BranoBex Database file and cannot be opened.", "Invalid File Format", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    ' close any open child windows
                    For Each changingForm As Form In Me.MdiChildren
                        ' Child windows are closed before any switch is attempted. If a later step
                        ' exits early, the current database stays open, but its windows are gone.
                        changingForm.Close()
                    Next

                    ' Save previous location properties in case we need to put them back
                    Dim initialDatabase As String = fi.FullName
                    ' A database's cases folder is expected to be a "Cases" folder beside the .mdb
                    ' file. The current settings are kept so the old database and folder can be
                    ' restored if the new one fails.
                    Dim initialCases As String = IO.Path.Combine(fi.Directory.FullName, "Cases")
                    Dim originalDatabase As String = My.Settings.databaseFileName
                    Dim originalCases As String = My.Settings.CasesPath

                    ' Check for cases folder, create it if necessary
                    If Not My.Computer.FileSystem.DirectoryExists(initialCases) Then
                        Try
                            My.Computer.FileSystem.CreateDirectory(initialCases)
                        Catch ex As Exception
                            ' The early exit comes before any setting has changed and before
                            ' OpenDatabase, so the previous database remains the active one.
                            XtraMessageBox.Show("Unable to open the database - missing 'Cases' folder could not be created at '" & initialCases & ".'", "Unable to Open Database", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End Try
                    End If

                    ' Open the database file 
                    Try
                        TL2Database.OpenDatabase(initialDatabase)
                    Catch ex As Exception
                        ' There was an error opening the selected database file, so revert back to the original file and location
                        XtraMessageBox.Show(My.Application.Info.ProductName & " could not open the database file:" & vbNewLine &
                                            initialDatabase & vbNewLine &
                                            "The problem was: " & ex.Message, "Error Opening Database", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        ' On failure, the previous database is reopened, and both local paths are
                        ' reset to the previous values. The settings saved below are then the old
                        ' ones again, which keeps the settings in step with the open database.
                        TL2Database.OpenDatabase(originalDatabase)
                        initialDatabase = originalDatabase
                        initialCases = originalCases
                    End Try
                    ' save new location info in settings
                    My.Settings.databaseFileName = initialDatabase
                    My.Settings.CasesPath = initialCases
                    ' Each path is written twice: to My.Settings and through
                    ' Utilities.SaveOldSetting.
                    Utilities.SaveOldSetting("databaseFileName", My.Settings.databaseFileName)
                    Utilities.SaveOldSetting("CasesPath", My.Settings.CasesPath)

                    ' add database to MRU list
                    AddToMRUList(My.Settings.databaseFileName)

                    ' refresh Status Bar and MainMenu info
                    RefreshStatusBar()
                    MenuStatusUpdate()

                    'Check Database Version
                    If TL2Database.DatabaseReady Then
                        Dim databaseVersion As New Version(1, 0, 0, 0)
                        Dim appVersion As New Version(1, 0, 0, 1)
                        databaseVersion = TL2Database.GetDatabaseVersion()
                        Try
                            ' The version is read before the check runs. A check failure is only a
                            ' warning, so the version comparison and the navigation form still
                            ' follow.
                            TL2Database.CheckDatabase()
                        Catch ex As Exception
                            XtraMessageBox.Show(My.Application.Info.ProductName & " detected a problem with your database file: " & ex.Message & vbNewLine & vbNewLine & "Your database file may need to be updated or repaired.", "Problem Checking/Repairing Database", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End Try
                        If databaseVersion < appVersion Then

                            Using dialog As New dlgDatabaseUpdate
                                ' If the user cancels, the version is not stamped, so the dialog
                                ' appears again the next time this database is opened.
                                If dialog.ShowDialog = DialogResult.OK Then
                                    TL2Database.SetDatabaseVersion(appVersion)
                                End If
                            End Using
                        End If

                        Try
                            ' Display the navigation form
                            Dim newNav As New frmNav
                            newNav.MdiParent = Me
                            newNav.Show()
                        Catch ex As Exception
                            ' there was an error showing the navigator form, so revert to the previous location
                            My.Settings.databaseFileName = originalDatabase
                            My.Settings.CasesPath = originalCases
                            Utilities.SaveOldSetting("databaseFileName", My.Settings.databaseFileName)
                            Utilities.SaveOldSetting("CasesPath", My.Settings.CasesPath)
                            ' If the navigation form can't be shown, both the settings and the
                            ' open database go back to the previous values, and a navigation form
                            ' for that database is shown instead.
                            TL2Database.OpenDatabase(originalDatabase)

                            Dim originalNav As New frmNav
                            originalNav.MdiParent = Me
                            originalNav.Show()
                        End Try
                    End If

                End If
            End If
        End Using

    End Sub

    Private Sub btnManageParties_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnManageParties.ItemClick
        Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod().Name, Name)
        ShowManageParties()
    End Sub

    Private Sub ShowManageParties()
        ' The placeholder form is only replaced. It is never shown when an existing frmParties is
        ' found, because the handler exits before Show.
        Dim showingForm As New Form
        Dim formFound As Boolean = False
        For Each childForm As Form In Me.MdiChildren
            ' The loop doesn't stop at the first match, so if several frmParties windows are open,
            ' the last one in MdiChildren is the one brought forward.
            If TypeOf childForm Is frmParties Then
                showingForm = childForm
                formFound = True
            End If
        Next
        If formFound Then
            showingForm.BringToFront()
            Exit Sub
        End If
        showingForm = New frmParties
        showingForm.MdiParent = Me
        showingForm.Show()
    End Sub

#End Region


#Region "Activation"

    Private Sub tmrLicenseCheck_Tick(sender As Object, e As EventArgs) Handles tmrLicenseCheck.Tick
        ' Once the product is valid, checks slow to a 5,400,000 ms (90 minute) interval. A longer
        ' interval already set is left as it is.
        If Licensing.validproduct Then
            If tmrLicenseCheck.Interval < 5400000 Then tmrLicenseCheck.Interval = 5400000
        Else
            ' When the product is not valid, a background validation starts unless one is already
            ' running. Its result arrives through the ValidationComplete event.
            If Not Licensing.validationWorker.IsBusy Then
                AddHandler Licensing.ValidationComplete, AddressOf ValidationComplete
                Licensing.validationWorker.RunWorkerAsync()
            End If
        End If
    End Sub

    Private Sub ValidationComplete(validationResults As Licensing.ValidationResult)
        Select Case validationResults
            Case Licensing.ValidationResult.Valid
                My.Application.Log.WriteEntry("License validated!")
            Case Licensing.ValidationResult.Revalidated
                myAlertControl.Show(Me,
                                    "License Validated",
                                    "Your license has been successfully validated. You may now use " & My.Application.Info.ProductName & " normally.",
                                    My.Resources.password_32)
            Case Licensing.ValidationResult.Invalid
                ' The retry count is saved after each attempt, so the limit holds across restarts.
                ' With MaxActivationRetries at 3, counts 0, 1 and 2 each start one retry. At 3 the
                ' user is alerted instead. The count rises only when a retry actually starts, not
                ' when the worker is busy.
                If My.Settings.ActivationRetryCount < My.Settings.MaxActivationRetries Then
                    If Not Licensing.activationWorker.IsBusy Then
                        AddHandler Licensing.ActivationComplete, New Licensing.ActivationCompleteEventHandler(AddressOf ActivationRetryCompleted)
                        Licensing.activationWorker.RunWorkerAsync(My.Settings.LicenseNumber)
                        My.Settings.ActivationRetryCount += 1
                        My.Settings.Save()
                    End If
                Else
                    myAlertControl.Show(Me,
                                        "License Problem",
                                        "Your license could not be validated. Certain functions will be unavailable until your license is validated or a new license number is entered.",
                                        My.Resources.agt_update_critical)
                    ' After the retries are used up, the timer runs every 600,000 ms (10 minutes),
                    ' and each tick starts a new validation.
                    tmrLicenseCheck.Enabled = True
                    tmrLicenseCheck.Interval = 600000
                End If
        End Select
        ' The status bar is refreshed for every result, including results with no matching Case.
        RefreshStatusBar()
    End Sub

    ''' <summary>
    ''' Handles the outcome of an automatic re-activation started from ValidationComplete, using the
    ''' saved license number.
    ''' </summary>
    Private Sub ActivationRetryCompleted(activationResults As Licensing.ActivationResult)
        My.Application.Log.WriteEntry("License activation retried")
        Select Case activationResults
            Case Licensing.ActivationResult.Denied
                myAlertControl.Show(Me,
                                    "License Problem",
                                    "Your license could not be validated. Certain functions will be unavailable until your license is validated or a new license number is entered.",
                                    My.Resources.agt_update_critical)
                ' Denied, Failure and any other non-success result all alert the user and set the
                ' timer to 10 minutes. On later ticks, validation is tried again until the product
                ' becomes valid.
                tmrLicenseCheck.Enabled = True
                tmrLicenseCheck.Interval = 600000
            Case Licensing.ActivationResult.Failure
                myAlertControl.Show(Me,
                                    "License Problem",
                                    "Your license could not be validated. Certain functions will be unavailable until your license is validated or a new license number is entered.",
                                    My.Resources.agt_update_critical)
                tmrLicenseCheck.Enabled = True
                tmrLicenseCheck.Interval = 600000
            ' On success, the timer is left unchanged. Its next tick sees a valid product and
            ' raises the interval to 90 minutes.
            Case Licensing.ActivationResult.Success
                My.Application.Log.WriteEntry("Success! License reactivated automatically.")
                myAlertControl.Show(Me,
                                    "License Validated",
                                    "Your license has been successfully validated. You may now use " & My.Application.Info.ProductName & " normally, and you will receive updates normally.",
                                    My.Resources.password_32)
            Case Else
                ' not sure what type of failure but just alert the user
                myAlertControl.Show(Me,
                                    "License Problem",
                                    "Your license could not be validated. Certain functions will be unavailable until your license is validated or a new license number is entered.",
                                    My.Resources.agt_update_critical)
                tmrLicenseCheck.Enabled = True
                tmrLicenseCheck.Interval = 600000
        End Select
        RefreshStatusBar()
    End Sub

#End Region

    Private Sub btnMyAccount_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnMyAccount.ItemClick
        Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod().Name, Name)
        Try
            ' As with the other links, a Win32Exception from the shell is reported with its
            ' message and other exceptions are rethrown.
            System.Diagnostics.Process.Start("https://myaccount.example")
        Catch ex As Win32Exception
            XtraMessageBox.Show("BranoBex could not open the URL: http://myaccount.example" & vbNewLine &
                                "due to the following error: " & ex.Message, "Error Opening URL", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            Throw
        End Try
    End Sub

End Class
