''' <summary>
''' Lets the user split a case's parties between two lists, those included for the document and
''' those left with the case, and records that split on Continue. Loading reads every party of the
''' case passed in Tag into lstDocumentParties, so all start included and lstCaseParties starts
''' empty. Buttons, double-clicks and drag-and-drop move ListViewItems between the two lists, with
''' each item carrying its Person in Tag, and every move removes the item from one list before
''' adding it to the other. Continue sets pSelected from the list each person ends in and saves it,
''' while Cancel saves nothing.
''' </summary>
Public Class dlgMAPI_PC

    ''' <summary>
    ''' Sorter for lstDocumentParties, kept apart from the case list's sorter so each list remembers
    ''' its own sort column and direction between column clicks.
    ''' </summary>
    Private m_docPartiesListSorter As ListViewColumnSorter = New ListViewColumnSorter
    Private m_casePartiesListSorter As ListViewColumnSorter = New ListViewColumnSorter

    Private Sub dlgMAPI_PC_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Without a case in Tag there is nothing to show, so the dialog closes at once with OK,
        ' the same result Continue gives, and nothing is saved.
        If TypeOf Me.Tag IsNot BranoBexDB.TLCase Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
            Return
        End If

        ' Both lists start sorted on their first column, which holds the party text set below.
        m_docPartiesListSorter.SortColumn = 0

        m_casePartiesListSorter.SortColumn = 0

        lstCaseParties.ListViewItemSorter = m_casePartiesListSorter
        lstDocumentParties.ListViewItemSorter = m_docPartiesListSorter

        Dim currentCase = CType(Me.Tag, BranoBexDB.TLCase)

        Dim alParties As New ArrayList

        ' The case's people are looked up by its index, and the result replaces the empty
        ' ArrayList created above.
        alParties = BranoBexDB.PersonalInjury.MA.Person.GetPeople(currentCase.index)

        ' With no parties the dialog is asked to close with OK, and the code below still runs but
        ' adds no items.
        If alParties.Count = 0 Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If

        ' Items are gathered first so they enter the ListView in one AddRange call.
        Dim itemList As New List(Of ListViewItem)

        Dim pt As BranoBexDB.PersonalInjury.MA.Person
        For Each pt In alParties

            Dim lvItem As New ListViewItem

            ' The Person is kept in Tag so Continue can read it back from whichever list the item
            ' ends up in, and the visible text is its lfm value.
            lvItem.Tag = pt
            lvItem.Text = pt.lfm

            itemList.Add(lvItem)

        Next

        lstDocumentParties.Items.AddRange(itemList.ToArray)

        ' An empty list is sized to its header text and a filled one to its rows' content, and the
        ' same rule is reapplied after every button move below.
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

        Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)

        Me.DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub btnContinue_Click(sender As Object, e As EventArgs) Handles btnContinue.Click

        Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)

        ' The final state comes from list membership alone: each person still in
        ' lstDocumentParties is marked selected and saved, and each one in lstCaseParties is
        ' unmarked and saved.
        For Each lv As ListViewItem In lstDocumentParties.Items
            Dim pt As BranoBexDB.PersonalInjury.MA.Person = lv.Tag

            pt.pSelected = True
            pt.Save()
        Next

        For Each lv As ListViewItem In lstCaseParties.Items
            Dim pt As BranoBexDB.PersonalInjury.MA.Person = lv.Tag
            pt.pSelected = False
            pt.Save()
        Next

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnIncludeAll_Click(sender As Object, e As EventArgs) Handles btnIncludeAll.Click

        Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)

        IncludeAll()

    End Sub

    Private Sub IncludeAll()

        ' BeginUpdate and EndUpdate on both lists hold off repainting until the move, resizing and
        ' sort are finished.
        lstCaseParties.BeginUpdate()
        lstDocumentParties.BeginUpdate()


        ' Items are copied out before Clear because a ListViewItem can belong to only one
        ' ListView, so adding them to lstDocumentParties while still in lstCaseParties would
        ' throw.
        Dim itemList As New List(Of ListViewItem)

        For Each lvItem As ListViewItem In lstCaseParties.Items
            itemList.Add(lvItem)
        Next

        lstCaseParties.Items.Clear()
        lstDocumentParties.Items.AddRange(itemList.ToArray)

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

        ' Only the list that gained items is resorted, since removing items leaves the other
        ' list's order intact.
        lstDocumentParties.Sort()

        lstCaseParties.EndUpdate()
        lstDocumentParties.EndUpdate()

    End Sub

    Private Sub btnIncludeSelected_Click(sender As Object, e As EventArgs) Handles btnIncludeSelected.Click

        Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)

        IncludeSelected()

    End Sub

    Private Sub IncludeSelected()
        lstCaseParties.BeginUpdate()
        lstDocumentParties.BeginUpdate()

        Dim itemList As New List(Of ListViewItem)

        ' Selected items are copied first because removing them while enumerating SelectedItems
        ' would change that collection under the loop.
        For Each lvItem As ListViewItem In lstCaseParties.SelectedItems
            itemList.Add(lvItem)
        Next

        For Each removeItem In itemList
            lstCaseParties.Items.Remove(removeItem)
        Next

        ' Items are added only after removal, as one item cannot sit in two lists.
        lstDocumentParties.Items.AddRange(itemList.ToArray)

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

        Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)

        ExcludeSelected()

    End Sub

    Private Sub ExcludeSelected()
        lstCaseParties.BeginUpdate()
        lstDocumentParties.BeginUpdate()

        Dim itemList As New List(Of ListViewItem)

        ' This mirrors IncludeSelected: selected document parties are copied out, removed, then
        ' handed back to lstCaseParties.
        For Each lvItem As ListViewItem In lstDocumentParties.SelectedItems
            itemList.Add(lvItem)
        Next

        For Each removeItem In itemList
            lstDocumentParties.Items.Remove(removeItem)
        Next

        lstCaseParties.Items.AddRange(itemList.ToArray)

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

        ' lstCaseParties gained items, so it alone is resorted.
        lstCaseParties.Sort()

        lstCaseParties.EndUpdate()
        lstDocumentParties.EndUpdate()
    End Sub


    Private Sub btnExcludeAll_Click(sender As Object, e As EventArgs) Handles btnExcludeAll.Click

        Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)

        ExcludeAll()

    End Sub

    Private Sub ExcludeAll()

        lstCaseParties.BeginUpdate()
        lstDocumentParties.BeginUpdate()


        Dim itemList As New List(Of ListViewItem)

        ' This is IncludeAll in the other direction: copy, then Clear, then AddRange.
        For Each lvItem As ListViewItem In lstDocumentParties.Items
            itemList.Add(lvItem)
        Next

        lstDocumentParties.Items.Clear()
        lstCaseParties.Items.AddRange(itemList.ToArray)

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
    ''' Clicking the current sort column flips the direction, while clicking another column switches
    ''' to it and keeps whatever Order the sorter already had. For example, after a descending sort
    ''' on column 0, clicking column 1 sorts column 1 descending.
    ''' </summary>
    Private Sub lstCaseParties_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lstCaseParties.ColumnClick

        Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)

        'Determine if the clicked column is already the column that is
        'being sorted.
        If (m_casePartiesListSorter.SortColumn = e.Column) Then
            'Reverse the current sort direction for this column.
            If (m_casePartiesListSorter.Order = SortOrder.Ascending) Then
                m_casePartiesListSorter.Order = SortOrder.Descending
            Else
                m_casePartiesListSorter.Order = SortOrder.Ascending
            End If
        Else
            'Set the column number that is to be sorted; default to
            'ascending.
            m_casePartiesListSorter.SortColumn = e.Column
        End If

        'Perform the sort with these new sort options.
        lstCaseParties.Sort()

    End Sub

    ''' <summary>
    ''' This is the same toggle as lstCaseParties_ColumnClick, acting on m_docPartiesListSorter
    ''' only.
    ''' </summary>
    Private Sub lstDocumentParties_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lstDocumentParties.ColumnClick

        Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)

        'Determine if the clicked column is already the column that is
        'being sorted.
        If (m_docPartiesListSorter.SortColumn = e.Column) Then
            'Reverse the current sort direction for this column.
            If (m_docPartiesListSorter.Order = SortOrder.Ascending) Then
                m_docPartiesListSorter.Order = SortOrder.Descending
            Else
                m_docPartiesListSorter.Order = SortOrder.Ascending
            End If
        Else
            'Set the column number that is to be sorted; default to
            'ascending.
            m_docPartiesListSorter.SortColumn = e.Column
        End If

        'Perform the sort with these new sort options.
        lstDocumentParties.Sort()

    End Sub

    ''' <summary>
    ''' Double-clicking a case party includes the current selection, which the first click of the
    ''' double-click has just set.
    ''' </summary>
    Private Sub lstCaseParties_DoubleClick(sender As Object, e As EventArgs) Handles lstCaseParties.DoubleClick

        Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)

        IncludeSelected()

    End Sub

    ''' <summary>
    ''' Double-clicking an included party sends the selection back to the case list.
    ''' </summary>
    Private Sub lstDocumentParties_DoubleClick(sender As Object, e As EventArgs) Handles lstDocumentParties.DoubleClick

        Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)

        ExcludeSelected()

    End Sub

    ''' <summary>
    ''' Both lists share this handler, and sender is the list being dropped on.
    ''' </summary>
    Private Sub lstParties_DragDrop(sender As Object, e As DragEventArgs) Handles lstCaseParties.DragDrop, lstDocumentParties.DragDrop

        Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)

        Dim thisList As ListView = TryCast(sender, ListView)
        Dim itemList As ListViewItem()

        ' Only payloads built by lstParties_ItemDrag, stored under this type-name key, are
        ' handled, and any other drop is ignored.
        If e.Data.GetDataPresent("System.Windows.Forms.ListViewItem()") Then

            itemList = CType(e.Data.GetData("System.Windows.Forms.ListViewItem()"), ListViewItem())

            For Each lvItem In itemList
                ' An item already in the target means the drag started in this same list, so the
                ' drop is refused and the loop stops. Since one drag's items all come from one
                ' list, the first check decides the whole drop. Otherwise the item is taken out of
                ' the other list first, because it cannot be in both.
                If Not thisList.Items.Contains(lvItem) Then
                    If sender Is lstCaseParties Then
                        lstDocumentParties.Items.Remove(lvItem)
                    Else
                        lstCaseParties.Items.Remove(lvItem)
                    End If
                    ' Unlike the button moves, a drop neither resizes columns nor resorts the
                    ' target list.
                    thisList.Items.Add(lvItem)
                Else
                    e.Effect = DragDropEffects.None
                    Return
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Move is offered only for the ListViewItem array format, so the cursor shows no-drop for any
    ''' other data.
    ''' </summary>
    Private Sub lstParties_DragEnter(sender As Object, e As DragEventArgs) Handles lstCaseParties.DragEnter, lstDocumentParties.DragEnter

        If e.Data.GetDataPresent("System.Windows.Forms.ListViewItem()") Then
            e.Effect = DragDropEffects.Move
        Else
            e.Effect = DragDropEffects.None
        End If

    End Sub

    Private Sub lstParties_ItemDrag(sender As Object, e As ItemDragEventArgs) Handles lstCaseParties.ItemDrag, lstDocumentParties.ItemDrag

        Dim thisList As ListView = TryCast(sender, ListView)
        ' The upper bound is Count - 1, giving exactly one slot per selected item; for example, 3
        ' selected items give indexes 0 to 2.
        Dim itemList(thisList.SelectedItems.Count - 1) As ListViewItem
        Dim idx As Integer = 0
        For Each item As ListViewItem In thisList.SelectedItems
            itemList(idx) = item
            idx = idx + 1
        Next
        ' The array is wrapped under the same format key that DragEnter and DragDrop test for, so
        ' the whole selection moves, not just the item under the cursor.
        thisList.DoDragDrop(New DataObject("System.Windows.Forms.ListViewItem()", itemList), DragDropEffects.Move)

    End Sub
End Class
