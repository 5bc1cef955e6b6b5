Imports System.IO
Imports System.ComponentModel
Imports System.Collections.Specialized
Imports DevExpress.XtraBars
Imports DevExpress.XtraWizard
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports System.Security.Permissions
Imports Microsoft.Win32
Imports BranoBexDB

''' <summary>
''' Runs a wizard that checks for, downloads and installs updates by driving three background
''' workers shared through UpdateUtils, whose completion and progress handlers are attached when the
''' form is shown and detached when it closes. On Shown it builds a check-style popup menu of
''' document groups, each one down unless its name is in the IgnoreAOPs setting, then starts the
''' process through UpdateUtils.StartUpdateProcess. The check worker's result fills lstUpdates, and
''' the myNewFiles list tracks the checked entries. Entering the download page passes myNewFiles to
''' DoUpdateWorker, whose completion logs the files to a history file and advances the page. On the
''' finish page a non-empty newUpdateURL switches Finish to launching a setup program.
''' </summary>
Friend Class frmUpdate

    ''' <summary>
    ''' Holds the values of the checked update entries. The check worker's result replaces it, and
    ''' it is then passed to DoUpdateWorker, written to the history file and handed to frmUpdated,
    ''' so checkbox handlers must keep it in step with lstUpdates.
    ''' </summary>
    Dim myNewFiles As ArrayList = New ArrayList()

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' CancelAsync only sets CancellationPending, so each worker must notice the flag and stop by
    ''' itself; the form closes without waiting for them.
    ''' </summary>
    Private Sub CancelUpdate()
        ' Workers that are idle or already asked to cancel are skipped.
        If UpdateUtils.SubscriptionWorker.IsBusy And Not UpdateUtils.SubscriptionWorker.CancellationPending Then
            UpdateUtils.SubscriptionWorker.CancelAsync()
        End If
        If UpdateUtils.UpdateCheckWorker.IsBusy And Not UpdateUtils.UpdateCheckWorker.CancellationPending Then
            UpdateUtils.UpdateCheckWorker.CancelAsync()
        End If
        If UpdateUtils.DoUpdateWorker.IsBusy And Not UpdateUtils.DoUpdateWorker.CancellationPending Then
            UpdateUtils.DoUpdateWorker.CancelAsync()
        End If
        Me.Close()
    End Sub


    ' By default the cancel button will cause the wizard control to be closed, so we'll capture that with this procedure and cancel any background updates from running, and then close down completely
    Private Sub UpdateWizardControl_CancelClick(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles UpdateWizardControl.CancelClick
        CancelUpdate()
    End Sub

    Private Sub UpdateWizardControl_FinishClick(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles UpdateWizardControl.FinishClick
        ' A non-empty newUpdateURL is the same test the finish page uses to relabel this button
        ' 'Install Update'; otherwise Finish just closes the form.
        If UpdateUtils.newUpdateURL.Length > 0 Then
            ' The waiting flag set on the finish page is cleared and saved before launch, because
            ' Application.Exit follows and no later save would happen.
            My.Settings.UpdateWaiting = False
            My.Settings.Save()
            Dim appUpdatePath As String = Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "branobex_update.exe")
            ' If the setup file is absent, nothing is launched and execution falls through to
            ' Me.Close, with the waiting flag already cleared.
            If My.Computer.FileSystem.FileExists(appUpdatePath) Then
                Try
                    Process.Start(appUpdatePath)
                Catch ex As Exception
                    DevExpress.XtraEditors.XtraMessageBox.Show("BranoBex was unable to launch the update setup because of this error:" & vbCrLf & "'" & ex.Message & "'" & vbCrLf & vbCrLf & "Please try checking for and installing updates again later.", "Error Launching Update Setup", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Me.Close()
                    ' Exit Sub skips the Close at the end of the handler, since the form was just
                    ' closed above.
                    Exit Sub
                End Try
                ' Success ends the whole application, not only this form, once the setup process
                ' has been started.
                System.Windows.Forms.Application.Exit()
            End If
        End If
        Me.Close()
    End Sub

    Private Sub UpdateWizardControl_SelectedPageChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraWizard.WizardPageChangedEventArgs) Handles UpdateWizardControl.SelectedPageChanged
        ' A null PrevPage marks the wizard's first page selection, which starts no work; pages are
        ' told apart by comparing Name.
        If e.PrevPage IsNot Nothing Then
            If DirectCast(e, WizardPageEventArgs).Page.Name = UpdateCheckPage.Name Then
                'Update check page
                If Not UpdateUtils.SubscriptionWorker.IsBusy AndAlso Not UpdateUtils.UpdateCheckWorker.IsBusy Then
                    ' RunWorkerAsync throws while a worker is busy, so re-entering this page
                    ' during a running subscription or check starts nothing new.
                    UpdateUtils.UpdateCheckWorker.RunWorkerAsync()
                End If
            ElseIf DirectCast(e, WizardPageEventArgs).Page.Name = DoUpdatePage.Name Then
                'Download updates page
                If myNewFiles.Count > 0 AndAlso Not UpdateUtils.DoUpdateWorker.IsBusy Then
                    ' The list instance itself is the worker's argument. With nothing selected no
                    ' download starts and the page just sits.
                    UpdateUtils.DoUpdateWorker.RunWorkerAsync(myNewFiles)
                End If

            ElseIf DirectCast(e, WizardPageEventArgs).Page.Name = UpdateFinishPage.Name Then
                'Finish page
                If UpdateUtils.newUpdateURL.Length > 0 Then
                    ' The flag is saved at once so it persists even if the wizard is closed
                    ' without clicking Install; the Finish handler clears it.
                    My.Settings.UpdateWaiting = True
                    My.Settings.Save()
                    UpdateFinishPage.Text = "Update ready to be installed"
                    lblUpdateFinished.Text = "BranoBex has finished downloading your updates. Now you must install the update. When you click 'Install Update,' the installation will begin."
                    UpdateWizardControl.FinishText = "Install Update"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Attached to each group item in frmUpdate_Shown. A check-style item has already toggled Down
    ''' by the time this runs, so Down is the new state: up adds the group name to IgnoreAOPs, down
    ''' removes it.
    ''' </summary>
    Private Sub GroupPopupMenuItem_Click(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        If TypeOf e.Item.Tag Is AOPInfo Then
            Dim groupInfo As AOPInfo = DirectCast(e.Item.Tag, AOPInfo)
            If Not DirectCast(e.Item, DevExpress.XtraBars.BarButtonItem).Down Then
                My.Settings.IgnoreAOPs.Add(groupInfo.FullAOPName)
            Else
                My.Settings.IgnoreAOPs.Remove(groupInfo.FullAOPName)
            End If
            'Find all updates for this group and either check them or uncheck them based on the new status of the popup menu item
            For i As Integer = 0 To lstUpdates.Items.Count - 1
                ' A list entry belongs to the clicked group when both its aop and state values
                ' match the group's.
                Dim docInfo As AOPInfo = UpdateUtils.GetDocumentAOPInfo(CStr(lstUpdates.Items(i).Value))
                If docInfo.aop = groupInfo.aop And docInfo.state = groupInfo.state Then
                    If DirectCast(e.Item, DevExpress.XtraBars.BarButtonItem).Down Then
                        'Check the item
                        lstUpdates.Items(i).CheckState = CheckState.Checked
                    Else
                        'Uncheck the item
                        lstUpdates.Items(i).CheckState = CheckState.Unchecked
                    End If
                End If
            Next
        End If
    End Sub

    Private Sub btnSelectAll_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSelectAll.ItemClick
        ' Selecting all means ignoring no group.
        My.Settings.IgnoreAOPs.Clear()

        'Check all the groups in the popup list
        For Each item As DevExpress.XtraBars.BarButtonItemLink In GroupPopupMenu.ItemLinks
            DirectCast(item.Item, DevExpress.XtraBars.BarButtonItem).Down = True
        Next

        'Check all items in the update list
        myNewFiles.Clear()
        For i As Integer = 0 To lstUpdates.Items.Count - 1
            lstUpdates.Items(i).CheckState = CheckState.Checked
            If Not myNewFiles.Contains(lstUpdates.Items(i).Value) Then
                myNewFiles.Add(lstUpdates.Items(i).Value)
            End If
        Next

        'Make sure the group popups are checked again because the previous code to check updates changes the group parent items check status
        For Each item As DevExpress.XtraBars.BarButtonItemLink In GroupPopupMenu.ItemLinks
            DirectCast(item.Item, DevExpress.XtraBars.BarButtonItem).Down = True
        Next
    End Sub

    Private Sub btnUnselectAll_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnUnselectAll.ItemClick
        'Uncheck all items in the update list
        myNewFiles.Clear()
        For i As Integer = 0 To lstUpdates.Items.Count - 1
            lstUpdates.Items(i).CheckState = CheckState.Unchecked
        Next

        'Uncheck all the groups in the popup list
        For Each item As DevExpress.XtraBars.BarButtonItemLink In GroupPopupMenu.ItemLinks
            DirectCast(item.Item, DevExpress.XtraBars.BarButtonItem).Down = False
        Next

        ' Nothing is checked any more, so Next stays disabled.
        UpdatesPage.AllowNext = False

    End Sub

    Private Sub lstUpdates_ItemCheck(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ItemCheckEventArgs) Handles lstUpdates.ItemCheck
        ' Next is allowed only while at least one entry in the list is checked.
        UpdatesPage.AllowNext = anyUpdatesChecked()

        If e.State = CheckState.Checked Then
            ' The Contains test keeps values unique. ArrayList.Remove on a value that is not
            ' present does nothing, so unchecking is safe to repeat.
            If Not myNewFiles.Contains(lstUpdates.Items(e.Index).Value) Then
                myNewFiles.Add(lstUpdates.Items(e.Index).Value)
            End If
        Else
            myNewFiles.Remove(lstUpdates.Items(e.Index).Value)
        End If

    End Sub

    ''' <summary>
    ''' Stops at the first checked entry. An empty list returns False.
    ''' </summary>
    Private Function anyUpdatesChecked() As Boolean
        For Each item As DevExpress.XtraEditors.Controls.CheckedListBoxItem In lstUpdates.Items
            If item.CheckState = CheckState.Checked Then
                Return True
            End If
        Next
        Return False
    End Function

    Private Sub lnkViewUpdated_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkViewUpdated.Click
        ' A non-empty selection opens frmUpdated with the list in its Tag. An empty one, such as
        ' after a check that found nothing, opens the cumulative history file through its file
        ' association instead.
        If myNewFiles.Count > 0 Then
            'We are supposed to show the files we just updated
            Using frm As New frmUpdated()
                frm.Tag = myNewFiles
                frm.ShowDialog(Me)
            End Using
        Else
            'We should only show the complete history of all updates
            Dim appHistoryPath As String = Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, My.Settings.UpdateHistoryFileName)
            If My.Computer.FileSystem.FileExists(appHistoryPath) Then
                'Launch the file to view the history
                Process.Start(appHistoryPath)
            Else
                XtraMessageBox.Show("There is no history of files updated prior to today." & vbCrLf & vbCrLf & "BranoBex Update only started keeping a history of updated files" & vbCrLf & "starting with version 2.72, so any updates prior to that would" & vbCrLf & "not be recorded.", "No Update history", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The workers live in UpdateUtils and outlive this form, so without removing these handlers a
    ''' later run would call into a closed form.
    ''' </summary>
    Private Sub frmUpdate_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'Remove the BGWs
        RemoveHandler UpdateUtils.UpdateCheckWorker.RunWorkerCompleted, AddressOf UpdateCheckWorker_RunWorkerCompleted
        RemoveHandler UpdateUtils.DoUpdateWorker.RunWorkerCompleted, AddressOf DoUpdateWorker_RunWorkerCompleted
        RemoveHandler UpdateUtils.DoUpdateWorker.ProgressChanged, AddressOf DoUpdateWorker_ProgressChanged
    End Sub

    Private Sub frmUpdate_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' When the setting is null it is replaced with a new empty collection so later handlers
        ' can Add and Contains on it, while this method keeps using its own empty local list.
        Dim ignoreAOPList As StringCollection = New StringCollection
        If My.Settings.IgnoreAOPs IsNot Nothing Then
            ignoreAOPList = My.Settings.IgnoreAOPs
        Else
            My.Settings.IgnoreAOPs = New StringCollection
        End If

        'enumerate the document types, add items to the groups selection and check them if they are not in the ignore settings
        If TL2Database.DatabaseReady Then
            UpdateUtils.myAOPs = DocumentsDB.GetInstalledAOPObjects()
        End If

        For Each aop As AOPInfo In UpdateUtils.myAOPs
            Dim item As New DevExpress.XtraBars.BarButtonItem
            item.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
            item.Tag = aop
            item.Caption = aop.FullAOPName
            If Not ignoreAOPList.Contains(aop.FullAOPName) Then
                item.Down = True
            End If
            AddHandler item.ItemClick, AddressOf GroupPopupMenuItem_Click
            ' Each group gets a check-style item tagged with its AOPInfo, which
            ' GroupPopupMenuItem_Click reads back to match list entries.
            GroupPopupMenu.AddItem(item)
        Next

        ' Handlers are attached only after the menu exists, and just before the process starts, so
        ' completions reach this form.
        AddHandler UpdateUtils.UpdateCheckWorker.RunWorkerCompleted, AddressOf UpdateCheckWorker_RunWorkerCompleted
        AddHandler UpdateUtils.DoUpdateWorker.RunWorkerCompleted, AddressOf DoUpdateWorker_RunWorkerCompleted
        AddHandler UpdateUtils.DoUpdateWorker.ProgressChanged, AddressOf DoUpdateWorker_ProgressChanged

        'Start the update process
        If UpdateUtils.StartUpdateProcess() = False Then
            Me.Close()
        End If

    End Sub


    ' ''Deal with update check background worker
    Private Sub UpdateCheckWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        ' Rethrows the worker's exception from this handler instead of ignoring it.
        If e.Error IsNot Nothing Then
            Throw e.Error
        Else
            If Not e.Cancelled Then
                If e.Result IsNot Nothing AndAlso TypeOf e.Result Is ArrayList Then
                    ' The worker's list instance becomes myNewFiles, so the removals below change
                    ' that same list. A null or non-ArrayList result leaves both myNewFiles and
                    ' lstUpdates as they were.
                    myNewFiles = DirectCast(e.Result, ArrayList)

                    lstUpdates.Items.Clear()
                    lstUpdates.Items.AddRange(myNewFiles.ToArray)

                    'Go through the list items of updates and uncheck any that are in an AOP that we are ignoring from our settings
                    For i As Integer = 0 To lstUpdates.Items.Count - 1
                        Dim item As CheckedListBoxItem = lstUpdates.Items(i)
                        Dim aopInfo As AOPInfo = UpdateUtils.GetDocumentAOPInfo(CStr(item.Value))
                        If Not My.Settings.IgnoreAOPs.Contains(aopInfo.FullAOPName) Then
                            item.CheckState = CheckState.Checked
                        Else
                            myNewFiles.Remove(item.Value)
                        End If
                    Next


                    UpdatesPage.AllowNext = anyUpdatesChecked()

                End If
                ' With entries present the wizard moves one page forward. With none it jumps
                ' straight to page index 3 and rewrites the finish label and link, and the empty
                ' myNewFiles makes that link open the history file.
                If lstUpdates.Items.Count > 0 Then
                    UpdateWizardControl.SelectedPageIndex = UpdateWizardControl.SelectedPageIndex + 1
                Else
                    UpdateWizardControl.SelectedPageIndex = 3
                    lblUpdateFinished.Text = "BranoBex is up-to-date, no new updates were needed."
                    lnkViewUpdated.Text = "To see files from previous updates, click here."
                End If
            End If
        End If
    End Sub


    ''Deal with download / install update background worker

    Private Sub DoUpdateWorker_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs)
        ' A report of 100 swaps in a marquee bar at the same bounds and hides the position bar,
        ' adding a new marquee control each time 100 arrives. Any other value, such as 45, just
        ' sets Position to 45.
        If e.ProgressPercentage = 100 Then
            'Set progress bar to marquee mode
            Dim marqProgress As New DevExpress.XtraEditors.MarqueeProgressBarControl
            marqProgress.Left = UpdateProgressBar.Left
            marqProgress.Top = UpdateProgressBar.Top
            marqProgress.Width = UpdateProgressBar.Width
            marqProgress.Height = UpdateProgressBar.Height
            marqProgress.Visible = True
            DoUpdatePage.Controls.Add(marqProgress)
            UpdateProgressBar.Visible = False
        Else
            UpdateProgressBar.Position = e.ProgressPercentage
        End If

        ' UserState is concatenated as text, so a null state leaves just "Updating: ".
        lblUpdateStatus.Text = "Updating: " & e.UserState

    End Sub

    ''' <summary>
    ''' On success it appends a timestamped block of file values to the history file in the user's
    ''' application data folder, creating the file if needed. It then advances to the finish page,
    ''' where SelectedPageChanged may relabel Finish. A cancelled run writes nothing and stays on
    ''' the page.
    ''' </summary>
    Private Sub DoUpdateWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        If e.Error IsNot Nothing Then
            Throw e.Error
        Else
            If Not e.Cancelled Then

                'We need to save the settings of files that have been updated
                Dim appHistoryPath As String = Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, My.Settings.UpdateHistoryFileName)
                Dim w As New StreamWriter(appHistoryPath, True)
                w.WriteLine("Files updated on " & Date.Now.ToString() & ":")
                ' Each value in myNewFiles is converted to String as it is written, one per line
                ' under the header.
                For Each s As String In myNewFiles
                    w.WriteLine(s)
                Next
                w.Close()

                UpdateWizardControl.SelectedPageIndex = UpdateWizardControl.SelectedPageIndex + 1

            End If
        End If
    End Sub

End Class
