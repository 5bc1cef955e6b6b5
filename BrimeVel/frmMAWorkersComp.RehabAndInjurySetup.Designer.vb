Partial Class frmMAWorkersComp
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMAWorkersComp))
        Dim EditorButtonImageOptions19 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject49 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject50 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject51 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject52 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip55 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem55 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem55 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip56 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem56 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem56 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions20 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject53 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject54 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject55 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject56 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip57 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem57 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem57 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip58 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem58 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem58 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip59 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem59 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem59 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip60 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem60 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem60 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        '
        'LayoutControlGroup20
        '
        Me.LayoutControlGroup20.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup20.Size = New System.Drawing.Size(685, 52)
        Me.LayoutControlGroup20.Text = "Attorney representing this party"
        '
        'LayoutControlItem63
        '
        Me.LayoutControlItem63.Control = Me.txtTPIAttorney
        Me.LayoutControlItem63.CustomizationFormText = "txtTPIAttorneyitem"
        Me.LayoutControlItem63.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem63.Name = "txtTPIAttorneyitem"
        Me.LayoutControlItem63.Size = New System.Drawing.Size(679, 26)
        Me.LayoutControlItem63.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem63.TextVisible = False
        '
        'LayoutControlGroup21
        '
        Me.LayoutControlGroup21.CustomizationFormText = "Claim Representative"
        Me.LayoutControlGroup21.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem64, Me.LayoutControlItem65, Me.LayoutControlItem66, Me.LayoutControlItem67})
        Me.LayoutControlGroup21.Location = New System.Drawing.Point(0, 104)
        Me.LayoutControlGroup21.Name = "grpTPIClaimRepitem"
        Me.LayoutControlGroup21.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup21.Size = New System.Drawing.Size(437, 127)
        Me.LayoutControlGroup21.Text = "Claim Representative"
        '
        'LayoutControlItem64
        '
        Me.LayoutControlItem64.Control = Me.txtTPIRepPhone
        Me.LayoutControlItem64.CustomizationFormText = "Phone:"
        Me.LayoutControlItem64.Location = New System.Drawing.Point(0, 75)
        Me.LayoutControlItem64.Name = "txtTPIRepPhoneitem"
        Me.LayoutControlItem64.Size = New System.Drawing.Size(431, 26)
        Me.LayoutControlItem64.Text = "Phone:"
        Me.LayoutControlItem64.TextSize = New System.Drawing.Size(96, 15)
        '
        'LayoutControlItem65
        '
        Me.LayoutControlItem65.Control = Me.txtTPIRepAddress
        Me.LayoutControlItem65.CustomizationFormText = "Address:"
        Me.LayoutControlItem65.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem65.Name = "txtTPIRepAddressitem"
        Me.LayoutControlItem65.Size = New System.Drawing.Size(431, 26)
        Me.LayoutControlItem65.Text = "Address:"
        Me.LayoutControlItem65.TextSize = New System.Drawing.Size(96, 15)
        '
        'LayoutControlItem66
        '
        Me.LayoutControlItem66.Control = Me.txtTPIRepName
        Me.LayoutControlItem66.CustomizationFormText = "Name:"
        Me.LayoutControlItem66.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem66.Name = "txtTPIRepNameitem"
        Me.LayoutControlItem66.Size = New System.Drawing.Size(431, 26)
        Me.LayoutControlItem66.Text = "Name:"
        Me.LayoutControlItem66.TextSize = New System.Drawing.Size(96, 15)
        '
        'LayoutControlItem67
        '
        Me.LayoutControlItem67.Control = Me.chkTPIRepSameAddress
        Me.LayoutControlItem67.CustomizationFormText = "chkTPIRepSameAddressitem"
        Me.LayoutControlItem67.Location = New System.Drawing.Point(0, 52)
        Me.LayoutControlItem67.Name = "chkTPIRepSameAddressitem"
        Me.LayoutControlItem67.Size = New System.Drawing.Size(431, 23)
        Me.LayoutControlItem67.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem67.TextVisible = False
        '
        'EmptySpaceItem12
        '
        Me.EmptySpaceItem12.AllowHotTrack = False
        Me.EmptySpaceItem12.CustomizationFormText = "EmptySpaceItem12"
        Me.EmptySpaceItem12.Location = New System.Drawing.Point(0, 231)
        Me.EmptySpaceItem12.Name = "EmptySpaceItem12"
        Me.EmptySpaceItem12.Size = New System.Drawing.Size(685, 95)
        Me.EmptySpaceItem12.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem13
        '
        Me.EmptySpaceItem13.AllowHotTrack = False
        Me.EmptySpaceItem13.CustomizationFormText = "EmptySpaceItem13"
        Me.EmptySpaceItem13.Location = New System.Drawing.Point(437, 104)
        Me.EmptySpaceItem13.Name = "EmptySpaceItem13"
        Me.EmptySpaceItem13.Size = New System.Drawing.Size(248, 127)
        Me.EmptySpaceItem13.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem14
        '
        Me.EmptySpaceItem14.AllowHotTrack = False
        Me.EmptySpaceItem14.CustomizationFormText = "EmptySpaceItem14"
        Me.EmptySpaceItem14.Location = New System.Drawing.Point(298, 78)
        Me.EmptySpaceItem14.Name = "EmptySpaceItem14"
        Me.EmptySpaceItem14.Size = New System.Drawing.Size(387, 26)
        Me.EmptySpaceItem14.TextSize = New System.Drawing.Size(0, 0)
        '
        'pageRehab
        '
        Me.pageRehab.Controls.Add(Me.PanelVRConvertedLayout)
        Me.pageRehab.Name = "pageRehab"
        Me.pageRehab.Size = New System.Drawing.Size(685, 378)
        Me.pageRehab.Text = "Vocational Rehabilitation Provider"
        '
        'PanelVRConvertedLayout
        '
        Me.PanelVRConvertedLayout.AllowCustomization = False
        Me.PanelVRConvertedLayout.Controls.Add(Me.cmbVRName)
        Me.PanelVRConvertedLayout.Controls.Add(Me.txtVRAddress)
        Me.PanelVRConvertedLayout.Controls.Add(Me.txtVRPhone)
        Me.PanelVRConvertedLayout.Controls.Add(Me.dtVRReferral)
        Me.PanelVRConvertedLayout.Controls.Add(Me.txtVRGoal)
        Me.PanelVRConvertedLayout.Controls.Add(Me.txtVRCounselor)
        Me.PanelVRConvertedLayout.Controls.Add(Me.txtVRDOTCode)
        Me.PanelVRConvertedLayout.Controls.Add(Me.txtVRSpecialist)
        Me.PanelVRConvertedLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelVRConvertedLayout.Location = New System.Drawing.Point(0, 0)
        Me.PanelVRConvertedLayout.Name = "PanelVRConvertedLayout"
        Me.PanelVRConvertedLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Nullable(Of System.Drawing.Rectangle)(New System.Drawing.Rectangle(539, 456, 420, 350))
        Me.PanelVRConvertedLayout.Root = Me.LayoutControlGroup22
        Me.PanelVRConvertedLayout.Size = New System.Drawing.Size(685, 378)
        Me.PanelVRConvertedLayout.TabIndex = 17
        '
        'cmbVRName
        '
        Me.cmbVRName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbVRName.Location = New System.Drawing.Point(91, 2)
        Me.cmbVRName.Name = "cmbVRName"
        Me.cmbVRName.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbVRName.Properties.Appearance.Options.UseFont = True
        EditorButtonImageOptions19.Image = CType(resources.GetObject("EditorButtonImageOptions20.Image"), System.Drawing.Image)
        ToolTipTitleItem55.Text = "Choose Existing Party"
        ToolTipItem55.Appearance.Image = My.Resources.Resources.group
        ToolTipItem55.Appearance.Options.UseImage = True
        ToolTipItem55.ImageOptions.Image = My.Resources.Resources.group
        ToolTipItem55.LeftIndent = 6
        ToolTipItem55.Text = "Click to choose a party you've entered previously."
        SuperToolTip55.Items.Add(ToolTipTitleItem55)
        SuperToolTip55.Items.Add(ToolTipItem55)
        Me.cmbVRName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions19, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject49, SerializableAppearanceObject50, SerializableAppearanceObject51, SerializableAppearanceObject52, "", Nothing, SuperToolTip55, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.cmbVRName.Properties.Sorted = True
        Me.cmbVRName.Size = New System.Drawing.Size(592, 22)
        Me.cmbVRName.StyleController = Me.PanelVRConvertedLayout
        ToolTipTitleItem56.Text = "Vocational Rehabilitation Provider Name"
        ToolTipItem56.LeftIndent = 6
        ToolTipItem56.Text = "Type in the provider's name, or select a previously entered vocational rehabilit" &
    "ation provider from the drop-down list."
        SuperToolTip56.Items.Add(ToolTipTitleItem56)
        SuperToolTip56.Items.Add(ToolTipItem56)
        Me.cmbVRName.SuperTip = SuperToolTip56
        Me.cmbVRName.TabIndex = 1
        '
        'txtVRAddress
        '
        Me.txtVRAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVRAddress.Location = New System.Drawing.Point(91, 28)
        Me.txtVRAddress.Name = "txtVRAddress"
        Me.txtVRAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVRAddress.Properties.Appearance.Options.UseFont = True
        Me.txtVRAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions20, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject53, SerializableAppearanceObject54, SerializableAppearanceObject55, SerializableAppearanceObject56, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtVRAddress.Properties.ReadOnly = True
        Me.txtVRAddress.Size = New System.Drawing.Size(592, 22)
        Me.txtVRAddress.StyleController = Me.PanelVRConvertedLayout
        ToolTipTitleItem57.Text = "Vocational Rehabilitation Provider Address"
        ToolTipItem57.LeftIndent = 6
        ToolTipItem57.Text = "Click to enter or edit the provider's address."
        SuperToolTip57.Items.Add(ToolTipTitleItem57)
        SuperToolTip57.Items.Add(ToolTipItem57)
        Me.txtVRAddress.SuperTip = SuperToolTip57
        Me.txtVRAddress.TabIndex = 3
        '
        'txtVRPhone
        '
        Me.txtVRPhone.Location = New System.Drawing.Point(91, 54)
        Me.txtVRPhone.Name = "txtVRPhone"
        Me.txtVRPhone.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVRPhone.Properties.Appearance.Options.UseFont = True
        Me.txtVRPhone.Size = New System.Drawing.Size(249, 22)
        Me.txtVRPhone.StyleController = Me.PanelVRConvertedLayout
        Me.txtVRPhone.TabIndex = 5
        '
        'dtVRReferral
        '
        Me.dtVRReferral.EditValue = Nothing
        Me.dtVRReferral.Location = New System.Drawing.Point(88, 184)
        Me.dtVRReferral.Name = "dtVRReferral"
        Me.dtVRReferral.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtVRReferral.Properties.Appearance.Options.UseFont = True
        Me.dtVRReferral.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtVRReferral.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtVRReferral.Size = New System.Drawing.Size(252, 22)
        Me.dtVRReferral.StyleController = Me.PanelVRConvertedLayout
        Me.dtVRReferral.TabIndex = 15
        '
        'txtVRGoal
        '
        Me.txtVRGoal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVRGoal.Location = New System.Drawing.Point(91, 80)
        Me.txtVRGoal.Name = "txtVRGoal"
        Me.txtVRGoal.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVRGoal.Properties.Appearance.Options.UseFont = True
        Me.txtVRGoal.Size = New System.Drawing.Size(592, 22)
        Me.txtVRGoal.StyleController = Me.PanelVRConvertedLayout
        Me.txtVRGoal.TabIndex = 7
        '
        'txtVRCounselor
        '
        Me.txtVRCounselor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVRCounselor.Location = New System.Drawing.Point(197, 158)
        Me.txtVRCounselor.Name = "txtVRCounselor"
        Me.txtVRCounselor.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVRCounselor.Properties.Appearance.Options.UseFont = True
        Me.txtVRCounselor.Size = New System.Drawing.Size(486, 22)
        Me.txtVRCounselor.StyleController = Me.PanelVRConvertedLayout
        Me.txtVRCounselor.TabIndex = 13
        '
        'txtVRDOTCode
        '
        Me.txtVRDOTCode.Location = New System.Drawing.Point(91, 106)
        Me.txtVRDOTCode.Name = "txtVRDOTCode"
        Me.txtVRDOTCode.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVRDOTCode.Properties.Appearance.Options.UseFont = True
        Me.txtVRDOTCode.Size = New System.Drawing.Size(249, 22)
        Me.txtVRDOTCode.StyleController = Me.PanelVRConvertedLayout
        Me.txtVRDOTCode.TabIndex = 9
        '
        'txtVRSpecialist
        '
        Me.txtVRSpecialist.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVRSpecialist.Location = New System.Drawing.Point(197, 132)
        Me.txtVRSpecialist.Name = "txtVRSpecialist"
        Me.txtVRSpecialist.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVRSpecialist.Properties.Appearance.Options.UseFont = True
        Me.txtVRSpecialist.Size = New System.Drawing.Size(486, 22)
        Me.txtVRSpecialist.StyleController = Me.PanelVRConvertedLayout
        Me.txtVRSpecialist.TabIndex = 11
        '
        'LayoutControlGroup22
        '
        Me.LayoutControlGroup22.AppearanceGroup.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup22.AppearanceGroup.Options.UseFont = True
        Me.LayoutControlGroup22.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup22.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlGroup22.CustomizationFormText = "LayoutControlGroup22"
        Me.LayoutControlGroup22.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup22.GroupBordersVisible = False
        Me.LayoutControlGroup22.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem71, Me.LayoutControlItem73, Me.LayoutControlItem75, Me.EmptySpaceItem15, Me.EmptySpaceItem18, Me.LayoutControlGroup23})
        Me.LayoutControlGroup22.Name = "LayoutControlGroup22"
        Me.LayoutControlGroup22.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup22.Size = New System.Drawing.Size(685, 378)
        Me.LayoutControlGroup22.TextVisible = False
        '
        'LayoutControlItem71
        '
        Me.LayoutControlItem71.Control = Me.dtVRReferral
        Me.LayoutControlItem71.CustomizationFormText = "Date of referral:"
        Me.LayoutControlItem71.Location = New System.Drawing.Point(0, 182)
        Me.LayoutControlItem71.Name = "dtVRReferralitem"
        Me.LayoutControlItem71.Size = New System.Drawing.Size(342, 26)
        Me.LayoutControlItem71.Text = "Date of referral:"
        Me.LayoutControlItem71.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.LayoutControlItem71.TextSize = New System.Drawing.Size(81, 15)
        Me.LayoutControlItem71.TextToControlDistance = 5
        '
        'LayoutControlItem73
        '
        Me.LayoutControlItem73.Control = Me.txtVRCounselor
        Me.LayoutControlItem73.CustomizationFormText = "Vocational Rehabilitation Counselor:"
        Me.LayoutControlItem73.Location = New System.Drawing.Point(0, 156)
        Me.LayoutControlItem73.Name = "txtVRCounseloritem"
        Me.LayoutControlItem73.Size = New System.Drawing.Size(685, 26)
        Me.LayoutControlItem73.Text = "Vocational Rehabilitation Counselor:"
        Me.LayoutControlItem73.TextSize = New System.Drawing.Size(192, 15)
        '
        'LayoutControlItem75
        '
        Me.LayoutControlItem75.Control = Me.txtVRSpecialist
        Me.LayoutControlItem75.CustomizationFormText = "Vocational Rehabilitation Specialist:"
        Me.LayoutControlItem75.Location = New System.Drawing.Point(0, 130)
        Me.LayoutControlItem75.Name = "txtVRSpecialistitem"
        Me.LayoutControlItem75.Size = New System.Drawing.Size(685, 26)
        Me.LayoutControlItem75.Text = "Vocational Rehabilitation Specialist:"
        Me.LayoutControlItem75.TextSize = New System.Drawing.Size(192, 15)
        '
        'EmptySpaceItem15
        '
        Me.EmptySpaceItem15.AllowHotTrack = False
        Me.EmptySpaceItem15.CustomizationFormText = "EmptySpaceItem15"
        Me.EmptySpaceItem15.Location = New System.Drawing.Point(0, 208)
        Me.EmptySpaceItem15.Name = "EmptySpaceItem15"
        Me.EmptySpaceItem15.Size = New System.Drawing.Size(685, 170)
        Me.EmptySpaceItem15.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem18
        '
        Me.EmptySpaceItem18.AllowHotTrack = False
        Me.EmptySpaceItem18.CustomizationFormText = "EmptySpaceItem18"
        Me.EmptySpaceItem18.Location = New System.Drawing.Point(342, 182)
        Me.EmptySpaceItem18.Name = "EmptySpaceItem18"
        Me.EmptySpaceItem18.Size = New System.Drawing.Size(343, 26)
        Me.EmptySpaceItem18.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlGroup23
        '
        Me.LayoutControlGroup23.CustomizationFormText = "LayoutControlGroup23"
        Me.LayoutControlGroup23.GroupBordersVisible = False
        Me.LayoutControlGroup23.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem68, Me.LayoutControlItem69, Me.LayoutControlItem70, Me.LayoutControlItem72, Me.LayoutControlItem74, Me.EmptySpaceItem16, Me.EmptySpaceItem17})
        Me.LayoutControlGroup23.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup23.Name = "LayoutControlGroup23"
        Me.LayoutControlGroup23.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignLocal
        Me.LayoutControlGroup23.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup23.Size = New System.Drawing.Size(685, 130)
        '
        'LayoutControlItem68
        '
        Me.LayoutControlItem68.Control = Me.cmbVRName
        Me.LayoutControlItem68.CustomizationFormText = "Name:"
        Me.LayoutControlItem68.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem68.Name = "cmbVRNameitem"
        Me.LayoutControlItem68.Size = New System.Drawing.Size(685, 26)
        Me.LayoutControlItem68.Text = "Name:"
        Me.LayoutControlItem68.TextSize = New System.Drawing.Size(86, 15)
        '
        'LayoutControlItem69
        '
        Me.LayoutControlItem69.Control = Me.txtVRAddress
        Me.LayoutControlItem69.CustomizationFormText = "Address:"
        Me.LayoutControlItem69.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem69.Name = "txtVRAddressitem"
        Me.LayoutControlItem69.Size = New System.Drawing.Size(685, 26)
        Me.LayoutControlItem69.Text = "Address:"
        Me.LayoutControlItem69.TextSize = New System.Drawing.Size(86, 15)
        '
        'LayoutControlItem70
        '
        Me.LayoutControlItem70.Control = Me.txtVRPhone
        Me.LayoutControlItem70.CustomizationFormText = "Phone:"
        Me.LayoutControlItem70.Location = New System.Drawing.Point(0, 52)
        Me.LayoutControlItem70.Name = "txtVRPhoneitem"
        Me.LayoutControlItem70.Size = New System.Drawing.Size(342, 26)
        Me.LayoutControlItem70.Text = "Phone:"
        Me.LayoutControlItem70.TextSize = New System.Drawing.Size(86, 15)
        '
        'LayoutControlItem72
        '
        Me.LayoutControlItem72.Control = Me.txtVRGoal
        Me.LayoutControlItem72.CustomizationFormText = "Vocational Goal:"
        Me.LayoutControlItem72.Location = New System.Drawing.Point(0, 78)
        Me.LayoutControlItem72.Name = "txtVRGoalitem"
        Me.LayoutControlItem72.Size = New System.Drawing.Size(685, 26)
        Me.LayoutControlItem72.Text = "Vocational Goal:"
        Me.LayoutControlItem72.TextSize = New System.Drawing.Size(86, 15)
        '
        'LayoutControlItem74
        '
        Me.LayoutControlItem74.Control = Me.txtVRDOTCode
        Me.LayoutControlItem74.CustomizationFormText = "DOT Code:"
        Me.LayoutControlItem74.Location = New System.Drawing.Point(0, 104)
        Me.LayoutControlItem74.Name = "txtVRDOTCodeitem"
        Me.LayoutControlItem74.Size = New System.Drawing.Size(342, 26)
        Me.LayoutControlItem74.Text = "DOT Code:"
        Me.LayoutControlItem74.TextSize = New System.Drawing.Size(86, 15)
        '
        'EmptySpaceItem16
        '
        Me.EmptySpaceItem16.AllowHotTrack = False
        Me.EmptySpaceItem16.CustomizationFormText = "EmptySpaceItem16"
        Me.EmptySpaceItem16.Location = New System.Drawing.Point(342, 52)
        Me.EmptySpaceItem16.Name = "EmptySpaceItem16"
        Me.EmptySpaceItem16.Size = New System.Drawing.Size(343, 26)
        Me.EmptySpaceItem16.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem17
        '
        Me.EmptySpaceItem17.AllowHotTrack = False
        Me.EmptySpaceItem17.CustomizationFormText = "EmptySpaceItem17"
        Me.EmptySpaceItem17.Location = New System.Drawing.Point(342, 104)
        Me.EmptySpaceItem17.Name = "EmptySpaceItem17"
        Me.EmptySpaceItem17.Size = New System.Drawing.Size(343, 26)
        Me.EmptySpaceItem17.TextSize = New System.Drawing.Size(0, 0)
        '
        'WizardPageInjury
        '
        Me.WizardPageInjury.Controls.Add(Me.tabInjury)
        Me.WizardPageInjury.Name = "WizardPageInjury"
        Me.WizardPageInjury.Size = New System.Drawing.Size(691, 408)
        Me.WizardPageInjury.Text = "Information about the injury"
        '
        'tabInjury
        '
        Me.tabInjury.AppearancePage.Header.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabInjury.AppearancePage.Header.Options.UseFont = True
        Me.tabInjury.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabInjury.AppearancePage.HeaderActive.Options.UseFont = True
        Me.tabInjury.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabInjury.Location = New System.Drawing.Point(0, 0)
        Me.tabInjury.LookAndFeel.SkinName = "Seven Classic"
        Me.tabInjury.Name = "tabInjury"
        Me.tabInjury.SelectedTabPage = Me.pageInjury
        Me.tabInjury.Size = New System.Drawing.Size(691, 408)
        Me.tabInjury.TabIndex = 0
        Me.tabInjury.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.pageInjury, Me.pageWitnesses, Me.pageMedicalTreatment})
        '
        'pageInjury
        '
        Me.pageInjury.Controls.Add(Me.PanelInjuryConvertedLayout)
        Me.pageInjury.Name = "pageInjury"
        Me.pageInjury.Size = New System.Drawing.Size(685, 378)
        Me.pageInjury.Text = "Injury or Exposure"
        '
        'PanelInjuryConvertedLayout
        '
        Me.PanelInjuryConvertedLayout.AllowCustomization = False
        Me.PanelInjuryConvertedLayout.Controls.Add(Me.dtInjuryWorkRelated)
        Me.PanelInjuryConvertedLayout.Controls.Add(Me.dtInjuryReported)
        Me.PanelInjuryConvertedLayout.Controls.Add(Me.dtInjuryDeath)
        Me.PanelInjuryConvertedLayout.Controls.Add(Me.dtInjuryDate)
        Me.PanelInjuryConvertedLayout.Controls.Add(Me.optInjuryReturnNo)
        Me.PanelInjuryConvertedLayout.Controls.Add(Me.optInjuryReturnYes)
        Me.PanelInjuryConvertedLayout.Controls.Add(Me.dtInjuryReturned)
        Me.PanelInjuryConvertedLayout.Controls.Add(Me.txtInjuryBodyParts)
        Me.PanelInjuryConvertedLayout.Controls.Add(Me.txtInjuryType)
        Me.PanelInjuryConvertedLayout.Controls.Add(Me.txtInjurySource)
        Me.PanelInjuryConvertedLayout.Controls.Add(Me.cmbBodyCodeC)
        Me.PanelInjuryConvertedLayout.Controls.Add(Me.cmbBodyCodeB)
        Me.PanelInjuryConvertedLayout.Controls.Add(Me.cmbBodyCodeA)
        Me.PanelInjuryConvertedLayout.Controls.Add(Me.cmbInjuryCodeC)
        Me.PanelInjuryConvertedLayout.Controls.Add(Me.cmbInjuryCodeB)
        Me.PanelInjuryConvertedLayout.Controls.Add(Me.cmbInjuryCodeA)
        Me.PanelInjuryConvertedLayout.Controls.Add(Me.dtInjuryIncapacityFifthDay)
        Me.PanelInjuryConvertedLayout.Controls.Add(Me.dtInjuryIncapacityFirstDay)
        Me.PanelInjuryConvertedLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelInjuryConvertedLayout.Location = New System.Drawing.Point(0, 0)
        Me.PanelInjuryConvertedLayout.Name = "PanelInjuryConvertedLayout"
        Me.PanelInjuryConvertedLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Nullable(Of System.Drawing.Rectangle)(New System.Drawing.Rectangle(81, 294, 430, 657))
        Me.PanelInjuryConvertedLayout.Root = Me.LayoutControlGroup24
        Me.PanelInjuryConvertedLayout.Size = New System.Drawing.Size(685, 378)
        Me.PanelInjuryConvertedLayout.TabIndex = 0
        '
        'dtInjuryWorkRelated
        '
        Me.dtInjuryWorkRelated.EditValue = Nothing
        Me.dtInjuryWorkRelated.Location = New System.Drawing.Point(165, 51)
        Me.dtInjuryWorkRelated.Name = "dtInjuryWorkRelated"
        Me.dtInjuryWorkRelated.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtInjuryWorkRelated.Properties.Appearance.Options.UseFont = True
        Me.dtInjuryWorkRelated.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtInjuryWorkRelated.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtInjuryWorkRelated.Size = New System.Drawing.Size(175, 22)
        Me.dtInjuryWorkRelated.StyleController = Me.PanelInjuryConvertedLayout
        Me.dtInjuryWorkRelated.TabIndex = 3
        '
        'dtInjuryReported
        '
        Me.dtInjuryReported.EditValue = Nothing
        Me.dtInjuryReported.Location = New System.Drawing.Point(536, 25)
        Me.dtInjuryReported.Name = "dtInjuryReported"
        Me.dtInjuryReported.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtInjuryReported.Properties.Appearance.Options.UseFont = True
        Me.dtInjuryReported.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtInjuryReported.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtInjuryReported.Size = New System.Drawing.Size(144, 22)
        Me.dtInjuryReported.StyleController = Me.PanelInjuryConvertedLayout
        Me.dtInjuryReported.TabIndex = 2
        '
        'dtInjuryDeath
        '
        Me.dtInjuryDeath.EditValue = Nothing
        Me.dtInjuryDeath.Location = New System.Drawing.Point(308, 25)
        Me.dtInjuryDeath.Name = "dtInjuryDeath"
        Me.dtInjuryDeath.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtInjuryDeath.Properties.Appearance.Options.UseFont = True
        Me.dtInjuryDeath.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtInjuryDeath.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtInjuryDeath.Size = New System.Drawing.Size(146, 22)
        Me.dtInjuryDeath.StyleController = Me.PanelInjuryConvertedLayout
        Me.dtInjuryDeath.TabIndex = 1
        '
        'dtInjuryDate
        '
        Me.dtInjuryDate.EditValue = Nothing
        Me.dtInjuryDate.Location = New System.Drawing.Point(82, 25)
        Me.dtInjuryDate.Name = "dtInjuryDate"
        Me.dtInjuryDate.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtInjuryDate.Properties.Appearance.Options.UseFont = True
        Me.dtInjuryDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtInjuryDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtInjuryDate.Size = New System.Drawing.Size(145, 22)
        Me.dtInjuryDate.StyleController = Me.PanelInjuryConvertedLayout
        Me.dtInjuryDate.TabIndex = 0
        '
        'optInjuryReturnNo
        '
        Me.optInjuryReturnNo.Location = New System.Drawing.Point(325, 103)
        Me.optInjuryReturnNo.Name = "optInjuryReturnNo"
        Me.optInjuryReturnNo.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optInjuryReturnNo.Properties.Appearance.Options.UseFont = True
        Me.optInjuryReturnNo.Properties.Caption = "No"
        Me.optInjuryReturnNo.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optInjuryReturnNo.Properties.RadioGroupIndex = 1
        Me.optInjuryReturnNo.Size = New System.Drawing.Size(221, 19)
        Me.optInjuryReturnNo.StyleController = Me.PanelInjuryConvertedLayout
        Me.optInjuryReturnNo.TabIndex = 7
        Me.optInjuryReturnNo.TabStop = False
        '
        'optInjuryReturnYes
        '
        Me.optInjuryReturnYes.Location = New System.Drawing.Point(248, 103)
        Me.optInjuryReturnYes.Name = "optInjuryReturnYes"
        Me.optInjuryReturnYes.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optInjuryReturnYes.Properties.Appearance.Options.UseFont = True
        Me.optInjuryReturnYes.Properties.Caption = "Yes"
        Me.optInjuryReturnYes.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optInjuryReturnYes.Properties.RadioGroupIndex = 1
        Me.optInjuryReturnYes.Size = New System.Drawing.Size(73, 19)
        Me.optInjuryReturnYes.StyleController = Me.PanelInjuryConvertedLayout
        Me.optInjuryReturnYes.TabIndex = 6
        Me.optInjuryReturnYes.TabStop = False
        '
        'dtInjuryReturned
        '
        Me.dtInjuryReturned.EditValue = Nothing
        Me.dtInjuryReturned.Location = New System.Drawing.Point(424, 126)
        Me.dtInjuryReturned.Name = "dtInjuryReturned"
        Me.dtInjuryReturned.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtInjuryReturned.Properties.Appearance.Options.UseFont = True
        Me.dtInjuryReturned.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtInjuryReturned.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtInjuryReturned.Size = New System.Drawing.Size(122, 22)
        Me.dtInjuryReturned.StyleController = Me.PanelInjuryConvertedLayout
        Me.dtInjuryReturned.TabIndex = 8
        '
        'txtInjuryBodyParts
        '
        Me.txtInjuryBodyParts.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtInjuryBodyParts.Location = New System.Drawing.Point(342, 199)
        Me.txtInjuryBodyParts.Name = "txtInjuryBodyParts"
        Me.txtInjuryBodyParts.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInjuryBodyParts.Properties.Appearance.Options.UseFont = True
        Me.txtInjuryBodyParts.Size = New System.Drawing.Size(338, 22)
        Me.txtInjuryBodyParts.StyleController = Me.PanelInjuryConvertedLayout
        Me.txtInjuryBodyParts.TabIndex = 14
        '
        'txtInjuryType
        '
        Me.txtInjuryType.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtInjuryType.Location = New System.Drawing.Point(5, 199)
        Me.txtInjuryType.Name = "txtInjuryType"
        Me.txtInjuryType.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInjuryType.Properties.Appearance.Options.UseFont = True
        Me.txtInjuryType.Size = New System.Drawing.Size(333, 22)
        Me.txtInjuryType.StyleController = Me.PanelInjuryConvertedLayout
        Me.txtInjuryType.TabIndex = 9
        '
        'txtInjurySource
        '
        Me.txtInjurySource.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtInjurySource.Location = New System.Drawing.Point(81, 225)
        Me.txtInjurySource.Name = "txtInjurySource"
        Me.txtInjurySource.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInjurySource.Properties.Appearance.Options.UseFont = True
        Me.txtInjurySource.Size = New System.Drawing.Size(257, 22)
        Me.txtInjurySource.StyleController = Me.PanelInjuryConvertedLayout
        Me.txtInjurySource.TabIndex = 10
        '
        'cmbBodyCodeC
        '
        Me.cmbBodyCodeC.Location = New System.Drawing.Point(359, 300)
        Me.cmbBodyCodeC.Name = "cmbBodyCodeC"
        Me.cmbBodyCodeC.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBodyCodeC.Properties.Appearance.Options.UseFont = True
        Me.cmbBodyCodeC.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Right)})
        Me.cmbBodyCodeC.Size = New System.Drawing.Size(318, 22)
        Me.cmbBodyCodeC.StyleController = Me.PanelInjuryConvertedLayout
        ToolTipTitleItem58.Text = "Body Part Code"
        ToolTipItem58.LeftIndent = 6
        ToolTipItem58.Text = "Legend:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "* UNS - U" &
    "nspecified" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "** NEC - Not elsewhere classified"
        SuperToolTip58.Items.Add(ToolTipTitleItem58)
        SuperToolTip58.Items.Add(ToolTipItem58)
        Me.cmbBodyCodeC.SuperTip = SuperToolTip58
        Me.cmbBodyCodeC.TabIndex = 17
        '
        'cmbBodyCodeB
        '
        Me.cmbBodyCodeB.Location = New System.Drawing.Point(359, 274)
        Me.cmbBodyCodeB.Name = "cmbBodyCodeB"
        Me.cmbBodyCodeB.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBodyCodeB.Properties.Appearance.Options.UseFont = True
        Me.cmbBodyCodeB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Right)})
        Me.cmbBodyCodeB.Size = New System.Drawing.Size(318, 22)
        Me.cmbBodyCodeB.StyleController = Me.PanelInjuryConvertedLayout
        ToolTipTitleItem59.Text = "Body Part Code"
        ToolTipItem59.LeftIndent = 6
        ToolTipItem59.Text = "Legend:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "* UNS - U" &
    "nspecified" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "** NEC - Not elsewhere classified"
        SuperToolTip59.Items.Add(ToolTipTitleItem59)
        SuperToolTip59.Items.Add(ToolTipItem59)
        Me.cmbBodyCodeB.SuperTip = SuperToolTip59
        Me.cmbBodyCodeB.TabIndex = 16
        '
        'cmbBodyCodeA
        '
        Me.cmbBodyCodeA.Location = New System.Drawing.Point(359, 248)
        Me.cmbBodyCodeA.Name = "cmbBodyCodeA"
        Me.cmbBodyCodeA.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBodyCodeA.Properties.Appearance.Options.UseFont = True
        Me.cmbBodyCodeA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Right)})
        Me.cmbBodyCodeA.Size = New System.Drawing.Size(318, 22)
        Me.cmbBodyCodeA.StyleController = Me.PanelInjuryConvertedLayout
        ToolTipTitleItem60.Text = "Body Part Code"
        ToolTipItem60.LeftIndent = 6
        ToolTipItem60.Text = "Legend:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "* UNS - U" &
    "nspecified" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "** NEC - Not elsewhere classified"
        SuperToolTip60.Items.Add(ToolTipTitleItem60)
        SuperToolTip60.Items.Add(ToolTipItem60)
        Me.cmbBodyCodeA.SuperTip = SuperToolTip60
        Me.cmbBodyCodeA.TabIndex = 15
        '
        'cmbInjuryCodeC
        '
        Me.cmbInjuryCodeC.Location = New System.Drawing.Point(22, 326)
        Me.cmbInjuryCodeC.Name = "cmbInjuryCodeC"
        Me.cmbInjuryCodeC.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbInjuryCodeC.Properties.Appearance.Options.UseFont = True
        Me.cmbInjuryCodeC.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Right)})
        Me.cmbInjuryCodeC.Size = New System.Drawing.Size(313, 22)
        Me.cmbInjuryCodeC.StyleController = Me.PanelInjuryConvertedLayout
    End Sub
End Class
