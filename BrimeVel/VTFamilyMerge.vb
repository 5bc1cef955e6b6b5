Imports System.Text
Imports System.ComponentModel
Imports BrimeVel.MergeUtils

Partial Module VTFamilyMerge

    ''' <summary>
    ''' Fills the open template for one case while running on a BackgroundWorker. It first sorts the
    ''' case's parties and children into lists. It then runs each list's mail-merge region that the
    ''' template contains, and last it walks every form field and fills it from the list and
    ''' position its name selects. Cancellation is checked once after the mail merge and again
    ''' before each field. When it fires, e.Cancel is set and the method returns with the document
    ''' only partly filled. Progress is reported as 0, then a percentage per field, then 100.
    ''' </summary>
    Friend Sub MergeDocument(ByRef theCase As BranoBexDB.TLCase, ByRef myBackgroundWorker As BackgroundWorker, e As DoWorkEventArgs)
        ' The stopwatch is created here but started only just before the mail-merge regions run.
        ' The time it holds at the end therefore covers the regions and the field loop, not the
        ' database reads and the building of the lists below. A cancelled run leaves the method
        ' before the stopwatch is stopped.
        Dim timeDebug As Stopwatch = New Stopwatch
        ' Progress starts at 0 because the lists are built and merged before any per-field
        ' percentage can be worked out.
        myBackgroundWorker.ReportProgress(0)

        ' Every list below keeps the order the database returns rows in. That order is what a
        ' field's position number refers to, so reordering the source changes which person lands
        ' in which numbered field.
        Dim Plaintiffs As ArrayList = New ArrayList()
        ' Defendants mirrors Plaintiffs. It receives every party whose positionInCase is exactly
        ' "Defendant", in GetParties order. The RE prefix, the ALRE name list and the Defendants
        ' region all read it.
        Dim Defendants As ArrayList = New ArrayList()
        ' ParentPlaintiffs stays empty through the first two passes. It is filled only in the
        ' third pass, which compares parties against the filtered Children list, so it cannot be
        ' built before the child loop has run.
        Dim ParentPlaintiffs As ArrayList = New ArrayList()
        ' Filled in the same third pass as ParentPlaintiffs, from defendants who are the MRef or
        ' BFRef of at least one flagged child. Each such defendant appears once, however many
        ' children it is linked to.
        Dim ParentDefendants As ArrayList = New ArrayList()
        ' Together with ParentPlaintiffs, this list splits Plaintiffs in two: each plaintiff lands
        ' in exactly one of them. For example, plaintiffs A and B, where only A is some flagged
        ' child's MRef, give ParentPlaintiffs = [A] and NonParentPlaintiffs = [B].
        Dim NonParentPlaintiffs As ArrayList = New ArrayList()
        ' The defendant counterpart of NonParentPlaintiffs. With ParentDefendants it holds every
        ' defendant exactly once, and it is the list the NPR prefix numbers into.
        Dim NonParentDefendants As ArrayList = New ArrayList()
        ' A subset of Plaintiffs holding those whose Gender is exactly "1", in their relative
        ' order. MPE position 1 is the first such plaintiff, which need not be Plaintiffs(0).
        Dim MalePlaintiffs As ArrayList = New ArrayList()
        Dim MaleDefendants As ArrayList = New ArrayList()
        ' Plaintiffs whose Gender is exactly "0". MalePlaintiffs and FemalePlaintiffs together
        ' hold fewer parties than Plaintiffs whenever some plaintiff's gender is neither string.
        Dim FemalePlaintiffs As ArrayList = New ArrayList()
        Dim FemaleDefendants As ArrayList = New ArrayList()
        ' Unlike MalePlaintiffs and MaleDefendants, this list ignores side. If a male defendant is
        ' read before a male plaintiff, HU position 1 is the defendant.
        Dim Husbands As ArrayList = New ArrayList()
        Dim Wives As ArrayList = New ArrayList()
        ' Clients and OpposingParties together hold every party exactly once, because the first
        ' pass sends each party to one or the other by a single string comparison.
        Dim Clients As ArrayList = New ArrayList()
        Dim OpposingParties As ArrayList = New ArrayList()
        ' Children holds only flagged children. Every other child list below is a subset of it, so
        ' its count bounds all of theirs, and the CH COUN code reports it.
        Dim Children As ArrayList = New ArrayList()
        ' Holds flagged children whose numeric age rounds below 18. MinorCommonChildren and
        ' MinorNonCommonChildren split it in two with no overlap.
        Dim MinorChildren As ArrayList = New ArrayList()
        Dim MinorCommonChildren As ArrayList = New ArrayList()
        Dim MinorNonCommonChildren As ArrayList = New ArrayList()
        Dim CommonChildren As ArrayList = New ArrayList()
        Dim NonCommonChildren As ArrayList = New ArrayList()
        ' Disjoint from MinorChildren, because a child reaches it only through the branch where
        ' the rounded age is 18 or more. The DCH prefix, the AdultDependentChildren region and the
        ' ADCH/ADAC strings read it.
        Dim AdultDependentChildren As ArrayList = New ArrayList()
        ' This empty list is discarded when the first pass starts. The assignment below points
        ' AllParties at the list returned by GetParties, which both party loops then read.
        Dim AllParties As ArrayList = New ArrayList()

        ' Each builder collects a comma-separated name list for one CASE field code. An empty
        ' group leaves its builder empty, and the matching field is filled with an empty string.
        Dim PlaintiffAddress As StringBuilder = New StringBuilder
        ' Collects the defendants' full names for ALRE, joined by ", " in Defendants order.
        Dim DefendantAddress As StringBuilder = New StringBuilder
        ' Collects the client names for ALCL. It can include parties whose position is neither
        ' Plaintiff nor Defendant, as long as their position equals the client position.
        Dim ClientsAddress As StringBuilder = New StringBuilder
        ' Collects every non-client name for ALOP, including parties with a blank or unrecognised
        ' position.
        Dim OpposingAddress As StringBuilder = New StringBuilder
        Dim ChildrenAddress As StringBuilder = New StringBuilder
        ' Built in the same loop as ChildrenAddress but tested on its own length. The full-name
        ' and adopted-name strings can therefore differ in comma count when some adoptedFullName
        ' values are empty.
        Dim ChildrenAdoptedAddress As StringBuilder = New StringBuilder
        Dim CommonChildrenAddress As StringBuilder = New StringBuilder
        ' Receives the names of every common child regardless of age, filled in the CommonChildren
        ' loop together with its adopted counterpart below.
        Dim CommonChildrenAdoptedAddress As StringBuilder = New StringBuilder
        Dim NonCommonChildrenAddress As StringBuilder = New StringBuilder
        ' The non-common counterpart of CommonChildrenAddress, filled from NonCommonChildren of
        ' any age.
        Dim NonCommonChildrenAdoptedAddress As StringBuilder = New StringBuilder
        ' Feeds AMCC. Its contents match MinorCommonChildren in order and membership, one name per
        ' child.
        Dim MinorCommonChildrenAddress As StringBuilder = New StringBuilder
        Dim MinorCommonChildrenAdoptedAddress As StringBuilder = New StringBuilder
        ' Feeds AMNC. Its contents match MinorNonCommonChildren, one name per child.
        Dim MinorNonCommonChildrenAddress As StringBuilder = New StringBuilder
        Dim MinorNonCommonChildrenAdoptedAddress As StringBuilder = New StringBuilder
        ' Feeds ADCH. It stays empty when no flagged child is both aged 18 or more and flagged
        ' AdultDependent.
        Dim AdultDependentChildrenAddress As StringBuilder = New StringBuilder
        Dim AdultDependentChildrenAdoptedAddress As StringBuilder = New StringBuilder

        ' One pass sorts each party into side, gender and client groups. A party can sit in
        ' several lists at once. For example, a plaintiff with gender "1" is in Plaintiffs,
        ' MalePlaintiffs and Husbands, and also in either Clients or OpposingParties.
        AllParties = BranoBexDB.Divorce.Common.Party.GetParties(theCase.index)
        ' Side, gender and client sorting all happen in this single pass over AllParties. Every
        ' list built here keeps the order of AllParties, and no party is added twice to the same
        ' list.
        For Each thisParty As BranoBexDB.Divorce.Common.Party In AllParties
            ' positionInCase is matched as an exact string. Any other value, including a
            ' difference in case or spacing, puts the party in no side list, but it still reaches
            ' the gender and client lists below.
            Select Case thisParty.positionInCase
                Case "Plaintiff"
                    ' Added before the gender test, so a plaintiff with an unrecognised gender
                    ' still counts for PE, ALPE, the Plaintiffs region and the parent split.
                    Plaintiffs.Add(thisParty)
                    ' Only "1" and "0" are sorted here. Any other gender value keeps the party in
                    ' Plaintiffs but out of both gender lists for that side.
                    If thisParty.Gender = "1" Then
                        ' A male plaintiff's MPE number counts only male plaintiffs. With
                        ' plaintiffs [female F, male M], M is PE2 but MPE1.
                        MalePlaintiffs.Add(thisParty)
                    ElseIf thisParty.Gender = "0" Then
                        FemalePlaintiffs.Add(thisParty)
                    End If
                Case "Defendant"
                    ' Defendants is what the RE prefix reads. The male/female and
                    ' parent/non-parent defendant lists feed MRE, FRE, PRE and NPR.
                    Defendants.Add(thisParty)
                    ' Same gender split as for plaintiffs, applied to defendants.
                    If thisParty.Gender = "1" Then
                        ' As with plaintiffs, MRE numbering counts only defendants with gender
                        ' "1". Defendants [male X, female Y] make X both RE1 and MRE1, and Y RE2
                        ' but FRE1.
                        MaleDefendants.Add(thisParty)
                    ElseIf thisParty.Gender = "0" Then
                        FemaleDefendants.Add(thisParty)
                    End If
            End Select
            ' Husbands and Wives are chosen by gender alone, not by side, so either list can hold
            ' both plaintiffs and defendants. A party with any other gender value is in neither.
            Select Case thisParty.Gender
                Case "1"
                    ' This Select runs for every party, so a party whose positionInCase matched
                    ' neither side still reaches Husbands or Wives when its gender is "1" or "0".
                    Husbands.Add(thisParty)
                Case "0"
                    ' Wives can hold plaintiffs and defendants alike. WI numbering follows
                    ' AllParties order, not side.
                    Wives.Add(thisParty)
            End Select
            ' Every party whose position differs from the case's client position goes to
            ' OpposingParties. That includes parties whose position is neither Plaintiff nor
            ' Defendant.
            If thisParty.positionInCase = theCase.clientPosition Then
                ' The AT fallback later uses this same comparison. A party in Clients is therefore
                ' exactly a party that can receive the case attorney when no counsel is found for
                ' it.
                Clients.Add(thisParty)
            Else
                ' Because Else catches every mismatch, a party with a blank positionInCase still
                ' counts as opposing. It shows up in ALOP and in OP numbering even though it is in
                ' neither Plaintiffs nor Defendants.
                OpposingParties.Add(thisParty)
            End If
        Next
        ' Only children with flagSpecial set enter any list. An unflagged child never appears in a
        ' mail-merge region, a numbered child field, a count or a name list.
        For Each thischild As BranoBexDB.Divorce.Common.Child In BranoBexDB.Divorce.Common.Child.GetChildren(theCase.index)
            If thischild.flagSpecial = True Then
                ' Children receives flagged children in GetChildren order. CH numbers and the
                ' ALCH/ANCH strings follow that order, so CH1 is the first flagged child read,
                ' whatever its age.
                Children.Add(thischild)
                ' The common/non-common split ignores age, so every flagged child is in exactly
                ' one of CommonChildren and NonCommonChildren.
                If thischild.CommonBirth Then
                    CommonChildren.Add(thischild)
                Else
                    NonCommonChildren.Add(thischild)
                End If
                ' A non-numeric or blank age keeps the child in Children and the common/non-common
                ' lists. It leaves the child out of MinorChildren, MinorCommonChildren,
                ' MinorNonCommonChildren and AdultDependentChildren.
                If IsNumeric(thischild.age) Then
                    ' CInt rounds a fractional age to the nearest whole number, with ties going to
                    ' even. So "17.5" becomes 18 and is not a minor, while "17.4" becomes 17 and
                    ' is.
                    If CInt(thischild.age) < 18 Then
                        ' A child added here is also added to exactly one of the two minor
                        ' sub-lists just below. MinorChildren.Count therefore always equals
                        ' MinorCommonChildren.Count plus MinorNonCommonChildren.Count, and the
                        ' MCH, MCC and MNC COUN codes show those three numbers.
                        MinorChildren.Add(thischild)
                        If thischild.CommonBirth Then
                            MinorCommonChildren.Add(thischild)
                        Else
                            MinorNonCommonChildren.Add(thischild)
                        End If
                    Else
                        ' At 18 or over, only children flagged AdultDependent get a list of their
                        ' own. Other adult children appear only in Children and the
                        ' common/non-common lists.
                        If thischild.AdultDependent Then
                            ' Example: a flagged child aged "20" with AdultDependent set goes to
                            ' Children, to one of the common/non-common lists, and here. The same
                            ' child without the flag is reachable through CH, CCH or NCH but never
                            ' through DCH.
                            AdultDependentChildren.Add(thischild)
                        End If
                    End If
                End If
            End If
        Next
        ' This pass must run after the child loop because it reads the filtered Children list. A
        ' party who is a parent only of unflagged children is therefore treated as a non-parent.
        For Each thisParty As BranoBexDB.Divorce.Common.Party In AllParties
            ' Every party is compared with every flagged child. With 3 parties and 4 flagged
            ' children that is at most 12 comparisons, fewer when the early exit below fires.
            For Each thisChild As BranoBexDB.Divorce.Common.Child In Children
                ' A party counts as a parent when its id equals either the child's MRef or the
                ' child's BFRef.
                If thisParty.id = thisChild.MRef Or thisParty.id = thisChild.BFRef Then
                    ' The exact-string side test from the first pass is repeated here. A parent
                    ' whose position is neither "Plaintiff" nor "Defendant" is found as a parent
                    ' but added to no list.
                    If thisParty.positionInCase = "Plaintiff" Then
                        ParentPlaintiffs.Add(thisParty)
                    ElseIf thisParty.positionInCase = "Defendant" Then
                        ParentDefendants.Add(thisParty)
                    End If
                    ' Leaving the inner loop on the first match keeps each party in a parent list
                    ' at most once. A plaintiff who is the MRef of two flagged children is added
                    ' on the first child, and the second child is never checked for that party.
                    Exit For
                End If
            Next
            ' The Contains checks run after every child has been compared for this party, so a
            ' party who parents any listed child never lands in a non-parent list. Parties whose
            ' position is neither Plaintiff nor Defendant go into none of the four parent lists.
            If Not ParentPlaintiffs.Contains(thisParty) And Not ParentDefendants.Contains(thisParty) Then
                ' Reached only when this party went into neither parent list during its own inner
                ' loop. The side test then places it in the matching non-parent list.
                If thisParty.positionInCase = "Plaintiff" Then
                    NonParentPlaintiffs.Add(thisParty)
                ElseIf thisParty.positionInCase = "Defendant" Then
                    NonParentDefendants.Add(thisParty)
                End If
            End If
        Next

        ' Builds the plaintiff names for CASE field ALPE. The separator is written only before the
        ' second and later names, so two plaintiffs give "A, B" with no leading or trailing comma.
        For Each thisPlaintiff As BranoBexDB.Divorce.Common.Party In Plaintiffs
            If PlaintiffAddress.Length > 0 Then
                PlaintiffAddress.Append(", ")
            End If
            ' The separator test reads the builder's length, not a loop index. A first plaintiff
            ' with an empty fullName adds nothing, and the second name then starts the string with
            ' no comma, which is the same behaviour the child lists show.
            PlaintiffAddress.Append(thisPlaintiff.fullName)
        Next

        ' Defendant names for CASE field ALRE, joined the same way.
        For Each thisDefendant As BranoBexDB.Divorce.Common.Party In Defendants
            If DefendantAddress.Length > 0 Then
                DefendantAddress.Append(", ")
            End If
            ' Defendants' names are appended in list order, so ALRE names them in the same order
            ' RE numbers them: RE1's name comes first.
            DefendantAddress.Append(thisDefendant.fullName)
        Next

        ' Client names for CASE field ALCL, in the order the parties were read.
        For Each thisClient As BranoBexDB.Divorce.Common.Party In Clients
            If ClientsAddress.Length > 0 Then
                ClientsAddress.Append(", ")
            End If
            ' Clients are joined in AllParties order. A case with two clients on the plaintiff
            ' side gives ALCL "A, B" in the order GetParties returned them.
            ClientsAddress.Append(thisClient.fullName)
        Next

        ' Opposing-party names for CASE field ALOP.
        For Each thisOpposingParty As BranoBexDB.Divorce.Common.Party In OpposingParties
            If OpposingAddress.Length > 0 Then
                OpposingAddress.Append(", ")
            End If
            ' Empty names behave here as in the other lists. An opposing party with an empty
            ' fullName in a middle place leaves ", , " in ALOP.
            OpposingAddress.Append(thisOpposingParty.fullName)
        Next

        ' Two lists grow in step here: full names for ALCH and adopted full names for ANCH. The
        ' separator test looks at the builder's length, not at the child's position. An empty
        ' adoptedFullName on the first child therefore adds nothing and the next name gets no
        ' leading comma. An empty one between two others leaves "A, , C".
        For Each thisChild As BranoBexDB.Divorce.Common.Child In Children
            If ChildrenAddress.Length > 0 Then
                ChildrenAddress.Append(", ")
            End If
            ' ChildrenAddress takes each flagged child's fullName, so ALCH never names an
            ' unflagged child even when the case has one.
            ChildrenAddress.Append(thisChild.fullName)
            If ChildrenAdoptedAddress.Length > 0 Then
                ChildrenAdoptedAddress.Append(", ")
            End If
            ' The adopted name is appended even when empty. Three children whose adopted names are
            ' "", "B" and "C" give ANCH "B, C", while "A", "" and "C" give "A, , C".
            ChildrenAdoptedAddress.Append(thisChild.adoptedFullName)
        Next

        ' Minor common children feed AMCC (full names) and ANCC (adopted names). The same
        ' empty-name behaviour applies.
        For Each thischild As BranoBexDB.Divorce.Common.Child In MinorCommonChildren
            If MinorCommonChildrenAddress.Length > 0 Then
                MinorCommonChildrenAddress.Append(", ")
            End If
            ' Names are taken from MinorCommonChildren, so AMCC lists the same children, in the
            ' same order, as MCC1, MCC2 and so on.
            MinorCommonChildrenAddress.Append(thischild.fullName)
            If MinorCommonChildrenAdoptedAddress.Length > 0 Then
                MinorCommonChildrenAdoptedAddress.Append(", ")
            End If
            MinorCommonChildrenAdoptedAddress.Append(thischild.adoptedFullName)
        Next

        ' This loop builds the full-name and adopted-name strings for every common child of any
        ' age, not just minors. The two builders grow in step, like the ALCH/ANCH pair above.
        For Each thisChild As BranoBexDB.Divorce.Common.Child In CommonChildren
            If CommonChildrenAddress.Length > 0 Then
                CommonChildrenAddress.Append(", ")
            End If
            CommonChildrenAddress.Append(thisChild.fullName)
            If CommonChildrenAdoptedAddress.Length > 0 Then
                CommonChildrenAdoptedAddress.Append(", ")
            End If
            ' The adopted-name builder follows the same length-based comma rule, so empty
            ' adoptedFullName values shape its commas as described for ANCH.
            CommonChildrenAdoptedAddress.Append(thisChild.adoptedFullName)
        Next

        ' Minor non-common children feed AMNC (full names) and ANNC (adopted names).
        For Each thischild As BranoBexDB.Divorce.Common.Child In MinorNonCommonChildren
            If MinorNonCommonChildrenAddress.Length > 0 Then
                MinorNonCommonChildrenAddress.Append(", ")
            End If
            ' Feeds AMNC in MinorNonCommonChildren order. A case with no minor non-common children
            ' leaves this builder empty.
            MinorNonCommonChildrenAddress.Append(thischild.fullName)
            If MinorNonCommonChildrenAdoptedAddress.Length > 0 Then
                MinorNonCommonChildrenAdoptedAddress.Append(", ")
            End If
            MinorNonCommonChildrenAdoptedAddress.Append(thischild.adoptedFullName)
        Next

        ' Builds both name strings for every non-common child regardless of age. It mirrors the
        ' CommonChildren loop, using the children that CommonBirth left out.
        For Each thischild As BranoBexDB.Divorce.Common.Child In NonCommonChildren
            If NonCommonChildrenAddress.Length > 0 Then
                NonCommonChildrenAddress.Append(", ")
            End If
            NonCommonChildrenAddress.Append(thischild.fullName)
            If NonCommonChildrenAdoptedAddress.Length > 0 Then
                NonCommonChildrenAdoptedAddress.Append(", ")
            End If
            NonCommonChildrenAdoptedAddress.Append(thischild.adoptedFullName)
        Next

        ' Adult dependent children feed ADCH (full names) and ADAC (adopted names).
        For Each thischild As BranoBexDB.Divorce.Common.Child In AdultDependentChildren
            If AdultDependentChildrenAddress.Length > 0 Then
                AdultDependentChildrenAddress.Append(", ")
            End If
            ' Only children placed in AdultDependentChildren reach this string. An adult child
            ' without the AdultDependent flag is not named in ADCH or ADAC.
            AdultDependentChildrenAddress.Append(thischild.fullName)
            If AdultDependentChildrenAdoptedAddress.Length > 0 Then
                AdultDependentChildrenAdoptedAddress.Append(", ")
            End If
            AdultDependentChildrenAdoptedAddress.Append(thischild.adoptedFullName)
        Next

        'do the mail merge
        timeDebug.Start()
        ' Each region is executed only if the template contains it, so a template can use any
        ' subset of these regions. A region that exists is executed even when its list is empty.
        If MergeRangeExists("Plaintiffs") Then
            ' The whole Plaintiffs list is handed to the mail merge together with the region name.
            ' The region therefore receives the Party objects in Plaintiffs order, the same order
            ' PE numbering and ALPE use.
            docObject.MailMerge.Execute(Plaintiffs, "Plaintiffs")
        End If
        If MergeRangeExists("Defendants") Then
            ' Merges Defendants into its region. The region shows exactly the parties RE numbers,
            ' in the same order.
            docObject.MailMerge.Execute(Defendants, "Defendants")
        End If
        If MergeRangeExists("ParentPlaintiffs") Then
            ' ParentPlaintiffs is complete at this point only because the parent pass has already
            ' finished. Moving the merge above that pass would merge an empty list.
            docObject.MailMerge.Execute(ParentPlaintiffs, "ParentPlaintiffs")
        End If
        If MergeRangeExists("ParentDefendants") Then
            ' ParentDefendants depends on the same earlier parent pass, so this region shows only
            ' defendants linked to a flagged child.
            docObject.MailMerge.Execute(ParentDefendants, "ParentDefendants")
        End If
        If MergeRangeExists("NonParentPlaintiffs") Then
            ' NonParentPlaintiffs holds plaintiffs linked to no flagged child. A plaintiff linked
            ' only to an unflagged child still appears here.
            docObject.MailMerge.Execute(NonParentPlaintiffs, "NonParentPlaintiffs")
        End If
        If MergeRangeExists("NonParentDefendants") Then
            docObject.MailMerge.Execute(NonParentDefendants, "NonParentDefendants")
        End If
        If MergeRangeExists("MalePlaintiffs") Then
            ' The MalePlaintiffs region receives only plaintiffs whose gender is exactly "1", the
            ' same set MPE numbers into.
            docObject.MailMerge.Execute(MalePlaintiffs, "MalePlaintiffs")
        End If
        If MergeRangeExists("MaleDefendants") Then
            docObject.MailMerge.Execute(MaleDefendants, "MaleDefendants")
        End If
        If MergeRangeExists("FemalePlaintiffs") Then
            docObject.MailMerge.Execute(FemalePlaintiffs, "FemalePlaintiffs")
        End If
        If MergeRangeExists("FemaleDefendants") Then
            docObject.MailMerge.Execute(FemaleDefendants, "FemaleDefendants")
        End If
        If MergeRangeExists("Husbands") Then
            ' The Husbands region mixes both sides in AllParties order. A template expecting one
            ' husband per side cannot rely on the region's order to tell them apart.
            docObject.MailMerge.Execute(Husbands, "Husbands")
        End If
        If MergeRangeExists("Wives") Then
            docObject.MailMerge.Execute(Wives, "Wives")
        End If
        If MergeRangeExists("Clients") Then
            ' Clients are merged in the order the first pass found them, the same order CL
            ' numbering and ALCL use.
            docObject.MailMerge.Execute(Clients, "Clients")
        End If
        If MergeRangeExists("OpposingParties") Then
            ' OpposingParties includes parties with unrecognised positions, so this region can
            ' show a party absent from both the Plaintiffs and Defendants regions.
            docObject.MailMerge.Execute(OpposingParties, "OpposingParties")
        End If
        ' Child regions get the filtered lists, so they only ever show flagSpecial children.
        If MergeRangeExists("Children") Then
            docObject.MailMerge.Execute(Children, "Children")
        End If
        If MergeRangeExists("MinorChildren") Then
            ' MinorChildren leaves out children with a non-numeric age, so such a child appears in
            ' the Children region but not in this one.
            docObject.MailMerge.Execute(MinorChildren, "MinorChildren")
        End If
        If MergeRangeExists("MinorCommonChildren") Then
            docObject.MailMerge.Execute(MinorCommonChildren, "MinorCommonChildren")
        End If
        If MergeRangeExists("MinorNonCommonChildren") Then
            docObject.MailMerge.Execute(MinorNonCommonChildren, "MinorNonCommonChildren")
        End If
        If MergeRangeExists("CommonChildren") Then
            docObject.MailMerge.Execute(CommonChildren, "CommonChildren")
        End If
        If MergeRangeExists("NonCommonChildren") Then
            docObject.MailMerge.Execute(NonCommonChildren, "NonCommonChildren")
        End If
        If MergeRangeExists("AdultDependentChildren") Then
            ' AdultDependentChildren is merged last. The order of these Execute calls follows the
            ' order written here, not the order the regions sit in the template.
            docObject.MailMerge.Execute(AdultDependentChildren, "AdultDependentChildren")
        End If
        ' Cancellation is tested once after all regions rather than between them, so a cancel
        ' request waits for every region to finish. Returning here leaves the regions merged and
        ' the form fields unfilled.
        If myBackgroundWorker.CancellationPending Then
            ' Setting e.Cancel makes the worker's completion event report the run as cancelled
            ' through RunWorkerCompletedEventArgs.Cancelled, instead of as a normal finish.
            e.Cancel = True
            ' Exit Sub skips both the final 100 report and the stopwatch stop below.
            Exit Sub
        End If

        ' The status text is sent once with 0. The per-field reports below send only a percentage.
        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")
        ' A single Field variable is reused by every pass of the loop below. Each iteration
        ' replaces it with the next entry of documentFields.Values.
        Dim thisField As GemBox.Document.Field
        ' Counter starts at 0 and is incremented before the percentage is computed, so the first
        ' report is already nonzero. With 4 fields the reports are 25, 50, 75 and 100.
        Dim Counter As Integer
        ' Percent holds the latest rounded value. It is overwritten on every iteration and not
        ' reused after the loop.
        Dim Percent As Integer
        ' Each field is filled independently of the others, so the order of documentFields affects
        ' only the progress sequence.
        For Each thisField In documentFields.Values
            ' Tested before each field, so a cancel takes effect within one field. Fields already
            ' filled stay filled.
            If myBackgroundWorker.CancellationPending Then
                ' This is the same cancel signal checked after the merge. Setting e.Cancel here
                ' likewise lets the completion handler see a cancelled run, with the fields before
                ' this one already filled.
                e.Cancel = True
                Exit Sub
            End If
            ' Counter counts fields reached, including fields whose name matches no prefix and
            ' that are therefore left untouched.
            Counter += 1
            ' The percentage counts fields started, not finished. Counter / Count is
            ' floating-point division, so 3 of 8 fields gives 37.5, which CInt rounds to even as
            ' 38. The last field reports 100 before it is filled. When the collection is empty the
            ' loop body never runs, so the division never sees a zero count.
            Percent = CInt(Counter / documentFields.Count * 100)
            ' Every ReportProgress call in this method requires the worker to have
            ' WorkerReportsProgress enabled; otherwise BackgroundWorker throws
            ' InvalidOperationException. Each call raises ProgressChanged with the current
            ' percentage.
            myBackgroundWorker.ReportProgress(Percent)
            ' The field's name is split into the parts used below: prefix picks the list,
            ' prefix_number is the 1-based position in it, subprefix picks a related record, and
            ' field_code picks the value.
            Dim thisFieldInfo As FieldInfo = GetFieldInfo(thisField.FormData.Name)
            ' Inside this With block every leading-dot name (.prefix, .prefix_number, .subprefix,
            ' .field_code) reads thisFieldInfo. Each field's name is parsed once and then reused
            ' by whichever branch is chosen.
            With thisFieldInfo

                ' Field names whose prefix matches none of these cases are left untouched.
                Select Case .prefix
                    ' Prefixes are matched as whole strings, so "PE" does not also catch "PPE" or
                    ' "NPP". Each prefix selects its own list, and the same person can be reached
                    ' under several prefixes with different numbers.
                    Case "PE" 'plaintiff
                        ' prefix_number is 1-based, so 1 reads Plaintiffs(0). The guard only
                        ' bounds it from above: a number larger than the list leaves the field as
                        ' it is, and the number must be at least 1 to index the list.
                        If .prefix_number <= Plaintiffs.Count Then
                            ' The ArrayList element is typed Object and converted to Party on
                            ' assignment. That conversion holds because Plaintiffs only ever
                            ' receives Party objects in the first pass. The AT branch reads
                            ' custom5 and positionInCase from tlparty.
                            Dim tlparty As BranoBexDB.Divorce.Common.Party = Plaintiffs(.prefix_number - 1)
                            ' With no subprefix, FillParty reads the value named by field_code
                            ' from the party itself.
                            If .subprefix.Length = 0 Then
                                ' Indexes the list again rather than passing tlparty, but it gets
                                ' the same element. field_code decides which value of the party
                                ' FillParty writes.
                                FillParty(thisField, .field_code, Plaintiffs(.prefix_number - 1))
                            Else
                                Select Case .subprefix
                                    ' AT fills the field with counsel details for this party. Any
                                    ' other subprefix leaves the field untouched.
                                    Case "AT"
                                        ' This new object is filled only on the in-firm path. On
                                        ' the other path the variable is replaced by whatever
                                        ' GetOpposingCounsel returns, so this instance's own
                                        ' values matter only when custom5 names an in-firm
                                        ' attorney.
                                        Dim tlOpposingCounsel As BranoBexDB.Divorce.Common.OpposingCounsel = New BranoBexDB.Divorce.Common.OpposingCounsel
                                        ' custom5 is used as the party's attorney reference. When
                                        ' it names an attorney in the firm, the counsel record is
                                        ' assembled from that attorney's name, bar number and
                                        ' email plus the firm's address, phone and fax.
                                        If BranoBexDB.Attorney.IsAttorneyInMyFirm(tlparty.custom5) Then
                                            ' GetAttorney is called with the same custom5 value
                                            ' that IsAttorneyInMyFirm just accepted. The two calls
                                            ' must agree on what custom5 identifies for this
                                            ' branch to fill a real attorney.
                                            Dim existingAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(tlparty.custom5)
                                            ' GetFirm runs again for every AT field, so a template
                                            ' with several counsel fields reads the firm record
                                            ' once per field.
                                            Dim firm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm

                                            ' Only name, bar number and email come from the
                                            ' attorney record. Every contact value below comes
                                            ' from the firm record, so two in-firm attorneys on
                                            ' one case get the same address, phone and fax.
                                            tlOpposingCounsel.fullName = existingAttorney.fullName
                                            tlOpposingCounsel.bboNum = existingAttorney.bboNum
                                            tlOpposingCounsel.email = existingAttorney.email
                                            tlOpposingCounsel.address1 = firm.address1
                                            tlOpposingCounsel.address2 = firm.address2
                                            tlOpposingCounsel.city = firm.city
                                            tlOpposingCounsel.state = firm.state
                                            tlOpposingCounsel.stateFull = firm.stateFull
                                            tlOpposingCounsel.zip = firm.zip
                                            tlOpposingCounsel.phone = firm.phone
                                            tlOpposingCounsel.fax = firm.fax
                                            ' id = 1 only marks the assembled record as present
                                            ' for the checks below. It is not read as a database
                                            ' key anywhere in this method.
                                            tlOpposingCounsel.id = 1
                                        Else
                                            ' Otherwise custom5 is looked up as opposing counsel.
                                            ' An id of 0 on the result is treated as "no counsel
                                            ' found".
                                            tlOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(tlparty.custom5)
                                        End If

                                        ' Fallback for a party on the client's side with no
                                        ' counsel found: the case's own attorney (aReference) is
                                        ' used with the firm's details. A party on the other side
                                        ' with no counsel gets no fallback.
                                        If tlOpposingCounsel.id = 0 Then
                                            ' The side test compares strings just as the Clients
                                            ' split did. Example: with clientPosition "Defendant",
                                            ' a plaintiff whose custom5 finds no counsel gets
                                            ' nothing, while a defendant in the same situation
                                            ' gets the case attorney.
                                            If theCase.clientPosition = tlparty.positionInCase Then
                                                ' aReference is looked up only when custom5 yielded
                                                ' neither an in-firm attorney nor opposing counsel
                                                ' with a nonzero id.
                                                Dim existingAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                                Dim firm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm

                                                tlOpposingCounsel.fullName = existingAttorney.fullName
                                                tlOpposingCounsel.bboNum = existingAttorney.bboNum
                                                tlOpposingCounsel.email = existingAttorney.email
                                                tlOpposingCounsel.address1 = firm.address1
                                                tlOpposingCounsel.address2 = firm.address2
                                                tlOpposingCounsel.city = firm.city
                                                tlOpposingCounsel.state = firm.state
                                                tlOpposingCounsel.stateFull = firm.stateFull
                                                tlOpposingCounsel.zip = firm.zip
                                                tlOpposingCounsel.phone = firm.phone
                                                tlOpposingCounsel.fax = firm.fax
                                                ' Setting id to 1 is what lets the check below write
                                                ' the field. Without it the case-attorney record
                                                ' would be built but never used.
                                                tlOpposingCounsel.id = 1
                                            End If
                                        End If

                                        ' Any nonzero id converts to True. With id 0 the field
                                        ' keeps whatever the template held.
                                        If tlOpposingCounsel.id Then
                                            ' Receives either the record assembled above or the
                                            ' looked-up counsel record. field_code chooses which
                                            ' of its values FillOpposingCounsel writes into the
                                            ' field.
                                            FillOpposingCounsel(thisField, .field_code, tlOpposingCounsel)
                                        End If
                                End Select
                            End If
                            ' Clears the local reference before the block ends. The next field
                            ' that reaches this case declares and assigns tlparty afresh.
                            tlparty = Nothing
                        End If
                    Case "PPE" 'plaintiff parent
                        ' PPE numbers count within ParentPlaintiffs, so position 1 here can be a
                        ' different person from position 1 under PE.
                        If .prefix_number <= ParentPlaintiffs.Count Then
                            ' PPE numbers count only parent plaintiffs. With plaintiffs [A, B]
                            ' where only B is linked to a flagged child, PE1 is A but PPE1 is B.
                            Dim tlparty As BranoBexDB.Divorce.Common.Party = ParentPlaintiffs(.prefix_number - 1)
                            If .subprefix.Length = 0 Then
                                ' With no subprefix, the same FillParty path as PE runs. Only the
                                ' list the position indexes differs.
                                FillParty(thisField, .field_code, ParentPlaintiffs(.prefix_number - 1))
                            Else
                                Select Case .subprefix
                                    Case "AT"
                                        Dim tlOpposingCounsel As BranoBexDB.Divorce.Common.OpposingCounsel = New BranoBexDB.Divorce.Common.OpposingCounsel
                                        ' Same counsel resolution as the PE case. The copies are
                                        ' independent, so a change to the rule has to be made in
                                        ' every prefix's block to keep them consistent.
                                        If BranoBexDB.Attorney.IsAttorneyInMyFirm(tlparty.custom5) Then
                                            ' An in-firm attorney referenced by a parent
                                            ' plaintiff's custom5 is filled from that attorney and
                                            ' the firm, exactly as under PE.
                                            Dim existingAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(tlparty.custom5)
                                            Dim firm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm

                                            tlOpposingCounsel.fullName = existingAttorney.fullName
                                            tlOpposingCounsel.bboNum = existingAttorney.bboNum
                                            tlOpposingCounsel.email = existingAttorney.email
                                            tlOpposingCounsel.address1 = firm.address1
                                            tlOpposingCounsel.address2 = firm.address2
                                            tlOpposingCounsel.city = firm.city
                                            tlOpposingCounsel.state = firm.state
                                            tlOpposingCounsel.stateFull = firm.stateFull
                                            tlOpposingCounsel.zip = firm.zip
                                            tlOpposingCounsel.phone = firm.phone
                                            tlOpposingCounsel.fax = firm.fax
                                            tlOpposingCounsel.id = 1
                                        Else
                                            ' For a parent plaintiff whose custom5 names no
                                            ' in-firm attorney, the opposing-counsel lookup
                                            ' decides. A returned id of 0 sends control to the
                                            ' fallback check below.
                                            tlOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(tlparty.custom5)
                                        End If

                                        ' Fallback to the case attorney applies only when this
                                        ' parent plaintiff is on the client's side.
                                        If tlOpposingCounsel.id = 0 Then
                                            ' ParentPlaintiffs holds only plaintiffs, so this test
                                            ' is true exactly when clientPosition is "Plaintiff".
                                            If theCase.clientPosition = tlparty.positionInCase Then
                                                Dim existingAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                                Dim firm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm

                                                tlOpposingCounsel.fullName = existingAttorney.fullName
                                                tlOpposingCounsel.bboNum = existingAttorney.bboNum
                                                tlOpposingCounsel.email = existingAttorney.email
                                                tlOpposingCounsel.address1 = firm.address1
                                                tlOpposingCounsel.address2 = firm.address2
                                                tlOpposingCounsel.city = firm.city
                                                tlOpposingCounsel.state = firm.state
                                                tlOpposingCounsel.stateFull = firm.stateFull
                                                tlOpposingCounsel.zip = firm.zip
                                                tlOpposingCounsel.phone = firm.phone
                                                tlOpposingCounsel.fax = firm.fax
                                                tlOpposingCounsel.id = 1
                                            End If
                                        End If

                                        If tlOpposingCounsel.id Then
                                            ' Written only when the record ended with a nonzero
                                            ' id, whether from the firm, from the lookup or from
                                            ' the case-attorney fallback.
                                            FillOpposingCounsel(thisField, .field_code, tlOpposingCounsel)
                                        End If
                                End Select
                            End If
                            tlparty = Nothing
                        End If
                    Case "NPP" 'non-parent plaintiff
                        ' NPP reads plaintiffs who are not the MRef or BFRef of any flagged child.
                        If .prefix_number <= NonParentPlaintiffs.Count Then
                            ' NPP numbering skips plaintiffs linked to flagged children. With
                            ' plaintiffs [A, B, C] where B is a parent, NPP1 is A and NPP2 is C.
                            Dim tlparty As BranoBexDB.Divorce.Common.Party = NonParentPlaintiffs(.prefix_number - 1)
                            If .subprefix.Length = 0 Then
                                ' Fills from the non-parent plaintiff at this position, using the
                                ' same field-code handling as PE.
                                FillParty(thisField, .field_code, NonParentPlaintiffs(.prefix_number - 1))
                            Else
                                Select Case .subprefix
                                    Case "AT"
                                        Dim tlOpposingCounsel As BranoBexDB.Divorce.Common.OpposingCounsel = New BranoBexDB.Divorce.Common.OpposingCounsel
                                        ' Same attorney-in-firm, opposing-counsel and
                                        ' case-attorney order as the other party prefixes.
                                        If BranoBexDB.Attorney.IsAttorneyInMyFirm(tlparty.custom5) Then
                                            Dim existingAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(tlparty.custom5)
                                            Dim firm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm

                                            tlOpposingCounsel.fullName = existingAttorney.fullName
                                            tlOpposingCounsel.bboNum = existingAttorney.bboNum
                                            tlOpposingCounsel.email = existingAttorney.email
                                            tlOpposingCounsel.address1 = firm.address1
                                            tlOpposingCounsel.address2 = firm.address2
                                            tlOpposingCounsel.city = firm.city
                                            tlOpposingCounsel.state = firm.state
                                            tlOpposingCounsel.stateFull = firm.stateFull
                                            tlOpposingCounsel.zip = firm.zip
                                            tlOpposingCounsel.phone = firm.phone
                                            tlOpposingCounsel.fax = firm.fax
                                            tlOpposingCounsel.id = 1
                                        Else
                                            ' The opposing-counsel lookup for a non-parent
                                            ' plaintiff uses the same custom5 value as every other
                                            ' prefix, so the same person gets the same counsel
                                            ' under PE and NPP.
                                            tlOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(tlparty.custom5)
                                        End If

                                        If tlOpposingCounsel.id = 0 Then
                                            ' As for PPE, every non-parent plaintiff passes this
                                            ' test only when the client position is "Plaintiff".
                                            If theCase.clientPosition = tlparty.positionInCase Then
                                                Dim existingAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                                Dim firm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm

                                                tlOpposingCounsel.fullName = existingAttorney.fullName
                                                tlOpposingCounsel.bboNum = existingAttorney.bboNum
                                                tlOpposingCounsel.email = existingAttorney.email
                                                tlOpposingCounsel.address1 = firm.address1
                                                tlOpposingCounsel.address2 = firm.address2
                                                tlOpposingCounsel.city = firm.city
                                                tlOpposingCounsel.state = firm.state
                                                tlOpposingCounsel.stateFull = firm.stateFull
                                                tlOpposingCounsel.zip = firm.zip
                                                tlOpposingCounsel.phone = firm.phone
                                                tlOpposingCounsel.fax = firm.fax
                                                tlOpposingCounsel.id = 1
                                            End If
                                        End If

                                        If tlOpposingCounsel.id Then
                                            ' Fills counsel for the non-parent plaintiff. A field
                                            ' left unfilled here keeps the template's text.
                                            FillOpposingCounsel(thisField, .field_code, tlOpposingCounsel)
                                        End If
                                End Select
                            End If
                            tlparty = Nothing
                        End If
                    Case "MPE" 'male plaintiff
                        ' MPE reads only plaintiffs whose gender is "1". Plaintiffs with any other
                        ' gender value are never reachable here.
                        If .prefix_number <= MalePlaintiffs.Count Then
                            ' MalePlaintiffs holds only plaintiffs with gender "1", so an MPE
                            ' field's position never reaches a plaintiff of another gender.
                            Dim tlparty As BranoBexDB.Divorce.Common.Party = MalePlaintiffs(.prefix_number - 1)
                            If .subprefix.Length = 0 Then
                                ' Fills from the male plaintiff at this position. A position
                                ' beyond MalePlaintiffs.Count skips the field even if Plaintiffs
                                ' is longer.
                                FillParty(thisField, .field_code, MalePlaintiffs(.prefix_number - 1))
                            Else
                                Select Case .subprefix
                                    Case "AT"
                                        Dim tlOpposingCounsel As BranoBexDB.Divorce.Common.OpposingCounsel = New BranoBexDB.Divorce.Common.OpposingCounsel
                                        ' Counsel resolution identical to the PE case.
                                        If BranoBexDB.Attorney.IsAttorneyInMyFirm(tlparty.custom5) Then
                                            Dim existingAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(tlparty.custom5)
                                            Dim firm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm

                                            tlOpposingCounsel.fullName = existingAttorney.fullName
                                            tlOpposingCounsel.bboNum = existingAttorney.bboNum
                                            tlOpposingCounsel.email = existingAttorney.email
                                            tlOpposingCounsel.address1 = firm.address1
                                            tlOpposingCounsel.address2 = firm.address2
                                            tlOpposingCounsel.city = firm.city
                                            tlOpposingCounsel.state = firm.state
                                            tlOpposingCounsel.stateFull = firm.stateFull
                                            tlOpposingCounsel.zip = firm.zip
                                            tlOpposingCounsel.phone = firm.phone
                                            tlOpposingCounsel.fax = firm.fax
                                            tlOpposingCounsel.id = 1
                                        Else
                                            ' Opposing-counsel lookup for the male plaintiff,
                                            ' keyed by that party's own custom5.
                                            tlOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(tlparty.custom5)
                                        End If

                                        If tlOpposingCounsel.id = 0 Then
                                            ' True for every male plaintiff when the client
                                            ' position is "Plaintiff", and for none otherwise.
                                            If theCase.clientPosition = tlparty.positionInCase Then
                                                Dim existingAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                                Dim firm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm

                                                tlOpposingCounsel.fullName = existingAttorney.fullName
                                                tlOpposingCounsel.bboNum = existingAttorney.bboNum
                                                tlOpposingCounsel.email = existingAttorney.email
                                                tlOpposingCounsel.address1 = firm.address1
                                                tlOpposingCounsel.address2 = firm.address2
                                                tlOpposingCounsel.city = firm.city
                                                tlOpposingCounsel.state = firm.state
                                                tlOpposingCounsel.stateFull = firm.stateFull
                                                tlOpposingCounsel.zip = firm.zip
                                                tlOpposingCounsel.phone = firm.phone
                                                tlOpposingCounsel.fax = firm.fax
                                                tlOpposingCounsel.id = 1
                                            End If
                                        End If

                                        If tlOpposingCounsel.id Then
                                            FillOpposingCounsel(thisField, .field_code, tlOpposingCounsel)
                                        End If
                                End Select
                            End If
                            tlparty = Nothing
                        End If
                    Case "FPE" 'female plaintiff
                        ' FPE reads only plaintiffs whose gender is "0".
                        If .prefix_number <= FemalePlaintiffs.Count Then
                            ' FemalePlaintiffs holds plaintiffs with gender "0". With plaintiffs
                            ' [male, female, female], FPE2 is the third plaintiff.
                            Dim tlparty As BranoBexDB.Divorce.Common.Party = FemalePlaintiffs(.prefix_number - 1)
                            If .subprefix.Length = 0 Then
                                ' Fills from the female plaintiff at this position, with the same
                                ' field-code handling as PE.
                                FillParty(thisField, .field_code, FemalePlaintiffs(.prefix_number - 1))
                            Else
                                Select Case .subprefix
                                    Case "AT"
                                        Dim tlOpposingCounsel As BranoBexDB.Divorce.Common.OpposingCounsel = New BranoBexDB.Divorce.Common.OpposingCounsel
                                        ' Counsel resolution identical to the PE case.
                                        If BranoBexDB.Attorney.IsAttorneyInMyFirm(tlparty.custom5) Then
                                            Dim existingAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(tlparty.custom5)
                                            Dim firm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm

                                            tlOpposingCounsel.fullName = existingAttorney.fullName
                                            tlOpposingCounsel.bboNum = existingAttorney.bboNum
                                            tlOpposingCounsel.email = existingAttorney.email
                                            tlOpposingCounsel.address1 = firm.address1
                                            tlOpposingCounsel.address2 = firm.address2
                                            tlOpposingCounsel.city = firm.city
                                            tlOpposingCounsel.state = firm.state
                                            tlOpposingCounsel.stateFull = firm.stateFull
                                            tlOpposingCounsel.zip = firm.zip
                                            tlOpposingCounsel.phone = firm.phone
                                            tlOpposingCounsel.fax = firm.fax
                                            tlOpposingCounsel.id = 1
                                        Else
                                            ' Opposing-counsel lookup for the female plaintiff,
                                            ' keyed by her custom5.
                                            tlOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(tlparty.custom5)
                                        End If

                                        If tlOpposingCounsel.id = 0 Then
                                            ' True for every female plaintiff when the client
                                            ' position is "Plaintiff".
                                            If theCase.clientPosition = tlparty.positionInCase Then
                                                Dim existingAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                                Dim firm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm

                                                tlOpposingCounsel.fullName = existingAttorney.fullName
                                                tlOpposingCounsel.bboNum = existingAttorney.bboNum
                                                tlOpposingCounsel.email = existingAttorney.email
                                                tlOpposingCounsel.address1 = firm.address1
                                                tlOpposingCounsel.address2 = firm.address2
                                                tlOpposingCounsel.city = firm.city
                                                tlOpposingCounsel.state = firm.state
                                                tlOpposingCounsel.stateFull = firm.stateFull
                                                tlOpposingCounsel.zip = firm.zip
                                                tlOpposingCounsel.phone = firm.phone
                                                tlOpposingCounsel.fax = firm.fax
                                                tlOpposingCounsel.id = 1
                                            End If
                                        End If

                                        If tlOpposingCounsel.id Then
                                            FillOpposingCounsel(thisField, .field_code, tlOpposingCounsel)
                                        End If
                                End Select
                            End If
                            tlparty = Nothing
                        End If
                    Case "RE" 'respondent
                        ' RE indexes Defendants. The list name and the prefix differ, but they
                        ' refer to the same side of the case.
                        If .prefix_number <= Defendants.Count Then
                            ' RE numbering follows Defendants order. RE1 is the first party whose
                            ' positionInCase was exactly "Defendant".
                            Dim tlparty As BranoBexDB.Divorce.Common.Party = Defendants(.prefix_number - 1)

                            If .subprefix.Length = 0 Then
                                ' Fills from the defendant at this position, with the same
                                ' FillParty handling as PE.
                                FillParty(thisField, .field_code, Defendants(.prefix_number - 1))
                            Else
                                Select Case .subprefix
                                    Case "AT"
                                        Dim tlOpposingCounsel As BranoBexDB.Divorce.Common.OpposingCounsel = New BranoBexDB.Divorce.Common.OpposingCounsel
                                        ' Counsel resolution identical to the PE case. For a
                                        ' defendant, the case-attorney fallback applies only when
                                        ' the client position is Defendant.
                                        If BranoBexDB.Attorney.IsAttorneyInMyFirm(tlparty.custom5) Then
                                            Dim existingAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(tlparty.custom5)
                                            Dim firm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm

                                            tlOpposingCounsel.fullName = existingAttorney.fullName
                                            tlOpposingCounsel.bboNum = existingAttorney.bboNum
                                            tlOpposingCounsel.email = existingAttorney.email
                                            tlOpposingCounsel.address1 = firm.address1
                                            tlOpposingCounsel.address2 = firm.address2
                                            tlOpposingCounsel.city = firm.city
                                            tlOpposingCounsel.state = firm.state
                                            tlOpposingCounsel.stateFull = firm.stateFull
                                            tlOpposingCounsel.zip = firm.zip
                                            tlOpposingCounsel.phone = firm.phone
                                            tlOpposingCounsel.fax = firm.fax
                                            tlOpposingCounsel.id = 1
                                        Else
                                            ' For a defendant whose custom5 names no in-firm
                                            ' attorney, this lookup supplies the counsel record,
                                            ' and an id of 0 falls through to the fallback check.
                                            tlOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(tlparty.custom5)
                                        End If

                                        If tlOpposingCounsel.id = 0 Then
                                            If theCase.clientPosition = tlparty.positionInCase Then
                                                Dim existingAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                                Dim firm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm

                                                tlOpposingCounsel.fullName = existingAttorney.fullName
                                                tlOpposingCounsel.bboNum = existingAttorney.bboNum
                                                tlOpposingCounsel.email = existingAttorney.email
                                                tlOpposingCounsel.address1 = firm.address1
                                                tlOpposingCounsel.address2 = firm.address2
                                                tlOpposingCounsel.city = firm.city
                                                tlOpposingCounsel.state = firm.state
                                                tlOpposingCounsel.stateFull = firm.stateFull
                                                tlOpposingCounsel.zip = firm.zip
                                                tlOpposingCounsel.phone = firm.phone
                                                tlOpposingCounsel.fax = firm.fax
                                                tlOpposingCounsel.id = 1
                                            End If
                                        End If

                                        ' A defendant on the non-client side with no counsel found
                                        ' reaches this test with id 0, so the field stays as the
                                        ' template held it.
                                        If tlOpposingCounsel.id Then
                                            FillOpposingCounsel(thisField, .field_code, tlOpposingCounsel)
                                        End If
                                End Select
                            End If
                            tlparty = Nothing
                        End If
                    Case "PRE" 'respondent parent
                        ' PRE reads defendants who are the MRef or BFRef of at least one flagged
                        ' child.
                        If .prefix_number <= ParentDefendants.Count Then
                            ' PRE counts only parent defendants. With defendants [X, Y] where only
                            ' Y is a child's BFRef, RE1 is X but PRE1 is Y.
                            Dim tlparty As BranoBexDB.Divorce.Common.Party = ParentDefendants(.prefix_number - 1)

                            If .subprefix.Length = 0 Then
                                ' Fills from the parent defendant at this position, using the same
                                ' FillParty handling as RE.
                                FillParty(thisField, .field_code, ParentDefendants(.prefix_number - 1))
                            Else
                                Select Case .subprefix
                                    Case "AT"
                                        Dim tlOpposingCounsel As BranoBexDB.Divorce.Common.OpposingCounsel = New BranoBexDB.Divorce.Common.OpposingCounsel
                                        ' Counsel resolution identical to the PE case.
                                        If BranoBexDB.Attorney.IsAttorneyInMyFirm(tlparty.custom5) Then
                                            Dim existingAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(tlparty.custom5)
                                            Dim firm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm

                                            tlOpposingCounsel.fullName = existingAttorney.fullName
                                            tlOpposingCounsel.bboNum = existingAttorney.bboNum
                                            tlOpposingCounsel.email = existingAttorney.email
                                            tlOpposingCounsel.address1 = firm.address1
                                            tlOpposingCounsel.address2 = firm.address2
                                            tlOpposingCounsel.city = firm.city
                                            tlOpposingCounsel.state = firm.state
                                            tlOpposingCounsel.stateFull = firm.stateFull
                                            tlOpposingCounsel.zip = firm.zip
                                            tlOpposingCounsel.phone = firm.phone
                                            tlOpposingCounsel.fax = firm.fax
                                            tlOpposingCounsel.id = 1
                                        Else
                                            ' Opposing-counsel lookup for the parent defendant,
                                            ' keyed by that party's custom5.
                                            tlOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(tlparty.custom5)
                                        End If

                                        If tlOpposingCounsel.id = 0 Then
                                            ' ParentDefendants holds only defendants, so this test
                                            ' is true exactly when clientPosition is "Defendant".
                                            If theCase.clientPosition = tlparty.positionInCase Then
                                                Dim existingAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                                Dim firm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm

                                                tlOpposingCounsel.fullName = existingAttorney.fullName
                                                tlOpposingCounsel.bboNum = existingAttorney.bboNum
                                                tlOpposingCounsel.email = existingAttorney.email
                                                tlOpposingCounsel.address1 = firm.address1
                                                tlOpposingCounsel.address2 = firm.address2
                                                tlOpposingCounsel.city = firm.city
                                                tlOpposingCounsel.state = firm.state
                                                tlOpposingCounsel.stateFull = firm.stateFull
                                                tlOpposingCounsel.zip = firm.zip
                                                tlOpposingCounsel.phone = firm.phone
                                                tlOpposingCounsel.fax = firm.fax
                                                tlOpposingCounsel.id = 1
                                            End If
                                        End If

                                        If tlOpposingCounsel.id Then
                                            FillOpposingCounsel(thisField, .field_code, tlOpposingCounsel)
                                        End If
                                End Select
                            End If
                            tlparty = Nothing
                        End If
                    Case "NPR" 'non-parent respondent
                        ' NPR reads defendants who parent no flagged child.
                        If .prefix_number <= NonParentDefendants.Count Then
                            ' NPR numbering skips defendants linked to flagged children, so NPR1
                            ' is the first defendant not referenced by any flagged child's MRef or
                            ' BFRef.
                            Dim tlparty As BranoBexDB.Divorce.Common.Party = NonParentDefendants(.prefix_number - 1)

                            If .subprefix.Length = 0 Then
                                ' Fills from the non-parent defendant at this position.
                                FillParty(thisField, .field_code, NonParentDefendants(.prefix_number - 1))
                            Else
                                Select Case .subprefix
                                    Case "AT"
                                        Dim tlOpposingCounsel As BranoBexDB.Divorce.Common.OpposingCounsel = New BranoBexDB.Divorce.Common.OpposingCounsel
                                        ' Counsel resolution identical to the PE case.
                                        If BranoBexDB.Attorney.IsAttorneyInMyFirm(tlparty.custom5) Then
                                            Dim existingAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(tlparty.custom5)
                                            Dim firm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm

                                            tlOpposingCounsel.fullName = existingAttorney.fullName
                                            tlOpposingCounsel.bboNum = existingAttorney.bboNum
                                            tlOpposingCounsel.email = existingAttorney.email
                                            tlOpposingCounsel.address1 = firm.address1
                                            tlOpposingCounsel.address2 = firm.address2
                                            tlOpposingCounsel.city = firm.city
                                            tlOpposingCounsel.state = firm.state
                                            tlOpposingCounsel.stateFull = firm.stateFull
                                            tlOpposingCounsel.zip = firm.zip
                                            tlOpposingCounsel.phone = firm.phone
                                            tlOpposingCounsel.fax = firm.fax
                                            tlOpposingCounsel.id = 1
                                        Else
                                            ' Opposing-counsel lookup for the non-parent
                                            ' defendant, keyed by custom5.
                                            tlOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(tlparty.custom5)
                                        End If

                                        If tlOpposingCounsel.id = 0 Then
                                            ' True for every non-parent defendant when the client
                                            ' position is "Defendant", and for none otherwise.
                                            If theCase.clientPosition = tlparty.positionInCase Then
                                                Dim existingAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                                Dim firm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm

                                                tlOpposingCounsel.fullName = existingAttorney.fullName
                                                tlOpposingCounsel.bboNum = existingAttorney.bboNum
                                                tlOpposingCounsel.email = existingAttorney.email
                                                tlOpposingCounsel.address1 = firm.address1
                                                tlOpposingCounsel.address2 = firm.address2
                                                tlOpposingCounsel.city = firm.city
                                                tlOpposingCounsel.state = firm.state
                                                tlOpposingCounsel.stateFull = firm.stateFull
                                                tlOpposingCounsel.zip = firm.zip
                                                tlOpposingCounsel.phone = firm.phone
                                                tlOpposingCounsel.fax = firm.fax
                                                tlOpposingCounsel.id = 1
                                            End If
                                        End If

                                        If tlOpposingCounsel.id Then
                                            FillOpposingCounsel(thisField, .field_code, tlOpposingCounsel)
                                        End If
                                End Select
                            End If
                            tlparty = Nothing
                        End If
                    Case "MRE" 'male respondent
                        ' MRE reads only defendants whose gender is "1".
                        If .prefix_number <= MaleDefendants.Count Then
                            ' MaleDefendants holds defendants with gender "1". A defendant with
                            ' any other gender value is never reached through MRE.
                            Dim tlparty As BranoBexDB.Divorce.Common.Party = MaleDefendants(.prefix_number - 1)
                            If .subprefix.Length = 0 Then
                                ' Fills from the male defendant at this position.
                                FillParty(thisField, .field_code, MaleDefendants(.prefix_number - 1))
                            Else
                                Select Case .subprefix
                                    Case "AT"
                                        Dim tlOpposingCounsel As BranoBexDB.Divorce.Common.OpposingCounsel = New BranoBexDB.Divorce.Common.OpposingCounsel
                                        ' Counsel resolution identical to the PE case.
                                        If BranoBexDB.Attorney.IsAttorneyInMyFirm(tlparty.custom5) Then
                                            Dim existingAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(tlparty.custom5)
                                            Dim firm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm

                                            tlOpposingCounsel.fullName = existingAttorney.fullName
                                            tlOpposingCounsel.bboNum = existingAttorney.bboNum
                                            tlOpposingCounsel.email = existingAttorney.email
                                            tlOpposingCounsel.address1 = firm.address1
                                            tlOpposingCounsel.address2 = firm.address2
                                            tlOpposingCounsel.city = firm.city
                                            tlOpposingCounsel.state = firm.state
                                            tlOpposingCounsel.stateFull = firm.stateFull
                                            tlOpposingCounsel.zip = firm.zip
                                            tlOpposingCounsel.phone = firm.phone
                                            tlOpposingCounsel.fax = firm.fax
                                            tlOpposingCounsel.id = 1
                                        Else
                                            ' Opposing-counsel lookup for the male defendant,
                                            ' keyed by custom5.
                                            tlOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(tlparty.custom5)
                                        End If

                                        If tlOpposingCounsel.id = 0 Then
                                            ' True for every male defendant when the client
                                            ' position is "Defendant".
                                            If theCase.clientPosition = tlparty.positionInCase Then
                                                Dim existingAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                                Dim firm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm

                                                tlOpposingCounsel.fullName = existingAttorney.fullName
                                                tlOpposingCounsel.bboNum = existingAttorney.bboNum
                                                tlOpposingCounsel.email = existingAttorney.email
                                                tlOpposingCounsel.address1 = firm.address1
                                                tlOpposingCounsel.address2 = firm.address2
                                                tlOpposingCounsel.city = firm.city
                                                tlOpposingCounsel.state = firm.state
                                                tlOpposingCounsel.stateFull = firm.stateFull
                                                tlOpposingCounsel.zip = firm.zip
                                                tlOpposingCounsel.phone = firm.phone
                                                tlOpposingCounsel.fax = firm.fax
                                                tlOpposingCounsel.id = 1
                                            End If
                                        End If

                                        If tlOpposingCounsel.id Then
                                            FillOpposingCounsel(thisField, .field_code, tlOpposingCounsel)
                                        End If
                                End Select
                            End If
                            tlparty = Nothing
                        End If
                    Case "FRE" 'female respondent
                        ' FRE reads only defendants whose gender is "0".
                        If .prefix_number <= FemaleDefendants.Count Then
                            ' FemaleDefendants holds defendants with gender "0", in Defendants
                            ' order.
                            Dim tlparty As BranoBexDB.Divorce.Common.Party = FemaleDefendants(.prefix_number - 1)
                            If .subprefix.Length = 0 Then
                                ' Fills from the female defendant at this position.
                                FillParty(thisField, .field_code, FemaleDefendants(.prefix_number - 1))
                            Else
                                Select Case .subprefix
                                    Case "AT"
                                        Dim tlOpposingCounsel As BranoBexDB.Divorce.Common.OpposingCounsel = New BranoBexDB.Divorce.Common.OpposingCounsel
                                        ' Counsel resolution identical to the PE case.
                                        If BranoBexDB.Attorney.IsAttorneyInMyFirm(tlparty.custom5) Then
                                            Dim existingAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(tlparty.custom5)
                                            Dim firm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm

                                            tlOpposingCounsel.fullName = existingAttorney.fullName
                                            tlOpposingCounsel.bboNum = existingAttorney.bboNum
                                            tlOpposingCounsel.email = existingAttorney.email
                                            tlOpposingCounsel.address1 = firm.address1
                                            tlOpposingCounsel.address2 = firm.address2
                                            tlOpposingCounsel.city = firm.city
                                            tlOpposingCounsel.state = firm.state
                                            tlOpposingCounsel.stateFull = firm.stateFull
                                            tlOpposingCounsel.zip = firm.zip
                                            tlOpposingCounsel.phone = firm.phone
                                            tlOpposingCounsel.fax = firm.fax
                                            tlOpposingCounsel.id = 1
                                        Else
                                            ' Opposing-counsel lookup for the female defendant,
                                            ' keyed by custom5.
                                            tlOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(tlparty.custom5)
                                        End If

                                        If tlOpposingCounsel.id = 0 Then
                                            ' True for every female defendant when the client
                                            ' position is "Defendant".
                                            If theCase.clientPosition = tlparty.positionInCase Then
                                                Dim existingAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                                Dim firm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm

                                                tlOpposingCounsel.fullName = existingAttorney.fullName
                                                tlOpposingCounsel.bboNum = existingAttorney.bboNum
                                                tlOpposingCounsel.email = existingAttorney.email
                                                tlOpposingCounsel.address1 = firm.address1
                                                tlOpposingCounsel.address2 = firm.address2
                                                tlOpposingCounsel.city = firm.city
                                                tlOpposingCounsel.state = firm.state
                                                tlOpposingCounsel.stateFull = firm.stateFull
                                                tlOpposingCounsel.zip = firm.zip
                                                tlOpposingCounsel.phone = firm.phone
                                                tlOpposingCounsel.fax = firm.fax
                                                tlOpposingCounsel.id = 1
                                            End If
                                        End If

                                        If tlOpposingCounsel.id Then
                                            FillOpposingCounsel(thisField, .field_code, tlOpposingCounsel)
                                        End If
                                End Select
                            End If
                            tlparty = Nothing
                        End If
                    Case "HU" 'husband
                        ' HU indexes Husbands, which mixes both sides. Its numbering follows
                        ' database order, not position in the case.
                        If .prefix_number <= Husbands.Count Then
                            ' The husband at this position can be a plaintiff, a defendant, or a
                            ' party with neither position. The FillParty and counsel handling
                            ' below make no distinction between them.
                            Dim tlparty As BranoBexDB.Divorce.Common.Party = Husbands(.prefix_number - 1)

                            If .subprefix.Length = 0 Then
                                ' Fills from the husband at this position, with the same FillParty
                                ' handling as PE.
                                FillParty(thisField, .field_code, Husbands(.prefix_number - 1))
                            Else
                                Select Case .subprefix
                                    Case "AT"
                                        Dim tlOpposingCounsel As BranoBexDB.Divorce.Common.OpposingCounsel = New BranoBexDB.Divorce.Common.OpposingCounsel
                                        ' Counsel resolution identical to the PE case. Whether the
                                        ' case-attorney fallback applies depends on this husband's
                                        ' side.
                                        If BranoBexDB.Attorney.IsAttorneyInMyFirm(tlparty.custom5) Then
                                            Dim existingAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(tlparty.custom5)
                                            Dim firm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm

                                            tlOpposingCounsel.fullName = existingAttorney.fullName
                                            tlOpposingCounsel.bboNum = existingAttorney.bboNum
                                            tlOpposingCounsel.email = existingAttorney.email
                                            tlOpposingCounsel.address1 = firm.address1
                                            tlOpposingCounsel.address2 = firm.address2
                                            tlOpposingCounsel.city = firm.city
                                            tlOpposingCounsel.state = firm.state
                                            tlOpposingCounsel.stateFull = firm.stateFull
                                            tlOpposingCounsel.zip = firm.zip
                                            tlOpposingCounsel.phone = firm.phone
                                            tlOpposingCounsel.fax = firm.fax
                                            tlOpposingCounsel.id = 1
                                        Else
                                            ' Opposing-counsel lookup for this husband, keyed by
                                            ' his custom5.
                                            tlOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(tlparty.custom5)
                                        End If

                                        If tlOpposingCounsel.id = 0 Then
                                            ' Example: with clientPosition "Plaintiff" and
                                            ' Husbands = [defendant D, plaintiff P], both without
                                            ' counsel, an HU1 AT field keeps the template's text
                                            ' while an HU2 AT field gets the case attorney.
                                            If theCase.clientPosition = tlparty.positionInCase Then
                                                Dim existingAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                                Dim firm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm

                                                tlOpposingCounsel.fullName = existingAttorney.fullName
                                                tlOpposingCounsel.bboNum = existingAttorney.bboNum
                                                tlOpposingCounsel.email = existingAttorney.email
                                                tlOpposingCounsel.address1 = firm.address1
                                                tlOpposingCounsel.address2 = firm.address2
                                                tlOpposingCounsel.city = firm.city
                                                tlOpposingCounsel.state = firm.state
                                                tlOpposingCounsel.stateFull = firm.stateFull
                                                tlOpposingCounsel.zip = firm.zip
                                                tlOpposingCounsel.phone = firm.phone
                                                tlOpposingCounsel.fax = firm.fax
                                                tlOpposingCounsel.id = 1
                                            End If
                                        End If

                                        If tlOpposingCounsel.id Then
                                            FillOpposingCounsel(thisField, .field_code, tlOpposingCounsel)
                                        End If
                                End Select
                            End If
                            tlparty = Nothing
                        End If
                    Case "WI" 'wife
                        ' WI indexes Wives, which also mixes both sides.
                        If .prefix_number <= Wives.Count Then
                            ' As with HU, the wife at this position can come from either side, in
                            ' AllParties order.
                            Dim tlparty As BranoBexDB.Divorce.Common.Party = Wives(.prefix_number - 1)

                            If .subprefix.Length = 0 Then
                                ' Fills from the wife at this position.
                                FillParty(thisField, .field_code, Wives(.prefix_number - 1))
                            Else
                                Select Case .subprefix
                                    Case "AT"
                                        Dim tlOpposingCounsel As BranoBexDB.Divorce.Common.OpposingCounsel = New BranoBexDB.Divorce.Common.OpposingCounsel
                                        ' Counsel resolution identical to the PE case.
                                        If BranoBexDB.Attorney.IsAttorneyInMyFirm(tlparty.custom5) Then
                                            Dim existingAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(tlparty.custom5)
                                            Dim firm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm

                                            tlOpposingCounsel.fullName = existingAttorney.fullName
                                            tlOpposingCounsel.bboNum = existingAttorney.bboNum
                                            tlOpposingCounsel.email = existingAttorney.email
                                            tlOpposingCounsel.address1 = firm.address1
                                            tlOpposingCounsel.address2 = firm.address2
                                            tlOpposingCounsel.city = firm.city
                                            tlOpposingCounsel.state = firm.state
                                            tlOpposingCounsel.stateFull = firm.stateFull
                                            tlOpposingCounsel.zip = firm.zip
                                            tlOpposingCounsel.phone = firm.phone
                                            tlOpposingCounsel.fax = firm.fax
                                            tlOpposingCounsel.id = 1
                                        Else
                                            ' Opposing-counsel lookup for this wife, keyed by her
                                            ' custom5.
                                            tlOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(tlparty.custom5)
                                        End If

                                        If tlOpposingCounsel.id = 0 Then
                                            ' The fallback result depends on this wife's own
                                            ' position, so two WI positions in one case can
                                            ' differ.
                                            If theCase.clientPosition = tlparty.positionInCase Then
                                                Dim existingAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                                Dim firm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm

                                                tlOpposingCounsel.fullName = existingAttorney.fullName
                                                tlOpposingCounsel.bboNum = existingAttorney.bboNum
                                                tlOpposingCounsel.email = existingAttorney.email
                                                tlOpposingCounsel.address1 = firm.address1
                                                tlOpposingCounsel.address2 = firm.address2
                                                tlOpposingCounsel.city = firm.city
                                                tlOpposingCounsel.state = firm.state
                                                tlOpposingCounsel.stateFull = firm.stateFull
                                                tlOpposingCounsel.zip = firm.zip
                                                tlOpposingCounsel.phone = firm.phone
                                                tlOpposingCounsel.fax = firm.fax
                                                tlOpposingCounsel.id = 1
                                            End If
                                        End If

                                        If tlOpposingCounsel.id Then
                                            FillOpposingCounsel(thisField, .field_code, tlOpposingCounsel)
                                        End If
                                End Select
                            End If
                            tlparty = Nothing
                        End If
                    Case "CL" 'client
                        ' CL indexes Clients, whose position always equals the client position.
                        If .prefix_number <= Clients.Count Then
                            ' Clients holds only parties whose position matched clientPosition, so
                            ' CL numbering can span plaintiffs or defendants, depending on the
                            ' case.
                            Dim tlparty As BranoBexDB.Divorce.Common.Party = Clients(.prefix_number - 1)

                            If .subprefix.Length = 0 Then
                                ' Fills from the client at this position.
                                FillParty(thisField, .field_code, Clients(.prefix_number - 1))
                            Else
                                Select Case .subprefix
                                    Case "AT"
                                        Dim tlOpposingCounsel As BranoBexDB.Divorce.Common.OpposingCounsel = New BranoBexDB.Divorce.Common.OpposingCounsel
                                        ' Because every client is on the client's side, the
                                        ' case-attorney fallback below always applies when custom5
                                        ' yields no counsel.
                                        If BranoBexDB.Attorney.IsAttorneyInMyFirm(tlparty.custom5) Then
                                            Dim existingAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(tlparty.custom5)
                                            Dim firm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm

                                            tlOpposingCounsel.fullName = existingAttorney.fullName
                                            tlOpposingCounsel.bboNum = existingAttorney.bboNum
                                            tlOpposingCounsel.email = existingAttorney.email
                                            tlOpposingCounsel.address1 = firm.address1
                                            tlOpposingCounsel.address2 = firm.address2
                                            tlOpposingCounsel.city = firm.city
                                            tlOpposingCounsel.state = firm.state
                                            tlOpposingCounsel.stateFull = firm.stateFull
                                            tlOpposingCounsel.zip = firm.zip
                                            tlOpposingCounsel.phone = firm.phone
                                            tlOpposingCounsel.fax = firm.fax
                                            tlOpposingCounsel.id = 1
                                        Else
                                            ' Even for a client, custom5 is tried first. The case
                                            ' attorney is used only when this lookup returns id 0
                                            ' and custom5 named no in-firm attorney.
                                            tlOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(tlparty.custom5)
                                        End If

                                        If tlOpposingCounsel.id = 0 Then
                                            If theCase.clientPosition = tlparty.positionInCase Then
                                                Dim existingAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                                Dim firm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm

                                                tlOpposingCounsel.fullName = existingAttorney.fullName
                                                tlOpposingCounsel.bboNum = existingAttorney.bboNum
                                                tlOpposingCounsel.email = existingAttorney.email
                                                tlOpposingCounsel.address1 = firm.address1
                                                tlOpposingCounsel.address2 = firm.address2
                                                tlOpposingCounsel.city = firm.city
                                                tlOpposingCounsel.state = firm.state
                                                tlOpposingCounsel.stateFull = firm.stateFull
                                                tlOpposingCounsel.zip = firm.zip
                                                tlOpposingCounsel.phone = firm.phone
                                                tlOpposingCounsel.fax = firm.fax
                                                tlOpposingCounsel.id = 1
                                            End If
                                        End If

                                        If tlOpposingCounsel.id Then
                                            FillOpposingCounsel(thisField, .field_code, tlOpposingCounsel)
                                        End If
                                End Select
                            End If
                            tlparty = Nothing
                        End If
                    Case "OP" ' opposing
                        ' OP indexes OpposingParties. Their position never equals the client
                        ' position, so the case-attorney fallback never applies and missing
                        ' counsel leaves the field unfilled.
                        If .prefix_number <= OpposingParties.Count Then
                            ' OpposingParties holds every party whose position differs from
                            ' clientPosition, including parties with unrecognised positions.
                            Dim tlparty As BranoBexDB.Divorce.Common.Party = OpposingParties(.prefix_number - 1)

                            If .subprefix.Length = 0 Then
                                ' Fills from the opposing party at this position.
                                FillParty(thisField, .field_code, OpposingParties(.prefix_number - 1))
                            Else
                                Select Case .subprefix
                                    Case "AT"
                                        Dim tlOpposingCounsel As BranoBexDB.Divorce.Common.OpposingCounsel = New BranoBexDB.Divorce.Common.OpposingCounsel
                                        ' Counsel resolution identical to the PE case, apart from
                                        ' the fallback never firing.
                                        If BranoBexDB.Attorney.IsAttorneyInMyFirm(tlparty.custom5) Then
                                            Dim existingAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(tlparty.custom5)
                                            Dim firm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm

                                            tlOpposingCounsel.fullName = existingAttorney.fullName
                                            tlOpposingCounsel.bboNum = existingAttorney.bboNum
                                            tlOpposingCounsel.email = existingAttorney.email
                                            tlOpposingCounsel.address1 = firm.address1
                                            tlOpposingCounsel.address2 = firm.address2
                                            tlOpposingCounsel.city = firm.city
                                            tlOpposingCounsel.state = firm.state
                                            tlOpposingCounsel.stateFull = firm.stateFull
                                            tlOpposingCounsel.zip = firm.zip
                                            tlOpposingCounsel.phone = firm.phone
                                            tlOpposingCounsel.fax = firm.fax
                                            tlOpposingCounsel.id = 1
                                        Else
                                            ' For an opposing party, this lookup is the last
                                            ' source of counsel. An id of 0 here means the field
                                            ' is not filled.
                                            tlOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(tlparty.custom5)
                                        End If

                                        If tlOpposingCounsel.id = 0 Then
                                            If theCase.clientPosition = tlparty.positionInCase Then
                                                Dim existingAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                                Dim firm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm

                                                tlOpposingCounsel.fullName = existingAttorney.fullName
                                                tlOpposingCounsel.bboNum = existingAttorney.bboNum
                                                tlOpposingCounsel.email = existingAttorney.email
                                                tlOpposingCounsel.address1 = firm.address1
                                                tlOpposingCounsel.address2 = firm.address2
                                                tlOpposingCounsel.city = firm.city
                                                tlOpposingCounsel.state = firm.state
                                                tlOpposingCounsel.stateFull = firm.stateFull
                                                tlOpposingCounsel.zip = firm.zip
                                                tlOpposingCounsel.phone = firm.phone
                                                tlOpposingCounsel.fax = firm.fax
                                                tlOpposingCounsel.id = 1
                                            End If
                                        End If

                                        If tlOpposingCounsel.id Then
                                            FillOpposingCounsel(thisField, .field_code, tlOpposingCounsel)
                                        End If
                                End Select
                            End If
                            tlparty = Nothing
                        End If
                    Case "CH" 'child
                        ' CH numbers count within the flagged Children list, in database order.
                        If .prefix_number <= Children.Count Then
                            ' child1 is read only by the BM and BF branches. The no-subprefix
                            ' branch indexes Children again for the same element.
                            Dim child1 As BranoBexDB.Divorce.Common.Child = Children(.prefix_number - 1)

                            ' With no subprefix, FillChild reads the value named by field_code
                            ' from the child.
                            If .subprefix.Length = 0 Then
                                ' field_code is passed to FillChild, which picks the child value
                                ' to write. Unrecognised subprefixes never reach this call.
                                FillChild(thisField, .field_code, Children(.prefix_number - 1))
                            Else
                                Select Case .subprefix
                                    ' BM fills from the party whose id is the child's MRef, and BF
                                    ' from the party whose id is the child's BFRef. field_code
                                    ' then names a party value rather than a child value. Any
                                    ' other subprefix leaves the field untouched.
                                    Case "BM"
                                        ' The new Party is replaced on the next line by GetParty's
                                        ' result, so only the returned record reaches FillParty.
                                        Dim bmBirthParent As BranoBexDB.Divorce.Common.Party = New BranoBexDB.Divorce.Common.Party
                                        ' Each BM or BF field makes its own GetParty call, so a
                                        ' template with many such fields repeats the lookup for
                                        ' the same parent.
                                        bmBirthParent = BranoBexDB.Divorce.Common.Party.GetParty(child1.MRef)
                                        ' field_code is handed to FillParty as for any party
                                        ' field. A CH1 BM field therefore fills from the party
                                        ' whose id is the first flagged child's MRef.
                                        FillParty(thisField, .field_code, bmBirthParent)
                                    ' BF mirrors BM but follows BFRef. A child whose two
                                    ' references name the same party makes BM and BF fill from the
                                    ' same record.
                                    Case "BF"
                                        Dim bfBirthParent As BranoBexDB.Divorce.Common.Party = New BranoBexDB.Divorce.Common.Party
                                        bfBirthParent = BranoBexDB.Divorce.Common.Party.GetParty(child1.BFRef)
                                        ' Fills from the party looked up by BFRef, with the same
                                        ' field-code handling as a party field.
                                        FillParty(thisField, .field_code, bfBirthParent)
                                End Select
                            End If
                            child1 = Nothing
                        End If
                    Case "MCH" 'minor child
                        ' MCH indexes children whose age is numeric and rounds to under 18.
                        If .prefix_number <= MinorChildren.Count Then
                            ' MCH numbers count minors only. With flagged children aged "20", "10"
                            ' and "5", MCH1 is the "10" child and MCH2 the "5" child.
                            Dim child1 As BranoBexDB.Divorce.Common.Child = MinorChildren(.prefix_number - 1)

                            If .subprefix.Length = 0 Then
                                ' Fills from the minor child at this position through FillChild.
                                FillChild(thisField, .field_code, MinorChildren(.prefix_number - 1))
                            Else
                                Select Case .subprefix
                                    ' Birth-parent lookup as in the CH case, keyed by this minor
                                    ' child's references.
                                    Case "BM"
                                        Dim bmBirthParent As BranoBexDB.Divorce.Common.Party = New BranoBexDB.Divorce.Common.Party
                                        bmBirthParent = BranoBexDB.Divorce.Common.Party.GetParty(child1.MRef)
                                        ' Fills from the MRef party of this minor child. The
                                        ' lookup uses the same GetParty call as under CH.
                                        FillParty(thisField, .field_code, bmBirthParent)
                                    Case "BF"
                                        Dim bfBirthParent As BranoBexDB.Divorce.Common.Party = New BranoBexDB.Divorce.Common.Party
                                        bfBirthParent = BranoBexDB.Divorce.Common.Party.GetParty(child1.BFRef)
                                        FillParty(thisField, .field_code, bfBirthParent)
                                End Select
                            End If
                            child1 = Nothing
                        End If
                    Case "CCH" 'common child
                        ' CCH indexes children with CommonBirth set, of any age.
                        If .prefix_number <= CommonChildren.Count Then
                            ' CCH numbering counts common children of any age, in Children order.
                            Dim child1 As BranoBexDB.Divorce.Common.Child = CommonChildren(.prefix_number - 1)

                            If .subprefix.Length = 0 Then
                                ' Fills from the common child at this position.
                                FillChild(thisField, .field_code, CommonChildren(.prefix_number - 1))
                            Else
                                Select Case .subprefix
                                    ' Birth-parent lookup as in the CH case.
                                    Case "BM"
                                        Dim bmBirthParent As BranoBexDB.Divorce.Common.Party = New BranoBexDB.Divorce.Common.Party
                                        ' Looks up the party referenced by this common child's
                                        ' MRef.
                                        bmBirthParent = BranoBexDB.Divorce.Common.Party.GetParty(child1.MRef)
                                        FillParty(thisField, .field_code, bmBirthParent)
                                    Case "BF"
                                        Dim bfBirthParent As BranoBexDB.Divorce.Common.Party = New BranoBexDB.Divorce.Common.Party
                                        bfBirthParent = BranoBexDB.Divorce.Common.Party.GetParty(child1.BFRef)
                                        FillParty(thisField, .field_code, bfBirthParent)
                                End Select
                            End If
                            child1 = Nothing
                        End If
                    Case "NCH" 'non-common child
                        ' NCH indexes children without CommonBirth, of any age.
                        If .prefix_number <= NonCommonChildren.Count Then
                            ' NCH numbering counts non-common children of any age, in Children
                            ' order.
                            Dim child1 As BranoBexDB.Divorce.Common.Child = NonCommonChildren(.prefix_number - 1)

                            If .subprefix.Length = 0 Then
                                ' Fills from the non-common child at this position.
                                FillChild(thisField, .field_code, NonCommonChildren(.prefix_number - 1))
                            Else
                                Select Case .subprefix
                                    ' Birth-parent lookup as in the CH case.
                                    Case "BM"
                                        Dim bmBirthParent As BranoBexDB.Divorce.Common.Party = New BranoBexDB.Divorce.Common.Party
                                        ' Looks up the party referenced by this non-common child's
                                        ' MRef.
                                        bmBirthParent = BranoBexDB.Divorce.Common.Party.GetParty(child1.MRef)
                                        FillParty(thisField, .field_code, bmBirthParent)
                                    Case "BF"
                                        Dim bfBirthParent As BranoBexDB.Divorce.Common.Party = New BranoBexDB.Divorce.Common.Party
                                        bfBirthParent = BranoBexDB.Divorce.Common.Party.GetParty(child1.BFRef)
                                        FillParty(thisField, .field_code, bfBirthParent)
                                End Select
                            End If
                            child1 = Nothing
                        End If
                    Case "MCC" 'minor common child
                        ' MCC indexes minor children with CommonBirth set.
                        If .prefix_number <= MinorCommonChildren.Count Then
                            ' MCC counts minors with CommonBirth set. Example: common children
                            ' aged "3" and "19" give MCC1 = the "3" child and no MCC2.
                            Dim child1 As BranoBexDB.Divorce.Common.Child = MinorCommonChildren(.prefix_number - 1)

                            If .subprefix.Length = 0 Then
                                ' Fills from the minor common child at this position.
                                FillChild(thisField, .field_code, MinorCommonChildren(.prefix_number - 1))
                            Else
                                Select Case .subprefix
                                    ' Birth-parent lookup as in the CH case.
                                    Case "BM"
                                        Dim bmBirthParent As BranoBexDB.Divorce.Common.Party = New BranoBexDB.Divorce.Common.Party
                                        bmBirthParent = BranoBexDB.Divorce.Common.Party.GetParty(child1.MRef)
                                        FillParty(thisField, .field_code, bmBirthParent)
                                    Case "BF"
                                        Dim bfBirthParent As BranoBexDB.Divorce.Common.Party = New BranoBexDB.Divorce.Common.Party
                                        bfBirthParent = BranoBexDB.Divorce.Common.Party.GetParty(child1.BFRef)
                                        FillParty(thisField, .field_code, bfBirthParent)
                                End Select
                            End If
                            child1 = Nothing
                        End If
                    Case "MNC" 'minor non-common child
                        ' MNC indexes minor children without CommonBirth.
                        If .prefix_number <= MinorNonCommonChildren.Count Then
                            ' MNC counts minors without CommonBirth, in Children order.
                            Dim child1 As BranoBexDB.Divorce.Common.Child = MinorNonCommonChildren(.prefix_number - 1)

                            If .subprefix.Length = 0 Then
                                ' Fills from the minor non-common child at this position.
                                FillChild(thisField, .field_code, MinorNonCommonChildren(.prefix_number - 1))
                            Else
                                Select Case .subprefix
                                    ' Birth-parent lookup as in the CH case.
                                    Case "BM"
                                        Dim bmBirthParent As BranoBexDB.Divorce.Common.Party = New BranoBexDB.Divorce.Common.Party
                                        bmBirthParent = BranoBexDB.Divorce.Common.Party.GetParty(child1.MRef)
                                        FillParty(thisField, .field_code, bmBirthParent)
                                    Case "BF"
                                        Dim bfBirthParent As BranoBexDB.Divorce.Common.Party = New BranoBexDB.Divorce.Common.Party
                                        bfBirthParent = BranoBexDB.Divorce.Common.Party.GetParty(child1.BFRef)
                                        FillParty(thisField, .field_code, bfBirthParent)
                                End Select
                            End If
                            child1 = Nothing
                        End If
                    Case "DCH" 'dependent adult child
                        ' DCH indexes children aged 18 or over who are flagged AdultDependent.
                        If .prefix_number <= AdultDependentChildren.Count Then
                            ' DCH numbering counts adult dependents only. An adult child without
                            ' the flag never shifts DCH positions.
                            Dim child1 As BranoBexDB.Divorce.Common.Child = AdultDependentChildren(.prefix_number - 1)

                            If .subprefix.Length = 0 Then
                                ' Fills from the adult dependent child at this position.
                                FillChild(thisField, .field_code, AdultDependentChildren(.prefix_number - 1))
                            Else
                                Select Case .subprefix
                                    ' Birth-parent lookup as in the CH case.
                                    Case "BM"
                                        Dim bmBirthParent As BranoBexDB.Divorce.Common.Party = New BranoBexDB.Divorce.Common.Party
                                        bmBirthParent = BranoBexDB.Divorce.Common.Party.GetParty(child1.MRef)
                                        FillParty(thisField, .field_code, bmBirthParent)
                                    Case "BF"
                                        Dim bfBirthParent As BranoBexDB.Divorce.Common.Party = New BranoBexDB.Divorce.Common.Party
                                        bfBirthParent = BranoBexDB.Divorce.Common.Party.GetParty(child1.BFRef)
                                        FillParty(thisField, .field_code, bfBirthParent)
                                End Select
                            End If
                            child1 = Nothing
                        End If
                    ' CASE takes no position number and reads the case record or the name lists
                    ' built earlier. Unknown field codes are left untouched.
                    Case "CASE" 'case info
                        ' With an empty subprefix, CASE fields read single case values or the
                        ' joined name lists. A non-empty subprefix selects the LA address codes or
                        ' the child count codes.
                        If .subprefix.Length = 0 Then
                            Select Case .field_code
                                Case "CNTY"
                                    ' CASE fields are written by the field's FormData name through
                                    ' FillField. The party and child branches instead hand the
                                    ' Field object to FillParty or FillChild.
                                    FillField(thisField.FormData.Name, theCase.county)
                                Case "CIRC"
                                    ' CIRC is mapped to the case's custom3 value and TOWN, below,
                                    ' to custom4. Changing what those generic columns store
                                    ' changes these fields.
                                    FillField(thisField.FormData.Name, theCase.custom3)
                                Case "DOCK"
                                    FillField(thisField.FormData.Name, theCase.docketNo)
                                Case "DIST"
                                    FillField(thisField.FormData.Name, theCase.division)
                                Case "TOWN"
                                    FillField(thisField.FormData.Name, theCase.custom4)
                                Case "DOM"
                                    ' DOM and DOS pass case values straight to FillField, with no
                                    ' formatting applied here.
                                    FillField(thisField.FormData.Name, theCase.dateOfMarriage)
                                Case "DOS"
                                    FillField(thisField.FormData.Name, theCase.marriedLastDate)
                                Case "MCIT"
                                    FillField(thisField.FormData.Name, theCase.cityOfMarriage)
                                Case "MSTA"
                                    ' MSTA and MSTF read two separate case values, stateOfMarriage
                                    ' and stateOfMarriageFull, with no conversion between them in
                                    ' this method.
                                    FillField(thisField.FormData.Name, theCase.stateOfMarriage)
                                Case "MSTF"
                                    FillField(thisField.FormData.Name, theCase.stateOfMarriageFull)
                                Case "MCOU"
                                    FillField(thisField.FormData.Name, theCase.countyOfMarriage)
                                Case "MCTR"
                                    FillField(thisField.FormData.Name, theCase.countryOfMarriage)
                                ' The AL codes read the joined full-name lists and the AN codes
                                ' read the joined adopted-name lists. Each builder is read after
                                ' it is complete, so a field always shows the whole group.
                                Case "ALPE"
                                    ' ALPE names only parties whose position is exactly
                                    ' "Plaintiff". A party with another position appears in ALCL
                                    ' or ALOP but never in ALPE or ALRE.
                                    FillField(thisField.FormData.Name, PlaintiffAddress.ToString)
                                Case "ALRE"
                                    FillField(thisField.FormData.Name, DefendantAddress.ToString)
                                Case "ALCL"
                                    ' ALCL and ALOP together name every party once, since each
                                    ' party went to exactly one of Clients and OpposingParties.
                                    FillField(thisField.FormData.Name, ClientsAddress.ToString)
                                Case "ALOP"
                                    FillField(thisField.FormData.Name, OpposingAddress.ToString)
                                Case "ALCH"
                                    ' ALCH names only flagged children, in Children order.
                                    FillField(thisField.FormData.Name, ChildrenAddress.ToString)
                                Case "ANCH"
                                    ' ANCH carries the adopted names, built with the length-based
                                    ' comma rule described at the child loop.
                                    FillField(thisField.FormData.Name, ChildrenAdoptedAddress.ToString)
                                Case "AMCC"
                                    ' AMCC names the same children MCC numbers, in the same order.
                                    FillField(thisField.FormData.Name, MinorCommonChildrenAddress.ToString)
                                Case "ANCC"
                                    FillField(thisField.FormData.Name, MinorCommonChildrenAdoptedAddress.ToString)
                                Case "AMNC"
                                    FillField(thisField.FormData.Name, MinorNonCommonChildrenAddress.ToString)
                                Case "ANNC"
                                    FillField(thisField.FormData.Name, MinorNonCommonChildrenAdoptedAddress.ToString)
                                Case "ADCH"
                                    ' ADCH names only children aged 18 or more and flagged
                                    ' AdultDependent.
                                    FillField(thisField.FormData.Name, AdultDependentChildrenAddress.ToString)
                                Case "ADAC"
                                    FillField(thisField.FormData.Name, AdultDependentChildrenAdoptedAddress.ToString)
                            End Select
                        Else
                            ' The LA subprefix reads the married address fields. Field codes
                            ' outside this list are left untouched.
                            Select Case .subprefix
                                ' LA codes read the case's married-address values, one code per
                                ' value.
                                Case "LA"
                                    Select Case .field_code
                                        Case "ADR1"
                                            FillField(thisField.FormData.Name, theCase.marriedAddress1)
                                        Case "ADR2"
                                            FillField(thisField.FormData.Name, theCase.marriedAddress2)
                                        Case "STAD"
                                            ' STAD reads MarriedAddressString as one value, unlike
                                            ' ADR1 to ZIP, which each read a single address part.
                                            FillField(thisField.FormData.Name, theCase.MarriedAddressString)
                                        Case "CITY"
                                            FillField(thisField.FormData.Name, theCase.marriedCity)
                                        Case "STAT"
                                            FillField(thisField.FormData.Name, theCase.marriedState)
                                        Case "STFU"
                                            FillField(thisField.FormData.Name, theCase.marriedStateFull)
                                        Case "CNTY"
                                            ' CNTY under LA reads marriedCounty, while CNTY with
                                            ' no subprefix reads county. The subprefix alone
                                            ' decides which one is written.
                                            FillField(thisField.FormData.Name, theCase.marriedCounty)
                                        Case "ZIP"
                                            FillField(thisField.FormData.Name, theCase.marriedZip)
                                    End Select
                                ' Count codes exist only for CH, MCH, MCC and MNC, and only COUN
                                ' is recognised. Each count matches its filtered list, so three
                                ' flagged children give "3" even if the case has more children.
                                Case "CH"
                                    Select Case .field_code
                                        Case "COUN"
                                            ' CStr turns the count into digits, so a case with no
                                            ' flagged children writes "0" rather than leaving the
                                            ' field blank.
                                            FillField(thisField.FormData.Name, CStr(Children.Count))
                                    End Select
                                Case "MCH"
                                    Select Case .field_code
                                        Case "COUN"
                                            ' Counts only minors with a numeric age. A flagged
                                            ' child with a blank age counts toward CH COUN but not
                                            ' here.
                                            FillField(thisField.FormData.Name, CStr(MinorChildren.Count))
                                    End Select
                                Case "MCC"
                                    Select Case .field_code
                                        Case "COUN"
                                            ' Counts minor common children. It equals the number
                                            ' of names in AMCC.
                                            FillField(thisField.FormData.Name, CStr(MinorCommonChildren.Count))
                                    End Select
                                Case "MNC"
                                    Select Case .field_code
                                        Case "COUN"
                                            ' Counts minor non-common children. Together with the
                                            ' MCC count it adds up to the MCH count.
                                            FillField(thisField.FormData.Name, CStr(MinorNonCommonChildren.Count))
                                    End Select
                            End Select
                        End If
                End Select
            End With
        Next
        ' Sent only when every field has been processed. A cancelled run returns earlier and never
        ' reports this final 100.
        myBackgroundWorker.ReportProgress(100)


        ' Reached only after every field has been processed, so the stopwatch measures the merge
        ' and the field loop of a completed run.
        timeDebug.Stop()
        ' Holds the time from the start of the mail merge to the end of the field loop. It is
        ' local to this method.
        Dim elapsedTime As TimeSpan = timeDebug.Elapsed

    End Sub
End Module
