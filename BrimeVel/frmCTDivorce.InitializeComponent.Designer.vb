Partial Class frmCTDivorce
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions3 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem8 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions4 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject13 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject14 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject15 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject16 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip9 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem9 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipTitleItem8 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim EditorButtonImageOptions5 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject17 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject18 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject19 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject20 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip10 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem9 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem10 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipTitleItem10 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim SuperToolTip11 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem11 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem11 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions6 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject21 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject22 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject23 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject24 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions7 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCTDivorce))
        Dim SerializableAppearanceObject25 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject26 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject27 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject28 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip12 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem12 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem12 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip13 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem13 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem13 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions8 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject29 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject30 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject31 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject32 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip14 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem14 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem14 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip15 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem15 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem15 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip16 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem16 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem16 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip17 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem17 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem17 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip18 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem18 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions9 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject33 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject34 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject35 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject36 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip19 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem18 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem19 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions10 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject37 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject38 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject39 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject40 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions11 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject41 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject42 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject43 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject44 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip20 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem19 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem20 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip21 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem20 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem21 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions12 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject45 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject46 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject47 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject48 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip22 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem21 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem22 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip23 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem22 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem23 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip24 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem23 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem24 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions13 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject49 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject50 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject51 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject52 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip25 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem24 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem25 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions14 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject53 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject54 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject55 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject56 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip26 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem26 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions15 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject57 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject58 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject59 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject60 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip27 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem27 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        CaseWizard = New DevExpress.XtraWizard.WizardControl()
        WizardPageCase = New DevExpress.XtraWizard.WelcomeWizardPage()
        grpCaseOptional = New System.Windows.Forms.GroupBox()
        LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        optCaseNeither = New DevExpress.XtraEditors.CheckEdit()
        optCaseDefendant = New DevExpress.XtraEditors.CheckEdit()
        optCasePlaintiff = New DevExpress.XtraEditors.CheckEdit()
        txtCaseDocket = New DevExpress.XtraEditors.TextEdit()
        LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        cmbCaseDistrict = New DevExpress.XtraEditors.ComboBoxEdit()
        txtCourtTown = New DevExpress.XtraEditors.TextEdit()
        grpCaseFolder = New System.Windows.Forms.GroupBox()
        txtCustomCaseFolder = New DevExpress.XtraEditors.ButtonEdit()
        lblCustomCaseFolder = New DevExpress.XtraEditors.LabelControl()
        optDefaultCaseFolder = New DevExpress.XtraEditors.CheckEdit()
        optCustomCaseFolder = New DevExpress.XtraEditors.CheckEdit()
        grpCaseInfo = New System.Windows.Forms.GroupBox()
        grpCaseStatus = New System.Windows.Forms.GroupBox()
        optCaseInactive = New DevExpress.XtraEditors.CheckEdit()
        optCaseActive = New DevExpress.XtraEditors.CheckEdit()
        LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        cmbCaseAttorney = New DevExpress.XtraEditors.ComboBoxEdit()
        LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        txtCaseName = New DevExpress.XtraEditors.TextEdit()
        WizardPageChildren = New DevExpress.XtraWizard.CompletionWizardPage()
        PanelChildrenConvertedLayout = New DevExpress.XtraLayout.LayoutControl()
        cmbSameAddressList = New DevExpress.XtraEditors.ComboBoxEdit()
        txtChildAdoptedName = New DevExpress.XtraEditors.ButtonEdit()
        cmbBirthFather = New DevExpress.XtraEditors.ComboBoxEdit()
        cmbBirthMother = New DevExpress.XtraEditors.ComboBoxEdit()
        chkCommonChild = New DevExpress.XtraEditors.CheckEdit()
        lstChildren = New System.Windows.Forms.ListView()
        colName = New System.Windows.Forms.ColumnHeader()
        txtChildName = New DevExpress.XtraEditors.ButtonEdit()
        txtChildAddress = New DevExpress.XtraEditors.ButtonEdit()
        btnClearChildFields = New DevExpress.XtraEditors.SimpleButton()
        txtChildSSN = New DevExpress.XtraEditors.TextEdit()
        btnDeleteChild = New DevExpress.XtraEditors.SimpleButton()
        cmbChildBirthState = New DevExpress.XtraEditors.ComboBoxEdit()
        txtChildBirthCountry = New DevExpress.XtraEditors.TextEdit()
        txtChildBirthCounty = New DevExpress.XtraEditors.TextEdit()
        txtChildBirthCity = New DevExpress.XtraEditors.TextEdit()
        btnSaveChild = New DevExpress.XtraEditors.SimpleButton()
        optChildFemale = New DevExpress.XtraEditors.CheckEdit()
        optChildMale = New DevExpress.XtraEditors.CheckEdit()
        chkAdultDependant = New DevExpress.XtraEditors.CheckEdit()
        dtChildDOB = New DevExpress.XtraEditors.DateEdit()
        LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem()
        LayoutControlItem13 = New DevExpress.XtraLayout.LayoutControlItem()
        LayoutControlItem14 = New DevExpress.XtraLayout.LayoutControlItem()
        LayoutControlItem15 = New DevExpress.XtraLayout.LayoutControlItem()
        LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        LayoutControlItem16 = New DevExpress.XtraLayout.LayoutControlItem()
        LayoutControlItem17 = New DevExpress.XtraLayout.LayoutControlItem()
        LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        SplitterItem1 = New DevExpress.XtraLayout.SplitterItem()
        EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        LayoutControlGroup4 = New DevExpress.XtraLayout.LayoutControlGroup()
        LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        LayoutControlItem41 = New DevExpress.XtraLayout.LayoutControlItem()
        txtChildAddressitem = New DevExpress.XtraLayout.LayoutControlItem()
        LayoutControlItem42 = New DevExpress.XtraLayout.LayoutControlItem()
        LayoutControlGroup11 = New DevExpress.XtraLayout.LayoutControlGroup()
        LayoutControlItem35 = New DevExpress.XtraLayout.LayoutControlItem()
        LayoutControlItem36 = New DevExpress.XtraLayout.LayoutControlItem()
        LayoutControlItem37 = New DevExpress.XtraLayout.LayoutControlItem()
        LayoutControlItem40 = New DevExpress.XtraLayout.LayoutControlItem()
        WizardPageParties = New DevExpress.XtraWizard.WizardPage()
        PanelPartiesConvertedLayout = New DevExpress.XtraLayout.LayoutControl()
        cmbSameAddressPartyList = New DevExpress.XtraEditors.ComboBoxEdit()
        txtEmail = New DevExpress.XtraEditors.TextEdit()
        txtFax = New DevExpress.XtraEditors.TextEdit()
        lstParties = New System.Windows.Forms.ListView()
        ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        colRole = New System.Windows.Forms.ColumnHeader()
        btnClearFields = New DevExpress.XtraEditors.SimpleButton()
        txtName = New DevExpress.XtraEditors.ButtonEdit()
        txtAddress = New DevExpress.XtraEditors.ButtonEdit()
        optPlaintiff = New DevExpress.XtraEditors.CheckEdit()
        txtSSN = New DevExpress.XtraEditors.TextEdit()
        txtPhone = New DevExpress.XtraEditors.TextEdit()
        btnDeleteParty = New DevExpress.XtraEditors.SimpleButton()
        btnSaveParty = New DevExpress.XtraEditors.SimpleButton()
        txtAttorney = New DevExpress.XtraEditors.ButtonEdit()
        optFemale = New DevExpress.XtraEditors.CheckEdit()
        optMale = New DevExpress.XtraEditors.CheckEdit()
        dtDOB = New DevExpress.XtraEditors.DateEdit()
        optDefendant = New DevExpress.XtraEditors.CheckEdit()
        LayoutControlGroup5 = New DevExpress.XtraLayout.LayoutControlGroup()
        LayoutControlItem18 = New DevExpress.XtraLayout.LayoutControlItem()
        LayoutControlItem19 = New DevExpress.XtraLayout.LayoutControlItem()
        LayoutControlItem20 = New DevExpress.XtraLayout.LayoutControlItem()
        LayoutControlItem21 = New DevExpress.XtraLayout.LayoutControlItem()
        LayoutControlItem22 = New DevExpress.XtraLayout.LayoutControlItem()
        LayoutControlItem24 = New DevExpress.XtraLayout.LayoutControlItem()
        LayoutControlItem25 = New DevExpress.XtraLayout.LayoutControlItem()
        LayoutControlItem26 = New DevExpress.XtraLayout.LayoutControlItem()
        LayoutControlGroup6 = New DevExpress.XtraLayout.LayoutControlGroup()
        LayoutControlItem27 = New DevExpress.XtraLayout.LayoutControlItem()
        LayoutControlGroup7 = New DevExpress.XtraLayout.LayoutControlGroup()
        LayoutControlItem29 = New DevExpress.XtraLayout.LayoutControlItem()
        LayoutControlItem30 = New DevExpress.XtraLayout.LayoutControlItem()
        LayoutControlItem31 = New DevExpress.XtraLayout.LayoutControlItem()
        LayoutControlItem33 = New DevExpress.XtraLayout.LayoutControlItem()
        SplitterItem2 = New DevExpress.XtraLayout.SplitterItem()
        EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        EmptySpaceItem3 = New DevExpress.XtraLayout.EmptySpaceItem()
        LayoutControlItem23 = New DevExpress.XtraLayout.LayoutControlItem()
        LayoutControlItem39 = New DevExpress.XtraLayout.LayoutControlItem()
        LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        LayoutControlItem43 = New DevExpress.XtraLayout.LayoutControlItem()
        WizardPageMarriage = New DevExpress.XtraWizard.WizardPage()
        PanelControl1ConvertedLayout = New DevExpress.XtraLayout.LayoutControl()
        cmbSameAddressMarriedList = New DevExpress.XtraEditors.ComboBoxEdit()
        txtCaseMarriageCountry = New DevExpress.XtraEditors.TextEdit()
        dtCaseDOM = New DevExpress.XtraEditors.DateEdit()
        txtCaseMarriedLastAddress = New DevExpress.XtraEditors.ButtonEdit()
        txtCaseMarriageCounty = New DevExpress.XtraEditors.TextEdit()
        cmbCaseMarriageState = New DevExpress.XtraEditors.ComboBoxEdit()
        txtCaseMarriageCity = New DevExpress.XtraEditors.TextEdit()
        dtCaseDLL = New DevExpress.XtraEditors.DateEdit()
        LayoutControlGroup8 = New DevExpress.XtraLayout.LayoutControlGroup()
        LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        LayoutControlGroup9 = New DevExpress.XtraLayout.LayoutControlGroup()
        LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        LayoutControlItem44 = New DevExpress.XtraLayout.LayoutControlItem()
        LayoutControlGroup10 = New DevExpress.XtraLayout.LayoutControlGroup()
        LayoutControlItem28 = New DevExpress.XtraLayout.LayoutControlItem()
        LayoutControlItem32 = New DevExpress.XtraLayout.LayoutControlItem()
        LayoutControlItem34 = New DevExpress.XtraLayout.LayoutControlItem()
        LayoutControlItem38 = New DevExpress.XtraLayout.LayoutControlItem()
        EmptySpaceItem6 = New DevExpress.XtraLayout.EmptySpaceItem()
        EmptySpaceItem5 = New DevExpress.XtraLayout.EmptySpaceItem()
        LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        EmptySpaceItem7 = New DevExpress.XtraLayout.EmptySpaceItem()
        components = New System.ComponentModel.Container()
        tipWizard = New System.Windows.Forms.ToolTip(components)
        CType(CaseWizard, System.ComponentModel.ISupportInitialize).BeginInit()
        CaseWizard.SuspendLayout()
        WizardPageCase.SuspendLayout()
        grpCaseOptional.SuspendLayout()
        CType(optCaseNeither.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(optCaseDefendant.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(optCasePlaintiff.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(txtCaseDocket.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(cmbCaseDistrict.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(txtCourtTown.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        grpCaseFolder.SuspendLayout()
        CType(txtCustomCaseFolder.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(optDefaultCaseFolder.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(optCustomCaseFolder.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        grpCaseInfo.SuspendLayout()
        grpCaseStatus.SuspendLayout()
        CType(optCaseInactive.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(optCaseActive.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(cmbCaseAttorney.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(txtCaseName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        WizardPageChildren.SuspendLayout()
        CType(PanelChildrenConvertedLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        PanelChildrenConvertedLayout.SuspendLayout()
        CType(cmbSameAddressList.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(txtChildAdoptedName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(cmbBirthFather.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(cmbBirthMother.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(chkCommonChild.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(txtChildName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(txtChildAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(txtChildSSN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(cmbChildBirthState.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(txtChildBirthCountry.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(txtChildBirthCounty.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(txtChildBirthCity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(optChildFemale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(optChildMale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(chkAdultDependant.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(dtChildDOB.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(dtChildDOB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlItem15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlItem16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlItem17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SplitterItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlItem41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(txtChildAddressitem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlItem42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlGroup11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlItem35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlItem36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlItem37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlItem40, System.ComponentModel.ISupportInitialize).BeginInit()
        WizardPageParties.SuspendLayout()
        CType(PanelPartiesConvertedLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        PanelPartiesConvertedLayout.SuspendLayout()
        CType(cmbSameAddressPartyList.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(txtEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(txtFax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(txtName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(txtAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(optPlaintiff.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(txtSSN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(txtPhone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(txtAttorney.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(optFemale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(optMale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(dtDOB.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(dtDOB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(optDefendant.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlGroup5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlItem18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlItem19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlItem20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlItem21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlItem22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlItem24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlItem25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlItem26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlGroup6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlItem27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlGroup7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlItem29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlItem30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlItem31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlItem33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SplitterItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(EmptySpaceItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlItem23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlItem39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlItem43, System.ComponentModel.ISupportInitialize).BeginInit()
        WizardPageMarriage.SuspendLayout()
        CType(PanelControl1ConvertedLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        PanelControl1ConvertedLayout.SuspendLayout()
        CType(cmbSameAddressMarriedList.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(txtCaseMarriageCountry.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(dtCaseDOM.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(dtCaseDOM.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(txtCaseMarriedLastAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(txtCaseMarriageCounty.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(cmbCaseMarriageState.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(txtCaseMarriageCity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(dtCaseDLL.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(dtCaseDLL.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlGroup8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlGroup9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlItem44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlGroup10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlItem28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlItem32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlItem34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlItem38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(EmptySpaceItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(EmptySpaceItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(EmptySpaceItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' CaseWizard
        ' 
        CaseWizard.Controls.Add(WizardPageCase)
        CaseWizard.Controls.Add(WizardPageChildren)
        CaseWizard.Controls.Add(WizardPageParties)
        CaseWizard.Controls.Add(WizardPageMarriage)
        CaseWizard.Dock = DockStyle.Fill
        CaseWizard.Location = New Point(0, 0)
        CaseWizard.Name = "CaseWizard"
        CaseWizard.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {WizardPageCase, WizardPageParties, WizardPageMarriage, WizardPageChildren})
        CaseWizard.Size = New Size(751, 596)
        CaseWizard.Text = "Case Interview Wizard - CT/Family Law"
        CaseWizard.UseCancelButton = False
        CaseWizard.WizardStyle = DevExpress.XtraWizard.WizardStyle.WizardAero
        ' 
        ' WizardPageCase
        ' 
        WizardPageCase.Controls.Add(grpCaseOptional)
        WizardPageCase.Controls.Add(grpCaseFolder)
        WizardPageCase.Controls.Add(grpCaseInfo)
        WizardPageCase.Name = "WizardPageCase"
        WizardPageCase.Size = New Size(691, 428)
        WizardPageCase.Text = "Case Information"
        ' 
        ' grpCaseOptional
        ' 
        grpCaseOptional.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        grpCaseOptional.BackColor = Color.Transparent
        grpCaseOptional.Controls.Add(LabelControl3)
        grpCaseOptional.Controls.Add(LabelControl12)
        grpCaseOptional.Controls.Add(optCaseNeither)
        grpCaseOptional.Controls.Add(optCaseDefendant)
        grpCaseOptional.Controls.Add(optCasePlaintiff)
        grpCaseOptional.Controls.Add(txtCaseDocket)
        grpCaseOptional.Controls.Add(LabelControl2)
        grpCaseOptional.Controls.Add(LabelControl1)
        grpCaseOptional.Controls.Add(cmbCaseDistrict)
        grpCaseOptional.Controls.Add(txtCourtTown)
        grpCaseOptional.Location = New Point(3, 157)
        grpCaseOptional.Name = "grpCaseOptional"
        grpCaseOptional.Size = New Size(685, 120)
        grpCaseOptional.TabIndex = 1
        grpCaseOptional.TabStop = False
        grpCaseOptional.Text = "Case && Court Information (Optional)"
        ' 
        ' LabelControl3
        ' 
        LabelControl3.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl3.Appearance.Options.UseFont = True
        LabelControl3.Location = New Point(9, 84)
        LabelControl3.Name = "LabelControl3"
        LabelControl3.Size = New Size(74, 15)
        LabelControl3.TabIndex = 0
        LabelControl3.Text = "Court (Town):"
        ' 
        ' LabelControl12
        ' 
        LabelControl12.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl12.Appearance.Options.UseFont = True
        LabelControl12.Location = New Point(285, 25)
        LabelControl12.Name = "LabelControl12"
        LabelControl12.Size = New Size(115, 15)
        LabelControl12.TabIndex = 6
        LabelControl12.Text = "I am representing the:"
        ' 
        ' optCaseNeither
        ' 
        optCaseNeither.EditValue = True
        optCaseNeither.Location = New Point(415, 48)
        optCaseNeither.Name = "optCaseNeither"
        optCaseNeither.Properties.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        optCaseNeither.Properties.Appearance.Options.UseFont = True
        optCaseNeither.Properties.Caption = "Neither"
        optCaseNeither.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optCaseNeither.Properties.RadioGroupIndex = 1
        optCaseNeither.Size = New Size(75, 19)
        ToolTipItem1.Text = "Choose this option if you are not representing either party (e.g., in the case of divorce mediation)."
        SuperToolTip1.Items.Add(ToolTipItem1)
        optCaseNeither.SuperTip = SuperToolTip1
        optCaseNeither.TabIndex = 9
        ' 
        ' optCaseDefendant
        ' 
        optCaseDefendant.Location = New Point(513, 24)
        optCaseDefendant.Name = "optCaseDefendant"
        optCaseDefendant.Properties.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        optCaseDefendant.Properties.Appearance.Options.UseFont = True
        optCaseDefendant.Properties.Caption = "Defendant(s)"
        optCaseDefendant.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optCaseDefendant.Properties.RadioGroupIndex = 1
        optCaseDefendant.Size = New Size(165, 19)
        optCaseDefendant.TabIndex = 8
        optCaseDefendant.TabStop = False
        ' 
        ' optCasePlaintiff
        ' 
        optCasePlaintiff.Location = New Point(415, 24)
        optCasePlaintiff.Name = "optCasePlaintiff"
        optCasePlaintiff.Properties.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        optCasePlaintiff.Properties.Appearance.Options.UseFont = True
        optCasePlaintiff.Properties.Caption = "Plaintiff(s)"
        optCasePlaintiff.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optCasePlaintiff.Properties.RadioGroupIndex = 1
        optCasePlaintiff.Size = New Size(92, 19)
        optCasePlaintiff.TabIndex = 7
        optCasePlaintiff.TabStop = False
        ' 
        ' txtCaseDocket
        ' 
        txtCaseDocket.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        txtCaseDocket.Location = New Point(113, 53)
        txtCaseDocket.Name = "txtCaseDocket"
        txtCaseDocket.Properties.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtCaseDocket.Properties.Appearance.Options.UseFont = True
        txtCaseDocket.Size = New Size(151, 22)
        txtCaseDocket.TabIndex = 5
        ' 
        ' LabelControl2
        ' 
        LabelControl2.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LabelControl2.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl2.Appearance.Options.UseFont = True
        LabelControl2.Location = New Point(9, 56)
        LabelControl2.Name = "LabelControl2"
        LabelControl2.Size = New Size(87, 15)
        LabelControl2.TabIndex = 4
        LabelControl2.Text = "Docket Number:"
        ' 
        ' LabelControl1
        ' 
        LabelControl1.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl1.Appearance.Options.UseFont = True
        LabelControl1.Location = New Point(9, 28)
        LabelControl1.Name = "LabelControl1"
        LabelControl1.Size = New Size(40, 15)
        LabelControl1.TabIndex = 2
        LabelControl1.Text = "District:"
        ' 
        ' cmbCaseDistrict
        ' 
        cmbCaseDistrict.Location = New Point(113, 25)
        cmbCaseDistrict.Name = "cmbCaseDistrict"
        cmbCaseDistrict.Properties.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbCaseDistrict.Properties.Appearance.Options.UseFont = True
        cmbCaseDistrict.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbCaseDistrict.Properties.Items.AddRange(New Object() {"Ansonia-Milford", "Danbury", "Fairfield", "Hartford", "Litchfield", "Middlesex", "New Britain", "New Haven", "New London", "Stamford", "Tolland", "Waterbury", "Windham"})
        cmbCaseDistrict.Properties.Sorted = True
        cmbCaseDistrict.Size = New Size(151, 22)
        cmbCaseDistrict.TabIndex = 3
        ' 
        ' txtCourtTown
        ' 
        txtCourtTown.Location = New Point(113, 81)
        txtCourtTown.Name = "txtCourtTown"
        txtCourtTown.Properties.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtCourtTown.Properties.Appearance.Options.UseFont = True
        txtCourtTown.Size = New Size(151, 22)
        txtCourtTown.TabIndex = 1
        ' 
        ' grpCaseFolder
        ' 
        grpCaseFolder.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        grpCaseFolder.BackColor = Color.Transparent
        grpCaseFolder.Controls.Add(txtCustomCaseFolder)
        grpCaseFolder.Controls.Add(lblCustomCaseFolder)
        grpCaseFolder.Controls.Add(optDefaultCaseFolder)
        grpCaseFolder.Controls.Add(optCustomCaseFolder)
        grpCaseFolder.Location = New Point(3, 297)
        grpCaseFolder.Name = "grpCaseFolder"
        grpCaseFolder.Size = New Size(685, 128)
        grpCaseFolder.TabIndex = 2
        grpCaseFolder.TabStop = False
        grpCaseFolder.Text = "Where will files for this case be saved?"
        ' 
        ' txtCustomCaseFolder
        ' 
        txtCustomCaseFolder.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        txtCustomCaseFolder.Location = New Point(8, 97)
        txtCustomCaseFolder.Name = "txtCustomCaseFolder"
        txtCustomCaseFolder.Properties.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtCustomCaseFolder.Properties.Appearance.Options.UseFont = True
        txtCustomCaseFolder.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Browse...", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        txtCustomCaseFolder.Properties.ReadOnly = True
        txtCustomCaseFolder.Size = New Size(670, 22)
        ToolTipTitleItem1.Text = "Custom Case Folder Location"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "The location of where documents created by BranoBex for this case will be saved. Click the ""Browse"" button to choose a folder. (You can choose any folder you want.)"
        SuperToolTip2.Items.Add(ToolTipTitleItem1)
        SuperToolTip2.Items.Add(ToolTipItem2)
        txtCustomCaseFolder.SuperTip = SuperToolTip2
        txtCustomCaseFolder.TabIndex = 3
        txtCustomCaseFolder.Visible = False
        ' 
        ' lblCustomCaseFolder
        ' 
        lblCustomCaseFolder.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        lblCustomCaseFolder.Appearance.Options.UseFont = True
        lblCustomCaseFolder.Location = New Point(8, 76)
        lblCustomCaseFolder.Name = "lblCustomCaseFolder"
        lblCustomCaseFolder.Size = New Size(182, 15)
        lblCustomCaseFolder.TabIndex = 2
        lblCustomCaseFolder.Text = "Save documents for this case here:"
        lblCustomCaseFolder.Visible = False
        ' 
        ' optDefaultCaseFolder
        ' 
        optDefaultCaseFolder.EditValue = True
        optDefaultCaseFolder.Location = New Point(6, 22)
        optDefaultCaseFolder.Name = "optDefaultCaseFolder"
        optDefaultCaseFolder.Properties.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        optDefaultCaseFolder.Properties.Appearance.Options.UseFont = True
        optDefaultCaseFolder.Properties.Caption = "I want BranoBex to manage where this case's files will be saved."
        optDefaultCaseFolder.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optDefaultCaseFolder.Properties.RadioGroupIndex = 1
        optDefaultCaseFolder.Size = New Size(475, 19)
        ToolTipTitleItem2.Text = "Default Case Folder"
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "BranoBex will choose where the documents you create for this case are saved."
        SuperToolTip3.Items.Add(ToolTipTitleItem2)
        SuperToolTip3.Items.Add(ToolTipItem3)
        optDefaultCaseFolder.SuperTip = SuperToolTip3
        optDefaultCaseFolder.TabIndex = 0
        ' 
        ' optCustomCaseFolder
        ' 
        optCustomCaseFolder.Location = New Point(6, 48)
        optCustomCaseFolder.Name = "optCustomCaseFolder"
        optCustomCaseFolder.Properties.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        optCustomCaseFolder.Properties.Appearance.Options.UseFont = True
        optCustomCaseFolder.Properties.Caption = "I want to choose where this case's files will be saved."
        optCustomCaseFolder.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optCustomCaseFolder.Properties.RadioGroupIndex = 1
        optCustomCaseFolder.Size = New Size(475, 19)
        ToolTipTitleItem3.Text = "Custom Case Folder"
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = "You can choose where BranoBex will save the documents you create for this case (" &
    "they will still be visible and available in BranoBex). You can choose any folder" &
    " you want."
        SuperToolTip4.Items.Add(ToolTipTitleItem3)
        SuperToolTip4.Items.Add(ToolTipItem4)
        optCustomCaseFolder.SuperTip = SuperToolTip4
        optCustomCaseFolder.TabIndex = 1
        optCustomCaseFolder.TabStop = False
        ' 
        ' grpCaseInfo
        ' 
        grpCaseInfo.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        grpCaseInfo.BackColor = Color.Transparent
        grpCaseInfo.Controls.Add(grpCaseStatus)
        grpCaseInfo.Controls.Add(LabelControl5)
        grpCaseInfo.Controls.Add(cmbCaseAttorney)
        grpCaseInfo.Controls.Add(LabelControl6)
        grpCaseInfo.Controls.Add(txtCaseName)
        grpCaseInfo.Location = New Point(3, 3)
        grpCaseInfo.Name = "grpCaseInfo"
        grpCaseInfo.Size = New Size(685, 148)
        grpCaseInfo.TabIndex = 0
        grpCaseInfo.TabStop = False
        grpCaseInfo.Text = "Required Information"
        ' 
        ' grpCaseStatus
        ' 
        grpCaseStatus.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        grpCaseStatus.BackColor = Color.Transparent
        grpCaseStatus.Controls.Add(optCaseInactive)
        grpCaseStatus.Controls.Add(optCaseActive)
        grpCaseStatus.Location = New Point(569, 70)
        grpCaseStatus.Name = "grpCaseStatus"
        grpCaseStatus.Size = New Size(109, 72)
        grpCaseStatus.TabIndex = 4
        grpCaseStatus.TabStop = False
        grpCaseStatus.Text = "Case Status"
        ' 
        ' optCaseInactive
        ' 
        optCaseInactive.Location = New Point(7, 47)
        optCaseInactive.Name = "optCaseInactive"
        optCaseInactive.Properties.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        optCaseInactive.Properties.Appearance.Options.UseFont = True
        optCaseInactive.Properties.Caption = "Inactive"
        optCaseInactive.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optCaseInactive.Properties.RadioGroupIndex = 1
        optCaseInactive.Size = New Size(75, 19)
        optCaseInactive.TabIndex = 1
        optCaseInactive.TabStop = False
        ' 
        ' optCaseActive
        ' 
        optCaseActive.EditValue = True
        optCaseActive.Location = New Point(7, 21)
        optCaseActive.Name = "optCaseActive"
        optCaseActive.Properties.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        optCaseActive.Properties.Appearance.Options.UseFont = True
        optCaseActive.Properties.Caption = "Active"
        optCaseActive.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optCaseActive.Properties.RadioGroupIndex = 1
        optCaseActive.Size = New Size(75, 19)
        optCaseActive.TabIndex = 0
        ' 
        ' LabelControl5
        ' 
        LabelControl5.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl5.Appearance.Options.UseFont = True
        LabelControl5.Location = New Point(6, 22)
        LabelControl5.Name = "LabelControl5"
        LabelControl5.Size = New Size(63, 15)
        LabelControl5.TabIndex = 0
        LabelControl5.Text = "Case Name:"
        ' 
        ' cmbCaseAttorney
        ' 
        cmbCaseAttorney.Location = New Point(188, 47)
        cmbCaseAttorney.Name = "cmbCaseAttorney"
        cmbCaseAttorney.Properties.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbCaseAttorney.Properties.Appearance.Options.UseFont = True
        cmbCaseAttorney.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbCaseAttorney.Properties.Sorted = True
        cmbCaseAttorney.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbCaseAttorney.Size = New Size(246, 22)
        ToolTipTitleItem4.Text = "Attorney for this Case"
        ToolTipItem5.LeftIndent = 6
        ToolTipItem5.Text = "Select an attorney from your firm. This case will be assigned to the attorney you" &
    " select."
        SuperToolTip5.Items.Add(ToolTipTitleItem4)
        SuperToolTip5.Items.Add(ToolTipItem5)
        cmbCaseAttorney.SuperTip = SuperToolTip5
        cmbCaseAttorney.TabIndex = 3
        ' 
        ' LabelControl6
        ' 
        LabelControl6.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl6.Appearance.Options.UseFont = True
        LabelControl6.Location = New Point(6, 50)
        LabelControl6.Name = "LabelControl6"
        LabelControl6.Size = New Size(160, 15)
        LabelControl6.TabIndex = 2
        LabelControl6.Text = "Attorney assigned to this case:"
        ' 
        ' txtCaseName
        ' 
        txtCaseName.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        txtCaseName.Location = New Point(80, 19)
        txtCaseName.Name = "txtCaseName"
        txtCaseName.Properties.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtCaseName.Properties.Appearance.Options.UseFont = True
        txtCaseName.Size = New Size(598, 22)
        ToolTipTitleItem5.Text = "Case Name"
        ToolTipItem6.LeftIndent = 6
        ToolTipItem6.Text = "The name of your case, as you would like it to appear."
        SuperToolTip6.Items.Add(ToolTipTitleItem5)
        SuperToolTip6.Items.Add(ToolTipItem6)
        txtCaseName.SuperTip = SuperToolTip6
        txtCaseName.TabIndex = 1
        ' 
        ' WizardPageChildren
        ' 
        WizardPageChildren.Controls.Add(PanelChildrenConvertedLayout)
        WizardPageChildren.Name = "WizardPageChildren"
        WizardPageChildren.Size = New Size(691, 428)
        WizardPageChildren.Text = "Children involved in this case"
        ' 
        ' PanelChildrenConvertedLayout
        ' 
        PanelChildrenConvertedLayout.AllowCustomization = False
        PanelChildrenConvertedLayout.Controls.Add(cmbSameAddressList)
        PanelChildrenConvertedLayout.Controls.Add(txtChildAdoptedName)
        PanelChildrenConvertedLayout.Controls.Add(cmbBirthFather)
        PanelChildrenConvertedLayout.Controls.Add(cmbBirthMother)
        PanelChildrenConvertedLayout.Controls.Add(chkCommonChild)
        PanelChildrenConvertedLayout.Controls.Add(lstChildren)
        PanelChildrenConvertedLayout.Controls.Add(txtChildName)
        PanelChildrenConvertedLayout.Controls.Add(txtChildAddress)
        PanelChildrenConvertedLayout.Controls.Add(btnClearChildFields)
        PanelChildrenConvertedLayout.Controls.Add(txtChildSSN)
        PanelChildrenConvertedLayout.Controls.Add(btnDeleteChild)
        PanelChildrenConvertedLayout.Controls.Add(cmbChildBirthState)
        PanelChildrenConvertedLayout.Controls.Add(txtChildBirthCountry)
        PanelChildrenConvertedLayout.Controls.Add(txtChildBirthCounty)
        PanelChildrenConvertedLayout.Controls.Add(txtChildBirthCity)
        PanelChildrenConvertedLayout.Controls.Add(btnSaveChild)
        PanelChildrenConvertedLayout.Controls.Add(optChildFemale)
        PanelChildrenConvertedLayout.Controls.Add(optChildMale)
        PanelChildrenConvertedLayout.Controls.Add(chkAdultDependant)
        PanelChildrenConvertedLayout.Controls.Add(dtChildDOB)
        PanelChildrenConvertedLayout.Dock = DockStyle.Fill
        PanelChildrenConvertedLayout.Location = New Point(0, 0)
        PanelChildrenConvertedLayout.Name = "PanelChildrenConvertedLayout"
        PanelChildrenConvertedLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New Rectangle(236, 313, 395, 560)
        PanelChildrenConvertedLayout.OptionsFocus.EnableAutoTabOrder = False
        PanelChildrenConvertedLayout.Root = LayoutControlGroup1
        PanelChildrenConvertedLayout.Size = New Size(691, 428)
        PanelChildrenConvertedLayout.TabIndex = 0
        ' 
        ' cmbSameAddressList
        ' 
        cmbSameAddressList.Location = New Point(94, 80)
        cmbSameAddressList.Name = "cmbSameAddressList"
        cmbSameAddressList.Properties.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbSameAddressList.Properties.Appearance.Options.UseFont = True
        cmbSameAddressList.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete, "", -1, True, True, True, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        cmbSameAddressList.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbSameAddressList.Size = New Size(351, 22)
        cmbSameAddressList.StyleController = PanelChildrenConvertedLayout
        ToolTipItem7.Text = "If the child's address is the same as a party you've already entered, choose that " &
    "party's name from this list and the address will be automatically entered for yo" &
    "u."
        SuperToolTip7.Items.Add(ToolTipItem7)
        cmbSameAddressList.SuperTip = SuperToolTip7
        cmbSameAddressList.TabIndex = 3
        ' 
        ' txtChildAdoptedName
        ' 
        txtChildAdoptedName.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        txtChildAdoptedName.Location = New Point(94, 28)
        txtChildAdoptedName.Name = "txtChildAdoptedName"
        txtChildAdoptedName.Properties.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtChildAdoptedName.Properties.Appearance.Options.UseFont = True
        txtChildAdoptedName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        txtChildAdoptedName.Properties.ReadOnly = True
        txtChildAdoptedName.Size = New Size(351, 22)
        txtChildAdoptedName.StyleController = PanelChildrenConvertedLayout
        ToolTipTitleItem6.Text = "Adopted Name"
        ToolTipItem8.LeftIndent = 6
        ToolTipItem8.Text = "Click to enter the adopted name of the child, if any."
        SuperToolTip8.Items.Add(ToolTipTitleItem6)
        SuperToolTip8.Items.Add(ToolTipItem8)
        txtChildAdoptedName.SuperTip = SuperToolTip8
        txtChildAdoptedName.TabIndex = 1
        ' 
        ' cmbBirthFather
        ' 
        cmbBirthFather.Location = New Point(78, 319)
        cmbBirthFather.Name = "cmbBirthFather"
        cmbBirthFather.Properties.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbBirthFather.Properties.Appearance.Options.UseFont = True
        cmbBirthFather.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete, "", -1, True, True, True, EditorButtonImageOptions4, New DevExpress.Utils.KeyShortcut(Keys.None), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        cmbBirthFather.Properties.Sorted = True
        cmbBirthFather.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbBirthFather.Size = New Size(364, 22)
        cmbBirthFather.StyleController = PanelChildrenConvertedLayout
        ToolTipTitleItem7.Text = "Birth Father"
        ToolTipItem9.LeftIndent = 6
        ToolTipItem9.Text = "Choose the birth father for this child. " & vbCrLf & vbCrLf & "If the birth father is not l" &
    "isted, go back to the ""Parties involved in this Case"" page and enter the father."
        ToolTipTitleItem8.LeftIndent = 6
        ToolTipTitleItem8.Text = "To clear this box, click the ""X"" button."
        SuperToolTip9.Items.Add(ToolTipTitleItem7)
        SuperToolTip9.Items.Add(ToolTipItem9)
        SuperToolTip9.Items.Add(ToolTipTitleItem8)
        cmbBirthFather.SuperTip = SuperToolTip9
        cmbBirthFather.TabIndex = 14
        ' 
        ' cmbBirthMother
        ' 
        cmbBirthMother.Location = New Point(78, 293)
        cmbBirthMother.Name = "cmbBirthMother"
        cmbBirthMother.Properties.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbBirthMother.Properties.Appearance.Options.UseFont = True
        cmbBirthMother.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete, "", -1, True, True, True, EditorButtonImageOptions5, New DevExpress.Utils.KeyShortcut(Keys.None), SerializableAppearanceObject17, SerializableAppearanceObject18, SerializableAppearanceObject19, SerializableAppearanceObject20, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        cmbBirthMother.Properties.Sorted = True
        cmbBirthMother.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbBirthMother.Size = New Size(364, 22)
        cmbBirthMother.StyleController = PanelChildrenConvertedLayout
        ToolTipTitleItem9.Text = "Birth Mother"
        ToolTipItem10.LeftIndent = 6
        ToolTipItem10.Text = "Choose the birth mother for this child. " & vbCrLf & vbCrLf & "If the birth mother is not l" &
    "isted, go back to the ""Parties involved in this Case"" page and enter the mother."
        ToolTipTitleItem10.LeftIndent = 6
        ToolTipTitleItem10.Text = "To clear this box, click the ""X"" button."
        SuperToolTip10.Items.Add(ToolTipTitleItem9)
        SuperToolTip10.Items.Add(ToolTipItem10)
        SuperToolTip10.Items.Add(ToolTipTitleItem10)
        cmbBirthMother.SuperTip = SuperToolTip10
        cmbBirthMother.TabIndex = 13
        ' 
        ' chkCommonChild
        ' 
        chkCommonChild.Location = New Point(5, 270)
        chkCommonChild.Name = "chkCommonChild"
        chkCommonChild.Properties.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        chkCommonChild.Properties.Appearance.Options.UseFont = True
        chkCommonChild.Properties.Caption = "This child is common to both parties"
        chkCommonChild.Size = New Size(437, 19)
        chkCommonChild.StyleController = PanelChildrenConvertedLayout
        ToolTipTitleItem11.Text = "Common to both parties"
        ToolTipItem11.LeftIndent = 6
        ToolTipItem11.Text = "Check this box if the child is common to both parties in this case." & vbCrLf & vbCrLf & "If " &
    "the child is NOT common to both parties, you must choose (or enter) the child's " &
    "birth father."
        SuperToolTip11.Items.Add(ToolTipTitleItem11)
        SuperToolTip11.Items.Add(ToolTipItem11)
        chkCommonChild.SuperTip = SuperToolTip11
        chkCommonChild.TabIndex = 12
        ' 
        ' lstChildren
        ' 
        lstChildren.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        lstChildren.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {colName})
        lstChildren.FullRowSelect = True
        lstChildren.HideSelection = False
        lstChildren.Location = New Point(454, 2)
        lstChildren.Name = "lstChildren"
        lstChildren.Size = New Size(235, 386)
        lstChildren.TabIndex = 18
        lstChildren.UseCompatibleStateImageBehavior = False
        lstChildren.View = View.Details
        ' 
        ' colName
        ' 
        colName.Text = "Child Name"
        colName.Width = 228
        ' 
        ' txtChildName
        ' 
        txtChildName.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        txtChildName.Location = New Point(94, 2)
        txtChildName.Name = "txtChildName"
        txtChildName.Properties.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtChildName.Properties.Appearance.Options.UseFont = True
        EditorButtonImageOptions7.Image = CType(resources.GetObject("EditorButtonImageOptions17.Image"), Image)
        ToolTipTitleItem12.Text = "Choose Existing Party"
        ToolTipItem12.Appearance.Image = My.Resources.Resources.group
        ToolTipItem12.Appearance.Options.UseImage = True
        ToolTipItem12.ImageOptions.Image = My.Resources.Resources.group
        ToolTipItem12.LeftIndent = 6
        ToolTipItem12.Text = "Click to choose a party you've entered previously."
        SuperToolTip12.Items.Add(ToolTipTitleItem12)
        SuperToolTip12.Items.Add(ToolTipItem12)
        txtChildName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions6, New DevExpress.Utils.KeyShortcut(Keys.None), SerializableAppearanceObject21, SerializableAppearanceObject22, SerializableAppearanceObject23, SerializableAppearanceObject24, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions7, New DevExpress.Utils.KeyShortcut(Keys.None), SerializableAppearanceObject25, SerializableAppearanceObject26, SerializableAppearanceObject27, SerializableAppearanceObject28, "", Nothing, SuperToolTip12, DevExpress.Utils.ToolTipAnchor.Default)})
        txtChildName.Properties.ReadOnly = True
        txtChildName.Size = New Size(351, 22)
        txtChildName.StyleController = PanelChildrenConvertedLayout
        ToolTipTitleItem13.Text = "Party Name"
        ToolTipItem13.LeftIndent = 6
        ToolTipItem13.Text = "Click to enter or edit the name of the party."
        SuperToolTip13.Items.Add(ToolTipTitleItem13)
        SuperToolTip13.Items.Add(ToolTipItem13)
        txtChildName.SuperTip = SuperToolTip13
        txtChildName.TabIndex = 0
        ' 
        ' txtChildAddress
        ' 
        txtChildAddress.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        txtChildAddress.Location = New Point(94, 54)
        txtChildAddress.Name = "txtChildAddress"
        txtChildAddress.Properties.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtChildAddress.Properties.Appearance.Options.UseFont = True
        txtChildAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions8, New DevExpress.Utils.KeyShortcut(Keys.None), SerializableAppearanceObject29, SerializableAppearanceObject30, SerializableAppearanceObject31, SerializableAppearanceObject32, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        txtChildAddress.Properties.ReadOnly = True
        txtChildAddress.Size = New Size(351, 22)
        txtChildAddress.StyleController = PanelChildrenConvertedLayout
        ToolTipTitleItem14.Text = "Party Address"
        ToolTipItem14.LeftIndent = 6
        ToolTipItem14.Text = "Click to enter or edit the address of the party."
        SuperToolTip14.Items.Add(ToolTipTitleItem14)
        SuperToolTip14.Items.Add(ToolTipItem14)
        txtChildAddress.SuperTip = SuperToolTip14
        txtChildAddress.TabIndex = 2
        ' 
        ' btnClearChildFields
        ' 
        btnClearChildFields.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        btnClearChildFields.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        btnClearChildFields.Appearance.Options.UseFont = True
        btnClearChildFields.ImageOptions.Image = My.Resources.Resources.agt_action_fail_16
        btnClearChildFields.Location = New Point(2, 392)
        btnClearChildFields.Name = "btnClearChildFields"
        btnClearChildFields.Size = New Size(139, 34)
        btnClearChildFields.StyleController = PanelChildrenConvertedLayout
        ToolTipTitleItem15.Appearance.Image = My.Resources.Resources.agt_action_fail_16
        ToolTipTitleItem15.Appearance.Options.UseImage = True
        ToolTipTitleItem15.ImageOptions.Image = My.Resources.Resources.agt_action_fail_16
        ToolTipTitleItem15.Text = "Clear Fields"
        ToolTipItem15.LeftIndent = 6
        ToolTipItem15.Text = "Clears the fields and canceles any changes you have made to the currently displaye" &
    "d child (if any)."
        SuperToolTip15.Items.Add(ToolTipTitleItem15)
        SuperToolTip15.Items.Add(ToolTipItem15)
        btnClearChildFields.SuperTip = SuperToolTip15
        btnClearChildFields.TabIndex = 16
        btnClearChildFields.Text = "Clear Fields"
        ' 
        ' txtChildSSN
        ' 
        txtChildSSN.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        txtChildSSN.EditValue = ""
        txtChildSSN.Location = New Point(2, 175)
        txtChildSSN.Name = "txtChildSSN"
        txtChildSSN.Properties.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtChildSSN.Properties.Appearance.Options.UseFont = True
        txtChildSSN.Properties.Mask.EditMask = "000-00-0000"
        txtChildSSN.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Simple
        txtChildSSN.Size = New Size(169, 22)
        txtChildSSN.StyleController = PanelChildrenConvertedLayout
        txtChildSSN.TabIndex = 6
        ' 
        ' btnDeleteChild
        ' 
        btnDeleteChild.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        btnDeleteChild.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        btnDeleteChild.Appearance.Options.UseFont = True
        btnDeleteChild.ImageOptions.Image = My.Resources.Resources.cross
        btnDeleteChild.Location = New Point(454, 392)
        btnDeleteChild.Name = "btnDeleteChild"
        btnDeleteChild.Size = New Size(235, 34)
        btnDeleteChild.StyleController = PanelChildrenConvertedLayout
        ToolTipTitleItem16.Appearance.Image = My.Resources.Resources.cross
        ToolTipTitleItem16.Appearance.Options.UseImage = True
        ToolTipTitleItem16.ImageOptions.Image = My.Resources.Resources.cross
        ToolTipTitleItem16.Text = "Delete Child"
        ToolTipItem16.LeftIndent = 6
        ToolTipItem16.Text = "Deletes the selected child (or children) permanently from this case."
        SuperToolTip16.Items.Add(ToolTipTitleItem16)
        SuperToolTip16.Items.Add(ToolTipItem16)
        btnDeleteChild.SuperTip = SuperToolTip16
        btnDeleteChild.TabIndex = 19
        btnDeleteChild.Text = "Delete Child"
        ' 
        ' cmbChildBirthState
        ' 
        cmbChildBirthState.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        cmbChildBirthState.Location = New Point(227, 181)
        cmbChildBirthState.Name = "cmbChildBirthState"
        cmbChildBirthState.Properties.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbChildBirthState.Properties.Appearance.Options.UseFont = True
        cmbChildBirthState.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        cmbChildBirthState.Size = New Size(215, 22)
        cmbChildBirthState.StyleController = PanelChildrenConvertedLayout
        cmbChildBirthState.TabIndex = 10
        ' 
        ' txtChildBirthCountry
        ' 
        txtChildBirthCountry.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        txtChildBirthCountry.Location = New Point(227, 207)
        txtChildBirthCountry.Name = "txtChildBirthCountry"
        txtChildBirthCountry.Properties.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtChildBirthCountry.Properties.Appearance.Options.UseFont = True
        txtChildBirthCountry.Size = New Size(215, 22)
        txtChildBirthCountry.StyleController = PanelChildrenConvertedLayout
        txtChildBirthCountry.TabIndex = 11
        ' 
        ' txtChildBirthCounty
        ' 
        txtChildBirthCounty.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        txtChildBirthCounty.Location = New Point(227, 155)
        txtChildBirthCounty.Name = "txtChildBirthCounty"
        txtChildBirthCounty.Properties.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtChildBirthCounty.Properties.Appearance.Options.UseFont = True
        txtChildBirthCounty.Size = New Size(215, 22)
        txtChildBirthCounty.StyleController = PanelChildrenConvertedLayout
        txtChildBirthCounty.TabIndex = 9
        ' 
        ' txtChildBirthCity
        ' 
        txtChildBirthCity.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        txtChildBirthCity.Location = New Point(227, 129)
        txtChildBirthCity.Name = "txtChildBirthCity"
        txtChildBirthCity.Properties.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtChildBirthCity.Properties.Appearance.Options.UseFont = True
        txtChildBirthCity.Size = New Size(215, 22)
        txtChildBirthCity.StyleController = PanelChildrenConvertedLayout
        txtChildBirthCity.TabIndex = 8
        ' 
        ' btnSaveChild
        ' 
        btnSaveChild.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        btnSaveChild.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        btnSaveChild.Appearance.Options.UseFont = True
        btnSaveChild.ImageOptions.Image = My.Resources.Resources.disk
        btnSaveChild.Location = New Point(145, 392)
        btnSaveChild.Name = "btnSaveChild"
        btnSaveChild.Size = New Size(300, 34)
        btnSaveChild.StyleController = PanelChildrenConvertedLayout
        ToolTipTitleItem17.Appearance.Image = My.Resources.Resources.disk
        ToolTipTitleItem17.Appearance.Options.UseImage = True
        ToolTipTitleItem17.ImageOptions.Image = My.Resources.Resources.disk
        ToolTipTitleItem17.Text = "Save Child"
        ToolTipItem17.LeftIndent = 6
        ToolTipItem17.Text = "Saves the currently displayed child."
        SuperToolTip17.Items.Add(ToolTipTitleItem17)
        SuperToolTip17.Items.Add(ToolTipItem17)
        btnSaveChild.SuperTip = SuperToolTip17
        btnSaveChild.TabIndex = 17
        btnSaveChild.Text = "Save Child"
        ' 
        ' optChildFemale
        ' 
        optChildFemale.Location = New Point(77, 129)
        optChildFemale.Name = "optChildFemale"
        optChildFemale.Properties.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        optChildFemale.Properties.Appearance.Options.UseFont = True
        optChildFemale.Properties.Caption = "Female"
        optChildFemale.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optChildFemale.Properties.RadioGroupIndex = 2
        optChildFemale.Size = New Size(91, 19)
        optChildFemale.StyleController = PanelChildrenConvertedLayout
        optChildFemale.TabIndex = 5
        optChildFemale.TabStop = False
        ' 
        ' optChildMale
        ' 
        optChildMale.Location = New Point(5, 129)
        optChildMale.Name = "optChildMale"
        optChildMale.Properties.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        optChildMale.Properties.Appearance.Options.UseFont = True
        optChildMale.Properties.Caption = "Male"
        optChildMale.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optChildMale.Properties.RadioGroupIndex = 2
        optChildMale.Size = New Size(68, 19)
        optChildMale.StyleController = PanelChildrenConvertedLayout
        optChildMale.TabIndex = 4
        optChildMale.TabStop = False
        ' 
        ' chkAdultDependant
        ' 
        chkAdultDependant.Location = New Point(2, 348)
        chkAdultDependant.Name = "chkAdultDependant"
        chkAdultDependant.Properties.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        chkAdultDependant.Properties.Appearance.Options.UseFont = True
        chkAdultDependant.Properties.Caption = "This child is over 18 but still dependent on the parties"
        chkAdultDependant.Size = New Size(443, 19)
        chkAdultDependant.StyleController = PanelChildrenConvertedLayout
        ToolTipItem18.Text = "Check this box if this child is over 18 years of age, is common to both parties, " &
    "but are dependent on the parties due to mental or physical disability."
        SuperToolTip18.Items.Add(ToolTipItem18)
        chkAdultDependant.SuperTip = SuperToolTip18
        chkAdultDependant.TabIndex = 15
        ' 
        ' dtChildDOB
        ' 
        dtChildDOB.EditValue = Nothing
        dtChildDOB.Location = New Point(2, 221)
        dtChildDOB.Name = "dtChildDOB"
        dtChildDOB.Properties.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        dtChildDOB.Properties.Appearance.Options.UseFont = True
        dtChildDOB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        dtChildDOB.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        dtChildDOB.Size = New Size(169, 22)
        dtChildDOB.StyleController = PanelChildrenConvertedLayout
        dtChildDOB.TabIndex = 7
        ' 
        ' LayoutControlGroup1
        ' 
        LayoutControlGroup1.AppearanceGroup.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LayoutControlGroup1.AppearanceGroup.Options.UseFont = True
        LayoutControlGroup1.AppearanceItemCaption.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LayoutControlGroup1.AppearanceItemCaption.Options.UseFont = True
        LayoutControlGroup1.CustomizationFormText = "Root"
        LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.True
        LayoutControlGroup1.GroupBordersVisible = False
        LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {LayoutControlItem1, LayoutControlItem5, LayoutControlGroup2, LayoutControlGroup3, LayoutControlItem11, LayoutControlItem6, LayoutControlItem4, LayoutControlItem10, SplitterItem1, EmptySpaceItem1, LayoutControlGroup4, LayoutControlGroup11, LayoutControlItem40})
        LayoutControlGroup1.Name = "Root"
        LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        LayoutControlGroup1.Size = New Size(691, 428)
        LayoutControlGroup1.TextVisible = False
        ' 
        ' LayoutControlItem1
        ' 
        LayoutControlItem1.Control = lstChildren
        LayoutControlItem1.CustomizationFormText = "lstChildrenitem"
        LayoutControlItem1.Location = New Point(452, 0)
        LayoutControlItem1.Name = "lstChildrenitem"
        LayoutControlItem1.Size = New Size(239, 390)
        LayoutControlItem1.TextSize = New Size(0, 0)
        LayoutControlItem1.TextVisible = False
        ' 
        ' LayoutControlItem5
        ' 
        LayoutControlItem5.Control = txtChildSSN
        LayoutControlItem5.CustomizationFormText = "SSN:"
        LayoutControlItem5.Location = New Point(0, 153)
        LayoutControlItem5.Name = "txtChildSSNitem"
        LayoutControlItem5.Size = New Size(173, 46)
        LayoutControlItem5.Text = "SSN:"
        LayoutControlItem5.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        LayoutControlItem5.TextLocation = DevExpress.Utils.Locations.Top
        LayoutControlItem5.TextSize = New Size(24, 15)
        LayoutControlItem5.TextToControlDistance = 5
        ' 
        ' LayoutControlGroup2
        ' 
        LayoutControlGroup2.CustomizationFormText = "Place of Birth"
        LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {LayoutControlItem12, LayoutControlItem13, LayoutControlItem14, LayoutControlItem15})
        LayoutControlGroup2.Location = New Point(173, 104)
        LayoutControlGroup2.Name = "grpChildPOBitem"
        LayoutControlGroup2.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignLocal
        LayoutControlGroup2.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        LayoutControlGroup2.Size = New Size(274, 141)
        LayoutControlGroup2.Text = "Place of Birth"
        ' 
        ' LayoutControlItem12
        ' 
        LayoutControlItem12.Control = cmbChildBirthState
        LayoutControlItem12.CustomizationFormText = "State:"
        LayoutControlItem12.Location = New Point(0, 52)
        LayoutControlItem12.Name = "cmbChildBirthStateitem"
        LayoutControlItem12.Size = New Size(268, 26)
        LayoutControlItem12.Text = "State:"
        LayoutControlItem12.TextSize = New Size(46, 15)
        ' 
        ' LayoutControlItem13
        ' 
        LayoutControlItem13.Control = txtChildBirthCountry
        LayoutControlItem13.CustomizationFormText = "Country:"
        LayoutControlItem13.Location = New Point(0, 78)
        LayoutControlItem13.Name = "txtChildBirthCountryitem"
        LayoutControlItem13.Size = New Size(268, 37)
        LayoutControlItem13.Text = "Country:"
        LayoutControlItem13.TextSize = New Size(46, 15)
        ' 
        ' LayoutControlItem14
        ' 
        LayoutControlItem14.Control = txtChildBirthCounty
        LayoutControlItem14.CustomizationFormText = "County:"
        LayoutControlItem14.Location = New Point(0, 26)
        LayoutControlItem14.Name = "txtChildBirthCountyitem"
        LayoutControlItem14.Size = New Size(268, 26)
        LayoutControlItem14.Text = "County:"
        LayoutControlItem14.TextSize = New Size(46, 15)
        ' 
        ' LayoutControlItem15
        ' 
        LayoutControlItem15.Control = txtChildBirthCity
        LayoutControlItem15.CustomizationFormText = "City:"
        LayoutControlItem15.Location = New Point(0, 0)
        LayoutControlItem15.Name = "txtChildBirthCityitem"
        LayoutControlItem15.Size = New Size(268, 26)
        LayoutControlItem15.Text = "City:"
        LayoutControlItem15.TextSize = New Size(46, 15)
        ' 
        ' LayoutControlGroup3
        ' 
        LayoutControlGroup3.CustomizationFormText = "Gender"
        LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {LayoutControlItem16, LayoutControlItem17})
        LayoutControlGroup3.Location = New Point(0, 104)
        LayoutControlGroup3.Name = "grpChildGenderitem"
        LayoutControlGroup3.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        LayoutControlGroup3.Size = New Size(173, 49)
        LayoutControlGroup3.Text = "Gender"
        ' 
        ' LayoutControlItem16
        ' 
        LayoutControlItem16.Control = optChildFemale
        LayoutControlItem16.CustomizationFormText = "optChildFemaleitem"
        LayoutControlItem16.Location = New Point(72, 0)
        LayoutControlItem16.Name = "optChildFemaleitem"
        LayoutControlItem16.Size = New Size(95, 23)
        LayoutControlItem16.TextSize = New Size(0, 0)
        LayoutControlItem16.TextVisible = False
        ' 
        ' LayoutControlItem17
        ' 
        LayoutControlItem17.Control = optChildMale
        LayoutControlItem17.CustomizationFormText = "optChildMaleitem"
        LayoutControlItem17.Location = New Point(0, 0)
        LayoutControlItem17.Name = "optChildMaleitem"
        LayoutControlItem17.Size = New Size(72, 23)
        LayoutControlItem17.TextSize = New Size(0, 0)
        LayoutControlItem17.TextVisible = False
        ' 
        ' LayoutControlItem11
        ' 
        LayoutControlItem11.Control = dtChildDOB
        LayoutControlItem11.CustomizationFormText = "Date of Birth:"
        LayoutControlItem11.Location = New Point(0, 199)
        LayoutControlItem11.Name = "dtChildDOBitem"
        LayoutControlItem11.Size = New Size(173, 46)
        LayoutControlItem11.Text = "Date of Birth:"
        LayoutControlItem11.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        LayoutControlItem11.TextLocation = DevExpress.Utils.Locations.Top
        LayoutControlItem11.TextSize = New Size(69, 15)
        LayoutControlItem11.TextToControlDistance = 5
        ' 
        ' LayoutControlItem6
        ' 
        LayoutControlItem6.Control = btnDeleteChild
        LayoutControlItem6.CustomizationFormText = "btnDeleteChilditem"
        LayoutControlItem6.Location = New Point(452, 390)
        LayoutControlItem6.MaxSize = New Size(0, 38)
        LayoutControlItem6.MinSize = New Size(98, 38)
        LayoutControlItem6.Name = "btnDeleteChilditem"
        LayoutControlItem6.Size = New Size(239, 38)
        LayoutControlItem6.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        LayoutControlItem6.TextSize = New Size(0, 0)
        LayoutControlItem6.TextVisible = False
        ' 
        ' LayoutControlItem4
        ' 
        LayoutControlItem4.Control = btnClearChildFields
        LayoutControlItem4.CustomizationFormText = "btnClearFieldsitem"
        LayoutControlItem4.Location = New Point(0, 390)
        LayoutControlItem4.MaxSize = New Size(0, 38)
        LayoutControlItem4.MinSize = New Size(94, 38)
        LayoutControlItem4.Name = "btnClearFieldsitem"
        LayoutControlItem4.Size = New Size(143, 38)
        LayoutControlItem4.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        LayoutControlItem4.TextLocation = DevExpress.Utils.Locations.Top
        LayoutControlItem4.TextSize = New Size(0, 0)
        LayoutControlItem4.TextVisible = False
        ' 
        ' LayoutControlItem10
        ' 
        LayoutControlItem10.Control = btnSaveChild
        LayoutControlItem10.CustomizationFormText = "btnSaveChilditem"
        LayoutControlItem10.Location = New Point(143, 390)
        LayoutControlItem10.MaxSize = New Size(0, 38)
        LayoutControlItem10.MinSize = New Size(89, 38)
        LayoutControlItem10.Name = "btnSaveChilditem"
        LayoutControlItem10.Size = New Size(304, 38)
        LayoutControlItem10.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        LayoutControlItem10.TextSize = New Size(0, 0)
        LayoutControlItem10.TextVisible = False
        ' 
        ' SplitterItem1
        ' 
        SplitterItem1.AllowHotTrack = True
        SplitterItem1.CustomizationFormText = "SplitterItem1"
        SplitterItem1.Location = New Point(447, 0)
        SplitterItem1.Name = "SplitterItem1"
        SplitterItem1.Size = New Size(5, 428)
        ' 
        ' EmptySpaceItem1
        ' 
        EmptySpaceItem1.AllowHotTrack = False
        EmptySpaceItem1.CustomizationFormText = "EmptySpaceItem1"
        EmptySpaceItem1.Location = New Point(0, 369)
        EmptySpaceItem1.Name = "EmptySpaceItem1"
        EmptySpaceItem1.Size = New Size(447, 21)
        EmptySpaceItem1.TextSize = New Size(0, 0)
        ' 
        ' LayoutControlGroup4
        ' 
        LayoutControlGroup4.CustomizationFormText = "LayoutControlGroup4"
        LayoutControlGroup4.GroupBordersVisible = False
        LayoutControlGroup4.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {LayoutControlItem2, LayoutControlItem41, txtChildAddressitem, LayoutControlItem42})
        LayoutControlGroup4.Location = New Point(0, 0)
        LayoutControlGroup4.Name = "LayoutControlGroup4"
        LayoutControlGroup4.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignLocal
        LayoutControlGroup4.Size = New Size(447, 104)
        ' 
        ' LayoutControlItem2
        ' 
        LayoutControlItem2.Control = txtChildName
        LayoutControlItem2.CustomizationFormText = "Name:"
        LayoutControlItem2.Location = New Point(0, 0)
        LayoutControlItem2.Name = "txtChildNameitem"
        LayoutControlItem2.Size = New Size(447, 26)
        LayoutControlItem2.Text = "Name:"
        LayoutControlItem2.TextSize = New Size(89, 15)
        ' 
        ' LayoutControlItem41
        ' 
        LayoutControlItem41.Control = txtChildAdoptedName
        LayoutControlItem41.CustomizationFormText = "Adopted Name:"
        LayoutControlItem41.Location = New Point(0, 26)
        LayoutControlItem41.Name = "LayoutControlItem41"
        LayoutControlItem41.Size = New Size(447, 26)
        LayoutControlItem41.Text = "Adopted Name:"
        LayoutControlItem41.TextSize = New Size(89, 15)
        ' 
        ' txtChildAddressitem
        ' 
        txtChildAddressitem.Control = txtChildAddress
        txtChildAddressitem.CustomizationFormText = "Address:"
        txtChildAddressitem.Location = New Point(0, 52)
        txtChildAddressitem.Name = "txtChildAddressitem"
        txtChildAddressitem.Size = New Size(447, 26)
        txtChildAddressitem.Text = "Address:"
        txtChildAddressitem.TextSize = New Size(89, 15)
        ' 
        ' LayoutControlItem42
        ' 
        LayoutControlItem42.Control = cmbSameAddressList
        LayoutControlItem42.CustomizationFormText = "Same address as:"
        LayoutControlItem42.Location = New Point(0, 78)
        LayoutControlItem42.Name = "LayoutControlItem42"
        LayoutControlItem42.Size = New Size(447, 26)
        LayoutControlItem42.Text = "Same address as:"
        LayoutControlItem42.TextSize = New Size(89, 15)
        ' 
        ' LayoutControlGroup11
        ' 
        LayoutControlGroup11.CustomizationFormText = "Parents"
        LayoutControlGroup11.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {LayoutControlItem35, LayoutControlItem36, LayoutControlItem37})
        LayoutControlGroup11.Location = New Point(0, 245)
        LayoutControlGroup11.Name = "LayoutControlGroup11"
        LayoutControlGroup11.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        LayoutControlGroup11.Size = New Size(447, 101)
        LayoutControlGroup11.Text = "Parents"
        ' 
        ' LayoutControlItem35
        ' 
        LayoutControlItem35.Control = chkCommonChild
        LayoutControlItem35.CustomizationFormText = "LayoutControlItem35"
        LayoutControlItem35.Location = New Point(0, 0)
        LayoutControlItem35.Name = "LayoutControlItem35"
        LayoutControlItem35.Size = New Size(441, 23)
        LayoutControlItem35.TextSize = New Size(0, 0)
        LayoutControlItem35.TextVisible = False
        ' 
        ' LayoutControlItem36
        ' 
        LayoutControlItem36.Control = cmbBirthMother
        LayoutControlItem36.CustomizationFormText = "Birth Mother:"
        LayoutControlItem36.Location = New Point(0, 23)
        LayoutControlItem36.Name = "LayoutControlItem36"
        LayoutControlItem36.Size = New Size(441, 26)
        LayoutControlItem36.Text = "Birth Mother:"
        LayoutControlItem36.TextSize = New Size(70, 15)
        ' 
        ' LayoutControlItem37
        ' 
        LayoutControlItem37.Control = cmbBirthFather
        LayoutControlItem37.CustomizationFormText = "Birth Father:"
        LayoutControlItem37.Location = New Point(0, 49)
        LayoutControlItem37.Name = "LayoutControlItem37"
        LayoutControlItem37.Size = New Size(441, 26)
        LayoutControlItem37.Text = "Birth Father:"
        LayoutControlItem37.TextSize = New Size(70, 15)
        ' 
        ' LayoutControlItem40
        ' 
        LayoutControlItem40.Control = chkAdultDependant
        LayoutControlItem40.CustomizationFormText = "LayoutControlItem40"
        LayoutControlItem40.Location = New Point(0, 346)
        LayoutControlItem40.Name = "LayoutControlItem40"
        LayoutControlItem40.Size = New Size(447, 23)
        LayoutControlItem40.TextSize = New Size(0, 0)
        LayoutControlItem40.TextVisible = False
        ' 
        ' WizardPageParties
        ' 
        WizardPageParties.Controls.Add(PanelPartiesConvertedLayout)
        WizardPageParties.Name = "WizardPageParties"
        WizardPageParties.Size = New Size(691, 428)
        WizardPageParties.Text = "Parties involved in this case"
        ' 
        ' PanelPartiesConvertedLayout
        ' 
        PanelPartiesConvertedLayout.AllowCustomization = False
        PanelPartiesConvertedLayout.Controls.Add(cmbSameAddressPartyList)
        PanelPartiesConvertedLayout.Controls.Add(txtEmail)
        PanelPartiesConvertedLayout.Controls.Add(txtFax)
        PanelPartiesConvertedLayout.Controls.Add(lstParties)
        PanelPartiesConvertedLayout.Controls.Add(btnClearFields)
        PanelPartiesConvertedLayout.Controls.Add(txtName)
        PanelPartiesConvertedLayout.Controls.Add(txtAddress)
        PanelPartiesConvertedLayout.Controls.Add(optPlaintiff)
        PanelPartiesConvertedLayout.Controls.Add(txtSSN)
        PanelPartiesConvertedLayout.Controls.Add(txtPhone)
        PanelPartiesConvertedLayout.Controls.Add(btnDeleteParty)
        PanelPartiesConvertedLayout.Controls.Add(btnSaveParty)
        PanelPartiesConvertedLayout.Controls.Add(txtAttorney)
        PanelPartiesConvertedLayout.Controls.Add(optFemale)
        PanelPartiesConvertedLayout.Controls.Add(optMale)
        PanelPartiesConvertedLayout.Controls.Add(dtDOB)
        PanelPartiesConvertedLayout.Controls.Add(optDefendant)
        PanelPartiesConvertedLayout.Dock = DockStyle.Fill
        PanelPartiesConvertedLayout.Location = New Point(0, 0)
        PanelPartiesConvertedLayout.Name = "PanelPartiesConvertedLayout"
        PanelPartiesConvertedLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New Rectangle(1097, 172, 580, 689)
        PanelPartiesConvertedLayout.OptionsFocus.EnableAutoTabOrder = False
        PanelPartiesConvertedLayout.Root = LayoutControlGroup5
        PanelPartiesConvertedLayout.Size = New Size(691, 428)
        PanelPartiesConvertedLayout.TabIndex = 0
        ' 
        ' cmbSameAddressPartyList
        ' 
        cmbSameAddressPartyList.Location = New Point(94, 77)
        cmbSameAddressPartyList.Name = "cmbSameAddressPartyList"
        cmbSameAddressPartyList.Properties.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbSameAddressPartyList.Properties.Appearance.Options.UseFont = True
        cmbSameAddressPartyList.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete, "", -1, True, True, True, EditorButtonImageOptions9, New DevExpress.Utils.KeyShortcut(Keys.None), SerializableAppearanceObject33, SerializableAppearanceObject34, SerializableAppearanceObject35, SerializableAppearanceObject36, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        cmbSameAddressPartyList.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbSameAddressPartyList.Size = New Size(324, 22)
        cmbSameAddressPartyList.StyleController = PanelPartiesConvertedLayout
        cmbSameAddressPartyList.TabIndex = 4
        ' 
        ' txtEmail
        ' 
        txtEmail.Location = New Point(94, 155)
        txtEmail.Name = "txtEmail"
        txtEmail.Properties.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtEmail.Properties.Appearance.Options.UseFont = True
        txtEmail.Size = New Size(324, 22)
        txtEmail.StyleController = PanelPartiesConvertedLayout
        txtEmail.TabIndex = 9
        ' 
        ' txtFax
        ' 
        txtFax.Location = New Point(249, 103)
        txtFax.Name = "txtFax"
        txtFax.Properties.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtFax.Properties.Appearance.Options.UseFont = True
        txtFax.Size = New Size(169, 22)
        txtFax.StyleController = PanelPartiesConvertedLayout
        txtFax.TabIndex = 6
        ' 
        ' lstParties
        ' 
        lstParties.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        lstParties.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {ColumnHeader1, colRole})
        lstParties.FullRowSelect = True
        lstParties.HideSelection = False
        lstParties.Location = New Point(427, 2)
        lstParties.Name = "lstParties"
        lstParties.Size = New Size(262, 386)
        lstParties.TabIndex = 15
        lstParties.UseCompatibleStateImageBehavior = False
        lstParties.View = View.Details
        ' 
        ' ColumnHeader1
        ' 
        ColumnHeader1.Text = "Party"
        ColumnHeader1.Width = 150
        ' 
        ' colRole
        ' 
        colRole.Text = "Role"
        colRole.Width = 103
        ' 
        ' btnClearFields
        ' 
        btnClearFields.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        btnClearFields.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        btnClearFields.Appearance.Options.UseFont = True
        btnClearFields.ImageOptions.Image = My.Resources.Resources.agt_action_fail_16
        btnClearFields.Location = New Point(2, 392)
        btnClearFields.Name = "btnClearFields"
        btnClearFields.Size = New Size(110, 34)
        btnClearFields.StyleController = PanelPartiesConvertedLayout
        ToolTipTitleItem18.Appearance.Image = My.Resources.Resources.agt_action_fail_16
        ToolTipTitleItem18.Appearance.Options.UseImage = True
        ToolTipTitleItem18.ImageOptions.Image = My.Resources.Resources.agt_action_fail_16
        ToolTipTitleItem18.Text = "Clear Fields"
        ToolTipItem19.LeftIndent = 6
        ToolTipItem19.Text = "Clears the fields and canceles any changes you have made to the currently displaye" &
    "d party (if any)."
        SuperToolTip19.Items.Add(ToolTipTitleItem18)
        SuperToolTip19.Items.Add(ToolTipItem19)
        btnClearFields.SuperTip = SuperToolTip19
        btnClearFields.TabIndex = 13
        btnClearFields.Text = "Clear Fields"
        ' 
        ' txtName
        ' 
        txtName.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        txtName.Location = New Point(94, 25)
        txtName.Name = "txtName"
        txtName.Properties.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtName.Properties.Appearance.Options.UseFont = True
        EditorButtonImageOptions11.Image = CType(resources.GetObject("EditorButtonImageOptions9.Image"), Image)
        ToolTipTitleItem19.Text = "Choose Existing Party"
        ToolTipItem20.Appearance.Image = My.Resources.Resources.group
        ToolTipItem20.Appearance.Options.UseImage = True
        ToolTipItem20.ImageOptions.Image = My.Resources.Resources.group
        ToolTipItem20.LeftIndent = 6
        ToolTipItem20.Text = "Click to choose a party you've entered previously."
        SuperToolTip20.Items.Add(ToolTipTitleItem19)
        SuperToolTip20.Items.Add(ToolTipItem20)
        txtName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions10, New DevExpress.Utils.KeyShortcut(Keys.None), SerializableAppearanceObject37, SerializableAppearanceObject38, SerializableAppearanceObject39, SerializableAppearanceObject40, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions11, New DevExpress.Utils.KeyShortcut(Keys.None), SerializableAppearanceObject41, SerializableAppearanceObject42, SerializableAppearanceObject43, SerializableAppearanceObject44, "", Nothing, SuperToolTip20, DevExpress.Utils.ToolTipAnchor.Default)})
        txtName.Properties.ReadOnly = True
        txtName.Size = New Size(324, 22)
        txtName.StyleController = PanelPartiesConvertedLayout
        ToolTipTitleItem20.Text = "Party Name"
        ToolTipItem21.LeftIndent = 6
        ToolTipItem21.Text = "Click to enter or edit the name of the party."
        SuperToolTip21.Items.Add(ToolTipTitleItem20)
        SuperToolTip21.Items.Add(ToolTipItem21)
        txtName.SuperTip = SuperToolTip21
        txtName.TabIndex = 2
        ' 
        ' txtAddress
        ' 
        txtAddress.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        txtAddress.Location = New Point(94, 51)
        txtAddress.Name = "txtAddress"
        txtAddress.Properties.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtAddress.Properties.Appearance.Options.UseFont = True
        txtAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions12, New DevExpress.Utils.KeyShortcut(Keys.None), SerializableAppearanceObject45, SerializableAppearanceObject46, SerializableAppearanceObject47, SerializableAppearanceObject48, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        txtAddress.Properties.ReadOnly = True
        txtAddress.Size = New Size(324, 22)
        txtAddress.StyleController = PanelPartiesConvertedLayout
        ToolTipTitleItem21.Text = "Party Address"
        ToolTipItem22.LeftIndent = 6
        ToolTipItem22.Text = "Click to enter or edit the address of the party."
        SuperToolTip22.Items.Add(ToolTipTitleItem21)
        SuperToolTip22.Items.Add(ToolTipItem22)
        txtAddress.SuperTip = SuperToolTip22
        txtAddress.TabIndex = 3
        ' 
        ' optPlaintiff
        ' 
        optPlaintiff.Location = New Point(94, 2)
        optPlaintiff.Name = "optPlaintiff"
        optPlaintiff.Properties.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        optPlaintiff.Properties.Appearance.Options.UseFont = True
        optPlaintiff.Properties.Caption = "Plaintiff"
        optPlaintiff.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optPlaintiff.Properties.RadioGroupIndex = 1
        optPlaintiff.Size = New Size(75, 19)
        optPlaintiff.StyleController = PanelPartiesConvertedLayout
        optPlaintiff.TabIndex = 0
        optPlaintiff.TabStop = False
        ' 
        ' txtSSN
        ' 
        txtSSN.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        txtSSN.Location = New Point(316, 129)
        txtSSN.Name = "txtSSN"
        txtSSN.Properties.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtSSN.Properties.Appearance.Options.UseFont = True
        txtSSN.Properties.Mask.EditMask = "000-00-0000"
        txtSSN.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Simple
        txtSSN.Size = New Size(102, 22)
        txtSSN.StyleController = PanelPartiesConvertedLayout
        txtSSN.TabIndex = 8
        ' 
        ' txtPhone
        ' 
        txtPhone.Location = New Point(94, 103)
        txtPhone.Name = "txtPhone"
        txtPhone.Properties.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtPhone.Properties.Appearance.Options.UseFont = True
        txtPhone.Size = New Size(126, 22)
        txtPhone.StyleController = PanelPartiesConvertedLayout
        txtPhone.TabIndex = 5
        ' 
        ' btnDeleteParty
        ' 
        btnDeleteParty.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        btnDeleteParty.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        btnDeleteParty.Appearance.Options.UseFont = True
        btnDeleteParty.ImageOptions.Image = My.Resources.Resources.cross
        btnDeleteParty.Location = New Point(427, 392)
        btnDeleteParty.Name = "btnDeleteParty"
        btnDeleteParty.Size = New Size(262, 34)
        btnDeleteParty.StyleController = PanelPartiesConvertedLayout
        ToolTipTitleItem22.Appearance.Image = My.Resources.Resources.cross
        ToolTipTitleItem22.Appearance.Options.UseImage = True
        ToolTipTitleItem22.ImageOptions.Image = My.Resources.Resources.cross
        ToolTipTitleItem22.Text = "Delete Party"
        ToolTipItem23.LeftIndent = 6
        ToolTipItem23.Text = "Deletes the selected party (or parties) permanently from this case."
        SuperToolTip23.Items.Add(ToolTipTitleItem22)
        SuperToolTip23.Items.Add(ToolTipItem23)
        btnDeleteParty.SuperTip = SuperToolTip23
        btnDeleteParty.TabIndex = 16
        btnDeleteParty.Text = "Delete Party"
        ' 
        ' btnSaveParty
        ' 
        btnSaveParty.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        btnSaveParty.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        btnSaveParty.Appearance.Options.UseFont = True
        btnSaveParty.ImageOptions.Image = My.Resources.Resources.disk
        btnSaveParty.Location = New Point(116, 392)
        btnSaveParty.Name = "btnSaveParty"
        btnSaveParty.Size = New Size(302, 34)
        btnSaveParty.StyleController = PanelPartiesConvertedLayout
        ToolTipTitleItem23.Appearance.Image = My.Resources.Resources.disk
        ToolTipTitleItem23.Appearance.Options.UseImage = True
        ToolTipTitleItem23.ImageOptions.Image = My.Resources.Resources.disk
        ToolTipTitleItem23.Text = "Save Party"
        ToolTipItem24.LeftIndent = 6
        ToolTipItem24.Text = "Saves the currently displayed party."
        SuperToolTip24.Items.Add(ToolTipTitleItem23)
        SuperToolTip24.Items.Add(ToolTipItem24)
        btnSaveParty.SuperTip = SuperToolTip24
        btnSaveParty.TabIndex = 14
        btnSaveParty.Text = "Save Party"
        ' 
        ' txtAttorney
        ' 
        txtAttorney.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        txtAttorney.Location = New Point(5, 363)
        txtAttorney.Name = "txtAttorney"
        txtAttorney.Properties.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtAttorney.Properties.Appearance.Options.UseFont = True
        txtAttorney.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Choose...", -1, True, True, False, EditorButtonImageOptions13, New DevExpress.Utils.KeyShortcut(Keys.None), SerializableAppearanceObject49, SerializableAppearanceObject50, SerializableAppearanceObject51, SerializableAppearanceObject52, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        txtAttorney.Properties.ReadOnly = True
        txtAttorney.Size = New Size(410, 22)
        txtAttorney.StyleController = PanelPartiesConvertedLayout
        ToolTipTitleItem24.Text = "Attorney Representing this Party"
        ToolTipItem25.LeftIndent = 6
        ToolTipItem25.Text = "Click the ""Choose"" button to select the attorney (if any) that is representing t" &
    "his party in this case."
        SuperToolTip25.Items.Add(ToolTipTitleItem24)
        SuperToolTip25.Items.Add(ToolTipItem25)
        txtAttorney.SuperTip = SuperToolTip25
        txtAttorney.TabIndex = 12
        ' 
        ' optFemale
        ' 
        optFemale.Location = New Point(82, 202)
        optFemale.Name = "optFemale"
        optFemale.Properties.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        optFemale.Properties.Appearance.Options.UseFont = True
        optFemale.Properties.Caption = "Female"
        optFemale.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optFemale.Properties.RadioGroupIndex = 2
        optFemale.Size = New Size(160, 19)
        optFemale.StyleController = PanelPartiesConvertedLayout
        optFemale.TabIndex = 11
        optFemale.TabStop = False
        ' 
        ' optMale
        ' 
        optMale.EditValue = True
        optMale.Location = New Point(5, 202)
        optMale.Name = "optMale"
        optMale.Properties.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        optMale.Properties.Appearance.Options.UseFont = True
        optMale.Properties.Caption = "Male"
        optMale.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optMale.Properties.RadioGroupIndex = 2
        optMale.Size = New Size(73, 19)
        optMale.StyleController = PanelPartiesConvertedLayout
        optMale.TabIndex = 10
        ' 
        ' dtDOB
        ' 
        dtDOB.EditValue = Nothing
        dtDOB.Location = New Point(94, 129)
        dtDOB.Name = "dtDOB"
        dtDOB.Properties.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        dtDOB.Properties.Appearance.Options.UseFont = True
        dtDOB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        dtDOB.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        dtDOB.Size = New Size(126, 22)
        dtDOB.StyleController = PanelPartiesConvertedLayout
        dtDOB.TabIndex = 7
        ' 
        ' optDefendant
        ' 
        optDefendant.Location = New Point(173, 2)
        optDefendant.Name = "optDefendant"
        optDefendant.Properties.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        optDefendant.Properties.Appearance.Options.UseFont = True
        optDefendant.Properties.Caption = "Defendant"
        optDefendant.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optDefendant.Properties.RadioGroupIndex = 1
        optDefendant.Size = New Size(245, 19)
        optDefendant.StyleController = PanelPartiesConvertedLayout
        optDefendant.TabIndex = 1
        optDefendant.TabStop = False
        ' 
        ' LayoutControlGroup5
        ' 
        LayoutControlGroup5.AppearanceItemCaption.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LayoutControlGroup5.AppearanceItemCaption.Options.UseFont = True
        LayoutControlGroup5.CustomizationFormText = "Root"
        LayoutControlGroup5.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.True
        LayoutControlGroup5.GroupBordersVisible = False
        LayoutControlGroup5.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {LayoutControlItem18, LayoutControlItem19, LayoutControlItem20, LayoutControlItem21, LayoutControlItem22, LayoutControlItem24, LayoutControlItem25, LayoutControlItem26, LayoutControlGroup6, LayoutControlGroup7, LayoutControlItem31, LayoutControlItem33, SplitterItem2, EmptySpaceItem2, EmptySpaceItem3, LayoutControlItem23, LayoutControlItem39, LayoutControlItem3, LayoutControlItem43})
        LayoutControlGroup5.Name = "Root"
        LayoutControlGroup5.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        LayoutControlGroup5.Size = New Size(691, 428)
        LayoutControlGroup5.TextVisible = False
        ' 
        ' LayoutControlItem18
        ' 
        LayoutControlItem18.Control = lstParties
        LayoutControlItem18.CustomizationFormText = "lstPartiesitem"
        LayoutControlItem18.Location = New Point(425, 0)
        LayoutControlItem18.Name = "lstPartiesitem"
        LayoutControlItem18.Size = New Size(266, 390)
        LayoutControlItem18.TextSize = New Size(0, 0)
        LayoutControlItem18.TextVisible = False
        ' 
        ' LayoutControlItem19
        ' 
        LayoutControlItem19.Control = btnClearFields
        LayoutControlItem19.CustomizationFormText = "btnClearFieldsitem"
        LayoutControlItem19.Location = New Point(0, 390)
        LayoutControlItem19.MaxSize = New Size(0, 38)
        LayoutControlItem19.MinSize = New Size(94, 38)
        LayoutControlItem19.Name = "btnClearFieldsitem"
        LayoutControlItem19.Size = New Size(114, 38)
        LayoutControlItem19.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        LayoutControlItem19.TextLocation = DevExpress.Utils.Locations.Top
        LayoutControlItem19.TextSize = New Size(0, 0)
        LayoutControlItem19.TextVisible = False
        ' 
        ' LayoutControlItem20
        ' 
        LayoutControlItem20.Control = txtName
        LayoutControlItem20.CustomizationFormText = "Name:"
        LayoutControlItem20.Location = New Point(0, 23)
        LayoutControlItem20.Name = "txtNameitem"
        LayoutControlItem20.Size = New Size(420, 26)
        LayoutControlItem20.Text = "Name:"
        LayoutControlItem20.TextSize = New Size(89, 15)
        ' 
        ' LayoutControlItem21
        ' 
        LayoutControlItem21.Control = txtAddress
        LayoutControlItem21.CustomizationFormText = "Address:"
        LayoutControlItem21.Location = New Point(0, 49)
        LayoutControlItem21.Name = "txtAddressitem"
        LayoutControlItem21.Size = New Size(420, 26)
        LayoutControlItem21.Text = "Address:"
        LayoutControlItem21.TextSize = New Size(89, 15)
        ' 
        ' LayoutControlItem22
        ' 
        LayoutControlItem22.Control = optPlaintiff
        LayoutControlItem22.CustomizationFormText = "This party is the:"
        LayoutControlItem22.Location = New Point(0, 0)
        LayoutControlItem22.Name = "optPlaintiffitem"
        LayoutControlItem22.Size = New Size(171, 23)
        LayoutControlItem22.Text = "This party is the:"
        LayoutControlItem22.TextSize = New Size(89, 15)
        ' 
        ' LayoutControlItem24
        ' 
        LayoutControlItem24.Control = txtPhone
        LayoutControlItem24.CustomizationFormText = "Phone:"
        LayoutControlItem24.Location = New Point(0, 101)
        LayoutControlItem24.Name = "txtPhoneitem"
        LayoutControlItem24.Size = New Size(222, 26)
        LayoutControlItem24.Text = "Phone:"
        LayoutControlItem24.TextSize = New Size(89, 15)
        ' 
        ' LayoutControlItem25
        ' 
        LayoutControlItem25.Control = btnDeleteParty
        LayoutControlItem25.CustomizationFormText = "btnDeletePartyitem"
        LayoutControlItem25.Location = New Point(425, 390)
        LayoutControlItem25.MaxSize = New Size(0, 38)
        LayoutControlItem25.MinSize = New Size(97, 38)
        LayoutControlItem25.Name = "btnDeletePartyitem"
        LayoutControlItem25.Size = New Size(266, 38)
        LayoutControlItem25.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        LayoutControlItem25.TextSize = New Size(0, 0)
        LayoutControlItem25.TextVisible = False
        ' 
        ' LayoutControlItem26
        ' 
        LayoutControlItem26.Control = btnSaveParty
        LayoutControlItem26.CustomizationFormText = "btnSavePartyitem"
        LayoutControlItem26.Location = New Point(114, 390)
        LayoutControlItem26.MaxSize = New Size(0, 38)
        LayoutControlItem26.MinSize = New Size(88, 38)
        LayoutControlItem26.Name = "btnSavePartyitem"
        LayoutControlItem26.Size = New Size(306, 38)
        LayoutControlItem26.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        LayoutControlItem26.TextSize = New Size(0, 0)
        LayoutControlItem26.TextVisible = False
        ' 
        ' LayoutControlGroup6
        ' 
        LayoutControlGroup6.CustomizationFormText = "Attorney representing this party"
        LayoutControlGroup6.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {LayoutControlItem27})
        LayoutControlGroup6.Location = New Point(0, 340)
        LayoutControlGroup6.Name = "grpPartyAttorneyitem"
        LayoutControlGroup6.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        LayoutControlGroup6.Size = New Size(420, 50)
        LayoutControlGroup6.Text = "Attorney representing this party"
        ' 
        ' LayoutControlItem27
        ' 
        LayoutControlItem27.Control = txtAttorney
        LayoutControlItem27.CustomizationFormText = "txtAttorneyitem"
        LayoutControlItem27.Location = New Point(0, 0)
        LayoutControlItem27.Name = "txtAttorneyitem"
        LayoutControlItem27.Size = New Size(414, 26)
        LayoutControlItem27.TextSize = New Size(0, 0)
        LayoutControlItem27.TextVisible = False
        ' 
        ' LayoutControlGroup7
        ' 
        LayoutControlGroup7.CustomizationFormText = "Gender"
        LayoutControlGroup7.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {LayoutControlItem29, LayoutControlItem30})
        LayoutControlGroup7.Location = New Point(0, 179)
        LayoutControlGroup7.Name = "grpPartyGenderitem"
        LayoutControlGroup7.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        LayoutControlGroup7.Size = New Size(247, 47)
        LayoutControlGroup7.Text = "Gender"
        ' 
        ' LayoutControlItem29
        ' 
        LayoutControlItem29.Control = optFemale
        LayoutControlItem29.CustomizationFormText = "optFemaleitem"
        LayoutControlItem29.Location = New Point(77, 0)
        LayoutControlItem29.Name = "optFemaleitem"
        LayoutControlItem29.Size = New Size(164, 23)
        LayoutControlItem29.TextSize = New Size(0, 0)
        LayoutControlItem29.TextVisible = False
        ' 
        ' LayoutControlItem30
        ' 
        LayoutControlItem30.Control = optMale
        LayoutControlItem30.CustomizationFormText = "optMaleitem"
        LayoutControlItem30.Location = New Point(0, 0)
        LayoutControlItem30.Name = "optMaleitem"
        LayoutControlItem30.Size = New Size(77, 23)
        LayoutControlItem30.TextSize = New Size(0, 0)
        LayoutControlItem30.TextVisible = False
        ' 
        ' LayoutControlItem31
        ' 
        LayoutControlItem31.Control = dtDOB
        LayoutControlItem31.CustomizationFormText = "Date of Birth:"
        LayoutControlItem31.Location = New Point(0, 127)
        LayoutControlItem31.Name = "dtDOBitem"
        LayoutControlItem31.Size = New Size(222, 26)
        LayoutControlItem31.Text = "Date of Birth:"
        LayoutControlItem31.TextSize = New Size(89, 15)
        ' 
        ' LayoutControlItem33
        ' 
        LayoutControlItem33.Control = optDefendant
        LayoutControlItem33.CustomizationFormText = "optDefendantitem"
        LayoutControlItem33.Location = New Point(171, 0)
        LayoutControlItem33.Name = "optDefendantitem"
        LayoutControlItem33.Size = New Size(249, 23)
        LayoutControlItem33.TextSize = New Size(0, 0)
        LayoutControlItem33.TextVisible = False
        ' 
        ' SplitterItem2
        ' 
        SplitterItem2.AllowHotTrack = True
        SplitterItem2.CustomizationFormText = "SplitterItem1"
        SplitterItem2.Location = New Point(420, 0)
        SplitterItem2.Name = "SplitterItem1"
        SplitterItem2.Size = New Size(5, 428)
        ' 
        ' EmptySpaceItem2
        ' 
        EmptySpaceItem2.AllowHotTrack = False
        EmptySpaceItem2.CustomizationFormText = "EmptySpaceItem1"
        EmptySpaceItem2.Location = New Point(0, 226)
        EmptySpaceItem2.Name = "EmptySpaceItem1"
        EmptySpaceItem2.Size = New Size(420, 114)
        EmptySpaceItem2.TextSize = New Size(0, 0)
        ' 
        ' EmptySpaceItem3
        ' 
        EmptySpaceItem3.AllowHotTrack = False
        EmptySpaceItem3.CustomizationFormText = "EmptySpaceItem2"
        EmptySpaceItem3.Location = New Point(247, 179)
        EmptySpaceItem3.Name = "EmptySpaceItem2"
        EmptySpaceItem3.Size = New Size(173, 47)
        EmptySpaceItem3.TextSize = New Size(0, 0)
        ' 
        ' LayoutControlItem23
        ' 
        LayoutControlItem23.Control = txtSSN
        LayoutControlItem23.CustomizationFormText = "SSN:"
        LayoutControlItem23.Location = New Point(222, 127)
        LayoutControlItem23.Name = "txtSSNitem"
        LayoutControlItem23.Size = New Size(198, 26)
        LayoutControlItem23.Text = "Social Security #:"
        LayoutControlItem23.TextSize = New Size(89, 15)
        ' 
        ' LayoutControlItem39
        ' 
        LayoutControlItem39.Control = txtFax
        LayoutControlItem39.CustomizationFormText = "Fax:"
        LayoutControlItem39.Location = New Point(222, 101)
        LayoutControlItem39.Name = "LayoutControlItem39"
        LayoutControlItem39.Size = New Size(198, 26)
        LayoutControlItem39.Text = "Fax:"
        LayoutControlItem39.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        LayoutControlItem39.TextSize = New Size(20, 15)
        LayoutControlItem39.TextToControlDistance = 5
        ' 
        ' LayoutControlItem3
        ' 
        LayoutControlItem3.Control = txtEmail
        LayoutControlItem3.CustomizationFormText = "Email:"
        LayoutControlItem3.Location = New Point(0, 153)
        LayoutControlItem3.Name = "LayoutControlItem3"
        LayoutControlItem3.Size = New Size(420, 26)
        LayoutControlItem3.Text = "Email:"
        LayoutControlItem3.TextSize = New Size(89, 15)
        ' 
        ' LayoutControlItem43
        ' 
        LayoutControlItem43.Control = cmbSameAddressPartyList
        LayoutControlItem43.CustomizationFormText = "Same address as:"
        LayoutControlItem43.Location = New Point(0, 75)
        LayoutControlItem43.Name = "LayoutControlItem43"
        LayoutControlItem43.Size = New Size(420, 26)
        LayoutControlItem43.Text = "Same address as:"
        LayoutControlItem43.TextSize = New Size(89, 15)
        ' 
        ' WizardPageMarriage
        ' 
        WizardPageMarriage.Controls.Add(PanelControl1ConvertedLayout)
        WizardPageMarriage.Name = "WizardPageMarriage"
        WizardPageMarriage.Size = New Size(691, 428)
        WizardPageMarriage.Text = "Marriage Information"
        ' 
        ' PanelControl1ConvertedLayout
        ' 
        PanelControl1ConvertedLayout.Controls.Add(cmbSameAddressMarriedList)
        PanelControl1ConvertedLayout.Controls.Add(txtCaseMarriageCountry)
        PanelControl1ConvertedLayout.Controls.Add(dtCaseDOM)
        PanelControl1ConvertedLayout.Controls.Add(txtCaseMarriedLastAddress)
        PanelControl1ConvertedLayout.Controls.Add(txtCaseMarriageCounty)
        PanelControl1ConvertedLayout.Controls.Add(cmbCaseMarriageState)
        PanelControl1ConvertedLayout.Controls.Add(txtCaseMarriageCity)
        PanelControl1ConvertedLayout.Controls.Add(dtCaseDLL)
        PanelControl1ConvertedLayout.Dock = DockStyle.Fill
        PanelControl1ConvertedLayout.Location = New Point(0, 0)
        PanelControl1ConvertedLayout.Name = "PanelControl1ConvertedLayout"
        PanelControl1ConvertedLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New Rectangle(1164, 123, 498, 597)
        PanelControl1ConvertedLayout.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignMode.AlignInGroups
        PanelControl1ConvertedLayout.Root = LayoutControlGroup8
        PanelControl1ConvertedLayout.Size = New Size(691, 428)
        PanelControl1ConvertedLayout.TabIndex = 0
        ' 
        ' cmbSameAddressMarriedList
        ' 
        cmbSameAddressMarriedList.Location = New Point(351, 75)
        cmbSameAddressMarriedList.Name = "cmbSameAddressMarriedList"
        cmbSameAddressMarriedList.Properties.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbSameAddressMarriedList.Properties.Appearance.Options.UseFont = True
        cmbSameAddressMarriedList.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete, "", -1, True, True, True, EditorButtonImageOptions14, New DevExpress.Utils.KeyShortcut(Keys.None), SerializableAppearanceObject53, SerializableAppearanceObject54, SerializableAppearanceObject55, SerializableAppearanceObject56, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        cmbSameAddressMarriedList.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbSameAddressMarriedList.Size = New Size(335, 22)
        cmbSameAddressMarriedList.StyleController = PanelControl1ConvertedLayout
        cmbSameAddressMarriedList.TabIndex = 7
        ' 
        ' txtCaseMarriageCountry
        ' 
        txtCaseMarriageCountry.Location = New Point(54, 127)
        txtCaseMarriageCountry.Name = "txtCaseMarriageCountry"
        txtCaseMarriageCountry.Size = New Size(195, 20)
        txtCaseMarriageCountry.StyleController = PanelControl1ConvertedLayout
        ToolTipItem26.Text = "If the marriage was in the US, you can leave this field blank."
        SuperToolTip26.Items.Add(ToolTipItem26)
        txtCaseMarriageCountry.SuperTip = SuperToolTip26
        txtCaseMarriageCountry.TabIndex = 5
        ' 
        ' dtCaseDOM
        ' 
        dtCaseDOM.EditValue = Nothing
        dtCaseDOM.Location = New Point(104, 2)
        dtCaseDOM.Name = "dtCaseDOM"
        dtCaseDOM.Properties.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        dtCaseDOM.Properties.Appearance.Options.UseFont = True
        dtCaseDOM.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        dtCaseDOM.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        dtCaseDOM.Size = New Size(148, 22)
        dtCaseDOM.StyleController = PanelControl1ConvertedLayout
        dtCaseDOM.TabIndex = 0
        ' 
        ' txtCaseMarriedLastAddress
        ' 
        txtCaseMarriedLastAddress.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        txtCaseMarriedLastAddress.Location = New Point(259, 49)
        txtCaseMarriedLastAddress.Name = "txtCaseMarriedLastAddress"
        txtCaseMarriedLastAddress.Properties.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtCaseMarriedLastAddress.Properties.Appearance.Options.UseFont = True
        txtCaseMarriedLastAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions15, New DevExpress.Utils.KeyShortcut(Keys.None), SerializableAppearanceObject57, SerializableAppearanceObject58, SerializableAppearanceObject59, SerializableAppearanceObject60, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        txtCaseMarriedLastAddress.Properties.ReadOnly = True
        txtCaseMarriedLastAddress.Size = New Size(427, 22)
        txtCaseMarriedLastAddress.StyleController = PanelControl1ConvertedLayout
        txtCaseMarriedLastAddress.TabIndex = 6
        ' 
        ' txtCaseMarriageCounty
        ' 
        txtCaseMarriageCounty.Location = New Point(54, 101)
        txtCaseMarriageCounty.Name = "txtCaseMarriageCounty"
        txtCaseMarriageCounty.Properties.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtCaseMarriageCounty.Properties.Appearance.Options.UseFont = True
        txtCaseMarriageCounty.Size = New Size(195, 22)
        txtCaseMarriageCounty.StyleController = PanelControl1ConvertedLayout
        ToolTipItem27.Text = "If the parties were married outside the US, enter the name of the country here in" &
    "stead."
        SuperToolTip27.Items.Add(ToolTipItem27)
        txtCaseMarriageCounty.SuperTip = SuperToolTip27
        txtCaseMarriageCounty.TabIndex = 4
        ' 
        ' cmbCaseMarriageState
        ' 
        cmbCaseMarriageState.Location = New Point(54, 75)
        cmbCaseMarriageState.Name = "cmbCaseMarriageState"
        cmbCaseMarriageState.Properties.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbCaseMarriageState.Properties.Appearance.Options.UseFont = True
        cmbCaseMarriageState.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        cmbCaseMarriageState.Size = New Size(195, 22)
        cmbCaseMarriageState.StyleController = PanelControl1ConvertedLayout
        cmbCaseMarriageState.TabIndex = 3
        ' 
        ' txtCaseMarriageCity
        ' 
        txtCaseMarriageCity.Location = New Point(54, 49)
        txtCaseMarriageCity.Name = "txtCaseMarriageCity"
        txtCaseMarriageCity.Properties.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtCaseMarriageCity.Properties.Appearance.Options.UseFont = True
        txtCaseMarriageCity.Size = New Size(195, 22)
        txtCaseMarriageCity.StyleController = PanelControl1ConvertedLayout
        txtCaseMarriageCity.TabIndex = 2
        ' 
        ' dtCaseDLL
        ' 
        dtCaseDLL.EditValue = Nothing
        dtCaseDLL.Location = New Point(358, 2)
        dtCaseDLL.Name = "dtCaseDLL"
        dtCaseDLL.Properties.Appearance.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        dtCaseDLL.Properties.Appearance.Options.UseFont = True
        dtCaseDLL.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        dtCaseDLL.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        dtCaseDLL.Size = New Size(162, 22)
        dtCaseDLL.StyleController = PanelControl1ConvertedLayout
        dtCaseDLL.TabIndex = 1
        ' 
        ' LayoutControlGroup8
        ' 
        LayoutControlGroup8.AppearanceItemCaption.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LayoutControlGroup8.AppearanceItemCaption.Options.UseFont = True
        LayoutControlGroup8.CustomizationFormText = "LayoutControlGroup8"
        LayoutControlGroup8.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.True
        LayoutControlGroup8.GroupBordersVisible = False
        LayoutControlGroup8.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {LayoutControlItem7, LayoutControlGroup9, LayoutControlGroup10, EmptySpaceItem6, EmptySpaceItem5, LayoutControlItem8, EmptySpaceItem7})
        LayoutControlGroup8.Name = "Root"
        LayoutControlGroup8.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        LayoutControlGroup8.Size = New Size(691, 428)
        LayoutControlGroup8.TextVisible = False
        ' 
        ' LayoutControlItem7
        ' 
        LayoutControlItem7.Control = dtCaseDOM
        LayoutControlItem7.CustomizationFormText = "Date of marriage:"
        LayoutControlItem7.Location = New Point(0, 0)
        LayoutControlItem7.Name = "dtCaseDOMitem"
        LayoutControlItem7.Size = New Size(254, 26)
        LayoutControlItem7.Text = "Date of marriage:"
        LayoutControlItem7.TextSize = New Size(99, 15)
        ' 
        ' LayoutControlGroup9
        ' 
        LayoutControlGroup9.CustomizationFormText = "Address Parties Last Lived Together"
        LayoutControlGroup9.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {LayoutControlItem9, LayoutControlItem44})
        LayoutControlGroup9.Location = New Point(254, 26)
        LayoutControlGroup9.Name = "GroupBox2item"
        LayoutControlGroup9.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        LayoutControlGroup9.Size = New Size(437, 76)
        LayoutControlGroup9.Text = "Address Parties Last Lived Together"
        ' 
        ' LayoutControlItem9
        ' 
        LayoutControlItem9.Control = txtCaseMarriedLastAddress
        LayoutControlItem9.CustomizationFormText = "txtCaseMarriedLastAddressitem"
        LayoutControlItem9.Location = New Point(0, 0)
        LayoutControlItem9.Name = "txtCaseMarriedLastAddressitem"
        LayoutControlItem9.Size = New Size(431, 26)
        LayoutControlItem9.TextSize = New Size(0, 0)
        LayoutControlItem9.TextVisible = False
        ' 
        ' LayoutControlItem44
        ' 
        LayoutControlItem44.Control = cmbSameAddressMarriedList
        LayoutControlItem44.CustomizationFormText = "Same address as:"
        LayoutControlItem44.Location = New Point(0, 26)
        LayoutControlItem44.Name = "LayoutControlItem44"
        LayoutControlItem44.Size = New Size(431, 26)
        LayoutControlItem44.Text = "Same address as:"
        LayoutControlItem44.TextSize = New Size(89, 15)
        ' 
        ' LayoutControlGroup10
        ' 
        LayoutControlGroup10.CustomizationFormText = "Place of Marriage"
        LayoutControlGroup10.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {LayoutControlItem28, LayoutControlItem32, LayoutControlItem34, LayoutControlItem38})
        LayoutControlGroup10.Location = New Point(0, 26)
        LayoutControlGroup10.Name = "grpPlaceOfMarriageitem"
        LayoutControlGroup10.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        LayoutControlGroup10.Size = New Size(254, 126)
        LayoutControlGroup10.Text = "Place of Marriage"
        ' 
        ' LayoutControlItem28
        ' 
        LayoutControlItem28.Control = txtCaseMarriageCounty
        LayoutControlItem28.CustomizationFormText = "County:"
        LayoutControlItem28.Location = New Point(0, 52)
        LayoutControlItem28.Name = "txtCaseMarriageCountyitem"
        LayoutControlItem28.Size = New Size(248, 26)
        LayoutControlItem28.Text = "County:"
        LayoutControlItem28.TextSize = New Size(46, 15)
        ' 
        ' LayoutControlItem32
        ' 
        LayoutControlItem32.Control = cmbCaseMarriageState
        LayoutControlItem32.CustomizationFormText = "State:"
        LayoutControlItem32.Location = New Point(0, 26)
        LayoutControlItem32.Name = "cmbCaseMarriageStateitem"
        LayoutControlItem32.Size = New Size(248, 26)
        LayoutControlItem32.Text = "State:"
        LayoutControlItem32.TextSize = New Size(46, 15)
        ' 
        ' LayoutControlItem34
        ' 
        LayoutControlItem34.Control = txtCaseMarriageCity
        LayoutControlItem34.CustomizationFormText = "City:"
        LayoutControlItem34.Location = New Point(0, 0)
        LayoutControlItem34.Name = "txtCaseMarriageCityitem"
        LayoutControlItem34.Size = New Size(248, 26)
        LayoutControlItem34.Text = "City:"
        LayoutControlItem34.TextSize = New Size(46, 15)
        ' 
        ' LayoutControlItem38
        ' 
        LayoutControlItem38.Control = txtCaseMarriageCountry
        LayoutControlItem38.CustomizationFormText = "Country:"
        LayoutControlItem38.Location = New Point(0, 78)
        LayoutControlItem38.Name = "LayoutControlItem38"
        LayoutControlItem38.Size = New Size(248, 24)
        LayoutControlItem38.Text = "Country:"
        LayoutControlItem38.TextSize = New Size(46, 15)
        ' 
        ' EmptySpaceItem6
        ' 
        EmptySpaceItem6.AllowHotTrack = False
        EmptySpaceItem6.CustomizationFormText = "EmptySpaceItem6"
        EmptySpaceItem6.Location = New Point(0, 152)
        EmptySpaceItem6.Name = "EmptySpaceItem6"
        EmptySpaceItem6.Size = New Size(691, 276)
        EmptySpaceItem6.TextSize = New Size(0, 0)
        ' 
        ' EmptySpaceItem5
        ' 
        EmptySpaceItem5.AllowHotTrack = False
        EmptySpaceItem5.CustomizationFormText = "EmptySpaceItem5"
        EmptySpaceItem5.Location = New Point(254, 102)
        EmptySpaceItem5.Name = "EmptySpaceItem5"
        EmptySpaceItem5.Size = New Size(437, 50)
        EmptySpaceItem5.TextSize = New Size(0, 0)
        ' 
        ' LayoutControlItem8
        ' 
        LayoutControlItem8.Control = dtCaseDLL
        LayoutControlItem8.CustomizationFormText = "Date of separation:"
        LayoutControlItem8.Location = New Point(254, 0)
        LayoutControlItem8.Name = "dtCaseDLLitem"
        LayoutControlItem8.Size = New Size(268, 26)
        LayoutControlItem8.Text = "Date of separation:"
        LayoutControlItem8.TextSize = New Size(99, 15)
        ' 
        ' EmptySpaceItem7
        ' 
        EmptySpaceItem7.AllowHotTrack = False
        EmptySpaceItem7.CustomizationFormText = "EmptySpaceItem7"
        EmptySpaceItem7.Location = New Point(522, 0)
        EmptySpaceItem7.Name = "EmptySpaceItem7"
        EmptySpaceItem7.Size = New Size(169, 26)
        EmptySpaceItem7.TextSize = New Size(0, 0)
        ' 
        ' tipWizard
        ' 
        tipWizard.IsBalloon = True
        ' 
        ' frmCTDivorce
        ' 
        Appearance.Options.UseFont = True
        AutoScaleDimensions = New SizeF(96F, 96F)
        AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        ClientSize = New Size(751, 596)
        Controls.Add(CaseWizard)
        Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        MinimumSize = New Size(767, 608)
        Name = "frmCTDivorce"
        StartPosition = FormStartPosition.CenterParent
        Text = "New Case - CT/Family Law"
        CType(CaseWizard, System.ComponentModel.ISupportInitialize).EndInit()
        CaseWizard.ResumeLayout(False)
        WizardPageCase.ResumeLayout(False)
        grpCaseOptional.ResumeLayout(False)
        grpCaseOptional.PerformLayout()
        CType(optCaseNeither.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optCaseDefendant.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optCasePlaintiff.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(txtCaseDocket.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbCaseDistrict.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(txtCourtTown.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        grpCaseFolder.ResumeLayout(False)
        grpCaseFolder.PerformLayout()
        CType(txtCustomCaseFolder.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optDefaultCaseFolder.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optCustomCaseFolder.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        grpCaseInfo.ResumeLayout(False)
        grpCaseInfo.PerformLayout()
        grpCaseStatus.ResumeLayout(False)
        CType(optCaseInactive.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optCaseActive.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbCaseAttorney.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(txtCaseName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        WizardPageChildren.ResumeLayout(False)
        CType(PanelChildrenConvertedLayout, System.ComponentModel.ISupportInitialize).EndInit()
        PanelChildrenConvertedLayout.ResumeLayout(False)
        CType(cmbSameAddressList.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(txtChildAdoptedName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbBirthFather.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbBirthMother.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(chkCommonChild.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(txtChildName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(txtChildAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(txtChildSSN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbChildBirthState.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(txtChildBirthCountry.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(txtChildBirthCounty.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(txtChildBirthCity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optChildFemale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optChildMale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(chkAdultDependant.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(dtChildDOB.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(dtChildDOB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SplitterItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(txtChildAddressitem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlGroup11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem40, System.ComponentModel.ISupportInitialize).EndInit()
        WizardPageParties.ResumeLayout(False)
        CType(PanelPartiesConvertedLayout, System.ComponentModel.ISupportInitialize).EndInit()
        PanelPartiesConvertedLayout.ResumeLayout(False)
        CType(cmbSameAddressPartyList.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(txtEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(txtFax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(txtName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(txtAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optPlaintiff.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(txtSSN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(txtPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(txtAttorney.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optFemale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optMale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(dtDOB.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(dtDOB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optDefendant.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlGroup5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlGroup6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlGroup7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SplitterItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(EmptySpaceItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem43, System.ComponentModel.ISupportInitialize).EndInit()
        WizardPageMarriage.ResumeLayout(False)
        CType(PanelControl1ConvertedLayout, System.ComponentModel.ISupportInitialize).EndInit()
        PanelControl1ConvertedLayout.ResumeLayout(False)
        CType(cmbSameAddressMarriedList.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(txtCaseMarriageCountry.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(dtCaseDOM.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(dtCaseDOM.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(txtCaseMarriedLastAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(txtCaseMarriageCounty.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbCaseMarriageState.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(txtCaseMarriageCity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(dtCaseDLL.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(dtCaseDLL.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlGroup8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlGroup9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlGroup10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(EmptySpaceItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(EmptySpaceItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(EmptySpaceItem7, System.ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub

End Class
