' Fills a Rhode Island family-court form from one case record, in two ways: MergeDocument writes
' into a word-processing document through DoField, DoCheckbox and DoDropDown, and MergeSpreadsheet
' writes into a spreadsheet through FillCell. Both load the case's parties, its flagged children,
' the firm attorney and the opposing counsel, and sort the parties into roles by position and
' gender. They then fill the case, marriage, date and court fields, followed by each role's party
' and attorney fields under a short prefix such as "P" and "PA". Children come next under numbered
' prefixes CH1, CH2 and so on, and then the child counts and wording. Both run on a
' BackgroundWorker, report progress through it and stop early when cancellation is pending; a
' field named prefix plus suffix, e.g. "D" and "City" giving DCity, receives the matching value.
Imports GemBox.Document
Imports System.ComponentModel
Imports BranoBexDB
Imports BranoBexDB.Divorce.Common
Module RIFamilyMerge

#Region "RIFamily Merge"
    ''' <summary>
    ''' Merges one case into the open document held in docObject, whose field names are looked up in
    ''' documentFields, so both must be ready before this runs on the worker thread. The work is in
    ''' four steps: load the data, repeat the Children range, fill the flat case fields, then fill
    ''' nine party roles and each flagged child. On cancellation it sets e.Cancel and returns early,
    ''' leaving the document partly filled.
    ''' </summary>
    Friend Sub MergeDocument(ByRef theCase As TLCase, ByRef myBackgroundWorker As BackgroundWorker, ByVal e As DoWorkEventArgs)
        Dim swatch As Stopwatch = New Stopwatch

        ' ReportProgress throws InvalidOperationException unless the worker was created with
        ' WorkerReportsProgress set to True, so the caller must enable it before starting this
        ' merge.
        myBackgroundWorker.ReportProgress(0) 'To provide feedback to user

#Region "Variables"
        ' Each role starts as a fresh Party, so a role that no party in the case matches still
        ' hands an object to FillParty rather than Nothing.
        Dim theClient As New Party
        Dim theNonclient As New Party
        Dim thePlaintiff As New Party
        Dim theDefendant As New Party
        Dim theChildTail As New Party
        Dim thePetitioner As New Party
        Dim theNominee As New Party
        Dim cClient As New Party
        Dim cNonclient As New Party
        Dim theAttorney As New Attorney
        Dim theFirm As FirmInfo = BranoBexDB.FirmInfo.GetFirm()
        Dim theOpposingCounsel As New OpposingCounsel

        ' Only children with flagSpecial set are added. Their order here, as returned by
        ' GetChildren, decides which child becomes CH1, CH2 and so on, and this list alone drives
        ' every child count below.
        Dim childrenList As New ArrayList
        Dim partiesList As New ArrayList
        Dim i As Integer ' loop counter
        Dim uCount As Integer
#End Region

#Region "Create Objects to for Merge"
        ' create a Client object
        partiesList = Party.GetParties(theCase.index)
        ' A party can fill several roles at once, and a later party overwrites an earlier one in
        ' the same role. Example: a client who is the Plaintiff with gender "1" becomes theClient,
        ' thePlaintiff, cClient and thePetitioner. If two parties have gender "1", the second one
        ' listed wins cClient and thePetitioner.
        For Each trialParty As Party In partiesList
            If trialParty.positionInCase = theCase.clientPosition Then theClient = trialParty
            If trialParty.positionInCase = theCase.nmcPosition Then theNonclient = trialParty
            If trialParty.positionInCase = "Defendant" Then theDefendant = trialParty
            If trialParty.positionInCase = "Plaintiff" Then thePlaintiff = trialParty
            ' Gender "1" feeds the F and H prefixes and gender "0" feeds the M and W prefixes,
            ' matching FillParty, which treats "1" as male and "0" as female. Any other gender
            ' value leaves those four roles as empty Party objects.
            If trialParty.gender = "1" Then
                cClient = trialParty
                thePetitioner = trialParty
            End If
            If trialParty.gender = "0" Then
                cNonclient = trialParty
                theNominee = trialParty
            End If
        Next

        ' Children without flagSpecial are skipped entirely. They get no CH fields, are left out
        ' of the Children range and are not counted in CHCount or in the under-18 tally.
        For Each thisChild As Divorce.Common.Child In Divorce.Common.Child.GetChildren(theCase.index)
            If thisChild.flagSpecial Then
                childrenList.Add(thisChild)
            End If
        Next
        'get case party attorney object
        theAttorney = Attorney.GetAttorney(theCase.aReference)
        ' The case-level opposing counsel comes from ocReference. Parties in neither the client
        ' nor the non-client position instead get counsel looked up through their own custom5
        ' value further down.
        theOpposingCounsel = Divorce.Common.OpposingCounsel.GetOpposingCounsel(theCase.ocReference)

#End Region

        swatch.Start()
#Region "Fill In Marriage Certificate" 'Moved to the top
        'Fill table in Marriage Certificate document
        If MergeRangeExists("Children") Then
            ' GemBox's MailMerge.Execute with a range name repeats the "Children" merge range once
            ' per item in childrenList. The MergeRangeExists guard lets templates without such a
            ' range skip this step instead of calling Execute on a range that is not there.
            docObject.MailMerge.Execute(childrenList, "Children")
        End If
        ' This is the first of only two cancellation checks. The other runs once per child, so a
        ' cancel request during the flat field and party filling is not acted on until the child
        ' loop starts.
        If myBackgroundWorker.CancellationPending Then
            e.Cancel = True
            Exit Sub
        End If

#End Region

#Region "Fill In Data Fields"

        ' DoField fills the bare name and also its numbered copies, so CaseName, CaseName1,
        ' CaseName2 and so on all receive the case name.
        DoField("CaseName", theCase.caseName)
        DoField("CaseDocket", theCase.docketNo)
        DoField("CaseDocketNo", theCase.docketNo)
        DoField("CaseCounty", theCase.county)

        DoField("Division", theCase.division)

        DoField("MRCity", theCase.cityOfMarriage)
        DoField("MRCounty", theCase.countyOfMarriage)
        DoField("MRState", theCase.stateOfMarriage)
        DoField("MRStateFull", theCase.stateOfMarriageFull)
        ' The raw marriage-date string is written whatever it holds. The day, month and year parts
        ' are written only when IsDate accepts it, because CDate would throw on text such as
        ' "unknown".
        DoField("MRDOM", theCase.dateOfMarriage)
        If IsDate(theCase.dateOfMarriage) Then
            ' The day, month and year are written as numbers, e.g. 14, 2 and 2015 for 14 February
            ' 2015. The month is a number here, unlike DateCurrentMonth, which gets the month
            ' name.
            DoField("MRDayOM", CDate(theCase.dateOfMarriage).Day)
            DoField("MRMonthOM", CDate(theCase.dateOfMarriage).Month)
            DoField("MRYearOM", CDate(theCase.dateOfMarriage).Year)
        End If

        DoField("MRDOD", theCase.dateOfDivorce)
        If IsDate(theCase.dateOfDivorce) Then
            DoField("MRDayOD", CDate(theCase.dateOfDivorce).Day)
            DoField("MRMonthOD", CDate(theCase.dateOfDivorce).Month)
            DoField("MRYearOD", CDate(theCase.dateOfDivorce).Year)
        End If


        ' Skipped when the marriage date cannot be parsed, so MRLengthMonths and MRLengthYears
        ' keep whatever the template held.
        If IsDate(theCase.dateOfMarriage) Then
            DoField("MRLengthMonths", DateDiff(DateInterval.Month, CDate(theCase.dateOfMarriage), Date.Today))
            ' DateDiff with DateInterval.Month counts month boundaries crossed, not whole months:
            ' married on 31 January and run on 1 February gives 1. The years value is that count
            ' divided by 12 with integer division, so 30 months gives 2.
            DoField("MRLengthYears", (DateDiff(DateInterval.Month, CDate(theCase.dateOfMarriage), Date.Today) \ 12))
        End If

        ' The married-address values are read from the case record as stored. MLAddressString and
        ' MLAddressStringLong come from the case's own street-address and full-address properties
        ' rather than being built here.
        DoField("MLAddress1", theCase.marriedAddress1)
        DoField("MLAddress2", theCase.marriedAddress2)
        DoField("MLCity", theCase.marriedCity)
        DoField("MLState", theCase.marriedState)

        DoField("MLCity", theCase.marriedCity)
        DoField("MLCounty", theCase.marriedCounty)
        DoField("MLState", theCase.marriedState)
        DoField("MLZip", theCase.marriedZip)
        DoField("MLDate", theCase.marriedLastDate)
        DoField("MLAddressString", theCase.MarriedStreetAddress)
        DoField("MLAddressStringLong", theCase.MarriedAddressString)
        DoField("MLDate", theCase.marriedLastDate)

        ' The same IsDate guard as the marriage date, so an unparsable last-married-together date
        ' only fills MLDate with its raw text.
        If IsDate(theCase.marriedLastDate) Then
            DoField("MLDay", CDate(theCase.marriedLastDate).Day)
            DoField("MLMonth", CDate(theCase.marriedLastDate).Month)
            DoField("MLYear", CDate(theCase.marriedLastDate).Year)
        End If

        'Current Date
        FillField("DateCurrent", Date.Today.ToString("d"))
        ' The current-date fields go through FillField directly rather than DoField, so only the
        ' exact names are filled and no numbered copies such as DateCurrentDay1 are looked for.
        FillField("DateCurrentDay", Date.Today.Day)
        ' GetMonthName follows the current culture, so an en-US machine in February writes
        ' "February". DateCurrent above likewise uses the culture's short-date pattern "d".
        FillField("DateCurrentMonth", System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.GetMonthName(Date.Today.Month))
        FillField("DateCurrentYear", Date.Today.Year)

        ' A county not listed here (or an empty one) matches no Case, so no court checkbox is
        ' ticked and CourtAddressLine and CourtAddressBlock are left untouched.
        Select Case theCase.county
            Case "Bristol"
                ' Bristol and Providence tick the same chkProvidenceBristol box, because both send
                ' the filing to the Providence address.
                FillCheckbox("chkProvidenceBristol", True)
                FillField("CourtAddressLine", "Bristol County Family Court, Garrahy Judicial Complex, One Dorrance Plaza, Providence, RI 02903")
                ' vbVerticalTab is character 11, which Word-format documents read as a manual line
                ' break. The block therefore prints as separate lines inside one field, while
                ' CourtAddressLine keeps everything on one comma-separated line.
                FillField("CourtAddressBlock", "Bristol County Family Court" & vbVerticalTab & _
                          "Garrahy Judicial Complex" & vbVerticalTab & _
                          "One Dorrance Plaza" & vbVerticalTab & _
                          "Providence, RI 02903")
            Case "Kent"
                FillCheckbox("chkKent", True)
                FillField("CourtAddressLine", "Kent County Family Court, 222 Quaker Lane, Warwick, RI 02886")
                FillField("CourtAddressBlock", "Kent County Family Court" & vbVerticalTab & _
                          "222 Quaker Lane" & vbVerticalTab & _
                          "Warwick, RI 02886")
            Case "Newport"
                FillCheckbox("chkNewport", True)
                FillField("CourtAddressLine", "Newport Family Court, 45 Washington Square, Newport, RI 02840")
                FillField("CourtAddressBlock", "Newport Family Court" & vbVerticalTab & _
                          "45 Washington Square" & vbVerticalTab & _
                          "Newport, RI 02840")
            Case "Providence"
                FillCheckbox("chkProvidenceBristol", True)
                FillField("CourtAddressLine", "Domestic Clerk, Providence Family Court, One Dorrance Plaza, Providence, RI 02903")
                FillField("CourtAddressBlock", "Domestic Clerk" & vbVerticalTab & _
                          "Providence Family Court" & vbVerticalTab & _
                          "One Dorrance Plaza" & vbVerticalTab & _
                          "Providence, RI 02903")
            Case "Washington"
                FillCheckbox("chkWashington", True)
                FillField("CourtAddressLine", "Washington County Family Court, 4800 Tower Hill Road, Suite # 196, Wakefield, RI 02879")
                FillField("CourtAddressBlock", "Washington County Family Court" & vbVerticalTab & _
                          "4800 Tower Hill Road" & vbVerticalTab & _
                          "Suite # 196" & vbVerticalTab & _
                          "Wakefield, RI 02879")
        End Select

#End Region

#Region "Update Status Bar" 'To Provide Feedback to the User

        ' Percentage 0 plus a user-state string lets the handler show the message, and also resets
        ' the bar before the nine party steps.
        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...") 'Put Message intot alert Label

        i = i + 1 'increase loop variable
        ' uCount is an Integer, so the Double quotient is rounded on assignment. Steps 1, 2 and 3
        ' give 11, 22 and 33, and the ninth increment, made before the W party, reaches exactly
        ' 100.
        uCount = (((i / 9) * 100)) 'Calculate percentage of loop
        myBackgroundWorker.ReportProgress(uCount) 'Update Progress Bar

#End Region


        ' The client always pairs with the firm's own attorney, theAttorney. The non-client below
        ' always pairs with the case-level opposing counsel.
        FillParty("C", theClient)
        ' theAttorney is typed Attorney, so this calls the overload that takes its address, phone
        ' and firm name from FirmInfo. theOpposingCounsel selects the overload that uses the
        ' counsel's own details.
        FillAttorney("CA", theAttorney)

        i = i + 1
        uCount = (((i / 9) * 100))
        myBackgroundWorker.ReportProgress(uCount)

        FillParty("OP", theNonclient)
        FillAttorney("OPA", theOpposingCounsel)


        i = i + 1
        uCount = (((i / 9) * 100))
        myBackgroundWorker.ReportProgress(uCount)

        ' The attorney for each role depends on that party's position. A client-position party
        ' gets the firm attorney, a non-client-position party gets the case opposing counsel, and
        ' anyone else gets counsel looked up by the party's custom5 value.
        FillParty("P", thePlaintiff)
        If thePlaintiff.positionInCase = theCase.clientPosition Then
            FillAttorney("PA", theAttorney)
        ElseIf thePlaintiff.positionInCase = theCase.nmcPosition Then
            FillAttorney("PA", theOpposingCounsel)
        Else
            ' This fallback also runs for a role left as an empty Party whose position matches
            ' neither case position, so the lookup then receives that empty Party's custom5.
            FillAttorney("PA", Divorce.Common.OpposingCounsel.GetOpposingCounsel(thePlaintiff.custom5))
        End If

        i = i + 1
        uCount = (((i / 9) * 100))
        myBackgroundWorker.ReportProgress(uCount)

        FillParty("D", theDefendant)
        If theDefendant.positionInCase = theCase.clientPosition Then
            FillAttorney("DA", theAttorney)
        ElseIf theDefendant.positionInCase = theCase.nmcPosition Then
            FillAttorney("DA", theOpposingCounsel)
        Else
            FillAttorney("DA", Divorce.Common.OpposingCounsel.GetOpposingCounsel(theDefendant.custom5))
        End If

        i = i + 1
        uCount = (((i / 9) * 100))
        myBackgroundWorker.ReportProgress(uCount)

        FillParty("CT", theChildTail)
        If theChildTail.positionInCase = theCase.clientPosition Then
            FillAttorney("CTA", theAttorney)
        ElseIf theChildTail.positionInCase = theCase.nmcPosition Then
            FillAttorney("CTA", theOpposingCounsel)
        Else
            FillAttorney("CTA", Divorce.Common.OpposingCounsel.GetOpposingCounsel(theChildTail.custom5))
        End If

        i = i + 1
        uCount = (((i / 9) * 100))
        myBackgroundWorker.ReportProgress(uCount)

        ' The F and M roles hold the same parties as H and W, the last gender "1" and the last
        ' gender "0" party. Each set is filled under its own prefix so that templates using either
        ' naming get values.
        FillParty("F", thePetitioner)
        If thePetitioner.positionInCase = theCase.clientPosition Then
            FillAttorney("FA", theAttorney)
        ElseIf thePetitioner.positionInCase = theCase.nmcPosition Then
            FillAttorney("FA", theOpposingCounsel)
        Else
            FillAttorney("FA", Divorce.Common.OpposingCounsel.GetOpposingCounsel(thePetitioner.custom5))
        End If

        i = i + 1
        uCount = (((i / 9) * 100))
        myBackgroundWorker.ReportProgress(uCount)

        FillParty("M", theNominee)
        If theNominee.positionInCase = theCase.clientPosition Then
            FillAttorney("MA", theAttorney)
        ElseIf theNominee.positionInCase = theCase.nmcPosition Then
            FillAttorney("MA", theOpposingCounsel)
        Else
            FillAttorney("MA", Divorce.Common.OpposingCounsel.GetOpposingCounsel(theNominee.custom5))
        End If

        i = i + 1
        uCount = (((i / 9) * 100))
        myBackgroundWorker.ReportProgress(uCount)

        FillParty("H", cClient)
        If cClient.positionInCase = theCase.clientPosition Then
            FillAttorney("HA", theAttorney)
        ElseIf cClient.positionInCase = theCase.nmcPosition Then
            FillAttorney("HA", theOpposingCounsel)
        Else
            FillAttorney("HA", Divorce.Common.OpposingCounsel.GetOpposingCounsel(cClient.custom5))
        End If

        i = i + 1
        uCount = (((i / 9) * 100))
        myBackgroundWorker.ReportProgress(uCount)

        FillParty("W", cNonclient)
        If cNonclient.positionInCase = theCase.clientPosition Then
            FillAttorney("WA", theAttorney)
        ElseIf cNonclient.positionInCase = theCase.nmcPosition Then
            FillAttorney("WA", theOpposingCounsel)
        Else
            FillAttorney("WA", Divorce.Common.OpposingCounsel.GetOpposingCounsel(cNonclient.custom5))
        End If

        ' loop through childrenList
        Dim j As Integer
        ' unders counts flagged children whose age parses as a number below 18. For ages "5",
        ' "17.5", "18" and "" it ends at 2, because "18" is not below 18 and "" is not numeric.
        Dim unders As Integer = 0
        ' i is reused from the party steps and reset here, so progress restarts from the first
        ' child instead of continuing above 100.
        i = 0
        ' j numbers the children from 1 in list order, giving prefixes CH1, CH2 and so on that
        ' line up with the template's per-child fields.
        j = 1
        For Each theChild As Child In childrenList
            ' Checked before each child, so a cancel stops the merge between children. Children
            ' already written stay in the document and the count fields are never filled.
            If myBackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If

            i = i + 1 ' increment counter
            ' set progress on background worker
            uCount = (i / childrenList.Count) * 100
            myBackgroundWorker.ReportProgress(uCount) 'update status bar

            FillChild("CH" & j, theChild)
            ' Each child's mother and father are matched by comparing the party's id with the
            ' child's mRef and fRef. A matching party is filled under CHjM or CHjF, e.g.
            ' CH2MFirstName. If no party matches, those fields stay unfilled.
            For Each parent As Party In partiesList
                If parent.id = theChild.mRef Then FillParty("CH" & j & "M", parent)
                If parent.id = theChild.fRef Then FillParty("CH" & j & "F", parent)
            Next

            If IsNumeric(theChild.age) Then
                If CDbl(theChild.age) < 18 Then
                    unders = unders + 1
                End If
            End If
            j = j + 1
        Next

        ' The same count goes to several names, CHNumber, CHCount and NumChildrenBorn, so any
        ' template using one of them gets the number of flagged children.
        DoField("CHNumber", childrenList.Count)
        DoField("CHCount", childrenList.Count)
        DoField("CHUnder18Count", unders)

        DoField("NumChildrenBorn", childrenList.Count)
        DoField("NumChildUnder18", unders)

        ' Dropdown indexes chosen here: with two or more children, CHGEN gets 2 and CHSP gets 1.
        ' With one child, CHSP gets 0 and CHGEN gets 1 for gender "0" and 0 otherwise. With none,
        ' CHSP gets 0, the wording is "child" and CHGEN is left untouched.
        If (childrenList.Count > 1) Then
            DoDropDown("CHGEN", 2)
            DoDropDown("CHSP", 1)
            DoField("CHChildChildren", "children")
        Else
            DoDropDown("CHSP", 0)
            DoField("CHChildChildren", "child")
            If childrenList.Count = 1 Then
                If CType(childrenList.Item(0), Child).gender = "0" Then
                    DoDropDown("CHGEN", 1)
                Else
                    DoDropDown("CHGEN", 0)
                End If
            End If
        End If

        ' With children Ann Lee and Ben Lee, CHNames becomes "Ann Lee, Ben Lee". With no flagged
        ' children it becomes an empty string.
        DoField("CHNames", MakeNameList(childrenList))

        ' let the background thread know it finished the last child.
        myBackgroundWorker.ReportProgress(100)

        ' Progress has just been set to 100, so the bar ends full even when the child loop never
        ' ran.
        swatch.Stop()
        Dim elapsed As TimeSpan = swatch.Elapsed

    End Sub

#End Region

#Region "RI Family Merge"
    ''' <summary>
    ''' Spreadsheet counterpart of MergeDocument. It takes the same inputs and uses the same role
    ''' rules, but writes every value with FillCell to a single named cell, with no numbered copies,
    ''' checkboxes or Children range. One dropdown value is written as a plain number through
    ''' DoDropDownExcel.
    ''' </summary>
    Friend Sub MergeSpreadsheet(ByRef theCase As TLCase, ByRef myBackgroundWorker As BackgroundWorker, ByVal e As DoWorkEventArgs)
        Dim swatch As Stopwatch = New Stopwatch

        myBackgroundWorker.ReportProgress(0) 'To provide feedback to user

#Region "Variables"
        Dim theClient As New Party
        Dim theNonclient As New Party
        Dim thePlaintiff As New Party
        Dim theDefendant As New Party
        Dim theChildTail As New Party
        Dim thePetitioner As New Party
        Dim theNominee As New Party
        Dim cClient As New Party
        Dim cNonclient As New Party
        Dim theAttorney As New Attorney
        Dim theFirm As FirmInfo = BranoBexDB.FirmInfo.GetFirm()
        Dim theOpposingCounsel As New OpposingCounsel

        Dim childrenList As New ArrayList
        Dim partiesList As New ArrayList
        Dim i As Integer ' loop counter
        Dim uCount As Integer
#End Region

#Region "Create Objects to for Merge"
        ' create a Client object
        partiesList = Party.GetParties(theCase.index)
        ' The same role assignment as MergeDocument: later parties overwrite earlier ones, and one
        ' party may fill several roles.
        For Each trialParty As Party In partiesList
            If trialParty.positionInCase = theCase.clientPosition Then theClient = trialParty
            If trialParty.positionInCase = theCase.nmcPosition Then theNonclient = trialParty
            If trialParty.positionInCase = "Defendant" Then theDefendant = trialParty
            If trialParty.positionInCase = "Plaintiff" Then thePlaintiff = trialParty
            If trialParty.gender = "1" Then
                cClient = trialParty
                thePetitioner = trialParty
            End If
            If trialParty.gender = "0" Then
                cNonclient = trialParty
                theNominee = trialParty
            End If
        Next

        ' As in MergeDocument, only flagSpecial children are merged and counted, in the order
        ' GetChildren returns them.
        For Each thisChild As Divorce.Common.Child In Divorce.Common.Child.GetChildren(theCase.index)
            If thisChild.flagSpecial Then
                childrenList.Add(thisChild)
            End If
        Next
        'get case party attorney object
        theAttorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
        theOpposingCounsel = Divorce.Common.OpposingCounsel.GetOpposingCounsel(theCase.ocReference)

#End Region

        swatch.Start()
#Region "Check Cancellation"
        ' With no Children range to repeat, this is the only check before the fields are filled;
        ' the other check runs once per child.
        If myBackgroundWorker.CancellationPending Then
            e.Cancel = True
            Exit Sub
        End If

#End Region

#Region "Fill In Data Fields"

        ' FillCell targets one name only. Unlike DoField, it does not go on to fill CaseName1,
        ' CaseName2 and so on.
        FillCell("CaseName", theCase.caseName)
        FillCell("CaseDocket", theCase.docketNo)
        FillCell("CaseDocketNo", theCase.docketNo)
        FillCell("CaseCounty", theCase.county)

        FillCell("Division", theCase.division)

        FillCell("MRCity", theCase.cityOfMarriage)
        FillCell("MRCounty", theCase.countyOfMarriage)
        FillCell("MRState", theCase.stateOfMarriage)
        FillCell("MRStateFull", theCase.stateOfMarriageFull)
        FillCell("MRDOM", theCase.dateOfMarriage)
        ' IsDate guards CDate as in the document merge. The raw MRDOM text is written even when
        ' the date part cells stay empty.
        If IsDate(theCase.dateOfMarriage) Then
            FillCell("MRDayOM", CDate(theCase.dateOfMarriage).Day)
            FillCell("MRMonthOM", CDate(theCase.dateOfMarriage).Month)
            FillCell("MRYearOM", CDate(theCase.dateOfMarriage).Year)
        End If

        FillCell("MRDOD", theCase.dateOfDivorce)
        If IsDate(theCase.dateOfDivorce) Then
            FillCell("MRDayOD", CDate(theCase.dateOfDivorce).Day)
            FillCell("MRMonthOD", CDate(theCase.dateOfDivorce).Month)
            FillCell("MRYearOD", CDate(theCase.dateOfDivorce).Year)
        End If


        If IsDate(theCase.dateOfMarriage) Then
            ' The months value is the DateDiff month-boundary count, and the years value is that
            ' count integer-divided by 12, the same figures the document merge writes.
            FillCell("MRLengthMonths", DateDiff(DateInterval.Month, CDate(theCase.dateOfMarriage), Date.Today))
            FillCell("MRLengthYears", (DateDiff(DateInterval.Month, CDate(theCase.dateOfMarriage), Date.Today) \ 12))
        End If

        FillCell("MLAddress1", theCase.marriedAddress1)
        FillCell("MLAddress2", theCase.marriedAddress2)
        FillCell("MLCity", theCase.marriedCity)
        FillCell("MLState", theCase.marriedState)

        FillCell("MLCity", theCase.marriedCity)
        FillCell("MLCounty", theCase.marriedCounty)
        FillCell("MLState", theCase.marriedState)
        FillCell("MLZip", theCase.marriedZip)
        FillCell("MLDate", theCase.marriedLastDate)
        FillCell("MLAddressString", theCase.MarriedStreetAddress)
        FillCell("MLAddressStringLong", theCase.MarriedAddressString)
        FillCell("MLDate", theCase.marriedLastDate)

        If IsDate(theCase.marriedLastDate) Then
            FillCell("MLDay", CDate(theCase.marriedLastDate).Day)
            FillCell("MLMonth", CDate(theCase.marriedLastDate).Month)
            FillCell("MLYear", CDate(theCase.marriedLastDate).Year)
        End If

        'Current Date
        FillCell("DateCurrent", Date.Today.ToString("d"))
        ' Day and year go in as numbers, while the month uses the current culture's full name,
        ' e.g. "February".
        FillCell("DateCurrentDay", Date.Today.Day)
        FillCell("DateCurrentMonth", System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.GetMonthName(Date.Today.Month))
        FillCell("DateCurrentYear", Date.Today.Year)

        ' The same court addresses as the document merge. No court checkboxes are set, and an
        ' unlisted county leaves both address cells untouched.
        Select Case theCase.county
            Case "Bristol"
                FillCell("CourtAddressLine", "Bristol County Family Court, Garrahy Judicial Complex, One Dorrance Plaza, Providence, RI 02903")
                ' The vertical-tab separators are written into the cell text unchanged. How they
                ' show depends on the spreadsheet writer and viewer.
                FillCell("CourtAddressBlock", "Bristol County Family Court" & vbVerticalTab & _
                          "Garrahy Judicial Complex" & vbVerticalTab & _
                          "One Dorrance Plaza" & vbVerticalTab & _
                          "Providence, RI 02903")
            Case "Kent"
                FillCell("CourtAddressLine", "Kent County Family Court, 222 Quaker Lane, Warwick, RI 02886")
                FillCell("CourtAddressBlock", "Kent County Family Court" & vbVerticalTab & _
                          "222 Quaker Lane" & vbVerticalTab & _
                          "Warwick, RI 02886")
            Case "Newport"
                FillCell("CourtAddressLine", "Newport Family Court, 45 Washington Square, Newport, RI 02840")
                FillCell("CourtAddressBlock", "Newport Family Court" & vbVerticalTab & _
                          "45 Washington Square" & vbVerticalTab & _
                          "Newport, RI 02840")
            Case "Providence"
                FillCell("CourtAddressLine", "Domestic Clerk, Providence Family Court, One Dorrance Plaza, Providence, RI 02903")
                FillCell("CourtAddressBlock", "Domestic Clerk" & vbVerticalTab & _
                          "Providence Family Court" & vbVerticalTab & _
                          "One Dorrance Plaza" & vbVerticalTab & _
                          "Providence, RI 02903")
            Case "Washington"
                FillCell("CourtAddressLine", "Washington County Family Court, 4800 Tower Hill Road, Suite # 196, Wakefield, RI 02879")
                FillCell("CourtAddressBlock", "Washington County Family Court" & vbVerticalTab & _
                          "4800 Tower Hill Road" & vbVerticalTab & _
                          "Suite # 196" & vbVerticalTab & _
                          "Wakefield, RI 02879")
        End Select

#End Region

#Region "Update Status Bar" 'To Provide Feedback to the User

        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...") 'Put Message intot alert Label

        i = i + 1 'increase loop variable
        ' The same nine-step progress as the document merge: 11, 22, 33 up to 100 after the ninth
        ' increment.
        uCount = (((i / 9) * 100)) 'Calculate percentage of loop
        myBackgroundWorker.ReportProgress(uCount) 'Update Progress Bar

#End Region


        ' The client gets the firm attorney and the non-client gets the case opposing counsel,
        ' through the Excel overloads chosen by each argument's declared type.
        FillPartyExcel("C", theClient)
        FillAttorneyExcel("CA", theAttorney)

        i = i + 1
        uCount = (((i / 9) * 100))
        myBackgroundWorker.ReportProgress(uCount)

        FillPartyExcel("OP", theNonclient)
        FillAttorneyExcel("OPA", theOpposingCounsel)


        i = i + 1
        uCount = (((i / 9) * 100))
        myBackgroundWorker.ReportProgress(uCount)

        ' The same three-way attorney choice as the document merge: the client position gives the
        ' firm attorney, the non-client position gives the case counsel, and otherwise counsel is
        ' looked up by the party's custom5.
        FillPartyExcel("P", thePlaintiff)
        If thePlaintiff.positionInCase = theCase.clientPosition Then
            FillAttorneyExcel("PA", theAttorney)
        ElseIf thePlaintiff.positionInCase = theCase.nmcPosition Then
            FillAttorneyExcel("PA", theOpposingCounsel)
        Else
            FillAttorneyExcel("PA", Divorce.Common.OpposingCounsel.GetOpposingCounsel(thePlaintiff.custom5))
        End If

        i = i + 1
        uCount = (((i / 9) * 100))
        myBackgroundWorker.ReportProgress(uCount)

        FillPartyExcel("D", theDefendant)
        If theDefendant.positionInCase = theCase.clientPosition Then
            FillAttorneyExcel("DA", theAttorney)
        ElseIf theDefendant.positionInCase = theCase.nmcPosition Then
            FillAttorneyExcel("DA", theOpposingCounsel)
        Else
            FillAttorneyExcel("DA", Divorce.Common.OpposingCounsel.GetOpposingCounsel(theDefendant.custom5))
        End If

        i = i + 1
        uCount = (((i / 9) * 100))
        myBackgroundWorker.ReportProgress(uCount)

        FillPartyExcel("CT", theChildTail)
        If theChildTail.positionInCase = theCase.clientPosition Then
            FillAttorneyExcel("CTA", theAttorney)
        ElseIf theChildTail.positionInCase = theCase.nmcPosition Then
            FillAttorneyExcel("CTA", theOpposingCounsel)
        Else
            FillAttorneyExcel("CTA", Divorce.Common.OpposingCounsel.GetOpposingCounsel(theChildTail.custom5))
        End If

        i = i + 1
        uCount = (((i / 9) * 100))
        myBackgroundWorker.ReportProgress(uCount)

        FillPartyExcel("F", thePetitioner)
        If thePetitioner.positionInCase = theCase.clientPosition Then
            FillAttorneyExcel("FA", theAttorney)
        ElseIf thePetitioner.positionInCase = theCase.nmcPosition Then
            FillAttorneyExcel("FA", theOpposingCounsel)
        Else
            FillAttorneyExcel("FA", Divorce.Common.OpposingCounsel.GetOpposingCounsel(thePetitioner.custom5))
        End If

        i = i + 1
        uCount = (((i / 9) * 100))
        myBackgroundWorker.ReportProgress(uCount)

        FillPartyExcel("M", theNominee)
        If theNominee.positionInCase = theCase.clientPosition Then
            FillAttorneyExcel("MA", theAttorney)
        ElseIf theNominee.positionInCase = theCase.nmcPosition Then
            FillAttorneyExcel("MA", theOpposingCounsel)
        Else
            FillAttorneyExcel("MA", Divorce.Common.OpposingCounsel.GetOpposingCounsel(theNominee.custom5))
        End If

        i = i + 1
        uCount = (((i / 9) * 100))
        myBackgroundWorker.ReportProgress(uCount)

        FillPartyExcel("H", cClient)
        If cClient.positionInCase = theCase.clientPosition Then
            FillAttorneyExcel("HA", theAttorney)
        ElseIf cClient.positionInCase = theCase.nmcPosition Then
            FillAttorneyExcel("HA", theOpposingCounsel)
        Else
            FillAttorneyExcel("HA", Divorce.Common.OpposingCounsel.GetOpposingCounsel(cClient.custom5))
        End If

        i = i + 1
        uCount = (((i / 9) * 100))
        myBackgroundWorker.ReportProgress(uCount)

        FillPartyExcel("W", cNonclient)
        If cNonclient.positionInCase = theCase.clientPosition Then
            FillAttorneyExcel("WA", theAttorney)
        ElseIf cNonclient.positionInCase = theCase.nmcPosition Then
            FillAttorneyExcel("WA", theOpposingCounsel)
        Else
            FillAttorneyExcel("WA", Divorce.Common.OpposingCounsel.GetOpposingCounsel(cNonclient.custom5))
        End If

        ' loop through childrenList
        Dim j As Integer
        Dim unders As Integer = 0
        i = 0
        j = 1
        ' Per-child cancellation check and progress share, as in the document merge. For 4
        ' children the progress goes 25, 50, 75, 100.
        For Each theChild As Child In childrenList
            If myBackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If

            i = i + 1 ' increment counter
            ' set progress on background worker
            uCount = (i / childrenList.Count) * 100
            myBackgroundWorker.ReportProgress(uCount) 'update status bar

            FillChildExcel("CH" & j, theChild)
            For Each parent As Party In partiesList
                ' Parents are matched by party id against the child's mRef and fRef and written
                ' under CHjM and CHjF. A child without a matching party leaves those cells empty.
                If parent.id = theChild.mRef Then FillPartyExcel("CH" & j & "M", parent)
                If parent.id = theChild.fRef Then FillPartyExcel("CH" & j & "F", parent)
            Next

            If IsNumeric(theChild.age) Then
                If CDbl(theChild.age) < 18 Then
                    unders = unders + 1
                End If
            End If
            j = j + 1
        Next

        FillCell("CHNumber", childrenList.Count)
        FillCell("CHCount", childrenList.Count)
        FillCell("CHUnder18Count", unders)

        FillCell("NumChildrenBorn", childrenList.Count)
        FillCell("NumChildUnder18", unders)

        ' Here CHGEN is set only for exactly one child, as 2 for gender "0" and 1 otherwise. These
        ' indexes differ from the document merge's 1 and 0, and CHSP is not written at all in this
        ' version.
        If (childrenList.Count > 1) Then
            FillCell("CHChildChildren", "children")
        Else
            FillCell("CHChildChildren", "child")
            If childrenList.Count = 1 Then
                If CType(childrenList.Item(0), Child).gender = "0" Then
                    DoDropDownExcel("CHGEN", 2)
                Else
                    DoDropDownExcel("CHGEN", 1)
                End If
            End If
        End If

        ' The same comma-joined name list as the document merge, written to the single CHNames
        ' cell.
        FillCell("CHNames", MakeNameList(childrenList))

        ' let the background thread know it finished the last child.
        myBackgroundWorker.ReportProgress(100)

        swatch.Stop()
        Dim elapsed As TimeSpan = swatch.Elapsed

    End Sub

#End Region

#Region "RI Family Ancillary Functons"

    ''' <summary>
    ''' Writes one party under the given prefix: names, address variants, personal details, pronoun
    ''' words and the gender and position checkboxes. A template picks whichever suffixes it uses.
    ''' Several aliases get the same value, e.g. FirstName and NameF, and the shortened
    ''' AddressStrin, AddressStri and AddressStr all get StreetAddress.
    ''' </summary>
    Private Sub FillParty(ByVal field_prefix As String, ByRef thisParty As Party)
        'first we put in basic text information
        DoField(field_prefix & "FullName", thisParty.fullName)
        DoField(field_prefix & "NameFML", thisParty.fullName)
        DoField(field_prefix & "NameLFM", thisParty.nameLFM)
        DoField(field_prefix & "FirstName", thisParty.firstName)
        DoField(field_prefix & "NameF", thisParty.firstName)
        DoField(field_prefix & "MiddleName", thisParty.middleName)
        DoField(field_prefix & "NameM", thisParty.middleName)
        DoField(field_prefix & "LastName", thisParty.lastName)
        DoField(field_prefix & "NameL", thisParty.lastName)
        DoField(field_prefix & "MaidenName", thisParty.maidenName)
        ' ToUpper is called on fullName, so fullName must not be Nothing or this throws
        ' NullReferenceException. The same applies to city and state when their Length is read
        ' below.
        DoField(field_prefix & "FullNameCaps", thisParty.fullName.ToUpper)
        DoField(field_prefix & "FullNameCap", thisParty.fullName.ToUpper)

        '-- Address Details
        DoField(field_prefix & "Address1", thisParty.address1)
        DoField(field_prefix & "Address2", thisParty.address2)
        DoField(field_prefix & "City", thisParty.city)
        DoField(field_prefix & "State", thisParty.state)
        DoField(field_prefix & "StateFull", thisParty.stateFull)
        DoField(field_prefix & "Zip", thisParty.zip)
        DoField(field_prefix & "CityStateZ", thisParty.CityStateZip)
        DoField(field_prefix & "County", thisParty.county)
        DoField(field_prefix & "AddressString", thisParty.StreetAddress)
        DoField(field_prefix & "StAddr", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStrin", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStri", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStr", thisParty.StreetAddress)

        DoField(field_prefix & "AddressStringLong", thisParty.AddressString)
        DoField(field_prefix & "FullStAddr", thisParty.AddressString)
        DoField(field_prefix & "AddressStringLon", thisParty.AddressString)
        DoField(field_prefix & "AddressStringLo", thisParty.AddressString)
        DoField(field_prefix & "AddressStringL", thisParty.AddressString)
        DoField(field_prefix & "AddressLong", thisParty.AddressString)
        DoField(field_prefix & "AddressBlock", thisParty.AddressBlock)
        DoField(field_prefix & "BlkAddr", thisParty.AddressBlock)
        DoField(field_prefix & "AddressBloc", thisParty.AddressBlock)
        ' With both parts present the result is "Warwick, RI". With only one, it is that part
        ' alone. With both empty, CityState is not written, so the template's text stays.
        If thisParty.city.Length > 0 And thisParty.state.Length > 0 Then
            DoField(field_prefix & "CityState", thisParty.city & ", " & thisParty.state)
        ElseIf thisParty.city.Length > 0 Then
            DoField(field_prefix & "CityState", (thisParty.city))
        ElseIf thisParty.state.Length > 0 Then
            DoField(field_prefix & "CityState", (thisParty.state))
        End If

        DoField(field_prefix & "Phone", thisParty.phone)
        DoField(field_prefix & "Position", thisParty.positionInCase)
        DoField(field_prefix & "SSN", thisParty.ssn)
        DoField(field_prefix & "POB", thisParty.pob)
        DoField(field_prefix & "DOB", thisParty.dob)
        DoField(field_prefix & "DOBDay", thisParty.dob_day)
        DoField(field_prefix & "DOBMonth", thisParty.dob_month)
        DoField(field_prefix & "DOBYear", thisParty.dob_year)
        DoField(field_prefix & "Age", thisParty.age)

        ' Gender "1" writes he, his, his, him and father, and gender "0" writes she, her, hers,
        ' her and mother. Any other value writes no pronoun or Gender field and ticks no gender
        ' box.
        If thisParty.gender = "1" Then
            DoField(field_prefix & "heshethey", "he")
            DoField(field_prefix & "hishertheir", "his")
            DoField(field_prefix & "hisherstheirs", "his")
            DoField(field_prefix & "himherthem", "him")
            DoField(field_prefix & "fathermother", "father")
            DoField(field_prefix & "Gender", "Male")
            DoCheckbox(field_prefix & "chkM", True)
        ElseIf thisParty.gender = "0" Then
            DoField(field_prefix & "heshethey", "she")
            DoField(field_prefix & "hishertheir", "her")
            DoField(field_prefix & "hisherstheirs", "hers")
            DoField(field_prefix & "himherthem", "her")
            DoField(field_prefix & "fathermother", "mother")
            DoField(field_prefix & "Gender", "Female")
            DoCheckbox(field_prefix & "chkF", True)
        End If

        ' Only the literal positions "Plaintiff" and "Defendant" tick a box. Other positions still
        ' reach the Position text field above.
        Select Case thisParty.positionInCase
            Case "Plaintiff"
                DoCheckbox(field_prefix & "chkPlaintiff", True)
            Case "Defendant"
                DoCheckbox(field_prefix & "chkDefendant", True)
        End Select
    End Sub

    ''' <summary>
    ''' Spreadsheet form of FillParty, writing single cells through FillCell. It sets no checkboxes
    ''' and leaves out the CityStateZ, StAddr, FullStAddr and BlkAddr aliases that FillParty fills.
    ''' </summary>
    Private Sub FillPartyExcel(ByVal field_prefix As String, ByRef thisParty As Party)
        'first we put in basic text information
        FillCell(field_prefix & "FullName", thisParty.fullName)
        FillCell(field_prefix & "NameFML", thisParty.fullName)
        FillCell(field_prefix & "NameLFM", thisParty.nameLFM)
        FillCell(field_prefix & "FirstName", thisParty.firstName)
        FillCell(field_prefix & "NameF", thisParty.firstName)
        FillCell(field_prefix & "MiddleName", thisParty.middleName)
        FillCell(field_prefix & "NameM", thisParty.middleName)
        FillCell(field_prefix & "LastName", thisParty.lastName)
        FillCell(field_prefix & "NameL", thisParty.lastName)
        FillCell(field_prefix & "MaidenName", thisParty.maidenName)
        FillCell(field_prefix & "FullNameCaps", thisParty.fullName.ToUpper)
        FillCell(field_prefix & "FullNameCap", thisParty.fullName.ToUpper)

        '-- Address Details
        FillCell(field_prefix & "Address1", thisParty.address1)
        FillCell(field_prefix & "Address2", thisParty.address2)
        FillCell(field_prefix & "City", thisParty.city)
        FillCell(field_prefix & "State", thisParty.state)
        FillCell(field_prefix & "StateFull", thisParty.stateFull)
        FillCell(field_prefix & "Zip", thisParty.zip)
        FillCell(field_prefix & "County", thisParty.county)
        FillCell(field_prefix & "AddressString", thisParty.StreetAddress)

        FillCell(field_prefix & "AddressStrin", thisParty.StreetAddress)
        FillCell(field_prefix & "AddressStri", thisParty.StreetAddress)
        FillCell(field_prefix & "AddressStr", thisParty.StreetAddress)
        FillCell(field_prefix & "AddressStringLong", thisParty.AddressString)
        FillCell(field_prefix & "AddressStringLon", thisParty.AddressString)
        FillCell(field_prefix & "AddressStringLo", thisParty.AddressString)
        FillCell(field_prefix & "AddressStringL", thisParty.AddressString)
        FillCell(field_prefix & "AddressLong", thisParty.AddressString)
        FillCell(field_prefix & "AddressBlock", thisParty.AddressBlock)
        FillCell(field_prefix & "AddressBloc", thisParty.AddressBlock)
        ' The same CityState rule as FillParty: "City, ST", or whichever part is present, or
        ' nothing when both are empty.
        If thisParty.city.Length > 0 And thisParty.state.Length > 0 Then
            FillCell(field_prefix & "CityState", thisParty.city & ", " & thisParty.state)
        ElseIf thisParty.city.Length > 0 Then
            FillCell(field_prefix & "CityState", (thisParty.city))
        ElseIf thisParty.state.Length > 0 Then
            FillCell(field_prefix & "CityState", (thisParty.state))
        End If

        FillCell(field_prefix & "Phone", thisParty.phone)
        FillCell(field_prefix & "Position", thisParty.positionInCase)
        FillCell(field_prefix & "SSN", thisParty.ssn)
        FillCell(field_prefix & "POB", thisParty.pob)
        FillCell(field_prefix & "DOB", thisParty.dob)
        FillCell(field_prefix & "DOBDay", thisParty.dob_day)
        FillCell(field_prefix & "DOBMonth", thisParty.dob_month)
        FillCell(field_prefix & "DOBYear", thisParty.dob_year)
        FillCell(field_prefix & "Age", thisParty.age)

        ' The same pronoun and Gender words as FillParty, for gender "1" and "0" only.
        If thisParty.gender = "1" Then
            FillCell(field_prefix & "heshethey", "he")
            FillCell(field_prefix & "hishertheir", "his")
            FillCell(field_prefix & "hisherstheirs", "his")
            FillCell(field_prefix & "himherthem", "him")
            FillCell(field_prefix & "fathermother", "father")
            FillCell(field_prefix & "Gender", "Male")
        ElseIf thisParty.gender = "0" Then
            FillCell(field_prefix & "heshethey", "she")
            FillCell(field_prefix & "hishertheir", "her")
            FillCell(field_prefix & "hisherstheirs", "hers")
            FillCell(field_prefix & "himherthem", "her")
            FillCell(field_prefix & "fathermother", "mother")
            FillCell(field_prefix & "Gender", "Female")
        End If
    End Sub

    ''' <summary>
    ''' Writes one child under a prefix such as CH2. Besides the name and address aliases, it writes
    ''' place of birth both as separate city, state and county fields under two names each and as
    ''' the combined PlaceOfBirthAddressString under POB.
    ''' </summary>
    Private Sub FillChild(ByVal field_prefix As String, ByRef thisParty As Divorce.Common.Child)
        'first we put in basic text information
        DoField(field_prefix & "FullName", thisParty.fullName)
        DoField(field_prefix & "NameFML", thisParty.fullName)
        DoField(field_prefix & "NameLFM", thisParty.nameLFM)
        DoField(field_prefix & "FirstName", thisParty.firstName)
        DoField(field_prefix & "MiddleName", thisParty.middleName)
        DoField(field_prefix & "LastName", thisParty.lastName)
        DoField(field_prefix & "NameL", thisParty.lastName)
        DoField(field_prefix & "NameM", thisParty.middleName)
        DoField(field_prefix & "NameF", thisParty.firstName)
        DoField(field_prefix & "FullNameCaps", thisParty.fullName.ToUpper)
        DoField(field_prefix & "FullNameCap", thisParty.fullName.ToUpper)

        '-- Address Details
        DoField(field_prefix & "Address1", thisParty.address1)
        DoField(field_prefix & "Address2", thisParty.address2)
        DoField(field_prefix & "City", thisParty.city)
        DoField(field_prefix & "State", thisParty.state)
        DoField(field_prefix & "StateFull", thisParty.stateFull)
        DoField(field_prefix & "Zip", thisParty.zip)
        DoField(field_prefix & "CityStateZ", thisParty.CityStateZip)
        DoField(field_prefix & "AddressString", thisParty.StreetAddress)

        DoField(field_prefix & "StAddr", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStrin", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStri", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStr", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStringLong", thisParty.AddressString)
        DoField(field_prefix & "FullStAddr", thisParty.AddressString)
        DoField(field_prefix & "AddressStringLon", thisParty.AddressString)
        DoField(field_prefix & "AddressStringLo", thisParty.AddressString)
        DoField(field_prefix & "AddressStringL", thisParty.AddressString)
        DoField(field_prefix & "AddressLong", thisParty.AddressString)
        DoField(field_prefix & "AddressBlock", thisParty.AddressBlock)
        DoField(field_prefix & "BlkAddr", thisParty.AddressBlock)
        DoField(field_prefix & "AddressBloc", thisParty.AddressBlock)

        DoField(field_prefix & "SSN", thisParty.ssn)
        DoField(field_prefix & "POBCity", thisParty.cityOfBirth)
        DoField(field_prefix & "CityOfBirth", thisParty.cityOfBirth)
        DoField(field_prefix & "POBState", thisParty.stateOfBirth)
        DoField(field_prefix & "StateOfBirth", thisParty.stateOfBirth)
        DoField(field_prefix & "POBCounty", thisParty.countyOfBirth)
        DoField(field_prefix & "CountyOfBirth", thisParty.countyOfBirth)
        DoField(field_prefix & "POB", thisParty.PlaceOfBirthAddressString)
        DoField(field_prefix & "DOB", thisParty.dob)
        DoField(field_prefix & "DOBDay", thisParty.dob_day)
        DoField(field_prefix & "DOBMonth", thisParty.dob_month)
        DoField(field_prefix & "DOBYear", thisParty.dob_year)
        DoField(field_prefix & "Age", thisParty.age)


        ' Gender "1" writes "male", ticks ChkM and selects dropdown index 1. Gender "0" writes
        ' "female", ticks ChkF and selects index 2. Any other value sets none of the three.
        If thisParty.gender = "1" Then
            DoField(field_prefix & "Gender", "male")
            DoCheckbox(field_prefix & "ChkM", True)
            DoDropDown(field_prefix & "GEN", 1)
        ElseIf thisParty.gender = "0" Then
            DoField(field_prefix & "Gender", "female")
            DoCheckbox(field_prefix & "ChkF", True)
            DoDropDown(field_prefix & "GEN", 2)
        End If

    End Sub

    ''' <summary>
    ''' Spreadsheet form of FillChild through FillCell. It writes the same birth-place and date
    ''' cells but only the Gender text, without a checkbox or dropdown.
    ''' </summary>
    Private Sub FillChildExcel(ByVal field_prefix As String, ByRef thisParty As Divorce.Common.Child)
        'first we put in basic text information
        FillCell(field_prefix & "FullName", thisParty.fullName)
        FillCell(field_prefix & "NameFML", thisParty.fullName)
        FillCell(field_prefix & "NameLFM", thisParty.nameLFM)
        FillCell(field_prefix & "FirstName", thisParty.firstName)
        FillCell(field_prefix & "MiddleName", thisParty.middleName)
        FillCell(field_prefix & "LastName", thisParty.lastName)
        FillCell(field_prefix & "NameL", thisParty.lastName)
        FillCell(field_prefix & "NameM", thisParty.middleName)
        FillCell(field_prefix & "NameF", thisParty.firstName)
        FillCell(field_prefix & "FullNameCaps", thisParty.fullName.ToUpper)
        FillCell(field_prefix & "FullNameCap", thisParty.fullName.ToUpper)

        '-- Address Details
        FillCell(field_prefix & "Address1", thisParty.address1)
        FillCell(field_prefix & "Address2", thisParty.address2)
        FillCell(field_prefix & "City", thisParty.city)
        FillCell(field_prefix & "State", thisParty.state)
        FillCell(field_prefix & "StateFull", thisParty.stateFull)
        FillCell(field_prefix & "Zip", thisParty.zip)
        FillCell(field_prefix & "AddressString", thisParty.StreetAddress)

        FillCell(field_prefix & "AddressStrin", thisParty.StreetAddress)
        FillCell(field_prefix & "AddressStri", thisParty.StreetAddress)
        FillCell(field_prefix & "AddressStr", thisParty.StreetAddress)
        FillCell(field_prefix & "AddressStringLong", thisParty.AddressString)
        FillCell(field_prefix & "AddressStringLon", thisParty.AddressString)
        FillCell(field_prefix & "AddressStringLo", thisParty.AddressString)
        FillCell(field_prefix & "AddressStringL", thisParty.AddressString)
        FillCell(field_prefix & "AddressLong", thisParty.AddressString)
        FillCell(field_prefix & "AddressBlock", thisParty.AddressBlock)
        FillCell(field_prefix & "AddressBloc", thisParty.AddressBlock)

        FillCell(field_prefix & "SSN", thisParty.ssn)
        FillCell(field_prefix & "POBCity", thisParty.cityOfBirth)
        FillCell(field_prefix & "CityOfBirth", thisParty.cityOfBirth)
        FillCell(field_prefix & "POBState", thisParty.stateOfBirth)
        FillCell(field_prefix & "StateOfBirth", thisParty.stateOfBirth)
        FillCell(field_prefix & "POBCounty", thisParty.countyOfBirth)
        FillCell(field_prefix & "CountyOfBirth", thisParty.countyOfBirth)
        FillCell(field_prefix & "POB", thisParty.PlaceOfBirthAddressString)
        FillCell(field_prefix & "DOB", thisParty.dob)
        FillCell(field_prefix & "DOBDay", thisParty.dob_day)
        FillCell(field_prefix & "DOBMonth", thisParty.dob_month)
        FillCell(field_prefix & "DOBYear", thisParty.dob_year)
        FillCell(field_prefix & "Age", thisParty.age)


        ' Lower-case "male" and "female", as in FillChild, unlike the capitalised words FillParty
        ' writes for adults.
        If thisParty.gender = "1" Then
            FillCell(field_prefix & "Gender", "male")
        ElseIf thisParty.gender = "0" Then
            FillCell(field_prefix & "Gender", "female")
        End If

    End Sub

    ''' <summary>
    ''' Writes the firm attorney under a prefix such as CA. The attorney's own record supplies the
    ''' name, BBO number, email and address block, while the street address, phone, fax and firm
    ''' name all come from FirmInfo.
    ''' </summary>
    Private Sub FillAttorney(ByVal field_prefix As String, ByRef thisParty As Attorney)
        ' GetFirm runs again on every call, so one document merge with its nine attorney roles
        ' fetches the firm record nine times.
        Dim theFirm As FirmInfo = BranoBexDB.FirmInfo.GetFirm()
        'first we put in basic text information
        DoField(field_prefix & "FullName", thisParty.fullName)
        DoField(field_prefix & "NameFML", thisParty.fullName)
        DoField(field_prefix & "Name", thisParty.fullName)

        ' Joins the name and BBO number with a slash, e.g. "Jane Roe/123456". An empty bboNum
        ' leaves a trailing slash.
        DoField(field_prefix & "NameBBO", thisParty.fullName & "/" & thisParty.bboNum)

        '-- Address Details
        DoField(field_prefix & "Address1", theFirm.address1)
        DoField(field_prefix & "Address2", theFirm.address2)
        DoField(field_prefix & "City", theFirm.city)
        DoField(field_prefix & "State", theFirm.state)
        DoField(field_prefix & "StateFull", theFirm.stateFull)
        DoField(field_prefix & "Zip", theFirm.zip)
        DoField(field_prefix & "CityStateZ", theFirm.CityStateZip)
        DoField(field_prefix & "AddressString", theFirm.StreetAddress)

        DoField(field_prefix & "StAddr", theFirm.StreetAddress)
        DoField(field_prefix & "AddressStrin", theFirm.StreetAddress)
        DoField(field_prefix & "AddressStri", theFirm.StreetAddress)
        DoField(field_prefix & "AddressStr", theFirm.StreetAddress)
        DoField(field_prefix & "AddressStringLong", theFirm.AddressString)
        DoField(field_prefix & "FullStAddr", theFirm.AddressString)
        ' The block puts the attorney's name on its own line, using the vertical-tab line break,
        ' above the AttorneyAddressBlock text.
        DoField(field_prefix & "AddressBlock", thisParty.fullName & vbVerticalTab & thisParty.AttorneyAddressBlock)
        DoField(field_prefix & "BlkAddr", thisParty.fullName & vbVerticalTab & thisParty.AttorneyAddressBlock)
        DoField(field_prefix & "bbo", thisParty.bboNum)
        DoField(field_prefix & "bbonum", thisParty.bboNum)
        DoField(field_prefix & "phone", theFirm.phone)
        DoField(field_prefix & "fax", theFirm.fax)
        DoField(field_prefix & "email", thisParty.email)
        DoField(field_prefix & "firm", theFirm.name)
        DoField(field_prefix & "firmName", theFirm.name)
    End Sub


    ''' <summary>
    ''' Spreadsheet form of the firm-attorney fill. It uses the same sources as FillAttorney but
    ''' writes fewer aliases, no CityStateZ, StAddr, FullStAddr or BlkAddr.
    ''' </summary>
    Private Sub FillAttorneyExcel(ByVal field_prefix As String, ByRef thisParty As Attorney)
        Dim theFirm As FirmInfo = BranoBexDB.FirmInfo.GetFirm()
        'first we put in basic text information
        FillCell(field_prefix & "FullName", thisParty.fullName)
        FillCell(field_prefix & "NameFML", thisParty.fullName)
        FillCell(field_prefix & "Name", thisParty.fullName)

        FillCell(field_prefix & "NameBBO", thisParty.fullName & "/" & thisParty.bboNum)

        '-- Address Details
        FillCell(field_prefix & "Address1", theFirm.address1)
        FillCell(field_prefix & "Address2", theFirm.address2)
        FillCell(field_prefix & "City", theFirm.city)
        FillCell(field_prefix & "State", theFirm.state)
        FillCell(field_prefix & "StateFull", theFirm.stateFull)
        FillCell(field_prefix & "Zip", theFirm.zip)
        FillCell(field_prefix & "AddressString", theFirm.StreetAddress)

        FillCell(field_prefix & "AddressStrin", theFirm.StreetAddress)
        FillCell(field_prefix & "AddressStri", theFirm.StreetAddress)
        FillCell(field_prefix & "AddressStr", theFirm.StreetAddress)
        FillCell(field_prefix & "AddressStringLong", theFirm.AddressString)
        FillCell(field_prefix & "AddressBlock", thisParty.fullName & vbVerticalTab & thisParty.AttorneyAddressBlock)

        FillCell(field_prefix & "bbo", thisParty.bboNum)
        FillCell(field_prefix & "bbonum", thisParty.bboNum)
        FillCell(field_prefix & "phone", theFirm.phone)
        FillCell(field_prefix & "fax", theFirm.fax)
        FillCell(field_prefix & "email", thisParty.email)
        FillCell(field_prefix & "firm", theFirm.name)
        FillCell(field_prefix & "firmName", theFirm.name)
    End Sub
    ''' <summary>
    ''' Overload chosen when the argument is typed OpposingCounsel. Unlike the Attorney version,
    ''' every address, phone, fax and firm value comes from the counsel record itself rather than
    ''' from FirmInfo.
    ''' </summary>
    Private Sub FillAttorney(ByVal field_prefix As String, ByRef thisParty As OpposingCounsel)
        'first we put in basic text information
        DoField(field_prefix & "FullName", thisParty.fullName)
        DoField(field_prefix & "NameFML", thisParty.fullName)
        DoField(field_prefix & "Name", thisParty.fullName)

        DoField(field_prefix & "NameBBO", thisParty.fullName & "/" & thisParty.bboNum)

        '-- Address Details
        DoField(field_prefix & "Address1", thisParty.address1)
        DoField(field_prefix & "Address2", thisParty.address2)
        DoField(field_prefix & "City", thisParty.city)
        DoField(field_prefix & "State", thisParty.state)
        DoField(field_prefix & "StateFull", thisParty.stateFull)
        DoField(field_prefix & "Zip", thisParty.zip)
        DoField(field_prefix & "CityStateZ", thisParty.CityStateZip)
        DoField(field_prefix & "AddressString", thisParty.StreetAddress)

        DoField(field_prefix & "StAddr", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStrin", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStri", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStr", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStringLong", thisParty.AddressString)
        DoField(field_prefix & "FullStAddr", thisParty.AddressString)
        ' Built the same way as the firm attorney's block: the name, a vertical-tab line break,
        ' then the counsel's AttorneyAddressBlock.
        DoField(field_prefix & "AddressBlock", thisParty.fullName & vbVerticalTab & thisParty.AttorneyAddressBlock)
        DoField(field_prefix & "BlkAddr", thisParty.fullName & vbVerticalTab & thisParty.AttorneyAddressBlock)

        DoField(field_prefix & "bbo", thisParty.bboNum)
        DoField(field_prefix & "bbonum", thisParty.bboNum)
        DoField(field_prefix & "phone", thisParty.phone)
        DoField(field_prefix & "fax", thisParty.fax)
        DoField(field_prefix & "email", thisParty.email)
        DoField(field_prefix & "firm", thisParty.firm)
        DoField(field_prefix & "firmName", thisParty.firm)
    End Sub

    ''' <summary>
    ''' Spreadsheet form of the opposing-counsel fill, with the counsel's own contact details and
    ''' the shorter alias set used by the Excel helpers.
    ''' </summary>
    Private Sub FillAttorneyExcel(ByVal field_prefix As String, ByRef thisParty As OpposingCounsel)
        'first we put in basic text information
        FillCell(field_prefix & "FullName", thisParty.fullName)
        FillCell(field_prefix & "NameFML", thisParty.fullName)
        FillCell(field_prefix & "Name", thisParty.fullName)

        FillCell(field_prefix & "NameBBO", thisParty.fullName & "/" & thisParty.bboNum)

        '-- Address Details
        FillCell(field_prefix & "Address1", thisParty.address1)
        FillCell(field_prefix & "Address2", thisParty.address2)
        FillCell(field_prefix & "City", thisParty.city)
        FillCell(field_prefix & "State", thisParty.state)
        FillCell(field_prefix & "StateFull", thisParty.stateFull)
        FillCell(field_prefix & "Zip", thisParty.zip)
        FillCell(field_prefix & "AddressString", thisParty.StreetAddress)

        FillCell(field_prefix & "AddressStrin", thisParty.StreetAddress)
        FillCell(field_prefix & "AddressStri", thisParty.StreetAddress)
        FillCell(field_prefix & "AddressStr", thisParty.StreetAddress)
        FillCell(field_prefix & "AddressStringLong", thisParty.AddressString)
        FillCell(field_prefix & "AddressBlock", thisParty.fullName & vbVerticalTab & thisParty.AttorneyAddressBlock)

        FillCell(field_prefix & "bbo", thisParty.bboNum)
        FillCell(field_prefix & "bbonum", thisParty.bboNum)
        FillCell(field_prefix & "phone", thisParty.phone)
        FillCell(field_prefix & "fax", thisParty.fax)
        FillCell(field_prefix & "email", thisParty.email)
        FillCell(field_prefix & "firm", thisParty.firm)
        FillCell(field_prefix & "firmName", thisParty.firm)
    End Sub

    ''' <summary>
    ''' Joins the children's full names with ", " in list order, appending the separator only after
    ''' the first name. Each item is cast to Child, so any other type in the list raises
    ''' InvalidCastException.
    ''' </summary>
    Private Function MakeNameList(ByRef parties As ArrayList) As String
        Dim names As New System.Text.StringBuilder
        For Each p As Child In parties
            If names.Length > 0 Then names.Append(", ")
            names.Append(p.fullName)
        Next
        Return names.ToString
    End Function

    ''' <summary>
    ''' Fills the bare name, then name1 unconditionally, then name2 onward for as long as each
    ''' numbered name is found in documentFields, up to name20. With CaseName1 and CaseName2 present
    ''' but not CaseName3, it fills CaseName, CaseName1 and CaseName2, then stops.
    ''' </summary>
    Private Sub DoField(ByVal field_name As String, ByVal stringData As String)
        ' do up to 20 fields with a number.
        ' There are children named X1, X2... in different divorce forms. 
        ' Note: this shouldnt be done, divorce forms should be standardized to fix this issue. This is a temp hack to deal with it
        FillField(field_name, stringData) ' always do the first without a number
        For i As Integer = 1 To 20
            ' VB's And does not short-circuit, so ContainsKey runs even when i is 1, but it cannot
            ' change the outcome there. Only for i of 2 or more does a missing name end the loop,
            ' so a gap such as no name2 hides name3 and later ones.
            If i > 1 And Not documentFields.ContainsKey(field_name & i) Then
                Exit For
            Else
                FillField(field_name & i, stringData)
            End If
        Next
    End Sub

    ''' <summary>
    ''' The same numbered-copy walk as DoField, applied to dropdowns: the bare name, name1, then
    ''' name2 onward while present, all set to the same selected index.
    ''' </summary>
    Private Sub DoDropDown(ByVal field_name As String, ByVal selected_index As Integer)
        FillDropdown(field_name, selected_index)
        For i As Integer = 1 To 20
            If i > 1 And Not documentFields.ContainsKey(field_name & i) Then
                Exit For
            Else
                FillDropdown(field_name & i, selected_index)
            End If
        Next
    End Sub

    ''' <summary>
    ''' The same numbered-copy walk for checkboxes. Every copy gets the same check state, so ticking
    ''' CchkM also ticks CchkM1, CchkM2 and so on where present.
    ''' </summary>
    Private Sub DoCheckbox(ByVal field_name As String, ByVal checkState As Boolean)
        FillCheckbox(field_name, checkState)
        For i As Integer = 1 To 20
            If i > 1 And Not documentFields.ContainsKey(field_name & i) Then
                Exit For
            Else
                FillCheckbox(field_name & i, checkState)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Spreadsheets hold no dropdown control here. The index is written into the single named cell
    ''' as a number, with no numbered copies.
    ''' </summary>
    Private Sub DoDropDownExcel(ByVal field_name As String, ByVal selected_index As Integer)
        FillCell(field_name, selected_index)
    End Sub


#End Region

End Module
