' Loads every party and attorney from the database into one grouped list view, and lets the user
' sort it by column, filter it by name, and edit or delete entries. RefreshParties is the only
' loader, and it rebuilds all rows from scratch each time. Edit, delete, search and clearing the
' search all run it again afterward. Filtering reloads the full list and then removes the rows
' that do not match, so after an edit or delete the search is applied again whenever the search
' box holds a value. One sorter instance is attached at load, and each reload ends by sorting with
' it, so the chosen column and direction survive a refresh.
Imports DevExpress.XtraEditors
Imports BranoBexDB

Public Class frmParties
#Region "Variables and Stuff"
    ''' <summary>
    ''' Shared sort state for lstParties: it is attached once in Load, and RefreshParties and
    ''' ColumnClick both sort through it, so its column and direction persist across reloads.
    ''' </summary>
    Dim myListViewSorter As New ListViewColumnSorter


#End Region
#Region "Form Actions"
    Private Sub frmParties_Load(sender As Object, e As EventArgs) Handles Me.Load
        myHelpProvider.HelpNamespace = IO.Path.Combine(My.Settings.ProgramPath, "BranoBex.chm")

        ' Column 0 is the name column; the sorter is attached before any rows exist, so the first
        ' Sort in RefreshParties already uses it.
        myListViewSorter.SortColumn = 0
        lstParties.ListViewItemSorter = myListViewSorter
    End Sub

    Private Sub frmParties_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The list is first filled only once the form is on screen, so the wait cursor shows over
        ' a visible form.
        RefreshParties()

    End Sub

    ''' <summary>
    ''' Clears and rebuilds the whole list: party rows first, then attorney rows, then column widths
    ''' and sorting. The database connection stays open from dbConnect until dbDisconnect near the
    ''' end, and drawing is suspended between BeginUpdate and EndUpdate.
    ''' </summary>
    Private Sub RefreshParties()
        lstParties.Items.Clear()
        Me.Cursor = Cursors.WaitCursor
        lstParties.BeginUpdate()
        TL2Database.dbConnect()

        ' Cases are indexed by their index so each row can turn its case_id into a case name with
        ' one lookup; Dictionary.Add throws if two cases share an index.
        Dim itemCases As New Dictionary(Of Integer, TLCase)
        For Each cCase As TLCase In TLCase.GetCases(True, "")
            itemCases.Add(cCase.index, cCase)
        Next

        Dim itemCollection As New ArrayList
        itemCollection = TL2Database.GetAllParties
        Dim processedItemCollection As New List(Of ListViewItem)
        For Each partyItem As TLCommon.CommonParty In itemCollection
            ' Parties with an empty nameFML are skipped. DeleteParty blanks certain records
            ' instead of deleting them, and this check is what hides those records after the
            ' reload.
            If partyItem.nameFML.Length > 0 Then
                Dim tempItem As New ListViewItem
                tempItem.Tag = partyItem
                tempItem.Group = lstParties.Groups.Item("grpParties")
                tempItem.ImageIndex = 0
                If partyItem.nameLFM.Length > 0 Then
                    tempItem.Text = partyItem.nameLFM
                Else
                    tempItem.Text = partyItem.ToString
                End If
                ' Party rows leave the second column empty so their subitems line up with attorney
                ' rows, which put the firm name there. The columns run name, firm, address, role
                ' or representation, case.
                tempItem.SubItems.Add(New ListViewItem.ListViewSubItem(tempItem, ""))
                tempItem.SubItems.Add(New ListViewItem.ListViewSubItem(tempItem, partyItem.AddressString))
                tempItem.SubItems.Add(New ListViewItem.ListViewSubItem(tempItem, partyItem.role))
                ' A case_id with no matching case leaves the case column blank rather than
                ' failing.
                If itemCases.ContainsKey(partyItem.case_id) Then
                    tempItem.SubItems.Add(New ListViewItem.ListViewSubItem(tempItem, itemCases(partyItem.case_id).caseName))
                Else
                    tempItem.SubItems.Add(New ListViewItem.ListViewSubItem(tempItem, String.Empty))
                End If
                processedItemCollection.Add(tempItem)
            End If
        Next
        lstParties.Items.AddRange(processedItemCollection.ToArray)
        itemCollection.Clear()

        ' The ArrayList is reused for attorneys, and the item list is cleared so party rows are
        ' not added a second time.
        itemCollection = TL2Database.GetAllAttorneys
        processedItemCollection.Clear()
        For Each AttorneyItem As TLCommon.CommonAttorney In itemCollection
            ' Attorneys with a blank name are skipped, and so is any whose name ends in ", Pro
            ' Se". For example, "Jane Doe, Pro Se" is left out of the list.
            If AttorneyItem.nameFML.Length > 0 And AttorneyItem.nameFML.EndsWith(", Pro Se") = False Then
                Dim tempItem As New ListViewItem
                tempItem.Tag = AttorneyItem
                tempItem.Group = lstParties.Groups.Item("grpAttorneys")
                tempItem.ImageIndex = 1
                tempItem.Text = AttorneyItem.nameFML
                tempItem.SubItems.Add(New ListViewItem.ListViewSubItem(tempItem, AttorneyItem.firmName))
                tempItem.SubItems.Add(New ListViewItem.ListViewSubItem(tempItem, AttorneyItem.AddressString))
                ' The fourth column reads "Representing " plus the client name, or stays blank
                ' when GetClientName returns an empty string.
                If AttorneyItem.GetClientName.Length > 0 Then
                    tempItem.SubItems.Add(New ListViewItem.ListViewSubItem(tempItem, "Representing " & AttorneyItem.GetClientName))
                Else
                    tempItem.SubItems.Add(New ListViewItem.ListViewSubItem(tempItem, String.Empty))
                End If
                If itemCases.ContainsKey(AttorneyItem.case_id) Then
                    tempItem.SubItems.Add(New ListViewItem.ListViewSubItem(tempItem, itemCases(AttorneyItem.case_id).caseName))
                Else
                    tempItem.SubItems.Add(New ListViewItem.ListViewSubItem(tempItem, String.Empty))
                End If
                processedItemCollection.Add(tempItem)
            End If
        Next
        lstParties.Items.AddRange(processedItemCollection.ToArray)

        ' When the list is empty, columns are sized to their headers, because sizing to content
        ' would shrink them to nothing.
        For Each columnHeader As ColumnHeader In lstParties.Columns
            If lstParties.Items.Count = 0 Then
                columnHeader.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                columnHeader.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next

        ' Sorting happens before EndUpdate, so the reordered list is drawn only once.
        lstParties.Sort()
        Me.Cursor = Cursors.Default
        TL2Database.dbDisconnect()
        lstParties.EndUpdate()
    End Sub

    ''' <summary>
    ''' Acts on the first selected row only. The row's Tag decides whether the party or the attorney
    ''' dialog opens, and that dialog receives the same object through its own Tag. Only an OK
    ''' result triggers a reload.
    ''' </summary>
    Private Sub EditParty()
        If lstParties.SelectedItems.Count = 0 Then Return

        If TypeOf lstParties.SelectedItems(0).Tag Is TLCommon.CommonParty Then
            Using edp As New dlgEditParty
                edp.Tag = lstParties.SelectedItems(0).Tag
                If edp.ShowDialog = Windows.Forms.DialogResult.OK Then
                    RefreshParties()
                    ' A non-Nothing EditValue means a search is active. The reload restored every
                    ' row, so the filter has to be applied again.
                    If txtSearch.EditValue IsNot Nothing Then
                        SearchParties()
                    End If
                End If
            End Using
        ElseIf TypeOf lstParties.SelectedItems(0).Tag Is TLCommon.CommonAttorney Then
            Using eda As New dlgEditAttorney
                eda.Tag = lstParties.SelectedItems(0).Tag
                If eda.ShowDialog = Windows.Forms.DialogResult.OK Then
                    RefreshParties()
                    If txtSearch.EditValue IsNot Nothing Then
                        SearchParties()
                    End If
                End If
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Confirms once for the whole selection, telling the dialog whether one or several rows are
    ''' selected, then processes every selected row. Tag is typed Object, so SourceObject and the
    ''' field members are resolved at run time. Rows whose SourceObject is Nothing are passed over.
    ''' </summary>
    Private Sub DeleteParty()
        If lstParties.SelectedItems.Count = 0 Then Return
        Using cfd As New dlgConfirmDelete
            If lstParties.SelectedItems.Count > 1 Then
                cfd.multiItems(True)
            Else
                cfd.multiItems(False)
            End If
            If cfd.ShowDialog = Windows.Forms.DialogResult.Yes Then
                Try
                    For Each partyItem As ListViewItem In lstParties.SelectedItems
                        If partyItem.Tag.SourceObject IsNot Nothing Then
                            ' For these workers' compensation record types, the record is kept and
                            ' saved with its name and contact fields blanked rather than deleted.
                            ' RefreshParties then drops it because nameFML is empty. Every other
                            ' source object is deleted outright.
                            If TypeOf partyItem.Tag.SourceObject Is WorkersComp.MA.Employee Or
                                TypeOf partyItem.Tag.SourceObject Is WorkersComp.MA.Employer Or
                                TypeOf partyItem.Tag.SourceObject Is WorkersComp.MA.Insurer Or
                                TypeOf partyItem.Tag.SourceObject Is WorkersComp.MA.ThirdParty Or
                                TypeOf partyItem.Tag.SourceObject Is WorkersComp.MA.ThirdPartyInsurer Then
                                With partyItem.Tag
                                    .nameFML = String.Empty
                                    .firstName = String.Empty
                                    .middleName = String.Empty
                                    .lastName = String.Empty
                                    .address1 = String.Empty
                                    .address2 = String.Empty
                                    .city = String.Empty
                                    .state = String.Empty
                                    .stateFull = String.Empty
                                    .zip = String.Empty
                                    .email = String.Empty
                                    ' A party row has no firm, phone, fax or BBO; only an attorney row blanks them.
                                    If TypeOf partyItem.Tag Is TLCommon.CommonAttorney Then
                                        .firmName = String.Empty
                                        .phone = String.Empty
                                        .fax = String.Empty
                                        .bbo = String.Empty
                                    End If
                                    ' The blanked fields are set on the Tag object, and
                                    ' UpdateSource and Save are then called in that order on the
                                    ' Tag and its SourceObject.
                                    .UpdateSource()
                                    .SourceObject.Save()
                                End With
                            Else
                                partyItem.Tag.SourceObject.Delete()
                            End If
                        End If
                    Next
                Catch ex As Exception
                    ' On the first error the loop stops. Rows already handled stay changed, but
                    ' the Return skips the reload, so the list can still show them.
                    XtraMessageBox.Show("There was a problem deleting the party:" & vbCrLf & vbCrLf & ex.Message, "Error Deleting Party", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return
                End Try

                RefreshParties()
                If txtSearch.EditValue IsNot Nothing Then
                    SearchParties()
                End If

            End If
        End Using

    End Sub
#End Region


    ''' <summary>
    ''' Clicking the column that is already sorted flips its direction; clicking another column only
    ''' moves the sort to it. For example, clicking column 2 twice first sorts by column 2 and then
    ''' reverses that order.
    ''' </summary>
    Private Sub lstParties_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lstParties.ColumnClick
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        If myListViewSorter.SortColumn = e.Column Then
            ' Reverse the current sort direction for this column.
            If (myListViewSorter.Order = SortOrder.Ascending) Then
                myListViewSorter.Order = SortOrder.Descending
            Else
                myListViewSorter.Order = SortOrder.Ascending
            End If
        Else
            ' Set the column number that is to be sorted; default to ascending.
            myListViewSorter.SortColumn = e.Column
        End If

        ' Perform the sort with these new sort options.
        lstParties.Sort()
    End Sub

    Private Sub txtSearch_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtSearch.ButtonClick
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        ' The clear button empties the search, swaps back to the search glyph, and reloads the
        ' unfiltered list.
        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Delete Then
            txtSearch.EditValue = Nothing
            For Each btn As DevExpress.XtraEditors.Controls.EditorButton In txtSearch.Properties.Buttons
                If btn.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Delete Then
                    btn.Visible = False
                End If
                If btn.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph Then
                    btn.Visible = True
                End If
            Next
            RefreshParties()
        End If
    End Sub

    ''' <summary>
    ''' Each change to the text runs a full database reload followed by the filter.
    ''' </summary>
    Private Sub txtSearch_EditValueChanged(sender As Object, e As EventArgs) Handles txtSearch.EditValueChanged
        SearchParties()
    End Sub

    ''' <summary>
    ''' Matching checks only each row's main text, which holds the name column, as a
    ''' case-insensitive substring in the current culture. For example, "smi" keeps "Smith, John"
    ''' and removes "Jones, Ann". Addresses, firms and cases are not searched.
    ''' </summary>
    Private Sub SearchParties()
        If txtSearch.Text.Length > 0 Then
            For Each btn As DevExpress.XtraEditors.Controls.EditorButton In txtSearch.Properties.Buttons
                If btn.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Delete Then
                    btn.Visible = True
                End If
                If btn.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph Then
                    btn.Visible = False
                End If
            Next
            ' The list is reloaded first, so a shorter text brings back the rows it matches.
            RefreshParties()
            For Each tempItem As ListViewItem In lstParties.Items
                If tempItem.Text.IndexOf(txtSearch.Text, StringComparison.CurrentCultureIgnoreCase) < 0 Then
                    tempItem.Remove()
                End If
            Next
        Else
            ' Empty text resets EditValue to Nothing so EditParty and DeleteParty treat it as no
            ' active search, and the button visibility flips back to the glyph.
            txtSearch.EditValue = Nothing
            For Each btn As DevExpress.XtraEditors.Controls.EditorButton In txtSearch.Properties.Buttons
                If btn.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Delete Then
                    btn.Visible = False
                End If
                If btn.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph Then
                    btn.Visible = True
                End If
            Next
            RefreshParties()
        End If
    End Sub

    Private Sub lstParties_DoubleClick(sender As Object, e As EventArgs) Handles lstParties.DoubleClick
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        EditParty()
    End Sub

    Private Sub lstParties_KeyUp(sender As Object, e As KeyEventArgs) Handles lstParties.KeyUp
        ' Delete and Enter act only when neither Ctrl nor Alt is held; F5 reloads whatever
        ' modifiers are pressed.
        If e.KeyCode = Keys.Delete And Not e.Control And Not e.Alt Then
            DeleteParty()
        ElseIf e.KeyCode = Keys.Enter And Not e.Control And Not e.Alt Then
            EditParty()
        ElseIf e.KeyCode = Keys.F5 Then
            RefreshParties()
        End If
    End Sub


    ''' <summary>
    ''' The toolbar and context-menu handlers below each log the event under their own method name,
    ''' then call the same shared EditParty, DeleteParty or RefreshParties routine that the keyboard
    ''' and double-click paths use.
    ''' </summary>
    Private Sub btnDeleteParty_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDeleteParty.ItemClick
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        DeleteParty()
    End Sub


    Private Sub btnEditParty_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnEditParty.ItemClick
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        EditParty()
    End Sub

    Private Sub btnRefreshParties_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRefreshParties.ItemClick
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        RefreshParties()
    End Sub

    Private Sub EditPartyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditPartyToolStripMenuItem.Click
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        EditParty()
    End Sub

    Private Sub DeletePartyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeletePartyToolStripMenuItem.Click
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        DeleteParty()
    End Sub
End Class
