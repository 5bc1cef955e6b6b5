' Fills a workbook's named merge fields with data about one case, running on a BackgroundWorker.
' MergeSpreadsheet first loads the case's parties and children. It sorts them into ordered lists
' by position, gender, client side, link to a child, birth flag and age, and joins some of those
' lists into comma-separated name strings. It then visits every key of
' MergeUtils.workbookFieldNames and decodes it with MergeUtils.GetFieldInfo into a category
' prefix, a 1-based index, an optional subprefix and a field code. It writes the matching value
' through FillPartyExcel, FillOpposingCounselExcel, FillChildExcel or MergeUtils.FillCell. Every
' list and string is complete before the key loop starts, because any key may address any of them,
' and cancellation and progress are handled once per key.
Partial Module SCFamilyMerge
    ''' <summary>
    ''' Runs the whole merge for theCase and reports through myBackgroundWorker. From theCase it
    ''' reads only the index, clientPosition, aReference and the case-level properties used by the
    ''' CASE category. A cancellation request seen before or during the key loop sets e.Cancel and
    ''' returns at once, and cells written by earlier keys stay written. Without a cancellation,
    ''' progress ends at 100. Both ByRef parameters are only read here and are never reassigned.
    ''' </summary>
    Friend Sub MergeSpreadsheet(ByRef theCase As BranoBexDB.TLCase, ByRef myBackgroundWorker As System.ComponentModel.BackgroundWorker, e As System.ComponentModel.DoWorkEventArgs)
        ' Created now but started only after the lists and name strings are built, so its elapsed
        ' time covers the key loop alone.
        Dim sw As Stopwatch = New Stopwatch()
        ' Sets the progress to zero before the party and child loading below, which reports no
        ' progress of its own.
        myBackgroundWorker.ReportProgress(0)

        ' Plaintiffs and defendants in the order GetParties returns them. A key's prefix_number
        ' picks from these lists by 1-based position, so that load order decides which party
        ' counts as number 1.
        Dim String_Plaintiff As ArrayList = New ArrayList()
        Dim String_Defendant As ArrayList = New ArrayList()
        ' These four party lists are filled only in the second pass over the parties, after
        ' AllChildren exists. BM holds parties referenced by at least one included child and BF
        ' holds the rest, and each is split into Plaintiff and Defendant.
        Dim String_BMPlaintiff As ArrayList = New ArrayList()
        Dim String_BMDefendant As ArrayList = New ArrayList()
        Dim String_BFPlaintiff As ArrayList = New ArrayList()
        Dim String_BFDefendant As ArrayList = New ArrayList()
        ' Gender lists nested under position. A party enters one only when its position is
        ' "Plaintiff" or "Defendant" and its gender is "1" or "0".
        Dim Male_Plaintiff As ArrayList = New ArrayList()
        Dim Male_Defendant As ArrayList = New ArrayList()
        Dim Female_Plaintiff As ArrayList = New ArrayList()
        Dim Female_Defendant As ArrayList = New ArrayList()
        ' Despite their names, these two lists hold parties by gender alone, "1" in the first and
        ' "0" in the second, whatever their position. They feed the HU and WI categories.
        Dim Petitioner_Respondent_Plaintiff As ArrayList = New ArrayList()
        Dim Petitioner_Respondent_Defendant As ArrayList = New ArrayList()
        ' Every party lands in exactly one of these two lists. It goes to Client when its position
        ' equals theCase.clientPosition and to OpposingCounsel otherwise, even when its position
        ' is neither Plaintiff nor Defendant.
        Dim Client As ArrayList = New ArrayList()
        Dim OpposingCounsel As ArrayList = New ArrayList()
        ' Child lists hold only children with flagSpecial set. MutualChildren and
        ' NonMutualChildren split AllChildren by CommonBirth, so between them they hold each
        ' included child exactly once.
        Dim AllChildren As ArrayList = New ArrayList()
        Dim MutualChildren As ArrayList = New ArrayList()
        Dim NonMutualChildren As ArrayList = New ArrayList()
        ' Age-based lists are filled only for children whose age text is numeric. AllBMChildren
        ' and AllBFChildren are the minors split by CommonBirth.
        Dim AllChildrenMinor As ArrayList = New ArrayList()
        Dim AllBMChildren As New ArrayList
        Dim AllBFChildren As New ArrayList
        ' Adult dependents are children aged 18 or more after rounding whose AdultDependent flag
        ' is set.
        Dim AllChildrenAdultD As ArrayList = New ArrayList()
        ' The under-12 and 12-to-17 lists are read only for their counts, in the CASE count modes.
        Dim AllChildrenUnder12 As ArrayList = New ArrayList()
        Dim AllChildrenBetween12_17 As ArrayList = New ArrayList()
        ' Replaced below by the list GetParties returns. It is then walked twice: once to sort the
        ' parties and once to link them to children.
        Dim allParties As ArrayList = New ArrayList()

        ' Comma-separated name strings for the CASE "All ..." fields. Each builder ending in
        ' NameString joins adoptedFullName where its partner joins fullName.
        Dim sPartiesString As New System.Text.StringBuilder
        Dim sRespondentsString As New System.Text.StringBuilder
        Dim sClientString As New System.Text.StringBuilder
        Dim sOpposingCounselString As New System.Text.StringBuilder
        Dim sAllChildrenString As New System.Text.StringBuilder
        Dim sAllChildrenNameString As New System.Text.StringBuilder
        Dim sMutualChildrenString As New System.Text.StringBuilder
        Dim sMutualChildrenNameString As New System.Text.StringBuilder
        Dim sNonMutualChildrenString As New System.Text.StringBuilder
        Dim sNonMutualChildrenNameString As New System.Text.StringBuilder
        Dim sMinorBMChildrenString As New System.Text.StringBuilder
        Dim sMinorBMChildrenNameString As New System.Text.StringBuilder
        Dim sMinorBFChildrenString As New System.Text.StringBuilder
        Dim sMinorBFChildrenNameString As New System.Text.StringBuilder
        Dim sADChildrenString As New System.Text.StringBuilder
        Dim sADChildrenNameString As New System.Text.StringBuilder

        ' The party order returned here fixes the 1-based numbering of every party category in the
        ' key loop.
        allParties = BranoBexDB.Divorce.Common.Party.GetParties(theCase.index)
        ' First pass over the parties. Each party is sorted by position, by gender and by client
        ' side, and these three sorts are independent, so one party can sit in several lists at
        ' once.
        For Each p As BranoBexDB.Divorce.Common.Party In allParties
            ' A position other than "Plaintiff" or "Defendant" falls through both cases, and the
            ' party then joins no position list and no position-gender list.
            Select Case p.positionInCase
                Case "Plaintiff"
                    String_Plaintiff.Add(p)
                    ' A gender value other than "1" or "0" leaves a plaintiff out of both
                    ' Male_Plaintiff and Female_Plaintiff, while it stays in String_Plaintiff.
                    Select Case p.gender
                        Case "1"
                            Male_Plaintiff.Add(p)
                        Case "0"
                            Female_Plaintiff.Add(p)
                    End Select
                Case "Defendant"
                    String_Defendant.Add(p)
                    ' Same gender split for defendants. For example, a defendant with gender "0"
                    ' goes into both String_Defendant and Female_Defendant.
                    Select Case p.gender
                        Case "1"
                            Male_Defendant.Add(p)
                        Case "0"
                            Female_Defendant.Add(p)
                    End Select
            End Select

            ' Applies to every party whatever its position. A defendant of gender "1" is therefore
            ' in Petitioner_Respondent_Plaintiff and can be reached by HU keys.
            Select Case p.gender
                Case "1"
                    Petitioner_Respondent_Plaintiff.Add(p)
                Case "0"
                    Petitioner_Respondent_Defendant.Add(p)
            End Select

            ' The comparison with the case's stored client position decides the side. If
            ' clientPosition matches no party, every party becomes OpposingCounsel and Client
            ' stays empty, so no CL key writes anything.
            If p.positionInCase = theCase.clientPosition Then
                Client.Add(p)
            Else
                OpposingCounsel.Add(p)
            End If
        Next

        ' Children are taken in load order, and that order fixes the numbering of every child
        ' category.
        For Each c As BranoBexDB.Divorce.Common.Child In BranoBexDB.Divorce.Common.Child.GetChildren(theCase.index)
            ' A child without flagSpecial is skipped completely. It appears in no list, count or
            ' name string, and it plays no part in linking parties to children.
            If c.flagSpecial = True Then
                AllChildren.Add(c)

                ' CommonBirth decides mutual or non-mutual for every included child, whatever its
                ' age.
                If c.CommonBirth = True Then
                    MutualChildren.Add(c)
                Else
                    NonMutualChildren.Add(c)
                End If


                ' A child with a blank or non-numeric age stays in AllChildren and in the mutual
                ' or non-mutual list. It joins no minor, adult-dependent or age-band list, so MCH,
                ' MCC, MNC, DCH and the age counts leave it out.
                If IsNumeric(c.age) Then
                    ' CInt rounds to the nearest whole number with ties to even. So "17.4" counts
                    ' as 17 and is a minor, while "17.5" and "17.6" count as 18 and are not.
                    If CInt(c.age) < 18 Then
                        AllChildrenMinor.Add(c)
                        ' Minors are split again by CommonBirth. Common-birth minors go to
                        ' AllBMChildren, which feeds MCC, and the rest go to AllBFChildren, which
                        ' feeds MNC.
                        If c.CommonBirth = True Then
                            AllBMChildren.Add(c)
                        Else
                            AllBFChildren.Add(c)
                        End If

                    ElseIf c.AdultDependent Then
                        ' Reached only for ages of 18 or more. A minor with AdultDependent set is
                        ' therefore still treated only as a minor and never appears under DCH.
                        AllChildrenAdultD.Add(c)
                    End If

                    ' The age bands are checked separately from the minor test above. Age 11 goes
                    ' under 12, ages 12 through 17 go to the middle band, and 18 or more joins
                    ' neither band.
                    If CInt(c.age) < 12 Then
                        AllChildrenUnder12.Add(c)
                    ElseIf (CInt(c.age) > 11 And CInt(c.age) < 18) Then
                        ' For whole-number ages this branch covers exactly 12 through 17. The
                        ' upper bound keeps 18 and above out of the band.
                        AllChildrenBetween12_17.Add(c)
                    End If
                End If
            End If
        Next

        ' Linking pass, run once AllChildren is complete. A party is linked when its id equals the
        ' mRef or the bfRef of at least one included child.
        For Each p As BranoBexDB.Divorce.Common.Party In allParties
            For Each c As BranoBexDB.Divorce.Common.Child In AllChildren
                ' Or evaluates both sides, and a match on either reference is enough.
                If (p.id = c.mRef Or p.id = c.bfRef) Then
                    ' A linked party goes to the BM list for its position. A linked party whose
                    ' position is neither Plaintiff nor Defendant is added to neither list.
                    If p.positionInCase = "Plaintiff" Then
                        String_BMPlaintiff.Add(p)
                    ElseIf p.positionInCase = "Defendant" Then
                        String_BMDefendant.Add(p)
                    End If
                    ' Leaves only the inner child loop, so a party linked to several children is
                    ' added once. For example, a plaintiff referenced by three children still
                    ' appears once in String_BMPlaintiff.
                    Exit For
                End If
            Next

            ' A party not added to a BM list above goes to the BF list for its position, so each
            ' plaintiff or defendant is in exactly one of the two lists for its side. With
            ' plaintiffs A and B where only A is referenced by a child, String_BMPlaintiff is [A]
            ' and String_BFPlaintiff is [B], so PPE 1 is A and NPP 1 is B.
            If Not String_BMPlaintiff.Contains(p) And Not String_BMDefendant.Contains(p) Then
                If p.positionInCase = "Plaintiff" Then
                    String_BFPlaintiff.Add(p)
                ElseIf p.positionInCase = "Defendant" Then
                    String_BFDefendant.Add(p)
                End If
            End If
        Next

        ' Joins plaintiff full names in list order. The separator is added only when the builder
        ' already holds text, so two names give "first, second" and a single name stands alone
        ' with no comma.
        For Each p As BranoBexDB.Divorce.Common.Party In String_Plaintiff
            If sPartiesString.Length > 0 Then sPartiesString.Append(", ")
            sPartiesString.Append(p.fullName)
        Next

        ' Same join for the defendants, read by the ALRE case field.
        For Each p As BranoBexDB.Divorce.Common.Party In String_Defendant
            If sRespondentsString.Length > 0 Then sRespondentsString.Append(", ")
            sRespondentsString.Append(p.fullName)
        Next

        ' Joins the client-side parties, read by ALCL.
        For Each p As BranoBexDB.Divorce.Common.Party In Client
            If sClientString.Length > 0 Then sClientString.Append(", ")
            sClientString.Append(p.fullName)
        Next

        ' Joins every party not on the client's side, read by ALOP. These are party names, not
        ' attorney names, whatever the list's name suggests.
        For Each p As BranoBexDB.Divorce.Common.Party In OpposingCounsel
            If sOpposingCounselString.Length > 0 Then sOpposingCounselString.Append(", ")
            sOpposingCounselString.Append(p.fullName)
        Next

        ' Each child loop builds two strings side by side, one from fullName and one from
        ' adoptedFullName. Each separator test looks only at its own builder, so an empty first
        ' name leaves the next name without a leading comma in that string.
        For Each c As BranoBexDB.Divorce.Common.Child In AllChildren
            If sAllChildrenString.Length > 0 Then sAllChildrenString.Append(", ")
            sAllChildrenString.Append(c.fullName)
            If sAllChildrenNameString.Length > 0 Then sAllChildrenNameString.Append(", ")
            sAllChildrenNameString.Append(c.adoptedFullName)
        Next

        ' Mutual children joined in load order, with both name forms.
        For Each c As BranoBexDB.Divorce.Common.Child In MutualChildren
            If sMutualChildrenString.Length > 0 Then sMutualChildrenString.Append(", ")
            sMutualChildrenString.Append(c.fullName)
            If sMutualChildrenNameString.Length > 0 Then sMutualChildrenNameString.Append(", ")
            sMutualChildrenNameString.Append(c.adoptedFullName)
        Next

        ' Non-mutual children joined in load order, with both name forms.
        For Each c As BranoBexDB.Divorce.Common.Child In NonMutualChildren
            If sNonMutualChildrenString.Length > 0 Then sNonMutualChildrenString.Append(", ")
            sNonMutualChildrenString.Append(c.fullName)
            If sNonMutualChildrenNameString.Length > 0 Then sNonMutualChildrenNameString.Append(", ")
            sNonMutualChildrenNameString.Append(c.adoptedFullName)
        Next

        ' Common-birth minors joined for AMCC and ANCC. These strings leave out adult or
        ' non-numeric-age mutual children.
        For Each c As BranoBexDB.Divorce.Common.Child In AllBMChildren
            If sMinorBMChildrenString.Length > 0 Then sMinorBMChildrenString.Append(", ")
            sMinorBMChildrenString.Append(c.fullName)
            If sMinorBMChildrenNameString.Length > 0 Then sMinorBMChildrenNameString.Append(", ")
            sMinorBMChildrenNameString.Append(c.adoptedFullName)
        Next

        ' Non-common-birth minors joined for AMNC and ANNC.
        For Each c As BranoBexDB.Divorce.Common.Child In AllBFChildren
            If sMinorBFChildrenString.Length > 0 Then sMinorBFChildrenString.Append(", ")
            sMinorBFChildrenString.Append(c.fullName)
            If sMinorBFChildrenNameString.Length > 0 Then sMinorBFChildrenNameString.Append(", ")
            sMinorBFChildrenNameString.Append(c.adoptedFullName)
        Next

        ' Adult dependents joined for ADCH and ADAC.
        For Each c As BranoBexDB.Divorce.Common.Child In AllChildrenAdultD
            If sADChildrenString.Length > 0 Then sADChildrenString.Append(", ")
            sADChildrenString.Append(c.fullName)
            If sADChildrenNameString.Length > 0 Then sADChildrenNameString.Append(", ")
            sADChildrenNameString.Append(c.adoptedFullName)
        Next

        ' Timing begins here, after every list and string is ready.
        sw.Start()
        ' The first cancellation check comes before any cell is written. Setting e.Cancel tells
        ' the BackgroundWorker that the run ended because it was cancelled.
        If myBackgroundWorker.CancellationPending Then
            e.Cancel = True
            Exit Sub
        End If
        ' The second argument travels to the progress handler as user state, here a status text.
        ' The percentage stays 0 until the first key is counted.
        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")
        Dim nCount As Integer
        ' Each workbook field name is visited once, in the dictionary's key order. A key whose
        ' prefix, subprefix or field code matches no case below is passed over without writing
        ' anything.
        For Each sKey As String In MergeUtils.workbookFieldNames.Keys
            ' Checked for every key, so a cancel takes effect between cells rather than only after
            ' the whole loop.
            If myBackgroundWorker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If

            nCount += 1
            ' "/" divides as Double, and the result is rounded into an Integer with ties to even.
            ' With 200 keys, key 1 gives 0.5 and becomes 0, key 3 gives 1.5 and becomes 2, and the
            ' last key gives 100.
            Dim count As Integer = nCount / MergeUtils.workbookFieldNames.Count * 100
            myBackgroundWorker.ReportProgress(count)

            ' Decodes the key into four parts: the category prefix, the 1-based prefix_number, an
            ' optional subprefix, and the field_code that the fill routines use to pick the value.
            Dim fi As MergeUtils.FieldInfo = MergeUtils.GetFieldInfo(sKey)
            ' The prefix chooses which ordered list supplies the entity. Each list category reads
            ' item prefix_number - 1, so a prefix_number of 1 picks the first item.
            Select Case fi.prefix
                ' Plaintiffs in load order, with no filtering by gender or by link to a child.
                Case "PE" 'Category "Plaintiff/Petitioner"
                    ' A key numbered past the list length is skipped, so a template asking for a
                    ' second plaintiff when there is only one writes nothing for that key. The
                    ' check bounds prefix_number only from above, and it is expected to be 1 or
                    ' more.
                    If fi.prefix_number <= String_Plaintiff.Count Then
                        ' Fetched here for the attorney branch. The plain branch below indexes the
                        ' same list again and gets the same party.
                        Dim obj As BranoBexDB.Divorce.Common.Party = String_Plaintiff(fi.prefix_number - 1)
                        ' A non-empty subprefix converts to True. "AT" is the only subprefix
                        ' handled for parties, so any other non-empty subprefix writes nothing.
                        If fi.subprefix.Length Then
                            Select Case fi.subprefix
                                ' "AT" writes attorney fields for this party, resolved from the
                                ' party's custom5 value.
                                Case "AT"
                                    ' A fresh record. Its id is what the later checks read to
                                    ' decide whether any counsel was found.
                                    Dim theOpposingCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
                                    ' When custom5 names an attorney of this firm, the record is
                                    ' assembled from that attorney's name, bar number and email
                                    ' plus the firm's own address, phone and fax.
                                    If BranoBexDB.Attorney.IsAttorneyInMyFirm(obj.custom5) Then
                                        Dim theAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(obj.custom5)
                                        Dim theFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        theOpposingCounsel.fullName = theAttorney.fullName
                                        theOpposingCounsel.bboNum = theAttorney.bboNum
                                        theOpposingCounsel.email = theAttorney.email
                                        theOpposingCounsel.address1 = theFirm.address1
                                        theOpposingCounsel.address2 = theFirm.address2
                                        theOpposingCounsel.city = theFirm.city
                                        theOpposingCounsel.state = theFirm.state
                                        theOpposingCounsel.stateFull = theFirm.stateFull
                                        theOpposingCounsel.zip = theFirm.zip
                                        theOpposingCounsel.phone = theFirm.phone
                                        theOpposingCounsel.fax = theFirm.fax
                                        ' Set to 1 only as a non-zero marker, so that the fallback
                                        ' below is skipped and the fill check runs.
                                        theOpposingCounsel.id = 1
                                    Else
                                        ' Otherwise the stored counsel record for custom5 replaces
                                        ' the fresh one. An id of 0 on the result is treated as no
                                        ' counsel found.
                                        theOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(obj.custom5)
                                    End If

                                    ' Fallback when no counsel was found. Only a party on the
                                    ' client's side gets the case's own attorney,
                                    ' theCase.aReference, with the firm's contact details, and a
                                    ' party on the other side keeps id 0.
                                    If theOpposingCounsel.id = 0 Then
                                        'If we are the defendant, fill client's attorney if fi.field_code is all inclusive
                                        If theCase.clientPosition = obj.positionInCase Then
                                            ' Same field-by-field copy as the in-firm branch, but
                                            ' taken from the case's attorney instead of the
                                            ' party's custom5.
                                            Dim plaintiffAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                            Dim theFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                            theOpposingCounsel.fullName = plaintiffAttorney.fullName
                                            theOpposingCounsel.bboNum = plaintiffAttorney.bboNum
                                            theOpposingCounsel.email = plaintiffAttorney.email
                                            theOpposingCounsel.address1 = theFirm.address1
                                            theOpposingCounsel.address2 = theFirm.address2
                                            theOpposingCounsel.city = theFirm.city
                                            theOpposingCounsel.state = theFirm.state
                                            theOpposingCounsel.stateFull = theFirm.stateFull
                                            theOpposingCounsel.zip = theFirm.zip
                                            theOpposingCounsel.phone = theFirm.phone
                                            theOpposingCounsel.fax = theFirm.fax
                                            theOpposingCounsel.id = 1
                                        End If
                                    End If

                                    ' A non-zero id converts to True, so counsel cells are written
                                    ' only when a record was found or filled in. With id 0 nothing
                                    ' is written for this key.
                                    If theOpposingCounsel.id Then FillOpposingCounselExcel(sKey, fi.field_code, theOpposingCounsel)
                            End Select
                        Else
                            ' With no subprefix, the party's own field named by field_code is
                            ' written.
                            FillPartyExcel(sKey, fi.field_code, String_Plaintiff(fi.prefix_number - 1))
                        End If
                    End If
                ' Plaintiffs referenced by at least one included child, kept in party load order
                ' by the linking pass.
                Case "PPE" 'Category "Plaintiff Petitioner"
                    ' Bounded by String_BMPlaintiff, not String_Plaintiff, so PPE numbering counts
                    ' only linked plaintiffs. With plaintiffs A (unlinked) and B (linked), PPE 1
                    ' is B.
                    If fi.prefix_number <= String_BMPlaintiff.Count Then
                        Dim obj As BranoBexDB.Divorce.Common.Party = String_BMPlaintiff(fi.prefix_number - 1)
                        ' Same subprefix handling as PE: "AT" resolves counsel, no subprefix fills
                        ' the party, and any other subprefix is ignored.
                        If fi.subprefix.Length Then
                            Select Case fi.subprefix
                                Case "AT"
                                    Dim theOpposingCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
                                    ' The counsel lookup runs again for each AT key, so every
                                    ' attorney field in the template triggers its own attorney and
                                    ' firm reads.
                                    If BranoBexDB.Attorney.IsAttorneyInMyFirm(obj.custom5) Then
                                        Dim theAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(obj.custom5)
                                        Dim theFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        theOpposingCounsel.fullName = theAttorney.fullName
                                        theOpposingCounsel.bboNum = theAttorney.bboNum
                                        theOpposingCounsel.email = theAttorney.email
                                        theOpposingCounsel.address1 = theFirm.address1
                                        theOpposingCounsel.address2 = theFirm.address2
                                        theOpposingCounsel.city = theFirm.city
                                        theOpposingCounsel.state = theFirm.state
                                        theOpposingCounsel.stateFull = theFirm.stateFull
                                        theOpposingCounsel.zip = theFirm.zip
                                        theOpposingCounsel.phone = theFirm.phone
                                        theOpposingCounsel.fax = theFirm.fax
                                        ' Non-zero marker for an in-firm attorney.
                                        theOpposingCounsel.id = 1
                                    Else
                                        ' Counsel record for a party whose custom5 is not one of
                                        ' this firm's attorneys.
                                        theOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(obj.custom5)
                                    End If

                                    ' The fallback compares the party's position with
                                    ' theCase.clientPosition. For a linked plaintiff it therefore
                                    ' applies only when the client's stored position is
                                    ' "Plaintiff".
                                    If theOpposingCounsel.id = 0 Then
                                        'If we are the defendant, fill client's attorney if fi.field_code is all inclusive
                                        If theCase.clientPosition = obj.positionInCase Then
                                            ' Case attorney used in place of a missing counsel
                                            ' record on the client's side.
                                            Dim plaintiffAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                            Dim theFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                            theOpposingCounsel.fullName = plaintiffAttorney.fullName
                                            theOpposingCounsel.bboNum = plaintiffAttorney.bboNum
                                            theOpposingCounsel.email = plaintiffAttorney.email
                                            theOpposingCounsel.address1 = theFirm.address1
                                            theOpposingCounsel.address2 = theFirm.address2
                                            theOpposingCounsel.city = theFirm.city
                                            theOpposingCounsel.state = theFirm.state
                                            theOpposingCounsel.stateFull = theFirm.stateFull
                                            theOpposingCounsel.zip = theFirm.zip
                                            theOpposingCounsel.phone = theFirm.phone
                                            theOpposingCounsel.fax = theFirm.fax
                                            theOpposingCounsel.id = 1
                                        End If
                                    End If

                                    ' Written only when the id is non-zero.
                                    If theOpposingCounsel.id Then FillOpposingCounselExcel(sKey, fi.field_code, theOpposingCounsel)
                            End Select
                        Else
                            ' Plain party field taken from the linked-plaintiff list.
                            FillPartyExcel(sKey, fi.field_code, String_BMPlaintiff(fi.prefix_number - 1))
                        End If
                    End If
                ' Plaintiffs not referenced by any included child.
                Case "NPP" 'Plaintiff Non-Petitioner
                    ' A plaintiff referenced only by a child without flagSpecial still counts
                    ' here, because the linking pass sees only AllChildren.
                    If fi.prefix_number <= String_BFPlaintiff.Count Then
                        ' Same 1-based selection as the other party categories, drawn from
                        ' String_BFPlaintiff.
                        Dim obj As BranoBexDB.Divorce.Common.Party = String_BFPlaintiff(fi.prefix_number - 1)
                        ' "AT" is again the only subprefix acted on.
                        If fi.subprefix.Length Then
                            Select Case fi.subprefix
                                Case "AT"
                                    Dim theOpposingCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
                                    ' In-firm test on the party's custom5, the same as for every
                                    ' party category.
                                    If BranoBexDB.Attorney.IsAttorneyInMyFirm(obj.custom5) Then
                                        Dim theAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(obj.custom5)
                                        Dim theFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        theOpposingCounsel.fullName = theAttorney.fullName
                                        theOpposingCounsel.bboNum = theAttorney.bboNum
                                        theOpposingCounsel.email = theAttorney.email
                                        theOpposingCounsel.address1 = theFirm.address1
                                        theOpposingCounsel.address2 = theFirm.address2
                                        theOpposingCounsel.city = theFirm.city
                                        theOpposingCounsel.state = theFirm.state
                                        theOpposingCounsel.stateFull = theFirm.stateFull
                                        theOpposingCounsel.zip = theFirm.zip
                                        theOpposingCounsel.phone = theFirm.phone
                                        theOpposingCounsel.fax = theFirm.fax
                                        ' Marks the assembled in-firm record as found.
                                        theOpposingCounsel.id = 1
                                    Else
                                        ' Stored counsel lookup when custom5 is not an in-firm
                                        ' attorney.
                                        theOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(obj.custom5)
                                    End If

                                    ' The client-side fallback applies to an unlinked plaintiff
                                    ' only when the client is on the plaintiff side.
                                    If theOpposingCounsel.id = 0 Then
                                        'If we are the defendant, fill client's attorney if fi.field_code is all inclusive
                                        If theCase.clientPosition = obj.positionInCase Then
                                            ' Attorney named by the case's aReference, combined
                                            ' with the firm record.
                                            Dim plaintiffAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                            Dim theFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                            theOpposingCounsel.fullName = plaintiffAttorney.fullName
                                            theOpposingCounsel.bboNum = plaintiffAttorney.bboNum
                                            theOpposingCounsel.email = plaintiffAttorney.email
                                            theOpposingCounsel.address1 = theFirm.address1
                                            theOpposingCounsel.address2 = theFirm.address2
                                            theOpposingCounsel.city = theFirm.city
                                            theOpposingCounsel.state = theFirm.state
                                            theOpposingCounsel.stateFull = theFirm.stateFull
                                            theOpposingCounsel.zip = theFirm.zip
                                            theOpposingCounsel.phone = theFirm.phone
                                            theOpposingCounsel.fax = theFirm.fax
                                            theOpposingCounsel.id = 1
                                        End If
                                    End If

                                    ' No write when the id is still 0.
                                    If theOpposingCounsel.id Then FillOpposingCounselExcel(sKey, fi.field_code, theOpposingCounsel)
                            End Select
                        Else
                            ' Unlinked plaintiff's own field.
                            FillPartyExcel(sKey, fi.field_code, String_BFPlaintiff(fi.prefix_number - 1))
                        End If
                    End If
                ' Plaintiffs with gender "1", in load order.
                Case "MPE" 'Category "Male Plaintiff/Petitioner"
                    ' The numbering counts only plaintiffs of gender "1". With plaintiffs [gender
                    ' "0", gender "1"], MPE 1 is the second plaintiff overall.
                    If fi.prefix_number <= Male_Plaintiff.Count Then
                        ' Selected from Male_Plaintiff for the attorney branch.
                        Dim obj As BranoBexDB.Divorce.Common.Party = Male_Plaintiff(fi.prefix_number - 1)
                        ' Any non-empty subprefix other than "AT" writes nothing.
                        If fi.subprefix.Length Then
                            Select Case fi.subprefix
                                Case "AT"
                                    Dim theOpposingCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
                                    ' The in-firm attorney branch builds the counsel record in
                                    ' memory, and nothing from it is stored.
                                    If BranoBexDB.Attorney.IsAttorneyInMyFirm(obj.custom5) Then
                                        Dim theAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(obj.custom5)
                                        Dim theFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        theOpposingCounsel.fullName = theAttorney.fullName
                                        theOpposingCounsel.bboNum = theAttorney.bboNum
                                        theOpposingCounsel.email = theAttorney.email
                                        theOpposingCounsel.address1 = theFirm.address1
                                        theOpposingCounsel.address2 = theFirm.address2
                                        theOpposingCounsel.city = theFirm.city
                                        theOpposingCounsel.state = theFirm.state
                                        theOpposingCounsel.stateFull = theFirm.stateFull
                                        theOpposingCounsel.zip = theFirm.zip
                                        theOpposingCounsel.phone = theFirm.phone
                                        theOpposingCounsel.fax = theFirm.fax
                                        ' Non-zero marker for the in-firm record.
                                        theOpposingCounsel.id = 1
                                    Else
                                        ' Stored counsel record, whose id decides the fallback
                                        ' below.
                                        theOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(obj.custom5)
                                    End If

                                    ' Fallback applies only when this plaintiff's position matches
                                    ' the client's.
                                    If theOpposingCounsel.id = 0 Then
                                        'If we are the defendant, fill client's attorney if fi.field_code is all inclusive
                                        If theCase.clientPosition = obj.positionInCase Then
                                            ' Case attorney with firm details.
                                            Dim plaintiffAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                            Dim theFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                            theOpposingCounsel.fullName = plaintiffAttorney.fullName
                                            theOpposingCounsel.bboNum = plaintiffAttorney.bboNum
                                            theOpposingCounsel.email = plaintiffAttorney.email
                                            theOpposingCounsel.address1 = theFirm.address1
                                            theOpposingCounsel.address2 = theFirm.address2
                                            theOpposingCounsel.city = theFirm.city
                                            theOpposingCounsel.state = theFirm.state
                                            theOpposingCounsel.stateFull = theFirm.stateFull
                                            theOpposingCounsel.zip = theFirm.zip
                                            theOpposingCounsel.phone = theFirm.phone
                                            theOpposingCounsel.fax = theFirm.fax
                                            theOpposingCounsel.id = 1
                                        End If
                                    End If

                                    ' Counsel fields written only for a non-zero id.
                                    If theOpposingCounsel.id Then FillOpposingCounselExcel(sKey, fi.field_code, theOpposingCounsel)
                            End Select
                        Else
                            ' Plain party field from Male_Plaintiff.
                            FillPartyExcel(sKey, fi.field_code, Male_Plaintiff(fi.prefix_number - 1))
                        End If
                    End If
                ' Plaintiffs with gender "0". A plaintiff with any other gender value is in
                ' neither MPE nor FPE.
                Case "FPE" 'Category "Female Plaintiff/Petitioner"
                    ' Bounded by the count of gender "0" plaintiffs only.
                    If fi.prefix_number <= Female_Plaintiff.Count Then
                        ' Selected from Female_Plaintiff.
                        Dim obj As BranoBexDB.Divorce.Common.Party = Female_Plaintiff(fi.prefix_number - 1)
                        ' Only "AT" is handled as a subprefix.
                        If fi.subprefix.Length Then
                            Select Case fi.subprefix
                                Case "AT"
                                    Dim theOpposingCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
                                    ' In-firm check on custom5.
                                    If BranoBexDB.Attorney.IsAttorneyInMyFirm(obj.custom5) Then
                                        Dim theAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(obj.custom5)
                                        Dim theFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        theOpposingCounsel.fullName = theAttorney.fullName
                                        theOpposingCounsel.bboNum = theAttorney.bboNum
                                        theOpposingCounsel.email = theAttorney.email
                                        theOpposingCounsel.address1 = theFirm.address1
                                        theOpposingCounsel.address2 = theFirm.address2
                                        theOpposingCounsel.city = theFirm.city
                                        theOpposingCounsel.state = theFirm.state
                                        theOpposingCounsel.stateFull = theFirm.stateFull
                                        theOpposingCounsel.zip = theFirm.zip
                                        theOpposingCounsel.phone = theFirm.phone
                                        theOpposingCounsel.fax = theFirm.fax
                                        ' Marks the in-firm record as found.
                                        theOpposingCounsel.id = 1
                                    Else
                                        ' Stored counsel lookup.
                                        theOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(obj.custom5)
                                    End If

                                    ' Client-side fallback for a missing counsel record.
                                    If theOpposingCounsel.id = 0 Then
                                        'If we are the defendant, fill client's attorney if fi.field_code is all inclusive
                                        If theCase.clientPosition = obj.positionInCase Then
                                            ' Case attorney from aReference.
                                            Dim plaintiffAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                            Dim theFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                            theOpposingCounsel.fullName = plaintiffAttorney.fullName
                                            theOpposingCounsel.bboNum = plaintiffAttorney.bboNum
                                            theOpposingCounsel.email = plaintiffAttorney.email
                                            theOpposingCounsel.address1 = theFirm.address1
                                            theOpposingCounsel.address2 = theFirm.address2
                                            theOpposingCounsel.city = theFirm.city
                                            theOpposingCounsel.state = theFirm.state
                                            theOpposingCounsel.stateFull = theFirm.stateFull
                                            theOpposingCounsel.zip = theFirm.zip
                                            theOpposingCounsel.phone = theFirm.phone
                                            theOpposingCounsel.fax = theFirm.fax
                                            theOpposingCounsel.id = 1
                                        End If
                                    End If

                                    ' Written only for a non-zero id.
                                    If theOpposingCounsel.id Then FillOpposingCounselExcel(sKey, fi.field_code, theOpposingCounsel)
                            End Select
                        Else
                            ' Plain party field from Female_Plaintiff.
                            FillPartyExcel(sKey, fi.field_code, Female_Plaintiff(fi.prefix_number - 1))
                        End If
                    End If
                ' Defendants in load order, with no filtering by gender or link.
                Case "RE" 'Category "Respondent/Defendant/Demandant/Complainant"
                    ' A key numbered past the number of defendants writes nothing.
                    If fi.prefix_number <= String_Defendant.Count Then
                        ' Selected from String_Defendant.
                        Dim obj As BranoBexDB.Divorce.Common.Party = String_Defendant(fi.prefix_number - 1)
                        ' Only "AT" is handled as a subprefix.
                        If fi.subprefix.Length Then
                            Select Case fi.subprefix
                                Case "AT"
                                    Dim theOpposingCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
                                    ' In-firm attorney check on the defendant's custom5.
                                    If BranoBexDB.Attorney.IsAttorneyInMyFirm(obj.custom5) Then
                                        Dim theAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(obj.custom5)
                                        Dim theFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        theOpposingCounsel.fullName = theAttorney.fullName
                                        theOpposingCounsel.bboNum = theAttorney.bboNum
                                        theOpposingCounsel.email = theAttorney.email
                                        theOpposingCounsel.address1 = theFirm.address1
                                        theOpposingCounsel.address2 = theFirm.address2
                                        theOpposingCounsel.city = theFirm.city
                                        theOpposingCounsel.state = theFirm.state
                                        theOpposingCounsel.stateFull = theFirm.stateFull
                                        theOpposingCounsel.zip = theFirm.zip
                                        theOpposingCounsel.phone = theFirm.phone
                                        theOpposingCounsel.fax = theFirm.fax
                                        ' Non-zero marker for the in-firm record.
                                        theOpposingCounsel.id = 1
                                    Else
                                        ' Stored counsel record for a defendant without an in-firm
                                        ' attorney.
                                        theOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(obj.custom5)
                                    End If

                                    ' For defendants the fallback applies only when the client's
                                    ' stored position is "Defendant".
                                    If theOpposingCounsel.id = 0 Then
                                        'If we are the defendant, fill client's attorney if fi.field_code is all inclusive
                                        If theCase.clientPosition = obj.positionInCase Then
                                            ' The case attorney substitutes for the missing
                                            ' record.
                                            Dim plaintiffAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                            Dim theFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                            theOpposingCounsel.fullName = plaintiffAttorney.fullName
                                            theOpposingCounsel.bboNum = plaintiffAttorney.bboNum
                                            theOpposingCounsel.email = plaintiffAttorney.email
                                            theOpposingCounsel.address1 = theFirm.address1
                                            theOpposingCounsel.address2 = theFirm.address2
                                            theOpposingCounsel.city = theFirm.city
                                            theOpposingCounsel.state = theFirm.state
                                            theOpposingCounsel.stateFull = theFirm.stateFull
                                            theOpposingCounsel.zip = theFirm.zip
                                            theOpposingCounsel.phone = theFirm.phone
                                            theOpposingCounsel.fax = theFirm.fax
                                            theOpposingCounsel.id = 1
                                        End If
                                    End If

                                    ' No write when no counsel resolved.
                                    If theOpposingCounsel.id Then FillOpposingCounselExcel(sKey, fi.field_code, theOpposingCounsel)
                            End Select
                        Else
                            ' Defendant's own field.
                            FillPartyExcel(sKey, fi.field_code, String_Defendant(fi.prefix_number - 1))
                        End If
                    End If
                ' Defendants referenced by at least one included child.
                Case "PRE" 'Category "Plaintiff Respondent/Defendant/Demandant/Complainant"
                    ' The numbering counts only linked defendants, in party load order.
                    If fi.prefix_number <= String_BMDefendant.Count Then
                        ' Selected from String_BMDefendant.
                        Dim obj As BranoBexDB.Divorce.Common.Party = String_BMDefendant(fi.prefix_number - 1)
                        ' Only "AT" is handled as a subprefix.
                        If fi.subprefix.Length Then
                            Select Case fi.subprefix
                                Case "AT"
                                    Dim theOpposingCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
                                    ' In-firm check.
                                    If BranoBexDB.Attorney.IsAttorneyInMyFirm(obj.custom5) Then
                                        Dim theAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(obj.custom5)
                                        Dim theFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        theOpposingCounsel.fullName = theAttorney.fullName
                                        theOpposingCounsel.bboNum = theAttorney.bboNum
                                        theOpposingCounsel.email = theAttorney.email
                                        theOpposingCounsel.address1 = theFirm.address1
                                        theOpposingCounsel.address2 = theFirm.address2
                                        theOpposingCounsel.city = theFirm.city
                                        theOpposingCounsel.state = theFirm.state
                                        theOpposingCounsel.stateFull = theFirm.stateFull
                                        theOpposingCounsel.zip = theFirm.zip
                                        theOpposingCounsel.phone = theFirm.phone
                                        theOpposingCounsel.fax = theFirm.fax
                                        ' Marks the in-firm record as found.
                                        theOpposingCounsel.id = 1
                                    Else
                                        ' Stored counsel lookup.
                                        theOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(obj.custom5)
                                    End If

                                    ' Client-side fallback for a missing record.
                                    If theOpposingCounsel.id = 0 Then
                                        'If we are the defendant, fill client's attorney if fi.field_code is all inclusive
                                        If theCase.clientPosition = obj.positionInCase Then
                                            ' Case attorney with the firm's contact details.
                                            Dim plaintiffAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                            Dim theFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                            theOpposingCounsel.fullName = plaintiffAttorney.fullName
                                            theOpposingCounsel.bboNum = plaintiffAttorney.bboNum
                                            theOpposingCounsel.email = plaintiffAttorney.email
                                            theOpposingCounsel.address1 = theFirm.address1
                                            theOpposingCounsel.address2 = theFirm.address2
                                            theOpposingCounsel.city = theFirm.city
                                            theOpposingCounsel.state = theFirm.state
                                            theOpposingCounsel.stateFull = theFirm.stateFull
                                            theOpposingCounsel.zip = theFirm.zip
                                            theOpposingCounsel.phone = theFirm.phone
                                            theOpposingCounsel.fax = theFirm.fax
                                            theOpposingCounsel.id = 1
                                        End If
                                    End If

                                    ' Written only for a non-zero id.
                                    If theOpposingCounsel.id Then FillOpposingCounselExcel(sKey, fi.field_code, theOpposingCounsel)
                            End Select
                        Else
                            ' Linked defendant's own field.
                            FillPartyExcel(sKey, fi.field_code, String_BMDefendant(fi.prefix_number - 1))
                        End If
                    End If
                ' Defendants not referenced by any included child.
                Case "NPR" 'Defendant Non-Respondent
                    ' Each defendant is in either PRE or NPR, never both, so the two numberings
                    ' partition String_Defendant.
                    If fi.prefix_number <= String_BFDefendant.Count Then
                        ' Selected from String_BFDefendant.
                        Dim obj As BranoBexDB.Divorce.Common.Party = String_BFDefendant(fi.prefix_number - 1)
                        ' Only "AT" is handled as a subprefix.
                        If fi.subprefix.Length Then
                            Select Case fi.subprefix
                                Case "AT"
                                    Dim theOpposingCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
                                    ' In-firm check.
                                    If BranoBexDB.Attorney.IsAttorneyInMyFirm(obj.custom5) Then
                                        Dim theAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(obj.custom5)
                                        Dim theFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        theOpposingCounsel.fullName = theAttorney.fullName
                                        theOpposingCounsel.bboNum = theAttorney.bboNum
                                        theOpposingCounsel.email = theAttorney.email
                                        theOpposingCounsel.address1 = theFirm.address1
                                        theOpposingCounsel.address2 = theFirm.address2
                                        theOpposingCounsel.city = theFirm.city
                                        theOpposingCounsel.state = theFirm.state
                                        theOpposingCounsel.stateFull = theFirm.stateFull
                                        theOpposingCounsel.zip = theFirm.zip
                                        theOpposingCounsel.phone = theFirm.phone
                                        theOpposingCounsel.fax = theFirm.fax
                                        ' Non-zero marker.
                                        theOpposingCounsel.id = 1
                                    Else
                                        ' Stored counsel lookup.
                                        theOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(obj.custom5)
                                    End If

                                    ' Client-side fallback.
                                    If theOpposingCounsel.id = 0 Then
                                        'If we are the defendant, fill client's attorney if fi.field_code is all inclusive
                                        If theCase.clientPosition = obj.positionInCase Then
                                            ' Case attorney.
                                            Dim plaintiffAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                            Dim theFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                            theOpposingCounsel.fullName = plaintiffAttorney.fullName
                                            theOpposingCounsel.bboNum = plaintiffAttorney.bboNum
                                            theOpposingCounsel.email = plaintiffAttorney.email
                                            theOpposingCounsel.address1 = theFirm.address1
                                            theOpposingCounsel.address2 = theFirm.address2
                                            theOpposingCounsel.city = theFirm.city
                                            theOpposingCounsel.state = theFirm.state
                                            theOpposingCounsel.stateFull = theFirm.stateFull
                                            theOpposingCounsel.zip = theFirm.zip
                                            theOpposingCounsel.phone = theFirm.phone
                                            theOpposingCounsel.fax = theFirm.fax
                                            theOpposingCounsel.id = 1
                                        End If
                                    End If

                                    ' Written only for a non-zero id.
                                    If theOpposingCounsel.id Then FillOpposingCounselExcel(sKey, fi.field_code, theOpposingCounsel)
                            End Select
                        Else
                            ' Unlinked defendant's own field.
                            FillPartyExcel(sKey, fi.field_code, String_BFDefendant(fi.prefix_number - 1))
                        End If
                    End If
                ' Defendants with gender "1".
                Case "MRE" 'Category "Male Respondent/Defendant/Demandant/Complainant"
                    ' Bounded by Male_Defendant, so MRE 1 is the first defendant of gender "1",
                    ' not the first defendant.
                    If fi.prefix_number <= Male_Defendant.Count Then
                        ' Selected from Male_Defendant.
                        Dim obj As BranoBexDB.Divorce.Common.Party = Male_Defendant(fi.prefix_number - 1)
                        ' Only "AT" is handled as a subprefix.
                        If fi.subprefix.Length Then
                            Select Case fi.subprefix
                                Case "AT"
                                    Dim theOpposingCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
                                    ' In-firm check.
                                    If BranoBexDB.Attorney.IsAttorneyInMyFirm(obj.custom5) Then
                                        Dim theAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(obj.custom5)
                                        Dim theFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        theOpposingCounsel.fullName = theAttorney.fullName
                                        theOpposingCounsel.bboNum = theAttorney.bboNum
                                        theOpposingCounsel.email = theAttorney.email
                                        theOpposingCounsel.address1 = theFirm.address1
                                        theOpposingCounsel.address2 = theFirm.address2
                                        theOpposingCounsel.city = theFirm.city
                                        theOpposingCounsel.state = theFirm.state
                                        theOpposingCounsel.stateFull = theFirm.stateFull
                                        theOpposingCounsel.zip = theFirm.zip
                                        theOpposingCounsel.phone = theFirm.phone
                                        theOpposingCounsel.fax = theFirm.fax
                                        ' Marks the in-firm record as found.
                                        theOpposingCounsel.id = 1
                                    Else
                                        ' Stored counsel lookup.
                                        theOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(obj.custom5)
                                    End If

                                    ' Client-side fallback.
                                    If theOpposingCounsel.id = 0 Then
                                        'If we are the defendant, fill client's attorney if fi.field_code is all inclusive
                                        If theCase.clientPosition = obj.positionInCase Then
                                            ' Case attorney with firm details.
                                            Dim plaintiffAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                            Dim theFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                            theOpposingCounsel.fullName = plaintiffAttorney.fullName
                                            theOpposingCounsel.bboNum = plaintiffAttorney.bboNum
                                            theOpposingCounsel.email = plaintiffAttorney.email
                                            theOpposingCounsel.address1 = theFirm.address1
                                            theOpposingCounsel.address2 = theFirm.address2
                                            theOpposingCounsel.city = theFirm.city
                                            theOpposingCounsel.state = theFirm.state
                                            theOpposingCounsel.stateFull = theFirm.stateFull
                                            theOpposingCounsel.zip = theFirm.zip
                                            theOpposingCounsel.phone = theFirm.phone
                                            theOpposingCounsel.fax = theFirm.fax
                                            theOpposingCounsel.id = 1
                                        End If
                                    End If

                                    ' Written only for a non-zero id.
                                    If theOpposingCounsel.id Then FillOpposingCounselExcel(sKey, fi.field_code, theOpposingCounsel)
                            End Select
                        Else
                            ' Male defendant's own field.
                            FillPartyExcel(sKey, fi.field_code, Male_Defendant(fi.prefix_number - 1))
                        End If
                    End If
                ' Defendants with gender "0".
                Case "FRE" 'Category "Female Respondent/Defendant/Demandant/Complainant"
                    ' Bounded by the count of gender "0" defendants.
                    If fi.prefix_number <= Female_Defendant.Count Then
                        ' Selected from Female_Defendant.
                        Dim obj As BranoBexDB.Divorce.Common.Party = Female_Defendant(fi.prefix_number - 1)
                        ' Only "AT" is handled as a subprefix.
                        If fi.subprefix.Length Then
                            Select Case fi.subprefix
                                Case "AT"
                                    Dim theOpposingCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
                                    ' In-firm check.
                                    If BranoBexDB.Attorney.IsAttorneyInMyFirm(obj.custom5) Then
                                        Dim theAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(obj.custom5)
                                        Dim theFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        theOpposingCounsel.fullName = theAttorney.fullName
                                        theOpposingCounsel.bboNum = theAttorney.bboNum
                                        theOpposingCounsel.email = theAttorney.email
                                        theOpposingCounsel.address1 = theFirm.address1
                                        theOpposingCounsel.address2 = theFirm.address2
                                        theOpposingCounsel.city = theFirm.city
                                        theOpposingCounsel.state = theFirm.state
                                        theOpposingCounsel.stateFull = theFirm.stateFull
                                        theOpposingCounsel.zip = theFirm.zip
                                        theOpposingCounsel.phone = theFirm.phone
                                        theOpposingCounsel.fax = theFirm.fax
                                        ' Non-zero marker.
                                        theOpposingCounsel.id = 1
                                    Else
                                        ' Stored counsel lookup.
                                        theOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(obj.custom5)
                                    End If

                                    ' Client-side fallback.
                                    If theOpposingCounsel.id = 0 Then
                                        'If we are the defendant, fill client's attorney if fi.field_code is all inclusive
                                        If theCase.clientPosition = obj.positionInCase Then
                                            ' Case attorney.
                                            Dim plaintiffAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                            Dim theFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                            theOpposingCounsel.fullName = plaintiffAttorney.fullName
                                            theOpposingCounsel.bboNum = plaintiffAttorney.bboNum
                                            theOpposingCounsel.email = plaintiffAttorney.email
                                            theOpposingCounsel.address1 = theFirm.address1
                                            theOpposingCounsel.address2 = theFirm.address2
                                            theOpposingCounsel.city = theFirm.city
                                            theOpposingCounsel.state = theFirm.state
                                            theOpposingCounsel.stateFull = theFirm.stateFull
                                            theOpposingCounsel.zip = theFirm.zip
                                            theOpposingCounsel.phone = theFirm.phone
                                            theOpposingCounsel.fax = theFirm.fax
                                            theOpposingCounsel.id = 1
                                        End If
                                    End If

                                    ' Written only for a non-zero id.
                                    If theOpposingCounsel.id Then FillOpposingCounselExcel(sKey, fi.field_code, theOpposingCounsel)
                            End Select
                        Else
                            ' Female defendant's own field.
                            FillPartyExcel(sKey, fi.field_code, Female_Defendant(fi.prefix_number - 1))
                        End If
                    End If
                ' Every party with gender "1", whatever its position, including parties that are
                ' neither plaintiff nor defendant.
                Case "HU" 'Category "Husband"
                    ' Numbered across all positions. With a gender "1" defendant loaded before a
                    ' gender "1" plaintiff, HU 1 is the defendant.
                    If fi.prefix_number <= Petitioner_Respondent_Plaintiff.Count Then
                        ' Selected from Petitioner_Respondent_Plaintiff.
                        Dim obj As BranoBexDB.Divorce.Common.Party = Petitioner_Respondent_Plaintiff(fi.prefix_number - 1)
                        ' Only "AT" is handled as a subprefix.
                        If fi.subprefix.Length Then
                            Select Case fi.subprefix
                                Case "AT"
                                    Dim theOpposingCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
                                    ' In-firm check.
                                    If BranoBexDB.Attorney.IsAttorneyInMyFirm(obj.custom5) Then
                                        Dim theAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(obj.custom5)
                                        Dim theFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        theOpposingCounsel.fullName = theAttorney.fullName
                                        theOpposingCounsel.bboNum = theAttorney.bboNum
                                        theOpposingCounsel.email = theAttorney.email
                                        theOpposingCounsel.address1 = theFirm.address1
                                        theOpposingCounsel.address2 = theFirm.address2
                                        theOpposingCounsel.city = theFirm.city
                                        theOpposingCounsel.state = theFirm.state
                                        theOpposingCounsel.stateFull = theFirm.stateFull
                                        theOpposingCounsel.zip = theFirm.zip
                                        theOpposingCounsel.phone = theFirm.phone
                                        theOpposingCounsel.fax = theFirm.fax
                                        ' Marks the in-firm record as found.
                                        theOpposingCounsel.id = 1
                                    Else
                                        ' Stored counsel lookup.
                                        theOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(obj.custom5)
                                    End If

                                    ' The fallback still depends on position, so it applies only
                                    ' to a gender "1" party on the client's side.
                                    If theOpposingCounsel.id = 0 Then
                                        'If we are the defendant, fill client's attorney if fi.field_code is all inclusive
                                        If theCase.clientPosition = obj.positionInCase Then
                                            ' Case attorney.
                                            Dim plaintiffAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                            Dim theFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                            theOpposingCounsel.fullName = plaintiffAttorney.fullName
                                            theOpposingCounsel.bboNum = plaintiffAttorney.bboNum
                                            theOpposingCounsel.email = plaintiffAttorney.email
                                            theOpposingCounsel.address1 = theFirm.address1
                                            theOpposingCounsel.address2 = theFirm.address2
                                            theOpposingCounsel.city = theFirm.city
                                            theOpposingCounsel.state = theFirm.state
                                            theOpposingCounsel.stateFull = theFirm.stateFull
                                            theOpposingCounsel.zip = theFirm.zip
                                            theOpposingCounsel.phone = theFirm.phone
                                            theOpposingCounsel.fax = theFirm.fax
                                            theOpposingCounsel.id = 1
                                        End If
                                    End If

                                    ' Written only for a non-zero id.
                                    If theOpposingCounsel.id Then FillOpposingCounselExcel(sKey, fi.field_code, theOpposingCounsel)
                            End Select
                        Else
                            ' Party field from the gender "1" list.
                            FillPartyExcel(sKey, fi.field_code, Petitioner_Respondent_Plaintiff(fi.prefix_number - 1))
                        End If
                    End If
                ' Every party with gender "0", whatever its position.
                Case "WI" 'Category "Wife"
                    ' Numbered across all positions, as HU is.
                    If fi.prefix_number <= Petitioner_Respondent_Defendant.Count Then
                        ' Selected from Petitioner_Respondent_Defendant.
                        Dim obj As BranoBexDB.Divorce.Common.Party = Petitioner_Respondent_Defendant(fi.prefix_number - 1)
                        ' Only "AT" is handled as a subprefix.
                        If fi.subprefix.Length Then
                            Select Case fi.subprefix
                                Case "AT"
                                    Dim theOpposingCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
                                    ' In-firm check.
                                    If BranoBexDB.Attorney.IsAttorneyInMyFirm(obj.custom5) Then
                                        Dim theAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(obj.custom5)
                                        Dim theFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        theOpposingCounsel.fullName = theAttorney.fullName
                                        theOpposingCounsel.bboNum = theAttorney.bboNum
                                        theOpposingCounsel.email = theAttorney.email
                                        theOpposingCounsel.address1 = theFirm.address1
                                        theOpposingCounsel.address2 = theFirm.address2
                                        theOpposingCounsel.city = theFirm.city
                                        theOpposingCounsel.state = theFirm.state
                                        theOpposingCounsel.stateFull = theFirm.stateFull
                                        theOpposingCounsel.zip = theFirm.zip
                                        theOpposingCounsel.phone = theFirm.phone
                                        theOpposingCounsel.fax = theFirm.fax
                                        ' Non-zero marker.
                                        theOpposingCounsel.id = 1
                                    Else
                                        ' Stored counsel lookup.
                                        theOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(obj.custom5)
                                    End If

                                    ' Client-side fallback, decided by position and not by gender.
                                    If theOpposingCounsel.id = 0 Then
                                        'If we are the defendant, fill client's attorney if fi.field_code is all inclusive
                                        If theCase.clientPosition = obj.positionInCase Then
                                            ' Case attorney.
                                            Dim plaintiffAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                            Dim theFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                            theOpposingCounsel.fullName = plaintiffAttorney.fullName
                                            theOpposingCounsel.bboNum = plaintiffAttorney.bboNum
                                            theOpposingCounsel.email = plaintiffAttorney.email
                                            theOpposingCounsel.address1 = theFirm.address1
                                            theOpposingCounsel.address2 = theFirm.address2
                                            theOpposingCounsel.city = theFirm.city
                                            theOpposingCounsel.state = theFirm.state
                                            theOpposingCounsel.stateFull = theFirm.stateFull
                                            theOpposingCounsel.zip = theFirm.zip
                                            theOpposingCounsel.phone = theFirm.phone
                                            theOpposingCounsel.fax = theFirm.fax
                                            theOpposingCounsel.id = 1
                                        End If
                                    End If

                                    ' Written only for a non-zero id.
                                    If theOpposingCounsel.id Then FillOpposingCounselExcel(sKey, fi.field_code, theOpposingCounsel)
                            End Select
                        Else
                            ' Party field from the gender "0" list.
                            FillPartyExcel(sKey, fi.field_code, Petitioner_Respondent_Defendant(fi.prefix_number - 1))
                        End If
                    End If
                ' Parties whose position equals the case's client position.
                Case "CL" 'Category "Client"
                    ' CL writes nothing when no party matches clientPosition.
                    If fi.prefix_number <= Client.Count Then
                        ' Selected from Client.
                        Dim obj As BranoBexDB.Divorce.Common.Party = Client(fi.prefix_number - 1)
                        ' Only "AT" is handled as a subprefix.
                        If fi.subprefix.Length Then
                            Select Case fi.subprefix
                                Case "AT"
                                    Dim theOpposingCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
                                    ' In-firm check.
                                    If BranoBexDB.Attorney.IsAttorneyInMyFirm(obj.custom5) Then
                                        Dim theAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(obj.custom5)
                                        Dim theFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        theOpposingCounsel.fullName = theAttorney.fullName
                                        theOpposingCounsel.bboNum = theAttorney.bboNum
                                        theOpposingCounsel.email = theAttorney.email
                                        theOpposingCounsel.address1 = theFirm.address1
                                        theOpposingCounsel.address2 = theFirm.address2
                                        theOpposingCounsel.city = theFirm.city
                                        theOpposingCounsel.state = theFirm.state
                                        theOpposingCounsel.stateFull = theFirm.stateFull
                                        theOpposingCounsel.zip = theFirm.zip
                                        theOpposingCounsel.phone = theFirm.phone
                                        theOpposingCounsel.fax = theFirm.fax
                                        ' Marks the in-firm record as found.
                                        theOpposingCounsel.id = 1
                                    Else
                                        ' Stored counsel lookup.
                                        theOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(obj.custom5)
                                    End If

                                    ' Every Client party has positionInCase equal to
                                    ' clientPosition, so here a missing counsel record is always
                                    ' replaced by the case attorney.
                                    If theOpposingCounsel.id = 0 Then
                                        'If we are the defendant, fill client's attorney if fi.field_code is all inclusive
                                        If theCase.clientPosition = obj.positionInCase Then
                                            ' Case attorney with firm details.
                                            Dim plaintiffAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                            Dim theFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                            theOpposingCounsel.fullName = plaintiffAttorney.fullName
                                            theOpposingCounsel.bboNum = plaintiffAttorney.bboNum
                                            theOpposingCounsel.email = plaintiffAttorney.email
                                            theOpposingCounsel.address1 = theFirm.address1
                                            theOpposingCounsel.address2 = theFirm.address2
                                            theOpposingCounsel.city = theFirm.city
                                            theOpposingCounsel.state = theFirm.state
                                            theOpposingCounsel.stateFull = theFirm.stateFull
                                            theOpposingCounsel.zip = theFirm.zip
                                            theOpposingCounsel.phone = theFirm.phone
                                            theOpposingCounsel.fax = theFirm.fax
                                            theOpposingCounsel.id = 1
                                        End If
                                    End If

                                    ' Always reached with a non-zero id unless the case-attorney
                                    ' path produced id 0, which it never does since it sets 1.
                                    If theOpposingCounsel.id Then FillOpposingCounselExcel(sKey, fi.field_code, theOpposingCounsel)
                            End Select
                        Else
                            ' Client party's own field.
                            FillPartyExcel(sKey, fi.field_code, Client(fi.prefix_number - 1))
                        End If
                    End If
                ' Parties not on the client's side.
                Case "OP" 'Category "Opposing party (to the client)"
                    ' Bounded by OpposingCounsel, which holds every non-client party.
                    If fi.prefix_number <= OpposingCounsel.Count Then
                        ' Selected from OpposingCounsel.
                        Dim obj As BranoBexDB.Divorce.Common.Party = OpposingCounsel(fi.prefix_number - 1)
                        ' Only "AT" is handled as a subprefix.
                        If fi.subprefix.Length Then
                            Select Case fi.subprefix
                                Case "AT"
                                    Dim theOpposingCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
                                    ' In-firm check, which can match when the non-client party's
                                    ' custom5 names one of this firm's attorneys.
                                    If BranoBexDB.Attorney.IsAttorneyInMyFirm(obj.custom5) Then
                                        Dim theAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(obj.custom5)
                                        Dim theFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                        theOpposingCounsel.fullName = theAttorney.fullName
                                        theOpposingCounsel.bboNum = theAttorney.bboNum
                                        theOpposingCounsel.email = theAttorney.email
                                        theOpposingCounsel.address1 = theFirm.address1
                                        theOpposingCounsel.address2 = theFirm.address2
                                        theOpposingCounsel.city = theFirm.city
                                        theOpposingCounsel.state = theFirm.state
                                        theOpposingCounsel.stateFull = theFirm.stateFull
                                        theOpposingCounsel.zip = theFirm.zip
                                        theOpposingCounsel.phone = theFirm.phone
                                        theOpposingCounsel.fax = theFirm.fax
                                        ' Non-zero marker.
                                        theOpposingCounsel.id = 1
                                    Else
                                        ' Stored counsel lookup.
                                        theOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(obj.custom5)
                                    End If

                                    ' No OP party shares the client's position, so the fallback
                                    ' never applies here and a missing record leaves id at 0.
                                    If theOpposingCounsel.id = 0 Then
                                        'If we are the defendant, fill client's attorney if fi.field_code is all inclusive
                                        If theCase.clientPosition = obj.positionInCase Then
                                            ' Case attorney, not reached for OP parties.
                                            Dim plaintiffAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
                                            Dim theFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
                                            theOpposingCounsel.fullName = plaintiffAttorney.fullName
                                            theOpposingCounsel.bboNum = plaintiffAttorney.bboNum
                                            theOpposingCounsel.email = plaintiffAttorney.email
                                            theOpposingCounsel.address1 = theFirm.address1
                                            theOpposingCounsel.address2 = theFirm.address2
                                            theOpposingCounsel.city = theFirm.city
                                            theOpposingCounsel.state = theFirm.state
                                            theOpposingCounsel.stateFull = theFirm.stateFull
                                            theOpposingCounsel.zip = theFirm.zip
                                            theOpposingCounsel.phone = theFirm.phone
                                            theOpposingCounsel.fax = theFirm.fax
                                            theOpposingCounsel.id = 1
                                        End If
                                    End If

                                    ' An OP party without a counsel record writes nothing for its
                                    ' AT keys.
                                    If theOpposingCounsel.id Then FillOpposingCounselExcel(sKey, fi.field_code, theOpposingCounsel)
                            End Select
                        Else
                            ' Non-client party's own field.
                            FillPartyExcel(sKey, fi.field_code, OpposingCounsel(fi.prefix_number - 1))
                        End If
                    End If
                ' Children with flagSpecial, in load order.
                Case "CH" 'Category "Children"
                    ' A key numbered past the number of included children writes nothing.
                    If fi.prefix_number <= AllChildren.Count Then
                        ' Selected from AllChildren for the subprefix branch.
                        Dim obj As BranoBexDB.Divorce.Common.Child = AllChildren(fi.prefix_number - 1)
                        ' For children, the subprefixes "BM" and "BF" switch from the child's own
                        ' fields to those of a party the child refers to.
                        If fi.subprefix.Length Then
                            Select Case fi.subprefix
                                ' "BM" follows the child's mRef.
                                Case "BM"
                                    ' The empty Party is replaced at once by the GetParty result
                                    ' for mRef, which is converted to text for the lookup.
                                    Dim minorBMChild As New BranoBexDB.Divorce.Common.Party
                                    minorBMChild = BranoBexDB.Divorce.Common.Party.GetParty(CStr(obj.mRef))
                                    ' Written with the party routine, so field_code is read as a
                                    ' party field, not a child field.
                                    FillPartyExcel(sKey, fi.field_code, minorBMChild)
                                ' "BF" follows the child's bfRef in the same way.
                                Case "BF"
                                    Dim minorBFChild As New BranoBexDB.Divorce.Common.Party
                                    ' Party looked up by bfRef as text.
                                    minorBFChild = BranoBexDB.Divorce.Common.Party.GetParty(CStr(obj.bfRef))
                                    FillPartyExcel(sKey, fi.field_code, minorBFChild)
                            End Select
                        Else
                            ' With no subprefix, the child's own field comes through
                            ' FillChildExcel.
                            FillChildExcel(sKey, fi.field_code, AllChildren(fi.prefix_number - 1))
                        End If
                    End If
                ' Included children with CommonBirth set, of any age.
                Case "CCH" 'Category "Children Common"
                    ' Numbered within MutualChildren only.
                    If fi.prefix_number <= MutualChildren.Count Then
                        ' Selected from MutualChildren.
                        Dim obj As BranoBexDB.Divorce.Common.Child = MutualChildren(fi.prefix_number - 1)
                        ' Same "BM" and "BF" handling as CH.
                        If fi.subprefix.Length Then
                            Select Case fi.subprefix
                                Case "BM"
                                    Dim minorBMChild As New BranoBexDB.Divorce.Common.Party
                                    ' Party referenced by mRef.
                                    minorBMChild = BranoBexDB.Divorce.Common.Party.GetParty(CStr(obj.mRef))
                                    FillPartyExcel(sKey, fi.field_code, minorBMChild)
                                Case "BF"
                                    Dim minorBFChild As New BranoBexDB.Divorce.Common.Party
                                    ' Party referenced by bfRef.
                                    minorBFChild = BranoBexDB.Divorce.Common.Party.GetParty(CStr(obj.bfRef))
                                    FillPartyExcel(sKey, fi.field_code, minorBFChild)
                            End Select
                        Else
                            ' Child's own field.
                            FillChildExcel(sKey, fi.field_code, MutualChildren(fi.prefix_number - 1))
                        End If
                    End If
                ' Included children without CommonBirth.
                Case "NCH" 'Category "Children Non-Common"
                    ' Numbered within NonMutualChildren only.
                    If fi.prefix_number <= NonMutualChildren.Count Then
                        ' Selected from NonMutualChildren.
                        Dim obj As BranoBexDB.Divorce.Common.Child = NonMutualChildren(fi.prefix_number - 1)
                        If fi.subprefix.Length Then
                            Select Case fi.subprefix
                                Case "BM"
                                    Dim minorBMChild As New BranoBexDB.Divorce.Common.Party
                                    ' Party referenced by mRef.
                                    minorBMChild = BranoBexDB.Divorce.Common.Party.GetParty(CStr(obj.mRef))
                                    FillPartyExcel(sKey, fi.field_code, minorBMChild)
                                Case "BF"
                                    Dim minorBFChild As New BranoBexDB.Divorce.Common.Party
                                    ' Party referenced by bfRef.
                                    minorBFChild = BranoBexDB.Divorce.Common.Party.GetParty(CStr(obj.bfRef))
                                    FillPartyExcel(sKey, fi.field_code, minorBFChild)
                            End Select
                        Else
                            ' Child's own field.
                            FillChildExcel(sKey, fi.field_code, NonMutualChildren(fi.prefix_number - 1))
                        End If
                    End If
                ' Children with a numeric age under 18 after rounding, of either birth flag.
                Case "MCH" 'Category "Minor Children"
                    ' A child with a non-numeric age is not counted here.
                    If fi.prefix_number <= AllChildrenMinor.Count Then
                        ' Selected from AllChildrenMinor.
                        Dim obj As BranoBexDB.Divorce.Common.Child = AllChildrenMinor(fi.prefix_number - 1)
                        If fi.subprefix.Length Then
                            Select Case fi.subprefix
                                Case "BM"
                                    Dim minorBMChild As New BranoBexDB.Divorce.Common.Party
                                    ' Party referenced by mRef.
                                    minorBMChild = BranoBexDB.Divorce.Common.Party.GetParty(CStr(obj.mRef))
                                    FillPartyExcel(sKey, fi.field_code, minorBMChild)
                                Case "BF"
                                    Dim minorBFChild As New BranoBexDB.Divorce.Common.Party
                                    ' Party referenced by bfRef.
                                    minorBFChild = BranoBexDB.Divorce.Common.Party.GetParty(CStr(obj.bfRef))
                                    FillPartyExcel(sKey, fi.field_code, minorBFChild)
                            End Select
                        Else
                            ' Child's own field.
                            FillChildExcel(sKey, fi.field_code, AllChildrenMinor(fi.prefix_number - 1))
                        End If
                    End If
                ' Minors with CommonBirth set.
                Case "MCC" 'Category "Minor Children Common"
                    ' MCC 1 is the first common-birth minor in load order.
                    If fi.prefix_number <= AllBMChildren.Count Then
                        ' Selected from AllBMChildren.
                        Dim obj As BranoBexDB.Divorce.Common.Child = AllBMChildren(fi.prefix_number - 1)
                        If fi.subprefix.Length Then
                            Select Case fi.subprefix
                                Case "BM"
                                    Dim minorBMChild As New BranoBexDB.Divorce.Common.Party
                                    ' Party referenced by mRef.
                                    minorBMChild = BranoBexDB.Divorce.Common.Party.GetParty(CStr(obj.mRef))
                                    FillPartyExcel(sKey, fi.field_code, minorBMChild)
                                Case "BF"
                                    Dim minorBFChild As New BranoBexDB.Divorce.Common.Party
                                    ' Party referenced by bfRef.
                                    minorBFChild = BranoBexDB.Divorce.Common.Party.GetParty(CStr(obj.bfRef))
                                    FillPartyExcel(sKey, fi.field_code, minorBFChild)
                            End Select
                        Else
                            ' Child's own field.
                            FillChildExcel(sKey, fi.field_code, AllBMChildren(fi.prefix_number - 1))
                        End If
                    End If
                ' Minors without CommonBirth.
                Case "MNC" 'Category "Minor Children Non-Common"
                    ' Numbered within AllBFChildren only.
                    If fi.prefix_number <= AllBFChildren.Count Then
                        ' Selected from AllBFChildren.
                        Dim obj As BranoBexDB.Divorce.Common.Child = AllBFChildren(fi.prefix_number - 1)
                        If fi.subprefix.Length Then
                            Select Case fi.subprefix
                                Case "BM"
                                    Dim minorBMChild As New BranoBexDB.Divorce.Common.Party
                                    ' Party referenced by mRef.
                                    minorBMChild = BranoBexDB.Divorce.Common.Party.GetParty(CStr(obj.mRef))
                                    FillPartyExcel(sKey, fi.field_code, minorBMChild)
                                Case "BF"
                                    Dim minorBFChild As New BranoBexDB.Divorce.Common.Party
                                    ' Party referenced by bfRef.
                                    minorBFChild = BranoBexDB.Divorce.Common.Party.GetParty(CStr(obj.bfRef))
                                    FillPartyExcel(sKey, fi.field_code, minorBFChild)
                            End Select
                        Else
                            ' Child's own field.
                            FillChildExcel(sKey, fi.field_code, AllBFChildren(fi.prefix_number - 1))
                        End If
                    End If
                ' Children aged 18 or more with AdultDependent set.
                Case "DCH" 'Category "Dependent Adult Children"
                    ' Numbered within AllChildrenAdultD only.
                    If fi.prefix_number <= AllChildrenAdultD.Count Then
                        ' Selected from AllChildrenAdultD.
                        Dim obj As BranoBexDB.Divorce.Common.Child = AllChildrenAdultD(fi.prefix_number - 1)
                        If fi.subprefix.Length Then
                            Select Case fi.subprefix
                                Case "BM"
                                    Dim minorBMChild As New BranoBexDB.Divorce.Common.Party
                                    ' Party referenced by mRef.
                                    minorBMChild = BranoBexDB.Divorce.Common.Party.GetParty(CStr(obj.mRef))
                                    FillPartyExcel(sKey, fi.field_code, minorBMChild)
                                Case "BF"
                                    Dim minorBFChild As New BranoBexDB.Divorce.Common.Party
                                    ' Party referenced by bfRef.
                                    minorBFChild = BranoBexDB.Divorce.Common.Party.GetParty(CStr(obj.bfRef))
                                    FillPartyExcel(sKey, fi.field_code, minorBFChild)
                            End Select
                        Else
                            ' Child's own field.
                            FillChildExcel(sKey, fi.field_code, AllChildrenAdultD(fi.prefix_number - 1))
                        End If
                    End If
                ' Case-level fields. prefix_number is not consulted, so the same value is written
                ' whatever index the key carries.
                Case "CASE" 'Category "Case"
                    ' With no subprefix, field_code names either a single case property or one of
                    ' the joined name strings.
                    If fi.subprefix.Length = 0 Then
                        Select Case fi.field_code
                            Case "CNTY" 'County Name
                                ' Case values are passed to FillCell as read from theCase.
                                MergeUtils.FillCell(sKey, theCase.county)
                            Case "CIRC" 'Circuit Name
                                ' CIRC takes custom3, as TOWN below takes custom4.
                                MergeUtils.FillCell(sKey, theCase.custom3)
                            Case "DOCK" 'Docket Number
                                MergeUtils.FillCell(sKey, theCase.docketNo)
                            Case "DIST" 'Division Name
                                MergeUtils.FillCell(sKey, theCase.division)
                            Case "DOM" 'Date of Marriage
                                MergeUtils.FillCell(sKey, theCase.dateOfMarriage)
                            Case "DOS" 'Date of Separation
                                ' DOS takes marriedLastDate.
                                MergeUtils.FillCell(sKey, theCase.marriedLastDate)
                            Case "MCIT" 'Marriage City
                                MergeUtils.FillCell(sKey, theCase.cityOfMarriage)
                            Case "MSTA" 'Marriage State
                                MergeUtils.FillCell(sKey, theCase.stateOfMarriage)
                            Case "MSTF" 'Marriage State Full Name
                                MergeUtils.FillCell(sKey, theCase.stateOfMarriageFull)
                            Case "MCOU" 'Marriage County
                                MergeUtils.FillCell(sKey, theCase.countyOfMarriage)
                            Case "MCTR" 'Marriage Country
                                MergeUtils.FillCell(sKey, theCase.countryOfMarriage)
                            Case "ALPE" 'All Petitioners
                                ' ALPE writes the plaintiff join, sPartiesString.
                                MergeUtils.FillCell(sKey, sPartiesString.ToString)
                            Case "ALRE" 'All Respondents
                                ' ALRE writes the defendant join.
                                MergeUtils.FillCell(sKey, sRespondentsString.ToString)
                            Case "ALCL" 'All Clients
                                MergeUtils.FillCell(sKey, sClientString.ToString)
                            Case "ALOP" 'All Opposing Counsels
                                ' ALOP writes the names of non-client parties, not attorneys.
                                MergeUtils.FillCell(sKey, sOpposingCounselString.ToString)
                            Case "ALCH" 'All Children
                                ' ALCH and ANCH cover every included child, including those with
                                ' non-numeric ages.
                                MergeUtils.FillCell(sKey, sAllChildrenString.ToString)
                            Case "ANCH" 'All Children (With Adopted Full Names)
                                MergeUtils.FillCell(sKey, sAllChildrenNameString.ToString)
                            Case "AMCC" 'All Mutual Minor Children
                                ' AMCC and ANCC draw on the common-birth minors only, not on all
                                ' mutual children.
                                MergeUtils.FillCell(sKey, sMinorBMChildrenString.ToString)
                            Case "ANCC" 'All Mutual Minor Children (with Adopted Full Names)
                                MergeUtils.FillCell(sKey, sMinorBMChildrenNameString.ToString)
                            Case "AMNC" 'All Non-Mutual Minor Children
                                ' AMNC and ANNC draw on the non-common-birth minors.
                                MergeUtils.FillCell(sKey, sMinorBFChildrenString.ToString)
                            Case "ANNC" 'All Non-Mutual Minor Children (with Adopted Full Names)
                                MergeUtils.FillCell(sKey, sMinorBFChildrenNameString.ToString)
                            Case "ADCH" 'All Dependent Adult Children
                                ' ADCH and ADAC draw on the adult dependents.
                                MergeUtils.FillCell(sKey, sADChildrenString.ToString)
                            Case "ADAC" 'All Dependent Adult Children (with Adopted Full Names)
                                MergeUtils.FillCell(sKey, sADChildrenNameString.ToString)
                            Case "TOWN" 'Town Name
                                MergeUtils.FillCell(sKey, theCase.custom4)
                        End Select
                    Else
                        ' A non-empty subprefix selects either the married-address group or one of
                        ' the count modes.
                        Select Case fi.subprefix
                            ' "LA" maps field codes to the case's married-address properties.
                            Case "LA" 'Custody Case Advanced Options Address
                                Select Case fi.field_code
                                    Case "ADR1" 'Custody Case Advanced Options Address 1
                                        MergeUtils.FillCell(sKey, theCase.marriedAddress1)
                                    Case "ADR2" 'Custody Case Advanced Options Address 2
                                        MergeUtils.FillCell(sKey, theCase.marriedAddress2)
                                    Case "STAD" 'Custody Case Advanced Options State/Address
                                        ' STAD takes the case's composed MarriedAddressString
                                        ' instead of a single address part.
                                        MergeUtils.FillCell(sKey, theCase.MarriedAddressString)
                                    Case "CITY" 'Custody Case Advanced Options City
                                        MergeUtils.FillCell(sKey, theCase.marriedCity)
                                    Case "STAT" 'Custody Case Advanced Options State
                                        MergeUtils.FillCell(sKey, theCase.marriedState)
                                    Case "STFU" 'Custody Case Advanced Options State Full Name
                                        MergeUtils.FillCell(sKey, theCase.marriedStateFull)
                                    Case "CNTY" 'Custody Case Advanced Options County
                                        MergeUtils.FillCell(sKey, theCase.marriedCounty)
                                    Case "ZIP" 'Custody Case Advanced Options Address Zip Code
                                        MergeUtils.FillCell(sKey, theCase.marriedZip)
                                End Select
                            ' Each count mode writes a list size as text, so an empty list writes
                            ' "0".
                            Case "CH" 'Category "Children" Count Mode
                                Select Case fi.field_code
                                    Case "COUN" 'Children Count
                                        ' Counts every included child, including those without a
                                        ' numeric age.
                                        MergeUtils.FillCell(sKey, CStr(AllChildren.Count))
                                End Select
                            Case "MCH" 'Category "Minor Children"  Count Mode
                                Select Case fi.field_code
                                    Case "COUN" 'Minor Children Count
                                        ' Leaves out children whose age is not numeric.
                                        MergeUtils.FillCell(sKey, CStr(AllChildrenMinor.Count))
                                End Select
                            Case "MCC" 'Category "Minor Children Common"  Count Mode
                                Select Case fi.field_code
                                    Case "COUN" 'Minor Children Common Count
                                        ' Counts common-birth minors.
                                        MergeUtils.FillCell(sKey, CStr(AllBMChildren.Count))
                                End Select
                            Case "MNC" 'Category "Minor Children Non-Common" Count Mode
                                Select Case fi.field_code
                                    Case "COUN" 'Minor Children Non-Common Count
                                        ' Counts non-common-birth minors. Added to the MCC count,
                                        ' it always equals the MCH count.
                                        MergeUtils.FillCell(sKey, CStr(AllBFChildren.Count))
                                End Select
                            Case "YCH" 'Category "Children Under 12" Count Mode
                                Select Case fi.field_code
                                    Case "COUN" 'Children Under 12 Count
                                        ' Under-12 count. Both bands use the same rounded age as
                                        ' the minor test, so this count plus the 12-to-17 count
                                        ' always equals the minor count.
                                        MergeUtils.FillCell(sKey, CStr(AllChildrenUnder12.Count))
                                End Select
                            Case "TCH" 'Category "Children 12 to 17" Count Mode
                                Select Case fi.field_code
                                    Case "COUN" 'Children 12 to 17 Count
                                        ' Count of children aged 12 through 17 after rounding.
                                        MergeUtils.FillCell(sKey, CStr(AllChildrenBetween12_17.Count))
                                End Select
                        End Select
                    End If
            End Select
        Next

        ' Final progress of 100, reached only when the loop was not cancelled.
        myBackgroundWorker.ReportProgress(100)
        ' Stops timing of the key loop.
        sw.Stop()
        ' Reads the elapsed time of the key loop into ts.
        Dim ts As TimeSpan = sw.Elapsed
    End Sub
End Module
