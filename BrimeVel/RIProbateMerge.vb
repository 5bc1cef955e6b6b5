' Fills a probate template from one case's party records. The target is either a word-processing
' document, filled through GemBox.Document fields and repeating mail-merge ranges, or a workbook,
' filled through named cells. MergeDocument and MergeSpreadsheet load every person on the case and
' put each one into groups by position code, by party type and by whether their attorney belongs
' to the firm. They then write case, firm and date values, followed by each group's numbered
' parties. FillParty and FillAttorney, or their Excel twins, expand one person into dozens of
' prefixed field names, and DoField repeats each value into numbered copies of a field. Both
' merges run on a BackgroundWorker, report percentage progress per party and stop early on a
' cancellation request by setting e.Cancel.
Imports GemBox.Spreadsheet
Imports GemBox.Document
Imports System.Globalization
Imports System.ComponentModel
Imports System.Text
Imports BranoBexDB.Probate.Common
Imports BranoBexDB
Module RIProbateMerge

    ''' <summary>
    ''' Merges into the document held by docObject, in a fixed order: repeating ranges first, then
    ''' case, firm and date fields, then the four single-person prefixes, then each party list.
    ''' Progress for the first nine lists is measured against the total party count. The last five
    ''' lists each restart at zero and are measured against their own size.
    ''' </summary>
    Friend Sub MergeDocument(ByRef theCase As TLCase, ByRef myBackgroundWorker As BackgroundWorker, ByVal e As DoWorkEventArgs)

        Dim sw As New System.Diagnostics.Stopwatch()
        ' Resets the progress shown to the caller to zero before any party data is read.
        myBackgroundWorker.ReportProgress(0)

        ' Each ArrayList collects Person objects for one group. A person can land in several
        ' groups, because position, type and attorney firm are tested independently during
        ' sorting.
        Dim petitioners As New ArrayList
        Dim respondents As New ArrayList
        ' deceased, dad, mom and spouse start as freshly constructed Person objects, so FillParty
        ' still has an object to read when the case has no such party. If several parties share
        ' one of these types, the last one in PartyList wins.
        Dim deceased As New BranoBexDB.Probate.Common.Person
        Dim adminParties As New ArrayList
        Dim executorParties As New ArrayList
        Dim beneParties As New ArrayList
        Dim nomineeParties As New ArrayList
        Dim testateHeirParties As New ArrayList
        Dim intestateHeirParties As New ArrayList
        Dim heirParties As New ArrayList
        Dim wardParties As New ArrayList
        Dim guardianParties As New ArrayList
        Dim conservatorparties As New ArrayList
        Dim myClients As New ArrayList
        Dim notMyClients As New ArrayList
        Dim dad As New Probate.Common.Person, mom As New Probate.Common.Person, spouse As New Probate.Common.Person
        Dim PartyList As New ArrayList
        ' stepper counts processed parties for progress. It is not reset across the first nine
        ' party loops, so their percentages climb together against the total party count.
        Dim stepper As Integer

        ' All parties of the case come back in one list, and its Count is the denominator for the
        ' first block of progress reports.
        PartyList = Probate.Common.Person.GetPeople(theCase.index)

        ' sort Parties out by type
        For Each p As BranoBexDB.Probate.Common.Person In PartyList
            ' Position codes P, R and N route a person into petitioners, respondents or nominees.
            ' Any other code leaves the person out of all three.
            Select Case p.pPosition
                Case "P"
                    petitioners.Add(p)
                Case "R"
                    respondents.Add(p)
                Case "N"
                    nomineeParties.Add(p)
            End Select

            ' Type is matched against these exact strings. A type matching no Case leaves the
            ' person only in whatever position or client lists apply.
            Select Case p.pType
                Case "Decedent"
                    deceased = p
                Case "Administrator"
                    adminParties.Add(p)
                Case "Executor"
                    executorParties.Add(p)
                Case "Heir"
                    heirParties.Add(p)
                Case "Beneficiary"
                    beneParties.Add(p)
                ' Testate and intestate heirs go into their own list and also into heirParties, so
                ' one person is written under both the TH or IH prefix and the HR prefix.
                Case "Testate Heir"
                    testateHeirParties.Add(p)
                    heirParties.Add(p)
                Case "Intestate Heir"
                    intestateHeirParties.Add(p)
                    heirParties.Add(p)
                Case "Ward"
                    wardParties.Add(p)
                Case "Guardian"
                    guardianParties.Add(p)
                Case "Conservator"
                    conservatorparties.Add(p)
                Case "Father"
                    dad = p
                Case "Mother"
                    mom = p
                Case "Spouse"
                    spouse = p
            End Select

            ' The attorney is looked up by the party's aRef. When its id converts to False, such
            ' as zero, the party goes into neither client list.
            Dim att As BranoBexDB.Probate.Common.Attorney = BranoBexDB.Probate.Common.Attorney.GetAttorney(p.aRef)
            If att.id Then
                ' Firm membership is decided by the attorney's bboNum, which splits represented
                ' parties into myClients and notMyClients.
                If BranoBexDB.Attorney.IsAttorneyInMyFirm(att.bboNum) Then
                    myClients.Add(p)
                Else
                    notMyClients.Add(p)
                End If
            End If

        Next

        ' Timing starts after sorting, so the elapsed time covers only the writing steps.
        sw.Start()

        ' Each repeating range is merged only when the template contains a range with that name.
        ' The GemBox mail merge repeats the named range for each Person in the list passed with
        ' it, and an empty list is still passed when the range exists.
        If MergeRangeExists("Petitioners") Then
            docObject.MailMerge.Execute(petitioners, "Petitioners")

        End If

        If MergeRangeExists("Respondents") Then
            docObject.MailMerge.Execute(respondents, "Respondents")

        End If

        If MergeRangeExists("Administrators") Then
            docObject.MailMerge.Execute(adminParties, "Administrators")

        End If

        If MergeRangeExists("Beneficiaries") Then
            docObject.MailMerge.Execute(beneParties, "Beneficiaries")

        End If

        If MergeRangeExists("Executors") Then
            docObject.MailMerge.Execute(executorParties, "Executors")

        End If

        If MergeRangeExists("Nominees") Then
            docObject.MailMerge.Execute(nomineeParties, "Nominees")

        End If

        If (MergeRangeExists("TestateHeirs")) Then
            docObject.MailMerge.Execute(testateHeirParties, "TestateHeirs")

        End If

        If (MergeRangeExists("IntestateHeirs")) Then
            docObject.MailMerge.Execute(intestateHeirParties, "IntestateHeirs")

        End If

        ' The Heirs range receives heirParties, which already holds every testate and intestate
        ' heir besides plain heirs.
        If MergeRangeExists("Heirs") Then
            docObject.MailMerge.Execute(heirParties, "Heirs")

        End If

        If MergeRangeExists("Wards") Then
            docObject.MailMerge.Execute(wardParties, "Wards")

        End If

        If MergeRangeExists("Guardians") Then
            docObject.MailMerge.Execute(guardianParties, "Guardians")

        End If

        If MergeRangeExists("Conservators") Then
            docObject.MailMerge.Execute(conservatorparties, "Conservators")

        End If

        ' The MyClients and NotMyClients ranges use the firm split made during sorting rather than
        ' a party type.
        If MergeRangeExists("MyClients") Then
            docObject.MailMerge.Execute(myClients, "MyClients")

        End If

        If MergeRangeExists("NotMyClients") Then
            docObject.MailMerge.Execute(notMyClients, "NotMyClients")

        End If

        ' This is the only cancellation check before the scalar fields. The range merges above run
        ' to completion even if cancellation was requested during them.
        If (myBackgroundWorker.CancellationPending = True) Then
            e.Cancel = True
            Exit Sub
        End If

        ' case 
        DoField("CaseDocket", theCase.docketNo)
        ' Like CaseDocket, each case value goes through DoField, which writes the bare name and
        ' then numbered copies such as CaseDocket1 and CaseDocket2 while they exist in
        ' documentFields.
        DoField("CaseDivision", theCase.division)
        DoField("CaseCounty", theCase.county)
        DoField("CaseEstateValue", theCase.custom4)
        ' The firm tax ID is written under both CaseFirmTaxID and FirmTaxID, so a template using
        ' either name is filled.
        DoField("CaseFirmTaxID", FirmInfo.GetFirm().taxID)

        ' firm 
        DoField("FirmTaxID", FirmInfo.GetFirm().taxID)

        ' dates
        FillField("DateCurrent", Date.Today.ToString("d"))
        ' Date parts use FillField rather than DoField, so numbered copies such as DateYear1 are
        ' not filled. The month name follows the current culture, and "yy" keeps the last two
        ' digits of the year, e.g. a year ending in 07 gives 07.
        FillField("DateNum", GetDayOrdinal(Date.Today.Day))
        FillField("DateMonth", CultureInfo.CurrentCulture.DateTimeFormat.GetMonthName(Date.Today.Month))
        FillField("DateYear", CStr(Date.Today.Year))
        FillField("TwoDigitYear", Date.Today.ToString("yy"))

        ' The status text reaches the worker's ProgressChanged handler together with a zero
        ' percentage.
        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")

        ' These four prefixes carry no index, unlike the list prefixes below. DE, BF, BM and SP
        ' take the decedent, father, mother and spouse picked during sorting.
        FillParty("DE", deceased)
        FillParty("BF", dad)
        FillParty("BM", mom)
        FillParty("SP", spouse)

        ' beneCount numbers the parties of the current list from 1, forming prefixes such as AD1
        ' and AD2. It is reset to 1 before each list.
        Dim beneCount = 1
        For Each bene As Probate.Common.Person In adminParties
            ' Cancellation is checked once per party, before that party is filled, so a cancelled
            ' run leaves earlier parties and fields already written.
            If (myBackgroundWorker.CancellationPending = True) Then
                e.Cancel = True
                Exit Sub
            Else
                ' Perform a time consuming operation and report progress.
                stepper = stepper + 1
                ' The / operator divides as Double, and CType rounds to the nearest integer with
                ' halves going to even. The 3rd party of 8 gives 37.5, which is reported as 38.
                ' PartyList.Count is at least 1 whenever this loop body runs.
                Dim percentComplete As Integer = CType((stepper / PartyList.Count * 100), Integer)
                myBackgroundWorker.ReportProgress(percentComplete)
            End If

            ' The prefix gains the party's index, so the first administrator fills AD1FullName,
            ' AD1City and so on, and its attorney fills AD1AFullName.
            FillParty("AD" & beneCount, bene)

            beneCount += 1
        Next
        ' After the loop, all administrator names go into one comma-separated field. With no
        ' administrators the field receives an empty string.
        DoField("ADNames", MakeNameList(adminParties))

        beneCount = 1
        ' stepper keeps counting from the administrator loop, so percentages continue from where
        ' that loop stopped.
        For Each bene As Probate.Common.Person In beneParties
            If (myBackgroundWorker.CancellationPending = True) Then
                e.Cancel = True
                Exit Sub
            Else
                ' Perform a time consuming operation and report progress.
                stepper = stepper + 1
                Dim percentComplete As Integer = CType((stepper / PartyList.Count * 100), Integer)
                myBackgroundWorker.ReportProgress(percentComplete)
            End If

            FillParty("BE" & beneCount, bene)

            beneCount = beneCount + 1
        Next
        DoField("BENames", MakeNameList(beneParties))

        beneCount = 1
        For Each bene As Probate.Common.Person In executorParties
            If (myBackgroundWorker.CancellationPending = True) Then
                e.Cancel = True
                Exit Sub
            Else
                ' Perform a time consuming operation and report progress.
                stepper = stepper + 1
                Dim percentComplete As Integer = CType((stepper / PartyList.Count * 100), Integer)
                myBackgroundWorker.ReportProgress(percentComplete)
            End If

            FillParty("EX" & beneCount, bene)

            beneCount = beneCount + 1
        Next
        DoField("EXNames", MakeNameList(executorParties))

        beneCount = 1
        For Each bene As Probate.Common.Person In nomineeParties
            If (myBackgroundWorker.CancellationPending = True) Then
                e.Cancel = True
                Exit Sub
            Else
                ' Perform a time consuming operation and report progress.
                stepper = stepper + 1
                Dim percentComplete As Integer = CType((stepper / PartyList.Count * 100), Integer)
                myBackgroundWorker.ReportProgress(percentComplete)
            End If

            FillParty("NM" & beneCount, bene)

            beneCount = beneCount + 1
        Next
        DoField("NMNames", MakeNameList(nomineeParties))

        beneCount = 1
        ' Intestate heirs are filled under IH here and again under HR in the heir loop further
        ' down.
        For Each bene As Probate.Common.Person In intestateHeirParties
            If (myBackgroundWorker.CancellationPending = True) Then
                e.Cancel = True
                Exit Sub
            Else
                ' Perform a time consuming operation and report progress.
                stepper = stepper + 1
                Dim percentComplete As Integer = CType((stepper / PartyList.Count * 100), Integer)
                myBackgroundWorker.ReportProgress(percentComplete)
            End If

            FillParty("IH" & beneCount, bene)

            beneCount = beneCount + 1
        Next
        DoField("IHNames", MakeNameList(intestateHeirParties))

        beneCount = 1
        For Each bene As Probate.Common.Person In wardParties
            If (myBackgroundWorker.CancellationPending = True) Then
                e.Cancel = True
                Exit Sub
            Else
                ' Perform a time consuming operation and report progress.
                stepper = stepper + 1
                Dim percentComplete As Integer = CType((stepper / PartyList.Count * 100), Integer)
                myBackgroundWorker.ReportProgress(percentComplete)
            End If

            FillParty("WA" & beneCount, bene)

            beneCount = beneCount + 1
        Next
        DoField("WANames", MakeNameList(wardParties))

        beneCount = 1
        For Each bene As Probate.Common.Person In testateHeirParties
            If (myBackgroundWorker.CancellationPending = True) Then
                e.Cancel = True
                Exit Sub
            Else
                ' Perform a time consuming operation and report progress.
                stepper = stepper + 1
                Dim percentComplete As Integer = CType((stepper / PartyList.Count * 100), Integer)
                myBackgroundWorker.ReportProgress(percentComplete)
            End If

            FillParty("TH" & beneCount, bene)

            beneCount = beneCount + 1
        Next
        DoField("THNames", MakeNameList(testateHeirParties))

        beneCount = 1
        For Each bene As Probate.Common.Person In guardianParties
            If (myBackgroundWorker.CancellationPending = True) Then
                e.Cancel = True
                Exit Sub
            Else
                ' Perform a time consuming operation and report progress.
                stepper = stepper + 1
                Dim percentComplete As Integer = CType((stepper / PartyList.Count * 100), Integer)
                myBackgroundWorker.ReportProgress(percentComplete)
            End If

            FillParty("GU" & beneCount, bene)

            beneCount = beneCount + 1
        Next
        DoField("GUNames", MakeNameList(guardianParties))

        beneCount = 1
        For Each bene As Probate.Common.Person In conservatorparties
            If (myBackgroundWorker.CancellationPending = True) Then
                e.Cancel = True
                Exit Sub
            Else
                ' Perform a time consuming operation and report progress.
                stepper = stepper + 1
                Dim percentComplete As Integer = CType((stepper / PartyList.Count * 100), Integer)
                myBackgroundWorker.ReportProgress(percentComplete)
            End If

            FillParty("CO" & beneCount, bene)

            beneCount = beneCount + 1
        Next
        DoField("CONames", MakeNameList(conservatorparties))

        ' From here each list restarts progress at zero and divides by its own size, so the
        ' percentage runs up to 100 once per remaining list.
        stepper = 0

        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")
        beneCount = 1
        For Each bene As Probate.Common.Person In heirParties
            If (myBackgroundWorker.CancellationPending = True) Then
                e.Cancel = True
                Exit Sub
            Else
                ' Perform a time consuming operation and report progress.
                stepper = stepper + 1
                ' heirParties.Count is at least 1 inside the loop. With 4 heirs the reports are
                ' 25, 50, 75 and 100.
                Dim percentComplete As Integer = CType((stepper / heirParties.Count * 100), Integer)
                myBackgroundWorker.ReportProgress(percentComplete)
            End If

            ' Heirs are numbered in PartyList order, with plain, testate and intestate heirs
            ' interleaved as they were met during sorting.
            FillParty("HR" & beneCount, bene)

            beneCount = beneCount + 1
        Next

        DoField("HRNames", MakeNameList(heirParties))

        stepper = 0

        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")
        beneCount = 1
        For Each bene As Probate.Common.Person In petitioners
            If (myBackgroundWorker.CancellationPending = True) Then
                e.Cancel = True
                Exit Sub
            Else
                ' Perform a time consuming operation and report progress.
                stepper = stepper + 1
                Dim percentComplete As Integer = CType((stepper / petitioners.Count * 100), Integer)
                myBackgroundWorker.ReportProgress(percentComplete)
            End If

            FillParty("PE" & beneCount, bene)

            beneCount = beneCount + 1
        Next

        DoField("PENames", MakeNameList(petitioners))

        stepper = 0

        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")
        beneCount = 1
        For Each bene As Probate.Common.Person In respondents
            If (myBackgroundWorker.CancellationPending = True) Then
                e.Cancel = True
                Exit Sub
            Else
                ' Perform a time consuming operation and report progress.
                stepper = stepper + 1
                Dim percentComplete As Integer = CType((stepper / respondents.Count * 100), Integer)
                myBackgroundWorker.ReportProgress(percentComplete)
            End If

            ' Respondents use the RE prefix for their numbered fields, while their joined names
            ' below go to PRNames.
            FillParty("RE" & beneCount, bene)

            beneCount = beneCount + 1
        Next

        DoField("PRNames", MakeNameList(respondents))

        stepper = 0

        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")
        beneCount = 1
        For Each bene As Probate.Common.Person In myClients
            If (myBackgroundWorker.CancellationPending = True) Then
                e.Cancel = True
                Exit Sub
            Else
                ' Perform a time consuming operation and report progress.
                stepper = stepper + 1
                Dim percentComplete As Integer = CType((stepper / myClients.Count * 100), Integer)
                myBackgroundWorker.ReportProgress(percentComplete)
            End If


            ' Firm clients use the single-letter prefix C, giving fields such as C1FullName and
            ' attorney fields such as C1AFullName.
            FillParty("C" & beneCount, bene)

            beneCount += 1
        Next

        DoField("CNames", MakeNameList(myClients))

        stepper = 0

        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")

        beneCount = 1
        For Each bene As Probate.Common.Person In notMyClients
            If (myBackgroundWorker.CancellationPending = True) Then
                e.Cancel = True
                Exit Sub
            Else
                ' Perform a time consuming operation and report progress.
                stepper = stepper + 1
                Dim percentComplete As Integer = CType((stepper / notMyClients.Count * 100), Integer)
                myBackgroundWorker.ReportProgress(percentComplete)
            End If


            ' Non-firm clients use NMC, which shares its first two letters with the nominee prefix
            ' NM. The index that follows keeps the names apart, e.g. NM1FullName versus
            ' NMC1FullName.
            FillParty("NMC" & beneCount, bene)

            beneCount = beneCount + 1
        Next
        DoField("NMCNames", MakeNameList(notMyClients))

        ' The final 100 is reported only after every list completes, because a cancelled run exits
        ' earlier.
        myBackgroundWorker.ReportProgress(100)
        sw.Stop()
        Dim ProcessDuration = sw.Elapsed
    End Sub

    ''' <summary>
    ''' Spreadsheet counterpart of MergeDocument. It sorts parties the same way, apart from the
    ''' missing Beneficiary case, and writes values to named cells through FillCell. It
    ''' has no repeating-range merge step.
    ''' </summary>
    Friend Sub MergeSpreadsheet(ByRef theCase As TLCase, ByRef myBackgroundWorker As BackgroundWorker, ByVal e As DoWorkEventArgs)
        Dim sw As New System.Diagnostics.Stopwatch()
        myBackgroundWorker.ReportProgress(0)
        Dim petitioners As New ArrayList
        Dim respondents As New ArrayList
        Dim deceased As New BranoBexDB.Probate.Common.Person
        Dim adminParties As New ArrayList
        Dim executorParties As New ArrayList
        Dim nomineeParties As New ArrayList
        Dim testateHeirParties As New ArrayList
        Dim intestateHeirParties As New ArrayList
        Dim heirParties As New ArrayList
        Dim wardParties As New ArrayList
        Dim guardianParties As New ArrayList
        Dim conservatorparties As New ArrayList
        Dim myClients As New ArrayList
        Dim notMyClients As New ArrayList
        Dim dad As New Probate.Common.Person, mom As New Probate.Common.Person, spouse As New Probate.Common.Person
        Dim PartyList As New ArrayList
        Dim stepper As Integer

        ' Loading and sorting match MergeDocument, so the same groups and the same last-one-wins
        ' rule for the four single persons apply.
        PartyList = Probate.Common.Person.GetPeople(theCase.index)

        ' sort Parties out by type
        For Each p As BranoBexDB.Probate.Common.Person In PartyList
            Select Case p.pPosition
                Case "P"
                    petitioners.Add(p)
                Case "R"
                    respondents.Add(p)
                Case "N"
                    nomineeParties.Add(p)
            End Select

            ' Unlike MergeDocument, there is no "Beneficiary" case here, so no BE fields are
            ' written in the spreadsheet path.
            Select Case p.pType
                Case "Heir"
                    heirParties.Add(p)
                Case "Decedent"
                    deceased = p
                Case "Administrator"
                    adminParties.Add(p)
                Case "Executor"
                    executorParties.Add(p)
                Case "Testate Heir"
                    testateHeirParties.Add(p)
                    heirParties.Add(p)
                Case "Intestate Heir"
                    intestateHeirParties.Add(p)
                    heirParties.Add(p)
                Case "Ward"
                    wardParties.Add(p)
                Case "Guardian"
                    guardianParties.Add(p)
                Case "Conservator"
                    conservatorparties.Add(p)
                Case "Father"
                    dad = p
                Case "Mother"
                    mom = p
                Case "Spouse"
                    spouse = p
            End Select

            ' Firm membership again decides the client groups, and parties whose attorney id
            ' converts to False join neither.
            Dim att As BranoBexDB.Probate.Common.Attorney = BranoBexDB.Probate.Common.Attorney.GetAttorney(p.aRef)
            If att.id Then
                If BranoBexDB.Attorney.IsAttorneyInMyFirm(att.bboNum) Then
                    myClients.Add(p)
                Else
                    notMyClients.Add(p)
                End If
            End If

        Next

        ' No range merge follows, so the cancellation check below comes right after sorting.
        sw.Start()

        If (myBackgroundWorker.CancellationPending = True) Then
            e.Cancel = True
            Exit Sub
        End If

        ' case 
        FillCell("CaseDocket", theCase.docketNo)
        ' FillCell writes only the named cell itself. No numbered copies are attempted, unlike
        ' DoField in the document path.
        FillCell("CaseDivision", theCase.division)
        FillCell("CaseCounty", theCase.county)
        FillCell("CaseEstateValue", theCase.custom4)
        FillCell("CaseFirmTaxID", FirmInfo.GetFirm().taxID)

        ' firm 
        FillCell("FirmTaxID", FirmInfo.GetFirm().taxID)

        ' dates
        FillCell("DateCurrent", Date.Today.ToString("d"))
        ' Dates use the same names and the same current-culture formatting as in MergeDocument, so
        ' one naming scheme serves both kinds of template.
        FillCell("DateNum", GetDayOrdinal(Date.Today.Day))
        FillCell("DateMonth", CultureInfo.CurrentCulture.DateTimeFormat.GetMonthName(Date.Today.Month))
        FillCell("DateYear", CStr(Date.Today.Year))
        FillCell("TwoDigitYear", Date.Today.ToString("yy"))

        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")

        ' The single-person prefixes come first, using the same DE, BF, BM and SP names as the
        ' document path.
        FillPartyExcel("DE", deceased)
        FillPartyExcel("BF", dad)
        FillPartyExcel("BM", mom)
        FillPartyExcel("SP", spouse)

        Dim beneCount = 1
        For Each bene As Probate.Common.Person In adminParties
            If (myBackgroundWorker.CancellationPending = True) Then
                e.Cancel = True
                Exit Sub
            Else
                ' Perform a time consuming operation and report progress.
                stepper = stepper + 1
                ' Here stepper counts eight lists against PartyList.Count, with the same
                ' half-to-even rounding, e.g. the 1st of 4 parties reports 25.
                Dim percentComplete As Integer = CType((stepper / PartyList.Count * 100), Integer)
                myBackgroundWorker.ReportProgress(percentComplete)
            End If

            ' Prefix and index combine as in the document path, e.g. AD2 for the second
            ' administrator, and FillPartyExcel adds that party's attorney under AD2A.
            FillPartyExcel("AD" & beneCount, bene)

            beneCount += 1
        Next
        FillCell("ADNames", MakeNameList(adminParties))

        beneCount = 1
        For Each bene As Probate.Common.Person In executorParties
            If (myBackgroundWorker.CancellationPending = True) Then
                e.Cancel = True
                Exit Sub
            Else
                ' Perform a time consuming operation and report progress.
                stepper = stepper + 1
                Dim percentComplete As Integer = CType((stepper / PartyList.Count * 100), Integer)
                myBackgroundWorker.ReportProgress(percentComplete)
            End If

            FillPartyExcel("EX" & beneCount, bene)

            beneCount = beneCount + 1
        Next
        FillCell("EXNames", MakeNameList(executorParties))

        beneCount = 1
        For Each bene As Probate.Common.Person In nomineeParties
            If (myBackgroundWorker.CancellationPending = True) Then
                e.Cancel = True
                Exit Sub
            Else
                ' Perform a time consuming operation and report progress.
                stepper = stepper + 1
                Dim percentComplete As Integer = CType((stepper / PartyList.Count * 100), Integer)
                myBackgroundWorker.ReportProgress(percentComplete)
            End If

            FillPartyExcel("NM" & beneCount, bene)

            beneCount = beneCount + 1
        Next
        FillCell("NMNames", MakeNameList(nomineeParties))

        beneCount = 1
        For Each bene As Probate.Common.Person In intestateHeirParties
            If (myBackgroundWorker.CancellationPending = True) Then
                e.Cancel = True
                Exit Sub
            Else
                ' Perform a time consuming operation and report progress.
                stepper = stepper + 1
                Dim percentComplete As Integer = CType((stepper / PartyList.Count * 100), Integer)
                myBackgroundWorker.ReportProgress(percentComplete)
            End If

            FillPartyExcel("IH" & beneCount, bene)

            beneCount = beneCount + 1
        Next
        FillCell("IHNames", MakeNameList(intestateHeirParties))

        beneCount = 1
        For Each bene As Probate.Common.Person In wardParties
            If (myBackgroundWorker.CancellationPending = True) Then
                e.Cancel = True
                Exit Sub
            Else
                ' Perform a time consuming operation and report progress.
                stepper = stepper + 1
                Dim percentComplete As Integer = CType((stepper / PartyList.Count * 100), Integer)
                myBackgroundWorker.ReportProgress(percentComplete)
            End If

            FillPartyExcel("WA" & beneCount, bene)

            beneCount = beneCount + 1
        Next
        FillCell("WANames", MakeNameList(wardParties))

        beneCount = 1
        For Each bene As Probate.Common.Person In testateHeirParties
            If (myBackgroundWorker.CancellationPending = True) Then
                e.Cancel = True
                Exit Sub
            Else
                ' Perform a time consuming operation and report progress.
                stepper = stepper + 1
                Dim percentComplete As Integer = CType((stepper / PartyList.Count * 100), Integer)
                myBackgroundWorker.ReportProgress(percentComplete)
            End If

            FillPartyExcel("TH" & beneCount, bene)

            beneCount = beneCount + 1
        Next
        FillCell("THNames", MakeNameList(testateHeirParties))

        beneCount = 1
        For Each bene As Probate.Common.Person In guardianParties
            If (myBackgroundWorker.CancellationPending = True) Then
                e.Cancel = True
                Exit Sub
            Else
                ' Perform a time consuming operation and report progress.
                stepper = stepper + 1
                Dim percentComplete As Integer = CType((stepper / PartyList.Count * 100), Integer)
                myBackgroundWorker.ReportProgress(percentComplete)
            End If

            FillPartyExcel("GU" & beneCount, bene)

            beneCount = beneCount + 1
        Next
        FillCell("GUNames", MakeNameList(guardianParties))

        beneCount = 1
        For Each bene As Probate.Common.Person In conservatorparties
            If (myBackgroundWorker.CancellationPending = True) Then
                e.Cancel = True
                Exit Sub
            Else
                ' Perform a time consuming operation and report progress.
                stepper = stepper + 1
                Dim percentComplete As Integer = CType((stepper / PartyList.Count * 100), Integer)
                myBackgroundWorker.ReportProgress(percentComplete)
            End If

            FillPartyExcel("CO" & beneCount, bene)

            beneCount = beneCount + 1
        Next
        FillCell("CONames", MakeNameList(conservatorparties))


        ' The remaining lists restart progress at zero and use their own counts as denominators.
        stepper = 0

        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")
        beneCount = 1
        For Each bene As Probate.Common.Person In heirParties
            If (myBackgroundWorker.CancellationPending = True) Then
                e.Cancel = True
                Exit Sub
            Else
                ' Perform a time consuming operation and report progress.
                stepper = stepper + 1
                Dim PercentComplete As Integer = CType((stepper / heirParties.Count * 100), Integer)
                myBackgroundWorker.ReportProgress(PercentComplete)
            End If

            FillPartyExcel("HR" & beneCount, bene)

            beneCount = beneCount + 1
        Next

        FillCell("HRNames", MakeNameList(heirParties))

        stepper = 0

        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")
        beneCount = 1
        For Each bene As Probate.Common.Person In petitioners
            If (myBackgroundWorker.CancellationPending = True) Then
                e.Cancel = True
                Exit Sub
            Else
                ' Perform a time consuming operation and report progress.
                stepper = stepper + 1
                Dim percentComplete As Integer = CType((stepper / petitioners.Count * 100), Integer)
                myBackgroundWorker.ReportProgress(percentComplete)
            End If

            FillPartyExcel("PE" & beneCount, bene)

            beneCount = beneCount + 1
        Next

        FillCell("PENames", MakeNameList(petitioners))

        stepper = 0

        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")
        beneCount = 1
        For Each bene As Probate.Common.Person In respondents
            If (myBackgroundWorker.CancellationPending = True) Then
                e.Cancel = True
                Exit Sub
            Else
                ' Perform a time consuming operation and report progress.
                stepper = stepper + 1
                Dim percentComplete As Integer = CType((stepper / respondents.Count * 100), Integer)
                myBackgroundWorker.ReportProgress(percentComplete)
            End If

            ' RE numbers the respondents while their joined names go to PRNames, the same names
            ' MergeDocument uses.
            FillPartyExcel("RE" & beneCount, bene)

            beneCount = beneCount + 1
        Next

        FillCell("PRNames", MakeNameList(respondents))

        stepper = 0

        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")
        beneCount = 1
        For Each bene As Probate.Common.Person In myClients
            If (myBackgroundWorker.CancellationPending = True) Then
                e.Cancel = True
                Exit Sub
            Else
                ' Perform a time consuming operation and report progress.
                stepper = stepper + 1
                Dim percentComplete As Integer = CType((stepper / myClients.Count * 100), Integer)
                myBackgroundWorker.ReportProgress(percentComplete)
            End If


            FillPartyExcel("C" & beneCount, bene)

            beneCount = beneCount + 1
        Next

        FillCell("CNames", MakeNameList(myClients))

        stepper = 0

        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")

        beneCount = 1
        For Each bene As Probate.Common.Person In notMyClients
            If (myBackgroundWorker.CancellationPending = True) Then
                e.Cancel = True
                Exit Sub
            Else
                ' Perform a time consuming operation and report progress.
                stepper = stepper + 1
                Dim percentComplete As Integer = CType((stepper / notMyClients.Count * 100), Integer)
                myBackgroundWorker.ReportProgress(percentComplete)
            End If


            FillPartyExcel("NMC" & beneCount, bene)

            beneCount = beneCount + 1
        Next
        FillCell("NMCNames", MakeNameList(notMyClients))


        myBackgroundWorker.ReportProgress(100)
        sw.Stop()
        Dim ProcessDuration = sw.Elapsed
    End Sub

    ''' <summary>
    ''' Writes one person under a prefix. Every name, address, dom-prefixed address, date, role,
    ''' contact and age value goes through DoField, so numbered copies such as PE1City1 are filled
    ''' too. A Decedent's will date also sets three unprefixed Will fields, and the party's attorney
    ''' follows under the prefix plus A.
    ''' </summary>
    Private Sub FillParty(field_prefix As String, ByRef thisParty As BranoBexDB.Probate.Common.Person)

        ' party 
        DoField(field_prefix & "FullName", thisParty.fml) ' general for fill_person_info
        DoField(field_prefix & "NameFML", thisParty.fml)
        DoField(field_prefix & "NameLFM", thisParty.lfm)
        DoField(field_prefix & "NameF", thisParty.firstName)
        DoField(field_prefix & "NameM", thisParty.middleName)
        DoField(field_prefix & "NameL", thisParty.lastName)
        DoField(field_prefix & "Alias1", thisParty.alias1)
        DoField(field_prefix & "Alias2", thisParty.alias2)
        DoField(field_prefix & "Address1", thisParty.address1)
        DoField(field_prefix & "Address2", thisParty.address2)
        DoField(field_prefix & "City", thisParty.city)
        DoField(field_prefix & "State", thisParty.state)
        DoField(field_prefix & "StateFull", thisParty.stateFull)
        DoField(field_prefix & "Zip", thisParty.zip)
        DoField(field_prefix & "County", thisParty.county)
        DoField(field_prefix & "AddressString", thisParty.StreetAddress)
        ' The shortened names AddressStrin, AddressStri and AddressStr receive the same street
        ' address as AddressString, so a template using any of them is filled.
        DoField(field_prefix & "AddressStrin", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStri", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStr", thisParty.StreetAddress)
        ' AddressStringLong takes the party's AddressString property, while the AddressString
        ' field above takes StreetAddress.
        DoField(field_prefix & "AddressStringLong", thisParty.AddressString)
        DoField(field_prefix & "AddressBlock", thisParty.AddressBlock)
        DoField(field_prefix & "domAddress1", thisParty.domAddress1)
        DoField(field_prefix & "domAddress2", thisParty.domAddress2)
        DoField(field_prefix & "domCity", thisParty.domCity)
        DoField(field_prefix & "domState", thisParty.domState)
        DoField(field_prefix & "domStateFull", thisParty.domStateFull)
        DoField(field_prefix & "domZip", thisParty.domZip)
        DoField(field_prefix & "domCounty", thisParty.domCounty)
        DoField(field_prefix & "domAddressString", thisParty.DomStreetAddress)
        DoField(field_prefix & "domAddressStringLong", thisParty.DomAddressString)

        DoField(field_prefix & "DOB", thisParty.dob)
        DoField(field_prefix & "DOBDay", thisParty.dob_day)
        DoField(field_prefix & "DOBMonth", thisParty.dob_month)
        DoField(field_prefix & "DOBYear", thisParty.dob_year)
        DoField(field_prefix & "DOW", thisParty.dow)
        DoField(field_prefix & "DOE", thisParty.doe)
        DoField(field_prefix & "DOD", thisParty.dod)
        DoField(field_prefix & "Relationship", thisParty.relationship)
        ' Position receives the party type and Party receives the position code, e.g.
        ' Administrator and P for a petitioning administrator.
        DoField(field_prefix & "Position", thisParty.pType)
        DoField(field_prefix & "Party", thisParty.pPosition)
        DoField(field_prefix & "Phone", thisParty.phone)
        DoField(field_prefix & "Email", thisParty.email)
        DoField(field_prefix & "Age", thisParty.age)
        DoField(field_prefix & "AgeAtDeath", thisParty.age_at_death)

        ' The will fields are set only for a party whose type is Decedent, and only when dow
        ' passes IsDate; otherwise they stay untouched. These names have no prefix and use
        ' FillField, so no numbered copies are written.
        If thisParty.pType = "Decedent" Then
            If IsDate(thisParty.dow) Then
                FillField("WillDayWord", GetDayOrdinal(CType(thisParty.dow, Date).Day))
                ' "MMMM" gives the full month name in the current culture.
                FillField("WillMonthWord", CType(thisParty.dow, Date).ToString("MMMM"))
                FillField("WillYearNumLong", CStr(CType(thisParty.dow, Date).Year))
            End If
        End If

        ' The attorney is fetched again by aRef here rather than reused from sorting. The A suffix
        ' places its fields right after the party prefix, e.g. EX1AName.
        Dim att As BranoBexDB.Probate.Common.Attorney = BranoBexDB.Probate.Common.Attorney.GetAttorney(thisParty.aRef)
        FillAttorney(field_prefix & "A", att)
    End Sub

    ''' <summary>
    ''' Workbook twin of FillParty, writing the same names and values through FillCell. No numbered
    ''' copies are written, and the will cells and attorney cells follow the same rules as in
    ''' FillParty.
    ''' </summary>
    Private Sub FillPartyExcel(field_prefix As String, ByRef thisParty As BranoBexDB.Probate.Common.Person)

        ' party 
        FillCell(field_prefix & "FullName", thisParty.fml) ' general for fill_person_info
        FillCell(field_prefix & "NameFML", thisParty.fml)
        FillCell(field_prefix & "NameLFM", thisParty.lfm)
        FillCell(field_prefix & "NameF", thisParty.firstName)
        FillCell(field_prefix & "NameM", thisParty.middleName)
        FillCell(field_prefix & "NameL", thisParty.lastName)
        FillCell(field_prefix & "Alias1", thisParty.alias1)
        FillCell(field_prefix & "Alias2", thisParty.alias2)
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
        FillCell(field_prefix & "AddressBlock", thisParty.AddressBlock)
        FillCell(field_prefix & "domAddress1", thisParty.domAddress1)
        FillCell(field_prefix & "domAddress2", thisParty.domAddress2)
        FillCell(field_prefix & "domCity", thisParty.domCity)
        FillCell(field_prefix & "domState", thisParty.domState)
        FillCell(field_prefix & "domStateFull", thisParty.domStateFull)
        FillCell(field_prefix & "domZip", thisParty.domZip)
        FillCell(field_prefix & "domCounty", thisParty.domCounty)
        FillCell(field_prefix & "domAddressString", thisParty.DomStreetAddress)
        FillCell(field_prefix & "domAddressStringLong", thisParty.DomAddressString)

        FillCell(field_prefix & "DOB", thisParty.dob)
        FillCell(field_prefix & "DOBDay", thisParty.dob_day)
        FillCell(field_prefix & "DOBMonth", thisParty.dob_month)
        FillCell(field_prefix & "DOBYear", thisParty.dob_year)
        FillCell(field_prefix & "DOW", thisParty.dow)
        FillCell(field_prefix & "DOE", thisParty.doe)
        FillCell(field_prefix & "DOD", thisParty.dod)
        FillCell(field_prefix & "Relationship", thisParty.relationship)
        FillCell(field_prefix & "Position", thisParty.pType)
        FillCell(field_prefix & "Party", thisParty.pPosition)
        FillCell(field_prefix & "Phone", thisParty.phone)
        FillCell(field_prefix & "Email", thisParty.email)
        FillCell(field_prefix & "Age", thisParty.age)
        FillCell(field_prefix & "AgeAtDeath", thisParty.age_at_death)

        If thisParty.pType = "Decedent" Then
            If IsDate(thisParty.dow) Then
                ' As in FillParty, these cells are set only for a Decedent whose will date parses.
                FillCell("WillDayWord", GetDayOrdinal(CType(thisParty.dow, Date).Day))
                FillCell("WillMonthWord", CType(thisParty.dow, Date).ToString("MMMM"))
                FillCell("WillYearNumLong", CStr(CType(thisParty.dow, Date).Year))
            End If
        End If

        Dim att As BranoBexDB.Probate.Common.Attorney = BranoBexDB.Probate.Common.Attorney.GetAttorney(thisParty.aRef)
        FillAttorneyExcel(field_prefix & "A", att)
    End Sub

    ''' <summary>
    ''' Writes one attorney under a prefix that ends in A. The full name goes under three names and
    ''' the firm name under four spellings, including lowercase firm and firmName. Phone, fax and
    ''' email use lowercase suffixes only.
    ''' </summary>
    Private Sub FillAttorney(field_prefix As String, ByRef thisParty As BranoBexDB.Probate.Common.Attorney)

        DoField(field_prefix & "FullName", thisParty.fullName) ' general for fill_person_info
        DoField(field_prefix & "NameFML", thisParty.fullName)
        DoField(field_prefix & "Name", thisParty.fullName)
        DoField(field_prefix & "FirmName", thisParty.firmName)
        DoField(field_prefix & "Firm", thisParty.firmName)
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
        ' AddressBlockShort takes the attorney's AddressBlock, while AddressBlock takes
        ' AttorneyAddressBlock.
        DoField(field_prefix & "AddressBlockShort", thisParty.AddressBlock)
        DoField(field_prefix & "AddressBlock", thisParty.AttorneyAddressBlock)
        ' BBONum is the same value the sorting step passes to IsAttorneyInMyFirm.
        DoField(field_prefix & "BBONum", thisParty.bboNum)
        DoField(field_prefix & "phone", thisParty.phone)
        DoField(field_prefix & "fax", thisParty.fax)
        DoField(field_prefix & "email", thisParty.email)
        DoField(field_prefix & "firm", thisParty.firmName)
        DoField(field_prefix & "firmName", thisParty.firmName)

    End Sub

    ''' <summary>
    ''' Workbook twin of FillAttorney, writing identical names and values to cells through FillCell.
    ''' </summary>
    Private Sub FillAttorneyExcel(field_prefix As String, ByRef thisParty As BranoBexDB.Probate.Common.Attorney)

        FillCell(field_prefix & "FullName", thisParty.fullName) ' general for fill_person_info
        FillCell(field_prefix & "NameFML", thisParty.fullName)
        FillCell(field_prefix & "Name", thisParty.fullName)
        FillCell(field_prefix & "FirmName", thisParty.firmName)
        FillCell(field_prefix & "Firm", thisParty.firmName)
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
        FillCell(field_prefix & "AddressBlockShort", thisParty.AddressBlock)
        FillCell(field_prefix & "AddressBlock", thisParty.AttorneyAddressBlock)
        FillCell(field_prefix & "BBONum", thisParty.bboNum)
        FillCell(field_prefix & "phone", thisParty.phone)
        FillCell(field_prefix & "fax", thisParty.fax)
        FillCell(field_prefix & "email", thisParty.email)
        FillCell(field_prefix & "firm", thisParty.firmName)
        FillCell(field_prefix & "firmName", thisParty.firmName)

    End Sub

    ''' <summary>
    ''' Joins each person's fml with a comma and space in list order, e.g. fml values "A B" and "C
    ''' D" give "A B, C D". An empty list gives an empty string.
    ''' </summary>
    Private Function MakeNameList(ByRef parties As ArrayList) As String
        Dim name_list As New StringBuilder

        ' make list of party names for one document field 
        For Each p As Probate.Common.Person In parties
            ' The separator depends on the builder's length, not on the item's position. If the
            ' first fml is empty, the second name gets no leading comma, so "" then "A" gives "A".
            ' An empty fml later still leaves a trailing separator, so "A" then "" gives "A, ".
            If name_list.Length > 0 Then
                name_list.Append(", ")
            End If
            name_list.Append(p.fml)
        Next

        Return name_list.ToString()
    End Function

    ''' <summary>
    ''' Fills the bare field and then numbered copies 1 through 20. Suffix 1 is always attempted;
    ''' from 2 on, the loop stops at the first number missing from documentFields. With Name, Name1,
    ''' Name2 and Name4 in the template, Name, Name1 and Name2 are filled and Name4 is not.
    ''' </summary>
    Private Sub DoField(field_name As String, stringData As String)

        FillField(field_name, stringData)

        For i As Integer = 1 To 20 ' allow for up to 20 iterations of a field
            ' And evaluates both sides, but the ContainsKey result only decides the exit once i
            ' exceeds 1.
            If i > 1 And Not documentFields.ContainsKey(field_name & i) Then
                Exit For
            End If

            FillField(field_name & i, stringData)

        Next
    End Sub

    ''' <summary>
    ''' Follows the same numbering rule as DoField, but selects a dropdown entry by index through
    ''' FillDropdown, on the bare name and on copies 1 to 20.
    ''' </summary>
    Private Sub DoDropDown(field_name As String, selected_index As Integer)

        FillDropdown(field_name, selected_index)

        For i As Integer = 1 To 20 ' allow for up to 20 iterations of a field
            If i > 1 And Not documentFields.ContainsKey(field_name & i) Then
                Exit For
            End If

            FillDropdown(field_name & i, selected_index)

        Next

    End Sub

End Module
