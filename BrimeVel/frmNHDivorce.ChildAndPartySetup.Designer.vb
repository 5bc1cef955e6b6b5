Partial Class frmNHDivorce
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions3 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNHDivorce))
        Dim SerializableAppearanceObject21 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject26 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject22 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject23 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions8 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject33 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject34 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject35 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject36 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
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
        Dim ToolTipTitleItem11 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem11 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip12 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem12 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.lstChildren)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.txtChildName)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.txtChildAddress)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.btnClearFields)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.txtChildSSN)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.btnDeleteChild)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.optOtherAddress)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.optDefendantAddress)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.optPlaintiffAddress)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.cmbChildBirthState)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.txtChildBirthCountry)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.txtChildBirthCounty)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.txtChildBirthCity)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.btnSaveChild)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.optChildFemale)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.optChildMale)
        Me.PanelChildrenConvertedLayout.Controls.Add(Me.dtChildDOB)
        Me.PanelChildrenConvertedLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelChildrenConvertedLayout.Location = New System.Drawing.Point(0, 0)
        Me.PanelChildrenConvertedLayout.Name = "PanelChildrenConvertedLayout"
        Me.PanelChildrenConvertedLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(236, 313, 395, 560)
        Me.PanelChildrenConvertedLayout.OptionsFocus.EnableAutoTabOrder = False
        Me.PanelChildrenConvertedLayout.Root = Me.LayoutControlGroup1
        Me.PanelChildrenConvertedLayout.Size = New System.Drawing.Size(691, 408)
        Me.PanelChildrenConvertedLayout.TabIndex = 0
        'lstChildren
        Me.lstChildren.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstChildren.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colName})
        Me.lstChildren.FullRowSelect = True
        Me.lstChildren.HideSelection = False
        Me.lstChildren.Location = New System.Drawing.Point(454, 2)
        Me.lstChildren.Name = "lstChildren"
        Me.lstChildren.Size = New System.Drawing.Size(235, 366)
        Me.lstChildren.TabIndex = 15
        Me.lstChildren.UseCompatibleStateImageBehavior = False
        Me.lstChildren.View = System.Windows.Forms.View.Details
        'colName
        Me.colName.Text = "Child Name"
        Me.colName.Width = 228
        'txtChildName
        Me.txtChildName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChildName.Location = New System.Drawing.Point(50, 2)
        Me.txtChildName.Name = "txtChildName"
        Me.txtChildName.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChildName.Properties.Appearance.Options.UseFont = True
        EditorButtonImageOptions3.Image = CType(resources.GetObject("EditorButtonImageOptions3.Image"), System.Drawing.Image)
        ToolTipTitleItem6.Text = "Choose Existing Party"
        ToolTipItem6.Appearance.Image = My.Resources.Resources.group
        ToolTipItem6.Appearance.Options.UseImage = True
        ToolTipItem6.ImageOptions.Image = My.Resources.Resources.group
        ToolTipItem6.LeftIndent = 6
        ToolTipItem6.Text = "Click to choose a party you've entered previously."
        SuperToolTip6.Items.Add(ToolTipTitleItem6)
        SuperToolTip6.Items.Add(ToolTipItem6)
        Me.txtChildName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject21, SerializableAppearanceObject26, SerializableAppearanceObject22, SerializableAppearanceObject23, "", Nothing, SuperToolTip6, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtChildName.Properties.ReadOnly = True
        Me.txtChildName.Size = New System.Drawing.Size(395, 22)
        Me.txtChildName.StyleController = Me.PanelChildrenConvertedLayout
        ToolTipTitleItem7.Text = "Party Name"
        ToolTipItem7.LeftIndent = 6
        ToolTipItem7.Text = "Click to enter or edit the name of the party."
        SuperToolTip7.Items.Add(ToolTipTitleItem7)
        SuperToolTip7.Items.Add(ToolTipItem7)
        Me.txtChildName.SuperTip = SuperToolTip7
        Me.txtChildName.TabIndex = 0
        'txtChildAddress
        Me.txtChildAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChildAddress.Location = New System.Drawing.Point(50, 28)
        Me.txtChildAddress.Name = "txtChildAddress"
        Me.txtChildAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChildAddress.Properties.Appearance.Options.UseFont = True
        Me.txtChildAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions8, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject33, SerializableAppearanceObject34, SerializableAppearanceObject35, SerializableAppearanceObject36, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtChildAddress.Properties.ReadOnly = True
        Me.txtChildAddress.Size = New System.Drawing.Size(395, 22)
        Me.txtChildAddress.StyleController = Me.PanelChildrenConvertedLayout
        ToolTipTitleItem8.Text = "Party Address"
        ToolTipItem8.LeftIndent = 6
        ToolTipItem8.Text = "Click to enter or edit the address of the party."
        SuperToolTip8.Items.Add(ToolTipTitleItem8)
        SuperToolTip8.Items.Add(ToolTipItem8)
        Me.txtChildAddress.SuperTip = SuperToolTip8
        Me.txtChildAddress.TabIndex = 1
        'btnClearFields
        Me.btnClearFields.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClearFields.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearFields.Appearance.Options.UseFont = True
        Me.btnClearFields.ImageOptions.Image = My.Resources.Resources.agt_action_fail_16
        Me.btnClearFields.Location = New System.Drawing.Point(2, 372)
        Me.btnClearFields.Name = "btnClearFields"
        Me.btnClearFields.Size = New System.Drawing.Size(139, 34)
        Me.btnClearFields.StyleController = Me.PanelChildrenConvertedLayout
        ToolTipTitleItem9.Appearance.Image = My.Resources.Resources.agt_action_fail_16
        ToolTipTitleItem9.Appearance.Options.UseImage = True
        ToolTipTitleItem9.ImageOptions.Image = My.Resources.Resources.agt_action_fail_16
        ToolTipTitleItem9.Text = "Clear Fields"
        ToolTipItem9.LeftIndent = 6
        ToolTipItem9.Text = "Clears the fields and canceles any changes you have made to the currently display" &
    "ed child (if any)."
        SuperToolTip9.Items.Add(ToolTipTitleItem9)
        SuperToolTip9.Items.Add(ToolTipItem9)
        Me.btnClearFields.SuperTip = SuperToolTip9
        Me.btnClearFields.TabIndex = 13
        Me.btnClearFields.Text = "Clear Fields"
        'txtChildSSN
        Me.txtChildSSN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChildSSN.EditValue = ""
        Me.txtChildSSN.Location = New System.Drawing.Point(2, 146)
        Me.txtChildSSN.Name = "txtChildSSN"
        Me.txtChildSSN.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChildSSN.Properties.Appearance.Options.UseFont = True
        Me.txtChildSSN.Properties.Mask.EditMask = "000-00-0000"
        Me.txtChildSSN.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Simple
        Me.txtChildSSN.Size = New System.Drawing.Size(169, 22)
        Me.txtChildSSN.StyleController = Me.PanelChildrenConvertedLayout
        Me.txtChildSSN.TabIndex = 7
        'btnDeleteChild
        Me.btnDeleteChild.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteChild.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteChild.Appearance.Options.UseFont = True
        Me.btnDeleteChild.ImageOptions.Image = My.Resources.Resources.cross
        Me.btnDeleteChild.Location = New System.Drawing.Point(454, 372)
        Me.btnDeleteChild.Name = "btnDeleteChild"
        Me.btnDeleteChild.Size = New System.Drawing.Size(235, 34)
        Me.btnDeleteChild.StyleController = Me.PanelChildrenConvertedLayout
        ToolTipTitleItem10.Appearance.Image = My.Resources.Resources.cross
        ToolTipTitleItem10.Appearance.Options.UseImage = True
        ToolTipTitleItem10.ImageOptions.Image = My.Resources.Resources.cross
        ToolTipTitleItem10.Text = "Delete Child"
        ToolTipItem10.LeftIndent = 6
        ToolTipItem10.Text = "Deletes the selected child (or children) permanently from this case."
        SuperToolTip10.Items.Add(ToolTipTitleItem10)
        SuperToolTip10.Items.Add(ToolTipItem10)
        Me.btnDeleteChild.SuperTip = SuperToolTip10
        Me.btnDeleteChild.TabIndex = 16
        Me.btnDeleteChild.Text = "Delete Child"
        'optOtherAddress
        Me.optOtherAddress.EditValue = True
        Me.optOtherAddress.Location = New System.Drawing.Point(364, 54)
        Me.optOtherAddress.Name = "optOtherAddress"
        Me.optOtherAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOtherAddress.Properties.Appearance.Options.UseFont = True
        Me.optOtherAddress.Properties.Caption = "Other"
        Me.optOtherAddress.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optOtherAddress.Properties.RadioGroupIndex = 1
        Me.optOtherAddress.Size = New System.Drawing.Size(81, 19)
        Me.optOtherAddress.StyleController = Me.PanelChildrenConvertedLayout
        Me.optOtherAddress.TabIndex = 4
        'optDefendantAddress
        Me.optDefendantAddress.Location = New System.Drawing.Point(190, 54)
        Me.optDefendantAddress.Name = "optDefendantAddress"
        Me.optDefendantAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDefendantAddress.Properties.Appearance.Options.UseFont = True
        Me.optDefendantAddress.Properties.Caption = "Petitioner 2 / Respondent"
        Me.optDefendantAddress.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optDefendantAddress.Properties.RadioGroupIndex = 1
        Me.optDefendantAddress.Size = New System.Drawing.Size(170, 19)
        Me.optDefendantAddress.StyleController = Me.PanelChildrenConvertedLayout
        Me.optDefendantAddress.TabIndex = 3
        Me.optDefendantAddress.TabStop = False
        'optPlaintiffAddress
        Me.optPlaintiffAddress.Location = New System.Drawing.Point(94, 54)
        Me.optPlaintiffAddress.Name = "optPlaintiffAddress"
        Me.optPlaintiffAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPlaintiffAddress.Properties.Appearance.Options.UseFont = True
        Me.optPlaintiffAddress.Properties.Caption = "Petitioner"
        Me.optPlaintiffAddress.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optPlaintiffAddress.Properties.RadioGroupIndex = 1
        Me.optPlaintiffAddress.Size = New System.Drawing.Size(92, 19)
        Me.optPlaintiffAddress.StyleController = Me.PanelChildrenConvertedLayout
        Me.optPlaintiffAddress.TabIndex = 2
        Me.optPlaintiffAddress.TabStop = False
        'cmbChildBirthState
        Me.cmbChildBirthState.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbChildBirthState.Location = New System.Drawing.Point(227, 152)
        Me.cmbChildBirthState.Name = "cmbChildBirthState"
        Me.cmbChildBirthState.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbChildBirthState.Properties.Appearance.Options.UseFont = True
        Me.cmbChildBirthState.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        Me.cmbChildBirthState.Size = New System.Drawing.Size(215, 22)
        Me.cmbChildBirthState.StyleController = Me.PanelChildrenConvertedLayout
        Me.cmbChildBirthState.TabIndex = 11
        'txtChildBirthCountry
        Me.txtChildBirthCountry.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChildBirthCountry.Location = New System.Drawing.Point(227, 178)
        Me.txtChildBirthCountry.Name = "txtChildBirthCountry"
        Me.txtChildBirthCountry.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChildBirthCountry.Properties.Appearance.Options.UseFont = True
        Me.txtChildBirthCountry.Size = New System.Drawing.Size(215, 22)
        Me.txtChildBirthCountry.StyleController = Me.PanelChildrenConvertedLayout
        Me.txtChildBirthCountry.TabIndex = 12
        'txtChildBirthCounty
        Me.txtChildBirthCounty.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChildBirthCounty.Location = New System.Drawing.Point(227, 126)
        Me.txtChildBirthCounty.Name = "txtChildBirthCounty"
        Me.txtChildBirthCounty.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChildBirthCounty.Properties.Appearance.Options.UseFont = True
        Me.txtChildBirthCounty.Size = New System.Drawing.Size(215, 22)
        Me.txtChildBirthCounty.StyleController = Me.PanelChildrenConvertedLayout
        Me.txtChildBirthCounty.TabIndex = 10
        'txtChildBirthCity
        Me.txtChildBirthCity.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChildBirthCity.Location = New System.Drawing.Point(227, 100)
        Me.txtChildBirthCity.Name = "txtChildBirthCity"
        Me.txtChildBirthCity.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChildBirthCity.Properties.Appearance.Options.UseFont = True
        Me.txtChildBirthCity.Size = New System.Drawing.Size(215, 22)
        Me.txtChildBirthCity.StyleController = Me.PanelChildrenConvertedLayout
        Me.txtChildBirthCity.TabIndex = 9
        'btnSaveChild
        Me.btnSaveChild.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveChild.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveChild.Appearance.Options.UseFont = True
        Me.btnSaveChild.ImageOptions.Image = My.Resources.Resources.disk
        Me.btnSaveChild.Location = New System.Drawing.Point(145, 372)
        Me.btnSaveChild.Name = "btnSaveChild"
        Me.btnSaveChild.Size = New System.Drawing.Size(300, 34)
        Me.btnSaveChild.StyleController = Me.PanelChildrenConvertedLayout
        ToolTipTitleItem11.Appearance.Image = My.Resources.Resources.disk
        ToolTipTitleItem11.Appearance.Options.UseImage = True
        ToolTipTitleItem11.ImageOptions.Image = My.Resources.Resources.disk
        ToolTipTitleItem11.Text = "Save Child"
        ToolTipItem11.LeftIndent = 6
        ToolTipItem11.Text = "Saves the currently displayed child."
        SuperToolTip11.Items.Add(ToolTipTitleItem11)
        SuperToolTip11.Items.Add(ToolTipItem11)
        Me.btnSaveChild.SuperTip = SuperToolTip11
        Me.btnSaveChild.TabIndex = 14
        Me.btnSaveChild.Text = "Save Child"
        'optChildFemale
        Me.optChildFemale.Location = New System.Drawing.Point(77, 100)
        Me.optChildFemale.Name = "optChildFemale"
        Me.optChildFemale.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optChildFemale.Properties.Appearance.Options.UseFont = True
        Me.optChildFemale.Properties.Caption = "Female"
        Me.optChildFemale.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optChildFemale.Properties.RadioGroupIndex = 2
        Me.optChildFemale.Size = New System.Drawing.Size(91, 19)
        Me.optChildFemale.StyleController = Me.PanelChildrenConvertedLayout
        Me.optChildFemale.TabIndex = 6
        Me.optChildFemale.TabStop = False
        'optChildMale
        Me.optChildMale.Location = New System.Drawing.Point(5, 100)
        Me.optChildMale.Name = "optChildMale"
        Me.optChildMale.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optChildMale.Properties.Appearance.Options.UseFont = True
        Me.optChildMale.Properties.Caption = "Male"
        Me.optChildMale.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optChildMale.Properties.RadioGroupIndex = 2
        Me.optChildMale.Size = New System.Drawing.Size(68, 19)
        Me.optChildMale.StyleController = Me.PanelChildrenConvertedLayout
        Me.optChildMale.TabIndex = 5
        Me.optChildMale.TabStop = False
        'dtChildDOB
        Me.dtChildDOB.EditValue = Nothing
        Me.dtChildDOB.Location = New System.Drawing.Point(2, 192)
        Me.dtChildDOB.Name = "dtChildDOB"
        Me.dtChildDOB.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtChildDOB.Properties.Appearance.Options.UseFont = True
        Me.dtChildDOB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.dtChildDOB.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtChildDOB.Size = New System.Drawing.Size(169, 22)
        Me.dtChildDOB.StyleController = Me.PanelChildrenConvertedLayout
        Me.dtChildDOB.TabIndex = 8
        'LayoutControlGroup1
        Me.LayoutControlGroup1.AppearanceGroup.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup1.AppearanceGroup.Options.UseFont = True
        Me.LayoutControlGroup1.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup1.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlGroup1.CustomizationFormText = "Root"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem5, Me.LayoutControlItem7, Me.LayoutControlItem8, Me.LayoutControlItem9, Me.LayoutControlGroup2, Me.LayoutControlGroup3, Me.LayoutControlItem11, Me.LayoutControlItem6, Me.LayoutControlItem4, Me.LayoutControlItem10, Me.SplitterItem1, Me.EmptySpaceItem1, Me.LayoutControlGroup4})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(691, 408)
        Me.LayoutControlGroup1.TextVisible = False
        'LayoutControlItem1
        Me.LayoutControlItem1.Control = Me.lstChildren
        Me.LayoutControlItem1.CustomizationFormText = "lstChildrenitem"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(452, 0)
        Me.LayoutControlItem1.Name = "lstChildrenitem"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(239, 370)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        'LayoutControlItem5
        Me.LayoutControlItem5.Control = Me.txtChildSSN
        Me.LayoutControlItem5.CustomizationFormText = "SSN:"
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 124)
        Me.LayoutControlItem5.Name = "txtChildSSNitem"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(173, 46)
        Me.LayoutControlItem5.Text = "SSN:"
        Me.LayoutControlItem5.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.LayoutControlItem5.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(24, 15)
        Me.LayoutControlItem5.TextToControlDistance = 5
        'LayoutControlItem7
        Me.LayoutControlItem7.Control = Me.optOtherAddress
        Me.LayoutControlItem7.CustomizationFormText = "optOtherAddressitem"
        Me.LayoutControlItem7.Location = New System.Drawing.Point(362, 52)
        Me.LayoutControlItem7.Name = "optOtherAddressitem"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(85, 23)
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem7.TextVisible = False
        'LayoutControlItem8
        Me.LayoutControlItem8.Control = Me.optDefendantAddress
        Me.LayoutControlItem8.CustomizationFormText = "optDefendantAddressitem"
        Me.LayoutControlItem8.Location = New System.Drawing.Point(188, 52)
        Me.LayoutControlItem8.Name = "optDefendantAddressitem"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(174, 23)
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = False
        'LayoutControlItem9
        Me.LayoutControlItem9.Control = Me.optPlaintiffAddress
        Me.LayoutControlItem9.CustomizationFormText = "Same address as:"
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 52)
        Me.LayoutControlItem9.Name = "optPlaintiffAddressitem"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(188, 23)
        Me.LayoutControlItem9.Text = "Same address as:"
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(89, 15)
        'LayoutControlGroup2
        Me.LayoutControlGroup2.CustomizationFormText = "Place of Birth"
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem12, Me.LayoutControlItem13, Me.LayoutControlItem14, Me.LayoutControlItem15})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(173, 75)
        Me.LayoutControlGroup2.Name = "grpChildPOBitem"
        Me.LayoutControlGroup2.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignLocal
        Me.LayoutControlGroup2.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(274, 141)
        Me.LayoutControlGroup2.Text = "Place of Birth"
        'LayoutControlItem12
        Me.LayoutControlItem12.Control = Me.cmbChildBirthState
        Me.LayoutControlItem12.CustomizationFormText = "State:"
        Me.LayoutControlItem12.Location = New System.Drawing.Point(0, 52)
        Me.LayoutControlItem12.Name = "cmbChildBirthStateitem"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(268, 26)
        Me.LayoutControlItem12.Text = "State:"
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(46, 15)
        'LayoutControlItem13
        Me.LayoutControlItem13.Control = Me.txtChildBirthCountry
        Me.LayoutControlItem13.CustomizationFormText = "Country:"
        Me.LayoutControlItem13.Location = New System.Drawing.Point(0, 78)
        Me.LayoutControlItem13.Name = "txtChildBirthCountryitem"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(268, 37)
        Me.LayoutControlItem13.Text = "Country:"
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(46, 15)
        'LayoutControlItem14
        Me.LayoutControlItem14.Control = Me.txtChildBirthCounty
        Me.LayoutControlItem14.CustomizationFormText = "County:"
        Me.LayoutControlItem14.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem14.Name = "txtChildBirthCountyitem"
        Me.LayoutControlItem14.Size = New System.Drawing.Size(268, 26)
        Me.LayoutControlItem14.Text = "County:"
        Me.LayoutControlItem14.TextSize = New System.Drawing.Size(46, 15)
        'LayoutControlItem15
        Me.LayoutControlItem15.Control = Me.txtChildBirthCity
        Me.LayoutControlItem15.CustomizationFormText = "City:"
        Me.LayoutControlItem15.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem15.Name = "txtChildBirthCityitem"
        Me.LayoutControlItem15.Size = New System.Drawing.Size(268, 26)
        Me.LayoutControlItem15.Text = "City:"
        Me.LayoutControlItem15.TextSize = New System.Drawing.Size(46, 15)
        'LayoutControlGroup3
        Me.LayoutControlGroup3.CustomizationFormText = "Gender"
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem16, Me.LayoutControlItem17})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 75)
        Me.LayoutControlGroup3.Name = "grpChildGenderitem"
        Me.LayoutControlGroup3.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(173, 49)
        Me.LayoutControlGroup3.Text = "Gender"
        'LayoutControlItem16
        Me.LayoutControlItem16.Control = Me.optChildFemale
        Me.LayoutControlItem16.CustomizationFormText = "optChildFemaleitem"
        Me.LayoutControlItem16.Location = New System.Drawing.Point(72, 0)
        Me.LayoutControlItem16.Name = "optChildFemaleitem"
        Me.LayoutControlItem16.Size = New System.Drawing.Size(95, 23)
        Me.LayoutControlItem16.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem16.TextVisible = False
        'LayoutControlItem17
        Me.LayoutControlItem17.Control = Me.optChildMale
        Me.LayoutControlItem17.CustomizationFormText = "optChildMaleitem"
        Me.LayoutControlItem17.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem17.Name = "optChildMaleitem"
        Me.LayoutControlItem17.Size = New System.Drawing.Size(72, 23)
        Me.LayoutControlItem17.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem17.TextVisible = False
        'LayoutControlItem11
        Me.LayoutControlItem11.Control = Me.dtChildDOB
        Me.LayoutControlItem11.CustomizationFormText = "Date of Birth:"
        Me.LayoutControlItem11.Location = New System.Drawing.Point(0, 170)
        Me.LayoutControlItem11.Name = "dtChildDOBitem"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(173, 46)
        Me.LayoutControlItem11.Text = "Date of Birth:"
        Me.LayoutControlItem11.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.LayoutControlItem11.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(69, 15)
        Me.LayoutControlItem11.TextToControlDistance = 5
        'LayoutControlItem6
        Me.LayoutControlItem6.Control = Me.btnDeleteChild
        Me.LayoutControlItem6.CustomizationFormText = "btnDeleteChilditem"
        Me.LayoutControlItem6.Location = New System.Drawing.Point(452, 370)
        Me.LayoutControlItem6.MaxSize = New System.Drawing.Size(0, 38)
        Me.LayoutControlItem6.MinSize = New System.Drawing.Size(98, 38)
        Me.LayoutControlItem6.Name = "btnDeleteChilditem"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(239, 38)
        Me.LayoutControlItem6.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        'LayoutControlItem4
        Me.LayoutControlItem4.Control = Me.btnClearFields
        Me.LayoutControlItem4.CustomizationFormText = "btnClearFieldsitem"
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 370)
        Me.LayoutControlItem4.MaxSize = New System.Drawing.Size(0, 38)
        Me.LayoutControlItem4.MinSize = New System.Drawing.Size(94, 38)
        Me.LayoutControlItem4.Name = "btnClearFieldsitem"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(143, 38)
        Me.LayoutControlItem4.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem4.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        'LayoutControlItem10
        Me.LayoutControlItem10.Control = Me.btnSaveChild
        Me.LayoutControlItem10.CustomizationFormText = "btnSaveChilditem"
        Me.LayoutControlItem10.Location = New System.Drawing.Point(143, 370)
        Me.LayoutControlItem10.MaxSize = New System.Drawing.Size(0, 38)
        Me.LayoutControlItem10.MinSize = New System.Drawing.Size(89, 38)
        Me.LayoutControlItem10.Name = "btnSaveChilditem"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(304, 38)
        Me.LayoutControlItem10.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem10.TextVisible = False
        'SplitterItem1
        Me.SplitterItem1.AllowHotTrack = True
        Me.SplitterItem1.CustomizationFormText = "SplitterItem1"
        Me.SplitterItem1.Location = New System.Drawing.Point(447, 0)
        Me.SplitterItem1.Name = "SplitterItem1"
        Me.SplitterItem1.Size = New System.Drawing.Size(5, 408)
        'EmptySpaceItem1
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.CustomizationFormText = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 216)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(447, 154)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        'LayoutControlGroup4
        Me.LayoutControlGroup4.CustomizationFormText = "LayoutControlGroup4"
        Me.LayoutControlGroup4.GroupBordersVisible = False
        Me.LayoutControlGroup4.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem2, Me.LayoutControlItem3})
        Me.LayoutControlGroup4.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup4.Name = "LayoutControlGroup4"
        Me.LayoutControlGroup4.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignLocal
        Me.LayoutControlGroup4.Size = New System.Drawing.Size(447, 52)
        'LayoutControlItem2
        Me.LayoutControlItem2.Control = Me.txtChildName
        Me.LayoutControlItem2.CustomizationFormText = "Name:"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem2.Name = "txtChildNameitem"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(447, 26)
        Me.LayoutControlItem2.Text = "Name:"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(45, 15)
        'LayoutControlItem3
        Me.LayoutControlItem3.Control = Me.txtChildAddress
        Me.LayoutControlItem3.CustomizationFormText = "Address:"
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem3.Name = "txtChildAddressitem"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(447, 26)
        Me.LayoutControlItem3.Text = "Address:"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(45, 15)
        'WizardPageParties
        Me.WizardPageParties.Controls.Add(Me.TabParties)
        Me.WizardPageParties.Name = "WizardPageParties"
        Me.WizardPageParties.Size = New System.Drawing.Size(691, 408)
        Me.WizardPageParties.Text = "Parties involved in this case"
        'TabParties
        Me.TabParties.AppearancePage.Header.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabParties.AppearancePage.Header.Options.UseFont = True
        Me.TabParties.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabParties.AppearancePage.HeaderActive.Options.UseFont = True
        Me.TabParties.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabParties.Location = New System.Drawing.Point(0, 0)
        Me.TabParties.LookAndFeel.SkinName = "Seven Classic"
        Me.TabParties.Name = "TabParties"
        Me.TabParties.SelectedTabPage = Me.PagePlaintiff
        Me.TabParties.Size = New System.Drawing.Size(691, 408)
        Me.TabParties.TabIndex = 0
        Me.TabParties.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.PagePlaintiff, Me.PageDefendant})
        'PagePlaintiff
        Me.PagePlaintiff.Controls.Add(Me.PetitionerLayoutControl)
        Me.PagePlaintiff.ImageOptions.Image = My.Resources.Resources.user_green
        Me.PagePlaintiff.ImageOptions.Padding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.PagePlaintiff.Name = "PagePlaintiff"
        Me.PagePlaintiff.Size = New System.Drawing.Size(685, 377)
        Me.PagePlaintiff.Text = "Petitioner"
        'PetitionerLayoutControl
        Me.PetitionerLayoutControl.Controls.Add(Me.txtPlaintiffPOB)
        Me.PetitionerLayoutControl.Controls.Add(Me.txtPEmployerPhone)
        Me.PetitionerLayoutControl.Controls.Add(Me.txtPEmployerAddress)
        Me.PetitionerLayoutControl.Controls.Add(Me.txtPEmployerName)
        Me.PetitionerLayoutControl.Controls.Add(Me.txtPlaintiffAttorney)
        Me.PetitionerLayoutControl.Controls.Add(Me.optPlaintiffFemale)
        Me.PetitionerLayoutControl.Controls.Add(Me.btnSwapPetitioner)
        Me.PetitionerLayoutControl.Controls.Add(Me.chkPlaintiffSameAddress)
        Me.PetitionerLayoutControl.Controls.Add(Me.optPlaintiffMale)
        Me.PetitionerLayoutControl.Controls.Add(Me.dtPlaintiffDOB)
        Me.PetitionerLayoutControl.Controls.Add(Me.txtPlaintiffSSN)
        Me.PetitionerLayoutControl.Controls.Add(Me.txtPlaintiffName)
        Me.PetitionerLayoutControl.Controls.Add(Me.txtPlaintiffAddress)
        Me.PetitionerLayoutControl.Controls.Add(Me.txtPlaintiffEmail)
        Me.PetitionerLayoutControl.Controls.Add(Me.txtPlaintiffPhone)
        Me.PetitionerLayoutControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PetitionerLayoutControl.Location = New System.Drawing.Point(0, 0)
        Me.PetitionerLayoutControl.Name = "PetitionerLayoutControl"
        Me.PetitionerLayoutControl.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(592, 393, 250, 350)
        Me.PetitionerLayoutControl.Root = Me.LayoutControlGroup5
        Me.PetitionerLayoutControl.Size = New System.Drawing.Size(685, 377)
        Me.PetitionerLayoutControl.TabIndex = 0
        Me.PetitionerLayoutControl.Text = "LayoutControl1"
        'txtPlaintiffPOB
        Me.txtPlaintiffPOB.Location = New System.Drawing.Point(493, 103)
        Me.txtPlaintiffPOB.Name = "txtPlaintiffPOB"
        Me.txtPlaintiffPOB.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPlaintiffPOB.Properties.Appearance.Options.UseFont = True
        Me.txtPlaintiffPOB.Size = New System.Drawing.Size(173, 22)
        Me.txtPlaintiffPOB.StyleController = Me.PetitionerLayoutControl
        ToolTipItem12.Text = "Place of birth (state or foreign country)"
        SuperToolTip12.Items.Add(ToolTipItem12)
        Me.txtPlaintiffPOB.SuperTip = SuperToolTip12
        Me.txtPlaintiffPOB.TabIndex = 14
        'txtPEmployerPhone
        Me.txtPEmployerPhone.Location = New System.Drawing.Point(81, 253)
        Me.txtPEmployerPhone.Name = "txtPEmployerPhone"
        Me.txtPEmployerPhone.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPEmployerPhone.Properties.Appearance.Options.UseFont = True
        Me.txtPEmployerPhone.Size = New System.Drawing.Size(251, 22)
        Me.txtPEmployerPhone.StyleController = Me.PetitionerLayoutControl
        Me.txtPEmployerPhone.TabIndex = 11
        'txtPEmployerAddress
        Me.txtPEmployerAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPEmployerAddress.Location = New System.Drawing.Point(81, 227)
        Me.txtPEmployerAddress.Name = "txtPEmployerAddress"
        Me.txtPEmployerAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPEmployerAddress.Properties.Appearance.Options.UseFont = True
    End Sub

End Class
