' Fills the named cells of a workbook with data from one divorce case, running as BackgroundWorker
' work so it can report progress and stop on cancellation. MergeSpreadsheet first loads the case's
' parties and children and sorts them into many ArrayLists: by position, gender, client side,
' whether a party is the parent of a flagged child, age, and common birth. It then joins names
' from those lists into comma-separated strings. Next it walks each key of the module-level
' workbookFieldNames collection, lets GetFieldInfo split the key into prefix, 1-based
' prefix_number, subprefix and field_code, and passes the matching party, child, counsel record or
' string to FillPartyExcel, FillChildExcel, FillOpposingCounselExcel or FillCell. All sorting and
' joining must finish before the key loop, because each key only indexes into the prepared lists
' and strings.
Imports BranoBexDB
Imports BranoBexDB.Divorce.Common

Partial Module FLFamilyMerge

    ''' <summary>
    ''' Runs as the DoWork body for myBackgroundWorker, so progress goes out only through
    ''' ReportProgress and a stop is signalled back by setting e.Cancel. Several case fields are
    ''' used. theCase.index loads the parties and children. clientPosition splits the client's side
    ''' from the rest. aReference supplies the client-side attorney fallback. The remaining case
    ''' properties feed CASE keys. For a key whose prefix is not matched, or whose number runs past
    ''' its list, this method writes nothing.
    ''' </summary>
    Friend Sub MergeSpreadsheet(ByRef theCase As BranoBexDB.TLCase, ByRef myBackgroundWorker As System.ComponentModel.BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs)
        ' Times only the merge. It is started after every list and joined string is built, and
        ' stopped after the final progress report; the span is then read into a local.
        Dim stopWatch As System.Diagnostics.Stopwatch
        stopWatch = New System.Diagnostics.Stopwatch

        'Ensure that the progress bar is invoked
        myBackgroundWorker.ReportProgress(0)

        ' Parties whose positionInCase is exactly "Petitioner" or "Respondent", in the order
        ' GetParties returned them; this order is what the PE and RE numbers count in.
        Dim petitionerList As New ArrayList
        Dim respondentList As New ArrayList
        ' Each position is split by parenthood. A PR list holds parties who are the mother (mRef)
        ' or father (bfRef) of at least one flagged child. A PE list holds the rest of that
        ' position. A Petitioner or Respondent lands in exactly one of the four.
        Dim petPRList As New ArrayList
        Dim resPRList As New ArrayList
        Dim petPEList As New ArrayList
        Dim resPEList As New ArrayList
        ' Per-position gender lists: gender "1" goes to the M list and "0" to the F list. Any
        ' other gender value goes to neither, so such a party can only be reached through the
        ' position, parent and client-side prefixes.
        Dim petMList As New ArrayList
        Dim resMList As New ArrayList
        Dim PetFList As New ArrayList
        Dim ResFList As New ArrayList
        ' Gender lists across all positions, so a party whose position is neither Petitioner nor
        ' Respondent still appears here when its gender is "1" or "0".
        Dim maleList As New ArrayList
        Dim femaleList As New ArrayList
        ' petList holds parties whose positionInCase equals theCase.clientPosition. resList holds
        ' every other party, whatever its position. These two lists feed the CL and OP prefixes
        ' and the ALCL and ALOP strings.
        Dim petList As New ArrayList
        Dim resList As New ArrayList
        ' Flagged children are grouped into six lists: childrenList holds all, childrenList1
        ' minors, childrenList2 common-birth minors, childrenList3 other minors, childrenList4
        ' common birth of any age, and childrenList5 not common birth of any age. One child may
        ' sit in several lists at once.
        Dim childrenList As New ArrayList
        Dim childrenList1 As New ArrayList
        Dim childrenList2 As New ArrayList
        Dim childrenList3 As New ArrayList
        Dim childrenList4 As New ArrayList
        Dim childrenList5 As New ArrayList
        ' Flagged children whose numeric age is 18 or more and that are marked AdultDependent.
        Dim adultList As New ArrayList
        ' The empty list made here is replaced by the result of GetParties before it is ever read.
        Dim Parties As New ArrayList

        ' One joined name string per list, built once so that CASE keys such as ALPE or AMCC can
        ' be filled without rescanning for every key. Each AdoptedIn builder collects the
        ' children's adoptedFullName values in the same order as its name builder.
        Dim petFullList As New System.Text.StringBuilder
        Dim resFullList As New System.Text.StringBuilder
        Dim clientFullList As New System.Text.StringBuilder
        Dim opposingFullList As New System.Text.StringBuilder
        Dim childrenFullList As New System.Text.StringBuilder
        Dim childrenAdoptedInFullList As New System.Text.StringBuilder
        Dim childrenCommonFullList As New System.Text.StringBuilder
        Dim childrenCommonAdoptedInFullList As New System.Text.StringBuilder
        Dim childrenNotCommonFullList As New System.Text.StringBuilder
        Dim childrenNotCommonAdoptedInFullList As New System.Text.StringBuilder
        Dim childrenMinorCommonFullList As New System.Text.StringBuilder
        Dim childrenMinorCommonAdoptedInFullList As New System.Text.StringBuilder
        Dim childrenMinorNotCommonFullList As New System.Text.StringBuilder
        Dim childrenMinorNotCommonAdoptedInFullList As New System.Text.StringBuilder
        Dim childrenAdultChildrenFullList As New System.Text.StringBuilder
        Dim childrenAdultChildrenAdoptedInFullList As New System.Text.StringBuilder

        'get the parties
        Parties = BranoBexDB.Divorce.Common.Party.GetParties(theCase.index)

        'Sort clients in appropriate list
        For Each thisParty As BranoBexDB.Divorce.Common.Party In Parties
            ' Only the two literal positions are sorted here. A party with any other position
            ' skips this block, but the gender and client-side steps below still place it.
            Select Case thisParty.positionInCase
                Case "Petitioner"
                    petitionerList.Add(thisParty)
                    ' Within a position the gender split keeps Parties order, so MPE 1 is the
                    ' first male petitioner even when a female petitioner came before him.
                    If thisParty.gender = "1" Then
                        'male
                        petMList.Add(thisParty)
                    ElseIf thisParty.gender = "0" Then
                        'female
                        PetFList.Add(thisParty)
                    End If
                Case "Respondent"
                    respondentList.Add(thisParty)
                    If thisParty.gender = "1" Then
                        'male
                        resMList.Add(thisParty)
                    ElseIf thisParty.gender = "0" Then
                        'female
                        ResFList.Add(thisParty)
                    End If
            End Select
            ' Example: a female respondent ends up in respondentList, ResFList and femaleList. She
            ' also goes into petList or resList, depending on whether "Respondent" equals
            ' clientPosition.
            Select Case thisParty.gender
                Case "1"
                    maleList.Add(thisParty)
                Case "0"
                    femaleList.Add(thisParty)
            End Select

            ' Anything that does not equal clientPosition goes to resList. Example: with
            ' clientPosition "Petitioner", every respondent and every party with another position
            ' counts as opposing side for the CL and OP keys.
            If thisParty.positionInCase = theCase.clientPosition Then
                petList.Add(thisParty)
            Else
                resList.Add(thisParty)
            End If
        Next

        'Create list of children
        For Each thisChild As Child In Child.GetChildren(theCase.index)
            ' Only children with flagSpecial set take part in the merge. Any other child is left
            ' out of every list, joined string and count below.
            If thisChild.flagSpecial Then
                'Child -> childrenList
                childrenList.Add(thisChild)
                ' The common-birth split is made before the age test, so childrenList4 and
                ' childrenList5 include children of every age, even those whose age is blank or
                ' not numeric.
                If thisChild.CommonBirth Then
                    'Child -> childrenList4
                    childrenList4.Add(thisChild)
                Else
                    'Child -> childrenList5
                    childrenList5.Add(thisChild)
                End If
                ' A child whose age text is not numeric stays out of the minor and adult lists. It
                ' is therefore never reached by the MCH, MCC, MNC or DCH keys, and the MCH, MCC
                ' and MNC counts leave it out.
                If IsNumeric(thisChild.age) Then
                    ' CInt rounds fractional text to the nearest whole number. An age of "17.6"
                    ' becomes 18 and is not a minor, while "17.4" becomes 17 and is. A child of 18
                    ' or more joins adultList only when AdultDependent is set; otherwise it
                    ' appears only in the all-ages lists.
                    If CInt(thisChild.age) < 18 Then
                        'Child -> childrenList1
                        childrenList1.Add(thisChild)
                        ' Each minor is also split by CommonBirth, so childrenList2 and
                        ' childrenList3 together hold exactly the children of childrenList1, and
                        ' the MCH count equals the MCC count plus the MNC count.
                        If thisChild.CommonBirth Then
                            'Child -> childrenList2
                            childrenList2.Add(thisChild)
                        Else
                            'Child -> childrenList3
                            childrenList3.Add(thisChild)
                        End If
                    ElseIf thisChild.AdultDependent Then
                        'Child -> adultList
                        adultList.Add(thisChild)
                    End If
                End If
            End If
        Next

        'Add petitioner or parents of child to PRList
        For Each thisParty As Party In Parties
            ' Only flagged children are scanned. A party whose children are all unflagged is
            ' treated as a non-parent and goes to a PE list.
            For Each thisChild As Child In childrenList
                ' The party's id is compared with both parent references, and one match is enough
                ' to mark the party as a parent.
                If thisParty.id = thisChild.mRef Or thisParty.id = thisChild.bfRef Then
                    Select Case thisParty.positionInCase
                        Case "Petitioner"
                            petPRList.Add(thisParty)
                        Case "Respondent"
                            resPRList.Add(thisParty)
                    End Select
                    ' Leaving the inner loop at the first match adds a parent only once, even when
                    ' they share several flagged children, so the PPE and PRE numbering has no
                    ' repeats.
                    Exit For
                End If
            Next

            'Add other party to PENPR list
            If Not petPRList.Contains(thisParty) And Not resPRList.Contains(thisParty) Then
                ' This runs only when the party was not just added to a PR list; Contains finds
                ' the same object that was added above. Example: petitioners A (a parent) and B
                ' (not a parent) give petPRList [A] and petPEList [B], so PPE 1 is A and NPP 1 is
                ' B.
                Select Case thisParty.positionInCase
                    Case "Petitioner"
                        petPEList.Add(thisParty)
                    Case "Respondent"
                        resPEList.Add(thisParty)
                End Select
            End If
        Next

        'Do petitioner full list
        For Each party As Party In petitionerList
            ' A separator is written only when something is already in the builder. This gives "A,
            ' B, C", with no leading or trailing comma, and an empty list yields an empty string.
            If petFullList.Length > 0 Then petFullList.Append(", ")
            petFullList.Append(party.fullName)
        Next

        'Do Respondent full list
        For Each party As Party In respondentList
            ' Respondent names are joined by the same rule, in respondentList order, for the ALRE
            ' key.
            If resFullList.Length > 0 Then resFullList.Append(", ")
            resFullList.Append(party.fullName)
        Next

        'Do client full list
        For Each party As Party In petList
            ' Client-side names for the ALCL key. Two client-side parties A and B yield "A, B".
            If clientFullList.Length > 0 Then clientFullList.Append(", ")
            clientFullList.Append(party.fullName)
        Next

        'Do opposing party full list
        For Each party As Party In resList
            ' Opposing-side names for the ALOP key, drawn from resList, so the string can include
            ' parties whose position is neither Petitioner nor Respondent.
            If opposingFullList.Length > 0 Then opposingFullList.Append(", ")
            opposingFullList.Append(party.fullName)
        Next

        'Do childrenlist fullname & adoptedfullname
        For Each child As Child In childrenList
            ' Names of every flagged child, whatever its age or birth, for the ALCH key.
            If childrenFullList.Length > 0 Then childrenFullList.Append(", ")
            childrenFullList.Append(child.fullName)
            ' For adopted names, a comma is added only when the builder already has text and this
            ' child has an adopted name; an empty adopted name adds nothing. Example: adopted
            ' names "", "X", "", "Y" produce "X, Y", with no stray commas.
            If childrenAdoptedInFullList.Length > 0 AndAlso child.adoptedFullName <> "" Then childrenAdoptedInFullList.Append(", ")
            childrenAdoptedInFullList.Append(child.adoptedFullName)
        Next

        'Do common minor children
        For Each child As Child In childrenList2
            ' Common-birth minors from childrenList2 feed AMCC, and their adopted names feed ANCC.
            If childrenMinorCommonFullList.Length > 0 Then childrenMinorCommonFullList.Append(", ")
            childrenMinorCommonFullList.Append(child.fullName)
            If childrenMinorCommonAdoptedInFullList.Length > 0 AndAlso child.adoptedFullName <> "" Then childrenMinorCommonAdoptedInFullList.Append(", ")
            childrenMinorCommonAdoptedInFullList.Append(child.adoptedFullName)
        Next

        'Do common children
        For Each child As Child In childrenList4
            ' Common-birth children of any age, taken from childrenList4.
            If childrenCommonFullList.Length > 0 Then childrenCommonFullList.Append(", ")
            childrenCommonFullList.Append(child.fullName)
            If childrenCommonAdoptedInFullList.Length > 0 AndAlso child.adoptedFullName <> "" Then childrenCommonAdoptedInFullList.Append(", ")
            childrenCommonAdoptedInFullList.Append(child.adoptedFullName)
        Next

        'Do uncommon minor children
        For Each child As Child In childrenList3
            ' Minors not of common birth from childrenList3 feed AMNC, and their adopted names
            ' feed ANNC.
            If childrenMinorNotCommonFullList.Length > 0 Then childrenMinorNotCommonFullList.Append(", ")
            childrenMinorNotCommonFullList.Append(child.fullName)
            If childrenMinorNotCommonAdoptedInFullList.Length > 0 AndAlso child.adoptedFullName <> "" Then childrenMinorNotCommonAdoptedInFullList.Append(", ")
            childrenMinorNotCommonAdoptedInFullList.Append(child.adoptedFullName)
        Next

        'Do uncommon children
        For Each child As Child In childrenList5
            ' Children not of common birth, of any age, taken from childrenList5.
            If childrenNotCommonFullList.Length > 0 Then childrenNotCommonFullList.Append(", ")
            childrenNotCommonFullList.Append(child.fullName)
            If childrenNotCommonAdoptedInFullList.Length > 0 AndAlso child.adoptedFullName <> "" Then childrenNotCommonAdoptedInFullList.Append(", ")
            childrenNotCommonAdoptedInFullList.Append(child.adoptedFullName)
        Next

        'Do adult children
        For Each child As Child In adultList
            ' Adult dependants from adultList feed ADCH, and their adopted names feed ADAC.
            If childrenAdultChildrenFullList.Length > 0 Then childrenAdultChildrenFullList.Append(", ")
            childrenAdultChildrenFullList.Append(child.fullName)
            If childrenAdultChildrenAdoptedInFullList.Length > 0 AndAlso child.adoptedFullName <> "" Then childrenAdultChildrenAdoptedInFullList.Append(", ")
            childrenAdultChildrenAdoptedInFullList.Append(child.adoptedFullName)
        Next

        ' Because the stopwatch starts only after the lists are ready, the measured time covers
        ' just the cancellation check, the key loop and the final report.
        stopWatch.Start()

        'if the user or Window closes the form, stop the merge process
        If myBackgroundWorker.CancellationPending Then
            ' Setting e.Cancel before returning marks the work as cancelled for the
            ' BackgroundWorker. The early exit also skips the final 100 percent report and the
            ' stopwatch stop.
            e.Cancel = True
            Exit Sub
        Else
            'invoke the progress bar
            myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")

            ' Counts the keys handled so far and is used only for the percentage. It starts at 0
            ' and is raised before each key's work, so the last key reports 100.
            Dim merge As Integer

            Dim i As Integer
            ' Each key is handled on its own. Apart from the counter, nothing is carried from one
            ' key to the next, and the prepared lists are only read here, never changed.
            For Each key As String In workbookFieldNames.Keys

                'if the user or Window closes the form, stop the merge process
                If myBackgroundWorker.CancellationPending Then
                    ' Checked before every key, so a stop request ends the merge between two
                    ' cells. Cells already written stay as they are.
                    e.Cancel = True
                    Exit Sub
                End If

                ' The '/' operator divides in floating point, and storing the result in the
                ' Integer i rounds to the nearest whole number, with ties going to even. Example:
                ' with 3 keys, the first key reports 33.3 as 33, the second 66.7 as 67, and the
                ' third exactly 100.
                merge = merge + 1
                'Update progress status
                i = merge / workbookFieldNames.Count * 100
                myBackgroundWorker.ReportProgress(i) 'progress is the percentage complete, do not include document title
                ' Of the parts GetFieldInfo returns, prefix picks the source list or the case.
                ' prefix_number is a 1-based position in that list. subprefix selects a related
                ' record: AT, BM, BF, LA or a count group. field_code names the value to write.
                Dim fieldInfo As FieldInfo = GetFieldInfo(key)

                ' Party prefixes map to lists as follows: PE petitionerList, PPE petPRList, NPP
                ' petPEList, MPE petMList, FPE PetFList, RE respondentList, PRE resPRList, NPR
                ' resPEList, MRE resMList, FRE ResFList, HU maleList, WI femaleList, CL petList,
                ' OP resList. The child prefixes and CASE follow. A prefix matching none of them
                ' writes nothing.
                Select Case fieldInfo.prefix
                    Case "PE"
                        ' prefix_number is 1-based, and a number past the end of the list skips
                        ' the key. Example: with two petitioners, PE 2 reads index 1, and PE 3 is
                        ' skipped, leaving its cell unwritten.
                        If fieldInfo.prefix_number > petitionerList.Count Then Continue For
                        Dim party As Party = petitionerList(fieldInfo.prefix_number - 1)
                        ' With no subprefix, the key describes the party itself, and
                        ' FillPartyExcel receives the field_code and the same list entry that
                        ' party holds.
                        If fieldInfo.subprefix.Length = 0 Then
                            FillPartyExcel(key, fieldInfo.field_code, petitionerList(fieldInfo.prefix_number - 1))
                        Else
                            ' AT is the only subprefix handled for parties; any other subprefix
                            ' writes nothing for this key.
                            Select Case fieldInfo.subprefix
                                Case "AT"
                                    ' Builds the attorney record for this party from the reference
                                    ' in custom5, in up to two steps: first in-firm attorney or
                                    ' counsel lookup, then the client-side fallback.
                                    Dim OC As New OpposingCounsel
                                    ' When custom5 names an attorney in the firm, the record takes
                                    ' the attorney's name, bar number and email together with the
                                    ' firm's address, phone and fax. Its id is set to 1 so that
                                    ' the id checks below treat it as present.
                                    If Attorney.IsAttorneyInMyFirm(party.custom5) Then
                                        Dim AT As Attorney = Attorney.GetAttorney(party.custom5)
                                        Dim firm As FirmInfo = FirmInfo.GetFirm()
                                        OC.fullName = AT.fullName
                                        OC.bboNum = AT.bboNum
                                        OC.email = AT.email
                                        OC.address1 = firm.address1
                                        OC.address2 = firm.address2
                                        OC.city = firm.city
                                        OC.state = firm.state
                                        OC.stateFull = firm.stateFull
                                        OC.zip = firm.zip
                                        OC.phone = firm.phone
                                        OC.fax = firm.fax
                                        OC.id = 1
                                    Else
                                        ' Otherwise the record is whatever GetOpposingCounsel
                                        ' returns for the same custom5 reference. An id of 0 from
                                        ' that call leads to the fallback below.
                                        OC = OpposingCounsel.GetOpposingCounsel(party.custom5)
                                    End If

                                    ' Fallback for the client's own side: if the record's id is
                                    ' still 0 and this party's position equals clientPosition, the
                                    ' case attorney named by aReference and the firm fill the
                                    ' record. For PE this happens only when clientPosition is
                                    ' "Petitioner".
                                    If OC.id = 0 Then
                                        'Fill in data relative to our client
                                        If theCase.clientPosition = party.positionInCase Then
                                            ' aReference comes from the case, not the party, so
                                            ' every client-side party without a resolved counsel
                                            ' record gets the same attorney.
                                            Dim AT As Attorney = Attorney.GetAttorney(theCase.aReference)
                                            Dim firm As FirmInfo = FirmInfo.GetFirm()
                                            OC.fullName = AT.fullName
                                            OC.bboNum = AT.bboNum
                                            OC.email = AT.email
                                            OC.address1 = firm.address1
                                            OC.address2 = firm.address2
                                            OC.city = firm.city
                                            OC.state = firm.state
                                            OC.stateFull = firm.stateFull
                                            OC.zip = firm.zip
                                            OC.phone = firm.phone
                                            OC.fax = firm.fax
                                            OC.id = 1
                                        End If
                                    End If
                                    ' Only a record with a non-zero id is written. A non-client
                                    ' party without a resolved counsel record therefore leaves its
                                    ' AT cell untouched.
                                    If OC.id <> 0 Then FillOpposingCounselExcel(key, fieldInfo.field_code, OC)
                            End Select
                        End If
                        ' This clears only the local variable; the list still holds the party for
                        ' later keys.
                        party = Nothing
                    ' Petitioners who are the parent of at least one flagged child, in Parties
                    ' order. The AT resolution follows the same steps as for PE.
                    Case "PPE"
                        ' Example: if only the second petitioner is a parent, PPE 1 names that
                        ' party and PPE 2 is skipped.
                        If fieldInfo.prefix_number > petPRList.Count Then Continue For
                        Dim party As Party = petPRList(fieldInfo.prefix_number - 1)
                        If fieldInfo.subprefix.Length = 0 Then
                            FillPartyExcel(key, fieldInfo.field_code, petPRList(fieldInfo.prefix_number - 1))
                        Else
                            Select Case fieldInfo.subprefix
                                Case "AT"
                                    Dim OC As New OpposingCounsel
                                    If Attorney.IsAttorneyInMyFirm(party.custom5) Then
                                        Dim AT As Attorney = Attorney.GetAttorney(party.custom5)
                                        Dim firm As FirmInfo = FirmInfo.GetFirm()
                                        OC.fullName = AT.fullName
                                        OC.bboNum = AT.bboNum
                                        OC.email = AT.email
                                        OC.address1 = firm.address1
                                        OC.address2 = firm.address2
                                        OC.city = firm.city
                                        OC.state = firm.state
                                        OC.stateFull = firm.stateFull
                                        OC.zip = firm.zip
                                        OC.phone = firm.phone
                                        OC.fax = firm.fax
                                        OC.id = 1
                                    Else
                                        OC = OpposingCounsel.GetOpposingCounsel(party.custom5)
                                    End If

                                    If OC.id = 0 Then
                                        'Fill in data relative to our client
                                        If theCase.clientPosition = party.positionInCase Then
                                            Dim AT As Attorney = Attorney.GetAttorney(theCase.aReference)
                                            Dim firm As FirmInfo = FirmInfo.GetFirm()
                                            OC.fullName = AT.fullName
                                            OC.bboNum = AT.bboNum
                                            OC.email = AT.email
                                            OC.address1 = firm.address1
                                            OC.address2 = firm.address2
                                            OC.city = firm.city
                                            OC.state = firm.state
                                            OC.stateFull = firm.stateFull
                                            OC.zip = firm.zip
                                            OC.phone = firm.phone
                                            OC.fax = firm.fax
                                            OC.id = 1
                                        End If
                                    End If
                                    ' As with PE, a counsel cell is written only for an in-firm
                                    ' attorney, a counsel record with a non-zero id, or the
                                    ' client-side fallback.
                                    If OC.id <> 0 Then FillOpposingCounselExcel(key, fieldInfo.field_code, OC)
                            End Select
                        End If
                        party = Nothing
                    ' Petitioners who are the parent of no flagged child. With PPE, this covers
                    ' each petitioner exactly once.
                    Case "NPP"
                        ' Example: petitioner A is a parent and petitioners B and C are not. NPP 1
                        ' is B, NPP 2 is C, and NPP 3 is skipped.
                        If fieldInfo.prefix_number > petPEList.Count Then Continue For
                        Dim party As Party = petPEList(fieldInfo.prefix_number - 1)
                        If fieldInfo.subprefix.Length = 0 Then
                            FillPartyExcel(key, fieldInfo.field_code, petPEList(fieldInfo.prefix_number - 1))
                        Else
                            Select Case fieldInfo.subprefix
                                Case "AT"
                                    Dim OC As New OpposingCounsel
                                    If Attorney.IsAttorneyInMyFirm(party.custom5) Then
                                        Dim AT As Attorney = Attorney.GetAttorney(party.custom5)
                                        Dim firm As FirmInfo = FirmInfo.GetFirm()
                                        OC.fullName = AT.fullName
                                        OC.bboNum = AT.bboNum
                                        OC.email = AT.email
                                        OC.address1 = firm.address1
                                        OC.address2 = firm.address2
                                        OC.city = firm.city
                                        OC.state = firm.state
                                        OC.stateFull = firm.stateFull
                                        OC.zip = firm.zip
                                        OC.phone = firm.phone
                                        OC.fax = firm.fax
                                        OC.id = 1
                                    Else
                                        OC = OpposingCounsel.GetOpposingCounsel(party.custom5)
                                    End If

                                    If OC.id = 0 Then
                                        'Fill in data relative to our client
                                        If theCase.clientPosition = party.positionInCase Then
                                            Dim AT As Attorney = Attorney.GetAttorney(theCase.aReference)
                                            Dim firm As FirmInfo = FirmInfo.GetFirm()
                                            OC.fullName = AT.fullName
                                            OC.bboNum = AT.bboNum
                                            OC.email = AT.email
                                            OC.address1 = firm.address1
                                            OC.address2 = firm.address2
                                            OC.city = firm.city
                                            OC.state = firm.state
                                            OC.stateFull = firm.stateFull
                                            OC.zip = firm.zip
                                            OC.phone = firm.phone
                                            OC.fax = firm.fax
                                            OC.id = 1
                                        End If
                                    End If
                                    If OC.id <> 0 Then FillOpposingCounselExcel(key, fieldInfo.field_code, OC)
                            End Select
                        End If
                        party = Nothing

                    ' Male petitioners (gender "1"), in Parties order.
                    Case "MPE"
                        ' Example: petitioners [female F, male M] give MPE 1 = M even though M is
                        ' PE 2.
                        If fieldInfo.prefix_number > petMList.Count Then Continue For
                        Dim party As Party = petMList(fieldInfo.prefix_number - 1)
                        If fieldInfo.subprefix.Length = 0 Then
                            FillPartyExcel(key, fieldInfo.field_code, petMList(fieldInfo.prefix_number - 1))
                        Else
                            Select Case fieldInfo.subprefix
                                Case "AT"
                                    Dim OC As New OpposingCounsel
                                    If Attorney.IsAttorneyInMyFirm(party.custom5) Then
                                        Dim AT As Attorney = Attorney.GetAttorney(party.custom5)
                                        Dim firm As FirmInfo = FirmInfo.GetFirm()
                                        OC.fullName = AT.fullName
                                        OC.bboNum = AT.bboNum
                                        OC.email = AT.email
                                        OC.address1 = firm.address1
                                        OC.address2 = firm.address2
                                        OC.city = firm.city
                                        OC.state = firm.state
                                        OC.stateFull = firm.stateFull
                                        OC.zip = firm.zip
                                        OC.phone = firm.phone
                                        OC.fax = firm.fax
                                        OC.id = 1
                                    Else
                                        OC = OpposingCounsel.GetOpposingCounsel(party.custom5)
                                    End If

                                    If OC.id = 0 Then
                                        'Fill in data relative to our client
                                        If theCase.clientPosition = party.positionInCase Then
                                            Dim AT As Attorney = Attorney.GetAttorney(theCase.aReference)
                                            Dim firm As FirmInfo = FirmInfo.GetFirm()
                                            OC.fullName = AT.fullName
                                            OC.bboNum = AT.bboNum
                                            OC.email = AT.email
                                            OC.address1 = firm.address1
                                            OC.address2 = firm.address2
                                            OC.city = firm.city
                                            OC.state = firm.state
                                            OC.stateFull = firm.stateFull
                                            OC.zip = firm.zip
                                            OC.phone = firm.phone
                                            OC.fax = firm.fax
                                            OC.id = 1
                                        End If
                                    End If
                                    If OC.id <> 0 Then FillOpposingCounselExcel(key, fieldInfo.field_code, OC)
                            End Select
                        End If
                        party = Nothing
                    ' Female petitioners (gender "0"). A petitioner with any other gender value is
                    ' reachable only through PE, PPE, NPP, CL or OP and the gender-free lists.
                    Case "FPE"
                        ' Example: with one female petitioner, FPE 1 is filled and FPE 2 is
                        ' skipped.
                        If fieldInfo.prefix_number > PetFList.Count Then Continue For
                        Dim party As Party = PetFList(fieldInfo.prefix_number - 1)
                        If fieldInfo.subprefix.Length = 0 Then
                            FillPartyExcel(key, fieldInfo.field_code, PetFList(fieldInfo.prefix_number - 1))
                        Else
                            Select Case fieldInfo.subprefix
                                Case "AT"
                                    Dim OC As New OpposingCounsel
                                    If Attorney.IsAttorneyInMyFirm(party.custom5) Then
                                        Dim AT As Attorney = Attorney.GetAttorney(party.custom5)
                                        Dim firm As FirmInfo = FirmInfo.GetFirm()
                                        OC.fullName = AT.fullName
                                        OC.bboNum = AT.bboNum
                                        OC.email = AT.email
                                        OC.address1 = firm.address1
                                        OC.address2 = firm.address2
                                        OC.city = firm.city
                                        OC.state = firm.state
                                        OC.stateFull = firm.stateFull
                                        OC.zip = firm.zip
                                        OC.phone = firm.phone
                                        OC.fax = firm.fax
                                        OC.id = 1
                                    Else
                                        OC = OpposingCounsel.GetOpposingCounsel(party.custom5)
                                    End If

                                    If OC.id = 0 Then
                                        'Fill in data relative to our client
                                        If theCase.clientPosition = party.positionInCase Then
                                            Dim AT As Attorney = Attorney.GetAttorney(theCase.aReference)
                                            Dim firm As FirmInfo = FirmInfo.GetFirm()
                                            OC.fullName = AT.fullName
                                            OC.bboNum = AT.bboNum
                                            OC.email = AT.email
                                            OC.address1 = firm.address1
                                            OC.address2 = firm.address2
                                            OC.city = firm.city
                                            OC.state = firm.state
                                            OC.stateFull = firm.stateFull
                                            OC.zip = firm.zip
                                            OC.phone = firm.phone
                                            OC.fax = firm.fax
                                            OC.id = 1
                                        End If
                                    End If
                                    If OC.id <> 0 Then FillOpposingCounselExcel(key, fieldInfo.field_code, OC)
                            End Select
                        End If
                        party = Nothing
                    ' All respondents, in Parties order. The client-side fallback in AT applies
                    ' here only when clientPosition is "Respondent", because it compares the
                    ' party's position, not the prefix.
                    Case "RE"
                        ' Example: with one respondent, RE 1 is filled and every RE key numbered 2
                        ' or more is skipped.
                        If fieldInfo.prefix_number > respondentList.Count Then Continue For
                        Dim party As Party = respondentList(fieldInfo.prefix_number - 1)
                        If fieldInfo.subprefix.Length = 0 Then
                            FillPartyExcel(key, fieldInfo.field_code, respondentList(fieldInfo.prefix_number - 1))
                        Else
                            Select Case fieldInfo.subprefix
                                Case "AT"
                                    Dim OC As New OpposingCounsel
                                    If Attorney.IsAttorneyInMyFirm(party.custom5) Then
                                        Dim AT As Attorney = Attorney.GetAttorney(party.custom5)
                                        Dim firm As FirmInfo = FirmInfo.GetFirm()
                                        OC.fullName = AT.fullName
                                        OC.bboNum = AT.bboNum
                                        OC.email = AT.email
                                        OC.address1 = firm.address1
                                        OC.address2 = firm.address2
                                        OC.city = firm.city
                                        OC.state = firm.state
                                        OC.stateFull = firm.stateFull
                                        OC.zip = firm.zip
                                        OC.phone = firm.phone
                                        OC.fax = firm.fax
                                        OC.id = 1
                                    Else
                                        OC = OpposingCounsel.GetOpposingCounsel(party.custom5)
                                    End If

                                    If OC.id = 0 Then
                                        'Fill in data relative to our client
                                        If theCase.clientPosition = party.positionInCase Then
                                            Dim AT As Attorney = Attorney.GetAttorney(theCase.aReference)
                                            Dim firm As FirmInfo = FirmInfo.GetFirm()
                                            OC.fullName = AT.fullName
                                            OC.bboNum = AT.bboNum
                                            OC.email = AT.email
                                            OC.address1 = firm.address1
                                            OC.address2 = firm.address2
                                            OC.city = firm.city
                                            OC.state = firm.state
                                            OC.stateFull = firm.stateFull
                                            OC.zip = firm.zip
                                            OC.phone = firm.phone
                                            OC.fax = firm.fax
                                            OC.id = 1
                                        End If
                                    End If
                                    If OC.id <> 0 Then FillOpposingCounselExcel(key, fieldInfo.field_code, OC)
                            End Select
                        End If
                        party = Nothing
                    ' Respondents who are the parent of at least one flagged child, found by the
                    ' same id match against mRef and bfRef.
                    Case "PRE"
                        ' Example: two respondents with only the first a parent give PRE 1 = that
                        ' respondent, and PRE 2 is skipped.
                        If fieldInfo.prefix_number > resPRList.Count Then Continue For
                        Dim party As Party = resPRList(fieldInfo.prefix_number - 1)
                        If fieldInfo.subprefix.Length = 0 Then
                            FillPartyExcel(key, fieldInfo.field_code, resPRList(fieldInfo.prefix_number - 1))
                        Else
                            Select Case fieldInfo.subprefix
                                Case "AT"
                                    Dim OC As New OpposingCounsel
                                    If Attorney.IsAttorneyInMyFirm(party.custom5) Then
                                        Dim AT As Attorney = Attorney.GetAttorney(party.custom5)
                                        Dim firm As FirmInfo = FirmInfo.GetFirm()
                                        OC.fullName = AT.fullName
                                        OC.bboNum = AT.bboNum
                                        OC.email = AT.email
                                        OC.address1 = firm.address1
                                        OC.address2 = firm.address2
                                        OC.city = firm.city
                                        OC.state = firm.state
                                        OC.stateFull = firm.stateFull
                                        OC.zip = firm.zip
                                        OC.phone = firm.phone
                                        OC.fax = firm.fax
                                        OC.id = 1
                                    Else
                                        OC = OpposingCounsel.GetOpposingCounsel(party.custom5)
                                    End If

                                    If OC.id = 0 Then
                                        'Fill in data relative to our client
                                        If theCase.clientPosition = party.positionInCase Then
                                            Dim AT As Attorney = Attorney.GetAttorney(theCase.aReference)
                                            Dim firm As FirmInfo = FirmInfo.GetFirm()
                                            OC.fullName = AT.fullName
                                            OC.bboNum = AT.bboNum
                                            OC.email = AT.email
                                            OC.address1 = firm.address1
                                            OC.address2 = firm.address2
                                            OC.city = firm.city
                                            OC.state = firm.state
                                            OC.stateFull = firm.stateFull
                                            OC.zip = firm.zip
                                            OC.phone = firm.phone
                                            OC.fax = firm.fax
                                            OC.id = 1
                                        End If
                                    End If
                                    If OC.id <> 0 Then FillOpposingCounselExcel(key, fieldInfo.field_code, OC)
                            End Select
                        End If
                        party = Nothing
                    ' Respondents who are the parent of no flagged child. Together with PRE, this
                    ' covers each respondent exactly once.
                    Case "NPR"
                        If fieldInfo.prefix_number > resPEList.Count Then Continue For
                        Dim party As Party = resPEList(fieldInfo.prefix_number - 1)
                        If fieldInfo.subprefix.Length = 0 Then
                            FillPartyExcel(key, fieldInfo.field_code, resPEList(fieldInfo.prefix_number - 1))
                        Else
                            Select Case fieldInfo.subprefix
                                Case "AT"
                                    Dim OC As New OpposingCounsel
                                    If Attorney.IsAttorneyInMyFirm(party.custom5) Then
                                        Dim AT As Attorney = Attorney.GetAttorney(party.custom5)
                                        Dim firm As FirmInfo = FirmInfo.GetFirm()
                                        OC.fullName = AT.fullName
                                        OC.bboNum = AT.bboNum
                                        OC.email = AT.email
                                        OC.address1 = firm.address1
                                        OC.address2 = firm.address2
                                        OC.city = firm.city
                                        OC.state = firm.state
                                        OC.stateFull = firm.stateFull
                                        OC.zip = firm.zip
                                        OC.phone = firm.phone
                                        OC.fax = firm.fax
                                        OC.id = 1
                                    Else
                                        OC = OpposingCounsel.GetOpposingCounsel(party.custom5)
                                    End If

                                    If OC.id = 0 Then
                                        'Fill in data relative to our client
                                        If theCase.clientPosition = party.positionInCase Then
                                            Dim AT As Attorney = Attorney.GetAttorney(theCase.aReference)
                                            Dim firm As FirmInfo = FirmInfo.GetFirm()
                                            OC.fullName = AT.fullName
                                            OC.bboNum = AT.bboNum
                                            OC.email = AT.email
                                            OC.address1 = firm.address1
                                            OC.address2 = firm.address2
                                            OC.city = firm.city
                                            OC.state = firm.state
                                            OC.stateFull = firm.stateFull
                                            OC.zip = firm.zip
                                            OC.phone = firm.phone
                                            OC.fax = firm.fax
                                            OC.id = 1
                                        End If
                                    End If
                                    If OC.id <> 0 Then FillOpposingCounselExcel(key, fieldInfo.field_code, OC)
                            End Select
                        End If
                        party = Nothing
                    ' Male respondents (gender "1"), in Parties order.
                    Case "MRE"
                        If fieldInfo.prefix_number > resMList.Count Then Continue For
                        Dim party As Party = resMList(fieldInfo.prefix_number - 1)
                        If fieldInfo.subprefix.Length = 0 Then
                            FillPartyExcel(key, fieldInfo.field_code, resMList(fieldInfo.prefix_number - 1))
                        Else
                            Select Case fieldInfo.subprefix
                                Case "AT"
                                    Dim OC As New OpposingCounsel
                                    If Attorney.IsAttorneyInMyFirm(party.custom5) Then
                                        Dim AT As Attorney = Attorney.GetAttorney(party.custom5)
                                        Dim firm As FirmInfo = FirmInfo.GetFirm()
                                        OC.fullName = AT.fullName
                                        OC.bboNum = AT.bboNum
                                        OC.email = AT.email
                                        OC.address1 = firm.address1
                                        OC.address2 = firm.address2
                                        OC.city = firm.city
                                        OC.state = firm.state
                                        OC.stateFull = firm.stateFull
                                        OC.zip = firm.zip
                                        OC.phone = firm.phone
                                        OC.fax = firm.fax
                                        OC.id = 1
                                    Else
                                        OC = OpposingCounsel.GetOpposingCounsel(party.custom5)
                                    End If

                                    If OC.id = 0 Then
                                        'Fill in data relative to our client
                                        If theCase.clientPosition = party.positionInCase Then
                                            Dim AT As Attorney = Attorney.GetAttorney(theCase.aReference)
                                            Dim firm As FirmInfo = FirmInfo.GetFirm()
                                            OC.fullName = AT.fullName
                                            OC.bboNum = AT.bboNum
                                            OC.email = AT.email
                                            OC.address1 = firm.address1
                                            OC.address2 = firm.address2
                                            OC.city = firm.city
                                            OC.state = firm.state
                                            OC.stateFull = firm.stateFull
                                            OC.zip = firm.zip
                                            OC.phone = firm.phone
                                            OC.fax = firm.fax
                                            OC.id = 1
                                        End If
                                    End If
                                    If OC.id <> 0 Then FillOpposingCounselExcel(key, fieldInfo.field_code, OC)
                            End Select
                        End If
                        party = Nothing
                    ' Female respondents (gender "0"), in Parties order.
                    Case "FRE"
                        If fieldInfo.prefix_number > ResFList.Count Then Continue For
                        Dim party As Party = ResFList(fieldInfo.prefix_number - 1)
                        If fieldInfo.subprefix.Length = 0 Then
                            FillPartyExcel(key, fieldInfo.field_code, ResFList(fieldInfo.prefix_number - 1))
                        Else
                            Select Case fieldInfo.subprefix
                                Case "AT"
                                    Dim OC As New OpposingCounsel
                                    If Attorney.IsAttorneyInMyFirm(party.custom5) Then
                                        Dim AT As Attorney = Attorney.GetAttorney(party.custom5)
                                        Dim firm As FirmInfo = FirmInfo.GetFirm()
                                        OC.fullName = AT.fullName
                                        OC.bboNum = AT.bboNum
                                        OC.email = AT.email
                                        OC.address1 = firm.address1
                                        OC.address2 = firm.address2
                                        OC.city = firm.city
                                        OC.state = firm.state
                                        OC.stateFull = firm.stateFull
                                        OC.zip = firm.zip
                                        OC.phone = firm.phone
                                        OC.fax = firm.fax
                                        OC.id = 1
                                    Else
                                        OC = OpposingCounsel.GetOpposingCounsel(party.custom5)
                                    End If

                                    If OC.id = 0 Then
                                        'Fill in data relative to our client
                                        If theCase.clientPosition = party.positionInCase Then
                                            Dim AT As Attorney = Attorney.GetAttorney(theCase.aReference)
                                            Dim firm As FirmInfo = FirmInfo.GetFirm()
                                            OC.fullName = AT.fullName
                                            OC.bboNum = AT.bboNum
                                            OC.email = AT.email
                                            OC.address1 = firm.address1
                                            OC.address2 = firm.address2
                                            OC.city = firm.city
                                            OC.state = firm.state
                                            OC.stateFull = firm.stateFull
                                            OC.zip = firm.zip
                                            OC.phone = firm.phone
                                            OC.fax = firm.fax
                                            OC.id = 1
                                        End If
                                    End If
                                    If OC.id <> 0 Then FillOpposingCounselExcel(key, fieldInfo.field_code, OC)
                            End Select
                        End If
                        party = Nothing
                    ' Male parties of any position, so the numbering can mix petitioners,
                    ' respondents and other positions in Parties order.
                    Case "HU"
                        ' Example: Parties [male respondent R, male petitioner P] give HU 1 = R
                        ' and HU 2 = P.
                        If fieldInfo.prefix_number > maleList.Count Then Continue For
                        Dim party As Party = maleList(fieldInfo.prefix_number - 1)
                        If fieldInfo.subprefix.Length = 0 Then
                            FillPartyExcel(key, fieldInfo.field_code, maleList(fieldInfo.prefix_number - 1))
                        Else
                            Select Case fieldInfo.subprefix
                                Case "AT"
                                    Dim OC As New OpposingCounsel
                                    If Attorney.IsAttorneyInMyFirm(party.custom5) Then
                                        Dim AT As Attorney = Attorney.GetAttorney(party.custom5)
                                        Dim firm As FirmInfo = FirmInfo.GetFirm()
                                        OC.fullName = AT.fullName
                                        OC.bboNum = AT.bboNum
                                        OC.email = AT.email
                                        OC.address1 = firm.address1
                                        OC.address2 = firm.address2
                                        OC.city = firm.city
                                        OC.state = firm.state
                                        OC.stateFull = firm.stateFull
                                        OC.zip = firm.zip
                                        OC.phone = firm.phone
                                        OC.fax = firm.fax
                                        OC.id = 1
                                    Else
                                        OC = OpposingCounsel.GetOpposingCounsel(party.custom5)
                                    End If

                                    If OC.id = 0 Then
                                        'Fill in data relative to our client
                                        If theCase.clientPosition = party.positionInCase Then
                                            Dim AT As Attorney = Attorney.GetAttorney(theCase.aReference)
                                            Dim firm As FirmInfo = FirmInfo.GetFirm()
                                            OC.fullName = AT.fullName
                                            OC.bboNum = AT.bboNum
                                            OC.email = AT.email
                                            OC.address1 = firm.address1
                                            OC.address2 = firm.address2
                                            OC.city = firm.city
                                            OC.state = firm.state
                                            OC.stateFull = firm.stateFull
                                            OC.zip = firm.zip
                                            OC.phone = firm.phone
                                            OC.fax = firm.fax
                                            OC.id = 1
                                        End If
                                    End If
                                    If OC.id <> 0 Then FillOpposingCounselExcel(key, fieldInfo.field_code, OC)
                            End Select
                        End If
                        party = Nothing
                    ' Female parties of any position, numbered in Parties order.
                    Case "WI"
                        If fieldInfo.prefix_number > femaleList.Count Then Continue For
                        Dim party As Party = femaleList(fieldInfo.prefix_number - 1)
                        If fieldInfo.subprefix.Length = 0 Then
                            FillPartyExcel(key, fieldInfo.field_code, femaleList(fieldInfo.prefix_number - 1))
                        Else
                            Select Case fieldInfo.subprefix
                                Case "AT"
                                    Dim OC As New OpposingCounsel
                                    If Attorney.IsAttorneyInMyFirm(party.custom5) Then
                                        Dim AT As Attorney = Attorney.GetAttorney(party.custom5)
                                        Dim firm As FirmInfo = FirmInfo.GetFirm()
                                        OC.fullName = AT.fullName
                                        OC.bboNum = AT.bboNum
                                        OC.email = AT.email
                                        OC.address1 = firm.address1
                                        OC.address2 = firm.address2
                                        OC.city = firm.city
                                        OC.state = firm.state
                                        OC.stateFull = firm.stateFull
                                        OC.zip = firm.zip
                                        OC.phone = firm.phone
                                        OC.fax = firm.fax
                                        OC.id = 1
                                    Else
                                        OC = OpposingCounsel.GetOpposingCounsel(party.custom5)
                                    End If

                                    If OC.id = 0 Then
                                        'Fill in data relative to our client
                                        If theCase.clientPosition = party.positionInCase Then
                                            Dim AT As Attorney = Attorney.GetAttorney(theCase.aReference)
                                            Dim firm As FirmInfo = FirmInfo.GetFirm()
                                            OC.fullName = AT.fullName
                                            OC.bboNum = AT.bboNum
                                            OC.email = AT.email
                                            OC.address1 = firm.address1
                                            OC.address2 = firm.address2
                                            OC.city = firm.city
                                            OC.state = firm.state
                                            OC.stateFull = firm.stateFull
                                            OC.zip = firm.zip
                                            OC.phone = firm.phone
                                            OC.fax = firm.fax
                                            OC.id = 1
                                        End If
                                    End If
                                    If OC.id <> 0 Then FillOpposingCounselExcel(key, fieldInfo.field_code, OC)
                            End Select
                        End If
                        party = Nothing
                    ' Client-side parties. Their position equals clientPosition by construction,
                    ' so whenever the counsel id is 0, the case attorney fallback fills the AT
                    ' record.
                    Case "CL"
                        If fieldInfo.prefix_number > petList.Count Then Continue For
                        Dim party As Party = petList(fieldInfo.prefix_number - 1)
                        If fieldInfo.subprefix.Length = 0 Then
                            FillPartyExcel(key, fieldInfo.field_code, petList(fieldInfo.prefix_number - 1))
                        Else
                            Select Case fieldInfo.subprefix
                                Case "AT"
                                    Dim OC As New OpposingCounsel
                                    If Attorney.IsAttorneyInMyFirm(party.custom5) Then
                                        Dim AT As Attorney = Attorney.GetAttorney(party.custom5)
                                        Dim firm As FirmInfo = FirmInfo.GetFirm()
                                        OC.fullName = AT.fullName
                                        OC.bboNum = AT.bboNum
                                        OC.email = AT.email
                                        OC.address1 = firm.address1
                                        OC.address2 = firm.address2
                                        OC.city = firm.city
                                        OC.state = firm.state
                                        OC.stateFull = firm.stateFull
                                        OC.zip = firm.zip
                                        OC.phone = firm.phone
                                        OC.fax = firm.fax
                                        OC.id = 1
                                    Else
                                        OC = OpposingCounsel.GetOpposingCounsel(party.custom5)
                                    End If

                                    If OC.id = 0 Then
                                        'Fill in data relative to our client
                                        If theCase.clientPosition = party.positionInCase Then
                                            Dim AT As Attorney = Attorney.GetAttorney(theCase.aReference)
                                            Dim firm As FirmInfo = FirmInfo.GetFirm()
                                            OC.fullName = AT.fullName
                                            OC.bboNum = AT.bboNum
                                            OC.email = AT.email
                                            OC.address1 = firm.address1
                                            OC.address2 = firm.address2
                                            OC.city = firm.city
                                            OC.state = firm.state
                                            OC.stateFull = firm.stateFull
                                            OC.zip = firm.zip
                                            OC.phone = firm.phone
                                            OC.fax = firm.fax
                                            OC.id = 1
                                        End If
                                    End If
                                    If OC.id <> 0 Then FillOpposingCounselExcel(key, fieldInfo.field_code, OC)
                            End Select
                        End If
                        party = Nothing
                    ' Parties not on the client side. None of them has a position equal to
                    ' clientPosition, so the id-0 fallback never fires here. An AT cell is written
                    ' only for an in-firm attorney or a counsel record with a non-zero id.
                    Case "OP"
                        If fieldInfo.prefix_number > resList.Count Then Continue For
                        Dim party As Party = resList(fieldInfo.prefix_number - 1)
                        If fieldInfo.subprefix.Length = 0 Then
                            FillPartyExcel(key, fieldInfo.field_code, resList(fieldInfo.prefix_number - 1))
                        Else
                            Select Case fieldInfo.subprefix
                                Case "AT"
                                    Dim OC As New OpposingCounsel
                                    If Attorney.IsAttorneyInMyFirm(party.custom5) Then
                                        Dim AT As Attorney = Attorney.GetAttorney(party.custom5)
                                        Dim firm As FirmInfo = FirmInfo.GetFirm()
                                        OC.fullName = AT.fullName
                                        OC.bboNum = AT.bboNum
                                        OC.email = AT.email
                                        OC.address1 = firm.address1
                                        OC.address2 = firm.address2
                                        OC.city = firm.city
                                        OC.state = firm.state
                                        OC.stateFull = firm.stateFull
                                        OC.zip = firm.zip
                                        OC.phone = firm.phone
                                        OC.fax = firm.fax
                                        OC.id = 1
                                    Else
                                        OC = OpposingCounsel.GetOpposingCounsel(party.custom5)
                                    End If

                                    If OC.id = 0 Then
                                        'Fill in data relative to our client
                                        If theCase.clientPosition = party.positionInCase Then
                                            Dim AT As Attorney = Attorney.GetAttorney(theCase.aReference)
                                            Dim firm As FirmInfo = FirmInfo.GetFirm()
                                            OC.fullName = AT.fullName
                                            OC.bboNum = AT.bboNum
                                            OC.email = AT.email
                                            OC.address1 = firm.address1
                                            OC.address2 = firm.address2
                                            OC.city = firm.city
                                            OC.state = firm.state
                                            OC.stateFull = firm.stateFull
                                            OC.zip = firm.zip
                                            OC.phone = firm.phone
                                            OC.fax = firm.fax
                                            OC.id = 1
                                        End If
                                    End If
                                    If OC.id <> 0 Then FillOpposingCounselExcel(key, fieldInfo.field_code, OC)
                            End Select
                        End If
                        party = Nothing
                    ' Child prefixes index the child lists in the same 1-based way: CH
                    ' childrenList, CCH childrenList4, NCH childrenList5, MCH childrenList1, MCC
                    ' childrenList2, MNC childrenList3, DCH adultList.
                    Case "CH"
                        If fieldInfo.prefix_number > childrenList.Count Then Continue For
                        Dim child As Child = childrenList(fieldInfo.prefix_number - 1)
                        ' With no subprefix, FillChildExcel writes the field_code of the child
                        ' itself.
                        If fieldInfo.subprefix.Length = 0 Then
                            FillChildExcel(key, fieldInfo.field_code, childrenList(fieldInfo.prefix_number - 1))
                        Else
                            ' BM and BF write a field of the child's mother or father, looked up
                            ' by mRef or bfRef. Any other subprefix writes nothing.
                            Select Case fieldInfo.subprefix
                                Case "BM"
                                    ' The new Party is replaced by the GetParty result, so
                                    ' FillPartyExcel receives whatever the lookup returns for
                                    ' mRef, even for a parent who is not among this case's
                                    ' parties.
                                    Dim party = New Party()
                                    party = Party.GetParty(child.mRef)
                                    FillPartyExcel(key, fieldInfo.field_code, party)
                                Case "BF"
                                    Dim party = New Party()
                                    ' The father is looked up by bfRef, the same reference that
                                    ' placed parties in the PR lists.
                                    party = Party.GetParty(child.bfRef)
                                    FillPartyExcel(key, fieldInfo.field_code, party)
                            End Select
                        End If
                        child = Nothing
                    Case "CCH"
                        ' Common-birth children of any age, including those whose age is not
                        ' numeric.
                        If fieldInfo.prefix_number > childrenList4.Count Then Continue For
                        Dim child As Child = childrenList4(fieldInfo.prefix_number - 1)
                        If fieldInfo.subprefix.Length = 0 Then
                            FillChildExcel(key, fieldInfo.field_code, childrenList4(fieldInfo.prefix_number - 1))
                        Else
                            Select Case fieldInfo.subprefix
                                Case "BM"
                                    Dim party = New Party()
                                    party = Party.GetParty(child.mRef)
                                    FillPartyExcel(key, fieldInfo.field_code, party)
                                Case "BF"
                                    Dim party = New Party()
                                    party = Party.GetParty(child.bfRef)
                                    FillPartyExcel(key, fieldInfo.field_code, party)
                            End Select
                        End If
                        child = Nothing
                    Case "NCH"
                        ' Children not of common birth, of any age.
                        If fieldInfo.prefix_number > childrenList5.Count Then Continue For
                        Dim child As Child = childrenList5(fieldInfo.prefix_number - 1)
                        If fieldInfo.subprefix.Length = 0 Then
                            FillChildExcel(key, fieldInfo.field_code, childrenList5(fieldInfo.prefix_number - 1))
                        Else
                            Select Case fieldInfo.subprefix
                                Case "BM"
                                    Dim party = New Party()
                                    party = Party.GetParty(child.mRef)
                                    FillPartyExcel(key, fieldInfo.field_code, party)
                                Case "BF"
                                    Dim party = New Party()
                                    party = Party.GetParty(child.bfRef)
                                    FillPartyExcel(key, fieldInfo.field_code, party)
                            End Select
                        End If
                        child = Nothing
                    Case "MCH"
                        ' Minors, meaning children whose numeric age rounds below 18 under CInt.
                        If fieldInfo.prefix_number > childrenList1.Count Then Continue For
                        Dim child As Child = childrenList1(fieldInfo.prefix_number - 1)
                        If fieldInfo.subprefix.Length = 0 Then
                            FillChildExcel(key, fieldInfo.field_code, childrenList1(fieldInfo.prefix_number - 1))
                        Else
                            Select Case fieldInfo.subprefix
                                Case "BM"
                                    Dim party = New Party()
                                    party = Party.GetParty(child.mRef)
                                    FillPartyExcel(key, fieldInfo.field_code, party)
                                Case "BF"
                                    Dim party = New Party()
                                    party = Party.GetParty(child.bfRef)
                                    FillPartyExcel(key, fieldInfo.field_code, party)
                            End Select
                        End If
                        child = Nothing
                    Case "MCC"
                        ' Common-birth minors. MCC and MCH keep separate numbering, so the same
                        ' number can name different children. Example: minors [X not common, Y
                        ' common] give MCH 1 = X and MCC 1 = Y.
                        If fieldInfo.prefix_number > childrenList2.Count Then Continue For
                        Dim child As Child = childrenList2(fieldInfo.prefix_number - 1)
                        If fieldInfo.subprefix.Length = 0 Then
                            FillChildExcel(key, fieldInfo.field_code, childrenList2(fieldInfo.prefix_number - 1))
                        Else
                            Select Case fieldInfo.subprefix
                                Case "BM"
                                    Dim party = New Party()
                                    party = Party.GetParty(child.mRef)
                                    FillPartyExcel(key, fieldInfo.field_code, party)
                                Case "BF"
                                    Dim party = New Party()
                                    party = Party.GetParty(child.bfRef)
                                    FillPartyExcel(key, fieldInfo.field_code, party)
                            End Select
                        End If
                        child = Nothing
                    Case "MNC"
                        ' Minors not of common birth. Example: minors [X not common, Y common]
                        ' give MNC 1 = X, and MNC 2 is skipped.
                        If fieldInfo.prefix_number > childrenList3.Count Then Continue For
                        Dim child As Child = childrenList3(fieldInfo.prefix_number - 1)
                        If fieldInfo.subprefix.Length = 0 Then
                            FillChildExcel(key, fieldInfo.field_code, childrenList3(fieldInfo.prefix_number - 1))
                        Else
                            Select Case fieldInfo.subprefix
                                Case "BM"
                                    Dim party = New Party()
                                    party = Party.GetParty(child.mRef)
                                    FillPartyExcel(key, fieldInfo.field_code, party)
                                Case "BF"
                                    Dim party = New Party()
                                    party = Party.GetParty(child.bfRef)
                                    FillPartyExcel(key, fieldInfo.field_code, party)
                            End Select
                        End If
                        child = Nothing
                    Case "DCH"
                        ' Adult dependants. A child of 18 or more without AdultDependent cannot be
                        ' reached by DCH.
                        If fieldInfo.prefix_number > adultList.Count Then Continue For
                        Dim child As Child = adultList(fieldInfo.prefix_number - 1)
                        If fieldInfo.subprefix.Length = 0 Then
                            FillChildExcel(key, fieldInfo.field_code, adultList(fieldInfo.prefix_number - 1))
                        Else
                            Select Case fieldInfo.subprefix
                                Case "BM"
                                    Dim party = New Party()
                                    party = Party.GetParty(child.mRef)
                                    FillPartyExcel(key, fieldInfo.field_code, party)
                                Case "BF"
                                    Dim party = New Party()
                                    party = Party.GetParty(child.bfRef)
                                    FillPartyExcel(key, fieldInfo.field_code, party)
                            End Select
                        End If
                        child = Nothing
                    ' Case-level keys do not check prefix_number. Each value comes from theCase or
                    ' from the strings and counts prepared before the loop.
                    Case "CASE"
                        If fieldInfo.subprefix.Length = 0 Then
                            ' Without a subprefix, field_code picks one case property or one
                            ' joined name string; an unmatched code writes nothing.
                            Select Case fieldInfo.field_code
                                Case "CNTY" : FillCell(key, theCase.county)
                                ' CIRC reads the case's custom3, DIST reads division and TOWN
                                ' reads custom4; the other codes read the case property they are
                                ' paired with.
                                Case "CIRC" : FillCell(key, theCase.custom3)
                                Case "DOCK" : FillCell(key, theCase.docketNo)
                                Case "DIST" : FillCell(key, theCase.division)
                                Case "DOM" : FillCell(key, theCase.dateOfMarriage)
                                Case "DOS" : FillCell(key, theCase.marriedLastDate)
                                Case "MCIT" : FillCell(key, theCase.cityOfMarriage)
                                Case "MSTA" : FillCell(key, theCase.stateOfMarriage)
                                Case "MSTF" : FillCell(key, theCase.stateOfMarriageFull)
                                Case "MCOU" : FillCell(key, theCase.countyOfMarriage)
                                Case "MCTR" : FillCell(key, theCase.countryOfMarriage)
                                ' The AL and A codes take the comma-joined strings. Example:
                                ' petitioners A and B give ALPE "A, B", and a case with no
                                ' petitioners gives an empty string.
                                Case "ALPE" : FillCell(key, petFullList.ToString)
                                Case "ALRE" : FillCell(key, resFullList.ToString)
                                Case "ALCL" : FillCell(key, clientFullList.ToString)
                                Case "ALOP" : FillCell(key, opposingFullList.ToString)
                                Case "ALCH" : FillCell(key, childrenFullList.ToString)
                                ' ANCH takes the adopted names of all flagged children, joined by
                                ' the skip-empty rule, so a child without an adopted name leaves
                                ' no gap.
                                Case "ANCH" : FillCell(key, childrenAdoptedInFullList.ToString)
                                Case "AMCC" : FillCell(key, childrenMinorCommonFullList.ToString)
                                Case "ANCC" : FillCell(key, childrenMinorCommonAdoptedInFullList.ToString)
                                Case "AMNC" : FillCell(key, childrenMinorNotCommonFullList.ToString)
                                Case "ANNC" : FillCell(key, childrenMinorNotCommonAdoptedInFullList.ToString)
                                Case "ADCH" : FillCell(key, childrenAdultChildrenFullList.ToString)
                                Case "ADAC" : FillCell(key, childrenAdultChildrenAdoptedInFullList.ToString)
                                Case "TOWN" : FillCell(key, theCase.custom4)
                            End Select
                        Else
                            ' With a subprefix, LA selects the married-address fields of the case,
                            ' and CH, MCH, MCC and MNC select a count.
                            Select Case fieldInfo.subprefix
                                Case "LA"
                                    Select Case fieldInfo.field_code
                                        Case "ADR1" : FillCell(key, theCase.marriedAddress1)
                                        Case "ADR2" : FillCell(key, theCase.marriedAddress2)
                                        ' STAD writes the case's MarriedAddressString as one cell,
                                        ' while the other LA codes write the individual address
                                        ' parts.
                                        Case "STAD" : FillCell(key, theCase.MarriedAddressString)
                                        Case "CITY" : FillCell(key, theCase.marriedCity)
                                        Case "STAT" : FillCell(key, theCase.marriedState)
                                        Case "STFU" : FillCell(key, theCase.marriedStateFull)
                                        Case "CNTY" : FillCell(key, theCase.marriedCounty)
                                        Case "ZIP" : FillCell(key, theCase.marriedZip)
                                    End Select
                                Case "CH"
                                    Select Case fieldInfo.field_code
                                        ' Counts are written as text from the list sizes, so a
                                        ' case with no flagged children writes "0". Only these
                                        ' four groups have a COUN code here.
                                        Case "COUN" : FillCell(key, CStr(childrenList.Count))
                                    End Select
                                Case "MCH"
                                    Select Case fieldInfo.field_code
                                        ' The minor count always equals the MCC count plus the MNC
                                        ' count, because each minor sits in exactly one of those
                                        ' two lists.
                                        Case "COUN" : FillCell(key, CStr(childrenList1.Count))
                                    End Select
                                Case "MCC"
                                    Select Case fieldInfo.field_code
                                        Case "COUN" : FillCell(key, CStr(childrenList2.Count))
                                    End Select
                                Case "MNC"
                                    Select Case fieldInfo.field_code
                                        Case "COUN" : FillCell(key, CStr(childrenList3.Count))
                                    End Select
                            End Select
                        End If
                End Select
            Next

        End If

        'Ensure that the progress bar is invoked
        myBackgroundWorker.ReportProgress(100)

        ' On a cancelled run this point is never reached. Otherwise the stopwatch stops after the
        ' 100 percent report, and its span is captured in elapsedTime.
        stopWatch.Stop()
        Dim elapsedTime As TimeSpan = stopWatch.Elapsed
    End Sub

End Module
