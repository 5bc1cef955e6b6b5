' Dialog for choosing who represents a party: an attorney from the user's own list, another
' attorney typed in or picked from a chooser, the party itself (pro se), or none. The address is
' kept in one of two structures. m_ProSeInfo is used while the pro se option is checked, and
' m_address is used otherwise. EditAddress reads and writes whichever one matches optProSe at that
' moment, then rewrites txtOtherAddress from it. Save and Cancel only set DialogResult and close,
' so the results stay in the public fields and the form's controls.
Imports System.Text
Imports BranoBexDB

Public Class dlgPartyAttorney

    ' This dialog can be used to add or edit Attorney information for a party

    Public Structure ProSeInfo
        Dim name As String
        Dim addressString As String
        Dim address1 As String
        Dim address2 As String
        Dim city As String
        Dim state As String
        Dim stateFull As String
        Dim zip As String

        ''' <summary>
        ''' Joins only the non-empty parts, so missing fields leave no stray separators. Parts are
        ''' joined with ", " and the zip with a space. For example, address1 "12 Main St", an empty
        ''' address2, city "Springfield", state "MA" and zip "01101" give "12 Main St, Springfield,
        ''' MA 01101". A zip alone gives "01101" with no leading space. stateFull is not used.
        ''' </summary>
        Public ReadOnly Property GetAddressString As String
            Get
                Dim s As StringBuilder = New StringBuilder
                If Not String.IsNullOrEmpty(address1) Then s.Append(address1)
                If Not String.IsNullOrEmpty(address2) Then
                    If s.Length > 0 Then s.Append(", ")
                    s.Append(address2)
                End If
                If Not String.IsNullOrEmpty(city) Then
                    If s.Length > 0 Then s.Append(", ")
                    s.Append(city)
                End If
                If Not String.IsNullOrEmpty(state) Then
                    If s.Length > 0 Then s.Append(", ")
                    s.Append(state)
                End If
                If Not String.IsNullOrEmpty(zip) Then
                    If s.Length > 0 Then s.Append(" ")
                    s.Append(zip)
                End If
                Return s.ToString
            End Get
        End Property

        Dim phone As String
        Dim fax As String
        Dim email As String

    End Structure
    ''' <summary>
    ''' Public, so it can be reached from outside the dialog. optAttorney_CheckedChanged copies it
    ''' into the text boxes whenever pro se becomes checked.
    ''' </summary>
    Public m_ProSeInfo As ProSeInfo

    ''' <summary>
    ''' Same address fields and formatting as ProSeInfo, without name or contact data. Used for the
    ''' attorney's address when pro se is not checked.
    ''' </summary>
    Structure AddressInfo
        Dim addressString As String
        Dim address1 As String
        Dim address2 As String
        Dim city As String
        Dim state As String
        Dim stateFull As String
        Dim zip As String

        Public ReadOnly Property GetAddressString As String
            Get
                Dim s As StringBuilder = New StringBuilder
                If Not String.IsNullOrEmpty(address1) Then s.Append(address1)
                If Not String.IsNullOrEmpty(address2) Then
                    If s.Length > 0 Then s.Append(", ")
                    s.Append(address2)
                End If
                If Not String.IsNullOrEmpty(city) Then
                    If s.Length > 0 Then s.Append(", ")
                    s.Append(city)
                End If
                If Not String.IsNullOrEmpty(state) Then
                    If s.Length > 0 Then s.Append(", ")
                    s.Append(state)
                End If
                If Not String.IsNullOrEmpty(zip) Then
                    If s.Length > 0 Then s.Append(" ")
                    s.Append(zip)
                End If
                Return s.ToString
            End Get
        End Property

    End Structure

    ''' <summary>
    ''' Filled either by the attorney chooser in cmbOtherName_ButtonClick or by EditAddress, so a
    ''' later edit starts from the chosen attorney's address.
    ''' </summary>
    Public m_address As AddressInfo

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Nothing is validated or copied here. The caller sees only DialogResult.OK, and the entered
    ''' data stays in the controls and fields.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' One handler serves all four options. Any change that leaves pro se unchecked runs the Else
    ''' branch, which brings back the BBO and firm rows.
    ''' </summary>
    Private Sub optAttorney_CheckedChanged(sender As Object, e As EventArgs) Handles optMyAttorney.CheckedChanged, optOtherAttorney.CheckedChanged, _
        optProSe.CheckedChanged, optNone.CheckedChanged
        If optProSe.Checked Then
            BBOLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            FirmLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            ' Overwrites whatever was typed into the name and contact boxes, and switching away
            ' again does not restore it. Setting the name also raises txtOtherName_TextChanged,
            ' which leaves the options alone because pro se is checked.
            txtOtherName.Text = m_ProSeInfo.name
            txtOtherAddress.Text = m_ProSeInfo.addressString
            txtOtherPhone.Text = m_ProSeInfo.phone
            txtOtherFax.Text = m_ProSeInfo.fax
            txtOtherEmail.Text = m_ProSeInfo.email
        Else
            BBOLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
            FirmLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
        End If
    End Sub

    ''' <summary>
    ''' Preloads dlgAddress from the structure that matches the current option, hides its county
    ''' row, and writes the edits back only on OK. The display text is refreshed in every case.
    ''' </summary>
    Private Sub EditAddress()
        Using dlg = New dlgAddress()
            If optProSe.Checked Then
                dlg.txtAddress1.Text = m_ProSeInfo.address1
                dlg.txtAddress1.Text = m_ProSeInfo.address1
                dlg.txtAddress2.Text = m_ProSeInfo.address2
                dlg.txtCity.Text = m_ProSeInfo.city
                dlg.txtZip.Text = m_ProSeInfo.zip
                ' States are matched by exact string. If the stored state is not in the list,
                ' nothing is selected, so pressing OK stores an empty state.
                For Each s As String In dlg.cmbState.Properties.Items
                    If s = m_ProSeInfo.state Then
                        dlg.cmbState.SelectedItem = s
                        Exit For
                    End If
                Next
            Else
                dlg.txtAddress1.Text = m_address.address1
                dlg.txtAddress2.Text = m_address.address2
                dlg.txtCity.Text = m_address.city
                dlg.txtZip.Text = m_address.zip
                For Each s As String In dlg.cmbState.Properties.Items
                    If s = m_address.state Then
                        dlg.cmbState.SelectedItem = s
                        Exit For
                    End If
                Next
            End If

            dlg.CountyLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            If dlg.ShowDialog() = DialogResult.OK Then
                If optProSe.Checked Then
                    m_ProSeInfo.address1 = dlg.txtAddress1.Text
                    m_ProSeInfo.address2 = dlg.txtAddress2.Text
                    m_ProSeInfo.city = dlg.txtCity.Text
                    m_ProSeInfo.zip = dlg.txtZip.Text
                    If dlg.cmbState.SelectedItem Is Nothing Then
                        m_ProSeInfo.state = String.Empty
                        m_ProSeInfo.stateFull = String.Empty

                    Else
                        ' SelectedItem is an Object and is converted to String implicitly here.
                        m_ProSeInfo.state = dlg.cmbState.SelectedItem
                        m_ProSeInfo.stateFull = TL2Database.GetFullStateName(m_ProSeInfo.state)
                        ' An empty lookup result falls back to the abbreviation, so "MA" with no
                        ' match gives stateFull "MA".
                        If m_ProSeInfo.stateFull.Length = 0 Then
                            m_ProSeInfo.stateFull = m_ProSeInfo.state
                        End If
                    End If
                    ' Keeps the cached string in step, because optAttorney_CheckedChanged shows
                    ' addressString rather than recomputing it.
                    m_ProSeInfo.addressString = m_ProSeInfo.GetAddressString
                Else
                    m_address.address1 = dlg.txtAddress1.Text
                    m_address.address2 = dlg.txtAddress2.Text
                    m_address.city = dlg.txtCity.Text
                    m_address.zip = dlg.txtZip.Text
                    If dlg.cmbState.SelectedItem Is Nothing Then
                        m_address.state = String.Empty
                        m_address.stateFull = String.Empty

                    Else
                        m_address.state = dlg.cmbState.SelectedItem
                        m_address.stateFull = TL2Database.GetFullStateName(m_address.state)
                        If m_address.stateFull.Length = 0 Then
                            m_address.stateFull = m_address.state
                        End If
                    End If
                End If
            End If
        End Using
        ' Runs after Cancel too, so the box always shows the formatted form of the stored
        ' structure.
        If optProSe.Checked Then
            txtOtherAddress.Text = m_ProSeInfo.GetAddressString
        Else
            txtOtherAddress.Text = m_address.GetAddressString
        End If
    End Sub

    ''' <summary>
    ''' The button and the double-click below both open the same address editor.
    ''' </summary>
    Private Sub txtOtherAddress_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtOtherAddress.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        EditAddress()
    End Sub

    Private Sub txtOtherAddress_DoubleClick(sender As Object, e As EventArgs) Handles txtOtherAddress.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        EditAddress()
    End Sub


    ''' <summary>
    ''' Items from the designer are cleared first, so the combo holds only the list from
    ''' Attorney.GetAttorneys.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        cmbMyAttorneys.Properties.Items.Clear()
        cmbMyAttorneys.Properties.Items.AddRange(Attorney.GetAttorneys)
    End Sub

    ''' <summary>
    ''' Picking any attorney checks the my-attorney option, and through optAttorney_CheckedChanged
    ''' that shows the BBO and firm rows.
    ''' </summary>
    Private Sub cmbMyAttorneys_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbMyAttorneys.SelectedValueChanged
        If cmbMyAttorneys.SelectedItem IsNot Nothing Then
            optMyAttorney.Checked = True
        End If
    End Sub

    Private Sub cmbOtherName_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtOtherName.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        ' Reacts only to a glyph-kind button that has an image, and ignores the editor's other
        ' buttons.
        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph And e.Button.Image IsNot Nothing Then
            Using dlg = New dlgChooseAttorney
                If dlg.ShowDialog = DialogResult.OK Then
                    ' The chooser hands back its selection in Tag. The type check means a
                    ' cancelled or empty choice changes nothing.
                    If TypeOf dlg.Tag Is TLCommon.CommonAttorney Then
                        Dim theAttorney As TLCommon.CommonAttorney = New TLCommon.CommonAttorney
                        theAttorney = CType(dlg.Tag, TLCommon.CommonAttorney)
                        ' This raises txtOtherName_TextChanged, which may check the other-attorney
                        ' option.
                        txtOtherName.Text = theAttorney.nameFML
                        txtOtherBBO.Text = theAttorney.BBO
                        txtOtherFirm.Text = theAttorney.firmName

                        ' The box shows the attorney's own AddressString, while m_address gets the
                        ' parts so EditAddress can start from them.
                        txtOtherAddress.Text = theAttorney.AddressString
                        m_address.address1 = theAttorney.address1
                        m_address.address2 = theAttorney.address2
                        m_address.city = theAttorney.city
                        m_address.state = theAttorney.state
                        m_address.stateFull = theAttorney.stateFull
                        m_address.zip = theAttorney.zip

                        txtOtherPhone.Text = theAttorney.phone
                        txtOtherFax.Text = theAttorney.fax
                        txtOtherEmail.Text = theAttorney.email
                        theAttorney = Nothing
                    End If
                End If
            End Using
        End If
    End Sub

    Private Sub txtOtherName_TextChanged(sender As Object, e As EventArgs) Handles txtOtherName.TextChanged
        ' An empty name changes nothing. A non-empty name moves the selection from my-attorney or
        ' none to other-attorney, but never away from pro se.
        If txtOtherName.Text.Length > 0 Then
            If optOtherAttorney.Checked = False And optProSe.Checked = False Then
                optOtherAttorney.Checked = True
            End If
        End If
    End Sub

End Class
