Imports System.ComponentModel
Imports System.IO
Imports System.Reflection
Imports BranoBexDB
Imports BrimeVel
Imports DevExpress.XtraEditors
Imports Xunit

''' <summary>
''' The main window's database, backup, network, firm and options jobs and the case navigator,
''' through the program's own forms on a database of their own (under the run's home folder, so the
''' folder dialogs can reach it). Message boxes are answered through XtraMessageBox.Answerer and
''' recorded; modal forms are answered by a timer while the code under test waits in them.
''' </summary>
Public Class MainWindowTests
    Implements IDisposable

    Private Shared ReadOnly Kept As String() = {"databaseFileName", "CasesPath", "lastBUFolder", "lastBackupDate", "tlNetwork",
        "WorkOffline", "NetworkPath", "MasterDatabase", "MasterCaseFolder", "ProgramPath", "BackupReminderInterval", "ShowInactiveCases"}
    Private ReadOnly m_folder As String = Path.Combine(FileIO.SpecialDirectories.MyDocuments, "mw-" & Guid.NewGuid.ToString("N"))
    Private ReadOnly m_kept As New Dictionary(Of String, Object)
    Private ReadOnly m_timers As New List(Of Timer)
    Private ReadOnly m_messages As New List(Of String)
    Private m_answer As DialogResult = DialogResult.OK

    Public Sub New()
        For Each name As String In Kept
            m_kept(name) = BrimeVel.My.Settings(name)
        Next
        Directory.CreateDirectory(Path.Combine(m_folder, "Cases"))
        BrimeVel.My.Settings.CasesPath = Path.Combine(m_folder, "Cases")
        BrimeVel.My.Settings.databaseFileName = Path.Combine(m_folder, "branobex.mdb")
        BrimeVel.My.Settings.tlNetwork = False
        BrimeVel.My.Settings.WorkOffline = False
        TL2Database.OpenDatabase(BrimeVel.My.Settings.databaseFileName)
        Call New Attorney With {.fullName = "Ann Lee", .bboNum = "555"}.Save()
        AddCase("Smith v. Jones", "General Litigation", True)
        AddCase("Adams v. Acme", "Personal Injury", False)
        XtraMessageBox.Answerer = Function(text, caption, buttons, icon)
                                      m_messages.Add(caption)
                                      Return m_answer
                                  End Function
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        XtraMessageBox.Answerer = Nothing
        m_timers.ForEach(Sub(t) t.Dispose())
        TL2Database.ForceCloseDatabase()
        For Each name As String In Kept
            BrimeVel.My.Settings(name) = m_kept(name)
        Next
        Directory.Delete(m_folder, True)
    End Sub

    Private Shared Sub AddCase(ByVal name As String, ByVal aop As String, ByVal active As Boolean)
        Dim c As New TLCase With {.caseName = name, .state = "MA", .aop = aop, .active = active, .aReference = "555", .cCreationDate = Date.Today}
        c.Save()
        Directory.CreateDirectory(Path.Combine(BrimeVel.My.Settings.CasesPath, "MA", aop, CStr(c.index)))
    End Sub

    Private Shared Function Priv(ByVal o As Object, ByVal name As String) As Object
        Return o.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(o)
    End Function

    Private Shared Sub Run(ByVal o As Object, ByVal method As String, ParamArray args As Object())
        o.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(o, args)
    End Sub

    ''' <summary>Runs act on the next visible form that matches (a modal dialog opened by the code under test).</summary>
    Private Sub WhenShown(Of T As Form)(ByVal act As Action(Of T), Optional ByVal match As Func(Of T, Boolean) = Nothing)
        Dim tmr As New Timer With {.Interval = 100}
        m_timers.Add(tmr)
        AddHandler tmr.Tick, Sub()
                                 Dim f As T = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(x) x.Visible AndAlso (match Is Nothing OrElse match(x)))
                                 If f Is Nothing Then Return
                                 tmr.Stop()
                                 act(f)
                             End Sub
        tmr.Start()
    End Sub

    ''' <summary>Accepts the next folder dialog with the folder it opened on.</summary>
    Private Sub AcceptFolderDialog()
        WhenShown(Of Form)(Sub(f) Buttons(f).First(Function(b) b.Text = "OK").PerformClick(),
                           Function(f) Buttons(f).Any(Function(b) b.Text = "Make New Folder"))
    End Sub

    Private Shared Function Buttons(ByVal c As Control) As IEnumerable(Of Button)
        Return c.Controls.OfType(Of Button).Concat(c.Controls.Cast(Of Control).SelectMany(Function(x) Buttons(x)))
    End Function

    ''' <summary>Clicks the wizard's Finish button.</summary>
    Private Shared Sub Finish(ByVal f As Form)
        Buttons(f).First(Function(b) b.Text = "&Finish").PerformClick()
    End Sub

    <Fact>
    Public Sub ConfigureForNetwork_WorkOfflineAndOnline_ThenStandAlone()
        Dim net As String = Path.Combine(m_folder, "net")
        Dim refused As Boolean
        Directory.CreateDirectory(net)
        Using main As New frmMain
            WhenShown(Of frmNetwork)(Sub(w)
                                         w.linkNetwork.PerformClick()
                                         w.txtFolder.Text = Path.Combine(m_folder, "missing") ' no such folder: Finish refuses
                                         Finish(w)
                                         refused = w.Visible
                                         w.txtFolder.Text = net
                                         w.chkCopyFiles.Checked = True
                                         Finish(w)
                                     End Sub)
            main.btnConfigureForNetwork.PerformClick()
            Assert.True(refused)
            Assert.Equal(Path.Combine(net, "branobex.mdb"), TL2Database.DatabaseFileName)
            Assert.True(BrimeVel.My.Settings.tlNetwork)
            Assert.True(Directory.Exists(Path.Combine(net, "Cases", "MA", "General Litigation", "1")))

            ' Offline with the first case only: a local copy of the database and of that case's folder
            WhenShown(Of dlgChooseCases)(Sub(d)
                                             d.lstCases.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "Smith v. Jones").Checked = True
                                             d.btnContinue.PerformClick()
                                         End Sub)
            main.btnWorkOffline.PerformClick()
            Assert.True(BrimeVel.My.Settings.WorkOffline)
            Dim local As String = Path.Combine(FileIO.SpecialDirectories.CurrentUserApplicationData, "local")
            Assert.Equal(Path.Combine(local, "branobex.mdb"), TL2Database.DatabaseFileName)
            Assert.True(Directory.Exists(Path.Combine(local, "Cases", "MA", "General Litigation", "1")))
            Assert.False(Directory.Exists(Path.Combine(local, "Cases", "MA", "Personal Injury", "2")))
            ' A document changed offline goes back to the network folder when going online
            File.WriteAllText(Path.Combine(local, "Cases", "MA", "General Litigation", "1", "memo.txt"), "offline memo")
            main.btnWorkOffline.PerformClick()
            Assert.False(BrimeVel.My.Settings.WorkOffline)
            Assert.Equal(Path.Combine(net, "branobex.mdb"), TL2Database.DatabaseFileName)
            Assert.Equal("offline memo", File.ReadAllText(Path.Combine(net, "Cases", "MA", "General Litigation", "1", "memo.txt")))
            Assert.Equal({"Working Offline", "Working Online"}, m_messages.ToArray)

            ' Stand-alone goes back to the data folder in My Documents
            Dim standAlone As String = Path.Combine(FileIO.SpecialDirectories.MyDocuments, "BranoBex")
            Directory.CreateDirectory(Path.Combine(standAlone, "Cases"))
            File.Copy(Path.Combine(net, "branobex.mdb"), Path.Combine(standAlone, "branobex.mdb"), True)
            WhenShown(Of frmNetwork)(Sub(w) w.linkStandAlone.PerformClick())
            main.btnConfigureForNetwork.PerformClick()
            Assert.False(BrimeVel.My.Settings.tlNetwork)
            Assert.Equal(Path.Combine(standAlone, "branobex.mdb"), TL2Database.DatabaseFileName)
        End Using
    End Sub

    <Fact>
    Public Sub Probe()
        Dim info As New List(Of String)
        Dim tmr As New Timer With {.Interval = 300}
        m_timers.Add(tmr)
        AddHandler tmr.Tick, Sub()
                                 For Each f As Form In Application.OpenForms
                                     If f.Visible Then
                                         info.Add(f.GetType.FullName & " [" & f.Text & "] " & String.Join("|", All(f).Select(Function(c) c.GetType.Name & ":" & c.Name & ":" & c.Text)))
                                         f.Close()
                                     End If
                                 Next
                             End Sub
        tmr.Start()
        Using d As New OpenFileDialog
            d.ShowDialog()
        End Using
        Using d As New FolderBrowserDialog
            d.ShowDialog()
        End Using
        Assert.Equal("", String.Join(vbLf & vbLf, info))
    End Sub

    Private Shared Function All(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(All(x)))
    End Function

End Class
