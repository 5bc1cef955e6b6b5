<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMAGenLit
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
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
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
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions3 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMAGenLit))
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem8 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem8 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions4 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject13 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject14 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject15 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject16 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip9 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem9 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem9 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip10 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem10 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem10 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip11 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem11 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem11 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions5 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject17 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject18 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject19 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject20 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip12 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem12 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem12 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.CaseWizard = New DevExpress.XtraWizard.WizardControl()
        Me.WizardPageCase = New DevExpress.XtraWizard.WelcomeWizardPage()
        Me.grpCaseOptional = New System.Windows.Forms.GroupBox()
        Me.txtCaseDistrict = New DevExpress.XtraEditors.TextEdit()
        Me.optCaseDistrict = New DevExpress.XtraEditors.CheckEdit()
        Me.optCaseSuperior = New DevExpress.XtraEditors.CheckEdit()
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
        Me.lstParties = New System.Windows.Forms.ListView()
        Me.colName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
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
        Me.optNone = New DevExpress.XtraEditors.CheckEdit()
        Me.optFemale = New DevExpress.XtraEditors.CheckEdit()
        Me.optMale = New DevExpress.XtraEditors.CheckEdit()
        Me.dtDOB = New DevExpress.XtraEditors.DateEdit()
        Me.txtTaxID = New DevExpress.XtraEditors.TextEdit()
        Me.optDefendant = New DevExpress.XtraEditors.CheckEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem13 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem14 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem15 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem16 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SplitterItem1 = New DevExpress.XtraLayout.SplitterItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.components = New System.ComponentModel.Container()
        Me.tipWizard = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.CaseWizard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CaseWizard.SuspendLayout()
        Me.WizardPageCase.SuspendLayout()
        Me.grpCaseOptional.SuspendLayout()
        CType(Me.txtCaseDistrict.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optCaseDistrict.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optCaseSuperior.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.txtName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optPlaintiff.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSSN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAttorney.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optNone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optFemale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optMale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDOB.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDOB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaxID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optDefendant.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.CaseWizard.Size = New System.Drawing.Size(751, 576)
        Me.CaseWizard.Text = "Case Interview Wizard - MA/General Litigation"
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
        Me.grpCaseOptional.Controls.Add(Me.txtCaseDistrict)
        Me.grpCaseOptional.Controls.Add(Me.optCaseDistrict)
        Me.grpCaseOptional.Controls.Add(Me.optCaseSuperior)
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
        'txtCaseDistrict
        '
        Me.txtCaseDistrict.Location = New System.Drawing.Point(457, 58)
        Me.txtCaseDistrict.Name = "txtCaseDistrict"
        Me.txtCaseDistrict.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCaseDistrict.Properties.Appearance.Options.UseFont = True
        Me.txtCaseDistrict.Size = New System.Drawing.Size(152, 22)
        Me.txtCaseDistrict.TabIndex = 6
        Me.txtCaseDistrict.Visible = False
        '
        'optCaseDistrict
        '
        Me.optCaseDistrict.Location = New System.Drawing.Point(343, 59)
        Me.optCaseDistrict.Name = "optCaseDistrict"
        Me.optCaseDistrict.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCaseDistrict.Properties.Appearance.Options.UseFont = True
        Me.optCaseDistrict.Properties.Caption = "District Court:"
        Me.optCaseDistrict.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optCaseDistrict.Properties.RadioGroupIndex = 1
        Me.optCaseDistrict.Size = New System.Drawing.Size(108, 19)
        Me.optCaseDistrict.TabIndex = 5
        Me.optCaseDistrict.TabStop = False
        '
        'optCaseSuperior
        '
        Me.optCaseSuperior.EditValue = True
        Me.optCaseSuperior.Location = New System.Drawing.Point(343, 22)
        Me.optCaseSuperior.Name = "optCaseSuperior"
        Me.optCaseSuperior.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCaseSuperior.Properties.Appearance.Options.UseFont = True
        Me.optCaseSuperior.Properties.Caption = "Superior Court"
        Me.optCaseSuperior.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optCaseSuperior.Properties.RadioGroupIndex = 1
        Me.optCaseSuperior.Size = New System.Drawing.Size(108, 19)
        Me.optCaseSuperior.TabIndex = 4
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
        Me.cmbCaseCounty.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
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
        Me.txtCustomCaseFolder.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Browse...", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtCustomCaseFolder.Properties.ReadOnly = True
        Me.txtCustomCaseFolder.Size = New System.Drawing.Size(670, 22)
        ToolTipTitleItem1.Text = "Custom Case Folder Location"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "The location of where documents created by BranoBex for this case will be saved. " & _
        "Click the ""Browse"" button to choose a folder. (You can choose any folder you wa" & _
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
        Me.optDefaultCaseFolder.Properties.Caption = "I want BranoBex to manage where this case's files will be saved."
        Me.optDefaultCaseFolder.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optDefaultCaseFolder.Properties.RadioGroupIndex = 1
        Me.optDefaultCaseFolder.Size = New System.Drawing.Size(508, 19)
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
        Me.optCustomCaseFolder.Size = New System.Drawing.Size(508, 19)
        ToolTipTitleItem3.Text = "Custom Case Folder"
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "You can choose where BranoBex will save the documents you create for this case (t" & _
        "hey will still be visible and available in BranoBex). You can choose any folder " & _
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
        Me.cmbCaseAttorney.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        Me.cmbCaseAttorney.Properties.Sorted = True
        Me.cmbCaseAttorney.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCaseAttorney.Size = New System.Drawing.Size(246, 22)
        ToolTipTitleItem4.Text = "Attorney for this Case"
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = "Select an attorney from your firm. This case will be assigned to the attorney you" & _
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
        Me.txtCaseName.Size = New System.Drawing.Size(598, 22)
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
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.optNone)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.optFemale)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.optMale)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.dtDOB)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.txtTaxID)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.optDefendant)
        Me.PanelPartiesConvertedLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelPartiesConvertedLayout.Location = New System.Drawing.Point(0, 0)
        Me.PanelPartiesConvertedLayout.Name = "PanelPartiesConvertedLayout"
        Me.PanelPartiesConvertedLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Nullable(Of System.Drawing.Rectangle)(New System.Drawing.Rectangle(374, 318, 250, 350))
        Me.PanelPartiesConvertedLayout.Root = Me.LayoutControlGroup1
        Me.PanelPartiesConvertedLayout.Size = New System.Drawing.Size(691, 408)
        Me.PanelPartiesConvertedLayout.TabIndex = 2
        '
        'lstParties
        '
        Me.lstParties.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstParties.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colName, Me.colRole})
        Me.lstParties.FullRowSelect = True
        Me.lstParties.HideSelection = False
        Me.lstParties.Location = New System.Drawing.Point(427, 2)
        Me.lstParties.Name = "lstParties"
        Me.lstParties.Size = New System.Drawing.Size(262, 366)
        Me.lstParties.TabIndex = 0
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
        'btnClearFields
        '
        Me.btnClearFields.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClearFields.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearFields.Appearance.Options.UseFont = True
        Me.btnClearFields.ImageOptions.Image = My.Resources.Resources.agt_action_fail_16
        Me.btnClearFields.Location = New System.Drawing.Point(2, 372)
        Me.btnClearFields.Name = "btnClearFields"
        Me.btnClearFields.Size = New System.Drawing.Size(110, 34)
        Me.btnClearFields.StyleController = Me.PanelPartiesConvertedLayout
        ToolTipTitleItem6.Appearance.Image = My.Resources.Resources.agt_action_fail_16
        ToolTipTitleItem6.Appearance.Options.UseImage = True
        ToolTipTitleItem6.ImageOptions.Image = My.Resources.Resources.agt_action_fail_16
        ToolTipTitleItem6.Text = "Clear Fields"
        ToolTipItem6.LeftIndent = 6
        ToolTipItem6.Text = "Clears the fields and canceles any changes you have made to the currently display" & _
        "ed party (if any)."
        SuperToolTip6.Items.Add(ToolTipTitleItem6)
        SuperToolTip6.Items.Add(ToolTipItem6)
        Me.btnClearFields.SuperTip = SuperToolTip6
        Me.btnClearFields.TabIndex = 18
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
        EditorButtonImageOptions3.Image = CType(resources.GetObject("EditorButtonImageOptions3.Image"), System.Drawing.Image)
        ToolTipTitleItem7.Text = "Choose Existing Party"
        ToolTipItem7.Appearance.Image = My.Resources.Resources.group
        ToolTipItem7.Appearance.Options.UseImage = True
        ToolTipItem7.ImageOptions.Image = My.Resources.Resources.group
        ToolTipItem7.LeftIndent = 6
        ToolTipItem7.Text = "Click to choose a party you've entered previously."
        SuperToolTip7.Items.Add(ToolTipTitleItem7)
        SuperToolTip7.Items.Add(ToolTipItem7)
        Me.txtName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default]), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", Nothing, SuperToolTip7, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtName.Properties.ReadOnly = True
        Me.txtName.Size = New System.Drawing.Size(324, 22)
        Me.txtName.StyleController = Me.PanelPartiesConvertedLayout
        ToolTipTitleItem8.Text = "Party Name"
        ToolTipItem8.LeftIndent = 6
        ToolTipItem8.Text = "Click to enter or edit the name of the party."
        SuperToolTip8.Items.Add(ToolTipTitleItem8)
        SuperToolTip8.Items.Add(ToolTipItem8)
        Me.txtName.SuperTip = SuperToolTip8
        Me.txtName.TabIndex = 4
        '
        'txtAddress
        '
        Me.txtAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAddress.Location = New System.Drawing.Point(94, 51)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress.Properties.Appearance.Options.UseFont = True
        Me.txtAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions4, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtAddress.Properties.ReadOnly = True
        Me.txtAddress.Size = New System.Drawing.Size(324, 22)
        Me.txtAddress.StyleController = Me.PanelPartiesConvertedLayout
        ToolTipTitleItem9.Text = "Party Address"
        ToolTipItem9.LeftIndent = 6
        ToolTipItem9.Text = "Click to enter or edit the address of the party."
        SuperToolTip9.Items.Add(ToolTipTitleItem9)
        SuperToolTip9.Items.Add(ToolTipItem9)
        Me.txtAddress.SuperTip = SuperToolTip9
        Me.txtAddress.TabIndex = 6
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
        Me.optPlaintiff.Size = New System.Drawing.Size(72, 19)
        Me.optPlaintiff.StyleController = Me.PanelPartiesConvertedLayout
        Me.optPlaintiff.TabIndex = 1
        Me.optPlaintiff.TabStop = False
        '
        'txtSSN
        '
        Me.txtSSN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSSN.Location = New System.Drawing.Point(316, 77)
        Me.txtSSN.Name = "txtSSN"
        Me.txtSSN.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSSN.Properties.Appearance.Options.UseFont = True
        Me.txtSSN.Properties.Mask.EditMask = "000-00-0000"
        Me.txtSSN.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Simple
        Me.txtSSN.Size = New System.Drawing.Size(102, 22)
        Me.txtSSN.StyleController = Me.PanelPartiesConvertedLayout
        Me.txtSSN.TabIndex = 10
        '
        'txtPhone
        '
        Me.txtPhone.Location = New System.Drawing.Point(94, 77)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhone.Properties.Appearance.Options.UseFont = True
        Me.txtPhone.Size = New System.Drawing.Size(126, 22)
        Me.txtPhone.StyleController = Me.PanelPartiesConvertedLayout
        Me.txtPhone.TabIndex = 8
        '
        'btnDeleteParty
        '
        Me.btnDeleteParty.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteParty.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteParty.Appearance.Options.UseFont = True
        Me.btnDeleteParty.ImageOptions.Image = My.Resources.Resources.cross
        Me.btnDeleteParty.Location = New System.Drawing.Point(427, 372)
        Me.btnDeleteParty.Name = "btnDeleteParty"
        Me.btnDeleteParty.Size = New System.Drawing.Size(262, 34)
        Me.btnDeleteParty.StyleController = Me.PanelPartiesConvertedLayout
        ToolTipTitleItem10.Appearance.Image = My.Resources.Resources.cross
        ToolTipTitleItem10.Appearance.Options.UseImage = True
        ToolTipTitleItem10.ImageOptions.Image = My.Resources.Resources.cross
        ToolTipTitleItem10.Text = "Delete Party"
        ToolTipItem10.LeftIndent = 6
        ToolTipItem10.Text = "Deletes the selected party (or parties) permanently from this case."
        SuperToolTip10.Items.Add(ToolTipTitleItem10)
        SuperToolTip10.Items.Add(ToolTipItem10)
        Me.btnDeleteParty.SuperTip = SuperToolTip10
        Me.btnDeleteParty.TabIndex = 1
        Me.btnDeleteParty.Text = "Delete Party"
        '
        'btnSaveParty
        '
        Me.btnSaveParty.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveParty.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveParty.Appearance.Options.UseFont = True
        Me.btnSaveParty.ImageOptions.Image = My.Resources.Resources.disk
        Me.btnSaveParty.Location = New System.Drawing.Point(116, 372)
        Me.btnSaveParty.Name = "btnSaveParty"
        Me.btnSaveParty.Size = New System.Drawing.Size(302, 34)
        Me.btnSaveParty.StyleController = Me.PanelPartiesConvertedLayout
        ToolTipTitleItem11.Appearance.Image = My.Resources.Resources.disk
        ToolTipTitleItem11.Appearance.Options.UseImage = True
        ToolTipTitleItem11.ImageOptions.Image = My.Resources.Resources.disk
        ToolTipTitleItem11.Text = "Save Party"
        ToolTipItem11.LeftIndent = 6
        ToolTipItem11.Text = "Saves the currently displayed party."
        SuperToolTip11.Items.Add(ToolTipTitleItem11)
        SuperToolTip11.Items.Add(ToolTipItem11)
        Me.btnSaveParty.SuperTip = SuperToolTip11
        Me.btnSaveParty.TabIndex = 17
        Me.btnSaveParty.Text = "Save Party"
        '
        'txtAttorney
        '
        Me.txtAttorney.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAttorney.Location = New System.Drawing.Point(5, 343)
        Me.txtAttorney.Name = "txtAttorney"
        Me.txtAttorney.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAttorney.Properties.Appearance.Options.UseFont = True
        Me.txtAttorney.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Choose...", -1, True, True, False, EditorButtonImageOptions5, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject17, SerializableAppearanceObject18, SerializableAppearanceObject19, SerializableAppearanceObject20, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtAttorney.Properties.ReadOnly = True
        Me.txtAttorney.Size = New System.Drawing.Size(410, 22)
        Me.txtAttorney.StyleController = Me.PanelPartiesConvertedLayout
        ToolTipTitleItem12.Text = "Attorney Representing this Party"
        ToolTipItem12.LeftIndent = 6
        ToolTipItem12.Text = "Click the ""Choose"" button to select the attorney (if any) that is representing th" & _
        "is party in this case."
        SuperToolTip12.Items.Add(ToolTipTitleItem12)
        SuperToolTip12.Items.Add(ToolTipItem12)
        Me.txtAttorney.SuperTip = SuperToolTip12
        Me.txtAttorney.TabIndex = 0
        '
        'optNone
        '
        Me.optNone.EditValue = True
        Me.optNone.Location = New System.Drawing.Point(173, 150)
        Me.optNone.Name = "optNone"
        Me.optNone.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optNone.Properties.Appearance.Options.UseFont = True
        Me.optNone.Properties.Caption = "N/A"
        Me.optNone.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optNone.Properties.RadioGroupIndex = 2
        Me.optNone.Size = New System.Drawing.Size(69, 19)
        Me.optNone.StyleController = Me.PanelPartiesConvertedLayout
        Me.optNone.TabIndex = 2
        '
        'optFemale
        '
        Me.optFemale.Location = New System.Drawing.Point(82, 150)
        Me.optFemale.Name = "optFemale"
        Me.optFemale.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFemale.Properties.Appearance.Options.UseFont = True
        Me.optFemale.Properties.Caption = "Female"
        Me.optFemale.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFemale.Properties.RadioGroupIndex = 2
        Me.optFemale.Size = New System.Drawing.Size(87, 19)
        Me.optFemale.StyleController = Me.PanelPartiesConvertedLayout
        Me.optFemale.TabIndex = 1
        Me.optFemale.TabStop = False
        '
        'optMale
        '
        Me.optMale.Location = New System.Drawing.Point(5, 150)
        Me.optMale.Name = "optMale"
        Me.optMale.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optMale.Properties.Appearance.Options.UseFont = True
        Me.optMale.Properties.Caption = "Male"
        Me.optMale.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optMale.Properties.RadioGroupIndex = 2
        Me.optMale.Size = New System.Drawing.Size(73, 19)
        Me.optMale.StyleController = Me.PanelPartiesConvertedLayout
        Me.optMale.TabIndex = 0
        Me.optMale.TabStop = False
        '
        'dtDOB
        '
        Me.dtDOB.EditValue = Nothing
        Me.dtDOB.Location = New System.Drawing.Point(94, 103)
        Me.dtDOB.Name = "dtDOB"
        Me.dtDOB.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDOB.Properties.Appearance.Options.UseFont = True
        Me.dtDOB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        Me.dtDOB.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtDOB.Size = New System.Drawing.Size(126, 22)
        Me.dtDOB.StyleController = Me.PanelPartiesConvertedLayout
        Me.dtDOB.TabIndex = 12
        '
        'txtTaxID
        '
        Me.txtTaxID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTaxID.Location = New System.Drawing.Point(316, 103)
        Me.txtTaxID.Name = "txtTaxID"
        Me.txtTaxID.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxID.Properties.Appearance.Options.UseFont = True
        Me.txtTaxID.Size = New System.Drawing.Size(102, 22)
        Me.txtTaxID.StyleController = Me.PanelPartiesConvertedLayout
        Me.txtTaxID.TabIndex = 14
        '
        'optDefendant
        '
        Me.optDefendant.Location = New System.Drawing.Point(170, 2)
        Me.optDefendant.Name = "optDefendant"
        Me.optDefendant.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDefendant.Properties.Appearance.Options.UseFont = True
        Me.optDefendant.Properties.Caption = "Defendant"
        Me.optDefendant.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optDefendant.Properties.RadioGroupIndex = 1
        Me.optDefendant.Size = New System.Drawing.Size(248, 19)
        Me.optDefendant.StyleController = Me.PanelPartiesConvertedLayout
        Me.optDefendant.TabIndex = 2
        Me.optDefendant.TabStop = False
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup1.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlGroup1.CustomizationFormText = "Root"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2, Me.LayoutControlItem3, Me.LayoutControlItem4, Me.LayoutControlItem5, Me.LayoutControlItem6, Me.LayoutControlItem7, Me.LayoutControlItem8, Me.LayoutControlItem9, Me.LayoutControlGroup2, Me.LayoutControlGroup3, Me.LayoutControlItem10, Me.LayoutControlItem11, Me.LayoutControlItem12, Me.SplitterItem1, Me.EmptySpaceItem1, Me.EmptySpaceItem2})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(691, 408)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.lstParties
        Me.LayoutControlItem1.CustomizationFormText = "lstPartiesitem"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(425, 0)
        Me.LayoutControlItem1.Name = "lstPartiesitem"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(266, 370)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.btnClearFields
        Me.LayoutControlItem2.CustomizationFormText = "btnClearFieldsitem"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 370)
        Me.LayoutControlItem2.MaxSize = New System.Drawing.Size(0, 38)
        Me.LayoutControlItem2.MinSize = New System.Drawing.Size(94, 38)
        Me.LayoutControlItem2.Name = "btnClearFieldsitem"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(114, 38)
        Me.LayoutControlItem2.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem2.TextLocation = DevExpress.Utils.Locations.Left
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.txtName
        Me.LayoutControlItem3.CustomizationFormText = "Name:"
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 23)
        Me.LayoutControlItem3.Name = "txtNameitem"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(420, 26)
        Me.LayoutControlItem3.Text = "Name:"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(89, 15)
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.txtAddress
        Me.LayoutControlItem4.CustomizationFormText = "Address:"
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 49)
        Me.LayoutControlItem4.Name = "txtAddressitem"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(420, 26)
        Me.LayoutControlItem4.Text = "Address:"
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(89, 15)
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.optPlaintiff
        Me.LayoutControlItem5.CustomizationFormText = "This party is the:"
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem5.Name = "optPlaintiffitem"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(168, 23)
        Me.LayoutControlItem5.Text = "This party is the:"
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(89, 15)
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.txtSSN
        Me.LayoutControlItem6.CustomizationFormText = "Social Security #:"
        Me.LayoutControlItem6.Location = New System.Drawing.Point(222, 75)
        Me.LayoutControlItem6.Name = "txtSSNitem"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(198, 26)
        Me.LayoutControlItem6.Text = "Social Security #:"
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(89, 15)
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.txtPhone
        Me.LayoutControlItem7.CustomizationFormText = "Phone:"
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 75)
        Me.LayoutControlItem7.Name = "txtPhoneitem"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(222, 26)
        Me.LayoutControlItem7.Text = "Phone:"
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(89, 15)
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.btnDeleteParty
        Me.LayoutControlItem8.CustomizationFormText = "btnDeletePartyitem"
        Me.LayoutControlItem8.Location = New System.Drawing.Point(425, 370)
        Me.LayoutControlItem8.MaxSize = New System.Drawing.Size(0, 38)
        Me.LayoutControlItem8.MinSize = New System.Drawing.Size(97, 38)
        Me.LayoutControlItem8.Name = "btnDeletePartyitem"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(266, 38)
        Me.LayoutControlItem8.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = False
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.btnSaveParty
        Me.LayoutControlItem9.CustomizationFormText = "btnSavePartyitem"
        Me.LayoutControlItem9.Location = New System.Drawing.Point(114, 370)
        Me.LayoutControlItem9.MaxSize = New System.Drawing.Size(0, 38)
        Me.LayoutControlItem9.MinSize = New System.Drawing.Size(88, 38)
        Me.LayoutControlItem9.Name = "btnSavePartyitem"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(306, 38)
        Me.LayoutControlItem9.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextVisible = False
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.CustomizationFormText = "Attorney representing this party"
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem13})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 320)
        Me.LayoutControlGroup2.Name = "grpPartyAttorneyitem"
        Me.LayoutControlGroup2.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(420, 50)
        Me.LayoutControlGroup2.Text = "Attorney representing this party"
        '
        'LayoutControlItem13
        '
        Me.LayoutControlItem13.Control = Me.txtAttorney
        Me.LayoutControlItem13.CustomizationFormText = "txtAttorneyitem"
        Me.LayoutControlItem13.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem13.Name = "txtAttorneyitem"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(414, 26)
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem13.TextVisible = False
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.CustomizationFormText = "Gender"
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem14, Me.LayoutControlItem15, Me.LayoutControlItem16})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 127)
        Me.LayoutControlGroup3.Name = "grpPartyGenderitem"
        Me.LayoutControlGroup3.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(247, 47)
        Me.LayoutControlGroup3.Text = "Gender"
        '
        'LayoutControlItem14
        '
        Me.LayoutControlItem14.Control = Me.optNone
        Me.LayoutControlItem14.CustomizationFormText = "optNoneitem"
        Me.LayoutControlItem14.Location = New System.Drawing.Point(168, 0)
        Me.LayoutControlItem14.Name = "optNoneitem"
        Me.LayoutControlItem14.Size = New System.Drawing.Size(73, 23)
        Me.LayoutControlItem14.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem14.TextVisible = False
        '
        'LayoutControlItem15
        '
        Me.LayoutControlItem15.Control = Me.optFemale
        Me.LayoutControlItem15.CustomizationFormText = "optFemaleitem"
        Me.LayoutControlItem15.Location = New System.Drawing.Point(77, 0)
        Me.LayoutControlItem15.Name = "optFemaleitem"
        Me.LayoutControlItem15.Size = New System.Drawing.Size(91, 23)
        Me.LayoutControlItem15.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem15.TextVisible = False
        '
        'LayoutControlItem16
        '
        Me.LayoutControlItem16.Control = Me.optMale
        Me.LayoutControlItem16.CustomizationFormText = "optMaleitem"
        Me.LayoutControlItem16.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem16.Name = "optMaleitem"
        Me.LayoutControlItem16.Size = New System.Drawing.Size(77, 23)
        Me.LayoutControlItem16.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem16.TextVisible = False
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.dtDOB
        Me.LayoutControlItem10.CustomizationFormText = "Date of Birth:"
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 101)
        Me.LayoutControlItem10.Name = "dtDOBitem"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(222, 26)
        Me.LayoutControlItem10.Text = "Date of Birth:"
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(89, 15)
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.txtTaxID
        Me.LayoutControlItem11.CustomizationFormText = "Tax ID #:"
        Me.LayoutControlItem11.Location = New System.Drawing.Point(222, 101)
        Me.LayoutControlItem11.Name = "txtTaxIDitem"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(198, 26)
        Me.LayoutControlItem11.Text = "Tax ID #:"
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(89, 15)
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.optDefendant
        Me.LayoutControlItem12.CustomizationFormText = "optDefendantitem"
        Me.LayoutControlItem12.Location = New System.Drawing.Point(168, 0)
        Me.LayoutControlItem12.Name = "optDefendantitem"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(252, 23)
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem12.TextVisible = False
        '
        'SplitterItem1
        '
        Me.SplitterItem1.AllowHotTrack = True
        Me.SplitterItem1.CustomizationFormText = "SplitterItem1"
        Me.SplitterItem1.Location = New System.Drawing.Point(420, 0)
        Me.SplitterItem1.Name = "SplitterItem1"
        Me.SplitterItem1.Size = New System.Drawing.Size(5, 408)
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.CustomizationFormText = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 174)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(420, 146)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.CustomizationFormText = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(247, 127)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(173, 47)
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'tipWizard
        '
        Me.tipWizard.IsBalloon = True
        '
        'frmMAGenLit
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(751, 576)
        Me.Controls.Add(Me.CaseWizard)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(767, 608)
        Me.Name = "frmMAGenLit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "New Case - MA/General Litigation"
        CType(Me.CaseWizard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CaseWizard.ResumeLayout(False)
        Me.WizardPageCase.ResumeLayout(False)
        Me.grpCaseOptional.ResumeLayout(False)
        Me.grpCaseOptional.PerformLayout()
        CType(Me.txtCaseDistrict.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optCaseDistrict.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optCaseSuperior.Properties, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.txtName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optPlaintiff.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSSN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAttorney.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optNone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optFemale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optMale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDOB.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDOB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaxID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optDefendant.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CaseWizard As DevExpress.XtraWizard.WizardControl
    Friend WithEvents WizardPageCase As DevExpress.XtraWizard.WelcomeWizardPage
    Friend WithEvents WizardPageParties As DevExpress.XtraWizard.CompletionWizardPage
    Friend WithEvents grpCaseInfo As System.Windows.Forms.GroupBox
    Friend WithEvents grpCaseStatus As System.Windows.Forms.GroupBox
    Friend WithEvents optCaseInactive As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optCaseActive As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbCaseAttorney As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCaseName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents grpCaseFolder As System.Windows.Forms.GroupBox
    Friend WithEvents txtCustomCaseFolder As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents lblCustomCaseFolder As DevExpress.XtraEditors.LabelControl
    Friend WithEvents optDefaultCaseFolder As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optCustomCaseFolder As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents grpCaseOptional As System.Windows.Forms.GroupBox
    Friend WithEvents txtCaseDistrict As DevExpress.XtraEditors.TextEdit
    Friend WithEvents optCaseDistrict As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optCaseSuperior As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtCaseDocket As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAttorney As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents lstParties As System.Windows.Forms.ListView
    Friend WithEvents colName As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnDeleteParty As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents optNone As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optFemale As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optMale As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents dtDOB As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtTaxID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtSSN As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPhone As DevExpress.XtraEditors.TextEdit
    Friend WithEvents optDefendant As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optPlaintiff As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtAddress As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtName As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents tipWizard As System.Windows.Forms.ToolTip
    Friend WithEvents btnSaveParty As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents colRole As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnClearFields As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelPartiesConvertedLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem13 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem14 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem15 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem16 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem11 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem12 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SplitterItem1 As DevExpress.XtraLayout.SplitterItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents cmbCaseCounty As DevExpress.XtraEditors.ComboBoxEdit
End Class
