Partial Class frmNav
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem8 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem8 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim None3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim None4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim None7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim None8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip9 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem9 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem9 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip10 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem10 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem10 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip11 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem11 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem11 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim None As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim None1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim None2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim None9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip12 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem12 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem12 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNav))
        Dim None5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim None6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim None10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim None11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip13 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem13 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem13 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip14 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem14 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem14 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip15 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem15 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem15 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.CaseContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.WorkOnCaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditCaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AllCasesListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectedCaseDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.CaseInformationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CaseNotesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.DeleteCaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tipError = New System.Windows.Forms.ToolTip(Me.components)
        Me.myHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.btnWorkOnCase = New DevExpress.XtraBars.BarButtonItem()
        Me.btnEditCase = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPrint = New DevExpress.XtraBars.BarButtonItem()
        Me.CasePrintMenu = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.mnuPrintSelectedCase = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuPrintAllCases = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDeleteCase = New DevExpress.XtraBars.BarButtonItem()
        Me.btnShowInactiveCases = New DevExpress.XtraBars.BarButtonItem()
        Me.cmbShowOnly = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemCmbShowOnly = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.btnExportParties = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCaseInfo = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCaseNotes = New DevExpress.XtraBars.BarButtonItem()
        Me.RibbonPageCases = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroupCases = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroupCasesView = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageCasesDatabase = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroupExport = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.txtSearch = New DevExpress.XtraEditors.ButtonEdit()
        Me.CasesLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.cmbAOP = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbState = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.btnBlankForm = New DevExpress.XtraEditors.SimpleButton()
        Me.btnNewCase = New DevExpress.XtraEditors.SimpleButton()
        Me.lstCases = New System.Windows.Forms.ListView()
        Me.colCaseName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colAttorney = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colState = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colAOP = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colCaseDate = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.CaseImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.SearchLayoutControl = New DevExpress.XtraLayout.LayoutControlItem()
        Me.AOPLayoutControl = New DevExpress.XtraLayout.LayoutControlItem()
        Me.StateLayoutControl = New DevExpress.XtraLayout.LayoutControlItem()
        Me.BlankFormLayoutControl = New DevExpress.XtraLayout.LayoutControlItem()
        Me.NewCaseLayoutControl = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CasesListLayoutControl = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CasesSplitter = New DevExpress.XtraLayout.SplitterItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.CaseContextMenu.SuspendLayout()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CasePrintMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCmbShowOnly, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSearch.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CasesLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CasesLayout.SuspendLayout()
        CType(Me.cmbAOP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbState.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchLayoutControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AOPLayoutControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StateLayoutControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BlankFormLayoutControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NewCaseLayoutControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CasesListLayoutControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CasesSplitter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CaseContextMenu
        '
        Me.CaseContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WorkOnCaseToolStripMenuItem, Me.EditCaseToolStripMenuItem, Me.ToolStripMenuItem3, Me.PrintToolStripMenuItem, Me.ToolStripMenuItem2, Me.CaseInformationToolStripMenuItem, Me.CaseNotesToolStripMenuItem, Me.ToolStripMenuItem1, Me.DeleteCaseToolStripMenuItem})
        Me.CaseContextMenu.Name = "CaseContextMenu"
        Me.CaseContextMenu.Size = New System.Drawing.Size(166, 154)
        '
        'WorkOnCaseToolStripMenuItem
        '
        Me.WorkOnCaseToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WorkOnCaseToolStripMenuItem.Image = My.Resources.Resources.file_manager_do_16
        Me.WorkOnCaseToolStripMenuItem.Name = "WorkOnCaseToolStripMenuItem"
        Me.WorkOnCaseToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.WorkOnCaseToolStripMenuItem.Text = "Work on Case"
        '
        'EditCaseToolStripMenuItem
        '
        Me.EditCaseToolStripMenuItem.Image = My.Resources.Resources.edit_16
        Me.EditCaseToolStripMenuItem.Name = "EditCaseToolStripMenuItem"
        Me.EditCaseToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.EditCaseToolStripMenuItem.Text = "Edit Case"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(162, 6)
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AllCasesListToolStripMenuItem, Me.SelectedCaseDetailsToolStripMenuItem})
        Me.PrintToolStripMenuItem.Image = My.Resources.Resources.printer_16
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.PrintToolStripMenuItem.Text = "Print"
        '
        'AllCasesListToolStripMenuItem
        '
        Me.AllCasesListToolStripMenuItem.Name = "AllCasesListToolStripMenuItem"
        Me.AllCasesListToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.AllCasesListToolStripMenuItem.Text = "Case List"
        '
        'SelectedCaseDetailsToolStripMenuItem
        '
        Me.SelectedCaseDetailsToolStripMenuItem.Name = "SelectedCaseDetailsToolStripMenuItem"
        Me.SelectedCaseDetailsToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.SelectedCaseDetailsToolStripMenuItem.Text = "Case Details"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(162, 6)
        '
        'CaseInformationToolStripMenuItem
        '
        Me.CaseInformationToolStripMenuItem.Image = My.Resources.Resources.info_16
        Me.CaseInformationToolStripMenuItem.Name = "CaseInformationToolStripMenuItem"
        Me.CaseInformationToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.CaseInformationToolStripMenuItem.Text = "Case Information"
        '
        'CaseNotesToolStripMenuItem
        '
        Me.CaseNotesToolStripMenuItem.Image = My.Resources.Resources.knotes_16
        Me.CaseNotesToolStripMenuItem.Name = "CaseNotesToolStripMenuItem"
        Me.CaseNotesToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.CaseNotesToolStripMenuItem.Text = "Case Notes"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(162, 6)
        '
        'DeleteCaseToolStripMenuItem
        '
        Me.DeleteCaseToolStripMenuItem.Image = My.Resources.Resources.button_cancel_16
        Me.DeleteCaseToolStripMenuItem.Name = "DeleteCaseToolStripMenuItem"
        Me.DeleteCaseToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.DeleteCaseToolStripMenuItem.Text = "Delete Case"
        '
        'tipError
        '
        Me.tipError.IsBalloon = True
        '
        'RibbonControl1
        '
        '
        '
        '
        Me.RibbonControl1.ExpandCollapseItem.Id = 0
        Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl1.ExpandCollapseItem, Me.btnWorkOnCase, Me.btnEditCase, Me.btnPrint, Me.btnDeleteCase, Me.btnShowInactiveCases, Me.mnuPrintSelectedCase, Me.mnuPrintAllCases, Me.cmbShowOnly, Me.btnExportParties, Me.btnCaseInfo, Me.btnCaseNotes})
        Me.RibbonControl1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl1.MaxItemId = 17
        Me.RibbonControl1.MdiMergeStyle = DevExpress.XtraBars.Ribbon.RibbonMdiMergeStyle.OnlyWhenMaximized
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPageCases, Me.RibbonPageCasesDatabase})
        Me.RibbonControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCmbShowOnly})
        Me.RibbonControl1.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.Office2010
        Me.RibbonControl1.Size = New System.Drawing.Size(771, 143)
        '
        'btnWorkOnCase
        '
        Me.btnWorkOnCase.Caption = "Work on Case"
        Me.btnWorkOnCase.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnWorkOnCase.Glyph = My.Resources.Resources.file_manager_do_16
        Me.btnWorkOnCase.Id = 1
        Me.btnWorkOnCase.LargeGlyph = My.Resources.Resources.file_manager_do_32
        Me.btnWorkOnCase.Name = "btnWorkOnCase"
        ToolTipTitleItem1.Text = "Work on Case"
        ToolTipItem1.Appearance.Image = My.Resources.Resources.file_manager_do_32
        ToolTipItem1.Appearance.Options.UseImage = True
        ToolTipItem1.Image = My.Resources.Resources.file_manager_do_32
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "Opens the selected case so you can work on it by creating new documents or editin" &
    "g existing ones."
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.btnWorkOnCase.SuperTip = SuperToolTip1
        '
        'btnEditCase
        '
        Me.btnEditCase.Caption = "Edit Case"
        Me.btnEditCase.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnEditCase.Glyph = My.Resources.Resources.edit_16
        Me.btnEditCase.Id = 2
        Me.btnEditCase.LargeGlyph = My.Resources.Resources.edit_32
        Me.btnEditCase.Name = "btnEditCase"
        ToolTipTitleItem2.Text = "Edit Case"
        ToolTipItem2.Appearance.Image = My.Resources.Resources.edit_32
        ToolTipItem2.Appearance.Options.UseImage = True
        ToolTipItem2.Image = My.Resources.Resources.edit_32
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "Opens the Case Interview Wizard for the selected case so you can edit the informa" &
    "tion."
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.btnEditCase.SuperTip = SuperToolTip2
        '
        'btnPrint
        '
        Me.btnPrint.ActAsDropDown = True
        Me.btnPrint.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.btnPrint.Caption = "Print"
        Me.btnPrint.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnPrint.DropDownControl = Me.CasePrintMenu
        Me.btnPrint.Glyph = My.Resources.Resources.printer_16
        Me.btnPrint.Id = 3
        Me.btnPrint.LargeGlyph = My.Resources.Resources.printer_32
        Me.btnPrint.Name = "btnPrint"
        ToolTipTitleItem3.Text = "Print"
        ToolTipItem3.Appearance.Image = My.Resources.Resources.printer_32
        ToolTipItem3.Appearance.Options.UseImage = True
        ToolTipItem3.Image = My.Resources.Resources.printer_32
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "Prints either the details of the selected case or prints the entire list of cases." &
    ""
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.btnPrint.SuperTip = SuperToolTip3
        '
        'CasePrintMenu
        '
        Me.CasePrintMenu.ItemLinks.Add(Me.mnuPrintSelectedCase)
        Me.CasePrintMenu.ItemLinks.Add(Me.mnuPrintAllCases)
        Me.CasePrintMenu.Name = "CasePrintMenu"
        Me.CasePrintMenu.Ribbon = Me.RibbonControl1
        '
        'mnuPrintSelectedCase
        '
        Me.mnuPrintSelectedCase.Caption = "Case Details"
        Me.mnuPrintSelectedCase.Id = 11
        Me.mnuPrintSelectedCase.Name = "mnuPrintSelectedCase"
        ToolTipTitleItem4.Text = "Print Case Details"
        ToolTipItem4.Appearance.Image = My.Resources.Resources.printer_16
        ToolTipItem4.Appearance.Options.UseImage = True
        ToolTipItem4.Image = My.Resources.Resources.printer_16
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = "Prints out the complete details of the selected case(s), including all the partie" &
    "s that have been entered for this case."
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipItem4)
        Me.mnuPrintSelectedCase.SuperTip = SuperToolTip4
        '
        'mnuPrintAllCases
        '
        Me.mnuPrintAllCases.Caption = "Case List"
        Me.mnuPrintAllCases.Id = 12
        Me.mnuPrintAllCases.Name = "mnuPrintAllCases"
        ToolTipTitleItem5.Text = "Print Case List"
        ToolTipItem5.Appearance.Image = My.Resources.Resources.printer_16
        ToolTipItem5.Appearance.Options.UseImage = True
        ToolTipItem5.Image = My.Resources.Resources.printer_16
        ToolTipItem5.LeftIndent = 6
        ToolTipItem5.Text = "Prints out a summary listing of all cases, with options for how the cases should b" &
    "e grouped and whether to print all cases, only active or inactive cases, or only" &
    " selected cases."
        SuperToolTip5.Items.Add(ToolTipTitleItem5)
        SuperToolTip5.Items.Add(ToolTipItem5)
        Me.mnuPrintAllCases.SuperTip = SuperToolTip5
        '
        'btnDeleteCase
        '
        Me.btnDeleteCase.Caption = "Delete Case"
        Me.btnDeleteCase.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnDeleteCase.Glyph = My.Resources.Resources.button_cancel_16
        Me.btnDeleteCase.Id = 4
        Me.btnDeleteCase.LargeGlyph = My.Resources.Resources.button_cancel_32
        Me.btnDeleteCase.Name = "btnDeleteCase"
        ToolTipTitleItem6.Text = "Delete Case"
        ToolTipItem6.Appearance.Image = My.Resources.Resources.button_cancel_32
        ToolTipItem6.Appearance.Options.UseImage = True
        ToolTipItem6.Image = My.Resources.Resources.button_cancel_32
        ToolTipItem6.LeftIndent = 6
        ToolTipItem6.Text = "Deletes the selected case from BranoBex."
        SuperToolTip6.Items.Add(ToolTipTitleItem6)
        SuperToolTip6.Items.Add(ToolTipItem6)
        Me.btnDeleteCase.SuperTip = SuperToolTip6
        '
        'btnShowInactiveCases
        '
        Me.btnShowInactiveCases.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.btnShowInactiveCases.Caption = "Show Inactive Cases"
        Me.btnShowInactiveCases.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnShowInactiveCases.Glyph = My.Resources.Resources.file_manager_grey_16
        Me.btnShowInactiveCases.Id = 6
        Me.btnShowInactiveCases.Name = "btnShowInactiveCases"
        ToolTipTitleItem7.Text = "Show Inactive Cases"
        ToolTipItem7.Appearance.Image = My.Resources.Resources.status_away_16
        ToolTipItem7.Appearance.Options.UseImage = True
        ToolTipItem7.Image = My.Resources.Resources.status_away_16
        ToolTipItem7.LeftIndent = 6
        ToolTipItem7.Text = "Shows (or hides) cases that have been marked as ""inactive."""
        SuperToolTip7.Items.Add(ToolTipTitleItem7)
        SuperToolTip7.Items.Add(ToolTipItem7)
        Me.btnShowInactiveCases.SuperTip = SuperToolTip7
        '
        'cmbShowOnly
        '
        Me.cmbShowOnly.Caption = "Show only:"
        Me.cmbShowOnly.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.cmbShowOnly.Edit = Me.RepositoryItemCmbShowOnly
        Me.cmbShowOnly.EditWidth = 200
        Me.cmbShowOnly.Glyph = My.Resources.Resources.filter_16
        Me.cmbShowOnly.Id = 13
        Me.cmbShowOnly.Name = "cmbShowOnly"
        ToolTipTitleItem8.Text = "Show Only"
        ToolTipItem8.Appearance.Image = My.Resources.Resources.filter_16
        ToolTipItem8.Appearance.Options.UseImage = True
        ToolTipItem8.Image = My.Resources.Resources.filter_16
        ToolTipItem8.LeftIndent = 6
        ToolTipItem8.Text = "Filters the list of cases so that only cases matching the selected criterion are " &
    "shown."
        SuperToolTip8.Items.Add(ToolTipTitleItem8)
        SuperToolTip8.Items.Add(ToolTipItem8)
        Me.cmbShowOnly.SuperTip = SuperToolTip8
        '
        'RepositoryItemCmbShowOnly
        '
        Me.RepositoryItemCmbShowOnly.AppearanceDropDown.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RepositoryItemCmbShowOnly.AppearanceDropDown.Options.UseFont = True
        Me.RepositoryItemCmbShowOnly.AutoHeight = False
        Me.RepositoryItemCmbShowOnly.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete, "", -1, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), None3, None4, None7, None8, "", Nothing, Nothing, True)})
        Me.RepositoryItemCmbShowOnly.DropDownRows = 10
        Me.RepositoryItemCmbShowOnly.Name = "RepositoryItemCmbShowOnly"
        Me.RepositoryItemCmbShowOnly.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'btnExportParties
        '
        Me.btnExportParties.Caption = "Export Parties"
        Me.btnExportParties.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnExportParties.Glyph = My.Resources.Resources.fileexport_16
        Me.btnExportParties.Id = 14
        Me.btnExportParties.LargeGlyph = My.Resources.Resources.fileexport_32
        Me.btnExportParties.Name = "btnExportParties"
        ToolTipTitleItem9.Text = "Export Parties"
        ToolTipItem9.Appearance.Image = My.Resources.Resources.fileexport_32
        ToolTipItem9.Appearance.Options.UseImage = True
        ToolTipItem9.Image = My.Resources.Resources.fileexport_32
        ToolTipItem9.LeftIndent = 6
        ToolTipItem9.Text = "Saves the details of all the parties you've entered into BranoBex to a file so you" &
    " can print it or import it into another program."
        SuperToolTip9.Items.Add(ToolTipTitleItem9)
        SuperToolTip9.Items.Add(ToolTipItem9)
        Me.btnExportParties.SuperTip = SuperToolTip9
        '
        'btnCaseInfo
        '
        Me.btnCaseInfo.Caption = "Case Information"
        Me.btnCaseInfo.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnCaseInfo.Glyph = My.Resources.Resources.info_16
        Me.btnCaseInfo.Id = 15
        Me.btnCaseInfo.Name = "btnCaseInfo"
        ToolTipTitleItem10.Text = "Case Information"
        ToolTipItem10.Appearance.Image = My.Resources.Resources.info_16
        ToolTipItem10.Appearance.Options.UseImage = True
        ToolTipItem10.Image = My.Resources.Resources.info_16
        ToolTipItem10.LeftIndent = 6
        ToolTipItem10.Text = "Displays a basic summary of this case's information, such as the case name, case " &
    "status, and the attorney assigned to the case."
        SuperToolTip10.Items.Add(ToolTipTitleItem10)
        SuperToolTip10.Items.Add(ToolTipItem10)
        Me.btnCaseInfo.SuperTip = SuperToolTip10
        '
        'btnCaseNotes
        '
        Me.btnCaseNotes.Caption = "Case Notes"
        Me.btnCaseNotes.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnCaseNotes.Glyph = My.Resources.Resources.knotes_16
        Me.btnCaseNotes.Id = 16
        Me.btnCaseNotes.Name = "btnCaseNotes"
        ToolTipTitleItem11.Text = "Case Notes"
        ToolTipItem11.Appearance.Image = My.Resources.Resources.knotes_32
        ToolTipItem11.Appearance.Options.UseImage = True
        ToolTipItem11.Image = My.Resources.Resources.knotes_32
        ToolTipItem11.LeftIndent = 6
        ToolTipItem11.Text = "Allows you to enter or edit basic text-only notes for the selected case."
        SuperToolTip11.Items.Add(ToolTipTitleItem11)
        SuperToolTip11.Items.Add(ToolTipItem11)
        Me.btnCaseNotes.SuperTip = SuperToolTip11
        '
        'RibbonPageCases
        '
        Me.RibbonPageCases.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroupCases, Me.RibbonPageGroupCasesView})
        Me.RibbonPageCases.Name = "RibbonPageCases"
        Me.RibbonPageCases.Text = "Home"
        '
        'RibbonPageGroupCases
        '
        Me.RibbonPageGroupCases.ItemLinks.Add(Me.btnEditCase)
        Me.RibbonPageGroupCases.ItemLinks.Add(Me.btnWorkOnCase)
        Me.RibbonPageGroupCases.ItemLinks.Add(Me.btnCaseNotes, True)
        Me.RibbonPageGroupCases.ItemLinks.Add(Me.btnCaseInfo)
        Me.RibbonPageGroupCases.ItemLinks.Add(Me.btnPrint, True)
        Me.RibbonPageGroupCases.ItemLinks.Add(Me.btnDeleteCase, True)
        Me.RibbonPageGroupCases.Name = "RibbonPageGroupCases"
        Me.RibbonPageGroupCases.ShowCaptionButton = False
        Me.RibbonPageGroupCases.Text = "Cases"
        '
        'RibbonPageGroupCasesView
        '
        Me.RibbonPageGroupCasesView.ItemLinks.Add(Me.btnShowInactiveCases)
        Me.RibbonPageGroupCasesView.ItemLinks.Add(Me.cmbShowOnly)
        Me.RibbonPageGroupCasesView.Name = "RibbonPageGroupCasesView"
        Me.RibbonPageGroupCasesView.ShowCaptionButton = False
        Me.RibbonPageGroupCasesView.Text = "View"
        '
        'RibbonPageCasesDatabase
        '
        Me.RibbonPageCasesDatabase.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroupExport})
        Me.RibbonPageCasesDatabase.Name = "RibbonPageCasesDatabase"
        Me.RibbonPageCasesDatabase.Text = "Database"
        '
        'RibbonPageGroupExport
        '
        Me.RibbonPageGroupExport.ItemLinks.Add(Me.btnExportParties)
        Me.RibbonPageGroupExport.Name = "RibbonPageGroupExport"
        Me.RibbonPageGroupExport.ShowCaptionButton = False
        Me.RibbonPageGroupExport.Text = "Export"
        '
        'txtSearch
        '
        Me.txtSearch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSearch.Location = New System.Drawing.Point(207, 7)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch.Properties.Appearance.Options.UseFont = True
        ToolTipTitleItem12.Text = "Clear search"
        ToolTipItem12.LeftIndent = 6
        ToolTipItem12.Text = "Clears the search box and results, returning the list back to its default display" &
    "."
        SuperToolTip12.Items.Add(ToolTipTitleItem12)
        SuperToolTip12.Items.Add(ToolTipItem12)
        Me.txtSearch.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Close, "", -1, True, False, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), None, None1, None2, None9, "", Nothing, SuperToolTip12, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("txtSearch.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), None5, None6, None10, None11, "", Nothing, Nothing, True)})
        Me.txtSearch.Properties.NullText = "Type here to search cases"
        Me.txtSearch.Properties.NullValuePrompt = "Type here to search cases"
        Me.txtSearch.Size = New System.Drawing.Size(557, 22)
        Me.txtSearch.StyleController = Me.CasesLayout
        ToolTipTitleItem13.Text = "Search Cases"
        ToolTipItem13.Appearance.Image = My.Resources.Resources.magnifier
        ToolTipItem13.Appearance.Options.UseImage = True
        ToolTipItem13.Image = My.Resources.Resources.magnifier
        ToolTipItem13.LeftIndent = 6
        ToolTipItem13.Text = "Type here to search your cases by name."
        SuperToolTip13.Items.Add(ToolTipTitleItem13)
        SuperToolTip13.Items.Add(ToolTipItem13)
        Me.txtSearch.SuperTip = SuperToolTip13
        Me.txtSearch.TabIndex = 27
        '
        'CasesLayout
        '
        Me.CasesLayout.Controls.Add(Me.txtSearch)
        Me.CasesLayout.Controls.Add(Me.cmbAOP)
        Me.CasesLayout.Controls.Add(Me.cmbState)
        Me.CasesLayout.Controls.Add(Me.btnBlankForm)
        Me.CasesLayout.Controls.Add(Me.btnNewCase)
        Me.CasesLayout.Controls.Add(Me.lstCases)
        Me.CasesLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CasesLayout.Location = New System.Drawing.Point(0, 143)
        Me.CasesLayout.Name = "CasesLayout"
        Me.CasesLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Nullable(Of System.Drawing.Rectangle)(New System.Drawing.Rectangle(724, 332, 722, 648))
        Me.CasesLayout.Root = Me.LayoutControlGroup1
        Me.CasesLayout.Size = New System.Drawing.Size(771, 413)
        Me.CasesLayout.TabIndex = 31
        '
        'cmbAOP
        '
        Me.cmbAOP.Location = New System.Drawing.Point(7, 67)
        Me.cmbAOP.MenuManager = Me.RibbonControl1
        Me.cmbAOP.Name = "cmbAOP"
        Me.cmbAOP.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAOP.Properties.Appearance.Options.UseFont = True
        Me.cmbAOP.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAOP.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbAOP.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbAOP.Properties.DropDownRows = 8
        Me.cmbAOP.Properties.Sorted = True
        Me.cmbAOP.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbAOP.Size = New System.Drawing.Size(191, 24)
        Me.cmbAOP.StyleController = Me.CasesLayout
        Me.cmbAOP.TabIndex = 31
        '
        'cmbState
        '
        Me.cmbState.Location = New System.Drawing.Point(7, 23)
        Me.cmbState.MenuManager = Me.RibbonControl1
        Me.cmbState.Name = "cmbState"
        Me.cmbState.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbState.Properties.Appearance.Options.UseFont = True
        Me.cmbState.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbState.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbState.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbState.Properties.Sorted = True
        Me.cmbState.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbState.Size = New System.Drawing.Size(191, 24)
        Me.cmbState.StyleController = Me.CasesLayout
        Me.cmbState.TabIndex = 30
        '
        'btnBlankForm
        '
        Me.btnBlankForm.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBlankForm.Appearance.Options.UseFont = True
        Me.btnBlankForm.Image = My.Resources.Resources.empty_32
        Me.btnBlankForm.Location = New System.Drawing.Point(7, 137)
        Me.btnBlankForm.Name = "btnBlankForm"
        Me.btnBlankForm.Size = New System.Drawing.Size(191, 38)
        Me.btnBlankForm.StyleController = Me.CasesLayout
        ToolTipTitleItem14.Text = "Create Blank/Empty Form"
        ToolTipItem14.Appearance.Image = My.Resources.Resources.empty_32
        ToolTipItem14.Appearance.Options.UseImage = True
        ToolTipItem14.Image = My.Resources.Resources.empty_32
        ToolTipItem14.LeftIndent = 6
        ToolTipItem14.Text = "Allows you to open a blank document or form (based on the state and area of pract" &
    "ice selected) without merging any case information into it."
        SuperToolTip14.Items.Add(ToolTipTitleItem14)
        SuperToolTip14.Items.Add(ToolTipItem14)
        Me.btnBlankForm.SuperTip = SuperToolTip14
        Me.btnBlankForm.TabIndex = 29
        Me.btnBlankForm.Text = "Create Blank/Empty Form"
        '
        'btnNewCase
        '
        Me.btnNewCase.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewCase.Appearance.Options.UseFont = True
        Me.btnNewCase.Image = My.Resources.Resources.file_manager_add_32
        Me.btnNewCase.Location = New System.Drawing.Point(7, 95)
        Me.btnNewCase.Name = "btnNewCase"
        Me.btnNewCase.Size = New System.Drawing.Size(191, 38)
        Me.btnNewCase.StyleController = Me.CasesLayout
        ToolTipTitleItem15.Text = "Start New Case"
        ToolTipItem15.Appearance.Image = My.Resources.Resources.folder_new_32
        ToolTipItem15.Appearance.Options.UseImage = True
        ToolTipItem15.Image = My.Resources.Resources.folder_new_32
        ToolTipItem15.LeftIndent = 6
        ToolTipItem15.Text = "Allows you to enter information for a new case (based on the state and area of pr" &
    "actice selected). "
        SuperToolTip15.Items.Add(ToolTipTitleItem15)
        SuperToolTip15.Items.Add(ToolTipItem15)
        Me.btnNewCase.SuperTip = SuperToolTip15
        Me.btnNewCase.TabIndex = 28
        Me.btnNewCase.Text = "Start New Case"
        '
        'lstCases
        '
        Me.lstCases.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstCases.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colCaseName, Me.colAttorney, Me.colState, Me.colAOP, Me.colCaseDate})
        Me.lstCases.ContextMenuStrip = Me.CaseContextMenu
        Me.lstCases.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstCases.FullRowSelect = True
        Me.lstCases.GridLines = True
        Me.lstCases.HideSelection = False
        Me.lstCases.Location = New System.Drawing.Point(207, 33)
        Me.lstCases.Name = "lstCases"
        Me.lstCases.Size = New System.Drawing.Size(557, 373)
        Me.lstCases.SmallImageList = Me.CaseImageList
        Me.lstCases.TabIndex = 20
        Me.lstCases.UseCompatibleStateImageBehavior = False
        Me.lstCases.View = System.Windows.Forms.View.Details
        '
        'colCaseName
        '
        Me.colCaseName.Text = "Case Name"
        '
        'colAttorney
        '
        Me.colAttorney.Text = "Attorney"
        '
        'colState
        '
        Me.colState.Text = "State"
        '
        'colAOP
        '
        Me.colAOP.Text = "Area of Practice"
        '
        'colCaseDate
        '
        Me.colCaseDate.Text = "Case Date"
        '
        'CaseImageList
        '
        Me.CaseImageList.ImageStream = CType(resources.GetObject("CaseImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.CaseImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.CaseImageList.Images.SetKeyName(0, "file-manager_16.png")
        Me.CaseImageList.Images.SetKeyName(1, "file-manager-grey_16.png")
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.SearchLayoutControl, Me.AOPLayoutControl, Me.StateLayoutControl, Me.BlankFormLayoutControl, Me.NewCaseLayoutControl, Me.CasesListLayoutControl, Me.CasesSplitter, Me.EmptySpaceItem1})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(771, 413)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'SearchLayoutControl
        '
        Me.SearchLayoutControl.Control = Me.txtSearch
        Me.SearchLayoutControl.CustomizationFormText = "Search"
        Me.SearchLayoutControl.Location = New System.Drawing.Point(200, 0)
        Me.SearchLayoutControl.Name = "SearchLayoutControl"
        Me.SearchLayoutControl.Size = New System.Drawing.Size(561, 26)
        Me.SearchLayoutControl.TextLocation = DevExpress.Utils.Locations.Top
        Me.SearchLayoutControl.TextSize = New System.Drawing.Size(0, 0)
        Me.SearchLayoutControl.TextVisible = False
        '
        'AOPLayoutControl
        '
        Me.AOPLayoutControl.Control = Me.cmbAOP
        Me.AOPLayoutControl.Location = New System.Drawing.Point(0, 44)
        Me.AOPLayoutControl.Name = "AOPLayoutControl"
        Me.AOPLayoutControl.Size = New System.Drawing.Size(195, 44)
        Me.AOPLayoutControl.Text = "Area of Practice:"
        Me.AOPLayoutControl.TextLocation = DevExpress.Utils.Locations.Top
        Me.AOPLayoutControl.TextSize = New System.Drawing.Size(81, 13)
        '
        'StateLayoutControl
        '
        Me.StateLayoutControl.Control = Me.cmbState
        Me.StateLayoutControl.Location = New System.Drawing.Point(0, 0)
        Me.StateLayoutControl.Name = "StateLayoutControl"
        Me.StateLayoutControl.Size = New System.Drawing.Size(195, 44)
        Me.StateLayoutControl.Text = "State:"
        Me.StateLayoutControl.TextLocation = DevExpress.Utils.Locations.Top
        Me.StateLayoutControl.TextSize = New System.Drawing.Size(81, 13)
        '
        'BlankFormLayoutControl
        '
        Me.BlankFormLayoutControl.Control = Me.btnBlankForm
        Me.BlankFormLayoutControl.CustomizationFormText = "Create Blank Document"
        Me.BlankFormLayoutControl.Location = New System.Drawing.Point(0, 130)
        Me.BlankFormLayoutControl.Name = "BlankFormLayoutControl"
        Me.BlankFormLayoutControl.Size = New System.Drawing.Size(195, 42)
        Me.BlankFormLayoutControl.TextSize = New System.Drawing.Size(0, 0)
        Me.BlankFormLayoutControl.TextVisible = False
        '
        'NewCaseLayoutControl
        '
        Me.NewCaseLayoutControl.Control = Me.btnNewCase
        Me.NewCaseLayoutControl.CustomizationFormText = "New Case"
        Me.NewCaseLayoutControl.Location = New System.Drawing.Point(0, 88)
        Me.NewCaseLayoutControl.Name = "NewCaseLayoutControl"
        Me.NewCaseLayoutControl.Size = New System.Drawing.Size(195, 42)
        Me.NewCaseLayoutControl.TextSize = New System.Drawing.Size(0, 0)
        Me.NewCaseLayoutControl.TextVisible = False
        '
        'CasesListLayoutControl
        '
        Me.CasesListLayoutControl.Control = Me.lstCases
        Me.CasesListLayoutControl.CustomizationFormText = "Cases List"
        Me.CasesListLayoutControl.Location = New System.Drawing.Point(200, 26)
        Me.CasesListLayoutControl.Name = "CasesListLayoutControl"
        Me.CasesListLayoutControl.Size = New System.Drawing.Size(561, 377)
        Me.CasesListLayoutControl.TextSize = New System.Drawing.Size(0, 0)
        Me.CasesListLayoutControl.TextVisible = False
        '
        'CasesSplitter
        '
        Me.CasesSplitter.AllowHotTrack = True
        Me.CasesSplitter.Location = New System.Drawing.Point(195, 0)
        Me.CasesSplitter.Name = "CasesSplitter"
        Me.CasesSplitter.Size = New System.Drawing.Size(5, 403)
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 172)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(195, 231)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'frmNav
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(771, 556)
        Me.Controls.Add(Me.CasesLayout)
        Me.Controls.Add(Me.RibbonControl1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.myHelpProvider.SetHelpKeyword(Me, "index.html")
        Me.myHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmNav"
        Me.Ribbon = Me.RibbonControl1
        Me.myHelpProvider.SetShowHelp(Me, True)
        Me.Text = "Cases"
        Me.CaseContextMenu.ResumeLayout(False)
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CasePrintMenu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCmbShowOnly, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSearch.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CasesLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CasesLayout.ResumeLayout(False)
        CType(Me.cmbAOP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbState.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchLayoutControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AOPLayoutControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StateLayoutControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BlankFormLayoutControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NewCaseLayoutControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CasesListLayoutControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CasesSplitter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
