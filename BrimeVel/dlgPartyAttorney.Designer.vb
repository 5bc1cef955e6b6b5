<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgPartyAttorney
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
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgPartyAttorney))
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.optNone = New DevExpress.XtraEditors.CheckEdit()
        Me.txtOtherEmail = New DevExpress.XtraEditors.TextEdit()
        Me.txtOtherPhone = New DevExpress.XtraEditors.TextEdit()
        Me.txtOtherAddress = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtOtherFirm = New DevExpress.XtraEditors.TextEdit()
        Me.txtOtherBBO = New DevExpress.XtraEditors.TextEdit()
        Me.txtOtherFax = New DevExpress.XtraEditors.TextEdit()
        Me.optOtherAttorney = New DevExpress.XtraEditors.CheckEdit()
        Me.optProSe = New DevExpress.XtraEditors.CheckEdit()
        Me.cmbMyAttorneys = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.optMyAttorney = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtOtherName = New DevExpress.XtraEditors.ButtonEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.BBOLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.FirmLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem13 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.optNone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOtherEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOtherPhone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOtherAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOtherFirm.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOtherBBO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOtherFax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optOtherAttorney.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optProSe.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbMyAttorneys.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optMyAttorney.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOtherName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BBOLayoutControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FirmLayoutControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.AllowCustomization = False
        Me.LayoutControl1.Controls.Add(Me.optNone)
        Me.LayoutControl1.Controls.Add(Me.txtOtherEmail)
        Me.LayoutControl1.Controls.Add(Me.txtOtherPhone)
        Me.LayoutControl1.Controls.Add(Me.txtOtherAddress)
        Me.LayoutControl1.Controls.Add(Me.txtOtherFirm)
        Me.LayoutControl1.Controls.Add(Me.txtOtherBBO)
        Me.LayoutControl1.Controls.Add(Me.txtOtherFax)
        Me.LayoutControl1.Controls.Add(Me.optOtherAttorney)
        Me.LayoutControl1.Controls.Add(Me.optProSe)
        Me.LayoutControl1.Controls.Add(Me.cmbMyAttorneys)
        Me.LayoutControl1.Controls.Add(Me.optMyAttorney)
        Me.LayoutControl1.Controls.Add(Me.LabelControl1)
        Me.LayoutControl1.Controls.Add(Me.txtOtherName)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(382, 301)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'optNone
        '
        Me.optNone.EditValue = True
        Me.optNone.Location = New System.Drawing.Point(7, 260)
        Me.optNone.Name = "optNone"
        Me.optNone.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optNone.Properties.Appearance.Options.UseFont = True
        Me.optNone.Properties.Caption = "None"
        Me.optNone.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optNone.Properties.RadioGroupIndex = 1
        Me.optNone.Size = New System.Drawing.Size(368, 19)
        Me.optNone.StyleController = Me.LayoutControl1
        ToolTipTitleItem1.Text = "None"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "Choose this option if the party has no legal representation, or if you don't know " &
    "it yet. (This is the same as leaving it blank.)"
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.optNone.SuperTip = SuperToolTip1
        Me.optNone.TabIndex = 12
        '
        'txtOtherEmail
        '
        Me.txtOtherEmail.Location = New System.Drawing.Point(80, 234)
        Me.txtOtherEmail.Name = "txtOtherEmail"
        Me.txtOtherEmail.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherEmail.Properties.Appearance.Options.UseFont = True
        Me.txtOtherEmail.Size = New System.Drawing.Size(295, 22)
        Me.txtOtherEmail.StyleController = Me.LayoutControl1
        Me.txtOtherEmail.TabIndex = 10
        '
        'txtOtherPhone
        '
        Me.txtOtherPhone.Location = New System.Drawing.Point(80, 208)
        Me.txtOtherPhone.Name = "txtOtherPhone"
        Me.txtOtherPhone.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherPhone.Properties.Appearance.Options.UseFont = True
        Me.txtOtherPhone.Size = New System.Drawing.Size(125, 22)
        Me.txtOtherPhone.StyleController = Me.LayoutControl1
        Me.txtOtherPhone.TabIndex = 8
        '
        'txtOtherAddress
        '
        Me.txtOtherAddress.Location = New System.Drawing.Point(80, 182)
        Me.txtOtherAddress.Name = "txtOtherAddress"
        Me.txtOtherAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherAddress.Properties.Appearance.Options.UseFont = True
        Me.txtOtherAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True)})
        Me.txtOtherAddress.Properties.ReadOnly = True
        Me.txtOtherAddress.Size = New System.Drawing.Size(295, 22)
        Me.txtOtherAddress.StyleController = Me.LayoutControl1
        Me.txtOtherAddress.TabIndex = 7
        '
        'txtOtherFirm
        '
        Me.txtOtherFirm.Location = New System.Drawing.Point(80, 156)
        Me.txtOtherFirm.Name = "txtOtherFirm"
        Me.txtOtherFirm.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherFirm.Properties.Appearance.Options.UseFont = True
        Me.txtOtherFirm.Size = New System.Drawing.Size(295, 22)
        Me.txtOtherFirm.StyleController = Me.LayoutControl1
        Me.txtOtherFirm.TabIndex = 6
        '
        'txtOtherBBO
        '
        Me.txtOtherBBO.Location = New System.Drawing.Point(80, 130)
        Me.txtOtherBBO.Name = "txtOtherBBO"
        Me.txtOtherBBO.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherBBO.Properties.Appearance.Options.UseFont = True
        Me.txtOtherBBO.Size = New System.Drawing.Size(295, 22)
        Me.txtOtherBBO.StyleController = Me.LayoutControl1
        Me.txtOtherBBO.TabIndex = 5
        '
        'txtOtherFax
        '
        Me.txtOtherFax.Location = New System.Drawing.Point(234, 208)
        Me.txtOtherFax.Name = "txtOtherFax"
        Me.txtOtherFax.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherFax.Properties.Appearance.Options.UseFont = True
        Me.txtOtherFax.Size = New System.Drawing.Size(141, 22)
        Me.txtOtherFax.StyleController = Me.LayoutControl1
        Me.txtOtherFax.TabIndex = 9
        '
        'optOtherAttorney
        '
        Me.optOtherAttorney.Location = New System.Drawing.Point(7, 81)
        Me.optOtherAttorney.Name = "optOtherAttorney"
        Me.optOtherAttorney.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOtherAttorney.Properties.Appearance.Options.UseFont = True
        Me.optOtherAttorney.Properties.Caption = "Other Attorney:"
        Me.optOtherAttorney.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optOtherAttorney.Properties.RadioGroupIndex = 1
        Me.optOtherAttorney.Size = New System.Drawing.Size(182, 19)
        Me.optOtherAttorney.StyleController = Me.LayoutControl1
        ToolTipTitleItem2.Text = "Other Attorney"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "Choose this option to enter the party's attorney information, if their attorney i" &
    "s not from your own firm."
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.optOtherAttorney.SuperTip = SuperToolTip2
        Me.optOtherAttorney.TabIndex = 3
        Me.optOtherAttorney.TabStop = False
        '
        'optProSe
        '
        Me.optProSe.Location = New System.Drawing.Point(193, 81)
        Me.optProSe.Name = "optProSe"
        Me.optProSe.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optProSe.Properties.Appearance.Options.UseFont = True
        Me.optProSe.Properties.Caption = "Pro Se:"
        Me.optProSe.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optProSe.Properties.RadioGroupIndex = 1
        Me.optProSe.Size = New System.Drawing.Size(182, 19)
        Me.optProSe.StyleController = Me.LayoutControl1
        ToolTipTitleItem3.Text = "Pro Se"
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "Choose this option if the party is acting as their own counsel. The party's infor" &
    "mation will be automatically entered into the fields below."
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.optProSe.SuperTip = SuperToolTip3
        Me.optProSe.TabIndex = 11
        Me.optProSe.TabStop = False
        '
        'cmbMyAttorneys
        '
        Me.cmbMyAttorneys.Location = New System.Drawing.Point(32, 55)
        Me.cmbMyAttorneys.Name = "cmbMyAttorneys"
        Me.cmbMyAttorneys.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMyAttorneys.Properties.Appearance.Options.UseFont = True
        Me.cmbMyAttorneys.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbMyAttorneys.Properties.Sorted = True
        Me.cmbMyAttorneys.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbMyAttorneys.Size = New System.Drawing.Size(343, 22)
        Me.cmbMyAttorneys.StyleController = Me.LayoutControl1
        Me.cmbMyAttorneys.TabIndex = 2
        '
        'optMyAttorney
        '
        Me.optMyAttorney.Location = New System.Drawing.Point(7, 32)
        Me.optMyAttorney.Name = "optMyAttorney"
        Me.optMyAttorney.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optMyAttorney.Properties.Appearance.Options.UseFont = True
        Me.optMyAttorney.Properties.Caption = "Attorney from my firm:"
        Me.optMyAttorney.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optMyAttorney.Properties.RadioGroupIndex = 1
        Me.optMyAttorney.Size = New System.Drawing.Size(368, 19)
        Me.optMyAttorney.StyleController = Me.LayoutControl1
        ToolTipTitleItem4.Text = "Attorney from my firm"
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = "Choose this option if the party is being represented by your firm."
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipItem4)
        Me.optMyAttorney.SuperTip = SuperToolTip4
        Me.optMyAttorney.TabIndex = 1
        Me.optMyAttorney.TabStop = False
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(33, Byte), Integer), CType(CType(99, Byte), Integer))
        Me.LabelControl1.Location = New System.Drawing.Point(7, 7)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(222, 21)
        Me.LabelControl1.StyleController = Me.LayoutControl1
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Select the attorney for this party"
        '
        'txtOtherName
        '
        Me.txtOtherName.Location = New System.Drawing.Point(80, 104)
        Me.txtOtherName.Name = "txtOtherName"
        Me.txtOtherName.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherName.Properties.Appearance.Options.UseFont = True
        ToolTipTitleItem5.Text = "Choose Existing Attorney"
        ToolTipItem5.Appearance.Image = My.Resources.Resources.group
        ToolTipItem5.Appearance.Options.UseImage = True
        ToolTipItem5.Image = My.Resources.Resources.group
        ToolTipItem5.LeftIndent = 6
        ToolTipItem5.Text = "Click to choose an attorney you've entered previously."
        SuperToolTip5.Items.Add(ToolTipTitleItem5)
        SuperToolTip5.Items.Add(ToolTipItem5)
        Me.txtOtherName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("txtOtherName.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, SuperToolTip5, True)})
        Me.txtOtherName.Size = New System.Drawing.Size(295, 22)
        Me.txtOtherName.StyleController = Me.LayoutControl1
        Me.txtOtherName.TabIndex = 4
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup1.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlGroup1.CustomizationFormText = "LayoutControlGroup1"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2, Me.LayoutControlItem3, Me.EmptySpaceItem1, Me.LayoutControlItem4, Me.LayoutControlItem5, Me.BBOLayoutControlItem, Me.FirmLayoutControlItem, Me.LayoutControlItem8, Me.LayoutControlItem9, Me.LayoutControlItem10, Me.LayoutControlItem11, Me.EmptySpaceItem2, Me.LayoutControlItem12, Me.LayoutControlItem13})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(382, 301)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.LabelControl1
        Me.LayoutControlItem1.CustomizationFormText = "LayoutControlItem1"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(372, 25)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.optMyAttorney
        Me.LayoutControlItem2.CustomizationFormText = "LayoutControlItem2"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 25)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(372, 23)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.cmbMyAttorneys
        Me.LayoutControlItem3.CustomizationFormText = "LayoutControlItem3"
        Me.LayoutControlItem3.Location = New System.Drawing.Point(25, 48)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(347, 26)
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.CustomizationFormText = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 48)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(25, 26)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.optOtherAttorney
        Me.LayoutControlItem4.CustomizationFormText = "LayoutControlItem4"
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 74)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(186, 23)
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.txtOtherName
        Me.LayoutControlItem5.CustomizationFormText = "Name:"
        Me.LayoutControlItem5.Location = New System.Drawing.Point(25, 97)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(347, 26)
        Me.LayoutControlItem5.Text = "Name:"
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(45, 15)
        '
        'BBOLayoutControlItem
        '
        Me.BBOLayoutControlItem.Control = Me.txtOtherBBO
        Me.BBOLayoutControlItem.CustomizationFormText = "BBO #:"
        Me.BBOLayoutControlItem.Location = New System.Drawing.Point(25, 123)
        Me.BBOLayoutControlItem.Name = "BBOLayoutControlItem"
        Me.BBOLayoutControlItem.Size = New System.Drawing.Size(347, 26)
        Me.BBOLayoutControlItem.Text = "BBO #:"
        Me.BBOLayoutControlItem.TextSize = New System.Drawing.Size(45, 15)
        '
        'FirmLayoutControlItem
        '
        Me.FirmLayoutControlItem.Control = Me.txtOtherFirm
        Me.FirmLayoutControlItem.CustomizationFormText = "Firm:"
        Me.FirmLayoutControlItem.Location = New System.Drawing.Point(25, 149)
        Me.FirmLayoutControlItem.Name = "FirmLayoutControlItem"
        Me.FirmLayoutControlItem.Size = New System.Drawing.Size(347, 26)
        Me.FirmLayoutControlItem.Text = "Firm:"
        Me.FirmLayoutControlItem.TextSize = New System.Drawing.Size(45, 15)
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.txtOtherAddress
        Me.LayoutControlItem8.CustomizationFormText = "Address:"
        Me.LayoutControlItem8.Location = New System.Drawing.Point(25, 175)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(347, 26)
        Me.LayoutControlItem8.Text = "Address:"
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(45, 15)
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.txtOtherPhone
        Me.LayoutControlItem9.CustomizationFormText = "Phone:"
        Me.LayoutControlItem9.Location = New System.Drawing.Point(25, 201)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(177, 26)
        Me.LayoutControlItem9.Text = "Phone:"
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(45, 15)
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.txtOtherFax
        Me.LayoutControlItem10.CustomizationFormText = "Fax:"
        Me.LayoutControlItem10.Location = New System.Drawing.Point(202, 201)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(170, 26)
        Me.LayoutControlItem10.Text = "Fax:"
        Me.LayoutControlItem10.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(20, 15)
        Me.LayoutControlItem10.TextToControlDistance = 5
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.txtOtherEmail
        Me.LayoutControlItem11.CustomizationFormText = "Email:"
        Me.LayoutControlItem11.Location = New System.Drawing.Point(25, 227)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(347, 26)
        Me.LayoutControlItem11.Text = "Email:"
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(45, 15)
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.CustomizationFormText = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(0, 97)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(25, 156)
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.optProSe
        Me.LayoutControlItem12.CustomizationFormText = "LayoutControlItem12"
        Me.LayoutControlItem12.Location = New System.Drawing.Point(186, 74)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(186, 23)
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem12.TextVisible = False
        '
        'LayoutControlItem13
        '
        Me.LayoutControlItem13.Control = Me.optNone
        Me.LayoutControlItem13.CustomizationFormText = "LayoutControlItem13"
        Me.LayoutControlItem13.Location = New System.Drawing.Point(0, 253)
        Me.LayoutControlItem13.Name = "LayoutControlItem13"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(372, 38)
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem13.TextVisible = False
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Appearance.Options.UseFont = True
        Me.btnCancel.Location = New System.Drawing.Point(270, 307)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(100, 34)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Appearance.Options.UseFont = True
        Me.btnSave.Location = New System.Drawing.Point(164, 307)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(100, 34)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "Save"
        '
        'dlgPartyAttorney
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(382, 353)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.LayoutControl1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "dlgPartyAttorney"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Attorney for this Party"
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.optNone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOtherEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOtherPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOtherAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOtherFirm.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOtherBBO.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOtherFax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optOtherAttorney.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optProSe.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbMyAttorneys.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optMyAttorney.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOtherName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BBOLayoutControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FirmLayoutControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtOtherAddress As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtOtherFirm As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtOtherBBO As DevExpress.XtraEditors.TextEdit
    Friend WithEvents optOtherAttorney As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmbMyAttorneys As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents optMyAttorney As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents BBOLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents FirmLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents optNone As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtOtherEmail As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtOtherFax As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtOtherPhone As DevExpress.XtraEditors.TextEdit
    Friend WithEvents optProSe As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem11 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlItem12 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem13 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtOtherName As DevExpress.XtraEditors.ButtonEdit
End Class
