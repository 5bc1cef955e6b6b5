<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMACriminal
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.CaseWizard = New DevExpress.XtraWizard.WizardControl()
        Me.WizardPageCase = New DevExpress.XtraWizard.WelcomeWizardPage()
        Me.WizardPageDefendants = New DevExpress.XtraWizard.WizardPage()
        Me.WizardPageParties = New DevExpress.XtraWizard.CompletionWizardPage()
        Me.grpCaseInfo = New System.Windows.Forms.GroupBox()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.txtCaseName = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbCaseAttorney = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.grpCaseStatus = New System.Windows.Forms.GroupBox()
        Me.optCaseActive = New DevExpress.XtraEditors.CheckEdit()
        Me.optCaseInactive = New DevExpress.XtraEditors.CheckEdit()
        Me.grpCaseOptional = New System.Windows.Forms.GroupBox()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbCaseCounty = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtCaseDocket = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.txtCaseStatusCode = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.txtCaseTypeIssue = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.optCaseSuperior = New DevExpress.XtraEditors.CheckEdit()
        Me.optCaseDistrict = New DevExpress.XtraEditors.CheckEdit()
        Me.optCaseBostonMunicipal = New DevExpress.XtraEditors.CheckEdit()
        Me.optCaseJuvenile = New DevExpress.XtraEditors.CheckEdit()
        Me.lblCaseDivision = New DevExpress.XtraEditors.LabelControl()
        Me.txtCaseDivision = New DevExpress.XtraEditors.TextEdit()
        Me.grpCaseFolder = New System.Windows.Forms.GroupBox()
        Me.optDefaultCaseFolder = New DevExpress.XtraEditors.CheckEdit()
        Me.optCustomCaseFolder = New DevExpress.XtraEditors.CheckEdit()
        Me.lblCustomCaseFolder = New DevExpress.XtraEditors.LabelControl()
        Me.txtCustomCaseFolder = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.optDefendant = New DevExpress.XtraEditors.CheckEdit()
        Me.optCoDefendant = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.txtDefName = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.txtDefAddress = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.optDefFemale = New DevExpress.XtraEditors.CheckEdit()
        Me.optDefMale = New DevExpress.XtraEditors.CheckEdit()
        Me.optDefNone = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.txtDefSSN = New DevExpress.XtraEditors.TextEdit()
        Me.chkDefGreenCard = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.txtDefHomePhone = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.txtDefWorkPhone = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.txtDefCellPhone = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.txtDefEmployment = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.txtDefProbationOfficer = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.txtDefAttorney = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.txtDefAttorneyTitle = New DevExpress.XtraEditors.TextEdit()
        Me.btnDefendantInfo = New DevExpress.XtraEditors.SimpleButton()
        Me.btnClearDefendant = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSaveDefendant = New DevExpress.XtraEditors.SimpleButton()
        Me.lstDefendants = New System.Windows.Forms.ListView()
        Me.colDefName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colDefRole = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnDeleteDefendant = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.optPlaintiff = New DevExpress.XtraEditors.CheckEdit()
        Me.optWitness = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl()
        Me.txtName = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl()
        Me.txtAddress = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl()
        Me.optFemale = New DevExpress.XtraEditors.CheckEdit()
        Me.optMale = New DevExpress.XtraEditors.CheckEdit()
        Me.optNone = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl()
        Me.txtHomePhone = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl()
        Me.txtWorkPhone = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl()
        Me.txtCellPhone = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl27 = New DevExpress.XtraEditors.LabelControl()
        Me.txtAttorney = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl28 = New DevExpress.XtraEditors.LabelControl()
        Me.txtAttorneyTitle = New DevExpress.XtraEditors.TextEdit()
        Me.btnClearFields = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSaveParty = New DevExpress.XtraEditors.SimpleButton()
        Me.lstParties = New System.Windows.Forms.ListView()
        Me.colName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colRole = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnDeleteParty = New DevExpress.XtraEditors.SimpleButton()
        Me.tipWizard = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.CaseWizard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CaseWizard.SuspendLayout()
        Me.WizardPageCase.SuspendLayout()
        Me.WizardPageDefendants.SuspendLayout()
        Me.WizardPageParties.SuspendLayout()
        Me.grpCaseInfo.SuspendLayout()
        CType(Me.txtCaseName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCaseAttorney.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCaseStatus.SuspendLayout()
        CType(Me.optCaseActive.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optCaseInactive.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCaseOptional.SuspendLayout()
        CType(Me.cmbCaseCounty.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCaseDocket.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCaseStatusCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCaseTypeIssue.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optCaseSuperior.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optCaseDistrict.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optCaseBostonMunicipal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optCaseJuvenile.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCaseDivision.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCaseFolder.SuspendLayout()
        CType(Me.optDefaultCaseFolder.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optCustomCaseFolder.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomCaseFolder.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optDefendant.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optCoDefendant.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDefName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDefAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optDefFemale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optDefMale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optDefNone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDefSSN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDefGreenCard.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDefHomePhone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDefWorkPhone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDefCellPhone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDefEmployment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDefProbationOfficer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDefAttorney.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDefAttorneyTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optPlaintiff.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optWitness.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optFemale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optMale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optNone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHomePhone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWorkPhone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCellPhone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAttorney.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAttorneyTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CaseWizard
        '
        Me.CaseWizard.Controls.Add(Me.WizardPageCase)
        Me.CaseWizard.Controls.Add(Me.WizardPageDefendants)
        Me.CaseWizard.Controls.Add(Me.WizardPageParties)
        Me.CaseWizard.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CaseWizard.Location = New System.Drawing.Point(0, 0)
        Me.CaseWizard.Name = "CaseWizard"
        Me.CaseWizard.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.WizardPageCase, Me.WizardPageDefendants, Me.WizardPageParties})
        Me.CaseWizard.Size = New System.Drawing.Size(751, 576)
        Me.CaseWizard.Text = "Case Interview Wizard - MA/Criminal Law"
        Me.CaseWizard.UseCancelButton = False
        Me.CaseWizard.WizardStyle = DevExpress.XtraWizard.WizardStyle.WizardAero
        '
        'WizardPageCase
        '
        Me.WizardPageCase.Controls.Add(Me.grpCaseInfo)
        Me.WizardPageCase.Controls.Add(Me.grpCaseOptional)
        Me.WizardPageCase.Controls.Add(Me.grpCaseFolder)
        Me.WizardPageCase.Name = "WizardPageCase"
        Me.WizardPageCase.Size = New System.Drawing.Size(751, 464)
        Me.WizardPageCase.Text = "Case Information"
        '
        'WizardPageDefendants
        '
        Me.WizardPageDefendants.Controls.Add(Me.LabelControl8)
        Me.WizardPageDefendants.Controls.Add(Me.optDefendant)
        Me.WizardPageDefendants.Controls.Add(Me.optCoDefendant)
        Me.WizardPageDefendants.Controls.Add(Me.LabelControl9)
        Me.WizardPageDefendants.Controls.Add(Me.txtDefName)
        Me.WizardPageDefendants.Controls.Add(Me.LabelControl10)
        Me.WizardPageDefendants.Controls.Add(Me.txtDefAddress)
        Me.WizardPageDefendants.Controls.Add(Me.LabelControl11)
        Me.WizardPageDefendants.Controls.Add(Me.optDefFemale)
        Me.WizardPageDefendants.Controls.Add(Me.optDefMale)
        Me.WizardPageDefendants.Controls.Add(Me.optDefNone)
        Me.WizardPageDefendants.Controls.Add(Me.LabelControl12)
        Me.WizardPageDefendants.Controls.Add(Me.txtDefSSN)
        Me.WizardPageDefendants.Controls.Add(Me.chkDefGreenCard)
        Me.WizardPageDefendants.Controls.Add(Me.LabelControl13)
        Me.WizardPageDefendants.Controls.Add(Me.txtDefHomePhone)
        Me.WizardPageDefendants.Controls.Add(Me.LabelControl14)
        Me.WizardPageDefendants.Controls.Add(Me.txtDefWorkPhone)
        Me.WizardPageDefendants.Controls.Add(Me.LabelControl15)
        Me.WizardPageDefendants.Controls.Add(Me.txtDefCellPhone)
        Me.WizardPageDefendants.Controls.Add(Me.LabelControl16)
        Me.WizardPageDefendants.Controls.Add(Me.txtDefEmployment)
        Me.WizardPageDefendants.Controls.Add(Me.LabelControl17)
        Me.WizardPageDefendants.Controls.Add(Me.txtDefProbationOfficer)
        Me.WizardPageDefendants.Controls.Add(Me.LabelControl18)
        Me.WizardPageDefendants.Controls.Add(Me.txtDefAttorney)
        Me.WizardPageDefendants.Controls.Add(Me.LabelControl19)
        Me.WizardPageDefendants.Controls.Add(Me.txtDefAttorneyTitle)
        Me.WizardPageDefendants.Controls.Add(Me.btnDefendantInfo)
        Me.WizardPageDefendants.Controls.Add(Me.btnClearDefendant)
        Me.WizardPageDefendants.Controls.Add(Me.btnSaveDefendant)
        Me.WizardPageDefendants.Controls.Add(Me.lstDefendants)
        Me.WizardPageDefendants.Controls.Add(Me.btnDeleteDefendant)
        Me.WizardPageDefendants.Name = "WizardPageDefendants"
        Me.WizardPageDefendants.Size = New System.Drawing.Size(751, 464)
        Me.WizardPageDefendants.Text = "Defendants in this case"
        '
        'WizardPageParties
        '
        Me.WizardPageParties.Controls.Add(Me.LabelControl20)
        Me.WizardPageParties.Controls.Add(Me.optPlaintiff)
        Me.WizardPageParties.Controls.Add(Me.optWitness)
        Me.WizardPageParties.Controls.Add(Me.LabelControl21)
        Me.WizardPageParties.Controls.Add(Me.txtName)
        Me.WizardPageParties.Controls.Add(Me.LabelControl22)
        Me.WizardPageParties.Controls.Add(Me.txtAddress)
        Me.WizardPageParties.Controls.Add(Me.LabelControl23)
        Me.WizardPageParties.Controls.Add(Me.optFemale)
        Me.WizardPageParties.Controls.Add(Me.optMale)
        Me.WizardPageParties.Controls.Add(Me.optNone)
        Me.WizardPageParties.Controls.Add(Me.LabelControl24)
        Me.WizardPageParties.Controls.Add(Me.txtHomePhone)
        Me.WizardPageParties.Controls.Add(Me.LabelControl25)
        Me.WizardPageParties.Controls.Add(Me.txtWorkPhone)
        Me.WizardPageParties.Controls.Add(Me.LabelControl26)
        Me.WizardPageParties.Controls.Add(Me.txtCellPhone)
        Me.WizardPageParties.Controls.Add(Me.LabelControl27)
        Me.WizardPageParties.Controls.Add(Me.txtAttorney)
        Me.WizardPageParties.Controls.Add(Me.LabelControl28)
        Me.WizardPageParties.Controls.Add(Me.txtAttorneyTitle)
        Me.WizardPageParties.Controls.Add(Me.btnClearFields)
        Me.WizardPageParties.Controls.Add(Me.btnSaveParty)
        Me.WizardPageParties.Controls.Add(Me.lstParties)
        Me.WizardPageParties.Controls.Add(Me.btnDeleteParty)
        Me.WizardPageParties.Name = "WizardPageParties"
        Me.WizardPageParties.Size = New System.Drawing.Size(751, 464)
        Me.WizardPageParties.Text = "Plaintiffs and witnesses in this case"
        '
        'grpCaseInfo
        '
        Me.grpCaseInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpCaseInfo.Controls.Add(Me.LabelControl5)
        Me.grpCaseInfo.Controls.Add(Me.txtCaseName)
        Me.grpCaseInfo.Controls.Add(Me.LabelControl6)
        Me.grpCaseInfo.Controls.Add(Me.cmbCaseAttorney)
        Me.grpCaseInfo.Controls.Add(Me.grpCaseStatus)
        Me.grpCaseInfo.Location = New System.Drawing.Point(3, 3)
        Me.grpCaseInfo.Name = "grpCaseInfo"
        Me.grpCaseInfo.Size = New System.Drawing.Size(725, 110)
        Me.grpCaseInfo.TabIndex = 0
        Me.grpCaseInfo.TabStop = False
        Me.grpCaseInfo.Text = "Required Information"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(8, 25)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(63, 15)
        Me.LabelControl5.TabIndex = 0
        Me.LabelControl5.Text = "Case Name:"
        '
        'txtCaseName
        '
        Me.txtCaseName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCaseName.Location = New System.Drawing.Point(120, 22)
        Me.txtCaseName.Name = "txtCaseName"
        Me.txtCaseName.Size = New System.Drawing.Size(595, 22)
        Me.txtCaseName.TabIndex = 1
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(8, 55)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(160, 15)
        Me.LabelControl6.TabIndex = 2
        Me.LabelControl6.Text = "Attorney assigned to this case:"
        '
        'cmbCaseAttorney
        '
        Me.cmbCaseAttorney.Location = New System.Drawing.Point(190, 52)
        Me.cmbCaseAttorney.Name = "cmbCaseAttorney"
        Me.cmbCaseAttorney.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        Me.cmbCaseAttorney.Properties.Sorted = True
        Me.cmbCaseAttorney.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCaseAttorney.Size = New System.Drawing.Size(250, 22)
        Me.cmbCaseAttorney.TabIndex = 3
        '
        'grpCaseStatus
        '
        Me.grpCaseStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpCaseStatus.Controls.Add(Me.optCaseActive)
        Me.grpCaseStatus.Controls.Add(Me.optCaseInactive)
        Me.grpCaseStatus.Location = New System.Drawing.Point(590, 48)
        Me.grpCaseStatus.Name = "grpCaseStatus"
        Me.grpCaseStatus.Size = New System.Drawing.Size(125, 56)
        Me.grpCaseStatus.TabIndex = 4
        Me.grpCaseStatus.TabStop = False
        Me.grpCaseStatus.Text = "Case Status"
        '
        'optCaseActive
        '
        Me.optCaseActive.EditValue = True
        Me.optCaseActive.Location = New System.Drawing.Point(7, 16)
        Me.optCaseActive.Name = "optCaseActive"
        Me.optCaseActive.Properties.Caption = "Active"
        Me.optCaseActive.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optCaseActive.Properties.RadioGroupIndex = 1
        Me.optCaseActive.Size = New System.Drawing.Size(100, 19)
        Me.optCaseActive.TabIndex = 0
        '
        'optCaseInactive
        '
        Me.optCaseInactive.Location = New System.Drawing.Point(7, 34)
        Me.optCaseInactive.Name = "optCaseInactive"
        Me.optCaseInactive.Properties.Caption = "Inactive"
        Me.optCaseInactive.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optCaseInactive.Properties.RadioGroupIndex = 1
        Me.optCaseInactive.Size = New System.Drawing.Size(100, 19)
        Me.optCaseInactive.TabIndex = 1
        Me.optCaseInactive.TabStop = False
        '
        'grpCaseOptional
        '
        Me.grpCaseOptional.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpCaseOptional.Controls.Add(Me.LabelControl1)
        Me.grpCaseOptional.Controls.Add(Me.cmbCaseCounty)
        Me.grpCaseOptional.Controls.Add(Me.LabelControl2)
        Me.grpCaseOptional.Controls.Add(Me.txtCaseDocket)
        Me.grpCaseOptional.Controls.Add(Me.LabelControl3)
        Me.grpCaseOptional.Controls.Add(Me.txtCaseStatusCode)
        Me.grpCaseOptional.Controls.Add(Me.LabelControl4)
        Me.grpCaseOptional.Controls.Add(Me.txtCaseTypeIssue)
        Me.grpCaseOptional.Controls.Add(Me.LabelControl7)
        Me.grpCaseOptional.Controls.Add(Me.optCaseSuperior)
        Me.grpCaseOptional.Controls.Add(Me.optCaseDistrict)
        Me.grpCaseOptional.Controls.Add(Me.optCaseBostonMunicipal)
        Me.grpCaseOptional.Controls.Add(Me.optCaseJuvenile)
        Me.grpCaseOptional.Controls.Add(Me.lblCaseDivision)
        Me.grpCaseOptional.Controls.Add(Me.txtCaseDivision)
        Me.grpCaseOptional.Location = New System.Drawing.Point(3, 118)
        Me.grpCaseOptional.Name = "grpCaseOptional"
        Me.grpCaseOptional.Size = New System.Drawing.Size(725, 150)
        Me.grpCaseOptional.TabIndex = 1
        Me.grpCaseOptional.TabStop = False
        Me.grpCaseOptional.Text = "Case && Court Information (Optional)"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(8, 25)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(42, 15)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "County:"
        '
        'cmbCaseCounty
        '
        Me.cmbCaseCounty.Location = New System.Drawing.Point(120, 22)
        Me.cmbCaseCounty.Name = "cmbCaseCounty"
        Me.cmbCaseCounty.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        Me.cmbCaseCounty.Properties.Items.AddRange(New Object() {"Barnstable", "Berkshire", "Bristol", "Dukes", "Essex", "Franklin", "Hampden", "Hampshire", "Middlesex", "Nantucket", "Norfolk", "Plymouth", "Suffolk", "Worcester"})
        Me.cmbCaseCounty.Properties.Sorted = True
        Me.cmbCaseCounty.Size = New System.Drawing.Size(160, 22)
        Me.cmbCaseCounty.TabIndex = 1
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(8, 53)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(87, 15)
        Me.LabelControl2.TabIndex = 2
        Me.LabelControl2.Text = "Docket Number:"
        '
        'txtCaseDocket
        '
        Me.txtCaseDocket.Location = New System.Drawing.Point(120, 50)
        Me.txtCaseDocket.Name = "txtCaseDocket"
        Me.txtCaseDocket.Size = New System.Drawing.Size(160, 22)
        Me.txtCaseDocket.TabIndex = 3
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(8, 81)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(70, 15)
        Me.LabelControl3.TabIndex = 4
        Me.LabelControl3.Text = "Status Code:"
        '
        'txtCaseStatusCode
        '
        Me.txtCaseStatusCode.Location = New System.Drawing.Point(120, 78)
        Me.txtCaseStatusCode.Name = "txtCaseStatusCode"
        Me.txtCaseStatusCode.Size = New System.Drawing.Size(160, 22)
        Me.txtCaseStatusCode.TabIndex = 5
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(8, 109)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(80, 15)
        Me.LabelControl4.TabIndex = 6
        Me.LabelControl4.Text = "Type of Issue:"
        '
        'txtCaseTypeIssue
        '
        Me.txtCaseTypeIssue.Location = New System.Drawing.Point(120, 106)
        Me.txtCaseTypeIssue.Name = "txtCaseTypeIssue"
        Me.txtCaseTypeIssue.Size = New System.Drawing.Size(160, 22)
        Me.txtCaseTypeIssue.TabIndex = 7
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(330, 25)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(40, 15)
        Me.LabelControl7.TabIndex = 8
        Me.LabelControl7.Text = "Court:"
        '
        'optCaseSuperior
        '
        Me.optCaseSuperior.EditValue = True
        Me.optCaseSuperior.Location = New System.Drawing.Point(380, 22)
        Me.optCaseSuperior.Name = "optCaseSuperior"
        Me.optCaseSuperior.Properties.Caption = "Superior Court"
        Me.optCaseSuperior.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optCaseSuperior.Properties.RadioGroupIndex = 1
        Me.optCaseSuperior.Size = New System.Drawing.Size(170, 19)
        Me.optCaseSuperior.TabIndex = 9
        '
        'optCaseDistrict
        '
        Me.optCaseDistrict.Location = New System.Drawing.Point(380, 46)
        Me.optCaseDistrict.Name = "optCaseDistrict"
        Me.optCaseDistrict.Properties.Caption = "District Court"
        Me.optCaseDistrict.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optCaseDistrict.Properties.RadioGroupIndex = 1
        Me.optCaseDistrict.Size = New System.Drawing.Size(170, 19)
        Me.optCaseDistrict.TabIndex = 10
        Me.optCaseDistrict.TabStop = False
        '
        'optCaseBostonMunicipal
        '
        Me.optCaseBostonMunicipal.Location = New System.Drawing.Point(380, 70)
        Me.optCaseBostonMunicipal.Name = "optCaseBostonMunicipal"
        Me.optCaseBostonMunicipal.Properties.Caption = "Boston Municipal Court"
        Me.optCaseBostonMunicipal.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optCaseBostonMunicipal.Properties.RadioGroupIndex = 1
        Me.optCaseBostonMunicipal.Size = New System.Drawing.Size(170, 19)
        Me.optCaseBostonMunicipal.TabIndex = 11
        Me.optCaseBostonMunicipal.TabStop = False
        '
        'optCaseJuvenile
        '
        Me.optCaseJuvenile.Location = New System.Drawing.Point(380, 94)
        Me.optCaseJuvenile.Name = "optCaseJuvenile"
        Me.optCaseJuvenile.Properties.Caption = "Juvenile Court"
        Me.optCaseJuvenile.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optCaseJuvenile.Properties.RadioGroupIndex = 1
        Me.optCaseJuvenile.Size = New System.Drawing.Size(170, 19)
        Me.optCaseJuvenile.TabIndex = 12
        Me.optCaseJuvenile.TabStop = False
        '
        'lblCaseDivision
        '
        Me.lblCaseDivision.Location = New System.Drawing.Point(560, 25)
        Me.lblCaseDivision.Name = "lblCaseDivision"
        Me.lblCaseDivision.Size = New System.Drawing.Size(50, 15)
        Me.lblCaseDivision.TabIndex = 13
        Me.lblCaseDivision.Text = "Division:"
        Me.lblCaseDivision.Visible = False
        '
        'txtCaseDivision
        '
        Me.txtCaseDivision.Location = New System.Drawing.Point(560, 46)
        Me.txtCaseDivision.Name = "txtCaseDivision"
        Me.txtCaseDivision.Size = New System.Drawing.Size(150, 22)
        Me.txtCaseDivision.TabIndex = 14
        Me.txtCaseDivision.Visible = False
        '
        'grpCaseFolder
        '
        Me.grpCaseFolder.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpCaseFolder.Controls.Add(Me.optDefaultCaseFolder)
        Me.grpCaseFolder.Controls.Add(Me.optCustomCaseFolder)
        Me.grpCaseFolder.Controls.Add(Me.lblCustomCaseFolder)
        Me.grpCaseFolder.Controls.Add(Me.txtCustomCaseFolder)
        Me.grpCaseFolder.Location = New System.Drawing.Point(3, 276)
        Me.grpCaseFolder.Name = "grpCaseFolder"
        Me.grpCaseFolder.Size = New System.Drawing.Size(725, 128)
        Me.grpCaseFolder.TabIndex = 2
        Me.grpCaseFolder.TabStop = False
        Me.grpCaseFolder.Text = "Where will files for this case be saved?"
        '
        'optDefaultCaseFolder
        '
        Me.optDefaultCaseFolder.EditValue = True
        Me.optDefaultCaseFolder.Location = New System.Drawing.Point(6, 22)
        Me.optDefaultCaseFolder.Name = "optDefaultCaseFolder"
        Me.optDefaultCaseFolder.Properties.Caption = "I want BranoBex to manage where this case's files will be saved."
        Me.optDefaultCaseFolder.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optDefaultCaseFolder.Properties.RadioGroupIndex = 1
        Me.optDefaultCaseFolder.Size = New System.Drawing.Size(508, 19)
        Me.optDefaultCaseFolder.TabIndex = 0
        '
        'optCustomCaseFolder
        '
        Me.optCustomCaseFolder.Location = New System.Drawing.Point(6, 48)
        Me.optCustomCaseFolder.Name = "optCustomCaseFolder"
        Me.optCustomCaseFolder.Properties.Caption = "I want to choose where this case's files will be saved."
        Me.optCustomCaseFolder.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optCustomCaseFolder.Properties.RadioGroupIndex = 1
        Me.optCustomCaseFolder.Size = New System.Drawing.Size(508, 19)
        Me.optCustomCaseFolder.TabIndex = 1
        Me.optCustomCaseFolder.TabStop = False
        '
        'lblCustomCaseFolder
        '
        Me.lblCustomCaseFolder.Location = New System.Drawing.Point(8, 76)
        Me.lblCustomCaseFolder.Name = "lblCustomCaseFolder"
        Me.lblCustomCaseFolder.Size = New System.Drawing.Size(182, 15)
        Me.lblCustomCaseFolder.TabIndex = 2
        Me.lblCustomCaseFolder.Text = "Save documents for this case here:"
        Me.lblCustomCaseFolder.Visible = False
        '
        'txtCustomCaseFolder
        '
        Me.txtCustomCaseFolder.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCustomCaseFolder.Location = New System.Drawing.Point(8, 97)
        Me.txtCustomCaseFolder.Name = "txtCustomCaseFolder"
        Me.txtCustomCaseFolder.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Browse...", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), Nothing, "", Nothing, Nothing, True)})
        Me.txtCustomCaseFolder.Properties.ReadOnly = True
        Me.txtCustomCaseFolder.Size = New System.Drawing.Size(705, 22)
        Me.txtCustomCaseFolder.TabIndex = 3
        Me.txtCustomCaseFolder.Visible = False
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(8, 9)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(60, 15)
        Me.LabelControl8.TabIndex = 0
        Me.LabelControl8.Text = "Role:"
        '
        'optDefendant
        '
        Me.optDefendant.EditValue = True
        Me.optDefendant.Location = New System.Drawing.Point(120, 6)
        Me.optDefendant.Name = "optDefendant"
        Me.optDefendant.Properties.Caption = "Defendant"
        Me.optDefendant.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optDefendant.Properties.RadioGroupIndex = 1
        Me.optDefendant.Size = New System.Drawing.Size(100, 19)
        Me.optDefendant.TabIndex = 1
        '
        'optCoDefendant
        '
        Me.optCoDefendant.Location = New System.Drawing.Point(230, 6)
        Me.optCoDefendant.Name = "optCoDefendant"
        Me.optCoDefendant.Properties.Caption = "Co-Defendant"
        Me.optCoDefendant.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optCoDefendant.Properties.RadioGroupIndex = 1
        Me.optCoDefendant.Size = New System.Drawing.Size(110, 19)
        Me.optCoDefendant.TabIndex = 2
        Me.optCoDefendant.TabStop = False
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(8, 35)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(100, 15)
        Me.LabelControl9.TabIndex = 3
        Me.LabelControl9.Text = "Name:"
        '
        'txtDefName
        '
        Me.txtDefName.Location = New System.Drawing.Point(120, 32)
        Me.txtDefName.Name = "txtDefName"
        Me.txtDefName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), Nothing, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, My.Resources.Resources.magnifier, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), Nothing, "", Nothing, Nothing, True)})
        Me.txtDefName.Properties.ReadOnly = True
        Me.txtDefName.Size = New System.Drawing.Size(300, 22)
        Me.txtDefName.TabIndex = 4
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(8, 63)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(100, 15)
        Me.LabelControl10.TabIndex = 5
        Me.LabelControl10.Text = "Address:"
        '
        'txtDefAddress
        '
        Me.txtDefAddress.Location = New System.Drawing.Point(120, 60)
        Me.txtDefAddress.Name = "txtDefAddress"
        Me.txtDefAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), Nothing, "", Nothing, Nothing, True)})
        Me.txtDefAddress.Properties.ReadOnly = True
        Me.txtDefAddress.Size = New System.Drawing.Size(300, 22)
        Me.txtDefAddress.TabIndex = 6
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(8, 91)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(100, 15)
        Me.LabelControl11.TabIndex = 7
        Me.LabelControl11.Text = "Gender:"
        '
        'optDefFemale
        '
        Me.optDefFemale.Location = New System.Drawing.Point(120, 88)
        Me.optDefFemale.Name = "optDefFemale"
        Me.optDefFemale.Properties.Caption = "Female"
        Me.optDefFemale.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optDefFemale.Properties.RadioGroupIndex = 2
        Me.optDefFemale.Size = New System.Drawing.Size(75, 19)
        Me.optDefFemale.TabIndex = 8
        Me.optDefFemale.TabStop = False
        '
        'optDefMale
        '
        Me.optDefMale.Location = New System.Drawing.Point(200, 88)
        Me.optDefMale.Name = "optDefMale"
        Me.optDefMale.Properties.Caption = "Male"
        Me.optDefMale.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optDefMale.Properties.RadioGroupIndex = 2
        Me.optDefMale.Size = New System.Drawing.Size(75, 19)
        Me.optDefMale.TabIndex = 9
        Me.optDefMale.TabStop = False
        '
        'optDefNone
        '
        Me.optDefNone.EditValue = True
        Me.optDefNone.Location = New System.Drawing.Point(280, 88)
        Me.optDefNone.Name = "optDefNone"
        Me.optDefNone.Properties.Caption = "N/A"
        Me.optDefNone.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optDefNone.Properties.RadioGroupIndex = 2
        Me.optDefNone.Size = New System.Drawing.Size(75, 19)
        Me.optDefNone.TabIndex = 10
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(8, 119)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(100, 15)
        Me.LabelControl12.TabIndex = 11
        Me.LabelControl12.Text = "SSN:"
        '
        'txtDefSSN
        '
        Me.txtDefSSN.Location = New System.Drawing.Point(120, 116)
        Me.txtDefSSN.Name = "txtDefSSN"
        Me.txtDefSSN.Properties.Mask.EditMask = "000-00-0000"
        Me.txtDefSSN.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Simple
        Me.txtDefSSN.Size = New System.Drawing.Size(110, 22)
        Me.txtDefSSN.TabIndex = 12
        '
        'chkDefGreenCard
        '
        Me.chkDefGreenCard.Location = New System.Drawing.Point(245, 116)
        Me.chkDefGreenCard.Name = "chkDefGreenCard"
        Me.chkDefGreenCard.Properties.Caption = "Has a green card"
        Me.chkDefGreenCard.Size = New System.Drawing.Size(175, 19)
        Me.chkDefGreenCard.TabIndex = 13
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(8, 147)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(100, 15)
        Me.LabelControl13.TabIndex = 14
        Me.LabelControl13.Text = "Home Phone:"
        '
        'txtDefHomePhone
        '
        Me.txtDefHomePhone.Location = New System.Drawing.Point(120, 144)
        Me.txtDefHomePhone.Name = "txtDefHomePhone"
        Me.txtDefHomePhone.Size = New System.Drawing.Size(300, 22)
        Me.txtDefHomePhone.TabIndex = 15
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(8, 175)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(100, 15)
        Me.LabelControl14.TabIndex = 16
        Me.LabelControl14.Text = "Work Phone:"
        '
        'txtDefWorkPhone
        '
        Me.txtDefWorkPhone.Location = New System.Drawing.Point(120, 172)
        Me.txtDefWorkPhone.Name = "txtDefWorkPhone"
        Me.txtDefWorkPhone.Size = New System.Drawing.Size(300, 22)
        Me.txtDefWorkPhone.TabIndex = 17
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(8, 203)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(100, 15)
        Me.LabelControl15.TabIndex = 18
        Me.LabelControl15.Text = "Cell Phone:"
        '
        'txtDefCellPhone
        '
        Me.txtDefCellPhone.Location = New System.Drawing.Point(120, 200)
        Me.txtDefCellPhone.Name = "txtDefCellPhone"
        Me.txtDefCellPhone.Size = New System.Drawing.Size(300, 22)
        Me.txtDefCellPhone.TabIndex = 19
        '
        'LabelControl16
        '
        Me.LabelControl16.Location = New System.Drawing.Point(8, 231)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(100, 15)
        Me.LabelControl16.TabIndex = 20
        Me.LabelControl16.Text = "Employment:"
        '
        'txtDefEmployment
        '
        Me.txtDefEmployment.Location = New System.Drawing.Point(120, 228)
        Me.txtDefEmployment.Name = "txtDefEmployment"
        Me.txtDefEmployment.Size = New System.Drawing.Size(300, 22)
        Me.txtDefEmployment.TabIndex = 21
        '
        'LabelControl17
        '
        Me.LabelControl17.Location = New System.Drawing.Point(8, 259)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(100, 15)
        Me.LabelControl17.TabIndex = 22
        Me.LabelControl17.Text = "Probation Officer:"
        '
        'txtDefProbationOfficer
        '
        Me.txtDefProbationOfficer.Location = New System.Drawing.Point(120, 256)
        Me.txtDefProbationOfficer.Name = "txtDefProbationOfficer"
        Me.txtDefProbationOfficer.Size = New System.Drawing.Size(300, 22)
        Me.txtDefProbationOfficer.TabIndex = 23
        '
        'LabelControl18
        '
        Me.LabelControl18.Location = New System.Drawing.Point(8, 287)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(100, 15)
        Me.LabelControl18.TabIndex = 24
        Me.LabelControl18.Text = "Attorney:"
        '
        'txtDefAttorney
        '
        Me.txtDefAttorney.Location = New System.Drawing.Point(120, 284)
        Me.txtDefAttorney.Name = "txtDefAttorney"
        Me.txtDefAttorney.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Choose...", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), Nothing, "", Nothing, Nothing, True)})
        Me.txtDefAttorney.Properties.ReadOnly = True
        Me.txtDefAttorney.Size = New System.Drawing.Size(300, 22)
        Me.txtDefAttorney.TabIndex = 25
        '
        'LabelControl19
        '
        Me.LabelControl19.Location = New System.Drawing.Point(8, 315)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(100, 15)
        Me.LabelControl19.TabIndex = 26
        Me.LabelControl19.Text = "Attorney's Title:"
        '
        'txtDefAttorneyTitle
        '
        Me.txtDefAttorneyTitle.Location = New System.Drawing.Point(120, 312)
        Me.txtDefAttorneyTitle.Name = "txtDefAttorneyTitle"
        Me.txtDefAttorneyTitle.Size = New System.Drawing.Size(300, 22)
        Me.txtDefAttorneyTitle.TabIndex = 27
        '
        'btnDefendantInfo
        '
        Me.btnDefendantInfo.Location = New System.Drawing.Point(8, 342)
        Me.btnDefendantInfo.Name = "btnDefendantInfo"
        Me.btnDefendantInfo.Size = New System.Drawing.Size(412, 28)
        Me.btnDefendantInfo.TabIndex = 28
        Me.btnDefendantInfo.Text = "Personal Information, Parents && Children..."
        '
        'btnClearDefendant
        '
        Me.btnClearDefendant.Location = New System.Drawing.Point(8, 378)
        Me.btnClearDefendant.Name = "btnClearDefendant"
        Me.btnClearDefendant.Size = New System.Drawing.Size(110, 34)
        Me.btnClearDefendant.TabIndex = 29
        Me.btnClearDefendant.Text = "Clear Fields"
        Me.btnClearDefendant.ImageOptions.Image = My.Resources.Resources.agt_action_fail_16
        '
        'btnSaveDefendant
        '
        Me.btnSaveDefendant.Location = New System.Drawing.Point(122, 378)
        Me.btnSaveDefendant.Name = "btnSaveDefendant"
        Me.btnSaveDefendant.Size = New System.Drawing.Size(298, 34)
        Me.btnSaveDefendant.TabIndex = 30
        Me.btnSaveDefendant.Text = "Save Defendant"
        Me.btnSaveDefendant.ImageOptions.Image = My.Resources.Resources.disk
        '
        'lstDefendants
        '
        Me.lstDefendants.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstDefendants.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colDefName, Me.colDefRole})
        Me.lstDefendants.FullRowSelect = True
        Me.lstDefendants.HideSelection = False
        Me.lstDefendants.Location = New System.Drawing.Point(430, 6)
        Me.lstDefendants.Name = "lstDefendants"
        Me.lstDefendants.Size = New System.Drawing.Size(295, 366)
        Me.lstDefendants.TabIndex = 31
        Me.lstDefendants.UseCompatibleStateImageBehavior = False
        Me.lstDefendants.View = System.Windows.Forms.View.Details
        '
        'colDefName
        '
        Me.colDefName.Text = "Defendant"
        Me.colDefName.Width = 170
        '
        'colDefRole
        '
        Me.colDefRole.Text = "Role"
        Me.colDefRole.Width = 110
        '
        'btnDeleteDefendant
        '
        Me.btnDeleteDefendant.Location = New System.Drawing.Point(430, 378)
        Me.btnDeleteDefendant.Name = "btnDeleteDefendant"
        Me.btnDeleteDefendant.Size = New System.Drawing.Size(295, 34)
        Me.btnDeleteDefendant.TabIndex = 32
        Me.btnDeleteDefendant.Text = "Delete Defendant"
        Me.btnDeleteDefendant.ImageOptions.Image = My.Resources.Resources.cross
        '
        'LabelControl20
        '
        Me.LabelControl20.Location = New System.Drawing.Point(8, 9)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(60, 15)
        Me.LabelControl20.TabIndex = 0
        Me.LabelControl20.Text = "Role:"
        '
        'optPlaintiff
        '
        Me.optPlaintiff.Location = New System.Drawing.Point(120, 6)
        Me.optPlaintiff.Name = "optPlaintiff"
        Me.optPlaintiff.Properties.Caption = "Plaintiff"
        Me.optPlaintiff.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optPlaintiff.Properties.RadioGroupIndex = 1
        Me.optPlaintiff.Size = New System.Drawing.Size(100, 19)
        Me.optPlaintiff.TabIndex = 1
        Me.optPlaintiff.TabStop = False
        '
        'optWitness
        '
        Me.optWitness.Location = New System.Drawing.Point(230, 6)
        Me.optWitness.Name = "optWitness"
        Me.optWitness.Properties.Caption = "Witness"
        Me.optWitness.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optWitness.Properties.RadioGroupIndex = 1
        Me.optWitness.Size = New System.Drawing.Size(100, 19)
        Me.optWitness.TabIndex = 2
        Me.optWitness.TabStop = False
        '
        'LabelControl21
        '
        Me.LabelControl21.Location = New System.Drawing.Point(8, 35)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(100, 15)
        Me.LabelControl21.TabIndex = 3
        Me.LabelControl21.Text = "Name:"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(120, 32)
        Me.txtName.Name = "txtName"
        Me.txtName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), Nothing, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, My.Resources.Resources.magnifier, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), Nothing, "", Nothing, Nothing, True)})
        Me.txtName.Properties.ReadOnly = True
        Me.txtName.Size = New System.Drawing.Size(300, 22)
        Me.txtName.TabIndex = 4
        '
        'LabelControl22
        '
        Me.LabelControl22.Location = New System.Drawing.Point(8, 63)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(100, 15)
        Me.LabelControl22.TabIndex = 5
        Me.LabelControl22.Text = "Address:"
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(120, 60)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), Nothing, "", Nothing, Nothing, True)})
        Me.txtAddress.Properties.ReadOnly = True
        Me.txtAddress.Size = New System.Drawing.Size(300, 22)
        Me.txtAddress.TabIndex = 6
        '
        'LabelControl23
        '
        Me.LabelControl23.Location = New System.Drawing.Point(8, 91)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(100, 15)
        Me.LabelControl23.TabIndex = 7
        Me.LabelControl23.Text = "Gender:"
        '
        'optFemale
        '
        Me.optFemale.Location = New System.Drawing.Point(120, 88)
        Me.optFemale.Name = "optFemale"
        Me.optFemale.Properties.Caption = "Female"
        Me.optFemale.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFemale.Properties.RadioGroupIndex = 2
        Me.optFemale.Size = New System.Drawing.Size(75, 19)
        Me.optFemale.TabIndex = 8
        Me.optFemale.TabStop = False
        '
        'optMale
        '
        Me.optMale.Location = New System.Drawing.Point(200, 88)
        Me.optMale.Name = "optMale"
        Me.optMale.Properties.Caption = "Male"
        Me.optMale.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optMale.Properties.RadioGroupIndex = 2
        Me.optMale.Size = New System.Drawing.Size(75, 19)
        Me.optMale.TabIndex = 9
        Me.optMale.TabStop = False
        '
        'optNone
        '
        Me.optNone.EditValue = True
        Me.optNone.Location = New System.Drawing.Point(280, 88)
        Me.optNone.Name = "optNone"
        Me.optNone.Properties.Caption = "N/A"
        Me.optNone.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optNone.Properties.RadioGroupIndex = 2
        Me.optNone.Size = New System.Drawing.Size(75, 19)
        Me.optNone.TabIndex = 10
        '
        'LabelControl24
        '
        Me.LabelControl24.Location = New System.Drawing.Point(8, 119)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(100, 15)
        Me.LabelControl24.TabIndex = 11
        Me.LabelControl24.Text = "Home Phone:"
        '
        'txtHomePhone
        '
        Me.txtHomePhone.Location = New System.Drawing.Point(120, 116)
        Me.txtHomePhone.Name = "txtHomePhone"
        Me.txtHomePhone.Size = New System.Drawing.Size(300, 22)
        Me.txtHomePhone.TabIndex = 12
        '
        'LabelControl25
        '
        Me.LabelControl25.Location = New System.Drawing.Point(8, 147)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(100, 15)
        Me.LabelControl25.TabIndex = 13
        Me.LabelControl25.Text = "Work Phone:"
        '
        'txtWorkPhone
        '
        Me.txtWorkPhone.Location = New System.Drawing.Point(120, 144)
        Me.txtWorkPhone.Name = "txtWorkPhone"
        Me.txtWorkPhone.Size = New System.Drawing.Size(300, 22)
        Me.txtWorkPhone.TabIndex = 14
        '
        'LabelControl26
        '
        Me.LabelControl26.Location = New System.Drawing.Point(8, 175)
        Me.LabelControl26.Name = "LabelControl26"
        Me.LabelControl26.Size = New System.Drawing.Size(100, 15)
        Me.LabelControl26.TabIndex = 15
        Me.LabelControl26.Text = "Cell Phone:"
        '
        'txtCellPhone
        '
        Me.txtCellPhone.Location = New System.Drawing.Point(120, 172)
        Me.txtCellPhone.Name = "txtCellPhone"
        Me.txtCellPhone.Size = New System.Drawing.Size(300, 22)
        Me.txtCellPhone.TabIndex = 16
        '
        'LabelControl27
        '
        Me.LabelControl27.Location = New System.Drawing.Point(8, 203)
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Size = New System.Drawing.Size(100, 15)
        Me.LabelControl27.TabIndex = 17
        Me.LabelControl27.Text = "Attorney:"
        '
        'txtAttorney
        '
        Me.txtAttorney.Location = New System.Drawing.Point(120, 200)
        Me.txtAttorney.Name = "txtAttorney"
        Me.txtAttorney.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Choose...", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), Nothing, "", Nothing, Nothing, True)})
        Me.txtAttorney.Properties.ReadOnly = True
        Me.txtAttorney.Size = New System.Drawing.Size(300, 22)
        Me.txtAttorney.TabIndex = 18
        '
        'LabelControl28
        '
        Me.LabelControl28.Location = New System.Drawing.Point(8, 231)
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Size = New System.Drawing.Size(100, 15)
        Me.LabelControl28.TabIndex = 19
        Me.LabelControl28.Text = "Attorney's Title:"
        '
        'txtAttorneyTitle
        '
        Me.txtAttorneyTitle.Location = New System.Drawing.Point(120, 228)
        Me.txtAttorneyTitle.Name = "txtAttorneyTitle"
        Me.txtAttorneyTitle.Size = New System.Drawing.Size(300, 22)
        Me.txtAttorneyTitle.TabIndex = 20
        '
        'btnClearFields
        '
        Me.btnClearFields.Location = New System.Drawing.Point(8, 366)
        Me.btnClearFields.Name = "btnClearFields"
        Me.btnClearFields.Size = New System.Drawing.Size(110, 34)
        Me.btnClearFields.TabIndex = 21
        Me.btnClearFields.Text = "Clear Fields"
        Me.btnClearFields.ImageOptions.Image = My.Resources.Resources.agt_action_fail_16
        '
        'btnSaveParty
        '
        Me.btnSaveParty.Location = New System.Drawing.Point(122, 366)
        Me.btnSaveParty.Name = "btnSaveParty"
        Me.btnSaveParty.Size = New System.Drawing.Size(298, 34)
        Me.btnSaveParty.TabIndex = 22
        Me.btnSaveParty.Text = "Save Party"
        Me.btnSaveParty.ImageOptions.Image = My.Resources.Resources.disk
        '
        'lstParties
        '
        Me.lstParties.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstParties.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colName, Me.colRole})
        Me.lstParties.FullRowSelect = True
        Me.lstParties.HideSelection = False
        Me.lstParties.Location = New System.Drawing.Point(430, 6)
        Me.lstParties.Name = "lstParties"
        Me.lstParties.Size = New System.Drawing.Size(295, 354)
        Me.lstParties.TabIndex = 23
        Me.lstParties.UseCompatibleStateImageBehavior = False
        Me.lstParties.View = System.Windows.Forms.View.Details
        '
        'colName
        '
        Me.colName.Text = "Party"
        Me.colName.Width = 170
        '
        'colRole
        '
        Me.colRole.Text = "Role"
        Me.colRole.Width = 110
        '
        'btnDeleteParty
        '
        Me.btnDeleteParty.Location = New System.Drawing.Point(430, 366)
        Me.btnDeleteParty.Name = "btnDeleteParty"
        Me.btnDeleteParty.Size = New System.Drawing.Size(295, 34)
        Me.btnDeleteParty.TabIndex = 24
        Me.btnDeleteParty.Text = "Delete Party"
        Me.btnDeleteParty.ImageOptions.Image = My.Resources.Resources.cross
        '
        'frmMACriminal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(751, 576)
        Me.Controls.Add(Me.CaseWizard)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMACriminal"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "New Case - MA/Criminal Law"
        CType(Me.txtCaseName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCaseAttorney.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optCaseActive.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optCaseInactive.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCaseCounty.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaseDocket.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaseStatusCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaseTypeIssue.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optCaseSuperior.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optCaseDistrict.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optCaseBostonMunicipal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optCaseJuvenile.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaseDivision.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optDefaultCaseFolder.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optCustomCaseFolder.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustomCaseFolder.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optDefendant.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optCoDefendant.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDefName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDefAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optDefFemale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optDefMale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optDefNone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDefSSN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDefGreenCard.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDefHomePhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDefWorkPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDefCellPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDefEmployment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDefProbationOfficer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDefAttorney.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDefAttorneyTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optPlaintiff.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optWitness.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optFemale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optMale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optNone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHomePhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWorkPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCellPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAttorney.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAttorneyTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCaseInfo.ResumeLayout(False)
        Me.grpCaseStatus.ResumeLayout(False)
        Me.grpCaseOptional.ResumeLayout(False)
        Me.grpCaseFolder.ResumeLayout(False)
        Me.WizardPageCase.ResumeLayout(False)
        Me.WizardPageDefendants.ResumeLayout(False)
        Me.WizardPageParties.ResumeLayout(False)
        CType(Me.CaseWizard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CaseWizard.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents CaseWizard As DevExpress.XtraWizard.WizardControl
    Friend WithEvents WizardPageCase As DevExpress.XtraWizard.WelcomeWizardPage
    Friend WithEvents WizardPageDefendants As DevExpress.XtraWizard.WizardPage
    Friend WithEvents WizardPageParties As DevExpress.XtraWizard.CompletionWizardPage
    Friend WithEvents grpCaseInfo As System.Windows.Forms.GroupBox
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCaseName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbCaseAttorney As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents grpCaseStatus As System.Windows.Forms.GroupBox
    Friend WithEvents optCaseActive As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optCaseInactive As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents grpCaseOptional As System.Windows.Forms.GroupBox
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbCaseCounty As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCaseDocket As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCaseStatusCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCaseTypeIssue As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents optCaseSuperior As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optCaseDistrict As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optCaseBostonMunicipal As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optCaseJuvenile As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lblCaseDivision As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCaseDivision As DevExpress.XtraEditors.TextEdit
    Friend WithEvents grpCaseFolder As System.Windows.Forms.GroupBox
    Friend WithEvents optDefaultCaseFolder As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optCustomCaseFolder As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lblCustomCaseFolder As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCustomCaseFolder As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents optDefendant As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optCoDefendant As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDefName As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDefAddress As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents optDefFemale As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optDefMale As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optDefNone As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDefSSN As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkDefGreenCard As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDefHomePhone As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDefWorkPhone As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDefCellPhone As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDefEmployment As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDefProbationOfficer As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDefAttorney As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDefAttorneyTitle As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnDefendantInfo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClearDefendant As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSaveDefendant As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lstDefendants As System.Windows.Forms.ListView
    Friend WithEvents colDefName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDefRole As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnDeleteDefendant As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents optPlaintiff As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optWitness As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtName As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl22 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAddress As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl23 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents optFemale As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optMale As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optNone As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl24 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtHomePhone As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl25 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtWorkPhone As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl26 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCellPhone As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl27 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAttorney As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl28 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAttorneyTitle As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnClearFields As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSaveParty As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lstParties As System.Windows.Forms.ListView
    Friend WithEvents colName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colRole As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnDeleteParty As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents tipWizard As System.Windows.Forms.ToolTip
End Class
