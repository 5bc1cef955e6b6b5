Partial Class frmMAWorkersComp
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMAWorkersComp))
        Dim EditorButtonImageOptions8 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject37 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject38 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject39 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject40 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions9 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject41 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject42 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject43 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject44 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions10 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject45 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject46 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject47 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject48 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions11 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject49 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject50 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject51 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject52 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem8 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem8 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.optEmployerService.Properties.Appearance.Options.UseFont = True
        Me.optEmployerService.Properties.Caption = "Service"
        Me.optEmployerService.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optEmployerService.Properties.RadioGroupIndex = 1
        Me.optEmployerService.Size = New System.Drawing.Size(101, 19)
        Me.optEmployerService.StyleController = Me.PanelEmployerConvertedLayout
        Me.optEmployerService.TabIndex = 0
        Me.optEmployerService.TabStop = False
        '
        'LayoutControlGroup10
        '
        Me.LayoutControlGroup10.AppearanceGroup.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup10.AppearanceGroup.Options.UseFont = True
        Me.LayoutControlGroup10.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup10.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlGroup10.CustomizationFormText = "LayoutControlGroup10"
        Me.LayoutControlGroup10.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup10.GroupBordersVisible = False
        Me.LayoutControlGroup10.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem27, Me.LayoutControlItem28, Me.LayoutControlItem29, Me.LayoutControlItem30, Me.LayoutControlGroup11, Me.LayoutControlItem31, Me.LayoutControlGroup12, Me.EmptySpaceItem5, Me.LayoutControlItem26, Me.EmptySpaceItem4, Me.EmptySpaceItem6})
        Me.LayoutControlGroup10.Name = "LayoutControlGroup10"
        Me.LayoutControlGroup10.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup10.Size = New System.Drawing.Size(685, 378)
        Me.LayoutControlGroup10.TextVisible = False
        '
        'LayoutControlItem27
        '
        Me.LayoutControlItem27.Control = Me.cmbEmployerName
        Me.LayoutControlItem27.CustomizationFormText = "Name:"
        Me.LayoutControlItem27.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem27.Name = "cmbEmployerNameitem"
        Me.LayoutControlItem27.Size = New System.Drawing.Size(493, 26)
        Me.LayoutControlItem27.Text = "Name:"
        Me.LayoutControlItem27.TextSize = New System.Drawing.Size(75, 15)
        '
        'LayoutControlItem28
        '
        Me.LayoutControlItem28.Control = Me.txtEmployerAddress
        Me.LayoutControlItem28.CustomizationFormText = "Address:"
        Me.LayoutControlItem28.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem28.Name = "txtEmployerAddressitem"
        Me.LayoutControlItem28.Size = New System.Drawing.Size(493, 26)
        Me.LayoutControlItem28.Text = "Address:"
        Me.LayoutControlItem28.TextSize = New System.Drawing.Size(75, 15)
        '
        'LayoutControlItem29
        '
        Me.LayoutControlItem29.Control = Me.txtEmployerTaxID
        Me.LayoutControlItem29.CustomizationFormText = "Tax ID:"
        Me.LayoutControlItem29.Location = New System.Drawing.Point(245, 52)
        Me.LayoutControlItem29.Name = "txtEmployerTaxIDitem"
        Me.LayoutControlItem29.Size = New System.Drawing.Size(248, 26)
        Me.LayoutControlItem29.Text = "Tax ID:"
        Me.LayoutControlItem29.TextSize = New System.Drawing.Size(75, 15)
        '
        'LayoutControlItem30
        '
        Me.LayoutControlItem30.Control = Me.txtEmployerPhone
        Me.LayoutControlItem30.CustomizationFormText = "Phone:"
        Me.LayoutControlItem30.Location = New System.Drawing.Point(0, 52)
        Me.LayoutControlItem30.Name = "txtEmployerPhoneitem"
        Me.LayoutControlItem30.Size = New System.Drawing.Size(245, 26)
        Me.LayoutControlItem30.Text = "Phone:"
        Me.LayoutControlItem30.TextSize = New System.Drawing.Size(75, 15)
        '
        'LayoutControlGroup11
        '
        Me.LayoutControlGroup11.AppearanceGroup.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup11.AppearanceGroup.Options.UseFont = True
        Me.LayoutControlGroup11.CustomizationFormText = "Attorney representing this party"
        Me.LayoutControlGroup11.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem32})
        Me.LayoutControlGroup11.Location = New System.Drawing.Point(0, 326)
        Me.LayoutControlGroup11.Name = "GroupBox2item"
        Me.LayoutControlGroup11.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup11.Size = New System.Drawing.Size(685, 52)
        Me.LayoutControlGroup11.Text = "Attorney representing this party"
        '
        'LayoutControlItem32
        '
        Me.LayoutControlItem32.Control = Me.txtEmployerAttorney
        Me.LayoutControlItem32.CustomizationFormText = "txtEmployerAttorneyitem"
        Me.LayoutControlItem32.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem32.Name = "txtEmployerAttorneyitem"
        Me.LayoutControlItem32.Size = New System.Drawing.Size(679, 26)
        Me.LayoutControlItem32.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem32.TextVisible = False
        '
        'LayoutControlItem31
        '
        Me.LayoutControlItem31.Control = Me.cmbEmployerIndustryCode
        Me.LayoutControlItem31.CustomizationFormText = "Industry code:"
        Me.LayoutControlItem31.Location = New System.Drawing.Point(0, 78)
        Me.LayoutControlItem31.Name = "cmbEmployerIndustryCodeitem"
        Me.LayoutControlItem31.Size = New System.Drawing.Size(493, 26)
        Me.LayoutControlItem31.Text = "Industry code:"
        Me.LayoutControlItem31.TextSize = New System.Drawing.Size(75, 15)
        '
        'LayoutControlGroup12
        '
        Me.LayoutControlGroup12.AppearanceGroup.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup12.AppearanceGroup.Options.UseFont = True
        Me.LayoutControlGroup12.CustomizationFormText = "Business Type"
        Me.LayoutControlGroup12.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem33, Me.LayoutControlItem34, Me.LayoutControlItem35, Me.LayoutControlItem36, Me.LayoutControlItem37, Me.LayoutControlItem38})
        Me.LayoutControlGroup12.Location = New System.Drawing.Point(493, 0)
        Me.LayoutControlGroup12.Name = "grpEmployerBusinessTypeitem"
        Me.LayoutControlGroup12.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup12.Size = New System.Drawing.Size(192, 121)
        Me.LayoutControlGroup12.Text = "Business Type"
        '
        'LayoutControlItem33
        '
        Me.LayoutControlItem33.Control = Me.txtEmployerOther
        Me.LayoutControlItem33.CustomizationFormText = "txtEmployerOtheritem"
        Me.LayoutControlItem33.Location = New System.Drawing.Point(0, 69)
        Me.LayoutControlItem33.Name = "txtEmployerOtheritem"
        Me.LayoutControlItem33.Size = New System.Drawing.Size(186, 26)
        Me.LayoutControlItem33.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem33.TextVisible = False
        '
        'LayoutControlItem34
        '
        Me.LayoutControlItem34.Control = Me.optEmployerOther
        Me.LayoutControlItem34.CustomizationFormText = "optEmployerOtheritem"
        Me.LayoutControlItem34.Location = New System.Drawing.Point(0, 46)
        Me.LayoutControlItem34.Name = "optEmployerOtheritem"
        Me.LayoutControlItem34.Size = New System.Drawing.Size(186, 23)
        Me.LayoutControlItem34.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem34.TextVisible = False
        '
        'LayoutControlItem35
        '
        Me.LayoutControlItem35.Control = Me.optEmployerRetail
        Me.LayoutControlItem35.CustomizationFormText = "optEmployerRetailitem"
        Me.LayoutControlItem35.Location = New System.Drawing.Point(105, 23)
        Me.LayoutControlItem35.Name = "optEmployerRetailitem"
        Me.LayoutControlItem35.Size = New System.Drawing.Size(81, 23)
        Me.LayoutControlItem35.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem35.TextVisible = False
        '
        'LayoutControlItem36
        '
        Me.LayoutControlItem36.Control = Me.optEmployerManufacturing
        Me.LayoutControlItem36.CustomizationFormText = "optEmployerManufacturingitem"
        Me.LayoutControlItem36.Location = New System.Drawing.Point(0, 23)
        Me.LayoutControlItem36.Name = "optEmployerManufacturingitem"
        Me.LayoutControlItem36.Size = New System.Drawing.Size(105, 23)
        Me.LayoutControlItem36.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem36.TextVisible = False
        '
        'LayoutControlItem37
        '
        Me.LayoutControlItem37.Control = Me.optEmployerWholesale
        Me.LayoutControlItem37.CustomizationFormText = "optEmployerWholesaleitem"
        Me.LayoutControlItem37.Location = New System.Drawing.Point(105, 0)
        Me.LayoutControlItem37.Name = "optEmployerWholesaleitem"
        Me.LayoutControlItem37.Size = New System.Drawing.Size(81, 23)
        Me.LayoutControlItem37.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem37.TextVisible = False
        '
        'LayoutControlItem38
        '
        Me.LayoutControlItem38.Control = Me.optEmployerService
        Me.LayoutControlItem38.CustomizationFormText = "optEmployerServiceitem"
        Me.LayoutControlItem38.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem38.Name = "optEmployerServiceitem"
        Me.LayoutControlItem38.Size = New System.Drawing.Size(105, 23)
        Me.LayoutControlItem38.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem38.TextVisible = False
        '
        'EmptySpaceItem5
        '
        Me.EmptySpaceItem5.AllowHotTrack = False
        Me.EmptySpaceItem5.CustomizationFormText = "EmptySpaceItem5"
        Me.EmptySpaceItem5.Location = New System.Drawing.Point(0, 186)
        Me.EmptySpaceItem5.Name = "EmptySpaceItem5"
        Me.EmptySpaceItem5.Size = New System.Drawing.Size(685, 140)
        Me.EmptySpaceItem5.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem26
        '
        Me.LayoutControlItem26.Control = Me.grpEmployerInsuranceConvertedLayout
        Me.LayoutControlItem26.CustomizationFormText = "grpEmployerInsuranceConvertedLayoutitem"
        Me.LayoutControlItem26.Location = New System.Drawing.Point(0, 104)
        Me.LayoutControlItem26.Name = "grpEmployerInsuranceConvertedLayoutitem"
        Me.LayoutControlItem26.Size = New System.Drawing.Size(246, 82)
        Me.LayoutControlItem26.TextLocation = DevExpress.Utils.Locations.Left
        Me.LayoutControlItem26.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem26.TextVisible = False
        '
        'EmptySpaceItem4
        '
        Me.EmptySpaceItem4.AllowHotTrack = False
        Me.EmptySpaceItem4.CustomizationFormText = "EmptySpaceItem4"
        Me.EmptySpaceItem4.Location = New System.Drawing.Point(246, 104)
        Me.EmptySpaceItem4.Name = "EmptySpaceItem4"
        Me.EmptySpaceItem4.Size = New System.Drawing.Size(247, 82)
        Me.EmptySpaceItem4.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem6
        '
        Me.EmptySpaceItem6.AllowHotTrack = False
        Me.EmptySpaceItem6.CustomizationFormText = "EmptySpaceItem6"
        Me.EmptySpaceItem6.Location = New System.Drawing.Point(493, 121)
        Me.EmptySpaceItem6.Name = "EmptySpaceItem6"
        Me.EmptySpaceItem6.Size = New System.Drawing.Size(192, 65)
        Me.EmptySpaceItem6.TextSize = New System.Drawing.Size(0, 0)
        '
        'pageInsurer
        '
        Me.pageInsurer.Controls.Add(Me.PanelInsurerConvertedLayout)
        Me.pageInsurer.Name = "pageInsurer"
        Me.pageInsurer.Size = New System.Drawing.Size(685, 378)
        Me.pageInsurer.Text = "Insurer"
        '
        'PanelInsurerConvertedLayout
        '
        Me.PanelInsurerConvertedLayout.AllowCustomization = False
        Me.PanelInsurerConvertedLayout.Controls.Add(Me.cmbInsurerName)
        Me.PanelInsurerConvertedLayout.Controls.Add(Me.txtInsurerPolicyNumber)
        Me.PanelInsurerConvertedLayout.Controls.Add(Me.txtInsurerAddress)
        Me.PanelInsurerConvertedLayout.Controls.Add(Me.txtInsurerTaxID)
        Me.PanelInsurerConvertedLayout.Controls.Add(Me.txtInsurerPhone)
        Me.PanelInsurerConvertedLayout.Controls.Add(Me.txtInsurerAttorney)
        Me.PanelInsurerConvertedLayout.Controls.Add(Me.txtInsurerCaseFileNumber)
        Me.PanelInsurerConvertedLayout.Controls.Add(Me.dtInsurerReceived)
        Me.PanelInsurerConvertedLayout.Controls.Add(Me.chkInsurerReceivedFirstReport)
        Me.PanelInsurerConvertedLayout.Controls.Add(Me.txtInsurerRepPhone)
        Me.PanelInsurerConvertedLayout.Controls.Add(Me.txtInsurerRepAddress)
        Me.PanelInsurerConvertedLayout.Controls.Add(Me.txtInsurerRepName)
        Me.PanelInsurerConvertedLayout.Controls.Add(Me.chkInsurerRepSameAddress)
        Me.PanelInsurerConvertedLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelInsurerConvertedLayout.Location = New System.Drawing.Point(0, 0)
        Me.PanelInsurerConvertedLayout.Name = "PanelInsurerConvertedLayout"
        Me.PanelInsurerConvertedLayout.Root = Me.LayoutControlGroup3
        Me.PanelInsurerConvertedLayout.Size = New System.Drawing.Size(685, 378)
        Me.PanelInsurerConvertedLayout.TabIndex = 17
        '
        'cmbInsurerName
        '
        Me.cmbInsurerName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbInsurerName.Location = New System.Drawing.Point(101, 2)
        Me.cmbInsurerName.Name = "cmbInsurerName"
        Me.cmbInsurerName.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbInsurerName.Properties.Appearance.Options.UseFont = True
        EditorButtonImageOptions8.Image = CType(resources.GetObject("EditorButtonImageOptions9.Image"), System.Drawing.Image)
        ToolTipTitleItem3.Text = "Choose Existing Party"
        ToolTipItem3.Appearance.Image = My.Resources.Resources.group
        ToolTipItem3.Appearance.Options.UseImage = True
        ToolTipItem3.ImageOptions.Image = My.Resources.Resources.group
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "Click to choose a party you've entered previously."
        SuperToolTip2.Items.Add(ToolTipTitleItem3)
        SuperToolTip2.Items.Add(ToolTipItem3)
        Me.cmbInsurerName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions8, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject37, SerializableAppearanceObject38, SerializableAppearanceObject39, SerializableAppearanceObject40, "", Nothing, SuperToolTip2, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.cmbInsurerName.Properties.Sorted = True
        Me.cmbInsurerName.Size = New System.Drawing.Size(333, 22)
        Me.cmbInsurerName.StyleController = Me.PanelInsurerConvertedLayout
        ToolTipTitleItem4.Text = "Insurer Name"
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = "Type in the insurer's name, or select a previously entered insurerfrom the drop-d" &
    "own list."
        SuperToolTip3.Items.Add(ToolTipTitleItem4)
        SuperToolTip3.Items.Add(ToolTipItem4)
        Me.cmbInsurerName.SuperTip = SuperToolTip3
        Me.cmbInsurerName.TabIndex = 1
        '
        'txtInsurerPolicyNumber
        '
        Me.txtInsurerPolicyNumber.Location = New System.Drawing.Point(101, 80)
        Me.txtInsurerPolicyNumber.Name = "txtInsurerPolicyNumber"
        Me.txtInsurerPolicyNumber.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInsurerPolicyNumber.Properties.Appearance.Options.UseFont = True
        Me.txtInsurerPolicyNumber.Size = New System.Drawing.Size(333, 22)
        Me.txtInsurerPolicyNumber.StyleController = Me.PanelInsurerConvertedLayout
        Me.txtInsurerPolicyNumber.TabIndex = 9
        '
        'txtInsurerAddress
        '
        Me.txtInsurerAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtInsurerAddress.Location = New System.Drawing.Point(101, 28)
        Me.txtInsurerAddress.Name = "txtInsurerAddress"
        Me.txtInsurerAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInsurerAddress.Properties.Appearance.Options.UseFont = True
        Me.txtInsurerAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions9, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject41, SerializableAppearanceObject42, SerializableAppearanceObject43, SerializableAppearanceObject44, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtInsurerAddress.Properties.ReadOnly = True
        Me.txtInsurerAddress.Size = New System.Drawing.Size(333, 22)
        Me.txtInsurerAddress.StyleController = Me.PanelInsurerConvertedLayout
        ToolTipTitleItem5.Text = "Insurer Address"
        ToolTipItem5.LeftIndent = 6
        ToolTipItem5.Text = "Click to enter or edit the address of the insurer."
        SuperToolTip4.Items.Add(ToolTipTitleItem5)
        SuperToolTip4.Items.Add(ToolTipItem5)
        Me.txtInsurerAddress.SuperTip = SuperToolTip4
        Me.txtInsurerAddress.TabIndex = 3
        '
        'txtInsurerTaxID
        '
        Me.txtInsurerTaxID.Location = New System.Drawing.Point(254, 54)
        Me.txtInsurerTaxID.Name = "txtInsurerTaxID"
        Me.txtInsurerTaxID.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInsurerTaxID.Properties.Appearance.Options.UseFont = True
        Me.txtInsurerTaxID.Size = New System.Drawing.Size(180, 22)
        Me.txtInsurerTaxID.StyleController = Me.PanelInsurerConvertedLayout
        Me.txtInsurerTaxID.TabIndex = 7
        '
        'txtInsurerPhone
        '
        Me.txtInsurerPhone.Location = New System.Drawing.Point(101, 54)
        Me.txtInsurerPhone.Name = "txtInsurerPhone"
        Me.txtInsurerPhone.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInsurerPhone.Properties.Appearance.Options.UseFont = True
        Me.txtInsurerPhone.Size = New System.Drawing.Size(109, 22)
        Me.txtInsurerPhone.StyleController = Me.PanelInsurerConvertedLayout
        Me.txtInsurerPhone.TabIndex = 5
        '
        'txtInsurerAttorney
        '
        Me.txtInsurerAttorney.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtInsurerAttorney.Location = New System.Drawing.Point(5, 351)
        Me.txtInsurerAttorney.Name = "txtInsurerAttorney"
        Me.txtInsurerAttorney.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInsurerAttorney.Properties.Appearance.Options.UseFont = True
        Me.txtInsurerAttorney.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Choose...", -1, True, True, False, EditorButtonImageOptions10, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject45, SerializableAppearanceObject46, SerializableAppearanceObject47, SerializableAppearanceObject48, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtInsurerAttorney.Properties.ReadOnly = True
        Me.txtInsurerAttorney.Size = New System.Drawing.Size(675, 22)
        Me.txtInsurerAttorney.StyleController = Me.PanelInsurerConvertedLayout
        ToolTipTitleItem6.Text = "Attorney Representing this Party"
        ToolTipItem6.LeftIndent = 6
        ToolTipItem6.Text = "Click the ""Choose"" button to select the attorney (if any) that is representing th" &
    "is party in this case."
        SuperToolTip5.Items.Add(ToolTipTitleItem6)
        SuperToolTip5.Items.Add(ToolTipItem6)
        Me.txtInsurerAttorney.SuperTip = SuperToolTip5
        Me.txtInsurerAttorney.TabIndex = 13
        '
        'txtInsurerCaseFileNumber
        '
        Me.txtInsurerCaseFileNumber.Location = New System.Drawing.Point(540, 74)
        Me.txtInsurerCaseFileNumber.Name = "txtInsurerCaseFileNumber"
        Me.txtInsurerCaseFileNumber.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInsurerCaseFileNumber.Properties.Appearance.Options.UseFont = True
        Me.txtInsurerCaseFileNumber.Size = New System.Drawing.Size(140, 22)
        Me.txtInsurerCaseFileNumber.StyleController = Me.PanelInsurerConvertedLayout
        Me.txtInsurerCaseFileNumber.TabIndex = 4
        '
        'dtInsurerReceived
        '
        Me.dtInsurerReceived.EditValue = Nothing
        Me.dtInsurerReceived.Location = New System.Drawing.Point(540, 48)
        Me.dtInsurerReceived.Name = "dtInsurerReceived"
        Me.dtInsurerReceived.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtInsurerReceived.Properties.Appearance.Options.UseFont = True
        Me.dtInsurerReceived.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtInsurerReceived.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtInsurerReceived.Size = New System.Drawing.Size(140, 22)
        Me.dtInsurerReceived.StyleController = Me.PanelInsurerConvertedLayout
        Me.dtInsurerReceived.TabIndex = 2
        '
        'chkInsurerReceivedFirstReport
        '
        Me.chkInsurerReceivedFirstReport.Location = New System.Drawing.Point(441, 25)
        Me.chkInsurerReceivedFirstReport.Name = "chkInsurerReceivedFirstReport"
        Me.chkInsurerReceivedFirstReport.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkInsurerReceivedFirstReport.Properties.Appearance.Options.UseFont = True
        Me.chkInsurerReceivedFirstReport.Properties.Caption = "Received first report of injury (Form 101)"
        Me.chkInsurerReceivedFirstReport.Size = New System.Drawing.Size(239, 19)
        Me.chkInsurerReceivedFirstReport.StyleController = Me.PanelInsurerConvertedLayout
        Me.chkInsurerReceivedFirstReport.TabIndex = 0
        '
        'txtInsurerRepPhone
        '
        Me.txtInsurerRepPhone.Location = New System.Drawing.Point(104, 204)
        Me.txtInsurerRepPhone.Name = "txtInsurerRepPhone"
        Me.txtInsurerRepPhone.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInsurerRepPhone.Properties.Appearance.Options.UseFont = True
        Me.txtInsurerRepPhone.Size = New System.Drawing.Size(327, 22)
        Me.txtInsurerRepPhone.StyleController = Me.PanelInsurerConvertedLayout
        Me.txtInsurerRepPhone.TabIndex = 6
        '
        'txtInsurerRepAddress
        '
        Me.txtInsurerRepAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtInsurerRepAddress.Location = New System.Drawing.Point(104, 155)
        Me.txtInsurerRepAddress.Name = "txtInsurerRepAddress"
        Me.txtInsurerRepAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInsurerRepAddress.Properties.Appearance.Options.UseFont = True
        Me.txtInsurerRepAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions11, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject49, SerializableAppearanceObject50, SerializableAppearanceObject51, SerializableAppearanceObject52, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtInsurerRepAddress.Properties.ReadOnly = True
        Me.txtInsurerRepAddress.Size = New System.Drawing.Size(327, 22)
        Me.txtInsurerRepAddress.StyleController = Me.PanelInsurerConvertedLayout
        ToolTipTitleItem7.Text = "Claim Representative Address"
        ToolTipItem7.LeftIndent = 6
        ToolTipItem7.Text = "Click to enter or edit the claim representative's address."
        SuperToolTip6.Items.Add(ToolTipTitleItem7)
        SuperToolTip6.Items.Add(ToolTipItem7)
        Me.txtInsurerRepAddress.SuperTip = SuperToolTip6
        Me.txtInsurerRepAddress.TabIndex = 3
        '
        'txtInsurerRepName
        '
        Me.txtInsurerRepName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtInsurerRepName.Location = New System.Drawing.Point(104, 129)
        Me.txtInsurerRepName.Name = "txtInsurerRepName"
        Me.txtInsurerRepName.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInsurerRepName.Properties.Appearance.Options.UseFont = True
        Me.txtInsurerRepName.Size = New System.Drawing.Size(327, 22)
        Me.txtInsurerRepName.StyleController = Me.PanelInsurerConvertedLayout
        Me.txtInsurerRepName.TabIndex = 1
        '
        'chkInsurerRepSameAddress
        '
        Me.chkInsurerRepSameAddress.Location = New System.Drawing.Point(5, 181)
        Me.chkInsurerRepSameAddress.Name = "chkInsurerRepSameAddress"
        Me.chkInsurerRepSameAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkInsurerRepSameAddress.Properties.Appearance.Options.UseFont = True
        Me.chkInsurerRepSameAddress.Properties.Caption = "Use the same address as the insurer"
        Me.chkInsurerRepSameAddress.Size = New System.Drawing.Size(426, 19)
        Me.chkInsurerRepSameAddress.StyleController = Me.PanelInsurerConvertedLayout
        ToolTipTitleItem8.Text = "Claim Representative Address"
        ToolTipItem8.LeftIndent = 6
        ToolTipItem8.Text = "Check this box if the claim representative's address is the same as the insurer's" &
    " address."
        SuperToolTip7.Items.Add(ToolTipTitleItem8)
        SuperToolTip7.Items.Add(ToolTipItem8)
        Me.chkInsurerRepSameAddress.SuperTip = SuperToolTip7
        Me.chkInsurerRepSameAddress.TabIndex = 4
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.AppearanceGroup.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup3.AppearanceGroup.Options.UseFont = True
        Me.LayoutControlGroup3.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup3.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlGroup3.CustomizationFormText = "LayoutControlGroup3"
        Me.LayoutControlGroup3.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup3.GroupBordersVisible = False
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem7, Me.LayoutControlItem8, Me.LayoutControlItem9, Me.LayoutControlItem39, Me.LayoutControlItem40, Me.LayoutControlGroup15, Me.LayoutControlGroup14, Me.LayoutControlGroup13, Me.EmptySpaceItem7, Me.EmptySpaceItem8})
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(685, 378)
        Me.LayoutControlGroup3.TextVisible = False
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.cmbInsurerName
        Me.LayoutControlItem7.CustomizationFormText = "Name:"
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem7.Name = "cmbInsurerNameitem"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(436, 26)
        Me.LayoutControlItem7.Text = "Name:"
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(96, 15)
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.txtInsurerPolicyNumber
        Me.LayoutControlItem8.CustomizationFormText = "Policy Number:"
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 78)
        Me.LayoutControlItem8.Name = "txtInsurerPolicyNumberitem"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(436, 26)
        Me.LayoutControlItem8.Text = "Policy Number:"
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(96, 15)
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.txtInsurerAddress
        Me.LayoutControlItem9.CustomizationFormText = "Address:"
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem9.Name = "txtInsurerAddressitem"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(436, 26)
        Me.LayoutControlItem9.Text = "Address:"
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(96, 15)
        '
        'LayoutControlItem39
        '
        Me.LayoutControlItem39.Control = Me.txtInsurerTaxID
        Me.LayoutControlItem39.CustomizationFormText = "Tax ID:"
        Me.LayoutControlItem39.Location = New System.Drawing.Point(212, 52)
        Me.LayoutControlItem39.Name = "txtInsurerTaxIDitem"
        Me.LayoutControlItem39.Size = New System.Drawing.Size(224, 26)
        Me.LayoutControlItem39.Text = "Tax ID:"
        Me.LayoutControlItem39.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.LayoutControlItem39.TextSize = New System.Drawing.Size(35, 15)
        Me.LayoutControlItem39.TextToControlDistance = 5
        '
        'LayoutControlItem40
        '
        Me.LayoutControlItem40.Control = Me.txtInsurerPhone
        Me.LayoutControlItem40.CustomizationFormText = "Phone:"
        Me.LayoutControlItem40.Location = New System.Drawing.Point(0, 52)
        Me.LayoutControlItem40.Name = "txtInsurerPhoneitem"
        Me.LayoutControlItem40.Size = New System.Drawing.Size(212, 26)
        Me.LayoutControlItem40.Text = "Phone:"
        Me.LayoutControlItem40.TextSize = New System.Drawing.Size(96, 15)
        '
        'LayoutControlGroup15
        '
        Me.LayoutControlGroup15.CustomizationFormText = "Claim Representative"
        Me.LayoutControlGroup15.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem45, Me.LayoutControlItem46, Me.LayoutControlItem47, Me.LayoutControlItem48})
        Me.LayoutControlGroup15.Location = New System.Drawing.Point(0, 104)
        Me.LayoutControlGroup15.Name = "grpInsurerClaimRepresentativeitem"
        Me.LayoutControlGroup15.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup15.Size = New System.Drawing.Size(436, 127)
        Me.LayoutControlGroup15.Text = "Claim Representative"
        '
        'LayoutControlItem45
        '
        Me.LayoutControlItem45.Control = Me.txtInsurerRepPhone
        Me.LayoutControlItem45.CustomizationFormText = "Phone:"
        Me.LayoutControlItem45.Location = New System.Drawing.Point(0, 75)
        Me.LayoutControlItem45.Name = "txtInsurerRepPhoneitem"
        Me.LayoutControlItem45.Size = New System.Drawing.Size(430, 26)
        Me.LayoutControlItem45.Text = "Phone:"
        Me.LayoutControlItem45.TextSize = New System.Drawing.Size(96, 15)
        '
        'LayoutControlItem46
        '
        Me.LayoutControlItem46.Control = Me.txtInsurerRepAddress
        Me.LayoutControlItem46.CustomizationFormText = "Address:"
        Me.LayoutControlItem46.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem46.Name = "txtInsurerRepAddressitem"
        Me.LayoutControlItem46.Size = New System.Drawing.Size(430, 26)
        Me.LayoutControlItem46.Text = "Address:"
        Me.LayoutControlItem46.TextSize = New System.Drawing.Size(96, 15)
        '
        'LayoutControlItem47
        '
        Me.LayoutControlItem47.Control = Me.txtInsurerRepName
        Me.LayoutControlItem47.CustomizationFormText = "Name:"
        Me.LayoutControlItem47.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem47.Name = "txtInsurerRepNameitem"
        Me.LayoutControlItem47.Size = New System.Drawing.Size(430, 26)
        Me.LayoutControlItem47.Text = "Name:"
        Me.LayoutControlItem47.TextSize = New System.Drawing.Size(96, 15)
        '
        'LayoutControlItem48
        '
        Me.LayoutControlItem48.Control = Me.chkInsurerRepSameAddress
        Me.LayoutControlItem48.CustomizationFormText = "chkInsurerRepSameAddressitem"
        Me.LayoutControlItem48.Location = New System.Drawing.Point(0, 52)
        Me.LayoutControlItem48.Name = "chkInsurerRepSameAddressitem"
        Me.LayoutControlItem48.Size = New System.Drawing.Size(430, 23)
        Me.LayoutControlItem48.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem48.TextVisible = False
        '
        'LayoutControlGroup14
        '
        Me.LayoutControlGroup14.CustomizationFormText = "First Report of Injury"
        Me.LayoutControlGroup14.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem42, Me.LayoutControlItem43, Me.LayoutControlItem44})
        Me.LayoutControlGroup14.Location = New System.Drawing.Point(436, 0)
        Me.LayoutControlGroup14.Name = "GroupControl1item"
        Me.LayoutControlGroup14.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup14.Size = New System.Drawing.Size(249, 104)
        Me.LayoutControlGroup14.Text = "First Report of Injury"
        '
        'LayoutControlItem42
        '
        Me.LayoutControlItem42.Control = Me.txtInsurerCaseFileNumber
        Me.LayoutControlItem42.CustomizationFormText = "Case File Number:"
        Me.LayoutControlItem42.Location = New System.Drawing.Point(0, 49)
        Me.LayoutControlItem42.Name = "txtInsurerCaseFileNumberitem"
        Me.LayoutControlItem42.Size = New System.Drawing.Size(243, 29)
        Me.LayoutControlItem42.Text = "Case File Number:"
        Me.LayoutControlItem42.TextSize = New System.Drawing.Size(96, 15)
        '
        'LayoutControlItem43
        '
        Me.LayoutControlItem43.Control = Me.dtInsurerReceived
        Me.LayoutControlItem43.CustomizationFormText = "Date received:"
        Me.LayoutControlItem43.Location = New System.Drawing.Point(0, 23)
        Me.LayoutControlItem43.Name = "dtInsurerReceiveditem"
        Me.LayoutControlItem43.Size = New System.Drawing.Size(243, 26)
        Me.LayoutControlItem43.Text = "Date received:"
        Me.LayoutControlItem43.TextSize = New System.Drawing.Size(96, 15)
        '
        'LayoutControlItem44
        '
        Me.LayoutControlItem44.Control = Me.chkInsurerReceivedFirstReport
        Me.LayoutControlItem44.CustomizationFormText = "chkInsurerReceivedFirstReportitem"
        Me.LayoutControlItem44.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem44.Name = "chkInsurerReceivedFirstReportitem"
        Me.LayoutControlItem44.Size = New System.Drawing.Size(243, 23)
        Me.LayoutControlItem44.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem44.TextVisible = False
        '
        'LayoutControlGroup13
        '
        Me.LayoutControlGroup13.CustomizationFormText = "Attorney representing this party"
        Me.LayoutControlGroup13.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem41})
        Me.LayoutControlGroup13.Location = New System.Drawing.Point(0, 326)
        Me.LayoutControlGroup13.Name = "GroupBox3item"
        Me.LayoutControlGroup13.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup13.Size = New System.Drawing.Size(685, 52)
        Me.LayoutControlGroup13.Text = "Attorney representing this party"
        '
        'LayoutControlItem41
        '
        Me.LayoutControlItem41.Control = Me.txtInsurerAttorney
        Me.LayoutControlItem41.CustomizationFormText = "txtInsurerAttorneyitem"
        Me.LayoutControlItem41.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem41.Name = "txtInsurerAttorneyitem"
        Me.LayoutControlItem41.Size = New System.Drawing.Size(679, 26)
        Me.LayoutControlItem41.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem41.TextVisible = False
        '
        'EmptySpaceItem7
        '
        Me.EmptySpaceItem7.AllowHotTrack = False
        Me.EmptySpaceItem7.CustomizationFormText = "EmptySpaceItem7"
        Me.EmptySpaceItem7.Location = New System.Drawing.Point(436, 104)
        Me.EmptySpaceItem7.Name = "EmptySpaceItem7"
        Me.EmptySpaceItem7.Size = New System.Drawing.Size(249, 127)
        Me.EmptySpaceItem7.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem8
        '
        Me.EmptySpaceItem8.AllowHotTrack = False
        Me.EmptySpaceItem8.CustomizationFormText = "EmptySpaceItem8"
        Me.EmptySpaceItem8.Location = New System.Drawing.Point(0, 231)
        Me.EmptySpaceItem8.Name = "EmptySpaceItem8"
        Me.EmptySpaceItem8.Size = New System.Drawing.Size(685, 95)
        Me.EmptySpaceItem8.TextSize = New System.Drawing.Size(0, 0)
        '
        'pageThirdParty
        '
        Me.pageThirdParty.Controls.Add(Me.PanelThirdPartyConvertedLayout)
        Me.pageThirdParty.Name = "pageThirdParty"
        Me.pageThirdParty.Size = New System.Drawing.Size(685, 378)
        Me.pageThirdParty.Text = "Third Party"
        '
        'PanelThirdPartyConvertedLayout
        '
        Me.PanelThirdPartyConvertedLayout.AllowCustomization = False
    End Sub

End Class
