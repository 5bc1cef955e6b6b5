Partial Class frmRIRealEstate
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(frmRIRealEstate))
        '
        'LayoutControlGroup8
        '
        LayoutControlGroup8.AppearanceItemCaption.Font = New Drawing.Font("Segoe UI", 9.0!, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CType(0, Byte))
        LayoutControlGroup8.AppearanceItemCaption.Options.UseFont = True
        LayoutControlGroup8.CustomizationFormText = "Root"
        LayoutControlGroup8.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        LayoutControlGroup8.GroupBordersVisible = False
        LayoutControlGroup8.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {LayoutControlGroup9, LayoutControlGroup10, LayoutControlGroup11, EmptySpaceItem8})
        LayoutControlGroup8.Name = "Root"
        LayoutControlGroup8.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        LayoutControlGroup8.Size = New Drawing.Size(679, 375)
        LayoutControlGroup8.TextVisible = False
        '
        'LayoutControlGroup9
        '
        LayoutControlGroup9.CustomizationFormText = "Parcel"
        LayoutControlGroup9.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {LayoutControlItem46, LayoutControlItem47})
        LayoutControlGroup9.Location = New Drawing.Point(0, 0)
        LayoutControlGroup9.Name = "grpParcelitem"
        LayoutControlGroup9.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignLocal
        LayoutControlGroup9.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        LayoutControlGroup9.Size = New Drawing.Size(386, 78)
        LayoutControlGroup9.Text = "Parcel"
        '
        'LayoutControlItem46
        '
        LayoutControlItem46.Control = txtPropertyParcelName
        LayoutControlItem46.CustomizationFormText = "Name:"
        LayoutControlItem46.Location = New Drawing.Point(0, 0)
        LayoutControlItem46.Name = "txtPropertyParcelNameitem"
        LayoutControlItem46.Size = New Drawing.Size(380, 26)
        LayoutControlItem46.Text = "Name:"
        LayoutControlItem46.TextSize = New Drawing.Size(45, 15)
        '
        'LayoutControlItem47
        '
        LayoutControlItem47.Control = txtPropertyAddress
        LayoutControlItem47.CustomizationFormText = "Address:"
        LayoutControlItem47.Location = New Drawing.Point(0, 26)
        LayoutControlItem47.Name = "txtPropertyAddressitem"
        LayoutControlItem47.Size = New Drawing.Size(380, 26)
        LayoutControlItem47.Text = "Address:"
        LayoutControlItem47.TextSize = New Drawing.Size(45, 15)
        '
        'LayoutControlGroup10
        '
        LayoutControlGroup10.CustomizationFormText = "Registry of Deeds / Registry District"
        LayoutControlGroup10.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {LayoutControlItem49, LayoutControlItem50, LayoutControlItem51, LayoutControlItem52, LayoutControlItem57, LayoutControlItem58, SplitterItem2, LayoutControlItem53})
        LayoutControlGroup10.Location = New Drawing.Point(0, 122)
        LayoutControlGroup10.Name = "grpRegistryOfDeedsitem"
        LayoutControlGroup10.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignLocal
        LayoutControlGroup10.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        LayoutControlGroup10.Size = New Drawing.Size(679, 253)
        LayoutControlGroup10.Text = "Registry of Deeds / Registry District"
        '
        'LayoutControlItem49
        '
        LayoutControlItem49.Control = txtPropertyRegInstrument
        LayoutControlItem49.CustomizationFormText = "Instrument #:"
        LayoutControlItem49.Location = New Drawing.Point(0, 26)
        LayoutControlItem49.Name = "txtPropertyRegInstrumentitem"
        LayoutControlItem49.Size = New Drawing.Size(328, 26)
        LayoutControlItem49.Text = "Instrument #:"
        LayoutControlItem49.TextSize = New Drawing.Size(145, 15)
        '
        'LayoutControlItem50
        '
        LayoutControlItem50.Control = txtPropertyRegPage
        LayoutControlItem50.CustomizationFormText = "Page:"
        LayoutControlItem50.Location = New Drawing.Point(543, 0)
        LayoutControlItem50.Name = "txtPropertyRegPageitem"
        LayoutControlItem50.Size = New Drawing.Size(130, 52)
        LayoutControlItem50.Text = "Page:"
        LayoutControlItem50.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        LayoutControlItem50.TextSize = New Drawing.Size(29, 15)
        LayoutControlItem50.TextToControlDistance = 3
        '
        'LayoutControlItem51
        '
        LayoutControlItem51.Control = txtPropertyRegBook
        LayoutControlItem51.CustomizationFormText = "Book:"
        LayoutControlItem51.Location = New Drawing.Point(328, 0)
        LayoutControlItem51.Name = "txtPropertyRegBookitem"
        LayoutControlItem51.Size = New Drawing.Size(215, 26)
        LayoutControlItem51.Text = "Book:"
        LayoutControlItem51.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        LayoutControlItem51.TextSize = New Drawing.Size(30, 15)
        LayoutControlItem51.TextToControlDistance = 5
        '
        'LayoutControlItem52
        '
        LayoutControlItem52.Control = txtPropertyRegName
        LayoutControlItem52.CustomizationFormText = "Name:"
        LayoutControlItem52.Location = New Drawing.Point(0, 0)
        LayoutControlItem52.Name = "txtPropertyRegNameitem"
        LayoutControlItem52.Size = New Drawing.Size(328, 26)
        LayoutControlItem52.Text = "Name:"
        LayoutControlItem52.TextSize = New Drawing.Size(145, 15)
        '
        'LayoutControlItem57
        '
        LayoutControlItem57.Control = txtPropertyRegDescription
        LayoutControlItem57.CustomizationFormText = "Description (as in deed):"
        LayoutControlItem57.Location = New Drawing.Point(0, 52)
        LayoutControlItem57.Name = "LayoutControlItem57"
        LayoutControlItem57.Size = New Drawing.Size(336, 175)
        LayoutControlItem57.Text = "Description (as in deed):"
        LayoutControlItem57.TextLocation = DevExpress.Utils.Locations.Top
        LayoutControlItem57.TextSize = New Drawing.Size(145, 15)
        '
        'LayoutControlItem58
        '
        LayoutControlItem58.Control = txtPropertyRegEncumbrances
        LayoutControlItem58.CustomizationFormText = "Encumbrances (as in deed):"
        LayoutControlItem58.Location = New Drawing.Point(341, 52)
        LayoutControlItem58.Name = "LayoutControlItem58"
        LayoutControlItem58.Size = New Drawing.Size(332, 175)
        LayoutControlItem58.Text = "Encumbrances (as in deed):"
        LayoutControlItem58.TextLocation = DevExpress.Utils.Locations.Top
        LayoutControlItem58.TextSize = New Drawing.Size(145, 15)
        '
        'SplitterItem2
        '
        SplitterItem2.AllowHotTrack = True
        SplitterItem2.CustomizationFormText = "SplitterItem2"
        SplitterItem2.Location = New Drawing.Point(336, 52)
        SplitterItem2.Name = "SplitterItem2"
        SplitterItem2.Size = New Drawing.Size(5, 175)
        '
        'LayoutControlItem53
        '
        LayoutControlItem53.Control = dtPropertyRegClosingDate
        LayoutControlItem53.CustomizationFormText = "Closing date:"
        LayoutControlItem53.Location = New Drawing.Point(328, 26)
        LayoutControlItem53.Name = "dtPropertyRegClosingDateitem"
        LayoutControlItem53.Size = New Drawing.Size(215, 26)
        LayoutControlItem53.Text = "Closing date:"
        LayoutControlItem53.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        LayoutControlItem53.TextSize = New Drawing.Size(69, 15)
        LayoutControlItem53.TextToControlDistance = 5
        '
        'LayoutControlGroup11
        '
        LayoutControlGroup11.CustomizationFormText = "Deed"
        LayoutControlGroup11.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {LayoutControlItem54, LayoutControlItem55, LayoutControlItem56})
        LayoutControlGroup11.Location = New Drawing.Point(386, 0)
        LayoutControlGroup11.Name = "grpDeeditem"
        LayoutControlGroup11.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignLocal
        LayoutControlGroup11.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        LayoutControlGroup11.Size = New Drawing.Size(293, 122)
        LayoutControlGroup11.Text = "Deed"
        '
        'LayoutControlItem54
        '
        LayoutControlItem54.Control = txtDeedRecordationLocus
        LayoutControlItem54.CustomizationFormText = "Recordation locus:"
        LayoutControlItem54.Location = New Drawing.Point(0, 52)
        LayoutControlItem54.Name = "txtDeedRecordationLocusitem"
        LayoutControlItem54.Size = New Drawing.Size(287, 44)
        LayoutControlItem54.Text = "Recordation locus:"
        LayoutControlItem54.TextLocation = DevExpress.Utils.Locations.Top
        LayoutControlItem54.TextSize = New Drawing.Size(98, 15)
        '
        'LayoutControlItem55
        '
        LayoutControlItem55.Control = dtDeedDeliveryTime
        LayoutControlItem55.CustomizationFormText = "Delivery time:"
        LayoutControlItem55.Location = New Drawing.Point(0, 26)
        LayoutControlItem55.Name = "dtDeedDeliveryTimeitem"
        LayoutControlItem55.Size = New Drawing.Size(287, 26)
        LayoutControlItem55.Text = "Delivery time:"
        LayoutControlItem55.TextSize = New Drawing.Size(98, 15)
        '
        'LayoutControlItem56
        '
        LayoutControlItem56.Control = dtDeedDeliveryDate
        LayoutControlItem56.CustomizationFormText = "Delivery date:"
        LayoutControlItem56.Location = New Drawing.Point(0, 0)
        LayoutControlItem56.Name = "dtDeedDeliveryDateitem"
        LayoutControlItem56.Size = New Drawing.Size(287, 26)
        LayoutControlItem56.Text = "Delivery date:"
        LayoutControlItem56.TextSize = New Drawing.Size(98, 15)
        '
        'EmptySpaceItem8
        '
        EmptySpaceItem8.AllowHotTrack = False
        EmptySpaceItem8.CustomizationFormText = "EmptySpaceItem8"
        EmptySpaceItem8.Location = New Drawing.Point(0, 78)
        EmptySpaceItem8.Name = "EmptySpaceItem8"
        EmptySpaceItem8.Size = New Drawing.Size(386, 44)
        EmptySpaceItem8.TextSize = New Drawing.Size(0, 0)
        '
        'PageTitle
        '
        PageTitle.Controls.Add(TitleLayout)
        PageTitle.Name = "PageTitle"
        PageTitle.Size = New Drawing.Size(679, 375)
        PageTitle.Text = "Certificate of Title"
        '
        'TitleLayout
        '
        TitleLayout.Controls.Add(txtTitleDocNum)
        TitleLayout.Controls.Add(txtTitlePage)
        TitleLayout.Controls.Add(txtTitleBook)
        TitleLayout.Controls.Add(txtTitleCounty)
        TitleLayout.Controls.Add(txtTitleDistrict)
        TitleLayout.Controls.Add(txtTitleNum)
        TitleLayout.Dock = Windows.Forms.DockStyle.Fill
        TitleLayout.Location = New Drawing.Point(0, 0)
        TitleLayout.Name = "TitleLayout"
        TitleLayout.Root = TitleLayoutControlGroup
        TitleLayout.Size = New Drawing.Size(679, 375)
        TitleLayout.TabIndex = 0
        TitleLayout.Text = "LayoutControl1"
        '
        'txtTitleDocNum
        '
        txtTitleDocNum.Location = New Drawing.Point(346, 26)
        txtTitleDocNum.Name = "txtTitleDocNum"
        txtTitleDocNum.Size = New Drawing.Size(128, 20)
        txtTitleDocNum.StyleController = TitleLayout
        txtTitleDocNum.TabIndex = 9
        '
        'txtTitlePage
        '
        txtTitlePage.Location = New Drawing.Point(150, 26)
        txtTitlePage.Name = "txtTitlePage"
        txtTitlePage.Size = New Drawing.Size(83, 20)
        txtTitlePage.StyleController = TitleLayout
        txtTitlePage.TabIndex = 8
        '
        'txtTitleBook
        '
        txtTitleBook.Location = New Drawing.Point(35, 26)
        txtTitleBook.Name = "txtTitleBook"
        txtTitleBook.Size = New Drawing.Size(79, 20)
        txtTitleBook.StyleController = TitleLayout
        txtTitleBook.TabIndex = 7
        '
        'txtTitleCounty
        '
        txtTitleCounty.Location = New Drawing.Point(523, 2)
        txtTitleCounty.Name = "txtTitleCounty"
        txtTitleCounty.Size = New Drawing.Size(154, 20)
        txtTitleCounty.StyleController = TitleLayout
        txtTitleCounty.TabIndex = 6
        '
        'txtTitleDistrict
        '
        txtTitleDistrict.Location = New Drawing.Point(325, 2)
        txtTitleDistrict.Name = "txtTitleDistrict"
        txtTitleDistrict.Size = New Drawing.Size(149, 20)
        txtTitleDistrict.StyleController = TitleLayout
        txtTitleDistrict.TabIndex = 5
        '
        'txtTitleNum
        '
        txtTitleNum.Location = New Drawing.Point(112, 2)
        txtTitleNum.Name = "txtTitleNum"
        txtTitleNum.Size = New Drawing.Size(121, 20)
        txtTitleNum.StyleController = TitleLayout
        txtTitleNum.TabIndex = 4
        '
        'TitleLayoutControlGroup
        '
        TitleLayoutControlGroup.AppearanceGroup.Font = New Drawing.Font("Segoe UI", 9.0!, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CType(0, Byte))
        TitleLayoutControlGroup.AppearanceGroup.Options.UseFont = True
        TitleLayoutControlGroup.AppearanceItemCaption.Font = New Drawing.Font("Segoe UI", 9.0!, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CType(0, Byte))
        TitleLayoutControlGroup.AppearanceItemCaption.Options.UseFont = True
        TitleLayoutControlGroup.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        TitleLayoutControlGroup.GroupBordersVisible = False
        TitleLayoutControlGroup.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {LayoutTitleNum, LayoutTitleDistrict, LayoutTitleBook, LayoutTitleCounty, LayoutTitlePage, LayoutTitleDocNum, EmptySpaceItem9, EmptySpaceItem10})
        TitleLayoutControlGroup.Name = "TitleLayoutControlGroup"
        TitleLayoutControlGroup.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignWithChildren
        TitleLayoutControlGroup.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        TitleLayoutControlGroup.Size = New Drawing.Size(679, 375)
        TitleLayoutControlGroup.TextVisible = False
        '
        'LayoutTitleNum
        '
        LayoutTitleNum.Control = txtTitleNum
        LayoutTitleNum.Location = New Drawing.Point(0, 0)
        LayoutTitleNum.Name = "LayoutTitleNum"
        LayoutTitleNum.Size = New Drawing.Size(235, 24)
        LayoutTitleNum.Text = "Certificate of Title #:"
        LayoutTitleNum.TextSize = New Drawing.Size(107, 15)
        '
        'LayoutTitleDistrict
        '
        LayoutTitleDistrict.Control = txtTitleDistrict
        LayoutTitleDistrict.Location = New Drawing.Point(235, 0)
        LayoutTitleDistrict.Name = "LayoutTitleDistrict"
        LayoutTitleDistrict.Size = New Drawing.Size(241, 24)
        LayoutTitleDistrict.Text = "Registry District:"
        LayoutTitleDistrict.TextSize = New Drawing.Size(85, 15)
        '
        'LayoutTitleBook
        '
        LayoutTitleBook.Control = txtTitleBook
        LayoutTitleBook.Location = New Drawing.Point(0, 24)
        LayoutTitleBook.Name = "LayoutTitleBook"
        LayoutTitleBook.Size = New Drawing.Size(116, 24)
        LayoutTitleBook.Text = "Book:"
        LayoutTitleBook.TextSize = New Drawing.Size(30, 15)
        '
        'LayoutTitleCounty
        '
        LayoutTitleCounty.Control = txtTitleCounty
        LayoutTitleCounty.Location = New Drawing.Point(476, 0)
        LayoutTitleCounty.Name = "LayoutTitleCounty"
        LayoutTitleCounty.Size = New Drawing.Size(203, 24)
        LayoutTitleCounty.Text = "County:"
        LayoutTitleCounty.TextSize = New Drawing.Size(42, 15)
        '
        'LayoutTitlePage
        '
        LayoutTitlePage.Control = txtTitlePage
        LayoutTitlePage.Location = New Drawing.Point(116, 24)
        LayoutTitlePage.Name = "LayoutTitlePage"
        LayoutTitlePage.Size = New Drawing.Size(119, 24)
        LayoutTitlePage.Text = "Page:"
        LayoutTitlePage.TextSize = New Drawing.Size(29, 15)
        '
        'LayoutTitleDocNum
        '
        LayoutTitleDocNum.Control = txtTitleDocNum
        LayoutTitleDocNum.Location = New Drawing.Point(235, 24)
        LayoutTitleDocNum.Name = "LayoutTitleDocNum"
        LayoutTitleDocNum.Size = New Drawing.Size(241, 24)
        LayoutTitleDocNum.Text = "Document Number:"
        LayoutTitleDocNum.TextSize = New Drawing.Size(106, 15)
        '
        'EmptySpaceItem9
        '
        EmptySpaceItem9.AllowHotTrack = False
        EmptySpaceItem9.Location = New Drawing.Point(0, 48)
        EmptySpaceItem9.Name = "EmptySpaceItem9"
        EmptySpaceItem9.Size = New Drawing.Size(679, 327)
        EmptySpaceItem9.TextSize = New Drawing.Size(0, 0)
        '
        'EmptySpaceItem10
        '
        EmptySpaceItem10.AllowHotTrack = False
        EmptySpaceItem10.Location = New Drawing.Point(476, 24)
        EmptySpaceItem10.Name = "EmptySpaceItem10"
        EmptySpaceItem10.Size = New Drawing.Size(203, 24)
        EmptySpaceItem10.TextSize = New Drawing.Size(0, 0)
        '
        'tipWizard
        '
        tipWizard.IsBalloon = True
        '
        'frmRIRealEstate
        '
        Appearance.Options.UseFont = True
        AutoScaleDimensions = New Drawing.SizeF(96.0!, 96.0!)
        AutoScaleMode = Windows.Forms.AutoScaleMode.Dpi
        ClientSize = New Drawing.Size(751, 576)
        Controls.Add(CaseWizard)
        Font = New Drawing.Font("Segoe UI", 9.0!, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CType(0, Byte))
        Icon = CType(resources.GetObject("$this.Icon"), Drawing.Icon)
        MinimumSize = New Drawing.Size(767, 608)
        Name = "frmRIRealEstate"
        StartPosition = Windows.Forms.FormStartPosition.CenterParent
        Text = "New Case - RI/Real Estate"
        CType(CaseWizard, ComponentModel.ISupportInitialize).EndInit()
        CaseWizard.ResumeLayout(False)
        WizardPageCase.ResumeLayout(False)
        grpCaseOptional.ResumeLayout(False)
        grpCaseOptional.PerformLayout()
        CType(txtCaseDocket.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbCaseCounty.Properties, ComponentModel.ISupportInitialize).EndInit()
        grpCaseFolder.ResumeLayout(False)
        grpCaseFolder.PerformLayout()
        CType(txtCustomCaseFolder.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optDefaultCaseFolder.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optCustomCaseFolder.Properties, ComponentModel.ISupportInitialize).EndInit()
        grpCaseInfo.ResumeLayout(False)
        grpCaseInfo.PerformLayout()
        grpCaseStatus.ResumeLayout(False)
        CType(optCaseInactive.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optCaseActive.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbCaseAttorney.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(txtCaseName.Properties, ComponentModel.ISupportInitialize).EndInit()
        WizardPageParties.ResumeLayout(False)
        CType(PanelPartiesConvertedLayout, ComponentModel.ISupportInitialize).EndInit()
        PanelPartiesConvertedLayout.ResumeLayout(False)
        CType(cmbPartyTypes.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(txtTaxID.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(txtAddress.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(txtPhone.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbName.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(txtSSN.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(txtAttorney.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optNone.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optFemale.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optMale.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(dtDOB.Properties.CalendarTimeProperties, ComponentModel.ISupportInitialize).EndInit()
        CType(dtDOB.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlGroup1, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem1, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem4, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem5, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem6, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem7, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem8, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem9, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem17, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem18, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlGroup2, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem20, ComponentModel.ISupportInitialize).EndInit()
        CType(grpPartyGender, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem21, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem22, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem23, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem19, ComponentModel.ISupportInitialize).EndInit()
        CType(SplitterItem1, ComponentModel.ISupportInitialize).EndInit()
        CType(EmptySpaceItem1, ComponentModel.ISupportInitialize).EndInit()
        CType(EmptySpaceItem2, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem48, ComponentModel.ISupportInitialize).EndInit()
        WizardPageProperty.ResumeLayout(False)
        CType(TabProperty, ComponentModel.ISupportInitialize).EndInit()
        TabProperty.ResumeLayout(False)
        PageMortgage.ResumeLayout(False)
        CType(PanelMortgageConvertedLayout, ComponentModel.ISupportInitialize).EndInit()
        PanelMortgageConvertedLayout.ResumeLayout(False)
        CType(txtDeedAdditionalDeposit.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(txtDeedDeposit.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(txtDeedCashEquity.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(dtDeedSecurityInstrument.Properties.CalendarTimeProperties, ComponentModel.ISupportInitialize).EndInit()
        CType(dtDeedSecurityInstrument.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(txtDeedPurchasePrice.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(txtMortgageMonthlyPayment.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(txtMortgageTerm.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(txtMortgageInterestRate.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(dtMortgageLoanDate.Properties.CalendarTimeProperties, ComponentModel.ISupportInitialize).EndInit()
        CType(dtMortgageLoanDate.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(txtMortgageLoanAmount.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(txtSubordinateHolderAddress.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(txtSubordinateMonthlyPayment.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(txtSubordinateTerm.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(txtSubordinateInterestRate.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(dtSubordinateDate.Properties.CalendarTimeProperties, ComponentModel.ISupportInitialize).EndInit()
        CType(dtSubordinateDate.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(txtSubordinateAmount.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(txtSubordinateHolderName.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(txtFEMortgageMonthlyPayment.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(txtFEMortgageInterestRate.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(dtFEMortgageLoanDate.Properties.CalendarTimeProperties, ComponentModel.ISupportInitialize).EndInit()
        CType(dtFEMortgageLoanDate.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(txtFEMortgageLoanAmount.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(txtFEMortgageTerm.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlGroup3, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlGroup4, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem24, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem25, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem26, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem27, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem28, ComponentModel.ISupportInitialize).EndInit()
        CType(EmptySpaceItem3, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlGroup5, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem29, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem30, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem31, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem32, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem33, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlGroup6, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem34, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem35, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem36, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem37, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem38, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem39, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem40, ComponentModel.ISupportInitialize).EndInit()
        CType(EmptySpaceItem5, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlGroup7, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem41, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem42, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem43, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem44, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem45, ComponentModel.ISupportInitialize).EndInit()
        CType(EmptySpaceItem4, ComponentModel.ISupportInitialize).EndInit()
        CType(EmptySpaceItem6, ComponentModel.ISupportInitialize).EndInit()
        CType(EmptySpaceItem7, ComponentModel.ISupportInitialize).EndInit()
        PageDeed.ResumeLayout(False)
        CType(PanelDeedConvertedLayout, ComponentModel.ISupportInitialize).EndInit()
        PanelDeedConvertedLayout.ResumeLayout(False)
        CType(txtPropertyRegEncumbrances.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(txtPropertyRegDescription.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(txtPropertyParcelName.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(txtPropertyAddress.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(txtPropertyRegInstrument.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(txtPropertyRegPage.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(txtPropertyRegBook.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(txtPropertyRegName.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(dtPropertyRegClosingDate.Properties.CalendarTimeProperties, ComponentModel.ISupportInitialize).EndInit()
        CType(dtPropertyRegClosingDate.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(txtDeedRecordationLocus.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(dtDeedDeliveryTime.Properties.CalendarTimeProperties, ComponentModel.ISupportInitialize).EndInit()
        CType(dtDeedDeliveryTime.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(dtDeedDeliveryDate.Properties.CalendarTimeProperties, ComponentModel.ISupportInitialize).EndInit()
        CType(dtDeedDeliveryDate.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlGroup8, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlGroup9, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem46, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem47, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlGroup10, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem49, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem50, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem51, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem52, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem57, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem58, ComponentModel.ISupportInitialize).EndInit()
        CType(SplitterItem2, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem53, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlGroup11, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem54, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem55, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem56, ComponentModel.ISupportInitialize).EndInit()
        CType(EmptySpaceItem8, ComponentModel.ISupportInitialize).EndInit()
        PageTitle.ResumeLayout(False)
        CType(TitleLayout, ComponentModel.ISupportInitialize).EndInit()
        TitleLayout.ResumeLayout(False)
        CType(txtTitleDocNum.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(txtTitlePage.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(txtTitleBook.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(txtTitleCounty.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(txtTitleDistrict.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(txtTitleNum.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(TitleLayoutControlGroup, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutTitleNum, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutTitleDistrict, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutTitleBook, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutTitleCounty, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutTitlePage, ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutTitleDocNum, ComponentModel.ISupportInitialize).EndInit()
        CType(EmptySpaceItem9, ComponentModel.ISupportInitialize).EndInit()
        CType(EmptySpaceItem10, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)

    End Sub
End Class
