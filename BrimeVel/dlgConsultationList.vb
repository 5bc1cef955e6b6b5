' Shows every consultation record in a sortable two-column list of name and SSN, and lets the user
' add a record from the two text boxes or delete the selected ones after a confirmation dialog.
' Each add or delete writes through ConsultationData and then rebuilds the whole list from
' GetConsultations. The Shown handler installs the shared sorter before the first fill, so every
' later refresh and column click reuses its column and direction. In offline mode the input boxes
' and both buttons are disabled, and the selection handler keeps Remove disabled.
Imports BranoBexDB

Public Class dlgConsultationList

    ''' <summary>
    ''' Holds the sort column and direction between refreshes; column clicks change only its fields,
    ''' and lstConsult.Sort applies them.
    ''' </summary>
    Private m_consultListSorter As New ListViewColumnSorter

    ''' <summary>
    ''' Rebuilds from scratch: each record becomes one row with the record object in Tag, which the
    ''' delete path reads back. The rows are added in a single AddRange inside BeginUpdate/EndUpdate
    ''' so the list repaints once.
    ''' </summary>
    Private Sub RefreshConsultationList()
        lstConsult.BeginUpdate()
        lstConsult.Items.Clear()
        Dim lItems As New List(Of ListViewItem)
        For Each consult As ConsultationData In ConsultationData.GetConsultations
            Dim nextItem As New ListViewItem
            nextItem.Tag = consult
            nextItem.Text = consult.name
            nextItem.SubItems.Add(New ListViewItem.ListViewSubItem(nextItem, consult.ssn))
            lItems.Add(nextItem)
        Next
        lstConsult.Items.AddRange(lItems.ToArray)
        For Each col As ColumnHeader In lstConsult.Columns
            ' With no rows there is no content to measure, so columns are sized to their header
            ' text instead.
            If lstConsult.Items.Count = 0 Then
                col.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                col.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next
        ' Rows arrive in the order GetConsultations returns, so the current sorter order is
        ' reapplied after each rebuild.
        lstConsult.Sort()
        lstConsult.EndUpdate()
    End Sub

    Private Sub RemoveFromConsultationList()

        ' With nothing selected, no confirmation dialog is shown.
        If lstConsult.SelectedItems.Count = 0 Then Return

        Using confirmdlg As New dlgConfirmDelete

            If lstConsult.SelectedItems.Count > 1 Then
                confirmdlg.multiItems(True)
            End If

            If confirmdlg.ShowDialog = Windows.Forms.DialogResult.Yes Then
                For Each item As ListViewItem In Me.lstConsult.SelectedItems
                    ' Deletes each selected record through the object stored in Tag, then
                    ' refreshes once after the loop.
                    CType(item.Tag, ConsultationData).Delete()
                Next
                RefreshConsultationList()
            End If
        End Using

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        Me.Close()
    End Sub

    Private Sub dlgConsultationList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        myHelpProvider.HelpNamespace = System.IO.Path.Combine(My.Settings.ProgramPath, "BranoBex.chm")
    End Sub

    Private Sub dlgConsultationList_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        ' Set before the first refresh so the initial fill is already sorted by the name column.
        m_consultListSorter.SortColumn = 0       'default column
        lstConsult.ListViewItemSorter = m_consultListSorter

        RefreshConsultationList()

        ' Offline mode blocks adding and removing, though the list still loads and can be sorted.
        If My.Settings.WorkOffline Then
            txtName.Enabled = False
            txtSSN.Enabled = False
            btnAdd.Enabled = False
            btnRemove.Enabled = False
        End If

    End Sub

    Private Sub lstConsult_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lstConsult.ColumnClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)

        ' Clicking the same column flips the direction, and a new column starts ascending; for
        ' example, clicking column 1 twice sorts by SSN ascending and then descending.
        If m_consultListSorter.SortColumn = e.Column Then
            ' Reverse the current sort direction.
            If m_consultListSorter.Order = Windows.Forms.SortOrder.Ascending Then
                m_consultListSorter.Order = Windows.Forms.SortOrder.Descending
            Else
                m_consultListSorter.Order = Windows.Forms.SortOrder.Ascending
            End If
        Else
            ' Reset list sorter so that it knows to sort about this new column number ascending.
            m_consultListSorter.SortColumn = e.Column
            m_consultListSorter.Order = Windows.Forms.SortOrder.Ascending
        End If

        ' Perform the sort with these new sort options.
        lstConsult.Sort()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)

        ' Only an empty box is rejected; text made only of spaces has a nonzero Length and passes.
        If Me.txtName.Text.Length = 0 Then
            tipError.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Warning
            tipError.ToolTipTitle = "Name Required"
            tipError.Show("You must enter a name before you can add a person to the consultation list.", Me.txtName, 1)
            tipError.Show("You must enter a name before you can add a person to the consultation list.", Me.txtName, 5000)
            Return
        End If

        If Me.txtSSN.Text.Length = 0 Then
            tipError.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Warning
            tipError.ToolTipTitle = "SSN/Tax ID Required"
            tipError.Show("You must enter a SSN or Tax ID before you can add a person to the consultation list.", Me.txtSSN, 1)
            tipError.Show("You must enter a SSN or Tax ID before you can add a person to the consultation list.", Me.txtSSN, 5000)
            Return
        End If

        ' Saved first, then the boxes are cleared and the list is rebuilt so the new row appears
        ' in its sorted position.
        Dim consult As New ConsultationData
        consult.name = Me.txtName.Text
        consult.ssn = Me.txtSSN.Text
        consult.Save()
        Me.txtName.Text = String.Empty
        Me.txtSSN.Text = String.Empty
        RefreshConsultationList()

    End Sub

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        RemoveFromConsultationList()
    End Sub

    Private Sub lstConsult_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstConsult.SelectedIndexChanged
        ' Remove is enabled only while at least one row is selected and the app is online.
        If lstConsult.SelectedItems.Count > 0 AndAlso Not My.Settings.WorkOffline Then
            btnRemove.Enabled = True
        Else
            btnRemove.Enabled = False
        End If
    End Sub
End Class
