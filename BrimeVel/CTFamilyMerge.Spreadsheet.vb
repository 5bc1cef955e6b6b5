Partial Module CTFamilyMerge

	''' <summary>
	''' Sorts the case's parties and flagged children into groups, then walks every workbook field
	''' key and fills the cell that its prefix, number, subprefix and field code select. Sets
	''' e.Cancel and returns early when the worker is asked to cancel.
	''' </summary>
	Friend Sub MergeSpreadsheet(ByRef theCase As BranoBexDB.TLCase, ByRef myBackgroundWorker As System.ComponentModel.BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs)
		' A cancel leaves through an Exit Sub before Stop is reached, so the watch is stopped and
		' read only when every key has been handled.
		Dim stpWatch As New Stopwatch
		' The worker must have WorkerReportsProgress set, or ReportProgress throws
		' InvalidOperationException.
		myBackgroundWorker.ReportProgress(0)

		' Holds every plaintiff in GetParties order. PE keys index into it, and ALPE joins its
		' names.
		Dim PKList As New ArrayList
		' Holds every defendant in the same order. RE keys index into it, and ALRE joins its
		' names.
		Dim DKList As New ArrayList
		' Holds plaintiffs named as mRef or bfRef of at least one flagged child, each held once.
		' The parent pass walks PList on the outside, so PPE1 is the first such plaintiff in party
		' order, not in child order.
		Dim PKid As New ArrayList
		' The defendant counterpart of PKid, read by PRE keys in the same party order.
		Dim DKid As New ArrayList
		' Holds plaintiffs found in neither PKid nor DKid, read by NPP keys. When the case has no
		' flagged children, every plaintiff lands here.
		Dim pWDep As New ArrayList
		' The defendant counterpart of pWDep, read by NPR keys.
		Dim dWDep As New ArrayList
		' Holds plaintiffs whose gender is exactly "1", read by MPE keys.
		Dim PWList As New ArrayList
		' Holds defendants whose gender is exactly "1", read by MRE keys.
		Dim DWList As New ArrayList
		' Holds plaintiffs whose gender is exactly "0", read by FPE keys.
		Dim PHList As New ArrayList
		' Holds defendants whose gender is exactly "0", read by FRE keys.
		Dim DHList As New ArrayList
		' Holds parties of any position with gender "1", read by HU keys. If a gender-"1"
		' defendant comes before a gender-"1" plaintiff in PList, HU1 is that defendant.
		Dim MList As New ArrayList
		' The gender "0" counterpart of MList, read by WI keys.
		Dim FList As New ArrayList
		' Holds parties whose position equals clientPosition, read by CL keys and ALCL.
		Dim ClientList As New ArrayList
		' Holds every other party, read by OP keys and ALOP. Because of the If/Else below,
		' ClientList and OpposingList together hold each party exactly once.
		Dim OpposingList As New ArrayList
		' Holds flagged children in GetChildren order. CH keys, ALCH, ANCH and the CH count read
		' it, and it is the only child list the parent pass checks.
		Dim BothKid As New ArrayList
		' Holds flagged children with CommonBirth set, read by CCH keys.
		Dim CBK As New ArrayList
		' Holds flagged children without CommonBirth, read by NCH keys. The CBK and NCK counts
		' always add up to BothKid.Count.
		Dim NCK As New ArrayList
		' Holds flagged children whose numeric age, after rounding, is below 18. MCH keys and the
		' MCH count read it.
		Dim Dep As New ArrayList
		' The CommonBirth part of Dep, read by MCC keys, AMCC, ANCC and the MCC count.
		Dim DepC As New ArrayList
		' The rest of Dep, read by MNC keys, AMNC, ANNC and the MNC count. DepC plus DepN always
		' equals Dep.
		Dim DepN As New ArrayList
		' Holds flagged children aged 18 or more after rounding who have AdultDependent set. DCH
		' keys, ADCH and ADAC read it.
		Dim JKid As New ArrayList
		' Holds dependants under 12 after rounding. It feeds only the YCH count.
		Dim Cu12 As New ArrayList
		' Holds dependants aged 12 to 17 after rounding. It feeds only the TCH count.
		Dim Cu1217 As New ArrayList
		' Once filled below, holds every party of the case. The grouping loop and the parent pass
		' both walk it in the same order, which is what keeps numbering consistent between groups.
		Dim PList As New ArrayList
		' Each builder joins one group's names with ", " after all grouping is done. Only CASE
		' keys without a subprefix read them.
		Dim MarriedPListString As New Text.StringBuilder
		Dim MarriedDListString As New Text.StringBuilder
		Dim ClientListString As New Text.StringBuilder
		Dim OpposingListString As New Text.StringBuilder
		Dim ChildListString As New Text.StringBuilder
		Dim adoptedChildListString As New Text.StringBuilder
		Dim ChildCBKListString As New Text.StringBuilder
		Dim adoptedChildCBKListString As New Text.StringBuilder
		Dim ChildNCKListString As New Text.StringBuilder
		Dim adoptedChildNCKListString As New Text.StringBuilder
		Dim DepCString As New Text.StringBuilder
		Dim adoptedDepCString As New Text.StringBuilder
		Dim DepNString As New Text.StringBuilder
		Dim adoptedDepNString As New Text.StringBuilder
		Dim JKidString As New Text.StringBuilder
		Dim adoptedJKidString As New Text.StringBuilder

		' List order comes from GetParties, and prefix_number picks the party at that position
		' within its group, not within the whole case.
		PList = BranoBexDB.Divorce.Common.Party.GetParties(theCase.index)

		' Counts the keys handled so far for the progress figure. It starts at 0 and is raised
		' before each percent is worked out, so in a workbook of four keys the first one reports
		' 25.
		Dim j As Integer
		' One party can sit in several groups at once, such as PKList, PWList, MList and
		' ClientList. Each group is numbered on its own.
		For Each thisParty As BranoBexDB.Divorce.Common.Party In PList
			' The Case labels are exact strings, so only a party whose position reads "Plaintiff"
			' or "Defendant" enters the position, gender-by-position and parenthood groups.
			Select Case thisParty.positionInCase
				Case "Plaintiff"
					' Added in PList order, so PE1 is the first plaintiff that GetParties
					' returned.
					PKList.Add(thisParty)
					' Gender "1" feeds PWList, DWList and MList, and gender "0" feeds PHList,
					' DHList and FList. A party with any other gender value stays only in the
					' position, client and opposing groups.
					If thisParty.gender = "1" Then PWList.Add(thisParty)
					' Gender can equal only one of "1" and "0", so a plaintiff joins at most one
					' of PWList and PHList.
					If thisParty.gender = "0" Then PHList.Add(thisParty)
				Case "Defendant"
					DKList.Add(thisParty)
					' Defendants are split the same way, with gender "1" going to DWList and "0"
					' to DHList.
					If thisParty.gender = "1" Then DWList.Add(thisParty)
					If thisParty.gender = "0" Then DHList.Add(thisParty)
			End Select 'position in case
			' Runs for every party whatever its position, so a gender-"1" plaintiff ends up in
			' PKList, PWList and MList at the same time.
			Select Case thisParty.gender
				Case "1" : MList.Add(thisParty)
				Case "0" : FList.Add(thisParty)
			End Select 'gender
			' Every party whose position differs from clientPosition counts as opposing, including
			' positions other than Plaintiff and Defendant. Those parties fall into no plaintiff
			' or defendant group.
			If thisParty.positionInCase = theCase.clientPosition Then
				' In a case whose clientPosition is "Defendant", a plaintiff goes to OpposingList.
				' If clientPosition matches no party's position, ClientList stays empty and every
				' CL key writes nothing.
				ClientList.Add(thisParty)
			Else
				OpposingList.Add(thisParty)
			End If
		Next thisParty  ' party

		' List order comes from GetChildren and sets which child each CH, CCH, NCH, MCH, MCC, MNC
		' and DCH number refers to.
		For Each thisKid As BranoBexDB.Divorce.Common.Child In BranoBexDB.Divorce.Common.Child.GetChildren(theCase.index)
			' Children without flagSpecial are left out of every group and every count. A flagged
			' child with a non-numeric age still counts in BothKid, CBK and NCK, but in no age
			' group.
			If thisKid.flagSpecial = True Then
				' Kept in GetChildren order. With children A unflagged, B flagged and C flagged,
				' CH1 is B and CH2 is C.
				BothKid.Add(thisKid)
				' Every flagged child lands in exactly one of CBK and NCK.
				If thisKid.CommonBirth = True Then
					CBK.Add(thisKid)
				Else
					NCK.Add(thisKid)
				End If

				' IsNumeric accepts decimals, so an age such as "11.5" passes here and is rounded
				' by CInt below.
				If IsNumeric(thisKid.age) = True Then
					' CInt rounds to even, so an age of "17.5" becomes 18 and drops out of Dep. It
					' goes into JKid only if AdultDependent is set. An age of "16.5" becomes 16
					' and stays in Dep.
					If CInt(thisKid.age) < 18 Then
						' Dep keeps GetChildren order among the flagged children under 18.
						Dep.Add(thisKid)
						' DepC and DepN split Dep the same way that CBK and NCK split BothKid.
						If thisKid.CommonBirth = True Then
							DepC.Add(thisKid)
						Else
							DepN.Add(thisKid)
						End If

					ElseIf thisKid.AdultDependent = True Then
						' A child of 18 or more without AdultDependent joins no age list, yet is
						' still counted in BothKid and in CBK or NCK.
						JKid.Add(thisKid)
					End If  '(age < 18)

					' The age split repeats the under-18 test, so Cu12 plus Cu1217 always equals
					' Dep.Count. For example, ages 4, 12 and 17 put one child in Cu12 and two in
					' Cu1217. Negative ages land in Cu12.
					If CInt(thisKid.age) < 12 Then
						' Takes rounded ages below 12. For example "11.4" rounds to 11 and lands
						' here, while "11.6" rounds to 12 and goes to Cu1217.
						Cu12.Add(thisKid)
					ElseIf CInt(thisKid.age) > 11 And CInt(thisKid.age) < 18 Then
						' The ElseIf covers 12 through 17, which is exactly the rest of Dep.
						Cu1217.Add(thisKid)
					End If
				End If  '   IsNumeric age
			End If
		Next  '   thisKid child

		' Runs after the child loop because it needs the finished BothKid list.
		For Each thisParty As BranoBexDB.Divorce.Common.Party In PList
			' Compares every party with every flagged child, so the work grows with parties times
			' flagged children.
			For Each thisChild As BranoBexDB.Divorce.Common.Child In BothKid
				' A party joins PKid or DKid when it matches the child's mRef or bfRef. Only
				' children that passed the flagSpecial filter are checked, so parenthood of other
				' children does not count.
				If thisParty.id = thisChild.mRef Or thisParty.id = thisChild.bfRef Then
					' Only the Plaintiff and Defendant positions are recorded. A matching parent
					' with any other position joins neither parent list.
					Select Case thisParty.positionInCase
						Case "Plaintiff"
							' Contains keeps a plaintiff who is parent of three flagged children
							' to a single entry, so PPE numbers count parents, not parent-child
							' pairs.
							If Not PKid.Contains(thisParty) Then PKid.Add(thisParty)
						Case "Defendant"
							' The same guard keeps each defendant parent in DKid only once.
							If Not DKid.Contains(thisParty) Then DKid.Add(thisParty)
					End Select 'position in case
				End If
			Next thisChild   '   child list
			' Parties who are mother or father of no BothKid child go to pWDep or dWDep. Contains
			' finds the party because the same instance from PList was added above.
			If PKid.Contains(thisParty) = False And DKid.Contains(thisParty) = False Then
				Select Case thisParty.positionInCase
					Case "Plaintiff"
						' NPP keys read pWDep in PList order.
						pWDep.Add(thisParty)
					Case "Defendant"
						' NPR keys read dWDep in PList order.
						dWDep.Add(thisParty)
				End Select 'position in case
			End If
		Next thisParty  ' party

		' The plaintiff names are joined in PKList order. With PE1 named A and PE2 named B, ALPE
		' shows "A, B".
		For Each P As BranoBexDB.Divorce.Common.Party In PKList
			' A separator is added only once the builder holds text. Two plaintiffs give "A, B",
			' and an empty name adds nothing, so names "", "B", "C" give "B, C".
			If MarriedPListString.Length > 0 Then MarriedPListString.Append(", ")
			MarriedPListString.Append(P.fullName)
		Next   '   P
		' ALRE gets the defendants joined the same way, in DKList order.
		For Each P As BranoBexDB.Divorce.Common.Party In DKList
			If MarriedDListString.Length > 0 Then MarriedDListString.Append(", ")
			MarriedDListString.Append(P.fullName)
		Next   '   P

		' ALCL joins ClientList, so it shows the client-side parties whatever their position
		' label.
		For Each P As BranoBexDB.Divorce.Common.Party In ClientList
			If ClientListString.Length > 0 Then ClientListString.Append(", ")
			ClientListString.Append(P.fullName)
		Next   '   P
		' ALOP joins OpposingList, which includes parties whose position is neither Plaintiff nor
		' Defendant.
		For Each P As BranoBexDB.Divorce.Common.Party In OpposingList
			If OpposingListString.Length > 0 Then OpposingListString.Append(", ")
			OpposingListString.Append(P.fullName)
		Next   '   P

		' The full-name and adopted-name builders are kept apart. An empty adoptedFullName can
		' therefore leave the two lists with different lengths.
		For Each thisChild As BranoBexDB.Divorce.Common.Child In BothKid
			' ALCH lists every flagged child, including those whose age is not numeric.
			If ChildListString.Length > 0 Then ChildListString.Append(", ")
			ChildListString.Append(thisChild.fullName)
			' The adopted separator also needs a non-empty adoptedFullName on this child. Adopted
			' names "", "X", "", "Y" therefore give "X, Y" with no stray commas.
			If adoptedChildListString.Length > 0 AndAlso thisChild.adoptedFullName <> "" Then adoptedChildListString.Append(", ")
			adoptedChildListString.Append(thisChild.adoptedFullName)
		Next   '   child
		' The common-birth builders cover CBK in the same way.
		For Each thisChild As BranoBexDB.Divorce.Common.Child In CBK
			If ChildCBKListString.Length > 0 Then ChildCBKListString.Append(", ")
			ChildCBKListString.Append(thisChild.fullName)
			If adoptedChildCBKListString.Length > 0 AndAlso thisChild.adoptedFullName <> "" Then adoptedChildCBKListString.Append(", ")
			adoptedChildCBKListString.Append(thisChild.adoptedFullName)
		Next   '   child common
		' The non-common builders cover NCK.
		For Each thisChild As BranoBexDB.Divorce.Common.Child In NCK
			If ChildNCKListString.Length > 0 Then ChildNCKListString.Append(", ")
			ChildNCKListString.Append(thisChild.fullName)
			If adoptedChildNCKListString.Length > 0 AndAlso thisChild.adoptedFullName <> "" Then adoptedChildNCKListString.Append(", ")
			adoptedChildNCKListString.Append(thisChild.adoptedFullName)
		Next   '   child not common
		' The DepC builders feed AMCC and ANCC.
		For Each thisChild As BranoBexDB.Divorce.Common.Child In DepC
			If DepCString.Length > 0 Then DepCString.Append(", ")
			DepCString.Append(thisChild.fullName)
			If adoptedDepCString.Length > 0 AndAlso thisChild.adoptedFullName <> "" Then adoptedDepCString.Append(", ")
			adoptedDepCString.Append(thisChild.adoptedFullName)
		Next   '   child
		' The DepN builders feed AMNC and ANNC.
		For Each thisChild As BranoBexDB.Divorce.Common.Child In DepN
			If DepNString.Length > 0 Then DepNString.Append(", ")
			DepNString.Append(thisChild.fullName)
			If adoptedDepNString.Length > 0 AndAlso thisChild.adoptedFullName <> "" Then adoptedDepNString.Append(", ")
			adoptedDepNString.Append(thisChild.adoptedFullName)
		Next   '   child
		' The JKid builders feed ADCH and ADAC.
		For Each thisChild As BranoBexDB.Divorce.Common.Child In JKid
			If JKidString.Length > 0 Then JKidString.Append(", ")
			JKidString.Append(thisChild.fullName)
			If adoptedJKidString.Length > 0 AndAlso thisChild.adoptedFullName <> "" Then adoptedJKidString.Append(", ")
			adoptedJKidString.Append(thisChild.adoptedFullName)
		Next   '   adult dependent child

		' Started after grouping, so it times only the cell-filling loop.
		stpWatch.Start()

		' A cancel raised during grouping stops the sub before any cell is written.
		If myBackgroundWorker.CancellationPending Then
			' Setting e.Cancel lets the worker's completed handler see the run as cancelled rather
			' than finished.
			e.Cancel = True
			' Leaves before the status message is sent, so no cell in the workbook is touched.
			Exit Sub
		Else
			' Reports 0 percent with a status text as the user state. The reports inside the loop
			' pass only a percent.
			myBackgroundWorker.ReportProgress(0, "Merging data, please wait...")

			' Keys run in the dictionary's own order. Every key advances j, even one whose prefix
			' matches no case below, so progress tracks keys seen, not cells written.
			For Each key As String In MergeUtils.workbookFieldNames.Keys
				' Cancellation is checked before each key, so a cancel part-way leaves cells
				' already filled and the rest untouched. The sub then exits without the final 100
				' report.
				If myBackgroundWorker.CancellationPending Then
					' Uses the same cancel signal as above, but cells from earlier keys stay
					' written.
					e.Cancel = True
					Exit Sub
				Else
					' Raised only on the path that continues, so j never exceeds the key count and
					' the last key gives exactly 100.
					j += 1
					' The `/` operator divides as floating point before CInt rounds to even. Key 3
					' of 40 gives 7.5, reported as 8. Key 1 of 8 gives 12.5, reported as 12. The
					' last key always gives 100.
					Dim myPercent As Integer = CInt(j / MergeUtils.workbookFieldNames.Count * 100)
					' Called once per key even when the rounded percent equals the previous one,
					' so a workbook of 1000 keys sends 1000 reports.
					myBackgroundWorker.ReportProgress(myPercent)

				End If
				' GetFieldInfo splits the key into prefix, prefix_number, subprefix and
				' field_code, and the cases below dispatch on those parts.
				Dim myFieldInfo As MergeUtils.FieldInfo = MergeUtils.GetFieldInfo(key)
				' A prefix outside the Cases below writes nothing for that key.
				Select Case myFieldInfo.prefix
					' PE numbers plaintiffs by position alone.
					Case "PE"
						' prefix_number is 1-based, so index = prefix_number - 1. Only the upper
						' end is checked: with two plaintiffs, a PE3 key writes nothing.
						If myFieldInfo.prefix_number <= PKList.Count Then
							' The cast is needed because ArrayList holds Object. p is read only by
							' the AT branch, for custom5 and positionInCase.
							Dim p As BranoBexDB.Divorce.Common.Party = DirectCast(PKList(myFieldInfo.prefix_number - 1), BranoBexDB.Divorce.Common.Party)
							' With no subprefix the whole party is filled from field_code. "AT"
							' switches to counsel fields, and any other subprefix writes nothing.
							If myFieldInfo.subprefix.Length = 0 Then
								' The key is passed as the cell name, as in every fill call in
								' this loop.
								FillPartyExcel(key, myFieldInfo.field_code, PKList(myFieldInfo.prefix_number - 1))
							Else
								' Only "AT" is handled under a party prefix.
								Select Case myFieldInfo.subprefix
									Case "AT"
										' Both branches below either set id to 1 or replace the
										' object, so nothing on this new instance is read before
										' that.
										Dim myOpposingCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
										' custom5 holds the party's attorney reference. An
										' attorney in the firm is put together from the attorney
										' record plus the firm's address, phone and fax, because
										' that attorney has no counsel record of their own.
										If BranoBexDB.Attorney.IsAttorneyInMyFirm(p.custom5) Then
											' custom5 is passed to the attorney lookup, the same
											' value that IsAttorneyInMyFirm just tested.
											Dim thisAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(p.custom5)
											' GetFirm takes no argument, so every counsel from the
											' firm gets the same firm address, phone and fax.
											Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
											' Eleven fields are copied. firm is not set, so a FIRM
											' code writes whatever a new OpposingCounsel holds for
											' it.
											myOpposingCounsel.fullName = thisAttorney.fullName
											myOpposingCounsel.bboNum = thisAttorney.bboNum
											myOpposingCounsel.email = thisAttorney.email
											myOpposingCounsel.address1 = thisFirm.address1
											myOpposingCounsel.address2 = thisFirm.address2
											myOpposingCounsel.city = thisFirm.city
											myOpposingCounsel.state = thisFirm.state
											myOpposingCounsel.stateFull = thisFirm.stateFull
											myOpposingCounsel.zip = thisFirm.zip
											myOpposingCounsel.phone = thisFirm.phone
											myOpposingCounsel.fax = thisFirm.fax
											' The value 1 is a marker, not a stored id. It tells
											' the fallback below and the write check at the end
											' that this record is filled, so a counsel from the
											' firm is never replaced by the case attorney.
											myOpposingCounsel.id = 1
										Else
											' An id of 0 on the returned record is treated as "no
											' counsel found" by both checks that follow.
											myOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(p.custom5)
										End If

										' The case attorney is the fallback only when no counsel
										' was found and the party sits in the client's position;
										' an opposing party with no counsel gets no counsel cells
										' at all.
										If myOpposingCounsel.id = 0 AndAlso theCase.clientPosition = p.positionInCase Then
											' The fallback looks up theCase.aReference rather than
											' the party's custom5.
											Dim thisAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
											' Uses the same firm record as the branch above, so
											' fallback counsel and counsel from the firm share
											' firm contact details.
											Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
											myOpposingCounsel.fullName = thisAttorney.fullName
											myOpposingCounsel.bboNum = thisAttorney.bboNum
											myOpposingCounsel.email = thisAttorney.email
											myOpposingCounsel.address1 = thisFirm.address1
											myOpposingCounsel.address2 = thisFirm.address2
											myOpposingCounsel.city = thisFirm.city
											myOpposingCounsel.state = thisFirm.state
											myOpposingCounsel.stateFull = thisFirm.stateFull
											myOpposingCounsel.zip = thisFirm.zip
											myOpposingCounsel.phone = thisFirm.phone
											myOpposingCounsel.fax = thisFirm.fax
											' Setting the marker here lets the write check below
											' pass for a client-side party.
											myOpposingCounsel.id = 1
										End If

										' The cells are written only when counsel was resolved.
										' Otherwise the key is skipped and this code writes
										' nothing to its cell.
										If myOpposingCounsel.id <> 0 Then FillOpposingCounselExcel(key, myFieldInfo.field_code, myOpposingCounsel)
								End Select
							End If
							' Clears only the local reference. The party stays in PKList.
							p = Nothing
						End If
					' PPE numbers plaintiffs who are a parent of a BothKid child. The counsel
					' rules match PE.
					Case "PPE"
						' PKid holds only plaintiffs who are parents of flagged children. With one
						' such plaintiff, PPE2 writes nothing, even when PKList holds two.
						If myFieldInfo.prefix_number <= PKid.Count Then
							' Indexes the same way as PE, but into PKid.
							Dim p As BranoBexDB.Divorce.Common.Party = DirectCast(PKid(myFieldInfo.prefix_number - 1), BranoBexDB.Divorce.Common.Party)
							If myFieldInfo.subprefix.Length = 0 Then
								' The party passed here is the same instance held in PKList, so
								' PPE and PE cells for one plaintiff draw on one record.
								FillPartyExcel(key, myFieldInfo.field_code, PKid(myFieldInfo.prefix_number - 1))
							Else
								Select Case myFieldInfo.subprefix
									Case "AT"
										Dim myOpposingCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
										' The counsel lookup follows the same order as PE: an
										' attorney in the firm first, then GetOpposingCounsel,
										' then the case attorney for a client-side party.
										If BranoBexDB.Attorney.IsAttorneyInMyFirm(p.custom5) Then
											Dim thisAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(p.custom5)
											Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
											myOpposingCounsel.fullName = thisAttorney.fullName
											myOpposingCounsel.bboNum = thisAttorney.bboNum
											myOpposingCounsel.email = thisAttorney.email
											myOpposingCounsel.address1 = thisFirm.address1
											myOpposingCounsel.address2 = thisFirm.address2
											myOpposingCounsel.city = thisFirm.city
											myOpposingCounsel.state = thisFirm.state
											myOpposingCounsel.stateFull = thisFirm.stateFull
											myOpposingCounsel.zip = thisFirm.zip
											myOpposingCounsel.phone = thisFirm.phone
											myOpposingCounsel.fax = thisFirm.fax
											myOpposingCounsel.id = 1
										Else
											myOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(p.custom5)
										End If

										' A plaintiff parent on the opposing side with no counsel
										' record gets no AT cells under PPE.
										If myOpposingCounsel.id = 0 AndAlso theCase.clientPosition = p.positionInCase Then
											Dim thisAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
											Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
											myOpposingCounsel.fullName = thisAttorney.fullName
											myOpposingCounsel.bboNum = thisAttorney.bboNum
											myOpposingCounsel.email = thisAttorney.email
											myOpposingCounsel.address1 = thisFirm.address1
											myOpposingCounsel.address2 = thisFirm.address2
											myOpposingCounsel.city = thisFirm.city
											myOpposingCounsel.state = thisFirm.state
											myOpposingCounsel.stateFull = thisFirm.stateFull
											myOpposingCounsel.zip = thisFirm.zip
											myOpposingCounsel.phone = thisFirm.phone
											myOpposingCounsel.fax = thisFirm.fax
											myOpposingCounsel.id = 1
										End If

										If myOpposingCounsel.id <> 0 Then FillOpposingCounselExcel(key, myFieldInfo.field_code, myOpposingCounsel)
								End Select
							End If
							' Clears only the local reference. The party stays in PKid.
							p = Nothing
						End If
					' NPP numbers plaintiffs who are parent of no BothKid child. The counsel rules
					' match PE.
					Case "NPP"
						' pWDep is empty when every plaintiff is a parent of a flagged child, and
						' then every NPP key writes nothing.
						If myFieldInfo.prefix_number <= pWDep.Count Then
							Dim p As BranoBexDB.Divorce.Common.Party = DirectCast(pWDep(myFieldInfo.prefix_number - 1), BranoBexDB.Divorce.Common.Party)
							If myFieldInfo.subprefix.Length = 0 Then
								' Fills from the plaintiff at that position among the non-parents.
								' In a case with plaintiffs A (a parent) and B, NPP1 is B.
								FillPartyExcel(key, myFieldInfo.field_code, pWDep(myFieldInfo.prefix_number - 1))
							Else
								Select Case myFieldInfo.subprefix
									Case "AT"
										Dim myOpposingCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
										' Counsel for non-parent plaintiffs is resolved by the
										' same custom5 steps as PE.
										If BranoBexDB.Attorney.IsAttorneyInMyFirm(p.custom5) Then
											Dim thisAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(p.custom5)
											Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
											myOpposingCounsel.fullName = thisAttorney.fullName
											myOpposingCounsel.bboNum = thisAttorney.bboNum
											myOpposingCounsel.email = thisAttorney.email
											myOpposingCounsel.address1 = thisFirm.address1
											myOpposingCounsel.address2 = thisFirm.address2
											myOpposingCounsel.city = thisFirm.city
											myOpposingCounsel.state = thisFirm.state
											myOpposingCounsel.stateFull = thisFirm.stateFull
											myOpposingCounsel.zip = thisFirm.zip
											myOpposingCounsel.phone = thisFirm.phone
											myOpposingCounsel.fax = thisFirm.fax
											myOpposingCounsel.id = 1
										Else
											myOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(p.custom5)
										End If

										' The client-side fallback still applies to non-parent
										' plaintiffs.
										If myOpposingCounsel.id = 0 AndAlso theCase.clientPosition = p.positionInCase Then
											Dim thisAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
											Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
											myOpposingCounsel.fullName = thisAttorney.fullName
											myOpposingCounsel.bboNum = thisAttorney.bboNum
											myOpposingCounsel.email = thisAttorney.email
											myOpposingCounsel.address1 = thisFirm.address1
											myOpposingCounsel.address2 = thisFirm.address2
											myOpposingCounsel.city = thisFirm.city
											myOpposingCounsel.state = thisFirm.state
											myOpposingCounsel.stateFull = thisFirm.stateFull
											myOpposingCounsel.zip = thisFirm.zip
											myOpposingCounsel.phone = thisFirm.phone
											myOpposingCounsel.fax = thisFirm.fax
											myOpposingCounsel.id = 1
										End If

										If myOpposingCounsel.id <> 0 Then FillOpposingCounselExcel(key, myFieldInfo.field_code, myOpposingCounsel)
								End Select
							End If
							p = Nothing
						End If
					' MPE numbers plaintiffs with gender "1", and FPE below numbers those with
					' gender "0". The counsel rules match PE.
					Case "MPE"
						' PWList holds only plaintiffs whose gender is exactly "1". A plaintiff
						' with an empty gender is never reached by MPE.
						If myFieldInfo.prefix_number <= PWList.Count Then
							Dim p As BranoBexDB.Divorce.Common.Party = DirectCast(PWList(myFieldInfo.prefix_number - 1), BranoBexDB.Divorce.Common.Party)
							If myFieldInfo.subprefix.Length = 0 Then
								' MPE1 is the first gender-"1" plaintiff in PList order.
								FillPartyExcel(key, myFieldInfo.field_code, PWList(myFieldInfo.prefix_number - 1))
							Else
								Select Case myFieldInfo.subprefix
									Case "AT"
										Dim myOpposingCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
										' Counsel for MPE is resolved by the same custom5 steps as
										' PE.
										If BranoBexDB.Attorney.IsAttorneyInMyFirm(p.custom5) Then
											Dim thisAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(p.custom5)
											Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
											myOpposingCounsel.fullName = thisAttorney.fullName
											myOpposingCounsel.bboNum = thisAttorney.bboNum
											myOpposingCounsel.email = thisAttorney.email
											myOpposingCounsel.address1 = thisFirm.address1
											myOpposingCounsel.address2 = thisFirm.address2
											myOpposingCounsel.city = thisFirm.city
											myOpposingCounsel.state = thisFirm.state
											myOpposingCounsel.stateFull = thisFirm.stateFull
											myOpposingCounsel.zip = thisFirm.zip
											myOpposingCounsel.phone = thisFirm.phone
											myOpposingCounsel.fax = thisFirm.fax
											myOpposingCounsel.id = 1
										Else
											myOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(p.custom5)
										End If

										If myOpposingCounsel.id = 0 AndAlso theCase.clientPosition = p.positionInCase Then
											Dim thisAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
											Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
											myOpposingCounsel.fullName = thisAttorney.fullName
											myOpposingCounsel.bboNum = thisAttorney.bboNum
											myOpposingCounsel.email = thisAttorney.email
											myOpposingCounsel.address1 = thisFirm.address1
											myOpposingCounsel.address2 = thisFirm.address2
											myOpposingCounsel.city = thisFirm.city
											myOpposingCounsel.state = thisFirm.state
											myOpposingCounsel.stateFull = thisFirm.stateFull
											myOpposingCounsel.zip = thisFirm.zip
											myOpposingCounsel.phone = thisFirm.phone
											myOpposingCounsel.fax = thisFirm.fax
											myOpposingCounsel.id = 1
										End If

										If myOpposingCounsel.id <> 0 Then FillOpposingCounselExcel(key, myFieldInfo.field_code, myOpposingCounsel)
								End Select
							End If
							p = Nothing
						End If
					Case "FPE"
						' PHList holds only plaintiffs whose gender is exactly "0".
						If myFieldInfo.prefix_number <= PHList.Count Then
							Dim p As BranoBexDB.Divorce.Common.Party = DirectCast(PHList(myFieldInfo.prefix_number - 1), BranoBexDB.Divorce.Common.Party)
							If myFieldInfo.subprefix.Length = 0 Then
								' FPE1 is the first gender-"0" plaintiff in PList order.
								FillPartyExcel(key, myFieldInfo.field_code, PHList(myFieldInfo.prefix_number - 1))
							Else
								Select Case myFieldInfo.subprefix
									Case "AT"
										Dim myOpposingCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
										If BranoBexDB.Attorney.IsAttorneyInMyFirm(p.custom5) Then
											Dim thisAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(p.custom5)
											Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
											myOpposingCounsel.fullName = thisAttorney.fullName
											myOpposingCounsel.bboNum = thisAttorney.bboNum
											myOpposingCounsel.email = thisAttorney.email
											myOpposingCounsel.address1 = thisFirm.address1
											myOpposingCounsel.address2 = thisFirm.address2
											myOpposingCounsel.city = thisFirm.city
											myOpposingCounsel.state = thisFirm.state
											myOpposingCounsel.stateFull = thisFirm.stateFull
											myOpposingCounsel.zip = thisFirm.zip
											myOpposingCounsel.phone = thisFirm.phone
											myOpposingCounsel.fax = thisFirm.fax
											myOpposingCounsel.id = 1
										Else
											myOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(p.custom5)
										End If

										' The client-side fallback applies here in the same way as
										' for PE.
										If myOpposingCounsel.id = 0 AndAlso theCase.clientPosition = p.positionInCase Then
											Dim thisAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
											Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
											myOpposingCounsel.fullName = thisAttorney.fullName
											myOpposingCounsel.bboNum = thisAttorney.bboNum
											myOpposingCounsel.email = thisAttorney.email
											myOpposingCounsel.address1 = thisFirm.address1
											myOpposingCounsel.address2 = thisFirm.address2
											myOpposingCounsel.city = thisFirm.city
											myOpposingCounsel.state = thisFirm.state
											myOpposingCounsel.stateFull = thisFirm.stateFull
											myOpposingCounsel.zip = thisFirm.zip
											myOpposingCounsel.phone = thisFirm.phone
											myOpposingCounsel.fax = thisFirm.fax
											myOpposingCounsel.id = 1
										End If

										If myOpposingCounsel.id <> 0 Then FillOpposingCounselExcel(key, myFieldInfo.field_code, myOpposingCounsel)
								End Select
							End If
							p = Nothing
						End If
					' RE, PRE, NPR, MRE and FRE mirror PE, PPE, NPP, MPE and FPE for defendants.
					Case "RE"
						' DKList holds every defendant. With three defendants, RE3 reads index 2
						' and RE4 writes nothing.
						If myFieldInfo.prefix_number <= DKList.Count Then
							Dim p As BranoBexDB.Divorce.Common.Party = DirectCast(DKList(myFieldInfo.prefix_number - 1), BranoBexDB.Divorce.Common.Party)
							If myFieldInfo.subprefix.Length = 0 Then
								' Fills from the defendant at that position in PList order.
								FillPartyExcel(key, myFieldInfo.field_code, DKList(myFieldInfo.prefix_number - 1))
							Else
								Select Case myFieldInfo.subprefix
									Case "AT"
										Dim myOpposingCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
										If BranoBexDB.Attorney.IsAttorneyInMyFirm(p.custom5) Then
											Dim thisAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(p.custom5)
											Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
											myOpposingCounsel.fullName = thisAttorney.fullName
											myOpposingCounsel.bboNum = thisAttorney.bboNum
											myOpposingCounsel.email = thisAttorney.email
											myOpposingCounsel.address1 = thisFirm.address1
											myOpposingCounsel.address2 = thisFirm.address2
											myOpposingCounsel.city = thisFirm.city
											myOpposingCounsel.state = thisFirm.state
											myOpposingCounsel.stateFull = thisFirm.stateFull
											myOpposingCounsel.zip = thisFirm.zip
											myOpposingCounsel.phone = thisFirm.phone
											myOpposingCounsel.fax = thisFirm.fax
											myOpposingCounsel.id = 1
										Else
											myOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(p.custom5)
										End If

										' A defendant on the client side with no counsel found
										' gets the case attorney and firm details.
										If myOpposingCounsel.id = 0 AndAlso theCase.clientPosition = p.positionInCase Then
											Dim thisAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
											Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
											myOpposingCounsel.fullName = thisAttorney.fullName
											myOpposingCounsel.bboNum = thisAttorney.bboNum
											myOpposingCounsel.email = thisAttorney.email
											myOpposingCounsel.address1 = thisFirm.address1
											myOpposingCounsel.address2 = thisFirm.address2
											myOpposingCounsel.city = thisFirm.city
											myOpposingCounsel.state = thisFirm.state
											myOpposingCounsel.stateFull = thisFirm.stateFull
											myOpposingCounsel.zip = thisFirm.zip
											myOpposingCounsel.phone = thisFirm.phone
											myOpposingCounsel.fax = thisFirm.fax
											myOpposingCounsel.id = 1
										End If

										If myOpposingCounsel.id <> 0 Then FillOpposingCounselExcel(key, myFieldInfo.field_code, myOpposingCounsel)
								End Select
							End If
							p = Nothing
						End If
					Case "PRE"
						' DKid holds defendants who are parents of flagged children. PRE1 is the
						' first of them in party order.
						If myFieldInfo.prefix_number <= DKid.Count Then
							Dim p As BranoBexDB.Divorce.Common.Party = DirectCast(DKid(myFieldInfo.prefix_number - 1), BranoBexDB.Divorce.Common.Party)
							If myFieldInfo.subprefix.Length = 0 Then
								' This is the same defendant instance that RE keys reach through
								' DKList.
								FillPartyExcel(key, myFieldInfo.field_code, DKid(myFieldInfo.prefix_number - 1))
							Else
								Select Case myFieldInfo.subprefix
									Case "AT"
										Dim myOpposingCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
										If BranoBexDB.Attorney.IsAttorneyInMyFirm(p.custom5) Then
											Dim thisAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(p.custom5)
											Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
											myOpposingCounsel.fullName = thisAttorney.fullName
											myOpposingCounsel.bboNum = thisAttorney.bboNum
											myOpposingCounsel.email = thisAttorney.email
											myOpposingCounsel.address1 = thisFirm.address1
											myOpposingCounsel.address2 = thisFirm.address2
											myOpposingCounsel.city = thisFirm.city
											myOpposingCounsel.state = thisFirm.state
											myOpposingCounsel.stateFull = thisFirm.stateFull
											myOpposingCounsel.zip = thisFirm.zip
											myOpposingCounsel.phone = thisFirm.phone
											myOpposingCounsel.fax = thisFirm.fax
											myOpposingCounsel.id = 1
										Else
											myOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(p.custom5)
										End If

										If myOpposingCounsel.id = 0 AndAlso theCase.clientPosition = p.positionInCase Then
											Dim thisAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
											Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
											myOpposingCounsel.fullName = thisAttorney.fullName
											myOpposingCounsel.bboNum = thisAttorney.bboNum
											myOpposingCounsel.email = thisAttorney.email
											myOpposingCounsel.address1 = thisFirm.address1
											myOpposingCounsel.address2 = thisFirm.address2
											myOpposingCounsel.city = thisFirm.city
											myOpposingCounsel.state = thisFirm.state
											myOpposingCounsel.stateFull = thisFirm.stateFull
											myOpposingCounsel.zip = thisFirm.zip
											myOpposingCounsel.phone = thisFirm.phone
											myOpposingCounsel.fax = thisFirm.fax
											myOpposingCounsel.id = 1
										End If

										If myOpposingCounsel.id <> 0 Then FillOpposingCounselExcel(key, myFieldInfo.field_code, myOpposingCounsel)
								End Select
							End If
							p = Nothing
						End If
					Case "NPR"
						' dWDep holds defendants who are parents of no flagged child. It is empty
						' when every defendant is such a parent.
						If myFieldInfo.prefix_number <= dWDep.Count Then
							Dim p As BranoBexDB.Divorce.Common.Party = DirectCast(dWDep(myFieldInfo.prefix_number - 1), BranoBexDB.Divorce.Common.Party)
							If myFieldInfo.subprefix.Length = 0 Then
								' In a case with defendants A (a parent) and B, NPR1 is B.
								FillPartyExcel(key, myFieldInfo.field_code, dWDep(myFieldInfo.prefix_number - 1))
							Else
								Select Case myFieldInfo.subprefix
									Case "AT"
										Dim myOpposingCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
										If BranoBexDB.Attorney.IsAttorneyInMyFirm(p.custom5) Then
											Dim thisAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(p.custom5)
											Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
											myOpposingCounsel.fullName = thisAttorney.fullName
											myOpposingCounsel.bboNum = thisAttorney.bboNum
											myOpposingCounsel.email = thisAttorney.email
											myOpposingCounsel.address1 = thisFirm.address1
											myOpposingCounsel.address2 = thisFirm.address2
											myOpposingCounsel.city = thisFirm.city
											myOpposingCounsel.state = thisFirm.state
											myOpposingCounsel.stateFull = thisFirm.stateFull
											myOpposingCounsel.zip = thisFirm.zip
											myOpposingCounsel.phone = thisFirm.phone
											myOpposingCounsel.fax = thisFirm.fax
											myOpposingCounsel.id = 1
										Else
											myOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(p.custom5)
										End If

										If myOpposingCounsel.id = 0 AndAlso theCase.clientPosition = p.positionInCase Then
											Dim thisAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
											Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
											myOpposingCounsel.fullName = thisAttorney.fullName
											myOpposingCounsel.bboNum = thisAttorney.bboNum
											myOpposingCounsel.email = thisAttorney.email
											myOpposingCounsel.address1 = thisFirm.address1
											myOpposingCounsel.address2 = thisFirm.address2
											myOpposingCounsel.city = thisFirm.city
											myOpposingCounsel.state = thisFirm.state
											myOpposingCounsel.stateFull = thisFirm.stateFull
											myOpposingCounsel.zip = thisFirm.zip
											myOpposingCounsel.phone = thisFirm.phone
											myOpposingCounsel.fax = thisFirm.fax
											myOpposingCounsel.id = 1
										End If

										If myOpposingCounsel.id <> 0 Then FillOpposingCounselExcel(key, myFieldInfo.field_code, myOpposingCounsel)
								End Select
							End If
							p = Nothing
						End If
					Case "MRE"
						' DWList holds defendants whose gender is exactly "1".
						If myFieldInfo.prefix_number <= DWList.Count Then
							Dim p As BranoBexDB.Divorce.Common.Party = DirectCast(DWList(myFieldInfo.prefix_number - 1), BranoBexDB.Divorce.Common.Party)
							If myFieldInfo.subprefix.Length = 0 Then
								' MRE1 is the first gender-"1" defendant in PList order.
								FillPartyExcel(key, myFieldInfo.field_code, DWList(myFieldInfo.prefix_number - 1))
							Else
								Select Case myFieldInfo.subprefix
									Case "AT"
										Dim myOpposingCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
										If BranoBexDB.Attorney.IsAttorneyInMyFirm(p.custom5) Then
											Dim thisAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(p.custom5)
											Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
											myOpposingCounsel.fullName = thisAttorney.fullName
											myOpposingCounsel.bboNum = thisAttorney.bboNum
											myOpposingCounsel.email = thisAttorney.email
											myOpposingCounsel.address1 = thisFirm.address1
											myOpposingCounsel.address2 = thisFirm.address2
											myOpposingCounsel.city = thisFirm.city
											myOpposingCounsel.state = thisFirm.state
											myOpposingCounsel.stateFull = thisFirm.stateFull
											myOpposingCounsel.zip = thisFirm.zip
											myOpposingCounsel.phone = thisFirm.phone
											myOpposingCounsel.fax = thisFirm.fax
											myOpposingCounsel.id = 1
										Else
											myOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(p.custom5)
										End If

										If myOpposingCounsel.id = 0 AndAlso theCase.clientPosition = p.positionInCase Then
											Dim thisAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
											Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
											myOpposingCounsel.fullName = thisAttorney.fullName
											myOpposingCounsel.bboNum = thisAttorney.bboNum
											myOpposingCounsel.email = thisAttorney.email
											myOpposingCounsel.address1 = thisFirm.address1
											myOpposingCounsel.address2 = thisFirm.address2
											myOpposingCounsel.city = thisFirm.city
											myOpposingCounsel.state = thisFirm.state
											myOpposingCounsel.stateFull = thisFirm.stateFull
											myOpposingCounsel.zip = thisFirm.zip
											myOpposingCounsel.phone = thisFirm.phone
											myOpposingCounsel.fax = thisFirm.fax
											myOpposingCounsel.id = 1
										End If

										If myOpposingCounsel.id <> 0 Then FillOpposingCounselExcel(key, myFieldInfo.field_code, myOpposingCounsel)
								End Select
							End If
							p = Nothing
						End If
					Case "FRE"
						' DHList holds defendants whose gender is exactly "0".
						If myFieldInfo.prefix_number <= DHList.Count Then
							Dim p As BranoBexDB.Divorce.Common.Party = DirectCast(DHList(myFieldInfo.prefix_number - 1), BranoBexDB.Divorce.Common.Party)
							If myFieldInfo.subprefix.Length = 0 Then
								' FRE1 is the first gender-"0" defendant in PList order.
								FillPartyExcel(key, myFieldInfo.field_code, DHList(myFieldInfo.prefix_number - 1))
							Else
								Select Case myFieldInfo.subprefix
									Case "AT"
										Dim myOpposingCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
										If BranoBexDB.Attorney.IsAttorneyInMyFirm(p.custom5) Then
											Dim thisAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(p.custom5)
											Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
											myOpposingCounsel.fullName = thisAttorney.fullName
											myOpposingCounsel.bboNum = thisAttorney.bboNum
											myOpposingCounsel.email = thisAttorney.email
											myOpposingCounsel.address1 = thisFirm.address1
											myOpposingCounsel.address2 = thisFirm.address2
											myOpposingCounsel.city = thisFirm.city
											myOpposingCounsel.state = thisFirm.state
											myOpposingCounsel.stateFull = thisFirm.stateFull
											myOpposingCounsel.zip = thisFirm.zip
											myOpposingCounsel.phone = thisFirm.phone
											myOpposingCounsel.fax = thisFirm.fax
											myOpposingCounsel.id = 1
										Else
											myOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(p.custom5)
										End If

										If myOpposingCounsel.id = 0 AndAlso theCase.clientPosition = p.positionInCase Then
											Dim thisAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
											Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
											myOpposingCounsel.fullName = thisAttorney.fullName
											myOpposingCounsel.bboNum = thisAttorney.bboNum
											myOpposingCounsel.email = thisAttorney.email
											myOpposingCounsel.address1 = thisFirm.address1
											myOpposingCounsel.address2 = thisFirm.address2
											myOpposingCounsel.city = thisFirm.city
											myOpposingCounsel.state = thisFirm.state
											myOpposingCounsel.stateFull = thisFirm.stateFull
											myOpposingCounsel.zip = thisFirm.zip
											myOpposingCounsel.phone = thisFirm.phone
											myOpposingCounsel.fax = thisFirm.fax
											myOpposingCounsel.id = 1
										End If

										If myOpposingCounsel.id <> 0 Then FillOpposingCounselExcel(key, myFieldInfo.field_code, myOpposingCounsel)
								End Select
							End If
							p = Nothing
						End If
					' HU numbers all parties with gender "1", and WI numbers those with gender
					' "0", whatever their position.
					Case "HU"
						' MList mixes positions, so HU1 can be client-side while HU2 is opposing,
						' and the fallback below decides per party.
						If myFieldInfo.prefix_number <= MList.Count Then
							Dim p As BranoBexDB.Divorce.Common.Party = DirectCast(MList(myFieldInfo.prefix_number - 1), BranoBexDB.Divorce.Common.Party)
							If myFieldInfo.subprefix.Length = 0 Then
								' HU numbering runs across plaintiffs and defendants together, in
								' PList order.
								FillPartyExcel(key, myFieldInfo.field_code, MList(myFieldInfo.prefix_number - 1))
							Else
								Select Case myFieldInfo.subprefix
									Case "AT"
										Dim myOpposingCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
										If BranoBexDB.Attorney.IsAttorneyInMyFirm(p.custom5) Then
											Dim thisAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(p.custom5)
											Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
											myOpposingCounsel.fullName = thisAttorney.fullName
											myOpposingCounsel.bboNum = thisAttorney.bboNum
											myOpposingCounsel.email = thisAttorney.email
											myOpposingCounsel.address1 = thisFirm.address1
											myOpposingCounsel.address2 = thisFirm.address2
											myOpposingCounsel.city = thisFirm.city
											myOpposingCounsel.state = thisFirm.state
											myOpposingCounsel.stateFull = thisFirm.stateFull
											myOpposingCounsel.zip = thisFirm.zip
											myOpposingCounsel.phone = thisFirm.phone
											myOpposingCounsel.fax = thisFirm.fax
											myOpposingCounsel.id = 1
										Else
											myOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(p.custom5)
										End If

										' Under HU, one number can get the case attorney while
										' another gets no AT cells at all, depending on each
										' party's position.
										If myOpposingCounsel.id = 0 AndAlso theCase.clientPosition = p.positionInCase Then
											Dim thisAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
											Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
											myOpposingCounsel.fullName = thisAttorney.fullName
											myOpposingCounsel.bboNum = thisAttorney.bboNum
											myOpposingCounsel.email = thisAttorney.email
											myOpposingCounsel.address1 = thisFirm.address1
											myOpposingCounsel.address2 = thisFirm.address2
											myOpposingCounsel.city = thisFirm.city
											myOpposingCounsel.state = thisFirm.state
											myOpposingCounsel.stateFull = thisFirm.stateFull
											myOpposingCounsel.zip = thisFirm.zip
											myOpposingCounsel.phone = thisFirm.phone
											myOpposingCounsel.fax = thisFirm.fax
											myOpposingCounsel.id = 1
										End If

										If myOpposingCounsel.id <> 0 Then FillOpposingCounselExcel(key, myFieldInfo.field_code, myOpposingCounsel)
								End Select
							End If
							p = Nothing
						End If
					Case "WI"
						' FList mixes positions in the same way for gender "0".
						If myFieldInfo.prefix_number <= FList.Count Then
							Dim p As BranoBexDB.Divorce.Common.Party = DirectCast(FList(myFieldInfo.prefix_number - 1), BranoBexDB.Divorce.Common.Party)
							If myFieldInfo.subprefix.Length = 0 Then
								' WI numbering runs across plaintiffs and defendants together, in
								' PList order.
								FillPartyExcel(key, myFieldInfo.field_code, FList(myFieldInfo.prefix_number - 1))
							Else
								Select Case myFieldInfo.subprefix
									Case "AT"
										Dim myOpposingCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
										If BranoBexDB.Attorney.IsAttorneyInMyFirm(p.custom5) Then
											Dim thisAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(p.custom5)
											Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
											myOpposingCounsel.fullName = thisAttorney.fullName
											myOpposingCounsel.bboNum = thisAttorney.bboNum
											myOpposingCounsel.email = thisAttorney.email
											myOpposingCounsel.address1 = thisFirm.address1
											myOpposingCounsel.address2 = thisFirm.address2
											myOpposingCounsel.city = thisFirm.city
											myOpposingCounsel.state = thisFirm.state
											myOpposingCounsel.stateFull = thisFirm.stateFull
											myOpposingCounsel.zip = thisFirm.zip
											myOpposingCounsel.phone = thisFirm.phone
											myOpposingCounsel.fax = thisFirm.fax
											myOpposingCounsel.id = 1
										Else
											myOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(p.custom5)
										End If

										If myOpposingCounsel.id = 0 AndAlso theCase.clientPosition = p.positionInCase Then
											Dim thisAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
											Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
											myOpposingCounsel.fullName = thisAttorney.fullName
											myOpposingCounsel.bboNum = thisAttorney.bboNum
											myOpposingCounsel.email = thisAttorney.email
											myOpposingCounsel.address1 = thisFirm.address1
											myOpposingCounsel.address2 = thisFirm.address2
											myOpposingCounsel.city = thisFirm.city
											myOpposingCounsel.state = thisFirm.state
											myOpposingCounsel.stateFull = thisFirm.stateFull
											myOpposingCounsel.zip = thisFirm.zip
											myOpposingCounsel.phone = thisFirm.phone
											myOpposingCounsel.fax = thisFirm.fax
											myOpposingCounsel.id = 1
										End If

										If myOpposingCounsel.id <> 0 Then FillOpposingCounselExcel(key, myFieldInfo.field_code, myOpposingCounsel)
								End Select
							End If
							p = Nothing
						End If
					' CL and OP number parties by whether their position equals clientPosition.
					Case "CL"
						' Every party in ClientList has a position equal to clientPosition, so the
						' second half of the fallback test below always holds for CL keys.
						If myFieldInfo.prefix_number <= ClientList.Count Then
							Dim p As BranoBexDB.Divorce.Common.Party = DirectCast(ClientList(myFieldInfo.prefix_number - 1), BranoBexDB.Divorce.Common.Party)
							If myFieldInfo.subprefix.Length = 0 Then
								' CL1 is the first client-side party in PList order.
								FillPartyExcel(key, myFieldInfo.field_code, ClientList(myFieldInfo.prefix_number - 1))
							Else
								Select Case myFieldInfo.subprefix
									Case "AT"
										Dim myOpposingCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
										If BranoBexDB.Attorney.IsAttorneyInMyFirm(p.custom5) Then
											Dim thisAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(p.custom5)
											Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
											myOpposingCounsel.fullName = thisAttorney.fullName
											myOpposingCounsel.bboNum = thisAttorney.bboNum
											myOpposingCounsel.email = thisAttorney.email
											myOpposingCounsel.address1 = thisFirm.address1
											myOpposingCounsel.address2 = thisFirm.address2
											myOpposingCounsel.city = thisFirm.city
											myOpposingCounsel.state = thisFirm.state
											myOpposingCounsel.stateFull = thisFirm.stateFull
											myOpposingCounsel.zip = thisFirm.zip
											myOpposingCounsel.phone = thisFirm.phone
											myOpposingCounsel.fax = thisFirm.fax
											myOpposingCounsel.id = 1
										Else
											myOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(p.custom5)
										End If

										' For CL this comes down to the id check alone, so missing
										' counsel always becomes the case attorney.
										If myOpposingCounsel.id = 0 AndAlso theCase.clientPosition = p.positionInCase Then
											Dim thisAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
											Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
											myOpposingCounsel.fullName = thisAttorney.fullName
											myOpposingCounsel.bboNum = thisAttorney.bboNum
											myOpposingCounsel.email = thisAttorney.email
											myOpposingCounsel.address1 = thisFirm.address1
											myOpposingCounsel.address2 = thisFirm.address2
											myOpposingCounsel.city = thisFirm.city
											myOpposingCounsel.state = thisFirm.state
											myOpposingCounsel.stateFull = thisFirm.stateFull
											myOpposingCounsel.zip = thisFirm.zip
											myOpposingCounsel.phone = thisFirm.phone
											myOpposingCounsel.fax = thisFirm.fax
											myOpposingCounsel.id = 1
										End If

										If myOpposingCounsel.id <> 0 Then FillOpposingCounselExcel(key, myFieldInfo.field_code, myOpposingCounsel)
								End Select
							End If
							p = Nothing
						End If
					Case "OP"
						' OpposingList holds only parties whose position differs from
						' clientPosition, so the fallback test below is never true for OP keys.
						If myFieldInfo.prefix_number <= OpposingList.Count Then
							Dim p As BranoBexDB.Divorce.Common.Party = DirectCast(OpposingList(myFieldInfo.prefix_number - 1), BranoBexDB.Divorce.Common.Party)
							If myFieldInfo.subprefix.Length = 0 Then
								' OP1 is the first party not on the client side, in PList order.
								FillPartyExcel(key, myFieldInfo.field_code, OpposingList(myFieldInfo.prefix_number - 1))
							Else
								Select Case myFieldInfo.subprefix
									Case "AT"
										Dim myOpposingCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
										If BranoBexDB.Attorney.IsAttorneyInMyFirm(p.custom5) Then
											Dim thisAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(p.custom5)
											Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
											myOpposingCounsel.fullName = thisAttorney.fullName
											myOpposingCounsel.bboNum = thisAttorney.bboNum
											myOpposingCounsel.email = thisAttorney.email
											myOpposingCounsel.address1 = thisFirm.address1
											myOpposingCounsel.address2 = thisFirm.address2
											myOpposingCounsel.city = thisFirm.city
											myOpposingCounsel.state = thisFirm.state
											myOpposingCounsel.stateFull = thisFirm.stateFull
											myOpposingCounsel.zip = thisFirm.zip
											myOpposingCounsel.phone = thisFirm.phone
											myOpposingCounsel.fax = thisFirm.fax
											myOpposingCounsel.id = 1
										Else
											myOpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(p.custom5)
										End If

										' Always false under OP, so only an attorney in the firm
										' or a counsel record can fill OP AT cells.
										If myOpposingCounsel.id = 0 AndAlso theCase.clientPosition = p.positionInCase Then
											Dim thisAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(theCase.aReference)
											Dim thisFirm As BranoBexDB.FirmInfo = BranoBexDB.FirmInfo.GetFirm
											myOpposingCounsel.fullName = thisAttorney.fullName
											myOpposingCounsel.bboNum = thisAttorney.bboNum
											myOpposingCounsel.email = thisAttorney.email
											myOpposingCounsel.address1 = thisFirm.address1
											myOpposingCounsel.address2 = thisFirm.address2
											myOpposingCounsel.city = thisFirm.city
											myOpposingCounsel.state = thisFirm.state
											myOpposingCounsel.stateFull = thisFirm.stateFull
											myOpposingCounsel.zip = thisFirm.zip
											myOpposingCounsel.phone = thisFirm.phone
											myOpposingCounsel.fax = thisFirm.fax
											myOpposingCounsel.id = 1
										End If

										If myOpposingCounsel.id <> 0 Then FillOpposingCounselExcel(key, myFieldInfo.field_code, myOpposingCounsel)
								End Select
							End If
							p = Nothing
						End If
					Case "CH"
						' CH numbers every flagged child, whatever its age.
						If myFieldInfo.prefix_number <= BothKid.Count Then
							' Fetched up front because the BM and BF subprefixes need the child's
							' parent references.
							Dim thisKid As BranoBexDB.Divorce.Common.Child = DirectCast(BothKid(myFieldInfo.prefix_number - 1), BranoBexDB.Divorce.Common.Child)
							If myFieldInfo.subprefix.Length = 0 Then
								' Child fields go through FillChildExcel, whose codes differ from
								' the party codes that BM and BF use.
								FillChildExcel(key, myFieldInfo.field_code, BothKid(myFieldInfo.prefix_number - 1))
							Else
								Select Case myFieldInfo.subprefix
									' BM and BF fill party fields for the child's mRef or bfRef
									' parent, the same references that decide PKid and DKid
									' membership. Any other subprefix writes nothing.
									Case "BM"
										' The new instance is replaced at once by the GetParty
										' result.
										Dim adhocMom As New BranoBexDB.Divorce.Common.Party
										' Looks up the mother by the stored reference directly. It
										' does not search the party lists built above, so it does
										' not depend on her position or gender.
										adhocMom = BranoBexDB.Divorce.Common.Party.GetParty(thisKid.mRef)
										FillPartyExcel(key, myFieldInfo.field_code, adhocMom)
									' BF looks up the father by bfRef in the same way.
									Case "BF"
										Dim adhocDad As New BranoBexDB.Divorce.Common.Party
										adhocDad = BranoBexDB.Divorce.Common.Party.GetParty(thisKid.bfRef)
										FillPartyExcel(key, myFieldInfo.field_code, adhocDad)
								End Select
							End If
							' Clears only the local reference. The child stays in BothKid.
							thisKid = Nothing
						End If
					' CCH and NCH split BothKid on CommonBirth and include children with
					' non-numeric ages.
					Case "CCH"  '   Common Child
						' CBK keeps GetChildren order. For flagged children A (common), B (not
						' common) and C (common), CCH2 is C.
						If myFieldInfo.prefix_number <= CBK.Count Then
							Dim thisKid As BranoBexDB.Divorce.Common.Child = DirectCast(CBK(myFieldInfo.prefix_number - 1), BranoBexDB.Divorce.Common.Child)
							If myFieldInfo.subprefix.Length = 0 Then
								' Fills child fields for the child at that position among those
								' with CommonBirth set.
								FillChildExcel(key, myFieldInfo.field_code, CBK(myFieldInfo.prefix_number - 1))
							Else
								Select Case myFieldInfo.subprefix
									' BM and BF read the parent references of this common-birth
									' child.
									Case "BM"
										Dim adhocMom As New BranoBexDB.Divorce.Common.Party
										adhocMom = BranoBexDB.Divorce.Common.Party.GetParty(thisKid.mRef)
										FillPartyExcel(key, myFieldInfo.field_code, adhocMom)
									Case "BF"
										Dim adhocDad As New BranoBexDB.Divorce.Common.Party
										adhocDad = BranoBexDB.Divorce.Common.Party.GetParty(thisKid.bfRef)
										FillPartyExcel(key, myFieldInfo.field_code, adhocDad)
								End Select
							End If
							thisKid = Nothing
						End If
					Case "NCH" '   nonCommon Child
						' NCK keeps GetChildren order. In the same example, NCH1 is B.
						If myFieldInfo.prefix_number <= NCK.Count Then
							Dim thisKid As BranoBexDB.Divorce.Common.Child = DirectCast(NCK(myFieldInfo.prefix_number - 1), BranoBexDB.Divorce.Common.Child)
							If myFieldInfo.subprefix.Length = 0 Then
								' Fills child fields for the child at that position among those
								' without CommonBirth.
								FillChildExcel(key, myFieldInfo.field_code, NCK(myFieldInfo.prefix_number - 1))
							Else
								Select Case myFieldInfo.subprefix
									Case "BM"
										Dim adhocMom As New BranoBexDB.Divorce.Common.Party
										adhocMom = BranoBexDB.Divorce.Common.Party.GetParty(thisKid.mRef)
										FillPartyExcel(key, myFieldInfo.field_code, adhocMom)
									Case "BF"
										Dim adhocDad As New BranoBexDB.Divorce.Common.Party
										adhocDad = BranoBexDB.Divorce.Common.Party.GetParty(thisKid.bfRef)
										FillPartyExcel(key, myFieldInfo.field_code, adhocDad)
								End Select
							End If
							thisKid = Nothing
						End If
					' MCH numbers flagged children under 18 after rounding. MCC and MNC split that
					' group on CommonBirth.
					Case "MCH"
						' Dep keeps GetChildren order. For flagged ages 5, 19 and 10, MCH2 is the
						' child aged 10.
						If myFieldInfo.prefix_number <= Dep.Count Then
							Dim thisKid As BranoBexDB.Divorce.Common.Child = DirectCast(Dep(myFieldInfo.prefix_number - 1), BranoBexDB.Divorce.Common.Child)
							If myFieldInfo.subprefix.Length = 0 Then
								' Fills child fields for the child at that position among the
								' under-18 children.
								FillChildExcel(key, myFieldInfo.field_code, Dep(myFieldInfo.prefix_number - 1))
							Else
								Select Case myFieldInfo.subprefix
									Case "BM"
										Dim adhocMom As New BranoBexDB.Divorce.Common.Party
										adhocMom = BranoBexDB.Divorce.Common.Party.GetParty(thisKid.mRef)
										FillPartyExcel(key, myFieldInfo.field_code, adhocMom)
									Case "BF"
										Dim adhocDad As New BranoBexDB.Divorce.Common.Party
										adhocDad = BranoBexDB.Divorce.Common.Party.GetParty(thisKid.bfRef)
										FillPartyExcel(key, myFieldInfo.field_code, adhocDad)
								End Select
							End If
							thisKid = Nothing
						End If
					Case "MCC"
						' DepC holds under-18 children with CommonBirth set, so MCC1 can differ
						' from CCH1 when an older common child comes first.
						If myFieldInfo.prefix_number <= DepC.Count Then
							Dim thisKid As BranoBexDB.Divorce.Common.Child = DirectCast(DepC(myFieldInfo.prefix_number - 1), BranoBexDB.Divorce.Common.Child)
							If myFieldInfo.subprefix.Length = 0 Then
								FillChildExcel(key, myFieldInfo.field_code, DepC(myFieldInfo.prefix_number - 1))
							Else
								Select Case myFieldInfo.subprefix
									Case "BM"
										Dim adhocMom As New BranoBexDB.Divorce.Common.Party
										adhocMom = BranoBexDB.Divorce.Common.Party.GetParty(thisKid.mRef)
										FillPartyExcel(key, myFieldInfo.field_code, adhocMom)
									Case "BF"
										Dim adhocDad As New BranoBexDB.Divorce.Common.Party
										adhocDad = BranoBexDB.Divorce.Common.Party.GetParty(thisKid.bfRef)
										FillPartyExcel(key, myFieldInfo.field_code, adhocDad)
								End Select
							End If
							thisKid = Nothing
						End If
					Case "MNC"
						' DepN holds under-18 children without CommonBirth.
						If myFieldInfo.prefix_number <= DepN.Count Then
							Dim thisKid As BranoBexDB.Divorce.Common.Child = DirectCast(DepN(myFieldInfo.prefix_number - 1), BranoBexDB.Divorce.Common.Child)
							If myFieldInfo.subprefix.Length = 0 Then
								FillChildExcel(key, myFieldInfo.field_code, DepN(myFieldInfo.prefix_number - 1))
							Else
								Select Case myFieldInfo.subprefix
									Case "BM"
										Dim adhocMom As New BranoBexDB.Divorce.Common.Party
										adhocMom = BranoBexDB.Divorce.Common.Party.GetParty(thisKid.mRef)
										FillPartyExcel(key, myFieldInfo.field_code, adhocMom)
									Case "BF"
										Dim adhocDad As New BranoBexDB.Divorce.Common.Party
										adhocDad = BranoBexDB.Divorce.Common.Party.GetParty(thisKid.bfRef)
										FillPartyExcel(key, myFieldInfo.field_code, adhocDad)
								End Select
							End If
							thisKid = Nothing
						End If
					' DCH numbers children aged 18 or more after rounding who have AdultDependent
					' set.
					Case "DCH"
						' JKid is reached only through the rounding path. A child aged "17.5" with
						' AdultDependent set rounds to 18 and becomes a DCH entry.
						If myFieldInfo.prefix_number <= JKid.Count Then
							Dim thisKid As BranoBexDB.Divorce.Common.Child = DirectCast(JKid(myFieldInfo.prefix_number - 1), BranoBexDB.Divorce.Common.Child)
							If myFieldInfo.subprefix.Length = 0 Then
								' Fills child fields for the child at that position among the
								' adult dependants.
								FillChildExcel(key, myFieldInfo.field_code, JKid(myFieldInfo.prefix_number - 1))
							Else
								Select Case myFieldInfo.subprefix
									Case "BM"
										Dim adhocMom As New BranoBexDB.Divorce.Common.Party
										adhocMom = BranoBexDB.Divorce.Common.Party.GetParty(thisKid.mRef)
										FillPartyExcel(key, myFieldInfo.field_code, adhocMom)
									Case "BF"
										Dim adhocDad As New BranoBexDB.Divorce.Common.Party
										adhocDad = BranoBexDB.Divorce.Common.Party.GetParty(thisKid.bfRef)
										FillPartyExcel(key, myFieldInfo.field_code, adhocDad)
								End Select
							End If
							thisKid = Nothing
						End If
					' CASE keys ignore prefix_number. An unknown field_code or subprefix writes
					' nothing.
					Case "CASE"
						' Without a subprefix, the field code alone picks a case value or a joined
						' list.
						If myFieldInfo.subprefix.Length = 0 Then
							Select Case myFieldInfo.field_code
								' CNTY here reads county, while under LA it reads marriedCounty.
								Case "CNTY" : MergeUtils.FillCell(key, theCase.county)
								' CIRC and TOWN read custom3 and custom4 of the case record.
								Case "CIRC" : MergeUtils.FillCell(key, theCase.custom3)
								Case "DOCK" : MergeUtils.FillCell(key, theCase.docketNo)
								Case "DIST" : MergeUtils.FillCell(key, theCase.division)
								Case "TOWN" : MergeUtils.FillCell(key, theCase.custom4)

								' The marriage values are passed as theCase holds them, with no
								' formatting applied in this sub.
								Case "DOM" : MergeUtils.FillCell(key, theCase.dateOfMarriage)
								Case "DOS" : MergeUtils.FillCell(key, theCase.marriedLastDate)
								Case "MCIT" : MergeUtils.FillCell(key, theCase.cityOfMarriage)
								Case "MSTA" : MergeUtils.FillCell(key, theCase.stateOfMarriage)
								Case "MSTF" : MergeUtils.FillCell(key, theCase.stateOfMarriageFull)
								Case "MCOU" : MergeUtils.FillCell(key, theCase.countyOfMarriage)
								Case "MCTR" : MergeUtils.FillCell(key, theCase.countryOfMarriage)

								' The All-list cells take the comma-joined builders made before
								' the loop, so they reflect the same groups as the numbered keys.
								Case "ALPE" : MergeUtils.FillCell(key, MarriedPListString.ToString)
								' ALRE uses the defendant builder made from DKList.
								Case "ALRE" : MergeUtils.FillCell(key, MarriedDListString.ToString)
								Case "ALCL" : MergeUtils.FillCell(key, ClientListString.ToString)
								Case "ALOP" : MergeUtils.FillCell(key, OpposingListString.ToString)
								Case "ALCH" : MergeUtils.FillCell(key, ChildListString.ToString)
								' ANCH reads the adopted names of BothKid. It can be shorter than
								' ALCH when some children have no adopted name.
								Case "ANCH" : MergeUtils.FillCell(key, adoptedChildListString.ToString)
								' AMCC joins full names of DepC, and ANCC joins their adopted
								' names.
								Case "AMCC" : MergeUtils.FillCell(key, DepCString.ToString)
								Case "ANCC" : MergeUtils.FillCell(key, adoptedDepCString.ToString)
								' AMNC and ANNC do the same for DepN.
								Case "AMNC" : MergeUtils.FillCell(key, DepNString.ToString)
								Case "ANNC" : MergeUtils.FillCell(key, adoptedDepNString.ToString)
								' ADCH and ADAC cover JKid only, not the under-18 dependants.
								Case "ADCH" : MergeUtils.FillCell(key, JKidString.ToString)
								Case "ADAC" : MergeUtils.FillCell(key, adoptedJKidString.ToString)
							End Select
						Else
							' With a subprefix, the case record supplies married-address fields or
							' group counts instead.
							Select Case myFieldInfo.subprefix
								' LA fills the parties' married address from the case record.
								Case "LA"
									' LA reads the married address on the case, not any party's
									' own address.
									Select Case myFieldInfo.field_code
										Case "ADR1" : MergeUtils.FillCell(key, theCase.marriedAddress1)
										Case "ADR2" : MergeUtils.FillCell(key, theCase.marriedAddress2)
										' STAD here maps to MarriedAddressString.
										Case "STAD" : MergeUtils.FillCell(key, theCase.MarriedAddressString)
										Case "CITY" : MergeUtils.FillCell(key, theCase.marriedCity)
										Case "STAT" : MergeUtils.FillCell(key, theCase.marriedState)
										Case "STFU" : MergeUtils.FillCell(key, theCase.marriedStateFull)
										' Reads marriedCounty, a different value from the CASE
										' CNTY cell.
										Case "CNTY" : MergeUtils.FillCell(key, theCase.marriedCounty)
										Case "ZIP" : MergeUtils.FillCell(key, theCase.marriedZip)
									End Select
								' Each count is written as plain digits by CStr, so an empty group
								' gives "0".
								Case "CH"
									Select Case myFieldInfo.field_code
										' This count includes flagged children whose age is not
										' numeric.
										Case "COUN" : MergeUtils.FillCell(key, CStr(BothKid.Count))
									End Select
								Case "MCH"
									Select Case myFieldInfo.field_code
										' The MCH count equals Dep.Count, which YCH and TCH split
										' between them.
										Case "COUN" : MergeUtils.FillCell(key, CStr(Dep.Count))
									End Select
								Case "MCC"
									Select Case myFieldInfo.field_code
										' The MCC and MNC counts always add up to the MCH count.
										Case "COUN" : MergeUtils.FillCell(key, CStr(DepC.Count))
									End Select
								Case "MNC"
									Select Case myFieldInfo.field_code
										' Writes DepN.Count, the under-18 children without
										' CommonBirth.
										Case "COUN" : MergeUtils.FillCell(key, CStr(DepN.Count))
									End Select
								Case "YCH"
									Select Case myFieldInfo.field_code
										' YCH and TCH counts always add up to the MCH count.
										Case "COUN" : MergeUtils.FillCell(key, CStr(Cu12.Count))
									End Select
								' TCH counts dependants aged 12 to 17 after rounding.
								Case "TCH"
									Select Case myFieldInfo.field_code
										Case "COUN" : MergeUtils.FillCell(key, CStr(Cu1217.Count))
									End Select
							End Select
						End If
				End Select
			Next key
		End If

		' Reached only when no cancel was seen.
		myBackgroundWorker.ReportProgress(100)
		' Not reached after a cancel, because both cancel paths leave through Exit Sub.
		stpWatch.Stop()
		Dim elapsedTime As TimeSpan = stpWatch.Elapsed
	End Sub
End Module
