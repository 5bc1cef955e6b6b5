Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Partial Class frmRIProbate
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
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
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions3 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim EditorButtonImageOptions4 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim EditorButtonImageOptions5 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRIProbate))
        Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem8 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem8 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip9 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem9 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem9 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions6 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SuperToolTip10 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem10 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem10 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip11 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem11 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem11 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip12 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem12 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem12 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.CaseWizard = New DevExpress.XtraWizard.WizardControl()
        Me.WizardPageCase = New DevExpress.XtraWizard.WelcomeWizardPage()
        Me.grpCaseOptional = New System.Windows.Forms.GroupBox()
        Me.txtCaseDocket = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbCaseCounty = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.grpCaseFolder = New System.Windows.Forms.GroupBox()
        Me.txtCustomCaseFolder = New DevExpress.XtraEditors.ButtonEdit()
        Me.lblCustomCaseFolder = New DevExpress.XtraEditors.LabelControl()
        Me.optDefaultCaseFolder = New DevExpress.XtraEditors.CheckEdit()
        Me.optCustomCaseFolder = New DevExpress.XtraEditors.CheckEdit()
        Me.grpCaseInfo = New System.Windows.Forms.GroupBox()
        Me.grpCaseStatus = New System.Windows.Forms.GroupBox()
        Me.optCaseInactive = New DevExpress.XtraEditors.CheckEdit()
        Me.optCaseActive = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbCaseAttorney = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.txtCaseName = New DevExpress.XtraEditors.TextEdit()
        Me.WizardPageParties = New DevExpress.XtraWizard.CompletionWizardPage()
        Me.PanelPartiesConvertedLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.txtEmail = New DevExpress.XtraEditors.TextEdit()
        Me.cmbPartyTypes = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.optNA = New DevExpress.XtraEditors.CheckEdit()
        Me.lstParties = New System.Windows.Forms.ListView()
        Me.colName = New System.Windows.Forms.ColumnHeader()
        Me.colRole = New System.Windows.Forms.ColumnHeader()
        Me.txtAddress = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtAlias1 = New DevExpress.XtraEditors.TextEdit()
        Me.dtDOD = New DevExpress.XtraEditors.DateEdit()
        Me.txtPhone = New DevExpress.XtraEditors.TextEdit()
        Me.txtRelationship = New DevExpress.XtraEditors.TextEdit()
        Me.btnDeleteParty = New DevExpress.XtraEditors.SimpleButton()
        Me.cmbName = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.dtDOW = New DevExpress.XtraEditors.DateEdit()
        Me.dtDOB = New DevExpress.XtraEditors.DateEdit()
        Me.optFemale = New DevExpress.XtraEditors.CheckEdit()
        Me.txtAlias2 = New DevExpress.XtraEditors.TextEdit()
        Me.optMale = New DevExpress.XtraEditors.CheckEdit()
        Me.txtAttorney = New DevExpress.XtraEditors.ButtonEdit()
        Me.btnSaveParty = New DevExpress.XtraEditors.SimpleButton()
        Me.btnClearFields = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem28 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem19 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem21 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SplitterItem1 = New DevExpress.XtraLayout.SplitterItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlGroup4 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.DecedentInfoTabGroup = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.grpAliases = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem13 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutDOW = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutDOD = New DevExpress.XtraLayout.LayoutControlItem()
        Me.grpPartyGender = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem26 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem27 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem3 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutDOB = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem14 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.WizardPageOtherInfo = New DevExpress.XtraWizard.WizardPage()
        Me.grpCaseFileNumbers = New System.Windows.Forms.GroupBox()
        Me.btnDeleteCaseFileNumber = New DevExpress.XtraEditors.SimpleButton()
        Me.btnAddCaseFileNumber = New DevExpress.XtraEditors.SimpleButton()
        Me.lstCaseFileNumbers = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.txtCaseFileNumber = New DevExpress.XtraEditors.TextEdit()
        Me.txtCaseEstateEstValue = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.txtCaseDivision = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.tipWizard = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.CaseWizard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CaseWizard.SuspendLayout()
        Me.WizardPageCase.SuspendLayout()
        Me.grpCaseOptional.SuspendLayout()
        CType(Me.txtCaseDocket.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCaseCounty.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCaseFolder.SuspendLayout()
        CType(Me.txtCustomCaseFolder.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optDefaultCaseFolder.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optCustomCaseFolder.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCaseInfo.SuspendLayout()
        Me.grpCaseStatus.SuspendLayout()
        CType(Me.optCaseInactive.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optCaseActive.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCaseAttorney.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCaseName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardPageParties.SuspendLayout()
        CType(Me.PanelPartiesConvertedLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelPartiesConvertedLayout.SuspendLayout()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPartyTypes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optNA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAlias1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDOD.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDOD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRelationship.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDOW.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDOW.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDOB.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDOB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optFemale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAlias2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optMale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAttorney.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DecedentInfoTabGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpAliases, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutDOW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutDOD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpPartyGender, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutDOB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardPageOtherInfo.SuspendLayout()
        Me.grpCaseFileNumbers.SuspendLayout()
        CType(Me.txtCaseFileNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCaseEstateEstValue.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCaseDivision.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CaseWizard
        '
        Me.CaseWizard.Controls.Add(Me.WizardPageCase)
        Me.CaseWizard.Controls.Add(Me.WizardPageParties)
        Me.CaseWizard.Controls.Add(Me.WizardPageOtherInfo)
        Me.CaseWizard.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CaseWizard.Location = New System.Drawing.Point(0, 0)
        Me.CaseWizard.Name = "CaseWizard"
        Me.CaseWizard.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.WizardPageCase, Me.WizardPageOtherInfo, Me.WizardPageParties})
        Me.CaseWizard.Size = New System.Drawing.Size(751, 583)
        Me.CaseWizard.Text = "Case Interview Wizard - RI/Probate Law"
        Me.CaseWizard.UseCancelButton = False
        Me.CaseWizard.WizardStyle = DevExpress.XtraWizard.WizardStyle.WizardAero
        '
        'WizardPageCase
        '
        Me.WizardPageCase.Controls.Add(Me.grpCaseOptional)
        Me.WizardPageCase.Controls.Add(Me.grpCaseFolder)
        Me.WizardPageCase.Controls.Add(Me.grpCaseInfo)
        Me.WizardPageCase.Name = "WizardPageCase"
        Me.WizardPageCase.Size = New System.Drawing.Size(691, 415)
        Me.WizardPageCase.Text = "Case Information"
        '
        'grpCaseOptional
        '
        Me.grpCaseOptional.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpCaseOptional.BackColor = System.Drawing.Color.Transparent
        Me.grpCaseOptional.Controls.Add(Me.txtCaseDocket)
        Me.grpCaseOptional.Controls.Add(Me.LabelControl2)
        Me.grpCaseOptional.Controls.Add(Me.LabelControl1)
        Me.grpCaseOptional.Controls.Add(Me.cmbCaseCounty)
        Me.grpCaseOptional.Location = New System.Drawing.Point(3, 157)
        Me.grpCaseOptional.Name = "grpCaseOptional"
        Me.grpCaseOptional.Size = New System.Drawing.Size(679, 100)
        Me.grpCaseOptional.TabIndex = 1
        Me.grpCaseOptional.TabStop = False
        Me.grpCaseOptional.Text = "Case && Court Information (Optional)"
        '
        'txtCaseDocket
        '
        Me.txtCaseDocket.Location = New System.Drawing.Point(112, 59)
        Me.txtCaseDocket.Name = "txtCaseDocket"
        Me.txtCaseDocket.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCaseDocket.Properties.Appearance.Options.UseFont = True
        Me.txtCaseDocket.Size = New System.Drawing.Size(151, 22)
        Me.txtCaseDocket.TabIndex = 3
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(8, 62)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(87, 15)
        Me.LabelControl2.TabIndex = 2
        Me.LabelControl2.Text = "Docket Number:"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(8, 25)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(42, 15)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "County:"
        '
        'cmbCaseCounty
        '
        Me.cmbCaseCounty.Location = New System.Drawing.Point(112, 22)
        Me.cmbCaseCounty.Name = "cmbCaseCounty"
        Me.cmbCaseCounty.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCaseCounty.Properties.Appearance.Options.UseFont = True
        Me.cmbCaseCounty.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCaseCounty.Properties.Items.AddRange(New Object() {"Bristol", "Kent", "Newport", "Providence", "Washington"})
        Me.cmbCaseCounty.Properties.Sorted = True
        Me.cmbCaseCounty.Size = New System.Drawing.Size(151, 22)
        Me.cmbCaseCounty.TabIndex = 1
        '
        'grpCaseFolder
        '
        Me.grpCaseFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpCaseFolder.BackColor = System.Drawing.Color.Transparent
        Me.grpCaseFolder.Controls.Add(Me.txtCustomCaseFolder)
        Me.grpCaseFolder.Controls.Add(Me.lblCustomCaseFolder)
        Me.grpCaseFolder.Controls.Add(Me.optDefaultCaseFolder)
        Me.grpCaseFolder.Controls.Add(Me.optCustomCaseFolder)
        Me.grpCaseFolder.Location = New System.Drawing.Point(3, 271)
        Me.grpCaseFolder.Name = "grpCaseFolder"
        Me.grpCaseFolder.Size = New System.Drawing.Size(679, 128)
        Me.grpCaseFolder.TabIndex = 2
        Me.grpCaseFolder.TabStop = False
        Me.grpCaseFolder.Text = "Where will files for this case be saved?"
        '
        'txtCustomCaseFolder
        '
        Me.txtCustomCaseFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCustomCaseFolder.Location = New System.Drawing.Point(8, 97)
        Me.txtCustomCaseFolder.Name = "txtCustomCaseFolder"
        Me.txtCustomCaseFolder.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustomCaseFolder.Properties.Appearance.Options.UseFont = True
        Me.txtCustomCaseFolder.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Browse...", -1, True, True, False, EditorButtonImageOptions1)})
        Me.txtCustomCaseFolder.Properties.ReadOnly = True
        Me.txtCustomCaseFolder.Size = New System.Drawing.Size(658, 22)
        ToolTipTitleItem1.Text = "Custom Case Folder Location"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "The location of where documents created by BranoBex for this case will be saved. Click the ""Browse"" button to choose a folder. (You can choose any folder you want.)"
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.txtCustomCaseFolder.SuperTip = SuperToolTip1
        Me.txtCustomCaseFolder.TabIndex = 3
        Me.txtCustomCaseFolder.Visible = False
        '
        'lblCustomCaseFolder
        '
        Me.lblCustomCaseFolder.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomCaseFolder.Appearance.Options.UseFont = True
        Me.lblCustomCaseFolder.Location = New System.Drawing.Point(8, 76)
        Me.lblCustomCaseFolder.Name = "lblCustomCaseFolder"
        Me.lblCustomCaseFolder.Size = New System.Drawing.Size(182, 15)
        Me.lblCustomCaseFolder.TabIndex = 2
        Me.lblCustomCaseFolder.Text = "Save documents for this case here:"
        Me.lblCustomCaseFolder.Visible = False
        '
        'optDefaultCaseFolder
        '
        Me.optDefaultCaseFolder.EditValue = True
        Me.optDefaultCaseFolder.Location = New System.Drawing.Point(6, 22)
        Me.optDefaultCaseFolder.Name = "optDefaultCaseFolder"
        Me.optDefaultCaseFolder.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDefaultCaseFolder.Properties.Appearance.Options.UseFont = True
        Me.optDefaultCaseFolder.Properties.Caption = "I want BranoBex to manage where this case's files will be saved."
        Me.optDefaultCaseFolder.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optDefaultCaseFolder.Properties.RadioGroupIndex = 1
        Me.optDefaultCaseFolder.Size = New System.Drawing.Size(503, 19)
        ToolTipTitleItem2.Text = "Default Case Folder"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "BranoBex will choose where the documents you create for this case are saved."
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.optDefaultCaseFolder.SuperTip = SuperToolTip2
        Me.optDefaultCaseFolder.TabIndex = 0
        '
        'optCustomCaseFolder
        '
        Me.optCustomCaseFolder.Location = New System.Drawing.Point(6, 48)
        Me.optCustomCaseFolder.Name = "optCustomCaseFolder"
        Me.optCustomCaseFolder.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCustomCaseFolder.Properties.Appearance.Options.UseFont = True
        Me.optCustomCaseFolder.Properties.Caption = "I want to choose where this case's files will be saved."
        Me.optCustomCaseFolder.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optCustomCaseFolder.Properties.RadioGroupIndex = 1
        Me.optCustomCaseFolder.Size = New System.Drawing.Size(503, 19)
        ToolTipTitleItem3.Text = "Custom Case Folder"
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "You can choose where BranoBex will save the documents you create for this case (they will still be visible and available in BranoBex). You can choose any folder you want."
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.optCustomCaseFolder.SuperTip = SuperToolTip3
        Me.optCustomCaseFolder.TabIndex = 1
        Me.optCustomCaseFolder.TabStop = False
        '
        'grpCaseInfo
        '
        Me.grpCaseInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpCaseInfo.BackColor = System.Drawing.Color.Transparent
        Me.grpCaseInfo.Controls.Add(Me.grpCaseStatus)
        Me.grpCaseInfo.Controls.Add(Me.LabelControl5)
        Me.grpCaseInfo.Controls.Add(Me.cmbCaseAttorney)
        Me.grpCaseInfo.Controls.Add(Me.LabelControl6)
        Me.grpCaseInfo.Controls.Add(Me.txtCaseName)
        Me.grpCaseInfo.Location = New System.Drawing.Point(3, 3)
        Me.grpCaseInfo.Name = "grpCaseInfo"
        Me.grpCaseInfo.Size = New System.Drawing.Size(679, 148)
        Me.grpCaseInfo.TabIndex = 0
        Me.grpCaseInfo.TabStop = False
        Me.grpCaseInfo.Text = "Required Information"
        '
        'grpCaseStatus
        '
        Me.grpCaseStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpCaseStatus.BackColor = System.Drawing.Color.Transparent
        Me.grpCaseStatus.Controls.Add(Me.optCaseInactive)
        Me.grpCaseStatus.Controls.Add(Me.optCaseActive)
        Me.grpCaseStatus.Location = New System.Drawing.Point(557, 70)
        Me.grpCaseStatus.Name = "grpCaseStatus"
        Me.grpCaseStatus.Size = New System.Drawing.Size(109, 72)
        Me.grpCaseStatus.TabIndex = 4
        Me.grpCaseStatus.TabStop = False
        Me.grpCaseStatus.Text = "Case Status"
        '
        'optCaseInactive
        '
        Me.optCaseInactive.Location = New System.Drawing.Point(7, 47)
        Me.optCaseInactive.Name = "optCaseInactive"
        Me.optCaseInactive.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCaseInactive.Properties.Appearance.Options.UseFont = True
        Me.optCaseInactive.Properties.Caption = "Inactive"
        Me.optCaseInactive.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optCaseInactive.Properties.RadioGroupIndex = 1
        Me.optCaseInactive.Size = New System.Drawing.Size(75, 19)
        Me.optCaseInactive.TabIndex = 1
        Me.optCaseInactive.TabStop = False
        '
        'optCaseActive
        '
        Me.optCaseActive.EditValue = True
        Me.optCaseActive.Location = New System.Drawing.Point(7, 21)
        Me.optCaseActive.Name = "optCaseActive"
        Me.optCaseActive.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCaseActive.Properties.Appearance.Options.UseFont = True
        Me.optCaseActive.Properties.Caption = "Active"
        Me.optCaseActive.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optCaseActive.Properties.RadioGroupIndex = 1
        Me.optCaseActive.Size = New System.Drawing.Size(75, 19)
        Me.optCaseActive.TabIndex = 0
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(6, 22)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(63, 15)
        Me.LabelControl5.TabIndex = 0
        Me.LabelControl5.Text = "Case Name:"
        '
        'cmbCaseAttorney
        '
        Me.cmbCaseAttorney.Location = New System.Drawing.Point(188, 47)
        Me.cmbCaseAttorney.Name = "cmbCaseAttorney"
        Me.cmbCaseAttorney.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCaseAttorney.Properties.Appearance.Options.UseFont = True
        Me.cmbCaseAttorney.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCaseAttorney.Properties.Sorted = True
        Me.cmbCaseAttorney.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCaseAttorney.Size = New System.Drawing.Size(246, 22)
        ToolTipTitleItem4.Text = "Attorney for this Case"
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = "Select an attorney from your firm. This case will be assigned to the attorney you select."
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipItem4)
        Me.cmbCaseAttorney.SuperTip = SuperToolTip4
        Me.cmbCaseAttorney.TabIndex = 3
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Location = New System.Drawing.Point(6, 50)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(160, 15)
        Me.LabelControl6.TabIndex = 2
        Me.LabelControl6.Text = "Attorney assigned to this case:"
        '
        'txtCaseName
        '
        Me.txtCaseName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCaseName.Location = New System.Drawing.Point(80, 19)
        Me.txtCaseName.Name = "txtCaseName"
        Me.txtCaseName.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCaseName.Properties.Appearance.Options.UseFont = True
        Me.txtCaseName.Size = New System.Drawing.Size(586, 22)
        ToolTipTitleItem5.Text = "Case Name"
        ToolTipItem5.LeftIndent = 6
        ToolTipItem5.Text = "The name of your case, as you would like it to appear."
        SuperToolTip5.Items.Add(ToolTipTitleItem5)
        SuperToolTip5.Items.Add(ToolTipItem5)
        Me.txtCaseName.SuperTip = SuperToolTip5
        Me.txtCaseName.TabIndex = 1
        '
        'WizardPageParties
        '
        Me.WizardPageParties.Controls.Add(Me.PanelPartiesConvertedLayout)
        Me.WizardPageParties.Name = "WizardPageParties"
        Me.WizardPageParties.Size = New System.Drawing.Size(691, 415)
        Me.WizardPageParties.Text = "Parties involved in this case"
        '
        'PanelPartiesConvertedLayout
        '
        Me.PanelPartiesConvertedLayout.AllowCustomization = False
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.txtEmail)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.cmbPartyTypes)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.optNA)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.lstParties)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.txtAddress)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.txtAlias1)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.dtDOD)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.txtPhone)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.txtRelationship)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.btnDeleteParty)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.cmbName)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.dtDOW)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.dtDOB)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.optFemale)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.txtAlias2)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.optMale)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.txtAttorney)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.btnSaveParty)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.btnClearFields)
        Me.PanelPartiesConvertedLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelPartiesConvertedLayout.Location = New System.Drawing.Point(0, 0)
        Me.PanelPartiesConvertedLayout.Name = "PanelPartiesConvertedLayout"
        Me.PanelPartiesConvertedLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(430, 296, 442, 581)
        Me.PanelPartiesConvertedLayout.Root = Me.LayoutControlGroup1
        Me.PanelPartiesConvertedLayout.Size = New System.Drawing.Size(691, 415)
        Me.PanelPartiesConvertedLayout.TabIndex = 0
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(304, 80)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(154, 20)
        Me.txtEmail.StyleController = Me.PanelPartiesConvertedLayout
        Me.txtEmail.TabIndex = 4
        '
        'cmbPartyTypes
        '
        Me.cmbPartyTypes.EditValue = ""
        Me.cmbPartyTypes.Location = New System.Drawing.Point(91, 2)
        Me.cmbPartyTypes.Name = "cmbPartyTypes"
        Me.cmbPartyTypes.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPartyTypes.Properties.Appearance.Options.UseFont = True
        Me.cmbPartyTypes.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPartyTypes.Properties.DropDownRows = 11
        Me.cmbPartyTypes.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.CheckedListBoxItem() {New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Administrator", "Administrator"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Beneficiary", "Beneficiary"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Conservator", "Conservator"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Decedent", "Decedent"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Executor", "Executor"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Father", "Father of Minor"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Guardian", "Guardian"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Heir", "Heir"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Intestate Heir", "Intestate Heir"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Mother", "Mother of Minor"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Spouse", "Spouse"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Testate Heir", "Testate Heir"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Ward", "Ward"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Other", "Other")})
        Me.cmbPartyTypes.Properties.SelectAllItemVisible = False
        Me.cmbPartyTypes.Size = New System.Drawing.Size(372, 22)
        Me.cmbPartyTypes.StyleController = Me.PanelPartiesConvertedLayout
        Me.cmbPartyTypes.TabIndex = 0
        '
        'optNA
        '
        Me.optNA.EditValue = True
        Me.optNA.Location = New System.Drawing.Point(5, 178)
        Me.optNA.Name = "optNA"
        Me.optNA.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optNA.Properties.Appearance.Options.UseFont = True
        Me.optNA.Properties.Caption = "N/A"
        Me.optNA.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optNA.Properties.RadioGroupIndex = 1
        Me.optNA.Size = New System.Drawing.Size(198, 19)
        Me.optNA.StyleController = Me.PanelPartiesConvertedLayout
        Me.optNA.TabIndex = 9
        '
        'lstParties
        '
        Me.lstParties.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstParties.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colName, Me.colRole})
        Me.lstParties.FullRowSelect = True
        Me.lstParties.HideSelection = False
        Me.lstParties.Location = New System.Drawing.Point(467, 2)
        Me.lstParties.Name = "lstParties"
        Me.lstParties.Size = New System.Drawing.Size(222, 373)
        Me.lstParties.TabIndex = 17
        Me.lstParties.UseCompatibleStateImageBehavior = False
        Me.lstParties.View = System.Windows.Forms.View.Details
        '
        'colName
        '
        Me.colName.Text = "Party"
        Me.colName.Width = 150
        '
        'colRole
        '
        Me.colRole.Text = "Role"
        Me.colRole.Width = 103
        '
        'txtAddress
        '
        Me.txtAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAddress.Location = New System.Drawing.Point(74, 54)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress.Properties.Appearance.Options.UseFont = True
        Me.txtAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions2)})
        Me.txtAddress.Properties.ReadOnly = True
        Me.txtAddress.Size = New System.Drawing.Size(384, 22)
        Me.txtAddress.StyleController = Me.PanelPartiesConvertedLayout
        ToolTipTitleItem6.Text = "Party Address"
        ToolTipItem6.LeftIndent = 6
        ToolTipItem6.Text = "Click to enter or edit the address of the party."
        SuperToolTip6.Items.Add(ToolTipTitleItem6)
        SuperToolTip6.Items.Add(ToolTipItem6)
        Me.txtAddress.SuperTip = SuperToolTip6
        Me.txtAddress.TabIndex = 2
        '
        'txtAlias1
        '
        Me.txtAlias1.Location = New System.Drawing.Point(226, 230)
        Me.txtAlias1.Name = "txtAlias1"
        Me.txtAlias1.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAlias1.Properties.Appearance.Options.UseFont = True
        Me.txtAlias1.Size = New System.Drawing.Size(226, 22)
        Me.txtAlias1.StyleController = Me.PanelPartiesConvertedLayout
        Me.txtAlias1.TabIndex = 12
        Me.txtAlias1.Visible = False
        '
        'dtDOD
        '
        Me.dtDOD.EditValue = Nothing
        Me.dtDOD.Location = New System.Drawing.Point(344, 155)
        Me.dtDOD.Name = "dtDOD"
        Me.dtDOD.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDOD.Properties.Appearance.Options.UseFont = True
        Me.dtDOD.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtDOD.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtDOD.Size = New System.Drawing.Size(111, 22)
        Me.dtDOD.StyleController = Me.PanelPartiesConvertedLayout
        Me.dtDOD.TabIndex = 10
        Me.dtDOD.Visible = False
        '
        'txtPhone
        '
        Me.txtPhone.Location = New System.Drawing.Point(74, 80)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhone.Properties.Appearance.Options.UseFont = True
        Me.txtPhone.Size = New System.Drawing.Size(154, 22)
        Me.txtPhone.StyleController = Me.PanelPartiesConvertedLayout
        Me.txtPhone.TabIndex = 3
        '
        'txtRelationship
        '
        Me.txtRelationship.Location = New System.Drawing.Point(304, 106)
        Me.txtRelationship.Name = "txtRelationship"
        Me.txtRelationship.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelationship.Properties.Appearance.Options.UseFont = True
        Me.txtRelationship.Size = New System.Drawing.Size(154, 22)
        Me.txtRelationship.StyleController = Me.PanelPartiesConvertedLayout
        Me.txtRelationship.TabIndex = 6
        '
        'btnDeleteParty
        '
        Me.btnDeleteParty.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteParty.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteParty.Appearance.Options.UseFont = True
        Me.btnDeleteParty.ImageOptions.Image = My.Resources.Resources.cross
        Me.btnDeleteParty.Location = New System.Drawing.Point(467, 379)
        Me.btnDeleteParty.Name = "btnDeleteParty"
        Me.btnDeleteParty.Size = New System.Drawing.Size(222, 34)
        Me.btnDeleteParty.StyleController = Me.PanelPartiesConvertedLayout
        ToolTipTitleItem7.Appearance.Image = My.Resources.Resources.cross
        ToolTipTitleItem7.Appearance.Options.UseImage = True
        ToolTipTitleItem7.Image = My.Resources.Resources.cross
        ToolTipTitleItem7.Text = "Delete Party"
        ToolTipItem7.LeftIndent = 6
        ToolTipItem7.Text = "Deletes the selected party (or parties) permanently from this case."
        SuperToolTip7.Items.Add(ToolTipTitleItem7)
        SuperToolTip7.Items.Add(ToolTipItem7)
        Me.btnDeleteParty.SuperTip = SuperToolTip7
        Me.btnDeleteParty.TabIndex = 18
        Me.btnDeleteParty.Text = "Delete Party"
        '
        'cmbName
        '
        Me.cmbName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbName.Location = New System.Drawing.Point(74, 28)
        Me.cmbName.Name = "cmbName"
        Me.cmbName.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbName.Properties.Appearance.Options.UseFont = True
        EditorButtonImageOptions5.Image = CType(resources.GetObject("EditorButtonImageOptions5.Image"), System.Drawing.Image)
        ToolTipTitleItem8.Text = "Choose Existing Party"
        ToolTipItem8.Appearance.Image = My.Resources.Resources.group
        ToolTipItem8.Appearance.Options.UseImage = True
        ToolTipItem8.Image = My.Resources.Resources.group
        ToolTipItem8.LeftIndent = 6
        ToolTipItem8.Text = "Click to choose a party you've entered previously."
        SuperToolTip8.Items.Add(ToolTipTitleItem8)
        SuperToolTip8.Items.Add(ToolTipItem8)
        Me.cmbName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, False, False, EditorButtonImageOptions3), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions4), New DevExpress.XtraEditors.Controls.EditorButton(EditorButtonImageOptions5, DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, SuperToolTip8)})
        Me.cmbName.Properties.ReadOnly = True
        Me.cmbName.Size = New System.Drawing.Size(384, 22)
        Me.cmbName.StyleController = Me.PanelPartiesConvertedLayout
        ToolTipTitleItem9.Text = "Party Name"
        ToolTipItem9.LeftIndent = 6
        ToolTipItem9.Text = "Click to enter or edit the name of the party."
        SuperToolTip9.Items.Add(ToolTipTitleItem9)
        SuperToolTip9.Items.Add(ToolTipItem9)
        Me.cmbName.SuperTip = SuperToolTip9
        Me.cmbName.TabIndex = 1
        '
        'dtDOW
        '
        Me.dtDOW.EditValue = Nothing
        Me.dtDOW.Location = New System.Drawing.Point(344, 181)
        Me.dtDOW.Name = "dtDOW"
        Me.dtDOW.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDOW.Properties.Appearance.Options.UseFont = True
        Me.dtDOW.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtDOW.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtDOW.Size = New System.Drawing.Size(111, 22)
        Me.dtDOW.StyleController = Me.PanelPartiesConvertedLayout
        Me.dtDOW.TabIndex = 11
        Me.dtDOW.Visible = False
        '
        'dtDOB
        '
        Me.dtDOB.EditValue = Nothing
        Me.dtDOB.Location = New System.Drawing.Point(74, 106)
        Me.dtDOB.Name = "dtDOB"
        Me.dtDOB.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDOB.Properties.Appearance.Options.UseFont = True
        Me.dtDOB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtDOB.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtDOB.Size = New System.Drawing.Size(154, 22)
        Me.dtDOB.StyleController = Me.PanelPartiesConvertedLayout
        Me.dtDOB.TabIndex = 5
        '
        'optFemale
        '
        Me.optFemale.Location = New System.Drawing.Point(59, 155)
        Me.optFemale.Name = "optFemale"
        Me.optFemale.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFemale.Properties.Appearance.Options.UseFont = True
        Me.optFemale.Properties.Caption = "Female"
        Me.optFemale.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFemale.Properties.RadioGroupIndex = 1
        Me.optFemale.Size = New System.Drawing.Size(144, 19)
        Me.optFemale.StyleController = Me.PanelPartiesConvertedLayout
        Me.optFemale.TabIndex = 8
        Me.optFemale.TabStop = False
        '
        'txtAlias2
        '
        Me.txtAlias2.Location = New System.Drawing.Point(226, 256)
        Me.txtAlias2.Name = "txtAlias2"
        Me.txtAlias2.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAlias2.Properties.Appearance.Options.UseFont = True
        Me.txtAlias2.Size = New System.Drawing.Size(226, 22)
        Me.txtAlias2.StyleController = Me.PanelPartiesConvertedLayout
        Me.txtAlias2.TabIndex = 13
        Me.txtAlias2.Visible = False
        '
        'optMale
        '
        Me.optMale.Location = New System.Drawing.Point(5, 155)
        Me.optMale.Name = "optMale"
        Me.optMale.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optMale.Properties.Appearance.Options.UseFont = True
        Me.optMale.Properties.Caption = "Male"
        Me.optMale.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optMale.Properties.RadioGroupIndex = 1
        Me.optMale.Size = New System.Drawing.Size(50, 19)
        Me.optMale.StyleController = Me.PanelPartiesConvertedLayout
        Me.optMale.TabIndex = 7
        Me.optMale.TabStop = False
        '
        'txtAttorney
        '
        Me.txtAttorney.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAttorney.Location = New System.Drawing.Point(5, 350)
        Me.txtAttorney.Name = "txtAttorney"
        Me.txtAttorney.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAttorney.Properties.Appearance.Options.UseFont = True
        Me.txtAttorney.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Choose...", -1, True, True, False, EditorButtonImageOptions6)})
        Me.txtAttorney.Properties.ReadOnly = True
        Me.txtAttorney.Size = New System.Drawing.Size(450, 22)
        Me.txtAttorney.StyleController = Me.PanelPartiesConvertedLayout
        ToolTipTitleItem10.Text = "Attorney Representing this Party"
        ToolTipItem10.LeftIndent = 6
        ToolTipItem10.Text = "Click the ""Choose"" button to select the attorney (if any) that is representing this party in this case."
        SuperToolTip10.Items.Add(ToolTipTitleItem10)
        SuperToolTip10.Items.Add(ToolTipItem10)
        Me.txtAttorney.SuperTip = SuperToolTip10
        Me.txtAttorney.TabIndex = 14
        '
        'btnSaveParty
        '
        Me.btnSaveParty.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveParty.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveParty.Appearance.Options.UseFont = True
        Me.btnSaveParty.ImageOptions.Image = My.Resources.Resources.disk
        Me.btnSaveParty.Location = New System.Drawing.Point(98, 379)
        Me.btnSaveParty.Name = "btnSaveParty"
        Me.btnSaveParty.Size = New System.Drawing.Size(360, 34)
        Me.btnSaveParty.StyleController = Me.PanelPartiesConvertedLayout
        ToolTipTitleItem11.Appearance.Image = My.Resources.Resources.disk
        ToolTipTitleItem11.Appearance.Options.UseImage = True
        ToolTipTitleItem11.Image = My.Resources.Resources.disk
        ToolTipTitleItem11.Text = "Save Party"
        ToolTipItem11.LeftIndent = 6
        ToolTipItem11.Text = "Saves the currently displayed party."
        SuperToolTip11.Items.Add(ToolTipTitleItem11)
        SuperToolTip11.Items.Add(ToolTipItem11)
        Me.btnSaveParty.SuperTip = SuperToolTip11
        Me.btnSaveParty.TabIndex = 16
        Me.btnSaveParty.Text = "Save Party"
        '
        'btnClearFields
        '
        Me.btnClearFields.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClearFields.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearFields.Appearance.Options.UseFont = True
        Me.btnClearFields.ImageOptions.Image = My.Resources.Resources.agt_action_fail_16
        Me.btnClearFields.Location = New System.Drawing.Point(2, 379)
        Me.btnClearFields.Name = "btnClearFields"
        Me.btnClearFields.Size = New System.Drawing.Size(92, 34)
        Me.btnClearFields.StyleController = Me.PanelPartiesConvertedLayout
        ToolTipTitleItem12.Appearance.Image = My.Resources.Resources.agt_action_fail_16
        ToolTipTitleItem12.Appearance.Options.UseImage = True
        ToolTipTitleItem12.Image = My.Resources.Resources.agt_action_fail_16
        ToolTipTitleItem12.Text = "Clear Fields"
        ToolTipItem12.LeftIndent = 6
        ToolTipItem12.Text = "Clears the fields and canceles any changes you have made to the currently displayed party (if any)."
        SuperToolTip12.Items.Add(ToolTipTitleItem12)
        SuperToolTip12.Items.Add(ToolTipItem12)
        Me.btnClearFields.SuperTip = SuperToolTip12
        Me.btnClearFields.TabIndex = 15
        Me.btnClearFields.Text = "Clear Fields"
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.AppearanceGroup.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup1.AppearanceGroup.Options.UseFont = True
        Me.LayoutControlGroup1.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup1.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlGroup1.CustomizationFormText = "Root"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem10, Me.LayoutControlGroup3, Me.LayoutControlItem19, Me.LayoutControlItem21, Me.SplitterItem1, Me.EmptySpaceItem1, Me.LayoutControlGroup4, Me.LayoutControlItem14})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(691, 415)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.lstParties
        Me.LayoutControlItem1.CustomizationFormText = "lstPartiesitem"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(465, 0)
        Me.LayoutControlItem1.Name = "lstPartiesitem"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(226, 377)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.btnDeleteParty
        Me.LayoutControlItem10.CustomizationFormText = "btnDeletePartyitem"
        Me.LayoutControlItem10.Location = New System.Drawing.Point(465, 377)
        Me.LayoutControlItem10.MaxSize = New System.Drawing.Size(0, 38)
        Me.LayoutControlItem10.MinSize = New System.Drawing.Size(97, 38)
        Me.LayoutControlItem10.Name = "btnDeletePartyitem"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(226, 38)
        Me.LayoutControlItem10.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem10.TextVisible = False
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.CustomizationFormText = "Attorney representing this party"
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem28})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 325)
        Me.LayoutControlGroup3.Name = "grpPartyAttorneyitem"
        Me.LayoutControlGroup3.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(460, 52)
        Me.LayoutControlGroup3.Text = "Attorney representing this party"
        '
        'LayoutControlItem28
        '
        Me.LayoutControlItem28.Control = Me.txtAttorney
        Me.LayoutControlItem28.CustomizationFormText = "txtAttorneyitem"
        Me.LayoutControlItem28.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem28.Name = "txtAttorneyitem"
        Me.LayoutControlItem28.Size = New System.Drawing.Size(454, 26)
        Me.LayoutControlItem28.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem28.TextVisible = False
        '
        'LayoutControlItem19
        '
        Me.LayoutControlItem19.Control = Me.btnSaveParty
        Me.LayoutControlItem19.CustomizationFormText = "btnSavePartyitem"
        Me.LayoutControlItem19.Location = New System.Drawing.Point(96, 377)
        Me.LayoutControlItem19.MaxSize = New System.Drawing.Size(0, 38)
        Me.LayoutControlItem19.MinSize = New System.Drawing.Size(88, 38)
        Me.LayoutControlItem19.Name = "btnSavePartyitem"
        Me.LayoutControlItem19.Size = New System.Drawing.Size(364, 38)
        Me.LayoutControlItem19.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem19.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem19.TextVisible = False
        '
        'LayoutControlItem21
        '
        Me.LayoutControlItem21.Control = Me.btnClearFields
        Me.LayoutControlItem21.CustomizationFormText = "btnClearFieldsitem"
        Me.LayoutControlItem21.Location = New System.Drawing.Point(0, 377)
        Me.LayoutControlItem21.MaxSize = New System.Drawing.Size(0, 38)
        Me.LayoutControlItem21.MinSize = New System.Drawing.Size(94, 38)
        Me.LayoutControlItem21.Name = "btnClearFieldsitem"
        Me.LayoutControlItem21.Size = New System.Drawing.Size(96, 38)
        Me.LayoutControlItem21.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem21.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem21.TextVisible = False
        '
        'SplitterItem1
        '
        Me.SplitterItem1.AllowHotTrack = True
        Me.SplitterItem1.CustomizationFormText = "SplitterItem1"
        Me.SplitterItem1.Location = New System.Drawing.Point(460, 26)
        Me.SplitterItem1.Name = "SplitterItem1"
        Me.SplitterItem1.Size = New System.Drawing.Size(5, 389)
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.CustomizationFormText = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 286)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(460, 39)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlGroup4
        '
        Me.LayoutControlGroup4.CustomizationFormText = "LayoutControlGroup4"
        Me.LayoutControlGroup4.GroupBordersVisible = False
        Me.LayoutControlGroup4.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem12, Me.LayoutControlItem4, Me.LayoutControlItem8, Me.DecedentInfoTabGroup, Me.grpPartyGender, Me.EmptySpaceItem2, Me.EmptySpaceItem3, Me.LayoutControlItem2, Me.LayoutDOB, Me.LayoutControlItem9})
        Me.LayoutControlGroup4.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlGroup4.Name = "LayoutControlGroup4"
        Me.LayoutControlGroup4.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignLocal
        Me.LayoutControlGroup4.Size = New System.Drawing.Size(460, 260)
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.cmbName
        Me.LayoutControlItem12.CustomizationFormText = "Name:"
        Me.LayoutControlItem12.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem12.Name = "cmbNameitem"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(460, 26)
        Me.LayoutControlItem12.Text = "Name:"
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(69, 15)
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.txtAddress
        Me.LayoutControlItem4.CustomizationFormText = "Address:"
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem4.Name = "txtAddressitem"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(460, 26)
        Me.LayoutControlItem4.Text = "Address:"
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(69, 15)
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.txtPhone
        Me.LayoutControlItem8.CustomizationFormText = "Phone:"
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 52)
        Me.LayoutControlItem8.Name = "txtPhoneitem"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(230, 26)
        Me.LayoutControlItem8.Text = "Phone:"
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(69, 15)
        '
        'DecedentInfoTabGroup
        '
        Me.DecedentInfoTabGroup.CustomizationFormText = "Decedent Information"
        Me.DecedentInfoTabGroup.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.grpAliases, Me.LayoutDOW, Me.LayoutDOD})
        Me.DecedentInfoTabGroup.Location = New System.Drawing.Point(218, 104)
        Me.DecedentInfoTabGroup.Name = "DecedentInfoTabGroup"
        Me.DecedentInfoTabGroup.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.DecedentInfoTabGroup.Size = New System.Drawing.Size(242, 156)
        Me.DecedentInfoTabGroup.Text = "Decedent Information"
        Me.DecedentInfoTabGroup.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'grpAliases
        '
        Me.grpAliases.CustomizationFormText = "Aliases"
        Me.grpAliases.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem5, Me.LayoutControlItem13})
        Me.grpAliases.Location = New System.Drawing.Point(0, 52)
        Me.grpAliases.Name = "grpAliases"
        Me.grpAliases.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.grpAliases.Size = New System.Drawing.Size(236, 78)
        Me.grpAliases.Text = "Aliases"
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.txtAlias1
        Me.LayoutControlItem5.CustomizationFormText = "Aliases:"
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem5.Name = "txtAlias1item"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(230, 26)
        Me.LayoutControlItem5.Text = "Aliases:"
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'LayoutControlItem13
        '
        Me.LayoutControlItem13.Control = Me.txtAlias2
        Me.LayoutControlItem13.CustomizationFormText = "txtAlias2item"
        Me.LayoutControlItem13.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem13.Name = "txtAlias2item"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(230, 26)
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem13.TextVisible = False
        '
        'LayoutDOW
        '
        Me.LayoutDOW.Control = Me.dtDOW
        Me.LayoutDOW.CustomizationFormText = "Date of will allowance:"
        Me.LayoutDOW.Location = New System.Drawing.Point(0, 26)
        Me.LayoutDOW.Name = "LayoutDOW"
        Me.LayoutDOW.Size = New System.Drawing.Size(236, 26)
        Me.LayoutDOW.Text = "Date of will allowance:"
        Me.LayoutDOW.TextSize = New System.Drawing.Size(118, 15)
        '
        'LayoutDOD
        '
        Me.LayoutDOD.Control = Me.dtDOD
        Me.LayoutDOD.CustomizationFormText = "Date of death:"
        Me.LayoutDOD.Location = New System.Drawing.Point(0, 0)
        Me.LayoutDOD.Name = "LayoutDOD"
        Me.LayoutDOD.Size = New System.Drawing.Size(236, 26)
        Me.LayoutDOD.Text = "Date of death:"
        Me.LayoutDOD.TextSize = New System.Drawing.Size(118, 15)
        '
        'grpPartyGender
        '
        Me.grpPartyGender.CustomizationFormText = "Gender"
        Me.grpPartyGender.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem26, Me.LayoutControlItem27, Me.LayoutControlItem7})
        Me.grpPartyGender.Location = New System.Drawing.Point(0, 104)
        Me.grpPartyGender.Name = "grpPartyGender"
        Me.grpPartyGender.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.grpPartyGender.Size = New System.Drawing.Size(208, 72)
        Me.grpPartyGender.Text = "Gender"
        '
        'LayoutControlItem26
        '
        Me.LayoutControlItem26.Control = Me.optFemale
        Me.LayoutControlItem26.CustomizationFormText = "optFemaleitem"
        Me.LayoutControlItem26.Location = New System.Drawing.Point(54, 0)
        Me.LayoutControlItem26.Name = "optFemaleitem"
        Me.LayoutControlItem26.Size = New System.Drawing.Size(148, 23)
        Me.LayoutControlItem26.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem26.TextVisible = False
        '
        'LayoutControlItem27
        '
        Me.LayoutControlItem27.Control = Me.optMale
        Me.LayoutControlItem27.CustomizationFormText = "optMaleitem"
        Me.LayoutControlItem27.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem27.Name = "optMaleitem"
        Me.LayoutControlItem27.Size = New System.Drawing.Size(54, 23)
        Me.LayoutControlItem27.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem27.TextVisible = False
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.optNA
        Me.LayoutControlItem7.CustomizationFormText = "LayoutControlItem7"
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 23)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(202, 23)
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem7.TextVisible = False
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.CustomizationFormText = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(0, 176)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(208, 84)
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem3
        '
        Me.EmptySpaceItem3.AllowHotTrack = False
        Me.EmptySpaceItem3.CustomizationFormText = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Location = New System.Drawing.Point(208, 104)
        Me.EmptySpaceItem3.Name = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Size = New System.Drawing.Size(10, 156)
        Me.EmptySpaceItem3.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.txtEmail
        Me.LayoutControlItem2.CustomizationFormText = "Email"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(230, 52)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(230, 26)
        Me.LayoutControlItem2.Text = "Email:"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(69, 15)
        '
        'LayoutDOB
        '
        Me.LayoutDOB.Control = Me.dtDOB
        Me.LayoutDOB.CustomizationFormText = "Date of birth:"
        Me.LayoutDOB.Location = New System.Drawing.Point(0, 78)
        Me.LayoutDOB.Name = "LayoutDOB"
        Me.LayoutDOB.Size = New System.Drawing.Size(230, 26)
        Me.LayoutDOB.Text = "Date of birth:"
        Me.LayoutDOB.TextSize = New System.Drawing.Size(69, 15)
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.txtRelationship
        Me.LayoutControlItem9.CustomizationFormText = "Relationship:"
        Me.LayoutControlItem9.Location = New System.Drawing.Point(230, 78)
        Me.LayoutControlItem9.Name = "txtRelationshipitem"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(230, 26)
        Me.LayoutControlItem9.Text = "Relationship:"
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(69, 15)
        '
        'LayoutControlItem14
        '
        Me.LayoutControlItem14.Control = Me.cmbPartyTypes
        Me.LayoutControlItem14.CustomizationFormText = "This party is the:"
        Me.LayoutControlItem14.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem14.Name = "LayoutControlItem14"
        Me.LayoutControlItem14.Size = New System.Drawing.Size(465, 26)
        Me.LayoutControlItem14.Text = "This party is the:"
        Me.LayoutControlItem14.TextSize = New System.Drawing.Size(86, 15)
        '
        'WizardPageOtherInfo
        '
        Me.WizardPageOtherInfo.Controls.Add(Me.grpCaseFileNumbers)
        Me.WizardPageOtherInfo.Controls.Add(Me.txtCaseEstateEstValue)
        Me.WizardPageOtherInfo.Controls.Add(Me.LabelControl7)
        Me.WizardPageOtherInfo.Controls.Add(Me.txtCaseDivision)
        Me.WizardPageOtherInfo.Controls.Add(Me.LabelControl4)
        Me.WizardPageOtherInfo.Name = "WizardPageOtherInfo"
        Me.WizardPageOtherInfo.Size = New System.Drawing.Size(691, 415)
        Me.WizardPageOtherInfo.Text = "Other Case Information"
        '
        'grpCaseFileNumbers
        '
        Me.grpCaseFileNumbers.BackColor = System.Drawing.Color.Transparent
        Me.grpCaseFileNumbers.Controls.Add(Me.btnDeleteCaseFileNumber)
        Me.grpCaseFileNumbers.Controls.Add(Me.btnAddCaseFileNumber)
        Me.grpCaseFileNumbers.Controls.Add(Me.lstCaseFileNumbers)
        Me.grpCaseFileNumbers.Controls.Add(Me.txtCaseFileNumber)
        Me.grpCaseFileNumbers.Location = New System.Drawing.Point(3, 59)
        Me.grpCaseFileNumbers.Name = "grpCaseFileNumbers"
        Me.grpCaseFileNumbers.Size = New System.Drawing.Size(437, 199)
        Me.grpCaseFileNumbers.TabIndex = 4
        Me.grpCaseFileNumbers.TabStop = False
        Me.grpCaseFileNumbers.Text = "Case File Numbers"
        '
        'btnDeleteCaseFileNumber
        '
        Me.btnDeleteCaseFileNumber.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteCaseFileNumber.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteCaseFileNumber.Appearance.Options.UseFont = True
        Me.btnDeleteCaseFileNumber.Location = New System.Drawing.Point(330, 163)
        Me.btnDeleteCaseFileNumber.Name = "btnDeleteCaseFileNumber"
        Me.btnDeleteCaseFileNumber.Size = New System.Drawing.Size(101, 30)
        Me.btnDeleteCaseFileNumber.TabIndex = 4
        Me.btnDeleteCaseFileNumber.Text = "Delete"
        '
        'btnAddCaseFileNumber
        '
        Me.btnAddCaseFileNumber.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddCaseFileNumber.Appearance.Options.UseFont = True
        Me.btnAddCaseFileNumber.Location = New System.Drawing.Point(138, 50)
        Me.btnAddCaseFileNumber.Name = "btnAddCaseFileNumber"
        Me.btnAddCaseFileNumber.Size = New System.Drawing.Size(59, 30)
        Me.btnAddCaseFileNumber.TabIndex = 3
        Me.btnAddCaseFileNumber.Text = "Add >"
        '
        'lstCaseFileNumbers
        '
        Me.lstCaseFileNumbers.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstCaseFileNumbers.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lstCaseFileNumbers.FullRowSelect = True
        Me.lstCaseFileNumbers.Location = New System.Drawing.Point(203, 22)
        Me.lstCaseFileNumbers.Name = "lstCaseFileNumbers"
        Me.lstCaseFileNumbers.Size = New System.Drawing.Size(228, 133)
        Me.lstCaseFileNumbers.TabIndex = 2
        Me.lstCaseFileNumbers.UseCompatibleStateImageBehavior = False
        Me.lstCaseFileNumbers.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Case File Number"
        Me.ColumnHeader1.Width = 211
        '
        'txtCaseFileNumber
        '
        Me.txtCaseFileNumber.Location = New System.Drawing.Point(6, 22)
        Me.txtCaseFileNumber.Name = "txtCaseFileNumber"
        Me.txtCaseFileNumber.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCaseFileNumber.Properties.Appearance.Options.UseFont = True
        Me.txtCaseFileNumber.Size = New System.Drawing.Size(191, 22)
        Me.txtCaseFileNumber.TabIndex = 1
        '
        'txtCaseEstateEstValue
        '
        Me.txtCaseEstateEstValue.Location = New System.Drawing.Point(179, 31)
        Me.txtCaseEstateEstValue.Name = "txtCaseEstateEstValue"
        Me.txtCaseEstateEstValue.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCaseEstateEstValue.Properties.Appearance.Options.UseFont = True
        Me.txtCaseEstateEstValue.Size = New System.Drawing.Size(177, 22)
        Me.txtCaseEstateEstValue.TabIndex = 3
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Location = New System.Drawing.Point(3, 34)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(154, 15)
        Me.LabelControl7.TabIndex = 2
        Me.LabelControl7.Text = "Estimated value of the estate:"
        '
        'txtCaseDivision
        '
        Me.txtCaseDivision.EditValue = "Town of"
        Me.txtCaseDivision.Location = New System.Drawing.Point(127, 3)
        Me.txtCaseDivision.Name = "txtCaseDivision"
        Me.txtCaseDivision.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCaseDivision.Properties.Appearance.Options.UseFont = True
        Me.txtCaseDivision.Size = New System.Drawing.Size(177, 22)
        Me.txtCaseDivision.TabIndex = 1
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(3, 6)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(106, 15)
        Me.LabelControl4.TabIndex = 0
        Me.LabelControl4.Text = "Probate court of the"
        '
        'tipWizard
        '
        Me.tipWizard.IsBalloon = True
        '
        'frmRIProbate
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(751, 583)
        Me.Controls.Add(Me.CaseWizard)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(767, 608)
        Me.Name = "frmRIProbate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "New Case - RI/Probate Law"
        CType(Me.CaseWizard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CaseWizard.ResumeLayout(False)
        Me.WizardPageCase.ResumeLayout(False)
        Me.grpCaseOptional.ResumeLayout(False)
        Me.grpCaseOptional.PerformLayout()
        CType(Me.txtCaseDocket.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCaseCounty.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCaseFolder.ResumeLayout(False)
        Me.grpCaseFolder.PerformLayout()
        CType(Me.txtCustomCaseFolder.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optDefaultCaseFolder.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optCustomCaseFolder.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCaseInfo.ResumeLayout(False)
        Me.grpCaseInfo.PerformLayout()
        Me.grpCaseStatus.ResumeLayout(False)
        CType(Me.optCaseInactive.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optCaseActive.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCaseAttorney.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaseName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardPageParties.ResumeLayout(False)
        CType(Me.PanelPartiesConvertedLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelPartiesConvertedLayout.ResumeLayout(False)
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPartyTypes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optNA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAlias1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDOD.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDOD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRelationship.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDOW.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDOW.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDOB.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDOB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optFemale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAlias2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optMale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAttorney.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DecedentInfoTabGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpAliases, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutDOW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutDOD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpPartyGender, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutDOB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardPageOtherInfo.ResumeLayout(False)
        Me.WizardPageOtherInfo.PerformLayout()
        Me.grpCaseFileNumbers.ResumeLayout(False)
        CType(Me.txtCaseFileNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaseEstateEstValue.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaseDivision.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
