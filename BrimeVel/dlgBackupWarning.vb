''' <summary>
''' Warning dialog that lists the cases its caller puts in Tag as an ArrayList of TLCase, by name
''' and custom1. Shown installs the sorter and fills the list once; header clicks re-sort it, and OK
''' closes the dialog.
''' </summary>
Public Class dlgBackupWarning

    Private m_cases As New ArrayList
    Private m_listViewSorter As New ListViewColumnSorter

    Private Sub RefreshCases()
        ' Items are gathered first and added in one AddRange call, inside BeginUpdate and
        ' EndUpdate, so the list redraws only once.
        Dim lstItems As New List(Of ListViewItem)
        lstCases.BeginUpdate()
        lstCases.Items.Clear()
        ' Each element must be a TLCase, or the loop's cast fails.
        For Each cur_case As BranoBexDB.TLCase In m_cases
            Dim cur_item As New ListViewItem
            cur_item.Text = cur_case.caseName
            cur_item.SubItems.Add(New ListViewItem.ListViewSubItem(cur_item, cur_case.custom1))
            lstItems.Add(cur_item)
        Next
        lstCases.Items.AddRange(lstItems.ToArray)
        For Each columnHeader As ColumnHeader In lstCases.Columns
            columnHeader.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
        Next
        lstCases.Sort()
        lstCases.EndUpdate()
    End Sub

    Private Sub dlgBackupWarning_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Icon = System.Drawing.SystemIcons.Warning
    End Sub

    Private Sub dlgBackupWarning_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The sorter is attached before filling, so RefreshCases first sorts by case name.
        Me.m_listViewSorter.SortColumn = 0
        Me.lstCases.ListViewItemSorter = Me.m_listViewSorter
        ' Any other Tag, including Nothing, leaves the list empty.
        If (Tag IsNot Nothing) AndAlso (TypeOf (Tag) Is ArrayList) Then
            Me.m_cases = Tag
            Me.RefreshCases()
        End If
    End Sub

    Private Sub lstCases_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lstCases.ColumnClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        ' Clicking the sorted column flips its order; clicking another column sorts by it, keeping
        ' the current order.
        If Me.m_listViewSorter.SortColumn = e.Column Then
            If Me.m_listViewSorter.Order = SortOrder.Ascending Then
                Me.m_listViewSorter.Order = SortOrder.Descending
            Else
                Me.m_listViewSorter.Order = SortOrder.Ascending
            End If
        Else
            Me.m_listViewSorter.SortColumn = e.Column
        End If
        Me.lstCases.Sort()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        Me.Close()
    End Sub


End Class
