Imports BranoBexDB
Imports DevExpress.XtraEditors.Controls

Public Class dlgChooseAddress
    Private myListViewSorter As New ListViewColumnSorter
    Private mySuppliedParties As ArrayList = Nothing

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub dlgChooseAddress_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' The sorter is attached before the first load so the list opens sorted by name, A to Z.
        myListViewSorter.SortColumn = 0
        myListViewSorter.Order = Windows.Forms.SortOrder.Ascending
        lstParties.ListViewItemSorter = myListViewSorter
        RefreshPartyList()
    End Sub

    Private Sub RefreshPartyList()
        ' Clear out existing parties 
        lstParties.Items.Clear()

        ' Refresh the list of parties from the database. 
        Me.Cursor = Cursors.WaitCursor
        ' This suppresses redrawing until EndUpdate, so the clear, add, resize and sort appear as
        ' a single repaint.
        lstParties.BeginUpdate()

        ' Get the list of parties to show.
        Dim partyList As New ArrayList
        ' The caller can pass its own ArrayList of parties in Tag; otherwise every stored party is
        ' loaded. Each item must be a CommonParty.
        If TypeOf Me.Tag Is ArrayList Then
            mySuppliedParties = CType(Me.Tag, ArrayList)
        End If
        If mySuppliedParties IsNot Nothing Then
            partyList = mySuppliedParties
        Else
            partyList = TL2Database.GetAllParties()
        End If

        ' Make a list of list view items to add
        Dim newListItems As New Generic.List(Of ListViewItem)

        ' Add each party to the list.
        For Each thisParty As TLCommon.CommonParty In partyList
            ' Parties with an empty name are left out of the list.
            If thisParty.nameFML.Length > 0 Then
                Dim lvItem As New ListViewItem
                lvItem.Tag = thisParty
                lvItem.Text = thisParty.nameFML
                lvItem.SubItems.Add(New ListViewItem.ListViewSubItem(lvItem, thisParty.AddressString))
                newListItems.Add(lvItem)
            End If
        Next

        ' Add all the items at once.
        lstParties.Items.AddRange(newListItems.ToArray)

        For Each thisHeader As ColumnHeader In lstParties.Columns
            ' With no rows, sizing to content would collapse the columns, so they are sized to fit
            ' their header text instead.
            If lstParties.Items.Count = 0 Then
                thisHeader.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                thisHeader.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next
        lstParties.Sort()
        Me.Cursor = Cursors.Default
        lstParties.EndUpdate()
    End Sub

    Private Sub lstParties_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lstParties.ColumnClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        ' Clicking the sorted column again reverses the order. Clicking a new column keeps the
        ' current direction.
        If myListViewSorter.SortColumn = e.Column Then
            If myListViewSorter.Order = Windows.Forms.SortOrder.Ascending Then
                myListViewSorter.Order = Windows.Forms.SortOrder.Descending
            Else
                myListViewSorter.Order = Windows.Forms.SortOrder.Ascending
            End If
        Else
            myListViewSorter.SortColumn = e.Column
        End If
        ' Perform sorting of rows.
        lstParties.Sort()
    End Sub

    Private Sub lstParties_DoubleClick(sender As Object, e As EventArgs) Handles lstParties.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub lstParties_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstParties.SelectedIndexChanged
        If lstParties.SelectedItems.Count = 0 Then
            Me.Tag = Nothing
        Else
            ' Tag is reused for the result: after OK it holds the chosen CommonParty, replacing
            ' any supplied list. It is Nothing when no row is selected.
            Me.Tag = lstParties.SelectedItems(0).Tag
        End If
    End Sub

    Private Sub txtSearch_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtSearch.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

        ' Clear text and revert to original mode.
        If e.Button.Kind = ButtonPredefines.Delete Then
            txtSearch.EditValue = Nothing

            ' The magnifier and clear buttons swap places: the clear button shows only while there
            ' is search text.
            For Each btn As EditorButton In txtSearch.Properties.Buttons
                If btn.Kind = ButtonPredefines.Delete Then btn.Visible = False
                If btn.Kind = ButtonPredefines.Combo Then btn.Visible = True
            Next

            RefreshPartyList()
        End If
    End Sub

    Private Sub txtSearch_EditValueChanged(sender As Object, e As EventArgs) Handles txtSearch.EditValueChanged
        If txtSearch.Text.Length > 0 Then
            ' If the text is non-empty, the search should find those entries that contain the entered text in the search box.
            For Each btn As EditorButton In txtSearch.Properties.Buttons
                If btn.Kind = ButtonPredefines.Delete Then btn.Visible = True
                If btn.Kind = ButtonPredefines.Combo Then btn.Visible = False
            Next

            ' Only the name column is searched. The list is reloaded and the rows that do not match
            ' are removed, so a shorter text brings back the rows it matches.
            RefreshPartyList()
            For Each itm As ListViewItem In lstParties.Items
                If itm.Text.IndexOf(txtSearch.Text, StringComparison.CurrentCultureIgnoreCase) < 0 Then itm.Remove()
            Next
        Else
            ' If the text is empty, the search should show all the entries.
            txtSearch.EditValue = Nothing

            For Each btn As EditorButton In txtSearch.Properties.Buttons
                If btn.Kind = ButtonPredefines.Delete Then btn.Visible = False
                If btn.Kind = ButtonPredefines.Combo Then btn.Visible = True
            Next

            RefreshPartyList()
        End If
    End Sub


End Class
