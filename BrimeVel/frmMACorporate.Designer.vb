Partial Class frmMACorporate
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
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
        Dim SuperToolTip9 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem9 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem9 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip10 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem10 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem10 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip11 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip12 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem11 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem11 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip13 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem12 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem12 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip14 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem13 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem13 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip15 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem14 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem14 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ResourceImageList As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMACorporate))
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip16 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem15 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip17 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem16 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem16 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip18 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem17 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem15 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.CaseWizard = New DevExpress.XtraWizard.WizardControl()
        Me.WizardPageCase = New DevExpress.XtraWizard.WelcomeWizardPage()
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
        Me.dtTermExpiration = New DevExpress.XtraEditors.DateEdit()
        Me.chkPOSameAddress = New DevExpress.XtraEditors.CheckEdit()
        Me.txtPOAddress = New DevExpress.XtraEditors.ButtonEdit()
        Me.lstParties = New System.Windows.Forms.ListView()
        Me.colName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colRole = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.txtAddress = New DevExpress.XtraEditors.ButtonEdit()
        Me.btnClearFields = New DevExpress.XtraEditors.SimpleButton()
        Me.btnDeleteParty = New DevExpress.XtraEditors.SimpleButton()
        Me.txtName = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.btnSaveParty = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem17 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SplitterItem1 = New DevExpress.XtraLayout.SplitterItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem16 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem5 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem31 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem32 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.WizardPageCorporation = New DevExpress.XtraWizard.WizardPage()
        Me.LayoutControlCorporation = New DevExpress.XtraLayout.LayoutControl()
        Me.txtCorpContactEmail = New DevExpress.XtraEditors.TextEdit()
        Me.txtCorpContactPhone = New DevExpress.XtraEditors.TextEdit()
        Me.txtCorpContactAddress = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtCorpContactName = New DevExpress.XtraEditors.TextEdit()
        Me.optPublicNo = New DevExpress.XtraEditors.CheckEdit()
        Me.optPublicYes = New DevExpress.XtraEditors.CheckEdit()
        Me.txtCorpDescription = New DevExpress.XtraEditors.TextEdit()
        Me.txtCommonIssued = New DevExpress.XtraEditors.TextEdit()
        Me.txtCommonAuthorized = New DevExpress.XtraEditors.TextEdit()
        Me.txtPreferredIssued = New DevExpress.XtraEditors.TextEdit()
        Me.txtPreferredAuthorized = New DevExpress.XtraEditors.TextEdit()
        Me.txtCorpFederalID = New DevExpress.XtraEditors.TextEdit()
        Me.txtCorpAddress = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtCorpJurisdiction = New DevExpress.XtraEditors.TextEdit()
        Me.txtCorpName = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem20 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem21 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup4 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem22 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem23 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup5 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem27 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem28 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem29 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem30 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup6 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem25 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem26 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem24 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem3 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem4 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem18 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem19 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.tipWizard = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.CaseWizard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CaseWizard.SuspendLayout()
        Me.WizardPageCase.SuspendLayout()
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
        CType(Me.dtTermExpiration.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtTermExpiration.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPOSameAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPOAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem32, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardPageCorporation.SuspendLayout()
        CType(Me.LayoutControlCorporation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControlCorporation.SuspendLayout()
        CType(Me.txtCorpContactEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCorpContactPhone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCorpContactAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCorpContactName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optPublicNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optPublicYes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCorpDescription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCommonIssued.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCommonAuthorized.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPreferredIssued.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPreferredAuthorized.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCorpFederalID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCorpAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCorpJurisdiction.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCorpName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CaseWizard
        '
        Me.CaseWizard.Controls.Add(Me.WizardPageCase)
        Me.CaseWizard.Controls.Add(Me.WizardPageParties)
        Me.CaseWizard.Controls.Add(Me.WizardPageCorporation)
        Me.CaseWizard.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CaseWizard.Location = New System.Drawing.Point(0, 0)
        Me.CaseWizard.Name = "CaseWizard"
        Me.CaseWizard.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.WizardPageCase, Me.WizardPageCorporation, Me.WizardPageParties})
        Me.CaseWizard.Size = New System.Drawing.Size(751, 576)
        Me.CaseWizard.Text = "Case Interview Wizard - MA/Corporate Filings"
        Me.CaseWizard.UseCancelButton = False
        Me.CaseWizard.WizardStyle = DevExpress.XtraWizard.WizardStyle.WizardAero
        '
        'WizardPageCase
        '
        Me.WizardPageCase.Controls.Add(Me.grpCaseFolder)
        Me.WizardPageCase.Controls.Add(Me.grpCaseInfo)
        Me.WizardPageCase.Name = "WizardPageCase"
        Me.WizardPageCase.Size = New System.Drawing.Size(691, 408)
        Me.WizardPageCase.Text = "Case Information"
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
        Me.txtCustomCaseFolder.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Browse...", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, "", Nothing, Nothing, True)})
        Me.txtCustomCaseFolder.Properties.ReadOnly = True
        Me.txtCustomCaseFolder.Size = New System.Drawing.Size(658, 22)
        ToolTipTitleItem5.Text = "Custom Case Folder Location"
        ToolTipItem5.LeftIndent = 6
        ToolTipItem5.Text = "The location of where documents created by BranoBex for this case will be saved. " & _
    "Click the ""Browse"" button to choose a folder. (You can choose any folder you wa" & _
    "nt.)"
        SuperToolTip5.Items.Add(ToolTipTitleItem5)
        SuperToolTip5.Items.Add(ToolTipItem5)
        Me.txtCustomCaseFolder.SuperTip = SuperToolTip5
        Me.txtCustomCaseFolder.TabIndex = 3
        Me.txtCustomCaseFolder.Visible = False
        '
        'lblCustomCaseFolder
        '
        Me.lblCustomCaseFolder.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        ToolTipTitleItem6.Text = "Default Case Folder"
        ToolTipItem6.LeftIndent = 6
        ToolTipItem6.Text = "BranoBex will choose where the documents you create for this case are saved."
        SuperToolTip6.Items.Add(ToolTipTitleItem6)
        SuperToolTip6.Items.Add(ToolTipItem6)
        Me.optDefaultCaseFolder.SuperTip = SuperToolTip6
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
        ToolTipTitleItem7.Text = "Custom Case Folder"
        ToolTipItem7.LeftIndent = 6
        ToolTipItem7.Text = "You can choose where BranoBex will save the documents you create for this case (t" & _
    "hey will still be visible and available in BranoBex). You can choose any folder " & _
    "you want."
        SuperToolTip7.Items.Add(ToolTipTitleItem7)
        SuperToolTip7.Items.Add(ToolTipItem7)
        Me.optCustomCaseFolder.SuperTip = SuperToolTip7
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
        Me.cmbCaseAttorney.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType((DevExpress.XtraEditors.Controls.ButtonPredefines.Combo Or DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.cmbCaseAttorney.Properties.Sorted = True
        Me.cmbCaseAttorney.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCaseAttorney.Size = New System.Drawing.Size(246, 22)
        ToolTipTitleItem8.Text = "Attorney for this Case"
        ToolTipItem8.LeftIndent = 6
        ToolTipItem8.Text = "Select an attorney from your firm. This case will be assigned to the attorney you" & _
    " select."
        SuperToolTip8.Items.Add(ToolTipTitleItem8)
        SuperToolTip8.Items.Add(ToolTipItem8)
        Me.cmbCaseAttorney.SuperTip = SuperToolTip8
        Me.cmbCaseAttorney.TabIndex = 3
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        ToolTipTitleItem9.Text = "Case Name"
        ToolTipItem9.LeftIndent = 6
        ToolTipItem9.Text = "The name of your case, as you would like it to appear."
        SuperToolTip9.Items.Add(ToolTipTitleItem9)
        SuperToolTip9.Items.Add(ToolTipItem9)
        Me.txtCaseName.SuperTip = SuperToolTip9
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
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.dtTermExpiration)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.chkPOSameAddress)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.txtPOAddress)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.lstParties)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.txtAddress)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.btnClearFields)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.btnDeleteParty)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.txtName)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.btnSaveParty)
        Me.PanelPartiesConvertedLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelPartiesConvertedLayout.Location = New System.Drawing.Point(0, 0)
        Me.PanelPartiesConvertedLayout.Name = "PanelPartiesConvertedLayout"
        Me.PanelPartiesConvertedLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Nullable(Of System.Drawing.Rectangle)(New System.Drawing.Rectangle(682, 312, 250, 350))
        Me.PanelPartiesConvertedLayout.Root = Me.LayoutControlGroup1
        Me.PanelPartiesConvertedLayout.Size = New System.Drawing.Size(691, 408)
        Me.PanelPartiesConvertedLayout.TabIndex = 0
        '
        'cmbPartyTypes
        '
        Me.cmbPartyTypes.EditValue = ""
        Me.cmbPartyTypes.Location = New System.Drawing.Point(111, 2)
        Me.cmbPartyTypes.Name = "cmbPartyTypes"
        Me.cmbPartyTypes.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPartyTypes.Properties.Appearance.Options.UseFont = True
        Me.cmbPartyTypes.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType((DevExpress.XtraEditors.Controls.ButtonPredefines.Combo Or DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.cmbPartyTypes.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.CheckedListBoxItem() {New DevExpress.XtraEditors.Controls.CheckedListBoxItem(Nothing, "CEO"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem(Nothing, "CFO"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem(Nothing, "Director"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem(Nothing, "President"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem(Nothing, "Registered Agent"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem(Nothing, "Secretary"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem(Nothing, "Treasurer")})
        Me.cmbPartyTypes.Properties.SelectAllItemVisible = False
        Me.cmbPartyTypes.Size = New System.Drawing.Size(314, 22)
        Me.cmbPartyTypes.StyleController = Me.PanelPartiesConvertedLayout
        Me.cmbPartyTypes.TabIndex = 0
        '
        'dtTermExpiration
        '
        Me.dtTermExpiration.EditValue = Nothing
        Me.dtTermExpiration.Location = New System.Drawing.Point(120, 129)
        Me.dtTermExpiration.Name = "dtTermExpiration"
        Me.dtTermExpiration.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtTermExpiration.Properties.Appearance.Options.UseFont = True
        Me.dtTermExpiration.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType((DevExpress.XtraEditors.Controls.ButtonPredefines.Combo Or DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.dtTermExpiration.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtTermExpiration.Size = New System.Drawing.Size(125, 22)
        Me.dtTermExpiration.StyleController = Me.PanelPartiesConvertedLayout
        ToolTipTitleItem10.Text = "Term Expiration Date"
        ToolTipItem10.LeftIndent = 6
        ToolTipItem10.Text = "Enter the date this party's term in office ends (if applicable)."
        SuperToolTip10.Items.Add(ToolTipTitleItem10)
        SuperToolTip10.Items.Add(ToolTipItem10)
        Me.dtTermExpiration.SuperTip = SuperToolTip10
        Me.dtTermExpiration.TabIndex = 5
        '
        'chkPOSameAddress
        '
        Me.chkPOSameAddress.Location = New System.Drawing.Point(109, 106)
        Me.chkPOSameAddress.Name = "chkPOSameAddress"
        Me.chkPOSameAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPOSameAddress.Properties.Appearance.Options.UseFont = True
        Me.chkPOSameAddress.Properties.Caption = "Post Office Address is the same as Residential Address"
        Me.chkPOSameAddress.Size = New System.Drawing.Size(311, 19)
        Me.chkPOSameAddress.StyleController = Me.PanelPartiesConvertedLayout
        ToolTipItem3.Text = "Check this box if the party's post office (mailing) address is the same as the par" & _
    "ty's residential address."
        SuperToolTip11.Items.Add(ToolTipItem3)
        Me.chkPOSameAddress.SuperTip = SuperToolTip11
        Me.chkPOSameAddress.TabIndex = 4
        '
        'txtPOAddress
        '
        Me.txtPOAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPOAddress.Location = New System.Drawing.Point(111, 80)
        Me.txtPOAddress.Name = "txtPOAddress"
        Me.txtPOAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPOAddress.Properties.Appearance.Options.UseFont = True
        Me.txtPOAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject6, "", Nothing, Nothing, True)})
        Me.txtPOAddress.Properties.ReadOnly = True
        Me.txtPOAddress.Size = New System.Drawing.Size(309, 22)
        Me.txtPOAddress.StyleController = Me.PanelPartiesConvertedLayout
        ToolTipTitleItem11.Text = "Post Office Address"
        ToolTipItem11.LeftIndent = 6
        ToolTipItem11.Text = "Click to enter or edit the post office address (a.k.a. the ""mailing address"") of t" & _
    "he party."
        SuperToolTip12.Items.Add(ToolTipTitleItem11)
        SuperToolTip12.Items.Add(ToolTipItem11)
        Me.txtPOAddress.SuperTip = SuperToolTip12
        Me.txtPOAddress.TabIndex = 3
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
        Me.lstParties.TabIndex = 8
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
        Me.txtAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAddress.Location = New System.Drawing.Point(111, 54)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress.Properties.Appearance.Options.UseFont = True
        Me.txtAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject7, "", Nothing, Nothing, True)})
        Me.txtAddress.Properties.ReadOnly = True
        Me.txtAddress.Size = New System.Drawing.Size(309, 22)
        Me.txtAddress.StyleController = Me.PanelPartiesConvertedLayout
        ToolTipTitleItem12.Text = "Residential Address"
        ToolTipItem12.LeftIndent = 6
        ToolTipItem12.Text = "Click to enter or edit the residential address of the party."
        SuperToolTip13.Items.Add(ToolTipTitleItem12)
        SuperToolTip13.Items.Add(ToolTipItem12)
        Me.txtAddress.SuperTip = SuperToolTip13
        Me.txtAddress.TabIndex = 2
        '
        'btnClearFields
        '
        Me.btnClearFields.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClearFields.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearFields.Appearance.Options.UseFont = True
        Me.btnClearFields.Image = My.Resources.Resources.agt_action_fail_16
        Me.btnClearFields.Location = New System.Drawing.Point(2, 372)
        Me.btnClearFields.Name = "btnClearFields"
        Me.btnClearFields.Size = New System.Drawing.Size(92, 34)
        Me.btnClearFields.StyleController = Me.PanelPartiesConvertedLayout
        ToolTipTitleItem13.Appearance.Image = My.Resources.Resources.agt_action_fail_16
        ToolTipTitleItem13.Appearance.Options.UseImage = True
        ToolTipTitleItem13.Image = My.Resources.Resources.agt_action_fail_16
        ToolTipTitleItem13.Text = "Clear Fields"
        ToolTipItem13.LeftIndent = 6
        ToolTipItem13.Text = "Clears the fields and canceles any changes you have made to the currently displaye" & _
    "d party (if any)."
        SuperToolTip14.Items.Add(ToolTipTitleItem13)
        SuperToolTip14.Items.Add(ToolTipItem13)
        Me.btnClearFields.SuperTip = SuperToolTip14
        Me.btnClearFields.TabIndex = 6
        Me.btnClearFields.Text = "Clear Fields"
        '
        'btnDeleteParty
        '
        Me.btnDeleteParty.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteParty.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteParty.Appearance.Options.UseFont = True
        Me.btnDeleteParty.Image = My.Resources.Resources.cross
        Me.btnDeleteParty.Location = New System.Drawing.Point(429, 372)
        Me.btnDeleteParty.Name = "btnDeleteParty"
        Me.btnDeleteParty.Size = New System.Drawing.Size(260, 34)
        Me.btnDeleteParty.StyleController = Me.PanelPartiesConvertedLayout
        ToolTipTitleItem14.Appearance.Image = My.Resources.Resources.cross
        ToolTipTitleItem14.Appearance.Options.UseImage = True
        ToolTipTitleItem14.Image = My.Resources.Resources.cross
        ToolTipTitleItem14.Text = "Delete Party"
        ToolTipItem14.LeftIndent = 6
        ToolTipItem14.Text = "Deletes the selected party (or parties) permanently from this case."
        SuperToolTip15.Items.Add(ToolTipTitleItem14)
        SuperToolTip15.Items.Add(ToolTipItem14)
        Me.btnDeleteParty.SuperTip = SuperToolTip15
        Me.btnDeleteParty.TabIndex = 9
        Me.btnDeleteParty.Text = "Delete Party"
        '
        'txtName
        '
        Me.txtName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtName.Location = New System.Drawing.Point(111, 28)
        Me.txtName.Name = "txtName"
        Me.txtName.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Properties.Appearance.Options.UseFont = True
        ToolTipTitleItem15.Text = "Choose Existing Party"
        ToolTipItem4.Appearance.Image = My.Resources.Resources.group
        ToolTipItem4.Appearance.Options.UseImage = True
        ToolTipItem4.Image = My.Resources.Resources.group
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = "Click to choose a party you've entered previously."
        SuperToolTip16.Items.Add(ToolTipTitleItem15)
        SuperToolTip16.Items.Add(ToolTipItem4)
        Me.txtName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(ResourceImageList.GetObject("txtName.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject8, "", Nothing, SuperToolTip16, True)})
        Me.txtName.Size = New System.Drawing.Size(309, 22)
        Me.txtName.StyleController = Me.PanelPartiesConvertedLayout
        ToolTipTitleItem16.Text = "Party Name"
        ToolTipItem16.LeftIndent = 6
        ToolTipItem16.Text = "Type the name of the party, or click the button on the right to choose a previous" & _
    "ly entered party."
        SuperToolTip17.Items.Add(ToolTipTitleItem16)
        SuperToolTip17.Items.Add(ToolTipItem16)
        Me.txtName.SuperTip = SuperToolTip17
        Me.txtName.TabIndex = 1
        '
        'btnSaveParty
        '
        Me.btnSaveParty.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveParty.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveParty.Appearance.Options.UseFont = True
        Me.btnSaveParty.Image = My.Resources.Resources.disk
        Me.btnSaveParty.Location = New System.Drawing.Point(98, 372)
        Me.btnSaveParty.Name = "btnSaveParty"
        Me.btnSaveParty.Size = New System.Drawing.Size(322, 34)
        Me.btnSaveParty.StyleController = Me.PanelPartiesConvertedLayout
        ToolTipTitleItem17.Appearance.Image = My.Resources.Resources.disk
        ToolTipTitleItem17.Appearance.Options.UseImage = True
        ToolTipTitleItem17.Image = My.Resources.Resources.disk
        ToolTipTitleItem17.Text = "Save Party"
        ToolTipItem15.LeftIndent = 6
        ToolTipItem15.Text = "Saves the currently displayed party."
        SuperToolTip18.Items.Add(ToolTipTitleItem17)
        SuperToolTip18.Items.Add(ToolTipItem15)
        Me.btnSaveParty.SuperTip = SuperToolTip18
        Me.btnSaveParty.TabIndex = 7
        Me.btnSaveParty.Text = "Save Party"
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup1.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlGroup1.CustomizationFormText = "Root"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem5, Me.LayoutControlItem7, Me.LayoutControlItem8, Me.LayoutControlItem9, Me.LayoutControlItem17, Me.SplitterItem1, Me.EmptySpaceItem1, Me.LayoutControlItem2, Me.LayoutControlItem16, Me.EmptySpaceItem5, Me.LayoutControlItem31, Me.EmptySpaceItem2, Me.LayoutControlItem32})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(691, 408)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.lstParties
        Me.LayoutControlItem1.CustomizationFormText = "lstPartiesitem"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(427, 0)
        Me.LayoutControlItem1.Name = "lstPartiesitem"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(264, 370)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.txtAddress
        Me.LayoutControlItem5.CustomizationFormText = "Address:"
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 52)
        Me.LayoutControlItem5.Name = "txtAddressitem"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(422, 26)
        Me.LayoutControlItem5.Text = "Residential Address:"
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(106, 15)
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.btnClearFields
        Me.LayoutControlItem7.CustomizationFormText = "btnClearFieldsitem"
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 370)
        Me.LayoutControlItem7.MaxSize = New System.Drawing.Size(0, 38)
        Me.LayoutControlItem7.MinSize = New System.Drawing.Size(94, 38)
        Me.LayoutControlItem7.Name = "btnClearFieldsitem"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(96, 38)
        Me.LayoutControlItem7.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem7.TextLocation = DevExpress.Utils.Locations.Right
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem7.TextVisible = False
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.btnDeleteParty
        Me.LayoutControlItem8.CustomizationFormText = "btnDeletePartyitem"
        Me.LayoutControlItem8.Location = New System.Drawing.Point(427, 370)
        Me.LayoutControlItem8.MaxSize = New System.Drawing.Size(0, 38)
        Me.LayoutControlItem8.MinSize = New System.Drawing.Size(97, 38)
        Me.LayoutControlItem8.Name = "btnDeletePartyitem"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(264, 38)
        Me.LayoutControlItem8.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = False
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.txtName
        Me.LayoutControlItem9.CustomizationFormText = "Name:"
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem9.Name = "cmbNameitem"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(422, 26)
        Me.LayoutControlItem9.Text = "Name:"
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(106, 15)
        '
        'LayoutControlItem17
        '
        Me.LayoutControlItem17.Control = Me.btnSaveParty
        Me.LayoutControlItem17.CustomizationFormText = "btnSavePartyitem"
        Me.LayoutControlItem17.Location = New System.Drawing.Point(96, 370)
        Me.LayoutControlItem17.MaxSize = New System.Drawing.Size(0, 38)
        Me.LayoutControlItem17.MinSize = New System.Drawing.Size(88, 38)
        Me.LayoutControlItem17.Name = "btnSavePartyitem"
        Me.LayoutControlItem17.Size = New System.Drawing.Size(326, 38)
        Me.LayoutControlItem17.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem17.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem17.TextVisible = False
        '
        'SplitterItem1
        '
        Me.SplitterItem1.AllowHotTrack = True
        Me.SplitterItem1.CustomizationFormText = "SplitterItem1"
        Me.SplitterItem1.Location = New System.Drawing.Point(422, 26)
        Me.SplitterItem1.Name = "SplitterItem1"
        Me.SplitterItem1.Size = New System.Drawing.Size(5, 382)
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.CustomizationFormText = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 153)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(422, 217)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.txtPOAddress
        Me.LayoutControlItem2.CustomizationFormText = "Post Office Address:"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 78)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(422, 26)
        Me.LayoutControlItem2.Text = "Post Office Address:"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(106, 15)
        '
        'LayoutControlItem16
        '
        Me.LayoutControlItem16.Control = Me.chkPOSameAddress
        Me.LayoutControlItem16.CustomizationFormText = "LayoutControlItem16"
        Me.LayoutControlItem16.Location = New System.Drawing.Point(107, 104)
        Me.LayoutControlItem16.Name = "LayoutControlItem16"
        Me.LayoutControlItem16.Size = New System.Drawing.Size(315, 23)
        Me.LayoutControlItem16.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem16.TextVisible = False
        '
        'EmptySpaceItem5
        '
        Me.EmptySpaceItem5.AllowHotTrack = False
        Me.EmptySpaceItem5.CustomizationFormText = "EmptySpaceItem5"
        Me.EmptySpaceItem5.Location = New System.Drawing.Point(0, 104)
        Me.EmptySpaceItem5.Name = "EmptySpaceItem5"
        Me.EmptySpaceItem5.Size = New System.Drawing.Size(107, 23)
        Me.EmptySpaceItem5.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem31
        '
        Me.LayoutControlItem31.Control = Me.dtTermExpiration
        Me.LayoutControlItem31.CustomizationFormText = "Term Expiration Date:"
        Me.LayoutControlItem31.Location = New System.Drawing.Point(0, 127)
        Me.LayoutControlItem31.Name = "LayoutControlItem31"
        Me.LayoutControlItem31.Size = New System.Drawing.Size(247, 26)
        Me.LayoutControlItem31.Text = "Term Expiration Date:"
        Me.LayoutControlItem31.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.LayoutControlItem31.TextSize = New System.Drawing.Size(113, 15)
        Me.LayoutControlItem31.TextToControlDistance = 5
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.CustomizationFormText = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(247, 127)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(175, 26)
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem32
        '
        Me.LayoutControlItem32.Control = Me.cmbPartyTypes
        Me.LayoutControlItem32.CustomizationFormText = "This party is the:"
        Me.LayoutControlItem32.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem32.Name = "LayoutControlItem32"
        Me.LayoutControlItem32.Size = New System.Drawing.Size(427, 26)
        Me.LayoutControlItem32.Text = "This party is the:"
        Me.LayoutControlItem32.TextSize = New System.Drawing.Size(106, 15)
        '
        'WizardPageCorporation
        '
        Me.WizardPageCorporation.Controls.Add(Me.LayoutControlCorporation)
        Me.WizardPageCorporation.Name = "WizardPageCorporation"
        Me.WizardPageCorporation.Size = New System.Drawing.Size(691, 408)
        Me.WizardPageCorporation.Text = "Information about the Corporation"
        '
        'LayoutControlCorporation
        '
        Me.LayoutControlCorporation.AllowCustomization = False
        Me.LayoutControlCorporation.Controls.Add(Me.txtCorpContactEmail)
        Me.LayoutControlCorporation.Controls.Add(Me.txtCorpContactPhone)
        Me.LayoutControlCorporation.Controls.Add(Me.txtCorpContactAddress)
        Me.LayoutControlCorporation.Controls.Add(Me.txtCorpContactName)
        Me.LayoutControlCorporation.Controls.Add(Me.optPublicNo)
        Me.LayoutControlCorporation.Controls.Add(Me.optPublicYes)
        Me.LayoutControlCorporation.Controls.Add(Me.txtCorpDescription)
        Me.LayoutControlCorporation.Controls.Add(Me.txtCommonIssued)
        Me.LayoutControlCorporation.Controls.Add(Me.txtCommonAuthorized)
        Me.LayoutControlCorporation.Controls.Add(Me.txtPreferredIssued)
        Me.LayoutControlCorporation.Controls.Add(Me.txtPreferredAuthorized)
        Me.LayoutControlCorporation.Controls.Add(Me.txtCorpFederalID)
        Me.LayoutControlCorporation.Controls.Add(Me.txtCorpAddress)
        Me.LayoutControlCorporation.Controls.Add(Me.txtCorpJurisdiction)
        Me.LayoutControlCorporation.Controls.Add(Me.txtCorpName)
        Me.LayoutControlCorporation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControlCorporation.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlCorporation.Name = "LayoutControlCorporation"
        Me.LayoutControlCorporation.Root = Me.LayoutControlGroup2
        Me.LayoutControlCorporation.Size = New System.Drawing.Size(691, 408)
        Me.LayoutControlCorporation.TabIndex = 0
        Me.LayoutControlCorporation.Text = "LayoutControl1"
        '
        'txtCorpContactEmail
        '
        Me.txtCorpContactEmail.Location = New System.Drawing.Point(440, 318)
        Me.txtCorpContactEmail.Name = "txtCorpContactEmail"
        Me.txtCorpContactEmail.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCorpContactEmail.Properties.Appearance.Options.UseFont = True
        Me.txtCorpContactEmail.Size = New System.Drawing.Size(236, 22)
        Me.txtCorpContactEmail.StyleController = Me.LayoutControlCorporation
        Me.txtCorpContactEmail.TabIndex = 14
        '
        'txtCorpContactPhone
        '
        Me.txtCorpContactPhone.Location = New System.Drawing.Point(108, 318)
        Me.txtCorpContactPhone.Name = "txtCorpContactPhone"
        Me.txtCorpContactPhone.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCorpContactPhone.Properties.Appearance.Options.UseFont = True
        Me.txtCorpContactPhone.Size = New System.Drawing.Size(235, 22)
        Me.txtCorpContactPhone.StyleController = Me.LayoutControlCorporation
        Me.txtCorpContactPhone.TabIndex = 13
        '
        'txtCorpContactAddress
        '
        Me.txtCorpContactAddress.Location = New System.Drawing.Point(108, 292)
        Me.txtCorpContactAddress.Name = "txtCorpContactAddress"
        Me.txtCorpContactAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCorpContactAddress.Properties.Appearance.Options.UseFont = True
        Me.txtCorpContactAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, "", Nothing, Nothing, True)})
        Me.txtCorpContactAddress.Properties.ReadOnly = True
        Me.txtCorpContactAddress.Size = New System.Drawing.Size(568, 22)
        Me.txtCorpContactAddress.StyleController = Me.LayoutControlCorporation
        Me.txtCorpContactAddress.TabIndex = 12
        '
        'txtCorpContactName
        '
        Me.txtCorpContactName.Location = New System.Drawing.Point(108, 266)
        Me.txtCorpContactName.Name = "txtCorpContactName"
        Me.txtCorpContactName.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCorpContactName.Properties.Appearance.Options.UseFont = True
        Me.txtCorpContactName.Size = New System.Drawing.Size(568, 22)
        Me.txtCorpContactName.StyleController = Me.LayoutControlCorporation
        Me.txtCorpContactName.TabIndex = 11
        '
        'optPublicNo
        '
        Me.optPublicNo.EditValue = True
        Me.optPublicNo.Location = New System.Drawing.Point(89, 217)
        Me.optPublicNo.Name = "optPublicNo"
        Me.optPublicNo.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPublicNo.Properties.Appearance.Options.UseFont = True
        Me.optPublicNo.Properties.Caption = "No"
        Me.optPublicNo.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optPublicNo.Properties.RadioGroupIndex = 1
        Me.optPublicNo.Size = New System.Drawing.Size(66, 19)
        Me.optPublicNo.StyleController = Me.LayoutControlCorporation
        Me.optPublicNo.TabIndex = 10
        '
        'optPublicYes
        '
        Me.optPublicYes.Location = New System.Drawing.Point(15, 217)
        Me.optPublicYes.Name = "optPublicYes"
        Me.optPublicYes.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPublicYes.Properties.Appearance.Options.UseFont = True
        Me.optPublicYes.Properties.Caption = "Yes"
        Me.optPublicYes.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optPublicYes.Properties.RadioGroupIndex = 1
        Me.optPublicYes.Size = New System.Drawing.Size(70, 19)
        Me.optPublicYes.StyleController = Me.LayoutControlCorporation
        Me.optPublicYes.TabIndex = 9
        Me.optPublicYes.TabStop = False
        '
        'txtCorpDescription
        '
        Me.txtCorpDescription.Location = New System.Drawing.Point(176, 90)
        Me.txtCorpDescription.Name = "txtCorpDescription"
        Me.txtCorpDescription.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCorpDescription.Properties.Appearance.Options.UseFont = True
        Me.txtCorpDescription.Size = New System.Drawing.Size(503, 22)
        Me.txtCorpDescription.StyleController = Me.LayoutControlCorporation
        Me.txtCorpDescription.TabIndex = 4
        '
        'txtCommonIssued
        '
        Me.txtCommonIssued.Location = New System.Drawing.Point(144, 165)
        Me.txtCommonIssued.Name = "txtCommonIssued"
        Me.txtCommonIssued.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCommonIssued.Properties.Appearance.Options.UseFont = True
        Me.txtCommonIssued.Size = New System.Drawing.Size(186, 22)
        Me.txtCommonIssued.StyleController = Me.LayoutControlCorporation
        Me.txtCommonIssued.TabIndex = 6
        '
        'txtCommonAuthorized
        '
        Me.txtCommonAuthorized.Location = New System.Drawing.Point(144, 139)
        Me.txtCommonAuthorized.Name = "txtCommonAuthorized"
        Me.txtCommonAuthorized.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCommonAuthorized.Properties.Appearance.Options.UseFont = True
        Me.txtCommonAuthorized.Size = New System.Drawing.Size(186, 22)
        Me.txtCommonAuthorized.StyleController = Me.LayoutControlCorporation
        Me.txtCommonAuthorized.TabIndex = 5
        '
        'txtPreferredIssued
        '
        Me.txtPreferredIssued.Location = New System.Drawing.Point(469, 165)
        Me.txtPreferredIssued.Name = "txtPreferredIssued"
        Me.txtPreferredIssued.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPreferredIssued.Properties.Appearance.Options.UseFont = True
        Me.txtPreferredIssued.Size = New System.Drawing.Size(207, 22)
        Me.txtPreferredIssued.StyleController = Me.LayoutControlCorporation
        Me.txtPreferredIssued.TabIndex = 8
        '
        'txtPreferredAuthorized
        '
        Me.txtPreferredAuthorized.Location = New System.Drawing.Point(469, 139)
        Me.txtPreferredAuthorized.Name = "txtPreferredAuthorized"
        Me.txtPreferredAuthorized.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPreferredAuthorized.Properties.Appearance.Options.UseFont = True
        Me.txtPreferredAuthorized.Size = New System.Drawing.Size(207, 22)
        Me.txtPreferredAuthorized.StyleController = Me.LayoutControlCorporation
        Me.txtPreferredAuthorized.TabIndex = 7
        '
        'txtCorpFederalID
        '
        Me.txtCorpFederalID.Location = New System.Drawing.Point(511, 64)
        Me.txtCorpFederalID.Name = "txtCorpFederalID"
        Me.txtCorpFederalID.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCorpFederalID.Properties.Appearance.Options.UseFont = True
        Me.txtCorpFederalID.Size = New System.Drawing.Size(168, 22)
        Me.txtCorpFederalID.StyleController = Me.LayoutControlCorporation
        Me.txtCorpFederalID.TabIndex = 3
        '
        'txtCorpAddress
        '
        Me.txtCorpAddress.Location = New System.Drawing.Point(176, 38)
        Me.txtCorpAddress.Name = "txtCorpAddress"
        Me.txtCorpAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCorpAddress.Properties.Appearance.Options.UseFont = True
        Me.txtCorpAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, "", Nothing, Nothing, True)})
        Me.txtCorpAddress.Properties.ReadOnly = True
        Me.txtCorpAddress.Size = New System.Drawing.Size(503, 22)
        Me.txtCorpAddress.StyleController = Me.LayoutControlCorporation
        Me.txtCorpAddress.TabIndex = 1
        '
        'txtCorpJurisdiction
        '
        Me.txtCorpJurisdiction.Location = New System.Drawing.Point(176, 64)
        Me.txtCorpJurisdiction.Name = "txtCorpJurisdiction"
        Me.txtCorpJurisdiction.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCorpJurisdiction.Properties.Appearance.Options.UseFont = True
        Me.txtCorpJurisdiction.Size = New System.Drawing.Size(167, 22)
        Me.txtCorpJurisdiction.StyleController = Me.LayoutControlCorporation
        Me.txtCorpJurisdiction.TabIndex = 2
        '
        'txtCorpName
        '
        Me.txtCorpName.Location = New System.Drawing.Point(176, 12)
        Me.txtCorpName.Name = "txtCorpName"
        Me.txtCorpName.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCorpName.Properties.Appearance.Options.UseFont = True
        Me.txtCorpName.Size = New System.Drawing.Size(503, 22)
        Me.txtCorpName.StyleController = Me.LayoutControlCorporation
        Me.txtCorpName.TabIndex = 0
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.AppearanceGroup.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup2.AppearanceGroup.Options.UseFont = True
        Me.LayoutControlGroup2.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup2.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlGroup2.CustomizationFormText = "LayoutControlGroup2"
        Me.LayoutControlGroup2.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup2.GroupBordersVisible = False
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem4, Me.LayoutControlItem6, Me.LayoutControlGroup3, Me.LayoutControlGroup4, Me.LayoutControlGroup5, Me.LayoutControlGroup6, Me.LayoutControlItem24, Me.EmptySpaceItem3, Me.EmptySpaceItem4, Me.LayoutControlItem18, Me.LayoutControlItem19})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(691, 408)
        Me.LayoutControlGroup2.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.txtCorpName
        Me.LayoutControlItem4.CustomizationFormText = "Exact name of Corporation:"
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(671, 26)
        Me.LayoutControlItem4.Text = "Exact name of Corporation:"
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(161, 15)
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.txtCorpJurisdiction
        Me.LayoutControlItem6.CustomizationFormText = "Jurisdiction of incorporation:"
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 52)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(335, 26)
        Me.LayoutControlItem6.Text = "Jurisdiction of incorporation:"
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(161, 15)
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.CustomizationFormText = "Preferred Stock"
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem20, Me.LayoutControlItem21})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(325, 104)
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignLocal
        Me.LayoutControlGroup3.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(346, 78)
        Me.LayoutControlGroup3.Text = "Preferred Stock"
        '
        'LayoutControlItem20
        '
        Me.LayoutControlItem20.Control = Me.txtPreferredAuthorized
        Me.LayoutControlItem20.CustomizationFormText = "Authorized:"
        Me.LayoutControlItem20.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem20.Name = "LayoutControlItem20"
        Me.LayoutControlItem20.Size = New System.Drawing.Size(340, 26)
        Me.LayoutControlItem20.Text = "Authorized:"
        Me.LayoutControlItem20.TextSize = New System.Drawing.Size(126, 15)
        '
        'LayoutControlItem21
        '
        Me.LayoutControlItem21.Control = Me.txtPreferredIssued
        Me.LayoutControlItem21.CustomizationFormText = "Issued and outstanding:"
        Me.LayoutControlItem21.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem21.Name = "LayoutControlItem21"
        Me.LayoutControlItem21.Size = New System.Drawing.Size(340, 26)
        Me.LayoutControlItem21.Text = "Issued and outstanding:"
        Me.LayoutControlItem21.TextSize = New System.Drawing.Size(126, 15)
        '
        'LayoutControlGroup4
        '
        Me.LayoutControlGroup4.CustomizationFormText = "Common Stock"
        Me.LayoutControlGroup4.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem22, Me.LayoutControlItem23})
        Me.LayoutControlGroup4.Location = New System.Drawing.Point(0, 104)
        Me.LayoutControlGroup4.Name = "LayoutControlGroup4"
        Me.LayoutControlGroup4.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignLocal
        Me.LayoutControlGroup4.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup4.Size = New System.Drawing.Size(325, 78)
        Me.LayoutControlGroup4.Text = "Common Stock"
        '
        'LayoutControlItem22
        '
        Me.LayoutControlItem22.Control = Me.txtCommonAuthorized
        Me.LayoutControlItem22.CustomizationFormText = "Authorized:"
        Me.LayoutControlItem22.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem22.Name = "LayoutControlItem22"
        Me.LayoutControlItem22.Size = New System.Drawing.Size(319, 26)
        Me.LayoutControlItem22.Text = "Authorized:"
        Me.LayoutControlItem22.TextSize = New System.Drawing.Size(126, 15)
        '
        'LayoutControlItem23
        '
        Me.LayoutControlItem23.Control = Me.txtCommonIssued
        Me.LayoutControlItem23.CustomizationFormText = "Issued and outstanding:"
        Me.LayoutControlItem23.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem23.Name = "LayoutControlItem23"
        Me.LayoutControlItem23.Size = New System.Drawing.Size(319, 26)
        Me.LayoutControlItem23.Text = "Issued and outstanding:"
        Me.LayoutControlItem23.TextSize = New System.Drawing.Size(126, 15)
        '
        'LayoutControlGroup5
        '
        Me.LayoutControlGroup5.CustomizationFormText = "Contact Information for the Corporation"
        Me.LayoutControlGroup5.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem27, Me.LayoutControlItem28, Me.LayoutControlItem29, Me.LayoutControlItem30})
        Me.LayoutControlGroup5.Location = New System.Drawing.Point(0, 231)
        Me.LayoutControlGroup5.Name = "LayoutControlGroup5"
        Me.LayoutControlGroup5.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignLocal
        Me.LayoutControlGroup5.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup5.Size = New System.Drawing.Size(671, 104)
        Me.LayoutControlGroup5.Text = "Contact Information for the Corporation"
        '
        'LayoutControlItem27
        '
        Me.LayoutControlItem27.Control = Me.txtCorpContactName
        Me.LayoutControlItem27.CustomizationFormText = "Contact Name:"
        Me.LayoutControlItem27.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem27.Name = "LayoutControlItem27"
        Me.LayoutControlItem27.Size = New System.Drawing.Size(665, 26)
        Me.LayoutControlItem27.Text = "Contact Name:"
        Me.LayoutControlItem27.TextSize = New System.Drawing.Size(90, 15)
        '
        'LayoutControlItem28
        '
        Me.LayoutControlItem28.Control = Me.txtCorpContactAddress
        Me.LayoutControlItem28.CustomizationFormText = "Contact Address:"
        Me.LayoutControlItem28.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem28.Name = "LayoutControlItem28"
        Me.LayoutControlItem28.Size = New System.Drawing.Size(665, 26)
        Me.LayoutControlItem28.Text = "Contact Address:"
        Me.LayoutControlItem28.TextSize = New System.Drawing.Size(90, 15)
        '
        'LayoutControlItem29
        '
        Me.LayoutControlItem29.Control = Me.txtCorpContactPhone
        Me.LayoutControlItem29.CustomizationFormText = "Contact Phone:"
        Me.LayoutControlItem29.Location = New System.Drawing.Point(0, 52)
        Me.LayoutControlItem29.Name = "LayoutControlItem29"
        Me.LayoutControlItem29.Size = New System.Drawing.Size(332, 26)
        Me.LayoutControlItem29.Text = "Contact Phone:"
        Me.LayoutControlItem29.TextSize = New System.Drawing.Size(90, 15)
        '
        'LayoutControlItem30
        '
        Me.LayoutControlItem30.Control = Me.txtCorpContactEmail
        Me.LayoutControlItem30.CustomizationFormText = "Contact Email:"
        Me.LayoutControlItem30.Location = New System.Drawing.Point(332, 52)
        Me.LayoutControlItem30.Name = "LayoutControlItem30"
        Me.LayoutControlItem30.Size = New System.Drawing.Size(333, 26)
        Me.LayoutControlItem30.Text = "Contact Email:"
        Me.LayoutControlItem30.TextSize = New System.Drawing.Size(90, 15)
        '
        'LayoutControlGroup6
        '
        Me.LayoutControlGroup6.CustomizationFormText = "Publicly Traded?"
        Me.LayoutControlGroup6.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem25, Me.LayoutControlItem26})
        Me.LayoutControlGroup6.Location = New System.Drawing.Point(0, 182)
        Me.LayoutControlGroup6.Name = "LayoutControlGroup6"
        Me.LayoutControlGroup6.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup6.Size = New System.Drawing.Size(150, 49)
        Me.LayoutControlGroup6.Text = "Publicly Traded?"
        '
        'LayoutControlItem25
        '
        Me.LayoutControlItem25.Control = Me.optPublicYes
        Me.LayoutControlItem25.CustomizationFormText = "LayoutControlItem25"
        Me.LayoutControlItem25.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem25.Name = "LayoutControlItem25"
        Me.LayoutControlItem25.Size = New System.Drawing.Size(74, 23)
        Me.LayoutControlItem25.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem25.TextVisible = False
        '
        'LayoutControlItem26
        '
        Me.LayoutControlItem26.Control = Me.optPublicNo
        Me.LayoutControlItem26.CustomizationFormText = "LayoutControlItem26"
        Me.LayoutControlItem26.Location = New System.Drawing.Point(74, 0)
        Me.LayoutControlItem26.Name = "LayoutControlItem26"
        Me.LayoutControlItem26.Size = New System.Drawing.Size(70, 23)
        Me.LayoutControlItem26.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem26.TextVisible = False
        '
        'LayoutControlItem24
        '
        Me.LayoutControlItem24.Control = Me.txtCorpDescription
        Me.LayoutControlItem24.CustomizationFormText = "Description of business:"
        Me.LayoutControlItem24.Location = New System.Drawing.Point(0, 78)
        Me.LayoutControlItem24.Name = "LayoutControlItem24"
        Me.LayoutControlItem24.Size = New System.Drawing.Size(671, 26)
        Me.LayoutControlItem24.Text = "Description of business:"
        Me.LayoutControlItem24.TextSize = New System.Drawing.Size(161, 15)
        '
        'EmptySpaceItem3
        '
        Me.EmptySpaceItem3.AllowHotTrack = False
        Me.EmptySpaceItem3.CustomizationFormText = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Location = New System.Drawing.Point(150, 182)
        Me.EmptySpaceItem3.Name = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Size = New System.Drawing.Size(521, 49)
        Me.EmptySpaceItem3.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem4
        '
        Me.EmptySpaceItem4.AllowHotTrack = False
        Me.EmptySpaceItem4.CustomizationFormText = "EmptySpaceItem4"
        Me.EmptySpaceItem4.Location = New System.Drawing.Point(0, 335)
        Me.EmptySpaceItem4.Name = "EmptySpaceItem4"
        Me.EmptySpaceItem4.Size = New System.Drawing.Size(671, 53)
        Me.EmptySpaceItem4.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem18
        '
        Me.LayoutControlItem18.Control = Me.txtCorpAddress
        Me.LayoutControlItem18.CustomizationFormText = "Principal office address:"
        Me.LayoutControlItem18.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem18.Name = "LayoutControlItem18"
        Me.LayoutControlItem18.Size = New System.Drawing.Size(671, 26)
        Me.LayoutControlItem18.Text = "Principal office address:"
        Me.LayoutControlItem18.TextSize = New System.Drawing.Size(161, 15)
        '
        'LayoutControlItem19
        '
        Me.LayoutControlItem19.Control = Me.txtCorpFederalID
        Me.LayoutControlItem19.CustomizationFormText = "Federal Identification Number:"
        Me.LayoutControlItem19.Location = New System.Drawing.Point(335, 52)
        Me.LayoutControlItem19.Name = "LayoutControlItem19"
        Me.LayoutControlItem19.Size = New System.Drawing.Size(336, 26)
        Me.LayoutControlItem19.Text = "Federal Identification Number:"
        Me.LayoutControlItem19.TextSize = New System.Drawing.Size(161, 15)
        '
        'tipWizard
        '
        Me.tipWizard.IsBalloon = True
        '
        'frmMACorporate
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(751, 576)
        Me.Controls.Add(Me.CaseWizard)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(ResourceImageList.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(767, 608)
        Me.Name = "frmMACorporate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "New Case - MA/Corporate Filings"
        CType(Me.CaseWizard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CaseWizard.ResumeLayout(False)
        Me.WizardPageCase.ResumeLayout(False)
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
        CType(Me.cmbPartyTypes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtTermExpiration.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtTermExpiration.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPOSameAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPOAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem32, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardPageCorporation.ResumeLayout(False)
        CType(Me.LayoutControlCorporation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlCorporation.ResumeLayout(False)
        CType(Me.txtCorpContactEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCorpContactPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCorpContactAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCorpContactName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optPublicNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optPublicYes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCorpDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCommonIssued.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCommonAuthorized.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPreferredIssued.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPreferredAuthorized.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCorpFederalID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCorpAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCorpJurisdiction.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCorpName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
