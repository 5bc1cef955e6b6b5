Partial Class frmNHDivorce
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNHDivorce))
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions3 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions4 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject13 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject14 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject15 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject16 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions5 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject17 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject18 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject19 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject20 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions6 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject21 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject22 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject23 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject24 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem8 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions7 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject25 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject26 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject27 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject28 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip9 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem8 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem9 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip10 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem9 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem10 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.txtPEmployerAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtPEmployerAddress.Properties.ReadOnly = True
        Me.txtPEmployerAddress.Size = New System.Drawing.Size(582, 22)
        Me.txtPEmployerAddress.StyleController = Me.PetitionerLayoutControl
        ToolTipTitleItem1.Text = "Party Address"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "Click to enter or edit the address of the party."
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.txtPEmployerAddress.SuperTip = SuperToolTip1
        Me.txtPEmployerAddress.TabIndex = 10
        '
        'txtPEmployerName
        '
        Me.txtPEmployerName.Location = New System.Drawing.Point(81, 201)
        Me.txtPEmployerName.Name = "txtPEmployerName"
        Me.txtPEmployerName.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPEmployerName.Properties.Appearance.Options.UseFont = True
        Me.txtPEmployerName.Size = New System.Drawing.Size(582, 22)
        Me.txtPEmployerName.StyleController = Me.PetitionerLayoutControl
        Me.txtPEmployerName.TabIndex = 9
        '
        'txtPlaintiffAttorney
        '
        Me.txtPlaintiffAttorney.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPlaintiffAttorney.Location = New System.Drawing.Point(5, 354)
        Me.txtPlaintiffAttorney.Name = "txtPlaintiffAttorney"
        Me.txtPlaintiffAttorney.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPlaintiffAttorney.Properties.Appearance.Options.UseFont = True
        Me.txtPlaintiffAttorney.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Choose...", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtPlaintiffAttorney.Properties.ReadOnly = True
        Me.txtPlaintiffAttorney.Size = New System.Drawing.Size(658, 22)
        Me.txtPlaintiffAttorney.StyleController = Me.PetitionerLayoutControl
        ToolTipTitleItem2.Text = "Attorney Representing this Party"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "Click the ""Choose"" button to select the attorney (if any) that is representing th" &
    "is party in this case."
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.txtPlaintiffAttorney.SuperTip = SuperToolTip2
        Me.txtPlaintiffAttorney.TabIndex = 13
        '
        'optPlaintiffFemale
        '
        Me.optPlaintiffFemale.Location = New System.Drawing.Point(78, 152)
        Me.optPlaintiffFemale.Name = "optPlaintiffFemale"
        Me.optPlaintiffFemale.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPlaintiffFemale.Properties.Appearance.Options.UseFont = True
        Me.optPlaintiffFemale.Properties.Caption = "Female"
        Me.optPlaintiffFemale.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optPlaintiffFemale.Properties.RadioGroupIndex = 1
        Me.optPlaintiffFemale.Size = New System.Drawing.Size(60, 19)
        Me.optPlaintiffFemale.StyleController = Me.PetitionerLayoutControl
        Me.optPlaintiffFemale.TabIndex = 8
        Me.optPlaintiffFemale.TabStop = False
        '
        'btnSwapPetitioner
        '
        Me.btnSwapPetitioner.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSwapPetitioner.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSwapPetitioner.Appearance.Options.UseFont = True
        Me.btnSwapPetitioner.ImageOptions.Image = My.Resources.Resources.arrow_refresh
        Me.btnSwapPetitioner.Location = New System.Drawing.Point(2, 292)
        Me.btnSwapPetitioner.Name = "btnSwapPetitioner"
        Me.btnSwapPetitioner.Size = New System.Drawing.Size(229, 35)
        Me.btnSwapPetitioner.StyleController = Me.PetitionerLayoutControl
        ToolTipTitleItem3.Appearance.Image = My.Resources.Resources.arrow_refresh
        ToolTipTitleItem3.Appearance.Options.UseImage = True
        ToolTipTitleItem3.ImageOptions.Image = My.Resources.Resources.arrow_refresh
        ToolTipTitleItem3.Text = "Swap Petitioner && Respondent"
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "Changes the petitioner to the respondent and the respondent to the petitioner."
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.btnSwapPetitioner.SuperTip = SuperToolTip3
        Me.btnSwapPetitioner.TabIndex = 12
        Me.btnSwapPetitioner.Text = "Swap Petitioner && Respondent"
        Me.btnSwapPetitioner.Visible = False
        '
        'chkPlaintiffSameAddress
        '
        Me.chkPlaintiffSameAddress.Location = New System.Drawing.Point(2, 54)
        Me.chkPlaintiffSameAddress.Name = "chkPlaintiffSameAddress"
        Me.chkPlaintiffSameAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPlaintiffSameAddress.Properties.Appearance.Options.UseFont = True
        Me.chkPlaintiffSameAddress.Properties.Caption = "Same address as the second petitioner / respondent"
        Me.chkPlaintiffSameAddress.Size = New System.Drawing.Size(664, 19)
        Me.chkPlaintiffSameAddress.StyleController = Me.PetitionerLayoutControl
        Me.chkPlaintiffSameAddress.TabIndex = 2
        '
        'optPlaintiffMale
        '
        Me.optPlaintiffMale.Location = New System.Drawing.Point(5, 152)
        Me.optPlaintiffMale.Name = "optPlaintiffMale"
        Me.optPlaintiffMale.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPlaintiffMale.Properties.Appearance.Options.UseFont = True
        Me.optPlaintiffMale.Properties.Caption = "Male"
        Me.optPlaintiffMale.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optPlaintiffMale.Properties.RadioGroupIndex = 1
        Me.optPlaintiffMale.Size = New System.Drawing.Size(69, 19)
        Me.optPlaintiffMale.StyleController = Me.PetitionerLayoutControl
        Me.optPlaintiffMale.TabIndex = 7
        Me.optPlaintiffMale.TabStop = False
        '
        'dtPlaintiffDOB
        '
        Me.dtPlaintiffDOB.EditValue = Nothing
        Me.dtPlaintiffDOB.Location = New System.Drawing.Point(294, 103)
        Me.dtPlaintiffDOB.Name = "dtPlaintiffDOB"
        Me.dtPlaintiffDOB.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtPlaintiffDOB.Properties.Appearance.Options.UseFont = True
        Me.dtPlaintiffDOB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.dtPlaintiffDOB.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtPlaintiffDOB.Size = New System.Drawing.Size(119, 22)
        Me.dtPlaintiffDOB.StyleController = Me.PetitionerLayoutControl
        Me.dtPlaintiffDOB.TabIndex = 6
        '
        'txtPlaintiffSSN
        '
        Me.txtPlaintiffSSN.Location = New System.Drawing.Point(78, 103)
        Me.txtPlaintiffSSN.Name = "txtPlaintiffSSN"
        Me.txtPlaintiffSSN.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPlaintiffSSN.Properties.Appearance.Options.UseFont = True
        Me.txtPlaintiffSSN.Properties.Mask.EditMask = "000-00-0000"
        Me.txtPlaintiffSSN.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Simple
        Me.txtPlaintiffSSN.Size = New System.Drawing.Size(136, 22)
        Me.txtPlaintiffSSN.StyleController = Me.PetitionerLayoutControl
        Me.txtPlaintiffSSN.TabIndex = 5
        '
        'txtPlaintiffName
        '
        Me.txtPlaintiffName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPlaintiffName.Location = New System.Drawing.Point(78, 2)
        Me.txtPlaintiffName.Name = "txtPlaintiffName"
        Me.txtPlaintiffName.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPlaintiffName.Properties.Appearance.Options.UseFont = True
        EditorButtonImageOptions4.Image = CType(resources.GetObject("EditorButtonImageOptions8.Image"), System.Drawing.Image)
        ToolTipTitleItem4.Text = "Choose Existing Party"
        ToolTipItem4.Appearance.Image = My.Resources.Resources.group
        ToolTipItem4.Appearance.Options.UseImage = True
        ToolTipItem4.ImageOptions.Image = My.Resources.Resources.group
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = "Click to choose a party you've entered previously."
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipItem4)
        Me.txtPlaintiffName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions4, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "", Nothing, SuperToolTip4, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtPlaintiffName.Properties.ReadOnly = True
        Me.txtPlaintiffName.Size = New System.Drawing.Size(588, 22)
        Me.txtPlaintiffName.StyleController = Me.PetitionerLayoutControl
        ToolTipTitleItem5.Text = "Party Name"
        ToolTipItem5.LeftIndent = 6
        ToolTipItem5.Text = "Click to enter or edit the name of the party."
        SuperToolTip5.Items.Add(ToolTipTitleItem5)
        SuperToolTip5.Items.Add(ToolTipItem5)
        Me.txtPlaintiffName.SuperTip = SuperToolTip5
        Me.txtPlaintiffName.TabIndex = 0
        '
        'txtPlaintiffAddress
        '
        Me.txtPlaintiffAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPlaintiffAddress.Location = New System.Drawing.Point(78, 28)
        Me.txtPlaintiffAddress.Name = "txtPlaintiffAddress"
        Me.txtPlaintiffAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPlaintiffAddress.Properties.Appearance.Options.UseFont = True
        Me.txtPlaintiffAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions5, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject17, SerializableAppearanceObject18, SerializableAppearanceObject19, SerializableAppearanceObject20, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtPlaintiffAddress.Properties.ReadOnly = True
        Me.txtPlaintiffAddress.Size = New System.Drawing.Size(588, 22)
        Me.txtPlaintiffAddress.StyleController = Me.PetitionerLayoutControl
        ToolTipTitleItem6.Text = "Party Address"
        ToolTipItem6.LeftIndent = 6
        ToolTipItem6.Text = "Click to enter or edit the address of the party."
        SuperToolTip6.Items.Add(ToolTipTitleItem6)
        SuperToolTip6.Items.Add(ToolTipItem6)
        Me.txtPlaintiffAddress.SuperTip = SuperToolTip6
        Me.txtPlaintiffAddress.TabIndex = 1
        '
        'txtPlaintiffEmail
        '
        Me.txtPlaintiffEmail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPlaintiffEmail.Location = New System.Drawing.Point(294, 77)
        Me.txtPlaintiffEmail.Name = "txtPlaintiffEmail"
        Me.txtPlaintiffEmail.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPlaintiffEmail.Properties.Appearance.Options.UseFont = True
        Me.txtPlaintiffEmail.Size = New System.Drawing.Size(372, 22)
        Me.txtPlaintiffEmail.StyleController = Me.PetitionerLayoutControl
        Me.txtPlaintiffEmail.TabIndex = 4
        '
        'txtPlaintiffPhone
        '
        Me.txtPlaintiffPhone.Location = New System.Drawing.Point(78, 77)
        Me.txtPlaintiffPhone.Name = "txtPlaintiffPhone"
        Me.txtPlaintiffPhone.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPlaintiffPhone.Properties.Appearance.Options.UseFont = True
        Me.txtPlaintiffPhone.Size = New System.Drawing.Size(136, 22)
        Me.txtPlaintiffPhone.StyleController = Me.PetitionerLayoutControl
        Me.txtPlaintiffPhone.TabIndex = 3
        '
        'LayoutControlGroup5
        '
        Me.LayoutControlGroup5.AppearanceGroup.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup5.AppearanceGroup.Options.UseFont = True
        Me.LayoutControlGroup5.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup5.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlGroup5.CustomizationFormText = "LayoutControlGroup5"
        Me.LayoutControlGroup5.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup5.GroupBordersVisible = False
        Me.LayoutControlGroup5.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem18, Me.LayoutControlItem19, Me.LayoutControlItem20, Me.LayoutControlItem21, Me.LayoutControlItem22, Me.LayoutControlItem23, Me.LayoutControlItem24, Me.LayoutControlGroup6, Me.LayoutControlItem27, Me.LayoutControlGroup7, Me.EmptySpaceItem4, Me.EmptySpaceItem2, Me.LayoutControlGroup11, Me.EmptySpaceItem5, Me.LayoutControlItem46})
        Me.LayoutControlGroup5.Name = "LayoutControlGroup5"
        Me.LayoutControlGroup5.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup5.Size = New System.Drawing.Size(668, 381)
        Me.LayoutControlGroup5.TextVisible = False
        '
        'LayoutControlItem18
        '
        Me.LayoutControlItem18.Control = Me.txtPlaintiffName
        Me.LayoutControlItem18.CustomizationFormText = "Name:"
        Me.LayoutControlItem18.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem18.Name = "LayoutControlItem18"
        Me.LayoutControlItem18.Size = New System.Drawing.Size(668, 26)
        Me.LayoutControlItem18.Text = "Name:"
        Me.LayoutControlItem18.TextSize = New System.Drawing.Size(73, 15)
        '
        'LayoutControlItem19
        '
        Me.LayoutControlItem19.Control = Me.txtPlaintiffAddress
        Me.LayoutControlItem19.CustomizationFormText = "Address:"
        Me.LayoutControlItem19.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem19.Name = "LayoutControlItem19"
        Me.LayoutControlItem19.Size = New System.Drawing.Size(668, 26)
        Me.LayoutControlItem19.Text = "Address:"
        Me.LayoutControlItem19.TextSize = New System.Drawing.Size(73, 15)
        '
        'LayoutControlItem20
        '
        Me.LayoutControlItem20.Control = Me.chkPlaintiffSameAddress
        Me.LayoutControlItem20.CustomizationFormText = "LayoutControlItem20"
        Me.LayoutControlItem20.Location = New System.Drawing.Point(0, 52)
        Me.LayoutControlItem20.Name = "LayoutControlItem20"
        Me.LayoutControlItem20.Size = New System.Drawing.Size(668, 23)
        Me.LayoutControlItem20.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem20.TextVisible = False
        '
        'LayoutControlItem21
        '
        Me.LayoutControlItem21.Control = Me.txtPlaintiffPhone
        Me.LayoutControlItem21.CustomizationFormText = "Phone:"
        Me.LayoutControlItem21.Location = New System.Drawing.Point(0, 75)
        Me.LayoutControlItem21.Name = "LayoutControlItem21"
        Me.LayoutControlItem21.Size = New System.Drawing.Size(216, 26)
        Me.LayoutControlItem21.Text = "Phone:"
        Me.LayoutControlItem21.TextSize = New System.Drawing.Size(73, 15)
        '
        'LayoutControlItem22
        '
        Me.LayoutControlItem22.Control = Me.txtPlaintiffEmail
        Me.LayoutControlItem22.CustomizationFormText = "Email:"
        Me.LayoutControlItem22.Location = New System.Drawing.Point(216, 75)
        Me.LayoutControlItem22.Name = "LayoutControlItem22"
        Me.LayoutControlItem22.Size = New System.Drawing.Size(452, 26)
        Me.LayoutControlItem22.Text = "Email:"
        Me.LayoutControlItem22.TextSize = New System.Drawing.Size(73, 15)
        '
        'LayoutControlItem23
        '
        Me.LayoutControlItem23.Control = Me.txtPlaintiffSSN
        Me.LayoutControlItem23.CustomizationFormText = "SSN:"
        Me.LayoutControlItem23.Location = New System.Drawing.Point(0, 101)
        Me.LayoutControlItem23.Name = "LayoutControlItem23"
        Me.LayoutControlItem23.Size = New System.Drawing.Size(216, 26)
        Me.LayoutControlItem23.Text = "SSN:"
        Me.LayoutControlItem23.TextSize = New System.Drawing.Size(73, 15)
        '
        'LayoutControlItem24
        '
        Me.LayoutControlItem24.Control = Me.dtPlaintiffDOB
        Me.LayoutControlItem24.CustomizationFormText = "Date of Birth:"
        Me.LayoutControlItem24.Location = New System.Drawing.Point(216, 101)
        Me.LayoutControlItem24.Name = "LayoutControlItem24"
        Me.LayoutControlItem24.Size = New System.Drawing.Size(199, 26)
        Me.LayoutControlItem24.Text = "Date of Birth:"
        Me.LayoutControlItem24.TextSize = New System.Drawing.Size(73, 15)
        '
        'LayoutControlGroup6
        '
        Me.LayoutControlGroup6.CustomizationFormText = "Gender"
        Me.LayoutControlGroup6.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem26, Me.LayoutControlItem25})
        Me.LayoutControlGroup6.Location = New System.Drawing.Point(0, 127)
        Me.LayoutControlGroup6.Name = "LayoutControlGroup6"
        Me.LayoutControlGroup6.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup6.Size = New System.Drawing.Size(143, 49)
        Me.LayoutControlGroup6.Text = "Gender"
        '
        'LayoutControlItem26
        '
        Me.LayoutControlItem26.Control = Me.optPlaintiffFemale
        Me.LayoutControlItem26.CustomizationFormText = "LayoutControlItem26"
        Me.LayoutControlItem26.Location = New System.Drawing.Point(73, 0)
        Me.LayoutControlItem26.Name = "LayoutControlItem26"
        Me.LayoutControlItem26.Size = New System.Drawing.Size(64, 23)
        Me.LayoutControlItem26.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem26.TextVisible = False
        '
        'LayoutControlItem25
        '
        Me.LayoutControlItem25.Control = Me.optPlaintiffMale
        Me.LayoutControlItem25.CustomizationFormText = "LayoutControlItem25"
        Me.LayoutControlItem25.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem25.Name = "LayoutControlItem25"
        Me.LayoutControlItem25.Size = New System.Drawing.Size(73, 23)
        Me.LayoutControlItem25.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem25.TextVisible = False
        '
        'LayoutControlItem27
        '
        Me.LayoutControlItem27.Control = Me.btnSwapPetitioner
        Me.LayoutControlItem27.CustomizationFormText = "LayoutControlItem27"
        Me.LayoutControlItem27.Location = New System.Drawing.Point(0, 290)
        Me.LayoutControlItem27.MaxSize = New System.Drawing.Size(233, 39)
        Me.LayoutControlItem27.MinSize = New System.Drawing.Size(233, 39)
        Me.LayoutControlItem27.Name = "LayoutControlItem27"
        Me.LayoutControlItem27.Size = New System.Drawing.Size(233, 39)
        Me.LayoutControlItem27.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem27.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem27.TextVisible = False
        '
        'LayoutControlGroup7
        '
        Me.LayoutControlGroup7.CustomizationFormText = "Attorney representing this party"
        Me.LayoutControlGroup7.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem28})
        Me.LayoutControlGroup7.Location = New System.Drawing.Point(0, 329)
        Me.LayoutControlGroup7.Name = "LayoutControlGroup7"
        Me.LayoutControlGroup7.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup7.Size = New System.Drawing.Size(668, 52)
        Me.LayoutControlGroup7.Text = "Attorney representing this party"
        '
        'LayoutControlItem28
        '
        Me.LayoutControlItem28.Control = Me.txtPlaintiffAttorney
        Me.LayoutControlItem28.CustomizationFormText = "LayoutControlItem28"
        Me.LayoutControlItem28.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem28.Name = "LayoutControlItem28"
        Me.LayoutControlItem28.Size = New System.Drawing.Size(662, 26)
        Me.LayoutControlItem28.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem28.TextVisible = False
        '
        'EmptySpaceItem4
        '
        Me.EmptySpaceItem4.AllowHotTrack = False
        Me.EmptySpaceItem4.CustomizationFormText = "EmptySpaceItem4"
        Me.EmptySpaceItem4.Location = New System.Drawing.Point(233, 290)
        Me.EmptySpaceItem4.Name = "EmptySpaceItem4"
        Me.EmptySpaceItem4.Size = New System.Drawing.Size(435, 39)
        Me.EmptySpaceItem4.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.CustomizationFormText = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(0, 280)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(668, 10)
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlGroup11
        '
        Me.LayoutControlGroup11.CustomizationFormText = "Employer"
        Me.LayoutControlGroup11.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem40, Me.LayoutControlItem41, Me.LayoutControlItem42, Me.EmptySpaceItem9})
        Me.LayoutControlGroup11.Location = New System.Drawing.Point(0, 176)
        Me.LayoutControlGroup11.Name = "LayoutControlGroup11"
        Me.LayoutControlGroup11.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup11.Size = New System.Drawing.Size(668, 104)
        Me.LayoutControlGroup11.Text = "Employer"
        '
        'LayoutControlItem40
        '
        Me.LayoutControlItem40.Control = Me.txtPEmployerName
        Me.LayoutControlItem40.CustomizationFormText = "Name:"
        Me.LayoutControlItem40.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem40.Name = "LayoutControlItem40"
        Me.LayoutControlItem40.Size = New System.Drawing.Size(662, 26)
        Me.LayoutControlItem40.Text = "Name:"
        Me.LayoutControlItem40.TextSize = New System.Drawing.Size(73, 15)
        '
        'LayoutControlItem41
        '
        Me.LayoutControlItem41.Control = Me.txtPEmployerAddress
        Me.LayoutControlItem41.CustomizationFormText = "Address:"
        Me.LayoutControlItem41.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem41.Name = "LayoutControlItem41"
        Me.LayoutControlItem41.Size = New System.Drawing.Size(662, 26)
        Me.LayoutControlItem41.Text = "Address:"
        Me.LayoutControlItem41.TextSize = New System.Drawing.Size(73, 15)
        '
        'LayoutControlItem42
        '
        Me.LayoutControlItem42.Control = Me.txtPEmployerPhone
        Me.LayoutControlItem42.CustomizationFormText = "Phone:"
        Me.LayoutControlItem42.Location = New System.Drawing.Point(0, 52)
        Me.LayoutControlItem42.Name = "LayoutControlItem42"
        Me.LayoutControlItem42.Size = New System.Drawing.Size(331, 26)
        Me.LayoutControlItem42.Text = "Phone:"
        Me.LayoutControlItem42.TextSize = New System.Drawing.Size(73, 15)
        '
        'EmptySpaceItem9
        '
        Me.EmptySpaceItem9.AllowHotTrack = False
        Me.EmptySpaceItem9.CustomizationFormText = "EmptySpaceItem9"
        Me.EmptySpaceItem9.Location = New System.Drawing.Point(331, 52)
        Me.EmptySpaceItem9.Name = "EmptySpaceItem9"
        Me.EmptySpaceItem9.Size = New System.Drawing.Size(331, 26)
        Me.EmptySpaceItem9.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem5
        '
        Me.EmptySpaceItem5.AllowHotTrack = False
        Me.EmptySpaceItem5.CustomizationFormText = "EmptySpaceItem5"
        Me.EmptySpaceItem5.Location = New System.Drawing.Point(143, 127)
        Me.EmptySpaceItem5.Name = "EmptySpaceItem5"
        Me.EmptySpaceItem5.Size = New System.Drawing.Size(525, 49)
        Me.EmptySpaceItem5.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem46
        '
        Me.LayoutControlItem46.Control = Me.txtPlaintiffPOB
        Me.LayoutControlItem46.CustomizationFormText = "Place of Birth"
        Me.LayoutControlItem46.Location = New System.Drawing.Point(415, 101)
        Me.LayoutControlItem46.Name = "LayoutControlItem46"
        Me.LayoutControlItem46.Size = New System.Drawing.Size(253, 26)
        Me.LayoutControlItem46.Text = "Place of Birth:"
        Me.LayoutControlItem46.TextSize = New System.Drawing.Size(73, 15)
        '
        'PageDefendant
        '
        Me.PageDefendant.Controls.Add(Me.RespondentLayoutControl)
        Me.PageDefendant.ImageOptions.Image = My.Resources.Resources.user
        Me.PageDefendant.ImageOptions.Padding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.PageDefendant.Name = "PageDefendant"
        Me.PageDefendant.Size = New System.Drawing.Size(685, 377)
        Me.PageDefendant.Text = "Petitioner 2 / Respondent"
        '
        'RespondentLayoutControl
        '
        Me.RespondentLayoutControl.Controls.Add(Me.txtDefendantPOB)
        Me.RespondentLayoutControl.Controls.Add(Me.txtDEmployerPhone)
        Me.RespondentLayoutControl.Controls.Add(Me.txtDEmployerAddress)
        Me.RespondentLayoutControl.Controls.Add(Me.txtDEmployerName)
        Me.RespondentLayoutControl.Controls.Add(Me.txtDefendantAttorney)
        Me.RespondentLayoutControl.Controls.Add(Me.optDefendantFemale)
        Me.RespondentLayoutControl.Controls.Add(Me.btnSwapRespondent)
        Me.RespondentLayoutControl.Controls.Add(Me.chkDefendantSameAddress)
        Me.RespondentLayoutControl.Controls.Add(Me.optDefendantMale)
        Me.RespondentLayoutControl.Controls.Add(Me.dtDefendantDOB)
        Me.RespondentLayoutControl.Controls.Add(Me.txtDefendantSSN)
        Me.RespondentLayoutControl.Controls.Add(Me.txtDefendantName)
        Me.RespondentLayoutControl.Controls.Add(Me.txtDefendantAddress)
        Me.RespondentLayoutControl.Controls.Add(Me.txtDefendantEmail)
        Me.RespondentLayoutControl.Controls.Add(Me.txtDefendantPhone)
        Me.RespondentLayoutControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RespondentLayoutControl.Location = New System.Drawing.Point(0, 0)
        Me.RespondentLayoutControl.Name = "RespondentLayoutControl"
        Me.RespondentLayoutControl.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Nullable(Of System.Drawing.Rectangle)(New System.Drawing.Rectangle(586, 537, 334, 447))
        Me.RespondentLayoutControl.Root = Me.LayoutControlGroup8
        Me.RespondentLayoutControl.Size = New System.Drawing.Size(685, 377)
        Me.RespondentLayoutControl.TabIndex = 0
        Me.RespondentLayoutControl.Text = "LayoutControl1"
        '
        'txtDefendantPOB
        '
        Me.txtDefendantPOB.Location = New System.Drawing.Point(493, 103)
        Me.txtDefendantPOB.Name = "txtDefendantPOB"
        Me.txtDefendantPOB.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDefendantPOB.Properties.Appearance.Options.UseFont = True
        Me.txtDefendantPOB.Size = New System.Drawing.Size(173, 22)
        Me.txtDefendantPOB.StyleController = Me.RespondentLayoutControl
        ToolTipItem7.Text = "Place of birth (state or foreign country)"
        SuperToolTip7.Items.Add(ToolTipItem7)
        Me.txtDefendantPOB.SuperTip = SuperToolTip7
        Me.txtDefendantPOB.TabIndex = 14
        '
        'txtDEmployerPhone
        '
        Me.txtDEmployerPhone.Location = New System.Drawing.Point(81, 253)
        Me.txtDEmployerPhone.Name = "txtDEmployerPhone"
        Me.txtDEmployerPhone.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDEmployerPhone.Properties.Appearance.Options.UseFont = True
        Me.txtDEmployerPhone.Size = New System.Drawing.Size(251, 22)
        Me.txtDEmployerPhone.StyleController = Me.RespondentLayoutControl
        Me.txtDEmployerPhone.TabIndex = 11
        '
        'txtDEmployerAddress
        '
        Me.txtDEmployerAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDEmployerAddress.Location = New System.Drawing.Point(81, 227)
        Me.txtDEmployerAddress.Name = "txtDEmployerAddress"
        Me.txtDEmployerAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDEmployerAddress.Properties.Appearance.Options.UseFont = True
        Me.txtDEmployerAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions6, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject21, SerializableAppearanceObject22, SerializableAppearanceObject23, SerializableAppearanceObject24, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtDEmployerAddress.Properties.ReadOnly = True
        Me.txtDEmployerAddress.Size = New System.Drawing.Size(582, 22)
        Me.txtDEmployerAddress.StyleController = Me.RespondentLayoutControl
        ToolTipTitleItem7.Text = "Party Address"
        ToolTipItem8.LeftIndent = 6
        ToolTipItem8.Text = "Click to enter or edit the address of the party."
        SuperToolTip8.Items.Add(ToolTipTitleItem7)
        SuperToolTip8.Items.Add(ToolTipItem8)
        Me.txtDEmployerAddress.SuperTip = SuperToolTip8
        Me.txtDEmployerAddress.TabIndex = 10
        '
        'txtDEmployerName
        '
        Me.txtDEmployerName.Location = New System.Drawing.Point(81, 201)
        Me.txtDEmployerName.Name = "txtDEmployerName"
        Me.txtDEmployerName.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDEmployerName.Properties.Appearance.Options.UseFont = True
        Me.txtDEmployerName.Size = New System.Drawing.Size(582, 22)
        Me.txtDEmployerName.StyleController = Me.RespondentLayoutControl
        Me.txtDEmployerName.TabIndex = 9
        '
        'txtDefendantAttorney
        '
        Me.txtDefendantAttorney.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefendantAttorney.Location = New System.Drawing.Point(5, 354)
        Me.txtDefendantAttorney.Name = "txtDefendantAttorney"
        Me.txtDefendantAttorney.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDefendantAttorney.Properties.Appearance.Options.UseFont = True
        Me.txtDefendantAttorney.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Choose...", -1, True, True, False, EditorButtonImageOptions7, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject25, SerializableAppearanceObject26, SerializableAppearanceObject27, SerializableAppearanceObject28, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtDefendantAttorney.Properties.ReadOnly = True
        Me.txtDefendantAttorney.Size = New System.Drawing.Size(658, 22)
        Me.txtDefendantAttorney.StyleController = Me.RespondentLayoutControl
        ToolTipTitleItem8.Text = "Attorney Representing this Party"
        ToolTipItem9.LeftIndent = 6
        ToolTipItem9.Text = "Click the ""Choose"" button to select the attorney (if any) that is representing th" &
    "is party in this case."
        SuperToolTip9.Items.Add(ToolTipTitleItem8)
        SuperToolTip9.Items.Add(ToolTipItem9)
        Me.txtDefendantAttorney.SuperTip = SuperToolTip9
        Me.txtDefendantAttorney.TabIndex = 13
        '
        'optDefendantFemale
        '
        Me.optDefendantFemale.Location = New System.Drawing.Point(81, 152)
        Me.optDefendantFemale.Name = "optDefendantFemale"
        Me.optDefendantFemale.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDefendantFemale.Properties.Appearance.Options.UseFont = True
        Me.optDefendantFemale.Properties.Caption = "Female"
        Me.optDefendantFemale.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optDefendantFemale.Properties.RadioGroupIndex = 1
        Me.optDefendantFemale.Size = New System.Drawing.Size(61, 19)
        Me.optDefendantFemale.StyleController = Me.RespondentLayoutControl
        Me.optDefendantFemale.TabIndex = 8
        Me.optDefendantFemale.TabStop = False
        '
        'btnSwapRespondent
        '
        Me.btnSwapRespondent.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSwapRespondent.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSwapRespondent.Appearance.Options.UseFont = True
        Me.btnSwapRespondent.ImageOptions.Image = My.Resources.Resources.arrow_refresh
        Me.btnSwapRespondent.Location = New System.Drawing.Point(2, 292)
        Me.btnSwapRespondent.Name = "btnSwapRespondent"
        Me.btnSwapRespondent.Size = New System.Drawing.Size(229, 35)
        Me.btnSwapRespondent.StyleController = Me.RespondentLayoutControl
        ToolTipTitleItem9.Appearance.Image = My.Resources.Resources.arrow_refresh
        ToolTipTitleItem9.Appearance.Options.UseImage = True
        ToolTipTitleItem9.ImageOptions.Image = My.Resources.Resources.arrow_refresh
        ToolTipTitleItem9.Text = "Swap Petitioner && Respondent"
        ToolTipItem10.LeftIndent = 6
        ToolTipItem10.Text = "Changes the petitioner to the respondent and the respondent to the petitioner."
        SuperToolTip10.Items.Add(ToolTipTitleItem9)
        SuperToolTip10.Items.Add(ToolTipItem10)
        Me.btnSwapRespondent.SuperTip = SuperToolTip10
        Me.btnSwapRespondent.TabIndex = 12
        Me.btnSwapRespondent.Text = "Swap Petitioner && Respondent"
        Me.btnSwapRespondent.Visible = False
        '
        'chkDefendantSameAddress
        '
        Me.chkDefendantSameAddress.Location = New System.Drawing.Point(2, 54)
        Me.chkDefendantSameAddress.Name = "chkDefendantSameAddress"
        Me.chkDefendantSameAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDefendantSameAddress.Properties.Appearance.Options.UseFont = True
    End Sub

End Class
