Imports DevExpress.XtraReports.UI

''' <summary>
''' A corporate filings case (MA): the case, then the corporation and its parties.
''' </summary>
Public Class CorporateCaseReport
    Inherits FieldListReport

    Friend WithEvents CorporationSubReport As XRSubreport
    Friend WithEvents PartiesSubReport As XRSubreport

    Public Sub New()
        MyBase.New("Case Details", FieldListReport.CaseFields)
        Me.CorporationSubReport = Me.AddSubreport()
        Me.PartiesSubReport = Me.AddSubreport()
    End Sub
End Class

''' <summary>
''' The corporation of a corporate case (Corporate.MA.Corporation).
''' </summary>
Public Class CorporationReport
    Inherits FieldListReport

    Public Sub New()
        MyBase.New("Corporation", {
            "Corporate Name:", "corporateName",
            "Address:", "AddressString",
            "County:", "county",
            "Jurisdiction:", "jurisdiction",
            "Federal ID:", "federalID",
            "Description:", "description",
            "Common Stock Authorized:", "commonStockAuthorized",
            "Common Stock Issued:", "commonStockIssued",
            "Preferred Stock Authorized:", "preferredStockAuthorized",
            "Preferred Stock Issued:", "preferredStockIssued",
            "Contact:", "contactName",
            "Contact Address:", "ContactAddressString",
            "Contact Phone:", "contactPhone",
            "Contact Email:", "contactEmail"})
    End Sub
End Class

''' <summary>
''' The officers, directors and other parties of a corporate case (Corporate.MA.Party).
''' </summary>
Public Class CorporatePartyReport
    Inherits FieldListReport

    Public Sub New()
        MyBase.New("Parties", {
            "Position:", "coType",
            "Name:", "fullName",
            "Address:", "AddressString",
            "Post Office Address:", "POAddressString",
            "Term Expires:", "termExpirationDate"})
    End Sub
End Class
