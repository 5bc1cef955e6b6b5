''' <summary>
''' Chooses the parties of a case to include in a real estate document.
''' </summary>
Public Class dlgCommonRealEstate_PC

    ''' <summary>
    ''' Each list has its own sorter, so sort column and direction are kept separately for each
    ''' list.
    ''' </summary>
    Dim m_docPartiesListSorter As New ListViewColumnSorter
    Dim m_casePartiesListSorter As New ListViewColumnSorter

    Private Sub dlgCommonRealEstate_PC_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Without a case in Tag the dialog closes with OK rather than Cancel, so the caller goes
        ' on as if no choice were needed.
        If Not TypeOf Me.Tag Is BranoBexDB.TLCase Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
            Return
        End If

        ' set the column we want to sort by
        m_docPartiesListSorter.SortColumn = 0
        ' Only the column is set here; the starting direction is whatever the ListViewColumnSorter
        ' gives by default.
        m_casePartiesListSorter.SortColumn = 0

        ' give each of the ListView controls their respective ListViewColumnSorter instances
        lstCaseParties.ListViewItemSorter = m_casePartiesListSorter
        ' The sorters must be assigned before Sort is called below, or Sort would use the default
        ' text order and ignore SortColumn and Order.
        lstDocumentParties.ListViewItemSorter = m_docPartiesListSorter

        ' populate the list of available parties
        Dim oCase As BranoBexDB.TLCase = Me.Tag
        Dim colPeople As New ArrayList
        colPeople = BranoBexDB.RealEstate.Common.Person.GetPeople(oCase.index)

        ' quit the dialog, user should have already been notified it was not necessary
        If colPeople.Count = 0 Then
            ' Closing with OK lets the caller carry on with the document even though no people
            ' were listed.
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If

        ' add the list to the appropriate ListView
        Dim colListViewItems As New List(Of ListViewItem)
        For Each sParty As BranoBexDB.RealEstate.Common.Person In colPeople
            Dim oItem As New ListViewItem
            ' The Person is kept in Tag so that Continue can save each choice straight from the
            ' list items.
            oItem.Tag = sParty
            ' The shown text is lfm followed by reType in parentheses, for example "A (B)". Column
            ' 0 sorts on this whole string, so the name decides the order before the type does.
            oItem.Text = sParty.lfm & " (" & sParty.reType & ")"
            colListViewItems.Add(oItem)
        Next

        ' add the items to lstDocumentParties and make the columns visible
        lstDocumentParties.Items.AddRange(colListViewItems.ToArray)
        For Each oColumn As ColumnHeader In lstDocumentParties.Columns
            ' An empty list sizes the column to its header, since sizing to content with no rows
            ' would leave the column too narrow to read.
            If lstDocumentParties.Items.Count = 0 Then
                ' resize both columns based on the header size
                oColumn.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                ' resize the first column based on the size of the content
                oColumn.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next

        ' sort the items
        lstDocumentParties.Sort()

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

        ' Cancel saves nothing, because reSelected is only changed in btnContinue_Click.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub btnContinue_Click(sender As Object, e As EventArgs) Handles btnContinue.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

        ' Every person in both lists is saved, one at a time. If a Save throws, the people saved
        ' before it stay saved and the dialog stays open.
        For Each sListViewItem As ListViewItem In lstDocumentParties.Items
            Dim sParty As BranoBexDB.RealEstate.Common.Person = sListViewItem.Tag
            ' Every item's Tag must hold a Person, as set in Load; items only ever move between
            ' the two lists, so this holds for both of them.
            sParty.reSelected = True
            sParty.Save()
        Next

        For Each sListViewItem As ListViewItem In lstCaseParties.Items
            Dim sParty As BranoBexDB.RealEstate.Common.Person = sListViewItem.Tag
            sParty.reSelected = False
            sParty.Save()
        Next

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnIncludeAll_Click(sender As Object, e As EventArgs) Handles btnIncludeAll.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        ' move the items from lstCaseParties to lstDocumentParties
        IncludeAll()
    End Sub

    Private Sub IncludeAll()
        ' stop the view from updating as we iterate through the collection
        Me.lstCaseParties.BeginUpdate()
        Me.lstDocumentParties.BeginUpdate()

        ' repopulate the listview (we do it this way to avoid the "collection was modified; enumeration operation may not execute." error.
        Dim colListViewItems As New List(Of ListViewItem)
        ' The items are copied out before Clear, since Clear empties the collection being read and
        ' an item cannot be added to the other list while it still belongs to this one.
        For Each sListViewItem As ListViewItem In lstCaseParties.Items
            colListViewItems.Add(sListViewItem)
        Next
        lstCaseParties.Items.Clear()
        lstDocumentParties.Items.AddRange(colListViewItems.ToArray)

        ' autosize all columns for each ListView
        For Each oColumn As ColumnHeader In lstDocumentParties.Columns
            If lstDocumentParties.Items.Count = 0 Then
                ' resize both columns based on the header size
                oColumn.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                ' resize the first column based on the size of the content
                oColumn.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next
        For Each oColumn As ColumnHeader In lstCaseParties.Columns
            If lstCaseParties.Items.Count = 0 Then
                ' resize both columns based on the header size
                oColumn.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                ' resize the first column based on the size of the content
                oColumn.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next

        ' sort the ListView
        lstDocumentParties.Sort()

        ' allow the ListView to update
        Me.lstCaseParties.EndUpdate()
        Me.lstDocumentParties.EndUpdate()
    End Sub

    Private Sub btnIncludeSelected_Click(sender As Object, e As EventArgs) Handles btnIncludeSelected.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        ' move the selected items from lstCaseParties to lstDocumentParties
        IncludeSelected()
    End Sub

    Private Sub IncludeSelected()
        ' stop the view from updating as we iterate through the collection
        Me.lstCaseParties.BeginUpdate()
        Me.lstDocumentParties.BeginUpdate()

        ' repopulate the listview (we do it this way to avoid the "collection was modified; enumeration operation may not execute." error.
        Dim colRemoveItems As New List(Of ListViewItem)
        ' SelectedItems shrinks as items are removed, so it is copied first and the copy drives
        ' both the removal and the AddRange.
        For Each sListViewItem As ListViewItem In lstCaseParties.SelectedItems
            colRemoveItems.Add(sListViewItem)
        Next
        For Each sListViewItem As ListViewItem In colRemoveItems
            lstCaseParties.Items.Remove(sListViewItem)
        Next
        lstDocumentParties.Items.AddRange(colRemoveItems.ToArray)

        ' autosize all columns for each ListView
        For Each oColumn As ColumnHeader In lstDocumentParties.Columns
            If lstDocumentParties.Items.Count = 0 Then
                ' resize both columns based on the header size
                oColumn.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                ' resize the first column based on the size of the content
                oColumn.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next
        For Each oColumn As ColumnHeader In lstCaseParties.Columns
            If lstCaseParties.Items.Count = 0 Then
                ' resize both columns based on the header size
                oColumn.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                ' resize the first column based on the size of the content
                oColumn.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next

        ' sort the ListView
        lstDocumentParties.Sort()

        ' allow the ListView to update
        Me.lstCaseParties.EndUpdate()
        Me.lstDocumentParties.EndUpdate()
    End Sub

    Private Sub btnExcludeSelected_Click(sender As Object, e As EventArgs) Handles btnExcludeSelected.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        ' move the selected items from lstDocumentParties to lstCaseParties
        ExcludeSelected()
    End Sub

    Private Sub ExcludeSelected()
        ' stop the view from updating as we iterate through the collection
        Me.lstCaseParties.BeginUpdate()
        Me.lstDocumentParties.BeginUpdate()

        ' repopulate the listview (we do it this way to avoid the "collection was modified; enumeration operation may not execute." error.
        Dim colRemoveItems As New List(Of ListViewItem)
        For Each sListViewItem As ListViewItem In lstDocumentParties.SelectedItems
            colRemoveItems.Add(sListViewItem)
        Next
        For Each sListViewItem As ListViewItem In colRemoveItems
            lstDocumentParties.Items.Remove(sListViewItem)
        Next
        lstCaseParties.Items.AddRange(colRemoveItems.ToArray)

        ' autosize all columns for each ListView
        For Each oColumn As ColumnHeader In lstDocumentParties.Columns
            If lstDocumentParties.Items.Count = 0 Then
                ' resize both columns based on the header size
                oColumn.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                ' resize the first column based on the size of the content
                oColumn.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next
        For Each oColumn As ColumnHeader In lstCaseParties.Columns
            If lstCaseParties.Items.Count = 0 Then
                ' resize both columns based on the header size
                oColumn.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                ' resize the first column based on the size of the content
                oColumn.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next

        ' sort the ListView
        lstCaseParties.Sort()

        ' allow the ListView to update
        Me.lstCaseParties.EndUpdate()
        Me.lstDocumentParties.EndUpdate()
    End Sub

    Private Sub btnExcludeAll_Click(sender As Object, e As EventArgs) Handles btnExcludeAll.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        ' move the items from lstDocumentParties to lstCaseParties
        ExcludeAll()
    End Sub

    Private Sub ExcludeAll()
        ' stop the view from updating as we iterate through the collection
        Me.lstCaseParties.BeginUpdate()
        Me.lstDocumentParties.BeginUpdate()

        ' repopulate the listview (we do it this way to avoid the "collection was modified; enumeration operation may not execute." error.
        Dim colListViewItems As New List(Of ListViewItem)
        ' The items are copied before Clear for the same reason as in IncludeAll: they must leave
        ' this list before they can join the other one.
        For Each sListViewItem As ListViewItem In lstDocumentParties.Items
            colListViewItems.Add(sListViewItem)
        Next
        lstDocumentParties.Items.Clear()
        lstCaseParties.Items.AddRange(colListViewItems.ToArray)

        ' autosize all columns for each ListView
        For Each oColumn As ColumnHeader In lstDocumentParties.Columns
            If lstDocumentParties.Items.Count = 0 Then
                ' resize both columns based on the header size
                oColumn.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                ' resize the first column based on the size of the content
                oColumn.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next
        For Each oColumn As ColumnHeader In lstCaseParties.Columns
            If lstCaseParties.Items.Count = 0 Then
                ' resize both columns based on the header size
                oColumn.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                ' resize the first column based on the size of the content
                oColumn.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next

        ' sort the ListView
        lstCaseParties.Sort()

        ' allow the ListView to update
        Me.lstCaseParties.EndUpdate()
        Me.lstDocumentParties.EndUpdate()
    End Sub

    Private Sub lstCaseParties_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lstCaseParties.ColumnClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

        ' Determine if clicked column is already the column that is being sorted.
        If (e.Column = m_casePartiesListSorter.SortColumn) Then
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
        lstCaseParties.Sort()
    End Sub

    Private Sub lstDocumentParties_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lstDocumentParties.ColumnClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

        ' Determine if clicked column is already the column that is being sorted.
        If (e.Column = m_docPartiesListSorter.SortColumn) Then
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
        lstDocumentParties.Sort()
    End Sub

    ''' <summary>
    ''' A double-click moves every selected item, not just the one that was clicked.
    ''' </summary>
    Private Sub lstCaseParties_DoubleClick(sender As Object, e As EventArgs) Handles lstCaseParties.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        ' move the selected items from lstCaseParties to lstDocumentParties
        IncludeSelected()
    End Sub

    Private Sub lstDocumentParties_DoubleClick(sender As Object, e As EventArgs) Handles lstDocumentParties.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        ' move the selected items from lstDocumentParties to lstCaseParties
        ExcludeSelected()
    End Sub

    Private Sub lstParties_DragDrop(sender As Object, e As DragEventArgs) Handles lstCaseParties.DragDrop, lstDocumentParties.DragDrop
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

        Dim oLStV As ListView = TryCast(sender, ListView)
        If e.Data.GetDataPresent("System.Windows.Forms.ListViewItem()") Then
            Dim oItemArray As ListViewItem() = e.Data.GetData("System.Windows.Forms.ListViewItem()")

            For Each oItem As ListViewItem In oItemArray
                ' A drag carries the selected items of a single list, so dropping back on that
                ' list finds the first item already present and stops before any item moves.
                If (Not oLStV.Items.Contains(oItem)) Then
                    ' The item is removed from the other list before it is added, because a
                    ' ListViewItem cannot belong to two ListView controls at once.
                    If sender Is lstCaseParties Then
                        ' user is dragging items from DocumentParties to CaseParties
                        lstDocumentParties.Items.Remove(oItem)
                    Else
                        ' user is dragging items from CaseParties to DocumentParties
                        lstCaseParties.Items.Remove(oItem)
                    End If
                    oLStV.Items.Add(oItem)
                Else
                    e.Effect = DragDropEffects.None
                    Return
                End If
            Next
        End If

    End Sub

    Private Sub lstParties_DragEnter(sender As Object, e As DragEventArgs) Handles lstCaseParties.DragEnter, lstDocumentParties.DragEnter
        ' Only data in this format is accepted, so drags from other programs or other formats show
        ' no drop effect.
        If e.Data.GetDataPresent("System.Windows.Forms.ListViewItem()") Then
            e.Effect = DragDropEffects.Move
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub lstParties_ItemDrag(sender As Object, e As ItemDragEventArgs) Handles lstCaseParties.ItemDrag, lstDocumentParties.ItemDrag
        Dim oLStV As ListView = TryCast(sender, ListView)
        ' The upper bound is Count - 1, so the array has exactly Count slots; for example, 3
        ' selected items give New ListViewItem(2) {}, with indexes 0 to 2.
        Dim oItemArray As ListViewItem() = New ListViewItem(oLStV.SelectedItems.Count - 1) {}
        Dim iIndex As Integer = 0

        For Each item As ListViewItem In oLStV.SelectedItems
            oItemArray(iIndex) = item
            iIndex += 1
        Next

        ' This format name must match the one tested in DragEnter and DragDrop, and only a move is
        ' offered, so the source list never keeps a copy.
        oLStV.DoDragDrop(New DataObject("System.Windows.Forms.ListViewItem()", oItemArray), DragDropEffects.Move)
    End Sub

End Class
