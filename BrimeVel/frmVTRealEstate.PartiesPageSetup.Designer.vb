Partial Class frmVTRealEstate
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim EditorButtonImageOptions7 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject13 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject14 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject15 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject16 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip13 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem13 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem13 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip14 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem14 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem14 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip15 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem15 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem15 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions8 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject17 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject18 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject19 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject20 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions9 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject21 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject22 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject23 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject24 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions10 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVTRealEstate))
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
        Dim EditorButtonImageOptions11 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject29 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject30 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject31 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject32 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip19 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem19 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem19 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.txtAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions7, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtAddress.Properties.ReadOnly = True
        Me.txtAddress.Size = New System.Drawing.Size(326, 22)
        Me.txtAddress.StyleController = Me.PanelPartiesConvertedLayout
        ToolTipTitleItem13.Text = "Party Address"
        ToolTipItem13.LeftIndent = 6
        ToolTipItem13.Text = "Click to enter or edit the address of the party."
        SuperToolTip13.Items.Add(ToolTipTitleItem13)
        SuperToolTip13.Items.Add(ToolTipItem13)
        Me.txtAddress.SuperTip = SuperToolTip13
        Me.txtAddress.TabIndex = 2
        '
        'txtPhone
        '
        Me.txtPhone.Location = New System.Drawing.Point(94, 80)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhone.Properties.Appearance.Options.UseFont = True
        Me.txtPhone.Size = New System.Drawing.Size(116, 22)
        Me.txtPhone.StyleController = Me.PanelPartiesConvertedLayout
        Me.txtPhone.TabIndex = 3
        '
        'btnClearFields
        '
        Me.btnClearFields.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClearFields.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearFields.Appearance.Options.UseFont = True
        Me.btnClearFields.ImageOptions.Image = My.Resources.Resources.agt_action_fail_16
        Me.btnClearFields.Location = New System.Drawing.Point(2, 372)
        Me.btnClearFields.Name = "btnClearFields"
        Me.btnClearFields.Size = New System.Drawing.Size(92, 34)
        Me.btnClearFields.StyleController = Me.PanelPartiesConvertedLayout
        ToolTipTitleItem14.Appearance.Image = My.Resources.Resources.agt_action_fail_16
        ToolTipTitleItem14.Appearance.Options.UseImage = True
        ToolTipTitleItem14.ImageOptions.Image = My.Resources.Resources.agt_action_fail_16
        ToolTipTitleItem14.Text = "Clear Fields"
        ToolTipItem14.LeftIndent = 6
        ToolTipItem14.Text = "Clears the fields and canceles any changes you have made to the currently display" &
    "ed party (if any)."
        SuperToolTip14.Items.Add(ToolTipTitleItem14)
        SuperToolTip14.Items.Add(ToolTipItem14)
        Me.btnClearFields.SuperTip = SuperToolTip14
        Me.btnClearFields.TabIndex = 11
        Me.btnClearFields.Text = "Clear Fields"
        '
        'btnDeleteParty
        '
        Me.btnDeleteParty.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteParty.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteParty.Appearance.Options.UseFont = True
        Me.btnDeleteParty.ImageOptions.Image = My.Resources.Resources.cross
        Me.btnDeleteParty.Location = New System.Drawing.Point(429, 372)
        Me.btnDeleteParty.Name = "btnDeleteParty"
        Me.btnDeleteParty.Size = New System.Drawing.Size(260, 34)
        Me.btnDeleteParty.StyleController = Me.PanelPartiesConvertedLayout
        ToolTipTitleItem15.Appearance.Image = My.Resources.Resources.cross
        ToolTipTitleItem15.Appearance.Options.UseImage = True
        ToolTipTitleItem15.ImageOptions.Image = My.Resources.Resources.cross
        ToolTipTitleItem15.Text = "Delete Party"
        ToolTipItem15.LeftIndent = 6
        ToolTipItem15.Text = "Deletes the selected party (or parties) permanently from this case."
        SuperToolTip15.Items.Add(ToolTipTitleItem15)
        SuperToolTip15.Items.Add(ToolTipItem15)
        Me.btnDeleteParty.SuperTip = SuperToolTip15
        Me.btnDeleteParty.TabIndex = 14
        Me.btnDeleteParty.Text = "Delete Party"
        '
        'cmbName
        '
        Me.cmbName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbName.Location = New System.Drawing.Point(94, 28)
        Me.cmbName.Name = "cmbName"
        Me.cmbName.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbName.Properties.Appearance.Options.UseFont = True
        EditorButtonImageOptions10.Image = CType(resources.GetObject("EditorButtonImageOptions5.Image"), System.Drawing.Image)
        ToolTipTitleItem16.Text = "Choose Existing Party"
        ToolTipItem16.Appearance.Image = My.Resources.Resources.group
        ToolTipItem16.Appearance.Options.UseImage = True
        ToolTipItem16.ImageOptions.Image = My.Resources.Resources.group
        ToolTipItem16.LeftIndent = 6
        ToolTipItem16.Text = "Click to choose a party you've entered previously."
        SuperToolTip16.Items.Add(ToolTipTitleItem16)
        SuperToolTip16.Items.Add(ToolTipItem16)
        Me.cmbName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, False, False, EditorButtonImageOptions8, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject17, SerializableAppearanceObject18, SerializableAppearanceObject19, SerializableAppearanceObject20, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions9, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject21, SerializableAppearanceObject22, SerializableAppearanceObject23, SerializableAppearanceObject24, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions10, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject25, SerializableAppearanceObject26, SerializableAppearanceObject27, SerializableAppearanceObject28, "", Nothing, SuperToolTip16, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.cmbName.Properties.ReadOnly = True
        Me.cmbName.Size = New System.Drawing.Size(326, 22)
        Me.cmbName.StyleController = Me.PanelPartiesConvertedLayout
        ToolTipTitleItem17.Text = "Party Name"
        ToolTipItem17.LeftIndent = 6
        ToolTipItem17.Text = "Click to enter or edit the name of the party."
        SuperToolTip17.Items.Add(ToolTipTitleItem17)
        SuperToolTip17.Items.Add(ToolTipItem17)
        Me.cmbName.SuperTip = SuperToolTip17
        Me.cmbName.TabIndex = 1
        '
        'btnSaveParty
        '
        Me.btnSaveParty.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveParty.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveParty.Appearance.Options.UseFont = True
        Me.btnSaveParty.ImageOptions.Image = My.Resources.Resources.disk
        Me.btnSaveParty.Location = New System.Drawing.Point(98, 372)
        Me.btnSaveParty.Name = "btnSaveParty"
        Me.btnSaveParty.Size = New System.Drawing.Size(322, 34)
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
        Me.btnSaveParty.TabIndex = 12
        Me.btnSaveParty.Text = "Save Party"
        '
        'txtSSN
        '
        Me.txtSSN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSSN.Location = New System.Drawing.Point(94, 106)
        Me.txtSSN.Name = "txtSSN"
        Me.txtSSN.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSSN.Properties.Appearance.Options.UseFont = True
        Me.txtSSN.Properties.Mask.EditMask = "000-00-0000"
        Me.txtSSN.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Simple
        Me.txtSSN.Size = New System.Drawing.Size(116, 22)
        Me.txtSSN.StyleController = Me.PanelPartiesConvertedLayout
        Me.txtSSN.TabIndex = 4
        '
        'txtAttorney
        '
        Me.txtAttorney.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAttorney.Location = New System.Drawing.Point(5, 343)
        Me.txtAttorney.Name = "txtAttorney"
        Me.txtAttorney.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAttorney.Properties.Appearance.Options.UseFont = True
        Me.txtAttorney.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Choose...", -1, True, True, False, EditorButtonImageOptions11, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject29, SerializableAppearanceObject30, SerializableAppearanceObject31, SerializableAppearanceObject32, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtAttorney.Properties.ReadOnly = True
        Me.txtAttorney.Size = New System.Drawing.Size(412, 22)
        Me.txtAttorney.StyleController = Me.PanelPartiesConvertedLayout
        ToolTipTitleItem19.Text = "Attorney Representing this Party"
        ToolTipItem19.LeftIndent = 6
        ToolTipItem19.Text = "Click the ""Choose"" button to select the attorney (if any) that is representing th" &
    "is party in this case."
        SuperToolTip19.Items.Add(ToolTipTitleItem19)
        SuperToolTip19.Items.Add(ToolTipItem19)
        Me.txtAttorney.SuperTip = SuperToolTip19
        Me.txtAttorney.TabIndex = 10
        '
        'optNone
        '
        Me.optNone.EditValue = True
        Me.optNone.Location = New System.Drawing.Point(156, 153)
        Me.optNone.Name = "optNone"
        Me.optNone.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optNone.Properties.Appearance.Options.UseFont = True
        Me.optNone.Properties.Caption = "N/A"
        Me.optNone.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optNone.Properties.RadioGroupIndex = 1
        Me.optNone.Size = New System.Drawing.Size(66, 19)
        Me.optNone.StyleController = Me.PanelPartiesConvertedLayout
        Me.optNone.TabIndex = 9
        '
        'optFemale
        '
        Me.optFemale.Location = New System.Drawing.Point(78, 153)
        Me.optFemale.Name = "optFemale"
        Me.optFemale.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFemale.Properties.Appearance.Options.UseFont = True
        Me.optFemale.Properties.Caption = "Female"
        Me.optFemale.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFemale.Properties.RadioGroupIndex = 1
        Me.optFemale.Size = New System.Drawing.Size(74, 19)
        Me.optFemale.StyleController = Me.PanelPartiesConvertedLayout
        Me.optFemale.TabIndex = 8
        Me.optFemale.TabStop = False
        '
        'optMale
        '
        Me.optMale.Location = New System.Drawing.Point(5, 153)
        Me.optMale.Name = "optMale"
        Me.optMale.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optMale.Properties.Appearance.Options.UseFont = True
        Me.optMale.Properties.Caption = "Male"
        Me.optMale.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optMale.Properties.RadioGroupIndex = 1
        Me.optMale.Size = New System.Drawing.Size(69, 19)
        Me.optMale.StyleController = Me.PanelPartiesConvertedLayout
        Me.optMale.TabIndex = 7
        Me.optMale.TabStop = False
        '
        'dtDOB
        '
        Me.dtDOB.EditValue = Nothing
        Me.dtDOB.Location = New System.Drawing.Point(306, 80)
        Me.dtDOB.Name = "dtDOB"
        Me.dtDOB.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDOB.Properties.Appearance.Options.UseFont = True
        Me.dtDOB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtDOB.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtDOB.Size = New System.Drawing.Size(114, 22)
        Me.dtDOB.StyleController = Me.PanelPartiesConvertedLayout
        Me.dtDOB.TabIndex = 5
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup1.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlGroup1.CustomizationFormText = "Root"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem4, Me.LayoutControlItem5, Me.LayoutControlItem6, Me.LayoutControlItem7, Me.LayoutControlItem8, Me.LayoutControlItem9, Me.LayoutControlItem17, Me.LayoutControlItem18, Me.LayoutControlGroup2, Me.grpPartyGender, Me.LayoutControlItem19, Me.SplitterItem1, Me.EmptySpaceItem1, Me.EmptySpaceItem2, Me.LayoutControlItem48})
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
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.txtTaxID
        Me.LayoutControlItem4.CustomizationFormText = "Tax ID:"
        Me.LayoutControlItem4.Location = New System.Drawing.Point(212, 104)
        Me.LayoutControlItem4.Name = "txtTaxIDitem"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(210, 26)
        Me.LayoutControlItem4.Text = "Tax ID:"
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(89, 15)
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.txtAddress
        Me.LayoutControlItem5.CustomizationFormText = "Address:"
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 52)
        Me.LayoutControlItem5.Name = "txtAddressitem"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(422, 26)
        Me.LayoutControlItem5.Text = "Address:"
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(89, 15)
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.txtPhone
        Me.LayoutControlItem6.CustomizationFormText = "Phone:"
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 78)
        Me.LayoutControlItem6.Name = "txtPhoneitem"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(212, 26)
        Me.LayoutControlItem6.Text = "Phone:"
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(89, 15)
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
        Me.LayoutControlItem9.Control = Me.cmbName
        Me.LayoutControlItem9.CustomizationFormText = "Name:"
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem9.Name = "cmbNameitem"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(422, 26)
        Me.LayoutControlItem9.Text = "Name:"
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(89, 15)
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
        'LayoutControlItem18
        '
        Me.LayoutControlItem18.Control = Me.txtSSN
        Me.LayoutControlItem18.CustomizationFormText = "Social Security #:"
        Me.LayoutControlItem18.Location = New System.Drawing.Point(0, 104)
        Me.LayoutControlItem18.Name = "txtSSNitem"
        Me.LayoutControlItem18.Size = New System.Drawing.Size(212, 26)
        Me.LayoutControlItem18.Text = "Social Security #:"
        Me.LayoutControlItem18.TextSize = New System.Drawing.Size(89, 15)
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.CustomizationFormText = "Attorney representing this party"
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem20})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 320)
        Me.LayoutControlGroup2.Name = "grpPartyAttorneyitem"
        Me.LayoutControlGroup2.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(422, 50)
        Me.LayoutControlGroup2.Text = "Attorney representing this party"
        '
        'LayoutControlItem20
        '
        Me.LayoutControlItem20.Control = Me.txtAttorney
        Me.LayoutControlItem20.CustomizationFormText = "txtAttorneyitem"
        Me.LayoutControlItem20.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem20.Name = "txtAttorneyitem"
        Me.LayoutControlItem20.Size = New System.Drawing.Size(416, 26)
        Me.LayoutControlItem20.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem20.TextVisible = False
        '
        'grpPartyGender
        '
        Me.grpPartyGender.CustomizationFormText = "Gender"
        Me.grpPartyGender.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem21, Me.LayoutControlItem22, Me.LayoutControlItem23})
        Me.grpPartyGender.Location = New System.Drawing.Point(0, 130)
        Me.grpPartyGender.Name = "grpPartyGender"
        Me.grpPartyGender.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.grpPartyGender.Size = New System.Drawing.Size(227, 47)
        Me.grpPartyGender.Text = "Gender"
        '
        'LayoutControlItem21
        '
        Me.LayoutControlItem21.Control = Me.optNone
        Me.LayoutControlItem21.CustomizationFormText = "optNoneitem"
        Me.LayoutControlItem21.Location = New System.Drawing.Point(151, 0)
        Me.LayoutControlItem21.Name = "optNoneitem"
        Me.LayoutControlItem21.Size = New System.Drawing.Size(70, 23)
        Me.LayoutControlItem21.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem21.TextVisible = False
        '
        'LayoutControlItem22
        '
        Me.LayoutControlItem22.Control = Me.optFemale
        Me.LayoutControlItem22.CustomizationFormText = "optFemaleitem"
        Me.LayoutControlItem22.Location = New System.Drawing.Point(73, 0)
        Me.LayoutControlItem22.Name = "optFemaleitem"
        Me.LayoutControlItem22.Size = New System.Drawing.Size(78, 23)
        Me.LayoutControlItem22.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem22.TextVisible = False
        '
        'LayoutControlItem23
        '
        Me.LayoutControlItem23.Control = Me.optMale
        Me.LayoutControlItem23.CustomizationFormText = "optMaleitem"
        Me.LayoutControlItem23.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem23.Name = "optMaleitem"
        Me.LayoutControlItem23.Size = New System.Drawing.Size(73, 23)
        Me.LayoutControlItem23.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem23.TextVisible = False
        '
        'LayoutControlItem19
        '
        Me.LayoutControlItem19.Control = Me.dtDOB
        Me.LayoutControlItem19.CustomizationFormText = "Date of Birth:"
        Me.LayoutControlItem19.Location = New System.Drawing.Point(212, 78)
        Me.LayoutControlItem19.Name = "dtDOBitem"
        Me.LayoutControlItem19.Size = New System.Drawing.Size(210, 26)
        Me.LayoutControlItem19.Text = "Date of Birth:"
        Me.LayoutControlItem19.TextSize = New System.Drawing.Size(89, 15)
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
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 177)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(422, 143)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.CustomizationFormText = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(227, 130)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(195, 47)
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem48
        '
        Me.LayoutControlItem48.Control = Me.cmbPartyTypes
        Me.LayoutControlItem48.CustomizationFormText = "This party is the:"
        Me.LayoutControlItem48.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem48.Name = "LayoutControlItem48"
        Me.LayoutControlItem48.Size = New System.Drawing.Size(427, 26)
        Me.LayoutControlItem48.Text = "This party is the:"
        Me.LayoutControlItem48.TextSize = New System.Drawing.Size(89, 15)
        '
        'WizardPageProperty
        '
        Me.WizardPageProperty.Controls.Add(Me.TabProperty)
        Me.WizardPageProperty.Name = "WizardPageProperty"
        Me.WizardPageProperty.Size = New System.Drawing.Size(691, 408)
        Me.WizardPageProperty.Text = "Information about the Property"
        '
        'TabProperty
        '
        Me.TabProperty.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabProperty.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabProperty.Appearance.Options.UseFont = True
        Me.TabProperty.AppearancePage.Header.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabProperty.AppearancePage.Header.Options.UseFont = True
        Me.TabProperty.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabProperty.AppearancePage.HeaderActive.Options.UseFont = True
        Me.TabProperty.Location = New System.Drawing.Point(0, 0)
        Me.TabProperty.LookAndFeel.SkinName = "Seven Classic"
        Me.TabProperty.Name = "TabProperty"
        Me.TabProperty.SelectedTabPage = Me.PageMortgage
        Me.TabProperty.Size = New System.Drawing.Size(685, 405)
        Me.TabProperty.TabIndex = 0
        Me.TabProperty.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.PageMortgage, Me.PageDeed, Me.PageTitle})
        '
        'PageMortgage
        '
        Me.PageMortgage.Appearance.PageClient.BackColor = System.Drawing.Color.Transparent
        Me.PageMortgage.Appearance.PageClient.Options.UseBackColor = True
        Me.PageMortgage.Controls.Add(Me.PanelMortgageConvertedLayout)
        Me.PageMortgage.Name = "PageMortgage"
        Me.PageMortgage.Size = New System.Drawing.Size(679, 375)
        Me.PageMortgage.Text = "Mortgage"
        '
        'PanelMortgageConvertedLayout
        '
        Me.PanelMortgageConvertedLayout.AllowCustomization = False
        Me.PanelMortgageConvertedLayout.Controls.Add(Me.txtDeedAdditionalDeposit)
        Me.PanelMortgageConvertedLayout.Controls.Add(Me.txtDeedDeposit)
        Me.PanelMortgageConvertedLayout.Controls.Add(Me.txtDeedCashEquity)
        Me.PanelMortgageConvertedLayout.Controls.Add(Me.dtDeedSecurityInstrument)
        Me.PanelMortgageConvertedLayout.Controls.Add(Me.txtDeedPurchasePrice)
        Me.PanelMortgageConvertedLayout.Controls.Add(Me.txtMortgageMonthlyPayment)
        Me.PanelMortgageConvertedLayout.Controls.Add(Me.txtMortgageTerm)
        Me.PanelMortgageConvertedLayout.Controls.Add(Me.txtMortgageInterestRate)
        Me.PanelMortgageConvertedLayout.Controls.Add(Me.dtMortgageLoanDate)
        Me.PanelMortgageConvertedLayout.Controls.Add(Me.txtMortgageLoanAmount)
        Me.PanelMortgageConvertedLayout.Controls.Add(Me.txtSubordinateHolderAddress)
        Me.PanelMortgageConvertedLayout.Controls.Add(Me.txtSubordinateMonthlyPayment)
        Me.PanelMortgageConvertedLayout.Controls.Add(Me.txtSubordinateTerm)
        Me.PanelMortgageConvertedLayout.Controls.Add(Me.txtSubordinateInterestRate)
        Me.PanelMortgageConvertedLayout.Controls.Add(Me.dtSubordinateDate)
        Me.PanelMortgageConvertedLayout.Controls.Add(Me.txtSubordinateAmount)
        Me.PanelMortgageConvertedLayout.Controls.Add(Me.txtSubordinateHolderName)
        Me.PanelMortgageConvertedLayout.Controls.Add(Me.txtFEMortgageMonthlyPayment)
        Me.PanelMortgageConvertedLayout.Controls.Add(Me.txtFEMortgageInterestRate)
        Me.PanelMortgageConvertedLayout.Controls.Add(Me.dtFEMortgageLoanDate)
        Me.PanelMortgageConvertedLayout.Controls.Add(Me.txtFEMortgageLoanAmount)
        Me.PanelMortgageConvertedLayout.Controls.Add(Me.txtFEMortgageTerm)
        Me.PanelMortgageConvertedLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelMortgageConvertedLayout.Location = New System.Drawing.Point(0, 0)
        Me.PanelMortgageConvertedLayout.Name = "PanelMortgageConvertedLayout"
        Me.PanelMortgageConvertedLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Nullable(Of System.Drawing.Rectangle)(New System.Drawing.Rectangle(554, 400, 250, 350))
        Me.PanelMortgageConvertedLayout.OptionsFocus.EnableAutoTabOrder = False
        Me.PanelMortgageConvertedLayout.Root = Me.LayoutControlGroup3
        Me.PanelMortgageConvertedLayout.Size = New System.Drawing.Size(679, 375)
        Me.PanelMortgageConvertedLayout.TabIndex = 0
        '
        'txtDeedAdditionalDeposit
        '
        Me.txtDeedAdditionalDeposit.Location = New System.Drawing.Point(298, 51)
        Me.txtDeedAdditionalDeposit.Name = "txtDeedAdditionalDeposit"
        Me.txtDeedAdditionalDeposit.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeedAdditionalDeposit.Properties.Appearance.Options.UseFont = True
        Me.txtDeedAdditionalDeposit.Size = New System.Drawing.Size(175, 22)
        Me.txtDeedAdditionalDeposit.StyleController = Me.PanelMortgageConvertedLayout
        Me.txtDeedAdditionalDeposit.TabIndex = 4
        '
        'txtDeedDeposit
        '
        Me.txtDeedDeposit.Location = New System.Drawing.Point(51, 51)
        Me.txtDeedDeposit.Name = "txtDeedDeposit"
        Me.txtDeedDeposit.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeedDeposit.Properties.Appearance.Options.UseFont = True
        Me.txtDeedDeposit.Size = New System.Drawing.Size(140, 22)
        Me.txtDeedDeposit.StyleController = Me.PanelMortgageConvertedLayout
        Me.txtDeedDeposit.TabIndex = 3
        '
        'txtDeedCashEquity
        '
        Me.txtDeedCashEquity.Location = New System.Drawing.Point(545, 25)
        Me.txtDeedCashEquity.Name = "txtDeedCashEquity"
        Me.txtDeedCashEquity.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeedCashEquity.Properties.Appearance.Options.UseFont = True
        Me.txtDeedCashEquity.Size = New System.Drawing.Size(129, 22)
        Me.txtDeedCashEquity.StyleController = Me.PanelMortgageConvertedLayout
        Me.txtDeedCashEquity.TabIndex = 2
        '
        'dtDeedSecurityInstrument
        '
        Me.dtDeedSecurityInstrument.EditValue = Nothing
        Me.dtDeedSecurityInstrument.Location = New System.Drawing.Point(330, 25)
        Me.dtDeedSecurityInstrument.Name = "dtDeedSecurityInstrument"
        Me.dtDeedSecurityInstrument.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDeedSecurityInstrument.Properties.Appearance.Options.UseFont = True
        Me.dtDeedSecurityInstrument.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtDeedSecurityInstrument.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtDeedSecurityInstrument.Size = New System.Drawing.Size(143, 22)
        Me.dtDeedSecurityInstrument.StyleController = Me.PanelMortgageConvertedLayout
        Me.dtDeedSecurityInstrument.TabIndex = 1
        '
        'txtDeedPurchasePrice
        '
        Me.txtDeedPurchasePrice.Location = New System.Drawing.Point(37, 25)
        Me.txtDeedPurchasePrice.Name = "txtDeedPurchasePrice"
        Me.txtDeedPurchasePrice.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeedPurchasePrice.Properties.Appearance.Options.UseFont = True
        Me.txtDeedPurchasePrice.Size = New System.Drawing.Size(154, 22)
        Me.txtDeedPurchasePrice.StyleController = Me.PanelMortgageConvertedLayout
        Me.txtDeedPurchasePrice.TabIndex = 0
        '
        'txtMortgageMonthlyPayment
        '
        Me.txtMortgageMonthlyPayment.Location = New System.Drawing.Point(106, 165)
        Me.txtMortgageMonthlyPayment.Name = "txtMortgageMonthlyPayment"
        Me.txtMortgageMonthlyPayment.Size = New System.Drawing.Size(128, 20)
        Me.txtMortgageMonthlyPayment.StyleController = Me.PanelMortgageConvertedLayout
        Me.txtMortgageMonthlyPayment.TabIndex = 9
        '
        'txtMortgageTerm
        '
        Me.txtMortgageTerm.Location = New System.Drawing.Point(273, 139)
        Me.txtMortgageTerm.Name = "txtMortgageTerm"
        Me.txtMortgageTerm.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMortgageTerm.Properties.Appearance.Options.UseFont = True
        Me.txtMortgageTerm.Size = New System.Drawing.Size(149, 22)
        Me.txtMortgageTerm.StyleController = Me.PanelMortgageConvertedLayout
        Me.txtMortgageTerm.TabIndex = 8
        '
        'txtMortgageInterestRate
        '
        Me.txtMortgageInterestRate.Location = New System.Drawing.Point(73, 139)
        Me.txtMortgageInterestRate.Name = "txtMortgageInterestRate"
        Me.txtMortgageInterestRate.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMortgageInterestRate.Properties.Appearance.Options.UseFont = True
        Me.txtMortgageInterestRate.Size = New System.Drawing.Size(162, 22)
        Me.txtMortgageInterestRate.StyleController = Me.PanelMortgageConvertedLayout
        Me.txtMortgageInterestRate.TabIndex = 7
        '
        'dtMortgageLoanDate
        '
        Me.dtMortgageLoanDate.EditValue = Nothing
        Me.dtMortgageLoanDate.Location = New System.Drawing.Point(297, 113)
        Me.dtMortgageLoanDate.Name = "dtMortgageLoanDate"
        Me.dtMortgageLoanDate.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtMortgageLoanDate.Properties.Appearance.Options.UseFont = True
        Me.dtMortgageLoanDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtMortgageLoanDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtMortgageLoanDate.Size = New System.Drawing.Size(125, 22)
        Me.dtMortgageLoanDate.StyleController = Me.PanelMortgageConvertedLayout
        Me.dtMortgageLoanDate.TabIndex = 6
        '
        'txtMortgageLoanAmount
        '
        Me.txtMortgageLoanAmount.Location = New System.Drawing.Point(82, 113)
        Me.txtMortgageLoanAmount.Name = "txtMortgageLoanAmount"
        Me.txtMortgageLoanAmount.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMortgageLoanAmount.Properties.Appearance.Options.UseFont = True
        Me.txtMortgageLoanAmount.Size = New System.Drawing.Size(153, 22)
        Me.txtMortgageLoanAmount.StyleController = Me.PanelMortgageConvertedLayout
        Me.txtMortgageLoanAmount.TabIndex = 5
        '
        'txtSubordinateHolderAddress
        '
        Me.txtSubordinateHolderAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSubordinateHolderAddress.Location = New System.Drawing.Point(95, 316)
        Me.txtSubordinateHolderAddress.Name = "txtSubordinateHolderAddress"
        Me.txtSubordinateHolderAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubordinateHolderAddress.Properties.Appearance.Options.UseFont = True
    End Sub

End Class
