<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMyFirm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMyFirm))
        Me.RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.btnSaveFirm = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAddAttorney = New DevExpress.XtraBars.BarButtonItem()
        Me.btnEditAttorney = New DevExpress.XtraBars.BarButtonItem()
        Me.btnRemoveAttorney = New DevExpress.XtraBars.BarButtonItem()
        Me.RibbonPageMyFirm = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroupMyFirm = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroupAttorneys = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.LayoutControl2 = New DevExpress.XtraLayout.LayoutControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblOptional = New DevExpress.XtraEditors.LabelControl()
        Me.lblFirmInfo = New DevExpress.XtraEditors.LabelControl()
        Me.txtFirmTaxID = New DevExpress.XtraEditors.TextEdit()
        Me.txtFirmFax = New DevExpress.XtraEditors.TextEdit()
        Me.txtFirmPhone = New DevExpress.XtraEditors.TextEdit()
        Me.txtFirmZip = New DevExpress.XtraEditors.TextEdit()
        Me.cmbFirmState = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtFirmCity = New DevExpress.XtraEditors.TextEdit()
        Me.txtFirmAddress2 = New DevExpress.XtraEditors.TextEdit()
        Me.txtFirmAddress1 = New DevExpress.XtraEditors.TextEdit()
        Me.txtFirmName = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem3 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem14 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.lblAttorneys = New DevExpress.XtraEditors.LabelControl()
        Me.lstAttorneys = New System.Windows.Forms.ListView()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem13 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.GroupControlMyFirm = New DevExpress.XtraEditors.GroupControl()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.LayoutControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl2.SuspendLayout()
        CType(Me.txtFirmTaxID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFirmFax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFirmPhone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFirmZip.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFirmState.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFirmCity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFirmAddress2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFirmAddress1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFirmName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControlMyFirm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControlMyFirm.SuspendLayout()
        Me.SuspendLayout()
        '
        'RibbonControl1
        '
        '
        '
        '
        Me.RibbonControl1.ExpandCollapseItem.Id = 0
        Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl1.ExpandCollapseItem, Me.btnSaveFirm, Me.btnAddAttorney, Me.btnEditAttorney, Me.btnRemoveAttorney})
        Me.RibbonControl1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl1.MaxItemId = 5
        Me.RibbonControl1.MdiMergeStyle = DevExpress.XtraBars.Ribbon.RibbonMdiMergeStyle.Always
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPageMyFirm})
        Me.RibbonControl1.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.Office2010
        Me.RibbonControl1.Size = New System.Drawing.Size(799, 144)
        '
        'btnSaveFirm
        '
        Me.btnSaveFirm.Caption = "Save Firm Info"
        Me.btnSaveFirm.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnSaveFirm.Glyph = My.Resources.Resources.disk
        Me.btnSaveFirm.Id = 1
        Me.btnSaveFirm.LargeGlyph = My.Resources.Resources.filesave_32
        Me.btnSaveFirm.Name = "btnSaveFirm"
        ToolTipTitleItem5.Text = "Save Firm Info"
        ToolTipItem5.Appearance.Image = My.Resources.Resources.filesave_32
        ToolTipItem5.Appearance.Options.UseImage = True
        ToolTipItem5.Image = My.Resources.Resources.filesave_32
        ToolTipItem5.LeftIndent = 6
        ToolTipItem5.Text = "Saves the firm address and information that you've entered."
        SuperToolTip5.Items.Add(ToolTipTitleItem5)
        SuperToolTip5.Items.Add(ToolTipItem5)
        Me.btnSaveFirm.SuperTip = SuperToolTip5
        '
        'btnAddAttorney
        '
        Me.btnAddAttorney.Caption = "Add Attorney"
        Me.btnAddAttorney.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnAddAttorney.Glyph = My.Resources.Resources.user_add
        Me.btnAddAttorney.Id = 2
        Me.btnAddAttorney.LargeGlyph = My.Resources.Resources.add_user_32
        Me.btnAddAttorney.Name = "btnAddAttorney"
        ToolTipTitleItem1.Text = "Add Attorney"
        ToolTipItem1.Appearance.Image = My.Resources.Resources.add_user_32
        ToolTipItem1.Appearance.Options.UseImage = True
        ToolTipItem1.Image = My.Resources.Resources.add_user_32
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "Opens a window so you can enter the name, BBO number, and (optionally) email addr" &
    "ess of an attorney in your firm."
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.btnAddAttorney.SuperTip = SuperToolTip1
        '
        'btnEditAttorney
        '
        Me.btnEditAttorney.Caption = "Edit Attorney"
        Me.btnEditAttorney.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnEditAttorney.Glyph = My.Resources.Resources.user_edit
        Me.btnEditAttorney.Id = 3
        Me.btnEditAttorney.LargeGlyph = My.Resources.Resources.edit_user_32
        Me.btnEditAttorney.Name = "btnEditAttorney"
        ToolTipTitleItem2.Text = "Edit Attorney"
        ToolTipItem2.Appearance.Image = My.Resources.Resources.edit_user_32
        ToolTipItem2.Appearance.Options.UseImage = True
        ToolTipItem2.Image = My.Resources.Resources.edit_user_32
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "Opens a window so you can edit the name, BBO number, and (optionally) email addre" &
    "ss of the selected attorney."
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.btnEditAttorney.SuperTip = SuperToolTip2
        '
        'btnRemoveAttorney
        '
        Me.btnRemoveAttorney.Caption = "Remove Attorney"
        Me.btnRemoveAttorney.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnRemoveAttorney.Glyph = My.Resources.Resources.user_delete
        Me.btnRemoveAttorney.Id = 4
        Me.btnRemoveAttorney.LargeGlyph = My.Resources.Resources.delete_user_32
        Me.btnRemoveAttorney.Name = "btnRemoveAttorney"
        ToolTipTitleItem3.Text = "Remove Attorney"
        ToolTipItem3.Appearance.Image = My.Resources.Resources.delete_user_32
        ToolTipItem3.Appearance.Options.UseImage = True
        ToolTipItem3.Image = My.Resources.Resources.delete_user_32
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "Removes (deletes) the selected attorney from your firm."
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.btnRemoveAttorney.SuperTip = SuperToolTip3
        '
        'RibbonPageMyFirm
        '
        Me.RibbonPageMyFirm.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroupMyFirm, Me.RibbonPageGroupAttorneys})
        Me.RibbonPageMyFirm.Name = "RibbonPageMyFirm"
        Me.RibbonPageMyFirm.Text = "Home"
        '
        'RibbonPageGroupMyFirm
        '
        Me.RibbonPageGroupMyFirm.ItemLinks.Add(Me.btnSaveFirm)
        Me.RibbonPageGroupMyFirm.Name = "RibbonPageGroupMyFirm"
        Me.RibbonPageGroupMyFirm.ShowCaptionButton = False
        Me.RibbonPageGroupMyFirm.Text = "My Firm"
        '
        'RibbonPageGroupAttorneys
        '
        Me.RibbonPageGroupAttorneys.ItemLinks.Add(Me.btnAddAttorney)
        Me.RibbonPageGroupAttorneys.ItemLinks.Add(Me.btnEditAttorney)
        Me.RibbonPageGroupAttorneys.ItemLinks.Add(Me.btnRemoveAttorney)
        Me.RibbonPageGroupAttorneys.Name = "RibbonPageGroupAttorneys"
        Me.RibbonPageGroupAttorneys.ShowCaptionButton = False
        Me.RibbonPageGroupAttorneys.Text = "Attorneys"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SplitContainer1.Location = New System.Drawing.Point(2, 2)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.LayoutControl2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.LayoutControl1)
        Me.SplitContainer1.Size = New System.Drawing.Size(795, 500)
        Me.SplitContainer1.SplitterDistance = 370
        Me.SplitContainer1.SplitterWidth = 5
        Me.SplitContainer1.TabIndex = 0
        '
        'LayoutControl2
        '
        Me.LayoutControl2.AllowCustomization = False
        Me.LayoutControl2.Controls.Add(Me.LabelControl1)
        Me.LayoutControl2.Controls.Add(Me.lblOptional)
        Me.LayoutControl2.Controls.Add(Me.lblFirmInfo)
        Me.LayoutControl2.Controls.Add(Me.txtFirmTaxID)
        Me.LayoutControl2.Controls.Add(Me.txtFirmFax)
        Me.LayoutControl2.Controls.Add(Me.txtFirmPhone)
        Me.LayoutControl2.Controls.Add(Me.txtFirmZip)
        Me.LayoutControl2.Controls.Add(Me.cmbFirmState)
        Me.LayoutControl2.Controls.Add(Me.txtFirmCity)
        Me.LayoutControl2.Controls.Add(Me.txtFirmAddress2)
        Me.LayoutControl2.Controls.Add(Me.txtFirmAddress1)
        Me.LayoutControl2.Controls.Add(Me.txtFirmName)
        Me.LayoutControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl2.Name = "LayoutControl2"
        Me.LayoutControl2.Root = Me.LayoutControlGroup2
        Me.LayoutControl2.Size = New System.Drawing.Size(370, 500)
        Me.LayoutControl2.TabIndex = 13
        Me.LayoutControl2.Text = "LayoutControlFirm"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.Location = New System.Drawing.Point(5, 34)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(360, 34)
        Me.LabelControl1.StyleController = Me.LayoutControl2
        Me.LabelControl1.TabIndex = 31
        Me.LabelControl1.Text = "Enter the name and address of your firm, as you'd like it to appear in documents."
        '
        'lblOptional
        '
        Me.lblOptional.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOptional.Location = New System.Drawing.Point(5, 324)
        Me.lblOptional.Name = "lblOptional"
        Me.lblOptional.Size = New System.Drawing.Size(54, 15)
        Me.lblOptional.StyleController = Me.LayoutControl2
        Me.lblOptional.TabIndex = 30
        Me.lblOptional.Text = "(Optional)"
        '
        'lblFirmInfo
        '
        Me.lblFirmInfo.Appearance.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFirmInfo.Location = New System.Drawing.Point(5, 5)
        Me.lblFirmInfo.Name = "lblFirmInfo"
        Me.lblFirmInfo.Size = New System.Drawing.Size(232, 25)
        Me.lblFirmInfo.StyleController = Me.LayoutControl2
        Me.lblFirmInfo.TabIndex = 29
        Me.lblFirmInfo.Text = "Firm Address/Information"
        '
        'txtFirmTaxID
        '
        Me.txtFirmTaxID.Location = New System.Drawing.Point(104, 296)
        Me.txtFirmTaxID.MenuManager = Me.RibbonControl1
        Me.txtFirmTaxID.Name = "txtFirmTaxID"
        Me.txtFirmTaxID.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirmTaxID.Properties.Appearance.Options.UseFont = True
        Me.txtFirmTaxID.Size = New System.Drawing.Size(261, 24)
        Me.txtFirmTaxID.StyleController = Me.LayoutControl2
        Me.txtFirmTaxID.TabIndex = 28
        '
        'txtFirmFax
        '
        Me.txtFirmFax.Location = New System.Drawing.Point(104, 268)
        Me.txtFirmFax.MenuManager = Me.RibbonControl1
        Me.txtFirmFax.Name = "txtFirmFax"
        Me.txtFirmFax.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirmFax.Properties.Appearance.Options.UseFont = True
        Me.txtFirmFax.Size = New System.Drawing.Size(261, 24)
        Me.txtFirmFax.StyleController = Me.LayoutControl2
        Me.txtFirmFax.TabIndex = 27
        '
        'txtFirmPhone
        '
        Me.txtFirmPhone.Location = New System.Drawing.Point(104, 240)
        Me.txtFirmPhone.MenuManager = Me.RibbonControl1
        Me.txtFirmPhone.Name = "txtFirmPhone"
        Me.txtFirmPhone.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirmPhone.Properties.Appearance.Options.UseFont = True
        Me.txtFirmPhone.Size = New System.Drawing.Size(261, 24)
        Me.txtFirmPhone.StyleController = Me.LayoutControl2
        Me.txtFirmPhone.TabIndex = 26
        '
        'txtFirmZip
        '
        Me.txtFirmZip.Location = New System.Drawing.Point(104, 212)
        Me.txtFirmZip.MenuManager = Me.RibbonControl1
        Me.txtFirmZip.Name = "txtFirmZip"
        Me.txtFirmZip.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirmZip.Properties.Appearance.Options.UseFont = True
        Me.txtFirmZip.Size = New System.Drawing.Size(261, 24)
        Me.txtFirmZip.StyleController = Me.LayoutControl2
        Me.txtFirmZip.TabIndex = 25
        '
        'cmbFirmState
        '
        Me.cmbFirmState.Location = New System.Drawing.Point(104, 184)
        Me.cmbFirmState.MenuManager = Me.RibbonControl1
        Me.cmbFirmState.Name = "cmbFirmState"
        Me.cmbFirmState.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFirmState.Properties.Appearance.Options.UseFont = True
        Me.cmbFirmState.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFirmState.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbFirmState.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFirmState.Properties.Sorted = True
        Me.cmbFirmState.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFirmState.Size = New System.Drawing.Size(261, 24)
        Me.cmbFirmState.StyleController = Me.LayoutControl2
        Me.cmbFirmState.TabIndex = 24
        '
        'txtFirmCity
        '
        Me.txtFirmCity.Location = New System.Drawing.Point(104, 156)
        Me.txtFirmCity.MenuManager = Me.RibbonControl1
        Me.txtFirmCity.Name = "txtFirmCity"
        Me.txtFirmCity.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirmCity.Properties.Appearance.Options.UseFont = True
        Me.txtFirmCity.Size = New System.Drawing.Size(261, 24)
        Me.txtFirmCity.StyleController = Me.LayoutControl2
        Me.txtFirmCity.TabIndex = 23
        '
        'txtFirmAddress2
        '
        Me.txtFirmAddress2.Location = New System.Drawing.Point(104, 128)
        Me.txtFirmAddress2.MenuManager = Me.RibbonControl1
        Me.txtFirmAddress2.Name = "txtFirmAddress2"
        Me.txtFirmAddress2.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirmAddress2.Properties.Appearance.Options.UseFont = True
        Me.txtFirmAddress2.Size = New System.Drawing.Size(261, 24)
        Me.txtFirmAddress2.StyleController = Me.LayoutControl2
        Me.txtFirmAddress2.TabIndex = 22
        '
        'txtFirmAddress1
        '
        Me.txtFirmAddress1.Location = New System.Drawing.Point(104, 100)
        Me.txtFirmAddress1.MenuManager = Me.RibbonControl1
        Me.txtFirmAddress1.Name = "txtFirmAddress1"
        Me.txtFirmAddress1.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirmAddress1.Properties.Appearance.Options.UseFont = True
        Me.txtFirmAddress1.Size = New System.Drawing.Size(261, 24)
        Me.txtFirmAddress1.StyleController = Me.LayoutControl2
        Me.txtFirmAddress1.TabIndex = 21
        '
        'txtFirmName
        '
        Me.txtFirmName.Location = New System.Drawing.Point(104, 72)
        Me.txtFirmName.MenuManager = Me.RibbonControl1
        Me.txtFirmName.Name = "txtFirmName"
        Me.txtFirmName.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirmName.Properties.Appearance.Options.UseFont = True
        Me.txtFirmName.Size = New System.Drawing.Size(261, 24)
        Me.txtFirmName.StyleController = Me.LayoutControl2
        Me.txtFirmName.TabIndex = 20
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup2.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlGroup2.CustomizationFormText = "LayoutControlGroup2"
        Me.LayoutControlGroup2.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup2.GroupBordersVisible = False
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem2, Me.LayoutControlItem3, Me.LayoutControlItem4, Me.LayoutControlItem5, Me.LayoutControlItem6, Me.LayoutControlItem7, Me.LayoutControlItem8, Me.LayoutControlItem9, Me.LayoutControlItem10, Me.LayoutControlItem12, Me.LayoutControlItem11, Me.EmptySpaceItem3, Me.LayoutControlItem14})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(370, 500)
        Me.LayoutControlGroup2.Text = "LayoutControlGroup2"
        Me.LayoutControlGroup2.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.txtFirmName
        Me.LayoutControlItem2.CustomizationFormText = "Firm Name:"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 67)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(364, 28)
        Me.LayoutControlItem2.Text = "Firm Name:"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(96, 17)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.txtFirmAddress1
        Me.LayoutControlItem3.CustomizationFormText = "Address 1:"
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 95)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(364, 28)
        Me.LayoutControlItem3.Text = "Address 1:"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(96, 17)
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.txtFirmAddress2
        Me.LayoutControlItem4.CustomizationFormText = "Address 2:"
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 123)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(364, 28)
        Me.LayoutControlItem4.Text = "Address 2:"
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(96, 17)
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.txtFirmCity
        Me.LayoutControlItem5.CustomizationFormText = "City:"
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 151)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(364, 28)
        Me.LayoutControlItem5.Text = "City:"
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(96, 17)
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.cmbFirmState
        Me.LayoutControlItem6.CustomizationFormText = "State:"
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 179)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(364, 28)
        Me.LayoutControlItem6.Text = "State:"
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(96, 17)
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.txtFirmZip
        Me.LayoutControlItem7.CustomizationFormText = "Zip/Postal Code:"
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 207)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(364, 28)
        Me.LayoutControlItem7.Text = "Zip/Postal Code:"
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(96, 17)
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.txtFirmPhone
        Me.LayoutControlItem8.CustomizationFormText = "Phone:"
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 235)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(364, 28)
        Me.LayoutControlItem8.Text = "Phone:"
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(96, 17)
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.txtFirmFax
        Me.LayoutControlItem9.CustomizationFormText = "Fax:"
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 263)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(364, 28)
        Me.LayoutControlItem9.Text = "Fax:"
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(96, 17)
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.txtFirmTaxID
        Me.LayoutControlItem10.CustomizationFormText = "Tax ID:"
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 291)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(364, 28)
        Me.LayoutControlItem10.Text = "Tax ID:"
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(96, 17)
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.lblFirmInfo
        Me.LayoutControlItem12.CustomizationFormText = "LayoutControlItem12"
        Me.LayoutControlItem12.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(364, 29)
        Me.LayoutControlItem12.Text = "LayoutControlItem12"
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem12.TextToControlDistance = 0
        Me.LayoutControlItem12.TextVisible = False
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.lblOptional
        Me.LayoutControlItem11.CustomizationFormText = "LayoutControlItem11"
        Me.LayoutControlItem11.Location = New System.Drawing.Point(0, 319)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(364, 19)
        Me.LayoutControlItem11.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem11.Text = "LayoutControlItem11"
        Me.LayoutControlItem11.TextLocation = DevExpress.Utils.Locations.Left
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem11.TextToControlDistance = 0
        Me.LayoutControlItem11.TextVisible = False
        '
        'EmptySpaceItem3
        '
        Me.EmptySpaceItem3.AllowHotTrack = False
        Me.EmptySpaceItem3.CustomizationFormText = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Location = New System.Drawing.Point(0, 338)
        Me.EmptySpaceItem3.Name = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Size = New System.Drawing.Size(364, 156)
        Me.EmptySpaceItem3.Text = "EmptySpaceItem3"
        Me.EmptySpaceItem3.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem14
        '
        Me.LayoutControlItem14.Control = Me.LabelControl1
        Me.LayoutControlItem14.CustomizationFormText = "LayoutControlItem14"
        Me.LayoutControlItem14.Location = New System.Drawing.Point(0, 29)
        Me.LayoutControlItem14.Name = "LayoutControlItem14"
        Me.LayoutControlItem14.Size = New System.Drawing.Size(364, 38)
        Me.LayoutControlItem14.Text = "LayoutControlItem14"
        Me.LayoutControlItem14.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem14.TextToControlDistance = 0
        Me.LayoutControlItem14.TextVisible = False
        '
        'LayoutControl1
        '
        Me.LayoutControl1.AllowCustomization = False
        Me.LayoutControl1.Controls.Add(Me.lblAttorneys)
        Me.LayoutControl1.Controls.Add(Me.lstAttorneys)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(420, 500)
        Me.LayoutControl1.TabIndex = 12
        Me.LayoutControl1.Text = "LayoutControlAttorneys"
        '
        'lblAttorneys
        '
        Me.lblAttorneys.Appearance.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAttorneys.Location = New System.Drawing.Point(5, 5)
        Me.lblAttorneys.Name = "lblAttorneys"
        Me.lblAttorneys.Size = New System.Drawing.Size(87, 25)
        Me.lblAttorneys.StyleController = Me.LayoutControl1
        Me.lblAttorneys.TabIndex = 12
        Me.lblAttorneys.Text = "Attorneys"
        '
        'lstAttorneys
        '
        Me.lstAttorneys.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstAttorneys.FullRowSelect = True
        Me.lstAttorneys.HideSelection = False
        Me.lstAttorneys.Location = New System.Drawing.Point(5, 34)
        Me.lstAttorneys.MultiSelect = False
        Me.lstAttorneys.Name = "lstAttorneys"
        Me.lstAttorneys.Size = New System.Drawing.Size(410, 237)
        Me.lstAttorneys.TabIndex = 11
        Me.lstAttorneys.UseCompatibleStateImageBehavior = False
        Me.lstAttorneys.View = System.Windows.Forms.View.List
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.CustomizationFormText = "LayoutControlGroup1"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.EmptySpaceItem1, Me.LayoutControlItem13})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(420, 500)
        Me.LayoutControlGroup1.Text = "LayoutControlGroup1"
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.lstAttorneys
        Me.LayoutControlItem1.CustomizationFormText = "LayoutControlItem1"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 29)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(414, 241)
        Me.LayoutControlItem1.Text = "LayoutControlItem1"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextToControlDistance = 0
        Me.LayoutControlItem1.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.CustomizationFormText = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 270)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(414, 224)
        Me.EmptySpaceItem1.Text = "EmptySpaceItem1"
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem13
        '
        Me.LayoutControlItem13.Control = Me.lblAttorneys
        Me.LayoutControlItem13.CustomizationFormText = "LayoutControlItem13"
        Me.LayoutControlItem13.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem13.Name = "LayoutControlItem13"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(414, 29)
        Me.LayoutControlItem13.Text = "LayoutControlItem13"
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem13.TextToControlDistance = 0
        Me.LayoutControlItem13.TextVisible = False
        '
        'GroupControlMyFirm
        '
        Me.GroupControlMyFirm.CaptionLocation = DevExpress.Utils.Locations.Top
        Me.GroupControlMyFirm.Controls.Add(Me.SplitContainer1)
        Me.GroupControlMyFirm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControlMyFirm.Location = New System.Drawing.Point(0, 144)
        Me.GroupControlMyFirm.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupControlMyFirm.Name = "GroupControlMyFirm"
        Me.GroupControlMyFirm.ShowCaption = False
        Me.GroupControlMyFirm.Size = New System.Drawing.Size(799, 504)
        Me.GroupControlMyFirm.TabIndex = 5
        Me.GroupControlMyFirm.Text = "LayoutControlGroup1"
        '
        'frmMyFirm
        '
        Me.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(799, 648)
        Me.Controls.Add(Me.GroupControlMyFirm)
        Me.Controls.Add(Me.RibbonControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMyFirm"
        Me.Ribbon = Me.RibbonControl1
        Me.Text = "My Firm"
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.LayoutControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl2.ResumeLayout(False)
        CType(Me.txtFirmTaxID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFirmFax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFirmPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFirmZip.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFirmState.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFirmCity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFirmAddress2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFirmAddress1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFirmName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControlMyFirm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlMyFirm.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RibbonControl1 As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents RibbonPageMyFirm As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroupMyFirm As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents btnSaveFirm As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents lstAttorneys As ListView
    Friend WithEvents btnAddAttorney As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnEditAttorney As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnRemoveAttorney As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroupAttorneys As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents LayoutControl2 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents GroupControlMyFirm As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtFirmTaxID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtFirmFax As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtFirmPhone As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtFirmZip As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cmbFirmState As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtFirmCity As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtFirmAddress2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtFirmAddress1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtFirmName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblFirmInfo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LayoutControlItem12 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblAttorneys As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LayoutControlItem13 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblOptional As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LayoutControlItem11 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem3 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LayoutControlItem14 As DevExpress.XtraLayout.LayoutControlItem
End Class
