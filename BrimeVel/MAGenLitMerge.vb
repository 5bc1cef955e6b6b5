' Fills either a Word document or an Excel workbook template with the parties, attorneys and case
' details of one litigation case. It runs on a BackgroundWorker, so it can report progress and be
' cancelled. MergeDocument and MergeSpreadsheet follow the same path: load the case's people, sort
' the selected ones into plaintiffs, defendants, parties represented by the user's firm and
' parties represented elsewhere, write the case-level fields, then write each list in turn.
' Per-party work goes through FillParty or FillPartyExcel, which pass the party's attorney to
' FillAttorney or FillAttorneyExcel and its role to the position helpers. The document path also
' depends on the open document object and the documentFields lookup, and the workbook path on
' workbookFieldNames, so both must be loaded before either merge starts.
Imports System.ComponentModel
Imports System.Globalization
Imports GemBox.Document
Module MAGenLitMerge


    ''' <summary>
    ''' Writes the case into the open Word document. The optional mail-merge regions are filled
    ''' first, then the single fields, then each party list with its summary dropdowns. Progress
    ''' restarts at 0 twice: once before the client list and once before the non-client list. On
    ''' cancellation it sets e.Cancel, so the worker's completed event sees Cancelled, and returns
    ''' at once, leaving anything already written in place.
    ''' </summary>
    Friend Sub MergeDocument(ByRef theCase As BranoBexDB.TLCase, ByRef myBackgroundWorker As BackgroundWorker, ByVal e As DoWorkEventArgs)
        Dim sw As New Stopwatch()
        myBackgroundWorker.ReportProgress(0)
        ' A party can appear in two lists at once, for example in plaintiffs and in myClients,
        ' because role and representation are sorted independently.
        Dim plaintiffs As New ArrayList
        Dim defendants As New ArrayList
        Dim myClients As New ArrayList
        Dim notMyClients As New ArrayList
        Dim people As New ArrayList
        Dim myAttorney As BranoBexDB.GenLit.MA.Attorney
        ' people holds every person on the case, selected or not. Its Count is the denominator for
        ' plaintiff and defendant progress, so with unselected people that progress stays below
        ' 100 until the final report.
        people = BranoBexDB.GenLit.MA.Person.GetPeople(theCase.index)
        For Each thisParty As BranoBexDB.GenLit.MA.Person In people
            ' Only selected people are merged. A selected person whose glType is neither
            ' "Plaintiff" nor "Defendant" goes into no role list, but can still land in a client
            ' list.
            If thisParty.glSelected Then
                Select Case thisParty.glType
                    Case "Plaintiff"
                        plaintiffs.Add(thisParty)
                    Case "Defendant"
                        defendants.Add(thisParty)
                End Select
                myAttorney = BranoBexDB.GenLit.MA.Attorney.GetAttorney(thisParty.aReference)
                ' An attorney id of 0 is treated as no attorney, so such a party goes into neither
                ' myClients nor notMyClients.
                If myAttorney.id <> 0 Then
                    ' Firm membership is decided by the attorney's bboNum, not by the attorney
                    ' record id.
                    If BranoBexDB.Attorney.IsAttorneyInMyFirm(myAttorney.bboNum) Then
                        myClients.Add(thisParty)
                    Else
                        notMyClients.Add(thisParty)
                    End If
                End If
            End If
        Next

        sw.Start()
        ' Each GemBox MailMerge.Execute call repeats the named merge range once per item in the
        ' list. MergeRangeExists keeps templates that lack a region from failing on that call.
        If MergeRangeExists("Plaintiffs") Then MergeUtils.docObject.MailMerge.Execute(plaintiffs, "Plaintiffs")
        If MergeRangeExists("Defendants") Then MergeUtils.docObject.MailMerge.Execute(defendants, "Defendants")
        If MergeRangeExists("MyClients") Then MergeUtils.docObject.MailMerge.Execute(myClients, "MyClients")
        If MergeRangeExists("NotMyClients") Then MergeUtils.docObject.MailMerge.Execute(notMyClients, "NotMyClients")

        ' This check comes after all four mail merges, so a cancel requested during them only
        ' takes effect here.
        If myBackgroundWorker.CancellationPending Then
            e.Cancel = True
            Exit Sub
        End If

        ' DoField also writes the numbered copies of each name (CaseName1, CaseName2, ...). The
        ' docket number goes to two differently named fields so that templates using either name
        ' are filled.
        DoField("CaseName", theCase.caseName)
        DoField("CaseDocket", theCase.docketNo)
        DoField("DocketNo", theCase.docketNo)
        DoField("CaseCounty", theCase.county)
        ' custom2 holds the court division text and must not be Nothing, because its Length is
        ' read directly. When it has text, the court dropdowns move to entry 1 and three division
        ' fields get uppercase, plain and title-cased forms. When it is empty, entry 0 is chosen
        ' and the division fields are left untouched.
        If theCase.custom2.Length > 0 Then
            DoDropDown("CaseCourt", 1)
            DoDropDown("CaseCourt2", 1)
            FillField("CaseDivision", theCase.custom2.ToUpper & " DIVISION")
            FillField("CaseDivision2", theCase.custom2)
            FillField("CaseDivision3", theCase.custom2 & " Division")
        Else
            DoDropDown("CaseCourt", 0)
            DoDropDown("CaseCourt2", 0)
        End If
        ' The date fields use the current culture: "d" gives the short date pattern and
        ' GetMonthName gives the localised month name.
        FillField("DateCurrent", Date.Today.ToString("d"))
        FillField("DateCurrentDay", GetDayOrdinal(Date.Today.Day))
        FillField("DateCurrentMonth", CultureInfo.CurrentCulture.DateTimeFormat.GetMonthName(Date.Today.Month))
        FillField("DateCurrentYear", Date.Today.Year)


        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")
        Dim personCycleCounter As Integer = 0
        Dim percentageComplete As Integer
        Dim prefixCounter As Integer

        ' prefixCounter numbers the parties within one list, so the first plaintiff's fields are
        ' P1FullName, P1City and so on, and the second's are P2FullName. The defendant loop
        ' restarts it at 1.
        prefixCounter = 1
        For Each thisParty As BranoBexDB.GenLit.MA.Person In plaintiffs
            If myBackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If
            personCycleCounter += 1
            ' The "/" operator divides as Double and the result is rounded when stored into the
            ' Integer. For example, 1 of 3 people gives 33.33, which is stored as 33.
            percentageComplete = (personCycleCounter / people.Count) * 100
            myBackgroundWorker.ReportProgress(percentageComplete)
            FillParty("P" & prefixCounter, thisParty)
            ' This writes the comma-joined names of every plaintiff, not just the current one, so
            ' each pass writes the same text.
            DoField("PName", MakeNameList(plaintiffs))
            prefixCounter += 1
        Next

        ' The summary dropdowns use index 0 for one party and 1 for several. The gender dropdown
        ' uses 1 for gender "0", 0 for "1", 2 for anything else and 3 for a group. With an empty
        ' list, no dropdown is touched.
        If plaintiffs.Count = 1 Then
            DoDropDown("PP", 0)
            ' Gender "0" is the code that FillParty salutes as "Ms." and "1" is the one saluted as
            ' "Mr.".
            Select Case CType(plaintiffs.Item(0), BranoBexDB.GenLit.MA.Person).gender
                Case "0"
                    DoDropDown("PG", 1)
                Case "1"
                    DoDropDown("PG", 0)
                Case Else
                    DoDropDown("PG", 2)
            End Select
            ' A single plaintiff and many plaintiffs use different PParty entries (0 and 1). With
            ' no plaintiffs, none of the P dropdowns is touched.
            DoDropDown("PParty", 0)
        ElseIf plaintiffs.Count > 1 Then
            DoDropDown("PP", 1)
            DoDropDown("PG", 3)
            DoDropDown("PParty", 1)
        End If

        prefixCounter = 1
        For Each thisParty As BranoBexDB.GenLit.MA.Person In defendants
            If myBackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If
            ' personCycleCounter is not reset after the plaintiffs, so defendant progress
            ' continues from where the plaintiff count left off, still measured against
            ' people.Count.
            personCycleCounter += 1
            percentageComplete = (personCycleCounter / people.Count) * 100
            myBackgroundWorker.ReportProgress(percentageComplete)
            FillParty("D" & prefixCounter, thisParty)
            DoField("DName", MakeNameList(defendants))
            prefixCounter += 1
        Next

        If defendants.Count = 1 Then
            DoDropDown("DP", 0)
            Select Case CType(defendants.Item(0), BranoBexDB.GenLit.MA.Person).gender
                Case "0"
                    DoDropDown("DG", 1)
                Case "1"
                    DoDropDown("DG", 0)
                Case Else
                    DoDropDown("DG", 2)
            End Select
            DoDropDown("DParty", 0)
        ElseIf defendants.Count > 1 Then
            DoDropDown("DP", 1)
            DoDropDown("DG", 3)
            DoDropDown("DParty", 1)
        End If

        ' The client and non-client lists get their own progress runs, each measured against that
        ' list's own Count.
        personCycleCounter = 0
        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")

        prefixCounter = 1
        For Each thisParty As BranoBexDB.GenLit.MA.Person In myClients
            If myBackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If
            personCycleCounter += 1
            ' This division cannot be by zero, because the loop body only runs when myClients has
            ' at least one item.
            percentageComplete = (personCycleCounter / myClients.Count) * 100
            myBackgroundWorker.ReportProgress(percentageComplete)
            FillParty("C" & prefixCounter, thisParty)
            DoField("CName", MakeNameList(myClients))
            prefixCounter += 1
        Next

        ' CParty has four entries: 0 for one plaintiff client, 1 for several plaintiff clients, 2
        ' for one defendant client and 3 for several defendant clients. A client whose glType is
        ' neither leaves CParty unset.
        If myClients.Count = 1 Then
            DoDropDown("CP", 0)
            Select Case CType(myClients.Item(0), BranoBexDB.GenLit.MA.Person).gender
                Case "0"
                    DoDropDown("CG", 1)
                Case "1"
                    DoDropDown("CG", 0)
                Case Else
                    DoDropDown("CG", 2)
            End Select
            If CType(myClients.Item(0), BranoBexDB.GenLit.MA.Person).glType = "Plaintiff" Then
                DoDropDown("CParty", 0)
            ElseIf CType(myClients.Item(0), BranoBexDB.GenLit.MA.Person).glType = "Defendant" Then
                DoDropDown("CParty", 2)
            End If

        ElseIf myClients.Count > 1 Then
            DoDropDown("CP", 1)
            DoDropDown("CG", 3)
            ' With several clients, only the first client's role picks the entry, so a list that
            ' mixes plaintiffs and defendants is labelled by whichever comes first.
            If CType(myClients.Item(0), BranoBexDB.GenLit.MA.Person).glType = "Plaintiff" Then
                DoDropDown("CParty", 1)
            ElseIf CType(myClients.Item(0), BranoBexDB.GenLit.MA.Person).glType = "Defendant" Then
                DoDropDown("CParty", 3)
            End If
        End If

        personCycleCounter = 0
        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")

        prefixCounter = 1
        For Each thisParty As BranoBexDB.GenLit.MA.Person In notMyClients
            If myBackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If
            personCycleCounter += 1
            percentageComplete = (personCycleCounter / notMyClients.Count) * 100
            myBackgroundWorker.ReportProgress(percentageComplete)
            FillParty("NMC" & prefixCounter, thisParty)
            DoField("NMCName", MakeNameList(notMyClients))
            prefixCounter += 1
        Next

        ' The non-client summary follows the same scheme as the client summary: NMCP for count,
        ' NMCG for gender and NMCParty for role, all keyed on the first party's role.
        If notMyClients.Count = 1 Then
            DoDropDown("NMCP", 0)
            Select Case CType(notMyClients.Item(0), BranoBexDB.GenLit.MA.Person).gender
                Case "0"
                    DoDropDown("NMCG", 1)
                Case "1"
                    DoDropDown("NMCG", 0)
                Case Else
                    DoDropDown("NMCG", 2)
            End Select
            If CType(notMyClients.Item(0), BranoBexDB.GenLit.MA.Person).glType = "Plaintiff" Then
                DoDropDown("NMCParty", 0)
            ElseIf CType(notMyClients.Item(0), BranoBexDB.GenLit.MA.Person).glType = "Defendant" Then
                DoDropDown("NMCParty", 2)
            End If
        ElseIf notMyClients.Count > 1 Then
            DoDropDown("NMCP", 1)
            DoDropDown("NMCG", 3)
            If CType(notMyClients.Item(0), BranoBexDB.GenLit.MA.Person).glType = "Plaintiff" Then
                DoDropDown("NMCParty", 1)
            ElseIf CType(notMyClients.Item(0), BranoBexDB.GenLit.MA.Person).glType = "Defendant" Then
                DoDropDown("NMCParty", 3)
            End If
        End If

        ' 100 is reported explicitly because the per-party percentages need not reach it.
        myBackgroundWorker.ReportProgress(100)
        sw.Stop()
        Dim ts As TimeSpan = sw.Elapsed
    End Sub
    ''' <summary>
    ''' Writes the same case data into named cells of a workbook. There is no mail-merge step and no
    ''' court dropdown, and every value goes through FillCell. It follows MergeDocument's order,
    ''' lists, progress reporting and cancellation, but every dropdown choice is written as an index
    ''' one higher than the document path uses.
    ''' </summary>
    Friend Sub MergeSpreadsheet(ByRef theCase As BranoBexDB.TLCase, ByRef myBackgroundWorker As BackgroundWorker, ByVal e As DoWorkEventArgs)
        Dim sw As New Stopwatch
        myBackgroundWorker.ReportProgress(0)
        Dim plaintiffs As New ArrayList
        Dim defendants As New ArrayList
        Dim myClients As New ArrayList
        Dim notMyClients As New ArrayList
        Dim people As New ArrayList
        Dim myAttorney As BranoBexDB.GenLit.MA.Attorney

        ' The party sorting here matches MergeDocument exactly, including parties without an
        ' attorney (id 0) staying out of both client lists.
        people = BranoBexDB.GenLit.MA.Person.GetPeople(theCase.index)
        For Each thisParty As BranoBexDB.GenLit.MA.Person In people
            If thisParty.glSelected Then
                Select Case thisParty.glType
                    Case "Plaintiff"
                        plaintiffs.Add(thisParty)
                    Case "Defendant"
                        defendants.Add(thisParty)
                End Select
                myAttorney = BranoBexDB.GenLit.MA.Attorney.GetAttorney(thisParty.aReference)
                If myAttorney.id <> 0 Then
                    If BranoBexDB.Attorney.IsAttorneyInMyFirm(myAttorney.bboNum) Then
                        myClients.Add(thisParty)
                    Else
                        notMyClients.Add(thisParty)
                    End If
                End If
            End If
        Next

        sw.Start()
        ' This is the only cancellation check before the case cells are written.
        If myBackgroundWorker.CancellationPending Then
            e.Cancel = True
            Exit Sub
        End If
        ' FillCell writes one named cell. Unlike DoField, it writes no numbered copies.
        FillCell("CaseName", theCase.caseName)
        FillCell("CaseDocket", theCase.docketNo)
        FillCell("DocketNo", theCase.docketNo)
        FillCell("CaseCounty", theCase.county)
        ' The division cells are only written when custom2 has text. Nothing else depends on it in
        ' the workbook.
        If theCase.custom2.Length > 0 Then
            FillCell("CaseDivision", theCase.custom2.ToUpper & " DIVISION")
            FillCell("CaseDivision2", theCase.custom2)
            FillCell("CaseDivision3", theCase.custom2 & " Division")
        End If
        FillCell("DateCurrent", Date.Today.ToString("d"))
        FillCell("DateCurrentDay", GetDayOrdinal(Date.Today.Day))
        FillCell("DateCurrentMonth", CultureInfo.CurrentCulture.DateTimeFormat.GetMonthName(Date.Today.Month))
        FillCell("DateCurrentYear", Date.Today.Year)

        ' Progress for the workbook is reported the same way as for the document, with
        ' people.Count as the plaintiff and defendant denominator.
        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")
        Dim personCycleCounter As Integer = 0
        Dim percentageComplete As Integer
        Dim prefixCounter As Integer

        prefixCounter = 1
        For Each thisParty As BranoBexDB.GenLit.MA.Person In plaintiffs
            If myBackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If
            personCycleCounter += 1
            percentageComplete = (personCycleCounter / people.Count) * 100
            myBackgroundWorker.ReportProgress(percentageComplete)
            FillPartyExcel("P" & prefixCounter, thisParty)
            FillCell("PName", MakeNameList(plaintiffs))
            prefixCounter += 1
        Next

        ' The workbook indexes are 1-based: one party is 1, several is 2, and gender "0" becomes 2
        ' where the document would use 1.
        If plaintiffs.Count = 1 Then
            DoDropDownExcel("PP", 1)
            Select Case CType(plaintiffs.Item(0), BranoBexDB.GenLit.MA.Person).gender
                Case "0"
                    DoDropDownExcel("PG", 2)
                Case "1"
                    DoDropDownExcel("PG", 1)
                Case Else
                    DoDropDownExcel("PG", 3)
            End Select
            ' PParty is 1 for a single plaintiff and 2 for several, one higher than the document's
            ' 0 and 1.
            DoDropDownExcel("PParty", 1)
        ElseIf plaintiffs.Count > 1 Then
            DoDropDownExcel("PP", 2)
            DoDropDownExcel("PG", 4)
            DoDropDownExcel("PParty", 2)
        End If

        prefixCounter = 1
        For Each thisParty As BranoBexDB.GenLit.MA.Person In defendants
            If myBackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If
            personCycleCounter += 1
            percentageComplete = (personCycleCounter / people.Count) * 100
            myBackgroundWorker.ReportProgress(percentageComplete)
            FillPartyExcel("D" & prefixCounter, thisParty)
            FillCell("DName", MakeNameList(defendants))
            prefixCounter += 1
        Next
        If defendants.Count = 1 Then
            DoDropDownExcel("DP", 1)
            Select Case CType(defendants.Item(0), BranoBexDB.GenLit.MA.Person).gender
                Case "0"
                    DoDropDownExcel("DG", 2)
                Case "1"
                    DoDropDownExcel("DG", 1)
                Case Else
                    DoDropDownExcel("DG", 3)
            End Select
            DoDropDownExcel("DParty", 1)
        ElseIf defendants.Count > 1 Then
            DoDropDownExcel("DP", 2)
            DoDropDownExcel("DG", 4)
            DoDropDownExcel("DParty", 2)
        End If

        ' As in MergeDocument, the client lists restart progress and use their own Count.
        personCycleCounter = 0
        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")

        prefixCounter = 1
        For Each thisParty As BranoBexDB.GenLit.MA.Person In myClients
            If myBackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If
            personCycleCounter += 1
            percentageComplete = (personCycleCounter / myClients.Count) * 100
            myBackgroundWorker.ReportProgress(percentageComplete)
            FillPartyExcel("C" & prefixCounter, thisParty)
            FillCell("CName", MakeNameList(myClients))
            prefixCounter += 1
        Next

        ' Workbook CParty entries run from 1 to 4: one plaintiff client, several plaintiff
        ' clients, one defendant client, several defendant clients.
        If myClients.Count = 1 Then
            DoDropDownExcel("CP", 1)
            Select Case CType(myClients.Item(0), BranoBexDB.GenLit.MA.Person).gender
                Case "0"
                    DoDropDownExcel("CG", 2)
                Case "1"
                    DoDropDownExcel("CG", 1)
                Case Else
                    DoDropDownExcel("CG", 3)
            End Select
            If CType(myClients.Item(0), BranoBexDB.GenLit.MA.Person).glType = "Plaintiff" Then
                DoDropDownExcel("CParty", 1)
            ElseIf CType(myClients.Item(0), BranoBexDB.GenLit.MA.Person).glType = "Defendant" Then
                DoDropDownExcel("CParty", 3)
            End If
        ElseIf myClients.Count > 1 Then
            DoDropDownExcel("CP", 2)
            DoDropDownExcel("CG", 4)
            ' As in the document path, only the first client's role decides the group entry.
            If CType(myClients.Item(0), BranoBexDB.GenLit.MA.Person).glType = "Plaintiff" Then
                DoDropDownExcel("CParty", 2)
            ElseIf CType(myClients.Item(0), BranoBexDB.GenLit.MA.Person).glType = "Defendant" Then
                DoDropDownExcel("CParty", 4)
            End If
        End If

        personCycleCounter = 0
        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")

        prefixCounter = 1
        For Each thisParty As BranoBexDB.GenLit.MA.Person In notMyClients
            If myBackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If
            personCycleCounter += 1
            percentageComplete = (personCycleCounter / notMyClients.Count) * 100
            myBackgroundWorker.ReportProgress(percentageComplete)
            FillPartyExcel("NMC" & prefixCounter, thisParty)
            FillCell("NMCName", MakeNameList(notMyClients))
            prefixCounter += 1
        Next

        ' Same scheme as the client summary, with NMC-prefixed cells.
        If notMyClients.Count = 1 Then
            DoDropDownExcel("NMCP", 1)
            Select Case CType(notMyClients.Item(0), BranoBexDB.GenLit.MA.Person).gender
                Case "0"
                    DoDropDownExcel("NMCG", 2)
                Case "1"
                    DoDropDownExcel("NMCG", 1)
                Case Else
                    DoDropDownExcel("NMCG", 3)
            End Select
            If CType(notMyClients.Item(0), BranoBexDB.GenLit.MA.Person).glType = "Plaintiff" Then
                DoDropDownExcel("NMCParty", 1)
            ElseIf CType(notMyClients.Item(0), BranoBexDB.GenLit.MA.Person).glType = "Defendant" Then
                DoDropDownExcel("NMCParty", 3)
            End If
        ElseIf notMyClients.Count > 1 Then
            DoDropDownExcel("NMCP", 2)
            DoDropDownExcel("NMCG", 4)
            If CType(notMyClients.Item(0), BranoBexDB.GenLit.MA.Person).glType = "Plaintiff" Then
                DoDropDownExcel("NMCParty", 2)
            ElseIf CType(notMyClients.Item(0), BranoBexDB.GenLit.MA.Person).glType = "Defendant" Then
                DoDropDownExcel("NMCParty", 4)
            End If
        End If

        ' The final 100 is sent regardless of how the per-party percentages ended.
        myBackgroundWorker.ReportProgress(100)
        sw.Stop()
        Dim ts As TimeSpan = sw.Elapsed
    End Sub

    ''' <summary>
    ''' Writes every document field for one party, using field_prefix (for example "P1" or "NMC2")
    ''' in front of each field name. DoField also fills numbered copies of each field. The party's
    ''' attorney is written under the prefix plus "A", for example P1AFullName.
    ''' </summary>
    Private Sub FillParty(field_prefix As String, ByRef thisParty As BranoBexDB.GenLit.MA.Person)

        DoField(field_prefix & "FullName", thisParty.fml)
        DoField(field_prefix & "NameFML", thisParty.fml)
        DoField(field_prefix & "NameLFM", thisParty.lfm)
        DoField(field_prefix & "FirstName", thisParty.firstName)
        DoField(field_prefix & "MiddleName", thisParty.middleName)
        DoField(field_prefix & "LastName", thisParty.lastName)

        ' The salutation is added only for gender codes "0" and "1". Any other value gets the bare
        ' name, so it never carries an unmatched title.
        Select Case thisParty.gender
            Case "0"
                DoField(field_prefix & "NameFMLSalut", "Ms. " & thisParty.fml)
                DoField(field_prefix & "NameLSalut", "Ms. " & thisParty.lastName)
            Case "1"
                DoField(field_prefix & "NameFMLSalut", "Mr. " & thisParty.fml)
                DoField(field_prefix & "NameLSalut", "Mr. " & thisParty.lastName)
            Case Else
                DoField(field_prefix & "NameFMLSalut", thisParty.fml)
                DoField(field_prefix & "NameLSalut", thisParty.lastName)
        End Select
        DoField(field_prefix & "Address1", thisParty.address1)
        DoField(field_prefix & "Address2", thisParty.address2)
        DoField(field_prefix & "City", thisParty.city)
        DoField(field_prefix & "State", thisParty.state)
        DoField(field_prefix & "StateFull", thisParty.stateFull)
        DoField(field_prefix & "Zip", thisParty.zip)
        DoField(field_prefix & "County", thisParty.county)
        ' The address fields are written under several shortened spellings (AddressString down to
        ' AddressStr) so that templates using any of these names receive the same street address.
        DoField(field_prefix & "AddressString", thisParty.StreetAddress())
        DoField(field_prefix & "AddressStrin", thisParty.StreetAddress())
        DoField(field_prefix & "AddressStri", thisParty.StreetAddress())
        DoField(field_prefix & "AddressStr", thisParty.StreetAddress())
        ' AddressStringLong and its shortened forms take the full AddressString, not the
        ' street-only StreetAddress.
        DoField(field_prefix & "AddressStringLong", thisParty.AddressString)
        DoField(field_prefix & "AddressStringLon", thisParty.AddressString)
        DoField(field_prefix & "AddressStringLo", thisParty.AddressString)
        DoField(field_prefix & "AddressStringL", thisParty.AddressString)
        DoField(field_prefix & "AddressBlock", thisParty.AddressBlock)
        DoField(field_prefix & "CityStateZ", thisParty.CityStateZip)
        DoField(field_prefix & "StAddr", thisParty.StreetAddress())
        DoField(field_prefix & "FullStAddr", thisParty.AddressString())
        DoField(field_prefix & "BlkAddr", thisParty.AddressBlock())
        DoField(field_prefix & "Phone", thisParty.phone)
        DoField(field_prefix & "dob", thisParty.dob)
        DoField(field_prefix & "SSN", thisParty.ssn)

        ' Exactly one of the GF, GM or GN checkboxes is set to True, chosen from the gender code.
        ' The other two are not cleared here.
        Select Case thisParty.gender
            Case "0"
                FillCheckbox(field_prefix & "GF", True)
            Case "1"
                FillCheckbox(field_prefix & "GM", True)
            Case Else
                FillCheckbox(field_prefix & "GN", True)
        End Select

        ' The position fields take either a dropdown index or the role text, depending on each
        ' field's type.
        FillPositionFields(field_prefix, thisParty.glType)

        ' A party of any other glType gets no role checkbox.
        Select Case thisParty.glType
            Case "Plaintiff"
                FillCheckbox(field_prefix & "chkPlaintiff", True)
            Case "Defendant"
                FillCheckbox(field_prefix & "chkDefendant", True)
        End Select

        ' The attorney is fetched again by aReference, even when it is an id-0 record.
        ' FillAttorney then writes whatever values that record holds.
        Dim myAttorney As BranoBexDB.GenLit.MA.Attorney = BranoBexDB.GenLit.MA.Attorney.GetAttorney(thisParty.aReference)
        FillAttorney(field_prefix & "A", myAttorney)

    End Sub
    ''' <summary>
    ''' This is the workbook version of FillParty. It writes the same name, salutation, address,
    ''' phone, dob and SSN cells with the same prefix scheme. It has no gender checkboxes and no
    ''' CityStateZ, StAddr, FullStAddr or BlkAddr cells.
    ''' </summary>
    Private Sub FillPartyExcel(field_prefix As String, ByRef thisParty As BranoBexDB.GenLit.MA.Person)

        FillCell(field_prefix & "FullName", thisParty.fml)
        FillCell(field_prefix & "NameFML", thisParty.fml)
        FillCell(field_prefix & "NameLFM", thisParty.lfm)
        FillCell(field_prefix & "FirstName", thisParty.firstName)
        FillCell(field_prefix & "MiddleName", thisParty.middleName)
        FillCell(field_prefix & "LastName", thisParty.lastName)

        ' The salutation rule is the same as in FillParty: "Ms." for "0", "Mr." for "1", otherwise
        ' the bare name.
        Select Case thisParty.gender
            Case "0"
                FillCell(field_prefix & "NameFMLSalut", "Ms. " & thisParty.fml)
                FillCell(field_prefix & "NameLSalut", "Ms. " & thisParty.lastName)
            Case "1"
                FillCell(field_prefix & "NameFMLSalut", "Mr. " & thisParty.fml)
                FillCell(field_prefix & "NameLSalut", "Mr. " & thisParty.lastName)
            Case Else
                FillCell(field_prefix & "NameFMLSalut", thisParty.fml)
                FillCell(field_prefix & "NameLSalut", thisParty.lastName)
        End Select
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
        FillCell(field_prefix & "AddressBlock", thisParty.AddressBlock)

        FillCell(field_prefix & "Phone", thisParty.phone)
        FillCell(field_prefix & "dob", thisParty.dob)
        FillCell(field_prefix & "SSN", thisParty.ssn)


        ' In the workbook, the position is always written as text, never as a dropdown index.
        FillPositionFieldsExcel(field_prefix, thisParty.glType)

        ' The attorney cells use the prefix plus "A", matching the document naming.
        Dim myAttorney As BranoBexDB.GenLit.MA.Attorney = BranoBexDB.GenLit.MA.Attorney.GetAttorney(thisParty.aReference)
        FillAttorneyExcel(field_prefix & "A", myAttorney)

    End Sub
    ''' <summary>
    ''' Writes an attorney's fields under the given prefix. The full name and firm name are each
    ''' written under several alias names so that templates using any of those names are filled.
    ''' </summary>
    Private Sub FillAttorney(field_prefix As String, ByRef thisParty As BranoBexDB.GenLit.MA.Attorney)

        DoField(field_prefix & "FullName", thisParty.fullName)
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
        DoField(field_prefix & "AddressString", thisParty.StreetAddress())
        DoField(field_prefix & "AddressStrin", thisParty.StreetAddress())
        DoField(field_prefix & "AddressStri", thisParty.StreetAddress())
        DoField(field_prefix & "AddressStr", thisParty.StreetAddress())
        DoField(field_prefix & "AddressStringLong", thisParty.AddressString)
        DoField(field_prefix & "AddressStringLon", thisParty.AddressString)
        DoField(field_prefix & "AddressStringLo", thisParty.AddressString)
        DoField(field_prefix & "AddressStringL", thisParty.AddressString)
        ' AddressBlockShort takes the ordinary AddressBlock, while AddressBlock itself takes
        ' AttorneyAddressBlock. These two names therefore carry different text.
        DoField(field_prefix & "AddressBlockShort", thisParty.AddressBlock)
        DoField(field_prefix & "AddressBlock", thisParty.AttorneyAddressBlock)
        DoField(field_prefix & "CityStateZ", thisParty.CityStateZip)
        DoField(field_prefix & "StAddr", thisParty.StreetAddress())
        DoField(field_prefix & "FullStAddr", thisParty.AddressString())
        DoField(field_prefix & "BlkAddr", thisParty.AddressBlock())
        ' The bar number written here is the same bboNum that decides whether a party counts as a
        ' client of the user's firm.
        DoField(field_prefix & "BBONum", thisParty.bboNum)
        DoField(field_prefix & "phone", thisParty.phone)
        DoField(field_prefix & "fax", thisParty.fax)
        DoField(field_prefix & "email", thisParty.email)
        DoField(field_prefix & "firm", thisParty.firmName)
        DoField(field_prefix & "firmName", thisParty.firmName)

    End Sub
    ''' <summary>
    ''' This is the workbook counterpart of FillAttorney. It writes the same aliases and the same
    ''' AddressBlock/AddressBlockShort split, but not CityStateZ, StAddr, FullStAddr or BlkAddr.
    ''' </summary>
    Private Sub FillAttorneyExcel(field_prefix As String, ByRef thisParty As BranoBexDB.GenLit.MA.Attorney)

        FillCell(field_prefix & "FullName", thisParty.fullName)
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
        FillCell(field_prefix & "AddressString", thisParty.StreetAddress())
        FillCell(field_prefix & "AddressStrin", thisParty.StreetAddress())
        FillCell(field_prefix & "AddressStri", thisParty.StreetAddress())
        FillCell(field_prefix & "AddressStr", thisParty.StreetAddress())
        FillCell(field_prefix & "AddressStringLong", thisParty.AddressString)
        FillCell(field_prefix & "AddressStringLon", thisParty.AddressString)
        FillCell(field_prefix & "AddressStringLo", thisParty.AddressString)
        FillCell(field_prefix & "AddressStringL", thisParty.AddressString)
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
    ''' Fills the party's Position field and any of Position1 through Position5 that exist in
    ''' documentFields. Each one is checked on its own, so a gap such as Position2 being absent does
    ''' not stop Position3 from being filled. Fields that are not in documentFields are skipped
    ''' without error.
    ''' </summary>
    Private Sub FillPositionFields(field_prefix As String, party_position As String)

        If documentFields.ContainsKey(field_prefix & "Position") Then
            ' The FieldType code decides the write. Type 77 gets a dropdown index: 1 for
            ' plaintiff, 2 for defendant, 0 otherwise. Type 78 gets the role text itself. Any
            ' other type is left alone.
            If documentFields(field_prefix & "Position").FieldType = 77 Then
                Select Case party_position
                    Case "Plaintiff"
                        FillDropdown(field_prefix & "Position", 1)
                    Case "Defendant"
                        FillDropdown(field_prefix & "Position", 2)
                    Case Else
                        FillDropdown(field_prefix & "Position", 0)
                End Select
            ElseIf documentFields(field_prefix & "Position").FieldType = 78 Then
                FillField(field_prefix & "Position", party_position)
            End If
        End If

        ' The suffixes 1 to 5 are checked independently, unlike DoField, which stops at the first
        ' missing number.
        For index As Integer = 1 To 5
            If documentFields.ContainsKey(field_prefix & "Position" & index) Then
                If documentFields(field_prefix & "Position" & index).FieldType = 77 Then
                    Select Case party_position
                        Case "Plaintiff"
                            FillDropdown(field_prefix & "Position" & index, 1)
                        Case "Defendant"
                            FillDropdown(field_prefix & "Position" & index, 2)
                        Case Else
                            FillDropdown(field_prefix & "Position" & index, 0)
                    End Select
                ElseIf documentFields(field_prefix & "Position" & index).FieldType = 78 Then
                    FillField(field_prefix & "Position" & index, party_position)
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Writes the role text into Position and into whichever of Position1 through Position5 appear
    ''' in workbookFieldNames. Each one is checked separately, with no dropdown handling.
    ''' </summary>
    Private Sub FillPositionFieldsExcel(field_prefix As String, party_position As String)

        If workbookFieldNames.ContainsKey(field_prefix & "Position") Then
            FillCell(field_prefix & "Position", party_position)
        End If

        For index As Integer = 1 To 5
            If workbookFieldNames.ContainsKey(field_prefix & "Position" & index) Then
                FillCell(field_prefix & "Position" & index, party_position)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Joins each party's fml name with ", ". Two parties give "first, second", and an empty list
    ''' gives an empty string.
    ''' </summary>
    Private Function MakeNameList(ByRef parties As ArrayList) As String
        Dim nameBuilder As New System.Text.StringBuilder
        For Each thisParty As BranoBexDB.GenLit.MA.Person In parties
            ' The separator is added before every name except the first, so the result has no
            ' trailing comma.
            If nameBuilder.Length > 0 Then nameBuilder.Append(", ")
            nameBuilder.Append(thisParty.fml)
        Next
        Return nameBuilder.ToString
    End Function
    ''' <summary>
    ''' Fills the field and its numbered copies, up to field_name20. Copy 1 is always attempted.
    ''' From 2 on, the loop stops at the first number not in documentFields. For example, if
    ''' CaseName2 exists but CaseName3 does not, it writes CaseName, CaseName1 and CaseName2.
    ''' </summary>
    Private Sub DoField(field_name As String, stringData As String)
        FillField(field_name, stringData)
        For index As Integer = 1 To 20
            ' index > 1 exempts copy 1 from the existence check. Because And does not
            ' short-circuit, ContainsKey is also evaluated when index is 1.
            If index > 1 And documentFields.ContainsKey(field_name & index) = False Then Exit For
            FillField(field_name & index, stringData)
        Next
    End Sub
    ''' <summary>
    ''' Applies the same numbered-copy rule as DoField, but selects a dropdown entry by index
    ''' instead of writing text.
    ''' </summary>
    Private Sub DoDropDown(field_name As String, selected_index As Integer)
        FillDropdown(field_name, selected_index)
        For index As Integer = 1 To 20
            If index > 1 And documentFields.ContainsKey(field_name & index) = False Then Exit For
            FillDropdown(field_name & index, selected_index)
        Next
    End Sub
    ''' <summary>
    ''' The workbook has no dropdown copies. The index number itself is written into the single
    ''' named cell.
    ''' </summary>
    Private Sub DoDropDownExcel(field_name As String, selected_index As Integer)
        FillCell(field_name, selected_index)
    End Sub
End Module
