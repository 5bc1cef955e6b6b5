' Fills a merge template with one case's data, either as a document through MergeDocument or as a
' spreadsheet through MergeSpreadsheet. Each entry point loads the case's people once and sorts
' them three ways: into role lists by pType, into petitioner and respondent lists by pPosition,
' and into client lists by their attorney's firm. It then writes the case and date fields and
' walks the lists in a fixed order, filling each person's fields under a role prefix plus a
' running number such as PR2. The document path also sets dropdowns and runs mail-merge regions.
' Both paths report progress to a BackgroundWorker and stop with e.Cancel set once cancellation is
' pending.
Imports System.ComponentModel
Imports System.Text
Imports BranoBexDB

''' <summary>
''' Holds no fields of its own. Every role list lives inside a single merge call, so each call sorts
''' the case's people from scratch, and two merges of the same case share nothing kept here.
''' </summary>
Module MAProbateMerge

    ''' <summary>
    ''' Builds the role lists, then writes in this order: case and date fields, the court address,
    ''' and the single parties DE, DR, PS and SW. Next come the role lists AD, EX, PR, SR, DH, DV,
    ''' WA, PW, WH, GU, PG, CO, PC, GC, BE, SE, SS, TE, TR and FI, and last PE, RE, MO, FA, PA, C
    ''' and NMC. Each list writes its members, then a Names field, then list-level dropdowns, then
    ''' its mail-merge region if the template has one. Cancelling stops between people and leaves
    ''' what was already written in place.
    ''' </summary>
    Friend Sub MergeDocument(ByRef theCase As TLCase, ByRef myBackgroundWorker As BackgroundWorker, ByVal e As DoWorkEventArgs)
        ' Progress counter. It runs on across the role lists up to FI, so their percentages are
        ' measured against the whole people count. It is reset to 0 before the petitioners and
        ' before each later list.
        Dim i As Integer = 0

        Dim stopWatch = New Stopwatch()
        myBackgroundWorker.ReportProgress(0)
        Dim petitioners As New ArrayList()
        Dim respondents As New ArrayList()
        ' Starts as a new Person so that FillParty("DE") below has an object to read even when the
        ' case has no Decedent. When several people carry that pType, the last one in GetPeople
        ' order replaces the earlier ones. The physician, psychologist and socialworker variables
        ' follow the same rule.
        Dim decedent As New BranoBexDB.Probate.Common.Person
        Dim admins As New ArrayList
        Dim execs As New ArrayList
        Dim pers_reps As New ArrayList
        Dim special_reps As New ArrayList
        Dim decedent_heirs As New ArrayList
        Dim decedent_devisees As New ArrayList
        Dim wards As New ArrayList
        Dim ward_heirs As New ArrayList
        Dim guardians As New ArrayList
        Dim conservators As New ArrayList
        Dim beneficiaries As New ArrayList
        Dim settlors As New ArrayList
        Dim spouses As New ArrayList
        Dim testators As New ArrayList
        Dim trustees As New ArrayList
        Dim physician As New BranoBexDB.Probate.Common.Person
        Dim psychologist As New BranoBexDB.Probate.Common.Person
        Dim socialworker As New BranoBexDB.Probate.Common.Person
        Dim mothers As New ArrayList
        Dim fathers As New ArrayList
        Dim parents As New ArrayList
        Dim prop_p_guardians As New ArrayList
        Dim prop_p_conservators As New ArrayList
        ' Receives both guardians and conservators in GetPeople order, and that order sets the GC
        ' numbering. For example, people typed Guardian, Conservator, Guardian become GC1, GC2 and
        ' GC3, while they are also GU1, CO1 and GU2.
        Dim b_and_c As New ArrayList
        Dim prop_wards As New ArrayList
        Dim fiduciaries As New ArrayList

        ' Filled by the attorney check at the end of the sorting loop. People whose attorney
        ' lookup returns id 0 go into neither client list.
        Dim myFirmClients As New ArrayList
        Dim notMyFirmClients As New ArrayList
        Dim people As New ArrayList
        ' The order of this list sets the numbering within every role, such as AD1 and AD2.
        people = BranoBexDB.Probate.Common.Person.GetPeople(theCase.index)


        ' Each person passes through two independent Select Case blocks, so one person can sit in
        ' a position list and a role list at once. That person is then filled under both prefixes,
        ' such as PE1 and AD1. A pType not listed below puts the person in no role list, but the
        ' position and client checks still apply.
        For Each thisPerson As BranoBexDB.Probate.Common.Person In people
            ' Only the codes "P" and "R" are sorted. Any other pPosition leaves the person out of
            ' both PE and RE.
            Select Case thisPerson.pPosition
                Case "P"
                    petitioners.Add(thisPerson)
                Case "R"
                    respondents.Add(thisPerson)
            End Select
            Select Case thisPerson.pType
                Case "Decedent"
                    decedent = thisPerson
                Case "Administrator"
                    admins.Add(thisPerson)
                Case "Executor"
                    execs.Add(thisPerson)
                Case "Devisee"
                    decedent_devisees.Add(thisPerson)
                Case "Personal Representative"
                    pers_reps.Add(thisPerson)
                Case "Special Personal Representative"
                    special_reps.Add(thisPerson)
                Case "Decedent Heir"
                    decedent_heirs.Add(thisPerson)
                Case "Ward"
                    wards.Add(thisPerson)
                Case "Ward Heir"
                    ward_heirs.Add(thisPerson)
                Case "Guardian"
                    guardians.Add(thisPerson)
                    b_and_c.Add(thisPerson)
                Case "Conservator"
                    conservators.Add(thisPerson)
                    b_and_c.Add(thisPerson)
                Case "Beneficiary"
                    beneficiaries.Add(thisPerson)
                Case "Settlor"
                    settlors.Add(thisPerson)
                Case "Spouse"
                    spouses.Add(thisPerson)
                Case "Testator"
                    testators.Add(thisPerson)
                Case "Trustee"
                    trustees.Add(thisPerson)
                Case "Physician"
                    physician = thisPerson
                Case "Psychologist"
                    psychologist = thisPerson
                Case "Social Worker"
                    socialworker = thisPerson
                ' In this merge, mothers and fathers come from pType, while MergeSpreadsheet picks
                ' them from the relationship text. Both also go into parents in GetPeople order,
                ' so the PA numbering mixes mothers and fathers.
                Case "Mother"
                    mothers.Add(thisPerson)
                    parents.Add(thisPerson)
                Case "Father"
                    fathers.Add(thisPerson)
                    parents.Add(thisPerson)
                Case "Proposed Guardian"
                    prop_p_guardians.Add(thisPerson)
                Case "Proposed Conservator"
                    prop_p_conservators.Add(thisPerson)
                Case "Fiduciary"
                    fiduciaries.Add(thisPerson)
                Case "Proposed Ward"
                    prop_wards.Add(thisPerson)

            End Select

            ' Looked up once per person here to sort clients. FillParty looks the same attorney up
            ' again later to fill the attorney fields.
            Dim c As BranoBexDB.Probate.Common.Attorney = BranoBexDB.Probate.Common.Attorney.GetAttorney(thisPerson.aRef)
            If c.id <> 0 Then
                ' The firm test uses the attorney's bboNum, not the id. A nonzero id whose bboNum
                ' is outside the firm puts the person in notMyFirmClients.
                If BranoBexDB.Attorney.IsAttorneyInMyFirm(c.bboNum) Then
                    myFirmClients.Add(thisPerson)
                Else
                    notMyFirmClients.Add(thisPerson)
                End If
            End If
        Next

        ' Runs once after all people are sorted, so executors are copied in only when the
        ' case has no personal representative. The numbering of PR1, PR2 and so on follows
        ' the order GetPeople returns.
        If pers_reps.Count = 0 And execs.Count > 0 Then
            pers_reps.AddRange(execs)
        End If
        ' Same rule for special representatives: administrators are copied in only when
        ' the case has no special representative.
        If special_reps.Count = 0 And admins.Count > 0 Then
            special_reps.AddRange(admins)
        End If


        ' Timing starts after the people are loaded and sorted, so the elapsed span covers only
        ' the field writes.
        stopWatch.Start()


        ' Checked before any field is written, so a cancel that arrived during sorting leaves the
        ' template untouched by this call.
        If myBackgroundWorker.CancellationPending = True Then
            e.Cancel = True
            Exit Sub
        End If
        ' CaseDivision and CaseCounty both take the county. TrustName comes from the case's
        ' custom2 value.
        DoField("CaseName", theCase.caseName)
        DoField("CaseDocket", theCase.docketNo)
        DoField("CaseDivision", theCase.county)
        DoField("CaseCounty", theCase.county)
        DoField("TrustName", theCase.custom2)
        ' The date fields use today's date and the current culture: "d" gives the short date
        ' pattern, GetMonthName gives the full month name, and "yy" keeps a leading zero. Day and
        ' Year are integers passed to DoField's String parameter, so they arrive as plain digit
        ' strings. DateMonth and DateCurrentMonth carry the same value, as do DateYear and
        ' DateCurrentYear.
        DoField("DateCurrent", DateTime.Today.ToString("d"))
        DoField("DateCurrentDay", DateTime.Today.Day)
        DoField("DateNum", MergeUtils.GetDayOrdinal(DateTime.Today.Day))
        DoField("DateMonth", System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.GetMonthName(DateTime.Today.Month))
        DoField("DateCurrentMonth", System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.GetMonthName(DateTime.Today.Month))
        DoField("DateYear", DateTime.Today.Year)
        DoField("DateCurrentYear", DateTime.Today.Year)
        DoField("TwoDigitYear", DateTime.Today.ToString("yy"))
        ' The court address fields are chosen from the same county value that fills CaseCounty.
        FillMACourtAddress(theCase.county)
        ' Reports the status text at 0 percent before the role loops start reporting their own
        ' percentages.
        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")
        ' The four single parties use bare prefixes with no number, so their fields are
        ' DEFullName, DRFullName and so on. Each one's attorney fields go under the prefix plus
        ' "A", such as DEA.
        FillParty("DE", decedent)
        FillParty("DR", physician)
        FillParty("PS", psychologist)
        FillParty("SW", socialworker)
        Dim percent As Integer
        Dim counter As Integer = 1
        ' This loop sets the pattern shared by every list loop below. It checks for cancellation,
        ' advances i, reports a percentage, fills the member under the prefix plus counter (AD1,
        ' AD2 and so on), then advances counter. The body runs only when the list has members, so
        ' the division below never sees a zero count.
        For Each admin As BranoBexDB.Probate.Common.Person In admins
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            i += 1
            ' "/" divides as Double, and the assignment rounds to the nearest Integer, with halves
            ' going to even. With 8 people, the first write gives 1 / 8 * 100 = 12.5 and reports
            ' 12. The third gives 37.5 and reports 38.
            percent = i / people.Count * 100
            myBackgroundWorker.ReportProgress(percent)
            FillParty("AD" & counter, admin)
            counter += 1
        Next
        ' Joins the members' fml names with ", " for the ADNames field. An empty list writes an
        ' empty string.
        DoField("ADNames", MakeNameList(admins))
        ' The second argument is the constant 1, which becomes the string "1". So with 0 or 1
        ' administrators, the list-level dropdowns take the Case "1" branch (index 0 throughout),
        ' and with 2 or more they take the plural branch. Each person's own dropdowns, set in
        ' FillParty under AD1, AD2 and so on, use that person's gender instead.
        FillPartyDropdowns("AD", 1, admins.Count)


        ' The region merge runs only when the template holds a range named Administrators.
        ' MailMerge.Execute receives the same list whose members were just written field by field
        ' above.
        If MergeUtils.MergeRangeExists("Administrators") Then
            MergeUtils.docObject.MailMerge.Execute(admins, "Administrators")
        End If




        ' Each list restarts its counter, so numbering is per role: the first executor is EX1
        ' however many administrators came before.
        counter = 1
        For Each exec As BranoBexDB.Probate.Common.Person In execs
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            i += 1
            percent = i / people.Count * 100
            myBackgroundWorker.ReportProgress(percent)
            FillParty("EX" & counter, exec)
            counter += 1
        Next
        DoField("EXNames", MakeNameList(execs))
        FillPartyDropdowns("EX", 1, execs.Count)


        If MergeUtils.MergeRangeExists("Executors") Then
            MergeUtils.docObject.MailMerge.Execute(execs, "Executors")
        End If

        counter = 1
        ' When the fallback above copied executors in, these are the same people already written
        ' as EX1, EX2 and so on. They are now written again as PR1, PR2.
        For Each pers_rep As BranoBexDB.Probate.Common.Person In pers_reps
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            i += 1
            percent = i / people.Count * 100
            myBackgroundWorker.ReportProgress(percent)
            FillParty("PR" & counter, pers_rep)
            counter += 1
        Next
        DoField("PRNames", MakeNameList(pers_reps))
        FillPartyDropdowns("PR", 1, pers_reps.Count)
        If MergeUtils.MergeRangeExists("PersonalRepresentatives") Then
            MergeUtils.docObject.MailMerge.Execute(pers_reps, "PersonalRepresentatives")
        End If


        counter = 1
        ' Likewise, when the administrator fallback ran, the SR entries repeat the AD entries in
        ' the same order.
        For Each spec_rep As BranoBexDB.Probate.Common.Person In special_reps
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            i += 1
            percent = i / people.Count * 100
            myBackgroundWorker.ReportProgress(percent)
            FillParty("SR" & counter, spec_rep)
            counter += 1
        Next
        DoField("SRNames", MakeNameList(special_reps))
        FillPartyDropdowns("SR", 1, special_reps.Count)

        If MergeUtils.MergeRangeExists("SpecialPersonalRepresentatives") Then
            MergeUtils.docObject.MailMerge.Execute(special_reps, "SpecialPersonalRepresentatives")
        End If


        counter = 1
        ' Only people typed "Decedent Heir" land here. "Ward Heir" goes to ward_heirs, and since
        ' Select Case picks one branch per person, the two heir lists never overlap.
        For Each d_heir As BranoBexDB.Probate.Common.Person In decedent_heirs
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            i += 1
            percent = i / people.Count * 100
            myBackgroundWorker.ReportProgress(percent)
            FillParty("DH" & counter, d_heir)
            counter += 1
        Next
        DoField("DHNames", MakeNameList(decedent_heirs))
        FillPartyDropdowns("DH", 1, decedent_heirs.Count)
        If MergeUtils.MergeRangeExists("DecedentHeirs") Then
            MergeUtils.docObject.MailMerge.Execute(decedent_heirs, "DecedentHeirs")
        End If

        counter = 1
        ' Devisees are written only by this document merge. MergeSpreadsheet has no Devisee case,
        ' so it has no DV cells.
        For Each devisee As BranoBexDB.Probate.Common.Person In decedent_devisees
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            i += 1
            percent = i / people.Count * 100
            myBackgroundWorker.ReportProgress(percent)
            FillParty("DV" & counter, devisee)
            counter += 1
        Next
        DoField("DVNames", MakeNameList(decedent_devisees))
        FillPartyDropdowns("DV", 1, decedent_devisees.Count)
        If MergeUtils.MergeRangeExists("Devisees") Then
            MergeUtils.docObject.MailMerge.Execute(decedent_devisees, "Devisees")
        End If

        counter = 1
        For Each ward As BranoBexDB.Probate.Common.Person In wards
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            i += 1
            percent = i / people.Count * 100
            myBackgroundWorker.ReportProgress(percent)
            FillParty("WA" & counter, ward)
            counter += 1
        Next
        DoField("WANames", MakeNameList(wards))
        FillPartyDropdowns("WA", 1, wards.Count)
        If MergeUtils.MergeRangeExists("Wards") Then
            MergeUtils.docObject.MailMerge.Execute(wards, "Wards")
        End If

        counter = 1
        ' People typed "Proposed Ward" get the PW prefix, which is separate from the WA prefix
        ' used for wards. A person has a single pType, so nobody falls into both lists.
        For Each prop_ward As BranoBexDB.Probate.Common.Person In prop_wards
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            i += 1
            percent = i / people.Count * 100
            myBackgroundWorker.ReportProgress(percent)
            FillParty("PW" & counter, prop_ward)
            counter += 1
        Next
        DoField("PWNames", MakeNameList(prop_wards))
        FillPartyDropdowns("PW", 1, prop_wards.Count)
        If MergeUtils.MergeRangeExists("ProposedWards") Then
            MergeUtils.docObject.MailMerge.Execute(prop_wards, "ProposedWards")
        End If

        counter = 1
        For Each ward_heir As BranoBexDB.Probate.Common.Person In ward_heirs
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            i += 1
            percent = i / people.Count * 100
            myBackgroundWorker.ReportProgress(percent)
            FillParty("WH" & counter, ward_heir)
            counter += 1
        Next
        DoField("WHNames", MakeNameList(ward_heirs))
        FillPartyDropdowns("WH", 1, ward_heirs.Count)
        If MergeUtils.MergeRangeExists("WardHeirs") Then
            MergeUtils.docObject.MailMerge.Execute(ward_heirs, "WardHeirs")
        End If

        counter = 1
        For Each guardian As BranoBexDB.Probate.Common.Person In guardians
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            i += 1
            percent = i / people.Count * 100
            myBackgroundWorker.ReportProgress(percent)
            FillParty("GU" & counter, guardian)
            counter += 1
        Next
        DoField("GUNames", MakeNameList(guardians))
        FillPartyDropdowns("GU", 1, guardians.Count)
        If MergeUtils.MergeRangeExists("Guardians") Then
            MergeUtils.docObject.MailMerge.Execute(guardians, "Guardians")
        End If


        counter = 1
        ' prop_p_guardians holds only pType "Proposed Guardian". These people are not added to
        ' b_and_c, so they get no GC numbers; the same holds for proposed conservators.
        For Each p_guardian As BranoBexDB.Probate.Common.Person In prop_p_guardians
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            i += 1
            percent = i / people.Count * 100
            myBackgroundWorker.ReportProgress(percent)
            FillParty("PG" & counter, p_guardian)
            counter += 1
        Next
        DoField("PGNames", MakeNameList(prop_p_guardians))
        FillPartyDropdowns("PG", 1, prop_p_guardians.Count)
        If MergeUtils.MergeRangeExists("ProposedGuardians") Then
            MergeUtils.docObject.MailMerge.Execute(prop_p_guardians, "ProposedGuardians")
        End If


        counter = 1
        For Each conservator As BranoBexDB.Probate.Common.Person In conservators
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            i += 1
            percent = i / people.Count * 100
            myBackgroundWorker.ReportProgress(percent)
            FillParty("CO" & counter, conservator)
            counter += 1
        Next
        DoField("CONames", MakeNameList(conservators))
        FillPartyDropdowns("CO", 1, conservators.Count)
        If MergeUtils.MergeRangeExists("Conservators") Then
            MergeUtils.docObject.MailMerge.Execute(conservators, "Conservators")
        End If

        counter = 1
        For Each p_conservator As BranoBexDB.Probate.Common.Person In prop_p_conservators
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            i += 1
            percent = i / people.Count * 100
            myBackgroundWorker.ReportProgress(percent)
            FillParty("PC" & counter, p_conservator)
            counter += 1
        Next
        DoField("PCNames", MakeNameList(prop_p_conservators))
        FillPartyDropdowns("PC", 1, prop_p_conservators.Count)
        If MergeUtils.MergeRangeExists("ProposedConservators") Then
            MergeUtils.docObject.MailMerge.Execute(prop_p_conservators, "ProposedConservators")
        End If

        counter = 1
        ' Writes everyone already written under GU or CO a second time under GC, in the combined
        ' order set while sorting.
        For Each gc As BranoBexDB.Probate.Common.Person In b_and_c
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            percent = i / people.Count * 100
            myBackgroundWorker.ReportProgress(percent)
            FillParty("GC" & counter, gc)
            counter += 1
        Next
        ' GCNames lists guardians and conservators together, while GUNames and CONames above list
        ' each group alone.
        DoField("GCNames", MakeNameList(b_and_c))
        FillPartyDropdowns("GC", 1, b_and_c.Count)
        If MergeUtils.MergeRangeExists("GuardiansOrConservators") Then
            MergeUtils.docObject.MailMerge.Execute(b_and_c, "GuardiansOrConservators")
        End If

        counter = 1
        For Each beneficiary As BranoBexDB.Probate.Common.Person In beneficiaries
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            i += 1
            percent = i / people.Count * 100
            myBackgroundWorker.ReportProgress(percent)
            FillParty("BE" & counter, beneficiary)
            counter += 1
        Next
        DoField("BENames", MakeNameList(beneficiaries))
        FillPartyDropdowns("BE", 1, beneficiaries.Count)
        If MergeUtils.MergeRangeExists("Beneficiaries") Then
            MergeUtils.docObject.MailMerge.Execute(beneficiaries, "Beneficiaries")
        End If

        counter = 1
        For Each settlor As BranoBexDB.Probate.Common.Person In settlors
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            i += 1
            percent = i / people.Count * 100
            myBackgroundWorker.ReportProgress(percent)
            FillParty("SE" & counter, settlor)
            counter += 1
        Next
        DoField("SENames", MakeNameList(settlors))
        FillPartyDropdowns("SE", 1, settlors.Count)
        If MergeUtils.MergeRangeExists("Settlors") Then
            MergeUtils.docObject.MailMerge.Execute(settlors, "Settlors")
        End If

        counter = 1
        For Each spouse As BranoBexDB.Probate.Common.Person In spouses
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            i += 1
            percent = i / people.Count * 100
            myBackgroundWorker.ReportProgress(percent)
            FillParty("SS" & counter, spouse)
            counter += 1
        Next
        DoField("SSNames", MakeNameList(spouses))
        FillPartyDropdowns("SS", 1, spouses.Count)
        If MergeUtils.MergeRangeExists("Spouses") Then
            MergeUtils.docObject.MailMerge.Execute(spouses, "Spouses")
        End If

        counter = 1
        For Each testator As BranoBexDB.Probate.Common.Person In testators
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            i += 1
            percent = i / people.Count * 100
            myBackgroundWorker.ReportProgress(percent)
            FillParty("TE" & counter, testator)
            counter += 1
        Next
        DoField("TENames", MakeNameList(testators))
        FillPartyDropdowns("TE", 1, testators.Count)
        If MergeUtils.MergeRangeExists("Testators") Then
            MergeUtils.docObject.MailMerge.Execute(testators, "Testators")
        End If

        counter = 1
        For Each trustee As BranoBexDB.Probate.Common.Person In trustees
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            i += 1
            percent = i / people.Count * 100
            myBackgroundWorker.ReportProgress(percent)
            FillParty("TR" & counter, trustee)
            counter += 1
        Next
        DoField("TRNames", MakeNameList(trustees))
        FillPartyDropdowns("TR", 1, trustees.Count)
        If MergeUtils.MergeRangeExists("Trustees") Then
            MergeUtils.docObject.MailMerge.Execute(trustees, "Trustees")
        End If

        counter = 1
        ' Last of the role lists that share the running counter i. From here on, progress is
        ' scaled per list.
        For Each fiduciary As BranoBexDB.Probate.Common.Person In fiduciaries
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            i += 1
            percent = i / people.Count * 100
            myBackgroundWorker.ReportProgress(percent)
            FillParty("FI" & counter, fiduciary)
            counter += 1
        Next
        DoField("FINames", MakeNameList(fiduciaries))
        FillPartyDropdowns("FI", 1, fiduciaries.Count)
        If MergeUtils.MergeRangeExists("Fiduciaries") Then
            MergeUtils.docObject.MailMerge.Execute(fiduciaries, "Fiduciaries")
        End If

        ' From here, each list restarts progress at 0 and measures against its own count. For
        ' example, 4 petitioners report 25, 50, 75 and 100, and 3 report 33, 67 and 100.
        i = 0

        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")
        counter = 1
        ' The position lists come after all the role lists. So a petitioner who is also an
        ' administrator gets an AD number first and a PE number afterwards, with the same values.
        For Each petitioner As BranoBexDB.Probate.Common.Person In petitioners
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If

            i += 1
            percent = i / petitioners.Count * 100
            myBackgroundWorker.ReportProgress(percent)
            FillParty("PE" & counter, petitioner)
            counter += 1
        Next

        DoField("PENames", MakeNameList(petitioners))
        FillPartyDropdowns("PE", 1, petitioners.Count)
        ' As with every region here, this merge runs after the PE fields have been written.
        If MergeUtils.MergeRangeExists("Petitioners") Then
            MergeUtils.docObject.MailMerge.Execute(petitioners, "Petitioners")
        End If


        i = 0

        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")
        counter = 1
        For Each respondent As BranoBexDB.Probate.Common.Person In respondents
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            i += 1
            percent = i / respondents.Count * 100
            myBackgroundWorker.ReportProgress(percent)
            FillParty("RE" & counter, respondent)
            counter += 1
        Next
        DoField("RENames", MakeNameList(respondents))
        FillPartyDropdowns("RE", 1, respondents.Count)
        If MergeUtils.MergeRangeExists("Respondents") Then
            MergeUtils.docObject.MailMerge.Execute(respondents, "Respondents")
        End If

        i = 0


        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")
        counter = 1
        ' Here, mothers are the people with pType "Mother". The Names, dropdown and region steps
        ' follow the same pattern as the role lists.
        For Each mother As BranoBexDB.Probate.Common.Person In mothers
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            i += 1
            percent = i / mothers.Count * 100
            myBackgroundWorker.ReportProgress(percent)
            FillParty("MO" & counter, mother)
            counter += 1
        Next
        DoField("MONames", MakeNameList(mothers))
        FillPartyDropdowns("MO", 1, mothers.Count)
        If MergeUtils.MergeRangeExists("Mothers") Then
            MergeUtils.docObject.MailMerge.Execute(mothers, "Mothers")
        End If

        i = 0

        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")
        counter = 1
        For Each father As BranoBexDB.Probate.Common.Person In fathers
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If

            i += 1
            percent = i / fathers.Count * 100
            myBackgroundWorker.ReportProgress(percent)
            FillParty("FA" & counter, father)
            counter += 1
        Next
        DoField("FANames", MakeNameList(fathers))
        FillPartyDropdowns("FA", 1, fathers.Count)
        If MergeUtils.MergeRangeExists("Fathers") Then
            MergeUtils.docObject.MailMerge.Execute(fathers, "Fathers")
        End If

        i = 0

        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")
        counter = 1
        ' parents holds mothers and fathers together in GetPeople order. A case listing a father
        ' and then a mother gives PA1 as the father and PA2 as the mother.
        For Each parent As BranoBexDB.Probate.Common.Person In parents
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            i += 1
            percent = i / parents.Count * 100
            myBackgroundWorker.ReportProgress(percent)
            FillParty("PA" & counter, parent)
            counter += 1
        Next
        DoField("PANames", MakeNameList(parents))
        FillPartyDropdowns("PA", 1, parents.Count)
        If MergeUtils.MergeRangeExists("Parents") Then
            MergeUtils.docObject.MailMerge.Execute(parents, "Parents")
        End If


        i = 0

        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")
        counter = 1
        ' The firm's clients, as found by the attorney check during sorting, are written under the
        ' bare prefix C. This gives C1FullName for the client and C1AFullName for their attorney.
        For Each c As BranoBexDB.Probate.Common.Person In myFirmClients
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            i += 1
            percent = i / myFirmClients.Count * 100
            myBackgroundWorker.ReportProgress(percent)
            FillParty("C" & counter, c)
            counter += 1
        Next

        DoField("CNames", MakeNameList(myFirmClients))
        FillPartyDropdowns("C", 1, myFirmClients.Count)
        If MergeUtils.MergeRangeExists("Clients") Then
            MergeUtils.docObject.MailMerge.Execute(myFirmClients, "Clients")
        End If


        i = 0

        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")
        counter = 1
        ' People whose attorney is outside the firm get NMC1, NMC2 and so on. People whose
        ' attorney id is 0 appear in neither client list.
        For Each other_client As BranoBexDB.Probate.Common.Person In notMyFirmClients
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            i += 1
            percent = i / notMyFirmClients.Count * 100
            myBackgroundWorker.ReportProgress(percent)
            FillParty("NMC" & counter, other_client)
            counter += 1
        Next
        DoField("NMCNames", MakeNameList(notMyFirmClients))
        FillPartyDropdowns("NMC", 1, notMyFirmClients.Count)

        If MergeUtils.MergeRangeExists("NotMyClients") Then
            MergeUtils.docObject.MailMerge.Execute(notMyFirmClients, "NotMyClients")
        End If

        ' Reports 100 once every list has been written. A cancel exits before reaching this line.
        myBackgroundWorker.ReportProgress(100)
        stopWatch.Stop()

        Dim ts As TimeSpan = stopWatch.Elapsed

    End Sub

    ''' <summary>
    ''' Spreadsheet version of MergeDocument, with the same loading, sorting, fallbacks and write
    ''' order. It covers fewer roles: no devisees, proposed wards, proposed guardians or
    ''' conservators, combined guardian-or-conservator list, or fiduciaries. It writes through
    ''' FillCell and FillPartyExcel instead of DoField and FillParty, and sets no dropdowns,
    ''' checkboxes or mail-merge regions. Mothers and fathers come from the relationship text rather
    ''' than from pType.
    ''' </summary>
    Friend Sub MergeSpreadsheet(ByRef theCase As TLCase, ByRef myBackgroundWorker As BackgroundWorker, ByVal e As DoWorkEventArgs)
        Dim i As Integer = 0

        Dim stopWatch = New Stopwatch()
        myBackgroundWorker.ReportProgress(0)
        Dim petitioners As New ArrayList()
        Dim respondents As New ArrayList()
        Dim decedent As New BranoBexDB.Probate.Common.Person
        Dim admins As New ArrayList
        Dim execs As New ArrayList
        Dim pers_reps As New ArrayList
        Dim special_reps As New ArrayList
        Dim decedent_heirs As New ArrayList
        Dim wards As New ArrayList
        Dim ward_heirs As New ArrayList
        Dim guardians As New ArrayList
        Dim conservators As New ArrayList
        Dim beneficiaries As New ArrayList
        Dim settlors As New ArrayList
        Dim spouses As New ArrayList
        Dim testators As New ArrayList
        Dim trustees As New ArrayList
        Dim physician As New BranoBexDB.Probate.Common.Person
        Dim psychologist As New BranoBexDB.Probate.Common.Person
        Dim socialworker As New BranoBexDB.Probate.Common.Person
        Dim mothers As New ArrayList
        Dim fathers As New ArrayList
        Dim parents As New ArrayList


        Dim myFirmClients As New ArrayList
        Dim notMyFirmClients As New ArrayList
        Dim people As New ArrayList
        people = BranoBexDB.Probate.Common.Person.GetPeople(theCase.index)


        For Each thisPerson As BranoBexDB.Probate.Common.Person In people
            Select Case thisPerson.pPosition
                Case "P"
                    petitioners.Add(thisPerson)
                Case "R"
                    respondents.Add(thisPerson)
            End Select
            ' Devisee, Mother, Father and the proposed roles have no Case here. People with those
            ' types reach only the position, parent and client lists.
            Select Case thisPerson.pType
                Case "Decedent"
                    decedent = thisPerson
                Case "Administrator"
                    admins.Add(thisPerson)
                Case "Executor"
                    execs.Add(thisPerson)
                Case "Personal Representative"
                    pers_reps.Add(thisPerson)
                Case "Special Personal Representative"
                    special_reps.Add(thisPerson)
                Case "Decedent Heir"
                    decedent_heirs.Add(thisPerson)
                Case "Ward"
                    wards.Add(thisPerson)
                Case "Ward Heir"
                    ward_heirs.Add(thisPerson)
                Case "Guardian"
                    guardians.Add(thisPerson)
                Case "Conservator"
                    conservators.Add(thisPerson)
                Case "Beneficiary"
                    beneficiaries.Add(thisPerson)
                Case "Settlor"
                    settlors.Add(thisPerson)
                Case "Spouse"
                    spouses.Add(thisPerson)
                Case "Testator"
                    testators.Add(thisPerson)
                Case "Trustee"
                    trustees.Add(thisPerson)
                Case "Physician"
                    physician = thisPerson
                Case "Psychologist"
                    psychologist = thisPerson
                Case "Social Worker"
                    socialworker = thisPerson

            End Select

            'For mother / father
            If thisPerson.relationship.Contains("mother") And thisPerson.relationship.Contains("stepmother") = False And thisPerson.relationship.Contains("grandmother") = False Then
                ' Contains is case-sensitive, so only lowercase "mother" matches, and "stepmother"
                ' and "grandmother" are excluded. For example, "grandmother" contains "mother" but
                ' fails the second test, and "Mother" with a capital does not match at all. If a
                ' relationship text passes both this test and the father test below, the person is
                ' added to parents twice, once from each block.
                mothers.Add(thisPerson)
                parents.Add(thisPerson)
            End If
            If thisPerson.relationship.Contains("father") And thisPerson.relationship.Contains("stepfather") = False And thisPerson.relationship.Contains("grandfather") = False Then
                fathers.Add(thisPerson)
                parents.Add(thisPerson)
            End If

            ' Same client sort as in MergeDocument: a nonzero attorney id first, then firm
            ' membership by bboNum.
            Dim c As BranoBexDB.Probate.Common.Attorney = BranoBexDB.Probate.Common.Attorney.GetAttorney(thisPerson.aRef)
            If c.id <> 0 Then
                If BranoBexDB.Attorney.IsAttorneyInMyFirm(c.bboNum) Then
                    myFirmClients.Add(thisPerson)
                Else
                    notMyFirmClients.Add(thisPerson)
                End If
            End If
        Next

        ' Same fallback as in MergeDocument, run once after all people are sorted:
        ' executors are copied only when pers_reps is empty.
        If pers_reps.Count = 0 And execs.Count > 0 Then
            pers_reps.AddRange(execs)
        End If
        ' Administrators are copied into special_reps only when no special representative was
        ' found, as in MergeDocument.
        If special_reps.Count = 0 And admins.Count > 0 Then
            special_reps.AddRange(admins)
        End If


        stopWatch.Start()


        ' As in MergeDocument, a cancel pending after sorting stops the merge before any cell is
        ' written.
        If myBackgroundWorker.CancellationPending = True Then
            e.Cancel = True
            Exit Sub
        End If
        ' The cells use the same names as the document fields. They go straight to FillCell, so
        ' DoField's walk over numbered copies does not apply here.
        FillCell("CaseName", theCase.caseName)
        FillCell("CaseDocket", theCase.docketNo)
        FillCell("CaseDivision", theCase.county)
        FillCell("CaseCounty", theCase.county)
        FillCell("TrustName", theCase.custom2)
        FillCell("DateCurrent", DateTime.Today.ToString("d"))
        FillCell("DateCurrentDay", DateTime.Today.Day)
        FillCell("DateNum", MergeUtils.GetDayOrdinal(DateTime.Today.Day))
        FillCell("DateMonth", System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.GetMonthName(DateTime.Today.Month))
        FillCell("DateCurrentMonth", System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.GetMonthName(DateTime.Today.Month))
        FillCell("DateYear", DateTime.Today.Year)
        FillCell("DateCurrentYear", DateTime.Today.Year)
        FillCell("TwoDigitYear", DateTime.Today.ToString("yy"))
        ' The spreadsheet's court address comes from FillMACourtAddressExcel, using the same
        ' county value.
        FillMACourtAddressExcel(theCase.county)
        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")
        FillPartyExcel("DE", decedent)
        FillPartyExcel("DR", physician)
        FillPartyExcel("PS", psychologist)
        FillPartyExcel("SW", socialworker)
        Dim percent As Integer
        Dim counter As Integer = 1
        ' Same loop pattern as in the document merge, but without the dropdown and region steps.
        ' Each list ends with just its Names cell.
        For Each admin As BranoBexDB.Probate.Common.Person In admins
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            i += 1
            percent = i / people.Count * 100
            myBackgroundWorker.ReportProgress(percent)
            FillPartyExcel("AD" & counter, admin)
            counter += 1
        Next
        FillCell("ADNames", MakeNameList(admins))

        counter = 1
        For Each exec As BranoBexDB.Probate.Common.Person In execs
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            i += 1
            percent = i / people.Count * 100
            myBackgroundWorker.ReportProgress(percent)
            FillPartyExcel("EX" & counter, exec)
            counter += 1
        Next
        FillCell("EXNames", MakeNameList(execs))

        counter = 1
        For Each pers_rep As BranoBexDB.Probate.Common.Person In pers_reps
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            i += 1
            percent = i / people.Count * 100
            myBackgroundWorker.ReportProgress(percent)
            FillPartyExcel("PR" & counter, pers_rep)
            counter += 1
        Next
        FillCell("PRNames", MakeNameList(pers_reps))

        counter = 1
        For Each spec_rep As BranoBexDB.Probate.Common.Person In special_reps
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            i += 1
            percent = i / people.Count * 100
            myBackgroundWorker.ReportProgress(percent)
            FillPartyExcel("SR" & counter, spec_rep)
            counter += 1
        Next
        FillCell("SRNames", MakeNameList(special_reps))

        counter = 1
        For Each d_heir As BranoBexDB.Probate.Common.Person In decedent_heirs
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            i += 1
            percent = i / people.Count * 100
            myBackgroundWorker.ReportProgress(percent)
            FillPartyExcel("DH" & counter, d_heir)
            counter += 1
        Next
        FillCell("DHNames", MakeNameList(decedent_heirs))

        counter = 1
        For Each ward As BranoBexDB.Probate.Common.Person In wards
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            i += 1
            percent = i / people.Count * 100
            myBackgroundWorker.ReportProgress(percent)
            FillPartyExcel("WA" & counter, ward)
            counter += 1
        Next
        FillCell("WANames", MakeNameList(wards))

        counter = 1
        For Each ward_heir As BranoBexDB.Probate.Common.Person In ward_heirs
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            i += 1
            percent = i / people.Count * 100
            myBackgroundWorker.ReportProgress(percent)
            FillPartyExcel("WH" & counter, ward_heir)
            counter += 1
        Next
        FillCell("WHNames", MakeNameList(ward_heirs))

        counter = 1
        For Each guardian As BranoBexDB.Probate.Common.Person In guardians
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            i += 1
            percent = i / people.Count * 100
            myBackgroundWorker.ReportProgress(percent)
            FillPartyExcel("GU" & counter, guardian)
            counter += 1
        Next
        FillCell("GUNames", MakeNameList(guardians))

        counter = 1
        For Each conservator As BranoBexDB.Probate.Common.Person In conservators
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            i += 1
            percent = i / people.Count * 100
            myBackgroundWorker.ReportProgress(percent)
            FillPartyExcel("CO" & counter, conservator)
            counter += 1
        Next
        FillCell("CONames", MakeNameList(conservators))

        counter = 1
        For Each beneficiary As BranoBexDB.Probate.Common.Person In beneficiaries
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            i += 1
            percent = i / people.Count * 100
            myBackgroundWorker.ReportProgress(percent)
            FillPartyExcel("BE" & counter, beneficiary)
            counter += 1
        Next
        FillCell("BENames", MakeNameList(beneficiaries))

        counter = 1
        For Each settlor As BranoBexDB.Probate.Common.Person In settlors
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            i += 1
            percent = i / people.Count * 100
            myBackgroundWorker.ReportProgress(percent)
            FillPartyExcel("SE" & counter, settlor)
            counter += 1
        Next
        FillCell("SENames", MakeNameList(settlors))

        counter = 1
        For Each spouse As BranoBexDB.Probate.Common.Person In spouses
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            i += 1
            percent = i / people.Count * 100
            myBackgroundWorker.ReportProgress(percent)
            FillPartyExcel("SS" & counter, spouse)
            counter += 1
        Next
        FillCell("SSNames", MakeNameList(spouses))

        counter = 1
        For Each testator As BranoBexDB.Probate.Common.Person In testators
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            i += 1
            percent = i / people.Count * 100
            myBackgroundWorker.ReportProgress(percent)
            FillPartyExcel("TE" & counter, testator)
            counter += 1
        Next
        FillCell("TENames", MakeNameList(testators))

        counter = 1
        For Each trustee As BranoBexDB.Probate.Common.Person In trustees
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            i += 1
            percent = i / people.Count * 100
            myBackgroundWorker.ReportProgress(percent)
            FillPartyExcel("TR" & counter, trustee)
            counter += 1
        Next
        FillCell("TRNames", MakeNameList(trustees))


        ' Progress resets here exactly as in MergeDocument, so each later list reports its own run
        ' from 0 to 100.
        i = 0

        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")
        counter = 1
        For Each petitioner As BranoBexDB.Probate.Common.Person In petitioners
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If

            i += 1
            percent = i / petitioners.Count * 100
            myBackgroundWorker.ReportProgress(percent)
            FillPartyExcel("PE" & counter, petitioner)
            counter += 1
        Next

        FillCell("PENames", MakeNameList(petitioners))


        i = 0

        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")
        counter = 1
        For Each respondent As BranoBexDB.Probate.Common.Person In respondents
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            i += 1
            percent = i / respondents.Count * 100
            myBackgroundWorker.ReportProgress(percent)
            FillPartyExcel("RE" & counter, respondent)
            counter += 1
        Next
        FillCell("RENames", MakeNameList(respondents))

        i = 0

        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")
        counter = 1
        ' These mothers come from the relationship test in the sorting loop. A person typed
        ' "Mother" whose relationship text fails that test is not here.
        For Each mother As BranoBexDB.Probate.Common.Person In mothers
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            i += 1
            percent = i / mothers.Count * 100
            myBackgroundWorker.ReportProgress(percent)
            FillPartyExcel("MO" & counter, mother)
            counter += 1
        Next
        FillCell("MONames", MakeNameList(mothers))

        i = 0

        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")
        counter = 1
        For Each father As BranoBexDB.Probate.Common.Person In fathers
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If

            i += 1
            percent = i / fathers.Count * 100
            myBackgroundWorker.ReportProgress(percent)
            FillPartyExcel("FA" & counter, father)
            counter += 1
        Next
        FillCell("FANames", MakeNameList(fathers))

        i = 0

        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")
        counter = 1
        ' parents can hold one person twice when the relationship text matched both tests. That
        ' person then gets two PA numbers.
        For Each parent As BranoBexDB.Probate.Common.Person In parents
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            i += 1
            percent = i / parents.Count * 100
            myBackgroundWorker.ReportProgress(percent)
            FillPartyExcel("PA" & counter, parent)
            counter += 1
        Next
        FillCell("PANames", MakeNameList(parents))


        i = 0

        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")
        counter = 1
        For Each c As BranoBexDB.Probate.Common.Person In myFirmClients
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            i += 1
            percent = i / myFirmClients.Count * 100
            myBackgroundWorker.ReportProgress(percent)
            FillPartyExcel("C" & counter, c)
            counter += 1
        Next

        FillCell("CNames", MakeNameList(myFirmClients))

        i = 0

        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")
        counter = 1
        For Each other_client As BranoBexDB.Probate.Common.Person In notMyFirmClients
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
            i += 1
            percent = i / notMyFirmClients.Count * 100
            myBackgroundWorker.ReportProgress(percent)
            FillPartyExcel("NMC" & counter, other_client)
            counter += 1
        Next
        FillCell("NMCNames", MakeNameList(notMyFirmClients))


        myBackgroundWorker.ReportProgress(100)
        stopWatch.Stop()

        Dim ts As TimeSpan = stopWatch.Elapsed

    End Sub

    ''' <summary>
    ''' Writes one Person under a prefix such as PR2. Each property goes to the prefix plus a fixed
    ''' suffix through DoField, so PR2City and any numbered copies such as PR2City1 all get the
    ''' city. After the properties, it ticks the position checkbox, fills the will date words for a
    ''' decedent, sets the person's dropdowns from gender, and fills the attorney under the prefix
    ''' plus "A", as in PR2AFullName.
    ''' </summary>
    Private Sub FillParty(ByVal field_prefix As String, ByRef thisParty As BranoBexDB.Probate.Common.Person)
        DoField(field_prefix & "FullName", thisParty.fml)
        DoField(field_prefix & "NameFML", thisParty.fml)
        DoField(field_prefix & "NameLFM", thisParty.lfm)
        DoField(field_prefix & "NameF", thisParty.firstName)
        DoField(field_prefix & "NameM", thisParty.middleName)
        DoField(field_prefix & "NameL", thisParty.lastName)
        DoField(field_prefix & "Address1", thisParty.address1)
        DoField(field_prefix & "Address2", thisParty.address2)
        DoField(field_prefix & "City", thisParty.city)
        DoField(field_prefix & "State", thisParty.state)
        DoField(field_prefix & "StateFull", thisParty.stateFull)
        DoField(field_prefix & "Zip", thisParty.zip)
        DoField(field_prefix & "County", thisParty.county)
        ' The four AddressStr names and StAddr below all receive StreetAddress, so a template
        ' using any of them gets the same text. AddressStringLong and FullStAddr both get
        ' AddressString instead.
        DoField(field_prefix & "AddressString", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStrin", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStri", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStr", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStringLong", thisParty.AddressString)
        DoField(field_prefix & "AddressBlock", thisParty.AddressBlock)
        DoField(field_prefix & "CityStateZ", thisParty.CityStateZip)
        DoField(field_prefix & "StAddr", thisParty.StreetAddress)
        DoField(field_prefix & "FullStAddr", thisParty.AddressString)
        DoField(field_prefix & "BlkAddr", thisParty.AddressBlock)
        ' The dom fields are a second address set. domAddressString and domStAddr share
        ' DomStreetAddress, and domAddressStringLong and domFullStAddr share DomAddressString.
        DoField(field_prefix & "domAddress1", thisParty.domAddress1)
        DoField(field_prefix & "domAddress2", thisParty.domAddress2)
        DoField(field_prefix & "domCity", thisParty.domCity)
        DoField(field_prefix & "domState", thisParty.domState)
        DoField(field_prefix & "domStateFull", thisParty.domStateFull)
        DoField(field_prefix & "domZip", thisParty.domZip)
        DoField(field_prefix & "domCounty", thisParty.domCounty)
        DoField(field_prefix & "domAddressString", thisParty.DomStreetAddress)
        DoField(field_prefix & "domStAddr", thisParty.DomStreetAddress)
        DoField(field_prefix & "domAddressStringLong", thisParty.DomAddressString)
        DoField(field_prefix & "domFullStAddr", thisParty.DomAddressString)
        ' DOB is also written as separate day, month and year parts. All date values go out as the
        ' Person returns them, with no formatting here.
        DoField(field_prefix & "DOE", thisParty.doe)
        DoField(field_prefix & "DOB", thisParty.dob)
        DoField(field_prefix & "DOBDay", thisParty.dob_day)
        DoField(field_prefix & "DOBMonth", thisParty.dob_month)
        DoField(field_prefix & "DOBYear", thisParty.dob_year)
        DoField(field_prefix & "DOW", thisParty.dow)
        DoField(field_prefix & "DOWE", thisParty.dowe)
        DoField(field_prefix & "DOD", thisParty.dod)
        DoField(field_prefix & "Relationship", thisParty.relationship)
        DoField(field_prefix & "Phone", thisParty.phone)
        DoField(field_prefix & "Email", thisParty.email)
        DoField(field_prefix & "pType", thisParty.pType)
        DoField(field_prefix & "Age", thisParty.age)
        DoField(field_prefix & "AgeAtDeath", thisParty.age_at_death)
        DoField(field_prefix & "Alias", thisParty.alias1)
        ' A gender of "0" writes "female" and "1" writes "male". Any other value writes no Gender
        ' field, leaving whatever the template holds.
        If thisParty.gender = "0" Then
            DoField(field_prefix & "Gender", "female")
        ElseIf thisParty.gender = "1" Then
            DoField(field_prefix & "Gender", "male")
        End If
        ' This only ever checks a box. A person with another position leaves both boxes as they
        ' are, and nothing here unchecks them.
        Select Case thisParty.pPosition
            Case "P"
                FillCheckbox(field_prefix & "chkPetitioner", True)
            Case "R"
                FillCheckbox(field_prefix & "chkRespondent", True)
        End Select
        ' The will date fields use fixed names with no prefix, so whichever decedent is filled
        ' last sets them. A decedent who is also a petitioner writes them twice, with the same
        ' values. IsDate guards CDate, which would throw on text that is not a date, and both
        ' parse with the current culture. These go to FillField directly rather than through
        ' DoField's numbered-copy walk.
        If thisParty.pType = "Decedent" Then
            If IsDate(thisParty.dow) Then
                FillField("WillDayWord", GetDayOrdinal(CDate(thisParty.dow).Day))
                FillField("WillMonthWord", CDate(thisParty.dow).ToString("MMMM"))
                FillField("WillYearNumLong", CDate(thisParty.dow).Year)
            End If
        End If
        ' The count of 1 forces the single-person branch, so this person's own dropdowns follow
        ' gender: "0" selects index 1 and "1" selects index 0.
        FillPartyDropdowns(field_prefix, thisParty.gender, 1)
        ' Looked up on each fill, so a person written under three prefixes is looked up three
        ' times. FillAttorney runs even when the returned id is 0.
        Dim attorney As BranoBexDB.Probate.Common.Attorney = BranoBexDB.Probate.Common.Attorney.GetAttorney(thisParty.aRef)
        FillAttorney(field_prefix & "A", attorney)
    End Sub

    ''' <summary>
    ''' Cell version of FillParty. It uses the same suffixes except CityStateZ, StAddr, FullStAddr,
    ''' BlkAddr, domStAddr and domFullStAddr, and sets no checkboxes or dropdowns. The decedent's
    ''' will date cells use the same IsDate guard as FillParty.
    ''' </summary>
    Private Sub FillPartyExcel(ByVal field_prefix As String, ByRef thisParty As BranoBexDB.Probate.Common.Person)
        FillCell(field_prefix & "FullName", thisParty.fml)
        FillCell(field_prefix & "NameFML", thisParty.fml)
        FillCell(field_prefix & "NameLFM", thisParty.lfm)
        FillCell(field_prefix & "NameF", thisParty.firstName)
        FillCell(field_prefix & "NameM", thisParty.middleName)
        FillCell(field_prefix & "NameL", thisParty.lastName)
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
        FillCell(field_prefix & "DOE", thisParty.doe)
        FillCell(field_prefix & "DOB", thisParty.dob)
        FillCell(field_prefix & "DOBDay", thisParty.dob_day)
        FillCell(field_prefix & "DOBMonth", thisParty.dob_month)
        FillCell(field_prefix & "DOBYear", thisParty.dob_year)
        FillCell(field_prefix & "DOW", thisParty.dow)
        FillCell(field_prefix & "DOWE", thisParty.dowe)
        FillCell(field_prefix & "DOD", thisParty.dod)
        FillCell(field_prefix & "Relationship", thisParty.relationship)
        FillCell(field_prefix & "Phone", thisParty.phone)
        FillCell(field_prefix & "Email", thisParty.email)
        FillCell(field_prefix & "pType", thisParty.pType)
        FillCell(field_prefix & "Age", thisParty.age)
        FillCell(field_prefix & "AgeAtDeath", thisParty.age_at_death)
        FillCell(field_prefix & "Alias", thisParty.alias1)
        If thisParty.gender = "0" Then
            FillCell(field_prefix & "Gender", "female")
        ElseIf thisParty.gender = "1" Then
            FillCell(field_prefix & "Gender", "male")
        End If
        If thisParty.pType = "Decedent" Then
            If IsDate(thisParty.dow) Then
                FillCell("WillDayWord", GetDayOrdinal(CDate(thisParty.dow).Day))
                FillCell("WillMonthWord", CDate(thisParty.dow).ToString("MMMM"))
                FillCell("WillYearNumLong", CDate(thisParty.dow).Year)
            End If
        End If
        Dim attorney As BranoBexDB.Probate.Common.Attorney = BranoBexDB.Probate.Common.Attorney.GetAttorney(thisParty.aRef)
        FillAttorneyExcel(field_prefix & "A", attorney)
    End Sub

    ''' <summary>
    ''' Picks dropdown indexes from the count and the gender. More than one party gives SP 1 and
    ''' index 2 for the other six. Gender "0" gives 1 everywhere, and gender "1" gives 0 everywhere.
    ''' Any other gender, including an empty one, gives SP 0 and index 2 for the rest. The count
    ''' check comes first, so gender is ignored for plural lists.
    ''' </summary>
    Private Sub FillPartyDropdowns(ByVal field_prefix As String, ByVal party_gender As String, ByVal party_count As Integer)
        If party_count > 1 Then
            DoDropDown(field_prefix & "SP", 1)
            DoDropDown(field_prefix & "Pronoun", 2)
            DoDropDown(field_prefix & "PPronoun", 2)
            DoDropDown(field_prefix & "Poss", 2)
            DoDropDown(field_prefix & "PPoss", 2)
            DoDropDown(field_prefix & "ExecOrIx", 2)
            DoDropDown(field_prefix & "AdminOrIx", 2)
            Exit Sub
        End If
        Select Case party_gender
            Case "0"
                DoDropDown(field_prefix & "SP", 1)
                DoDropDown(field_prefix & "Pronoun", 1)
                DoDropDown(field_prefix & "PPronoun", 1)
                DoDropDown(field_prefix & "Poss", 1)
                DoDropDown(field_prefix & "PPoss", 1)
                DoDropDown(field_prefix & "ExecOrIx", 1)
                DoDropDown(field_prefix & "AdminOrIx", 1)
            Case "1"
                DoDropDown(field_prefix & "SP", 0)
                DoDropDown(field_prefix & "Pronoun", 0)
                DoDropDown(field_prefix & "PPronoun", 0)
                DoDropDown(field_prefix & "Poss", 0)
                DoDropDown(field_prefix & "PPoss", 0)
                DoDropDown(field_prefix & "ExecOrIx", 0)
                DoDropDown(field_prefix & "AdminOrIx", 0)
            ' Handles unrecognised gender values: SP takes the same index as the Case "1" branch,
            ' while the other six take the same index as the plural branch.
            Case Else
                DoDropDown(field_prefix & "SP", 0)
                DoDropDown(field_prefix & "Pronoun", 2)
                DoDropDown(field_prefix & "PPronoun", 2)
                DoDropDown(field_prefix & "Poss", 2)
                DoDropDown(field_prefix & "PPoss", 2)
                DoDropDown(field_prefix & "ExecOrIx", 2)
                DoDropDown(field_prefix & "AdminOrIx", 2)
        End Select
    End Sub

    ''' <summary>
    ''' Writes one attorney under a prefix such as PR2A. AddressBlock and BlkAddr get
    ''' AttorneyAddressBlock, while AddressBlockShort gets the plain AddressBlock. BBONum and BBO
    ''' carry the same number, and FullName, NameFML and Name carry the same full name.
    ''' </summary>
    Private Sub FillAttorney(ByVal field_prefix As String, ByRef thisParty As BranoBexDB.Probate.Common.Attorney)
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
        DoField(field_prefix & "AddressString", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStrin", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStri", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStr", thisParty.StreetAddress)
        DoField(field_prefix & "AddressStringLong", thisParty.AddressString)
        DoField(field_prefix & "AddressBlockShort", thisParty.AddressBlock)
        DoField(field_prefix & "AddressBlock", thisParty.AttorneyAddressBlock)
        DoField(field_prefix & "CityStateZ", thisParty.CityStateZip)
        DoField(field_prefix & "StAddr", thisParty.StreetAddress)
        DoField(field_prefix & "FullStAddr", thisParty.AddressString)
        DoField(field_prefix & "BlkAddr", thisParty.AttorneyAddressBlock)
        DoField(field_prefix & "BBONum", thisParty.bboNum)
        DoField(field_prefix & "BBO", thisParty.bboNum)
        DoField(field_prefix & "phone", thisParty.phone)
        DoField(field_prefix & "fax", thisParty.fax)
        DoField(field_prefix & "email", thisParty.email)
    End Sub

    ''' <summary>
    ''' Cell version of FillAttorney. It has no CityStateZ, StAddr, FullStAddr or BlkAddr, and adds
    ''' two lowercase names, firm and firmName, that repeat firmName.
    ''' </summary>
    Private Sub FillAttorneyExcel(ByVal field_prefix As String, ByRef thisParty As BranoBexDB.Probate.Common.Attorney)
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
        FillCell(field_prefix & "AddressString", thisParty.StreetAddress)
        FillCell(field_prefix & "AddressStrin", thisParty.StreetAddress)
        FillCell(field_prefix & "AddressStri", thisParty.StreetAddress)
        FillCell(field_prefix & "AddressStr", thisParty.StreetAddress)
        FillCell(field_prefix & "AddressStringLong", thisParty.AddressString)
        FillCell(field_prefix & "AddressBlockShort", thisParty.AddressBlock)
        FillCell(field_prefix & "AddressBlock", thisParty.AttorneyAddressBlock)
        FillCell(field_prefix & "BBONum", thisParty.bboNum)
        FillCell(field_prefix & "BBO", thisParty.bboNum)
        FillCell(field_prefix & "phone", thisParty.phone)
        FillCell(field_prefix & "fax", thisParty.fax)
        FillCell(field_prefix & "email", thisParty.email)
        FillCell(field_prefix & "firm", thisParty.firmName)
        FillCell(field_prefix & "firmName", thisParty.firmName)
    End Sub

    ''' <summary>
    ''' Joins fml values with ", " in list order: two people give "first, second", and an empty list
    ''' gives "". The separator is added only when text already exists. So an empty fml at the front
    ''' adds nothing, and the next name starts the string with no leading comma.
    ''' </summary>
    Private Function MakeNameList(ByRef parties As ArrayList) As String
        Dim returnString As StringBuilder = New StringBuilder()
        For Each p As BranoBexDB.Probate.Common.Person In parties
            If returnString.Length > 0 Then
                returnString.Append(", ")
            End If
            returnString.Append(p.fml)
        Next
        Return returnString.ToString
    End Function

    ''' <summary>
    ''' Writes the base name, then name1, then name2 onward while each exists in documentFields, up
    ''' to name20. For example, with CaseName, CaseName1 and CaseName2 present, the walk fills all
    ''' three and stops at CaseName3, so a CaseName4 after that gap is not filled.
    ''' </summary>
    Private Sub DoField(ByVal field_name As String, ByVal stringData As String)
        FillField(field_name, stringData)
        For i = 1 To 20
            ' The i > 1 test lets i = 1 through with no key check, so name1 is always written.
            ' From i = 2 on, the first missing key ends the walk.
            If i > 1 And Not documentFields.ContainsKey(field_name & i) Then
                Exit For
            End If
            FillField(field_name & i, stringData)
        Next
    End Sub

    ''' <summary>
    ''' Same walk as DoField, but for dropdowns: the base name, then name1 with no key check, then
    ''' name2 up to name20 while each key exists in documentFields. All of them get the same index.
    ''' </summary>
    Private Sub DoDropDown(ByVal field_name As String, ByVal selected_index As Integer)
        FillDropdown(field_name, selected_index)
        For i = 1 To 20
            If i > 1 And Not documentFields.ContainsKey(field_name & i) Then
                Exit For
            End If
            FillDropdown(field_name & i, selected_index)
        Next
    End Sub


End Module
