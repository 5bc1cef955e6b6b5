Partial Class frmMAProbate
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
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
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem8 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions3 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim EditorButtonImageOptions4 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SuperToolTip9 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem8 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem9 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip10 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem9 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem10 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip11 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem10 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem11 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions5 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim EditorButtonImageOptions6 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim EditorButtonImageOptions7 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMAProbate))
        Dim SuperToolTip12 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem11 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem12 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip13 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem12 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem13 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions8 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SuperToolTip14 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem13 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem14 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip15 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem14 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem15 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip16 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem15 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem16 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.CaseWizard = New DevExpress.XtraWizard.WizardControl()
        Me.WizardPageCase = New DevExpress.XtraWizard.WelcomeWizardPage()
        Me.grpCaseOptional = New System.Windows.Forms.GroupBox()
        Me.txtTrustName = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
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
        Me.chkDomicileSame = New DevExpress.XtraEditors.CheckEdit()
        Me.cmbPartyTypes = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.txtAliases = New DevExpress.XtraEditors.TextEdit()
        Me.txtDomiciledAt = New DevExpress.XtraEditors.ButtonEdit()
        Me.dtDOWE = New DevExpress.XtraEditors.DateEdit()
        Me.optNA = New DevExpress.XtraEditors.CheckEdit()
        Me.dtDOE = New DevExpress.XtraEditors.DateEdit()
        Me.dtDOW = New DevExpress.XtraEditors.DateEdit()
        Me.txtAddress = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtPhone = New DevExpress.XtraEditors.TextEdit()
        Me.dtDOD = New DevExpress.XtraEditors.DateEdit()
        Me.txtRelationship = New DevExpress.XtraEditors.TextEdit()
        Me.lstParties = New System.Windows.Forms.ListView()
        Me.colName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colRole = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnDeleteParty = New DevExpress.XtraEditors.SimpleButton()
        Me.cmbName = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.dtDOB = New DevExpress.XtraEditors.DateEdit()
        Me.optFemale = New DevExpress.XtraEditors.CheckEdit()
        Me.optMale = New DevExpress.XtraEditors.CheckEdit()
        Me.txtAttorney = New DevExpress.XtraEditors.ButtonEdit()
        Me.btnSaveParty = New DevExpress.XtraEditors.SimpleButton()
        Me.btnClearFields = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem32 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem21 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem22 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SplitterItem1 = New DevExpress.XtraLayout.SplitterItem()
        Me.grpPartyTypes = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup4 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem13 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutDOB = New DevExpress.XtraLayout.LayoutControlItem()
        Me.grpPartyGender = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem30 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem31 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.DomiciledAtLayoutItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.AliasesControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.DecedentDatesGroup = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutDOW = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutDOWE = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutDOE = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutDOD = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem5 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.DomicileSameControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.tipWizard = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtEmail = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.CaseWizard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CaseWizard.SuspendLayout()
        Me.WizardPageCase.SuspendLayout()
        Me.grpCaseOptional.SuspendLayout()
        CType(Me.txtTrustName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.chkDomicileSame.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPartyTypes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAliases.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDomiciledAt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDOWE.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDOWE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optNA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDOE.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDOE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDOW.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDOW.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDOD.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDOD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRelationship.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDOB.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDOB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optFemale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optMale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAttorney.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpPartyTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutDOB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpPartyGender, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DomiciledAtLayoutItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AliasesControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DecedentDatesGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutDOW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutDOWE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutDOE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutDOD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DomicileSameControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CaseWizard
        '
        Me.CaseWizard.Controls.Add(Me.WizardPageCase)
        Me.CaseWizard.Controls.Add(Me.WizardPageParties)
        Me.CaseWizard.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CaseWizard.Location = New System.Drawing.Point(0, 0)
        Me.CaseWizard.Name = "CaseWizard"
        Me.CaseWizard.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.WizardPageCase, Me.WizardPageParties})
        Me.CaseWizard.Size = New System.Drawing.Size(769, 596)
        Me.CaseWizard.Text = "Case Interview Wizard - MA/Probate Law"
        Me.CaseWizard.UseCancelButton = False
        Me.CaseWizard.WizardStyle = DevExpress.XtraWizard.WizardStyle.WizardAero
        '
        'WizardPageCase
        '
        Me.WizardPageCase.Controls.Add(Me.grpCaseOptional)
        Me.WizardPageCase.Controls.Add(Me.grpCaseFolder)
        Me.WizardPageCase.Controls.Add(Me.grpCaseInfo)
        Me.WizardPageCase.Name = "WizardPageCase"
        Me.WizardPageCase.Size = New System.Drawing.Size(709, 428)
        Me.WizardPageCase.Text = "Case Information"
        '
        'grpCaseOptional
        '
        Me.grpCaseOptional.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpCaseOptional.BackColor = System.Drawing.Color.Transparent
        Me.grpCaseOptional.Controls.Add(Me.txtTrustName)
        Me.grpCaseOptional.Controls.Add(Me.LabelControl4)
        Me.grpCaseOptional.Controls.Add(Me.txtCaseDocket)
        Me.grpCaseOptional.Controls.Add(Me.LabelControl2)
        Me.grpCaseOptional.Controls.Add(Me.LabelControl1)
        Me.grpCaseOptional.Controls.Add(Me.cmbCaseCounty)
        Me.grpCaseOptional.Location = New System.Drawing.Point(3, 157)
        Me.grpCaseOptional.Name = "grpCaseOptional"
        Me.grpCaseOptional.Size = New System.Drawing.Size(697, 100)
        Me.grpCaseOptional.TabIndex = 1
        Me.grpCaseOptional.TabStop = False
        Me.grpCaseOptional.Text = "Case && Court Information (Optional)"
        '
        'txtTrustName
        '
        Me.txtTrustName.Location = New System.Drawing.Point(378, 22)
        Me.txtTrustName.Name = "txtTrustName"
        Me.txtTrustName.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTrustName.Properties.Appearance.Options.UseFont = True
        Me.txtTrustName.Size = New System.Drawing.Size(288, 22)
        Me.txtTrustName.TabIndex = 5
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(269, 25)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(103, 15)
        Me.LabelControl4.TabIndex = 4
        Me.LabelControl4.Text = "Trust name (if any):"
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
        Me.cmbCaseCounty.Properties.Items.AddRange(New Object() {"Barnstable", "Berkshire", "Bristol", "Dukes", "Essex", "Franklin", "Hampden", "Hampshire", "Middlesex", "Nantucket", "Norfolk", "Plymouth", "Suffolk", "Worcester"})
        Me.cmbCaseCounty.Properties.Sorted = True
        Me.cmbCaseCounty.Size = New System.Drawing.Size(151, 22)
        Me.cmbCaseCounty.TabIndex = 1
        '
        'grpCaseFolder
        '
        Me.grpCaseFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpCaseFolder.BackColor = System.Drawing.Color.Transparent
        Me.grpCaseFolder.Controls.Add(Me.txtCustomCaseFolder)
        Me.grpCaseFolder.Controls.Add(Me.lblCustomCaseFolder)
        Me.grpCaseFolder.Controls.Add(Me.optDefaultCaseFolder)
        Me.grpCaseFolder.Controls.Add(Me.optCustomCaseFolder)
        Me.grpCaseFolder.Location = New System.Drawing.Point(3, 284)
        Me.grpCaseFolder.Name = "grpCaseFolder"
        Me.grpCaseFolder.Size = New System.Drawing.Size(697, 128)
        Me.grpCaseFolder.TabIndex = 2
        Me.grpCaseFolder.TabStop = False
        Me.grpCaseFolder.Text = "Where will files for this case be saved?"
        '
        'txtCustomCaseFolder
        '
        Me.txtCustomCaseFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCustomCaseFolder.Location = New System.Drawing.Point(8, 97)
        Me.txtCustomCaseFolder.Name = "txtCustomCaseFolder"
        Me.txtCustomCaseFolder.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustomCaseFolder.Properties.Appearance.Options.UseFont = True
        Me.txtCustomCaseFolder.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Browse...", -1, True, True, False, EditorButtonImageOptions1)})
        Me.txtCustomCaseFolder.Properties.ReadOnly = True
        Me.txtCustomCaseFolder.Size = New System.Drawing.Size(676, 22)
        ToolTipTitleItem1.Text = "Custom Case Folder Location"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "The location of where documents created by TurboLaw for this case will be saved." &
    " Click the ""Browse"" button to choose a folder. (You can choose any folder you wa" &
    "nt.)"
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
        Me.optDefaultCaseFolder.Properties.Caption = "I want TurboLaw to manage where this case's files will be saved."
        Me.optDefaultCaseFolder.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optDefaultCaseFolder.Properties.RadioGroupIndex = 1
        Me.optDefaultCaseFolder.Size = New System.Drawing.Size(495, 19)
        ToolTipTitleItem2.Text = "Default Case Folder"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "TurboLaw will choose where the documents you create for this case are saved."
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
        Me.optCustomCaseFolder.Size = New System.Drawing.Size(495, 19)
        ToolTipTitleItem3.Text = "Custom Case Folder"
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "You can choose where TurboLaw will save the documents you create for this case (t" &
    "hey will still be visible and available in TurboLaw). You can choose any folder " &
    "you want."
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.optCustomCaseFolder.SuperTip = SuperToolTip3
        Me.optCustomCaseFolder.TabIndex = 1
        Me.optCustomCaseFolder.TabStop = False
        '
        'grpCaseInfo
        '
        Me.grpCaseInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpCaseInfo.BackColor = System.Drawing.Color.Transparent
        Me.grpCaseInfo.Controls.Add(Me.grpCaseStatus)
        Me.grpCaseInfo.Controls.Add(Me.LabelControl5)
        Me.grpCaseInfo.Controls.Add(Me.cmbCaseAttorney)
        Me.grpCaseInfo.Controls.Add(Me.LabelControl6)
        Me.grpCaseInfo.Controls.Add(Me.txtCaseName)
        Me.grpCaseInfo.Location = New System.Drawing.Point(3, 3)
        Me.grpCaseInfo.Name = "grpCaseInfo"
        Me.grpCaseInfo.Size = New System.Drawing.Size(697, 148)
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
        Me.grpCaseStatus.Location = New System.Drawing.Point(575, 70)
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
        ToolTipItem4.Text = "Select an attorney from your firm. This case will be assigned to the attorney you" &
    " select."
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
        Me.txtCaseName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCaseName.Location = New System.Drawing.Point(80, 19)
        Me.txtCaseName.Name = "txtCaseName"
        Me.txtCaseName.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCaseName.Properties.Appearance.Options.UseFont = True
        Me.txtCaseName.Size = New System.Drawing.Size(604, 22)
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
        Me.WizardPageParties.Size = New System.Drawing.Size(709, 428)
        Me.WizardPageParties.Text = "Parties involved in this case"
        '
        'PanelPartiesConvertedLayout
        '
        Me.PanelPartiesConvertedLayout.AllowCustomization = False
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.txtEmail)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.chkDomicileSame)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.cmbPartyTypes)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.txtAliases)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.txtDomiciledAt)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.dtDOWE)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.optNA)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.dtDOE)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.dtDOW)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.txtAddress)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.txtPhone)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.dtDOD)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.txtRelationship)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.lstParties)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.btnDeleteParty)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.cmbName)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.dtDOB)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.optFemale)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.optMale)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.txtAttorney)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.btnSaveParty)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.btnClearFields)
        Me.PanelPartiesConvertedLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelPartiesConvertedLayout.Location = New System.Drawing.Point(0, 0)
        Me.PanelPartiesConvertedLayout.Name = "PanelPartiesConvertedLayout"
        Me.PanelPartiesConvertedLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Nullable(Of System.Drawing.Rectangle)(New System.Drawing.Rectangle(392, 313, 250, 350))
        Me.PanelPartiesConvertedLayout.Root = Me.LayoutControlGroup1
        Me.PanelPartiesConvertedLayout.Size = New System.Drawing.Size(709, 428)
        Me.PanelPartiesConvertedLayout.TabIndex = 0
        '
        'chkDomicileSame
        '
        Me.chkDomicileSame.Location = New System.Drawing.Point(2, 106)
        Me.chkDomicileSame.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.chkDomicileSame.Name = "chkDomicileSame"
        Me.chkDomicileSame.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDomicileSame.Properties.Appearance.Options.UseFont = True
        Me.chkDomicileSame.Properties.Caption = "Domicile is the same address"
        Me.chkDomicileSame.Size = New System.Drawing.Size(424, 19)
        Me.chkDomicileSame.StyleController = Me.PanelPartiesConvertedLayout
        ToolTipItem6.Text = "Check this box to use the same address for the decedent's domicile."
        SuperToolTip6.Items.Add(ToolTipItem6)
        Me.chkDomicileSame.SuperTip = SuperToolTip6
        Me.chkDomicileSame.TabIndex = 4
        '
        'cmbPartyTypes
        '
        Me.cmbPartyTypes.EditValue = ""
        Me.cmbPartyTypes.Location = New System.Drawing.Point(71, 2)
        Me.cmbPartyTypes.Name = "cmbPartyTypes"
        Me.cmbPartyTypes.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPartyTypes.Properties.Appearance.Options.UseFont = True
        Me.cmbPartyTypes.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPartyTypes.Properties.DropDownRows = 16
        Me.cmbPartyTypes.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.CheckedListBoxItem() {New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Administrator", "Administrator"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Beneficiary", "Trust Beneficiary"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Conservator", "Conservator"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Decedent", "Decedent"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Decedent Heir", "Decedent's Heir"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Devisee", "Devisee"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Executor", "Executor"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Fiduciary", "Fiduciary"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Guardian", "Guardian"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Incapacitated Person", "Incapacitated Person"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Father", "Parent/Father (of Minor)"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Mother", "Parent/Mother (of Minor)"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Personal Representative", "Personal Representative"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Physician", "Physician"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Proposed Conservator", "Proposed Conservator"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Proposed Guardian", "Proposed Guardian"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Proposed Ward", "Proposed Ward"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Protected Person", "Protected Person"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Psychologist", "Psychologist"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Settlor", "Settlor"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Social Worker", "Social Worker"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Special Personal Representative", "Special Personal Representative"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Spouse", "Spouse"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Testator", "Testator"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Trustee", "Trustee"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Ward", "Ward"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Ward Heir", "Ward Heir"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Other", "Other")})
        Me.cmbPartyTypes.Properties.SelectAllItemVisible = False
        Me.cmbPartyTypes.Size = New System.Drawing.Size(355, 22)
        Me.cmbPartyTypes.StyleController = Me.PanelPartiesConvertedLayout
        ToolTipTitleItem6.Text = "Party Roles"
        ToolTipItem7.LeftIndent = 6
        ToolTipItem7.Text = "Select the role(s) that this party has in the case by checking the appropriate bo" &
    "xes."
        SuperToolTip7.Items.Add(ToolTipTitleItem6)
        SuperToolTip7.Items.Add(ToolTipItem7)
        Me.cmbPartyTypes.SuperTip = SuperToolTip7
        Me.cmbPartyTypes.TabIndex = 0
        '
        'txtAliases
        '
        Me.txtAliases.Location = New System.Drawing.Point(75, 54)
        Me.txtAliases.Name = "txtAliases"
        Me.txtAliases.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAliases.Properties.Appearance.Options.UseFont = True
        Me.txtAliases.Size = New System.Drawing.Size(351, 22)
        Me.txtAliases.StyleController = Me.PanelPartiesConvertedLayout
        Me.txtAliases.TabIndex = 2
        '
        'txtDomiciledAt
        '
        Me.txtDomiciledAt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDomiciledAt.Location = New System.Drawing.Point(75, 129)
        Me.txtDomiciledAt.Name = "txtDomiciledAt"
        Me.txtDomiciledAt.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDomiciledAt.Properties.Appearance.Options.UseFont = True
        Me.txtDomiciledAt.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions2)})
        Me.txtDomiciledAt.Properties.ReadOnly = True
        Me.txtDomiciledAt.Size = New System.Drawing.Size(351, 22)
        Me.txtDomiciledAt.StyleController = Me.PanelPartiesConvertedLayout
        ToolTipTitleItem7.Text = "Party Address"
        ToolTipItem8.LeftIndent = 6
        ToolTipItem8.Text = "Click to enter or edit the address of the party."
        SuperToolTip8.Items.Add(ToolTipTitleItem7)
        SuperToolTip8.Items.Add(ToolTipItem8)
        Me.txtDomiciledAt.SuperTip = SuperToolTip8
        Me.txtDomiciledAt.TabIndex = 5
        '
        'dtDOWE
        '
        Me.dtDOWE.EditValue = Nothing
        Me.dtDOWE.Location = New System.Drawing.Point(261, 306)
        Me.dtDOWE.Name = "dtDOWE"
        Me.dtDOWE.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDOWE.Properties.Appearance.Options.UseFont = True
        Me.dtDOWE.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtDOWE.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtDOWE.Size = New System.Drawing.Size(162, 22)
        Me.dtDOWE.StyleController = Me.PanelPartiesConvertedLayout
        Me.dtDOWE.TabIndex = 16
        '
        'optNA
        '
        Me.optNA.EditValue = True
        Me.optNA.Location = New System.Drawing.Point(5, 251)
        Me.optNA.Name = "optNA"
        Me.optNA.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optNA.Properties.Appearance.Options.UseFont = True
        Me.optNA.Properties.Caption = "N/A"
        Me.optNA.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optNA.Properties.RadioGroupIndex = 1
        Me.optNA.Size = New System.Drawing.Size(125, 19)
        Me.optNA.StyleController = Me.PanelPartiesConvertedLayout
        Me.optNA.TabIndex = 12
        '
        'dtDOE
        '
        Me.dtDOE.EditValue = Nothing
        Me.dtDOE.Location = New System.Drawing.Point(261, 280)
        Me.dtDOE.Name = "dtDOE"
        Me.dtDOE.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDOE.Properties.Appearance.Options.UseFont = True
        Me.dtDOE.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtDOE.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtDOE.Size = New System.Drawing.Size(162, 22)
        Me.dtDOE.StyleController = Me.PanelPartiesConvertedLayout
        Me.dtDOE.TabIndex = 15
        '
        'dtDOW
        '
        Me.dtDOW.EditValue = Nothing
        Me.dtDOW.Location = New System.Drawing.Point(261, 254)
        Me.dtDOW.Name = "dtDOW"
        Me.dtDOW.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDOW.Properties.Appearance.Options.UseFont = True
        Me.dtDOW.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtDOW.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtDOW.Size = New System.Drawing.Size(162, 22)
        Me.dtDOW.StyleController = Me.PanelPartiesConvertedLayout
        Me.dtDOW.TabIndex = 14
        '
        'txtAddress
        '
        Me.txtAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAddress.Location = New System.Drawing.Point(75, 80)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress.Properties.Appearance.Options.UseFont = True
        EditorButtonImageOptions4.Image = My.Resources.Resources.vcard
        ToolTipTitleItem8.Text = "Use Existing Address"
        ToolTipItem9.Appearance.Image = My.Resources.Resources.vcard
        ToolTipItem9.Appearance.Options.UseImage = True
        ToolTipItem9.Image = My.Resources.Resources.vcard
        ToolTipItem9.LeftIndent = 6
        ToolTipItem9.Text = "Click to choose an address you've entered previously for a different party."
        SuperToolTip9.Items.Add(ToolTipTitleItem8)
        SuperToolTip9.Items.Add(ToolTipItem9)
        Me.txtAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions3), New DevExpress.XtraEditors.Controls.EditorButton(EditorButtonImageOptions4, DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, SuperToolTip9)})
        Me.txtAddress.Properties.ReadOnly = True
        Me.txtAddress.Size = New System.Drawing.Size(351, 22)
        Me.txtAddress.StyleController = Me.PanelPartiesConvertedLayout
        ToolTipTitleItem9.Text = "Party Address"
        ToolTipItem10.LeftIndent = 6
        ToolTipItem10.Text = "Click to enter or edit the address of the party."
        SuperToolTip10.Items.Add(ToolTipTitleItem9)
        SuperToolTip10.Items.Add(ToolTipItem10)
        Me.txtAddress.SuperTip = SuperToolTip10
        Me.txtAddress.TabIndex = 3
        '
        'txtPhone
        '
        Me.txtPhone.Location = New System.Drawing.Point(75, 155)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhone.Properties.Appearance.Options.UseFont = True
        Me.txtPhone.Size = New System.Drawing.Size(137, 22)
        Me.txtPhone.StyleController = Me.PanelPartiesConvertedLayout
        Me.txtPhone.TabIndex = 6
        '
        'dtDOD
        '
        Me.dtDOD.EditValue = Nothing
        Me.dtDOD.Location = New System.Drawing.Point(261, 228)
        Me.dtDOD.Name = "dtDOD"
        Me.dtDOD.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDOD.Properties.Appearance.Options.UseFont = True
        Me.dtDOD.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtDOD.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtDOD.Size = New System.Drawing.Size(162, 22)
        Me.dtDOD.StyleController = Me.PanelPartiesConvertedLayout
        Me.dtDOD.TabIndex = 13
        Me.dtDOD.Visible = False
        '
        'txtRelationship
        '
        Me.txtRelationship.Location = New System.Drawing.Point(289, 181)
        Me.txtRelationship.Name = "txtRelationship"
        Me.txtRelationship.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelationship.Properties.Appearance.Options.UseFont = True
        Me.txtRelationship.Size = New System.Drawing.Size(137, 22)
        Me.txtRelationship.StyleController = Me.PanelPartiesConvertedLayout
        Me.txtRelationship.TabIndex = 9
        '
        'lstParties
        '
        Me.lstParties.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstParties.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colName, Me.colRole})
        Me.lstParties.FullRowSelect = True
        Me.lstParties.HideSelection = False
        Me.lstParties.Location = New System.Drawing.Point(435, 2)
        Me.lstParties.Name = "lstParties"
        Me.lstParties.Size = New System.Drawing.Size(255, 389)
        Me.lstParties.TabIndex = 20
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
        'btnDeleteParty
        '
        Me.btnDeleteParty.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteParty.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteParty.Appearance.Options.UseFont = True
        Me.btnDeleteParty.ImageOptions.Image = My.Resources.Resources.cross
        Me.btnDeleteParty.Location = New System.Drawing.Point(435, 395)
        Me.btnDeleteParty.Name = "btnDeleteParty"
        Me.btnDeleteParty.Size = New System.Drawing.Size(255, 34)
        Me.btnDeleteParty.StyleController = Me.PanelPartiesConvertedLayout
        ToolTipTitleItem10.Appearance.Image = My.Resources.Resources.cross
        ToolTipTitleItem10.Appearance.Options.UseImage = True
        ToolTipTitleItem10.Image = My.Resources.Resources.cross
        ToolTipTitleItem10.Text = "Delete Party"
        ToolTipItem11.LeftIndent = 6
        ToolTipItem11.Text = "Deletes the selected party (or parties) permanently from this case."
        SuperToolTip11.Items.Add(ToolTipTitleItem10)
        SuperToolTip11.Items.Add(ToolTipItem11)
        Me.btnDeleteParty.SuperTip = SuperToolTip11
        Me.btnDeleteParty.TabIndex = 21
        Me.btnDeleteParty.Text = "Delete Party"
        '
        'cmbName
        '
        Me.cmbName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbName.Location = New System.Drawing.Point(75, 28)
        Me.cmbName.Name = "cmbName"
        Me.cmbName.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbName.Properties.Appearance.Options.UseFont = True
        EditorButtonImageOptions7.Image = CType(resources.GetObject("EditorButtonImageOptions7.Image"), System.Drawing.Image)
        ToolTipTitleItem11.Text = "Choose Existing Party"
        ToolTipItem12.Appearance.Image = My.Resources.Resources.group
        ToolTipItem12.Appearance.Options.UseImage = True
        ToolTipItem12.Image = My.Resources.Resources.group
        ToolTipItem12.LeftIndent = 6
        ToolTipItem12.Text = "Click to choose a party you've entered previously."
        SuperToolTip12.Items.Add(ToolTipTitleItem11)
        SuperToolTip12.Items.Add(ToolTipItem12)
        Me.cmbName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, False, False, EditorButtonImageOptions5), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions6), New DevExpress.XtraEditors.Controls.EditorButton(EditorButtonImageOptions7, DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, SuperToolTip12)})
        Me.cmbName.Properties.ReadOnly = True
        Me.cmbName.Size = New System.Drawing.Size(351, 22)
        Me.cmbName.StyleController = Me.PanelPartiesConvertedLayout
        ToolTipTitleItem12.Text = "Party Name"
        ToolTipItem13.LeftIndent = 6
        ToolTipItem13.Text = "Click to enter or edit the name of the party."
        SuperToolTip13.Items.Add(ToolTipTitleItem12)
        SuperToolTip13.Items.Add(ToolTipItem13)
        Me.cmbName.SuperTip = SuperToolTip13
        Me.cmbName.TabIndex = 1
        '
        'dtDOB
        '
        Me.dtDOB.EditValue = Nothing
        Me.dtDOB.Location = New System.Drawing.Point(75, 181)
        Me.dtDOB.Name = "dtDOB"
        Me.dtDOB.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDOB.Properties.Appearance.Options.UseFont = True
        Me.dtDOB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtDOB.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtDOB.Size = New System.Drawing.Size(137, 22)
        Me.dtDOB.StyleController = Me.PanelPartiesConvertedLayout
        Me.dtDOB.TabIndex = 8
        '
        'optFemale
        '
        Me.optFemale.Location = New System.Drawing.Point(62, 228)
        Me.optFemale.Name = "optFemale"
        Me.optFemale.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFemale.Properties.Appearance.Options.UseFont = True
        Me.optFemale.Properties.Caption = "Female"
        Me.optFemale.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFemale.Properties.RadioGroupIndex = 1
        Me.optFemale.Size = New System.Drawing.Size(68, 19)
        Me.optFemale.StyleController = Me.PanelPartiesConvertedLayout
        Me.optFemale.TabIndex = 11
        Me.optFemale.TabStop = False
        '
        'optMale
        '
        Me.optMale.Location = New System.Drawing.Point(5, 228)
        Me.optMale.Name = "optMale"
        Me.optMale.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optMale.Properties.Appearance.Options.UseFont = True
        Me.optMale.Properties.Caption = "Male"
        Me.optMale.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optMale.Properties.RadioGroupIndex = 1
        Me.optMale.Size = New System.Drawing.Size(53, 19)
        Me.optMale.StyleController = Me.PanelPartiesConvertedLayout
        Me.optMale.TabIndex = 10
        Me.optMale.TabStop = False
        '
        'txtAttorney
        '
        Me.txtAttorney.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAttorney.Location = New System.Drawing.Point(5, 366)
        Me.txtAttorney.Name = "txtAttorney"
        Me.txtAttorney.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAttorney.Properties.Appearance.Options.UseFont = True
        Me.txtAttorney.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Choose...", -1, True, True, False, EditorButtonImageOptions8)})
        Me.txtAttorney.Properties.ReadOnly = True
        Me.txtAttorney.Size = New System.Drawing.Size(418, 22)
        Me.txtAttorney.StyleController = Me.PanelPartiesConvertedLayout
        ToolTipTitleItem13.Text = "Attorney Representing this Party"
        ToolTipItem14.LeftIndent = 6
        ToolTipItem14.Text = "Click the ""Choose"" button to select the attorney (if any) that is representing t" &
    "his party in this case."
        SuperToolTip14.Items.Add(ToolTipTitleItem13)
        SuperToolTip14.Items.Add(ToolTipItem14)
        Me.txtAttorney.SuperTip = SuperToolTip14
        Me.txtAttorney.TabIndex = 17
        '
        'btnSaveParty
        '
        Me.btnSaveParty.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveParty.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveParty.Appearance.Options.UseFont = True
        Me.btnSaveParty.ImageOptions.Image = My.Resources.Resources.disk
        Me.btnSaveParty.Location = New System.Drawing.Point(119, 395)
        Me.btnSaveParty.Name = "btnSaveParty"
        Me.btnSaveParty.Size = New System.Drawing.Size(307, 34)
        Me.btnSaveParty.StyleController = Me.PanelPartiesConvertedLayout
        ToolTipTitleItem14.Appearance.Image = My.Resources.Resources.disk
        ToolTipTitleItem14.Appearance.Options.UseImage = True
        ToolTipTitleItem14.Image = My.Resources.Resources.disk
        ToolTipTitleItem14.Text = "Save Party"
        ToolTipItem15.LeftIndent = 6
        ToolTipItem15.Text = "Saves the currently displayed party."
        SuperToolTip15.Items.Add(ToolTipTitleItem14)
        SuperToolTip15.Items.Add(ToolTipItem15)
        Me.btnSaveParty.SuperTip = SuperToolTip15
        Me.btnSaveParty.TabIndex = 19
        Me.btnSaveParty.Text = "Save Party"
        '
        'btnClearFields
        '
        Me.btnClearFields.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClearFields.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearFields.Appearance.Options.UseFont = True
        Me.btnClearFields.ImageOptions.Image = My.Resources.Resources.agt_action_fail_16
        Me.btnClearFields.Location = New System.Drawing.Point(2, 395)
        Me.btnClearFields.Name = "btnClearFields"
        Me.btnClearFields.Size = New System.Drawing.Size(113, 34)
        Me.btnClearFields.StyleController = Me.PanelPartiesConvertedLayout
        ToolTipTitleItem15.Appearance.Image = My.Resources.Resources.agt_action_fail_16
        ToolTipTitleItem15.Appearance.Options.UseImage = True
        ToolTipTitleItem15.Image = My.Resources.Resources.agt_action_fail_16
        ToolTipTitleItem15.Text = "Clear Fields"
        ToolTipItem16.LeftIndent = 6
        ToolTipItem16.Text = "Clears the fields and canceles any changes you have made to the currently display" &
    "ed party (if any)."
        SuperToolTip16.Items.Add(ToolTipTitleItem15)
        SuperToolTip16.Items.Add(ToolTipItem16)
        Me.btnClearFields.SuperTip = SuperToolTip16
        Me.btnClearFields.TabIndex = 18
        Me.btnClearFields.Text = "Clear Fields"
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup1.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlGroup1.CustomizationFormText = "Root"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem10, Me.LayoutControlItem11, Me.LayoutControlGroup3, Me.LayoutControlItem21, Me.LayoutControlItem22, Me.SplitterItem1, Me.grpPartyTypes, Me.LayoutControlGroup4})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(692, 431)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.lstParties
        Me.LayoutControlItem10.CustomizationFormText = "lstPartiesitem"
        Me.LayoutControlItem10.Location = New System.Drawing.Point(433, 0)
        Me.LayoutControlItem10.Name = "lstPartiesitem"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(259, 393)
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem10.TextVisible = False
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.btnDeleteParty
        Me.LayoutControlItem11.CustomizationFormText = "btnDeletePartyitem"
        Me.LayoutControlItem11.Location = New System.Drawing.Point(433, 393)
        Me.LayoutControlItem11.MaxSize = New System.Drawing.Size(0, 38)
        Me.LayoutControlItem11.MinSize = New System.Drawing.Size(97, 38)
        Me.LayoutControlItem11.Name = "btnDeletePartyitem"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(259, 38)
        Me.LayoutControlItem11.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem11.TextVisible = False
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.CustomizationFormText = "Attorney representing this party"
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem32})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 343)
        Me.LayoutControlGroup3.Name = "grpPartyAttorneyitem"
        Me.LayoutControlGroup3.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(428, 50)
        Me.LayoutControlGroup3.Text = "Attorney representing this party"
        '
        'LayoutControlItem32
        '
        Me.LayoutControlItem32.Control = Me.txtAttorney
        Me.LayoutControlItem32.CustomizationFormText = "txtAttorneyitem"
        Me.LayoutControlItem32.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem32.Name = "txtAttorneyitem"
        Me.LayoutControlItem32.Size = New System.Drawing.Size(422, 26)
        Me.LayoutControlItem32.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem32.TextVisible = False
        '
        'LayoutControlItem21
        '
        Me.LayoutControlItem21.Control = Me.btnSaveParty
        Me.LayoutControlItem21.CustomizationFormText = "btnSavePartyitem"
        Me.LayoutControlItem21.Location = New System.Drawing.Point(117, 393)
        Me.LayoutControlItem21.MaxSize = New System.Drawing.Size(0, 38)
        Me.LayoutControlItem21.MinSize = New System.Drawing.Size(88, 38)
        Me.LayoutControlItem21.Name = "btnSavePartyitem"
        Me.LayoutControlItem21.Size = New System.Drawing.Size(311, 38)
        Me.LayoutControlItem21.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem21.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem21.TextVisible = False
        '
        'LayoutControlItem22
        '
        Me.LayoutControlItem22.Control = Me.btnClearFields
        Me.LayoutControlItem22.CustomizationFormText = "btnClearFieldsitem"
        Me.LayoutControlItem22.Location = New System.Drawing.Point(0, 393)
        Me.LayoutControlItem22.MaxSize = New System.Drawing.Size(0, 38)
        Me.LayoutControlItem22.MinSize = New System.Drawing.Size(94, 38)
        Me.LayoutControlItem22.Name = "btnClearFieldsitem"
        Me.LayoutControlItem22.Size = New System.Drawing.Size(117, 38)
        Me.LayoutControlItem22.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem22.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem22.TextVisible = False
        '
        'SplitterItem1
        '
        Me.SplitterItem1.AllowHotTrack = True
        Me.SplitterItem1.CustomizationFormText = "SplitterItem1"
        Me.SplitterItem1.Location = New System.Drawing.Point(428, 0)
        Me.SplitterItem1.Name = "SplitterItem1"
        Me.SplitterItem1.Size = New System.Drawing.Size(5, 431)
        '
        'grpPartyTypes
        '
        Me.grpPartyTypes.CustomizationFormText = "grpPartyTypes"
        Me.grpPartyTypes.GroupBordersVisible = False
        Me.grpPartyTypes.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1})
        Me.grpPartyTypes.Location = New System.Drawing.Point(0, 0)
        Me.grpPartyTypes.Name = "grpPartyTypes"
        Me.grpPartyTypes.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignLocal
        Me.grpPartyTypes.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.grpPartyTypes.Size = New System.Drawing.Size(428, 26)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlItem1.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlItem1.Control = Me.cmbPartyTypes
        Me.LayoutControlItem1.CustomizationFormText = "This party is:"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(428, 26)
        Me.LayoutControlItem1.Text = "This party is:"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(66, 15)
        '
        'LayoutControlGroup4
        '
        Me.LayoutControlGroup4.CustomizationFormText = "LayoutControlGroup4"
        Me.LayoutControlGroup4.GroupBordersVisible = False
        Me.LayoutControlGroup4.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem13, Me.LayoutControlItem4, Me.LayoutControlItem7, Me.grpPartyGender, Me.DomiciledAtLayoutItem, Me.AliasesControlItem, Me.DecedentDatesGroup, Me.LayoutControlItem9, Me.EmptySpaceItem2, Me.EmptySpaceItem5, Me.DomicileSameControlItem, Me.LayoutDOB, Me.LayoutControlItem2})
        Me.LayoutControlGroup4.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlGroup4.Name = "LayoutControlGroup4"
        Me.LayoutControlGroup4.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignLocal
        Me.LayoutControlGroup4.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup4.Size = New System.Drawing.Size(428, 317)
        '
        'LayoutControlItem13
        '
        Me.LayoutControlItem13.Control = Me.cmbName
        Me.LayoutControlItem13.CustomizationFormText = "Name:"
        Me.LayoutControlItem13.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem13.Name = "cmbNameitem"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(428, 26)
        Me.LayoutControlItem13.Text = "Name:"
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(70, 15)
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.txtAddress
        Me.LayoutControlItem4.CustomizationFormText = "Address:"
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 52)
        Me.LayoutControlItem4.Name = "txtAddressitem"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(428, 26)
        Me.LayoutControlItem4.Text = "Address:"
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(70, 15)
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.txtPhone
        Me.LayoutControlItem7.CustomizationFormText = "Phone:"
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 127)
        Me.LayoutControlItem7.Name = "txtPhoneitem"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(214, 26)
        Me.LayoutControlItem7.Text = "Phone:"
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(70, 15)
        '
        'LayoutDOB
        '
        Me.LayoutDOB.Control = Me.dtDOB
        Me.LayoutDOB.CustomizationFormText = "Date of birth:"
        Me.LayoutDOB.Location = New System.Drawing.Point(0, 153)
        Me.LayoutDOB.Name = "LayoutDOB"
        Me.LayoutDOB.Size = New System.Drawing.Size(214, 26)
        Me.LayoutDOB.Text = "Date of birth:"
        Me.LayoutDOB.TextSize = New System.Drawing.Size(70, 15)
        '
        'grpPartyGender
        '
        Me.grpPartyGender.CustomizationFormText = "Gender"
        Me.grpPartyGender.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem30, Me.LayoutControlItem31, Me.LayoutControlItem8})
        Me.grpPartyGender.Location = New System.Drawing.Point(0, 179)
        Me.grpPartyGender.Name = "grpPartyGender"
        Me.grpPartyGender.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.grpPartyGender.Size = New System.Drawing.Size(135, 70)
        Me.grpPartyGender.Text = "Gender"
        '
        'LayoutControlItem30
        '
        Me.LayoutControlItem30.Control = Me.optFemale
        Me.LayoutControlItem30.CustomizationFormText = "optFemaleitem"
        Me.LayoutControlItem30.Location = New System.Drawing.Point(57, 0)
        Me.LayoutControlItem30.Name = "optFemaleitem"
        Me.LayoutControlItem30.Size = New System.Drawing.Size(72, 23)
        Me.LayoutControlItem30.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem30.TextVisible = False
        '
        'LayoutControlItem31
        '
        Me.LayoutControlItem31.Control = Me.optMale
        Me.LayoutControlItem31.CustomizationFormText = "optMaleitem"
        Me.LayoutControlItem31.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem31.Name = "optMaleitem"
        Me.LayoutControlItem31.Size = New System.Drawing.Size(57, 23)
        Me.LayoutControlItem31.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem31.TextVisible = False
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.optNA
        Me.LayoutControlItem8.CustomizationFormText = "LayoutControlItem8"
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 23)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(129, 23)
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = False
        '
        'DomiciledAtLayoutItem
        '
        Me.DomiciledAtLayoutItem.Control = Me.txtDomiciledAt
        Me.DomiciledAtLayoutItem.CustomizationFormText = "Domiciled at:"
        Me.DomiciledAtLayoutItem.Location = New System.Drawing.Point(0, 101)
        Me.DomiciledAtLayoutItem.Name = "DomiciledAtLayoutItem"
        Me.DomiciledAtLayoutItem.Size = New System.Drawing.Size(428, 26)
        Me.DomiciledAtLayoutItem.Text = "Domiciled at:"
        Me.DomiciledAtLayoutItem.TextSize = New System.Drawing.Size(70, 15)
        Me.DomiciledAtLayoutItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'AliasesControlItem
        '
        Me.AliasesControlItem.Control = Me.txtAliases
        Me.AliasesControlItem.CustomizationFormText = "Aliases:"
        Me.AliasesControlItem.Location = New System.Drawing.Point(0, 26)
        Me.AliasesControlItem.Name = "AliasesControlItem"
        Me.AliasesControlItem.Size = New System.Drawing.Size(428, 26)
        Me.AliasesControlItem.Text = "Aliases:"
        Me.AliasesControlItem.TextSize = New System.Drawing.Size(70, 15)
        Me.AliasesControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'DecedentDatesGroup
        '
        Me.DecedentDatesGroup.CustomizationFormText = "Other Dates"
        Me.DecedentDatesGroup.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutDOW, Me.LayoutDOWE, Me.LayoutDOE, Me.LayoutDOD})
        Me.DecedentDatesGroup.Location = New System.Drawing.Point(135, 179)
        Me.DecedentDatesGroup.Name = "DecedentDatesGroup"
        Me.DecedentDatesGroup.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.DecedentDatesGroup.Size = New System.Drawing.Size(293, 128)
        Me.DecedentDatesGroup.Text = "Other Dates"
        '
        'LayoutDOW
        '
        Me.LayoutDOW.Control = Me.dtDOW
        Me.LayoutDOW.CustomizationFormText = "Date of will allowance:"
        Me.LayoutDOW.Location = New System.Drawing.Point(0, 26)
        Me.LayoutDOW.Name = "LayoutDOW"
        Me.LayoutDOW.Size = New System.Drawing.Size(287, 26)
        Me.LayoutDOW.Text = "Date of will allowance:"
        Me.LayoutDOW.TextSize = New System.Drawing.Size(118, 15)
        '
        'LayoutDOWE
        '
        Me.LayoutDOWE.Control = Me.dtDOWE
        Me.LayoutDOWE.CustomizationFormText = "LayoutControlItem17"
        Me.LayoutDOWE.Location = New System.Drawing.Point(0, 78)
        Me.LayoutDOWE.Name = "LayoutDOWE"
        Me.LayoutDOWE.Size = New System.Drawing.Size(287, 26)
        Me.LayoutDOWE.Text = "Date of will:"
        Me.LayoutDOWE.TextSize = New System.Drawing.Size(118, 15)
        '
        'LayoutDOE
        '
        Me.LayoutDOE.Control = Me.dtDOE
        Me.LayoutDOE.CustomizationFormText = "Date of examination:"
        Me.LayoutDOE.Location = New System.Drawing.Point(0, 52)
        Me.LayoutDOE.Name = "LayoutDOE"
        Me.LayoutDOE.Size = New System.Drawing.Size(287, 26)
        Me.LayoutDOE.Text = "Date of examination:"
        Me.LayoutDOE.TextSize = New System.Drawing.Size(118, 15)
        '
        'LayoutDOD
        '
        Me.LayoutDOD.Control = Me.dtDOD
        Me.LayoutDOD.CustomizationFormText = "Date of death:"
        Me.LayoutDOD.Location = New System.Drawing.Point(0, 0)
        Me.LayoutDOD.Name = "LayoutDOD"
        Me.LayoutDOD.Size = New System.Drawing.Size(287, 26)
        Me.LayoutDOD.Text = "Date of death:"
        Me.LayoutDOD.TextSize = New System.Drawing.Size(118, 15)
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.txtRelationship
        Me.LayoutControlItem9.CustomizationFormText = "Relationship:"
        Me.LayoutControlItem9.Location = New System.Drawing.Point(214, 153)
        Me.LayoutControlItem9.Name = "txtRelationshipitem"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(214, 26)
        Me.LayoutControlItem9.Text = "Relationship:"
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(70, 15)
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.CustomizationFormText = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(0, 249)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(135, 58)
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem5
        '
        Me.EmptySpaceItem5.AllowHotTrack = False
        Me.EmptySpaceItem5.CustomizationFormText = "EmptySpaceItem5"
        Me.EmptySpaceItem5.Location = New System.Drawing.Point(0, 307)
        Me.EmptySpaceItem5.Name = "EmptySpaceItem5"
        Me.EmptySpaceItem5.Size = New System.Drawing.Size(428, 10)
        Me.EmptySpaceItem5.TextSize = New System.Drawing.Size(0, 0)
        '
        'DomicileSameControlItem
        '
        Me.DomicileSameControlItem.Control = Me.chkDomicileSame
        Me.DomicileSameControlItem.CustomizationFormText = "LayoutControlItem2"
        Me.DomicileSameControlItem.Location = New System.Drawing.Point(0, 78)
        Me.DomicileSameControlItem.Name = "DomicileSameControlItem"
        Me.DomicileSameControlItem.Size = New System.Drawing.Size(428, 23)
        Me.DomicileSameControlItem.TextSize = New System.Drawing.Size(0, 0)
        Me.DomicileSameControlItem.TextVisible = False
        Me.DomicileSameControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'tipWizard
        '
        Me.tipWizard.IsBalloon = True
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(289, 155)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(137, 20)
        Me.txtEmail.StyleController = Me.PanelPartiesConvertedLayout
        Me.txtEmail.TabIndex = 7
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.txtEmail
        Me.LayoutControlItem2.CustomizationFormText = "Email"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(214, 127)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(214, 26)
        Me.LayoutControlItem2.Text = "Email:"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(70, 15)
        '
        'frmMAProbate
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(769, 596)
        Me.Controls.Add(Me.CaseWizard)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(767, 608)
        Me.Name = "frmMAProbate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "New Case - MA/Probate Law"
        CType(Me.CaseWizard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CaseWizard.ResumeLayout(False)
        Me.WizardPageCase.ResumeLayout(False)
        Me.grpCaseOptional.ResumeLayout(False)
        Me.grpCaseOptional.PerformLayout()
        CType(Me.txtTrustName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.chkDomicileSame.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPartyTypes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAliases.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDomiciledAt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDOWE.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDOWE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optNA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDOE.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDOE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDOW.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDOW.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDOD.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDOD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRelationship.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDOB.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDOB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optFemale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optMale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAttorney.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpPartyTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutDOB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpPartyGender, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DomiciledAtLayoutItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AliasesControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DecedentDatesGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutDOW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutDOWE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutDOE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutDOD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DomicileSameControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
