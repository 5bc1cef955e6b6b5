Option Strict On
Option Explicit On


Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "12.0.0.0"), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub
#End If
#End Region

        Public Shared ReadOnly Property [Default]() As MySettings
            Get

#If _MyType = "WindowsForms" Then
                If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("7")>  _
        Public ReadOnly Property AccountCheckInterval() As Integer
            Get
                Return CType(Me("AccountCheckInterval"),Integer)
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Activated() As Boolean
            Get
                Return CType(Me("Activated"),Boolean)
            End Get
            Set
                Me("Activated") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property ActivationRetryCount() As Integer
            Get
                Return CType(Me("ActivationRetryCount"),Integer)
            End Get
            Set
                Me("ActivationRetryCount") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public ReadOnly Property AutoProgramUpdate() As Boolean
            Get
                Return CType(Me("AutoProgramUpdate"),Boolean)
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property autoUpdates() As Boolean
            Get
                Return CType(Me("autoUpdates"),Boolean)
            End Get
            Set
                Me("autoUpdates") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("7")>  _
        Public Property BackupReminderInterval() As Integer
            Get
                Return CType(Me("BackupReminderInterval"),Integer)
            End Get
            Set
                Me("BackupReminderInterval") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8765/billing/status.php")>  _
        Public ReadOnly Property BillingStatusURL() As String
            Get
                Return CType(Me("BillingStatusURL"),String)
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property CallUpgrade() As Boolean
            Get
                Return CType(Me("CallUpgrade"),Boolean)
            End Get
            Set
                Me("CallUpgrade") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property CaseAOPColWidth() As Integer
            Get
                Return CType(Me("CaseAOPColWidth"),Integer)
            End Get
            Set
                Me("CaseAOPColWidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property CaseAttorneyColWidth() As Integer
            Get
                Return CType(Me("CaseAttorneyColWidth"),Integer)
            End Get
            Set
                Me("CaseAttorneyColWidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property CaseDateColWidth() As Integer
            Get
                Return CType(Me("CaseDateColWidth"),Integer)
            End Get
            Set
                Me("CaseDateColWidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property CaseNameColWidth() As Integer
            Get
                Return CType(Me("CaseNameColWidth"),Integer)
            End Get
            Set
                Me("CaseNameColWidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property CaseSortColumn() As Integer
            Get
                Return CType(Me("CaseSortColumn"),Integer)
            End Get
            Set
                Me("CaseSortColumn") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ascending")>  _
        Public Property CaseSortOrder() As Global.System.Windows.Forms.SortOrder
            Get
                Return CType(Me("CaseSortOrder"),Global.System.Windows.Forms.SortOrder)
            End Get
            Set
                Me("CaseSortOrder") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CasesPath() As String
            Get
                Return CType(Me("CasesPath"),String)
            End Get
            Set
                Me("CasesPath") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property CaseStateColWidth() As Integer
            Get
                Return CType(Me("CaseStateColWidth"),Integer)
            End Get
            Set
                Me("CaseStateColWidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property CleanupHasFinished() As Boolean
            Get
                Return CType(Me("CleanupHasFinished"),Boolean)
            End Get
            Set
                Me("CleanupHasFinished") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("overwriteOlder")>  _
        Public Property ConflictOption() As String
            Get
                Return CType(Me("ConflictOption"),String)
            End Get
            Set
                Me("ConflictOption") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property databaseFileName() As String
            Get
                Return CType(Me("databaseFileName"),String)
            End Get
            Set
                Me("databaseFileName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DatabaseMRUList() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("DatabaseMRUList"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("DatabaseMRUList") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10000")>  _
        Public ReadOnly Property DefaultTimeout() As Integer
            Get
                Return CType(Me("DefaultTimeout"),Integer)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("UA-0000000-2")>  _
        Public ReadOnly Property DocTrackingID() As String
            Get
                Return CType(Me("DocTrackingID"),String)
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property DocumentCount() As Integer
            Get
                Return CType(Me("DocumentCount"),Integer)
            End Get
            Set
                Me("DocumentCount") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property DocumentsPath() As String
            Get
                Return CType(Me("DocumentsPath"),String)
            End Get
            Set
                Me("DocumentsPath") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property EnableUXReporting() As Boolean
            Get
                Return CType(Me("EnableUXReporting"),Boolean)
            End Get
            Set
                Me("EnableUXReporting") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8765/error-reporting/submit.php")>  _
        Public ReadOnly Property ErrorReportURL() As String
            Get
                Return CType(Me("ErrorReportURL"),String)
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IgnoreAOPs() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("IgnoreAOPs"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("IgnoreAOPs") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public ReadOnly Property IsBeta() As Boolean
            Get
                Return CType(Me("IsBeta"),Boolean)
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property isSubscriber() As Boolean
            Get
                Return CType(Me("isSubscriber"),Boolean)
            End Get
            Set
                Me("isSubscriber") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("01/01/0001 00:00:00")>  _
        Public Property lastAccountCheckDate() As Date
            Get
                Return CType(Me("lastAccountCheckDate"),Date)
            End Get
            Set
                Me("lastAccountCheckDate") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property lastAOPSel() As String
            Get
                Return CType(Me("lastAOPSel"),String)
            End Get
            Set
                Me("lastAOPSel") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("01/01/0001 00:00:00")>  _
        Public Property lastBackupDate() As Date
            Get
                Return CType(Me("lastBackupDate"),Date)
            End Get
            Set
                Me("lastBackupDate") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property lastBUFolder() As String
            Get
                Return CType(Me("lastBUFolder"),String)
            End Get
            Set
                Me("lastBUFolder") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("01/01/0001 00:00:00")>  _
        Public Property LastDocReinstallDate() As Date
            Get
                Return CType(Me("LastDocReinstallDate"),Date)
            End Get
            Set
                Me("LastDocReinstallDate") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("01/01/0001 00:00:00")>  _
        Public Property LastFavoritesHintDate() As Date
            Get
                Return CType(Me("LastFavoritesHintDate"),Date)
            End Get
            Set
                Me("LastFavoritesHintDate") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("01/01/0001 00:00:00")>  _
        Public Property lastReminderDate() As Date
            Get
                Return CType(Me("lastReminderDate"),Date)
            End Get
            Set
                Me("lastReminderDate") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property lastStateSel() As String
            Get
                Return CType(Me("lastStateSel"),String)
            End Get
            Set
                Me("lastStateSel") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("01/01/0001 00:00:00")>  _
        Public Property LastUXReportDate() As Date
            Get
                Return CType(Me("LastUXReportDate"),Date)
            End Get
            Set
                Me("LastUXReportDate") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property LicenseNumber() As Integer
            Get
                Return CType(Me("LicenseNumber"),Integer)
            End Get
            Set
                Me("LicenseNumber") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8765/license-management/")>  _
        Public ReadOnly Property LicenseServerURL() As String
            Get
                Return CType(Me("LicenseServerURL"),String)
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property MainWindowLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("MainWindowLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("MainWindowLocation") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1024, 720")>  _
        Public Property MainWindowSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("MainWindowSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("MainWindowSize") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Maximized")>  _
        Public Property MainWindowState() As Global.System.Windows.Forms.FormWindowState
            Get
                Return CType(Me("MainWindowState"),Global.System.Windows.Forms.FormWindowState)
            End Get
            Set
                Me("MainWindowState") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MasterCaseFolder() As String
            Get
                Return CType(Me("MasterCaseFolder"),String)
            End Get
            Set
                Me("MasterCaseFolder") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MasterDatabase() As String
            Get
                Return CType(Me("MasterDatabase"),String)
            End Get
            Set
                Me("MasterDatabase") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3")>  _
        Public ReadOnly Property MaxActivationRetries() As Integer
            Get
                Return CType(Me("MaxActivationRetries"),Integer)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("30")>  _
        Public ReadOnly Property MaxDaysWithoutActivation() As Integer
            Get
                Return CType(Me("MaxDaysWithoutActivation"),Integer)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public ReadOnly Property MaxMRUListCount() As Integer
            Get
                Return CType(Me("MaxMRUListCount"),Integer)
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Seven")>  _
        Public Property MySkinName() As String
            Get
                Return CType(Me("MySkinName"),String)
            End Get
            Set
                Me("MySkinName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MyUXGUID() As String
            Get
                Return CType(Me("MyUXGUID"),String)
            End Get
            Set
                Me("MyUXGUID") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property NetworkPath() As String
            Get
                Return CType(Me("NetworkPath"),String)
            End Get
            Set
                Me("NetworkPath") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public ReadOnly Property NeverShowWelcomeWizard() As Boolean
            Get
                Return CType(Me("NeverShowWelcomeWizard"),Boolean)
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ProgramPath() As String
            Get
                Return CType(Me("ProgramPath"),String)
            End Get
            Set
                Me("ProgramPath") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8765/updates/program/branobex_update.exe")>  _
        Public ReadOnly Property ProgramUpdateURL() As String
            Get
                Return CType(Me("ProgramUpdateURL"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Release")>  _
        Public ReadOnly Property ReleaseLevel() As String
            Get
                Return CType(Me("ReleaseLevel"),String)
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("7")>  _
        Public Property reminderInterval() As Integer
            Get
                Return CType(Me("reminderInterval"),Integer)
            End Get
            Set
                Me("reminderInterval") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ShowInactiveCases() As Boolean
            Get
                Return CType(Me("ShowInactiveCases"),Boolean)
            End Get
            Set
                Me("ShowInactiveCases") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property showMessages() As Boolean
            Get
                Return CType(Me("showMessages"),Boolean)
            End Get
            Set
                Me("showMessages") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8765/subscription/status.php")>  _
        Public ReadOnly Property StatusURL() As String
            Get
                Return CType(Me("StatusURL"),String)
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("800, 600")>  _
        Public Property SwapPartiesWindowSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("SwapPartiesWindowSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("SwapPartiesWindowSize") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Normal")>  _
        Public Property SwapPartiesWindowState() As Global.System.Windows.Forms.FormWindowState
            Get
                Return CType(Me("SwapPartiesWindowState"),Global.System.Windows.Forms.FormWindowState)
            End Get
            Set
                Me("SwapPartiesWindowState") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property tlNetwork() As Boolean
            Get
                Return CType(Me("tlNetwork"),Boolean)
            End Get
            Set
                Me("tlNetwork") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("30")>  _
        Public ReadOnly Property TrialPeriod() As Integer
            Get
                Return CType(Me("TrialPeriod"),Integer)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8765/updates/documents.txt")>  _
        Public ReadOnly Property UpdateCheckURL() As String
            Get
                Return CType(Me("UpdateCheckURL"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("updatehistory.txt")>  _
        Public ReadOnly Property UpdateHistoryFileName() As String
            Get
                Return CType(Me("UpdateHistoryFileName"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8765/updates/program/version.txt")>  _
        Public ReadOnly Property UpdateProgramCheckURL() As String
            Get
                Return CType(Me("UpdateProgramCheckURL"),String)
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property updateReminder() As Boolean
            Get
                Return CType(Me("updateReminder"),Boolean)
            End Get
            Set
                Me("updateReminder") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property UpdateWaiting() As Boolean
            Get
                Return CType(Me("UpdateWaiting"),Boolean)
            End Get
            Set
                Me("UpdateWaiting") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8765/updates/documents/")>  _
        Public ReadOnly Property UpdateWebRoot() As String
            Get
                Return CType(Me("UpdateWebRoot"),String)
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property UseExistingObject() As Boolean
            Get
                Return CType(Me("UseExistingObject"),Boolean)
            End Get
            Set
                Me("UseExistingObject") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property UserTemplatesRelocated() As Boolean
            Get
                Return CType(Me("UserTemplatesRelocated"),Boolean)
            End Get
            Set
                Me("UserTemplatesRelocated") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("800, 600")>  _
        Public Property UserTemplateWindowSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("UserTemplateWindowSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("UserTemplateWindowSize") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Normal")>  _
        Public Property UserTemplateWindowState() As Global.System.Windows.Forms.FormWindowState
            Get
                Return CType(Me("UserTemplateWindowState"),Global.System.Windows.Forms.FormWindowState)
            End Get
            Set
                Me("UserTemplateWindowState") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property UXPromptShown() As Boolean
            Get
                Return CType(Me("UXPromptShown"),Boolean)
            End Get
            Set
                Me("UXPromptShown") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8765/uxreporting/submit.php")>  _
        Public ReadOnly Property UXReportURL() As String
            Get
                Return CType(Me("UXReportURL"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("UA-0000000-1")>  _
        Public ReadOnly Property UXTrackingID() As String
            Get
                Return CType(Me("UXTrackingID"),String)
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property WorkOffline() As Boolean
            Get
                Return CType(Me("WorkOffline"),Boolean)
            End Get
            Set
                Me("WorkOffline") = value
            End Set
        End Property
    End Class
End Namespace
