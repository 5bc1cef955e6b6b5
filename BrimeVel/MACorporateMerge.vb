' Merges one corporation case into the open template through MergeUtils: MergeDocument fills a
' word-processing document and MergeSpreadsheet fills named spreadsheet cells. Both fetch the
' case's parties, sort them into one list per role plus a separate applicant list, and fetch the
' corporation. They then write each party under a role prefix with a running number, and write the
' corporation under the prefix "COR". The document path first runs the repeating mail-merge
' regions and then fills single fields through DoField, which also fills numbered copies of each
' field. Both run on a BackgroundWorker, check for cancellation before each party, and report a
' percentage as they go.
Imports System.Text
Imports System.ComponentModel
Imports BranoBexDB

Module MACorporateMerge

    ''' <summary>
    ''' Runs on the worker thread and needs MergeUtils.docObject to hold the open document.
    ''' Repeating regions are filled before any single field. If cancellation is seen partway
    ''' through, e.Cancel is set and the sub returns, leaving the fields written up to that point in
    ''' place.
    ''' </summary>
    Friend Sub MergeDocument(ByRef theCase As TLCase,
                         ByRef myBackgroundWorker As System.ComponentModel.BackgroundWorker,
                         ByVal e As System.ComponentModel.DoWorkEventArgs)
        'create objects
        Dim stopWatch As New Stopwatch
        ' Resets the progress display before the data is fetched, so a slow fetch shows 0 rather
        ' than the last run's value.
        myBackgroundWorker.ReportProgress(0)
        'arraylists
        Dim thePresidents As New ArrayList
        Dim theTreasurers As New ArrayList
        Dim theSecretaries As New ArrayList
        Dim theCEOs As New ArrayList
        Dim theCFOs As New ArrayList
        Dim theDirectors As New ArrayList
        Dim theAgents As New ArrayList
        Dim theApplicants As New ArrayList

        ' The New instances on this line and the next are replaced by the results of the two fetch
        ' calls below.
        Dim theParties As New ArrayList
        Dim theCorporation As New Corporate.MA.Corporation

        ' Parties are looked up by the case index, and the corporation by cReference further down.
        ' theParties.Count is the denominator for progress in every role loop.
        theParties = Corporate.MA.Party.GetParties(theCase.index)
        For Each thisParty As Corporate.MA.Party In theParties
            ' A party whose coType is unmatched still counts in theParties.Count. With 5 parties
            ' and one unmatched, the role loops top out at 4/5*100 = 80, and only the final
            ' ReportProgress(100) reaches 100.
            Select Case thisParty.coType
                Case "President"
                    thePresidents.Add(thisParty)
                Case "Treasurer"
                    theTreasurers.Add(thisParty)
                Case "Secretary"
                    theSecretaries.Add(thisParty)
                Case "CEO"
                    theCEOs.Add(thisParty)
                Case "CFO"
                    theCFOs.Add(thisParty)
                Case "Director"
                    theDirectors.Add(thisParty)
                Case "Registered Agent"
                    theAgents.Add(thisParty)
            End Select
            ' The applicant check sits outside the Select, so a President who is also an applicant
            ' is written twice, once as PR1 and once as AP1.
            If thisParty.isApplicant Then theApplicants.Add(thisParty)
        Next
        'get corporation object, possibly more than one but just get the first one
        theCorporation = Corporate.MA.Corporation.GetCorporation(theCase.cReference)

        'start repeating data
        stopWatch.Start()
        ' Each region runs only if the template contains it, with the role list as its data. An
        ' empty list is still handed to the region when the region exists.
        If MergeUtils.MergeRangeExists("Presidents") Then MergeUtils.docObject.MailMerge.Execute(thePresidents, "Presidents")
        If MergeUtils.MergeRangeExists("Treasurers") Then MergeUtils.docObject.MailMerge.Execute(theTreasurers, "Treasurers")
        If MergeUtils.MergeRangeExists("Secretaries") Then MergeUtils.docObject.MailMerge.Execute(theSecretaries, "Secretaries")
        If MergeUtils.MergeRangeExists("CEOs") Then MergeUtils.docObject.MailMerge.Execute(theCEOs, "CEOs")
        If MergeUtils.MergeRangeExists("CFOs") Then MergeUtils.docObject.MailMerge.Execute(theCFOs, "CFOs")
        If MergeUtils.MergeRangeExists("Directors") Then MergeUtils.docObject.MailMerge.Execute(theDirectors, "Directors")
        If MergeUtils.MergeRangeExists("RegisteredAgents") Then MergeUtils.docObject.MailMerge.Execute(theAgents, "RegisteredAgents")
        If MergeUtils.MergeRangeExists("Applicants") Then MergeUtils.docObject.MailMerge.Execute(theApplicants, "Applicants")

        ' This is the only cancellation check between the region merge and the single-field fill.
        If myBackgroundWorker.CancellationPending = True Then
            e.Cancel = True
            Exit Sub
        End If
        'fill returning parties first
        DoField("CaseName", theCase.caseName)
        ' "d" is the short-date pattern of the current culture, so the text written depends on the
        ' machine's regional settings.
        DoField("DateCurrent", Date.Today.ToString("d"))
        ' myCount is not reset between role loops, so the percentage climbs across all roles
        ' against the total party count.
        Dim myCount As Integer
        Dim myPercent As Integer
        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")

        ' Numbering restarts at 1 for each role, so the second treasurer gets prefix "TR2" and
        ' fields such as "TR2FullName".
        Dim thisCount As Integer = 1
        For Each thisParty As Corporate.MA.Party In thePresidents
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            myCount += 1
            ' "/" divides as Double, and assigning to an Integer rounds the result. With 3
            ' parties, 1/3*100 = 33.33 gives 33 and 2/3*100 = 66.67 gives 67.
            myPercent = (myCount / theParties.Count) * 100
            myBackgroundWorker.ReportProgress(myPercent)
            FillParty(("PR" & thisCount), thisParty)
            ' The joined list of all presidents is rebuilt and written on every pass with the same
            ' result. If there are no presidents the loop body never runs, so PRNames is never
            ' filled.
            MergeUtils.FillField("PRNames", MakeNameList(thePresidents))
            thisCount += 1
        Next
        ' The counter is reset before each role so every prefix starts at 1.
        thisCount = 1
        For Each thisParty As Corporate.MA.Party In theTreasurers
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            myCount += 1
            myPercent = (myCount / theParties.Count) * 100
            myBackgroundWorker.ReportProgress(myPercent)
            FillParty(("TR" & thisCount), thisParty)
            MergeUtils.FillField("TRNames", MakeNameList(theTreasurers))
            thisCount += 1
        Next
        thisCount = 1
        For Each thisParty As Corporate.MA.Party In theSecretaries
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            myCount += 1
            myPercent = (myCount / theParties.Count) * 100
            myBackgroundWorker.ReportProgress(myPercent)
            FillParty(("SE" & thisCount), thisParty)
            MergeUtils.FillField("SENames", MakeNameList(theSecretaries))
            thisCount += 1
        Next
        thisCount = 1
        For Each thisParty As Corporate.MA.Party In theCEOs
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            myCount += 1
            myPercent = (myCount / theParties.Count) * 100
            myBackgroundWorker.ReportProgress(myPercent)
            FillParty(("CE" & thisCount), thisParty)
            MergeUtils.FillField("CENames", MakeNameList(theCEOs))
            thisCount += 1
        Next
        thisCount = 1
        For Each thisParty As Corporate.MA.Party In theCFOs
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            myCount += 1
            myPercent = (myCount / theParties.Count) * 100
            myBackgroundWorker.ReportProgress(myPercent)
            FillParty(("CF" & thisCount), thisParty)
            MergeUtils.FillField("CFNames", MakeNameList(theCFOs))
            thisCount += 1
        Next
        thisCount = 1
        For Each thisParty As Corporate.MA.Party In theDirectors
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            myCount += 1
            myPercent = (myCount / theParties.Count) * 100
            myBackgroundWorker.ReportProgress(myPercent)
            FillParty(("DR" & thisCount), thisParty)
            MergeUtils.FillField("DRNames", MakeNameList(theDirectors))
            thisCount += 1
        Next
        thisCount = 1
        For Each thisParty As Corporate.MA.Party In theAgents
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            myCount += 1
            myPercent = (myCount / theParties.Count) * 100
            myBackgroundWorker.ReportProgress(myPercent)
            FillParty(("AG" & thisCount), thisParty)
            MergeUtils.FillField("AGNames", MakeNameList(theAgents))
            thisCount += 1
        Next
        ' Applicants overlap the role lists, so progress restarts at 0 and is measured against the
        ' applicant count alone.
        myCount = 0
        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")
        thisCount = 1
        For Each thisParty As Corporate.MA.Party In theApplicants
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            myCount += 1
            ' theApplicants.Count is at least 1 inside this loop, so the division cannot be by
            ' zero.
            myPercent = (myCount / theApplicants.Count) * 100
            myBackgroundWorker.ReportProgress(myPercent)
            FillParty(("AP" & thisCount), thisParty)
            MergeUtils.FillField("APNames", MakeNameList(theApplicants))
            thisCount += 1
        Next

        'corporation fields
        FillCorporation("COR", theCorporation)

        ' The final report forces 100 whatever percentage the loops reached, including when some
        ' parties fit no role.
        myBackgroundWorker.ReportProgress(100)
        stopWatch.Stop()
        Dim elapsedTime As TimeSpan = stopWatch.Elapsed
    End Sub

    ''' <summary>
    ''' Follows the same grouping and order as MergeDocument but writes named cells through
    ''' MergeUtils.FillCell. It runs no repeating regions and fills no numbered copies, because it
    ''' never calls DoField.
    ''' </summary>
    Friend Sub MergeSpreadsheet(ByRef theCase As TLCase,
                         ByRef myBackgroundWorker As System.ComponentModel.BackgroundWorker,
                         ByVal e As System.ComponentModel.DoWorkEventArgs)
        'create objects
        Dim stopWatch As New Stopwatch
        myBackgroundWorker.ReportProgress(0)
        'arraylists
        Dim thePresidents As New ArrayList
        Dim theTreasurers As New ArrayList
        Dim theSecretaries As New ArrayList
        Dim theCEOs As New ArrayList
        Dim theCFOs As New ArrayList
        Dim theDirectors As New ArrayList
        Dim theAgents As New ArrayList
        Dim theApplicants As New ArrayList

        Dim theParties As New ArrayList
        Dim theCorporation As New Corporate.MA.Corporation

        theParties = Corporate.MA.Party.GetParties(theCase.index)
        For Each thisParty As Corporate.MA.Party In theParties
            Select Case thisParty.coType
                Case "President"
                    thePresidents.Add(thisParty)
                Case "Treasurer"
                    theTreasurers.Add(thisParty)
                Case "Secretary"
                    theSecretaries.Add(thisParty)
                Case "CEO"
                    theCEOs.Add(thisParty)
                Case "CFO"
                    theCFOs.Add(thisParty)
                Case "Director"
                    theDirectors.Add(thisParty)
                Case "Registered Agent"
                    theAgents.Add(thisParty)
            End Select
            If thisParty.isApplicant Then theApplicants.Add(thisParty)
        Next
        'get corporation object, possibly more than one but just get the first one
        theCorporation = Corporate.MA.Corporation.GetCorporation(theCase.cReference)

        'fill returning parties first
        stopWatch.Start()

        ' Unlike MergeDocument, the first cancellation check comes after the stopwatch starts and
        ' before any cell is written.
        If myBackgroundWorker.CancellationPending = True Then
            e.Cancel = True
            Exit Sub
        End If
        ' Cell names mirror the document field names, so one naming scheme serves both kinds of
        ' template.
        MergeUtils.FillCell("CaseName", theCase.caseName)
        MergeUtils.FillCell("DateCurrent", Date.Today.ToString("d"))
        Dim myCount As Integer
        Dim myPercent As Integer
        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")

        ' Prefixes and numbering match MergeDocument, so "PR1FullName" names the first president
        ' in either kind of template.
        Dim thisCount As Integer = 1
        For Each thisParty As Corporate.MA.Party In thePresidents
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            myCount += 1
            ' Same rounding as in MergeDocument: myCount accumulates over every role and is
            ' divided by all parties.
            myPercent = (myCount / theParties.Count) * 100
            myBackgroundWorker.ReportProgress(myPercent)
            FillPartyExcel(("PR" & thisCount), thisParty)
            MergeUtils.FillCell("PRNames", MakeNameList(thePresidents))
            thisCount += 1
        Next
        thisCount = 1
        For Each thisParty As Corporate.MA.Party In theTreasurers
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            myCount += 1
            myPercent = (myCount / theParties.Count) * 100
            myBackgroundWorker.ReportProgress(myPercent)
            FillPartyExcel(("TR" & thisCount), thisParty)
            MergeUtils.FillCell("TRNames", MakeNameList(theTreasurers))
            thisCount += 1
        Next
        thisCount = 1
        For Each thisParty As Corporate.MA.Party In theSecretaries
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            myCount += 1
            myPercent = (myCount / theParties.Count) * 100
            myBackgroundWorker.ReportProgress(myPercent)
            FillPartyExcel(("SE" & thisCount), thisParty)
            MergeUtils.FillCell("SENames", MakeNameList(theSecretaries))
            thisCount += 1
        Next
        thisCount = 1
        For Each thisParty As Corporate.MA.Party In theCEOs
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            myCount += 1
            myPercent = (myCount / theParties.Count) * 100
            myBackgroundWorker.ReportProgress(myPercent)
            FillPartyExcel(("CE" & thisCount), thisParty)
            MergeUtils.FillCell("CENames", MakeNameList(theCEOs))
            thisCount += 1
        Next
        thisCount = 1
        For Each thisParty As Corporate.MA.Party In theCFOs
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            myCount += 1
            myPercent = (myCount / theParties.Count) * 100
            myBackgroundWorker.ReportProgress(myPercent)
            FillPartyExcel(("CF" & thisCount), thisParty)
            MergeUtils.FillCell("CFNames", MakeNameList(theCFOs))
            thisCount += 1
        Next
        thisCount = 1
        For Each thisParty As Corporate.MA.Party In theDirectors
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            myCount += 1
            myPercent = (myCount / theParties.Count) * 100
            myBackgroundWorker.ReportProgress(myPercent)
            FillPartyExcel(("DR" & thisCount), thisParty)
            MergeUtils.FillCell("DRNames", MakeNameList(theDirectors))
            thisCount += 1
        Next
        thisCount = 1
        For Each thisParty As Corporate.MA.Party In theAgents
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            myCount += 1
            myPercent = (myCount / theParties.Count) * 100
            myBackgroundWorker.ReportProgress(myPercent)
            FillPartyExcel(("AG" & thisCount), thisParty)
            MergeUtils.FillCell("AGNames", MakeNameList(theAgents))
            thisCount += 1
        Next
        ' Progress restarts at 0 against the applicant count, as in MergeDocument.
        myCount = 0
        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")
        thisCount = 1
        For Each thisParty As Corporate.MA.Party In theApplicants
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            myCount += 1
            myPercent = (myCount / theApplicants.Count) * 100
            myBackgroundWorker.ReportProgress(myPercent)
            FillPartyExcel(("AP" & thisCount), thisParty)
            MergeUtils.FillCell("APNames", MakeNameList(theApplicants))
            thisCount += 1
        Next

        'corporation fields
        FillCorporationExcel("COR", theCorporation)

        ' Forces 100 at the end regardless of the loop percentages.
        myBackgroundWorker.ReportProgress(100)
        stopWatch.Stop()
        Dim elapsedTime As TimeSpan = stopWatch.Elapsed
    End Sub

    ''' <summary>
    ''' Writes one party's data under field names built as prefix plus suffix, for example "PR1"
    ''' &amp; "Address1" gives "PR1Address1". Several suffixes carry the same value so a template
    ''' can use any of those names. Every write goes through DoField, so numbered copies such as
    ''' "PR1Address11" are filled too.
    ''' </summary>
    Private Sub FillParty(ByVal field_prefix As String, ByRef thisParty As Corporate.MA.Party)
        'fill in address blocks
        DoField(field_prefix & "FullName", thisParty.fullName)
        ' NameFML receives fullName unchanged; no reordering of name parts happens here.
        DoField(field_prefix & "NameFML", thisParty.fullName)
        DoField(field_prefix & "TermExpire", thisParty.termExpirationDate)

        DoField(field_prefix & "Address1", thisParty.address1)
        DoField(field_prefix & "Address2", thisParty.address2)
        DoField(field_prefix & "City", thisParty.city)
        DoField(field_prefix & "State", thisParty.state)
        DoField(field_prefix & "StateFull", thisParty.stateFull)
        DoField(field_prefix & "Zip", thisParty.zip)
        DoField(field_prefix & "County", thisParty.county)

        ' Here the "AddressString" suffix carries StreetAddress, while "FullStAddr" and
        ' "AddressStringLong" carry the party's AddressString property.
        DoField(field_prefix & "AddressString", thisParty.StreetAddress)
        DoField(field_prefix & "CityStateZ", thisParty.CityStateZip)

        ' "StAddr", "FullStAddr" and "BlkAddr" are filled only by this document path;
        ' FillPartyExcel writes no cells with these suffixes.
        DoField(field_prefix & "StAddr", thisParty.StreetAddress)
        DoField(field_prefix & "FullStAddr", thisParty.AddressString)
        DoField(field_prefix & "BlkAddr", thisParty.AddressBlock)

        DoField(field_prefix & "AddressStrin", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStri", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStr", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStringLong", thisParty.AddressString)

        DoField(field_prefix & "AddressBlock", thisParty.AddressBlock)

        ' The PO fields follow the same layout as the street fields above, drawn from the party's
        ' PO properties.
        DoField(field_prefix & "POAddress1", thisParty.POaddress1)
        DoField(field_prefix & "POAddress2", thisParty.POaddress2)
        DoField(field_prefix & "POCity", thisParty.POcity)
        DoField(field_prefix & "POState", thisParty.POstate)
        DoField(field_prefix & "POStateFull", thisParty.POstateFull)
        DoField(field_prefix & "POZip", thisParty.POzip)
        DoField(field_prefix & "POCounty", thisParty.POcounty)
        DoField(field_prefix & "POCounty", thisParty.POcounty)

        ' "POStAddr", "POFullStAddr", "POCityStateZ" and "POBlkAddr" exist only in the document
        ' path.
        DoField(field_prefix & "POStAddr", thisParty.POStreetAddress)
        DoField(field_prefix & "POFullStAddr", thisParty.POAddressString)
        DoField(field_prefix & "POCityStateZ", thisParty.POCityStateZip)

        DoField(field_prefix & "POBlkAddr", thisParty.POAddressBlock)

        ' As with the street address, "POAddressString" carries POStreetAddress and
        ' "POAddressStringLong" carries POAddressString.
        DoField(field_prefix & "POAddressString", thisParty.POStreetAddress)
        DoField(field_prefix & "POAddressStrin", thisParty.POStreetAddress)
        DoField(field_prefix & "POAddressStri", thisParty.POStreetAddress)
        DoField(field_prefix & "POAddressStr", thisParty.POStreetAddress)
        DoField(field_prefix & "POAddressStringLong", thisParty.POAddressString)
        DoField(field_prefix & "POAddressBlock", thisParty.POAddressBlock)

    End Sub
    ''' <summary>
    ''' The cell counterpart of FillParty. It writes the same values through FillCell, but has no
    ''' StAddr, FullStAddr, BlkAddr or CityStateZ suffixes, nor their PO forms. A spreadsheet using
    ''' those names gets nothing for them.
    ''' </summary>
    Private Sub FillPartyExcel(ByVal field_prefix As String, ByRef thisParty As Corporate.MA.Party)
        'fill in address blocks
        MergeUtils.FillCell(field_prefix & "FullName", thisParty.fullName)
        MergeUtils.FillCell(field_prefix & "NameFML", thisParty.fullName)
        MergeUtils.FillCell(field_prefix & "TermExpire", thisParty.termExpirationDate)

        MergeUtils.FillCell(field_prefix & "Address1", thisParty.address1)
        MergeUtils.FillCell(field_prefix & "Address2", thisParty.address2)
        MergeUtils.FillCell(field_prefix & "City", thisParty.city)
        MergeUtils.FillCell(field_prefix & "State", thisParty.state)
        MergeUtils.FillCell(field_prefix & "StateFull", thisParty.stateFull)
        MergeUtils.FillCell(field_prefix & "Zip", thisParty.zip)
        MergeUtils.FillCell(field_prefix & "County", thisParty.county)

        MergeUtils.FillCell(field_prefix & "AddressString", thisParty.StreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStrin", thisParty.StreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStri", thisParty.StreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStr", thisParty.StreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStringLong", thisParty.AddressString)

        MergeUtils.FillCell(field_prefix & "AddressBlock", thisParty.AddressBlock)

        MergeUtils.FillCell(field_prefix & "POAddress1", thisParty.POaddress1)
        MergeUtils.FillCell(field_prefix & "POAddress2", thisParty.POaddress2)
        MergeUtils.FillCell(field_prefix & "POCity", thisParty.POcity)
        MergeUtils.FillCell(field_prefix & "POState", thisParty.POstate)
        MergeUtils.FillCell(field_prefix & "POStateFull", thisParty.POstateFull)
        MergeUtils.FillCell(field_prefix & "POZip", thisParty.POzip)
        MergeUtils.FillCell(field_prefix & "POCounty", thisParty.POcounty)
        MergeUtils.FillCell(field_prefix & "POCounty", thisParty.POcounty)

        MergeUtils.FillCell(field_prefix & "POAddressString", thisParty.POStreetAddress)
        MergeUtils.FillCell(field_prefix & "POAddressStrin", thisParty.POStreetAddress)
        MergeUtils.FillCell(field_prefix & "POAddressStri", thisParty.POStreetAddress)
        MergeUtils.FillCell(field_prefix & "POAddressStr", thisParty.POStreetAddress)
        MergeUtils.FillCell(field_prefix & "POAddressStringLong", thisParty.POAddressString)

        MergeUtils.FillCell(field_prefix & "POAddressBlock", thisParty.POAddressBlock)

    End Sub
    ''' <summary>
    ''' Writes the corporation under prefix "COR", so fields are named like "CORName". Contact data
    ''' adds a further "C", as in "CORCName" and "CORCAddress1".
    ''' </summary>
    Private Sub FillCorporation(ByVal field_prefix As String, ByRef theCorporation As Corporate.MA.Corporation)
        DoField(field_prefix & "Name", theCorporation.corporateName)
        DoField(field_prefix & "Jurisdiction", theCorporation.jurisdiction)
        DoField(field_prefix & "FederalID", theCorporation.federalID)
        DoField(field_prefix & "Description", theCorporation.description)
        ' The publicly-traded flag goes to a checkbox through FillCheckbox rather than DoField, so
        ' no numbered copies of "CORchkPublic" are filled.
        MergeUtils.FillCheckbox(field_prefix & "chkPublic", theCorporation.publiclyTraded)
        ' Stock counts are passed where DoField expects a String, so the value written is their
        ' text form.
        DoField(field_prefix & "CommonAuth", theCorporation.commonStockAuthorized)
        DoField(field_prefix & "CommonIssued", theCorporation.commonStockIssued)
        DoField(field_prefix & "PreferredAuth", theCorporation.preferredStockAuthorized)
        DoField(field_prefix & "PreferredIssued", theCorporation.preferredStockIssued)

        DoField(field_prefix & "CName", theCorporation.contactName)
        DoField(field_prefix & "CPhone", theCorporation.contactPhone)
        DoField(field_prefix & "CEmail", theCorporation.contactEmail)

        DoField(field_prefix & "Address1", theCorporation.address1)
        DoField(field_prefix & "Address2", theCorporation.address2)
        DoField(field_prefix & "City", theCorporation.city)
        DoField(field_prefix & "State", theCorporation.state)
        DoField(field_prefix & "StateFull", theCorporation.stateFull)
        DoField(field_prefix & "Zip", theCorporation.zip)
        ' CityStateZip here and ContactCityStateZip below are filled only in the document path;
        ' FillCorporationExcel has no "CityStateZ" cells.
        DoField(field_prefix & "CityStateZ", theCorporation.CityStateZip)
        DoField(field_prefix & "County", theCorporation.county)

        DoField(field_prefix & "CAddress1", theCorporation.contactAddress1)
        DoField(field_prefix & "CAddress2", theCorporation.contactAddress2)
        DoField(field_prefix & "CCity", theCorporation.contactCity)
        DoField(field_prefix & "CState", theCorporation.contactState)
        DoField(field_prefix & "CStateFull", theCorporation.contactStateFull)
        DoField(field_prefix & "CZip", theCorporation.contactZip)
        DoField(field_prefix & "CCityStateZ", theCorporation.ContactCityStateZip)
        DoField(field_prefix & "CCounty", theCorporation.contactCounty)

        ' Short suffixes ("AddressString", "StAddr" and the shorter forms) carry StreetAddress,
        ' while "AddressStringLong" and "FullStAddr" below carry AddressString.
        DoField(field_prefix & "AddressString", theCorporation.StreetAddress)

        DoField(field_prefix & "StAddr", theCorporation.StreetAddress)
        DoField(field_prefix & "AddressStrin", theCorporation.StreetAddress)
        DoField(field_prefix & "AddressStri", theCorporation.StreetAddress)
        DoField(field_prefix & "AddressStr", theCorporation.StreetAddress)
        DoField(field_prefix & "CAddressString", theCorporation.ContactStreetAddress)

        DoField(field_prefix & "CStAddr", theCorporation.ContactStreetAddress)
        DoField(field_prefix & "CAddressStrin", theCorporation.ContactStreetAddress)
        DoField(field_prefix & "CAddressStri", theCorporation.ContactStreetAddress)
        DoField(field_prefix & "CAddressStr", theCorporation.ContactStreetAddress)

        DoField(field_prefix & "AddressStringLong", theCorporation.AddressString)
        DoField(field_prefix & "FullStAddr", theCorporation.AddressString)

        DoField(field_prefix & "CAddressStringLong", theCorporation.ContactAddressString)
        DoField(field_prefix & "CFullStAddr", theCorporation.ContactAddressString)

        ' "AddressBlock" and "BlkAddr" carry the same block, as do their contact forms below.
        DoField(field_prefix & "AddressBlock", theCorporation.AddressBlock)
        DoField(field_prefix & "BlkAddr", theCorporation.AddressBlock)

        DoField(field_prefix & "CAddressBlock", theCorporation.ContactAddressBlock)
        DoField(field_prefix & "CBlkAddr", theCorporation.ContactAddressBlock)
    End Sub
    ''' <summary>
    ''' The cell counterpart of FillCorporation. It has no checkbox and no "CityStateZ", "StAddr",
    ''' "FullStAddr" or "BlkAddr" cells, nor their contact forms.
    ''' </summary>
    Private Sub FillCorporationExcel(ByVal field_prefix As String, ByRef theCorporation As Corporate.MA.Corporation)
        MergeUtils.FillCell(field_prefix & "Name", theCorporation.corporateName)
        MergeUtils.FillCell(field_prefix & "Jurisdiction", theCorporation.jurisdiction)
        MergeUtils.FillCell(field_prefix & "FederalID", theCorporation.federalID)
        MergeUtils.FillCell(field_prefix & "Description", theCorporation.description)
        MergeUtils.FillCell(field_prefix & "CommonAuth", theCorporation.commonStockAuthorized)
        MergeUtils.FillCell(field_prefix & "CommonIssued", theCorporation.commonStockIssued)
        MergeUtils.FillCell(field_prefix & "PreferredAuth", theCorporation.preferredStockAuthorized)
        MergeUtils.FillCell(field_prefix & "PreferredIssued", theCorporation.preferredStockIssued)

        MergeUtils.FillCell(field_prefix & "CName", theCorporation.contactName)
        MergeUtils.FillCell(field_prefix & "CPhone", theCorporation.contactPhone)
        MergeUtils.FillCell(field_prefix & "CEmail", theCorporation.contactEmail)

        MergeUtils.FillCell(field_prefix & "Address1", theCorporation.address1)
        MergeUtils.FillCell(field_prefix & "Address2", theCorporation.address2)
        MergeUtils.FillCell(field_prefix & "City", theCorporation.city)
        MergeUtils.FillCell(field_prefix & "State", theCorporation.state)
        MergeUtils.FillCell(field_prefix & "StateFull", theCorporation.stateFull)
        MergeUtils.FillCell(field_prefix & "Zip", theCorporation.zip)
        MergeUtils.FillCell(field_prefix & "County", theCorporation.county)

        MergeUtils.FillCell(field_prefix & "CAddress1", theCorporation.contactAddress1)
        MergeUtils.FillCell(field_prefix & "CAddress2", theCorporation.contactAddress2)
        MergeUtils.FillCell(field_prefix & "CCity", theCorporation.contactCity)
        MergeUtils.FillCell(field_prefix & "CState", theCorporation.contactState)
        MergeUtils.FillCell(field_prefix & "CStateFull", theCorporation.contactStateFull)
        MergeUtils.FillCell(field_prefix & "CZip", theCorporation.contactZip)
        MergeUtils.FillCell(field_prefix & "CCounty", theCorporation.contactCounty)

        ' The suffix-to-property mapping matches FillCorporation: short address names get
        ' StreetAddress, and "AddressStringLong" gets AddressString.
        MergeUtils.FillCell(field_prefix & "AddressString", theCorporation.StreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStrin", theCorporation.StreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStri", theCorporation.StreetAddress)
        MergeUtils.FillCell(field_prefix & "AddressStr", theCorporation.StreetAddress)
        MergeUtils.FillCell(field_prefix & "CAddressString", theCorporation.ContactStreetAddress)
        MergeUtils.FillCell(field_prefix & "CAddressStrin", theCorporation.ContactStreetAddress)
        MergeUtils.FillCell(field_prefix & "CAddressStri", theCorporation.ContactStreetAddress)
        MergeUtils.FillCell(field_prefix & "CAddressStr", theCorporation.ContactStreetAddress)

        MergeUtils.FillCell(field_prefix & "AddressStringLong", theCorporation.AddressString)
        MergeUtils.FillCell(field_prefix & "CAddressStringLong", theCorporation.ContactAddressString)

        MergeUtils.FillCell(field_prefix & "AddressBlock", theCorporation.AddressBlock)
        MergeUtils.FillCell(field_prefix & "CAddressBlock", theCorporation.ContactAddressBlock)
    End Sub
    ''' <summary>
    ''' Joins the fullName of every party with ", ", for example two parties named "A B" and "C D"
    ''' give "A B, C D". An empty list gives an empty string. Each element is cast to Party by the
    ''' typed For Each, so a non-Party element raises InvalidCastException. The list is only read.
    ''' </summary>
    Private Function MakeNameList(ByRef parties As ArrayList) As String
        Dim sb As New System.Text.StringBuilder
        For Each party As Corporate.MA.Party In parties
            ' The separator goes before every name except the first, so there is no leading or
            ' trailing comma.
            If sb.Length > 0 Then sb.Append(", ")
            sb.Append(party.fullName)
        Next
        Return sb.ToString
    End Function
    ''' <summary>
    ''' Fills the plain field name, then numbered copies from 1 up to at most 20. Copy 1 is always
    ''' written. From 2 upward it stops at the first number the document lacks, so with fields X,
    ''' X1, X2 and X4 present, X4 is left untouched.
    ''' </summary>
    Private Sub DoField(ByVal field_name As String, ByVal stringData As String)
        MergeUtils.FillField(field_name, stringData)
        For field_count As Integer = 1 To 20
            ' And evaluates both sides, so ContainsKey also runs when field_count is 1, but only
            ' its result from 2 upward affects the branch.
            If field_count > 1 And (Not MergeUtils.documentFields.ContainsKey(field_name & field_count)) Then
                Exit For
            Else
                ' Copy 1 reaches here without a ContainsKey check; what happens when the document
                ' lacks that name is decided by MergeUtils.FillField.
                MergeUtils.FillField(field_name & field_count, stringData)
            End If
        Next
    End Sub

End Module
