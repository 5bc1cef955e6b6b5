Partial Class frmRIDivorce
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions4 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRIDivorce))
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions3 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject13 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject14 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject15 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject16 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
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
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        EditorButtonImageOptions4.Image = CType(resources.GetObject("EditorButtonImageOptions4.Image"), System.Drawing.Image)
        ToolTipTitleItem1.Text = "Choose Existing Party"
        ToolTipItem1.Appearance.Image = My.Resources.Resources.group
        ToolTipItem1.Appearance.Options.UseImage = true
        ToolTipItem1.ImageOptions.Image = My.Resources.Resources.group
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "Click to choose a party you've entered previously."
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.txtChildName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions4, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, SuperToolTip1, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtChildName.Properties.ReadOnly = True
        Me.txtChildName.Size = New System.Drawing.Size(398, 22)
        Me.txtChildName.StyleController = Me.PanelChildrenConvertedLayout
        ToolTipTitleItem2.Text = "Party Name"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "Click to enter or edit the name of the party."
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.txtChildName.SuperTip = SuperToolTip2
        Me.txtChildName.TabIndex = 0
        '
        'txtChildMother
        '
        Me.txtChildMother.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.txtChildMother.Location = New System.Drawing.Point(47, 218)
        Me.txtChildMother.Name = "txtChildMother"
        Me.txtChildMother.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtChildMother.Properties.Appearance.Options.UseFont = true
        Me.txtChildMother.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtChildMother.Properties.ReadOnly = True
        Me.txtChildMother.Size = New System.Drawing.Size(401, 22)
        Me.txtChildMother.StyleController = Me.PanelChildrenConvertedLayout
        Me.txtChildMother.TabIndex = 14
        '
        'txtChildAddress
        '
        Me.txtChildAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.txtChildAddress.Location = New System.Drawing.Point(50, 28)
        Me.txtChildAddress.Name = "txtChildAddress"
        Me.txtChildAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtChildAddress.Properties.Appearance.Options.UseFont = true
        Me.txtChildAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtChildAddress.Properties.ReadOnly = True
        Me.txtChildAddress.Size = New System.Drawing.Size(398, 22)
        Me.txtChildAddress.StyleController = Me.PanelChildrenConvertedLayout
        ToolTipTitleItem3.Text = "Party Address"
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "Click to enter or edit the address of the party."
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.txtChildAddress.SuperTip = SuperToolTip3
        Me.txtChildAddress.TabIndex = 1
        '
        'txtChildSSN
        '
        Me.txtChildSSN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.txtChildSSN.EditValue = ""
        Me.txtChildSSN.Location = New System.Drawing.Point(2, 146)
        Me.txtChildSSN.Name = "txtChildSSN"
        Me.txtChildSSN.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtChildSSN.Properties.Appearance.Options.UseFont = true
        Me.txtChildSSN.Properties.Mask.EditMask = "000-00-0000"
        Me.txtChildSSN.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Simple
        Me.txtChildSSN.Size = New System.Drawing.Size(170, 22)
        Me.txtChildSSN.StyleController = Me.PanelChildrenConvertedLayout
        Me.txtChildSSN.TabIndex = 8
        '
        'dtChildDOB
        '
        Me.dtChildDOB.EditValue = Nothing
        Me.dtChildDOB.Location = New System.Drawing.Point(2, 192)
        Me.dtChildDOB.Name = "dtChildDOB"
        Me.dtChildDOB.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.dtChildDOB.Properties.Appearance.Options.UseFont = true
        Me.dtChildDOB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.dtChildDOB.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.dtChildDOB.Size = New System.Drawing.Size(170, 22)
        Me.dtChildDOB.StyleController = Me.PanelChildrenConvertedLayout
        Me.dtChildDOB.TabIndex = 9
        '
        'btnDeleteChild
        '
        Me.btnDeleteChild.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.btnDeleteChild.Appearance.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnDeleteChild.Appearance.Options.UseFont = true
        Me.btnDeleteChild.ImageOptions.Image = My.Resources.Resources.cross
        Me.btnDeleteChild.Location = New System.Drawing.Point(457, 372)
        Me.btnDeleteChild.Name = "btnDeleteChild"
        Me.btnDeleteChild.Size = New System.Drawing.Size(232, 34)
        Me.btnDeleteChild.StyleController = Me.PanelChildrenConvertedLayout
        ToolTipTitleItem4.Appearance.Image = My.Resources.Resources.cross
        ToolTipTitleItem4.Appearance.Options.UseImage = true
        ToolTipTitleItem4.ImageOptions.Image = My.Resources.Resources.cross
        ToolTipTitleItem4.Text = "Delete Child"
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = "Deletes the selected child (or children) permanently from this case."
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipItem4)
        Me.btnDeleteChild.SuperTip = SuperToolTip4
        Me.btnDeleteChild.TabIndex = 19
        Me.btnDeleteChild.Text = "Delete Child"
        '
        'optOtherAddress
        '
        Me.optOtherAddress.EditValue = CType(true,Object)
        Me.optOtherAddress.Location = New System.Drawing.Point(322, 54)
        Me.optOtherAddress.Name = "optOtherAddress"
        Me.optOtherAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.optOtherAddress.Properties.Appearance.Options.UseFont = true
        Me.optOtherAddress.Properties.Caption = "Other"
        Me.optOtherAddress.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optOtherAddress.Properties.RadioGroupIndex = 1
        Me.optOtherAddress.Size = New System.Drawing.Size(126, 19)
        Me.optOtherAddress.StyleController = Me.PanelChildrenConvertedLayout
        Me.optOtherAddress.TabIndex = 5
        '
        'optCaretakerAddress
        '
        Me.optCaretakerAddress.Location = New System.Drawing.Point(245, 54)
        Me.optCaretakerAddress.Name = "optCaretakerAddress"
        Me.optCaretakerAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.optCaretakerAddress.Properties.Appearance.Options.UseFont = true
        Me.optCaretakerAddress.Properties.Caption = "Caretaker"
        Me.optCaretakerAddress.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optCaretakerAddress.Properties.RadioGroupIndex = 1
        Me.optCaretakerAddress.Size = New System.Drawing.Size(73, 19)
        Me.optCaretakerAddress.StyleController = Me.PanelChildrenConvertedLayout
        Me.optCaretakerAddress.TabIndex = 4
        Me.optCaretakerAddress.TabStop = false
        '
        'optDefendantAddress
        '
        Me.optDefendantAddress.Location = New System.Drawing.Point(163, 54)
        Me.optDefendantAddress.Name = "optDefendantAddress"
        Me.optDefendantAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.optDefendantAddress.Properties.Appearance.Options.UseFont = true
        Me.optDefendantAddress.Properties.Caption = "Defendant"
        Me.optDefendantAddress.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optDefendantAddress.Properties.RadioGroupIndex = 1
        Me.optDefendantAddress.Size = New System.Drawing.Size(78, 19)
        Me.optDefendantAddress.StyleController = Me.PanelChildrenConvertedLayout
        Me.optDefendantAddress.TabIndex = 3
        Me.optDefendantAddress.TabStop = false
        '
        'optPlaintiffAddress
        '
        Me.optPlaintiffAddress.Location = New System.Drawing.Point(94, 54)
        Me.optPlaintiffAddress.Name = "optPlaintiffAddress"
        Me.optPlaintiffAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.optPlaintiffAddress.Properties.Appearance.Options.UseFont = true
        Me.optPlaintiffAddress.Properties.Caption = "Plaintiff"
        Me.optPlaintiffAddress.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optPlaintiffAddress.Properties.RadioGroupIndex = 1
        Me.optPlaintiffAddress.Size = New System.Drawing.Size(65, 19)
        Me.optPlaintiffAddress.StyleController = Me.PanelChildrenConvertedLayout
        Me.optPlaintiffAddress.TabIndex = 2
        Me.optPlaintiffAddress.TabStop = false
        '
        'optChildFemale
        '
        Me.optChildFemale.Location = New System.Drawing.Point(77, 100)
        Me.optChildFemale.Name = "optChildFemale"
        Me.optChildFemale.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.optChildFemale.Properties.Appearance.Options.UseFont = true
        Me.optChildFemale.Properties.Caption = "Female"
        Me.optChildFemale.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optChildFemale.Properties.RadioGroupIndex = 2
        Me.optChildFemale.Size = New System.Drawing.Size(92, 19)
        Me.optChildFemale.StyleController = Me.PanelChildrenConvertedLayout
        Me.optChildFemale.TabIndex = 7
        Me.optChildFemale.TabStop = false
        '
        'optChildMale
        '
        Me.optChildMale.Location = New System.Drawing.Point(5, 100)
        Me.optChildMale.Name = "optChildMale"
        Me.optChildMale.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.optChildMale.Properties.Appearance.Options.UseFont = true
        Me.optChildMale.Properties.Caption = "Male"
        Me.optChildMale.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optChildMale.Properties.RadioGroupIndex = 2
        Me.optChildMale.Size = New System.Drawing.Size(68, 19)
        Me.optChildMale.StyleController = Me.PanelChildrenConvertedLayout
        Me.optChildMale.TabIndex = 6
        Me.optChildMale.TabStop = false
        '
        'cmbChildBirthState
        '
        Me.cmbChildBirthState.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmbChildBirthState.Location = New System.Drawing.Point(271, 152)
        Me.cmbChildBirthState.Name = "cmbChildBirthState"
        Me.cmbChildBirthState.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmbChildBirthState.Properties.Appearance.Options.UseFont = true
        Me.cmbChildBirthState.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbChildBirthState.Size = New System.Drawing.Size(174, 22)
        Me.cmbChildBirthState.StyleController = Me.PanelChildrenConvertedLayout
        Me.cmbChildBirthState.TabIndex = 12
        '
        'txtChildBirthCountry
        '
        Me.txtChildBirthCountry.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.txtChildBirthCountry.Location = New System.Drawing.Point(271, 178)
        Me.txtChildBirthCountry.Name = "txtChildBirthCountry"
        Me.txtChildBirthCountry.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtChildBirthCountry.Properties.Appearance.Options.UseFont = true
        Me.txtChildBirthCountry.Size = New System.Drawing.Size(174, 22)
        Me.txtChildBirthCountry.StyleController = Me.PanelChildrenConvertedLayout
        Me.txtChildBirthCountry.TabIndex = 13
        '
        'txtChildBirthCounty
        '
        Me.txtChildBirthCounty.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.txtChildBirthCounty.Location = New System.Drawing.Point(271, 126)
        Me.txtChildBirthCounty.Name = "txtChildBirthCounty"
        Me.txtChildBirthCounty.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtChildBirthCounty.Properties.Appearance.Options.UseFont = true
        Me.txtChildBirthCounty.Size = New System.Drawing.Size(174, 22)
        Me.txtChildBirthCounty.StyleController = Me.PanelChildrenConvertedLayout
        Me.txtChildBirthCounty.TabIndex = 11
        '
        'txtChildBirthCity
        '
        Me.txtChildBirthCity.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.txtChildBirthCity.Location = New System.Drawing.Point(271, 100)
        Me.txtChildBirthCity.Name = "txtChildBirthCity"
        Me.txtChildBirthCity.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtChildBirthCity.Properties.Appearance.Options.UseFont = true
        Me.txtChildBirthCity.Size = New System.Drawing.Size(174, 22)
        Me.txtChildBirthCity.StyleController = Me.PanelChildrenConvertedLayout
        Me.txtChildBirthCity.TabIndex = 10
        '
        'btnSaveChild
        '
        Me.btnSaveChild.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.btnSaveChild.Appearance.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnSaveChild.Appearance.Options.UseFont = true
        Me.btnSaveChild.ImageOptions.Image = My.Resources.Resources.disk
        Me.btnSaveChild.Location = New System.Drawing.Point(124, 372)
        Me.btnSaveChild.Name = "btnSaveChild"
        Me.btnSaveChild.Size = New System.Drawing.Size(324, 34)
        Me.btnSaveChild.StyleController = Me.PanelChildrenConvertedLayout
        ToolTipTitleItem5.Appearance.Image = My.Resources.Resources.disk
        ToolTipTitleItem5.Appearance.Options.UseImage = true
        ToolTipTitleItem5.ImageOptions.Image = My.Resources.Resources.disk
        ToolTipTitleItem5.Text = "Save Child"
        ToolTipItem5.LeftIndent = 6
        ToolTipItem5.Text = "Saves the currently displayed child."
        SuperToolTip5.Items.Add(ToolTipTitleItem5)
        SuperToolTip5.Items.Add(ToolTipItem5)
        Me.btnSaveChild.SuperTip = SuperToolTip5
        Me.btnSaveChild.TabIndex = 17
        Me.btnSaveChild.Text = "Save Child"
        '
        'btnClearFields
        '
        Me.btnClearFields.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.btnClearFields.Appearance.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnClearFields.Appearance.Options.UseFont = true
        Me.btnClearFields.ImageOptions.Image = My.Resources.Resources.agt_action_fail_16
        Me.btnClearFields.Location = New System.Drawing.Point(2, 372)
        Me.btnClearFields.Name = "btnClearFields"
        Me.btnClearFields.Size = New System.Drawing.Size(118, 34)
        Me.btnClearFields.StyleController = Me.PanelChildrenConvertedLayout
        ToolTipTitleItem6.Appearance.Image = My.Resources.Resources.agt_action_fail_16
        ToolTipTitleItem6.Appearance.Options.UseImage = true
        ToolTipTitleItem6.ImageOptions.Image = My.Resources.Resources.agt_action_fail_16
        ToolTipTitleItem6.Text = "Clear Fields"
        ToolTipItem6.LeftIndent = 6
        ToolTipItem6.Text = "Clears the fields and canceles any changes you have made to the currently display"& _ 
    "ed child (if any)."
        SuperToolTip6.Items.Add(ToolTipTitleItem6)
        SuperToolTip6.Items.Add(ToolTipItem6)
        Me.btnClearFields.SuperTip = SuperToolTip6
        Me.btnClearFields.TabIndex = 16
        Me.btnClearFields.Text = "Clear Fields"
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.AppearanceGroup.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LayoutControlGroup1.AppearanceGroup.Options.UseFont = true
        Me.LayoutControlGroup1.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LayoutControlGroup1.AppearanceItemCaption.Options.UseFont = true
        Me.LayoutControlGroup1.CustomizationFormText = "Root"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = false
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem8, Me.LayoutControlItem9, Me.LayoutControlItem10, Me.LayoutControlItem11, Me.LayoutControlItem12, Me.LayoutControlItem13, Me.LayoutControlItem14, Me.SplitterItem1, Me.LayoutControlGroup2, Me.LayoutControlGroup3, Me.LayoutControlGroup4, Me.LayoutControlItem6, Me.LayoutControlItem7, Me.EmptySpaceItem2, Me.EmptySpaceItem3, Me.LayoutControlGroup5})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(691, 408)
        Me.LayoutControlGroup1.TextVisible = false
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.lstChildren
        Me.LayoutControlItem1.CustomizationFormText = "lstChildrenitem"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(455, 0)
        Me.LayoutControlItem1.Name = "lstChildrenitem"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(236, 370)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = false
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.btnDeleteChild
        Me.LayoutControlItem8.CustomizationFormText = "btnDeleteChilditem"
        Me.LayoutControlItem8.Location = New System.Drawing.Point(455, 370)
        Me.LayoutControlItem8.MaxSize = New System.Drawing.Size(0, 38)
        Me.LayoutControlItem8.MinSize = New System.Drawing.Size(98, 38)
        Me.LayoutControlItem8.Name = "btnDeleteChilditem"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(236, 38)
        Me.LayoutControlItem8.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = false
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.optOtherAddress
        Me.LayoutControlItem9.CustomizationFormText = "optOtherAddressitem"
        Me.LayoutControlItem9.Location = New System.Drawing.Point(320, 52)
        Me.LayoutControlItem9.Name = "optOtherAddressitem"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(130, 23)
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextVisible = false
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.optCaretakerAddress
        Me.LayoutControlItem10.CustomizationFormText = "optCaretakerAddressitem"
        Me.LayoutControlItem10.Location = New System.Drawing.Point(243, 52)
        Me.LayoutControlItem10.Name = "optCaretakerAddressitem"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(77, 23)
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem10.TextVisible = false
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.optDefendantAddress
        Me.LayoutControlItem11.CustomizationFormText = "optDefendantAddressitem"
        Me.LayoutControlItem11.Location = New System.Drawing.Point(161, 52)
        Me.LayoutControlItem11.Name = "optDefendantAddressitem"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(82, 23)
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem11.TextVisible = false
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.optPlaintiffAddress
        Me.LayoutControlItem12.CustomizationFormText = "Same address as:"
        Me.LayoutControlItem12.Location = New System.Drawing.Point(0, 52)
        Me.LayoutControlItem12.Name = "optPlaintiffAddressitem"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(161, 23)
        Me.LayoutControlItem12.Text = "Same address as:"
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(89, 15)
        '
        'LayoutControlItem13
        '
        Me.LayoutControlItem13.Control = Me.btnSaveChild
        Me.LayoutControlItem13.CustomizationFormText = "btnSaveChilditem"
        Me.LayoutControlItem13.Location = New System.Drawing.Point(122, 370)
        Me.LayoutControlItem13.MaxSize = New System.Drawing.Size(0, 38)
        Me.LayoutControlItem13.MinSize = New System.Drawing.Size(89, 38)
        Me.LayoutControlItem13.Name = "btnSaveChilditem"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(328, 38)
        Me.LayoutControlItem13.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem13.TextVisible = false
        '
        'LayoutControlItem14
        '
        Me.LayoutControlItem14.Control = Me.btnClearFields
        Me.LayoutControlItem14.CustomizationFormText = "btnClearFieldsitem"
        Me.LayoutControlItem14.Location = New System.Drawing.Point(0, 370)
        Me.LayoutControlItem14.MaxSize = New System.Drawing.Size(0, 38)
        Me.LayoutControlItem14.MinSize = New System.Drawing.Size(94, 38)
        Me.LayoutControlItem14.Name = "btnClearFieldsitem"
        Me.LayoutControlItem14.Size = New System.Drawing.Size(122, 38)
        Me.LayoutControlItem14.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem14.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem14.TextVisible = false
        '
        'SplitterItem1
        '
        Me.SplitterItem1.AllowHotTrack = true
        Me.SplitterItem1.CustomizationFormText = "SplitterItem1"
        Me.SplitterItem1.Location = New System.Drawing.Point(450, 0)
        Me.SplitterItem1.Name = "SplitterItem1"
        Me.SplitterItem1.Size = New System.Drawing.Size(5, 408)
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.CustomizationFormText = "Gender"
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem15, Me.LayoutControlItem16})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 75)
        Me.LayoutControlGroup2.Name = "grpChildGenderitem"
        Me.LayoutControlGroup2.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(174, 49)
        Me.LayoutControlGroup2.Text = "Gender"
        '
        'LayoutControlItem15
        '
        Me.LayoutControlItem15.Control = Me.optChildFemale
        Me.LayoutControlItem15.CustomizationFormText = "optChildFemaleitem"
        Me.LayoutControlItem15.Location = New System.Drawing.Point(72, 0)
        Me.LayoutControlItem15.Name = "optChildFemaleitem"
        Me.LayoutControlItem15.Size = New System.Drawing.Size(96, 23)
        Me.LayoutControlItem15.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem15.TextVisible = false
        '
        'LayoutControlItem16
        '
        Me.LayoutControlItem16.Control = Me.optChildMale
        Me.LayoutControlItem16.CustomizationFormText = "optChildMaleitem"
        Me.LayoutControlItem16.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem16.Name = "optChildMaleitem"
        Me.LayoutControlItem16.Size = New System.Drawing.Size(72, 23)
        Me.LayoutControlItem16.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem16.TextVisible = false
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.CustomizationFormText = "Place of Birth"
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem17, Me.LayoutControlItem18, Me.LayoutControlItem19, Me.LayoutControlItem20})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(174, 75)
        Me.LayoutControlGroup3.Name = "grpChildPOBitem"
        Me.LayoutControlGroup3.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(276, 130)
        Me.LayoutControlGroup3.Text = "Place of Birth"
        '
        'LayoutControlItem17
        '
        Me.LayoutControlItem17.Control = Me.cmbChildBirthState
        Me.LayoutControlItem17.CustomizationFormText = "State:"
        Me.LayoutControlItem17.Location = New System.Drawing.Point(0, 52)
        Me.LayoutControlItem17.Name = "cmbChildBirthStateitem"
        Me.LayoutControlItem17.Size = New System.Drawing.Size(270, 26)
        Me.LayoutControlItem17.Text = "State:"
        Me.LayoutControlItem17.TextSize = New System.Drawing.Size(89, 15)
        '
        'LayoutControlItem18
        '
        Me.LayoutControlItem18.Control = Me.txtChildBirthCountry
        Me.LayoutControlItem18.CustomizationFormText = "Country:"
        Me.LayoutControlItem18.Location = New System.Drawing.Point(0, 78)
        Me.LayoutControlItem18.Name = "txtChildBirthCountryitem"
        Me.LayoutControlItem18.Size = New System.Drawing.Size(270, 26)
        Me.LayoutControlItem18.Text = "Country:"
        Me.LayoutControlItem18.TextSize = New System.Drawing.Size(89, 15)
        '
        'LayoutControlItem19
        '
        Me.LayoutControlItem19.Control = Me.txtChildBirthCounty
        Me.LayoutControlItem19.CustomizationFormText = "County:"
        Me.LayoutControlItem19.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem19.Name = "txtChildBirthCountyitem"
        Me.LayoutControlItem19.Size = New System.Drawing.Size(270, 26)
        Me.LayoutControlItem19.Text = "County:"
        Me.LayoutControlItem19.TextSize = New System.Drawing.Size(89, 15)
        '
        'LayoutControlItem20
        '
        Me.LayoutControlItem20.Control = Me.txtChildBirthCity
        Me.LayoutControlItem20.CustomizationFormText = "City:"
        Me.LayoutControlItem20.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem20.Name = "txtChildBirthCityitem"
        Me.LayoutControlItem20.Size = New System.Drawing.Size(270, 26)
        Me.LayoutControlItem20.Text = "City:"
        Me.LayoutControlItem20.TextSize = New System.Drawing.Size(89, 15)
        '
        'LayoutControlGroup4
        '
        Me.LayoutControlGroup4.CustomizationFormText = "LayoutControlGroup4"
        Me.LayoutControlGroup4.GroupBordersVisible = false
        Me.LayoutControlGroup4.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem3, Me.LayoutControlItem5})
        Me.LayoutControlGroup4.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup4.Name = "LayoutControlGroup4"
        Me.LayoutControlGroup4.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignLocal
        Me.LayoutControlGroup4.Size = New System.Drawing.Size(450, 52)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.txtChildName
        Me.LayoutControlItem3.CustomizationFormText = "Name:"
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem3.Name = "txtChildNameitem"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(450, 26)
        Me.LayoutControlItem3.Text = "Name:"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(45, 15)
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.txtChildAddress
        Me.LayoutControlItem5.CustomizationFormText = "Address:"
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem5.Name = "txtChildAddressitem"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(450, 26)
        Me.LayoutControlItem5.Text = "Address:"
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(45, 15)
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.txtChildSSN
        Me.LayoutControlItem6.CustomizationFormText = "SSN:"
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 124)
        Me.LayoutControlItem6.Name = "txtChildSSNitem"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(174, 46)
        Me.LayoutControlItem6.Text = "SSN:"
        Me.LayoutControlItem6.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.LayoutControlItem6.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(24, 15)
        Me.LayoutControlItem6.TextToControlDistance = 5
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.dtChildDOB
        Me.LayoutControlItem7.CustomizationFormText = "Date of Birth:"
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 170)
        Me.LayoutControlItem7.Name = "dtChildDOBitem"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(174, 46)
        Me.LayoutControlItem7.Text = "Date of Birth:"
        Me.LayoutControlItem7.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.LayoutControlItem7.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(69, 15)
        Me.LayoutControlItem7.TextToControlDistance = 5
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = false
        Me.EmptySpaceItem2.CustomizationFormText = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(0, 268)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(450, 102)
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem3
        '
        Me.EmptySpaceItem3.AllowHotTrack = false
        Me.EmptySpaceItem3.CustomizationFormText = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Location = New System.Drawing.Point(174, 205)
        Me.EmptySpaceItem3.Name = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Size = New System.Drawing.Size(276, 11)
        Me.EmptySpaceItem3.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlGroup5
        '
        Me.LayoutControlGroup5.CustomizationFormText = "LayoutControlGroup5"
        Me.LayoutControlGroup5.GroupBordersVisible = false
        Me.LayoutControlGroup5.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem4, Me.LayoutControlItem2})
        Me.LayoutControlGroup5.Location = New System.Drawing.Point(0, 216)
        Me.LayoutControlGroup5.Name = "LayoutControlGroup5"
        Me.LayoutControlGroup5.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignLocal
        Me.LayoutControlGroup5.Size = New System.Drawing.Size(450, 52)
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.txtChildMother
        Me.LayoutControlItem4.CustomizationFormText = "Mother:"
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem4.Name = "txtChildMotheritem"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(450, 26)
        Me.LayoutControlItem4.Text = "Mother:"
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(42, 15)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.txtChildFather
        Me.LayoutControlItem2.CustomizationFormText = "Father:"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem2.Name = "txtChildFatheritem"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(450, 26)
        Me.LayoutControlItem2.Text = "Father:"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(42, 15)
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
        Me.TabParties.AppearancePage.Header.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.TabParties.AppearancePage.Header.Options.UseFont = true
        Me.TabParties.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.TabParties.AppearancePage.HeaderActive.Options.UseFont = true
        Me.TabParties.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabParties.Location = New System.Drawing.Point(0, 0)
        Me.TabParties.LookAndFeel.SkinName = "Seven Classic"
        Me.TabParties.Name = "TabParties"
        Me.TabParties.SelectedTabPage = Me.PagePlaintiff
        Me.TabParties.Size = New System.Drawing.Size(691, 408)
        Me.TabParties.TabIndex = 0
        Me.TabParties.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.PagePlaintiff, Me.PageDefendant, Me.PageCaretaker})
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
        Me.btnSwapPlaintiff.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.btnSwapPlaintiff.Appearance.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnSwapPlaintiff.Appearance.Options.UseFont = true
        Me.btnSwapPlaintiff.ImageOptions.Image = My.Resources.Resources.arrow_refresh
        Me.btnSwapPlaintiff.Location = New System.Drawing.Point(9, 281)
        Me.btnSwapPlaintiff.Name = "btnSwapPlaintiff"
        Me.btnSwapPlaintiff.Size = New System.Drawing.Size(194, 29)
        ToolTipTitleItem7.Appearance.Image = My.Resources.Resources.arrow_refresh
        ToolTipTitleItem7.Appearance.Options.UseImage = true
        ToolTipTitleItem7.ImageOptions.Image = My.Resources.Resources.arrow_refresh
        ToolTipTitleItem7.Text = "Swap Plaintiff && Defendant"
        ToolTipItem7.LeftIndent = 6
        ToolTipItem7.Text = "Changes the plaintiff to the defendant and the defendant to the plaintiff. "
        SuperToolTip7.Items.Add(ToolTipTitleItem7)
        SuperToolTip7.Items.Add(ToolTipItem7)
        Me.btnSwapPlaintiff.SuperTip = SuperToolTip7
        Me.btnSwapPlaintiff.TabIndex = 14
    End Sub


End Class
