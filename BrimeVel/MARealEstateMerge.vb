' Fills a word-processing template and a spreadsheet template with one real-estate case's data
' through MergeUtils. Both entry points load the case's property, money records, deeds and people.
' They keep only the selected people and sort them into role lists by reType. Separately, they
' sort those people into two client lists by whether their attorney passes the firm check. The
' document path then runs GemBox mail-merge ranges and fills case, date, court, property,
' mortgage, first-deed and per-party fields, plus checkboxes and pronoun dropdowns; the
' spreadsheet path writes the same kinds of values to named cells. Both work on the template
' object held by MergeUtils, report progress through a BackgroundWorker and stop early when
' cancellation is pending.
Imports GemBox.Document
Imports GemBox.Document.Tables
Imports GemBox.Spreadsheet
Imports BranoBexDB
Imports System.Text

''' <summary>
''' Holds no state of its own; the template and its field table are reached through
''' MergeUtils.docObject and MergeUtils.documentFields.
''' </summary>
Module MARealEstateMerge

	''' <summary>
	''' Runs on a BackgroundWorker. A cancelled run is signalled by setting e.Cancel and returning,
	''' and progress leaves only through ReportProgress. Party groups are filled in a fixed order:
	''' the nine role groups first, then the two client groups. Numbering restarts at 1 for each
	''' group.
	''' </summary>
	Friend Sub MergeDocument(ByRef theCase As BranoBexDB.TLCase, ByRef myBackgroundWorker As System.ComponentModel.BackgroundWorker, e As System.ComponentModel.DoWorkEventArgs)
		' Started only after the data is loaded and sorted, so it times the merge steps alone; the
		' result is read into elapsed at the end.
		Dim documentMergeStopwatch As New Stopwatch()
		Dim current_percent_complete As Integer
		myBackgroundWorker.ReportProgress(0)

		' One list per role plus two client lists. A selected person can land in one role list and
		' also in one client list, so the same person may be filled twice under different
		' prefixes.
		Dim purchaserArray As New ArrayList()
		Dim sellerArray As New ArrayList()
		Dim lenderArray As New ArrayList()
		Dim landlordArray As New ArrayList()
		Dim tenantArray As New ArrayList()
		Dim borrowerArray As New ArrayList()
		Dim mortgageeArray As New ArrayList()
		Dim brokerArray As New ArrayList()
		Dim escrowAgentArray As New ArrayList()
		Dim MyClientPersonArray As New ArrayList()
		Dim notMyClientPersonArray As New ArrayList()
		Dim allPeopleArray As New ArrayList()

		' GetProperty replaces the new instance straight away. The property is looked up by the
		' case's pReference, while money, deeds and people are looked up by the case index.
		Dim thisProperty As New RealEstate.Common.PropertyInfo()
		thisProperty = RealEstate.Common.PropertyInfo.GetProperty(theCase.pReference)
		Dim allMoneyArray As New ArrayList()
		Dim allDeedsArray As New ArrayList()
		allMoneyArray = RealEstate.Common.Money.GetAllMoney(theCase.index)
		allDeedsArray = RealEstate.Common.Deed.GetDeeds(theCase.index)

		allPeopleArray = RealEstate.Common.Person.GetPeople(theCase.index)

		' Persons whose reSelected is not True are ignored here, but they still count in
		' allPeopleArray.Count, which is the divisor for role progress below.
		For Each thisPerson As RealEstate.Common.Person In allPeopleArray
			If thisPerson.reSelected = True Then
				' reType must equal one of these exact strings. Any other value puts the person in
				' no role list, though they can still reach a client list below. The stored type
				' for escrow agents is "Escrow", while its range name is "EscrowAgents".
				Select Case thisPerson.reType
					Case "Purchaser"
						purchaserArray.Add(thisPerson)
					Case "Seller"
						sellerArray.Add(thisPerson)
					Case "Lender"
						lenderArray.Add(thisPerson)
					Case "Landlord"
						landlordArray.Add(thisPerson)
					Case "Tenant"
						tenantArray.Add(thisPerson)
					Case "Borrower"
						borrowerArray.Add(thisPerson)
					Case "Broker"
						brokerArray.Add(thisPerson)
					Case "Escrow"
						escrowAgentArray.Add(thisPerson)
					Case "Mortgagee"
						mortgageeArray.Add(thisPerson)
				End Select

				' Looked up for every selected person. An attorney id of 0 sends the person to
				' neither client list.
				Dim thisAttorney As RealEstate.Common.Attorney = RealEstate.Common.Attorney.GetAttorney(thisPerson.aReference)

				If thisAttorney.id <> 0 Then
					' The firm test is made on the attorney's bboNum: a pass puts the person in
					' MyClientPersonArray, anything else in notMyClientPersonArray.
					If Attorney.IsAttorneyInMyFirm(thisAttorney.bboNum) = True Then
						MyClientPersonArray.Add(thisPerson)
					Else
						notMyClientPersonArray.Add(thisPerson)
					End If
				End If
			End If
		Next

		'Start document merge stopwatch
		documentMergeStopwatch.Start()

		' Each named range is merged only when the template has it, and GemBox MailMerge.Execute
		' repeats that range once per item in the list. All eleven range merges run before the
		' cancellation check below, so a cancel requested meanwhile still lets them finish.
		If MergeUtils.MergeRangeExists("Purchasers") Then
			MergeUtils.docObject.MailMerge.Execute(purchaserArray, "Purchasers")
		End If
		If MergeUtils.MergeRangeExists("Sellers") Then
			MergeUtils.docObject.MailMerge.Execute(sellerArray, "Sellers")
		End If
		If MergeUtils.MergeRangeExists("Lenders") Then
			MergeUtils.docObject.MailMerge.Execute(lenderArray, "Lenders")
		End If
		If MergeUtils.MergeRangeExists("Landlords") Then
			MergeUtils.docObject.MailMerge.Execute(landlordArray, "Landlords")
		End If
		If MergeUtils.MergeRangeExists("Tenants") Then
			MergeUtils.docObject.MailMerge.Execute(tenantArray, "Tenants")
		End If
		If MergeUtils.MergeRangeExists("Borrowers") Then
			MergeUtils.docObject.MailMerge.Execute(borrowerArray, "Borrowers")
		End If
		If MergeUtils.MergeRangeExists("Mortgagees") Then
			MergeUtils.docObject.MailMerge.Execute(mortgageeArray, "Mortgagees")
		End If
		If MergeUtils.MergeRangeExists("Brokers") Then
			MergeUtils.docObject.MailMerge.Execute(brokerArray, "Brokers")
		End If
		If MergeUtils.MergeRangeExists("EscrowAgents") Then
			MergeUtils.docObject.MailMerge.Execute(escrowAgentArray, "EscrowAgents")
		End If
		If MergeUtils.MergeRangeExists("MyClients") Then
			MergeUtils.docObject.MailMerge.Execute(MyClientPersonArray, "MyClients")
		End If
		If MergeUtils.MergeRangeExists("NotMyClients") Then
			MergeUtils.docObject.MailMerge.Execute(notMyClientPersonArray, "NotMyClients")
		End If
		' First cancellation check; after this, each party loop checks again before filling each
		' person.
		If myBackgroundWorker.CancellationPending = True Then
			e.Cancel = True
			Exit Sub
		End If


		' Several names share a value so that templates written with either name are filled:
		' CaseDocket and CaseDocketNo take the docket number, and CaseDivision, CaseCounty and
		' CaseCourt all take the county. DoField also fills numbered copies such as CaseName1.
		DoField("CaseName", theCase.caseName)
		DoField("CaseDocket", theCase.docketNo)
		DoField("CaseDocketNo", theCase.docketNo)
		DoField("CaseDivision", theCase.county)
		DoField("CaseCounty", theCase.county)
		DoField("CaseCourt", theCase.county)

		' Date fields go through FillField directly, not DoField, so no numbered copies are
		' written for them. "d" gives the current culture's short date and the month name also
		' follows the current culture. "yy" always gives two digits, keeping a leading zero.
		MergeUtils.FillField("DateCurrent", Date.Today.ToString("d"))
		MergeUtils.FillField("DateNum", MergeUtils.GetDayOrdinal(Date.Today.Day))
		MergeUtils.FillField("DateMonth", Globalization.CultureInfo.CurrentCulture.DateTimeFormat.GetMonthName((Date.Today.Month)))
		MergeUtils.FillField("DateYear", CStr(Date.Today.Year))
		MergeUtils.FillField("TwoDigitYear", Date.Today.ToString("yy"))

		' Hands the case county to MergeUtils for the court address fields.
		MergeUtils.FillMACourtAddress(theCase.county)

		'Property
		myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")
		' Property fields use the fixed PR prefix because the case carries a single property
		' record.
		FillProperty(thisProperty)

		' Money records map to field prefixes by reType: "Mortgage" uses no prefix,
		' "OtherMortgage" uses OM and "Financing" uses FI; other types are skipped. Two records of
		' the same type write to the same field names, one after the other in list order.
		For Each thisMoney As RealEstate.Common.Money In allMoneyArray
			Select Case thisMoney.reType
				Case "Mortgage"
					FillMortage("", thisMoney)
				Case "OtherMortgage"
					FillMortage("OM", thisMoney)
				Case "Financing"
					FillMortage("FI", thisMoney)
			End Select
		Next

		' Only the first deed is merged, with no prefix; a case with no deeds leaves the deed
		' fields untouched.
		If allDeedsArray.Count > 0 Then
			FillDeed("", allDeedsArray.Item(0))
		End If

		'People
		Dim party_number As Integer = 1
		' Every role loop has the same shape. It checks cancellation, bumps the shared counter and
		' reports progress. It then fills the party under the role prefix plus a 1-based position
		' (P1, P2, ...) and writes the group's name list. party_number resets before each group,
		' while current_percent_complete keeps counting across all role groups.
		For Each thisParty As RealEstate.Common.Person In purchaserArray
			If myBackgroundWorker.CancellationPending = True Then
				e.Cancel = True
				Exit Sub
			End If
			current_percent_complete += 1
			' Progress is the running count over every person loaded, selected or not. With 8
			' people loaded and the third party filled, 3 / 8 * 100 = 37.5, and CInt rounds half
			' to even, giving 38. When some loaded people are unselected, the figure stays below
			' 100 until the final report. The body runs only when a person exists, so the divisor
			' is never zero here.
			Dim progress_percent As Integer = CInt(current_percent_complete / allPeopleArray.Count * 100)
			myBackgroundWorker.ReportProgress(progress_percent)

			FillParty("P" & party_number, thisParty)
			' MakeNameList walks the whole group, so every pass writes the same joined text, for
			' example "A, B" for two purchasers.
			DoField("PNames", MakeNameList(purchaserArray))
			party_number += 1
		Next

		' Sets the group-level dropdowns under the bare prefix (P, not P1). The 1 passed as gender
		' becomes the string "1". A group of one, or an empty group, therefore gets index 0, and
		' two or more get index 2.
		FillPartyDropdowns("P", 1, purchaserArray.Count)

		party_number = 1
		For Each thisParty As RealEstate.Common.Person In sellerArray
			If myBackgroundWorker.CancellationPending = True Then
				e.Cancel = True
				Exit Sub
			End If
			current_percent_complete += 1
			Dim progress_percent As Integer = CInt(current_percent_complete / allPeopleArray.Count * 100)
			myBackgroundWorker.ReportProgress(progress_percent)

			FillParty("S" & party_number, thisParty)
			DoField("SNames", MakeNameList(sellerArray))
			party_number += 1
		Next

		FillPartyDropdowns("S", 1, sellerArray.Count)

		party_number = 1
		For Each thisParty As RealEstate.Common.Person In lenderArray
			If myBackgroundWorker.CancellationPending = True Then
				e.Cancel = True
				Exit Sub
			End If
			current_percent_complete += 1
			Dim progress_percent As Integer = CInt(current_percent_complete / allPeopleArray.Count * 100)
			myBackgroundWorker.ReportProgress(progress_percent)

			FillParty("L" & party_number, thisParty)
			DoField("LNames", MakeNameList(lenderArray))
			party_number += 1
		Next

		FillPartyDropdowns("L", 1, lenderArray.Count)

		party_number = 1
		For Each thisParty As RealEstate.Common.Person In landlordArray
			If myBackgroundWorker.CancellationPending = True Then
				e.Cancel = True
				Exit Sub
			End If
			current_percent_complete += 1
			Dim progress_percent As Integer = CInt(current_percent_complete / allPeopleArray.Count * 100)
			myBackgroundWorker.ReportProgress(progress_percent)

			FillParty("LL" & party_number, thisParty)
			DoField("LLNames", MakeNameList(landlordArray))
			party_number += 1
		Next

		FillPartyDropdowns("LL", 1, landlordArray.Count)

		party_number = 1
		For Each thisParty As RealEstate.Common.Person In tenantArray
			If myBackgroundWorker.CancellationPending = True Then
				e.Cancel = True
				Exit Sub
			End If
			current_percent_complete += 1
			Dim progress_percent As Integer = CInt(current_percent_complete / allPeopleArray.Count * 100)
			myBackgroundWorker.ReportProgress(progress_percent)

			FillParty("TN" & party_number, thisParty)
			DoField("TNNames", MakeNameList(tenantArray))
			party_number += 1
		Next

		FillPartyDropdowns("TN", 1, tenantArray.Count)

		party_number = 1
		For Each thisParty As RealEstate.Common.Person In borrowerArray
			If myBackgroundWorker.CancellationPending = True Then
				e.Cancel = True
				Exit Sub
			End If
			current_percent_complete += 1
			Dim progress_percent As Integer = CInt(current_percent_complete / allPeopleArray.Count * 100)
			myBackgroundWorker.ReportProgress(progress_percent)

			FillParty("B" & party_number, thisParty)
			DoField("BNames", MakeNameList(borrowerArray))
			party_number += 1
		Next

		FillPartyDropdowns("B", 1, borrowerArray.Count)

		party_number = 1
		For Each thisParty As RealEstate.Common.Person In mortgageeArray
			If myBackgroundWorker.CancellationPending = True Then
				e.Cancel = True
				Exit Sub
			End If
			current_percent_complete += 1
			Dim progress_percent As Integer = CInt(current_percent_complete / allPeopleArray.Count * 100)
			myBackgroundWorker.ReportProgress(progress_percent)

			FillParty("M" & party_number, thisParty)
			DoField("MNames", MakeNameList(mortgageeArray))
			party_number += 1
		Next

		FillPartyDropdowns("M", 1, mortgageeArray.Count)

		party_number = 1
		For Each thisParty As RealEstate.Common.Person In brokerArray
			If myBackgroundWorker.CancellationPending = True Then
				e.Cancel = True
				Exit Sub
			End If
			current_percent_complete += 1
			Dim progress_percent As Integer = CInt(current_percent_complete / allPeopleArray.Count * 100)
			myBackgroundWorker.ReportProgress(progress_percent)

			FillParty("BR" & party_number, thisParty)
			DoField("BRNames", MakeNameList(brokerArray))
			party_number += 1
		Next

		FillPartyDropdowns("BR", 1, brokerArray.Count)

		party_number = 1
		For Each thisParty As RealEstate.Common.Person In escrowAgentArray
			If myBackgroundWorker.CancellationPending = True Then
				e.Cancel = True
				Exit Sub
			End If
			current_percent_complete += 1
			Dim progress_percent As Integer = CInt(current_percent_complete / allPeopleArray.Count * 100)
			myBackgroundWorker.ReportProgress(progress_percent)

			FillParty("EA" & party_number, thisParty)
			DoField("EANames", MakeNameList(escrowAgentArray))
			party_number += 1
		Next

		FillPartyDropdowns("EA", 1, escrowAgentArray.Count)

		' The client phase restarts the bar at 0 and divides by the client list's own size rather
		' than by everyone loaded.
		current_percent_complete = 0
		myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")
		party_number = 1
		' Clients are numbered by their order in MyClientPersonArray, independent of their role
		' position, so a person filled as P2 may also be filled as C1.
		For Each thisParty As RealEstate.Common.Person In MyClientPersonArray
			If myBackgroundWorker.CancellationPending = True Then
				e.Cancel = True
				Exit Sub
			Else
				current_percent_complete += 1
				' For 4 clients the reports are 25, 50, 75 and 100.
				Dim progress_percent As Integer = CInt(current_percent_complete / MyClientPersonArray.Count * 100)
				myBackgroundWorker.ReportProgress(progress_percent)
			End If

			FillParty("C" & party_number, thisParty)
			' Marks the role checkbox for this client, such as C2S for a seller in position 2.
			' Only these five roles have a checkbox; landlords, tenants, brokers, escrow agents
			' and people with no listed role get none.
			Select Case thisParty.reType
				Case "Purchaser"
					MergeUtils.FillCheckbox("C" & party_number & "P", True)
				Case "Seller"
					MergeUtils.FillCheckbox("C" & party_number & "S", True)
				Case "Lender"
					MergeUtils.FillCheckbox("C" & party_number & "L", True)
				Case "Borrower"
					MergeUtils.FillCheckbox("C" & party_number & "B", True)
				Case "Mortgagee"
					MergeUtils.FillCheckbox("C" & party_number & "M", True)
			End Select
			DoField("CNames", MakeNameList(MyClientPersonArray))
			party_number += 1
		Next

		' Group dropdowns for C follow the same count rule as the role groups.
		FillPartyDropdowns("C", 1, MyClientPersonArray.Count)

		current_percent_complete = 0
		myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")
		party_number = 1
		For Each thisParty As RealEstate.Common.Person In notMyClientPersonArray
			If myBackgroundWorker.CancellationPending = True Then
				e.Cancel = True
				Exit Sub
			Else
				current_percent_complete += 1
				Dim progress_percent As Integer = CInt(current_percent_complete / notMyClientPersonArray.Count * 100)
				myBackgroundWorker.ReportProgress(progress_percent)
			End If

			' Non-client parties use the NMC prefix and get no role checkbox.
			FillParty("NMC" & party_number, thisParty)
			DoField("NMCNames", MakeNameList(notMyClientPersonArray))
			party_number += 1
		Next

		FillPartyDropdowns("NMC", 1, notMyClientPersonArray.Count)

		' Forces the bar to 100 whatever the earlier phases reached.
		myBackgroundWorker.ReportProgress(100)

		'Stop document merge stopwatch
		documentMergeStopwatch.Stop()
		Dim elapsed As TimeSpan = documentMergeStopwatch.Elapsed

	End Sub

	''' <summary>
	''' Spreadsheet counterpart of MergeDocument, with the same loading and sorting. Values go to
	''' named cells through FillCell, with no mail-merge ranges, checkboxes, dropdowns or numbered
	''' copies. Several prefixes differ from the document path (PU, SE, LE, BO, MO and CL instead of
	''' P, S, L, B, M and C), so a spreadsheet template must use these names.
	''' </summary>
	Friend Sub MergeSpreadsheet(ByRef theCase As BranoBexDB.TLCase, ByRef myBackgroundWorker As System.ComponentModel.BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs)
		Dim documentMergeStopwatch As New Stopwatch()
		Dim current_percent_complete As Integer
		myBackgroundWorker.ReportProgress(0)

		Dim purchaserArray As New ArrayList()
		Dim sellerArray As New ArrayList()
		Dim lenderArray As New ArrayList()
		Dim landlordArray As New ArrayList()
		Dim tenantArray As New ArrayList()
		Dim borrowerArray As New ArrayList()
		Dim mortgageeArray As New ArrayList()
		Dim brokerArray As New ArrayList()
		Dim escrowAgentArray As New ArrayList()
		Dim MyClientPersonArray As New ArrayList()
		Dim notMyClientPersonArray As New ArrayList()
		Dim allPeopleArray As New ArrayList()

		Dim thisProperty As New RealEstate.Common.PropertyInfo()
		thisProperty = RealEstate.Common.PropertyInfo.GetProperty(theCase.pReference)
		Dim allMoneyArray As New ArrayList()
		Dim allDeedsArray As New ArrayList()
		allMoneyArray = RealEstate.Common.Money.GetAllMoney(theCase.index)
		allDeedsArray = RealEstate.Common.Deed.GetDeeds(theCase.index)

		allPeopleArray = RealEstate.Common.Person.GetPeople(theCase.index)

		For Each thisPerson As RealEstate.Common.Person In allPeopleArray
			If thisPerson.reSelected = True Then
				Select Case thisPerson.reType
					Case "Purchaser"
						purchaserArray.Add(thisPerson)
					Case "Seller"
						sellerArray.Add(thisPerson)
					Case "Lender"
						lenderArray.Add(thisPerson)
					Case "Landlord"
						landlordArray.Add(thisPerson)
					Case "Tenant"
						tenantArray.Add(thisPerson)
					Case "Borrower"
						borrowerArray.Add(thisPerson)
					Case "Broker"
						brokerArray.Add(thisPerson)
					Case "Escrow"
						escrowAgentArray.Add(thisPerson)
					Case "Mortgagee"
						mortgageeArray.Add(thisPerson)
				End Select

				Dim thisAttorney As RealEstate.Common.Attorney = RealEstate.Common.Attorney.GetAttorney(thisPerson.aReference)

				If thisAttorney.id <> 0 Then
					If Attorney.IsAttorneyInMyFirm(thisAttorney.bboNum) = True Then
						MyClientPersonArray.Add(thisPerson)
					Else
						notMyClientPersonArray.Add(thisPerson)
					End If
				End If
			End If
		Next

		'Start document merge stopwatch
		documentMergeStopwatch.Start()

		' Here the first cancellation check comes before any cell is written, since there is no
		' range merge step.
		If myBackgroundWorker.CancellationPending = True Then
			e.Cancel = True
			Exit Sub
		End If

		' Same shared names as the document path: one docket value goes to two cells and the
		' county goes to three.
		MergeUtils.FillCell("CaseName", theCase.caseName)
		MergeUtils.FillCell("CaseDocket", theCase.docketNo)
		MergeUtils.FillCell("CaseDocketNo", theCase.docketNo)
		MergeUtils.FillCell("CaseDivision", theCase.county)
		MergeUtils.FillCell("CaseCounty", theCase.county)
		MergeUtils.FillCell("CaseCourt", theCase.county)

		MergeUtils.FillCell("DateCurrent", Date.Today.ToString("d"))
		MergeUtils.FillCell("DateNum", MergeUtils.GetDayOrdinal(Date.Today.Day))
		MergeUtils.FillCell("DateMonth", Globalization.CultureInfo.CurrentCulture.DateTimeFormat.GetMonthName((Date.Today.Month)))
		MergeUtils.FillCell("DateYear", CStr(Date.Today.Year))
		MergeUtils.FillCell("TwoDigitYear", Date.Today.ToString("yy"))

		' Spreadsheet variant of the court address fill, taking the same county value.
		MergeUtils.FillMACourtAddressExcel(theCase.county)

		'Property
		myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")
		' Property, money and deed cells keep the same prefixes as the document path (PR, none,
		' OM, FI).
		FillPropertyExcel(thisProperty)

		For Each thisMoney As RealEstate.Common.Money In allMoneyArray
			Select Case thisMoney.reType
				Case "Mortgage"
					FillMortageExcel("", thisMoney)
				Case "OtherMortgage"
					FillMortageExcel("OM", thisMoney)
				Case "Financing"
					FillMortageExcel("FI", thisMoney)
			End Select
		Next

		If allDeedsArray.Count > 0 Then
			FillDeedExcel("", allDeedsArray.Item(0))
		End If

		'People
		Dim party_number As Integer = 1
		' Same loop shape and shared progress counter as the document path, but each cell is
		' written once, by its exact name.
		For Each thisParty As RealEstate.Common.Person In purchaserArray
			If myBackgroundWorker.CancellationPending = True Then
				e.Cancel = True
				Exit Sub
			End If
			current_percent_complete += 1
			Dim progress_percent As Integer = CInt(current_percent_complete / allPeopleArray.Count * 100)
			myBackgroundWorker.ReportProgress(progress_percent)

			' Purchasers use PU here rather than P, so the first one fills PU1FullName and its
			' attorney PU1AFullName.
			FillPartyExcel("PU" & party_number, thisParty)
			' Rewritten on each pass; every write holds the full comma-separated list of the
			' group.
			MergeUtils.FillCell("PUNames", MakeNameList(purchaserArray))
			party_number += 1
		Next

		party_number = 1
		For Each thisParty As RealEstate.Common.Person In sellerArray
			If myBackgroundWorker.CancellationPending = True Then
				e.Cancel = True
				Exit Sub
			End If
			current_percent_complete += 1
			Dim progress_percent As Integer = CInt(current_percent_complete / allPeopleArray.Count * 100)
			myBackgroundWorker.ReportProgress(progress_percent)

			FillPartyExcel("SE" & party_number, thisParty)
			MergeUtils.FillCell("SENames", MakeNameList(sellerArray))
			party_number += 1
		Next

		party_number = 1
		For Each thisParty As RealEstate.Common.Person In lenderArray
			If myBackgroundWorker.CancellationPending = True Then
				e.Cancel = True
				Exit Sub
			End If
			current_percent_complete += 1
			Dim progress_percent As Integer = CInt(current_percent_complete / allPeopleArray.Count * 100)
			myBackgroundWorker.ReportProgress(progress_percent)

			FillPartyExcel("LE" & party_number, thisParty)
			MergeUtils.FillCell("LENames", MakeNameList(lenderArray))
			party_number += 1
		Next

		party_number = 1
		For Each thisParty As RealEstate.Common.Person In landlordArray
			If myBackgroundWorker.CancellationPending = True Then
				e.Cancel = True
				Exit Sub
			End If
			current_percent_complete += 1
			Dim progress_percent As Integer = CInt(current_percent_complete / allPeopleArray.Count * 100)
			myBackgroundWorker.ReportProgress(progress_percent)

			FillPartyExcel("LL" & party_number, thisParty)
			MergeUtils.FillCell("LLNames", MakeNameList(landlordArray))
			party_number += 1
		Next

		party_number = 1
		For Each thisParty As RealEstate.Common.Person In tenantArray
			If myBackgroundWorker.CancellationPending = True Then
				e.Cancel = True
				Exit Sub
			End If
			current_percent_complete += 1
			Dim progress_percent As Integer = CInt(current_percent_complete / allPeopleArray.Count * 100)
			myBackgroundWorker.ReportProgress(progress_percent)

			FillPartyExcel("TN" & party_number, thisParty)
			MergeUtils.FillCell("TNNames", MakeNameList(tenantArray))
			party_number += 1
		Next

		party_number = 1
		For Each thisParty As RealEstate.Common.Person In borrowerArray
			If myBackgroundWorker.CancellationPending = True Then
				e.Cancel = True
				Exit Sub
			End If
			current_percent_complete += 1
			Dim progress_percent As Integer = CInt(current_percent_complete / allPeopleArray.Count * 100)
			myBackgroundWorker.ReportProgress(progress_percent)

			FillPartyExcel("BO" & party_number, thisParty)
			MergeUtils.FillCell("BONames", MakeNameList(borrowerArray))
			party_number += 1
		Next

		party_number = 1
		For Each thisParty As RealEstate.Common.Person In mortgageeArray
			If myBackgroundWorker.CancellationPending = True Then
				e.Cancel = True
				Exit Sub
			End If
			current_percent_complete += 1
			Dim progress_percent As Integer = CInt(current_percent_complete / allPeopleArray.Count * 100)
			myBackgroundWorker.ReportProgress(progress_percent)

			FillPartyExcel("MO" & party_number, thisParty)
			MergeUtils.FillCell("MONames", MakeNameList(mortgageeArray))
			party_number += 1
		Next

		party_number = 1
		For Each thisParty As RealEstate.Common.Person In brokerArray
			If myBackgroundWorker.CancellationPending = True Then
				e.Cancel = True
				Exit Sub
			End If
			current_percent_complete += 1
			Dim progress_percent As Integer = CInt(current_percent_complete / allPeopleArray.Count * 100)
			myBackgroundWorker.ReportProgress(progress_percent)

			FillPartyExcel("BR" & party_number, thisParty)
			MergeUtils.FillCell("BRNames", MakeNameList(brokerArray))
			party_number += 1
		Next

		party_number = 1
		For Each thisParty As RealEstate.Common.Person In escrowAgentArray
			If myBackgroundWorker.CancellationPending = True Then
				e.Cancel = True
				Exit Sub
			End If
			current_percent_complete += 1
			Dim progress_percent As Integer = CInt(current_percent_complete / allPeopleArray.Count * 100)
			myBackgroundWorker.ReportProgress(progress_percent)

			FillPartyExcel("EA" & party_number, thisParty)
			MergeUtils.FillCell("EANames", MakeNameList(escrowAgentArray))
			party_number += 1
		Next

		' The client phase resets progress exactly as in MergeDocument.
		current_percent_complete = 0
		myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")
		party_number = 1
		For Each thisParty As RealEstate.Common.Person In MyClientPersonArray
			If myBackgroundWorker.CancellationPending = True Then
				e.Cancel = True
				Exit Sub
			Else
				current_percent_complete += 1
				Dim progress_percent As Integer = CInt(current_percent_complete / MyClientPersonArray.Count * 100)
				myBackgroundWorker.ReportProgress(progress_percent)
			End If

			' Clients use the CL prefix here, and no role checkbox is set in the spreadsheet.
			FillPartyExcel("CL" & party_number, thisParty)
			MergeUtils.FillCell("CLNames", MakeNameList(MyClientPersonArray))
			party_number += 1
		Next

		current_percent_complete = 0
		myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")
		party_number = 1
		For Each thisParty As RealEstate.Common.Person In notMyClientPersonArray
			If myBackgroundWorker.CancellationPending = True Then
				e.Cancel = True
				Exit Sub
			Else
				current_percent_complete += 1
				Dim progress_percent As Integer = CInt(current_percent_complete / notMyClientPersonArray.Count * 100)
				myBackgroundWorker.ReportProgress(progress_percent)
			End If

			FillPartyExcel("NMC" & party_number, thisParty)
			MergeUtils.FillCell("NMCNames", MakeNameList(notMyClientPersonArray))
			party_number += 1
		Next

		myBackgroundWorker.ReportProgress(100)

		'Stop document merge stopwatch
		documentMergeStopwatch.Stop()
		Dim elapsed As TimeSpan = documentMergeStopwatch.Elapsed

	End Sub

	''' <summary>
	''' Fills every field for one person under field_prefix, for example P1FullName. It then sets
	''' the gender-driven salutations, checkboxes and dropdowns. Last, it writes the person's
	''' attorney under field_prefix plus "A", such as P1AFullName. Every name passes through
	''' DoField, so numbered copies such as P1NameL1 are filled too.
	''' </summary>
	Private Sub FillParty(ByVal field_prefix As String, ByRef thisParty As RealEstate.Common.Person)
		' FullName and NameFML carry the same fml value, so either name works in a template.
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
		DoField(field_prefix & "CityStateZip", thisParty.CityStateZip)
		DoField(field_prefix & "County", thisParty.county)
		' The four AddressString names down to AddressStr, and StAddr, all receive StreetAddress;
		' AddressStringLong and FullStAddr receive the longer AddressString.
		DoField(field_prefix & "AddressString", thisParty.StreetAddress)
		DoField(field_prefix & "AddressStrin", thisParty.StreetAddress)
		DoField(field_prefix & "AddressStri", thisParty.StreetAddress)
		DoField(field_prefix & "AddressStr", thisParty.StreetAddress)
		DoField(field_prefix & "AddressStringLong", thisParty.AddressString)
		DoField(field_prefix & "AddressBlock", thisParty.AddressBlock)
		' The name and the address block are joined with a vertical tab here, whereas
		' FillPartyExcel uses CR LF.
		DoField(field_prefix & "NameAddressBlock", thisParty.fml & vbVerticalTab & thisParty.AddressBlock)
		DoField(field_prefix & "CityStateZ", thisParty.CityStateZip)
		DoField(field_prefix & "StAddr", thisParty.StreetAddress)
		DoField(field_prefix & "FullStAddr", thisParty.AddressString)
		DoField(field_prefix & "BlkAddr", thisParty.AddressBlock)
		DoField(field_prefix & "Phone", thisParty.phone)
		DoField(field_prefix & "DOB", thisParty.dob)
		DoField(field_prefix & "TaxID", thisParty.taxID)
		DoField(field_prefix & "SSN", thisParty.ssn)
		DoField(field_prefix & "Position", thisParty.reType)
		DoField(field_prefix & "Age", thisParty.age)

		' Gender is the string code "0" or "1". Any other value, including empty, gets no title
		' and the GN checkbox. The title and the name are joined with a space.
		Select Case thisParty.gender
			Case "0"
				DoField(field_prefix & "NameFMLSalut", "Ms. " & thisParty.fml)
				DoField(field_prefix & "NameLSalut", "Ms. " & thisParty.lastName)
				MergeUtils.FillCheckbox(field_prefix & "GF", True)
			Case "1"
				DoField(field_prefix & "NameFMLSalut", "Mr. " & thisParty.fml)
				DoField(field_prefix & "NameLSalut", "Mr. " & thisParty.lastName)
				MergeUtils.FillCheckbox(field_prefix & "GM", True)
			Case Else
				DoField(field_prefix & "NameFMLSalut", thisParty.fml)
				DoField(field_prefix & "NameLSalut", thisParty.lastName)
				MergeUtils.FillCheckbox(field_prefix & "GN", True)
		End Select

		' Called with a count of 1, so gender alone decides the per-person dropdowns: "0" gives
		' index 1, "1" gives index 0 and anything else gives index 2.
		FillPartyDropdowns(field_prefix, thisParty.gender, 1)

		' The attorney is fetched again by aReference. FillAttorney writes whatever record comes
		' back, since no id test is made at this point.
		Dim myAttorney As RealEstate.Common.Attorney = RealEstate.Common.Attorney.GetAttorney(thisParty.aReference)
		FillAttorney(field_prefix & "A", myAttorney)
	End Sub

	''' <summary>
	''' Cell version of FillParty with the same names, minus the short forms CityStateZ, StAddr,
	''' FullStAddr and BlkAddr. It sets no checkboxes or dropdowns.
	''' </summary>
	Private Sub FillPartyExcel(ByVal field_prefix As String, ByRef thisParty As RealEstate.Common.Person)
		MergeUtils.FillCell(field_prefix & "FullName", thisParty.fml)
		MergeUtils.FillCell(field_prefix & "NameFML", thisParty.fml)
		MergeUtils.FillCell(field_prefix & "NameLFM", thisParty.lfm)
		MergeUtils.FillCell(field_prefix & "NameF", thisParty.firstName)
		MergeUtils.FillCell(field_prefix & "NameM", thisParty.middleName)
		MergeUtils.FillCell(field_prefix & "NameL", thisParty.lastName)
		MergeUtils.FillCell(field_prefix & "Address1", thisParty.address1)
		MergeUtils.FillCell(field_prefix & "Address2", thisParty.address2)
		MergeUtils.FillCell(field_prefix & "City", thisParty.city)
		MergeUtils.FillCell(field_prefix & "State", thisParty.state)
		MergeUtils.FillCell(field_prefix & "StateFull", thisParty.stateFull)
		MergeUtils.FillCell(field_prefix & "Zip", thisParty.zip)
		MergeUtils.FillCell(field_prefix & "CityStateZip", thisParty.CityStateZip)
		MergeUtils.FillCell(field_prefix & "County", thisParty.county)
		MergeUtils.FillCell(field_prefix & "AddressString", thisParty.StreetAddress)
		MergeUtils.FillCell(field_prefix & "AddressStrin", thisParty.StreetAddress)
		MergeUtils.FillCell(field_prefix & "AddressStri", thisParty.StreetAddress)
		MergeUtils.FillCell(field_prefix & "AddressStr", thisParty.StreetAddress)
		MergeUtils.FillCell(field_prefix & "AddressStringLong", thisParty.AddressString)
		MergeUtils.FillCell(field_prefix & "AddressBlock", thisParty.AddressBlock)
		' CR LF separates the name from the address block inside the cell.
		MergeUtils.FillCell(field_prefix & "NameAddressBlock", thisParty.fml & vbCrLf & thisParty.AddressBlock)
		MergeUtils.FillCell(field_prefix & "Phone", thisParty.phone)
		MergeUtils.FillCell(field_prefix & "DOB", thisParty.dob)
		MergeUtils.FillCell(field_prefix & "TaxID", thisParty.taxID)
		MergeUtils.FillCell(field_prefix & "SSN", thisParty.ssn)
		MergeUtils.FillCell(field_prefix & "Position", thisParty.reType)
		MergeUtils.FillCell(field_prefix & "Age", thisParty.age)

		' Same salutation rule as FillParty: "0" puts "Ms. " in front, "1" puts "Mr. " in front
		' and any other value leaves the name bare.
		Select Case thisParty.gender
			Case "0"
				MergeUtils.FillCell(field_prefix & "NameFMLSalut", "Ms. " & thisParty.fml)
				MergeUtils.FillCell(field_prefix & "NameLSalut", "Ms. " & thisParty.lastName)
			Case "1"
				MergeUtils.FillCell(field_prefix & "NameFMLSalut", "Mr. " & thisParty.fml)
				MergeUtils.FillCell(field_prefix & "NameLSalut", "Mr. " & thisParty.lastName)
			Case Else
				MergeUtils.FillCell(field_prefix & "NameFMLSalut", thisParty.fml)
				MergeUtils.FillCell(field_prefix & "NameLSalut", thisParty.lastName)
		End Select

		' Attorney cells use field_prefix plus "A", such as PUAFullName.
		Dim myAttorney As RealEstate.Common.Attorney = RealEstate.Common.Attorney.GetAttorney(thisParty.aReference)
		FillAttorneyExcel(field_prefix & "A", myAttorney)
	End Sub

	''' <summary>
	''' Chooses one index for the Pronoun, PPronoun and Plural dropdowns under field_prefix. More
	''' than one party always gives index 2. A count of 0 or 1 lets the gender string decide: "0"
	''' gives 1, "1" gives 0 and any other value gives 2.
	''' </summary>
	Private Sub FillPartyDropdowns(ByVal field_prefix As String, ByVal party_gender As String, ByVal party_count As Integer)
		If party_count > 1 Then
			MergeUtils.FillDropdown(field_prefix & "Pronoun", 2)
			MergeUtils.FillDropdown(field_prefix & "PPronoun", 2)
			MergeUtils.FillDropdown(field_prefix & "Plural", 2)
		Else
			Select Case party_gender
				Case "0"
					MergeUtils.FillDropdown(field_prefix & "Pronoun", 1)
					MergeUtils.FillDropdown(field_prefix & "PPronoun", 1)
					MergeUtils.FillDropdown(field_prefix & "Plural", 1)
				Case "1"
					MergeUtils.FillDropdown(field_prefix & "Pronoun", 0)
					MergeUtils.FillDropdown(field_prefix & "PPronoun", 0)
					MergeUtils.FillDropdown(field_prefix & "Plural", 0)
				Case Else
					MergeUtils.FillDropdown(field_prefix & "Pronoun", 2)
					MergeUtils.FillDropdown(field_prefix & "PPronoun", 2)
					MergeUtils.FillDropdown(field_prefix & "Plural", 2)
			End Select
		End If
	End Sub

	''' <summary>
	''' Writes one attorney's fields under the given prefix. Several names share one value, such as
	''' FullName, NameFML and Name, or BBONum and BBO.
	''' </summary>
	Private Sub FillAttorney(ByVal field_prefix As String, ByRef thisParty As RealEstate.Common.Attorney)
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
		' AddressBlockShort and BlkAddr take AddressBlock, while AddressBlock itself takes
		' AttorneyAddressBlock, so those fields can hold different text.
		DoField(field_prefix & "AddressBlockShort", thisParty.AddressBlock)
		DoField(field_prefix & "AddressBlock", thisParty.AttorneyAddressBlock)
		DoField(field_prefix & "CityStateZip", thisParty.CityStateZip)
		DoField(field_prefix & "CityStateZ", thisParty.CityStateZip)
		DoField(field_prefix & "StAddr", thisParty.StreetAddress)
		DoField(field_prefix & "FullStAddr", thisParty.AddressString)
		DoField(field_prefix & "BlkAddr", thisParty.AddressBlock)
		' The phone, fax and email names are written in lower case, unlike the other attorney
		' fields.
		DoField(field_prefix & "BBONum", thisParty.bboNum)
		DoField(field_prefix & "BBO", thisParty.bboNum)
		DoField(field_prefix & "phone", thisParty.phone)
		DoField(field_prefix & "fax", thisParty.fax)
		DoField(field_prefix & "email", thisParty.email)
	End Sub

	''' <summary>
	''' Cell version of FillAttorney. It omits CityStateZ, StAddr, FullStAddr and BlkAddr, and it
	''' adds lower-case firm and firmName cells after the capitalised ones.
	''' </summary>
	Private Sub FillAttorneyExcel(ByVal field_prefix As String, ByRef thisParty As RealEstate.Common.Attorney)
		MergeUtils.FillCell(field_prefix & "FullName", thisParty.fullName)
		MergeUtils.FillCell(field_prefix & "NameFML", thisParty.fullName)
		MergeUtils.FillCell(field_prefix & "Name", thisParty.fullName)
		MergeUtils.FillCell(field_prefix & "FirmName", thisParty.firmName)
		MergeUtils.FillCell(field_prefix & "Firm", thisParty.firmName)
		MergeUtils.FillCell(field_prefix & "Address1", thisParty.address1)
		MergeUtils.FillCell(field_prefix & "Address2", thisParty.address2)
		MergeUtils.FillCell(field_prefix & "City", thisParty.city)
		MergeUtils.FillCell(field_prefix & "State", thisParty.state)
		MergeUtils.FillCell(field_prefix & "StateFull", thisParty.stateFull)
		MergeUtils.FillCell(field_prefix & "Zip", thisParty.zip)
		MergeUtils.FillCell(field_prefix & "AddressString", thisParty.StreetAddress)
		MergeUtils.FillCell(field_prefix & "AddressStrin", thisParty.StreetAddress)
		MergeUtils.FillCell(field_prefix & "AddressStri", thisParty.StreetAddress)
		MergeUtils.FillCell(field_prefix & "AddressStr", thisParty.StreetAddress)
		MergeUtils.FillCell(field_prefix & "AddressStringLong", thisParty.AddressString)
		MergeUtils.FillCell(field_prefix & "AddressBlockShort", thisParty.AddressBlock)
		MergeUtils.FillCell(field_prefix & "AddressBlock", thisParty.AttorneyAddressBlock)
		MergeUtils.FillCell(field_prefix & "CityStateZip", thisParty.CityStateZip)
		MergeUtils.FillCell(field_prefix & "BBONum", thisParty.bboNum)
		MergeUtils.FillCell(field_prefix & "BBO", thisParty.bboNum)
		MergeUtils.FillCell(field_prefix & "phone", thisParty.phone)
		MergeUtils.FillCell(field_prefix & "fax", thisParty.fax)
		MergeUtils.FillCell(field_prefix & "email", thisParty.email)
		MergeUtils.FillCell(field_prefix & "firm", thisParty.firmName)
		MergeUtils.FillCell(field_prefix & "firmName", thisParty.firmName)
	End Sub

	''' <summary>
	''' Writes the single property record under the PR prefix; PRDOC takes the closing date.
	''' </summary>
	Private Sub FillProperty(ByRef thisProperty As RealEstate.Common.PropertyInfo)
		DoField("PRName", thisProperty.name)
		DoField("PRAddress1", thisProperty.address1)
		DoField("PRAddress2", thisProperty.address2)
		DoField("PRCity", thisProperty.city)
		DoField("PRState", thisProperty.state)
		DoField("PRStateFull", thisProperty.stateFull)
		DoField("PRZip", thisProperty.zip)
		DoField("PRCounty", thisProperty.county)
		DoField("PRCityStateZip", thisProperty.CityStateZip)
		DoField("PRAddressString", thisProperty.StreetAddress)
		DoField("PRAddressStrin", thisProperty.StreetAddress)
		DoField("PRAddressStri", thisProperty.StreetAddress)
		DoField("PRAddressStr", thisProperty.StreetAddress)
		DoField("PRAddressStringLong", thisProperty.AddressString)
		DoField("PRAddressBlock", thisProperty.AddressBlock)
		DoField("PRUnitNum", thisProperty.unitNum)
		DoField("PRRegName", thisProperty.regName)
		DoField("PRRegBook", thisProperty.regBook)
		DoField("PRRegPage", thisProperty.regPage)
		DoField("PRRegCert", thisProperty.regCert)
		DoField("PRDOC", thisProperty.closingDate)
		DoField("PRDescription", thisProperty.description)
		DoField("PREncumbrances", thisProperty.encumbrances)
		DoField("PRTitleNum", thisProperty.titleNum)
		DoField("PRTitleDistrict", thisProperty.titleDistrict)
		DoField("PRTitleCounty", thisProperty.titleCounty)
		DoField("PRTitleBook", thisProperty.titleBook)
		DoField("PRTitlePage", thisProperty.titlePage)
		DoField("PRTitleDocNum", thisProperty.titleDocNum)
	End Sub

	''' <summary>
	''' Same PR names as FillProperty, each written once with no numbered copies.
	''' </summary>
	Private Sub FillPropertyExcel(ByRef thisProperty As RealEstate.Common.PropertyInfo)
		MergeUtils.FillCell("PRName", thisProperty.name)
		MergeUtils.FillCell("PRAddress1", thisProperty.address1)
		MergeUtils.FillCell("PRAddress2", thisProperty.address2)
		MergeUtils.FillCell("PRCity", thisProperty.city)
		MergeUtils.FillCell("PRState", thisProperty.state)
		MergeUtils.FillCell("PRStateFull", thisProperty.stateFull)
		MergeUtils.FillCell("PRZip", thisProperty.zip)
		MergeUtils.FillCell("PRCounty", thisProperty.county)
		MergeUtils.FillCell("PRCityStateZip", thisProperty.CityStateZip)
		MergeUtils.FillCell("PRAddressString", thisProperty.StreetAddress)
		MergeUtils.FillCell("PRAddressStrin", thisProperty.StreetAddress)
		MergeUtils.FillCell("PRAddressStri", thisProperty.StreetAddress)
		MergeUtils.FillCell("PRAddressStr", thisProperty.StreetAddress)
		MergeUtils.FillCell("PRAddressStringLong", thisProperty.AddressString)
		MergeUtils.FillCell("PRAddressBlock", thisProperty.AddressBlock)
		MergeUtils.FillCell("PRUnitNum", thisProperty.unitNum)
		MergeUtils.FillCell("PRRegName", thisProperty.regName)
		MergeUtils.FillCell("PRRegBook", thisProperty.regBook)
		MergeUtils.FillCell("PRRegPage", thisProperty.regPage)
		MergeUtils.FillCell("PRRegCert", thisProperty.regCert)
		MergeUtils.FillCell("PRDOC", thisProperty.closingDate)
		MergeUtils.FillCell("PRDescription", thisProperty.description)
		MergeUtils.FillCell("PREncumbrances", thisProperty.encumbrances)
		MergeUtils.FillCell("PRTitleNum", thisProperty.titleNum)
		MergeUtils.FillCell("PRTitleDistrict", thisProperty.titleDistrict)
		MergeUtils.FillCell("PRTitleCounty", thisProperty.titleCounty)
		MergeUtils.FillCell("PRTitleBook", thisProperty.titleBook)
		MergeUtils.FillCell("PRTitlePage", thisProperty.titlePage)
		MergeUtils.FillCell("PRTitleDocNum", thisProperty.titleDocNum)
	End Sub

	''' <summary>
	''' Writes one money record under field_prefix, which is empty, OM or FI. A plain "Mortgage"
	''' record therefore fills loan_amount and LoanAmount, while a "Financing" record fills
	''' FIloan_amount. The address fields come from the holder members.
	''' </summary>
	Private Sub FillMortage(ByVal field_prefix As String, ByRef thisMortgage As RealEstate.Common.Money)
		DoField(field_prefix & "loan_amount", thisMortgage.loan_amount)
		DoField(field_prefix & "LoanAmount", thisMortgage.loan_amount)
		DoField(field_prefix & "loan_date", thisMortgage.loan_date)
		DoField(field_prefix & "interest_rate", thisMortgage.interest_rate)
		DoField(field_prefix & "term", thisMortgage.term)
		DoField(field_prefix & "monthly_payment", thisMortgage.monthly_payment)
		DoField(field_prefix & "holder_name", thisMortgage.holder_name)
		DoField(field_prefix & "Address1", thisMortgage.holder_address1)
		DoField(field_prefix & "Address2", thisMortgage.holder_address_2)
		DoField(field_prefix & "City", thisMortgage.holder_city)
		DoField(field_prefix & "State", thisMortgage.holder_state)
		DoField(field_prefix & "StateFull", thisMortgage.holder_stateFull)
		DoField(field_prefix & "Zip", thisMortgage.holder_zip)
		DoField(field_prefix & "County", thisMortgage.holder_county)
		DoField(field_prefix & "AddressString", thisMortgage.StreetAddress)
		DoField(field_prefix & "StAddr", thisMortgage.StreetAddress)
		DoField(field_prefix & "AddressStrin", thisMortgage.StreetAddress)
		DoField(field_prefix & "AddressStri", thisMortgage.StreetAddress)
		DoField(field_prefix & "AddressStr", thisMortgage.StreetAddress)
		DoField(field_prefix & "AddressStringLong", thisMortgage.AddressString)
		DoField(field_prefix & "FullStAddr", thisMortgage.AddressString)
		DoField(field_prefix & "AddressBlock", thisMortgage.AddressBlock)
		DoField(field_prefix & "BlkAddr", thisMortgage.AddressBlock)
		DoField(field_prefix & "CityStateZ", thisMortgage.CityStateZip)
	End Sub

	''' <summary>
	''' Cell version of FillMortage, without the StAddr, FullStAddr, BlkAddr and CityStateZ names.
	''' </summary>
	Private Sub FillMortageExcel(ByVal field_prefix As String, ByRef thisMortgage As RealEstate.Common.Money)
		MergeUtils.FillCell(field_prefix & "loan_amount", thisMortgage.loan_amount)
		MergeUtils.FillCell(field_prefix & "LoanAmount", thisMortgage.loan_amount)
		MergeUtils.FillCell(field_prefix & "loan_date", thisMortgage.loan_date)
		MergeUtils.FillCell(field_prefix & "interest_rate", thisMortgage.interest_rate)
		MergeUtils.FillCell(field_prefix & "term", thisMortgage.term)
		MergeUtils.FillCell(field_prefix & "monthly_payment", thisMortgage.monthly_payment)
		MergeUtils.FillCell(field_prefix & "holder_name", thisMortgage.holder_name)
		MergeUtils.FillCell(field_prefix & "Address1", thisMortgage.holder_address1)
		MergeUtils.FillCell(field_prefix & "Address2", thisMortgage.holder_address_2)
		MergeUtils.FillCell(field_prefix & "City", thisMortgage.holder_city)
		MergeUtils.FillCell(field_prefix & "State", thisMortgage.holder_state)
		MergeUtils.FillCell(field_prefix & "StateFull", thisMortgage.holder_stateFull)
		MergeUtils.FillCell(field_prefix & "Zip", thisMortgage.holder_zip)
		MergeUtils.FillCell(field_prefix & "County", thisMortgage.holder_county)
		MergeUtils.FillCell(field_prefix & "AddressString", thisMortgage.StreetAddress)
		MergeUtils.FillCell(field_prefix & "AddressStrin", thisMortgage.StreetAddress)
		MergeUtils.FillCell(field_prefix & "AddressStri", thisMortgage.StreetAddress)
		MergeUtils.FillCell(field_prefix & "AddressStr", thisMortgage.StreetAddress)
		MergeUtils.FillCell(field_prefix & "AddressStringLong", thisMortgage.AddressString)
		MergeUtils.FillCell(field_prefix & "AddressBlock", thisMortgage.AddressBlock)
	End Sub

	''' <summary>
	''' Writes the deed's values. The only caller passes an empty prefix, so the names are used as
	''' written, such as purchase_price.
	''' </summary>
	Private Sub FillDeed(ByVal field_prefix As String, ByRef thisDeed As RealEstate.Common.Deed)
		DoField(field_prefix & "delivery_date", thisDeed.delivery_date)
		DoField(field_prefix & "delivery_time", thisDeed.delivery_time)
		DoField(field_prefix & "recordation_locus", thisDeed.recordation_locus)
		DoField(field_prefix & "purchase_price", thisDeed.purchase_price)
		DoField(field_prefix & "security_instrument_date", thisDeed.security_instrument_date)
		DoField(field_prefix & "cash_equity", thisDeed.cash_equity)
		DoField(field_prefix & "deposit", thisDeed.deposit)
		DoField(field_prefix & "additional_deposit", thisDeed.additional_deposit)
	End Sub

	''' <summary>
	''' Cell version of FillDeed with the same names and the same empty prefix from its caller.
	''' </summary>
	Private Sub FillDeedExcel(ByVal field_prefix As String, ByRef thisDeed As RealEstate.Common.Deed)
		MergeUtils.FillCell(field_prefix & "delivery_date", thisDeed.delivery_date)
		MergeUtils.FillCell(field_prefix & "delivery_time", thisDeed.delivery_time)
		MergeUtils.FillCell(field_prefix & "recordation_locus", thisDeed.recordation_locus)
		MergeUtils.FillCell(field_prefix & "purchase_price", thisDeed.purchase_price)
		MergeUtils.FillCell(field_prefix & "security_instrument_date", thisDeed.security_instrument_date)
		MergeUtils.FillCell(field_prefix & "cash_equity", thisDeed.cash_equity)
		MergeUtils.FillCell(field_prefix & "deposit", thisDeed.deposit)
		MergeUtils.FillCell(field_prefix & "additional_deposit", thisDeed.additional_deposit)
	End Sub

	''' <summary>
	''' Joins each party's fml with ", " in list order, and an empty list gives an empty string. The
	''' separator is added only when the builder already holds text, so fml values "", "A" and "B"
	''' give "A, B" with no leading comma.
	''' </summary>
	Private Function MakeNameList(ByRef parties As ArrayList) As String
		Dim sb As StringBuilder = New StringBuilder

		For Each thisParty As RealEstate.Common.Person In parties
			If sb.Length > 0 Then sb.Append(", ")
			sb.Append(thisParty.fml)
		Next

		Return sb.ToString
	End Function

	''' <summary>
	''' Fills the plain field, then its numbered copies. Suffix 1 is always written; from 2 up to 20
	''' the loop stops at the first suffix missing from documentFields. With CaseName, CaseName1 and
	''' CaseName2 present but no CaseName3, the writes go to CaseName, CaseName1 and CaseName2. A
	''' CaseName4 after that gap is never reached.
	''' </summary>
	Private Sub DoField(ByVal field_name As String, ByVal stringData As String)
		MergeUtils.FillField(field_name, stringData)
		For i = 1 To 20
			' The expression reads as (i > 1) = True. And does not short-circuit, so ContainsKey
			' runs even when i is 1, yet the test stays false there.
			If i > 1 = True And MergeUtils.documentFields.ContainsKey(field_name & i) = False Then
				Exit For
			Else
				MergeUtils.FillField(field_name & i, stringData)
			End If
		Next
	End Sub

	''' <summary>
	''' Dropdown version of DoField with the same suffix rule: the plain name, suffix 1 always, then
	''' 2 to 20 until the first missing name.
	''' </summary>
	Private Sub DoDropDown(ByVal field_name As String, ByVal selected_index As Integer)
		MergeUtils.FillDropdown(field_name, selected_index)

		For i = 1 To 20
			If i > 1 = True And MergeUtils.documentFields.ContainsKey(field_name & i) = False Then
				Exit For
			Else
				MergeUtils.FillDropdown(field_name & i, selected_index)
			End If
		Next
	End Sub

End Module
