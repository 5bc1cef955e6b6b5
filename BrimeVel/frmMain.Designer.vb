Partial Class frmMain
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim SplashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(frmSplashScreen), False, False)
        Dim SuperToolTip13 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem13 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem13 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip14 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem14 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem14 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip15 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem15 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem15 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip16 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem16 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem16 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip17 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem17 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem17 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip18 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem18 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem18 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem8 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem8 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip9 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem9 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem9 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip10 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem10 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem10 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip11 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem11 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem11 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip19 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem19 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem19 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip20 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem20 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem20 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip12 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem12 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem12 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip21 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem21 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem21 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip22 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem22 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem22 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip23 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem23 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem23 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip24 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem24 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem24 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip25 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem25 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem25 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim GalleryItemGroup1 As DevExpress.XtraBars.Ribbon.GalleryItemGroup = New DevExpress.XtraBars.Ribbon.GalleryItemGroup()
        Dim SuperToolTip26 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem26 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem26 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip27 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem27 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem27 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.myHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.MainDefaultLookAndFeel = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.SubscriptionCheckWorker = New System.ComponentModel.BackgroundWorker()
        Me.UXReportWorker = New System.ComponentModel.BackgroundWorker()
        Me.myAlertControl = New DevExpress.XtraBars.Alerter.AlertControl(Me.components)
        Me.MainTabMdiManager = New DevExpress.XtraTabbedMdi.XtraTabbedMdiManager(Me.components)
        Me.AccountCheckWorker = New System.ComponentModel.BackgroundWorker()
        Me.TLRibbonControl = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.TLApplicationMenu = New DevExpress.XtraBars.Ribbon.ApplicationMenu(Me.components)
        Me.btnOpenDatabase = New DevExpress.XtraBars.BarButtonItem()
        Me.btnConfigureForNetwork = New DevExpress.XtraBars.BarButtonItem()
        Me.BarOpenRecentItem = New DevExpress.XtraBars.BarSubItem()
        Me.btnWorkOffline = New DevExpress.XtraBars.BarButtonItem()
        Me.btnBackupBranoBex = New DevExpress.XtraBars.BarButtonItem()
        Me.btnRestoreBranoBex = New DevExpress.XtraBars.BarButtonItem()
        Me.btnOptionsSettings = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAbout = New DevExpress.XtraBars.BarButtonItem()
        Me.btnExit = New DevExpress.XtraBars.BarButtonItem()
        Me.btnUserTemplates = New DevExpress.XtraBars.BarButtonItem()
        Me.TLUpdateProgressBar = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemUpdateProgressBar = New DevExpress.XtraEditors.Repository.RepositoryItemMarqueeProgressBar()
        Me.TLStatusBarText = New DevExpress.XtraBars.BarStaticItem()
        Me.btnCases = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSearchDocs = New DevExpress.XtraBars.BarButtonItem()
        Me.btnMyFirm = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCheckForUpdates = New DevExpress.XtraBars.BarButtonItem()
        Me.btnUpdateOptions = New DevExpress.XtraBars.BarButtonItem()
        Me.btnReinstallAllDocs = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDeleteDuplicateDocs = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCleanupOldDocs = New DevExpress.XtraBars.BarButtonItem()
        Me.btnRepairDatabase = New DevExpress.XtraBars.BarButtonItem()
        Me.btnWelcomeWizard = New DevExpress.XtraBars.BarButtonItem()
        Me.btnConsultationList = New DevExpress.XtraBars.BarButtonItem()
        Me.PopupMenuHowDoI = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.btnRemoteSupport = New DevExpress.XtraBars.BarButtonItem()
        Me.btnEmailSupport = New DevExpress.XtraBars.BarButtonItem()
        Me.btnWhatsNew = New DevExpress.XtraBars.BarButtonItem()
        Me.btnLicenseAgreement = New DevExpress.XtraBars.BarButtonItem()
        Me.btnActivate = New DevExpress.XtraBars.BarButtonItem()
        Me.btnStatus = New DevExpress.XtraBars.BarButtonItem()
        Me.SkinsGalleryItem = New DevExpress.XtraBars.RibbonGalleryBarItem()
        Me.btnManageParties = New DevExpress.XtraBars.BarButtonItem()
        Me.btnMyAccount = New DevExpress.XtraBars.BarButtonItem()
        Me.RibbonPageHome = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroupNavigation = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageDatabase = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroupNetwork = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroupBackup = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroupDatabase = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageTools = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroupUpdates = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroupTemplates = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroupGeneral = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroupAppearance = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageHelp = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroupRegistration = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroupTechSupport = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroupInformation = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RepositoryItemDownloadProgressBar = New DevExpress.XtraEditors.Repository.RepositoryItemProgressBar()
        Me.RibbonStatusBar1 = New DevExpress.XtraBars.Ribbon.RibbonStatusBar()
        Me.MyTaskbarAssistant = New DevExpress.Utils.Taskbar.TaskbarAssistant()
        Me.tmrLicenseCheck = New System.Windows.Forms.Timer(Me.components)
        CType(Me.MainTabMdiManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TLRibbonControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TLApplicationMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemUpdateProgressBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenuHowDoI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDownloadProgressBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainDefaultLookAndFeel
        '
        Me.MainDefaultLookAndFeel.LookAndFeel.SkinName = "Office 2016 Colorful"
        '
        'SubscriptionCheckWorker
        '
        Me.SubscriptionCheckWorker.WorkerSupportsCancellation = True
        '
        'myAlertControl
        '
        Me.myAlertControl.AppearanceCaption.Image = My.Resources.Resources.agt_update_misc_16
        Me.myAlertControl.AppearanceCaption.Options.UseImage = True
        Me.myAlertControl.AutoFormDelay = 10000
        '
        'MainTabMdiManager
        '
        Me.MainTabMdiManager.AppearancePage.Header.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainTabMdiManager.AppearancePage.Header.Options.UseFont = True
        Me.MainTabMdiManager.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainTabMdiManager.AppearancePage.HeaderActive.Options.UseFont = True
        Me.MainTabMdiManager.ClosePageButtonShowMode = DevExpress.XtraTab.ClosePageButtonShowMode.InActiveTabPageHeader
        Me.MainTabMdiManager.MdiParent = Me
        '
        'AccountCheckWorker
        '
        Me.AccountCheckWorker.WorkerSupportsCancellation = True
        '
        'TLRibbonControl
        '
        Me.TLRibbonControl.ApplicationButtonDropDownControl = Me.TLApplicationMenu
        Me.TLRibbonControl.ApplicationButtonText = "File"
        Me.TLRibbonControl.ExpandCollapseItem.Id = 0
        Me.TLRibbonControl.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.TLRibbonControl.ExpandCollapseItem, Me.btnConfigureForNetwork, Me.btnWorkOffline, Me.btnUserTemplates, Me.btnBackupBranoBex, Me.btnRestoreBranoBex, Me.btnExit, Me.TLUpdateProgressBar, Me.TLStatusBarText, Me.btnOpenDatabase, Me.btnAbout, Me.btnCases, Me.btnSearchDocs, Me.btnMyFirm, Me.btnCheckForUpdates, Me.btnUpdateOptions, Me.btnReinstallAllDocs, Me.btnDeleteDuplicateDocs, Me.btnCleanupOldDocs, Me.btnRepairDatabase, Me.btnWelcomeWizard, Me.btnConsultationList, Me.btnRemoteSupport, Me.btnEmailSupport, Me.btnWhatsNew, Me.btnLicenseAgreement, Me.btnActivate, Me.btnStatus, Me.SkinsGalleryItem, Me.btnOptionsSettings, Me.BarOpenRecentItem, Me.btnManageParties, Me.btnMyAccount, Me.TLRibbonControl.SearchEditItem})
        Me.TLRibbonControl.Location = New System.Drawing.Point(0, 0)
        Me.TLRibbonControl.MaxItemId = 10
        Me.TLRibbonControl.MdiMergeStyle = DevExpress.XtraBars.Ribbon.RibbonMdiMergeStyle.Always
        Me.TLRibbonControl.Name = "TLRibbonControl"
        Me.TLRibbonControl.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPageHome, Me.RibbonPageDatabase, Me.RibbonPageTools, Me.RibbonPageHelp})
        Me.TLRibbonControl.QuickToolbarItemLinks.Add(Me.btnSearchDocs)
        Me.TLRibbonControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemUpdateProgressBar, Me.RepositoryItemDownloadProgressBar})
        Me.TLRibbonControl.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.Office2010
        Me.TLRibbonControl.Size = New System.Drawing.Size(862, 146)
        Me.TLRibbonControl.StatusBar = Me.RibbonStatusBar1
        '
        'TLApplicationMenu
        '
        Me.TLApplicationMenu.ItemLinks.Add(Me.btnOpenDatabase)
        Me.TLApplicationMenu.ItemLinks.Add(Me.btnConfigureForNetwork)
        Me.TLApplicationMenu.ItemLinks.Add(Me.BarOpenRecentItem)
        Me.TLApplicationMenu.ItemLinks.Add(Me.btnWorkOffline)
        Me.TLApplicationMenu.ItemLinks.Add(Me.btnBackupBranoBex, True)
        Me.TLApplicationMenu.ItemLinks.Add(Me.btnRestoreBranoBex)
        Me.TLApplicationMenu.ItemLinks.Add(Me.btnOptionsSettings, True)
        Me.TLApplicationMenu.ItemLinks.Add(Me.btnAbout, True)
        Me.TLApplicationMenu.ItemLinks.Add(Me.btnExit, True)
        Me.TLApplicationMenu.MenuDrawMode = DevExpress.XtraBars.MenuDrawMode.LargeImagesText
        Me.TLApplicationMenu.Name = "TLApplicationMenu"
        Me.TLApplicationMenu.Ribbon = Me.TLRibbonControl
        '
        'btnOpenDatabase
        '
        Me.btnOpenDatabase.Caption = "Open Database"
        Me.btnOpenDatabase.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnOpenDatabase.Id = 11
        Me.btnOpenDatabase.ImageOptions.Image = My.Resources.Resources.db_update_16
        Me.btnOpenDatabase.ImageOptions.LargeImage = My.Resources.Resources.db_update_32
        Me.btnOpenDatabase.Name = "btnOpenDatabase"
        ToolTipTitleItem13.Text = "Open Database"
        ToolTipItem13.Appearance.Image = My.Resources.Resources.db_comit_32
        ToolTipItem13.Appearance.Options.UseImage = True
        ToolTipItem13.ImageOptions.Image = My.Resources.Resources.db_comit_32
        ToolTipItem13.LeftIndent = 6
        ToolTipItem13.Text = "Opens an existing BranoBex database. "
        SuperToolTip13.Items.Add(ToolTipTitleItem13)
        SuperToolTip13.Items.Add(ToolTipItem13)
        Me.btnOpenDatabase.SuperTip = SuperToolTip13
        '
        'btnConfigureForNetwork
        '
        Me.btnConfigureForNetwork.Caption = "Configure for Network"
        Me.btnConfigureForNetwork.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnConfigureForNetwork.Id = 2
        Me.btnConfigureForNetwork.ImageOptions.Image = My.Resources.Resources.fileshare_16
        Me.btnConfigureForNetwork.ImageOptions.LargeImage = My.Resources.Resources.fileshare_32
        Me.btnConfigureForNetwork.Name = "btnConfigureForNetwork"
        ToolTipTitleItem14.Text = "Configure for Network"
        ToolTipItem14.Appearance.Image = My.Resources.Resources.fileshare_32
        ToolTipItem14.Appearance.Options.UseImage = True
        ToolTipItem14.ImageOptions.Image = My.Resources.Resources.fileshare_32
        ToolTipItem14.LeftIndent = 6
        ToolTipItem14.Text = "Sets up BranoBex to share information (cases and documents) with other users on a" &
    " network or other shared media (e.g. USB drive, cloud storage, etc.)"
        SuperToolTip14.Items.Add(ToolTipTitleItem14)
        SuperToolTip14.Items.Add(ToolTipItem14)
        Me.btnConfigureForNetwork.SuperTip = SuperToolTip14
        '
        'BarOpenRecentItem
        '
        Me.BarOpenRecentItem.Caption = "Open Recent"
        Me.BarOpenRecentItem.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.BarOpenRecentItem.Id = 7
        Me.BarOpenRecentItem.ImageOptions.Image = My.Resources.Resources.attach_16
        Me.BarOpenRecentItem.ImageOptions.LargeImage = My.Resources.Resources.attach_32
        Me.BarOpenRecentItem.Name = "BarOpenRecentItem"
        '
        'btnWorkOffline
        '
        Me.btnWorkOffline.Caption = "Work Offline"
        Me.btnWorkOffline.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnWorkOffline.Id = 3
        Me.btnWorkOffline.ImageOptions.Image = My.Resources.Resources.power_16
        Me.btnWorkOffline.ImageOptions.LargeImage = My.Resources.Resources.power_32
        Me.btnWorkOffline.Name = "btnWorkOffline"
        ToolTipTitleItem1.Text = "Work Offline"
        ToolTipItem1.Appearance.Image = My.Resources.Resources.power_32
        ToolTipItem1.Appearance.Options.UseImage = True
        ToolTipItem1.ImageOptions.Image = My.Resources.Resources.power_32
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "Allows you to use BranoBex while not connected to a network database." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Note that you must firs" &
    "t be connected to a network database (using ""Configure for Network"") before you ca" &
    "n work offline."
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.btnWorkOffline.SuperTip = SuperToolTip1
        '
        'btnBackupBranoBex
        '
        Me.btnBackupBranoBex.Caption = "Backup BranoBex"
        Me.btnBackupBranoBex.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnBackupBranoBex.Id = 5
        Me.btnBackupBranoBex.ImageOptions.Image = My.Resources.Resources.revert_16
        Me.btnBackupBranoBex.ImageOptions.LargeImage = My.Resources.Resources.revert_32
        Me.btnBackupBranoBex.Name = "btnBackupBranoBex"
        ToolTipTitleItem15.Text = "Backup BranoBex"
        ToolTipItem15.Appearance.Image = My.Resources.Resources.revert_32
        ToolTipItem15.Appearance.Options.UseImage = True
        ToolTipItem15.ImageOptions.Image = My.Resources.Resources.revert_32
        ToolTipItem15.LeftIndent = 6
        ToolTipItem15.Text = "Creates a backup of your BranoBex database and all your case files/documents (exc" &
    "epting files/documents saved in alternate folders)."
        SuperToolTip15.Items.Add(ToolTipTitleItem15)
        SuperToolTip15.Items.Add(ToolTipItem15)
        Me.btnBackupBranoBex.SuperTip = SuperToolTip15
        '
        'btnRestoreBranoBex
        '
        Me.btnRestoreBranoBex.Caption = "Restore BranoBex"
        Me.btnRestoreBranoBex.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnRestoreBranoBex.Id = 6
        Me.btnRestoreBranoBex.ImageOptions.Image = My.Resources.Resources.archive_extract_16
        Me.btnRestoreBranoBex.ImageOptions.LargeImage = My.Resources.Resources.archive_extract_32
        Me.btnRestoreBranoBex.Name = "btnRestoreBranoBex"
        ToolTipTitleItem2.Text = "Restore BranoBex"
        ToolTipItem2.Appearance.Image = My.Resources.Resources.archive_extract_32
        ToolTipItem2.Appearance.Options.UseImage = True
        ToolTipItem2.ImageOptions.Image = My.Resources.Resources.archive_extract_32
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "Restores BranoBex using a backup file you've created previously."
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.btnRestoreBranoBex.SuperTip = SuperToolTip2
        '
        'btnOptionsSettings
        '
        Me.btnOptionsSettings.Caption = "Options && Settings"
        Me.btnOptionsSettings.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnOptionsSettings.Id = 2
        Me.btnOptionsSettings.ImageOptions.Image = My.Resources.Resources.configure_16
        Me.btnOptionsSettings.ImageOptions.LargeImage = My.Resources.Resources.configure_32
        Me.btnOptionsSettings.Name = "btnOptionsSettings"
        ToolTipTitleItem16.Text = "Options && Settings"
        ToolTipItem16.Appearance.Image = My.Resources.Resources.configure_32
        ToolTipItem16.Appearance.Options.UseImage = True
        ToolTipItem16.ImageOptions.Image = My.Resources.Resources.configure_32
        ToolTipItem16.LeftIndent = 6
        ToolTipItem16.Text = "Allows you to configure various options and settings for BranoBex."
        SuperToolTip16.Items.Add(ToolTipTitleItem16)
        SuperToolTip16.Items.Add(ToolTipItem16)
        Me.btnOptionsSettings.SuperTip = SuperToolTip16
        '
        'btnAbout
        '
        Me.btnAbout.Caption = "About BranoBex"
        Me.btnAbout.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnAbout.Id = 12
        Me.btnAbout.ImageOptions.Image = My.Resources.Resources.branobex_16
        Me.btnAbout.ImageOptions.LargeImage = My.Resources.Resources.branobex_32
        Me.btnAbout.Name = "btnAbout"
        ToolTipTitleItem3.Text = "About BranoBex"
        ToolTipItem3.Appearance.Image = My.Resources.Resources.branobex_32
        ToolTipItem3.Appearance.Options.UseImage = True
        ToolTipItem3.ImageOptions.Image = My.Resources.Resources.branobex_32
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "Displays information about BranoBex, such as the version number, license status, " &
    "subscription status, and credits."
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.btnAbout.SuperTip = SuperToolTip3
        '
        'btnExit
        '
        Me.btnExit.Caption = "Exit"
        Me.btnExit.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnExit.Id = 7
        Me.btnExit.ImageOptions.Image = My.Resources.Resources.exit_16
        Me.btnExit.ImageOptions.LargeImage = My.Resources.Resources.exit_32
        Me.btnExit.Name = "btnExit"
        '
        'btnUserTemplates
        '
        Me.btnUserTemplates.Caption = "Manage User Templates"
        Me.btnUserTemplates.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnUserTemplates.Id = 4
        Me.btnUserTemplates.ImageOptions.Image = My.Resources.Resources.mydocuments_16
        Me.btnUserTemplates.ImageOptions.LargeImage = My.Resources.Resources.mydocuments_32
        Me.btnUserTemplates.Name = "btnUserTemplates"
        ToolTipTitleItem4.Text = "Manage User Templates"
        ToolTipItem4.Appearance.Image = My.Resources.Resources.mydocuments_32
        ToolTipItem4.Appearance.Options.UseImage = True
        ToolTipItem4.ImageOptions.Image = My.Resources.Resources.mydocuments_32
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = "Allows you to create, edit, or delete custom document templates."
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipItem4)
        Me.btnUserTemplates.SuperTip = SuperToolTip4
        '
        'TLUpdateProgressBar
        '
        Me.TLUpdateProgressBar.Caption = "Checking for Updates, please wait..."
        Me.TLUpdateProgressBar.CaptionAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TLUpdateProgressBar.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.TLUpdateProgressBar.Edit = Me.RepositoryItemUpdateProgressBar
        Me.TLUpdateProgressBar.EditWidth = 150
        Me.TLUpdateProgressBar.Id = 8
        Me.TLUpdateProgressBar.Name = "TLUpdateProgressBar"
        Me.TLUpdateProgressBar.Visibility = DevExpress.XtraBars.BarItemVisibility.OnlyInRuntime
        '
        'RepositoryItemUpdateProgressBar
        '
        Me.RepositoryItemUpdateProgressBar.Name = "RepositoryItemUpdateProgressBar"
        '
        'TLStatusBarText
        '
        Me.TLStatusBarText.Caption = "BranoBex - Ready"
        Me.TLStatusBarText.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.TLStatusBarText.Id = 9
        Me.TLStatusBarText.Name = "TLStatusBarText"
        '
        'btnCases
        '
        Me.btnCases.Caption = "Cases"
        Me.btnCases.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnCases.Id = 13
        Me.btnCases.ImageOptions.Image = My.Resources.Resources.file_manager_16
        Me.btnCases.ImageOptions.LargeImage = My.Resources.Resources.file_manager_32
        Me.btnCases.Name = "btnCases"
        ToolTipTitleItem17.Text = "Cases"
        ToolTipItem17.Appearance.Image = My.Resources.Resources.file_manager_32
        ToolTipItem17.Appearance.Options.UseImage = True
        ToolTipItem17.ImageOptions.Image = My.Resources.Resources.file_manager_32
        ToolTipItem17.LeftIndent = 6
        ToolTipItem17.Text = "Displays the list of cases."
        SuperToolTip17.Items.Add(ToolTipTitleItem17)
        SuperToolTip17.Items.Add(ToolTipItem17)
        Me.btnCases.SuperTip = SuperToolTip17
        '
        'btnSearchDocs
        '
        Me.btnSearchDocs.Caption = "Search Documents"
        Me.btnSearchDocs.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnSearchDocs.Id = 14
        Me.btnSearchDocs.ImageOptions.Image = My.Resources.Resources.viewmag_16
        Me.btnSearchDocs.ImageOptions.LargeImage = My.Resources.Resources.viewmag_32
        Me.btnSearchDocs.Name = "btnSearchDocs"
        ToolTipTitleItem5.Text = "Search Documents"
        ToolTipItem5.Appearance.Image = My.Resources.Resources.viewmag_32
        ToolTipItem5.Appearance.Options.UseImage = True
        ToolTipItem5.ImageOptions.Image = My.Resources.Resources.viewmag_32
        ToolTipItem5.LeftIndent = 6
        ToolTipItem5.Text = "Searches the entire list of available documents and forms in BranoBex's database." &
    ""
        SuperToolTip5.Items.Add(ToolTipTitleItem5)
        SuperToolTip5.Items.Add(ToolTipItem5)
        Me.btnSearchDocs.SuperTip = SuperToolTip5
        '
        'btnMyFirm
        '
        Me.btnMyFirm.Caption = "My Firm"
        Me.btnMyFirm.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnMyFirm.Id = 15
        Me.btnMyFirm.ImageOptions.Image = My.Resources.Resources.group
        Me.btnMyFirm.ImageOptions.LargeImage = My.Resources.Resources.edit_group_32
        Me.btnMyFirm.Name = "btnMyFirm"
        ToolTipTitleItem6.Text = "My Firm"
        ToolTipItem6.Appearance.Image = My.Resources.Resources.edit_group_32
        ToolTipItem6.Appearance.Options.UseImage = True
        ToolTipItem6.ImageOptions.Image = My.Resources.Resources.edit_group_32
        ToolTipItem6.LeftIndent = 6
        ToolTipItem6.Text = "Displays information about your firm that is used when creating documents such as" &
    " your address and the names and BBO numbers of attorneys."
        SuperToolTip6.Items.Add(ToolTipTitleItem6)
        SuperToolTip6.Items.Add(ToolTipItem6)
        Me.btnMyFirm.SuperTip = SuperToolTip6
        '
        'btnCheckForUpdates
        '
        Me.btnCheckForUpdates.Caption = "Check for Updates"
        Me.btnCheckForUpdates.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnCheckForUpdates.Id = 27
        Me.btnCheckForUpdates.ImageOptions.Image = My.Resources.Resources.download_16
        Me.btnCheckForUpdates.ImageOptions.LargeImage = My.Resources.Resources.download_32
        Me.btnCheckForUpdates.Name = "btnCheckForUpdates"
        ToolTipTitleItem18.Text = "Check for Updates"
        ToolTipItem18.Appearance.Image = My.Resources.Resources.download_32
        ToolTipItem18.Appearance.Options.UseImage = True
        ToolTipItem18.ImageOptions.Image = My.Resources.Resources.download_32
        ToolTipItem18.LeftIndent = 6
        ToolTipItem18.Text = "Checks for any available updates to forms, documents, or the BranoBex program its" &
    "elf."
        SuperToolTip18.Items.Add(ToolTipTitleItem18)
        SuperToolTip18.Items.Add(ToolTipItem18)
        Me.btnCheckForUpdates.SuperTip = SuperToolTip18
        '
        'btnUpdateOptions
        '
        Me.btnUpdateOptions.Caption = "Update Options"
        Me.btnUpdateOptions.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnUpdateOptions.Id = 28
        Me.btnUpdateOptions.ImageOptions.Image = My.Resources.Resources.gear_16
        Me.btnUpdateOptions.ImageOptions.LargeImage = My.Resources.Resources.gear_32
        Me.btnUpdateOptions.Name = "btnUpdateOptions"
        ToolTipTitleItem7.Text = "Update Options"
        ToolTipItem7.Appearance.Image = My.Resources.Resources.gear_32
        ToolTipItem7.Appearance.Options.UseImage = True
        ToolTipItem7.ImageOptions.Image = My.Resources.Resources.gear_32
        ToolTipItem7.LeftIndent = 6
        ToolTipItem7.Text = "Selects whether or not to check for updates automaticlaly when BranoBex is opened" &
    "."
        SuperToolTip7.Items.Add(ToolTipTitleItem7)
        SuperToolTip7.Items.Add(ToolTipItem7)
        Me.btnUpdateOptions.SuperTip = SuperToolTip7
        '
        'btnReinstallAllDocs
        '
        Me.btnReinstallAllDocs.Caption = "Re-Install All Documents"
        Me.btnReinstallAllDocs.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnReinstallAllDocs.Id = 29
        Me.btnReinstallAllDocs.ImageOptions.Image = My.Resources.Resources.db_comit_16
        Me.btnReinstallAllDocs.ImageOptions.LargeImage = My.Resources.Resources.db_comit_32
        Me.btnReinstallAllDocs.Name = "btnReinstallAllDocs"
        ToolTipTitleItem8.Text = "Re-Install All Documents"
        ToolTipItem8.Appearance.Image = My.Resources.Resources.db_comit_32
        ToolTipItem8.Appearance.Options.UseImage = True
        ToolTipItem8.ImageOptions.Image = My.Resources.Resources.db_comit_32
        ToolTipItem8.LeftIndent = 6
        ToolTipItem8.Text = "Forces BranoBex to re-install and refresh its internal list of documents and form" &
    "s. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use this option only when a document or f" &
    "orm appears to be missing, or when directed by BranoBex Tech Support."
        SuperToolTip8.Items.Add(ToolTipTitleItem8)
        SuperToolTip8.Items.Add(ToolTipItem8)
        Me.btnReinstallAllDocs.SuperTip = SuperToolTip8
        '
        'btnDeleteDuplicateDocs
        '
        Me.btnDeleteDuplicateDocs.Caption = "Delete Duplicate Documents"
        Me.btnDeleteDuplicateDocs.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnDeleteDuplicateDocs.Id = 30
        Me.btnDeleteDuplicateDocs.ImageOptions.Image = My.Resources.Resources.db_remove_16
        Me.btnDeleteDuplicateDocs.ImageOptions.LargeImage = My.Resources.Resources.db_remove_32
        Me.btnDeleteDuplicateDocs.Name = "btnDeleteDuplicateDocs"
        ToolTipTitleItem9.Text = "Delete Duplicate Documents"
        ToolTipItem9.Appearance.Image = My.Resources.Resources.db_remove_32
        ToolTipItem9.Appearance.Options.UseImage = True
        ToolTipItem9.ImageOptions.Image = My.Resources.Resources.db_remove_32
        ToolTipItem9.LeftIndent = 6
        ToolTipItem9.Text = "Checks BranoBex's internal list of documents and forms for duplicate entries, and" &
    " removes the duplicates."
        SuperToolTip9.Items.Add(ToolTipTitleItem9)
        SuperToolTip9.Items.Add(ToolTipItem9)
        Me.btnDeleteDuplicateDocs.SuperTip = SuperToolTip9
        '
        'btnCleanupOldDocs
        '
        Me.btnCleanupOldDocs.Caption = "Cleanup Old Documents"
        Me.btnCleanupOldDocs.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnCleanupOldDocs.Id = 31
        Me.btnCleanupOldDocs.ImageOptions.Image = My.Resources.Resources.run_build_clean_16
        Me.btnCleanupOldDocs.ImageOptions.LargeImage = My.Resources.Resources.run_build_clean_32
        Me.btnCleanupOldDocs.Name = "btnCleanupOldDocs"
        ToolTipTitleItem10.Text = "Cleanup Old Documents"
        ToolTipItem10.Appearance.Image = My.Resources.Resources.run_build_clean_32
        ToolTipItem10.Appearance.Options.UseImage = True
        ToolTipItem10.ImageOptions.Image = My.Resources.Resources.run_build_clean_32
        ToolTipItem10.LeftIndent = 6
        ToolTipItem10.Text = "Finds old document/form template files that aren't in use anymore and removes the" &
    "m."
        SuperToolTip10.Items.Add(ToolTipTitleItem10)
        SuperToolTip10.Items.Add(ToolTipItem10)
        Me.btnCleanupOldDocs.SuperTip = SuperToolTip10
        '
        'btnRepairDatabase
        '
        Me.btnRepairDatabase.Caption = "Repair Database"
        Me.btnRepairDatabase.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnRepairDatabase.Id = 32
        Me.btnRepairDatabase.ImageOptions.Image = My.Resources.Resources.db_16
        Me.btnRepairDatabase.ImageOptions.LargeImage = My.Resources.Resources.db_32
        Me.btnRepairDatabase.Name = "btnRepairDatabase"
        ToolTipTitleItem11.Text = "Repair Database"
        ToolTipItem11.Appearance.Image = My.Resources.Resources.db_32
        ToolTipItem11.Appearance.Options.UseImage = True
        ToolTipItem11.ImageOptions.Image = My.Resources.Resources.db_32
        ToolTipItem11.LeftIndent = 6
        ToolTipItem11.Text = "Checks BranoBex's database file for certain kinds of known issues and either repai" &
    "rs them or reports them." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "This should only be used " &
    "when directed by BranoBex Tech Support."
        SuperToolTip11.Items.Add(ToolTipTitleItem11)
        SuperToolTip11.Items.Add(ToolTipItem11)
        Me.btnRepairDatabase.SuperTip = SuperToolTip11
        '
        'btnWelcomeWizard
        '
        Me.btnWelcomeWizard.Caption = "Welcome Wizard"
        Me.btnWelcomeWizard.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnWelcomeWizard.Id = 34
        Me.btnWelcomeWizard.ImageOptions.Image = My.Resources.Resources.startup_wizard_16
        Me.btnWelcomeWizard.ImageOptions.LargeImage = My.Resources.Resources.startup_wizard_32
        Me.btnWelcomeWizard.Name = "btnWelcomeWizard"
        ToolTipTitleItem19.Text = "Welcome Wizard"
        ToolTipItem19.Appearance.Image = My.Resources.Resources.startup_wizard_32
        ToolTipItem19.Appearance.Options.UseImage = True
        ToolTipItem19.ImageOptions.Image = My.Resources.Resources.startup_wizard_32
        ToolTipItem19.LeftIndent = 6
        ToolTipItem19.Text = "Displays the Welcome Wizard, which walks you through entering some initial informa" &
    "tion."
        SuperToolTip19.Items.Add(ToolTipTitleItem19)
        SuperToolTip19.Items.Add(ToolTipItem19)
        Me.btnWelcomeWizard.SuperTip = SuperToolTip19
        '
        'btnConsultationList
        '
        Me.btnConsultationList.Caption = "Consultation List"
        Me.btnConsultationList.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnConsultationList.Id = 35
        Me.btnConsultationList.ImageOptions.Image = My.Resources.Resources.kwrite_16
        Me.btnConsultationList.ImageOptions.LargeImage = My.Resources.Resources.kwrite_32
        Me.btnConsultationList.Name = "btnConsultationList"
        ToolTipTitleItem20.Text = "Consultation List"
        ToolTipItem20.Appearance.Image = My.Resources.Resources.kwrite_32
        ToolTipItem20.Appearance.Options.UseImage = True
        ToolTipItem20.ImageOptions.Image = My.Resources.Resources.kwrite_32
        ToolTipItem20.LeftIndent = 6
        ToolTipItem20.Text = "Allows you to enter the names and Social Security numbers of parties you've offere" &
    "d consultations with so that BranoBex can later check for possible conflicts of" &
    " interest."
        SuperToolTip20.Items.Add(ToolTipTitleItem20)
        SuperToolTip20.Items.Add(ToolTipItem20)
        Me.btnConsultationList.SuperTip = SuperToolTip20
        '
        'PopupMenuHowDoI
        '
        Me.PopupMenuHowDoI.Name = "PopupMenuHowDoI"
        Me.PopupMenuHowDoI.Ribbon = Me.TLRibbonControl
        '
        'btnRemoteSupport
        '
        Me.btnRemoteSupport.Caption = "Remote Support"
        Me.btnRemoteSupport.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnRemoteSupport.Id = 39
        Me.btnRemoteSupport.ImageOptions.Image = My.Resources.Resources.desktopshare_16
        Me.btnRemoteSupport.ImageOptions.LargeImage = My.Resources.Resources.desktopshare_32
        Me.btnRemoteSupport.Name = "btnRemoteSupport"
        ToolTipTitleItem12.Text = "Remote Support"
        ToolTipItem12.Appearance.Image = My.Resources.Resources.desktopshare_32
        ToolTipItem12.Appearance.Options.UseImage = True
        ToolTipItem12.ImageOptions.Image = My.Resources.Resources.desktopshare_32
        ToolTipItem12.LeftIndent = 6
        ToolTipItem12.Text = "Opens a web page that lets you begin a secure remote support (screen sharing) ses" &
    "sion with a BranoBex Tech Support representative. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "This should only be used w" &
    "hen directed by BranoBex Tech Support."
        SuperToolTip12.Items.Add(ToolTipTitleItem12)
        SuperToolTip12.Items.Add(ToolTipItem12)
        Me.btnRemoteSupport.SuperTip = SuperToolTip12
        '
        'btnEmailSupport
        '
        Me.btnEmailSupport.Caption = "Email Tech Support"
        Me.btnEmailSupport.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnEmailSupport.Id = 40
        Me.btnEmailSupport.ImageOptions.Image = My.Resources.Resources.email
        Me.btnEmailSupport.ImageOptions.LargeImage = My.Resources.Resources.outbox_32
        Me.btnEmailSupport.Name = "btnEmailSupport"
        ToolTipTitleItem21.Text = "Email Tech Support"
        ToolTipItem21.Appearance.Image = My.Resources.Resources.outbox_32
        ToolTipItem21.Appearance.Options.UseImage = True
        ToolTipItem21.ImageOptions.Image = My.Resources.Resources.outbox_32
        ToolTipItem21.LeftIndent = 6
        ToolTipItem21.Text = "Opens your default email program so you can send an email to support@docsoftware.example." &
    ""
        SuperToolTip21.Items.Add(ToolTipTitleItem21)
        SuperToolTip21.Items.Add(ToolTipItem21)
        Me.btnEmailSupport.SuperTip = SuperToolTip21
        '
        'btnWhatsNew
        '
        Me.btnWhatsNew.Caption = "What's New?"
        Me.btnWhatsNew.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnWhatsNew.Id = 41
        Me.btnWhatsNew.ImageOptions.Image = My.Resources.Resources.award_star_gold_1_16
        Me.btnWhatsNew.Name = "btnWhatsNew"
        ToolTipTitleItem22.Text = "What's New?"
        ToolTipItem22.Appearance.Image = My.Resources.Resources.award_star_gold_1_16
        ToolTipItem22.Appearance.Options.UseImage = True
        ToolTipItem22.ImageOptions.Image = My.Resources.Resources.award_star_gold_1_16
        ToolTipItem22.LeftIndent = 6
        ToolTipItem22.Text = "Displays the list of new features, changes, and fixes in this (and previous) versi" &
    "ons of BranoBex."
        SuperToolTip22.Items.Add(ToolTipTitleItem22)
        SuperToolTip22.Items.Add(ToolTipItem22)
        Me.btnWhatsNew.SuperTip = SuperToolTip22
        '
        'btnLicenseAgreement
        '
        Me.btnLicenseAgreement.Caption = "License Agreement"
        Me.btnLicenseAgreement.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnLicenseAgreement.Id = 42
        Me.btnLicenseAgreement.ImageOptions.Image = My.Resources.Resources.agt_action_success_16
        Me.btnLicenseAgreement.Name = "btnLicenseAgreement"
        ToolTipTitleItem23.Text = "License Agreement"
        ToolTipItem23.Appearance.Image = My.Resources.Resources.agt_action_success_16
        ToolTipItem23.Appearance.Options.UseImage = True
        ToolTipItem23.ImageOptions.Image = My.Resources.Resources.agt_action_success_16
        ToolTipItem23.LeftIndent = 6
        ToolTipItem23.Text = "Displays the BranoBex Document Software license agreement."
        SuperToolTip23.Items.Add(ToolTipTitleItem23)
        SuperToolTip23.Items.Add(ToolTipItem23)
        Me.btnLicenseAgreement.SuperTip = SuperToolTip23
        '
        'btnActivate
        '
        Me.btnActivate.Caption = "Activate BranoBex"
        Me.btnActivate.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnActivate.Id = 43
        Me.btnActivate.ImageOptions.Image = My.Resources.Resources.key_16
        Me.btnActivate.ImageOptions.LargeImage = My.Resources.Resources.password_32
        Me.btnActivate.Name = "btnActivate"
        ToolTipTitleItem24.Text = "Activate BranoBex"
        ToolTipItem24.Appearance.Image = My.Resources.Resources.key_16
        ToolTipItem24.Appearance.Options.UseImage = True
        ToolTipItem24.ImageOptions.Image = My.Resources.Resources.key_16
        ToolTipItem24.LeftIndent = 6
        ToolTipItem24.Text = "Activates the license for your BranoBex Software."
        SuperToolTip24.Items.Add(ToolTipTitleItem24)
        SuperToolTip24.Items.Add(ToolTipItem24)
        Me.btnActivate.SuperTip = SuperToolTip24
        '
        'btnStatus
        '
        Me.btnStatus.Caption = "BranoBex Status"
        Me.btnStatus.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnStatus.Id = 45
        Me.btnStatus.ImageOptions.Image = My.Resources.Resources.ksysguard_16
        Me.btnStatus.ImageOptions.LargeImage = My.Resources.Resources.ksysguard_32
        Me.btnStatus.Name = "btnStatus"
        ToolTipTitleItem25.Text = "BranoBex Status"
        ToolTipItem25.Appearance.Image = My.Resources.Resources.ksysguard_32
        ToolTipItem25.Appearance.Options.UseImage = True
        ToolTipItem25.ImageOptions.Image = My.Resources.Resources.ksysguard_32
        ToolTipItem25.LeftIndent = 6
        ToolTipItem25.Text = "Displays technical information about BranoBex's current status."
        SuperToolTip25.Items.Add(ToolTipTitleItem25)
        SuperToolTip25.Items.Add(ToolTipItem25)
        Me.btnStatus.SuperTip = SuperToolTip25
        '
        'SkinsGalleryItem
        '
        Me.SkinsGalleryItem.Caption = "Themes"
        GalleryItemGroup1.Caption = "Themes"
        Me.SkinsGalleryItem.Gallery.Groups.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItemGroup() {GalleryItemGroup1})
        Me.SkinsGalleryItem.Id = 1
        Me.SkinsGalleryItem.Name = "SkinsGalleryItem"
        ToolTipTitleItem26.Text = "Themes"
        ToolTipItem26.LeftIndent = 6
        ToolTipItem26.Text = "Allows you to change the appearance of BranoBex."
        SuperToolTip26.Items.Add(ToolTipTitleItem26)
        SuperToolTip26.Items.Add(ToolTipItem26)
        Me.SkinsGalleryItem.SuperTip = SuperToolTip26
        '
        'btnManageParties
        '
        Me.btnManageParties.Caption = "Manage Parties"
        Me.btnManageParties.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnManageParties.Id = 8
        Me.btnManageParties.ImageOptions.Image = My.Resources.Resources.system_users_16
        Me.btnManageParties.ImageOptions.LargeImage = My.Resources.Resources.system_users_32
        Me.btnManageParties.Name = "btnManageParties"
        ToolTipTitleItem27.Text = "Manage Parties"
        ToolTipItem27.Appearance.Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
        ToolTipItem27.Appearance.Options.UseImage = True
        ToolTipItem27.ImageOptions.Image = CType(resources.GetObject("resource.Image1"), System.Drawing.Image)
        ToolTipItem27.LeftIndent = 6
        ToolTipItem27.Text = "Edit and delete other parties that you've entered in your cases (without needing t" &
    "o edit the cases directly)."
        SuperToolTip27.Items.Add(ToolTipTitleItem27)
        SuperToolTip27.Items.Add(ToolTipItem27)
        Me.btnManageParties.SuperTip = SuperToolTip27
        '
        'btnMyAccount
        '
        Me.btnMyAccount.Caption = "Manage My Account"
        Me.btnMyAccount.Id = 9
        Me.btnMyAccount.ImageOptions.Image = My.Resources.Resources.creditcards_16
        Me.btnMyAccount.Name = "btnMyAccount"
        '
        'RibbonPageHome
        '
        Me.RibbonPageHome.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroupNavigation})
        Me.RibbonPageHome.Name = "RibbonPageHome"
        Me.RibbonPageHome.Text = "Home"
        '
        'RibbonPageGroupNavigation
        '
        Me.RibbonPageGroupNavigation.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        Me.RibbonPageGroupNavigation.ItemLinks.Add(Me.btnSearchDocs)
        Me.RibbonPageGroupNavigation.ItemLinks.Add(Me.btnCases, True)
        Me.RibbonPageGroupNavigation.ItemLinks.Add(Me.btnMyFirm)
        Me.RibbonPageGroupNavigation.ItemLinks.Add(Me.btnManageParties, True)
        Me.RibbonPageGroupNavigation.Name = "RibbonPageGroupNavigation"
        Me.RibbonPageGroupNavigation.Text = "Navigation"
        '
        'RibbonPageDatabase
        '
        Me.RibbonPageDatabase.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroupNetwork, Me.RibbonPageGroupBackup, Me.RibbonPageGroupDatabase})
        Me.RibbonPageDatabase.Name = "RibbonPageDatabase"
        Me.RibbonPageDatabase.Text = "Database"
        '
        'RibbonPageGroupNetwork
        '
        Me.RibbonPageGroupNetwork.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        Me.RibbonPageGroupNetwork.ItemLinks.Add(Me.btnConfigureForNetwork)
        Me.RibbonPageGroupNetwork.Name = "RibbonPageGroupNetwork"
        Me.RibbonPageGroupNetwork.Text = "Network"
        '
        'RibbonPageGroupBackup
        '
        Me.RibbonPageGroupBackup.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        Me.RibbonPageGroupBackup.ItemLinks.Add(Me.btnBackupBranoBex)
        Me.RibbonPageGroupBackup.ItemLinks.Add(Me.btnRestoreBranoBex)
        Me.RibbonPageGroupBackup.Name = "RibbonPageGroupBackup"
        Me.RibbonPageGroupBackup.Text = "Backup && Restore"
        '
        'RibbonPageGroupDatabase
        '
        Me.RibbonPageGroupDatabase.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        Me.RibbonPageGroupDatabase.ItemLinks.Add(Me.btnRepairDatabase)
        Me.RibbonPageGroupDatabase.ItemLinks.Add(Me.btnReinstallAllDocs)
        Me.RibbonPageGroupDatabase.ItemLinks.Add(Me.btnDeleteDuplicateDocs)
        Me.RibbonPageGroupDatabase.ItemLinks.Add(Me.btnCleanupOldDocs)
        Me.RibbonPageGroupDatabase.Name = "RibbonPageGroupDatabase"
        Me.RibbonPageGroupDatabase.Text = "Database Utilities"
        '
        'RibbonPageTools
        '
        Me.RibbonPageTools.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroupUpdates, Me.RibbonPageGroupTemplates, Me.RibbonPageGroupGeneral, Me.RibbonPageGroupAppearance})
        Me.RibbonPageTools.Name = "RibbonPageTools"
        Me.RibbonPageTools.Text = "Tools"
        '
        'RibbonPageGroupUpdates
        '
        Me.RibbonPageGroupUpdates.ItemLinks.Add(Me.btnCheckForUpdates)
        Me.RibbonPageGroupUpdates.Name = "RibbonPageGroupUpdates"
        Me.RibbonPageGroupUpdates.Text = "Updates"
        '
        'RibbonPageGroupTemplates
        '
        Me.RibbonPageGroupTemplates.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        Me.RibbonPageGroupTemplates.ItemLinks.Add(Me.btnUserTemplates)
        Me.RibbonPageGroupTemplates.Name = "RibbonPageGroupTemplates"
        Me.RibbonPageGroupTemplates.Text = "Templates"
        '
        'RibbonPageGroupGeneral
        '
        Me.RibbonPageGroupGeneral.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        Me.RibbonPageGroupGeneral.ItemLinks.Add(Me.btnStatus)
        Me.RibbonPageGroupGeneral.ItemLinks.Add(Me.btnOptionsSettings)
        Me.RibbonPageGroupGeneral.ItemLinks.Add(Me.btnWelcomeWizard)
        Me.RibbonPageGroupGeneral.ItemLinks.Add(Me.btnConsultationList)
        Me.RibbonPageGroupGeneral.Name = "RibbonPageGroupGeneral"
        Me.RibbonPageGroupGeneral.Text = "General"
        '
        'RibbonPageGroupAppearance
        '
        Me.RibbonPageGroupAppearance.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        Me.RibbonPageGroupAppearance.ItemLinks.Add(Me.SkinsGalleryItem)
        Me.RibbonPageGroupAppearance.Name = "RibbonPageGroupAppearance"
        Me.RibbonPageGroupAppearance.Text = "Appearance"
        '
        'RibbonPageHelp
        '
        Me.RibbonPageHelp.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroupRegistration, Me.RibbonPageGroupTechSupport, Me.RibbonPageGroupInformation})
        Me.RibbonPageHelp.Name = "RibbonPageHelp"
        Me.RibbonPageHelp.Text = "Help"
        '
        'RibbonPageGroupRegistration
        '
        Me.RibbonPageGroupRegistration.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        Me.RibbonPageGroupRegistration.ItemLinks.Add(Me.btnActivate)
        Me.RibbonPageGroupRegistration.Name = "RibbonPageGroupRegistration"
        Me.RibbonPageGroupRegistration.Text = "Activation"
        '
        'RibbonPageGroupTechSupport
        '
        Me.RibbonPageGroupTechSupport.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        Me.RibbonPageGroupTechSupport.ItemLinks.Add(Me.btnEmailSupport, True)
        Me.RibbonPageGroupTechSupport.ItemLinks.Add(Me.btnRemoteSupport)
        Me.RibbonPageGroupTechSupport.Name = "RibbonPageGroupTechSupport"
        Me.RibbonPageGroupTechSupport.Text = "Tech Support"
        '
        'RibbonPageGroupInformation
        '
        Me.RibbonPageGroupInformation.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        Me.RibbonPageGroupInformation.ItemLinks.Add(Me.btnWhatsNew, True)
        Me.RibbonPageGroupInformation.ItemLinks.Add(Me.btnLicenseAgreement)
        Me.RibbonPageGroupInformation.ItemLinks.Add(Me.btnMyAccount)
        Me.RibbonPageGroupInformation.ItemLinks.Add(Me.btnAbout, True)
        Me.RibbonPageGroupInformation.Name = "RibbonPageGroupInformation"
        Me.RibbonPageGroupInformation.Text = "Information"
        '
        'RepositoryItemDownloadProgressBar
        '
        Me.RepositoryItemDownloadProgressBar.Name = "RepositoryItemDownloadProgressBar"
        '
        'RibbonStatusBar1
        '
        Me.RibbonStatusBar1.ItemLinks.Add(Me.TLStatusBarText)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.TLUpdateProgressBar)
        Me.RibbonStatusBar1.Location = New System.Drawing.Point(0, 630)
        Me.RibbonStatusBar1.Name = "RibbonStatusBar1"
        Me.RibbonStatusBar1.Ribbon = Me.TLRibbonControl
        Me.RibbonStatusBar1.Size = New System.Drawing.Size(862, 21)
        '
        'MyTaskbarAssistant
        '
        Me.MyTaskbarAssistant.ParentControl = Me
        '
        'tmrLicenseCheck
        '
        Me.tmrLicenseCheck.Enabled = True
        Me.tmrLicenseCheck.Interval = 5400000
        '
        'frmMain
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(862, 651)
        Me.Controls.Add(Me.RibbonStatusBar1)
        Me.Controls.Add(Me.TLRibbonControl)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IconOptions.Icon = CType(resources.GetObject("frmMain.IconOptions.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Name = "frmMain"
        Me.Ribbon = Me.TLRibbonControl
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.StatusBar = Me.RibbonStatusBar1
        Me.Text = "BranoBex"
        CType(Me.MainTabMdiManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TLRibbonControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TLApplicationMenu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemUpdateProgressBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenuHowDoI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDownloadProgressBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
