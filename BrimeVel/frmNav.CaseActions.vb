' Implements the case-list commands of the navigation form: it enables ribbon buttons from the
' selection and the offline setting, prints the case list or per-case detail reports, opens blank
' forms for a chosen state and practice area, shows a case's notes or info, and deletes a case.
' Most actions read the selected ListViewItems of lstCases, whose Tag holds a BranoBexDB.TLCase,
' and pass that object, or a list of them, to a dialog or report. PrintCaseDetails picks a report
' layout from each case's state and area-of-practice strings, renders each report and merges its
' pages into the first one, then shows a single preview. UpdateRibbonStatus only sets Enabled
' flags, so it must run again whenever the selection or the offline setting changes.
Partial Friend Class frmNav
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    ''' <summary>
    ''' Sets button states in two passes. The first pass depends on whether anything is selected.
    ''' The offline pass runs second, so it overrides the first. For example, when offline with a
    ''' case selected, Edit and Delete end up disabled while Work On, Print, Info and Notes stay
    ''' enabled.
    ''' </summary>
    Private Sub UpdateRibbonStatus()
        ' With no selection, every case-specific command is turned off, because each of them reads
        ' SelectedItems and has nothing to act on.
        If Me.lstCases.SelectedItems.Count = 0 Then
            Me.btnEditCase.Enabled = False
            Me.btnWorkOnCase.Enabled = False
            Me.btnDeleteCase.Enabled = False
            Me.mnuPrintSelectedCase.Enabled = False
            Me.btnCaseInfo.Enabled = False
            Me.btnCaseNotes.Enabled = False
        Else
            ' Any selection count of one or more enables these commands. The single-case actions
            ' later use only the first selected item.
            Me.btnEditCase.Enabled = True
            Me.btnWorkOnCase.Enabled = True
            Me.btnDeleteCase.Enabled = True
            Me.mnuPrintSelectedCase.Enabled = True
            Me.btnCaseInfo.Enabled = True
            Me.btnCaseNotes.Enabled = True
        End If

        'If we're working offline only
        If My.Settings.WorkOffline Then
            'Disable the NEW and EDIT buttons
            Me.btnNewCase.Enabled = False
            ' These are disabled again even if the selection pass enabled them, so edits and
            ' deletions are blocked while working offline. btnNewCase is set only here and is
            ' never enabled in this method.
            Me.btnEditCase.Enabled = False
            Me.btnDeleteCase.Enabled = False
            Me.EditCaseToolStripMenuItem.Enabled = False
            Me.DeleteCaseToolStripMenuItem.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Passes the selected cases and the list view's current sort to dlgPrintCases, so the printed
    ''' list matches the on-screen order.
    ''' </summary>
    Private Sub PrintCaseList()
        Using dlg As New dlgPrintCases
            'Store a list of the selected cases in the dialog's tag
            Dim a As New ArrayList
            For Each item As ListViewItem In Me.lstCases.SelectedItems
                a.Add(item.Tag)
            Next
            dlg.Tag = a

            'Store the sort information for the cases list
            dlg.m_caseSortOrder = myListViewSorter.Order
            ' Maps the list view column index to a print sort field. For example, a list sorted by
            ' column 3 prints by CaseAOP. An index outside 0 to 4, such as -1 when no column has
            ' been sorted, falls back to CaseName.
            Select Case myListViewSorter.SortColumn
                Case 0
                    dlg.m_caseSortField = dlgPrintCases.CaseSortFields.CaseName
                Case 1
                    dlg.m_caseSortField = dlgPrintCases.CaseSortFields.CaseAttorney
                Case 2
                    dlg.m_caseSortField = dlgPrintCases.CaseSortFields.CaseState
                Case 3
                    dlg.m_caseSortField = dlgPrintCases.CaseSortFields.CaseAOP
                Case 4
                    dlg.m_caseSortField = dlgPrintCases.CaseSortFields.CaseDate
                Case Else
                    dlg.m_caseSortField = dlgPrintCases.CaseSortFields.CaseName
            End Select

            'Display the print dialog
            dlg.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' Builds one detail report per selected case, choosing the layout by state and area of
    ''' practice. The first rendered report becomes the container, and later reports have their
    ''' pages appended to it. If any selected case has an unsupported type, a message is shown and
    ''' the method returns before any preview, discarding reports already built.
    ''' </summary>
    Private Sub PrintCaseDetails()
        ' The preview step dereferences rpt. This guard, together with the Exit Sub in the
        ' unsupported branch, ensures rpt is set by the time the loop finishes.
        If Me.lstCases.SelectedItems.Count = 0 Then Exit Sub

        Dim rpt As DevExpress.XtraReports.UI.XtraReport = Nothing
        ' The new TLCase is overwritten by each item's Tag on the first loop pass.
        Dim c As New BranoBexDB.TLCase
        For Each Item As ListViewItem In Me.lstCases.SelectedItems
            c = Item.Tag
            ' Four state/practice-area pairs share the divorce layout. The strings must match
            ' exactly as stored on the case, or the case falls through to the unsupported branch.
            If (c.state = "MA" And c.aop = "Divorce and Family Law") _
                Or (c.state = "NH" And c.aop = "Domestic Relations") _
                Or (c.state = "RI" And c.aop = "Family Law") _
                Or (c.state = "FL" And c.aop = "Family Law") Then
                'We need create the main report, create the subreports for the parties and children,
                'assign the information to the reports and finally set the report sources for each of
                'the subreports

                'Create a parties subreport, setting its data source
                Dim subRpt As New DivorcePartiesReport
                ' Both subreports are fed lists fetched by the case's index, so each case prints
                ' only its own parties and children.
                subRpt.DataSource = BranoBexDB.Divorce.Common.Party.GetParties(CType(c.index, Integer))

                'Create a children subreport, setting its data source
                Dim subRpt2 As New DivorceChildrenReport
                subRpt2.DataSource = BranoBexDB.Divorce.Common.Child.GetChildren(CType(c.index, Integer))

                'Create a main report, setting its data source and assigning the subreports
                Dim rpt2 As New DivorceCaseReport

                ' The main report binds to a one-element list, so its detail section prints
                ' exactly one case.
                Dim colRpt As New ArrayList
                colRpt.Add(c)
                rpt2.DataSource = colRpt
                rpt2.PartiesSubReport.ReportSource = subRpt
                rpt2.ChildrenSubReport.ReportSource = subRpt2
                'You have to run create document BEFORE adding something in a SUBREPORT. 

                'Add to the larger rpt
                rpt2.CreateDocument()
                ' The first report rendered becomes the container. Later reports contribute only
                ' their already generated pages.
                If rpt Is Nothing Then
                    rpt = rpt2
                Else
                    ' Each appended report keeps its own page numbering instead of continuing from
                    ' the previous case's pages.
                    rpt.PrintingSystem.ContinuousPageNumbering = False
                    rpt.Pages.AddRange(rpt2.Pages)
                End If
            ElseIf (c.state = "MA" And c.aop = "Probate Law") _
                Or (c.state = "RI" And c.aop = "Probate Law") Then

                'Create a parties subreport, setting its data source
                Dim subRpt As New ProbatePartiesReport
                ' Probate uses a single parties subreport, filled from the case's index.
                subRpt.DataSource = BranoBexDB.Probate.Common.Person.GetPeople(CType(c.index, Integer))

                'Create a main report, setting its data source and assigning the subreports
                Dim rpt2 As New ProbateCaseReport
                Dim colRpt As New ArrayList
                colRpt.Add(c)
                rpt2.DataSource = colRpt

                rpt2.PartiesSubReport.ReportSource = subRpt

                'Add to the larger rpt
                rpt2.CreateDocument()
                If rpt Is Nothing Then
                    rpt = rpt2
                Else
                    rpt.PrintingSystem.ContinuousPageNumbering = False
                    rpt.Pages.AddRange(rpt2.Pages)
                End If
            ElseIf (c.state = "MA" And c.aop = "Corporate Filings") Then
                ' The corporate layout nests a corporation report, looked up through cReference
                ' rather than the case index, inside the case report alongside a parties report.
                Dim rpt2 As New CorporationReport
                Dim crpReport As New ArrayList
                ' GetCorporation returns one record, which is wrapped in a list so it can serve as
                ' the subreport's data source.
                crpReport.Add(BranoBexDB.Corporate.MA.Corporation.GetCorporation(CType(c.cReference, Integer)))
                rpt2.DataSource = crpReport

                Dim subRpt As New CorporatePartyReport
                subRpt.DataSource = BranoBexDB.Corporate.MA.Party.GetParties(CType(c.index, Integer))

                Dim rpt3 As New CorporateCaseReport
                Dim colRpt As New ArrayList
                colRpt.Add(c)
                rpt3.DataSource = colRpt

                ' A full report object, not just a data list, is used as the corporation
                ' subreport's source.
                rpt3.CorporationSubReport.ReportSource = rpt2
                rpt3.PartiesSubReport.ReportSource = subRpt

                'Add to the larger rpt
                rpt3.CreateDocument()
                If rpt Is Nothing Then
                    rpt = rpt3
                Else
                    rpt.PrintingSystem.ContinuousPageNumbering = False
                    rpt.Pages.AddRange(rpt3.Pages)
                End If

            ElseIf (c.state = "MA" And c.aop = "General Litigation") Then
                ' General litigation follows the same pattern as probate, with one parties
                ' subreport keyed by the case index.
                Dim subRpt As New GenLitPartyReport
                subRpt.DataSource = BranoBexDB.GenLit.MA.Person.GetPeople(CType(c.index, Integer))

                Dim rpt2 As New GenLitCaseReport
                Dim colRpt As New ArrayList
                colRpt.Add(c)
                rpt2.DataSource = colRpt

                rpt2.PartiesSubReport.ReportSource = subRpt

                'Add to the larger rpt
                rpt2.CreateDocument()
                If rpt Is Nothing Then
                    rpt = rpt2
                Else
                    rpt.PrintingSystem.ContinuousPageNumbering = False
                    rpt.Pages.AddRange(rpt2.Pages)
                End If
            ElseIf (c.state = "MA" And c.aop = "Personal Injury") Then
                ' Personal injury uses the same single-parties pattern, with its own report
                ' classes and person lookup.
                Dim subRpt As New PIPartyReport
                subRpt.DataSource = BranoBexDB.PersonalInjury.MA.Person.GetPeople(CType(c.index, Integer))

                Dim rpt2 As New PICaseReport
                Dim colRpt As New ArrayList
                colRpt.Add(c)
                rpt2.DataSource = colRpt

                'Assign the child subreports
                rpt2.PartiesSubReport.ReportSource = subRpt

                'Add to the larger rpt
                rpt2.CreateDocument()
                If rpt Is Nothing Then
                    rpt = rpt2
                Else
                    rpt.PrintingSystem.ContinuousPageNumbering = False
                    rpt.Pages.AddRange(rpt2.Pages)
                End If
            ElseIf (c.state = "MA" And c.aop = "Real Estate") Then
                ' Real estate builds four subreports, deed, property, mortgage and parties, and
                ' attaches all of them to one case report.
                Dim deedRpt As New RealEstateDeedReport
                Dim deedRptCol As New ArrayList
                ' The deed lookup takes the case index as a string, while the money and party
                ' lookups take it as it is; the property is found through pReference.
                deedRptCol.Add(BranoBexDB.RealEstate.Common.Deed.GetDeed(CStr(c.index)))
                deedRpt.DataSource = deedRptCol

                ' The property record is found through the case's pReference, not its index.
                Dim proRpt As New RealEstatePropertyReport
                Dim proRptCol As New ArrayList
                proRptCol.Add(BranoBexDB.RealEstate.Common.PropertyInfo.GetProperty(c.pReference))
                proRpt.DataSource = proRptCol

                Dim morRpt As New RealEstateMortgageReport
                ' Mortgage and party lookups return collections, so they are used directly as data
                ' sources without wrapping.
                morRpt.DataSource = BranoBexDB.RealEstate.Common.Money.GetAllMoney(c.index)

                Dim perRpt As New RealEstatePartyReport
                perRpt.DataSource = BranoBexDB.RealEstate.Common.Person.GetPeople(c.index)

                Dim reRpt As New RealEstateCaseReport
                Dim reRptCol As New ArrayList
                reRptCol.Add(c)
                reRpt.DataSource = reRptCol

                'Assign the child subreports
                reRpt.DeedSubReport.ReportSource = deedRpt
                reRpt.PropertySubReport.ReportSource = proRpt
                reRpt.MortgageSubReport.ReportSource = morRpt
                reRpt.PartiesSubReport.ReportSource = perRpt

                'Add to the larger rpt
                reRpt.CreateDocument()
                If rpt Is Nothing Then
                    rpt = reRpt
                Else
                    rpt.PrintingSystem.ContinuousPageNumbering = False
                    rpt.Pages.AddRange(reRpt.Pages)
                End If
            ElseIf (c.state = "MA" And c.aop = "Criminal Law") Then
                'Obtain a listing of the case's parties
                Dim partyList As ArrayList = BranoBexDB.Criminal.MA.Person.GetPeople(CType(c.index, Integer))

                'Create a plaintiff detail report and array list
                Dim plaintiffDetail As New CriminalPlaintiffReport
                Dim plaintiffList As New ArrayList
                ' The single party list is filtered four times by pType, once each into
                ' plaintiffs, witnesses, defendants and children. A person whose pType matches
                ' none of these values appears in no section.
                For Each o As BranoBexDB.Criminal.MA.Person In partyList
                    If o.pType = "Plaintiff" Then plaintiffList.Add(o)
                Next o
                plaintiffDetail.DataSource = plaintiffList

                'Create a witness detail report and array list
                Dim witnessDetail As New CriminalWitnessReport
                Dim witnessList As New ArrayList
                For Each o As BranoBexDB.Criminal.MA.Person In partyList
                    If o.pType = "Witness" Then witnessList.Add(o)
                Next o
                witnessDetail.DataSource = witnessList

                'Create a defendant detail report and array list
                Dim defendantDetail As New CriminalDefendantReport
                Dim defendantList As New ArrayList
                For Each o As BranoBexDB.Criminal.MA.Person In partyList
                    ' Defendants and co-defendants are printed together in the same defendant
                    ' section.
                    If o.pType = "Defendant" Or o.pType = "Co-Defendant" Then defendantList.Add(o)
                Next o
                defendantDetail.DataSource = defendantList

                'Create a child list
                Dim childList As New ArrayList
                For Each o As BranoBexDB.Criminal.MA.Person In partyList
                    If o.pType = "Child" Then childList.Add(o)
                Next o
                ' Children are not a separate subreport of the case. They feed a detail report
                ' nested inside the defendant report.
                defendantDetail.ChildrenDetailReport.DataSource = childList

                'Create the primary case report
                Dim caseRpt As New CriminalCaseReport
                Dim caseList As New ArrayList
                caseList.Add(c)
                caseRpt.DataSource = caseList

                'Assign the child reports
                caseRpt.PlaintiffSubReport.ReportSource = plaintiffDetail
                caseRpt.WitnessSubReport.ReportSource = witnessDetail
                caseRpt.DefendantSubReport.ReportSource = defendantDetail

                'Add it to the larger report
                caseRpt.CreateDocument()
                If rpt Is Nothing Then
                    rpt = caseRpt
                Else
                    rpt.PrintingSystem.ContinuousPageNumbering = False
                    rpt.Pages.AddRange(caseRpt.Pages)
                End If
            ElseIf (c.state = "MA" And c.aop = "Workers Compensation") Then
                'Create a complete report
                Dim compRpt As New WCCaseReport
                Dim compList As New ArrayList
                compList.Add(c)
                compRpt.DataSource = compList

                'Do the DIA report
                Dim diaList As New ArrayList
                ' Each detail uses a different reference field: dReference for DIA, eReference for
                ' employee, rReference for employer, and so on. Each field is converted to Integer
                ' before its lookup.
                diaList.Add(BranoBexDB.WorkersComp.MA.DIA.GetDIA(CType(c.dReference, Integer)))
                compRpt.DIADetail.DataSource = diaList

                'Do the Employee Report
                Dim empList As New ArrayList
                empList.Add(BranoBexDB.WorkersComp.MA.Employee.GetPerson(CType(c.eReference, Integer)))
                compRpt.EmployeeDetail.DataSource = empList

                'Do the Employer Report
                Dim emprList As New ArrayList
                emprList.Add(BranoBexDB.WorkersComp.MA.Employer.GetPerson(CType(c.rReference, Integer)))
                compRpt.EmployerDetail.DataSource = emprList

                'Do the Injury Report
                Dim injList As New ArrayList
                injList.Add(BranoBexDB.WorkersComp.MA.Injury.GetInjury(CType(c.jReference, Integer)))
                compRpt.InjuryDetail.DataSource = injList

                'Do the Insurer Report
                Dim insList As New ArrayList
                ' The insurer detail is looked up through cReference, the same field name the
                ' corporate branch uses for its corporation record.
                insList.Add(BranoBexDB.WorkersComp.MA.Insurer.GetInsurer(CType(c.cReference, Integer)))
                compRpt.InsurerDetail.DataSource = insList

                'Do the Medical Treatment
                Dim mtList As New ArrayList
                mtList.Add(BranoBexDB.WorkersComp.MA.MedicalTreatment.GetMedicalTreatment(CType(c.mReference, Integer)))
                compRpt.MTDetail.DataSource = mtList

                'Do the Third Party
                Dim tpList As New ArrayList
                tpList.Add(BranoBexDB.WorkersComp.MA.ThirdParty.GetParty(CType(c.tReference, Integer)))
                compRpt.ThirdPartyDetail.DataSource = tpList

                'Do the Third Party Insurer
                Dim tpiList As New ArrayList
                tpiList.Add(BranoBexDB.WorkersComp.MA.ThirdPartyInsurer.GetInsurer(CType(c.iReference, Integer)))
                compRpt.ThirdPartyInsurerDetail.DataSource = tpiList

                'Do the Vocational Rehabilitation
                Dim vrList As New ArrayList
                vrList.Add(BranoBexDB.WorkersComp.MA.VocationalRehabilitation.GetVRInfo(CType(c.vReference, Integer)))
                compRpt.VRDetail.DataSource = vrList

                'Add this report to the overall report
                compRpt.CreateDocument()
                If rpt Is Nothing Then
                    rpt = compRpt
                Else
                    rpt.PrintingSystem.ContinuousPageNumbering = False
                    rpt.Pages.AddRange(compRpt.Pages)
                End If
            Else
                ' An unsupported case type stops the whole print job, not just that case, so
                ' nothing is previewed even if other selected cases are supported.
                DevExpress.XtraEditors.XtraMessageBox.Show( _
                    "Printing case details for a case of type '" & c.state & "/" & c.aop & "' is not currently supported.", _
                    "Not Supported", _
                    System.Windows.Forms.MessageBoxButtons.OK, _
                    System.Windows.Forms.MessageBoxIcon.Information)
                Exit Sub
            End If
        Next

        'Once all documents are collected, show the preview dialog
        Using dlg As New frmPrintPreview
            ' The preview shows the container report's printing system, which by now holds the
            ' pages of every selected case in selection order.
            dlg.MyPrintControl.PrintingSystem = rpt.PrintingSystem
            dlg.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' Opens a blank-forms window for the state and practice area chosen in the two combo boxes,
    ''' and refuses with a tooltip when either choice is missing.
    ''' </summary>
    Private Sub ShowBlankEmptyForms()
        'Check to ensure that the user has selected a State
        If Me.cmbState.SelectedItem Is Nothing Then
            ' The state is checked first, so with both combos empty only the state tooltip
            ' appears.
            tipError.ToolTipIcon = ToolTipIcon.Info
            tipError.ToolTipTitle = "Selection Required"
            tipError.Show("You must select a state (and area of practice) before you can create forms.", _
                          Me.cmbState, 1)
            ' The second Show call replaces the one-millisecond tip, so the message stays visible
            ' for five seconds.
            tipError.Show("You must select a state (and area of practice) before you can create forms.", _
                          Me.cmbState, 5000)
            Exit Sub
        End If

        'Check to ensure that the user has selected an Area of Practice
        If Me.cmbAOP.SelectedItem Is Nothing Then
            tipError.ToolTipIcon = ToolTipIcon.Info
            tipError.ToolTipTitle = "Selection Required"
            tipError.Show("You must select an area of practice before you can create forms.", _
                          Me.cmbAOP, 1)
            tipError.Show("You must select an area of practice before you can create forms.", _
                          Me.cmbAOP, 5000)
            Exit Sub
        End If

        'Create the form and show it
        Dim d As New frmBlankDocs
        ' The new window is given this form's MDI parent, so it opens as a sibling child window in
        ' the same container.
        d.MdiParent = Me.MdiParent
        ' The selected state and practice area travel to frmBlankDocs in its Tag as an AOPInfo
        ' pair.
        d.Tag = New BranoBexDB.AOPInfo(CType(Me.cmbState.SelectedItem, String), CType(Me.cmbAOP.SelectedItem, String))
        d.Show()
    End Sub

    ''' <summary>
    ''' Shows notes only for the first selected case, even when several are selected.
    ''' </summary>
    Private Sub ShowCaseNotes()
        If Me.lstCases.SelectedItems.Count = 0 Then Exit Sub

        Using dlg As New dlgCaseNotes
            ' The dialog receives the TLCase object stored in the list item's Tag.
            dlg.Tag = Me.lstCases.SelectedItems(0).Tag
            dlg.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' Opens the info dialog for the first selected case and reloads the case list only when the
    ''' dialog closes with OK.
    ''' </summary>
    Private Sub ShowCaseInfo()
        If Me.lstCases.SelectedItems.Count = 0 Then Exit Sub

        Using dlg As New dlgCaseInfo
            dlg.Tag = Me.lstCases.SelectedItems(0).Tag
            If dlg.ShowDialog() = DialogResult.OK Then
                ' The list is refreshed with an empty string argument, so any edits made in the
                ' dialog appear in the list.
                Me.CaseListRefresh("")
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Deletes only the first selected case, and only after the confirmation dialog returns Yes.
    ''' </summary>
    Private Sub DeleteCase()
        If Me.lstCases.SelectedItems.Count = 0 Then Exit Sub

        Using dlg As New dlgConfirmDeleteCase
            If dlg.ShowDialog = System.Windows.Forms.DialogResult.Yes Then
                Dim c As BranoBexDB.TLCase = Me.lstCases.SelectedItems(0).Tag
                ' The case is deleted through its own Delete method before its row is removed, so
                ' the list drops the row only after the delete call has returned.
                c.Delete()
                Me.lstCases.Items.Remove(Me.lstCases.SelectedItems(0))
                ' The confirmation message uses the case name held in memory, which is still
                ' readable after the delete.
                DevExpress.XtraEditors.XtraMessageBox.Show( _
                    "Case '" & c.caseName & "' deleted.", _
                    "Case Deleted", _
                    System.Windows.Forms.MessageBoxButtons.OK, _
                    System.Windows.Forms.MessageBoxIcon.Information)
            End If
        End Using
    End Sub
End Class
