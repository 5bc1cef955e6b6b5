' Fills the merge fields of a spreadsheet for one case from that case's parties and children.
' MergeSpreadsheet first reads the parties and children once. It sorts them into ArrayLists by
' side, gender, client role, whether a party parents a special child, common birth and age, and it
' joins several of those lists into comma-separated name strings. It then walks the keys of
' MergeUtils.workbookFieldNames and splits each key with MergeUtils.GetFieldInfo. The prefix picks
' a list and the 1-based number picks an entry, which goes to the party, child, counsel or cell
' fill helpers. All lists are complete before the field loop starts, and the loop only reads them;
' progress and cancellation go through the BackgroundWorker and DoWorkEventArgs that the caller
' passes in.
Imports System.Text

Partial Module VTFamilyMerge

#Region "Spreadsheets"

    ''' <summary>
    ''' Takes the worker and DoWorkEventArgs of a BackgroundWorker DoWork pass and returns nothing.
    ''' All output goes through the fill helpers, keyed by the full field code. Progress goes
    ''' through ReportProgress, which throws InvalidOperationException unless the worker has
    ''' WorkerReportsProgress set. Cancellation is reported by setting e.Cancel and returning early,
    ''' so callers must check the completed event's Cancelled flag before trusting the workbook
    ''' contents. theCase is only read here: its index selects the parties and children, and its
    ''' properties fill the CASE fields.
    ''' </summary>
    Friend Sub MergeSpreadsheet(ByRef theCase As BranoBexDB.TLCase, ByRef myBackgroundWorker As System.ComponentModel.BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs)

        ' The stopwatch starts only after every list and name string is built, so its reading
        ' covers the field loop alone, not the database reads.
        Dim timer As New Stopwatch 'Timer for debugging

        ' Reports zero percent with no status text before the party and child reads. Those reads
        ' and the list building below run without any cancellation check.
        myBackgroundWorker.ReportProgress(0)

        'Create arraylists for capacity
        Dim ppArrayList As New ArrayList
        ' ppArrayList and dpArrayList hold each party whose positionInCase is exactly "Plaintiff"
        ' or "Defendant", in the order GetParties returns them. They feed the PE and RE prefixes
        ' and the ALPE and ALRE joined strings.
        Dim dpArrayList As New ArrayList

        'Create arraylists for plaintiff/defendants by mutuality
        Dim ppCArrayList As New ArrayList
        ' ppCArrayList and dpCArrayList take plaintiffs and defendants who are the mRef or bfRef
        ' of at least one special child. ppAArrayList and dpAArrayList take the remaining parties
        ' of each side. They feed PPE, PRE, NPP and NPR respectively.
        Dim dpCArrayList As New ArrayList
        Dim ppAArrayList As New ArrayList
        Dim dpAArrayList As New ArrayList

        'Create arraylists by gender/capacity
        Dim pmArrayList As New ArrayList
        ' pm/dm and pf/df split each side by the gender code "1" or "0", feeding MPE, MRE, FPE and
        ' FRE.
        Dim dmArrayList As New ArrayList
        Dim pfArrayList As New ArrayList
        Dim dfArrayList As New ArrayList
        ' paArrayList and daArrayList pool both sides by gender code alone, feeding HU for "1" and
        ' WI for "0", so their numbering mixes plaintiffs and defendants in GetParties order.
        Dim paArrayList As New ArrayList
        Dim daArrayList As New ArrayList

        'Create arraylists for client/opposing parties
        Dim clArrayList As New ArrayList
        ' clArrayList gets each party whose positionInCase equals theCase.clientPosition, and
        ' opArrayList gets every other party, including one whose position is neither Plaintiff
        ' nor Defendant. They feed CL and OP.
        Dim opArrayList As New ArrayList

        'Create arraylists for children
        Dim uchArrayList As New ArrayList
        ' Every child list holds only children with flagSpecial set. uchArrayList has all of them,
        ' pchArrayList those with CommonBirth and dchArrayList the rest, at any age.
        Dim pchArrayList As New ArrayList
        Dim dchArrayList As New ArrayList
        ' cchArrayList holds special children with a numeric age under 18, and pfchArrayList and
        ' dfchArrayList split those same minors by CommonBirth.
        Dim cchArrayList As New ArrayList
        Dim pfchArrayList As New ArrayList
        Dim dfchArrayList As New ArrayList
        ' nchArrayList holds special children aged 18 or more who are flagged AdultDependent.
        Dim nchArrayList As New ArrayList
        ' ufchArrayList and cfchArrayList split the minors at twelve: under 12, and 12 through 17,
        ' without regard to CommonBirth.
        Dim ufchArrayList As New ArrayList
        Dim cfchArrayList As New ArrayList

        'Create base party arraylist
        Dim pArrayList As New ArrayList

        'Create string builders
        Dim mccSB As New StringBuilder
        ' mccSB, pccSB, pAtsfSB and dAtsfSB collect the fullName of plaintiffs, defendants,
        ' client-side parties and opposing parties, joined by ", ". They are read by ALPE, ALRE,
        ' ALCL and ALOP.
        Dim pccSB As New StringBuilder
        Dim pAtsfSB As New StringBuilder
        Dim dAtsfSB As New StringBuilder
        ' The child builders come in pairs over one list each: one takes fullName and the other
        ' adoptedFullName. Which pair a CASE field reads is set in the CASE branch, not by the
        ' builder names.
        Dim mfchSB As New StringBuilder
        Dim mchSB As New StringBuilder
        Dim pfchSB As New StringBuilder
        Dim pchSB As New StringBuilder
        Dim dfchSB As New StringBuilder
        Dim dchSB As New StringBuilder
        Dim uchSB As New StringBuilder
        Dim ufchSB As New StringBuilder
        Dim cchSB As New StringBuilder
        Dim cfchSB As New StringBuilder
        Dim nchSB As New StringBuilder
        Dim nfchSB As New StringBuilder

        'Populate the primary party array lists when needed
        pArrayList = BranoBexDB.Divorce.Common.Party.GetParties(theCase.index)
        For Each party As BranoBexDB.Divorce.Common.Party In pArrayList
            ' positionInCase must equal "Plaintiff" or "Defendant" exactly to reach a side list. A
            ' party with another value skips the side and side-gender lists but still reaches the
            ' gender-only and client/opposing lists.
            Select Case party.positionInCase
                Case "Plaintiff"
                    ppArrayList.Add(party)
                    ' gender is a string code. A value other than "1" or "0" puts the party in no
                    ' gender list, so that party can only be reached through PE or RE, the
                    ' parenthood lists and CL or OP.
                    If party.gender = "1" Then
                        pmArrayList.Add(party)
                    ElseIf party.gender = "0" Then
                        pfArrayList.Add(party)
                    End If
                Case "Defendant"
                    dpArrayList.Add(party)
                    If party.gender = "1" Then
                        dmArrayList.Add(party)
                    ElseIf party.gender = "0" Then
                        dfArrayList.Add(party)
                    End If
            End Select
            ' This second test ignores the side, so a female plaintiff is in both pfArrayList and
            ' daArrayList, and her WI number can differ from her FPE number.
            Select Case party.gender
                Case "1"
                    paArrayList.Add(party)
                Case "0"
                    daArrayList.Add(party)
            End Select
            ' The client side is decided by plain equality with clientPosition. If clientPosition
            ' matches no party's position text, every party goes to opArrayList and clArrayList
            ' stays empty.
            If party.positionInCase = theCase.clientPosition Then
                clArrayList.Add(party)
            Else
                opArrayList.Add(party)
            End If
        Next

        'Populate the primary child array lists when needed
        For Each child As BranoBexDB.Divorce.Common.Child In BranoBexDB.Divorce.Common.Child.GetChildren(theCase.index)
            ' Children without flagSpecial are dropped here and appear in no list, no count and no
            ' joined name string.
            If child.flagSpecial = True Then
                uchArrayList.Add(child)
                ' The CommonBirth split happens before any age test, so a child whose age is blank
                ' or not numeric still reaches CH, CCH and NCH and the ALCH and ANCH strings.
                If child.CommonBirth = True Then
                    pchArrayList.Add(child)
                Else
                    dchArrayList.Add(child)
                End If
                ' IsNumeric guards each CInt below, and a non-numeric age keeps the child out of
                ' every age-based list. Age "17" goes to cchArrayList, then to pfch or dfch by
                ' CommonBirth, and to cfchArrayList. Age "5" goes to cch, pfch or dfch, and ufch.
                ' CInt rounds, so an age of "17.6" counts as 18.
                If IsNumeric(child.age) Then
                    If CInt(child.age) < 18 Then
                        cchArrayList.Add(child)
                        If child.CommonBirth = True Then
                            pfchArrayList.Add(child)
                        Else
                            dfchArrayList.Add(child)
                        End If
                    ElseIf child.AdultDependent = True Then
                        ' This is reached only for ages of 18 or more. An adult without
                        ' AdultDependent stays only in uchArrayList and pch or dch.
                        nchArrayList.Add(child)
                    End If
                    ' This test runs for every numeric age, adult or not. An adult therefore fails
                    ' both branches and lands in neither ufch nor cfch.
                    If CInt(child.age) < 12 Then
                        ufchArrayList.Add(child)
                    ElseIf CInt(child.age) > 11 And CInt(child.age) < 18 Then
                        cfchArrayList.Add(child)
                    End If
                End If
            End If
        Next

        'Sort the parties by whether they are a parent of a special child
        For Each party As BranoBexDB.Divorce.Common.Party In pArrayList
            ' The inner loop stops at the first special child that names the party, so the party
            ' is added once. Children without flagSpecial are never looked at here, so a party who
            ' parents only such children goes to the NPP or NPR list.
            For Each child As BranoBexDB.Divorce.Common.Child In uchArrayList
                ' A party matches when its id equals either the child's mRef or bfRef, so a party
                ' who is the father of one special child and the mother of none still counts.
                If party.id = child.mRef Or party.id = child.bfRef Then
                    ' A matching party whose position is neither Plaintiff nor Defendant enters no
                    ' C list. Because the A lists below need those positions too, that party lands
                    ' in no parenthood list at all.
                    If party.positionInCase = "Plaintiff" Then
                        ppCArrayList.Add(party)
                    ElseIf party.positionInCase = "Defendant" Then
                        dpCArrayList.Add(party)
                    End If
                    Exit For
                End If
            Next
            ' A party who matched any special child is in one of the C lists, so it skips the A
            ' lists. Each party on a side therefore lands in at most one of the two kinds.
            If ppCArrayList.Contains(party) = False And dpCArrayList.Contains(party) = False Then
                If party.positionInCase = "Plaintiff" Then
                    ppAArrayList.Add(party)
                ElseIf party.positionInCase = "Defendant" Then
                    dpAArrayList.Add(party)
                End If
            End If
        Next

        'Get the Party Combined List - Plaintiff
        For Each party As BranoBexDB.Divorce.Common.Party In ppArrayList
            ' The separator is written before every name except the first, so the result never
            ' starts or ends with ", ". An empty list leaves an empty string, and two plaintiffs
            ' give "first name, second name".
            If mccSB.Length > 0 Then
                mccSB.Append(", ")
            End If
            mccSB.Append(party.fullName)
        Next

        'Get the Party Combined List - Defendant
        For Each party As BranoBexDB.Divorce.Common.Party In dpArrayList
            ' Same join for defendants, feeding ALRE, in dpArrayList order, which is the
            ' GetParties order.
            If pccSB.Length > 0 Then
                pccSB.Append(", ")
            End If
            pccSB.Append(party.fullName)
        Next

        'Get the Party Combined List - Client
        For Each party As BranoBexDB.Divorce.Common.Party In clArrayList
            ' Joins client-side names for ALCL; the result is empty when no party's position
            ' equals clientPosition.
            If pAtsfSB.Length > 0 Then
                pAtsfSB.Append(", ")
            End If
            pAtsfSB.Append(party.fullName)
        Next

        'Get the Party Combined List - Opposing
        For Each party As BranoBexDB.Divorce.Common.Party In opArrayList
            ' Joins every non-client party for ALOP, including parties with neither position, so
            ' ALOP can name more people than ALRE or ALPE.
            If dAtsfSB.Length > 0 Then
                dAtsfSB.Append(", ")
            End If
            dAtsfSB.Append(party.fullName)
        Next

        'Get the Special Child Combined List
        For Each child As BranoBexDB.Divorce.Common.Child In uchArrayList
            ' Two builders run side by side over the same list, each checking only its own length.
            ' If the first child's fullName is empty and the second's is "X", mfchSB ends as "X"
            ' with no leading separator. mfchSB feeds ALCH and mchSB feeds ANCH.
            If mfchSB.Length > 0 Then
                mfchSB.Append(", ")
            End If
            mfchSB.Append(child.fullName)
            If mchSB.Length > 0 Then
                mchSB.Append(", ")
            End If
            mchSB.Append(child.adoptedFullName)
        Next

        'Get the Common Special Child Combined List
        For Each child As BranoBexDB.Divorce.Common.Child In pchArrayList
            ' Joins the common-birth special children, any age, by full name and by adopted name.
            If pfchSB.Length > 0 Then
                pfchSB.Append(", ")
            End If
            pfchSB.Append(child.fullName)
            If pchSB.Length > 0 Then
                pchSB.Append(", ")
            End If
            pchSB.Append(child.adoptedFullName)
        Next

        'Get the Non-Common Special Child Combined List
        For Each child As BranoBexDB.Divorce.Common.Child In dchArrayList
            ' Joins the special children not of common birth, any age, by full name and by adopted
            ' name.
            If dfchSB.Length > 0 Then
                dfchSB.Append(", ")
            End If
            dfchSB.Append(child.fullName)
            If dchSB.Length > 0 Then
                dchSB.Append(", ")
            End If
            dchSB.Append(child.adoptedFullName)
        Next

        'Get the Common Minor Child Combined List
        For Each child As BranoBexDB.Divorce.Common.Child In pfchArrayList
            ' uchSB and ufchSB are filled from pfchArrayList here, so they hold the minors of
            ' common birth. The CASE fields AMCC and ANCC read them.
            If uchSB.Length > 0 Then
                uchSB.Append(", ")
            End If
            uchSB.Append(child.fullName)
            If ufchSB.Length > 0 Then
                ufchSB.Append(", ")
            End If
            ufchSB.Append(child.adoptedFullName)
        Next

        'Get the Non-Common Minor Child Combined List
        For Each child As BranoBexDB.Divorce.Common.Child In dfchArrayList
            ' cchSB and cfchSB are filled from dfchArrayList, the minors not of common birth, and
            ' feed AMNC and ANNC.
            If cchSB.Length > 0 Then
                cchSB.Append(", ")
            End If
            cchSB.Append(child.fullName)
            If cfchSB.Length > 0 Then
                cfchSB.Append(", ")
            End If
            cfchSB.Append(child.adoptedFullName)
        Next

        'Get the Non-Child Combined List
        For Each child As BranoBexDB.Divorce.Common.Child In nchArrayList
            ' Joins the adult dependents, special children aged 18 or over flagged AdultDependent,
            ' for ADCH (full names) and ADAC (adopted names).
            If nchSB.Length > 0 Then
                nchSB.Append(", ")
            End If
            nchSB.Append(child.fullName)
            If nfchSB.Length > 0 Then
                nfchSB.Append(", ")
            End If
            nfchSB.Append(child.adoptedFullName)
        Next

        ' Started here so the elapsed time covers only the field loop that follows.
        timer.Start() 'Debugging timer

        'Cancel if necessary
        If myBackgroundWorker.CancellationPending Then
            e.Cancel = True
            Exit Sub
        End If

        ' Sends the status text as UserState with zero percent, for the progress handler to show
        ' while fields are filled.
        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")

        ' fieldNum counts fields started, so the percent reported reflects the field about to be
        ' handled, not finished ones.
        Dim fieldNum As Integer = 0
        ' Fields are visited in the key collection's order. Each field is filled only from lists
        ' built earlier and from the case, so a field's value does not depend on that order.
        For Each fieldCode As String In MergeUtils.workbookFieldNames.Keys

            'Cancel if necessary
            If myBackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If

            fieldNum += 1
            ' The "/" operator divides as Double and CInt rounds half to even. With 40 fields, the
            ' first gives 2.5 and reports 2, and the third gives 7.5 and reports 8. The last field
            ' always gives 100, and Count is non-zero whenever the loop body runs.
            Dim percentComplete As Integer = CInt(fieldNum / MergeUtils.workbookFieldNames.Count * 100)
            myBackgroundWorker.ReportProgress(percentComplete)
            'Break the field into it components
            Dim fieldInfo As MergeUtils.FieldInfo = MergeUtils.GetFieldInfo(fieldCode)
            ' A prefix with no Case below fills nothing for that field.
            Select Case fieldInfo.prefix
                ' PE numbers all plaintiffs from 1, so PE1 is the first plaintiff GetParties
                ' returned and PE2 the second.
                Case "PE"
                    ' A number past the list's end fills nothing, so a template may carry more
                    ' slots than the case has parties. prefix_number must be at least 1, because
                    ' Item(-1) throws ArgumentOutOfRangeException.
                    If (fieldInfo.prefix_number <= ppArrayList.Count) Then
                        Dim tmpParty As BranoBexDB.Divorce.Common.Party = ppArrayList.Item(fieldInfo.prefix_number - 1)
                        ' With no subprefix the field belongs to the party itself. Otherwise the
                        ' subprefix names a related record; only AT is handled, and any other
                        ' subprefix fills nothing.
                        If fieldInfo.subprefix.Length = 0 Then
                            FillPartyExcel(fieldCode, fieldInfo.field_code, ppArrayList.Item(fieldInfo.prefix_number - 1))
                        Else
                            Select Case fieldInfo.subprefix
                                Case "AT"
                                    ' tmpCounsel is either filled in place from the firm's
                                    ' attorney or replaced by the lookup result. Its id then
                                    ' decides the fallback and whether anything is filled.
                                    Dim tmpCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
                                    ' custom5 holds the party's attorney reference. When it names
                                    ' an attorney of the firm, the counsel record is built from
                                    ' that attorney's name, BBO number and email plus the firm's
                                    ' address, phone and fax.
                                    If BranoBexDB.Attorney.IsAttorneyInMyFirm(tmpParty.custom5) Then
                                        Dim tmpAtty As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(tmpParty.custom5)
                                        Dim tmpFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        tmpCounsel.fullName = tmpAtty.fullName
                                        tmpCounsel.bboNum = tmpAtty.bboNum
                                        tmpCounsel.email = tmpAtty.email
                                        tmpCounsel.address1 = tmpFirm.address1
                                        tmpCounsel.address2 = tmpFirm.address2
                                        tmpCounsel.city = tmpFirm.city
                                        tmpCounsel.state = tmpFirm.state
                                        tmpCounsel.stateFull = tmpFirm.stateFull
                                        tmpCounsel.zip = tmpFirm.zip
                                        tmpCounsel.phone = tmpFirm.phone
                                        tmpCounsel.fax = tmpFirm.fax
                                        ' Setting id to 1 marks the built record as found, so the
                                        ' client-side fallback below is skipped and the fill runs.
                                        tmpCounsel.id = 1
                                    Else
                                        ' Otherwise custom5 is looked up as an opposing counsel.
                                        ' The next test treats a returned id of 0 as no counsel
                                        ' found.
                                        tmpCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(tmpParty.custom5)
                                    End If
                                    ' The fallback applies only to a party on the client's side.
                                    ' With no counsel found, it builds the record from the case's
                                    ' own attorney, theCase.aReference, and the firm. So a
                                    ' client-side plaintiff with no match gets the case attorney,
                                    ' and an opposing plaintiff with no match gets nothing.
                                    If tmpCounsel.id = 0 AndAlso theCase.clientPosition = tmpParty.positionInCase Then
                                        Dim tmpAtty As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                        Dim tmpFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        tmpCounsel.fullName = tmpAtty.fullName
                                        tmpCounsel.bboNum = tmpAtty.bboNum
                                        tmpCounsel.email = tmpAtty.email
                                        tmpCounsel.address1 = tmpFirm.address1
                                        tmpCounsel.address2 = tmpFirm.address2
                                        tmpCounsel.city = tmpFirm.city
                                        tmpCounsel.state = tmpFirm.state
                                        tmpCounsel.stateFull = tmpFirm.stateFull
                                        tmpCounsel.zip = tmpFirm.zip
                                        tmpCounsel.phone = tmpFirm.phone
                                        tmpCounsel.fax = tmpFirm.fax
                                        tmpCounsel.id = 1
                                    End If
                                    ' When id is still 0, the counsel fill is skipped and the
                                    ' field receives no value at all.
                                    If tmpCounsel.id <> 0 Then
                                        FillOpposingCounselExcel(fieldCode, fieldInfo.field_code, tmpCounsel)
                                    End If
                            End Select
                        End If
                        ' Clears the local reference; each field iteration declares its own party
                        ' variable.
                        tmpParty = Nothing
                    End If
                ' PPE numbers only the plaintiffs who are mother or father of at least one special
                ' child, in GetParties order. Otherwise it is handled exactly like PE, including
                ' the AT counsel rules.
                Case "PPE"
                    If (fieldInfo.prefix_number <= ppCArrayList.Count) Then
                        Dim tmpParty As BranoBexDB.Divorce.Common.Party = ppCArrayList.Item(fieldInfo.prefix_number - 1)
                        If fieldInfo.subprefix.Length = 0 Then
                            FillPartyExcel(fieldCode, fieldInfo.field_code, ppCArrayList.Item(fieldInfo.prefix_number - 1))
                        Else
                            Select Case fieldInfo.subprefix
                                Case "AT"
                                    Dim tmpCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
                                    If BranoBexDB.Attorney.IsAttorneyInMyFirm(tmpParty.custom5) Then
                                        Dim tmpAtty As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(tmpParty.custom5)
                                        Dim tmpFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        tmpCounsel.fullName = tmpAtty.fullName
                                        tmpCounsel.bboNum = tmpAtty.bboNum
                                        tmpCounsel.email = tmpAtty.email
                                        tmpCounsel.address1 = tmpFirm.address1
                                        tmpCounsel.address2 = tmpFirm.address2
                                        tmpCounsel.city = tmpFirm.city
                                        tmpCounsel.state = tmpFirm.state
                                        tmpCounsel.stateFull = tmpFirm.stateFull
                                        tmpCounsel.zip = tmpFirm.zip
                                        tmpCounsel.phone = tmpFirm.phone
                                        tmpCounsel.fax = tmpFirm.fax
                                        tmpCounsel.id = 1
                                    Else
                                        tmpCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(tmpParty.custom5)
                                    End If
                                    ' ppCArrayList holds only plaintiffs, so this fallback applies
                                    ' exactly when theCase.clientPosition is "Plaintiff".
                                    If tmpCounsel.id = 0 AndAlso theCase.clientPosition = tmpParty.positionInCase Then
                                        Dim tmpAtty As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                        Dim tmpFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        tmpCounsel.fullName = tmpAtty.fullName
                                        tmpCounsel.bboNum = tmpAtty.bboNum
                                        tmpCounsel.email = tmpAtty.email
                                        tmpCounsel.address1 = tmpFirm.address1
                                        tmpCounsel.address2 = tmpFirm.address2
                                        tmpCounsel.city = tmpFirm.city
                                        tmpCounsel.state = tmpFirm.state
                                        tmpCounsel.stateFull = tmpFirm.stateFull
                                        tmpCounsel.zip = tmpFirm.zip
                                        tmpCounsel.phone = tmpFirm.phone
                                        tmpCounsel.fax = tmpFirm.fax
                                        tmpCounsel.id = 1
                                    End If
                                    If tmpCounsel.id <> 0 Then
                                        FillOpposingCounselExcel(fieldCode, fieldInfo.field_code, tmpCounsel)
                                    End If
                            End Select
                        End If
                        tmpParty = Nothing
                    End If
                ' NPP numbers the plaintiffs who parent no special child, which includes
                ' plaintiffs who parent only children without flagSpecial.
                Case "NPP"
                    If (fieldInfo.prefix_number <= ppAArrayList.Count) Then
                        Dim tmpParty As BranoBexDB.Divorce.Common.Party = ppAArrayList.Item(fieldInfo.prefix_number - 1)
                        If fieldInfo.subprefix.Length = 0 Then
                            FillPartyExcel(fieldCode, fieldInfo.field_code, ppAArrayList.Item(fieldInfo.prefix_number - 1))
                        Else
                            Select Case fieldInfo.subprefix
                                Case "AT"
                                    Dim tmpCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
                                    If BranoBexDB.Attorney.IsAttorneyInMyFirm(tmpParty.custom5) Then
                                        Dim tmpAtty As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(tmpParty.custom5)
                                        Dim tmpFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        tmpCounsel.fullName = tmpAtty.fullName
                                        tmpCounsel.bboNum = tmpAtty.bboNum
                                        tmpCounsel.email = tmpAtty.email
                                        tmpCounsel.address1 = tmpFirm.address1
                                        tmpCounsel.address2 = tmpFirm.address2
                                        tmpCounsel.city = tmpFirm.city
                                        tmpCounsel.state = tmpFirm.state
                                        tmpCounsel.stateFull = tmpFirm.stateFull
                                        tmpCounsel.zip = tmpFirm.zip
                                        tmpCounsel.phone = tmpFirm.phone
                                        tmpCounsel.fax = tmpFirm.fax
                                        tmpCounsel.id = 1
                                    Else
                                        tmpCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(tmpParty.custom5)
                                    End If
                                    ' Every NPP party is a plaintiff, so the case attorney is used
                                    ' only when the client is the plaintiff.
                                    If tmpCounsel.id = 0 AndAlso theCase.clientPosition = tmpParty.positionInCase Then
                                        Dim tmpAtty As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                        Dim tmpFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        tmpCounsel.fullName = tmpAtty.fullName
                                        tmpCounsel.bboNum = tmpAtty.bboNum
                                        tmpCounsel.email = tmpAtty.email
                                        tmpCounsel.address1 = tmpFirm.address1
                                        tmpCounsel.address2 = tmpFirm.address2
                                        tmpCounsel.city = tmpFirm.city
                                        tmpCounsel.state = tmpFirm.state
                                        tmpCounsel.stateFull = tmpFirm.stateFull
                                        tmpCounsel.zip = tmpFirm.zip
                                        tmpCounsel.phone = tmpFirm.phone
                                        tmpCounsel.fax = tmpFirm.fax
                                        tmpCounsel.id = 1
                                    End If
                                    If tmpCounsel.id <> 0 Then
                                        FillOpposingCounselExcel(fieldCode, fieldInfo.field_code, tmpCounsel)
                                    End If
                            End Select
                        End If
                        tmpParty = Nothing
                    End If
                ' MPE numbers plaintiffs with gender "1"; the same person has a different number
                ' under PE whenever female plaintiffs come earlier.
                Case "MPE"
                    If (fieldInfo.prefix_number <= pmArrayList.Count) Then
                        Dim tmpParty As BranoBexDB.Divorce.Common.Party = pmArrayList.Item(fieldInfo.prefix_number - 1)
                        If fieldInfo.subprefix.Length = 0 Then
                            FillPartyExcel(fieldCode, fieldInfo.field_code, pmArrayList.Item(fieldInfo.prefix_number - 1))
                        Else
                            Select Case fieldInfo.subprefix
                                Case "AT"
                                    Dim tmpCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
                                    If BranoBexDB.Attorney.IsAttorneyInMyFirm(tmpParty.custom5) Then
                                        Dim tmpAtty As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(tmpParty.custom5)
                                        Dim tmpFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        tmpCounsel.fullName = tmpAtty.fullName
                                        tmpCounsel.bboNum = tmpAtty.bboNum
                                        tmpCounsel.email = tmpAtty.email
                                        tmpCounsel.address1 = tmpFirm.address1
                                        tmpCounsel.address2 = tmpFirm.address2
                                        tmpCounsel.city = tmpFirm.city
                                        tmpCounsel.state = tmpFirm.state
                                        tmpCounsel.stateFull = tmpFirm.stateFull
                                        tmpCounsel.zip = tmpFirm.zip
                                        tmpCounsel.phone = tmpFirm.phone
                                        tmpCounsel.fax = tmpFirm.fax
                                        tmpCounsel.id = 1
                                    Else
                                        tmpCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(tmpParty.custom5)
                                    End If
                                    If tmpCounsel.id = 0 AndAlso theCase.clientPosition = tmpParty.positionInCase Then
                                        Dim tmpAtty As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                        Dim tmpFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        tmpCounsel.fullName = tmpAtty.fullName
                                        tmpCounsel.bboNum = tmpAtty.bboNum
                                        tmpCounsel.email = tmpAtty.email
                                        tmpCounsel.address1 = tmpFirm.address1
                                        tmpCounsel.address2 = tmpFirm.address2
                                        tmpCounsel.city = tmpFirm.city
                                        tmpCounsel.state = tmpFirm.state
                                        tmpCounsel.stateFull = tmpFirm.stateFull
                                        tmpCounsel.zip = tmpFirm.zip
                                        tmpCounsel.phone = tmpFirm.phone
                                        tmpCounsel.fax = tmpFirm.fax
                                        tmpCounsel.id = 1
                                    End If
                                    If tmpCounsel.id <> 0 Then
                                        FillOpposingCounselExcel(fieldCode, fieldInfo.field_code, tmpCounsel)
                                    End If
                            End Select
                        End If
                        tmpParty = Nothing
                    End If
                ' FPE numbers plaintiffs with gender "0", counted separately from MPE.
                Case "FPE"
                    If (fieldInfo.prefix_number <= pfArrayList.Count) Then
                        Dim tmpParty As BranoBexDB.Divorce.Common.Party = pfArrayList.Item(fieldInfo.prefix_number - 1)
                        If fieldInfo.subprefix.Length = 0 Then
                            FillPartyExcel(fieldCode, fieldInfo.field_code, pfArrayList.Item(fieldInfo.prefix_number - 1))
                        Else
                            Select Case fieldInfo.subprefix
                                Case "AT"
                                    Dim tmpCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
                                    If BranoBexDB.Attorney.IsAttorneyInMyFirm(tmpParty.custom5) Then
                                        Dim tmpAtty As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(tmpParty.custom5)
                                        Dim tmpFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        tmpCounsel.fullName = tmpAtty.fullName
                                        tmpCounsel.bboNum = tmpAtty.bboNum
                                        tmpCounsel.email = tmpAtty.email
                                        tmpCounsel.address1 = tmpFirm.address1
                                        tmpCounsel.address2 = tmpFirm.address2
                                        tmpCounsel.city = tmpFirm.city
                                        tmpCounsel.state = tmpFirm.state
                                        tmpCounsel.stateFull = tmpFirm.stateFull
                                        tmpCounsel.zip = tmpFirm.zip
                                        tmpCounsel.phone = tmpFirm.phone
                                        tmpCounsel.fax = tmpFirm.fax
                                        tmpCounsel.id = 1
                                    Else
                                        tmpCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(tmpParty.custom5)
                                    End If
                                    If tmpCounsel.id = 0 AndAlso theCase.clientPosition = tmpParty.positionInCase Then
                                        Dim tmpAtty As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                        Dim tmpFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        tmpCounsel.fullName = tmpAtty.fullName
                                        tmpCounsel.bboNum = tmpAtty.bboNum
                                        tmpCounsel.email = tmpAtty.email
                                        tmpCounsel.address1 = tmpFirm.address1
                                        tmpCounsel.address2 = tmpFirm.address2
                                        tmpCounsel.city = tmpFirm.city
                                        tmpCounsel.state = tmpFirm.state
                                        tmpCounsel.stateFull = tmpFirm.stateFull
                                        tmpCounsel.zip = tmpFirm.zip
                                        tmpCounsel.phone = tmpFirm.phone
                                        tmpCounsel.fax = tmpFirm.fax
                                        tmpCounsel.id = 1
                                    End If
                                    If tmpCounsel.id <> 0 Then
                                        FillOpposingCounselExcel(fieldCode, fieldInfo.field_code, tmpCounsel)
                                    End If
                            End Select
                        End If
                        tmpParty = Nothing
                    End If
                ' RE numbers all defendants from 1 in GetParties order, the defendant counterpart
                ' of PE.
                Case "RE"
                    If (fieldInfo.prefix_number <= dpArrayList.Count) Then
                        Dim tmpParty As BranoBexDB.Divorce.Common.Party = dpArrayList.Item(fieldInfo.prefix_number - 1)
                        If fieldInfo.subprefix.Length = 0 Then
                            FillPartyExcel(fieldCode, fieldInfo.field_code, dpArrayList.Item(fieldInfo.prefix_number - 1))
                        Else
                            Select Case fieldInfo.subprefix
                                Case "AT"
                                    Dim tmpCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
                                    If BranoBexDB.Attorney.IsAttorneyInMyFirm(tmpParty.custom5) Then
                                        Dim tmpAtty As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(tmpParty.custom5)
                                        Dim tmpFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        tmpCounsel.fullName = tmpAtty.fullName
                                        tmpCounsel.bboNum = tmpAtty.bboNum
                                        tmpCounsel.email = tmpAtty.email
                                        tmpCounsel.address1 = tmpFirm.address1
                                        tmpCounsel.address2 = tmpFirm.address2
                                        tmpCounsel.city = tmpFirm.city
                                        tmpCounsel.state = tmpFirm.state
                                        tmpCounsel.stateFull = tmpFirm.stateFull
                                        tmpCounsel.zip = tmpFirm.zip
                                        tmpCounsel.phone = tmpFirm.phone
                                        tmpCounsel.fax = tmpFirm.fax
                                        tmpCounsel.id = 1
                                    Else
                                        tmpCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(tmpParty.custom5)
                                    End If
                                    ' Every RE party is a defendant, so this fallback applies only
                                    ' when the client is the defendant.
                                    If tmpCounsel.id = 0 AndAlso theCase.clientPosition = tmpParty.positionInCase Then
                                        Dim tmpAtty As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                        Dim tmpFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        tmpCounsel.fullName = tmpAtty.fullName
                                        tmpCounsel.bboNum = tmpAtty.bboNum
                                        tmpCounsel.email = tmpAtty.email
                                        tmpCounsel.address1 = tmpFirm.address1
                                        tmpCounsel.address2 = tmpFirm.address2
                                        tmpCounsel.city = tmpFirm.city
                                        tmpCounsel.state = tmpFirm.state
                                        tmpCounsel.stateFull = tmpFirm.stateFull
                                        tmpCounsel.zip = tmpFirm.zip
                                        tmpCounsel.phone = tmpFirm.phone
                                        tmpCounsel.fax = tmpFirm.fax
                                        tmpCounsel.id = 1
                                    End If
                                    If tmpCounsel.id <> 0 Then
                                        FillOpposingCounselExcel(fieldCode, fieldInfo.field_code, tmpCounsel)
                                    End If
                            End Select
                        End If
                        tmpParty = Nothing
                    End If
                ' PRE numbers the defendants who are mother or father of at least one special
                ' child.
                Case "PRE"
                    If (fieldInfo.prefix_number <= dpCArrayList.Count) Then
                        Dim tmpParty As BranoBexDB.Divorce.Common.Party = dpCArrayList.Item(fieldInfo.prefix_number - 1)
                        If fieldInfo.subprefix.Length = 0 Then
                            FillPartyExcel(fieldCode, fieldInfo.field_code, dpCArrayList.Item(fieldInfo.prefix_number - 1))
                        Else
                            Select Case fieldInfo.subprefix
                                Case "AT"
                                    Dim tmpCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
                                    If BranoBexDB.Attorney.IsAttorneyInMyFirm(tmpParty.custom5) Then
                                        Dim tmpAtty As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(tmpParty.custom5)
                                        Dim tmpFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        tmpCounsel.fullName = tmpAtty.fullName
                                        tmpCounsel.bboNum = tmpAtty.bboNum
                                        tmpCounsel.email = tmpAtty.email
                                        tmpCounsel.address1 = tmpFirm.address1
                                        tmpCounsel.address2 = tmpFirm.address2
                                        tmpCounsel.city = tmpFirm.city
                                        tmpCounsel.state = tmpFirm.state
                                        tmpCounsel.stateFull = tmpFirm.stateFull
                                        tmpCounsel.zip = tmpFirm.zip
                                        tmpCounsel.phone = tmpFirm.phone
                                        tmpCounsel.fax = tmpFirm.fax
                                        tmpCounsel.id = 1
                                    Else
                                        tmpCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(tmpParty.custom5)
                                    End If
                                    If tmpCounsel.id = 0 AndAlso theCase.clientPosition = tmpParty.positionInCase Then
                                        Dim tmpAtty As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                        Dim tmpFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        tmpCounsel.fullName = tmpAtty.fullName
                                        tmpCounsel.bboNum = tmpAtty.bboNum
                                        tmpCounsel.email = tmpAtty.email
                                        tmpCounsel.address1 = tmpFirm.address1
                                        tmpCounsel.address2 = tmpFirm.address2
                                        tmpCounsel.city = tmpFirm.city
                                        tmpCounsel.state = tmpFirm.state
                                        tmpCounsel.stateFull = tmpFirm.stateFull
                                        tmpCounsel.zip = tmpFirm.zip
                                        tmpCounsel.phone = tmpFirm.phone
                                        tmpCounsel.fax = tmpFirm.fax
                                        tmpCounsel.id = 1
                                    End If
                                    If tmpCounsel.id <> 0 Then
                                        FillOpposingCounselExcel(fieldCode, fieldInfo.field_code, tmpCounsel)
                                    End If
                            End Select
                        End If
                        tmpParty = Nothing
                    End If
                ' NPR numbers the defendants who parent no special child.
                Case "NPR"
                    If (fieldInfo.prefix_number <= dpAArrayList.Count) Then
                        Dim tmpParty As BranoBexDB.Divorce.Common.Party = dpAArrayList.Item(fieldInfo.prefix_number - 1)
                        If fieldInfo.subprefix.Length = 0 Then
                            FillPartyExcel(fieldCode, fieldInfo.field_code, dpAArrayList.Item(fieldInfo.prefix_number - 1))
                        Else
                            Select Case fieldInfo.subprefix
                                Case "AT"
                                    Dim tmpCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
                                    If BranoBexDB.Attorney.IsAttorneyInMyFirm(tmpParty.custom5) Then
                                        Dim tmpAtty As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(tmpParty.custom5)
                                        Dim tmpFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        tmpCounsel.fullName = tmpAtty.fullName
                                        tmpCounsel.bboNum = tmpAtty.bboNum
                                        tmpCounsel.email = tmpAtty.email
                                        tmpCounsel.address1 = tmpFirm.address1
                                        tmpCounsel.address2 = tmpFirm.address2
                                        tmpCounsel.city = tmpFirm.city
                                        tmpCounsel.state = tmpFirm.state
                                        tmpCounsel.stateFull = tmpFirm.stateFull
                                        tmpCounsel.zip = tmpFirm.zip
                                        tmpCounsel.phone = tmpFirm.phone
                                        tmpCounsel.fax = tmpFirm.fax
                                        tmpCounsel.id = 1
                                    Else
                                        tmpCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(tmpParty.custom5)
                                    End If
                                    If tmpCounsel.id = 0 AndAlso theCase.clientPosition = tmpParty.positionInCase Then
                                        Dim tmpAtty As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                        Dim tmpFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        tmpCounsel.fullName = tmpAtty.fullName
                                        tmpCounsel.bboNum = tmpAtty.bboNum
                                        tmpCounsel.email = tmpAtty.email
                                        tmpCounsel.address1 = tmpFirm.address1
                                        tmpCounsel.address2 = tmpFirm.address2
                                        tmpCounsel.city = tmpFirm.city
                                        tmpCounsel.state = tmpFirm.state
                                        tmpCounsel.stateFull = tmpFirm.stateFull
                                        tmpCounsel.zip = tmpFirm.zip
                                        tmpCounsel.phone = tmpFirm.phone
                                        tmpCounsel.fax = tmpFirm.fax
                                        tmpCounsel.id = 1
                                    End If
                                    If tmpCounsel.id <> 0 Then
                                        FillOpposingCounselExcel(fieldCode, fieldInfo.field_code, tmpCounsel)
                                    End If
                            End Select
                        End If
                        tmpParty = Nothing
                    End If
                ' MRE numbers defendants with gender "1".
                Case "MRE"
                    If (fieldInfo.prefix_number <= dmArrayList.Count) Then
                        Dim tmpParty As BranoBexDB.Divorce.Common.Party = dmArrayList.Item(fieldInfo.prefix_number - 1)
                        If fieldInfo.subprefix.Length = 0 Then
                            FillPartyExcel(fieldCode, fieldInfo.field_code, dmArrayList.Item(fieldInfo.prefix_number - 1))
                        Else
                            Select Case fieldInfo.subprefix
                                Case "AT"
                                    Dim tmpCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
                                    If BranoBexDB.Attorney.IsAttorneyInMyFirm(tmpParty.custom5) Then
                                        Dim tmpAtty As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(tmpParty.custom5)
                                        Dim tmpFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        tmpCounsel.fullName = tmpAtty.fullName
                                        tmpCounsel.bboNum = tmpAtty.bboNum
                                        tmpCounsel.email = tmpAtty.email
                                        tmpCounsel.address1 = tmpFirm.address1
                                        tmpCounsel.address2 = tmpFirm.address2
                                        tmpCounsel.city = tmpFirm.city
                                        tmpCounsel.state = tmpFirm.state
                                        tmpCounsel.stateFull = tmpFirm.stateFull
                                        tmpCounsel.zip = tmpFirm.zip
                                        tmpCounsel.phone = tmpFirm.phone
                                        tmpCounsel.fax = tmpFirm.fax
                                        tmpCounsel.id = 1
                                    Else
                                        tmpCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(tmpParty.custom5)
                                    End If
                                    If tmpCounsel.id = 0 AndAlso theCase.clientPosition = tmpParty.positionInCase Then
                                        Dim tmpAtty As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                        Dim tmpFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        tmpCounsel.fullName = tmpAtty.fullName
                                        tmpCounsel.bboNum = tmpAtty.bboNum
                                        tmpCounsel.email = tmpAtty.email
                                        tmpCounsel.address1 = tmpFirm.address1
                                        tmpCounsel.address2 = tmpFirm.address2
                                        tmpCounsel.city = tmpFirm.city
                                        tmpCounsel.state = tmpFirm.state
                                        tmpCounsel.stateFull = tmpFirm.stateFull
                                        tmpCounsel.zip = tmpFirm.zip
                                        tmpCounsel.phone = tmpFirm.phone
                                        tmpCounsel.fax = tmpFirm.fax
                                        tmpCounsel.id = 1
                                    End If
                                    If tmpCounsel.id <> 0 Then
                                        FillOpposingCounselExcel(fieldCode, fieldInfo.field_code, tmpCounsel)
                                    End If
                            End Select
                        End If
                        tmpParty = Nothing
                    End If
                ' FRE numbers defendants with gender "0".
                Case "FRE"
                    If (fieldInfo.prefix_number <= dfArrayList.Count) Then
                        Dim tmpParty As BranoBexDB.Divorce.Common.Party = dfArrayList.Item(fieldInfo.prefix_number - 1)
                        If fieldInfo.subprefix.Length = 0 Then
                            FillPartyExcel(fieldCode, fieldInfo.field_code, dfArrayList.Item(fieldInfo.prefix_number - 1))
                        Else
                            Select Case fieldInfo.subprefix
                                Case "AT"
                                    Dim tmpCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
                                    If BranoBexDB.Attorney.IsAttorneyInMyFirm(tmpParty.custom5) Then
                                        Dim tmpAtty As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(tmpParty.custom5)
                                        Dim tmpFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        tmpCounsel.fullName = tmpAtty.fullName
                                        tmpCounsel.bboNum = tmpAtty.bboNum
                                        tmpCounsel.email = tmpAtty.email
                                        tmpCounsel.address1 = tmpFirm.address1
                                        tmpCounsel.address2 = tmpFirm.address2
                                        tmpCounsel.city = tmpFirm.city
                                        tmpCounsel.state = tmpFirm.state
                                        tmpCounsel.stateFull = tmpFirm.stateFull
                                        tmpCounsel.zip = tmpFirm.zip
                                        tmpCounsel.phone = tmpFirm.phone
                                        tmpCounsel.fax = tmpFirm.fax
                                        tmpCounsel.id = 1
                                    Else
                                        tmpCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(tmpParty.custom5)
                                    End If
                                    If tmpCounsel.id = 0 AndAlso theCase.clientPosition = tmpParty.positionInCase Then
                                        Dim tmpAtty As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                        Dim tmpFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        tmpCounsel.fullName = tmpAtty.fullName
                                        tmpCounsel.bboNum = tmpAtty.bboNum
                                        tmpCounsel.email = tmpAtty.email
                                        tmpCounsel.address1 = tmpFirm.address1
                                        tmpCounsel.address2 = tmpFirm.address2
                                        tmpCounsel.city = tmpFirm.city
                                        tmpCounsel.state = tmpFirm.state
                                        tmpCounsel.stateFull = tmpFirm.stateFull
                                        tmpCounsel.zip = tmpFirm.zip
                                        tmpCounsel.phone = tmpFirm.phone
                                        tmpCounsel.fax = tmpFirm.fax
                                        tmpCounsel.id = 1
                                    End If
                                    If tmpCounsel.id <> 0 Then
                                        FillOpposingCounselExcel(fieldCode, fieldInfo.field_code, tmpCounsel)
                                    End If
                            End Select
                        End If
                        tmpParty = Nothing
                    End If
                ' HU numbers parties with gender "1" on either side, so HU1 may be a plaintiff or
                ' a defendant depending on GetParties order.
                Case "HU"
                    If (fieldInfo.prefix_number <= paArrayList.Count) Then
                        Dim tmpParty As BranoBexDB.Divorce.Common.Party = paArrayList.Item(fieldInfo.prefix_number - 1)
                        If fieldInfo.subprefix.Length = 0 Then
                            FillPartyExcel(fieldCode, fieldInfo.field_code, paArrayList.Item(fieldInfo.prefix_number - 1))
                        Else
                            Select Case fieldInfo.subprefix
                                Case "AT"
                                    Dim tmpCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
                                    If BranoBexDB.Attorney.IsAttorneyInMyFirm(tmpParty.custom5) Then
                                        Dim tmpAtty As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(tmpParty.custom5)
                                        Dim tmpFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        tmpCounsel.fullName = tmpAtty.fullName
                                        tmpCounsel.bboNum = tmpAtty.bboNum
                                        tmpCounsel.email = tmpAtty.email
                                        tmpCounsel.address1 = tmpFirm.address1
                                        tmpCounsel.address2 = tmpFirm.address2
                                        tmpCounsel.city = tmpFirm.city
                                        tmpCounsel.state = tmpFirm.state
                                        tmpCounsel.stateFull = tmpFirm.stateFull
                                        tmpCounsel.zip = tmpFirm.zip
                                        tmpCounsel.phone = tmpFirm.phone
                                        tmpCounsel.fax = tmpFirm.fax
                                        tmpCounsel.id = 1
                                    Else
                                        tmpCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(tmpParty.custom5)
                                    End If
                                    ' paArrayList mixes both sides, so whether the case attorney
                                    ' is used depends on each party's own position.
                                    If tmpCounsel.id = 0 AndAlso theCase.clientPosition = tmpParty.positionInCase Then
                                        Dim tmpAtty As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                        Dim tmpFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        tmpCounsel.fullName = tmpAtty.fullName
                                        tmpCounsel.bboNum = tmpAtty.bboNum
                                        tmpCounsel.email = tmpAtty.email
                                        tmpCounsel.address1 = tmpFirm.address1
                                        tmpCounsel.address2 = tmpFirm.address2
                                        tmpCounsel.city = tmpFirm.city
                                        tmpCounsel.state = tmpFirm.state
                                        tmpCounsel.stateFull = tmpFirm.stateFull
                                        tmpCounsel.zip = tmpFirm.zip
                                        tmpCounsel.phone = tmpFirm.phone
                                        tmpCounsel.fax = tmpFirm.fax
                                        tmpCounsel.id = 1
                                    End If
                                    If tmpCounsel.id <> 0 Then
                                        FillOpposingCounselExcel(fieldCode, fieldInfo.field_code, tmpCounsel)
                                    End If
                            End Select
                        End If
                        tmpParty = Nothing
                    End If
                ' WI numbers parties with gender "0" on either side, counted in the same way as
                ' HU.
                Case "WI"
                    If (fieldInfo.prefix_number <= daArrayList.Count) Then
                        Dim tmpParty As BranoBexDB.Divorce.Common.Party = daArrayList.Item(fieldInfo.prefix_number - 1)
                        If fieldInfo.subprefix.Length = 0 Then
                            FillPartyExcel(fieldCode, fieldInfo.field_code, daArrayList.Item(fieldInfo.prefix_number - 1))
                        Else
                            Select Case fieldInfo.subprefix
                                Case "AT"
                                    Dim tmpCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
                                    If BranoBexDB.Attorney.IsAttorneyInMyFirm(tmpParty.custom5) Then
                                        Dim tmpAtty As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(tmpParty.custom5)
                                        Dim tmpFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        tmpCounsel.fullName = tmpAtty.fullName
                                        tmpCounsel.bboNum = tmpAtty.bboNum
                                        tmpCounsel.email = tmpAtty.email
                                        tmpCounsel.address1 = tmpFirm.address1
                                        tmpCounsel.address2 = tmpFirm.address2
                                        tmpCounsel.city = tmpFirm.city
                                        tmpCounsel.state = tmpFirm.state
                                        tmpCounsel.stateFull = tmpFirm.stateFull
                                        tmpCounsel.zip = tmpFirm.zip
                                        tmpCounsel.phone = tmpFirm.phone
                                        tmpCounsel.fax = tmpFirm.fax
                                        tmpCounsel.id = 1
                                    Else
                                        tmpCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(tmpParty.custom5)
                                    End If
                                    If tmpCounsel.id = 0 AndAlso theCase.clientPosition = tmpParty.positionInCase Then
                                        Dim tmpAtty As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                        Dim tmpFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        tmpCounsel.fullName = tmpAtty.fullName
                                        tmpCounsel.bboNum = tmpAtty.bboNum
                                        tmpCounsel.email = tmpAtty.email
                                        tmpCounsel.address1 = tmpFirm.address1
                                        tmpCounsel.address2 = tmpFirm.address2
                                        tmpCounsel.city = tmpFirm.city
                                        tmpCounsel.state = tmpFirm.state
                                        tmpCounsel.stateFull = tmpFirm.stateFull
                                        tmpCounsel.zip = tmpFirm.zip
                                        tmpCounsel.phone = tmpFirm.phone
                                        tmpCounsel.fax = tmpFirm.fax
                                        tmpCounsel.id = 1
                                    End If
                                    If tmpCounsel.id <> 0 Then
                                        FillOpposingCounselExcel(fieldCode, fieldInfo.field_code, tmpCounsel)
                                    End If
                            End Select
                        End If
                        tmpParty = Nothing
                    End If
                ' CL numbers the parties whose position equals clientPosition.
                Case "CL"
                    If (fieldInfo.prefix_number <= clArrayList.Count) Then
                        Dim tmpParty As BranoBexDB.Divorce.Common.Party = clArrayList.Item(fieldInfo.prefix_number - 1)
                        If fieldInfo.subprefix.Length = 0 Then
                            FillPartyExcel(fieldCode, fieldInfo.field_code, clArrayList.Item(fieldInfo.prefix_number - 1))
                        Else
                            Select Case fieldInfo.subprefix
                                Case "AT"
                                    Dim tmpCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
                                    If BranoBexDB.Attorney.IsAttorneyInMyFirm(tmpParty.custom5) Then
                                        Dim tmpAtty As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(tmpParty.custom5)
                                        Dim tmpFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        tmpCounsel.fullName = tmpAtty.fullName
                                        tmpCounsel.bboNum = tmpAtty.bboNum
                                        tmpCounsel.email = tmpAtty.email
                                        tmpCounsel.address1 = tmpFirm.address1
                                        tmpCounsel.address2 = tmpFirm.address2
                                        tmpCounsel.city = tmpFirm.city
                                        tmpCounsel.state = tmpFirm.state
                                        tmpCounsel.stateFull = tmpFirm.stateFull
                                        tmpCounsel.zip = tmpFirm.zip
                                        tmpCounsel.phone = tmpFirm.phone
                                        tmpCounsel.fax = tmpFirm.fax
                                        tmpCounsel.id = 1
                                    Else
                                        tmpCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(tmpParty.custom5)
                                    End If
                                    ' Every CL party has the client's position, so a CL party
                                    ' whose counsel is not found always falls back to the case
                                    ' attorney.
                                    If tmpCounsel.id = 0 AndAlso theCase.clientPosition = tmpParty.positionInCase Then
                                        Dim tmpAtty As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                        Dim tmpFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        tmpCounsel.fullName = tmpAtty.fullName
                                        tmpCounsel.bboNum = tmpAtty.bboNum
                                        tmpCounsel.email = tmpAtty.email
                                        tmpCounsel.address1 = tmpFirm.address1
                                        tmpCounsel.address2 = tmpFirm.address2
                                        tmpCounsel.city = tmpFirm.city
                                        tmpCounsel.state = tmpFirm.state
                                        tmpCounsel.stateFull = tmpFirm.stateFull
                                        tmpCounsel.zip = tmpFirm.zip
                                        tmpCounsel.phone = tmpFirm.phone
                                        tmpCounsel.fax = tmpFirm.fax
                                        tmpCounsel.id = 1
                                    End If
                                    If tmpCounsel.id <> 0 Then
                                        FillOpposingCounselExcel(fieldCode, fieldInfo.field_code, tmpCounsel)
                                    End If
                            End Select
                        End If
                        tmpParty = Nothing
                    End If
                ' OP numbers every party not on the client's side.
                Case "OP"
                    If (fieldInfo.prefix_number <= opArrayList.Count) Then
                        Dim tmpParty As BranoBexDB.Divorce.Common.Party = opArrayList.Item(fieldInfo.prefix_number - 1)
                        If fieldInfo.subprefix.Length = 0 Then
                            FillPartyExcel(fieldCode, fieldInfo.field_code, opArrayList.Item(fieldInfo.prefix_number - 1))
                        Else
                            Select Case fieldInfo.subprefix
                                Case "AT"
                                    Dim tmpCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
                                    If BranoBexDB.Attorney.IsAttorneyInMyFirm(tmpParty.custom5) Then
                                        Dim tmpAtty As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(tmpParty.custom5)
                                        Dim tmpFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        tmpCounsel.fullName = tmpAtty.fullName
                                        tmpCounsel.bboNum = tmpAtty.bboNum
                                        tmpCounsel.email = tmpAtty.email
                                        tmpCounsel.address1 = tmpFirm.address1
                                        tmpCounsel.address2 = tmpFirm.address2
                                        tmpCounsel.city = tmpFirm.city
                                        tmpCounsel.state = tmpFirm.state
                                        tmpCounsel.stateFull = tmpFirm.stateFull
                                        tmpCounsel.zip = tmpFirm.zip
                                        tmpCounsel.phone = tmpFirm.phone
                                        tmpCounsel.fax = tmpFirm.fax
                                        tmpCounsel.id = 1
                                    Else
                                        tmpCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(tmpParty.custom5)
                                    End If
                                    ' No OP party has the client's position, so this fallback
                                    ' never runs for OP, and an OP party with no counsel record
                                    ' leaves the field unfilled.
                                    If tmpCounsel.id = 0 AndAlso theCase.clientPosition = tmpParty.positionInCase Then
                                        Dim tmpAtty As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                        Dim tmpFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        tmpCounsel.fullName = tmpAtty.fullName
                                        tmpCounsel.bboNum = tmpAtty.bboNum
                                        tmpCounsel.email = tmpAtty.email
                                        tmpCounsel.address1 = tmpFirm.address1
                                        tmpCounsel.address2 = tmpFirm.address2
                                        tmpCounsel.city = tmpFirm.city
                                        tmpCounsel.state = tmpFirm.state
                                        tmpCounsel.stateFull = tmpFirm.stateFull
                                        tmpCounsel.zip = tmpFirm.zip
                                        tmpCounsel.phone = tmpFirm.phone
                                        tmpCounsel.fax = tmpFirm.fax
                                        tmpCounsel.id = 1
                                    End If
                                    If tmpCounsel.id <> 0 Then
                                        FillOpposingCounselExcel(fieldCode, fieldInfo.field_code, tmpCounsel)
                                    End If
                            End Select
                        End If
                        tmpParty = Nothing
                    End If
                ' CH numbers all special children of any age. With no subprefix the child itself
                ' is filled. BM and BF instead fill the party named by the child's mRef or bfRef,
                ' using the party fill under the child's field code.
                Case "CH"
                    If (fieldInfo.prefix_number <= uchArrayList.Count) Then
                        ' tmpChild is read only by the BM and BF branches; the plain fill indexes
                        ' the list again.
                        Dim tmpChild As BranoBexDB.Divorce.Common.Child = uchArrayList.Item(fieldInfo.prefix_number - 1)
                        If fieldInfo.subprefix.Length = 0 Then
                            FillChildExcel(fieldCode, fieldInfo.field_code, uchArrayList.Item(fieldInfo.prefix_number - 1))
                        Else
                            Select Case fieldInfo.subprefix
                                Case "BM"
                                    Dim tmpParty As New BranoBexDB.Divorce.Common.Party
                                    ' The new Party made on the line above is replaced at once by
                                    ' the lookup result for mRef.
                                    tmpParty = BranoBexDB.Divorce.Common.Party.GetParty(tmpChild.mRef)
                                    FillPartyExcel(fieldCode, fieldInfo.field_code, tmpParty)
                                Case "BF"
                                    Dim tmpParty As New BranoBexDB.Divorce.Common.Party
                                    ' Same pattern with bfRef; any other subprefix fills nothing
                                    ' for the child.
                                    tmpParty = BranoBexDB.Divorce.Common.Party.GetParty(tmpChild.bfRef)
                                    FillPartyExcel(fieldCode, fieldInfo.field_code, tmpParty)
                            End Select
                        End If
                        tmpChild = Nothing
                    End If
                ' CCH numbers the common-birth special children of any age, so CCH1 and CH1 name
                ' different children when a non-common child comes first.
                Case "CCH"
                    If (fieldInfo.prefix_number <= pchArrayList.Count) Then
                        Dim tmpChild As BranoBexDB.Divorce.Common.Child = pchArrayList.Item(fieldInfo.prefix_number - 1)
                        If fieldInfo.subprefix.Length = 0 Then
                            FillChildExcel(fieldCode, fieldInfo.field_code, pchArrayList.Item(fieldInfo.prefix_number - 1))
                        Else
                            Select Case fieldInfo.subprefix
                                Case "BM"
                                    Dim tmpParty As New BranoBexDB.Divorce.Common.Party
                                    tmpParty = BranoBexDB.Divorce.Common.Party.GetParty(tmpChild.mRef)
                                    FillPartyExcel(fieldCode, fieldInfo.field_code, tmpParty)
                                Case "BF"
                                    Dim tmpParty As New BranoBexDB.Divorce.Common.Party
                                    tmpParty = BranoBexDB.Divorce.Common.Party.GetParty(tmpChild.bfRef)
                                    FillPartyExcel(fieldCode, fieldInfo.field_code, tmpParty)
                            End Select
                        End If
                        tmpChild = Nothing
                    End If
                ' NCH numbers the special children not of common birth, any age.
                Case "NCH"
                    If (fieldInfo.prefix_number <= dchArrayList.Count) Then
                        Dim tmpChild As BranoBexDB.Divorce.Common.Child = dchArrayList.Item(fieldInfo.prefix_number - 1)
                        If fieldInfo.subprefix.Length = 0 Then
                            FillChildExcel(fieldCode, fieldInfo.field_code, dchArrayList.Item(fieldInfo.prefix_number - 1))
                        Else
                            Select Case fieldInfo.subprefix
                                Case "BM"
                                    Dim tmpParty As New BranoBexDB.Divorce.Common.Party
                                    tmpParty = BranoBexDB.Divorce.Common.Party.GetParty(tmpChild.mRef)
                                    FillPartyExcel(fieldCode, fieldInfo.field_code, tmpParty)
                                Case "BF"
                                    Dim tmpParty As New BranoBexDB.Divorce.Common.Party
                                    tmpParty = BranoBexDB.Divorce.Common.Party.GetParty(tmpChild.bfRef)
                                    FillPartyExcel(fieldCode, fieldInfo.field_code, tmpParty)
                            End Select
                        End If
                        tmpChild = Nothing
                    End If
                ' MCH numbers special children with a numeric age under 18, of either birth.
                Case "MCH"
                    If (fieldInfo.prefix_number <= cchArrayList.Count) Then
                        Dim tmpChild As BranoBexDB.Divorce.Common.Child = cchArrayList.Item(fieldInfo.prefix_number - 1)
                        If fieldInfo.subprefix.Length = 0 Then
                            FillChildExcel(fieldCode, fieldInfo.field_code, cchArrayList.Item(fieldInfo.prefix_number - 1))
                        Else
                            Select Case fieldInfo.subprefix
                                Case "BM"
                                    Dim tmpParty As New BranoBexDB.Divorce.Common.Party
                                    tmpParty = BranoBexDB.Divorce.Common.Party.GetParty(tmpChild.mRef)
                                    FillPartyExcel(fieldCode, fieldInfo.field_code, tmpParty)
                                Case "BF"
                                    Dim tmpParty As New BranoBexDB.Divorce.Common.Party
                                    tmpParty = BranoBexDB.Divorce.Common.Party.GetParty(tmpChild.bfRef)
                                    FillPartyExcel(fieldCode, fieldInfo.field_code, tmpParty)
                            End Select
                        End If
                        tmpChild = Nothing
                    End If
                ' MCC numbers only minors of common birth, the list that also builds uchSB.
                Case "MCC"
                    If (fieldInfo.prefix_number <= pfchArrayList.Count) Then
                        Dim tmpChild As BranoBexDB.Divorce.Common.Child = pfchArrayList.Item(fieldInfo.prefix_number - 1)
                        If fieldInfo.subprefix.Length = 0 Then
                            FillChildExcel(fieldCode, fieldInfo.field_code, pfchArrayList.Item(fieldInfo.prefix_number - 1))
                        Else
                            Select Case fieldInfo.subprefix
                                Case "BM"
                                    Dim tmpParty As New BranoBexDB.Divorce.Common.Party
                                    tmpParty = BranoBexDB.Divorce.Common.Party.GetParty(tmpChild.mRef)
                                    FillPartyExcel(fieldCode, fieldInfo.field_code, tmpParty)
                                Case "BF"
                                    Dim tmpParty As New BranoBexDB.Divorce.Common.Party
                                    tmpParty = BranoBexDB.Divorce.Common.Party.GetParty(tmpChild.bfRef)
                                    FillPartyExcel(fieldCode, fieldInfo.field_code, tmpParty)
                            End Select
                        End If
                        tmpChild = Nothing
                    End If
                ' MNC numbers only minors not of common birth.
                Case "MNC"
                    If (fieldInfo.prefix_number <= dfchArrayList.Count) Then
                        Dim tmpChild As BranoBexDB.Divorce.Common.Child = dfchArrayList.Item(fieldInfo.prefix_number - 1)
                        If fieldInfo.subprefix.Length = 0 Then
                            FillChildExcel(fieldCode, fieldInfo.field_code, dfchArrayList.Item(fieldInfo.prefix_number - 1))
                        Else
                            Select Case fieldInfo.subprefix
                                Case "BM"
                                    Dim tmpParty As New BranoBexDB.Divorce.Common.Party
                                    tmpParty = BranoBexDB.Divorce.Common.Party.GetParty(tmpChild.mRef)
                                    FillPartyExcel(fieldCode, fieldInfo.field_code, tmpParty)
                                Case "BF"
                                    Dim tmpParty As New BranoBexDB.Divorce.Common.Party
                                    tmpParty = BranoBexDB.Divorce.Common.Party.GetParty(tmpChild.bfRef)
                                    FillPartyExcel(fieldCode, fieldInfo.field_code, tmpParty)
                            End Select
                        End If
                        tmpChild = Nothing
                    End If
                ' DCH numbers the adult dependents: age 18 or more with AdultDependent set.
                Case "DCH"
                    If (fieldInfo.prefix_number <= nchArrayList.Count) Then
                        Dim tmpChild As BranoBexDB.Divorce.Common.Child = nchArrayList.Item(fieldInfo.prefix_number - 1)
                        If fieldInfo.subprefix.Length = 0 Then
                            FillChildExcel(fieldCode, fieldInfo.field_code, nchArrayList.Item(fieldInfo.prefix_number - 1))
                        Else
                            Select Case fieldInfo.subprefix
                                Case "BM"
                                    Dim tmpParty As New BranoBexDB.Divorce.Common.Party
                                    tmpParty = BranoBexDB.Divorce.Common.Party.GetParty(tmpChild.mRef)
                                    FillPartyExcel(fieldCode, fieldInfo.field_code, tmpParty)
                                Case "BF"
                                    Dim tmpParty As New BranoBexDB.Divorce.Common.Party
                                    tmpParty = BranoBexDB.Divorce.Common.Party.GetParty(tmpChild.bfRef)
                                    FillPartyExcel(fieldCode, fieldInfo.field_code, tmpParty)
                            End Select
                        End If
                        tmpChild = Nothing
                    End If
                ' CASE ignores prefix_number. With no subprefix, field_code picks a case property
                ' or a joined name string; with a subprefix it picks a married-address part (LA)
                ' or a list count.
                Case "CASE"
                    If fieldInfo.subprefix.Length = 0 Then
                        Select Case fieldInfo.field_code
                            Case "CNTY"
                                MergeUtils.FillCell(fieldCode, theCase.county)
                            Case "CIRC"
                                ' CIRC takes the case's custom3 and TOWN its custom4, passed to
                                ' FillCell unchanged.
                                MergeUtils.FillCell(fieldCode, theCase.custom3)
                            Case "DOCK"
                                MergeUtils.FillCell(fieldCode, theCase.docketNo)
                            Case "DIST"
                                MergeUtils.FillCell(fieldCode, theCase.division)
                            Case "TOWN"
                                MergeUtils.FillCell(fieldCode, theCase.custom4)
                            Case "DOM"
                                MergeUtils.FillCell(fieldCode, theCase.dateOfMarriage)
                            Case "DOS"
                                MergeUtils.FillCell(fieldCode, theCase.marriedLastDate)
                            Case "MCIT"
                                MergeUtils.FillCell(fieldCode, theCase.cityOfMarriage)
                            Case "MSTA"
                                MergeUtils.FillCell(fieldCode, theCase.stateOfMarriage)
                            Case "MSTF"
                                MergeUtils.FillCell(fieldCode, theCase.stateOfMarriageFull)
                            Case "MCOU"
                                MergeUtils.FillCell(fieldCode, theCase.countyOfMarriage)
                            Case "MCTR"
                                MergeUtils.FillCell(fieldCode, theCase.countryOfMarriage)
                            ' ALPE through ALOP write the party strings joined before the loop; a
                            ' side with no parties writes an empty string.
                            Case "ALPE"
                                MergeUtils.FillCell(fieldCode, mccSB.ToString)
                            Case "ALRE"
                                MergeUtils.FillCell(fieldCode, pccSB.ToString)
                            Case "ALCL"
                                MergeUtils.FillCell(fieldCode, pAtsfSB.ToString)
                            Case "ALOP"
                                MergeUtils.FillCell(fieldCode, dAtsfSB.ToString)
                            ' ALCH and ANCH list every special child, by fullName and by
                            ' adoptedFullName.
                            Case "ALCH"
                                MergeUtils.FillCell(fieldCode, mfchSB.ToString)
                            Case "ANCH"
                                MergeUtils.FillCell(fieldCode, mchSB.ToString)
                            ' AMCC and ANCC read uchSB and ufchSB, which hold minors of common
                            ' birth. AMNC and ANNC read cchSB and cfchSB, which hold minors not of
                            ' common birth.
                            Case "AMCC"
                                MergeUtils.FillCell(fieldCode, uchSB.ToString)
                            Case "ANCC"
                                MergeUtils.FillCell(fieldCode, ufchSB.ToString)
                            Case "AMNC"
                                MergeUtils.FillCell(fieldCode, cchSB.ToString)
                            Case "ANNC"
                                MergeUtils.FillCell(fieldCode, cfchSB.ToString)
                            ' ADCH and ADAC list the adult dependents by full name and adopted
                            ' name.
                            Case "ADCH"
                                MergeUtils.FillCell(fieldCode, nchSB.ToString)
                            Case "ADAC"
                                MergeUtils.FillCell(fieldCode, nfchSB.ToString)
                        End Select
                    Else
                        ' Subprefixes not listed here, and field codes not listed under them, fill
                        ' nothing.
                        Select Case fieldInfo.subprefix
                            Case "LA"
                                Select Case fieldInfo.field_code
                                    Case "ADR1"
                                        MergeUtils.FillCell(fieldCode, theCase.marriedAddress1)
                                    Case "ADR2"
                                        MergeUtils.FillCell(fieldCode, theCase.marriedAddress2)
                                    Case "STAD"
                                        ' STAD takes the case's combined married-address property,
                                        ' while ADR1, ADR2, CITY and the rest take single parts.
                                        MergeUtils.FillCell(fieldCode, theCase.MarriedAddressString)
                                    Case "CITY"
                                        MergeUtils.FillCell(fieldCode, theCase.marriedCity)
                                    Case "STAT"
                                        MergeUtils.FillCell(fieldCode, theCase.marriedState)
                                    Case "STFU"
                                        MergeUtils.FillCell(fieldCode, theCase.marriedStateFull)
                                    Case "CNTY"
                                        MergeUtils.FillCell(fieldCode, theCase.marriedCounty)
                                    Case "ZIP"
                                        MergeUtils.FillCell(fieldCode, theCase.marriedZip)
                                End Select
                            ' COUN writes a list size as text. For a case with three special
                            ' children, two of them under 18, CH COUN writes "3" and MCH COUN
                            ' writes "2".
                            Case "CH"
                                Select Case fieldInfo.field_code
                                    Case "COUN"
                                        MergeUtils.FillCell(fieldCode, CStr(uchArrayList.Count))
                                End Select
                            ' MCH COUN counts all special minors, so it equals MCC COUN plus MNC
                            ' COUN.
                            Case "MCH"
                                Select Case fieldInfo.field_code
                                    Case "COUN"
                                        MergeUtils.FillCell(fieldCode, CStr(cchArrayList.Count))
                                End Select
                            Case "MCC"
                                Select Case fieldInfo.field_code
                                    Case "COUN"
                                        MergeUtils.FillCell(fieldCode, CStr(pfchArrayList.Count))
                                End Select
                            Case "MNC"
                                Select Case fieldInfo.field_code
                                    Case "COUN"
                                        MergeUtils.FillCell(fieldCode, CStr(dfchArrayList.Count))
                                End Select
                            ' YCH counts minors under 12 and TCH those 12 through 17, both
                            ' regardless of CommonBirth, so their sum equals MCH COUN.
                            Case "YCH"
                                Select Case fieldInfo.field_code
                                    Case "COUN"
                                        MergeUtils.FillCell(fieldCode, CStr(ufchArrayList.Count))
                                End Select
                            Case "TCH"
                                Select Case fieldInfo.field_code
                                    Case "COUN"
                                        MergeUtils.FillCell(fieldCode, CStr(cfchArrayList.Count))
                                End Select
                        End Select
                    End If
            End Select
        Next

        ' Reached only when no cancel was seen; reports completion.
        myBackgroundWorker.ReportProgress(100)

        ' The elapsed time covers only the field loop, from the start after list building to here.
        timer.Stop()
        Dim elapsedTime As TimeSpan = timer.Elapsed
    End Sub


#End Region

End Module
