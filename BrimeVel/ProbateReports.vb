Imports DevExpress.XtraReports.UI

''' <summary>
''' A probate case (MA, RI): the case, then its people.
''' </summary>
Public Class ProbateCaseReport
    Inherits FieldListReport

    Friend WithEvents PartiesSubReport As XRSubreport

    Public Sub New()
        MyBase.New("Case Details", FieldListReport.CaseFields)
        Me.PartiesSubReport = Me.AddSubreport()
    End Sub
End Class

''' <summary>
''' The people of a probate case (Probate.Common.Person).
''' </summary>
Public Class ProbatePartiesReport
    Inherits FieldListReport

    Public Sub New()
        MyBase.New("Parties", {
            "Role:", "pType",
            "Name:", "fml",
            "Also Known As:", "alias1",
            "Relationship:", "relationship",
            "Address:", "AddressString",
            "County:", "county",
            "Domicile:", "DomAddressString",
            "Date of Birth:", "dob",
            "Date of Death:", "dod",
            "Phone:", "phone",
            "Email:", "email"})
    End Sub
End Class
