<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdate
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUpdate))
        Me.GroupPopupMenu = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.UpdateBarManager = New DevExpress.XtraBars.BarManager(Me.components)
        Me.UpdateBar = New DevExpress.XtraBars.Bar()
        Me.btnSelectAll = New DevExpress.XtraBars.BarButtonItem()
        Me.btnUnselectAll = New DevExpress.XtraBars.BarButtonItem()
        Me.btnGroups = New DevExpress.XtraBars.BarButtonItem()
        Me.UpdateStandaloneBarDockControl = New DevExpress.XtraBars.StandaloneBarDockControl()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.UpdateWizardControl = New DevExpress.XtraWizard.WizardControl()
        Me.UpdateCheckPage = New DevExpress.XtraWizard.WelcomeWizardPage()
        Me.CheckingForUpdatesLayoutControl = New DevExpress.XtraLayout.LayoutControl()
        Me.UpdateCheckProgressBar = New DevExpress.XtraEditors.MarqueeProgressBarControl()
        Me.lblChecking = New DevExpress.XtraEditors.LabelControl()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.CheckingLabelLayoutItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CheckingUpdateProgressLayoutItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem3 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.UpdatesPage = New DevExpress.XtraWizard.WizardPage()
        Me.lstUpdates = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.UpdateFinishPage = New DevExpress.XtraWizard.CompletionWizardPage()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.lnkViewUpdated = New System.Windows.Forms.LinkLabel()
        Me.lblUpdateFinished = New DevExpress.XtraEditors.LabelControl()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.DoUpdatePage = New DevExpress.XtraWizard.WizardPage()
        Me.DownloadingUpdateLayoutControl = New DevExpress.XtraLayout.LayoutControl()
        Me.UpdateProgressBar = New DevExpress.XtraEditors.ProgressBarControl()
        Me.lblUpdateStatus = New DevExpress.XtraEditors.LabelControl()
        Me.lblPerformingUpdates = New DevExpress.XtraEditors.LabelControl()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.UpdatingLabelLayoutControl = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem4 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.UpdatingLayoutControl = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ProgressLayoutControl = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem5 = New DevExpress.XtraLayout.EmptySpaceItem()
        CType(Me.GroupPopupMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpdateBarManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpdateWizardControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UpdateWizardControl.SuspendLayout()
        Me.UpdateCheckPage.SuspendLayout()
        CType(Me.CheckingForUpdatesLayoutControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CheckingForUpdatesLayoutControl.SuspendLayout()
        CType(Me.UpdateCheckProgressBar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckingLabelLayoutItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckingUpdateProgressLayoutItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UpdatesPage.SuspendLayout()
        CType(Me.lstUpdates, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UpdateFinishPage.SuspendLayout()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DoUpdatePage.SuspendLayout()
        CType(Me.DownloadingUpdateLayoutControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DownloadingUpdateLayoutControl.SuspendLayout()
        CType(Me.UpdateProgressBar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpdatingLabelLayoutControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpdatingLayoutControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProgressLayoutControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupPopupMenu
        '
        Me.GroupPopupMenu.Manager = Me.UpdateBarManager
        Me.GroupPopupMenu.Name = "GroupPopupMenu"
        '
        'UpdateBarManager
        '
        Me.UpdateBarManager.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.UpdateBar})
        Me.UpdateBarManager.DockControls.Add(Me.barDockControlTop)
        Me.UpdateBarManager.DockControls.Add(Me.barDockControlBottom)
        Me.UpdateBarManager.DockControls.Add(Me.barDockControlLeft)
        Me.UpdateBarManager.DockControls.Add(Me.barDockControlRight)
        Me.UpdateBarManager.DockControls.Add(Me.UpdateStandaloneBarDockControl)
        Me.UpdateBarManager.Form = Me
        Me.UpdateBarManager.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnSelectAll, Me.btnUnselectAll, Me.btnGroups})
        Me.UpdateBarManager.MaxItemId = 3
        '
        'UpdateBar
        '
        Me.UpdateBar.BarName = "Tools"
        Me.UpdateBar.DockCol = 0
        Me.UpdateBar.DockRow = 0
        Me.UpdateBar.DockStyle = DevExpress.XtraBars.BarDockStyle.Standalone
        Me.UpdateBar.FloatLocation = New System.Drawing.Point(407, 225)
        Me.UpdateBar.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnSelectAll, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnUnselectAll, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.btnGroups, True)})
        Me.UpdateBar.OptionsBar.AllowQuickCustomization = False
        Me.UpdateBar.OptionsBar.DisableClose = True
        Me.UpdateBar.OptionsBar.DisableCustomization = True
        Me.UpdateBar.OptionsBar.DrawDragBorder = False
        Me.UpdateBar.OptionsBar.UseWholeRow = True
        Me.UpdateBar.StandaloneBarDockControl = Me.UpdateStandaloneBarDockControl
        Me.UpdateBar.Text = "Tools"
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Caption = "Select All"
        Me.btnSelectAll.Id = 0
        Me.btnSelectAll.ImageOptions.Image = My.Resources.Resources.agt_action_success_16
        Me.btnSelectAll.Name = "btnSelectAll"
        '
        'btnUnselectAll
        '
        Me.btnUnselectAll.Caption = "Unselect All"
        Me.btnUnselectAll.Id = 1
        Me.btnUnselectAll.ImageOptions.Image = My.Resources.Resources.agt_action_fail_16
        Me.btnUnselectAll.Name = "btnUnselectAll"
        '
        'btnGroups
        '
        Me.btnGroups.ActAsDropDown = True
        Me.btnGroups.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.btnGroups.Caption = "Groups"
        Me.btnGroups.DropDownControl = Me.GroupPopupMenu
        Me.btnGroups.Id = 2
        Me.btnGroups.Name = "btnGroups"
        '
        'UpdateStandaloneBarDockControl
        '
        Me.UpdateStandaloneBarDockControl.CausesValidation = False
        Me.UpdateStandaloneBarDockControl.Dock = System.Windows.Forms.DockStyle.Top
        Me.UpdateStandaloneBarDockControl.Location = New System.Drawing.Point(0, 0)
        Me.UpdateStandaloneBarDockControl.Manager = Me.UpdateBarManager
        Me.UpdateStandaloneBarDockControl.Name = "UpdateStandaloneBarDockControl"
        Me.UpdateStandaloneBarDockControl.Size = New System.Drawing.Size(505, 28)
        Me.UpdateStandaloneBarDockControl.Text = "StandaloneBarDockControl1"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.UpdateBarManager
        Me.barDockControlTop.Size = New System.Drawing.Size(565, 0)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 360)
        Me.barDockControlBottom.Manager = Me.UpdateBarManager
        Me.barDockControlBottom.Size = New System.Drawing.Size(565, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Manager = Me.UpdateBarManager
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 360)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(565, 0)
        Me.barDockControlRight.Manager = Me.UpdateBarManager
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 360)
        '
        'UpdateWizardControl
        '
        Me.UpdateWizardControl.Controls.Add(Me.UpdateCheckPage)
        Me.UpdateWizardControl.Controls.Add(Me.UpdatesPage)
        Me.UpdateWizardControl.Controls.Add(Me.UpdateFinishPage)
        Me.UpdateWizardControl.Controls.Add(Me.DoUpdatePage)
        Me.UpdateWizardControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UpdateWizardControl.Location = New System.Drawing.Point(0, 0)
        Me.UpdateWizardControl.Name = "UpdateWizardControl"
        Me.UpdateWizardControl.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.UpdateCheckPage, Me.UpdatesPage, Me.DoUpdatePage, Me.UpdateFinishPage})
        Me.UpdateWizardControl.Size = New System.Drawing.Size(565, 360)
        Me.UpdateWizardControl.Text = "BranoBex Update"
        Me.UpdateWizardControl.WizardStyle = DevExpress.XtraWizard.WizardStyle.WizardAero
        '
        'UpdateCheckPage
        '
        Me.UpdateCheckPage.AllowNext = False
        Me.UpdateCheckPage.Controls.Add(Me.CheckingForUpdatesLayoutControl)
        Me.UpdateCheckPage.Name = "UpdateCheckPage"
        Me.UpdateCheckPage.Size = New System.Drawing.Size(505, 192)
        Me.UpdateCheckPage.Text = "Checking for updates"
        '
        'CheckingForUpdatesLayoutControl
        '
        Me.CheckingForUpdatesLayoutControl.Controls.Add(Me.UpdateCheckProgressBar)
        Me.CheckingForUpdatesLayoutControl.Controls.Add(Me.lblChecking)
        Me.CheckingForUpdatesLayoutControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckingForUpdatesLayoutControl.Location = New System.Drawing.Point(0, 0)
        Me.CheckingForUpdatesLayoutControl.Name = "CheckingForUpdatesLayoutControl"
        Me.CheckingForUpdatesLayoutControl.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Nullable(Of System.Drawing.Rectangle)(New System.Drawing.Rectangle(854, 47, 650, 400))
        Me.CheckingForUpdatesLayoutControl.Root = Me.LayoutControlGroup2
        Me.CheckingForUpdatesLayoutControl.Size = New System.Drawing.Size(505, 192)
        Me.CheckingForUpdatesLayoutControl.TabIndex = 3
        Me.CheckingForUpdatesLayoutControl.Text = "LayoutControl2"
        '
        'UpdateCheckProgressBar
        '
        Me.UpdateCheckProgressBar.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UpdateCheckProgressBar.EditValue = 0
        Me.UpdateCheckProgressBar.Location = New System.Drawing.Point(12, 81)
        Me.UpdateCheckProgressBar.Name = "UpdateCheckProgressBar"
        Me.UpdateCheckProgressBar.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UpdateCheckProgressBar.Size = New System.Drawing.Size(481, 33)
        Me.UpdateCheckProgressBar.StyleController = Me.CheckingForUpdatesLayoutControl
        Me.UpdateCheckProgressBar.TabIndex = 2
        '
        'lblChecking
        '
        Me.lblChecking.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChecking.Appearance.Options.UseFont = True
        Me.lblChecking.Location = New System.Drawing.Point(12, 12)
        Me.lblChecking.Name = "lblChecking"
        Me.lblChecking.Size = New System.Drawing.Size(320, 15)
        Me.lblChecking.StyleController = Me.CheckingForUpdatesLayoutControl
        Me.lblChecking.TabIndex = 1
        Me.lblChecking.Text = "BranoBex is now checking for available updates, please wait."
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup2.GroupBordersVisible = False
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.CheckingLabelLayoutItem, Me.CheckingUpdateProgressLayoutItem, Me.EmptySpaceItem2, Me.EmptySpaceItem3})
        Me.LayoutControlGroup2.Name = "Root"
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(505, 192)
        Me.LayoutControlGroup2.TextVisible = False
        '
        'CheckingLabelLayoutItem
        '
        Me.CheckingLabelLayoutItem.Control = Me.lblChecking
        Me.CheckingLabelLayoutItem.CustomizationFormText = "TopLabel"
        Me.CheckingLabelLayoutItem.Location = New System.Drawing.Point(0, 0)
        Me.CheckingLabelLayoutItem.Name = "CheckingLabelLayoutItem"
        Me.CheckingLabelLayoutItem.Size = New System.Drawing.Size(485, 19)
        Me.CheckingLabelLayoutItem.Text = "TopLabel"
        Me.CheckingLabelLayoutItem.TextSize = New System.Drawing.Size(0, 0)
        Me.CheckingLabelLayoutItem.TextVisible = False
        '
        'CheckingUpdateProgressLayoutItem
        '
        Me.CheckingUpdateProgressLayoutItem.Control = Me.UpdateCheckProgressBar
        Me.CheckingUpdateProgressLayoutItem.CustomizationFormText = "UpdateCheckingProgress"
        Me.CheckingUpdateProgressLayoutItem.Location = New System.Drawing.Point(0, 69)
        Me.CheckingUpdateProgressLayoutItem.MaxSize = New System.Drawing.Size(0, 37)
        Me.CheckingUpdateProgressLayoutItem.MinSize = New System.Drawing.Size(54, 37)
        Me.CheckingUpdateProgressLayoutItem.Name = "CheckingUpdateProgressLayoutItem"
        Me.CheckingUpdateProgressLayoutItem.Size = New System.Drawing.Size(485, 37)
        Me.CheckingUpdateProgressLayoutItem.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.CheckingUpdateProgressLayoutItem.Text = "UpdatecheckingProgress"
        Me.CheckingUpdateProgressLayoutItem.TextSize = New System.Drawing.Size(0, 0)
        Me.CheckingUpdateProgressLayoutItem.TextVisible = False
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(0, 106)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(485, 66)
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem3
        '
        Me.EmptySpaceItem3.AllowHotTrack = False
        Me.EmptySpaceItem3.Location = New System.Drawing.Point(0, 19)
        Me.EmptySpaceItem3.Name = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Size = New System.Drawing.Size(485, 50)
        Me.EmptySpaceItem3.TextSize = New System.Drawing.Size(0, 0)
        '
        'UpdatesPage
        '
        Me.UpdatesPage.Controls.Add(Me.lstUpdates)
        Me.UpdatesPage.Controls.Add(Me.UpdateStandaloneBarDockControl)
        Me.UpdatesPage.Name = "UpdatesPage"
        Me.UpdatesPage.Size = New System.Drawing.Size(505, 192)
        Me.UpdatesPage.Text = "Updates are available"
        '
        'lstUpdates
        '
        Me.lstUpdates.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstUpdates.Appearance.Options.UseFont = True
        Me.lstUpdates.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstUpdates.HorizontalScrollbar = True
        Me.lstUpdates.Location = New System.Drawing.Point(0, 28)
        Me.lstUpdates.Name = "lstUpdates"
        Me.lstUpdates.Size = New System.Drawing.Size(505, 164)
        Me.lstUpdates.TabIndex = 1
        '
        'UpdateFinishPage
        '
        Me.UpdateFinishPage.AllowBack = False
        Me.UpdateFinishPage.Controls.Add(Me.LayoutControl1)
        Me.UpdateFinishPage.Name = "UpdateFinishPage"
        Me.UpdateFinishPage.Size = New System.Drawing.Size(505, 192)
        Me.UpdateFinishPage.Text = "Update complete"
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.lnkViewUpdated)
        Me.LayoutControl1.Controls.Add(Me.lblUpdateFinished)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(505, 192)
        Me.LayoutControl1.TabIndex = 4
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'lnkViewUpdated
        '
        Me.lnkViewUpdated.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkViewUpdated.BackColor = System.Drawing.Color.Transparent
        Me.lnkViewUpdated.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkViewUpdated.Location = New System.Drawing.Point(12, 160)
        Me.lnkViewUpdated.Name = "lnkViewUpdated"
        Me.lnkViewUpdated.Size = New System.Drawing.Size(481, 20)
        Me.lnkViewUpdated.TabIndex = 2
        Me.lnkViewUpdated.TabStop = True
        Me.lnkViewUpdated.Text = "To see what was updated, click here."
        '
        'lblUpdateFinished
        '
        Me.lblUpdateFinished.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblUpdateFinished.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUpdateFinished.Appearance.Options.UseFont = True
        Me.lblUpdateFinished.Appearance.Options.UseTextOptions = True
        Me.lblUpdateFinished.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.lblUpdateFinished.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblUpdateFinished.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblUpdateFinished.Location = New System.Drawing.Point(12, 12)
        Me.lblUpdateFinished.Name = "lblUpdateFinished"
        Me.lblUpdateFinished.Size = New System.Drawing.Size(481, 14)
        Me.lblUpdateFinished.StyleController = Me.LayoutControl1
        Me.lblUpdateFinished.TabIndex = 3
        Me.lblUpdateFinished.Text = "Your BranoBex is now up-to-date."
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.EmptySpaceItem1, Me.LayoutControlItem2})
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(505, 192)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.lblUpdateFinished
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(485, 18)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 18)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(485, 130)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.lnkViewUpdated
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 148)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(485, 24)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'DoUpdatePage
        '
        Me.DoUpdatePage.AllowBack = False
        Me.DoUpdatePage.AllowNext = False
        Me.DoUpdatePage.Controls.Add(Me.DownloadingUpdateLayoutControl)
        Me.DoUpdatePage.Name = "DoUpdatePage"
        Me.DoUpdatePage.Size = New System.Drawing.Size(505, 192)
        Me.DoUpdatePage.Text = "Downloading updates"
        '
        'DownloadingUpdateLayoutControl
        '
        Me.DownloadingUpdateLayoutControl.Controls.Add(Me.UpdateProgressBar)
        Me.DownloadingUpdateLayoutControl.Controls.Add(Me.lblUpdateStatus)
        Me.DownloadingUpdateLayoutControl.Controls.Add(Me.lblPerformingUpdates)
        Me.DownloadingUpdateLayoutControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DownloadingUpdateLayoutControl.Location = New System.Drawing.Point(0, 0)
        Me.DownloadingUpdateLayoutControl.Name = "DownloadingUpdateLayoutControl"
        Me.DownloadingUpdateLayoutControl.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Nullable(Of System.Drawing.Rectangle)(New System.Drawing.Rectangle(854, 47, 650, 400))
        Me.DownloadingUpdateLayoutControl.Root = Me.LayoutControlGroup3
        Me.DownloadingUpdateLayoutControl.Size = New System.Drawing.Size(505, 192)
        Me.DownloadingUpdateLayoutControl.TabIndex = 6
        Me.DownloadingUpdateLayoutControl.Text = "LayoutControl2"
        '
        'UpdateProgressBar
        '
        Me.UpdateProgressBar.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UpdateProgressBar.Location = New System.Drawing.Point(12, 86)
        Me.UpdateProgressBar.Name = "UpdateProgressBar"
        Me.UpdateProgressBar.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UpdateProgressBar.Properties.ShowTitle = True
        Me.UpdateProgressBar.Size = New System.Drawing.Size(481, 32)
        Me.UpdateProgressBar.StyleController = Me.DownloadingUpdateLayoutControl
        Me.UpdateProgressBar.TabIndex = 4
        '
        'lblUpdateStatus
        '
        Me.lblUpdateStatus.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblUpdateStatus.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUpdateStatus.Appearance.Options.UseFont = True
        Me.lblUpdateStatus.Location = New System.Drawing.Point(12, 69)
        Me.lblUpdateStatus.Name = "lblUpdateStatus"
        Me.lblUpdateStatus.Size = New System.Drawing.Size(58, 13)
        Me.lblUpdateStatus.StyleController = Me.DownloadingUpdateLayoutControl
        Me.lblUpdateStatus.TabIndex = 5
        Me.lblUpdateStatus.Text = "Updating..."
        '
        'lblPerformingUpdates
        '
        Me.lblPerformingUpdates.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPerformingUpdates.Appearance.Options.UseFont = True
        Me.lblPerformingUpdates.Location = New System.Drawing.Point(12, 12)
        Me.lblPerformingUpdates.Name = "lblPerformingUpdates"
        Me.lblPerformingUpdates.Size = New System.Drawing.Size(302, 15)
        Me.lblPerformingUpdates.StyleController = Me.DownloadingUpdateLayoutControl
        Me.lblPerformingUpdates.TabIndex = 3
        Me.lblPerformingUpdates.Text = "BranoBex is now downloading your updates, please wait."
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup3.GroupBordersVisible = False
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.UpdatingLabelLayoutControl, Me.EmptySpaceItem4, Me.UpdatingLayoutControl, Me.ProgressLayoutControl, Me.EmptySpaceItem5})
        Me.LayoutControlGroup3.Name = "Root"
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(505, 192)
        Me.LayoutControlGroup3.TextVisible = False
        '
        'UpdatingLabelLayoutControl
        '
        Me.UpdatingLabelLayoutControl.Control = Me.lblPerformingUpdates
        Me.UpdatingLabelLayoutControl.Location = New System.Drawing.Point(0, 0)
        Me.UpdatingLabelLayoutControl.Name = "UpdatingLabelLayoutControl"
        Me.UpdatingLabelLayoutControl.Size = New System.Drawing.Size(485, 19)
        Me.UpdatingLabelLayoutControl.TextSize = New System.Drawing.Size(0, 0)
        Me.UpdatingLabelLayoutControl.TextVisible = False
        '
        'EmptySpaceItem4
        '
        Me.EmptySpaceItem4.AllowHotTrack = False
        Me.EmptySpaceItem4.Location = New System.Drawing.Point(0, 110)
        Me.EmptySpaceItem4.Name = "EmptySpaceItem4"
        Me.EmptySpaceItem4.Size = New System.Drawing.Size(485, 62)
        Me.EmptySpaceItem4.TextSize = New System.Drawing.Size(0, 0)
        '
        'UpdatingLayoutControl
        '
        Me.UpdatingLayoutControl.Control = Me.lblUpdateStatus
        Me.UpdatingLayoutControl.Location = New System.Drawing.Point(0, 57)
        Me.UpdatingLayoutControl.Name = "UpdatingLayoutControl"
        Me.UpdatingLayoutControl.Size = New System.Drawing.Size(485, 17)
        Me.UpdatingLayoutControl.TextSize = New System.Drawing.Size(0, 0)
        Me.UpdatingLayoutControl.TextVisible = False
        '
        'ProgressLayoutControl
        '
        Me.ProgressLayoutControl.Control = Me.UpdateProgressBar
        Me.ProgressLayoutControl.Location = New System.Drawing.Point(0, 74)
        Me.ProgressLayoutControl.MinSize = New System.Drawing.Size(54, 20)
        Me.ProgressLayoutControl.Name = "ProgressLayoutControl"
        Me.ProgressLayoutControl.Size = New System.Drawing.Size(485, 36)
        Me.ProgressLayoutControl.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.ProgressLayoutControl.TextSize = New System.Drawing.Size(0, 0)
        Me.ProgressLayoutControl.TextVisible = False
        '
        'EmptySpaceItem5
        '
        Me.EmptySpaceItem5.AllowHotTrack = False
        Me.EmptySpaceItem5.Location = New System.Drawing.Point(0, 19)
        Me.EmptySpaceItem5.Name = "EmptySpaceItem5"
        Me.EmptySpaceItem5.Size = New System.Drawing.Size(485, 38)
        Me.EmptySpaceItem5.TextSize = New System.Drawing.Size(0, 0)
        '
        'frmUpdate
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(565, 360)
        Me.Controls.Add(Me.UpdateWizardControl)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmUpdate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BranoBex Update"
        CType(Me.GroupPopupMenu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpdateBarManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpdateWizardControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UpdateWizardControl.ResumeLayout(False)
        Me.UpdateCheckPage.ResumeLayout(False)
        CType(Me.CheckingForUpdatesLayoutControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CheckingForUpdatesLayoutControl.ResumeLayout(False)
        CType(Me.UpdateCheckProgressBar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckingLabelLayoutItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckingUpdateProgressLayoutItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UpdatesPage.ResumeLayout(False)
        CType(Me.lstUpdates, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UpdateFinishPage.ResumeLayout(False)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DoUpdatePage.ResumeLayout(False)
        CType(Me.DownloadingUpdateLayoutControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DownloadingUpdateLayoutControl.ResumeLayout(False)
        CType(Me.UpdateProgressBar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpdatingLabelLayoutControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpdatingLayoutControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProgressLayoutControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GroupPopupMenu As DevExpress.XtraBars.PopupMenu
    Friend WithEvents UpdateWizardControl As DevExpress.XtraWizard.WizardControl
    Friend WithEvents UpdateCheckPage As DevExpress.XtraWizard.WelcomeWizardPage
    Friend WithEvents UpdatesPage As DevExpress.XtraWizard.WizardPage
    Friend WithEvents UpdateFinishPage As DevExpress.XtraWizard.CompletionWizardPage
    Friend WithEvents DoUpdatePage As DevExpress.XtraWizard.WizardPage
    Friend WithEvents lblChecking As DevExpress.XtraEditors.LabelControl
    Friend WithEvents UpdateCheckProgressBar As DevExpress.XtraEditors.MarqueeProgressBarControl
    Friend WithEvents lblUpdateStatus As DevExpress.XtraEditors.LabelControl
    Friend WithEvents UpdateProgressBar As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents lblPerformingUpdates As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblUpdateFinished As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lnkViewUpdated As System.Windows.Forms.LinkLabel
    Friend WithEvents UpdateStandaloneBarDockControl As DevExpress.XtraBars.StandaloneBarDockControl
    Friend WithEvents UpdateBarManager As DevExpress.XtraBars.BarManager
    Friend WithEvents UpdateBar As DevExpress.XtraBars.Bar
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents btnSelectAll As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnUnselectAll As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnGroups As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents lstUpdates As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CheckingForUpdatesLayoutControl As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents CheckingLabelLayoutItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CheckingUpdateProgressLayoutItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem3 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents DownloadingUpdateLayoutControl As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents UpdatingLabelLayoutControl As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem4 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents UpdatingLayoutControl As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ProgressLayoutControl As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem5 As DevExpress.XtraLayout.EmptySpaceItem
End Class
