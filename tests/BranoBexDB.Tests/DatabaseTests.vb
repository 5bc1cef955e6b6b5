Imports BranoBexDB
Imports Xunit

''' <summary>
''' The database jobs as the program drives them: open, save, reopen, list with a filter, switch,
''' close. One class, so the tests run one after another on the one shared connection.
''' </summary>
Public Class DatabaseTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets a new class instance under xUnit, so the GUID in "N" form (32 hex digits, no
    ''' dashes) gives every test its own folder and its own empty database.
    ''' </summary>
    Private ReadOnly m_folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "bbdb-" & Guid.NewGuid.ToString("N"))
    ''' <summary>
    ''' The database sits inside the test folder, so the recursive delete in Dispose removes it
    ''' together with every other file the tests write there.
    ''' </summary>
    Private ReadOnly m_file As String = IO.Path.Combine(m_folder, "branobex.mdb")

    ''' <summary>
    ''' Each test starts with an open, empty database on the shared TL2Database connection. The
    ''' folder has to exist before the file can be written into it.
    ''' </summary>
    Public Sub New()
        IO.Directory.CreateDirectory(m_folder)
        ' the user's application data folder (favourites, user templates) goes under the test folder
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", m_folder)
        ' OpenDatabase is handed an existing zero-byte file. The version test below expects a
        ' database opened this way to be stamped 1.0.0.0.
        IO.File.WriteAllBytes(m_file, {})
        TL2Database.OpenDatabase(m_file)
    End Sub

    ''' <summary>
    ''' Runs after every test, including tests that closed the database themselves.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' ForceCloseDatabase comes before the delete so that no open connection holds the file.
        ' The force-close test shows it can be called when nothing is open.
        TL2Database.ForceCloseDatabase()
        ' The recursive delete also removes other.mdb, bad.mdb, the module file and the favourites
        ' store that the constructor redirected into this folder.
        IO.Directory.Delete(m_folder, True)
    End Sub

    ''' <summary>
    ''' The case is saved before it is returned, so callers can use its index as a caseReference or
    ''' pass it to Delete. The state is always MA and the creation date is today.
    ''' </summary>
    Private Function NewCase(ByVal name As String, ByVal aop As String, Optional ByVal active As Boolean = True) As TLCase
        Dim c As New TLCase With {.caseName = name, .state = "MA", .aop = aop, .active = active, .cCreationDate = Date.Today}
        c.Save()
        Return c
    End Function

    <Fact>
    Public Sub SavedCase_IsFoundAfterReopen_ByTheNavigatorsFilter()
        ' Three cases: two Divorce cases, one of them inactive, and one Probate case. The filter
        ' has to drop each of the two extras for its own reason.
        NewCase("Cole v. Cole", "Divorce")
        NewCase("Estate of Fox", "Probate")
        NewCase("Old v. Old", "Divorce", False)
        ' Closing and reopening shows the cases and their dates were read back from the file, not
        ' from memory.
        TL2Database.CloseDatabase()
        TL2Database.OpenDatabase(m_file)

        ' frmNav.NewCaseAndList CaseListRefresh with an AOP filter, inactive cases hidden
        Dim found As ArrayList = TLCase.GetCases(False, "AOP=" & TL2Database.QuoteStringSQL("Divorce"))
        ' The AOP filter drops the Probate case and the False flag drops the inactive Divorce
        ' case, which leaves exactly one.
        Assert.Equal("Cole v. Cole", Assert.Single(found).caseName)
        Assert.Equal(Date.Today, DirectCast(found(0), TLCase).cCreationDate)
        ' With True, inactive cases are included, so both Divorce cases come back.
        Assert.Equal(2, TLCase.GetCases(True, "AOP=" & TL2Database.QuoteStringSQL("Divorce")).Count)
    End Sub

    <Fact>
    Public Sub QuoteStringSQL_KeepsAQuoteInTheValue()
        NewCase("Smith", "O'Brien Matters")
        ' QuoteStringSQL wraps the value in single quotes and doubles each embedded quote. For
        ' example, O'Brien Matters becomes 'O''Brien Matters'.
        Assert.Equal("'O''Brien Matters'", TL2Database.QuoteStringSQL("O'Brien Matters"))
        ' The doubled quote must match the stored value with one quote. Exactly one case is
        ' expected.
        Assert.Single(TLCase.GetCases(True, "AOP=" & TL2Database.QuoteStringSQL("O'Brien Matters")))
    End Sub

    <Fact>
    Public Sub OpeningAnotherDatabase_ClosesTheFirst()
        ' This case exists only in branobex.mdb.
        NewCase("Cole v. Cole", "Divorce")
        Dim other As String = IO.Path.Combine(m_folder, "other.mdb")
        IO.File.WriteAllBytes(other, {})
        ' The first database is not closed before this call. OpenDatabase is expected to switch
        ' files by itself.
        TL2Database.OpenDatabase(other)
        ' DatabaseFileName follows the new file. The empty case list shows that queries now go to
        ' other.mdb.
        Assert.Equal(other, TL2Database.DatabaseFileName)
        Assert.Empty(TLCase.GetCases(True, ""))
        ' Switching back finds the earlier case, so the switch did not disturb the first file.
        TL2Database.OpenDatabase(m_file)
        Assert.Single(TLCase.GetCases(True, ""))
    End Sub

    <Fact>
    Public Sub ForceClose_WithNothingOpen_LeavesTheDatabaseClosed()
        ' Two force-closes and a plain close with nothing open must not throw, because a thrown
        ' exception fails the test.
        TL2Database.ForceCloseDatabase()
        TL2Database.ForceCloseDatabase()
        TL2Database.CloseDatabase()
        Assert.False(TL2Database.DatabaseReady)
        Assert.Equal(ConnectionState.Closed, TL2Database.ConnectionState)
    End Sub

    <Fact>
    Public Sub OpeningAFileThatIsNoDatabase_Throws_AndLeavesNothingOpen()
        Dim bad As String = IO.Path.Combine(m_folder, "bad.mdb")
        ' The text only needs to be a file that is not an SQLite database.
        IO.File.WriteAllText(bad, "Standard Jet DB, not SQLite at all, padded to be long enough for a header")
        ' ThrowsAny accepts any exception type, so the test does not depend on which exception the
        ' open raises.
        Assert.ThrowsAny(Of Exception)(Sub() TL2Database.OpenDatabase(bad))
        ' A failed open must not leave the database marked ready.
        Assert.False(TL2Database.DatabaseReady)
        ' the program's start goes on to count the installed documents (frmMain_Shown): none
        Assert.Empty(Document.GetDocuments("", "", ""))
    End Sub

    <Fact>
    Public Sub DatabaseVersion_IsStamped_AndCheckKeepsTheData()
        ' A case is saved first so the test can show that CheckDatabase keeps existing data.
        NewCase("Cole v. Cole", "Divorce")
        Assert.Equal(New Version(1, 0, 0, 0), TL2Database.GetDatabaseVersion())
        TL2Database.SetDatabaseVersion(New Version(1, 0, 0, 1))
        TL2Database.CheckDatabase()
        Assert.Equal(New Version(1, 0, 0, 1), TL2Database.GetDatabaseVersion())
        Assert.Single(TLCase.GetCases(True, ""))
    End Sub

    <Fact>
    Public Sub DeletedCase_TakesItsPartiesWithIt()
        ' Two cases, each given one party through caseReference.
        Dim keep = NewCase("Keep", "Divorce")
        Dim gone = NewCase("Gone", "Divorce")
        ' Call lets the expression "New ... With {...}.Save()" stand as a statement without a
        ' variable.
        Call New Divorce.Common.Party With {.firstName = "Ann", .lastName = "Keep", .caseReference = keep.index}.Save()
        Call New Divorce.Common.Party With {.firstName = "Bob", .lastName = "Gone", .caseReference = gone.index}.Save()
        ' Deleting one case should remove that case's party rows and nothing else.
        gone.Delete()
        Assert.Equal("Keep", Assert.Single(TLCase.GetCases(True, "")).caseName)
        ' nameFML is the first and last name joined with a space. Only the kept case's party may
        ' remain.
        Assert.Equal("Ann Keep", Assert.Single(TL2Database.GetAllParties()).nameFML)
    End Sub

    <Fact>
    Public Sub MyFirm_AndAnAttorneyWhoseBBOChanges()
        Dim firm = FirmInfo.GetFirm()
        ' Two statements on one line, joined by the colon separator.
        firm.name = "Cole & Fox" : firm.phone = "617-555-0100"
        firm.Save()
        Dim att As New Attorney With {.fullName = "Ann Cole", .bboNum = "111"}
        att.Save()
        ' dlgAttorney edits a ShallowCopy and saves it
        Dim edited = Attorney.GetAttorney("111").ShallowCopy()
        edited.bboNum = "222"
        edited.Save()
        ' OpenDatabase on the file that is already open reopens it, so the checks read from disk.
        TL2Database.OpenDatabase(m_file)
        Assert.Equal("617-555-0100", FirmInfo.GetFirm().phone)
        ' Exactly one attorney, carrying the new number, proves the save replaced the old record.
        Assert.Equal("222", DirectCast(Assert.Single(Attorney.GetAttorneys()), Attorney).bboNum)
        Assert.True(Attorney.IsAttorneyInMyFirm("222"))
        ' A lookup by the old number returns an object with an empty fullName, not Nothing, since
        ' the property is read without a null check.
        Assert.Equal(String.Empty, Attorney.GetAttorney("111").fullName)
    End Sub

    <Fact>
    Public Sub ConflictCheck_FindsSameSSNOrName_InOtherCasesOnly()
        ' The first case holds a party with a dashed SSN. The consultation has a name but an empty
        ' SSN. The second case is the one being checked.
        Dim first = NewCase("Cole v. Cole", "Divorce")
        Call New Divorce.Common.Party With {.firstName = "Ann", .lastName = "Cole", .ssn = "123-45-6789", .caseReference = first.index}.Save()
        Call New ConsultationData With {.name = "Dan Fox", .ssn = ""}.Save()
        Dim second = NewCase("Fox v. Fox", "Divorce")

        ' The SSN is given without dashes and still matches the stored dashed SSN. The name given
        ' matches nobody. The hit is reported as "full name (case name)".
        Dim bySSN = TL2Database.CheckForConflictsOfInterest("123456789", "Someone Else", second.index)
        Assert.Equal("Ann Cole (Cole v. Cole)", Assert.Single(bySSN))
        ' The lowercase name still matches the consultation record, so the name comparison ignores
        ' case. An empty SSN is passed, so the SSN test matches nothing.
        Assert.Single(TL2Database.CheckForConflictsOfInterest("", "dan fox", second.index))
        ' The first case's own party has the same SSN and name, but that case is excluded by its
        ' index, so nothing is reported.
        Assert.Empty(TL2Database.CheckForConflictsOfInterest("123-45-6789", "Ann Cole", first.index))
    End Sub

    <Fact>
    Public Sub ManageParties_EditAndDeleteThroughTheAdapters()
        Dim c = NewCase("Cole v. Cole", "Divorce")
        Call New Divorce.Common.Party With {.firstName = "Ann", .lastName = "Cole", .caseReference = c.index}.Save()
        ' The opposing counsel has no case reference, unlike the party.
        Call New Divorce.Common.OpposingCounsel With {.fullName = "Eve Fox", .firm = "Fox LLP"}.Save()

        ' dlgEditParty: edit a clone, UpdateSource, then SourceObject.Save() late-bound
        Dim party = DirectCast(DirectCast(Assert.Single(TL2Database.GetAllParties()), TLCommon.CommonParty).Clone(), TLCommon.CommonParty)
        ' case_id on the common view carries the party's caseReference.
        Assert.Equal(c.index, party.case_id)
        party.city = "Boston"
        ' UpdateSource copies the clone's edits into SourceObject. The Save call below is
        ' late-bound on an Object variable, which compiles only with Option Strict Off.
        party.UpdateSource()
        Dim source As Object = party.SourceObject
        source.Save()
        ' Opposing counsel appears in GetAllAttorneys as a CommonAttorney. Its firm maps to
        ' firmName.
        Dim counsel = DirectCast(Assert.Single(TL2Database.GetAllAttorneys()), TLCommon.CommonAttorney)
        Assert.Equal("Fox LLP", counsel.firmName)

        ' The reopen shows the city reached the database through the source object's Save.
        TL2Database.OpenDatabase(m_file)
        Assert.Equal("Boston", DirectCast(TL2Database.GetAllParties()(0), TLCommon.CommonParty).city)
        ' frmParties DeleteParty
        Dim again As Object = DirectCast(TL2Database.GetAllParties()(0), TLCommon.CommonParty).SourceObject
        again.Delete()
        Assert.Empty(TL2Database.GetAllParties())
    End Sub

    <Fact>
    Public Sub DeletingADuplicateDocument_LeavesTheOtherCopy()
        ' Two identical documents are saved as separate records.
        For i As Integer = 1 To 2
            Call New Document With {.state = "MA", .aop = "Divorce", .formType = "Pleadings", .documentFileName = "Complaint", .fileType = "docx"}.SaveAsNew()
        Next
        Dim docs As ArrayList = Document.GetDocuments("MA", "Divorce", "")
        ' Deleting one copy must remove only that record, not every record with the same fields.
        DirectCast(docs(1), Document).Delete()
        Assert.Single(Document.GetDocuments("", "", ""))
        ' Divorce is still listed once for MA because one copy remains.
        Assert.Equal("Divorce", Assert.Single(DocumentsDB.GetAOPsByState("MA")))
    End Sub

    <Fact>
    Public Sub InstalledModule_ReplacesTheAreasDocuments_AndKeepsItsFavorite()
        ' The module is an SQLite file whose name gives the state and area of law.
        Dim moduleFile As String = IO.Path.Combine(m_folder, "MA Divorce.mdb")
        Using conn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & moduleFile),
              cmd As New Mono.Data.Sqlite.SqliteCommand("CREATE TABLE DocumentInfo (state TEXT, aop TEXT, formType TEXT, documentFileName TEXT, fileType TEXT, pc INTEGER, message TEXT, showMessage INTEGER);" &
                  "INSERT INTO DocumentInfo VALUES ('MA','Divorce','Pleadings','Complaint','docx',1,'Sign it',1), ('MA','Divorce','Letters','Retainer','docx',0,'',0)", conn)
            ' Opening the connection creates the module file. The command then creates the
            ' DocumentInfo table and inserts two rows: a Complaint with a message, and a Retainer.
            conn.Open()
            cmd.ExecuteNonQuery()
        End Using
        ' Before the install, the area holds a Complaint with the same name as the module's and an
        ' Obsolete letter. The old Complaint is a favourite.
        Dim old As New Document With {.state = "MA", .aop = "Divorce", .formType = "Pleadings", .documentFileName = "Complaint", .fileType = "docx"}
        old.SaveAsNew()
        Call New Document With {.state = "MA", .aop = "Divorce", .formType = "Letters", .documentFileName = "Obsolete", .fileType = "docx"}.SaveAsNew()
        FavoriteDocs.SaveToFavorites(old)

        ' dlgInstallModules: Utilities.InstallModule (a Friend module of the program)
        Type.GetType("BrimeVel.Utilities, BrimeVel", True).GetMethod("InstallModule", Reflection.BindingFlags.Static Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic).Invoke(Nothing, {moduleFile, Nothing})

        ' The area's list after the install must be exactly the module's two documents in this
        ' order, so the Obsolete letter is gone.
        Dim names As New List(Of String)
        For Each d As Document In Document.GetDocuments("MA", "Divorce", "")
            names.Add(d.documentFileName)
        Next
        Assert.Equal({"Complaint", "Retainer"}, names)
        ' The favourite survives the replacement and now shows the module's message, so it follows
        ' the newly installed Complaint.
        Assert.Equal("Sign it", DirectCast(Assert.Single(FavoriteDocs.GetFavorites("MA", "Divorce")), Document).message)
    End Sub

    <Fact>
    Public Sub FavoritesAndUserTemplates_LiveOutsideTheDatabase()
        ' This document is never saved to the database. It exists only as a favourite.
        Dim doc As New Document With {.state = "MA", .aop = "Divorce", .formType = "Letters", .documentFileName = "Retainer", .fileType = "docx"}
        FavoriteDocs.SaveToFavorites(doc)
        Call New UserTemplate With {.state = "MA", .aop = "Divorce", .formType = "Mine", .documentFileName = "My Letter", .fileType = "docx"}.Save()
        ' the backup (frmMain.BackupRestoreAndStatus) reads templates, then closes the database
        TL2Database.ForceCloseDatabase()

        ' Both reads happen with the database force-closed, so favourites and user templates must
        ' come from a store outside it.
        Assert.Equal("Retainer", DirectCast(Assert.Single(FavoriteDocs.GetFavorites("MA", "Divorce")), Document).documentFileName)
        Assert.IsType(Of UserTemplate)(Assert.Single(UserTemplate.GetDocuments("", "", "")))
        ' UserAppDataPath lies under the XDG_CONFIG_HOME folder that the constructor pointed into
        ' the test folder.
        Assert.True(IO.File.Exists(IO.Path.Combine(Windows.Forms.Application.UserAppDataPath, "favoritedocs.sqlite")))
        FavoriteDocs.RemoveFromFavorites(doc)
        ' Removing the only favourite leaves a count of zero.
        Assert.Equal(0, FavoriteDocs.GetFavoritesCount())
    End Sub

End Class
