Partial Class frmMADivorce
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
        Dim EditorButtonImageOptions3 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMADivorce))
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem8 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions4 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject13 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject14 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject15 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject16 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip9 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem8 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem9 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip10 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem9 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem10 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip11 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem10 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem11 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip12 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem11 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem12 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip13 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem12 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem13 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions5 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject17 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject18 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject19 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject20 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip14 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem13 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem14 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions6 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject21 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject22 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject23 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject24 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions7 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject25 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject26 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject27 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject28 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip15 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem14 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem15 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip16 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem15 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem16 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions8 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject29 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject30 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject31 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject32 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip17 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem16 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem17 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip18 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem17 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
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
        Dim EditorButtonImageOptions13 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject49 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject50 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject51 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject52 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip23 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem23 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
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
        Me.lstChildren = New System.Windows.Forms.ListView()
        Me.colName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.txtChildName = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtChildAddress = New DevExpress.XtraEditors.ButtonEdit()
        Me.btnClearFields = New DevExpress.XtraEditors.SimpleButton()
        Me.txtChildSSN = New DevExpress.XtraEditors.TextEdit()
        Me.btnDeleteChild = New DevExpress.XtraEditors.SimpleButton()
        Me.optOtherAddress = New DevExpress.XtraEditors.CheckEdit()
        Me.btnSaveChild = New DevExpress.XtraEditors.SimpleButton()
        Me.optDefendantAddress = New DevExpress.XtraEditors.CheckEdit()
        Me.optPlaintiffAddress = New DevExpress.XtraEditors.CheckEdit()
        Me.cmbChildBirthState = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtChildBirthCountry = New DevExpress.XtraEditors.TextEdit()
        Me.txtChildBirthCounty = New DevExpress.XtraEditors.TextEdit()
        Me.txtChildBirthCity = New DevExpress.XtraEditors.TextEdit()
        Me.optChildFemale = New DevExpress.XtraEditors.CheckEdit()
        Me.optChildMale = New DevExpress.XtraEditors.CheckEdit()
        Me.dtChildDOB = New DevExpress.XtraEditors.DateEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem13 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem14 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem15 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem16 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem17 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SplitterItem1 = New DevExpress.XtraLayout.SplitterItem()
        Me.WizardPageParties = New DevExpress.XtraWizard.WizardPage()
        Me.TabParties = New DevExpress.XtraTab.XtraTabControl()
        Me.PagePlaintiff = New DevExpress.XtraTab.XtraTabPage()
        Me.btnSwapPlaintiff = New DevExpress.XtraEditors.SimpleButton()
        Me.chkPlaintiffSameAddress = New DevExpress.XtraEditors.CheckEdit()
        Me.grpPartyGender = New System.Windows.Forms.GroupBox()
        Me.optPlaintiffFemale = New DevExpress.XtraEditors.CheckEdit()
        Me.optPlaintiffMale = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl()
        Me.dtPlaintiffDOB = New DevExpress.XtraEditors.DateEdit()
        Me.txtPlaintiffSSN = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.txtPlaintiffEmail = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.txtPlaintiffPhone = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.txtPlaintiffAddress = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtPlaintiffName = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.grpPlaintiffAttorney = New System.Windows.Forms.GroupBox()
        Me.txtPlaintiffAttorney = New DevExpress.XtraEditors.ButtonEdit()
        Me.PageDefendant = New DevExpress.XtraTab.XtraTabPage()
        Me.btnSwapDefendant = New DevExpress.XtraEditors.SimpleButton()
        Me.chkDefendantSameAddress = New DevExpress.XtraEditors.CheckEdit()
        Me.grpDefendantGender = New System.Windows.Forms.GroupBox()
        Me.optDefendantFemale = New DevExpress.XtraEditors.CheckEdit()
        Me.optDefendantMale = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.dtDefendantDOB = New DevExpress.XtraEditors.DateEdit()
        Me.txtDefendantSSN = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.txtDefendantEmail = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.txtDefendantPhone = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl()
        Me.txtDefendantAddress = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtDefendantName = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl()
        Me.grpDefendantAttorney = New System.Windows.Forms.GroupBox()
        Me.txtDefendantAttorney = New DevExpress.XtraEditors.ButtonEdit()
        Me.WizardPageMarriage = New DevExpress.XtraWizard.WizardPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.dtServiceDate = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.optCaseMarriedOther = New DevExpress.XtraEditors.CheckEdit()
        Me.optCaseMarriedDefendant = New DevExpress.XtraEditors.CheckEdit()
        Me.optCaseMarriedPlaintiff = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl41 = New DevExpress.XtraEditors.LabelControl()
        Me.dtCaseDLL = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl40 = New DevExpress.XtraEditors.LabelControl()
        Me.txtCaseMarriedLastAddress = New DevExpress.XtraEditors.ButtonEdit()
        Me.grpPlaceOfMarriage = New System.Windows.Forms.GroupBox()
        Me.txtCaseMarriageCounty = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl39 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbCaseMarriageState = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl38 = New DevExpress.XtraEditors.LabelControl()
        Me.txtCaseMarriageCity = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl37 = New DevExpress.XtraEditors.LabelControl()
        Me.dtCaseDOM = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl35 = New DevExpress.XtraEditors.LabelControl()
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
        CType(Me.txtChildName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChildAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChildSSN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optOtherAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optDefendantAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optPlaintiffAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbChildBirthState.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChildBirthCountry.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChildBirthCounty.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChildBirthCity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optChildFemale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optChildMale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtChildDOB.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtChildDOB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardPageParties.SuspendLayout()
        CType(Me.TabParties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabParties.SuspendLayout()
        Me.PagePlaintiff.SuspendLayout()
        CType(Me.chkPlaintiffSameAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPartyGender.SuspendLayout()
        CType(Me.optPlaintiffFemale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optPlaintiffMale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtPlaintiffDOB.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtPlaintiffDOB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPlaintiffSSN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPlaintiffEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPlaintiffPhone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPlaintiffAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPlaintiffName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPlaintiffAttorney.SuspendLayout()
        CType(Me.txtPlaintiffAttorney.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PageDefendant.SuspendLayout()
        CType(Me.chkDefendantSameAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDefendantGender.SuspendLayout()
        CType(Me.optDefendantFemale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optDefendantMale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDefendantDOB.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDefendantDOB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDefendantSSN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDefendantEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDefendantPhone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDefendantAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDefendantName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDefendantAttorney.SuspendLayout()
        CType(Me.txtDefendantAttorney.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardPageMarriage.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dtServiceDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtServiceDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optCaseMarriedOther.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optCaseMarriedDefendant.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optCaseMarriedPlaintiff.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtCaseDLL.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtCaseDLL.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCaseMarriedLastAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPlaceOfMarriage.SuspendLayout()
        CType(Me.txtCaseMarriageCounty.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCaseMarriageState.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCaseMarriageCity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtCaseDOM.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtCaseDOM.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.CaseWizard.Size = New System.Drawing.Size(751, 576)
        Me.CaseWizard.Text = "Case Interview Wizard - MA/Divorce and Family Law"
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
        Me.grpCaseOptional.Size = New System.Drawing.Size(685, 100)
        Me.grpCaseOptional.TabIndex = 1
        Me.grpCaseOptional.TabStop = False
        Me.grpCaseOptional.Text = "Case && Court Information (Optional)"
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl12.Appearance.Options.UseFont = True
        Me.LabelControl12.Location = New System.Drawing.Point(391, 24)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(115, 15)
        Me.LabelControl12.TabIndex = 4
        Me.LabelControl12.Text = "I am representing the:"
        '
        'optCaseNeither
        '
        Me.optCaseNeither.EditValue = True
        Me.optCaseNeither.Location = New System.Drawing.Point(512, 74)
        Me.optCaseNeither.Name = "optCaseNeither"
        Me.optCaseNeither.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCaseNeither.Properties.Appearance.Options.UseFont = True
        Me.optCaseNeither.Properties.Caption = "Neither"
        Me.optCaseNeither.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optCaseNeither.Properties.RadioGroupIndex = 1
        Me.optCaseNeither.Size = New System.Drawing.Size(75, 19)
        ToolTipItem1.Text = "Choose this option if you are not representing either party (e.g., in the case of" &
    " divorce mediation)."
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.optCaseNeither.SuperTip = SuperToolTip1
        Me.optCaseNeither.TabIndex = 7
        '
        'optCaseDefendant
        '
        Me.optCaseDefendant.Location = New System.Drawing.Point(512, 48)
        Me.optCaseDefendant.Name = "optCaseDefendant"
        Me.optCaseDefendant.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCaseDefendant.Properties.Appearance.Options.UseFont = True
        Me.optCaseDefendant.Properties.Caption = "Defendant (or Petitioner 2)"
        Me.optCaseDefendant.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optCaseDefendant.Properties.RadioGroupIndex = 1
        Me.optCaseDefendant.Size = New System.Drawing.Size(167, 19)
        Me.optCaseDefendant.TabIndex = 6
        Me.optCaseDefendant.TabStop = False
        '
        'optCasePlaintiff
        '
        Me.optCasePlaintiff.Location = New System.Drawing.Point(512, 22)
        Me.optCasePlaintiff.Name = "optCasePlaintiff"
        Me.optCasePlaintiff.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCasePlaintiff.Properties.Appearance.Options.UseFont = True
        Me.optCasePlaintiff.Properties.Caption = "Plaintiff (or Petitioner 1)"
        Me.optCasePlaintiff.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optCasePlaintiff.Properties.RadioGroupIndex = 1
        Me.optCasePlaintiff.Size = New System.Drawing.Size(158, 19)
        Me.optCasePlaintiff.TabIndex = 5
        Me.optCasePlaintiff.TabStop = False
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
        Me.grpCaseFolder.Location = New System.Drawing.Point(3, 277)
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
        Me.optDefaultCaseFolder.Size = New System.Drawing.Size(567, 19)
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
        Me.optCustomCaseFolder.Size = New System.Drawing.Size(567, 19)
        ToolTipTitleItem3.Text = "Custom Case Folder"
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = "You can choose where BranoBex will save the documents you create for this case (t" &
    "hey will still be visible and available in BranoBex). You can choose any folder y" &
    "ou want."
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
        ToolTipItem5.Text = "Select an attorney from your firm. This case will be assigned to the attorney you" &
    " select."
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
        Me.WizardPageChildren.Size = New System.Drawing.Size(691, 408)
        Me.WizardPageChildren.Text = "Children involved in this case"
        '
        'PanelChildrenConvertedLayout
        '
        Me.PanelChildrenConvertedLayout.AllowCustomization = False
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.lstChildren)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.txtChildName)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.txtChildAddress)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.btnClearFields)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.txtChildSSN)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.btnDeleteChild)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.optOtherAddress)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.btnSaveChild)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.optDefendantAddress)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.optPlaintiffAddress)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.cmbChildBirthState)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.txtChildBirthCountry)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.txtChildBirthCounty)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.txtChildBirthCity)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.optChildFemale)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.optChildMale)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.dtChildDOB)
        Me.PanelChildrenConvertedLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelChildrenConvertedLayout.Location = New System.Drawing.Point(0, 0)
        Me.PanelChildrenConvertedLayout.Name = "PanelChildrenConvertedLayout"
        Me.PanelChildrenConvertedLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(310, 356, 250, 350)
        Me.PanelChildrenConvertedLayout.OptionsFocus.EnableAutoTabOrder = False
        Me.PanelChildrenConvertedLayout.Root = Me.LayoutControlGroup1
        Me.PanelChildrenConvertedLayout.Size = New System.Drawing.Size(691, 408)
        Me.PanelChildrenConvertedLayout.TabIndex = 0
        '
        'lstChildren
        '
        Me.lstChildren.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstChildren.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colName})
        Me.lstChildren.FullRowSelect = True
        Me.lstChildren.HideSelection = False
        Me.lstChildren.Location = New System.Drawing.Point(453, 2)
        Me.lstChildren.Name = "lstChildren"
        Me.lstChildren.Size = New System.Drawing.Size(236, 366)
        Me.lstChildren.TabIndex = 15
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
        EditorButtonImageOptions3.Image = CType(resources.GetObject("EditorButtonImageOptions15.Image"), System.Drawing.Image)
        ToolTipTitleItem6.Text = "Choose Existing Party"
        ToolTipItem7.Appearance.Image = My.Resources.Resources.group
        ToolTipItem7.Appearance.Options.UseImage = True
        ToolTipItem7.ImageOptions.Image = My.Resources.Resources.group
        ToolTipItem7.LeftIndent = 6
        ToolTipItem7.Text = "Click to choose a party you've entered previously."
        SuperToolTip7.Items.Add(ToolTipTitleItem6)
        SuperToolTip7.Items.Add(ToolTipItem7)
        Me.txtChildName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", Nothing, SuperToolTip7, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtChildName.Properties.ReadOnly = True
        Me.txtChildName.Size = New System.Drawing.Size(350, 22)
        Me.txtChildName.StyleController = Me.PanelChildrenConvertedLayout
        ToolTipTitleItem7.Text = "Party Name"
        ToolTipItem8.LeftIndent = 6
        ToolTipItem8.Text = "Click to enter or edit the name of the party."
        SuperToolTip8.Items.Add(ToolTipTitleItem7)
        SuperToolTip8.Items.Add(ToolTipItem8)
        Me.txtChildName.SuperTip = SuperToolTip8
        Me.txtChildName.TabIndex = 0
        '
        'txtChildAddress
        '
        Me.txtChildAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChildAddress.Location = New System.Drawing.Point(94, 28)
        Me.txtChildAddress.Name = "txtChildAddress"
        Me.txtChildAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChildAddress.Properties.Appearance.Options.UseFont = True
        Me.txtChildAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions4, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtChildAddress.Properties.ReadOnly = True
        Me.txtChildAddress.Size = New System.Drawing.Size(350, 22)
        Me.txtChildAddress.StyleController = Me.PanelChildrenConvertedLayout
        ToolTipTitleItem8.Text = "Party Address"
        ToolTipItem9.LeftIndent = 6
        ToolTipItem9.Text = "Click to enter or edit the address of the party."
        SuperToolTip9.Items.Add(ToolTipTitleItem8)
        SuperToolTip9.Items.Add(ToolTipItem9)
        Me.txtChildAddress.SuperTip = SuperToolTip9
        Me.txtChildAddress.TabIndex = 1
        '
        'btnClearFields
        '
        Me.btnClearFields.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClearFields.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearFields.Appearance.Options.UseFont = True
        Me.btnClearFields.ImageOptions.Image = My.Resources.Resources.agt_action_fail_16
        Me.btnClearFields.Location = New System.Drawing.Point(2, 368)
        Me.btnClearFields.Name = "btnClearFields"
        Me.btnClearFields.Size = New System.Drawing.Size(126, 38)
        Me.btnClearFields.StyleController = Me.PanelChildrenConvertedLayout
        ToolTipTitleItem9.Appearance.Image = My.Resources.Resources.agt_action_fail_16
        ToolTipTitleItem9.Appearance.Options.UseImage = True
        ToolTipTitleItem9.ImageOptions.Image = My.Resources.Resources.agt_action_fail_16
        ToolTipTitleItem9.Text = "Clear Fields"
        ToolTipItem10.LeftIndent = 6
        ToolTipItem10.Text = "Clears the fields and canceles any changes you have made to the currently display" &
    "ed child (if any)."
        SuperToolTip10.Items.Add(ToolTipTitleItem9)
        SuperToolTip10.Items.Add(ToolTipItem10)
        Me.btnClearFields.SuperTip = SuperToolTip10
        Me.btnClearFields.TabIndex = 13
        Me.btnClearFields.Text = "Clear Fields"
        '
        'txtChildSSN
        '
        Me.txtChildSSN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChildSSN.EditValue = ""
        Me.txtChildSSN.Location = New System.Drawing.Point(2, 142)
        Me.txtChildSSN.Name = "txtChildSSN"
        Me.txtChildSSN.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChildSSN.Properties.Appearance.Options.UseFont = True
        Me.txtChildSSN.Properties.Mask.EditMask = "000-00-0000"
        Me.txtChildSSN.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Simple
        Me.txtChildSSN.Size = New System.Drawing.Size(163, 22)
        Me.txtChildSSN.StyleController = Me.PanelChildrenConvertedLayout
        Me.txtChildSSN.TabIndex = 7
        '
        'btnDeleteChild
        '
        Me.btnDeleteChild.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteChild.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteChild.Appearance.Options.UseFont = True
        Me.btnDeleteChild.ImageOptions.Image = My.Resources.Resources.cross
        Me.btnDeleteChild.Location = New System.Drawing.Point(453, 372)
        Me.btnDeleteChild.Name = "btnDeleteChild"
        Me.btnDeleteChild.Size = New System.Drawing.Size(236, 34)
        Me.btnDeleteChild.StyleController = Me.PanelChildrenConvertedLayout
        ToolTipTitleItem10.Appearance.Image = My.Resources.Resources.cross
        ToolTipTitleItem10.Appearance.Options.UseImage = True
        ToolTipTitleItem10.ImageOptions.Image = My.Resources.Resources.cross
        ToolTipTitleItem10.Text = "Delete Child"
        ToolTipItem11.LeftIndent = 6
        ToolTipItem11.Text = "Deletes the selected child (or children) permanently from this case."
        SuperToolTip11.Items.Add(ToolTipTitleItem10)
        SuperToolTip11.Items.Add(ToolTipItem11)
        Me.btnDeleteChild.SuperTip = SuperToolTip11
        Me.btnDeleteChild.TabIndex = 16
        Me.btnDeleteChild.Text = "Delete Child"
        '
        'optOtherAddress
        '
        Me.optOtherAddress.EditValue = True
        Me.optOtherAddress.Location = New System.Drawing.Point(289, 54)
        Me.optOtherAddress.Name = "optOtherAddress"
        Me.optOtherAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOtherAddress.Properties.Appearance.Options.UseFont = True
        Me.optOtherAddress.Properties.Caption = "Other"
        Me.optOtherAddress.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optOtherAddress.Properties.RadioGroupIndex = 1
        Me.optOtherAddress.Size = New System.Drawing.Size(155, 19)
        Me.optOtherAddress.StyleController = Me.PanelChildrenConvertedLayout
        Me.optOtherAddress.TabIndex = 4
        '
        'btnSaveChild
        '
        Me.btnSaveChild.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveChild.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveChild.Appearance.Options.UseFont = True
        Me.btnSaveChild.ImageOptions.Image = My.Resources.Resources.disk
        Me.btnSaveChild.Location = New System.Drawing.Point(132, 368)
        Me.btnSaveChild.Name = "btnSaveChild"
        Me.btnSaveChild.Size = New System.Drawing.Size(312, 38)
        Me.btnSaveChild.StyleController = Me.PanelChildrenConvertedLayout
        ToolTipTitleItem11.Appearance.Image = My.Resources.Resources.disk
        ToolTipTitleItem11.Appearance.Options.UseImage = True
        ToolTipTitleItem11.ImageOptions.Image = My.Resources.Resources.disk
        ToolTipTitleItem11.Text = "Save Child"
        ToolTipItem12.LeftIndent = 6
        ToolTipItem12.Text = "Saves the currently displayed child."
        SuperToolTip12.Items.Add(ToolTipTitleItem11)
        SuperToolTip12.Items.Add(ToolTipItem12)
        Me.btnSaveChild.SuperTip = SuperToolTip12
        Me.btnSaveChild.TabIndex = 14
        Me.btnSaveChild.Text = "Save Child"
        '
        'optDefendantAddress
        '
        Me.optDefendantAddress.Location = New System.Drawing.Point(191, 54)
        Me.optDefendantAddress.Name = "optDefendantAddress"
        Me.optDefendantAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDefendantAddress.Properties.Appearance.Options.UseFont = True
        Me.optDefendantAddress.Properties.Caption = "Defendant"
        Me.optDefendantAddress.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optDefendantAddress.Properties.RadioGroupIndex = 1
        Me.optDefendantAddress.Size = New System.Drawing.Size(94, 19)
        Me.optDefendantAddress.StyleController = Me.PanelChildrenConvertedLayout
        Me.optDefendantAddress.TabIndex = 3
        Me.optDefendantAddress.TabStop = False
        '
        'optPlaintiffAddress
        '
        Me.optPlaintiffAddress.Location = New System.Drawing.Point(94, 54)
        Me.optPlaintiffAddress.Name = "optPlaintiffAddress"
        Me.optPlaintiffAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPlaintiffAddress.Properties.Appearance.Options.UseFont = True
        Me.optPlaintiffAddress.Properties.Caption = "Plaintiff"
        Me.optPlaintiffAddress.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optPlaintiffAddress.Properties.RadioGroupIndex = 1
        Me.optPlaintiffAddress.Size = New System.Drawing.Size(93, 19)
        Me.optPlaintiffAddress.StyleController = Me.PanelChildrenConvertedLayout
        Me.optPlaintiffAddress.TabIndex = 2
        Me.optPlaintiffAddress.TabStop = False
        '
        'cmbChildBirthState
        '
        Me.cmbChildBirthState.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbChildBirthState.Location = New System.Drawing.Point(221, 150)
        Me.cmbChildBirthState.Name = "cmbChildBirthState"
        Me.cmbChildBirthState.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbChildBirthState.Properties.Appearance.Options.UseFont = True
        Me.cmbChildBirthState.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Down)})
        Me.cmbChildBirthState.Size = New System.Drawing.Size(220, 22)
        Me.cmbChildBirthState.StyleController = Me.PanelChildrenConvertedLayout
        Me.cmbChildBirthState.TabIndex = 11
        '
        'txtChildBirthCountry
        '
        Me.txtChildBirthCountry.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChildBirthCountry.Location = New System.Drawing.Point(221, 176)
        Me.txtChildBirthCountry.Name = "txtChildBirthCountry"
        Me.txtChildBirthCountry.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChildBirthCountry.Properties.Appearance.Options.UseFont = True
        Me.txtChildBirthCountry.Size = New System.Drawing.Size(220, 22)
        Me.txtChildBirthCountry.StyleController = Me.PanelChildrenConvertedLayout
        Me.txtChildBirthCountry.TabIndex = 12
        '
        'txtChildBirthCounty
        '
        Me.txtChildBirthCounty.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChildBirthCounty.Location = New System.Drawing.Point(221, 124)
        Me.txtChildBirthCounty.Name = "txtChildBirthCounty"
        Me.txtChildBirthCounty.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChildBirthCounty.Properties.Appearance.Options.UseFont = True
        Me.txtChildBirthCounty.Size = New System.Drawing.Size(220, 22)
        Me.txtChildBirthCounty.StyleController = Me.PanelChildrenConvertedLayout
        Me.txtChildBirthCounty.TabIndex = 10
        '
        'txtChildBirthCity
        '
        Me.txtChildBirthCity.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChildBirthCity.Location = New System.Drawing.Point(221, 98)
        Me.txtChildBirthCity.Name = "txtChildBirthCity"
        Me.txtChildBirthCity.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChildBirthCity.Properties.Appearance.Options.UseFont = True
        Me.txtChildBirthCity.Size = New System.Drawing.Size(220, 22)
        Me.txtChildBirthCity.StyleController = Me.PanelChildrenConvertedLayout
        Me.txtChildBirthCity.TabIndex = 9
        '
        'optChildFemale
        '
        Me.optChildFemale.Location = New System.Drawing.Point(67, 98)
        Me.optChildFemale.Name = "optChildFemale"
        Me.optChildFemale.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optChildFemale.Properties.Appearance.Options.UseFont = True
        Me.optChildFemale.Properties.Caption = "Female"
        Me.optChildFemale.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optChildFemale.Properties.RadioGroupIndex = 2
        Me.optChildFemale.Size = New System.Drawing.Size(95, 19)
        Me.optChildFemale.StyleController = Me.PanelChildrenConvertedLayout
        Me.optChildFemale.TabIndex = 6
        Me.optChildFemale.TabStop = False
        '
        'optChildMale
        '
        Me.optChildMale.Location = New System.Drawing.Point(5, 98)
        Me.optChildMale.Name = "optChildMale"
        Me.optChildMale.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optChildMale.Properties.Appearance.Options.UseFont = True
        Me.optChildMale.Properties.Caption = "Male"
        Me.optChildMale.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optChildMale.Properties.RadioGroupIndex = 2
        Me.optChildMale.Size = New System.Drawing.Size(58, 19)
        Me.optChildMale.StyleController = Me.PanelChildrenConvertedLayout
        Me.optChildMale.TabIndex = 5
        Me.optChildMale.TabStop = False
        '
        'dtChildDOB
        '
        Me.dtChildDOB.EditValue = Nothing
        Me.dtChildDOB.Location = New System.Drawing.Point(2, 186)
        Me.dtChildDOB.Name = "dtChildDOB"
        Me.dtChildDOB.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtChildDOB.Properties.Appearance.Options.UseFont = True
        Me.dtChildDOB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtChildDOB.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtChildDOB.Size = New System.Drawing.Size(163, 22)
        Me.dtChildDOB.StyleController = Me.PanelChildrenConvertedLayout
        Me.dtChildDOB.TabIndex = 8
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup1.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlGroup1.CustomizationFormText = "Root"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2, Me.LayoutControlItem3, Me.LayoutControlItem6, Me.LayoutControlItem7, Me.LayoutControlItem8, Me.LayoutControlItem9, Me.LayoutControlItem10, Me.LayoutControlGroup2, Me.LayoutControlGroup3, Me.EmptySpaceItem1, Me.LayoutControlItem4, Me.LayoutControlItem5, Me.LayoutControlItem11, Me.SplitterItem1})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(691, 408)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.lstChildren
        Me.LayoutControlItem1.CustomizationFormText = "lstChildrenitem"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(451, 0)
        Me.LayoutControlItem1.Name = "lstChildrenitem"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(240, 370)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.txtChildName
        Me.LayoutControlItem2.CustomizationFormText = "Name:"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem2.Name = "txtChildNameitem"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(446, 26)
        Me.LayoutControlItem2.Text = "Name:"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(89, 15)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.txtChildAddress
        Me.LayoutControlItem3.CustomizationFormText = "Address:"
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem3.Name = "txtChildAddressitem"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(446, 26)
        Me.LayoutControlItem3.Text = "Address:"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(89, 15)
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.btnDeleteChild
        Me.LayoutControlItem6.CustomizationFormText = "btnDeleteChilditem"
        Me.LayoutControlItem6.Location = New System.Drawing.Point(451, 370)
        Me.LayoutControlItem6.MaxSize = New System.Drawing.Size(0, 38)
        Me.LayoutControlItem6.MinSize = New System.Drawing.Size(98, 38)
        Me.LayoutControlItem6.Name = "btnDeleteChilditem"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(240, 38)
        Me.LayoutControlItem6.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.optOtherAddress
        Me.LayoutControlItem7.CustomizationFormText = "optOtherAddressitem"
        Me.LayoutControlItem7.Location = New System.Drawing.Point(287, 52)
        Me.LayoutControlItem7.Name = "optOtherAddressitem"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(159, 23)
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem7.TextVisible = False
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.btnSaveChild
        Me.LayoutControlItem8.CustomizationFormText = "btnSaveChilditem"
        Me.LayoutControlItem8.Location = New System.Drawing.Point(130, 366)
        Me.LayoutControlItem8.MaxSize = New System.Drawing.Size(0, 42)
        Me.LayoutControlItem8.MinSize = New System.Drawing.Size(89, 42)
        Me.LayoutControlItem8.Name = "btnSaveChilditem"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(316, 42)
        Me.LayoutControlItem8.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = False
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.optDefendantAddress
        Me.LayoutControlItem9.CustomizationFormText = "optDefendantAddressitem"
        Me.LayoutControlItem9.Location = New System.Drawing.Point(189, 52)
        Me.LayoutControlItem9.Name = "optDefendantAddressitem"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(98, 23)
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextVisible = False
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.optPlaintiffAddress
        Me.LayoutControlItem10.CustomizationFormText = "Same address as:"
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 52)
        Me.LayoutControlItem10.Name = "optPlaintiffAddressitem"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(189, 23)
        Me.LayoutControlItem10.Text = "Same address as:"
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(89, 15)
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.CustomizationFormText = "Place of Birth"
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem12, Me.LayoutControlItem13, Me.LayoutControlItem14, Me.LayoutControlItem15})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(167, 75)
        Me.LayoutControlGroup2.Name = "grpChildPOBitem"
        Me.LayoutControlGroup2.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignLocal
        Me.LayoutControlGroup2.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(279, 135)
        Me.LayoutControlGroup2.Text = "Place of Birth"
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.cmbChildBirthState
        Me.LayoutControlItem12.CustomizationFormText = "State:"
        Me.LayoutControlItem12.Location = New System.Drawing.Point(0, 52)
        Me.LayoutControlItem12.Name = "cmbChildBirthStateitem"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(273, 26)
        Me.LayoutControlItem12.Text = "State:"
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(46, 15)
        '
        'LayoutControlItem13
        '
        Me.LayoutControlItem13.Control = Me.txtChildBirthCountry
        Me.LayoutControlItem13.CustomizationFormText = "Country:"
        Me.LayoutControlItem13.Location = New System.Drawing.Point(0, 78)
        Me.LayoutControlItem13.Name = "txtChildBirthCountryitem"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(273, 33)
        Me.LayoutControlItem13.Text = "Country:"
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(46, 15)
        '
        'LayoutControlItem14
        '
        Me.LayoutControlItem14.Control = Me.txtChildBirthCounty
        Me.LayoutControlItem14.CustomizationFormText = "County:"
        Me.LayoutControlItem14.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem14.Name = "txtChildBirthCountyitem"
        Me.LayoutControlItem14.Size = New System.Drawing.Size(273, 26)
        Me.LayoutControlItem14.Text = "County:"
        Me.LayoutControlItem14.TextSize = New System.Drawing.Size(46, 15)
        '
        'LayoutControlItem15
        '
        Me.LayoutControlItem15.Control = Me.txtChildBirthCity
        Me.LayoutControlItem15.CustomizationFormText = "City:"
        Me.LayoutControlItem15.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem15.Name = "txtChildBirthCityitem"
        Me.LayoutControlItem15.Size = New System.Drawing.Size(273, 26)
        Me.LayoutControlItem15.Text = "City:"
        Me.LayoutControlItem15.TextSize = New System.Drawing.Size(46, 15)
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.CustomizationFormText = "Gender"
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem16, Me.LayoutControlItem17})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 75)
        Me.LayoutControlGroup3.Name = "grpChildGenderitem"
        Me.LayoutControlGroup3.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(167, 47)
        Me.LayoutControlGroup3.Text = "Gender"
        '
        'LayoutControlItem16
        '
        Me.LayoutControlItem16.Control = Me.optChildFemale
        Me.LayoutControlItem16.CustomizationFormText = "optChildFemaleitem"
        Me.LayoutControlItem16.Location = New System.Drawing.Point(62, 0)
        Me.LayoutControlItem16.Name = "optChildFemaleitem"
        Me.LayoutControlItem16.Size = New System.Drawing.Size(99, 23)
        Me.LayoutControlItem16.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem16.TextVisible = False
        '
        'LayoutControlItem17
        '
        Me.LayoutControlItem17.Control = Me.optChildMale
        Me.LayoutControlItem17.CustomizationFormText = "optChildMaleitem"
        Me.LayoutControlItem17.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem17.Name = "optChildMaleitem"
        Me.LayoutControlItem17.Size = New System.Drawing.Size(62, 23)
        Me.LayoutControlItem17.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem17.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.CustomizationFormText = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 210)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(446, 156)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.btnClearFields
        Me.LayoutControlItem4.CustomizationFormText = "Date of Birth:"
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 366)
        Me.LayoutControlItem4.MaxSize = New System.Drawing.Size(0, 42)
        Me.LayoutControlItem4.MinSize = New System.Drawing.Size(94, 42)
        Me.LayoutControlItem4.Name = "btnClearFieldsitem"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(130, 42)
        Me.LayoutControlItem4.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem4.Text = "Date of Birth:"
        Me.LayoutControlItem4.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.txtChildSSN
        Me.LayoutControlItem5.CustomizationFormText = "SSN:"
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 122)
        Me.LayoutControlItem5.Name = "txtChildSSNitem"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(167, 44)
        Me.LayoutControlItem5.Text = "SSN:"
        Me.LayoutControlItem5.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(89, 15)
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.dtChildDOB
        Me.LayoutControlItem11.CustomizationFormText = "Date of birth:"
        Me.LayoutControlItem11.Location = New System.Drawing.Point(0, 166)
        Me.LayoutControlItem11.Name = "dtChildDOBitem"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(167, 44)
        Me.LayoutControlItem11.Text = "Date of birth:"
        Me.LayoutControlItem11.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(89, 15)
        '
        'SplitterItem1
        '
        Me.SplitterItem1.AllowHotTrack = True
        Me.SplitterItem1.CustomizationFormText = "SplitterItem1"
        Me.SplitterItem1.Location = New System.Drawing.Point(446, 0)
        Me.SplitterItem1.Name = "SplitterItem1"
        Me.SplitterItem1.Size = New System.Drawing.Size(5, 408)
        '
        'WizardPageParties
        '
        Me.WizardPageParties.Controls.Add(Me.TabParties)
        Me.WizardPageParties.Name = "WizardPageParties"
        Me.WizardPageParties.Size = New System.Drawing.Size(691, 408)
        Me.WizardPageParties.Text = "Parties involved in this case"
        '
        'TabParties
        '
        Me.TabParties.AppearancePage.Header.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabParties.AppearancePage.Header.Options.UseFont = True
        Me.TabParties.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabParties.AppearancePage.HeaderActive.Options.UseFont = True
        Me.TabParties.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabParties.Location = New System.Drawing.Point(0, 0)
        Me.TabParties.LookAndFeel.SkinName = "Seven Classic"
        Me.TabParties.Name = "TabParties"
        Me.TabParties.SelectedTabPage = Me.PagePlaintiff
        Me.TabParties.Size = New System.Drawing.Size(691, 408)
        Me.TabParties.TabIndex = 0
        Me.TabParties.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.PagePlaintiff, Me.PageDefendant})
        '
        'PagePlaintiff
        '
        Me.PagePlaintiff.Controls.Add(Me.btnSwapPlaintiff)
        Me.PagePlaintiff.Controls.Add(Me.chkPlaintiffSameAddress)
        Me.PagePlaintiff.Controls.Add(Me.grpPartyGender)
        Me.PagePlaintiff.Controls.Add(Me.LabelControl21)
        Me.PagePlaintiff.Controls.Add(Me.dtPlaintiffDOB)
        Me.PagePlaintiff.Controls.Add(Me.txtPlaintiffSSN)
        Me.PagePlaintiff.Controls.Add(Me.LabelControl20)
        Me.PagePlaintiff.Controls.Add(Me.txtPlaintiffEmail)
        Me.PagePlaintiff.Controls.Add(Me.LabelControl19)
        Me.PagePlaintiff.Controls.Add(Me.txtPlaintiffPhone)
        Me.PagePlaintiff.Controls.Add(Me.LabelControl18)
        Me.PagePlaintiff.Controls.Add(Me.LabelControl3)
        Me.PagePlaintiff.Controls.Add(Me.txtPlaintiffAddress)
        Me.PagePlaintiff.Controls.Add(Me.txtPlaintiffName)
        Me.PagePlaintiff.Controls.Add(Me.LabelControl13)
        Me.PagePlaintiff.Controls.Add(Me.grpPlaintiffAttorney)
        Me.PagePlaintiff.ImageOptions.Image = My.Resources.Resources.user_green
        Me.PagePlaintiff.ImageOptions.Padding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.PagePlaintiff.Name = "PagePlaintiff"
        Me.PagePlaintiff.Size = New System.Drawing.Size(685, 377)
        Me.PagePlaintiff.Text = "Plaintiff (or Petitioner 1)"
        '
        'btnSwapPlaintiff
        '
        Me.btnSwapPlaintiff.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSwapPlaintiff.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSwapPlaintiff.Appearance.Options.UseFont = True
        Me.btnSwapPlaintiff.ImageOptions.Image = My.Resources.Resources.arrow_refresh
        Me.btnSwapPlaintiff.Location = New System.Drawing.Point(9, 280)
        Me.btnSwapPlaintiff.Name = "btnSwapPlaintiff"
        Me.btnSwapPlaintiff.Size = New System.Drawing.Size(194, 29)
        ToolTipTitleItem12.Appearance.Image = My.Resources.Resources.arrow_refresh
        ToolTipTitleItem12.Appearance.Options.UseImage = True
        ToolTipTitleItem12.ImageOptions.Image = My.Resources.Resources.arrow_refresh
        ToolTipTitleItem12.Text = "Swap Plaintiff && Defendant"
        ToolTipItem13.LeftIndent = 6
        ToolTipItem13.Text = "Changes the plaintiff to the defendant and the defendant to the plaintiff. "
        SuperToolTip13.Items.Add(ToolTipTitleItem12)
        SuperToolTip13.Items.Add(ToolTipItem13)
        Me.btnSwapPlaintiff.SuperTip = SuperToolTip13
        Me.btnSwapPlaintiff.TabIndex = 14
        Me.btnSwapPlaintiff.Text = "Swap Plaintiff && Defendant"
        Me.btnSwapPlaintiff.Visible = False
        '
        'chkPlaintiffSameAddress
        '
        Me.chkPlaintiffSameAddress.Location = New System.Drawing.Point(58, 63)
        Me.chkPlaintiffSameAddress.Name = "chkPlaintiffSameAddress"
        Me.chkPlaintiffSameAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPlaintiffSameAddress.Properties.Appearance.Options.UseFont = True
        Me.chkPlaintiffSameAddress.Properties.Caption = "Same address as the defendant"
        Me.chkPlaintiffSameAddress.Size = New System.Drawing.Size(353, 19)
        Me.chkPlaintiffSameAddress.TabIndex = 4
        '
        'grpPartyGender
        '
        Me.grpPartyGender.Controls.Add(Me.optPlaintiffFemale)
        Me.grpPartyGender.Controls.Add(Me.optPlaintiffMale)
        Me.grpPartyGender.Location = New System.Drawing.Point(9, 145)
        Me.grpPartyGender.Name = "grpPartyGender"
        Me.grpPartyGender.Size = New System.Drawing.Size(156, 57)
        Me.grpPartyGender.TabIndex = 13
        Me.grpPartyGender.TabStop = False
        Me.grpPartyGender.Text = "Gender"
        '
        'optPlaintiffFemale
        '
        Me.optPlaintiffFemale.Location = New System.Drawing.Point(79, 22)
        Me.optPlaintiffFemale.Name = "optPlaintiffFemale"
        Me.optPlaintiffFemale.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPlaintiffFemale.Properties.Appearance.Options.UseFont = True
        Me.optPlaintiffFemale.Properties.Caption = "Female"
        Me.optPlaintiffFemale.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optPlaintiffFemale.Properties.RadioGroupIndex = 1
        Me.optPlaintiffFemale.Size = New System.Drawing.Size(72, 19)
        Me.optPlaintiffFemale.TabIndex = 1
        Me.optPlaintiffFemale.TabStop = False
        '
        'optPlaintiffMale
        '
        Me.optPlaintiffMale.Location = New System.Drawing.Point(11, 22)
        Me.optPlaintiffMale.Name = "optPlaintiffMale"
        Me.optPlaintiffMale.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPlaintiffMale.Properties.Appearance.Options.UseFont = True
        Me.optPlaintiffMale.Properties.Caption = "Male"
        Me.optPlaintiffMale.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optPlaintiffMale.Properties.RadioGroupIndex = 1
        Me.optPlaintiffMale.Size = New System.Drawing.Size(58, 19)
        Me.optPlaintiffMale.TabIndex = 0
        Me.optPlaintiffMale.TabStop = False
        '
        'LabelControl21
        '
        Me.LabelControl21.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl21.Appearance.Options.UseFont = True
        Me.LabelControl21.Location = New System.Drawing.Point(198, 120)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(69, 15)
        Me.LabelControl21.TabIndex = 11
        Me.LabelControl21.Text = "Date of Birth:"
        '
        'dtPlaintiffDOB
        '
        Me.dtPlaintiffDOB.EditValue = Nothing
        Me.dtPlaintiffDOB.Location = New System.Drawing.Point(282, 117)
        Me.dtPlaintiffDOB.Name = "dtPlaintiffDOB"
        Me.dtPlaintiffDOB.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtPlaintiffDOB.Properties.Appearance.Options.UseFont = True
        Me.dtPlaintiffDOB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtPlaintiffDOB.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtPlaintiffDOB.Size = New System.Drawing.Size(138, 22)
        Me.dtPlaintiffDOB.TabIndex = 12
        '
        'txtPlaintiffSSN
        '
        Me.txtPlaintiffSSN.Location = New System.Drawing.Point(60, 117)
        Me.txtPlaintiffSSN.Name = "txtPlaintiffSSN"
        Me.txtPlaintiffSSN.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPlaintiffSSN.Properties.Appearance.Options.UseFont = True
        Me.txtPlaintiffSSN.Properties.Mask.EditMask = "000-00-0000"
        Me.txtPlaintiffSSN.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Simple
        Me.txtPlaintiffSSN.Size = New System.Drawing.Size(132, 22)
        Me.txtPlaintiffSSN.TabIndex = 10
        '
        'LabelControl20
        '
        Me.LabelControl20.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl20.Appearance.Options.UseFont = True
        Me.LabelControl20.Location = New System.Drawing.Point(9, 120)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(24, 15)
        Me.LabelControl20.TabIndex = 9
        Me.LabelControl20.Text = "SSN:"
        '
        'txtPlaintiffEmail
        '
        Me.txtPlaintiffEmail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPlaintiffEmail.Location = New System.Drawing.Point(237, 89)
        Me.txtPlaintiffEmail.Name = "txtPlaintiffEmail"
        Me.txtPlaintiffEmail.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPlaintiffEmail.Properties.Appearance.Options.UseFont = True
        Me.txtPlaintiffEmail.Size = New System.Drawing.Size(445, 22)
        Me.txtPlaintiffEmail.TabIndex = 8
        '
        'LabelControl19
        '
        Me.LabelControl19.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl19.Appearance.Options.UseFont = True
        Me.LabelControl19.Location = New System.Drawing.Point(198, 92)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(32, 15)
        Me.LabelControl19.TabIndex = 7
        Me.LabelControl19.Text = "Email:"
        '
        'txtPlaintiffPhone
        '
        Me.txtPlaintiffPhone.Location = New System.Drawing.Point(60, 89)
        Me.txtPlaintiffPhone.Name = "txtPlaintiffPhone"
        Me.txtPlaintiffPhone.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPlaintiffPhone.Properties.Appearance.Options.UseFont = True
        Me.txtPlaintiffPhone.Size = New System.Drawing.Size(132, 22)
        Me.txtPlaintiffPhone.TabIndex = 6
        '
        'LabelControl18
        '
        Me.LabelControl18.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl18.Appearance.Options.UseFont = True
        Me.LabelControl18.Location = New System.Drawing.Point(9, 92)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(37, 15)
        Me.LabelControl18.TabIndex = 5
        Me.LabelControl18.Text = "Phone:"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(9, 38)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(45, 15)
        Me.LabelControl3.TabIndex = 2
        Me.LabelControl3.Text = "Address:"
        '
        'txtPlaintiffAddress
        '
        Me.txtPlaintiffAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPlaintiffAddress.Location = New System.Drawing.Point(60, 35)
        Me.txtPlaintiffAddress.Name = "txtPlaintiffAddress"
        Me.txtPlaintiffAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPlaintiffAddress.Properties.Appearance.Options.UseFont = True
        Me.txtPlaintiffAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions5, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject17, SerializableAppearanceObject18, SerializableAppearanceObject19, SerializableAppearanceObject20, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtPlaintiffAddress.Properties.ReadOnly = True
        Me.txtPlaintiffAddress.Size = New System.Drawing.Size(622, 22)
        ToolTipTitleItem13.Text = "Party Address"
        ToolTipItem14.LeftIndent = 6
        ToolTipItem14.Text = "Click to enter or edit the address of the party."
        SuperToolTip14.Items.Add(ToolTipTitleItem13)
        SuperToolTip14.Items.Add(ToolTipItem14)
        Me.txtPlaintiffAddress.SuperTip = SuperToolTip14
        Me.txtPlaintiffAddress.TabIndex = 3
        '
        'txtPlaintiffName
        '
        Me.txtPlaintiffName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPlaintiffName.Location = New System.Drawing.Point(60, 7)
        Me.txtPlaintiffName.Name = "txtPlaintiffName"
        Me.txtPlaintiffName.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPlaintiffName.Properties.Appearance.Options.UseFont = True
        EditorButtonImageOptions7.Image = CType(resources.GetObject("EditorButtonImageOptions11.Image"), System.Drawing.Image)
        ToolTipTitleItem14.Text = "Choose Existing Party"
        ToolTipItem15.Appearance.Image = My.Resources.Resources.group
        ToolTipItem15.Appearance.Options.UseImage = True
        ToolTipItem15.ImageOptions.Image = My.Resources.Resources.group
        ToolTipItem15.LeftIndent = 6
        ToolTipItem15.Text = "Click to choose a party you've entered previously."
        SuperToolTip15.Items.Add(ToolTipTitleItem14)
        SuperToolTip15.Items.Add(ToolTipItem15)
        Me.txtPlaintiffName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions6, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject21, SerializableAppearanceObject22, SerializableAppearanceObject23, SerializableAppearanceObject24, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions7, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject25, SerializableAppearanceObject26, SerializableAppearanceObject27, SerializableAppearanceObject28, "", Nothing, SuperToolTip15, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtPlaintiffName.Properties.ReadOnly = True
        Me.txtPlaintiffName.Size = New System.Drawing.Size(622, 22)
        ToolTipTitleItem15.Text = "Party Name"
        ToolTipItem16.LeftIndent = 6
        ToolTipItem16.Text = "Click to enter or edit the name of the party."
        SuperToolTip16.Items.Add(ToolTipTitleItem15)
        SuperToolTip16.Items.Add(ToolTipItem16)
        Me.txtPlaintiffName.SuperTip = SuperToolTip16
        Me.txtPlaintiffName.TabIndex = 1
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl13.Appearance.Options.UseFont = True
        Me.LabelControl13.Location = New System.Drawing.Point(9, 10)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(35, 15)
        Me.LabelControl13.TabIndex = 0
        Me.LabelControl13.Text = "Name:"
        '
        'grpPlaintiffAttorney
        '
        Me.grpPlaintiffAttorney.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpPlaintiffAttorney.Controls.Add(Me.txtPlaintiffAttorney)
        Me.grpPlaintiffAttorney.Location = New System.Drawing.Point(3, 326)
        Me.grpPlaintiffAttorney.Name = "grpPlaintiffAttorney"
        Me.grpPlaintiffAttorney.Size = New System.Drawing.Size(679, 55)
        Me.grpPlaintiffAttorney.TabIndex = 15
        Me.grpPlaintiffAttorney.TabStop = False
        Me.grpPlaintiffAttorney.Text = "Attorney representing this party"
        '
        'txtPlaintiffAttorney
        '
        Me.txtPlaintiffAttorney.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPlaintiffAttorney.Location = New System.Drawing.Point(6, 22)
        Me.txtPlaintiffAttorney.Name = "txtPlaintiffAttorney"
        Me.txtPlaintiffAttorney.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPlaintiffAttorney.Properties.Appearance.Options.UseFont = True
        Me.txtPlaintiffAttorney.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Choose...", -1, True, True, False, EditorButtonImageOptions8, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject29, SerializableAppearanceObject30, SerializableAppearanceObject31, SerializableAppearanceObject32, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtPlaintiffAttorney.Properties.ReadOnly = True
        Me.txtPlaintiffAttorney.Size = New System.Drawing.Size(670, 22)
        ToolTipTitleItem16.Text = "Attorney Representing this Party"
        ToolTipItem17.LeftIndent = 6
        ToolTipItem17.Text = "Click the ""Choose"" button to select the attorney (if any) that is representing t" &
    "his party in this case."
        SuperToolTip17.Items.Add(ToolTipTitleItem16)
        SuperToolTip17.Items.Add(ToolTipItem17)
        Me.txtPlaintiffAttorney.SuperTip = SuperToolTip17
        Me.txtPlaintiffAttorney.TabIndex = 0
        '
        'PageDefendant
        '
        Me.PageDefendant.Controls.Add(Me.btnSwapDefendant)
        Me.PageDefendant.Controls.Add(Me.chkDefendantSameAddress)
        Me.PageDefendant.Controls.Add(Me.grpDefendantGender)
        Me.PageDefendant.Controls.Add(Me.LabelControl14)
        Me.PageDefendant.Controls.Add(Me.dtDefendantDOB)
        Me.PageDefendant.Controls.Add(Me.txtDefendantSSN)
        Me.PageDefendant.Controls.Add(Me.LabelControl15)
        Me.PageDefendant.Controls.Add(Me.txtDefendantEmail)
        Me.PageDefendant.Controls.Add(Me.LabelControl16)
        Me.PageDefendant.Controls.Add(Me.txtDefendantPhone)
        Me.PageDefendant.Controls.Add(Me.LabelControl17)
        Me.PageDefendant.Controls.Add(Me.LabelControl22)
        Me.PageDefendant.Controls.Add(Me.txtDefendantAddress)
        Me.PageDefendant.Controls.Add(Me.txtDefendantName)
        Me.PageDefendant.Controls.Add(Me.LabelControl23)
        Me.PageDefendant.Controls.Add(Me.grpDefendantAttorney)
        Me.PageDefendant.ImageOptions.Image = My.Resources.Resources.user
        Me.PageDefendant.ImageOptions.Padding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.PageDefendant.Name = "PageDefendant"
        Me.PageDefendant.Size = New System.Drawing.Size(685, 377)
        Me.PageDefendant.Text = "Defendant (or Petitioner 2)"
        '
        'btnSwapDefendant
        '
        Me.btnSwapDefendant.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSwapDefendant.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSwapDefendant.Appearance.Options.UseFont = True
        Me.btnSwapDefendant.ImageOptions.Image = My.Resources.Resources.arrow_refresh
        Me.btnSwapDefendant.Location = New System.Drawing.Point(9, 287)
        Me.btnSwapDefendant.Name = "btnSwapDefendant"
        Me.btnSwapDefendant.Size = New System.Drawing.Size(194, 29)
        ToolTipTitleItem17.Appearance.Image = My.Resources.Resources.arrow_refresh
        ToolTipTitleItem17.Appearance.Options.UseImage = True
        ToolTipTitleItem17.ImageOptions.Image = My.Resources.Resources.arrow_refresh
        ToolTipTitleItem17.Text = "Swap Plaintiff && Defendant"
        ToolTipItem18.LeftIndent = 6
        ToolTipItem18.Text = "Changes the plaintiff to the defendant and the defendant to the plaintiff. "
        SuperToolTip18.Items.Add(ToolTipTitleItem17)
        SuperToolTip18.Items.Add(ToolTipItem18)
        Me.btnSwapDefendant.SuperTip = SuperToolTip18
        Me.btnSwapDefendant.TabIndex = 14
        Me.btnSwapDefendant.Text = "Swap Plaintiff && Defendant"
        Me.btnSwapDefendant.Visible = False
        '
        'chkDefendantSameAddress
        '
        Me.chkDefendantSameAddress.Location = New System.Drawing.Point(58, 63)
        Me.chkDefendantSameAddress.Name = "chkDefendantSameAddress"
        Me.chkDefendantSameAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDefendantSameAddress.Properties.Appearance.Options.UseFont = True
        Me.chkDefendantSameAddress.Properties.Caption = "Same address as the plaintiff"
        Me.chkDefendantSameAddress.Size = New System.Drawing.Size(353, 19)
        Me.chkDefendantSameAddress.TabIndex = 4
        '
        'grpDefendantGender
        '
        Me.grpDefendantGender.Controls.Add(Me.optDefendantFemale)
        Me.grpDefendantGender.Controls.Add(Me.optDefendantMale)
        Me.grpDefendantGender.Location = New System.Drawing.Point(9, 145)
        Me.grpDefendantGender.Name = "grpDefendantGender"
        Me.grpDefendantGender.Size = New System.Drawing.Size(156, 57)
        Me.grpDefendantGender.TabIndex = 13
        Me.grpDefendantGender.TabStop = False
        Me.grpDefendantGender.Text = "Gender"
        '
        'optDefendantFemale
        '
        Me.optDefendantFemale.Location = New System.Drawing.Point(79, 22)
        Me.optDefendantFemale.Name = "optDefendantFemale"
        Me.optDefendantFemale.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDefendantFemale.Properties.Appearance.Options.UseFont = True
        Me.optDefendantFemale.Properties.Caption = "Female"
        Me.optDefendantFemale.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optDefendantFemale.Properties.RadioGroupIndex = 1
        Me.optDefendantFemale.Size = New System.Drawing.Size(72, 19)
        Me.optDefendantFemale.TabIndex = 1
        Me.optDefendantFemale.TabStop = False
        '
        'optDefendantMale
        '
        Me.optDefendantMale.Location = New System.Drawing.Point(11, 22)
        Me.optDefendantMale.Name = "optDefendantMale"
        Me.optDefendantMale.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDefendantMale.Properties.Appearance.Options.UseFont = True
        Me.optDefendantMale.Properties.Caption = "Male"
        Me.optDefendantMale.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optDefendantMale.Properties.RadioGroupIndex = 1
        Me.optDefendantMale.Size = New System.Drawing.Size(58, 19)
        Me.optDefendantMale.TabIndex = 0
        Me.optDefendantMale.TabStop = False
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl14.Appearance.Options.UseFont = True
        Me.LabelControl14.Location = New System.Drawing.Point(198, 120)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(69, 15)
        Me.LabelControl14.TabIndex = 11
        Me.LabelControl14.Text = "Date of Birth:"
        '
        'dtDefendantDOB
        '
        Me.dtDefendantDOB.EditValue = Nothing
        Me.dtDefendantDOB.Location = New System.Drawing.Point(282, 117)
        Me.dtDefendantDOB.Name = "dtDefendantDOB"
        Me.dtDefendantDOB.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDefendantDOB.Properties.Appearance.Options.UseFont = True
        Me.dtDefendantDOB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtDefendantDOB.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtDefendantDOB.Size = New System.Drawing.Size(138, 22)
        Me.dtDefendantDOB.TabIndex = 12
        '
        'txtDefendantSSN
        '
        Me.txtDefendantSSN.Location = New System.Drawing.Point(60, 117)
        Me.txtDefendantSSN.Name = "txtDefendantSSN"
        Me.txtDefendantSSN.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDefendantSSN.Properties.Appearance.Options.UseFont = True
        Me.txtDefendantSSN.Properties.Mask.EditMask = "000-00-0000"
        Me.txtDefendantSSN.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Simple
        Me.txtDefendantSSN.Size = New System.Drawing.Size(132, 22)
        Me.txtDefendantSSN.TabIndex = 10
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl15.Appearance.Options.UseFont = True
        Me.LabelControl15.Location = New System.Drawing.Point(9, 120)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(24, 15)
        Me.LabelControl15.TabIndex = 9
        Me.LabelControl15.Text = "SSN:"
        '
        'txtDefendantEmail
        '
        Me.txtDefendantEmail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefendantEmail.Location = New System.Drawing.Point(237, 89)
        Me.txtDefendantEmail.Name = "txtDefendantEmail"
        Me.txtDefendantEmail.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDefendantEmail.Properties.Appearance.Options.UseFont = True
        Me.txtDefendantEmail.Size = New System.Drawing.Size(445, 22)
        Me.txtDefendantEmail.TabIndex = 8
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl16.Appearance.Options.UseFont = True
        Me.LabelControl16.Location = New System.Drawing.Point(198, 92)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(32, 15)
        Me.LabelControl16.TabIndex = 7
        Me.LabelControl16.Text = "Email:"
        '
        'txtDefendantPhone
        '
        Me.txtDefendantPhone.Location = New System.Drawing.Point(60, 89)
        Me.txtDefendantPhone.Name = "txtDefendantPhone"
        Me.txtDefendantPhone.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDefendantPhone.Properties.Appearance.Options.UseFont = True
        Me.txtDefendantPhone.Size = New System.Drawing.Size(132, 22)
        Me.txtDefendantPhone.TabIndex = 6
        '
        'LabelControl17
        '
        Me.LabelControl17.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl17.Appearance.Options.UseFont = True
        Me.LabelControl17.Location = New System.Drawing.Point(9, 92)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(37, 15)
        Me.LabelControl17.TabIndex = 5
        Me.LabelControl17.Text = "Phone:"
        '
        'LabelControl22
        '
        Me.LabelControl22.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl22.Appearance.Options.UseFont = True
        Me.LabelControl22.Location = New System.Drawing.Point(9, 38)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(45, 15)
        Me.LabelControl22.TabIndex = 2
        Me.LabelControl22.Text = "Address:"
        '
        'txtDefendantAddress
        '
        Me.txtDefendantAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefendantAddress.Location = New System.Drawing.Point(60, 35)
        Me.txtDefendantAddress.Name = "txtDefendantAddress"
        Me.txtDefendantAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDefendantAddress.Properties.Appearance.Options.UseFont = True
        Me.txtDefendantAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions9, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject33, SerializableAppearanceObject34, SerializableAppearanceObject35, SerializableAppearanceObject36, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtDefendantAddress.Properties.ReadOnly = True
        Me.txtDefendantAddress.Size = New System.Drawing.Size(622, 22)
        ToolTipTitleItem18.Text = "Party Address"
        ToolTipItem19.LeftIndent = 6
        ToolTipItem19.Text = "Click to enter or edit the address of the party."
        SuperToolTip19.Items.Add(ToolTipTitleItem18)
        SuperToolTip19.Items.Add(ToolTipItem19)
        Me.txtDefendantAddress.SuperTip = SuperToolTip19
        Me.txtDefendantAddress.TabIndex = 3
        '
        'txtDefendantName
        '
        Me.txtDefendantName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefendantName.Location = New System.Drawing.Point(60, 7)
        Me.txtDefendantName.Name = "txtDefendantName"
        Me.txtDefendantName.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDefendantName.Properties.Appearance.Options.UseFont = True
        EditorButtonImageOptions11.Image = CType(resources.GetObject("EditorButtonImageOptions9.Image"), System.Drawing.Image)
        ToolTipTitleItem19.Text = "Choose Existing Party"
        ToolTipItem20.Appearance.Image = My.Resources.Resources.group
        ToolTipItem20.Appearance.Options.UseImage = True
        ToolTipItem20.ImageOptions.Image = My.Resources.Resources.group
        ToolTipItem20.LeftIndent = 6
        ToolTipItem20.Text = "Click to choose a party you've entered previously."
        SuperToolTip20.Items.Add(ToolTipTitleItem19)
        SuperToolTip20.Items.Add(ToolTipItem20)
        Me.txtDefendantName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions10, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject37, SerializableAppearanceObject38, SerializableAppearanceObject39, SerializableAppearanceObject40, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions11, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject41, SerializableAppearanceObject42, SerializableAppearanceObject43, SerializableAppearanceObject44, "", Nothing, SuperToolTip20, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtDefendantName.Properties.ReadOnly = True
        Me.txtDefendantName.Size = New System.Drawing.Size(622, 22)
        ToolTipTitleItem20.Text = "Party Name"
        ToolTipItem21.LeftIndent = 6
        ToolTipItem21.Text = "Click to enter or edit the name of the party."
        SuperToolTip21.Items.Add(ToolTipTitleItem20)
        SuperToolTip21.Items.Add(ToolTipItem21)
        Me.txtDefendantName.SuperTip = SuperToolTip21
        Me.txtDefendantName.TabIndex = 1
        '
        'LabelControl23
        '
        Me.LabelControl23.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl23.Appearance.Options.UseFont = True
        Me.LabelControl23.Location = New System.Drawing.Point(9, 10)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(35, 15)
        Me.LabelControl23.TabIndex = 0
        Me.LabelControl23.Text = "Name:"
        '
        'grpDefendantAttorney
        '
        Me.grpDefendantAttorney.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpDefendantAttorney.Controls.Add(Me.txtDefendantAttorney)
        Me.grpDefendantAttorney.Location = New System.Drawing.Point(3, 326)
        Me.grpDefendantAttorney.Name = "grpDefendantAttorney"
        Me.grpDefendantAttorney.Size = New System.Drawing.Size(679, 55)
        Me.grpDefendantAttorney.TabIndex = 15
        Me.grpDefendantAttorney.TabStop = False
        Me.grpDefendantAttorney.Text = "Attorney representing this party"
        '
        'txtDefendantAttorney
        '
        Me.txtDefendantAttorney.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefendantAttorney.Location = New System.Drawing.Point(6, 22)
        Me.txtDefendantAttorney.Name = "txtDefendantAttorney"
        Me.txtDefendantAttorney.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDefendantAttorney.Properties.Appearance.Options.UseFont = True
        Me.txtDefendantAttorney.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Choose...", -1, True, True, False, EditorButtonImageOptions12, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject45, SerializableAppearanceObject46, SerializableAppearanceObject47, SerializableAppearanceObject48, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtDefendantAttorney.Properties.ReadOnly = True
        Me.txtDefendantAttorney.Size = New System.Drawing.Size(670, 22)
        ToolTipTitleItem21.Text = "Attorney Representing this Party"
        ToolTipItem22.LeftIndent = 6
        ToolTipItem22.Text = "Click the ""Choose"" button to select the attorney (if any) that is representing t" &
    "his party in this case."
        SuperToolTip22.Items.Add(ToolTipTitleItem21)
        SuperToolTip22.Items.Add(ToolTipItem22)
        Me.txtDefendantAttorney.SuperTip = SuperToolTip22
        Me.txtDefendantAttorney.TabIndex = 0
        '
        'WizardPageMarriage
        '
        Me.WizardPageMarriage.Controls.Add(Me.GroupBox2)
        Me.WizardPageMarriage.Controls.Add(Me.grpPlaceOfMarriage)
        Me.WizardPageMarriage.Controls.Add(Me.dtCaseDOM)
        Me.WizardPageMarriage.Controls.Add(Me.LabelControl35)
        Me.WizardPageMarriage.Name = "WizardPageMarriage"
        Me.WizardPageMarriage.Size = New System.Drawing.Size(691, 408)
        Me.WizardPageMarriage.Text = "Marriage Information"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.dtServiceDate)
        Me.GroupBox2.Controls.Add(Me.LabelControl4)
        Me.GroupBox2.Controls.Add(Me.optCaseMarriedOther)
        Me.GroupBox2.Controls.Add(Me.optCaseMarriedDefendant)
        Me.GroupBox2.Controls.Add(Me.optCaseMarriedPlaintiff)
        Me.GroupBox2.Controls.Add(Me.LabelControl41)
        Me.GroupBox2.Controls.Add(Me.dtCaseDLL)
        Me.GroupBox2.Controls.Add(Me.LabelControl40)
        Me.GroupBox2.Controls.Add(Me.txtCaseMarriedLastAddress)
        Me.GroupBox2.Location = New System.Drawing.Point(261, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(427, 140)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Address Parties Last Lived Together"
        '
        'dtServiceDate
        '
        Me.dtServiceDate.EditValue = Nothing
        Me.dtServiceDate.Location = New System.Drawing.Point(205, 101)
        Me.dtServiceDate.Name = "dtServiceDate"
        Me.dtServiceDate.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtServiceDate.Properties.Appearance.Options.UseFont = True
        Me.dtServiceDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtServiceDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtServiceDate.Size = New System.Drawing.Size(119, 22)
        Me.dtServiceDate.TabIndex = 8
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(6, 104)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(193, 15)
        Me.LabelControl4.TabIndex = 7
        Me.LabelControl4.Text = "Date of service of divorce complaint:"
        '
        'optCaseMarriedOther
        '
        Me.optCaseMarriedOther.EditValue = True
        Me.optCaseMarriedOther.Location = New System.Drawing.Point(281, 50)
        Me.optCaseMarriedOther.Name = "optCaseMarriedOther"
        Me.optCaseMarriedOther.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCaseMarriedOther.Properties.Appearance.Options.UseFont = True
        Me.optCaseMarriedOther.Properties.Caption = "Other"
        Me.optCaseMarriedOther.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optCaseMarriedOther.Properties.RadioGroupIndex = 1
        Me.optCaseMarriedOther.Size = New System.Drawing.Size(75, 19)
        Me.optCaseMarriedOther.TabIndex = 4
        '
        'optCaseMarriedDefendant
        '
        Me.optCaseMarriedDefendant.Location = New System.Drawing.Point(189, 50)
        Me.optCaseMarriedDefendant.Name = "optCaseMarriedDefendant"
        Me.optCaseMarriedDefendant.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCaseMarriedDefendant.Properties.Appearance.Options.UseFont = True
        Me.optCaseMarriedDefendant.Properties.Caption = "Defendant"
        Me.optCaseMarriedDefendant.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optCaseMarriedDefendant.Properties.RadioGroupIndex = 1
        Me.optCaseMarriedDefendant.Size = New System.Drawing.Size(86, 19)
        Me.optCaseMarriedDefendant.TabIndex = 3
        Me.optCaseMarriedDefendant.TabStop = False
        '
        'optCaseMarriedPlaintiff
        '
        Me.optCaseMarriedPlaintiff.Location = New System.Drawing.Point(108, 50)
        Me.optCaseMarriedPlaintiff.Name = "optCaseMarriedPlaintiff"
        Me.optCaseMarriedPlaintiff.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCaseMarriedPlaintiff.Properties.Appearance.Options.UseFont = True
        Me.optCaseMarriedPlaintiff.Properties.Caption = "Plaintiff"
        Me.optCaseMarriedPlaintiff.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optCaseMarriedPlaintiff.Properties.RadioGroupIndex = 1
        Me.optCaseMarriedPlaintiff.Size = New System.Drawing.Size(75, 19)
        Me.optCaseMarriedPlaintiff.TabIndex = 2
        Me.optCaseMarriedPlaintiff.TabStop = False
        '
        'LabelControl41
        '
        Me.LabelControl41.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl41.Appearance.Options.UseFont = True
        Me.LabelControl41.Location = New System.Drawing.Point(6, 53)
        Me.LabelControl41.Name = "LabelControl41"
        Me.LabelControl41.Size = New System.Drawing.Size(89, 15)
        Me.LabelControl41.TabIndex = 1
        Me.LabelControl41.Text = "Same address as:"
        '
        'dtCaseDLL
        '
        Me.dtCaseDLL.EditValue = Nothing
        Me.dtCaseDLL.Location = New System.Drawing.Point(191, 76)
        Me.dtCaseDLL.Name = "dtCaseDLL"
        Me.dtCaseDLL.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtCaseDLL.Properties.Appearance.Options.UseFont = True
        Me.dtCaseDLL.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtCaseDLL.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtCaseDLL.Size = New System.Drawing.Size(119, 22)
        Me.dtCaseDLL.TabIndex = 6
        '
        'LabelControl40
        '
        Me.LabelControl40.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl40.Appearance.Options.UseFont = True
        Me.LabelControl40.Location = New System.Drawing.Point(6, 79)
        Me.LabelControl40.Name = "LabelControl40"
        Me.LabelControl40.Size = New System.Drawing.Size(162, 15)
        Me.LabelControl40.TabIndex = 5
        Me.LabelControl40.Text = "Date parties last lived together:"
        '
        'txtCaseMarriedLastAddress
        '
        Me.txtCaseMarriedLastAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCaseMarriedLastAddress.Location = New System.Drawing.Point(6, 22)
        Me.txtCaseMarriedLastAddress.Name = "txtCaseMarriedLastAddress"
        Me.txtCaseMarriedLastAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCaseMarriedLastAddress.Properties.Appearance.Options.UseFont = True
        Me.txtCaseMarriedLastAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions13, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject49, SerializableAppearanceObject50, SerializableAppearanceObject51, SerializableAppearanceObject52, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtCaseMarriedLastAddress.Properties.ReadOnly = True
        Me.txtCaseMarriedLastAddress.Size = New System.Drawing.Size(415, 22)
        Me.txtCaseMarriedLastAddress.TabIndex = 0
        '
        'grpPlaceOfMarriage
        '
        Me.grpPlaceOfMarriage.BackColor = System.Drawing.Color.Transparent
        Me.grpPlaceOfMarriage.Controls.Add(Me.txtCaseMarriageCounty)
        Me.grpPlaceOfMarriage.Controls.Add(Me.LabelControl39)
        Me.grpPlaceOfMarriage.Controls.Add(Me.cmbCaseMarriageState)
        Me.grpPlaceOfMarriage.Controls.Add(Me.LabelControl38)
        Me.grpPlaceOfMarriage.Controls.Add(Me.txtCaseMarriageCity)
        Me.grpPlaceOfMarriage.Controls.Add(Me.LabelControl37)
        Me.grpPlaceOfMarriage.Location = New System.Drawing.Point(3, 31)
        Me.grpPlaceOfMarriage.Name = "grpPlaceOfMarriage"
        Me.grpPlaceOfMarriage.Size = New System.Drawing.Size(252, 115)
        Me.grpPlaceOfMarriage.TabIndex = 4
        Me.grpPlaceOfMarriage.TabStop = False
        Me.grpPlaceOfMarriage.Text = "Place of Marriage"
        '
        'txtCaseMarriageCounty
        '
        Me.txtCaseMarriageCounty.Location = New System.Drawing.Point(62, 76)
        Me.txtCaseMarriageCounty.Name = "txtCaseMarriageCounty"
        Me.txtCaseMarriageCounty.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCaseMarriageCounty.Properties.Appearance.Options.UseFont = True
        Me.txtCaseMarriageCounty.Size = New System.Drawing.Size(170, 22)
        ToolTipItem23.Text = "If the parties were married outside the US, enter the name of the country here ins" &
    "tead."
        SuperToolTip23.Items.Add(ToolTipItem23)
        Me.txtCaseMarriageCounty.SuperTip = SuperToolTip23
        Me.txtCaseMarriageCounty.TabIndex = 5
        '
        'LabelControl39
        '
        Me.LabelControl39.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl39.Appearance.Options.UseFont = True
        Me.LabelControl39.Location = New System.Drawing.Point(14, 79)
        Me.LabelControl39.Name = "LabelControl39"
        Me.LabelControl39.Size = New System.Drawing.Size(42, 15)
        Me.LabelControl39.TabIndex = 4
        Me.LabelControl39.Text = "County:"
        '
        'cmbCaseMarriageState
        '
        Me.cmbCaseMarriageState.Location = New System.Drawing.Point(62, 48)
        Me.cmbCaseMarriageState.Name = "cmbCaseMarriageState"
        Me.cmbCaseMarriageState.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCaseMarriageState.Properties.Appearance.Options.UseFont = True
        Me.cmbCaseMarriageState.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Down)})
        Me.cmbCaseMarriageState.Size = New System.Drawing.Size(170, 22)
        Me.cmbCaseMarriageState.TabIndex = 3
        '
        'LabelControl38
        '
        Me.LabelControl38.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl38.Appearance.Options.UseFont = True
        Me.LabelControl38.Location = New System.Drawing.Point(14, 51)
        Me.LabelControl38.Name = "LabelControl38"
        Me.LabelControl38.Size = New System.Drawing.Size(29, 15)
        Me.LabelControl38.TabIndex = 2
        Me.LabelControl38.Text = "State:"
        '
        'txtCaseMarriageCity
        '
        Me.txtCaseMarriageCity.Location = New System.Drawing.Point(62, 20)
        Me.txtCaseMarriageCity.Name = "txtCaseMarriageCity"
        Me.txtCaseMarriageCity.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCaseMarriageCity.Properties.Appearance.Options.UseFont = True
        Me.txtCaseMarriageCity.Size = New System.Drawing.Size(170, 22)
        Me.txtCaseMarriageCity.TabIndex = 1
        '
        'LabelControl37
        '
        Me.LabelControl37.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl37.Appearance.Options.UseFont = True
        Me.LabelControl37.Location = New System.Drawing.Point(14, 23)
        Me.LabelControl37.Name = "LabelControl37"
        Me.LabelControl37.Size = New System.Drawing.Size(24, 15)
        Me.LabelControl37.TabIndex = 0
        Me.LabelControl37.Text = "City:"
        '
        'dtCaseDOM
        '
        Me.dtCaseDOM.EditValue = Nothing
        Me.dtCaseDOM.Location = New System.Drawing.Point(111, 3)
        Me.dtCaseDOM.Name = "dtCaseDOM"
        Me.dtCaseDOM.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtCaseDOM.Properties.Appearance.Options.UseFont = True
        Me.dtCaseDOM.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtCaseDOM.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtCaseDOM.Size = New System.Drawing.Size(144, 22)
        Me.dtCaseDOM.TabIndex = 1
        '
        'LabelControl35
        '
        Me.LabelControl35.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl35.Appearance.Options.UseFont = True
        Me.LabelControl35.Location = New System.Drawing.Point(3, 6)
        Me.LabelControl35.Name = "LabelControl35"
        Me.LabelControl35.Size = New System.Drawing.Size(91, 15)
        Me.LabelControl35.TabIndex = 0
        Me.LabelControl35.Text = "Date of marriage:"
        '
        'tipWizard
        '
        Me.tipWizard.IsBalloon = True
        '
        'frmMADivorce
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(751, 576)
        Me.Controls.Add(Me.CaseWizard)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(767, 608)
        Me.Name = "frmMADivorce"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "New Case - MA/Divorce and Family Law"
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
        CType(Me.txtChildName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChildAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChildSSN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optOtherAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optDefendantAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optPlaintiffAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbChildBirthState.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChildBirthCountry.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChildBirthCounty.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChildBirthCity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optChildFemale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optChildMale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtChildDOB.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtChildDOB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardPageParties.ResumeLayout(False)
        CType(Me.TabParties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabParties.ResumeLayout(False)
        Me.PagePlaintiff.ResumeLayout(False)
        Me.PagePlaintiff.PerformLayout()
        CType(Me.chkPlaintiffSameAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPartyGender.ResumeLayout(False)
        CType(Me.optPlaintiffFemale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optPlaintiffMale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtPlaintiffDOB.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtPlaintiffDOB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPlaintiffSSN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPlaintiffEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPlaintiffPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPlaintiffAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPlaintiffName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPlaintiffAttorney.ResumeLayout(False)
        CType(Me.txtPlaintiffAttorney.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PageDefendant.ResumeLayout(False)
        Me.PageDefendant.PerformLayout()
        CType(Me.chkDefendantSameAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDefendantGender.ResumeLayout(False)
        CType(Me.optDefendantFemale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optDefendantMale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDefendantDOB.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDefendantDOB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDefendantSSN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDefendantEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDefendantPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDefendantAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDefendantName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDefendantAttorney.ResumeLayout(False)
        CType(Me.txtDefendantAttorney.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardPageMarriage.ResumeLayout(False)
        Me.WizardPageMarriage.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.dtServiceDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtServiceDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optCaseMarriedOther.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optCaseMarriedDefendant.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optCaseMarriedPlaintiff.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtCaseDLL.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtCaseDLL.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaseMarriedLastAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPlaceOfMarriage.ResumeLayout(False)
        Me.grpPlaceOfMarriage.PerformLayout()
        CType(Me.txtCaseMarriageCounty.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCaseMarriageState.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaseMarriageCity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtCaseDOM.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtCaseDOM.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
