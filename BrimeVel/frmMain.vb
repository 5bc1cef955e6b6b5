' Declares the ribbon window's controls as fields and releases its designer component container
' when the form is disposed. The fields are Friend WithEvents, so any method that declares Handles
' on one stays attached when the field is reassigned. The two Shared Object fields are a single
' copy for every instance of the form.
Imports System.ComponentModel
Imports DevExpress.XtraBars.Alerter
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.Utils
Imports System.Threading
Imports Microsoft.Win32


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Only a true disposing call releases the container. On a finalizer path (disposing
            ' False) managed components are left alone, and a Nothing container, where no
            ' component was ever added, is skipped.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base ribbon form is disposed even if releasing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnActivate As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageHome As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroupNavigation As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroupUpdates As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageDatabase As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroupDatabase As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageTools As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroupGeneral As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroupTemplates As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroupBackup As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroupNetwork As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageHelp As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroupTechSupport As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroupInformation As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroupRegistration As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents btnStatus As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents SkinsGalleryItem As DevExpress.XtraBars.RibbonGalleryBarItem
    Friend WithEvents RibbonPageGroupAppearance As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents btnOptionsSettings As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PopupMenuHowDoI As DevExpress.XtraBars.PopupMenu
    Friend WithEvents RepositoryItemDownloadProgressBar As DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
    Friend WithEvents MyTaskbarAssistant As DevExpress.Utils.Taskbar.TaskbarAssistant
    Friend WithEvents BarOpenRecentItem As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnManageParties As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread, so its handler can touch these controls
    ''' directly without marshalling.
    ''' </summary>
    Friend WithEvents tmrLicenseCheck As System.Windows.Forms.Timer
    Friend WithEvents btnMyAccount As DevExpress.XtraBars.BarButtonItem

    ''' <summary>
    ''' Shared and typed Object, so both values outlive any one form, are visible to every instance,
    ''' and must be cast before use.
    ''' </summary>
    Private Shared m_exceptionType As Object
    Private Shared m_exception As Object

End Class
