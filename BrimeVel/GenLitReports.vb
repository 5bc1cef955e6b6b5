Imports DevExpress.XtraReports.UI

''' <summary>
''' A general litigation case (MA): the case, then its people.
''' </summary>
Public Class GenLitCaseReport
    Inherits FieldListReport

    Friend WithEvents PartiesSubReport As XRSubreport

    Public Sub New()
        MyBase.New("Case Details", FieldListReport.CaseFields)
        Me.PartiesSubReport = Me.AddSubreport()
    End Sub
End Class

''' <summary>
''' The people of a general litigation case (GenLit.MA.Person).
''' </summary>
Public Class GenLitPartyReport
    Inherits FieldListReport

    Public Sub New()
        MyBase.New("Parties", {
            "Role:", "glType",
            "Name:", "fml",
            "Address:", "AddressString",
            "County:", "county",
            "Date of Birth:", "dob",
            "Phone:", "phone",
            "SSN:", "ssn",
            "Tax ID:", "taxID"})
    End Sub
End Class
