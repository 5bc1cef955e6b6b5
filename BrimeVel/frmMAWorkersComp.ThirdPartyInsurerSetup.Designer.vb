Partial Class frmMAWorkersComp
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMAWorkersComp))
        Dim EditorButtonImageOptions13 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem8 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem8 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions14 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject13 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject14 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject15 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject16 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip9 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem9 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem9 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions15 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject17 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject18 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject19 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject20 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip10 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem10 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem10 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions16 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject21 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject22 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject23 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject24 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip11 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem11 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem11 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip12 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem12 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem12 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions17 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject25 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject26 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject27 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject28 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip13 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem13 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem13 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions18 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject29 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject30 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject31 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject32 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip14 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem14 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem14 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions19 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject33 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject34 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject35 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject36 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip15 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem15 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem15 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip16 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem16 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem16 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.PanelThirdPartyConvertedLayout.Controls.Add(Me.cmbTPName)
        Me.PanelThirdPartyConvertedLayout.Controls.Add(Me.txtTPAddress)
        Me.PanelThirdPartyConvertedLayout.Controls.Add(Me.txtTPPhone)
        Me.PanelThirdPartyConvertedLayout.Controls.Add(Me.txtTPAttorney)
        Me.PanelThirdPartyConvertedLayout.Controls.Add(Me.txtTPOther)
        Me.PanelThirdPartyConvertedLayout.Controls.Add(Me.optTPOther)
        Me.PanelThirdPartyConvertedLayout.Controls.Add(Me.optTPLienHolder)
        Me.PanelThirdPartyConvertedLayout.Controls.Add(Me.optTPHospital)
        Me.PanelThirdPartyConvertedLayout.Controls.Add(Me.optTPPhysician)
        Me.PanelThirdPartyConvertedLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelThirdPartyConvertedLayout.Location = New System.Drawing.Point(0, 0)
        Me.PanelThirdPartyConvertedLayout.Name = "PanelThirdPartyConvertedLayout"
        Me.PanelThirdPartyConvertedLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(592, 304, 311, 541)
        Me.PanelThirdPartyConvertedLayout.Root = Me.LayoutControlGroup16
        Me.PanelThirdPartyConvertedLayout.Size = New System.Drawing.Size(685, 378)
        Me.PanelThirdPartyConvertedLayout.TabIndex = 17
        '
        'cmbTPName
        '
        Me.cmbTPName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbTPName.Location = New System.Drawing.Point(50, 2)
        Me.cmbTPName.Name = "cmbTPName"
        Me.cmbTPName.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTPName.Properties.Appearance.Options.UseFont = True
        EditorButtonImageOptions13.Image = CType(resources.GetObject("EditorButtonImageOptions13.Image"), System.Drawing.Image)
        ToolTipTitleItem7.Text = "Choose Existing Party"
        ToolTipItem7.Appearance.Image = My.Resources.Resources.group
        ToolTipItem7.Appearance.Options.UseImage = True
        ToolTipItem7.ImageOptions.Image = My.Resources.Resources.group
        ToolTipItem7.LeftIndent = 6
        ToolTipItem7.Text = "Click to choose a party you've entered previously."
        SuperToolTip7.Items.Add(ToolTipTitleItem7)
        SuperToolTip7.Items.Add(ToolTipItem7)
        Me.cmbTPName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions13, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", Nothing, SuperToolTip7, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.cmbTPName.Properties.Sorted = True
        Me.cmbTPName.Size = New System.Drawing.Size(633, 22)
        Me.cmbTPName.StyleController = Me.PanelThirdPartyConvertedLayout
        ToolTipTitleItem8.Text = "Third Party Name"
        ToolTipItem8.LeftIndent = 6
        ToolTipItem8.Text = "Type in the third party's name, or select a previously entered third party from t" &
    "he drop-down list."
        SuperToolTip8.Items.Add(ToolTipTitleItem8)
        SuperToolTip8.Items.Add(ToolTipItem8)
        Me.cmbTPName.SuperTip = SuperToolTip8
        Me.cmbTPName.TabIndex = 1
        '
        'txtTPAddress
        '
        Me.txtTPAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTPAddress.Location = New System.Drawing.Point(50, 28)
        Me.txtTPAddress.Name = "txtTPAddress"
        Me.txtTPAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTPAddress.Properties.Appearance.Options.UseFont = True
        Me.txtTPAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions14, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtTPAddress.Properties.ReadOnly = True
        Me.txtTPAddress.Size = New System.Drawing.Size(633, 22)
        Me.txtTPAddress.StyleController = Me.PanelThirdPartyConvertedLayout
        ToolTipTitleItem9.Text = "Third Party Address"
        ToolTipItem9.LeftIndent = 6
        ToolTipItem9.Text = "Click to enter or edit the third party's address."
        SuperToolTip9.Items.Add(ToolTipTitleItem9)
        SuperToolTip9.Items.Add(ToolTipItem9)
        Me.txtTPAddress.SuperTip = SuperToolTip9
        Me.txtTPAddress.TabIndex = 3
        '
        'txtTPPhone
        '
        Me.txtTPPhone.Location = New System.Drawing.Point(50, 54)
        Me.txtTPPhone.Name = "txtTPPhone"
        Me.txtTPPhone.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTPPhone.Properties.Appearance.Options.UseFont = True
        Me.txtTPPhone.Size = New System.Drawing.Size(290, 22)
        Me.txtTPPhone.StyleController = Me.PanelThirdPartyConvertedLayout
        Me.txtTPPhone.TabIndex = 5
        '
        'txtTPAttorney
        '
        Me.txtTPAttorney.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTPAttorney.Location = New System.Drawing.Point(5, 351)
        Me.txtTPAttorney.Name = "txtTPAttorney"
        Me.txtTPAttorney.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTPAttorney.Properties.Appearance.Options.UseFont = True
        Me.txtTPAttorney.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Choose...", -1, True, True, False, EditorButtonImageOptions15, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject17, SerializableAppearanceObject18, SerializableAppearanceObject19, SerializableAppearanceObject20, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtTPAttorney.Properties.ReadOnly = True
        Me.txtTPAttorney.Size = New System.Drawing.Size(675, 22)
        Me.txtTPAttorney.StyleController = Me.PanelThirdPartyConvertedLayout
        ToolTipTitleItem10.Text = "Attorney Representing this Party"
        ToolTipItem10.LeftIndent = 6
        ToolTipItem10.Text = "Click the ""Choose"" button to select the attorney (if any) that is representing th" &
    "is party in this case."
        SuperToolTip10.Items.Add(ToolTipTitleItem10)
        SuperToolTip10.Items.Add(ToolTipItem10)
        Me.txtTPAttorney.SuperTip = SuperToolTip10
        Me.txtTPAttorney.TabIndex = 8
        '
        'txtTPOther
        '
        Me.txtTPOther.Location = New System.Drawing.Point(97, 126)
        Me.txtTPOther.Name = "txtTPOther"
        Me.txtTPOther.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTPOther.Properties.Appearance.Options.UseFont = True
        Me.txtTPOther.Size = New System.Drawing.Size(240, 22)
        Me.txtTPOther.StyleController = Me.PanelThirdPartyConvertedLayout
        Me.txtTPOther.TabIndex = 4
        '
        'optTPOther
        '
        Me.optTPOther.Location = New System.Drawing.Point(5, 126)
        Me.optTPOther.Name = "optTPOther"
        Me.optTPOther.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTPOther.Properties.Appearance.Options.UseFont = True
        Me.optTPOther.Properties.Caption = "Other:"
        Me.optTPOther.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optTPOther.Properties.RadioGroupIndex = 1
        Me.optTPOther.Size = New System.Drawing.Size(88, 19)
        Me.optTPOther.StyleController = Me.PanelThirdPartyConvertedLayout
        Me.optTPOther.TabIndex = 3
        Me.optTPOther.TabStop = False
        '
        'optTPLienHolder
        '
        Me.optTPLienHolder.Location = New System.Drawing.Point(253, 103)
        Me.optTPLienHolder.Name = "optTPLienHolder"
        Me.optTPLienHolder.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTPLienHolder.Properties.Appearance.Options.UseFont = True
        Me.optTPLienHolder.Properties.Caption = "Lien Holder"
        Me.optTPLienHolder.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optTPLienHolder.Properties.RadioGroupIndex = 1
        Me.optTPLienHolder.Size = New System.Drawing.Size(84, 19)
        Me.optTPLienHolder.StyleController = Me.PanelThirdPartyConvertedLayout
        Me.optTPLienHolder.TabIndex = 2
        Me.optTPLienHolder.TabStop = False
        '
        'optTPHospital
        '
        Me.optTPHospital.Location = New System.Drawing.Point(97, 103)
        Me.optTPHospital.Name = "optTPHospital"
        Me.optTPHospital.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTPHospital.Properties.Appearance.Options.UseFont = True
        Me.optTPHospital.Properties.Caption = "Hospital Medical Vendor"
        Me.optTPHospital.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optTPHospital.Properties.RadioGroupIndex = 1
        Me.optTPHospital.Size = New System.Drawing.Size(152, 19)
        Me.optTPHospital.StyleController = Me.PanelThirdPartyConvertedLayout
        Me.optTPHospital.TabIndex = 1
        Me.optTPHospital.TabStop = False
        '
        'optTPPhysician
        '
        Me.optTPPhysician.Location = New System.Drawing.Point(5, 103)
        Me.optTPPhysician.Name = "optTPPhysician"
        Me.optTPPhysician.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTPPhysician.Properties.Appearance.Options.UseFont = True
        Me.optTPPhysician.Properties.Caption = "Physician"
        Me.optTPPhysician.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optTPPhysician.Properties.RadioGroupIndex = 1
        Me.optTPPhysician.Size = New System.Drawing.Size(88, 19)
        Me.optTPPhysician.StyleController = Me.PanelThirdPartyConvertedLayout
        Me.optTPPhysician.TabIndex = 0
        Me.optTPPhysician.TabStop = False
        '
        'LayoutControlGroup16
        '
        Me.LayoutControlGroup16.AppearanceGroup.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup16.AppearanceGroup.Options.UseFont = True
        Me.LayoutControlGroup16.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup16.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlGroup16.CustomizationFormText = "LayoutControlGroup16"
        Me.LayoutControlGroup16.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup16.GroupBordersVisible = False
        Me.LayoutControlGroup16.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem49, Me.LayoutControlItem50, Me.LayoutControlItem51, Me.LayoutControlGroup17, Me.LayoutControlGroup18, Me.EmptySpaceItem9, Me.EmptySpaceItem10, Me.EmptySpaceItem11})
        Me.LayoutControlGroup16.Name = "LayoutControlGroup16"
        Me.LayoutControlGroup16.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup16.Size = New System.Drawing.Size(685, 378)
        Me.LayoutControlGroup16.TextVisible = False
        '
        'LayoutControlItem49
        '
        Me.LayoutControlItem49.Control = Me.cmbTPName
        Me.LayoutControlItem49.CustomizationFormText = "Name:"
        Me.LayoutControlItem49.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem49.Name = "cmbTPNameitem"
        Me.LayoutControlItem49.Size = New System.Drawing.Size(685, 26)
        Me.LayoutControlItem49.Text = "Name:"
        Me.LayoutControlItem49.TextSize = New System.Drawing.Size(45, 15)
        '
        'LayoutControlItem50
        '
        Me.LayoutControlItem50.Control = Me.txtTPAddress
        Me.LayoutControlItem50.CustomizationFormText = "Address:"
        Me.LayoutControlItem50.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem50.Name = "txtTPAddressitem"
        Me.LayoutControlItem50.Size = New System.Drawing.Size(685, 26)
        Me.LayoutControlItem50.Text = "Address:"
        Me.LayoutControlItem50.TextSize = New System.Drawing.Size(45, 15)
        '
        'LayoutControlItem51
        '
        Me.LayoutControlItem51.Control = Me.txtTPPhone
        Me.LayoutControlItem51.CustomizationFormText = "Phone:"
        Me.LayoutControlItem51.Location = New System.Drawing.Point(0, 52)
        Me.LayoutControlItem51.Name = "txtTPPhoneitem"
        Me.LayoutControlItem51.Size = New System.Drawing.Size(342, 26)
        Me.LayoutControlItem51.Text = "Phone:"
        Me.LayoutControlItem51.TextSize = New System.Drawing.Size(45, 15)
        '
        'LayoutControlGroup17
        '
        Me.LayoutControlGroup17.CustomizationFormText = "Attorney representing this party"
        Me.LayoutControlGroup17.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem52})
        Me.LayoutControlGroup17.Location = New System.Drawing.Point(0, 326)
        Me.LayoutControlGroup17.Name = "GroupBox4item"
        Me.LayoutControlGroup17.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup17.Size = New System.Drawing.Size(685, 52)
        Me.LayoutControlGroup17.Text = "Attorney representing this party"
        '
        'LayoutControlItem52
        '
        Me.LayoutControlItem52.Control = Me.txtTPAttorney
        Me.LayoutControlItem52.CustomizationFormText = "txtTPAttorneyitem"
        Me.LayoutControlItem52.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem52.Name = "txtTPAttorneyitem"
        Me.LayoutControlItem52.Size = New System.Drawing.Size(679, 26)
        Me.LayoutControlItem52.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem52.TextVisible = False
        '
        'LayoutControlGroup18
        '
        Me.LayoutControlGroup18.CustomizationFormText = "Description of Status"
        Me.LayoutControlGroup18.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem53, Me.LayoutControlItem54, Me.LayoutControlItem55, Me.LayoutControlItem56, Me.LayoutControlItem57})
        Me.LayoutControlGroup18.Location = New System.Drawing.Point(0, 78)
        Me.LayoutControlGroup18.Name = "grpThirdPartyStatusitem"
        Me.LayoutControlGroup18.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup18.Size = New System.Drawing.Size(342, 75)
        Me.LayoutControlGroup18.Text = "Description of Status"
        '
        'LayoutControlItem53
        '
        Me.LayoutControlItem53.Control = Me.txtTPOther
        Me.LayoutControlItem53.CustomizationFormText = "txtTPOtheritem"
        Me.LayoutControlItem53.Location = New System.Drawing.Point(92, 23)
        Me.LayoutControlItem53.Name = "txtTPOtheritem"
        Me.LayoutControlItem53.Size = New System.Drawing.Size(244, 26)
        Me.LayoutControlItem53.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem53.TextVisible = False
        '
        'LayoutControlItem54
        '
        Me.LayoutControlItem54.Control = Me.optTPOther
        Me.LayoutControlItem54.CustomizationFormText = "optTPOtheritem"
        Me.LayoutControlItem54.Location = New System.Drawing.Point(0, 23)
        Me.LayoutControlItem54.Name = "optTPOtheritem"
        Me.LayoutControlItem54.Size = New System.Drawing.Size(92, 26)
        Me.LayoutControlItem54.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem54.TextVisible = False
        '
        'LayoutControlItem55
        '
        Me.LayoutControlItem55.Control = Me.optTPLienHolder
        Me.LayoutControlItem55.CustomizationFormText = "optTPLienHolderitem"
        Me.LayoutControlItem55.Location = New System.Drawing.Point(248, 0)
        Me.LayoutControlItem55.Name = "optTPLienHolderitem"
        Me.LayoutControlItem55.Size = New System.Drawing.Size(88, 23)
        Me.LayoutControlItem55.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem55.TextVisible = False
        '
        'LayoutControlItem56
        '
        Me.LayoutControlItem56.Control = Me.optTPHospital
        Me.LayoutControlItem56.CustomizationFormText = "optTPHospitalitem"
        Me.LayoutControlItem56.Location = New System.Drawing.Point(92, 0)
        Me.LayoutControlItem56.Name = "optTPHospitalitem"
        Me.LayoutControlItem56.Size = New System.Drawing.Size(156, 23)
        Me.LayoutControlItem56.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem56.TextVisible = False
        '
        'LayoutControlItem57
        '
        Me.LayoutControlItem57.Control = Me.optTPPhysician
        Me.LayoutControlItem57.CustomizationFormText = "optTPPhysicianitem"
        Me.LayoutControlItem57.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem57.Name = "optTPPhysicianitem"
        Me.LayoutControlItem57.Size = New System.Drawing.Size(92, 23)
        Me.LayoutControlItem57.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem57.TextVisible = False
        '
        'EmptySpaceItem9
        '
        Me.EmptySpaceItem9.AllowHotTrack = False
        Me.EmptySpaceItem9.CustomizationFormText = "EmptySpaceItem9"
        Me.EmptySpaceItem9.Location = New System.Drawing.Point(0, 153)
        Me.EmptySpaceItem9.Name = "EmptySpaceItem9"
        Me.EmptySpaceItem9.Size = New System.Drawing.Size(685, 173)
        Me.EmptySpaceItem9.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem10
        '
        Me.EmptySpaceItem10.AllowHotTrack = False
        Me.EmptySpaceItem10.CustomizationFormText = "EmptySpaceItem10"
        Me.EmptySpaceItem10.Location = New System.Drawing.Point(342, 78)
        Me.EmptySpaceItem10.Name = "EmptySpaceItem10"
        Me.EmptySpaceItem10.Size = New System.Drawing.Size(343, 75)
        Me.EmptySpaceItem10.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem11
        '
        Me.EmptySpaceItem11.AllowHotTrack = False
        Me.EmptySpaceItem11.CustomizationFormText = "EmptySpaceItem11"
        Me.EmptySpaceItem11.Location = New System.Drawing.Point(342, 52)
        Me.EmptySpaceItem11.Name = "EmptySpaceItem11"
        Me.EmptySpaceItem11.Size = New System.Drawing.Size(343, 26)
        Me.EmptySpaceItem11.TextSize = New System.Drawing.Size(0, 0)
        '
        'pageThirdPartyInsurer
        '
        Me.pageThirdPartyInsurer.Controls.Add(Me.PanelThirdPartyInsurerConvertedLayout)
        Me.pageThirdPartyInsurer.Name = "pageThirdPartyInsurer"
        Me.pageThirdPartyInsurer.Size = New System.Drawing.Size(685, 378)
        Me.pageThirdPartyInsurer.Text = "Third Party Insurer"
        '
        'PanelThirdPartyInsurerConvertedLayout
        '
        Me.PanelThirdPartyInsurerConvertedLayout.AllowCustomization = False
        Me.PanelThirdPartyInsurerConvertedLayout.Controls.Add(Me.cmbTPIName)
        Me.PanelThirdPartyInsurerConvertedLayout.Controls.Add(Me.txtTPICaseFileNumber)
        Me.PanelThirdPartyInsurerConvertedLayout.Controls.Add(Me.txtTPIAddress)
        Me.PanelThirdPartyInsurerConvertedLayout.Controls.Add(Me.txtTPIPolicyNumber)
        Me.PanelThirdPartyInsurerConvertedLayout.Controls.Add(Me.txtTPIPhone)
        Me.PanelThirdPartyInsurerConvertedLayout.Controls.Add(Me.txtTPIAttorney)
        Me.PanelThirdPartyInsurerConvertedLayout.Controls.Add(Me.txtTPIRepPhone)
        Me.PanelThirdPartyInsurerConvertedLayout.Controls.Add(Me.txtTPIRepAddress)
        Me.PanelThirdPartyInsurerConvertedLayout.Controls.Add(Me.txtTPIRepName)
        Me.PanelThirdPartyInsurerConvertedLayout.Controls.Add(Me.chkTPIRepSameAddress)
        Me.PanelThirdPartyInsurerConvertedLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelThirdPartyInsurerConvertedLayout.Location = New System.Drawing.Point(0, 0)
        Me.PanelThirdPartyInsurerConvertedLayout.Name = "PanelThirdPartyInsurerConvertedLayout"
        Me.PanelThirdPartyInsurerConvertedLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(301, 240, 341, 466)
        Me.PanelThirdPartyInsurerConvertedLayout.Root = Me.LayoutControlGroup19
        Me.PanelThirdPartyInsurerConvertedLayout.Size = New System.Drawing.Size(685, 378)
        Me.PanelThirdPartyInsurerConvertedLayout.TabIndex = 17
        '
        'cmbTPIName
        '
        Me.cmbTPIName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbTPIName.Location = New System.Drawing.Point(101, 2)
        Me.cmbTPIName.Name = "cmbTPIName"
        Me.cmbTPIName.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTPIName.Properties.Appearance.Options.UseFont = True
        EditorButtonImageOptions16.Image = CType(resources.GetObject("EditorButtonImageOptions16.Image"), System.Drawing.Image)
        ToolTipTitleItem11.Text = "Choose Existing Party"
        ToolTipItem11.Appearance.Image = My.Resources.Resources.group
        ToolTipItem11.Appearance.Options.UseImage = True
        ToolTipItem11.ImageOptions.Image = My.Resources.Resources.group
        ToolTipItem11.LeftIndent = 6
        ToolTipItem11.Text = "Click to choose a party you've entered previously."
        SuperToolTip11.Items.Add(ToolTipTitleItem11)
        SuperToolTip11.Items.Add(ToolTipItem11)
        Me.cmbTPIName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions16, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject21, SerializableAppearanceObject22, SerializableAppearanceObject23, SerializableAppearanceObject24, "", Nothing, SuperToolTip11, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.cmbTPIName.Properties.Sorted = True
        Me.cmbTPIName.Size = New System.Drawing.Size(582, 22)
        Me.cmbTPIName.StyleController = Me.PanelThirdPartyInsurerConvertedLayout
        ToolTipTitleItem12.Text = "Third Party Insurer Name"
        ToolTipItem12.LeftIndent = 6
        ToolTipItem12.Text = "Type in the third party insurer's name, or select a previously entered third part" &
    "y insurer from the drop-down list."
        SuperToolTip12.Items.Add(ToolTipTitleItem12)
        SuperToolTip12.Items.Add(ToolTipItem12)
        Me.cmbTPIName.SuperTip = SuperToolTip12
        Me.cmbTPIName.TabIndex = 1
        '
        'txtTPICaseFileNumber
        '
        Me.txtTPICaseFileNumber.Location = New System.Drawing.Point(399, 54)
        Me.txtTPICaseFileNumber.Name = "txtTPICaseFileNumber"
        Me.txtTPICaseFileNumber.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTPICaseFileNumber.Properties.Appearance.Options.UseFont = True
        Me.txtTPICaseFileNumber.Size = New System.Drawing.Size(284, 22)
        Me.txtTPICaseFileNumber.StyleController = Me.PanelThirdPartyInsurerConvertedLayout
        Me.txtTPICaseFileNumber.TabIndex = 7
        '
        'txtTPIAddress
        '
        Me.txtTPIAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTPIAddress.Location = New System.Drawing.Point(101, 28)
        Me.txtTPIAddress.Name = "txtTPIAddress"
        Me.txtTPIAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTPIAddress.Properties.Appearance.Options.UseFont = True
        Me.txtTPIAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions17, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject25, SerializableAppearanceObject26, SerializableAppearanceObject27, SerializableAppearanceObject28, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtTPIAddress.Properties.ReadOnly = True
        Me.txtTPIAddress.Size = New System.Drawing.Size(582, 22)
        Me.txtTPIAddress.StyleController = Me.PanelThirdPartyInsurerConvertedLayout
        ToolTipTitleItem13.Text = "Third Party Insurer Address"
        ToolTipItem13.LeftIndent = 6
        ToolTipItem13.Text = "Click to enter or edit the third party insurer's address."
        SuperToolTip13.Items.Add(ToolTipTitleItem13)
        SuperToolTip13.Items.Add(ToolTipItem13)
        Me.txtTPIAddress.SuperTip = SuperToolTip13
        Me.txtTPIAddress.TabIndex = 3
        '
        'txtTPIPolicyNumber
        '
        Me.txtTPIPolicyNumber.Location = New System.Drawing.Point(101, 80)
        Me.txtTPIPolicyNumber.Name = "txtTPIPolicyNumber"
        Me.txtTPIPolicyNumber.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTPIPolicyNumber.Properties.Appearance.Options.UseFont = True
        Me.txtTPIPolicyNumber.Size = New System.Drawing.Size(195, 22)
        Me.txtTPIPolicyNumber.StyleController = Me.PanelThirdPartyInsurerConvertedLayout
        Me.txtTPIPolicyNumber.TabIndex = 9
        '
        'txtTPIPhone
        '
        Me.txtTPIPhone.Location = New System.Drawing.Point(101, 54)
        Me.txtTPIPhone.Name = "txtTPIPhone"
        Me.txtTPIPhone.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTPIPhone.Properties.Appearance.Options.UseFont = True
        Me.txtTPIPhone.Size = New System.Drawing.Size(195, 22)
        Me.txtTPIPhone.StyleController = Me.PanelThirdPartyInsurerConvertedLayout
        Me.txtTPIPhone.TabIndex = 5
        '
        'txtTPIAttorney
        '
        Me.txtTPIAttorney.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTPIAttorney.Location = New System.Drawing.Point(5, 351)
        Me.txtTPIAttorney.Name = "txtTPIAttorney"
        Me.txtTPIAttorney.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTPIAttorney.Properties.Appearance.Options.UseFont = True
        Me.txtTPIAttorney.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Choose...", -1, True, True, False, EditorButtonImageOptions18, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject29, SerializableAppearanceObject30, SerializableAppearanceObject31, SerializableAppearanceObject32, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtTPIAttorney.Properties.ReadOnly = True
        Me.txtTPIAttorney.Size = New System.Drawing.Size(675, 22)
        Me.txtTPIAttorney.StyleController = Me.PanelThirdPartyInsurerConvertedLayout
        ToolTipTitleItem14.Text = "Attorney Representing this Party"
        ToolTipItem14.LeftIndent = 6
        ToolTipItem14.Text = "Click the ""Choose"" button to select the attorney (if any) that is representing th" &
    "is party in this case."
        SuperToolTip14.Items.Add(ToolTipTitleItem14)
        SuperToolTip14.Items.Add(ToolTipItem14)
        Me.txtTPIAttorney.SuperTip = SuperToolTip14
        Me.txtTPIAttorney.TabIndex = 12
        '
        'txtTPIRepPhone
        '
        Me.txtTPIRepPhone.Location = New System.Drawing.Point(104, 204)
        Me.txtTPIRepPhone.Name = "txtTPIRepPhone"
        Me.txtTPIRepPhone.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTPIRepPhone.Properties.Appearance.Options.UseFont = True
        Me.txtTPIRepPhone.Size = New System.Drawing.Size(328, 22)
        Me.txtTPIRepPhone.StyleController = Me.PanelThirdPartyInsurerConvertedLayout
        Me.txtTPIRepPhone.TabIndex = 5
        '
        'txtTPIRepAddress
        '
        Me.txtTPIRepAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTPIRepAddress.Location = New System.Drawing.Point(104, 155)
        Me.txtTPIRepAddress.Name = "txtTPIRepAddress"
        Me.txtTPIRepAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTPIRepAddress.Properties.Appearance.Options.UseFont = True
        Me.txtTPIRepAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions19, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject33, SerializableAppearanceObject34, SerializableAppearanceObject35, SerializableAppearanceObject36, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtTPIRepAddress.Properties.ReadOnly = True
        Me.txtTPIRepAddress.Size = New System.Drawing.Size(328, 22)
        Me.txtTPIRepAddress.StyleController = Me.PanelThirdPartyInsurerConvertedLayout
        ToolTipTitleItem15.Text = "Claim Representative Address"
        ToolTipItem15.LeftIndent = 6
        ToolTipItem15.Text = "Click to enter or edit the claim representative's address."
        SuperToolTip15.Items.Add(ToolTipTitleItem15)
        SuperToolTip15.Items.Add(ToolTipItem15)
        Me.txtTPIRepAddress.SuperTip = SuperToolTip15
        Me.txtTPIRepAddress.TabIndex = 3
        '
        'txtTPIRepName
        '
        Me.txtTPIRepName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTPIRepName.Location = New System.Drawing.Point(104, 129)
        Me.txtTPIRepName.Name = "txtTPIRepName"
        Me.txtTPIRepName.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTPIRepName.Properties.Appearance.Options.UseFont = True
        Me.txtTPIRepName.Size = New System.Drawing.Size(328, 22)
        Me.txtTPIRepName.StyleController = Me.PanelThirdPartyInsurerConvertedLayout
        Me.txtTPIRepName.TabIndex = 1
        '
        'chkTPIRepSameAddress
        '
        Me.chkTPIRepSameAddress.Location = New System.Drawing.Point(5, 181)
        Me.chkTPIRepSameAddress.Name = "chkTPIRepSameAddress"
        Me.chkTPIRepSameAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTPIRepSameAddress.Properties.Appearance.Options.UseFont = True
        Me.chkTPIRepSameAddress.Properties.Caption = "Use the same address as the third party insurer"
        Me.chkTPIRepSameAddress.Size = New System.Drawing.Size(427, 19)
        Me.chkTPIRepSameAddress.StyleController = Me.PanelThirdPartyInsurerConvertedLayout
        ToolTipTitleItem16.Text = "Claim Representative Address"
        ToolTipItem16.LeftIndent = 6
        ToolTipItem16.Text = "Check this box if the claim representative's address is the same as the third par" &
    "ty insurer's address."
        SuperToolTip16.Items.Add(ToolTipTitleItem16)
        SuperToolTip16.Items.Add(ToolTipItem16)
        Me.chkTPIRepSameAddress.SuperTip = SuperToolTip16
        Me.chkTPIRepSameAddress.TabIndex = 6
        '
        'LayoutControlGroup19
        '
        Me.LayoutControlGroup19.AppearanceGroup.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup19.AppearanceGroup.Options.UseFont = True
        Me.LayoutControlGroup19.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup19.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlGroup19.CustomizationFormText = "LayoutControlGroup19"
        Me.LayoutControlGroup19.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup19.GroupBordersVisible = False
        Me.LayoutControlGroup19.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem58, Me.LayoutControlItem59, Me.LayoutControlItem60, Me.LayoutControlItem61, Me.LayoutControlItem62, Me.LayoutControlGroup20, Me.LayoutControlGroup21, Me.EmptySpaceItem12, Me.EmptySpaceItem13, Me.EmptySpaceItem14})
        Me.LayoutControlGroup19.Name = "LayoutControlGroup19"
        Me.LayoutControlGroup19.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup19.Size = New System.Drawing.Size(685, 378)
        Me.LayoutControlGroup19.TextVisible = False
        '
        'LayoutControlItem58
        '
        Me.LayoutControlItem58.Control = Me.cmbTPIName
        Me.LayoutControlItem58.CustomizationFormText = "Name:"
        Me.LayoutControlItem58.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem58.Name = "cmbTPINameitem"
        Me.LayoutControlItem58.Size = New System.Drawing.Size(685, 26)
        Me.LayoutControlItem58.Text = "Name:"
        Me.LayoutControlItem58.TextSize = New System.Drawing.Size(96, 15)
        '
        'LayoutControlItem59
        '
        Me.LayoutControlItem59.Control = Me.txtTPICaseFileNumber
        Me.LayoutControlItem59.CustomizationFormText = "Case File Number:"
        Me.LayoutControlItem59.Location = New System.Drawing.Point(298, 52)
        Me.LayoutControlItem59.Name = "txtTPICaseFileNumberitem"
        Me.LayoutControlItem59.Size = New System.Drawing.Size(387, 26)
        Me.LayoutControlItem59.Text = "Case File Number:"
        Me.LayoutControlItem59.TextSize = New System.Drawing.Size(96, 15)
        '
        'LayoutControlItem60
        '
        Me.LayoutControlItem60.Control = Me.txtTPIAddress
        Me.LayoutControlItem60.CustomizationFormText = "Address:"
        Me.LayoutControlItem60.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem60.Name = "txtTPIAddressitem"
        Me.LayoutControlItem60.Size = New System.Drawing.Size(685, 26)
        Me.LayoutControlItem60.Text = "Address:"
        Me.LayoutControlItem60.TextSize = New System.Drawing.Size(96, 15)
        '
        'LayoutControlItem61
        '
        Me.LayoutControlItem61.Control = Me.txtTPIPolicyNumber
        Me.LayoutControlItem61.CustomizationFormText = "Policy Number:"
        Me.LayoutControlItem61.Location = New System.Drawing.Point(0, 78)
        Me.LayoutControlItem61.Name = "txtTPIPolicyNumberitem"
        Me.LayoutControlItem61.Size = New System.Drawing.Size(298, 26)
        Me.LayoutControlItem61.Text = "Policy Number:"
        Me.LayoutControlItem61.TextSize = New System.Drawing.Size(96, 15)
        '
        'LayoutControlItem62
        '
        Me.LayoutControlItem62.Control = Me.txtTPIPhone
        Me.LayoutControlItem62.CustomizationFormText = "Phone:"
        Me.LayoutControlItem62.Location = New System.Drawing.Point(0, 52)
        Me.LayoutControlItem62.Name = "txtTPIPhoneitem"
        Me.LayoutControlItem62.Size = New System.Drawing.Size(298, 26)
        Me.LayoutControlItem62.Text = "Phone:"
        Me.LayoutControlItem62.TextSize = New System.Drawing.Size(96, 15)
        '
        'LayoutControlGroup20
        '
        Me.LayoutControlGroup20.CustomizationFormText = "Attorney representing this party"
        Me.LayoutControlGroup20.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem63})
        Me.LayoutControlGroup20.Location = New System.Drawing.Point(0, 326)
        Me.LayoutControlGroup20.Name = "GroupBox5item"
    End Sub

End Class
