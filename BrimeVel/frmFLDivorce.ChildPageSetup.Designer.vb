Partial Class frmFLDivorce
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim ImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim Appearance4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim AppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim AppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim AppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip87 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem89 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim Appearance6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim AppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim AppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim AppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip88 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem76 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem90 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ImageOptions3 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim Appearance8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim AppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim AppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim AppearanceObject13 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip89 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem77 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem91 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipTitleItem78 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ImageOptions4 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim Appearance10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim AppearanceObject15 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim AppearanceObject16 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim AppearanceObject17 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip90 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem79 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem92 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipTitleItem80 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim SuperToolTip92 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem82 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem94 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ImageOptions5 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim Appearance2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim AppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim AppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim AppearanceObject18 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim ImageOptions6 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFLDivorce))
        Dim AppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim AppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim AppearanceObject14 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim AppearanceObject19 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip93 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem84 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem95 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip94 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem86 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem96 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ImageOptions8 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim Appearance12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim AppearanceObject21 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim AppearanceObject22 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim AppearanceObject23 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip95 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem87 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem97 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip97 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem88 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem98 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip98 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem91 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem99 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip101 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem93 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem100 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip103 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem101 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.cmbSameAddressList.Location = New System.Drawing.Point(94, 80)
        Me.cmbSameAddressList.Name = "cmbSameAddressList"
        Me.cmbSameAddressList.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSameAddressList.Properties.Appearance.Options.UseFont = True
        Me.cmbSameAddressList.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, True, True, ImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), Appearance4, AppearanceObject3, AppearanceObject4, AppearanceObject5, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.cmbSameAddressList.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSameAddressList.Size = New System.Drawing.Size(351, 22)
        Me.cmbSameAddressList.StyleController = Me.PanelChildrenConvertedLayout
        ToolTipItem89.Text = "If the child's address is the same as a party you've already entered, choose that" &
    " party's name from this list and the address will be automatically entered for y" &
    "ou."
        SuperToolTip87.Items.Add(ToolTipItem89)
        Me.cmbSameAddressList.SuperTip = SuperToolTip87
        Me.cmbSameAddressList.TabIndex = 3
        'txtChildAdoptedName
        Me.txtChildAdoptedName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChildAdoptedName.Location = New System.Drawing.Point(94, 28)
        Me.txtChildAdoptedName.Name = "txtChildAdoptedName"
        Me.txtChildAdoptedName.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChildAdoptedName.Properties.Appearance.Options.UseFont = True
        Me.txtChildAdoptedName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, ImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), Appearance6, AppearanceObject7, AppearanceObject8, AppearanceObject9, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtChildAdoptedName.Properties.ReadOnly = True
        Me.txtChildAdoptedName.Size = New System.Drawing.Size(351, 22)
        Me.txtChildAdoptedName.StyleController = Me.PanelChildrenConvertedLayout
        ToolTipTitleItem76.Text = "Adopted Name"
        ToolTipItem90.LeftIndent = 6
        ToolTipItem90.Text = "Click to enter the adopted name of the child, if any."
        SuperToolTip88.Items.Add(ToolTipTitleItem76)
        SuperToolTip88.Items.Add(ToolTipItem90)
        Me.txtChildAdoptedName.SuperTip = SuperToolTip88
        Me.txtChildAdoptedName.TabIndex = 1
        'cmbBirthFather
        Me.cmbBirthFather.Location = New System.Drawing.Point(78, 319)
        Me.cmbBirthFather.Name = "cmbBirthFather"
        Me.cmbBirthFather.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBirthFather.Properties.Appearance.Options.UseFont = True
        Me.cmbBirthFather.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, True, True, ImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), Appearance8, AppearanceObject11, AppearanceObject12, AppearanceObject13, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.cmbBirthFather.Properties.Sorted = True
        Me.cmbBirthFather.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBirthFather.Size = New System.Drawing.Size(364, 22)
        Me.cmbBirthFather.StyleController = Me.PanelChildrenConvertedLayout
        ToolTipTitleItem77.Text = "Birth Father"
        ToolTipItem91.LeftIndent = 6
        ToolTipItem91.Text = "Choose the birth father for this child. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
    "If the birth father is not listed, go back to the ""Parties involved in this Case" &
    """ page and enter the father."
        ToolTipTitleItem78.LeftIndent = 6
        ToolTipTitleItem78.Text = "To clear this box, click the ""X"" button."
        SuperToolTip89.Items.Add(ToolTipTitleItem77)
        SuperToolTip89.Items.Add(ToolTipItem91)
        SuperToolTip89.Items.Add(ToolTipTitleItem78)
        Me.cmbBirthFather.SuperTip = SuperToolTip89
        Me.cmbBirthFather.TabIndex = 14
        'cmbBirthMother
        Me.cmbBirthMother.Location = New System.Drawing.Point(78, 293)
        Me.cmbBirthMother.Name = "cmbBirthMother"
        Me.cmbBirthMother.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBirthMother.Properties.Appearance.Options.UseFont = True
        Me.cmbBirthMother.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, True, True, ImageOptions4, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), Appearance10, AppearanceObject15, AppearanceObject16, AppearanceObject17, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.cmbBirthMother.Properties.Sorted = True
        Me.cmbBirthMother.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBirthMother.Size = New System.Drawing.Size(364, 22)
        Me.cmbBirthMother.StyleController = Me.PanelChildrenConvertedLayout
        ToolTipTitleItem79.Text = "Birth Mother"
        ToolTipItem92.LeftIndent = 6
        ToolTipItem92.Text = "Choose the birth mother for this child. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
    "If the birth mother is not listed, go back to the ""Parties involved in this Case" &
    """ page and enter the mother."
        ToolTipTitleItem80.LeftIndent = 6
        ToolTipTitleItem80.Text = "To clear this box, click the ""X"" button."
        SuperToolTip90.Items.Add(ToolTipTitleItem79)
        SuperToolTip90.Items.Add(ToolTipItem92)
        SuperToolTip90.Items.Add(ToolTipTitleItem80)
        Me.cmbBirthMother.SuperTip = SuperToolTip90
        Me.cmbBirthMother.TabIndex = 13
        'chkCommonChild
        Me.chkCommonChild.Location = New System.Drawing.Point(5, 270)
        Me.chkCommonChild.Name = "chkCommonChild"
        Me.chkCommonChild.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCommonChild.Properties.Appearance.Options.UseFont = True
        Me.chkCommonChild.Properties.Caption = "This child is common to both parties"
        Me.chkCommonChild.Size = New System.Drawing.Size(437, 19)
        Me.chkCommonChild.StyleController = Me.PanelChildrenConvertedLayout
        ToolTipTitleItem82.Text = "Common to both parties"
        ToolTipItem94.LeftIndent = 6
        ToolTipItem94.Text = "Check this box if the child is common to both parties in this case." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
    "If the child is NOT common to both parties, you must choose " &
    "(or enter) the child's birth father."
        SuperToolTip92.Items.Add(ToolTipTitleItem82)
        SuperToolTip92.Items.Add(ToolTipItem94)
        Me.chkCommonChild.SuperTip = SuperToolTip92
        Me.chkCommonChild.TabIndex = 12
        'lstChildren
        Me.lstChildren.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstChildren.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colName})
        Me.lstChildren.FullRowSelect = True
        Me.lstChildren.HideSelection = False
        Me.lstChildren.Location = New System.Drawing.Point(454, 2)
        Me.lstChildren.Name = "lstChildren"
        Me.lstChildren.Size = New System.Drawing.Size(235, 386)
        Me.lstChildren.TabIndex = 18
        Me.lstChildren.UseCompatibleStateImageBehavior = False
        Me.lstChildren.View = System.Windows.Forms.View.Details
        'colName
        Me.colName.Text = "Child Name"
        Me.colName.Width = 228
        'txtChildName
        Me.txtChildName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChildName.Location = New System.Drawing.Point(94, 2)
        Me.txtChildName.Name = "txtChildName"
        Me.txtChildName.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChildName.Properties.Appearance.Options.UseFont = True
        ImageOptions6.Image = CType(resources.GetObject("EditorButtonImageOptions7.Image"), System.Drawing.Image)
        ToolTipTitleItem84.Text = "Choose Existing Party"
        ToolTipItem95.Appearance.Image = My.Resources.Resources.group
        ToolTipItem95.Appearance.Options.UseImage = True
        ToolTipItem95.ImageOptions.Image = My.Resources.Resources.group
        ToolTipItem95.LeftIndent = 6
        ToolTipItem95.Text = "Click to choose a party you've entered previously."
        SuperToolTip93.Items.Add(ToolTipTitleItem84)
        SuperToolTip93.Items.Add(ToolTipItem95)
        Me.txtChildName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, ImageOptions5, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), Appearance2, AppearanceObject2, AppearanceObject6, AppearanceObject18, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, ImageOptions6, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), AppearanceObject1, AppearanceObject10, AppearanceObject14, AppearanceObject19, "", Nothing, SuperToolTip93, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtChildName.Properties.ReadOnly = True
        Me.txtChildName.Size = New System.Drawing.Size(351, 22)
        Me.txtChildName.StyleController = Me.PanelChildrenConvertedLayout
        ToolTipTitleItem86.Text = "Party Name"
        ToolTipItem96.LeftIndent = 6
        ToolTipItem96.Text = "Click to enter or edit the name of the party."
        SuperToolTip94.Items.Add(ToolTipTitleItem86)
        SuperToolTip94.Items.Add(ToolTipItem96)
        Me.txtChildName.SuperTip = SuperToolTip94
        Me.txtChildName.TabIndex = 0
        'txtChildAddress
        Me.txtChildAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChildAddress.Location = New System.Drawing.Point(94, 54)
        Me.txtChildAddress.Name = "txtChildAddress"
        Me.txtChildAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChildAddress.Properties.Appearance.Options.UseFont = True
        Me.txtChildAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, ImageOptions8, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), Appearance12, AppearanceObject21, AppearanceObject22, AppearanceObject23, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtChildAddress.Properties.ReadOnly = True
        Me.txtChildAddress.Size = New System.Drawing.Size(351, 22)
        Me.txtChildAddress.StyleController = Me.PanelChildrenConvertedLayout
        ToolTipTitleItem87.Text = "Party Address"
        ToolTipItem97.LeftIndent = 6
        ToolTipItem97.Text = "Click to enter or edit the address of the party."
        SuperToolTip95.Items.Add(ToolTipTitleItem87)
        SuperToolTip95.Items.Add(ToolTipItem97)
        Me.txtChildAddress.SuperTip = SuperToolTip95
        Me.txtChildAddress.TabIndex = 2
        'btnClearChildFields
        Me.btnClearChildFields.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClearChildFields.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearChildFields.Appearance.Options.UseFont = True
        Me.btnClearChildFields.ImageOptions.Image = My.Resources.Resources.agt_action_fail_16
        Me.btnClearChildFields.Location = New System.Drawing.Point(2, 392)
        Me.btnClearChildFields.Name = "btnClearChildFields"
        Me.btnClearChildFields.Size = New System.Drawing.Size(139, 34)
        Me.btnClearChildFields.StyleController = Me.PanelChildrenConvertedLayout
        ToolTipTitleItem88.Appearance.Image = My.Resources.Resources.agt_action_fail_16
        ToolTipTitleItem88.Appearance.Options.UseImage = True
        ToolTipTitleItem88.ImageOptions.Image = My.Resources.Resources.agt_action_fail_16
        ToolTipTitleItem88.Text = "Clear Fields"
        ToolTipItem98.LeftIndent = 6
        ToolTipItem98.Text = "Clears the fields and canceles any changes you have made to the currently display" &
    "ed child (if any)."
        SuperToolTip97.Items.Add(ToolTipTitleItem88)
        SuperToolTip97.Items.Add(ToolTipItem98)
        Me.btnClearChildFields.SuperTip = SuperToolTip97
        Me.btnClearChildFields.TabIndex = 16
        Me.btnClearChildFields.Text = "Clear Fields"
        'txtChildSSN
        Me.txtChildSSN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChildSSN.EditValue = ""
        Me.txtChildSSN.Location = New System.Drawing.Point(2, 175)
        Me.txtChildSSN.Name = "txtChildSSN"
        Me.txtChildSSN.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChildSSN.Properties.Appearance.Options.UseFont = True
        Me.txtChildSSN.Properties.Mask.EditMask = "000-00-0000"
        Me.txtChildSSN.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Simple
        Me.txtChildSSN.Size = New System.Drawing.Size(169, 22)
        Me.txtChildSSN.StyleController = Me.PanelChildrenConvertedLayout
        Me.txtChildSSN.TabIndex = 6
        'btnDeleteChild
        Me.btnDeleteChild.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteChild.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteChild.Appearance.Options.UseFont = True
        Me.btnDeleteChild.ImageOptions.Image = My.Resources.Resources.cross
        Me.btnDeleteChild.Location = New System.Drawing.Point(454, 392)
        Me.btnDeleteChild.Name = "btnDeleteChild"
        Me.btnDeleteChild.Size = New System.Drawing.Size(235, 34)
        Me.btnDeleteChild.StyleController = Me.PanelChildrenConvertedLayout
        ToolTipTitleItem91.Appearance.Image = My.Resources.Resources.cross
        ToolTipTitleItem91.Appearance.Options.UseImage = True
        ToolTipTitleItem91.ImageOptions.Image = My.Resources.Resources.cross
        ToolTipTitleItem91.Text = "Delete Child"
        ToolTipItem99.LeftIndent = 6
        ToolTipItem99.Text = "Deletes the selected child (or children) permanently from this case."
        SuperToolTip98.Items.Add(ToolTipTitleItem91)
        SuperToolTip98.Items.Add(ToolTipItem99)
        Me.btnDeleteChild.SuperTip = SuperToolTip98
        Me.btnDeleteChild.TabIndex = 19
        Me.btnDeleteChild.Text = "Delete Child"
        'cmbChildBirthState
        Me.cmbChildBirthState.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbChildBirthState.Location = New System.Drawing.Point(227, 181)
        Me.cmbChildBirthState.Name = "cmbChildBirthState"
        Me.cmbChildBirthState.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbChildBirthState.Properties.Appearance.Options.UseFont = True
        Me.cmbChildBirthState.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbChildBirthState.Size = New System.Drawing.Size(215, 22)
        Me.cmbChildBirthState.StyleController = Me.PanelChildrenConvertedLayout
        Me.cmbChildBirthState.TabIndex = 10
        'txtChildBirthCountry
        Me.txtChildBirthCountry.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChildBirthCountry.Location = New System.Drawing.Point(227, 207)
        Me.txtChildBirthCountry.Name = "txtChildBirthCountry"
        Me.txtChildBirthCountry.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChildBirthCountry.Properties.Appearance.Options.UseFont = True
        Me.txtChildBirthCountry.Size = New System.Drawing.Size(215, 22)
        Me.txtChildBirthCountry.StyleController = Me.PanelChildrenConvertedLayout
        Me.txtChildBirthCountry.TabIndex = 11
        'txtChildBirthCounty
        Me.txtChildBirthCounty.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChildBirthCounty.Location = New System.Drawing.Point(227, 155)
        Me.txtChildBirthCounty.Name = "txtChildBirthCounty"
        Me.txtChildBirthCounty.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChildBirthCounty.Properties.Appearance.Options.UseFont = True
        Me.txtChildBirthCounty.Size = New System.Drawing.Size(215, 22)
        Me.txtChildBirthCounty.StyleController = Me.PanelChildrenConvertedLayout
        Me.txtChildBirthCounty.TabIndex = 9
        'txtChildBirthCity
        Me.txtChildBirthCity.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChildBirthCity.Location = New System.Drawing.Point(227, 129)
        Me.txtChildBirthCity.Name = "txtChildBirthCity"
        Me.txtChildBirthCity.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChildBirthCity.Properties.Appearance.Options.UseFont = True
        Me.txtChildBirthCity.Size = New System.Drawing.Size(215, 22)
        Me.txtChildBirthCity.StyleController = Me.PanelChildrenConvertedLayout
        Me.txtChildBirthCity.TabIndex = 8
        'btnSaveChild
        Me.btnSaveChild.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveChild.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveChild.Appearance.Options.UseFont = True
        Me.btnSaveChild.ImageOptions.Image = My.Resources.Resources.disk
        Me.btnSaveChild.Location = New System.Drawing.Point(145, 392)
        Me.btnSaveChild.Name = "btnSaveChild"
        Me.btnSaveChild.Size = New System.Drawing.Size(300, 34)
        Me.btnSaveChild.StyleController = Me.PanelChildrenConvertedLayout
        ToolTipTitleItem93.Appearance.Image = My.Resources.Resources.disk
        ToolTipTitleItem93.Appearance.Options.UseImage = True
        ToolTipTitleItem93.ImageOptions.Image = My.Resources.Resources.disk
        ToolTipTitleItem93.Text = "Save Child"
        ToolTipItem100.LeftIndent = 6
        ToolTipItem100.Text = "Saves the currently displayed child."
        SuperToolTip101.Items.Add(ToolTipTitleItem93)
        SuperToolTip101.Items.Add(ToolTipItem100)
        Me.btnSaveChild.SuperTip = SuperToolTip101
        Me.btnSaveChild.TabIndex = 17
        Me.btnSaveChild.Text = "Save Child"
        'optChildFemale
        Me.optChildFemale.Location = New System.Drawing.Point(77, 129)
        Me.optChildFemale.Name = "optChildFemale"
        Me.optChildFemale.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optChildFemale.Properties.Appearance.Options.UseFont = True
        Me.optChildFemale.Properties.Caption = "Female"
        Me.optChildFemale.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optChildFemale.Properties.RadioGroupIndex = 2
        Me.optChildFemale.Size = New System.Drawing.Size(91, 19)
        Me.optChildFemale.StyleController = Me.PanelChildrenConvertedLayout
        Me.optChildFemale.TabIndex = 5
        Me.optChildFemale.TabStop = False
        'optChildMale
        Me.optChildMale.Location = New System.Drawing.Point(5, 129)
        Me.optChildMale.Name = "optChildMale"
        Me.optChildMale.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optChildMale.Properties.Appearance.Options.UseFont = True
        Me.optChildMale.Properties.Caption = "Male"
        Me.optChildMale.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optChildMale.Properties.RadioGroupIndex = 2
        Me.optChildMale.Size = New System.Drawing.Size(68, 19)
        Me.optChildMale.StyleController = Me.PanelChildrenConvertedLayout
        Me.optChildMale.TabIndex = 4
        Me.optChildMale.TabStop = False
        'chkAdultDependant
        Me.chkAdultDependant.Location = New System.Drawing.Point(2, 348)
        Me.chkAdultDependant.Name = "chkAdultDependant"
        Me.chkAdultDependant.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAdultDependant.Properties.Appearance.Options.UseFont = True
        Me.chkAdultDependant.Properties.Caption = "This child is over 18 but still dependent on the parties"
        Me.chkAdultDependant.Size = New System.Drawing.Size(443, 19)
        Me.chkAdultDependant.StyleController = Me.PanelChildrenConvertedLayout
        ToolTipItem101.Text = "Check this box if this child is over 18 years of age, is common to both parties, " &
    "but are dependent on the parties due to mental or physical disability."
        SuperToolTip103.Items.Add(ToolTipItem101)
        Me.chkAdultDependant.SuperTip = SuperToolTip103
        Me.chkAdultDependant.TabIndex = 15
        'dtChildDOB
        Me.dtChildDOB.EditValue = Nothing
        Me.dtChildDOB.Location = New System.Drawing.Point(2, 221)
        Me.dtChildDOB.Name = "dtChildDOB"
        Me.dtChildDOB.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtChildDOB.Properties.Appearance.Options.UseFont = True
        Me.dtChildDOB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.dtChildDOB.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtChildDOB.Size = New System.Drawing.Size(169, 22)
        Me.dtChildDOB.StyleController = Me.PanelChildrenConvertedLayout
        Me.dtChildDOB.TabIndex = 7
        'LayoutControlGroup1
        Me.LayoutControlGroup1.AppearanceGroup.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup1.AppearanceGroup.Options.UseFont = True
        Me.LayoutControlGroup1.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup1.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlGroup1.CustomizationFormText = "Root"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.True
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem5, Me.LayoutControlGroup2, Me.LayoutControlGroup3, Me.LayoutControlItem11, Me.LayoutControlItem6, Me.LayoutControlItem4, Me.LayoutControlItem10, Me.SplitterItem1, Me.EmptySpaceItem1, Me.LayoutControlGroup4, Me.LayoutControlGroup11, Me.LayoutControlItem40})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(691, 428)
        Me.LayoutControlGroup1.TextVisible = False
        'LayoutControlItem1
        Me.LayoutControlItem1.Control = Me.lstChildren
        Me.LayoutControlItem1.CustomizationFormText = "lstChildrenitem"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(452, 0)
        Me.LayoutControlItem1.Name = "lstChildrenitem"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(239, 390)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        'LayoutControlItem5
        Me.LayoutControlItem5.Control = Me.txtChildSSN
        Me.LayoutControlItem5.CustomizationFormText = "SSN:"
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 153)
        Me.LayoutControlItem5.Name = "txtChildSSNitem"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(173, 46)
        Me.LayoutControlItem5.Text = "SSN:"
        Me.LayoutControlItem5.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.LayoutControlItem5.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(24, 15)
        Me.LayoutControlItem5.TextToControlDistance = 5
        'LayoutControlGroup2
        Me.LayoutControlGroup2.CustomizationFormText = "Place of Birth"
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem12, Me.LayoutControlItem13, Me.LayoutControlItem14, Me.LayoutControlItem15})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(173, 104)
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
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 104)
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
        Me.LayoutControlItem11.Location = New System.Drawing.Point(0, 199)
        Me.LayoutControlItem11.Name = "dtChildDOBitem"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(173, 46)
        Me.LayoutControlItem11.Text = "Date of Birth:"
        Me.LayoutControlItem11.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.LayoutControlItem11.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(69, 15)
        Me.LayoutControlItem11.TextToControlDistance = 5
        'LayoutControlItem6
        Me.LayoutControlItem6.Control = Me.btnDeleteChild
        Me.LayoutControlItem6.CustomizationFormText = "btnDeleteChilditem"
        Me.LayoutControlItem6.Location = New System.Drawing.Point(452, 390)
        Me.LayoutControlItem6.MaxSize = New System.Drawing.Size(0, 38)
        Me.LayoutControlItem6.MinSize = New System.Drawing.Size(98, 38)
        Me.LayoutControlItem6.Name = "btnDeleteChilditem"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(239, 38)
        Me.LayoutControlItem6.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        'LayoutControlItem4
        Me.LayoutControlItem4.Control = Me.btnClearChildFields
        Me.LayoutControlItem4.CustomizationFormText = "btnClearFieldsitem"
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 390)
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
        Me.LayoutControlItem10.Location = New System.Drawing.Point(143, 390)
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
        Me.SplitterItem1.Size = New System.Drawing.Size(5, 428)
        'EmptySpaceItem1
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.CustomizationFormText = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 369)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(447, 21)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        'LayoutControlGroup4
        Me.LayoutControlGroup4.CustomizationFormText = "LayoutControlGroup4"
        Me.LayoutControlGroup4.GroupBordersVisible = False
        Me.LayoutControlGroup4.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem2, Me.LayoutControlItem41, Me.txtChildAddressitem, Me.LayoutControlItem42})
        Me.LayoutControlGroup4.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup4.Name = "LayoutControlGroup4"
        Me.LayoutControlGroup4.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignLocal
        Me.LayoutControlGroup4.Size = New System.Drawing.Size(447, 104)
        'LayoutControlItem2
        Me.LayoutControlItem2.Control = Me.txtChildName
        Me.LayoutControlItem2.CustomizationFormText = "Name:"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem2.Name = "txtChildNameitem"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(447, 26)
        Me.LayoutControlItem2.Text = "Name:"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(89, 15)
        'LayoutControlItem41
        Me.LayoutControlItem41.Control = Me.txtChildAdoptedName
        Me.LayoutControlItem41.CustomizationFormText = "Adopted Name:"
        Me.LayoutControlItem41.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem41.Name = "LayoutControlItem41"
        Me.LayoutControlItem41.Size = New System.Drawing.Size(447, 26)
        Me.LayoutControlItem41.Text = "Adopted Name:"
        Me.LayoutControlItem41.TextSize = New System.Drawing.Size(89, 15)
        'txtChildAddressitem
        Me.txtChildAddressitem.Control = Me.txtChildAddress
        Me.txtChildAddressitem.CustomizationFormText = "Address:"
        Me.txtChildAddressitem.Location = New System.Drawing.Point(0, 52)
        Me.txtChildAddressitem.Name = "txtChildAddressitem"
        Me.txtChildAddressitem.Size = New System.Drawing.Size(447, 26)
        Me.txtChildAddressitem.Text = "Address:"
    End Sub
End Class
