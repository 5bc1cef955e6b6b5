Imports System.ComponentModel
Imports System.IO
Imports System.Reflection
Imports BranoBexDB
Imports DevExpress.XtraEditors
Imports Ionic.Zip
Imports MoveTurboLaw
Imports Xunit

''' <summary>
''' The migration wizard's jobs, run through its own handlers on installs the tests make: a
''' folder, the TurboLaw registry values (Mono's registry, restored afterwards) and a database.
''' </summary>
Public Class MigrationWizardTests
    Implements IDisposable

    ''' <summary>
    ''' A fresh folder under the temp path for each test instance (xUnit builds one per test), so
    ''' tests never share installs; Dispose deletes it recursively.
    ''' </summary>
    Private ReadOnly root As String = Path.Combine(Path.GetTempPath(), "MoveTurboLaw.Tests-" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' The registry values as they were before the first SetSetting for each name, keyed by value
    ''' name; Nothing means the value did not exist and Dispose removes it.
    ''' </summary>
    Private ReadOnly savedValues As New Dictionary(Of String, Object)
    ''' <summary>
    ''' Dispose strips everything up to the first backslash and opens the rest under CurrentUser, so
    ''' this key must be a full path beginning with the current-user hive.
    ''' </summary>
    Private Shared ReadOnly key As String = Utilities.GetTurboLawUserRegistryKey()
    ''' <summary>
    ''' Only the first test assigns this, so Dispose deletes a template just when one was saved.
    ''' </summary>
    Private template As UserTemplate

    ' An install under root\name: the registry points at its database, Cases and Docs folders.
    Private Function MakeInstall(name As String, ParamArray cases() As TLCase) As String
        Dim folder As String = Path.Combine(root, name, "TurboLaw")
        Directory.CreateDirectory(Path.Combine(folder, "Cases"))
        Directory.CreateDirectory(Path.Combine(root, name, "Docs"))
        Dim database As String = Path.Combine(folder, "branobex.mdb")
        ' A zero-length file is written first and then handed to OpenDatabase, which the cases
        ' below are saved into.
        File.WriteAllBytes(database, {})
        TL2Database.OpenDatabase(database)
        For Each c As TLCase In cases
            c.Save()
        Next
        ' Closed before the registry is pointed at it, so no connection from setup is left open
        ' while the wizard's handlers run.
        TL2Database.CloseDatabase()
        ' These three values are how the wizard finds an install; a second MakeInstall in the same
        ' test repoints them at the newer install.
        SetSetting("CasesPath", Path.Combine(folder, "Cases"))
        SetSetting("DocumentsPath", Path.Combine(root, name, "Docs"))
        SetSetting("databaseFileName", database)
        Return folder
    End Function

    Private Sub SetSetting(name As String, value As String)
        ' Only the first write of a name records the prior value; when MakeInstall runs twice,
        ' Dispose still restores what was there before the test.
        If Not savedValues.ContainsKey(name) Then savedValues(name) = My.Computer.Registry.GetValue(key, name, Nothing)
        My.Computer.Registry.SetValue(key, name, value)
    End Sub

    Private Shared Function RunHandler(target As Object, name As String, ParamArray args() As Object) As Object
        ' Calls a private instance handler synchronously on the test thread; exceptions from the
        ' handler surface wrapped by reflection, and a misspelled name fails because GetMethod
        ' returns Nothing.
        Return target.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, args)
    End Function

    ' Runs action; every modal dialog it opens is recorded and closed.
    Private Shared Function CloseDialogs(action As Action) As List(Of Form)
        Dim seen As New List(Of Form)
        ' While action is blocked inside a modal dialog, that dialog's message loop keeps
        ' delivering ticks every 100 ms, which is what lets this close it.
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       ' ToList takes a snapshot because closing a form changes
                                       ' OpenForms during the loop.
                                       For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                           ' The seen check keeps a form from being counted or
                                           ' closed twice across ticks.
                                           If f.Modal AndAlso Not seen.Contains(f) Then seen.Add(f) : f.Close()
                                       Next
                                   End Sub
            timer.Start()
            action()
        End Using
        Return seen
    End Function

    <Fact>
    Public Sub CreateMigrationFileZipsCasesCustomFoldersAndDatabase_ThatApplyOnTheNewComputer()
        Dim alt As String = Path.Combine(root, "alt")
        Directory.CreateDirectory(alt)
        File.WriteAllText(Path.Combine(alt, "Letter.txt"), "letter")
        ' custom1 points at a folder outside Cases, so the zip must also carry that folder's
        ' files.
        Dim folder As String = MakeInstall("old", New TLCase With {.state = "MA", .aop = "Divorce", .custom1 = alt})
        File.WriteAllText(Path.Combine(folder, "Cases", "notes.txt"), "notes")
        Dim zipPath As String = Path.Combine(root, "TurboLaw Migration File.zip")
        ' The main program's two sqlite files and a user template's file where it keeps them (the row where the library reads it)
        Dim userData As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "BranoBex", "BranoBex", "5.0.4.478")
        ' The file contents are their own paths, so after deletion and migration each file proves
        ' it came back from the zip to the same place.
        Dim moved() As String = {Path.Combine(userData, "favoritedocs.sqlite"), Path.Combine(userData, "usertemplates.sqlite"),
            Path.Combine(FileIO.SpecialDirectories.MyDocuments, "BranoBex Document Software", "My Templates", "MA", "Divorce", "Pleadings", "Mine.docx")}
        template = New UserTemplate With {.state = "MA", .aop = "Divorce", .formType = "Pleadings", .documentFileName = "Mine", .fileType = "docx"}
        template.Save()
        For Each f As String In moved : Directory.CreateDirectory(Path.GetDirectoryName(f)) : File.WriteAllText(f, f) : Next

        Using form As New frmMain
            form.ButtonEditBrowse.Text = zipPath
            Dim e As New DoWorkEventArgs(zipPath)
            ' The zip path travels as the DoWork argument; a Nothing Result is how the handler
            ' reports success.
            RunHandler(form, "CreateMigrationWorker_DoWork", Nothing, e)
            Assert.Null(e.Result)
            ' Built from the DoWork result with no error and no cancellation, as a finished
            ' background run would deliver it.
            RunHandler(form, "CreateMigrationWorker_RunWorkerCompleted", Nothing, New RunWorkerCompletedEventArgs(e.Result, Nothing, False))
            Assert.Same(form.PageFinish, form.myWizardControl.SelectedPage)
            Assert.Contains(zipPath, form.lblFinishText.Text)
        End Using

        Using zip As ZipFile = ZipFile.Read(zipPath)
            ' Doubled slashes in entry names are collapsed so the checks below compare plain
            ' relative paths.
            Dim names As List(Of String) = zip.EntryFileNames.Select(Function(n) n.Replace("//", "/")).ToList()
            Assert.Contains("branobex.mdb", names)
            Assert.Contains("Cases/notes.txt", names)
            ' The custom folder's file is stored under Cases by the case's state and aop.
            Assert.Contains("Cases/MA/Divorce/1/Letter.txt", names)
        End Using

        ' Applied on the new computer, the migrated database takes the place its settings name
        For Each f As String In moved : File.Delete(f) : Next
        Dim newFolder As String = MakeInstall("new")
        ' Every message box is answered OK, so no dialog waits for a user.
        XtraMessageBox.Answerer = Function(text, caption, buttons, icon) DialogResult.OK
        Using form As New frmMain
            Dim e As New DoWorkEventArgs(zipPath)
            RunHandler(form, "ExtractMigrationWorker_DoWork", Nothing, e)
            Assert.Null(e.Result)
        End Using
        TL2Database.OpenDatabase(Path.Combine(newFolder, "branobex.mdb"))
        ' Single also proves the old install's one case replaced the new, empty database rather
        ' than joining it.
        Assert.Equal("Divorce", TLCase.GetCases(True, "").Cast(Of TLCase).Single().aop)
        Assert.All(moved, Sub(f) Assert.Equal(f, File.ReadAllText(f)))
    End Sub

    <Fact>
    Public Sub CreateMigrationFileWithOnlyInactiveCases()
        ' An install whose only case is inactive; the run must still end with a Nothing Result.
        MakeInstall("old", New TLCase With {.state = "MA", .aop = "Divorce", .active = False})
        XtraMessageBox.Answerer = Function(text, caption, buttons, icon) DialogResult.OK
        Using form As New frmMain
            Dim e As New DoWorkEventArgs(Path.Combine(root, "inactive.zip"))
            RunHandler(form, "CreateMigrationWorker_DoWork", Nothing, e)
            Assert.Null(e.Result)
        End Using
    End Sub

    <Fact>
    Public Sub ApplyMigrationFileBacksUpExtractsInsideFolderAndResetsCustom1()
        Dim source As String = MakeInstall("source", New TLCase With {.state = "MA", .aop = "Divorce", .custom1 = "/old/computer/case"})
        Dim zipPath As String = Path.Combine(root, "migration.zip")
        Using zip As New ZipFile(zipPath)
            ' An empty directory name places the database at the zip root, where the wizard looks
            ' for it.
            zip.AddFile(Path.Combine(source, "branobex.mdb"), "")
            zip.AddEntry("Cases/MA/Divorce/1/Letter.txt", "letter")
            ' An entry whose path climbs out of the target folder.
            zip.AddEntry("../outside.txt", "outside")
            zip.Save()
        End Using
        Dim folder As String = MakeInstall("new")

        Using form As New frmMain
            Dim e As New DoWorkEventArgs(zipPath)
            RunHandler(form, "ExtractMigrationWorker_DoWork", Nothing, e)
            Assert.Null(e.Result)
            RunHandler(form, "ExtractMigrationWorker_RunWorkerCompleted", Nothing, New RunWorkerCompletedEventArgs(e.Result, Nothing, False))
            Assert.StartsWith("The migration is complete!", form.lblFinishText.Text)
        End Using

        ' The existing database is copied aside once before it is overwritten.
        Assert.Single(Directory.GetFiles(folder, "TurboLaw Database Backup*.mdb"))
        Assert.True(File.Exists(Path.Combine(folder, "Cases", "MA", "Divorce", "1", "Letter.txt")))
        ' The climbing entry must not be written anywhere under the new install.
        Assert.Empty(Directory.GetFiles(Path.Combine(root, "new"), "outside.txt", SearchOption.AllDirectories))
        TL2Database.OpenDatabase(Path.Combine(folder, "branobex.mdb"))
        Try
            ' A custom1 path from the old computer does not carry over; the migrated case gets
            ' "0".
            Assert.Equal("0", TLCase.GetCases(True, "").Cast(Of TLCase).Single().custom1)
        Finally
            TL2Database.CloseDatabase()
        End Try
    End Sub

    <Theory>
    <InlineData("CreateMigrationWorker_RunWorkerCompleted")>
    <InlineData("ExtractMigrationWorker_RunWorkerCompleted")>
    Public Sub CancelledRunClosesTheWizard(handler As String)
        Using form As New frmMain
            ' Cancelled set to True; the handler is expected to dispose the form, and the Using
            ' block's second Dispose is harmless for a form.
            RunHandler(form, handler, Nothing, New RunWorkerCompletedEventArgs(Nothing, Nothing, True))
            Assert.True(form.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub ApplyingZipWithoutDatabaseStopsWithNotAMigrationFile()
        Dim folder As String = MakeInstall("new")
        Dim zipPath As String = Path.Combine(root, "other.zip")
        Using zip As New ZipFile(zipPath)
            ' The zip has no database entry, so it is not treated as a migration file.
            zip.AddEntry("Cases/readme.txt", "not a migration file")
            zip.Save()
        End Using
        Dim captions As New List(Of String)
        XtraMessageBox.Answerer = Function(text, caption, buttons, icon)
                                      captions.Add(caption)
                                      Return DialogResult.OK
                                  End Function

        Using form As New frmMain
            Dim e As New DoWorkEventArgs(zipPath)
            RunHandler(form, "ExtractMigrationWorker_DoWork", Nothing, e)
            ' The failure is returned as the Result, not thrown.
            Assert.IsType(Of FileNotFoundException)(e.Result)
        End Using
        ' Exactly one message box was shown, with this caption.
        Assert.Equal({"Not a migration file"}, captions)
        Assert.False(File.Exists(Path.Combine(folder, "Cases", "readme.txt")))
    End Sub

    <Fact>
    Public Sub F1OpensTheAboutBox()
        Using form As New frmMain
            ' F1 arrives through the form's KeyUp handler, with the form as sender.
            Dim seen = CloseDialogs(Sub() RunHandler(form, "frmMain_KeyUp", form, New KeyEventArgs(Keys.F1)))
            Dim about As frmAbout = Assert.IsType(Of frmAbout)(seen.Single())
            Assert.Equal("Version 2.80 (Build 0)", about.lblVersion.Text)
            Assert.NotEmpty(CStr(about.txtNotice.EditValue))
        End Using
    End Sub

    <Fact>
    Public Sub ErrorDialogDetailsLinkShowsTheReport()
        Using dialog As New dlgError
            dialog.errorMessage = "the error report"
            ' The click handler is given the dialog as sender and no event args.
            Dim seen = CloseDialogs(Sub() RunHandler(dialog, "lnkDetails_LinkClicked", dialog, Nothing))
            Dim details As dlgErrorDetails = Assert.IsType(Of dlgErrorDetails)(seen.Single())
            Assert.Equal("the error report", details.txtError.Text)
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        XtraMessageBox.Answerer = Nothing
        TL2Database.CloseDatabase()
        template?.Delete()
        For Each saved In savedValues
            If saved.Value IsNot Nothing Then
                My.Computer.Registry.SetValue(key, saved.Key, saved.Value)
            Else
                ' When the value did not exist before, it is deleted from the hive-relative
                ' subkey; a missing subkey or value is ignored.
                Using k = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(key.Substring(key.IndexOf("\") + 1), True)
                    k?.DeleteValue(saved.Key, False)
                End Using
            End If
        Next
        If Directory.Exists(root) Then Directory.Delete(root, True)
    End Sub
End Class
