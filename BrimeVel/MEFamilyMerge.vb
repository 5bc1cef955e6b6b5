Imports System.ComponentModel
Imports GemBox.Document
Imports BranoBexDB
Imports DevExpress.XtraEditors
Imports System.Text
Imports System.Reflection
Imports GemBox.Spreadsheet
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI
Imports System.CodeDom
Imports System.CodeDom.Compiler
Partial Module MEFamilyMerge

    ''' <summary>
    ''' Fills the template already loaded in MergeUtils.docObject and MergeUtils.documentFields with
    ''' the data of theCase. It receives the DoWork arguments of myBackgroundWorker and reports
    ''' progress from 0 to 100. If cancellation is requested, it sets e.Cancel and returns early,
    ''' leaving the document partly filled. The order is fixed: first the parties and flagged
    ''' children are sorted into lists, then named ranges are merged from whole lists, then each
    ''' single field is filled by the prefix, number, subprefix and code in its name.
    ''' </summary>
    Friend Sub MergeDocument(ByRef theCase As BranoBexDB.TLCase, ByRef myBackgroundWorker As BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs)
        ' theCase and myBackgroundWorker are passed ByRef but are only read and never reassigned,
        ' so the caller's variables are unchanged. The stopwatch is created here but started only
        ' just before the first range merge. It is stopped after the final progress report, so its
        ' time covers the range merges and the field pass but not the database reads and list
        ' building. A cancelled run leaves through Exit Sub before the stopwatch is stopped.
        Dim stpw As New Stopwatch()

        ' ReportProgress throws InvalidOperationException unless the worker has
        ' WorkerReportsProgress set, so the caller must enable it before starting the run. This
        ' first call sets the bar to 0 while the lists are built.
        myBackgroundWorker.ReportProgress(0)

        ' These are untyped ArrayLists read back through implicit conversion. Party lists must
        ' hold only Party objects and child lists only Child objects; anything else throws
        ' InvalidCastException when a field reads it. Each list keeps the order returned by
        ' GetParties or GetChildren, and that order decides which item a numbered field such as PE
        ' 1 or CH 2 receives.
        Dim tempPetitionerArray As New ArrayList
        ' Holds the defendants, added in the party loop only when positionInCase is exactly
        ' "Defendant". It feeds the Defendants range, the RE prefix and the comma-joined
        ' respondents string read by ALRE. All three come from this one list, so they show the
        ' same parties in the same order.
        Dim tempRespondentArray As New ArrayList
        ' The two parent lists stay empty through the first party loop and are filled only in the
        ' later parent pass, which reads the flagged children. They hold plaintiffs and defendants
        ' that a flagged child links to through mRef or bfRef. They feed the ParentPlaintiffs and
        ' ParentDefendants ranges and the PPE and PRE prefixes.
        Dim tempPetitionerParentArray As New ArrayList
        Dim tempRespondentParentArray As New ArrayList
        ' The non-parent lists are filled in the same pass, right after each party's parent test.
        ' Every plaintiff and every defendant lands in exactly one of the parent and non-parent
        ' lists for its role. For each role, the parent count plus the non-parent count therefore
        ' equals the count of that role's list.
        Dim tempPetitionerNonParentArray As New ArrayList
        Dim tempRespondentNonParentArray As New ArrayList
        ' The male and female lists are split per role, so a male plaintiff can be in
        ' tempMalePetitionerArray but never in tempMaleRespondentArray. They feed the
        ' MalePlaintiffs, MaleDefendants, FemalePlaintiffs and FemaleDefendants ranges and the
        ' MPE, MRE, FPE and FRE prefixes.
        Dim tempMalePetitionerArray As New ArrayList
        Dim tempMaleRespondentArray As New ArrayList
        Dim tempFemalePetitionerArray As New ArrayList
        Dim tempFemaleRespondentArray As New ArrayList
        ' Unlike the role gender lists, the husband and wife lists draw on every party of the
        ' case, whatever its position. They feed the Husbands and Wives ranges and the HU and WI
        ' prefixes.
        Dim tempHusbandArray As New ArrayList
        Dim tempWifeArray As New ArrayList
        ' Together the client and opposing lists hold every party of the case, each party once.
        ' They feed the Clients and OpposingParties ranges, the CL and OP prefixes and the ALCL
        ' and ALOP strings.
        Dim tempClientArray As New ArrayList
        Dim tempOpposingArray As New ArrayList
        ' Holds every flagged child, in GetChildren order. Each of the other child lists is a
        ' subset of this one in the same relative order. This list feeds the Children range, the
        ' CH prefix, the CASE CH COUN count and the ALCH and ANCH strings.
        Dim tempSpecialChildArray As New ArrayList
        ' The minor lists are filled only from children whose age is numeric and rounds to below
        ' 18. tempMinorChildArray holds all such minors. The common and non-common minor lists
        ' split it by CommonBirth and keep its order.
        Dim tempMinorChildArray As New ArrayList
        Dim tempMinorCommonChildArray As New ArrayList
        Dim tempMinorNonCommonChildArray As New ArrayList
        ' The common and non-common lists split every flagged child by CommonBirth, with no regard
        ' to age. Between them they hold each flagged child exactly once, including those with no
        ' numeric age and adults.
        Dim tempCommonChildArray As New ArrayList
        Dim tempNonCommonChildArray As New ArrayList
        Dim tempAllChildArray As New ArrayList
        Dim tempTotalPartyArray As New ArrayList
        ' tParty is declared once and reused as the loop variable of the parent pass and of the
        ' four party join loops. Each For Each converts the Object items of its ArrayList to Party
        ' as it assigns them, so a list holding anything else fails at that point.
        Dim tParty As BranoBexDB.Divorce.Common.Party

        ' These four builders each collect the comma-separated full names of one party list. They
        ' are read only by a CASE field code in the field pass: petitioners by ALPE, respondents
        ' by ALRE, clients by ALCL and opposingparties by ALOP. All of them are finished before
        ' the range merges begin.
        Dim petitioners As New StringBuilder
        Dim respondents As New StringBuilder
        Dim clients As New StringBuilder
        Dim opposingparties As New StringBuilder
        ' children and childrenAdopt are built together in one loop over the flagged children.
        ' ALCH reads the first and ANCH the second.
        Dim children As New StringBuilder
        Dim childrenAdopt As New StringBuilder
        Dim CommonChildren As New StringBuilder
        Dim CommonChildrenAdopt As New StringBuilder
        Dim NonCommonChildren As New StringBuilder
        Dim NonCommonChildrenAdopt As New StringBuilder
        ' The minor and adult dependent builders come in pairs, one of full names and one of
        ' adopted names. Each pair is filled in one loop over its child list, so both strings of a
        ' pair draw on the same children in the same order.
        Dim CommonMinorChildren As New StringBuilder
        Dim CommonMinorAdoptChildrenAdopt As New StringBuilder
        Dim NonCommonMinorChildren As New StringBuilder
        Dim NonCommonMinorAdoptChildrenAdopt As New StringBuilder
        Dim AdultDependentChildren As New StringBuilder
        Dim AdultDependentAdoptChildrenAdopt As New StringBuilder

        ' Replaces the empty list created above with the case's parties. Every party list below is
        ' a subset of this one, in the same order.
        tempTotalPartyArray = BranoBexDB.Divorce.Common.Party.GetParties(theCase.index)

        ' Each party is sorted three independent ways: by role, by gender and by client side. The
        ' role split knows only the exact strings "Plaintiff" and "Defendant". A party with any
        ' other position is absent from the petitioner and respondent lists and from every list
        ' derived from them. It still appears in the husband, wife, client and opposing lists.
        For Each Party As BranoBexDB.Divorce.Common.Party In tempTotalPartyArray
            ' A positionInCase of Nothing, or any text other than the two literals, falls to Case
            ' Else. Such a party adds nothing to the role lists here but is still sorted by gender
            ' and by client side below.
            Select Case Party.positionInCase
                Case "Plaintiff"
                    ' Plaintiffs are stored in the lists named for petitioners. The PE prefix, the
                    ' Plaintiffs range and the ALPE string therefore all read this same list.
                    tempPetitionerArray.Add(Party)
                    ' Gender is stored as text. "1" files the party as male and "0" as female. Any
                    ' other value, including blank, puts the party in neither the male nor the
                    ' female list for its role.
                    If Party.gender = "1" Then
                        ' Example: a plaintiff with gender "1" lands in tempPetitionerArray and
                        ' tempMalePetitionerArray here. Below it also lands in tempHusbandArray,
                        ' and then in either the client or the opposing list. It can then be
                        ' reached through PE, MPE, HU, and CL or OP.
                        tempMalePetitionerArray.Add(Party)
                    ElseIf Party.gender = "0" Then
                        tempFemalePetitionerArray.Add(Party)
                    Else
                    End If
                Case "Defendant"
                    ' Defendants follow the same gender split as plaintiffs, into the male and
                    ' female respondent lists. A defendant with a gender other than "1" or "0" is
                    ' in tempRespondentArray only.
                    tempRespondentArray.Add(Party)
                    If Party.gender = "1" Then
                        tempMaleRespondentArray.Add(Party)
                    ElseIf Party.gender = "0" Then
                        tempFemaleRespondentArray.Add(Party)
                    Else
                    End If
                Case Else
            End Select
            ' Husband and wife are decided by gender alone, whatever the party's role, so a male
            ' defendant is also a husband. A party whose gender is neither "1" nor "0" is in
            ' neither list.
            Select Case Party.gender
                ' Gender is tested again here, separately from the role split above. The same "1"
                ' and "0" rule therefore decides both the role gender lists and the husband and
                ' wife lists, and a party in any third position can still be a husband or wife.
                Case "1"
                    tempHusbandArray.Add(Party)
                Case "0"
                    tempWifeArray.Add(Party)
                Case Else

            End Select
            ' The client test compares positions as exact strings. Every party whose position
            ' equals clientPosition is a client, and every other party is an opposing party,
            ' including one in an unexpected position. Each party lands in exactly one of the two
            ' lists.
            If Party.positionInCase = theCase.clientPosition Then
                ' Example: with clientPosition "Defendant", a defendant goes to tempClientArray,
                ' while a plaintiff and a party in any third position both go to
                ' tempOpposingArray. VB string equality treats Nothing as equal to an empty
                ' string. A party with a blank position therefore counts as a client when
                ' clientPosition is also blank.
                tempClientArray.Add(Party)
            Else
                tempOpposingArray.Add(Party)
            End If
        Next

        ' GetChildren is called once, and each item is converted to Child as the loop assigns it.
        ' This loop must finish before the parent pass and before the child join loops, because
        ' both read the lists it builds.
        For Each Child As BranoBexDB.Divorce.Common.Child In BranoBexDB.Divorce.Common.Child.GetChildren(theCase.index)
            ' Only children with flagSpecial set take part in the merge. Every list, count and
            ' joined name string below is built from them, so unflagged children of the case
            ' appear nowhere in the document.
            If Child.flagSpecial = True Then
                tempSpecialChildArray.Add(Child)
                ' CommonBirth sorts every flagged child, whatever its age, into exactly one of the
                ' common and non-common lists. This happens before the age test runs.
                If Child.CommonBirth = True Then
                    tempCommonChildArray.Add(Child)
                Else
                    tempNonCommonChildArray.Add(Child)
                End If
                ' Only a numeric age places a child by age. A blank or non-numeric age keeps the
                ' child in the flagged, common and non-common lists. It leaves the child out of
                ' every minor list and out of the adult dependent list.
                If IsNumeric(Child.age) Then
                    ' CInt rounds before the comparison, with halves going to the nearest even
                    ' number. An age of "17.4" counts as 17 and is a minor, while "17.5" becomes
                    ' 18 and is not. A numeric age too large for an Integer makes CInt throw an
                    ' OverflowException, which stops the whole merge.
                    If CInt(Child.age) < 18 Then
                        ' Example: three flagged children are aged "4" with CommonBirth set, "16"
                        ' without it, and "20". tempMinorChildArray holds the first two,
                        ' tempMinorCommonChildArray the first and tempMinorNonCommonChildArray the
                        ' second. The child aged 20 is in no minor list.
                        tempMinorChildArray.Add(Child)
                        If Child.CommonBirth = True Then
                            tempMinorCommonChildArray.Add(Child)
                        Else
                            tempMinorNonCommonChildArray.Add(Child)
                        End If
                    Else
                        ' A child of 18 or more goes into tempAllChildArray only when
                        ' AdultDependent is set. That list, the DCH fields, the
                        ' AdultDependentChildren range and the ADCH and ADAC strings therefore
                        ' hold adult dependents only, never minors.
                        If Child.AdultDependent = True Then
                            ' A flagged child aged 18 or more without AdultDependent is left out
                            ' of every age-based list. It counts only under CH, CCH or NCH and in
                            ' the ALCH string. Example: a child aged "19" with AdultDependent not
                            ' set gets no DCH number and is not in ADCH.
                            tempAllChildArray.Add(Child)
                        End If
                    End If
                End If
            End If
        Next

        ' A party counts as a parent when its id equals the mRef or bfRef of any flagged child.
        ' Children without the flag never make a party a parent. This pass must run after the
        ' child loop above, since it reads tempSpecialChildArray.
        For Each tParty In tempTotalPartyArray
            ' For each party, the inner loop scans the flagged children in GetChildren order. The
            ' outer loop walks tempTotalPartyArray, so both parent lists keep GetParties order,
            ' not the order of the children they are linked to.
            For Each tChild As BranoBexDB.Divorce.Common.Child In tempSpecialChildArray
                ' Or here evaluates both comparisons, with no short-circuit. Example: a party with
                ' id 7 counts as a parent if any flagged child has mRef 7 or bfRef 7; either
                ' reference alone is enough.
                If tParty.id = tChild.mRef Or tParty.id = tChild.bfRef Then
                    If tParty.positionInCase = "Plaintiff" Then
                        ' A matching party in a position other than Plaintiff or Defendant passes
                        ' the parent test but joins neither parent list. The Exit For below still
                        ' ends its scan.
                        tempPetitionerParentArray.Add(tParty)
                    ElseIf tParty.positionInCase = "Defendant" Then
                        tempRespondentParentArray.Add(tParty)
                    End If
                    ' Leaving at the first match keeps each parent in its list once. Without it, a
                    ' plaintiff linked to two flagged children would be added twice. That
                    ' plaintiff would then take both PPE 1 and PPE 2 and would repeat in the
                    ' ParentPlaintiffs range.
                    Exit For
                End If
            Next
            ' A party already in either parent list is kept out of both non-parent lists, so a
            ' plaintiff or defendant is never both parent and non-parent. Parties in any other
            ' position go into none of the four lists.
            If tempPetitionerParentArray.Contains(tParty) <> True And tempRespondentParentArray.Contains(tParty) <> True Then
                ' For each party, Contains searches both parent lists from the start. It finds
                ' this party because the same instance was added just above. A plaintiff or
                ' defendant not linked to any flagged child goes into the non-parent list for its
                ' role.
                If tParty.positionInCase = "Plaintiff" Then
                    tempPetitionerNonParentArray.Add(tParty)
                ElseIf tParty.positionInCase = "Defendant" Then
                    tempRespondentNonParentArray.Add(tParty)
                End If
            End If
        Next

        ' The join loops run after the parent pass, so the shared tParty variable is free for
        ' them. Each walks its list in the order built above. The first name in ALPE is therefore
        ' that of PE 1, unless that party's name is empty.
        For Each tParty In tempPetitionerArray
            ' The separator is added only when the builder already holds text, so two parties give
            ' "A, B" and no parties give an empty string. The test is on length, not position, so
            ' a party with an empty name at the start adds neither text nor comma.
            If petitioners.Length > 0 Then petitioners.Append(", ")
            ' Appending a fullName of Nothing adds no text, just as an empty name does, so the
            ' separator test treats both the same way.
            petitioners.Append(tParty.fullName)
        Next
        ' respondents follows the same separator rule over the defendants and is read by ALRE.
        For Each tParty In tempRespondentArray
            If respondents.Length > 0 Then respondents.Append(", ")
            respondents.Append(tParty.fullName)
        Next
        ' Example: clientPosition is "Plaintiff", and the parties are A (Plaintiff), B (Defendant)
        ' and C (a third position). clients becomes "A" and opposingparties becomes "B, C", while
        ' respondents holds only "B".
        For Each tParty In tempClientArray
            If clients.Length > 0 Then clients.Append(", ")
            clients.Append(tParty.fullName)
        Next
        For Each tParty In tempOpposingArray
            If opposingparties.Length > 0 Then opposingparties.Append(", ")
            opposingparties.Append(tParty.fullName)
        Next
        ' Each of the two builders checks its own length before adding a separator, so commas can
        ' fall in different places in the two strings. Example: the first child has an empty
        ' fullName and adopted name "X", and the second has fullName "A" and adopted name "Y".
        ' children becomes "A" but childrenAdopt becomes "X, Y".
        For Each tChild As BranoBexDB.Divorce.Common.Child In tempSpecialChildArray
            ' Full names and adopted names are built in one pass over the same children, so ALCH
            ' and ANCH list the same children in the same order. A child with an empty
            ' adoptedFullName can leave an empty slot between commas in the adopted string.
            If children.Length > 0 Then children.Append(", ")
            children.Append(tChild.fullName)
            If childrenAdopt.Length > 0 Then childrenAdopt.Append(", ")
            childrenAdopt.Append(tChild.adoptedFullName)
        Next
        ' The minor common strings feed the AMCC and ANCC field codes. Children without a numeric
        ' age are never in them.
        For Each tChild As BranoBexDB.Divorce.Common.Child In tempMinorCommonChildArray
            ' AMCC and ANCC read these two builders. Both follow tempMinorCommonChildArray, so a
            ' child of "17" with CommonBirth set appears in them, while a child of "18" or "17.5"
            ' does not.
            If CommonMinorChildren.Length > 0 Then CommonMinorChildren.Append(", ")
            CommonMinorChildren.Append(tChild.fullName)
            If CommonMinorAdoptChildrenAdopt.Length > 0 Then CommonMinorAdoptChildrenAdopt.Append(", ")
            CommonMinorAdoptChildrenAdopt.Append(tChild.adoptedFullName)
        Next
        For Each tChild As BranoBexDB.Divorce.Common.Child In tempCommonChildArray
            If CommonChildren.Length > 0 Then CommonChildren.Append(", ")
            CommonChildren.Append(tChild.fullName)
            If CommonChildrenAdopt.Length > 0 Then CommonChildrenAdopt.Append(", ")
            CommonChildrenAdopt.Append(tChild.adoptedFullName)
        Next
        ' The minor non-common strings feed the AMNC and ANNC field codes, with the same age rule
        ' as the minor common strings.
        For Each tChild As BranoBexDB.Divorce.Common.Child In tempMinorNonCommonChildArray
            ' This loop mirrors the minor common loop for minors without CommonBirth. CommonBirth
            ' decides which of the two pairs of minor strings a minor joins; no minor is in both.
            If NonCommonMinorChildren.Length > 0 Then NonCommonMinorChildren.Append(", ")
            NonCommonMinorChildren.Append(tChild.fullName)
            If NonCommonMinorAdoptChildrenAdopt.Length > 0 Then NonCommonMinorAdoptChildrenAdopt.Append(", ")
            NonCommonMinorAdoptChildrenAdopt.Append(tChild.adoptedFullName)
        Next
        For Each tChild As BranoBexDB.Divorce.Common.Child In tempNonCommonChildArray
            If NonCommonChildren.Length > 0 Then NonCommonChildren.Append(", ")
            NonCommonChildren.Append(tChild.fullName)
            If NonCommonChildrenAdopt.Length > 0 Then NonCommonChildrenAdopt.Append(", ")
            NonCommonChildrenAdopt.Append(tChild.adoptedFullName)
        Next

        ' The adult dependent strings feed the ADCH and ADAC field codes.
        For Each tChild As BranoBexDB.Divorce.Common.Child In tempAllChildArray
            ' Example: a flagged child aged "22" with AdultDependent set, fullName "A" and
            ' adoptedFullName "B" gives ADCH "A" and ADAC "B". A second such child makes them "A,
            ' C" and "B, D".
            If AdultDependentChildren.Length > 0 Then AdultDependentChildren.Append(", ")
            AdultDependentChildren.Append(tChild.fullName)
            If AdultDependentAdoptChildrenAdopt.Length > 0 Then AdultDependentAdoptChildrenAdopt.Append(", ")
            AdultDependentAdoptChildrenAdopt.Append(tChild.adoptedFullName)
        Next

        ' All range merges run before the field-by-field pass and before the first cancellation
        ' check. A cancel requested while they run takes effect only after every range is merged.
        stpw.Start()
        ' The ranges are merged in a fixed order: plaintiff lists, then defendant lists, then
        ' gender, client and child lists. Each call passes the ArrayList built above directly as
        ' the data source. Merge field names inside a party range are therefore matched against
        ' Party objects, and those inside a child range against Child objects.
        If MergeUtils.MergeRangeExists("Plaintiffs") Then MergeUtils.docObject.MailMerge.Execute(tempPetitionerArray, "Plaintiffs")
        ' Each range merge here runs only when the template contains a range of that name, so a
        ' template without a given list skips it. GemBox repeats the named range for each item of
        ' the list and fills its merge fields from that item's properties.
        If MergeUtils.MergeRangeExists("Defendants") Then MergeUtils.docObject.MailMerge.Execute(tempRespondentArray, "Defendants")
        ' ParentPlaintiffs repeats for plaintiffs linked to a flagged child. It follows GetParties
        ' order, not the order of the children they are linked to.
        If MergeUtils.MergeRangeExists("ParentPlaintiffs") Then MergeUtils.docObject.MailMerge.Execute(tempPetitionerParentArray, "ParentPlaintiffs")
        If MergeUtils.MergeRangeExists("ParentDefendants") Then MergeUtils.docObject.MailMerge.Execute(tempRespondentParentArray, "ParentDefendants")
        ' NonParentPlaintiffs and NonParentDefendants take the remaining plaintiffs and
        ' defendants. Each plaintiff or defendant appears in exactly one of the parent and
        ' non-parent ranges for its role.
        If MergeUtils.MergeRangeExists("NonParentPlaintiffs") Then MergeUtils.docObject.MailMerge.Execute(tempPetitionerNonParentArray, "NonParentPlaintiffs")
        If MergeUtils.MergeRangeExists("NonParentDefendants") Then MergeUtils.docObject.MailMerge.Execute(tempRespondentNonParentArray, "NonParentDefendants")
        ' The four gender ranges select parties by role and gender together. A plaintiff whose
        ' gender is neither "1" nor "0" appears in Plaintiffs but in neither MalePlaintiffs nor
        ' FemalePlaintiffs.
        If MergeUtils.MergeRangeExists("MalePlaintiffs") Then MergeUtils.docObject.MailMerge.Execute(tempMalePetitionerArray, "MalePlaintiffs")
        If MergeUtils.MergeRangeExists("MaleDefendants") Then MergeUtils.docObject.MailMerge.Execute(tempMaleRespondentArray, "MaleDefendants")
        If MergeUtils.MergeRangeExists("FemalePlaintiffs") Then MergeUtils.docObject.MailMerge.Execute(tempFemalePetitionerArray, "FemalePlaintiffs")
        If MergeUtils.MergeRangeExists("FemaleDefendants") Then MergeUtils.docObject.MailMerge.Execute(tempFemaleRespondentArray, "FemaleDefendants")
        ' The Husbands and Wives ranges are filled by gender alone, as sorted above.
        If MergeUtils.MergeRangeExists("Husbands") Then MergeUtils.docObject.MailMerge.Execute(tempHusbandArray, "Husbands")
        If MergeUtils.MergeRangeExists("Wives") Then MergeUtils.docObject.MailMerge.Execute(tempWifeArray, "Wives")
        ' Clients and OpposingParties together repeat over every party of the case, each party in
        ' exactly one of the two ranges.
        If MergeUtils.MergeRangeExists("Clients") Then MergeUtils.docObject.MailMerge.Execute(tempClientArray, "Clients")
        If MergeUtils.MergeRangeExists("OpposingParties") Then MergeUtils.docObject.MailMerge.Execute(tempOpposingArray, "OpposingParties")
        ' The Children range takes every flagged child of any age. MinorChildren takes only those
        ' with a numeric age below 18.
        If MergeUtils.MergeRangeExists("Children") Then MergeUtils.docObject.MailMerge.Execute(tempSpecialChildArray, "Children")
        If MergeUtils.MergeRangeExists("MinorChildren") Then MergeUtils.docObject.MailMerge.Execute(tempMinorChildArray, "MinorChildren")
        ' MinorCommonChildren and MinorNonCommonChildren split the MinorChildren items by
        ' CommonBirth, each keeping GetChildren order.
        If MergeUtils.MergeRangeExists("MinorCommonChildren") Then MergeUtils.docObject.MailMerge.Execute(tempMinorCommonChildArray, "MinorCommonChildren")
        If MergeUtils.MergeRangeExists("MinorNonCommonChildren") Then MergeUtils.docObject.MailMerge.Execute(tempMinorNonCommonChildArray, "MinorNonCommonChildren")
        ' CommonChildren and NonCommonChildren split all flagged children by CommonBirth,
        ' including those with no numeric age and adults.
        If MergeUtils.MergeRangeExists("CommonChildren") Then MergeUtils.docObject.MailMerge.Execute(tempCommonChildArray, "CommonChildren")
        If MergeUtils.MergeRangeExists("NonCommonChildren") Then MergeUtils.docObject.MailMerge.Execute(tempNonCommonChildArray, "NonCommonChildren")
        ' The AdultDependentChildren range takes tempAllChildArray, which holds only flagged
        ' children aged 18 or more with AdultDependent set.
        If MergeUtils.MergeRangeExists("AdultDependentChildren") Then MergeUtils.docObject.MailMerge.Execute(tempAllChildArray, "AdultDependentChildren")

        ' This is the first cancellation point, between the range merges and the field pass.
        ' Setting e.Cancel lets the completed handler see the run as cancelled. The document keeps
        ' every range already merged, and progress is never reported as 100.
        If myBackgroundWorker.CancellationPending Then
            ' Example: if a cancel is requested during the Wives range merge, the remaining ranges
            ' still run. The cancel is seen only here, before any single field is filled.
            e.Cancel = True
            Exit Sub
        End If

        ' currentField is declared outside the loop and serves as its variable. Each value is one
        ' GemBox Field from documentFields, and its FormData.Name is the name parsed below.
        Dim currentField As GemBox.Document.Field
        ' currentFieldIndex starts at 0 and is raised once per field before the report. It counts
        ' the fields visited so far, including the current one. With 300 fields, the first field
        ' reports 0 after rounding and the 150th reports 50.
        Dim currentFieldIndex As Integer
        Dim currentProgress As Integer

        ' Resets the bar to 0 for the field pass and passes the status text as the UserState of
        ' the progress event.
        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")

        ' Fields are visited in the order of MergeUtils.documentFields.Values. Cancellation is
        ' checked before each field, so a cancel takes effect within one field's work and leaves
        ' the earlier fields filled.
        For Each currentField In MergeUtils.documentFields.Values
            ' This check comes before the index is raised. A cancel seen here makes no report for
            ' the current field and leaves that field as it is in the template.
            If myBackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If
            currentFieldIndex += 1
            ' The / operator divides as Double, and the assignment to Integer rounds a tie to the
            ' nearest even number. With 8 fields, field 1 gives 12.5 and reports 12, field 3 gives
            ' 37.5 and reports 38, and the last field always reports 100. Count is never zero here
            ' because the loop runs only over existing fields.
            currentProgress = (currentFieldIndex / MergeUtils.documentFields.Count) * 100
            ' ReportProgress is called once per field even when the rounded value has not changed.
            ' With more than 100 fields, consecutive fields can report the same percentage.
            myBackgroundWorker.ReportProgress(currentProgress)
            ' The field name is split into prefix, prefix_number, subprefix and field_code. The
            ' prefix picks a list and the number picks an item in it. An empty subprefix fills the
            ' field from that item itself; a non-empty one fills it from a related record, such as
            ' the party's attorney or a child's linked party. A prefix not matched below leaves
            ' the field untouched.
            Dim myFieldInfo As MergeUtils.FieldInfo = MergeUtils.GetFieldInfo(currentField.FormData.Name) : ' get the field information
            ' Each party prefix pairs one party list with FillParty and an optional AT subprefix.
            ' Each child prefix pairs one child list with FillChild and an optional BM or BF
            ' subprefix. CASE reads the case record and the strings and counts built above.
            Select Case myFieldInfo.prefix
                Case "PE"
                    ' prefix_number is 1-based: PE 1 is the first petitioner and reads Item(0). A
                    ' number larger than the list leaves the field unfilled, for example PE 3 when
                    ' the case has two petitioners. A number of 0 or less passes this test and
                    ' makes Item throw ArgumentOutOfRangeException, so field names must be
                    ' numbered from 1.
                    If myFieldInfo.prefix_number <= tempPetitionerArray.Count Then
                        ' tempParty holds the chosen petitioner for the AT branch. FillParty below
                        ' reads the same item again by index, so both branches work on the same
                        ' Party object.
                        Dim tempParty As BranoBexDB.Divorce.Common.Party = tempPetitionerArray.Item(myFieldInfo.prefix_number - 1)
                        ' subprefix.Length is read directly, so GetFieldInfo must return a string
                        ' here, possibly empty, and never Nothing. A Nothing subprefix would throw
                        ' NullReferenceException and end the merge.
                        If myFieldInfo.subprefix.Length = 0 Then
                            FillParty(currentField, myFieldInfo.field_code, tempPetitionerArray.Item(myFieldInfo.prefix_number - 1))
                        Else
                            Select Case myFieldInfo.subprefix
                                Case "AT"
                                    ' The AT subprefix fills the field from the attorney whose
                                    ' reference the party holds in custom5. When that reference is
                                    ' an attorney of the firm, the record is assembled from the
                                    ' attorney's fullName, bboNum and email plus the firm's
                                    ' address, phone and fax. Otherwise it is looked up as
                                    ' opposing counsel by the same reference.
                                    Dim tempOpposingCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
                                    If BranoBexDB.Attorney.IsAttorneyInMyFirm(tempParty.custom5) Then
                                        Dim tempAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(tempParty.custom5)
                                        ' GetFirm is called inside the loop for each AT field. A
                                        ' template with several AT fields therefore reads the firm
                                        ' record once per such field.
                                        Dim tempFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        tempOpposingCounsel.fullName = tempAttorney.fullName
                                        tempOpposingCounsel.bboNum = tempAttorney.bboNum
                                        tempOpposingCounsel.email = tempAttorney.email
                                        tempOpposingCounsel.address1 = tempFirm.address1
                                        tempOpposingCounsel.address2 = tempFirm.address2
                                        tempOpposingCounsel.city = tempFirm.city
                                        tempOpposingCounsel.state = tempFirm.state
                                        tempOpposingCounsel.stateFull = tempFirm.stateFull
                                        tempOpposingCounsel.zip = tempFirm.zip
                                        tempOpposingCounsel.phone = tempFirm.phone
                                        tempOpposingCounsel.fax = tempFirm.fax
                                        ' Here id only marks the record as filled. The code below
                                        ' tests it against 0 and nothing else, so the value 1
                                        ' stands for found and is never looked up.
                                        tempOpposingCounsel.id = 1
                                    Else
                                        ' The New instance created above is discarded here and
                                        ' replaced by whatever GetOpposingCounsel returns. The id
                                        ' of that result alone decides whether the fallback below
                                        ' runs.
                                        tempOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(tempParty.custom5)
                                    End If
                                    ' A counsel whose id is still 0 counts as not found. Only in
                                    ' that case, and only for a party on the client's side, does
                                    ' the case's own attorney in aReference stand in, with the
                                    ' firm's contact details. A party on the other side with no
                                    ' counsel gets nothing.
                                    If tempOpposingCounsel.id = 0 Then
                                        If theCase.clientPosition = tempParty.positionInCase Then
                                            ' aReference is the case's attorney reference. This
                                            ' branch builds the same record fields as the in-firm
                                            ' branch and sets id to 1 so that the fill below runs.
                                            Dim tempAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                            Dim tempFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                            tempOpposingCounsel.fullName = tempAttorney.fullName
                                            tempOpposingCounsel.bboNum = tempAttorney.bboNum
                                            tempOpposingCounsel.email = tempAttorney.email
                                            tempOpposingCounsel.address1 = tempFirm.address1
                                            tempOpposingCounsel.address2 = tempFirm.address2
                                            tempOpposingCounsel.city = tempFirm.city
                                            tempOpposingCounsel.state = tempFirm.state
                                            tempOpposingCounsel.stateFull = tempFirm.stateFull
                                            tempOpposingCounsel.zip = tempFirm.zip
                                            tempOpposingCounsel.phone = tempFirm.phone
                                            tempOpposingCounsel.fax = tempFirm.fax
                                            tempOpposingCounsel.id = 1
                                        End If
                                    End If
                                    ' When no counsel was found, the field is left as it is in the
                                    ' template.
                                    If tempOpposingCounsel.id <> 0 Then FillOpposingCounsel(currentField, myFieldInfo.field_code, tempOpposingCounsel)
                                ' Any other subprefix under a party prefix leaves the field
                                ' unfilled.
                                Case Else
                            End Select
                        End If
                        ' Clearing tempParty drops only this local reference. The Party object
                        ' stays in tempPetitionerArray for any later PE field.
                        tempParty = Nothing
                    End If
                ' PPE numbers plaintiffs linked as parent to a flagged child, in the order of the
                ' parent pass. The attorney lookup is the same as for PE.
                Case "PPE"
                    ' Example: plaintiffs A (no flagged child) and B (parent of a flagged child)
                    ' make B PPE 1 and A NPP 1, while PE 1 is A and PE 2 is B.
                    If myFieldInfo.prefix_number <= tempPetitionerParentArray.Count Then
                        Dim tempParty As BranoBexDB.Divorce.Common.Party = tempPetitionerParentArray.Item(myFieldInfo.prefix_number - 1)
                        If myFieldInfo.subprefix.Length = 0 Then
                            FillParty(currentField, myFieldInfo.field_code, tempPetitionerParentArray.Item(myFieldInfo.prefix_number - 1))
                        Else
                            Select Case myFieldInfo.subprefix
                                Case "AT"
                                    Dim tempOpposingCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
                                    If BranoBexDB.Attorney.IsAttorneyInMyFirm(tempParty.custom5) Then
                                        Dim tempAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(tempParty.custom5)
                                        Dim tempFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        tempOpposingCounsel.fullName = tempAttorney.fullName
                                        tempOpposingCounsel.bboNum = tempAttorney.bboNum
                                        tempOpposingCounsel.email = tempAttorney.email
                                        tempOpposingCounsel.address1 = tempFirm.address1
                                        tempOpposingCounsel.address2 = tempFirm.address2
                                        tempOpposingCounsel.city = tempFirm.city
                                        tempOpposingCounsel.state = tempFirm.state
                                        tempOpposingCounsel.stateFull = tempFirm.stateFull
                                        tempOpposingCounsel.zip = tempFirm.zip
                                        tempOpposingCounsel.phone = tempFirm.phone
                                        tempOpposingCounsel.fax = tempFirm.fax
                                        tempOpposingCounsel.id = 1
                                    Else
                                        tempOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(tempParty.custom5)
                                    End If
                                    If tempOpposingCounsel.id = 0 Then
                                        ' Every party under PPE is a plaintiff, so this fallback
                                        ' runs only when clientPosition is "Plaintiff" and no
                                        ' counsel was found.
                                        If theCase.clientPosition = tempParty.positionInCase Then
                                            Dim tempAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                            Dim tempFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                            tempOpposingCounsel.fullName = tempAttorney.fullName
                                            tempOpposingCounsel.bboNum = tempAttorney.bboNum
                                            tempOpposingCounsel.email = tempAttorney.email
                                            tempOpposingCounsel.address1 = tempFirm.address1
                                            tempOpposingCounsel.address2 = tempFirm.address2
                                            tempOpposingCounsel.city = tempFirm.city
                                            tempOpposingCounsel.state = tempFirm.state
                                            tempOpposingCounsel.stateFull = tempFirm.stateFull
                                            tempOpposingCounsel.zip = tempFirm.zip
                                            tempOpposingCounsel.phone = tempFirm.phone
                                            tempOpposingCounsel.fax = tempFirm.fax
                                            tempOpposingCounsel.id = 1
                                        End If
                                    End If
                                    If tempOpposingCounsel.id <> 0 Then FillOpposingCounsel(currentField, myFieldInfo.field_code, tempOpposingCounsel)
                                Case Else
                            End Select
                        End If
                        tempParty = Nothing
                    End If
                ' NPP numbers plaintiffs not linked as parent to any flagged child.
                Case "NPP"
                    ' An NPP number counts only plaintiffs without a flagged child. NPP 1
                    ' therefore differs from PE 1 whenever an earlier plaintiff is a parent.
                    If myFieldInfo.prefix_number <= tempPetitionerNonParentArray.Count Then
                        Dim tempParty As BranoBexDB.Divorce.Common.Party = tempPetitionerNonParentArray.Item(myFieldInfo.prefix_number - 1)
                        If myFieldInfo.subprefix.Length = 0 Then
                            FillParty(currentField, myFieldInfo.field_code, tempPetitionerNonParentArray.Item(myFieldInfo.prefix_number - 1))
                        Else
                            Select Case myFieldInfo.subprefix
                                Case "AT"
                                    Dim tempOpposingCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
                                    If BranoBexDB.Attorney.IsAttorneyInMyFirm(tempParty.custom5) Then
                                        Dim tempAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(tempParty.custom5)
                                        Dim tempFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        tempOpposingCounsel.fullName = tempAttorney.fullName
                                        tempOpposingCounsel.bboNum = tempAttorney.bboNum
                                        tempOpposingCounsel.email = tempAttorney.email
                                        tempOpposingCounsel.address1 = tempFirm.address1
                                        tempOpposingCounsel.address2 = tempFirm.address2
                                        tempOpposingCounsel.city = tempFirm.city
                                        tempOpposingCounsel.state = tempFirm.state
                                        tempOpposingCounsel.stateFull = tempFirm.stateFull
                                        tempOpposingCounsel.zip = tempFirm.zip
                                        tempOpposingCounsel.phone = tempFirm.phone
                                        tempOpposingCounsel.fax = tempFirm.fax
                                        tempOpposingCounsel.id = 1
                                    Else
                                        tempOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(tempParty.custom5)
                                    End If
                                    If tempOpposingCounsel.id = 0 Then
                                        ' As with PPE, every party here is a plaintiff, so the
                                        ' case attorney stands in only when the client's position
                                        ' is "Plaintiff".
                                        If theCase.clientPosition = tempParty.positionInCase Then
                                            Dim tempAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                            Dim tempFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                            tempOpposingCounsel.fullName = tempAttorney.fullName
                                            tempOpposingCounsel.bboNum = tempAttorney.bboNum
                                            tempOpposingCounsel.email = tempAttorney.email
                                            tempOpposingCounsel.address1 = tempFirm.address1
                                            tempOpposingCounsel.address2 = tempFirm.address2
                                            tempOpposingCounsel.city = tempFirm.city
                                            tempOpposingCounsel.state = tempFirm.state
                                            tempOpposingCounsel.stateFull = tempFirm.stateFull
                                            tempOpposingCounsel.zip = tempFirm.zip
                                            tempOpposingCounsel.phone = tempFirm.phone
                                            tempOpposingCounsel.fax = tempFirm.fax
                                            tempOpposingCounsel.id = 1
                                        End If

                                    End If
                                    ' Call before FillOpposingCounsel is optional in VB and
                                    ' changes nothing. This is the same call as in the PE branch.
                                    If tempOpposingCounsel.id <> 0 Then Call FillOpposingCounsel(currentField, myFieldInfo.field_code, tempOpposingCounsel)
                                Case Else
                            End Select
                        End If
                        tempParty = Nothing
                    End If
                ' MPE numbers plaintiffs whose gender is "1", and FPE below numbers those with
                ' "0". A plaintiff with any other gender has no number under either prefix.
                Case "MPE"
                    ' Example: plaintiffs in order A (gender "0"), B ("1") and C ("1") give MPE 1
                    ' = B, MPE 2 = C and FPE 1 = A, while PE 3 is C.
                    If myFieldInfo.prefix_number <= tempMalePetitionerArray.Count Then
                        Dim tempParty As BranoBexDB.Divorce.Common.Party = tempMalePetitionerArray.Item(myFieldInfo.prefix_number - 1)
                        If myFieldInfo.subprefix.Length = 0 Then
                            FillParty(currentField, myFieldInfo.field_code, tempMalePetitionerArray.Item(myFieldInfo.prefix_number - 1))
                        Else
                            Select Case myFieldInfo.subprefix
                                Case "AT"
                                    Dim tempOpposingCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
                                    If BranoBexDB.Attorney.IsAttorneyInMyFirm(tempParty.custom5) Then
                                        Dim tempAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(tempParty.custom5)
                                        Dim tempFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        tempOpposingCounsel.fullName = tempAttorney.fullName
                                        tempOpposingCounsel.bboNum = tempAttorney.bboNum
                                        tempOpposingCounsel.email = tempAttorney.email
                                        tempOpposingCounsel.address1 = tempFirm.address1
                                        tempOpposingCounsel.address2 = tempFirm.address2
                                        tempOpposingCounsel.city = tempFirm.city
                                        tempOpposingCounsel.state = tempFirm.state
                                        tempOpposingCounsel.stateFull = tempFirm.stateFull
                                        tempOpposingCounsel.zip = tempFirm.zip
                                        tempOpposingCounsel.phone = tempFirm.phone
                                        tempOpposingCounsel.fax = tempFirm.fax
                                        tempOpposingCounsel.id = 1
                                    Else
                                        tempOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(tempParty.custom5)
                                    End If
                                    If tempOpposingCounsel.id = 0 Then
                                        ' MPE and FPE use the same position rule as PE for the
                                        ' fallback; gender plays no part in choosing counsel.
                                        If theCase.clientPosition = tempParty.positionInCase Then
                                            Dim tempAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                            Dim tempFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                            tempOpposingCounsel.fullName = tempAttorney.fullName
                                            tempOpposingCounsel.bboNum = tempAttorney.bboNum
                                            tempOpposingCounsel.email = tempAttorney.email
                                            tempOpposingCounsel.address1 = tempFirm.address1
                                            tempOpposingCounsel.address2 = tempFirm.address2
                                            tempOpposingCounsel.city = tempFirm.city
                                            tempOpposingCounsel.state = tempFirm.state
                                            tempOpposingCounsel.stateFull = tempFirm.stateFull
                                            tempOpposingCounsel.zip = tempFirm.zip
                                            tempOpposingCounsel.phone = tempFirm.phone
                                            tempOpposingCounsel.fax = tempFirm.fax
                                            tempOpposingCounsel.id = 1
                                        End If
                                    End If
                                    If tempOpposingCounsel.id <> 0 Then Call FillOpposingCounsel(currentField, myFieldInfo.field_code, tempOpposingCounsel)
                                Case Else
                            End Select
                        End If
                        tempParty = Nothing
                    End If
                Case "FPE"
                    ' FPE numbers are counted apart from MPE numbers. FPE 1 and MPE 1 are both
                    ' filled when the plaintiffs include at least one party of each gender.
                    If myFieldInfo.prefix_number <= tempFemalePetitionerArray.Count Then
                        Dim tempParty As BranoBexDB.Divorce.Common.Party = tempFemalePetitionerArray.Item(myFieldInfo.prefix_number - 1)
                        If myFieldInfo.subprefix.Length = 0 Then
                            FillParty(currentField, myFieldInfo.field_code, tempFemalePetitionerArray.Item(myFieldInfo.prefix_number - 1))
                        Else
                            Select Case myFieldInfo.subprefix
                                Case "AT"
                                    Dim tempOpposingCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
                                    If BranoBexDB.Attorney.IsAttorneyInMyFirm(tempParty.custom5) Then
                                        Dim tempAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(tempParty.custom5)
                                        Dim tempFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        tempOpposingCounsel.fullName = tempAttorney.fullName
                                        tempOpposingCounsel.bboNum = tempAttorney.bboNum
                                        tempOpposingCounsel.email = tempAttorney.email
                                        tempOpposingCounsel.address1 = tempFirm.address1
                                        tempOpposingCounsel.address2 = tempFirm.address2
                                        tempOpposingCounsel.city = tempFirm.city
                                        tempOpposingCounsel.state = tempFirm.state
                                        tempOpposingCounsel.stateFull = tempFirm.stateFull
                                        tempOpposingCounsel.zip = tempFirm.zip
                                        tempOpposingCounsel.phone = tempFirm.phone
                                        tempOpposingCounsel.fax = tempFirm.fax
                                        tempOpposingCounsel.id = 1
                                    Else
                                        tempOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(tempParty.custom5)
                                    End If
                                    If tempOpposingCounsel.id = 0 Then
                                        If theCase.clientPosition = tempParty.positionInCase Then
                                            Dim tempAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                            Dim tempFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                            tempOpposingCounsel.fullName = tempAttorney.fullName
                                            tempOpposingCounsel.bboNum = tempAttorney.bboNum
                                            tempOpposingCounsel.email = tempAttorney.email
                                            tempOpposingCounsel.address1 = tempFirm.address1
                                            tempOpposingCounsel.address2 = tempFirm.address2
                                            tempOpposingCounsel.city = tempFirm.city
                                            tempOpposingCounsel.state = tempFirm.state
                                            tempOpposingCounsel.stateFull = tempFirm.stateFull
                                            tempOpposingCounsel.zip = tempFirm.zip
                                            tempOpposingCounsel.phone = tempFirm.phone
                                            tempOpposingCounsel.fax = tempFirm.fax
                                            tempOpposingCounsel.id = 1
                                        End If
                                    End If
                                    If tempOpposingCounsel.id <> 0 Then Call FillOpposingCounsel(currentField, myFieldInfo.field_code, tempOpposingCounsel)
                                Case Else
                            End Select
                        End If
                        tempParty = Nothing
                    End If
                ' RE numbers every defendant. The fallback to the case attorney still applies to
                ' them when the client's position is Defendant.
                Case "RE"
                    ' RE uses the full defendant list, so RE numbers follow the order of the
                    ' Defendants range and of the ALRE string.
                    If myFieldInfo.prefix_number <= tempRespondentArray.Count Then
                        Dim tempParty As BranoBexDB.Divorce.Common.Party = tempRespondentArray.Item(myFieldInfo.prefix_number - 1)
                        If myFieldInfo.subprefix.Length = 0 Then
                            FillParty(currentField, myFieldInfo.field_code, tempRespondentArray.Item(myFieldInfo.prefix_number - 1))
                        Else
                            Select Case myFieldInfo.subprefix
                                Case "AT"
                                    Dim tempOpposingCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
                                    If BranoBexDB.Attorney.IsAttorneyInMyFirm(tempParty.custom5) Then
                                        Dim tempAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(tempParty.custom5)
                                        Dim tempFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        tempOpposingCounsel.fullName = tempAttorney.fullName
                                        tempOpposingCounsel.bboNum = tempAttorney.bboNum
                                        tempOpposingCounsel.email = tempAttorney.email
                                        tempOpposingCounsel.address1 = tempFirm.address1
                                        tempOpposingCounsel.address2 = tempFirm.address2
                                        tempOpposingCounsel.city = tempFirm.city
                                        tempOpposingCounsel.state = tempFirm.state
                                        tempOpposingCounsel.stateFull = tempFirm.stateFull
                                        tempOpposingCounsel.zip = tempFirm.zip
                                        tempOpposingCounsel.phone = tempFirm.phone
                                        tempOpposingCounsel.fax = tempFirm.fax
                                        tempOpposingCounsel.id = 1
                                    Else
                                        tempOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(tempParty.custom5)
                                    End If
                                    If tempOpposingCounsel.id = 0 Then
                                        ' Example: with clientPosition "Defendant", a defendant
                                        ' whose custom5 finds no counsel gets the case attorney
                                        ' from aReference. With clientPosition "Plaintiff", the
                                        ' same field stays as it is in the template.
                                        If theCase.clientPosition = tempParty.positionInCase Then
                                            Dim tempAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                            Dim tempFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                            tempOpposingCounsel.fullName = tempAttorney.fullName
                                            tempOpposingCounsel.bboNum = tempAttorney.bboNum
                                            tempOpposingCounsel.email = tempAttorney.email
                                            tempOpposingCounsel.address1 = tempFirm.address1
                                            tempOpposingCounsel.address2 = tempFirm.address2
                                            tempOpposingCounsel.city = tempFirm.city
                                            tempOpposingCounsel.state = tempFirm.state
                                            tempOpposingCounsel.stateFull = tempFirm.stateFull
                                            tempOpposingCounsel.zip = tempFirm.zip
                                            tempOpposingCounsel.phone = tempFirm.phone
                                            tempOpposingCounsel.fax = tempFirm.fax
                                            tempOpposingCounsel.id = 1
                                        End If
                                    End If
                                    If tempOpposingCounsel.id <> 0 Then Call FillOpposingCounsel(currentField, myFieldInfo.field_code, tempOpposingCounsel)
                                Case Else
                            End Select
                        End If
                        tempParty = Nothing
                    End If
                ' PRE numbers defendants linked as parent to a flagged child.
                Case "PRE"
                    ' PRE and NPR split the defendants by the results of the parent pass, the same
                    ' way PPE and NPP split the plaintiffs.
                    If myFieldInfo.prefix_number <= tempRespondentParentArray.Count Then
                        Dim tempParty As BranoBexDB.Divorce.Common.Party = tempRespondentParentArray.Item(myFieldInfo.prefix_number - 1)
                        If myFieldInfo.subprefix.Length = 0 Then
                            FillParty(currentField, myFieldInfo.field_code, tempRespondentParentArray.Item(myFieldInfo.prefix_number - 1))
                        Else
                            Select Case myFieldInfo.subprefix
                                Case "AT"
                                    Dim tempOpposingCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
                                    If BranoBexDB.Attorney.IsAttorneyInMyFirm(tempParty.custom5) Then
                                        Dim tempAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(tempParty.custom5)
                                        Dim tempFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        tempOpposingCounsel.fullName = tempAttorney.fullName
                                        tempOpposingCounsel.bboNum = tempAttorney.bboNum
                                        tempOpposingCounsel.email = tempAttorney.email
                                        tempOpposingCounsel.address1 = tempFirm.address1
                                        tempOpposingCounsel.address2 = tempFirm.address2
                                        tempOpposingCounsel.city = tempFirm.city
                                        tempOpposingCounsel.state = tempFirm.state
                                        tempOpposingCounsel.stateFull = tempFirm.stateFull
                                        tempOpposingCounsel.zip = tempFirm.zip
                                        tempOpposingCounsel.phone = tempFirm.phone
                                        tempOpposingCounsel.fax = tempFirm.fax
                                        tempOpposingCounsel.id = 1
                                    Else
                                        tempOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(tempParty.custom5)
                                    End If
                                    If tempOpposingCounsel.id = 0 Then
                                        If theCase.clientPosition = tempParty.positionInCase Then
                                            Dim tempAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                            Dim tempFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                            tempOpposingCounsel.fullName = tempAttorney.fullName
                                            tempOpposingCounsel.bboNum = tempAttorney.bboNum
                                            tempOpposingCounsel.email = tempAttorney.email
                                            tempOpposingCounsel.address1 = tempFirm.address1
                                            tempOpposingCounsel.address2 = tempFirm.address2
                                            tempOpposingCounsel.city = tempFirm.city
                                            tempOpposingCounsel.state = tempFirm.state
                                            tempOpposingCounsel.stateFull = tempFirm.stateFull
                                            tempOpposingCounsel.zip = tempFirm.zip
                                            tempOpposingCounsel.phone = tempFirm.phone
                                            tempOpposingCounsel.fax = tempFirm.fax
                                            tempOpposingCounsel.id = 1
                                        End If
                                    End If
                                    If tempOpposingCounsel.id <> 0 Then Call FillOpposingCounsel(currentField, myFieldInfo.field_code, tempOpposingCounsel)
                                Case Else
                            End Select
                        End If
                        tempParty = Nothing
                    End If
                ' NPR numbers defendants not linked as parent to any flagged child.
                Case "NPR"
                    ' Example: defendants C (a parent) and D (no flagged child) make C PRE 1 and D
                    ' NPR 1, while RE 1 is C and RE 2 is D.
                    If myFieldInfo.prefix_number <= tempRespondentNonParentArray.Count Then
                        Dim tempParty As BranoBexDB.Divorce.Common.Party = tempRespondentNonParentArray.Item(myFieldInfo.prefix_number - 1)
                        If myFieldInfo.subprefix.Length = 0 Then
                            FillParty(currentField, myFieldInfo.field_code, tempRespondentNonParentArray.Item(myFieldInfo.prefix_number - 1))
                        Else
                            Select Case myFieldInfo.subprefix
                                Case "AT"
                                    Dim tempOpposingCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
                                    If BranoBexDB.Attorney.IsAttorneyInMyFirm(tempParty.custom5) Then
                                        Dim tempAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(tempParty.custom5)
                                        Dim tempFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        tempOpposingCounsel.fullName = tempAttorney.fullName
                                        tempOpposingCounsel.bboNum = tempAttorney.bboNum
                                        tempOpposingCounsel.email = tempAttorney.email
                                        tempOpposingCounsel.address1 = tempFirm.address1
                                        tempOpposingCounsel.address2 = tempFirm.address2
                                        tempOpposingCounsel.city = tempFirm.city
                                        tempOpposingCounsel.state = tempFirm.state
                                        tempOpposingCounsel.stateFull = tempFirm.stateFull
                                        tempOpposingCounsel.zip = tempFirm.zip
                                        tempOpposingCounsel.phone = tempFirm.phone
                                        tempOpposingCounsel.fax = tempFirm.fax
                                        tempOpposingCounsel.id = 1
                                    Else
                                        tempOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(tempParty.custom5)
                                    End If
                                    If tempOpposingCounsel.id = 0 Then
                                        If theCase.clientPosition = tempParty.positionInCase Then
                                            Dim tempAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                            Dim tempFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                            tempOpposingCounsel.fullName = tempAttorney.fullName
                                            tempOpposingCounsel.bboNum = tempAttorney.bboNum
                                            tempOpposingCounsel.email = tempAttorney.email
                                            tempOpposingCounsel.address1 = tempFirm.address1
                                            tempOpposingCounsel.address2 = tempFirm.address2
                                            tempOpposingCounsel.city = tempFirm.city
                                            tempOpposingCounsel.state = tempFirm.state
                                            tempOpposingCounsel.stateFull = tempFirm.stateFull
                                            tempOpposingCounsel.zip = tempFirm.zip
                                            tempOpposingCounsel.phone = tempFirm.phone
                                            tempOpposingCounsel.fax = tempFirm.fax
                                            tempOpposingCounsel.id = 1
                                        End If
                                    End If
                                    If tempOpposingCounsel.id <> 0 Then Call FillOpposingCounsel(currentField, myFieldInfo.field_code, tempOpposingCounsel)
                                Case Else
                            End Select
                        End If
                        tempParty = Nothing
                    End If
                ' MRE and FRE number defendants whose gender is "1" and "0" respectively.
                Case "MRE"
                    ' MRE and FRE split the defendants by gender the same way MPE and FPE split
                    ' the plaintiffs.
                    If myFieldInfo.prefix_number <= tempMaleRespondentArray.Count Then
                        Dim tempParty As BranoBexDB.Divorce.Common.Party = tempMaleRespondentArray.Item(myFieldInfo.prefix_number - 1)
                        If myFieldInfo.subprefix.Length = 0 Then
                            FillParty(currentField, myFieldInfo.field_code, tempMaleRespondentArray.Item(myFieldInfo.prefix_number - 1))
                        Else
                            Select Case myFieldInfo.subprefix
                                Case "AT"
                                    Dim tempOpposingCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
                                    If BranoBexDB.Attorney.IsAttorneyInMyFirm(tempParty.custom5) Then
                                        Dim tempAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(tempParty.custom5)
                                        Dim tempFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        tempOpposingCounsel.fullName = tempAttorney.fullName
                                        tempOpposingCounsel.bboNum = tempAttorney.bboNum
                                        tempOpposingCounsel.email = tempAttorney.email
                                        tempOpposingCounsel.address1 = tempFirm.address1
                                        tempOpposingCounsel.address2 = tempFirm.address2
                                        tempOpposingCounsel.city = tempFirm.city
                                        tempOpposingCounsel.state = tempFirm.state
                                        tempOpposingCounsel.stateFull = tempFirm.stateFull
                                        tempOpposingCounsel.zip = tempFirm.zip
                                        tempOpposingCounsel.phone = tempFirm.phone
                                        tempOpposingCounsel.fax = tempFirm.fax
                                        tempOpposingCounsel.id = 1
                                    Else
                                        tempOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(tempParty.custom5)
                                    End If
                                    If tempOpposingCounsel.id = 0 Then
                                        If theCase.clientPosition = tempParty.positionInCase Then
                                            Dim tempAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                            Dim tempFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                            tempOpposingCounsel.fullName = tempAttorney.fullName
                                            tempOpposingCounsel.bboNum = tempAttorney.bboNum
                                            tempOpposingCounsel.email = tempAttorney.email
                                            tempOpposingCounsel.address1 = tempFirm.address1
                                            tempOpposingCounsel.address2 = tempFirm.address2
                                            tempOpposingCounsel.city = tempFirm.city
                                            tempOpposingCounsel.state = tempFirm.state
                                            tempOpposingCounsel.stateFull = tempFirm.stateFull
                                            tempOpposingCounsel.zip = tempFirm.zip
                                            tempOpposingCounsel.phone = tempFirm.phone
                                            tempOpposingCounsel.fax = tempFirm.fax
                                            tempOpposingCounsel.id = 1
                                        End If
                                    End If
                                    If tempOpposingCounsel.id <> 0 Then Call FillOpposingCounsel(currentField, myFieldInfo.field_code, tempOpposingCounsel)
                                Case Else
                            End Select
                        End If
                        tempParty = Nothing
                    End If
                Case "FRE"
                    If myFieldInfo.prefix_number <= tempFemaleRespondentArray.Count Then
                        Dim tempParty As BranoBexDB.Divorce.Common.Party = tempFemaleRespondentArray.Item(myFieldInfo.prefix_number - 1)
                        If myFieldInfo.subprefix.Length = 0 Then
                            FillParty(currentField, myFieldInfo.field_code, tempFemaleRespondentArray.Item(myFieldInfo.prefix_number - 1))
                        Else
                            Select Case myFieldInfo.subprefix
                                Case "AT"
                                    Dim tempOpposingCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
                                    If BranoBexDB.Attorney.IsAttorneyInMyFirm(tempParty.custom5) Then
                                        Dim tempAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(tempParty.custom5)
                                        Dim tempFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        tempOpposingCounsel.fullName = tempAttorney.fullName
                                        tempOpposingCounsel.bboNum = tempAttorney.bboNum
                                        tempOpposingCounsel.email = tempAttorney.email
                                        tempOpposingCounsel.address1 = tempFirm.address1
                                        tempOpposingCounsel.address2 = tempFirm.address2
                                        tempOpposingCounsel.city = tempFirm.city
                                        tempOpposingCounsel.state = tempFirm.state
                                        tempOpposingCounsel.stateFull = tempFirm.stateFull
                                        tempOpposingCounsel.zip = tempFirm.zip
                                        tempOpposingCounsel.phone = tempFirm.phone
                                        tempOpposingCounsel.fax = tempFirm.fax
                                        tempOpposingCounsel.id = 1
                                    Else
                                        tempOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(tempParty.custom5)
                                    End If
                                    If tempOpposingCounsel.id = 0 Then
                                        If theCase.clientPosition = tempParty.positionInCase Then
                                            Dim tempAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                            Dim tempFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                            tempOpposingCounsel.fullName = tempAttorney.fullName
                                            tempOpposingCounsel.bboNum = tempAttorney.bboNum
                                            tempOpposingCounsel.email = tempAttorney.email
                                            tempOpposingCounsel.address1 = tempFirm.address1
                                            tempOpposingCounsel.address2 = tempFirm.address2
                                            tempOpposingCounsel.city = tempFirm.city
                                            tempOpposingCounsel.state = tempFirm.state
                                            tempOpposingCounsel.stateFull = tempFirm.stateFull
                                            tempOpposingCounsel.zip = tempFirm.zip
                                            tempOpposingCounsel.phone = tempFirm.phone
                                            tempOpposingCounsel.fax = tempFirm.fax
                                            tempOpposingCounsel.id = 1
                                        End If

                                    End If
                                    If tempOpposingCounsel.id <> 0 Then Call FillOpposingCounsel(currentField, myFieldInfo.field_code, tempOpposingCounsel)
                                Case Else
                            End Select
                        End If
                        tempParty = Nothing
                    End If
                ' HU numbers every party with gender "1", whether plaintiff, defendant or other,
                ' in GetParties order. WI below does the same for "0".
                Case "HU"
                    ' A husband in a third position is neither plaintiff nor defendant, yet HU
                    ' still reaches him. His AT branch still looks up counsel through custom5.
                    If myFieldInfo.prefix_number <= tempHusbandArray.Count Then
                        Dim tempParty As BranoBexDB.Divorce.Common.Party = tempHusbandArray.Item(myFieldInfo.prefix_number - 1)
                        If myFieldInfo.subprefix.Length = 0 Then
                            FillParty(currentField, myFieldInfo.field_code, tempHusbandArray.Item(myFieldInfo.prefix_number - 1))
                        Else
                            Select Case myFieldInfo.subprefix
                                Case "AT"
                                    Dim tempOpposingCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
                                    If BranoBexDB.Attorney.IsAttorneyInMyFirm(tempParty.custom5) Then
                                        Dim tempAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(tempParty.custom5)
                                        Dim tempFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        tempOpposingCounsel.fullName = tempAttorney.fullName
                                        tempOpposingCounsel.bboNum = tempAttorney.bboNum
                                        tempOpposingCounsel.email = tempAttorney.email
                                        tempOpposingCounsel.address1 = tempFirm.address1
                                        tempOpposingCounsel.address2 = tempFirm.address2
                                        tempOpposingCounsel.city = tempFirm.city
                                        tempOpposingCounsel.state = tempFirm.state
                                        tempOpposingCounsel.stateFull = tempFirm.stateFull
                                        tempOpposingCounsel.zip = tempFirm.zip
                                        tempOpposingCounsel.phone = tempFirm.phone
                                        tempOpposingCounsel.fax = tempFirm.fax
                                        tempOpposingCounsel.id = 1
                                    Else
                                        tempOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(tempParty.custom5)
                                    End If
                                    If tempOpposingCounsel.id = 0 Then
                                        ' For a husband, the fallback depends on his own position,
                                        ' not on gender. A male defendant gets the case attorney
                                        ' only when clientPosition is "Defendant".
                                        If theCase.clientPosition = tempParty.positionInCase Then
                                            Dim tempAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                            Dim tempFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                            tempOpposingCounsel.fullName = tempAttorney.fullName
                                            tempOpposingCounsel.bboNum = tempAttorney.bboNum
                                            tempOpposingCounsel.email = tempAttorney.email
                                            tempOpposingCounsel.address1 = tempFirm.address1
                                            tempOpposingCounsel.address2 = tempFirm.address2
                                            tempOpposingCounsel.city = tempFirm.city
                                            tempOpposingCounsel.state = tempFirm.state
                                            tempOpposingCounsel.stateFull = tempFirm.stateFull
                                            tempOpposingCounsel.zip = tempFirm.zip
                                            tempOpposingCounsel.phone = tempFirm.phone
                                            tempOpposingCounsel.fax = tempFirm.fax
                                            tempOpposingCounsel.id = 1
                                        End If
                                    End If
                                    If tempOpposingCounsel.id <> 0 Then Call FillOpposingCounsel(currentField, myFieldInfo.field_code, tempOpposingCounsel)
                                Case Else
                            End Select
                        End If
                        tempParty = Nothing
                    End If
                Case "WI"
                    ' Example: parties A (Plaintiff, gender "1") and B (Defendant, gender "0")
                    ' give HU 1 = A and WI 1 = B, and also MPE 1 = A and FRE 1 = B.
                    If myFieldInfo.prefix_number <= tempWifeArray.Count Then
                        Dim tempParty As BranoBexDB.Divorce.Common.Party = tempWifeArray.Item(myFieldInfo.prefix_number - 1)
                        If myFieldInfo.subprefix.Length = 0 Then
                            FillParty(currentField, myFieldInfo.field_code, tempWifeArray.Item(myFieldInfo.prefix_number - 1))
                        Else
                            Select Case myFieldInfo.subprefix
                                Case "AT"
                                    Dim tempOpposingCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
                                    If BranoBexDB.Attorney.IsAttorneyInMyFirm(tempParty.custom5) Then
                                        Dim tempAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(tempParty.custom5)
                                        Dim tempFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        tempOpposingCounsel.fullName = tempAttorney.fullName
                                        tempOpposingCounsel.bboNum = tempAttorney.bboNum
                                        tempOpposingCounsel.email = tempAttorney.email
                                        tempOpposingCounsel.address1 = tempFirm.address1
                                        tempOpposingCounsel.address2 = tempFirm.address2
                                        tempOpposingCounsel.city = tempFirm.city
                                        tempOpposingCounsel.state = tempFirm.state
                                        tempOpposingCounsel.stateFull = tempFirm.stateFull
                                        tempOpposingCounsel.zip = tempFirm.zip
                                        tempOpposingCounsel.phone = tempFirm.phone
                                        tempOpposingCounsel.fax = tempFirm.fax
                                        tempOpposingCounsel.id = 1
                                    Else
                                        tempOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(tempParty.custom5)
                                    End If
                                    If tempOpposingCounsel.id = 0 Then
                                        If theCase.clientPosition = tempParty.positionInCase Then
                                            Dim tempAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                            Dim tempFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                            tempOpposingCounsel.fullName = tempAttorney.fullName
                                            tempOpposingCounsel.bboNum = tempAttorney.bboNum
                                            tempOpposingCounsel.email = tempAttorney.email
                                            tempOpposingCounsel.address1 = tempFirm.address1
                                            tempOpposingCounsel.address2 = tempFirm.address2
                                            tempOpposingCounsel.city = tempFirm.city
                                            tempOpposingCounsel.state = tempFirm.state
                                            tempOpposingCounsel.stateFull = tempFirm.stateFull
                                            tempOpposingCounsel.zip = tempFirm.zip
                                            tempOpposingCounsel.phone = tempFirm.phone
                                            tempOpposingCounsel.fax = tempFirm.fax
                                            tempOpposingCounsel.id = 1
                                        End If
                                    End If
                                    If tempOpposingCounsel.id <> 0 Then Call FillOpposingCounsel(currentField, myFieldInfo.field_code, tempOpposingCounsel)
                                Case Else
                            End Select
                        End If
                        tempParty = Nothing
                    End If
                ' CL numbers parties whose position equals clientPosition. For them, the fallback
                ' to the case attorney always applies when no counsel is found, because their
                ' position is the client's.
                Case "CL"
                    ' Example: with clientPosition "Plaintiff", CL numbers match PE numbers one
                    ' for one. Both lists hold exactly the plaintiffs, in GetParties order.
                    If myFieldInfo.prefix_number <= tempClientArray.Count Then
                        Dim tempParty As BranoBexDB.Divorce.Common.Party = tempClientArray.Item(myFieldInfo.prefix_number - 1)
                        If myFieldInfo.subprefix.Length = 0 Then
                            FillParty(currentField, myFieldInfo.field_code, tempClientArray.Item(myFieldInfo.prefix_number - 1))
                        Else
                            Select Case myFieldInfo.subprefix
                                Case "AT"
                                    Dim tempOpposingCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
                                    If BranoBexDB.Attorney.IsAttorneyInMyFirm(tempParty.custom5) Then
                                        Dim tempAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(tempParty.custom5)
                                        Dim tempFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        tempOpposingCounsel.fullName = tempAttorney.fullName
                                        tempOpposingCounsel.bboNum = tempAttorney.bboNum
                                        tempOpposingCounsel.email = tempAttorney.email
                                        tempOpposingCounsel.address1 = tempFirm.address1
                                        tempOpposingCounsel.address2 = tempFirm.address2
                                        tempOpposingCounsel.city = tempFirm.city
                                        tempOpposingCounsel.state = tempFirm.state
                                        tempOpposingCounsel.stateFull = tempFirm.stateFull
                                        tempOpposingCounsel.zip = tempFirm.zip
                                        tempOpposingCounsel.phone = tempFirm.phone
                                        tempOpposingCounsel.fax = tempFirm.fax
                                        tempOpposingCounsel.id = 1
                                    Else
                                        tempOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(tempParty.custom5)
                                    End If
                                    If tempOpposingCounsel.id = 0 Then
                                        If theCase.clientPosition = tempParty.positionInCase Then
                                            Dim tempAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                            Dim tempFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                            tempOpposingCounsel.fullName = tempAttorney.fullName
                                            tempOpposingCounsel.bboNum = tempAttorney.bboNum
                                            tempOpposingCounsel.email = tempAttorney.email
                                            tempOpposingCounsel.address1 = tempFirm.address1
                                            tempOpposingCounsel.address2 = tempFirm.address2
                                            tempOpposingCounsel.city = tempFirm.city
                                            tempOpposingCounsel.state = tempFirm.state
                                            tempOpposingCounsel.stateFull = tempFirm.stateFull
                                            tempOpposingCounsel.zip = tempFirm.zip
                                            tempOpposingCounsel.phone = tempFirm.phone
                                            tempOpposingCounsel.fax = tempFirm.fax
                                            tempOpposingCounsel.id = 1
                                        End If
                                    End If
                                    If tempOpposingCounsel.id <> 0 Then Call FillOpposingCounsel(currentField, myFieldInfo.field_code, tempOpposingCounsel)
                                Case Else
                            End Select
                        End If
                        tempParty = Nothing
                    End If
                ' OP numbers every party not on the client's side. For them the fallback to the
                ' case attorney never applies, so a missing counsel leaves the field unfilled.
                Case "OP"
                    ' With clientPosition "Plaintiff", OP 1 is the first party that is not a
                    ' plaintiff. That party can be a defendant or a party in any third position.
                    If myFieldInfo.prefix_number <= tempOpposingArray.Count Then
                        Dim tempParty As BranoBexDB.Divorce.Common.Party = tempOpposingArray.Item(myFieldInfo.prefix_number - 1)
                        If myFieldInfo.subprefix.Length = 0 Then
                            FillParty(currentField, myFieldInfo.field_code, tempOpposingArray.Item(myFieldInfo.prefix_number - 1))
                        Else
                            Select Case myFieldInfo.subprefix
                                Case "AT"
                                    Dim tempOpposingCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
                                    If BranoBexDB.Attorney.IsAttorneyInMyFirm(tempParty.custom5) Then
                                        Dim tempAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(tempParty.custom5)
                                        Dim tempFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        tempOpposingCounsel.fullName = tempAttorney.fullName
                                        tempOpposingCounsel.bboNum = tempAttorney.bboNum
                                        tempOpposingCounsel.email = tempAttorney.email
                                        tempOpposingCounsel.address1 = tempFirm.address1
                                        tempOpposingCounsel.address2 = tempFirm.address2
                                        tempOpposingCounsel.city = tempFirm.city
                                        tempOpposingCounsel.state = tempFirm.state
                                        tempOpposingCounsel.stateFull = tempFirm.stateFull
                                        tempOpposingCounsel.zip = tempFirm.zip
                                        tempOpposingCounsel.phone = tempFirm.phone
                                        tempOpposingCounsel.fax = tempFirm.fax
                                        tempOpposingCounsel.id = 1
                                    Else
                                        tempOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(tempParty.custom5)
                                    End If
                                    If tempOpposingCounsel.id = 0 Then
                                        If theCase.clientPosition = tempParty.positionInCase Then
                                            Dim tempAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                            Dim tempFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                            tempOpposingCounsel.fullName = tempAttorney.fullName
                                            tempOpposingCounsel.bboNum = tempAttorney.bboNum
                                            tempOpposingCounsel.email = tempAttorney.email
                                            tempOpposingCounsel.address1 = tempFirm.address1
                                            tempOpposingCounsel.address2 = tempFirm.address2
                                            tempOpposingCounsel.city = tempFirm.city
                                            tempOpposingCounsel.state = tempFirm.state
                                            tempOpposingCounsel.stateFull = tempFirm.stateFull
                                            tempOpposingCounsel.zip = tempFirm.zip
                                            tempOpposingCounsel.phone = tempFirm.phone
                                            tempOpposingCounsel.fax = tempFirm.fax
                                            tempOpposingCounsel.id = 1
                                        End If
                                    End If
                                    If tempOpposingCounsel.id <> 0 Then Call FillOpposingCounsel(currentField, myFieldInfo.field_code, tempOpposingCounsel)
                                Case Else
                            End Select
                        End If
                        tempParty = Nothing
                    End If
                ' CH numbers every flagged child of any age. BM fills the field from the party
                ' referenced by mRef, and BF from the party referenced by bfRef. Any other
                ' subprefix matches no case and leaves the field unfilled.
                Case "CH"
                    ' CH 1 reads the first flagged child. A child without the flag has no CH
                    ' number, even when it is the first child of the case.
                    If myFieldInfo.prefix_number <= tempSpecialChildArray.Count Then
                        Dim tempChild As BranoBexDB.Divorce.Common.Child = tempSpecialChildArray.Item(myFieldInfo.prefix_number - 1)
                        If myFieldInfo.subprefix.Length = 0 Then
                            FillChild(currentField, myFieldInfo.field_code, tempSpecialChildArray.Item(myFieldInfo.prefix_number - 1))
                        Else
                            Select Case myFieldInfo.subprefix
                                Case "BM"
                                    ' The new Party instance is replaced at once by the result of
                                    ' GetParty, so only the looked-up record reaches FillParty.
                                    Dim tempParty As New BranoBexDB.Divorce.Common.Party
                                    ' BM and BF fetch the linked party again by reference instead
                                    ' of taking it from the party lists. The linked party
                                    ' therefore fills the field even when its position puts it in
                                    ' no role list.
                                    tempParty = BranoBexDB.Divorce.Common.Party.GetParty(tempChild.mRef)
                                    ' Example: CH 2 BM reads the second flagged child and loads
                                    ' the party whose id is that child's mRef. It then fills the
                                    ' field from that party with the field's code, the same way a
                                    ' PE field would.
                                    FillParty(currentField, myFieldInfo.field_code, tempParty)
                                Case "BF"
                                    Dim tempParty As New BranoBexDB.Divorce.Common.Party
                                    tempParty = BranoBexDB.Divorce.Common.Party.GetParty(tempChild.bfRef)
                                    FillParty(currentField, myFieldInfo.field_code, tempParty)
                            End Select
                        End If
                        tempChild = Nothing
                    End If
                ' MCH numbers flagged children with a numeric age below 18, in the order of
                ' GetChildren.
                Case "MCH"
                    ' MCH 1 can differ from CH 1. If the first flagged child is "19" and the
                    ' second is "8", CH 1 is the older child while MCH 1 is the child of 8.
                    If myFieldInfo.prefix_number <= tempMinorChildArray.Count Then
                        Dim tempChild As BranoBexDB.Divorce.Common.Child = tempMinorChildArray.Item(myFieldInfo.prefix_number - 1)
                        If myFieldInfo.subprefix.Length = 0 Then
                            FillChild(currentField, myFieldInfo.field_code, tempMinorChildArray.Item(myFieldInfo.prefix_number - 1))
                        Else
                            Select Case myFieldInfo.subprefix
                                Case "BM"
                                    Dim tempParty As New BranoBexDB.Divorce.Common.Party
                                    tempParty = BranoBexDB.Divorce.Common.Party.GetParty(tempChild.mRef)
                                    FillParty(currentField, myFieldInfo.field_code, tempParty)
                                Case "BF"
                                    Dim tempParty As New BranoBexDB.Divorce.Common.Party
                                    tempParty = BranoBexDB.Divorce.Common.Party.GetParty(tempChild.bfRef)
                                    FillParty(currentField, myFieldInfo.field_code, tempParty)
                            End Select
                        End If
                        tempChild = Nothing
                    End If
                ' CCH numbers flagged children with CommonBirth set, of any age, including those
                ' without a numeric age.
                Case "CCH"
                    If myFieldInfo.prefix_number <= tempCommonChildArray.Count Then
                        Dim tempChild As BranoBexDB.Divorce.Common.Child = tempCommonChildArray.Item(myFieldInfo.prefix_number - 1)
                        If myFieldInfo.subprefix.Length = 0 Then
                            FillChild(currentField, myFieldInfo.field_code, tempCommonChildArray.Item(myFieldInfo.prefix_number - 1))
                        Else
                            Select Case myFieldInfo.subprefix
                                Case "BM"
                                    Dim tempParty As New BranoBexDB.Divorce.Common.Party
                                    tempParty = BranoBexDB.Divorce.Common.Party.GetParty(tempChild.mRef)
                                    FillParty(currentField, myFieldInfo.field_code, tempParty)
                                Case "BF"
                                    Dim tempParty As New BranoBexDB.Divorce.Common.Party
                                    tempParty = BranoBexDB.Divorce.Common.Party.GetParty(tempChild.bfRef)
                                    FillParty(currentField, myFieldInfo.field_code, tempParty)
                            End Select
                        End If
                        tempChild = Nothing
                    End If
                ' NCH numbers flagged children without CommonBirth, of any age.
                Case "NCH"
                    ' Example: flagged children A (CommonBirth set), B (not set) and C (set) give
                    ' CCH 1 = A, CCH 2 = C and NCH 1 = B.
                    If myFieldInfo.prefix_number <= tempNonCommonChildArray.Count Then
                        Dim tempChild As BranoBexDB.Divorce.Common.Child = tempNonCommonChildArray.Item(myFieldInfo.prefix_number - 1)
                        If myFieldInfo.subprefix.Length = 0 Then
                            FillChild(currentField, myFieldInfo.field_code, tempNonCommonChildArray.Item(myFieldInfo.prefix_number - 1))
                        Else
                            Select Case myFieldInfo.subprefix
                                Case "BM"
                                    Dim tempParty As New BranoBexDB.Divorce.Common.Party
                                    tempParty = BranoBexDB.Divorce.Common.Party.GetParty(tempChild.mRef)
                                    FillParty(currentField, myFieldInfo.field_code, tempParty)
                                Case "BF"
                                    Dim tempParty As New BranoBexDB.Divorce.Common.Party
                                    tempParty = BranoBexDB.Divorce.Common.Party.GetParty(tempChild.bfRef)
                                    FillParty(currentField, myFieldInfo.field_code, tempParty)
                            End Select
                        End If
                        tempChild = Nothing
                    End If
                ' MCC numbers minors with CommonBirth set, and MNC below numbers minors without
                ' it.
                Case "MCC"
                    ' MCC and MNC split the MCH children by CommonBirth. A minor with CommonBirth
                    ' set has an MCC number and no MNC number.
                    If myFieldInfo.prefix_number <= tempMinorCommonChildArray.Count Then
                        Dim tempChild As BranoBexDB.Divorce.Common.Child = tempMinorCommonChildArray.Item(myFieldInfo.prefix_number - 1)
                        If myFieldInfo.subprefix.Length = 0 Then
                            FillChild(currentField, myFieldInfo.field_code, tempMinorCommonChildArray.Item(myFieldInfo.prefix_number - 1))
                        Else
                            Select Case myFieldInfo.subprefix
                                Case "BM"
                                    Dim tempParty As New BranoBexDB.Divorce.Common.Party
                                    tempParty = BranoBexDB.Divorce.Common.Party.GetParty(tempChild.mRef)
                                    FillParty(currentField, myFieldInfo.field_code, tempParty)
                                Case "BF"
                                    Dim tempParty As New BranoBexDB.Divorce.Common.Party
                                    tempParty = BranoBexDB.Divorce.Common.Party.GetParty(tempChild.bfRef)
                                    FillParty(currentField, myFieldInfo.field_code, tempParty)
                            End Select
                        End If
                        tempChild = Nothing
                    End If
                Case "MNC"
                    If myFieldInfo.prefix_number <= tempMinorNonCommonChildArray.Count Then
                        Dim tempChild As BranoBexDB.Divorce.Common.Child = tempMinorNonCommonChildArray.Item(myFieldInfo.prefix_number - 1)
                        If myFieldInfo.subprefix.Length = 0 Then
                            FillChild(currentField, myFieldInfo.field_code, tempMinorNonCommonChildArray.Item(myFieldInfo.prefix_number - 1))
                        Else
                            Select Case myFieldInfo.subprefix
                                Case "BM"
                                    Dim tempParty As New BranoBexDB.Divorce.Common.Party
                                    tempParty = BranoBexDB.Divorce.Common.Party.GetParty(tempChild.mRef)
                                    FillParty(currentField, myFieldInfo.field_code, tempParty)
                                Case "BF"
                                    Dim tempParty As New BranoBexDB.Divorce.Common.Party
                                    tempParty = BranoBexDB.Divorce.Common.Party.GetParty(tempChild.bfRef)
                                    FillParty(currentField, myFieldInfo.field_code, tempParty)
                            End Select
                        End If
                        tempChild = Nothing
                    End If
                ' DCH numbers only the adult dependents in tempAllChildArray, so a minor never
                ' gets a DCH number.
                Case "DCH"
                    ' Example: flagged children aged "10", "20" with AdultDependent set, and "25"
                    ' without it give DCH 1 = the child of 20, and no DCH 2.
                    If myFieldInfo.prefix_number <= tempAllChildArray.Count Then
                        Dim tempChild As BranoBexDB.Divorce.Common.Child = tempAllChildArray.Item(myFieldInfo.prefix_number - 1)
                        If myFieldInfo.subprefix.Length = 0 Then
                            FillChild(currentField, myFieldInfo.field_code, tempAllChildArray.Item(myFieldInfo.prefix_number - 1))
                        Else
                            Select Case myFieldInfo.subprefix
                                Case "BM"
                                    Dim tempParty As New BranoBexDB.Divorce.Common.Party
                                    tempParty = BranoBexDB.Divorce.Common.Party.GetParty(tempChild.mRef)
                                    FillParty(currentField, myFieldInfo.field_code, tempParty)
                                Case "BF"
                                    Dim tempParty As New BranoBexDB.Divorce.Common.Party
                                    tempParty = BranoBexDB.Divorce.Common.Party.GetParty(tempChild.bfRef)
                                    FillParty(currentField, myFieldInfo.field_code, tempParty)
                            End Select
                        End If
                        tempChild = Nothing
                    End If
                ' CASE fields ignore prefix_number and read the case itself or the lists built
                ' above. An unknown code leaves the field unfilled.
                Case "CASE"
                    ' CASE fields are filled through MergeUtils.FillField by the field's own name.
                    ' Party and child fields instead pass the Field object to FillParty or
                    ' FillChild.
                    If myFieldInfo.subprefix.Length = 0 Then
                        Select Case myFieldInfo.field_code
                            Case "CNTY"
                                MergeUtils.FillField(currentField.FormData.Name, theCase.county)
                            Case "CIRC"
                                ' CIRC reads custom3 of the case, and TOWN below reads custom4.
                                MergeUtils.FillField(currentField.FormData.Name, theCase.custom3)
                            Case "DOCK"
                                MergeUtils.FillField(currentField.FormData.Name, theCase.docketNo)
                            Case "DIST"
                                MergeUtils.FillField(currentField.FormData.Name, theCase.division)
                            Case "DOM"
                                ' DOM and DOS pass the case's marriage values to FillField as they
                                ' are, with no formatting here.
                                MergeUtils.FillField(currentField.FormData.Name, theCase.dateOfMarriage)
                            Case "DOS"
                                MergeUtils.FillField(currentField.FormData.Name, theCase.marriedLastDate)
                            Case "MCIT"
                                MergeUtils.FillField(currentField.FormData.Name, theCase.cityOfMarriage)
                            Case "MSTA"
                                MergeUtils.FillField(currentField.FormData.Name, theCase.stateOfMarriage)
                            Case "MSTF"
                                MergeUtils.FillField(currentField.FormData.Name, theCase.stateOfMarriageFull)
                            Case "MCOU"
                                MergeUtils.FillField(currentField.FormData.Name, theCase.countyOfMarriage)
                            Case "MCTR"
                                MergeUtils.FillField(currentField.FormData.Name, theCase.countryOfMarriage)
                            ' The AL codes take the comma-joined names built before the field
                            ' pass, from the same lists the numbered prefixes use. ALPE gives
                            ' petitioners, ALRE respondents, ALCL clients, ALOP opposing parties
                            ' and ALCH flagged children.
                            Case "ALPE"
                                ' ALPE receives the finished text of petitioners. An empty
                                ' petitioner list gives an empty string, since ToString on an
                                ' empty StringBuilder returns one.
                                MergeUtils.FillField(currentField.FormData.Name, petitioners.ToString)
                            Case "ALRE"
                                MergeUtils.FillField(currentField.FormData.Name, respondents.ToString)
                            Case "ALCL"
                                MergeUtils.FillField(currentField.FormData.Name, clients.ToString)
                            Case "ALOP"
                                MergeUtils.FillField(currentField.FormData.Name, opposingparties.ToString)
                            Case "ALCH"
                                MergeUtils.FillField(currentField.FormData.Name, children.ToString)
                            ' ANCH, ANCC, ANNC and ADAC give adopted names in the same order as
                            ' their full-name counterparts.
                            Case "ANCH"
                                MergeUtils.FillField(currentField.FormData.Name, childrenAdopt.ToString)
                            Case "AMCC"
                                ' AMCC and AMNC give the full names of the minors with and without
                                ' CommonBirth. These are the same children as the MCC and MNC
                                ' numbers.
                                MergeUtils.FillField(currentField.FormData.Name, CommonMinorChildren.ToString)
                            Case "ANCC"
                                MergeUtils.FillField(currentField.FormData.Name, CommonMinorAdoptChildrenAdopt.ToString)
                            Case "AMNC"
                                MergeUtils.FillField(currentField.FormData.Name, NonCommonMinorChildren.ToString)
                            Case "ANNC"
                                MergeUtils.FillField(currentField.FormData.Name, NonCommonMinorAdoptChildrenAdopt.ToString)
                            Case "ADCH"
                                ' ADCH and ADAC read the adult dependent pair built from
                                ' tempAllChildArray.
                                MergeUtils.FillField(currentField.FormData.Name, AdultDependentChildren.ToString)
                            Case "ADAC"
                                MergeUtils.FillField(currentField.FormData.Name, AdultDependentAdoptChildrenAdopt.ToString)
                            Case "TOWN"
                                MergeUtils.FillField(currentField.FormData.Name, theCase.custom4)
                            Case Else
                        End Select
                    Else
                        ' With a subprefix, a CASE field gives either a married address value (LA)
                        ' or a child count (COUN). Any other combination leaves the field
                        ' unfilled.
                        Select Case myFieldInfo.subprefix
                            ' The LA codes read the case's married address. STAD passes
                            ' MarriedAddressString, while the other codes each pass a single
                            ' address field.
                            Case "LA"
                                Select Case myFieldInfo.field_code
                                    Case "ADR1"
                                        MergeUtils.FillField(currentField.FormData.Name, theCase.marriedAddress1)
                                    Case "ADR2"
                                        MergeUtils.FillField(currentField.FormData.Name, theCase.marriedAddress2)
                                    Case "STAD"
                                        MergeUtils.FillField(currentField.FormData.Name, theCase.MarriedAddressString)
                                    Case "CITY"
                                        MergeUtils.FillField(currentField.FormData.Name, theCase.marriedCity)
                                    Case "STAT"
                                        MergeUtils.FillField(currentField.FormData.Name, theCase.marriedState)
                                    Case "STFU"
                                        MergeUtils.FillField(currentField.FormData.Name, theCase.marriedStateFull)
                                    Case "CNTY"
                                        MergeUtils.FillField(currentField.FormData.Name, theCase.marriedCounty)
                                    Case "ZIP"
                                        MergeUtils.FillField(currentField.FormData.Name, theCase.marriedZip)
                                    Case Else
                                End Select
                            ' CASE with subprefix CH gives the number of flagged children of any
                            ' age. This differs from the CH prefix, which fills from one child.
                            Case "CH"
                                Select Case myFieldInfo.field_code
                                    Case "COUN"
                                        ' COUN passes the Integer count to FillField. Example:
                                        ' three flagged children, one without a numeric age and
                                        ' two minors, give 3 here and 2 for MCH COUN.
                                        MergeUtils.FillField(currentField.FormData.Name, tempSpecialChildArray.Count)
                                    Case Else
                                End Select
                            ' The minor count includes only children with a numeric age below 18.
                            ' A child with a blank or non-numeric age is counted under CH but not
                            ' here.
                            Case "MCH"
                                Select Case myFieldInfo.field_code
                                    Case "COUN"
                                        MergeUtils.FillField(currentField.FormData.Name, tempMinorChildArray.Count)
                                    Case Else
                                End Select
                            ' A minor goes into exactly one of the MCC and MNC lists by
                            ' CommonBirth, so these two counts always add up to the MCH count.
                            Case "MCC"
                                Select Case myFieldInfo.field_code
                                    Case "COUN"
                                        ' Example: minors A (CommonBirth set) and B (not set) give
                                        ' MCC COUN 1 and MNC COUN 1, matching MCH COUN 2.
                                        MergeUtils.FillField(currentField.FormData.Name, tempMinorCommonChildArray.Count)
                                    Case Else
                                End Select
                            Case "MNC"
                                Select Case myFieldInfo.field_code
                                    Case "COUN"
                                        MergeUtils.FillField(currentField.FormData.Name, tempMinorNonCommonChildArray.Count)
                                    Case Else
                                End Select
                            Case Else
                        End Select
                    End If

            End Select

        Next

        ' Reached only when the field pass finishes without a cancel.
        myBackgroundWorker.ReportProgress(100)

        ' The stopwatch is stopped only after a complete run, because both cancellation exits
        ' return before this line.
        stpw.Stop()
        ' ts holds the time from the first range merge to the final progress report.
        Dim ts As TimeSpan = stpw.Elapsed()

    End Sub


End Module
