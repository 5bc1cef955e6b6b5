' Displays conflict-of-interest matches, chooses a custom case folder, and runs the load and close
' lifecycle of a real-estate case wizard. On load, a TLCase passed in Tag puts the form in edit
' mode and pulls its property, money and deed records into shared fields. With no Tag, defaults
' are stamped onto m_case instead. On closing, those same fields are deleted, saved, or kept by
' cancelling the close, depending on the user's answer, while m_cancelClicked and Tag decide which
' prompt appears.
Imports BranoBexDB.RealEstate.Common
Imports BranoBexDB
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Partial Public Class frmRIRealEstate
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Shows the dialog only when the database returns at least one match, turning each returned
    ''' entry into a one-column list item.
    ''' </summary>
    Private Sub DoConflictCheck(theSSN As String, theName As String, thisCaseID As Integer)
        Dim conflicts As New ArrayList
        conflicts = TL2Database.CheckForConflictsOfInterest(theSSN, theName, thisCaseID)

        If conflicts.Count > 0 Then
            Using dlg As New dlgConflicts
                Dim myPartyList As New List(Of ListViewItem)
                ' For Each converts each entry to String, so every entry must be text.
                For Each part As String In conflicts
                    Dim theListViewItem As New ListViewItem
                    theListViewItem.Text = part
                    myPartyList.Add(theListViewItem)
                Next

                dlg.lstConflicts.Items.AddRange(myPartyList.ToArray)
                ' Columns are sized after the items are added, so content sizing measures the real
                ' entries.
                For Each chead As ColumnHeader In dlg.lstConflicts.Columns
                    If dlg.lstConflicts.Items.Count = 0 Then
                        chead.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
                    Else
                        chead.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
                    End If
                Next
                dlg.lstConflicts.Sort()
                dlg.lblHeading.Text = "These parties share the same name/SSN/taxID as " & theName
                dlg.ShowDialog()

            End Using
        End If
    End Sub

    ''' <summary>
    ''' One handler serves both radio buttons, so the folder box is visible exactly when the custom
    ''' option is checked.
    ''' </summary>
    Private Sub optCaseFolder_CheckedChanged(sender As Object, e As EventArgs) Handles optDefaultCaseFolder.CheckedChanged, optCustomCaseFolder.CheckedChanged
        lblCustomCaseFolder.Visible = optCustomCaseFolder.Checked
        txtCustomCaseFolder.Visible = optCustomCaseFolder.Checked
    End Sub

    Private Sub txtCustomCaseFolder_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtCustomCaseFolder.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, MyBase.Name)
        Using dlg As New Windows.Forms.FolderBrowserDialog
            dlg.Description = "Select the folder where you'd like to have BranoBex save your documents."
            If dlg.ShowDialog = DialogResult.OK Then
                ' A chosen path is kept only if it is non-empty and exists; otherwise the box
                ' keeps its previous text.
                If dlg.SelectedPath.Length > 0 And My.Computer.FileSystem.DirectoryExists(dlg.SelectedPath) Then
                    txtCustomCaseFolder.Text = dlg.SelectedPath
                End If
            End If
        End Using
    End Sub

    Private Sub frmRIRealEstate_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only user-initiated closes are questioned, and only when the cancel path has not already
        ' set m_cancelClicked; other close reasons pass with no prompt.
        If e.CloseReason = CloseReason.UserClosing And Not m_cancelClicked Then
            ' No Tag means a new case whose records were saved temporarily during the wizard.
            If Me.Tag Is Nothing Then
                Dim result As DialogResult
                Using dlg As New dlgConfirmExit
                    result = dlg.ShowDialog
                End Using

                ' Deletes run in order, so the first failure skips the remaining deletes, yet the
                ' form still closes.
                If result = Windows.Forms.DialogResult.No Then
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
                ElseIf result = DialogResult.Yes Then
                    Try
                        ' A failed save is reported and cancels the close. The folder step
                        ' below runs only after a save, if the case has an index.
                        SaveCase()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving your case:" & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        e.Cancel = True
                        Exit Sub
                    End Try
                    If optDefaultCaseFolder.Checked And m_case.index <> 0 Then
                        CreateDefaultCaseFolder()
                    End If
                Else
                    ' Any other answer from the dialog keeps the form open.
                    e.Cancel = True
                End If
            Else
                ' When editing an existing case, nothing is deleted or saved here; only the close
                ' itself is confirmed.
                Dim result As DialogResult = XtraMessageBox.Show("Are you sure you want to exit the wizard?", "Confirm Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If result <> Windows.Forms.DialogResult.Yes Then
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

    Private Sub frmRIRealEstate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        myListViewSorter.SortColumn = 0
        Me.lstParties.ListViewItemSorter = myListViewSorter

        LoadMyAttorneys()
        ' A Tag that is not a TLCase matches neither branch, so no records load and no defaults
        ' are set.
        If Not Me.Tag Is Nothing Then
            If TypeOf (Me.Tag) Is TLCase Then
                m_case = CType(Me.Tag, TLCase)
                m_property = PropertyInfo.GetProperty(m_case.pReference)

                ' Each money record fills the field matching its reType, a later record of the
                ' same type replaces an earlier one, and other types are ignored.
                For Each moneyRecord As Money In Money.GetAllMoney(m_case.index)
                    If moneyRecord.reType = "Mortgage" Then
                        m_mortgage = moneyRecord
                    ElseIf moneyRecord.reType = "OtherMortgage" Then
                        m_otherMortgage = moneyRecord
                    ElseIf moneyRecord.reType = "Financing" Then
                        m_financing = moneyRecord
                    End If
                Next

                ' Only the last deed returned is kept.
                For Each deedRecord As Deed In Deed.GetDeeds(m_case.index)
                    m_deed = deedRecord
                Next

                ' The doubled ampersand shows a literal "&", and "&N" makes N the access key, so
                ' the button reads "Save & Next >".
                CaseWizard.NextText = "Save && &Next >"
                Me.Text = "Edit Case - " & m_case.caseName
            End If
        Else
            m_case.state = "RI"
            m_case.stateFull = "Rhode Island"
            m_case.aop = "Real Estate"
        End If

    End Sub

End Class
