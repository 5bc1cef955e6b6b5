Partial Class frmRIRealEstate
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim EditorButtonImageOptions29 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject29 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject30 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject31 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject32 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem8 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem8 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip9 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem9 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem9 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions30 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject33 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject34 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject35 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject36 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip10 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem10 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem10 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.txtSubordinateHolderAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions29, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject29, SerializableAppearanceObject30, SerializableAppearanceObject31, SerializableAppearanceObject32, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtSubordinateHolderAddress.Properties.ReadOnly = True
        Me.txtSubordinateHolderAddress.Size = New System.Drawing.Size(324, 22)
        Me.txtSubordinateHolderAddress.StyleController = Me.PanelMortgageConvertedLayout
        ToolTipTitleItem8.Text = "Holder Address"
        ToolTipItem8.LeftIndent = 6
        ToolTipItem8.Text = "Click to enter or edit the address of the holder."
        SuperToolTip8.Items.Add(ToolTipTitleItem8)
        SuperToolTip8.Items.Add(ToolTipItem8)
        Me.txtSubordinateHolderAddress.SuperTip = SuperToolTip8
        Me.txtSubordinateHolderAddress.TabIndex = 16
        '
        'txtSubordinateMonthlyPayment
        '
        Me.txtSubordinateMonthlyPayment.Location = New System.Drawing.Point(109, 264)
        Me.txtSubordinateMonthlyPayment.Name = "txtSubordinateMonthlyPayment"
        Me.txtSubordinateMonthlyPayment.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubordinateMonthlyPayment.Properties.Appearance.Options.UseFont = True
        Me.txtSubordinateMonthlyPayment.Size = New System.Drawing.Size(148, 22)
        Me.txtSubordinateMonthlyPayment.StyleController = Me.PanelMortgageConvertedLayout
        Me.txtSubordinateMonthlyPayment.TabIndex = 14
        '
        'txtSubordinateTerm
        '
        Me.txtSubordinateTerm.Location = New System.Drawing.Point(295, 238)
        Me.txtSubordinateTerm.Name = "txtSubordinateTerm"
        Me.txtSubordinateTerm.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubordinateTerm.Properties.Appearance.Options.UseFont = True
        Me.txtSubordinateTerm.Size = New System.Drawing.Size(124, 22)
        Me.txtSubordinateTerm.StyleController = Me.PanelMortgageConvertedLayout
        Me.txtSubordinateTerm.TabIndex = 13
        '
        'txtSubordinateInterestRate
        '
        Me.txtSubordinateInterestRate.Location = New System.Drawing.Point(76, 238)
        Me.txtSubordinateInterestRate.Name = "txtSubordinateInterestRate"
        Me.txtSubordinateInterestRate.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubordinateInterestRate.Properties.Appearance.Options.UseFont = True
        Me.txtSubordinateInterestRate.Size = New System.Drawing.Size(181, 22)
        Me.txtSubordinateInterestRate.StyleController = Me.PanelMortgageConvertedLayout
        Me.txtSubordinateInterestRate.TabIndex = 12
        '
        'dtSubordinateDate
        '
        Me.dtSubordinateDate.EditValue = Nothing
        Me.dtSubordinateDate.Location = New System.Drawing.Point(291, 212)
        Me.dtSubordinateDate.Name = "dtSubordinateDate"
        Me.dtSubordinateDate.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtSubordinateDate.Properties.Appearance.Options.UseFont = True
        Me.dtSubordinateDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        Me.dtSubordinateDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtSubordinateDate.Size = New System.Drawing.Size(128, 22)
        Me.dtSubordinateDate.StyleController = Me.PanelMortgageConvertedLayout
        Me.dtSubordinateDate.TabIndex = 11
        '
        'txtSubordinateAmount
        '
        Me.txtSubordinateAmount.Location = New System.Drawing.Point(58, 212)
        Me.txtSubordinateAmount.Name = "txtSubordinateAmount"
        Me.txtSubordinateAmount.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubordinateAmount.Properties.Appearance.Options.UseFont = True
        Me.txtSubordinateAmount.Size = New System.Drawing.Size(199, 22)
        Me.txtSubordinateAmount.StyleController = Me.PanelMortgageConvertedLayout
        Me.txtSubordinateAmount.TabIndex = 10
        '
        'txtSubordinateHolderName
        '
        Me.txtSubordinateHolderName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSubordinateHolderName.Location = New System.Drawing.Point(85, 290)
        Me.txtSubordinateHolderName.Name = "txtSubordinateHolderName"
        Me.txtSubordinateHolderName.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubordinateHolderName.Properties.Appearance.Options.UseFont = True
        Me.txtSubordinateHolderName.Size = New System.Drawing.Size(334, 22)
        Me.txtSubordinateHolderName.StyleController = Me.PanelMortgageConvertedLayout
        ToolTipTitleItem9.Text = "Holder Name"
        ToolTipItem9.LeftIndent = 6
        ToolTipItem9.Text = "Click to enter or edit the name of the holder."
        SuperToolTip9.Items.Add(ToolTipTitleItem9)
        SuperToolTip9.Items.Add(ToolTipItem9)
        Me.txtSubordinateHolderName.SuperTip = SuperToolTip9
        Me.txtSubordinateHolderName.TabIndex = 15
        '
        'txtFEMortgageMonthlyPayment
        '
        Me.txtFEMortgageMonthlyPayment.Location = New System.Drawing.Point(530, 240)
        Me.txtFEMortgageMonthlyPayment.Name = "txtFEMortgageMonthlyPayment"
        Me.txtFEMortgageMonthlyPayment.Size = New System.Drawing.Size(141, 20)
        Me.txtFEMortgageMonthlyPayment.StyleController = Me.PanelMortgageConvertedLayout
        Me.txtFEMortgageMonthlyPayment.TabIndex = 21
        '
        'txtFEMortgageInterestRate
        '
        Me.txtFEMortgageInterestRate.Location = New System.Drawing.Point(497, 188)
        Me.txtFEMortgageInterestRate.Name = "txtFEMortgageInterestRate"
        Me.txtFEMortgageInterestRate.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFEMortgageInterestRate.Properties.Appearance.Options.UseFont = True
        Me.txtFEMortgageInterestRate.Size = New System.Drawing.Size(174, 22)
        Me.txtFEMortgageInterestRate.StyleController = Me.PanelMortgageConvertedLayout
        Me.txtFEMortgageInterestRate.TabIndex = 19
        '
        'dtFEMortgageLoanDate
        '
        Me.dtFEMortgageLoanDate.EditValue = Nothing
        Me.dtFEMortgageLoanDate.Location = New System.Drawing.Point(487, 162)
        Me.dtFEMortgageLoanDate.Name = "dtFEMortgageLoanDate"
        Me.dtFEMortgageLoanDate.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtFEMortgageLoanDate.Properties.Appearance.Options.UseFont = True
        Me.dtFEMortgageLoanDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        Me.dtFEMortgageLoanDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtFEMortgageLoanDate.Size = New System.Drawing.Size(184, 22)
        Me.dtFEMortgageLoanDate.StyleController = Me.PanelMortgageConvertedLayout
        Me.dtFEMortgageLoanDate.TabIndex = 18
        '
        'txtFEMortgageLoanAmount
        '
        Me.txtFEMortgageLoanAmount.Location = New System.Drawing.Point(506, 136)
        Me.txtFEMortgageLoanAmount.Name = "txtFEMortgageLoanAmount"
        Me.txtFEMortgageLoanAmount.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFEMortgageLoanAmount.Properties.Appearance.Options.UseFont = True
        Me.txtFEMortgageLoanAmount.Size = New System.Drawing.Size(165, 22)
        Me.txtFEMortgageLoanAmount.StyleController = Me.PanelMortgageConvertedLayout
        Me.txtFEMortgageLoanAmount.TabIndex = 17
        '
        'txtFEMortgageTerm
        '
        Me.txtFEMortgageTerm.Location = New System.Drawing.Point(463, 214)
        Me.txtFEMortgageTerm.Name = "txtFEMortgageTerm"
        Me.txtFEMortgageTerm.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFEMortgageTerm.Properties.Appearance.Options.UseFont = True
        Me.txtFEMortgageTerm.Size = New System.Drawing.Size(208, 22)
        Me.txtFEMortgageTerm.StyleController = Me.PanelMortgageConvertedLayout
        Me.txtFEMortgageTerm.TabIndex = 20
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.AppearanceGroup.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup3.AppearanceGroup.Options.UseFont = True
        Me.LayoutControlGroup3.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup3.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlGroup3.CustomizationFormText = "Root"
        Me.LayoutControlGroup3.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup3.GroupBordersVisible = False
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup4, Me.LayoutControlGroup5, Me.EmptySpaceItem6, Me.EmptySpaceItem7})
        Me.LayoutControlGroup3.Name = "Root"
        Me.LayoutControlGroup3.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(679, 375)
        Me.LayoutControlGroup3.TextVisible = False
        '
        'LayoutControlGroup4
        '
        Me.LayoutControlGroup4.CustomizationFormText = "Purchase"
        Me.LayoutControlGroup4.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem24, Me.LayoutControlItem25, Me.LayoutControlItem26, Me.LayoutControlItem27, Me.LayoutControlItem28, Me.EmptySpaceItem3})
        Me.LayoutControlGroup4.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup4.Name = "grpPurchaseitem"
        Me.LayoutControlGroup4.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignLocal
        Me.LayoutControlGroup4.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup4.Size = New System.Drawing.Size(679, 78)
        Me.LayoutControlGroup4.Text = "Purchase"
        '
        'LayoutControlItem24
        '
        Me.LayoutControlItem24.Control = Me.txtDeedAdditionalDeposit
        Me.LayoutControlItem24.CustomizationFormText = "Additional deposit:"
        Me.LayoutControlItem24.Location = New System.Drawing.Point(190, 26)
        Me.LayoutControlItem24.Name = "txtDeedAdditionalDeposititem"
        Me.LayoutControlItem24.Size = New System.Drawing.Size(282, 26)
        Me.LayoutControlItem24.Text = "Additional deposit:"
        Me.LayoutControlItem24.TextSize = New System.Drawing.Size(100, 15)
        '
        'LayoutControlItem25
        '
        Me.LayoutControlItem25.Control = Me.txtDeedDeposit
        Me.LayoutControlItem25.CustomizationFormText = "Deposit:"
        Me.LayoutControlItem25.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem25.Name = "txtDeedDeposititem"
        Me.LayoutControlItem25.Size = New System.Drawing.Size(190, 26)
        Me.LayoutControlItem25.Text = "Deposit:"
        Me.LayoutControlItem25.TextSize = New System.Drawing.Size(43, 15)
        '
        'LayoutControlItem26
        '
        Me.LayoutControlItem26.Control = Me.txtDeedCashEquity
        Me.LayoutControlItem26.CustomizationFormText = "Cash equity:"
        Me.LayoutControlItem26.Location = New System.Drawing.Point(472, 0)
        Me.LayoutControlItem26.Name = "txtDeedCashEquityitem"
        Me.LayoutControlItem26.Size = New System.Drawing.Size(201, 26)
        Me.LayoutControlItem26.Text = "Cash equity:"
        Me.LayoutControlItem26.TextSize = New System.Drawing.Size(65, 15)
        '
        'LayoutControlItem27
        '
        Me.LayoutControlItem27.Control = Me.dtDeedSecurityInstrument
        Me.LayoutControlItem27.CustomizationFormText = "Security instrument date:"
        Me.LayoutControlItem27.Location = New System.Drawing.Point(190, 0)
        Me.LayoutControlItem27.Name = "dtDeedSecurityInstrumentitem"
        Me.LayoutControlItem27.Size = New System.Drawing.Size(282, 26)
        Me.LayoutControlItem27.Text = "Security instrument date:"
        Me.LayoutControlItem27.TextSize = New System.Drawing.Size(132, 15)
        '
        'LayoutControlItem28
        '
        Me.LayoutControlItem28.Control = Me.txtDeedPurchasePrice
        Me.LayoutControlItem28.CustomizationFormText = "Price:"
        Me.LayoutControlItem28.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem28.Name = "txtDeedPurchasePriceitem"
        Me.LayoutControlItem28.Size = New System.Drawing.Size(190, 26)
        Me.LayoutControlItem28.Text = "Price:"
        Me.LayoutControlItem28.TextSize = New System.Drawing.Size(29, 15)
        '
        'EmptySpaceItem3
        '
        Me.EmptySpaceItem3.AllowHotTrack = False
        Me.EmptySpaceItem3.CustomizationFormText = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Location = New System.Drawing.Point(472, 26)
        Me.EmptySpaceItem3.Name = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Size = New System.Drawing.Size(201, 26)
        Me.EmptySpaceItem3.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlGroup5
        '
        Me.LayoutControlGroup5.CustomizationFormText = "Mortgage"
        Me.LayoutControlGroup5.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem29, Me.LayoutControlItem30, Me.LayoutControlItem31, Me.LayoutControlItem32, Me.LayoutControlItem33, Me.LayoutControlGroup6, Me.LayoutControlGroup7, Me.EmptySpaceItem4})
        Me.LayoutControlGroup5.Location = New System.Drawing.Point(0, 88)
        Me.LayoutControlGroup5.Name = "grpMortgageitem"
        Me.LayoutControlGroup5.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignLocal
        Me.LayoutControlGroup5.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup5.Size = New System.Drawing.Size(679, 258)
        Me.LayoutControlGroup5.Text = "Mortgage"
        '
        'LayoutControlItem29
        '
        Me.LayoutControlItem29.Control = Me.txtMortgageMonthlyPayment
        Me.LayoutControlItem29.CustomizationFormText = "Monthly payment:"
        Me.LayoutControlItem29.Location = New System.Drawing.Point(0, 52)
        Me.LayoutControlItem29.Name = "txtMortgageMonthlyPaymentitem"
        Me.LayoutControlItem29.Size = New System.Drawing.Size(233, 24)
        Me.LayoutControlItem29.Text = "Monthly payment:"
        Me.LayoutControlItem29.TextSize = New System.Drawing.Size(98, 15)
        '
        'LayoutControlItem30
        '
        Me.LayoutControlItem30.Control = Me.txtMortgageTerm
        Me.LayoutControlItem30.CustomizationFormText = "Term:"
        Me.LayoutControlItem30.Location = New System.Drawing.Point(234, 26)
        Me.LayoutControlItem30.Name = "txtMortgageTermitem"
        Me.LayoutControlItem30.Size = New System.Drawing.Size(187, 26)
        Me.LayoutControlItem30.Text = "Term:"
        Me.LayoutControlItem30.TextSize = New System.Drawing.Size(31, 15)
        '
        'LayoutControlItem31
        '
        Me.LayoutControlItem31.Control = Me.txtMortgageInterestRate
        Me.LayoutControlItem31.CustomizationFormText = "Interest rate:"
        Me.LayoutControlItem31.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem31.Name = "txtMortgageInterestRateitem"
        Me.LayoutControlItem31.Size = New System.Drawing.Size(234, 26)
        Me.LayoutControlItem31.Text = "Interest rate:"
        Me.LayoutControlItem31.TextSize = New System.Drawing.Size(65, 15)
        '
        'LayoutControlItem32
        '
        Me.LayoutControlItem32.Control = Me.dtMortgageLoanDate
        Me.LayoutControlItem32.CustomizationFormText = "Loan date:"
        Me.LayoutControlItem32.Location = New System.Drawing.Point(234, 0)
        Me.LayoutControlItem32.Name = "dtMortgageLoanDateitem"
        Me.LayoutControlItem32.Size = New System.Drawing.Size(187, 26)
        Me.LayoutControlItem32.Text = "Loan date:"
        Me.LayoutControlItem32.TextSize = New System.Drawing.Size(55, 15)
        '
        'LayoutControlItem33
        '
        Me.LayoutControlItem33.Control = Me.txtMortgageLoanAmount
        Me.LayoutControlItem33.CustomizationFormText = "Loan amount:"
        Me.LayoutControlItem33.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem33.Name = "txtMortgageLoanAmountitem"
        Me.LayoutControlItem33.Size = New System.Drawing.Size(234, 26)
        Me.LayoutControlItem33.Text = "Loan amount:"
        Me.LayoutControlItem33.TextSize = New System.Drawing.Size(74, 15)
        '
        'LayoutControlGroup6
        '
        Me.LayoutControlGroup6.CustomizationFormText = "Subordinate Financing"
        Me.LayoutControlGroup6.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem34, Me.LayoutControlItem35, Me.LayoutControlItem36, Me.LayoutControlItem37, Me.LayoutControlItem38, Me.LayoutControlItem39, Me.LayoutControlItem40, Me.EmptySpaceItem5})
        Me.LayoutControlGroup6.Location = New System.Drawing.Point(0, 76)
        Me.LayoutControlGroup6.Name = "grpSubordinateFinancingitem"
        Me.LayoutControlGroup6.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup6.Size = New System.Drawing.Size(421, 156)
        Me.LayoutControlGroup6.Text = "Subordinate Financing"
        '
        'LayoutControlItem34
        '
        Me.LayoutControlItem34.Control = Me.txtSubordinateHolderAddress
        Me.LayoutControlItem34.CustomizationFormText = "Holder Address:"
        Me.LayoutControlItem34.Location = New System.Drawing.Point(0, 104)
        Me.LayoutControlItem34.Name = "txtSubordinateHolderAddressitem"
        Me.LayoutControlItem34.Size = New System.Drawing.Size(415, 26)
        Me.LayoutControlItem34.Text = "Holder Address:"
        Me.LayoutControlItem34.TextSize = New System.Drawing.Size(84, 15)
        '
        'LayoutControlItem35
        '
        Me.LayoutControlItem35.Control = Me.txtSubordinateMonthlyPayment
        Me.LayoutControlItem35.CustomizationFormText = "Monthly payment:"
        Me.LayoutControlItem35.Location = New System.Drawing.Point(0, 52)
        Me.LayoutControlItem35.Name = "txtSubordinateMonthlyPaymentitem"
        Me.LayoutControlItem35.Size = New System.Drawing.Size(253, 26)
        Me.LayoutControlItem35.Text = "Monthly payment:"
        Me.LayoutControlItem35.TextSize = New System.Drawing.Size(98, 15)
        '
        'LayoutControlItem36
        '
        Me.LayoutControlItem36.Control = Me.txtSubordinateTerm
        Me.LayoutControlItem36.CustomizationFormText = "Term:"
        Me.LayoutControlItem36.Location = New System.Drawing.Point(253, 26)
        Me.LayoutControlItem36.Name = "txtSubordinateTermitem"
        Me.LayoutControlItem36.Size = New System.Drawing.Size(162, 26)
        Me.LayoutControlItem36.Text = "Term:"
        Me.LayoutControlItem36.TextSize = New System.Drawing.Size(31, 15)
        '
        'LayoutControlItem37
        '
        Me.LayoutControlItem37.Control = Me.txtSubordinateInterestRate
        Me.LayoutControlItem37.CustomizationFormText = "Interest rate:"
        Me.LayoutControlItem37.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem37.Name = "txtSubordinateInterestRateitem"
        Me.LayoutControlItem37.Size = New System.Drawing.Size(253, 26)
        Me.LayoutControlItem37.Text = "Interest rate:"
        Me.LayoutControlItem37.TextSize = New System.Drawing.Size(65, 15)
        '
        'LayoutControlItem38
        '
        Me.LayoutControlItem38.Control = Me.dtSubordinateDate
        Me.LayoutControlItem38.CustomizationFormText = "Date:"
        Me.LayoutControlItem38.Location = New System.Drawing.Point(253, 0)
        Me.LayoutControlItem38.Name = "dtSubordinateDateitem"
        Me.LayoutControlItem38.Size = New System.Drawing.Size(162, 26)
        Me.LayoutControlItem38.Text = "Date:"
        Me.LayoutControlItem38.TextSize = New System.Drawing.Size(27, 15)
        '
        'LayoutControlItem39
        '
        Me.LayoutControlItem39.Control = Me.txtSubordinateAmount
        Me.LayoutControlItem39.CustomizationFormText = "Amount:"
        Me.LayoutControlItem39.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem39.Name = "txtSubordinateAmountitem"
        Me.LayoutControlItem39.Size = New System.Drawing.Size(253, 26)
        Me.LayoutControlItem39.Text = "Amount:"
        Me.LayoutControlItem39.TextSize = New System.Drawing.Size(47, 15)
        '
        'LayoutControlItem40
        '
        Me.LayoutControlItem40.Control = Me.txtSubordinateHolderName
        Me.LayoutControlItem40.CustomizationFormText = "Holder Name:"
        Me.LayoutControlItem40.Location = New System.Drawing.Point(0, 78)
        Me.LayoutControlItem40.Name = "txtSubordinateHolderNameitem"
        Me.LayoutControlItem40.Size = New System.Drawing.Size(415, 26)
        Me.LayoutControlItem40.Text = "Holder Name:"
        Me.LayoutControlItem40.TextSize = New System.Drawing.Size(74, 15)
        '
        'EmptySpaceItem5
        '
        Me.EmptySpaceItem5.AllowHotTrack = False
        Me.EmptySpaceItem5.CustomizationFormText = "EmptySpaceItem5"
        Me.EmptySpaceItem5.Location = New System.Drawing.Point(253, 52)
        Me.EmptySpaceItem5.Name = "EmptySpaceItem5"
        Me.EmptySpaceItem5.Size = New System.Drawing.Size(162, 26)
        Me.EmptySpaceItem5.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlGroup7
        '
        Me.LayoutControlGroup7.CustomizationFormText = "First/Existing Mortgage"
        Me.LayoutControlGroup7.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem41, Me.LayoutControlItem42, Me.LayoutControlItem43, Me.LayoutControlItem44, Me.LayoutControlItem45})
        Me.LayoutControlGroup7.Location = New System.Drawing.Point(421, 0)
        Me.LayoutControlGroup7.Name = "grpFirstExistingMortgageitem"
        Me.LayoutControlGroup7.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignLocal
        Me.LayoutControlGroup7.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup7.Size = New System.Drawing.Size(252, 232)
        Me.LayoutControlGroup7.Text = "First/Existing Mortgage"
        '
        'LayoutControlItem41
        '
        Me.LayoutControlItem41.Control = Me.txtFEMortgageMonthlyPayment
        Me.LayoutControlItem41.CustomizationFormText = "Monthly payment:"
        Me.LayoutControlItem41.Location = New System.Drawing.Point(0, 104)
        Me.LayoutControlItem41.Name = "txtFEMortgageMonthlyPaymentitem"
        Me.LayoutControlItem41.Size = New System.Drawing.Size(246, 102)
        Me.LayoutControlItem41.Text = "Monthly payment:"
        Me.LayoutControlItem41.TextSize = New System.Drawing.Size(98, 15)
        '
        'LayoutControlItem42
        '
        Me.LayoutControlItem42.Control = Me.txtFEMortgageInterestRate
        Me.LayoutControlItem42.CustomizationFormText = "Interest rate:"
        Me.LayoutControlItem42.Location = New System.Drawing.Point(0, 52)
        Me.LayoutControlItem42.Name = "txtFEMortgageInterestRateitem"
        Me.LayoutControlItem42.Size = New System.Drawing.Size(246, 26)
        Me.LayoutControlItem42.Text = "Interest rate:"
        Me.LayoutControlItem42.TextSize = New System.Drawing.Size(65, 15)
        '
        'LayoutControlItem43
        '
        Me.LayoutControlItem43.Control = Me.dtFEMortgageLoanDate
        Me.LayoutControlItem43.CustomizationFormText = "Loan date:"
        Me.LayoutControlItem43.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem43.Name = "dtFEMortgageLoanDateitem"
        Me.LayoutControlItem43.Size = New System.Drawing.Size(246, 26)
        Me.LayoutControlItem43.Text = "Loan date:"
        Me.LayoutControlItem43.TextSize = New System.Drawing.Size(55, 15)
        '
        'LayoutControlItem44
        '
        Me.LayoutControlItem44.Control = Me.txtFEMortgageLoanAmount
        Me.LayoutControlItem44.CustomizationFormText = "Loan amount:"
        Me.LayoutControlItem44.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem44.Name = "txtFEMortgageLoanAmountitem"
        Me.LayoutControlItem44.Size = New System.Drawing.Size(246, 26)
        Me.LayoutControlItem44.Text = "Loan amount:"
        Me.LayoutControlItem44.TextSize = New System.Drawing.Size(74, 15)
        '
        'LayoutControlItem45
        '
        Me.LayoutControlItem45.Control = Me.txtFEMortgageTerm
        Me.LayoutControlItem45.CustomizationFormText = "Term:"
        Me.LayoutControlItem45.Location = New System.Drawing.Point(0, 78)
        Me.LayoutControlItem45.Name = "txtFEMortgageTermitem"
        Me.LayoutControlItem45.Size = New System.Drawing.Size(246, 26)
        Me.LayoutControlItem45.Text = "Term:"
        Me.LayoutControlItem45.TextSize = New System.Drawing.Size(31, 15)
        '
        'EmptySpaceItem4
        '
        Me.EmptySpaceItem4.AllowHotTrack = False
        Me.EmptySpaceItem4.CustomizationFormText = "EmptySpaceItem4"
        Me.EmptySpaceItem4.Location = New System.Drawing.Point(233, 52)
        Me.EmptySpaceItem4.Name = "EmptySpaceItem4"
        Me.EmptySpaceItem4.Size = New System.Drawing.Size(188, 24)
        Me.EmptySpaceItem4.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem6
        '
        Me.EmptySpaceItem6.AllowHotTrack = False
        Me.EmptySpaceItem6.CustomizationFormText = "EmptySpaceItem6"
        Me.EmptySpaceItem6.Location = New System.Drawing.Point(0, 346)
        Me.EmptySpaceItem6.Name = "EmptySpaceItem6"
        Me.EmptySpaceItem6.Size = New System.Drawing.Size(679, 29)
        Me.EmptySpaceItem6.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem7
        '
        Me.EmptySpaceItem7.AllowHotTrack = False
        Me.EmptySpaceItem7.CustomizationFormText = "EmptySpaceItem7"
        Me.EmptySpaceItem7.Location = New System.Drawing.Point(0, 78)
        Me.EmptySpaceItem7.Name = "EmptySpaceItem7"
        Me.EmptySpaceItem7.Size = New System.Drawing.Size(679, 10)
        Me.EmptySpaceItem7.TextSize = New System.Drawing.Size(0, 0)
        '
        'PageDeed
        '
        Me.PageDeed.Controls.Add(Me.PanelDeedConvertedLayout)
        Me.PageDeed.Name = "PageDeed"
        Me.PageDeed.Size = New System.Drawing.Size(679, 375)
        Me.PageDeed.Text = "Deed"
        '
        'PanelDeedConvertedLayout
        '
        Me.PanelDeedConvertedLayout.AllowCustomization = False
        Me.PanelDeedConvertedLayout.Controls.Add(Me.txtPropertyRegEncumbrances)
        Me.PanelDeedConvertedLayout.Controls.Add(Me.txtPropertyRegDescription)
        Me.PanelDeedConvertedLayout.Controls.Add(Me.txtPropertyParcelName)
        Me.PanelDeedConvertedLayout.Controls.Add(Me.txtPropertyAddress)
        Me.PanelDeedConvertedLayout.Controls.Add(Me.txtPropertyRegInstrument)
        Me.PanelDeedConvertedLayout.Controls.Add(Me.txtPropertyRegPage)
        Me.PanelDeedConvertedLayout.Controls.Add(Me.txtPropertyRegBook)
        Me.PanelDeedConvertedLayout.Controls.Add(Me.txtPropertyRegName)
        Me.PanelDeedConvertedLayout.Controls.Add(Me.dtPropertyRegClosingDate)
        Me.PanelDeedConvertedLayout.Controls.Add(Me.txtDeedRecordationLocus)
        Me.PanelDeedConvertedLayout.Controls.Add(Me.dtDeedDeliveryTime)
        Me.PanelDeedConvertedLayout.Controls.Add(Me.dtDeedDeliveryDate)
        Me.PanelDeedConvertedLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelDeedConvertedLayout.Location = New System.Drawing.Point(0, 0)
        Me.PanelDeedConvertedLayout.Name = "PanelDeedConvertedLayout"
        Me.PanelDeedConvertedLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Nullable(Of System.Drawing.Rectangle)(New System.Drawing.Rectangle(1172, 240, 333, 540))
        Me.PanelDeedConvertedLayout.Root = Me.LayoutControlGroup8
        Me.PanelDeedConvertedLayout.Size = New System.Drawing.Size(679, 375)
        Me.PanelDeedConvertedLayout.TabIndex = 4
        '
        'txtPropertyRegEncumbrances
        '
        Me.txtPropertyRegEncumbrances.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPropertyRegEncumbrances.Location = New System.Drawing.Point(346, 217)
        Me.txtPropertyRegEncumbrances.Name = "txtPropertyRegEncumbrances"
        Me.txtPropertyRegEncumbrances.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPropertyRegEncumbrances.Properties.Appearance.Options.UseFont = True
        Me.txtPropertyRegEncumbrances.Size = New System.Drawing.Size(328, 153)
        Me.txtPropertyRegEncumbrances.StyleController = Me.PanelDeedConvertedLayout
        Me.txtPropertyRegEncumbrances.TabIndex = 1
        '
        'txtPropertyRegDescription
        '
        Me.txtPropertyRegDescription.Location = New System.Drawing.Point(5, 217)
        Me.txtPropertyRegDescription.Name = "txtPropertyRegDescription"
        Me.txtPropertyRegDescription.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPropertyRegDescription.Properties.Appearance.Options.UseFont = True
        Me.txtPropertyRegDescription.Size = New System.Drawing.Size(332, 153)
        Me.txtPropertyRegDescription.StyleController = Me.PanelDeedConvertedLayout
        Me.txtPropertyRegDescription.TabIndex = 1
        '
        'txtPropertyParcelName
        '
        Me.txtPropertyParcelName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPropertyParcelName.Location = New System.Drawing.Point(53, 25)
        Me.txtPropertyParcelName.Name = "txtPropertyParcelName"
        Me.txtPropertyParcelName.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPropertyParcelName.Properties.Appearance.Options.UseFont = True
        Me.txtPropertyParcelName.Size = New System.Drawing.Size(328, 22)
        Me.txtPropertyParcelName.StyleController = Me.PanelDeedConvertedLayout
        Me.txtPropertyParcelName.TabIndex = 1
        '
        'txtPropertyAddress
        '
        Me.txtPropertyAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPropertyAddress.Location = New System.Drawing.Point(53, 51)
        Me.txtPropertyAddress.Name = "txtPropertyAddress"
        Me.txtPropertyAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPropertyAddress.Properties.Appearance.Options.UseFont = True
        Me.txtPropertyAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions30, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject33, SerializableAppearanceObject34, SerializableAppearanceObject35, SerializableAppearanceObject36, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtPropertyAddress.Properties.ReadOnly = True
        Me.txtPropertyAddress.Size = New System.Drawing.Size(328, 22)
        Me.txtPropertyAddress.StyleController = Me.PanelDeedConvertedLayout
        ToolTipTitleItem10.Text = "Holder Address"
        ToolTipItem10.LeftIndent = 6
        ToolTipItem10.Text = "Click to enter or edit the address of the holder."
        SuperToolTip10.Items.Add(ToolTipTitleItem10)
        SuperToolTip10.Items.Add(ToolTipItem10)
        Me.txtPropertyAddress.SuperTip = SuperToolTip10
        Me.txtPropertyAddress.TabIndex = 3
        '
        'txtPropertyRegInstrument
        '
        Me.txtPropertyRegInstrument.Location = New System.Drawing.Point(153, 173)
        Me.txtPropertyRegInstrument.Name = "txtPropertyRegInstrument"
        Me.txtPropertyRegInstrument.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPropertyRegInstrument.Properties.Appearance.Options.UseFont = True
        Me.txtPropertyRegInstrument.Size = New System.Drawing.Size(176, 22)
        Me.txtPropertyRegInstrument.StyleController = Me.PanelDeedConvertedLayout
        Me.txtPropertyRegInstrument.TabIndex = 7
        '
        'txtPropertyRegPage
        '
        Me.txtPropertyRegPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPropertyRegPage.Location = New System.Drawing.Point(580, 147)
        Me.txtPropertyRegPage.Name = "txtPropertyRegPage"
        Me.txtPropertyRegPage.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPropertyRegPage.Properties.Appearance.Options.UseFont = True
        Me.txtPropertyRegPage.Size = New System.Drawing.Size(94, 22)
        Me.txtPropertyRegPage.StyleController = Me.PanelDeedConvertedLayout
        Me.txtPropertyRegPage.TabIndex = 5
        '
        'txtPropertyRegBook
        '
        Me.txtPropertyRegBook.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPropertyRegBook.Location = New System.Drawing.Point(368, 147)
        Me.txtPropertyRegBook.Name = "txtPropertyRegBook"
        Me.txtPropertyRegBook.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPropertyRegBook.Properties.Appearance.Options.UseFont = True
        Me.txtPropertyRegBook.Size = New System.Drawing.Size(176, 22)
        Me.txtPropertyRegBook.StyleController = Me.PanelDeedConvertedLayout
        Me.txtPropertyRegBook.TabIndex = 3
        '
        'txtPropertyRegName
        '
        Me.txtPropertyRegName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPropertyRegName.Location = New System.Drawing.Point(153, 147)
        Me.txtPropertyRegName.Name = "txtPropertyRegName"
        Me.txtPropertyRegName.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPropertyRegName.Properties.Appearance.Options.UseFont = True
        Me.txtPropertyRegName.Size = New System.Drawing.Size(176, 22)
        Me.txtPropertyRegName.StyleController = Me.PanelDeedConvertedLayout
        Me.txtPropertyRegName.TabIndex = 1
        '
        'dtPropertyRegClosingDate
        '
        Me.dtPropertyRegClosingDate.EditValue = Nothing
        Me.dtPropertyRegClosingDate.Location = New System.Drawing.Point(407, 173)
        Me.dtPropertyRegClosingDate.Name = "dtPropertyRegClosingDate"
        Me.dtPropertyRegClosingDate.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtPropertyRegClosingDate.Properties.Appearance.Options.UseFont = True
        Me.dtPropertyRegClosingDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        Me.dtPropertyRegClosingDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtPropertyRegClosingDate.Size = New System.Drawing.Size(137, 22)
        Me.dtPropertyRegClosingDate.StyleController = Me.PanelDeedConvertedLayout
        Me.dtPropertyRegClosingDate.TabIndex = 9
        '
        'txtDeedRecordationLocus
        '
        Me.txtDeedRecordationLocus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDeedRecordationLocus.Location = New System.Drawing.Point(391, 95)
        Me.txtDeedRecordationLocus.Name = "txtDeedRecordationLocus"
        Me.txtDeedRecordationLocus.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeedRecordationLocus.Properties.Appearance.Options.UseFont = True
        Me.txtDeedRecordationLocus.Size = New System.Drawing.Size(283, 22)
        Me.txtDeedRecordationLocus.StyleController = Me.PanelDeedConvertedLayout
        Me.txtDeedRecordationLocus.TabIndex = 5
        '
        'dtDeedDeliveryTime
        '
        Me.dtDeedDeliveryTime.EditValue = Nothing
        Me.dtDeedDeliveryTime.Location = New System.Drawing.Point(492, 51)
        Me.dtDeedDeliveryTime.Name = "dtDeedDeliveryTime"
        Me.dtDeedDeliveryTime.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDeedDeliveryTime.Properties.Appearance.Options.UseFont = True
        Me.dtDeedDeliveryTime.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtDeedDeliveryTime.Properties.DisplayFormat.FormatString = "t"
        Me.dtDeedDeliveryTime.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtDeedDeliveryTime.Properties.EditFormat.FormatString = "t"
        Me.dtDeedDeliveryTime.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtDeedDeliveryTime.Properties.Mask.EditMask = "t"
        Me.dtDeedDeliveryTime.Size = New System.Drawing.Size(182, 22)
        Me.dtDeedDeliveryTime.StyleController = Me.PanelDeedConvertedLayout
        Me.dtDeedDeliveryTime.TabIndex = 3
        '
        'dtDeedDeliveryDate
        '
        Me.dtDeedDeliveryDate.EditValue = Nothing
        Me.dtDeedDeliveryDate.Location = New System.Drawing.Point(492, 25)
        Me.dtDeedDeliveryDate.Name = "dtDeedDeliveryDate"
        Me.dtDeedDeliveryDate.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDeedDeliveryDate.Properties.Appearance.Options.UseFont = True
        Me.dtDeedDeliveryDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        Me.dtDeedDeliveryDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtDeedDeliveryDate.Size = New System.Drawing.Size(182, 22)
        Me.dtDeedDeliveryDate.StyleController = Me.PanelDeedConvertedLayout
        Me.dtDeedDeliveryDate.TabIndex = 1
        '
        'LayoutControlGroup8
        '
        Me.LayoutControlGroup8.AppearanceGroup.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup8.AppearanceGroup.Options.UseFont = True
    End Sub

End Class
