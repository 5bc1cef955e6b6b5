' Runs the load and close logic of a wizard form for Vermont real estate cases. The form shares
' its case, property, deed and money objects (`m_case`, `m_property`, `m_deed`, `m_mortgage`,
' `m_otherMortgage`, `m_financing`) and the `m_cancelClicked` flag with the rest of the class.
' `Tag` carries the mode. When `Tag` holds a `TLCase`, Load fills those objects from the database
' for editing. When `Tag` is Nothing, Load sets new-case defaults, and closing offers to save the
' case or delete its temporary records. Other helpers show a conflict-of-interest dialog and
' switch between the default and a custom case folder.
#Region "Imports Statements"
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Imports System.IO
Imports DevExpress.Utils
Imports BranoBexDB


#End Region

Partial Public Class frmVTRealEstate
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Private Variables"

    'Case

    'Properties

    'Cancel

#End Region

#Region "Functions and Subs"

    ''' <summary>
    ''' Asks the database for parties matching the given SSN/name, excluding nothing the caller
    ''' doesn't pass as `thisCaseID`, and opens the dialog only when at least one match comes back.
    ''' </summary>
    Private Sub DoConflictCheck(ByVal theSSN As String, ByVal theName As String, ByVal thisCaseID As Integer)

        Dim conflicts As New ArrayList
        conflicts = BranoBexDB.TL2Database.CheckForConflictsOfInterest(theSSN, theName, thisCaseID)
        If conflicts.Count > 0 Then

            Using dlgCOI As New dlgConflicts

                Dim lvItems As New List(Of ListViewItem)

                ' Each returned entry is cast to String, so the list must hold only strings.
                For Each w As String In conflicts

                    Dim lvi As New ListViewItem
                    lvi.Text = w
                    lvItems.Add(lvi)

                Next

                dlgCOI.lstConflicts.Items.AddRange(lvItems.ToArray)

                For Each c As ColumnHeader In dlgCOI.lstConflicts.Columns
                    If dlgCOI.lstConflicts.Items.Count = 0 Then
                        c.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
                    Else
                        c.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
                    End If
                Next

                ' Sorting happens after the columns are sized, using whatever sort settings the
                ' dialog's list view has.
                dlgCOI.lstConflicts.Sort()

                dlgCOI.lblHeading.Text = "These parties share the same name/SSN/taxID as " & theName

                dlgCOI.ShowDialog()

            End Using

        End If

    End Sub

