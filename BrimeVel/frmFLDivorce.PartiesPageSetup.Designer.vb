Partial Class frmFLDivorce
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFLDivorce))
        Dim EditorButtonImageOptions11 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject13 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject14 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject15 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject16 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip13 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem13 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem13 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions12 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject17 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject18 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject19 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject20 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions13 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject21 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject22 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject23 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject24 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip14 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem14 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem14 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip15 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem15 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem15 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions14 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject25 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject26 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject27 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject28 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip16 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem16 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem16 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip17 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem17 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem17 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip18 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem18 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem18 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions15 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject29 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject30 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject31 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject32 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip19 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem19 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem19 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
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
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.optPetitioner)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.txtSSN)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.txtPhone)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.btnDeleteParty)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.btnSaveParty)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.txtAttorney)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.optFemale)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.optMale)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.dtDOB)
        Me.PanelPartiesConvertedLayout.Controls.Add(Me.optRespondent)
        Me.PanelPartiesConvertedLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelPartiesConvertedLayout.Location = New System.Drawing.Point(0, 0)
        Me.PanelPartiesConvertedLayout.Name = "PanelPartiesConvertedLayout"
        Me.PanelPartiesConvertedLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Nullable(Of System.Drawing.Rectangle)(New System.Drawing.Rectangle(1092, 335, 447, 580))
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
        Me.cmbSameAddressPartyList.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete, "", -1, True, True, True, EditorButtonImageOptions11, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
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
        Me.lstParties.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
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
        ToolTipTitleItem13.Appearance.Image = My.Resources.Resources.agt_action_fail_16
        ToolTipTitleItem13.Appearance.Options.UseImage = True
        ToolTipTitleItem13.ImageOptions.Image = My.Resources.Resources.agt_action_fail_16
        ToolTipTitleItem13.Text = "Clear Fields"
        ToolTipItem13.LeftIndent = 6
        ToolTipItem13.Text = "Clears the fields and canceles any changes you have made to the currently display" &
    "ed party (if any)."
        SuperToolTip13.Items.Add(ToolTipTitleItem13)
        SuperToolTip13.Items.Add(ToolTipItem13)
        Me.btnClearFields.SuperTip = SuperToolTip13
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
        EditorButtonImageOptions13.Image = CType(resources.GetObject("EditorButtonImageOptions11.Image"), System.Drawing.Image)
        ToolTipTitleItem14.Text = "Choose Existing Party"
        ToolTipItem14.Appearance.Image = My.Resources.Resources.group
        ToolTipItem14.Appearance.Options.UseImage = True
        ToolTipItem14.ImageOptions.Image = My.Resources.Resources.group
        ToolTipItem14.LeftIndent = 6
        ToolTipItem14.Text = "Click to choose a party you've entered previously."
        SuperToolTip14.Items.Add(ToolTipTitleItem14)
        SuperToolTip14.Items.Add(ToolTipItem14)
        Me.txtName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions12, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject17, SerializableAppearanceObject18, SerializableAppearanceObject19, SerializableAppearanceObject20, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions13, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject21, SerializableAppearanceObject22, SerializableAppearanceObject23, SerializableAppearanceObject24, "", Nothing, SuperToolTip14, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtName.Properties.ReadOnly = True
        Me.txtName.Size = New System.Drawing.Size(324, 22)
        Me.txtName.StyleController = Me.PanelPartiesConvertedLayout
        ToolTipTitleItem15.Text = "Party Name"
        ToolTipItem15.LeftIndent = 6
        ToolTipItem15.Text = "Click to enter or edit the name of the party."
        SuperToolTip15.Items.Add(ToolTipTitleItem15)
        SuperToolTip15.Items.Add(ToolTipItem15)
        Me.txtName.SuperTip = SuperToolTip15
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
        Me.txtAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions14, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject25, SerializableAppearanceObject26, SerializableAppearanceObject27, SerializableAppearanceObject28, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtAddress.Properties.ReadOnly = True
        Me.txtAddress.Size = New System.Drawing.Size(324, 22)
        Me.txtAddress.StyleController = Me.PanelPartiesConvertedLayout
        ToolTipTitleItem16.Text = "Party Address"
        ToolTipItem16.LeftIndent = 6
        ToolTipItem16.Text = "Click to enter or edit the address of the party."
        SuperToolTip16.Items.Add(ToolTipTitleItem16)
        SuperToolTip16.Items.Add(ToolTipItem16)
        Me.txtAddress.SuperTip = SuperToolTip16
        Me.txtAddress.TabIndex = 3
        '
        'optPetitioner
        '
        Me.optPetitioner.Location = New System.Drawing.Point(94, 2)
        Me.optPetitioner.Name = "optPetitioner"
        Me.optPetitioner.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPetitioner.Properties.Appearance.Options.UseFont = True
        Me.optPetitioner.Properties.Caption = "Petitioner"
        Me.optPetitioner.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optPetitioner.Properties.RadioGroupIndex = 1
        Me.optPetitioner.Size = New System.Drawing.Size(75, 19)
        Me.optPetitioner.StyleController = Me.PanelPartiesConvertedLayout
        Me.optPetitioner.TabIndex = 0
        Me.optPetitioner.TabStop = False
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
        ToolTipTitleItem17.Appearance.Image = My.Resources.Resources.cross
        ToolTipTitleItem17.Appearance.Options.UseImage = True
        ToolTipTitleItem17.ImageOptions.Image = My.Resources.Resources.cross
        ToolTipTitleItem17.Text = "Delete Party"
        ToolTipItem17.LeftIndent = 6
        ToolTipItem17.Text = "Deletes the selected party (or parties) permanently from this case."
        SuperToolTip17.Items.Add(ToolTipTitleItem17)
        SuperToolTip17.Items.Add(ToolTipItem17)
        Me.btnDeleteParty.SuperTip = SuperToolTip17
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
        ToolTipTitleItem18.Appearance.Image = My.Resources.Resources.disk
        ToolTipTitleItem18.Appearance.Options.UseImage = True
        ToolTipTitleItem18.ImageOptions.Image = My.Resources.Resources.disk
        ToolTipTitleItem18.Text = "Save Party"
        ToolTipItem18.LeftIndent = 6
        ToolTipItem18.Text = "Saves the currently displayed party."
        SuperToolTip18.Items.Add(ToolTipTitleItem18)
        SuperToolTip18.Items.Add(ToolTipItem18)
        Me.btnSaveParty.SuperTip = SuperToolTip18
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
        Me.txtAttorney.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Choose...", -1, True, True, False, EditorButtonImageOptions15, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject29, SerializableAppearanceObject30, SerializableAppearanceObject31, SerializableAppearanceObject32, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtAttorney.Properties.ReadOnly = True
        Me.txtAttorney.Size = New System.Drawing.Size(410, 22)
        Me.txtAttorney.StyleController = Me.PanelPartiesConvertedLayout
        ToolTipTitleItem19.Text = "Attorney Representing this Party"
        ToolTipItem19.LeftIndent = 6
        ToolTipItem19.Text = "Click the ""Choose"" button to select the attorney (if any) that is representing thi" &
    "s party in this case."
        SuperToolTip19.Items.Add(ToolTipTitleItem19)
        SuperToolTip19.Items.Add(ToolTipItem19)
        Me.txtAttorney.SuperTip = SuperToolTip19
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
        'optRespondent
        '
        Me.optRespondent.Location = New System.Drawing.Point(173, 2)
        Me.optRespondent.Name = "optRespondent"
        Me.optRespondent.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRespondent.Properties.Appearance.Options.UseFont = True
        Me.optRespondent.Properties.Caption = "Respondent"
        Me.optRespondent.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optRespondent.Properties.RadioGroupIndex = 1
        Me.optRespondent.Size = New System.Drawing.Size(245, 19)
        Me.optRespondent.StyleController = Me.PanelPartiesConvertedLayout
        Me.optRespondent.TabIndex = 1
        Me.optRespondent.TabStop = False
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
        Me.LayoutControlItem19.TextLocation = DevExpress.Utils.Locations.Right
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
        Me.LayoutControlItem22.Control = Me.optPetitioner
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
        Me.LayoutControlItem33.Control = Me.optRespondent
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
        Me.PanelControl1ConvertedLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Nullable(Of System.Drawing.Rectangle)(New System.Drawing.Rectangle(1200, 197, 505, 705))
        Me.PanelControl1ConvertedLayout.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignMode.AlignInGroups
        Me.PanelControl1ConvertedLayout.Root = Me.LayoutControlGroup8
        Me.PanelControl1ConvertedLayout.Size = New System.Drawing.Size(691, 428)
        Me.PanelControl1ConvertedLayout.TabIndex = 0
        '
        'cmbSameAddressMarriedList
        '
        Me.cmbSameAddressMarriedList.Location = New System.Drawing.Point(351, 75)
        Me.cmbSameAddressMarriedList.Name = "cmbSameAddressMarriedList"
    End Sub

End Class
