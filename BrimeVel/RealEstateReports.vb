Imports DevExpress.XtraReports.UI

''' <summary>
''' A real estate case (MA): the case, then its deed, property, mortgages and parties.
''' </summary>
Public Class RealEstateCaseReport
    Inherits FieldListReport

    Friend WithEvents DeedSubReport As XRSubreport
    Friend WithEvents PropertySubReport As XRSubreport
    Friend WithEvents MortgageSubReport As XRSubreport
    Friend WithEvents PartiesSubReport As XRSubreport

    Public Sub New()
        MyBase.New("Case Details", FieldListReport.CaseFields)
        Me.DeedSubReport = Me.AddSubreport()
        Me.PropertySubReport = Me.AddSubreport()
        Me.MortgageSubReport = Me.AddSubreport()
        Me.PartiesSubReport = Me.AddSubreport()
    End Sub
End Class

''' <summary>
''' The purchase and sale terms of a real estate case (RealEstate.Common.Deed).
''' </summary>
Public Class RealEstateDeedReport
    Inherits FieldListReport

    Public Sub New()
        MyBase.New("Deed", {
            "Purchase Price:", "purchase_price",
            "Deposit:", "deposit",
            "Additional Deposit:", "additional_deposit",
            "Cash Equity:", "cash_equity",
            "Delivery Date:", "delivery_date",
            "Delivery Time:", "delivery_time",
            "Recording Place:", "recordation_locus",
            "Security Instrument Date:", "security_instrument_date"})
    End Sub
End Class

''' <summary>
''' The property of a real estate case (RealEstate.Common.PropertyInfo).
''' </summary>
Public Class RealEstatePropertyReport
    Inherits FieldListReport

    Public Sub New()
        MyBase.New("Property", {
            "Name:", "name",
            "Address:", "AddressString",
            "Unit:", "unitNum",
            "County:", "county",
            "Description:", "description",
            "Title Book:", "titleBook",
            "Title Page:", "titlePage",
            "Registry Book:", "regBook",
            "Registry Page:", "regPage",
            "Certificate:", "regCert",
            "Encumbrances:", "encumbrances",
            "Closing Date:", "closingDate"})
    End Sub
End Class

''' <summary>
''' The mortgages and other money of a real estate case (RealEstate.Common.Money).
''' </summary>
Public Class RealEstateMortgageReport
    Inherits FieldListReport

    Public Sub New()
        MyBase.New("Mortgages", {
            "Type:", "reType",
            "Holder:", "holder_name",
            "Holder Address:", "AddressString",
            "Loan Amount:", "loan_amount",
            "Interest Rate:", "interest_rate",
            "Term:", "term",
            "Monthly Payment:", "monthly_payment",
            "Loan Date:", "loan_date"})
    End Sub
End Class

''' <summary>
''' The buyers, sellers and other people of a real estate case (RealEstate.Common.Person).
''' </summary>
Public Class RealEstatePartyReport
    Inherits FieldListReport

    Public Sub New()
        MyBase.New("Parties", {
            "Role:", "reType",
            "Name:", "fml",
            "Address:", "AddressString",
            "Phone:", "phone",
            "Email:", "email",
            "SSN:", "ssn",
            "Tax ID:", "taxID"})
    End Sub
End Class
