''' <summary>
''' A modal picker that lists each party with a non-empty full name next to its address, lets the
''' user sort by clicking columns and filter by name, and returns the choice. The choice goes back
''' through DialogResult and the form's Tag. Shown sets up the shared sorter and then loads the
''' list. Search edits and the clear button reload the full list, and a search then prunes it. The
''' caller should read Tag after an OK result: it holds the party object of the first selected row,
''' or Nothing if no row was selected.
''' </summary>
Public Class dlgChooseParty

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
    ''' <summary>
    ''' Shared sorting state: Shown starts it at column 0 ascending, ColumnClick changes it, and
    ''' every Sort call, including the one in RefreshPartyList, uses it, so a reload keeps the
    ''' user's chosen order.
    ''' </summary>
    Private myListViewSorter As New ListViewColumnSorter
    Private Sub dlgChooseParty_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        myListViewSorter.SortColumn = 0
        myListViewSorter.Order = SortOrder.Ascending
        Me.lstParties.ListViewItemSorter = myListViewSorter

        RefreshPartyList()
    End Sub
    ''' <summary>
    ''' Rebuilds the whole list from the database. Column 0 shows the name and column 1 the address,
    ''' and the party object sits in each item's Tag. Columns fit their header text when the list is
    ''' empty and their content otherwise, because sizing to content on an empty list would shrink
    ''' the columns to nothing useful.
    ''' </summary>
    Private Sub RefreshPartyList()

        Me.lstParties.Items.Clear()
        Me.Cursor = Cursors.WaitCursor
        lstParties.BeginUpdate()

        Dim parties As New ArrayList
        parties = BranoBexDB.TL2Database.GetAllParties

        Dim partiesLst As New List(Of ListViewItem)
        For Each p As BranoBexDB.TLCommon.CommonParty In parties
            ' Parties with an empty full name never appear, so they cannot be chosen.
            If p.nameFML.Length > 0 Then
                Dim lvi As New ListViewItem()
                lvi.Tag = p
                lvi.Text = p.nameFML
                lvi.SubItems.Add(New ListViewItem.ListViewSubItem(lvi, p.AddressString))
                partiesLst.Add(lvi)
            End If
        Next

        ' format column widths
        lstParties.Items.AddRange(partiesLst.ToArray())
        For Each header As ColumnHeader In lstParties.Columns
            If (lstParties.Items.Count = 0) Then
                header.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                header.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next
        lstParties.Sort()

        Me.Cursor = Cursors.Default
        lstParties.EndUpdate()
    End Sub
    ''' <summary>
    ''' Clicking a different column keeps the current direction, while clicking the same column
    ''' flips it. For example, from column 0 ascending, clicking column 1 sorts it ascending and
    ''' clicking it again sorts it descending; if the order was descending, switching columns stays
    ''' descending.
    ''' </summary>
    Private Sub lstParties_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lstParties.ColumnClick

        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

        ' Determine whether the column is the same as the last column clicked.
        If Not (myListViewSorter.SortColumn = e.Column) Then
            ' Set the sort column to the new column.
            myListViewSorter.SortColumn = e.Column

        ElseIf myListViewSorter.Order = SortOrder.Ascending Then
            ' Reverse the current sort direction for this column.

            myListViewSorter.Order = SortOrder.Descending

        Else
            myListViewSorter.Order = SortOrder.Ascending

        End If
        ' Perform the sort with these new sort options.
        lstParties.Sort()
    End Sub
    ''' <summary>
    ''' Double-clicking accepts like OK; Tag was already set by the selection change that the click
    ''' caused.
    ''' </summary>
    Private Sub lstParties_DoubleClick(sender As Object, e As EventArgs) Handles lstParties.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Tag is the dialog's result value, and only the first selected row counts.
    ''' </summary>
    Private Sub lstParties_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstParties.SelectedIndexChanged
        If lstParties.SelectedItems.Count = 0 Then
            Me.Tag = Nothing
        Else
            Me.Tag = lstParties.SelectedItems(0).Tag
        End If
    End Sub

    Private Sub txtSearch_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtSearch.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

        ' Only the Delete (clear) button acts: it empties the text, shows the search glyph again
        ' and reloads every party.
        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Delete Then
            Me.txtSearch.EditValue = Nothing
            For Each myButton As DevExpress.XtraEditors.Controls.EditorButton In Me.txtSearch.Properties.Buttons
                If myButton.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Delete Then myButton.Visible = False
                If myButton.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph Then myButton.Visible = True
            Next
            RefreshPartyList()
        End If
    End Sub

    ''' <summary>
    ''' Every change of text reloads the full list before filtering, so narrowing or widening the
    ''' search both work from the complete set.
    ''' </summary>
    Private Sub txtSearch_EditValueChanged(sender As Object, e As EventArgs) Handles txtSearch.EditValueChanged
        If Me.txtSearch.Text.Length > 0 Then
            For Each myButton As DevExpress.XtraEditors.Controls.EditorButton In Me.txtSearch.Properties.Buttons
                If myButton.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Delete Then myButton.Visible = True
                If myButton.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph Then myButton.Visible = False
            Next

            RefreshPartyList()
            For Each lvi As ListViewItem In Me.lstParties.Items
                ' The match is a case-insensitive substring test on the name column only, so "ann"
                ' keeps "Joanne Smith" but never matches text in the address.
                If lvi.Text.IndexOf(Me.txtSearch.Text, StringComparison.CurrentCultureIgnoreCase) < 0 Then
                    lvi.Remove()
                End If
            Next
        Else
            ' Empty text restores the glyph, hides the clear button and shows the unfiltered list.
            Me.txtSearch.EditValue = Nothing
            For Each myButton As DevExpress.XtraEditors.Controls.EditorButton In Me.txtSearch.Properties.Buttons
                If myButton.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Delete Then myButton.Visible = False
                If myButton.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph Then myButton.Visible = True
            Next
            RefreshPartyList()
        End If
    End Sub
End Class
