' Runs start-up and closing for a New Hampshire real estate case wizard, plus a few helper
' handlers. On load, a case passed in through the form's Tag is opened for editing together with
' its property, money records and deed. With no Tag, the new case gets its state and
' area-of-practice values instead. On a user close, the form deletes the case's temporary records,
' saves the case and may create its default folder, or cancels the close. Once m_cancelClicked is
' set, later closes skip the prompt.
Imports BranoBexDB
Imports BranoBexDB.RealEstate
Imports BranoBexDB.RealEstate.Enums
Imports BranoBexDB.RealEstate.Common
Imports System.Data.Sql
Imports DevExpress.XtraEditors
Imports BrimeVel.Vita
Imports Occuss
Imports BranoBexDB.NH
Imports System.Web
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Mask

Partial Public Class frmNHRealEstate
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Asks TL2Database for parties matching this SSN or name under the given case. Only when at
    ''' least one match comes back does it list each returned string, sorted, in a modal conflicts
    ''' dialog; with no matches nothing is shown.
    ''' </summary>
    Private Sub DoConflictCheck(ByVal theSSN As String, ByVal theName As String, thisCaseID As Integer)

        Dim conflictList As New ArrayList
        ' The ArrayList created on the previous line is replaced by the one returned here.
        conflictList = TL2Database.CheckForConflictsOfInterest(theSSN, theName, thisCaseID)

        If conflictList.Count > 0 Then

            Using dlg As New dlgConflicts
                Dim items As New List(Of ListViewItem)
                For Each cnf As String In conflictList
                    Dim newItem As New ListViewItem
                    newItem.Text = cnf
                    items.Add(newItem)
                Next
                dlg.lstConflicts.Items.AddRange(items.ToArray)
                For Each col As ColumnHeader In dlg.lstConflicts.Columns
                    If dlg.lstConflicts.Items.Count = 0 Then
                        col.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
                    Else
                        col.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
                    End If
                Next
                dlg.lstConflicts.Sort()
                dlg.lblHeading.Text = "These parties share the same name/SSN/taxID as " & theName

                dlg.ShowDialog()
            End Using

        End If

    End Sub

    ''' <summary>
    ''' Both radio buttons share this handler, so the custom-folder label and text box are visible
    ''' exactly while the custom option is checked.
    ''' </summary>
    Private Sub optCaseFolder_CheckedChanged(sender As Object, e As EventArgs) Handles optDefaultCaseFolder.CheckedChanged, optCustomCaseFolder.CheckedChanged
        lblCustomCaseFolder.Visible = optCustomCaseFolder.Checked
        txtCustomCaseFolder.Visible = optCustomCaseFolder.Checked
    End Sub

    Private Sub txtCustomCaseFolder_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtCustomCaseFolder.ButtonClick

        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

        Using folderDlg As New System.Windows.Forms.FolderBrowserDialog
            folderDlg.Description = "Select the folder where you'd like to have BranoBex save your documents."
            If folderDlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Only a non-empty path that still exists is copied in; cancelling or an invalid
                ' choice leaves the earlier text unchanged.
                If folderDlg.SelectedPath.Length > 0 And My.Computer.FileSystem.DirectoryExists(folderDlg.SelectedPath) Then
                    txtCustomCaseFolder.Text = folderDlg.SelectedPath
                End If
            End If
        End Using

    End Sub

    Private Sub frmNHRealEstate_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' Closes not started by the user skip all prompting, as does any close after the discard
        ' path has set m_cancelClicked.
        If e.CloseReason = CloseReason.UserClosing And Not m_cancelClicked Then

            ' A new case (no Tag) gets the three-way discard/save/cancel dialog; an edited case
            ' gets a plain yes/no confirmation.
            If Me.Tag Is Nothing Then

                Dim dlgResult As System.Windows.Forms.DialogResult
                Using confirmExit As New dlgConfirmExit
                    dlgResult = confirmExit.ShowDialog
                End Using

                ' No discards the case: the six temporarily saved records are deleted. A delete
                ' failure is logged and shown, but the close still goes ahead.
                If dlgResult = Windows.Forms.DialogResult.No Then
                    'delete temporary objects
                    Try
                        m_case.Delete()
                        m_deed.Delete()
                        m_property.Delete()
                        m_mortgage.Delete()
                        m_otherMortgage.Delete()
                        m_financing.Delete()
                    Catch ex As Exception
                        My.Application.Log.WriteException(ex)
                        XtraMessageBox.Show("There was a problem deleting the temporarily saved information for this case:" & vbCrLf & vbCrLf & ex.Message, "Error Deleting Temporary Objects", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                    m_cancelClicked = True
                    Exit Sub
                ElseIf dlgResult = Windows.Forms.DialogResult.Yes Then
                    ' A save failure is reported and keeps the wizard open.
                    Try
                        SaveCase()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving your case:" & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        e.Cancel = True
                        Exit Sub
                    End Try

                    ' Runs only after a successful save, and only when the saved case has a
                    ' non-zero index.
                    If optDefaultCaseFolder.Checked And m_case.index <> 0 Then
                        CreateDefaultCaseFolder()
                    End If
                Else
                    ' Any other result, such as Cancel, keeps the wizard open.
                    e.Cancel = True
                    Exit Sub
                End If
            Else

                ' Yes closes an edited case without saving anything here.
                If XtraMessageBox.Show("Are you sure you want to exit the wizard?", "Confirm Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Else
                    e.Cancel = True
                    Exit Sub
                End If

            End If

        End If

    End Sub

    Private Sub frmNHRealEstate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The sorter is attached before the list is filled, so parties appear sorted by the first
        ' column.
        myListViewSorter.SortColumn = 0
        lstParties.ListViewItemSorter = myListViewSorter
        LoadMyAttorneys()

        If Not Me.Tag Is Nothing Then
            If TypeOf (Me.Tag) Is TLCase Then
                'means this is an existing case to edit
                m_case = CType(Me.Tag, TLCase)
                m_property = PropertyInfo.GetProperty(m_case.pReference)
                ' Each money record is matched by its reType; if two share a type the later one
                ' wins, and records of other types are ignored.
                For Each o As Money In Money.GetAllMoney(m_case.index)
                    If o.reType = "Mortgage" Then
                        m_mortgage = o
                    ElseIf o.reType = "OtherMortgage" Then
                        m_otherMortgage = o
                    ElseIf o.reType = "Financing" Then
                        m_financing = o
                    End If
                Next
                ' Only the last deed returned is kept.
                For Each d As Deed In Deed.GetDeeds(m_case.index)
                    m_deed = d
                Next
                ' "&&" shows a literal ampersand, and "&N" makes N the keyboard mnemonic.
                CaseWizard.NextText = "Save && &Next >"
                Me.Text = "Edit Case - " & m_case.caseName
            End If
        Else
            ' A new case keeps its existing m_case object and only has these fields filled in.
            m_case.state = "NH"
            m_case.stateFull = "New Hampshire"
            m_case.aop = "Real Estate"
        End If
    End Sub

End Class
