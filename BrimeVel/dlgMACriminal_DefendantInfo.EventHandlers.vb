' Event handlers for a dialog that edits one party record together with its mother, father and
' children. Load takes the Person passed in Tag and fetches its father and mother by reference.
' Shown then picks the visible tabs from the party type, binds and displays every section and
' fills the child list. Name and address buttons route either to edit helpers or to a party
' chooser that swaps in a different Person. The Save button and a user close answered Yes run the
' same save order: current child, then parents, then the party. m_cancelClicked lets Save close
' the form without a second prompt.
Imports DevExpress.XtraEditors
Imports BranoBexDB.TL2Database
Imports BranoBexDB.Criminal.MA

Partial Public Class dlgMACriminal_DefendantInfo
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Party being edited; it stays a blank Person unless Load finds a Person in Tag.
    ''' </summary>
    Private m_currentParty As New Person
    ''' <summary>
    ''' Mother record, loaded in Load from the party's mRef and replaced wholesale when a party is
    ''' picked from the chooser.
    ''' </summary>
    Private m_mother As New Person
    ''' <summary>
    ''' Father record, loaded from fRef in Load and replaced the same way as the mother.
    ''' </summary>
    Private m_father As New Person
    ''' <summary>
    ''' Child shown in the child fields; replaced by list selection, the clear button or the
    ''' chooser, and its hasChanged flag drives the save prompts.
    ''' </summary>
    Private m_currentChild As New Person
    ''' <summary>
    ''' btnSave_Click sets this just before Close so FormClosing does not ask to save a second time.
    ''' </summary>
    Private m_cancelClicked As Boolean = False
    Private myListViewSorter As ListViewColumnSorter = New ListViewColumnSorter()

    ''' <summary>
    ''' Close() from code also reports CloseReason.UserClosing, so the m_cancelClicked check is what
    ''' separates the Save button's close from the user closing the window.
    ''' </summary>
    Private Sub dlgMACriminal_DefendantInfo_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing And m_cancelClicked = False Then
            Dim response = XtraMessageBox.Show("Save changes before closing?", "Save Changes?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            ' Cancel keeps the dialog open with nothing saved.
            If response = Windows.Forms.DialogResult.Cancel Then
                e.Cancel = True
                Exit Sub
            End If
            ' Yes saves in the same order as btnSave_Click; No closes without saving and leaves
            ' DialogResult untouched.
            If response = Windows.Forms.DialogResult.Yes Then
                ' Hidden tabs are skipped, so a Co-Defendant party saves only the party itself.
                If TabChildren.PageVisible Then
                    ' A child is saved only when it has a name and unsaved changes.
                    If txtChildName.Text.Length > 0 And m_currentChild.hasChanged Then
                        SaveChild()
                    End If
                End If
                If TabParents.PageVisible Then
                    SaveMother()
                    SaveFather()
                End If
                SaveCurrentParty()
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        End If
    End Sub
    ''' <summary>
    ''' If Tag holds no Person, the party and both parents remain the blank objects created with the
    ''' fields.
    ''' </summary>
    Private Sub dlgMACriminal_DefendantInfo_Load(sender As Object, e As EventArgs) Handles Me.Load
        If TypeOf Me.Tag Is Person Then
            m_currentParty = CType(Me.Tag, Person)
            m_father = BranoBexDB.Criminal.MA.Person.GetPerson(m_currentParty.fRef)
            m_mother = BranoBexDB.Criminal.MA.Person.GetPerson(m_currentParty.mRef)
        End If
        ' Children sort by the first column, using the sorter kept in myListViewSorter.
        myListViewSorter.SortColumn = 0
        lstChildren.ListViewItemSorter = myListViewSorter
    End Sub
    ''' <summary>
    ''' Runs after Load, so binding attaches to the loaded Person objects and not the blank ones
    ''' built at construction.
    ''' </summary>
    Private Sub dlgMACriminal_DefendantInfo_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Co-Defendant parties get only the Other Info tab; every other type gets all four.
        If m_currentParty.pType = "Co-Defendant" Then
            TabPersonalInfo.PageVisible = False
            TabParents.PageVisible = False
            TabChildren.PageVisible = False
            TabOtherInfo.PageVisible = True
        Else
            TabPersonalInfo.PageVisible = True
            TabParents.PageVisible = True
            TabChildren.PageVisible = True
            TabOtherInfo.PageVisible = True
        End If

        ' Binding runs before display for each section, and the child list is filled last.
        BindCurrentPartyFields()
        BindFatherFields()
        BindMotherFields()
        ShowCurrentParty()
        ShowMother()
        ShowFather()
        RefreshChildList()
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Must follow InitializeComponent, which creates the combo box; any designer items are
        ' replaced by the state abbreviations.
        cmbLicenseState.Properties.Items.Clear()
        cmbLicenseState.Properties.Items.AddRange(GetStateAbbreviations())
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Fires on both check and uncheck; either way it copies the party's in-memory address fields
    ''' into the mother and refreshes the address text.
    ''' </summary>
    Private Sub chkMotherSameAddress_CheckedChanged(sender As Object, e As EventArgs) Handles chkMotherSameAddress.CheckedChanged
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        m_mother.address1 = m_currentParty.address1
        m_mother.address2 = m_currentParty.address2
        m_mother.city = m_currentParty.city
        m_mother.state = m_currentParty.state
        m_mother.stateFull = m_currentParty.stateFull
        m_mother.zip = m_currentParty.zip
        txtMotherAddress.Text = m_mother.AddressString
    End Sub

    ''' <summary>
    ''' Same copy as the mother handler, applied to the father.
    ''' </summary>
    Private Sub chkFatherSameAddress_CheckedChanged(sender As Object, e As EventArgs) Handles chkFatherSameAddress.CheckedChanged
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        m_father.address1 = m_currentParty.address1
        m_father.address2 = m_currentParty.address2
        m_father.city = m_currentParty.city
        m_father.state = m_currentParty.state
        m_father.stateFull = m_currentParty.stateFull
        m_father.zip = m_currentParty.zip
        txtFatherAddress.Text = m_father.AddressString
    End Sub

    ''' <summary>
    ''' Same copy, applied to the child now shown; a later child selection replaces m_currentChild
    ''' and drops the copy unless it was saved.
    ''' </summary>
    Private Sub chkChildSameAddress_CheckedChanged(sender As Object, e As EventArgs) Handles chkChildSameAddress.CheckedChanged
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        m_currentChild.address1 = m_currentParty.address1
        m_currentChild.address2 = m_currentParty.address2
        m_currentChild.city = m_currentParty.city
        m_currentChild.state = m_currentParty.state
        m_currentChild.stateFull = m_currentParty.stateFull
        m_currentChild.zip = m_currentParty.zip
        txtChildAddress.Text = m_currentChild.AddressString
    End Sub

    ''' <summary>
    ''' Replaces the current child with a new blank Person; the list entry it came from is left as
    ''' it was.
    ''' </summary>
    Private Sub btnClearFields_Click(sender As Object, e As EventArgs) Handles btnClearFields.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        m_currentChild = New Person
        ShowCurrentChild()
    End Sub

    ''' <summary>
    ''' One handler for all three options: the court label and text box show whenever "No" is not
    ''' checked.
    ''' </summary>
    Private Sub optRestrainingOrder_CheckedChanged(sender As Object, e As EventArgs) Handles optYesCurrentRestrainingOrder.CheckedChanged, optYesPastRestrainingOrder.CheckedChanged, optNoRestrainingOrder.CheckedChanged
        lblCourt.Visible = Not (optNoRestrainingOrder.Checked)
        txtCourt.Visible = Not (optNoRestrainingOrder.Checked)
    End Sub

    ''' <summary>
    ''' Same save sequence as the Yes branch of FormClosing, then closes with OK.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        If TabChildren.PageVisible Then
            If txtChildName.Text.Length > 0 And m_currentChild.hasChanged Then
                SaveChild()
            End If
        End If

        If TabParents.PageVisible Then
            SaveMother()
            SaveFather()
        End If

        SaveCurrentParty()
        ' Must be set before Close, or FormClosing would ask to save again.
        m_cancelClicked = True
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub txtMotherName_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtMotherName.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        ' Both ellipsis buttons share one Kind; the button with caption "Edit..." opens the name
        ' editor, and the one with an image opens the party chooser.
        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis And e.Button.Caption = "Edit..." Then
            EditMotherName()
        ElseIf e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis And Not e.Button.Image Is Nothing Then
            Using choose As New dlgChooseParty
                If choose.ShowDialog = Windows.Forms.DialogResult.OK Then
                    If TypeOf choose.Tag Is BranoBexDB.TLCommon.CommonParty Then
                        ' The chosen CommonParty is converted to the mother's runtime type and
                        ' replaces m_mother, so fields are rebound before display.
                        m_mother = CType(CType(choose.Tag, BranoBexDB.TLCommon.CommonParty).ConvertTo(m_mother.GetType), Person)
                        BindMotherFields()
                        ShowMother()
                    End If
                End If
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Double-click has the same effect as the "Edit..." button.
    ''' </summary>
    Private Sub txtMotherName_DoubleClick(sender As Object, e As EventArgs) Handles txtMotherName.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        EditMotherName()
    End Sub

    ''' <summary>
    ''' Same button dispatch as the mother name, applied to the father.
    ''' </summary>
    Private Sub txtFatherName_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFatherName.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis And e.Button.Caption = "Edit..." Then
            EditFatherName()
        ElseIf e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis And Not e.Button.Image Is Nothing Then
            Using choose As New dlgChooseParty
                If choose.ShowDialog = Windows.Forms.DialogResult.OK Then
                    If TypeOf choose.Tag Is BranoBexDB.TLCommon.CommonParty Then
                        ' Replaces m_father with the converted choice; it is rebound before
                        ' display because the object has changed.
                        m_father = CType(CType(choose.Tag, BranoBexDB.TLCommon.CommonParty).ConvertTo(m_father.GetType), Person)
                        BindFatherFields()
                        ShowFather()
                    End If
                End If
            End Using
        End If
    End Sub

    Private Sub txtFatherName_DoubleClick(sender As Object, e As EventArgs) Handles txtFatherName.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        EditFatherName()
    End Sub

    ''' <summary>
    ''' Any button on the address box opens the father address editor.
    ''' </summary>
    Private Sub txtFatherAddress_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFatherAddress.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        EditFatherAddress()
    End Sub

    Private Sub txtFatherAddress_DoubleClick(sender As Object, e As EventArgs) Handles txtFatherAddress.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        EditFatherAddress()
    End Sub

    ''' <summary>
    ''' Any button on the address box opens the mother address editor.
    ''' </summary>
    Private Sub txtMotherAddress_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtMotherAddress.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        EditMotherAddress()
    End Sub

    Private Sub txtMotherAddress_DoubleClick(sender As Object, e As EventArgs) Handles txtMotherAddress.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        EditMotherAddress()
    End Sub

    ''' <summary>
    ''' Same dispatch as the parent name boxes; a chosen party becomes the current child, and only
    ''' ShowCurrentChild runs afterward, with no bind call.
    ''' </summary>
    Private Sub txtChildName_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtChildName.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis And e.Button.Caption = "Edit..." Then
            EditChildName()
        ElseIf e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis And Not e.Button.Image Is Nothing Then
            Using choose As New dlgChooseParty
                If choose.ShowDialog = Windows.Forms.DialogResult.OK Then
                    If TypeOf choose.Tag Is BranoBexDB.TLCommon.CommonParty Then
                        m_currentChild = CType(CType(choose.Tag, BranoBexDB.TLCommon.CommonParty).ConvertTo(m_currentChild.GetType), Person)
                        ShowCurrentChild()
                    End If
                End If
            End Using
        End If
    End Sub

    Private Sub txtChildName_DoubleClick(sender As Object, e As EventArgs) Handles txtChildName.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        EditChildName()
    End Sub

    Private Sub txtChildAddress_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtChildAddress.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        EditChildAddress()
    End Sub

    Private Sub txtChildAddress_DoubleClick(sender As Object, e As EventArgs) Handles txtChildAddress.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        EditChildAddress()
    End Sub

    ''' <summary>
    ''' Calls SaveChild directly, without the name and hasChanged checks that the Save button
    ''' applies.
    ''' </summary>
    Private Sub btnSaveParty_Click(sender As Object, e As EventArgs) Handles btnSaveParty.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        SaveChild()
    End Sub

    Private Sub btnDeleteParty_Click(sender As Object, e As EventArgs) Handles btnDeleteParty.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        DeleteChildren()
    End Sub

    ''' <summary>
    ''' This event also fires when the selection clears, so an empty selection is ignored.
    ''' </summary>
    Private Sub lstChildren_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstChildren.SelectedIndexChanged
        If lstChildren.SelectedItems.Count = 0 Then
            Return
        End If
        ' Unsaved edits to the shown child prompt first; Cancel leaves the old child in the fields
        ' even though the list selection has already moved.
        If m_currentChild.hasChanged Then
            Dim result = XtraMessageBox.Show("Do you want to save your changes before switching children?", "Save Changes?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If result = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            If result = Windows.Forms.DialogResult.Yes Then
                SaveChild()
            End If
        End If
        If lstChildren.SelectedItems.Count > 0 Then
            ' Each list item's Tag holds its Person, which becomes the current child.
            m_currentChild = CType(lstChildren.SelectedItems(0).Tag, Person)
            ShowCurrentChild()
        End If

    End Sub
End Class
