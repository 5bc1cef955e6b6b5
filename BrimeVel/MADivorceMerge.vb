' Fills the merge fields of a document template, or the named cells of a spreadsheet, with the
' data of one case, and runs inside a BackgroundWorker's DoWork handler so it can report progress
' and honour cancellation. Each of the three Merge entry points first loads the case's parties and
' sorts them into role slots. It also keeps only the flagged children and loads the case attorney,
' the firm record and opposing counsel. It then writes case, date, firm and counsel values, then
' each role under its own name prefix through a party helper paired with a FillAttorney or
' FillAttorneyExcel overload, then each child under a numbered CH prefix, then child totals and
' singular or plural wording. Document merges write through DoField, which also fills numbered
' copies of a field, while the spreadsheet merge writes through FillCell, and the pre-trial memo
' merge ends by copying sections of a per-user answers file into bookmarks.
Imports System.Text
Imports BranoBexDB
Imports BranoBexDB.Divorce.Common
Imports DevExpress.XtraEditors

''' <summary>
''' Keeps no state between calls: every Merge routine reloads the case's parties, children,
''' attorney, firm and counsel from scratch, so two merges of the same case write the same values
''' unless the stored records change in between.
''' </summary>
Module MADivorceMerge
    ''' <summary>
    ''' Merges one case into the current document template. Call it from a BackgroundWorker's DoWork
    ''' handler, passing that worker and the handler's DoWorkEventArgs. Cancellation is signalled by
    ''' setting e.Cancel and returning early, and any fields already written stay in place. Order of
    ''' work: collect parties and children, run the Children mail-merge range, and write the case,
    ''' date, attorney, firm and counsel fields. Then it writes the eight role blocks, one block per
    ''' child and the child totals.
    ''' </summary>
    Friend Sub MergeDocument(ByRef theCase As TLCase, ByRef myBackgroundWorker As System.ComponentModel.BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs)
        ''   Get the list of parties for this case
        ''   and sort them in the appropriate buckets

        Dim myTimer As New System.Diagnostics.Stopwatch
        ' ReportProgress throws InvalidOperationException unless the worker's
        ' WorkerReportsProgress is True, so the caller must enable it before starting the worker;
        ' this first call puts the bar at 0.
        myBackgroundWorker.ReportProgress(0)

        ' Each role slot starts as a fresh Party so that a role no party fills still holds an
        ' object, and FillParty later writes that empty record's values instead of failing on
        ' Nothing.
        Dim clientParty As New Party
        Dim nmcParty As New Party
        Dim plaintiff As New Party
        Dim defendant As New Party
        Dim father As New Party
        Dim mother As New Party
        Dim husband As New Party
        Dim wife As New Party

        Dim clientAttorney As New Attorney
        ' The firm record loaded here feeds only the Firm fields and block lines; FillAttorney
        ' calls FirmInfo.GetFirm again for every attorney block it writes.
        Dim myFirm As FirmInfo = FirmInfo.GetFirm
        Dim oppCounsel As New OpposingCounsel

        Dim theChildren As New ArrayList
        Dim theParties As New ArrayList
        ' GetParties is keyed by the case's index; the loop below treats every element as a Party,
        ' so the list must hold nothing else.
        theParties = Party.GetParties(theCase.index)

        ' Every test is independent, so one party can fill several slots at once, for example
        ' client, plaintiff and husband together. When more than one party matches the same test,
        ' the later one in the list wins, because each match simply overwrites the slot.
        For Each testParty As Party In theParties
            If testParty.positionInCase = theCase.clientPosition Then
                clientParty = testParty
            End If
            If testParty.positionInCase = theCase.nmcPosition Then
                nmcParty = testParty
            End If
            If testParty.id = theCase.dReference Then
                defendant = testParty
            End If
            If testParty.id = theCase.pReference Then
                plaintiff = testParty
            End If
            ' Gender code "1" fills both the husband and father slots and "0" fills wife and
            ' mother, so Husband and Father fields always come from one party, as do Wife and
            ' Mother. A party with any other gender value fills neither pair, and with two "1"
            ' parties the second holds both male slots.
            If testParty.gender = "1" Then
                husband = testParty
                father = testParty
            End If
            If testParty.gender = "0" Then
                wife = testParty
                mother = testParty
            End If
        Next
        ' When the selected client has id 0, the plaintiff becomes the client and the defendant
        ' becomes the NMC. Both slots are replaced together, so an NMC matched by position above
        ' is discarded in this case.
        If clientParty.id = 0 Then
            clientParty = plaintiff
            nmcParty = defendant
        End If
        ' Only children with flagSpecial set are merged. Their order from GetChildren decides
        ' which becomes CH1, CH2 and so on, and this one list drives the Children range, the
        ' counts and ChildList.
        For Each testChild As Child In Child.GetChildren(theCase.index)
            If testChild.flagSpecial Then
                theChildren.Add(testChild)
            End If
        Next
        ' aReference and ocReference are the case's stored links to its attorney and its opposing
        ' counsel; these two records feed the Attorney, firm block, OC, ClientA and NMCA fields.
        clientAttorney = Attorney.GetAttorney(theCase.aReference)
        oppCounsel = OpposingCounsel.GetOpposingCounsel(theCase.ocReference)

        myTimer.Start()
        ' The Children range is merged before any single field is written, and only when the
        ' template contains that range; it receives the same filtered list used later for the
        ' CH-numbered fields.
        If MergeRangeExists("Children") Then
            docObject.MailMerge.Execute(theChildren, "Children")
        End If
        ' First cancellation check: at this point the Children range may already be merged but no
        ' single field has been written yet.
        If myBackgroundWorker.CancellationPending Then
            e.Cancel = True
            Exit Sub
        End If
        ' Several names carry the same value (CaseDocket and CaseDocketNo, Division and
        ' CaseDivision) so templates built with either name are filled; each DoField call also
        ' fills numbered copies of the name.
        DoField("CaseDocket", theCase.docketNo)
        DoField("CaseDocketNo", theCase.docketNo)
        DoField("CaseCounty", theCase.county)
        DoField("Division", theCase.division)
        DoField("CaseDivision", theCase.division)
        DoField("CaseCityofMarriage", theCase.cityOfMarriage)
        DoField("CaseCountyofMarriage", theCase.countyOfMarriage)
        DoField("CaseStateofMarriage", theCase.stateOfMarriage)
        DoField("CaseDateofMarriage", theCase.dateOfMarriage)
        DoField("CaseMarriedAddress1", theCase.marriedAddress1)
        DoField("CaseMarriedAddress2", theCase.marriedAddress2)
        DoField("CaseMarriedCity", theCase.marriedCity)
        DoField("CaseMarriedState", theCase.marriedState)
        DoField("CaseMarriedCity", theCase.marriedCity)
        DoField("CaseMarriedCounty", theCase.marriedCounty)
        DoField("CaseMarriedState", theCase.marriedState)
        DoField("CaseMarriedZip", theCase.marriedZip)
        DoField("CaseMarriedLastDate", theCase.marriedLastDate)

        ' Positions are written as stored on the case record; the same two values decide below
        ' which attorney goes with each role.
        DoField("CaseClientPosition", theCase.clientPosition)
        DoField("CaseNMCPosition", theCase.nmcPosition)
        ' Date parts follow the current culture: "d" is its short date pattern and GetMonthName
        ' gives its full month name, so the same template merged under other regional settings
        ' shows another layout and month language.
        DoField("DateCurrent", DateTime.Today.ToString("d"))
        DoField("DateCurrentDay", DateTime.Today.Day)
        DoField("DateCurrentMonth", System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.GetMonthName(DateTime.Today.Month))
        DoField("DateCurrentYear", DateTime.Today.Year)


        ' AttorneyFullName, AttorneyName and AttorneyNameFML all receive fullName; no separate
        ' first-middle-last form is built for the attorney.
        DoField("AttorneyFullName", clientAttorney.fullName)
        DoField("AttorneyName", clientAttorney.fullName)
        DoField("AttorneyNameFML", clientAttorney.fullName)
        DoField("AttorneyBBONum", clientAttorney.bboNum)
        DoField("AttorneyEmail", clientAttorney.email)

        DoField("FirmName", myFirm.name)
        DoField("FirmAddress1", myFirm.address1)
        DoField("FirmAddress2", myFirm.address2)
        DoField("FirmCity", myFirm.city)
        DoField("FirmState", myFirm.state)
        DoField("FirmStateFull", myFirm.stateFull)
        DoField("FirmZip", myFirm.zip)
        DoField("FirmPhone", myFirm.phone)
        DoField("FirmFax", myFirm.fax)
        ' StreetAddress is written under AddressString and under three names formed by dropping
        ' trailing letters from it, so a template using any of those spellings gets the same text;
        ' the Long name takes the full AddressString instead.
        DoField("FirmAddressString", myFirm.StreetAddress)
        DoField("FirmAddressStrin", myFirm.StreetAddress)
        DoField("FirmAddressStri", myFirm.StreetAddress)
        DoField("FirmAddressStr", myFirm.StreetAddress)
        DoField("FirmAddressStringLong", myFirm.AddressString)
        ' FirmAddressBlock goes through FillField directly, so unlike the DoField calls around it
        ' no numbered copies are filled; the numbered FirmAddressBlock names below are separate
        ' lines of the block, not copies.
        FillField("FirmAddressBlock", myFirm.AddressBlock)
        If myFirm.name.Length = 0 Then
            DoField("FirmAddressBlock1", myFirm.StreetAddressBlock)
            DoField("FirmAddressBlock2", myFirm.CityStateZip)
            DoField("FirmAddressBlock3", "BBO# " & clientAttorney.bboNum)
            DoField("FirmAddressBlock4", "Phone: " & myFirm.phone)
            DoField("FirmAddressBlock5", "Email: " & clientAttorney.email)

            DoField("FirmAddressBack1", myFirm.StreetAddress)
            DoField("FirmAddressBack2", myFirm.CityStateZip)

        Else
            DoField("FirmAddressBlock1", myFirm.name)
            DoField("FirmAddressBlock2", myFirm.StreetAddressBlock)
            DoField("FirmAddressBlock3", myFirm.CityStateZip)
            DoField("FirmAddressBlock4", "BBO# " & clientAttorney.bboNum)
            DoField("FirmAddressBlock5", "Phone: " & myFirm.phone)
            DoField("FirmAddressBlock6", "Email: " & clientAttorney.email)

            DoField("FirmAddressBack1", myFirm.name)
            DoField("FirmAddressBack2", myFirm.StreetAddress)
            DoField("FirmAddressBack3", myFirm.CityStateZip)
        End If

        ' Opposing counsel fields use the counsel's own phone, fax and address, whereas the client
        ' attorney's contact details come from the firm record.
        DoField("OCFullName", oppCounsel.fullName)
        DoField("OCNameFML", oppCounsel.fullName)
        DoField("OCName", oppCounsel.fullName)
        DoField("OCBBONum", oppCounsel.bboNum)
        DoField("OCEmail", oppCounsel.email)
        DoField("OCPhone", oppCounsel.phone)
        DoField("OCFax", oppCounsel.fax)
        DoField("OCFirmName", oppCounsel.firm)
        DoField("OCFirm", oppCounsel.firm)

        DoField("OCAddress1", oppCounsel.address1)
        DoField("OCAddress2", oppCounsel.address2)
        DoField("OCCity", oppCounsel.city)
        DoField("OCState", oppCounsel.state)
        DoField("OCStateFull", oppCounsel.stateFull)
        DoField("OCZip", oppCounsel.zip)
        DoField("OCAddressString", oppCounsel.StreetAddress)
        DoField("OCAddressStrin", oppCounsel.StreetAddress)
        DoField("OCAddressStri", oppCounsel.StreetAddress)
        DoField("OCAddressStr", oppCounsel.StreetAddress)
        DoField("OCAddressStringLong", oppCounsel.AddressString)

        ' When the counsel has a firm name it is placed ahead of the address block, joined by
        ' vbVerticalTab (character 11), and the result goes only to the plain OCAddressBlock field
        ' through FillField.
        If oppCounsel.firm.Length > 0 Then
            FillField("OCAddressBlock", oppCounsel.firm & vbVerticalTab & oppCounsel.AddressBlock)
        Else
            FillField("OCAddressBlock", oppCounsel.AddressBlock)

        End If
        If oppCounsel.firm.Length = 0 Then
            DoField("OCAddressBlock1", oppCounsel.StreetAddressBlock)
            DoField("OCAddressBlock2", oppCounsel.CityStateZip)
            DoField("OCAddressBlock3", "BBO# " & oppCounsel.bboNum)
            DoField("OCAddressBlock4", "Phone: " & oppCounsel.phone)
            DoField("OCAddressBlock5", "Email: " & oppCounsel.email)
            DoField("OCAddressBack1", oppCounsel.StreetAddress)
            DoField("OCAddressBack2", oppCounsel.CityStateZip)
        Else
            DoField("OCAddressBlock1", oppCounsel.firm)
            DoField("OCAddressBlock2", oppCounsel.StreetAddressBlock)
            DoField("OCAddressBlock3", oppCounsel.CityStateZip)
            DoField("OCAddressBlock4", "BBO# " & oppCounsel.bboNum)
            DoField("OCAddressBlock5", "Phone: " & oppCounsel.phone)
            DoField("OCAddressBlock6", "Email: " & oppCounsel.email)
            DoField("OCAddressBack1", oppCounsel.firm)
            DoField("OCAddressBack2", oppCounsel.StreetAddress)
            DoField("OCAddressBack3", oppCounsel.CityStateZip)
        End If

        ' Court address fields are chosen from the case's county; the document and pre-trial
        ' merges write them, the spreadsheet merge does not.
        FillMACourtAddress(theCase.county)

        ' Sets the bar back to 0 and passes the status text as the progress user state for the
        ' ProgressChanged handler.
        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")
        Dim partyCount As Integer = 0
        Dim progressLayer As Integer                    ' this is used in statusbar
        partyCount += 1
        ' Role progress is counted in eighths. The division is done in Double and converted to
        ' Integer on assignment with banker's rounding: 1/8 gives 12.5, stored as 12; 3/8 gives
        ' 37.5, stored as 38; 8/8 gives 100. The child loop later restarts the bar from its own
        ' count.
        progressLayer = partyCount / 8 * 100
        myBackgroundWorker.ReportProgress(progressLayer)

        ' Client and NMC always pair with the case attorney and the opposing counsel. The
        ' FillAttorney overload is chosen at compile time from the argument's declared type, so an
        ' Attorney gets firm contact details and an OpposingCounsel its own.
        FillParty("Client", clientParty)
        FillAttorney("ClientA", clientAttorney)

        partyCount += 1
        progressLayer = partyCount / 8 * 100
        myBackgroundWorker.ReportProgress(progressLayer)
        FillParty("NMC", nmcParty)
        FillAttorney("NMCA", oppCounsel)

        partyCount += 1
        progressLayer = partyCount / 8 * 100
        myBackgroundWorker.ReportProgress(progressLayer)
        FillParty("Plaintiff", plaintiff)
        ' For the other roles the attorney follows the party's position. A party in the client
        ' position gets the case attorney and one in the NMC position gets the opposing counsel.
        ' Any other party gets the counsel record looked up from its own custom5 value.
        If plaintiff.positionInCase = theCase.clientPosition Then
            FillAttorney("PlaintiffA", clientAttorney)
        ElseIf plaintiff.positionInCase = theCase.nmcPosition Then
            FillAttorney("PlaintiffA", oppCounsel)
        Else
            FillAttorney("PlaintiffA", OpposingCounsel.GetOpposingCounsel(plaintiff.custom5))
        End If
        partyCount += 1
        progressLayer = partyCount / 8 * 100
        myBackgroundWorker.ReportProgress(progressLayer)
        FillParty("Defendant", defendant)
        If defendant.positionInCase = theCase.clientPosition Then
            FillAttorney("DefendantA", clientAttorney)
        ElseIf defendant.positionInCase = theCase.nmcPosition Then
            FillAttorney("DefendantA", oppCounsel)
        Else
            FillAttorney("DefendantA", OpposingCounsel.GetOpposingCounsel(defendant.custom5))
        End If
        partyCount += 1
        progressLayer = partyCount / 8 * 100
        myBackgroundWorker.ReportProgress(progressLayer)
        ' father is the same object as husband, both set from gender "1", so this block and the
        ' Husband block write identical data under different prefixes; Mother and Wife likewise
        ' share one party.
        FillParty("Father", father)
        If father.positionInCase = theCase.clientPosition Then
            FillAttorney("FatherA", clientAttorney)
        ElseIf father.positionInCase = theCase.nmcPosition Then
            FillAttorney("FatherA", oppCounsel)
        Else
            FillAttorney("FatherA", OpposingCounsel.GetOpposingCounsel(father.custom5))
        End If
        partyCount += 1
        progressLayer = partyCount / 8 * 100
        myBackgroundWorker.ReportProgress(progressLayer)
        FillParty("Mother", mother)
        If mother.positionInCase = theCase.clientPosition Then
            FillAttorney("MotherA", clientAttorney)
        ElseIf mother.positionInCase = theCase.nmcPosition Then
            FillAttorney("MotherA", oppCounsel)
        Else
            FillAttorney("MotherA", OpposingCounsel.GetOpposingCounsel(mother.custom5))
        End If
        partyCount += 1
        progressLayer = partyCount / 8 * 100
        myBackgroundWorker.ReportProgress(progressLayer)
        FillParty("Husband", husband)
        If husband.positionInCase = theCase.clientPosition Then
            FillAttorney("HusbandA", clientAttorney)
        ElseIf husband.positionInCase = theCase.nmcPosition Then
            FillAttorney("HusbandA", oppCounsel)
        Else
            FillAttorney("HusbandA", OpposingCounsel.GetOpposingCounsel(husband.custom5))
        End If
        partyCount += 1
        progressLayer = partyCount / 8 * 100
        myBackgroundWorker.ReportProgress(progressLayer)
        FillParty("Wife", wife)
        If wife.positionInCase = theCase.clientPosition Then
            FillAttorney("WifeA", clientAttorney)
        ElseIf wife.positionInCase = theCase.nmcPosition Then
            FillAttorney("WifeA", oppCounsel)
        Else
            FillAttorney("WifeA", OpposingCounsel.GetOpposingCounsel(wife.custom5))
        End If

        ' childEnumerator numbers the field prefixes and childCount drives progress; both rise
        ' together, so the first child is number 1 for each.
        Dim childCount As Integer = 0
        Dim childEnumerator As Integer = 1
        Dim childrenUnder18 As Integer = 0
        Dim childrenOver18 As Integer = 0
        For Each theChild As Child In theChildren
            ' Cancellation is checked before each child, so a cancel leaves earlier children's
            ' fields filled and the totals and ChildList unwritten.
            If myBackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If

            childCount += 1
            ' Progress restarts as the share of children handled: with 3 children the bar reads
            ' 33, 67 and 100. The body never runs for an empty list, so Count is never 0 here.
            progressLayer = CInt((childCount / theChildren.Count * 100))
            myBackgroundWorker.ReportProgress(progressLayer)

            ' The first child's fields are named CH1FullName, CH1DOB and so on, the second's
            ' CH2FullName and so on, in list order.
            FillChild("CH" & childEnumerator, theChild)
            ' A child whose age is not numeric is counted in neither total but still in CHCount.
            ' For ages "5", "19" and blank, CHUnder18Count is 1, CHOver18Count is 1 and CHCount is
            ' 3; an age of exactly 18 counts as over 18.
            If IsNumeric(theChild.age) Then
                If theChild.age < 18 Then
                    childrenUnder18 += 1
                Else
                    childrenOver18 += 1
                End If
            End If
            childEnumerator += 1
        Next


        ' NumChildrenBorn and NumChildUnder18 repeat CHCount and CHUnder18Count for templates that
        ' use those names.
        DoField("CHCount", theChildren.Count)
        DoField("CHUnder18Count", childrenUnder18)
        DoField("CHOver18Count", childrenOver18)
        DoField("NumChildrenBorn", theChildren.Count)
        DoField("NumChildUnder18", childrenUnder18)
        ' Plural wording appears only for two or more children; zero and one both give "child" and
        ' "is".
        If theChildren.Count > 1 Then
            DoField("ChildChildren", "children")
            DoField("IsAre", "are")
        Else
            DoField("ChildChildren", "child")
            DoField("IsAre", "is")
        End If
        ' Under18ChildChildren applies the same rule to the under-18 total alone: 2 such children
        ' give "children", 1 or 0 give "child".
        If childrenUnder18 > 1 Then
            DoField("Under18ChildChildren", "children")
            DoField("IsAre", "are")
        Else
            DoField("Under18ChildChildren", "child")
            DoField("IsAre", "is")
        End If
        ' ChildList holds the flagged children's full names joined by commas in list order.
        DoField("ChildList", MakeNameList(theChildren))


        ' The final report fills the bar once every field has been written.
        myBackgroundWorker.ReportProgress(100)


        myTimer.Stop()

        Dim elapsedTime As TimeSpan = myTimer.Elapsed

    End Sub

    ''' <summary>
    ''' Pre-trial memo variant of MergeDocument with the same role sorting. It has no Children
    ''' range, adds a married-address field, writes the date through FillField with an ordinal day,
    ''' and gives each role only a two-way attorney choice. It keeps only an under-18 count, adds
    ''' more wording fields and ends by copying answers from a per-user text file into bookmarks.
    ''' </summary>
    Friend Sub MergePreTrialMemo(ByRef theCase As TLCase, ByRef myBackgroundWorker As System.ComponentModel.BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs)
        ''   Get the list of parties for this case
        ''   and sort them in the appropriate buckets

        Dim myTimer As New System.Diagnostics.Stopwatch
        myBackgroundWorker.ReportProgress(0)

        Dim clientParty As New Party
        Dim nmcParty As New Party
        Dim plaintiff As New Party
        Dim defendant As New Party
        Dim father As New Party
        Dim mother As New Party
        Dim husband As New Party
        Dim wife As New Party

        Dim clientAttorney As New Attorney
        Dim myFirm As FirmInfo = FirmInfo.GetFirm
        Dim oppCounsel As New OpposingCounsel

        Dim theChildren As New ArrayList
        Dim theParties As New ArrayList
        theParties = Party.GetParties(theCase.index)

        For Each testParty As Party In theParties
            If testParty.positionInCase = theCase.clientPosition Then
                clientParty = testParty
            End If
            If testParty.positionInCase = theCase.nmcPosition Then
                nmcParty = testParty
            End If
            If testParty.id = theCase.dReference Then
                defendant = testParty
            End If
            If testParty.id = theCase.pReference Then
                plaintiff = testParty
            End If
            If testParty.gender = "1" Then
                husband = testParty
                father = testParty
            End If
            If testParty.gender = "0" Then
                wife = testParty
                mother = testParty
            End If
        Next
        If clientParty.id = 0 Then
            clientParty = plaintiff
            nmcParty = defendant
        End If
        For Each testChild As Child In Child.GetChildren(theCase.index)
            If testChild.flagSpecial Then
                theChildren.Add(testChild)
            End If
        Next
        clientAttorney = Attorney.GetAttorney(theCase.aReference)
        oppCounsel = OpposingCounsel.GetOpposingCounsel(theCase.ocReference)

        ' This is the only cancellation check before fields are written; after it the check recurs
        ' only inside the child loop, and the answers-file step cannot be cancelled.
        myTimer.Start()
        If myBackgroundWorker.CancellationPending Then
            e.Cancel = True
            Exit Sub
        End If

        DoField("CaseDocket", theCase.docketNo)
        DoField("CaseDocketNo", theCase.docketNo)
        DoField("CaseCounty", theCase.county)
        DoField("Division", theCase.division)
        DoField("CaseDivision", theCase.division)
        DoField("CaseCityofMarriage", theCase.cityOfMarriage)
        DoField("CaseCountyofMarriage", theCase.countyOfMarriage)
        DoField("CaseStateofMarriage", theCase.stateOfMarriage)
        DoField("CaseDateofMarriage", theCase.dateOfMarriage)
        DoField("CaseMarriedAddress1", theCase.marriedAddress1)
        DoField("CaseMarriedAddress2", theCase.marriedAddress2)
        DoField("CaseMarriedCity", theCase.marriedCity)
        DoField("CaseMarriedState", theCase.marriedState)
        DoField("CaseMarriedCity", theCase.marriedCity)
        DoField("CaseMarriedCounty", theCase.marriedCounty)
        DoField("CaseMarriedState", theCase.marriedState)
        DoField("CaseMarriedZip", theCase.marriedZip)
        DoField("CaseMarriedLastDate", theCase.marriedLastDate)
        ' CaseMarriedAddressSt is written only by this merge; the other two merges write the
        ' married address only as separate parts.
        DoField("CaseMarriedAddressSt", theCase.MarriedAddressString)

        DoField("CaseClientPosition", theCase.clientPosition)
        DoField("CaseNMCPosition", theCase.nmcPosition)
        ' Unlike the other merges, the date parts use FillField, so no numbered DateCurrent copies
        ' are filled, and the day number is passed through GetDayOrdinal before writing.
        FillField("DateCurrent", DateTime.Today.ToString("d"))
        FillField("DateCurrentDay", GetDayOrdinal(DateTime.Today.Day))
        FillField("DateCurrentMonth", System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.GetMonthName(DateTime.Today.Month))
        FillField("DateCurrentYear", DateTime.Today.Year)


        DoField("AttorneyFullName", clientAttorney.fullName)
        DoField("AttorneyName", clientAttorney.fullName)
        DoField("AttorneyNameFML", clientAttorney.fullName)
        DoField("AttorneyBBONum", clientAttorney.bboNum)
        DoField("AttorneyEmail", clientAttorney.email)

        DoField("FirmName", myFirm.name)
        DoField("FirmAddress1", myFirm.address1)
        DoField("FirmAddress2", myFirm.address2)
        DoField("FirmCity", myFirm.city)
        DoField("FirmState", myFirm.state)
        DoField("FirmStateFull", myFirm.stateFull)
        DoField("FirmZip", myFirm.zip)
        DoField("FirmPhone", myFirm.phone)
        DoField("FirmAddressString", myFirm.StreetAddress)
        DoField("FirmAddressStrin", myFirm.StreetAddress)
        DoField("FirmAddressStri", myFirm.StreetAddress)
        DoField("FirmAddressStr", myFirm.StreetAddress)
        DoField("FirmAddressStringLong", myFirm.AddressString)
        ' Here FirmAddressBlock goes through DoField, so its numbered copies are filled too, and
        ' the numbered block lines use StreetAddress where MergeDocument uses StreetAddressBlock.
        DoField("FirmAddressBlock", myFirm.AddressBlock)

        If myFirm.name.Length = 0 Then
            DoField("FirmAddressBlock1", myFirm.StreetAddress)
            DoField("FirmAddressBlock2", myFirm.CityStateZip)
            DoField("FirmAddressBlock3", "BBO# " & clientAttorney.bboNum)
            DoField("FirmAddressBlock4", "Phone: " & myFirm.phone)
            DoField("FirmAddressBlock5", "Email: " & clientAttorney.email)

            DoField("FirmAddressBack1", myFirm.StreetAddress)
            DoField("FirmAddressBack2", myFirm.CityStateZip)

        Else
            DoField("FirmAddressBlock1", myFirm.name)
            DoField("FirmAddressBlock2", myFirm.StreetAddress)
            DoField("FirmAddressBlock3", myFirm.CityStateZip)
            DoField("FirmAddressBlock4", "BBO# " & clientAttorney.bboNum)
            DoField("FirmAddressBlock5", "Phone: " & myFirm.phone)
            DoField("FirmAddressBlock6", "Email: " & clientAttorney.email)

            DoField("FirmAddressBack1", myFirm.name)
            DoField("FirmAddressBack2", myFirm.StreetAddress)
            DoField("FirmAddressBack3", myFirm.CityStateZip)
        End If

        ' Fewer counsel fields than MergeDocument: OCPhone, OCFax and OCFirm are not written here,
        ' though phone and email still appear inside the OCAddressBlock lines.
        DoField("OCFullName", oppCounsel.fullName)
        DoField("OCNameFML", oppCounsel.fullName)
        DoField("OCName", oppCounsel.fullName)
        DoField("OCBBONum", oppCounsel.bboNum)
        DoField("OCEmail", oppCounsel.email)
        DoField("OCFirmName", oppCounsel.firm)

        DoField("OCAddress1", oppCounsel.address1)
        DoField("OCAddress2", oppCounsel.address2)
        DoField("OCCity", oppCounsel.city)
        DoField("OCState", oppCounsel.state)
        DoField("OCStateFull", oppCounsel.stateFull)
        DoField("OCZip", oppCounsel.zip)
        DoField("OCAddressString", oppCounsel.StreetAddress)
        DoField("OCAddressStrin", oppCounsel.StreetAddress)
        DoField("OCAddressStri", oppCounsel.StreetAddress)
        DoField("OCAddressStr", oppCounsel.StreetAddress)
        DoField("OCAddressStringLong", oppCounsel.AddressString)
        ' OCAddressBlock is written through DoField and without the counsel firm name in front.
        DoField("OCAddressBlock", oppCounsel.AddressBlock)
        If oppCounsel.firm.Length = 0 Then
            DoField("OCAddressBlock1", oppCounsel.StreetAddress)
            DoField("OCAddressBlock2", oppCounsel.CityStateZip)
            DoField("OCAddressBlock3", "BBO# " & oppCounsel.bboNum)
            DoField("OCAddressBlock4", "Phone: " & oppCounsel.phone)
            DoField("OCAddressBlock5", "Email: " & oppCounsel.email)
            DoField("OCAddressBack1", oppCounsel.StreetAddress)
            DoField("OCAddressBack2", oppCounsel.CityStateZip)
        Else
            DoField("OCAddressBlock1", oppCounsel.firm)
            DoField("OCAddressBlock2", oppCounsel.StreetAddress)
            DoField("OCAddressBlock3", oppCounsel.CityStateZip)
            DoField("OCAddressBlock4", "BBO# " & oppCounsel.bboNum)
            DoField("OCAddressBlock5", "Phone: " & oppCounsel.phone)
            DoField("OCAddressBlock6", "Email: " & oppCounsel.email)
            DoField("OCAddressBack1", oppCounsel.firm)
            DoField("OCAddressBack2", oppCounsel.StreetAddress)
            DoField("OCAddressBack3", oppCounsel.CityStateZip)
        End If
        FillMACourtAddress(theCase.county)
        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")
        Dim partyCount As Integer = 0
        Dim progressLayer As Integer                    ' this is used in statusbar
        partyCount += 1
        progressLayer = partyCount / 8 * 100
        myBackgroundWorker.ReportProgress(progressLayer)

        FillParty("Client", clientParty)
        FillAttorney("ClientA", clientAttorney)

        partyCount += 1
        progressLayer = partyCount / 8 * 100
        myBackgroundWorker.ReportProgress(progressLayer)
        FillParty("NMC", nmcParty)
        FillAttorney("NMCA", oppCounsel)

        partyCount += 1
        progressLayer = partyCount / 8 * 100
        myBackgroundWorker.ReportProgress(progressLayer)
        FillParty("Plaintiff", plaintiff)
        ' Only two outcomes here: the case attorney when the party holds the client position,
        ' otherwise the opposing counsel, even for a party matching neither position.
        If plaintiff.positionInCase = theCase.clientPosition Then
            FillAttorney("PlaintiffA", clientAttorney)
        Else
            FillAttorney("PlaintiffA", oppCounsel)
        End If
        partyCount += 1
        progressLayer = partyCount / 8 * 100
        myBackgroundWorker.ReportProgress(progressLayer)
        FillParty("Defendant", defendant)
        If defendant.positionInCase = theCase.clientPosition Then
            FillAttorney("DefendantA", clientAttorney)
        Else
            FillAttorney("DefendantA", oppCounsel)
        End If
        partyCount += 1
        progressLayer = partyCount / 8 * 100
        myBackgroundWorker.ReportProgress(progressLayer)
        FillParty("Father", father)
        If father.positionInCase = theCase.clientPosition Then
            FillAttorney("FatherA", clientAttorney)
        Else
            FillAttorney("FatherA", oppCounsel)
        End If
        partyCount += 1
        progressLayer = partyCount / 8 * 100
        myBackgroundWorker.ReportProgress(progressLayer)
        FillParty("Mother", mother)
        If mother.positionInCase = theCase.clientPosition Then
            FillAttorney("MotherA", clientAttorney)
        Else
            FillAttorney("MotherA", oppCounsel)
        End If
        partyCount += 1
        progressLayer = partyCount / 8 * 100
        myBackgroundWorker.ReportProgress(progressLayer)
        FillParty("Husband", husband)
        If husband.positionInCase = theCase.clientPosition Then
            FillAttorney("HusbandA", clientAttorney)
        Else
            FillAttorney("HusbandA", oppCounsel)
        End If
        partyCount += 1
        progressLayer = partyCount / 8 * 100
        myBackgroundWorker.ReportProgress(progressLayer)
        FillParty("Wife", wife)
        If wife.positionInCase = theCase.clientPosition Then
            FillAttorney("WifeA", clientAttorney)
        Else
            FillAttorney("WifeA", oppCounsel)
        End If

        Dim childCount As Integer = 0
        Dim childEnumerator As Integer = 1
        Dim childrenUnder18 As Integer = 0
        ' Only the under-18 total is kept; children aged 18 or more and those with a non-numeric
        ' age are not counted separately in this merge.
        For Each theChild As Child In theChildren
            If myBackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If

            childCount += 1
            progressLayer = CInt((childCount / theChildren.Count * 100))
            myBackgroundWorker.ReportProgress(progressLayer)

            FillChild("CH" & childEnumerator, theChild)
            If IsNumeric(theChild.age) Then
                If theChild.age < 18 Then
                    childrenUnder18 += 1
                End If
            End If
            childEnumerator += 1
        Next


        DoField("CHCount", theChildren.Count)
        ' CHCountWord carries the child total as text produced by NumberToText.
        DoField("CHCountWord", NumberToText(theChildren.Count))
        DoField("CHUnder18Count", childrenUnder18)
        DoField("NumChildrenBorn", theChildren.Count)
        DoField("NumChildUnder18", childrenUnder18)
        ' Adds verb agreement fields: two or more children give "live" and "have", zero or one
        ' give "lives" and "has".
        If theChildren.Count > 1 Then
            DoField("ChildChildren", "children")
            DoField("IsAre", "are")
            DoField("CHLivesLive", "live")
            DoField("CHHasHave", "have")
        Else
            DoField("ChildChildren", "child")
            DoField("IsAre", "is")
            DoField("CHLivesLive", "lives")
            DoField("CHHasHave", "has")
        End If
        DoField("ChildList", MakeNameList(theChildren))

        ' The answers file sits in the current user's application data folder under the fixed name
        ' pre-trial-answers.txt; when it is absent the step is skipped with no message.
        Dim answerFilePath As String = IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "pre-trial-answers.txt")
        If My.Computer.FileSystem.FileExists(answerFilePath) Then
            Try
                Dim variableName As String = String.Empty
                Dim currentValue As New StringBuilder
                Dim stringReader As String

                ' The file is read line by line: a line starting with "Wizard" names a bookmark,
                ' and the lines after it, up to the next such line, form that bookmark's text.
                Using myReader As New System.IO.StreamReader(answerFilePath)
                    Do Until myReader.EndOfStream
                        stringReader = myReader.ReadLine()

                        ' When a new Wizard line arrives, the text gathered for the previous name
                        ' goes to FillBookmark and the buffer is cleared. Text before the first
                        ' Wizard line is dropped, because variableName is still empty then.
                        ' Example: lines WizardA, x, y, WizardB call FillBookmark("WizardA", "x" &
                        ' newline & newline & "y" & newline & newline).
                        If stringReader.StartsWith("Wizard") Then
                            If variableName.StartsWith("Wizard") Then
                                FillBookmark(variableName, currentValue.ToString)
                            End If
                            variableName = stringReader
                            currentValue.Clear()
                        Else
                            ' Each answer line is followed by a line break and then an empty line,
                            ' so in the gathered text every answer line ends with two line breaks.
                            currentValue.AppendLine(stringReader)
                            currentValue.AppendLine()
                        End If
                    Loop
                End Using
            Catch ex As Exception
                ' Any read or bookmark failure stops the parsing, shows an error box with the
                ' exception message and lets the merge continue; bookmarks filled before the
                ' failure keep their text.
                XtraMessageBox.Show(My.Application.Info.ProductName & " was unable to read the Pre-Trial Memo answer file. The reason was: " & vbCrLf & ex.Message & vbCrLf & My.Application.Info.ProductName & " will try to continue, but the Pre-Trial Memo may not fill out correctly.", "Error Reading Answer File", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

        myBackgroundWorker.ReportProgress(100)
        myTimer.Stop()
        Dim elapsedTime As TimeSpan = myTimer.Elapsed

    End Sub

    ''' <summary>
    ''' Spreadsheet variant with the same role sorting and three-way attorney choice as
    ''' MergeDocument, but every value goes through FillCell into a named cell, once per name and
    ''' with no numbered copies. It adds CaseName and marriage-length cells and writes no court
    ''' address and no Children range.
    ''' </summary>
    Friend Sub MergeSpreadsheet(ByRef theCase As TLCase, ByRef myBackgroundWorker As System.ComponentModel.BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs)
        ''   Get the list of parties for this case
        ''   and sort them in the appropriate buckets

        Dim myTimer As New System.Diagnostics.Stopwatch
        myBackgroundWorker.ReportProgress(0)

        Dim clientParty As New Party
        Dim nmcParty As New Party
        Dim plaintiff As New Party
        Dim defendant As New Party
        Dim father As New Party
        Dim mother As New Party
        Dim husband As New Party
        Dim wife As New Party

        Dim clientAttorney As New Attorney
        Dim myFirm As FirmInfo = FirmInfo.GetFirm
        Dim oppCounsel As New OpposingCounsel

        Dim theChildren As New ArrayList
        Dim theParties As New ArrayList
        theParties = Party.GetParties(theCase.index)

        For Each testParty As Party In theParties
            If testParty.positionInCase = theCase.clientPosition Then
                clientParty = testParty
            End If
            If testParty.positionInCase = theCase.nmcPosition Then
                nmcParty = testParty
            End If
            If testParty.id = theCase.dReference Then
                defendant = testParty
            End If
            If testParty.id = theCase.pReference Then
                plaintiff = testParty
            End If
            If testParty.gender = "1" Then
                husband = testParty
                father = testParty
            End If
            If testParty.gender = "0" Then
                wife = testParty
                mother = testParty
            End If
        Next
        If clientParty.id = 0 Then
            clientParty = plaintiff
            nmcParty = defendant
        End If
        For Each testChild As Child In Child.GetChildren(theCase.index)
            If testChild.flagSpecial Then
                theChildren.Add(testChild)
            End If
        Next
        clientAttorney = Attorney.GetAttorney(theCase.aReference)
        oppCounsel = OpposingCounsel.GetOpposingCounsel(theCase.ocReference)


        myTimer.Start()
        If myBackgroundWorker.CancellationPending Then
            e.Cancel = True
            Exit Sub
        End If
        ' CaseName is written only when both plaintiff and defendant have non-empty full names, in
        ' the form "Plaintiff v Defendant".
        If plaintiff.fullName.Length > 0 And defendant.fullName.Length > 0 Then
            FillCell("CaseName", plaintiff.fullName & " v " & defendant.fullName)
        End If
        FillCell("CaseDocket", theCase.docketNo)
        FillCell("CaseDocketNo", theCase.docketNo)
        FillCell("CaseCounty", theCase.county)
        FillCell("Division", theCase.division)
        FillCell("CaseDivision", theCase.division)
        FillCell("CaseCityofMarriage", theCase.cityOfMarriage)
        FillCell("CaseCountyofMarriage", theCase.countyOfMarriage)
        FillCell("CaseStateofMarriage", theCase.stateOfMarriage)
        FillCell("CaseDateofMarriage", theCase.dateOfMarriage)
        ' Both values must parse as dates or neither length cell is written. DateDiff with
        ' DateInterval.Month counts month boundaries crossed, not full months, so the 31st of one
        ' month to the 1st of the next counts as 1 month.
        If IsDate(theCase.dateOfMarriage) And IsDate(theCase.service_date) Then
            FillCell("CaseMarriageLengthMonths", DateDiff(DateInterval.Month, CDate(theCase.dateOfMarriage), CDate(theCase.service_date)))
            ' Years are months divided by 12 with integer division. For example, 30 months gives 2.
            FillCell("CaseMarriageLengthYears", DateDiff(DateInterval.Month, CDate(theCase.dateOfMarriage), CDate(theCase.service_date)) \ 12)
        End If

        FillCell("CaseMarriedAddress1", theCase.marriedAddress1)
        FillCell("CaseMarriedAddress2", theCase.marriedAddress2)
        FillCell("CaseMarriedCity", theCase.marriedCity)
        FillCell("CaseMarriedState", theCase.marriedState)
        FillCell("CaseMarriedCity", theCase.marriedCity)
        FillCell("CaseMarriedCounty", theCase.marriedCounty)
        FillCell("CaseMarriedState", theCase.marriedState)
        FillCell("CaseMarriedZip", theCase.marriedZip)
        FillCell("CaseMarriedLastDate", theCase.marriedLastDate)

        FillCell("CaseClientPosition", theCase.clientPosition)
        FillCell("CaseNMCPosition", theCase.nmcPosition)
        ' Spreadsheet date cells use the same culture-dependent formatting as MergeDocument, with
        ' the day as a plain number.
        FillCell("DateCurrent", DateTime.Today.ToString("d"))
        FillCell("DateCurrentDay", DateTime.Today.Day)
        FillCell("DateCurrentMonth", System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.GetMonthName(DateTime.Today.Month))
        FillCell("DateCurrentYear", DateTime.Today.Year)


        FillCell("AttorneyFullName", clientAttorney.fullName)
        FillCell("AttorneyName", clientAttorney.fullName)
        FillCell("AttorneyNameFML", clientAttorney.fullName)
        FillCell("AttorneyBBONum", clientAttorney.bboNum)
        FillCell("AttorneyEmail", clientAttorney.email)

        FillCell("FirmName", myFirm.name)
        FillCell("FirmAddress1", myFirm.address1)
        FillCell("FirmAddress2", myFirm.address2)
        FillCell("FirmCity", myFirm.city)
        FillCell("FirmState", myFirm.state)
        FillCell("FirmStateFull", myFirm.stateFull)
        FillCell("FirmZip", myFirm.zip)
        FillCell("FirmPhone", myFirm.phone)
        FillCell("FirmAddressString", myFirm.StreetAddress)
        FillCell("FirmAddressStrin", myFirm.StreetAddress)
        FillCell("FirmAddressStri", myFirm.StreetAddress)
        FillCell("FirmAddressStr", myFirm.StreetAddress)
        FillCell("FirmAddressStringLong", myFirm.AddressString)
        FillCell("FirmAddressBlock", myFirm.AddressBlock)
        ' Block lines follow the same name-present shift as the document merge, starting from
        ' StreetAddress.
        If myFirm.name.Length = 0 Then
            FillCell("FirmAddressBlock1", myFirm.StreetAddress)
            FillCell("FirmAddressBlock2", myFirm.CityStateZip)
            FillCell("FirmAddressBlock3", "BBO# " & clientAttorney.bboNum)
            FillCell("FirmAddressBlock4", "Phone: " & myFirm.phone)
            FillCell("FirmAddressBlock5", "Email: " & clientAttorney.email)
            FillCell("FirmAddressBack1", myFirm.StreetAddress)
            FillCell("FirmAddressBack2", myFirm.CityStateZip)

        Else
            FillCell("FirmAddressBlock1", myFirm.name)
            FillCell("FirmAddressBlock2", myFirm.StreetAddress)
            FillCell("FirmAddressBlock3", myFirm.CityStateZip)
            FillCell("FirmAddressBlock4", "BBO# " & clientAttorney.bboNum)
            FillCell("FirmAddressBlock5", "Phone: " & myFirm.phone)
            FillCell("FirmAddressBlock6", "Email: " & clientAttorney.email)
            FillCell("FirmAddressBack1", myFirm.name)
            FillCell("FirmAddressBack2", myFirm.StreetAddress)
            FillCell("FirmAddressBack3", myFirm.CityStateZip)
        End If


        ' As in the pre-trial memo, no OCPhone, OCFax or OCFirm cells are written; phone and email
        ' appear only inside the OCAddressBlock lines.
        FillCell("OCFullName", oppCounsel.fullName)
        FillCell("OCNameFML", oppCounsel.fullName)
        FillCell("OCName", oppCounsel.fullName)
        FillCell("OCBBONum", oppCounsel.bboNum)
        FillCell("OCEmail", oppCounsel.email)
        FillCell("OCFirmName", oppCounsel.firm)
        FillCell("OCAddress1", oppCounsel.address1)
        FillCell("OCAddress2", oppCounsel.address2)
        FillCell("OCCity", oppCounsel.city)
        FillCell("OCState", oppCounsel.state)
        FillCell("OCStateFull", oppCounsel.stateFull)
        FillCell("OCZip", oppCounsel.zip)
        FillCell("OCAddressString", oppCounsel.StreetAddress)
        FillCell("OCAddressStrin", oppCounsel.StreetAddress)
        FillCell("OCAddressStri", oppCounsel.StreetAddress)
        FillCell("OCAddressStr", oppCounsel.StreetAddress)
        FillCell("OCAddressStringLong", oppCounsel.AddressString)
        FillCell("OCAddressBlock", oppCounsel.AddressBlock)
        If oppCounsel.firm.Length = 0 Then
            FillCell("OCAddressBlock1", oppCounsel.StreetAddress)
            FillCell("OCAddressBlock2", oppCounsel.CityStateZip)
            FillCell("OCAddressBlock3", "BBO# " & oppCounsel.bboNum)
            FillCell("OCAddressBlock4", "Phone: " & oppCounsel.phone)
            FillCell("OCAddressBlock5", "Email: " & oppCounsel.email)
            FillCell("OCAddressBack1", oppCounsel.StreetAddress)
            FillCell("OCAddressBack2", oppCounsel.CityStateZip)
        Else
            FillCell("OCAddressBlock1", oppCounsel.firm)
            FillCell("OCAddressBlock2", oppCounsel.StreetAddress)
            FillCell("OCAddressBlock3", oppCounsel.CityStateZip)
            FillCell("OCAddressBlock4", "BBO# " & oppCounsel.bboNum)
            FillCell("OCAddressBlock5", "Phone: " & oppCounsel.phone)
            FillCell("OCAddressBlock6", "Email: " & oppCounsel.email)
            FillCell("OCAddressBack1", oppCounsel.firm)
            FillCell("OCAddressBack2", oppCounsel.StreetAddress)
            FillCell("OCAddressBack3", oppCounsel.CityStateZip)
        End If

        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")
        Dim partyCount As Integer = 0
        Dim progressLayer As Integer                    ' this is used in statusbar
        partyCount += 1
        progressLayer = partyCount / 8 * 100
        myBackgroundWorker.ReportProgress(progressLayer)

        ' The Excel helpers mirror FillParty and FillAttorney but write with FillCell and cover
        ' fewer alternative names.
        FillPartyExcel("Client", clientParty)
        FillAttorneyExcel("ClientA", clientAttorney)

        partyCount += 1
        progressLayer = partyCount / 8 * 100
        myBackgroundWorker.ReportProgress(progressLayer)
        FillPartyExcel("NMC", nmcParty)
        FillAttorneyExcel("NMCA", oppCounsel)

        partyCount += 1
        progressLayer = partyCount / 8 * 100
        myBackgroundWorker.ReportProgress(progressLayer)
        ' Same three-way attorney choice as MergeDocument, including the custom5 lookup for a
        ' party in neither case position.
        FillPartyExcel("Plaintiff", plaintiff)
        If plaintiff.positionInCase = theCase.clientPosition Then
            FillAttorneyExcel("PlaintiffA", clientAttorney)
        ElseIf plaintiff.positionInCase = theCase.nmcPosition Then
            FillAttorneyExcel("PlaintiffA", oppCounsel)
        Else
            FillAttorneyExcel("PlaintiffA", OpposingCounsel.GetOpposingCounsel(plaintiff.custom5))
        End If
        partyCount += 1
        progressLayer = partyCount / 8 * 100
        myBackgroundWorker.ReportProgress(progressLayer)
        FillPartyExcel("Defendant", defendant)
        If defendant.positionInCase = theCase.clientPosition Then
            FillAttorneyExcel("DefendantA", clientAttorney)
        ElseIf defendant.positionInCase = theCase.nmcPosition Then
            FillAttorneyExcel("DefendantA", oppCounsel)
        Else
            FillAttorneyExcel("DefendantA", OpposingCounsel.GetOpposingCounsel(defendant.custom5))
        End If
        partyCount += 1
        progressLayer = partyCount / 8 * 100
        myBackgroundWorker.ReportProgress(progressLayer)
        FillPartyExcel("Father", father)
        If father.positionInCase = theCase.clientPosition Then
            FillAttorneyExcel("FatherA", clientAttorney)
        ElseIf father.positionInCase = theCase.nmcPosition Then
            FillAttorneyExcel("FatherA", oppCounsel)
        Else
            FillAttorneyExcel("FatherA", OpposingCounsel.GetOpposingCounsel(father.custom5))
        End If
        partyCount += 1
        progressLayer = partyCount / 8 * 100
        myBackgroundWorker.ReportProgress(progressLayer)
        FillPartyExcel("Mother", mother)
        If mother.positionInCase = theCase.clientPosition Then
            FillAttorneyExcel("MotherA", clientAttorney)
        ElseIf mother.positionInCase = theCase.nmcPosition Then
            FillAttorneyExcel("MotherA", oppCounsel)
        Else
            FillAttorneyExcel("MotherA", OpposingCounsel.GetOpposingCounsel(mother.custom5))
        End If
        partyCount += 1
        progressLayer = partyCount / 8 * 100
        myBackgroundWorker.ReportProgress(progressLayer)
        FillPartyExcel("Husband", husband)
        If husband.positionInCase = theCase.clientPosition Then
            FillAttorneyExcel("HusbandA", clientAttorney)
        ElseIf husband.positionInCase = theCase.nmcPosition Then
            FillAttorneyExcel("HusbandA", oppCounsel)
        Else
            FillAttorneyExcel("HusbandA", OpposingCounsel.GetOpposingCounsel(husband.custom5))
        End If
        partyCount += 1
        progressLayer = partyCount / 8 * 100
        myBackgroundWorker.ReportProgress(progressLayer)
        FillPartyExcel("Wife", wife)
        If wife.positionInCase = theCase.clientPosition Then
            FillAttorneyExcel("WifeA", clientAttorney)
        ElseIf wife.positionInCase = theCase.nmcPosition Then
            FillAttorneyExcel("WifeA", oppCounsel)
        Else
            FillAttorneyExcel("WifeA", OpposingCounsel.GetOpposingCounsel(wife.custom5))
        End If

        Dim childCount As Integer = 0
        Dim childEnumerator As Integer = 1
        Dim childrenUnder18 As Integer = 0
        Dim childrenOver18 As Integer = 0
        For Each theChild As Child In theChildren
            If myBackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If

            childCount += 1
            ' As in MergeDocument, the bar restarts for children: 4 children give 25, 50, 75 and
            ' 100.
            progressLayer = CInt((childCount / theChildren.Count * 100))
            myBackgroundWorker.ReportProgress(progressLayer)

            ' Children fill CH1, CH2 and later cells in list order; FillChildExcel sets no
            ' checkboxes.
            FillChildExcel("CH" & childEnumerator, theChild)
            If IsNumeric(theChild.age) Then
                If theChild.age < 18 Then
                    childrenUnder18 += 1
                Else
                    childrenOver18 += 1
                End If
            End If
            childEnumerator += 1
        Next

        ' Totals and wording mirror MergeDocument except that Under18ChildChildren is not written
        ' here.
        FillCell("CHCount", theChildren.Count)
        FillCell("CHUnder18Count", childrenUnder18)
        FillCell("CHOver18Count", childrenOver18)
        FillCell("NumChildrenBorn", theChildren.Count)
        FillCell("NumChildUnder18", childrenUnder18)
        If theChildren.Count > 1 Then
            FillCell("ChildChildren", "children")
            FillCell("IsAre", "are")
        Else
            FillCell("ChildChildren", "child")
            FillCell("IsAre", "is")
        End If
        FillCell("ChildList", MakeNameList(theChildren))


        myBackgroundWorker.ReportProgress(100)


        myTimer.Stop()

        Dim elapsedTime As TimeSpan = myTimer.Elapsed


    End Sub

    ''' <summary>
    ''' Writes one party's values under a role prefix: "Plaintiff" fills PlaintiffFullName,
    ''' PlaintiffCity and so on, each through DoField so numbered copies are filled too. Many values
    ''' go under several names, including shortened spellings, so templates using any of them are
    ''' served.
    ''' </summary>
    Private Sub FillParty(ByVal field_prefix As String, ByRef thisParty As Party)
        DoField(field_prefix & "FullName", thisParty.fullName)
        DoField(field_prefix & "NameFML", thisParty.fullName)
        DoField(field_prefix & "NameLFM", thisParty.nameLFM)
        DoField(field_prefix & "FirstName", thisParty.firstName)
        DoField(field_prefix & "MiddleName", thisParty.middleName)
        DoField(field_prefix & "LastName", thisParty.lastName)
        DoField(field_prefix & "MaidenName", thisParty.maidenName)

        ' FullNameCaps and FullNameCap both receive the name upper-cased with the current
        ' culture's casing rules.
        DoField(field_prefix & "FullNameCaps", thisParty.fullName.ToUpper)
        DoField(field_prefix & "FullNameCap", thisParty.fullName.ToUpper)
        DoField(field_prefix & "Address1", thisParty.address1)
        DoField(field_prefix & "Address2", thisParty.address2)
        DoField(field_prefix & "City", thisParty.city)
        DoField(field_prefix & "State", thisParty.state)
        DoField(field_prefix & "StateFull", thisParty.stateFull)

        DoField(field_prefix & "Zip", thisParty.zip)
        DoField(field_prefix & "County", thisParty.county)
        ' CityStateZip and its two shortened spellings all receive the same value.
        DoField(field_prefix & "CityStateZip", thisParty.CityStateZip)
        DoField(field_prefix & "CityStateZi", thisParty.CityStateZip)
        DoField(field_prefix & "CityStateZ", thisParty.CityStateZip)
        DoField(field_prefix & "AddressString", thisParty.StreetAddress)
        ' StAddr, FullStAddr and BlkAddr are further short names for the street address, full
        ' address and address block; FillPartyExcel does not write them.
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
        DoField(field_prefix & "AddressBloc", thisParty.AddressBlock)
        DoField(field_prefix & "BlkAddr", thisParty.AddressBlock)

        ' Phone, SSN and place of birth are written exactly as the Party record returns them.
        DoField(field_prefix & "Phone", thisParty.phone)
        DoField(field_prefix & "SSN", thisParty.ssn)
        DoField(field_prefix & "POB", thisParty.pob)

        ' Date of birth is written whole and as separate day, month and year values taken from the
        ' Party record.
        DoField(field_prefix & "DOB", thisParty.dob)
        DoField(field_prefix & "DOBDay", thisParty.dob_day)
        DoField(field_prefix & "DOBMonth", thisParty.dob_month)
        DoField(field_prefix & "DOBYear", thisParty.dob_year)
        DoField(field_prefix & "Age", thisParty.age)

        ' Position is the party's stored position, the same value the Merge routines compare
        ' against the client and NMC positions.
        DoField(field_prefix & "Position", thisParty.positionInCase)

        ' Any gender value other than "0", including an empty one, gets he, his and Husband; only
        ' "0" gets she, her and Wife.
        If thisParty.gender <> "0" Then
            DoField(field_prefix & "HeShe", "he")
            DoField(field_prefix & "HisHer", "his")
            DoField(field_prefix & "HusbandWife", "Husband")
            DoField(field_prefix & "HW", "Husband")

        ElseIf thisParty.gender = "0" Then
            DoField(field_prefix & "HeShe", "she")
            DoField(field_prefix & "HisHer", "her")
            DoField(field_prefix & "HusbandWife", "Wife")
            DoField(field_prefix & "HW", "Wife")


        End If

    End Sub


    ''' <summary>
    ''' Spreadsheet counterpart of FillParty, writing with FillCell and without numbered copies; it
    ''' leaves out Position, HW, StAddr, FullStAddr, BlkAddr and the two shortened CityStateZip
    ''' names.
    ''' </summary>
    Private Sub FillPartyExcel(ByVal field_prefix As String, ByRef thisParty As Party)
        FillCell(field_prefix & "FullName", thisParty.fullName)
        FillCell(field_prefix & "NameFML", thisParty.fullName)
        FillCell(field_prefix & "NameLFM", thisParty.nameLFM)
        FillCell(field_prefix & "FirstName", thisParty.firstName)
        FillCell(field_prefix & "MiddleName", thisParty.middleName)
        FillCell(field_prefix & "LastName", thisParty.lastName)
        FillCell(field_prefix & "MaidenName", thisParty.maidenName)
        FillCell(field_prefix & "FullNameCaps", thisParty.fullName.ToUpper)
        FillCell(field_prefix & "FullNameCap", thisParty.fullName.ToUpper)
        FillCell(field_prefix & "Address1", thisParty.address1)
        FillCell(field_prefix & "Address2", thisParty.address2)
        FillCell(field_prefix & "City", thisParty.city)
        FillCell(field_prefix & "State", thisParty.state)
        FillCell(field_prefix & "StateFull", thisParty.stateFull)
        FillCell(field_prefix & "Zip", thisParty.zip)
        FillCell(field_prefix & "County", thisParty.county)
        FillCell(field_prefix & "CityStateZip", thisParty.CityStateZip)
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
        FillCell(field_prefix & "Phone", thisParty.phone)
        FillCell(field_prefix & "SSN", thisParty.ssn)
        FillCell(field_prefix & "POB", thisParty.pob)
        FillCell(field_prefix & "DOB", thisParty.dob)
        FillCell(field_prefix & "DOBDay", thisParty.dob_day)
        FillCell(field_prefix & "DOBMonth", thisParty.dob_month)
        FillCell(field_prefix & "DOBYear", thisParty.dob_year)
        FillCell(field_prefix & "Age", thisParty.age)

        ' Same gender rule as FillParty: only "0" gives female wording, and no HW cell is written.
        If thisParty.gender <> "0" Then
            FillCell(field_prefix & "HeShe", "he")
            FillCell(field_prefix & "HisHer", "his")
            FillCell(field_prefix & "HusbandWife", "Husband")

        ElseIf thisParty.gender = "0" Then
            FillCell(field_prefix & "HeShe", "she")
            FillCell(field_prefix & "HisHer", "her")
            FillCell(field_prefix & "HusbandWife", "Wife")


        End If

    End Sub

    ''' <summary>
    ''' Writes one child's values under a prefix such as CH1, through DoField. Beyond the name and
    ''' address fields shared with FillParty, it adds NameLF and a Gender letter with checkboxes,
    ''' and writes no phone, county or pronoun fields.
    ''' </summary>
    Private Sub FillChild(ByVal field_prefix As String, ByRef thisParty As Child)
        DoField(field_prefix & "FullName", thisParty.fullName)
        DoField(field_prefix & "NameFML", thisParty.fullName)
        DoField(field_prefix & "NameLFM", thisParty.nameLFM)
        DoField(field_prefix & "NameLF", thisParty.nameLF)
        DoField(field_prefix & "FirstName", thisParty.firstName)
        DoField(field_prefix & "MiddleName", thisParty.middleName)
        DoField(field_prefix & "LastName", thisParty.lastName)
        DoField(field_prefix & "FullNameCaps", thisParty.fullName.ToUpper)
        DoField(field_prefix & "FullNameCap", thisParty.fullName.ToUpper)

        DoField(field_prefix & "Address1", thisParty.address1)
        DoField(field_prefix & "Address2", thisParty.address2)
        DoField(field_prefix & "City", thisParty.city)
        DoField(field_prefix & "State", thisParty.state)
        DoField(field_prefix & "StateFull", thisParty.stateFull)
        DoField(field_prefix & "Zip", thisParty.zip)
        DoField(field_prefix & "AddressString", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStrin", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStri", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStr", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStringLong", thisParty.AddressString)
        DoField(field_prefix & "AddressStringLon", thisParty.AddressString)
        DoField(field_prefix & "AddressStringLo", thisParty.AddressString)
        DoField(field_prefix & "AddressStringL", thisParty.AddressString)
        DoField(field_prefix & "AddressLong", thisParty.AddressString)

        DoField(field_prefix & "AddressBlock", thisParty.AddressBlock)
        DoField(field_prefix & "AddressBloc", thisParty.AddressBlock)

        DoField(field_prefix & "SSN", thisParty.ssn)
        ' Birth city, state and county each go under two names (POBCity and CityOfBirth, and so
        ' on), while POB takes the child's PlaceOfBirthAddressString.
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
        ' Gender becomes "M" for any value other than "0" and "F" for "0". Only the matching
        ' checkbox is set to True; the other is not written, so it keeps whatever the template
        ' holds.
        If thisParty.gender <> "0" Then
            DoField(field_prefix & "Gender", "M")
            FillCheckbox(field_prefix & "ChkMale", True)

        ElseIf thisParty.gender = "0" Then
            DoField(field_prefix & "Gender", "F")
            FillCheckbox(field_prefix & "ChkFemale", True)

        End If

    End Sub

    ''' <summary>
    ''' Spreadsheet counterpart of FillChild; it writes the gender letter but sets no checkboxes.
    ''' </summary>
    Private Sub FillChildExcel(ByVal field_prefix As String, ByRef thisParty As Child)
        FillCell(field_prefix & "FullName", thisParty.fullName)
        FillCell(field_prefix & "NameFML", thisParty.fullName)
        FillCell(field_prefix & "NameLFM", thisParty.nameLFM)
        FillCell(field_prefix & "NameLF", thisParty.nameLF)
        FillCell(field_prefix & "FirstName", thisParty.firstName)
        FillCell(field_prefix & "MiddleName", thisParty.middleName)
        FillCell(field_prefix & "LastName", thisParty.lastName)
        FillCell(field_prefix & "FullNameCaps", thisParty.fullName.ToUpper)
        FillCell(field_prefix & "FullNameCap", thisParty.fullName.ToUpper)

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
        If thisParty.gender <> "0" Then
            FillCell(field_prefix & "Gender", "M")
        ElseIf thisParty.gender = "0" Then
            FillCell(field_prefix & "Gender", "F")
        End If

    End Sub

    ''' <summary>
    ''' Overload for the case's own attorney. Name, BBO number, email and the address block come
    ''' from the attorney record. Street address, phone, fax and firm name come from the firm
    ''' record, with FirmInfo.GetFirm called again on every call.
    ''' </summary>
    Private Sub FillAttorney(ByVal field_prefix As String, ByRef thisParty As Attorney)
        Dim myFirm As FirmInfo = FirmInfo.GetFirm
        DoField(field_prefix & "FullName", thisParty.fullName)
        DoField(field_prefix & "NameFML", thisParty.fullName)

        DoField(field_prefix & "Name", thisParty.fullName)

        DoField(field_prefix & "Address1", myFirm.address1)
        DoField(field_prefix & "Address2", myFirm.address2)
        DoField(field_prefix & "City", myFirm.city)
        DoField(field_prefix & "State", myFirm.state)
        DoField(field_prefix & "StateFull", myFirm.stateFull)

        DoField(field_prefix & "Zip", myFirm.zip)
        DoField(field_prefix & "AddressString", myFirm.StreetAddress)
        DoField(field_prefix & "AddressStrin", myFirm.StreetAddress)
        DoField(field_prefix & "AddressStri", myFirm.StreetAddress)
        DoField(field_prefix & "AddressStr", myFirm.StreetAddress)
        DoField(field_prefix & "AddressStringLong", myFirm.AddressString)

        ' AddressBlock and its three shortened spellings use the attorney's AttorneyAddressBlock
        ' rather than the firm's AddressBlock.
        DoField(field_prefix & "AddressBlock", thisParty.AttorneyAddressBlock)
        DoField(field_prefix & "AddressBloc", thisParty.AttorneyAddressBlock)
        DoField(field_prefix & "AddressBlo", thisParty.AttorneyAddressBlock)
        DoField(field_prefix & "AddressBl", thisParty.AttorneyAddressBlock)

        DoField(field_prefix & "bbo", thisParty.bboNum)
        DoField(field_prefix & "BBONum", thisParty.bboNum)
        DoField(field_prefix & "phone", myFirm.phone)
        DoField(field_prefix & "fax", myFirm.fax)
        DoField(field_prefix & "email", thisParty.email)
        DoField(field_prefix & "firm", myFirm.name)
        DoField(field_prefix & "firmName", myFirm.name)

    End Sub

    ''' <summary>
    ''' Spreadsheet counterpart of the Attorney overload, with the same split between attorney
    ''' values and firm values.
    ''' </summary>
    Private Sub FillAttorneyExcel(ByVal field_prefix As String, ByRef thisParty As Attorney)
        Dim myFirm As FirmInfo = FirmInfo.GetFirm
        FillCell(field_prefix & "FullName", thisParty.fullName)
        FillCell(field_prefix & "NameFML", thisParty.fullName)
        FillCell(field_prefix & "Name", thisParty.fullName)
        FillCell(field_prefix & "Address1", myFirm.address1)
        FillCell(field_prefix & "Address2", myFirm.address2)
        FillCell(field_prefix & "City", myFirm.city)
        FillCell(field_prefix & "State", myFirm.state)
        FillCell(field_prefix & "StateFull", myFirm.stateFull)
        FillCell(field_prefix & "Zip", myFirm.zip)
        FillCell(field_prefix & "AddressString", myFirm.StreetAddress)
        FillCell(field_prefix & "AddressStrin", myFirm.StreetAddress)
        FillCell(field_prefix & "AddressStri", myFirm.StreetAddress)
        FillCell(field_prefix & "AddressStr", myFirm.StreetAddress)
        FillCell(field_prefix & "AddressStringLong", myFirm.AddressString)
        FillCell(field_prefix & "AddressBlock", thisParty.AttorneyAddressBlock)
        FillCell(field_prefix & "AddressBloc", thisParty.AttorneyAddressBlock)
        FillCell(field_prefix & "AddressBlo", thisParty.AttorneyAddressBlock)
        FillCell(field_prefix & "AddressBl", thisParty.AttorneyAddressBlock)
        FillCell(field_prefix & "bbo", thisParty.bboNum)
        FillCell(field_prefix & "BBONum", thisParty.bboNum)
        FillCell(field_prefix & "phone", myFirm.phone)
        FillCell(field_prefix & "fax", myFirm.fax)
        FillCell(field_prefix & "email", thisParty.email)
        FillCell(field_prefix & "firm", myFirm.name)
        FillCell(field_prefix & "firmName", myFirm.name)

    End Sub

    ''' <summary>
    ''' Overload for opposing counsel: every value, including address, phone, fax and firm, comes
    ''' from the counsel record itself. It also writes the AddressStringLon, AddressStringLo and
    ''' AddressStringL spellings, which the Attorney overload does not.
    ''' </summary>
    Private Sub FillAttorney(ByVal field_prefix As String, ByRef thisParty As OpposingCounsel)

        DoField(field_prefix & "FullName", thisParty.fullName)
        DoField(field_prefix & "NameFML", thisParty.fullName)
        DoField(field_prefix & "Name", thisParty.fullName)


        DoField(field_prefix & "Address1", thisParty.address1)
        DoField(field_prefix & "Address2", thisParty.address2)
        DoField(field_prefix & "City", thisParty.city)
        DoField(field_prefix & "State", thisParty.state)
        DoField(field_prefix & "StateFull", thisParty.stateFull)

        DoField(field_prefix & "Zip", thisParty.zip)
        DoField(field_prefix & "AddressString", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStrin", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStri", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStr", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStringLong", thisParty.AddressString)
        DoField(field_prefix & "AddressStringLon", thisParty.AddressString)
        DoField(field_prefix & "AddressStringLo", thisParty.AddressString)
        DoField(field_prefix & "AddressStringL", thisParty.AddressString)
        DoField(field_prefix & "AddressBlock", thisParty.AttorneyAddressBlock)
        DoField(field_prefix & "AddressBloc", thisParty.AttorneyAddressBlock)
        DoField(field_prefix & "AddressBlo", thisParty.AttorneyAddressBlock)
        DoField(field_prefix & "AddressBl", thisParty.AttorneyAddressBlock)

        DoField(field_prefix & "bbo", thisParty.bboNum)
        DoField(field_prefix & "BBONum", thisParty.bboNum)
        DoField(field_prefix & "phone", thisParty.phone)
        DoField(field_prefix & "fax", thisParty.fax)
        DoField(field_prefix & "email", thisParty.email)
        DoField(field_prefix & "firm", thisParty.firm)
        DoField(field_prefix & "firmName", thisParty.firm)


    End Sub

    ''' <summary>
    ''' Spreadsheet counterpart of the OpposingCounsel overload, writing the same names with
    ''' FillCell.
    ''' </summary>
    Private Sub FillAttorneyExcel(ByVal field_prefix As String, ByRef thisParty As OpposingCounsel)

        FillCell(field_prefix & "FullName", thisParty.fullName)
        FillCell(field_prefix & "NameFML", thisParty.fullName)
        FillCell(field_prefix & "Name", thisParty.fullName)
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
        FillCell(field_prefix & "AddressBlock", thisParty.AttorneyAddressBlock)
        FillCell(field_prefix & "AddressBloc", thisParty.AttorneyAddressBlock)
        FillCell(field_prefix & "AddressBlo", thisParty.AttorneyAddressBlock)
        FillCell(field_prefix & "AddressBl", thisParty.AttorneyAddressBlock)
        FillCell(field_prefix & "bbo", thisParty.bboNum)

        FillCell(field_prefix & "BBONum", thisParty.bboNum)
        FillCell(field_prefix & "phone", thisParty.phone)
        FillCell(field_prefix & "fax", thisParty.fax)
        FillCell(field_prefix & "email", thisParty.email)
        FillCell(field_prefix & "firm", thisParty.firm)
        FillCell(field_prefix & "firmName", thisParty.firm)

    End Sub

    ''' <summary>
    ''' Joins full names with ", " and no final "and": children A, B and C give "A, B, C", one child
    ''' gives just its name, an empty list gives an empty string. Every element is cast to Child, so
    ''' the list must hold only children.
    ''' </summary>
    Private Function MakeNameList(ByRef parties As ArrayList) As String
        Dim nameList As New StringBuilder()

        For Each current As Child In parties
            If nameList.Length > 0 Then
                nameList.Append(", ")
            End If
            nameList.Append(current.fullName)
        Next
        Return nameList.ToString
    End Function

    ''' <summary>
    ''' Writes a value to a field and its numbered copies. The plain name and the name with 1
    ''' appended always go to FillField; copies 2 to 20 are filled only while documentFields
    ''' contains them, stopping at the first gap. With FirmName2 and FirmName3 present but not
    ''' FirmName4, it fills FirmName, FirmName1, FirmName2 and FirmName3, and a FirmName5 is never
    ''' reached.
    ''' </summary>
    Private Sub DoField(ByVal field_name As String, ByVal stringData As String)
        FillField(field_name, stringData)
        For fieldIndex As Integer = 1 To 20
            ' VB's And evaluates both sides, so ContainsKey runs even at index 1, but its result
            ' only matters from 2 onward.
            If fieldIndex > 1 And Not documentFields.ContainsKey(field_name & fieldIndex) Then Exit For
            FillField(field_name & fieldIndex, stringData)
        Next

    End Sub
    ''' <summary>
    ''' Same numbering rule as DoField for dropdowns: selects selected_index in the named dropdown,
    ''' in its copy numbered 1, and in copies 2 to 20 while they exist in documentFields without a
    ''' gap.
    ''' </summary>
    Private Sub DoDropDown(ByVal field_name As String, ByVal selected_index As Integer)
        FillDropdown(field_name, selected_index)
        For fieldIndex As Integer = 1 To 20
            If fieldIndex > 1 And Not documentFields.ContainsKey(field_name & fieldIndex) Then Exit For
            FillDropdown(field_name & fieldIndex, selected_index)
        Next
    End Sub

End Module
