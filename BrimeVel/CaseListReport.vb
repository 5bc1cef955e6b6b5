' Before each attorney cell prints, fills it with the full name found from the current row's
' aReference value.
Imports DevExpress.XtraReports.UI
Public Class CaseListReport

    Private Sub XrCaseAttorney_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles XrCaseAttorney.BeforePrint
        ' With no current row, the lookup is skipped and the cell keeps its existing text.
        If Me.GetCurrentRow IsNot Nothing Then
            Me.XrCaseAttorney.Text = BranoBexDB.Attorney.GetAttorney(CStr(Me.GetCurrentRow.aReference)).fullName
        End If
    End Sub


End Class
