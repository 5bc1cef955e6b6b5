' Starts new cases and fills the case list on the navigation form. It also saves and restores the
' list's column widths. StartNewCase checks, in order, the state and area-of-practice combos, the
' activation flag and the attorney table, then opens a modal case form chosen by the exact
' state/area pair. It refreshes the list with CaseListRefresh once that form closes, and pairs
' with no form lead to an update prompt instead. CaseListRefresh reads cases through TLCase,
' filtered by the cmbShowOnly choices that frmNav_Load fills. Column widths go from My.Settings to
' the list on refresh and back to My.Settings when the form closes.
Imports System.IO
Imports DevExpress.XtraEditors
Imports BranoBexDB

Partial Class frmNav
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm


#Region "Start New Case"

    ''' <summary>
    ''' Each check stops the method at the first failure, so the activation and attorney checks run
    ''' only once both combos have a selection. Only a matched case form ever leads to a list
    ''' refresh.
    ''' </summary>
    Private Sub StartNewCase()
        'Determine what type of case to start and which form to show
        If cmbState.SelectedItem Is Nothing Then
            tipError.ToolTipIcon = ToolTipIcon.Info
            tipError.ToolTipTitle = "Selection Required"
            tipError.Show("You must select a state (and area of practice) before you can start a case.", cmbState, 1)
            ' The second call shows the same tip for 5000 ms, so the hint stays beside the state
            ' combo for about five seconds.
            tipError.Show("You must select a state (and area of practice) before you can start a case.", cmbState, 5000)
        Else
            If cmbAOP.SelectedItem Is Nothing Then
                tipError.ToolTipIcon = ToolTipIcon.Info
                tipError.ToolTipTitle = "Selection Required"
                tipError.Show("You must select an area of practice before you can start a case.", cmbAOP, 1)
                tipError.Show("You must select an area of practice before you can start a case.", cmbAOP, 5000)
            Else
                'Begin actual Start Case process
                If Not validproduct Then
                    ' This shows when validproduct is False. The case forms cannot be reached
                    ' until it is True.
                    XtraMessageBox.Show("Unable to start a new case because " & My.Application.Info.ProductName & " has not been activated or the license has been revoked. " & vbNewLine & _
                                         "To activate the license for " & My.Application.Info.ProductName & ", click the 'Help' menu and choose 'Activate " & My.Application.Info.ProductName & ".'", "Activation Required", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    'make sure there are attorneys
                    If Attorney.GetAttorneys.Count = 0 Then
                        ' At least one attorney row must exist. The count comes from
                        ' Attorney.GetAttorneys on every attempt, so attorneys added on the 'My
                        ' Firm' tab count at once.
                        XtraMessageBox.Show("You have not entered any attorney names into " & My.Application.Info.ProductName & " yet." & vbNewLine & _
                                             "Please enter at least one attorney on the 'My Firm' tab before trying" & vbNewLine & _
                                             "to start a case.", "No Attorneys", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        'Open new case window based on what state/area of practice is selected
                        If cmbState.SelectedItem = "MA" And cmbAOP.SelectedItem = "Workers Compensation" Then
                            ' Each branch compares both combo values as exact strings, and the
                            ' first match wins. For example, "MA" with "Probate Law" passes every
                            ' earlier test and opens frmMAProbate. The Using block disposes the
                            ' dialog after ShowDialog returns.
                            Using x As New frmMAWorkersComp
                                x.ShowDialog()
                            End Using
                        ElseIf cmbState.SelectedItem = "MA" And cmbAOP.SelectedItem = "Corporate Filings" Then
                            Using x As New frmMACorporate
                                x.ShowDialog()
                            End Using
                        ElseIf cmbState.SelectedItem = "MA" And cmbAOP.SelectedItem = "General Litigation" Then
                            Using x As New frmMAGenLit
                                x.ShowDialog()
                            End Using
                        ElseIf cmbState.SelectedItem = "MA" And cmbAOP.SelectedItem = "Personal Injury" Then
                            Using x As New frmMAPI
                                x.ShowDialog()
                            End Using
                        ElseIf cmbState.SelectedItem = "MA" And cmbAOP.SelectedItem = "Criminal Law" Then
                            Using x As New frmMACriminal
                                x.ShowDialog()
                            End Using
                        ElseIf cmbState.SelectedItem = "MA" And cmbAOP.SelectedItem = "Real Estate" Then
                            Using x As New frmMARealEstate
                                x.ShowDialog()
                            End Using
                        ElseIf cmbState.SelectedItem = "RI" And cmbAOP.SelectedItem = "Real Estate" Then
                            Using x As New frmRIRealEstate
                                x.ShowDialog()
                            End Using
                        ElseIf cmbState.SelectedItem = "RI" And cmbAOP.SelectedItem = "Family Law" Then
                            Using x As New frmRIDivorce
                                x.ShowDialog()
                            End Using
                        ElseIf cmbState.SelectedItem = "RI" And cmbAOP.SelectedItem = "Probate Law" Then
                            Using x As New frmRIProbate
                                x.ShowDialog()
                            End Using
                        ElseIf cmbState.SelectedItem = "NH" And cmbAOP.SelectedItem = "Domestic Relations" Then
                            Using x As New frmNHDivorce
                                x.ShowDialog()
                            End Using
                        ElseIf cmbState.SelectedItem = "MA" And cmbAOP.SelectedItem = "Divorce and Family Law" Then
                            Using x As New frmMADivorce
                                x.ShowDialog()
                            End Using
                        ElseIf cmbState.SelectedItem = "MA" And cmbAOP.SelectedItem = "Probate Law" Then
                            Using x As New frmMAProbate
                                x.ShowDialog()
                            End Using
                        ElseIf cmbState.SelectedItem = "FL" And cmbAOP.SelectedItem = "Family Law" Then
                            Using x As New frmFLDivorce
                                x.ShowDialog()
                            End Using
                        ElseIf cmbState.SelectedItem = "ME" And cmbAOP.SelectedItem = "Family Matters" Then
                            Using x As New frmMEDivorce
                                x.ShowDialog()
                            End Using
                        ElseIf cmbState.SelectedItem = "SC" And cmbAOP.SelectedItem = "Family Court" Then
                            Using x As New frmSCDivorce
                                x.ShowDialog()
                            End Using
                        ElseIf cmbState.SelectedItem = "CT" And cmbAOP.SelectedItem = "Family Law" Then
                            Using x As New frmCTDivorce
                                x.ShowDialog()
                            End Using
                        ElseIf cmbState.SelectedItem = "VT" And cmbAOP.SelectedItem = "Family Law" Then
                            Using x As New frmVTDivorce
                                x.ShowDialog()
                            End Using
                        ElseIf cmbState.SelectedItem = "VT" And cmbAOP.SelectedItem = "Real Estate" Then
                            Using x As New frmVTRealEstate
                                x.ShowDialog()
                            End Using
                        ElseIf cmbState.SelectedItem = "NH" And cmbAOP.SelectedItem = "Real Estate" Then
                            Using x As New frmNHRealEstate
                                x.ShowDialog()
                            End Using
                        Else
                            ' This runs for any state/area pair with no branch above, such as "NH"
                            ' with "Family Law". The prompt is offered only when none of the three
                            ' update workers is busy, so a second update flow cannot start while
                            ' one is running.
                            If Not (UpdateUtils.UpdateCheckWorker.IsBusy Or UpdateUtils.DoUpdateWorker.IsBusy Or UpdateUtils.SubscriptionWorker.IsBusy) Then
                                ' UpdateWaiting marks an update that has already been downloaded.
                                ' In that case the user is offered an install instead of a new
                                ' check.
                                If My.Settings.UpdateWaiting Then
                                    Dim ans As DialogResult = XtraMessageBox.Show("TurboLaw needs to be updated in order to use this area of law." & vbNewLine & _
                                                                                  "An update has been downloaded and is ready to be installed. Do" & vbNewLine & _
                                                                                  "you want to install this update now?", "Update Needed", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                                    If ans = DialogResult.Yes Then
                                        ' UpdateWaiting is cleared and saved only once the installer
                                        ' file is found; if it is missing the user is told so.
                                        ' The installer is expected in the current user's
                                        ' application data folder.
                                        Dim updFile As String = Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "branobex_update.exe")
                                        If My.Computer.FileSystem.FileExists(updFile) Then
                                            My.Settings.UpdateWaiting = False
                                            My.Settings.Save()
                                            ' The installer is launched before the application
                                            ' exits, so the two do not run against the same
                                            ' installed files at once.
                                            Process.Start(updFile)
                                            Application.Exit()
                                        Else
                                            XtraMessageBox.Show("The downloaded update could not be found.", "Update Needed", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        End If
                                    ElseIf ans = DialogResult.No Then
                                        XtraMessageBox.Show("You will not be able to use the area of law '" & cmbState.SelectedItem & "/" & cmbAOP.SelectedItem & "'" & vbNewLine & _
                                                            "until you install the latest program updates for TurboLaw.", "Update Needed", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        ' Choosing No gives an explanation and leaves the method.
                                        ' Choosing Cancel skips both branches and reaches the Exit
                                        ' Sub further down.
                                        Exit Sub
                                    End If
                                Else
                                    ' With no update downloaded, Yes opens frmUpdate modally to
                                    ' check for updates. No and Cancel act as they do in the
                                    ' branch above.
                                    Dim ans As DialogResult = XtraMessageBox.Show("TurboLaw needs to be updated in order to use this area of law." & vbNewLine & _
                                                                                   "Do you want to check for updates now?", "Update Needed", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                                    If ans = DialogResult.Yes Then
                                        Using x As New frmUpdate
                                            x.ShowDialog()
                                        End Using
                                    ElseIf ans = DialogResult.No Then
                                        XtraMessageBox.Show("You will not be able to use the area of law '" & cmbState.SelectedItem & "/" & cmbAOP.SelectedItem & "'" & vbNewLine & _
                                                            "until you install the latest program updates for TurboLaw.", "Update Needed", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        Exit Sub
                                    End If
                                End If
                            Else
                                ' This runs while a worker is still busy. The user is told to wait
                                ' and no update dialog is opened.
                                XtraMessageBox.Show("TurboLaw needs to be updated in order to use this area of law." & vbNewLine & _
                                                    "An update is currently in progress; please wait until the" & vbNewLine & _
                                                    "updates are installed before trying to use this area of law again.", "Update Needed", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If
                            ' Every path through the fallback ends the method here or earlier.
                            ' CaseListRefresh therefore never runs for a pair that has no case
                            ' form.
                            Exit Sub
                        End If
                        ' This runs after any matched case dialog closes, so a case saved there
                        ' shows in the list. It is called without search text, so the list is
                        ' filtered only by cmbShowOnly and the offline setting.
                        CaseListRefresh()
                    End If
                End If
            End If
        End If
    End Sub

#End Region


    ''' <summary>
    ''' Rebuilds lstCases from the database. searchText keeps only cases whose name contains it,
    ''' ignoring case, and an empty string keeps all of them. Column widths are set from the saved
    ''' settings and the items are sorted before redrawing resumes.
    ''' </summary>
    Private Sub CaseListRefresh(Optional ByVal searchText As String = "")
        'clear the list before each population
        lstCases.Items.Clear()

        Dim aCases As ArrayList
        'get the list of cases from the database
        If cmbShowOnly.EditValue IsNot Nothing Then
            ' The filter combo holds FilterItem objects. The value's filterType decides which
            ' column the SQL condition is built on.
            Dim thisFilter As FilterItem = cmbShowOnly.EditValue
            If thisFilter.filterType = FilterItem.FilterItemType.AOP Then
                ' The filter value goes through QuoteStringSQL before it is joined into the
                ' condition text. For example, a State item "RI" yields a condition of "State="
                ' plus the quoted "RI".
                aCases = TLCase.GetCases(My.Settings.ShowInactiveCases, "AOP=" & TL2Database.QuoteStringSQL(thisFilter.value))
            ElseIf thisFilter.filterType = FilterItem.FilterItemType.State Then
                aCases = TLCase.GetCases(My.Settings.ShowInactiveCases, "State=" & TL2Database.QuoteStringSQL(thisFilter.value))
            Else
                ' Any other filter type gets an empty condition, so every case is returned, just
                ' as when no filter is chosen.
                aCases = TLCase.GetCases(My.Settings.ShowInactiveCases, "")
            End If
        Else
            aCases = TLCase.GetCases(My.Settings.ShowInactiveCases, "")
        End If

        ' BeginUpdate holds off redrawing until EndUpdate at the end of the method. Adding,
        ' resizing and sorting then happen without repainting in between.
        lstCases.BeginUpdate()

        'now loop through the list and add each case to the listview
        TL2Database.dbConnect()
        ' Items are collected in a list and added to the control in one AddRange call, instead of
        ' one insert per case.
        Dim itemList As New List(Of ListViewItem)
        For Each thisCase As TLCase In aCases
            ' In offline mode only cases flagged available_offline are kept. Online, every
            ' returned case passes this test.
            If Not My.Settings.WorkOffline OrElse thisCase.available_offline Then 'don't show cases that aren't available offline if we are in working offline mode
                If searchText.Length > 0 Then
                    ' The match is a lower-cased substring test. For example, a search of "smi"
                    ' matches a case named "Smith v. Jones".
                    If thisCase.caseName.ToLower.Contains(searchText.ToLower) Then
                        Dim li As New ListViewItem
                        li.Tag = thisCase
                        li.ImageIndex = 0
                        If thisCase.active = False Then
                            li.ForeColor = Drawing.Color.DimGray
                            li.ImageIndex = 1
                        End If
                        li.Text = thisCase.caseName
                        ' There are five columns in order: name, attorney full name (looked up by
                        ' aReference for each case), state, area of practice and creation date.
                        ' The column index code below relies on this order.
                        li.SubItems.Add(New ListViewItem.ListViewSubItem(li, Attorney.GetAttorney(thisCase.aReference).fullName))
                        li.SubItems.Add(New ListViewItem.ListViewSubItem(li, thisCase.state))
                        li.SubItems.Add(New ListViewItem.ListViewSubItem(li, thisCase.aop))
                        li.SubItems.Add(New ListViewItem.ListViewSubItem(li, thisCase.cCreationDate))
                        itemList.Add(li)
                    End If
                Else
                    Dim li As New ListViewItem
                    li.Tag = thisCase
                    li.ImageIndex = 0
                    If thisCase.active = False Then
                        li.ForeColor = Drawing.Color.DimGray
                        li.ImageIndex = 1
                    End If
                    li.Text = thisCase.caseName
                    li.SubItems.Add(New ListViewItem.ListViewSubItem(li, Attorney.GetAttorney(thisCase.aReference).fullName))
                    li.SubItems.Add(New ListViewItem.ListViewSubItem(li, thisCase.state))
                    li.SubItems.Add(New ListViewItem.ListViewSubItem(li, thisCase.aop))
                    li.SubItems.Add(New ListViewItem.ListViewSubItem(li, thisCase.cCreationDate))
                    itemList.Add(li)
                End If
            End If
        Next
        ' With no matching cases the list stays empty. In that case the auto-size branches below
        ' size the columns to their headers.
        lstCases.Items.AddRange(itemList.ToArray)

        ' A saved name width of zero makes every column auto-size. Columns are sized to their
        ' content when there are rows and to their headers otherwise.
        If My.Settings.CaseNameColWidth = 0 Then
            For Each col As ColumnHeader In lstCases.Columns
                If lstCases.Items.Count = 0 Then
                    col.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
                Else
                    col.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
                End If
            Next
        ElseIf My.Settings.CaseNameColWidth = 60 And My.Settings.CaseAttorneyColWidth = 60 And My.Settings.CaseStateColWidth = 60 And My.Settings.CaseAOPColWidth = 60 And My.Settings.CaseDateColWidth = 60 Then
            ' When all five saved widths are 60, the columns are auto-sized the same way as for a
            ' zero name width.
            For Each col As ColumnHeader In lstCases.Columns
                If lstCases.Items.Count = 0 Then
                    col.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
                Else
                    col.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
                End If
            Next
        ElseIf My.Settings.CaseNameColWidth = 79 And My.Settings.CaseAttorneyColWidth = 61 And My.Settings.CaseStateColWidth = 41 And My.Settings.CaseAOPColWidth = 104 And lstCases.Items.Count > 0 Then 'need to resize columns to content the first time
            ' This branch needs at least one row, so content sizing has text to measure. With an
            ' empty list these same widths fall through to the restore branch below.
            For Each col As ColumnHeader In lstCases.Columns
                col.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            Next
        Else
            'reset the column widths back to the last settings (fixes an issue when filtering and sorting the list)
            If My.Settings.CaseNameColWidth <> 0 Then lstCases.Columns(0).Width = My.Settings.CaseNameColWidth
            ' A zero setting is skipped, so that column keeps its current width. Indexes 0 to 4
            ' match the order in which sub-items are added above.
            If My.Settings.CaseAttorneyColWidth <> 0 Then lstCases.Columns(1).Width = My.Settings.CaseAttorneyColWidth
            If My.Settings.CaseStateColWidth <> 0 Then lstCases.Columns(2).Width = My.Settings.CaseStateColWidth
            If My.Settings.CaseAOPColWidth <> 0 Then lstCases.Columns(3).Width = My.Settings.CaseAOPColWidth
            If My.Settings.CaseDateColWidth <> 0 Then lstCases.Columns(4).Width = My.Settings.CaseDateColWidth
        End If


        ' Sorting runs after all items are added, so the list's sorter orders the full set at
        ' once.
        lstCases.Sort()

        ' The connection opened before the loop is closed only after sorting. Redrawing then
        ' resumes with EndUpdate.
        TL2Database.dbDisconnect()
        lstCases.EndUpdate()
    End Sub

    ''' <summary>
    ''' Saves the case list's column widths and the CasesLayout layout, then writes all settings to
    ''' disk.
    ''' </summary>
    Private Sub frmNav_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Widths are saved only when the list has rows. Header-sized widths from an empty list
        ' therefore never replace the saved ones.
        If lstCases.Items.Count > 0 Then
            My.Settings.CaseNameColWidth = lstCases.Columns(0).Width
            My.Settings.CaseAttorneyColWidth = lstCases.Columns(1).Width
            My.Settings.CaseStateColWidth = lstCases.Columns(2).Width
            My.Settings.CaseAOPColWidth = lstCases.Columns(3).Width
            My.Settings.CaseDateColWidth = lstCases.Columns(4).Width
        End If
        ' A failure to save the layout file is logged and ignored, so the form still closes and
        ' the settings below are still saved.
        Try
            CasesLayout.SaveLayoutToXml(System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "CasesLayout.xml"))
        Catch ex As Exception
            My.Application.Log.WriteEntry("Unable to save Cases window layout")
            My.Application.Log.WriteException(ex)
        End Try
        ' This one Save writes both the widths above and any other settings changed during the
        ' session.
        My.Settings.Save()
    End Sub

    Private Sub frmNav_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The help file is looked for under the program path stored in settings.
        myHelpProvider.HelpNamespace = Path.Combine(My.Settings.ProgramPath, "TurboLaw.chm")

        ' Cases
        cmbState.Properties.Items.AddRange(DocumentsDB.GetInstalledStates.ToArray)
        ' State and area selections are restored only when at least one installed state was loaded
        ' into the combo.
        If cmbState.Properties.Items.Count > 0 Then
            'select the last state that was selected, or the first one if blank or not found
            If My.Settings.lastStateSel.Length = 0 Then
                cmbState.SelectedIndex = 0
            Else
                cmbState.SelectedItem = My.Settings.lastStateSel
            End If
            ' The area-of-practice selection is restored only if cmbAOP already holds items at
            ' this point. Otherwise it is left empty.
            If cmbAOP.Properties.Items.Count > 0 Then
                'select the last aop that was selected, or the first one if blank or not found
                If My.Settings.lastAOPSel.Length = 0 Then
                    cmbAOP.SelectedIndex = 0
                Else
                    cmbAOP.SelectedItem = My.Settings.lastAOPSel
                End If
            End If
        End If

        ' The filter list holds installed states followed by distinct areas of practice. Each
        ' entry is tagged with its FilterItemType so CaseListRefresh can build the matching
        ' condition.
        For Each item As String In DocumentsDB.GetInstalledStates()
            RepositoryItemCmbShowOnly.Items.Add(New FilterItem(item, FilterItem.FilterItemType.State))
        Next
        For Each item As String In DocumentsDB.GetDistinctAOPs()
            RepositoryItemCmbShowOnly.Items.Add(New FilterItem(item, FilterItem.FilterItemType.AOP))
        Next
        If RepositoryItemCmbShowOnly.Items.Count > 0 Then
            ' The filter starts with no value, so the first refresh takes the unfiltered path in
            ' CaseListRefresh.
            cmbShowOnly.EditValue = Nothing
        End If
    End Sub


End Class
