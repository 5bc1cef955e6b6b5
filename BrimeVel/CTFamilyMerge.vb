Option Strict Off
Option Explicit On

Imports GemBox.Document
Imports System.ComponentModel

Partial Module CTFamilyMerge

    ''' <summary>
    ''' Fills docObject for one case and is meant to be called from a BackgroundWorker DoWork
    ''' handler. It first sorts the case's parties and children into lists and builds joined name
    ''' strings. It then merges each list into its named range where the template has one. Finally
    ''' it walks every field in documentFields and fills it from the list and item that the field's
    ''' name selects. Progress goes out through ReportProgress. A cancel request sets e.Cancel and
    ''' returns, and fields already filled stay filled.
    ''' </summary>
    Friend Sub MergeDocument(ByRef theCase As BranoBexDB.TLCase, ByRef myBackgroundWorker As BackgroundWorker, ByVal e As DoWorkEventArgs)
        ' The stopwatch is only started after every list and joined name string has been built.
        ' Its Elapsed value therefore covers the range merges and the field pass. It does not
        ' cover the GetParties and GetChildren reads or the sorting.
        Dim debuggingTimer As New Stopwatch
        ' Starts at 0 and is raised only inside the field loop, once per field and before that
        ' field's progress report. It is never reset, so each report reflects how many fields have
        ' been started so far in this run.
        Dim percentageRead As Integer

        ' ReportProgress throws InvalidOperationException unless the worker's
        ' WorkerReportsProgress is True, so the caller must enable it before this runs.
        myBackgroundWorker.ReportProgress(0)

        ' Every list holds references to the same Party or Child objects, so one party can sit in
        ' several lists at once, such as plaintiffs, male plaintiffs, husbands and clients. Item
        ' order in every list follows the order GetParties and GetChildren return. That order
        ' fixes the number a template uses to address an item.
        Dim partyArrayList As New ArrayList,
            massPlaintiffsArrayList As New ArrayList,
            massDefendantsArrayList As New ArrayList,
            parentPlaintiffsArrayList As New ArrayList,
            parentDefendantsArrayList As New ArrayList,
            nonParentPlaintiffsArrayList As New ArrayList,
            nonParentDefendantsArrayList As New ArrayList,
            malePlaintiffsArrayList As New ArrayList,
            maleDefendantsArrayList As New ArrayList,
            femalePlaintiffsArrayList As New ArrayList,
            femaleDefendantsArrayList As New ArrayList,
            massHusbandsArrayList As New ArrayList,
            massWivesArrayList As New ArrayList,
            massClientsArrayList As New ArrayList,
            massOpposingPartiesArrayList As New ArrayList,
            massChildrenArrayList As New ArrayList,
            massMinorChildrenArrayList As New ArrayList,
            massMinorCommonChildrenArrayList As New ArrayList,
            massMinorNonCommonChildrenArrayList As New ArrayList,
            massCommonChildrenArrayList As New ArrayList,
            massNonCommonChildrenArrayList As New ArrayList,
            massAdultDependentChildrenArrayList As New ArrayList

        ' Each Adopted builder pairs with the plain builder of the same group. One adoptedFullName
        ' is appended per child, so both strings list the same children in the same order.
        Dim massPlaintiffsStringBuilder As New Text.StringBuilder,
            massDefendantsStringBuilder As New Text.StringBuilder,
            massClientsStringBuilder As New Text.StringBuilder,
            massOpposingPartiesStringBuilder As New Text.StringBuilder,
            massChildrenStringBuilder As New Text.StringBuilder,
            massAdoptedChildrenStringBuilder As New Text.StringBuilder,
            massCommonChildrenStringBuilder As New Text.StringBuilder,
            massCommonAdoptedChildrenStringBuilder As New Text.StringBuilder,
            massNonCommonChildrenStringBuilder As New Text.StringBuilder,
            massNonCommonAdoptedChildrenStringBuilder As New Text.StringBuilder,
            massMinorCommonChildrenStringBuilder As New Text.StringBuilder,
            massMinorCommonAdoptedChildrenStringBuilder As New Text.StringBuilder,
            massMinorNonCommonChildrenStringBuilder As New Text.StringBuilder,
            massMinorNonCommonAdoptedChildrenStringBuilder As New Text.StringBuilder,
            massAdultDependentChildrenStringBuilder As New Text.StringBuilder,
            massAdultDependentAdoptedChildrenStringBuilder As New Text.StringBuilder

        ' Parties are fetched once. Every party list below, including the parent and non-parent
        ' lists, is built from this one result.
        partyArrayList = BranoBexDB.Divorce.Common.Party.GetParties(theCase.index)


        ' A position other than exactly "Plaintiff" or "Defendant" puts the party in neither
        ' side's lists. That party still goes into the husband or wife list and the client or
        ' opposing list below.
        For Each thisParty As BranoBexDB.Divorce.Common.Party In partyArrayList
            ' Position is matched against the exact strings "Plaintiff" and "Defendant". A party
            ' lands on at most one side here. The gender test runs only after the side is chosen,
            ' so a party's gender list always sits under that party's own side.
            Select Case thisParty.positionInCase
                Case Is = "Plaintiff"
                    ' Added before the gender test, so this list holds every plaintiff. Its count
                    ' equals male plus female plus plaintiffs with any other gender value.
                    ' Example: plaintiffs with genders "1", "0" and "" give 3 plaintiffs, 1 male
                    ' and 1 female.
                    massPlaintiffsArrayList.Add(thisParty)
                    ' Gender is held as a string, with "1" for male and "0" for female. Any other
                    ' value, including an empty one, keeps the plaintiff in the plaintiff list but
                    ' out of both gender lists.
                    If thisParty.gender = "1" Then
                        malePlaintiffsArrayList.Add(thisParty)
                    ElseIf thisParty.gender = "0" Then
                        femalePlaintiffsArrayList.Add(thisParty)
                    End If
                Case Is = "Defendant"
                    ' Defendants are sorted the same way as plaintiffs. The defendant goes into
                    ' the full defendant list first, then into the male or female list by the same
                    ' "1" and "0" test.
                    massDefendantsArrayList.Add(thisParty)
                    If thisParty.gender = "1" Then
                        maleDefendantsArrayList.Add(thisParty)
                    ElseIf thisParty.gender = "0" Then
                        femaleDefendantsArrayList.Add(thisParty)
                    End If
                ' This branch is empty. A party with any other position, including an empty one,
                ' goes on untouched to the gender and client tests that follow.
                Case Else
            End Select


            ' Husbands and wives here follow gender alone, independent of position in the case.
            Select Case thisParty.gender
                ' This second Select runs for every party, whatever the first one chose. A male
                ' plaintiff therefore sits in both malePlaintiffsArrayList and
                ' massHusbandsArrayList as the same object reference.
                Case Is = "1" ''husband OR male
                    massHusbandsArrayList.Add(thisParty)
                Case Is = "0" ''wife or female
                    massWivesArrayList.Add(thisParty)
                ' Any gender other than "1" or "0" leaves the party out of both the husband and
                ' wife lists. The party still counts below as either a client or an opposing
                ' party.
                Case Else
            End Select

            ' Every party not in the client's position is an opposing party, so a party with an
            ' unrecognised position counts as opposing. If clientPosition matches no party, the
            ' client list is empty and every party is opposing.
            If thisParty.positionInCase = theCase.clientPosition Then
                ' Example: with clientPosition "Defendant", every defendant is a client. Every
                ' plaintiff, and every party with some other position, becomes opposing.
                massClientsArrayList.Add(thisParty)
            Else
                ' The opposing list is the exact complement of the client list within
                ' partyArrayList. The two counts always add up to the number of parties fetched.
                massOpposingPartiesArrayList.Add(thisParty)
            End If

        Next

        ' Only children with flagSpecial set are used anywhere below. An unflagged child is in no
        ' list, no name string and no count, and it does not make its mother or father a parent
        ' party.
        For Each thisChild As BranoBexDB.Divorce.Common.Child In BranoBexDB.Divorce.Common.Child.GetChildren(theCase.index)
            If thisChild.flagSpecial Then
                ' Every flagged child goes into the all-children list before any other test. Its
                ' count is always the sum of the common and non-common counts.
                massChildrenArrayList.Add(thisChild)
                ' CommonBirth splits flagged children into exactly two lists with no third
                ' outcome. The common and non-common lists never share a child, and together they
                ' hold every flagged child.
                If thisChild.CommonBirth Then
                    massCommonChildrenArrayList.Add(thisChild)
                Else
                    massNonCommonChildrenArrayList.Add(thisChild)
                End If
                ' A non-numeric age keeps the child out of both the minor and the adult-dependent
                ' lists. The child still stays in the all, common and non-common lists.
                If IsNumeric(thisChild.age) Then
                    ' CInt rounds half to even before this comparison. "17.4" gives 17 (minor),
                    ' "17.5" gives 18 (not minor) and "16.5" gives 16 (minor). A numeric age
                    ' outside the Integer range makes CInt throw OverflowException.
                    If CInt(thisChild.age) < 18 Then
                        ' A minor also goes into exactly one of the minor common and minor
                        ' non-common lists below. The minor list's count is always the sum of
                        ' those two.
                        massMinorChildrenArrayList.Add(thisChild)
                        If thisChild.CommonBirth Then
                            massMinorCommonChildrenArrayList.Add(thisChild)
                        Else
                            massMinorNonCommonChildrenArrayList.Add(thisChild)
                        End If
                    Else
                        ' An adult child without AdultDependent stays only in the all, common and
                        ' non-common lists.
                        If thisChild.AdultDependent Then
                            ' Adult dependents get no common or non-common split of their own.
                            ' Example: a flagged common child aged 19 with AdultDependent set is
                            ' in the all-children list, the common list and this list, but in no
                            ' minor list.
                            massAdultDependentChildrenArrayList.Add(thisChild)
                        End If
                    End If
                End If
            End If
        Next

        ' Parenthood is decided against flagged children only, because massChildrenArrayList holds
        ' nothing else. A party is a parent when its id equals a child's mRef or bfRef.
        For Each thisParty As BranoBexDB.Divorce.Common.Party In partyArrayList
            ' The inner loop walks the flagged children once for each party. The number of
            ' comparisons grows as parties times children: with 4 parties and 3 flagged children,
            ' up to 12 comparisons.
            For Each thisChild As BranoBexDB.Divorce.Common.Child In massChildrenArrayList
                ' Or evaluates both comparisons every time, and either one makes the party a
                ' parent. Example: party id 7 with a first child whose mRef is 7 and a second
                ' whose bfRef is 7 matches on the first child. The loop then stops there.
                If thisParty.id = thisChild.mRef Or thisParty.id = thisChild.bfRef Then
                    ' A party whose position is neither Plaintiff nor Defendant can still match a
                    ' child here. It goes into no parent list, and the Exit For below still ends
                    ' its search.
                    If thisParty.positionInCase = "Plaintiff" Then
                        parentPlaintiffsArrayList.Add(thisParty)
                    ElseIf thisParty.positionInCase = "Defendant" Then
                        parentDefendantsArrayList.Add(thisParty)
                    End If
                    ' Stops at the first matching child so that a parent of several children is
                    ' added to a parent list only once.
                    Exit For
                End If
            Next
            ' A party added to a parent list during this iteration is found here and skipped.
            ' Every other plaintiff or defendant becomes a non-parent. A party whose position is
            ' neither Plaintiff nor Defendant lands in no parent or non-parent list.
            If Not parentPlaintiffsArrayList.Contains(thisParty) And Not parentDefendantsArrayList.Contains(thisParty) Then
                If thisParty.positionInCase = "Plaintiff" Then
                    nonParentPlaintiffsArrayList.Add(thisParty)
                ElseIf thisParty.positionInCase = "Defendant" Then
                    nonParentDefendantsArrayList.Add(thisParty)
                End If
            End If
        Next

        '----START MASTER MASS PARTY NAME STRING
        '---------PLAINTIFFS
        For Each thisPlaintiff As BranoBexDB.Divorce.Common.Party In massPlaintiffsArrayList
            ' The separator goes only before the second and later names. Names A, B and C give "A,
            ' B, C", and an empty list gives an empty string.
            If massPlaintiffsStringBuilder.Length > 0 Then
                massPlaintiffsStringBuilder.Append(", ")
            End If
            massPlaintiffsStringBuilder.Append(thisPlaintiff.fullName)
        Next
        '---------DEFENDANTS
        For Each thisDefendant As BranoBexDB.Divorce.Common.Party In massDefendantsArrayList
            ' Defendants are joined with the same leading-separator rule as plaintiffs. Defendants
            ' A and B give "A, B".
            If massDefendantsStringBuilder.Length > 0 Then
                massDefendantsStringBuilder.Append(", ")
            End If
            massDefendantsStringBuilder.Append(thisDefendant.fullName)
        Next
        '---------CLIENT
        For Each thisParty As BranoBexDB.Divorce.Common.Party In massClientsArrayList
            ' Clients are joined in GetParties order. An empty client list, such as when
            ' clientPosition matches no party, leaves this string empty.
            If massClientsStringBuilder.Length > 0 Then
                massClientsStringBuilder.Append(", ")
            End If
            massClientsStringBuilder.Append(thisParty.fullName)
        Next
        '---------OPPOSING PARTIES
        For Each thisParty As BranoBexDB.Divorce.Common.Party In massOpposingPartiesArrayList
            ' Opposing parties include anyone outside the client's position, so parties with an
            ' unrecognised position appear in this joined string too.
            If massOpposingPartiesStringBuilder.Length > 0 Then
                massOpposingPartiesStringBuilder.Append(", ")
            End If
            massOpposingPartiesStringBuilder.Append(thisParty.fullName)
        Next

        '----END MASTER MASS PARTY NAME STRING
        '----START CHILDREN STRING
        '----ALL ADOPTED & NON ADOPTED CHILDREN
        For Each thisChild As BranoBexDB.Divorce.Common.Child In massChildrenArrayList
            ' The plain name strings test length only. An empty fullName after earlier text still
            ' adds a separator: names A, empty, C give "A, , C". An empty first name leaves Length
            ' at 0, so names empty, B give "B".
            If massChildrenStringBuilder.Length > 0 Then
                massChildrenStringBuilder.Append(", ")
            End If
            massChildrenStringBuilder.Append(thisChild.fullName)
            ' The adopted builder keeps its own separator check, independent of the plain one. An
            ' empty adoptedFullName adds no separator, so adopted names X, empty, Z give "X, Z".
            If massAdoptedChildrenStringBuilder.Length > 0 AndAlso thisChild.adoptedFullName <> "" Then
                massAdoptedChildrenStringBuilder.Append(", ")
            End If
            ' Append runs even when adoptedFullName is empty, and then adds nothing. A child with
            ' no adopted name is simply absent from this string, so positions in the adopted
            ' string need not line up with positions in the plain one.
            massAdoptedChildrenStringBuilder.Append(thisChild.adoptedFullName)
        Next

        '----MINOR COMMON CHILDREN - ADOPTED AND NON ADOPTED
        For Each thisChild As BranoBexDB.Divorce.Common.Child In massMinorCommonChildrenArrayList
            ' Minor common children are joined in GetChildren order. Only children whose numeric
            ' age rounds below 18 and who have CommonBirth set are included.
            If massMinorCommonChildrenStringBuilder.Length > 0 Then
                massMinorCommonChildrenStringBuilder.Append(", ")
            End If
            massMinorCommonChildrenStringBuilder.Append(thisChild.fullName)
            If massMinorCommonAdoptedChildrenStringBuilder.Length > 0 AndAlso thisChild.adoptedFullName <> "" Then
                massMinorCommonAdoptedChildrenStringBuilder.Append(", ")
            End If
            massMinorCommonAdoptedChildrenStringBuilder.Append(thisChild.adoptedFullName)
        Next

        '----COMMON CHILDREN
        For Each thisChild As BranoBexDB.Divorce.Common.Child In massCommonChildrenArrayList
            ' Common children of every age are joined here, including those with a non-numeric
            ' age. The same separator rules apply as for the all-children strings.
            If massCommonChildrenStringBuilder.Length > 0 Then
                massCommonChildrenStringBuilder.Append(", ")
            End If
            massCommonChildrenStringBuilder.Append(thisChild.fullName)
            If massCommonAdoptedChildrenStringBuilder.Length > 0 AndAlso thisChild.adoptedFullName <> "" Then
                massCommonAdoptedChildrenStringBuilder.Append(", ")
            End If
            massCommonAdoptedChildrenStringBuilder.Append(thisChild.adoptedFullName)
        Next

        '----MINOR NON COMMON CHILDREN
        For Each thisChild As BranoBexDB.Divorce.Common.Child In massMinorNonCommonChildrenArrayList
            ' Minor non-common children are joined in list order, with the plain and adopted
            ' strings built side by side as in the loops above.
            If massMinorNonCommonChildrenStringBuilder.Length > 0 Then
                massMinorNonCommonChildrenStringBuilder.Append(", ")
            End If
            massMinorNonCommonChildrenStringBuilder.Append(thisChild.fullName)
            If massMinorNonCommonAdoptedChildrenStringBuilder.Length > 0 AndAlso thisChild.adoptedFullName <> "" Then
                massMinorNonCommonAdoptedChildrenStringBuilder.Append(", ")
            End If
            massMinorNonCommonAdoptedChildrenStringBuilder.Append(thisChild.adoptedFullName)
        Next

        '----NON COMMON CHILDREN
        For Each thisChild As BranoBexDB.Divorce.Common.Child In massNonCommonChildrenArrayList
            ' Non-common children of every age are joined here, with the same separator rules as
            ' the common children.
            If massNonCommonChildrenStringBuilder.Length > 0 Then
                massNonCommonChildrenStringBuilder.Append(", ")
            End If
            massNonCommonChildrenStringBuilder.Append(thisChild.fullName)
            If massNonCommonAdoptedChildrenStringBuilder.Length > 0 AndAlso thisChild.adoptedFullName <> "" Then
                massNonCommonAdoptedChildrenStringBuilder.Append(", ")
            End If
            massNonCommonAdoptedChildrenStringBuilder.Append(thisChild.adoptedFullName)
        Next

        '----ADULT DEPENDENT CHILDREN
        For Each thisChild As BranoBexDB.Divorce.Common.Child In massAdultDependentChildrenArrayList
            ' Adult dependent children are joined in GetChildren order. A child with a non-numeric
            ' age never reaches this list, so it never appears in this string.
            If massAdultDependentChildrenStringBuilder.Length > 0 Then
                massAdultDependentChildrenStringBuilder.Append(", ")
            End If
            massAdultDependentChildrenStringBuilder.Append(thisChild.fullName)
            If massAdultDependentAdoptedChildrenStringBuilder.Length > 0 AndAlso thisChild.adoptedFullName <> "" Then
                massAdultDependentAdoptedChildrenStringBuilder.Append(", ")
            End If
            massAdultDependentAdoptedChildrenStringBuilder.Append(thisChild.adoptedFullName)
        Next

        '-END MASTER MASS CHILDREN STRING

        debuggingTimer.Start()


        ' Each range is merged only when the template defines it, with the matching list passed as
        ' the merge data source. All range merges run before the field pass, and no cancel check
        ' runs between them.
        If MergeRangeExists("Plaintiffs") Then
            ' GemBox repeats a named merge range once per record in the data source. The
            ' Plaintiffs range is therefore laid out once for each plaintiff, in GetParties order.
            ' The existence check keeps templates without this range from being merged against it.
            docObject.MailMerge.Execute(massPlaintiffsArrayList, "Plaintiffs")

        End If

        If MergeRangeExists("Defendants") Then
            ' The Defendants range gets every defendant in GetParties order, whatever their gender
            ' or parenthood.
            docObject.MailMerge.Execute(massDefendantsArrayList, "Defendants")

        End If

        If MergeRangeExists("ParentPlaintiffs") Then
            ' The ParentPlaintiffs range gets only plaintiffs matched to a flagged child. A
            ' plaintiff whose only children are unflagged is absent from it.
            docObject.MailMerge.Execute(parentPlaintiffsArrayList, "ParentPlaintiffs")

        End If

        If MergeRangeExists("ParentDefendants") Then
            ' The ParentDefendants range gets defendants matched as mRef or bfRef of a flagged
            ' child, each once, however many children they have.
            docObject.MailMerge.Execute(parentDefendantsArrayList, "ParentDefendants")

        End If

        If MergeRangeExists("NonParentPlaintiffs") Then
            ' The NonParentPlaintiffs range gets every plaintiff with no flagged child. When no
            ' child is flagged, that is every plaintiff.
            docObject.MailMerge.Execute(nonParentPlaintiffsArrayList, "NonParentPlaintiffs")
        End If

        If MergeRangeExists("NonParentDefendants") Then
            ' The NonParentDefendants range gets the defendants left out of the parent defendant
            ' list.
            docObject.MailMerge.Execute(nonParentDefendantsArrayList, "NonParentDefendants")

        End If

        If MergeRangeExists("MalePlaintiffs") Then
            ' The MalePlaintiffs range gets plaintiffs with gender "1" only. Plaintiffs with any
            ' other gender value are in neither this range nor FemalePlaintiffs.
            docObject.MailMerge.Execute(malePlaintiffsArrayList, "MalePlaintiffs")

        End If

        If MergeRangeExists("MaleDefendants") Then
            ' The MaleDefendants range gets defendants with gender "1".
            docObject.MailMerge.Execute(maleDefendantsArrayList, "MaleDefendants")

        End If

        If MergeRangeExists("FemalePlaintiffs") Then
            ' The FemalePlaintiffs range gets plaintiffs with gender "0".
            docObject.MailMerge.Execute(femalePlaintiffsArrayList, "FemalePlaintiffs")

        End If

        If MergeRangeExists("FemaleDefendants") Then
            ' The FemaleDefendants range gets defendants with gender "0".
            docObject.MailMerge.Execute(femaleDefendantsArrayList, "FemaleDefendants")

        End If

        If MergeRangeExists("Husbands") Then
            ' The Husbands range gets every party with gender "1", including parties that are
            ' neither plaintiff nor defendant.
            docObject.MailMerge.Execute(massHusbandsArrayList, "Husbands")

        End If
        If MergeRangeExists("Wives") Then
            ' The Wives range gets every party with gender "0", whatever the position.
            docObject.MailMerge.Execute(massWivesArrayList, "Wives")

        End If

        If MergeRangeExists("Clients") Then
            ' The Clients range gets parties whose position equals clientPosition. It is empty
            ' when no party holds that position.
            docObject.MailMerge.Execute(massClientsArrayList, "Clients")

        End If
        If MergeRangeExists("OpposingParties") Then
            ' The OpposingParties range gets every party not in the client list, so together with
            ' Clients it covers every fetched party.
            docObject.MailMerge.Execute(massOpposingPartiesArrayList, "OpposingParties")

        End If
        If MergeRangeExists("Children") Then
            ' The Children range gets flagged children only, in GetChildren order.
            docObject.MailMerge.Execute(massChildrenArrayList, "Children")
        End If

        If MergeRangeExists("MinorChildren") Then
            ' The MinorChildren range gets flagged children whose age is numeric and rounds below
            ' 18.
            docObject.MailMerge.Execute(massMinorChildrenArrayList, "MinorChildren")
        End If

        If MergeRangeExists("MinorCommonChildren") Then
            ' The MinorCommonChildren range gets minors with CommonBirth set.
            docObject.MailMerge.Execute(massMinorCommonChildrenArrayList, "MinorCommonChildren")
        End If

        If MergeRangeExists("MinorNonCommonChildren") Then
            ' The MinorNonCommonChildren range gets minors without CommonBirth.
            docObject.MailMerge.Execute(massMinorNonCommonChildrenArrayList, "MinorNonCommonChildren")
        End If

        If MergeRangeExists("CommonChildren") Then
            ' The CommonChildren range gets flagged children with CommonBirth, of any age or with
            ' no numeric age.
            docObject.MailMerge.Execute(massCommonChildrenArrayList, "CommonChildren")
        End If

        If MergeRangeExists("NonCommonChildren") Then
            ' The NonCommonChildren range gets flagged children without CommonBirth, of any age.
            docObject.MailMerge.Execute(massNonCommonChildrenArrayList, "NonCommonChildren")
        End If

        If MergeRangeExists("AdultDependentChildren") Then
            ' The AdultDependentChildren range gets flagged children whose age rounds to 18 or
            ' more and who have AdultDependent set.
            docObject.MailMerge.Execute(massAdultDependentChildrenArrayList, "AdultDependentChildren")
        End If


        ' The first cancel check comes only after every range merge has run.
        If myBackgroundWorker.CancellationPending Then
            ' Setting e.Cancel lets the RunWorkerCompleted handler see the run as cancelled. Every
            ' range merged above stays merged in docObject.
            e.Cancel = True
            ' Leaving here skips the field pass, the final report of 100 and the timer Stop.
            Exit Sub
        End If

        ' Resets the reported percentage to 0 and passes the message as UserState before the field
        ' pass starts.
        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")


        ' Every field in documentFields counts toward progress, including fields whose prefix
        ' matches no case below.
        For Each thisField As GemBox.Document.Field In documentFields.Values

            ' Checked once per field, so a cancel stops before the next field. Fields filled so
            ' far stay in the document, and e.Cancel lets RunWorkerCompleted see the run as
            ' cancelled.
            If myBackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            Else

                ' Counts fields started, so the last field brings it to documentFields.Count.
                percentageRead += 1

                ' The / operator divides as Double and CInt then rounds. With 3 fields the reports
                ' are 33, 67 and 100. The loop body runs only when Count is at least 1, so the
                ' divisor is never zero.
                Dim percentComplete As Integer = CInt(percentageRead / documentFields.Count * 100)

                ' One report goes out for every field, even when the rounded value has not
                ' changed. CInt rounds halves to even, so with 8 fields the values are 12, 25, 38,
                ' 50, 62, 75, 88 and 100.
                myBackgroundWorker.ReportProgress(percentComplete)

                ' GetFieldInfo splits the field's form data name into prefix, prefix_number,
                ' subprefix and field_code. The Select below dispatches on prefix, and an unknown
                ' prefix fills nothing.
                Dim thisFieldInfo As FieldInfo = GetFieldInfo(thisField.FormData.Name)

                ' Prefix matching is an exact string comparison against the cases below. The check
                ' happens after the progress report, so a field with an unknown prefix still moves
                ' the bar.
                Select Case thisFieldInfo.prefix
                    Case "PE"
                        ' prefix_number is a 1-based position in the list, so 1 reads item 0. Only
                        ' the upper bound is checked here. A number past the end of the list
                        ' leaves the field unfilled, and a number below 1 makes the ArrayList
                        ' indexer throw.
                        If thisFieldInfo.prefix_number <= massPlaintiffsArrayList.Count Then
                            ' Option Strict Off lets the Object read from the ArrayList be
                            ' assigned to a Party without a cast. This list is only ever given
                            ' Party instances above.
                            Dim thisPetitioner As BranoBexDB.Divorce.Common.Party = massPlaintiffsArrayList(thisFieldInfo.prefix_number - 1)
                            ' An empty subprefix fills the party's own data and "AT" fills that
                            ' party's counsel. Any other subprefix fills nothing.
                            If thisFieldInfo.subprefix.Length = 0 Then
                                ' Passes the same list item that thisPetitioner already holds.
                                ' FillParty gets the field itself, the field code and the party,
                                ' and decides from the code what to write.
                                FillParty(thisField, thisFieldInfo.field_code, massPlaintiffsArrayList(thisFieldInfo.prefix_number - 1))
                            Else
                                Select Case thisFieldInfo.subprefix
                                    Case Is = "AT"
                                        ' Counsel for a party is resolved in a fixed order. First
                                        ' comes an attorney of this firm named by custom5. Next is
                                        ' an opposing counsel record found by custom5. Last, and
                                        ' only for a party on the client's side, is the case's own
                                        ' attorney from aReference. Each later step runs only
                                        ' while id is still 0.
                                        Dim thisAttorney As New BranoBexDB.Divorce.Common.OpposingCounsel
                                        ' When custom5 names an attorney of this firm, the counsel
                                        ' record takes that attorney's name, bbo number and email.
                                        ' Address, phone and fax come from the firm record
                                        ' instead.
                                        If BranoBexDB.Attorney.IsAttorneyInMyFirm(thisPetitioner.custom5) Then
                                            ' custom5 is passed unchanged to both the in-firm test
                                            ' and GetAttorney, so both calls read the same value.
                                            Dim attorneyFromID As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(thisPetitioner.custom5)
                                            ' The firm record is read anew for each AT field. A
                                            ' template with three counsel fields for one party
                                            ' makes three firm reads and three attorney reads.
                                            Dim myFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()

                                            thisAttorney.fullName = attorneyFromID.fullName
                                            thisAttorney.bboNum = attorneyFromID.bboNum
                                            thisAttorney.email = attorneyFromID.email

                                            thisAttorney.address1 = myFirm.address1
                                            thisAttorney.address2 = myFirm.address2
                                            thisAttorney.city = myFirm.city
                                            thisAttorney.state = myFirm.state
                                            thisAttorney.stateFull = myFirm.stateFull
                                            thisAttorney.zip = myFirm.zip
                                            thisAttorney.phone = myFirm.phone
                                            thisAttorney.fax = myFirm.fax

                                            ' Setting id to 1 marks the record as filled here; it
                                            ' is not a stored counsel id. It keeps the fallback
                                            ' below from replacing this record and lets the fill
                                            ' check pass.
                                            thisAttorney.id = 1
                                        Else
                                            ' A party whose custom5 is not an in-firm attorney is
                                            ' looked up as opposing counsel. A lookup that leaves
                                            ' id at 0 counts as no counsel found.
                                            thisAttorney = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(thisPetitioner.custom5)
                                        End If
                                        ' The in-firm branch always leaves id at 1, so only a
                                        ' lookup that found no opposing counsel reaches this
                                        ' fallback.
                                        If thisAttorney.id = 0 Then
                                            ' Only a party whose position equals the client's
                                            ' position falls back to the case attorney. A party on
                                            ' the other side with no counsel found gets no
                                            ' attorney data, and this field is not filled.
                                            If theCase.clientPosition = thisPetitioner.positionInCase Then
                                                ' The case attorney comes from theCase.aReference,
                                                ' not from the party, and is paired with the same
                                                ' firm address as the in-firm branch.
                                                Dim MyAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                                ' This is a separate firm read from the in-firm
                                                ' branch. That branch cannot have run on this path,
                                                ' because it always leaves id at 1.
                                                Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()

                                                ' These assignments write onto the record
                                                ' GetOpposingCounsel returned. Only the listed
                                                ' properties are overwritten, and any others that
                                                ' record holds keep their looked-up values.
                                                thisAttorney.fullName = MyAttorney.fullName
                                                thisAttorney.bboNum = MyAttorney.bboNum
                                                thisAttorney.email = MyAttorney.email

                                                thisAttorney.address1 = thisFirm.address1
                                                thisAttorney.address2 = thisFirm.address2
                                                thisAttorney.city = thisFirm.city
                                                thisAttorney.state = thisFirm.state
                                                thisAttorney.stateFull = thisFirm.stateFull
                                                thisAttorney.zip = thisFirm.zip
                                                thisAttorney.phone = thisFirm.phone
                                                thisAttorney.fax = thisFirm.fax

                                                ' Marked 1, as in the in-firm branch, so the nonzero
                                                ' check below fills the field with the case
                                                ' attorney's data.
                                                thisAttorney.id = 1
                                            End If
                                        End If
                                        ' With Option Strict Off the numeric id converts to
                                        ' Boolean. Any nonzero id, whether a real one or the
                                        ' marker 1, fills the field, and 0 skips it.
                                        If thisAttorney.id Then
                                            ' All three counsel sources end as one OpposingCounsel
                                            ' record. FillOpposingCounsel therefore handles an
                                            ' in-firm attorney, a stored opposing counsel and the
                                            ' case attorney the same way.
                                            FillOpposingCounsel(thisField, thisFieldInfo.field_code, thisAttorney)
                                        End If
                                End Select
                            End If
                            ' Clears only this local reference. The party object is still held by
                            ' massPlaintiffsArrayList and by any other list it belongs to.
                            thisPetitioner = Nothing
                        End If
                    ' Parent plaintiffs are plaintiffs matched as mRef or bfRef of at least one
                    ' flagged child. Counsel is resolved in the same order as for PE.
                    Case "PPE"
                        ' The index is into parent plaintiffs, not all plaintiffs. With plaintiffs
                        ' A (no flagged child) and B (a parent), PPE 1 is B while PE 1 is A.
                        If thisFieldInfo.prefix_number <= parentPlaintiffsArrayList.Count Then
                            Dim thisPetitioner As BranoBexDB.Divorce.Common.Party = parentPlaintiffsArrayList(thisFieldInfo.prefix_number - 1)
                            If thisFieldInfo.subprefix.Length = 0 Then
                                FillParty(thisField, thisFieldInfo.field_code, parentPlaintiffsArrayList(thisFieldInfo.prefix_number - 1))
                            Else
                                Select Case thisFieldInfo.subprefix
                                    Case Is = "AT"
                                        Dim thisAttorney As New BranoBexDB.Divorce.Common.OpposingCounsel
                                        ' The counsel lookup repeats the PE steps, applied to the
                                        ' parent plaintiff picked by this field's number.
                                        If BranoBexDB.Attorney.IsAttorneyInMyFirm(thisPetitioner.custom5) Then
                                            Dim attorneyFromID As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(thisPetitioner.custom5)
                                            Dim myFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()

                                            thisAttorney.fullName = attorneyFromID.fullName
                                            thisAttorney.bboNum = attorneyFromID.bboNum
                                            thisAttorney.email = attorneyFromID.email

                                            thisAttorney.address1 = myFirm.address1
                                            thisAttorney.address2 = myFirm.address2
                                            thisAttorney.city = myFirm.city
                                            thisAttorney.state = myFirm.state
                                            thisAttorney.stateFull = myFirm.stateFull
                                            thisAttorney.zip = myFirm.zip
                                            thisAttorney.phone = myFirm.phone
                                            thisAttorney.fax = myFirm.fax

                                            thisAttorney.id = 1
                                        Else
                                            thisAttorney = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(thisPetitioner.custom5)
                                        End If
                                        If thisAttorney.id = 0 Then
                                            ' The fallback tests this party's own position. A
                                            ' parent plaintiff gets the case attorney only when
                                            ' clientPosition is "Plaintiff".
                                            If theCase.clientPosition = thisPetitioner.positionInCase Then
                                                Dim MyAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                                Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()

                                                thisAttorney.fullName = MyAttorney.fullName
                                                thisAttorney.bboNum = MyAttorney.bboNum
                                                thisAttorney.email = MyAttorney.email

                                                thisAttorney.address1 = thisFirm.address1
                                                thisAttorney.address2 = thisFirm.address2
                                                thisAttorney.city = thisFirm.city
                                                thisAttorney.state = thisFirm.state
                                                thisAttorney.stateFull = thisFirm.stateFull
                                                thisAttorney.zip = thisFirm.zip
                                                thisAttorney.phone = thisFirm.phone
                                                thisAttorney.fax = thisFirm.fax

                                                thisAttorney.id = 1
                                            End If
                                        End If
                                        If thisAttorney.id Then
                                            ' Filled only when one of the three sources produced a
                                            ' record. Otherwise the AT field keeps whatever the
                                            ' template held.
                                            FillOpposingCounsel(thisField, thisFieldInfo.field_code, thisAttorney)
                                        End If
                                End Select
                            End If
                            thisPetitioner = Nothing
                        End If
                    ' Non-parent plaintiffs are plaintiffs that matched no flagged child,
                    ' including every plaintiff when no child is flagged.
                    Case "NPP"
                        ' When every plaintiff is a parent of a flagged child, this list is empty
                        ' and every NPP field is left unfilled.
                        If thisFieldInfo.prefix_number <= nonParentPlaintiffsArrayList.Count Then
                            Dim thisPetitioner As BranoBexDB.Divorce.Common.Party = nonParentPlaintiffsArrayList(thisFieldInfo.prefix_number - 1)
                            If thisFieldInfo.subprefix.Length = 0 Then
                                ' Fills from the non-parent plaintiff at this position. Its number
                                ' can differ from the same party's PE number whenever a parent
                                ' plaintiff comes earlier in GetParties order.
                                FillParty(thisField, thisFieldInfo.field_code, nonParentPlaintiffsArrayList(thisFieldInfo.prefix_number - 1))
                            Else
                                Select Case thisFieldInfo.subprefix
                                    Case Is = "AT"
                                        Dim thisAttorney As New BranoBexDB.Divorce.Common.OpposingCounsel
                                        If BranoBexDB.Attorney.IsAttorneyInMyFirm(thisPetitioner.custom5) Then
                                            Dim attorneyFromID As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(thisPetitioner.custom5)
                                            Dim myFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()

                                            thisAttorney.fullName = attorneyFromID.fullName
                                            thisAttorney.bboNum = attorneyFromID.bboNum
                                            thisAttorney.email = attorneyFromID.email

                                            thisAttorney.address1 = myFirm.address1
                                            thisAttorney.address2 = myFirm.address2
                                            thisAttorney.city = myFirm.city
                                            thisAttorney.state = myFirm.state
                                            thisAttorney.stateFull = myFirm.stateFull
                                            thisAttorney.zip = myFirm.zip
                                            thisAttorney.phone = myFirm.phone
                                            thisAttorney.fax = myFirm.fax

                                            thisAttorney.id = 1
                                        Else
                                            thisAttorney = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(thisPetitioner.custom5)
                                        End If
                                        If thisAttorney.id = 0 Then
                                            ' A non-parent plaintiff falls back to the case
                                            ' attorney under the same rule as any plaintiff: only
                                            ' when clientPosition is "Plaintiff".
                                            If theCase.clientPosition = thisPetitioner.positionInCase Then
                                                Dim MyAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                                Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()

                                                thisAttorney.fullName = MyAttorney.fullName
                                                thisAttorney.bboNum = MyAttorney.bboNum
                                                thisAttorney.email = MyAttorney.email

                                                thisAttorney.address1 = thisFirm.address1
                                                thisAttorney.address2 = thisFirm.address2
                                                thisAttorney.city = thisFirm.city
                                                thisAttorney.state = thisFirm.state
                                                thisAttorney.stateFull = thisFirm.stateFull
                                                thisAttorney.zip = thisFirm.zip
                                                thisAttorney.phone = thisFirm.phone
                                                thisAttorney.fax = thisFirm.fax

                                                thisAttorney.id = 1
                                            End If
                                        End If
                                        If thisAttorney.id Then
                                            FillOpposingCounsel(thisField, thisFieldInfo.field_code, thisAttorney)
                                        End If
                                End Select
                            End If
                            thisPetitioner = Nothing
                        End If
                    ' Male plaintiffs are plaintiffs with gender "1". A plaintiff with any other
                    ' gender value is in neither this list nor the female one.
                    Case "MPE"
                        ' Numbering counts male plaintiffs only. Plaintiffs with genders "0", "1",
                        ' "1" make MPE 1 the second plaintiff and MPE 2 the third.
                        If thisFieldInfo.prefix_number <= malePlaintiffsArrayList.Count Then
                            Dim thisPetitioner As BranoBexDB.Divorce.Common.Party = malePlaintiffsArrayList(thisFieldInfo.prefix_number - 1)
                            If thisFieldInfo.subprefix.Length = 0 Then
                                FillParty(thisField, thisFieldInfo.field_code, malePlaintiffsArrayList(thisFieldInfo.prefix_number - 1))
                            Else
                                Select Case thisFieldInfo.subprefix
                                    Case Is = "AT"
                                        Dim thisAttorney As New BranoBexDB.Divorce.Common.OpposingCounsel
                                        If BranoBexDB.Attorney.IsAttorneyInMyFirm(thisPetitioner.custom5) Then
                                            Dim attorneyFromID As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(thisPetitioner.custom5)
                                            Dim myFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()

                                            thisAttorney.fullName = attorneyFromID.fullName
                                            thisAttorney.bboNum = attorneyFromID.bboNum
                                            thisAttorney.email = attorneyFromID.email

                                            thisAttorney.address1 = myFirm.address1
                                            thisAttorney.address2 = myFirm.address2
                                            thisAttorney.city = myFirm.city
                                            thisAttorney.state = myFirm.state
                                            thisAttorney.stateFull = myFirm.stateFull
                                            thisAttorney.zip = myFirm.zip
                                            thisAttorney.phone = myFirm.phone
                                            thisAttorney.fax = myFirm.fax

                                            thisAttorney.id = 1
                                        Else
                                            thisAttorney = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(thisPetitioner.custom5)
                                        End If
                                        If thisAttorney.id = 0 Then
                                            ' A male plaintiff gets the case attorney only when
                                            ' clientPosition equals "Plaintiff". Gender plays no
                                            ' part in this test.
                                            If theCase.clientPosition = thisPetitioner.positionInCase Then
                                                Dim MyAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                                Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()

                                                thisAttorney.fullName = MyAttorney.fullName
                                                thisAttorney.bboNum = MyAttorney.bboNum
                                                thisAttorney.email = MyAttorney.email

                                                thisAttorney.address1 = thisFirm.address1
                                                thisAttorney.address2 = thisFirm.address2
                                                thisAttorney.city = thisFirm.city
                                                thisAttorney.state = thisFirm.state
                                                thisAttorney.stateFull = thisFirm.stateFull
                                                thisAttorney.zip = thisFirm.zip
                                                thisAttorney.phone = thisFirm.phone
                                                thisAttorney.fax = thisFirm.fax

                                                thisAttorney.id = 1
                                            End If
                                        End If
                                        If thisAttorney.id Then
                                            FillOpposingCounsel(thisField, thisFieldInfo.field_code, thisAttorney)
                                        End If
                                End Select
                            End If
                            thisPetitioner = Nothing
                        End If
                    ' Female plaintiffs are plaintiffs with gender "0".
                    Case "FPE"
                        ' Numbering counts female plaintiffs only. With plaintiffs of genders "0",
                        ' "1", "1", FPE 1 is the first plaintiff and FPE 2 is past the end, so it
                        ' is skipped.
                        If thisFieldInfo.prefix_number <= femalePlaintiffsArrayList.Count Then
                            Dim thisPetitioner As BranoBexDB.Divorce.Common.Party = femalePlaintiffsArrayList(thisFieldInfo.prefix_number - 1)
                            If thisFieldInfo.subprefix.Length = 0 Then
                                FillParty(thisField, thisFieldInfo.field_code, femalePlaintiffsArrayList(thisFieldInfo.prefix_number - 1))
                            Else
                                Select Case thisFieldInfo.subprefix
                                    Case Is = "AT"
                                        Dim thisAttorney As New BranoBexDB.Divorce.Common.OpposingCounsel
                                        If BranoBexDB.Attorney.IsAttorneyInMyFirm(thisPetitioner.custom5) Then
                                            Dim attorneyFromID As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(thisPetitioner.custom5)
                                            Dim myFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()

                                            thisAttorney.fullName = attorneyFromID.fullName
                                            thisAttorney.bboNum = attorneyFromID.bboNum
                                            thisAttorney.email = attorneyFromID.email

                                            thisAttorney.address1 = myFirm.address1
                                            thisAttorney.address2 = myFirm.address2
                                            thisAttorney.city = myFirm.city
                                            thisAttorney.state = myFirm.state
                                            thisAttorney.stateFull = myFirm.stateFull
                                            thisAttorney.zip = myFirm.zip
                                            thisAttorney.phone = myFirm.phone
                                            thisAttorney.fax = myFirm.fax

                                            thisAttorney.id = 1
                                        Else
                                            thisAttorney = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(thisPetitioner.custom5)
                                        End If
                                        If thisAttorney.id = 0 Then
                                            ' The same client-side test applies as for every other
                                            ' plaintiff list.
                                            If theCase.clientPosition = thisPetitioner.positionInCase Then
                                                Dim MyAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                                Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()

                                                thisAttorney.fullName = MyAttorney.fullName
                                                thisAttorney.bboNum = MyAttorney.bboNum
                                                thisAttorney.email = MyAttorney.email

                                                thisAttorney.address1 = thisFirm.address1
                                                thisAttorney.address2 = thisFirm.address2
                                                thisAttorney.city = thisFirm.city
                                                thisAttorney.state = thisFirm.state
                                                thisAttorney.stateFull = thisFirm.stateFull
                                                thisAttorney.zip = thisFirm.zip
                                                thisAttorney.phone = thisFirm.phone
                                                thisAttorney.fax = thisFirm.fax

                                                thisAttorney.id = 1
                                            End If
                                        End If
                                        If thisAttorney.id Then
                                            FillOpposingCounsel(thisField, thisFieldInfo.field_code, thisAttorney)
                                        End If
                                End Select
                            End If
                            thisPetitioner = Nothing
                        End If
                    ' Defendants are indexed in the order GetParties returned them. Counsel is
                    ' resolved in the same order as for PE. The case-attorney fallback applies
                    ' only when the client holds the defendant position.
                    Case "RE"
                        ' prefix_number counts defendants only. With parties ordered plaintiff,
                        ' defendant, defendant, RE 1 is the second party and RE 2 the third.
                        If thisFieldInfo.prefix_number <= massDefendantsArrayList.Count Then
                            Dim thisRespondent As BranoBexDB.Divorce.Common.Party = massDefendantsArrayList(thisFieldInfo.prefix_number - 1)
                            If thisFieldInfo.subprefix.Length = 0 Then
                                FillParty(thisField, thisFieldInfo.field_code, massDefendantsArrayList(thisFieldInfo.prefix_number - 1))
                            Else
                                Select Case thisFieldInfo.subprefix
                                    Case Is = "AT"
                                        Dim thisAttorney As New BranoBexDB.Divorce.Common.OpposingCounsel
                                        If BranoBexDB.Attorney.IsAttorneyInMyFirm(thisRespondent.custom5) Then
                                            Dim attorneyFromID As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(thisRespondent.custom5)
                                            Dim myFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()

                                            thisAttorney.fullName = attorneyFromID.fullName
                                            thisAttorney.bboNum = attorneyFromID.bboNum
                                            thisAttorney.email = attorneyFromID.email

                                            thisAttorney.address1 = myFirm.address1
                                            thisAttorney.address2 = myFirm.address2
                                            thisAttorney.city = myFirm.city
                                            thisAttorney.state = myFirm.state
                                            thisAttorney.stateFull = myFirm.stateFull
                                            thisAttorney.zip = myFirm.zip
                                            thisAttorney.phone = myFirm.phone
                                            thisAttorney.fax = myFirm.fax

                                            thisAttorney.id = 1
                                        Else
                                            thisAttorney = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(thisRespondent.custom5)
                                        End If
                                        If thisAttorney.id = 0 Then
                                            ' For a defendant this test holds only when
                                            ' clientPosition is "Defendant". A defendant on the
                                            ' other side with no counsel found leaves the AT field
                                            ' unfilled.
                                            If theCase.clientPosition = thisRespondent.positionInCase Then
                                                Dim MyAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                                Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()

                                                thisAttorney.fullName = MyAttorney.fullName
                                                thisAttorney.bboNum = MyAttorney.bboNum
                                                thisAttorney.email = MyAttorney.email

                                                thisAttorney.address1 = thisFirm.address1
                                                thisAttorney.address2 = thisFirm.address2
                                                thisAttorney.city = thisFirm.city
                                                thisAttorney.state = thisFirm.state
                                                thisAttorney.stateFull = thisFirm.stateFull
                                                thisAttorney.zip = thisFirm.zip
                                                thisAttorney.phone = thisFirm.phone
                                                thisAttorney.fax = thisFirm.fax

                                                thisAttorney.id = 1
                                            End If
                                        End If
                                        If thisAttorney.id Then
                                            FillOpposingCounsel(thisField, thisFieldInfo.field_code, thisAttorney)
                                        End If
                                End Select
                            End If
                            thisRespondent = Nothing
                        End If
                    ' Parent defendants are defendants matched as mRef or bfRef of at least one
                    ' flagged child.
                    Case "PRE"
                        ' The index is into parent defendants. A defendant with no flagged child
                        ' is skipped when numbering, so PRE 1 can be a later defendant than RE 1.
                        If thisFieldInfo.prefix_number <= parentDefendantsArrayList.Count Then
                            Dim thisRespondent As BranoBexDB.Divorce.Common.Party = parentDefendantsArrayList(thisFieldInfo.prefix_number - 1)
                            If thisFieldInfo.subprefix.Length = 0 Then
                                FillParty(thisField, thisFieldInfo.field_code, parentDefendantsArrayList(thisFieldInfo.prefix_number - 1))
                            Else
                                Select Case thisFieldInfo.subprefix
                                    Case Is = "AT"
                                        Dim thisAttorney As New BranoBexDB.Divorce.Common.OpposingCounsel
                                        If BranoBexDB.Attorney.IsAttorneyInMyFirm(thisRespondent.custom5) Then
                                            Dim attorneyFromID As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(thisRespondent.custom5)
                                            Dim myFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()

                                            thisAttorney.fullName = attorneyFromID.fullName
                                            thisAttorney.bboNum = attorneyFromID.bboNum
                                            thisAttorney.email = attorneyFromID.email

                                            thisAttorney.address1 = myFirm.address1
                                            thisAttorney.address2 = myFirm.address2
                                            thisAttorney.city = myFirm.city
                                            thisAttorney.state = myFirm.state
                                            thisAttorney.stateFull = myFirm.stateFull
                                            thisAttorney.zip = myFirm.zip
                                            thisAttorney.phone = myFirm.phone
                                            thisAttorney.fax = myFirm.fax

                                            thisAttorney.id = 1
                                        Else
                                            thisAttorney = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(thisRespondent.custom5)
                                        End If
                                        If thisAttorney.id = 0 Then
                                            ' The case attorney applies here only when the client
                                            ' is on the defendant side.
                                            If theCase.clientPosition = thisRespondent.positionInCase Then
                                                Dim MyAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                                Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()

                                                thisAttorney.fullName = MyAttorney.fullName
                                                thisAttorney.bboNum = MyAttorney.bboNum
                                                thisAttorney.email = MyAttorney.email

                                                thisAttorney.address1 = thisFirm.address1
                                                thisAttorney.address2 = thisFirm.address2
                                                thisAttorney.city = thisFirm.city
                                                thisAttorney.state = thisFirm.state
                                                thisAttorney.stateFull = thisFirm.stateFull
                                                thisAttorney.zip = thisFirm.zip
                                                thisAttorney.phone = thisFirm.phone
                                                thisAttorney.fax = thisFirm.fax

                                                thisAttorney.id = 1
                                            End If
                                        End If
                                        If thisAttorney.id Then
                                            FillOpposingCounsel(thisField, thisFieldInfo.field_code, thisAttorney)
                                        End If
                                End Select
                            End If
                            thisRespondent = Nothing
                        End If
                    ' Non-parent defendants are defendants that matched no flagged child.
                    Case "NPR"
                        ' Non-parent defendants are numbered among themselves. When every
                        ' defendant has a flagged child, this list is empty and NPR fields stay
                        ' unfilled.
                        If thisFieldInfo.prefix_number <= nonParentDefendantsArrayList.Count Then
                            Dim thisRespondent As BranoBexDB.Divorce.Common.Party = nonParentDefendantsArrayList(thisFieldInfo.prefix_number - 1)
                            If thisFieldInfo.subprefix.Length = 0 Then
                                FillParty(thisField, thisFieldInfo.field_code, nonParentDefendantsArrayList(thisFieldInfo.prefix_number - 1))
                            Else
                                Select Case thisFieldInfo.subprefix
                                    Case Is = "AT"
                                        Dim thisAttorney As New BranoBexDB.Divorce.Common.OpposingCounsel
                                        If BranoBexDB.Attorney.IsAttorneyInMyFirm(thisRespondent.custom5) Then
                                            Dim attorneyFromID As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(thisRespondent.custom5)
                                            Dim myFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()

                                            thisAttorney.fullName = attorneyFromID.fullName
                                            thisAttorney.bboNum = attorneyFromID.bboNum
                                            thisAttorney.email = attorneyFromID.email

                                            thisAttorney.address1 = myFirm.address1
                                            thisAttorney.address2 = myFirm.address2
                                            thisAttorney.city = myFirm.city
                                            thisAttorney.state = myFirm.state
                                            thisAttorney.stateFull = myFirm.stateFull
                                            thisAttorney.zip = myFirm.zip
                                            thisAttorney.phone = myFirm.phone
                                            thisAttorney.fax = myFirm.fax

                                            thisAttorney.id = 1
                                        Else
                                            thisAttorney = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(thisRespondent.custom5)
                                        End If
                                        If thisAttorney.id = 0 Then
                                            ' The same defendant-side fallback as RE: the case
                                            ' attorney is used only when clientPosition is
                                            ' "Defendant".
                                            If theCase.clientPosition = thisRespondent.positionInCase Then
                                                Dim MyAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                                Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()

                                                thisAttorney.fullName = MyAttorney.fullName
                                                thisAttorney.bboNum = MyAttorney.bboNum
                                                thisAttorney.email = MyAttorney.email

                                                thisAttorney.address1 = thisFirm.address1
                                                thisAttorney.address2 = thisFirm.address2
                                                thisAttorney.city = thisFirm.city
                                                thisAttorney.state = thisFirm.state
                                                thisAttorney.stateFull = thisFirm.stateFull
                                                thisAttorney.zip = thisFirm.zip
                                                thisAttorney.phone = thisFirm.phone
                                                thisAttorney.fax = thisFirm.fax

                                                thisAttorney.id = 1
                                            End If
                                        End If
                                        If thisAttorney.id Then
                                            FillOpposingCounsel(thisField, thisFieldInfo.field_code, thisAttorney)
                                        End If
                                End Select
                            End If
                            thisRespondent = Nothing
                        End If
                    ' Male defendants are defendants with gender "1".
                    Case "MRE"
                        ' Numbering counts male defendants only, in GetParties order. A defendant
                        ' with an empty or unrecognised gender is never reachable through MRE or
                        ' FRE.
                        If thisFieldInfo.prefix_number <= maleDefendantsArrayList.Count Then
                            Dim thisRespondent As BranoBexDB.Divorce.Common.Party = maleDefendantsArrayList(thisFieldInfo.prefix_number - 1)
                            If thisFieldInfo.subprefix.Length = 0 Then
                                FillParty(thisField, thisFieldInfo.field_code, maleDefendantsArrayList(thisFieldInfo.prefix_number - 1))
                            Else
                                Select Case thisFieldInfo.subprefix
                                    Case Is = "AT"
                                        Dim thisAttorney As New BranoBexDB.Divorce.Common.OpposingCounsel
                                        If BranoBexDB.Attorney.IsAttorneyInMyFirm(thisRespondent.custom5) Then
                                            Dim attorneyFromID As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(thisRespondent.custom5)
                                            Dim myFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()

                                            thisAttorney.fullName = attorneyFromID.fullName
                                            thisAttorney.bboNum = attorneyFromID.bboNum
                                            thisAttorney.email = attorneyFromID.email

                                            thisAttorney.address1 = myFirm.address1
                                            thisAttorney.address2 = myFirm.address2
                                            thisAttorney.city = myFirm.city
                                            thisAttorney.state = myFirm.state
                                            thisAttorney.stateFull = myFirm.stateFull
                                            thisAttorney.zip = myFirm.zip
                                            thisAttorney.phone = myFirm.phone
                                            thisAttorney.fax = myFirm.fax

                                            thisAttorney.id = 1
                                        Else
                                            thisAttorney = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(thisRespondent.custom5)
                                        End If
                                        If thisAttorney.id = 0 Then
                                            ' A male defendant gets the case attorney only when
                                            ' clientPosition is "Defendant".
                                            If theCase.clientPosition = thisRespondent.positionInCase Then
                                                Dim MyAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                                Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()

                                                thisAttorney.fullName = MyAttorney.fullName
                                                thisAttorney.bboNum = MyAttorney.bboNum
                                                thisAttorney.email = MyAttorney.email

                                                thisAttorney.address1 = thisFirm.address1
                                                thisAttorney.address2 = thisFirm.address2
                                                thisAttorney.city = thisFirm.city
                                                thisAttorney.state = thisFirm.state
                                                thisAttorney.stateFull = thisFirm.stateFull
                                                thisAttorney.zip = thisFirm.zip
                                                thisAttorney.phone = thisFirm.phone
                                                thisAttorney.fax = thisFirm.fax

                                                thisAttorney.id = 1
                                            End If
                                        End If
                                        If thisAttorney.id Then
                                            FillOpposingCounsel(thisField, thisFieldInfo.field_code, thisAttorney)
                                        End If
                                End Select
                            End If
                            thisRespondent = Nothing
                        End If
                    ' Female defendants are defendants with gender "0".
                    Case "FRE"
                        ' Female defendants are numbered among themselves. With defendants of
                        ' genders "1" and "0", FRE 1 is the second defendant.
                        If thisFieldInfo.prefix_number <= femaleDefendantsArrayList.Count Then
                            Dim thisRespondent As BranoBexDB.Divorce.Common.Party = femaleDefendantsArrayList(thisFieldInfo.prefix_number - 1)
                            If thisFieldInfo.subprefix.Length = 0 Then
                                FillParty(thisField, thisFieldInfo.field_code, femaleDefendantsArrayList(thisFieldInfo.prefix_number - 1))
                            Else
                                Select Case thisFieldInfo.subprefix
                                    Case Is = "AT"
                                        Dim thisAttorney As New BranoBexDB.Divorce.Common.OpposingCounsel
                                        If BranoBexDB.Attorney.IsAttorneyInMyFirm(thisRespondent.custom5) Then
                                            Dim attorneyFromID As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(thisRespondent.custom5)
                                            Dim myFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()

                                            thisAttorney.fullName = attorneyFromID.fullName
                                            thisAttorney.bboNum = attorneyFromID.bboNum
                                            thisAttorney.email = attorneyFromID.email

                                            thisAttorney.address1 = myFirm.address1
                                            thisAttorney.address2 = myFirm.address2
                                            thisAttorney.city = myFirm.city
                                            thisAttorney.state = myFirm.state
                                            thisAttorney.stateFull = myFirm.stateFull
                                            thisAttorney.zip = myFirm.zip
                                            thisAttorney.phone = myFirm.phone
                                            thisAttorney.fax = myFirm.fax

                                            thisAttorney.id = 1
                                        Else
                                            thisAttorney = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(thisRespondent.custom5)
                                        End If
                                        If thisAttorney.id = 0 Then
                                            ' A female defendant gets the case attorney only when
                                            ' clientPosition is "Defendant".
                                            If theCase.clientPosition = thisRespondent.positionInCase Then
                                                Dim MyAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                                Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()

                                                thisAttorney.fullName = MyAttorney.fullName
                                                thisAttorney.bboNum = MyAttorney.bboNum
                                                thisAttorney.email = MyAttorney.email

                                                thisAttorney.address1 = thisFirm.address1
                                                thisAttorney.address2 = thisFirm.address2
                                                thisAttorney.city = thisFirm.city
                                                thisAttorney.state = thisFirm.state
                                                thisAttorney.stateFull = thisFirm.stateFull
                                                thisAttorney.zip = thisFirm.zip
                                                thisAttorney.phone = thisFirm.phone
                                                thisAttorney.fax = thisFirm.fax

                                                thisAttorney.id = 1
                                            End If
                                        End If
                                        If thisAttorney.id Then
                                            FillOpposingCounsel(thisField, thisFieldInfo.field_code, thisAttorney)
                                        End If
                                End Select
                            End If
                            thisRespondent = Nothing
                        End If
                    ' Husbands are every party with gender "1", whatever the position, including
                    ' parties that are neither plaintiff nor defendant. Husband numbering can
                    ' therefore differ from male plaintiff or male defendant numbering.
                    Case "HU"
                        ' A party with gender "1" whose position is outside Plaintiff and
                        ' Defendant still counts here. With a male plaintiff and a male third
                        ' party, HU 2 is the third party.
                        If thisFieldInfo.prefix_number <= massHusbandsArrayList.Count Then
                            Dim thisHusband As BranoBexDB.Divorce.Common.Party = massHusbandsArrayList(thisFieldInfo.prefix_number - 1)
                            If thisFieldInfo.subprefix.Length = 0 Then
                                FillParty(thisField, thisFieldInfo.field_code, massHusbandsArrayList(thisFieldInfo.prefix_number - 1))
                            Else
                                Select Case thisFieldInfo.subprefix
                                    Case Is = "AT"
                                        Dim thisAttorney As New BranoBexDB.Divorce.Common.OpposingCounsel
                                        If BranoBexDB.Attorney.IsAttorneyInMyFirm(thisHusband.custom5) Then
                                            Dim attorneyFromID As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(thisHusband.custom5)
                                            Dim myFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()

                                            thisAttorney.fullName = attorneyFromID.fullName
                                            thisAttorney.bboNum = attorneyFromID.bboNum
                                            thisAttorney.email = attorneyFromID.email

                                            thisAttorney.address1 = myFirm.address1
                                            thisAttorney.address2 = myFirm.address2
                                            thisAttorney.city = myFirm.city
                                            thisAttorney.state = myFirm.state
                                            thisAttorney.stateFull = myFirm.stateFull
                                            thisAttorney.zip = myFirm.zip
                                            thisAttorney.phone = myFirm.phone
                                            thisAttorney.fax = myFirm.fax

                                            thisAttorney.id = 1
                                        Else
                                            thisAttorney = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(thisHusband.custom5)
                                        End If
                                        If thisAttorney.id = 0 Then
                                            ' A husband gets the case attorney only when his own
                                            ' position equals clientPosition, so a husband on the
                                            ' other side with no counsel found stays unfilled.
                                            If theCase.clientPosition = thisHusband.positionInCase Then
                                                Dim MyAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                                Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()

                                                thisAttorney.fullName = MyAttorney.fullName
                                                thisAttorney.bboNum = MyAttorney.bboNum
                                                thisAttorney.email = MyAttorney.email

                                                thisAttorney.address1 = thisFirm.address1
                                                thisAttorney.address2 = thisFirm.address2
                                                thisAttorney.city = thisFirm.city
                                                thisAttorney.state = thisFirm.state
                                                thisAttorney.stateFull = thisFirm.stateFull
                                                thisAttorney.zip = thisFirm.zip
                                                thisAttorney.phone = thisFirm.phone
                                                thisAttorney.fax = thisFirm.fax

                                                thisAttorney.id = 1
                                            End If
                                        End If
                                        If thisAttorney.id Then
                                            FillOpposingCounsel(thisField, thisFieldInfo.field_code, thisAttorney)
                                        End If
                                End Select
                            End If
                            thisHusband = Nothing
                        End If
                    ' Wives are every party with gender "0", whatever the position.
                    Case "WI"
                        ' Wives are numbered across all positions in GetParties order. WI 1 can be
                        ' a plaintiff in one case and a defendant in another.
                        If thisFieldInfo.prefix_number <= massWivesArrayList.Count Then
                            Dim thisWife As BranoBexDB.Divorce.Common.Party = massWivesArrayList(thisFieldInfo.prefix_number - 1)
                            If thisFieldInfo.subprefix.Length = 0 Then
                                FillParty(thisField, thisFieldInfo.field_code, massWivesArrayList(thisFieldInfo.prefix_number - 1))
                            Else
                                Select Case thisFieldInfo.subprefix
                                    Case Is = "AT"
                                        Dim thisAttorney As New BranoBexDB.Divorce.Common.OpposingCounsel
                                        If BranoBexDB.Attorney.IsAttorneyInMyFirm(thisWife.custom5) Then
                                            Dim attorneyFromID As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(thisWife.custom5)
                                            Dim myFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()

                                            thisAttorney.fullName = attorneyFromID.fullName
                                            thisAttorney.bboNum = attorneyFromID.bboNum
                                            thisAttorney.email = attorneyFromID.email

                                            thisAttorney.address1 = myFirm.address1
                                            thisAttorney.address2 = myFirm.address2
                                            thisAttorney.city = myFirm.city
                                            thisAttorney.state = myFirm.state
                                            thisAttorney.stateFull = myFirm.stateFull
                                            thisAttorney.zip = myFirm.zip
                                            thisAttorney.phone = myFirm.phone
                                            thisAttorney.fax = myFirm.fax

                                            thisAttorney.id = 1
                                        Else
                                            thisAttorney = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(thisWife.custom5)
                                        End If
                                        If thisAttorney.id = 0 Then
                                            ' A wife gets the case attorney only when her position
                                            ' equals clientPosition.
                                            If theCase.clientPosition = thisWife.positionInCase Then
                                                Dim MyAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                                Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()

                                                thisAttorney.fullName = MyAttorney.fullName
                                                thisAttorney.bboNum = MyAttorney.bboNum
                                                thisAttorney.email = MyAttorney.email

                                                thisAttorney.address1 = thisFirm.address1
                                                thisAttorney.address2 = thisFirm.address2
                                                thisAttorney.city = thisFirm.city
                                                thisAttorney.state = thisFirm.state
                                                thisAttorney.stateFull = thisFirm.stateFull
                                                thisAttorney.zip = thisFirm.zip
                                                thisAttorney.phone = thisFirm.phone
                                                thisAttorney.fax = thisFirm.fax

                                                thisAttorney.id = 1
                                            End If
                                        End If
                                        If thisAttorney.id Then
                                            FillOpposingCounsel(thisField, thisFieldInfo.field_code, thisAttorney)
                                        End If
                                End Select
                            End If
                            thisWife = Nothing
                        End If
                    ' Clients are the parties whose position equals clientPosition. Every client
                    ' passes the client-side test below, so a client with no other counsel found
                    ' gets the case attorney.
                    Case "CL"
                        ' Clients are numbered among the parties holding clientPosition. When two
                        ' plaintiffs are clients, CL 1 and CL 2 follow their GetParties order.
                        If thisFieldInfo.prefix_number <= massClientsArrayList.Count Then
                            Dim thisClient As BranoBexDB.Divorce.Common.Party = massClientsArrayList(thisFieldInfo.prefix_number - 1)
                            If thisFieldInfo.subprefix.Length = 0 Then
                                FillParty(thisField, thisFieldInfo.field_code, massClientsArrayList(thisFieldInfo.prefix_number - 1))
                            Else
                                Select Case thisFieldInfo.subprefix
                                    Case Is = "AT"
                                        Dim thisAttorney As New BranoBexDB.Divorce.Common.OpposingCounsel
                                        If BranoBexDB.Attorney.IsAttorneyInMyFirm(thisClient.custom5) Then
                                            Dim attorneyFromID As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(thisClient.custom5)
                                            Dim myFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()

                                            thisAttorney.fullName = attorneyFromID.fullName
                                            thisAttorney.bboNum = attorneyFromID.bboNum
                                            thisAttorney.email = attorneyFromID.email

                                            thisAttorney.address1 = myFirm.address1
                                            thisAttorney.address2 = myFirm.address2
                                            thisAttorney.city = myFirm.city
                                            thisAttorney.state = myFirm.state
                                            thisAttorney.stateFull = myFirm.stateFull
                                            thisAttorney.zip = myFirm.zip
                                            thisAttorney.phone = myFirm.phone
                                            thisAttorney.fax = myFirm.fax

                                            thisAttorney.id = 1
                                        Else
                                            ' A client whose custom5 names no in-firm attorney is
                                            ' looked up as opposing counsel first. The case
                                            ' attorney is used only if that lookup leaves id at 0.
                                            thisAttorney = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(thisClient.custom5)
                                        End If
                                        If thisAttorney.id = 0 Then
                                            If theCase.clientPosition = thisClient.positionInCase Then
                                                Dim MyAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                                Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()

                                                thisAttorney.fullName = MyAttorney.fullName
                                                thisAttorney.bboNum = MyAttorney.bboNum
                                                thisAttorney.email = MyAttorney.email

                                                thisAttorney.address1 = thisFirm.address1
                                                thisAttorney.address2 = thisFirm.address2
                                                thisAttorney.city = thisFirm.city
                                                thisAttorney.state = thisFirm.state
                                                thisAttorney.stateFull = thisFirm.stateFull
                                                thisAttorney.zip = thisFirm.zip
                                                thisAttorney.phone = thisFirm.phone
                                                thisAttorney.fax = thisFirm.fax

                                                thisAttorney.id = 1
                                            End If
                                        End If
                                        If thisAttorney.id Then
                                            FillOpposingCounsel(thisField, thisFieldInfo.field_code, thisAttorney)
                                        End If
                                End Select
                            End If
                            thisClient = Nothing
                        End If
                    ' Opposing parties are every party whose position differs from clientPosition,
                    ' including parties whose position is neither Plaintiff nor Defendant.
                    Case "OP"
                        ' Opposing parties are numbered in GetParties order across every position
                        ' other than clientPosition.
                        If thisFieldInfo.prefix_number <= massOpposingPartiesArrayList.Count Then
                            Dim thisOpposingParty As BranoBexDB.Divorce.Common.Party = massOpposingPartiesArrayList(thisFieldInfo.prefix_number - 1)
                            If thisFieldInfo.subprefix.Length = 0 Then
                                FillParty(thisField, thisFieldInfo.field_code, massOpposingPartiesArrayList(thisFieldInfo.prefix_number - 1))
                            Else
                                Select Case thisFieldInfo.subprefix
                                    Case Is = "AT"
                                        Dim thisAttorney As New BranoBexDB.Divorce.Common.OpposingCounsel
                                        If BranoBexDB.Attorney.IsAttorneyInMyFirm(thisOpposingParty.custom5) Then
                                            Dim attorneyFromID As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(thisOpposingParty.custom5)
                                            Dim myFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()

                                            thisAttorney.fullName = attorneyFromID.fullName
                                            thisAttorney.bboNum = attorneyFromID.bboNum
                                            thisAttorney.email = attorneyFromID.email

                                            thisAttorney.address1 = myFirm.address1
                                            thisAttorney.address2 = myFirm.address2
                                            thisAttorney.city = myFirm.city
                                            thisAttorney.state = myFirm.state
                                            thisAttorney.stateFull = myFirm.stateFull
                                            thisAttorney.zip = myFirm.zip
                                            thisAttorney.phone = myFirm.phone
                                            thisAttorney.fax = myFirm.fax

                                            thisAttorney.id = 1
                                        Else
                                            thisAttorney = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(thisOpposingParty.custom5)
                                        End If
                                        If thisAttorney.id = 0 Then
                                            ' For an opposing party this test never holds, since
                                            ' the list holds only parties whose position differs
                                            ' from clientPosition. An opposing party with no
                                            ' counsel found leaves the AT field unfilled.
                                            If theCase.clientPosition = thisOpposingParty.positionInCase Then
                                                Dim MyAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                                Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()

                                                thisAttorney.fullName = MyAttorney.fullName
                                                thisAttorney.bboNum = MyAttorney.bboNum
                                                thisAttorney.email = MyAttorney.email

                                                thisAttorney.address1 = thisFirm.address1
                                                thisAttorney.address2 = thisFirm.address2
                                                thisAttorney.city = thisFirm.city
                                                thisAttorney.state = thisFirm.state
                                                thisAttorney.stateFull = thisFirm.stateFull
                                                thisAttorney.zip = thisFirm.zip
                                                thisAttorney.phone = thisFirm.phone
                                                thisAttorney.fax = thisFirm.fax

                                                thisAttorney.id = 1
                                            End If
                                        End If
                                        If thisAttorney.id Then
                                            FillOpposingCounsel(thisField, thisFieldInfo.field_code, thisAttorney)
                                        End If
                                End Select
                            End If
                            thisOpposingParty = Nothing
                        End If
                    ' Children are indexed among flagged children only, in GetChildren order.
                    ' Children have no counsel subprefix, only the mother and father ones below.
                    Case "CH"
                        ' The index counts flagged children only. With children flagged,
                        ' unflagged, flagged, CH 2 is the third child returned by GetChildren.
                        If thisFieldInfo.prefix_number <= massChildrenArrayList.Count Then
                            Dim thisChild As BranoBexDB.Divorce.Common.Child = massChildrenArrayList(thisFieldInfo.prefix_number - 1)
                            If thisFieldInfo.subprefix.Length = 0 Then
                                ' FillChild gets the field, its code and the child. The
                                ' subprefix-free path writes the child's own data.
                                FillChild(thisField, thisFieldInfo.field_code, massChildrenArrayList(thisFieldInfo.prefix_number - 1))
                            Else
                                ' Only BM and BF are handled here. Any other subprefix under a
                                ' child prefix fills nothing.
                                Select Case thisFieldInfo.subprefix
                                    Case Is = "BM"
                                        Dim thisMother As New BranoBexDB.Divorce.Common.Party
                                        ' The mother is fetched anew through GetParty by the
                                        ' child's mRef rather than taken from the party lists
                                        ' above. The New Party on the previous line is replaced by
                                        ' that result.
                                        thisMother = BranoBexDB.Divorce.Common.Party.GetParty(thisChild.mRef)
                                        ' The mother record is not checked against the party
                                        ' lists. FillParty writes its data even when that party is
                                        ' neither plaintiff nor defendant.
                                        FillParty(thisField, thisFieldInfo.field_code, thisMother)
                                    Case Is = "BF"
                                        Dim thisFather As New BranoBexDB.Divorce.Common.Party
                                        ' The father is fetched through GetParty by bfRef, in the
                                        ' same way as the mother.
                                        thisFather = BranoBexDB.Divorce.Common.Party.GetParty(thisChild.bfRef)
                                        ' The father is filled from his own GetParty result, so a
                                        ' child whose mRef and bfRef name the same id fills BM and
                                        ' BF from the same party.
                                        FillParty(thisField, thisFieldInfo.field_code, thisFather)
                                End Select
                            End If
                            thisChild = Nothing
                        End If
                    ' Minor children are flagged children whose numeric age rounds below 18.
                    Case "MCH"
                        ' Numbering is among minors only. Flagged children aged 20, 10 and 5 make
                        ' MCH 1 the 10-year-old and MCH 2 the 5-year-old.
                        If thisFieldInfo.prefix_number <= massMinorChildrenArrayList.Count Then
                            Dim thisChild As BranoBexDB.Divorce.Common.Child = massMinorChildrenArrayList(thisFieldInfo.prefix_number - 1)
                            If thisFieldInfo.subprefix.Length = 0 Then
                                FillChild(thisField, thisFieldInfo.field_code, massMinorChildrenArrayList(thisFieldInfo.prefix_number - 1))
                            Else
                                Select Case thisFieldInfo.subprefix
                                    Case Is = "BM"
                                        Dim thisMother As New BranoBexDB.Divorce.Common.Party
                                        thisMother = BranoBexDB.Divorce.Common.Party.GetParty(thisChild.mRef)
                                        FillParty(thisField, thisFieldInfo.field_code, thisMother)
                                    Case Is = "BF"
                                        Dim thisFather As New BranoBexDB.Divorce.Common.Party
                                        thisFather = BranoBexDB.Divorce.Common.Party.GetParty(thisChild.bfRef)
                                        FillParty(thisField, thisFieldInfo.field_code, thisFather)
                                End Select
                            End If
                            thisChild = Nothing
                        End If
                    ' Common children are flagged children with CommonBirth set, of any age or
                    ' with no numeric age.
                    Case "CCH"
                        ' Numbering is among common children of any age. An adult common child
                        ' shares this numbering with minor ones.
                        If thisFieldInfo.prefix_number <= massCommonChildrenArrayList.Count Then
                            Dim thisChild As BranoBexDB.Divorce.Common.Child = massCommonChildrenArrayList(thisFieldInfo.prefix_number - 1)
                            If thisFieldInfo.subprefix.Length = 0 Then
                                FillChild(thisField, thisFieldInfo.field_code, massCommonChildrenArrayList(thisFieldInfo.prefix_number - 1))
                            Else
                                Select Case thisFieldInfo.subprefix
                                    Case Is = "BM"
                                        Dim thisMother As New BranoBexDB.Divorce.Common.Party
                                        thisMother = BranoBexDB.Divorce.Common.Party.GetParty(thisChild.mRef)
                                        FillParty(thisField, thisFieldInfo.field_code, thisMother)
                                    Case Is = "BF"
                                        Dim thisFather As New BranoBexDB.Divorce.Common.Party
                                        thisFather = BranoBexDB.Divorce.Common.Party.GetParty(thisChild.bfRef)
                                        FillParty(thisField, thisFieldInfo.field_code, thisFather)
                                End Select
                            End If
                            thisChild = Nothing
                        End If
                    ' Non-common children are flagged children without CommonBirth, of any age.
                    Case "NCH"
                        ' Numbering is among non-common children of any age, in GetChildren order.
                        If thisFieldInfo.prefix_number <= massNonCommonChildrenArrayList.Count Then
                            Dim thisChild As BranoBexDB.Divorce.Common.Child = massNonCommonChildrenArrayList(thisFieldInfo.prefix_number - 1)
                            If thisFieldInfo.subprefix.Length = 0 Then
                                FillChild(thisField, thisFieldInfo.field_code, massNonCommonChildrenArrayList(thisFieldInfo.prefix_number - 1))
                            Else
                                Select Case thisFieldInfo.subprefix
                                    Case Is = "BM"
                                        Dim thisMother As New BranoBexDB.Divorce.Common.Party
                                        thisMother = BranoBexDB.Divorce.Common.Party.GetParty(thisChild.mRef)
                                        FillParty(thisField, thisFieldInfo.field_code, thisMother)
                                    Case Is = "BF"
                                        Dim thisFather As New BranoBexDB.Divorce.Common.Party
                                        thisFather = BranoBexDB.Divorce.Common.Party.GetParty(thisChild.bfRef)
                                        FillParty(thisField, thisFieldInfo.field_code, thisFather)
                                End Select
                            End If
                            thisChild = Nothing
                        End If
                    ' Minor common children are flagged children with CommonBirth whose numeric
                    ' age rounds below 18.
                    Case "MCC"
                        ' Numbering is among minor common children. With common children aged 19
                        ' and 7, MCC 1 is the 7-year-old.
                        If thisFieldInfo.prefix_number <= massMinorCommonChildrenArrayList.Count Then
                            Dim thisChild As BranoBexDB.Divorce.Common.Child = massMinorCommonChildrenArrayList(thisFieldInfo.prefix_number - 1)
                            If thisFieldInfo.subprefix.Length = 0 Then
                                FillChild(thisField, thisFieldInfo.field_code, massMinorCommonChildrenArrayList(thisFieldInfo.prefix_number - 1))
                            Else
                                Select Case thisFieldInfo.subprefix
                                    Case Is = "BM"
                                        Dim thisMother As New BranoBexDB.Divorce.Common.Party
                                        thisMother = BranoBexDB.Divorce.Common.Party.GetParty(thisChild.mRef)
                                        FillParty(thisField, thisFieldInfo.field_code, thisMother)
                                    Case Is = "BF"
                                        Dim thisFather As New BranoBexDB.Divorce.Common.Party
                                        thisFather = BranoBexDB.Divorce.Common.Party.GetParty(thisChild.bfRef)
                                        FillParty(thisField, thisFieldInfo.field_code, thisFather)
                                End Select
                            End If
                            thisChild = Nothing
                        End If

                    ' Minor non-common children are flagged children without CommonBirth whose
                    ' numeric age rounds below 18.
                    Case "MNC"
                        ' Numbering is among minor non-common children. Non-common children aged 3
                        ' and 25 make MNC 1 the 3-year-old and leave MNC 2 unfilled.
                        If thisFieldInfo.prefix_number <= massMinorNonCommonChildrenArrayList.Count Then
                            Dim thisChild As BranoBexDB.Divorce.Common.Child = massMinorNonCommonChildrenArrayList(thisFieldInfo.prefix_number - 1)
                            If thisFieldInfo.subprefix.Length = 0 Then
                                FillChild(thisField, thisFieldInfo.field_code, massMinorNonCommonChildrenArrayList(thisFieldInfo.prefix_number - 1))
                            Else
                                Select Case thisFieldInfo.subprefix
                                    Case Is = "BM"
                                        Dim thisMother As New BranoBexDB.Divorce.Common.Party
                                        thisMother = BranoBexDB.Divorce.Common.Party.GetParty(thisChild.mRef)
                                        FillParty(thisField, thisFieldInfo.field_code, thisMother)
                                    Case Is = "BF"
                                        Dim thisFather As New BranoBexDB.Divorce.Common.Party
                                        thisFather = BranoBexDB.Divorce.Common.Party.GetParty(thisChild.bfRef)
                                        FillParty(thisField, thisFieldInfo.field_code, thisFather)
                                End Select
                            End If
                            thisChild = Nothing
                        End If
                    ' Adult dependent children have a numeric age rounding to 18 or more and
                    ' AdultDependent set. A child with a non-numeric age never lands here.
                    Case "DCH"
                        ' Numbering is among adult dependents. A flagged adult without
                        ' AdultDependent is skipped, so DCH 1 may be a later child than the first
                        ' adult.
                        If thisFieldInfo.prefix_number <= massAdultDependentChildrenArrayList.Count Then
                            Dim thisChild As BranoBexDB.Divorce.Common.Child = massAdultDependentChildrenArrayList(thisFieldInfo.prefix_number - 1)
                            If thisFieldInfo.subprefix.Length = 0 Then
                                FillChild(thisField, thisFieldInfo.field_code, massAdultDependentChildrenArrayList(thisFieldInfo.prefix_number - 1))
                            Else
                                Select Case thisFieldInfo.subprefix
                                    Case Is = "BM"
                                        Dim thisMother As New BranoBexDB.Divorce.Common.Party
                                        thisMother = BranoBexDB.Divorce.Common.Party.GetParty(thisChild.mRef)
                                        FillParty(thisField, thisFieldInfo.field_code, thisMother)
                                    Case Is = "BF"
                                        Dim thisFather As New BranoBexDB.Divorce.Common.Party
                                        thisFather = BranoBexDB.Divorce.Common.Party.GetParty(thisChild.bfRef)
                                        FillParty(thisField, thisFieldInfo.field_code, thisFather)
                                End Select
                            End If
                            thisChild = Nothing
                        End If

                    ' CASE fields take values from the case itself, from the joined name strings
                    ' or from list counts, and prefix_number is not read. A field_code not listed
                    ' fills nothing.
                    Case "CASE"
                        ' CASE fields with an empty subprefix are picked by field_code alone.
                        If thisFieldInfo.subprefix.Length = 0 Then
                            Select Case thisFieldInfo.field_code
                                Case Is = "CNTY"
                                    ' FillField takes the field's form data name rather than the
                                    ' Field object that FillParty and FillChild receive.
                                    FillField(thisField.FormData.Name, theCase.county)
                                Case Is = "CIRC"
                                    FillField(thisField.FormData.Name, theCase.custom3)
                                Case Is = "DOCK"
                                    FillField(thisField.FormData.Name, theCase.docketNo)
                                Case Is = "DIST"
                                    FillField(thisField.FormData.Name, theCase.division)
                                Case Is = "TOWN"
                                    FillField(thisField.FormData.Name, theCase.custom4)
                                Case Is = "DOM"
                                    ' The case's stored value is passed as is. This method applies
                                    ' no date formatting.
                                    FillField(thisField.FormData.Name, theCase.dateOfMarriage)
                                Case Is = "DOS"
                                    FillField(thisField.FormData.Name, theCase.marriedLastDate)
                                Case Is = "MCIT"
                                    FillField(thisField.FormData.Name, theCase.cityOfMarriage)
                                Case Is = "MSTA"
                                    FillField(thisField.FormData.Name, theCase.stateOfMarriage)
                                Case Is = "MSTF"
                                    FillField(thisField.FormData.Name, theCase.stateOfMarriageFull)
                                Case Is = "MCOU"
                                    FillField(thisField.FormData.Name, theCase.countyOfMarriage)
                                Case Is = "MCTR"
                                    FillField(thisField.FormData.Name, theCase.countryOfMarriage)
                                Case Is = "ALPE"
                                    ' Joined plaintiff names, such as "A, B, C". An empty list
                                    ' fills an empty string.
                                    FillField(thisField.FormData.Name, massPlaintiffsStringBuilder.ToString)
                                Case Is = "ALRE"
                                    ' Joined defendant names, built with the same separator rule
                                    ' as ALPE.
                                    FillField(thisField.FormData.Name, massDefendantsStringBuilder.ToString)
                                Case Is = "ALCL"
                                    ' Joined client names. The string is empty when clientPosition
                                    ' matches no party.
                                    FillField(thisField.FormData.Name, massClientsStringBuilder.ToString)
                                Case Is = "ALOP"
                                    ' Joined opposing party names, including parties whose
                                    ' position is neither Plaintiff nor Defendant.
                                    FillField(thisField.FormData.Name, massOpposingPartiesStringBuilder.ToString)
                                Case Is = "ALCH"
                                    ' Joined names of all flagged children. An empty fullName past
                                    ' the first leaves a bare ", " in the string, as traced where
                                    ' it was built.
                                    FillField(thisField.FormData.Name, massChildrenStringBuilder.ToString)
                                Case Is = "ANCH"
                                    ' Adopted names of all flagged children, joined in the same
                                    ' order as ALCH.
                                    FillField(thisField.FormData.Name, massAdoptedChildrenStringBuilder.ToString)
                                Case Is = "AMCC"
                                    ' Joined names of minor common children, in GetChildren order.
                                    FillField(thisField.FormData.Name, massMinorCommonChildrenStringBuilder.ToString)
                                Case Is = "ANCC"
                                    ' Adopted names of the minor common children, in the same
                                    ' order as AMCC.
                                    FillField(thisField.FormData.Name, massMinorCommonAdoptedChildrenStringBuilder.ToString)
                                Case Is = "AMNC"
                                    ' Joined names of minor non-common children.
                                    FillField(thisField.FormData.Name, massMinorNonCommonChildrenStringBuilder.ToString)
                                Case Is = "ANNC"
                                    ' Adopted names of the minor non-common children, in the same
                                    ' order as AMNC.
                                    FillField(thisField.FormData.Name, massMinorNonCommonAdoptedChildrenStringBuilder.ToString)
                                Case Is = "ADCH"
                                    ' Joined names of adult dependent children. Children with a
                                    ' non-numeric age never appear here.
                                    FillField(thisField.FormData.Name, massAdultDependentChildrenStringBuilder.ToString)
                                Case Is = "ADAC"
                                    ' Adopted names of the adult dependent children, in the same
                                    ' order as ADCH.
                                    FillField(thisField.FormData.Name, massAdultDependentAdoptedChildrenStringBuilder.ToString)
                            End Select
                        Else
                            Select Case thisFieldInfo.subprefix
                                ' LA fields take the last marital address stored on the case.
                                Case Is = "LA"
                                    Select Case thisFieldInfo.field_code
                                        Case Is = "ADR1"
                                            ' The first line of the last marital address held on
                                            ' the case.
                                            FillField(thisField.FormData.Name, theCase.marriedAddress1)
                                        Case Is = "ADR2"
                                            FillField(thisField.FormData.Name, theCase.marriedAddress2)
                                        Case Is = "STAD"
                                            ' Takes the case's own MarriedAddressString property
                                            ' instead of joining the separate address parts here.
                                            FillField(thisField.FormData.Name, theCase.MarriedAddressString)
                                        Case Is = "CITY"
                                            FillField(thisField.FormData.Name, theCase.marriedCity)
                                        Case Is = "STAT"
                                            FillField(thisField.FormData.Name, theCase.marriedState)
                                        Case Is = "STFU"
                                            FillField(thisField.FormData.Name, theCase.marriedStateFull)
                                        Case Is = "CNTY"
                                            FillField(thisField.FormData.Name, theCase.marriedCounty)
                                        Case Is = "ZIP"
                                            FillField(thisField.FormData.Name, theCase.marriedZip)
                                    End Select
                                ' This "CH" is a subprefix under CASE and yields a count. It is
                                ' separate from the CH prefix, which addresses a single child.
                                Case Is = "CH"
                                    ' Only COUN is handled under this subprefix. Any other field
                                    ' code fills nothing.
                                    Select Case thisFieldInfo.field_code
                                        Case Is = "COUN"
                                            ' Counts flagged children only, and gives 0 when none
                                            ' are flagged.
                                            FillField(thisField.FormData.Name, massChildrenArrayList.Count)

                                    End Select
                                Case Is = "MCH"
                                    Select Case thisFieldInfo.field_code
                                        Case Is = "COUN"
                                            ' Counts flagged children whose numeric age rounds
                                            ' below 18. A child with a non-numeric age is not
                                            ' counted.
                                            FillField(thisField.FormData.Name, massMinorChildrenArrayList.Count)
                                    End Select
                                Case Is = "MCC"
                                    Select Case thisFieldInfo.field_code
                                        Case Is = "COUN"
                                            ' Counts minor children with CommonBirth set. Added to
                                            ' the MNC count, it gives the MCH count.
                                            FillField(thisField.FormData.Name, massMinorCommonChildrenArrayList.Count)
                                    End Select
                                Case Is = "MNC"
                                    Select Case thisFieldInfo.field_code
                                        Case Is = "COUN"
                                            ' Counts minor children without CommonBirth. A child
                                            ' with a non-numeric age is in neither this count nor
                                            ' the MCC one.
                                            FillField(thisField.FormData.Name, massMinorNonCommonChildrenArrayList.Count)
                                    End Select
                            End Select

                        End If
                End Select


            End If

        Next

        ' Reports 100 even when documentFields is empty and the loop never ran.
        myBackgroundWorker.ReportProgress(100)

        ' Reached only on a run that was not cancelled, because both cancel checks leave with Exit
        ' Sub before this point.
        debuggingTimer.Stop()

        Dim elapsedTimeSpan As TimeSpan = debuggingTimer.Elapsed

    End Sub

End Module
