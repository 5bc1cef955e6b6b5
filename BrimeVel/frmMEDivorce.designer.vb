Partial Class frmMEDivorce
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMEDivorce))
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
        Me.CaseWizard = New DevExpress.XtraWizard.WizardControl()
        Me.WizardPageCase = New DevExpress.XtraWizard.WelcomeWizardPage()
        Me.grpCaseOptional = New System.Windows.Forms.GroupBox()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.optCaseNeither = New DevExpress.XtraEditors.CheckEdit()
        Me.optCaseDefendant = New DevExpress.XtraEditors.CheckEdit()
        Me.optCasePlaintiff = New DevExpress.XtraEditors.CheckEdit()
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
        Me.WizardPageChildren = New DevExpress.XtraWizard.CompletionWizardPage()
        Me.PanelChildrenConvertedLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.cmbSameAddressList = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtChildAdoptedName = New DevExpress.XtraEditors.ButtonEdit()
        Me.cmbBirthFather = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbBirthMother = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.chkCommonChild = New DevExpress.XtraEditors.CheckEdit()
        Me.lstChildren = New System.Windows.Forms.ListView()
        Me.colName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.txtChildName = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtChildAddress = New DevExpress.XtraEditors.ButtonEdit()
        Me.btnClearChildFields = New DevExpress.XtraEditors.SimpleButton()
        Me.txtChildSSN = New DevExpress.XtraEditors.TextEdit()
        Me.btnDeleteChild = New DevExpress.XtraEditors.SimpleButton()
        Me.cmbChildBirthState = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtChildBirthCountry = New DevExpress.XtraEditors.TextEdit()
        Me.txtChildBirthCounty = New DevExpress.XtraEditors.TextEdit()
        Me.txtChildBirthCity = New DevExpress.XtraEditors.TextEdit()
        Me.btnSaveChild = New DevExpress.XtraEditors.SimpleButton()
        Me.optChildFemale = New DevExpress.XtraEditors.CheckEdit()
        Me.optChildMale = New DevExpress.XtraEditors.CheckEdit()
        Me.chkAdultDependant = New DevExpress.XtraEditors.CheckEdit()
        Me.dtChildDOB = New DevExpress.XtraEditors.DateEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem13 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem14 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem15 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem16 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem17 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SplitterItem1 = New DevExpress.XtraLayout.SplitterItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlGroup4 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem41 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.txtChildAddressitem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem42 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup11 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem35 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem36 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem37 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem40 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.WizardPageParties = New DevExpress.XtraWizard.WizardPage()
        Me.PanelPartiesConvertedLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.cmbSameAddressPartyList = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtEmail = New DevExpress.XtraEditors.TextEdit()
        Me.txtFax = New DevExpress.XtraEditors.TextEdit()
        Me.lstParties = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colRole = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnClearFields = New DevExpress.XtraEditors.SimpleButton()
        Me.txtName = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtAddress = New DevExpress.XtraEditors.ButtonEdit()
        Me.optPlaintiff = New DevExpress.XtraEditors.CheckEdit()
        Me.txtSSN = New DevExpress.XtraEditors.TextEdit()
        Me.txtPhone = New DevExpress.XtraEditors.TextEdit()
        Me.btnDeleteParty = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSaveParty = New DevExpress.XtraEditors.SimpleButton()
        Me.txtAttorney = New DevExpress.XtraEditors.ButtonEdit()
        Me.optFemale = New DevExpress.XtraEditors.CheckEdit()
        Me.optMale = New DevExpress.XtraEditors.CheckEdit()
        Me.dtDOB = New DevExpress.XtraEditors.DateEdit()
        Me.optDefendant = New DevExpress.XtraEditors.CheckEdit()
        Me.LayoutControlGroup5 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem18 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem19 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem20 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem21 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem22 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem24 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem25 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem26 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup6 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem27 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup7 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem29 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem30 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem31 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem33 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SplitterItem2 = New DevExpress.XtraLayout.SplitterItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem3 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem23 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem39 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem43 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.WizardPageMarriage = New DevExpress.XtraWizard.WizardPage()
        Me.PanelControl1ConvertedLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.cmbSameAddressMarriedList = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtCaseMarriageCountry = New DevExpress.XtraEditors.TextEdit()
        Me.dtCaseDOM = New DevExpress.XtraEditors.DateEdit()
        Me.txtCaseMarriedLastAddress = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtCaseMarriageCounty = New DevExpress.XtraEditors.TextEdit()
        Me.cmbCaseMarriageState = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtCaseMarriageCity = New DevExpress.XtraEditors.TextEdit()
        Me.dtCaseDLL = New DevExpress.XtraEditors.DateEdit()
        Me.LayoutControlGroup8 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup9 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem44 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup10 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem28 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem32 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem34 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem38 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem6 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem5 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem7 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.components = New System.ComponentModel.Container()
        Me.tipWizard = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.CaseWizard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CaseWizard.SuspendLayout()
        Me.WizardPageCase.SuspendLayout()
        Me.grpCaseOptional.SuspendLayout()
        CType(Me.optCaseNeither.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optCaseDefendant.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optCasePlaintiff.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.WizardPageChildren.SuspendLayout()
        CType(Me.PanelChildrenConvertedLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelChildrenConvertedLayout.SuspendLayout()
        CType(Me.cmbSameAddressList.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChildAdoptedName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBirthFather.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBirthMother.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCommonChild.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChildName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChildAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChildSSN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbChildBirthState.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChildBirthCountry.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChildBirthCounty.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChildBirthCity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optChildFemale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optChildMale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAdultDependant.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtChildDOB.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtChildDOB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChildAddressitem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem40, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardPageParties.SuspendLayout()
        CType(Me.PanelPartiesConvertedLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelPartiesConvertedLayout.SuspendLayout()
        CType(Me.cmbSameAddressPartyList.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optPlaintiff.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSSN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAttorney.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optFemale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optMale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDOB.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDOB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optDefendant.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem43, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardPageMarriage.SuspendLayout()
        CType(Me.PanelControl1ConvertedLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1ConvertedLayout.SuspendLayout()
        CType(Me.cmbSameAddressMarriedList.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCaseMarriageCountry.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtCaseDOM.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtCaseDOM.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCaseMarriedLastAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCaseMarriageCounty.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCaseMarriageState.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCaseMarriageCity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtCaseDLL.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtCaseDLL.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CaseWizard
        '
        Me.CaseWizard.Controls.Add(Me.WizardPageCase)
        Me.CaseWizard.Controls.Add(Me.WizardPageChildren)
        Me.CaseWizard.Controls.Add(Me.WizardPageParties)
        Me.CaseWizard.Controls.Add(Me.WizardPageMarriage)
        Me.CaseWizard.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CaseWizard.Location = New System.Drawing.Point(0, 0)
        Me.CaseWizard.Name = "CaseWizard"
        Me.CaseWizard.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.WizardPageCase, Me.WizardPageParties, Me.WizardPageMarriage, Me.WizardPageChildren})
        Me.CaseWizard.Size = New System.Drawing.Size(751, 596)
        Me.CaseWizard.Text = "Case Interview Wizard - ME/Family Matters"
        Me.CaseWizard.UseCancelButton = False
        Me.CaseWizard.WizardStyle = DevExpress.XtraWizard.WizardStyle.WizardAero
        '
        'WizardPageCase
        '
        Me.WizardPageCase.Controls.Add(Me.grpCaseOptional)
        Me.WizardPageCase.Controls.Add(Me.grpCaseFolder)
        Me.WizardPageCase.Controls.Add(Me.grpCaseInfo)
        Me.WizardPageCase.Name = "WizardPageCase"
        Me.WizardPageCase.Size = New System.Drawing.Size(691, 428)
        Me.WizardPageCase.Text = "Case Information"
        '
        'grpCaseOptional
        '
        Me.grpCaseOptional.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpCaseOptional.BackColor = System.Drawing.Color.Transparent
        Me.grpCaseOptional.Controls.Add(Me.LabelControl12)
        Me.grpCaseOptional.Controls.Add(Me.optCaseNeither)
        Me.grpCaseOptional.Controls.Add(Me.optCaseDefendant)
        Me.grpCaseOptional.Controls.Add(Me.optCasePlaintiff)
        Me.grpCaseOptional.Controls.Add(Me.txtCaseDocket)
        Me.grpCaseOptional.Controls.Add(Me.LabelControl2)
        Me.grpCaseOptional.Controls.Add(Me.LabelControl1)
        Me.grpCaseOptional.Controls.Add(Me.cmbCaseCounty)
        Me.grpCaseOptional.Location = New System.Drawing.Point(3, 157)
        Me.grpCaseOptional.Name = "grpCaseOptional"
        Me.grpCaseOptional.Size = New System.Drawing.Size(685, 120)
        Me.grpCaseOptional.TabIndex = 1
        Me.grpCaseOptional.TabStop = False
        Me.grpCaseOptional.Text = "Case && Court Information (Optional)"
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl12.Appearance.Options.UseFont = True
        Me.LabelControl12.Location = New System.Drawing.Point(285, 25)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(115, 15)
        Me.LabelControl12.TabIndex = 6
        Me.LabelControl12.Text = "I am representing the:"
        '
        'optCaseNeither
        '
        Me.optCaseNeither.EditValue = True
        Me.optCaseNeither.Location = New System.Drawing.Point(415, 48)
        Me.optCaseNeither.Name = "optCaseNeither"
        Me.optCaseNeither.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCaseNeither.Properties.Appearance.Options.UseFont = True
        Me.optCaseNeither.Properties.Caption = "Neither"
        Me.optCaseNeither.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optCaseNeither.Properties.RadioGroupIndex = 1
        Me.optCaseNeither.Size = New System.Drawing.Size(75, 19)
        ToolTipItem1.Text = "Choose this option if you are not representing either party (e.g., in the case of " &
    "divorce mediation)."
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.optCaseNeither.SuperTip = SuperToolTip1
        Me.optCaseNeither.TabIndex = 9
        '
        'optCaseDefendant
        '
        Me.optCaseDefendant.Location = New System.Drawing.Point(513, 24)
        Me.optCaseDefendant.Name = "optCaseDefendant"
        Me.optCaseDefendant.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCaseDefendant.Properties.Appearance.Options.UseFont = True
        Me.optCaseDefendant.Properties.Caption = "Defendant(s)"
        Me.optCaseDefendant.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optCaseDefendant.Properties.RadioGroupIndex = 1
        Me.optCaseDefendant.Size = New System.Drawing.Size(165, 19)
        Me.optCaseDefendant.TabIndex = 8
        Me.optCaseDefendant.TabStop = False
        '
        'optCasePlaintiff
        '
        Me.optCasePlaintiff.Location = New System.Drawing.Point(415, 24)
        Me.optCasePlaintiff.Name = "optCasePlaintiff"
        Me.optCasePlaintiff.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCasePlaintiff.Properties.Appearance.Options.UseFont = True
        Me.optCasePlaintiff.Properties.Caption = "Plaintiff(s)"
        Me.optCasePlaintiff.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optCasePlaintiff.Properties.RadioGroupIndex = 1
        Me.optCasePlaintiff.Size = New System.Drawing.Size(92, 19)
        Me.optCasePlaintiff.TabIndex = 7
        Me.optCasePlaintiff.TabStop = False
        '
        'txtCaseDocket
        '
        Me.txtCaseDocket.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCaseDocket.Location = New System.Drawing.Point(115, 51)
        Me.txtCaseDocket.Name = "txtCaseDocket"
        Me.txtCaseDocket.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCaseDocket.Properties.Appearance.Options.UseFont = True
        Me.txtCaseDocket.Size = New System.Drawing.Size(151, 22)
        Me.txtCaseDocket.TabIndex = 11
        '
        'LabelControl2
        '
        Me.LabelControl2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(10, 54)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(75, 15)
        Me.LabelControl2.TabIndex = 10
        Me.LabelControl2.Text = "Case Number:"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(10, 26)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(42, 15)
        Me.LabelControl1.TabIndex = 2
        Me.LabelControl1.Text = "County:"
        '
        'cmbCaseCounty
        '
        Me.cmbCaseCounty.Location = New System.Drawing.Point(115, 23)
        Me.cmbCaseCounty.Name = "cmbCaseCounty"
        Me.cmbCaseCounty.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCaseCounty.Properties.Appearance.Options.UseFont = True
        Me.cmbCaseCounty.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCaseCounty.Properties.Items.AddRange(New Object() {"Androscoggin", "Aroostook", "Cumberland", "Franklin", "Hancock", "Kennebec", "Knox", "Lincoln", "Oxford", "Penobscot", "Piscataquis", "Sagadahoc", "Somerset", "Waldo", "Washington", "York"})
        Me.cmbCaseCounty.Properties.Sorted = True
        Me.cmbCaseCounty.Size = New System.Drawing.Size(151, 22)
        Me.cmbCaseCounty.TabIndex = 3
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
        Me.grpCaseFolder.Location = New System.Drawing.Point(3, 297)
        Me.grpCaseFolder.Name = "grpCaseFolder"
        Me.grpCaseFolder.Size = New System.Drawing.Size(685, 128)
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
        Me.txtCustomCaseFolder.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Browse...", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtCustomCaseFolder.Properties.ReadOnly = True
        Me.txtCustomCaseFolder.Size = New System.Drawing.Size(670, 22)
        ToolTipTitleItem1.Text = "Custom Case Folder Location"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "The location of where documents created by BranoBex for this case will be saved. " &
    "Click the ""Browse"" button to choose a folder. (You can choose any folder you wan" &
    "t.)"
        SuperToolTip2.Items.Add(ToolTipTitleItem1)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.txtCustomCaseFolder.SuperTip = SuperToolTip2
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
        Me.optDefaultCaseFolder.Size = New System.Drawing.Size(475, 19)
        ToolTipTitleItem2.Text = "Default Case Folder"
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "BranoBex will choose where the documents you create for this case are saved."
        SuperToolTip3.Items.Add(ToolTipTitleItem2)
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.optDefaultCaseFolder.SuperTip = SuperToolTip3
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
        Me.optCustomCaseFolder.Size = New System.Drawing.Size(475, 19)
        ToolTipTitleItem3.Text = "Custom Case Folder"
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = "You can choose where BranoBex will save the documents you create for this case (t" &
    "hey will still be visible and available in BranoBex). You can choose any folder " &
    "you want."
        SuperToolTip4.Items.Add(ToolTipTitleItem3)
        SuperToolTip4.Items.Add(ToolTipItem4)
        Me.optCustomCaseFolder.SuperTip = SuperToolTip4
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
        Me.grpCaseInfo.Size = New System.Drawing.Size(685, 148)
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
        Me.grpCaseStatus.Location = New System.Drawing.Point(569, 70)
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
        ToolTipItem5.LeftIndent = 6
        ToolTipItem5.Text = "Select an attorney from your firm. This case will be assigned to the attorney you " &
    "select."
        SuperToolTip5.Items.Add(ToolTipTitleItem4)
        SuperToolTip5.Items.Add(ToolTipItem5)
        Me.cmbCaseAttorney.SuperTip = SuperToolTip5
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
        Me.txtCaseName.Size = New System.Drawing.Size(598, 22)
        ToolTipTitleItem5.Text = "Case Name"
        ToolTipItem6.LeftIndent = 6
        ToolTipItem6.Text = "The name of your case, as you would like it to appear."
        SuperToolTip6.Items.Add(ToolTipTitleItem5)
        SuperToolTip6.Items.Add(ToolTipItem6)
        Me.txtCaseName.SuperTip = SuperToolTip6
        Me.txtCaseName.TabIndex = 1
        '
        'WizardPageChildren
        '
        Me.WizardPageChildren.Controls.Add(Me.PanelChildrenConvertedLayout)
        Me.WizardPageChildren.Name = "WizardPageChildren"
        Me.WizardPageChildren.Size = New System.Drawing.Size(691, 428)
        Me.WizardPageChildren.Text = "Children involved in this case"
        '
        'PanelChildrenConvertedLayout
        '
        Me.PanelChildrenConvertedLayout.AllowCustomization = False
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.cmbSameAddressList)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.txtChildAdoptedName)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.cmbBirthFather)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.cmbBirthMother)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.chkCommonChild)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.lstChildren)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.txtChildName)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.txtChildAddress)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.btnClearChildFields)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.txtChildSSN)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.btnDeleteChild)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.cmbChildBirthState)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.txtChildBirthCountry)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.txtChildBirthCounty)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.txtChildBirthCity)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.btnSaveChild)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.optChildFemale)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.optChildMale)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.chkAdultDependant)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.dtChildDOB)
        Me.PanelChildrenConvertedLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelChildrenConvertedLayout.Location = New System.Drawing.Point(0, 0)
        Me.PanelChildrenConvertedLayout.Name = "PanelChildrenConvertedLayout"
        Me.PanelChildrenConvertedLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(236, 313, 395, 560)
        Me.PanelChildrenConvertedLayout.OptionsFocus.EnableAutoTabOrder = False
        Me.PanelChildrenConvertedLayout.Root = Me.LayoutControlGroup1
        Me.PanelChildrenConvertedLayout.Size = New System.Drawing.Size(691, 428)
        Me.PanelChildrenConvertedLayout.TabIndex = 0
        '
        'cmbSameAddressList
        '
        Me.cmbSameAddressList.Location = New System.Drawing.Point(94, 80)
        Me.cmbSameAddressList.Name = "cmbSameAddressList"
        Me.cmbSameAddressList.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSameAddressList.Properties.Appearance.Options.UseFont = True
        Me.cmbSameAddressList.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear, "", -1, True, True, True, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.cmbSameAddressList.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSameAddressList.Size = New System.Drawing.Size(351, 22)
        Me.cmbSameAddressList.StyleController = Me.PanelChildrenConvertedLayout
        ToolTipItem7.Text = "If the child's address is the same as a party you've already entered, choose that" &
    " party's name from this list and the address will be automatically entered for yo" &
    "u."
        SuperToolTip7.Items.Add(ToolTipItem7)
        Me.cmbSameAddressList.SuperTip = SuperToolTip7
        Me.cmbSameAddressList.TabIndex = 3
        '
        'txtChildAdoptedName
        '
        Me.txtChildAdoptedName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChildAdoptedName.Location = New System.Drawing.Point(94, 28)
        Me.txtChildAdoptedName.Name = "txtChildAdoptedName"
        Me.txtChildAdoptedName.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChildAdoptedName.Properties.Appearance.Options.UseFont = True
        Me.txtChildAdoptedName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtChildAdoptedName.Properties.ReadOnly = True
        Me.txtChildAdoptedName.Size = New System.Drawing.Size(351, 22)
        Me.txtChildAdoptedName.StyleController = Me.PanelChildrenConvertedLayout
        ToolTipTitleItem6.Text = "Adopted Name"
        ToolTipItem8.LeftIndent = 6
        ToolTipItem8.Text = "Click to enter the adopted name of the child, if any."
        SuperToolTip8.Items.Add(ToolTipTitleItem6)
        SuperToolTip8.Items.Add(ToolTipItem8)
        Me.txtChildAdoptedName.SuperTip = SuperToolTip8
        Me.txtChildAdoptedName.TabIndex = 1
        '
        'cmbBirthFather
        '
        Me.cmbBirthFather.Location = New System.Drawing.Point(78, 319)
        Me.cmbBirthFather.Name = "cmbBirthFather"
        Me.cmbBirthFather.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBirthFather.Properties.Appearance.Options.UseFont = True
        Me.cmbBirthFather.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear, "", -1, True, True, True, EditorButtonImageOptions4, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.cmbBirthFather.Properties.Sorted = True
        Me.cmbBirthFather.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBirthFather.Size = New System.Drawing.Size(364, 22)
        Me.cmbBirthFather.StyleController = Me.PanelChildrenConvertedLayout
        ToolTipTitleItem7.Text = "Birth Father"
        ToolTipItem9.LeftIndent = 6
        ToolTipItem9.Text = "Choose the birth father for this child. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "If the birth father is not listed" &
    ", go back to the ""Parties involved in this Case"" page and enter the father."
        ToolTipTitleItem8.LeftIndent = 6
        ToolTipTitleItem8.Text = "To clear this box, click the ""X"" button."
        SuperToolTip9.Items.Add(ToolTipTitleItem7)
        SuperToolTip9.Items.Add(ToolTipItem9)
        SuperToolTip9.Items.Add(ToolTipTitleItem8)
        Me.cmbBirthFather.SuperTip = SuperToolTip9
        Me.cmbBirthFather.TabIndex = 14
        '
        'cmbBirthMother
        '
        Me.cmbBirthMother.Location = New System.Drawing.Point(78, 293)
        Me.cmbBirthMother.Name = "cmbBirthMother"
        Me.cmbBirthMother.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBirthMother.Properties.Appearance.Options.UseFont = True
        Me.cmbBirthMother.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear, "", -1, True, True, True, EditorButtonImageOptions5, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject17, SerializableAppearanceObject18, SerializableAppearanceObject19, SerializableAppearanceObject20, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.cmbBirthMother.Properties.Sorted = True
        Me.cmbBirthMother.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBirthMother.Size = New System.Drawing.Size(364, 22)
        Me.cmbBirthMother.StyleController = Me.PanelChildrenConvertedLayout
        ToolTipTitleItem9.Text = "Birth Mother"
        ToolTipItem10.LeftIndent = 6
        ToolTipItem10.Text = "Choose the birth mother for this child. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "If the birth mother is not listed" &
    ", go back to the ""Parties involved in this Case"" page and enter the mother."
        ToolTipTitleItem10.LeftIndent = 6
        ToolTipTitleItem10.Text = "To clear this box, click the ""X"" button."
        SuperToolTip10.Items.Add(ToolTipTitleItem9)
        SuperToolTip10.Items.Add(ToolTipItem10)
        SuperToolTip10.Items.Add(ToolTipTitleItem10)
        Me.cmbBirthMother.SuperTip = SuperToolTip10
        Me.cmbBirthMother.TabIndex = 13
        '
        'chkCommonChild
        '
        Me.chkCommonChild.Location = New System.Drawing.Point(5, 270)
        Me.chkCommonChild.Name = "chkCommonChild"
        Me.chkCommonChild.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCommonChild.Properties.Appearance.Options.UseFont = True
        Me.chkCommonChild.Properties.Caption = "This child is common to both parties"
        Me.chkCommonChild.Size = New System.Drawing.Size(437, 19)
        Me.chkCommonChild.StyleController = Me.PanelChildrenConvertedLayout
        ToolTipTitleItem11.Text = "Common to both parties"
        ToolTipItem11.LeftIndent = 6
        ToolTipItem11.Text = "Check this box if the child is common to both parties in this case." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "If the child " &
    "is NOT common to both parties, you must choose (or enter) the child's birth fathe" &
    "r."
        SuperToolTip11.Items.Add(ToolTipTitleItem11)
        SuperToolTip11.Items.Add(ToolTipItem11)
        Me.chkCommonChild.SuperTip = SuperToolTip11
        Me.chkCommonChild.TabIndex = 12
        '
        'lstChildren
        '
        Me.lstChildren.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstChildren.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colName})
        Me.lstChildren.FullRowSelect = True
        Me.lstChildren.HideSelection = False
        Me.lstChildren.Location = New System.Drawing.Point(454, 2)
        Me.lstChildren.Name = "lstChildren"
        Me.lstChildren.Size = New System.Drawing.Size(235, 386)
        Me.lstChildren.TabIndex = 18
        Me.lstChildren.UseCompatibleStateImageBehavior = False
        Me.lstChildren.View = System.Windows.Forms.View.Details
        '
        'colName
        '
        Me.colName.Text = "Child Name"
        Me.colName.Width = 228
        '
        'txtChildName
        '
        Me.txtChildName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChildName.Location = New System.Drawing.Point(94, 2)
        Me.txtChildName.Name = "txtChildName"
        Me.txtChildName.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChildName.Properties.Appearance.Options.UseFont = True
        EditorButtonImageOptions7.Image = CType(resources.GetObject("EditorButtonImageOptions7.Image"), System.Drawing.Image)
        ToolTipTitleItem12.Text = "Choose Existing Party"
        ToolTipItem12.Appearance.Image = My.Resources.Resources.group
        ToolTipItem12.Appearance.Options.UseImage = True
        ToolTipItem12.ImageOptions.Image = My.Resources.Resources.group
        ToolTipItem12.LeftIndent = 6
        ToolTipItem12.Text = "Click to choose a party you've entered previously."
        SuperToolTip12.Items.Add(ToolTipTitleItem12)
        SuperToolTip12.Items.Add(ToolTipItem12)
        Me.txtChildName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions6, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject21, SerializableAppearanceObject22, SerializableAppearanceObject23, SerializableAppearanceObject24, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions7, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject25, SerializableAppearanceObject26, SerializableAppearanceObject27, SerializableAppearanceObject28, "", Nothing, SuperToolTip12, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtChildName.Properties.ReadOnly = True
        Me.txtChildName.Size = New System.Drawing.Size(351, 22)
        Me.txtChildName.StyleController = Me.PanelChildrenConvertedLayout
        ToolTipTitleItem13.Text = "Party Name"
        ToolTipItem13.LeftIndent = 6
        ToolTipItem13.Text = "Click to enter or edit the name of the party."
        SuperToolTip13.Items.Add(ToolTipTitleItem13)
        SuperToolTip13.Items.Add(ToolTipItem13)
        Me.txtChildName.SuperTip = SuperToolTip13
        Me.txtChildName.TabIndex = 0
        '
        'txtChildAddress
        '
        Me.txtChildAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChildAddress.Location = New System.Drawing.Point(94, 54)
        Me.txtChildAddress.Name = "txtChildAddress"
        Me.txtChildAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChildAddress.Properties.Appearance.Options.UseFont = True
        Me.txtChildAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions8, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject29, SerializableAppearanceObject30, SerializableAppearanceObject31, SerializableAppearanceObject32, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtChildAddress.Properties.ReadOnly = True
        Me.txtChildAddress.Size = New System.Drawing.Size(351, 22)
        Me.txtChildAddress.StyleController = Me.PanelChildrenConvertedLayout
        ToolTipTitleItem14.Text = "Party Address"
        ToolTipItem14.LeftIndent = 6
        ToolTipItem14.Text = "Click to enter or edit the address of the party."
        SuperToolTip14.Items.Add(ToolTipTitleItem14)
        SuperToolTip14.Items.Add(ToolTipItem14)
        Me.txtChildAddress.SuperTip = SuperToolTip14
        Me.txtChildAddress.TabIndex = 2
        '
        'btnClearChildFields
        '
        Me.btnClearChildFields.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClearChildFields.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearChildFields.Appearance.Options.UseFont = True
        Me.btnClearChildFields.ImageOptions.Image = My.Resources.Resources.agt_action_fail_16
        Me.btnClearChildFields.Location = New System.Drawing.Point(2, 392)
        Me.btnClearChildFields.Name = "btnClearChildFields"
        Me.btnClearChildFields.Size = New System.Drawing.Size(139, 34)
        Me.btnClearChildFields.StyleController = Me.PanelChildrenConvertedLayout
        ToolTipTitleItem15.Appearance.Image = My.Resources.Resources.agt_action_fail_16
        ToolTipTitleItem15.Appearance.Options.UseImage = True
        ToolTipTitleItem15.ImageOptions.Image = My.Resources.Resources.agt_action_fail_16
        ToolTipTitleItem15.Text = "Clear Fields"
        ToolTipItem15.LeftIndent = 6
        ToolTipItem15.Text = "Clears the fields and canceles any changes you have made to the currently displaye" &
    "d child (if any)."
        SuperToolTip15.Items.Add(ToolTipTitleItem15)
        SuperToolTip15.Items.Add(ToolTipItem15)
        Me.btnClearChildFields.SuperTip = SuperToolTip15
        Me.btnClearChildFields.TabIndex = 16
        Me.btnClearChildFields.Text = "Clear Fields"
        '
        'txtChildSSN
        '
        Me.txtChildSSN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChildSSN.EditValue = ""
        Me.txtChildSSN.Location = New System.Drawing.Point(2, 175)
        Me.txtChildSSN.Name = "txtChildSSN"
        Me.txtChildSSN.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChildSSN.Properties.Appearance.Options.UseFont = True
        Me.txtChildSSN.Properties.Mask.EditMask = "000-00-0000"
        Me.txtChildSSN.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Simple
        Me.txtChildSSN.Size = New System.Drawing.Size(169, 22)
        Me.txtChildSSN.StyleController = Me.PanelChildrenConvertedLayout
        Me.txtChildSSN.TabIndex = 6
        '
        'btnDeleteChild
        '
        Me.btnDeleteChild.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteChild.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteChild.Appearance.Options.UseFont = True
        Me.btnDeleteChild.ImageOptions.Image = My.Resources.Resources.cross
        Me.btnDeleteChild.Location = New System.Drawing.Point(454, 392)
        Me.btnDeleteChild.Name = "btnDeleteChild"
        Me.btnDeleteChild.Size = New System.Drawing.Size(235, 34)
        Me.btnDeleteChild.StyleController = Me.PanelChildrenConvertedLayout
        ToolTipTitleItem16.Appearance.Image = My.Resources.Resources.cross
        ToolTipTitleItem16.Appearance.Options.UseImage = True
        ToolTipTitleItem16.ImageOptions.Image = My.Resources.Resources.cross
        ToolTipTitleItem16.Text = "Delete Child"
        ToolTipItem16.LeftIndent = 6
        ToolTipItem16.Text = "Deletes the selected child (or children) permanently from this case."
        SuperToolTip16.Items.Add(ToolTipTitleItem16)
        SuperToolTip16.Items.Add(ToolTipItem16)
        Me.btnDeleteChild.SuperTip = SuperToolTip16
        Me.btnDeleteChild.TabIndex = 19
        Me.btnDeleteChild.Text = "Delete Child"
        '
        'cmbChildBirthState
        '
        Me.cmbChildBirthState.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbChildBirthState.Location = New System.Drawing.Point(227, 181)
        Me.cmbChildBirthState.Name = "cmbChildBirthState"
        Me.cmbChildBirthState.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbChildBirthState.Properties.Appearance.Options.UseFont = True
        Me.cmbChildBirthState.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.cmbChildBirthState.Size = New System.Drawing.Size(215, 22)
        Me.cmbChildBirthState.StyleController = Me.PanelChildrenConvertedLayout
        Me.cmbChildBirthState.TabIndex = 10
        '
        'txtChildBirthCountry
        '
        Me.txtChildBirthCountry.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChildBirthCountry.Location = New System.Drawing.Point(227, 207)
        Me.txtChildBirthCountry.Name = "txtChildBirthCountry"
        Me.txtChildBirthCountry.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChildBirthCountry.Properties.Appearance.Options.UseFont = True
        Me.txtChildBirthCountry.Size = New System.Drawing.Size(215, 22)
        Me.txtChildBirthCountry.StyleController = Me.PanelChildrenConvertedLayout
        Me.txtChildBirthCountry.TabIndex = 11
        '
        'txtChildBirthCounty
        '
        Me.txtChildBirthCounty.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChildBirthCounty.Location = New System.Drawing.Point(227, 155)
        Me.txtChildBirthCounty.Name = "txtChildBirthCounty"
        Me.txtChildBirthCounty.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChildBirthCounty.Properties.Appearance.Options.UseFont = True
        Me.txtChildBirthCounty.Size = New System.Drawing.Size(215, 22)
        Me.txtChildBirthCounty.StyleController = Me.PanelChildrenConvertedLayout
        Me.txtChildBirthCounty.TabIndex = 9
        '
        'txtChildBirthCity
        '
        Me.txtChildBirthCity.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChildBirthCity.Location = New System.Drawing.Point(227, 129)
        Me.txtChildBirthCity.Name = "txtChildBirthCity"
        Me.txtChildBirthCity.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChildBirthCity.Properties.Appearance.Options.UseFont = True
        Me.txtChildBirthCity.Size = New System.Drawing.Size(215, 22)
        Me.txtChildBirthCity.StyleController = Me.PanelChildrenConvertedLayout
        Me.txtChildBirthCity.TabIndex = 8
        '
        'btnSaveChild
        '
        Me.btnSaveChild.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveChild.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveChild.Appearance.Options.UseFont = True
        Me.btnSaveChild.ImageOptions.Image = My.Resources.Resources.disk
        Me.btnSaveChild.Location = New System.Drawing.Point(145, 392)
        Me.btnSaveChild.Name = "btnSaveChild"
        Me.btnSaveChild.Size = New System.Drawing.Size(300, 34)
        Me.btnSaveChild.StyleController = Me.PanelChildrenConvertedLayout
        ToolTipTitleItem17.Appearance.Image = My.Resources.Resources.disk
        ToolTipTitleItem17.Appearance.Options.UseImage = True
        ToolTipTitleItem17.ImageOptions.Image = My.Resources.Resources.disk
        ToolTipTitleItem17.Text = "Save Child"
        ToolTipItem17.LeftIndent = 6
        ToolTipItem17.Text = "Saves the currently displayed child."
        SuperToolTip17.Items.Add(ToolTipTitleItem17)
        SuperToolTip17.Items.Add(ToolTipItem17)
        Me.btnSaveChild.SuperTip = SuperToolTip17
        Me.btnSaveChild.TabIndex = 17
        Me.btnSaveChild.Text = "Save Child"
        '
        'optChildFemale
        '
        Me.optChildFemale.Location = New System.Drawing.Point(77, 129)
        Me.optChildFemale.Name = "optChildFemale"
        Me.optChildFemale.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optChildFemale.Properties.Appearance.Options.UseFont = True
        Me.optChildFemale.Properties.Caption = "Female"
        Me.optChildFemale.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optChildFemale.Properties.RadioGroupIndex = 2
        Me.optChildFemale.Size = New System.Drawing.Size(91, 19)
        Me.optChildFemale.StyleController = Me.PanelChildrenConvertedLayout
        Me.optChildFemale.TabIndex = 5
        Me.optChildFemale.TabStop = False
        '
        'optChildMale
        '
        Me.optChildMale.Location = New System.Drawing.Point(5, 129)
        Me.optChildMale.Name = "optChildMale"
        Me.optChildMale.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optChildMale.Properties.Appearance.Options.UseFont = True
        Me.optChildMale.Properties.Caption = "Male"
        Me.optChildMale.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optChildMale.Properties.RadioGroupIndex = 2
        Me.optChildMale.Size = New System.Drawing.Size(68, 19)
        Me.optChildMale.StyleController = Me.PanelChildrenConvertedLayout
        Me.optChildMale.TabIndex = 4
        Me.optChildMale.TabStop = False
        '
        'chkAdultDependant
        '
        Me.chkAdultDependant.Location = New System.Drawing.Point(2, 348)
        Me.chkAdultDependant.Name = "chkAdultDependant"
        Me.chkAdultDependant.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAdultDependant.Properties.Appearance.Options.UseFont = True
        Me.chkAdultDependant.Properties.Caption = "This child is over 18 but still dependent on the parties"
        Me.chkAdultDependant.Size = New System.Drawing.Size(443, 19)
        Me.chkAdultDependant.StyleController = Me.PanelChildrenConvertedLayout
        ToolTipItem18.Text = "Check this box if this child is over 18 years of age, is common to both parties, " &
    "but are dependent on the parties due to mental or physical disability."
        SuperToolTip18.Items.Add(ToolTipItem18)
        Me.chkAdultDependant.SuperTip = SuperToolTip18
        Me.chkAdultDependant.TabIndex = 15
        '
        'dtChildDOB
        '
        Me.dtChildDOB.EditValue = Nothing
        Me.dtChildDOB.Location = New System.Drawing.Point(2, 221)
        Me.dtChildDOB.Name = "dtChildDOB"
        Me.dtChildDOB.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtChildDOB.Properties.Appearance.Options.UseFont = True
        Me.dtChildDOB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtChildDOB.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtChildDOB.Size = New System.Drawing.Size(169, 22)
        Me.dtChildDOB.StyleController = Me.PanelChildrenConvertedLayout
        Me.dtChildDOB.TabIndex = 7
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
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem5, Me.LayoutControlGroup2, Me.LayoutControlGroup3, Me.LayoutControlItem11, Me.LayoutControlItem6, Me.LayoutControlItem4, Me.LayoutControlItem10, Me.SplitterItem1, Me.EmptySpaceItem1, Me.LayoutControlGroup4, Me.LayoutControlGroup11, Me.LayoutControlItem40})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(691, 428)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.lstChildren
        Me.LayoutControlItem1.CustomizationFormText = "lstChildrenitem"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(452, 0)
        Me.LayoutControlItem1.Name = "lstChildrenitem"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(239, 390)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.txtChildSSN
        Me.LayoutControlItem5.CustomizationFormText = "SSN:"
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 153)
        Me.LayoutControlItem5.Name = "txtChildSSNitem"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(173, 46)
        Me.LayoutControlItem5.Text = "SSN:"
        Me.LayoutControlItem5.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.LayoutControlItem5.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(24, 15)
        Me.LayoutControlItem5.TextToControlDistance = 5
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.CustomizationFormText = "Place of Birth"
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem12, Me.LayoutControlItem13, Me.LayoutControlItem14, Me.LayoutControlItem15})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(173, 104)
        Me.LayoutControlGroup2.Name = "grpChildPOBitem"
        Me.LayoutControlGroup2.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignLocal
        Me.LayoutControlGroup2.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(274, 141)
        Me.LayoutControlGroup2.Text = "Place of Birth"
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.cmbChildBirthState
        Me.LayoutControlItem12.CustomizationFormText = "State:"
        Me.LayoutControlItem12.Location = New System.Drawing.Point(0, 52)
        Me.LayoutControlItem12.Name = "cmbChildBirthStateitem"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(268, 26)
        Me.LayoutControlItem12.Text = "State:"
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(46, 15)
        '
        'LayoutControlItem13
        '
        Me.LayoutControlItem13.Control = Me.txtChildBirthCountry
        Me.LayoutControlItem13.CustomizationFormText = "Country:"
        Me.LayoutControlItem13.Location = New System.Drawing.Point(0, 78)
        Me.LayoutControlItem13.Name = "txtChildBirthCountryitem"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(268, 37)
        Me.LayoutControlItem13.Text = "Country:"
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(46, 15)
        '
        'LayoutControlItem14
        '
        Me.LayoutControlItem14.Control = Me.txtChildBirthCounty
        Me.LayoutControlItem14.CustomizationFormText = "County:"
        Me.LayoutControlItem14.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem14.Name = "txtChildBirthCountyitem"
        Me.LayoutControlItem14.Size = New System.Drawing.Size(268, 26)
        Me.LayoutControlItem14.Text = "County:"
        Me.LayoutControlItem14.TextSize = New System.Drawing.Size(46, 15)
        '
        'LayoutControlItem15
        '
        Me.LayoutControlItem15.Control = Me.txtChildBirthCity
        Me.LayoutControlItem15.CustomizationFormText = "City:"
        Me.LayoutControlItem15.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem15.Name = "txtChildBirthCityitem"
        Me.LayoutControlItem15.Size = New System.Drawing.Size(268, 26)
        Me.LayoutControlItem15.Text = "City:"
        Me.LayoutControlItem15.TextSize = New System.Drawing.Size(46, 15)
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.CustomizationFormText = "Gender"
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem16, Me.LayoutControlItem17})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 104)
        Me.LayoutControlGroup3.Name = "grpChildGenderitem"
        Me.LayoutControlGroup3.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(173, 49)
        Me.LayoutControlGroup3.Text = "Gender"
        '
        'LayoutControlItem16
        '
        Me.LayoutControlItem16.Control = Me.optChildFemale
        Me.LayoutControlItem16.CustomizationFormText = "optChildFemaleitem"
        Me.LayoutControlItem16.Location = New System.Drawing.Point(72, 0)
        Me.LayoutControlItem16.Name = "optChildFemaleitem"
        Me.LayoutControlItem16.Size = New System.Drawing.Size(95, 23)
        Me.LayoutControlItem16.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem16.TextVisible = False
        '
        'LayoutControlItem17
        '
        Me.LayoutControlItem17.Control = Me.optChildMale
        Me.LayoutControlItem17.CustomizationFormText = "optChildMaleitem"
        Me.LayoutControlItem17.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem17.Name = "optChildMaleitem"
        Me.LayoutControlItem17.Size = New System.Drawing.Size(72, 23)
        Me.LayoutControlItem17.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem17.TextVisible = False
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.dtChildDOB
        Me.LayoutControlItem11.CustomizationFormText = "Date of Birth:"
        Me.LayoutControlItem11.Location = New System.Drawing.Point(0, 199)
        Me.LayoutControlItem11.Name = "dtChildDOBitem"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(173, 46)
        Me.LayoutControlItem11.Text = "Date of Birth:"
        Me.LayoutControlItem11.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.LayoutControlItem11.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(69, 15)
        Me.LayoutControlItem11.TextToControlDistance = 5
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.btnDeleteChild
        Me.LayoutControlItem6.CustomizationFormText = "btnDeleteChilditem"
        Me.LayoutControlItem6.Location = New System.Drawing.Point(452, 390)
        Me.LayoutControlItem6.MaxSize = New System.Drawing.Size(0, 38)
        Me.LayoutControlItem6.MinSize = New System.Drawing.Size(98, 38)
        Me.LayoutControlItem6.Name = "btnDeleteChilditem"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(239, 38)
        Me.LayoutControlItem6.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.btnClearChildFields
        Me.LayoutControlItem4.CustomizationFormText = "btnClearFieldsitem"
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 390)
        Me.LayoutControlItem4.MaxSize = New System.Drawing.Size(0, 38)
        Me.LayoutControlItem4.MinSize = New System.Drawing.Size(94, 38)
        Me.LayoutControlItem4.Name = "btnClearFieldsitem"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(143, 38)
        Me.LayoutControlItem4.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem4.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.btnSaveChild
        Me.LayoutControlItem10.CustomizationFormText = "btnSaveChilditem"
        Me.LayoutControlItem10.Location = New System.Drawing.Point(143, 390)
        Me.LayoutControlItem10.MaxSize = New System.Drawing.Size(0, 38)
        Me.LayoutControlItem10.MinSize = New System.Drawing.Size(89, 38)
        Me.LayoutControlItem10.Name = "btnSaveChilditem"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(304, 38)
        Me.LayoutControlItem10.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem10.TextVisible = False
        '
        'SplitterItem1
        '
        Me.SplitterItem1.AllowHotTrack = True
        Me.SplitterItem1.CustomizationFormText = "SplitterItem1"
        Me.SplitterItem1.Location = New System.Drawing.Point(447, 0)
        Me.SplitterItem1.Name = "SplitterItem1"
        Me.SplitterItem1.Size = New System.Drawing.Size(5, 428)
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.CustomizationFormText = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 369)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(447, 21)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlGroup4
        '
        Me.LayoutControlGroup4.CustomizationFormText = "LayoutControlGroup4"
        Me.LayoutControlGroup4.GroupBordersVisible = False
        Me.LayoutControlGroup4.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem2, Me.LayoutControlItem41, Me.txtChildAddressitem, Me.LayoutControlItem42})
        Me.LayoutControlGroup4.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup4.Name = "LayoutControlGroup4"
        Me.LayoutControlGroup4.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignLocal
        Me.LayoutControlGroup4.Size = New System.Drawing.Size(447, 104)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.txtChildName
        Me.LayoutControlItem2.CustomizationFormText = "Name:"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem2.Name = "txtChildNameitem"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(447, 26)
        Me.LayoutControlItem2.Text = "Name:"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(89, 15)
        '
        'LayoutControlItem41
        '
        Me.LayoutControlItem41.Control = Me.txtChildAdoptedName
        Me.LayoutControlItem41.CustomizationFormText = "Adopted Name:"
        Me.LayoutControlItem41.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem41.Name = "LayoutControlItem41"
        Me.LayoutControlItem41.Size = New System.Drawing.Size(447, 26)
        Me.LayoutControlItem41.Text = "Adopted Name:"
        Me.LayoutControlItem41.TextSize = New System.Drawing.Size(89, 15)
        '
        'txtChildAddressitem
        '
        Me.txtChildAddressitem.Control = Me.txtChildAddress
        Me.txtChildAddressitem.CustomizationFormText = "Address:"
        Me.txtChildAddressitem.Location = New System.Drawing.Point(0, 52)
        Me.txtChildAddressitem.Name = "txtChildAddressitem"
        Me.txtChildAddressitem.Size = New System.Drawing.Size(447, 26)
        Me.txtChildAddressitem.Text = "Address:"
        Me.txtChildAddressitem.TextSize = New System.Drawing.Size(89, 15)
        '
        'LayoutControlItem42
        '
        Me.LayoutControlItem42.Control = Me.cmbSameAddressList
        Me.LayoutControlItem42.CustomizationFormText = "Same address as:"
        Me.LayoutControlItem42.Location = New System.Drawing.Point(0, 78)
        Me.LayoutControlItem42.Name = "LayoutControlItem42"
        Me.LayoutControlItem42.Size = New System.Drawing.Size(447, 26)
        Me.LayoutControlItem42.Text = "Same address as:"
        Me.LayoutControlItem42.TextSize = New System.Drawing.Size(89, 15)
        '
        'LayoutControlGroup11
        '
        Me.LayoutControlGroup11.CustomizationFormText = "Parents"
        Me.LayoutControlGroup11.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem35, Me.LayoutControlItem36, Me.LayoutControlItem37})
        Me.LayoutControlGroup11.Location = New System.Drawing.Point(0, 245)
        Me.LayoutControlGroup11.Name = "LayoutControlGroup11"
        Me.LayoutControlGroup11.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup11.Size = New System.Drawing.Size(447, 101)
        Me.LayoutControlGroup11.Text = "Parents"
        '
        'LayoutControlItem35
        '
        Me.LayoutControlItem35.Control = Me.chkCommonChild
        Me.LayoutControlItem35.CustomizationFormText = "LayoutControlItem35"
        Me.LayoutControlItem35.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem35.Name = "LayoutControlItem35"
        Me.LayoutControlItem35.Size = New System.Drawing.Size(441, 23)
        Me.LayoutControlItem35.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem35.TextVisible = False
        '
        'LayoutControlItem36
        '
        Me.LayoutControlItem36.Control = Me.cmbBirthMother
        Me.LayoutControlItem36.CustomizationFormText = "Birth Mother:"
        Me.LayoutControlItem36.Location = New System.Drawing.Point(0, 23)
        Me.LayoutControlItem36.Name = "LayoutControlItem36"
        Me.LayoutControlItem36.Size = New System.Drawing.Size(441, 26)
        Me.LayoutControlItem36.Text = "Birth Mother:"
        Me.LayoutControlItem36.TextSize = New System.Drawing.Size(70, 15)
        '
        'LayoutControlItem37
        '
        Me.LayoutControlItem37.Control = Me.cmbBirthFather
        Me.LayoutControlItem37.CustomizationFormText = "Birth Father:"
        Me.LayoutControlItem37.Location = New System.Drawing.Point(0, 49)
        Me.LayoutControlItem37.Name = "LayoutControlItem37"
        Me.LayoutControlItem37.Size = New System.Drawing.Size(441, 26)
        Me.LayoutControlItem37.Text = "Birth Father:"
        Me.LayoutControlItem37.TextSize = New System.Drawing.Size(70, 15)
        '
        'LayoutControlItem40
        '
        Me.LayoutControlItem40.Control = Me.chkAdultDependant
        Me.LayoutControlItem40.CustomizationFormText = "LayoutControlItem40"
        Me.LayoutControlItem40.Location = New System.Drawing.Point(0, 346)
        Me.LayoutControlItem40.Name = "LayoutControlItem40"
        Me.LayoutControlItem40.Size = New System.Drawing.Size(447, 23)
        Me.LayoutControlItem40.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem40.TextVisible = False
        '
        'WizardPageParties
        '
        Me.WizardPageParties.Controls.Add(Me.PanelPartiesConvertedLayout)
        Me.WizardPageParties.Name = "WizardPageParties"
        Me.WizardPageParties.Size = New System.Drawing.Size(691, 428)
        Me.WizardPageParties.Text = "Parties involved in this case"
        '
        'PanelPartiesConvertedLayout
        '
        Me.PanelPartiesConvertedLayout.AllowCustomization = False
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.cmbSameAddressPartyList)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.txtEmail)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.txtFax)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.lstParties)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.btnClearFields)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.txtName)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.txtAddress)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.optPlaintiff)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.txtSSN)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.txtPhone)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.btnDeleteParty)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.btnSaveParty)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.txtAttorney)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.optFemale)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.optMale)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.dtDOB)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.optDefendant)
        Me.PanelPartiesConvertedLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelPartiesConvertedLayout.Location = New System.Drawing.Point(0, 0)
        Me.PanelPartiesConvertedLayout.Name = "PanelPartiesConvertedLayout"
        Me.PanelPartiesConvertedLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(1097, 172, 580, 689)
        Me.PanelPartiesConvertedLayout.OptionsFocus.EnableAutoTabOrder = False
        Me.PanelPartiesConvertedLayout.Root = Me.LayoutControlGroup5
        Me.PanelPartiesConvertedLayout.Size = New System.Drawing.Size(691, 428)
        Me.PanelPartiesConvertedLayout.TabIndex = 0
        '
        'cmbSameAddressPartyList
        '
        Me.cmbSameAddressPartyList.Location = New System.Drawing.Point(94, 77)
        Me.cmbSameAddressPartyList.Name = "cmbSameAddressPartyList"
        Me.cmbSameAddressPartyList.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSameAddressPartyList.Properties.Appearance.Options.UseFont = True
        Me.cmbSameAddressPartyList.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear, "", -1, True, True, True, EditorButtonImageOptions9, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject33, SerializableAppearanceObject34, SerializableAppearanceObject35, SerializableAppearanceObject36, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.cmbSameAddressPartyList.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSameAddressPartyList.Size = New System.Drawing.Size(324, 22)
        Me.cmbSameAddressPartyList.StyleController = Me.PanelPartiesConvertedLayout
        Me.cmbSameAddressPartyList.TabIndex = 4
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(94, 155)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.Properties.Appearance.Options.UseFont = True
        Me.txtEmail.Size = New System.Drawing.Size(324, 22)
        Me.txtEmail.StyleController = Me.PanelPartiesConvertedLayout
        Me.txtEmail.TabIndex = 9
        '
        'txtFax
        '
        Me.txtFax.Location = New System.Drawing.Point(249, 103)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFax.Properties.Appearance.Options.UseFont = True
        Me.txtFax.Size = New System.Drawing.Size(169, 22)
        Me.txtFax.StyleController = Me.PanelPartiesConvertedLayout
        Me.txtFax.TabIndex = 6
        '
        'lstParties
        '
        Me.lstParties.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstParties.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.colRole})
        Me.lstParties.FullRowSelect = True
        Me.lstParties.HideSelection = False
        Me.lstParties.Location = New System.Drawing.Point(427, 2)
        Me.lstParties.Name = "lstParties"
        Me.lstParties.Size = New System.Drawing.Size(262, 386)
        Me.lstParties.TabIndex = 15
        Me.lstParties.UseCompatibleStateImageBehavior = False
        Me.lstParties.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Party"
        Me.ColumnHeader1.Width = 150
        '
        'colRole
        '
        Me.colRole.Text = "Role"
        Me.colRole.Width = 103
        '
        'btnClearFields
        '
        Me.btnClearFields.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClearFields.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearFields.Appearance.Options.UseFont = True
        Me.btnClearFields.ImageOptions.Image = My.Resources.Resources.agt_action_fail_16
        Me.btnClearFields.Location = New System.Drawing.Point(2, 392)
        Me.btnClearFields.Name = "btnClearFields"
        Me.btnClearFields.Size = New System.Drawing.Size(110, 34)
        Me.btnClearFields.StyleController = Me.PanelPartiesConvertedLayout
        ToolTipTitleItem18.Appearance.Image = My.Resources.Resources.agt_action_fail_16
        ToolTipTitleItem18.Appearance.Options.UseImage = True
        ToolTipTitleItem18.ImageOptions.Image = My.Resources.Resources.agt_action_fail_16
        ToolTipTitleItem18.Text = "Clear Fields"
        ToolTipItem19.LeftIndent = 6
        ToolTipItem19.Text = "Clears the fields and canceles any changes you have made to the currently displaye" &
    "d party (if any)."
        SuperToolTip19.Items.Add(ToolTipTitleItem18)
        SuperToolTip19.Items.Add(ToolTipItem19)
        Me.btnClearFields.SuperTip = SuperToolTip19
        Me.btnClearFields.TabIndex = 13
        Me.btnClearFields.Text = "Clear Fields"
        '
        'txtName
        '
        Me.txtName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtName.Location = New System.Drawing.Point(94, 25)
        Me.txtName.Name = "txtName"
        Me.txtName.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Properties.Appearance.Options.UseFont = True
        EditorButtonImageOptions11.Image = CType(resources.GetObject("EditorButtonImageOptions11.Image"), System.Drawing.Image)
        ToolTipTitleItem19.Text = "Choose Existing Party"
        ToolTipItem20.Appearance.Image = My.Resources.Resources.group
        ToolTipItem20.Appearance.Options.UseImage = True
        ToolTipItem20.ImageOptions.Image = My.Resources.Resources.group
        ToolTipItem20.LeftIndent = 6
        ToolTipItem20.Text = "Click to choose a party you've entered previously."
        SuperToolTip20.Items.Add(ToolTipTitleItem19)
        SuperToolTip20.Items.Add(ToolTipItem20)
        Me.txtName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions10, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject37, SerializableAppearanceObject38, SerializableAppearanceObject39, SerializableAppearanceObject40, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions11, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject41, SerializableAppearanceObject42, SerializableAppearanceObject43, SerializableAppearanceObject44, "", Nothing, SuperToolTip20, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtName.Properties.ReadOnly = True
        Me.txtName.Size = New System.Drawing.Size(324, 22)
        Me.txtName.StyleController = Me.PanelPartiesConvertedLayout
        ToolTipTitleItem20.Text = "Party Name"
        ToolTipItem21.LeftIndent = 6
        ToolTipItem21.Text = "Click to enter or edit the name of the party."
        SuperToolTip21.Items.Add(ToolTipTitleItem20)
        SuperToolTip21.Items.Add(ToolTipItem21)
        Me.txtName.SuperTip = SuperToolTip21
        Me.txtName.TabIndex = 2
        '
        'txtAddress
        '
        Me.txtAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAddress.Location = New System.Drawing.Point(94, 51)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress.Properties.Appearance.Options.UseFont = True
        Me.txtAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions12, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject45, SerializableAppearanceObject46, SerializableAppearanceObject47, SerializableAppearanceObject48, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtAddress.Properties.ReadOnly = True
        Me.txtAddress.Size = New System.Drawing.Size(324, 22)
        Me.txtAddress.StyleController = Me.PanelPartiesConvertedLayout
        ToolTipTitleItem21.Text = "Party Address"
        ToolTipItem22.LeftIndent = 6
        ToolTipItem22.Text = "Click to enter or edit the address of the party."
        SuperToolTip22.Items.Add(ToolTipTitleItem21)
        SuperToolTip22.Items.Add(ToolTipItem22)
        Me.txtAddress.SuperTip = SuperToolTip22
        Me.txtAddress.TabIndex = 3
        '
        'optPlaintiff
        '
        Me.optPlaintiff.Location = New System.Drawing.Point(94, 2)
        Me.optPlaintiff.Name = "optPlaintiff"
        Me.optPlaintiff.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPlaintiff.Properties.Appearance.Options.UseFont = True
        Me.optPlaintiff.Properties.Caption = "Plaintiff"
        Me.optPlaintiff.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optPlaintiff.Properties.RadioGroupIndex = 1
        Me.optPlaintiff.Size = New System.Drawing.Size(75, 19)
        Me.optPlaintiff.StyleController = Me.PanelPartiesConvertedLayout
        Me.optPlaintiff.TabIndex = 0
        Me.optPlaintiff.TabStop = False
        '
        'txtSSN
        '
        Me.txtSSN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSSN.Location = New System.Drawing.Point(316, 129)
        Me.txtSSN.Name = "txtSSN"
        Me.txtSSN.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSSN.Properties.Appearance.Options.UseFont = True
        Me.txtSSN.Properties.Mask.EditMask = "000-00-0000"
        Me.txtSSN.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Simple
        Me.txtSSN.Size = New System.Drawing.Size(102, 22)
        Me.txtSSN.StyleController = Me.PanelPartiesConvertedLayout
        Me.txtSSN.TabIndex = 8
        '
        'txtPhone
        '
        Me.txtPhone.Location = New System.Drawing.Point(94, 103)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhone.Properties.Appearance.Options.UseFont = True
        Me.txtPhone.Size = New System.Drawing.Size(126, 22)
        Me.txtPhone.StyleController = Me.PanelPartiesConvertedLayout
        Me.txtPhone.TabIndex = 5
        '
        'btnDeleteParty
        '
        Me.btnDeleteParty.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteParty.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteParty.Appearance.Options.UseFont = True
        Me.btnDeleteParty.ImageOptions.Image = My.Resources.Resources.cross
        Me.btnDeleteParty.Location = New System.Drawing.Point(427, 392)
        Me.btnDeleteParty.Name = "btnDeleteParty"
        Me.btnDeleteParty.Size = New System.Drawing.Size(262, 34)
        Me.btnDeleteParty.StyleController = Me.PanelPartiesConvertedLayout
        ToolTipTitleItem22.Appearance.Image = My.Resources.Resources.cross
        ToolTipTitleItem22.Appearance.Options.UseImage = True
        ToolTipTitleItem22.ImageOptions.Image = My.Resources.Resources.cross
        ToolTipTitleItem22.Text = "Delete Party"
        ToolTipItem23.LeftIndent = 6
        ToolTipItem23.Text = "Deletes the selected party (or parties) permanently from this case."
        SuperToolTip23.Items.Add(ToolTipTitleItem22)
        SuperToolTip23.Items.Add(ToolTipItem23)
        Me.btnDeleteParty.SuperTip = SuperToolTip23
        Me.btnDeleteParty.TabIndex = 16
        Me.btnDeleteParty.Text = "Delete Party"
        '
        'btnSaveParty
        '
        Me.btnSaveParty.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveParty.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveParty.Appearance.Options.UseFont = True
        Me.btnSaveParty.ImageOptions.Image = My.Resources.Resources.disk
        Me.btnSaveParty.Location = New System.Drawing.Point(116, 392)
        Me.btnSaveParty.Name = "btnSaveParty"
        Me.btnSaveParty.Size = New System.Drawing.Size(302, 34)
        Me.btnSaveParty.StyleController = Me.PanelPartiesConvertedLayout
        ToolTipTitleItem23.Appearance.Image = My.Resources.Resources.disk
        ToolTipTitleItem23.Appearance.Options.UseImage = True
        ToolTipTitleItem23.ImageOptions.Image = My.Resources.Resources.disk
        ToolTipTitleItem23.Text = "Save Party"
        ToolTipItem24.LeftIndent = 6
        ToolTipItem24.Text = "Saves the currently displayed party."
        SuperToolTip24.Items.Add(ToolTipTitleItem23)
        SuperToolTip24.Items.Add(ToolTipItem24)
        Me.btnSaveParty.SuperTip = SuperToolTip24
        Me.btnSaveParty.TabIndex = 14
        Me.btnSaveParty.Text = "Save Party"
        '
        'txtAttorney
        '
        Me.txtAttorney.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAttorney.Location = New System.Drawing.Point(5, 363)
        Me.txtAttorney.Name = "txtAttorney"
        Me.txtAttorney.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAttorney.Properties.Appearance.Options.UseFont = True
        Me.txtAttorney.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Choose...", -1, True, True, False, EditorButtonImageOptions13, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject49, SerializableAppearanceObject50, SerializableAppearanceObject51, SerializableAppearanceObject52, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtAttorney.Properties.ReadOnly = True
        Me.txtAttorney.Size = New System.Drawing.Size(410, 22)
        Me.txtAttorney.StyleController = Me.PanelPartiesConvertedLayout
        ToolTipTitleItem24.Text = "Attorney Representing this Party"
        ToolTipItem25.LeftIndent = 6
        ToolTipItem25.Text = "Click the ""Choose"" button to select the attorney (if any) that is representing t" &
    "his party in this case."
        SuperToolTip25.Items.Add(ToolTipTitleItem24)
        SuperToolTip25.Items.Add(ToolTipItem25)
        Me.txtAttorney.SuperTip = SuperToolTip25
        Me.txtAttorney.TabIndex = 12
        '
        'optFemale
        '
        Me.optFemale.Location = New System.Drawing.Point(82, 202)
        Me.optFemale.Name = "optFemale"
        Me.optFemale.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFemale.Properties.Appearance.Options.UseFont = True
        Me.optFemale.Properties.Caption = "Female"
        Me.optFemale.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFemale.Properties.RadioGroupIndex = 2
        Me.optFemale.Size = New System.Drawing.Size(160, 19)
        Me.optFemale.StyleController = Me.PanelPartiesConvertedLayout
        Me.optFemale.TabIndex = 11
        Me.optFemale.TabStop = False
        '
        'optMale
        '
        Me.optMale.EditValue = True
        Me.optMale.Location = New System.Drawing.Point(5, 202)
        Me.optMale.Name = "optMale"
        Me.optMale.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optMale.Properties.Appearance.Options.UseFont = True
        Me.optMale.Properties.Caption = "Male"
        Me.optMale.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optMale.Properties.RadioGroupIndex = 2
        Me.optMale.Size = New System.Drawing.Size(73, 19)
        Me.optMale.StyleController = Me.PanelPartiesConvertedLayout
        Me.optMale.TabIndex = 10
        '
        'dtDOB
        '
        Me.dtDOB.EditValue = Nothing
        Me.dtDOB.Location = New System.Drawing.Point(94, 129)
        Me.dtDOB.Name = "dtDOB"
        Me.dtDOB.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDOB.Properties.Appearance.Options.UseFont = True
        Me.dtDOB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtDOB.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtDOB.Size = New System.Drawing.Size(126, 22)
        Me.dtDOB.StyleController = Me.PanelPartiesConvertedLayout
        Me.dtDOB.TabIndex = 7
        '
        'optDefendant
        '
        Me.optDefendant.Location = New System.Drawing.Point(173, 2)
        Me.optDefendant.Name = "optDefendant"
        Me.optDefendant.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDefendant.Properties.Appearance.Options.UseFont = True
        Me.optDefendant.Properties.Caption = "Defendant"
        Me.optDefendant.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optDefendant.Properties.RadioGroupIndex = 1
        Me.optDefendant.Size = New System.Drawing.Size(245, 19)
        Me.optDefendant.StyleController = Me.PanelPartiesConvertedLayout
        Me.optDefendant.TabIndex = 1
        Me.optDefendant.TabStop = False
        '
        'LayoutControlGroup5
        '
        Me.LayoutControlGroup5.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup5.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlGroup5.CustomizationFormText = "Root"
        Me.LayoutControlGroup5.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup5.GroupBordersVisible = False
        Me.LayoutControlGroup5.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem18, Me.LayoutControlItem19, Me.LayoutControlItem20, Me.LayoutControlItem21, Me.LayoutControlItem22, Me.LayoutControlItem24, Me.LayoutControlItem25, Me.LayoutControlItem26, Me.LayoutControlGroup6, Me.LayoutControlGroup7, Me.LayoutControlItem31, Me.LayoutControlItem33, Me.SplitterItem2, Me.EmptySpaceItem2, Me.EmptySpaceItem3, Me.LayoutControlItem23, Me.LayoutControlItem39, Me.LayoutControlItem3, Me.LayoutControlItem43})
        Me.LayoutControlGroup5.Name = "Root"
        Me.LayoutControlGroup5.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup5.Size = New System.Drawing.Size(691, 428)
        Me.LayoutControlGroup5.TextVisible = False
        '
        'LayoutControlItem18
        '
        Me.LayoutControlItem18.Control = Me.lstParties
        Me.LayoutControlItem18.CustomizationFormText = "lstPartiesitem"
        Me.LayoutControlItem18.Location = New System.Drawing.Point(425, 0)
        Me.LayoutControlItem18.Name = "lstPartiesitem"
        Me.LayoutControlItem18.Size = New System.Drawing.Size(266, 390)
        Me.LayoutControlItem18.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem18.TextVisible = False
        '
        'LayoutControlItem19
        '
        Me.LayoutControlItem19.Control = Me.btnClearFields
        Me.LayoutControlItem19.CustomizationFormText = "btnClearFieldsitem"
        Me.LayoutControlItem19.Location = New System.Drawing.Point(0, 390)
        Me.LayoutControlItem19.MaxSize = New System.Drawing.Size(0, 38)
        Me.LayoutControlItem19.MinSize = New System.Drawing.Size(94, 38)
        Me.LayoutControlItem19.Name = "btnClearFieldsitem"
        Me.LayoutControlItem19.Size = New System.Drawing.Size(114, 38)
        Me.LayoutControlItem19.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem19.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem19.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem19.TextVisible = False
        '
        'LayoutControlItem20
        '
        Me.LayoutControlItem20.Control = Me.txtName
        Me.LayoutControlItem20.CustomizationFormText = "Name:"
        Me.LayoutControlItem20.Location = New System.Drawing.Point(0, 23)
        Me.LayoutControlItem20.Name = "txtNameitem"
        Me.LayoutControlItem20.Size = New System.Drawing.Size(420, 26)
        Me.LayoutControlItem20.Text = "Name:"
        Me.LayoutControlItem20.TextSize = New System.Drawing.Size(89, 15)
        '
        'LayoutControlItem21
        '
        Me.LayoutControlItem21.Control = Me.txtAddress
        Me.LayoutControlItem21.CustomizationFormText = "Address:"
        Me.LayoutControlItem21.Location = New System.Drawing.Point(0, 49)
        Me.LayoutControlItem21.Name = "txtAddressitem"
        Me.LayoutControlItem21.Size = New System.Drawing.Size(420, 26)
        Me.LayoutControlItem21.Text = "Address:"
        Me.LayoutControlItem21.TextSize = New System.Drawing.Size(89, 15)
        '
        'LayoutControlItem22
        '
        Me.LayoutControlItem22.Control = Me.optPlaintiff
        Me.LayoutControlItem22.CustomizationFormText = "This party is the:"
        Me.LayoutControlItem22.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem22.Name = "optPlaintiffitem"
        Me.LayoutControlItem22.Size = New System.Drawing.Size(171, 23)
        Me.LayoutControlItem22.Text = "This party is the:"
        Me.LayoutControlItem22.TextSize = New System.Drawing.Size(89, 15)
        '
        'LayoutControlItem24
        '
        Me.LayoutControlItem24.Control = Me.txtPhone
        Me.LayoutControlItem24.CustomizationFormText = "Phone:"
        Me.LayoutControlItem24.Location = New System.Drawing.Point(0, 101)
        Me.LayoutControlItem24.Name = "txtPhoneitem"
        Me.LayoutControlItem24.Size = New System.Drawing.Size(222, 26)
        Me.LayoutControlItem24.Text = "Phone:"
        Me.LayoutControlItem24.TextSize = New System.Drawing.Size(89, 15)
        '
        'LayoutControlItem25
        '
        Me.LayoutControlItem25.Control = Me.btnDeleteParty
        Me.LayoutControlItem25.CustomizationFormText = "btnDeletePartyitem"
        Me.LayoutControlItem25.Location = New System.Drawing.Point(425, 390)
        Me.LayoutControlItem25.MaxSize = New System.Drawing.Size(0, 38)
        Me.LayoutControlItem25.MinSize = New System.Drawing.Size(97, 38)
        Me.LayoutControlItem25.Name = "btnDeletePartyitem"
        Me.LayoutControlItem25.Size = New System.Drawing.Size(266, 38)
        Me.LayoutControlItem25.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem25.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem25.TextVisible = False
        '
        'LayoutControlItem26
        '
        Me.LayoutControlItem26.Control = Me.btnSaveParty
        Me.LayoutControlItem26.CustomizationFormText = "btnSavePartyitem"
        Me.LayoutControlItem26.Location = New System.Drawing.Point(114, 390)
        Me.LayoutControlItem26.MaxSize = New System.Drawing.Size(0, 38)
        Me.LayoutControlItem26.MinSize = New System.Drawing.Size(88, 38)
        Me.LayoutControlItem26.Name = "btnSavePartyitem"
        Me.LayoutControlItem26.Size = New System.Drawing.Size(306, 38)
        Me.LayoutControlItem26.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem26.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem26.TextVisible = False
        '
        'LayoutControlGroup6
        '
        Me.LayoutControlGroup6.CustomizationFormText = "Attorney representing this party"
        Me.LayoutControlGroup6.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem27})
        Me.LayoutControlGroup6.Location = New System.Drawing.Point(0, 340)
        Me.LayoutControlGroup6.Name = "grpPartyAttorneyitem"
        Me.LayoutControlGroup6.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup6.Size = New System.Drawing.Size(420, 50)
        Me.LayoutControlGroup6.Text = "Attorney representing this party"
        '
        'LayoutControlItem27
        '
        Me.LayoutControlItem27.Control = Me.txtAttorney
        Me.LayoutControlItem27.CustomizationFormText = "txtAttorneyitem"
        Me.LayoutControlItem27.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem27.Name = "txtAttorneyitem"
        Me.LayoutControlItem27.Size = New System.Drawing.Size(414, 26)
        Me.LayoutControlItem27.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem27.TextVisible = False
        '
        'LayoutControlGroup7
        '
        Me.LayoutControlGroup7.CustomizationFormText = "Gender"
        Me.LayoutControlGroup7.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem29, Me.LayoutControlItem30})
        Me.LayoutControlGroup7.Location = New System.Drawing.Point(0, 179)
        Me.LayoutControlGroup7.Name = "grpPartyGenderitem"
        Me.LayoutControlGroup7.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup7.Size = New System.Drawing.Size(247, 47)
        Me.LayoutControlGroup7.Text = "Gender"
        '
        'LayoutControlItem29
        '
        Me.LayoutControlItem29.Control = Me.optFemale
        Me.LayoutControlItem29.CustomizationFormText = "optFemaleitem"
        Me.LayoutControlItem29.Location = New System.Drawing.Point(77, 0)
        Me.LayoutControlItem29.Name = "optFemaleitem"
        Me.LayoutControlItem29.Size = New System.Drawing.Size(164, 23)
        Me.LayoutControlItem29.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem29.TextVisible = False
        '
        'LayoutControlItem30
        '
        Me.LayoutControlItem30.Control = Me.optMale
        Me.LayoutControlItem30.CustomizationFormText = "optMaleitem"
        Me.LayoutControlItem30.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem30.Name = "optMaleitem"
        Me.LayoutControlItem30.Size = New System.Drawing.Size(77, 23)
        Me.LayoutControlItem30.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem30.TextVisible = False
        '
        'LayoutControlItem31
        '
        Me.LayoutControlItem31.Control = Me.dtDOB
        Me.LayoutControlItem31.CustomizationFormText = "Date of Birth:"
        Me.LayoutControlItem31.Location = New System.Drawing.Point(0, 127)
        Me.LayoutControlItem31.Name = "dtDOBitem"
        Me.LayoutControlItem31.Size = New System.Drawing.Size(222, 26)
        Me.LayoutControlItem31.Text = "Date of Birth:"
        Me.LayoutControlItem31.TextSize = New System.Drawing.Size(89, 15)
        '
        'LayoutControlItem33
        '
        Me.LayoutControlItem33.Control = Me.optDefendant
        Me.LayoutControlItem33.CustomizationFormText = "optDefendantitem"
        Me.LayoutControlItem33.Location = New System.Drawing.Point(171, 0)
        Me.LayoutControlItem33.Name = "optDefendantitem"
        Me.LayoutControlItem33.Size = New System.Drawing.Size(249, 23)
        Me.LayoutControlItem33.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem33.TextVisible = False
        '
        'SplitterItem2
        '
        Me.SplitterItem2.AllowHotTrack = True
        Me.SplitterItem2.CustomizationFormText = "SplitterItem1"
        Me.SplitterItem2.Location = New System.Drawing.Point(420, 0)
        Me.SplitterItem2.Name = "SplitterItem1"
        Me.SplitterItem2.Size = New System.Drawing.Size(5, 428)
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.CustomizationFormText = "EmptySpaceItem1"
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(0, 226)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(420, 114)
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem3
        '
        Me.EmptySpaceItem3.AllowHotTrack = False
        Me.EmptySpaceItem3.CustomizationFormText = "EmptySpaceItem2"
        Me.EmptySpaceItem3.Location = New System.Drawing.Point(247, 179)
        Me.EmptySpaceItem3.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem3.Size = New System.Drawing.Size(173, 47)
        Me.EmptySpaceItem3.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem23
        '
        Me.LayoutControlItem23.Control = Me.txtSSN
        Me.LayoutControlItem23.CustomizationFormText = "SSN:"
        Me.LayoutControlItem23.Location = New System.Drawing.Point(222, 127)
        Me.LayoutControlItem23.Name = "txtSSNitem"
        Me.LayoutControlItem23.Size = New System.Drawing.Size(198, 26)
        Me.LayoutControlItem23.Text = "Social Security #:"
        Me.LayoutControlItem23.TextSize = New System.Drawing.Size(89, 15)
        '
        'LayoutControlItem39
        '
        Me.LayoutControlItem39.Control = Me.txtFax
        Me.LayoutControlItem39.CustomizationFormText = "Fax:"
        Me.LayoutControlItem39.Location = New System.Drawing.Point(222, 101)
        Me.LayoutControlItem39.Name = "LayoutControlItem39"
        Me.LayoutControlItem39.Size = New System.Drawing.Size(198, 26)
        Me.LayoutControlItem39.Text = "Fax:"
        Me.LayoutControlItem39.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.LayoutControlItem39.TextSize = New System.Drawing.Size(20, 15)
        Me.LayoutControlItem39.TextToControlDistance = 5
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.txtEmail
        Me.LayoutControlItem3.CustomizationFormText = "Email:"
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 153)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(420, 26)
        Me.LayoutControlItem3.Text = "Email:"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(89, 15)
        '
        'LayoutControlItem43
        '
        Me.LayoutControlItem43.Control = Me.cmbSameAddressPartyList
        Me.LayoutControlItem43.CustomizationFormText = "Same address as:"
        Me.LayoutControlItem43.Location = New System.Drawing.Point(0, 75)
        Me.LayoutControlItem43.Name = "LayoutControlItem43"
        Me.LayoutControlItem43.Size = New System.Drawing.Size(420, 26)
        Me.LayoutControlItem43.Text = "Same address as:"
        Me.LayoutControlItem43.TextSize = New System.Drawing.Size(89, 15)
        '
        'WizardPageMarriage
        '
        Me.WizardPageMarriage.Controls.Add(Me.PanelControl1ConvertedLayout)
        Me.WizardPageMarriage.Name = "WizardPageMarriage"
        Me.WizardPageMarriage.Size = New System.Drawing.Size(691, 428)
        Me.WizardPageMarriage.Text = "Marriage Information"
        '
        'PanelControl1ConvertedLayout
        '
        Me.PanelControl1ConvertedLayout.Controls.Add(Me.cmbSameAddressMarriedList)
        Me.PanelControl1ConvertedLayout.Controls.Add(Me.txtCaseMarriageCountry)
        Me.PanelControl1ConvertedLayout.Controls.Add(Me.dtCaseDOM)
        Me.PanelControl1ConvertedLayout.Controls.Add(Me.txtCaseMarriedLastAddress)
        Me.PanelControl1ConvertedLayout.Controls.Add(Me.txtCaseMarriageCounty)
        Me.PanelControl1ConvertedLayout.Controls.Add(Me.cmbCaseMarriageState)
        Me.PanelControl1ConvertedLayout.Controls.Add(Me.txtCaseMarriageCity)
        Me.PanelControl1ConvertedLayout.Controls.Add(Me.dtCaseDLL)
        Me.PanelControl1ConvertedLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1ConvertedLayout.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1ConvertedLayout.Name = "PanelControl1ConvertedLayout"
        Me.PanelControl1ConvertedLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(1164, 123, 498, 597)
        Me.PanelControl1ConvertedLayout.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignMode.AlignInLayoutControl
        Me.PanelControl1ConvertedLayout.Root = Me.LayoutControlGroup8
        Me.PanelControl1ConvertedLayout.Size = New System.Drawing.Size(691, 428)
        Me.PanelControl1ConvertedLayout.TabIndex = 0
        '
        'cmbSameAddressMarriedList
        '
        Me.cmbSameAddressMarriedList.Location = New System.Drawing.Point(351, 75)
        Me.cmbSameAddressMarriedList.Name = "cmbSameAddressMarriedList"
        Me.cmbSameAddressMarriedList.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSameAddressMarriedList.Properties.Appearance.Options.UseFont = True
        Me.cmbSameAddressMarriedList.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear, "", -1, True, True, True, EditorButtonImageOptions14, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject53, SerializableAppearanceObject54, SerializableAppearanceObject55, SerializableAppearanceObject56, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.cmbSameAddressMarriedList.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSameAddressMarriedList.Size = New System.Drawing.Size(335, 22)
        Me.cmbSameAddressMarriedList.StyleController = Me.PanelControl1ConvertedLayout
        Me.cmbSameAddressMarriedList.TabIndex = 7
        '
        'txtCaseMarriageCountry
        '
        Me.txtCaseMarriageCountry.Location = New System.Drawing.Point(54, 127)
        Me.txtCaseMarriageCountry.Name = "txtCaseMarriageCountry"
        Me.txtCaseMarriageCountry.Size = New System.Drawing.Size(195, 20)
        Me.txtCaseMarriageCountry.StyleController = Me.PanelControl1ConvertedLayout
        ToolTipItem26.Text = "If the marriage was in the US, you can leave this field blank."
        SuperToolTip26.Items.Add(ToolTipItem26)
        Me.txtCaseMarriageCountry.SuperTip = SuperToolTip26
        Me.txtCaseMarriageCountry.TabIndex = 5
        '
        'dtCaseDOM
        '
        Me.dtCaseDOM.EditValue = Nothing
        Me.dtCaseDOM.Location = New System.Drawing.Point(104, 2)
        Me.dtCaseDOM.Name = "dtCaseDOM"
        Me.dtCaseDOM.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtCaseDOM.Properties.Appearance.Options.UseFont = True
        Me.dtCaseDOM.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtCaseDOM.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtCaseDOM.Size = New System.Drawing.Size(148, 22)
        Me.dtCaseDOM.StyleController = Me.PanelControl1ConvertedLayout
        Me.dtCaseDOM.TabIndex = 0
        '
        'txtCaseMarriedLastAddress
        '
        Me.txtCaseMarriedLastAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCaseMarriedLastAddress.Location = New System.Drawing.Point(259, 49)
        Me.txtCaseMarriedLastAddress.Name = "txtCaseMarriedLastAddress"
        Me.txtCaseMarriedLastAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCaseMarriedLastAddress.Properties.Appearance.Options.UseFont = True
        Me.txtCaseMarriedLastAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions15, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject57, SerializableAppearanceObject58, SerializableAppearanceObject59, SerializableAppearanceObject60, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtCaseMarriedLastAddress.Properties.ReadOnly = True
        Me.txtCaseMarriedLastAddress.Size = New System.Drawing.Size(427, 22)
        Me.txtCaseMarriedLastAddress.StyleController = Me.PanelControl1ConvertedLayout
        Me.txtCaseMarriedLastAddress.TabIndex = 6
        '
        'txtCaseMarriageCounty
        '
        Me.txtCaseMarriageCounty.Location = New System.Drawing.Point(54, 101)
        Me.txtCaseMarriageCounty.Name = "txtCaseMarriageCounty"
        Me.txtCaseMarriageCounty.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCaseMarriageCounty.Properties.Appearance.Options.UseFont = True
        Me.txtCaseMarriageCounty.Size = New System.Drawing.Size(195, 22)
        Me.txtCaseMarriageCounty.StyleController = Me.PanelControl1ConvertedLayout
        ToolTipItem27.Text = "If the parties were married outside the US, enter the name of the country here in" &
    "stead."
        SuperToolTip27.Items.Add(ToolTipItem27)
        Me.txtCaseMarriageCounty.SuperTip = SuperToolTip27
        Me.txtCaseMarriageCounty.TabIndex = 4
        '
        'cmbCaseMarriageState
        '
        Me.cmbCaseMarriageState.Location = New System.Drawing.Point(54, 75)
        Me.cmbCaseMarriageState.Name = "cmbCaseMarriageState"
        Me.cmbCaseMarriageState.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCaseMarriageState.Properties.Appearance.Options.UseFont = True
        Me.cmbCaseMarriageState.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.cmbCaseMarriageState.Size = New System.Drawing.Size(195, 22)
        Me.cmbCaseMarriageState.StyleController = Me.PanelControl1ConvertedLayout
        Me.cmbCaseMarriageState.TabIndex = 3
        '
        'txtCaseMarriageCity
        '
        Me.txtCaseMarriageCity.Location = New System.Drawing.Point(54, 49)
        Me.txtCaseMarriageCity.Name = "txtCaseMarriageCity"
        Me.txtCaseMarriageCity.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCaseMarriageCity.Properties.Appearance.Options.UseFont = True
        Me.txtCaseMarriageCity.Size = New System.Drawing.Size(195, 22)
        Me.txtCaseMarriageCity.StyleController = Me.PanelControl1ConvertedLayout
        Me.txtCaseMarriageCity.TabIndex = 2
        '
        'dtCaseDLL
        '
        Me.dtCaseDLL.EditValue = Nothing
        Me.dtCaseDLL.Location = New System.Drawing.Point(358, 2)
        Me.dtCaseDLL.Name = "dtCaseDLL"
        Me.dtCaseDLL.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtCaseDLL.Properties.Appearance.Options.UseFont = True
        Me.dtCaseDLL.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtCaseDLL.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtCaseDLL.Size = New System.Drawing.Size(162, 22)
        Me.dtCaseDLL.StyleController = Me.PanelControl1ConvertedLayout
        Me.dtCaseDLL.TabIndex = 1
        '
        'LayoutControlGroup8
        '
        Me.LayoutControlGroup8.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup8.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlGroup8.CustomizationFormText = "LayoutControlGroup8"
        Me.LayoutControlGroup8.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup8.GroupBordersVisible = False
        Me.LayoutControlGroup8.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem7, Me.LayoutControlGroup9, Me.LayoutControlGroup10, Me.EmptySpaceItem6, Me.EmptySpaceItem5, Me.LayoutControlItem8, Me.EmptySpaceItem7})
        Me.LayoutControlGroup8.Name = "Root"
        Me.LayoutControlGroup8.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup8.Size = New System.Drawing.Size(691, 428)
        Me.LayoutControlGroup8.TextVisible = False
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.dtCaseDOM
        Me.LayoutControlItem7.CustomizationFormText = "Date of marriage:"
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem7.Name = "dtCaseDOMitem"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(254, 26)
        Me.LayoutControlItem7.Text = "Date of marriage:"
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(99, 15)
        '
        'LayoutControlGroup9
        '
        Me.LayoutControlGroup9.CustomizationFormText = "Address Parties Last Lived Together"
        Me.LayoutControlGroup9.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem9, Me.LayoutControlItem44})
        Me.LayoutControlGroup9.Location = New System.Drawing.Point(254, 26)
        Me.LayoutControlGroup9.Name = "GroupBox2item"
        Me.LayoutControlGroup9.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup9.Size = New System.Drawing.Size(437, 76)
        Me.LayoutControlGroup9.Text = "Address Parties Last Lived Together"
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.txtCaseMarriedLastAddress
        Me.LayoutControlItem9.CustomizationFormText = "txtCaseMarriedLastAddressitem"
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem9.Name = "txtCaseMarriedLastAddressitem"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(431, 26)
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextVisible = False
        '
        'LayoutControlItem44
        '
        Me.LayoutControlItem44.Control = Me.cmbSameAddressMarriedList
        Me.LayoutControlItem44.CustomizationFormText = "Same address as:"
        Me.LayoutControlItem44.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem44.Name = "LayoutControlItem44"
        Me.LayoutControlItem44.Size = New System.Drawing.Size(431, 26)
        Me.LayoutControlItem44.Text = "Same address as:"
        Me.LayoutControlItem44.TextSize = New System.Drawing.Size(89, 15)
        '
        'LayoutControlGroup10
        '
        Me.LayoutControlGroup10.CustomizationFormText = "Place of Marriage"
        Me.LayoutControlGroup10.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem28, Me.LayoutControlItem32, Me.LayoutControlItem34, Me.LayoutControlItem38})
        Me.LayoutControlGroup10.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlGroup10.Name = "grpPlaceOfMarriageitem"
        Me.LayoutControlGroup10.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup10.Size = New System.Drawing.Size(254, 126)
        Me.LayoutControlGroup10.Text = "Place of Marriage"
        '
        'LayoutControlItem28
        '
        Me.LayoutControlItem28.Control = Me.txtCaseMarriageCounty
        Me.LayoutControlItem28.CustomizationFormText = "County:"
        Me.LayoutControlItem28.Location = New System.Drawing.Point(0, 52)
        Me.LayoutControlItem28.Name = "txtCaseMarriageCountyitem"
        Me.LayoutControlItem28.Size = New System.Drawing.Size(248, 26)
        Me.LayoutControlItem28.Text = "County:"
        Me.LayoutControlItem28.TextSize = New System.Drawing.Size(46, 15)
        '
        'LayoutControlItem32
        '
        Me.LayoutControlItem32.Control = Me.cmbCaseMarriageState
        Me.LayoutControlItem32.CustomizationFormText = "State:"
        Me.LayoutControlItem32.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem32.Name = "cmbCaseMarriageStateitem"
        Me.LayoutControlItem32.Size = New System.Drawing.Size(248, 26)
        Me.LayoutControlItem32.Text = "State:"
        Me.LayoutControlItem32.TextSize = New System.Drawing.Size(46, 15)
        '
        'LayoutControlItem34
        '
        Me.LayoutControlItem34.Control = Me.txtCaseMarriageCity
        Me.LayoutControlItem34.CustomizationFormText = "City:"
        Me.LayoutControlItem34.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem34.Name = "txtCaseMarriageCityitem"
        Me.LayoutControlItem34.Size = New System.Drawing.Size(248, 26)
        Me.LayoutControlItem34.Text = "City:"
        Me.LayoutControlItem34.TextSize = New System.Drawing.Size(46, 15)
        '
        'LayoutControlItem38
        '
        Me.LayoutControlItem38.Control = Me.txtCaseMarriageCountry
        Me.LayoutControlItem38.CustomizationFormText = "Country:"
        Me.LayoutControlItem38.Location = New System.Drawing.Point(0, 78)
        Me.LayoutControlItem38.Name = "LayoutControlItem38"
        Me.LayoutControlItem38.Size = New System.Drawing.Size(248, 24)
        Me.LayoutControlItem38.Text = "Country:"
        Me.LayoutControlItem38.TextSize = New System.Drawing.Size(46, 15)
        '
        'EmptySpaceItem6
        '
        Me.EmptySpaceItem6.AllowHotTrack = False
        Me.EmptySpaceItem6.CustomizationFormText = "EmptySpaceItem6"
        Me.EmptySpaceItem6.Location = New System.Drawing.Point(0, 152)
        Me.EmptySpaceItem6.Name = "EmptySpaceItem6"
        Me.EmptySpaceItem6.Size = New System.Drawing.Size(691, 276)
        Me.EmptySpaceItem6.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem5
        '
        Me.EmptySpaceItem5.AllowHotTrack = False
        Me.EmptySpaceItem5.CustomizationFormText = "EmptySpaceItem5"
        Me.EmptySpaceItem5.Location = New System.Drawing.Point(254, 102)
        Me.EmptySpaceItem5.Name = "EmptySpaceItem5"
        Me.EmptySpaceItem5.Size = New System.Drawing.Size(437, 50)
        Me.EmptySpaceItem5.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.dtCaseDLL
        Me.LayoutControlItem8.CustomizationFormText = "Date of separation:"
        Me.LayoutControlItem8.Location = New System.Drawing.Point(254, 0)
        Me.LayoutControlItem8.Name = "dtCaseDLLitem"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(268, 26)
        Me.LayoutControlItem8.Text = "Date of separation:"
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(99, 15)
        '
        'EmptySpaceItem7
        '
        Me.EmptySpaceItem7.AllowHotTrack = False
        Me.EmptySpaceItem7.CustomizationFormText = "EmptySpaceItem7"
        Me.EmptySpaceItem7.Location = New System.Drawing.Point(522, 0)
        Me.EmptySpaceItem7.Name = "EmptySpaceItem7"
        Me.EmptySpaceItem7.Size = New System.Drawing.Size(169, 26)
        Me.EmptySpaceItem7.TextSize = New System.Drawing.Size(0, 0)
        '
        'tipWizard
        '
        Me.tipWizard.IsBalloon = True
        '
        'frmMEDivorce
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(751, 596)
        Me.Controls.Add(Me.CaseWizard)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(767, 608)
        Me.Name = "frmMEDivorce"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "New Case - ME/Family Matters"
        CType(Me.CaseWizard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CaseWizard.ResumeLayout(False)
        Me.WizardPageCase.ResumeLayout(False)
        Me.grpCaseOptional.ResumeLayout(False)
        Me.grpCaseOptional.PerformLayout()
        CType(Me.optCaseNeither.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optCaseDefendant.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optCasePlaintiff.Properties, System.ComponentModel.ISupportInitialize).EndInit()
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
        Me.WizardPageChildren.ResumeLayout(False)
        CType(Me.PanelChildrenConvertedLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelChildrenConvertedLayout.ResumeLayout(False)
        CType(Me.cmbSameAddressList.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChildAdoptedName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBirthFather.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBirthMother.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCommonChild.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChildName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChildAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChildSSN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbChildBirthState.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChildBirthCountry.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChildBirthCounty.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChildBirthCity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optChildFemale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optChildMale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAdultDependant.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtChildDOB.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtChildDOB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChildAddressitem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem40, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardPageParties.ResumeLayout(False)
        CType(Me.PanelPartiesConvertedLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelPartiesConvertedLayout.ResumeLayout(False)
        CType(Me.cmbSameAddressPartyList.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optPlaintiff.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSSN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAttorney.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optFemale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optMale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDOB.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDOB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optDefendant.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem43, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardPageMarriage.ResumeLayout(False)
        CType(Me.PanelControl1ConvertedLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1ConvertedLayout.ResumeLayout(False)
        CType(Me.cmbSameAddressMarriedList.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaseMarriageCountry.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtCaseDOM.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtCaseDOM.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaseMarriedLastAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaseMarriageCounty.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCaseMarriageState.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaseMarriageCity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtCaseDLL.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtCaseDLL.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
