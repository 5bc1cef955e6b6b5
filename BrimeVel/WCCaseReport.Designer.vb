Partial Class WCCaseReport
    Inherits DevExpress.XtraReports.UI.XtraReport

    Friend WithEvents XrLabel171 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents MTDetail As DevExpress.XtraReports.UI.DetailReportBand
    Friend WithEvents Detail9 As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents XrLabel189 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel188 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel187 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel186 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel185 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel184 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel183 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel182 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel181 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel180 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents GroupHeader8 As DevExpress.XtraReports.UI.GroupHeaderBand
    Friend WithEvents XrLabel179 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents BindingSource10 As System.Windows.Forms.BindingSource
    Friend WithEvents XrLabel193 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel192 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel191 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel190 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel194 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel195 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel196 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel197 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel198 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel199 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel201 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel202 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel203 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel200 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel204 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel205 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel206 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel207 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel208 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel209 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel210 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel211 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel212 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel213 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel214 As DevExpress.XtraReports.UI.XRLabel
End Class
