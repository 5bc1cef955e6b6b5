Imports DevExpress.XtraReports.UI

''' <summary>
''' A personal injury case (MA): the case, then its people.
''' </summary>
Public Class PICaseReport
    Inherits FieldListReport

    Friend WithEvents PartiesSubReport As XRSubreport

    Public Sub New()
        MyBase.New("Case Details", FieldListReport.CaseFields)
        Me.PartiesSubReport = Me.AddSubreport()
    End Sub
End Class

''' <summary>
''' The people of a personal injury case (PersonalInjury.MA.Person).
''' </summary>
Public Class PIPartyReport
    Inherits FieldListReport

    Public Sub New()
        MyBase.New("Parties", {
            "Role:", "pType",
            "Name:", "fml",
            "Address:", "AddressString",
            "Date of Birth:", "dob",
            "Phone:", "phone",
            "Email:", "email",
            "SSN:", "ssn",
            "Date of Accident:", "doa",
            "Date of Admission:", "doh",
            "Date of Disability:", "ddb",
            "Date of Examination:", "doe",
            "Date of Death:", "dod"})
    End Sub
End Class
