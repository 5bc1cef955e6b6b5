Imports DevExpress.XtraEditors.Repository
Imports BranoBexDB
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Controls

Partial Public Class frmRIDivorce
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Do a conflict check for this specific contact
    ''' </summary>
    ''' <param name="theSSN">The Social Security/Tax ID number that should be checked for</param>
    ''' <param name="theName">The name that should be checked for</param>
    ''' <param name="thisCaseID">The CaseID of the case that is currently open</param>
    ''' <remarks>This method is needed in addition to the one in the main frmcontacts because there, the thisContact object will always be checked.  Here, the
    ''' thisContact object might not be full set up with the SSN and name it will ultimately have.</remarks>
    Private Sub DoConflictCheck(ByVal theSSN As String, ByVal theName As String, ByVal thisCaseID As Integer)
        Dim conflicts As New ArrayList
        conflicts = TL2Database.CheckForConflictsOfInterest(theSSN, theName, thisCaseID)
        ' When nothing matches, no dialog is shown.
        If conflicts.Count > 0 Then
            Using myConflicts As New dlgConflicts
                Dim dlgConflictItems As New List(Of ListViewItem)
                For Each conflict As Object In conflicts
                    ' Each entry is converted with CStr, so every item CheckForConflictsOfInterest
                    ' returns must convert to a string, or this throws.
                    Dim myConflict As String = CStr(conflict)
                    Dim thisItem As New ListViewItem
                    thisItem.Text = myConflict
                    dlgConflictItems.Add(thisItem)
                Next
                myConflicts.lstConflicts.Items.AddRange(dlgConflictItems.ToArray)
                ' Columns are sized after the items are added so that ColumnContent widths fit the
                ' entries.
                For Each column As ColumnHeader In myConflicts.lstConflicts.Columns
                    If myConflicts.lstConflicts.Items.Count = 0 Then
                        column.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
                    Else
                        column.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
                    End If
                Next
                myConflicts.lstConflicts.Sort()
                ' theName goes into the heading exactly as passed, which may be a name that hasn't
                ' been saved on the contact yet.
                myConflicts.lblHeading.Text = "These parties share the same name/SSN/taxID as " & theName
                myConflicts.ShowDialog()
            End Using
        End If
    End Sub

    Private Sub optCaseFolder_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDefaultCaseFolder.CheckedChanged, optCustomCaseFolder.CheckedChanged
        ' Both option buttons share this handler, so the label and text box are visible exactly
        ' while the custom option is checked.
        lblCustomCaseFolder.Visible = optCustomCaseFolder.Checked
        txtCustomCaseFolder.Visible = optCustomCaseFolder.Checked
    End Sub

    Private Sub txtCustomCaseFolder_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtCustomCaseFolder.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

        Using myFolderBrowser As New FolderBrowserDialog
            myFolderBrowser.Description = "Select the folder where you'd like to have BranoBex save your documents."
            ' The chosen path is used only if the dialog returns OK, the path is not empty and the
            ' folder exists. Otherwise the text keeps its previous value.
            If (myFolderBrowser.ShowDialog = DialogResult.OK) AndAlso ((myFolderBrowser.SelectedPath.Length > 0) And My.Computer.FileSystem.DirectoryExists(myFolderBrowser.SelectedPath)) Then
                txtCustomCaseFolder.Text = myFolderBrowser.SelectedPath
            End If
        End Using
    End Sub

    Private Sub frmRIDivorce_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Prompts only on a close the user started, and only until m_cancelClicked is set. Closes
        ' for any other reason, such as Windows shutdown or Application.Exit, skip every prompt
        ' and leave the case as it is.
        If e.CloseReason = CloseReason.UserClosing And Not m_cancelClicked Then
            If Me.Tag Is Nothing Then 'This is a wizard for creating a new case, not editing one.
                Dim result As DialogResult
                Using myConfirm As New dlgConfirmExit
                    result = myConfirm.ShowDialog
                End Using
                ' Only No and Yes let the form close. Any other result from the confirm dialog
                ' cancels the close and keeps the wizard open.
                If result = Windows.Forms.DialogResult.No Then
                    'make sure the case isn't actually saved.
                    Try
                        ' The new case may already be stored, so choosing No deletes it. If the
                        ' delete fails, the error is logged and shown, but the form still closes.
                        m_case.Delete()
                    Catch ex As Exception
                        My.Application.Log.WriteException(ex)
                        DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem deleting the temporarily saved information for this case:" & vbCrLf & vbCrLf & ex.Message, "Error Deleting Temporary Objects", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                    ' Setting this before leaving lets any later FormClosing on this form pass
                    ' straight through without asking again.
                    m_cancelClicked = True
                    Exit Sub
                ElseIf result = Windows.Forms.DialogResult.Yes Then
                    'keep things.
                    Try
                        ' A failed save is reported and cancels the close, so the folder step
                        ' below is skipped.
                        SaveCase()
                    Catch ex As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving your case:" & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        e.Cancel = True
                        Exit Sub
                    End Try
                    ' The default folder is created only when the default option is checked and
                    ' the case index is non-zero. A case whose index is still 0 gets no folder.
                    If optDefaultCaseFolder.Checked And m_case.index <> 0 Then
                        CreateDefaultCaseFolder()
                    End If
                Else
                    'Do nothing.
                    e.Cancel = True
                    Exit Sub
                End If
            Else 'This is a wizard for editing a case, not creating one.
                ' When editing an existing case, Yes closes without saving or deleting anything
                ' here, and No keeps the form open.
                If DevExpress.XtraEditors.XtraMessageBox.Show("Are you sure you want to exit the wizard?", "Confirm Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    'do nothing.
                Else
                    'Just leave everything open.
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If

    End Sub

End Class
