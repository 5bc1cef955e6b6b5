''' <summary>
''' Fills a document template or a set of spreadsheet cells with a case's parties, their attorneys,
''' case details and today's date while running on a BackgroundWorker. Both entry methods load every
''' person of the case, sort the selected ones into role lists and into those represented by an
''' attorney of the firm or from outside it, and join each list's names with commas. Each method
''' then writes case and date values and walks each role group, checking for cancellation and
''' reporting progress before each party. FillParty or FillPartyExcel writes that party's fields
''' under a prefix, with the party's attorney under the prefix plus "A". DoField and DoDropDown
''' write a base name plus numbered copies 1 to 20, so a form can repeat a field; only the document
''' path also runs named mail-merge ranges and sets singular, plural and pronoun dropdowns.
''' </summary>
Module MAPIMerge
    ''' <summary>
    ''' Runs inside DoWork: the first cancellation check that sees a pending request sets e.Cancel
    ''' and returns, leaving any fields already written in place. The worker must allow progress
    ''' reporting, since ReportProgress throws otherwise, and CancellationPending only turns true if
    ''' the worker supports cancellation. MergeUtils.docObject is dereferenced for the mail merge,
    ''' so it must be set before the call.
    ''' </summary>
    Friend Sub MergeDocument(ByRef theCase As BranoBexDB.TLCase, ByRef myBackgroundWorker As System.ComponentModel.BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Dim watch As Stopwatch = New Stopwatch()

        Dim percentComplete As Integer
        Dim percentCalc As Integer

        ' Starts the bar at zero before any party is read.
        myBackgroundWorker.ReportProgress(0)

        ' Plain lists of Person objects: the All lists hold every plaintiff or defendant of the
        ' case, and the others hold only parties marked selected.
        Dim PluntiffArrayList As New ArrayList
        Dim AllPluntiffArrayList As New ArrayList
        Dim AllDefendantArrayList As New ArrayList
        Dim DefendantArrayList As New ArrayList
        Dim PlaintiffInsurersArrayList As New ArrayList
        Dim DefendantInsurersArrayList As New ArrayList
        Dim PhysiciansArrayList As New ArrayList
        Dim DecedentArrayList As New ArrayList

        ' Filled only for selected parties that have an attorney record; a party whose attorney
        ' lookup gives id 0 lands in neither list.
        Dim MyClientsArrayList As New ArrayList
        Dim NotMyClientsArrayList As New ArrayList
        Dim AllPeopleArrayList As New ArrayList

        ' Comma-joined name strings, one per list. sbFML_P and sbFML_D are built from the All
        ' lists, so they name unselected parties too, while sbFML_AllP and sbFML_AllD come from
        ' the selected lists.
        Dim sbFML_P As New System.Text.StringBuilder
        Dim sbFML_AllP As New System.Text.StringBuilder

        Dim sbFML_D As New System.Text.StringBuilder
        Dim sbFML_AllD As New System.Text.StringBuilder

        Dim sbFML_PI As New System.Text.StringBuilder
        Dim sbFML_DI As New System.Text.StringBuilder
        Dim sbFML_Dec As New System.Text.StringBuilder
        Dim sbFML_Phys As New System.Text.StringBuilder

        Dim sbFML_AllC As New System.Text.StringBuilder
        Dim sbFML_AllNonC As New System.Text.StringBuilder

        ' Replaces the empty list made above with the case's people; its Count is later the
        ' denominator for the role-group progress.
        AllPeopleArrayList = BranoBexDB.PersonalInjury.MA.Person.GetPeople(theCase.index)
        ' One pass sorts each person into the role lists and the client lists; the pType tests are
        ' exact string matches, so a type spelled any other way joins no role list.
        For Each aPartyObject As BranoBexDB.PersonalInjury.MA.Person In AllPeopleArrayList
            If aPartyObject.pType = "Plaintiff" Then
                AllPluntiffArrayList.Add(aPartyObject)
            ElseIf aPartyObject.pType = "Defendant" Then
                AllDefendantArrayList.Add(aPartyObject)
            End If

            ' Unselected parties only reach the All lists; everything written per party below
            ' comes from the selected ones.
            If aPartyObject.pSelected = True Then
                ' A selected party whose type is not listed here joins no role list but can still
                ' enter a client list below.
                Select Case aPartyObject.pType
                    Case "Plaintiff"
                        PluntiffArrayList.Add(aPartyObject)
                    Case "Defendant"
                        DefendantArrayList.Add(aPartyObject)
                    Case "Plaintiff Insurer"
                        PlaintiffInsurersArrayList.Add(aPartyObject)
                    Case "Defendant Insurer"
                        DefendantInsurersArrayList.Add(aPartyObject)
                    Case "Decedent"
                        DecedentArrayList.Add(aPartyObject)
                    Case "Physician"
                        PhysiciansArrayList.Add(aPartyObject)
                End Select

                ' The attorney is fetched again later inside FillParty; here it only decides which
                ' side of the client split the party joins.
                Dim thisAttorney As BranoBexDB.PersonalInjury.MA.Attorney = BranoBexDB.PersonalInjury.MA.Attorney.GetAttorney(aPartyObject.aReference)
                If thisAttorney.id <> 0 Then
                    ' Firm membership is judged by the attorney's bboNum alone. Example: two
                    ' selected plaintiffs represented by the firm and one selected defendant with
                    ' an outside attorney give MyClients = 2 and NotMyClients = 1.
                    If BranoBexDB.Attorney.IsAttorneyInMyFirm(thisAttorney.bboNum) Then
                        MyClientsArrayList.Add(aPartyObject)
                    Else
                        NotMyClientsArrayList.Add(aPartyObject)
                    End If
                End If
            End If
        Next

        ' Each joining loop adds ", " only once the builder holds text, so three names A, B, C
        ' give "A, B, C" and an empty list gives an empty string.
        For Each aPartyObject As BranoBexDB.PersonalInjury.MA.Person In AllPluntiffArrayList
            If sbFML_P.Length > 0 Then
                sbFML_P.Append(", ")
            End If
            sbFML_P.Append(aPartyObject.fml)
        Next

        For Each aPartyObject As BranoBexDB.PersonalInjury.MA.Person In PluntiffArrayList
            If sbFML_AllP.Length > 0 Then
                sbFML_AllP.Append(", ")
            End If
            sbFML_AllP.Append(aPartyObject.fml)
        Next

        For Each aPartyObject As BranoBexDB.PersonalInjury.MA.Person In AllDefendantArrayList
            If sbFML_D.Length > 0 Then
                sbFML_D.Append(", ")
            End If
            sbFML_D.Append(aPartyObject.fml)
        Next

        For Each aPartyObject As BranoBexDB.PersonalInjury.MA.Person In DefendantArrayList
            If sbFML_AllD.Length > 0 Then
                sbFML_AllD.Append(", ")
            End If
            sbFML_AllD.Append(aPartyObject.fml)
        Next

        For Each aPartyObject As BranoBexDB.PersonalInjury.MA.Person In PlaintiffInsurersArrayList
            If sbFML_PI.Length > 0 Then
                sbFML_PI.Append(", ")
            End If
            sbFML_PI.Append(aPartyObject.fml)
        Next

        For Each aPartyObject As BranoBexDB.PersonalInjury.MA.Person In DefendantInsurersArrayList
            If sbFML_DI.Length > 0 Then
                sbFML_DI.Append(", ")
            End If
            sbFML_DI.Append(aPartyObject.fml)
        Next

        For Each aPartyObject As BranoBexDB.PersonalInjury.MA.Person In DecedentArrayList
            If sbFML_Dec.Length > 0 Then
                sbFML_Dec.Append(", ")
            End If
            sbFML_Dec.Append(aPartyObject.fml)
        Next

        For Each aPartyObject As BranoBexDB.PersonalInjury.MA.Person In PhysiciansArrayList
            If sbFML_Phys.Length > 0 Then
                sbFML_Phys.Append(", ")
            End If
            sbFML_Phys.Append(aPartyObject.fml)
        Next

        For Each aPartyObject As BranoBexDB.PersonalInjury.MA.Person In MyClientsArrayList
            If sbFML_AllC.Length > 0 Then
                sbFML_AllC.Append(", ")
            End If
            sbFML_AllC.Append(aPartyObject.fml)
        Next

        For Each aPartyObject As BranoBexDB.PersonalInjury.MA.Person In NotMyClientsArrayList
            If sbFML_AllNonC.Length > 0 Then
                sbFML_AllNonC.Append(", ")
            End If
            sbFML_AllNonC.Append(aPartyObject.fml)
        Next

        watch.Start()


        'Related to counts and lists
        If MergeUtils.MergeRangeExists("Plaintiffs") Then ' execute if range exists
            ' Each named range gets its whole list as the data source; a template without that
            ' range skips the call, so a template can carry any subset of these ranges.
            MergeUtils.docObject.MailMerge.Execute(PluntiffArrayList, "Plaintiffs")
        End If
        If MergeUtils.MergeRangeExists("AllPlaintiffs") Then ' execute if range exists
            ' AllPlaintiffs and AllDefendants use the lists that include unselected parties.
            MergeUtils.docObject.MailMerge.Execute(AllPluntiffArrayList, "AllPlaintiffs")
        End If
        If MergeUtils.MergeRangeExists("Defendants") Then ' execute if range exists
            MergeUtils.docObject.MailMerge.Execute(DefendantArrayList, "Defendants")
        End If
        If MergeUtils.MergeRangeExists("AllDefendants") Then ' execute if range exists
            MergeUtils.docObject.MailMerge.Execute(AllDefendantArrayList, "AllDefendants")
        End If
        If MergeUtils.MergeRangeExists("PlaintiffInsurers") Then ' execute if range exists
            MergeUtils.docObject.MailMerge.Execute(PlaintiffInsurersArrayList, "PlaintiffInsurers")
        End If
        If MergeUtils.MergeRangeExists("DefendantInsurers") Then ' execute if range exists
            MergeUtils.docObject.MailMerge.Execute(DefendantInsurersArrayList, "DefendantInsurers")
        End If
        If MergeUtils.MergeRangeExists("Physicians") Then ' execute if range exists
            MergeUtils.docObject.MailMerge.Execute(PhysiciansArrayList, "Physicians")
        End If
        If MergeUtils.MergeRangeExists("Decedents") Then ' execute if range exists
            MergeUtils.docObject.MailMerge.Execute(DecedentArrayList, "Decedents")
        End If
        If MergeUtils.MergeRangeExists("MyClients") Then ' execute if range exists
            MergeUtils.docObject.MailMerge.Execute(MyClientsArrayList, "MyClients")
        End If
        If MergeUtils.MergeRangeExists("NotMyClients") Then ' execute if range exists
            MergeUtils.docObject.MailMerge.Execute(NotMyClientsArrayList, "NotMyClients")
        End If

        ' This single check guards the range merges and the case fields; the next checks sit
        ' inside the party loops.
        If myBackgroundWorker.CancellationPending Then
            e.Cancel = True
            Exit Sub
        End If

        ' Case values go through DoField, so numbered copies such as CaseName1 and CaseName2 are
        ' filled too when the template has them.
        DoField("CaseName", theCase.caseName)
        DoField("Docket", theCase.docketNo)
        DoField("County", theCase.county)
        ' The SupDist dropdowns take entry 1 when the case has a division and entry 0 when it does
        ' not. The Division text is written only in the first case, with " Division" appended, and
        ' through FillField, so it gets no numbered copies.
        If theCase.division.Length > 0 Then
            DoDropDown("SupDist", 1)
            DoDropDown("SupDist2", 1)
            FillField("Division", theCase.division & " Division")
        Else
            DoDropDown("SupDist", 0)
            DoDropDown("SupDist2", 0)
        End If

        'Related to current date
        FillField("DateCurrent", Date.Today.ToString("d"))
        ' The date fields use FillField, so only the exact names are written. The short date above
        ' and the month name here follow the current culture of the worker thread.
        FillField("DateCurrentDay", GetDayOrdinal(Date.Today.Day))
        FillField("DateCurrentMonth", System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.GetMonthName(Date.Today.Month))
        FillField("DateCurrentYear", Date.Today.Year)

        'Assumes that the first selected plaintiff is the "client"
        If PluntiffArrayList.Count > 0 Then
            ' First means first in the order GetPeople returned; with no selected plaintiff the
            ' three accident dates stay unfilled.
            Dim thisPerson As BranoBexDB.PersonalInjury.MA.Person = PluntiffArrayList.Item(0)
            FillField("DateAccident", thisPerson.doa)
            FillField("DateAdmission", thisPerson.doh)
            FillField("DateDisability", thisPerson.ddb)
            thisPerson = Nothing
        End If

        ' The second argument reaches the ProgressChanged handler as UserState, so the form can
        ' show this text.
        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")

        'Related to all parties
        FillField("PNameFML", sbFML_P.ToString)
        ' Both name fields use sbFML_P and sbFML_D, which list every plaintiff and defendant of
        ' the case, not only the selected ones.
        FillField("DNameFML", sbFML_D.ToString)

        ' x numbers the parties of each group from 1 and is reset before each group.
        Dim x As Integer

        x = 1
        ' Each group loop checks for cancellation before touching a party, then bumps one counter
        ' shared across all six role groups.
        For Each aPartyObject As BranoBexDB.PersonalInjury.MA.Person In PluntiffArrayList
            If myBackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If

            percentComplete = percentComplete + 1
            ' The / operator divides as floating point and CInt rounds, so with 10 people and 3
            ' selected plaintiffs the bar shows 10, 20, 30. Only selected parties of the six roles
            ' are counted, so the bar can stay below 100 until the final ReportProgress(100). The
            ' body never runs on an empty list, so Count is never zero here.
            percentCalc = CInt(((percentComplete / AllPeopleArrayList.Count) * 100))
            myBackgroundWorker.ReportProgress(percentCalc)

            ' The bare prefix targets fields shared by the whole group, so every plaintiff writes
            ' the same PName, PCity and so on; the numbered prefix gives each plaintiff its own
            ' set such as P1Name and P2Name.
            FillParty("P", aPartyObject)
            ' The numeric suffix starts at 1 for plaintiffs; each later group numbers its own
            ' parties from 1 with x.
            FillParty("P" & percentComplete, aPartyObject)

            ' PAll takes the joined list of all plaintiffs and is rewritten with the same text on
            ' each pass.
            DoField("PAll", sbFML_P.ToString)

            x = x + 1
        Next
        ' The dropdowns are set once per group from its size; the first party only matters when
        ' the group has a single member, for its gender.
        If PluntiffArrayList.Count > 0 Then
            FillPartyDropdowns("P", PluntiffArrayList.Item(0), PluntiffArrayList.Count)
        End If

        x = 1
        ' Same steps as the plaintiff loop with prefix D and numbering by x. percentComplete keeps
        ' counting from where the plaintiffs stopped, so after 3 plaintiffs the first defendant
        ' reports 4 / Count.
        For Each aPartyObject As BranoBexDB.PersonalInjury.MA.Person In DefendantArrayList
            If myBackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If

            percentComplete = percentComplete + 1
            percentCalc = CInt(((percentComplete / AllPeopleArrayList.Count) * 100))
            myBackgroundWorker.ReportProgress(percentCalc)

            FillParty("D", aPartyObject)
            FillParty("D" & x, aPartyObject)
            ' DAll uses sbFML_D, so like DNameFML it names unselected defendants too.
            DoField("DAll", sbFML_D.ToString)
            x = x + 1
        Next
        If DefendantArrayList.Count > 0 Then
            FillPartyDropdowns("D", DefendantArrayList.Item(0), DefendantArrayList.Count)
        End If


        x = 1
        ' Insurers, decedents and physicians repeat the defendant pattern with prefixes PI, DI,
        ' Dec and Dr. FillParty also writes their per-party NameFML, because these prefixes are
        ' not excluded there.
        For Each aPartyObject As BranoBexDB.PersonalInjury.MA.Person In PlaintiffInsurersArrayList
            If myBackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If

            percentComplete = percentComplete + 1
            percentCalc = CInt(((percentComplete / AllPeopleArrayList.Count) * 100))
            myBackgroundWorker.ReportProgress(percentCalc)

            FillParty("PI", aPartyObject)
            FillParty("PI" & x, aPartyObject)
            DoField("PIAll", sbFML_PI.ToString)
            x = x + 1
        Next
        If PlaintiffInsurersArrayList.Count > 0 Then
            FillPartyDropdowns("PI", PlaintiffInsurersArrayList.Item(0), PlaintiffInsurersArrayList.Count)
        End If

        x = 1
        For Each aPartyObject As BranoBexDB.PersonalInjury.MA.Person In DefendantInsurersArrayList
            If myBackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If

            percentComplete = percentComplete + 1
            percentCalc = CInt(((percentComplete / AllPeopleArrayList.Count) * 100))
            myBackgroundWorker.ReportProgress(percentCalc)

            FillParty("DI", aPartyObject)
            FillParty("DI" & x, aPartyObject)
            DoField("DIAll", sbFML_DI.ToString)
            x = x + 1
        Next
        If DefendantInsurersArrayList.Count > 0 Then
            FillPartyDropdowns("DI", DefendantInsurersArrayList.Item(0), DefendantInsurersArrayList.Count)
        End If

        x = 1
        For Each aPartyObject As BranoBexDB.PersonalInjury.MA.Person In DecedentArrayList
            If myBackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If

            percentComplete = percentComplete + 1
            percentCalc = CInt(((percentComplete / AllPeopleArrayList.Count) * 100))
            myBackgroundWorker.ReportProgress(percentCalc)

            FillParty("Dec", aPartyObject)
            FillParty("Dec" & x, aPartyObject)
            DoField("DecAll", sbFML_Dec.ToString)
            x = x + 1
        Next
        If DecedentArrayList.Count > 0 Then
            FillPartyDropdowns("Dec", DecedentArrayList.Item(0), DecedentArrayList.Count)
        End If

        x = 1
        For Each aPartyObject As BranoBexDB.PersonalInjury.MA.Person In PhysiciansArrayList
            If myBackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If

            percentComplete = percentComplete + 1
            percentCalc = CInt(((percentComplete / AllPeopleArrayList.Count) * 100))
            myBackgroundWorker.ReportProgress(percentCalc)

            FillParty("Dr", aPartyObject)
            FillParty("Dr" & x, aPartyObject)
            DoField("DrAll", sbFML_Phys.ToString)
            x = x + 1
        Next
        If PhysiciansArrayList.Count > 0 Then
            FillPartyDropdowns("Dr", PhysiciansArrayList.Item(0), PhysiciansArrayList.Count)
        End If

        'Related to attorney representation
        percentComplete = 0
        ' The counter was cleared above, so each of the two client groups runs the bar from 0 to
        ' 100 on its own size; 4 clients give 25, 50, 75, 100.
        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")

        x = 1
        ' Clients can mix roles: a plaintiff already written under P and P1 is written again here
        ' under C and C1 with the same data.
        For Each aPartyObject As BranoBexDB.PersonalInjury.MA.Person In MyClientsArrayList
            If myBackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If

            percentComplete = percentComplete + 1
            percentCalc = CInt(((percentComplete / MyClientsArrayList.Count) * 100))
            myBackgroundWorker.ReportProgress(percentCalc)

            FillParty("C", aPartyObject)
            ' percentComplete was reset to 0, so it matches x and numbers clients C1, C2 and so
            ' on.
            FillParty("C" & percentComplete, aPartyObject)

            ' CNameFML and CAll both take the joined client names; FillParty leaves CNameFML alone
            ' for the C prefix, so this list is not replaced by one name.
            DoField("CNameFML", sbFML_AllC.ToString)
            DoField("CAll", sbFML_AllC.ToString)

            x = x + 1
        Next
        If MyClientsArrayList.Count > 0 Then
            FillPartyDropdowns("C", MyClientsArrayList.Item(0), MyClientsArrayList.Count)

            ' Only the first client's role decides the position. With one client, a plaintiff
            ' picks entry 1 and a defendant entry 3; with more clients, entries 2 and 4. A first
            ' client of any other role leaves ClientPosition unset.
            Dim partyType As String = CType(MyClientsArrayList.Item(0), BranoBexDB.PersonalInjury.MA.Person).pType
            Select Case partyType
                Case "Plaintiff"
                    If MyClientsArrayList.Count > 1 Then
                        DoDropDown("ClientPosition", 2)
                    Else
                        DoDropDown("ClientPosition", 1)
                    End If
                Case "Defendant"
                    If MyClientsArrayList.Count > 1 Then
                        DoDropDown("ClientPosition", 4)
                    Else
                        DoDropDown("ClientPosition", 3)
                    End If
            End Select
        End If

        percentComplete = 0
        ' The NMC block repeats the client block for selected parties whose attorney is outside
        ' the firm.
        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")

        x = 1
        For Each aPartyObject As BranoBexDB.PersonalInjury.MA.Person In NotMyClientsArrayList
            If myBackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If

            percentComplete = percentComplete + 1
            percentCalc = CInt(((percentComplete / NotMyClientsArrayList.Count) * 100))
            myBackgroundWorker.ReportProgress(percentCalc)

            FillParty("NMC", aPartyObject)
            FillParty("NMC" & percentComplete, aPartyObject)

            DoField("NMCNameFML", sbFML_AllNonC.ToString)
            DoField("NMCAll", sbFML_AllNonC.ToString)

            x = x + 1
        Next
        If NotMyClientsArrayList.Count > 0 Then
            FillPartyDropdowns("NMC", NotMyClientsArrayList.Item(0), NotMyClientsArrayList.Count)

            ' Same rule as ClientPosition, applied to NMCPosition from the first party represented
            ' from outside.
            Dim partyType As String = CType(NotMyClientsArrayList.Item(0), BranoBexDB.PersonalInjury.MA.Person).pType
            Select Case partyType
                Case "Plaintiff"
                    If NotMyClientsArrayList.Count > 1 Then
                        DoDropDown("NMCPosition", 2)
                    Else
                        DoDropDown("NMCPosition", 1)
                    End If
                Case "Defendant"
                    If NotMyClientsArrayList.Count > 1 Then
                        DoDropDown("NMCPosition", 4)
                    Else
                        DoDropDown("NMCPosition", 3)
                    End If
            End Select
        End If
        ' Sets the bar to 100 at the end, since the per-group counts need not reach it.
        myBackgroundWorker.ReportProgress(100)
        watch.Stop()
        Dim span = watch.Elapsed
    End Sub
    ''' <summary>
    ''' Writes the same data through FillCell instead of form fields. It has no mail-merge ranges,
    ''' numbered prefixes, grammar dropdowns or client position, and it follows the same
    ''' cancellation and progress rules as MergeDocument.
    ''' </summary>
    Friend Sub MergeSpreadsheet(ByRef theCase As BranoBexDB.TLCase, ByRef myBackgroundWorker As System.ComponentModel.BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Dim watch As Stopwatch = New Stopwatch()

        Dim percentComplete As Integer
        Dim percentCalc As Integer

        myBackgroundWorker.ReportProgress(0)

        Dim PluntiffArrayList As New ArrayList
        Dim AllPluntiffArrayList As New ArrayList
        Dim AllDefendantArrayList As New ArrayList
        Dim DefendantArrayList As New ArrayList
        Dim PlaintiffInsurersArrayList As New ArrayList
        Dim DefendantInsurersArrayList As New ArrayList
        Dim PhysiciansArrayList As New ArrayList
        Dim DecedentArrayList As New ArrayList

        Dim MyClientsArrayList As New ArrayList
        Dim NotMyClientsArrayList As New ArrayList
        Dim AllPeopleArrayList As New ArrayList

        Dim sbFML_P As New System.Text.StringBuilder
        Dim sbFML_AllP As New System.Text.StringBuilder

        Dim sbFML_D As New System.Text.StringBuilder
        Dim sbFML_AllD As New System.Text.StringBuilder

        Dim sbFML_PI As New System.Text.StringBuilder
        Dim sbFML_DI As New System.Text.StringBuilder
        Dim sbFML_Dec As New System.Text.StringBuilder
        Dim sbFML_Phys As New System.Text.StringBuilder

        Dim sbFML_AllC As New System.Text.StringBuilder
        Dim sbFML_AllNonC As New System.Text.StringBuilder

        ' Same loading and sorting as in MergeDocument; the two copies must be kept in step when
        ' the party rules change.
        AllPeopleArrayList = BranoBexDB.PersonalInjury.MA.Person.GetPeople(theCase.index)

        For Each aPartyObject As BranoBexDB.PersonalInjury.MA.Person In AllPeopleArrayList
            If aPartyObject.pType = "Plaintiff" Then
                AllPluntiffArrayList.Add(aPartyObject)
            ElseIf aPartyObject.pType = "Defendant" Then
                AllDefendantArrayList.Add(aPartyObject)
            End If

            If aPartyObject.pSelected = True Then
                Select Case aPartyObject.pType
                    Case "Plaintiff"
                        PluntiffArrayList.Add(aPartyObject)
                    Case "Defendant"
                        DefendantArrayList.Add(aPartyObject)
                    Case "Plaintiff Insurer"
                        PlaintiffInsurersArrayList.Add(aPartyObject)
                    Case "Defendant Insurer"
                        DefendantInsurersArrayList.Add(aPartyObject)
                    Case "Decedent"
                        DecedentArrayList.Add(aPartyObject)
                    Case "Physician"
                        PhysiciansArrayList.Add(aPartyObject)
                End Select

                Dim thisAttorney As BranoBexDB.PersonalInjury.MA.Attorney = BranoBexDB.PersonalInjury.MA.Attorney.GetAttorney(aPartyObject.aReference)
                If thisAttorney.id <> 0 Then
                    If BranoBexDB.Attorney.IsAttorneyInMyFirm(thisAttorney.bboNum) Then
                        MyClientsArrayList.Add(aPartyObject)
                    Else
                        NotMyClientsArrayList.Add(aPartyObject)
                    End If
                End If
            End If
        Next

        ' sbFML_P again lists every plaintiff, selected or not, joined with ", ".
        For Each aPartyObject As BranoBexDB.PersonalInjury.MA.Person In AllPluntiffArrayList
            If sbFML_P.Length > 0 Then
                sbFML_P.Append(", ")
            End If
            sbFML_P.Append(aPartyObject.fml)
        Next

        For Each aPartyObject As BranoBexDB.PersonalInjury.MA.Person In PluntiffArrayList
            If sbFML_AllP.Length > 0 Then
                sbFML_AllP.Append(", ")
            End If
            sbFML_AllP.Append(aPartyObject.fml)
        Next

        For Each aPartyObject As BranoBexDB.PersonalInjury.MA.Person In AllDefendantArrayList
            If sbFML_D.Length > 0 Then
                sbFML_D.Append(", ")
            End If
            sbFML_D.Append(aPartyObject.fml)
        Next

        For Each aPartyObject As BranoBexDB.PersonalInjury.MA.Person In DefendantArrayList
            If sbFML_AllD.Length > 0 Then
                sbFML_AllD.Append(", ")
            End If
            sbFML_AllD.Append(aPartyObject.fml)
        Next

        For Each aPartyObject As BranoBexDB.PersonalInjury.MA.Person In PlaintiffInsurersArrayList
            If sbFML_PI.Length > 0 Then
                sbFML_PI.Append(", ")
            End If
            sbFML_PI.Append(aPartyObject.fml)
        Next

        For Each aPartyObject As BranoBexDB.PersonalInjury.MA.Person In DefendantInsurersArrayList
            If sbFML_DI.Length > 0 Then
                sbFML_DI.Append(", ")
            End If
            sbFML_DI.Append(aPartyObject.fml)
        Next

        For Each aPartyObject As BranoBexDB.PersonalInjury.MA.Person In DecedentArrayList
            If sbFML_Dec.Length > 0 Then
                sbFML_Dec.Append(", ")
            End If
            sbFML_Dec.Append(aPartyObject.fml)
        Next

        For Each aPartyObject As BranoBexDB.PersonalInjury.MA.Person In PhysiciansArrayList
            If sbFML_Phys.Length > 0 Then
                sbFML_Phys.Append(", ")
            End If
            sbFML_Phys.Append(aPartyObject.fml)
        Next

        For Each aPartyObject As BranoBexDB.PersonalInjury.MA.Person In MyClientsArrayList
            If sbFML_AllC.Length > 0 Then
                sbFML_AllC.Append(", ")
            End If
            sbFML_AllC.Append(aPartyObject.fml)
        Next

        For Each aPartyObject As BranoBexDB.PersonalInjury.MA.Person In NotMyClientsArrayList
            If sbFML_AllNonC.Length > 0 Then
                sbFML_AllNonC.Append(", ")
            End If
            sbFML_AllNonC.Append(aPartyObject.fml)
        Next

        watch.Start()

        ' The only cancellation check before the case cells; no mail merge runs on this path.
        If myBackgroundWorker.CancellationPending Then
            e.Cancel = True
            Exit Sub
        End If

        'Related to a single case
        FillCell("CaseName", theCase.caseName)
        ' Case values are written with FillCell only, so no numbered copies are filled here.
        FillCell("Docket", theCase.docketNo)
        FillCell("County", theCase.county)
        ' Only the Division cell is written; this path has no SupDist dropdowns.
        If theCase.division.Length > 0 Then
            FillCell("Division", theCase.division & " Division")
        End If

        'Related to current date
        FillCell("DateCurrent", Date.Today.ToString("d"))
        ' The date cells follow the current culture, as in MergeDocument.
        FillCell("DateCurrentDay", GetDayOrdinal(Date.Today.Day))
        FillCell("DateCurrentMonth", System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.GetMonthName(Date.Today.Month))
        FillCell("DateCurrentYear", Date.Today.Year)

        'Assumes that the first selected plaintiff is the "client"
        If PluntiffArrayList.Count > 0 Then
            ' Accident, admission and disability dates come from the first selected plaintiff in
            ' GetPeople order and stay unwritten if there is none.
            Dim thisPerson As BranoBexDB.PersonalInjury.MA.Person = PluntiffArrayList.Item(0)
            FillCell("DateAccident", thisPerson.doa)
            FillCell("DateAdmission", thisPerson.doh)
            FillCell("DateDisability", thisPerson.ddb)
            thisPerson = Nothing
        End If

        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")

        'Related to all parties
        FillCell("PNameFML", sbFML_P.ToString)
        ' As in the document path, these name every plaintiff and defendant of the case.
        FillCell("DNameFML", sbFML_D.ToString)

        ' No numbered prefix is used here, so every plaintiff targets the same P cells.
        For Each aPartyObject As BranoBexDB.PersonalInjury.MA.Person In PluntiffArrayList
            If myBackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If

            percentComplete = percentComplete + 1
            ' Same progress arithmetic as MergeDocument: selected parties counted over all people,
            ' rounded by CInt.
            percentCalc = CInt(((percentComplete / AllPeopleArrayList.Count) * 100))
            myBackgroundWorker.ReportProgress(percentCalc)

            FillPartyExcel("P", aPartyObject)

            FillCell("PAll", sbFML_P.ToString)
        Next

        For Each aPartyObject As BranoBexDB.PersonalInjury.MA.Person In DefendantArrayList
            If myBackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If

            percentComplete = percentComplete + 1
            percentCalc = CInt(((percentComplete / AllPeopleArrayList.Count) * 100))
            myBackgroundWorker.ReportProgress(percentCalc)

            FillPartyExcel("D", aPartyObject)

            FillCell("DAll", sbFML_D.ToString)
        Next

        ' Insurer, decedent and physician loops repeat the plaintiff pattern with their own
        ' prefixes and joined lists.
        For Each aPartyObject As BranoBexDB.PersonalInjury.MA.Person In PlaintiffInsurersArrayList
            If myBackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If

            percentComplete = percentComplete + 1
            percentCalc = CInt(((percentComplete / AllPeopleArrayList.Count) * 100))
            myBackgroundWorker.ReportProgress(percentCalc)

            FillPartyExcel("PI", aPartyObject)
            FillCell("PIAll", sbFML_PI.ToString)
        Next

        For Each aPartyObject As BranoBexDB.PersonalInjury.MA.Person In DefendantInsurersArrayList
            If myBackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If

            percentComplete = percentComplete + 1
            percentCalc = CInt(((percentComplete / AllPeopleArrayList.Count) * 100))
            myBackgroundWorker.ReportProgress(percentCalc)

            FillPartyExcel("DI", aPartyObject)
            FillCell("DIAll", sbFML_DI.ToString)
        Next

        For Each aPartyObject As BranoBexDB.PersonalInjury.MA.Person In DecedentArrayList
            If myBackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If

            percentComplete = percentComplete + 1
            percentCalc = CInt(((percentComplete / AllPeopleArrayList.Count) * 100))
            myBackgroundWorker.ReportProgress(percentCalc)

            FillPartyExcel("Dec", aPartyObject)
            FillCell("DecAll", sbFML_Dec.ToString)
        Next

        For Each aPartyObject As BranoBexDB.PersonalInjury.MA.Person In PhysiciansArrayList
            If myBackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If

            percentComplete = percentComplete + 1
            percentCalc = CInt(((percentComplete / AllPeopleArrayList.Count) * 100))
            myBackgroundWorker.ReportProgress(percentCalc)

            FillPartyExcel("Dr", aPartyObject)
            FillCell("DrAll", sbFML_Phys.ToString)
        Next

        'Related to attorney representation
        percentComplete = 0
        ' The counter is reset so the client groups run 0 to 100 on their own sizes.
        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")

        For Each aPartyObject As BranoBexDB.PersonalInjury.MA.Person In MyClientsArrayList
            If myBackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If

            percentComplete = percentComplete + 1
            percentCalc = CInt(((percentComplete / MyClientsArrayList.Count) * 100))
            myBackgroundWorker.ReportProgress(percentCalc)

            FillPartyExcel("C", aPartyObject)
            ' Only CNameFML gets the client list here; this path writes no CAll cell.
            FillCell("CNameFML", sbFML_AllC.ToString)
        Next

        percentComplete = 0
        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")

        For Each aPartyObject As BranoBexDB.PersonalInjury.MA.Person In NotMyClientsArrayList
            If myBackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If

            percentComplete = percentComplete + 1
            percentCalc = CInt(((percentComplete / NotMyClientsArrayList.Count) * 100))
            myBackgroundWorker.ReportProgress(percentCalc)

            FillPartyExcel("NMC", aPartyObject)
            ' NMCNameFML gets the joined list of parties represented from outside on each pass.
            FillCell("NMCNameFML", sbFML_AllNonC.ToString)
        Next

        ' Final 100 for the same reason as in MergeDocument.
        myBackgroundWorker.ReportProgress(100)
        watch.Stop()
        Dim span = watch.Elapsed
    End Sub
    ''' <summary>
    ''' Writes one person's data under field_prefix through DoField, so each name also fills
    ''' numbered copies where the template has them. Example with prefix P2: P2FirstName, P2City,
    ''' P2SSN, and attorney fields under P2A such as P2AName.
    ''' </summary>
    Private Sub FillParty(ByVal field_prefix As String, ByRef thisParty As BranoBexDB.PersonalInjury.MA.Person)
        DoField(field_prefix & "FullName", thisParty.fml)

        DoField(field_prefix & "Name", thisParty.fml)
        ' The list prefixes are skipped because MergeDocument writes PNameFML, DNameFML, CNameFML
        ' and NMCNameFML with comma-joined names. Numbered prefixes like P1 are not skipped, so
        ' P1NameFML gets the single name.
        If field_prefix <> "P" And field_prefix <> "D" And field_prefix <> "C" And field_prefix <> "NMC" Then
            DoField(field_prefix & "NameFML", thisParty.fml)
        End If
        ' NameFML2 and NameLFM are written for every prefix, including P, D, C and NMC.
        DoField(field_prefix & "NameFML2", thisParty.fml)
        DoField(field_prefix & "NameLFM", thisParty.lfm)
        DoField(field_prefix & "FirstName", thisParty.firstName)
        DoField(field_prefix & "MiddleName", thisParty.middleName)
        DoField(field_prefix & "LastName", thisParty.lastName)

        DoField(field_prefix & "NameF", thisParty.firstName)
        DoField(field_prefix & "NameM", thisParty.middleName)
        DoField(field_prefix & "NameL", thisParty.lastName)
        DoField(field_prefix & "Address1", thisParty.address1)
        DoField(field_prefix & "Address2", thisParty.address2)
        DoField(field_prefix & "City", thisParty.city)
        DoField(field_prefix & "State", thisParty.state)
        DoField(field_prefix & "StateFull", thisParty.stateFull)
        DoField(field_prefix & "Zip", thisParty.zip)
        ' Four spellings of AddressString all get StreetAddress, so a template using any of them
        ' is filled; the fuller AddressString value goes to AddressStringLong.
        DoField(field_prefix & "AddressString", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStrin", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStri", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStr", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStringLong", thisParty.AddressString)
        DoField(field_prefix & "AddressBlock", thisParty.AddressBlock)
        DoField(field_prefix & "CityStateZ", thisParty.CityStateZip)

        ' Short aliases for the same three address forms as above.
        DoField(field_prefix & "StAddr", thisParty.StreetAddress)
        DoField(field_prefix & "FullStAddr", thisParty.AddressString)
        DoField(field_prefix & "BlkAddr", thisParty.AddressBlock)

        ' Identifiers and dates are passed as Person holds them; no formatting happens here.
        DoField(field_prefix & "SSN", thisParty.ssn)
        DoField(field_prefix & "DOB", thisParty.dob)

        DoField(field_prefix & "phone", thisParty.phone)

        DoField(field_prefix & "RefNo", thisParty.custom1)

        DoField(field_prefix & "DOD", thisParty.dod)
        DoField(field_prefix & "DOE", thisParty.doe)

        DoField(field_prefix & "DOH", thisParty.doh)
        DoField(field_prefix & "DDB", thisParty.ddb)
        DoField(field_prefix & "DOA", thisParty.doa)

        ' Only plaintiffs and defendants tick a checkbox, named with the prefix, such as
        ' P1chkPlaintiff; other roles tick none.
        Select Case thisParty.pType
            Case "Plaintiff"
                FillCheckbox(field_prefix & "chkPlaintiff", True)
            Case "Defendant"
                FillCheckbox(field_prefix & "chkDefendant", True)
        End Select

        ' Unlike the sort in MergeDocument, the id is not checked here, so the A fields are filled
        ' from whatever GetAttorney returns for the reference.
        Dim thisAttorney As BranoBexDB.PersonalInjury.MA.Attorney = BranoBexDB.PersonalInjury.MA.Attorney.GetAttorney(thisParty.aReference)
        FillAttorney(field_prefix & "A", thisAttorney)
    End Sub
    ''' <summary>
    ''' Same mapping as FillParty but to single cells through FillCell. It has no numbered copies,
    ''' no CityStateZ, StAddr, FullStAddr or BlkAddr aliases, and no role checkboxes.
    ''' </summary>
    Private Sub FillPartyExcel(ByVal field_prefix As String, ByRef thisParty As BranoBexDB.PersonalInjury.MA.Person)
        FillCell(field_prefix & "FullName", thisParty.fml)

        FillCell(field_prefix & "Name", thisParty.fml)

        ' Same exclusion as in FillParty, so the joined lists in PNameFML, DNameFML, CNameFML and
        ' NMCNameFML are not replaced by one name.
        If field_prefix <> "P" And field_prefix <> "D" And field_prefix <> "C" And field_prefix <> "NMC" Then
            FillCell(field_prefix & "NameFML", thisParty.fml)
        End If
        FillCell(field_prefix & "NameFML2", thisParty.fml)
        FillCell(field_prefix & "NameLFM", thisParty.lfm)
        FillCell(field_prefix & "FirstName", thisParty.firstName)
        FillCell(field_prefix & "MiddleName", thisParty.middleName)
        FillCell(field_prefix & "LastName", thisParty.lastName)
        FillCell(field_prefix & "NameF", thisParty.firstName)
        FillCell(field_prefix & "NameM", thisParty.middleName)
        FillCell(field_prefix & "NameL", thisParty.lastName)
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
        FillCell(field_prefix & "AddressBlock", thisParty.AddressBlock)

        FillCell(field_prefix & "SSN", thisParty.ssn)
        FillCell(field_prefix & "DOB", thisParty.dob)

        FillCell(field_prefix & "phone", thisParty.phone)

        FillCell(field_prefix & "RefNo", thisParty.custom1)

        FillCell(field_prefix & "DOD", thisParty.dod)
        FillCell(field_prefix & "DOE", thisParty.doe)

        FillCell(field_prefix & "DOH", thisParty.doh)
        FillCell(field_prefix & "DDB", thisParty.ddb)
        FillCell(field_prefix & "DOA", thisParty.doa)

        ' Attorney cells use the prefix plus "A", such as DIA for a defendant insurer's attorney.
        Dim thisAttorney As BranoBexDB.PersonalInjury.MA.Attorney = BranoBexDB.PersonalInjury.MA.Attorney.GetAttorney(thisParty.aReference)
        FillAttorneyExcel(field_prefix & "A", thisAttorney)
    End Sub
    ''' <summary>
    ''' Sets a group's grammar dropdowns by index. With more than one party, Party, PParty and sp
    ''' take 1, while ssp and the four pronoun dropdowns take 2. With one party, the first three
    ''' take 0 and the rest follow gender, which is the only use of thisParty.
    ''' </summary>
    Private Sub FillPartyDropdowns(ByVal field_prefix As String, ByRef thisParty As BranoBexDB.PersonalInjury.MA.Person, ByVal party_count As Integer)
        If party_count > 1 Then
            DoDropDown(field_prefix & "Party", 1) ' Dropdown { "party"  | parties }
            DoDropDown(field_prefix & "PParty", 1) ' Dropdown { "Party" | Parties }
            DoDropDown(field_prefix & "sp", 1) ' Dropdown { "s" or "" } (used like: Plaintiff(s))
            ' ssp and the pronouns share index 2 for both the plural case and unknown gender.
            DoDropDown(field_prefix & "ssp", 2)

            DoDropDown(field_prefix & "Pronoun", 2)
            DoDropDown(field_prefix & "2Pronoun", 2)
            DoDropDown(field_prefix & "pPronoun", 2)
            DoDropDown(field_prefix & "p2Pronoun", 2)
        Else
            DoDropDown(field_prefix & "Party", 0) ' Dropdown { "party"  | parties }
            DoDropDown(field_prefix & "PParty", 0) ' Dropdown { "Party" | Parties }
            DoDropDown(field_prefix & "sp", 0) ' Dropdown { "s" or "" } (used like: Plaintiff(s))

            ' gender is compared as text: "0" gives index 1, "1" gives index 0, and any other
            ' value, empty included, gives 2. Example: one female decedent sets DecPronoun and
            ' Decssp to 0.
            Select Case thisParty.gender
                Case "0" ' Male
                    DoDropDown(field_prefix & "Pronoun", 1)
                    DoDropDown(field_prefix & "2Pronoun", 1)
                    DoDropDown(field_prefix & "pPronoun", 1)
                    DoDropDown(field_prefix & "p2Pronoun", 1)

                    DoDropDown(field_prefix & "ssp", 1)
                Case "1" ' Female
                    DoDropDown(field_prefix & "Pronoun", 0)
                    DoDropDown(field_prefix & "2Pronoun", 0)
                    DoDropDown(field_prefix & "pPronoun", 0)
                    DoDropDown(field_prefix & "p2Pronoun", 0)

                    DoDropDown(field_prefix & "ssp", 0)
                Case Else ' If gender wasn't set
                    DoDropDown(field_prefix & "Pronoun", 2)
                    DoDropDown(field_prefix & "2Pronoun", 2)
                    DoDropDown(field_prefix & "pPronoun", 2)
                    DoDropDown(field_prefix & "p2Pronoun", 2)

                    DoDropDown(field_prefix & "ssp", 2)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Writes an attorney's data under a prefix that already ends in A, through DoField, so
    ''' numbered copies are filled too.
    ''' </summary>
    Private Sub FillAttorney(ByVal field_prefix As String, ByRef thisParty As BranoBexDB.PersonalInjury.MA.Attorney)
        DoField(field_prefix & "FullName", thisParty.fullName)
        DoField(field_prefix & "NameFML", thisParty.fullName)
        DoField(field_prefix & "Name", thisParty.fullName)
        DoField(field_prefix & "NameF", thisParty.firstName)
        DoField(field_prefix & "NameL", thisParty.lastName)
        DoField(field_prefix & "FirmName", thisParty.firmName)
        ' Firm and FirmName are written here and again in lower case at the end, covering both
        ' spellings of each name.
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
        ' AddressBlockShort takes the plain AddressBlock, while AddressBlock itself takes
        ' AttorneyAddressBlock; BlkAddr below also uses the plain one.
        DoField(field_prefix & "AddressBlockShort", thisParty.AddressBlock)
        DoField(field_prefix & "AddressBlock", thisParty.AttorneyAddressBlock)
        DoField(field_prefix & "CityStateZ", thisParty.CityStateZip)

        DoField(field_prefix & "StAddr", thisParty.StreetAddress)
        DoField(field_prefix & "FullStAddr", thisParty.AddressString)
        DoField(field_prefix & "BlkAddr", thisParty.AddressBlock)

        ' BBONum is the value MergeDocument uses to decide whether the attorney belongs to the
        ' firm.
        DoField(field_prefix & "BBONum", thisParty.bboNum)
        DoField(field_prefix & "phone", thisParty.phone)
        DoField(field_prefix & "fax", thisParty.fax)
        DoField(field_prefix & "email", thisParty.email)

        DoField(field_prefix & "firm", thisParty.firmName)
        DoField(field_prefix & "firmName", thisParty.firmName)
    End Sub
    ''' <summary>
    ''' Cell counterpart of FillAttorney, without the CityStateZ, StAddr, FullStAddr and BlkAddr
    ''' aliases.
    ''' </summary>
    Private Sub FillAttorneyExcel(ByVal field_prefix As String, ByRef thisParty As BranoBexDB.PersonalInjury.MA.Attorney)
        FillCell(field_prefix & "FullName", thisParty.fullName)
        FillCell(field_prefix & "NameFML", thisParty.fullName)
        FillCell(field_prefix & "Name", thisParty.fullName)
        FillCell(field_prefix & "NameF", thisParty.firstName)
        FillCell(field_prefix & "NameL", thisParty.lastName)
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
    ''' Writes the base name, then name1, name2 and so on up to name20, stopping at the first
    ''' missing numbered name. Example: with CaseName, CaseName1 and CaseName2 in documentFields, it
    ''' writes those three and stops at CaseName3.
    ''' </summary>
    Private Sub DoField(ByVal field_name As String, ByVal stringData As String)
        FillField(field_name, stringData)

        ' Fill Field1-field20. This way they can have up to 20 parties with different names in their form.
        For y As Integer = 1 To 20
            ' execute if the field exists in the form you are filling.
            If y > 1 And documentFields.ContainsKey(field_name & y) = False Then
                Exit For
            End If

            FillField(field_name & y, stringData)
        Next
    End Sub
    ''' <summary>
    ''' Same base-plus-numbered pattern as DoField, applied to dropdown selections with the same
    ''' index for every copy.
    ''' </summary>
    Private Sub DoDropDown(ByVal field_name As String, ByVal selected_index As Integer)
        FillDropdown(field_name, selected_index)

        For y As Integer = 1 To 20
            ' execute if the field exists in the form you are filling.
            If y > 1 And documentFields.ContainsKey(field_name & y) = False Then
                Exit For
            End If
            FillDropdown(field_name & y, selected_index)
        Next
    End Sub
End Module
