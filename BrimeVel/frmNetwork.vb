Imports System.ComponentModel
Imports System.IO
Imports System.Reflection

Public Class frmNetwork

    Private Sub linkNetwork_Click(sender As Object, e As EventArgs) Handles linkNetwork.Click
        Call LogUXEvent(MethodInfo.GetCurrentMethod.Name, Me.Name)
        ' NetworkWizardPage1 has AllowNext = False, so this link is the only way to reach the
        ' folder page.
        NetworkWizardControl.SetNextPage()
    End Sub

    Private Sub linkStandAlone_Click(sender As Object, e As EventArgs) Handles linkStandAlone.Click
        Call LogUXEvent(MethodInfo.GetCurrentMethod.Name, Me.Name)

        ' When already stand-alone, nothing changes and the form just closes.
        If My.Settings.tlNetwork Then
            'The user has switched back to "stand-alone" mode. We need to reset all network settings.
            Dim originalCasesPath As String = My.Settings.CasesPath


            'Set default Cases folder path to Documents folder
            Try
                ' For example, MyDocuments\<Title>\Cases. The later checks fall back to
                ' CommonApplicationData\BranoBex\Cases, then ProgramPath\Cases.
                My.Settings.CasesPath = Path.Combine(Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments, My.Application.Info.Title), "Cases")
            Catch x As DirectoryNotFoundException
                'The above directory, if it exists, is in Program Files. We need
                'to set it to the Desktop path.
                My.Settings.CasesPath = Path.Combine(Path.Combine(My.Computer.FileSystem.SpecialDirectories.Desktop, My.Application.Info.Title), "Cases")
            Catch ex As Exception
                Throw
            End Try
            'First we check for files in old default location
            If Not (My.Computer.FileSystem.DirectoryExists(My.Settings.CasesPath)) Then
                'Looks like we're using the All Users location
                My.Settings.CasesPath = Path.Combine(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "BranoBex"), "Cases")
            End If
            If Not (My.Computer.FileSystem.DirectoryExists(My.Settings.CasesPath)) Then
                'Installations on Windows XP can end up in the program installation directory
                My.Settings.CasesPath = Path.Combine(My.Settings.ProgramPath, "Cases")
            End If
            If Not (My.Computer.FileSystem.DirectoryExists(My.Settings.CasesPath)) Then
                'Looks like we were unable to change the CasesPath.
                My.Settings.CasesPath = originalCasesPath
                DevExpress.XtraEditors.XtraMessageBox.Show(My.Application.Info.ProductName & " was unable to reset to the default 'Cases' folder because the folder does not exist. Perhaps BranoBex is not fully installed on this computer?" & vbCrLf & vbCrLf & "If you want to use a custom location for your " & My.Application.Info.ProductName & " cases and data, select the option 'Yes, I am using BranoBex on a network' and then simply select the custom location on your computer.", "Cases Folder Not Found", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            'Now we deal with the database file
            Dim tmpDatabaseFileName As String = My.Settings.databaseFileName
            Try
                My.Settings.databaseFileName = Path.Combine(Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments, My.Application.Info.Title), "branobex.mdb")
            Catch x As DirectoryNotFoundException
                'The above directory, if it exists, is in Program Files. We need
                'to set it to the Desktop path.
                My.Settings.databaseFileName = Path.Combine(Path.Combine(My.Computer.FileSystem.SpecialDirectories.Desktop, My.Application.Info.Title), "branobex.mdb")
            Catch ex As Exception
                Throw
            End Try


            If Not (My.Computer.FileSystem.FileExists(My.Settings.databaseFileName)) Then
                'Looks like we're using the All Users location
                My.Settings.databaseFileName = Path.Combine(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "BranoBex"), "branobex.mdb")
            End If

            'The following will fix an older bug where the database wasn't being propertly set
            'from very old installations
            If Not (My.Computer.FileSystem.FileExists(My.Settings.databaseFileName)) Then
                'Installations on Windows XP seem to sometimes end up in the program installation directory
                My.Settings.databaseFileName = Path.Combine(My.Settings.ProgramPath, "branobex.mdb")
            End If

            ' Both paths are restored, since CasesPath was already changed above. tlNetwork is
            ' still True at this point.
            If Not (My.Computer.FileSystem.FileExists(My.Settings.databaseFileName)) Then
                'Looks like we were unable to change the database file, so restore the original settings.
                My.Settings.CasesPath = originalCasesPath
                My.Settings.databaseFileName = tmpDatabaseFileName
                DevExpress.XtraEditors.XtraMessageBox.Show(My.Application.Info.ProductName & " was unable to reset to the default database file because the folder does not exist. Perhaps BranoBex is not fully installed on this computer?" & vbCrLf & vbCrLf & "If you want to use a custom location for your " & My.Application.Info.ProductName & " cases and data, select the option 'Yes, I am using BranoBex on a network' and then simply select the custom location on your computer.", "Database File Not Found", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The mode switches to stand-alone only after both the Cases folder and the database
            ' file have been found.
            My.Settings.tlNetwork = False
            My.Settings.WorkOffline = False
            My.Settings.Save()

            ' These backups run after Save so they record the values just committed.
            SaveOldSetting("CasesPath", My.Settings.CasesPath)
            SaveOldSetting("databaseFileName", My.Settings.databaseFileName)
            SaveOldSetting("isNetwork", My.Settings.tlNetwork.ToString)

        End If
        ' This closes both when nothing needed changing and after a successful reset. The failure
        ' paths exit before it and keep the form open.
        Me.Close()

    End Sub

    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        Call LogUXEvent(MethodInfo.GetCurrentMethod.Name, Me.Name)

        Dim NetworkFolder As String
        Using fbd As New FolderBrowserDialog
            fbd.Description = "Select a folder on your network for " & My.Application.Info.ProductName & ":"
            fbd.ShowNewFolderButton = True
            fbd.SelectedPath = Environment.GetFolderPath(Environment.SpecialFolder.MyComputer)
            ' Cancelling leaves txtFolder and the checkbox as they were.
            If fbd.ShowDialog() = DialogResult.Cancel Then
                Exit Sub
            Else
                NetworkFolder = fbd.SelectedPath
            End If
        End Using

        Dim ExistingFilePath As String
        ExistingFilePath = IO.Path.Combine(NetworkFolder, "branobex.mdb")

        ' If no database is in the folder, the copy box is shown and pre-checked. If one is found,
        ' it is hidden and unchecked so Finish won't copy over the existing data.
        If Not My.Computer.FileSystem.FileExists(ExistingFilePath) Then
            'No branobex data found in selected folder
            chkCopyFiles.Visible = True
            chkCopyFiles.Checked = True
            tipError.ToolTipIcon = ToolTipIcon.Info
            tipError.ToolTipTitle = "No BranoBex Data Found"
            tipError.Show("No BranoBex data was found in the selected folder. If you want to copy your" & vbCrLf &
                          "existing files from your computer to this folder, check this box. Otherwise," & vbCrLf &
                          "choose a different folder that contains BranoBex data.", chkCopyFiles, 1)
            ' The balloon is shown twice, first for 1 ms and then for 15 seconds. Keep that order,
            ' because the second call sets how long the user sees it.
            tipError.Show("No BranoBex data was found in the selected folder. If you want to copy your" & vbCrLf &
                          "existing files from your computer to this folder, check this box. Otherwise," & vbCrLf &
                          "choose a different folder that contains BranoBex data.", chkCopyFiles, 15000)
        Else
            chkCopyFiles.Visible = False
            chkCopyFiles.Checked = False
        End If
        txtFolder.Text = NetworkFolder
    End Sub

    Private Sub NetworkWizardControl_FinishClick(sender As Object, e As CancelEventArgs) Handles NetworkWizardControl.FinishClick
        Call LogUXEvent(MethodInfo.GetCurrentMethod.Name, Me.Name)

        'Check we actually have a filename
        If txtFolder.Text.Length = 0 Then
            'Error - No folder selected
            tipError.ToolTipIcon = ToolTipIcon.Warning
            tipError.ToolTipTitle = "Folder Required"
            tipError.Show("You must select a folder before you can finish.", txtFolder, 1)
            tipError.Show("You must select a folder before you can finish.", txtFolder, 5000)
            ' Cancelling FinishClick keeps the wizard open on this page.
            e.Cancel = True
            Exit Sub
        End If

        'Check the directory exists
        If My.Computer.FileSystem.DirectoryExists(txtFolder.Text) = False Then
            'Error - Directory doesn't exist
            tipError.ToolTipIcon = ToolTipIcon.Warning
            tipError.ToolTipTitle = "Folder Does Not Exist"
            tipError.Show("The folder you selected does not exist or could not be accessed.", txtFolder, 1)
            tipError.Show("The folder you selected does not exist or could not be accessed.", txtFolder, 5000)
            e.Cancel = True
            Exit Sub
        End If

        ' For example, the folder X:\Data gives X:\Data\branobex.mdb and X:\Data\Cases.
        Dim FinalDatabaseFilePath As String
        FinalDatabaseFilePath = Path.Combine(txtFolder.Text, "branobex.mdb")
        Dim FinalCasesPath As String
        FinalCasesPath = Path.Combine(txtFolder.Text, "Cases")

        'Check the file exists
        If My.Computer.FileSystem.FileExists(FinalDatabaseFilePath) = False Then
            'If user wants to copy, do it now - otherwise abort the wizard now, before we Write the settings to the Registry
            If chkCopyFiles.Checked Then
                ' UICancelOption.ThrowException turns a user cancel into an exception, so
                ' cancelling and failing both end here and leave the settings unchanged. A
                ' database copied earlier stays in the folder, so a retry skips this copy.
                Try
                    'Copy the database file
                    FileIO.FileSystem.CopyFile(My.Settings.databaseFileName, FinalDatabaseFilePath, FileIO.UIOption.AllDialogs, FileIO.UICancelOption.ThrowException)
                Catch ex As Exception
                    DevExpress.XtraEditors.XtraMessageBox.Show("Copying the database to your selected network location has been canceled. Your settings have not been changed.", "Copy Canceled", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    e.Cancel = True
                    Exit Sub
                End Try
            Else
                'Error - File doesn't exist, and they didn't tick box to copy files
                tipError.ToolTipIcon = ToolTipIcon.Info
                tipError.ToolTipTitle = "No BranoBex Data Found"
                tipError.Show("The folder you selected contains no BranoBex data." & vbCrLf &
                              "If you want to copy your existing files to this folder, check" & vbCrLf &
                              "this checkbox. Otherwise, choose a different folder that contains" & vbCrLf &
                              "BranoBex data.", chkCopyFiles, 1)
                ' Same two-step balloon as in btnBrowse_Click. The second call sets the 15-second
                ' display.
                tipError.Show("The folder you selected contains no BranoBex data." & vbCrLf &
                              "If you want to copy your existing files to this folder, check" & vbCrLf &
                              "this checkbox. Otherwise, choose a different folder that contains" & vbCrLf &
                              "BranoBex data.", chkCopyFiles, 15000)
                e.Cancel = True
                Exit Sub
            End If
        End If

        'Check the sub directory exists. If it doesn't, copy or create it
        If My.Computer.FileSystem.DirectoryExists(FinalCasesPath) = False Then
            'first check if they want to copy everything, or just create an empty folder
            If chkCopyFiles.Checked Then
                ' Only a missing Cases folder is copied. An existing one is used as it is, even
                ' when the box is checked.
                Try
                    'Copy the Cases folder
                    My.Computer.FileSystem.CopyDirectory(My.Settings.CasesPath, FinalCasesPath, FileIO.UIOption.AllDialogs, FileIO.UICancelOption.ThrowException)
                Catch ex As Exception
                    DevExpress.XtraEditors.XtraMessageBox.Show("Copying the database to your selected network location has been canceled. Your settings have not been changed.", "Copy Canceled", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    e.Cancel = True
                    Exit Sub
                End Try
            Else
                'Just create a blank subfolder
                My.Computer.FileSystem.CreateDirectory(FinalCasesPath)
            End If
        End If


        ' This runs whether or not copying was chosen, so a freshly created empty Cases folder
        ' still gets the letterhead from the current Cases folder. It never overwrites an existing
        ' one.
        If My.Computer.FileSystem.FileExists(Path.Combine(FinalCasesPath, "Letterhead.doc")) = False And My.Computer.FileSystem.FileExists(Path.Combine(My.Settings.CasesPath, "Letterhead.doc")) Then
            'Copy Letterhead into the new folder
            My.Computer.FileSystem.CopyFile(Path.Combine(My.Settings.CasesPath, "Letterhead.doc"), Path.Combine(FinalCasesPath, "Letterhead.doc"), False)
        End If

        'Save the basic settings required for networking
        My.Settings.databaseFileName = FinalDatabaseFilePath
        ' Settings are written only after every copy above has succeeded, so any earlier Exit Sub
        ' leaves the old configuration in place.
        My.Settings.CasesPath = FinalCasesPath
        My.Settings.tlNetwork = True
        My.Settings.WorkOffline = False
        ' NetworkPath is saved so that frmNetwork_Load can prefill txtFolder the next time the
        ' wizard opens.
        My.Settings.NetworkPath = txtFolder.Text
        My.Settings.Save()

        SaveOldSetting("databaseFileName", My.Settings.databaseFileName)
        SaveOldSetting("CasesPath", My.Settings.CasesPath)
        SaveOldSetting("isNetwork", My.Settings.tlNetwork.ToString)    'Make sure this happens after all other settings are backed up or it will be overwritten

        Me.Close()
    End Sub

    Private Sub frmNetwork_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        myHelpProvider.HelpNamespace = IO.Path.Combine(My.Settings.ProgramPath, "BranoBex.chm")

        txtFolder.Text = My.Settings.NetworkPath
    End Sub

End Class
