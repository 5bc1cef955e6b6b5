' Fills a court document or a spreadsheet template with one case's data, running as the body of a
' BackgroundWorker that receives progress reports and can ask to cancel. Both entry points load
' every person on the case and sort the selected ones into seven role lists. They also build a
' my-clients list of selected people whose attorney passes the firm test. They then write, in this
' order, the case header, the court choice, today's date, each role's people under numbered
' prefixes such as P1 or D2, the clients under MC prefixes, and a block of outside counsel. The
' document path writes through DoField and DoDropDown, which also fill numbered copies of a field,
' and it sets gender, plural and checkbox fields. The spreadsheet path writes named cells once
' each through MergeUtils.FillCell. Every write goes through MergeUtils, so it lands in whatever
' target MergeUtils currently holds.
Imports System.Text
Imports BranoBexDB
Imports BranoBexDB.Criminal

Module MACriminalMerge
    ''' <summary>
    ''' Runs as the DoWork body. On a cancellation request it sets e.Cancel and returns at once, so
    ''' the fields written before that point stay in the document. Otherwise it ends by reporting
    ''' 100 percent. Cancellation is checked once after the region merges and then before each party
    ''' is written, but not between the header, court and date steps.
    ''' </summary>
    Friend Sub MergeDocument(ByRef theCase As TLCase, ByRef myBackgroundWorker As System.ComponentModel.BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Dim totalInd As Integer
        Dim totalCount As Integer
        Dim thePct As Integer

        Dim stopWatch As New Stopwatch()
        ' The opening report sets the bar to 0 before the people and attorney lookups below, which
        ' run before any progress can be measured.
        myBackgroundWorker.ReportProgress(0)

        'create array of all
        Dim plaintiffs As New ArrayList
        Dim defendants As New ArrayList
        Dim children As New ArrayList
        Dim mothers As New ArrayList
        Dim fathers As New ArrayList
        Dim codefendants As New ArrayList
        Dim witnesses As New ArrayList
        Dim myClients As New ArrayList
        Dim theParties As New ArrayList

        ' GetPeople returns everyone on the case, selected or not. theParties.Count is later the
        ' divisor for the role passes' progress, and the outside-counsel pass walks this whole
        ' list without checking pSelected.
        theParties = MA.Person.GetPeople(theCase.index)

        ' Only selected people are sorted. A pType matching none of the seven cases leaves the
        ' person out of every role list, though the attorney test below can still put them in
        ' myClients. A client is usually also in a role list, so their fields get written twice,
        ' once under the role prefix and once under MC.
        For Each thisParty As MA.Person In theParties
            If thisParty.pSelected = True Then
                Select Case thisParty.pType
                    Case "Plaintiff"
                        plaintiffs.Add(thisParty)
                    Case "Defendant"
                        defendants.Add(thisParty)
                    Case "Child"
                        children.Add(thisParty)
                    Case "Mother"
                        mothers.Add(thisParty)
                    Case "Father"
                        fathers.Add(thisParty)
                    Case "Co-Defendant"
                        codefendants.Add(thisParty)
                    Case "Witness"
                        witnesses.Add(thisParty)
                End Select

                ' This lookup is made for each selected person; FillParty and the outside-counsel
                ' pass each call GetAttorney again for the same people.
                Dim thisAttorney As MA.Attorney = MA.Attorney.GetAttorney(thisParty.aRef)
                ' An attorney id of 0 counts as no attorney, so a person without counsel never
                ' becomes a client, and AndAlso keeps IsAttorneyInMyFirm from being called for
                ' them.
                If thisAttorney.id <> 0 AndAlso BranoBexDB.Attorney.IsAttorneyInMyFirm(thisAttorney.bbo) Then
                    myClients.Add(thisParty)
                End If
            End If
        Next
        ' The stopwatch starts only after the sorting above, so the time it measures leaves out
        ' the database reads.
        stopWatch.Start()

        'mail merge parties 
        If MergeUtils.MergeRangeExists("Plaintiffs") Then MergeUtils.docObject.MailMerge.Execute(plaintiffs, "Plaintiffs")
        ' Each named range gets a mail merge over its own role's list and is skipped when the
        ' template lacks a range of that name. The Plaintiffs line above follows the same rule,
        ' and the list is passed even when it is empty.
        If MergeUtils.MergeRangeExists("Defendants") Then MergeUtils.docObject.MailMerge.Execute(defendants, "Defendants")
        If MergeUtils.MergeRangeExists("Children") Then MergeUtils.docObject.MailMerge.Execute(children, "Children")
        If MergeUtils.MergeRangeExists("Mothers") Then MergeUtils.docObject.MailMerge.Execute(mothers, "Mothers")
        If MergeUtils.MergeRangeExists("Fathers") Then MergeUtils.docObject.MailMerge.Execute(fathers, "Fathers")
        If MergeUtils.MergeRangeExists("Codefendants") Then MergeUtils.docObject.MailMerge.Execute(codefendants, "Codefendants")
        If MergeUtils.MergeRangeExists("Witnesses") Then MergeUtils.docObject.MailMerge.Execute(witnesses, "Witnesses")
        If MergeUtils.MergeRangeExists("MyClients") Then MergeUtils.docObject.MailMerge.Execute(myClients, "MyClients")

        ' This is the first cancellation check, so a request made while the region merges run
        ' takes effect only here.
        If myBackgroundWorker.CancellationPending Then
            e.Cancel = True
            Exit Sub
        End If

        '*******************************************************************************************************************
        '*  do legalwords screen
        '*******************************************************************************************************************
        DoField("CaseName", theCase.caseName)
        ' DoField also fills numbered copies such as Docket1 and Docket2, so a template can repeat
        ' a value. Docket and DocketNo both get the docket number, so either name works in a
        ' template.
        DoField("Docket", theCase.docketNo)
        DoField("DocketNo", theCase.docketNo)
        DoField("County", theCase.county)
        DoField("StatusCode", theCase.custom2)
        DoField("TypeIssue", theCase.custom3)
        '*
        Select Case theCase.custom4
            ' custom4 holds the court. Each case picks a DistSupJuv index and a CompInd index, and
            ' a court outside these four sets neither dropdown nor any Division field. Division
            ' goes through FillField directly, so unlike the DoField calls it gets no numbered
            ' copies.
            Case "Superior"
                DoDropDown("DistSupJuv", 1)
                MergeUtils.FillField("Division", "Of the Trial Court")
                ' Superior is the only court that sets CompInd to index 1; the other three set it
                ' to 0.
                DoDropDown("CompInd", 1)
            Case "District"
                DoDropDown("DistSupJuv", 0)
                ' District and Juvenile put the division name into the heading with a suffix, so a
                ' division of Central gives Division = "Central Division" and Division2 =
                ' "Central".
                MergeUtils.FillField("Division", theCase.division & " Division")
                MergeUtils.FillField("Division2", theCase.division)

                DoDropDown("CompInd", 0)
            Case "Boston Municipal"
                ' Boston Municipal uses DistSupJuv index 3 and the same fixed Division text as
                ' Superior, leaving Division2 unwritten.
                DoDropDown("DistSupJuv", 3)
                MergeUtils.FillField("Division", "Of the Trial Court")
                DoDropDown("CompInd", 0)
            Case "Juvenile"
                DoDropDown("DistSupJuv", 2)
                MergeUtils.FillField("Division", theCase.division & " Division")
                MergeUtils.FillField("Division2", theCase.division)
                DoDropDown("CompInd", 0)
        End Select

        '*******************************************************************************************************************
        '*  do dates
        '*******************************************************************************************************************
        MergeUtils.FillField("DateCurrent", Date.Today.ToString("d"))
        ' The short date and the month name follow the current culture, so their text depends on
        ' the machine's regional settings. The day number goes through GetDayOrdinal.
        MergeUtils.FillField("DateCurrentDay", MergeUtils.GetDayOrdinal(Date.Today.Day))
        MergeUtils.FillField("DateCurrentMonth", System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.GetMonthName(Date.Today.Month))
        MergeUtils.FillField("DateCurrentYear", Date.Today.Year)

        ' The report that carries the status text also puts the bar back at 0 before the per-party
        ' passes.
        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")

        '*******************************************************************************************************************
        '*  step through all parties, do legal words and each
        '*******************************************************************************************************************
        'fill in parties
        Dim thisCount As Integer = 1
        ' thisCount numbers people within a role from 1, so the first plaintiff's fields use
        ' prefix P1 and the second P2. Each role loop below resets it to 1 and uses its own
        ' letters.
        For Each thisParty As MA.Person In plaintiffs
            If myBackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            Else
                totalInd = totalInd + 1
                ' totalInd runs on across all seven role loops, while the divisor counts every
                ' person on the case, including unselected ones. The Double quotient is rounded
                ' when stored in the Integer. With 4 people on the case and 3 of them selected,
                ' the passes report 25, 50 and 75, so the bar can stop short of 100 here.
                thePct = ((totalInd / theParties.Count) * 100)
                myBackgroundWorker.ReportProgress(thePct)
                FillParty("P" & thisCount, thisParty)

                ' The whole role's comma-joined list is written, not just this party's name, so
                ' PNameFML ends up holding all plaintiffs. When the role is empty the loop never
                ' runs and the field is left untouched.
                DoField("PNameFML", MakeNameList(plaintiffs))
                thisCount = thisCount + 1
            End If
        Next

        '* gender and pronouns
        If plaintiffs.Count = 1 Then
            ' One plaintiff sets the plural dropdown PP to index 0 and takes PG from that person's
            ' gender: "0" maps to index 1 and "1" to index 0, and any other value leaves PG unset.
            ' Two or more plaintiffs set PP to 1 and PG to 2. None leaves both dropdowns alone.
            ' Each role below repeats this with its own letters.
            DoDropDown("PP", 0)
            Select Case CType(plaintiffs.Item(0), MA.Person).gender
                Case "0"
                    DoDropDown("PG", 1)
                Case "1"
                    DoDropDown("PG", 0)
            End Select
        ElseIf plaintiffs.Count > 1 Then
            DoDropDown("PP", 1)
            DoDropDown("PG", 2)
        End If

        'fill in parties
        thisCount = 1
        For Each thisParty As MA.Person In defendants
            If myBackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            Else
                totalInd = totalInd + 1
                thePct = ((totalInd / theParties.Count) * 100)
                myBackgroundWorker.ReportProgress(thePct)
                ' Each defendant is written twice, under the numbered prefix and under plain D.
                ' The plain D fields are last written with the last defendant in the list.
                FillParty("D" & thisCount, thisParty)
                FillParty("D", thisParty)

                DoField("DNameFML", MakeNameList(defendants))
                thisCount = thisCount + 1
            End If
        Next

        '* gender and pronouns
        If defendants.Count = 1 Then
            DoDropDown("DP", 0)
            Select Case CType(defendants.Item(0), MA.Person).gender
                Case "0"
                    DoDropDown("DG", 1)
                Case "1"
                    DoDropDown("DG", 0)
            End Select
        ElseIf defendants.Count > 1 Then
            DoDropDown("DP", 1)
            DoDropDown("DG", 2)
        End If

        'fill in parties
        thisCount = 1
        For Each thisParty As MA.Person In children
            If myBackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            Else
                totalInd = totalInd + 1
                thePct = ((totalInd / theParties.Count) * 100)
                myBackgroundWorker.ReportProgress(thePct)
                ' Children use prefix CH and co-defendants use C, so CH1FullName belongs to the
                ' first child and C1FullName to the first co-defendant.
                FillParty("CH" & thisCount, thisParty)

                DoField("CHNameFML", MakeNameList(children))
                thisCount = thisCount + 1
            End If
        Next

        '* gender and pronouns
        If children.Count = 1 Then
            DoDropDown("CHP", 0)
            Select Case CType(children.Item(0), MA.Person).gender
                Case "0"
                    DoDropDown("CHG", 1)
                Case "1"
                    DoDropDown("CHG", 0)
            End Select
        ElseIf children.Count > 1 Then
            DoDropDown("CHP", 1)
            DoDropDown("CHG", 2)
        End If

        'fill in parties
        thisCount = 1
        For Each thisParty As MA.Person In mothers
            If myBackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            Else
                totalInd = totalInd + 1
                thePct = ((totalInd / theParties.Count) * 100)
                myBackgroundWorker.ReportProgress(thePct)
                ' Mothers and fathers use MO and FA, so a mother's fields run MO1FullName,
                ' MO1LastName and so on, with her attorney under MO1A.
                FillParty("MO" & thisCount, thisParty)

                DoField("MONameFML", MakeNameList(mothers))
                thisCount = thisCount + 1
            End If
        Next

        '* gender and pronouns
        If mothers.Count = 1 Then
            DoDropDown("MOP", 0)
            Select Case CType(mothers.Item(0), MA.Person).gender
                Case "0"
                    DoDropDown("MOG", 1)
                Case "1"
                    DoDropDown("MOG", 0)
            End Select
        ElseIf mothers.Count > 1 Then
            DoDropDown("MOP", 1)
            DoDropDown("MOG", 2)
        End If

        'fill in parties
        thisCount = 1
        For Each thisParty As MA.Person In fathers
            If myBackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            Else
                totalInd = totalInd + 1
                thePct = ((totalInd / theParties.Count) * 100)
                myBackgroundWorker.ReportProgress(thePct)
                FillParty("FA" & thisCount, thisParty)

                DoField("FANameFML", MakeNameList(fathers))
                thisCount = thisCount + 1
            End If
        Next

        '* gender and pronouns
        If fathers.Count = 1 Then
            DoDropDown("FAP", 0)
            Select Case CType(fathers.Item(0), MA.Person).gender
                Case "0"
                    DoDropDown("FAG", 1)
                Case "1"
                    DoDropDown("FAG", 0)
            End Select
        ElseIf fathers.Count > 1 Then
            DoDropDown("FAP", 1)
            DoDropDown("FAG", 2)
        End If

        'fill in parties
        thisCount = 1
        For Each thisParty As MA.Person In codefendants
            If myBackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            Else
                totalInd = totalInd + 1
                thePct = ((totalInd / theParties.Count) * 100)
                myBackgroundWorker.ReportProgress(thePct)
                FillParty("C" & thisCount, thisParty)

                DoField("CNameFML", MakeNameList(codefendants))
                thisCount = thisCount + 1
            End If
        Next

        '* gender and pronouns
        If codefendants.Count = 1 Then
            DoDropDown("CP", 0)
            Select Case CType(codefendants.Item(0), MA.Person).gender
                Case "0"
                    DoDropDown("CG", 1)
                Case "1"
                    DoDropDown("CG", 0)
            End Select
        ElseIf codefendants.Count > 1 Then
            DoDropDown("CP", 1)
            DoDropDown("CG", 2)
        End If

        'fill in parties
        thisCount = 1
        For Each thisParty As MA.Person In witnesses
            If myBackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            Else

                totalInd = totalInd + 1
                thePct = ((totalInd / theParties.Count) * 100)
                myBackgroundWorker.ReportProgress(thePct)
                ' After this last role loop, totalInd equals the number of people sorted into the
                ' seven role lists.
                FillParty("W" & thisCount, thisParty)

                DoField("WNameFML", MakeNameList(witnesses))
                thisCount = thisCount + 1
            End If
        Next

        '* gender and pronouns
        If witnesses.Count = 1 Then
            DoDropDown("WP", 0)
            Select Case CType(witnesses.Item(0), MA.Person).gender
                Case "0"
                    DoDropDown("WG", 1)
                Case "1"
                    DoDropDown("WG", 0)
            End Select
        ElseIf witnesses.Count > 1 Then
            DoDropDown("WP", 1)
            DoDropDown("WG", 2)
        End If

        '*******************************************************************************************************************
        '*  do my clients
        '*******************************************************************************************************************
        totalInd = 0
        ' The client pass restarts the counter and divides by myClients.Count, so it climbs to
        ' exactly 100; with 2 clients it reports 50 and then 100. The loop body runs only when the
        ' list has members, so the divisor there is never zero.
        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")

        'fill in parties
        thisCount = 1
        For Each thisParty As MA.Person In myClients
            If myBackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            Else
                totalInd = totalInd + 1
                thePct = ((totalInd / myClients.Count) * 100)
                myBackgroundWorker.ReportProgress(thePct)
                ' Clients are written under MC1, MC2 and so on in the order they appear in
                ' theParties, on top of their role prefix.
                FillParty("MC" & thisCount, thisParty)

                DoField("MCNameFML", MakeNameList(myClients))
                thisCount = thisCount + 1
            End If
        Next

        '* gender and pronouns
        If myClients.Count = 1 Then
            DoDropDown("MCP", 0)
            Select Case CType(myClients.Item(0), MA.Person).gender
                Case "0"
                    DoDropDown("MCG", 1)
                Case "1"
                    DoDropDown("MCG", 0)
            End Select
        ElseIf myClients.Count > 1 Then
            DoDropDown("MCP", 1)
            DoDropDown("MCG", 2)
        End If

        '*******************************************************************************************************************
        '** do NMCAString and NMCABlock
        '*******************************************************************************************************************
        totalInd = 0
        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")
        ' sb gathers one entry for each person whose attorney is set but fails the firm test, and
        ' the two NMCA fields receive the result.
        Dim sb As New StringBuilder

        ' This walks theParties rather than the selected lists, so counsel for unselected people
        ' is included too.
        For Each thisParty As MA.Person In theParties
            Dim thisAttorney As MA.Attorney = MA.Attorney.GetAttorney(thisParty.aRef)
            If thisAttorney.id <> 0 AndAlso BranoBexDB.Attorney.IsAttorneyInMyFirm(thisAttorney.bbo) = False Then
                'add to NMCA
                If thisAttorney.side = "Plaintiff" Then
                    ' Each entry opens with the attorney's side. A Plaintiff side gives "For the"
                    ' followed by the party's name and a colon. Any other side puts its own text
                    ' after "For", so side Defendant gives "For Defendant" and then the name.
                    sb.Append("For the")
                Else
                    sb.Append("For " & thisAttorney.side)
                End If
                sb.Append(" ")
                sb.Append(thisParty.nameFML)
                sb.Append(":")
                ' Vertical-tab characters separate the lines of the text: one follows the party
                ' line, and two end each entry, which leaves a blank line between entries.
                sb.Append(ControlChars.VerticalTab)
                ' The title and its trailing space are added only when title is non-empty, so an
                ' untitled attorney's line starts with the name.
                If thisAttorney.title.Length > 0 Then
                    sb.Append(thisAttorney.title)
                    sb.Append(" ")
                End If
                sb.Append(thisAttorney.nameFML)
                ' No separator is added between the attorney's name and AttorneyAddressBlock, so
                ' whatever break appears there comes from that value itself.
                sb.Append(thisAttorney.AttorneyAddressBlock)
                sb.Append(ControlChars.VerticalTab)
                sb.Append(ControlChars.VerticalTab)
            End If
        Next
        'set value for NMCA
        MergeUtils.FillField("NMCAAddressString", sb.ToString)
        ' Both NMCA fields get the identical text. When no person qualifies, both are written with
        ' the builder's empty result.
        MergeUtils.FillField("NMCAAddressBlock", sb.ToString)

        ' The final report sets the bar to 100, wherever the earlier passes stopped.
        myBackgroundWorker.ReportProgress(100)
        stopWatch.Stop()
        Dim ts As TimeSpan = stopWatch.Elapsed
    End Sub

    ''' <summary>
    ''' Follows MergeDocument step for step but writes named cells through FillCell. It has no
    ''' region merges, no dropdowns, no gender or plural choices and no checkboxes, and only
    ''' NMCAAddressString receives the outside-counsel text. Its first cancellation check comes
    ''' right after sorting, before any cell is written.
    ''' </summary>
    Friend Sub MergeSpreadsheet(ByRef theCase As TLCase, ByRef myBackgroundWorker As System.ComponentModel.BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Dim totalInd As Integer
        Dim totalCount As Integer
        Dim thePct As Integer

        Dim stopWatch As New Stopwatch()
        myBackgroundWorker.ReportProgress(0)

        'create array of all
        Dim plaintiffs As New ArrayList
        Dim defendants As New ArrayList
        Dim children As New ArrayList
        Dim mothers As New ArrayList
        Dim fathers As New ArrayList
        Dim codefendants As New ArrayList
        Dim witnesses As New ArrayList
        Dim myClients As New ArrayList
        Dim theParties As New ArrayList

        theParties = MA.Person.GetPeople(theCase.index)

        ' The sorting matches MergeDocument exactly: selected people go into role lists, and those
        ' whose attorney passes the firm test also go into myClients.
        For Each thisParty As MA.Person In theParties
            If thisParty.pSelected = True Then
                Select Case thisParty.pType
                    Case "Plaintiff"
                        plaintiffs.Add(thisParty)
                    Case "Defendant"
                        defendants.Add(thisParty)
                    Case "Child"
                        children.Add(thisParty)
                    Case "Mother"
                        mothers.Add(thisParty)
                    Case "Father"
                        fathers.Add(thisParty)
                    Case "Co-Defendant"
                        codefendants.Add(thisParty)
                    Case "Witness"
                        witnesses.Add(thisParty)
                End Select

                Dim thisAttorney As MA.Attorney = MA.Attorney.GetAttorney(thisParty.aRef)
                If thisAttorney.id <> 0 AndAlso BranoBexDB.Attorney.IsAttorneyInMyFirm(thisAttorney.bbo) Then
                    myClients.Add(thisParty)
                End If
            End If
        Next
        stopWatch.Start()

        '*******************************************************************************************************************
        '*  do legalwords screen
        '*******************************************************************************************************************
        If myBackgroundWorker.CancellationPending Then
            e.Cancel = True
            Exit Sub
        End If
        ' Each cell gets only its base name. FillCell is called directly, so there are no numbered
        ' copies like those DoField makes in the document path.
        MergeUtils.FillCell("CaseName", theCase.caseName)
        MergeUtils.FillCell("Docket", theCase.docketNo)
        MergeUtils.FillCell("DocketNo", theCase.docketNo)
        MergeUtils.FillCell("County", theCase.county)
        MergeUtils.FillCell("StatusCode", theCase.custom2)
        MergeUtils.FillCell("TypeIssue", theCase.custom3)
        '*
        Select Case theCase.custom4
            ' Here the court choice only sets Division text, because the DistSupJuv and CompInd
            ' dropdowns exist only in the document path. A court outside the four cases leaves
            ' Division unwritten.
            Case "Superior"
                MergeUtils.FillCell("Division", "Of the Trial Court")
            Case "District"
                MergeUtils.FillCell("Division", theCase.division & " Division")
                MergeUtils.FillCell("Division2", theCase.division)

            Case "Boston Municipal"
                MergeUtils.FillCell("Division", "Of the Trial Court")
            Case "Juvenile"
                MergeUtils.FillCell("Division", theCase.division & " Division")
                MergeUtils.FillCell("Division2", theCase.division)
        End Select

        '*******************************************************************************************************************
        '*  do dates
        '*******************************************************************************************************************
        MergeUtils.FillCell("DateCurrent", Date.Today.ToString("d"))
        MergeUtils.FillCell("DateCurrentDay", MergeUtils.GetDayOrdinal(Date.Today.Day))
        MergeUtils.FillCell("DateCurrentMonth", System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.GetMonthName(Date.Today.Month))
        ' Date cells use the same culture-dependent formats as the document fields.
        MergeUtils.FillCell("DateCurrentYear", Date.Today.Year)

        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")

        '*******************************************************************************************************************
        '*  step through all parties, do legal words and each
        '*******************************************************************************************************************
        'fill in parties
        Dim thisCount As Integer = 1
        For Each thisParty As MA.Person In plaintiffs
            If myBackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            Else
                totalInd = totalInd + 1
                ' Progress uses the same arithmetic as the document path, so the bar can again
                ' stop below 100 when some people are unselected or have an unrecognised pType.
                thePct = ((totalInd / theParties.Count) * 100)
                myBackgroundWorker.ReportProgress(thePct)
                FillPartyExcel("P" & thisCount, thisParty)

                MergeUtils.FillCell("PNameFML", MakeNameList(plaintiffs))
                thisCount = thisCount + 1
            End If
        Next

        'fill in parties
        thisCount = 1
        For Each thisParty As MA.Person In defendants
            If myBackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            Else
                totalInd = totalInd + 1
                thePct = ((totalInd / theParties.Count) * 100)
                myBackgroundWorker.ReportProgress(thePct)
                FillPartyExcel("D" & thisCount, thisParty)
                ' As in the document path, the plain D cells are last written with the final
                ' defendant.
                FillPartyExcel("D", thisParty)

                MergeUtils.FillCell("DNameFML", MakeNameList(defendants))
                thisCount = thisCount + 1
            End If
        Next

        'fill in parties
        thisCount = 1
        For Each thisParty As MA.Person In children
            If myBackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            Else
                totalInd = totalInd + 1
                thePct = ((totalInd / theParties.Count) * 100)
                myBackgroundWorker.ReportProgress(thePct)
                FillPartyExcel("CH" & thisCount, thisParty)

                MergeUtils.FillCell("CHNameFML", MakeNameList(children))
                thisCount = thisCount + 1
            End If
        Next

        'fill in parties
        thisCount = 1
        For Each thisParty As MA.Person In mothers
            If myBackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            Else
                totalInd = totalInd + 1
                thePct = ((totalInd / theParties.Count) * 100)
                myBackgroundWorker.ReportProgress(thePct)
                FillPartyExcel("MO" & thisCount, thisParty)

                MergeUtils.FillCell("MONameFML", MakeNameList(mothers))
                thisCount = thisCount + 1
            End If
        Next

        'fill in parties
        thisCount = 1
        For Each thisParty As MA.Person In fathers
            If myBackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            Else
                totalInd = totalInd + 1
                thePct = ((totalInd / theParties.Count) * 100)
                myBackgroundWorker.ReportProgress(thePct)
                FillPartyExcel("FA" & thisCount, thisParty)

                MergeUtils.FillCell("FANameFML", MakeNameList(fathers))
                thisCount = thisCount + 1
            End If
        Next

        'fill in parties
        thisCount = 1
        For Each thisParty As MA.Person In codefendants
            If myBackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            Else
                totalInd = totalInd + 1
                thePct = ((totalInd / theParties.Count) * 100)
                myBackgroundWorker.ReportProgress(thePct)
                FillPartyExcel("C" & thisCount, thisParty)

                MergeUtils.FillCell("CNameFML", MakeNameList(codefendants))
                thisCount = thisCount + 1
            End If
        Next

        'fill in parties
        thisCount = 1
        For Each thisParty As MA.Person In witnesses
            If myBackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            Else

                totalInd = totalInd + 1
                thePct = ((totalInd / theParties.Count) * 100)
                myBackgroundWorker.ReportProgress(thePct)
                FillPartyExcel("W" & thisCount, thisParty)

                MergeUtils.FillCell("WNameFML", MakeNameList(witnesses))
                thisCount = thisCount + 1
            End If
        Next

        '*******************************************************************************************************************
        '*  do my clients
        '*******************************************************************************************************************
        totalInd = 0
        ' Resets the bar for the client pass, which then divides by the client count and so
        ' reaches 100.
        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")

        'fill in parties
        thisCount = 1
        For Each thisParty As MA.Person In myClients
            If myBackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            Else
                totalInd = totalInd + 1
                thePct = ((totalInd / myClients.Count) * 100)
                myBackgroundWorker.ReportProgress(thePct)
                ' Clients are written a second time under MC prefixes, with their attorney cells
                ' under MC1A, MC2A and so on.
                FillPartyExcel("MC" & thisCount, thisParty)

                MergeUtils.FillCell("MCNameFML", MakeNameList(myClients))
                thisCount = thisCount + 1
            End If
        Next

        '*******************************************************************************************************************
        '** do NMCAString and NMCABlock
        '*******************************************************************************************************************
        totalInd = 0
        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")
        Dim sb As New StringBuilder

        ' Builds the same outside-counsel text as MergeDocument, again including counsel for
        ' unselected people.
        For Each thisParty As MA.Person In theParties
            Dim thisAttorney As MA.Attorney = MA.Attorney.GetAttorney(thisParty.aRef)
            If thisAttorney.id <> 0 AndAlso BranoBexDB.Attorney.IsAttorneyInMyFirm(thisAttorney.bbo) = False Then
                'add to NMCA
                If thisAttorney.side = "Plaintiff" Then
                    sb.Append("For the")
                Else
                    sb.Append("For " & thisAttorney.side)
                End If
                sb.Append(" ")
                sb.Append(thisParty.nameFML)
                sb.Append(":")
                sb.Append(ControlChars.VerticalTab)
                If thisAttorney.title.Length > 0 Then
                    sb.Append(thisAttorney.title)
                    sb.Append(" ")
                End If
                sb.Append(thisAttorney.nameFML)
                sb.Append(thisAttorney.AttorneyAddressBlock)
                sb.Append(ControlChars.VerticalTab)
                sb.Append(ControlChars.VerticalTab)
            End If
        Next
        'set value for NMCA
        MergeUtils.FillCell("NMCAAddressString", sb.ToString)


        ' Sets the bar to 100 at the end, as the document path does.
        myBackgroundWorker.ReportProgress(100)
        stopWatch.Stop()
        Dim ts As TimeSpan = stopWatch.Elapsed
    End Sub

    ''' <summary>
    ''' Writes one person into document fields named prefix plus suffix, so P1 and LastName give
    ''' P1LastName. Each goes through DoField, so numbered copies such as P1LastName1 are filled as
    ''' well. Checkboxes only receive the person's own flags or True; none is cleared here. It ends
    ''' by writing the person's attorney under the prefix plus A, so P1 gives P1AFullName.
    ''' </summary>
    Private Sub FillParty(ByVal field_prefix As String, ByRef thisParty As MA.Person)
        DoField(field_prefix & "FullName", thisParty.nameFML)
        DoField(field_prefix & "NameFML", thisParty.nameFML)
        DoField(field_prefix & "NameLFM", thisParty.nameLFM)
        DoField(field_prefix & "FirstName", thisParty.firstName)
        DoField(field_prefix & "MiddleName", thisParty.middleName)
        DoField(field_prefix & "LastName", thisParty.lastName)
        DoField(field_prefix & "MaidenName", thisParty.maidenName)
        DoField(field_prefix & "Address1", thisParty.address1)
        DoField(field_prefix & "Address2", thisParty.address2)
        DoField(field_prefix & "City", thisParty.city)
        DoField(field_prefix & "State", thisParty.state)
        DoField(field_prefix & "StateFull", thisParty.stateFull)
        DoField(field_prefix & "Zip", thisParty.zip)
        DoField(field_prefix & "County", thisParty.county)
        ' The four cut-down names all get the street address, so a template using any of these
        ' lengths receives it. StAddr gets the same value.
        DoField(field_prefix & "AddressString", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStrin", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStri", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStr", thisParty.StreetAddress)
        ' AddressStringLong and FullStAddr carry AddressString, while AddressBlock and BlkAddr
        ' carry the block form of the address.
        DoField(field_prefix & "AddressStringLong", thisParty.AddressString)
        DoField(field_prefix & "AddressBlock", thisParty.AddressBlock)
        DoField(field_prefix & "CityStateZ", thisParty.CityStateZip)
        DoField(field_prefix & "StAddr", thisParty.StreetAddress)
        DoField(field_prefix & "FullStAddr", thisParty.AddressString)
        DoField(field_prefix & "BlkAddr", thisParty.AddressBlock)
        DoField(field_prefix & "HomePhone", thisParty.homePhone)
        DoField(field_prefix & "WorkPhone", thisParty.workPhone)
        DoField(field_prefix & "CellPhone", thisParty.cellPhone)
        DoField(field_prefix & "SSN", thisParty.ssn)
        DoField(field_prefix & "pob", thisParty.pob)
        DoField(field_prefix & "dob", thisParty.dob)
        DoField(field_prefix & "dom", thisParty.dom)
        DoField(field_prefix & "dos", thisParty.dos)
        DoField(field_prefix & "dod", thisParty.dod)
        DoField(field_prefix & "MaritalStatus", thisParty.maritalStatus)
        DoField(field_prefix & "DLNumber", thisParty.DLNumber)
        DoField(field_prefix & "DLState", thisParty.DLState)
        DoField(field_prefix & "Eyes", thisParty.eyes)
        DoField(field_prefix & "Hair", thisParty.hair)
        DoField(field_prefix & "Race", thisParty.race)
        DoField(field_prefix & "Complexion", thisParty.complexion)
        DoField(field_prefix & "RestOrderCourt", thisParty.restraining_order_court)
        DoField(field_prefix & "HealthInsurance", thisParty.health_insurance)
        DoField(field_prefix & "ProbationOfficer", thisParty.probation_officer)
        DoField(field_prefix & "Height", thisParty.height)
        DoField(field_prefix & "Weight", thisParty.weight)
        DoField(field_prefix & "Siblings", thisParty.siblings)
        DoField(field_prefix & "Citizenship", thisParty.citizenship)
        DoField(field_prefix & "Features", thisParty.features_marks)
        DoField(field_prefix & "Clothing", thisParty.clothing)
        DoField(field_prefix & "School", thisParty.school)
        DoField(field_prefix & "Grade", thisParty.grade)
        DoField(field_prefix & "Employment", thisParty.employment)

        ' The person's Boolean flags go to checkboxes through FillCheckbox, which writes only the
        ' one field, with no numbered copies.
        MergeUtils.FillCheckbox(field_prefix & "isJuvinile", thisParty.isJuvinile)
        MergeUtils.FillCheckbox(field_prefix & "ChildSupport", thisParty.childSupport)
        MergeUtils.FillCheckbox(field_prefix & "GreenCard", thisParty.greencard)
        MergeUtils.FillCheckbox(field_prefix & "Enrolled", thisParty.enrolled)
        MergeUtils.FillCheckbox(field_prefix & "SpecialEd", thisParty.special_ed)
        MergeUtils.FillCheckbox(field_prefix & "isGuardian", thisParty.isGuardian)
        MergeUtils.FillCheckbox(field_prefix & "ResidesWithClient", thisParty.reside_with_client)

        ' Only the checkbox matching the restraining-order value is set True, and Present maps to
        ' the ROCurrent field. A value other than No, Past or Present sets none of the three.
        Select Case thisParty.restraining_order
            Case "No"
                MergeUtils.FillCheckbox(field_prefix & "RONo", True)
            Case "Past"
                MergeUtils.FillCheckbox(field_prefix & "ROPast", True)
            Case "Present"
                MergeUtils.FillCheckbox(field_prefix & "ROCurrent", True)
        End Select

        ' Gender "0" selects index 1 of the prefix's G dropdown and ticks chkGenderF, while "1"
        ' selects index 0 and ticks chkGenderM; any other value touches neither. This is the same
        ' mapping MergeDocument uses for the role-level dropdowns.
        Select Case thisParty.gender
            Case "0"
                DoDropDown(field_prefix & "G", 1)
                MergeUtils.FillCheckbox(field_prefix & "chkGenderF", True)
            Case "1"
                DoDropDown(field_prefix & "G", 0)
                MergeUtils.FillCheckbox(field_prefix & "chkGenderM", True)
        End Select

        ' Position gets the raw pType text, so a client written under MC still shows their role,
        ' such as Defendant.
        DoField(field_prefix & "Position", thisParty.pType)

        'get attorney and set attorney fields
        Dim thisAtty As MA.Attorney = MA.Attorney.GetAttorney(thisParty.aRef)

        ' No id check is made before writing the attorney, unlike the client and outside-counsel
        ' tests, so this runs for people without counsel too.
        FillAttorney(field_prefix & "A", thisAtty)
    End Sub

    ''' <summary>
    ''' The spreadsheet counterpart of FillParty writes the same person values as cells named prefix
    ''' plus suffix, once each. It leaves out CityStateZ, StAddr, FullStAddr, BlkAddr, the
    ''' checkboxes, the restraining order and the gender fields.
    ''' </summary>
    Private Sub FillPartyExcel(ByVal field_prefix As String, ByRef thisParty As MA.Person)
        MergeUtils.FillCell(field_prefix & "FullName", thisParty.nameFML)
        MergeUtils.FillCell(field_prefix & "NameFML", thisParty.nameFML)
        MergeUtils.FillCell(field_prefix & "NameLFM", thisParty.nameLFM)
        MergeUtils.FillCell(field_prefix & "FirstName", thisParty.firstName)
        MergeUtils.FillCell(field_prefix & "MiddleName", thisParty.middleName)
        MergeUtils.FillCell(field_prefix & "LastName", thisParty.lastName)
        MergeUtils.FillCell(field_prefix & "MaidenName", thisParty.maidenName)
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
        MergeUtils.FillCell(field_prefix & "HomePhone", thisParty.homePhone)
        MergeUtils.FillCell(field_prefix & "WorkPhone", thisParty.workPhone)
        MergeUtils.FillCell(field_prefix & "CellPhone", thisParty.cellPhone)
        MergeUtils.FillCell(field_prefix & "SSN", thisParty.ssn)
        MergeUtils.FillCell(field_prefix & "pob", thisParty.pob)
        MergeUtils.FillCell(field_prefix & "dob", thisParty.dob)
        MergeUtils.FillCell(field_prefix & "dom", thisParty.dom)
        MergeUtils.FillCell(field_prefix & "dos", thisParty.dos)
        MergeUtils.FillCell(field_prefix & "dod", thisParty.dod)
        MergeUtils.FillCell(field_prefix & "MaritalStatus", thisParty.maritalStatus)
        MergeUtils.FillCell(field_prefix & "DLNumber", thisParty.DLNumber)
        MergeUtils.FillCell(field_prefix & "DLState", thisParty.DLState)
        MergeUtils.FillCell(field_prefix & "Eyes", thisParty.eyes)
        MergeUtils.FillCell(field_prefix & "Hair", thisParty.hair)
        MergeUtils.FillCell(field_prefix & "Race", thisParty.race)
        MergeUtils.FillCell(field_prefix & "Complexion", thisParty.complexion)
        MergeUtils.FillCell(field_prefix & "RestOrderCourt", thisParty.restraining_order_court)
        MergeUtils.FillCell(field_prefix & "HealthInsurance", thisParty.health_insurance)
        MergeUtils.FillCell(field_prefix & "ProbationOfficer", thisParty.probation_officer)
        MergeUtils.FillCell(field_prefix & "Height", thisParty.height)
        MergeUtils.FillCell(field_prefix & "Weight", thisParty.weight)
        MergeUtils.FillCell(field_prefix & "Siblings", thisParty.siblings)
        MergeUtils.FillCell(field_prefix & "Citizenship", thisParty.citizenship)
        MergeUtils.FillCell(field_prefix & "Features", thisParty.features_marks)
        MergeUtils.FillCell(field_prefix & "Clothing", thisParty.clothing)
        MergeUtils.FillCell(field_prefix & "School", thisParty.school)
        MergeUtils.FillCell(field_prefix & "Grade", thisParty.grade)
        MergeUtils.FillCell(field_prefix & "Employment", thisParty.employment)
        MergeUtils.FillCell(field_prefix & "Position", thisParty.pType)

        'get attorney and set attorney fields
        Dim thisAtty As MA.Attorney = MA.Attorney.GetAttorney(thisParty.aRef)

        ' Attorney cells use the prefix plus A, so D1 gives D1AFullName and plain D gives
        ' DAFullName.
        FillAttorneyExcel(field_prefix & "A", thisAtty)
    End Sub

    ''' <summary>
    ''' Writes an attorney's details under the given prefix through DoField. FullName, NameFML and
    ''' Name all get nameFML, and firm and firmName both get firmName. AddressBlock takes
    ''' AttorneyAddressBlock while BlkAddr takes AddressBlock, so the two block fields can differ.
    ''' </summary>
    Private Sub FillAttorney(ByVal field_prefix As String, ByRef thisParty As MA.Attorney)
        DoField(field_prefix & "FullName", thisParty.nameFML)
        DoField(field_prefix & "NameFML", thisParty.nameFML)
        DoField(field_prefix & "Name", thisParty.nameFML)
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
        DoField(field_prefix & "AddressBlock", thisParty.AttorneyAddressBlock)
        DoField(field_prefix & "CityStateZ", thisParty.CityStateZip)
        DoField(field_prefix & "StAddr", thisParty.StreetAddress)
        DoField(field_prefix & "FullStAddr", thisParty.AddressString)
        DoField(field_prefix & "BlkAddr", thisParty.AddressBlock)
        DoField(field_prefix & "bbo", thisParty.bbo)
        DoField(field_prefix & "phone", thisParty.phone)
        DoField(field_prefix & "fax", thisParty.fax)
        DoField(field_prefix & "email", thisParty.email)
        DoField(field_prefix & "title", thisParty.title)
        DoField(field_prefix & "firm", thisParty.firmName)
        DoField(field_prefix & "firmName", thisParty.firmName)
    End Sub

    ''' <summary>
    ''' The cell version of FillAttorney also writes AddressBlock from AttorneyAddressBlock, but it
    ''' has no CityStateZ, StAddr, FullStAddr or BlkAddr cells.
    ''' </summary>
    Private Sub FillAttorneyExcel(ByVal field_prefix As String, ByRef thisParty As MA.Attorney)
        MergeUtils.FillCell(field_prefix & "FullName", thisParty.nameFML)
        MergeUtils.FillCell(field_prefix & "NameFML", thisParty.nameFML)
        MergeUtils.FillCell(field_prefix & "Name", thisParty.nameFML)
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
        MergeUtils.FillCell(field_prefix & "bbo", thisParty.bbo)
        MergeUtils.FillCell(field_prefix & "phone", thisParty.phone)
        MergeUtils.FillCell(field_prefix & "fax", thisParty.fax)
        MergeUtils.FillCell(field_prefix & "email", thisParty.email)
        MergeUtils.FillCell(field_prefix & "title", thisParty.title)
        MergeUtils.FillCell(field_prefix & "firm", thisParty.firmName)
        MergeUtils.FillCell(field_prefix & "firmName", thisParty.firmName)
    End Sub

    ''' <summary>
    ''' Joins each person's nameFML with a comma and a space and no final "and", so names A, B and C
    ''' give "A, B, C", and an empty list gives an empty result. The separator depends on whether
    ''' the builder already holds text, so if the first name is empty, names "" and "B" give just
    ''' "B".
    ''' </summary>
    Private Function MakeNameList(ByRef parties As ArrayList) As String
        Dim sb As New StringBuilder
        For Each thisParty As MA.Person In parties
            If sb.Length > 0 Then
                sb.Append(", ")
            End If
            sb.Append(thisParty.nameFML)
        Next

        Return sb.ToString
    End Function

    ''' <summary>
    ''' Writes the value to field_name, then to field_name1 and on up to field_name20. field_name1
    ''' is written without any check, while each later copy is written only if documentFields has
    ''' that name, and the first missing number ends the loop. With Docket1, Docket2 and Docket4 in
    ''' the template, Docket3 is missing, so Docket4 is never reached.
    ''' </summary>
    Private Sub DoField(ByVal field_name As String, ByVal stringData As String)
        'first do the basic field 
        MergeUtils.FillField(field_name, stringData)

        Dim myCount As Integer = 1
        Do
            'do no more than 20 - make sure it exists before moving on
            If myCount > 1 And MergeUtils.documentFields.ContainsKey(field_name & myCount) = False Then Exit Do

            'fill in the field
            MergeUtils.FillField(field_name & myCount, stringData)
            ' Loop Until tests after the increment, so the last copy written is number 20 and the
            ' loop never goes past it.
            myCount = myCount + 1
        Loop Until myCount > 20
    End Sub

    ''' <summary>
    ''' Applies the same numbering rule as DoField to dropdown selections: the base name, then name1
    ''' without a check, then name2 through name20 while each exists in documentFields.
    ''' </summary>
    Private Sub DoDropDown(ByVal field_name As String, ByVal selected_index As Integer)
        'first do the basic field 
        MergeUtils.FillDropdown(field_name, selected_index)

        Dim myCount As Integer = 1
        Do
            'do no more than 20 - make sure it exists before moving on
            If myCount > 1 And MergeUtils.documentFields.ContainsKey(field_name & myCount) = False Then Exit Do

            'fill in the field
            MergeUtils.FillDropdown(field_name & myCount, selected_index)
            myCount = myCount + 1
        Loop Until myCount > 20
    End Sub

End Module
