' Loads, saves, shows and binds the case, plaintiff, defendant, caretaker and child data of a
' divorce case wizard. They share the form fields m_case, m_plaintiff, m_defendant, m_caretaker
' and m_currentChild. Load picks edit or new mode from the form's Tag. Show methods copy object
' values into controls, and Bind methods attach two-way text bindings. Save methods copy the
' unbound controls (dates, gender radios, state combos) back, save, link the record to
' m_case.index, and for parties record opposing counsel, detach other parties of the same role and
' run a conflict check.
Imports BranoBexDB
Imports BranoBexDB.Divorce.Common
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraWizard

Partial Public Class frmRIDivorce
    Inherits XtraForm

    ''' <summary>
    ''' The sorter and the attorney and state lists are set up before any Show method runs, since
    ''' ShowCase selects its attorney by searching the combo's items and finds nothing in an empty
    ''' list.
    ''' </summary>
    Private Sub frmRIDivorce_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        myListViewSorter.SortColumn = 0
        ' Column 0 is the initial sort key for the children list.
        lstChildren.ListViewItemSorter = CType(myListViewSorter, IComparer)
        LoadMyAttorneys()
        LoadChildBirthStateList()
        LoadPlaceOfMarriageStateList()

        ' In the class, the m_case object will contain a blank object...with the state pre-populated. ANY addition properties that you are
        ' going to poulate must go here.

        If Not Me.Tag Is Nothing Then
            ' A Tag that is set but not a TLCase matches neither branch, so m_case keeps its blank
            ' defaults and also misses the state preset below.
            If TypeOf Me.Tag Is TLCase Then
                m_case = CType(Me.Tag, TLCase)
                ' Each party is fetched by the string reference stored on the case (pReference,
                ' dReference, cReference), which the Save methods keep in step with the saved
                ' party ids.
                m_plaintiff = Divorce.Common.Party.GetParty(m_case.pReference)
                m_defendant = Divorce.Common.Party.GetParty(m_case.dReference)
                m_caretaker = Divorce.Common.Party.GetParty(m_case.cReference)
                ' FILL FORM
                btnSwapPlaintiff.Visible = True
                btnSwapDefendant.Visible = True
                ' In the caption "&&" renders a literal ampersand and "&N" makes N the access key,
                ' giving "Save & Next >" in edit mode.
                CaseWizard.NextText = "Save && &Next >"
                Me.Text = "Edit Case - " & m_case.caseName
            End If
        Else
            ' ==============================================
            ' = Careful....change the state for those that are state specific
            ' ==============================================
            m_case.state = "RI"
            ' The full state name and area of practice are preset together with the code only for
            ' a new case; an edited case keeps its stored values.
            m_case.stateFull = "Rhode Island"
            m_case.aop = "Family Law"

        End If

    End Sub


#Region " Saving "
    ''' <summary>
    ''' Validates, copies unbound values, saves, refreshes the list and runs the conflict check,
    ''' then replaces m_currentChild with a new Child and rebinds so the page is ready for the next
    ''' child.
    ''' </summary>
    Private Sub SaveChild()
        ' Validate Child
        If txtChildName.Text.Length = 0 Then
            tipWizard.ToolTipIcon = ToolTipIcon.Info
            tipWizard.ToolTipTitle = "Name Required"
            tipWizard.Show(
                "You need to enter at least a name for the child before you can save.", txtChildName,
                1)
            tipWizard.Show(
                "You need to enter at least a name for the child before you can save.", txtChildName,
                5000)
            ' Leaving here saves nothing and keeps m_currentChild as it is, so the typed values
            ' survive for another try.
            Exit Sub
        End If


        ' Gender is stored as "0" female, "1" male and "-1" when neither option is checked.
        If optChildFemale.Checked = True Then
            m_currentChild.gender = "0"
        ElseIf optChildMale.Checked = True Then
            m_currentChild.gender = "1"
        Else
            m_currentChild.gender = "-1"
        End If
        ' The date editor's display text is stored, so an empty editor stores "" and ShowChild
        ' maps text that IsDate rejects back to an empty editor.
        m_currentChild.dob = dtChildDOB.Text

        ' Only SelectedItem counts here: when it is Nothing both state fields are cleared, even
        ' though the Text binding may already have written a value.
        If cmbChildBirthState.SelectedItem Is Nothing Then
            m_currentChild.stateOfBirth = String.Empty
            m_currentChild.stateOfBirthFull = String.Empty
        Else
            m_currentChild.stateOfBirth = CStr(cmbChildBirthState.SelectedItem)
            m_currentChild.stateOfBirthFull = TL2Database.GetFullStateName(m_currentChild.stateOfBirth)
            ' A state the lookup cannot name is stored as both the code and the full name.
            If m_currentChild.stateOfBirthFull.Length = 0 Then m_currentChild.stateOfBirthFull = m_currentChild.stateOfBirth
        End If

        ' The case index is the link between child and case; it must be set before saving or the
        ' child is linked to whatever index m_case holds.
        m_currentChild.caseReference = m_case.index

        Try
            ' When the save fails, the message is shown and the method returns before the list
            ' refresh and reset, so the child stays on screen.
            m_currentChild.Save()

        Catch ex As Exception
            XtraMessageBox.Show("There was a problem saving the child: " & vbCrLf & vbCrLf & ex.Message, "Error Saving Child", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Exit Sub
        End Try
        RefreshChildList()
        ' The conflict check uses the child's ssn and name before m_currentChild is replaced two
        ' lines below.
        DoConflictCheck(m_currentChild.ssn, m_currentChild.fullName, CInt(m_case.index))
        ' have saved this child, so reset values
        m_currentChild = New Divorce.Common.Child()
        ' Rebinding is required because the old bindings still point at the saved child and would
        ' keep writing into it.
        BindChildFields()
        ' Shows the fresh child, which also recomputes the address option and parent names from
        ' the empty object.
        ShowChild()

    End Sub

    ''' <summary>
    ''' Same pattern as SaveDefendant and SavePlaintiff, but for the Caretaker role and cReference.
    ''' There is no name check here.
    ''' </summary>
    Private Sub SaveCaretaker()
        m_caretaker.dob = dtCaretakerDOB.Text

        If optCaretakerFemale.Checked = True Then
            m_caretaker.gender = "0"
        ElseIf optCaretakerMale.Checked = True Then
            m_caretaker.gender = "1"
        Else
            m_caretaker.gender = "-1"
        End If

        ' GetParties filters on this role string when sweeping below, so it must match the string
        ' used there exactly.
        m_caretaker.positionInCase = "Caretaker"
        m_caretaker.caseReference = m_case.index

        Try
            ' A failed party save stops the method, so no counsel record, case reference, sweep or
            ' conflict check happens for it.
            m_caretaker.Save()
        Catch ex As Exception
            XtraMessageBox.Show("There was a problem saving the caretaker: " & vbCrLf & vbCrLf & ex.Message, "Error Saving Caretaker", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Exit Sub
        End Try

        ' custom5 holds the party's attorney key. When it is not a firm attorney, the key is
        ' looked up as opposing counsel and that record is tied to this case and party id.
        If Attorney.IsAttorneyInMyFirm(m_caretaker.custom5) = False Then
            Dim oc As OpposingCounsel = OpposingCounsel.GetOpposingCounsel(m_caretaker.custom5)
            oc.case_id = CInt(m_case.index)
            oc.client_id = CInt(m_caretaker.id)

            Try
                oc.Save()
            Catch ex As Exception
                ' A counsel save failure is only reported, so the method still updates the case
                ' reference and runs the sweep.
                XtraMessageBox.Show("There was a problem saving the attorney for the party: " & vbCrLf & vbCrLf & ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            End Try
        End If

        ' This changes m_case only in memory; it reaches the database when m_case is saved, as
        ' SaveCase does.
        m_case.cReference = CStr(m_caretaker.id)
        ' =============================================
        ' = SWEEP up any other parties that are tied to this case in this status and make them inactive
        ' =============================================
        For Each p As Divorce.Common.Party In Divorce.Common.Party.GetParties(m_case.index, "Caretaker")
            ' Every other party of this case with the same role gets caseReference 0, which
            ' detaches it. Save failures are only logged, so such a stale link can remain.
            If p.id <> m_caretaker.id Then
                p.caseReference = 0
                Try
                    p.Save()
                Catch ex As Exception

                    My.Application.Log.WriteEntry("Error correcting multiple party problem")
                    My.Application.Log.WriteException(ex)
                End Try
            End If
        Next
        ' The conflict check still runs when the counsel save above failed.
        DoConflictCheck(m_caretaker.ssn, m_caretaker.fullName, CInt(m_case.index))
    End Sub

    ''' <summary>
    ''' Saves the defendant the same way as SaveCaretaker, with the "Defendant" role and dReference.
    ''' </summary>
    Private Sub SaveDefendant()
        m_defendant.dob = dtDefendantDOB.Text

        If optDefendantFemale.Checked = True Then
            m_defendant.gender = "0"
        ElseIf optDefendantMale.Checked = True Then
            m_defendant.gender = "1"
        Else
            m_defendant.gender = "-1"
        End If
        m_defendant.positionInCase = "Defendant"
        m_defendant.caseReference = m_case.index

        Try
            m_defendant.Save()
        Catch ex As Exception
            XtraMessageBox.Show("There was a problem saving the Defendant: " & vbCrLf & vbCrLf & ex.Message, "Error Saving Defendant", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Exit Sub
        End Try

        If Attorney.IsAttorneyInMyFirm(m_defendant.custom5) = False Then
            Dim oc As OpposingCounsel = OpposingCounsel.GetOpposingCounsel(m_defendant.custom5)
            oc.case_id = CInt(m_case.index)
            oc.client_id = CInt(m_defendant.id)

            Try
                oc.Save()
            Catch ex As Exception
                XtraMessageBox.Show("There was a problem saving the attorney for the party: " & vbCrLf & vbCrLf & ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            End Try
        End If

        ' Keeps the case pointing at the defendant just saved, which ShowDefendant and Load
        ' resolve through GetParty.
        m_case.dReference = CStr(m_defendant.id)

        For Each p As Divorce.Common.Party In Divorce.Common.Party.GetParties(m_case.index, "Defendant")
            If p.id <> m_defendant.id Then
                p.caseReference = 0
                Try
                    p.Save()
                Catch ex As Exception
                    My.Application.Log.WriteEntry("Error correcting multiple party problem")
                    My.Application.Log.WriteException(ex)
                End Try
            End If
        Next

        DoConflictCheck(m_defendant.ssn, m_defendant.fullName, CInt(m_case.index))


    End Sub

    ''' <summary>
    ''' Saves the plaintiff the same way as SaveCaretaker, with the "Plaintiff" role and pReference.
    ''' </summary>
    Private Sub SavePlaintiff()
        m_plaintiff.dob = dtPlaintiffDOB.Text

        If optPlaintiffFemale.Checked = True Then
            m_plaintiff.gender = "0"
        ElseIf optPlaintiffMale.Checked = True Then
            m_plaintiff.gender = "1"
        Else
            m_plaintiff.gender = "-1"
        End If

        m_plaintiff.positionInCase = "Plaintiff"
        m_plaintiff.caseReference = m_case.index

        Try
            m_plaintiff.Save()
        Catch ex As Exception
            XtraMessageBox.Show("There was a problem saving the Plaintiff: " & vbCrLf & vbCrLf & ex.Message, "Error Saving Plaintiff", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Exit Sub
        End Try

        If Attorney.IsAttorneyInMyFirm(m_plaintiff.custom5) = False Then
            Dim oc As OpposingCounsel = OpposingCounsel.GetOpposingCounsel(m_plaintiff.custom5)
            oc.case_id = CInt(m_case.index)
            oc.client_id = CInt(m_plaintiff.id)

            Try
                oc.Save()
            Catch ex As Exception
                XtraMessageBox.Show("There was a problem saving the attorney for the party: " & vbCrLf & vbCrLf & ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            End Try
        End If

        ' Keeps the case pointing at the plaintiff just saved.
        m_case.pReference = CStr(m_plaintiff.id)

        For Each p As Divorce.Common.Party In Divorce.Common.Party.GetParties(m_case.index, "Plaintiff")
            If p.id <> m_plaintiff.id Then
                p.caseReference = 0
                Try
                    p.Save()

                Catch ex As Exception
                    My.Application.Log.WriteEntry("Error correcting multiple party problem")
                    My.Application.Log.WriteException(ex)
                End Try
            End If
        Next
        DoConflictCheck(m_plaintiff.ssn, m_plaintiff.fullName, CInt(m_case.index))
    End Sub
#End Region

#Region " Showing "
    ''' <summary>
    ''' Fills the child page from m_currentChild. It reads m_plaintiff, m_defendant and m_caretaker,
    ''' so those must be loaded first.
    ''' </summary>
    Private Sub ShowChild()
        txtChildName.Text = m_currentChild.fullName
        txtChildAddress.Text = m_currentChild.AddressString

        ' The order of tests decides ties. A child sharing one address string with both plaintiff
        ' and defendant gets the plaintiff option, and a blank child address matches the first
        ' party whose address string is also blank.
        If txtChildAddress.Text = m_plaintiff.AddressString Then
            optPlaintiffAddress.Checked = True
        ElseIf txtChildAddress.Text = m_defendant.AddressString Then
            optDefendantAddress.Checked = True
        ElseIf txtChildAddress.Text = m_caretaker.AddressString Then
            optCaretakerAddress.Checked = True
        Else
            optOtherAddress.Checked = True
        End If

        If m_currentChild.gender = "0" Then
            optChildFemale.Checked = True
        ElseIf m_currentChild.gender = "1" Then
            optChildMale.Checked = True
        Else
            ' An unknown code clears both radios. The party Show methods instead leave their
            ' radios as they were in that case.
            optChildFemale.Checked = False
            optChildMale.Checked = False
        End If


        If IsDate(m_currentChild.dob) Then
            dtChildDOB.EditValue = m_currentChild.dob
        Else
            dtChildDOB.EditValue = String.Empty
        End If

        ' Parent names come from looking up mRef and fRef as party references, converted to
        ' strings.
        txtChildMother.Text = Divorce.Common.Party.GetParty(CStr(m_currentChild.mRef)).fullName
        txtChildFather.Text = Divorce.Common.Party.GetParty(CStr(m_currentChild.fRef)).fullName

    End Sub

    ''' <summary>
    ''' Fills the caretaker page. Phone, email and ssn come from BindCaretakerFields instead.
    ''' </summary>
    Private Sub ShowCaretaker()
        txtCaretakerName.Text = m_caretaker.fullName
        txtCaretakerAddress.Text = m_caretaker.AddressString

        If IsDate(m_caretaker.dob) Then
            dtCaretakerDOB.EditValue = m_caretaker.dob
        Else
            dtCaretakerDOB.EditValue = String.Empty
        End If

        ' A gender of "-1" or any other code leaves both radios as they were.
        If m_caretaker.gender = "0" Then
            optCaretakerFemale.Checked = True
        ElseIf m_caretaker.gender = "1" Then
            optCaretakerMale.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Fills the defendant page, including the attorney name from the firm list or opposing
    ''' counsel.
    ''' </summary>
    Private Sub ShowDefendant()
        txtDefendantName.Text = m_defendant.fullName
        txtDefendantAddress.Text = m_defendant.AddressString

        If IsDate(m_defendant.dob) Then
            dtDefendantDOB.EditValue = m_defendant.dob
        Else
            dtDefendantDOB.EditValue = String.Empty
        End If

        If m_defendant.gender = "0" Then
            optDefendantFemale.Checked = True
        ElseIf m_defendant.gender = "1" Then
            optDefendantMale.Checked = True
        End If

        ' A firm attorney shows by its own name. Any other key is tried as opposing counsel.
        If Attorney.IsAttorneyInMyFirm(m_defendant.custom5) Then
            txtDefendantAttorney.Text = Attorney.GetAttorney(m_defendant.custom5).fullName
        Else
            Dim ocA As New OpposingCounsel()
            ocA = OpposingCounsel.GetOpposingCounsel(m_defendant.custom5)

            ' Same fallback as for the plaintiff, when the client is the plaintiff. When neither lookup finds counsel, the name
            ' shown is whatever fullName the empty OpposingCounsel holds.
            If ocA.id = 0 And m_case.clientPosition = "Plaintiff" And m_case.ocReference.Length > 0 Then
                ' try to repair a break of the opposing counsel
                ocA = OpposingCounsel.GetOpposingCounsel(m_case.ocReference)
                If ocA.id <> 0 Then
                    ' we have found it so LEAP LEAP LEAP
                    m_defendant.custom5 = m_case.ocReference
                End If
                ' else likely they haven't any....no great troubles
            End If
            ' When no counsel is found, the text shows whatever fullName the empty record holds.
            txtDefendantAttorney.Text = ocA.fullName
        End If


    End Sub

    ''' <summary>
    ''' Mirrors ShowDefendant for the plaintiff, with the ocReference fallback used when the client
    ''' is the defendant.
    ''' </summary>
    Private Sub ShowPlaintiff()
        txtPlaintiffName.Text = m_plaintiff.fullName
        txtPlaintiffAddress.Text = m_plaintiff.AddressString

        If IsDate(m_plaintiff.dob) Then
            dtPlaintiffDOB.EditValue = m_plaintiff.dob
        Else
            dtPlaintiffDOB.EditValue = String.Empty
        End If

        If m_plaintiff.gender = "0" Then
            optPlaintiffFemale.Checked = True
        ElseIf m_plaintiff.gender = "1" Then
            optPlaintiffMale.Checked = True
        End If

        ' = checking the attorney originally stores for this client
        If Attorney.IsAttorneyInMyFirm(m_plaintiff.custom5) Then
            txtPlaintiffAttorney.Text = Attorney.GetAttorney(m_plaintiff.custom5).fullName
        Else
            Dim ocA As New OpposingCounsel()
            ocA = OpposingCounsel.GetOpposingCounsel(m_plaintiff.custom5)

            ' The party's custom5 matched neither a firm attorney nor opposing counsel (id 0), so
            ' the case's ocReference is tried instead when the client is the defendant. When that is found, custom5 is changed only
            ' in memory and reaches the database on the next SavePlaintiff.
            If ocA.id = 0 And m_case.clientPosition = "Defendant" And m_case.ocReference.Length > 0 Then
                ' try to repair a break of the opposing counsel
                ocA = OpposingCounsel.GetOpposingCounsel(m_case.ocReference)
                If ocA.id <> 0 Then
                    ' we have found it so LEAP LEAP LEAP
                    m_plaintiff.custom5 = m_case.ocReference
                End If
                ' else likely they haven't any....no great troubles
            End If

            ' When the fallback succeeded, the shown name belongs to the counsel named by the
            ' case's ocReference.
            txtPlaintiffAttorney.Text = ocA.fullName

        End If

    End Sub
#End Region

#Region " Binding "
    ''' <summary>
    ''' Each control's bindings are cleared before adding, because WinForms refuses a second binding
    ''' to the same property. Without this, rebinding after each saved child would throw.
    ''' </summary>
    Private Sub BindChildFields()
        txtChildSSN.DataBindings.Clear()
        ' OnPropertyChanged writes into the child on each text change, not just when the control
        ' is validated.
        txtChildSSN.DataBindings.Add(New Binding("Text", m_currentChild, "ssn", False, DataSourceUpdateMode.OnPropertyChanged))

        txtChildBirthCity.DataBindings.Clear()
        txtChildBirthCity.DataBindings.Add(New Binding("Text", m_currentChild, "cityOfBirth", False, DataSourceUpdateMode.OnPropertyChanged))

        txtChildBirthCounty.DataBindings.Clear()
        txtChildBirthCounty.DataBindings.Add(New Binding("Text", m_currentChild, "countyOfBirth", False, DataSourceUpdateMode.OnPropertyChanged))

        cmbChildBirthState.DataBindings.Clear()
        ' The combo's text is written into stateOfBirth as typed, but SaveChild then overwrites it
        ' from SelectedItem.
        cmbChildBirthState.DataBindings.Add(New Binding("Text", m_currentChild, "stateOfBirth", False, DataSourceUpdateMode.OnPropertyChanged))

        txtChildBirthCountry.DataBindings.Clear()
        txtChildBirthCountry.DataBindings.Add(New Binding("Text", m_currentChild, "countryOfBirth", False, DataSourceUpdateMode.OnPropertyChanged))
    End Sub
    ''' <summary>
    ''' Must be called again whenever m_plaintiff is replaced by another object, or the fields keep
    ''' editing the old one.
    ''' </summary>
    Private Sub BindPlaintiffFields()
        txtPlaintiffPhone.DataBindings.Clear()
        txtPlaintiffPhone.DataBindings.Add(New Binding("Text", m_plaintiff, "phone", False, DataSourceUpdateMode.OnPropertyChanged))

        txtPlaintiffEmail.DataBindings.Clear()
        txtPlaintiffEmail.DataBindings.Add(New Binding("Text", m_plaintiff, "email", False, DataSourceUpdateMode.OnPropertyChanged))

        txtPlaintiffSSN.DataBindings.Clear()
        txtPlaintiffSSN.DataBindings.Add(New Binding("Text", m_plaintiff, "ssn", False, DataSourceUpdateMode.OnPropertyChanged))

    End Sub
    ''' <summary>
    ''' Same rule as BindPlaintiffFields, for m_defendant.
    ''' </summary>
    Private Sub BindDefendantFields()

        txtDefendantPhone.DataBindings.Clear()
        txtDefendantPhone.DataBindings.Add(New Binding("Text", m_defendant, "phone", False, DataSourceUpdateMode.OnPropertyChanged))

        txtDefendantEmail.DataBindings.Clear()
        txtDefendantEmail.DataBindings.Add(New Binding("Text", m_defendant, "email", False, DataSourceUpdateMode.OnPropertyChanged))

        txtDefendantSSN.DataBindings.Clear()
        txtDefendantSSN.DataBindings.Add(New Binding("Text", m_defendant, "ssn", False, DataSourceUpdateMode.OnPropertyChanged))

    End Sub

    ''' <summary>
    ''' Same rule as BindPlaintiffFields, for m_caretaker.
    ''' </summary>
    Private Sub BindCaretakerFields()
        txtCaretakerPhone.DataBindings.Clear()
        txtCaretakerPhone.DataBindings.Add(New Binding("Text", m_caretaker, "phone", False, DataSourceUpdateMode.OnPropertyChanged))

        txtCaretakerEmail.DataBindings.Clear()
        txtCaretakerEmail.DataBindings.Add(New Binding("Text", m_caretaker, "email", False, DataSourceUpdateMode.OnPropertyChanged))

        txtCaretakerSSN.DataBindings.Clear()
        txtCaretakerSSN.DataBindings.Add(New Binding("Text", m_caretaker, "ssn", False, DataSourceUpdateMode.OnPropertyChanged))

    End Sub

#End Region

#Region " Case Saving / Showing / Binding "
    ''' <summary>
    ''' Copies the unbound case controls into m_case and saves it. m_case.Save is not wrapped in
    ''' Try, so its exceptions reach the caller.
    ''' </summary>
    Private Sub SaveCase()

        ' The attorney reference changes only when an Attorney object is selected. Otherwise the
        ' previous aReference is kept.
        If Not cmbCaseAttorney.SelectedItem Is Nothing And TypeOf cmbCaseAttorney.SelectedItem Is Attorney Then
            m_case.aReference = CType(cmbCaseAttorney.SelectedItem, Attorney).bboNum

        End If

        m_case.active = optCaseActive.Checked

        ' A plaintiff client makes the other side the defendant and vice versa. Neither clears
        ' both positions and the ocReference that the Show methods use for counsel fallback.
        If optCasePlaintiff.Checked Then
            m_case.clientPosition = "Plaintiff"
            m_case.nmcPosition = "Defendant"
        ElseIf optCaseDefendant.Checked Then
            m_case.clientPosition = "Defendant"
            m_case.nmcPosition = "Plaintiff"
        Else
            m_case.clientPosition = String.Empty
            m_case.nmcPosition = String.Empty
            m_case.ocReference = String.Empty
        End If

        If optCustomCaseFolder.Checked Then
            ' The custom folder is kept only if it is non-empty and exists on this machine when
            ' saving; otherwise it is stored as empty.
            If txtCustomCaseFolder.Text.Length > 0 And My.Computer.FileSystem.DirectoryExists(txtCustomCaseFolder.Text) Then
                m_case.custom1 = txtCustomCaseFolder.Text
            Else
                m_case.custom1 = String.Empty
            End If
        Else
            m_case.custom1 = String.Empty
        End If

        ' Dates are stored as editor text, read back in ShowCase through IsDate.
        m_case.dateOfDivorce = dtCaseDOD.Text
        m_case.marriedLastDate = dtCaseDLL.Text
        m_case.dateOfMarriage = dtCaseDOM.Text

        If cmbCaseMarriageState.SelectedItem Is Nothing Then
            m_case.stateOfMarriage = String.Empty
            m_case.stateOfMarriageFull = String.Empty
        Else
            ' Like the child's birth state, an unknown code is stored as both code and full name,
            ' and no selection clears both.
            m_case.stateOfMarriage = CStr(cmbCaseMarriageState.SelectedItem)
            m_case.stateOfMarriageFull = TL2Database.GetFullStateName(m_case.stateOfMarriage)
            If m_case.stateOfMarriageFull.Length = 0 Then m_case.stateOfMarriageFull = m_case.stateOfMarriage
        End If

        m_case.Save()

    End Sub

    ''' <summary>
    ''' Pushes m_case into the unbound case controls. The attorney combo must already hold its
    ''' items.
    ''' </summary>
    Private Sub ShowCase()

        For Each a As Attorney In cmbCaseAttorney.Properties.Items
            ' Attorneys are matched by bboNum, the same key SaveCase stores. With no match, the
            ' selection is left unchanged.
            If a.bboNum = m_case.aReference Then
                cmbCaseAttorney.SelectedItem = a
                Exit For
            End If
        Next
        ' Both radios are set, so a case loaded after another never shows both states.
        optCaseActive.Checked = m_case.active
        optCaseInactive.Checked = (Not m_case.active)

        ' = = = = = = = = = = = = = = = = = = = = = = =
        ' = Case Position
        If m_case.clientPosition = "Plaintiff" Then
            optCasePlaintiff.Checked = True
        ElseIf m_case.clientPosition = "Defendant" Then
            optCaseDefendant.Checked = True
        Else
            optCaseNeither.Checked = True
        End If
        ' ===========================================================
        ' = Determine if a custom storage location has been selected
        ' ===========================================================
        If m_case.custom1.Length > 0 And My.Computer.FileSystem.DirectoryExists(m_case.custom1) Then
            optCustomCaseFolder.Checked = True
            txtCustomCaseFolder.Text = m_case.custom1
        End If

        ' = = = = = = = = = = = = = = = = = = = = = = =
        ' = Date;s
        If IsDate(m_case.dateOfMarriage) Then
            dtCaseDOM.EditValue = m_case.dateOfMarriage
        Else
            dtCaseDOM.EditValue = String.Empty
        End If

        If IsDate(m_case.dateOfDivorce) Then
            dtCaseDOD.EditValue = m_case.dateOfDivorce
        Else
            dtCaseDOD.EditValue = String.Empty
        End If

        If IsDate(m_case.marriedLastDate) Then
            dtCaseDLL.EditValue = m_case.marriedLastDate
        Else
            dtCaseDLL.EditValue = String.Empty
        End If
        ' = = = = = = = = = = = = = = = = = = = = = = =
        ' = Married Last Address
        txtCaseMarriedLastAddress.Text = m_case.MarriedAddressString

    End Sub


    ''' <summary>
    ''' Unlike the other Bind methods, these bindings are not cleared first, so this may run only
    ''' once per form or the duplicate Text binding throws.
    ''' </summary>
    Private Sub BindCaseFields()
        txtCaseName.DataBindings.Add(New Binding("Text", m_case, "caseName", False, DataSourceUpdateMode.OnPropertyChanged))
        cmbCaseCounty.DataBindings.Add(New Binding("Text", m_case, "county", False, DataSourceUpdateMode.OnPropertyChanged))
        txtCaseDocket.DataBindings.Add(New Binding("Text", m_case, "docketNo", False, DataSourceUpdateMode.OnPropertyChanged))

        txtCaseMarriageCity.DataBindings.Add(New Binding("Text", m_case, "cityOfMarriage", False, DataSourceUpdateMode.OnPropertyChanged))
        ' SaveCase later overwrites stateOfMarriage from SelectedItem, so typed text that matches
        ' no item does not survive a save.
        cmbCaseMarriageState.DataBindings.Add(New Binding("Text", m_case, "stateOfMarriage", False, DataSourceUpdateMode.OnPropertyChanged))
        txtCaseMarriageCounty.DataBindings.Add(New Binding("Text", m_case, "countyOfMarriage", False, DataSourceUpdateMode.OnPropertyChanged))


    End Sub
#End Region

End Class
