''' <summary>
''' Fills a domestic-relations case template from one case record, running inside a BackgroundWorker
''' DoWork handler: MergeDocument fills a word-processing document and MergeSpreadsheet fills a
''' spreadsheet. Both entry points load the case's parties, its flagged children, our attorney and
''' the opposing counsel, and assign parties to the role prefixes C, OP, P, R, F, M, H and W. They
''' then write case, marriage and current-date values before each role's party and attorney fields,
''' and finish with the per-child fields and child totals. Document filling goes through DoField,
''' DoDropDown and DoCheckbox, which also fill numbered copies of a field, while spreadsheet filling
''' writes single named cells through MergeUtils.FillCell. Progress is reported in eight party steps
''' and then once per child, and a cancel request is honoured before the case fields and before each
''' child.
''' </summary>
Module NHDomesticMerge

    ''' <summary>Fills domestic case document</summary>
    ''' <param name="theCase">Current case record</param>
    ''' <param name="myBackgroundWorker">BackgroundWorker for everything</param>
    ''' <param name="e">DoWork event</param>
    Friend Sub MergeDocument(ByRef theCase As BranoBexDB.TLCase,
                                    ByRef myBackgroundWorker As System.ComponentModel.BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs)

        Dim stopWatch As New Stopwatch()

        ' Progress is reset to zero before any database lookups run, so the bar does not keep a
        ' stale value from an earlier merge while parties and children are loaded.
        myBackgroundWorker.ReportProgress(0)

        ' Every role starts as a new, empty Party rather than Nothing. A role that no party record
        ' matches therefore still hands an object to FillParty and to the positionInCase
        ' comparisons below, and it yields whatever an empty Party holds instead of a
        ' null-reference failure.
        Dim client As New BranoBexDB.Divorce.Common.Party
        Dim nmc As New BranoBexDB.Divorce.Common.Party
        Dim P As New BranoBexDB.Divorce.Common.Party
        Dim R As New BranoBexDB.Divorce.Common.Party
        Dim F As New BranoBexDB.Divorce.Common.Party
        Dim M As New BranoBexDB.Divorce.Common.Party
        Dim H As New BranoBexDB.Divorce.Common.Party
        Dim W As New BranoBexDB.Divorce.Common.Party
        Dim CA As New BranoBexDB.Attorney
        Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
        Dim OCA As New BranoBexDB.Divorce.Common.OpposingCounsel
        ' Holds only the children whose flagSpecial is True. This same list drives the Children
        ' mail-merge region, the numbered CH fields, the child counts, the gender drop-downs and
        ' the name list, so an unflagged child appears in none of them.
        Dim childrenList As New ArrayList
        ' creates arraylist of children

        Dim partyList As New ArrayList
        ' GetParties returns a new list for the case index, which replaces the empty ArrayList
        ' created on the line above.
        partyList = BranoBexDB.Divorce.Common.Party.GetParties(theCase.index)

        Dim progress_index As Integer
        Dim progress_percentage As Integer
        Dim child_count_minority As Integer


        'this merge process does not use the standard merge routine (filling fields using a document object)
        'instead, we've devised a quicker way to do it under the premise that we will populate more specific
        'fields in the document which represent a single party or bit of data.  
        'For example,
        '       Party "C" is our client, so we make C.fullName, C.fullname2, C.fullname3, etc all have the value
        '       of "client.fullname".  So when we go to "fill in fields" for a given party, like "C", it merely
        '       loops through all of the fields in the document within a certain range and populates them.

        'instead of using a data source, we'll use DIY to locate people and initiate variables
        'loop through parties
        For Each p_item As BranoBexDB.Divorce.Common.Party In partyList
            ' Each test is independent and runs for every party, so one party can fill several
            ' roles at once, for example client and P when the client's position is "Petitioner".
            ' When two parties match the same role, the one later in the list wins, because each
            ' match simply overwrites the variable.
            If p_item.positionInCase = theCase.clientPosition Then client = p_item
            If p_item.positionInCase = theCase.nmcPosition Then nmc = p_item
            If p_item.positionInCase = "Respondent" Then R = p_item
            If p_item.positionInCase = "Petitioner" Then P = p_item
            ' male party fills both H and F
            If p_item.gender = "1" Then
                ' Only the gender codes "1" and "0" are mapped. A party with any other value fills
                ' none of H, F, W or M. With two parties of the same gender, the later one takes
                ' both of its roles and the other pair keeps its empty Party.
                H = p_item
                F = p_item
            End If
            ' female party fills both W and M
            If p_item.gender = "0" Then
                W = p_item
                M = p_item
            End If
        Next

        Dim child As BranoBexDB.Divorce.Common.Child
        For Each child In BranoBexDB.Divorce.Common.Child.GetChildren(theCase.index)
            ' The filter keeps the order in which GetChildren returns the children. That order
            ' becomes the child numbering, so the first flagged child is CH1 and the second is
            ' CH2.
            If child.flagSpecial = True Then childrenList.Add(child)
        Next
        ' Both lookups use references stored on the case and replace the empty objects created
        ' above. CA is always our firm's attorney record and OCA is the counsel of the non-client
        ' party.
        CA = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
        OCA = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(theCase.ocReference)

        stopWatch.Start()
        ' The children list goes to the template's own mail merge only when a region named
        ' "Children" exists. Templates without that region still get the per-child CH fields
        ' filled further down.
        If MergeUtils.MergeRangeExists("Children") Then
            MergeUtils.docObject.MailMerge.Execute(childrenList, "Children")
        End If
        ' Setting e.Cancel before returning tells the BackgroundWorker that the work ended by
        ' cancellation. After this check, no further checks run until the child loop, so the eight
        ' party steps always finish once they start.
        If myBackgroundWorker.CancellationPending = True Then e.Cancel = True : Return

        ' CASE INFO
        DoField("CaseName", theCase.custom3)
        ' The docket number is written under two field names, so templates built with either name
        ' are filled.
        DoField("CaseDocket", theCase.docketNo)
        DoField("CaseDocketNo", theCase.docketNo)
        DoField("CaseCounty", theCase.county)
        DoField("CaseDivision", theCase.division)

        DoField("MRCity", theCase.cityOfMarriage)
        DoField("MRCounty", theCase.countyOfMarriage)
        DoField("MRState", theCase.stateOfMarriage)
        DoField("MRStateFull", theCase.stateOfMarriageFull)

        ' MRDOM receives the stored date text unchanged. The two length fields below are written
        ' only when that text parses as a date; otherwise they keep whatever the template already
        ' holds.
        DoField("MRDOM", theCase.dateOfMarriage)
        If IsDate(theCase.dateOfMarriage) Then
            ' DateDiff with DateInterval.Month counts calendar-month boundaries crossed and
            ' ignores the day of the month. A marriage on the 28th of one month, measured on the
            ' 1st of the month 24 months later, gives 24 months even though the second full year
            ' is a few days short.
            DoField("MRLengthMonths", DateDiff(DateInterval.Month, CDate(theCase.dateOfMarriage), System.DateTime.Today))
            ' The month count is divided by 12 with integer division, so 30 months gives 2. It
            ' becomes text as a whole number.
            DoField("MRLengthYears", DateDiff(DateInterval.Month, CDate(theCase.dateOfMarriage), System.DateTime.Today) \ 12)
        End If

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

        'date current & secondary date output
        MergeUtils.FillField("DateCurrent", System.DateTime.Today.ToString("d"))
        ' The four current-date values go through MergeUtils.FillField directly rather than
        ' DoField, so only the unnumbered field of each name is filled. The month name comes from
        ' the current culture, so it follows the user's regional settings.
        MergeUtils.FillField("DateCurrentDay", System.DateTime.Today.Day)
        MergeUtils.FillField("DateCurrentMonth", Globalization.CultureInfo.CurrentCulture.DateTimeFormat.GetMonthName(System.DateTime.Today.Month))
        MergeUtils.FillField("DateCurrentYear", System.DateTime.Today.Year)
        '------------------------------------
        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")

        ' BEGIN MERGE ROUTINE

        ' Client First
        progress_index += 1

        ' The division uses "/", so it is done in Double and then rounded to Integer with
        ' round-half-to-even. With eight steps, 1/8 gives 12.5, stored as 12, and 3/8 gives 37.5,
        ' stored as 38. The eighth step, W, reaches exactly 100.
        progress_percentage = (progress_index / 8) * 100
        myBackgroundWorker.ReportProgress(progress_percentage)
        ' Client data goes to the C prefix, so a template field such as CFullName, along with
        ' CFullName1, CFullName2 and so on, receives the client's full name.
        FillParty("C", client) ' will fill fields with C + CLIENT.PARTYTYPE, followed by 2-9
        ' CA is an Attorney, so this call binds to the overload that takes name, email, bar number
        ' and address block from the attorney but the street address, phone and fax from the firm
        ' record.
        FillAttorney("CA", CA)

        ' OPPOSING PARTY
        progress_index += 1
        progress_percentage = (progress_index / 8) * 100
        myBackgroundWorker.ReportProgress(progress_percentage)
        ' OP is whoever holds the case's non-client position. OPA always receives the opposing
        ' counsel record through the OpposingCounsel overload.
        FillParty("OP", nmc) ' will fill fields with OP + nmc.PARTYTYPE, followed by 2-9
        FillAttorney("OPA", OCA)

        'parties with positions go exactly the same.
        'petitioners
        progress_index += 1
        progress_percentage = (progress_index / 8) * 100
        myBackgroundWorker.ReportProgress(progress_percentage)

        FillParty("P", P) ' will fill fields with P + MERGEPARTY.PARTYTYPE, followed by 2-9

        ' DIVORCE CASES     
        If P.positionInCase = theCase.clientPosition Then
            ' The client test comes first, so if the case's client and non-client positions were
            ' ever equal, the petitioner would get our attorney. An empty P, when no party is
            ' "Petitioner", still goes through these comparisons with its default position.
            FillAttorney("PA", CA)
        ElseIf P.positionInCase = theCase.nmcPosition Then
            FillAttorney("PA", OCA)
        Else
            ' A petitioner who is neither client nor non-client has its counsel looked up by its
            ' own custom5 value. The result is an OpposingCounsel, so the opposing-counsel
            ' overload is used and all its fields come from that lookup.
            FillAttorney("PA", BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(P.custom5))
        End If

        'respondents
        progress_index += 1
        progress_percentage = (progress_index / 8) * 100
        myBackgroundWorker.ReportProgress(progress_percentage)

        ' Respondents follow the same three-way attorney choice as petitioners, keyed on the
        ' "Respondent" position matched in the party loop.
        FillParty("R", R) ' will fill fields with R + MERGEPARTY.PARTYTYPE, followed by 2-9

        ' DIVORCE CASES        
        If R.positionInCase = theCase.clientPosition Then
            FillAttorney("RA", CA)
        ElseIf R.positionInCase = theCase.nmcPosition Then
            FillAttorney("RA", OCA)
        Else
            FillAttorney("RA", BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(R.custom5))
        End If

        'parent F
        progress_index += 1
        progress_percentage = (progress_index / 8) * 100
        myBackgroundWorker.ReportProgress(progress_percentage)

        ' F holds the last party with gender code "1", the same object as H. The F and H field
        ' sets therefore always show the same person, and FA and HA resolve to the same attorney.
        FillParty("F", F) ' will fill fields with F + MERGEPARTY.PARTYTYPE, followed by 2-9

        ' DIVORCE CASES
        If F.positionInCase = theCase.clientPosition Then
            FillAttorney("FA", CA)
        ElseIf F.positionInCase = theCase.nmcPosition Then
            FillAttorney("FA", OCA)
        Else
            FillAttorney("FA", BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(F.custom5))
        End If

        'parent M
        progress_index += 1
        progress_percentage = (progress_index / 8) * 100
        myBackgroundWorker.ReportProgress(progress_percentage)

        ' M holds the last party with gender code "0", the same object as W, so M and W fields and
        ' their attorney fields match.
        FillParty("M", M) ' will fill fields with M + MERGEPARTY.PARTYTYPE, followed by 2-9

        ' DIVORCE CASES
        If M.positionInCase = theCase.clientPosition Then
            FillAttorney("MA", CA)
        ElseIf M.positionInCase = theCase.nmcPosition Then
            FillAttorney("MA", OCA)
        Else
            FillAttorney("MA", BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(M.custom5))
        End If

        'party H
        progress_index += 1
        progress_percentage = (progress_index / 8) * 100
        myBackgroundWorker.ReportProgress(progress_percentage)

        ' H repeats the F data under its own prefix, so templates can use either letter for the
        ' male party.
        FillParty("H", H) ' will fill fields with H + MERGEPARTY.PARTYTYPE, followed by 2-9

        ' DIVORCE CASES
        If H.positionInCase = theCase.clientPosition Then
            FillAttorney("HA", CA)
        ElseIf H.positionInCase = theCase.nmcPosition Then
            FillAttorney("HA", OCA)
        Else
            FillAttorney("HA", BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(H.custom5))
        End If

        'party W
        progress_index += 1
        progress_percentage = (progress_index / 8) * 100
        myBackgroundWorker.ReportProgress(progress_percentage)

        ' W repeats the M data under its own prefix, so templates can use either letter for the
        ' female party.
        FillParty("W", W) ' will fill fields with W + MERGEPARTY.PARTYTYPE, followed by 2-9

        ' DIVORCE CASES
        If W.positionInCase = theCase.clientPosition Then
            FillAttorney("WA", CA)
        ElseIf W.positionInCase = theCase.nmcPosition Then
            FillAttorney("WA", OCA)
        Else
            FillAttorney("WA", BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(W.custom5))
        End If

        'children-minor
        progress_index = 0
        ' Child numbering starts at 1 and grows by one per flagged child, giving prefixes CH1, CH2
        ' and so on. The progress index is reset so the bar restarts from zero for the child
        ' phase.
        Dim child_number As Integer = 1
        For Each childitem As BranoBexDB.Divorce.Common.Child In childrenList
            ' Cancellation is checked before each child, so a cancel request leaves earlier
            ' children filled and skips the rest, along with the counts and drop-downs after the
            ' loop.
            If myBackgroundWorker.CancellationPending = True Then e.Cancel = True : Return

            progress_index += 1
            ' The divisor is never zero here, because the loop body only runs when the list has at
            ' least one child. With three children, progress goes 33, 67 and then 100 after
            ' rounding.
            progress_percentage = (progress_index / childrenList.Count) * 100
            myBackgroundWorker.ReportProgress(progress_percentage)

            FillChild("CH" & child_number, childitem) ' will fill fields with CH1, CH2, etc name, followed by 2-9
            ' A child counts as a minor only when its age reads as a number below 18. A blank or
            ' non-numeric age is left out of the minor count but still counts toward the total.
            If IsNumeric(childitem.age) Then
                If CDbl(childitem.age) < 18 Then
                    child_count_minority += 1
                End If
            End If
            child_number += 1
        Next
        ' CHNumber and NumChildrenBorn both carry the count of flagged children only, not of every
        ' child stored for the case. The two minor-count fields carry the same number under
        ' different names.
        DoField("CHNumber", childrenList.Count)
        DoField("CHUnder18Count", child_count_minority)

        DoField("NumChildrenBorn", childrenList.Count)
        DoField("NumChildUnder18", child_count_minority)


        ' all elements of child gender and age are predicated on at least 1 child
        If childrenList.Count > 1 Then
            'Else it's 2+
            DoDropDown("CHGEN", 2)
            ' With two or more children, CHGEN is set to option 2 and CHSP to option 1, so the
            ' plural choices are selected.
            DoDropDown("CHSP", 1)

        Else
            ' This branch covers both zero and one child. With exactly one child, its gender code
            ' picks CHGEN: "0" selects option 1 and any other value selects option 0. With zero
            ' children, CHGEN is never set and keeps its template default.
            DoDropDown("CHSP", 0)
            'Then we have 1 child
            If childrenList.Count = 1 Then
                ' If child.gender = 0 then "daughter" = selected index of 1.
                If CType(childrenList.Item(0), BranoBexDB.Divorce.Common.Child).gender = "0" Then DoDropDown("CHGEN", 1) Else DoDropDown("CHGEN", 0)
            End If
        End If

        ' Gives the flagged children's full names in list order joined by ", ", or an empty string
        ' when there are none.
        DoField("CHNames", MakeNameList(childrenList))
        ' Reports completion explicitly, because with no children the child loop never reports
        ' progress at all.
        myBackgroundWorker.ReportProgress(100)

        stopWatch.Stop()
        Dim elapsed_time As TimeSpan = stopWatch.Elapsed
    End Sub
    ''' <summary>Fills domestic case spreadsheet</summary>
    ''' <param name="theCase">Current case record</param>
    ''' <param name="myBackgroundWorker">BackgroundWorker for everything</param>
    ''' <param name="e">DoWork event</param>
    Friend Sub MergeSpreadsheet(ByRef theCase As BranoBexDB.TLCase, ByRef myBackgroundWorker As System.ComponentModel.BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs)

        Dim stopWatch As New Stopwatch()

        ' The spreadsheet path repeats the party, child and attorney loading of MergeDocument, so
        ' role assignment and attorney choice follow the same rules in both outputs.
        myBackgroundWorker.ReportProgress(0)

        Dim client As New BranoBexDB.Divorce.Common.Party
        Dim nmc As New BranoBexDB.Divorce.Common.Party
        Dim P As New BranoBexDB.Divorce.Common.Party
        Dim R As New BranoBexDB.Divorce.Common.Party
        Dim F As New BranoBexDB.Divorce.Common.Party
        Dim M As New BranoBexDB.Divorce.Common.Party
        Dim H As New BranoBexDB.Divorce.Common.Party
        Dim W As New BranoBexDB.Divorce.Common.Party
        Dim CA As New BranoBexDB.Attorney
        Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
        Dim OCA As New BranoBexDB.Divorce.Common.OpposingCounsel
        Dim childrenList As New ArrayList
        ' creates arraylist of children

        Dim partyList As New ArrayList
        partyList = BranoBexDB.Divorce.Common.Party.GetParties(theCase.index)

        Dim progress_index As Integer
        Dim progress_percentage As Integer
        Dim child_count_minority As Integer


        'this merge process does not use the standard merge routine (filling fields using a document object)
        'instead, we've devised a quicker way to do it under the premise that we will populate more specific
        'fields in the document which represent a single party or bit of data.  
        'For example,
        '       Party "C" is our client, so we make C.fullName, C.fullname2, C.fullname3, etc all have the value
        '       of "client.fullname".  So when we go to "fill in fields" for a given party, like "C", it merely
        '       loops through all of the fields in the document within a certain range and populates them.

        'instead of using a data source, we'll use DIY to locate people and initiate variables
        'loop through parties
        For Each p_item As BranoBexDB.Divorce.Common.Party In partyList
            If p_item.positionInCase = theCase.clientPosition Then client = p_item
            If p_item.positionInCase = theCase.nmcPosition Then nmc = p_item
            If p_item.positionInCase = "Respondent" Then R = p_item
            If p_item.positionInCase = "Petitioner" Then P = p_item
            ' male party fills both H and F
            If p_item.gender = "1" Then
                H = p_item
                F = p_item
            End If
            ' female party fills both W and M
            If p_item.gender = "0" Then
                W = p_item
                M = p_item
            End If
        Next

        Dim child As BranoBexDB.Divorce.Common.Child
        For Each child In BranoBexDB.Divorce.Common.Child.GetChildren(theCase.index)
            If child.flagSpecial = True Then childrenList.Add(child)
        Next
        CA = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
        OCA = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(theCase.ocReference)

        stopWatch.Start()

        ' This path has no Children mail-merge step, so the first cancellation check comes
        ' directly after the lookups, before any cell is written.
        If myBackgroundWorker.CancellationPending = True Then e.Cancel = True : Return

        ' CASE INFO
        MergeUtils.FillCell("CaseName", theCase.custom3)
        ' FillCell writes one named cell per call, with no numbered copies. A cell such as
        ' CaseDocket2 in a workbook is therefore never filled.
        MergeUtils.FillCell("CaseDocket", theCase.docketNo)
        MergeUtils.FillCell("CaseDocketNo", theCase.docketNo)
        MergeUtils.FillCell("CaseCounty", theCase.county)
        MergeUtils.FillCell("CaseDivision", theCase.division)

        MergeUtils.FillCell("MRCity", theCase.cityOfMarriage)
        MergeUtils.FillCell("MRCounty", theCase.countyOfMarriage)
        MergeUtils.FillCell("MRState", theCase.stateOfMarriage)
        MergeUtils.FillCell("MRStateFull", theCase.stateOfMarriageFull)

        MergeUtils.FillCell("MRDOM", theCase.dateOfMarriage)
        If IsDate(theCase.dateOfMarriage) Then
            ' The month and year counts use the same calendar-month DateDiff as the document path,
            ' so both outputs agree for the same case on the same day.
            MergeUtils.FillCell("MRLengthMonths", DateDiff(DateInterval.Month, CDate(theCase.dateOfMarriage), System.DateTime.Today))
            ' The month count is divided by 12 with integer division, so 30 months gives 2.
            MergeUtils.FillCell("MRLengthYears", DateDiff(DateInterval.Month, CDate(theCase.dateOfMarriage), System.DateTime.Today) \ 12)
        End If

        MergeUtils.FillCell("MLAddress1", theCase.marriedAddress1)
        MergeUtils.FillCell("MLAddress2", theCase.marriedAddress2)
        MergeUtils.FillCell("MLCity", theCase.marriedCity)
        MergeUtils.FillCell("MLState", theCase.marriedState)
        MergeUtils.FillCell("MLCity", theCase.marriedCity)
        MergeUtils.FillCell("MLCounty", theCase.marriedCounty)
        MergeUtils.FillCell("MLState", theCase.marriedState)
        MergeUtils.FillCell("MLZip", theCase.marriedZip)
        MergeUtils.FillCell("MLDate", theCase.marriedLastDate)
        MergeUtils.FillCell("MLAddressString", theCase.MarriedStreetAddress)
        MergeUtils.FillCell("MLAddressStringLong", theCase.MarriedAddressString)

        'date current & secondary date output
        MergeUtils.FillCell("DateCurrent", System.DateTime.Today.ToString("d"))
        ' The day and year are passed as integers, while DateCurrent is formatted with the
        ' short-date pattern of the current culture.
        MergeUtils.FillCell("DateCurrentDay", System.DateTime.Today.Day)
        MergeUtils.FillCell("DateCurrentMonth", Globalization.CultureInfo.CurrentCulture.DateTimeFormat.GetMonthName(System.DateTime.Today.Month))
        MergeUtils.FillCell("DateCurrentYear", System.DateTime.Today.Year)

        '------------------------------------
        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")

        ' BEGIN MERGE ROUTINE

        ' Client First
        progress_index += 1

        ' Progress follows the same eight-step schedule as the document path: 12, 25, 38, 50, 62,
        ' 75, 88 and 100 after round-half-to-even.
        progress_percentage = (progress_index / 8) * 100
        myBackgroundWorker.ReportProgress(progress_percentage)
        ' FillPartyExcel writes a smaller set of names than FillParty. Several aliases such as
        ' StAddr, BlkAddr and FullStAddr are absent, and no gender cells are written for adult
        ' parties.
        FillPartyExcel("C", client) ' will fill fields with C + CLIENT.PARTYTYPE, followed by 2-9
        FillAttorneyExcel("CA", CA)

        ' OPPOSING PARTY
        progress_index += 1
        progress_percentage = (progress_index / 8) * 100
        myBackgroundWorker.ReportProgress(progress_percentage)
        FillPartyExcel("OP", nmc) ' will fill fields with OP + nmc.PARTYTYPE, followed by 2-9
        FillAttorneyExcel("OPA", OCA)

        'parties with positions go exactly the same.
        'petitioners
        progress_index += 1
        progress_percentage = (progress_index / 8) * 100
        myBackgroundWorker.ReportProgress(progress_percentage)

        FillPartyExcel("P", P) ' will fill fields with P + MERGEPARTY.PARTYTYPE, followed by 2-9

        ' DIVORCE CASES     
        ' Petitioner Attorney                
        If P.positionInCase = theCase.clientPosition Then
            ' The attorney choice mirrors the document path: our attorney for the client's
            ' position, opposing counsel for the non-client position, otherwise a lookup by the
            ' party's custom5.
            FillAttorneyExcel("PA", CA)
        ElseIf P.positionInCase = theCase.nmcPosition Then
            FillAttorneyExcel("PA", OCA)
        Else
            FillAttorneyExcel("PA", BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(P.custom5))
        End If

        'respondents
        progress_index += 1
        progress_percentage = (progress_index / 8) * 100
        myBackgroundWorker.ReportProgress(progress_percentage)

        FillPartyExcel("R", R) ' will fill fields with R + MERGEPARTY.PARTYTYPE, followed by 2-9

        ' DIVORCE CASES        
        ' Respondent Attorney        
        If R.positionInCase = theCase.clientPosition Then
            FillAttorneyExcel("RA", CA)
        ElseIf R.positionInCase = theCase.nmcPosition Then
            FillAttorneyExcel("RA", OCA)
        Else
            FillAttorneyExcel("RA", BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(R.custom5))
        End If

        'parent F
        progress_index += 1
        progress_percentage = (progress_index / 8) * 100
        myBackgroundWorker.ReportProgress(progress_percentage)

        FillPartyExcel("F", F) ' will fill fields with F + MERGEPARTY.PARTYTYPE, followed by 2-9

        ' DIVORCE CASES
        If F.positionInCase = theCase.clientPosition Then
            FillAttorneyExcel("FA", CA)
        ElseIf F.positionInCase = theCase.nmcPosition Then
            FillAttorneyExcel("FA", OCA)
        Else
            FillAttorneyExcel("FA", BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(F.custom5))
        End If

        'parent M
        progress_index += 1
        progress_percentage = (progress_index / 8) * 100
        myBackgroundWorker.ReportProgress(progress_percentage)

        FillPartyExcel("M", M) ' will fill fields with M + MERGEPARTY.PARTYTYPE, followed by 2-9

        ' DIVORCE CASES
        If M.positionInCase = theCase.clientPosition Then
            FillAttorneyExcel("MA", CA)
        ElseIf M.positionInCase = theCase.nmcPosition Then
            FillAttorneyExcel("MA", OCA)
        Else
            FillAttorneyExcel("MA", BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(M.custom5))
        End If

        'party H
        progress_index += 1
        progress_percentage = (progress_index / 8) * 100
        myBackgroundWorker.ReportProgress(progress_percentage)

        FillPartyExcel("H", H) ' will fill fields with H + MERGEPARTY.PARTYTYPE, followed by 2-9

        ' DIVORCE CASES
        If H.positionInCase = theCase.clientPosition Then
            FillAttorneyExcel("HA", CA)
        ElseIf H.positionInCase = theCase.nmcPosition Then
            FillAttorneyExcel("HA", OCA)
        Else
            FillAttorneyExcel("HA", BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(H.custom5))
        End If

        'party W
        progress_index += 1
        progress_percentage = (progress_index / 8) * 100
        myBackgroundWorker.ReportProgress(progress_percentage)

        FillPartyExcel("W", W) ' will fill fields with W + MERGEPARTY.PARTYTYPE, followed by 2-9

        ' DIVORCE CASES
        If W.positionInCase = theCase.clientPosition Then
            FillAttorneyExcel("WA", CA)
        ElseIf W.positionInCase = theCase.nmcPosition Then
            FillAttorneyExcel("WA", OCA)
        Else
            FillAttorneyExcel("WA", BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(W.custom5))
        End If

        'children-minor
        progress_index = 0
        Dim child_number As Integer = 1
        ' Each flagged child fills cells under CH1, CH2 and so on, in the order the filter kept
        ' them.
        For Each childitem As BranoBexDB.Divorce.Common.Child In childrenList
            If myBackgroundWorker.CancellationPending = True Then e.Cancel = True : Return

            progress_index += 1
            ' As in the document path, the divisor is the flagged-child count, which is at least
            ' one whenever this line runs.
            progress_percentage = (progress_index / childrenList.Count) * 100
            myBackgroundWorker.ReportProgress(progress_percentage)

            FillChildExcel("CH" & child_number, childitem) ' will fill fields with CH1, CH2, etc name, followed by 2-9
            If IsNumeric(childitem.age) Then
                If CDbl(childitem.age) < 18 Then
                    child_count_minority += 1
                End If
            End If
            child_number += 1
        Next
        ' The spreadsheet receives the same totals as the document, but there are no CHGEN or CHSP
        ' selections, since this path writes cells only.
        MergeUtils.FillCell("CHNumber", childrenList.Count)
        MergeUtils.FillCell("CHUnder18Count", child_count_minority)

        MergeUtils.FillCell("NumChildrenBorn", childrenList.Count)
        MergeUtils.FillCell("NumChildUnder18", child_count_minority)

        ' The same comma-joined child name list used for the document is written to one cell.
        MergeUtils.FillCell("CHNames", MakeNameList(childrenList))
        myBackgroundWorker.ReportProgress(100)

        stopWatch.Stop()
        Dim elapsed_time As TimeSpan = stopWatch.Elapsed
    End Sub
    ''' <summary>Helper method to fill in fields</summary>
    ''' <param name="field_prefix">Field prefix we build on</param>
    ''' <param name="thisParty">Party currently being merged</param>
    Private Sub FillParty(ByVal field_prefix As String, ByRef thisParty As BranoBexDB.Divorce.Common.Party)
        ' The full name goes under both FullName and NameFML, and the other name parts also appear
        ' under short and long aliases, so templates written with either naming style are filled
        ' from one party.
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
        ' ToUpper is called on fullName directly, so the party's fullName must not be Nothing when
        ' it reaches this method.
        DoField(field_prefix & "FullNameCaps", thisParty.fullName.ToUpper)
        DoField(field_prefix & "FullNameCap", thisParty.fullName.ToUpper)

        DoField(field_prefix & "Address1", thisParty.address1)
        DoField(field_prefix & "Address2", thisParty.address2)
        DoField(field_prefix & "City", thisParty.city)
        DoField(field_prefix & "State", thisParty.state)
        DoField(field_prefix & "StateFull", thisParty.stateFull)
        DoField(field_prefix & "Zip", thisParty.zip)
        ' CityStateZip and CityStateZ are both filled. The shortened aliases here and below let
        ' templates whose field names were cut off at a shorter length still receive the value.
        DoField(field_prefix & "CityStateZip", thisParty.CityStateZip)
        DoField(field_prefix & "CityStateZ", thisParty.CityStateZip)
        DoField(field_prefix & "County", thisParty.county)
        ' StreetAddress, AddressString and AddressBlock are three separate party properties. Each
        ' is copied unchanged under its own group of aliases.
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

        DoField(field_prefix & "Phone", thisParty.phone)
        DoField(field_prefix & "Email", thisParty.email)

        DoField(field_prefix & "Position", thisParty.positionInCase)

        DoField(field_prefix & "SSN", thisParty.ssn)
        DoField(field_prefix & "POB", thisParty.pob)
        DoField(field_prefix & "DOB", thisParty.dob)
        DoField(field_prefix & "DOBDay", thisParty.dob_day)
        DoField(field_prefix & "DOBMonth", thisParty.dob_month)
        DoField(field_prefix & "DOBYear", thisParty.dob_year)
        DoField(field_prefix & "Age", thisParty.age)

        ' Gender code "1" selects drop-down option 0 and "0" selects option 1. Any other code
        ' leaves both the drop-down and the check boxes untouched.
        If thisParty.gender = "1" Then
            DoDropDown(field_prefix & "GEN", 0)
            ' The check box is set through MergeUtils.FillCheckbox directly, not DoCheckbox, so
            ' only the unnumbered Male or Female check box is ticked.
            MergeUtils.FillCheckbox(field_prefix & "Male", True)
        ElseIf thisParty.gender = "0" Then
            DoDropDown(field_prefix & "GEN", 1)
            MergeUtils.FillCheckbox(field_prefix & "Female", True)
        End If


        'employer
        DoField(field_prefix & "EName", thisParty.employerName)

        ' The employer block mirrors the home-address block with an E after the prefix, for
        ' example CEAddress1 and CEAddressBlock.
        DoField(field_prefix & "EAddress1", thisParty.employerAddress1)
        DoField(field_prefix & "EAddress2", thisParty.employerAddress2)
        DoField(field_prefix & "ECity", thisParty.employerCity)
        DoField(field_prefix & "EState", thisParty.employerState)
        DoField(field_prefix & "EStateFull", thisParty.employerStateFull)
        DoField(field_prefix & "EZip", thisParty.employerZip)
        DoField(field_prefix & "EAddressString", thisParty.EmployerStreetAddress)
        DoField(field_prefix & "EAddressStrin", thisParty.EmployerStreetAddress)
        DoField(field_prefix & "EAddressStri", thisParty.EmployerStreetAddress)
        DoField(field_prefix & "EAddressStr", thisParty.EmployerStreetAddress)
        DoField(field_prefix & "EAddressStringLong", thisParty.EmployerAddressString)
        DoField(field_prefix & "EAddressStringLon", thisParty.EmployerAddressString)
        DoField(field_prefix & "EAddressStringLo", thisParty.EmployerAddressString)
        DoField(field_prefix & "EAddressStringL", thisParty.EmployerAddressString)
        DoField(field_prefix & "EAddressLong", thisParty.EmployerAddressString)
        DoField(field_prefix & "EAddressBlock", thisParty.EmployerAddressBlock)
        DoField(field_prefix & "EAddressBloc", thisParty.EmployerAddressBlock)

        ' Only the employer phone is written; no employer email field is filled.
        DoField(field_prefix & "EPhone", thisParty.employerPhone)

    End Sub


    ''' <summary>Helper method to fill in fields</summary>
    ''' <param name="field_prefix">Field prefix we build on</param>
    ''' <param name="thisParty">Party currently being merged</param>
    Private Sub FillPartyExcel(ByVal field_prefix As String, ByRef thisParty As BranoBexDB.Divorce.Common.Party)
        ' Same value mapping as FillParty, but each call writes exactly one named cell and there
        ' is no gender step for adults.
        MergeUtils.FillCell(field_prefix & "FullName", thisParty.fullName)
        MergeUtils.FillCell(field_prefix & "NameFML", thisParty.fullName)
        MergeUtils.FillCell(field_prefix & "NameLFM", thisParty.nameLFM)
        MergeUtils.FillCell(field_prefix & "FirstName", thisParty.firstName)
        MergeUtils.FillCell(field_prefix & "NameF", thisParty.firstName)
        MergeUtils.FillCell(field_prefix & "MiddleName", thisParty.middleName)
        MergeUtils.FillCell(field_prefix & "NameM", thisParty.middleName)
        MergeUtils.FillCell(field_prefix & "LastName", thisParty.lastName)
        MergeUtils.FillCell(field_prefix & "NameL", thisParty.lastName)
        MergeUtils.FillCell(field_prefix & "MaidenName", thisParty.maidenName)
        MergeUtils.FillCell(field_prefix & "FullNameCaps", thisParty.fullName.ToUpper)
        MergeUtils.FillCell(field_prefix & "FullNameCap", thisParty.fullName.ToUpper)

        MergeUtils.FillCell(field_prefix & "Address1", thisParty.address1)
        MergeUtils.FillCell(field_prefix & "Address2", thisParty.address2)
        MergeUtils.FillCell(field_prefix & "City", thisParty.city)
        MergeUtils.FillCell(field_prefix & "State", thisParty.state)
        MergeUtils.FillCell(field_prefix & "StateFull", thisParty.stateFull)
        MergeUtils.FillCell(field_prefix & "Zip", thisParty.zip)
        ' The spreadsheet path writes CityStateZip only, not the CityStateZ alias that FillParty
        ' also fills.
        MergeUtils.FillCell(field_prefix & "CityStateZip", thisParty.CityStateZip)
        MergeUtils.FillCell(field_prefix & "County", thisParty.county)
        MergeUtils.FillCell(field_prefix & "AddressString", thisParty.StreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStrin", thisParty.StreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStri", thisParty.StreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStr", thisParty.StreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStringLong", thisParty.AddressString)
        MergeUtils.FillCell(field_prefix & "AddressStringLon", thisParty.AddressString)
        MergeUtils.FillCell(field_prefix & "AddressStringLo", thisParty.AddressString)
        MergeUtils.FillCell(field_prefix & "AddressStringL", thisParty.AddressString)
        MergeUtils.FillCell(field_prefix & "AddressLong", thisParty.AddressString)
        MergeUtils.FillCell(field_prefix & "AddressBlock", thisParty.AddressBlock)
        MergeUtils.FillCell(field_prefix & "AddressBloc", thisParty.AddressBlock)

        MergeUtils.FillCell(field_prefix & "Phone", thisParty.phone)

        MergeUtils.FillCell(field_prefix & "Email", thisParty.email)

        MergeUtils.FillCell(field_prefix & "Position", thisParty.positionInCase)

        MergeUtils.FillCell(field_prefix & "SSN", thisParty.ssn)
        MergeUtils.FillCell(field_prefix & "POB", thisParty.pob)
        MergeUtils.FillCell(field_prefix & "DOB", thisParty.dob)
        MergeUtils.FillCell(field_prefix & "DOBDay", thisParty.dob_day)
        MergeUtils.FillCell(field_prefix & "DOBMonth", thisParty.dob_month)
        MergeUtils.FillCell(field_prefix & "DOBYear", thisParty.dob_year)
        ' Age is copied as stored. This method does no minority test; that test happens only in
        ' the child loop of the caller.
        MergeUtils.FillCell(field_prefix & "Age", thisParty.age)


        'employer
        MergeUtils.FillCell(field_prefix & "EName", thisParty.employerName)

        MergeUtils.FillCell(field_prefix & "EAddress1", thisParty.employerAddress1)
        MergeUtils.FillCell(field_prefix & "EAddress2", thisParty.employerAddress2)
        MergeUtils.FillCell(field_prefix & "ECity", thisParty.employerCity)
        MergeUtils.FillCell(field_prefix & "EState", thisParty.employerState)
        MergeUtils.FillCell(field_prefix & "EStateFull", thisParty.employerStateFull)
        MergeUtils.FillCell(field_prefix & "EZip", thisParty.employerZip)
        MergeUtils.FillCell(field_prefix & "EAddressString", thisParty.EmployerStreetAddress)
        MergeUtils.FillCell(field_prefix & "EAddressStrin", thisParty.EmployerStreetAddress)
        MergeUtils.FillCell(field_prefix & "EAddressStri", thisParty.EmployerStreetAddress)
        MergeUtils.FillCell(field_prefix & "EAddressStr", thisParty.EmployerStreetAddress)
        MergeUtils.FillCell(field_prefix & "EAddressStringLong", thisParty.EmployerAddressString)
        MergeUtils.FillCell(field_prefix & "EAddressStringLon", thisParty.EmployerAddressString)
        MergeUtils.FillCell(field_prefix & "EAddressStringLo", thisParty.EmployerAddressString)
        MergeUtils.FillCell(field_prefix & "EAddressStringL", thisParty.EmployerAddressString)
        MergeUtils.FillCell(field_prefix & "EAddressLong", thisParty.EmployerAddressString)
        MergeUtils.FillCell(field_prefix & "EAddressBlock", thisParty.EmployerAddressBlock)
        MergeUtils.FillCell(field_prefix & "EAddressBloc", thisParty.EmployerAddressBlock)

        MergeUtils.FillCell(field_prefix & "EPhone", thisParty.employerPhone)
    End Sub
    ''' <summary>Helper method to fill in fields</summary>
    ''' <param name="field_prefix">Field prefix we build on</param>
    ''' <param name="thisParty">Party currently being merged</param>
    Private Sub FillChild(ByVal field_prefix As String, ByRef thisParty As BranoBexDB.Divorce.Common.Child)
        ' Children use the same CH-number prefix scheme as adult parties, so a child's full name
        ' lands in fields like CH2FullName and CH2FullName1.
        DoField(field_prefix & "FullName", thisParty.fullName)
        DoField(field_prefix & "NameFML", thisParty.fullName)
        DoField(field_prefix & "NameLFM", thisParty.nameLFM)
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
        DoField(field_prefix & "CityStateZ", thisParty.CityStateZip)
        DoField(field_prefix & "CityStateZip", thisParty.CityStateZip)
        DoField(field_prefix & "AddressString", thisParty.StreetAddress)
        DoField(field_prefix & "StAddr", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStrin", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStri", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStr", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStringLong", thisParty.AddressString)
        DoField(field_prefix & "FullAddrStr", thisParty.AddressString)
        DoField(field_prefix & "AddressStringLon", thisParty.AddressString)
        DoField(field_prefix & "AddressStringLo", thisParty.AddressString)
        DoField(field_prefix & "AddressStringL", thisParty.AddressString)
        DoField(field_prefix & "AddressLong", thisParty.AddressString)
        DoField(field_prefix & "AddressBlock", thisParty.AddressBlock)
        DoField(field_prefix & "AddressBloc", thisParty.AddressBlock)
        DoField(field_prefix & "BlkAddr", thisParty.AddressBlock)
        DoField(field_prefix & "SSN", thisParty.ssn)

        ' birth city issues                
        DoField(field_prefix & "POBCity", thisParty.cityOfBirth)
        ' Each birthplace part is written under a POB-prefixed name and under a spelled-out name,
        ' while POB alone gets the combined PlaceOfBirthAddressString.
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
        ' The name, date of birth and SSN are joined with single spaces. An empty part leaves two
        ' spaces together rather than being skipped.
        DoField(field_prefix & "NameDOBSSN", thisParty.fullName & " " & thisParty.dob & " " & thisParty.ssn)

        ' minors   
        If thisParty.gender = "1" Then
            ' Unlike adults, children also get a plain-text Gender field of "male" or "female".
            ' Any gender code other than "1" or "0" leaves Gender, the check boxes and the
            ' drop-down unset.
            DoField(field_prefix & "Gender", "male")
            ' DoCheckbox is used here, so numbered copies such as CH1ChkM1 are ticked as well.
            DoCheckbox(field_prefix & "ChkM", True)
            DoDropDown(field_prefix & "GEN", 0)
        ElseIf thisParty.gender = "0" Then
            DoField(field_prefix & "Gender", "female")
            DoCheckbox(field_prefix & "ChkF", True)
            DoDropDown(field_prefix & "GEN", 1)
        End If

    End Sub
    ''' <summary>Helper method to fill in fields</summary>
    ''' <param name="field_prefix">Field prefix we build on</param>
    ''' <param name="thisParty">Party currently being merged</param>
    Private Sub FillChildExcel(ByVal field_prefix As String, ByRef thisParty As BranoBexDB.Divorce.Common.Child)
        ' Spreadsheet version of FillChild: the same names and birthplace values, with one cell
        ' per name and no aliases like StAddr, BlkAddr or CityStateZip.
        MergeUtils.FillCell(field_prefix & "FullName", thisParty.fullName)
        MergeUtils.FillCell(field_prefix & "NameFML", thisParty.fullName)
        MergeUtils.FillCell(field_prefix & "NameLFM", thisParty.nameLFM)
        MergeUtils.FillCell(field_prefix & "FirstName", thisParty.firstName)
        MergeUtils.FillCell(field_prefix & "MiddleName", thisParty.middleName)
        MergeUtils.FillCell(field_prefix & "LastName", thisParty.lastName)
        MergeUtils.FillCell(field_prefix & "FullNameCaps", thisParty.fullName.ToUpper)
        MergeUtils.FillCell(field_prefix & "FullNameCap", thisParty.fullName.ToUpper)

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
        MergeUtils.FillCell(field_prefix & "AddressBlock", thisParty.AddressBlock)
        MergeUtils.FillCell(field_prefix & "AddressBloc", thisParty.AddressBlock)
        MergeUtils.FillCell(field_prefix & "SSN", thisParty.ssn)

        ' birth city issues                
        MergeUtils.FillCell(field_prefix & "POBCity", thisParty.cityOfBirth)
        MergeUtils.FillCell(field_prefix & "CityOfBirth", thisParty.cityOfBirth)
        MergeUtils.FillCell(field_prefix & "POBState", thisParty.stateOfBirth)
        MergeUtils.FillCell(field_prefix & "StateOfBirth", thisParty.stateOfBirth)
        MergeUtils.FillCell(field_prefix & "POBCounty", thisParty.countyOfBirth)
        MergeUtils.FillCell(field_prefix & "CountyOfBirth", thisParty.countyOfBirth)
        MergeUtils.FillCell(field_prefix & "POB", thisParty.PlaceOfBirthAddressString)

        MergeUtils.FillCell(field_prefix & "DOB", thisParty.dob)
        MergeUtils.FillCell(field_prefix & "DOBDay", thisParty.dob_day)
        MergeUtils.FillCell(field_prefix & "DOBMonth", thisParty.dob_month)
        MergeUtils.FillCell(field_prefix & "DOBYear", thisParty.dob_year)
        MergeUtils.FillCell(field_prefix & "Age", thisParty.age)
        MergeUtils.FillCell(field_prefix & "NameDOBSSN", thisParty.fullName & " " & thisParty.dob & " " & thisParty.ssn)

        'minors   
        If thisParty.gender = "1" Then
            ' Only the Gender text cell is written here, since the spreadsheet path has no check
            ' boxes or drop-downs.
            MergeUtils.FillCell(field_prefix & "Gender", "male")
        ElseIf thisParty.gender = "0" Then
            MergeUtils.FillCell(field_prefix & "Gender", "female")
        End If
    End Sub
    ''' <summary>Helper method to fill in fields with our attorney info</summary>
    ''' <param name="field_prefix">Field prefix we build on</param>
    ''' <param name="thisParty">Party currently being merged</param>
    ''' <remarks>Address, phone and fax come from the firm record</remarks>
    Private Sub FillAttorney(ByVal field_prefix As String, ByRef thisParty As BranoBexDB.Attorney)
        ' The firm record is fetched again on each call. Every attorney block filled through this
        ' overload therefore shows the same firm address, phone and fax, whichever role prefix it
        ' is filled under.
        Dim theFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
        ' The attorney's full name fills three field names, with Name as a third alias.
        DoField(field_prefix & "FullName", thisParty.fullName)
        DoField(field_prefix & "NameFML", thisParty.fullName)
        DoField(field_prefix & "Name", thisParty.fullName)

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

        ' The address block comes from the attorney record, not the firm, so it can differ from
        ' the firm street address written just above.
        DoField(field_prefix & "AddressBlock", thisParty.AttorneyAddressBlock)
        DoField(field_prefix & "BlkAddr", thisParty.AttorneyAddressBlock)

        DoField(field_prefix & "bbo", thisParty.bboNum)

        ' Phone and fax are the firm's, while email stays personal to the attorney.
        DoField(field_prefix & "phone", theFirm.phone)
        DoField(field_prefix & "fax", theFirm.fax)
        DoField(field_prefix & "email", thisParty.email)

        DoField(field_prefix & "firm", theFirm.name)
        DoField(field_prefix & "firmName", theFirm.name)
    End Sub

    ''' <summary>Helper method to fill in fields with our attorney info</summary>
    ''' <param name="field_prefix">Field prefix we build on</param>
    ''' <param name="thisParty">Party currently being merged</param>
    ''' <remarks>Address, phone and fax come from the firm record</remarks>
    Private Sub FillAttorneyExcel(ByVal field_prefix As String, ByRef thisParty As BranoBexDB.Attorney)
        ' Spreadsheet twin of the Attorney overload: firm address, phone and fax, attorney name,
        ' email, bar number and address block, one cell per name.
        Dim theFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
        MergeUtils.FillCell(field_prefix & "FullName", thisParty.fullName)
        MergeUtils.FillCell(field_prefix & "NameFML", thisParty.fullName)
        MergeUtils.FillCell(field_prefix & "Name", thisParty.fullName)

        MergeUtils.FillCell(field_prefix & "Address1", theFirm.address1)
        MergeUtils.FillCell(field_prefix & "Address2", theFirm.address2)
        MergeUtils.FillCell(field_prefix & "City", theFirm.city)
        MergeUtils.FillCell(field_prefix & "State", theFirm.state)
        MergeUtils.FillCell(field_prefix & "StateFull", theFirm.stateFull)
        MergeUtils.FillCell(field_prefix & "Zip", theFirm.zip)
        MergeUtils.FillCell(field_prefix & "AddressString", theFirm.StreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStrin", theFirm.StreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStri", theFirm.StreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStr", theFirm.StreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStringLong", theFirm.AddressString)
        ' Only AddressBlock is written here, not the BlkAddr alias that the document version also
        ' fills.
        MergeUtils.FillCell(field_prefix & "AddressBlock", thisParty.AttorneyAddressBlock)

        MergeUtils.FillCell(field_prefix & "bbo", thisParty.bboNum)

        MergeUtils.FillCell(field_prefix & "phone", theFirm.phone)
        MergeUtils.FillCell(field_prefix & "fax", theFirm.fax)
        MergeUtils.FillCell(field_prefix & "email", thisParty.email)

        MergeUtils.FillCell(field_prefix & "firm", theFirm.name)
        MergeUtils.FillCell(field_prefix & "firmName", theFirm.name)
    End Sub
    ''' <summary>Helper method to fill in fields with opposing counsel info</summary>
    ''' <param name="field_prefix">Field prefix we build on</param>
    ''' <param name="thisParty">Party currently being merged</param>
    Private Sub FillAttorney(ByVal field_prefix As String, ByRef thisParty As BranoBexDB.Divorce.Common.OpposingCounsel)
        ' Everything in this overload, including address, phone, fax and firm name, comes from the
        ' counsel record itself, unlike the Attorney overload that borrows firm data.
        DoField(field_prefix & "FullName", thisParty.fullName)
        DoField(field_prefix & "NameFML", thisParty.fullName)
        DoField(field_prefix & "Name", thisParty.fullName)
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

        DoField(field_prefix & "AddressBlock", thisParty.AttorneyAddressBlock)
        DoField(field_prefix & "BlkAddr", thisParty.AttorneyAddressBlock)
        DoField(field_prefix & "bbo", thisParty.bboNum)

        ' Phone and fax belong to the counsel record here, so each opposing counsel's own contact
        ' numbers appear.
        DoField(field_prefix & "phone", thisParty.phone)
        DoField(field_prefix & "fax", thisParty.fax)
        DoField(field_prefix & "email", thisParty.email)

        DoField(field_prefix & "firm", thisParty.firm)
        DoField(field_prefix & "firmName", thisParty.firm)
    End Sub
    ''' <summary>Helper method to fill in fields with opposing counsel info</summary>
    ''' <param name="field_prefix">Field prefix we build on</param>
    ''' <param name="thisParty">Party currently being merged</param>
    Private Sub FillAttorneyExcel(ByVal field_prefix As String, ByRef thisParty As BranoBexDB.Divorce.Common.OpposingCounsel)
        ' Spreadsheet version of the opposing-counsel overload, writing single cells and leaving
        ' out the StAddr, BlkAddr, FullStAddr and CityStateZ aliases.
        MergeUtils.FillCell(field_prefix & "FullName", thisParty.fullName)
        MergeUtils.FillCell(field_prefix & "NameFML", thisParty.fullName)
        MergeUtils.FillCell(field_prefix & "Name", thisParty.fullName)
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
        MergeUtils.FillCell(field_prefix & "AddressBlock", thisParty.AttorneyAddressBlock)

        MergeUtils.FillCell(field_prefix & "bbo", thisParty.bboNum)

        MergeUtils.FillCell(field_prefix & "phone", thisParty.phone)
        MergeUtils.FillCell(field_prefix & "fax", thisParty.fax)
        MergeUtils.FillCell(field_prefix & "email", thisParty.email)

        MergeUtils.FillCell(field_prefix & "firm", thisParty.firm)
        MergeUtils.FillCell(field_prefix & "firmName", thisParty.firm)
    End Sub

    ''' <summary>Creates a list of party names</summary>
    ''' <param name="parties">Arraylist of Party records we will loop through</param>
    ''' <returns>String of all party names</returns>
    ''' <remarks>This can be used for line lists and children lists</remarks>
    Private Function MakeNameList(ByRef parties As ArrayList) As String
        ' Builds the names one at a time and adds a separator before every name except the first,
        ' so there is no leading or trailing ", ".
        Dim local_stringbuilder As New System.Text.StringBuilder

        ' The loop variable is typed Child, so every item in the list must be a Child for the
        ' conversion in each iteration to succeed.
        For Each childItem As BranoBexDB.Divorce.Common.Child In parties
            If local_stringbuilder.Length > 0 Then local_stringbuilder.Append(", ")
            local_stringbuilder.Append(childItem.fullName)
        Next

        ' An empty list returns an empty string; a single child returns just that child's full
        ' name.
        Return local_stringbuilder.ToString

    End Function
    ''' <summary>Helper method for multiple fields</summary>
    ''' <param name="field_name">Field prefix we build on</param>
    ''' <param name="stringData">String value to fill the fields with</param>
    ''' <remarks>Native merge really sucks</remarks>
    Private Sub DoField(ByVal field_name As String, ByVal stringData As String)
        'first one,  no number
        MergeUtils.FillField(field_name, stringData)

        ' After the base name, copy 1 is always filled. Copies 2 through 20 are filled in order
        ' until the first number missing from documentFields. With CFullName1, CFullName2 and
        ' CFullName4 present, copies 1 and 2 are filled, the loop stops at 3, and copy 4 is left
        ' untouched.
        For i As Integer = 1 To 20
            ' And does not short-circuit, so ContainsKey also runs when i is 1, but its result
            ' cannot stop the loop there. Templates must number copies without gaps for all of
            ' them to be filled, and never beyond 20.
            If i > 1 And Not MergeUtils.documentFields.ContainsKey(field_name & i) Then Exit For
            MergeUtils.FillField(field_name & i, stringData)
        Next
    End Sub
    ''' <summary>Helper method for multiple fields</summary>
    ''' <param name="field_name">Field prefix we build on</param>
    ''' <param name="selected_index">Integer we use to select a drop-down option</param>
    ''' <remarks>Native merge really sucks</remarks>
    Private Sub DoDropDown(ByVal field_name As String, ByVal selected_index As Integer)
        'first one,  no number
        MergeUtils.FillDropdown(field_name, selected_index)

        ' Same numbering rule as DoField: base name, then copy 1 always, then 2 to 20 until the
        ' first missing number, with the same option index selected in each.
        For i As Integer = 1 To 20
            If i > 1 And Not MergeUtils.documentFields.ContainsKey(field_name & i) Then Exit For
            MergeUtils.FillDropdown(field_name & i, selected_index)
        Next
    End Sub

    ''' <summary>Helper method for multiple fields</summary>
    ''' <param name="field_name">Field prefix we build on</param>
    ''' <param name="checkState">Boolean value which sets the check box checked or not</param>
    ''' <remarks>Native merge really sucks</remarks>
    Private Sub DoCheckbox(ByVal field_name As String, ByVal checkState As Boolean)
        'first one,  no number
        MergeUtils.FillCheckbox(field_name, checkState)

        ' Same numbering rule as DoField, applied to check boxes, so a numbered check box is only
        ' set when every lower copy number also exists.
        For i As Integer = 1 To 20
            If i > 1 And Not MergeUtils.documentFields.ContainsKey(field_name & i) Then Exit For
            MergeUtils.FillCheckbox(field_name & i, checkState)
        Next
    End Sub
End Module
