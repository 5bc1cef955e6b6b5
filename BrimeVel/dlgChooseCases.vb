' Shows cases in a checkable list so the user can mark which ones are available offline, and
' returns the checked cases to the caller. When the dialog is shown, it loads the cases, restores
' the saved sort and column widths, and ticks each row from the case's stored flag. The check
' buttons change both the tick boxes and each tagged case's flag in memory, but nothing is saved
' until Continue. Continue saves every row and fills selectedCases. The sorter is shared by the
' Shown handler and the header-click handler, and sort changes are saved to settings.
Imports BranoBexDB
Public Class dlgChooseCases

    Private myListViewSorter As New ListViewColumnSorter
    Private m_selectedCases As New List(Of TLCase)

    ''' <summary>
    ''' Continue appends checked cases to whatever list this holds, so a list set by the caller
    ''' receives the additions.
    ''' </summary>
    Public Property selectedCases As List(Of TLCase)
        Get
            Return m_selectedCases
        End Get
        Set(ByVal value As List(Of TLCase))
            m_selectedCases = value
        End Set
    End Property

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

        ' Cancel saves nothing, though the check buttons may already have changed
        ' available_offline on the in-memory case objects.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnContinue_Click(sender As Object, e As EventArgs) Handles btnContinue.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        Me.Cursor = Cursors.WaitCursor
        ' Every row is saved, not just checked ones, so unticking a row stores available_offline =
        ' False for that case.
        For Each oItem As ListViewItem In lstCases.Items
            If oItem.Checked Then
                selectedCases.Add(CType(oItem.Tag, TLCase))
            End If
            Dim caseMain As TLCase = CType(oItem.Tag, TLCase)
            caseMain.available_offline = oItem.Checked
            caseMain.Save()
        Next
        Me.Cursor = Cursors.Default
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCheckAll_Click(sender As Object, e As EventArgs) Handles btnCheckAll.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

        ' Like the other check buttons, this only changes the tick boxes and in-memory flags,
        ' leaving saving to Continue.
        For Each oItem As ListViewItem In lstCases.Items
            oItem.Checked = True
            Dim caseMain As TLCase = CType(oItem.Tag, TLCase)
            caseMain.available_offline = oItem.Checked
        Next
    End Sub

    Private Sub btnCheckActive_Click(sender As Object, e As EventArgs) Handles btnCheckActive.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

        For Each oItem As ListViewItem In lstCases.Items
            ' DimGray is set in the Shown handler for inactive cases, so this ticks only active
            ' cases.
            If oItem.ForeColor = Color.DimGray Then
                oItem.Checked = False
            Else
                oItem.Checked = True
            End If

            Dim caseMain As TLCase = CType(oItem.Tag, TLCase)
            caseMain.available_offline = oItem.Checked

        Next

    End Sub

    Private Sub btnUncheckAll_Click(sender As Object, e As EventArgs) Handles btnUncheckAll.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

        For Each oItem As ListViewItem In lstCases.Items
            oItem.Checked = False
            Dim caseMain As TLCase = CType(oItem.Tag, TLCase)
            caseMain.available_offline = oItem.Checked
        Next
    End Sub

    Private Sub dlgChooseCases_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        myListViewSorter.SortColumn = My.Settings.CaseSortColumn
        myListViewSorter.Order = My.Settings.CaseSortOrder
        Me.lstCases.ListViewItemSorter = myListViewSorter


        If My.Settings.ShowInactiveCases = True Then
            ' The check-active button is shown only when inactive cases are loaded.
            Me.LayoutControlItemCheckActive.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
        Else
            Me.LayoutControlItemCheckActive.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        End If

        lstCases.Items.Clear()
        Dim oCases As ArrayList = TLCase.GetCases(My.Settings.ShowInactiveCases, "")
        ' Items are collected and added in one AddRange between BeginUpdate and EndUpdate, so the
        ' list repaints once rather than per row.
        lstCases.BeginUpdate()
        Dim listitems As New List(Of ListViewItem)

        Dim oItem As ListViewItem
        For Each caseMain As TLCase In oCases
            oItem = New ListViewItem
            oItem.Tag = caseMain

            If caseMain.active = False Then
                oItem.ForeColor = Color.DimGray
            End If
            oItem.Text = caseMain.caseName
            ' Subitem order fixes column indexes 0 to 4, which the width settings below rely on.
            oItem.SubItems.Add(New ListViewItem.ListViewSubItem(oItem, Attorney.GetAttorney(caseMain.aReference).fullName))
            oItem.SubItems.Add(New ListViewItem.ListViewSubItem(oItem, caseMain.state))
            oItem.SubItems.Add(New ListViewItem.ListViewSubItem(oItem, caseMain.aop))
            oItem.SubItems.Add(New ListViewItem.ListViewSubItem(oItem, CStr(caseMain.cCreationDate)))
            oItem.Checked = caseMain.available_offline
            listitems.Add(oItem)
        Next
        lstCases.Items.AddRange(listitems.ToArray)

        ' A zero name width counts as no saved layout, so columns autosize. With no rows they fit
        ' the header text.
        If My.Settings.CaseNameColWidth = 0 Then
            For Each col As ColumnHeader In lstCases.Columns
                If lstCases.Items.Count = 0 Then
                    col.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
                Else
                    col.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
                End If

            Next
        ElseIf My.Settings.CaseNameColWidth = 60 And My.Settings.CaseAttorneyColWidth = 60 And My.Settings.CaseStateColWidth = 60 And My.Settings.CaseAOPColWidth = 60 And My.Settings.CaseDateColWidth = 60 Then
            For Each col As ColumnHeader In lstCases.Columns
                If lstCases.Items.Count = 0 Then
                    col.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
                Else
                    col.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
                End If
            Next
        ElseIf My.Settings.CaseNameColWidth = 79 And My.Settings.CaseAttorneyColWidth = 61 And My.Settings.CaseStateColWidth = 41 And My.Settings.CaseAOPColWidth = 104 And lstCases.Items.Count > 0 Then
            For Each col As ColumnHeader In lstCases.Columns
                col.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            Next
        Else
            ' Otherwise each nonzero saved width is restored. A zero leaves that column at its
            ' current width.
            If My.Settings.CaseNameColWidth <> 0 Then
                lstCases.Columns(0).Width = My.Settings.CaseNameColWidth
            End If
            If My.Settings.CaseAttorneyColWidth <> 0 Then
                lstCases.Columns(1).Width = My.Settings.CaseAttorneyColWidth
            End If
            If My.Settings.CaseStateColWidth <> 0 Then
                lstCases.Columns(2).Width = My.Settings.CaseStateColWidth
            End If
            If My.Settings.CaseAOPColWidth <> 0 Then
                lstCases.Columns(3).Width = My.Settings.CaseAOPColWidth
            End If
            If My.Settings.CaseDateColWidth <> 0 Then
                lstCases.Columns(4).Width = My.Settings.CaseDateColWidth
            End If
        End If
        ' Sorts once, after all rows are added, using the column and order restored above.
        lstCases.Sort()
        lstCases.EndUpdate()
    End Sub


    Private Sub lstCases_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lstCases.ColumnClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        ' Clicking the sorted column flips its order, for example column 2 Ascending becomes
        ' Descending. Clicking another column sorts by it but keeps the current order.
        If myListViewSorter.SortColumn = e.Column Then
            If myListViewSorter.Order = SortOrder.Ascending Then
                myListViewSorter.Order = SortOrder.Descending
            Else
                myListViewSorter.Order = SortOrder.Ascending
            End If
        Else
            myListViewSorter.SortColumn = e.Column
        End If

        ' Saved so that the next time the dialog is shown, it sorts the same way.
        My.Settings.CaseSortColumn = e.Column
        My.Settings.CaseSortOrder = myListViewSorter.Order
        lstCases.Sort()
    End Sub
End Class
