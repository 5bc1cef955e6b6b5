' Builds a list report of cases and lets the user either preview it or send it to a printer. Both
' button handlers pick the cases from the Include radio group and pass them to PrepareCasesReport.
' That method binds the report fields, applies grouping from the GroupBy radio group and sorting
' from the two public sort fields, then renders the pages. The caller sets the sort fields and,
' for the selected-cases option, an ArrayList in the form's Tag before the dialog is used. Each
' handler disposes the report once its dialog closes.
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting
Imports BranoBexDB
Public Class dlgPrintCases
    ''' <summary>
    ''' Each value maps to a data member name in PrepareCasesReport: CaseAttorney to "aReference",
    ''' CaseAOP to "aop" and CaseDate to "CCreationDate".
    ''' </summary>
    Enum CaseSortFields
        CaseName
        CaseAttorney
        CaseState
        CaseAOP
        CaseDate
    End Enum
    ''' <summary>
    ''' Public so the opening code can set the sort before showing the dialog, for example to match
    ''' the order in a list grid; otherwise cases sort by name, ascending.
    ''' </summary>
    Public m_caseSortField As CaseSortFields = CaseSortFields.CaseName
    Public m_caseSortOrder As Windows.Forms.SortOrder = Windows.Forms.SortOrder.Ascending
    ''' <summary>
    ''' The strings in the bindings and in the group and sort fields must match member names of the
    ''' objects in the list, because the report resolves them against its DataSource.
    ''' </summary>
    Private Function PrepareCasesReport(ByRef myDataSource As ArrayList) As XtraReport
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        Dim myReport As New CaseListReport
        myReport.DataSource = myDataSource
        myReport.XrCaseName.DataBindings.Add(New XRBinding("Text", myReport.DataSource, "casename"))
        myReport.XrCaseState.DataBindings.Add(New XRBinding("Text", myReport.DataSource, "state"))
        myReport.XrCaseAOP.DataBindings.Add(New XRBinding("Text", myReport.DataSource, "aop"))
        myReport.XrCaseAttorney.DataBindings.Add(New XRBinding("Text", myReport.DataSource, "aReference"))
        ' The "{0:d}" format shows the creation date as a short date in the current culture, while
        ' close_date is bound with no format string.
        myReport.XrCaseDate.DataBindings.Add(New XRBinding("Text", myReport.DataSource, "CCreationDate", "{0:d}"))
        myReport.XrClosedDate.DataBindings.Add(New XRBinding("Text", myReport.DataSource, "close_date"))
        ' Index 0 groups by state and index 1 by AOP. The heading label is bound to the same
        ' member, so each header shows its group's value. Any other index hides the header band
        ' and prints one flat list.
        If Me.RadioGroupGroupBy.SelectedIndex = 1 Then 'AOP
            myReport.GroupHeader1.GroupFields.Add(New GroupField("aop"))
            myReport.XrGroupHeading.DataBindings.Add(New XRBinding("Text", myReport.DataSource, "aop"))
        ElseIf Me.RadioGroupGroupBy.SelectedIndex = 0 Then 'State
            myReport.GroupHeader1.GroupFields.Add(New GroupField("state"))
            myReport.XrGroupHeading.DataBindings.Add(New XRBinding("Text", myReport.DataSource, "state"))
        Else
            myReport.GroupHeader1.Visible = False
        End If
        ' The sort applies to detail rows within each group. For example, grouping by state with
        ' CaseDate descending lists each state's cases newest first. Case Else repeats the name
        ' sort for any value outside the enum.
        Select Case Me.m_caseSortField
            Case CaseSortFields.CaseName
                If Me.m_caseSortOrder = Windows.Forms.SortOrder.Ascending Then
                    myReport.Detail.SortFields.Add(New GroupField("casename", DevExpress.XtraReports.UI.XRColumnSortOrder.Ascending))
                Else
                    myReport.Detail.SortFields.Add(New GroupField("casename", DevExpress.XtraReports.UI.XRColumnSortOrder.Descending))
                End If
            Case CaseSortFields.CaseAttorney
                If Me.m_caseSortOrder = Windows.Forms.SortOrder.Ascending Then
                    myReport.Detail.SortFields.Add(New GroupField("aReference", DevExpress.XtraReports.UI.XRColumnSortOrder.Ascending))
                Else
                    myReport.Detail.SortFields.Add(New GroupField("aReference", DevExpress.XtraReports.UI.XRColumnSortOrder.Descending))
                End If
            Case CaseSortFields.CaseAOP
                If Me.m_caseSortOrder = Windows.Forms.SortOrder.Ascending Then
                    myReport.Detail.SortFields.Add(New GroupField("aop", DevExpress.XtraReports.UI.XRColumnSortOrder.Ascending))
                Else
                    myReport.Detail.SortFields.Add(New GroupField("aop", DevExpress.XtraReports.UI.XRColumnSortOrder.Descending))
                End If
            Case CaseSortFields.CaseDate
                If Me.m_caseSortOrder = Windows.Forms.SortOrder.Ascending Then
                    myReport.Detail.SortFields.Add(New GroupField("CCreationDate", DevExpress.XtraReports.UI.XRColumnSortOrder.Ascending))
                Else
                    myReport.Detail.SortFields.Add(New GroupField("CCreationDate", DevExpress.XtraReports.UI.XRColumnSortOrder.Descending))
                End If
            Case CaseSortFields.CaseState
                If Me.m_caseSortOrder = Windows.Forms.SortOrder.Ascending Then
                    myReport.Detail.SortFields.Add(New GroupField("state", DevExpress.XtraReports.UI.XRColumnSortOrder.Ascending))
                Else
                    myReport.Detail.SortFields.Add(New GroupField("state", DevExpress.XtraReports.UI.XRColumnSortOrder.Descending))
                End If
            Case Else
                If Me.m_caseSortOrder = Windows.Forms.SortOrder.Ascending Then
                    myReport.Detail.SortFields.Add(New GroupField("casename", DevExpress.XtraReports.UI.XRColumnSortOrder.Ascending))
                Else
                    myReport.Detail.SortFields.Add(New GroupField("casename", DevExpress.XtraReports.UI.XRColumnSortOrder.Descending))
                End If
        End Select
        ' Rendering here means the PrintingSystem the callers take from the report already holds
        ' the pages before any dialog opens.
        myReport.CreateDocument()
        Me.Cursor = Windows.Forms.Cursors.Default
        Return myReport
    End Function
    Private Sub btnPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintPreview.Click
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        Using printPreviewDialog As New frmPrintPreview
            Dim myReport As New XtraReport
            Dim arrCases As New ArrayList
            ' Index 1 fetches the same full list as index 2 and keeps only cases whose active flag
            ' is False. Index 3 takes whatever list the caller put in Tag.
            If Me.RadioGroupInclude.SelectedIndex = 0 Then 'Active
                arrCases = TLCase.GetCases(False, "")
            ElseIf Me.RadioGroupInclude.SelectedIndex = 1 Then 'Inactive
                Dim arrAllCases As ArrayList = TLCase.GetCases(True, "")
                For Each currentCase As BranoBexDB.TLCase In arrAllCases
                    If currentCase.active = False Then arrCases.Add(currentCase)
                Next
            ElseIf Me.RadioGroupInclude.SelectedIndex = 2 Then 'All
                arrCases = TLCase.GetCases(True, "")
            ElseIf Me.RadioGroupInclude.SelectedIndex = 3 Then 'Selected Cases Only
                arrCases = CType(Me.Tag, ArrayList)
            End If
            ' Replaces the empty report created above with the one that is built and rendered.
            myReport = Me.PrepareCasesReport(arrCases)
            Using myReport
                ' The preview control shows the report's own PrintingSystem. The inner Using
                ' disposes the report after the preview closes.
                printPreviewDialog.MyPrintControl.PrintingSystem = myReport.PrintingSystem
                printPreviewDialog.ShowDialog()
            End Using
        End Using
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Selects cases in the same way as the preview handler, except that any index other than 0, 1
    ''' or 3 falls through to the full list.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        Dim myReport As New XtraReport
        Dim arrCases As New ArrayList
        If Me.RadioGroupInclude.SelectedIndex = 0 Then 'Active
            arrCases = TLCase.GetCases(False, "")
        ElseIf Me.RadioGroupInclude.SelectedIndex = 1 Then 'Inactive
            Dim arrAllCases As ArrayList = TLCase.GetCases(True, "")
            For Each currentCase As BranoBexDB.TLCase In arrAllCases
                If currentCase.active = False Then arrCases.Add(currentCase)
            Next
        ElseIf Me.RadioGroupInclude.SelectedIndex = 3 Then 'Selected Cases Only
            arrCases = CType(Me.Tag, ArrayList)
        Else
            arrCases = TLCase.GetCases(True, "")
        End If
        myReport = Me.PrepareCasesReport(arrCases)
        Using myReport
            ' PrintDialog lets the user pick a printer before the rendered pages are sent, and the
            ' tool is disposed before the report.
            Using PrintTool As ReportPrintTool = New ReportPrintTool(myReport)
                PrintTool.PrintDialog()
            End Using
        End Using
    End Sub

    Private Sub dlgPrintCases_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Resolves the help file against the program path saved in settings.
        Me.myHelpProvider.HelpNamespace = IO.Path.Combine(My.Settings.ProgramPath, "TurboLaw.chm")
    End Sub
End Class
