' Fills a family-case document template from one case's database records while running on a
' BackgroundWorker. MergeDocument loads the case's parties and flagged children and sorts them
' into ordered ArrayLists by position, gender, client side, parenthood, age and common birth. It
' also joins several of those lists into comma-separated name strings. It then runs a GemBox mail
' merge on each named region the template contains, feeding each region the matching list. Last,
' it walks every field in MergeUtils.documentFields, parses each field's name into a prefix,
' number, subprefix and field code, and fills the field from the chosen list item, that item's
' counsel or parents, or the case itself.
Imports BranoBexDB
Imports BranoBexDB.Divorce.Common

Partial Module FLFamilyMerge

	''' <summary>
	''' Does merging for FL Family cases.
	''' </summary>
	''' <param name="theCase"></param>
	''' <param name="myBackgroundWorker"></param>
	''' <remarks></remarks>
	Friend Sub MergeDocument(ByRef theCase As BranoBexDB.TLCase, ByRef myBackgroundWorker As System.ComponentModel.BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs)
		' MergeDocument reads theCase, the worker and e, and never reassigns them; its results go
		' into the shared document through MergeUtils and the Fill helpers rather than back to the
		' caller. The worker must allow progress reporting, since ReportProgress throws otherwise,
		' and CancellationPending only turns true if the caller cancels through the worker. The
		' stopwatch covers only the span from the first region merge to the end of the field loop,
		' not the list building before it.
		Dim stpWtch As New Stopwatch
		' Firstly we're going to set the progress in the background worker to 0
		myBackgroundWorker.ReportProgress(0)
		' Every list keeps Party or Child objects in the order the database calls return them.
		' Numbered fields address these lists from 1, so changing the order of a list changes
		' which person a numbered field shows.
		Dim myPetitioners As New ArrayList
		Dim myRespondents As New ArrayList
		' The parent lists are filled in a second pass after the children are sorted, because
		' parenthood is decided by matching party ids against the flagged children's mRef and
		' bfRef values.
		Dim myParentPetitioners As New ArrayList
		Dim myParentRespondents As New ArrayList
		' The non-parent lists take only Petitioner or Respondent parties that match no flagged
		' child, so each such party lands in exactly one of the parent or non-parent lists for its
		' side.
		Dim myNonParentPetitioners As New ArrayList
		Dim myNonParentRespondents As New ArrayList
		' Gender is compared as the strings "1" and "0". A party with any other gender value joins
		' none of the male, female, husband or wife lists.
		Dim myMalePetitioners As New ArrayList
		Dim myMaleRespondents As New ArrayList
		Dim myFemalePetitioners As New ArrayList
		Dim myFemaleRespondents As New ArrayList
		' Husbands and Wives are split by gender alone, across every position. They therefore also
		' hold gendered parties whose position is neither Petitioner nor Respondent, which the
		' male and female side lists never hold.
		Dim myHusbands As New ArrayList
		Dim myWives As New ArrayList
		' Clients and OpposingParties split every party in two by whether its position equals
		' theCase.clientPosition, so each party is in exactly one of them.
		Dim myClients As New ArrayList
		Dim myOpposingParties As New ArrayList
		' Children holds only children whose flagSpecial is set. Every other child list is a
		' subset of it, so an unflagged child is never merged.
		Dim myChildren As New ArrayList
		' Minor membership needs a numeric age below 18. A flagged child whose age is blank or
		' text appears only in Children and in the common or non-common list.
		Dim myMinorChildren As New ArrayList
		Dim myMinorCommonChildren As New ArrayList
		Dim myMinorNonCommonChildren As New ArrayList
		' Common and non-common split the flagged children by CommonBirth, regardless of age.
		Dim myCommonChildren As New ArrayList
		Dim myNonCommonChildren As New ArrayList
		' Adult dependents are flagged children with a numeric age of 18 or more whose
		' AdultDependent is set.
		Dim myAdultDependentChildren As New ArrayList
		' Assigned from Party.GetParties below, which replaces this new instance.
		Dim myParties As New ArrayList

		' Each builder gathers one comma-and-space separated name list for a CASE field code. For
		' example, two petitioners named A and B give "A, B".
		Dim mySBPetitioners As New System.Text.StringBuilder
		Dim mySBRespondents As New System.Text.StringBuilder
		Dim mySBClients As New System.Text.StringBuilder
		Dim mySBOpposingParties As New System.Text.StringBuilder
		Dim mySBChildrenFullName As New System.Text.StringBuilder
		' The adopted-name builders leave out children without an adopted name, so their lists can
		' be shorter than the matching full-name lists.
		Dim mySBChildrenAdoptedFullName As New System.Text.StringBuilder
		Dim mySBCommonChildrenFullName As New System.Text.StringBuilder
		Dim mySBCommonChildrenAdoptedFullName As New System.Text.StringBuilder
		Dim mySBNonCommonChildrenFullName As New System.Text.StringBuilder
		Dim mySBNonCommonChildrenAdoptedFullName As New System.Text.StringBuilder
		Dim mySBMinorCommonChildrenFullName As New System.Text.StringBuilder
		Dim mySBMinorCommonChildrenAdoptedFullName As New System.Text.StringBuilder
		Dim mySBMinorNonCommonChildrenFullName As New System.Text.StringBuilder
		Dim mySBMinorNonCommonChildrenAdoptedFullName As New System.Text.StringBuilder
		Dim mySBAdultDependentChildrenFullName As New System.Text.StringBuilder
		Dim mySBAdultDependentChildrenAdoptedFullName As New System.Text.StringBuilder

		' The case index keys both the party lookup here and the child lookup below.
		myParties = Party.GetParties(theCase.index)
		For Each prty As Party In myParties
			' Position is matched exactly against "Petitioner" and "Respondent". A party with any
			' other position joins no side list but still reaches the gender and client splits
			' below.
			Select Case prty.positionInCase
				Case "Petitioner"
					myPetitioners.Add(prty)
					Select Case prty.gender
						Case "1"
							myMalePetitioners.Add(prty)
						Case "0"
							myFemalePetitioners.Add(prty)
					End Select
				Case "Respondent"
					myRespondents.Add(prty)
					Select Case prty.gender
						Case "1"
							myMaleRespondents.Add(prty)
						Case "0"
							myFemaleRespondents.Add(prty)
					End Select


			End Select
			' This gender split runs for every party, not only petitioners and respondents.
			Select Case prty.gender
				Case "1"
					myHusbands.Add(prty)
				Case "0"
					myWives.Add(prty)
			End Select
			' Example: with clientPosition "Respondent", each respondent goes to Clients, while
			' each petitioner and any party with another position goes to OpposingParties.
			If prty.positionInCase = theCase.clientPosition Then
				myClients.Add(prty)
			Else
				myOpposingParties.Add(prty)
			End If
		Next
		' Children come from the same case index and keep the order GetChildren returns.
		For Each chld As Child In Child.GetChildren(theCase.index)
			' Only flagged children are sorted; the rest are dropped from the whole merge.
			If chld.flagSpecial = True Then
				myChildren.Add(chld)
				' The common or non-common split runs before the age test, so it covers children
				' of every age.
				If chld.CommonBirth Then
					myCommonChildren.Add(chld)
				Else
					myNonCommonChildren.Add(chld)
				End If
				' IsNumeric guards the CInt below, so a blank or text age is skipped instead of
				' throwing.
				If IsNumeric(chld.age) Then
					' CInt rounds, using banker's rounding on halves. An age of "17.4" becomes 17
					' and counts as a minor, while "17.5" or "17.6" become 18 and do not.
					If CInt(chld.age) < 18 Then
						myMinorChildren.Add(chld)
						' A minor is also placed by CommonBirth, giving the minor common and minor
						' non-common lists.
						If chld.CommonBirth Then
							myMinorCommonChildren.Add(chld)
						Else
							myMinorNonCommonChildren.Add(chld)
						End If
					ElseIf chld.AdultDependent = True Then
						' AdultDependent is looked at only for ages of 18 or more. A minor with
						' AdultDependent set stays only in the minor lists.
						myAdultDependentChildren.Add(chld)
					End If
				End If
			End If
		Next

		' Next up we need to determine which parties are parents in the case
		For Each prty As Party In myParties
			' Only flagged children are checked here, so a party who is a parent only of unflagged
			' children counts as a non-parent.
			For Each chld As Child In myChildren
				' A party matches a child if its id equals either of that child's parent
				' references, mRef or bfRef.
				If prty.id = chld.mRef Or prty.id = chld.bfRef Then
					Select Case prty.positionInCase
						Case "Petitioner"
							' Contains stops one party from being added again for a second child.
							' The parent lists therefore hold each parent once, in myParties
							' order.
							If Not myParentPetitioners.Contains(prty) Then
								myParentPetitioners.Add(prty)
							End If
						Case "Respondent"
							If Not myParentRespondents.Contains(prty) Then
								myParentRespondents.Add(prty)
							End If
					End Select
				End If
			Next
			' This test runs after the child loop for the current party, so both parent lists
			' already show whether this party is a parent. A party whose position is neither value
			' falls through the Select and joins no list.
			If Not myParentPetitioners.Contains(prty) And Not myParentRespondents.Contains(prty) Then
				Select Case prty.positionInCase
					Case "Petitioner"
						myNonParentPetitioners.Add(prty)
					Case "Respondent"
						myNonParentRespondents.Add(prty)
				End Select
			End If
		Next

		'Put a comma to separate all the names into our string builders
		For Each prty As Party In myPetitioners
			' A separator is written only when the builder already has text, so the first name
			' gets no leading comma. Three petitioners give "A, B, C".
			If mySBPetitioners.Length > 0 Then
				mySBPetitioners.Append(", ")
			End If
			mySBPetitioners.Append(prty.fullName)
		Next
		' Same joining as for petitioners, over all respondents.
		For Each prty As Party In myRespondents
			If mySBRespondents.Length > 0 Then
				mySBRespondents.Append(", ")
			End If
			mySBRespondents.Append(prty.fullName)
		Next
		' Names of every client-side party, joined in myParties order.
		For Each prty As Party In myClients
			If mySBClients.Length > 0 Then
				mySBClients.Append(", ")
			End If
			mySBClients.Append(prty.fullName)
		Next
		' Names of every party not on the client's side, including parties of any other position.
		For Each prty As Party In myOpposingParties
			If mySBOpposingParties.Length > 0 Then
				mySBOpposingParties.Append(", ")
			End If
			mySBOpposingParties.Append(prty.fullName)
		Next
		' Full names of all flagged children. These feed the ALCH field code, and the adopted
		' names built alongside feed ANCH.
		For Each chld As Child In myChildren
			If mySBChildrenFullName.Length > 0 Then
				mySBChildrenFullName.Append(", ")
			End If
			mySBChildrenFullName.Append(chld.fullName)
			' The full-name and adopted-name strings are built side by side from the same children
			' in the same order. A comma is added only once the builder is non-empty. An empty
			' adopted name is skipped, so it adds neither a name nor a separator.
			If Not String.IsNullOrEmpty(chld.adoptedFullName) Then
				If mySBChildrenAdoptedFullName.Length > 0 Then
					mySBChildrenAdoptedFullName.Append(", ")
				End If
				mySBChildrenAdoptedFullName.Append(chld.adoptedFullName)
			End If
		Next
		' In this and the following loops, a comma goes before an adopted name only when the
		' builder already has text and this child's adopted name is non-empty. An empty name
		' appends nothing, so adopted names "", "X", "Y" give "X, Y", the same result as the
		' skipping pattern above.
		For Each chld As Child In myMinorCommonChildren
			If mySBMinorCommonChildrenFullName.Length > 0 Then
				mySBMinorCommonChildrenFullName.Append(", ")
			End If
			mySBMinorCommonChildrenFullName.Append(chld.fullName)
			If mySBMinorCommonChildrenAdoptedFullName.Length > 0 AndAlso chld.adoptedFullName <> "" Then
				mySBMinorCommonChildrenAdoptedFullName.Append(", ")
			End If
			mySBMinorCommonChildrenAdoptedFullName.Append(chld.adoptedFullName)
		Next

		' Same pair of lists built over the common children of all ages.
		For Each chld As Child In myCommonChildren
			If mySBCommonChildrenFullName.Length > 0 Then
				mySBCommonChildrenFullName.Append(", ")
			End If
			mySBCommonChildrenFullName.Append(chld.fullName)
			If mySBCommonChildrenAdoptedFullName.Length > 0 AndAlso chld.adoptedFullName <> "" Then
				mySBCommonChildrenAdoptedFullName.Append(", ")
			End If
			mySBCommonChildrenAdoptedFullName.Append(chld.adoptedFullName)
		Next

		' Minor non-common children; these feed the AMNC and ANNC field codes.
		For Each chld As Child In myMinorNonCommonChildren
			If mySBMinorNonCommonChildrenFullName.Length > 0 Then
				mySBMinorNonCommonChildrenFullName.Append(", ")
			End If
			mySBMinorNonCommonChildrenFullName.Append(chld.fullName)
			If mySBMinorNonCommonChildrenAdoptedFullName.Length > 0 AndAlso chld.adoptedFullName <> "" Then
				mySBMinorNonCommonChildrenAdoptedFullName.Append(", ")
			End If
			mySBMinorNonCommonChildrenAdoptedFullName.Append(chld.adoptedFullName)
		Next
		' Non-common children of all ages, built the same way.
		For Each chld As Child In myNonCommonChildren
			If mySBNonCommonChildrenFullName.Length > 0 Then
				mySBNonCommonChildrenFullName.Append(", ")
			End If
			mySBNonCommonChildrenFullName.Append(chld.fullName)
			If mySBNonCommonChildrenAdoptedFullName.Length > 0 AndAlso chld.adoptedFullName <> "" Then
				mySBNonCommonChildrenAdoptedFullName.Append(", ")
			End If
			mySBNonCommonChildrenAdoptedFullName.Append(chld.adoptedFullName)
		Next
		' Adult dependent children; these feed the ADCH and ADAC field codes.
		For Each chld As Child In myAdultDependentChildren
			If mySBAdultDependentChildrenFullName.Length > 0 Then
				mySBAdultDependentChildrenFullName.Append(", ")
			End If
			mySBAdultDependentChildrenFullName.Append(chld.fullName)
			If mySBAdultDependentChildrenAdoptedFullName.Length > 0 AndAlso chld.adoptedFullName <> "" Then
				mySBAdultDependentChildrenAdoptedFullName.Append(", ")
			End If
			mySBAdultDependentChildrenAdoptedFullName.Append(chld.adoptedFullName)
		Next

		'Start the stopwatch
		stpWtch.Start()

		' Let's start with the parents
		If MergeUtils.MergeRangeExists("Petitioners") Then
			' Each region is merged only when the template contains a merge range with that name.
			' GemBox's MailMerge.Execute with a range name fills that region from the list's
			' items, so the region's repeated content follows the list order built above.
			MergeUtils.docObject.MailMerge.Execute(myPetitioners, "Petitioners")
		End If
		If MergeUtils.MergeRangeExists("Respondents") Then
			MergeUtils.docObject.MailMerge.Execute(myRespondents, "Respondents")
		End If
		If MergeUtils.MergeRangeExists("ParentPetitioners") Then
			' Parent and non-parent regions use the lists from the second pass, so they reflect
			' flagged children only.
			MergeUtils.docObject.MailMerge.Execute(myParentPetitioners, "ParentPetitioners")
		End If
		If MergeUtils.MergeRangeExists("ParentRespondents") Then
			MergeUtils.docObject.MailMerge.Execute(myParentRespondents, "ParentRespondents")
		End If
		If MergeUtils.MergeRangeExists("NonParentPetitioners") Then
			MergeUtils.docObject.MailMerge.Execute(myNonParentPetitioners, "NonParentPetitioners")
		End If
		If MergeUtils.MergeRangeExists("NonParentRespondents") Then
			MergeUtils.docObject.MailMerge.Execute(myNonParentRespondents, "NonParentRespondents")
		End If
		If MergeUtils.MergeRangeExists("MalePetitioners") Then
			MergeUtils.docObject.MailMerge.Execute(myMalePetitioners, "MalePetitioners")
		End If
		If MergeUtils.MergeRangeExists("MaleRespondents") Then
			MergeUtils.docObject.MailMerge.Execute(myMaleRespondents, "MaleRespondents")
		End If
		If MergeUtils.MergeRangeExists("FemalePetitioners") Then
			MergeUtils.docObject.MailMerge.Execute(myFemalePetitioners, "FemalePetitioners")
		End If
		If MergeUtils.MergeRangeExists("FemaleRespondents") Then
			MergeUtils.docObject.MailMerge.Execute(myFemaleRespondents, "FemaleRespondents")
		End If
		' Husband and wife regions take gendered parties from every position, not only petitioners
		' and respondents.
		If MergeUtils.MergeRangeExists("Husbands") Then
			MergeUtils.docObject.MailMerge.Execute(myHusbands, "Husbands")
		End If
		If MergeUtils.MergeRangeExists("Wives") Then
			MergeUtils.docObject.MailMerge.Execute(myWives, "Wives")
		End If
		' Client and opposing regions follow the clientPosition split, so together they cover
		' every party.
		If MergeUtils.MergeRangeExists("Clients") Then
			MergeUtils.docObject.MailMerge.Execute(myClients, "Clients")
		End If
		If MergeUtils.MergeRangeExists("OpposingParties") Then
			MergeUtils.docObject.MailMerge.Execute(myOpposingParties, "OpposingParties")
		End If
		' Child regions draw from the flagged-children lists, so every child region is a subset of
		' this one.
		If MergeUtils.MergeRangeExists("Children") Then
			MergeUtils.docObject.MailMerge.Execute(myChildren, "Children")
		End If
		If MergeUtils.MergeRangeExists("MinorChildren") Then
			MergeUtils.docObject.MailMerge.Execute(myMinorChildren, "MinorChildren")
		End If
		If MergeUtils.MergeRangeExists("MinorCommonChildren") Then
			MergeUtils.docObject.MailMerge.Execute(myMinorCommonChildren, "MinorCommonChildren")
		End If
		If MergeUtils.MergeRangeExists("MinorNonCommonChildren") Then
			MergeUtils.docObject.MailMerge.Execute(myMinorNonCommonChildren, "MinorNonCommonChildren")
		End If
		If MergeUtils.MergeRangeExists("CommonChildren") Then
			MergeUtils.docObject.MailMerge.Execute(myCommonChildren, "CommonChildren")
		End If
		If MergeUtils.MergeRangeExists("NonCommonChildren") Then
			MergeUtils.docObject.MailMerge.Execute(myNonCommonChildren, "NonCommonChildren")
		End If
		If MergeUtils.MergeRangeExists("AdultDependentChildren") Then
			' Adult dependent region, the last of the region merges. Field filling below runs only
			' after all regions are done.
			MergeUtils.docObject.MailMerge.Execute(myAdultDependentChildren, "AdultDependentChildren")
		End If

		' This is the first cancellation check, made after all regions are merged. Exiting here
		' leaves a document with its regions merged but none of its fields filled.
		If myBackgroundWorker.CancellationPending Then
			e.Cancel = True
			Exit Sub
		End If
		' The text travels as the progress user state, and the percentage 0 resets the bar before
		' the per-field counting starts.
		myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")
		Dim i As Integer
		' Visits every field that MergeUtils has collected, in the collection's enumeration order.
		' With no fields the loop is skipped and progress goes straight to 100.
		For Each field As GemBox.Document.Field In MergeUtils.documentFields.Values
			' Checked before each field, so a cancel takes effect within one field; fields filled
			' before it stay filled and e.Cancel tells the worker's completion handler.
			If myBackgroundWorker.CancellationPending Then
				e.Cancel = True
				Exit Sub
			End If
			i += 1
			' i / Count is floating division, rounded to an Integer on assignment. With three
			' fields progress reads 33, 67, 100. Count is at least 1 inside the loop, so it is
			' never zero here.
			Dim progress As Integer = (i / MergeUtils.documentFields.Count) * 100
			myBackgroundWorker.ReportProgress(progress)
			' Check to see what type of prefix this is
			Dim fldInfo As MergeUtils.FieldInfo = MergeUtils.GetFieldInfo(field.FormData.Name)
			' The prefix chooses the source list or the case. A prefix matching no Case leaves the
			' field with its template content.
			Select Case fldInfo.prefix
				Case "PE"
					' prefix_number is used from 1. Only the upper bound is checked, so a template
					' asking for a second petitioner in a one-petitioner case leaves that field
					' unfilled.
					If fldInfo.prefix_number <= myPetitioners.Count Then
						' The same object FillParty receives; the counsel branch below reads its
						' custom5 and positionInCase.
						Dim prty As Party = myPetitioners.Item(fldInfo.prefix_number - 1)
						' An empty subprefix means the field code names an attribute of the party
						' itself, handled by FillParty.
						If fldInfo.subprefix.Length = 0 Then
							FillParty(field, fldInfo.field_code, myPetitioners.Item(fldInfo.prefix_number - 1))
						Else
							' Only the subprefix "AT" is acted on for parties; any other subprefix
							' leaves the field untouched.
							Select Case fldInfo.subprefix
								Case "AT"
									' oc is built or looked up, then written to the field only if
									' its id ends up nonzero.
									Dim oc As New OpposingCounsel
									Dim atty As Attorney
									Dim firm As FirmInfo
									Dim origattny As Attorney
									Dim origfirm As FirmInfo
									' custom5 is passed as the attorney reference. When
									' IsAttorneyInMyFirm accepts it, an OpposingCounsel record is
									' put together from that attorney's name, bboNum and email
									' plus the firm's address, phone and fax.
									If Attorney.IsAttorneyInMyFirm(prty.custom5) Then
										atty = Attorney.GetAttorney(prty.custom5)
										firm = FirmInfo.GetFirm
										oc.fullName = atty.fullName
										oc.bboNum = atty.bboNum
										oc.email = atty.email
										oc.address1 = firm.address1
										oc.address2 = firm.address2
										oc.city = firm.city
										oc.state = firm.state
										oc.stateFull = firm.stateFull
										oc.zip = firm.zip
										oc.phone = firm.phone
										oc.fax = firm.fax
										' Setting id to 1 marks the assembled record as present
										' for the id tests below; it does not come from a stored
										' counsel record.
										oc.id = 1
									Else
										' Otherwise the reference is looked up as opposing
										' counsel, and an id of 0 in the result is treated as no
										' counsel.
										oc = OpposingCounsel.GetOpposingCounsel(prty.custom5)
									End If
									' Now, if the attorney is empty and our client is this party, default to the case attorney
									If oc.id = 0 Then
										' The fallback applies only when this party is on the
										' client's side: the case's own attorney, from aReference,
										' and the firm details are used instead. A party on the
										' other side with no counsel keeps id 0.
										If theCase.clientPosition = prty.positionInCase Then
											origattny = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
											origfirm = BranoBexDB.FirmInfo.GetFirm
											oc.fullName = origattny.fullName
											oc.bboNum = origattny.bboNum
											oc.email = origattny.email
											oc.address1 = origfirm.address1
											oc.address2 = origfirm.address2
											oc.city = origfirm.city
											oc.state = origfirm.state
											oc.stateFull = origfirm.stateFull
											oc.zip = origfirm.zip
											oc.phone = origfirm.phone
											oc.fax = origfirm.fax
											oc.id = 1
										End If
									End If
									' VB converts a nonzero Integer to True, so the field is
									' filled whenever counsel was found, built or defaulted;
									' otherwise it keeps its template content.
									If oc.id Then
										FillOpposingCounsel(field, fldInfo.field_code, oc)
									End If
							End Select
						End If
					End If
				' Same handling as PE, but numbered within parent petitioners only. Number 1 under
				' PPE can therefore be a different person from number 1 under PE.
				Case "PPE"
					If fldInfo.prefix_number <= myParentPetitioners.Count Then
						Dim prty As Party = myParentPetitioners.Item(fldInfo.prefix_number - 1)

						If fldInfo.subprefix.Length = 0 Then
							FillParty(field, fldInfo.field_code, myParentPetitioners.Item(fldInfo.prefix_number - 1))
						Else
							Select Case fldInfo.subprefix
								Case "AT"
									Dim oc As New OpposingCounsel
									Dim atty As Attorney
									Dim firm As FirmInfo
									Dim origattny As Attorney
									Dim origfirm As FirmInfo
									If Attorney.IsAttorneyInMyFirm(prty.custom5) Then
										atty = Attorney.GetAttorney(prty.custom5)
										firm = FirmInfo.GetFirm
										oc.fullName = atty.fullName
										oc.bboNum = atty.bboNum
										oc.email = atty.email
										oc.address1 = firm.address1
										oc.address2 = firm.address2
										oc.city = firm.city
										oc.state = firm.state
										oc.stateFull = firm.stateFull
										oc.zip = firm.zip
										oc.phone = firm.phone
										oc.fax = firm.fax
										oc.id = 1
									Else
										oc = OpposingCounsel.GetOpposingCounsel(prty.custom5)
									End If
									' Now, if the attorney is empty and our client is this party, default to the case attorney
									If oc.id = 0 Then
										' Parents keep the Petitioner position, so the client-side
										' fallback works exactly as for PE.
										If theCase.clientPosition = prty.positionInCase Then
											origattny = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
											origfirm = BranoBexDB.FirmInfo.GetFirm
											oc.fullName = origattny.fullName
											oc.bboNum = origattny.bboNum
											oc.email = origattny.email
											oc.address1 = origfirm.address1
											oc.address2 = origfirm.address2
											oc.city = origfirm.city
											oc.state = origfirm.state
											oc.stateFull = origfirm.stateFull
											oc.zip = origfirm.zip
											oc.phone = origfirm.phone
											oc.fax = origfirm.fax
											oc.id = 1
										End If
									End If
									If oc.id Then
										FillOpposingCounsel(field, fldInfo.field_code, oc)
									End If
							End Select
						End If
					End If
				' Numbered within petitioners who matched no flagged child.
				Case "NPP"
					If fldInfo.prefix_number <= myNonParentPetitioners.Count Then
						Dim prty As Party = myNonParentPetitioners.Item(fldInfo.prefix_number - 1)

						If fldInfo.subprefix.Length = 0 Then
							FillParty(field, fldInfo.field_code, myNonParentPetitioners.Item(fldInfo.prefix_number - 1))
						Else
							Select Case fldInfo.subprefix
								Case "AT"
									Dim oc As New OpposingCounsel
									Dim atty As Attorney
									Dim firm As FirmInfo
									Dim origattny As Attorney
									Dim origfirm As FirmInfo
									If Attorney.IsAttorneyInMyFirm(prty.custom5) Then
										atty = Attorney.GetAttorney(prty.custom5)
										firm = FirmInfo.GetFirm
										oc.fullName = atty.fullName
										oc.bboNum = atty.bboNum
										oc.email = atty.email
										oc.address1 = firm.address1
										oc.address2 = firm.address2
										oc.city = firm.city
										oc.state = firm.state
										oc.stateFull = firm.stateFull
										oc.zip = firm.zip
										oc.phone = firm.phone
										oc.fax = firm.fax
										oc.id = 1
									Else
										oc = OpposingCounsel.GetOpposingCounsel(prty.custom5)
									End If
									' Now, if the attorney is empty and our client is this party, default to the case attorney
									If oc.id = 0 Then
										If theCase.clientPosition = prty.positionInCase Then
											origattny = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
											origfirm = BranoBexDB.FirmInfo.GetFirm
											oc.fullName = origattny.fullName
											oc.bboNum = origattny.bboNum
											oc.email = origattny.email
											oc.address1 = origfirm.address1
											oc.address2 = origfirm.address2
											oc.city = origfirm.city
											oc.state = origfirm.state
											oc.stateFull = origfirm.stateFull
											oc.zip = origfirm.zip
											oc.phone = origfirm.phone
											oc.fax = origfirm.fax
											oc.id = 1
										End If
									End If
									If oc.id Then
										FillOpposingCounsel(field, fldInfo.field_code, oc)
									End If
							End Select
						End If
					End If
				' Numbered within petitioners whose gender is "1".
				Case "MPE"
					If fldInfo.prefix_number <= myMalePetitioners.Count Then
						Dim prty As Party = myMalePetitioners.Item(fldInfo.prefix_number - 1)

						If fldInfo.subprefix.Length = 0 Then
							FillParty(field, fldInfo.field_code, myMalePetitioners.Item(fldInfo.prefix_number - 1))
						Else
							Select Case fldInfo.subprefix
								Case "AT"
									Dim oc As New OpposingCounsel
									Dim atty As Attorney
									Dim firm As FirmInfo
									Dim origattny As Attorney
									Dim origfirm As FirmInfo
									If Attorney.IsAttorneyInMyFirm(prty.custom5) Then
										atty = Attorney.GetAttorney(prty.custom5)
										firm = FirmInfo.GetFirm
										oc.fullName = atty.fullName
										oc.bboNum = atty.bboNum
										oc.email = atty.email
										oc.address1 = firm.address1
										oc.address2 = firm.address2
										oc.city = firm.city
										oc.state = firm.state
										oc.stateFull = firm.stateFull
										oc.zip = firm.zip
										oc.phone = firm.phone
										oc.fax = firm.fax
										oc.id = 1
									Else
										oc = OpposingCounsel.GetOpposingCounsel(prty.custom5)
									End If
									' Now, if the attorney is empty and our client is this party, default to the case attorney
									If oc.id = 0 Then
										If theCase.clientPosition = prty.positionInCase Then
											origattny = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
											origfirm = BranoBexDB.FirmInfo.GetFirm
											oc.fullName = origattny.fullName
											oc.bboNum = origattny.bboNum
											oc.email = origattny.email
											oc.address1 = origfirm.address1
											oc.address2 = origfirm.address2
											oc.city = origfirm.city
											oc.state = origfirm.state
											oc.stateFull = origfirm.stateFull
											oc.zip = origfirm.zip
											oc.phone = origfirm.phone
											oc.fax = origfirm.fax
											oc.id = 1
										End If
									End If
									If oc.id Then
										FillOpposingCounsel(field, fldInfo.field_code, oc)
									End If
							End Select
						End If
					End If
				' Numbered within petitioners whose gender is "0".
				Case "FPE"
					If fldInfo.prefix_number <= myFemalePetitioners.Count Then
						Dim prty As Party = myFemalePetitioners.Item(fldInfo.prefix_number - 1)

						If fldInfo.subprefix.Length = 0 Then
							FillParty(field, fldInfo.field_code, myFemalePetitioners.Item(fldInfo.prefix_number - 1))
						Else
							Select Case fldInfo.subprefix
								Case "AT"
									Dim oc As New OpposingCounsel
									Dim atty As Attorney
									Dim firm As FirmInfo
									Dim origattny As Attorney
									Dim origfirm As FirmInfo
									If Attorney.IsAttorneyInMyFirm(prty.custom5) Then
										atty = Attorney.GetAttorney(prty.custom5)
										firm = FirmInfo.GetFirm
										oc.fullName = atty.fullName
										oc.bboNum = atty.bboNum
										oc.email = atty.email
										oc.address1 = firm.address1
										oc.address2 = firm.address2
										oc.city = firm.city
										oc.state = firm.state
										oc.stateFull = firm.stateFull
										oc.zip = firm.zip
										oc.phone = firm.phone
										oc.fax = firm.fax
										oc.id = 1
									Else
										oc = OpposingCounsel.GetOpposingCounsel(prty.custom5)
									End If
									' Now, if the attorney is empty and our client is this party, default to the case attorney
									If oc.id = 0 Then
										If theCase.clientPosition = prty.positionInCase Then
											origattny = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
											origfirm = BranoBexDB.FirmInfo.GetFirm
											oc.fullName = origattny.fullName
											oc.bboNum = origattny.bboNum
											oc.email = origattny.email
											oc.address1 = origfirm.address1
											oc.address2 = origfirm.address2
											oc.city = origfirm.city
											oc.state = origfirm.state
											oc.stateFull = origfirm.stateFull
											oc.zip = origfirm.zip
											oc.phone = origfirm.phone
											oc.fax = origfirm.fax
											oc.id = 1
										End If
									End If
									If oc.id Then
										FillOpposingCounsel(field, fldInfo.field_code, oc)
									End If
							End Select
						End If
					End If
				' All respondents in myParties order, the respondent counterpart of PE.
				Case "RE"
					If fldInfo.prefix_number <= myRespondents.Count Then
						Dim prty As Party = myRespondents.Item(fldInfo.prefix_number - 1)

						If fldInfo.subprefix.Length = 0 Then
							FillParty(field, fldInfo.field_code, myRespondents.Item(fldInfo.prefix_number - 1))
						Else
							Select Case fldInfo.subprefix
								Case "AT"
									Dim oc As New OpposingCounsel
									Dim atty As Attorney
									Dim firm As FirmInfo
									Dim origattny As Attorney
									Dim origfirm As FirmInfo
									If Attorney.IsAttorneyInMyFirm(prty.custom5) Then
										atty = Attorney.GetAttorney(prty.custom5)
										firm = FirmInfo.GetFirm
										oc.fullName = atty.fullName
										oc.bboNum = atty.bboNum
										oc.email = atty.email
										oc.address1 = firm.address1
										oc.address2 = firm.address2
										oc.city = firm.city
										oc.state = firm.state
										oc.stateFull = firm.stateFull
										oc.zip = firm.zip
										oc.phone = firm.phone
										oc.fax = firm.fax
										oc.id = 1
									Else
										oc = OpposingCounsel.GetOpposingCounsel(prty.custom5)
									End If
									' Now, if the attorney is empty and our client is this party, default to the case attorney
									If oc.id = 0 Then
										If theCase.clientPosition = prty.positionInCase Then
											origattny = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
											origfirm = BranoBexDB.FirmInfo.GetFirm
											oc.fullName = origattny.fullName
											oc.bboNum = origattny.bboNum
											oc.email = origattny.email
											oc.address1 = origfirm.address1
											oc.address2 = origfirm.address2
											oc.city = origfirm.city
											oc.state = origfirm.state
											oc.stateFull = origfirm.stateFull
											oc.zip = origfirm.zip
											oc.phone = origfirm.phone
											oc.fax = origfirm.fax
											oc.id = 1
										End If
									End If
									If oc.id Then
										FillOpposingCounsel(field, fldInfo.field_code, oc)
									End If
							End Select
						End If
					End If
				' Respondents who are a parent of at least one flagged child, each listed once.
				Case "PRE"
					If fldInfo.prefix_number <= myParentRespondents.Count Then
						Dim prty As Party = myParentRespondents.Item(fldInfo.prefix_number - 1)

						If fldInfo.subprefix.Length = 0 Then
							FillParty(field, fldInfo.field_code, myParentRespondents.Item(fldInfo.prefix_number - 1))
						Else
							Select Case fldInfo.subprefix
								Case "AT"
									Dim oc As New OpposingCounsel
									Dim atty As Attorney
									Dim firm As FirmInfo
									Dim origattny As Attorney
									Dim origfirm As FirmInfo
									If Attorney.IsAttorneyInMyFirm(prty.custom5) Then
										atty = Attorney.GetAttorney(prty.custom5)
										firm = FirmInfo.GetFirm
										oc.fullName = atty.fullName
										oc.bboNum = atty.bboNum
										oc.email = atty.email
										oc.address1 = firm.address1
										oc.address2 = firm.address2
										oc.city = firm.city
										oc.state = firm.state
										oc.stateFull = firm.stateFull
										oc.zip = firm.zip
										oc.phone = firm.phone
										oc.fax = firm.fax
										oc.id = 1
									Else
										oc = OpposingCounsel.GetOpposingCounsel(prty.custom5)
									End If
									' Now, if the attorney is empty and our client is this party, default to the case attorney
									If oc.id = 0 Then
										If theCase.clientPosition = prty.positionInCase Then
											origattny = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
											origfirm = BranoBexDB.FirmInfo.GetFirm
											oc.fullName = origattny.fullName
											oc.bboNum = origattny.bboNum
											oc.email = origattny.email
											oc.address1 = origfirm.address1
											oc.address2 = origfirm.address2
											oc.city = origfirm.city
											oc.state = origfirm.state
											oc.stateFull = origfirm.stateFull
											oc.zip = origfirm.zip
											oc.phone = origfirm.phone
											oc.fax = origfirm.fax
											oc.id = 1
										End If
									End If
									If oc.id Then
										FillOpposingCounsel(field, fldInfo.field_code, oc)
									End If
							End Select
						End If
					End If
				' Respondents who matched no flagged child.
				Case "NPR"
					If fldInfo.prefix_number <= myNonParentRespondents.Count Then
						Dim prty As Party = myNonParentRespondents.Item(fldInfo.prefix_number - 1)

						If fldInfo.subprefix.Length = 0 Then
							FillParty(field, fldInfo.field_code, myNonParentRespondents.Item(fldInfo.prefix_number - 1))
						Else
							Select Case fldInfo.subprefix
								Case "AT"
									Dim oc As New OpposingCounsel
									Dim atty As Attorney
									Dim firm As FirmInfo
									Dim origattny As Attorney
									Dim origfirm As FirmInfo
									If Attorney.IsAttorneyInMyFirm(prty.custom5) Then
										atty = Attorney.GetAttorney(prty.custom5)
										firm = FirmInfo.GetFirm
										oc.fullName = atty.fullName
										oc.bboNum = atty.bboNum
										oc.email = atty.email
										oc.address1 = firm.address1
										oc.address2 = firm.address2
										oc.city = firm.city
										oc.state = firm.state
										oc.stateFull = firm.stateFull
										oc.zip = firm.zip
										oc.phone = firm.phone
										oc.fax = firm.fax
										oc.id = 1
									Else
										oc = OpposingCounsel.GetOpposingCounsel(prty.custom5)
									End If
									' Now, if the attorney is empty and our client is this party, default to the case attorney
									If oc.id = 0 Then
										If theCase.clientPosition = prty.positionInCase Then
											origattny = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
											origfirm = BranoBexDB.FirmInfo.GetFirm
											oc.fullName = origattny.fullName
											oc.bboNum = origattny.bboNum
											oc.email = origattny.email
											oc.address1 = origfirm.address1
											oc.address2 = origfirm.address2
											oc.city = origfirm.city
											oc.state = origfirm.state
											oc.stateFull = origfirm.stateFull
											oc.zip = origfirm.zip
											oc.phone = origfirm.phone
											oc.fax = origfirm.fax
											oc.id = 1
										End If
									End If
									If oc.id Then
										FillOpposingCounsel(field, fldInfo.field_code, oc)
									End If
							End Select
						End If
					End If
				' Respondents whose gender is "1".
				Case "MRE"
					If fldInfo.prefix_number <= myMaleRespondents.Count Then
						Dim prty As Party = myMaleRespondents.Item(fldInfo.prefix_number - 1)

						If fldInfo.subprefix.Length = 0 Then
							FillParty(field, fldInfo.field_code, myMaleRespondents.Item(fldInfo.prefix_number - 1))
						Else
							Select Case fldInfo.subprefix
								Case "AT"
									Dim oc As New OpposingCounsel
									Dim atty As Attorney
									Dim firm As FirmInfo
									Dim origattny As Attorney
									Dim origfirm As FirmInfo
									If Attorney.IsAttorneyInMyFirm(prty.custom5) Then
										atty = Attorney.GetAttorney(prty.custom5)
										firm = FirmInfo.GetFirm
										oc.fullName = atty.fullName
										oc.bboNum = atty.bboNum
										oc.email = atty.email
										oc.address1 = firm.address1
										oc.address2 = firm.address2
										oc.city = firm.city
										oc.state = firm.state
										oc.stateFull = firm.stateFull
										oc.zip = firm.zip
										oc.phone = firm.phone
										oc.fax = firm.fax
										oc.id = 1
									Else
										oc = OpposingCounsel.GetOpposingCounsel(prty.custom5)
									End If
									' Now, if the attorney is empty and our client is this party, default to the case attorney
									If oc.id = 0 Then
										If theCase.clientPosition = prty.positionInCase Then
											origattny = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
											origfirm = BranoBexDB.FirmInfo.GetFirm
											oc.fullName = origattny.fullName
											oc.bboNum = origattny.bboNum
											oc.email = origattny.email
											oc.address1 = origfirm.address1
											oc.address2 = origfirm.address2
											oc.city = origfirm.city
											oc.state = origfirm.state
											oc.stateFull = origfirm.stateFull
											oc.zip = origfirm.zip
											oc.phone = origfirm.phone
											oc.fax = origfirm.fax
											oc.id = 1
										End If
									End If
									If oc.id Then
										FillOpposingCounsel(field, fldInfo.field_code, oc)
									End If
							End Select
						End If
					End If
				' Respondents whose gender is "0".
				Case "FRE"
					If fldInfo.prefix_number <= myFemaleRespondents.Count Then
						Dim prty As Party = myFemaleRespondents.Item(fldInfo.prefix_number - 1)

						If fldInfo.subprefix.Length = 0 Then
							FillParty(field, fldInfo.field_code, myFemaleRespondents.Item(fldInfo.prefix_number - 1))
						Else
							Select Case fldInfo.subprefix
								Case "AT"
									Dim oc As New OpposingCounsel
									Dim atty As Attorney
									Dim firm As FirmInfo
									Dim origattny As Attorney
									Dim origfirm As FirmInfo
									If Attorney.IsAttorneyInMyFirm(prty.custom5) Then
										atty = Attorney.GetAttorney(prty.custom5)
										firm = FirmInfo.GetFirm
										oc.fullName = atty.fullName
										oc.bboNum = atty.bboNum
										oc.email = atty.email
										oc.address1 = firm.address1
										oc.address2 = firm.address2
										oc.city = firm.city
										oc.state = firm.state
										oc.stateFull = firm.stateFull
										oc.zip = firm.zip
										oc.phone = firm.phone
										oc.fax = firm.fax
										oc.id = 1
									Else
										oc = OpposingCounsel.GetOpposingCounsel(prty.custom5)
									End If
									' Now, if the attorney is empty and our client is this party, default to the case attorney
									If oc.id = 0 Then
										If theCase.clientPosition = prty.positionInCase Then
											origattny = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
											origfirm = BranoBexDB.FirmInfo.GetFirm
											oc.fullName = origattny.fullName
											oc.bboNum = origattny.bboNum
											oc.email = origattny.email
											oc.address1 = origfirm.address1
											oc.address2 = origfirm.address2
											oc.city = origfirm.city
											oc.state = origfirm.state
											oc.stateFull = origfirm.stateFull
											oc.zip = origfirm.zip
											oc.phone = origfirm.phone
											oc.fax = origfirm.fax
											oc.id = 1
										End If
									End If
									If oc.id Then
										FillOpposingCounsel(field, fldInfo.field_code, oc)
									End If
							End Select
						End If
					End If
				' Husbands span every position, so whether the case-attorney fallback applies
				' depends on each husband's own position against clientPosition.
				Case "HU"
					If fldInfo.prefix_number <= myHusbands.Count Then
						Dim prty As Party = myHusbands.Item(fldInfo.prefix_number - 1)

						If fldInfo.subprefix.Length = 0 Then
							FillParty(field, fldInfo.field_code, myHusbands.Item(fldInfo.prefix_number - 1))
						Else
							Select Case fldInfo.subprefix
								Case "AT"
									Dim oc As New OpposingCounsel
									Dim atty As Attorney
									Dim firm As FirmInfo
									Dim origattny As Attorney
									Dim origfirm As FirmInfo
									If Attorney.IsAttorneyInMyFirm(prty.custom5) Then
										atty = Attorney.GetAttorney(prty.custom5)
										firm = FirmInfo.GetFirm
										oc.fullName = atty.fullName
										oc.bboNum = atty.bboNum
										oc.email = atty.email
										oc.address1 = firm.address1
										oc.address2 = firm.address2
										oc.city = firm.city
										oc.state = firm.state
										oc.stateFull = firm.stateFull
										oc.zip = firm.zip
										oc.phone = firm.phone
										oc.fax = firm.fax
										oc.id = 1
									Else
										oc = OpposingCounsel.GetOpposingCounsel(prty.custom5)
									End If
									' Now, if the attorney is empty and our client is this party, default to the case attorney
									If oc.id = 0 Then
										If theCase.clientPosition = prty.positionInCase Then
											origattny = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
											origfirm = BranoBexDB.FirmInfo.GetFirm
											oc.fullName = origattny.fullName
											oc.bboNum = origattny.bboNum
											oc.email = origattny.email
											oc.address1 = origfirm.address1
											oc.address2 = origfirm.address2
											oc.city = origfirm.city
											oc.state = origfirm.state
											oc.stateFull = origfirm.stateFull
											oc.zip = origfirm.zip
											oc.phone = origfirm.phone
											oc.fax = origfirm.fax
											oc.id = 1
										End If
									End If
									If oc.id Then
										FillOpposingCounsel(field, fldInfo.field_code, oc)
									End If
							End Select
						End If
					End If
				' Wives also span every position; the fallback follows each wife's own position,
				' as for husbands.
				Case "WI"
					If fldInfo.prefix_number <= myWives.Count Then
						Dim prty As Party = myWives.Item(fldInfo.prefix_number - 1)

						If fldInfo.subprefix.Length = 0 Then
							FillParty(field, fldInfo.field_code, myWives.Item(fldInfo.prefix_number - 1))
						Else
							Select Case fldInfo.subprefix
								Case "AT"
									Dim oc As New OpposingCounsel
									Dim atty As Attorney
									Dim firm As FirmInfo
									Dim origattny As Attorney
									Dim origfirm As FirmInfo
									If Attorney.IsAttorneyInMyFirm(prty.custom5) Then
										atty = Attorney.GetAttorney(prty.custom5)
										firm = FirmInfo.GetFirm
										oc.fullName = atty.fullName
										oc.bboNum = atty.bboNum
										oc.email = atty.email
										oc.address1 = firm.address1
										oc.address2 = firm.address2
										oc.city = firm.city
										oc.state = firm.state
										oc.stateFull = firm.stateFull
										oc.zip = firm.zip
										oc.phone = firm.phone
										oc.fax = firm.fax
										oc.id = 1
									Else
										oc = OpposingCounsel.GetOpposingCounsel(prty.custom5)
									End If
									' Now, if the attorney is empty and our client is this party, default to the case attorney
									If oc.id = 0 Then
										If theCase.clientPosition = prty.positionInCase Then
											origattny = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
											origfirm = BranoBexDB.FirmInfo.GetFirm
											oc.fullName = origattny.fullName
											oc.bboNum = origattny.bboNum
											oc.email = origattny.email
											oc.address1 = origfirm.address1
											oc.address2 = origfirm.address2
											oc.city = origfirm.city
											oc.state = origfirm.state
											oc.stateFull = origfirm.stateFull
											oc.zip = origfirm.zip
											oc.phone = origfirm.phone
											oc.fax = origfirm.fax
											oc.id = 1
										End If
									End If
									If oc.id Then
										FillOpposingCounsel(field, fldInfo.field_code, oc)
									End If
							End Select
						End If
					End If
				' Every client's position equals clientPosition, so when no counsel is found the
				' case-attorney fallback always applies and an "AT" field here is always filled.
				Case "CL"
					If fldInfo.prefix_number <= myClients.Count Then
						Dim prty As Party = myClients.Item(fldInfo.prefix_number - 1)

						If fldInfo.subprefix.Length = 0 Then
							FillParty(field, fldInfo.field_code, myClients.Item(fldInfo.prefix_number - 1))
						Else
							Select Case fldInfo.subprefix
								Case "AT"
									Dim oc As New OpposingCounsel
									Dim atty As Attorney
									Dim firm As FirmInfo
									Dim origattny As Attorney
									Dim origfirm As FirmInfo
									If Attorney.IsAttorneyInMyFirm(prty.custom5) Then
										atty = Attorney.GetAttorney(prty.custom5)
										firm = FirmInfo.GetFirm
										oc.fullName = atty.fullName
										oc.bboNum = atty.bboNum
										oc.email = atty.email
										oc.address1 = firm.address1
										oc.address2 = firm.address2
										oc.city = firm.city
										oc.state = firm.state
										oc.stateFull = firm.stateFull
										oc.zip = firm.zip
										oc.phone = firm.phone
										oc.fax = firm.fax
										oc.id = 1
									Else
										oc = OpposingCounsel.GetOpposingCounsel(prty.custom5)
									End If
									' Now, if the attorney is empty and our client is this party, default to the case attorney
									If oc.id = 0 Then
										If theCase.clientPosition = prty.positionInCase Then
											origattny = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
											origfirm = BranoBexDB.FirmInfo.GetFirm
											oc.fullName = origattny.fullName
											oc.bboNum = origattny.bboNum
											oc.email = origattny.email
											oc.address1 = origfirm.address1
											oc.address2 = origfirm.address2
											oc.city = origfirm.city
											oc.state = origfirm.state
											oc.stateFull = origfirm.stateFull
											oc.zip = origfirm.zip
											oc.phone = origfirm.phone
											oc.fax = origfirm.fax
											oc.id = 1
										End If
									End If
									If oc.id Then
										FillOpposingCounsel(field, fldInfo.field_code, oc)
									End If
							End Select
						End If
					End If
				' No opposing party matches clientPosition, so the fallback never applies here:
				' missing counsel leaves the field unfilled.
				Case "OP"
					' This is an Opp Party merge, so grab the opp party object based on the prefix number
					If fldInfo.prefix_number <= myOpposingParties.Count Then
						Dim prty As Party = myOpposingParties.Item(fldInfo.prefix_number - 1)

						If fldInfo.subprefix.Length = 0 Then
							FillParty(field, fldInfo.field_code, myOpposingParties.Item(fldInfo.prefix_number - 1))
						Else
							Select Case fldInfo.subprefix
								Case "AT"
									Dim oc As New OpposingCounsel
									Dim atty As Attorney
									Dim firm As FirmInfo
									Dim origattny As Attorney
									Dim origfirm As FirmInfo
									If Attorney.IsAttorneyInMyFirm(prty.custom5) Then
										atty = Attorney.GetAttorney(prty.custom5)
										firm = FirmInfo.GetFirm
										oc.fullName = atty.fullName
										oc.bboNum = atty.bboNum
										oc.email = atty.email
										oc.address1 = firm.address1
										oc.address2 = firm.address2
										oc.city = firm.city
										oc.state = firm.state
										oc.stateFull = firm.stateFull
										oc.zip = firm.zip
										oc.phone = firm.phone
										oc.fax = firm.fax
										oc.id = 1
									Else
										oc = OpposingCounsel.GetOpposingCounsel(prty.custom5)
									End If
									' Now, if the attorney is empty and our client is this party, default to the case attorney
									If oc.id = 0 Then
										If theCase.clientPosition = prty.positionInCase Then
											origattny = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
											origfirm = BranoBexDB.FirmInfo.GetFirm
											oc.fullName = origattny.fullName
											oc.bboNum = origattny.bboNum
											oc.email = origattny.email
											oc.address1 = origfirm.address1
											oc.address2 = origfirm.address2
											oc.city = origfirm.city
											oc.state = origfirm.state
											oc.stateFull = origfirm.stateFull
											oc.zip = origfirm.zip
											oc.phone = origfirm.phone
											oc.fax = origfirm.fax
											oc.id = 1
										End If
									End If
									If oc.id Then
										FillOpposingCounsel(field, fldInfo.field_code, oc)
									End If
							End Select
						End If
					End If
				' Child prefixes index the child lists the same way from 1. An empty subprefix
				' passes a child attribute code to FillChild.
				Case "CH"
					If fldInfo.prefix_number <= myChildren.Count Then
						Dim chld As Child = myChildren.Item(fldInfo.prefix_number - 1)

						If fldInfo.subprefix.Length = 0 Then
							FillChild(field, fldInfo.field_code, myChildren.Item(fldInfo.prefix_number - 1))
						Else
							Select Case fldInfo.subprefix
								' "BM" fills the field with the party whose id is the child's
								' mRef, and "BF" with the party whose id is its bfRef. Both go
								' through FillParty with the field's own code, so any party field
								' code can describe a child's parent.
								Case "BM"
									Dim husband As New Party
									' GetParty's result replaces the freshly made Party, and
									' FillParty receives whatever GetParty returns for this
									' reference.
									husband = Party.GetParty(chld.mRef)

									FillParty(field, fldInfo.field_code, husband)

								Case "BF"
									Dim wife As New Party
									wife = Party.GetParty(chld.bfRef)

									FillParty(field, fldInfo.field_code, wife)
							End Select
						End If
					End If
				' Indexes minor children, i.e. flagged children with a numeric age below 18 after
				' rounding.
				Case "MCH"
					If fldInfo.prefix_number <= myMinorChildren.Count Then
						Dim chld As Child = myMinorChildren.Item(fldInfo.prefix_number - 1)

						If fldInfo.subprefix.Length = 0 Then
							FillChild(field, fldInfo.field_code, myMinorChildren.Item(fldInfo.prefix_number - 1))
						Else
							Select Case fldInfo.subprefix
								Case "BM"
									Dim husband As New Party
									husband = Party.GetParty(chld.mRef)

									FillParty(field, fldInfo.field_code, husband)

								Case "BF"
									Dim wife As New Party
									wife = Party.GetParty(chld.bfRef)

									FillParty(field, fldInfo.field_code, wife)
							End Select
						End If
					End If
				' Indexes common children of all ages.
				Case "CCH"
					If fldInfo.prefix_number <= myCommonChildren.Count Then
						Dim chld As Child = myCommonChildren.Item(fldInfo.prefix_number - 1)

						If fldInfo.subprefix.Length = 0 Then
							FillChild(field, fldInfo.field_code, myCommonChildren.Item(fldInfo.prefix_number - 1))
						Else
							Select Case fldInfo.subprefix
								Case "BM"
									Dim husband As New Party
									husband = Party.GetParty(chld.mRef)

									FillParty(field, fldInfo.field_code, husband)

								Case "BF"
									Dim wife As New Party
									wife = Party.GetParty(chld.bfRef)

									FillParty(field, fldInfo.field_code, wife)
							End Select
						End If
					End If
				' Indexes non-common children of all ages.
				Case "NCH"
					If fldInfo.prefix_number <= myNonCommonChildren.Count Then
						Dim chld As Child = myNonCommonChildren.Item(fldInfo.prefix_number - 1)

						If fldInfo.subprefix.Length = 0 Then
							FillChild(field, fldInfo.field_code, myNonCommonChildren.Item(fldInfo.prefix_number - 1))
						Else
							Select Case fldInfo.subprefix
								Case "BM"
									Dim husband As New Party
									husband = Party.GetParty(chld.mRef)

									FillParty(field, fldInfo.field_code, husband)

								Case "BF"
									Dim wife As New Party
									wife = Party.GetParty(chld.bfRef)

									FillParty(field, fldInfo.field_code, wife)
							End Select
						End If
					End If
				' Indexes minor children with CommonBirth set.
				Case "MCC"
					If fldInfo.prefix_number <= myMinorCommonChildren.Count Then
						Dim chld As Child = myMinorCommonChildren.Item(fldInfo.prefix_number - 1)

						If fldInfo.subprefix.Length = 0 Then
							FillChild(field, fldInfo.field_code, myMinorCommonChildren.Item(fldInfo.prefix_number - 1))
						Else
							Select Case fldInfo.subprefix
								Case "BM"
									Dim husband As New Party
									husband = Party.GetParty(chld.mRef)

									FillParty(field, fldInfo.field_code, husband)

								Case "BF"
									Dim wife As New Party
									wife = Party.GetParty(chld.bfRef)

									FillParty(field, fldInfo.field_code, wife)
							End Select
						End If
					End If
				' Indexes minor children without CommonBirth.
				Case "MNC"
					If fldInfo.prefix_number <= myMinorNonCommonChildren.Count Then
						Dim chld As Child = myMinorNonCommonChildren.Item(fldInfo.prefix_number - 1)

						If fldInfo.subprefix.Length = 0 Then
							FillChild(field, fldInfo.field_code, myMinorNonCommonChildren.Item(fldInfo.prefix_number - 1))
						Else
							Select Case fldInfo.subprefix
								Case "BM"
									Dim husband As New Party
									husband = Party.GetParty(chld.mRef)

									FillParty(field, fldInfo.field_code, husband)

								Case "BF"
									Dim wife As New Party
									wife = Party.GetParty(chld.bfRef)

									FillParty(field, fldInfo.field_code, wife)
							End Select
						End If
					End If
				' Indexes adult dependents, i.e. flagged children aged 18 or more with
				' AdultDependent set.
				Case "DCH"
					If fldInfo.prefix_number <= myAdultDependentChildren.Count Then
						Dim chld As Child = myAdultDependentChildren.Item(fldInfo.prefix_number - 1)

						If fldInfo.subprefix.Length = 0 Then
							FillChild(field, fldInfo.field_code, myAdultDependentChildren.Item(fldInfo.prefix_number - 1))
						Else
							Select Case fldInfo.subprefix
								Case "BM"
									Dim husband As New Party
									husband = Party.GetParty(chld.mRef)

									FillParty(field, fldInfo.field_code, husband)

								Case "BF"
									Dim wife As New Party
									wife = Party.GetParty(chld.bfRef)

									FillParty(field, fldInfo.field_code, wife)
							End Select
						End If
					End If
				' CASE fields ignore prefix_number and take their values from theCase or from the
				' name strings built earlier.
				Case "CASE"
					' This is a case related merge
					If fldInfo.subprefix.Length = 0 Then
						Select Case fldInfo.field_code
							Case "CNTY"
								' FillField is keyed by the field's form name, the same name
								' GetFieldInfo parsed, so the value lands in the field being
								' visited.
								MergeUtils.FillField(field.FormData.Name, theCase.county)
							Case "CIRC"
								' The CIRC code is filled from the case's custom3 value.
								MergeUtils.FillField(field.FormData.Name, theCase.custom3)
							Case "DOCK"
								MergeUtils.FillField(field.FormData.Name, theCase.docketNo)
							Case "DIST"
								MergeUtils.FillField(field.FormData.Name, theCase.division)
							Case "DOM"
								MergeUtils.FillField(field.FormData.Name, theCase.dateOfMarriage)
							Case "DOS"
								MergeUtils.FillField(field.FormData.Name, theCase.marriedLastDate)
							Case "MCIT"
								MergeUtils.FillField(field.FormData.Name, theCase.cityOfMarriage)
							Case "MSTA"
								MergeUtils.FillField(field.FormData.Name, theCase.stateOfMarriage)
							Case "MSTF"
								MergeUtils.FillField(field.FormData.Name, theCase.stateOfMarriageFull)
							Case "MCOU"
								MergeUtils.FillField(field.FormData.Name, theCase.countyOfMarriage)
							Case "MCTR"
								MergeUtils.FillField(field.FormData.Name, theCase.countryOfMarriage)
							Case "ALPE"
								' The AL codes use the joined name strings; an empty list gives an
								' empty string rather than leaving the field untouched.
								MergeUtils.FillField(field.FormData.Name, mySBPetitioners.ToString)
							Case "ALRE"
								MergeUtils.FillField(field.FormData.Name, mySBRespondents.ToString)
							Case "ALCL"
								MergeUtils.FillField(field.FormData.Name, mySBClients.ToString)
							Case "ALOP"
								MergeUtils.FillField(field.FormData.Name, mySBOpposingParties.ToString)
							Case "ALCH"
								MergeUtils.FillField(field.FormData.Name, mySBChildrenFullName.ToString)
							Case "ANCH"
								' Adopted names of all flagged children, with the children who
								' have none left out.
								MergeUtils.FillField(field.FormData.Name, mySBChildrenAdoptedFullName.ToString)
							Case "AMCC"
								MergeUtils.FillField(field.FormData.Name, mySBMinorCommonChildrenFullName.ToString)
							Case "ANCC"
								' Adopted names of the minor common children, built with the
								' conditional comma.
								MergeUtils.FillField(field.FormData.Name, mySBMinorCommonChildrenAdoptedFullName.ToString)
							Case "AMNC"
								MergeUtils.FillField(field.FormData.Name, mySBMinorNonCommonChildrenFullName.ToString)
							Case "ANNC"
								MergeUtils.FillField(field.FormData.Name, mySBMinorNonCommonChildrenAdoptedFullName.ToString)
							Case "ADCH"
								MergeUtils.FillField(field.FormData.Name, mySBAdultDependentChildrenFullName.ToString)
							Case "ADAC"
								MergeUtils.FillField(field.FormData.Name, mySBAdultDependentChildrenAdoptedFullName.ToString)
							Case "TOWN"
								' The TOWN code is filled from the case's custom4 value.
								MergeUtils.FillField(field.FormData.Name, theCase.custom4)
						End Select
					Else
						' A CASE subprefix selects the married-address group or a child count;
						' other subprefixes do nothing.
						Select Case fldInfo.subprefix
							Case "LA"
								' Now get the Address
								Select Case fldInfo.field_code
									' The LA codes map to the case's married-address properties,
									' and STAD uses the case's composed MarriedAddressString.
									Case "ADR1"
										MergeUtils.FillField(field.FormData.Name, theCase.marriedAddress1)
									Case "ADR2"
										MergeUtils.FillField(field.FormData.Name, theCase.marriedAddress2)
									Case "STAD"
										MergeUtils.FillField(field.FormData.Name, theCase.MarriedAddressString)
									Case "CITY"
										MergeUtils.FillField(field.FormData.Name, theCase.marriedCity)
									Case "STAT"
										MergeUtils.FillField(field.FormData.Name, theCase.marriedState)
									Case "STFU"
										MergeUtils.FillField(field.FormData.Name, theCase.marriedStateFull)
									Case "CNTY"
										MergeUtils.FillField(field.FormData.Name, theCase.marriedCounty)
									Case "ZIP"
										MergeUtils.FillField(field.FormData.Name, theCase.marriedZip)
								End Select
							Case "CH"
								Select Case fldInfo.field_code
									Case "COUN"
										' The count is written with CStr, so three flagged
										' children give "3" and none gives "0"; the field is
										' filled even when the list is empty.
										MergeUtils.FillField(field.FormData.Name, CStr(myChildren.Count))
								End Select
							Case "MCH"
								Select Case fldInfo.field_code
									Case "COUN"
										' Counts only minors, so children with non-numeric ages
										' are left out of this figure.
										MergeUtils.FillField(field.FormData.Name, CStr(myMinorChildren.Count))
								End Select
							Case "MCC"
								Select Case fldInfo.field_code
									Case "COUN"
										' Counts minor children with CommonBirth set.
										MergeUtils.FillField(field.FormData.Name, CStr(myMinorCommonChildren.Count))
								End Select
							Case "MNC"
								Select Case fldInfo.field_code
									Case "COUN"
										' Counts minor children without CommonBirth.
										MergeUtils.FillField(field.FormData.Name, CStr(myMinorNonCommonChildren.Count))
								End Select

						End Select
					End If
			End Select
		Next
		' Reached only when no cancellation happened; it sets the bar to 100 after the last field.
		myBackgroundWorker.ReportProgress(100)
		' Stopping here ends the timed span that began at the region merges.
		stpWtch.Stop()
		Dim elapsedTime As TimeSpan = stpWtch.Elapsed
	End Sub


End Module
