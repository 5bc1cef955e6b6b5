''' <summary>
''' A dialog that lets the user sort the people on a case into petitioners, respondents, nominees
''' and unassigned parties, then writes each person's position code back. The caller must put a
''' TLCase in Tag before showing it. Load fetches that case's people, files each one into a list by
''' its pPosition, sizes the columns and sorts. The drag handlers move the same ListViewItem objects
''' between the four lists, with each item's Person kept in its Tag. Continue then sets every
''' person's position from the list they end up in and saves them. Each list has its own column
''' sorter, which its ColumnClick handler toggles.
''' </summary>
Public Class dlgRIProbate_PC
    ''' <summary>
    ''' One sorter per list, so each list keeps its own sort column and direction; Load attaches
    ''' them and the ColumnClick handlers change them.
    ''' </summary>
    Private m_petitionersListSorter As New ListViewColumnSorter
    Private m_respondentsListSorter As New ListViewColumnSorter
    Private m_nomineesListSorter As New ListViewColumnSorter
    Private m_partiesListSorter As New ListViewColumnSorter

    Private Sub dlgRIProbate_PC_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Without a TLCase in Tag the dialog closes at once with OK and saves nothing, so a caller
        ' cannot tell this case from a finished run by DialogResult alone.
        If Not TypeOf Me.Tag Is BranoBexDB.TLCase Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
            Return
        End If

        ' Column 0 holds the person's name text, so the first sort at the end of Load orders each
        ' list by name.
        Me.m_partiesListSorter.SortColumn = 0
        Me.m_petitionersListSorter.SortColumn = 0
        Me.m_respondentsListSorter.SortColumn = 0
        Me.m_nomineesListSorter.SortColumn = 0
        ' Once a sorter is attached, each Sort() call here and in the ColumnClick handlers orders
        ' the list through that sorter's current SortColumn and Order.
        Me.lstParties.ListViewItemSorter = Me.m_partiesListSorter
        Me.lstPetitioners.ListViewItemSorter = Me.m_petitionersListSorter
        Me.lstRespondents.ListViewItemSorter = Me.m_respondentsListSorter
        Me.lstNominees.ListViewItemSorter = Me.m_nomineesListSorter


        Dim l_case As BranoBexDB.TLCase = Me.Tag

        Dim l_parties As ArrayList = New ArrayList  'A generic list of Person objects...
        ' The empty ArrayList created above is replaced by the list fetched for the case index. If
        ' the case has no people, the dialog closes with OK and Continue never runs.
        l_parties = BranoBexDB.Probate.Common.Person.GetPeople(l_case.index)
        If l_parties.Count = 0 Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
            Return
        End If

        Dim l_lviParties As New List(Of ListViewItem)
        Dim l_lviPetitioners As New List(Of ListViewItem)
        Dim l_lviRespondents As New List(Of ListViewItem)
        Dim l_lviNominees As New List(Of ListViewItem)
        ' Each person goes to one list by position code: "P", "R" and "N" go to their own lists,
        ' and any other value, including empty, goes to the unassigned parties. Every item shows
        ' the name with pType as a second column, and its Tag holds the Person so Continue can
        ' save it. For example, a person loaded with pPosition "X" lands in lstParties and is
        ' saved with an empty position on Continue.
        For Each p As BranoBexDB.Probate.Common.Person In l_parties
            Dim lvi As New ListViewItem
            If p.pPosition = "P" Then
                lvi.Tag = p
                lvi.Text = p.lfm
                lvi.SubItems.Add(New ListViewItem.ListViewSubItem(lvi, p.pType))
                l_lviPetitioners.Add(lvi)
            ElseIf p.pPosition = "R" Then
                lvi.Tag = p
                lvi.Text = p.lfm
                lvi.SubItems.Add(New ListViewItem.ListViewSubItem(lvi, p.pType))
                l_lviRespondents.Add(lvi)
            ElseIf p.pPosition = "N" Then
                lvi.Tag = p
                lvi.Text = p.lfm
                lvi.SubItems.Add(New ListViewItem.ListViewSubItem(lvi, p.pType))
                l_lviNominees.Add(lvi)
            Else
                lvi.Tag = p
                lvi.Text = p.lfm
                lvi.SubItems.Add(New ListViewItem.ListViewSubItem(lvi, p.pType))
                l_lviParties.Add(lvi)
            End If
        Next p

        ' The items are added in one AddRange per list, after all of them have been built.
        Me.lstParties.Items.AddRange(l_lviParties.ToArray)
        Me.lstPetitioners.Items.AddRange(l_lviPetitioners.ToArray)
        Me.lstRespondents.Items.AddRange(l_lviRespondents.ToArray)
        Me.lstNominees.Items.AddRange(l_lviNominees.ToArray)

        ' This must run after the items are added, because ColumnContent measures the items
        ' present. An empty list is sized to its headers instead, so the column titles stay
        ' readable.
        For Each ch As ColumnHeader In Me.lstParties.Columns
            If Me.lstParties.Items.Count = 0 Then
                ch.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                ch.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next

        For Each ch As ColumnHeader In Me.lstPetitioners.Columns
            If Me.lstPetitioners.Items.Count = 0 Then
                ch.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                ch.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next

        For Each ch As ColumnHeader In Me.lstRespondents.Columns
            If Me.lstRespondents.Items.Count = 0 Then
                ch.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                ch.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next

        For Each ch As ColumnHeader In Me.lstNominees.Columns
            If Me.lstNominees.Items.Count = 0 Then
                ch.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                ch.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next

        Me.lstParties.Sort()
        Me.lstPetitioners.Sort()
        Me.lstRespondents.Sort()
        Me.lstNominees.Sort()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' This logs the handler's own method name, found by reflection, together with the form
        ' name.
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnContinue_Click(sender As Object, e As EventArgs) Handles btnContinue.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        ' Positions come from the list each item sits in now, not from the value loaded, and all
        ' four lists are saved, changed or not. Each Save has its own Try, so one failure shows a
        ' message and the loop goes on to the next person. The dialog still closes with OK after
        ' failures.
        For Each lvi As ListViewItem In Me.lstRespondents.Items
            Dim person As BranoBexDB.Probate.Common.Person = lvi.Tag
            person.pPosition = "R"
            Try
                person.Save()
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving one of the respondents:" + vbNewLine + ex.Message, "Error Saving Party", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Next lvi

        For Each lvi As ListViewItem In Me.lstPetitioners.Items
            Dim person As BranoBexDB.Probate.Common.Person = lvi.Tag
            person.pPosition = "P"
            Try
                person.Save()
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving one of the petitioners:" + vbNewLine + ex.Message, "Error Saving Party", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Next lvi

        For Each lvi As ListViewItem In Me.lstNominees.Items
            Dim person As BranoBexDB.Probate.Common.Person = lvi.Tag
            person.pPosition = "N"
            Try
                person.Save()
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving one of the nominees/fiduciaries:" + vbNewLine + ex.Message, "Error Saving Party", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Next lvi

        For Each lvi As ListViewItem In Me.lstParties.Items
            Dim person As BranoBexDB.Probate.Common.Person = lvi.Tag
            ' People left unassigned are saved with an empty position. A person loaded with an
            ' unrecognised code therefore loses that code here.
            person.pPosition = String.Empty
            Try
                person.Save()
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving one of the parties:" + vbNewLine + ex.Message, "Error Saving Party", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Next lvi

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub lstPetitioners_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lstPetitioners.ColumnClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        ' Clicking the current sort column flips its direction, and clicking another column starts
        ' that column ascending. For example, if the list is sorted on column 0, clicking column 1
        ' sorts by type ascending, and clicking it again sorts it descending.
        If (e.Column = Me.m_petitionersListSorter.SortColumn) Then
            ' Reverse the current sort direction for this column.
            If (Me.m_petitionersListSorter.Order = SortOrder.Ascending) Then
                Me.m_petitionersListSorter.Order = SortOrder.Descending
            Else
                Me.m_petitionersListSorter.Order = SortOrder.Ascending
            End If
        Else
            ' Set the column number that is to be sorted; default to ascending.
            Me.m_petitionersListSorter.SortColumn = e.Column
            Me.m_petitionersListSorter.Order = SortOrder.Ascending
        End If

        ' Perform the sort with these new sort options.
        Me.lstPetitioners.Sort()
    End Sub

    Private Sub lstRespondents_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lstRespondents.ColumnClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        ' This follows the same toggle as the petitioners list, using the respondents' own sorter.
        If (e.Column = Me.m_respondentsListSorter.SortColumn) Then
            ' Reverse the current sort direction for this column.
            If (Me.m_respondentsListSorter.Order = SortOrder.Ascending) Then
                Me.m_respondentsListSorter.Order = SortOrder.Descending
            Else
                Me.m_respondentsListSorter.Order = SortOrder.Ascending
            End If
        Else
            ' Set the column number that is to be sorted; default to ascending.
            Me.m_respondentsListSorter.SortColumn = e.Column
            Me.m_respondentsListSorter.Order = SortOrder.Ascending
        End If

        ' Perform the sort with these new sort options.
        Me.lstRespondents.Sort()
    End Sub

    Private Sub lstNominees_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lstNominees.ColumnClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        ' This follows the same toggle, using the nominees' own sorter.
        If (e.Column = Me.m_nomineesListSorter.SortColumn) Then
            ' Reverse the current sort direction for this column.
            If (Me.m_nomineesListSorter.Order = SortOrder.Ascending) Then
                Me.m_nomineesListSorter.Order = SortOrder.Descending
            Else
                Me.m_nomineesListSorter.Order = SortOrder.Ascending
            End If
        Else
            ' Set the column number that is to be sorted; default to ascending.
            Me.m_nomineesListSorter.SortColumn = e.Column
            Me.m_nomineesListSorter.Order = SortOrder.Ascending
        End If

        ' Perform the sort with these new sort options.
        Me.lstNominees.Sort()
    End Sub

    Private Sub lstParties_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lstParties.ColumnClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        ' This follows the same toggle, using the unassigned parties' own sorter.
        If (e.Column = Me.m_partiesListSorter.SortColumn) Then
            ' Reverse the current sort direction for this column.
            If (Me.m_partiesListSorter.Order = SortOrder.Ascending) Then
                Me.m_partiesListSorter.Order = SortOrder.Descending
            Else
                Me.m_partiesListSorter.Order = SortOrder.Ascending
            End If
        Else
            ' Set the column number that is to be sorted; default to ascending.
            Me.m_partiesListSorter.SortColumn = e.Column
            Me.m_partiesListSorter.Order = SortOrder.Ascending
        End If

        ' Perform the sort with these new sort options.
        Me.lstParties.Sort()
    End Sub

    Private Sub lstParties_DragDrop(sender As Object, e As DragEventArgs) Handles lstParties.DragDrop, lstRespondents.DragDrop, lstPetitioners.DragDrop, lstNominees.DragDrop
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        ' One handler serves all four lists, and sender is the list dropped onto.
        Dim list_view As ListView = TryCast(sender, ListView)
        If e.Data.GetDataPresent("System.Windows.Forms.ListViewItem()") Then
            Dim items As ListViewItem() = DirectCast(e.Data.GetData("System.Windows.Forms.ListViewItem()"), ListViewItem())
            For Each item As ListViewItem In items
                ' Each dropped item is removed from whichever list holds it and then added to the
                ' target, so it is never in two lists at once. When an item is already in the
                ' target, the effect is set to None and the loop stops; items handled before it
                ' stay moved. Dragging within one list hits this at the first item, so nothing
                ' changes.
                If Not list_view.Items.Contains(item) Then
                    If Me.lstParties.Items.Contains(item) Then
                        Me.lstParties.Items.Remove(item)
                    ElseIf Me.lstPetitioners.Items.Contains(item) Then
                        Me.lstPetitioners.Items.Remove(item)
                    ElseIf Me.lstRespondents.Items.Contains(item) Then
                        Me.lstRespondents.Items.Remove(item)
                    ElseIf Me.lstNominees.Items.Contains(item) Then
                        Me.lstNominees.Items.Remove(item)
                    End If
                    list_view.Items.Add(item)
                Else
                    e.Effect = DragDropEffects.None
                    Return
                End If
            Next item
        End If
    End Sub

    Private Sub lstParties_DragEnter(sender As Object, e As DragEventArgs) Handles lstParties.DragEnter, lstRespondents.DragEnter, lstPetitioners.DragEnter, lstNominees.DragEnter
        ' Only drags carrying the ListViewItem-array format that ItemDrag creates get the Move
        ' effect; any other dragged data is refused.
        If e.Data.GetDataPresent("System.Windows.Forms.ListViewItem()") Then
            e.Effect = DragDropEffects.Move
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub lstParties_ItemDrag(sender As Object, e As ItemDragEventArgs) Handles lstParties.ItemDrag, lstRespondents.ItemDrag, lstPetitioners.ItemDrag, lstNominees.ItemDrag
        Dim list_view As ListView = TryCast(sender, ListView)
        ' The array is sized to the selection count, so an index of Count - 1 gives exactly one
        ' slot per selected item. For example, three selected items give indexes 0 to 2.
        Dim items As ListViewItem() = New ListViewItem(list_view.SelectedItems.Count - 1) {}
        Dim i As Integer = 0
        For Each item As ListViewItem In list_view.SelectedItems
            items(i) = item
            i += 1
        Next item
        ' The format string must match the one DragEnter and DragDrop check for, or the drop is
        ' refused. The items are the ones shown in the source list, which is how DragDrop finds
        ' them there with Contains.
        list_view.DoDragDrop(New DataObject("System.Windows.Forms.ListViewItem()", items), DragDropEffects.Move)
    End Sub

End Class
