' A modal dialog for editing an attorney's details. On Shown it fills its text boxes from the
' Clone() of the CommonAttorney passed in Tag. The name and address sub-dialogs write their fields
' into that same myAttorney and then redisplay the combined strings. Save copies the remaining
' boxes into myAttorney and, when it has a SourceObject, calls UpdateSource and then Save before
' closing with OK.
Imports BranoBexDB

Public Class dlgEditAttorney
    ''' <summary>
    ''' Starts as a blank attorney, so the form still works when Tag holds no CommonAttorney.
    ''' </summary>
    Dim myAttorney As TLCommon.CommonAttorney = New TLCommon.CommonAttorney

    Private Sub dlgEditAttorney_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        If TypeOf Me.Tag Is TLCommon.CommonAttorney Then
            ' If Tag is Nothing or another type, the blank default above is shown instead.
            myAttorney = DirectCast(Me.Tag, TLCommon.CommonAttorney).Clone()
        End If

        With myAttorney
            Me.txtCase.Text = TLCase.GetCase(.case_id).caseName
            Me.txtRole.Text = myAttorney.GetClientName

            Me.txtName.Text = .nameFML
            ' A name stored only as one full string, with empty first, middle and last parts,
            ' cannot be rebuilt by the name dialog. The box becomes typeable and its edit button
            ' is hidden, and btnSave_Click relies on this ReadOnly flag to know whether to read
            ' the typed name back.
            If .nameFML.Length > 0 And .firstName.Length = 0 And .middleName.Length = 0 And .lastName.Length = 0 Then
                Me.txtName.ReadOnly = False
                Me.txtName.Properties.Buttons(0).Visible = False
            End If

            Me.txtAddress.Text = .AddressString
            Me.txtFirm.Text = .firmName
            Me.txtBBO.Text = .bbo

            Me.txtPhone.Text = .phone
            Me.txtFax.Text = .fax
            Me.txtEmail.Text = .email
        End With
    End Sub

    Private Sub txtName_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtName.ButtonClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)

        ' Only the glyph button captioned "Edit..." opens the editor; any other button on the box
        ' is ignored here.
        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph And e.Button.Caption = "Edit..." Then
            EditName()
        End If
    End Sub
    Private Sub txtName_DoubleClick(sender As Object, e As EventArgs) Handles txtName.DoubleClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)

        ' Double-clicking opens the name dialog only in parts mode; in typed-name mode it leaves
        ' the box free for typing.
        If txtName.ReadOnly Then
            EditName()
        End If
    End Sub

    Private Sub txtAddress_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtAddress.ButtonClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)

        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph And e.Button.Caption = "Edit..." Then
            EditAddress()
        End If
    End Sub
    Private Sub txtAddress_DoubleClick(sender As Object, e As EventArgs) Handles txtAddress.DoubleClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)

        ' Unlike the name box, the address box opens its editor on any double-click.
        EditAddress()
    End Sub

    Private Sub EditAddress()
        '  Address Dialog
        Using dlg As New dlgAddress
            dlg.txtAddress1.Text = myAttorney.address1
            dlg.txtAddress2.Text = myAttorney.address2
            dlg.txtCity.Text = myAttorney.city
            dlg.txtZip.Text = myAttorney.zip

            '  find the State
            For Each aState As String In dlg.cmbState.Properties.Items
                ' Matches by exact string. If nothing matches, the combo stays unselected, and
                ' pressing OK then clears both state fields.
                If aState = myAttorney.state Then
                    dlg.cmbState.SelectedItem = aState
                    Exit For
                End If
            Next

            '  hide the county option
            dlg.CountyLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never

            '  show the dialog
            If dlg.ShowDialog = DialogResult.OK Then
                myAttorney.address1 = dlg.txtAddress1.Text
                myAttorney.address2 = dlg.txtAddress2.Text
                myAttorney.city = dlg.txtCity.Text
                myAttorney.zip = dlg.txtZip.Text

                If dlg.cmbState.SelectedItem Is Nothing Then
                    myAttorney.state = String.Empty
                    myAttorney.stateFull = String.Empty
                Else
                    myAttorney.state = dlg.cmbState.SelectedItem
                    myAttorney.stateFull = TL2Database.GetFullStateName(myAttorney.state)
                    ' If the lookup returns an empty name, such as for an unrecognised code, the
                    ' abbreviation is used as the full name.
                    If myAttorney.stateFull.Length = 0 Then myAttorney.stateFull = myAttorney.state
                End If
            End If
        End Using

        '  put the address back together
        Me.txtAddress.Text = myAttorney.AddressString
    End Sub
    Private Sub EditName()
        Using dlg As New dlgName
            dlg.txtFirstName.Text = myAttorney.firstName
            dlg.txtMiddleName.Text = myAttorney.middleName
            dlg.txtLastName.Text = myAttorney.lastName

            '  hide the maiden name
            dlg.LayoutControlMaidenName.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never

            If dlg.ShowDialog = DialogResult.OK Then
                myAttorney.firstName = dlg.txtFirstName.Text
                myAttorney.middleName = dlg.txtMiddleName.Text
                myAttorney.lastName = dlg.txtLastName.Text
            End If
        End Using

        ' The box is refreshed even when the dialog is cancelled, so it always shows the current
        ' nameFML.
        Me.txtName.Text = myAttorney.nameFML
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)

        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)

        '   update the party
        With myAttorney
            ' In typed-name mode the free text becomes nameFML; otherwise the name comes from the
            ' parts set in EditName.
            If Me.txtName.ReadOnly = False Then
                .nameFML = Me.txtName.Text
            End If
            .firmName = Me.txtFirm.Text
            .bbo = Me.txtBBO.Text

            .phone = Me.txtPhone.Text
            .fax = Me.txtFax.Text
            .email = Me.txtEmail.Text
        End With

        ' Save
        If myAttorney.SourceObject IsNot Nothing Then
            myAttorney.UpdateSource()
            myAttorney.SourceObject.Save()
        End If

        Me.DialogResult = DialogResult.OK
    End Sub

End Class
