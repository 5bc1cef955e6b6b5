' Fills a divorce-case document template from case data while running as background-worker work.
' MergeDocument first sorts the case's parties and its flagged children into many lists, by side,
' gender, client side, parenthood, age and common birth. It also joins several of those lists into
' comma-separated name strings. It then merges each list into the template's named repeating
' ranges, if the template has them. Last, it walks the document's form fields, splits each field
' name into a prefix, a 1-based number, an optional subprefix and a field code, and passes the
' matching list entry or case value to the fill helpers. It reports progress and honours
' cancellation along the way.
Imports GemBox.Document
Imports BranoBexDB
Imports System.ComponentModel
Imports System.Text


Partial Module SCFamilyMerge

#Region "Merge Document"
    ''' <summary>
    ''' Runs as the DoWork body of a BackgroundWorker. theCase supplies the case index, client
    ''' position, attorney reference and case-level values, and e is used only to flag cancellation.
    ''' The worker must have progress reporting enabled, because ReportProgress throws
    ''' InvalidOperationException otherwise. The method works on module-level state it does not
    ''' create: docObject, the GemBox document being merged, and documentFields, the fields to fill.
    ''' Both must be ready before the call. A cancel request ends the method early and leaves the
    ''' document partly merged.
    ''' </summary>
    Friend Sub MergeDocument(ByRef theCase As TLCase, ByRef myBackgroundWorker As BackgroundWorker, e As DoWorkEventArgs)

        ' Timing starts only after all lists and name strings are built, so it measures the range
        ' merges and the field loop alone.
        Dim mergeStopWatch As New Stopwatch

        'reporting progress can be useful for doing GUI updates in the UI thread of the background worker
        myBackgroundWorker.ReportProgress(0)

        'create family merge collections
        Dim mergeCollectionA As New ArrayList 'all plaintiffs
        ' Each list is filled once in the passes below and only read after that. The same Party or
        ' Child object can sit in several lists at once, so a change to one object shows up in
        ' every list that holds it.
        Dim mergeCollectionB As New ArrayList 'all defendants
        ' Plaintiffs whom a flagged child points to through mRef or bfRef, each held once, in
        ' party order.
        Dim mergeCollectionC As New ArrayList
        ' Defendants whom a flagged child points to through mRef or bfRef, each held once, in
        ' party order.
        Dim mergeCollectionD As New ArrayList
        ' Defendants whose gender string is "1".
        Dim mergeCollectionE As New ArrayList
        ' Plaintiffs whose gender string is "0".
        Dim mergeCollectionF As New ArrayList
        ' Defendants whose gender string is "0".
        Dim mergeCollectionG As New ArrayList
        ' Every party whose gender is "1", on either side. It feeds the Husbands range and the HU
        ' prefix.
        Dim mergeCollectionH As New ArrayList
        ' Every party whose gender is "0", on either side. It feeds the Wives range and the WI
        ' prefix.
        Dim mergeCollectionI As New ArrayList
        ' Parties whose positionInCase equals the case's clientPosition.
        Dim mergeCollectionJ As New ArrayList
        ' All remaining parties, including any whose position is neither Plaintiff nor Defendant,
        ' so J and K between them hold every party.
        Dim mergeCollectionK As New ArrayList
        ' Flagged children with a numeric age under 18 and CommonBirth set.
        Dim mergeCollectionL As New ArrayList
        ' Flagged children with a numeric age under 18 and CommonBirth not set.
        Dim mergeCollectionM As New ArrayList
        ' Plaintiffs that no flagged child references, so C and N split the plaintiffs between
        ' them.
        Dim mergeCollectionN As New ArrayList
        ' Defendants that no flagged child references, so D and O split the defendants between
        ' them.
        Dim mergeCollectionO As New ArrayList
        ' Children whose flagSpecial is set. Every other child list is a subset of this one.
        Dim mergeCollectionP As New ArrayList
        Dim mergeCollectionQ As New ArrayList 'male plaintiffs
        ' Flagged children whose age is numeric and under 18. L and M divide this list between
        ' them.
        Dim mergeCollectionR As New ArrayList
        ' Flagged children with CommonBirth set, whatever their age.
        Dim mergeCollectionS As New ArrayList
        ' Flagged children without CommonBirth, whatever their age.
        Dim mergeCollectionT As New ArrayList
        ' Flagged children aged 18 or more whose AdultDependent is set.
        Dim mergeCollectionY As New ArrayList
        ' Holds every party of the case in the order GetParties returns. That order decides the
        ' numbering in each party list, so it decides which person PE1, HU1, CL1 and the other
        ' numbered fields name.
        Dim divorceParties As New ArrayList

        ' These builders hold comma-joined names for the CASE field codes. A builder appends ", "
        ' only when it already holds text, so it reads "A, B, C" with no leading or trailing
        ' separator.
        Dim plaintiffAll As New StringBuilder
        Dim defendantAll As New StringBuilder
        Dim settlingParentFullList As New StringBuilder
        Dim nonSettlingParentFullList As New StringBuilder
        ' The child builders come in pairs. One joins fullName and the other joins
        ' adoptedFullName, for the same children in the same order.
        Dim childrenAll As New StringBuilder
        Dim childrenAdopted As New StringBuilder
        Dim commonChildrenAll As New StringBuilder
        Dim commonChildrenAdopted As New StringBuilder
        Dim nonCommonChildrenAll As New StringBuilder
        Dim nonCommonChildrenAdopted As New StringBuilder
        Dim minorCommonChildrenAll As New StringBuilder
        Dim minorCommonChildrenAdopted As New StringBuilder
        Dim minorNonCommonChildrenAll As New StringBuilder
        Dim minorNonCommonChildrenAdopted As New StringBuilder
        Dim adultDependentFullList As New StringBuilder
        Dim adultDependentAdoptedList As New StringBuilder

        'get list of divorce parties
        divorceParties = Divorce.Common.Party.GetParties(theCase.index)

        'create party shortcuts
        For Each caseParty As Divorce.Common.Party In divorceParties

            'create family merge collection A
            Select Case caseParty.positionInCase
                Case "Plaintiff" 'plaintiff
                    mergeCollectionA.Add(caseParty)

                    ' gender is compared as a string. A value other than "1" or "0" keeps the
                    ' plaintiff in A but out of both gendered plaintiff lists, so Q.Count +
                    ' F.Count can be smaller than A.Count.
                    Select Case caseParty.gender
                        Case "1" 'male
                            mergeCollectionQ.Add(caseParty)
                        Case "0" 'female
                            mergeCollectionF.Add(caseParty)
                    End Select

                Case "Defendant" 'defendant
                    mergeCollectionB.Add(caseParty)

                    ' This mirrors the plaintiff split: E and G hold only the defendants whose
                    ' gender is "1" or "0", so together they can hold fewer than B.
                    Select Case caseParty.gender
                        Case "1" 'male
                            mergeCollectionE.Add(caseParty)
                        Case "0" 'female
                            mergeCollectionG.Add(caseParty)
                    End Select
            End Select

            ' Gender alone decides H and I, so a male plaintiff and a male defendant both land in
            ' H, in party order. Example: a female plaintiff P1 and a male defendant D1 put D1 in
            ' Husbands and P1 in Wives.
            Select Case caseParty.gender
                Case "1"
                    mergeCollectionH.Add(caseParty)
                Case "0"
                    mergeCollectionI.Add(caseParty)

            End Select

            ' Every party goes to exactly one of J and K, so J.Count + K.Count equals the number
            ' of parties returned for the case.
            If (caseParty.positionInCase = theCase.clientPosition) Then
                mergeCollectionJ.Add(caseParty)
            Else
                mergeCollectionK.Add(caseParty)
            End If
        Next

        'go through each child and check if they are a special child
        For Each caseChild As Divorce.Common.Child In Divorce.Common.Child.GetChildren(theCase.index)
            ' Children without flagSpecial are skipped entirely. They appear in no child list,
            ' range, count, numbered field or name string.
            If caseChild.flagSpecial Then
                mergeCollectionP.Add(caseChild)
                ' S and T split P by CommonBirth regardless of age, so a child whose age is not a
                ' number still lands in one of them.
                If caseChild.CommonBirth Then
                    mergeCollectionS.Add(caseChild)
                Else
                    mergeCollectionT.Add(caseChild)
                End If
                ' A non-numeric age keeps the child out of R, L, M and Y. That child is still
                ' counted by CASE CH COUN but not by MCH COUN.
                If IsNumeric(caseChild.age) Then
                    ' Example: age "17" goes to R and then to L or M. Age "18" takes the adult
                    ' branch and reaches Y only if AdultDependent is set.
                    If CInt(caseChild.age) < 18 Then
                        mergeCollectionR.Add(caseChild) 'minor child
                        ' This test gives the same split as the S/T test above, so L and M divide
                        ' R the way S and T divide P.
                        If CBool(caseChild.CommonBirth) = True Then
                            mergeCollectionL.Add(caseChild)
                        Else
                            mergeCollectionM.Add(caseChild)
                        End If
                    Else
                        ' An adult flagged child without AdultDependent stays only in P and in S
                        ' or T.
                        If caseChild.AdultDependent Then
                            mergeCollectionY.Add(caseChild)
                        End If
                    End If
                End If
            End If
        Next

        ' This second pass over the parties needs the finished P list, so it must run after the
        ' child loop. Moving it earlier would leave C and D empty and put every party in N or O.
        For Each caseParty As Divorce.Common.Party In divorceParties
            ' Only children in P are checked, so a party whose children are all unflagged counts
            ' as a non-parent and ends up in N or O.
            For Each caseChild As Divorce.Common.Child In mergeCollectionP
                'create family merge collection C & D
                If (caseParty.id = caseChild.mRef) Or (caseParty.id = caseChild.bfRef) Then
                    ' The Contains checks stop a party with several flagged children from being
                    ' added once per child. Example: a mother of two flagged children still
                    ' appears once in C. The order in C and D follows party order, not child
                    ' order.
                    If caseParty.positionInCase = "Plaintiff" AndAlso Not mergeCollectionC.Contains(caseParty) Then
                        mergeCollectionC.Add(caseParty)
                    ElseIf caseParty.positionInCase = "Defendant" AndAlso Not mergeCollectionD.Contains(caseParty) Then
                        mergeCollectionD.Add(caseParty)
                    End If
                End If
            Next
            ' This runs once per party, after all flagged children have been checked. A party
            ' therefore lands in N or O only when no flagged child references it. A party whose
            ' position is neither side falls into none of C, D, N or O.
            If Not mergeCollectionC.Contains(caseParty) And Not mergeCollectionD.Contains(caseParty) Then
                If caseParty.positionInCase = "Plaintiff" Then
                    mergeCollectionN.Add(caseParty)
                ElseIf (caseParty.positionInCase = "Defendant") Then
                    mergeCollectionO.Add(caseParty)
                End If
            End If
        Next

        ' Example: plaintiffs named "A" and "B" give "A, B". With no plaintiffs the string stays
        ' empty, and ALPE fills an empty value.
        For Each parties As Divorce.Common.Party In mergeCollectionA
            If plaintiffAll.Length > 0 Then
                plaintiffAll.Append(", ")
            End If
            plaintiffAll.Append(parties.fullName)
        Next

        For Each parties As Divorce.Common.Party In mergeCollectionB
            If defendantAll.Length > 0 Then
                defendantAll.Append(", ")
            End If
            defendantAll.Append(parties.fullName)
        Next

        ' The client and other-party strings come from J and K. They can include parties of any
        ' position, not only plaintiffs or defendants.
        For Each parties As Divorce.Common.Party In mergeCollectionJ
            If settlingParentFullList.Length > 0 Then
                settlingParentFullList.Append(", ")
            End If
            settlingParentFullList.Append(parties.fullName)
        Next

        For Each parties As Divorce.Common.Party In mergeCollectionK
            If nonSettlingParentFullList.Length > 0 Then
                nonSettlingParentFullList.Append(", ")
            End If
            nonSettlingParentFullList.Append(parties.fullName)
        Next

        ' Each builder of a pair checks its own length before adding a separator, so the two
        ' strings are joined independently. An empty name at the start adds no text and no comma,
        ' and the next name then starts the string.
        For Each children As Divorce.Common.Child In mergeCollectionP
            If childrenAll.Length > 0 Then
                childrenAll.Append(", ")
            End If
            childrenAll.Append(children.fullName)
            If childrenAdopted.Length > 0 Then
                childrenAdopted.Append(", ")
            End If
            childrenAdopted.Append(children.adoptedFullName)
        Next

        ' Joins the minor common-birth children (L) for the AMCC and ANCC field codes.
        For Each children As Divorce.Common.Child In mergeCollectionL
            If minorCommonChildrenAll.Length > 0 Then
                minorCommonChildrenAll.Append(", ")
            End If
            minorCommonChildrenAll.Append(children.fullName)
            If minorCommonChildrenAdopted.Length > 0 Then
                minorCommonChildrenAdopted.Append(", ")
            End If
            minorCommonChildrenAdopted.Append(children.adoptedFullName)
        Next

        ' Joins all common-birth flagged children (S), of any age.
        For Each children As Divorce.Common.Child In mergeCollectionS
            If commonChildrenAll.Length > 0 Then
                commonChildrenAll.Append(", ")
            End If
            commonChildrenAll.Append(children.fullName)
            If commonChildrenAdopted.Length > 0 Then
                commonChildrenAdopted.Append(", ")
            End If
            commonChildrenAdopted.Append(children.adoptedFullName)
        Next

        ' Joins the minor non-common-birth children (M) for the AMNC and ANNC field codes.
        For Each children As Divorce.Common.Child In mergeCollectionM
            If minorNonCommonChildrenAll.Length > 0 Then
                minorNonCommonChildrenAll.Append(", ")
            End If
            minorNonCommonChildrenAll.Append(children.fullName)
            If minorNonCommonChildrenAdopted.Length > 0 Then
                minorNonCommonChildrenAdopted.Append(", ")
            End If
            minorNonCommonChildrenAdopted.Append(children.adoptedFullName)
        Next

        ' Joins all non-common-birth flagged children (T), of any age.
        For Each children As Divorce.Common.Child In mergeCollectionT
            If nonCommonChildrenAll.Length > 0 Then
                nonCommonChildrenAll.Append(", ")
            End If
            nonCommonChildrenAll.Append(children.fullName)
            If nonCommonChildrenAdopted.Length > 0 Then
                nonCommonChildrenAdopted.Append(", ")
            End If
            nonCommonChildrenAdopted.Append(children.adoptedFullName)
        Next

        ' Feeds the ADCH and ADAC field codes. Only adults flagged AdultDependent are listed, so
        ' other adult flagged children appear here in neither string.
        For Each children As Divorce.Common.Child In mergeCollectionY 'adult dependent children
            If adultDependentFullList.Length > 0 Then
                adultDependentFullList.Append(", ")
            End If
            adultDependentFullList.Append(children.fullName)
            If adultDependentAdoptedList.Length > 0 Then
                adultDependentAdoptedList.Append(", ")
            End If
            adultDependentAdoptedList.Append(children.adoptedFullName)
        Next

        ' List building is finished at this point, so the timed span covers only the merge work
        ' that follows.
        mergeStopWatch.Start()

        ' Each range merge is skipped when the template has no range of that name. When it runs,
        ' GemBox merges the list's items into the named range in list order.
        If MergeRangeExists("Plaintiffs") Then
            ' The CType to IEnumerable only picks the Execute overload that takes a plain
            ' sequence. The ArrayList itself is what gets passed.
            docObject.MailMerge.Execute(CType(mergeCollectionA, System.Collections.IEnumerable), "Plaintiffs")
        End If
        If MergeRangeExists("Defendants") Then
            docObject.MailMerge.Execute(CType(mergeCollectionB, System.Collections.IEnumerable), "Defendants")
        End If
        ' The parent ranges use C and D, which hold only parties tied to a flagged child through
        ' mRef or bfRef.
        If MergeRangeExists("ParentPlaintiffs") Then
            docObject.MailMerge.Execute(CType(mergeCollectionC, System.Collections.IEnumerable), "ParentPlaintiffs")
        End If
        If MergeRangeExists("ParentDefendants") Then
            docObject.MailMerge.Execute(CType(mergeCollectionD, System.Collections.IEnumerable), "ParentDefendants")
        End If
        ' The non-parent ranges use N and O, the remainder of each side after C and D are taken
        ' out.
        If MergeRangeExists("NonParentPlaintiffs") Then
            docObject.MailMerge.Execute(CType(mergeCollectionN, System.Collections.IEnumerable), "NonParentPlaintiffs")
        End If
        If MergeRangeExists("NonParentDefendants") Then
            docObject.MailMerge.Execute(CType(mergeCollectionO, System.Collections.IEnumerable), "NonParentDefendants")
        End If
        ' The gendered side ranges pair Q (men) and F (women) for plaintiffs, and E (men) and G
        ' (women) for defendants. The list letters do not follow the range order, so check the
        ' letter before changing a range.
        If MergeRangeExists("MalePlaintiffs") Then
            docObject.MailMerge.Execute(CType(mergeCollectionQ, System.Collections.IEnumerable), "MalePlaintiffs")
        End If
        If MergeRangeExists("MaleDefendants") Then
            docObject.MailMerge.Execute(CType(mergeCollectionE, System.Collections.IEnumerable), "MaleDefendants")
        End If
        If MergeRangeExists("FemalePlaintiffs") Then
            docObject.MailMerge.Execute(CType(mergeCollectionF, System.Collections.IEnumerable), "FemalePlaintiffs")
        End If
        If MergeRangeExists("FemaleDefendants") Then
            docObject.MailMerge.Execute(CType(mergeCollectionG, System.Collections.IEnumerable), "FemaleDefendants")
        End If
        ' Husbands and Wives span both sides. They use H and I, which are split by gender alone.
        If MergeRangeExists("Husbands") Then
            docObject.MailMerge.Execute(CType(mergeCollectionH, System.Collections.IEnumerable), "Husbands")
        End If
        If MergeRangeExists("Wives") Then
            docObject.MailMerge.Execute(CType(mergeCollectionI, System.Collections.IEnumerable), "Wives")
        End If
        ' Clients and OpposingParties use J and K, split by the case's clientPosition.
        If MergeRangeExists("Clients") Then
            docObject.MailMerge.Execute(CType(mergeCollectionJ, System.Collections.IEnumerable), "Clients")
        End If
        If MergeRangeExists("OpposingParties") Then
            docObject.MailMerge.Execute(CType(mergeCollectionK, System.Collections.IEnumerable), "OpposingParties")
        End If
        ' Children ranges take P, R, L, M, S, T and Y as built above. Their item order follows
        ' GetChildren, which is the same order the CH, MCH, MCC, MNC, CCH, NCH and DCH prefixes use.
        If MergeRangeExists("Children") Then
            ' Children uses P, every flagged child, whatever its age or common birth.
            docObject.MailMerge.Execute(CType(mergeCollectionP, System.Collections.IEnumerable), "Children")
        End If
        If MergeRangeExists("MinorChildren") Then
            ' MinorChildren uses R. It leaves out flagged children whose age is not numeric.
            docObject.MailMerge.Execute(CType(mergeCollectionR, System.Collections.IEnumerable), "MinorChildren")
        End If
        If MergeRangeExists("MinorCommonChildren") Then
            ' MinorCommonChildren uses L, the common-birth part of R.
            docObject.MailMerge.Execute(CType(mergeCollectionL, System.Collections.IEnumerable), "MinorCommonChildren")
        End If
        If MergeRangeExists("MinorNonCommonChildren") Then
            ' MinorNonCommonChildren uses M, the non-common-birth part of R.
            docObject.MailMerge.Execute(CType(mergeCollectionM, System.Collections.IEnumerable), "MinorNonCommonChildren")
        End If
        If MergeRangeExists("CommonChildren") Then
            ' CommonChildren uses S, the common-birth flagged children of any age.
            docObject.MailMerge.Execute(CType(mergeCollectionS, System.Collections.IEnumerable), "CommonChildren")
        End If
        If MergeRangeExists("NonCommonChildren") Then
            ' NonCommonChildren uses T, the rest of P after S.
            docObject.MailMerge.Execute(CType(mergeCollectionT, System.Collections.IEnumerable), "NonCommonChildren")
        End If
        If MergeRangeExists("AdultDependentChildren") Then
            ' AdultDependentChildren uses Y, flagged children aged 18 or more with AdultDependent
            ' set.
            docObject.MailMerge.Execute(CType(mergeCollectionY, System.Collections.IEnumerable), "AdultDependentChildren")
        End If

        ' Cancellation is first checked only after every range merge has run, so a request made
        ' during them takes effect here. Setting e.Cancel makes the worker report the run as
        ' cancelled instead of completed.
        If myBackgroundWorker.CancellationPending = True Then
            e.Cancel = True
            Exit Sub
        End If

        ' The status text travels as UserState with a percentage of 0, so the progress handler can
        ' show the message while the bar restarts for the field loop.
        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")

        ' currentFieldCount counts every field visited, including fields that match no prefix, so
        ' the last field brings the percentage to 100.
        Dim currentFieldCount As Integer
        Dim progressCount As Integer

        ' Fields are visited in the order documentFields.Values yields them. Each pass checks
        ' cancellation before touching the field, so a cancel stops before the next field and
        ' leaves the earlier fields filled.
        For Each mergeField As Field In documentFields.Values
            'check to see if we've cancelled
            If myBackgroundWorker.CancellationPending = True Then
                ' Returning here skips the final 100 report and the stopwatch stop, and leaves the
                ' document with only part of its fields filled.
                e.Cancel = True
                Exit Sub
            Else
                'report progress

                currentFieldCount += 1
                ' The / operator divides as Double, and the result is rounded when it is stored in
                ' the Integer. Example: with 3 fields the reports are 33, 67 and 100. The loop
                ' body runs only when there is at least one field, so the count is never zero
                ' here.
                progressCount = (currentFieldCount / documentFields.Count) * 100
                myBackgroundWorker.ReportProgress(progressCount)

                ' GetFieldInfo splits the form field's name into prefix, prefix_number, subprefix
                ' and field_code, and everything below depends on those four parts. A prefix that
                ' matches no Case leaves the field untouched.
                Dim mergeFieldInfo As FieldInfo = GetFieldInfo(mergeField.FormData.Name)

                ' Each party prefix picks one list and treats prefix_number as a 1-based position
                ' in it. Only the upper bound is checked, so numbering must start at 1, and a
                ' number past the end of the list quietly skips the field.
                Select Case mergeFieldInfo.prefix
                    Case "PE" 'Plaintiffs Everyone
                        ' Example: with two plaintiffs, PE fields numbered 1 and 2 are filled from
                        ' items 0 and 1, and any PE field numbered 3 is left as it is.
                        If (mergeFieldInfo.prefix_number) <= mergeCollectionA.Count Then
                            ' The party is fetched before the subprefix test because the attorney
                            ' branch needs its custom5 and positionInCase.
                            Dim caseParty As Divorce.Common.Party = CType(mergeCollectionA.Item(CInt(mergeFieldInfo.prefix_number - 1)), Divorce.Common.Party)
                            ' With no subprefix, field_code names a party value, and FillParty
                            ' writes it into the field object itself.
                            If mergeFieldInfo.subprefix.Length = 0 Then
                                FillParty(mergeField, mergeFieldInfo.field_code, mergeCollectionA.Item(mergeFieldInfo.prefix_number - 1))
                            Else
                                ' Only the AT subprefix is handled for a party. Any other
                                ' subprefix leaves the field unchanged.
                                Select Case mergeFieldInfo.subprefix
                                    Case "AT"
                                        'attorney

                                        Dim opposing_counsel As New Divorce.Common.OpposingCounsel

                                        ' custom5 holds the party's attorney reference. When that
                                        ' attorney belongs to the firm, the counsel record is
                                        ' built from the firm attorney's name, bar number and
                                        ' email plus the firm's address, phone and fax.
                                        If Attorney.IsAttorneyInMyFirm(caseParty.custom5) Then
                                            Dim firmAttorney As Attorney = Attorney.GetAttorney(caseParty.custom5)
                                            Dim firm As FirmInfo = FirmInfo.GetFirm

                                            opposing_counsel.fullName = firmAttorney.fullName
                                            opposing_counsel.bboNum = firmAttorney.bboNum
                                            opposing_counsel.email = firmAttorney.email
                                            opposing_counsel.address1 = firm.address1
                                            opposing_counsel.address2 = firm.address2
                                            opposing_counsel.city = firm.city
                                            opposing_counsel.state = firm.state
                                            opposing_counsel.stateFull = firm.stateFull
                                            opposing_counsel.zip = firm.zip
                                            opposing_counsel.phone = firm.phone
                                            opposing_counsel.fax = firm.fax
                                            ' Setting id to 1 marks the record as filled. It is
                                            ' what the later id checks test, and it keeps the
                                            ' fallback below from overwriting this record.
                                            opposing_counsel.id = 1

                                        Else
                                            'attorney not in my firm

                                            opposing_counsel = Divorce.Common.OpposingCounsel.GetOpposingCounsel(caseParty.custom5)
                                        End If

                                        ' An id of 0 means neither source produced counsel. Only a
                                        ' party on the client's side then falls back to the case's
                                        ' own attorney (aReference) with the firm's details.
                                        If (opposing_counsel.id = 0) Then
                                            ' Example: when clientPosition is "Plaintiff", a
                                            ' plaintiff with no attorney on record gets the case
                                            ' attorney's details. A defendant with none gets
                                            ' nothing, and the field is left unfilled.
                                            If theCase.clientPosition = caseParty.positionInCase Then

                                                Dim firmAttorney As Attorney = Attorney.GetAttorney(theCase.aReference)
                                                Dim firm As FirmInfo = FirmInfo.GetFirm

                                                opposing_counsel.fullName = firmAttorney.fullName
                                                opposing_counsel.bboNum = firmAttorney.bboNum
                                                opposing_counsel.email = firmAttorney.email
                                                opposing_counsel.address1 = firm.address1
                                                opposing_counsel.address2 = firm.address2
                                                opposing_counsel.city = firm.city
                                                opposing_counsel.state = firm.state
                                                opposing_counsel.stateFull = firm.stateFull
                                                opposing_counsel.zip = firm.zip
                                                opposing_counsel.phone = firm.phone
                                                opposing_counsel.fax = firm.fax
                                                opposing_counsel.id = 1
                                            End If
                                        End If

                                        ' FillOpposingCounsel gets the record whichever source
                                        ' built it, so one set of field codes covers firm
                                        ' attorneys, outside counsel and the case attorney.
                                        If opposing_counsel.id <> 0 Then
                                            FillOpposingCounsel(mergeField, mergeFieldInfo.field_code, opposing_counsel)
                                        End If
                                End Select
                            End If
                        End If

                    ' PPE numbers only the plaintiffs in C, those who parent a flagged child, in
                    ' party order. PPE1 can therefore be a different person from PE1.
                    Case "PPE" 'Parent Plaintiff's Everyone
                        If (mergeFieldInfo.prefix_number) <= mergeCollectionC.Count Then
                            Dim caseParty As Divorce.Common.Party = CType(mergeCollectionC.Item(CInt(mergeFieldInfo.prefix_number - 1)), Divorce.Common.Party)
                            If mergeFieldInfo.subprefix.Length = 0 Then
                                FillParty(mergeField, mergeFieldInfo.field_code, mergeCollectionC.Item(mergeFieldInfo.prefix_number - 1))
                            Else
                                Select Case mergeFieldInfo.subprefix
                                    Case "AT"
                                        'attorney

                                        Dim opposing_counsel As New Divorce.Common.OpposingCounsel

                                        ' This resolves counsel the same way as for PE: the firm
                                        ' attorney first, then outside counsel looked up by
                                        ' custom5, then the case attorney for a party on the
                                        ' client's side.
                                        If Attorney.IsAttorneyInMyFirm(caseParty.custom5) Then

                                            Dim firmAttorney As Attorney = Attorney.GetAttorney(caseParty.custom5)
                                            Dim firm As FirmInfo = FirmInfo.GetFirm

                                            opposing_counsel.fullName = firmAttorney.fullName
                                            opposing_counsel.bboNum = firmAttorney.bboNum
                                            opposing_counsel.email = firmAttorney.email
                                            opposing_counsel.address1 = firm.address1
                                            opposing_counsel.address2 = firm.address2
                                            opposing_counsel.city = firm.city
                                            opposing_counsel.state = firm.state
                                            opposing_counsel.stateFull = firm.stateFull
                                            opposing_counsel.zip = firm.zip
                                            opposing_counsel.phone = firm.phone
                                            opposing_counsel.fax = firm.fax
                                            opposing_counsel.id = 1

                                        Else
                                            'attorney not in my firm

                                            opposing_counsel = Divorce.Common.OpposingCounsel.GetOpposingCounsel(caseParty.custom5)
                                        End If

                                        ' When both lookups come back empty, this fallback fills
                                        ' counsel only if the parent plaintiff is on the client's
                                        ' side.
                                        If (opposing_counsel.id = 0) Then
                                            If theCase.clientPosition = caseParty.positionInCase Then
                                                Dim firmAttorney As Attorney = Attorney.GetAttorney(theCase.aReference)
                                                Dim firm As FirmInfo = FirmInfo.GetFirm

                                                opposing_counsel.fullName = firmAttorney.fullName
                                                opposing_counsel.bboNum = firmAttorney.bboNum
                                                opposing_counsel.email = firmAttorney.email
                                                opposing_counsel.address1 = firm.address1
                                                opposing_counsel.address2 = firm.address2
                                                opposing_counsel.city = firm.city
                                                opposing_counsel.state = firm.state
                                                opposing_counsel.stateFull = firm.stateFull
                                                opposing_counsel.zip = firm.zip
                                                opposing_counsel.phone = firm.phone
                                                opposing_counsel.fax = firm.fax
                                                opposing_counsel.id = 1
                                            End If
                                        End If
                                        If opposing_counsel.id <> 0 Then
                                            FillOpposingCounsel(mergeField, mergeFieldInfo.field_code, opposing_counsel)
                                        End If

                                End Select
                            End If

                        End If

                    ' NPP draws from N, the plaintiffs no flagged child references. If every
                    ' plaintiff is a parent, every NPP field is skipped.
                    Case "NPP" 'Non-Parent Plaintiff Everyone
                        If (mergeFieldInfo.prefix_number) <= mergeCollectionN.Count Then
                            Dim caseParty As Divorce.Common.Party = CType(mergeCollectionN.Item(CInt(mergeFieldInfo.prefix_number - 1)), Divorce.Common.Party)
                            If mergeFieldInfo.subprefix.Length = 0 Then
                                FillParty(mergeField, mergeFieldInfo.field_code, mergeCollectionN.Item(mergeFieldInfo.prefix_number - 1))
                            Else
                                Select Case mergeFieldInfo.subprefix
                                    Case "AT"
                                        'attorney

                                        Dim opposing_counsel As New Divorce.Common.OpposingCounsel

                                        If Attorney.IsAttorneyInMyFirm(caseParty.custom5) Then

                                            Dim firmAttorney As Attorney = Attorney.GetAttorney(caseParty.custom5)
                                            Dim firm As FirmInfo = FirmInfo.GetFirm

                                            opposing_counsel.fullName = firmAttorney.fullName
                                            opposing_counsel.bboNum = firmAttorney.bboNum
                                            opposing_counsel.email = firmAttorney.email
                                            opposing_counsel.address1 = firm.address1
                                            opposing_counsel.address2 = firm.address2
                                            opposing_counsel.city = firm.city
                                            opposing_counsel.state = firm.state
                                            opposing_counsel.stateFull = firm.stateFull
                                            opposing_counsel.zip = firm.zip
                                            opposing_counsel.phone = firm.phone
                                            opposing_counsel.fax = firm.fax
                                            opposing_counsel.id = 1

                                        Else
                                            'attorney not in my firm

                                            opposing_counsel = Divorce.Common.OpposingCounsel.GetOpposingCounsel(caseParty.custom5)
                                        End If

                                        If (opposing_counsel.id = 0) Then
                                            ' As in every party prefix, this fallback compares
                                            ' positions, so it follows whichever side the case
                                            ' marks as the client's.
                                            If theCase.clientPosition = caseParty.positionInCase Then
                                                Dim firmAttorney As Attorney = Attorney.GetAttorney(theCase.aReference)
                                                Dim firm As FirmInfo = FirmInfo.GetFirm

                                                opposing_counsel.fullName = firmAttorney.fullName
                                                opposing_counsel.bboNum = firmAttorney.bboNum
                                                opposing_counsel.email = firmAttorney.email
                                                opposing_counsel.address1 = firm.address1
                                                opposing_counsel.address2 = firm.address2
                                                opposing_counsel.city = firm.city
                                                opposing_counsel.state = firm.state
                                                opposing_counsel.stateFull = firm.stateFull
                                                opposing_counsel.zip = firm.zip
                                                opposing_counsel.phone = firm.phone
                                                opposing_counsel.fax = firm.fax
                                                opposing_counsel.id = 1
                                            End If
                                        End If

                                        If opposing_counsel.id <> 0 Then
                                            FillOpposingCounsel(mergeField, mergeFieldInfo.field_code, opposing_counsel)
                                        End If

                                End Select
                            End If

                        End If

                    ' MPE indexes Q, the male plaintiffs. Example: with plaintiffs F1, M1 and M2
                    ' in party order, MPE1 is M1 and MPE2 is M2, while PE2 is also M1.
                    Case "MPE" 'Male Plaintiffs Everyone
                        If (mergeFieldInfo.prefix_number) <= mergeCollectionQ.Count Then
                            Dim caseParty As Divorce.Common.Party = CType(mergeCollectionQ.Item(CInt(mergeFieldInfo.prefix_number - 1)), Divorce.Common.Party)
                            If mergeFieldInfo.subprefix.Length = 0 Then
                                FillParty(mergeField, mergeFieldInfo.field_code, mergeCollectionQ.Item(mergeFieldInfo.prefix_number - 1))
                            Else
                                Select Case mergeFieldInfo.subprefix
                                    Case "AT"
                                        'attorney

                                        Dim opposing_counsel As New Divorce.Common.OpposingCounsel

                                        If Attorney.IsAttorneyInMyFirm(caseParty.custom5) Then

                                            Dim firmAttorney As Attorney = Attorney.GetAttorney(caseParty.custom5)
                                            Dim firm As FirmInfo = FirmInfo.GetFirm

                                            opposing_counsel.fullName = firmAttorney.fullName
                                            opposing_counsel.bboNum = firmAttorney.bboNum
                                            opposing_counsel.email = firmAttorney.email
                                            opposing_counsel.address1 = firm.address1
                                            opposing_counsel.address2 = firm.address2
                                            opposing_counsel.city = firm.city
                                            opposing_counsel.state = firm.state
                                            opposing_counsel.stateFull = firm.stateFull
                                            opposing_counsel.zip = firm.zip
                                            opposing_counsel.phone = firm.phone
                                            opposing_counsel.fax = firm.fax
                                            opposing_counsel.id = 1

                                        Else
                                            'attorney not in my firm

                                            opposing_counsel = Divorce.Common.OpposingCounsel.GetOpposingCounsel(caseParty.custom5)
                                        End If

                                        If (opposing_counsel.id = 0) Then
                                            If theCase.clientPosition = caseParty.positionInCase Then
                                                Dim firmAttorney As Attorney = Attorney.GetAttorney(theCase.aReference)
                                                Dim firm As FirmInfo = FirmInfo.GetFirm

                                                opposing_counsel.fullName = firmAttorney.fullName
                                                opposing_counsel.bboNum = firmAttorney.bboNum
                                                opposing_counsel.email = firmAttorney.email
                                                opposing_counsel.address1 = firm.address1
                                                opposing_counsel.address2 = firm.address2
                                                opposing_counsel.city = firm.city
                                                opposing_counsel.state = firm.state
                                                opposing_counsel.stateFull = firm.stateFull
                                                opposing_counsel.zip = firm.zip
                                                opposing_counsel.phone = firm.phone
                                                opposing_counsel.fax = firm.fax
                                                opposing_counsel.id = 1
                                            End If
                                        End If
                                        If opposing_counsel.id <> 0 Then
                                            FillOpposingCounsel(mergeField, mergeFieldInfo.field_code, opposing_counsel)
                                        End If
                                End Select
                            End If
                        End If

                    ' FPE indexes F, the plaintiffs whose gender is "0". Its numbers restart at 1
                    ' regardless of where those plaintiffs stand in A.
                    Case "FPE" 'Female Plaintiffs Everyone
                        If (mergeFieldInfo.prefix_number) <= mergeCollectionF.Count Then
                            Dim caseParty As Divorce.Common.Party = CType(mergeCollectionF.Item(CInt(mergeFieldInfo.prefix_number - 1)), Divorce.Common.Party)
                            If mergeFieldInfo.subprefix.Length = 0 Then
                                FillParty(mergeField, mergeFieldInfo.field_code, mergeCollectionF.Item(mergeFieldInfo.prefix_number - 1))
                            Else
                                Select Case mergeFieldInfo.subprefix
                                    Case "AT"
                                        'attorney

                                        Dim opposing_counsel As New Divorce.Common.OpposingCounsel

                                        If Attorney.IsAttorneyInMyFirm(caseParty.custom5) Then

                                            Dim firmAttorney As Attorney = Attorney.GetAttorney(caseParty.custom5)
                                            Dim firm As FirmInfo = FirmInfo.GetFirm

                                            opposing_counsel.fullName = firmAttorney.fullName
                                            opposing_counsel.bboNum = firmAttorney.bboNum
                                            opposing_counsel.email = firmAttorney.email
                                            opposing_counsel.address1 = firm.address1
                                            opposing_counsel.address2 = firm.address2
                                            opposing_counsel.city = firm.city
                                            opposing_counsel.state = firm.state
                                            opposing_counsel.stateFull = firm.stateFull
                                            opposing_counsel.zip = firm.zip
                                            opposing_counsel.phone = firm.phone
                                            opposing_counsel.fax = firm.fax
                                            opposing_counsel.id = 1

                                        Else
                                            'attorney not in my firm

                                            opposing_counsel = Divorce.Common.OpposingCounsel.GetOpposingCounsel(caseParty.custom5)
                                        End If

                                        If (opposing_counsel.id = 0) Then
                                            If theCase.clientPosition = caseParty.positionInCase Then
                                                Dim firmAttorney As Attorney = Attorney.GetAttorney(theCase.aReference)
                                                Dim firm As FirmInfo = FirmInfo.GetFirm

                                                opposing_counsel.fullName = firmAttorney.fullName
                                                opposing_counsel.bboNum = firmAttorney.bboNum
                                                opposing_counsel.email = firmAttorney.email
                                                opposing_counsel.address1 = firm.address1
                                                opposing_counsel.address2 = firm.address2
                                                opposing_counsel.city = firm.city
                                                opposing_counsel.state = firm.state
                                                opposing_counsel.stateFull = firm.stateFull
                                                opposing_counsel.zip = firm.zip
                                                opposing_counsel.phone = firm.phone
                                                opposing_counsel.fax = firm.fax
                                                opposing_counsel.id = 1
                                            End If
                                        End If
                                        If opposing_counsel.id <> 0 Then
                                            FillOpposingCounsel(mergeField, mergeFieldInfo.field_code, opposing_counsel)
                                        End If
                                End Select
                            End If
                        End If

                    ' RE indexes B, every defendant in party order. It is the defendant
                    ' counterpart of PE.
                    Case "RE" 'Responsible Everyone
                        If (mergeFieldInfo.prefix_number) <= mergeCollectionB.Count Then
                            Dim caseParty As Divorce.Common.Party = CType(mergeCollectionB.Item(CInt(mergeFieldInfo.prefix_number - 1)), Divorce.Common.Party)
                            If mergeFieldInfo.subprefix.Length = 0 Then
                                FillParty(mergeField, mergeFieldInfo.field_code, mergeCollectionB.Item(mergeFieldInfo.prefix_number - 1))
                            Else
                                Select Case mergeFieldInfo.subprefix
                                    Case "AT"
                                        'attorney

                                        Dim opposing_counsel As New Divorce.Common.OpposingCounsel

                                        If Attorney.IsAttorneyInMyFirm(caseParty.custom5) Then

                                            Dim firmAttorney As Attorney = Attorney.GetAttorney(caseParty.custom5)
                                            Dim firm As FirmInfo = FirmInfo.GetFirm

                                            opposing_counsel.fullName = firmAttorney.fullName
                                            opposing_counsel.bboNum = firmAttorney.bboNum
                                            opposing_counsel.email = firmAttorney.email
                                            opposing_counsel.address1 = firm.address1
                                            opposing_counsel.address2 = firm.address2
                                            opposing_counsel.city = firm.city
                                            opposing_counsel.state = firm.state
                                            opposing_counsel.stateFull = firm.stateFull
                                            opposing_counsel.zip = firm.zip
                                            opposing_counsel.phone = firm.phone
                                            opposing_counsel.fax = firm.fax
                                            opposing_counsel.id = 1

                                        Else
                                            'attorney not in my firm

                                            opposing_counsel = Divorce.Common.OpposingCounsel.GetOpposingCounsel(caseParty.custom5)
                                        End If

                                        If (opposing_counsel.id = 0) Then
                                            ' For a defendant, this fallback fires only when the
                                            ' case's clientPosition is "Defendant".
                                            If theCase.clientPosition = caseParty.positionInCase Then
                                                Dim firmAttorney As Attorney = Attorney.GetAttorney(theCase.aReference)
                                                Dim firm As FirmInfo = FirmInfo.GetFirm

                                                opposing_counsel.fullName = firmAttorney.fullName
                                                opposing_counsel.bboNum = firmAttorney.bboNum
                                                opposing_counsel.email = firmAttorney.email
                                                opposing_counsel.address1 = firm.address1
                                                opposing_counsel.address2 = firm.address2
                                                opposing_counsel.city = firm.city
                                                opposing_counsel.state = firm.state
                                                opposing_counsel.stateFull = firm.stateFull
                                                opposing_counsel.zip = firm.zip
                                                opposing_counsel.phone = firm.phone
                                                opposing_counsel.fax = firm.fax
                                                opposing_counsel.id = 1
                                            End If
                                        End If
                                        If opposing_counsel.id <> 0 Then
                                            FillOpposingCounsel(mergeField, mergeFieldInfo.field_code, opposing_counsel)
                                        End If
                                End Select
                            End If
                        End If


                    ' PRE indexes D, the defendants tied to a flagged child through mRef or bfRef.
                    Case "PRE" 'Parent Responsible Everyone
                        If (mergeFieldInfo.prefix_number) <= mergeCollectionD.Count Then
                            Dim caseParty As Divorce.Common.Party = CType(mergeCollectionD.Item(CInt(mergeFieldInfo.prefix_number - 1)), Divorce.Common.Party)
                            If mergeFieldInfo.subprefix.Length = 0 Then
                                FillParty(mergeField, mergeFieldInfo.field_code, mergeCollectionD.Item(mergeFieldInfo.prefix_number - 1))
                            Else
                                Select Case mergeFieldInfo.subprefix
                                    Case "AT" 'attorney

                                        Dim opposing_counsel As New Divorce.Common.OpposingCounsel

                                        If Attorney.IsAttorneyInMyFirm(caseParty.custom5) Then

                                            Dim firmAttorney As Attorney = Attorney.GetAttorney(caseParty.custom5)
                                            Dim firm As FirmInfo = FirmInfo.GetFirm

                                            opposing_counsel.fullName = firmAttorney.fullName
                                            opposing_counsel.bboNum = firmAttorney.bboNum
                                            opposing_counsel.email = firmAttorney.email
                                            opposing_counsel.address1 = firm.address1
                                            opposing_counsel.address2 = firm.address2
                                            opposing_counsel.city = firm.city
                                            opposing_counsel.state = firm.state
                                            opposing_counsel.stateFull = firm.stateFull
                                            opposing_counsel.zip = firm.zip
                                            opposing_counsel.phone = firm.phone
                                            opposing_counsel.fax = firm.fax
                                            opposing_counsel.id = 1

                                        Else
                                            'attorney not in my firm

                                            opposing_counsel = Divorce.Common.OpposingCounsel.GetOpposingCounsel(caseParty.custom5)
                                        End If

                                        If (opposing_counsel.id = 0) Then
                                            If theCase.clientPosition = caseParty.positionInCase Then
                                                Dim firmAttorney As Attorney = Attorney.GetAttorney(theCase.aReference)
                                                Dim firm As FirmInfo = FirmInfo.GetFirm

                                                opposing_counsel.fullName = firmAttorney.fullName
                                                opposing_counsel.bboNum = firmAttorney.bboNum
                                                opposing_counsel.email = firmAttorney.email
                                                opposing_counsel.address1 = firm.address1
                                                opposing_counsel.address2 = firm.address2
                                                opposing_counsel.city = firm.city
                                                opposing_counsel.state = firm.state
                                                opposing_counsel.stateFull = firm.stateFull
                                                opposing_counsel.zip = firm.zip
                                                opposing_counsel.phone = firm.phone
                                                opposing_counsel.fax = firm.fax
                                                opposing_counsel.id = 1
                                            End If
                                        End If
                                        If (opposing_counsel.id <> 0) Then
                                            FillOpposingCounsel(mergeField, mergeFieldInfo.field_code, opposing_counsel)
                                        End If
                                End Select
                            End If
                        End If

                    ' NPR indexes O, the defendants that no flagged child references.
                    Case "NPR" 'Non-Parent Responsible Everyone
                        If (mergeFieldInfo.prefix_number) <= mergeCollectionO.Count Then
                            Dim caseParty As Divorce.Common.Party = CType(mergeCollectionO.Item(CInt(mergeFieldInfo.prefix_number - 1)), Divorce.Common.Party)
                            If mergeFieldInfo.subprefix.Length = 0 Then
                                FillParty(mergeField, mergeFieldInfo.field_code, mergeCollectionO.Item(mergeFieldInfo.prefix_number - 1))
                            Else
                                Select Case mergeFieldInfo.subprefix
                                    Case "AT"
                                        'attorney

                                        Dim opposing_counsel As New Divorce.Common.OpposingCounsel

                                        If Attorney.IsAttorneyInMyFirm(caseParty.custom5) Then

                                            Dim firmAttorney As Attorney = Attorney.GetAttorney(caseParty.custom5)
                                            Dim firm As FirmInfo = FirmInfo.GetFirm

                                            opposing_counsel.fullName = firmAttorney.fullName
                                            opposing_counsel.bboNum = firmAttorney.bboNum
                                            opposing_counsel.email = firmAttorney.email
                                            opposing_counsel.address1 = firm.address1
                                            opposing_counsel.address2 = firm.address2
                                            opposing_counsel.city = firm.city
                                            opposing_counsel.state = firm.state
                                            opposing_counsel.stateFull = firm.stateFull
                                            opposing_counsel.zip = firm.zip
                                            opposing_counsel.phone = firm.phone
                                            opposing_counsel.fax = firm.fax
                                            opposing_counsel.id = 1

                                        Else
                                            'attorney not in my firm

                                            opposing_counsel = Divorce.Common.OpposingCounsel.GetOpposingCounsel(caseParty.custom5)
                                        End If

                                        If (opposing_counsel.id = 0) Then
                                            If theCase.clientPosition = caseParty.positionInCase Then
                                                Dim firmAttorney As Attorney = Attorney.GetAttorney(theCase.aReference)
                                                Dim firm As FirmInfo = FirmInfo.GetFirm

                                                opposing_counsel.fullName = firmAttorney.fullName
                                                opposing_counsel.bboNum = firmAttorney.bboNum
                                                opposing_counsel.email = firmAttorney.email
                                                opposing_counsel.address1 = firm.address1
                                                opposing_counsel.address2 = firm.address2
                                                opposing_counsel.city = firm.city
                                                opposing_counsel.state = firm.state
                                                opposing_counsel.stateFull = firm.stateFull
                                                opposing_counsel.zip = firm.zip
                                                opposing_counsel.phone = firm.phone
                                                opposing_counsel.fax = firm.fax
                                                opposing_counsel.id = 1
                                            End If
                                        End If
                                        If opposing_counsel.id <> 0 Then
                                            FillOpposingCounsel(mergeField, mergeFieldInfo.field_code, opposing_counsel)
                                        End If

                                End Select
                            End If
                        End If

                    ' MRE indexes E, the defendants whose gender is "1".
                    Case "MRE" 'Male Responsible Everyone
                        If (mergeFieldInfo.prefix_number) <= mergeCollectionE.Count Then
                            Dim caseParty As Divorce.Common.Party = CType(mergeCollectionE.Item(CInt(mergeFieldInfo.prefix_number - 1)), Divorce.Common.Party)
                            If mergeFieldInfo.subprefix.Length = 0 Then
                                FillParty(mergeField, mergeFieldInfo.field_code, mergeCollectionE.Item(mergeFieldInfo.prefix_number - 1))
                            Else
                                Select Case mergeFieldInfo.subprefix
                                    Case "AT"
                                        'attorney

                                        Dim opposing_counsel As New Divorce.Common.OpposingCounsel

                                        If Attorney.IsAttorneyInMyFirm(caseParty.custom5) Then

                                            Dim firmAttorney As Attorney = Attorney.GetAttorney(caseParty.custom5)
                                            Dim firm As FirmInfo = FirmInfo.GetFirm

                                            opposing_counsel.fullName = firmAttorney.fullName
                                            opposing_counsel.bboNum = firmAttorney.bboNum
                                            opposing_counsel.email = firmAttorney.email
                                            opposing_counsel.address1 = firm.address1
                                            opposing_counsel.address2 = firm.address2
                                            opposing_counsel.city = firm.city
                                            opposing_counsel.state = firm.state
                                            opposing_counsel.stateFull = firm.stateFull
                                            opposing_counsel.zip = firm.zip
                                            opposing_counsel.phone = firm.phone
                                            opposing_counsel.fax = firm.fax
                                            opposing_counsel.id = 1

                                        Else
                                            'attorney not in my firm

                                            opposing_counsel = Divorce.Common.OpposingCounsel.GetOpposingCounsel(caseParty.custom5)
                                        End If

                                        If (opposing_counsel.id = 0) Then
                                            If theCase.clientPosition = caseParty.positionInCase Then
                                                Dim firmAttorney As Attorney = Attorney.GetAttorney(theCase.aReference)
                                                Dim firm As FirmInfo = FirmInfo.GetFirm

                                                opposing_counsel.fullName = firmAttorney.fullName
                                                opposing_counsel.bboNum = firmAttorney.bboNum
                                                opposing_counsel.email = firmAttorney.email
                                                opposing_counsel.address1 = firm.address1
                                                opposing_counsel.address2 = firm.address2
                                                opposing_counsel.city = firm.city
                                                opposing_counsel.state = firm.state
                                                opposing_counsel.stateFull = firm.stateFull
                                                opposing_counsel.zip = firm.zip
                                                opposing_counsel.phone = firm.phone
                                                opposing_counsel.fax = firm.fax
                                                opposing_counsel.id = 1
                                            End If
                                        End If
                                        If opposing_counsel.id <> 0 Then
                                            FillOpposingCounsel(mergeField, mergeFieldInfo.field_code, opposing_counsel)
                                        End If
                                End Select
                            End If
                        End If

                    ' FRE indexes G, the defendants whose gender is "0".
                    Case "FRE" 'Female Responsible Everyone
                        If (mergeFieldInfo.prefix_number) <= mergeCollectionG.Count Then
                            Dim caseParty As Divorce.Common.Party = CType(mergeCollectionG.Item(CInt(mergeFieldInfo.prefix_number - 1)), Divorce.Common.Party)
                            If mergeFieldInfo.subprefix.Length = 0 Then
                                FillParty(mergeField, mergeFieldInfo.field_code, mergeCollectionG.Item(mergeFieldInfo.prefix_number - 1))
                            Else
                                Select Case mergeFieldInfo.subprefix
                                    Case "AT"
                                        'attorney

                                        Dim opposing_counsel As New Divorce.Common.OpposingCounsel

                                        If Attorney.IsAttorneyInMyFirm(caseParty.custom5) Then

                                            Dim firmAttorney As Attorney = Attorney.GetAttorney(caseParty.custom5)
                                            Dim firm As FirmInfo = FirmInfo.GetFirm

                                            opposing_counsel.fullName = firmAttorney.fullName
                                            opposing_counsel.bboNum = firmAttorney.bboNum
                                            opposing_counsel.email = firmAttorney.email
                                            opposing_counsel.address1 = firm.address1
                                            opposing_counsel.address2 = firm.address2
                                            opposing_counsel.city = firm.city
                                            opposing_counsel.state = firm.state
                                            opposing_counsel.stateFull = firm.stateFull
                                            opposing_counsel.zip = firm.zip
                                            opposing_counsel.phone = firm.phone
                                            opposing_counsel.fax = firm.fax
                                            opposing_counsel.id = 1

                                        Else
                                            'attorney not in my firm

                                            opposing_counsel = Divorce.Common.OpposingCounsel.GetOpposingCounsel(caseParty.custom5)
                                        End If

                                        If (opposing_counsel.id = 0) Then
                                            If theCase.clientPosition = caseParty.positionInCase Then
                                                Dim firmAttorney As Attorney = Attorney.GetAttorney(theCase.aReference)
                                                Dim firm As FirmInfo = FirmInfo.GetFirm

                                                opposing_counsel.fullName = firmAttorney.fullName
                                                opposing_counsel.bboNum = firmAttorney.bboNum
                                                opposing_counsel.email = firmAttorney.email
                                                opposing_counsel.address1 = firm.address1
                                                opposing_counsel.address2 = firm.address2
                                                opposing_counsel.city = firm.city
                                                opposing_counsel.state = firm.state
                                                opposing_counsel.stateFull = firm.stateFull
                                                opposing_counsel.zip = firm.zip
                                                opposing_counsel.phone = firm.phone
                                                opposing_counsel.fax = firm.fax
                                                opposing_counsel.id = 1
                                            End If
                                        End If
                                        If (opposing_counsel.id <> 0) Then
                                            FillOpposingCounsel(mergeField, mergeFieldInfo.field_code, opposing_counsel)
                                        End If
                                End Select
                            End If
                        End If

                    ' HU indexes H, every party with gender "1" on either side, so HU1 is the
                    ' first such party in GetParties order.
                    Case "HU" 'Husband
                        If (mergeFieldInfo.prefix_number) <= mergeCollectionH.Count Then
                            ' CInt is applied here before the subtraction and in other branches
                            ' after it. For whole numbers both forms give the same index.
                            Dim caseParty As Divorce.Common.Party = CType(mergeCollectionH.Item(CInt(mergeFieldInfo.prefix_number) - 1), Divorce.Common.Party)
                            If mergeFieldInfo.subprefix.Length = 0 Then
                                FillParty(mergeField, mergeFieldInfo.field_code, mergeCollectionH.Item(mergeFieldInfo.prefix_number - 1))
                            Else
                                Select Case mergeFieldInfo.subprefix
                                    Case "AT"
                                        'attorney

                                        Dim opposing_counsel As New Divorce.Common.OpposingCounsel

                                        If Attorney.IsAttorneyInMyFirm(caseParty.custom5) Then

                                            Dim firmAttorney As Attorney = Attorney.GetAttorney(caseParty.custom5)
                                            Dim firm As FirmInfo = FirmInfo.GetFirm

                                            opposing_counsel.fullName = firmAttorney.fullName
                                            opposing_counsel.bboNum = firmAttorney.bboNum
                                            opposing_counsel.email = firmAttorney.email
                                            opposing_counsel.address1 = firm.address1
                                            opposing_counsel.address2 = firm.address2
                                            opposing_counsel.city = firm.city
                                            opposing_counsel.state = firm.state
                                            opposing_counsel.stateFull = firm.stateFull
                                            opposing_counsel.zip = firm.zip
                                            opposing_counsel.phone = firm.phone
                                            opposing_counsel.fax = firm.fax
                                            opposing_counsel.id = 1

                                        Else
                                            'attorney not in my firm

                                            opposing_counsel = Divorce.Common.OpposingCounsel.GetOpposingCounsel(caseParty.custom5)
                                        End If

                                        If (opposing_counsel.id = 0) Then
                                            ' For HU and WI the chosen spouse can be on either
                                            ' side, so whether this fallback fires depends on that
                                            ' spouse's own position.
                                            If theCase.clientPosition = caseParty.positionInCase Then
                                                Dim firmAttorney As Attorney = Attorney.GetAttorney(theCase.aReference)
                                                Dim firm As FirmInfo = FirmInfo.GetFirm

                                                opposing_counsel.fullName = firmAttorney.fullName
                                                opposing_counsel.bboNum = firmAttorney.bboNum
                                                opposing_counsel.email = firmAttorney.email
                                                opposing_counsel.address1 = firm.address1
                                                opposing_counsel.address2 = firm.address2
                                                opposing_counsel.city = firm.city
                                                opposing_counsel.state = firm.state
                                                opposing_counsel.stateFull = firm.stateFull
                                                opposing_counsel.zip = firm.zip
                                                opposing_counsel.phone = firm.phone
                                                opposing_counsel.fax = firm.fax
                                                opposing_counsel.id = 1
                                            End If
                                        End If
                                        If opposing_counsel.id <> 0 Then
                                            FillOpposingCounsel(mergeField, mergeFieldInfo.field_code, opposing_counsel)
                                        End If
                                End Select
                            End If
                        End If

                    ' WI indexes I, every party with gender "0" on either side.
                    Case "WI" 'Wife
                        If (mergeFieldInfo.prefix_number) <= mergeCollectionI.Count Then
                            Dim caseParty As Divorce.Common.Party = CType(mergeCollectionI.Item(CInt(mergeFieldInfo.prefix_number) - 1), Divorce.Common.Party)
                            If mergeFieldInfo.subprefix.Length = 0 Then
                                FillParty(mergeField, mergeFieldInfo.field_code, mergeCollectionI.Item(mergeFieldInfo.prefix_number - 1))
                            Else
                                Select Case mergeFieldInfo.subprefix
                                    Case "AT"
                                        'attorney

                                        Dim opposing_counsel As New Divorce.Common.OpposingCounsel

                                        If Attorney.IsAttorneyInMyFirm(caseParty.custom5) Then

                                            Dim firmAttorney As Attorney = Attorney.GetAttorney(caseParty.custom5)
                                            Dim firm As FirmInfo = FirmInfo.GetFirm

                                            opposing_counsel.fullName = firmAttorney.fullName
                                            opposing_counsel.bboNum = firmAttorney.bboNum
                                            opposing_counsel.email = firmAttorney.email
                                            opposing_counsel.address1 = firm.address1
                                            opposing_counsel.address2 = firm.address2
                                            opposing_counsel.city = firm.city
                                            opposing_counsel.state = firm.state
                                            opposing_counsel.stateFull = firm.stateFull
                                            opposing_counsel.zip = firm.zip
                                            opposing_counsel.phone = firm.phone
                                            opposing_counsel.fax = firm.fax
                                            opposing_counsel.id = 1

                                        Else
                                            'attorney not in my firm

                                            opposing_counsel = Divorce.Common.OpposingCounsel.GetOpposingCounsel(caseParty.custom5)
                                        End If

                                        If (opposing_counsel.id = 0) Then
                                            If theCase.clientPosition = caseParty.positionInCase Then
                                                Dim firmAttorney As Attorney = Attorney.GetAttorney(theCase.aReference)
                                                Dim firm As FirmInfo = FirmInfo.GetFirm

                                                opposing_counsel.fullName = firmAttorney.fullName
                                                opposing_counsel.bboNum = firmAttorney.bboNum
                                                opposing_counsel.email = firmAttorney.email
                                                opposing_counsel.address1 = firm.address1
                                                opposing_counsel.address2 = firm.address2
                                                opposing_counsel.city = firm.city
                                                opposing_counsel.state = firm.state
                                                opposing_counsel.stateFull = firm.stateFull
                                                opposing_counsel.zip = firm.zip
                                                opposing_counsel.phone = firm.phone
                                                opposing_counsel.fax = firm.fax
                                                opposing_counsel.id = 1
                                            End If
                                        End If
                                        If opposing_counsel.id <> 0 Then
                                            FillOpposingCounsel(mergeField, mergeFieldInfo.field_code, opposing_counsel)
                                        End If
                                End Select
                            End If
                        End If

                    ' CL indexes J, the parties on the client's side. Every party in J matches
                    ' clientPosition, so the case-attorney fallback below always applies when no
                    ' counsel is found.
                    Case "CL" 'Client
                        If (mergeFieldInfo.prefix_number) <= mergeCollectionJ.Count Then
                            Dim caseParty As Divorce.Common.Party = CType(mergeCollectionJ.Item(CInt(mergeFieldInfo.prefix_number) - 1), Divorce.Common.Party)
                            If mergeFieldInfo.subprefix.Length = 0 Then
                                FillParty(mergeField, mergeFieldInfo.field_code, mergeCollectionJ.Item(mergeFieldInfo.prefix_number - 1))
                            Else
                                Select Case mergeFieldInfo.subprefix
                                    Case "AT"

                                        Dim opposing_counsel As New Divorce.Common.OpposingCounsel

                                        If Attorney.IsAttorneyInMyFirm(caseParty.custom5) Then

                                            Dim firmAttorney As Attorney = Attorney.GetAttorney(caseParty.custom5)
                                            Dim firm As FirmInfo = FirmInfo.GetFirm

                                            opposing_counsel.fullName = firmAttorney.fullName
                                            opposing_counsel.bboNum = firmAttorney.bboNum
                                            opposing_counsel.email = firmAttorney.email
                                            opposing_counsel.address1 = firm.address1
                                            opposing_counsel.address2 = firm.address2
                                            opposing_counsel.city = firm.city
                                            opposing_counsel.state = firm.state
                                            opposing_counsel.stateFull = firm.stateFull
                                            opposing_counsel.zip = firm.zip
                                            opposing_counsel.phone = firm.phone
                                            opposing_counsel.fax = firm.fax
                                            opposing_counsel.id = 1

                                        Else

                                            opposing_counsel = Divorce.Common.OpposingCounsel.GetOpposingCounsel(caseParty.custom5)
                                        End If

                                        If (opposing_counsel.id = 0) Then
                                            ' This is always true for a CL party, since J holds
                                            ' only parties whose position equals clientPosition.
                                            If theCase.clientPosition = caseParty.positionInCase Then
                                                Dim firmAttorney As Attorney = Attorney.GetAttorney(theCase.aReference)
                                                Dim firm As FirmInfo = FirmInfo.GetFirm

                                                opposing_counsel.fullName = firmAttorney.fullName
                                                opposing_counsel.bboNum = firmAttorney.bboNum
                                                opposing_counsel.email = firmAttorney.email
                                                opposing_counsel.address1 = firm.address1
                                                opposing_counsel.address2 = firm.address2
                                                opposing_counsel.city = firm.city
                                                opposing_counsel.state = firm.state
                                                opposing_counsel.stateFull = firm.stateFull
                                                opposing_counsel.zip = firm.zip
                                                opposing_counsel.phone = firm.phone
                                                opposing_counsel.fax = firm.fax
                                                opposing_counsel.id = 1
                                            End If
                                        End If
                                        If opposing_counsel.id <> 0 Then
                                            FillOpposingCounsel(mergeField, mergeFieldInfo.field_code, opposing_counsel)
                                        End If
                                End Select
                            End If
                        End If

                    ' OP indexes K. Its parties never match clientPosition, so the fallback below
                    ' never fires, and an OP party without counsel leaves the AT field unfilled.
                    Case "OP"  'Opposing Party
                        If (mergeFieldInfo.prefix_number) <= mergeCollectionK.Count Then
                            Dim caseParty As Divorce.Common.Party = CType(mergeCollectionK.Item(CInt(mergeFieldInfo.prefix_number) - 1), Divorce.Common.Party)
                            If mergeFieldInfo.subprefix.Length = 0 Then
                                FillParty(mergeField, mergeFieldInfo.field_code, mergeCollectionK.Item(mergeFieldInfo.prefix_number - 1))
                            Else
                                Select Case mergeFieldInfo.subprefix
                                    Case "AT"


                                        Dim opposing_counsel As New Divorce.Common.OpposingCounsel

                                        If Attorney.IsAttorneyInMyFirm(caseParty.custom5) Then

                                            Dim firmAttorney As Attorney = Attorney.GetAttorney(caseParty.custom5)
                                            Dim firm As FirmInfo = FirmInfo.GetFirm

                                            opposing_counsel.fullName = firmAttorney.fullName
                                            opposing_counsel.bboNum = firmAttorney.bboNum
                                            opposing_counsel.email = firmAttorney.email
                                            opposing_counsel.address1 = firm.address1
                                            opposing_counsel.address2 = firm.address2
                                            opposing_counsel.city = firm.city
                                            opposing_counsel.state = firm.state
                                            opposing_counsel.stateFull = firm.stateFull
                                            opposing_counsel.zip = firm.zip
                                            opposing_counsel.phone = firm.phone
                                            opposing_counsel.fax = firm.fax
                                            opposing_counsel.id = 1

                                        Else

                                            opposing_counsel = Divorce.Common.OpposingCounsel.GetOpposingCounsel(caseParty.custom5)
                                        End If

                                        If (opposing_counsel.id = 0) Then
                                            ' This is never true for an OP party, because K holds
                                            ' exactly the parties whose position differs from
                                            ' clientPosition.
                                            If theCase.clientPosition = caseParty.positionInCase Then
                                                Dim firmAttorney As Attorney = Attorney.GetAttorney(theCase.aReference)
                                                Dim firm As FirmInfo = FirmInfo.GetFirm

                                                opposing_counsel.fullName = firmAttorney.fullName
                                                opposing_counsel.bboNum = firmAttorney.bboNum
                                                opposing_counsel.email = firmAttorney.email
                                                opposing_counsel.address1 = firm.address1
                                                opposing_counsel.address2 = firm.address2
                                                opposing_counsel.city = firm.city
                                                opposing_counsel.state = firm.state
                                                opposing_counsel.stateFull = firm.stateFull
                                                opposing_counsel.zip = firm.zip
                                                opposing_counsel.phone = firm.phone
                                                opposing_counsel.fax = firm.fax
                                                opposing_counsel.id = 1
                                            End If
                                        End If
                                        If opposing_counsel.id <> 0 Then
                                            FillOpposingCounsel(mergeField, mergeFieldInfo.field_code, opposing_counsel)
                                        End If
                                End Select
                            End If
                        End If

                    ' Child prefixes follow the same 1-based pattern as party prefixes but fill
                    ' through FillChild. CH indexes P, every flagged child.
                    Case "CH" 'Children
                        If (mergeFieldInfo.prefix_number) <= mergeCollectionP.Count Then
                            Dim caseChild As Divorce.Common.Child = CType(mergeCollectionP.Item(CInt(mergeFieldInfo.prefix_number) - 1), Divorce.Common.Child)
                            If mergeFieldInfo.subprefix.Length = 0 Then
                                FillChild(mergeField, mergeFieldInfo.field_code, mergeCollectionP.Item(mergeFieldInfo.prefix_number - 1))
                            Else
                                Select Case mergeFieldInfo.subprefix
                                    ' BM and BF fetch the child's parent again by id with
                                    ' GetParty, and FillParty then reads field_code from that
                                    ' party as for any party field. Any other subprefix leaves the
                                    ' field unchanged.
                                    Case "BM"
                                        'fill birth mother's stuff
                                        Dim birth_mother As New Divorce.Common.Party
                                        birth_mother = Divorce.Common.Party.GetParty(caseChild.mRef)
                                        FillParty(mergeField, mergeFieldInfo.field_code, birth_mother)
                                    Case "BF"
                                        'fill birth father's stuff
                                        Dim birth_father As New Divorce.Common.Party
                                        birth_father = Divorce.Common.Party.GetParty(caseChild.bfRef)
                                        FillParty(mergeField, mergeFieldInfo.field_code, birth_father)
                                End Select
                            End If
                        End If

                    ' MCH indexes R, so a flagged child with a non-numeric age has a CH number but
                    ' no MCH number.
                    Case "MCH" 'Minor Children
                        If (mergeFieldInfo.prefix_number) <= mergeCollectionR.Count Then
                            Dim caseChild As Divorce.Common.Child = CType(mergeCollectionR.Item(CInt(mergeFieldInfo.prefix_number) - 1), Divorce.Common.Child)
                            If mergeFieldInfo.subprefix.Length = 0 Then
                                FillChild(mergeField, mergeFieldInfo.field_code, mergeCollectionR.Item(mergeFieldInfo.prefix_number - 1))
                            Else
                                Select Case mergeFieldInfo.subprefix
                                    Case "BM"
                                        'fill birth mother's stuff
                                        Dim birth_mother As New Divorce.Common.Party
                                        birth_mother = Divorce.Common.Party.GetParty(caseChild.mRef)
                                        FillParty(mergeField, mergeFieldInfo.field_code, birth_mother)
                                    Case "BF"
                                        'fill birth father's stuff
                                        Dim birth_father As New Divorce.Common.Party
                                        birth_father = Divorce.Common.Party.GetParty(caseChild.bfRef)
                                        FillParty(mergeField, mergeFieldInfo.field_code, birth_father)
                                End Select
                            End If
                        End If

                    ' CCH indexes S, the common-birth flagged children of any age.
                    Case "CCH" 'Common Children
                        If (mergeFieldInfo.prefix_number) <= mergeCollectionS.Count Then
                            Dim caseChild As Divorce.Common.Child = CType(mergeCollectionS.Item(CInt(mergeFieldInfo.prefix_number) - 1), Divorce.Common.Child)
                            If mergeFieldInfo.subprefix.Length = 0 Then
                                FillChild(mergeField, mergeFieldInfo.field_code, mergeCollectionS.Item(mergeFieldInfo.prefix_number - 1))
                            Else
                                Select Case mergeFieldInfo.subprefix
                                    Case "BM"
                                        'fill birth mother's stuff
                                        Dim birth_mother As New Divorce.Common.Party
                                        birth_mother = Divorce.Common.Party.GetParty(caseChild.mRef)
                                        FillParty(mergeField, mergeFieldInfo.field_code, birth_mother)
                                    Case "BF"
                                        'fill birth father's stuff
                                        Dim birth_father As New Divorce.Common.Party
                                        birth_father = Divorce.Common.Party.GetParty(caseChild.bfRef)
                                        FillParty(mergeField, mergeFieldInfo.field_code, birth_father)
                                End Select
                            End If
                        End If

                    ' NCH indexes T, the flagged children without common birth.
                    Case "NCH" 'Non-Common Children
                        If (mergeFieldInfo.prefix_number) <= mergeCollectionT.Count Then
                            Dim caseChild As Divorce.Common.Child = CType(mergeCollectionT.Item(CInt(mergeFieldInfo.prefix_number) - 1), Divorce.Common.Child)
                            If mergeFieldInfo.subprefix.Length = 0 Then
                                FillChild(mergeField, mergeFieldInfo.field_code, mergeCollectionT.Item(mergeFieldInfo.prefix_number - 1))
                            Else
                                Select Case mergeFieldInfo.subprefix
                                    Case "BM"
                                        'fill birth mother's stuff
                                        Dim birth_mother As New Divorce.Common.Party
                                        birth_mother = Divorce.Common.Party.GetParty(caseChild.mRef)
                                        FillParty(mergeField, mergeFieldInfo.field_code, birth_mother)
                                    Case "BF"
                                        'fill birth father's stuff
                                        Dim birth_father As New Divorce.Common.Party
                                        birth_father = Divorce.Common.Party.GetParty(caseChild.bfRef)
                                        FillParty(mergeField, mergeFieldInfo.field_code, birth_father)
                                End Select
                            End If
                        End If

                    ' MCC indexes L. Its numbers count only minor common-birth children, so MCC2
                    ' can be the same child as CH4.
                    Case "MCC" 'Minor Common Children
                        If (mergeFieldInfo.prefix_number) <= mergeCollectionL.Count Then
                            Dim caseChild As Divorce.Common.Child = CType(mergeCollectionL.Item(CInt(mergeFieldInfo.prefix_number) - 1), Divorce.Common.Child)
                            If mergeFieldInfo.subprefix.Length = 0 Then
                                FillChild(mergeField, mergeFieldInfo.field_code, mergeCollectionL.Item(mergeFieldInfo.prefix_number - 1))
                            Else
                                Select Case mergeFieldInfo.subprefix
                                    Case "BM"
                                        'fill birth mother's stuff
                                        Dim birth_mother As New Divorce.Common.Party
                                        birth_mother = Divorce.Common.Party.GetParty(caseChild.mRef)
                                        FillParty(mergeField, mergeFieldInfo.field_code, birth_mother)
                                    Case "BF"
                                        'fill birth father's stuff
                                        Dim birth_father As New Divorce.Common.Party
                                        birth_father = Divorce.Common.Party.GetParty(caseChild.bfRef)
                                        FillParty(mergeField, mergeFieldInfo.field_code, birth_father)
                                End Select
                            End If
                        End If

                    ' MNC indexes M, the minor flagged children without common birth.
                    Case "MNC" 'Minor Non-Common Children
                        If (mergeFieldInfo.prefix_number) <= mergeCollectionM.Count Then
                            Dim caseChild As Divorce.Common.Child = CType(mergeCollectionM.Item(CInt(mergeFieldInfo.prefix_number) - 1), Divorce.Common.Child)
                            If mergeFieldInfo.subprefix.Length = 0 Then
                                FillChild(mergeField, mergeFieldInfo.field_code, mergeCollectionM.Item(mergeFieldInfo.prefix_number - 1))
                            Else
                                Select Case mergeFieldInfo.subprefix
                                    Case "BM"
                                        'fill birth mother's stuff
                                        Dim birth_mother As New Divorce.Common.Party
                                        birth_mother = Divorce.Common.Party.GetParty(caseChild.mRef)
                                        FillParty(mergeField, mergeFieldInfo.field_code, birth_mother)
                                    Case "BF"
                                        'fill birth father's stuff
                                        Dim birth_father As New Divorce.Common.Party
                                        birth_father = Divorce.Common.Party.GetParty(caseChild.bfRef)
                                        FillParty(mergeField, mergeFieldInfo.field_code, birth_father)
                                End Select
                            End If
                        End If

                    ' DCH indexes Y, the adult dependents. An adult flagged child without
                    ' AdultDependent has no DCH number.
                    Case "DCH"  'adult dependent children
                        If (mergeFieldInfo.prefix_number) <= mergeCollectionY.Count Then
                            Dim caseChild As Divorce.Common.Child = CType(mergeCollectionY.Item(CInt(mergeFieldInfo.prefix_number - 1)), Divorce.Common.Child)
                            If mergeFieldInfo.subprefix.Length = 0 Then
                                FillChild(mergeField, mergeFieldInfo.field_code, mergeCollectionY.Item(mergeFieldInfo.prefix_number - 1))
                            Else
                                Select Case mergeFieldInfo.subprefix
                                    Case "BM"
                                        'fill birth mother's stuff
                                        Dim birth_mother As New Divorce.Common.Party
                                        birth_mother = Divorce.Common.Party.GetParty(caseChild.mRef)
                                        FillParty(mergeField, mergeFieldInfo.field_code, birth_mother)
                                    Case "BF"
                                        'fill birth father's stuff
                                        Dim birth_father As New Divorce.Common.Party
                                        birth_father = Divorce.Common.Party.GetParty(caseChild.bfRef)
                                        FillParty(mergeField, mergeFieldInfo.field_code, birth_father)
                                End Select
                            End If
                        End If

                    ' CASE fields use no number. Unlike the party and child fills, FillField is
                    ' called with the field's name rather than the field object.
                    Case "CASE"
                        If mergeFieldInfo.subprefix.Length = 0 Then
                            ' With no subprefix, field_code names a case value or a joined name
                            ' string. Unknown codes leave the field as it is.
                            Select Case mergeFieldInfo.field_code
                                Case "CNTY" 'County
                                    FillField(mergeField.FormData.Name, theCase.county)
                                Case "CIRC"
                                    FillField(mergeField.FormData.Name, theCase.custom3)
                                Case "DOCK"
                                    FillField(mergeField.FormData.Name, theCase.docketNo)
                                Case "DIST"
                                    FillField(mergeField.FormData.Name, theCase.division)
                                Case "DOM"
                                    FillField(mergeField.FormData.Name, theCase.dateOfMarriage)
                                Case "DOS"
                                    FillField(mergeField.FormData.Name, theCase.marriedLastDate)
                                Case "MCIT"
                                    FillField(mergeField.FormData.Name, theCase.cityOfMarriage)
                                Case "MSTA"
                                    FillField(mergeField.FormData.Name, theCase.stateOfMarriage)
                                Case "MSTF"
                                    FillField(mergeField.FormData.Name, theCase.stateOfMarriageFull)
                                Case "MCOU"
                                    FillField(mergeField.FormData.Name, theCase.countyOfMarriage)
                                Case "MCTR"
                                    FillField(mergeField.FormData.Name, theCase.countryOfMarriage)
                                Case "ALPE"
                                    ' ALPE and ALRE come from the strings built from A and B, and
                                    ' ALCL and ALOP from the strings built from J and K.
                                    FillField(mergeField.FormData.Name, plaintiffAll.ToString)
                                Case "ALRE"
                                    FillField(mergeField.FormData.Name, defendantAll.ToString)
                                Case "ALCL"
                                    FillField(mergeField.FormData.Name, settlingParentFullList.ToString)
                                Case "ALOP"
                                    FillField(mergeField.FormData.Name, nonSettlingParentFullList.ToString)
                                Case "ALCH"
                                    ' In each child pair, the second code returns the
                                    ' adoptedFullName values of the same children in the same
                                    ' order as the first.
                                    FillField(mergeField.FormData.Name, childrenAll.ToString)
                                Case "ANCH"
                                    FillField(mergeField.FormData.Name, childrenAdopted.ToString)
                                Case "AMCC"
                                    FillField(mergeField.FormData.Name, minorCommonChildrenAll.ToString)
                                Case "ANCC"
                                    FillField(mergeField.FormData.Name, minorCommonChildrenAdopted.ToString)
                                Case "AMNC"
                                    FillField(mergeField.FormData.Name, minorNonCommonChildrenAll.ToString)
                                Case "ANNC"
                                    FillField(mergeField.FormData.Name, minorNonCommonChildrenAdopted.ToString)
                                Case "ADCH"
                                    FillField(mergeField.FormData.Name, adultDependentFullList.ToString)
                                Case "ADAC"
                                    FillField(mergeField.FormData.Name, adultDependentAdoptedList.ToString)
                                Case "TOWN"
                                    FillField(mergeField.FormData.Name, theCase.custom4)
                            End Select
                        Else
                            ' With a subprefix, a CASE field reads either a part of the marriage
                            ' address (LA) or the size of one child list.
                            Select Case mergeFieldInfo.subprefix
                                Case "LA"
                                    Select Case mergeFieldInfo.field_code
                                        Case "ADR1" 'marriage address 1
                                            FillField(mergeField.FormData.Name, theCase.marriedAddress1)
                                        Case "ADR2" 'marriage address 2
                                            FillField(mergeField.FormData.Name, theCase.marriedAddress2)
                                        Case "STAD" 'marriage address - string
                                            ' STAD takes the whole address from
                                            ' MarriedAddressString, one value on the case, instead
                                            ' of joining the separate parts here.
                                            FillField(mergeField.FormData.Name, theCase.MarriedAddressString)
                                        Case "CITY" 'marriage address - city
                                            FillField(mergeField.FormData.Name, theCase.marriedCity)
                                        Case "STAT" 'marriage address - state
                                            FillField(mergeField.FormData.Name, theCase.marriedState)
                                        Case "STFU" 'marriage address - state full
                                            FillField(mergeField.FormData.Name, theCase.marriedStateFull)
                                        Case "CNTY" 'marriage address - county
                                            FillField(mergeField.FormData.Name, theCase.marriedCounty)
                                        Case "ZIP" 'marriage address - zip
                                            FillField(mergeField.FormData.Name, theCase.marriedZip)
                                    End Select
                                ' COUN writes a list size as text. Example: three flagged children
                                ' give "3" and none give "0", so a template can state a count even
                                ' when there is no numbered field.
                                Case "CH"
                                    Select Case mergeFieldInfo.field_code
                                        Case "COUN"
                                            FillField(mergeField.FormData.Name, CStr(mergeCollectionP.Count))
                                    End Select
                                ' MCH COUN counts R, so it can be lower than CH COUN even when no
                                ' flagged child is 18 or older, if some ages are not numeric.
                                Case "MCH"
                                    Select Case mergeFieldInfo.field_code
                                        Case "COUN"
                                            FillField(mergeField.FormData.Name, CStr(mergeCollectionR.Count))
                                    End Select
                                ' MCC COUN and MNC COUN always add up to MCH COUN, because L and M
                                ' split R.
                                Case "MCC"
                                    Select Case mergeFieldInfo.field_code
                                        Case "COUN"
                                            FillField(mergeField.FormData.Name, CStr(mergeCollectionL.Count))
                                    End Select
                                Case "MNC"
                                    Select Case mergeFieldInfo.field_code
                                        Case "COUN"
                                            FillField(mergeField.FormData.Name, CStr(mergeCollectionM.Count))
                                    End Select
                            End Select
                        End If

                End Select
            End If
        Next

        ' This report is reached only when the loop finishes without cancellation. An empty field
        ' set goes straight from the status message to 100.
        myBackgroundWorker.ReportProgress(100)

        ' The stopwatch is stopped only on a run that completes. The cancel paths above return
        ' before reaching this point.
        mergeStopWatch.Stop()
        Dim merge_ts = mergeStopWatch.Elapsed
    End Sub

#End Region

End Module
