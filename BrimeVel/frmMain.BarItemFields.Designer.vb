Partial Class frmMain
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    Friend WithEvents ToolTip As ToolTip
    Friend WithEvents myHelpProvider As HelpProvider
    Friend WithEvents MainDefaultLookAndFeel As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents SubscriptionCheckWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents UXReportWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents myAlertControl As DevExpress.XtraBars.Alerter.AlertControl
    Friend WithEvents MainTabMdiManager As DevExpress.XtraTabbedMdi.XtraTabbedMdiManager
    Friend WithEvents AccountCheckWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents TLRibbonControl As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents RibbonStatusBar1 As DevExpress.XtraBars.Ribbon.RibbonStatusBar
    Friend WithEvents TLApplicationMenu As DevExpress.XtraBars.Ribbon.ApplicationMenu
    Friend WithEvents btnBackupBranoBex As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnRestoreBranoBex As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnExit As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnConfigureForNetwork As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnWorkOffline As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnUserTemplates As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents TLUpdateProgressBar As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemUpdateProgressBar As DevExpress.XtraEditors.Repository.RepositoryItemMarqueeProgressBar
    Friend WithEvents TLStatusBarText As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents btnOpenDatabase As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnAbout As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnCases As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSearchDocs As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnMyFirm As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnCheckForUpdates As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnUpdateOptions As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnReinstallAllDocs As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDeleteDuplicateDocs As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnCleanupOldDocs As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnRepairDatabase As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnWelcomeWizard As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnConsultationList As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnRemoteSupport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnEmailSupport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnWhatsNew As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnLicenseAgreement As DevExpress.XtraBars.BarButtonItem
End Class
