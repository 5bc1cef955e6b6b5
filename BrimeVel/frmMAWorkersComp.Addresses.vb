' Lets the user edit several postal addresses held in the form's record objects, each through the
' same modal dlgAddress dialog. Each edit routine copies the stored street, city, zip and state
' into the dialog and hides its county row. On OK it writes the values back and derives the full
' state name through TL2Database.GetFullStateName. Each address text box opens its routine from
' both a button click and a double click, and logs the event through Utilities.LogUXEvent first.
' After the dialog closes, the routine shows the record's formatted address string in the box, so
' the box reflects the record and not the dialog. Some records carry a second address set, kept in
' fields with a prefix.
Option Strict Off

Imports BranoBexDB

Partial Public Class frmMAWorkersComp
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Round-trips m_employee's address through a new dlgAddress. The Using block disposes the
    ''' dialog whether the user confirms, cancels or an exception escapes. Every Edit...Address
    ''' routine below repeats this sequence: load the fields, preselect the state, hide the county
    ''' row, save on OK, then refresh the text box. A change made here usually belongs in all of
    ''' them.
    ''' </summary>
    Private Sub EditEmployeeAddress()
        Using dlg As New dlgAddress
            ' The fields are preloaded so the dialog opens showing the stored values. The user
            ' edits only the dialog's copy, and nothing reaches m_employee until OK is pressed.
            dlg.txtAddress1.Text = m_employee.address1
            dlg.txtAddress2.Text = m_employee.address2
            dlg.txtCity.Text = m_employee.city
            dlg.txtZip.Text = m_employee.zip
            Dim state As String
            ' Items holds objects, and with Option Strict Off each one is converted to String
            ' implicitly when assigned to state. If no item equals the stored code, for example
            ' when the stored state is empty or not in the list, the combo keeps whatever
            ' selection the dialog gave it.
            For Each state In dlg.cmbState.Properties.Items
                If state = m_employee.state Then
                    dlg.cmbState.SelectedItem = state
                    ' Leaving at the first match means a duplicate entry later in the list never
                    ' takes the selection.
                    Exit For
                End If
            Next

            ' The county row is hidden because no routine in this class reads a county back from
            ' the dialog, so a value typed there would be lost.
            dlg.CountyLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            ' Only an OK result writes back. Cancel, or closing the dialog, leaves m_employee as
            ' it was, although the text box is still refreshed after the Using block.
            If dlg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                m_employee.address1 = dlg.txtAddress1.Text
                m_employee.address2 = dlg.txtAddress2.Text
                m_employee.city = dlg.txtCity.Text
                m_employee.zip = dlg.txtZip.Text
                ' An empty selection clears the code and the full name together, so stateFull
                ' never keeps the name of an earlier state.
                If dlg.cmbState.SelectedItem Is Nothing Then
                    m_employee.state = String.Empty
                    m_employee.stateFull = String.Empty
                Else
                    ' state must be assigned before the next line, because the full name is looked
                    ' up from it.
                    m_employee.state = CStr(dlg.cmbState.SelectedItem)
                    m_employee.stateFull = TL2Database.GetFullStateName(m_employee.state)
                    ' If the lookup yields a zero-length name for a listed code, the code itself
                    ' is stored as the full name. A record with a state therefore never has a
                    ' blank stateFull. For example, a code with no lookup entry ends with state
                    ' and stateFull holding the same text.
                    If m_employee.stateFull.Length = 0 Then m_employee.stateFull = m_employee.state
                End If
            End If
        End Using
        ' Runs after the dialog is disposed and reads only from m_employee. On Cancel it simply
        ' redisplays the unchanged address.
        txtEmployeeAddress.Text = m_employee.AddressString
    End Sub
    ''' <summary>
    ''' Both the button and the double click lead to the same editor. The log call comes before the
    ''' dialog opens, so an edit the user cancels is still recorded.
    ''' </summary>
    Private Sub txtEmployeeAddress_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtEmployeeAddress.ButtonClick
        ' GetCurrentMethod().Name yields this handler's own name, so the log tells a button click
        ' apart from a double click on the same box.
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name)
        EditEmployeeAddress()
    End Sub

    ''' <summary>
    ''' This is the double-click entry into the employee editor, logged under its own handler name.
    ''' </summary>
    Private Sub txtEmployeeAddress_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmployeeAddress.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name)
        EditEmployeeAddress()
    End Sub

    ''' <summary>
    ''' Applies the employee routine's flow to m_employer. It writes only m_employer's address
    ''' fields and txtEmployerAddress, so the two editors can run in any order without affecting
    ''' each other.
    ''' </summary>
    Private Sub EditEmployerAddress()
        Using dlg As New dlgAddress
            dlg.txtAddress1.Text = m_employer.address1
            dlg.txtAddress2.Text = m_employer.address2
            dlg.txtCity.Text = m_employer.city
            dlg.txtZip.Text = m_employer.zip
            Dim state As String
            ' The preselection compares against m_employer.state. An unmatched code leaves the
            ' combo as the dialog set it.
            For Each state In dlg.cmbState.Properties.Items
                If state = m_employer.state Then
                    dlg.cmbState.SelectedItem = state
                    Exit For
                End If
            Next

            dlg.CountyLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            ' The values are copied back only on OK. Any other result leaves m_employer unchanged.
            If dlg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                m_employer.address1 = dlg.txtAddress1.Text
                m_employer.address2 = dlg.txtAddress2.Text
                m_employer.city = dlg.txtCity.Text
                m_employer.zip = dlg.txtZip.Text
                If dlg.cmbState.SelectedItem Is Nothing Then
                    m_employer.state = String.Empty
                    m_employer.stateFull = String.Empty
                Else
                    m_employer.state = CStr(dlg.cmbState.SelectedItem)
                    m_employer.stateFull = TL2Database.GetFullStateName(m_employer.state)
                    ' When GetFullStateName yields a zero-length name, the code stands in for the
                    ' full name, as in the employee editor.
                    If m_employer.stateFull.Length = 0 Then m_employer.stateFull = m_employer.state
                End If
            End If
        End Using
        ' Refreshed from AddressString whatever the dialog returned.
        txtEmployerAddress.Text = m_employer.AddressString
    End Sub
    ''' <summary>
    ''' Logs the click, then opens the employer editor.
    ''' </summary>
    Private Sub txtEmployerAddress_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtEmployerAddress.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name)
        EditEmployerAddress()
    End Sub

    ''' <summary>
    ''' The double-click path, logged under this handler's name.
    ''' </summary>
    Private Sub txtEmployerAddress_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmployerAddress.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name)
        EditEmployerAddress()
    End Sub

    ''' <summary>
    ''' Edits the CR-prefixed address on m_insurer. EditInsurerAddress edits a separate set of
    ''' fields on the same object. The two routines touch different fields, so saving one never
    ''' overwrites the other.
    ''' </summary>
    Private Sub EditInsurerRepAddress()
        Using dlg As New dlgAddress
            dlg.txtAddress1.Text = m_insurer.CRaddress1
            dlg.txtAddress2.Text = m_insurer.CRaddress2
            dlg.txtCity.Text = m_insurer.CRcity
            dlg.txtZip.Text = m_insurer.CRzip
            Dim state As String
            For Each state In dlg.cmbState.Properties.Items
                ' Compares against CRstate rather than state, so the preselection reflects this
                ' second address.
                If state = m_insurer.CRstate Then
                    dlg.cmbState.SelectedItem = state
                    Exit For
                End If
            Next

            dlg.CountyLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            ' Only OK writes the CR fields back.
            If dlg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                m_insurer.CRaddress1 = dlg.txtAddress1.Text
                m_insurer.CRaddress2 = dlg.txtAddress2.Text
                m_insurer.CRcity = dlg.txtCity.Text
                m_insurer.CRzip = dlg.txtZip.Text
                If dlg.cmbState.SelectedItem Is Nothing Then
                    m_insurer.CRstate = String.Empty
                    m_insurer.CRstateFull = String.Empty
                Else
                    m_insurer.CRstate = CStr(dlg.cmbState.SelectedItem)
                    ' CRstateFull is derived from CRstate, which must be assigned first.
                    m_insurer.CRstateFull = TL2Database.GetFullStateName(m_insurer.CRstate)
                    ' The same zero-length fallback keeps CRstateFull filled whenever CRstate is
                    ' set.
                    If m_insurer.CRstateFull.Length = 0 Then m_insurer.CRstateFull = m_insurer.CRstate
                End If
            End If
        End Using
        ' Shows CRAddressString, the formatted form of the CR fields, and not the insurer's main
        ' AddressString.
        txtInsurerRepAddress.Text = m_insurer.CRAddressString
    End Sub
    ''' <summary>
    ''' Logs, then edits the CR address of the insurer.
    ''' </summary>
    Private Sub txtInsurerRepAddress_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtInsurerRepAddress.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name)
        EditInsurerRepAddress()
    End Sub

    ''' <summary>
    ''' The double-click entry into the same CR editor.
    ''' </summary>
    Private Sub txtInsurerRepAddress_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInsurerRepAddress.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name)
        EditInsurerRepAddress()
    End Sub

    ''' <summary>
    ''' Edits m_insurer's unprefixed address fields. The CR set on the same object is left to
    ''' EditInsurerRepAddress.
    ''' </summary>
    Private Sub EditInsurerAddress()
        Using dlg As New dlgAddress
            dlg.txtAddress1.Text = m_insurer.address1
            dlg.txtAddress2.Text = m_insurer.address2
            dlg.txtCity.Text = m_insurer.city
            dlg.txtZip.Text = m_insurer.zip
            Dim state As String
            For Each state In dlg.cmbState.Properties.Items
                ' Compares against the unprefixed state field. CRstate plays no part here.
                If state = m_insurer.state Then
                    dlg.cmbState.SelectedItem = state
                    Exit For
                End If
            Next

            dlg.CountyLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            If dlg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                m_insurer.address1 = dlg.txtAddress1.Text
                m_insurer.address2 = dlg.txtAddress2.Text
                m_insurer.city = dlg.txtCity.Text
                m_insurer.zip = dlg.txtZip.Text
                ' With no state selected, both state and stateFull are cleared together.
                If dlg.cmbState.SelectedItem Is Nothing Then
                    m_insurer.state = String.Empty
                    m_insurer.stateFull = String.Empty
                Else
                    m_insurer.state = CStr(dlg.cmbState.SelectedItem)
                    m_insurer.stateFull = TL2Database.GetFullStateName(m_insurer.state)
                    ' A zero-length lookup result is replaced by the code itself.
                    If m_insurer.stateFull.Length = 0 Then m_insurer.stateFull = m_insurer.state
                End If
            End If
        End Using
        ' Displays AddressString, which is built from the fields this routine just wrote.
        txtInsurerAddress.Text = m_insurer.AddressString
    End Sub
    ''' <summary>
    ''' Logs, then opens the main insurer editor.
    ''' </summary>
    Private Sub txtInsurerAddress_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtInsurerAddress.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name)
        EditInsurerAddress()
    End Sub

    ''' <summary>
    ''' The double-click path into the main insurer editor.
    ''' </summary>
    Private Sub txtInsurerAddress_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInsurerAddress.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name)
        EditInsurerAddress()
    End Sub

    ''' <summary>
    ''' Edits the unprefixed address of m_medicalTreatment. The same object also holds the
    ''' P-prefixed set edited by EditMTPhysicianAddress, and this routine does not touch those
    ''' fields.
    ''' </summary>
    Private Sub EditMTFacilityAddress()
        Using dlg As New dlgAddress
            dlg.txtAddress1.Text = m_medicalTreatment.address1
            dlg.txtAddress2.Text = m_medicalTreatment.address2
            dlg.txtCity.Text = m_medicalTreatment.city
            dlg.txtZip.Text = m_medicalTreatment.zip
            Dim state As String
            For Each state In dlg.cmbState.Properties.Items
                ' The preselection uses the unprefixed state field.
                If state = m_medicalTreatment.state Then
                    dlg.cmbState.SelectedItem = state
                    Exit For
                End If
            Next

            dlg.CountyLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            ' Fields change only on OK.
            If dlg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                m_medicalTreatment.address1 = dlg.txtAddress1.Text
                m_medicalTreatment.address2 = dlg.txtAddress2.Text
                m_medicalTreatment.city = dlg.txtCity.Text
                m_medicalTreatment.zip = dlg.txtZip.Text
                If dlg.cmbState.SelectedItem Is Nothing Then
                    m_medicalTreatment.state = String.Empty
                    m_medicalTreatment.stateFull = String.Empty
                Else
                    m_medicalTreatment.state = CStr(dlg.cmbState.SelectedItem)
                    m_medicalTreatment.stateFull = TL2Database.GetFullStateName(m_medicalTreatment.state)
                    ' Falls back to the code when the full-name lookup is zero-length.
                    If m_medicalTreatment.stateFull.Length = 0 Then m_medicalTreatment.stateFull = m_medicalTreatment.state
                End If
            End If
        End Using
        ' Refreshed from the unprefixed AddressString after the dialog is disposed.
        txtMTFacilityAddress.Text = m_medicalTreatment.AddressString
    End Sub
    ''' <summary>
    ''' Logs, then edits the MT facility address.
    ''' </summary>
    Private Sub txtMTFacilityAddress_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtMTFacilityAddress.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name)
        EditMTFacilityAddress()
    End Sub

    ''' <summary>
    ''' The double-click entry into the same editor.
    ''' </summary>
    Private Sub txtMTFacilityAddress_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMTFacilityAddress.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name)
        EditMTFacilityAddress()
    End Sub

    ''' <summary>
    ''' Edits the P-prefixed address fields of m_medicalTreatment. The unprefixed fields on that
    ''' object are left alone.
    ''' </summary>
    Private Sub EditMTPhysicianAddress()
        Using dlg As New dlgAddress
            dlg.txtAddress1.Text = m_medicalTreatment.Paddress1
            dlg.txtAddress2.Text = m_medicalTreatment.Paddress2
            dlg.txtCity.Text = m_medicalTreatment.Pcity
            dlg.txtZip.Text = m_medicalTreatment.Pzip
            Dim state As String
            For Each state In dlg.cmbState.Properties.Items
                ' Matches against Pstate, so the combo shows this second address's state.
                If state = m_medicalTreatment.Pstate Then
                    dlg.cmbState.SelectedItem = state
                    Exit For
                End If
            Next

            dlg.CountyLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            ' The P fields are written only on OK.
            If dlg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                m_medicalTreatment.Paddress1 = dlg.txtAddress1.Text
                m_medicalTreatment.Paddress2 = dlg.txtAddress2.Text
                m_medicalTreatment.Pcity = dlg.txtCity.Text
                m_medicalTreatment.Pzip = dlg.txtZip.Text
                ' Clearing Pstate and PstateFull together keeps the pair consistent.
                If dlg.cmbState.SelectedItem Is Nothing Then
                    m_medicalTreatment.Pstate = String.Empty
                    m_medicalTreatment.PstateFull = String.Empty
                Else
                    m_medicalTreatment.Pstate = CStr(dlg.cmbState.SelectedItem)
                    m_medicalTreatment.PstateFull = TL2Database.GetFullStateName(m_medicalTreatment.Pstate)
                    ' PstateFull falls back to Pstate when the lookup yields a zero-length name.
                    If m_medicalTreatment.PstateFull.Length = 0 Then m_medicalTreatment.PstateFull = m_medicalTreatment.Pstate
                End If
            End If
        End Using
        ' Shows PAddressString, built from the P fields, in txtMTPhysicianAddress.
        txtMTPhysicianAddress.Text = m_medicalTreatment.PAddressString
    End Sub
    ''' <summary>
    ''' Logs, then opens the P-field editor.
    ''' </summary>
    Private Sub txtMTPhysicianAddress_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtMTPhysicianAddress.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name)
        EditMTPhysicianAddress()
    End Sub

    ''' <summary>
    ''' The double-click entry into the same editor.
    ''' </summary>
    Private Sub txtMTPhysicianAddress_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMTPhysicianAddress.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name)
        EditMTPhysicianAddress()
    End Sub

    ''' <summary>
    ''' Applies the shared address flow to m_thirdParty's address fields and txtTPAddress.
    ''' </summary>
    Private Sub EditTPAddress()
        Using dlg As New dlgAddress
            dlg.txtAddress1.Text = m_thirdParty.address1
            dlg.txtAddress2.Text = m_thirdParty.address2
            dlg.txtCity.Text = m_thirdParty.city
            dlg.txtZip.Text = m_thirdParty.zip
            Dim state As String
            For Each state In dlg.cmbState.Properties.Items
                ' The first list item equal to m_thirdParty.state is selected. With no match, the
                ' dialog's own selection stays.
                If state = m_thirdParty.state Then
                    dlg.cmbState.SelectedItem = state
                    Exit For
                End If
            Next

            dlg.CountyLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            ' Only OK changes m_thirdParty.
            If dlg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                m_thirdParty.address1 = dlg.txtAddress1.Text
                m_thirdParty.address2 = dlg.txtAddress2.Text
                m_thirdParty.city = dlg.txtCity.Text
                m_thirdParty.zip = dlg.txtZip.Text
                If dlg.cmbState.SelectedItem Is Nothing Then
                    m_thirdParty.state = String.Empty
                    m_thirdParty.stateFull = String.Empty
                Else
                    m_thirdParty.state = CStr(dlg.cmbState.SelectedItem)
                    m_thirdParty.stateFull = TL2Database.GetFullStateName(m_thirdParty.state)
                    ' A code with a zero-length full name is stored as its own full name.
                    If m_thirdParty.stateFull.Length = 0 Then m_thirdParty.stateFull = m_thirdParty.state
                End If
            End If
        End Using
        ' Redisplays AddressString on every normal exit, including Cancel.
        txtTPAddress.Text = m_thirdParty.AddressString
    End Sub
    ''' <summary>
    ''' Logs, then opens the TP editor.
    ''' </summary>
    Private Sub txtTPAddress_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtTPAddress.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name)
        EditTPAddress()
    End Sub

    ''' <summary>
    ''' The double-click path, logged under its own name.
    ''' </summary>
    Private Sub txtTPAddress_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTPAddress.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name)
        EditTPAddress()
    End Sub

    ''' <summary>
    ''' Edits the unprefixed address of m_thirdPartyInsurer. Its CR-prefixed set is handled by
    ''' EditTPIRepAddress.
    ''' </summary>
    Private Sub EditTPIAddress()
        Using dlg As New dlgAddress
            dlg.txtAddress1.Text = m_thirdPartyInsurer.address1
            dlg.txtAddress2.Text = m_thirdPartyInsurer.address2
            dlg.txtCity.Text = m_thirdPartyInsurer.city
            dlg.txtZip.Text = m_thirdPartyInsurer.zip
            Dim state As String
            For Each state In dlg.cmbState.Properties.Items
                ' Compares against the unprefixed state, not CRstate.
                If state = m_thirdPartyInsurer.state Then
                    dlg.cmbState.SelectedItem = state
                    Exit For
                End If
            Next

            dlg.CountyLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            ' Writes back only when the dialog returns OK.
            If dlg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                m_thirdPartyInsurer.address1 = dlg.txtAddress1.Text
                m_thirdPartyInsurer.address2 = dlg.txtAddress2.Text
                m_thirdPartyInsurer.city = dlg.txtCity.Text
                m_thirdPartyInsurer.zip = dlg.txtZip.Text
                If dlg.cmbState.SelectedItem Is Nothing Then
                    m_thirdPartyInsurer.state = String.Empty
                    m_thirdPartyInsurer.stateFull = String.Empty
                Else
                    m_thirdPartyInsurer.state = CStr(dlg.cmbState.SelectedItem)
                    m_thirdPartyInsurer.stateFull = TL2Database.GetFullStateName(m_thirdPartyInsurer.state)
                    ' The zero-length fallback keeps stateFull non-empty whenever state is set.
                    If m_thirdPartyInsurer.stateFull.Length = 0 Then m_thirdPartyInsurer.stateFull = m_thirdPartyInsurer.state
                End If
            End If
        End Using
        ' Displays AddressString for the unprefixed set.
        txtTPIAddress.Text = m_thirdPartyInsurer.AddressString
    End Sub
    ''' <summary>
    ''' Logs, then opens the TPI editor.
    ''' </summary>
    Private Sub txtTPIAddress_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtTPIAddress.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name)
        EditTPIAddress()
    End Sub

    ''' <summary>
    ''' The double-click entry into the TPI editor.
    ''' </summary>
    Private Sub txtTPIAddress_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTPIAddress.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name)
        EditTPIAddress()
    End Sub

    ''' <summary>
    ''' Edits the CR-prefixed address on m_thirdPartyInsurer. It touches none of the unprefixed
    ''' fields that EditTPIAddress maintains on the same object.
    ''' </summary>
    Private Sub EditTPIRepAddress()
        Using dlg As New dlgAddress
            dlg.txtAddress1.Text = m_thirdPartyInsurer.CRaddress1
            dlg.txtAddress2.Text = m_thirdPartyInsurer.CRaddress2
            dlg.txtCity.Text = m_thirdPartyInsurer.CRcity
            dlg.txtZip.Text = m_thirdPartyInsurer.CRzip
            Dim state As String
            For Each state In dlg.cmbState.Properties.Items
                ' Preselects using CRstate, the state of this second address set.
                If state = m_thirdPartyInsurer.CRstate Then
                    dlg.cmbState.SelectedItem = state
                    Exit For
                End If
            Next

            dlg.CountyLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            If dlg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                m_thirdPartyInsurer.CRaddress1 = dlg.txtAddress1.Text
                m_thirdPartyInsurer.CRaddress2 = dlg.txtAddress2.Text
                m_thirdPartyInsurer.CRcity = dlg.txtCity.Text
                m_thirdPartyInsurer.CRzip = dlg.txtZip.Text
                ' No selection clears CRstate and CRstateFull together.
                If dlg.cmbState.SelectedItem Is Nothing Then
                    m_thirdPartyInsurer.CRstate = String.Empty
                    m_thirdPartyInsurer.CRstateFull = String.Empty
                Else
                    m_thirdPartyInsurer.CRstate = CStr(dlg.cmbState.SelectedItem)
                    m_thirdPartyInsurer.CRstateFull = TL2Database.GetFullStateName(m_thirdPartyInsurer.CRstate)
                    ' CRstateFull takes the code when the lookup yields a zero-length name.
                    If m_thirdPartyInsurer.CRstateFull.Length = 0 Then m_thirdPartyInsurer.CRstateFull = m_thirdPartyInsurer.CRstate
                End If
            End If
        End Using
        ' Shows CRAddressString, not AddressString, so txtTPIRepAddress reflects only the CR
        ' fields.
        txtTPIRepAddress.Text = m_thirdPartyInsurer.CRAddressString
    End Sub
    ''' <summary>
    ''' Logs, then opens the CR editor for the third-party insurer.
    ''' </summary>
    Private Sub txtTPIRepAddress_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtTPIRepAddress.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name)
        EditTPIRepAddress()
    End Sub

    ''' <summary>
    ''' The double-click path into the same CR editor.
    ''' </summary>
    Private Sub txtTPIRepAddress_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTPIRepAddress.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name)
        EditTPIRepAddress()
    End Sub

    ''' <summary>
    ''' Applies the shared address flow to m_vr, writing only its address fields and txtVRAddress.
    ''' </summary>
    Private Sub EditVRAddress()
        Using dlg As New dlgAddress
            dlg.txtAddress1.Text = m_vr.address1
            dlg.txtAddress2.Text = m_vr.address2
            dlg.txtCity.Text = m_vr.city
            dlg.txtZip.Text = m_vr.zip
            Dim state As String
            For Each state In dlg.cmbState.Properties.Items
                ' Matches m_vr.state against the combo items. With no match, the combo's selection
                ' is left as the dialog set it.
                If state = m_vr.state Then
                    dlg.cmbState.SelectedItem = state
                    Exit For
                End If
            Next

            dlg.CountyLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            ' m_vr changes only on OK.
            If dlg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                m_vr.address1 = dlg.txtAddress1.Text
                m_vr.address2 = dlg.txtAddress2.Text
                m_vr.city = dlg.txtCity.Text
                m_vr.zip = dlg.txtZip.Text
                If dlg.cmbState.SelectedItem Is Nothing Then
                    m_vr.state = String.Empty
                    m_vr.stateFull = String.Empty
                Else
                    m_vr.state = CStr(dlg.cmbState.SelectedItem)
                    m_vr.stateFull = TL2Database.GetFullStateName(m_vr.state)
                    ' Falls back to the code when GetFullStateName yields a zero-length name.
                    If m_vr.stateFull.Length = 0 Then m_vr.stateFull = m_vr.state
                End If
            End If
        End Using
        ' Refreshed from m_vr.AddressString after the dialog is disposed.
        txtVRAddress.Text = m_vr.AddressString
    End Sub
    ''' <summary>
    ''' Logs, then opens the m_vr address editor.
    ''' </summary>
    Private Sub txtVRAddress_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtVRAddress.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name)
        EditVRAddress()
    End Sub

    ''' <summary>
    ''' The double-click entry into the same editor, logged under this handler's name.
    ''' </summary>
    Private Sub txtVRAddress_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVRAddress.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name)
        EditVRAddress()
    End Sub
End Class
