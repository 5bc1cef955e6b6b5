''' <summary>
''' Lets the user sort a case's people into petitioners, respondents and other parties by dragging
''' them between three list views, then writes each person's new position back. On load it reads the
''' case from Tag, fetches its people and buckets them by position: "P", "R", or anything else. It
''' then fills, sizes and sorts each list with that list's own column sorter. The three drag
''' handlers are shared by all lists: ItemDrag packs the selection into a data object, DragEnter
''' accepts only that format, and DragDrop moves items out of whichever list holds them into the
''' target. Continue saves every person with the position implied by the list it ends up in, while
''' Cancel saves nothing.
''' </summary>
Public Class dlgCommonProbate_PC

    ''' <summary>
    ''' Each list has its own sorter, so column and direction changes in one list leave the others
    ''' alone; Load attaches them and the ColumnClick handlers change them.
    ''' </summary>
    Private m_petitionersListSorter As New ListViewColumnSorter()
    Private m_respondentsListSorter As New ListViewColumnSorter()
    Private m_partiesListSorter As New ListViewColumnSorter()

    Private Sub dlgCommonProbate_PC_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The dialog needs a case in Tag; without one it closes at once with OK, so the caller
        ' sees success with nothing changed.
        If TypeOf Me.Tag Is BranoBexDB.TLCase = False Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
            Exit Sub
        End If

        ' Every list starts sorted on column 0, the name column filled from lfm below.
        Me.m_partiesListSorter.SortColumn = 0
        Me.m_petitionersListSorter.SortColumn = 0
        Me.m_respondentsListSorter.SortColumn = 0

        Me.lstParties.ListViewItemSorter = Me.m_partiesListSorter
        Me.lstPetitioners.ListViewItemSorter = Me.m_petitionersListSorter
        Me.lstRespondents.ListViewItemSorter = Me.m_respondentsListSorter


        Dim thisCase As BranoBexDB.TLCase = CType(Me.Tag, BranoBexDB.TLCase)
        Dim parties As New ArrayList

        ' The empty ArrayList created above is replaced by the GetPeople result for this case's
        ' index.
        parties = BranoBexDB.Probate.Common.Person.GetPeople(thisCase.index)
        ' With no people there is nothing to assign, so the dialog also closes with OK.
        If parties.Count = 0 Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
            Exit Sub
        End If

        ' Items are collected here first and then added with one AddRange per list after the loop.
        Dim otherParties As New List(Of ListViewItem)
        Dim tmpPetitioners As New List(Of ListViewItem)
        Dim tmpRespondents As New List(Of ListViewItem)

        Dim tmpParty As BranoBexDB.Probate.Common.Person

        For Each tmpParty In parties
            ' Each item keeps its Person in Tag so Continue can update and save that same object.
            ' The item text is lfm and the single subitem is the type, with "Decedent Heir" shown
            ' as "Decedent's Heir", "Beneficiary" shown as "Trust Beneficiary", and any other type
            ' shown as is.
            Dim lvi As New ListViewItem

            If tmpParty.pPosition = "P" Then
                lvi.Tag = tmpParty
                lvi.Text = tmpParty.lfm
                If tmpParty.pType = "Decedent Heir" Then
                    lvi.SubItems.Add(New ListViewItem.ListViewSubItem(lvi, "Decedent's Heir"))
                ElseIf tmpParty.pType = "Beneficiary" Then
                    lvi.SubItems.Add(New ListViewItem.ListViewSubItem(lvi, "Trust Beneficiary"))
                Else
                    lvi.SubItems.Add(New ListViewItem.ListViewSubItem(lvi, tmpParty.pType))
                End If
                tmpPetitioners.Add(lvi)
            ElseIf tmpParty.pPosition = "R" Then
                lvi.Tag = tmpParty
                lvi.Text = tmpParty.lfm
                If tmpParty.pType = "Decedent Heir" Then
                    lvi.SubItems.Add(New ListViewItem.ListViewSubItem(lvi, "Decedent's Heir"))
                ElseIf tmpParty.pType = "Beneficiary" Then
                    lvi.SubItems.Add(New ListViewItem.ListViewSubItem(lvi, "Trust Beneficiary"))
                Else
                    lvi.SubItems.Add(New ListViewItem.ListViewSubItem(lvi, tmpParty.pType))
                End If
                tmpRespondents.Add(lvi)
            Else
                ' Any position other than "P" or "R", including an empty one, lands in the general
                ' parties list.
                lvi.Tag = tmpParty
                lvi.Text = tmpParty.lfm
                If tmpParty.pType = "Decedent Heir" Then
                    lvi.SubItems.Add(New ListViewItem.ListViewSubItem(lvi, "Decedent's Heir"))
                ElseIf tmpParty.pType = "Beneficiary" Then
                    lvi.SubItems.Add(New ListViewItem.ListViewSubItem(lvi, "Trust Beneficiary"))
                Else
                    lvi.SubItems.Add(New ListViewItem.ListViewSubItem(lvi, tmpParty.pType))
                End If
                otherParties.Add(lvi)
            End If

        Next

        Me.lstParties.Items.AddRange(otherParties.ToArray)
        Me.lstPetitioners.Items.AddRange(tmpPetitioners.ToArray)
        Me.lstRespondents.Items.AddRange(tmpRespondents.ToArray)

        ' Columns of an empty list are sized to their headers and otherwise to their content, so
        ' an empty respondents list still shows readable headings.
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
        ' Sorting runs after AddRange so the sorters attached above order the freshly loaded
        ' items.
        Me.lstParties.Sort()
        Me.lstPetitioners.Sort()
        Me.lstRespondents.Sort()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As System.EventArgs) Handles btnCancel.Click
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        ' Cancel closes without changing or saving any Person.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnContinue_Click(sender As Object, e As System.EventArgs) Handles btnContinue.Click
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        ' A position is assigned from the list each item sits in when Continue is clicked:
        ' respondents get "R", petitioners "P" and the general list an empty string. For example,
        ' a person loaded with "R" and dragged into petitioners is saved with "P".
        Dim party As BranoBexDB.Probate.Common.Person

        For Each lvi As ListViewItem In Me.lstRespondents.Items
            party = lvi.Tag
            party.pPosition = "R"
            Try
                ' Each Save is tried on its own; a failure shows a message and the loop moves on
                ' to the next person, and the dialog still closes with OK afterwards.
                party.Save()
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving one of the respondents:" & vbNewLine & ex.Message, "Error Saving Party", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            End Try
        Next

        For Each lvi As ListViewItem In Me.lstPetitioners.Items
            party = lvi.Tag
            party.pPosition = "P"
            Try
                party.Save()
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving one of the petitioners:" & vbNewLine & ex.Message, "Error Saving Party", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            End Try
        Next

        For Each lvi As ListViewItem In Me.lstParties.Items
            party = lvi.Tag
            ' Whatever position a general-list person was loaded with is replaced here, so a
            ' loaded position such as "X" is saved as an empty string.
            party.pPosition = String.Empty
            Try
                party.Save()
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving one of the parties:" & vbNewLine & ex.Message, "Error Saving Party", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            End Try
        Next

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub lstPetitioners_ColumnClick(sender As Object, e As System.Windows.Forms.ColumnClickEventArgs) Handles lstPetitioners.ColumnClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        ' Clicking the current sort column flips the direction; clicking another column switches
        ' to it and keeps the current direction. For example, sorted on column 0 ascending, a
        ' click on 0 gives descending, then a click on 1 gives column 1 descending.
        If (Me.m_petitionersListSorter.SortColumn = e.Column) Then
            If (Me.m_petitionersListSorter.Order = SortOrder.Ascending) Then
                Me.m_petitionersListSorter.Order = SortOrder.Descending
            Else
                Me.m_petitionersListSorter.Order = SortOrder.Ascending
            End If
        Else
            Me.m_petitionersListSorter.SortColumn = e.Column
        End If
        Me.lstPetitioners.Sort()
    End Sub

    Private Sub lstRespondents_ColumnClick(sender As Object, e As System.Windows.Forms.ColumnClickEventArgs) Handles lstRespondents.ColumnClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        ' Same toggle rule as for petitioners, applied to the respondents sorter only.
        If (Me.m_respondentsListSorter.SortColumn = e.Column) Then
            If (Me.m_respondentsListSorter.Order = SortOrder.Ascending) Then
                Me.m_respondentsListSorter.Order = SortOrder.Descending
            Else
                Me.m_respondentsListSorter.Order = SortOrder.Ascending
            End If
        Else
            Me.m_respondentsListSorter.SortColumn = e.Column
        End If
        Me.lstRespondents.Sort()
    End Sub

    Private Sub lstParties_ColumnClick(sender As Object, e As System.Windows.Forms.ColumnClickEventArgs) Handles lstParties.ColumnClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        ' Same toggle rule, applied to the general parties sorter only.
        If (Me.m_partiesListSorter.SortColumn = e.Column) Then
            If (Me.m_partiesListSorter.Order = SortOrder.Ascending) Then
                Me.m_partiesListSorter.Order = SortOrder.Descending
            Else
                Me.m_partiesListSorter.Order = SortOrder.Ascending
            End If
        Else
            Me.m_partiesListSorter.SortColumn = e.Column
        End If
        Me.lstParties.Sort()
    End Sub

    ''' <summary>
    ''' One handler serves all three lists, with sender as the drop target. Contains and Remove
    ''' match by reference, so the very ListViewItem objects packed by ItemDrag are moved, keeping
    ''' their Person tag.
    ''' </summary>
    Private Sub lstParties_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles lstPetitioners.DragDrop, lstParties.DragDrop, lstRespondents.DragDrop
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        Dim thisList As ListView = TryCast(sender, ListView)

        ' Only data in the format built by ItemDrag is handled; any other drop does nothing.
        If e.Data.GetDataPresent("System.Windows.Forms.ListViewItem()") Then
            Dim items As ListViewItem() = CType(e.Data.GetData("System.Windows.Forms.ListViewItem()"), ListViewItem())

            For Each thisItem As ListViewItem In items
                ' A ListViewItem can belong to only one ListView, so it is removed from whichever
                ' list now holds it before being added to the target.
                If thisList.Items.Contains(thisItem) = False Then
                    If Me.lstParties.Items.Contains(thisItem) = True Then
                        Me.lstParties.Items.Remove(thisItem)
                    ElseIf Me.lstPetitioners.Items.Contains(thisItem) = True Then
                        Me.lstPetitioners.Items.Remove(thisItem)
                    ElseIf Me.lstRespondents.Items.Contains(thisItem) = True Then
                        Me.lstRespondents.Items.Remove(thisItem)
                    End If
                    thisList.Items.Add(thisItem)
                Else
                    ' When a dragged item is already in the target, as when dropping back onto the
                    ' source list, the effect is set to None and the remaining items are not
                    ' processed.
                    e.Effect = DragDropEffects.None
                    Exit Sub
                End If
            Next
        End If


    End Sub

    Private Sub lstParties_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles lstPetitioners.DragEnter, lstParties.DragEnter, lstRespondents.DragEnter
        ' The move cursor is shown only for the ListViewItem array format; anything else is
        ' refused.
        If e.Data.GetDataPresent("System.Windows.Forms.ListViewItem()") Then
            e.Effect = DragDropEffects.Move
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub lstParties_ItemDrag(sender As Object, e As System.Windows.Forms.ItemDragEventArgs) Handles lstPetitioners.ItemDrag, lstParties.ItemDrag, lstRespondents.ItemDrag
        Dim thisList As ListView = TryCast(sender, ListView)

        ' The array is sized to the selection count, so three selected items fill indices 0 to 2
        ' in selection order.
        Dim items(thisList.SelectedItems.Count - 1) As ListViewItem
        Dim loopIdx As Integer = 0
        Dim selectedItem As ListViewItem

        ' The ItemDrag event means the user clicked the item and then dragged the mouse
        ' to select multiple items. To drag them, DoDragDrop will be invoked to
        ' initialize the actual process.

        ' Build a list of ListViewItem you are moving.
        For Each selectedItem In thisList.SelectedItems
            items(loopIdx) = selectedItem
            loopIdx = loopIdx + 1
        Next
        ' The format name here must match the one checked in DragEnter and DragDrop, or drops
        ' would be ignored.
        thisList.DoDragDrop(New DataObject("System.Windows.Forms.ListViewItem()", items), DragDropEffects.Move)
    End Sub
End Class
