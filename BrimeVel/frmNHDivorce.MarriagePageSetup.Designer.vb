Partial Class frmNHDivorce
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNHDivorce))
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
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
        Dim EditorButtonImageOptions3 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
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
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.chkDefendantSameAddress.Properties.Caption = "Same address as the first petitioner"
        Me.chkDefendantSameAddress.Size = New System.Drawing.Size(664, 19)
        Me.chkDefendantSameAddress.StyleController = Me.RespondentLayoutControl
        Me.chkDefendantSameAddress.TabIndex = 2
        Me.optDefendantMale.Location = New System.Drawing.Point(5, 152)
        Me.optDefendantMale.Name = "optDefendantMale"
        Me.optDefendantMale.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDefendantMale.Properties.Appearance.Options.UseFont = True
        Me.optDefendantMale.Properties.Caption = "Male"
        Me.optDefendantMale.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optDefendantMale.Properties.RadioGroupIndex = 1
        Me.optDefendantMale.Size = New System.Drawing.Size(72, 19)
        Me.optDefendantMale.StyleController = Me.RespondentLayoutControl
        Me.optDefendantMale.TabIndex = 7
        Me.optDefendantMale.TabStop = False
        Me.dtDefendantDOB.EditValue = Nothing
        Me.dtDefendantDOB.Location = New System.Drawing.Point(293, 103)
        Me.dtDefendantDOB.Name = "dtDefendantDOB"
        Me.dtDefendantDOB.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDefendantDOB.Properties.Appearance.Options.UseFont = True
        Me.dtDefendantDOB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtDefendantDOB.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtDefendantDOB.Size = New System.Drawing.Size(120, 22)
        Me.dtDefendantDOB.StyleController = Me.RespondentLayoutControl
        Me.dtDefendantDOB.TabIndex = 6
        Me.txtDefendantSSN.Location = New System.Drawing.Point(78, 103)
        Me.txtDefendantSSN.Name = "txtDefendantSSN"
        Me.txtDefendantSSN.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDefendantSSN.Properties.Appearance.Options.UseFont = True
        Me.txtDefendantSSN.Properties.Mask.EditMask = "000-00-0000"
        Me.txtDefendantSSN.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Simple
        Me.txtDefendantSSN.Size = New System.Drawing.Size(135, 22)
        Me.txtDefendantSSN.StyleController = Me.RespondentLayoutControl
        Me.txtDefendantSSN.TabIndex = 5
        Me.txtDefendantName.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtDefendantName.Location = New System.Drawing.Point(78, 2)
        Me.txtDefendantName.Name = "txtDefendantName"
        Me.txtDefendantName.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDefendantName.Properties.Appearance.Options.UseFont = True
        EditorButtonImageOptions2.Image = CType(resources.GetObject("EditorButtonImageOptions13.Image"), System.Drawing.Image)
        ToolTipTitleItem1.Text = "Choose Existing Party"
        ToolTipItem1.Appearance.Image = My.Resources.Resources.group
        ToolTipItem1.Appearance.Options.UseImage = True
        ToolTipItem1.ImageOptions.Image = My.Resources.Resources.group
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "Click to choose a party you've entered previously."
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.txtDefendantName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, SuperToolTip1, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtDefendantName.Properties.ReadOnly = True
        Me.txtDefendantName.Size = New System.Drawing.Size(588, 22)
        Me.txtDefendantName.StyleController = Me.RespondentLayoutControl
        ToolTipTitleItem2.Text = "Party Name"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "Click to enter or edit the name of the party."
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.txtDefendantName.SuperTip = SuperToolTip2
        Me.txtDefendantName.TabIndex = 0
        Me.txtDefendantAddress.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtDefendantAddress.Location = New System.Drawing.Point(78, 28)
        Me.txtDefendantAddress.Name = "txtDefendantAddress"
        Me.txtDefendantAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDefendantAddress.Properties.Appearance.Options.UseFont = True
        Me.txtDefendantAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtDefendantAddress.Properties.ReadOnly = True
        Me.txtDefendantAddress.Size = New System.Drawing.Size(588, 22)
        Me.txtDefendantAddress.StyleController = Me.RespondentLayoutControl
        ToolTipTitleItem3.Text = "Party Address"
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "Click to enter or edit the address of the party."
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.txtDefendantAddress.SuperTip = SuperToolTip3
        Me.txtDefendantAddress.TabIndex = 1
        Me.txtDefendantEmail.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtDefendantEmail.Location = New System.Drawing.Point(293, 77)
        Me.txtDefendantEmail.Name = "txtDefendantEmail"
        Me.txtDefendantEmail.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDefendantEmail.Properties.Appearance.Options.UseFont = True
        Me.txtDefendantEmail.Size = New System.Drawing.Size(373, 22)
        Me.txtDefendantEmail.StyleController = Me.RespondentLayoutControl
        Me.txtDefendantEmail.TabIndex = 4
        Me.txtDefendantPhone.Location = New System.Drawing.Point(78, 77)
        Me.txtDefendantPhone.Name = "txtDefendantPhone"
        Me.txtDefendantPhone.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDefendantPhone.Properties.Appearance.Options.UseFont = True
        Me.txtDefendantPhone.Size = New System.Drawing.Size(135, 22)
        Me.txtDefendantPhone.StyleController = Me.RespondentLayoutControl
        Me.txtDefendantPhone.TabIndex = 3
        Me.LayoutControlGroup8.AppearanceGroup.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup8.AppearanceGroup.Options.UseFont = True
        Me.LayoutControlGroup8.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup8.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlGroup8.CustomizationFormText = "Root"
        Me.LayoutControlGroup8.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup8.GroupBordersVisible = False
        Me.LayoutControlGroup8.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem29, Me.LayoutControlItem30, Me.LayoutControlItem31, Me.LayoutControlItem32, Me.LayoutControlItem33, Me.LayoutControlItem34, Me.LayoutControlItem35, Me.LayoutControlItem38, Me.LayoutControlGroup9, Me.LayoutControlGroup10, Me.EmptySpaceItem7, Me.EmptySpaceItem10, Me.EmptySpaceItem6, Me.LayoutControlGroup12, Me.LayoutControlItem47})
        Me.LayoutControlGroup8.Name = "Root"
        Me.LayoutControlGroup8.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup8.Size = New System.Drawing.Size(668, 381)
        Me.LayoutControlGroup8.TextVisible = False
        Me.LayoutControlItem29.Control = Me.txtDefendantName
        Me.LayoutControlItem29.CustomizationFormText = "Name:"
        Me.LayoutControlItem29.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem29.Name = "LayoutControlItem29"
        Me.LayoutControlItem29.Size = New System.Drawing.Size(668, 26)
        Me.LayoutControlItem29.Text = "Name:"
        Me.LayoutControlItem29.TextSize = New System.Drawing.Size(73, 15)
        Me.LayoutControlItem30.Control = Me.txtDefendantAddress
        Me.LayoutControlItem30.CustomizationFormText = "Address:"
        Me.LayoutControlItem30.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem30.Name = "LayoutControlItem30"
        Me.LayoutControlItem30.Size = New System.Drawing.Size(668, 26)
        Me.LayoutControlItem30.Text = "Address:"
        Me.LayoutControlItem30.TextSize = New System.Drawing.Size(73, 15)
        Me.LayoutControlItem31.Control = Me.chkDefendantSameAddress
        Me.LayoutControlItem31.CustomizationFormText = "LayoutControlItem31"
        Me.LayoutControlItem31.Location = New System.Drawing.Point(0, 52)
        Me.LayoutControlItem31.Name = "LayoutControlItem31"
        Me.LayoutControlItem31.Size = New System.Drawing.Size(668, 23)
        Me.LayoutControlItem31.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem31.TextVisible = False
        Me.LayoutControlItem32.Control = Me.txtDefendantPhone
        Me.LayoutControlItem32.CustomizationFormText = "Phone:"
        Me.LayoutControlItem32.Location = New System.Drawing.Point(0, 75)
        Me.LayoutControlItem32.Name = "LayoutControlItem32"
        Me.LayoutControlItem32.Size = New System.Drawing.Size(215, 26)
        Me.LayoutControlItem32.Text = "Phone:"
        Me.LayoutControlItem32.TextSize = New System.Drawing.Size(73, 15)
        Me.LayoutControlItem33.Control = Me.txtDefendantEmail
        Me.LayoutControlItem33.CustomizationFormText = "Email:"
        Me.LayoutControlItem33.Location = New System.Drawing.Point(215, 75)
        Me.LayoutControlItem33.Name = "LayoutControlItem33"
        Me.LayoutControlItem33.Size = New System.Drawing.Size(453, 26)
        Me.LayoutControlItem33.Text = "Email:"
        Me.LayoutControlItem33.TextSize = New System.Drawing.Size(73, 15)
        Me.LayoutControlItem34.Control = Me.txtDefendantSSN
        Me.LayoutControlItem34.CustomizationFormText = "SSN:"
        Me.LayoutControlItem34.Location = New System.Drawing.Point(0, 101)
        Me.LayoutControlItem34.Name = "LayoutControlItem34"
        Me.LayoutControlItem34.Size = New System.Drawing.Size(215, 26)
        Me.LayoutControlItem34.Text = "SSN:"
        Me.LayoutControlItem34.TextSize = New System.Drawing.Size(73, 15)
        Me.LayoutControlItem35.Control = Me.dtDefendantDOB
        Me.LayoutControlItem35.CustomizationFormText = "Date of Birth:"
        Me.LayoutControlItem35.Location = New System.Drawing.Point(215, 101)
        Me.LayoutControlItem35.Name = "LayoutControlItem35"
        Me.LayoutControlItem35.Size = New System.Drawing.Size(200, 26)
        Me.LayoutControlItem35.Text = "Date of Birth:"
        Me.LayoutControlItem35.TextSize = New System.Drawing.Size(73, 15)
        Me.LayoutControlItem38.Control = Me.btnSwapRespondent
        Me.LayoutControlItem38.CustomizationFormText = "LayoutControlItem38"
        Me.LayoutControlItem38.Location = New System.Drawing.Point(0, 290)
        Me.LayoutControlItem38.MaxSize = New System.Drawing.Size(233, 39)
        Me.LayoutControlItem38.MinSize = New System.Drawing.Size(233, 39)
        Me.LayoutControlItem38.Name = "LayoutControlItem38"
        Me.LayoutControlItem38.Size = New System.Drawing.Size(233, 39)
        Me.LayoutControlItem38.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem38.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem38.TextVisible = False
        Me.LayoutControlGroup9.CustomizationFormText = "Gender"
        Me.LayoutControlGroup9.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem36, Me.LayoutControlItem37})
        Me.LayoutControlGroup9.Location = New System.Drawing.Point(0, 127)
        Me.LayoutControlGroup9.Name = "LayoutControlGroup9"
        Me.LayoutControlGroup9.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup9.Size = New System.Drawing.Size(147, 49)
        Me.LayoutControlGroup9.Text = "Gender"
        Me.LayoutControlItem36.Control = Me.optDefendantMale
        Me.LayoutControlItem36.CustomizationFormText = "LayoutControlItem36"
        Me.LayoutControlItem36.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem36.Name = "LayoutControlItem36"
        Me.LayoutControlItem36.Size = New System.Drawing.Size(76, 23)
        Me.LayoutControlItem36.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem36.TextVisible = False
        Me.LayoutControlItem37.Control = Me.optDefendantFemale
        Me.LayoutControlItem37.CustomizationFormText = "LayoutControlItem37"
        Me.LayoutControlItem37.Location = New System.Drawing.Point(76, 0)
        Me.LayoutControlItem37.Name = "LayoutControlItem37"
        Me.LayoutControlItem37.Size = New System.Drawing.Size(65, 23)
        Me.LayoutControlItem37.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem37.TextVisible = False
        Me.LayoutControlGroup10.CustomizationFormText = "Attorney representing this party"
        Me.LayoutControlGroup10.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem39})
        Me.LayoutControlGroup10.Location = New System.Drawing.Point(0, 329)
        Me.LayoutControlGroup10.Name = "LayoutControlGroup10"
        Me.LayoutControlGroup10.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup10.Size = New System.Drawing.Size(668, 52)
        Me.LayoutControlGroup10.Text = "Attorney representing this party"
        Me.LayoutControlItem39.Control = Me.txtDefendantAttorney
        Me.LayoutControlItem39.CustomizationFormText = "LayoutControlItem39"
        Me.LayoutControlItem39.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem39.Name = "LayoutControlItem39"
        Me.LayoutControlItem39.Size = New System.Drawing.Size(662, 26)
        Me.LayoutControlItem39.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem39.TextVisible = False
        Me.EmptySpaceItem7.AllowHotTrack = False
        Me.EmptySpaceItem7.CustomizationFormText = "EmptySpaceItem7"
        Me.EmptySpaceItem7.Location = New System.Drawing.Point(233, 290)
        Me.EmptySpaceItem7.Name = "EmptySpaceItem7"
        Me.EmptySpaceItem7.Size = New System.Drawing.Size(435, 39)
        Me.EmptySpaceItem7.TextSize = New System.Drawing.Size(0, 0)
        Me.EmptySpaceItem10.AllowHotTrack = False
        Me.EmptySpaceItem10.CustomizationFormText = "EmptySpaceItem10"
        Me.EmptySpaceItem10.Location = New System.Drawing.Point(147, 127)
        Me.EmptySpaceItem10.Name = "EmptySpaceItem10"
        Me.EmptySpaceItem10.Size = New System.Drawing.Size(521, 49)
        Me.EmptySpaceItem10.TextSize = New System.Drawing.Size(0, 0)
        Me.EmptySpaceItem6.AllowHotTrack = False
        Me.EmptySpaceItem6.CustomizationFormText = "EmptySpaceItem6"
        Me.EmptySpaceItem6.Location = New System.Drawing.Point(0, 280)
        Me.EmptySpaceItem6.Name = "EmptySpaceItem6"
        Me.EmptySpaceItem6.Size = New System.Drawing.Size(668, 10)
        Me.EmptySpaceItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlGroup12.CustomizationFormText = "Employer"
        Me.LayoutControlGroup12.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem43, Me.LayoutControlItem44, Me.LayoutControlItem45, Me.EmptySpaceItem11})
        Me.LayoutControlGroup12.Location = New System.Drawing.Point(0, 176)
        Me.LayoutControlGroup12.Name = "LayoutControlGroup12"
        Me.LayoutControlGroup12.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup12.Size = New System.Drawing.Size(668, 104)
        Me.LayoutControlGroup12.Text = "Employer"
        Me.LayoutControlItem43.Control = Me.txtDEmployerName
        Me.LayoutControlItem43.CustomizationFormText = "Name:"
        Me.LayoutControlItem43.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem43.Name = "LayoutControlItem43"
        Me.LayoutControlItem43.Size = New System.Drawing.Size(662, 26)
        Me.LayoutControlItem43.Text = "Name:"
        Me.LayoutControlItem43.TextSize = New System.Drawing.Size(73, 15)
        Me.LayoutControlItem44.Control = Me.txtDEmployerAddress
        Me.LayoutControlItem44.CustomizationFormText = "Address:"
        Me.LayoutControlItem44.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem44.Name = "LayoutControlItem44"
        Me.LayoutControlItem44.Size = New System.Drawing.Size(662, 26)
        Me.LayoutControlItem44.Text = "Address:"
        Me.LayoutControlItem44.TextSize = New System.Drawing.Size(73, 15)
        Me.LayoutControlItem45.Control = Me.txtDEmployerPhone
        Me.LayoutControlItem45.CustomizationFormText = "Phone:"
        Me.LayoutControlItem45.Location = New System.Drawing.Point(0, 52)
        Me.LayoutControlItem45.Name = "LayoutControlItem45"
        Me.LayoutControlItem45.Size = New System.Drawing.Size(331, 26)
        Me.LayoutControlItem45.Text = "Phone:"
        Me.LayoutControlItem45.TextSize = New System.Drawing.Size(73, 15)
        Me.EmptySpaceItem11.AllowHotTrack = False
        Me.EmptySpaceItem11.CustomizationFormText = "EmptySpaceItem11"
        Me.EmptySpaceItem11.Location = New System.Drawing.Point(331, 52)
        Me.EmptySpaceItem11.Name = "EmptySpaceItem11"
        Me.EmptySpaceItem11.Size = New System.Drawing.Size(331, 26)
        Me.EmptySpaceItem11.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem47.Control = Me.txtDefendantPOB
        Me.LayoutControlItem47.CustomizationFormText = "Place of Birth"
        Me.LayoutControlItem47.Location = New System.Drawing.Point(415, 101)
        Me.LayoutControlItem47.Name = "LayoutControlItem47"
        Me.LayoutControlItem47.Size = New System.Drawing.Size(253, 26)
        Me.LayoutControlItem47.Text = "Place of Birth:"
        Me.LayoutControlItem47.TextSize = New System.Drawing.Size(73, 15)
        Me.WizardPageMarriage.Controls.Add(Me.GroupBox2)
        Me.WizardPageMarriage.Controls.Add(Me.grpPlaceOfMarriage)
        Me.WizardPageMarriage.Controls.Add(Me.dtCaseDOM)
        Me.WizardPageMarriage.Controls.Add(Me.LabelControl35)
        Me.WizardPageMarriage.Name = "WizardPageMarriage"
        Me.WizardPageMarriage.Size = New System.Drawing.Size(691, 408)
        Me.WizardPageMarriage.Text = "Marriage Information"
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
        Me.optCaseMarriedOther.Location = New System.Drawing.Point(361, 50)
        Me.optCaseMarriedOther.Name = "optCaseMarriedOther"
        Me.optCaseMarriedOther.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCaseMarriedOther.Properties.Appearance.Options.UseFont = True
        Me.optCaseMarriedOther.Properties.Caption = "Other"
        Me.optCaseMarriedOther.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optCaseMarriedOther.Properties.RadioGroupIndex = 1
        Me.optCaseMarriedOther.Size = New System.Drawing.Size(66, 19)
        Me.optCaseMarriedOther.TabIndex = 4
        Me.optCaseMarriedOther.TabStop = False
        Me.optCaseMarriedDefendant.Location = New System.Drawing.Point(182, 50)
        Me.optCaseMarriedDefendant.Name = "optCaseMarriedDefendant"
        Me.optCaseMarriedDefendant.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCaseMarriedDefendant.Properties.Appearance.Options.UseFont = True
        Me.optCaseMarriedDefendant.Properties.Caption = "Petitioner 2 / Respondent"
        Me.optCaseMarriedDefendant.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optCaseMarriedDefendant.Properties.RadioGroupIndex = 1
        Me.optCaseMarriedDefendant.Size = New System.Drawing.Size(158, 19)
        Me.optCaseMarriedDefendant.TabIndex = 3
        Me.optCaseMarriedDefendant.TabStop = False
        Me.optCaseMarriedPlaintiff.Location = New System.Drawing.Point(101, 50)
        Me.optCaseMarriedPlaintiff.Name = "optCaseMarriedPlaintiff"
        Me.optCaseMarriedPlaintiff.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCaseMarriedPlaintiff.Properties.Appearance.Options.UseFont = True
        Me.optCaseMarriedPlaintiff.Properties.Caption = "Petitioner"
        Me.optCaseMarriedPlaintiff.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optCaseMarriedPlaintiff.Properties.RadioGroupIndex = 1
        Me.optCaseMarriedPlaintiff.Size = New System.Drawing.Size(75, 19)
        Me.optCaseMarriedPlaintiff.TabIndex = 2
        Me.optCaseMarriedPlaintiff.TabStop = False
        Me.LabelControl41.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl41.Appearance.Options.UseFont = True
        Me.LabelControl41.Location = New System.Drawing.Point(6, 53)
        Me.LabelControl41.Name = "LabelControl41"
        Me.LabelControl41.Size = New System.Drawing.Size(89, 15)
        Me.LabelControl41.TabIndex = 1
        Me.LabelControl41.Text = "Same address as:"
        Me.dtCaseDLL.EditValue = Nothing
        Me.dtCaseDLL.Location = New System.Drawing.Point(190, 76)
        Me.dtCaseDLL.Name = "dtCaseDLL"
        Me.dtCaseDLL.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtCaseDLL.Properties.Appearance.Options.UseFont = True
        Me.dtCaseDLL.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtCaseDLL.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtCaseDLL.Size = New System.Drawing.Size(119, 22)
        Me.dtCaseDLL.TabIndex = 6
        Me.LabelControl40.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl40.Appearance.Options.UseFont = True
        Me.LabelControl40.Location = New System.Drawing.Point(6, 79)
        Me.LabelControl40.Name = "LabelControl40"
        Me.LabelControl40.Size = New System.Drawing.Size(162, 15)
        Me.LabelControl40.TabIndex = 5
        Me.LabelControl40.Text = "Date parties last lived together:"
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
        Me.txtCaseMarriageCounty.Location = New System.Drawing.Point(62, 76)
        Me.txtCaseMarriageCounty.Name = "txtCaseMarriageCounty"
        Me.txtCaseMarriageCounty.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCaseMarriageCounty.Properties.Appearance.Options.UseFont = True
        Me.txtCaseMarriageCounty.Size = New System.Drawing.Size(170, 22)
        ToolTipItem4.Text = "If the parties were married outside the US, enter the name of the country here in" &
    "stead."
        SuperToolTip4.Items.Add(ToolTipItem4)
        Me.txtCaseMarriageCounty.SuperTip = SuperToolTip4
        Me.txtCaseMarriageCounty.TabIndex = 5
        Me.LabelControl39.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl39.Appearance.Options.UseFont = True
        Me.LabelControl39.Location = New System.Drawing.Point(14, 79)
        Me.LabelControl39.Name = "LabelControl39"
        Me.LabelControl39.Size = New System.Drawing.Size(42, 15)
        Me.LabelControl39.TabIndex = 4
        Me.LabelControl39.Text = "County:"
        Me.cmbCaseMarriageState.Location = New System.Drawing.Point(62, 48)
        Me.cmbCaseMarriageState.Name = "cmbCaseMarriageState"
        Me.cmbCaseMarriageState.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCaseMarriageState.Properties.Appearance.Options.UseFont = True
        Me.cmbCaseMarriageState.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Close)})
        Me.cmbCaseMarriageState.Size = New System.Drawing.Size(170, 22)
        Me.cmbCaseMarriageState.TabIndex = 3
        Me.LabelControl38.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl38.Appearance.Options.UseFont = True
        Me.LabelControl38.Location = New System.Drawing.Point(14, 51)
        Me.LabelControl38.Name = "LabelControl38"
        Me.LabelControl38.Size = New System.Drawing.Size(29, 15)
        Me.LabelControl38.TabIndex = 2
        Me.LabelControl38.Text = "State:"
        Me.txtCaseMarriageCity.Location = New System.Drawing.Point(62, 20)
        Me.txtCaseMarriageCity.Name = "txtCaseMarriageCity"
        Me.txtCaseMarriageCity.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCaseMarriageCity.Properties.Appearance.Options.UseFont = True
        Me.txtCaseMarriageCity.Size = New System.Drawing.Size(170, 22)
        Me.txtCaseMarriageCity.TabIndex = 1
        Me.LabelControl37.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl37.Appearance.Options.UseFont = True
        Me.LabelControl37.Location = New System.Drawing.Point(14, 23)
        Me.LabelControl37.Name = "LabelControl37"
        Me.LabelControl37.Size = New System.Drawing.Size(24, 15)
        Me.LabelControl37.TabIndex = 0
        Me.LabelControl37.Text = "City:"
        Me.dtCaseDOM.EditValue = Nothing
        Me.dtCaseDOM.Location = New System.Drawing.Point(111, 3)
        Me.dtCaseDOM.Name = "dtCaseDOM"
        Me.dtCaseDOM.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtCaseDOM.Properties.Appearance.Options.UseFont = True
        Me.dtCaseDOM.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtCaseDOM.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtCaseDOM.Size = New System.Drawing.Size(144, 22)
        Me.dtCaseDOM.TabIndex = 1
        Me.LabelControl35.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl35.Appearance.Options.UseFont = True
        Me.LabelControl35.Location = New System.Drawing.Point(3, 6)
        Me.LabelControl35.Name = "LabelControl35"
        Me.LabelControl35.Size = New System.Drawing.Size(91, 15)
        Me.LabelControl35.TabIndex = 0
        Me.LabelControl35.Text = "Date of marriage:"
        Me.tipWizard.IsBalloon = True
        Me.SimpleButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton1.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton1.Appearance.Options.UseFont = True
        Me.SimpleButton1.ImageOptions.Image = My.Resources.Resources.arrow_refresh
        Me.SimpleButton1.Location = New System.Drawing.Point(9, 297)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(194, 29)
        ToolTipTitleItem5.Appearance.Image = My.Resources.Resources.arrow_refresh
        ToolTipTitleItem5.Appearance.Options.UseImage = True
        ToolTipTitleItem5.ImageOptions.Image = My.Resources.Resources.arrow_refresh
        ToolTipTitleItem5.Text = "Swap Petitioner && Respondent"
        ToolTipItem5.LeftIndent = 6
        ToolTipItem5.Text = "Changes the petitioner to the respondent and the respondent to the petitioner."
        SuperToolTip5.Items.Add(ToolTipTitleItem5)
        SuperToolTip5.Items.Add(ToolTipItem5)
        Me.SimpleButton1.SuperTip = SuperToolTip5
        Me.SimpleButton1.TabIndex = 17
        Me.SimpleButton1.Text = "Swap Petitioner && Respondent"
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(751, 576)
        Me.Controls.Add(Me.CaseWizard)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub

End Class
