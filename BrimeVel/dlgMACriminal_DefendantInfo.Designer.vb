Partial Class dlgMACriminal_DefendantInfo
    Inherits DevExpress.XtraEditors.XtraForm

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
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgMACriminal_DefendantInfo))
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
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
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem8 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem8 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip9 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem9 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem9 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip10 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem10 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem10 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip11 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem11 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem11 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip12 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem12 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem12 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip13 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem13 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem13 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip14 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem14 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem14 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip15 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem15 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem15 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip16 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem16 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem16 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip17 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem17 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem17 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.TabControlDefendantInfo = New DevExpress.XtraTab.XtraTabControl()
        Me.TabPersonalInfo = New DevExpress.XtraTab.XtraTabPage()
        Me.txtSiblingNames = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.chkIsJuvenile = New DevExpress.XtraEditors.CheckEdit()
        Me.chkChildSupport = New DevExpress.XtraEditors.CheckEdit()
        Me.chkDSS = New DevExpress.XtraEditors.CheckEdit()
        Me.grpMarriage = New System.Windows.Forms.GroupBox()
        Me.dtDOM = New DevExpress.XtraEditors.DateEdit()
        Me.dtDOD = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.dtDOS = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.dtDOB = New DevExpress.XtraEditors.DateEdit()
        Me.txtPlaceOfBirth = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.TabParents = New DevExpress.XtraTab.XtraTabPage()
        Me.grpFather = New System.Windows.Forms.GroupBox()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.chkFatherLegalGuardian = New DevExpress.XtraEditors.CheckEdit()
        Me.chkFatherSameAddress = New DevExpress.XtraEditors.CheckEdit()
        Me.txtFatherCellPhone = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.txtFatherWorkPhone = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.txtFatherHomePhone = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.txtFatherAddress = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.txtFatherName = New DevExpress.XtraEditors.ButtonEdit()
        Me.grpMother = New System.Windows.Forms.GroupBox()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.chkMotherLegalGuardian = New DevExpress.XtraEditors.CheckEdit()
        Me.chkMotherSameAddress = New DevExpress.XtraEditors.CheckEdit()
        Me.txtMotherCellPhone = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.txtMotherWorkPhone = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.txtMotherHomePhone = New DevExpress.XtraEditors.TextEdit()
        Me.lblPhone = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.txtMotherAddress = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.txtMotherName = New DevExpress.XtraEditors.ButtonEdit()
        Me.TabChildren = New DevExpress.XtraTab.XtraTabPage()
        Me.PanelChildrenConvertedLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.lstChildren = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = DirectCast(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.txtChildName = New DevExpress.XtraEditors.ButtonEdit()
        Me.btnDeleteParty = New DevExpress.XtraEditors.SimpleButton()
        Me.chkChildSameAddress = New DevExpress.XtraEditors.CheckEdit()
        Me.btnSaveParty = New DevExpress.XtraEditors.SimpleButton()
        Me.btnClearFields = New DevExpress.XtraEditors.SimpleButton()
        Me.txtChildAddress = New DevExpress.XtraEditors.ButtonEdit()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem13 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem14 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem15 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SplitterItem1 = New DevExpress.XtraLayout.SplitterItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.TabOtherInfo = New DevExpress.XtraTab.XtraTabPage()
        Me.grpRestrainingOrders = New System.Windows.Forms.GroupBox()
        Me.txtCourt = New DevExpress.XtraEditors.TextEdit()
        Me.lblCourt = New DevExpress.XtraEditors.LabelControl()
        Me.optYesCurrentRestrainingOrder = New DevExpress.XtraEditors.CheckEdit()
        Me.optYesPastRestrainingOrder = New DevExpress.XtraEditors.CheckEdit()
        Me.optNoRestrainingOrder = New DevExpress.XtraEditors.CheckEdit()
        Me.grpEducation = New System.Windows.Forms.GroupBox()
        Me.chkCurrentlyEnrolled = New DevExpress.XtraEditors.CheckEdit()
        Me.chkSpecialEducation = New DevExpress.XtraEditors.CheckEdit()
        Me.txtGrade = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.txtSchool = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.grpHealthInsurance = New System.Windows.Forms.GroupBox()
        Me.txtHealthInsuranceName = New DevExpress.XtraEditors.TextEdit()
        Me.grpDriversLicense = New System.Windows.Forms.GroupBox()
        Me.cmbLicenseState = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtLicenseNumber = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.grpMaritalStatus = New System.Windows.Forms.GroupBox()
        Me.txtMaritalStatus = New DevExpress.XtraEditors.TextEdit()
        Me.grpAppearance = New System.Windows.Forms.GroupBox()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.txtFeaturesMarks = New DevExpress.XtraEditors.TextEdit()
        Me.txtClothing = New DevExpress.XtraEditors.TextEdit()
        Me.txtComplexion = New DevExpress.XtraEditors.TextEdit()
        Me.txtRace = New DevExpress.XtraEditors.TextEdit()
        Me.txtHair = New DevExpress.XtraEditors.TextEdit()
        Me.txtEyes = New DevExpress.XtraEditors.TextEdit()
        Me.txtWeight = New DevExpress.XtraEditors.TextEdit()
        Me.txtHeight = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.grpCitizenship = New System.Windows.Forms.GroupBox()
        Me.txtOtherCitizen = New DevExpress.XtraEditors.TextEdit()
        Me.optOtherCitizen = New DevExpress.XtraEditors.CheckEdit()
        Me.optUSCitizen = New DevExpress.XtraEditors.CheckEdit()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton()
        Me.tipWizard = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.TabControlDefendantInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlDefendantInfo.SuspendLayout()
        Me.TabPersonalInfo.SuspendLayout()
        CType(Me.txtSiblingNames.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsJuvenile.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkChildSupport.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDSS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpMarriage.SuspendLayout()
        CType(Me.dtDOM.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDOM.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDOD.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDOD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDOS.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDOS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDOB.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDOB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPlaceOfBirth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabParents.SuspendLayout()
        Me.grpFather.SuspendLayout()
        CType(Me.chkFatherLegalGuardian.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkFatherSameAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFatherCellPhone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFatherWorkPhone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFatherHomePhone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFatherAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFatherName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpMother.SuspendLayout()
        CType(Me.chkMotherLegalGuardian.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMotherSameAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMotherCellPhone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMotherWorkPhone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMotherHomePhone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMotherAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMotherName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabChildren.SuspendLayout()
        CType(Me.PanelChildrenConvertedLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelChildrenConvertedLayout.SuspendLayout()
        CType(Me.txtChildName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkChildSameAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChildAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabOtherInfo.SuspendLayout()
        Me.grpRestrainingOrders.SuspendLayout()
        CType(Me.txtCourt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optYesCurrentRestrainingOrder.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optYesPastRestrainingOrder.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optNoRestrainingOrder.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpEducation.SuspendLayout()
        CType(Me.chkCurrentlyEnrolled.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSpecialEducation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGrade.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSchool.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpHealthInsurance.SuspendLayout()
        CType(Me.txtHealthInsuranceName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDriversLicense.SuspendLayout()
        CType(Me.cmbLicenseState.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLicenseNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpMaritalStatus.SuspendLayout()
        CType(Me.txtMaritalStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAppearance.SuspendLayout()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.txtFeaturesMarks.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtClothing.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComplexion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRace.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHair.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEyes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWeight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHeight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCitizenship.SuspendLayout()
        CType(Me.txtOtherCitizen.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optOtherCitizen.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optUSCitizen.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControlDefendantInfo
        '
        Me.TabControlDefendantInfo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControlDefendantInfo.AppearancePage.Header.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControlDefendantInfo.AppearancePage.Header.Options.UseFont = True
        Me.TabControlDefendantInfo.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControlDefendantInfo.AppearancePage.HeaderActive.Options.UseFont = True
        Me.TabControlDefendantInfo.Location = New System.Drawing.Point(0, 0)
        Me.TabControlDefendantInfo.Name = "TabControlDefendantInfo"
        Me.TabControlDefendantInfo.SelectedTabPage = Me.TabPersonalInfo
        Me.TabControlDefendantInfo.Size = New System.Drawing.Size(545, 511)
        Me.TabControlDefendantInfo.TabIndex = 0
        Me.TabControlDefendantInfo.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.TabPersonalInfo, Me.TabParents, Me.TabChildren, Me.TabOtherInfo})
        '
        'TabPersonalInfo
        '
        Me.TabPersonalInfo.Controls.Add(Me.txtSiblingNames)
        Me.TabPersonalInfo.Controls.Add(Me.LabelControl6)
        Me.TabPersonalInfo.Controls.Add(Me.chkIsJuvenile)
        Me.TabPersonalInfo.Controls.Add(Me.chkChildSupport)
        Me.TabPersonalInfo.Controls.Add(Me.chkDSS)
        Me.TabPersonalInfo.Controls.Add(Me.grpMarriage)
        Me.TabPersonalInfo.Controls.Add(Me.dtDOB)
        Me.TabPersonalInfo.Controls.Add(Me.txtPlaceOfBirth)
        Me.TabPersonalInfo.Controls.Add(Me.LabelControl2)
        Me.TabPersonalInfo.Controls.Add(Me.LabelControl1)
        Me.TabPersonalInfo.Name = "TabPersonalInfo"
        Me.TabPersonalInfo.Size = New System.Drawing.Size(539, 481)
        Me.TabPersonalInfo.Text = "Personal Info"
        '
        'txtSiblingNames
        '
        Me.txtSiblingNames.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSiblingNames.Location = New System.Drawing.Point(117, 226)
        Me.txtSiblingNames.Name = "txtSiblingNames"
        Me.txtSiblingNames.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSiblingNames.Properties.Appearance.Options.UseFont = True
        Me.txtSiblingNames.Size = New System.Drawing.Size(420, 22)
        Me.txtSiblingNames.TabIndex = 9
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.Location = New System.Drawing.Point(13, 229)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(85, 15)
        Me.LabelControl6.TabIndex = 8
        Me.LabelControl6.Text = "Sibling name(s):"
        '
        'chkIsJuvenile
        '
        Me.chkIsJuvenile.Location = New System.Drawing.Point(11, 200)
        Me.chkIsJuvenile.Name = "chkIsJuvenile"
        Me.chkIsJuvenile.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIsJuvenile.Properties.Appearance.Options.UseFont = True
        Me.chkIsJuvenile.Properties.Caption = "Defendant is a juvenile"
        Me.chkIsJuvenile.Size = New System.Drawing.Size(156, 19)
        Me.chkIsJuvenile.TabIndex = 7
        '
        'chkChildSupport
        '
        Me.chkChildSupport.Location = New System.Drawing.Point(11, 174)
        Me.chkChildSupport.Name = "chkChildSupport"
        Me.chkChildSupport.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkChildSupport.Properties.Appearance.Options.UseFont = True
        Me.chkChildSupport.Properties.Caption = "Child Support"
        Me.chkChildSupport.Size = New System.Drawing.Size(124, 19)
        Me.chkChildSupport.TabIndex = 6
        '
        'chkDSS
        '
        Me.chkDSS.Location = New System.Drawing.Point(11, 148)
        Me.chkDSS.Name = "chkDSS"
        Me.chkDSS.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDSS.Properties.Appearance.Options.UseFont = True
        Me.chkDSS.Properties.Caption = "Involved with Department of Social Services"
        Me.chkDSS.Size = New System.Drawing.Size(309, 19)
        Me.chkDSS.TabIndex = 5
        '
        'grpMarriage
        '
        Me.grpMarriage.Controls.Add(Me.dtDOM)
        Me.grpMarriage.Controls.Add(Me.dtDOD)
        Me.grpMarriage.Controls.Add(Me.LabelControl5)
        Me.grpMarriage.Controls.Add(Me.LabelControl3)
        Me.grpMarriage.Controls.Add(Me.dtDOS)
        Me.grpMarriage.Controls.Add(Me.LabelControl4)
        Me.grpMarriage.Location = New System.Drawing.Point(11, 31)
        Me.grpMarriage.Name = "grpMarriage"
        Me.grpMarriage.Size = New System.Drawing.Size(254, 111)
        Me.grpMarriage.TabIndex = 4
        Me.grpMarriage.TabStop = False
        Me.grpMarriage.Text = "Marriage Information (if any)"
        '
        'dtDOM
        '
        Me.dtDOM.EditValue = Nothing
        Me.dtDOM.Location = New System.Drawing.Point(111, 22)
        Me.dtDOM.Name = "dtDOM"
        Me.dtDOM.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDOM.Properties.Appearance.Options.UseFont = True
        Me.dtDOM.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtDOM.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtDOM.Size = New System.Drawing.Size(137, 22)
        Me.dtDOM.TabIndex = 1
        '
        'dtDOD
        '
        Me.dtDOD.EditValue = Nothing
        Me.dtDOD.Location = New System.Drawing.Point(111, 78)
        Me.dtDOD.Name = "dtDOD"
        Me.dtDOD.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDOD.Properties.Appearance.Options.UseFont = True
        Me.dtDOD.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtDOD.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtDOD.Size = New System.Drawing.Size(137, 22)
        Me.dtDOD.TabIndex = 5
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Location = New System.Drawing.Point(10, 81)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(69, 15)
        Me.LabelControl5.TabIndex = 4
        Me.LabelControl5.Text = "Divorce date:"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Location = New System.Drawing.Point(10, 25)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(76, 15)
        Me.LabelControl3.TabIndex = 0
        Me.LabelControl3.Text = "Marriage date:"
        '
        'dtDOS
        '
        Me.dtDOS.EditValue = Nothing
        Me.dtDOS.Location = New System.Drawing.Point(111, 50)
        Me.dtDOS.Name = "dtDOS"
        Me.dtDOS.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDOS.Properties.Appearance.Options.UseFont = True
        Me.dtDOS.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtDOS.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtDOS.Size = New System.Drawing.Size(137, 22)
        Me.dtDOS.TabIndex = 3
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Location = New System.Drawing.Point(10, 53)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(85, 15)
        Me.LabelControl4.TabIndex = 2
        Me.LabelControl4.Text = "Separation date:"
        '
        'dtDOB
        '
        Me.dtDOB.EditValue = Nothing
        Me.dtDOB.Location = New System.Drawing.Point(357, 3)
        Me.dtDOB.Name = "dtDOB"
        Me.dtDOB.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDOB.Properties.Appearance.Options.UseFont = True
        Me.dtDOB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtDOB.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtDOB.Size = New System.Drawing.Size(126, 22)
        Me.dtDOB.TabIndex = 3
        '
        'txtPlaceOfBirth
        '
        Me.txtPlaceOfBirth.Location = New System.Drawing.Point(104, 3)
        Me.txtPlaceOfBirth.Name = "txtPlaceOfBirth"
        Me.txtPlaceOfBirth.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPlaceOfBirth.Properties.Appearance.Options.UseFont = True
        Me.txtPlaceOfBirth.Size = New System.Drawing.Size(161, 22)
        Me.txtPlaceOfBirth.TabIndex = 1
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Location = New System.Drawing.Point(271, 6)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(69, 15)
        Me.LabelControl2.TabIndex = 2
        Me.LabelControl2.Text = "Date of birth:"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Location = New System.Drawing.Point(11, 6)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(73, 15)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Place of birth:"
        '
        'TabParents
        '
        Me.TabParents.Controls.Add(Me.grpFather)
        Me.TabParents.Controls.Add(Me.grpMother)
        Me.TabParents.Name = "TabParents"
        Me.TabParents.Size = New System.Drawing.Size(539, 481)
        Me.TabParents.Text = "Parents"
        '
        'grpFather
        '
        Me.grpFather.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpFather.Controls.Add(Me.SimpleButton2)
        Me.grpFather.Controls.Add(Me.chkFatherLegalGuardian)
        Me.grpFather.Controls.Add(Me.chkFatherSameAddress)
        Me.grpFather.Controls.Add(Me.txtFatherCellPhone)
        Me.grpFather.Controls.Add(Me.LabelControl14)
        Me.grpFather.Controls.Add(Me.txtFatherWorkPhone)
        Me.grpFather.Controls.Add(Me.LabelControl15)
        Me.grpFather.Controls.Add(Me.txtFatherHomePhone)
        Me.grpFather.Controls.Add(Me.LabelControl16)
        Me.grpFather.Controls.Add(Me.LabelControl17)
        Me.grpFather.Controls.Add(Me.txtFatherAddress)
        Me.grpFather.Controls.Add(Me.LabelControl20)
        Me.grpFather.Controls.Add(Me.txtFatherName)
        Me.grpFather.Location = New System.Drawing.Point(11, 178)
        Me.grpFather.Name = "grpFather"
        Me.grpFather.Size = New System.Drawing.Size(525, 169)
        Me.grpFather.TabIndex = 1
        Me.grpFather.TabStop = False
        Me.grpFather.Text = "Father"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton2.Image = My.Resources.Resources.cross
        Me.SimpleButton2.Location = New System.Drawing.Point(408, 129)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(111, 31)
        Me.SimpleButton2.TabIndex = 12
        Me.SimpleButton2.Text = "Delete Father"
        '
        'chkFatherLegalGuardian
        '
        Me.chkFatherLegalGuardian.Location = New System.Drawing.Point(249, 75)
        Me.chkFatherLegalGuardian.Name = "chkFatherLegalGuardian"
        Me.chkFatherLegalGuardian.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFatherLegalGuardian.Properties.Appearance.Options.UseFont = True
        Me.chkFatherLegalGuardian.Properties.Caption = "Legal guardian of the defendant"
        Me.chkFatherLegalGuardian.Size = New System.Drawing.Size(206, 19)
        ToolTipTitleItem1.Text = "Legal Guardian"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "Check this box if the father is the legal guardian of the defendant."
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.chkFatherLegalGuardian.SuperTip = SuperToolTip1
        Me.chkFatherLegalGuardian.TabIndex = 5
        '
        'chkFatherSameAddress
        '
        Me.chkFatherSameAddress.Location = New System.Drawing.Point(55, 75)
        Me.chkFatherSameAddress.Name = "chkFatherSameAddress"
        Me.chkFatherSameAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFatherSameAddress.Properties.Appearance.Options.UseFont = True
        Me.chkFatherSameAddress.Properties.Caption = "Same address as the defendant"
        Me.chkFatherSameAddress.Size = New System.Drawing.Size(188, 19)
        ToolTipTitleItem2.Text = "Same Address"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "Check this box if the father's address is the same as the defendant's address."
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.chkFatherSameAddress.SuperTip = SuperToolTip2
        Me.chkFatherSameAddress.TabIndex = 4
        '
        'txtFatherCellPhone
        '
        Me.txtFatherCellPhone.Location = New System.Drawing.Point(85, 129)
        Me.txtFatherCellPhone.Name = "txtFatherCellPhone"
        Me.txtFatherCellPhone.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFatherCellPhone.Properties.Appearance.Options.UseFont = True
        Me.txtFatherCellPhone.Size = New System.Drawing.Size(148, 22)
        Me.txtFatherCellPhone.TabIndex = 11
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl14.Location = New System.Drawing.Point(6, 132)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(60, 15)
        Me.LabelControl14.TabIndex = 10
        Me.LabelControl14.Text = "Cell Phone:"
        '
        'txtFatherWorkPhone
        '
        Me.txtFatherWorkPhone.Location = New System.Drawing.Point(313, 101)
        Me.txtFatherWorkPhone.Name = "txtFatherWorkPhone"
        Me.txtFatherWorkPhone.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFatherWorkPhone.Properties.Appearance.Options.UseFont = True
        Me.txtFatherWorkPhone.Size = New System.Drawing.Size(148, 22)
        Me.txtFatherWorkPhone.TabIndex = 9
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl15.Location = New System.Drawing.Point(239, 104)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(68, 15)
        Me.LabelControl15.TabIndex = 8
        Me.LabelControl15.Text = "Work Phone:"
        '
        'txtFatherHomePhone
        '
        Me.txtFatherHomePhone.Location = New System.Drawing.Point(85, 101)
        Me.txtFatherHomePhone.Name = "txtFatherHomePhone"
        Me.txtFatherHomePhone.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFatherHomePhone.Properties.Appearance.Options.UseFont = True
        Me.txtFatherHomePhone.Size = New System.Drawing.Size(148, 22)
        Me.txtFatherHomePhone.TabIndex = 7
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl16.Location = New System.Drawing.Point(6, 104)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(73, 15)
        Me.LabelControl16.TabIndex = 6
        Me.LabelControl16.Text = "Home Phone:"
        '
        'LabelControl17
        '
        Me.LabelControl17.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl17.Location = New System.Drawing.Point(6, 50)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(45, 15)
        Me.LabelControl17.TabIndex = 2
        Me.LabelControl17.Text = "Address:"
        '
        'txtFatherAddress
        '
        Me.txtFatherAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFatherAddress.Location = New System.Drawing.Point(57, 47)
        Me.txtFatherAddress.Name = "txtFatherAddress"
        Me.txtFatherAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFatherAddress.Properties.Appearance.Options.UseFont = True
        Me.txtFatherAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True)})
        Me.txtFatherAddress.Properties.ReadOnly = True
        Me.txtFatherAddress.Size = New System.Drawing.Size(462, 22)
        ToolTipTitleItem3.Text = "Address"
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "Click to enter or edit the address of the defendant's father."
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.txtFatherAddress.SuperTip = SuperToolTip3
        Me.txtFatherAddress.TabIndex = 3
        '
        'LabelControl20
        '
        Me.LabelControl20.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl20.Location = New System.Drawing.Point(6, 22)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(35, 15)
        Me.LabelControl20.TabIndex = 0
        Me.LabelControl20.Text = "Name:"
        '
        'txtFatherName
        '
        Me.txtFatherName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFatherName.Location = New System.Drawing.Point(57, 19)
        Me.txtFatherName.Name = "txtFatherName"
        Me.txtFatherName.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFatherName.Properties.Appearance.Options.UseFont = True
        ToolTipTitleItem4.Text = "Choose Existing Party"
        ToolTipItem4.Appearance.Image = My.Resources.Resources.group
        ToolTipItem4.Appearance.Options.UseImage = True
        ToolTipItem4.Image = My.Resources.Resources.group
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = "Click to choose a party you've entered previously."
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipItem4)
        Me.txtFatherName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "Edit...", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("txtFatherName.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, "", Nothing, SuperToolTip4, True)})
        Me.txtFatherName.Properties.ReadOnly = True
        Me.txtFatherName.Size = New System.Drawing.Size(462, 22)
        ToolTipTitleItem5.Text = "Name"
        ToolTipItem5.LeftIndent = 6
        ToolTipItem5.Text = "Click to enter or edit the name of the defendant's father."
        SuperToolTip5.Items.Add(ToolTipTitleItem5)
        SuperToolTip5.Items.Add(ToolTipItem5)
        Me.txtFatherName.SuperTip = SuperToolTip5
        Me.txtFatherName.TabIndex = 1
        '
        'grpMother
        '
        Me.grpMother.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpMother.Controls.Add(Me.SimpleButton1)
        Me.grpMother.Controls.Add(Me.chkMotherLegalGuardian)
        Me.grpMother.Controls.Add(Me.chkMotherSameAddress)
        Me.grpMother.Controls.Add(Me.txtMotherCellPhone)
        Me.grpMother.Controls.Add(Me.LabelControl19)
        Me.grpMother.Controls.Add(Me.txtMotherWorkPhone)
        Me.grpMother.Controls.Add(Me.LabelControl18)
        Me.grpMother.Controls.Add(Me.txtMotherHomePhone)
        Me.grpMother.Controls.Add(Me.lblPhone)
        Me.grpMother.Controls.Add(Me.LabelControl12)
        Me.grpMother.Controls.Add(Me.txtMotherAddress)
        Me.grpMother.Controls.Add(Me.LabelControl13)
        Me.grpMother.Controls.Add(Me.txtMotherName)
        Me.grpMother.Location = New System.Drawing.Point(11, 3)
        Me.grpMother.Name = "grpMother"
        Me.grpMother.Size = New System.Drawing.Size(525, 169)
        Me.grpMother.TabIndex = 0
        Me.grpMother.TabStop = False
        Me.grpMother.Text = "Mother"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton1.Image = My.Resources.Resources.cross
        Me.SimpleButton1.Location = New System.Drawing.Point(408, 132)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(111, 31)
        Me.SimpleButton1.TabIndex = 12
        Me.SimpleButton1.Text = "Delete Mother"
        '
        'chkMotherLegalGuardian
        '
        Me.chkMotherLegalGuardian.Location = New System.Drawing.Point(249, 75)
        Me.chkMotherLegalGuardian.Name = "chkMotherLegalGuardian"
        Me.chkMotherLegalGuardian.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMotherLegalGuardian.Properties.Appearance.Options.UseFont = True
        Me.chkMotherLegalGuardian.Properties.Caption = "Legal guardian of the defendant"
        Me.chkMotherLegalGuardian.Size = New System.Drawing.Size(206, 19)
        ToolTipTitleItem6.Text = "Legal Guardian"
        ToolTipItem6.LeftIndent = 6
        ToolTipItem6.Text = "Check this box if the mother is the legal guardian of the defendant."
        SuperToolTip6.Items.Add(ToolTipTitleItem6)
        SuperToolTip6.Items.Add(ToolTipItem6)
        Me.chkMotherLegalGuardian.SuperTip = SuperToolTip6
        Me.chkMotherLegalGuardian.TabIndex = 5
        '
        'chkMotherSameAddress
        '
        Me.chkMotherSameAddress.Location = New System.Drawing.Point(55, 75)
        Me.chkMotherSameAddress.Name = "chkMotherSameAddress"
        Me.chkMotherSameAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMotherSameAddress.Properties.Appearance.Options.UseFont = True
        Me.chkMotherSameAddress.Properties.Caption = "Same address as the defendant"
        Me.chkMotherSameAddress.Size = New System.Drawing.Size(188, 19)
        ToolTipTitleItem7.Text = "Same Address"
        ToolTipItem7.LeftIndent = 6
        ToolTipItem7.Text = "Check this box if the mother's address is the same as the defendant's address."
        SuperToolTip7.Items.Add(ToolTipTitleItem7)
        SuperToolTip7.Items.Add(ToolTipItem7)
        Me.chkMotherSameAddress.SuperTip = SuperToolTip7
        Me.chkMotherSameAddress.TabIndex = 4
        '
        'txtMotherCellPhone
        '
        Me.txtMotherCellPhone.Location = New System.Drawing.Point(85, 129)
        Me.txtMotherCellPhone.Name = "txtMotherCellPhone"
        Me.txtMotherCellPhone.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMotherCellPhone.Properties.Appearance.Options.UseFont = True
        Me.txtMotherCellPhone.Size = New System.Drawing.Size(148, 22)
        Me.txtMotherCellPhone.TabIndex = 11
        '
        'LabelControl19
        '
        Me.LabelControl19.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl19.Location = New System.Drawing.Point(6, 132)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(60, 15)
        Me.LabelControl19.TabIndex = 10
        Me.LabelControl19.Text = "Cell Phone:"
        '
        'txtMotherWorkPhone
        '
        Me.txtMotherWorkPhone.Location = New System.Drawing.Point(313, 101)
        Me.txtMotherWorkPhone.Name = "txtMotherWorkPhone"
        Me.txtMotherWorkPhone.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMotherWorkPhone.Properties.Appearance.Options.UseFont = True
        Me.txtMotherWorkPhone.Size = New System.Drawing.Size(148, 22)
        Me.txtMotherWorkPhone.TabIndex = 9
        '
        'LabelControl18
        '
        Me.LabelControl18.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl18.Location = New System.Drawing.Point(239, 104)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(68, 15)
        Me.LabelControl18.TabIndex = 8
        Me.LabelControl18.Text = "Work Phone:"
        '
        'txtMotherHomePhone
        '
        Me.txtMotherHomePhone.Location = New System.Drawing.Point(85, 101)
        Me.txtMotherHomePhone.Name = "txtMotherHomePhone"
        Me.txtMotherHomePhone.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMotherHomePhone.Properties.Appearance.Options.UseFont = True
        Me.txtMotherHomePhone.Size = New System.Drawing.Size(148, 22)
        Me.txtMotherHomePhone.TabIndex = 7
        '
        'lblPhone
        '
        Me.lblPhone.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhone.Location = New System.Drawing.Point(6, 104)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(73, 15)
        Me.lblPhone.TabIndex = 6
        Me.lblPhone.Text = "Home Phone:"
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl12.Location = New System.Drawing.Point(6, 50)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(45, 15)
        Me.LabelControl12.TabIndex = 2
        Me.LabelControl12.Text = "Address:"
        '
        'txtMotherAddress
        '
        Me.txtMotherAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMotherAddress.Location = New System.Drawing.Point(57, 47)
        Me.txtMotherAddress.Name = "txtMotherAddress"
        Me.txtMotherAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMotherAddress.Properties.Appearance.Options.UseFont = True
        Me.txtMotherAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject4, "", Nothing, Nothing, True)})
        Me.txtMotherAddress.Properties.ReadOnly = True
        Me.txtMotherAddress.Size = New System.Drawing.Size(462, 22)
        ToolTipTitleItem8.Text = "Address"
        ToolTipItem8.LeftIndent = 6
        ToolTipItem8.Text = "Click to enter or edit the address of the defendant's mother."
        SuperToolTip8.Items.Add(ToolTipTitleItem8)
        SuperToolTip8.Items.Add(ToolTipItem8)
        Me.txtMotherAddress.SuperTip = SuperToolTip8
        Me.txtMotherAddress.TabIndex = 3
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl13.Location = New System.Drawing.Point(6, 22)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(35, 15)
        Me.LabelControl13.TabIndex = 0
        Me.LabelControl13.Text = "Name:"
        '
        'txtMotherName
        '
        Me.txtMotherName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMotherName.Location = New System.Drawing.Point(57, 19)
        Me.txtMotherName.Name = "txtMotherName"
        Me.txtMotherName.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMotherName.Properties.Appearance.Options.UseFont = True
        ToolTipTitleItem9.Text = "Choose Existing Party"
        ToolTipItem9.Appearance.Image = My.Resources.Resources.group
        ToolTipItem9.Appearance.Options.UseImage = True
        ToolTipItem9.Image = My.Resources.Resources.group
        ToolTipItem9.LeftIndent = 6
        ToolTipItem9.Text = "Click to choose a party you've entered previously."
        SuperToolTip9.Items.Add(ToolTipTitleItem9)
        SuperToolTip9.Items.Add(ToolTipItem9)
        Me.txtMotherName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "Edit...", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("txtMotherName.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject6, "", Nothing, SuperToolTip9, True)})
        Me.txtMotherName.Properties.ReadOnly = True
        Me.txtMotherName.Size = New System.Drawing.Size(462, 22)
        ToolTipTitleItem10.Text = "Name"
        ToolTipItem10.LeftIndent = 6
        ToolTipItem10.Text = "Click to enter or edit the name of the defendant's mother."
        SuperToolTip10.Items.Add(ToolTipTitleItem10)
        SuperToolTip10.Items.Add(ToolTipItem10)
        Me.txtMotherName.SuperTip = SuperToolTip10
        Me.txtMotherName.TabIndex = 1
        '
        'TabChildren
        '
        Me.TabChildren.Controls.Add(Me.PanelChildrenConvertedLayout)
        Me.TabChildren.Name = "TabChildren"
        Me.TabChildren.Size = New System.Drawing.Size(539, 481)
        Me.TabChildren.Text = "Children"
        '
        'PanelChildrenConvertedLayout
        '
        Me.PanelChildrenConvertedLayout.AllowCustomization = False
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.lstChildren)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.txtChildName)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.btnDeleteParty)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.chkChildSameAddress)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.btnSaveParty)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.btnClearFields)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.txtChildAddress)
        Me.PanelChildrenConvertedLayout.Location = New System.Drawing.Point(11, 3)
        Me.PanelChildrenConvertedLayout.Name = "PanelChildrenConvertedLayout"
        Me.PanelChildrenConvertedLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Nullable(Of System.Drawing.Rectangle)(New System.Drawing.Rectangle(682, 248, 250, 350))
        Me.PanelChildrenConvertedLayout.Root = Me.LayoutControlGroup2
        Me.PanelChildrenConvertedLayout.Size = New System.Drawing.Size(525, 477)
        Me.PanelChildrenConvertedLayout.TabIndex = 4
        '
        'lstChildren
        '
        Me.lstChildren.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstChildren.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lstChildren.Location = New System.Drawing.Point(288, 2)
        Me.lstChildren.Name = "lstChildren"
        Me.lstChildren.Size = New System.Drawing.Size(235, 433)
        Me.lstChildren.TabIndex = 0
        Me.lstChildren.UseCompatibleStateImageBehavior = False
        Me.lstChildren.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Name"
        Me.ColumnHeader1.Width = 218
        '
        'txtChildName
        '
        Me.txtChildName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChildName.Location = New System.Drawing.Point(50, 2)
        Me.txtChildName.Name = "txtChildName"
        Me.txtChildName.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChildName.Properties.Appearance.Options.UseFont = True
        ToolTipTitleItem11.Text = "Choose Existing Party"
        ToolTipItem11.Appearance.Image = My.Resources.Resources.group
        ToolTipItem11.Appearance.Options.UseImage = True
        ToolTipItem11.Image = My.Resources.Resources.group
        ToolTipItem11.LeftIndent = 6
        ToolTipItem11.Text = "Click to choose a party you've entered previously."
        SuperToolTip11.Items.Add(ToolTipTitleItem11)
        SuperToolTip11.Items.Add(ToolTipItem11)
        Me.txtChildName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "Edit...", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject7, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("txtChildName.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject8, "", Nothing, SuperToolTip11, True)})
        Me.txtChildName.Properties.ReadOnly = True
        Me.txtChildName.Size = New System.Drawing.Size(229, 22)
        Me.txtChildName.StyleController = Me.PanelChildrenConvertedLayout
        ToolTipTitleItem12.Text = "Name"
        ToolTipItem12.LeftIndent = 6
        ToolTipItem12.Text = "Click to enter or edit the name of the child."
        SuperToolTip12.Items.Add(ToolTipTitleItem12)
        SuperToolTip12.Items.Add(ToolTipItem12)
        Me.txtChildName.SuperTip = SuperToolTip12
        Me.txtChildName.TabIndex = 1
        '
        'btnDeleteParty
        '
        Me.btnDeleteParty.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteParty.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteParty.Appearance.Options.UseFont = True
        Me.btnDeleteParty.Image = My.Resources.Resources.cross
        Me.btnDeleteParty.Location = New System.Drawing.Point(288, 439)
        Me.btnDeleteParty.Name = "btnDeleteParty"
        Me.btnDeleteParty.Size = New System.Drawing.Size(235, 36)
        Me.btnDeleteParty.StyleController = Me.PanelChildrenConvertedLayout
        ToolTipTitleItem13.Appearance.Image = My.Resources.Resources.cross
        ToolTipTitleItem13.Appearance.Options.UseImage = True
        ToolTipTitleItem13.Image = My.Resources.Resources.cross
        ToolTipTitleItem13.Text = "Delete Child"
        ToolTipItem13.LeftIndent = 6
        ToolTipItem13.Text = "Deletes the selected child (or children) permanently from this case."
        SuperToolTip13.Items.Add(ToolTipTitleItem13)
        SuperToolTip13.Items.Add(ToolTipItem13)
        Me.btnDeleteParty.SuperTip = SuperToolTip13
        Me.btnDeleteParty.TabIndex = 1
        Me.btnDeleteParty.Text = "Delete Child"
        '
        'chkChildSameAddress
        '
        Me.chkChildSameAddress.Location = New System.Drawing.Point(2, 54)
        Me.chkChildSameAddress.Name = "chkChildSameAddress"
        Me.chkChildSameAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkChildSameAddress.Properties.Appearance.Options.UseFont = True
        Me.chkChildSameAddress.Properties.Caption = "Same address as the defendant"
        Me.chkChildSameAddress.Size = New System.Drawing.Size(277, 19)
        Me.chkChildSameAddress.StyleController = Me.PanelChildrenConvertedLayout
        ToolTipTitleItem14.Text = "Same Address"
        ToolTipItem14.LeftIndent = 6
        ToolTipItem14.Text = "Check this box if the child's address is the same as the defendant's address."
        SuperToolTip14.Items.Add(ToolTipTitleItem14)
        SuperToolTip14.Items.Add(ToolTipItem14)
        Me.chkChildSameAddress.SuperTip = SuperToolTip14
        Me.chkChildSameAddress.TabIndex = 4
        '
        'btnSaveParty
        '
        Me.btnSaveParty.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveParty.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveParty.Appearance.Options.UseFont = True
        Me.btnSaveParty.Image = My.Resources.Resources.disk
        Me.btnSaveParty.Location = New System.Drawing.Point(101, 77)
        Me.btnSaveParty.Name = "btnSaveParty"
        Me.btnSaveParty.Size = New System.Drawing.Size(178, 36)
        Me.btnSaveParty.StyleController = Me.PanelChildrenConvertedLayout
        ToolTipTitleItem15.Appearance.Image = My.Resources.Resources.disk
        ToolTipTitleItem15.Appearance.Options.UseImage = True
        ToolTipTitleItem15.Image = My.Resources.Resources.disk
        ToolTipTitleItem15.Text = "Save Child"
        ToolTipItem15.LeftIndent = 6
        ToolTipItem15.Text = "Saves the currently displayed child."
        SuperToolTip15.Items.Add(ToolTipTitleItem15)
        SuperToolTip15.Items.Add(ToolTipItem15)
        Me.btnSaveParty.SuperTip = SuperToolTip15
        Me.btnSaveParty.TabIndex = 6
        Me.btnSaveParty.Text = "Save Child"
        '
        'btnClearFields
        '
        Me.btnClearFields.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClearFields.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearFields.Appearance.Options.UseFont = True
        Me.btnClearFields.Image = My.Resources.Resources.agt_action_fail_16
        Me.btnClearFields.Location = New System.Drawing.Point(2, 77)
        Me.btnClearFields.Name = "btnClearFields"
        Me.btnClearFields.Size = New System.Drawing.Size(95, 36)
        Me.btnClearFields.StyleController = Me.PanelChildrenConvertedLayout
        ToolTipTitleItem16.Appearance.Image = My.Resources.Resources.agt_action_fail_16
        ToolTipTitleItem16.Appearance.Options.UseImage = True
        ToolTipTitleItem16.Image = My.Resources.Resources.agt_action_fail_16
        ToolTipTitleItem16.Text = "Clear Fields"
        ToolTipItem16.LeftIndent = 6
        ToolTipItem16.Text = "Clears the fields and canceles any changes you have made to the currently display" &
    "ed child (if any)."
        SuperToolTip16.Items.Add(ToolTipTitleItem16)
        SuperToolTip16.Items.Add(ToolTipItem16)
        Me.btnClearFields.SuperTip = SuperToolTip16
        Me.btnClearFields.TabIndex = 5
        Me.btnClearFields.Text = "Clear Fields"
        '
        'txtChildAddress
        '
        Me.txtChildAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChildAddress.Location = New System.Drawing.Point(50, 28)
        Me.txtChildAddress.Name = "txtChildAddress"
        Me.txtChildAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChildAddress.Properties.Appearance.Options.UseFont = True
        Me.txtChildAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, "", Nothing, Nothing, True)})
        Me.txtChildAddress.Properties.ReadOnly = True
        Me.txtChildAddress.Size = New System.Drawing.Size(229, 22)
        Me.txtChildAddress.StyleController = Me.PanelChildrenConvertedLayout
        ToolTipTitleItem17.Text = "Address"
        ToolTipItem17.LeftIndent = 6
        ToolTipItem17.Text = "Click to enter or edit the address of the child."
        SuperToolTip17.Items.Add(ToolTipTitleItem17)
        SuperToolTip17.Items.Add(ToolTipItem17)
        Me.txtChildAddress.SuperTip = SuperToolTip17
        Me.txtChildAddress.TabIndex = 3
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup2.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlGroup2.CustomizationFormText = "Root"
        Me.LayoutControlGroup2.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup2.GroupBordersVisible = False
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem9, Me.LayoutControlItem10, Me.LayoutControlItem11, Me.LayoutControlItem12, Me.LayoutControlItem13, Me.LayoutControlItem14, Me.LayoutControlItem15, Me.SplitterItem1, Me.EmptySpaceItem1})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup2.Name = "Root"
        Me.LayoutControlGroup2.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(525, 477)
        Me.LayoutControlGroup2.TextVisible = False
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.lstChildren
        Me.LayoutControlItem9.CustomizationFormText = "lstChildrenitem"
        Me.LayoutControlItem9.Location = New System.Drawing.Point(286, 0)
        Me.LayoutControlItem9.Name = "lstChildrenitem"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(239, 437)
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextVisible = False
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.txtChildName
        Me.LayoutControlItem10.CustomizationFormText = "Name:"
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem10.Name = "txtChildNameitem"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(281, 26)
        Me.LayoutControlItem10.Text = "Name:"
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(45, 15)
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.btnDeleteParty
        Me.LayoutControlItem11.CustomizationFormText = "btnDeletePartyitem"
        Me.LayoutControlItem11.Location = New System.Drawing.Point(286, 437)
        Me.LayoutControlItem11.MaxSize = New System.Drawing.Size(0, 40)
        Me.LayoutControlItem11.MinSize = New System.Drawing.Size(98, 40)
        Me.LayoutControlItem11.Name = "btnDeletePartyitem"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(239, 40)
        Me.LayoutControlItem11.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem11.TextVisible = False
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.chkChildSameAddress
        Me.LayoutControlItem12.CustomizationFormText = "chkChildSameAddressitem"
        Me.LayoutControlItem12.Location = New System.Drawing.Point(0, 52)
        Me.LayoutControlItem12.Name = "chkChildSameAddressitem"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(281, 23)
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem12.TextVisible = False
        '
        'LayoutControlItem13
        '
        Me.LayoutControlItem13.Control = Me.btnSaveParty
        Me.LayoutControlItem13.CustomizationFormText = "btnSavePartyitem"
        Me.LayoutControlItem13.Location = New System.Drawing.Point(99, 75)
        Me.LayoutControlItem13.MaxSize = New System.Drawing.Size(0, 40)
        Me.LayoutControlItem13.MinSize = New System.Drawing.Size(89, 40)
        Me.LayoutControlItem13.Name = "btnSavePartyitem"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(182, 40)
        Me.LayoutControlItem13.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem13.TextVisible = False
        '
        'LayoutControlItem14
        '
        Me.LayoutControlItem14.Control = Me.btnClearFields
        Me.LayoutControlItem14.CustomizationFormText = "btnClearFieldsitem"
        Me.LayoutControlItem14.Location = New System.Drawing.Point(0, 75)
        Me.LayoutControlItem14.MaxSize = New System.Drawing.Size(0, 40)
        Me.LayoutControlItem14.MinSize = New System.Drawing.Size(94, 40)
        Me.LayoutControlItem14.Name = "btnClearFieldsitem"
        Me.LayoutControlItem14.Size = New System.Drawing.Size(99, 40)
        Me.LayoutControlItem14.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem14.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem14.TextVisible = False
        '
        'LayoutControlItem15
        '
        Me.LayoutControlItem15.Control = Me.txtChildAddress
        Me.LayoutControlItem15.CustomizationFormText = "Address:"
        Me.LayoutControlItem15.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem15.Name = "txtChildAddressitem"
        Me.LayoutControlItem15.Size = New System.Drawing.Size(281, 26)
        Me.LayoutControlItem15.Text = "Address:"
        Me.LayoutControlItem15.TextSize = New System.Drawing.Size(45, 15)
        '
        'SplitterItem1
        '
        Me.SplitterItem1.AllowHotTrack = True
        Me.SplitterItem1.CustomizationFormText = "SplitterItem1"
        Me.SplitterItem1.Location = New System.Drawing.Point(281, 0)
        Me.SplitterItem1.Name = "SplitterItem1"
        Me.SplitterItem1.Size = New System.Drawing.Size(5, 477)
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.CustomizationFormText = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 115)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(281, 362)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'TabOtherInfo
        '
        Me.TabOtherInfo.Controls.Add(Me.grpRestrainingOrders)
        Me.TabOtherInfo.Controls.Add(Me.grpEducation)
        Me.TabOtherInfo.Controls.Add(Me.grpHealthInsurance)
        Me.TabOtherInfo.Controls.Add(Me.grpDriversLicense)
        Me.TabOtherInfo.Controls.Add(Me.grpMaritalStatus)
        Me.TabOtherInfo.Controls.Add(Me.grpAppearance)
        Me.TabOtherInfo.Controls.Add(Me.grpCitizenship)
        Me.TabOtherInfo.Name = "TabOtherInfo"
        Me.TabOtherInfo.Size = New System.Drawing.Size(539, 481)
        Me.TabOtherInfo.Text = "Other Info"
        '
        'grpRestrainingOrders
        '
        Me.grpRestrainingOrders.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpRestrainingOrders.Controls.Add(Me.txtCourt)
        Me.grpRestrainingOrders.Controls.Add(Me.lblCourt)
        Me.grpRestrainingOrders.Controls.Add(Me.optYesCurrentRestrainingOrder)
        Me.grpRestrainingOrders.Controls.Add(Me.optYesPastRestrainingOrder)
        Me.grpRestrainingOrders.Controls.Add(Me.optNoRestrainingOrder)
        Me.grpRestrainingOrders.Location = New System.Drawing.Point(11, 385)
        Me.grpRestrainingOrders.Name = "grpRestrainingOrders"
        Me.grpRestrainingOrders.Size = New System.Drawing.Size(526, 83)
        Me.grpRestrainingOrders.TabIndex = 6
        Me.grpRestrainingOrders.TabStop = False
        Me.grpRestrainingOrders.Text = "Are there any restraining orders (209A) in the family?"
        '
        'txtCourt
        '
        Me.txtCourt.Location = New System.Drawing.Point(115, 49)
        Me.txtCourt.Name = "txtCourt"
        Me.txtCourt.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCourt.Properties.Appearance.Options.UseFont = True
        Me.txtCourt.Size = New System.Drawing.Size(181, 22)
        Me.txtCourt.TabIndex = 4
        Me.txtCourt.Visible = False
        '
        'lblCourt
        '
        Me.lblCourt.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCourt.Location = New System.Drawing.Point(12, 52)
        Me.lblCourt.Name = "lblCourt"
        Me.lblCourt.Size = New System.Drawing.Size(97, 15)
        Me.lblCourt.TabIndex = 3
        Me.lblCourt.Text = "From which court:"
        Me.lblCourt.Visible = False
        '
        'optYesCurrentRestrainingOrder
        '
        Me.optYesCurrentRestrainingOrder.Location = New System.Drawing.Point(181, 23)
        Me.optYesCurrentRestrainingOrder.Name = "optYesCurrentRestrainingOrder"
        Me.optYesCurrentRestrainingOrder.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYesCurrentRestrainingOrder.Properties.Appearance.Options.UseFont = True
        Me.optYesCurrentRestrainingOrder.Properties.Caption = "Yes, currently in force"
        Me.optYesCurrentRestrainingOrder.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optYesCurrentRestrainingOrder.Properties.RadioGroupIndex = 1
        Me.optYesCurrentRestrainingOrder.Size = New System.Drawing.Size(148, 19)
        Me.optYesCurrentRestrainingOrder.TabIndex = 2
        Me.optYesCurrentRestrainingOrder.TabStop = False
        '
        'optYesPastRestrainingOrder
        '
        Me.optYesPastRestrainingOrder.Location = New System.Drawing.Point(63, 23)
        Me.optYesPastRestrainingOrder.Name = "optYesPastRestrainingOrder"
        Me.optYesPastRestrainingOrder.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYesPastRestrainingOrder.Properties.Appearance.Options.UseFont = True
        Me.optYesPastRestrainingOrder.Properties.Caption = "Yes, in the past"
        Me.optYesPastRestrainingOrder.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optYesPastRestrainingOrder.Properties.RadioGroupIndex = 1
        Me.optYesPastRestrainingOrder.Size = New System.Drawing.Size(118, 19)
        Me.optYesPastRestrainingOrder.TabIndex = 1
        Me.optYesPastRestrainingOrder.TabStop = False
        '
        'optNoRestrainingOrder
        '
        Me.optNoRestrainingOrder.EditValue = True
        Me.optNoRestrainingOrder.Location = New System.Drawing.Point(10, 23)
        Me.optNoRestrainingOrder.Name = "optNoRestrainingOrder"
        Me.optNoRestrainingOrder.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optNoRestrainingOrder.Properties.Appearance.Options.UseFont = True
        Me.optNoRestrainingOrder.Properties.Caption = "No"
        Me.optNoRestrainingOrder.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optNoRestrainingOrder.Properties.RadioGroupIndex = 1
        Me.optNoRestrainingOrder.Size = New System.Drawing.Size(47, 19)
        Me.optNoRestrainingOrder.TabIndex = 0
        '
        'grpEducation
        '
        Me.grpEducation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpEducation.Controls.Add(Me.chkCurrentlyEnrolled)
        Me.grpEducation.Controls.Add(Me.chkSpecialEducation)
        Me.grpEducation.Controls.Add(Me.txtGrade)
        Me.grpEducation.Controls.Add(Me.LabelControl10)
        Me.grpEducation.Controls.Add(Me.txtSchool)
        Me.grpEducation.Controls.Add(Me.LabelControl9)
        Me.grpEducation.Location = New System.Drawing.Point(11, 299)
        Me.grpEducation.Name = "grpEducation"
        Me.grpEducation.Size = New System.Drawing.Size(523, 80)
        Me.grpEducation.TabIndex = 5
        Me.grpEducation.TabStop = False
        Me.grpEducation.Text = "Education"
        '
        'chkCurrentlyEnrolled
        '
        Me.chkCurrentlyEnrolled.Location = New System.Drawing.Point(284, 48)
        Me.chkCurrentlyEnrolled.Name = "chkCurrentlyEnrolled"
        Me.chkCurrentlyEnrolled.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCurrentlyEnrolled.Properties.Appearance.Options.UseFont = True
        Me.chkCurrentlyEnrolled.Properties.Caption = "Currently enrolled in school"
        Me.chkCurrentlyEnrolled.Size = New System.Drawing.Size(229, 19)
        Me.chkCurrentlyEnrolled.TabIndex = 5
        '
        'chkSpecialEducation
        '
        Me.chkSpecialEducation.Location = New System.Drawing.Point(154, 48)
        Me.chkSpecialEducation.Name = "chkSpecialEducation"
        Me.chkSpecialEducation.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSpecialEducation.Properties.Appearance.Options.UseFont = True
        Me.chkSpecialEducation.Properties.Caption = "Special Education"
        Me.chkSpecialEducation.Size = New System.Drawing.Size(124, 19)
        Me.chkSpecialEducation.TabIndex = 4
        '
        'txtGrade
        '
        Me.txtGrade.Location = New System.Drawing.Point(52, 49)
        Me.txtGrade.Name = "txtGrade"
        Me.txtGrade.Size = New System.Drawing.Size(100, 20)
        Me.txtGrade.TabIndex = 3
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl10.Location = New System.Drawing.Point(8, 51)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(34, 15)
        Me.LabelControl10.TabIndex = 2
        Me.LabelControl10.Text = "Grade:"
        '
        'txtSchool
        '
        Me.txtSchool.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSchool.Location = New System.Drawing.Point(198, 20)
        Me.txtSchool.Name = "txtSchool"
        Me.txtSchool.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSchool.Properties.Appearance.Options.UseFont = True
        Me.txtSchool.Size = New System.Drawing.Size(315, 22)
        Me.txtSchool.TabIndex = 1
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl9.Location = New System.Drawing.Point(7, 23)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(169, 15)
        Me.LabelControl9.TabIndex = 0
        Me.LabelControl9.Text = "Current (or most recent) school:"
        '
        'grpHealthInsurance
        '
        Me.grpHealthInsurance.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpHealthInsurance.Controls.Add(Me.txtHealthInsuranceName)
        Me.grpHealthInsurance.Location = New System.Drawing.Point(264, 216)
        Me.grpHealthInsurance.Name = "grpHealthInsurance"
        Me.grpHealthInsurance.Size = New System.Drawing.Size(273, 55)
        Me.grpHealthInsurance.TabIndex = 4
        Me.grpHealthInsurance.TabStop = False
        Me.grpHealthInsurance.Text = "Health Insurance Name"
        '
        'txtHealthInsuranceName
        '
        Me.txtHealthInsuranceName.Location = New System.Drawing.Point(10, 22)
        Me.txtHealthInsuranceName.Name = "txtHealthInsuranceName"
        Me.txtHealthInsuranceName.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHealthInsuranceName.Properties.Appearance.Options.UseFont = True
        Me.txtHealthInsuranceName.Size = New System.Drawing.Size(253, 22)
        Me.txtHealthInsuranceName.TabIndex = 0
        '
        'grpDriversLicense
        '
        Me.grpDriversLicense.Controls.Add(Me.cmbLicenseState)
        Me.grpDriversLicense.Controls.Add(Me.txtLicenseNumber)
        Me.grpDriversLicense.Controls.Add(Me.LabelControl8)
        Me.grpDriversLicense.Controls.Add(Me.LabelControl7)
        Me.grpDriversLicense.Location = New System.Drawing.Point(11, 216)
        Me.grpDriversLicense.Name = "grpDriversLicense"
        Me.grpDriversLicense.Size = New System.Drawing.Size(247, 81)
        Me.grpDriversLicense.TabIndex = 3
        Me.grpDriversLicense.TabStop = False
        Me.grpDriversLicense.Text = "Drivers License"
        '
        'cmbLicenseState
        '
        Me.cmbLicenseState.Location = New System.Drawing.Point(65, 46)
        Me.cmbLicenseState.Name = "cmbLicenseState"
        Me.cmbLicenseState.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLicenseState.Properties.Appearance.Options.UseFont = True
        Me.cmbLicenseState.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLicenseState.Size = New System.Drawing.Size(67, 22)
        Me.cmbLicenseState.TabIndex = 3
        '
        'txtLicenseNumber
        '
        Me.txtLicenseNumber.Location = New System.Drawing.Point(65, 18)
        Me.txtLicenseNumber.Name = "txtLicenseNumber"
        Me.txtLicenseNumber.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLicenseNumber.Properties.Appearance.Options.UseFont = True
        Me.txtLicenseNumber.Size = New System.Drawing.Size(172, 22)
        Me.txtLicenseNumber.TabIndex = 1
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl8.Location = New System.Drawing.Point(7, 49)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(29, 15)
        Me.LabelControl8.TabIndex = 2
        Me.LabelControl8.Text = "State:"
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl7.Location = New System.Drawing.Point(7, 21)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(52, 15)
        Me.LabelControl7.TabIndex = 0
        Me.LabelControl7.Text = "License #:"
        '
        'grpMaritalStatus
        '
        Me.grpMaritalStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpMaritalStatus.Controls.Add(Me.txtMaritalStatus)
        Me.grpMaritalStatus.Location = New System.Drawing.Point(346, 3)
        Me.grpMaritalStatus.Name = "grpMaritalStatus"
        Me.grpMaritalStatus.Size = New System.Drawing.Size(189, 62)
        Me.grpMaritalStatus.TabIndex = 1
        Me.grpMaritalStatus.TabStop = False
        Me.grpMaritalStatus.Text = "Marital Status"
        '
        'txtMaritalStatus
        '
        Me.txtMaritalStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMaritalStatus.Location = New System.Drawing.Point(10, 22)
        Me.txtMaritalStatus.Name = "txtMaritalStatus"
        Me.txtMaritalStatus.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaritalStatus.Properties.Appearance.Options.UseFont = True
        Me.txtMaritalStatus.Size = New System.Drawing.Size(171, 22)
        Me.txtMaritalStatus.TabIndex = 0
        '
        'grpAppearance
        '
        Me.grpAppearance.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpAppearance.Controls.Add(Me.LayoutControl1)
        Me.grpAppearance.Location = New System.Drawing.Point(11, 71)
        Me.grpAppearance.Name = "grpAppearance"
        Me.grpAppearance.Size = New System.Drawing.Size(526, 139)
        Me.grpAppearance.TabIndex = 2
        Me.grpAppearance.TabStop = False
        Me.grpAppearance.Text = "Appearance"
        '
        'LayoutControl1
        '
        Me.LayoutControl1.AllowCustomization = False
        Me.LayoutControl1.Controls.Add(Me.txtFeaturesMarks)
        Me.LayoutControl1.Controls.Add(Me.txtClothing)
        Me.LayoutControl1.Controls.Add(Me.txtComplexion)
        Me.LayoutControl1.Controls.Add(Me.txtRace)
        Me.LayoutControl1.Controls.Add(Me.txtHair)
        Me.LayoutControl1.Controls.Add(Me.txtEyes)
        Me.LayoutControl1.Controls.Add(Me.txtWeight)
        Me.LayoutControl1.Controls.Add(Me.txtHeight)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(3, 17)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignMode.AutoSize
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(520, 119)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'txtFeaturesMarks
        '
        Me.txtFeaturesMarks.Location = New System.Drawing.Point(149, 84)
        Me.txtFeaturesMarks.Name = "txtFeaturesMarks"
        Me.txtFeaturesMarks.Size = New System.Drawing.Size(365, 20)
        Me.txtFeaturesMarks.StyleController = Me.LayoutControl1
        Me.txtFeaturesMarks.TabIndex = 7
        '
        'txtClothing
        '
        Me.txtClothing.Location = New System.Drawing.Point(58, 58)
        Me.txtClothing.Name = "txtClothing"
        Me.txtClothing.Size = New System.Drawing.Size(456, 20)
        Me.txtClothing.StyleController = Me.LayoutControl1
        Me.txtClothing.TabIndex = 6
        '
        'txtComplexion
        '
        Me.txtComplexion.Location = New System.Drawing.Point(320, 32)
        Me.txtComplexion.Name = "txtComplexion"
        Me.txtComplexion.Size = New System.Drawing.Size(194, 20)
        Me.txtComplexion.StyleController = Me.LayoutControl1
        Me.txtComplexion.TabIndex = 5
        '
        'txtRace
        '
        Me.txtRace.Location = New System.Drawing.Point(37, 32)
        Me.txtRace.Name = "txtRace"
        Me.txtRace.Size = New System.Drawing.Size(207, 20)
        Me.txtRace.StyleController = Me.LayoutControl1
        Me.txtRace.TabIndex = 4
        '
        'txtHair
        '
        Me.txtHair.Location = New System.Drawing.Point(420, 6)
        Me.txtHair.Name = "txtHair"
        Me.txtHair.Size = New System.Drawing.Size(94, 20)
        Me.txtHair.StyleController = Me.LayoutControl1
        Me.txtHair.TabIndex = 3
        '
        'txtEyes
        '
        Me.txtEyes.Location = New System.Drawing.Point(293, 6)
        Me.txtEyes.Name = "txtEyes"
        Me.txtEyes.Size = New System.Drawing.Size(93, 20)
        Me.txtEyes.StyleController = Me.LayoutControl1
        Me.txtEyes.TabIndex = 2
        '
        'txtWeight
        '
        Me.txtWeight.Location = New System.Drawing.Point(179, 6)
        Me.txtWeight.Name = "txtWeight"
        Me.txtWeight.Size = New System.Drawing.Size(79, 20)
        Me.txtWeight.StyleController = Me.LayoutControl1
        Me.txtWeight.TabIndex = 1
        '
        'txtHeight
        '
        Me.txtHeight.Location = New System.Drawing.Point(48, 6)
        Me.txtHeight.Name = "txtHeight"
        Me.txtHeight.Size = New System.Drawing.Size(81, 20)
        Me.txtHeight.StyleController = Me.LayoutControl1
        Me.txtHeight.TabIndex = 0
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup1.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlGroup1.CustomizationFormText = "LayoutControlGroup1"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2, Me.LayoutControlItem3, Me.LayoutControlItem4, Me.LayoutControlItem5, Me.LayoutControlItem6, Me.LayoutControlItem7, Me.LayoutControlItem8})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(520, 119)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.txtHeight
        Me.LayoutControlItem1.CustomizationFormText = "Height:"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.LayoutControlItem1.Size = New System.Drawing.Size(129, 26)
        Me.LayoutControlItem1.Text = "Height:"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(39, 15)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.txtWeight
        Me.LayoutControlItem2.CustomizationFormText = "Weight:"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(129, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.LayoutControlItem2.Size = New System.Drawing.Size(129, 26)
        Me.LayoutControlItem2.Text = "Weight:"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(41, 15)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.txtEyes
        Me.LayoutControlItem3.CustomizationFormText = "Eyes:"
        Me.LayoutControlItem3.Location = New System.Drawing.Point(258, 0)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.LayoutControlItem3.Size = New System.Drawing.Size(128, 26)
        Me.LayoutControlItem3.Text = "Eyes:"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(26, 15)
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.txtHair
        Me.LayoutControlItem4.CustomizationFormText = "Hair:"
        Me.LayoutControlItem4.Location = New System.Drawing.Point(386, 0)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.LayoutControlItem4.Size = New System.Drawing.Size(128, 26)
        Me.LayoutControlItem4.Text = "Hair:"
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(25, 15)
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.txtRace
        Me.LayoutControlItem5.CustomizationFormText = "Race:"
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.LayoutControlItem5.Size = New System.Drawing.Size(244, 26)
        Me.LayoutControlItem5.Text = "Race:"
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(28, 15)
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.txtComplexion
        Me.LayoutControlItem6.CustomizationFormText = "Complexion:"
        Me.LayoutControlItem6.Location = New System.Drawing.Point(244, 26)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.LayoutControlItem6.Size = New System.Drawing.Size(270, 26)
        Me.LayoutControlItem6.Text = "Complexion:"
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(67, 15)
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.txtClothing
        Me.LayoutControlItem7.CustomizationFormText = "Clothing:"
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 52)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.LayoutControlItem7.Size = New System.Drawing.Size(514, 26)
        Me.LayoutControlItem7.Text = "Clothing:"
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(49, 15)
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.txtFeaturesMarks
        Me.LayoutControlItem8.CustomizationFormText = "Unusual features or marks:"
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 78)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.LayoutControlItem8.Size = New System.Drawing.Size(514, 35)
        Me.LayoutControlItem8.Text = "Unusual features or marks:"
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(140, 15)
        '
        'grpCitizenship
        '
        Me.grpCitizenship.Controls.Add(Me.txtOtherCitizen)
        Me.grpCitizenship.Controls.Add(Me.optOtherCitizen)
        Me.grpCitizenship.Controls.Add(Me.optUSCitizen)
        Me.grpCitizenship.Location = New System.Drawing.Point(11, 3)
        Me.grpCitizenship.Name = "grpCitizenship"
        Me.grpCitizenship.Size = New System.Drawing.Size(329, 62)
        Me.grpCitizenship.TabIndex = 0
        Me.grpCitizenship.TabStop = False
        Me.grpCitizenship.Text = "Citizenship"
        '
        'txtOtherCitizen
        '
        Me.txtOtherCitizen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOtherCitizen.Location = New System.Drawing.Point(187, 23)
        Me.txtOtherCitizen.Name = "txtOtherCitizen"
        Me.txtOtherCitizen.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherCitizen.Properties.Appearance.Options.UseFont = True
        Me.txtOtherCitizen.Size = New System.Drawing.Size(136, 22)
        Me.txtOtherCitizen.TabIndex = 2
        '
        'optOtherCitizen
        '
        Me.optOtherCitizen.Location = New System.Drawing.Point(116, 23)
        Me.optOtherCitizen.Name = "optOtherCitizen"
        Me.optOtherCitizen.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOtherCitizen.Properties.Appearance.Options.UseFont = True
        Me.optOtherCitizen.Properties.Caption = "Other:"
        Me.optOtherCitizen.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optOtherCitizen.Properties.RadioGroupIndex = 1
        Me.optOtherCitizen.Size = New System.Drawing.Size(65, 19)
        Me.optOtherCitizen.TabIndex = 1
        Me.optOtherCitizen.TabStop = False
        '
        'optUSCitizen
        '
        Me.optUSCitizen.Location = New System.Drawing.Point(6, 23)
        Me.optUSCitizen.Name = "optUSCitizen"
        Me.optUSCitizen.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUSCitizen.Properties.Appearance.Options.UseFont = True
        Me.optUSCitizen.Properties.Caption = "United States"
        Me.optUSCitizen.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optUSCitizen.Properties.RadioGroupIndex = 1
        Me.optUSCitizen.Size = New System.Drawing.Size(104, 19)
        Me.optUSCitizen.TabIndex = 0
        Me.optUSCitizen.TabStop = False
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Appearance.Options.UseFont = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(437, 517)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(108, 35)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Appearance.Options.UseFont = True
        Me.btnSave.Location = New System.Drawing.Point(323, 517)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(108, 35)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "Save"
        '
        'tipWizard
        '
        Me.tipWizard.IsBalloon = True
        '
        'dlgMACriminal_DefendantInfo
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(557, 564)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.TabControlDefendantInfo)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(541, 587)
        Me.Name = "dlgMACriminal_DefendantInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Additional Defendant Information"
        CType(Me.TabControlDefendantInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlDefendantInfo.ResumeLayout(False)
        Me.TabPersonalInfo.ResumeLayout(False)
        Me.TabPersonalInfo.PerformLayout()
        CType(Me.txtSiblingNames.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsJuvenile.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkChildSupport.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDSS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpMarriage.ResumeLayout(False)
        Me.grpMarriage.PerformLayout()
        CType(Me.dtDOM.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDOM.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDOD.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDOD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDOS.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDOS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDOB.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDOB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPlaceOfBirth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabParents.ResumeLayout(False)
        Me.grpFather.ResumeLayout(False)
        Me.grpFather.PerformLayout()
        CType(Me.chkFatherLegalGuardian.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFatherSameAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFatherCellPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFatherWorkPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFatherHomePhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFatherAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFatherName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpMother.ResumeLayout(False)
        Me.grpMother.PerformLayout()
        CType(Me.chkMotherLegalGuardian.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMotherSameAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMotherCellPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMotherWorkPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMotherHomePhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMotherAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMotherName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabChildren.ResumeLayout(False)
        CType(Me.PanelChildrenConvertedLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelChildrenConvertedLayout.ResumeLayout(False)
        CType(Me.txtChildName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkChildSameAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChildAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabOtherInfo.ResumeLayout(False)
        Me.grpRestrainingOrders.ResumeLayout(False)
        Me.grpRestrainingOrders.PerformLayout()
        CType(Me.txtCourt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optYesCurrentRestrainingOrder.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optYesPastRestrainingOrder.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optNoRestrainingOrder.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpEducation.ResumeLayout(False)
        Me.grpEducation.PerformLayout()
        CType(Me.chkCurrentlyEnrolled.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSpecialEducation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGrade.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSchool.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpHealthInsurance.ResumeLayout(False)
        CType(Me.txtHealthInsuranceName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDriversLicense.ResumeLayout(False)
        Me.grpDriversLicense.PerformLayout()
        CType(Me.cmbLicenseState.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLicenseNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpMaritalStatus.ResumeLayout(False)
        CType(Me.txtMaritalStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpAppearance.ResumeLayout(False)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.txtFeaturesMarks.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtClothing.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComplexion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRace.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHair.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEyes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCitizenship.ResumeLayout(False)
        CType(Me.txtOtherCitizen.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optOtherCitizen.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optUSCitizen.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
