Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI

''' <summary>
''' The base of the case detail reports: a title printed once, then for each record of DataSource one
''' line per field, a caption and the record's member of that name. Fields are given as pairs
''' {caption, member}; a member may carry a format after a bar, e.g. "cCreationDate|{0:d}". A case
''' report adds its subreports below its fields with AddSubreport.
''' </summary>
Public Class FieldListReport
    Inherits XtraReport

    Private Const PageWidth As Single = 650.0!
    Private Const RowHeight As Single = 20.0!
    Private Const CaptionWidth As Single = 180.0!

    ''' <summary>
    ''' The fields every case report starts with (the report is bound to a one-item list of TLCase).
    ''' </summary>
    Public Shared ReadOnly CaseFields As String() = {
        "Case Name:", "caseName",
        "State:", "stateFull",
        "Area of Practice:", "aop",
        "Date Opened:", "cCreationDate|{0:d}",
        "Open Case:", "OpenCase",
        "Date Closed:", "close_date",
        "Docket No.:", "docketNo",
        "County:", "county",
        "Division:", "division",
        "Client's Position:", "clientPosition"}

    Friend WithEvents ReportFooter As ReportFooterBand
    Friend WithEvents PageFooter As PageFooterBand

    Public Sub New(ByVal title As String, ByVal fields As String())
        Me.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.ReportFooter = New ReportFooterBand With {.HeightF = 0}
        Me.PageFooter = New PageFooterBand With {.HeightF = 30.0!}
        Me.PageFooter.Controls.Add(New XRPageInfo With {.Format = "Page {0} of {1}", .SizeF = New SizeF(PageWidth, 23.0!), .TextAlignment = TextAlignment.MiddleCenter})
        Me.Bands.AddRange(FieldBands(title, fields))
        Me.Bands.AddRange(New Band() {Me.ReportFooter, Me.PageFooter})
        Me.CalculatedFields.Add(New CalculatedField With {.Name = "OpenCase", .Expression = "Iif([active],'Yes','No')"})
    End Sub

    ''' <summary>
    ''' Adds a subreport below the fields and the subreports already added; the caller sets its
    ''' ReportSource.
    ''' </summary>
    Protected Function AddSubreport() As XRSubreport
        Dim subreport As New XRSubreport With {.LocationFloat = New DevExpress.Utils.PointFloat(0, Me.ReportFooter.HeightF), .SizeF = New SizeF(PageWidth, RowHeight)}
        Me.ReportFooter.Controls.Add(subreport)
        Me.ReportFooter.HeightF += RowHeight + 10.0!
        Return subreport
    End Function

    ''' <summary>
    ''' A band printed after each record, over its own DataSource (set by the caller), with its own
    ''' title and fields.
    ''' </summary>
    Friend Shared Function DetailReport(ByVal title As String, ByVal fields As String()) As DetailReportBand
        Dim detailReportBand As New DetailReportBand
        detailReportBand.Bands.AddRange(FieldBands(title, fields))
        Return detailReportBand
    End Function

    ''' <summary>
    ''' A report header with the title and a detail band with the fields.
    ''' </summary>
    Friend Shared Function FieldBands(ByVal title As String, ByVal fields As String()) As Band()
        Dim header As New ReportHeaderBand With {.HeightF = 40.0!}
        Dim titleLabel As XRLabel = NewLabel(title, 0, 0, PageWidth)
        titleLabel.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold)
        titleLabel.SizeF = New SizeF(PageWidth, 30.0!)
        titleLabel.Borders = BorderSide.Bottom
        header.Controls.Add(titleLabel)
        Dim detail As New DetailBand
        AddFields(detail, fields, 0)
        Return New Band() {header, detail}
    End Function

    ''' <summary>
    ''' Adds a caption label and a bound value label for each field pair, one row each from top on.
    ''' </summary>
    Friend Shared Sub AddFields(ByVal band As Band, ByVal fields As String(), ByVal top As Single)
        For i As Integer = 0 To fields.Length - 2 Step 2
            Dim y As Single = top + (i \ 2) * RowHeight
            Dim member As String() = fields(i + 1).Split("|"c)
            Dim value As XRLabel = NewLabel("", CaptionWidth, y, PageWidth - CaptionWidth)
            If member.Length > 1 Then
                value.DataBindings.Add(New XRBinding("Text", Nothing, member(0), member(1)))
            Else
                value.DataBindings.Add(New XRBinding("Text", Nothing, member(0)))
            End If
            band.Controls.AddRange(New XRControl() {NewLabel(fields(i), 0, y, CaptionWidth), value})
        Next
        band.HeightF = top + (fields.Length \ 2) * RowHeight + 10.0!
    End Sub

    Friend Shared Function NewLabel(ByVal text As String, ByVal x As Single, ByVal y As Single, ByVal width As Single) As XRLabel
        Return New XRLabel With {.Text = text, .LocationFloat = New DevExpress.Utils.PointFloat(x, y), .SizeF = New SizeF(width, RowHeight), .Padding = New PaddingInfo(2, 2, 0, 0, 100.0!)}
    End Function
End Class
