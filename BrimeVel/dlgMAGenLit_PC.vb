' Lets the user split the people of a case into two lists, lstDocumentParties (included) and
' lstCaseParties (excluded), and then saves that split. Load reads a TLCase from the form's Tag,
' fetches its people through Person.GetPeople and puts every one of them into lstDocumentParties.
' The include and exclude methods, double-clicks and drag-and-drop move ListViewItems between the
' two lists, and each item's Tag carries its Person along. Continue then writes glSelected as True
' or False depending on which list an item ends in, and saves each Person. Each list has its own
' column sorter, and clicking a column header toggles its sort.
Imports BranoBexDB
Imports BranoBexDB.GenLit.MA
Imports System.Windows.Forms

Public Class dlgMAGenLit_PC

    ''' <summary>
    ''' One sorter per list, so a sort column or order chosen on one list never changes the other;
    ''' the ColumnClick handlers change these fields and then re-sort.
    ''' </summary>
    Private m_docPartiesListSorter As ListViewColumnSorter = New ListViewColumnSorter()
    Private m_casePartiesListSorter As ListViewColumnSorter = New ListViewColumnSorter()

    Private Sub dlgMAGenLit_PC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A missing or wrong-typed Tag ends the dialog at once with OK, so the caller sees OK even
        ' though no person was loaded or saved.
        If Not TypeOf (MyBase.Tag) Is TLCase Then
            MyBase.DialogResult = DialogResult.OK
            Me.Close()
            Exit Sub
        End If

        ' Both lists start sorted on their first column, which holds the item Text set from lfm
        ' below.
        m_docPartiesListSorter.SortColumn = 0
        m_casePartiesListSorter.SortColumn = 0

        lstCaseParties.ListViewItemSorter = m_casePartiesListSorter
        lstDocumentParties.ListViewItemSorter = m_docPartiesListSorter

        Dim objThisCase As TLCase = CType(MyBase.Tag, TLCase)

        Dim arrPeople As New ArrayList

        ' The case index is the only key used to fetch the people; the returned ArrayList replaces
        ' the empty one created on the line above.
        arrPeople = Person.GetPeople(objThisCase.index)

        ' With no people the dialog sets OK and asks to close; the loop below then adds nothing.
        If arrPeople.Count = 0 Then
            MyBase.DialogResult = DialogResult.OK
            Me.Close()
        End If

        Dim itemList As New List(Of ListViewItem)
        ' The Person is stored in the item's Tag, and every later step recovers it from there, so
        ' a moved item keeps its Person.
        For Each x As Person In arrPeople
            Dim itm As New ListViewItem
            itm.Tag = x
            itm.Text = x.lfm
            itemList.Add(itm)
        Next
        lstDocumentParties.Items.AddRange(itemList.ToArray)

        ' An empty list is sized to its headers, otherwise to its content; the same rule is
        ' repeated after every move so columns fit what is now shown.
        For Each colHeader As ColumnHeader In lstDocumentParties.Columns
            If lstDocumentParties.Items.Count = 0 Then
                colHeader.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                colHeader.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next
        lstDocumentParties.Sort()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Call Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, MyBase.Name)
        MyBase.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinue.Click
        Call Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, MyBase.Name)
        ' Every item still in the document list is marked True and saved, then every item in the
        ' case list is marked False and saved, giving one Save per Person. Since load put every
        ' fetched Person into one of the two lists, each one is written.
        For Each lstItem As ListViewItem In lstDocumentParties.Items
            Dim x As Person = CType(lstItem.Tag, Person)
            x.glSelected = True
            x.Save()
        Next

        For Each lstItem As ListViewItem In lstCaseParties.Items
            Dim x As Person = CType(lstItem.Tag, Person)
            x.glSelected = False
            x.Save()
        Next


        MyBase.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnIncludeAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIncludeAll.Click
        Call Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, MyBase.Name)
        Call IncludeAll()
    End Sub

    Private Sub IncludeAll()
        ' Repainting of both lists is held until the matching EndUpdate calls at the end, so the
        ' move and resize show as a single change.
        lstCaseParties.BeginUpdate()
        lstDocumentParties.BeginUpdate()

        ' Items are copied out first because a ListViewItem can sit in only one ListView at a
        ' time; the source must be cleared before the items are added to the other list.
        Dim lstBuffer As New List(Of ListViewItem)
        For Each itm As ListViewItem In lstCaseParties.Items
            lstBuffer.Add(itm)
        Next

        lstCaseParties.Items.Clear()

        lstDocumentParties.Items.AddRange(lstBuffer.ToArray)

        For Each colHeader As ColumnHeader In lstDocumentParties.Columns
            If lstDocumentParties.Items.Count = 0 Then
                colHeader.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                colHeader.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next

        For Each colHeader As ColumnHeader In lstCaseParties.Columns
            If lstCaseParties.Items.Count = 0 Then
                colHeader.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                colHeader.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next

        ' Only the receiving list is re-sorted; the emptied case list needs no sort.
        lstDocumentParties.Sort()
        lstCaseParties.EndUpdate()
        lstDocumentParties.EndUpdate()

    End Sub

    Private Sub btnIncludeSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIncludeSelected.Click
        Call Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, MyBase.Name)
        Call IncludeSelected()
    End Sub

    Private Sub IncludeSelected()
        lstCaseParties.BeginUpdate()
        lstDocumentParties.BeginUpdate()

        Dim lstBuffer As New List(Of ListViewItem)
        ' SelectedItems is copied into a buffer before removing anything, because removing items
        ' changes that collection while it is being enumerated.
        For Each itm As ListViewItem In lstCaseParties.SelectedItems
            lstBuffer.Add(itm)
        Next

        For Each itm As ListViewItem In lstBuffer
            lstCaseParties.Items.Remove(itm)
        Next

        ' Example: with 2 of 5 case parties selected, both are removed first and then appended
        ' here, leaving 3 in the case list and the document list grown by 2.
        lstDocumentParties.Items.AddRange(lstBuffer.ToArray)

        For Each colHeader As ColumnHeader In lstDocumentParties.Columns
            If lstDocumentParties.Items.Count = 0 Then
                colHeader.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                colHeader.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next

        For Each colHeader As ColumnHeader In lstCaseParties.Columns
            If lstCaseParties.Items.Count = 0 Then
                colHeader.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                colHeader.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next

        lstDocumentParties.Sort()
        lstCaseParties.EndUpdate()
        lstDocumentParties.EndUpdate()

    End Sub

    Private Sub btnExcludeSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcludeSelected.Click
        Call Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, MyBase.Name)
        Call ExcludeSelected()
    End Sub

    Private Sub ExcludeSelected()
        lstCaseParties.BeginUpdate()
        lstDocumentParties.BeginUpdate()

        Dim lstBuffer As New List(Of ListViewItem)
        ' Mirror of IncludeSelected: the selected document parties are buffered, removed, then
        ' appended to the case list.
        For Each itm As ListViewItem In lstDocumentParties.SelectedItems
            lstBuffer.Add(itm)
        Next

        For Each itm As ListViewItem In lstBuffer
            lstDocumentParties.Items.Remove(itm)
        Next

        lstCaseParties.Items.AddRange(lstBuffer.ToArray)

        For Each colHeader As ColumnHeader In lstDocumentParties.Columns
            If lstDocumentParties.Items.Count = 0 Then
                colHeader.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                colHeader.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next

        For Each colHeader As ColumnHeader In lstCaseParties.Columns
            If lstCaseParties.Items.Count = 0 Then
                colHeader.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                colHeader.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next

        ' Here the case list gains items, so it is the one re-sorted.
        lstCaseParties.Sort()
        lstCaseParties.EndUpdate()
        lstDocumentParties.EndUpdate()

    End Sub

    Private Sub btnExcludeAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcludeAll.Click
        Call Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, MyBase.Name)
        Call ExcludeAll()
    End Sub

    Private Sub ExcludeAll()
        lstCaseParties.BeginUpdate()
        lstDocumentParties.BeginUpdate()

        Dim lstBuffer As New List(Of ListViewItem)
        ' Every document party is buffered before Clear so the same items can then be moved into
        ' the case list.
        For Each itm As ListViewItem In lstDocumentParties.Items
            lstBuffer.Add(itm)
        Next

        lstDocumentParties.Items.Clear()

        lstCaseParties.Items.AddRange(lstBuffer.ToArray)

        For Each colHeader As ColumnHeader In lstDocumentParties.Columns
            If lstDocumentParties.Items.Count = 0 Then
                colHeader.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                colHeader.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next

        For Each colHeader As ColumnHeader In lstCaseParties.Columns
            If lstCaseParties.Items.Count = 0 Then
                colHeader.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                colHeader.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next

        lstCaseParties.Sort()
        lstCaseParties.EndUpdate()
        lstDocumentParties.EndUpdate()

    End Sub

    Private Sub lstCaseParties_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstCaseParties.ColumnClick
        Call Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, MyBase.Name)
        ' A second click on the current sort column flips its order; a click on another column
        ' switches to that column and keeps the current order.
        If (e.Column = m_casePartiesListSorter.SortColumn) Then
            ' Reverse the current sort direction for this column.
            If (m_casePartiesListSorter.Order = SortOrder.Ascending) Then
                m_casePartiesListSorter.Order = SortOrder.Descending
            Else
                m_casePartiesListSorter.Order = SortOrder.Ascending
            End If
        Else
            ' Set the sort column to the new column.
            m_casePartiesListSorter.SortColumn = e.Column
        End If

        ' Perform the sort with these new sort options.
        Me.lstCaseParties.Sort()
    End Sub

    Private Sub lstDocumentParties_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstDocumentParties.ColumnClick
        Call Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, MyBase.Name)
        ' Same toggle rule as for the case list, applied only to the document list's own sorter.
        If (e.Column = m_docPartiesListSorter.SortColumn) Then
            ' Reverse the current sort direction for this column.
            If (m_docPartiesListSorter.Order = SortOrder.Ascending) Then
                m_docPartiesListSorter.Order = SortOrder.Descending
            Else
                m_docPartiesListSorter.Order = SortOrder.Ascending
            End If
        Else
            ' Set the sort column to the new column.
            m_docPartiesListSorter.SortColumn = e.Column
        End If

        ' Perform the sort with these new sort options.
        Me.lstDocumentParties.Sort()
    End Sub

    ''' <summary>
    ''' A double-click on an excluded party includes the selection, and a double-click in the
    ''' document list excludes it; both go through the same methods as the buttons.
    ''' </summary>
    Private Sub lstCaseParties_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lstCaseParties.DoubleClick
        Call Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, MyBase.Name)
        Call IncludeSelected()
    End Sub

    Private Sub lstDocumentParties_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lstDocumentParties.DoubleClick
        Call Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, MyBase.Name)
        Call ExcludeSelected()
    End Sub

    ''' <summary>
    ''' Handles drops on both lists. The item array is read under the same format string that
    ''' ItemDrag packs. Each dragged item not yet in the target is removed from the other list and
    ''' appended to the target. Here the target list is neither resized nor re-sorted.
    ''' </summary>
    Private Sub lstParties_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs) Handles lstCaseParties.DragDrop, lstDocumentParties.DragDrop
        Call Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, MyBase.Name)
        Dim targetLV As ListView = TryCast(sender, ListView)
        If e.Data.GetDataPresent("System.Windows.Forms.ListViewItem()") Then
            Dim draggedItems As ListViewItem() = DirectCast(e.Data.GetData("System.Windows.Forms.ListViewItem()"), ListViewItem())
            For Each draggedItem As ListViewItem In draggedItems
                ' If an item is already in the target, as when dropping onto the list it came
                ' from, the effect becomes None and the loop stops; items handled before it stay
                ' moved.
                If targetLV.Items.Contains(draggedItem) = False Then
                    If sender Is lstCaseParties Then
                        lstDocumentParties.Items.Remove(draggedItem)
                    Else
                        lstCaseParties.Items.Remove(draggedItem)
                    End If

                    targetLV.Items.Add(draggedItem)
                Else
                    e.Effect = DragDropEffects.None
                    Exit For
                End If
            Next
        End If
    End Sub

    Private Sub lstParties_DragEnter(ByVal sender As Object, ByVal e As DragEventArgs) Handles lstCaseParties.DragEnter, lstDocumentParties.DragEnter
        ' Only data carrying the ListViewItem array format is accepted, and then only as a Move,
        ' which matches the effect ItemDrag offers.
        If e.Data.GetDataPresent("System.Windows.Forms.ListViewItem()") Then
            e.Effect = DragDropEffects.Move
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub lstParties_ItemDrag(ByVal sender As Object, ByVal e As ItemDragEventArgs) Handles lstCaseParties.ItemDrag, lstDocumentParties.ItemDrag
        Dim lv As ListView = TryCast(sender, ListView)
        Dim lvi As ListViewItem

        ' The array bound is Count - 1, giving exactly Count slots: with 3 selected,
        ' ListViewItem(2) holds indices 0 to 2, and with none selected the bound is -1 and the
        ' array is empty.
        Dim draggedItems As ListViewItem() = New ListViewItem(lv.SelectedItems.Count - 1) {}
        Dim index As Integer = 0
        For Each lvi In lv.SelectedItems
            draggedItems(index) = lvi
            index += 1
        Next

        ' The selected items are packed under the same format string that DragEnter and DragDrop
        ' test for.
        lv.DoDragDrop(New DataObject("System.Windows.Forms.ListViewItem()", draggedItems), DragDropEffects.Move)
    End Sub
End Class
