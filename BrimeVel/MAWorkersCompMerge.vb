' Fills a case template from a case record and the records it references, writing either named
' document fields and checkboxes or spreadsheet cells through MergeUtils. MergeDocument and
' MergeSpreadsheet both run as BackgroundWorker work: they load the parties named by the TLCase,
' check once for cancellation, fill the court address, then fill one section per record in a fixed
' order and report progress after most sections. Party sections take a field-name prefix, so one
' record can be written under its role name and again under "Client" when clientPosition names
' that party; each party's attorney is written under a role prefix and, for the client, under RQA.
' The document path goes through DoField, which also fills numbered copies of a name that are
' found in MergeUtils.documentFields. The spreadsheet path writes each cell name once and has no
' checkboxes.
Imports DevExpress.XtraBars.Docking2010.Views
Imports BranoBexDB.WorkersComp.MA
Imports System.Text
Imports DevExpress.XtraEditors
Imports BranoBexDB.mergeSupport


''' <summary>
''' Holds no fields of its own; all shared state is in MergeUtils. Nothing here opens, saves or
''' closes a target, so that happens outside these routines. Most Fill routines come in pairs, one
''' writing through DoField and MergeUtils.FillCheckbox and one through MergeUtils.FillCell. A
''' change to one routine's field list usually needs the same change in its partner, or the two
''' outputs will expose different names.
''' </summary>
Module MAWorkersCompMerge
    ''' <summary>
    ''' Document merge, run as the body of a BackgroundWorker DoWork handler. It takes the case, the
    ''' worker it reports through, and the DoWork arguments on which it sets Cancel. The steps run
    ''' one after another, and each party's data is read once and then written by as many Fill calls
    ''' as need it.
    ''' </summary>
    Friend Sub MergeDocument(ByRef theCase As BranoBexDB.TLCase, ByRef myBackgroundWorker As System.ComponentModel.BackgroundWorker, e As System.ComponentModel.DoWorkEventArgs)
        Dim importantStopWatch As New Stopwatch
        Dim percent As Integer

        ' ReportProgress throws InvalidOperationException unless the worker has
        ' WorkerReportsProgress set, so every progress call in this method depends on that
        ' setting.
        myBackgroundWorker.ReportProgress(0)

        ' The five records that can be the client are loaded first, one lookup per reference on
        ' theCase, because each one may be written twice: in its own section and again in the
        ' clientPosition switch below. DIA, injury, medical treatment and vocational
        ' rehabilitation are loaded only at the step that uses them.
        Dim theCaseEmployee = BranoBexDB.WorkersComp.MA.Employee.GetPerson(theCase.eReference)
        Dim theCaseEmployer = BranoBexDB.WorkersComp.MA.Employer.GetPerson(theCase.rReference)
        Dim theCaseInsurer = BranoBexDB.WorkersComp.MA.Insurer.GetInsurer(theCase.cReference)
        Dim theCaseThirdParty = BranoBexDB.WorkersComp.MA.ThirdParty.GetParty(theCase.tReference)
        Dim theCaseThirdPartyInsurer = BranoBexDB.WorkersComp.MA.ThirdPartyInsurer.GetInsurer(theCase.iReference)

        importantStopWatch.Start()

        ' This is the only place where cancellation is polled. It comes after the lookups above
        ' and before anything is written, so a cancel requested once filling has begun is not seen
        ' and the merge runs to the end. Setting e.Cancel makes RunWorkerCompleted report
        ' Cancelled. CancellationPending stays False unless the worker has
        ' WorkerSupportsCancellation set.
        If myBackgroundWorker.CancellationPending Then
            e.Cancel = True
            Exit Sub
        End If

        ' The court address depends only on the case's county. This path uses the document form;
        ' the spreadsheet path calls FillMACourtAddressExcel.
        MergeUtils.FillMACourtAddress(theCase.county)
        ' The percentage stays at 0. The second argument reaches the ProgressChanged handler as
        ' e.UserState, which is how the status text gets to the caller.
        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")

        percent += 1
        ' The / operator divides as Double, and the result is rounded when it is stored in the
        ' Integer. With percent = 1 the value is 1 / 11 * 100 = 9.09, stored as 9. Nine steps
        ' increment percent in all, giving 9, 18, 27, 36, 45, 55 (from 54.55), 64, 73 and 82. The
        ' value then goes straight to 100 at the end.
        Dim perc As Integer = percent / 11 * 100
        myBackgroundWorker.ReportProgress(perc)

        Dim theCaseDIA = BranoBexDB.WorkersComp.MA.DIA.GetDIA(theCase.dReference)
        ' DIA values take no prefix, so they have one fixed set of names and are never written
        ' under Client.
        FillDIA(theCaseDIA)
        percent += 1
        perc = percent / 11 * 100
        myBackgroundWorker.ReportProgress(perc)

        ' Writes the employee under the prefix Employee, for example EmployeeLastName, plus
        ' numbered copies such as EmployeeLastName1 through DoField. FillEmployee also writes the
        ' employee's attorney under EEA.
        FillEmployee("Employee", theCaseEmployee)
        percent += 1
        perc = percent / 11 * 100
        myBackgroundWorker.ReportProgress(perc)

        ' The employer section follows the same pattern and also writes the employer's attorney
        ' under ERA and the self-insured checkbox pair.
        FillEmployer("Employer", theCaseEmployer)
        percent += 1
        perc = percent / 11 * 100
        myBackgroundWorker.ReportProgress(perc)

        ' The injury record is fetched by jReference just before it is used. It is written under
        ' fixed Injury names, including the joined witness list.
        Dim theCaseInjury = BranoBexDB.WorkersComp.MA.Injury.GetInjury(theCase.jReference)
        FillInjury(theCaseInjury)
        percent += 1
        perc = percent / 11 * 100
        myBackgroundWorker.ReportProgress(perc)

        ' Writes the insurer section, including a second address set under InsurerCR names and the
        ' insurer's attorney under IRA.
        FillInsurer("Insurer", theCaseInsurer)
        percent += 1
        perc = percent / 11 * 100
        myBackgroundWorker.ReportProgress(perc)

        Dim theCaseMedicalTreatment = BranoBexDB.WorkersComp.MA.MedicalTreatment.GetMedicalTreatment(theCase.mReference)
        ' Medical treatment is written once, under fixed MTF and MTP names. It has no attorney and
        ' cannot be the client.
        FillMedicalTreatment(theCaseMedicalTreatment)
        percent += 1
        perc = percent / 11 * 100
        myBackgroundWorker.ReportProgress(perc)

        ' The third-party insurer uses the short prefix TPI, giving names such as TPIName and
        ' TPICRName. Its attorney is written under TPIA.
        FillThirdPartyInsurer("TPI", theCaseThirdPartyInsurer)
        percent += 1
        perc = percent / 11 * 100
        myBackgroundWorker.ReportProgress(perc)

        ' The third party uses the prefix TP, and FillThirdParty writes its attorney under TPA.
        FillThirdParty("TP", theCaseThirdParty)
        percent += 1
        perc = percent / 11 * 100
        myBackgroundWorker.ReportProgress(perc)

        Dim theVocationalRehabilitation = BranoBexDB.WorkersComp.MA.VocationalRehabilitation.GetVRInfo(theCase.vReference)
        ' Vocational rehabilitation is the last fixed section and has no progress step of its own.
        ' Progress stays at 82 through this section and the client section, until the final report
        ' of 100.
        FillVocationalRehabilitation(theVocationalRehabilitation)

        ' Compares clientPosition with five labels and writes the matching party a second time
        ' under the prefix Client, then that party's attorney under RQA. If the value matches none
        ' of the labels, including when it is empty, this method writes no Client and no RQA
        ' fields.
        Select Case theCase.clientPosition
            Case "Employee"
                ' FillEmployee runs again with the prefix Client, which writes ClientLastName and
                ' the other Client fields from the same record. It also rewrites the EEA attorney
                ' fields with the values from the Employee step, because that attorney prefix does
                ' not depend on field_prefix.
                FillEmployee("Client", theCaseEmployee)
                ' Overload resolution uses the declared type of the argument, so this picks the
                ' Employee version of FillAttorney and reads the client's attorney from the
                ' employee record.
                FillAttorney("RQA", theCaseEmployee)

            Case "Employer"
                FillEmployer("Client", theCaseEmployer)
                ' As with the employee, FillEmployer rewrites the ERA fields with the same values,
                ' and the Employer overload of FillAttorney supplies the RQA fields.
                FillAttorney("RQA", theCaseEmployer)

            Case "Insurer"
                FillInsurer("Client", theCaseInsurer)
                ' Insurer as client: the Insurer fields are copied to Client names, IRA is
                ' rewritten, and RQA comes from the Insurer overload.
                FillAttorney("RQA", theCaseInsurer)

            Case "Third Party Insurer"
                FillThirdPartyInsurer("Client", theCaseThirdPartyInsurer)
                ' The label compared here is "Third Party Insurer" with spaces, which differs from
                ' the TPI field prefix. The TPIA fields are rewritten with the same values.
                FillAttorney("RQA", theCaseThirdPartyInsurer)

            Case "Third Party"
                FillThirdParty("Client", theCaseThirdParty)
                ' Third party as client: its fields also appear under Client names, TPA is
                ' rewritten, and RQA is filled from the same attorney data.
                FillAttorney("RQA", theCaseThirdParty)
        End Select
        ' Progress reaches 100 only on the path that was not cancelled. The early return above
        ' leaves the last report at 0.
        myBackgroundWorker.ReportProgress(100)

        importantStopWatch.Stop()

        Dim theElapsedTime As TimeSpan = importantStopWatch.Elapsed

    End Sub

    ''' <summary>
    ''' Spreadsheet version of MergeDocument, with the same lookups, cancellation check, section
    ''' order and progress values, but every section writes through the Excel fillers. Those fillers
    ''' write each cell name once through MergeUtils.FillCell, with no numbered copies, no
    ''' checkboxes, and no CityStateZ, StAddr, FullStAddr, BlkAddr or BBO names. A spreadsheet
    ''' template can only receive the names those fillers list.
    ''' </summary>
    Friend Sub MergeSpreadsheet(ByRef theCase As BranoBexDB.TLCase, ByRef myBackgroundWorker As System.ComponentModel.BackgroundWorker, e As System.ComponentModel.DoWorkEventArgs)
        Dim importantStopWatch As New Stopwatch
        Dim percent As Integer

        myBackgroundWorker.ReportProgress(0)

        ' These records are loaded before the cancellation check for the same reason as in
        ' MergeDocument: each of them may be written twice.
        Dim theCaseEmployee = BranoBexDB.WorkersComp.MA.Employee.GetPerson(theCase.eReference)
        Dim theCaseEmployer = BranoBexDB.WorkersComp.MA.Employer.GetPerson(theCase.rReference)
        Dim theCaseInsurer = BranoBexDB.WorkersComp.MA.Insurer.GetInsurer(theCase.cReference)
        Dim theCaseThirdParty = BranoBexDB.WorkersComp.MA.ThirdParty.GetParty(theCase.tReference)
        Dim theCaseThirdPartyInsurer = BranoBexDB.WorkersComp.MA.ThirdPartyInsurer.GetInsurer(theCase.iReference)

        importantStopWatch.Start()

        ' This is the only cancellation point, as in MergeDocument. After it, the spreadsheet fill
        ' runs to the end.
        If myBackgroundWorker.CancellationPending Then
            e.Cancel = True
            Exit Sub
        End If

        ' Uses the spreadsheet form of the court-address fill for the same county value.
        MergeUtils.FillMACourtAddressExcel(theCase.county)
        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")

        percent += 1
        ' Same arithmetic as the document path: 1 / 11 * 100 = 9.09 becomes 9, and the nine steps
        ' below reach 82 before the final 100.
        Dim perc As Integer = percent / 11 * 100
        myBackgroundWorker.ReportProgress(perc)

        Dim theCaseDIA = BranoBexDB.WorkersComp.MA.DIA.GetDIA(theCase.dReference)
        ' Writes the DIA cells once each under fixed names.
        FillDIAExcel(theCaseDIA)
        percent += 1
        perc = percent / 11 * 100
        myBackgroundWorker.ReportProgress(perc)

        ' Writes only the Employee text cells and, through FillEmployeeExcel, the EEA attorney
        ' cells. The AWW, marital-status and gender checkboxes exist only on the document path.
        FillEmployeeExcel("Employee", theCaseEmployee)
        percent += 1
        perc = percent / 11 * 100
        myBackgroundWorker.ReportProgress(perc)

        ' Writes the employer cells and the ERA attorney cells. There are no SIYes or SINo
        ' checkboxes on this path, although SINumber is still written.
        FillEmployerExcel("Employer", theCaseEmployer)
        percent += 1
        perc = percent / 11 * 100
        myBackgroundWorker.ReportProgress(perc)

        Dim theCaseInjury = BranoBexDB.WorkersComp.MA.Injury.GetInjury(theCase.jReference)
        ' The spreadsheet injury section writes WitnessList but not InjuryWitnessList, and it sets
        ' no returned-to-work checkboxes.
        FillInjuryExcel(theCaseInjury)
        percent += 1
        perc = percent / 11 * 100
        myBackgroundWorker.ReportProgress(perc)

        ' Writes the insurer cells, including the CR address set. The ReportYes and ReportNo
        ' checkboxes are written only on the document path.
        FillInsurerExcel("Insurer", theCaseInsurer)
        percent += 1
        perc = percent / 11 * 100
        myBackgroundWorker.ReportProgress(perc)

        Dim theCaseMedicalTreatment = BranoBexDB.WorkersComp.MA.MedicalTreatment.GetMedicalTreatment(theCase.mReference)
        ' Writes the MTF and MTP cells. As in the document form, MTPName repeats the main name.
        FillMedicalTreatmentExcel(theCaseMedicalTreatment)
        percent += 1
        perc = percent / 11 * 100
        myBackgroundWorker.ReportProgress(perc)

        ' Writes the TPI cells and the TPIA attorney cells.
        FillThirdPartyInsurerExcel("TPI", theCaseThirdPartyInsurer)
        percent += 1
        perc = percent / 11 * 100
        myBackgroundWorker.ReportProgress(perc)

        ' Writes the TP cells and the TPA attorney cells.
        FillThirdPartyExcel("TP", theCaseThirdParty)
        percent += 1
        perc = percent / 11 * 100
        myBackgroundWorker.ReportProgress(perc)

        Dim theVocationalRehabilitation = BranoBexDB.WorkersComp.MA.VocationalRehabilitation.GetVRInfo(theCase.vReference)
        ' This is the last section, and no progress step follows it, so progress stays at 82 until
        ' the 100 below.
        FillVocationalRehabilitationExcel(theVocationalRehabilitation)

        ' Same client selection as in MergeDocument, writing Client cells and RQA attorney cells
        ' through the Excel overloads. If clientPosition matches none of the labels, neither set
        ' is written.
        Select Case theCase.clientPosition
            Case "Employee"
                ' Writes Client cells for the employee. FillEmployeeExcel writes the EEA cells a
                ' second time.
                FillEmployeeExcel("Client", theCaseEmployee)
                ' Writes the RQA attorney cells through the Employee overload of
                ' FillAttorneyExcel.
                FillAttorneyExcel("RQA", theCaseEmployee)

            Case "Employer"
                FillEmployerExcel("Client", theCaseEmployer)
                FillAttorneyExcel("RQA", theCaseEmployer)

            Case "Insurer"
                FillInsurerExcel("Client", theCaseInsurer)
                FillAttorneyExcel("RQA", theCaseInsurer)

            Case "Third Party Insurer"
                FillThirdPartyInsurerExcel("Client", theCaseThirdPartyInsurer)
                FillAttorneyExcel("RQA", theCaseThirdPartyInsurer)

            Case "Third Party"
                FillThirdPartyExcel("Client", theCaseThirdParty)
                FillAttorneyExcel("RQA", theCaseThirdParty)
        End Select
        ' This final report is reached only when the early cancellation check did not stop the
        ' method.
        myBackgroundWorker.ReportProgress(100)

        importantStopWatch.Stop()

        Dim theElapsedTime As TimeSpan = importantStopWatch.Elapsed


    End Sub

    ''' <summary>
    ''' Writes the three DIA values under fixed names. thisParty is passed ByRef but is only read.
    ''' </summary>
    Private Sub FillDIA(ByRef thisParty As BranoBexDB.WorkersComp.MA.DIA)
        DoField("DIANum", thisParty.num)
        DoField("DIANumSub", thisParty.numSub)
        DoField("DIARegion", thisParty.region)
    End Sub

    ''' <summary>
    ''' Cell version of FillDIA: each name is written once, with no numbered copies.
    ''' </summary>
    Private Sub FillDIAExcel(ByRef thisParty As BranoBexDB.WorkersComp.MA.DIA)
        MergeUtils.FillCell("DIANum", thisParty.num)
        MergeUtils.FillCell("DIANumSub", thisParty.numSub)
        MergeUtils.FillCell("DIARegion", thisParty.region)
    End Sub

    ''' <summary>
    ''' Writes an employee record under field_prefix, which the callers set to Employee or Client,
    ''' and then the employee's attorney under the fixed EEA prefix. Text values go through DoField,
    ''' so a template can repeat a value as numbered fields, for example ClientSSN, ClientSSN1 and
    ''' ClientSSN2. Yes/No choices are set as checkbox pairs through MergeUtils.FillCheckbox,
    ''' without numbered copies.
    ''' </summary>
    Private Sub FillEmployee(ByVal field_prefix As String, ByRef thisParty As BranoBexDB.WorkersComp.MA.Employee)
        ' Both name orders are supplied, taken as they stand from the record's nameFML and nameLFM
        ' members.
        DoField(field_prefix & "NameFML", thisParty.nameFML)
        DoField(field_prefix & "NameLFM", thisParty.nameLFM)
        ' DOB and SSN go through DoField like every other text value, so numbered copies such as
        ' EmployeeDOB1 are filled as well when the template has them.
        DoField(field_prefix & "DOB", thisParty.dob)
        DoField(field_prefix & "SSN", thisParty.ssn)
        DoField(field_prefix & "FirstName", thisParty.firstName)
        DoField(field_prefix & "MiddleName", thisParty.middleName)
        DoField(field_prefix & "LastName", thisParty.lastName)
        DoField(field_prefix & "Address1", thisParty.address1)
        DoField(field_prefix & "Address2", thisParty.address2)
        DoField(field_prefix & "City", thisParty.city)
        DoField(field_prefix & "State", thisParty.state)
        DoField(field_prefix & "StateFull", thisParty.stateFull)
        DoField(field_prefix & "Zip", thisParty.zip)
        ' The four AddressString spellings, each one letter shorter than the last, all receive
        ' StreetAddress, so a template using any of them gets the same street value. The
        ' AddressStringLong group below receives the record's AddressString member instead, so the
        ' two groups hold different values even though their names share a stem.
        DoField(field_prefix & "AddressString", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStrin", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStri", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStr", thisParty.StreetAddress)
        ' All eight names in this group, both the Long forms and the shorter AddressL forms,
        ' receive AddressString. None of them receives StreetAddress.
        DoField(field_prefix & "AddressStringLong", thisParty.AddressString)
        DoField(field_prefix & "AddressStringLon", thisParty.AddressString)
        DoField(field_prefix & "AddressStringLo", thisParty.AddressString)
        DoField(field_prefix & "AddressStringL", thisParty.AddressString)
        DoField(field_prefix & "AddressLong", thisParty.AddressString)
        DoField(field_prefix & "AddressLon", thisParty.AddressString)
        DoField(field_prefix & "AddressLo", thisParty.AddressString)
        DoField(field_prefix & "AddressL", thisParty.AddressString)
        ' AddressBlock and AddressBloc receive the AddressBlock value, as BlkAddr does further
        ' down.
        DoField(field_prefix & "AddressBlock", thisParty.AddressBlock)
        DoField(field_prefix & "AddressBloc", thisParty.AddressBlock)
        DoField(field_prefix & "StreetAddress", thisParty.StreetAddress)
        ' CityStateZ reads CityStateZip. This name and the StAddr, FullStAddr and BlkAddr names
        ' after it are written only on the document path; FillEmployeeExcel has no cells with
        ' these names.
        DoField(field_prefix & "CityStateZ", thisParty.CityStateZip)
        DoField(field_prefix & "StAddr", thisParty.StreetAddress)
        DoField(field_prefix & "FullStAddr", thisParty.AddressString)
        DoField(field_prefix & "BlkAddr", thisParty.AddressBlock)
        DoField(field_prefix & "Phone", thisParty.phone)
        DoField(field_prefix & "Title", thisParty.title)
        DoField(field_prefix & "MaritalStat", thisParty.maritalStatus)
        ' AWW is written as text here. Whether it is actual or estimated is shown only by the
        ' checkbox pair below.
        DoField(field_prefix & "AWW", thisParty.aww)
        DoField(field_prefix & "DependentsNo", thisParty.dependentsNo)
        DoField(field_prefix & "Education", thisParty.education)
        DoField(field_prefix & "HireDate", thisParty.hireDate)
        ' Age is written as the record supplies it; nothing here derives it from DOB.
        DoField(field_prefix & "Age", thisParty.age)
        ' Exactly one of AWWActual and AWWEstimated is ticked: when awwActual converts to False
        ' the estimated box is set, otherwise the actual box. Both boxes are written on every
        ' call, so the Client copy matches the Employee copy.
        If Not CBool(thisParty.awwActual) Then
            MergeUtils.FillCheckbox(field_prefix & "AWWActual", False)
            MergeUtils.FillCheckbox(field_prefix & "AWWEstimated", True)
        Else
            MergeUtils.FillCheckbox(field_prefix & "AWWActual", True)
            MergeUtils.FillCheckbox(field_prefix & "AWWEstimated", False)
        End If
        ' The value "married" ticks MaritalStatM. An empty status clears both boxes. Any other
        ' non-empty status, for example "single" or "divorced", ticks MaritalStatS.
        If thisParty.maritalStatus = "married" Then
            MergeUtils.FillCheckbox(field_prefix & "MaritalStatM", True)
            MergeUtils.FillCheckbox(field_prefix & "MaritalStatS", False)
        Else
            ' An empty status writes False to both boxes rather than leaving them untouched, which
            ' differs from the gender handling below.
            If thisParty.maritalStatus.Length = 0 Then
                MergeUtils.FillCheckbox(field_prefix & "MaritalStatM", False)
                MergeUtils.FillCheckbox(field_prefix & "MaritalStatS", False)
            Else
                MergeUtils.FillCheckbox(field_prefix & "MaritalStatM", False)
                MergeUtils.FillCheckbox(field_prefix & "MaritalStatS", True)
            End If
        End If
        ' Gender is stored as text: "1" ticks GenderM and "0" ticks GenderF. Any other value,
        ' including an empty one, writes neither box, so both keep the state they had before this
        ' call.
        If thisParty.gender = "1" Then
            MergeUtils.FillCheckbox(field_prefix & "GenderM", True)
            MergeUtils.FillCheckbox(field_prefix & "GenderF", False)
        ElseIf thisParty.gender = "0" Then
            MergeUtils.FillCheckbox(field_prefix & "GenderM", False)
            MergeUtils.FillCheckbox(field_prefix & "GenderF", True)
        End If


        ' The attorney prefix is fixed at EEA and does not come from field_prefix. When this
        ' routine is called with Client, the EEA fields are written a second time with the same
        ' values. The caller writes the client's attorney under RQA separately.
        FillAttorney("EEA", thisParty)
    End Sub

    ''' <summary>
    ''' Spreadsheet form of FillEmployee: the same text values under the same names, without the
    ''' CityStateZ, StAddr, FullStAddr and BlkAddr names, and with no checkbox cells for AWW,
    ''' marital status or gender.
    ''' </summary>
    Private Sub FillEmployeeExcel(ByVal field_prefix As String, ByRef thisParty As BranoBexDB.WorkersComp.MA.Employee)
        MergeUtils.FillCell(field_prefix & "NameFML", thisParty.nameFML)
        MergeUtils.FillCell(field_prefix & "NameLFM", thisParty.nameLFM)
        MergeUtils.FillCell(field_prefix & "DOB", thisParty.dob)
        MergeUtils.FillCell(field_prefix & "SSN", thisParty.ssn)
        MergeUtils.FillCell(field_prefix & "FirstName", thisParty.firstName)
        MergeUtils.FillCell(field_prefix & "MiddleName", thisParty.middleName)
        MergeUtils.FillCell(field_prefix & "LastName", thisParty.lastName)
        MergeUtils.FillCell(field_prefix & "Address1", thisParty.address1)
        MergeUtils.FillCell(field_prefix & "Address2", thisParty.address2)
        MergeUtils.FillCell(field_prefix & "City", thisParty.city)
        MergeUtils.FillCell(field_prefix & "State", thisParty.state)
        MergeUtils.FillCell(field_prefix & "StateFull", thisParty.stateFull)
        MergeUtils.FillCell(field_prefix & "Zip", thisParty.zip)
        ' Follows the same alias rule as the document form: the four AddressString spellings hold
        ' StreetAddress, and the Long and AddressL groups hold AddressString.
        MergeUtils.FillCell(field_prefix & "AddressString", thisParty.StreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStrin", thisParty.StreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStri", thisParty.StreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStr", thisParty.StreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStringLong", thisParty.AddressString)
        MergeUtils.FillCell(field_prefix & "AddressStringLon", thisParty.AddressString)
        MergeUtils.FillCell(field_prefix & "AddressStringLo", thisParty.AddressString)
        MergeUtils.FillCell(field_prefix & "AddressStringL", thisParty.AddressString)
        MergeUtils.FillCell(field_prefix & "AddressLong", thisParty.AddressString)
        MergeUtils.FillCell(field_prefix & "AddressLon", thisParty.AddressString)
        MergeUtils.FillCell(field_prefix & "AddressLo", thisParty.AddressString)
        MergeUtils.FillCell(field_prefix & "AddressL", thisParty.AddressString)
        MergeUtils.FillCell(field_prefix & "AddressBlock", thisParty.AddressBlock)
        MergeUtils.FillCell(field_prefix & "AddressBloc", thisParty.AddressBlock)
        MergeUtils.FillCell(field_prefix & "StreetAddress", thisParty.StreetAddress)
        MergeUtils.FillCell(field_prefix & "Phone", thisParty.phone)
        MergeUtils.FillCell(field_prefix & "Title", thisParty.title)
        ' MaritalStat is written as raw text on both paths. Only the document path turns it into
        ' the MaritalStatM and MaritalStatS checkbox pair.
        MergeUtils.FillCell(field_prefix & "MaritalStat", thisParty.maritalStatus)
        MergeUtils.FillCell(field_prefix & "AWW", thisParty.aww)
        MergeUtils.FillCell(field_prefix & "DependentsNo", thisParty.dependentsNo)
        MergeUtils.FillCell(field_prefix & "Education", thisParty.education)
        MergeUtils.FillCell(field_prefix & "HireDate", thisParty.hireDate)
        MergeUtils.FillCell(field_prefix & "Age", thisParty.age)
        ' Writes the EEA attorney cells through the Employee overload of FillAttorneyExcel,
        ' whatever field_prefix is.
        FillAttorneyExcel("EEA", thisParty)
    End Sub

    ''' <summary>
    ''' Writes an employer record under field_prefix (Employer or Client), with the same address
    ''' aliases as FillEmployee plus tax, industry and self-insurance data. It then writes the
    ''' employer's attorney under ERA.
    ''' </summary>
    Private Sub FillEmployer(ByVal field_prefix As String, ByRef thisParty As BranoBexDB.WorkersComp.MA.Employer)
        DoField(field_prefix & "Name", thisParty.name)
        DoField(field_prefix & "TaxID", thisParty.taxID)
        DoField(field_prefix & "Address1", thisParty.address1)
        DoField(field_prefix & "Address2", thisParty.address2)
        DoField(field_prefix & "City", thisParty.city)
        DoField(field_prefix & "State", thisParty.state)
        DoField(field_prefix & "StateFull", thisParty.stateFull)
        DoField(field_prefix & "Zip", thisParty.zip)
        ' The street and full-address aliases split the same way as in FillEmployee: the
        ' AddressString spellings carry StreetAddress, and the Long and AddressL spellings carry
        ' AddressString.
        DoField(field_prefix & "AddressString", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStrin", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStri", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStr", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStringLong", thisParty.AddressString)
        DoField(field_prefix & "AddressStringLon", thisParty.AddressString)
        DoField(field_prefix & "AddressStringLo", thisParty.AddressString)
        DoField(field_prefix & "AddressStringL", thisParty.AddressString)
        DoField(field_prefix & "AddressLong", thisParty.AddressString)
        DoField(field_prefix & "AddressLon", thisParty.AddressString)
        DoField(field_prefix & "AddressLo", thisParty.AddressString)
        DoField(field_prefix & "AddressL", thisParty.AddressString)
        DoField(field_prefix & "AddressBlock", thisParty.AddressBlock)
        DoField(field_prefix & "AddressBloc", thisParty.AddressBlock)
        DoField(field_prefix & "StreetAddress", thisParty.StreetAddress)
        ' CityStateZ reads the CityStateZip member. The three names after it reuse the street,
        ' full-address and block values under shorter names.
        DoField(field_prefix & "CityStateZ", thisParty.CityStateZip)
        DoField(field_prefix & "StAddr", thisParty.StreetAddress)
        DoField(field_prefix & "FullStAddr", thisParty.AddressString)
        DoField(field_prefix & "BlkAddr", thisParty.AddressBlock)
        DoField(field_prefix & "Phone", thisParty.phone)
        DoField(field_prefix & "IndustryCode", thisParty.industryCode)
        ' SINumber is written whether or not the employer is self-insured; the flag below only
        ' sets the checkboxes.
        DoField(field_prefix & "SINumber", thisParty.siNum)
        ' selfInsured is tested as a truth value: True ticks SIYes and clears SINo, and a false
        ' value ticks SINo and clears SIYes. Both boxes are written on every call, so exactly one
        ' is ticked.
        If thisParty.selfInsured Then
            MergeUtils.FillCheckbox(field_prefix & "SIYes", True)
            MergeUtils.FillCheckbox(field_prefix & "SINo", False)
        Else
            MergeUtils.FillCheckbox(field_prefix & "SIYes", False)
            MergeUtils.FillCheckbox(field_prefix & "SINo", True)
        End If
        ' Uses the fixed ERA prefix. A Client pass rewrites these fields with the same values.
        FillAttorney("ERA", thisParty)
    End Sub

    ''' <summary>
    ''' Cell form of FillEmployer, without the self-insured checkboxes and without the four short
    ''' address aliases. SINumber is still written.
    ''' </summary>
    Private Sub FillEmployerExcel(ByVal field_prefix As String, ByRef thisParty As BranoBexDB.WorkersComp.MA.Employer)
        MergeUtils.FillCell(field_prefix & "Name", thisParty.name)
        MergeUtils.FillCell(field_prefix & "TaxID", thisParty.taxID)
        MergeUtils.FillCell(field_prefix & "Address1", thisParty.address1)
        MergeUtils.FillCell(field_prefix & "Address2", thisParty.address2)
        MergeUtils.FillCell(field_prefix & "City", thisParty.city)
        MergeUtils.FillCell(field_prefix & "State", thisParty.state)
        MergeUtils.FillCell(field_prefix & "StateFull", thisParty.stateFull)
        MergeUtils.FillCell(field_prefix & "Zip", thisParty.zip)
        MergeUtils.FillCell(field_prefix & "AddressString", thisParty.StreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStrin", thisParty.StreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStri", thisParty.StreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStr", thisParty.StreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStringLong", thisParty.AddressString)
        MergeUtils.FillCell(field_prefix & "AddressStringLon", thisParty.AddressString)
        MergeUtils.FillCell(field_prefix & "AddressStringLo", thisParty.AddressString)
        MergeUtils.FillCell(field_prefix & "AddressStringL", thisParty.AddressString)
        MergeUtils.FillCell(field_prefix & "AddressLong", thisParty.AddressString)
        MergeUtils.FillCell(field_prefix & "AddressLon", thisParty.AddressString)
        MergeUtils.FillCell(field_prefix & "AddressLo", thisParty.AddressString)
        MergeUtils.FillCell(field_prefix & "AddressL", thisParty.AddressString)
        MergeUtils.FillCell(field_prefix & "AddressBlock", thisParty.AddressBlock)
        MergeUtils.FillCell(field_prefix & "AddressBloc", thisParty.AddressBlock)
        MergeUtils.FillCell(field_prefix & "StreetAddress", thisParty.StreetAddress)
        MergeUtils.FillCell(field_prefix & "Phone", thisParty.phone)
        MergeUtils.FillCell(field_prefix & "IndustryCode", thisParty.industryCode)
        MergeUtils.FillCell(field_prefix & "SINumber", thisParty.siNum)
        FillAttorneyExcel("ERA", thisParty)
    End Sub

    ''' <summary>
    ''' Writes the injury record under fixed Injury names, then a comma-joined list of the four
    ''' witness slots, then the returned-to-work checkbox pair. It takes no prefix because an injury
    ''' is never written as the client.
    ''' </summary>
    Private Sub FillInjury(ByRef thisParty As BranoBexDB.WorkersComp.MA.Injury)
        DoField("InjuryOccurrenceDate", thisParty.occurrenceDate)
        DoField("InjuryDeathDate", thisParty.deathDate)
        DoField("InjuryReportedDate", thisParty.reportedDate)
        DoField("InjuryReturnedDate", thisParty.returnedDate)
        DoField("InjuryWorkDate", thisParty.workDate)
        DoField("InjuryType", thisParty.type)
        DoField("InjuryCodeA", thisParty.codeA)
        DoField("InjuryCodeB", thisParty.codeB)
        DoField("InjuryCodeC", thisParty.codeC)
        DoField("InjurySource", thisParty.source)
        ' DoField adds digits to the name it is given, so names that already end in a digit gain a
        ' second one: InjuryIncapacityDay1 is followed by InjuryIncapacityDay11, then
        ' InjuryIncapacityDay12 and so on, for as long as those names exist. InjuryIncapacityDay5
        ' and the InjuryWitness1 to InjuryWitness4 names below behave the same way.
        DoField("InjuryIncapacityDay1", thisParty.incapacityDay1)
        DoField("InjuryIncapacityDay5", thisParty.incapacityDay5)
        DoField("InjuryParts", thisParty.parts)
        DoField("InjuryPartsCodeA", thisParty.partsCodeA)
        DoField("InjuryPartsCodeB", thisParty.partsCodeB)
        DoField("InjuryPartsCodeC", thisParty.partsCodeC)
        ' Each witness slot is also written on its own, whether or not it is empty, alongside the
        ' joined list built below.
        DoField("InjuryWitness1", thisParty.witness1)
        DoField("InjuryWitness2", thisParty.witness2)
        DoField("InjuryWitness3", thisParty.witness3)
        DoField("InjuryWitness4", thisParty.witness4)
        ' The slots are added in order 1 to 4, so MakeNameList keeps that order and drops the
        ' empty ones. With only witness2 = "Lee" and witness4 = "Kim", both list fields read "Lee,
        ' Kim".
        Dim witnessNames As New List(Of String)
        witnessNames.Add(thisParty.witness1)
        witnessNames.Add(thisParty.witness2)
        witnessNames.Add(thisParty.witness3)
        witnessNames.Add(thisParty.witness4)
        ' The same joined text is written under two names, WitnessList and InjuryWitnessList. When
        ' all four slots are empty, the list is an empty string and is still written.
        DoField("WitnessList", MakeNameList(witnessNames))
        DoField("InjuryWitnessList", MakeNameList(witnessNames))
        ' Only "0" means not returned. Any other value, including an empty one, ticks
        ' InjuryReturnedYes, so a record with no returned value is shown as returned.
        If thisParty.returned = "0" Then
            MergeUtils.FillCheckbox("InjuryReturnedYes", False)
            MergeUtils.FillCheckbox("InjuryReturnedNo", True)
        Else
            MergeUtils.FillCheckbox("InjuryReturnedYes", True)
            MergeUtils.FillCheckbox("InjuryReturnedNo", False)
        End If
    End Sub

    ''' <summary>
    ''' Cell form of FillInjury: individual witness cells and WitnessList, but no InjuryWitnessList
    ''' cell and no returned-to-work checkboxes.
    ''' </summary>
    Private Sub FillInjuryExcel(ByRef thisParty As BranoBexDB.WorkersComp.MA.Injury)
        MergeUtils.FillCell("InjuryOccurrenceDate", thisParty.occurrenceDate)
        MergeUtils.FillCell("InjuryDeathDate", thisParty.deathDate)
        MergeUtils.FillCell("InjuryReportedDate", thisParty.reportedDate)
        MergeUtils.FillCell("InjuryReturnedDate", thisParty.returnedDate)
        MergeUtils.FillCell("InjuryWorkDate", thisParty.workDate)
        MergeUtils.FillCell("InjuryType", thisParty.type)
        MergeUtils.FillCell("InjuryCodeA", thisParty.codeA)
        MergeUtils.FillCell("InjuryCodeB", thisParty.codeB)
        MergeUtils.FillCell("InjuryCodeC", thisParty.codeC)
        MergeUtils.FillCell("InjurySource", thisParty.source)
        MergeUtils.FillCell("InjuryIncapacityDay1", thisParty.incapacityDay1)
        MergeUtils.FillCell("InjuryIncapacityDay5", thisParty.incapacityDay5)
        MergeUtils.FillCell("InjuryParts", thisParty.parts)
        MergeUtils.FillCell("InjuryPartsCodeA", thisParty.partsCodeA)
        MergeUtils.FillCell("InjuryPartsCodeB", thisParty.partsCodeB)
        MergeUtils.FillCell("InjuryPartsCodeC", thisParty.partsCodeC)
        MergeUtils.FillCell("InjuryWitness1", thisParty.witness1)
        MergeUtils.FillCell("InjuryWitness2", thisParty.witness2)
        MergeUtils.FillCell("InjuryWitness3", thisParty.witness3)
        MergeUtils.FillCell("InjuryWitness4", thisParty.witness4)
        Dim witnessNames As New List(Of String)
        witnessNames.Add(thisParty.witness1)
        witnessNames.Add(thisParty.witness2)
        witnessNames.Add(thisParty.witness3)
        witnessNames.Add(thisParty.witness4)
        ' Follows the same joining rule as FillInjury, so empty witness slots are left out of the
        ' list.
        MergeUtils.FillCell("WitnessList", MakeNameList(witnessNames))
    End Sub

    ''' <summary>
    ''' Writes an insurer record under field_prefix (Insurer or Client): its main address with the
    ''' usual aliases, the policy and case values, a report checkbox pair, a second address set
    ''' under field_prefix followed by CR, and the insurer's attorney under IRA.
    ''' </summary>
    Private Sub FillInsurer(ByVal field_prefix As String, ByRef thisParty As BranoBexDB.WorkersComp.MA.Insurer)
        DoField(field_prefix & "Name", thisParty.name)
        DoField(field_prefix & "TaxID", thisParty.taxID)
        DoField(field_prefix & "Address1", thisParty.address1)
        DoField(field_prefix & "Address2", thisParty.address2)
        DoField(field_prefix & "City", thisParty.city)
        DoField(field_prefix & "State", thisParty.state)
        DoField(field_prefix & "StateFull", thisParty.stateFull)
        DoField(field_prefix & "Zip", thisParty.zip)
        ' The main address aliases follow the same split as the other party sections: the
        ' AddressString spellings hold StreetAddress, and the Long and AddressL spellings hold
        ' AddressString.
        DoField(field_prefix & "AddressString", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStrin", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStri", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStr", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStringLong", thisParty.AddressString)
        DoField(field_prefix & "AddressStringLon", thisParty.AddressString)
        DoField(field_prefix & "AddressStringLo", thisParty.AddressString)
        DoField(field_prefix & "AddressStringL", thisParty.AddressString)
        DoField(field_prefix & "AddressLong", thisParty.AddressString)
        DoField(field_prefix & "AddressLon", thisParty.AddressString)
        DoField(field_prefix & "AddressLo", thisParty.AddressString)
        DoField(field_prefix & "AddressL", thisParty.AddressString)
        DoField(field_prefix & "AddressBlock", thisParty.AddressBlock)
        DoField(field_prefix & "AddressBloc", thisParty.AddressBlock)
        DoField(field_prefix & "StreetAddress", thisParty.StreetAddress)
        DoField(field_prefix & "CityStateZ", thisParty.CityStateZip)
        DoField(field_prefix & "StAddr", thisParty.StreetAddress)
        DoField(field_prefix & "FullStAddr", thisParty.AddressString)
        DoField(field_prefix & "BlkAddr", thisParty.AddressBlock)
        DoField(field_prefix & "Phone", thisParty.phone)
        ' PolicyNo, ReportDate and CaseFileNo are written as plain text. ReportDate is written
        ' even when the report value below is "0".
        DoField(field_prefix & "PolicyNo", thisParty.policyNo)
        DoField(field_prefix & "ReportDate", thisParty.reportDate)
        DoField(field_prefix & "CaseFileNo", thisParty.caseFileNo)
        ' Only "0" ticks ReportNo. Any other value, including an empty one, ticks ReportYes, so
        ' exactly one box of the pair is set.
        If thisParty.report = "0" Then
            MergeUtils.FillCheckbox(field_prefix & "ReportYes", False)
            MergeUtils.FillCheckbox(field_prefix & "ReportNo", True)
        Else
            MergeUtils.FillCheckbox(field_prefix & "ReportYes", True)
            MergeUtils.FillCheckbox(field_prefix & "ReportNo", False)
        End If

        ' The CR set repeats the whole address layout with CR inserted after the prefix, for
        ' example InsurerCRName and InsurerCRAddressBlock, or ClientCRName on the client pass. It
        ' reads the record's CR members, which form a separate address from the one above.
        DoField(field_prefix & "CRName", thisParty.CRname)
        DoField(field_prefix & "CRAddress1", thisParty.CRaddress1)
        DoField(field_prefix & "CRAddress2", thisParty.CRaddress2)
        DoField(field_prefix & "CRCity", thisParty.CRcity)
        DoField(field_prefix & "CRState", thisParty.CRstate)
        DoField(field_prefix & "CRStateFull", thisParty.CRstateFull)
        DoField(field_prefix & "CRZip", thisParty.CRzip)
        DoField(field_prefix & "CRAddressString", thisParty.CRStreetAddress)
        DoField(field_prefix & "CRAddressStrin", thisParty.CRStreetAddress)
        DoField(field_prefix & "CRAddressStri", thisParty.CRStreetAddress)
        DoField(field_prefix & "CRAddressStr", thisParty.CRStreetAddress)
        DoField(field_prefix & "CRAddressStringLong", thisParty.CRAddressString)
        DoField(field_prefix & "CRAddressStringLon", thisParty.CRAddressString)
        DoField(field_prefix & "CRAddressStringLo", thisParty.CRAddressString)
        DoField(field_prefix & "CRAddressStringL", thisParty.CRAddressString)
        DoField(field_prefix & "CRAddressLong", thisParty.CRAddressString)
        DoField(field_prefix & "CRAddressLon", thisParty.CRAddressString)
        DoField(field_prefix & "CRAddressLo", thisParty.CRAddressString)
        DoField(field_prefix & "CRAddressL", thisParty.CRAddressString)
        DoField(field_prefix & "CRAddressBlock", thisParty.CRAddressBlock)
        DoField(field_prefix & "CRAddressBloc", thisParty.CRAddressBlock)
        DoField(field_prefix & "CRStreetAddress", thisParty.CRStreetAddress)
        DoField(field_prefix & "CRCityStateZ", thisParty.CRCityStateZip)
        DoField(field_prefix & "CRStAddr", thisParty.CRStreetAddress)
        DoField(field_prefix & "CRFullStAddr", thisParty.CRAddressString)
        DoField(field_prefix & "CRBlkAddr", thisParty.CRAddressBlock)
        DoField(field_prefix & "CRPhone", thisParty.CRphone)

        ' Writes the IRA attorney fields, fixed whatever field_prefix is, through the Insurer
        ' overload of FillAttorney.
        FillAttorney("IRA", thisParty)
    End Sub

    ''' <summary>
    ''' Cell form of FillInsurer, with both address sets but no report checkboxes and none of the
    ''' CityStateZ, StAddr, FullStAddr or BlkAddr names in either set.
    ''' </summary>
    Private Sub FillInsurerExcel(ByVal field_prefix As String, ByRef thisParty As BranoBexDB.WorkersComp.MA.Insurer)
        MergeUtils.FillCell(field_prefix & "Name", thisParty.name)
        MergeUtils.FillCell(field_prefix & "TaxID", thisParty.taxID)
        MergeUtils.FillCell(field_prefix & "Address1", thisParty.address1)
        MergeUtils.FillCell(field_prefix & "Address2", thisParty.address2)
        MergeUtils.FillCell(field_prefix & "City", thisParty.city)
        MergeUtils.FillCell(field_prefix & "State", thisParty.state)
        MergeUtils.FillCell(field_prefix & "StateFull", thisParty.stateFull)
        MergeUtils.FillCell(field_prefix & "Zip", thisParty.zip)
        MergeUtils.FillCell(field_prefix & "AddressString", thisParty.StreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStrin", thisParty.StreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStri", thisParty.StreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStr", thisParty.StreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStringLong", thisParty.AddressString)
        MergeUtils.FillCell(field_prefix & "AddressStringLon", thisParty.AddressString)
        MergeUtils.FillCell(field_prefix & "AddressStringLo", thisParty.AddressString)
        MergeUtils.FillCell(field_prefix & "AddressStringL", thisParty.AddressString)
        MergeUtils.FillCell(field_prefix & "AddressLong", thisParty.AddressString)
        MergeUtils.FillCell(field_prefix & "AddressLon", thisParty.AddressString)
        MergeUtils.FillCell(field_prefix & "AddressLo", thisParty.AddressString)
        MergeUtils.FillCell(field_prefix & "AddressL", thisParty.AddressString)
        MergeUtils.FillCell(field_prefix & "AddressBlock", thisParty.AddressBlock)
        MergeUtils.FillCell(field_prefix & "AddressBloc", thisParty.AddressBlock)
        MergeUtils.FillCell(field_prefix & "StreetAddress", thisParty.StreetAddress)
        MergeUtils.FillCell(field_prefix & "Phone", thisParty.phone)
        MergeUtils.FillCell(field_prefix & "PolicyNo", thisParty.policyNo)
        MergeUtils.FillCell(field_prefix & "ReportDate", thisParty.reportDate)
        MergeUtils.FillCell(field_prefix & "CaseFileNo", thisParty.caseFileNo)

        ' The CR cells come from the same CR members as in the document form, under names such as
        ' InsurerCRName.
        MergeUtils.FillCell(field_prefix & "CRName", thisParty.CRname)
        MergeUtils.FillCell(field_prefix & "CRAddress1", thisParty.CRaddress1)
        MergeUtils.FillCell(field_prefix & "CRAddress2", thisParty.CRaddress2)
        MergeUtils.FillCell(field_prefix & "CRCity", thisParty.CRcity)
        MergeUtils.FillCell(field_prefix & "CRState", thisParty.CRstate)
        MergeUtils.FillCell(field_prefix & "CRStateFull", thisParty.CRstateFull)
        MergeUtils.FillCell(field_prefix & "CRZip", thisParty.CRzip)
        MergeUtils.FillCell(field_prefix & "CRAddressString", thisParty.CRStreetAddress)
        MergeUtils.FillCell(field_prefix & "CRAddressStrin", thisParty.CRStreetAddress)
        MergeUtils.FillCell(field_prefix & "CRAddressStri", thisParty.CRStreetAddress)
        MergeUtils.FillCell(field_prefix & "CRAddressStr", thisParty.CRStreetAddress)
        MergeUtils.FillCell(field_prefix & "CRAddressStringLong", thisParty.CRAddressString)
        MergeUtils.FillCell(field_prefix & "CRAddressStringLon", thisParty.CRAddressString)
        MergeUtils.FillCell(field_prefix & "CRAddressStringLo", thisParty.CRAddressString)
        MergeUtils.FillCell(field_prefix & "CRAddressStringL", thisParty.CRAddressString)
        MergeUtils.FillCell(field_prefix & "CRAddressLong", thisParty.CRAddressString)
        MergeUtils.FillCell(field_prefix & "CRAddressLon", thisParty.CRAddressString)
        MergeUtils.FillCell(field_prefix & "CRAddressLo", thisParty.CRAddressString)
        MergeUtils.FillCell(field_prefix & "CRAddressL", thisParty.CRAddressString)
        MergeUtils.FillCell(field_prefix & "CRAddressBlock", thisParty.CRAddressBlock)
        MergeUtils.FillCell(field_prefix & "CRAddressBloc", thisParty.CRAddressBlock)
        MergeUtils.FillCell(field_prefix & "CRStreetAddress", thisParty.CRStreetAddress)
        MergeUtils.FillCell(field_prefix & "CRPhone", thisParty.CRphone)

        FillAttorneyExcel("IRA", thisParty)
    End Sub

    ''' <summary>
    ''' Writes two address sets from one treatment record: the MTF names from its main address
    ''' members and the MTP names from its P members. It takes no prefix because the record is
    ''' written only once.
    ''' </summary>
    Private Sub FillMedicalTreatment(ByRef thisParty As BranoBexDB.WorkersComp.MA.MedicalTreatment)
        DoField("MTFName", thisParty.name)
        DoField("MTFAddress1", thisParty.address1)
        DoField("MTFAddress2", thisParty.address2)
        DoField("MTFCity", thisParty.city)
        DoField("MTFState", thisParty.state)
        DoField("MTFStateFull", thisParty.stateFull)
        DoField("MTFZip", thisParty.zip)
        DoField("MTFAddressString", thisParty.StreetAddress)
        DoField("MTFAddressStrin", thisParty.StreetAddress)
        DoField("MTFAddressStri", thisParty.StreetAddress)
        DoField("MTFAddressStr", thisParty.StreetAddress)
        DoField("MTFAddressStringLong", thisParty.AddressString)
        DoField("MTFAddressStringLon", thisParty.AddressString)
        DoField("MTFAddressStringLo", thisParty.AddressString)
        DoField("MTFAddressStringL", thisParty.AddressString)
        DoField("MTFAddressLong", thisParty.AddressString)
        DoField("MTFAddressLon", thisParty.AddressString)
        DoField("MTFAddressLo", thisParty.AddressString)
        DoField("MTFAddressL", thisParty.AddressString)
        DoField("MTFAddressBlock", thisParty.AddressBlock)
        DoField("MTFAddressBloc", thisParty.AddressBlock)
        DoField("MTFStreetAddress", thisParty.StreetAddress)
        DoField("MTFCityStateZ", thisParty.CityStateZip)
        DoField("MTFStAddr", thisParty.StreetAddress)
        DoField("MTFFullStAddr", thisParty.AddressString)
        DoField("MTFBlkAddr", thisParty.AddressBlock)

        ' MTPName is filled from the same name value as MTFName; the P members supply only the
        ' address, so both name fields get the same text.
        DoField("MTPName", thisParty.name)
        DoField("MTPAddress1", thisParty.Paddress1)
        DoField("MTPAddress2", thisParty.Paddress2)
        DoField("MTPCity", thisParty.Pcity)
        DoField("MTPState", thisParty.Pstate)
        DoField("MTPStateFull", thisParty.PstateFull)
        DoField("MTPZip", thisParty.Pzip)
        DoField("MTPAddressString", thisParty.PStreetAddress)
        DoField("MTPAddressStrin", thisParty.PStreetAddress)
        DoField("MTPAddressStri", thisParty.PStreetAddress)
        DoField("MTPAddressStr", thisParty.PStreetAddress)
        DoField("MTPAddressStringLong", thisParty.PAddressString)
        DoField("MTPAddressStringLon", thisParty.PAddressString)
        DoField("MTPAddressStringLo", thisParty.PAddressString)
        DoField("MTPAddressStringL", thisParty.PAddressString)
        DoField("MTPAddressLong", thisParty.PAddressString)
        DoField("MTPAddressLon", thisParty.PAddressString)
        DoField("MTPAddressLo", thisParty.PAddressString)
        DoField("MTPAddressL", thisParty.PAddressString)
        DoField("MTPAddressBlock", thisParty.PAddressBlock)
        DoField("MTPAddressBloc", thisParty.PAddressBlock)
        DoField("MTPStreetAddress", thisParty.PStreetAddress)
        DoField("MTPCityStateZ", thisParty.PCityStateZip)
        DoField("MTPStAddr", thisParty.PStreetAddress)
        DoField("MTPFullStAddr", thisParty.PAddressString)
        DoField("MTPBlkAddr", thisParty.PAddressBlock)
    End Sub

    ''' <summary>
    ''' Cell form of FillMedicalTreatment, with the same MTF and MTP names minus the four short
    ''' address aliases.
    ''' </summary>
    Private Sub FillMedicalTreatmentExcel(ByRef thisParty As BranoBexDB.WorkersComp.MA.MedicalTreatment)
        MergeUtils.FillCell("MTFName", thisParty.name)
        MergeUtils.FillCell("MTFAddress1", thisParty.address1)
        MergeUtils.FillCell("MTFAddress2", thisParty.address2)
        MergeUtils.FillCell("MTFCity", thisParty.city)
        MergeUtils.FillCell("MTFState", thisParty.state)
        MergeUtils.FillCell("MTFStateFull", thisParty.stateFull)
        MergeUtils.FillCell("MTFZip", thisParty.zip)
        MergeUtils.FillCell("MTFAddressString", thisParty.StreetAddress)
        MergeUtils.FillCell("MTFAddressStrin", thisParty.StreetAddress)
        MergeUtils.FillCell("MTFAddressStri", thisParty.StreetAddress)
        MergeUtils.FillCell("MTFAddressStr", thisParty.StreetAddress)
        MergeUtils.FillCell("MTFAddressStringLong", thisParty.AddressString)
        MergeUtils.FillCell("MTFAddressStringLon", thisParty.AddressString)
        MergeUtils.FillCell("MTFAddressStringLo", thisParty.AddressString)
        MergeUtils.FillCell("MTFAddressStringL", thisParty.AddressString)
        MergeUtils.FillCell("MTFAddressLong", thisParty.AddressString)
        MergeUtils.FillCell("MTFAddressLon", thisParty.AddressString)
        MergeUtils.FillCell("MTFAddressLo", thisParty.AddressString)
        MergeUtils.FillCell("MTFAddressL", thisParty.AddressString)
        MergeUtils.FillCell("MTFAddressBlock", thisParty.AddressBlock)
        MergeUtils.FillCell("MTFAddressBloc", thisParty.AddressBlock)
        MergeUtils.FillCell("MTFStreetAddress", thisParty.StreetAddress)

        ' As in the document form, MTPName repeats the main name, and only the address cells read
        ' the P members.
        MergeUtils.FillCell("MTPName", thisParty.name)
        MergeUtils.FillCell("MTPAddress1", thisParty.Paddress1)
        MergeUtils.FillCell("MTPAddress2", thisParty.Paddress2)
        MergeUtils.FillCell("MTPCity", thisParty.Pcity)
        MergeUtils.FillCell("MTPState", thisParty.Pstate)
        MergeUtils.FillCell("MTPStateFull", thisParty.PstateFull)
        MergeUtils.FillCell("MTPZip", thisParty.Pzip)
        MergeUtils.FillCell("MTPAddressString", thisParty.PStreetAddress)
        MergeUtils.FillCell("MTPAddressStrin", thisParty.PStreetAddress)
        MergeUtils.FillCell("MTPAddressStri", thisParty.PStreetAddress)
        MergeUtils.FillCell("MTPAddressStr", thisParty.PStreetAddress)
        MergeUtils.FillCell("MTPAddressStringLong", thisParty.PAddressString)
        MergeUtils.FillCell("MTPAddressStringLon", thisParty.PAddressString)
        MergeUtils.FillCell("MTPAddressStringLo", thisParty.PAddressString)
        MergeUtils.FillCell("MTPAddressStringL", thisParty.PAddressString)
        MergeUtils.FillCell("MTPAddressLong", thisParty.PAddressString)
        MergeUtils.FillCell("MTPAddressLon", thisParty.PAddressString)
        MergeUtils.FillCell("MTPAddressLo", thisParty.PAddressString)
        MergeUtils.FillCell("MTPAddressL", thisParty.PAddressString)
        MergeUtils.FillCell("MTPAddressBlock", thisParty.PAddressBlock)
        MergeUtils.FillCell("MTPAddressBloc", thisParty.PAddressBlock)
        MergeUtils.FillCell("MTPStreetAddress", thisParty.PStreetAddress)
    End Sub

    ''' <summary>
    ''' Writes a third-party insurer record under field_prefix (TPI or Client): main address, two
    ''' numbers, a CR address set, and then the attorney under TPIA. Unlike FillInsurer, it writes
    ''' no TaxID and no report checkboxes.
    ''' </summary>
    Private Sub FillThirdPartyInsurer(ByVal field_prefix As String, ByRef thisParty As BranoBexDB.WorkersComp.MA.ThirdPartyInsurer)
        DoField(field_prefix & "Name", thisParty.name)
        DoField(field_prefix & "Address1", thisParty.address1)
        DoField(field_prefix & "Address2", thisParty.address2)
        DoField(field_prefix & "City", thisParty.city)
        DoField(field_prefix & "State", thisParty.state)
        DoField(field_prefix & "StateFull", thisParty.stateFull)
        DoField(field_prefix & "Zip", thisParty.zip)
        ' Address aliases follow the same split as the other party sections, so, for example,
        ' TPIAddressStr holds StreetAddress and TPIAddressL holds AddressString.
        DoField(field_prefix & "AddressString", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStrin", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStri", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStr", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStringLong", thisParty.AddressString)
        DoField(field_prefix & "AddressStringLon", thisParty.AddressString)
        DoField(field_prefix & "AddressStringLo", thisParty.AddressString)
        DoField(field_prefix & "AddressStringL", thisParty.AddressString)
        DoField(field_prefix & "AddressLong", thisParty.AddressString)
        DoField(field_prefix & "AddressLon", thisParty.AddressString)
        DoField(field_prefix & "AddressLo", thisParty.AddressString)
        DoField(field_prefix & "AddressL", thisParty.AddressString)
        DoField(field_prefix & "AddressBlock", thisParty.AddressBlock)
        DoField(field_prefix & "AddressBloc", thisParty.AddressBlock)
        DoField(field_prefix & "StreetAddress", thisParty.StreetAddress)
        DoField(field_prefix & "CityStateZ", thisParty.CityStateZip)
        DoField(field_prefix & "StAddr", thisParty.StreetAddress)
        DoField(field_prefix & "FullStAddr", thisParty.AddressString)
        DoField(field_prefix & "BlkAddr", thisParty.AddressBlock)
        DoField(field_prefix & "Phone", thisParty.phone)
        ' The numbers are written as PNum and CFNum, not under the PolicyNo and CaseFileNo names
        ' that FillInsurer uses, so a template field for one role does not receive the other
        ' role's value.
        DoField(field_prefix & "PNum", thisParty.pNum)
        DoField(field_prefix & "CFNum", thisParty.cfNum)
        ' Writes the CR address set, with names such as TPICRName or ClientCRName, read from the
        ' record's CR members.
        DoField(field_prefix & "CRName", thisParty.CRname)
        DoField(field_prefix & "CRAddress1", thisParty.CRaddress1)
        DoField(field_prefix & "CRAddress2", thisParty.CRaddress2)
        DoField(field_prefix & "CRCity", thisParty.CRcity)
        DoField(field_prefix & "CRState", thisParty.CRstate)
        DoField(field_prefix & "CRStateFull", thisParty.CRstateFull)
        DoField(field_prefix & "CRZip", thisParty.CRzip)
        DoField(field_prefix & "CRAddressString", thisParty.CRStreetAddress)
        DoField(field_prefix & "CRAddressStrin", thisParty.CRStreetAddress)
        DoField(field_prefix & "CRAddressStri", thisParty.CRStreetAddress)
        DoField(field_prefix & "CRAddressStr", thisParty.CRStreetAddress)
        DoField(field_prefix & "CRAddressStringLong", thisParty.CRAddressString)
        DoField(field_prefix & "CRAddressStringLon", thisParty.CRAddressString)
        DoField(field_prefix & "CRAddressStringLo", thisParty.CRAddressString)
        DoField(field_prefix & "CRAddressStringL", thisParty.CRAddressString)
        DoField(field_prefix & "CRAddressLong", thisParty.CRAddressString)
        DoField(field_prefix & "CRAddressLon", thisParty.CRAddressString)
        DoField(field_prefix & "CRAddressLo", thisParty.CRAddressString)
        DoField(field_prefix & "CRAddressL", thisParty.CRAddressString)
        DoField(field_prefix & "CRAddressBlock", thisParty.CRAddressBlock)
        DoField(field_prefix & "CRAddressBloc", thisParty.CRAddressBlock)
        DoField(field_prefix & "CRStreetAddress", thisParty.CRStreetAddress)
        DoField(field_prefix & "CRCityStateZ", thisParty.CRCityStateZip)
        DoField(field_prefix & "CRStAddr", thisParty.CRStreetAddress)
        DoField(field_prefix & "CRFullStAddr", thisParty.CRAddressString)
        DoField(field_prefix & "CRBlkAddr", thisParty.CRAddressBlock)
        DoField(field_prefix & "CRPhone", thisParty.CRphone)

        ' Writes the TPIA attorney fields on both the TPI pass and the Client pass, with the same
        ' values each time.
        FillAttorney("TPIA", thisParty)
    End Sub

    ''' <summary>
    ''' Cell form of FillThirdPartyInsurer, without the CityStateZ, StAddr, FullStAddr and BlkAddr
    ''' names in either address set.
    ''' </summary>
    Private Sub FillThirdPartyInsurerExcel(ByVal field_prefix As String, ByRef thisParty As BranoBexDB.WorkersComp.MA.ThirdPartyInsurer)
        MergeUtils.FillCell(field_prefix & "Name", thisParty.name)
        MergeUtils.FillCell(field_prefix & "Address1", thisParty.address1)
        MergeUtils.FillCell(field_prefix & "Address2", thisParty.address2)
        MergeUtils.FillCell(field_prefix & "City", thisParty.city)
        MergeUtils.FillCell(field_prefix & "State", thisParty.state)
        MergeUtils.FillCell(field_prefix & "StateFull", thisParty.stateFull)
        MergeUtils.FillCell(field_prefix & "Zip", thisParty.zip)
        MergeUtils.FillCell(field_prefix & "AddressString", thisParty.StreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStrin", thisParty.StreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStri", thisParty.StreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStr", thisParty.StreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStringLong", thisParty.AddressString)
        MergeUtils.FillCell(field_prefix & "AddressStringLon", thisParty.AddressString)
        MergeUtils.FillCell(field_prefix & "AddressStringLo", thisParty.AddressString)
        MergeUtils.FillCell(field_prefix & "AddressStringL", thisParty.AddressString)
        MergeUtils.FillCell(field_prefix & "AddressLong", thisParty.AddressString)
        MergeUtils.FillCell(field_prefix & "AddressLon", thisParty.AddressString)
        MergeUtils.FillCell(field_prefix & "AddressLo", thisParty.AddressString)
        MergeUtils.FillCell(field_prefix & "AddressL", thisParty.AddressString)
        MergeUtils.FillCell(field_prefix & "AddressBlock", thisParty.AddressBlock)
        MergeUtils.FillCell(field_prefix & "AddressBloc", thisParty.AddressBlock)
        MergeUtils.FillCell(field_prefix & "StreetAddress", thisParty.StreetAddress)
        MergeUtils.FillCell(field_prefix & "Phone", thisParty.phone)
        MergeUtils.FillCell(field_prefix & "PNum", thisParty.pNum)
        MergeUtils.FillCell(field_prefix & "CFNum", thisParty.cfNum)
        MergeUtils.FillCell(field_prefix & "CRName", thisParty.CRname)
        MergeUtils.FillCell(field_prefix & "CRAddress1", thisParty.CRaddress1)
        MergeUtils.FillCell(field_prefix & "CRAddress2", thisParty.CRaddress2)
        MergeUtils.FillCell(field_prefix & "CRCity", thisParty.CRcity)
        MergeUtils.FillCell(field_prefix & "CRState", thisParty.CRstate)
        MergeUtils.FillCell(field_prefix & "CRStateFull", thisParty.CRstateFull)
        MergeUtils.FillCell(field_prefix & "CRZip", thisParty.CRzip)
        MergeUtils.FillCell(field_prefix & "CRAddressString", thisParty.CRStreetAddress)
        MergeUtils.FillCell(field_prefix & "CRAddressStrin", thisParty.CRStreetAddress)
        MergeUtils.FillCell(field_prefix & "CRAddressStri", thisParty.CRStreetAddress)
        MergeUtils.FillCell(field_prefix & "CRAddressStr", thisParty.CRStreetAddress)
        MergeUtils.FillCell(field_prefix & "CRAddressStringLong", thisParty.CRAddressString)
        MergeUtils.FillCell(field_prefix & "CRAddressStringLon", thisParty.CRAddressString)
        MergeUtils.FillCell(field_prefix & "CRAddressStringLo", thisParty.CRAddressString)
        MergeUtils.FillCell(field_prefix & "CRAddressStringL", thisParty.CRAddressString)
        MergeUtils.FillCell(field_prefix & "CRAddressLong", thisParty.CRAddressString)
        MergeUtils.FillCell(field_prefix & "CRAddressLon", thisParty.CRAddressString)
        MergeUtils.FillCell(field_prefix & "CRAddressLo", thisParty.CRAddressString)
        MergeUtils.FillCell(field_prefix & "CRAddressL", thisParty.CRAddressString)
        MergeUtils.FillCell(field_prefix & "CRAddressBlock", thisParty.CRAddressBlock)
        MergeUtils.FillCell(field_prefix & "CRAddressBloc", thisParty.CRAddressBlock)
        MergeUtils.FillCell(field_prefix & "CRStreetAddress", thisParty.CRStreetAddress)
        MergeUtils.FillCell(field_prefix & "CRPhone", thisParty.CRphone)

        FillAttorneyExcel("TPIA", thisParty)
    End Sub

    ''' <summary>
    ''' Writes a third-party record under field_prefix (TP or Client): name, address with aliases
    ''' and phone, then its attorney under TPA. There are no checkboxes and no second address set.
    ''' </summary>
    Private Sub FillThirdParty(ByVal field_prefix As String, ByRef thisParty As BranoBexDB.WorkersComp.MA.ThirdParty)
        DoField(field_prefix & "Name", thisParty.name)
        DoField(field_prefix & "Address1", thisParty.address1)
        DoField(field_prefix & "Address2", thisParty.address2)
        DoField(field_prefix & "City", thisParty.city)
        DoField(field_prefix & "State", thisParty.state)
        DoField(field_prefix & "StateFull", thisParty.stateFull)
        DoField(field_prefix & "Zip", thisParty.zip)
        ' The same four-spelling street group and eight-name full-address group as the other party
        ' sections, here named like TPAddressStri and TPAddressLon.
        DoField(field_prefix & "AddressString", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStrin", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStri", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStr", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStringLong", thisParty.AddressString)
        DoField(field_prefix & "AddressStringLon", thisParty.AddressString)
        DoField(field_prefix & "AddressStringLo", thisParty.AddressString)
        DoField(field_prefix & "AddressStringL", thisParty.AddressString)
        DoField(field_prefix & "AddressLong", thisParty.AddressString)
        DoField(field_prefix & "AddressLon", thisParty.AddressString)
        DoField(field_prefix & "AddressLo", thisParty.AddressString)
        DoField(field_prefix & "AddressL", thisParty.AddressString)
        DoField(field_prefix & "AddressBlock", thisParty.AddressBlock)
        DoField(field_prefix & "AddressBloc", thisParty.AddressBlock)
        DoField(field_prefix & "StreetAddress", thisParty.StreetAddress)
        DoField(field_prefix & "CityStateZ", thisParty.CityStateZip)
        DoField(field_prefix & "StAddr", thisParty.StreetAddress)
        DoField(field_prefix & "FullStAddr", thisParty.AddressString)
        DoField(field_prefix & "BlkAddr", thisParty.AddressBlock)
        DoField(field_prefix & "Phone", thisParty.phone)

        ' Writes the TPA attorney fields through the ThirdParty overload of FillAttorney.
        FillAttorney("TPA", thisParty)
    End Sub

    ''' <summary>
    ''' Cell form of FillThirdParty, with the shorter alias list and the TPA attorney cells.
    ''' </summary>
    Private Sub FillThirdPartyExcel(ByVal field_prefix As String, ByRef thisParty As BranoBexDB.WorkersComp.MA.ThirdParty)
        MergeUtils.FillCell(field_prefix & "Name", thisParty.name)
        MergeUtils.FillCell(field_prefix & "Address1", thisParty.address1)
        MergeUtils.FillCell(field_prefix & "Address2", thisParty.address2)
        MergeUtils.FillCell(field_prefix & "City", thisParty.city)
        MergeUtils.FillCell(field_prefix & "State", thisParty.state)
        MergeUtils.FillCell(field_prefix & "StateFull", thisParty.stateFull)
        MergeUtils.FillCell(field_prefix & "Zip", thisParty.zip)
        MergeUtils.FillCell(field_prefix & "AddressString", thisParty.StreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStrin", thisParty.StreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStri", thisParty.StreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStr", thisParty.StreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStringLong", thisParty.AddressString)
        MergeUtils.FillCell(field_prefix & "AddressStringLon", thisParty.AddressString)
        MergeUtils.FillCell(field_prefix & "AddressStringLo", thisParty.AddressString)
        MergeUtils.FillCell(field_prefix & "AddressStringL", thisParty.AddressString)
        MergeUtils.FillCell(field_prefix & "AddressLong", thisParty.AddressString)
        MergeUtils.FillCell(field_prefix & "AddressLon", thisParty.AddressString)
        MergeUtils.FillCell(field_prefix & "AddressLo", thisParty.AddressString)
        MergeUtils.FillCell(field_prefix & "AddressL", thisParty.AddressString)
        MergeUtils.FillCell(field_prefix & "AddressBlock", thisParty.AddressBlock)
        MergeUtils.FillCell(field_prefix & "AddressBloc", thisParty.AddressBlock)
        MergeUtils.FillCell(field_prefix & "StreetAddress", thisParty.StreetAddress)
        MergeUtils.FillCell(field_prefix & "Phone", thisParty.phone)

        FillAttorneyExcel("TPA", thisParty)
    End Sub

    ''' <summary>
    ''' Writes the vocational rehabilitation record under fixed VR names: address with aliases,
    ''' phone, and the goal, code, specialist, counselor and referral-date values. It has no
    ''' attorney and is never part of the client section.
    ''' </summary>
    Private Sub FillVocationalRehabilitation(ByRef thisParty As BranoBexDB.WorkersComp.MA.VocationalRehabilitation)
        DoField("VRName", thisParty.name)
        DoField("VRAddress1", thisParty.address1)
        DoField("VRAddress2", thisParty.address2)
        DoField("VRCity", thisParty.city)
        DoField("VRState", thisParty.state)
        DoField("VRStateFull", thisParty.stateFull)
        DoField("VRZip", thisParty.zip)
        ' Same alias pattern again: VRAddressString to VRAddressStr hold StreetAddress, and the
        ' Long and AddressL forms hold AddressString.
        DoField("VRAddressString", thisParty.StreetAddress)
        DoField("VRAddressStrin", thisParty.StreetAddress)
        DoField("VRAddressStri", thisParty.StreetAddress)
        DoField("VRAddressStr", thisParty.StreetAddress)
        DoField("VRAddressStringLong", thisParty.AddressString)
        DoField("VRAddressStringLon", thisParty.AddressString)
        DoField("VRAddressStringLo", thisParty.AddressString)
        DoField("VRAddressStringL", thisParty.AddressString)
        DoField("VRAddressLong", thisParty.AddressString)
        DoField("VRAddressLon", thisParty.AddressString)
        DoField("VRAddressLo", thisParty.AddressString)
        DoField("VRAddressL", thisParty.AddressString)
        DoField("VRAddressBlock", thisParty.AddressBlock)
        DoField("VRAddressBloc", thisParty.AddressBlock)
        DoField("VRStreetAddress", thisParty.StreetAddress)
        DoField("VRCityStateZ", thisParty.CityStateZip)
        DoField("VRStAddr", thisParty.StreetAddress)
        DoField("VRFullStAddr", thisParty.AddressString)
        DoField("VRBlkAddr", thisParty.AddressBlock)
        DoField("VRPhone", thisParty.phone)
        ' These five values are plain text and, like every DoField call, are also written to
        ' numbered copies such as VRGoal1 when present.
        DoField("VRGoal", thisParty.goal)
        DoField("VRDOTCode", thisParty.dotCode)
        DoField("VRSpecialist", thisParty.specialist)
        DoField("VRCounselor", thisParty.counselor)
        DoField("VRReferralDate", thisParty.referralDate)
    End Sub

    ''' <summary>
    ''' Cell form of FillVocationalRehabilitation, with the same VR names minus the four short
    ''' aliases.
    ''' </summary>
    Private Sub FillVocationalRehabilitationExcel(ByRef thisParty As BranoBexDB.WorkersComp.MA.VocationalRehabilitation)
        MergeUtils.FillCell("VRName", thisParty.name)
        MergeUtils.FillCell("VRAddress1", thisParty.address1)
        MergeUtils.FillCell("VRAddress2", thisParty.address2)
        MergeUtils.FillCell("VRCity", thisParty.city)
        MergeUtils.FillCell("VRState", thisParty.state)
        MergeUtils.FillCell("VRStateFull", thisParty.stateFull)
        MergeUtils.FillCell("VRZip", thisParty.zip)
        MergeUtils.FillCell("VRAddressString", thisParty.StreetAddress)
        MergeUtils.FillCell("VRAddressStrin", thisParty.StreetAddress)
        MergeUtils.FillCell("VRAddressStri", thisParty.StreetAddress)
        MergeUtils.FillCell("VRAddressStr", thisParty.StreetAddress)
        MergeUtils.FillCell("VRAddressStringLong", thisParty.AddressString)
        MergeUtils.FillCell("VRAddressStringLon", thisParty.AddressString)
        MergeUtils.FillCell("VRAddressStringLo", thisParty.AddressString)
        MergeUtils.FillCell("VRAddressStringL", thisParty.AddressString)
        MergeUtils.FillCell("VRAddressLong", thisParty.AddressString)
        MergeUtils.FillCell("VRAddressLon", thisParty.AddressString)
        MergeUtils.FillCell("VRAddressLo", thisParty.AddressString)
        MergeUtils.FillCell("VRAddressL", thisParty.AddressString)
        MergeUtils.FillCell("VRAddressBlock", thisParty.AddressBlock)
        MergeUtils.FillCell("VRAddressBloc", thisParty.AddressBlock)
        MergeUtils.FillCell("VRStreetAddress", thisParty.StreetAddress)
        MergeUtils.FillCell("VRPhone", thisParty.phone)
        MergeUtils.FillCell("VRGoal", thisParty.goal)
        MergeUtils.FillCell("VRDOTCode", thisParty.dotCode)
        MergeUtils.FillCell("VRSpecialist", thisParty.specialist)
        MergeUtils.FillCell("VRCounselor", thisParty.counselor)
        MergeUtils.FillCell("VRReferralDate", thisParty.referralDate)
    End Sub

    ''' <summary>
    ''' Writes the attorney data held on an Employee record under field_prefix, either EEA or RQA.
    ''' Each of the five party types has its own overload with the same body, and the compiler picks
    ''' one from the declared type of thisParty, so a new party type needs a new overload pair here.
    ''' The values come from the record's attorney members, not its own address.
    ''' </summary>
    Private Sub FillAttorney(ByVal field_prefix As String, ByRef thisParty As BranoBexDB.WorkersComp.MA.Employee)
        DoField(field_prefix & "FullName", thisParty.aFullName)
        DoField(field_prefix & "BBONum", thisParty.aBBONum)
        ' BBONum and BBO both receive aBBONum, so the template has two names for one value. The
        ' Excel overloads write only BBONum.
        DoField(field_prefix & "BBO", thisParty.aBBONum)
        DoField(field_prefix & "Firm", thisParty.aFirm)
        DoField(field_prefix & "Phone", thisParty.aPhone)
        DoField(field_prefix & "Fax", thisParty.aFax)
        DoField(field_prefix & "Address1", thisParty.aAddress1)
        DoField(field_prefix & "Address2", thisParty.aAddress2)
        DoField(field_prefix & "City", thisParty.aCity)
        DoField(field_prefix & "State", thisParty.aState)
        DoField(field_prefix & "StateFull", thisParty.aStateFull)
        DoField(field_prefix & "Zip", thisParty.aZip)
        ' Same alias split as the party sections: the AddressString spellings get
        ' AttorneyStreetAddress, the Long and AddressL spellings get AttorneyAddressString, and
        ' the block names get AttorneyAddressBlock.
        DoField(field_prefix & "AddressString", thisParty.AttorneyStreetAddress)
        DoField(field_prefix & "AddressStrin", thisParty.AttorneyStreetAddress)
        DoField(field_prefix & "AddressStri", thisParty.AttorneyStreetAddress)
        DoField(field_prefix & "AddressStr", thisParty.AttorneyStreetAddress)
        DoField(field_prefix & "AddressStringLong", thisParty.AttorneyAddressString)
        DoField(field_prefix & "AddressStringLon", thisParty.AttorneyAddressString)
        DoField(field_prefix & "AddressStringLo", thisParty.AttorneyAddressString)
        DoField(field_prefix & "AddressStringL", thisParty.AttorneyAddressString)
        DoField(field_prefix & "AddressLong", thisParty.AttorneyAddressString)
        DoField(field_prefix & "AddressLon", thisParty.AttorneyAddressString)
        DoField(field_prefix & "AddressLo", thisParty.AttorneyAddressString)
        DoField(field_prefix & "AddressL", thisParty.AttorneyAddressString)
        DoField(field_prefix & "AddressBlock", thisParty.AttorneyAddressBlock)
        DoField(field_prefix & "AddressBloc", thisParty.AttorneyAddressBlock)
        DoField(field_prefix & "StreetAddress", thisParty.AttorneyStreetAddress)
        ' CityStateZ and the three short names after it are written only on the document path; the
        ' Excel overload stops at StreetAddress.
        DoField(field_prefix & "CityStateZ", thisParty.AttorneyCityStateZip)
        DoField(field_prefix & "StAddr", thisParty.AttorneyStreetAddress)
        DoField(field_prefix & "FullStAddr", thisParty.AttorneyAddressString)
        DoField(field_prefix & "BlkAddr", thisParty.AttorneyAddressBlock)
    End Sub

    ''' <summary>
    ''' Cell form of the Employee attorney overload: no BBO alias and none of the CityStateZ,
    ''' StAddr, FullStAddr or BlkAddr names.
    ''' </summary>
    Private Sub FillAttorneyExcel(ByVal field_prefix As String, ByRef thisParty As BranoBexDB.WorkersComp.MA.Employee)
        MergeUtils.FillCell(field_prefix & "FullName", thisParty.aFullName)
        MergeUtils.FillCell(field_prefix & "BBONum", thisParty.aBBONum)
        MergeUtils.FillCell(field_prefix & "Firm", thisParty.aFirm)
        MergeUtils.FillCell(field_prefix & "Phone", thisParty.aPhone)
        MergeUtils.FillCell(field_prefix & "Fax", thisParty.aFax)
        MergeUtils.FillCell(field_prefix & "Address1", thisParty.aAddress1)
        MergeUtils.FillCell(field_prefix & "Address2", thisParty.aAddress2)
        MergeUtils.FillCell(field_prefix & "City", thisParty.aCity)
        MergeUtils.FillCell(field_prefix & "State", thisParty.aState)
        MergeUtils.FillCell(field_prefix & "StateFull", thisParty.aStateFull)
        MergeUtils.FillCell(field_prefix & "Zip", thisParty.aZip)
        MergeUtils.FillCell(field_prefix & "AddressString", thisParty.AttorneyStreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStrin", thisParty.AttorneyStreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStri", thisParty.AttorneyStreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStr", thisParty.AttorneyStreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStringLong", thisParty.AttorneyAddressString)
        MergeUtils.FillCell(field_prefix & "AddressStringLon", thisParty.AttorneyAddressString)
        MergeUtils.FillCell(field_prefix & "AddressStringLo", thisParty.AttorneyAddressString)
        MergeUtils.FillCell(field_prefix & "AddressStringL", thisParty.AttorneyAddressString)
        MergeUtils.FillCell(field_prefix & "AddressLong", thisParty.AttorneyAddressString)
        MergeUtils.FillCell(field_prefix & "AddressLon", thisParty.AttorneyAddressString)
        MergeUtils.FillCell(field_prefix & "AddressLo", thisParty.AttorneyAddressString)
        MergeUtils.FillCell(field_prefix & "AddressL", thisParty.AttorneyAddressString)
        MergeUtils.FillCell(field_prefix & "AddressBlock", thisParty.AttorneyAddressBlock)
        MergeUtils.FillCell(field_prefix & "AddressBloc", thisParty.AttorneyAddressBlock)
        MergeUtils.FillCell(field_prefix & "StreetAddress", thisParty.AttorneyStreetAddress)
    End Sub

    ''' <summary>
    ''' Employer overload, with the same field set as the Employee overload.
    ''' </summary>
    Private Sub FillAttorney(ByVal field_prefix As String, ByRef thisParty As BranoBexDB.WorkersComp.MA.Employer)
        DoField(field_prefix & "FullName", thisParty.aFullName)
        DoField(field_prefix & "BBONum", thisParty.aBBONum)
        ' As in the Employee overload, BBO repeats the BBONum value, and this name exists only on
        ' the document path.
        DoField(field_prefix & "BBO", thisParty.aBBONum)
        DoField(field_prefix & "Firm", thisParty.aFirm)
        DoField(field_prefix & "Phone", thisParty.aPhone)
        DoField(field_prefix & "Fax", thisParty.aFax)
        DoField(field_prefix & "Address1", thisParty.aAddress1)
        DoField(field_prefix & "Address2", thisParty.aAddress2)
        DoField(field_prefix & "City", thisParty.aCity)
        DoField(field_prefix & "State", thisParty.aState)
        DoField(field_prefix & "StateFull", thisParty.aStateFull)
        DoField(field_prefix & "Zip", thisParty.aZip)
        DoField(field_prefix & "AddressString", thisParty.AttorneyStreetAddress)
        DoField(field_prefix & "AddressStrin", thisParty.AttorneyStreetAddress)
        DoField(field_prefix & "AddressStri", thisParty.AttorneyStreetAddress)
        DoField(field_prefix & "AddressStr", thisParty.AttorneyStreetAddress)
        DoField(field_prefix & "AddressStringLong", thisParty.AttorneyAddressString)
        DoField(field_prefix & "AddressStringLon", thisParty.AttorneyAddressString)
        DoField(field_prefix & "AddressStringLo", thisParty.AttorneyAddressString)
        DoField(field_prefix & "AddressStringL", thisParty.AttorneyAddressString)
        DoField(field_prefix & "AddressLong", thisParty.AttorneyAddressString)
        DoField(field_prefix & "AddressLon", thisParty.AttorneyAddressString)
        DoField(field_prefix & "AddressLo", thisParty.AttorneyAddressString)
        DoField(field_prefix & "AddressL", thisParty.AttorneyAddressString)
        DoField(field_prefix & "AddressBlock", thisParty.AttorneyAddressBlock)
        DoField(field_prefix & "AddressBloc", thisParty.AttorneyAddressBlock)
        DoField(field_prefix & "StreetAddress", thisParty.AttorneyStreetAddress)
        DoField(field_prefix & "CityStateZ", thisParty.AttorneyCityStateZip)
        DoField(field_prefix & "StAddr", thisParty.AttorneyStreetAddress)
        DoField(field_prefix & "FullStAddr", thisParty.AttorneyAddressString)
        DoField(field_prefix & "BlkAddr", thisParty.AttorneyAddressBlock)
    End Sub

    ''' <summary>
    ''' Employer cell overload, writing the same cells as the Employee one, for the ERA prefix and,
    ''' when the employer is the client, RQA.
    ''' </summary>
    Private Sub FillAttorneyExcel(ByVal field_prefix As String, ByRef thisParty As BranoBexDB.WorkersComp.MA.Employer)
        MergeUtils.FillCell(field_prefix & "FullName", thisParty.aFullName)
        MergeUtils.FillCell(field_prefix & "BBONum", thisParty.aBBONum)
        MergeUtils.FillCell(field_prefix & "Firm", thisParty.aFirm)
        MergeUtils.FillCell(field_prefix & "Phone", thisParty.aPhone)
        MergeUtils.FillCell(field_prefix & "Fax", thisParty.aFax)
        MergeUtils.FillCell(field_prefix & "Address1", thisParty.aAddress1)
        MergeUtils.FillCell(field_prefix & "Address2", thisParty.aAddress2)
        MergeUtils.FillCell(field_prefix & "City", thisParty.aCity)
        MergeUtils.FillCell(field_prefix & "State", thisParty.aState)
        MergeUtils.FillCell(field_prefix & "StateFull", thisParty.aStateFull)
        MergeUtils.FillCell(field_prefix & "Zip", thisParty.aZip)
        MergeUtils.FillCell(field_prefix & "AddressString", thisParty.AttorneyStreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStrin", thisParty.AttorneyStreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStri", thisParty.AttorneyStreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStr", thisParty.AttorneyStreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStringLong", thisParty.AttorneyAddressString)
        MergeUtils.FillCell(field_prefix & "AddressStringLon", thisParty.AttorneyAddressString)
        MergeUtils.FillCell(field_prefix & "AddressStringLo", thisParty.AttorneyAddressString)
        MergeUtils.FillCell(field_prefix & "AddressStringL", thisParty.AttorneyAddressString)
        MergeUtils.FillCell(field_prefix & "AddressLong", thisParty.AttorneyAddressString)
        MergeUtils.FillCell(field_prefix & "AddressLon", thisParty.AttorneyAddressString)
        MergeUtils.FillCell(field_prefix & "AddressLo", thisParty.AttorneyAddressString)
        MergeUtils.FillCell(field_prefix & "AddressL", thisParty.AttorneyAddressString)
        MergeUtils.FillCell(field_prefix & "AddressBlock", thisParty.AttorneyAddressBlock)
        MergeUtils.FillCell(field_prefix & "AddressBloc", thisParty.AttorneyAddressBlock)
        MergeUtils.FillCell(field_prefix & "StreetAddress", thisParty.AttorneyStreetAddress)
    End Sub

    ''' <summary>
    ''' Insurer overload, used for the IRA fields and, when the insurer is the client, for RQA.
    ''' </summary>
    Private Sub FillAttorney(ByVal field_prefix As String, ByRef thisParty As BranoBexDB.WorkersComp.MA.Insurer)
        DoField(field_prefix & "FullName", thisParty.aFullName)
        DoField(field_prefix & "BBONum", thisParty.aBBONum)
        DoField(field_prefix & "BBO", thisParty.aBBONum)
        DoField(field_prefix & "Firm", thisParty.aFirm)
        DoField(field_prefix & "Phone", thisParty.aPhone)
        DoField(field_prefix & "Fax", thisParty.aFax)
        DoField(field_prefix & "Address1", thisParty.aAddress1)
        DoField(field_prefix & "Address2", thisParty.aAddress2)
        DoField(field_prefix & "City", thisParty.aCity)
        DoField(field_prefix & "State", thisParty.aState)
        DoField(field_prefix & "StateFull", thisParty.aStateFull)
        DoField(field_prefix & "Zip", thisParty.aZip)
        DoField(field_prefix & "AddressString", thisParty.AttorneyStreetAddress)
        DoField(field_prefix & "AddressStrin", thisParty.AttorneyStreetAddress)
        DoField(field_prefix & "AddressStri", thisParty.AttorneyStreetAddress)
        DoField(field_prefix & "AddressStr", thisParty.AttorneyStreetAddress)
        DoField(field_prefix & "AddressStringLong", thisParty.AttorneyAddressString)
        DoField(field_prefix & "AddressStringLon", thisParty.AttorneyAddressString)
        DoField(field_prefix & "AddressStringLo", thisParty.AttorneyAddressString)
        DoField(field_prefix & "AddressStringL", thisParty.AttorneyAddressString)
        DoField(field_prefix & "AddressLong", thisParty.AttorneyAddressString)
        DoField(field_prefix & "AddressLon", thisParty.AttorneyAddressString)
        DoField(field_prefix & "AddressLo", thisParty.AttorneyAddressString)
        DoField(field_prefix & "AddressL", thisParty.AttorneyAddressString)
        DoField(field_prefix & "AddressBlock", thisParty.AttorneyAddressBlock)
        DoField(field_prefix & "AddressBloc", thisParty.AttorneyAddressBlock)
        DoField(field_prefix & "StreetAddress", thisParty.AttorneyStreetAddress)
        DoField(field_prefix & "CityStateZ", thisParty.AttorneyCityStateZip)
        DoField(field_prefix & "StAddr", thisParty.AttorneyStreetAddress)
        DoField(field_prefix & "FullStAddr", thisParty.AttorneyAddressString)
        DoField(field_prefix & "BlkAddr", thisParty.AttorneyAddressBlock)
    End Sub

    ''' <summary>
    ''' Insurer cell overload, writing the same cell list as the others, without BBO.
    ''' </summary>
    Private Sub FillAttorneyExcel(ByVal field_prefix As String, ByRef thisParty As BranoBexDB.WorkersComp.MA.Insurer)
        MergeUtils.FillCell(field_prefix & "FullName", thisParty.aFullName)
        MergeUtils.FillCell(field_prefix & "BBONum", thisParty.aBBONum)
        MergeUtils.FillCell(field_prefix & "Firm", thisParty.aFirm)
        MergeUtils.FillCell(field_prefix & "Phone", thisParty.aPhone)
        MergeUtils.FillCell(field_prefix & "Fax", thisParty.aFax)
        MergeUtils.FillCell(field_prefix & "Address1", thisParty.aAddress1)
        MergeUtils.FillCell(field_prefix & "Address2", thisParty.aAddress2)
        MergeUtils.FillCell(field_prefix & "City", thisParty.aCity)
        MergeUtils.FillCell(field_prefix & "State", thisParty.aState)
        MergeUtils.FillCell(field_prefix & "StateFull", thisParty.aStateFull)
        MergeUtils.FillCell(field_prefix & "Zip", thisParty.aZip)
        MergeUtils.FillCell(field_prefix & "AddressString", thisParty.AttorneyStreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStrin", thisParty.AttorneyStreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStri", thisParty.AttorneyStreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStr", thisParty.AttorneyStreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStringLong", thisParty.AttorneyAddressString)
        MergeUtils.FillCell(field_prefix & "AddressStringLon", thisParty.AttorneyAddressString)
        MergeUtils.FillCell(field_prefix & "AddressStringLo", thisParty.AttorneyAddressString)
        MergeUtils.FillCell(field_prefix & "AddressStringL", thisParty.AttorneyAddressString)
        MergeUtils.FillCell(field_prefix & "AddressLong", thisParty.AttorneyAddressString)
        MergeUtils.FillCell(field_prefix & "AddressLon", thisParty.AttorneyAddressString)
        MergeUtils.FillCell(field_prefix & "AddressLo", thisParty.AttorneyAddressString)
        MergeUtils.FillCell(field_prefix & "AddressL", thisParty.AttorneyAddressString)
        MergeUtils.FillCell(field_prefix & "AddressBlock", thisParty.AttorneyAddressBlock)
        MergeUtils.FillCell(field_prefix & "AddressBloc", thisParty.AttorneyAddressBlock)
        MergeUtils.FillCell(field_prefix & "StreetAddress", thisParty.AttorneyStreetAddress)
    End Sub

    ''' <summary>
    ''' Third-party overload, used for TPA and for RQA when the third party is the client.
    ''' </summary>
    Private Sub FillAttorney(ByVal field_prefix As String, ByRef thisParty As BranoBexDB.WorkersComp.MA.ThirdParty)
        DoField(field_prefix & "FullName", thisParty.aFullName)
        DoField(field_prefix & "BBONum", thisParty.aBBONum)
        DoField(field_prefix & "BBO", thisParty.aBBONum)
        DoField(field_prefix & "Firm", thisParty.aFirm)
        DoField(field_prefix & "Phone", thisParty.aPhone)
        DoField(field_prefix & "Fax", thisParty.aFax)
        DoField(field_prefix & "Address1", thisParty.aAddress1)
        DoField(field_prefix & "Address2", thisParty.aAddress2)
        DoField(field_prefix & "City", thisParty.aCity)
        DoField(field_prefix & "State", thisParty.aState)
        DoField(field_prefix & "StateFull", thisParty.aStateFull)
        DoField(field_prefix & "Zip", thisParty.aZip)
        DoField(field_prefix & "AddressString", thisParty.AttorneyStreetAddress)
        DoField(field_prefix & "AddressStrin", thisParty.AttorneyStreetAddress)
        DoField(field_prefix & "AddressStri", thisParty.AttorneyStreetAddress)
        DoField(field_prefix & "AddressStr", thisParty.AttorneyStreetAddress)
        DoField(field_prefix & "AddressStringLong", thisParty.AttorneyAddressString)
        DoField(field_prefix & "AddressStringLon", thisParty.AttorneyAddressString)
        DoField(field_prefix & "AddressStringLo", thisParty.AttorneyAddressString)
        DoField(field_prefix & "AddressStringL", thisParty.AttorneyAddressString)
        DoField(field_prefix & "AddressLong", thisParty.AttorneyAddressString)
        DoField(field_prefix & "AddressLon", thisParty.AttorneyAddressString)
        DoField(field_prefix & "AddressLo", thisParty.AttorneyAddressString)
        DoField(field_prefix & "AddressL", thisParty.AttorneyAddressString)
        DoField(field_prefix & "AddressBlock", thisParty.AttorneyAddressBlock)
        DoField(field_prefix & "AddressBloc", thisParty.AttorneyAddressBlock)
        DoField(field_prefix & "StreetAddress", thisParty.AttorneyStreetAddress)
        DoField(field_prefix & "CityStateZ", thisParty.AttorneyCityStateZip)
        DoField(field_prefix & "StAddr", thisParty.AttorneyStreetAddress)
        DoField(field_prefix & "FullStAddr", thisParty.AttorneyAddressString)
        DoField(field_prefix & "BlkAddr", thisParty.AttorneyAddressBlock)
    End Sub

    ''' <summary>
    ''' Third-party cell overload, used for TPA cells and, on the client pass, RQA cells.
    ''' </summary>
    Private Sub FillAttorneyExcel(ByVal field_prefix As String, ByRef thisParty As BranoBexDB.WorkersComp.MA.ThirdParty)
        MergeUtils.FillCell(field_prefix & "FullName", thisParty.aFullName)
        MergeUtils.FillCell(field_prefix & "BBONum", thisParty.aBBONum)
        MergeUtils.FillCell(field_prefix & "Firm", thisParty.aFirm)
        MergeUtils.FillCell(field_prefix & "Phone", thisParty.aPhone)
        MergeUtils.FillCell(field_prefix & "Fax", thisParty.aFax)
        MergeUtils.FillCell(field_prefix & "Address1", thisParty.aAddress1)
        MergeUtils.FillCell(field_prefix & "Address2", thisParty.aAddress2)
        MergeUtils.FillCell(field_prefix & "City", thisParty.aCity)
        MergeUtils.FillCell(field_prefix & "State", thisParty.aState)
        MergeUtils.FillCell(field_prefix & "StateFull", thisParty.aStateFull)
        MergeUtils.FillCell(field_prefix & "Zip", thisParty.aZip)
        MergeUtils.FillCell(field_prefix & "AddressString", thisParty.AttorneyStreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStrin", thisParty.AttorneyStreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStri", thisParty.AttorneyStreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStr", thisParty.AttorneyStreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStringLong", thisParty.AttorneyAddressString)
        MergeUtils.FillCell(field_prefix & "AddressStringLon", thisParty.AttorneyAddressString)
        MergeUtils.FillCell(field_prefix & "AddressStringLo", thisParty.AttorneyAddressString)
        MergeUtils.FillCell(field_prefix & "AddressStringL", thisParty.AttorneyAddressString)
        MergeUtils.FillCell(field_prefix & "AddressLong", thisParty.AttorneyAddressString)
        MergeUtils.FillCell(field_prefix & "AddressLon", thisParty.AttorneyAddressString)
        MergeUtils.FillCell(field_prefix & "AddressLo", thisParty.AttorneyAddressString)
        MergeUtils.FillCell(field_prefix & "AddressL", thisParty.AttorneyAddressString)
        MergeUtils.FillCell(field_prefix & "AddressBlock", thisParty.AttorneyAddressBlock)
        MergeUtils.FillCell(field_prefix & "AddressBloc", thisParty.AttorneyAddressBlock)
        MergeUtils.FillCell(field_prefix & "StreetAddress", thisParty.AttorneyStreetAddress)
    End Sub

    ''' <summary>
    ''' Third-party insurer overload, used for TPIA and for RQA when that insurer is the client.
    ''' </summary>
    Private Sub FillAttorney(ByVal field_prefix As String, ByRef thisParty As BranoBexDB.WorkersComp.MA.ThirdPartyInsurer)
        DoField(field_prefix & "FullName", thisParty.aFullName)
        DoField(field_prefix & "BBONum", thisParty.aBBONum)
        DoField(field_prefix & "BBO", thisParty.aBBONum)
        DoField(field_prefix & "Firm", thisParty.aFirm)
        DoField(field_prefix & "Phone", thisParty.aPhone)
        DoField(field_prefix & "Fax", thisParty.aFax)
        DoField(field_prefix & "Address1", thisParty.aAddress1)
        DoField(field_prefix & "Address2", thisParty.aAddress2)
        DoField(field_prefix & "City", thisParty.aCity)
        DoField(field_prefix & "State", thisParty.aState)
        DoField(field_prefix & "StateFull", thisParty.aStateFull)
        DoField(field_prefix & "Zip", thisParty.aZip)
        DoField(field_prefix & "AddressString", thisParty.AttorneyStreetAddress)
        DoField(field_prefix & "AddressStrin", thisParty.AttorneyStreetAddress)
        DoField(field_prefix & "AddressStri", thisParty.AttorneyStreetAddress)
        DoField(field_prefix & "AddressStr", thisParty.AttorneyStreetAddress)
        DoField(field_prefix & "AddressStringLong", thisParty.AttorneyAddressString)
        DoField(field_prefix & "AddressStringLon", thisParty.AttorneyAddressString)
        DoField(field_prefix & "AddressStringLo", thisParty.AttorneyAddressString)
        DoField(field_prefix & "AddressStringL", thisParty.AttorneyAddressString)
        DoField(field_prefix & "AddressLong", thisParty.AttorneyAddressString)
        DoField(field_prefix & "AddressLon", thisParty.AttorneyAddressString)
        DoField(field_prefix & "AddressLo", thisParty.AttorneyAddressString)
        DoField(field_prefix & "AddressL", thisParty.AttorneyAddressString)
        DoField(field_prefix & "AddressBlock", thisParty.AttorneyAddressBlock)
        DoField(field_prefix & "AddressBloc", thisParty.AttorneyAddressBlock)
        DoField(field_prefix & "StreetAddress", thisParty.AttorneyStreetAddress)
        DoField(field_prefix & "CityStateZ", thisParty.AttorneyCityStateZip)
        DoField(field_prefix & "StAddr", thisParty.AttorneyStreetAddress)
        DoField(field_prefix & "FullStAddr", thisParty.AttorneyAddressString)
        DoField(field_prefix & "BlkAddr", thisParty.AttorneyAddressBlock)
    End Sub

    ''' <summary>
    ''' Third-party insurer cell overload, the last of the five cell overloads.
    ''' </summary>
    Private Sub FillAttorneyExcel(ByVal field_prefix As String, ByRef thisParty As BranoBexDB.WorkersComp.MA.ThirdPartyInsurer)
        MergeUtils.FillCell(field_prefix & "FullName", thisParty.aFullName)
        MergeUtils.FillCell(field_prefix & "BBONum", thisParty.aBBONum)
        MergeUtils.FillCell(field_prefix & "Firm", thisParty.aFirm)
        MergeUtils.FillCell(field_prefix & "Phone", thisParty.aPhone)
        MergeUtils.FillCell(field_prefix & "Fax", thisParty.aFax)
        MergeUtils.FillCell(field_prefix & "Address1", thisParty.aAddress1)
        MergeUtils.FillCell(field_prefix & "Address2", thisParty.aAddress2)
        MergeUtils.FillCell(field_prefix & "City", thisParty.aCity)
        MergeUtils.FillCell(field_prefix & "State", thisParty.aState)
        MergeUtils.FillCell(field_prefix & "StateFull", thisParty.aStateFull)
        MergeUtils.FillCell(field_prefix & "Zip", thisParty.aZip)
        MergeUtils.FillCell(field_prefix & "AddressString", thisParty.AttorneyStreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStrin", thisParty.AttorneyStreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStri", thisParty.AttorneyStreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStr", thisParty.AttorneyStreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStringLong", thisParty.AttorneyAddressString)
        MergeUtils.FillCell(field_prefix & "AddressStringLon", thisParty.AttorneyAddressString)
        MergeUtils.FillCell(field_prefix & "AddressStringLo", thisParty.AttorneyAddressString)
        MergeUtils.FillCell(field_prefix & "AddressStringL", thisParty.AttorneyAddressString)
        MergeUtils.FillCell(field_prefix & "AddressLong", thisParty.AttorneyAddressString)
        MergeUtils.FillCell(field_prefix & "AddressLon", thisParty.AttorneyAddressString)
        MergeUtils.FillCell(field_prefix & "AddressLo", thisParty.AttorneyAddressString)
        MergeUtils.FillCell(field_prefix & "AddressL", thisParty.AttorneyAddressString)
        MergeUtils.FillCell(field_prefix & "AddressBlock", thisParty.AttorneyAddressBlock)
        MergeUtils.FillCell(field_prefix & "AddressBloc", thisParty.AttorneyAddressBlock)
        MergeUtils.FillCell(field_prefix & "StreetAddress", thisParty.AttorneyStreetAddress)
    End Sub

    ''' <summary>
    ''' Joins the non-empty entries of theNames with a comma and a space, keeping list order. The
    ''' list is only read, although it is passed ByRef. An empty list, or one holding only Nothing
    ''' and empty strings, gives an empty string.
    ''' </summary>
    Private Function MakeNameList(ByRef theNames As List(Of String)) As String
        Dim result As New StringBuilder
        For Each name In theNames
            ' Empty entries are skipped, and a separator is added only once some text has been
            ' written. For example, ("", "Ann", "", "Bo") gives "Ann, Bo".
            If String.IsNullOrEmpty(name) Then Continue For
            If result.Length > 0 Then result.Append(", ")
            result.Append(name)
        Next
        Return result.ToString
    End Function


    ''' <summary>
    ''' Writes stringData to field_name and to numbered copies of it, so a template can show one
    ''' value in several places. The base name and suffix 1 are written without checking
    ''' documentFields. From suffix 2 on, the loop stops at the first number that is not a key
    ''' there, and 20 is the highest suffix tried.
    ''' </summary>
    Private Sub DoField(ByVal field_name As String, ByVal stringData As String)
        MergeUtils.FillField(field_name, stringData)
        For i = 1 To 20
            ' VB's And evaluates both sides, so ContainsKey is also called when i = 1, but its
            ' result only matters from i = 2. Example: with TPName, TPName1, TPName2 and TPName4
            ' in documentFields, the writes go to TPName, TPName1 and TPName2, and the loop stops
            ' at 3, so TPName4 is not filled.
            If i > 1 And Not MergeUtils.documentFields.ContainsKey(field_name & i) Then Exit For
            MergeUtils.FillField(field_name & i, stringData)
        Next
    End Sub

    ''' <summary>
    ''' Applies the same numbered-copy rule as DoField to dropdowns: the base name and suffix 1 are
    ''' set to selected_index, then suffixes 2 to 20 for as long as they exist in documentFields.
    ''' </summary>
    Private Sub DoDropDown(ByVal field_name As String, ByVal selected_index As Integer)
        MergeUtils.FillDropdown(field_name, selected_index)
        For i = 1 To 20
            ' Stops at the first gap, exactly as in DoField, so dropdown copies are reached only
            ' when their numbering has no holes.
            If i > 1 And Not MergeUtils.documentFields.ContainsKey(field_name & i) Then Exit For
            MergeUtils.FillDropdown(field_name & i, selected_index)
        Next
    End Sub

End Module
