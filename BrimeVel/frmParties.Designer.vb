<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmParties
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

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
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmParties))
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ListViewGroup1 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Attorneys/Opposing Counsel", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup2 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Parties", System.Windows.Forms.HorizontalAlignment.Left)
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.RibbonControl = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.btnEditParty = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDeleteParty = New DevExpress.XtraBars.BarButtonItem()
        Me.btnRefreshParties = New DevExpress.XtraBars.BarButtonItem()
        Me.RibbonPartiesHome = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPartiesGroup = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.lstParties = New System.Windows.Forms.ListView()
        Me.colName = New System.Windows.Forms.ColumnHeader()
        Me.colFirm = New System.Windows.Forms.ColumnHeader()
        Me.colAddress = New System.Windows.Forms.ColumnHeader()
        Me.colRole = New System.Windows.Forms.ColumnHeader()
        Me.colCase = New System.Windows.Forms.ColumnHeader()
        Me.PartiesContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EditPartyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.DeletePartyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PartyImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.txtSearch = New DevExpress.XtraEditors.ButtonEdit()
        Me.PanelSearch = New System.Windows.Forms.Panel()
        Me.myHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.RibbonControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PartiesContextMenu.SuspendLayout()
        CType(Me.txtSearch.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSearch.SuspendLayout()
        Me.SuspendLayout()
        '
        'RibbonControl
        '
        Me.RibbonControl.ExpandCollapseItem.Id = 0
        Me.myHelpProvider.SetHelpNavigator(Me.RibbonControl, System.Windows.Forms.HelpNavigator.Topic)
        Me.RibbonControl.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl.ExpandCollapseItem, Me.btnEditParty, Me.btnDeleteParty, Me.btnRefreshParties})
        Me.RibbonControl.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl.MaxItemId = 2
        Me.RibbonControl.Name = "RibbonControl"
        Me.RibbonControl.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPartiesHome})
        Me.RibbonControl.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.Office2013
        Me.myHelpProvider.SetShowHelp(Me.RibbonControl, True)
        Me.RibbonControl.Size = New System.Drawing.Size(815, 143)
        '
        'btnEditParty
        '
        Me.btnEditParty.Caption = "Edit Party"
        Me.btnEditParty.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnEditParty.Glyph = Global.BrimeVel.My.Resources.Resources.user_edit
        Me.btnEditParty.Id = 1
        Me.btnEditParty.LargeGlyph = Global.BrimeVel.My.Resources.Resources.edit_user_32
        Me.btnEditParty.Name = "btnEditParty"
        ToolTipTitleItem1.Text = "Edit Party"
        ToolTipItem1.Appearance.Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
        ToolTipItem1.Appearance.Options.UseImage = True
        ToolTipItem1.Image = CType(resources.GetObject("ToolTipItem1.Image"), System.Drawing.Image)
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "Opens a window so you can edit the information for the selected party."
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.btnEditParty.SuperTip = SuperToolTip1
        '
        'btnDeleteParty
        '
        Me.btnDeleteParty.Caption = "Delete Party"
        Me.btnDeleteParty.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnDeleteParty.Glyph = Global.BrimeVel.My.Resources.Resources.user_delete
        Me.btnDeleteParty.Id = 2
        Me.btnDeleteParty.LargeGlyph = Global.BrimeVel.My.Resources.Resources.delete_user_32
        Me.btnDeleteParty.Name = "btnDeleteParty"
        ToolTipTitleItem2.Text = "Delete Party"
        ToolTipItem2.Appearance.Image = CType(resources.GetObject("resource.Image1"), System.Drawing.Image)
        ToolTipItem2.Appearance.Options.UseImage = True
        ToolTipItem2.Image = CType(resources.GetObject("ToolTipItem2.Image"), System.Drawing.Image)
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "Deletes the selected party or parties from BranoBex permanently."
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.btnDeleteParty.SuperTip = SuperToolTip2
        '
        'btnRefreshParties
        '
        Me.btnRefreshParties.Caption = "Refresh List"
        Me.btnRefreshParties.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnRefreshParties.Glyph = Global.BrimeVel.My.Resources.Resources.view_refresh_16
        Me.btnRefreshParties.Id = 1
        Me.btnRefreshParties.LargeGlyph = Global.BrimeVel.My.Resources.Resources.view_refresh_32
        Me.btnRefreshParties.Name = "btnRefreshParties"
        ToolTipTitleItem3.Text = "Refresh List"
        ToolTipItem3.Appearance.Image = CType(resources.GetObject("resource.Image2"), System.Drawing.Image)
        ToolTipItem3.Appearance.Options.UseImage = True
        ToolTipItem3.Image = CType(resources.GetObject("ToolTipItem3.Image"), System.Drawing.Image)
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "Reloads the list of parties and attorneys to show any changes that may have been " &
    "made in other windows or by other users."
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.btnRefreshParties.SuperTip = SuperToolTip3
        '
        'RibbonPartiesHome
        '
        Me.RibbonPartiesHome.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPartiesGroup})
        Me.RibbonPartiesHome.Name = "RibbonPartiesHome"
        Me.RibbonPartiesHome.Text = "Home"
        '
        'RibbonPartiesGroup
        '
        Me.RibbonPartiesGroup.ItemLinks.Add(Me.btnEditParty)
        Me.RibbonPartiesGroup.ItemLinks.Add(Me.btnDeleteParty, True)
        Me.RibbonPartiesGroup.ItemLinks.Add(Me.btnRefreshParties, True)
        Me.RibbonPartiesGroup.Name = "RibbonPartiesGroup"
        Me.RibbonPartiesGroup.ShowCaptionButton = False
        Me.RibbonPartiesGroup.Text = "Parties"
        '
        'lstParties
        '
        Me.lstParties.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colName, Me.colFirm, Me.colAddress, Me.colRole, Me.colCase})
        Me.lstParties.ContextMenuStrip = Me.PartiesContextMenu
        Me.lstParties.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstParties.FullRowSelect = True
        Me.lstParties.GridLines = True
        ListViewGroup1.Header = "Attorneys/Opposing Counsel"
        ListViewGroup1.Name = "grpAttorneys"
        ListViewGroup2.Header = "Parties"
        ListViewGroup2.Name = "grpParties"
        Me.lstParties.Groups.AddRange(New System.Windows.Forms.ListViewGroup() {ListViewGroup1, ListViewGroup2})
        Me.lstParties.Location = New System.Drawing.Point(0, 178)
        Me.lstParties.MultiSelect = False
        Me.lstParties.Name = "lstParties"
        Me.lstParties.Size = New System.Drawing.Size(815, 333)
        Me.lstParties.SmallImageList = Me.PartyImageList
        Me.lstParties.TabIndex = 2
        Me.lstParties.UseCompatibleStateImageBehavior = False
        Me.lstParties.View = System.Windows.Forms.View.Details
        '
        'colName
        '
        Me.colName.Text = "Name"
        '
        'colFirm
        '
        Me.colFirm.Text = "Firm"
        '
        'colAddress
        '
        Me.colAddress.Text = "Address"
        '
        'colRole
        '
        Me.colRole.Text = "Role/Position"
        '
        'colCase
        '
        Me.colCase.Text = "Case"
        '
        'PartiesContextMenu
        '
        Me.PartiesContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditPartyToolStripMenuItem, Me.ToolStripMenuItem1, Me.DeletePartyToolStripMenuItem})
        Me.PartiesContextMenu.Name = "PartiesContextMenu"
        Me.PartiesContextMenu.Size = New System.Drawing.Size(138, 54)
        '
        'EditPartyToolStripMenuItem
        '
        Me.EditPartyToolStripMenuItem.Image = Global.BrimeVel.My.Resources.Resources.user_edit
        Me.EditPartyToolStripMenuItem.Name = "EditPartyToolStripMenuItem"
        Me.EditPartyToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.EditPartyToolStripMenuItem.Text = "Edit Party"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(134, 6)
        '
        'DeletePartyToolStripMenuItem
        '
        Me.DeletePartyToolStripMenuItem.Image = Global.BrimeVel.My.Resources.Resources.user_delete
        Me.DeletePartyToolStripMenuItem.Name = "DeletePartyToolStripMenuItem"
        Me.DeletePartyToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.DeletePartyToolStripMenuItem.Text = "Delete Party"
        '
        'PartyImageList
        '
        Me.PartyImageList.ImageStream = CType(resources.GetObject("PartyImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.PartyImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.PartyImageList.Images.SetKeyName(0, "user.png")
        Me.PartyImageList.Images.SetKeyName(1, "user_gray.png")
        Me.PartyImageList.Images.SetKeyName(2, "user_green.png")
        Me.PartyImageList.Images.SetKeyName(3, "user_orange.png")
        Me.PartyImageList.Images.SetKeyName(4, "user_red.png")
        '
        'txtSearch
        '
        Me.txtSearch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSearch.EditValue = ""
        Me.txtSearch.Location = New System.Drawing.Point(12, 6)
        Me.txtSearch.MenuManager = Me.RibbonControl
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch.Properties.Appearance.Options.UseFont = True
        Me.txtSearch.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch.Properties.AppearanceDisabled.Options.UseFont = True
        Me.txtSearch.Properties.AppearanceFocused.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch.Properties.AppearanceFocused.Options.UseFont = True
        Me.txtSearch.Properties.AppearanceReadOnly.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch.Properties.AppearanceReadOnly.Options.UseFont = True
        ToolTipItem4.Text = "Clears the search."
        SuperToolTip4.Items.Add(ToolTipItem4)
        Me.txtSearch.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Global.BrimeVel.My.Resources.Resources.magnifier, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete, "", -1, True, False, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, SuperToolTip4, True)})
        Me.txtSearch.Properties.NullText = "Type here to search"
        Me.txtSearch.Properties.NullValuePrompt = "Type here to search"
        Me.txtSearch.Properties.NullValuePromptShowForEmptyValue = True
        Me.txtSearch.Size = New System.Drawing.Size(791, 22)
        Me.txtSearch.TabIndex = 3
        '
        'PanelSearch
        '
        Me.PanelSearch.Controls.Add(Me.txtSearch)
        Me.PanelSearch.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelSearch.Location = New System.Drawing.Point(0, 143)
        Me.PanelSearch.Name = "PanelSearch"
        Me.PanelSearch.Size = New System.Drawing.Size(815, 35)
        Me.PanelSearch.TabIndex = 5
        '
        'frmParties
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(815, 511)
        Me.Controls.Add(Me.lstParties)
        Me.Controls.Add(Me.PanelSearch)
        Me.Controls.Add(Me.RibbonControl)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmParties"
        Me.Ribbon = Me.RibbonControl
        Me.Text = "Manage Parties"
        CType(Me.RibbonControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PartiesContextMenu.ResumeLayout(False)
        CType(Me.txtSearch.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSearch.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RibbonControl As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents RibbonPartiesHome As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPartiesGroup As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents btnEditParty As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDeleteParty As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents lstParties As System.Windows.Forms.ListView
    Friend WithEvents txtSearch As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents colName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colAddress As System.Windows.Forms.ColumnHeader
    Friend WithEvents PanelSearch As Panel
    Friend WithEvents myHelpProvider As HelpProvider
    Friend WithEvents PartyImageList As ImageList
    Friend WithEvents colFirm As ColumnHeader
    Friend WithEvents colCase As ColumnHeader
    Friend WithEvents colRole As ColumnHeader
    Friend WithEvents btnRefreshParties As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PartiesContextMenu As ContextMenuStrip
    Friend WithEvents EditPartyToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As ToolStripSeparator
    Friend WithEvents DeletePartyToolStripMenuItem As ToolStripMenuItem
End Class
