Partial Class frmRIDivorce
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRIDivorce))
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
        Dim EditorButtonImageOptions3 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions4 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject13 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject14 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject15 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject16 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.LabelControl26.Name = "LabelControl26"
        Me.LabelControl26.Size = New System.Drawing.Size(32, 15)
        Me.LabelControl26.TabIndex = 6
        Me.LabelControl26.Text = "Email:"
        '
        'txtCaretakerPhone
        '
        Me.txtCaretakerPhone.Location = New System.Drawing.Point(60, 63)
        Me.txtCaretakerPhone.Name = "txtCaretakerPhone"
        Me.txtCaretakerPhone.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCaretakerPhone.Properties.Appearance.Options.UseFont = True
        Me.txtCaretakerPhone.Size = New System.Drawing.Size(132, 22)
        Me.txtCaretakerPhone.TabIndex = 5
        '
        'LabelControl27
        '
        Me.LabelControl27.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl27.Appearance.Options.UseFont = True
        Me.LabelControl27.Location = New System.Drawing.Point(9, 66)
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Size = New System.Drawing.Size(37, 15)
        Me.LabelControl27.TabIndex = 4
        Me.LabelControl27.Text = "Phone:"
        '
        'LabelControl28
        '
        Me.LabelControl28.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl28.Appearance.Options.UseFont = True
        Me.LabelControl28.Location = New System.Drawing.Point(9, 38)
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Size = New System.Drawing.Size(45, 15)
        Me.LabelControl28.TabIndex = 2
        Me.LabelControl28.Text = "Address:"
        '
        'txtCaretakerAddress
        '
        Me.txtCaretakerAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCaretakerAddress.Location = New System.Drawing.Point(60, 35)
        Me.txtCaretakerAddress.Name = "txtCaretakerAddress"
        Me.txtCaretakerAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCaretakerAddress.Properties.Appearance.Options.UseFont = True
        Me.txtCaretakerAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtCaretakerAddress.Properties.ReadOnly = True
        Me.txtCaretakerAddress.Size = New System.Drawing.Size(625, 22)
        ToolTipTitleItem1.Text = "Party Address"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "Click to enter or edit the address of the party."
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.txtCaretakerAddress.SuperTip = SuperToolTip1
        Me.txtCaretakerAddress.TabIndex = 3
        '
        'txtCaretakerName
        '
        Me.txtCaretakerName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCaretakerName.Location = New System.Drawing.Point(60, 7)
        Me.txtCaretakerName.Name = "txtCaretakerName"
        Me.txtCaretakerName.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCaretakerName.Properties.Appearance.Options.UseFont = True
        EditorButtonImageOptions3.Image = CType(resources.GetObject("EditorButtonImageOptions17.Image"), System.Drawing.Image)
        ToolTipTitleItem2.Text = "Choose Existing Party"
        ToolTipItem2.Appearance.Image = My.Resources.Resources.group
        ToolTipItem2.Appearance.Options.UseImage = True
        ToolTipItem2.ImageOptions.Image = My.Resources.Resources.group
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "Click to choose a party you've entered previously."
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.txtCaretakerName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", Nothing, SuperToolTip2, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtCaretakerName.Properties.ReadOnly = True
        Me.txtCaretakerName.Size = New System.Drawing.Size(625, 22)
        ToolTipTitleItem3.Text = "Party Name"
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "Click to enter or edit the name of the party."
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.txtCaretakerName.SuperTip = SuperToolTip3
        Me.txtCaretakerName.TabIndex = 1
        '
        'LabelControl29
        '
        Me.LabelControl29.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl29.Appearance.Options.UseFont = True
        Me.LabelControl29.Location = New System.Drawing.Point(9, 10)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(35, 15)
        Me.LabelControl29.TabIndex = 0
        Me.LabelControl29.Text = "Name:"
        '
        'WizardPageMarriage
        '
        Me.WizardPageMarriage.Controls.Add(Me.GroupBox2)
        Me.WizardPageMarriage.Controls.Add(Me.dtCaseDOD)
        Me.WizardPageMarriage.Controls.Add(Me.LabelControl36)
        Me.WizardPageMarriage.Controls.Add(Me.grpPlaceOfMarriage)
        Me.WizardPageMarriage.Controls.Add(Me.dtCaseDOM)
        Me.WizardPageMarriage.Controls.Add(Me.LabelControl35)
        Me.WizardPageMarriage.Name = "WizardPageMarriage"
        Me.WizardPageMarriage.Size = New System.Drawing.Size(691, 408)
        Me.WizardPageMarriage.Text = "Marriage Information"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.optCaseMarriedOther)
        Me.GroupBox2.Controls.Add(Me.optCaseMarriedDefendant)
        Me.GroupBox2.Controls.Add(Me.optCaseMarriedPlaintiff)
        Me.GroupBox2.Controls.Add(Me.LabelControl41)
        Me.GroupBox2.Controls.Add(Me.dtCaseDLL)
        Me.GroupBox2.Controls.Add(Me.LabelControl40)
        Me.GroupBox2.Controls.Add(Me.txtCaseMarriedLastAddress)
        Me.GroupBox2.Location = New System.Drawing.Point(261, 31)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(427, 115)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Address Parties Last Lived Together"
        '
        'optCaseMarriedOther
        '
        Me.optCaseMarriedOther.EditValue = True
        Me.optCaseMarriedOther.Location = New System.Drawing.Point(282, 50)
        Me.optCaseMarriedOther.Name = "optCaseMarriedOther"
        Me.optCaseMarriedOther.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCaseMarriedOther.Properties.Appearance.Options.UseFont = True
        Me.optCaseMarriedOther.Properties.Caption = "Other"
        Me.optCaseMarriedOther.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optCaseMarriedOther.Properties.RadioGroupIndex = 1
        Me.optCaseMarriedOther.Size = New System.Drawing.Size(75, 19)
        Me.optCaseMarriedOther.TabIndex = 4
        '
        'optCaseMarriedDefendant
        '
        Me.optCaseMarriedDefendant.Location = New System.Drawing.Point(190, 50)
        Me.optCaseMarriedDefendant.Name = "optCaseMarriedDefendant"
        Me.optCaseMarriedDefendant.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCaseMarriedDefendant.Properties.Appearance.Options.UseFont = True
        Me.optCaseMarriedDefendant.Properties.Caption = "Defendant"
        Me.optCaseMarriedDefendant.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optCaseMarriedDefendant.Properties.RadioGroupIndex = 1
        Me.optCaseMarriedDefendant.Size = New System.Drawing.Size(86, 19)
        Me.optCaseMarriedDefendant.TabIndex = 3
        Me.optCaseMarriedDefendant.TabStop = False
        '
        'optCaseMarriedPlaintiff
        '
        Me.optCaseMarriedPlaintiff.Location = New System.Drawing.Point(109, 50)
        Me.optCaseMarriedPlaintiff.Name = "optCaseMarriedPlaintiff"
        Me.optCaseMarriedPlaintiff.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCaseMarriedPlaintiff.Properties.Appearance.Options.UseFont = True
        Me.optCaseMarriedPlaintiff.Properties.Caption = "Plaintiff"
        Me.optCaseMarriedPlaintiff.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optCaseMarriedPlaintiff.Properties.RadioGroupIndex = 1
        Me.optCaseMarriedPlaintiff.Size = New System.Drawing.Size(75, 19)
        Me.optCaseMarriedPlaintiff.TabIndex = 2
        Me.optCaseMarriedPlaintiff.TabStop = False
        '
        'LabelControl41
        '
        Me.LabelControl41.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl41.Appearance.Options.UseFont = True
        Me.LabelControl41.Location = New System.Drawing.Point(6, 53)
        Me.LabelControl41.Name = "LabelControl41"
        Me.LabelControl41.Size = New System.Drawing.Size(89, 15)
        Me.LabelControl41.TabIndex = 1
        Me.LabelControl41.Text = "Same address as:"
        '
        'dtCaseDLL
        '
        Me.dtCaseDLL.EditValue = Nothing
        Me.dtCaseDLL.Location = New System.Drawing.Point(192, 76)
        Me.dtCaseDLL.Name = "dtCaseDLL"
        Me.dtCaseDLL.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtCaseDLL.Properties.Appearance.Options.UseFont = True
        Me.dtCaseDLL.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtCaseDLL.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.dtCaseDLL.Size = New System.Drawing.Size(119, 22)
        Me.dtCaseDLL.TabIndex = 6
        '
        'LabelControl40
        '
        Me.LabelControl40.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl40.Appearance.Options.UseFont = True
        Me.LabelControl40.Location = New System.Drawing.Point(6, 79)
        Me.LabelControl40.Name = "LabelControl40"
        Me.LabelControl40.Size = New System.Drawing.Size(162, 15)
        Me.LabelControl40.TabIndex = 5
        Me.LabelControl40.Text = "Date parties last lived together:"
        '
        'txtCaseMarriedLastAddress
        '
        Me.txtCaseMarriedLastAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCaseMarriedLastAddress.Location = New System.Drawing.Point(6, 22)
        Me.txtCaseMarriedLastAddress.Name = "txtCaseMarriedLastAddress"
        Me.txtCaseMarriedLastAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCaseMarriedLastAddress.Properties.Appearance.Options.UseFont = True
        Me.txtCaseMarriedLastAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions4, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtCaseMarriedLastAddress.Properties.ReadOnly = True
        Me.txtCaseMarriedLastAddress.Size = New System.Drawing.Size(415, 22)
        Me.txtCaseMarriedLastAddress.TabIndex = 0
        '
        'dtCaseDOD
        '
        Me.dtCaseDOD.EditValue = Nothing
        Me.dtCaseDOD.Location = New System.Drawing.Point(360, 3)
        Me.dtCaseDOD.Name = "dtCaseDOD"
        Me.dtCaseDOD.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtCaseDOD.Properties.Appearance.Options.UseFont = True
        Me.dtCaseDOD.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtCaseDOD.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.dtCaseDOD.Size = New System.Drawing.Size(144, 22)
        Me.dtCaseDOD.TabIndex = 3
        '
        'LabelControl36
        '
        Me.LabelControl36.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl36.Appearance.Options.UseFont = True
        Me.LabelControl36.Location = New System.Drawing.Point(261, 6)
        Me.LabelControl36.Name = "LabelControl36"
        Me.LabelControl36.Size = New System.Drawing.Size(83, 15)
        Me.LabelControl36.TabIndex = 2
        Me.LabelControl36.Text = "Date of divorce:"
        '
        'grpPlaceOfMarriage
        '
        Me.grpPlaceOfMarriage.BackColor = System.Drawing.Color.Transparent
        Me.grpPlaceOfMarriage.Controls.Add(Me.txtCaseMarriageCounty)
        Me.grpPlaceOfMarriage.Controls.Add(Me.LabelControl39)
        Me.grpPlaceOfMarriage.Controls.Add(Me.cmbCaseMarriageState)
        Me.grpPlaceOfMarriage.Controls.Add(Me.LabelControl38)
        Me.grpPlaceOfMarriage.Controls.Add(Me.txtCaseMarriageCity)
        Me.grpPlaceOfMarriage.Controls.Add(Me.LabelControl37)
        Me.grpPlaceOfMarriage.Location = New System.Drawing.Point(3, 31)
        Me.grpPlaceOfMarriage.Name = "grpPlaceOfMarriage"
        Me.grpPlaceOfMarriage.Size = New System.Drawing.Size(252, 115)
        Me.grpPlaceOfMarriage.TabIndex = 4
        Me.grpPlaceOfMarriage.TabStop = False
        Me.grpPlaceOfMarriage.Text = "Place of Marriage"
        '
        'txtCaseMarriageCounty
        '
        Me.txtCaseMarriageCounty.Location = New System.Drawing.Point(62, 76)
        Me.txtCaseMarriageCounty.Name = "txtCaseMarriageCounty"
        Me.txtCaseMarriageCounty.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCaseMarriageCounty.Properties.Appearance.Options.UseFont = True
        Me.txtCaseMarriageCounty.Size = New System.Drawing.Size(170, 22)
        ToolTipItem4.Text = "If the parties were married outside the US, enter the name of the country here i" &
    "nstead."
        SuperToolTip4.Items.Add(ToolTipItem4)
        Me.txtCaseMarriageCounty.SuperTip = SuperToolTip4
        Me.txtCaseMarriageCounty.TabIndex = 5
        '
        'LabelControl39
        '
        Me.LabelControl39.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl39.Appearance.Options.UseFont = True
        Me.LabelControl39.Location = New System.Drawing.Point(14, 79)
        Me.LabelControl39.Name = "LabelControl39"
        Me.LabelControl39.Size = New System.Drawing.Size(42, 15)
        Me.LabelControl39.TabIndex = 4
        Me.LabelControl39.Text = "County:"
        '
        'cmbCaseMarriageState
        '
        Me.cmbCaseMarriageState.Location = New System.Drawing.Point(62, 48)
        Me.cmbCaseMarriageState.Name = "cmbCaseMarriageState"
        Me.cmbCaseMarriageState.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCaseMarriageState.Properties.Appearance.Options.UseFont = True
        Me.cmbCaseMarriageState.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(CType(2, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.cmbCaseMarriageState.Size = New System.Drawing.Size(170, 22)
        Me.cmbCaseMarriageState.TabIndex = 3
        '
        'LabelControl38
        '
        Me.LabelControl38.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl38.Appearance.Options.UseFont = True
        Me.LabelControl38.Location = New System.Drawing.Point(14, 51)
        Me.LabelControl38.Name = "LabelControl38"
        Me.LabelControl38.Size = New System.Drawing.Size(29, 15)
        Me.LabelControl38.TabIndex = 2
        Me.LabelControl38.Text = "State:"
        '
        'txtCaseMarriageCity
        '
        Me.txtCaseMarriageCity.Location = New System.Drawing.Point(62, 20)
        Me.txtCaseMarriageCity.Name = "txtCaseMarriageCity"
        Me.txtCaseMarriageCity.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCaseMarriageCity.Properties.Appearance.Options.UseFont = True
        Me.txtCaseMarriageCity.Size = New System.Drawing.Size(170, 22)
        Me.txtCaseMarriageCity.TabIndex = 1
        '
        'LabelControl37
        '
        Me.LabelControl37.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl37.Appearance.Options.UseFont = True
        Me.LabelControl37.Location = New System.Drawing.Point(14, 23)
        Me.LabelControl37.Name = "LabelControl37"
        Me.LabelControl37.Size = New System.Drawing.Size(24, 15)
        Me.LabelControl37.TabIndex = 0
        Me.LabelControl37.Text = "City:"
        '
        'dtCaseDOM
        '
        Me.dtCaseDOM.EditValue = Nothing
        Me.dtCaseDOM.Location = New System.Drawing.Point(111, 3)
        Me.dtCaseDOM.Name = "dtCaseDOM"
        Me.dtCaseDOM.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtCaseDOM.Properties.Appearance.Options.UseFont = True
        Me.dtCaseDOM.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtCaseDOM.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.dtCaseDOM.Size = New System.Drawing.Size(144, 22)
        Me.dtCaseDOM.TabIndex = 1
        '
        'LabelControl35
        '
        Me.LabelControl35.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl35.Appearance.Options.UseFont = True
        Me.LabelControl35.Location = New System.Drawing.Point(3, 6)
        Me.LabelControl35.Name = "LabelControl35"
        Me.LabelControl35.Size = New System.Drawing.Size(91, 15)
        Me.LabelControl35.TabIndex = 0
        Me.LabelControl35.Text = "Date of marriage:"
        '
        'tipWizard
        '
        Me.tipWizard.IsBalloon = True
        '
        'frmRIDivorce
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(751, 576)
        Me.Controls.Add(Me.CaseWizard)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(767, 608)
        Me.Name = "frmRIDivorce"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "New Case - RI/Family Law"
        CType(Me.CaseWizard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CaseWizard.ResumeLayout(False)
        Me.WizardPageCase.ResumeLayout(False)
        Me.grpCaseOptional.ResumeLayout(False)
        Me.grpCaseOptional.PerformLayout()
        CType(Me.optCaseNeither.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optCaseDefendant.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optCasePlaintiff.Properties, System.ComponentModel.ISupportInitialize).EndInit()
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
        Me.WizardPageChildren.ResumeLayout(False)
        CType(Me.PanelChildrenConvertedLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelChildrenConvertedLayout.ResumeLayout(False)
        CType(Me.txtChildFather.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChildName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChildMother.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChildAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChildSSN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtChildDOB.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtChildDOB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optOtherAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optCaretakerAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optDefendantAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optPlaintiffAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optChildFemale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optChildMale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbChildBirthState.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChildBirthCountry.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChildBirthCounty.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChildBirthCity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardPageParties.ResumeLayout(False)
        CType(Me.TabParties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabParties.ResumeLayout(False)
        Me.PagePlaintiff.ResumeLayout(False)
        Me.PagePlaintiff.PerformLayout()
        CType(Me.chkPlaintiffSameAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPartyGender.ResumeLayout(False)
        CType(Me.optPlaintiffFemale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optPlaintiffMale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtPlaintiffDOB.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtPlaintiffDOB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPlaintiffSSN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPlaintiffEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPlaintiffPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPlaintiffAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPlaintiffName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPlaintiffAttorney.ResumeLayout(False)
        CType(Me.txtPlaintiffAttorney.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PageDefendant.ResumeLayout(False)
        Me.PageDefendant.PerformLayout()
        CType(Me.chkDefendantSameAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDefendantGender.ResumeLayout(False)
        CType(Me.optDefendantFemale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optDefendantMale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDefendantDOB.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDefendantDOB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDefendantSSN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDefendantEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDefendantPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDefendantAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDefendantName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDefendantAttorney.ResumeLayout(False)
        CType(Me.txtDefendantAttorney.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PageCaretaker.ResumeLayout(False)
        Me.PageCaretaker.PerformLayout()
        Me.grpCaretakerGender.ResumeLayout(False)
        CType(Me.optCaretakerFemale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optCaretakerMale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtCaretakerDOB.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtCaretakerDOB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaretakerSSN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaretakerEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaretakerPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaretakerAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaretakerName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardPageMarriage.ResumeLayout(False)
        Me.WizardPageMarriage.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.optCaseMarriedOther.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optCaseMarriedDefendant.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optCaseMarriedPlaintiff.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtCaseDLL.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtCaseDLL.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaseMarriedLastAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtCaseDOD.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtCaseDOD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPlaceOfMarriage.ResumeLayout(False)
        Me.grpPlaceOfMarriage.PerformLayout()
        CType(Me.txtCaseMarriageCounty.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCaseMarriageState.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaseMarriageCity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtCaseDOM.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtCaseDOM.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
