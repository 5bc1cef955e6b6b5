Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI

''' <summary>
''' The document list of Search Documents: one line per Document or UserTemplate of DataSource, in
''' the order given, under the title and column headings repeated on each page.
''' </summary>
Public Class DocListReport
    Inherits XtraReport

    Friend WithEvents PageHeader As PageHeaderBand
    Friend WithEvents Detail As DetailBand
    Friend WithEvents PageFooter As PageFooterBand

    ''' <summary>
    ''' Column heading, member and width of each column, left to right.
    ''' </summary>
    Private Shared ReadOnly Columns As Object(,) = {
        {"Document", "documentFileName", 280.0!},
        {"Form Type", "formType", 120.0!},
        {"State", "state", 50.0!},
        {"Area of Practice", "aop", 200.0!}}

    Public Sub New()
        Me.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.PageHeader = New PageHeaderBand With {.HeightF = 65.0!}
        Dim title As XRLabel = FieldListReport.NewLabel("Documents", 0, 0, 650.0!)
        title.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold)
        title.SizeF = New SizeF(650.0!, 30.0!)
        Me.PageHeader.Controls.Add(title)
        Me.Detail = New DetailBand With {.HeightF = 20.0!}
        Dim x As Single = 0
        For i As Integer = 0 To Columns.GetLength(0) - 1
            Dim heading As XRLabel = FieldListReport.NewLabel(CStr(Columns(i, 0)), x, 40.0!, CSng(Columns(i, 2)))
            heading.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
            heading.Borders = BorderSide.Bottom
            Me.PageHeader.Controls.Add(heading)
            Dim value As XRLabel = FieldListReport.NewLabel("", x, 0, CSng(Columns(i, 2)))
            value.DataBindings.Add(New XRBinding("Text", Nothing, CStr(Columns(i, 1))))
            Me.Detail.Controls.Add(value)
            x += CSng(Columns(i, 2))
        Next
        Me.PageFooter = New PageFooterBand With {.HeightF = 30.0!}
        Me.PageFooter.Controls.Add(New XRPageInfo With {.Format = "Page {0} of {1}", .SizeF = New SizeF(650.0!, 23.0!), .TextAlignment = TextAlignment.MiddleCenter})
        Me.Bands.AddRange(New Band() {Me.PageHeader, Me.Detail, Me.PageFooter})
    End Sub
End Class
