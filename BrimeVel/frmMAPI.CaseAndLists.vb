' Drives the case wizard on this form: it reshapes the party editor for each party type, fills the
' attorney and insurer pickers, and moves data between the on-screen case controls and the shared
' m_case object. When the form is first shown, the case text fields are bound, the party fields
' are bound, the rest of the case is copied onto the controls, and the party list is filled, in
' that order. SaveCase copies the non-bound controls back into m_case and persists it. The
' wizard's cancel handler either saves, discards or abandons the case, and sets m_cancelClicked
' whenever it lets the wizard close.
Imports System.IO
Imports DevExpress.XtraEditors
Imports BranoBexDB.PersonalInjury.MA

Partial Public Class frmMAPI
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Sets every party-related layout item on each call, so switching from one party type to
    ''' another never leaves a field visible from the previous type. Each branch also locks or
    ''' unlocks the name editor and hides or shows its ellipsis button.
    ''' </summary>
    Private Sub ShowHideFields(thePartyType As String)
        Select Case thePartyType
            ' Plaintiffs get date of birth, accident, admission, disability, contact, SSN, gender
            ' and attorney fields; the name is read-only and has no ellipsis button.
            Case "Plaintiff"
                cmbName.Properties.ReadOnly = True
                For Each BE As Controls.EditorButton In cmbName.Properties.Buttons
                    If BE.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis Then
                        BE.Visible = False
                    End If
                Next
                LayoutDOB.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                LayoutDOD.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                EmptySpaceItemDOD.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                LayoutExamination.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                LayoutAccident.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                LayoutAdmission.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                LayoutDisability.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                LayoutEmail.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                LayoutPhone.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                LayoutSSN.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                grpPartyGender.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                LayoutCaseReference.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                grpPartyAttorney.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
            ' Defendants share the plaintiff's contact, SSN, gender and attorney fields but hide
            ' the birth, accident, admission and disability fields.
            Case "Defendant"
                cmbName.Properties.ReadOnly = True
                For Each BE As Controls.EditorButton In cmbName.Properties.Buttons
                    If BE.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis Then
                        BE.Visible = False
                    End If
                Next
                LayoutDOB.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                LayoutDOD.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                EmptySpaceItemDOD.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                LayoutExamination.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                LayoutAccident.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                LayoutAdmission.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                LayoutDisability.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                LayoutPhone.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                LayoutEmail.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                LayoutSSN.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                grpPartyGender.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                LayoutCaseReference.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                grpPartyAttorney.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
            ' For either insurer type the name becomes editable with its ellipsis button shown,
            ' and the name list is refilled from the insurer file, so the user can pick an insurer
            ' or type a new one.
            Case "Plaintiff Insurer"
                cmbName.Properties.ReadOnly = False
                For Each BE As Controls.EditorButton In cmbName.Properties.Buttons
                    If BE.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis Then
                        BE.Visible = True
                    End If
                Next
                ' Reloads the insurer file each time this party type is chosen, replacing whatever
                ' the name list held before.
                LoadInsurers()
                LayoutDOB.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                LayoutDOD.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                EmptySpaceItemDOD.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                LayoutExamination.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                LayoutAccident.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                LayoutAdmission.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                LayoutDisability.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                LayoutPhone.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                LayoutEmail.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                LayoutSSN.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                grpPartyGender.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                ' Insurers show a case reference instead of SSN and gender; the two insurer
                ' branches set identical values.
                LayoutCaseReference.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                grpPartyAttorney.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
            Case "Defendant Insurer"
                cmbName.Properties.ReadOnly = False
                For Each BE As Controls.EditorButton In cmbName.Properties.Buttons
                    If BE.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis Then
                        BE.Visible = True
                    End If
                Next
                LoadInsurers()
                LayoutDOB.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                LayoutDOD.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                EmptySpaceItemDOD.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                LayoutExamination.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                LayoutAccident.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                LayoutAdmission.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                LayoutDisability.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                LayoutPhone.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                LayoutEmail.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                LayoutSSN.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                grpPartyGender.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                LayoutCaseReference.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                grpPartyAttorney.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
            ' A decedent shows the date of death together with its spacer item, plus phone and
            ' email, and hides the attorney group.
            Case "Decedent"
                cmbName.Properties.ReadOnly = True
                For Each BE As Controls.EditorButton In cmbName.Properties.Buttons
                    If BE.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis Then
                        BE.Visible = False
                    End If
                Next
                LayoutDOB.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                LayoutDOD.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                EmptySpaceItemDOD.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                LayoutExamination.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                LayoutAccident.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                LayoutAdmission.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                LayoutDisability.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                LayoutPhone.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                LayoutEmail.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                LayoutSSN.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                grpPartyGender.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                LayoutCaseReference.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                grpPartyAttorney.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            ' A physician shows the examination field plus phone and email, and hides SSN, gender,
            ' case reference and attorney.
            Case "Physician"
                cmbName.Properties.ReadOnly = True
                For Each BE As Controls.EditorButton In cmbName.Properties.Buttons
                    If BE.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis Then
                        BE.Visible = False
                    End If
                Next
                LayoutDOB.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                LayoutDOD.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                EmptySpaceItemDOD.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                LayoutExamination.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                LayoutAccident.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                LayoutAdmission.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                LayoutDisability.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                LayoutPhone.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                LayoutEmail.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                LayoutSSN.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                grpPartyGender.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                LayoutCaseReference.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                grpPartyAttorney.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            ' Any unlisted party type, including an empty string, shows every field while keeping
            ' the name read-only.
            Case Else
                cmbName.Properties.ReadOnly = True
                For Each BE As Controls.EditorButton In cmbName.Properties.Buttons
                    If BE.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis Then
                        BE.Visible = False
                    End If
                Next
                LayoutDOB.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                LayoutDOD.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                EmptySpaceItemDOD.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                LayoutExamination.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                LayoutAccident.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                LayoutAdmission.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                LayoutDisability.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                LayoutPhone.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                LayoutEmail.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                LayoutSSN.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                grpPartyGender.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                LayoutCaseReference.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                grpPartyAttorney.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
        End Select
    End Sub
    ''' <summary>
    ''' Copies only the controls that have no data binding into m_case, then persists it; name,
    ''' county and docket reach m_case through BindCaseFields as the user types.
    ''' </summary>
    Private Sub SaveCase()
        'only save an attorney if we have one
        If cmbCaseAttorney.SelectedItem IsNot Nothing And TypeOf (cmbCaseAttorney.SelectedItem) Is BranoBexDB.Attorney Then
            ' Stores the attorney's bboNum rather than the object; ShowCase finds the attorney
            ' again by matching this number.
            m_case.aReference = CType(cmbCaseAttorney.SelectedItem, BranoBexDB.Attorney).bboNum
        End If

        'save the active/inactive status
        m_case.active = optCaseActive.Checked
        'and the court
        If optCaseDistrict.Checked Then
            ' A non-empty division marks a district court; ShowCase reads an empty division as the
            ' superior court, so the two must stay in step.
            m_case.division = txtCaseDistrict.Text
        Else
            m_case.division = String.Empty
        End If
        'and a custom case folder (if it exists)
        If optCustomCaseFolder.Checked Then
            ' The folder is kept only if it exists at save time; a typed path to a missing folder
            ' is saved as empty.
            If txtCustomCaseFolder.Text.Length > 0 And My.Computer.FileSystem.DirectoryExists(txtCustomCaseFolder.Text) Then
                m_case.custom1 = txtCustomCaseFolder.Text
            Else
                m_case.custom1 = String.Empty
            End If
        Else
            m_case.custom1 = String.Empty
        End If

        ' Persists the case; exceptions from here reach the caller, which the cancel handler uses
        ' to keep the wizard open.
        m_case.Save()
    End Sub
    ''' <summary>
    ''' Fills the controls that BindCaseFields does not cover from m_case, reversing what SaveCase
    ''' writes.
    ''' </summary>
    Private Sub ShowCase()

        'Show the attorney on screen
        For Each L As BranoBexDB.Attorney In cmbCaseAttorney.Properties.Items
            ' Selects the first attorney whose bboNum matches; with no match, or an empty attorney
            ' list, the current selection is left alone.
            If L.bboNum = m_case.aReference Then
                cmbCaseAttorney.SelectedItem = L
                Exit For
            End If
        Next

        'Active/Inactive
        optCaseActive.Checked = m_case.active
        ' Both radio buttons are set explicitly so the pair always reflects m_case.active.
        optCaseInactive.Checked = Not m_case.active

        'Court
        If m_case.division.Length > 0 Then
            optCaseDistrict.Checked = True
            txtCaseDistrict.Text = m_case.division
        Else
            ' An empty division means the superior court, and the district text box is left
            ' untouched.
            optCaseSuperior.Checked = True
        End If

        'Custom Case Folder
        If m_case.custom1.Length > 0 And My.Computer.FileSystem.DirectoryExists(m_case.custom1) Then
            optCustomCaseFolder.Checked = True
            txtCustomCaseFolder.Text = m_case.custom1
        End If


    End Sub
    ''' <summary>
    ''' Two-way bindings that write into m_case on every change instead of on validation. WinForms
    ''' rejects a second binding to the same property, so this must run once per control, which the
    ''' Shown handler provides.
    ''' </summary>
    Private Sub BindCaseFields()
        'Bind the case fields
        With txtCaseName
            .DataBindings.Add(New Binding("Text", m_case, "caseName", False, DataSourceUpdateMode.OnPropertyChanged))
        End With
        With cmbCaseCounty
            .DataBindings.Add(New Binding("Text", m_case, "county", False, DataSourceUpdateMode.OnPropertyChanged))
        End With
        With txtCaseDocket
            .DataBindings.Add(New Binding("Text", m_case, "docketNo", False, DataSourceUpdateMode.OnPropertyChanged))
        End With
    End Sub
    ''' <summary>
    ''' Rebuilds the party list for the current case from storage; call it again after parties are
    ''' added or changed.
    ''' </summary>
    Private Sub RefreshPartiesList()
        lstParties.Items.Clear()

        ' The wait cursor and BeginUpdate cover the whole load, and both are undone at the end.
        Cursor = Cursors.WaitCursor
        lstParties.BeginUpdate()

        Dim items As New List(Of ListViewItem)
        Dim list As New ArrayList

        ' Loads every party stored under the case's index, so the case needs its index before the
        ' list can show anything.
        list = Person.GetPeople(m_case.index)

        For Each L As Person In list
            Dim i As New ListViewItem
            ' The Person object is kept in Tag so a selected row leads back to its record; the
            ' name column shows lfm and the second column shows the party type.
            i.Tag = L
            i.Text = L.lfm
            i.SubItems.Add(New ListViewItem.ListViewSubItem(i, L.pType))
            items.Add(i)
        Next

        'Add to the list 
        lstParties.Items.AddRange(items.ToArray)

        'now size the columns appropriately
        For Each c As ColumnHeader In lstParties.Columns
            ' With no rows, content sizing would shrink the columns to nothing, so header size is
            ' used instead.
            If lstParties.Items.Count = 0 Then
                'with no parties, size the columns to their headers
                c.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                c.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next

        ' Sorts with whatever ordering the list view is configured for.
        lstParties.Sort()
        lstParties.EndUpdate()
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Replaces the attorney choices with the full attorney list; ShowCase can only select an
    ''' attorney that is already loaded here.
    ''' </summary>
    Private Sub LoadMyAttorneys()
        'Populates the attorneyboxes on the add case and edit case screens
        Dim attlist As ArrayList = BranoBexDB.Attorney.GetAttorneys
        cmbCaseAttorney.Properties.Items.Clear()
        cmbCaseAttorney.Properties.Items.AddRange(attlist)
        ' When exactly one attorney exists, it is picked automatically so the user does not have
        ' to choose it.
        If cmbCaseAttorney.Properties.Items.Count = 1 Then
            cmbCaseAttorney.SelectedIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' Builds insurer entries as Person objects from Resources\Insurers.txt under the application
    ''' folder and makes them the name editor's choices. A missing file still clears the list,
    ''' leaving it empty.
    ''' </summary>
    Private Sub LoadInsurers()
        Dim aList As New ArrayList
        'Load insurers from the resource file
        Dim IPath As String = IO.Path.Combine(My.Application.Info.DirectoryPath, "Resources")
        IPath = IO.Path.Combine(IPath, "Insurers.txt")
        If My.Computer.FileSystem.FileExists(IPath) Then
            Dim objFile As StreamReader = My.Computer.FileSystem.OpenTextFileReader(IPath)
            Do
                ' Checking EndOfStream before reading means an empty file adds nothing, and a
                ' trailing line without a newline is still read.
                If objFile.EndOfStream Then Exit Do

                Dim insurerTitle As String = objFile.ReadLine()

                'delimit it by semicolons
                Dim params As String() = insurerTitle.Split(";"c)

                ' Each line needs exactly 9 semicolon-separated fields. For example,
                ' "A;B;C;D;E;F;G;H;I" gives 9 and is loaded. A line with only 8 fields, or one
                ' whose name itself holds a semicolon (10 fields), is logged and skipped. Blank
                ' lines are skipped too.
                If params.Length <> 9 Then
                    My.Application.Log.WriteEntry("Error reading Insurance company: " & insurerTitle)
                    Continue Do
                End If

                Dim thePerson = New Person
                'Every field is zero based, so here's our index and their respective data element:
                '0: First name
                '1: Address 1 
                '2: Address 2 
                '3: City
                '4: State (short) 
                '5: State (full)
                '6: Zip code
                '7: Phone
                '8: Fax
                thePerson.firstName = params(0).Replace("""", String.Empty)
                thePerson.address1 = params(1).Replace("""", String.Empty)
                thePerson.address2 = params(2).Replace("""", String.Empty)
                thePerson.city = params(3).Replace("""", String.Empty)
                thePerson.state = params(4).Replace("""", String.Empty)
                thePerson.stateFull = params(5).Replace("""", String.Empty)
                thePerson.zip = params(6).Replace("""", String.Empty)
                thePerson.phone = params(7).Replace("""", String.Empty)
                thePerson.fax = params(8).Replace("""", String.Empty)

                'Add to our arraylist
                aList.Add(thePerson)
            Loop
            ' Closed only after the last line is read; the combo is then filled outside the file
            ' block.
            objFile.Close()
        End If

        ' The items are replaced rather than appended, so repeated calls do not duplicate
        ' insurers.
        cmbName.Properties.Items.Clear()
        cmbName.Properties.Items.AddRange(aList)
    End Sub

    ''' <summary>
    ''' The order matters: the bindings must exist before ShowCase writes to the other controls, and
    ''' RefreshPartiesList reads m_case.index.
    ''' </summary>
    Private Sub frmMAPI_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        BindCaseFields()
        BindPartyFields()
        ShowCase()
        RefreshPartiesList()
    End Sub
    ''' <summary>
    ''' Setting e.Cancel keeps the wizard open; m_cancelClicked is set on every path that lets it
    ''' close.
    ''' </summary>
    Private Sub CaseWizard_CancelClick(sender As Object, e As ComponentModel.CancelEventArgs) Handles CaseWizard.CancelClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        ' With no Tag, the user chooses to save or discard the case; with a Tag, only a simple
        ' exit confirmation is shown.
        If Tag Is Nothing Then
            Dim theAnswer As DialogResult

            Using D As New dlgConfirmExit
                theAnswer = D.ShowDialog()
            End Using
            ' No discards the case by deleting it. If the delete fails, the error is logged and
            ' shown, but the wizard still closes.
            If theAnswer = DialogResult.No Then
                Try
                    m_case.Delete()
                Catch ex As Exception
                    My.Application.Log.WriteException(ex)
                    DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem deleting the temporarily saved information for this case:" & vbCrLf & vbCrLf & ex.Message, "Error Deleting Temporary Objects", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
                m_cancelClicked = True
            ElseIf theAnswer = DialogResult.Yes Then
                Try
                    SaveCase()
                Catch ex As Exception
                    DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving your case:" & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf &
                                              "Your case may not have been fully saved.",
                                              "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                    Exit Sub
                End Try
                'Only save a default case if we're saving the case
                If optDefaultCaseFolder.Checked And m_case.index <> 0 Then
                    CreateDefaultCaseFolder()
                End If
                m_cancelClicked = True
            Else
                ' Any other dialog result, such as closing the dialog, counts as going back to the
                ' wizard.
                e.Cancel = True
            End If
        Else
            Dim theAnswer As DialogResult
            ' Nothing is saved or deleted here; Yes only closes the wizard.
            theAnswer = XtraMessageBox.Show("Are you sure you want to exit the wizard?",
                                            "Confirm Exit",
                                            MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If theAnswer = DialogResult.Yes Then
                m_cancelClicked = True
            Else
                e.Cancel = True
            End If
        End If
    End Sub

End Class
