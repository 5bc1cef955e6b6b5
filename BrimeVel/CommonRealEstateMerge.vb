Imports BranoBexDB

''' <summary>
''' Maps case data onto template fields by code. Each party, attorney, money, deed and property code
''' exists twice: once for document form fields and once for named spreadsheet cells. A code added
''' on one side is not seen by the other unless it is added there too.
''' </summary>
Module CommonRealEstateMerge

    ''' <summary>
    ''' Fills the loaded document template for theCase on the background worker. Steps, in order:
    ''' sort the selected parties into lists, load the deed, money and property, merge the repeating
    ''' ranges, then fill each form field by its parsed code. Cancelling sets e.Cancel and returns,
    ''' keeping the fields already filled.
    ''' </summary>
    Friend Sub MergeDocument(ByRef theCase As BranoBexDB.TLCase, ByRef myBackgroundWorker As System.ComponentModel.BackgroundWorker, e As System.ComponentModel.DoWorkEventArgs)
        ' The stopwatch is only created here. It starts after the deed, money and property loads.
        ' If the method leaves through a cancellation branch, Stop is never called and the elapsed
        ' time is never read.
        Dim myStopWatch As New Stopwatch()

        ' Resets the bar before the data load, which reports no progress of its own.
        myBackgroundWorker.ReportProgress(0)

        ' These two lists split the selected parties: each one goes into exactly one of them. Both
        ' keep GetPeople order. CL 1 is the first selected party whose attorney is in the firm,
        ' and OP 1 is the first one whose attorney is not, whatever their roles.
        Dim arrClients As New ArrayList
        ' Non-client parties collected here feed the OP prefix, the NotMyClients range and the
        ' NNMS code, all in the same order.
        Dim arrNotMyClients As New ArrayList

        ' There is one list per recognised role. Each list serves twice: as the data source for
        ' the repeating range of the same plural name, and as the numbered source for the matching
        ' field prefix. Range rows and numbered fields therefore show the same parties in the same
        ' order.
        Dim arrPurchasers As New ArrayList
        Dim arrSellers As New ArrayList
        Dim arrLenders As New ArrayList
        Dim arrLandlords As New ArrayList
        Dim arrTenants As New ArrayList
        Dim arrBorrowers As New ArrayList
        ' In this method the mortgagee list is filled from parties whose reType is "Mortgagee".
        ' The MORE prefix, the Mortgagees range and the MNMS code all read it.
        Dim arrMortgagees As New ArrayList
        Dim arrBrokers As New ArrayList
        Dim arrEscrowAgents As New ArrayList
        ' The empty list created here is replaced by the GetPeople result below, and only that
        ' returned list is iterated.
        Dim allPeople As New ArrayList

        ' Because this starts as a new, empty Deed, every deed and money fill receives a real
        ' object even when the case has no deed. A DEED DLDT field on a case without deeds is
        ' therefore written with the empty Deed's value rather than left alone.
        Dim newDeed As New BranoBexDB.RealEstate.Common.Deed
        ' There are three separate Money slots, one per reType. Mortgage feeds the MORT prefix and
        ' its HOLD subprefix, OtherMortgage feeds OM, and Financing feeds FIN. newMortgage is also
        ' handed to FillDeed.
        Dim newMortgage As New BranoBexDB.RealEstate.Common.Money
        Dim newAdditionalMortgage As New BranoBexDB.RealEstate.Common.Money
        Dim newFinance As New BranoBexDB.RealEstate.Common.Money

        ' This is replaced by the GetProperty result further down, so this initial object is only
        ' held until then.
        Dim newProperty As New BranoBexDB.RealEstate.Common.PropertyInfo


        ' These hold comma-joined name texts for the CNMS and NNMS codes. They are built from the
        ' two split lists after every party has been sorted.
        Dim clientNameList As New Text.StringBuilder
        Dim notMyClientNameList As New Text.StringBuilder

        ' There is one text per role for the PNMS through ENMS codes. Each is built once before
        ' any field is touched, so its content cannot change during the field loop.
        Dim purchaserNameList As New Text.StringBuilder
        Dim sellerNameList As New Text.StringBuilder
        Dim lenderNameList As New Text.StringBuilder
        Dim landlordNameList As New Text.StringBuilder
        Dim tenantNameList As New Text.StringBuilder
        Dim borrowerNameList As New Text.StringBuilder
        Dim mortgageeNameList As New Text.StringBuilder
        Dim brokerNameList As New Text.StringBuilder
        Dim escrowNameList As New Text.StringBuilder


        ' The order GetPeople returns fixes party numbering. The first matching purchaser becomes
        ' purchaser 1, the next purchaser 2, and the name lists below follow the same order.
        allPeople = BranoBexDB.RealEstate.Common.Person.GetPeople(theCase.index)
        ' One pass both sorts each party by role and splits it by firm attorney. A party's
        ' position in every list it joins therefore follows its position in allPeople.
        For Each thisPerson As RealEstate.Common.Person In allPeople
            ' Only parties with reSelected set take part in a document merge. Party numbers such
            ' as the second purchaser count selected parties only. The spreadsheet merge skips
            ' this check and numbers every party of the case.
            If thisPerson.reSelected = True Then
                ' Role names must match exactly, including case. A person with any other reType
                ' joins no role list but is still counted as client or non-client below.
                Select Case thisPerson.reType
                    ' A Person returned twice by GetPeople is added twice, because nothing here
                    ' checks for duplicates. Each role list holds exactly what GetPeople yields
                    ' for that role.
                    Case "Purchaser"
                        arrPurchasers.Add(thisPerson)
                    Case "Seller"
                        arrSellers.Add(thisPerson)
                    Case "Lender"
                        arrLenders.Add(thisPerson)
                    Case "Landlord"
                        arrLandlords.Add(thisPerson)
                    Case "Tenant"
                        arrTenants.Add(thisPerson)
                    Case "Borrower"
                        arrBorrowers.Add(thisPerson)
                    ' A party stored as "Current Mortgagee" joins no role list here, so MORE
                    ' numbering and MNMS skip it in documents. It is still counted in arrClients
                    ' or arrNotMyClients.
                    Case "Mortgagee"
                        arrMortgagees.Add(thisPerson)
                    Case "Broker"
                        arrBrokers.Add(thisPerson)
                    ' The role text contains a space, while the range name EscrowAgents and the
                    ' prefix ESA do not. Only reType has to match this text.
                    Case "Escrow Agent"
                        arrEscrowAgents.Add(thisPerson)
                End Select

                ' Every selected party lands in exactly one of arrClients and arrNotMyClients,
                ' depending on whether that party's attorney belongs to this firm. A party can
                ' therefore appear in a role list and in one of these two lists at the same time.
                If Attorney.IsAttorneyInMyFirm(BranoBexDB.RealEstate.Common.Attorney.GetAttorney(thisPerson.aReference).bboNum) = True Then
                    ' Parties whose attorney passes the firm check go here. The CL prefix, the
                    ' Clients range and CNMS all read this list.
                    arrClients.Add(thisPerson)
                Else
                    ' Every party the firm check rejects lands here. The OP prefix, the
                    ' NotMyClients range and NNMS read this list.
                    arrNotMyClients.Add(thisPerson)
                End If
            End If
        Next

        ' Each name list joins fml values with ", " in list order, so three purchasers give
        ' "first, second, third". A role with no party leaves its list empty, and the matching
        ' CASE code fills an empty string.
        For Each itm As RealEstate.Common.Person In arrClients
            ' The separator is added only when the builder already holds text. If the first
            ' party's fml is empty, Length stays 0 and the next name gets no leading separator. An
            ' empty fml later in the list gives "A, , B".
            If clientNameList.Length > 0 Then clientNameList.Append(", ")
            clientNameList.Append(itm.fml)
        Next
        For Each itm As RealEstate.Common.Person In arrNotMyClients
            If notMyClientNameList.Length > 0 Then notMyClientNameList.Append(", ")
            notMyClientNameList.Append(itm.fml)
        Next

        ' Role name texts read the role lists, which the reSelected filter has already trimmed. An
        ' unselected purchaser is therefore missing from PNMS as well as from PUR numbering.
        For Each itm As RealEstate.Common.Person In arrPurchasers
            If purchaserNameList.Length > 0 Then purchaserNameList.Append(", ")
            purchaserNameList.Append(itm.fml)
        Next
        For Each itm As RealEstate.Common.Person In arrSellers
            If sellerNameList.Length > 0 Then sellerNameList.Append(", ")
            sellerNameList.Append(itm.fml)
        Next
        For Each itm As RealEstate.Common.Person In arrLenders
            If lenderNameList.Length > 0 Then lenderNameList.Append(", ")
            lenderNameList.Append(itm.fml)
        Next
        For Each itm As RealEstate.Common.Person In arrLandlords
            If landlordNameList.Length > 0 Then landlordNameList.Append(", ")
            landlordNameList.Append(itm.fml)
        Next
        For Each itm As RealEstate.Common.Person In arrTenants
            If tenantNameList.Length > 0 Then tenantNameList.Append(", ")
            tenantNameList.Append(itm.fml)
        Next
        For Each itm As RealEstate.Common.Person In arrBorrowers
            If borrowerNameList.Length > 0 Then borrowerNameList.Append(", ")
            borrowerNameList.Append(itm.fml)
        Next
        ' The MNMS text built here follows the "Mortgagee" role list filled above.
        For Each itm As RealEstate.Common.Person In arrMortgagees
            If mortgageeNameList.Length > 0 Then mortgageeNameList.Append(", ")
            mortgageeNameList.Append(itm.fml)
        Next
        For Each itm As RealEstate.Common.Person In arrBrokers
            If brokerNameList.Length > 0 Then brokerNameList.Append(", ")
            brokerNameList.Append(itm.fml)
        Next
        ' Escrow agents are joined for ENMS in the same order that ESA numbers them.
        For Each itm As RealEstate.Common.Person In arrEscrowAgents
            If escrowNameList.Length > 0 Then escrowNameList.Append(", ")
            escrowNameList.Append(itm.fml)
        Next

        ' Only the last deed returned is kept. With no deed, newDeed stays the empty Deed created
        ' above, so the deed and money fills receive an object rather than Nothing.
        For Each itm As BranoBexDB.RealEstate.Common.Deed In BranoBexDB.RealEstate.Common.Deed.GetDeeds(theCase.index)
            ' Each assignment replaces the reference, so earlier deeds are dropped rather than
            ' combined. With deeds A then B from GetDeeds, every deed code reads B.
            newDeed = itm
        Next

        ' For each type, the last matching record wins. Records of any other reType are ignored. A
        ' type with no record keeps the empty Money created above, so its fields are filled from
        ' that object.
        For Each itm As BranoBexDB.RealEstate.Common.Money In BranoBexDB.RealEstate.Common.Money.GetAllMoney(theCase.index)
            ' The comparison is on the exact reType text. For example, records Mortgage,
            ' Financing, Mortgage give newMortgage the third record and newFinance the second,
            ' while newAdditionalMortgage keeps its empty default.
            If itm.reType = "Mortgage" Then
                newMortgage = itm
            ElseIf itm.reType = "OtherMortgage" Then
                newAdditionalMortgage = itm
            ElseIf itm.reType = "Financing" Then
                newFinance = itm
            End If
        Next

        ' The property comes from the case's pReference, while people, deeds and money are all
        ' fetched by theCase.index.
        newProperty = RealEstate.Common.PropertyInfo.GetProperty(theCase.pReference)

        ' Timing starts after the case data is loaded, so it covers only the range merges and the
        ' field fill.
        myStopWatch.Start()
        ' Repeating ranges are merged before single fields are filled, and each only when the
        ' template has a range of that name. A template without a Sellers range therefore skips
        ' that call. Each range receives the same list that the matching field prefix numbers
        ' into.
        If MergeRangeExists("Clients") Then
            ' GemBox repeats the named range once per item of the list and fills the merge fields
            ' inside it from that item's properties. These ranges therefore receive whole Person
            ' objects, not the joined name texts.
            docObject.MailMerge.Execute(arrClients, "Clients")
        End If
        If MergeRangeExists("NotMyClients") Then
            docObject.MailMerge.Execute(arrNotMyClients, "NotMyClients")
        End If

        If MergeRangeExists("Purchasers") Then
            ' The Purchasers range rows follow arrPurchasers order, which is the same order PUR 1,
            ' PUR 2 and so on use in the field loop below.
            docObject.MailMerge.Execute(arrPurchasers, "Purchasers")
        End If
        If MergeRangeExists("Sellers") Then
            docObject.MailMerge.Execute(arrSellers, "Sellers")
        End If
        If MergeRangeExists("Lenders") Then
            docObject.MailMerge.Execute(arrLenders, "Lenders")
        End If
        If MergeRangeExists("Landlords") Then
            docObject.MailMerge.Execute(arrLandlords, "Landlords")
        End If
        If MergeRangeExists("Tenants") Then
            docObject.MailMerge.Execute(arrTenants, "Tenants")
        End If
        If MergeRangeExists("Borrowers") Then
            docObject.MailMerge.Execute(arrBorrowers, "Borrowers")
        End If
        If MergeRangeExists("Mortgagees") Then
            ' The Mortgagees range receives the "Mortgagee" role list, so "Current Mortgagee"
            ' parties never appear as rows here.
            docObject.MailMerge.Execute(arrMortgagees, "Mortgagees")
        End If
        If MergeRangeExists("Brokers") Then
            docObject.MailMerge.Execute(arrBrokers, "Brokers")
        End If
        If MergeRangeExists("EscrowAgents") Then
            docObject.MailMerge.Execute(arrEscrowAgents, "EscrowAgents")
        End If
        ' Cancellation is first checked after all range merges have run, so a request made during
        ' them takes effect only here. Returning with e.Cancel set leaves whatever has been merged
        ' so far in the document.
        If myBackgroundWorker.CancellationPending = True Then
            ' Setting e.Cancel marks the BackgroundWorker run as cancelled, so the
            ' RunWorkerCompleted handler sees Cancelled set instead of a normal finish.
            e.Cancel = True
            ' Leaving here skips the status message, the field loop, the final ReportProgress(100)
            ' and the stopwatch Stop.
            Exit Sub
        End If

        ' Resets the bar to 0 and sends the status text that shows while fields are filled.
        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")

        ' The count starts at 0 and is raised before each progress report. The first field already
        ' reports a share above zero, and the last reports exactly 100.
        Dim fieldCount As Integer
        ' One pass per form field. A field whose parsed prefix matches no Case below is left
        ' untouched.
        For Each mf In documentFields.Values
            ' Checked once per field. Cancelling partway leaves the earlier fields filled and the
            ' later ones as the template has them.
            If myBackgroundWorker.CancellationPending = True Then
                ' The result is the same as the cancellation after the range merges:
                ' DoWorkEventArgs.Cancel is the only signal the caller gets.
                e.Cancel = True
                Exit Sub
            Else
                ' Every field is counted, including those whose prefix matches no Case, so the
                ' percentage tracks fields visited, not fields written.
                fieldCount = fieldCount + 1
                ' Progress is the share of fields done. With 8 fields, the third gives 3 / 8 * 100
                ' = 37.5, which becomes 38 when passed as the integer percent. An empty field set
                ' never enters the loop, so the count cannot be zero here.
                Dim x = fieldCount / documentFields.Count * 100
                ' x is a Double because / on two Integers yields a Double in Visual Basic. The
                ' implicit conversion to Integer rounds half to even, so 5 of 8 fields, 62.5,
                ' reports 62. ReportProgress throws InvalidOperationException unless the worker
                ' has WorkerReportsProgress set.
                myBackgroundWorker.ReportProgress(x)
                ' The parts parsed from the field name drive everything below. For example, prefix
                ' PUR, number 2, subprefix AT and code NAME fill the name of the second
                ' purchaser's attorney. With no subprefix, the same prefix and number fill the
                ' purchaser's own NAME.
                Dim fi As FieldInfo = GetFieldInfo(mf.FormData.Name)

                ' The prefix decides which list or record the field reads. Prefixes are compared
                ' as whole strings, so MORE and MORT are different cases. A prefix not listed
                ' falls through with no write.
                Select Case fi.prefix
                    Case "CL"
                        ' prefix_number is 1-based, so a CL field numbered 1 reads arrClients(0).
                        ' A number above the list count leaves the field as the template has it,
                        ' so templates can carry more party slots than a case fills. The ten
                        ' blocks after this one repeat the same logic for the other lists. A
                        ' change here has to be made in all eleven blocks and again in
                        ' MergeSpreadsheet.
                        If (fi.prefix_number <= arrClients.Count) Then
                            ' An empty subprefix means the code describes the party itself. Any
                            ' non-empty subprefix goes to the inner Select below.
                            If fi.subprefix.Length = 0 Then
                                ' prefix_number - 1 turns the 1-based template number into the
                                ' ArrayList index, so CL 3 reads arrClients(2).
                                FillParty(mf, fi.field_code, arrClients(fi.prefix_number - 1))
                            Else
                                ' AT is the only subprefix recognised for parties; any other
                                ' subprefix leaves the field unchanged.
                                Select Case fi.subprefix
                                    Case "AT"
                                        ' The party is read again at the same index so that its
                                        ' aReference can fetch the attorney record for this one
                                        ' field.
                                        Dim thisParty As BranoBexDB.RealEstate.Common.Person = arrClients(fi.prefix_number - 1)
                                        ' A new attorney lookup is made for every AT field. A
                                        ' template with ten CL 1 AT fields runs this lookup ten
                                        ' times.
                                        Dim thisAttorney As BranoBexDB.RealEstate.Common.Attorney = BranoBexDB.RealEstate.Common.Attorney.GetAttorney(thisParty.aReference)
                                        ' For an attorney of this firm, the name, BBO number and
                                        ' email come from the firm's attorney record. The address,
                                        ' phone and fax come from the firm record and replace the
                                        ' values stored with the party. firmName and id are not
                                        ' changed by this block.
                                        If BranoBexDB.Attorney.IsAttorneyInMyFirm(thisAttorney.bboNum) = True Then
                                            ' The firm's own attorney record is fetched by the
                                            ' bboNum of the party's attorney, and the firm record
                                            ' is fetched with it. Both are read again for each AT
                                            ' field that passes the firm check.
                                            Dim thisfirmAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(thisAttorney.bboNum)
                                            Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
                                            ' Only name, BBO number and email come from the firm
                                            ' attorney record. Every assignment after them takes
                                            ' the firm record's office details.
                                            thisAttorney.fullName = thisfirmAttorney.fullName
                                            thisAttorney.bboNum = thisfirmAttorney.bboNum
                                            thisAttorney.email = thisfirmAttorney.email
                                            ' Address, phone and fax all come from the single firm
                                            ' record, so every firm attorney shows the same office
                                            ' on a template.
                                            thisAttorney.address1 = thisFirm.address1
                                            thisAttorney.address2 = thisFirm.address2
                                            thisAttorney.city = thisFirm.city
                                            thisAttorney.state = thisFirm.state
                                            thisAttorney.stateFull = thisFirm.stateFull
                                            thisAttorney.zip = thisFirm.zip
                                            thisAttorney.phone = thisFirm.phone
                                            thisAttorney.fax = thisFirm.fax
                                        End If
                                        ' An attorney whose id is unset (Nothing, or the default
                                        ' of its type) writes nothing, so AT fields for a party
                                        ' without an attorney keep their template text.
                                        If thisAttorney.id <> Nothing Then
                                            ' FillAttorney writes one code. With the override
                                            ' above in place, ADR1 for a firm attorney gives the
                                            ' firm's address1.
                                            FillAttorney(mf, fi.field_code, thisAttorney)
                                        End If
                                End Select
                            End If
                        End If
                    ' Document templates address non-client parties with prefix OP. Spreadsheet
                    ' templates use NMC for the same list.
                    Case "OP"
                        ' prefix_number is compared with the non-client count. OP 2 with one
                        ' selected non-client fails this test, and the field stays as the template
                        ' has it.
                        If fi.prefix_number <= arrNotMyClients.Count Then
                            If fi.subprefix.Length = 0 Then
                                ' OP 1 reads arrNotMyClients(0), the first selected party whose
                                ' attorney failed the firm check.
                                FillParty(mf, fi.field_code, arrNotMyClients(fi.prefix_number - 1))
                            Else
                                Select Case fi.subprefix
                                    Case "AT"
                                        Dim thisParty As BranoBexDB.RealEstate.Common.Person = arrNotMyClients(fi.prefix_number - 1)
                                        Dim thisAttorney As BranoBexDB.RealEstate.Common.Attorney = BranoBexDB.RealEstate.Common.Attorney.GetAttorney(thisParty.aReference)
                                        ' Same firm-attorney override as in the CL block. The
                                        ' non-client list can still hold a party whose attorney
                                        ' lookup reports a firm attorney when this is called.
                                        If BranoBexDB.Attorney.IsAttorneyInMyFirm(thisAttorney.bboNum) = True Then
                                            Dim thisfirmAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(thisAttorney.bboNum)
                                            Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
                                            thisAttorney.fullName = thisfirmAttorney.fullName
                                            thisAttorney.bboNum = thisfirmAttorney.bboNum
                                            thisAttorney.email = thisfirmAttorney.email
                                            thisAttorney.address1 = thisFirm.address1
                                            thisAttorney.address2 = thisFirm.address2
                                            thisAttorney.city = thisFirm.city
                                            thisAttorney.state = thisFirm.state
                                            thisAttorney.stateFull = thisFirm.stateFull
                                            thisAttorney.zip = thisFirm.zip
                                            thisAttorney.phone = thisFirm.phone
                                            thisAttorney.fax = thisFirm.fax
                                        End If
                                        If thisAttorney.id <> Nothing Then
                                            ' As in the CL block, an attorney with an unset id
                                            ' leaves OP AT fields untouched.
                                            FillAttorney(mf, fi.field_code, thisAttorney)
                                        End If
                                End Select
                            End If
                        End If
                    ' Purchasers follow the CL rules: 1-based numbering, a count check, and AT for
                    ' the purchaser's attorney.
                    Case "PUR"
                        ' For example, with two selected purchasers PUR 1 and PUR 2 pass this test
                        ' and PUR 3 does not.
                        If fi.prefix_number <= arrPurchasers.Count Then
                            If fi.subprefix.Length = 0 Then
                                ' A PUR 2 NAME field reaches FillParty with arrPurchasers(1) and
                                ' code NAME, which writes that purchaser's fml.
                                FillParty(mf, fi.field_code, arrPurchasers(fi.prefix_number - 1))
                            Else
                                Select Case fi.subprefix
                                    Case "AT"
                                        ' The purchaser is read at the same index the count check
                                        ' above allowed.
                                        Dim thisParty As BranoBexDB.RealEstate.Common.Person = arrPurchasers(fi.prefix_number - 1)
                                        Dim thisAttorney As BranoBexDB.RealEstate.Common.Attorney = BranoBexDB.RealEstate.Common.Attorney.GetAttorney(thisParty.aReference)
                                        If BranoBexDB.Attorney.IsAttorneyInMyFirm(thisAttorney.bboNum) = True Then
                                            Dim thisfirmAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(thisAttorney.bboNum)
                                            Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
                                            thisAttorney.fullName = thisfirmAttorney.fullName
                                            thisAttorney.bboNum = thisfirmAttorney.bboNum
                                            thisAttorney.email = thisfirmAttorney.email
                                            thisAttorney.address1 = thisFirm.address1
                                            thisAttorney.address2 = thisFirm.address2
                                            thisAttorney.city = thisFirm.city
                                            thisAttorney.state = thisFirm.state
                                            thisAttorney.stateFull = thisFirm.stateFull
                                            thisAttorney.zip = thisFirm.zip
                                            thisAttorney.phone = thisFirm.phone
                                            thisAttorney.fax = thisFirm.fax
                                        End If
                                        If thisAttorney.id <> Nothing Then
                                            ' For PUR 1 AT EML with a firm attorney, the email
                                            ' written is the firm attorney record's email, set by
                                            ' the override just above.
                                            FillAttorney(mf, fi.field_code, thisAttorney)
                                        End If
                                End Select
                            End If
                        End If
                    ' Sellers follow the CL rules, numbered in GetPeople order.
                    Case "SEL"
                        ' Seller numbering counts only selected sellers. If the first of two
                        ' sellers is unselected, the second becomes SEL 1.
                        If fi.prefix_number <= arrSellers.Count Then
                            If fi.subprefix.Length = 0 Then
                                ' A SEL 1 CSZ field writes the first selected seller's
                                ' CityStateZip text.
                                FillParty(mf, fi.field_code, arrSellers(fi.prefix_number - 1))
                            Else
                                Select Case fi.subprefix
                                    Case "AT"
                                        Dim thisParty As BranoBexDB.RealEstate.Common.Person = arrSellers(fi.prefix_number - 1)
                                        Dim thisAttorney As BranoBexDB.RealEstate.Common.Attorney = BranoBexDB.RealEstate.Common.Attorney.GetAttorney(thisParty.aReference)
                                        If BranoBexDB.Attorney.IsAttorneyInMyFirm(thisAttorney.bboNum) = True Then
                                            Dim thisfirmAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(thisAttorney.bboNum)
                                            Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
                                            thisAttorney.fullName = thisfirmAttorney.fullName
                                            thisAttorney.bboNum = thisfirmAttorney.bboNum
                                            thisAttorney.email = thisfirmAttorney.email
                                            thisAttorney.address1 = thisFirm.address1
                                            thisAttorney.address2 = thisFirm.address2
                                            thisAttorney.city = thisFirm.city
                                            thisAttorney.state = thisFirm.state
                                            thisAttorney.stateFull = thisFirm.stateFull
                                            thisAttorney.zip = thisFirm.zip
                                            thisAttorney.phone = thisFirm.phone
                                            thisAttorney.fax = thisFirm.fax
                                        End If
                                        If thisAttorney.id <> Nothing Then
                                            FillAttorney(mf, fi.field_code, thisAttorney)
                                        End If
                                End Select
                            End If
                        End If
                    ' Lenders follow the CL rules.
                    Case "LEN"
                        ' With no selected lender the count is 0, so every LEN field, whatever its
                        ' number, keeps its template text.
                        If fi.prefix_number <= arrLenders.Count Then
                            If fi.subprefix.Length = 0 Then
                                ' A LEN 1 SSN field writes arrLenders(0).ssn.
                                FillParty(mf, fi.field_code, arrLenders(fi.prefix_number - 1))
                            Else
                                Select Case fi.subprefix
                                    Case "AT"
                                        Dim thisParty As BranoBexDB.RealEstate.Common.Person = arrLenders(fi.prefix_number - 1)
                                        Dim thisAttorney As BranoBexDB.RealEstate.Common.Attorney = BranoBexDB.RealEstate.Common.Attorney.GetAttorney(thisParty.aReference)
                                        If BranoBexDB.Attorney.IsAttorneyInMyFirm(thisAttorney.bboNum) = True Then
                                            Dim thisfirmAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(thisAttorney.bboNum)
                                            Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
                                            thisAttorney.fullName = thisfirmAttorney.fullName
                                            thisAttorney.bboNum = thisfirmAttorney.bboNum
                                            thisAttorney.email = thisfirmAttorney.email
                                            thisAttorney.address1 = thisFirm.address1
                                            thisAttorney.address2 = thisFirm.address2
                                            thisAttorney.city = thisFirm.city
                                            thisAttorney.state = thisFirm.state
                                            thisAttorney.stateFull = thisFirm.stateFull
                                            thisAttorney.zip = thisFirm.zip
                                            thisAttorney.phone = thisFirm.phone
                                            thisAttorney.fax = thisFirm.fax
                                        End If
                                        If thisAttorney.id <> Nothing Then
                                            FillAttorney(mf, fi.field_code, thisAttorney)
                                        End If
                                End Select
                            End If
                        End If
                    ' Landlords follow the CL rules.
                    Case "LAN"
                        ' Landlord slots above the landlord count are skipped without error, so
                        ' one template serves cases with one or several landlords.
                        If fi.prefix_number <= arrLandlords.Count Then
                            If fi.subprefix.Length = 0 Then
                                FillParty(mf, fi.field_code, arrLandlords(fi.prefix_number - 1))
                            Else
                                Select Case fi.subprefix
                                    Case "AT"
                                        Dim thisParty As BranoBexDB.RealEstate.Common.Person = arrLandlords(fi.prefix_number - 1)
                                        Dim thisAttorney As BranoBexDB.RealEstate.Common.Attorney = BranoBexDB.RealEstate.Common.Attorney.GetAttorney(thisParty.aReference)
                                        If BranoBexDB.Attorney.IsAttorneyInMyFirm(thisAttorney.bboNum) = True Then
                                            Dim thisfirmAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(thisAttorney.bboNum)
                                            Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
                                            thisAttorney.fullName = thisfirmAttorney.fullName
                                            thisAttorney.bboNum = thisfirmAttorney.bboNum
                                            thisAttorney.email = thisfirmAttorney.email
                                            thisAttorney.address1 = thisFirm.address1
                                            thisAttorney.address2 = thisFirm.address2
                                            thisAttorney.city = thisFirm.city
                                            thisAttorney.state = thisFirm.state
                                            thisAttorney.stateFull = thisFirm.stateFull
                                            thisAttorney.zip = thisFirm.zip
                                            thisAttorney.phone = thisFirm.phone
                                            thisAttorney.fax = thisFirm.fax
                                        End If
                                        If thisAttorney.id <> Nothing Then
                                            ' A LAN AT field for a landlord without an attorney id
                                            ' keeps its template text, like every other role.
                                            FillAttorney(mf, fi.field_code, thisAttorney)
                                        End If
                                End Select
                            End If
                        End If
                    ' Tenants follow the CL rules.
                    Case "TEN"
                        ' TEN numbers follow the order in which tenants appear in GetPeople's
                        ' result.
                        If fi.prefix_number <= arrTenants.Count Then
                            If fi.subprefix.Length = 0 Then
                                FillParty(mf, fi.field_code, arrTenants(fi.prefix_number - 1))
                            Else
                                Select Case fi.subprefix
                                    Case "AT"
                                        Dim thisParty As BranoBexDB.RealEstate.Common.Person = arrTenants(fi.prefix_number - 1)
                                        Dim thisAttorney As BranoBexDB.RealEstate.Common.Attorney = BranoBexDB.RealEstate.Common.Attorney.GetAttorney(thisParty.aReference)
                                        If BranoBexDB.Attorney.IsAttorneyInMyFirm(thisAttorney.bboNum) = True Then
                                            Dim thisfirmAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(thisAttorney.bboNum)
                                            Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
                                            thisAttorney.fullName = thisfirmAttorney.fullName
                                            thisAttorney.bboNum = thisfirmAttorney.bboNum
                                            thisAttorney.email = thisfirmAttorney.email
                                            thisAttorney.address1 = thisFirm.address1
                                            thisAttorney.address2 = thisFirm.address2
                                            thisAttorney.city = thisFirm.city
                                            thisAttorney.state = thisFirm.state
                                            thisAttorney.stateFull = thisFirm.stateFull
                                            thisAttorney.zip = thisFirm.zip
                                            thisAttorney.phone = thisFirm.phone
                                            thisAttorney.fax = thisFirm.fax
                                        End If
                                        If thisAttorney.id <> Nothing Then
                                            FillAttorney(mf, fi.field_code, thisAttorney)
                                        End If
                                End Select
                            End If
                        End If
                    ' Borrowers follow the CL rules.
                    Case "BOR"
                        ' BOR uses the Borrower role list. A borrower whose attorney is in the
                        ' firm can also be reached as a CL number, so the same person can fill
                        ' both BOR and CL fields.
                        If fi.prefix_number <= arrBorrowers.Count Then
                            If fi.subprefix.Length = 0 Then
                                FillParty(mf, fi.field_code, arrBorrowers(fi.prefix_number - 1))
                            Else
                                Select Case fi.subprefix
                                    Case "AT"
                                        Dim thisParty As BranoBexDB.RealEstate.Common.Person = arrBorrowers(fi.prefix_number - 1)
                                        Dim thisAttorney As BranoBexDB.RealEstate.Common.Attorney = BranoBexDB.RealEstate.Common.Attorney.GetAttorney(thisParty.aReference)
                                        If BranoBexDB.Attorney.IsAttorneyInMyFirm(thisAttorney.bboNum) = True Then
                                            Dim thisfirmAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(thisAttorney.bboNum)
                                            Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
                                            thisAttorney.fullName = thisfirmAttorney.fullName
                                            thisAttorney.bboNum = thisfirmAttorney.bboNum
                                            thisAttorney.email = thisfirmAttorney.email
                                            thisAttorney.address1 = thisFirm.address1
                                            thisAttorney.address2 = thisFirm.address2
                                            thisAttorney.city = thisFirm.city
                                            thisAttorney.state = thisFirm.state
                                            thisAttorney.stateFull = thisFirm.stateFull
                                            thisAttorney.zip = thisFirm.zip
                                            thisAttorney.phone = thisFirm.phone
                                            thisAttorney.fax = thisFirm.fax
                                        End If
                                        If thisAttorney.id <> Nothing Then
                                            FillAttorney(mf, fi.field_code, thisAttorney)
                                        End If
                                End Select
                            End If
                        End If
                    ' MORE numbers the parties filed as mortgagees. It is separate from MORT,
                    ' which reads the Mortgage money record.
                    Case "MORE"
                        ' With no selected "Mortgagee" party, MORE 1 fails this test, and a
                        ' "Current Mortgagee" party never reaches this list in documents.
                        If fi.prefix_number <= arrMortgagees.Count Then
                            If fi.subprefix.Length = 0 Then
                                FillParty(mf, fi.field_code, arrMortgagees(fi.prefix_number - 1))
                            Else
                                Select Case fi.subprefix
                                    Case "AT"
                                        Dim thisParty As BranoBexDB.RealEstate.Common.Person = arrMortgagees(fi.prefix_number - 1)
                                        Dim thisAttorney As BranoBexDB.RealEstate.Common.Attorney = BranoBexDB.RealEstate.Common.Attorney.GetAttorney(thisParty.aReference)
                                        If BranoBexDB.Attorney.IsAttorneyInMyFirm(thisAttorney.bboNum) = True Then
                                            Dim thisfirmAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(thisAttorney.bboNum)
                                            Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
                                            thisAttorney.fullName = thisfirmAttorney.fullName
                                            thisAttorney.bboNum = thisfirmAttorney.bboNum
                                            thisAttorney.email = thisfirmAttorney.email
                                            thisAttorney.address1 = thisFirm.address1
                                            thisAttorney.address2 = thisFirm.address2
                                            thisAttorney.city = thisFirm.city
                                            thisAttorney.state = thisFirm.state
                                            thisAttorney.stateFull = thisFirm.stateFull
                                            thisAttorney.zip = thisFirm.zip
                                            thisAttorney.phone = thisFirm.phone
                                            thisAttorney.fax = thisFirm.fax
                                        End If
                                        If thisAttorney.id <> Nothing Then
                                            FillAttorney(mf, fi.field_code, thisAttorney)
                                        End If
                                End Select
                            End If
                        End If
                    ' Brokers follow the CL rules.
                    Case "BRO"
                        ' BRO numbering counts selected Broker parties only.
                        If fi.prefix_number <= arrBrokers.Count Then
                            If fi.subprefix.Length = 0 Then
                                FillParty(mf, fi.field_code, arrBrokers(fi.prefix_number - 1))
                            Else
                                Select Case fi.subprefix
                                    Case "AT"
                                        Dim thisParty As BranoBexDB.RealEstate.Common.Person = arrBrokers(fi.prefix_number - 1)
                                        Dim thisAttorney As BranoBexDB.RealEstate.Common.Attorney = BranoBexDB.RealEstate.Common.Attorney.GetAttorney(thisParty.aReference)
                                        If BranoBexDB.Attorney.IsAttorneyInMyFirm(thisAttorney.bboNum) = True Then
                                            Dim thisfirmAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(thisAttorney.bboNum)
                                            Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
                                            thisAttorney.fullName = thisfirmAttorney.fullName
                                            thisAttorney.bboNum = thisfirmAttorney.bboNum
                                            thisAttorney.email = thisfirmAttorney.email
                                            thisAttorney.address1 = thisFirm.address1
                                            thisAttorney.address2 = thisFirm.address2
                                            thisAttorney.city = thisFirm.city
                                            thisAttorney.state = thisFirm.state
                                            thisAttorney.stateFull = thisFirm.stateFull
                                            thisAttorney.zip = thisFirm.zip
                                            thisAttorney.phone = thisFirm.phone
                                            thisAttorney.fax = thisFirm.fax
                                        End If
                                        If thisAttorney.id <> Nothing Then
                                            FillAttorney(mf, fi.field_code, thisAttorney)
                                        End If
                                End Select
                            End If
                        End If
                    ' ESA numbers the parties whose reType is "Escrow Agent".
                    Case "ESA"
                        ' An ESA 1 AT NAME field writes the first selected escrow agent's attorney
                        ' name, after the same firm override and id check as the other roles.
                        If fi.prefix_number <= arrEscrowAgents.Count Then
                            If fi.subprefix.Length = 0 Then
                                FillParty(mf, fi.field_code, arrEscrowAgents(fi.prefix_number - 1))
                            Else
                                Select Case fi.subprefix
                                    Case "AT"
                                        Dim thisParty As BranoBexDB.RealEstate.Common.Person = arrEscrowAgents(fi.prefix_number - 1)
                                        Dim thisAttorney As BranoBexDB.RealEstate.Common.Attorney = BranoBexDB.RealEstate.Common.Attorney.GetAttorney(thisParty.aReference)
                                        If BranoBexDB.Attorney.IsAttorneyInMyFirm(thisAttorney.bboNum) = True Then
                                            Dim thisfirmAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(thisAttorney.bboNum)
                                            Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
                                            thisAttorney.fullName = thisfirmAttorney.fullName
                                            thisAttorney.bboNum = thisfirmAttorney.bboNum
                                            thisAttorney.email = thisfirmAttorney.email
                                            thisAttorney.address1 = thisFirm.address1
                                            thisAttorney.address2 = thisFirm.address2
                                            thisAttorney.city = thisFirm.city
                                            thisAttorney.state = thisFirm.state
                                            thisAttorney.stateFull = thisFirm.stateFull
                                            thisAttorney.zip = thisFirm.zip
                                            thisAttorney.phone = thisFirm.phone
                                            thisAttorney.fax = thisFirm.fax
                                        End If
                                        If thisAttorney.id <> Nothing Then
                                            FillAttorney(mf, fi.field_code, thisAttorney)
                                        End If
                                End Select
                            End If
                        End If
                    ' OM and FIN take no subprefix. Their deed codes, such as PPRI and DEPO, read
                    ' the same newDeed as MORT, so every money prefix shows the same purchase
                    ' price and deposits.
                    Case "OM" : FillMoney(mf, fi.field_code, newAdditionalMortgage, newDeed)
                    ' Neither the subprefix nor prefix_number is examined for OM and FIN. OM 2
                    ' AMOU, or an OM field with any subprefix, is filled the same as OM 1 AMOU,
                    ' from the single OtherMortgage or Financing record kept above.
                    Case "FIN" : FillMoney(mf, fi.field_code, newFinance, newDeed)
                    ' MORT alone fills loan, deed money and holder codes. MORT with subprefix HOLD
                    ' fills only the holder's name and address. Any other subprefix writes
                    ' nothing.
                    Case "MORT"
                        ' Without a subprefix, MORT goes to FillMoney: MORT AMOU writes
                        ' newMortgage.loan_amount and MORT PPRI writes the deed's purchase price.
                        If fi.subprefix.Length = 0 Then
                            FillMoney(mf, fi.field_code, newMortgage, newDeed)
                        Else
                            Select Case fi.subprefix
                                ' HOLD limits the codes to holder name and address. MORT HOLD AMOU
                                ' matches no code in FillMortgageHolder and writes nothing.
                                Case "HOLD" : FillMortgageHolder(mf, fi.field_code, newMortgage)
                            End Select
                        End If
                    ' DEED and TITL share the same fill methods, so a template may use either
                    ' prefix for deed and title data. The PARC subprefix switches to the
                    ' property's name and address codes.
                    Case "DEED"
                        ' DEED with no subprefix reads deed and property data, and no number is
                        ' used to choose the record.
                        If fi.subprefix.Length = 0 Then
                            FillDeed(mf, fi.field_code, newDeed, newMortgage, newProperty)
                        Else
                            Select Case fi.subprefix
                                ' A DEED PARC CITY field writes newProperty.city through
                                ' FillPropertyInfo. A DEED CITY field with no subprefix matches no
                                ' FillDeed code and writes nothing.
                                Case "PARC" : FillPropertyInfo(mf, fi.field_code, newProperty)
                            End Select
                        End If
                    ' TITL is handled exactly like DEED, so TITL BOOK and DEED BOOK give the same
                    ' text.
                    Case "TITL"
                        If fi.subprefix.Length = 0 Then
                            FillDeed(mf, fi.field_code, newDeed, newMortgage, newProperty)

                        Else
                            Select Case fi.subprefix
                                Case "PARC" : FillPropertyInfo(mf, fi.field_code, newProperty)
                            End Select
                        End If
                    Case "CASE"
                        ' Only CASE fields without a subprefix reach the case-wide codes. A CASE
                        ' field with any subprefix other than CUDT writes nothing.
                        If fi.subprefix.Length = 0 Then
                            ' These codes are case-wide and take no party number. A code not
                            ' listed leaves the field unchanged.
                            Select Case fi.field_code
                                ' CNTY under CASE reads theCase.county. A party's CNTY code reads
                                ' that party's own county instead.
                                Case "CNTY" : FillField(mf.FormData.Name, theCase.county)
                                ' CIRC reads theCase.custom3 and TOWN reads custom4, so these two
                                ' custom slots are the ones a template can reach.
                                Case "CIRC" : FillField(mf.FormData.Name, theCase.custom3)
                                ' DOCK writes the docket number and DIST the division, both taken
                                ' directly from theCase.
                                Case "DOCK" : FillField(mf.FormData.Name, theCase.docketNo)
                                Case "DIST" : FillField(mf.FormData.Name, theCase.division)
                                ' These lists are built once before the loop and reused for every
                                ' field that asks for them.
                                Case "PNMS" : FillField(mf.FormData.Name, purchaserNameList.ToString)
                                ' SNMS writes all selected sellers in one field, for example "A,
                                ' B" for two sellers, while SEL 1 NAME writes only "A".
                                Case "SNMS" : FillField(mf.FormData.Name, sellerNameList.ToString)
                                Case "LNMS" : FillField(mf.FormData.Name, lenderNameList.ToString)
                                ' The landlord code is LLNS, because LNMS already belongs to
                                ' lenders.
                                Case "LLNS" : FillField(mf.FormData.Name, landlordNameList.ToString)
                                Case "TNMS" : FillField(mf.FormData.Name, tenantNameList.ToString)
                                Case "BNMS" : FillField(mf.FormData.Name, borrowerNameList.ToString)
                                Case "MNMS" : FillField(mf.FormData.Name, mortgageeNameList.ToString)
                                ' Brokers use KNMS because BNMS is taken by borrowers.
                                Case "KNMS" : FillField(mf.FormData.Name, brokerNameList.ToString)
                                Case "ENMS" : FillField(mf.FormData.Name, escrowNameList.ToString)
                                ' CNMS and NNMS together cover every selected party, each party in
                                ' exactly one of the two, split by whether the party's attorney is
                                ' in this firm.
                                Case "CNMS" : FillField(mf.FormData.Name, clientNameList.ToString)
                                ' NNMS pairs with the OP prefix in documents, because both read
                                ' arrNotMyClients.
                                Case "NNMS" : FillField(mf.FormData.Name, notMyClientNameList.ToString)
                                Case "TOWN" : FillField(mf.FormData.Name, theCase.custom4)
                            End Select
                        Else
                            ' CUDT is the only subprefix under CASE. Its codes all read the
                            ' current date on this machine.
                            Select Case fi.subprefix
                                ' CUDT is checked only under CASE, so a PUR field with subprefix
                                ' CUDT gets no date.
                                Case "CUDT"
                                    ' Codes are matched as whole strings, so an unknown CUDT code
                                    ' writes nothing.
                                    Select Case fi.field_code
                                        ' Date.Today is read again for each field. DTFL uses the
                                        ' short date format of the current culture. DTDY and DTMO
                                        ' are passed as integers, so no leading zero is added
                                        ' here.
                                        Case "DTFL" : FillField(mf.FormData.Name, Date.Today.ToShortDateString)
                                        ' Because Date.Today is read per field, a merge that runs
                                        ' across midnight can give DTDY and DTMO from different
                                        ' days.
                                        Case "DTDY" : FillField(mf.FormData.Name, Date.Today.Day)
                                        Case "DTMO" : FillField(mf.FormData.Name, Date.Today.Month)
                                        ' DTYR writes the full year number.
                                        Case "DTYR" : FillField(mf.FormData.Name, Date.Today.Year)
                                        ' Substring(2) drops the first two characters of the
                                        ' four-digit year, leaving its last two digits.
                                        Case "DTSY" : FillField(mf.FormData.Name, Date.Today.Year.ToString.Substring(2))
                                    End Select
                            End Select
                        End If
                End Select
            End If
        Next
        ' Reached only when every field has been processed. A cancelled run returns earlier
        ' without reporting 100.
        myBackgroundWorker.ReportProgress(100)
        ' Stop is reached only after a complete run, because the cancelled branches return before
        ' it.
        myStopWatch.Stop()
        Dim x1 = myStopWatch.Elapsed
    End Sub

    ''' <summary>
    ''' Spreadsheet counterpart of MergeDocument. It differs in four ways: every party is used
    ''' rather than only selected ones, mortgagees come from "Current Mortgagee", non-client cells
    ''' use prefix NMC, and there is no repeating-range merge.
    ''' </summary>
    Friend Sub MergeSpreadsheet(ByRef theCase As BranoBexDB.TLCase, ByRef myBackgroundWorker As System.ComponentModel.BackgroundWorker, e As System.ComponentModel.DoWorkEventArgs)
        ' The stopwatch starts only after the loads and before the single pre-loop cancellation
        ' check, so a cancellation there leaves it running.
        Dim myStopWatch As New Stopwatch()

        ' This resets the progress bar before the loads, which report nothing themselves.
        myBackgroundWorker.ReportProgress(0)

        ' These are the client and non-client lists as in the document merge, but filled from all
        ' parties. The NMC prefix reads arrNotMyClients and CL reads arrClients.
        Dim arrClients As New ArrayList
        Dim arrNotMyClients As New ArrayList

        Dim arrPurchasers As New ArrayList
        Dim arrSellers As New ArrayList
        Dim arrLenders As New ArrayList
        Dim arrLandlords As New ArrayList
        Dim arrTenants As New ArrayList
        Dim arrBorrowers As New ArrayList
        ' In this method the list is filled from "Current Mortgagee" parties, and MORE numbers and
        ' the MNMS text come from it.
        Dim arrMortgagees As New ArrayList
        Dim arrBrokers As New ArrayList
        Dim arrEscrowAgents As New ArrayList
        Dim allPeople As New ArrayList

        Dim newDeed As New BranoBexDB.RealEstate.Common.Deed
        Dim newMortgage As New BranoBexDB.RealEstate.Common.Money
        Dim newAdditionalMortgage As New BranoBexDB.RealEstate.Common.Money
        Dim newFinance As New BranoBexDB.RealEstate.Common.Money

        Dim newProperty As New BranoBexDB.RealEstate.Common.PropertyInfo

        Dim clientNameList As New Text.StringBuilder
        Dim notMyClientNameList As New Text.StringBuilder

        Dim purchaserNameList As New Text.StringBuilder
        Dim sellerNameList As New Text.StringBuilder
        Dim lenderNameList As New Text.StringBuilder
        Dim landlordNameList As New Text.StringBuilder
        Dim tenantNameList As New Text.StringBuilder
        Dim borrowerNameList As New Text.StringBuilder
        Dim mortgageeNameList As New Text.StringBuilder
        Dim brokerNameList As New Text.StringBuilder
        Dim escrowNameList As New Text.StringBuilder


        ' The source is the same as in the document merge, so numbering again follows GetPeople
        ' order, now counting unselected parties too. An unselected first purchaser is PUR 1 here
        ' but absent from the document.
        allPeople = BranoBexDB.RealEstate.Common.Person.GetPeople(theCase.index)
        ' Every party of the case is classified here, with no reSelected filter, so prefix numbers
        ' count all parties of a role, selected or not.
        For Each thisPerson As RealEstate.Common.Person In allPeople
            ' Without the reSelected check this Select Case runs for every party. reType values
            ' outside the nine listed join no role list.
            Select Case thisPerson.reType
                Case "Purchaser"
                    arrPurchasers.Add(thisPerson)
                Case "Seller"
                    arrSellers.Add(thisPerson)
                Case "Lender"
                    arrLenders.Add(thisPerson)
                Case "Landlord"
                    arrLandlords.Add(thisPerson)
                Case "Tenant"
                    arrTenants.Add(thisPerson)
                Case "Borrower"
                    arrBorrowers.Add(thisPerson)
                ' Mortgagees are matched on "Current Mortgagee" here but on "Mortgagee" in the
                ' document merge, so the same case can give different mortgagee lists, numbering
                ' and MNMS text in the two outputs.
                Case "Current Mortgagee"
                    arrMortgagees.Add(thisPerson)
                Case "Broker"
                    arrBrokers.Add(thisPerson)
                Case "Escrow Agent"
                    arrEscrowAgents.Add(thisPerson)
            End Select

            ' Every party, selected or not, is tested for a firm attorney. CL and NMC numbers here
            ' can therefore differ from CL and OP numbers in the document for the same case.
            If Attorney.IsAttorneyInMyFirm(BranoBexDB.RealEstate.Common.Attorney.GetAttorney(thisPerson.aReference).bboNum) = True Then
                arrClients.Add(thisPerson)
            Else
                arrNotMyClients.Add(thisPerson)
            End If
        Next

        ' The joining rule is the same as in the document merge, but here the client text includes
        ' unselected parties.
        For Each itm As RealEstate.Common.Person In arrClients
            If clientNameList.Length > 0 Then clientNameList.Append(", ")
            clientNameList.Append(itm.fml)
        Next
        For Each itm As RealEstate.Common.Person In arrNotMyClients
            If notMyClientNameList.Length > 0 Then notMyClientNameList.Append(", ")
            notMyClientNameList.Append(itm.fml)
        Next

        For Each itm As RealEstate.Common.Person In arrPurchasers
            If purchaserNameList.Length > 0 Then purchaserNameList.Append(", ")
            purchaserNameList.Append(itm.fml)
        Next
        For Each itm As RealEstate.Common.Person In arrSellers
            If sellerNameList.Length > 0 Then sellerNameList.Append(", ")
            sellerNameList.Append(itm.fml)
        Next
        For Each itm As RealEstate.Common.Person In arrLenders
            If lenderNameList.Length > 0 Then lenderNameList.Append(", ")
            lenderNameList.Append(itm.fml)
        Next
        For Each itm As RealEstate.Common.Person In arrLandlords
            If landlordNameList.Length > 0 Then landlordNameList.Append(", ")
            landlordNameList.Append(itm.fml)
        Next
        For Each itm As RealEstate.Common.Person In arrTenants
            If tenantNameList.Length > 0 Then tenantNameList.Append(", ")
            tenantNameList.Append(itm.fml)
        Next
        For Each itm As RealEstate.Common.Person In arrBorrowers
            If borrowerNameList.Length > 0 Then borrowerNameList.Append(", ")
            borrowerNameList.Append(itm.fml)
        Next
        ' MNMS here lists "Current Mortgagee" parties, because arrMortgagees was filled from that
        ' role.
        For Each itm As RealEstate.Common.Person In arrMortgagees
            If mortgageeNameList.Length > 0 Then mortgageeNameList.Append(", ")
            mortgageeNameList.Append(itm.fml)
        Next
        For Each itm As RealEstate.Common.Person In arrBrokers
            If brokerNameList.Length > 0 Then brokerNameList.Append(", ")
            brokerNameList.Append(itm.fml)
        Next
        For Each itm As RealEstate.Common.Person In arrEscrowAgents
            If escrowNameList.Length > 0 Then escrowNameList.Append(", ")
            escrowNameList.Append(itm.fml)
        Next

        ' Last deed wins, as in the document merge. With none, the empty Deed declared above is
        ' used.
        For Each itm As BranoBexDB.RealEstate.Common.Deed In BranoBexDB.RealEstate.Common.Deed.GetDeeds(theCase.index)
            ' Deed choice does not depend on selection, so documents and spreadsheets read the
            ' same deed.
            newDeed = itm
        Next

        ' Same selection as the document merge: the last Mortgage, OtherMortgage and Financing
        ' record win, and other types are ignored.
        For Each itm As BranoBexDB.RealEstate.Common.Money In BranoBexDB.RealEstate.Common.Money.GetAllMoney(theCase.index)
            ' The same three record types feed the MORT, OM and FIN cells.
            If itm.reType = "Mortgage" Then
                newMortgage = itm
            ElseIf itm.reType = "OtherMortgage" Then
                newAdditionalMortgage = itm
            ElseIf itm.reType = "Financing" Then
                newFinance = itm
            End If
        Next

        ' This is the same property lookup as in the document merge, written with the full
        ' namespace.
        newProperty = BranoBexDB.RealEstate.Common.PropertyInfo.GetProperty(theCase.pReference)

        ' Timing starts after loading. The case data load above cannot be interrupted, because
        ' this is the first cancellation check.
        myStopWatch.Start()
        If myBackgroundWorker.CancellationPending = True Then
            ' Cancelling here leaves the workbook untouched by this method, because no cell has
            ' been written yet.
            e.Cancel = True
            Exit Sub
        End If

        ' Spreadsheets have no repeating-range step, so all data goes through named cells.
        myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")

        ' The count starts at 0 and is raised before each report, so the last cell reports 100.
        Dim fieldCount As Integer
        ' Each key is a cell name. It is parsed like a document field name and then passed to the
        ' Excel fill methods as the target cell.
        For Each mf In workbookFieldNames.Keys
            ' This is checked once per cell. Cells written earlier keep their new values after a
            ' cancel.
            If myBackgroundWorker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            Else
                ' Every cell name visited is counted, including those with no matching prefix.
                fieldCount = fieldCount + 1
                ' Same percentage as in the document merge. With 4 cells, the first gives 1 / 4 *
                ' 100 = 25.
                Dim x = fieldCount / workbookFieldNames.Count * 100
                ' The same Double-to-Integer rounding applies as in the document merge: 1 of 3
                ' cells, 33.33, reports 33.
                myBackgroundWorker.ReportProgress(x)
                ' The key itself is parsed, while documents parse the form name. The same
                ' GetFieldInfo rules therefore apply to cell names and form field names.
                Dim fi As FieldInfo = GetFieldInfo(mf)

                ' Prefix dispatch follows the document merge, except that NMC takes the place of
                ' OP, so an OP cell matches nothing here.
                Select Case fi.prefix
                    Case "CL"
                        ' 1-based, as in the document merge. A cell numbered above the list count
                        ' keeps its template value. The ten blocks after this one repeat the same
                        ' logic for the other lists.
                        If (fi.prefix_number <= arrClients.Count) Then
                            If fi.subprefix.Length = 0 Then
                                ' FillPartyExcel receives the cell name rather than a field
                                ' object, so the write goes to the named cell mf.
                                FillPartyExcel(mf, fi.field_code, arrClients(fi.prefix_number - 1))
                            Else
                                Select Case fi.subprefix
                                    Case "AT"
                                        ' Index prefix_number - 1 again maps CL 1 to the first
                                        ' element.
                                        Dim thisParty As BranoBexDB.RealEstate.Common.Person = arrClients(fi.prefix_number - 1)
                                        Dim thisAttorney As BranoBexDB.RealEstate.Common.Attorney = BranoBexDB.RealEstate.Common.Attorney.GetAttorney(thisParty.aReference)
                                        ' Same firm-attorney override as in the document merge:
                                        ' name, BBO number and email come from the firm's attorney
                                        ' record, and the address and numbers come from the firm
                                        ' record.
                                        If BranoBexDB.Attorney.IsAttorneyInMyFirm(thisAttorney.bboNum) = True Then
                                            Dim thisfirmAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(thisAttorney.bboNum)
                                            Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
                                            thisAttorney.fullName = thisfirmAttorney.fullName
                                            thisAttorney.bboNum = thisfirmAttorney.bboNum
                                            thisAttorney.email = thisfirmAttorney.email
                                            thisAttorney.address1 = thisFirm.address1
                                            thisAttorney.address2 = thisFirm.address2
                                            thisAttorney.city = thisFirm.city
                                            thisAttorney.state = thisFirm.state
                                            thisAttorney.stateFull = thisFirm.stateFull
                                            thisAttorney.zip = thisFirm.zip
                                            thisAttorney.phone = thisFirm.phone
                                            thisAttorney.fax = thisFirm.fax
                                        End If
                                        ' An attorney with no id set writes no cell, so the
                                        ' template text stays.
                                        If thisAttorney.id <> Nothing Then
                                            ' FillAttorneyExcel writes into the named cell given
                                            ' by mf, using the record after any firm override.
                                            FillAttorneyExcel(mf, fi.field_code, thisAttorney)
                                        End If
                                End Select
                            End If
                        End If
                    ' Spreadsheet templates use NMC where document templates use OP, so a template
                    ' moved between the two formats needs its field names changed.
                    Case "NMC"
                        ' NMC 1 reads the first party of the whole case whose attorney fails the
                        ' firm check.
                        If fi.prefix_number <= arrNotMyClients.Count Then
                            If fi.subprefix.Length = 0 Then
                                FillPartyExcel(mf, fi.field_code, arrNotMyClients(fi.prefix_number - 1))
                            Else
                                Select Case fi.subprefix
                                    Case "AT"
                                        Dim thisParty As BranoBexDB.RealEstate.Common.Person = arrNotMyClients(fi.prefix_number - 1)
                                        Dim thisAttorney As BranoBexDB.RealEstate.Common.Attorney = BranoBexDB.RealEstate.Common.Attorney.GetAttorney(thisParty.aReference)
                                        If BranoBexDB.Attorney.IsAttorneyInMyFirm(thisAttorney.bboNum) = True Then
                                            Dim thisfirmAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(thisAttorney.bboNum)
                                            Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
                                            thisAttorney.fullName = thisfirmAttorney.fullName
                                            thisAttorney.bboNum = thisfirmAttorney.bboNum
                                            thisAttorney.email = thisfirmAttorney.email
                                            thisAttorney.address1 = thisFirm.address1
                                            thisAttorney.address2 = thisFirm.address2
                                            thisAttorney.city = thisFirm.city
                                            thisAttorney.state = thisFirm.state
                                            thisAttorney.stateFull = thisFirm.stateFull
                                            thisAttorney.zip = thisFirm.zip
                                            thisAttorney.phone = thisFirm.phone
                                            thisAttorney.fax = thisFirm.fax
                                        End If
                                        If thisAttorney.id <> Nothing Then
                                            FillAttorneyExcel(mf, fi.field_code, thisAttorney)
                                        End If
                                End Select
                            End If
                        End If
                    Case "PUR"
                        ' The PUR count includes unselected purchasers here. With three
                        ' purchasers, one of them unselected, PUR 3 is filled in the spreadsheet
                        ' but left as is in the document.
                        If fi.prefix_number <= arrPurchasers.Count Then
                            If fi.subprefix.Length = 0 Then
                                FillPartyExcel(mf, fi.field_code, arrPurchasers(fi.prefix_number - 1))
                            Else
                                Select Case fi.subprefix
                                    Case "AT"
                                        Dim thisParty As BranoBexDB.RealEstate.Common.Person = arrPurchasers(fi.prefix_number - 1)
                                        Dim thisAttorney As BranoBexDB.RealEstate.Common.Attorney = BranoBexDB.RealEstate.Common.Attorney.GetAttorney(thisParty.aReference)
                                        If BranoBexDB.Attorney.IsAttorneyInMyFirm(thisAttorney.bboNum) = True Then
                                            Dim thisfirmAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(thisAttorney.bboNum)
                                            Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
                                            thisAttorney.fullName = thisfirmAttorney.fullName
                                            thisAttorney.bboNum = thisfirmAttorney.bboNum
                                            thisAttorney.email = thisfirmAttorney.email
                                            thisAttorney.address1 = thisFirm.address1
                                            thisAttorney.address2 = thisFirm.address2
                                            thisAttorney.city = thisFirm.city
                                            thisAttorney.state = thisFirm.state
                                            thisAttorney.stateFull = thisFirm.stateFull
                                            thisAttorney.zip = thisFirm.zip
                                            thisAttorney.phone = thisFirm.phone
                                            thisAttorney.fax = thisFirm.fax
                                        End If
                                        If thisAttorney.id <> Nothing Then
                                            FillAttorneyExcel(mf, fi.field_code, thisAttorney)
                                        End If
                                End Select
                            End If
                        End If
                    Case "SEL"
                        ' Seller numbering here counts every seller of the case.
                        If fi.prefix_number <= arrSellers.Count Then
                            If fi.subprefix.Length = 0 Then
                                FillPartyExcel(mf, fi.field_code, arrSellers(fi.prefix_number - 1))
                            Else
                                Select Case fi.subprefix
                                    Case "AT"
                                        Dim thisParty As BranoBexDB.RealEstate.Common.Person = arrSellers(fi.prefix_number - 1)
                                        Dim thisAttorney As BranoBexDB.RealEstate.Common.Attorney = BranoBexDB.RealEstate.Common.Attorney.GetAttorney(thisParty.aReference)
                                        If BranoBexDB.Attorney.IsAttorneyInMyFirm(thisAttorney.bboNum) = True Then
                                            Dim thisfirmAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(thisAttorney.bboNum)
                                            Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
                                            thisAttorney.fullName = thisfirmAttorney.fullName
                                            thisAttorney.bboNum = thisfirmAttorney.bboNum
                                            thisAttorney.email = thisfirmAttorney.email
                                            thisAttorney.address1 = thisFirm.address1
                                            thisAttorney.address2 = thisFirm.address2
                                            thisAttorney.city = thisFirm.city
                                            thisAttorney.state = thisFirm.state
                                            thisAttorney.stateFull = thisFirm.stateFull
                                            thisAttorney.zip = thisFirm.zip
                                            thisAttorney.phone = thisFirm.phone
                                            thisAttorney.fax = thisFirm.fax
                                        End If
                                        If thisAttorney.id <> Nothing Then
                                            FillAttorneyExcel(mf, fi.field_code, thisAttorney)
                                        End If
                                End Select
                            End If
                        End If
                    Case "LEN"
                        ' LEN 1 with no lender on the case fails this test, and the cell keeps its
                        ' template value.
                        If fi.prefix_number <= arrLenders.Count Then
                            If fi.subprefix.Length = 0 Then
                                FillPartyExcel(mf, fi.field_code, arrLenders(fi.prefix_number - 1))
                            Else
                                Select Case fi.subprefix
                                    Case "AT"
                                        Dim thisParty As BranoBexDB.RealEstate.Common.Person = arrLenders(fi.prefix_number - 1)
                                        Dim thisAttorney As BranoBexDB.RealEstate.Common.Attorney = BranoBexDB.RealEstate.Common.Attorney.GetAttorney(thisParty.aReference)
                                        If BranoBexDB.Attorney.IsAttorneyInMyFirm(thisAttorney.bboNum) = True Then
                                            Dim thisfirmAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(thisAttorney.bboNum)
                                            Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
                                            thisAttorney.fullName = thisfirmAttorney.fullName
                                            thisAttorney.bboNum = thisfirmAttorney.bboNum
                                            thisAttorney.email = thisfirmAttorney.email
                                            thisAttorney.address1 = thisFirm.address1
                                            thisAttorney.address2 = thisFirm.address2
                                            thisAttorney.city = thisFirm.city
                                            thisAttorney.state = thisFirm.state
                                            thisAttorney.stateFull = thisFirm.stateFull
                                            thisAttorney.zip = thisFirm.zip
                                            thisAttorney.phone = thisFirm.phone
                                            thisAttorney.fax = thisFirm.fax
                                        End If
                                        If thisAttorney.id <> Nothing Then
                                            FillAttorneyExcel(mf, fi.field_code, thisAttorney)
                                        End If
                                End Select
                            End If
                        End If
                    Case "LAN"
                        ' For a firm attorney, a LAN 2 AT PHN cell writes the firm record's phone,
                        ' set by the override in this block.
                        If fi.prefix_number <= arrLandlords.Count Then
                            If fi.subprefix.Length = 0 Then
                                FillPartyExcel(mf, fi.field_code, arrLandlords(fi.prefix_number - 1))
                            Else
                                Select Case fi.subprefix
                                    Case "AT"
                                        Dim thisParty As BranoBexDB.RealEstate.Common.Person = arrLandlords(fi.prefix_number - 1)
                                        Dim thisAttorney As BranoBexDB.RealEstate.Common.Attorney = BranoBexDB.RealEstate.Common.Attorney.GetAttorney(thisParty.aReference)
                                        If BranoBexDB.Attorney.IsAttorneyInMyFirm(thisAttorney.bboNum) = True Then
                                            Dim thisfirmAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(thisAttorney.bboNum)
                                            Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
                                            thisAttorney.fullName = thisfirmAttorney.fullName
                                            thisAttorney.bboNum = thisfirmAttorney.bboNum
                                            thisAttorney.email = thisfirmAttorney.email
                                            thisAttorney.address1 = thisFirm.address1
                                            thisAttorney.address2 = thisFirm.address2
                                            thisAttorney.city = thisFirm.city
                                            thisAttorney.state = thisFirm.state
                                            thisAttorney.stateFull = thisFirm.stateFull
                                            thisAttorney.zip = thisFirm.zip
                                            thisAttorney.phone = thisFirm.phone
                                            thisAttorney.fax = thisFirm.fax
                                        End If
                                        If thisAttorney.id <> Nothing Then
                                            FillAttorneyExcel(mf, fi.field_code, thisAttorney)
                                        End If
                                End Select
                            End If
                        End If
                    Case "TEN"
                        ' TEN numbers run over every tenant of the case, in GetPeople order.
                        If fi.prefix_number <= arrTenants.Count Then
                            If fi.subprefix.Length = 0 Then
                                FillPartyExcel(mf, fi.field_code, arrTenants(fi.prefix_number - 1))
                            Else
                                Select Case fi.subprefix
                                    Case "AT"
                                        Dim thisParty As BranoBexDB.RealEstate.Common.Person = arrTenants(fi.prefix_number - 1)
                                        Dim thisAttorney As BranoBexDB.RealEstate.Common.Attorney = BranoBexDB.RealEstate.Common.Attorney.GetAttorney(thisParty.aReference)
                                        If BranoBexDB.Attorney.IsAttorneyInMyFirm(thisAttorney.bboNum) = True Then
                                            Dim thisfirmAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(thisAttorney.bboNum)
                                            Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
                                            thisAttorney.fullName = thisfirmAttorney.fullName
                                            thisAttorney.bboNum = thisfirmAttorney.bboNum
                                            thisAttorney.email = thisfirmAttorney.email
                                            thisAttorney.address1 = thisFirm.address1
                                            thisAttorney.address2 = thisFirm.address2
                                            thisAttorney.city = thisFirm.city
                                            thisAttorney.state = thisFirm.state
                                            thisAttorney.stateFull = thisFirm.stateFull
                                            thisAttorney.zip = thisFirm.zip
                                            thisAttorney.phone = thisFirm.phone
                                            thisAttorney.fax = thisFirm.fax
                                        End If
                                        If thisAttorney.id <> Nothing Then
                                            FillAttorneyExcel(mf, fi.field_code, thisAttorney)
                                        End If
                                End Select
                            End If
                        End If
                    Case "BOR"
                        ' BOR cells read the Borrower list, which has no selection filter here.
                        If fi.prefix_number <= arrBorrowers.Count Then
                            If fi.subprefix.Length = 0 Then
                                FillPartyExcel(mf, fi.field_code, arrBorrowers(fi.prefix_number - 1))
                            Else
                                Select Case fi.subprefix
                                    Case "AT"
                                        Dim thisParty As BranoBexDB.RealEstate.Common.Person = arrBorrowers(fi.prefix_number - 1)
                                        Dim thisAttorney As BranoBexDB.RealEstate.Common.Attorney = BranoBexDB.RealEstate.Common.Attorney.GetAttorney(thisParty.aReference)
                                        If BranoBexDB.Attorney.IsAttorneyInMyFirm(thisAttorney.bboNum) = True Then
                                            Dim thisfirmAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(thisAttorney.bboNum)
                                            Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
                                            thisAttorney.fullName = thisfirmAttorney.fullName
                                            thisAttorney.bboNum = thisfirmAttorney.bboNum
                                            thisAttorney.email = thisfirmAttorney.email
                                            thisAttorney.address1 = thisFirm.address1
                                            thisAttorney.address2 = thisFirm.address2
                                            thisAttorney.city = thisFirm.city
                                            thisAttorney.state = thisFirm.state
                                            thisAttorney.stateFull = thisFirm.stateFull
                                            thisAttorney.zip = thisFirm.zip
                                            thisAttorney.phone = thisFirm.phone
                                            thisAttorney.fax = thisFirm.fax
                                        End If
                                        If thisAttorney.id <> Nothing Then
                                            FillAttorneyExcel(mf, fi.field_code, thisAttorney)
                                        End If
                                End Select
                            End If
                        End If
                    Case "MORE"
                        ' MORE cells read "Current Mortgagee" parties, so a party stored as
                        ' "Mortgagee" cannot be reached through MORE in spreadsheets.
                        If fi.prefix_number <= arrMortgagees.Count Then
                            If fi.subprefix.Length = 0 Then
                                FillPartyExcel(mf, fi.field_code, arrMortgagees(fi.prefix_number - 1))
                            Else
                                Select Case fi.subprefix
                                    Case "AT"
                                        Dim thisParty As BranoBexDB.RealEstate.Common.Person = arrMortgagees(fi.prefix_number - 1)
                                        Dim thisAttorney As BranoBexDB.RealEstate.Common.Attorney = BranoBexDB.RealEstate.Common.Attorney.GetAttorney(thisParty.aReference)
                                        If BranoBexDB.Attorney.IsAttorneyInMyFirm(thisAttorney.bboNum) = True Then
                                            Dim thisfirmAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(thisAttorney.bboNum)
                                            Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
                                            thisAttorney.fullName = thisfirmAttorney.fullName
                                            thisAttorney.bboNum = thisfirmAttorney.bboNum
                                            thisAttorney.email = thisfirmAttorney.email
                                            thisAttorney.address1 = thisFirm.address1
                                            thisAttorney.address2 = thisFirm.address2
                                            thisAttorney.city = thisFirm.city
                                            thisAttorney.state = thisFirm.state
                                            thisAttorney.stateFull = thisFirm.stateFull
                                            thisAttorney.zip = thisFirm.zip
                                            thisAttorney.phone = thisFirm.phone
                                            thisAttorney.fax = thisFirm.fax
                                        End If
                                        If thisAttorney.id <> Nothing Then
                                            FillAttorneyExcel(mf, fi.field_code, thisAttorney)
                                        End If
                                End Select
                            End If
                        End If
                    Case "BRO"
                        ' BRO cells count every Broker party of the case.
                        If fi.prefix_number <= arrBrokers.Count Then
                            If fi.subprefix.Length = 0 Then
                                FillPartyExcel(mf, fi.field_code, arrBrokers(fi.prefix_number - 1))
                            Else
                                Select Case fi.subprefix
                                    Case "AT"
                                        Dim thisParty As BranoBexDB.RealEstate.Common.Person = arrBrokers(fi.prefix_number - 1)
                                        Dim thisAttorney As BranoBexDB.RealEstate.Common.Attorney = BranoBexDB.RealEstate.Common.Attorney.GetAttorney(thisParty.aReference)
                                        If BranoBexDB.Attorney.IsAttorneyInMyFirm(thisAttorney.bboNum) = True Then
                                            Dim thisfirmAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(thisAttorney.bboNum)
                                            Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
                                            thisAttorney.fullName = thisfirmAttorney.fullName
                                            thisAttorney.bboNum = thisfirmAttorney.bboNum
                                            thisAttorney.email = thisfirmAttorney.email
                                            thisAttorney.address1 = thisFirm.address1
                                            thisAttorney.address2 = thisFirm.address2
                                            thisAttorney.city = thisFirm.city
                                            thisAttorney.state = thisFirm.state
                                            thisAttorney.stateFull = thisFirm.stateFull
                                            thisAttorney.zip = thisFirm.zip
                                            thisAttorney.phone = thisFirm.phone
                                            thisAttorney.fax = thisFirm.fax
                                        End If
                                        If thisAttorney.id <> Nothing Then
                                            FillAttorneyExcel(mf, fi.field_code, thisAttorney)
                                        End If
                                End Select
                            End If
                        End If
                    Case "ESA"
                        ' ESA cells count every "Escrow Agent" party of the case.
                        If fi.prefix_number <= arrEscrowAgents.Count Then
                            If fi.subprefix.Length = 0 Then
                                FillPartyExcel(mf, fi.field_code, arrEscrowAgents(fi.prefix_number - 1))
                            Else
                                Select Case fi.subprefix
                                    Case "AT"
                                        Dim thisParty As BranoBexDB.RealEstate.Common.Person = arrEscrowAgents(fi.prefix_number - 1)
                                        Dim thisAttorney As BranoBexDB.RealEstate.Common.Attorney = BranoBexDB.RealEstate.Common.Attorney.GetAttorney(thisParty.aReference)
                                        If BranoBexDB.Attorney.IsAttorneyInMyFirm(thisAttorney.bboNum) = True Then
                                            Dim thisfirmAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(thisAttorney.bboNum)
                                            Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm()
                                            thisAttorney.fullName = thisfirmAttorney.fullName
                                            thisAttorney.bboNum = thisfirmAttorney.bboNum
                                            thisAttorney.email = thisfirmAttorney.email
                                            thisAttorney.address1 = thisFirm.address1
                                            thisAttorney.address2 = thisFirm.address2
                                            thisAttorney.city = thisFirm.city
                                            thisAttorney.state = thisFirm.state
                                            thisAttorney.stateFull = thisFirm.stateFull
                                            thisAttorney.zip = thisFirm.zip
                                            thisAttorney.phone = thisFirm.phone
                                            thisAttorney.fax = thisFirm.fax
                                        End If
                                        If thisAttorney.id <> Nothing Then
                                            FillAttorneyExcel(mf, fi.field_code, thisAttorney)
                                        End If
                                End Select
                            End If
                        End If
                    ' OM and FIN read deed codes from the same newDeed as MORT, as in the document
                    ' merge.
                    Case "OM" : FillMoneyExcel(mf, fi.field_code, newAdditionalMortgage, newDeed)
                    ' FIN, like OM, ignores subprefix and number, so every FIN cell reads the one
                    ' Financing record kept above.
                    Case "FIN" : FillMoneyExcel(mf, fi.field_code, newFinance, newDeed)
                    ' MORT and MORT HOLD route as in the document merge, but to the Excel fill
                    ' methods.
                    Case "MORT"
                        If fi.subprefix.Length = 0 Then
                            FillMoneyExcel(mf, fi.field_code, newMortgage, newDeed)
                        Else
                            Select Case fi.subprefix
                                ' MORT HOLD cells take only holder codes, so loan codes under HOLD
                                ' write nothing.
                                Case "HOLD" : FillMortgageHolderExcel(mf, fi.field_code, newMortgage)
                            End Select
                        End If
                    ' DEED and TITL share fill methods here too, with PARC switching to property
                    ' codes.
                    Case "DEED"
                        ' Deed cells read the same newDeed that documents use, chosen by the same
                        ' last-wins loop.
                        If fi.subprefix.Length = 0 Then
                            FillDeedExcel(mf, fi.field_code, newDeed, newMortgage, newProperty)
                        Else
                            Select Case fi.subprefix
                                ' PARC cells go to FillPropertyInfoExcel. A DEED PAGE cell without
                                ' PARC still writes regPage through FillDeedExcel.
                                Case "PARC" : FillPropertyInfoExcel(mf, fi.field_code, newProperty)
                            End Select
                        End If
                    ' TITL cells behave exactly as DEED cells.
                    Case "TITL"
                        If fi.subprefix.Length = 0 Then
                            FillDeedExcel(mf, fi.field_code, newDeed, newMortgage, newProperty)
                        Else
                            Select Case fi.subprefix
                                Case "PARC" : FillPropertyInfoExcel(mf, fi.field_code, newProperty)
                            End Select
                        End If
                    Case "CASE"
                        ' Case-wide cells take the same codes as the document CASE fields, written
                        ' by cell name.
                        If fi.subprefix.Length = 0 Then
                            Select Case fi.field_code
                                Case "CNTY" : FillCell(mf, theCase.county)
                                Case "CIRC" : FillCell(mf, theCase.custom3)
                                Case "DOCK" : FillCell(mf, theCase.docketNo)
                                Case "DIST" : FillCell(mf, theCase.division)
                                ' PNMS here includes unselected purchasers, so the cell can list
                                ' more names than the document's PNMS field for the same case.
                                Case "PNMS" : FillCell(mf, purchaserNameList.ToString)
                                Case "SNMS" : FillCell(mf, sellerNameList.ToString)
                                Case "LNMS" : FillCell(mf, lenderNameList.ToString)
                                Case "LLNS" : FillCell(mf, landlordNameList.ToString)
                                Case "TNMS" : FillCell(mf, tenantNameList.ToString)
                                Case "BNMS" : FillCell(mf, borrowerNameList.ToString)
                                Case "MNMS" : FillCell(mf, mortgageeNameList.ToString)
                                Case "KNMS" : FillCell(mf, brokerNameList.ToString)
                                Case "ENMS" : FillCell(mf, escrowNameList.ToString)
                                ' Here CNMS and NNMS split all parties of the case, not only
                                ' selected ones.
                                Case "CNMS" : FillCell(mf, clientNameList.ToString)
                                ' NNMS pairs with the NMC prefix, because both read
                                ' arrNotMyClients.
                                Case "NNMS" : FillCell(mf, notMyClientNameList.ToString)
                                Case "TOWN" : FillCell(mf, theCase.custom4)
                            End Select
                        Else
                            Select Case fi.subprefix
                                Case "CUDT"
                                    Select Case fi.field_code
                                        ' DTFL uses the current culture's short date pattern, so
                                        ' runs under different regional settings write different
                                        ' text.
                                        Case "DTFL" : FillCell(mf, Date.Today.ToShortDateString)
                                        Case "DTDY" : FillCell(mf, Date.Today.Day)
                                        Case "DTMO" : FillCell(mf, Date.Today.Month)
                                        Case "DTYR" : FillCell(mf, Date.Today.Year)
                                        ' Keeps the last two digits of the four-digit year, as in
                                        ' the document merge.
                                        Case "DTSY" : FillCell(mf, Date.Today.Year.ToString.Substring(2))
                                    End Select
                            End Select
                        End If
                End Select
            End If
        Next
        ' Reached only without cancellation, as in the document merge.
        myBackgroundWorker.ReportProgress(100)
        ' The stopwatch is stopped only after a full pass, because cancelled runs return first.
        myStopWatch.Stop()
        Dim x1 = myStopWatch.Elapsed
    End Sub

    ''' <summary>
    ''' Writes one party value into a document form field, addressed by the field's form name. Codes
    ''' not listed leave the field unchanged. The caller has already checked that a party exists at
    ''' the requested number.
    ''' </summary>
    Private Sub FillParty(ByRef thisField As GemBox.Document.Field, field_code As String, ByRef thisParty As BranoBexDB.RealEstate.Common.Person)
        ' Every value is read from thisParty through the With block, and each code writes at most
        ' one field.
        With thisParty
            ' The code is matched against the whole parsed field code, so a code not listed falls
            ' through without writing.
            Select Case field_code
                ' NAME writes fml, the same value joined into the CASE name texts, so PUR 1 NAME
                ' matches the first entry of PNMS.
                Case "NAME" : FillField(thisField.FormData.Name, .fml)
                ' NLFM writes lfm, NLFI writes nameLFMI and FMIL writes nameFMIL. Each is a
                ' separate Person property, so the name formats come from Person, not from this
                ' method.
                Case "NLFM" : FillField(thisField.FormData.Name, .lfm)
                Case "NLFI" : FillField(thisField.FormData.Name, .nameLFMI)
                Case "FMIL" : FillField(thisField.FormData.Name, .nameFMIL)
                ' FINM, MINM and LANM write the single name parts for templates that arrange the
                ' name themselves.
                Case "FINM" : FillField(thisField.FormData.Name, .firstName)
                Case "MINM" : FillField(thisField.FormData.Name, .middleName)
                Case "LANM" : FillField(thisField.FormData.Name, .lastName)
                ' DADR writes AddressString and DADB writes AddressBlock. ADR1, ADR2, CITY, STAT
                ' and ZIP write the separate parts for templates that lay the address out
                ' themselves.
                Case "DADR" : FillField(thisField.FormData.Name, .AddressString)
                Case "DADB" : FillField(thisField.FormData.Name, .AddressBlock)
                Case "ADR1" : FillField(thisField.FormData.Name, .address1)
                Case "ADR2" : FillField(thisField.FormData.Name, .address2)
                ' STAD writes StreetAddress, which is a separate property from ADR1 and ADR2.
                Case "STAD" : FillField(thisField.FormData.Name, .StreetAddress)
                Case "CITY" : FillField(thisField.FormData.Name, .city)
                Case "STAT" : FillField(thisField.FormData.Name, .state)
                ' STAT writes state and STFU writes stateFull, so a template chooses between the
                ' two forms of the state.
                Case "STFU" : FillField(thisField.FormData.Name, .stateFull)
                ' CNTY here is the party's county. The CASE prefix has its own CNTY for the case
                ' county.
                Case "CNTY" : FillField(thisField.FormData.Name, .county)
                Case "CTRY"
                Case "ZIP" : FillField(thisField.FormData.Name, .zip)
                ' CSZ writes CityStateZip as one value.
                Case "CSZ" : FillField(thisField.FormData.Name, .CityStateZip)
                Case "SSN" : FillField(thisField.FormData.Name, .ssn)
                ' DOB writes the whole date value, while DOBD, DOBM and DOBY write the separate
                ' parts held on Person.
                Case "DOB" : FillField(thisField.FormData.Name, .dob)
                Case "DOBD" : FillField(thisField.FormData.Name, .dob_day)
                Case "DOBM" : FillField(thisField.FormData.Name, .dob_month)
                Case "DOBY" : FillField(thisField.FormData.Name, .dob_year)
                ' AGE writes the age property as Person supplies it, with no calculation here.
                Case "AGE" : FillField(thisField.FormData.Name, .age)
                Case "EML" : FillField(thisField.FormData.Name, .email)
                Case "PHN" : FillField(thisField.FormData.Name, .phone)
                Case "FAX" : FillField(thisField.FormData.Name, .fax)
                ' GEND writes GenderString, while GMCK and GFCK below test the raw gender value.
                Case "GEND" : FillField(thisField.FormData.Name, .GenderString)
                ' GMCK and GFCK let a template hold a male box and a female box. For one party,
                ' only the box matching its gender is marked.
                Case "GMCK"
                    ' A gender of "1" marks the GMCK field and "0" marks GFCK. Any other value
                    ' leaves both as they are. A real check box is ticked through its form data,
                    ' while any other field type gets an "X".
                    If .gender = "1" Then
                        ' FieldType tells a check-box form field apart from other fields, and only
                        ' a real check box has FormCheckBoxData to cast to.
                        If thisField.FieldType = GemBox.Document.FieldType.FormCheckBox Then
                            ' Value = True ticks the box. Nothing here sets it false, so a box
                            ' already ticked in the template stays ticked whatever the gender.
                            CType(thisField.FormData, GemBox.Document.FormCheckBoxData).Value = True
                        Else
                            ' A field that is not a check box gets the text X through FillField,
                            ' addressed by its form name.
                            FillField(thisField.FormData.Name, "X")
                        End If
                    End If
                Case "GFCK"
                    ' GFCK works like GMCK but tests for the value "0".
                    If .gender = "0" Then
                        If thisField.FieldType = GemBox.Document.FieldType.FormCheckBox Then
                            CType(thisField.FormData, GemBox.Document.FormCheckBoxData).Value = True
                        Else
                            FillField(thisField.FormData.Name, "X")
                        End If
                    End If
                ' Writes the role string as stored, so the text matches the values sorted on in
                ' the merge, such as "Escrow Agent".
                Case "CPOS" : FillField(thisField.FormData.Name, .reType)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Spreadsheet counterpart of FillParty with the same codes. Cells have no check-box type, so
    ''' GMCK and GFCK write "X" when the gender matches.
    ''' </summary>
    Private Sub FillPartyExcel(ByRef thisCellName As String, field_code As String, ByRef thisParty As BranoBexDB.RealEstate.Common.Person)
        ' This uses the same code table as FillParty but writes by cell name through FillCell.
        ' Changing a code in one method does not change the other.
        With thisParty
            Select Case field_code
                Case "NAME" : FillCell(thisCellName, .fml)
                Case "NLFM" : FillCell(thisCellName, .lfm)
                Case "NLFI" : FillCell(thisCellName, .nameLFMI)
                Case "FMIL" : FillCell(thisCellName, .nameFMIL)
                Case "FINM" : FillCell(thisCellName, .firstName)
                Case "MINM" : FillCell(thisCellName, .middleName)
                Case "LANM" : FillCell(thisCellName, .lastName)
                Case "DADR" : FillCell(thisCellName, .AddressString)
                Case "DADB" : FillCell(thisCellName, .AddressBlock)
                Case "ADR1" : FillCell(thisCellName, .address1)
                Case "ADR2" : FillCell(thisCellName, .address2)
                Case "STAD" : FillCell(thisCellName, .StreetAddress)
                Case "CITY" : FillCell(thisCellName, .city)
                Case "STAT" : FillCell(thisCellName, .state)
                Case "STFU" : FillCell(thisCellName, .stateFull)
                Case "CNTY" : FillCell(thisCellName, .county)
                Case "CTRY"
                Case "ZIP" : FillCell(thisCellName, .zip)
                Case "CSZ" : FillCell(thisCellName, .CityStateZip)
                Case "SSN" : FillCell(thisCellName, .ssn)
                Case "DOB" : FillCell(thisCellName, .dob)
                Case "DOBD" : FillCell(thisCellName, .dob_day)
                Case "DOBM" : FillCell(thisCellName, .dob_month)
                Case "DOBY" : FillCell(thisCellName, .dob_year)
                Case "AGE" : FillCell(thisCellName, .age)
                Case "EML" : FillCell(thisCellName, .email)
                Case "PHN" : FillCell(thisCellName, .phone)
                Case "FAX" : FillCell(thisCellName, .fax)
                ' GEND writes GenderString as text into the cell.
                Case "GEND" : FillCell(thisCellName, .GenderString)
                ' A non-matching gender writes nothing, so the cell keeps its template value.
                Case "GMCK" : If .gender = "1" Then FillCell(thisCellName, "X")
                Case "GFCK" : If .gender = "0" Then FillCell(thisCellName, "X")
                ' CPOS writes the role text, so a MORE cell's CPOS shows "Current Mortgagee" in
                ' spreadsheets.
                Case "CPOS" : FillCell(thisCellName, .reType)
            End Select
        End With
    End Sub


    ''' <summary>
    ''' Fills deed and title codes. NAME and the registry book, page, certificate and title document
    ''' come from the property record. Delivery date, time and recordation locus come from the deed.
    ''' </summary>
    Private Sub FillDeed(ByRef thisField As GemBox.Document.Field, field_code As String, ByRef thisDeed As BranoBexDB.RealEstate.Common.Deed, ByRef thisMortgage As BranoBexDB.RealEstate.Common.Money, ByRef thisProperty As BranoBexDB.RealEstate.Common.PropertyInfo)
        ' Codes not listed, including party-style codes such as CITY, write nothing.
        Select Case field_code
            ' NAME reads the property's name, so DEED NAME and DEED PARC NAME give the same text.
            Case "NAME" : FillField(thisField.FormData.Name, thisProperty.name)
            ' DLDT and DLTM come from the deed kept by the last-wins loop, or from the empty Deed
            ' when the case has none.
            Case "DLDT" : FillField(thisField.FormData.Name, thisDeed.delivery_date)
            Case "DLTM" : FillField(thisField.FormData.Name, thisDeed.delivery_time)
            ' RLCS writes the deed's recordation_locus.
            Case "RLCS" : FillField(thisField.FormData.Name, thisDeed.recordation_locus)
            ' BOOK has no PARC counterpart. PAGE and DOCT exist in both places, and INUM here
            ' matches CERT under PARC, both reading regCert.
            Case "BOOK" : FillField(thisField.FormData.Name, thisProperty.regBook)
            Case "PAGE" : FillField(thisField.FormData.Name, thisProperty.regPage)
            Case "INUM" : FillField(thisField.FormData.Name, thisProperty.regCert)
            Case "DOCT" : FillField(thisField.FormData.Name, thisProperty.titleDocNum)
            ' CLDT reads closingDate from the property record, not from the deed.
            Case "CLDT" : FillField(thisField.FormData.Name, thisProperty.closingDate)
            ' DESC and ENCU write the property's description and encumbrances.
            Case "DESC" : FillField(thisField.FormData.Name, thisProperty.description)
            Case "ENCU" : FillField(thisField.FormData.Name, thisProperty.encumbrances)
        End Select
    End Sub

    ''' <summary>
    ''' Spreadsheet counterpart of FillDeed, with the same codes and the same sources.
    ''' </summary>
    Private Sub FillDeedExcel(ByRef thisCellName As String, field_code As String, ByRef thisDeed As BranoBexDB.RealEstate.Common.Deed, ByRef thisMortgage As BranoBexDB.RealEstate.Common.Money, ByRef thisProperty As BranoBexDB.RealEstate.Common.PropertyInfo)
        Select Case field_code
            Case "NAME" : FillCell(thisCellName, thisProperty.name)
            Case "DLDT" : FillCell(thisCellName, thisDeed.delivery_date)
            Case "DLTM" : FillCell(thisCellName, thisDeed.delivery_time)
            Case "RLCS" : FillCell(thisCellName, thisDeed.recordation_locus)
            Case "BOOK" : FillCell(thisCellName, thisProperty.regBook)
            Case "PAGE" : FillCell(thisCellName, thisProperty.regPage)
            ' INUM cells write regCert. Spreadsheets have no PARC CERT code, so INUM is the only
            ' route to that value in a workbook.
            Case "INUM" : FillCell(thisCellName, thisProperty.regCert)
            Case "DOCT" : FillCell(thisCellName, thisProperty.titleDocNum)
            Case "CLDT" : FillCell(thisCellName, thisProperty.closingDate)
            Case "DESC" : FillCell(thisCellName, thisProperty.description)
            Case "ENCU" : FillCell(thisCellName, thisProperty.encumbrances)
        End Select
    End Sub

    ''' <summary>
    ''' Fills the codes of one financing record. Loan terms and holder address come from thisMoney.
    ''' PPRI, SIDT, CEQU, DEPO and ADEP come from thisDeed, so they do not depend on which money
    ''' record is passed.
    ''' </summary>
    Private Sub FillMoney(ByRef thisField As GemBox.Document.Field, field_code As String, ByRef thisMoney As BranoBexDB.RealEstate.Common.Money, ByRef thisDeed As BranoBexDB.RealEstate.Common.Deed)
        ' With binds thisMoney for the loan and holder codes. The deed codes name thisDeed
        ' explicitly because they read outside the With object.
        With thisMoney
            Select Case field_code
                ' For an empty Money, as when no record of the type exists, these codes write the
                ' empty record's default values.
                Case "AMOU" : FillField(thisField.FormData.Name, .loan_amount)
                Case "LDAT" : FillField(thisField.FormData.Name, .loan_date)
                ' INTR, TERM and MPMT write the stored rate, term and payment as Money holds them,
                ' with no calculation here.
                Case "INTR" : FillField(thisField.FormData.Name, .interest_rate)
                Case "TERM" : FillField(thisField.FormData.Name, .term)
                Case "MPMT" : FillField(thisField.FormData.Name, .monthly_payment)
                ' For example, with a purchase price on the kept deed, MORT PPRI, OM PPRI and FIN
                ' PPRI all write that same price.
                Case "PPRI" : FillField(thisField.FormData.Name, thisDeed.purchase_price)
                ' SIDT is also read from the deed, not from the money record.
                Case "SIDT" : FillField(thisField.FormData.Name, thisDeed.security_instrument_date)
                Case "CEQU" : FillField(thisField.FormData.Name, thisDeed.cash_equity)
                Case "DEPO" : FillField(thisField.FormData.Name, thisDeed.deposit)
                Case "ADEP" : FillField(thisField.FormData.Name, thisDeed.additional_deposit)
                ' The holder codes here match FillMortgageHolder, so MORT NAME and a MORT HOLD
                ' NAME field give the same text.
                Case "NAME" : FillField(thisField.FormData.Name, .holder_name)
                ' DADR and DADB read the Money object's address properties, while ADR1 through ZIP
                ' read the holder_ fields one by one.
                Case "DADR" : FillField(thisField.FormData.Name, .AddressString)
                Case "DADB" : FillField(thisField.FormData.Name, .AddressBlock)
                Case "ADR1" : FillField(thisField.FormData.Name, .holder_address1)
                Case "ADR2" : FillField(thisField.FormData.Name, .holder_address_2)
                ' STAD writes StreetAddress from the Money record.
                Case "STAD" : FillField(thisField.FormData.Name, .StreetAddress)
                Case "CITY" : FillField(thisField.FormData.Name, .holder_city)
                Case "STAT" : FillField(thisField.FormData.Name, .holder_state)
                Case "STFU" : FillField(thisField.FormData.Name, .holder_stateFull)
                Case "CNTY" : FillField(thisField.FormData.Name, .holder_county)
                Case "ZIP" : FillField(thisField.FormData.Name, .holder_zip)
                ' CSZ writes CityStateZip from the Money record.
                Case "CSZ" : FillField(thisField.FormData.Name, .CityStateZip)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Spreadsheet counterpart of FillMoney, with the same codes and sources.
    ''' </summary>
    Private Sub FillMoneyExcel(ByRef thisCellName As String, field_code As String, ByRef thisMoney As BranoBexDB.RealEstate.Common.Money, ByRef thisDeed As BranoBexDB.RealEstate.Common.Deed)
        ' This follows FillMoney line for line. Deed codes again come from thisDeed, whichever
        ' money record is passed.
        With thisMoney
            Select Case field_code
                Case "AMOU" : FillCell(thisCellName, .loan_amount)
                Case "LDAT" : FillCell(thisCellName, .loan_date)
                Case "INTR" : FillCell(thisCellName, .interest_rate)
                Case "TERM" : FillCell(thisCellName, .term)
                Case "MPMT" : FillCell(thisCellName, .monthly_payment)
                ' FIN PPRI and MORT PPRI cells therefore show the same price.
                Case "PPRI" : FillCell(thisCellName, thisDeed.purchase_price)
                Case "SIDT" : FillCell(thisCellName, thisDeed.security_instrument_date)
                Case "CEQU" : FillCell(thisCellName, thisDeed.cash_equity)
                Case "DEPO" : FillCell(thisCellName, thisDeed.deposit)
                Case "ADEP" : FillCell(thisCellName, thisDeed.additional_deposit)
                Case "NAME" : FillCell(thisCellName, .holder_name)
                Case "DADR" : FillCell(thisCellName, .AddressString)
                Case "DADB" : FillCell(thisCellName, .AddressBlock)
                Case "ADR1" : FillCell(thisCellName, .holder_address1)
                Case "ADR2" : FillCell(thisCellName, .holder_address_2)
                Case "STAD" : FillCell(thisCellName, .StreetAddress)
                Case "CITY" : FillCell(thisCellName, .holder_city)
                Case "STAT" : FillCell(thisCellName, .holder_state)
                Case "STFU" : FillCell(thisCellName, .holder_stateFull)
                Case "CNTY" : FillCell(thisCellName, .holder_county)
                Case "ZIP" : FillCell(thisCellName, .holder_zip)
                Case "CSZ" : FillCell(thisCellName, .CityStateZip)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Fills property codes for PARC fields. CERT, PAGE and DOCT are accepted here but not in
    ''' FillPropertyInfoExcel.
    ''' </summary>
    Private Sub FillPropertyInfo(ByRef thisField As GemBox.Document.Field, field_code As String, ByRef thisPropertyInfo As BranoBexDB.RealEstate.Common.PropertyInfo)
        ' This is reached only through the PARC subprefix of DEED or TITL, with the property
        ' record fetched by pReference.
        With thisPropertyInfo
            Select Case field_code
                ' NAME is the property's name, the same value FillDeed writes for DEED NAME.
                Case "NAME" : FillField(thisField.FormData.Name, .name)
                ' The address codes use the same names as the party codes, so a PARC template can
                ' reuse the party address layout.
                Case "DADR" : FillField(thisField.FormData.Name, .AddressString)
                Case "DADB" : FillField(thisField.FormData.Name, .AddressBlock)
                Case "ADR1" : FillField(thisField.FormData.Name, .address1)
                Case "ADR2" : FillField(thisField.FormData.Name, .address2)
                Case "STAD" : FillField(thisField.FormData.Name, .StreetAddress)
                Case "CITY" : FillField(thisField.FormData.Name, .city)
                Case "STAT" : FillField(thisField.FormData.Name, .state)
                Case "STFU" : FillField(thisField.FormData.Name, .stateFull)
                Case "CNTY" : FillField(thisField.FormData.Name, .county)
                Case "ZIP" : FillField(thisField.FormData.Name, .zip)
                Case "CSZ" : FillField(thisField.FormData.Name, .CityStateZip)
                ' CERT reads regCert, the same value a DEED INUM field writes.
                Case "CERT" : FillField(thisField.FormData.Name, .regCert)
                ' PAGE here matches DEED PAGE, as both read regPage.
                Case "PAGE" : FillField(thisField.FormData.Name, .regPage)
                ' DOCT here matches DEED DOCT, as both read titleDocNum.
                Case "DOCT" : FillField(thisField.FormData.Name, .titleDocNum)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Spreadsheet counterpart of FillPropertyInfo. It has no CERT, PAGE or DOCT codes, so PARC
    ''' cells with those codes keep their template value.
    ''' </summary>
    Private Sub FillPropertyInfoExcel(ByRef thisCellName As String, field_code As String, ByRef thisPropertyInfo As BranoBexDB.RealEstate.Common.PropertyInfo)
        ' It has twelve name and address codes only. Title and registry values must be reached
        ' through DEED or TITL cells without PARC.
        With thisPropertyInfo
            Select Case field_code
                Case "NAME" : FillCell(thisCellName, .name)
                Case "DADR" : FillCell(thisCellName, .AddressString)
                Case "DADB" : FillCell(thisCellName, .AddressBlock)
                Case "ADR1" : FillCell(thisCellName, .address1)
                Case "ADR2" : FillCell(thisCellName, .address2)
                Case "STAD" : FillCell(thisCellName, .StreetAddress)
                Case "CITY" : FillCell(thisCellName, .city)
                Case "STAT" : FillCell(thisCellName, .state)
                Case "STFU" : FillCell(thisCellName, .stateFull)
                Case "CNTY" : FillCell(thisCellName, .county)
                Case "ZIP" : FillCell(thisCellName, .zip)
                Case "CSZ" : FillCell(thisCellName, .CityStateZip)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Fills MORT fields with subprefix HOLD from the Mortgage record's holder data. Loan amounts
    ''' and rates are not available under this subprefix.
    ''' </summary>
    Private Sub FillMortgageHolder(ByRef thisField As GemBox.Document.Field, field_code As String, ByRef thisMoney As BranoBexDB.RealEstate.Common.Money)
        ' Both merges call this only for MORT HOLD, always with newMortgage, so OtherMortgage and
        ' Financing holders cannot be reached through HOLD.
        With thisMoney
            Select Case field_code
                Case "NAME" : FillField(thisField.FormData.Name, .holder_name)
                Case "DADR" : FillField(thisField.FormData.Name, .AddressString)
                Case "DADB" : FillField(thisField.FormData.Name, .AddressBlock)
                Case "ADR1" : FillField(thisField.FormData.Name, .holder_address1)
                Case "ADR2" : FillField(thisField.FormData.Name, .holder_address_2)
                Case "STAD" : FillField(thisField.FormData.Name, .StreetAddress)
                Case "CITY" : FillField(thisField.FormData.Name, .holder_city)
                Case "STAT" : FillField(thisField.FormData.Name, .holder_state)
                Case "STFU" : FillField(thisField.FormData.Name, .holder_stateFull)
                Case "CNTY" : FillField(thisField.FormData.Name, .holder_county)
                Case "ZIP" : FillField(thisField.FormData.Name, .holder_zip)
                Case "CSZ" : FillField(thisField.FormData.Name, .CityStateZip)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Spreadsheet counterpart of FillMortgageHolder, with the same codes.
    ''' </summary>
    Private Sub FillMortgageHolderExcel(ByRef thisCellName As String, field_code As String, ByRef thisMoney As BranoBexDB.RealEstate.Common.Money)
        ' This is called only for MORT HOLD cells, always with the Mortgage record.
        With thisMoney
            Select Case field_code
                Case "NAME" : FillCell(thisCellName, .holder_name)
                Case "DADR" : FillCell(thisCellName, .AddressString)
                Case "DADB" : FillCell(thisCellName, .AddressBlock)
                Case "ADR1" : FillCell(thisCellName, .holder_address1)
                Case "ADR2" : FillCell(thisCellName, .holder_address_2)
                Case "STAD" : FillCell(thisCellName, .StreetAddress)
                Case "CITY" : FillCell(thisCellName, .holder_city)
                Case "STAT" : FillCell(thisCellName, .holder_state)
                Case "STFU" : FillCell(thisCellName, .holder_stateFull)
                Case "CNTY" : FillCell(thisCellName, .holder_county)
                Case "ZIP" : FillCell(thisCellName, .holder_zip)
                Case "CSZ" : FillCell(thisCellName, .CityStateZip)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Fills one attorney code. For a firm attorney, the caller has already put the firm's address,
    ''' phone and fax in place, so those codes show the firm office, while FIRM still comes from the
    ''' attorney record. AADB has no counterpart among the party codes.
    ''' </summary>
    Private Sub FillAttorney(ByRef thisField As GemBox.Document.Field, field_code As String, ByRef thisAttorney As BranoBexDB.RealEstate.Common.Attorney)
        ' This works on the object the caller may have just overridden; nothing here checks
        ' whether the attorney is in the firm.
        With thisAttorney
            Select Case field_code
                ' NAME writes fullName, which for a firm attorney is the firm attorney record's
                ' name.
                Case "NAME" : FillField(thisField.FormData.Name, .fullName)
                ' FIRM writes firmName, which the caller's override leaves as the party's attorney
                ' record has it.
                Case "FIRM" : FillField(thisField.FormData.Name, .firmName)
                ' DADR and DADB read the Attorney object's address properties, while ADR1 through
                ' CSZ read its fields, which the caller may have replaced.
                Case "DADR" : FillField(thisField.FormData.Name, .AddressString)
                Case "DADB" : FillField(thisField.FormData.Name, .AddressBlock)
                ' AADB writes AttorneyAddressBlock, which is a separate property from
                ' AddressBlock.
                Case "AADB" : FillField(thisField.FormData.Name, .AttorneyAddressBlock)
                Case "ADR1" : FillField(thisField.FormData.Name, .address1)
                Case "ADR2" : FillField(thisField.FormData.Name, .address2)
                Case "STAD" : FillField(thisField.FormData.Name, .StreetAddress)
                Case "CITY" : FillField(thisField.FormData.Name, .city)
                Case "STAT" : FillField(thisField.FormData.Name, .state)
                Case "STFU" : FillField(thisField.FormData.Name, .stateFull)
                Case "ZIP" : FillField(thisField.FormData.Name, .zip)
                Case "CSZ" : FillField(thisField.FormData.Name, .CityStateZip)
                ' EML, PHN and FAX write the email, phone and fax as they stand after any firm
                ' override.
                Case "EML" : FillField(thisField.FormData.Name, .email)
                Case "PHN" : FillField(thisField.FormData.Name, .phone)
                Case "FAX" : FillField(thisField.FormData.Name, .fax)
                ' BBO writes bboNum. The override reassigns it from the firm attorney record
                ' fetched by that same number.
                Case "BBO" : FillField(thisField.FormData.Name, .bboNum)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Spreadsheet counterpart of FillAttorney, with the same codes and the same firm override
    ''' applied by the caller.
    ''' </summary>
    Private Sub FillAttorneyExcel(ByRef thisCellName As String, field_code As String, ByRef thisAttorney As BranoBexDB.RealEstate.Common.Attorney)
        ' This has the same seventeen codes as FillAttorney, written by cell name. Like
        ' FillAttorney it has no CNTY code, unlike the party and holder tables.
        With thisAttorney
            Select Case field_code
                Case "NAME" : FillCell(thisCellName, .fullName)
                Case "FIRM" : FillCell(thisCellName, .firmName)
                Case "DADR" : FillCell(thisCellName, .AddressString)
                Case "DADB" : FillCell(thisCellName, .AddressBlock)
                Case "AADB" : FillCell(thisCellName, .AttorneyAddressBlock)
                Case "ADR1" : FillCell(thisCellName, .address1)
                Case "ADR2" : FillCell(thisCellName, .address2)
                Case "STAD" : FillCell(thisCellName, .StreetAddress)
                Case "CITY" : FillCell(thisCellName, .city)
                Case "STAT" : FillCell(thisCellName, .state)
                Case "STFU" : FillCell(thisCellName, .stateFull)
                Case "ZIP" : FillCell(thisCellName, .zip)
                Case "CSZ" : FillCell(thisCellName, .CityStateZip)
                Case "EML" : FillCell(thisCellName, .email)
                Case "PHN" : FillCell(thisCellName, .phone)
                Case "FAX" : FillCell(thisCellName, .fax)
                Case "BBO" : FillCell(thisCellName, .bboNum)
            End Select
        End With
    End Sub

End Module
