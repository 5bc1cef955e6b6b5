Imports DevExpress.XtraReports.UI

''' <summary>
''' A workers' compensation case (MA): the case, then one detail band for each of its records. The
''' caller sets each band's DataSource to a one-item list of that record.
''' </summary>
Partial Public Class WCCaseReport

    ''' <summary>
    ''' Each detail band below is built in New from a caption and a flat array whose items alternate
    ''' a caption with the data member it shows.
    ''' </summary>
    Friend WithEvents DIADetail As DetailReportBand
    Friend WithEvents EmployeeDetail As DetailReportBand
    Friend WithEvents EmployerDetail As DetailReportBand
    Friend WithEvents InjuryDetail As DetailReportBand
    Friend WithEvents InsurerDetail As DetailReportBand
    Friend WithEvents ThirdPartyDetail As DetailReportBand
    Friend WithEvents ThirdPartyInsurerDetail As DetailReportBand
    Friend WithEvents VRDetail As DetailReportBand
    Friend WithEvents PageFooter As PageFooterBand

    ''' <summary>
    ''' Builds every band in code, so the report has no data until the caller gives each detail band
    ''' its DataSource after construction.
    ''' </summary>
    Public Sub New()
        ' Report-wide default font; the Medical Treatment title below sets its own 14-point bold
        ' font instead.
        Me.Font = New System.Drawing.Font("Arial", 10.0!)
        ' Case fields are added before any detail band, so they come first in Bands.
        Me.Bands.AddRange(FieldListReport.FieldBands("Case Details", FieldListReport.CaseFields))
        ' Gives the expression a Yes/No text of the active flag: a case with active True shows
        ' 'Yes', and one with active False shows 'No'.
        Me.CalculatedFields.Add(New CalculatedField With {.Name = "OpenCase", .Expression = "Iif([active],'Yes','No')"})

        ' Captions and member names pair up by position, so an odd-length array would leave its
        ' last caption without a field.
        Me.DIADetail = FieldListReport.DetailReport("Department of Industrial Accidents", {
            "DIA Number:", "num",
            "Subsequent Number:", "numSub",
            "Region:", "region"})
        Me.EmployeeDetail = FieldListReport.DetailReport("Employee", {
            "Name:", "nameFML",
            "Address:", "AddressString",
            "Date of Birth:", "dob",
            "SSN:", "ssn",
            "Phone:", "phone",
            "Marital Status:", "maritalStatus",
            "Dependents:", "dependentsNo",
            "Job Title:", "title",
            "Date of Hire:", "hireDate",
            "Average Weekly Wage:", "aww",
            "Attorney:", "aFullName",
            "Attorney's Firm:", "aFirm"})
        Me.EmployerDetail = FieldListReport.DetailReport("Employer", {
            "Name:", "name",
            "Address:", "AddressString",
            "Phone:", "phone",
            "Tax ID:", "taxID",
            "Industry Code:", "industryCode",
            "Type of Business:", "businessType",
            "Self-Insured:", "selfInsured",
            "Self-Insurer No.:", "siNum",
            "Attorney:", "aFullName"})
        ' Both witness rows share the caption "Witness:" but bind to different members, witness1
        ' and witness2.
        Me.InjuryDetail = FieldListReport.DetailReport("Injury", {
            "Date of Injury:", "occurrenceDate",
            "Date Reported:", "reportedDate",
            "Source:", "source",
            "Parts of Body:", "parts",
            "First Day of Incapacity:", "incapacityDay1",
            "Fifth Day of Incapacity:", "incapacityDay5",
            "Date Returned to Work:", "returnedDate",
            "Date of Death:", "deathDate",
            "Witness:", "witness1",
            "Witness:", "witness2"})
        ' Claims representative members carry a CR prefix to keep them apart from the insurer's
        ' own name, address and phone.
        Me.InsurerDetail = FieldListReport.DetailReport("Insurer", {
            "Name:", "name",
            "Address:", "AddressString",
            "Phone:", "phone",
            "Policy No.:", "policyNo",
            "Case File No.:", "caseFileNo",
            "Claims Representative:", "CRname",
            "Representative's Address:", "CRAddressString",
            "Representative's Phone:", "CRphone",
            "Attorney:", "aFullName"})
        Me.ThirdPartyDetail = FieldListReport.DetailReport("Third Party", {
            "Name:", "name",
            "Address:", "AddressString",
            "Phone:", "phone",
            "Status:", "status",
            "Attorney:", "aFullName"})
        Me.ThirdPartyInsurerDetail = FieldListReport.DetailReport("Third Party Insurer", {
            "Name:", "name",
            "Address:", "AddressString",
            "Phone:", "phone",
            "Policy No.:", "pNum",
            "Case File No.:", "cfNum",
            "Claims Representative:", "CRname",
            "Representative's Phone:", "CRphone"})
        Me.VRDetail = FieldListReport.DetailReport("Vocational Rehabilitation", {
            "Name:", "name",
            "Address:", "AddressString",
            "Phone:", "phone",
            "Counselor:", "counselor",
            "Specialist:", "specialist",
            "Referral Date:", "referralDate",
            "Goal:", "goal",
            "DOT Code:", "dotCode"})

        'Medical treatment, with the band and labels declared in WCCaseReport.Designer.vb
        Me.MTDetail = New DetailReportBand
        ' The header is 40 high so the 30-high title label fits with room beneath its bottom
        ' border.
        Me.GroupHeader8 = New GroupHeaderBand With {.HeightF = 40.0!}
        ' The 90-high detail holds four rows placed 20 apart, at tops 0, 20, 40 and 60.
        Me.Detail9 = New DetailBand With {.HeightF = 90.0!}
        ' Title spans the full 650 width, the same width the caption and value columns share
        ' below.
        Me.XrLabel179 = FieldListReport.NewLabel("Medical Treatment", 0, 0, 650.0!)
        Me.XrLabel179.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold)
        ' Resizes the label after NewLabel so the larger font has a 30-high box.
        Me.XrLabel179.SizeF = New System.Drawing.SizeF(650.0!, 30.0!)
        Me.XrLabel179.Borders = DevExpress.XtraPrinting.BorderSide.Bottom
        Me.GroupHeader8.Controls.Add(Me.XrLabel179)
        ' Captions sit at x 0 with width 180 and values at x 180 with width 470, so each row fills
        ' 180 + 470 = 650.
        Me.XrLabel180 = FieldListReport.NewLabel("Facility:", 0, 0, 180.0!)
        Me.XrLabel181 = FieldListReport.NewLabel("", 180.0!, 0, 470.0!)
        ' The binding is given no data source of its own, so "name" is read from whatever data the
        ' band that holds it is given.
        Me.XrLabel181.DataBindings.Add(New XRBinding("Text", Nothing, "name"))
        Me.XrLabel182 = FieldListReport.NewLabel("Facility Address:", 0, 20.0!, 180.0!)
        Me.XrLabel183 = FieldListReport.NewLabel("", 180.0!, 20.0!, 470.0!)
        Me.XrLabel183.DataBindings.Add(New XRBinding("Text", Nothing, "AddressString"))
        Me.XrLabel184 = FieldListReport.NewLabel("Physician:", 0, 40.0!, 180.0!)
        Me.XrLabel185 = FieldListReport.NewLabel("", 180.0!, 40.0!, 470.0!)
        Me.XrLabel185.DataBindings.Add(New XRBinding("Text", Nothing, "Pname"))
        Me.XrLabel186 = FieldListReport.NewLabel("Physician Address:", 0, 60.0!, 180.0!)
        Me.XrLabel187 = FieldListReport.NewLabel("", 180.0!, 60.0!, 470.0!)
        Me.XrLabel187.DataBindings.Add(New XRBinding("Text", Nothing, "PAddressString"))
        Me.Detail9.Controls.AddRange(New XRControl() {Me.XrLabel180, Me.XrLabel181, Me.XrLabel182, Me.XrLabel183, Me.XrLabel184, Me.XrLabel185, Me.XrLabel186, Me.XrLabel187})
        ' The header goes in before the detail so the title prints above the facility and
        ' physician rows.
        Me.MTDetail.Bands.AddRange(New Band() {Me.GroupHeader8, Me.Detail9})

        Me.PageFooter = New PageFooterBand With {.HeightF = 30.0!}
        ' {0} is the current page and {1} the page total, so the third of five pages reads "Page 3
        ' of 5".
        Me.PageFooter.Controls.Add(New XRPageInfo With {.Format = "Page {0} of {1}", .SizeF = New System.Drawing.SizeF(650.0!, 23.0!), .TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter})
        ' Bands are added in this order, with MTDetail between InsurerDetail and ThirdPartyDetail
        ' and the page footer last.
        Me.Bands.AddRange(New Band() {Me.DIADetail, Me.EmployeeDetail, Me.EmployerDetail, Me.InjuryDetail, Me.InsurerDetail, Me.MTDetail, Me.ThirdPartyDetail, Me.ThirdPartyInsurerDetail, Me.VRDetail, Me.PageFooter})
    End Sub
End Class