#End Region

    ''' <summary>
    ''' One handler serves both radio buttons, so the custom-folder label and box are shown only
    ''' while the custom option is checked.
    ''' </summary>
    Private Sub optCaseFolder_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optDefaultCaseFolder.CheckedChanged, optCustomCaseFolder.CheckedChanged
        lblCustomCaseFolder.Visible = optCustomCaseFolder.Checked
        txtCustomCaseFolder.Visible = optCustomCaseFolder.Checked

    End Sub

    ''' <summary>
    ''' The text box changes only when the picker returns OK with a non-empty path that exists.
    ''' Cancelling keeps the previous value.
    ''' </summary>
    Private Sub txtCustomCaseFolder_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtCustomCaseFolder.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        Dim strDirectory As String = ""

        'First we create a new instance of the class
        Using bfd As New FolderBrowserDialog
            'Then we set the description
            bfd.Description = "Select the folder where you'd like to have BranoBex save your documents."

            'Then let's show the dialog to the user
            'and check for an OK
            If bfd.ShowDialog() = Windows.Forms.DialogResult.OK Then
                'Then check if they have a value and also
                'is they have a directory selected
                If bfd.SelectedPath.Length > 0 And _
                    My.Computer.FileSystem.DirectoryExists(bfd.SelectedPath) = True Then
                    'Now give us the selected path
                    strDirectory = bfd.SelectedPath
                    txtCustomCaseFolder.Text = strDirectory

                End If

            End If

        End Using

    End Sub

    ''' <summary>
    ''' Only user-initiated closes are intercepted, and only when `m_cancelClicked` is not already
    ''' set. Closes for other reasons pass straight through.
    ''' </summary>
    Private Sub frmVTRealEstate_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing And m_cancelClicked = False Then
            Dim resp As New DialogResult
            ' A Nothing `Tag` means a new case whose records may already be temporarily saved, so
            ' a three-way save/discard/cancel choice is offered.
            If Me.Tag Is Nothing Then
                Using confirm As New dlgConfirmExit
                    resp = confirm.ShowDialog()
                End Using

                ' On discard, the objects are deleted in this order. If one delete throws, the
                ' later deletes are skipped, but the error is logged and shown and the form still
                ' closes.
                If resp = Windows.Forms.DialogResult.No Then
                    Try
                        m_case.Delete()
                        m_deed.Delete()
                        m_property.Delete()

                        m_mortgage.Delete()

                        m_otherMortgage.Delete()

                        m_financing.Delete()

                    Catch ex As Exception
                        My.Application.Log.WriteException(ex)
                        XtraMessageBox.Show("There was a problem deleting the temporarily saved information for this case:" & vbNewLine & vbNewLine & _
                                            ex.Message, _
                                            "Error Deleting Temporary Objects", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                    ' Setting the flag makes any later FormClosing skip the prompts.
                    m_cancelClicked = True
                    Exit Sub
                ElseIf resp = Windows.Forms.DialogResult.Yes Then
                    Try
                        ' A failed save is reported and keeps the form open.
                        SaveCase()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving your case:" & vbNewLine & vbNewLine & _
                                            ex.Message & vbNewLine & vbNewLine & _
                                            "Your case may not have been fully saved.", _
                                            "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        e.Cancel = True
                        Exit Sub

                    End Try
                    ' The default folder is created only after a successful save, and only if the
                    ' case has a nonzero index.
                    If optDefaultCaseFolder.Checked And m_case.index <> 0 Then
                        CreateDefaultCaseFolder()
                    End If
                Else
                    ' Any answer other than Yes or No, such as Cancel, keeps the form open.
                    e.Cancel = True
                    Exit Sub
                End If
            Else
                ' An edited case gets only a Yes/No confirmation, and closing does not save or
                ' delete anything.
                If XtraMessageBox.Show("Are you sure you want to exit the wizard?", "Confirm Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If

    End Sub

    Private Sub frmVTRealEstate_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Parties are sorted by their first column through the shared sorter.
        myListViewSorter.SortColumn = 0
        lstParties.ListViewItemSorter = myListViewSorter
        LoadMyAttorneys()
        If Me.Tag IsNot Nothing Then
            ' A `Tag` of any other type leaves the objects unloaded and also skips the new-case
            ' defaults.
            If TypeOf Me.Tag Is TLCase Then

                m_case = Me.Tag
                'Now let's load all of the property information
                m_property = RealEstate.Common.PropertyInfo.GetProperty(m_case.pReference)

                'Now load the required objects
                For Each obj As BranoBexDB.RealEstate.Common.Money In BranoBexDB.RealEstate.Common.Money.GetAllMoney(m_case.index)
                    ' Money records go into three slots by `reType`. Unknown types are ignored,
                    ' and for duplicates of one type the last record read wins.
                    If obj.reType = "Mortgage" Then
                        m_mortgage = obj
                    ElseIf obj.reType = "OtherMortgage" Then
                        m_otherMortgage = obj
                    ElseIf obj.reType = "Financing" Then
                        m_financing = obj
                    End If
                Next

                ' Only the last deed returned is kept.
                For Each deed As BranoBexDB.RealEstate.Common.Deed In BranoBexDB.RealEstate.Common.Deed.GetDeeds(m_case.index)
                    m_deed = deed
                Next

                ' "&&" shows a literal ampersand, and "&N" makes N the access key.
                Me.CaseWizard.NextText = "Save && &Next >"

                Me.Text = "Edit Case - " & m_case.caseName

            End If
        Else
            'Set the case info
            m_case.state = "VT"
            ' A new case is fixed to Vermont real estate. The rest of `m_case` is left as already
            ' set.
            m_case.stateFull = "Vermont"
            m_case.aop = "Real Estate"

        End If

    End Sub
End Class
