Imports DevExpress.XtraReports.UI

''' <summary>
''' A criminal case (MA): the case, then its plaintiffs, witnesses and defendants.
''' </summary>
Public Class CriminalCaseReport
    Inherits FieldListReport

    ''' <summary>
    ''' Each subreport field is set in the constructor from the value AddSubreport returns.
    ''' WithEvents lets handlers declared with Handles attach to these fields.
    ''' </summary>
    Friend WithEvents PlaintiffSubReport As XRSubreport
    Friend WithEvents WitnessSubReport As XRSubreport
    Friend WithEvents DefendantSubReport As XRSubreport

    ''' <summary>
    ''' The case section reuses the shared CaseFields list unchanged. The three AddSubreport calls
    ''' follow in the order plaintiffs, witnesses, defendants, and each result is stored in its own
    ''' field.
    ''' </summary>
    Public Sub New()
        MyBase.New("Case Details", FieldListReport.CaseFields)
        Me.PlaintiffSubReport = Me.AddSubreport()
        Me.WitnessSubReport = Me.AddSubreport()
        Me.DefendantSubReport = Me.AddSubreport()
    End Sub
End Class

''' <summary>
''' The plaintiffs of a criminal case (Criminal.MA.Person).
''' </summary>
Public Class CriminalPlaintiffReport
    Inherits FieldListReport

    ''' <summary>
    ''' The base constructor takes a flat array that alternates caption and member name, so each
    ''' caption must be directly followed by its member. Here 10 entries give 5 pairs. The witness
    ''' list is an identical copy, so a change made here does not carry over to it.
    ''' </summary>
    Public Sub New()
        MyBase.New("Plaintiffs", {
            "Name:", "nameFML",
            "Address:", "AddressString",
            "Home Phone:", "homePhone",
            "Work Phone:", "workPhone",
            "Cell Phone:", "cellPhone"})
    End Sub
End Class

''' <summary>
''' The witnesses of a criminal case (Criminal.MA.Person).
''' </summary>
Public Class CriminalWitnessReport
    Inherits FieldListReport

    Public Sub New()
        MyBase.New("Witnesses", {
            "Name:", "nameFML",
            "Address:", "AddressString",
            "Home Phone:", "homePhone",
            "Work Phone:", "workPhone",
            "Cell Phone:", "cellPhone"})
    End Sub
End Class

''' <summary>
''' The defendants of a criminal case (Criminal.MA.Person), followed by the defendant's children.
''' </summary>
Public Class CriminalDefendantReport
    Inherits FieldListReport

    Friend WithEvents ChildrenDetailReport As DetailReportBand

    ''' <summary>
    ''' These are 24 caption-member pairs, 48 entries in all. An odd count would shift every later
    ''' caption onto the wrong member.
    ''' </summary>
    Public Sub New()
        MyBase.New("Defendants", {
            "Role:", "pType",
            "Name:", "nameFML",
            "Maiden Name:", "maidenName",
            "Address:", "AddressString",
            "County:", "county",
            "Date of Birth:", "dob",
            "Place of Birth:", "pob",
            "SSN:", "ssn",
            "Driver's License:", "DLNumber",
            "License State:", "DLState",
            "Home Phone:", "homePhone",
            "Work Phone:", "workPhone",
            "Cell Phone:", "cellPhone",
            "Marital Status:", "maritalStatus",
            "Citizenship:", "citizenship",
            "Employment:", "employment",
            "Race:", "race",
            "Height:", "height",
            "Weight:", "weight",
            "Hair:", "hair",
            "Eyes:", "eyes",
            "Complexion:", "complexion",
            "Marks:", "features_marks",
            "Probation Officer:", "probation_officer"})
        ' The children band uses the same alternating caption-member pattern as the other lists.
        ' It is kept in a field, and the Bands.Add call below is what places it among this
        ' report's bands.
        Me.ChildrenDetailReport = FieldListReport.DetailReport("Children", {
            "Name:", "nameFML",
            "Date of Birth:", "dob",
            "School:", "school",
            "Grade:", "grade"})
        Me.Bands.Add(Me.ChildrenDetailReport)
    End Sub
End Class
