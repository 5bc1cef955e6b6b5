Imports DevExpress.XtraReports.UI

''' <summary>
''' A divorce or family law case (MA, NH, RI, FL): the case, then its parties and children.
''' </summary>
Public Class DivorceCaseReport
    Inherits FieldListReport

    ''' <summary>
    ''' The fields are assigned parties first, then children, from successive AddSubreport calls.
    ''' </summary>
    Friend WithEvents PartiesSubReport As XRSubreport
    Friend WithEvents ChildrenSubReport As XRSubreport

    Public Sub New()
        ' Concat returns a new sequence and leaves the shared CaseFields array as it is for other
        ' reports. ToArray turns the sequence back into the array the base constructor takes. The
        ' six marriage pairs come after the case pairs, so they follow them in the list.
        MyBase.New("Case Details", FieldListReport.CaseFields.Concat({
            "Date of Marriage:", "dateOfMarriage",
            "City of Marriage:", "cityOfMarriage",
            "State of Marriage:", "stateOfMarriageFull",
            "Last Marital Address:", "MarriedAddressString",
            "Date of Separation:", "marriedLastDate",
            "Date of Divorce:", "dateOfDivorce"}).ToArray())
        Me.PartiesSubReport = Me.AddSubreport()
        Me.ChildrenSubReport = Me.AddSubreport()
    End Sub
End Class

''' <summary>
''' The parties of a divorce case (Divorce.Common.Party).
''' </summary>
Public Class DivorcePartiesReport
    Inherits FieldListReport

    Public Sub New()
        ' These are 14 caption-member pairs, 28 entries. Captions and members must stay adjacent
        ' and in step.
        MyBase.New("Parties", {
            "Position in Case:", "positionInCase",
            "Name:", "fullName",
            "Maiden Name:", "maidenName",
            "Address:", "AddressString",
            "County:", "county",
            "Date of Birth:", "dob",
            "Place of Birth:", "pob",
            "Gender:", "GenderString",
            "SSN:", "ssn",
            "Phone:", "phone",
            "Email:", "email",
            "Employer:", "employerName",
            "Employer Address:", "EmployerAddressString",
            "Employer Phone:", "employerPhone"})
    End Sub
End Class

''' <summary>
''' The children of a divorce case (Divorce.Common.Child).
''' </summary>
Public Class DivorceChildrenReport
    Inherits FieldListReport

    Public Sub New()
        ' These are 7 caption-member pairs, 14 entries. Age and the gender text are read from the
        ' child's own members, not computed here.
        MyBase.New("Children", {
            "Name:", "fullName",
            "Date of Birth:", "dob",
            "Age:", "age",
            "Gender:", "GenderString",
            "Place of Birth:", "PlaceOfBirthAddressString",
            "SSN:", "ssn",
            "Address:", "AddressString"})
    End Sub
End Class
