Imports BranoBexDB
Imports Xunit
Imports DV = BranoBexDB.Divorce.Common
Imports PB = BranoBexDB.Probate.Common
Imports RI = BranoBexDB.Probate.RI
Imports RE = BranoBexDB.RealEstate.Common
Imports WC = BranoBexDB.WorkersComp.MA
Imports GL = BranoBexDB.GenLit.MA
Imports PI = BranoBexDB.PersonalInjury.MA
Imports CR = BranoBexDB.Criminal.MA
Imports CO = BranoBexDB.Corporate.MA

''' <summary>
''' Each area's records are saved as its case wizard saves them, the database file is closed and
''' opened again, and the records are read back through the getters the merge modules call.
''' One class, so the tests run one after another on the one open database.
''' </summary>
Public Class RecordsTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of the class for every Fact, so each test gets its own database
    ''' path in the temp folder. The GUID in "N" form (32 hex digits, no dashes) keeps it from
    ''' clashing with files left by earlier runs.
    ''' </summary>
    Private ReadOnly m_file As String = IO.Path.Combine(IO.Path.GetTempPath(), "records-" & Guid.NewGuid.ToString("N") & ".mdb")

    ''' <summary>
    ''' Runs before each test. It writes a zero-byte file at m_file and opens it through
    ''' TL2Database, so every test starts on an empty file of its own, with nothing carried over
    ''' from another test.
    ''' </summary>
    Public Sub New()
        IO.File.WriteAllBytes(m_file, {})
        TL2Database.OpenDatabase(m_file)
    End Sub

    ''' <summary>
    ''' Runs after each test, as the counterpart of New. The database is force-closed first, so the
    ''' file is no longer held open when it is deleted.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        TL2Database.ForceCloseDatabase()
        IO.File.Delete(m_file)
    End Sub

    ''' <summary>
    ''' Saves a bare case in state "MA" with the given area-of-practice text. The saved case's index
    ''' then serves as the case reference on each record the test creates.
    ''' </summary>
    Private Function NewCase(ByVal aop As String) As TLCase
        Dim c As New TLCase With {.state = "MA", .aop = aop}
        c.Save()
        Return c
    End Function

    ''' <summary>
    ''' Closes and reopens the same file. The getters that follow then read through a freshly opened
    ''' database instead of the one the records were saved on.
    ''' </summary>
    Private Sub Reopen()
        TL2Database.CloseDatabase()
        TL2Database.OpenDatabase(m_file)
    End Sub

    ''' <summary>
    ''' The getters hand back ArrayLists of untyped items. DirectCast turns item i into T and throws
    ''' InvalidCastException if it holds another type. An i outside the list throws from the
    ''' indexer.
    ''' </summary>
    Private Shared Function Item(Of T)(ByVal list As ArrayList, ByVal i As Integer) As T
        Return DirectCast(list(i), T)
    End Function

    <Fact>
    Public Sub HasChanged_TellsOfValuesChangedSinceCreatedLoadedOrSaved()
        ' Checks the hasChanged flag. A new party starts False and setting a property makes it
        ' True. Save clears it, and a load through GetParty clears it too. The flag can also be
        ' set directly either way.
        Dim party As New DV.Party
        Assert.False(party.hasChanged)              ' a new empty party: nothing typed yet
        party.firstName = "Ann"
        Assert.True(party.hasChanged)
        party.Save()
        Assert.False(party.hasChanged)
        ' GetParty takes the id as text, hence the CStr.
        Dim loaded = DV.Party.GetParty(CStr(party.id))
        Assert.False(loaded.hasChanged)
        loaded.ssn = "123"
        Assert.True(loaded.hasChanged)
        loaded.hasChanged = False                   ' the wizards clear it after showing a party
        Assert.False(loaded.hasChanged)
        loaded.hasChanged = True
        Assert.True(loaded.hasChanged)
    End Sub

    <Fact>
    Public Sub Divorce_PartiesChildAndCounsel_ReadBackAsTheMergesReadThem()
        Dim c = NewCase("Divorce and Family Law")
        Dim wife As New DV.Party With {.firstName = "Ann", .middleName = "Beth", .lastName = "Cole", .gender = "0", .positionInCase = "Plaintiff", .caseReference = c.index}
        wife.Save()
        Dim husband As New DV.Party With {.firstName = "Dan", .lastName = "Cole", .gender = "1", .positionInCase = "Defendant", .caseReference = c.index}
        husband.Save()
        ' frmCTDivorce.AttorneyAndParties: counsel is saved, then the party keeps its id in custom5
        Dim oc As New DV.OpposingCounsel With {.fullName = "Eve Fox", .firm = "Fox LLP", .address1 = "1 Main St", .city = "Boston", .state = "MA", .zip = "02110", .client_id = husband.id, .case_id = c.index}
        oc.Save()
        husband.custom5 = CStr(oc.id)
        husband.Save()
        ' The child points at its mother and father by party id (mRef, bfRef), so both parties
        ' have to be saved before it.
        Dim kid As New DV.Child With {.firstName = "Gus", .lastName = "Cole", .caseReference = c.index, .mRef = wife.id, .bfRef = husband.id, .flagSpecial = True}
        kid.Save()
        Reopen()

        ' Both parties come back for the case, and the test expects them in the order they were
        ' saved. Passing a position as the second argument narrows the list to that role.
        Dim parties = DV.Party.GetParties(c.index)
        Assert.Equal(2, parties.Count)
        ' fullName joins first, middle and last names with single spaces.
        Assert.Equal("Ann Beth Cole", Item(Of DV.Party)(parties, 0).fullName)
        Dim defendants = DV.Party.GetParties(c.index, "Defendant")
        Dim defendant = Item(Of DV.Party)(defendants, 0)
        Assert.Equal(1, defendants.Count)
        Assert.Equal("Eve Fox", defendant.AttorneyDisplayName)
        ' The address block puts firm, street and "city, state zip" on separate lines joined by
        ' vbVerticalTab, not by CR/LF.
        Assert.Equal("Fox LLP" & vbVerticalTab & "1 Main St" & vbVerticalTab & "Boston, MA 02110",
                     DV.OpposingCounsel.GetOpposingCounsel(defendant.custom5).AttorneyAddressBlock)
        Dim child = Item(Of DV.Child)(DV.Child.GetChildren(c.index), 0)
        Assert.True(child.flagSpecial)
        ' nameLFMI is "last, first" followed by the middle initial and a period.
        Assert.Equal("Cole, Ann B.", DV.Party.GetParty(child.mRef).nameLFMI)
        Assert.Equal("Dan Cole", DV.Party.GetParty(child.bfRef).fullName)

        ' deleting one party leaves the other
        defendant.Delete()
        ' The list is read again after the Delete. The party that was left is now first, and the
        ' count drops to one.
        Assert.Equal("Ann Beth Cole", Item(Of DV.Party)(DV.Party.GetParties(c.index), 0).fullName)
        Assert.Equal(1, DV.Party.GetParties(c.index).Count)
    End Sub

    <Fact>
    Public Sub Probate_OneRowPerRoleAttorneyAndFileNumbers()
        Dim c = NewCase("Probate Law")
        Dim att As New PB.Attorney With {.fullName = "Ida Jones", .firmName = "Jones PC", .address1 = "2 Elm St", .city = "Salem", .state = "MA", .zip = "01970", .case_id = c.index}
        att.Save()
        ' frmRIProbate.LoadAndClosing: the same person saved once per checked role
        Dim p As New PB.Person With {.firstName = "Kay", .lastName = "Lee", .cReference = c.index, .aRef = att.id, .dob = "1/15/1930", .dod = "1/14/2010", .domAddress1 = "3 Oak St", .domCity = "Lynn", .domState = "MA", .domZip = "01901"}
        ' SaveAsNew is called on the same object once per role. Each call writes a new row, so the
        ' same details are stored once for each role.
        For Each role In {"Decedent", "Petitioner"}
            p.pType = role
            p.SaveAsNew()
        Next
        Dim rf1 As New RI.CaseFileNumber With {.fileNum = "PR-1", .cRef = c.index}
        rf1.Save()
        Dim rf2 As New RI.CaseFileNumber With {.fileNum = "PR-2", .cRef = c.index}
        rf2.Save()
        Reopen()

        Dim people = PB.Person.GetPeople(c.index)
        ' The roles are expected back in the order they were saved.
        Assert.Equal({"Decedent", "Petitioner"}, people.Cast(Of PB.Person).Select(Function(x) x.pType).ToArray())
        Dim decedent = Item(Of PB.Person)(people, 0)
        ' Birth 1/15/1930 and death 1/14/2010 are expected to give "79", not "80". The death falls
        ' one day before the 80th birthday, so only whole years are counted.
        Assert.Equal("79", decedent.age_at_death)
        Assert.Equal("3 Oak St, Lynn, MA 01901", decedent.DomAddressString)
        ' The attorney is found again through the person's aRef, passed as text.
        Assert.Equal("Jones PC" & vbVerticalTab & "2 Elm St" & vbVerticalTab & "Salem, MA 01970",
                     PB.Attorney.GetAttorney(CStr(decedent.aRef)).AttorneyAddressBlock)

        ' Deletes the first file number, PR-1. PR-2 is then the first row left for the case.
        Item(Of RI.CaseFileNumber)(RI.CaseFileNumber.GetCaseFileNumbers(c.index), 0).Delete()
        Assert.Equal("PR-2", Item(Of RI.CaseFileNumber)(RI.CaseFileNumber.GetCaseFileNumbers(c.index), 0).fileNum)
    End Sub

    <Fact>
    Public Sub RealEstate_PartiesMoneyDeedAndProperty()
        Dim c = NewCase("Real Estate")
        Dim buyer As New RE.Person With {.firstName = "Max", .lastName = "Neal", .reType = "Buyer", .cReference = CStr(c.index)}
        buyer.SaveAsNew()
        ' frmMARealEstate.SaveShowBind: another role is a shallow copy saved as new
        Dim borrower = buyer.ShallowCopy()
        ' A shallow copy saved with SaveAsNew becomes a second row with its own id, as the
        ' NotEqual check below asserts.
        borrower.reType = "Borrower"
        borrower.SaveAsNew()
        Dim mortgage As New RE.Money With {.reType = "Mortgage", .loan_amount = "200000", .holder_name = "First Bank", .holder_address1 = "4 Bank Sq", .holder_city = "Quincy", .holder_state = "MA", .holder_zip = "02169", .case_id = c.index}
        mortgage.Save()
        ' Saving again a record that already has an id updates its row. The Money list read back
        ' therefore holds one row with the new amount.
        mortgage.loan_amount = "210000"
        mortgage.Save()    ' saved again on every pass through the page: still one row
        Dim deed As New RE.Deed With {.purchase_price = "300000", .case_id = c.index}
        deed.Save()
        Dim prop As New RE.PropertyInfo With {.address1 = "5 Pine Rd", .unitNum = "2", .city = "Dover", .state = "MA", .zip = "02030"}
        prop.Save()
        ' The case links to the property by its id as text in pReference. The case is saved again
        ' so the link is stored.
        c.pReference = CStr(prop.id)
        c.Save()
        Reopen()

        Assert.Equal(2, RE.Person.GetPeople(c.index).Count)
        Assert.NotEqual(buyer.id, borrower.id)
        Dim money = RE.Money.GetAllMoney(c.index)
        Assert.Equal(1, money.Count)
        Assert.Equal("210000", Item(Of RE.Money)(money, 0).loan_amount)
        ' Money's AddressBlock starts at the holder's street. The holder's name is not part of it.
        Assert.Equal("4 Bank Sq" & vbVerticalTab & "Quincy, MA 02169", Item(Of RE.Money)(money, 0).AddressBlock)
        Assert.Equal("300000", RE.Deed.GetDeed(CStr(c.index)).purchase_price)
        ' The property is found through the case read back from the database, so this also checks
        ' that pReference survived the reopen. The unit number does not appear in AddressString.
        Assert.Equal("5 Pine Rd, Dover, MA 02030", RE.PropertyInfo.GetProperty(TLCase.GetCase(c.index).pReference).AddressString)
    End Sub

    <Fact>
    Public Sub WorkersComp_CaseReferencesFindTheRecords()
        Dim c = NewCase("Workers Compensation")
        Dim employee As New WC.Employee With {.firstName = "Ola", .lastName = "Park", .aFullName = "Pat Quinn", .aAddress1 = "6 Court St", .aCity = "Boston", .aState = "MA", .aZip = "02108"}
        employee.Save()
        Dim insurer As New WC.Insurer With {.name = "Safe Mutual", .CRname = "Rae Sims", .CRaddress1 = "7 Elm St", .CRcity = "Worcester", .CRstate = "MA", .CRzip = "01608", .report = "Filed"}
        insurer.Save()
        Dim injury As New WC.Injury With {.type = "Strain", .occurrenceDate = "3/1/2020"}
        injury.Save()
        ' frmMAWorkersComp.CodesAndWizard: the ids go into the case's references as text
        c.eReference = CStr(employee.id)
        c.cReference = CStr(insurer.id)
        c.jReference = CStr(injury.id)
        c.Save()
        ' frmMAWorkersComp.ThirdPartyAttorneysAndCombos: a listed insurer is copied with id 0 for the next case
        Dim copy = insurer.ShallowCopy()
        ' With id set to 0, Save inserts a new insurer row instead of overwriting the original.
        ' That is why GetAllInsurers counts two.
        copy.id = 0
        ' The report is cleared only on the copy. The original still reads back "Filed" below,
        ' which shows the copy left its row alone.
        copy.report = String.Empty
        copy.Save()
        Reopen()

        Dim theCase = TLCase.GetCase(c.index)
        ' With no middle name, nameLFM is just "last, first". The empty part is left out without a
        ' trailing space.
        Assert.Equal("Park, Ola", WC.Employee.GetPerson(theCase.eReference).nameLFM)
        Assert.Equal("6 Court St" & vbVerticalTab & "Boston, MA 02108", WC.Employee.GetPerson(theCase.eReference).AttorneyAddressBlock)
        Assert.Equal("7 Elm St, Worcester, MA 01608", WC.Insurer.GetInsurer(theCase.cReference).CRAddressString)
        Assert.Equal("Filed", WC.Insurer.GetInsurer(theCase.cReference).report)
        Assert.Equal("Strain", WC.Injury.GetInjury(theCase.jReference).type)
        Assert.Equal(2, WC.Insurer.GetAllInsurers().Count)
        ' a reference never set (the wizard left after page 1) gives an empty record, id 0
        Assert.Equal(0, WC.ThirdParty.GetParty(theCase.tReference).id)
        ' A reference that was never set also gives an empty vocational rehabilitation record. Its
        ' AddressBlock is empty rather than an error.
        Assert.Equal(String.Empty, WC.VocationalRehabilitation.GetVRInfo(theCase.vReference).AddressBlock)
    End Sub

    <Fact>
    Public Sub GenLitPersonalInjuryCriminalCorporate_PartiesAndAttorneys()
        Dim glCase = NewCase("General Litigation")
        Dim glAtt As New GL.Attorney With {.fullName = "Sam Tate", .firmName = "Tate LLC", .address1 = "8 Hill St", .city = "Lowell", .state = "MA", .zip = "01852", .case_id = glCase.index}
        glAtt.Save()
        Dim glParty As New GL.Person With {.firstName = "Uma", .lastName = "Vale", .glType = "Plaintiff", .cReference = CStr(glCase.index), .aReference = CStr(glAtt.id)}
        glParty.Save()

        Dim piCase = NewCase("Personal Injury")
        Dim piAtt As New PI.Attorney With {.fullName = "Wes York", .case_id = piCase.index}
        piAtt.Save()
        Dim piParty As New PI.Person With {.firstName = "Xia", .middleName = "Y", .lastName = "Zane", .pType = "Plaintiff", .cReference = piCase.index, .aReference = CStr(piAtt.id)}
        piParty.Save()

        Dim crCase = NewCase("Criminal Law")
        ' This attorney has no address fields set, so its AddressBlock holds only the firm, after
        ' a vertical tab.
        Dim crAtt As New CR.Attorney With {.firstName = "Al", .lastName = "Burr", .title = "Atty.", .firmName = "Burr & Co", .side = "Defendant"}
        crAtt.Save()
        Dim defendant As New CR.Person With {.firstName = "Cy", .lastName = "Dunn", .pType = "Defendant", .cRef = CStr(crCase.index), .aRef = CStr(crAtt.id)}
        defendant.Save()

        Dim coCase = NewCase("Corporate")
        Dim corp As New CO.Corporation With {.corporateName = "Acme Inc", .contactAddress1 = "9 Mill St", .contactCity = "Lee", .contactState = "MA", .contactZip = "01238", .publiclyTraded = True}
        corp.Save()
        coCase.cReference = CStr(corp.id)
        coCase.Save()
        Dim officer As New CO.Party With {.fullName = "Di Eng", .cRef = coCase.index, .isApplicant = True}
        ' Same pattern as probate: the one officer object is saved once per role with SaveAsNew.
        For Each role In {"President", "Director"}
            officer.coType = role
            officer.SaveAsNew()
        Next
        Reopen()

        Dim glP = Item(Of GL.Person)(GL.Person.GetPeople(glCase.index), 0)
        Assert.Equal("Vale, Uma", glP.lfm)
        Assert.Equal("Tate LLC" & vbVerticalTab & "8 Hill St" & vbVerticalTab & "Lowell, MA 01852", GL.Attorney.GetAttorney(glP.aReference).AttorneyAddressBlock)
        Dim piP = Item(Of PI.Person)(PI.Person.GetPeople(piCase.index), 0)
        Assert.Equal("Xia Y Zane", piP.fml)
        Assert.Equal("Wes York", PI.Attorney.GetAttorney(piP.aReference).fullName)
        Dim crP = Item(Of CR.Person)(CR.Person.GetPeople(crCase.index), 0)
        Dim crA = CR.Attorney.GetAttorney(crP.aRef)
        ' MACriminalMerge appends AttorneyAddressBlock straight after the name
        Assert.Equal("Al Burr" & vbVerticalTab & "Burr & Co", crA.nameFML & crA.AttorneyAddressBlock)
        ' GetPerson takes the id as text, hence the CStr.
        Assert.Equal("Cy Dunn", CR.Person.GetPerson(CStr(crP.id)).nameFML)
        Dim theCorp = CO.Corporation.GetCorporation(TLCase.GetCase(coCase.index).cReference)
        Assert.True(theCorp.publiclyTraded)
        Assert.Equal("9 Mill St" & vbVerticalTab & "Lee, MA 01238", theCorp.ContactAddressBlock)
        Dim officers = CO.Party.GetParties(coCase.index)
        Assert.Equal({"President", "Director"}, officers.Cast(Of CO.Party).Select(Function(x) x.coType).ToArray())
        ' isApplicant was set before both saves, so it is checked on the second row, the Director.
        Assert.True(Item(Of CO.Party)(officers, 1).isApplicant)
    End Sub

    <Fact>
    Public Sub Formats_EmptyPartsAreLeftOutWithTheirSeparators()
        Dim p As New DV.Party With {.firstName = "Ann", .lastName = "Cole", .address1 = "1 Main St", .address2 = "Apt 4", .city = "Boston", .zip = "02110", .dob = "3/5/1980", .gender = "0"}
        Assert.Equal("Ann Cole", p.fullName)
        Assert.Equal("Cole, Ann", p.nameLFM)
        Assert.Equal("Ann Cole", p.nameFMIL)
        Assert.Equal("1 Main St, Apt 4", p.StreetAddress)
        ' With no state given, the comma and the state are dropped, leaving "city zip".
        Assert.Equal("Boston 02110", p.CityStateZip)
        Assert.Equal("1 Main St, Apt 4, Boston 02110", p.AddressString)
        Assert.Equal("1 Main St" & vbVerticalTab & "Apt 4" & vbVerticalTab & "Boston 02110", p.AddressBlock)
        ' "3/5/1980" is read month first, giving day 5 of March. Gender "0" reads as Female.
        Assert.Equal({"5", "March", "1980", "Female"}, {p.dob_day, p.dob_month, p.dob_year, p.GenderString})

        ' text that is not a date (the pickers can leave any text) gives empty values, not errors
        Dim child As New DV.Child With {.firstName = "Gus", .middleName = "Hal", .lastName = "Cole", .dob = "unknown"}
        ' An age and date parts are asked of a dob that is not a date. Each gives an empty string
        ' rather than throwing.
        Assert.Equal({"", "", "", ""}, {child.age, child.dob_day, child.dob_month, child.dob_year})
        Assert.Equal("Cole, Gus", child.nameLF)
        ' nameFMIL shortens the middle name to its initial with a period.
        Assert.Equal("Gus H. Cole", child.nameFMIL)
        ' A new probate person with no address parts gives an empty AddressString, without stray
        ' separators.
        Assert.Equal(String.Empty, New PB.Person().AddressString)
    End Sub

End Class
