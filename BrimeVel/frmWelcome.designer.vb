<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWelcome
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWelcome))
        Me.WelcomeWizardControl = New DevExpress.XtraWizard.WizardControl()
        Me.WizardPageAttorneys = New DevExpress.XtraWizard.WelcomeWizardPage()
        Me.btnEditAttorney = New DevExpress.XtraEditors.SimpleButton()
        Me.lblOptional = New System.Windows.Forms.Label()
        Me.btnRemoveAttorney = New DevExpress.XtraEditors.SimpleButton()
        Me.btnAddAttorney = New DevExpress.XtraEditors.SimpleButton()
        Me.lblAttorneyEmail = New System.Windows.Forms.Label()
        Me.lblAttorneyBBO = New System.Windows.Forms.Label()
        Me.lblAttorneyName = New System.Windows.Forms.Label()
        Me.txtAttorneyEmail = New System.Windows.Forms.TextBox()
        Me.txtAttorneyBBO = New System.Windows.Forms.TextBox()
        Me.txtAttorneyName = New System.Windows.Forms.TextBox()
        Me.lstAttorneys = New System.Windows.Forms.ListView()
        Me.lblAttorneyTitle = New System.Windows.Forms.Label()
        Me.WizardPageFirm = New DevExpress.XtraWizard.WizardPage()
        Me.lblFirmOptional = New System.Windows.Forms.Label()
        Me.txtFirmTaxID = New System.Windows.Forms.TextBox()
        Me.txtFirmFax = New System.Windows.Forms.TextBox()
        Me.txtFirmPhone = New System.Windows.Forms.TextBox()
        Me.lblFirmTaxID = New System.Windows.Forms.Label()
        Me.lblFirmFax = New System.Windows.Forms.Label()
        Me.lblFirmPhone = New System.Windows.Forms.Label()
        Me.txtFirmZip = New System.Windows.Forms.TextBox()
        Me.cmbFirmState = New System.Windows.Forms.ComboBox()
        Me.lblFirmZip = New System.Windows.Forms.Label()
        Me.lblFirmState = New System.Windows.Forms.Label()
        Me.txtFirmCity = New System.Windows.Forms.TextBox()
        Me.txtFirmAddress2 = New System.Windows.Forms.TextBox()
        Me.txtFirmAddress1 = New System.Windows.Forms.TextBox()
        Me.txtFirmName = New System.Windows.Forms.TextBox()
        Me.lblFirmCity = New System.Windows.Forms.Label()
        Me.lblFirmAddress2 = New System.Windows.Forms.Label()
        Me.lblFirmAddress1 = New System.Windows.Forms.Label()
        Me.lblFirmName = New System.Windows.Forms.Label()
        Me.lblFirmTitle = New System.Windows.Forms.Label()
        Me.WizardPageUpdates = New DevExpress.XtraWizard.CompletionWizardPage()
        Me.lblFinishText = New System.Windows.Forms.Label()
        Me.lblUpdatesTitle = New System.Windows.Forms.Label()
        Me.chkUpdateReminder = New System.Windows.Forms.CheckBox()
        Me.radioNotAutomatic = New System.Windows.Forms.RadioButton()
        Me.radioAutomatic = New System.Windows.Forms.RadioButton()
        Me.myHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.WelcomeWizardControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WelcomeWizardControl.SuspendLayout()
        Me.WizardPageAttorneys.SuspendLayout()
        Me.WizardPageFirm.SuspendLayout()
        Me.WizardPageUpdates.SuspendLayout()
        Me.SuspendLayout()
        '
        'WelcomeWizardControl
        '
        Me.WelcomeWizardControl.Controls.Add(Me.WizardPageAttorneys)
        Me.WelcomeWizardControl.Controls.Add(Me.WizardPageFirm)
        Me.WelcomeWizardControl.Controls.Add(Me.WizardPageUpdates)
        Me.WelcomeWizardControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WelcomeWizardControl.Name = "WelcomeWizardControl"
        Me.WelcomeWizardControl.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.WizardPageAttorneys, Me.WizardPageFirm, Me.WizardPageUpdates})
        Me.WelcomeWizardControl.Size = New System.Drawing.Size(636, 432)
        Me.WelcomeWizardControl.Text = "Welcome to BranoBex"
        Me.WelcomeWizardControl.WizardStyle = DevExpress.XtraWizard.WizardStyle.WizardAero
        '
        'WizardPageAttorneys
        '
        Me.WizardPageAttorneys.Controls.Add(Me.btnEditAttorney)
        Me.WizardPageAttorneys.Controls.Add(Me.lblOptional)
        Me.WizardPageAttorneys.Controls.Add(Me.btnRemoveAttorney)
        Me.WizardPageAttorneys.Controls.Add(Me.btnAddAttorney)
        Me.WizardPageAttorneys.Controls.Add(Me.lblAttorneyEmail)
        Me.WizardPageAttorneys.Controls.Add(Me.lblAttorneyBBO)
        Me.WizardPageAttorneys.Controls.Add(Me.lblAttorneyName)
        Me.WizardPageAttorneys.Controls.Add(Me.txtAttorneyEmail)
        Me.WizardPageAttorneys.Controls.Add(Me.txtAttorneyBBO)
        Me.WizardPageAttorneys.Controls.Add(Me.txtAttorneyName)
        Me.WizardPageAttorneys.Controls.Add(Me.lstAttorneys)
        Me.WizardPageAttorneys.Controls.Add(Me.lblAttorneyTitle)
        Me.WizardPageAttorneys.Name = "WizardPageAttorneys"
        Me.WizardPageAttorneys.Size = New System.Drawing.Size(576, 265)
        Me.WizardPageAttorneys.Text = "Attorney Names"
        '
        'btnEditAttorney
        '
        Me.btnEditAttorney.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditAttorney.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEditAttorney.Appearance.Options.UseFont = True
        Me.btnEditAttorney.Enabled = False
        Me.btnEditAttorney.Location = New System.Drawing.Point(293, 195)
        Me.btnEditAttorney.Name = "btnEditAttorney"
        Me.btnEditAttorney.Size = New System.Drawing.Size(135, 32)
        Me.btnEditAttorney.TabIndex = 11
        Me.btnEditAttorney.Text = "Edit Attorney"
        '
        'lblOptional
        '
        Me.lblOptional.AutoSize = True
        Me.lblOptional.BackColor = System.Drawing.Color.Transparent
        Me.lblOptional.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOptional.Location = New System.Drawing.Point(4, 151)
        Me.lblOptional.Name = "lblOptional"
        Me.lblOptional.Size = New System.Drawing.Size(59, 13)
        Me.lblOptional.TabIndex = 6
        Me.lblOptional.Text = "(Optional)"
        '
        'btnRemoveAttorney
        '
        Me.btnRemoveAttorney.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemoveAttorney.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveAttorney.Appearance.Options.UseFont = True
        Me.btnRemoveAttorney.Enabled = False
        Me.btnRemoveAttorney.Location = New System.Drawing.Point(438, 195)
        Me.btnRemoveAttorney.Name = "btnRemoveAttorney"
        Me.btnRemoveAttorney.Size = New System.Drawing.Size(135, 32)
        Me.btnRemoveAttorney.TabIndex = 10
        Me.btnRemoveAttorney.Text = "Remove Attorney"
        '
        'btnAddAttorney
        '
        Me.btnAddAttorney.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddAttorney.Appearance.Options.UseFont = True
        Me.btnAddAttorney.Enabled = False
        Me.btnAddAttorney.Location = New System.Drawing.Point(152, 162)
        Me.btnAddAttorney.Name = "btnAddAttorney"
        Me.btnAddAttorney.Size = New System.Drawing.Size(135, 32)
        Me.btnAddAttorney.TabIndex = 8
        Me.btnAddAttorney.Text = "Add Attorney"
        '
        'lblAttorneyEmail
        '
        Me.lblAttorneyEmail.AutoSize = True
        Me.lblAttorneyEmail.BackColor = System.Drawing.Color.Transparent
        Me.lblAttorneyEmail.Location = New System.Drawing.Point(4, 134)
        Me.lblAttorneyEmail.Name = "lblAttorneyEmail"
        Me.lblAttorneyEmail.Size = New System.Drawing.Size(93, 17)
        Me.lblAttorneyEmail.TabIndex = 5
        Me.lblAttorneyEmail.Text = "Email address:"
        '
        'lblAttorneyBBO
        '
        Me.lblAttorneyBBO.AutoSize = True
        Me.lblAttorneyBBO.BackColor = System.Drawing.Color.Transparent
        Me.lblAttorneyBBO.Location = New System.Drawing.Point(4, 103)
        Me.lblAttorneyBBO.Name = "lblAttorneyBBO"
        Me.lblAttorneyBBO.Size = New System.Drawing.Size(96, 17)
        Me.lblAttorneyBBO.TabIndex = 3
        Me.lblAttorneyBBO.Text = "Attorney/Bar #:"
        '
        'lblAttorneyName
        '
        Me.lblAttorneyName.AutoSize = True
        Me.lblAttorneyName.BackColor = System.Drawing.Color.Transparent
        Me.lblAttorneyName.Location = New System.Drawing.Point(4, 71)
        Me.lblAttorneyName.Name = "lblAttorneyName"
        Me.lblAttorneyName.Size = New System.Drawing.Size(99, 17)
        Me.lblAttorneyName.TabIndex = 1
        Me.lblAttorneyName.Text = "Attorney Name:"
        '
        'txtAttorneyEmail
        '
        Me.txtAttorneyEmail.Location = New System.Drawing.Point(109, 131)
        Me.txtAttorneyEmail.Name = "txtAttorneyEmail"
        Me.txtAttorneyEmail.Size = New System.Drawing.Size(178, 25)
        Me.txtAttorneyEmail.TabIndex = 7
        '
        'txtAttorneyBBO
        '
        Me.txtAttorneyBBO.Location = New System.Drawing.Point(109, 100)
        Me.txtAttorneyBBO.Name = "txtAttorneyBBO"
        Me.txtAttorneyBBO.Size = New System.Drawing.Size(178, 25)
        Me.txtAttorneyBBO.TabIndex = 4
        '
        'txtAttorneyName
        '
        Me.txtAttorneyName.Location = New System.Drawing.Point(109, 69)
        Me.txtAttorneyName.Name = "txtAttorneyName"
        Me.txtAttorneyName.Size = New System.Drawing.Size(178, 25)
        Me.txtAttorneyName.TabIndex = 2
        '
        'lstAttorneys
        '
        Me.lstAttorneys.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstAttorneys.HideSelection = False
        Me.lstAttorneys.Location = New System.Drawing.Point(293, 69)
        Me.lstAttorneys.Name = "lstAttorneys"
        Me.lstAttorneys.Size = New System.Drawing.Size(280, 120)
        Me.lstAttorneys.TabIndex = 9
        Me.lstAttorneys.UseCompatibleStateImageBehavior = False
        Me.lstAttorneys.View = System.Windows.Forms.View.List
        '
        'lblAttorneyTitle
        '
        Me.lblAttorneyTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAttorneyTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblAttorneyTitle.Location = New System.Drawing.Point(4, 4)
        Me.lblAttorneyTitle.Name = "lblAttorneyTitle"
        Me.lblAttorneyTitle.Size = New System.Drawing.Size(569, 62)
        Me.lblAttorneyTitle.TabIndex = 0
        Me.lblAttorneyTitle.Text = resources.GetString("lblAttorneyTitle.Text")
        '
        'WizardPageFirm
        '
        Me.WizardPageFirm.Controls.Add(Me.lblFirmOptional)
        Me.WizardPageFirm.Controls.Add(Me.txtFirmTaxID)
        Me.WizardPageFirm.Controls.Add(Me.txtFirmFax)
        Me.WizardPageFirm.Controls.Add(Me.txtFirmPhone)
        Me.WizardPageFirm.Controls.Add(Me.lblFirmTaxID)
        Me.WizardPageFirm.Controls.Add(Me.lblFirmFax)
        Me.WizardPageFirm.Controls.Add(Me.lblFirmPhone)
        Me.WizardPageFirm.Controls.Add(Me.txtFirmZip)
        Me.WizardPageFirm.Controls.Add(Me.cmbFirmState)
        Me.WizardPageFirm.Controls.Add(Me.lblFirmZip)
        Me.WizardPageFirm.Controls.Add(Me.lblFirmState)
        Me.WizardPageFirm.Controls.Add(Me.txtFirmCity)
        Me.WizardPageFirm.Controls.Add(Me.txtFirmAddress2)
        Me.WizardPageFirm.Controls.Add(Me.txtFirmAddress1)
        Me.WizardPageFirm.Controls.Add(Me.txtFirmName)
        Me.WizardPageFirm.Controls.Add(Me.lblFirmCity)
        Me.WizardPageFirm.Controls.Add(Me.lblFirmAddress2)
        Me.WizardPageFirm.Controls.Add(Me.lblFirmAddress1)
        Me.WizardPageFirm.Controls.Add(Me.lblFirmName)
        Me.WizardPageFirm.Controls.Add(Me.lblFirmTitle)
        Me.WizardPageFirm.Name = "WizardPageFirm"
        Me.WizardPageFirm.Size = New System.Drawing.Size(576, 265)
        Me.WizardPageFirm.Text = "Firm Information"
        '
        'lblFirmOptional
        '
        Me.lblFirmOptional.AutoSize = True
        Me.lblFirmOptional.BackColor = System.Drawing.Color.Transparent
        Me.lblFirmOptional.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFirmOptional.Location = New System.Drawing.Point(384, 132)
        Me.lblFirmOptional.Name = "lblFirmOptional"
        Me.lblFirmOptional.Size = New System.Drawing.Size(59, 13)
        Me.lblFirmOptional.TabIndex = 27
        Me.lblFirmOptional.Text = "(Optional)"
        '
        'txtFirmTaxID
        '
        Me.txtFirmTaxID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFirmTaxID.Location = New System.Drawing.Point(387, 103)
        Me.txtFirmTaxID.Name = "txtFirmTaxID"
        Me.txtFirmTaxID.Size = New System.Drawing.Size(186, 25)
        Me.txtFirmTaxID.TabIndex = 26
        '
        'txtFirmFax
        '
        Me.txtFirmFax.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFirmFax.Location = New System.Drawing.Point(387, 71)
        Me.txtFirmFax.Name = "txtFirmFax"
        Me.txtFirmFax.Size = New System.Drawing.Size(186, 25)
        Me.txtFirmFax.TabIndex = 24
        '
        'txtFirmPhone
        '
        Me.txtFirmPhone.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFirmPhone.Location = New System.Drawing.Point(387, 36)
        Me.txtFirmPhone.Name = "txtFirmPhone"
        Me.txtFirmPhone.Size = New System.Drawing.Size(186, 25)
        Me.txtFirmPhone.TabIndex = 22
        '
        'lblFirmTaxID
        '
        Me.lblFirmTaxID.AutoSize = True
        Me.lblFirmTaxID.BackColor = System.Drawing.Color.Transparent
        Me.lblFirmTaxID.Location = New System.Drawing.Point(306, 108)
        Me.lblFirmTaxID.Name = "lblFirmTaxID"
        Me.lblFirmTaxID.Size = New System.Drawing.Size(58, 17)
        Me.lblFirmTaxID.TabIndex = 25
        Me.lblFirmTaxID.Text = "Tax ID #:"
        '
        'lblFirmFax
        '
        Me.lblFirmFax.AutoSize = True
        Me.lblFirmFax.BackColor = System.Drawing.Color.Transparent
        Me.lblFirmFax.Location = New System.Drawing.Point(306, 74)
        Me.lblFirmFax.Name = "lblFirmFax"
        Me.lblFirmFax.Size = New System.Drawing.Size(30, 17)
        Me.lblFirmFax.TabIndex = 23
        Me.lblFirmFax.Text = "Fax:"
        '
        'lblFirmPhone
        '
        Me.lblFirmPhone.AutoSize = True
        Me.lblFirmPhone.BackColor = System.Drawing.Color.Transparent
        Me.lblFirmPhone.Location = New System.Drawing.Point(306, 39)
        Me.lblFirmPhone.Name = "lblFirmPhone"
        Me.lblFirmPhone.Size = New System.Drawing.Size(47, 17)
        Me.lblFirmPhone.TabIndex = 21
        Me.lblFirmPhone.Text = "Phone:"
        '
        'txtFirmZip
        '
        Me.txtFirmZip.Location = New System.Drawing.Point(88, 195)
        Me.txtFirmZip.Name = "txtFirmZip"
        Me.txtFirmZip.Size = New System.Drawing.Size(186, 25)
        Me.txtFirmZip.TabIndex = 20
        '
        'cmbFirmState
        '
        Me.cmbFirmState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFirmState.FormattingEnabled = True
        Me.cmbFirmState.Location = New System.Drawing.Point(88, 163)
        Me.cmbFirmState.Name = "cmbFirmState"
        Me.cmbFirmState.Size = New System.Drawing.Size(186, 25)
        Me.cmbFirmState.Sorted = True
        Me.cmbFirmState.TabIndex = 18
        '
        'lblFirmZip
        '
        Me.lblFirmZip.AutoSize = True
        Me.lblFirmZip.BackColor = System.Drawing.Color.Transparent
        Me.lblFirmZip.Location = New System.Drawing.Point(7, 195)
        Me.lblFirmZip.Name = "lblFirmZip"
        Me.lblFirmZip.Size = New System.Drawing.Size(29, 17)
        Me.lblFirmZip.TabIndex = 19
        Me.lblFirmZip.Text = "Zip:"
        '
        'lblFirmState
        '
        Me.lblFirmState.AutoSize = True
        Me.lblFirmState.BackColor = System.Drawing.Color.Transparent
        Me.lblFirmState.Location = New System.Drawing.Point(7, 166)
        Me.lblFirmState.Name = "lblFirmState"
        Me.lblFirmState.Size = New System.Drawing.Size(40, 17)
        Me.lblFirmState.TabIndex = 17
        Me.lblFirmState.Text = "State:"
        '
        'txtFirmCity
        '
        Me.txtFirmCity.Location = New System.Drawing.Point(88, 132)
        Me.txtFirmCity.Name = "txtFirmCity"
        Me.txtFirmCity.Size = New System.Drawing.Size(186, 25)
        Me.txtFirmCity.TabIndex = 16
        '
        'txtFirmAddress2
        '
        Me.txtFirmAddress2.Location = New System.Drawing.Point(88, 100)
        Me.txtFirmAddress2.Name = "txtFirmAddress2"
        Me.txtFirmAddress2.Size = New System.Drawing.Size(186, 25)
        Me.txtFirmAddress2.TabIndex = 14
        '
        'txtFirmAddress1
        '
        Me.txtFirmAddress1.Location = New System.Drawing.Point(88, 68)
        Me.txtFirmAddress1.Name = "txtFirmAddress1"
        Me.txtFirmAddress1.Size = New System.Drawing.Size(186, 25)
        Me.txtFirmAddress1.TabIndex = 12
        '
        'txtFirmName
        '
        Me.txtFirmName.Location = New System.Drawing.Point(88, 36)
        Me.txtFirmName.Name = "txtFirmName"
        Me.txtFirmName.Size = New System.Drawing.Size(186, 25)
        Me.txtFirmName.TabIndex = 10
        '
        'lblFirmCity
        '
        Me.lblFirmCity.AutoSize = True
        Me.lblFirmCity.BackColor = System.Drawing.Color.Transparent
        Me.lblFirmCity.Location = New System.Drawing.Point(7, 135)
        Me.lblFirmCity.Name = "lblFirmCity"
        Me.lblFirmCity.Size = New System.Drawing.Size(32, 17)
        Me.lblFirmCity.TabIndex = 15
        Me.lblFirmCity.Text = "City:"
        '
        'lblFirmAddress2
        '
        Me.lblFirmAddress2.AutoSize = True
        Me.lblFirmAddress2.BackColor = System.Drawing.Color.Transparent
        Me.lblFirmAddress2.Location = New System.Drawing.Point(7, 103)
        Me.lblFirmAddress2.Name = "lblFirmAddress2"
        Me.lblFirmAddress2.Size = New System.Drawing.Size(70, 17)
        Me.lblFirmAddress2.TabIndex = 13
        Me.lblFirmAddress2.Text = "Address 2:"
        '
        'lblFirmAddress1
        '
        Me.lblFirmAddress1.AutoSize = True
        Me.lblFirmAddress1.BackColor = System.Drawing.Color.Transparent
        Me.lblFirmAddress1.Location = New System.Drawing.Point(7, 71)
        Me.lblFirmAddress1.Name = "lblFirmAddress1"
        Me.lblFirmAddress1.Size = New System.Drawing.Size(70, 17)
        Me.lblFirmAddress1.TabIndex = 11
        Me.lblFirmAddress1.Text = "Address 1:"
        '
        'lblFirmName
        '
        Me.lblFirmName.AutoSize = True
        Me.lblFirmName.BackColor = System.Drawing.Color.Transparent
        Me.lblFirmName.Location = New System.Drawing.Point(7, 39)
        Me.lblFirmName.Name = "lblFirmName"
        Me.lblFirmName.Size = New System.Drawing.Size(75, 17)
        Me.lblFirmName.TabIndex = 9
        Me.lblFirmName.Text = "Firm Name:"
        '
        'lblFirmTitle
        '
        Me.lblFirmTitle.AutoSize = True
        Me.lblFirmTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblFirmTitle.Location = New System.Drawing.Point(4, 4)
        Me.lblFirmTitle.Name = "lblFirmTitle"
        Me.lblFirmTitle.Size = New System.Drawing.Size(510, 17)
        Me.lblFirmTitle.TabIndex = 0
        Me.lblFirmTitle.Text = "Enter the information for your firm below as you would like it to appear in docume" & _
    "nts."
        '
        'WizardPageUpdates
        '
        Me.WizardPageUpdates.Controls.Add(Me.lblFinishText)
        Me.WizardPageUpdates.Controls.Add(Me.lblUpdatesTitle)
        Me.WizardPageUpdates.Controls.Add(Me.chkUpdateReminder)
        Me.WizardPageUpdates.Controls.Add(Me.radioNotAutomatic)
        Me.WizardPageUpdates.Controls.Add(Me.radioAutomatic)
        Me.WizardPageUpdates.Name = "WizardPageUpdates"
        Me.WizardPageUpdates.Size = New System.Drawing.Size(576, 265)
        Me.WizardPageUpdates.Text = "Automatic Updates"
        '
        'lblFinishText
        '
        Me.lblFinishText.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFinishText.AutoSize = True
        Me.lblFinishText.BackColor = System.Drawing.Color.Transparent
        Me.lblFinishText.Location = New System.Drawing.Point(225, 248)
        Me.lblFinishText.Name = "lblFinishText"
        Me.lblFinishText.Size = New System.Drawing.Size(348, 17)
        Me.lblFinishText.TabIndex = 10
        Me.lblFinishText.Text = "Click ""Finish"" to exit this wizard and begin using BranoBex."
        '
        'lblUpdatesTitle
        '
        Me.lblUpdatesTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUpdatesTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblUpdatesTitle.Location = New System.Drawing.Point(4, 4)
        Me.lblUpdatesTitle.Name = "lblUpdatesTitle"
        Me.lblUpdatesTitle.Size = New System.Drawing.Size(569, 99)
        Me.lblUpdatesTitle.TabIndex = 9
        Me.lblUpdatesTitle.Text = resources.GetString("lblUpdatesTitle.Text")
        '
        'chkUpdateReminder
        '
        Me.chkUpdateReminder.AutoSize = True
        Me.chkUpdateReminder.BackColor = System.Drawing.Color.Transparent
        Me.chkUpdateReminder.Location = New System.Drawing.Point(73, 173)
        Me.chkUpdateReminder.Name = "chkUpdateReminder"
        Me.chkUpdateReminder.Size = New System.Drawing.Size(343, 21)
        Me.chkUpdateReminder.TabIndex = 8
        Me.chkUpdateReminder.Text = "Remind me periodically to check for updates manually"
        Me.chkUpdateReminder.UseVisualStyleBackColor = False
        Me.chkUpdateReminder.Visible = False
        '
        'radioNotAutomatic
        '
        Me.radioNotAutomatic.AutoSize = True
        Me.radioNotAutomatic.BackColor = System.Drawing.Color.Transparent
        Me.radioNotAutomatic.Location = New System.Drawing.Point(53, 145)
        Me.radioNotAutomatic.Name = "radioNotAutomatic"
        Me.radioNotAutomatic.Size = New System.Drawing.Size(254, 21)
        Me.radioNotAutomatic.TabIndex = 7
        Me.radioNotAutomatic.Text = "Do not check for updates automatically"
        Me.radioNotAutomatic.UseVisualStyleBackColor = False
        '
        'radioAutomatic
        '
        Me.radioAutomatic.AutoSize = True
        Me.radioAutomatic.BackColor = System.Drawing.Color.Transparent
        Me.radioAutomatic.Checked = True
        Me.radioAutomatic.Location = New System.Drawing.Point(53, 117)
        Me.radioAutomatic.Name = "radioAutomatic"
        Me.radioAutomatic.Size = New System.Drawing.Size(212, 21)
        Me.radioAutomatic.TabIndex = 6
        Me.radioAutomatic.TabStop = True
        Me.radioAutomatic.Text = "Check for updates automatically"
        Me.radioAutomatic.UseVisualStyleBackColor = False
        '
        'frmWelcome
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(636, 432)
        Me.Controls.Add(Me.WelcomeWizardControl)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.myHelpProvider.SetHelpKeyword(Me, "getting-started/welcome-wizard.html")
        Me.myHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.IconOptions.Icon = CType(resources.GetObject("frmWelcome.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmWelcome"
        Me.myHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Welcome Wizard"
        CType(Me.WelcomeWizardControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WelcomeWizardControl.ResumeLayout(False)
        Me.WizardPageAttorneys.ResumeLayout(False)
        Me.WizardPageAttorneys.PerformLayout()
        Me.WizardPageFirm.ResumeLayout(False)
        Me.WizardPageFirm.PerformLayout()
        Me.WizardPageUpdates.ResumeLayout(False)
        Me.WizardPageUpdates.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents WelcomeWizardControl As DevExpress.XtraWizard.WizardControl
    Friend WithEvents WizardPageAttorneys As DevExpress.XtraWizard.WelcomeWizardPage
    Friend WithEvents WizardPageFirm As DevExpress.XtraWizard.WizardPage
    Friend WithEvents WizardPageUpdates As DevExpress.XtraWizard.CompletionWizardPage
    Friend WithEvents lblAttorneyTitle As System.Windows.Forms.Label
    Friend WithEvents txtAttorneyEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtAttorneyBBO As System.Windows.Forms.TextBox
    Friend WithEvents txtAttorneyName As System.Windows.Forms.TextBox
    Friend WithEvents lstAttorneys As System.Windows.Forms.ListView
    Friend WithEvents btnRemoveAttorney As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAddAttorney As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblAttorneyEmail As System.Windows.Forms.Label
    Friend WithEvents lblAttorneyBBO As System.Windows.Forms.Label
    Friend WithEvents lblAttorneyName As System.Windows.Forms.Label
    Friend WithEvents lblOptional As System.Windows.Forms.Label
    Friend WithEvents lblFirmTitle As System.Windows.Forms.Label
    Friend WithEvents txtFirmCity As System.Windows.Forms.TextBox
    Friend WithEvents txtFirmAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents txtFirmAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents txtFirmName As System.Windows.Forms.TextBox
    Friend WithEvents lblFirmCity As System.Windows.Forms.Label
    Friend WithEvents lblFirmAddress2 As System.Windows.Forms.Label
    Friend WithEvents lblFirmAddress1 As System.Windows.Forms.Label
    Friend WithEvents lblFirmName As System.Windows.Forms.Label
    Friend WithEvents txtFirmZip As System.Windows.Forms.TextBox
    Friend WithEvents cmbFirmState As System.Windows.Forms.ComboBox
    Friend WithEvents lblFirmZip As System.Windows.Forms.Label
    Friend WithEvents lblFirmState As System.Windows.Forms.Label
    Friend WithEvents lblFirmOptional As System.Windows.Forms.Label
    Friend WithEvents txtFirmTaxID As System.Windows.Forms.TextBox
    Friend WithEvents txtFirmFax As System.Windows.Forms.TextBox
    Friend WithEvents txtFirmPhone As System.Windows.Forms.TextBox
    Friend WithEvents lblFirmTaxID As System.Windows.Forms.Label
    Friend WithEvents lblFirmFax As System.Windows.Forms.Label
    Friend WithEvents lblFirmPhone As System.Windows.Forms.Label
    Friend WithEvents lblUpdatesTitle As System.Windows.Forms.Label
    Friend WithEvents chkUpdateReminder As System.Windows.Forms.CheckBox
    Friend WithEvents radioNotAutomatic As System.Windows.Forms.RadioButton
    Friend WithEvents radioAutomatic As System.Windows.Forms.RadioButton
    Friend WithEvents lblFinishText As System.Windows.Forms.Label
    Friend WithEvents myHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents btnEditAttorney As DevExpress.XtraEditors.SimpleButton
End Class
