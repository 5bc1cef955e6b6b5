''' <summary>
''' Lets the user split a case's parties between two lists: those in the document list are saved as
''' applicants and those left in the case list are saved as non-applicants when the user continues.
''' On load the case comes from Tag and fills the case list, with each party object kept in its
''' item's Tag. Every move (buttons, double-click or drag and drop) shifts those same ListViewItem
''' objects from one list to the other, so the party travels with its item. Each list has its own
''' sorter field, which is set as that list's item sorter on load and reused by every later Sort
''' call and column click. Nothing is written until Continue, and Cancel closes without saving.
''' </summary>
Public Class dlgMACorporate_PC
    ''' <summary>
    ''' Sort state for the document list: clicking one of its column headers changes the column or
    ''' the direction, and the move routines call Sort to apply it again.
    ''' </summary>
    Dim m_docPartiesListSorter As New ListViewColumnSorter
    ''' <summary>
    ''' Sort state for the case list, used in the same way as the document list's sorter.
    ''' </summary>
    Dim m_casePartiesListSorter As New ListViewColumnSorter

    Private Sub dlgMACorporate_PC_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Without a TLCase in Tag the dialog closes with OK, so the caller carries on. The Return
        ' stops the rest of the load from running without a case.
        If Not TypeOf Me.Tag Is BranoBexDB.TLCase Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
            Return
        End If

        ' Both lists start sorted on the first column. Once the sorters are assigned as
        ' ListViewItemSorter below, each Sort call on a list uses its sorter's column and order.
        m_docPartiesListSorter.SortColumn = 0
        m_casePartiesListSorter.SortColumn = 0

        lstCaseParties.ListViewItemSorter = m_casePartiesListSorter
        lstDocumentParties.ListViewItemSorter = m_docPartiesListSorter


        ' The type check above makes this conversion hold.
        Dim thisCase As BranoBexDB.TLCase = Me.Tag
        'Add each of the parties to a listview...
        'Grab a list of all the parties...
        Dim listOfPartiesInCase As New ArrayList
        ' The parties are looked up by the case's index, and the result replaces the empty
        ' ArrayList created on the line above.
        listOfPartiesInCase = BranoBexDB.Corporate.MA.Party.GetParties(thisCase.index)

        'If there are no parties for this case then don't show this dialog at all...just close it
        If listOfPartiesInCase.Count = 0 Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If

        Dim partyItemList As New List(Of ListViewItem)
        ' Each party becomes one item with the party object in Tag, which Continue reads back. A
        ' fullName of A and a coType of B display as "A (B)".
        For Each thisItem As BranoBexDB.Corporate.MA.Party In listOfPartiesInCase
            Dim listItem As New ListViewItem
            listItem.Tag = thisItem
            listItem.Text = thisItem.fullName & " (" & thisItem.coType & ")"

            partyItemList.Add(listItem)
        Next

        ' All items are added in one call rather than one Add per party.
        lstCaseParties.Items.AddRange(partyItemList.ToArray)

        ' Each column fits its header when the list is empty and its content otherwise. Every move
        ' routine repeats this so that widths follow the current items.
        For Each col As ColumnHeader In lstCaseParties.Columns
            If lstCaseParties.Items.Count = 0 Then
                col.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                col.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next

        lstCaseParties.Sort()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)

        ' Cancel returns without saving, so every party keeps its stored applicant flag.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnContinue_Click(sender As Object, e As EventArgs) Handles btnContinue.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)

        ' Every party in the document list is marked as an applicant and saved, then every party
        ' still in the case list is cleared and saved. Because moves shift items rather than copy
        ' them, each loaded party ends up saved with the side it sits on when Continue is pressed.
        For Each thisItem As ListViewItem In lstDocumentParties.Items
            Dim thisParty As BranoBexDB.Corporate.MA.Party = thisItem.Tag
            thisParty.isApplicant = True
            thisParty.Save()
        Next

        For Each thisItem As ListViewItem In lstCaseParties.Items
            Dim thisParty As BranoBexDB.Corporate.MA.Party = thisItem.Tag
            thisParty.isApplicant = False
            thisParty.Save()
        Next

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnIncludeAll_Click(sender As Object, e As EventArgs) Handles btnIncludeAll.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)

        IncludeAll()
    End Sub

    ''' <summary>
    ''' Moves every case item to the document list. BeginUpdate and EndUpdate pause redrawing of
    ''' both lists while items and column widths change.
    ''' </summary>
    Private Sub IncludeAll()
        lstCaseParties.BeginUpdate()
        lstDocumentParties.BeginUpdate()

        ' The items are copied out first because Clear empties the collection being read, and an
        ' item cannot be added to the other list while it still belongs to this one.
        Dim listOfItems As New List(Of ListViewItem)
        For Each singleItem As ListViewItem In lstCaseParties.Items
            listOfItems.Add(singleItem)
        Next
        lstCaseParties.Items.Clear()

        lstDocumentParties.Items.AddRange(listOfItems.ToArray)

        For Each col As ColumnHeader In lstDocumentParties.Columns
            If lstDocumentParties.Items.Count = 0 Then
                col.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                col.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next
        For Each col As ColumnHeader In lstCaseParties.Columns
            If lstCaseParties.Items.Count = 0 Then
                col.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                col.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next

        ' Only the receiving list is sorted. The case list is now empty.
        lstDocumentParties.Sort()

        lstCaseParties.EndUpdate()
        lstDocumentParties.EndUpdate()
    End Sub

    Private Sub btnIncludeSelected_Click(sender As Object, e As EventArgs) Handles btnIncludeSelected.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)

        IncludeSelected()
    End Sub

    ''' <summary>
    ''' Moves the selected case items to the document list, leaving the unselected ones where they
    ''' are.
    ''' </summary>
    Private Sub IncludeSelected()
        lstCaseParties.BeginUpdate()
        lstDocumentParties.BeginUpdate()

        Dim listOfItems As New List(Of ListViewItem)
        ' The selection is snapshotted before removal, because removing an item also drops it from
        ' SelectedItems and would change the collection during the loop.
        For Each singleItem As ListViewItem In lstCaseParties.SelectedItems
            listOfItems.Add(singleItem)
        Next

        For Each singleItem As ListViewItem In listOfItems
            lstCaseParties.Items.Remove(singleItem)
        Next

        ' The same item objects are added, so each Tag party moves with its row.
        lstDocumentParties.Items.AddRange(listOfItems.ToArray)

        For Each col As ColumnHeader In lstDocumentParties.Columns
            If lstDocumentParties.Items.Count = 0 Then
                col.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                col.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next
        For Each col As ColumnHeader In lstCaseParties.Columns
            If lstCaseParties.Items.Count = 0 Then
                col.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                col.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next

        ' Only the receiving list needs sorting, since removing items does not change the order of
        ' those that remain.
        lstDocumentParties.Sort()

        lstCaseParties.EndUpdate()
        lstDocumentParties.EndUpdate()
    End Sub

    Private Sub btnExcludeSelected_Click(sender As Object, e As EventArgs) Handles btnExcludeSelected.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)

        ExcludeSelected()
    End Sub

    ''' <summary>
    ''' Mirrors IncludeSelected: the selected document items go back to the case list, which is then
    ''' sorted.
    ''' </summary>
    Private Sub ExcludeSelected()
        lstCaseParties.BeginUpdate()
        lstDocumentParties.BeginUpdate()

        Dim listOfItems As New List(Of ListViewItem)
        For Each singleItem As ListViewItem In lstDocumentParties.SelectedItems
            listOfItems.Add(singleItem)
        Next

        For Each singleItem As ListViewItem In listOfItems
            lstDocumentParties.Items.Remove(singleItem)
        Next

        lstCaseParties.Items.AddRange(listOfItems.ToArray)

        For Each col As ColumnHeader In lstDocumentParties.Columns
            If lstDocumentParties.Items.Count = 0 Then
                col.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                col.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next
        For Each col As ColumnHeader In lstCaseParties.Columns
            If lstCaseParties.Items.Count = 0 Then
                col.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                col.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next

        lstCaseParties.Sort()

        lstCaseParties.EndUpdate()
        lstDocumentParties.EndUpdate()
    End Sub

    Private Sub btnExcludeAll_Click(sender As Object, e As EventArgs) Handles btnExcludeAll.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)

        ExcludeAll()
    End Sub

    ''' <summary>
    ''' Mirrors IncludeAll: every document item goes back to the case list, and only the case list
    ''' is re-sorted.
    ''' </summary>
    Private Sub ExcludeAll()
        lstCaseParties.BeginUpdate()
        lstDocumentParties.BeginUpdate()

        Dim listOfItems As New List(Of ListViewItem)
        For Each singleItem As ListViewItem In lstDocumentParties.Items
            listOfItems.Add(singleItem)
        Next
        lstDocumentParties.Items.Clear()

        lstCaseParties.Items.AddRange(listOfItems.ToArray)

        For Each col As ColumnHeader In lstDocumentParties.Columns
            If lstDocumentParties.Items.Count = 0 Then
                col.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                col.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next
        For Each col As ColumnHeader In lstCaseParties.Columns
            If lstCaseParties.Items.Count = 0 Then
                col.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                col.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next

        lstCaseParties.Sort()

        lstCaseParties.EndUpdate()
        lstDocumentParties.EndUpdate()
    End Sub


    Private Sub lstCaseParties_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lstCaseParties.ColumnClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)

        ' Clicking the current sort column reverses its direction. Clicking another column
        ' switches to it but keeps the current direction. For example, ascending on column 0
        ' becomes descending after a click on column 0, and a later click on column 1 sorts column
        ' 1 descending.
        If m_casePartiesListSorter.SortColumn = e.Column Then
            If m_casePartiesListSorter.Order = SortOrder.Ascending Then
                m_casePartiesListSorter.Order = SortOrder.Descending
            Else
                m_casePartiesListSorter.Order = SortOrder.Ascending
            End If
        Else
            m_casePartiesListSorter.SortColumn = e.Column
        End If

        lstCaseParties.Sort()
    End Sub

    Private Sub lstDocumentParties_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lstDocumentParties.ColumnClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)

        ' Follows the same toggle rules as the case list, using the document list's own sorter.
        If m_docPartiesListSorter.SortColumn = e.Column Then
            If m_docPartiesListSorter.Order = SortOrder.Ascending Then
                m_docPartiesListSorter.Order = SortOrder.Descending
            Else
                m_docPartiesListSorter.Order = SortOrder.Ascending
            End If
        Else
            m_docPartiesListSorter.SortColumn = e.Column
        End If

        lstDocumentParties.Sort()
    End Sub


    ''' <summary>
    ''' Double-clicking a case item moves the current selection to the document list.
    ''' </summary>
    Private Sub lstCaseParties_DoubleClick(sender As Object, e As EventArgs) Handles lstCaseParties.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)

        IncludeSelected()
    End Sub

    ''' <summary>
    ''' Double-clicking a document item moves the current selection back to the case list.
    ''' </summary>
    Private Sub lstDocumentParties_DoubleClick(sender As Object, e As EventArgs) Handles lstDocumentParties.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)

        ExcludeSelected()
    End Sub

    ''' <summary>
    ''' Handles drops on both lists. The sender is the target list and the other list is the source.
    ''' </summary>
    Private Sub lstParties_DragDrop(sender As Object, e As DragEventArgs) Handles lstDocumentParties.DragDrop, lstCaseParties.DragDrop
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)

        Dim selectedListView As ListView = TryCast(sender, ListView)
        ' Only the item-array format packed by ItemDrag is accepted. Drops of any other data do
        ' nothing.
        If e.Data.GetDataPresent("System.Windows.Forms.ListViewItem()") Then
            Dim items() As ListViewItem = CType(e.Data.GetData("System.Windows.Forms.ListViewItem()"), ListViewItem())
            For Each singleItem As ListViewItem In items
                ' An item not yet in the target is removed from the other list first, because a
                ' ListViewItem can belong to only one ListView at a time.
                If Not selectedListView.Items.Contains(singleItem) Then
                    If sender Is lstCaseParties Then
                        lstDocumentParties.Items.Remove(singleItem)
                    Else
                        lstCaseParties.Items.Remove(singleItem)
                    End If

                    ' Dropped items are added without resizing columns or calling Sort, unlike the
                    ' button moves.
                    selectedListView.Items.Add(singleItem)
                Else
                    ' If an item is already in the target, as when it is dropped back onto its own
                    ' list, the effect is set to None and the remaining items are not handled.
                    ' Items moved before this point stay moved.
                    e.Effect = DragDropEffects.None
                    Return
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Shows the move cursor only for the item-array format that ItemDrag supplies.
    ''' </summary>
    Private Sub lstParties_DragEnter(sender As Object, e As DragEventArgs) Handles lstDocumentParties.DragEnter, lstCaseParties.DragEnter
        If e.Data.GetDataPresent("System.Windows.Forms.ListViewItem()") Then
            e.Effect = DragDropEffects.Move
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Drags every selected item, not just the one under the pointer, packed under the format name
    ''' that DragEnter and DragDrop look for.
    ''' </summary>
    Private Sub lstParties_ItemDrag(sender As Object, e As ItemDragEventArgs) Handles lstDocumentParties.ItemDrag, lstCaseParties.ItemDrag
        Dim selectedListView As ListView = TryCast(sender, ListView)
        ' In VB the bound is the highest index, so count minus one gives an array of exactly count
        ' slots. With no selection, the bound of -1 gives an empty array.
        Dim items(selectedListView.SelectedItems.Count - 1) As ListViewItem

        Dim index As Integer = 0
        For Each itm As ListViewItem In selectedListView.SelectedItems
            items(index) = itm
            index += 1
        Next

        ' DoDragDrop does not return until the drop or cancel ends, so DragDrop runs before this
        ' handler finishes.
        selectedListView.DoDragDrop(New DataObject("System.Windows.Forms.ListViewItem()", items), DragDropEffects.Move)
    End Sub
End Class
