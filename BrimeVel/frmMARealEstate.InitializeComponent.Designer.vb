Partial Class frmMARealEstate
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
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
        Me.cmbPartyTypes = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.lstParties = New System.Windows.Forms.ListView()
        Me.colName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colRole = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.txtTaxID = New DevExpress.XtraEditors.TextEdit()
        Me.txtAddress = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtPhone = New DevExpress.XtraEditors.TextEdit()
        Me.btnClearFields = New DevExpress.XtraEditors.SimpleButton()
        Me.btnDeleteParty = New DevExpress.XtraEditors.SimpleButton()
        Me.cmbName = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.btnSaveParty = New DevExpress.XtraEditors.SimpleButton()
        Me.txtSSN = New DevExpress.XtraEditors.TextEdit()
        Me.txtAttorney = New DevExpress.XtraEditors.ButtonEdit()
        Me.optNone = New DevExpress.XtraEditors.CheckEdit()
        Me.optFemale = New DevExpress.XtraEditors.CheckEdit()
        Me.optMale = New DevExpress.XtraEditors.CheckEdit()
        Me.dtDOB = New DevExpress.XtraEditors.DateEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem17 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem18 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem20 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.grpPartyGender = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem21 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem22 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem23 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem19 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SplitterItem1 = New DevExpress.XtraLayout.SplitterItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem48 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.WizardPageProperty = New DevExpress.XtraWizard.WizardPage()
        Me.TabProperty = New DevExpress.XtraTab.XtraTabControl()
        Me.PageMortgage = New DevExpress.XtraTab.XtraTabPage()
        Me.PanelMortgageConvertedLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.txtDeedAdditionalDeposit = New DevExpress.XtraEditors.TextEdit()
        Me.txtDeedDeposit = New DevExpress.XtraEditors.TextEdit()
        Me.txtDeedCashEquity = New DevExpress.XtraEditors.TextEdit()
        Me.dtDeedSecurityInstrument = New DevExpress.XtraEditors.DateEdit()
        Me.txtDeedPurchasePrice = New DevExpress.XtraEditors.TextEdit()
        Me.txtMortgageMonthlyPayment = New DevExpress.XtraEditors.TextEdit()
        Me.txtMortgageTerm = New DevExpress.XtraEditors.TextEdit()
        Me.txtMortgageInterestRate = New DevExpress.XtraEditors.TextEdit()
        Me.dtMortgageLoanDate = New DevExpress.XtraEditors.DateEdit()
        Me.txtMortgageLoanAmount = New DevExpress.XtraEditors.TextEdit()
        Me.txtSubordinateHolderAddress = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtSubordinateMonthlyPayment = New DevExpress.XtraEditors.TextEdit()
        Me.txtSubordinateTerm = New DevExpress.XtraEditors.TextEdit()
        Me.txtSubordinateInterestRate = New DevExpress.XtraEditors.TextEdit()
        Me.dtSubordinateDate = New DevExpress.XtraEditors.DateEdit()
        Me.txtSubordinateAmount = New DevExpress.XtraEditors.TextEdit()
        Me.txtSubordinateHolderName = New DevExpress.XtraEditors.TextEdit()
        Me.txtFEMortgageMonthlyPayment = New DevExpress.XtraEditors.TextEdit()
        Me.txtFEMortgageInterestRate = New DevExpress.XtraEditors.TextEdit()
        Me.dtFEMortgageLoanDate = New DevExpress.XtraEditors.DateEdit()
        Me.txtFEMortgageLoanAmount = New DevExpress.XtraEditors.TextEdit()
        Me.txtFEMortgageTerm = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup4 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem24 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem25 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem26 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem27 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem28 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem3 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlGroup5 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem29 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem30 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem31 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem32 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem33 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup6 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem34 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem35 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem36 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem37 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem38 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem39 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem40 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem5 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlGroup7 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem41 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem42 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem43 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem44 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem45 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem4 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem6 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem7 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.PageDeed = New DevExpress.XtraTab.XtraTabPage()
        Me.PanelDeedConvertedLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.txtPropertyRegEncumbrances = New DevExpress.XtraEditors.MemoEdit()
        Me.txtPropertyRegDescription = New DevExpress.XtraEditors.MemoEdit()
        Me.txtPropertyParcelName = New DevExpress.XtraEditors.TextEdit()
        Me.txtPropertyAddress = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtPropertyRegInstrument = New DevExpress.XtraEditors.TextEdit()
        Me.txtPropertyRegPage = New DevExpress.XtraEditors.TextEdit()
        Me.txtPropertyRegBook = New DevExpress.XtraEditors.TextEdit()
        Me.txtPropertyRegName = New DevExpress.XtraEditors.TextEdit()
        Me.dtPropertyRegClosingDate = New DevExpress.XtraEditors.DateEdit()
        Me.txtDeedRecordationLocus = New DevExpress.XtraEditors.TextEdit()
        Me.dtDeedDeliveryTime = New DevExpress.XtraEditors.DateEdit()
        Me.dtDeedDeliveryDate = New DevExpress.XtraEditors.DateEdit()
        Me.LayoutControlGroup8 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup9 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem46 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem47 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup10 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem49 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem50 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem51 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem52 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem57 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem58 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SplitterItem2 = New DevExpress.XtraLayout.SplitterItem()
        Me.LayoutControlItem53 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup11 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem54 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem55 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem56 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem8 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.PageTitle = New DevExpress.XtraTab.XtraTabPage()
        Me.TitleLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.txtTitleDocNum = New DevExpress.XtraEditors.TextEdit()
        Me.txtTitlePage = New DevExpress.XtraEditors.TextEdit()
        Me.txtTitleBook = New DevExpress.XtraEditors.TextEdit()
        Me.txtTitleCounty = New DevExpress.XtraEditors.TextEdit()
        Me.txtTitleDistrict = New DevExpress.XtraEditors.TextEdit()
        Me.txtTitleNum = New DevExpress.XtraEditors.TextEdit()
        Me.TitleLayoutControlGroup = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutTitleNum = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutTitleDistrict = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutTitleBook = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutTitleCounty = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutTitlePage = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutTitleDocNum = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem9 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem10 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.components = New System.ComponentModel.Container()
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
        CType(Me.cmbPartyTypes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaxID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSSN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAttorney.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optNone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optFemale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optMale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDOB.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDOB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpPartyGender, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem48, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardPageProperty.SuspendLayout()
        CType(Me.TabProperty, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabProperty.SuspendLayout()
        Me.PageMortgage.SuspendLayout()
        CType(Me.PanelMortgageConvertedLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelMortgageConvertedLayout.SuspendLayout()
        CType(Me.txtDeedAdditionalDeposit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeedDeposit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeedCashEquity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDeedSecurityInstrument.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDeedSecurityInstrument.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeedPurchasePrice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMortgageMonthlyPayment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMortgageTerm.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMortgageInterestRate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtMortgageLoanDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtMortgageLoanDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMortgageLoanAmount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubordinateHolderAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubordinateMonthlyPayment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubordinateTerm.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubordinateInterestRate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtSubordinateDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtSubordinateDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubordinateAmount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubordinateHolderName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFEMortgageMonthlyPayment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFEMortgageInterestRate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtFEMortgageLoanDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtFEMortgageLoanDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFEMortgageLoanAmount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFEMortgageTerm.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PageDeed.SuspendLayout()
        CType(Me.PanelDeedConvertedLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDeedConvertedLayout.SuspendLayout()
        CType(Me.txtPropertyRegEncumbrances.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPropertyRegDescription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPropertyParcelName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPropertyAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPropertyRegInstrument.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPropertyRegPage.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPropertyRegBook.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPropertyRegName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtPropertyRegClosingDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtPropertyRegClosingDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeedRecordationLocus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDeedDeliveryTime.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDeedDeliveryTime.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDeedDeliveryDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDeedDeliveryDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem46, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem47, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem49, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem50, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem51, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem52, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem57, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem58, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem53, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem54, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem55, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem56, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PageTitle.SuspendLayout()
        CType(Me.TitleLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TitleLayout.SuspendLayout()
        CType(Me.txtTitleDocNum.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTitlePage.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTitleBook.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTitleCounty.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTitleDistrict.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTitleNum.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TitleLayoutControlGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutTitleNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutTitleDistrict, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutTitleBook, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutTitleCounty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutTitlePage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutTitleDocNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CaseWizard
        '
        Me.CaseWizard.Controls.Add(Me.WizardPageCase)
        Me.CaseWizard.Controls.Add(Me.WizardPageParties)
        Me.CaseWizard.Controls.Add(Me.WizardPageProperty)
        Me.CaseWizard.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CaseWizard.Location = New System.Drawing.Point(0, 0)
        Me.CaseWizard.Name = "CaseWizard"
        Me.CaseWizard.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.WizardPageCase, Me.WizardPageProperty, Me.WizardPageParties})
        Me.CaseWizard.Size = New System.Drawing.Size(751, 576)
        Me.CaseWizard.Text = "Case Interview Wizard - MA/Real Estate"
        Me.CaseWizard.UseCancelButton = False
        Me.CaseWizard.WizardStyle = DevExpress.XtraWizard.WizardStyle.WizardAero
        '
        'WizardPageCase
        '
        Me.WizardPageCase.Controls.Add(Me.grpCaseOptional)
        Me.WizardPageCase.Controls.Add(Me.grpCaseFolder)
        Me.WizardPageCase.Controls.Add(Me.grpCaseInfo)
        Me.WizardPageCase.Name = "WizardPageCase"
        Me.WizardPageCase.Size = New System.Drawing.Size(691, 408)
        Me.WizardPageCase.Text = "Case Information"
        '
        'grpCaseOptional
        '
        Me.grpCaseOptional.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        Me.grpCaseFolder.Location = New System.Drawing.Point(3, 264)
        Me.grpCaseFolder.Name = "grpCaseFolder"
        Me.grpCaseFolder.Size = New System.Drawing.Size(679, 128)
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
        Me.txtCustomCaseFolder.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Browse...", -1, True, True, False, ButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtCustomCaseFolder.Properties.ReadOnly = True
        Me.txtCustomCaseFolder.Size = New System.Drawing.Size(658, 22)
        ToolTipTitleItem1.Text = "Custom Case Folder Location"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "The location of where documents created by BranoBex for this case will be saved. " &
    "Click the ""Browse"" button to choose a folder. (You can choose any folder you want" &
    ".)"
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
        Me.optDefaultCaseFolder.Size = New System.Drawing.Size(514, 19)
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
        Me.optCustomCaseFolder.Size = New System.Drawing.Size(514, 19)
        ToolTipTitleItem3.Text = "Custom Case Folder"
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "You can choose where BranoBex will save the documents you create for this case (th" &
    "ey will still be visible and available in BranoBex). You can choose any folder y" &
    "ou want."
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
        ToolTipItem4.Text = "Select an attorney from your firm. This case will be assigned to the attorney you " &
    "select."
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
        Me.WizardPageParties.Size = New System.Drawing.Size(691, 408)
        Me.WizardPageParties.Text = "Parties involved in this case"
        '
        'PanelPartiesConvertedLayout
        '
        Me.PanelPartiesConvertedLayout.AllowCustomization = False
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.cmbPartyTypes)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.lstParties)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.txtTaxID)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.txtAddress)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.txtPhone)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.btnClearFields)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.btnDeleteParty)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.cmbName)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.btnSaveParty)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.txtSSN)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.txtAttorney)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.optNone)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.optFemale)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.optMale)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.dtDOB)
        Me.PanelPartiesConvertedLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelPartiesConvertedLayout.Location = New System.Drawing.Point(0, 0)
        Me.PanelPartiesConvertedLayout.Name = "PanelPartiesConvertedLayout"
        Me.PanelPartiesConvertedLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Nullable(Of System.Drawing.Rectangle)(New System.Drawing.Rectangle(682, 312, 250, 350))
        Me.PanelPartiesConvertedLayout.OptionsFocus.EnableAutoTabOrder = False
        Me.PanelPartiesConvertedLayout.Root = Me.LayoutControlGroup1
        Me.PanelPartiesConvertedLayout.Size = New System.Drawing.Size(691, 408)
        Me.PanelPartiesConvertedLayout.TabIndex = 0
        '
        'cmbPartyTypes
        '
        Me.cmbPartyTypes.EditValue = ""
        Me.cmbPartyTypes.Location = New System.Drawing.Point(94, 2)
        Me.cmbPartyTypes.Name = "cmbPartyTypes"
        Me.cmbPartyTypes.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPartyTypes.Properties.Appearance.Options.UseFont = True
        Me.cmbPartyTypes.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPartyTypes.Properties.DropDownRows = 9
        Me.cmbPartyTypes.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.CheckedListBoxItem() {New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Borrower", "Borrower"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Broker", "Broker"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Mortgagee", "Current Mortgagee"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Escrow", "Escrow Agent"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Landlord", "Landlord"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Lender", "Lender"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Purchaser", "Purchaser"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Seller", "Seller/Owner"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Tenant", "Tenant")})
        Me.cmbPartyTypes.Properties.SelectAllItemVisible = False
        Me.cmbPartyTypes.Size = New System.Drawing.Size(331, 22)
        Me.cmbPartyTypes.StyleController = Me.PanelPartiesConvertedLayout
        Me.cmbPartyTypes.TabIndex = 0
        '
        'lstParties
        '
        Me.lstParties.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstParties.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colName, Me.colRole})
        Me.lstParties.FullRowSelect = True
        Me.lstParties.HideSelection = False
        Me.lstParties.Location = New System.Drawing.Point(429, 2)
        Me.lstParties.Name = "lstParties"
        Me.lstParties.Size = New System.Drawing.Size(260, 366)
        Me.lstParties.TabIndex = 13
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
        'txtTaxID
        '
        Me.txtTaxID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTaxID.Location = New System.Drawing.Point(306, 106)
        Me.txtTaxID.Name = "txtTaxID"
        Me.txtTaxID.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxID.Properties.Appearance.Options.UseFont = True
        Me.txtTaxID.Size = New System.Drawing.Size(114, 22)
        Me.txtTaxID.StyleController = Me.PanelPartiesConvertedLayout
        Me.txtTaxID.TabIndex = 6
        '
        'txtAddress
        '
        Me.txtAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAddress.Location = New System.Drawing.Point(94, 54)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress.Properties.Appearance.Options.UseFont = True
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
    End Sub

End Class
