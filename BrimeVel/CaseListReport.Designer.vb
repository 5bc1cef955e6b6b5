<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CaseListReport
    Inherits DevExpress.XtraReports.UI.XtraReport

    'Required by the Report Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Report Designer
    'It can be modified using the Report Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Report Designer
    'It can be modified using the Report Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim XrSummary1 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.XrLabel8 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrClosedDate = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel6 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrOpenCase = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrCaseDate = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrCaseAttorney = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrCaseAOP = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrCaseState = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel4 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel3 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrCaseName = New DevExpress.XtraReports.UI.XRLabel()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.ReportHeader = New DevExpress.XtraReports.UI.ReportHeaderBand()
        Me.XrLabel5 = New DevExpress.XtraReports.UI.XRLabel()
        Me.PageFooter = New DevExpress.XtraReports.UI.PageFooterBand()
        Me.XrPageInfo1 = New DevExpress.XtraReports.UI.XRPageInfo()
        Me.GroupHeader1 = New DevExpress.XtraReports.UI.GroupHeaderBand()
        Me.XrGroupHeading = New DevExpress.XtraReports.UI.XRLabel()
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.OpenCase = New DevExpress.XtraReports.UI.CalculatedField()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel8, Me.XrClosedDate, Me.XrLabel6, Me.XrOpenCase, Me.XrCaseDate, Me.XrCaseAttorney, Me.XrCaseAOP, Me.XrCaseState, Me.XrLabel4, Me.XrLabel3, Me.XrLabel2, Me.XrLabel1, Me.XrCaseName})
        Me.Detail.HeightF = 173.9583!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel8
        '
        Me.XrLabel8.LocationFloat = New DevExpress.Utils.PointFloat(50.0!, 138.0!)
        Me.XrLabel8.Name = "XrLabel8"
        Me.XrLabel8.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel8.SizeF = New System.Drawing.SizeF(125.0!, 23.0!)
        Me.XrLabel8.Text = "Date Closed:"
        '
        'XrClosedDate
        '
        Me.XrClosedDate.LocationFloat = New DevExpress.Utils.PointFloat(175.0!, 138.0!)
        Me.XrClosedDate.Name = "XrClosedDate"
        Me.XrClosedDate.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrClosedDate.SizeF = New System.Drawing.SizeF(226.0417!, 23.0!)
        Me.XrClosedDate.Text = "XrClosedDate"
        '
        'XrLabel6
        '
        Me.XrLabel6.LocationFloat = New DevExpress.Utils.PointFloat(50.0!, 115.0!)
        Me.XrLabel6.Name = "XrLabel6"
        Me.XrLabel6.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel6.SizeF = New System.Drawing.SizeF(125.0!, 23.0!)
        Me.XrLabel6.Text = "Open Case:"
        '
        'XrOpenCase
        '
        Me.XrOpenCase.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "OpenCase")})
        Me.XrOpenCase.LocationFloat = New DevExpress.Utils.PointFloat(175.0!, 115.0!)
        Me.XrOpenCase.Name = "XrOpenCase"
        Me.XrOpenCase.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrOpenCase.SizeF = New System.Drawing.SizeF(226.0417!, 23.0!)
        Me.XrOpenCase.Text = "XrOpenCase"
        '
        'XrCaseDate
        '
        Me.XrCaseDate.LocationFloat = New DevExpress.Utils.PointFloat(175.0!, 92.00001!)
        Me.XrCaseDate.Name = "XrCaseDate"
        Me.XrCaseDate.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrCaseDate.SizeF = New System.Drawing.SizeF(226.0417!, 23.0!)
        Me.XrCaseDate.Text = "XrCaseDate"
        '
        'XrCaseAttorney
        '
        Me.XrCaseAttorney.LocationFloat = New DevExpress.Utils.PointFloat(175.0!, 68.99999!)
        Me.XrCaseAttorney.Name = "XrCaseAttorney"
        Me.XrCaseAttorney.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrCaseAttorney.SizeF = New System.Drawing.SizeF(226.0417!, 23.0!)
        XrSummary1.Func = DevExpress.XtraReports.UI.SummaryFunc.Custom
        Me.XrCaseAttorney.Summary = XrSummary1
        Me.XrCaseAttorney.Text = "XrCaseAttorney"
        '
        'XrCaseAOP
        '
        Me.XrCaseAOP.LocationFloat = New DevExpress.Utils.PointFloat(175.0!, 45.99997!)
        Me.XrCaseAOP.Name = "XrCaseAOP"
        Me.XrCaseAOP.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrCaseAOP.SizeF = New System.Drawing.SizeF(226.0417!, 23.0!)
        Me.XrCaseAOP.Text = "XrCaseAOP"
        '
        'XrCaseState
        '
        Me.XrCaseState.LocationFloat = New DevExpress.Utils.PointFloat(175.0!, 22.99999!)
        Me.XrCaseState.Name = "XrCaseState"
        Me.XrCaseState.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrCaseState.SizeF = New System.Drawing.SizeF(226.0417!, 23.0!)
        Me.XrCaseState.Text = "XrCaseState"
        '
        'XrLabel4
        '
        Me.XrLabel4.LocationFloat = New DevExpress.Utils.PointFloat(50.0!, 92.00001!)
        Me.XrLabel4.Name = "XrLabel4"
        Me.XrLabel4.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel4.SizeF = New System.Drawing.SizeF(125.0!, 23.0!)
        Me.XrLabel4.Text = "Case Date:"
        '
        'XrLabel3
        '
        Me.XrLabel3.LocationFloat = New DevExpress.Utils.PointFloat(50.0!, 68.99999!)
        Me.XrLabel3.Name = "XrLabel3"
        Me.XrLabel3.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel3.SizeF = New System.Drawing.SizeF(125.0!, 23.0!)
        Me.XrLabel3.Text = "Attorney:"
        '
        'XrLabel2
        '
        Me.XrLabel2.LocationFloat = New DevExpress.Utils.PointFloat(50.0!, 45.99997!)
        Me.XrLabel2.Name = "XrLabel2"
        Me.XrLabel2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel2.SizeF = New System.Drawing.SizeF(125.0!, 23.0!)
        Me.XrLabel2.Text = "Area of Practice:"
        '
        'XrLabel1
        '
        Me.XrLabel1.LocationFloat = New DevExpress.Utils.PointFloat(50.0!, 22.99999!)
        Me.XrLabel1.Name = "XrLabel1"
        Me.XrLabel1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel1.SizeF = New System.Drawing.SizeF(125.0!, 23.0!)
        Me.XrLabel1.Text = "State:"
        '
        'XrCaseName
        '
        Me.XrCaseName.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.XrCaseName.Name = "XrCaseName"
        Me.XrCaseName.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrCaseName.SizeF = New System.Drawing.SizeF(401.0417!, 23.0!)
        Me.XrCaseName.Text = "XrCaseName"
        '
        'TopMargin
        '
        Me.TopMargin.Name = "TopMargin"
        Me.TopMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.TopMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'BottomMargin
        '
        Me.BottomMargin.Name = "BottomMargin"
        Me.BottomMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.BottomMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel5})
        Me.ReportHeader.HeightF = 38.54167!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'XrLabel5
        '
        Me.XrLabel5.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XrLabel5.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.XrLabel5.Name = "XrLabel5"
        Me.XrLabel5.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel5.SizeF = New System.Drawing.SizeF(650.0!, 32.375!)
        Me.XrLabel5.StylePriority.UseFont = False
        Me.XrLabel5.Text = "Cases"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrPageInfo1})
        Me.PageFooter.HeightF = 31.29171!
        Me.PageFooter.Name = "PageFooter"
        '
        'XrPageInfo1
        '
        Me.XrPageInfo1.Format = "Page {0} of {1}"
        Me.XrPageInfo1.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.XrPageInfo1.Name = "XrPageInfo1"
        Me.XrPageInfo1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrPageInfo1.SizeF = New System.Drawing.SizeF(650.0!, 23.0!)
        Me.XrPageInfo1.StylePriority.UseTextAlignment = False
        Me.XrPageInfo1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.GroupHeader1.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrGroupHeading})
        Me.GroupHeader1.HeightF = 27.08333!
        Me.GroupHeader1.Name = "GroupHeader1"
        Me.GroupHeader1.StylePriority.UseBorders = False
        '
        'XrGroupHeading
        '
        Me.XrGroupHeading.Borders = DevExpress.XtraPrinting.BorderSide.Bottom
        Me.XrGroupHeading.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XrGroupHeading.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.XrGroupHeading.Name = "XrGroupHeading"
        Me.XrGroupHeading.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrGroupHeading.SizeF = New System.Drawing.SizeF(650.0!, 23.0!)
        Me.XrGroupHeading.StylePriority.UseBorders = False
        Me.XrGroupHeading.StylePriority.UseFont = False
        Me.XrGroupHeading.Text = "XrGroupHeading"
        '
        'BindingSource1
        '
        Me.BindingSource1.DataSource = GetType(BranoBexDB.TLCase)
        '
        'OpenCase
        '
        Me.OpenCase.Expression = "Iif([active],'Yes','No' )"
        Me.OpenCase.Name = "OpenCase"
        '
        'CaseListReport
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin, Me.ReportHeader, Me.PageFooter, Me.GroupHeader1})
        Me.CalculatedFields.AddRange(New DevExpress.XtraReports.UI.CalculatedField() {Me.OpenCase})
        Me.DataSource = Me.BindingSource1
        Me.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Version = "13.2"
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents ReportHeader As DevExpress.XtraReports.UI.ReportHeaderBand
    Friend WithEvents PageFooter As DevExpress.XtraReports.UI.PageFooterBand
    Friend WithEvents GroupHeader1 As DevExpress.XtraReports.UI.GroupHeaderBand
    Friend WithEvents XrCaseDate As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrCaseAttorney As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrCaseAOP As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrCaseState As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrCaseName As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrGroupHeading As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel5 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrPageInfo1 As DevExpress.XtraReports.UI.XRPageInfo
    Friend WithEvents XrLabel8 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrClosedDate As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel6 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrOpenCase As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents OpenCase As DevExpress.XtraReports.UI.CalculatedField
End Class
