''' <summary>
''' Lets the user split a case's parties between two lists and then writes that choice back to each
''' party. The document list holds selected parties and the case list holds the rest. Load fills the
''' document list from the case passed in Tag. After that, buttons, double-clicks and drag-and-drop
''' move ListViewItems between the lists, and each item carries its Person in Tag. Each list sorts
''' through its own ListViewColumnSorter field, which load sets to column 0 and the column-click
''' handlers change. Nothing is saved until Continue, which marks each listed party by the list it
''' ends up in; Cancel saves nothing.
''' </summary>
Public Class dlgMACriminal_PC

    Private Sub dlgMACriminal_PC_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The caller must put a TLCase in Tag before showing the dialog. Anything else closes it
        ' at once with OK, the same result Continue returns.
        If Not TypeOf (Me.Tag) Is BranoBexDB.TLCase Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
            Return
        End If

        'setup two comparers to sort the parties
        m_docPartiesListSorter.SortColumn = 0
        ' Each list keeps its own sorter, so clicking a header in one list never changes the order
        ' of the other.
        m_casePartiesListSorter.SortColumn = 0
        lstCaseParties.ListViewItemSorter = m_casePartiesListSorter
        lstDocumentParties.ListViewItemSorter = m_docPartiesListSorter

        'add all of the affiliated people to the list
        Dim thisCase_L As BranoBexDB.TLCase = Me.Tag

        'get the parties
        Dim ar As New ArrayList
        ' The parties are looked up by the case's index.
        ar = BranoBexDB.Criminal.MA.Person.GetPeople(thisCase_L.index)

        If ar.Count = 0 Then
            'no parties
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If

        Dim lvItems As New List(Of ListViewItem)
        For Each thisParty As BranoBexDB.Criminal.MA.Person In ar
            ' Only Defendant, Co-Defendant and Witness parties are listed. They all start in the
            ' document list, so every listed party counts as selected unless the user moves it.
            ' Parties of other types appear in neither list, so Continue never touches them.
            If (thisParty.pType = "Defendant" Or thisParty.pType = "Co-Defendant" Or thisParty.pType = "Witness") Then
                Dim lvi As New ListViewItem
                lvi.Tag = thisParty
                lvi.Text = thisParty.nameLFM
                lvItems.Add(lvi)
            End If
        Next
        ' Items are gathered first and then added in a single AddRange call.
        lstDocumentParties.Items.AddRange(lvItems.ToArray())

        ' When a list is empty, each column is sized to its header text so the headers stay
        ' readable. Otherwise each column is sized to fit its widest content.
        For Each col As ColumnHeader In lstDocumentParties.Columns
            If lstDocumentParties.Items.Count = 0 Then
                col.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                col.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next

        lstDocumentParties.Sort()

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnContinue_Click(sender As Object, e As EventArgs) Handles btnContinue.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

        ' Membership in a list is the whole rule here. Every party in the document list is saved
        ' with pSelected True, and every party in the case list with False, with one Save call per
        ' party.
        For Each lvItem As ListViewItem In lstDocumentParties.Items
            Dim thisParty As BranoBexDB.Criminal.MA.Person = lvItem.Tag
            thisParty.pSelected = True
            thisParty.Save()
        Next

        For Each lvItem As ListViewItem In lstCaseParties.Items
            Dim thisParty As BranoBexDB.Criminal.MA.Person = lvItem.Tag
            thisParty.pSelected = False
            thisParty.Save()
        Next

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnIncludeAll_Click(sender As Object, e As EventArgs) Handles btnIncludeAll.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        IncludeAll()
    End Sub

    ''' <summary>
    ''' Moves every case-list item into the document list, then resizes the columns of both lists.
    ''' </summary>
    Private Sub IncludeAll()
        ' BeginUpdate stops redrawing while items move, and each list gets a matching EndUpdate at
        ' the end.
        lstCaseParties.BeginUpdate()
        lstDocumentParties.BeginUpdate()

        ' Items are copied out before Clear because a ListViewItem can belong to only one
        ' ListView. Adding one to the document list while it is still in the case list would raise
        ' an error.
        Dim lvItems As New List(Of ListViewItem)
        For Each lvItem As ListViewItem In lstCaseParties.Items
            lvItems.Add(lvItem)
        Next
        lstCaseParties.Items.Clear()
        lstDocumentParties.Items.AddRange(lvItems.ToArray())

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

        ' Only the receiving list is re-sorted, because removing items does not disturb the order
        ' of the items left behind.
        lstDocumentParties.Sort()
        lstCaseParties.EndUpdate()
        lstDocumentParties.EndUpdate()
    End Sub

    Private Sub btnIncludeSelected_Click(sender As Object, e As EventArgs) Handles btnIncludeSelected.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        IncludeSelected()
    End Sub

    Private Sub IncludeSelected()
        lstCaseParties.BeginUpdate()
        lstDocumentParties.BeginUpdate()

        Dim lvItems As New List(Of ListViewItem)
        ' Selected items are copied to a separate list first, because removing them while looping
        ' over SelectedItems would change that collection mid-loop.
        For Each lvItem As ListViewItem In lstCaseParties.SelectedItems
            lvItems.Add(lvItem)
        Next
        For Each lvItem As ListViewItem In lvItems
            lstCaseParties.Items.Remove(lvItem)
        Next
        lstDocumentParties.Items.AddRange(lvItems.ToArray())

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

        lstDocumentParties.Sort()
        lstCaseParties.EndUpdate()
        lstDocumentParties.EndUpdate()
    End Sub

    Private Sub btnExcludeSelected_Click(sender As Object, e As EventArgs) Handles btnExcludeSelected.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        ExcludeSelected()
    End Sub

    ''' <summary>
    ''' Mirror of IncludeSelected: the selected document-list items go back to the case list, which
    ''' is then sorted.
    ''' </summary>
    Private Sub ExcludeSelected()

        lstCaseParties.BeginUpdate()
        lstDocumentParties.BeginUpdate()

        Dim lvItems As New List(Of ListViewItem)

        For Each lvItem As ListViewItem In lstDocumentParties.SelectedItems
            lvItems.Add(lvItem)
        Next
        For Each lvItem As ListViewItem In lvItems
            lstDocumentParties.Items.Remove(lvItem)
        Next
        lstCaseParties.Items.AddRange(lvItems.ToArray())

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
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        ExcludeAll()
    End Sub

    ''' <summary>
    ''' Mirror of IncludeAll: every document-list item returns to the case list, and the document
    ''' list is cleared before AddRange for the same one-owner reason.
    ''' </summary>
    Private Sub ExcludeAll()
        lstCaseParties.BeginUpdate()
        lstDocumentParties.BeginUpdate()

        Dim lvItems As New List(Of ListViewItem)

        For Each lvItem As ListViewItem In lstDocumentParties.Items
            lvItems.Add(lvItem)
        Next
        lstDocumentParties.Items.Clear()
        lstCaseParties.Items.AddRange(lvItems.ToArray())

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

    ''' <summary>
    ''' These fields hold each list's sort state. Load sets the column to 0, and the ColumnClick
    ''' handlers later change the column and the order.
    ''' </summary>
    Private m_docPartiesListSorter As New ListViewColumnSorter
    Private m_casePartiesListSorter As New ListViewColumnSorter

    ''' <summary>
    ''' Clicking the column that is already sorted flips between ascending and descending. Clicking
    ''' another column switches to it but keeps the current order. For example, a descending sort on
    ''' column 0 stays descending when column 1 is clicked.
    ''' </summary>
    Private Sub lstCaseParties_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lstCaseParties.ColumnClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

        ' Determine whether the column is the same as the last column clicked.
        If m_casePartiesListSorter.SortColumn = e.Column Then
            ' Reverse the current sort direction for this column.
            If m_casePartiesListSorter.Order = SortOrder.Ascending Then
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

    ''' <summary>
    ''' Uses the same toggle logic as lstCaseParties_ColumnClick, applied to the document list's
    ''' sorter.
    ''' </summary>
    Private Sub lstDocumentParties_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lstDocumentParties.ColumnClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

        ' Determine whether the column is the same as the last column clicked.
        If m_docPartiesListSorter.SortColumn = e.Column Then
            ' Reverse the current sort direction for this column.
            If m_docPartiesListSorter.Order = SortOrder.Ascending Then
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
    ''' Double-clicking moves the selected rows to the other list, the same as the Include Selected
    ''' and Exclude Selected buttons.
    ''' </summary>
    Private Sub lstCaseParties_DoubleClick(sender As Object, e As EventArgs) Handles lstCaseParties.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        IncludeSelected()
    End Sub
    Private Sub lstDocumentParties_DoubleClick(sender As Object, e As EventArgs) Handles lstDocumentParties.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        ExcludeSelected()
    End Sub
    ''' <summary>
    ''' One handler serves both lists: sender is the drop target, and the other list is taken as the
    ''' source.
    ''' </summary>
    Private Sub lstParties_DragDrop(sender As Object, e As DragEventArgs) Handles lstCaseParties.DragDrop, lstDocumentParties.DragDrop
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        Dim lv As ListView = TryCast(sender, ListView)
        ' The format string must match the one that ItemDrag puts in the DataObject.
        If e.Data.GetDataPresent("System.Windows.Forms.ListViewItem()") Then
            Dim nGroups() As ListViewItem
            nGroups = e.Data.GetData("System.Windows.Forms.ListViewItem()")
            For Each nGroup As ListViewItem In nGroups
                ' Each dragged item is removed from the other list before it is added here,
                ' because an item can sit in only one ListView. Dropping items onto their own list
                ' reaches the Else branch, which sets no effect and returns without moving
                ' anything.
                If Not lv.Items.Contains(nGroup) Then
                    If sender Is lstCaseParties Then
                        lstDocumentParties.Items.Remove(nGroup)
                    Else
                        lstCaseParties.Items.Remove(nGroup)
                    End If
                    ' Dropped items are simply appended, without the sort and column resizing that
                    ' the button paths run.
                    lv.Items.Add(nGroup)
                Else
                    e.Effect = DragDropEffects.None
                    Return
                End If
            Next
        End If
    End Sub

    Private Sub lstParties_DragEnter(sender As Object, e As DragEventArgs) Handles lstCaseParties.DragEnter, lstDocumentParties.DragEnter
        ' Only drags that carry the ListViewItem array format show the move cursor; any other data
        ' is refused.
        If e.Data.GetDataPresent("System.Windows.Forms.ListViewItem()") Then
            e.Effect = DragDropEffects.Move
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub lstParties_ItemDrag(sender As Object, e As ItemDragEventArgs) Handles lstCaseParties.ItemDrag, lstDocumentParties.ItemDrag
        Dim lv As ListView = TryCast(sender, ListView)
        ' Copies the source list's selected items into an array. With 3 items selected, the upper
        ' bound is Count - 1 = 2, so slots 0 to 2 are filled in selection order.
        Dim items(lv.SelectedItems.Count - 1) As ListViewItem
        Dim i As Integer = 0
        For Each lvi As ListViewItem In lv.SelectedItems
            items(i) = lvi
            i = i + 1
        Next
        ' DoDragDrop does not return until the drop ends. The DragDrop handler on the target list
        ' performs the actual move.
        lv.DoDragDrop(New DataObject("System.Windows.Forms.ListViewItem()", items), DragDropEffects.Move)
    End Sub
End Class
