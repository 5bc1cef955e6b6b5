''' <summary>
''' Lets the user split a case's children between two lists and records the split by setting each
''' child's flagSpecial and saving it. On load the case is read from Me.Tag, and all of its children
''' are placed in lstDocumentParties while lstCaseParties starts empty. Buttons, double-clicks and
''' drag-and-drop move the same ListViewItem objects between the lists, and each item carries its
''' Child in Tag. Each list has its own ListViewColumnSorter, and clicking a column header adjusts
''' it. Continue saves every child with flagSpecial True in lstDocumentParties and False in
''' lstCaseParties; Cancel closes without saving.
''' </summary>
Public Class dlgCommonDivorce_PC
    Private m_docPartiesListSorter As New ListViewColumnSorter
    Private m_casePartiesListSorter As New ListViewColumnSorter

    Private Sub dlgCommonDivorce_PC_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The dialog needs a TLCase in Tag; without one it closes at once with OK, and Exit Sub
        ' keeps the cast below from running.
        If Not (TypeOf Me.Tag Is BranoBexDB.TLCase) Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
            Exit Sub
        End If
        ' Both sorters start on column 0 and are attached to their lists, so every later Sort()
        ' call goes through them.
        m_docPartiesListSorter.SortColumn = 0
        m_casePartiesListSorter.SortColumn = 0
        lstCaseParties.ListViewItemSorter = m_casePartiesListSorter
        lstDocumentParties.ListViewItemSorter = m_docPartiesListSorter

        Dim tlCase As BranoBexDB.TLCase = Me.Tag
        Dim children As New ArrayList
        ' The fetched ArrayList replaces the empty one created above; the children are looked up
        ' by the case's index.
        children = BranoBexDB.Divorce.Common.Child.GetChildren(tlCase.index)
        ' With no children there is nothing to split, so the dialog reports OK and closes.
        If children.Count = 0 Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
        Dim myListViewItems As New List(Of ListViewItem)
        For Each child As BranoBexDB.Divorce.Common.Child In children
            Dim item As New ListViewItem
            ' The Child is kept in Tag so that Continue can read it back from whichever list the
            ' item ends up in.
            item.Tag = child
            item.Text = child.fullName
            myListViewItems.Add(item)
        Next
        Me.lstDocumentParties.Items.AddRange(myListViewItems.ToArray)

        ' An empty list is sized to its header text, and a filled one to its content; the same
        ' sizing step follows every move below.
        For Each lstCol As ColumnHeader In Me.lstDocumentParties.Columns
            If lstDocumentParties.Items.Count = 0 Then
                lstCol.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                lstCol.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next
        Me.lstDocumentParties.Sort()
    End Sub
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnContinue_Click(sender As Object, e As EventArgs) Handles btnContinue.Click
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)
        ' Being in lstDocumentParties means flagSpecial True and being in lstCaseParties means
        ' False, and each child is saved on its own. With three children and one moved to
        ' lstCaseParties, there are two saves with True and one with False.
        For Each li As ListViewItem In Me.lstDocumentParties.Items
            Dim child As BranoBexDB.Divorce.Common.Child = li.Tag
            child.flagSpecial = True
            child.Save()
        Next
        For Each li As ListViewItem In Me.lstCaseParties.Items
            Dim child As BranoBexDB.Divorce.Common.Child = li.Tag
            child.flagSpecial = False
            child.Save()
        Next
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
    Private Sub btnIncludeAll_Click(sender As Object, e As EventArgs) Handles btnIncludeAll.Click
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)
        IncludeAll()
    End Sub
    Private Sub IncludeAll()
        ' BeginUpdate and EndUpdate around the move keep both lists from repainting while items
        ' are added and removed.
        Me.lstCaseParties.BeginUpdate()
        Me.lstDocumentParties.BeginUpdate()
        ' Add the items in the ListView to a list
        Dim partiesList As New List(Of ListViewItem)
        ' The items are copied out before Clear because a ListViewItem can belong to only one
        ' ListView; adding it to the other list while it is still owned here would throw.
        For Each li As ListViewItem In Me.lstCaseParties.Items
            partiesList.Add(li)
        Next
        ' Remove the items from the ListView
        Me.lstCaseParties.Items.Clear()
        Me.lstDocumentParties.Items.AddRange(partiesList.ToArray)

        For Each lstCol As ColumnHeader In Me.lstDocumentParties.Columns
            If lstDocumentParties.Items.Count = 0 Then
                lstCol.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                lstCol.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next
        For Each lstCol As ColumnHeader In Me.lstCaseParties.Columns
            If lstCaseParties.Items.Count = 0 Then
                lstCol.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                lstCol.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next
        ' Only the list that received items is sorted; the emptied list needs no order.
        Me.lstDocumentParties.Sort()
        Me.lstCaseParties.EndUpdate()
        Me.lstDocumentParties.EndUpdate()
    End Sub

    Private Sub btnIncludeSelected_Click(sender As Object, e As EventArgs) Handles btnIncludeSelected.Click
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)
        IncludeSelected()
    End Sub
    Private Sub IncludeSelected()
        Me.lstCaseParties.BeginUpdate()
        Me.lstDocumentParties.BeginUpdate()
        ' Add the items in the ListView to a list
        Dim partiesList As New List(Of ListViewItem)
        ' SelectedItems is copied first because removing items while enumerating SelectedItems
        ' would change the collection being walked.
        For Each li As ListViewItem In Me.lstCaseParties.SelectedItems
            partiesList.Add(li)
        Next
        ' Remove the items from the ListView

        For Each li As ListViewItem In partiesList
            ' Each item is removed from its source before AddRange, for the same single-owner rule
            ' as IncludeAll.
            Me.lstCaseParties.Items.Remove(li)
        Next
        Me.lstDocumentParties.Items.AddRange(partiesList.ToArray)

        For Each lstCol As ColumnHeader In Me.lstDocumentParties.Columns
            If lstDocumentParties.Items.Count = 0 Then
                lstCol.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                lstCol.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next
        For Each lstCol As ColumnHeader In Me.lstCaseParties.Columns
            If lstCaseParties.Items.Count = 0 Then
                lstCol.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                lstCol.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next
        Me.lstDocumentParties.Sort()
        Me.lstCaseParties.EndUpdate()
        Me.lstDocumentParties.EndUpdate()
    End Sub

    Private Sub btnExcludeSelected_Click(sender As Object, e As EventArgs) Handles btnExcludeSelected.Click
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)
        ExcludeSelected()
    End Sub
    Private Sub ExcludeSelected()
        Me.lstCaseParties.BeginUpdate()
        Me.lstDocumentParties.BeginUpdate()
        ' Add the items in the ListView to a list
        Dim partiesList As New List(Of ListViewItem)
        ' This mirrors IncludeSelected in the other direction: the selected document items are
        ' copied, removed, then appended to lstCaseParties.
        For Each li As ListViewItem In Me.lstDocumentParties.SelectedItems
            partiesList.Add(li)
        Next
        ' Remove the items from the ListView
        For Each li As ListViewItem In partiesList
            Me.lstDocumentParties.Items.Remove(li)
        Next
        Me.lstCaseParties.Items.AddRange(partiesList.ToArray)

        For Each lstCol As ColumnHeader In Me.lstDocumentParties.Columns
            If lstDocumentParties.Items.Count = 0 Then
                lstCol.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                lstCol.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next
        For Each lstCol As ColumnHeader In Me.lstCaseParties.Columns
            If lstCaseParties.Items.Count = 0 Then
                lstCol.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                lstCol.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next
        ' Only lstCaseParties gains items here, so only it is resorted.
        Me.lstCaseParties.Sort()
        Me.lstCaseParties.EndUpdate()
        Me.lstDocumentParties.EndUpdate()
    End Sub

    Private Sub btnExcludeAll_Click(sender As Object, e As EventArgs) Handles btnExcludeAll.Click
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)
        ExcludeAll()
    End Sub
    Private Sub ExcludeAll()
        Me.lstCaseParties.BeginUpdate()
        Me.lstDocumentParties.BeginUpdate()
        ' Add the items in the ListView to a list
        Dim partiesList As New List(Of ListViewItem)
        ' This empties lstDocumentParties into lstCaseParties, so Continue would save every child
        ' with flagSpecial False.
        For Each li As ListViewItem In Me.lstDocumentParties.Items
            partiesList.Add(li)
        Next
        ' Remove the items from the ListView
        Me.lstDocumentParties.Items.Clear()
        Me.lstCaseParties.Items.AddRange(partiesList.ToArray)

        For Each lstCol As ColumnHeader In Me.lstDocumentParties.Columns
            If lstDocumentParties.Items.Count = 0 Then
                lstCol.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                lstCol.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next
        For Each lstCol As ColumnHeader In Me.lstCaseParties.Columns
            If lstCaseParties.Items.Count = 0 Then
                lstCol.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                lstCol.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next
        Me.lstCaseParties.Sort()
        Me.lstCaseParties.EndUpdate()
        Me.lstDocumentParties.EndUpdate()
    End Sub

    Private Sub lstCaseParties_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lstCaseParties.ColumnClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)
        ' A click on the current sort column flips its order, and a click on another column
        ' changes only the column, keeping the current order. Because loading set column 0, a
        ' first click on column 0 reverses the order instead of choosing it.
        If m_casePartiesListSorter.SortColumn = e.Column Then
            ' Reverse the current sort direction for this column.
            If (m_casePartiesListSorter.Order = SortOrder.Ascending) Then
                m_casePartiesListSorter.Order = SortOrder.Descending
            Else
                m_casePartiesListSorter.Order = SortOrder.Ascending
            End If
        Else
            ' Set the column number that is to be sorted.
            m_casePartiesListSorter.SortColumn = e.Column
        End If
        ' Perform the sort with these new sort options.
        Me.lstCaseParties.Sort()
    End Sub
    Private Sub lstDocumentParties_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lstDocumentParties.ColumnClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)
        ' This uses the same toggle rule as lstCaseParties_ColumnClick, but with the sorter of the
        ' document list.
        If m_docPartiesListSorter.SortColumn = e.Column Then
            ' Reverse the current sort direction for this column.
            If (m_docPartiesListSorter.Order = SortOrder.Ascending) Then
                m_docPartiesListSorter.Order = SortOrder.Descending
            Else
                m_docPartiesListSorter.Order = SortOrder.Ascending
            End If
        Else
            ' Set the column number that is to be sorted.
            m_docPartiesListSorter.SortColumn = e.Column
        End If
        ' Perform the sort with these new sort options.
        Me.lstDocumentParties.Sort()
    End Sub

    Private Sub lstCaseParties_DoubleClick(sender As Object, e As EventArgs) Handles lstCaseParties.DoubleClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)
        ' Double-clicking the left-hand list acts like Include Selected.
        IncludeSelected()
    End Sub
    Private Sub lstDocumentParties_DoubleClick(sender As Object, e As EventArgs) Handles lstDocumentParties.DoubleClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)
        ' Double-clicking the document list acts like Exclude Selected.
        ExcludeSelected()
    End Sub

    Private Sub lstParties_DragDrop(sender As Object, e As DragEventArgs) Handles lstCaseParties.DragDrop, lstDocumentParties.DragDrop
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)
        ' One handler serves both lists, and sender is the list being dropped on.
        Dim lv = TryCast(sender, ListView)

        ' The format name must match the one used in lstParties_ItemDrag, which packs the dragged
        ' items as a ListViewItem array.
        If e.Data.GetDataPresent("System.Windows.Forms.ListViewItem()") Then
            Dim lvitems As ListViewItem() = CType(e.Data.GetData("System.Windows.Forms.ListViewItem()"), ListViewItem())
            For Each lvItem As ListViewItem In lvitems
                ' An item already in the target list means the drag began here, so the drop is
                ' cancelled and the loop stops; items moved earlier in the loop stay moved.
                If Not lv.Items.Contains(lvItem) Then
                    If sender Is Me.lstCaseParties Then
                        ' The item is taken out of the opposite list before it is added, because
                        ' an item may belong to only one ListView.
                        Me.lstDocumentParties.Items.Remove(lvItem)
                    Else
                        Me.lstCaseParties.Items.Remove(lvItem)
                    End If
                    ' Unlike the button paths, a drop appends without re-sorting or resizing
                    ' columns.
                    lv.Items.Add(lvItem)
                Else
                    e.Effect = DragDropEffects.None
                    Return
                End If
            Next
        End If
    End Sub

    Private Sub lstParties_DragEnter(sender As Object, e As DragEventArgs) Handles lstCaseParties.DragEnter, lstDocumentParties.DragEnter
        ' Move is offered only for the ListViewItem array format, so other dragged data shows the
        ' no-drop cursor.
        If e.Data.GetDataPresent("System.Windows.Forms.ListViewItem()") Then
            e.Effect = DragDropEffects.Move
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub lstParties_ItemDrag(sender As Object, e As System.Windows.Forms.ItemDragEventArgs) Handles lstCaseParties.ItemDrag, lstDocumentParties.ItemDrag
        ' Keep a reference to dragged items.
        Dim lvItem As ListViewItem
        Dim lv = TryCast(sender, ListView)
        ' The array's upper bound is Count - 1, so it holds exactly the selected items; with none
        ' selected it is empty.
        Dim returnList(lv.SelectedItems.Count - 1) As ListViewItem
        Dim i As Integer = 0
        For Each lvItem In lv.SelectedItems
            returnList(i) = lvItem
            i = i + 1
        Next
        ' The array itself is the payload, so the drop handler moves these same item objects
        ' rather than copies.
        lv.DoDragDrop(New DataObject("System.Windows.Forms.ListViewItem()", returnList), DragDropEffects.Move)
    End Sub

End Class
