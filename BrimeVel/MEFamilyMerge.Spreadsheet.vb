' Builds the values for a spreadsheet merge of one divorce case on a BackgroundWorker thread. It
' loads the case's parties and children and sorts them into many lists by position in the case,
' gender code, client side, parentage, birth within the relationship and age. Some lists are also
' joined into comma-separated name strings. It then walks every key of
' MergeUtils.workbookFieldNames, which MergeUtils.GetFieldInfo splits into a prefix, a one-based
' number, a subprefix and a field code, and hands the matching party, child, counsel or case value
' to FillPartyExcel, FillChildExcel, FillOpposingCounselExcel or MergeUtils.FillCell. Every list
' must be complete before the field loop starts, because fields read them only by index.
Imports BranoBexDB
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.Utils
Imports System.Management
Imports GemBox.Document
Imports DevExpress.RichEdit
Imports System.ComponentModel
Imports BranoBexDB.Divorce.Common
Imports BranoBexDB.Divorce.ME
Imports System.Reflection
Imports System.Text
Imports GemBox.Spreadsheet

Partial Module MEFamilyMerge
    ''' <summary>
    ''' Runs on the worker thread. theCase supplies the index used to load parties and children, the
    ''' client position, the case attorney reference and the case-wide values. Each field is handled
    ''' independently. A field is passed over with no fill call when its prefix matches no Case,
    ''' when its number is larger than the chosen list's count, or when its subprefix is not one the
    ''' branch knows. On cancellation the method sets e.Cancel and returns at once, so neither the
    ''' final 100 percent report nor the stopwatch stop is reached. The ByRef parameters are only
    ''' read here and are never reassigned.
    ''' </summary>
    Friend Sub MergeSpreadsheet(ByRef theCase As TLCase, ByRef myBackgroundWorker As BackgroundWorker, ByVal e As DoWorkEventArgs)
        ' Times only the field-merge loop. It is started after all loading, sorting and joining,
        ' so the database reads before the loop are not part of the measured span.
        Dim sw As New Stopwatch()
        ' Counts the fields handled so far. Together with percentComplete it turns the position in
        ' the field loop into a percentage: for example, the 3rd of 12 fields gives 3 / 12 * 100 =
        ' 25.
        Dim fileCounter As Integer
        Dim percentComplete As Integer

        ' Reports zero before the loading steps. The loading steps send no progress of their own,
        ' so the handler sees nothing more until the status message just before the field loop.
        myBackgroundWorker.ReportProgress(0)

        'Load parties and children
        Dim plaintiffs As New ArrayList()
        ' The party lists are filled in the first pass over allParties, and one party can sit in
        ' several at once. For example, a male plaintiff who is the client lands in plaintiffs,
        ' malePlaintiffs, maleParties and clientParties. Within each list, parties keep the order
        ' in which GetParties returned them, and that order decides which party a field number
        ' picks.
        Dim defendants As New ArrayList()
        ' The custodian and non-custodian lists can only be filled after partyChildren exists. A
        ' party counts as a custodian when some child in that list names the party's id as its
        ' mRef or bfRef.
        Dim plaintiffCustodians As New ArrayList()
        Dim defendantCustodians As New ArrayList()
        Dim plaintiffNonCustodians As New ArrayList()
        Dim defendantNonCustodians As New ArrayList()
        ' The gender-split lists treat the gender code "1" as male and "0" as female, as read from
        ' p.gender. Any other value, including an empty one, leaves the party out of all four
        ' side-by-gender lists.
        Dim malePlaintiffs As New ArrayList
        Dim maleDefendants As New ArrayList
        Dim femalePlaintiffs As New ArrayList
        Dim femaleDefendants As New ArrayList
        ' maleParties and femaleParties mix plaintiffs, defendants and parties in any other
        ' position. They back the HU and WI prefixes, so HU1 is the first male party of any side
        ' in GetParties order.
        Dim maleParties As New ArrayList
        Dim femaleParties As New ArrayList

        ' Every party lands in exactly one of these two lists. It goes to clientParties when its
        ' position equals theCase.clientPosition and to opposingParties otherwise, which includes
        ' positions that are neither Plaintiff nor Defendant.
        Dim clientParties As New ArrayList
        Dim opposingParties As New ArrayList

        ' The child lists only ever hold children whose flagSpecial is set. Other children
        ' returned by GetChildren appear in no count, no name string and no child-prefix field.
        Dim partyChildren As New ArrayList
        Dim allMinors As New ArrayList
        ' childrenFromThisRelationship and childrenBefore split partyChildren by CommonBirth, so
        ' their counts always add up to partyChildren.Count.
        Dim childrenFromThisRelationship As New ArrayList
        Dim childrenBefore As New ArrayList
        ' The two minor lists split allMinors by CommonBirth in the same way. A flagged child
        ' whose age is empty or not numeric is in partyChildren and one birth list, but in none of
        ' the age-based lists.
        Dim minorsFromThisRelationship As New ArrayList
        Dim minorsBefore As New ArrayList
        ' adultDependents takes only flagged children aged 18 or more whose AdultDependent is set.
        ' An 18-year-old without that flag is in partyChildren and one birth list, but in no
        ' age-based list.
        Dim adultDependents As New ArrayList
        ' childrenUnder12 holds ages below 12 and childrenOver11 holds ages 12 through 17. Because
        ' the ages are whole numbers after CInt, the two lists together hold exactly the children
        ' in allMinors, so their counts add up to allMinors.Count.
        Dim childrenUnder12 As New ArrayList
        Dim childrenOver11 As New ArrayList

        Dim allParties As New ArrayList

        ' Each builder becomes one comma-separated name string that a CASE field can write. Each
        ' Adopted twin holds the adoptedFullName of the same children, in the same order.
        ' s_plaintiffChildren and s_defendantChildren collect the full names of the plaintiffs and
        ' defendants themselves and feed ALPE and ALRE.
        Dim s_plaintiffChildren As New StringBuilder
        Dim s_defendantChildren As New StringBuilder
        Dim s_clientParties As New StringBuilder
        Dim s_opposingParties As New StringBuilder
        Dim s_allPartiesChildren As New StringBuilder
        Dim s_allPartiesChildrenAdopted As New StringBuilder
        Dim s_childrenFromThisRelationship As New StringBuilder
        Dim s_childrenFromThisRelationshipAdopted As New StringBuilder
        Dim s_childrenBefore As New StringBuilder
        Dim s_childrenBeforeAdopted As New StringBuilder
        Dim s_minorsFromThisRelationship As New StringBuilder
        Dim s_minorsFromThisRelationshipAdopted As New StringBuilder
        Dim s_minorsBefore As New StringBuilder
        Dim s_minorsBeforeAdopted As New StringBuilder
        Dim s_adultDependents As New StringBuilder
        Dim s_adultDependentsAdopted As New StringBuilder

        ' Loads every party of the case by its index. The order of this list carries through to
        ' every party list built from it, and so to which party a field number, such as the 2 in a
        ' second-plaintiff field, picks.
        allParties = BranoBexDB.Divorce.Common.Party.GetParties(theCase.index)

        For Each p As BranoBexDB.Divorce.Common.Party In allParties

            'First assign to we/they gang buckets
            Select Case p.positionInCase
                ' A Plaintiff is added to plaintiffs and then, by gender code, to malePlaintiffs
                ' or femalePlaintiffs. A party whose position is neither of the two matched values
                ' is added to none of the position lists here.
                Case "Plaintiff"
                    plaintiffs.Add(p)
                    If p.gender = "1" Then
                        malePlaintiffs.Add(p)
                    ElseIf p.gender = "0" Then
                        femalePlaintiffs.Add(p)
                    End If

                ' Defendants mirror the plaintiff branch. These lists back the RE, MRE and FRE
                ' prefixes, and a defendant with an unset gender is still in defendants, so an RE
                ' field can reach them.
                Case "Defendant"
                    defendants.Add(p)
                    If p.gender = "1" Then
                        maleDefendants.Add(p)
                    ElseIf p.gender = "0" Then
                        femaleDefendants.Add(p)
                    End If
            End Select

            'Then the gender buckets
            Select Case p.gender
                ' This second Select works independently of position, so a party with a position
                ' other than Plaintiff or Defendant still reaches maleParties or femaleParties.
                Case "1"
                    maleParties.Add(p)
                Case "0"
                    femaleParties.Add(p)
                    'A gender that is not set goes nowhere
                    'If you're here, it's probably because they failed to enter a value in all records
            End Select

            'Then assign to client/opposing groups
            If p.positionInCase = theCase.clientPosition Then
                ' The comparison is with theCase.clientPosition. When the client position is
                ' Defendant, the defendants become clientParties and the plaintiffs become
                ' opposingParties, which flips what CL and OP fields pick.
                clientParties.Add(p)
            Else
                opposingParties.Add(p)
            End If

        Next

        ' Loads the case's children once. Each child with flagSpecial set is placed into a birth
        ' list and, when its age is numeric, into the age lists; children without the flag are
        ' skipped entirely.
        For Each c As BranoBexDB.Divorce.Common.Child In BranoBexDB.Divorce.Common.Child.GetChildren(theCase.index)
            If c.flagSpecial Then
                partyChildren.Add(c)
                If c.CommonBirth Then
                    ' CommonBirth decides between the two birth lists, so every flagged child sits
                    ' in exactly one of them whatever its age.
                    childrenFromThisRelationship.Add(c)
                Else
                    childrenBefore.Add(c)
                End If

                'Add children to minor/dependent/below 12/over 11 groups. If age is not a number, then skip
                If IsNumeric(c.age) Then
                    ' IsNumeric accepts text such as "7" or "7.6", and CInt rounds the latter to 8
                    ' before it is compared. Each comparison converts the age again, but every
                    ' conversion gives the same value.
                    If CInt(c.age) < 18 Then 'under 18
                        ' Example: a flagged child aged 9 with CommonBirth set goes to
                        ' partyChildren, childrenFromThisRelationship, allMinors,
                        ' minorsFromThisRelationship and childrenUnder12.
                        allMinors.Add(c)
                        If c.CommonBirth Then
                            minorsFromThisRelationship.Add(c)
                        Else
                            minorsBefore.Add(c)
                        End If
                    Else 'over 18
                        If c.AdultDependent Then
                            ' Adult dependents are not split by CommonBirth, so DCH and the ADCH
                            ' string mix children of this relationship and earlier ones.
                            adultDependents.Add(c)

                        End If
                    End If

                    'These are mutually exclusive
                    If CInt(c.age) < 12 Then 'under 12
                        ' Age 11 goes to childrenUnder12, age 12 goes to childrenOver11, and age
                        ' 18 goes to neither. The two tests can never both be true, which keeps
                        ' the two lists disjoint.
                        childrenUnder12.Add(c)
                    ElseIf CInt(c.age) > 11 And CInt(c.age) < 18 Then
                        childrenOver11.Add(c)
                    End If

                End If

            End If
        Next

        ' This second pass over the parties runs only after partyChildren is complete. A party
        ' becomes a custodian when any flagged child names its id as mother (mRef) or father
        ' (bfRef). Exit For stops at the first matching child, so a parent of three children is
        ' still added only once.
        For Each p As BranoBexDB.Divorce.Common.Party In allParties
            For Each c As BranoBexDB.Divorce.Common.Child In partyChildren
                If p.id = c.mRef Or p.id = c.bfRef Then ' party is either the mother or the father of the children in this relationship
                    ' A matched party in a position other than Plaintiff or Defendant joins no
                    ' custodian list. The check after this inner loop then adds it to no
                    ' non-custodian list either.
                    If p.positionInCase = "Plaintiff" Then 'plaintiff
                        plaintiffCustodians.Add(p)
                    ElseIf p.positionInCase = "Defendant" Then 'defendant
                        defendantCustodians.Add(p)
                    End If
                    Exit For
                End If
            Next
            'After that for person is done, if s/he is not in custodian lists, then add him/her to noncustodian lists
            If Not plaintiffCustodians.Contains(p) And Not defendantCustodians.Contains(p) Then
                ' The Contains checks search both custodian lists, which only this loop appends
                ' to. Each Plaintiff or Defendant therefore ends up in exactly one of its side's
                ' two lists; for example, a plaintiff with no flagged child goes to
                ' plaintiffNonCustodians and backs NPP fields.
                If p.positionInCase = "Plaintiff" Then 'plaintiff
                    plaintiffNonCustodians.Add(p)
                ElseIf p.positionInCase = "Defendant" Then 'defendant
                    defendantNonCustodians.Add(p)
                End If
            End If
        Next

        'Fill plaintiff names
        For Each p As BranoBexDB.Divorce.Common.Party In plaintiffs
            ' A separator is added only once the builder already holds text, which gives "A, B, C"
            ' for three names. An empty first name leaves the builder empty, so no separator comes
            ' before the next name.
            If s_plaintiffChildren.Length > 0 Then
                s_plaintiffChildren.Append(", ")
            End If
            s_plaintiffChildren.Append(p.fullName)
        Next

        'Fill defendant names
        For Each p As BranoBexDB.Divorce.Common.Party In defendants
            ' The same join is used for defendants. When there are no defendants the builder stays
            ' empty and ALRE is written as an empty string.
            If s_defendantChildren.Length > 0 Then
                s_defendantChildren.Append(", ")
            End If
            s_defendantChildren.Append(p.fullName)
        Next

        'Client and opposing parties
        For Each cc As BranoBexDB.Divorce.Common.Party In clientParties
            ' Client names are joined in GetParties order and feed the ALCL field.
            If s_clientParties.Length > 0 Then
                s_clientParties.Append(", ")
            End If
            s_clientParties.Append(cc.fullName)

        Next

        ' Opposing names feed ALOP. This includes every party whose position differs from the
        ' client position, not only the other named side.
        For Each cc As BranoBexDB.Divorce.Common.Party In opposingParties
            If s_opposingParties.Length > 0 Then
                s_opposingParties.Append(", ")
            End If
            s_opposingParties.Append(cc.fullName)
        Next

        'Both parties children
        For Each cc As BranoBexDB.Divorce.Common.Child In partyChildren
            ' The two builders advance together for each child, so the Nth name in the full-name
            ' string and the Nth name in the adopted-name string refer to the same child.
            If s_allPartiesChildren.Length > 0 Then
                s_allPartiesChildren.Append(", ")
            End If
            s_allPartiesChildren.Append(cc.fullName)

            ' The adopted builder checks its own length rather than the full-name builder's. An
            ' empty adoptedFullName on the first child therefore affects separators only in this
            ' string.
            If s_allPartiesChildrenAdopted.Length > 0 Then
                s_allPartiesChildrenAdopted.Append(", ")
            End If
            s_allPartiesChildrenAdopted.Append(cc.adoptedFullName)

        Next

        'Child from this relationship
        For Each cc As BranoBexDB.Divorce.Common.Child In childrenFromThisRelationship
            ' Joins only flagged children whose CommonBirth is set, whatever their age, in
            ' full-name and adopted-name form.
            If s_childrenFromThisRelationship.Length > 0 Then
                s_childrenFromThisRelationship.Append(", ")
            End If
            s_childrenFromThisRelationship.Append(cc.fullName)

            If s_childrenFromThisRelationshipAdopted.Length > 0 Then
                s_childrenFromThisRelationshipAdopted.Append(", ")
            End If
            s_childrenFromThisRelationshipAdopted.Append(cc.adoptedFullName)
        Next

        'Child born before
        For Each cc As BranoBexDB.Divorce.Common.Child In childrenBefore
            ' Joins the flagged children whose CommonBirth is not set, again in both name forms
            ' and in GetChildren order.
            If s_childrenBefore.Length > 0 Then
                s_childrenBefore.Append(", ")
            End If
            s_childrenBefore.Append(cc.fullName)

            If s_childrenBeforeAdopted.Length > 0 Then
                s_childrenBeforeAdopted.Append(", ")
            End If
            s_childrenBeforeAdopted.Append(cc.adoptedFullName)
        Next

        'Minors from this relationship
        For Each cc As BranoBexDB.Divorce.Common.Child In minorsFromThisRelationship
            ' Minors from this relationship feed AMCC and ANCC. A child whose age is not numeric
            ' is left out here even though it appears in ALCH.
            If s_minorsFromThisRelationship.Length > 0 Then
                s_minorsFromThisRelationship.Append(", ")
            End If
            s_minorsFromThisRelationship.Append(cc.fullName)

            If s_minorsFromThisRelationshipAdopted.Length > 0 Then
                s_minorsFromThisRelationshipAdopted.Append(", ")
            End If
            s_minorsFromThisRelationshipAdopted.Append(cc.adoptedFullName)

        Next

        'Minors born before
        For Each cc As BranoBexDB.Divorce.Common.Child In minorsBefore
            ' Minors born before feed AMNC and ANNC, with the same exclusion of children whose age
            ' is not numeric.
            If s_minorsBefore.Length > 0 Then
                s_minorsBefore.Append(", ")
            End If
            s_minorsBefore.Append(cc.fullName)

            If s_minorsBeforeAdopted.Length > 0 Then
                s_minorsBeforeAdopted.Append(", ")
            End If
            s_minorsBeforeAdopted.Append(cc.adoptedFullName)
        Next

        'Adult dependents
        For Each cc As BranoBexDB.Divorce.Common.Child In adultDependents
            ' Adult dependents feed ADCH and ADAC. Only children aged 18 or more with
            ' AdultDependent set appear here.
            If s_adultDependents.Length > 0 Then
                s_adultDependents.Append(", ")
            End If
            s_adultDependents.Append(cc.fullName)

            If s_adultDependentsAdopted.Length > 0 Then
                s_adultDependentsAdopted.Append(", ")
            End If
            s_adultDependentsAdopted.Append(cc.adoptedFullName)
        Next

        ' Timing starts only here, after all loading, sorting and joining are done.
        sw.Start()
        ' The first cancellation check comes after all the lists are built. A cancel requested
        ' during loading is therefore seen here, before any field is filled.
        If myBackgroundWorker.CancellationPending Then
            e.Cancel = True
            Return
        Else

            ' Sends a status text at zero percent, so the progress handler can show a message
            ' before the first field reports its own percentage.
            myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")

            ' Each key names one workbook field. The loop uses only the key and the parts
            ' GetFieldInfo derives from it, and every fill call receives that same name so the
            ' value goes to that field.
            For Each fieldName In MergeUtils.workbookFieldNames.Keys

                ' Cancellation is checked once per field, so a cancel takes effect between fields.
                ' Work already done for earlier fields is not undone here.
                If myBackgroundWorker.CancellationPending Then
                    e.Cancel = True
                    Return
                Else
                    fileCounter += 1
                    ' The division yields a Double, which is converted when stored in the Integer.
                    ' For example, the 1st of 3 fields gives 33.33, stored as 33, and the 2nd
                    ' gives 66.67, stored as 67.
                    percentComplete = (fileCounter / MergeUtils.workbookFieldNames.Count) * 100
                    myBackgroundWorker.ReportProgress(percentComplete)

                    ' info carries the parts of the name that the branches below use: prefix picks
                    ' a list, prefix_number is a one-based index into it, subprefix picks a
                    ' related record, and field_code picks the value.
                    Dim info As MergeUtils.FieldInfo = MergeUtils.GetFieldInfo(fieldName)

                    ' prefix picks the list that the number indexes. PE reads plaintiffs, PPE and
                    ' PRE read custodians, NPP and NPR read non-custodians, MPE, FPE, MRE and FRE
                    ' read the side-by-gender lists, HU and WI read all males or all females, CL
                    ' and OP read client or opposing parties, the child prefixes read the child
                    ' lists, and CASE reads case-wide values.
                    Select Case info.prefix
                        Case "PE" 'Petition Element
                            'Deconstruct tag
                            If info.prefix_number <= plaintiffs.Count Then
                                ' The party is fetched up front because the counsel branch needs
                                ' its custom5 value, while the plain branch passes the same list
                                ' item straight to FillPartyExcel.
                                Dim p As BranoBexDB.Divorce.Common.Party = plaintiffs.Item(info.prefix_number - 1)

                                ' An empty subprefix means the field describes the party itself,
                                ' and field_code picks which party value FillPartyExcel writes.
                                If info.subprefix.Length = 0 Then 'skip prefix
                                    FillPartyExcel(fieldName, info.field_code, plaintiffs.Item(info.prefix_number - 1))
                                Else
                                    Select Case info.subprefix
                                        ' AT fills attorney details for the indexed party. The
                                        ' attorney is looked up from the party's custom5 value,
                                        ' and any other subprefix under PE leads to no fill.
                                        Case "AT" 'Client's opposing counsel - not represented
                                            Dim oc As New BranoBexDB.Divorce.Common.OpposingCounsel
                                            'First check if this is an attorney in my firm
                                            If BranoBexDB.Attorney.IsAttorneyInMyFirm(p.custom5) Then
                                                ' An in-firm attorney supplies the name, bar number
                                                ' and email. The address, phone and fax come from
                                                ' the single firm record returned by
                                                ' FirmInfo.GetFirm.
                                                Dim OCAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(p.custom5)
                                                Dim OCFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
                                                oc.fullName = OCAttorney.fullName
                                                oc.bboNum = OCAttorney.bboNum
                                                oc.email = OCAttorney.email
                                                oc.address1 = OCFirm.address1
                                                oc.address2 = OCFirm.address2
                                                oc.city = OCFirm.city
                                                oc.state = OCFirm.state
                                                oc.stateFull = OCFirm.stateFull
                                                oc.zip = OCFirm.zip
                                                oc.phone = OCFirm.phone
                                                oc.fax = OCFirm.fax
                                                oc.id = 1 'not zero, but not valid
                                            Else
                                                ' The record returned here decides the next step: an
                                                ' id of 0 is what the following test treats as no
                                                ' counsel found for this party.
                                                oc = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(p.custom5)
                                            End If

                                            'Special case: if oc.id is zero and this party is the client, then get the case attorney info instead
                                            If oc.id = 0 AndAlso theCase.clientPosition = p.positionInCase Then
                                                ' The fallback applies only to a party on the client
                                                ' side, whose missing counsel is replaced by the
                                                ' case attorney (theCase.aReference) with the firm's
                                                ' contact details. For a party on the other side
                                                ' with no counsel, oc.id stays 0 and the field gets
                                                ' no fill.
                                                Dim DefAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                                Dim DefFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
                                                oc.fullName = DefAttorney.fullName
                                                oc.bboNum = DefAttorney.bboNum
                                                oc.email = DefAttorney.email
                                                oc.address1 = DefFirm.address1
                                                oc.address2 = DefFirm.address2
                                                oc.city = DefFirm.city
                                                oc.state = DefFirm.state
                                                oc.stateFull = DefFirm.stateFull
                                                oc.zip = DefFirm.zip
                                                oc.phone = DefFirm.phone
                                                oc.fax = DefFirm.fax
                                                oc.id = 1 'not zero, but not valid
                                            End If

                                            'Fill if the record is valid
                                            If oc.id <> 0 Then
                                                ' Reached whenever any of the three sources produced
                                                ' a record with a nonzero id. field_code then picks
                                                ' which counsel value FillOpposingCounselExcel
                                                ' writes.
                                                FillOpposingCounselExcel(fieldName, info.field_code, oc)
                                            End If

                                    End Select
                                End If
                                p = Nothing
                            End If
                        ' Follows the same flow as PE but indexes plaintiffCustodians. PPE1 is the
                        ' first plaintiff, in GetParties order, who is the mother or father of
                        ' some flagged child.
                        Case "PPE" 'Plaintiff petition element
                            'Deconstruct tag
                            If info.prefix_number <= plaintiffCustodians.Count Then
                                ' Example: with plaintiffs A and B where only B is a parent of a
                                ' flagged child, PPE1 is B and PPE2 fails the count test.
                                Dim p As BranoBexDB.Divorce.Common.Party = plaintiffCustodians.Item(info.prefix_number - 1)

                                If info.subprefix.Length = 0 Then 'skip prefix
                                    FillPartyExcel(fieldName, info.field_code, plaintiffCustodians.Item(info.prefix_number - 1))
                                Else
                                    Select Case info.subprefix
                                        Case "AT" 'Client's opposing counsel - not represented
                                            Dim oc As New BranoBexDB.Divorce.Common.OpposingCounsel
                                            'First check if this is an attorney in my firm
                                            If BranoBexDB.Attorney.IsAttorneyInMyFirm(p.custom5) Then
                                                Dim OCAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(p.custom5)
                                                Dim OCFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
                                                oc.fullName = OCAttorney.fullName
                                                oc.bboNum = OCAttorney.bboNum
                                                oc.email = OCAttorney.email
                                                oc.address1 = OCFirm.address1
                                                oc.address2 = OCFirm.address2
                                                oc.city = OCFirm.city
                                                oc.state = OCFirm.state
                                                oc.stateFull = OCFirm.stateFull
                                                oc.zip = OCFirm.zip
                                                oc.phone = OCFirm.phone
                                                oc.fax = OCFirm.fax
                                                oc.id = 1 'not zero, but not valid
                                            Else
                                                oc = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(p.custom5)
                                            End If

                                            'Special case: if oc.id is zero and this party is the client, then get the case attorney info instead
                                            If oc.id = 0 AndAlso theCase.clientPosition = p.positionInCase Then
                                                ' Example: a client-side plaintiff custodian with no
                                                ' counsel record gets the case attorney's name and
                                                ' the firm's address. A custodian on the non-client
                                                ' side with no record gets nothing for this field.
                                                Dim DefAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                                Dim DefFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
                                                oc.fullName = DefAttorney.fullName
                                                oc.bboNum = DefAttorney.bboNum
                                                oc.email = DefAttorney.email
                                                oc.address1 = DefFirm.address1
                                                oc.address2 = DefFirm.address2
                                                oc.city = DefFirm.city
                                                oc.state = DefFirm.state
                                                oc.stateFull = DefFirm.stateFull
                                                oc.zip = DefFirm.zip
                                                oc.phone = DefFirm.phone
                                                oc.fax = DefFirm.fax
                                                oc.id = 1 'not zero, but not valid
                                            End If

                                            'Fill if the record is valid
                                            If oc.id <> 0 Then
                                                FillOpposingCounselExcel(fieldName, info.field_code, oc)
                                            End If

                                    End Select
                                End If
                                p = Nothing
                            End If

                        ' Indexes plaintiffNonCustodians, which holds plaintiffs who are the
                        ' parent of no flagged child, kept in GetParties order.
                        Case "NPP" 'Non-plaintiff petition element
                            'Deconstruct tag
                            If info.prefix_number <= plaintiffNonCustodians.Count Then
                                Dim p As BranoBexDB.Divorce.Common.Party = plaintiffNonCustodians.Item(info.prefix_number - 1)

                                If info.subprefix.Length = 0 Then 'skip prefix
                                    ' A plaintiff who is a parent only of children without
                                    ' flagSpecial still counts as a non-custodian here, because
                                    ' the custodian test looks only at partyChildren.
                                    FillPartyExcel(fieldName, info.field_code, plaintiffNonCustodians.Item(info.prefix_number - 1))
                                Else
                                    Select Case info.subprefix
                                        Case "AT" 'Client's opposing counsel - not represented
                                            Dim oc As New BranoBexDB.Divorce.Common.OpposingCounsel
                                            'First check if this is an attorney in my firm
                                            If BranoBexDB.Attorney.IsAttorneyInMyFirm(p.custom5) Then
                                                Dim OCAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(p.custom5)
                                                Dim OCFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
                                                oc.fullName = OCAttorney.fullName
                                                oc.bboNum = OCAttorney.bboNum
                                                oc.email = OCAttorney.email
                                                oc.address1 = OCFirm.address1
                                                oc.address2 = OCFirm.address2
                                                oc.city = OCFirm.city
                                                oc.state = OCFirm.state
                                                oc.stateFull = OCFirm.stateFull
                                                oc.zip = OCFirm.zip
                                                oc.phone = OCFirm.phone
                                                oc.fax = OCFirm.fax
                                                oc.id = 1 'not zero, but not valid
                                            Else
                                                oc = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(p.custom5)
                                            End If

                                            'Special case: if oc.id is zero and this party is the client, then get the case attorney info instead
                                            If oc.id = 0 AndAlso theCase.clientPosition = p.positionInCase Then
                                                Dim DefAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                                Dim DefFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
                                                oc.fullName = DefAttorney.fullName
                                                oc.bboNum = DefAttorney.bboNum
                                                oc.email = DefAttorney.email
                                                oc.address1 = DefFirm.address1
                                                oc.address2 = DefFirm.address2
                                                oc.city = DefFirm.city
                                                oc.state = DefFirm.state
                                                oc.stateFull = DefFirm.stateFull
                                                oc.zip = DefFirm.zip
                                                oc.phone = DefFirm.phone
                                                oc.fax = DefFirm.fax
                                                oc.id = 1 'not zero, but not valid
                                            End If

                                            'Fill if the record is valid
                                            If oc.id <> 0 Then
                                                FillOpposingCounselExcel(fieldName, info.field_code, oc)
                                            End If

                                    End Select
                                End If
                                p = Nothing
                            End If

                        ' Indexes malePlaintiffs. For example, with plaintiffs [female A, male B],
                        ' MPE1 is B while PE1 is A.
                        Case "MPE" 'Male petition element
                            If info.prefix_number <= malePlaintiffs.Count Then
                                Dim p As BranoBexDB.Divorce.Common.Party = malePlaintiffs.Item(info.prefix_number - 1)

                                If info.subprefix.Length = 0 Then 'skip prefix
                                    FillPartyExcel(fieldName, info.field_code, malePlaintiffs.Item(info.prefix_number - 1))
                                Else
                                    Select Case info.subprefix
                                        Case "AT" 'Client's opposing counsel - not represented
                                            Dim oc As New BranoBexDB.Divorce.Common.OpposingCounsel
                                            'First check if this is an attorney in my firm
                                            If BranoBexDB.Attorney.IsAttorneyInMyFirm(p.custom5) Then
                                                Dim OCAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(p.custom5)
                                                Dim OCFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
                                                oc.fullName = OCAttorney.fullName
                                                oc.bboNum = OCAttorney.bboNum
                                                oc.email = OCAttorney.email
                                                oc.address1 = OCFirm.address1
                                                oc.address2 = OCFirm.address2
                                                oc.city = OCFirm.city
                                                oc.state = OCFirm.state
                                                oc.stateFull = OCFirm.stateFull
                                                oc.zip = OCFirm.zip
                                                oc.phone = OCFirm.phone
                                                oc.fax = OCFirm.fax
                                                oc.id = 1 'not zero, but not valid
                                            Else
                                                ' For a male plaintiff whose custom5 matches no firm
                                                ' attorney, this lookup alone decides whether the
                                                ' field is filled, unless the plaintiff is on the
                                                ' client side.
                                                oc = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(p.custom5)
                                            End If

                                            'Special case: if oc.id is zero and this party is the client, then get the case attorney info instead
                                            If oc.id = 0 AndAlso theCase.clientPosition = p.positionInCase Then
                                                Dim DefAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                                Dim DefFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
                                                oc.fullName = DefAttorney.fullName
                                                oc.bboNum = DefAttorney.bboNum
                                                oc.email = DefAttorney.email
                                                oc.address1 = DefFirm.address1
                                                oc.address2 = DefFirm.address2
                                                oc.city = DefFirm.city
                                                oc.state = DefFirm.state
                                                oc.stateFull = DefFirm.stateFull
                                                oc.zip = DefFirm.zip
                                                oc.phone = DefFirm.phone
                                                oc.fax = DefFirm.fax
                                                oc.id = 1 'not zero, but not valid
                                            End If

                                            'Fill if the record is valid
                                            If oc.id <> 0 Then
                                                FillOpposingCounselExcel(fieldName, info.field_code, oc)
                                            End If

                                    End Select
                                End If
                                p = Nothing
                            End If

                        ' Indexes femalePlaintiffs, which holds plaintiffs whose gender code is
                        ' "0". A plaintiff with an unset gender is reachable through PE but never
                        ' through MPE or FPE.
                        Case "FPE" 'Female petition element
                            If info.prefix_number <= femalePlaintiffs.Count Then
                                Dim p As BranoBexDB.Divorce.Common.Party = femalePlaintiffs.Item(info.prefix_number - 1)

                                If info.subprefix.Length = 0 Then 'skip prefix
                                    FillPartyExcel(fieldName, info.field_code, femalePlaintiffs.Item(info.prefix_number - 1))
                                Else
                                    Select Case info.subprefix
                                        Case "AT" 'Client's opposing counsel - not represented
                                            Dim oc As New BranoBexDB.Divorce.Common.OpposingCounsel
                                            'First check if this is an attorney in my firm
                                            If BranoBexDB.Attorney.IsAttorneyInMyFirm(p.custom5) Then
                                                Dim OCAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(p.custom5)
                                                Dim OCFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
                                                oc.fullName = OCAttorney.fullName
                                                oc.bboNum = OCAttorney.bboNum
                                                oc.email = OCAttorney.email
                                                oc.address1 = OCFirm.address1
                                                oc.address2 = OCFirm.address2
                                                oc.city = OCFirm.city
                                                oc.state = OCFirm.state
                                                oc.stateFull = OCFirm.stateFull
                                                oc.zip = OCFirm.zip
                                                oc.phone = OCFirm.phone
                                                oc.fax = OCFirm.fax
                                                oc.id = 1 'not zero, but not valid
                                            Else
                                                oc = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(p.custom5)
                                            End If

                                            'Special case: if oc.id is zero and this party is the client, then get the case attorney info instead
                                            If oc.id = 0 AndAlso theCase.clientPosition = p.positionInCase Then
                                                Dim DefAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                                Dim DefFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
                                                oc.fullName = DefAttorney.fullName
                                                oc.bboNum = DefAttorney.bboNum
                                                oc.email = DefAttorney.email
                                                oc.address1 = DefFirm.address1
                                                oc.address2 = DefFirm.address2
                                                oc.city = DefFirm.city
                                                oc.state = DefFirm.state
                                                oc.stateFull = DefFirm.stateFull
                                                oc.zip = DefFirm.zip
                                                oc.phone = DefFirm.phone
                                                oc.fax = DefFirm.fax
                                                oc.id = 1 'not zero, but not valid
                                            End If

                                            'Fill if the record is valid
                                            If oc.id <> 0 Then
                                                FillOpposingCounselExcel(fieldName, info.field_code, oc)
                                            End If

                                    End Select
                                End If
                                p = Nothing
                            End If

                        ' Indexes defendants in GetParties order. RE1 is the first defendant
                        ' whatever its gender or custodial status.
                        Case "RE" 'Respondent element
                            If info.prefix_number <= defendants.Count Then
                                Dim p As BranoBexDB.Divorce.Common.Party = defendants.Item(info.prefix_number - 1)

                                If info.subprefix.Length = 0 Then 'skip prefix
                                    FillPartyExcel(fieldName, info.field_code, defendants.Item(info.prefix_number - 1))
                                Else
                                    Select Case info.subprefix
                                        Case "AT" 'Client's opposing counsel - not represented
                                            Dim oc As New BranoBexDB.Divorce.Common.OpposingCounsel
                                            'First check if this is an attorney in my firm
                                            If BranoBexDB.Attorney.IsAttorneyInMyFirm(p.custom5) Then
                                                Dim OCAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(p.custom5)
                                                Dim OCFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
                                                oc.fullName = OCAttorney.fullName
                                                oc.bboNum = OCAttorney.bboNum
                                                oc.email = OCAttorney.email
                                                oc.address1 = OCFirm.address1
                                                oc.address2 = OCFirm.address2
                                                oc.city = OCFirm.city
                                                oc.state = OCFirm.state
                                                oc.stateFull = OCFirm.stateFull
                                                oc.zip = OCFirm.zip
                                                oc.phone = OCFirm.phone
                                                oc.fax = OCFirm.fax
                                                oc.id = 1 'not zero, but not valid
                                            Else
                                                oc = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(p.custom5)
                                            End If

                                            'Special case: if oc.id is zero and this party is the client, then get the case attorney info instead
                                            If oc.id = 0 AndAlso theCase.clientPosition = p.positionInCase Then
                                                Dim DefAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                                Dim DefFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
                                                oc.fullName = DefAttorney.fullName
                                                oc.bboNum = DefAttorney.bboNum
                                                oc.email = DefAttorney.email
                                                oc.address1 = DefFirm.address1
                                                oc.address2 = DefFirm.address2
                                                oc.city = DefFirm.city
                                                oc.state = DefFirm.state
                                                oc.stateFull = DefFirm.stateFull
                                                oc.zip = DefFirm.zip
                                                oc.phone = DefFirm.phone
                                                oc.fax = DefFirm.fax
                                                oc.id = 1 'not zero, but not valid
                                            End If

                                            'Fill if the record is valid
                                            If oc.id <> 0 Then
                                                FillOpposingCounselExcel(fieldName, info.field_code, oc)
                                            End If

                                    End Select
                                End If
                                p = Nothing
                            End If

                        ' Indexes defendantCustodians, which holds defendants who are the mother
                        ' or father of at least one flagged child.
                        Case "PRE" 'Party respondent element
                            If info.prefix_number <= defendantCustodians.Count Then
                                ' The same party can be reached through RE, PRE, MRE or FRE, CL or
                                ' OP, and HU or WI, each with its own number depending on the
                                ' list.
                                Dim p As BranoBexDB.Divorce.Common.Party = defendantCustodians.Item(info.prefix_number - 1)

                                If info.subprefix.Length = 0 Then 'skip prefix
                                    FillPartyExcel(fieldName, info.field_code, defendantCustodians.Item(info.prefix_number - 1))
                                Else
                                    Select Case info.subprefix
                                        Case "AT" 'Client's opposing counsel - not represented
                                            Dim oc As New BranoBexDB.Divorce.Common.OpposingCounsel
                                            'First check if this is an attorney in my firm
                                            If BranoBexDB.Attorney.IsAttorneyInMyFirm(p.custom5) Then
                                                Dim OCAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(p.custom5)
                                                Dim OCFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
                                                oc.fullName = OCAttorney.fullName
                                                oc.bboNum = OCAttorney.bboNum
                                                oc.email = OCAttorney.email
                                                oc.address1 = OCFirm.address1
                                                oc.address2 = OCFirm.address2
                                                oc.city = OCFirm.city
                                                oc.state = OCFirm.state
                                                oc.stateFull = OCFirm.stateFull
                                                oc.zip = OCFirm.zip
                                                oc.phone = OCFirm.phone
                                                oc.fax = OCFirm.fax
                                                oc.id = 1 'not zero, but not valid
                                            Else
                                                oc = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(p.custom5)
                                            End If

                                            'Special case: if oc.id is zero and this party is the client, then get the case attorney info instead
                                            If oc.id = 0 AndAlso theCase.clientPosition = p.positionInCase Then
                                                Dim DefAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                                Dim DefFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
                                                oc.fullName = DefAttorney.fullName
                                                oc.bboNum = DefAttorney.bboNum
                                                oc.email = DefAttorney.email
                                                oc.address1 = DefFirm.address1
                                                oc.address2 = DefFirm.address2
                                                oc.city = DefFirm.city
                                                oc.state = DefFirm.state
                                                oc.stateFull = DefFirm.stateFull
                                                oc.zip = DefFirm.zip
                                                oc.phone = DefFirm.phone
                                                oc.fax = DefFirm.fax
                                                oc.id = 1 'not zero, but not valid
                                            End If

                                            'Fill if the record is valid
                                            If oc.id <> 0 Then
                                                FillOpposingCounselExcel(fieldName, info.field_code, oc)
                                            End If

                                    End Select
                                End If
                                p = Nothing
                            End If

                        ' Indexes defendantNonCustodians, which holds defendants who are the
                        ' parent of no flagged child.
                        Case "NPR" 'Non-petitioner respondent
                            If info.prefix_number <= defendantNonCustodians.Count Then
                                Dim p As BranoBexDB.Divorce.Common.Party = defendantNonCustodians.Item(info.prefix_number - 1)

                                If info.subprefix.Length = 0 Then 'skip prefix
                                    FillPartyExcel(fieldName, info.field_code, defendantNonCustodians.Item(info.prefix_number - 1))
                                Else
                                    Select Case info.subprefix
                                        Case "AT" 'Client's opposing counsel - not represented
                                            Dim oc As New BranoBexDB.Divorce.Common.OpposingCounsel
                                            'First check if this is an attorney in my firm
                                            If BranoBexDB.Attorney.IsAttorneyInMyFirm(p.custom5) Then
                                                Dim OCAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(p.custom5)
                                                Dim OCFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
                                                oc.fullName = OCAttorney.fullName
                                                oc.bboNum = OCAttorney.bboNum
                                                oc.email = OCAttorney.email
                                                oc.address1 = OCFirm.address1
                                                oc.address2 = OCFirm.address2
                                                oc.city = OCFirm.city
                                                oc.state = OCFirm.state
                                                oc.stateFull = OCFirm.stateFull
                                                oc.zip = OCFirm.zip
                                                oc.phone = OCFirm.phone
                                                oc.fax = OCFirm.fax
                                                oc.id = 1 'not zero, but not valid
                                            Else
                                                ' A non-custodian defendant's counsel comes from the
                                                ' same custom5 reference used by every other party
                                                ' prefix. Which list a party is in changes only its
                                                ' number, not how its counsel is found.
                                                oc = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(p.custom5)
                                            End If

                                            'Special case: if oc.id is zero and this party is the client, then get the case attorney info instead
                                            If oc.id = 0 AndAlso theCase.clientPosition = p.positionInCase Then
                                                Dim DefAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                                Dim DefFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
                                                oc.fullName = DefAttorney.fullName
                                                oc.bboNum = DefAttorney.bboNum
                                                oc.email = DefAttorney.email
                                                oc.address1 = DefFirm.address1
                                                oc.address2 = DefFirm.address2
                                                oc.city = DefFirm.city
                                                oc.state = DefFirm.state
                                                oc.stateFull = DefFirm.stateFull
                                                oc.zip = DefFirm.zip
                                                oc.phone = DefFirm.phone
                                                oc.fax = DefFirm.fax
                                                oc.id = 1 'not zero, but not valid
                                            End If

                                            'Fill if the record is valid
                                            If oc.id <> 0 Then
                                                FillOpposingCounselExcel(fieldName, info.field_code, oc)
                                            End If

                                    End Select
                                End If
                                p = Nothing
                            End If

                        ' Indexes maleDefendants, which holds defendants whose gender code is "1".
                        Case "MRE" 'Male respondent element
                            If info.prefix_number <= maleDefendants.Count Then
                                Dim p As BranoBexDB.Divorce.Common.Party = maleDefendants.Item(info.prefix_number - 1)

                                If info.subprefix.Length = 0 Then 'skip prefix
                                    FillPartyExcel(fieldName, info.field_code, maleDefendants.Item(info.prefix_number - 1))
                                Else
                                    Select Case info.subprefix
                                        Case "AT" 'Client's opposing counsel - not represented
                                            Dim oc As New BranoBexDB.Divorce.Common.OpposingCounsel
                                            'First check if this is an attorney in my firm
                                            If BranoBexDB.Attorney.IsAttorneyInMyFirm(p.custom5) Then
                                                Dim OCAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(p.custom5)
                                                Dim OCFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
                                                oc.fullName = OCAttorney.fullName
                                                oc.bboNum = OCAttorney.bboNum
                                                oc.email = OCAttorney.email
                                                oc.address1 = OCFirm.address1
                                                oc.address2 = OCFirm.address2
                                                oc.city = OCFirm.city
                                                oc.state = OCFirm.state
                                                oc.stateFull = OCFirm.stateFull
                                                oc.zip = OCFirm.zip
                                                oc.phone = OCFirm.phone
                                                oc.fax = OCFirm.fax
                                                oc.id = 1 'not zero, but not valid
                                            Else
                                                oc = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(p.custom5)
                                            End If

                                            'Special case: if oc.id is zero and this party is the client, then get the case attorney info instead
                                            If oc.id = 0 AndAlso theCase.clientPosition = p.positionInCase Then
                                                Dim DefAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                                Dim DefFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
                                                oc.fullName = DefAttorney.fullName
                                                oc.bboNum = DefAttorney.bboNum
                                                oc.email = DefAttorney.email
                                                oc.address1 = DefFirm.address1
                                                oc.address2 = DefFirm.address2
                                                oc.city = DefFirm.city
                                                oc.state = DefFirm.state
                                                oc.stateFull = DefFirm.stateFull
                                                oc.zip = DefFirm.zip
                                                oc.phone = DefFirm.phone
                                                oc.fax = DefFirm.fax
                                                oc.id = 1 'not zero, but not valid
                                            End If

                                            'Fill if the record is valid
                                            If oc.id <> 0 Then
                                                FillOpposingCounselExcel(fieldName, info.field_code, oc)
                                            End If

                                    End Select
                                End If
                                p = Nothing
                            End If

                        ' Indexes femaleDefendants, which holds defendants whose gender code is
                        ' "0".
                        Case "FRE" 'Female respondent element
                            If info.prefix_number <= femaleDefendants.Count Then
                                Dim p As BranoBexDB.Divorce.Common.Party = femaleDefendants.Item(info.prefix_number - 1)

                                If info.subprefix.Length = 0 Then 'skip prefix
                                    FillPartyExcel(fieldName, info.field_code, femaleDefendants.Item(info.prefix_number - 1))
                                Else
                                    Select Case info.subprefix
                                        Case "AT" 'Client's opposing counsel - not represented
                                            Dim oc As New BranoBexDB.Divorce.Common.OpposingCounsel
                                            'First check if this is an attorney in my firm
                                            If BranoBexDB.Attorney.IsAttorneyInMyFirm(p.custom5) Then
                                                Dim OCAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(p.custom5)
                                                Dim OCFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
                                                oc.fullName = OCAttorney.fullName
                                                oc.bboNum = OCAttorney.bboNum
                                                oc.email = OCAttorney.email
                                                oc.address1 = OCFirm.address1
                                                oc.address2 = OCFirm.address2
                                                oc.city = OCFirm.city
                                                oc.state = OCFirm.state
                                                oc.stateFull = OCFirm.stateFull
                                                oc.zip = OCFirm.zip
                                                oc.phone = OCFirm.phone
                                                oc.fax = OCFirm.fax
                                                oc.id = 1 'not zero, but not valid
                                            Else
                                                oc = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(p.custom5)
                                            End If

                                            'Special case: if oc.id is zero and this party is the client, then get the case attorney info instead
                                            If oc.id = 0 AndAlso theCase.clientPosition = p.positionInCase Then
                                                Dim DefAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                                Dim DefFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
                                                oc.fullName = DefAttorney.fullName
                                                oc.bboNum = DefAttorney.bboNum
                                                oc.email = DefAttorney.email
                                                oc.address1 = DefFirm.address1
                                                oc.address2 = DefFirm.address2
                                                oc.city = DefFirm.city
                                                oc.state = DefFirm.state
                                                oc.stateFull = DefFirm.stateFull
                                                oc.zip = DefFirm.zip
                                                oc.phone = DefFirm.phone
                                                oc.fax = DefFirm.fax
                                                oc.id = 1 'not zero, but not valid
                                            End If

                                            'Fill if the record is valid
                                            If oc.id <> 0 Then
                                                FillOpposingCounselExcel(fieldName, info.field_code, oc)
                                            End If

                                    End Select
                                End If
                                p = Nothing
                            End If

                        ' Indexes maleParties, so HU spans both sides and any other position. For
                        ' example, with a female plaintiff and a male defendant, HU1 is the
                        ' defendant.
                        Case "HU" 'Husband
                            If info.prefix_number <= maleParties.Count Then
                                Dim p As BranoBexDB.Divorce.Common.Party = maleParties.Item(info.prefix_number - 1)

                                If info.subprefix.Length = 0 Then 'skip prefix
                                    FillPartyExcel(fieldName, info.field_code, maleParties.Item(info.prefix_number - 1))
                                Else
                                    Select Case info.subprefix
                                        Case "AT" 'Client's opposing counsel - not represented
                                            Dim oc As New BranoBexDB.Divorce.Common.OpposingCounsel
                                            'First check if this is an attorney in my firm
                                            If BranoBexDB.Attorney.IsAttorneyInMyFirm(p.custom5) Then
                                                Dim OCAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(p.custom5)
                                                Dim OCFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
                                                oc.fullName = OCAttorney.fullName
                                                oc.bboNum = OCAttorney.bboNum
                                                oc.email = OCAttorney.email
                                                oc.address1 = OCFirm.address1
                                                oc.address2 = OCFirm.address2
                                                oc.city = OCFirm.city
                                                oc.state = OCFirm.state
                                                oc.stateFull = OCFirm.stateFull
                                                oc.zip = OCFirm.zip
                                                oc.phone = OCFirm.phone
                                                oc.fax = OCFirm.fax
                                                oc.id = 1 'not zero, but not valid
                                            Else
                                                oc = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(p.custom5)
                                            End If

                                            'Special case: if oc.id is zero and this party is the client, then get the case attorney info instead
                                            If oc.id = 0 AndAlso theCase.clientPosition = p.positionInCase Then
                                                Dim DefAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                                Dim DefFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
                                                oc.fullName = DefAttorney.fullName
                                                oc.bboNum = DefAttorney.bboNum
                                                oc.email = DefAttorney.email
                                                oc.address1 = DefFirm.address1
                                                oc.address2 = DefFirm.address2
                                                oc.city = DefFirm.city
                                                oc.state = DefFirm.state
                                                oc.stateFull = DefFirm.stateFull
                                                oc.zip = DefFirm.zip
                                                oc.phone = DefFirm.phone
                                                oc.fax = DefFirm.fax
                                                oc.id = 1 'not zero, but not valid
                                            End If

                                            'Fill if the record is valid
                                            If oc.id <> 0 Then
                                                FillOpposingCounselExcel(fieldName, info.field_code, oc)
                                            End If

                                    End Select
                                End If
                                p = Nothing
                            End If

                        ' Indexes femaleParties. In a case with two parties of the same gender,
                        ' WI2 or HU2 reaches the second one, and the other prefix finds nothing.
                        Case "WI" 'Wife
                            If info.prefix_number <= femaleParties.Count Then
                                Dim p As BranoBexDB.Divorce.Common.Party = femaleParties.Item(info.prefix_number - 1)

                                If info.subprefix.Length = 0 Then 'skip prefix
                                    FillPartyExcel(fieldName, info.field_code, femaleParties.Item(info.prefix_number - 1))
                                Else
                                    Select Case info.subprefix
                                        Case "AT" 'Client's opposing counsel - not represented
                                            Dim oc As New BranoBexDB.Divorce.Common.OpposingCounsel
                                            'First check if this is an attorney in my firm
                                            If BranoBexDB.Attorney.IsAttorneyInMyFirm(p.custom5) Then
                                                Dim OCAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(p.custom5)
                                                Dim OCFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
                                                oc.fullName = OCAttorney.fullName
                                                oc.bboNum = OCAttorney.bboNum
                                                oc.email = OCAttorney.email
                                                oc.address1 = OCFirm.address1
                                                oc.address2 = OCFirm.address2
                                                oc.city = OCFirm.city
                                                oc.state = OCFirm.state
                                                oc.stateFull = OCFirm.stateFull
                                                oc.zip = OCFirm.zip
                                                oc.phone = OCFirm.phone
                                                oc.fax = OCFirm.fax
                                                oc.id = 1 'not zero, but not valid
                                            Else
                                                oc = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(p.custom5)
                                            End If

                                            'Special case: if oc.id is zero and this party is the client, then get the case attorney info instead
                                            If oc.id = 0 AndAlso theCase.clientPosition = p.positionInCase Then
                                                Dim DefAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                                Dim DefFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
                                                oc.fullName = DefAttorney.fullName
                                                oc.bboNum = DefAttorney.bboNum
                                                oc.email = DefAttorney.email
                                                oc.address1 = DefFirm.address1
                                                oc.address2 = DefFirm.address2
                                                oc.city = DefFirm.city
                                                oc.state = DefFirm.state
                                                oc.stateFull = DefFirm.stateFull
                                                oc.zip = DefFirm.zip
                                                oc.phone = DefFirm.phone
                                                oc.fax = DefFirm.fax
                                                oc.id = 1 'not zero, but not valid
                                            End If

                                            'Fill if the record is valid
                                            If oc.id <> 0 Then
                                                FillOpposingCounselExcel(fieldName, info.field_code, oc)
                                            End If

                                    End Select
                                End If
                                p = Nothing
                            End If

                        ' Indexes clientParties, whose membership depends on
                        ' theCase.clientPosition rather than on a fixed side.
                        Case "CL" 'Client element
                            If info.prefix_number <= clientParties.Count Then
                                Dim p As BranoBexDB.Divorce.Common.Party = clientParties.Item(info.prefix_number - 1)

                                If info.subprefix.Length = 0 Then 'skip prefix
                                    FillPartyExcel(fieldName, info.field_code, clientParties.Item(info.prefix_number - 1))
                                Else
                                    Select Case info.subprefix
                                        Case "AT" 'Client's opposing counsel - not represented
                                            Dim oc As New BranoBexDB.Divorce.Common.OpposingCounsel
                                            'First check if this is an attorney in my firm
                                            If BranoBexDB.Attorney.IsAttorneyInMyFirm(p.custom5) Then
                                                Dim OCAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(p.custom5)
                                                Dim OCFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
                                                oc.fullName = OCAttorney.fullName
                                                oc.bboNum = OCAttorney.bboNum
                                                oc.email = OCAttorney.email
                                                oc.address1 = OCFirm.address1
                                                oc.address2 = OCFirm.address2
                                                oc.city = OCFirm.city
                                                oc.state = OCFirm.state
                                                oc.stateFull = OCFirm.stateFull
                                                oc.zip = OCFirm.zip
                                                oc.phone = OCFirm.phone
                                                oc.fax = OCFirm.fax
                                                oc.id = 1 'not zero, but not valid
                                            Else
                                                oc = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(p.custom5)
                                            End If

                                            'Special case: if oc.id is zero and this party is the client, then get the case attorney info instead
                                            If oc.id = 0 AndAlso theCase.clientPosition = p.positionInCase Then
                                                Dim DefAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                                Dim DefFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
                                                oc.fullName = DefAttorney.fullName
                                                oc.bboNum = DefAttorney.bboNum
                                                oc.email = DefAttorney.email
                                                oc.address1 = DefFirm.address1
                                                oc.address2 = DefFirm.address2
                                                oc.city = DefFirm.city
                                                oc.state = DefFirm.state
                                                oc.stateFull = DefFirm.stateFull
                                                oc.zip = DefFirm.zip
                                                oc.phone = DefFirm.phone
                                                oc.fax = DefFirm.fax
                                                oc.id = 1 'not zero, but not valid
                                            End If

                                            'Fill if the record is valid
                                            If oc.id <> 0 Then
                                                FillOpposingCounselExcel(fieldName, info.field_code, oc)
                                            End If

                                    End Select
                                End If
                                p = Nothing
                            End If

                        ' Indexes opposingParties. For these parties the position test after the
                        ' lookup never passes, so a missing counsel record leaves the field
                        ' unfilled.
                        Case "OP" 'Other party element
                            If info.prefix_number <= opposingParties.Count Then
                                Dim p As BranoBexDB.Divorce.Common.Party = opposingParties.Item(info.prefix_number - 1)

                                If info.subprefix.Length = 0 Then 'skip prefix
                                    FillPartyExcel(fieldName, info.field_code, opposingParties.Item(info.prefix_number - 1))
                                Else
                                    Select Case info.subprefix
                                        Case "AT" 'Client's opposing counsel - not represented
                                            Dim oc As New BranoBexDB.Divorce.Common.OpposingCounsel
                                            'First check if this is an attorney in my firm
                                            If BranoBexDB.Attorney.IsAttorneyInMyFirm(p.custom5) Then
                                                Dim OCAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(p.custom5)
                                                Dim OCFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
                                                oc.fullName = OCAttorney.fullName
                                                oc.bboNum = OCAttorney.bboNum
                                                oc.email = OCAttorney.email
                                                oc.address1 = OCFirm.address1
                                                oc.address2 = OCFirm.address2
                                                oc.city = OCFirm.city
                                                oc.state = OCFirm.state
                                                oc.stateFull = OCFirm.stateFull
                                                oc.zip = OCFirm.zip
                                                oc.phone = OCFirm.phone
                                                oc.fax = OCFirm.fax
                                                oc.id = 1 'not zero, but not valid
                                            Else
                                                oc = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(p.custom5)
                                            End If

                                            'Special case: if oc.id is zero and this party is the client, then get the case attorney info instead
                                            If oc.id = 0 AndAlso theCase.clientPosition = p.positionInCase Then
                                                Dim DefAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                                Dim DefFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
                                                oc.fullName = DefAttorney.fullName
                                                oc.bboNum = DefAttorney.bboNum
                                                oc.email = DefAttorney.email
                                                oc.address1 = DefFirm.address1
                                                oc.address2 = DefFirm.address2
                                                oc.city = DefFirm.city
                                                oc.state = DefFirm.state
                                                oc.stateFull = DefFirm.stateFull
                                                oc.zip = DefFirm.zip
                                                oc.phone = DefFirm.phone
                                                oc.fax = DefFirm.fax
                                                oc.id = 1 'not zero, but not valid
                                            End If

                                            'Fill if the record is valid
                                            If oc.id <> 0 Then
                                                FillOpposingCounselExcel(fieldName, info.field_code, oc)
                                            End If

                                    End Select
                                End If
                                p = Nothing
                            End If

                        ' Indexes partyChildren, which holds all flagged children. An empty
                        ' subprefix fills a child value through FillChildExcel, while BM and BF
                        ' fill values of the child's mother or father.
                        Case "CH" 'Child element
                            If info.prefix_number <= partyChildren.Count Then
                                Dim c As BranoBexDB.Divorce.Common.Child = partyChildren.Item(info.prefix_number - 1)

                                If info.subprefix.Length = 0 Then 'skip prefix
                                    FillChildExcel(fieldName, info.field_code, partyChildren.Item(info.prefix_number - 1))
                                Else
                                    Select Case info.subprefix
                                        Case "BM" 'Childs mother
                                            ' The new Party is replaced right away by the GetParty
                                            ' result. The mother is loaded by id rather than
                                            ' searched for in allParties, so a fresh read is made
                                            ' for each BM field.
                                            Dim p As New BranoBexDB.Divorce.Common.Party
                                            p = BranoBexDB.Divorce.Common.Party.GetParty(c.mRef)
                                            FillPartyExcel(fieldName, info.field_code, p)

                                        Case "BF" 'Childs father
                                            Dim p As New BranoBexDB.Divorce.Common.Party
                                            ' bfRef is the same reference the custodian pass
                                            ' matches against party ids. A BF field therefore
                                            ' fills values of the party counted as that child's
                                            ' father.
                                            p = BranoBexDB.Divorce.Common.Party.GetParty(c.bfRef)
                                            FillPartyExcel(fieldName, info.field_code, p)

                                    End Select

                                End If
                                c = Nothing
                            End If

                        ' Indexes childrenFromThisRelationship. CCH1 is the first flagged child
                        ' with CommonBirth set, whatever its age.
                        Case "CCH" 'Child element
                            If info.prefix_number <= childrenFromThisRelationship.Count Then
                                Dim c As BranoBexDB.Divorce.Common.Child = childrenFromThisRelationship.Item(info.prefix_number - 1)

                                If info.subprefix.Length = 0 Then 'skip prefix
                                    FillChildExcel(fieldName, info.field_code, childrenFromThisRelationship.Item(info.prefix_number - 1))
                                Else
                                    Select Case info.subprefix
                                        Case "BM" 'Childs mother
                                            Dim p As New BranoBexDB.Divorce.Common.Party
                                            p = BranoBexDB.Divorce.Common.Party.GetParty(c.mRef)
                                            FillPartyExcel(fieldName, info.field_code, p)

                                        Case "BF" 'Childs father
                                            Dim p As New BranoBexDB.Divorce.Common.Party
                                            p = BranoBexDB.Divorce.Common.Party.GetParty(c.bfRef)
                                            FillPartyExcel(fieldName, info.field_code, p)

                                    End Select

                                End If
                                c = Nothing
                            End If

                        ' Indexes childrenBefore, which holds flagged children without
                        ' CommonBirth. Their BM or BF can be a party outside the custodian lists
                        ' only if that party's id is not among the case's parties.
                        Case "NCH" 'Child element
                            If info.prefix_number <= childrenBefore.Count Then
                                Dim c As BranoBexDB.Divorce.Common.Child = childrenBefore.Item(info.prefix_number - 1)

                                If info.subprefix.Length = 0 Then 'skip prefix
                                    FillChildExcel(fieldName, info.field_code, childrenBefore.Item(info.prefix_number - 1))
                                Else
                                    Select Case info.subprefix
                                        Case "BM" 'Childs mother
                                            Dim p As New BranoBexDB.Divorce.Common.Party
                                            p = BranoBexDB.Divorce.Common.Party.GetParty(c.mRef)
                                            FillPartyExcel(fieldName, info.field_code, p)

                                        Case "BF" 'Childs father
                                            Dim p As New BranoBexDB.Divorce.Common.Party
                                            p = BranoBexDB.Divorce.Common.Party.GetParty(c.bfRef)
                                            FillPartyExcel(fieldName, info.field_code, p)

                                    End Select

                                End If
                                c = Nothing
                            End If

                        ' Indexes allMinors, which holds flagged children under 18 by numeric age,
                        ' with both birth groups mixed in GetChildren order.
                        Case "MCH" 'Child element
                            If info.prefix_number <= allMinors.Count Then
                                Dim c As BranoBexDB.Divorce.Common.Child = allMinors.Item(info.prefix_number - 1)

                                If info.subprefix.Length = 0 Then 'skip prefix
                                    FillChildExcel(fieldName, info.field_code, allMinors.Item(info.prefix_number - 1))
                                Else
                                    Select Case info.subprefix
                                        Case "BM" 'Childs mother
                                            Dim p As New BranoBexDB.Divorce.Common.Party
                                            p = BranoBexDB.Divorce.Common.Party.GetParty(c.mRef)
                                            FillPartyExcel(fieldName, info.field_code, p)

                                        Case "BF" 'Childs father
                                            Dim p As New BranoBexDB.Divorce.Common.Party
                                            p = BranoBexDB.Divorce.Common.Party.GetParty(c.bfRef)
                                            FillPartyExcel(fieldName, info.field_code, p)

                                    End Select

                                End If
                                c = Nothing
                            End If

                        ' Indexes minorsFromThisRelationship. For example, with flagged children
                        ' aged 20 and 10 and both born of this relationship, MCC1 is the
                        ' 10-year-old while CCH1 is the 20-year-old.
                        Case "MCC" 'Child element
                            If info.prefix_number <= minorsFromThisRelationship.Count Then
                                Dim c As BranoBexDB.Divorce.Common.Child = minorsFromThisRelationship.Item(info.prefix_number - 1)

                                If info.subprefix.Length = 0 Then 'skip prefix
                                    FillChildExcel(fieldName, info.field_code, minorsFromThisRelationship.Item(info.prefix_number - 1))
                                Else
                                    Select Case info.subprefix
                                        Case "BM" 'Childs mother
                                            Dim p As New BranoBexDB.Divorce.Common.Party
                                            p = BranoBexDB.Divorce.Common.Party.GetParty(c.mRef)
                                            FillPartyExcel(fieldName, info.field_code, p)

                                        Case "BF" 'Childs father
                                            Dim p As New BranoBexDB.Divorce.Common.Party
                                            p = BranoBexDB.Divorce.Common.Party.GetParty(c.bfRef)
                                            FillPartyExcel(fieldName, info.field_code, p)

                                    End Select

                                End If
                                c = Nothing
                            End If

                        ' Indexes minorsBefore, which holds flagged minors without CommonBirth.
                        Case "MNC" 'Child element
                            If info.prefix_number <= minorsBefore.Count Then
                                Dim c As BranoBexDB.Divorce.Common.Child = minorsBefore.Item(info.prefix_number - 1)

                                If info.subprefix.Length = 0 Then 'skip prefix
                                    FillChildExcel(fieldName, info.field_code, minorsBefore.Item(info.prefix_number - 1))
                                Else
                                    Select Case info.subprefix
                                        Case "BM" 'Childs mother
                                            Dim p As New BranoBexDB.Divorce.Common.Party
                                            p = BranoBexDB.Divorce.Common.Party.GetParty(c.mRef)
                                            FillPartyExcel(fieldName, info.field_code, p)

                                        Case "BF" 'Childs father
                                            Dim p As New BranoBexDB.Divorce.Common.Party
                                            p = BranoBexDB.Divorce.Common.Party.GetParty(c.bfRef)
                                            FillPartyExcel(fieldName, info.field_code, p)

                                    End Select

                                End If
                                c = Nothing
                            End If


                        ' Indexes adultDependents, which holds flagged children aged 18 or more
                        ' with AdultDependent set.
                        Case "DCH" 'Child element
                            If info.prefix_number <= adultDependents.Count Then
                                Dim c As BranoBexDB.Divorce.Common.Child = adultDependents.Item(info.prefix_number - 1)

                                If info.subprefix.Length = 0 Then 'skip prefix
                                    FillChildExcel(fieldName, info.field_code, adultDependents.Item(info.prefix_number - 1))
                                Else
                                    Select Case info.subprefix
                                        Case "BM" 'Childs mother
                                            Dim p As New BranoBexDB.Divorce.Common.Party
                                            p = BranoBexDB.Divorce.Common.Party.GetParty(c.mRef)
                                            FillPartyExcel(fieldName, info.field_code, p)

                                        Case "BF" 'Childs father
                                            Dim p As New BranoBexDB.Divorce.Common.Party
                                            p = BranoBexDB.Divorce.Common.Party.GetParty(c.bfRef)
                                            FillPartyExcel(fieldName, info.field_code, p)

                                    End Select

                                End If
                                c = Nothing
                            End If

                        ' CASE fields use no number. With no subprefix, field_code maps straight
                        ' to a case property or to one of the joined name strings, and an unknown
                        ' code leads to no fill.
                        Case "CASE"
                            If info.subprefix.Length = 0 Then
                                Select Case info.field_code
                                    '-----ACTIVE CASE INFORMATION-----
                                    Case "CNTY"
                                        ' Case properties are passed to FillCell exactly as stored
                                        ' on theCase, with no formatting here.
                                        MergeUtils.FillCell(fieldName, theCase.county)
                                    Case "CIRC"
                                        ' CIRC is filled from the generic custom3 property, just
                                        ' as TOWN is filled from custom4.
                                        MergeUtils.FillCell(fieldName, theCase.custom3)
                                    Case "DOCK"
                                        MergeUtils.FillCell(fieldName, theCase.docketNo)
                                    Case "DIST"
                                        MergeUtils.FillCell(fieldName, theCase.division)
                                    Case "DOM"
                                        ' The date of marriage and the last married date are
                                        ' passed unformatted, so how they appear in the sheet
                                        ' rests with FillCell.
                                        MergeUtils.FillCell(fieldName, theCase.dateOfMarriage)
                                    Case "DOS"
                                        MergeUtils.FillCell(fieldName, theCase.marriedLastDate)
                                    Case "MCIT"
                                        MergeUtils.FillCell(fieldName, theCase.cityOfMarriage)
                                    Case "MSTA"
                                        MergeUtils.FillCell(fieldName, theCase.stateOfMarriage)
                                    Case "MSTF"
                                        MergeUtils.FillCell(fieldName, theCase.stateOfMarriageFull)
                                    Case "MCOU"
                                        MergeUtils.FillCell(fieldName, theCase.countyOfMarriage)
                                    Case "MCTR"
                                        MergeUtils.FillCell(fieldName, theCase.countryOfMarriage)
                                    Case "ALPE"
                                        ' ALPE writes the joined plaintiff names and ALRE the
                                        ' joined defendant names. An empty side yields an empty
                                        ' string rather than no fill call.
                                        MergeUtils.FillCell(fieldName, s_plaintiffChildren.ToString())
                                    Case "ALRE"
                                        MergeUtils.FillCell(fieldName, s_defendantChildren.ToString())
                                    Case "ALCL"
                                        MergeUtils.FillCell(fieldName, s_clientParties.ToString())
                                    Case "ALOP"
                                        MergeUtils.FillCell(fieldName, s_opposingParties.ToString())
                                    Case "ALCH"
                                        ' ALCH and ANCH write all flagged children in full-name
                                        ' and adopted-name form, in the same order.
                                        MergeUtils.FillCell(fieldName, s_allPartiesChildren.ToString())
                                    Case "ANCH"
                                        MergeUtils.FillCell(fieldName, s_allPartiesChildrenAdopted.ToString())
                                    Case "AMCC"
                                        ' These four codes write the joined minor names split by
                                        ' CommonBirth. Minors whose age is not numeric are absent
                                        ' from all of them.
                                        MergeUtils.FillCell(fieldName, s_minorsFromThisRelationship.ToString())
                                    Case "ANCC"
                                        MergeUtils.FillCell(fieldName, s_minorsFromThisRelationshipAdopted.ToString())
                                    Case "AMNC"
                                        MergeUtils.FillCell(fieldName, s_minorsBefore.ToString())
                                    Case "ANNC"
                                        MergeUtils.FillCell(fieldName, s_minorsBeforeAdopted.ToString())
                                    Case "ADCH"
                                        ' ADCH and ADAC write the joined adult-dependent names in
                                        ' full-name and adopted-name form.
                                        MergeUtils.FillCell(fieldName, s_adultDependents.ToString())
                                    Case "ADAC"
                                        MergeUtils.FillCell(fieldName, s_adultDependentsAdopted.ToString())

                                    Case "TOWN"
                                        MergeUtils.FillCell(fieldName, theCase.custom4)
                                End Select

                            Else
                                ' With a subprefix, a CASE field reads either the married address
                                ' (LA) or one of the child counts. An unknown subprefix or field
                                ' code leads to no fill.
                                Select Case info.subprefix
                                    '-----MARRIED ADDRESS-----
                                    Case "LA"
                                        ' The married address parts come from theCase, and STAD
                                        ' writes its combined MarriedAddressString.
                                        Select Case info.field_code
                                            Case "ADR1"
                                                MergeUtils.FillCell(fieldName, theCase.marriedAddress1)
                                            Case "ADR2"
                                                MergeUtils.FillCell(fieldName, theCase.marriedAddress2)
                                            Case "STAD"
                                                MergeUtils.FillCell(fieldName, theCase.MarriedAddressString)
                                            Case "CITY"
                                                MergeUtils.FillCell(fieldName, theCase.marriedCity)
                                            Case "STAT"
                                                MergeUtils.FillCell(fieldName, theCase.marriedState)
                                            Case "STFU"
                                                MergeUtils.FillCell(fieldName, theCase.marriedStateFull)
                                            Case "CNTY"
                                                MergeUtils.FillCell(fieldName, theCase.marriedCounty)
                                            Case "ZIP"
                                                MergeUtils.FillCell(fieldName, theCase.marriedZip)
                                        End Select

                                    '-----CUSTOM CHILD COUNT-----
                                    Case "CH"
                                        ' The counts are passed as Integers, unlike every other
                                        ' CASE value. A case with no flagged children writes 0.
                                        Select Case info.field_code
                                            Case "COUN"
                                                'fill in total number of children
                                                MergeUtils.FillCell(fieldName, partyChildren.Count)
                                        End Select

                                    'Minor children
                                    Case "MCH"
                                        ' allMinors.Count equals the sum of the MCC and MNC
                                        ' counts, and also the sum of the YCH and TCH counts.
                                        Select Case info.field_code
                                            Case "COUN"
                                                'fill in total number of minor children
                                                MergeUtils.FillCell(fieldName, allMinors.Count)
                                        End Select

                                        'Minor children from this relationship
                                    Case "MCC"
                                        Select Case info.field_code
                                            Case "COUN"
                                                'fill in total number of minor children from this relationship
                                                MergeUtils.FillCell(fieldName, minorsFromThisRelationship.Count)
                                        End Select

                                        'Minor children born before
                                    Case "MNC"
                                        Select Case info.field_code
                                            Case "COUN"
                                                'fill in total number of minor children born before
                                                MergeUtils.FillCell(fieldName, minorsBefore.Count)
                                        End Select

                                    ' YCH counts flagged children whose numeric age is below 12.
                                    Case "YCH"
                                        Select Case info.field_code
                                            Case "COUN"
                                                'fill in total number of children under 12
                                                MergeUtils.FillCell(fieldName, childrenUnder12.Count)
                                        End Select

                                    ' TCH counts flagged children aged 12 through 17, so a
                                    ' 12-year-old is counted here and not in YCH.
                                    Case "TCH"
                                        Select Case info.field_code
                                            Case "COUN"
                                                'fill in total number of minor children over 11
                                                MergeUtils.FillCell(fieldName, childrenOver11.Count)
                                        End Select

                                End Select
                            End If

                    End Select
                End If
            Next

            ' Reached only when every field ran without cancellation. It completes the percentage,
            ' which the last field will already have reported as 100 when the loop ran at least
            ' once.
            myBackgroundWorker.ReportProgress(100)

        End If
        ' Stops timing after a full run. A cancelled run leaves the method earlier, before this
        ' point.
        sw.Stop()
        Dim s1 As TimeSpan = sw.Elapsed


    End Sub


End Module
