Partial Class frmNHRealEstate
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNHRealEstate))
        Me.LayoutControlGroup8.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup8.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlGroup8.CustomizationFormText = "Root"
        Me.LayoutControlGroup8.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup8.GroupBordersVisible = False
        Me.LayoutControlGroup8.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup9, Me.LayoutControlGroup10, Me.LayoutControlGroup11, Me.EmptySpaceItem8})
        Me.LayoutControlGroup8.Name = "Root"
        Me.LayoutControlGroup8.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup8.Size = New System.Drawing.Size(679, 375)
        Me.LayoutControlGroup8.TextVisible = False
        '
        'LayoutControlGroup9
        '
        Me.LayoutControlGroup9.CustomizationFormText = "Parcel"
        Me.LayoutControlGroup9.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem46, Me.LayoutControlItem47})
        Me.LayoutControlGroup9.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup9.Name = "grpParcelitem"
        Me.LayoutControlGroup9.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignLocal
        Me.LayoutControlGroup9.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup9.Size = New System.Drawing.Size(386, 78)
        Me.LayoutControlGroup9.Text = "Parcel"
        '
        'LayoutControlItem46
        '
        Me.LayoutControlItem46.Control = Me.txtPropertyParcelName
        Me.LayoutControlItem46.CustomizationFormText = "Name:"
        Me.LayoutControlItem46.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem46.Name = "txtPropertyParcelNameitem"
        Me.LayoutControlItem46.Size = New System.Drawing.Size(380, 26)
        Me.LayoutControlItem46.Text = "Name:"
        Me.LayoutControlItem46.TextSize = New System.Drawing.Size(45, 15)
        '
        'LayoutControlItem47
        '
        Me.LayoutControlItem47.Control = Me.txtPropertyAddress
        Me.LayoutControlItem47.CustomizationFormText = "Address:"
        Me.LayoutControlItem47.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem47.Name = "txtPropertyAddressitem"
        Me.LayoutControlItem47.Size = New System.Drawing.Size(380, 26)
        Me.LayoutControlItem47.Text = "Address:"
        Me.LayoutControlItem47.TextSize = New System.Drawing.Size(45, 15)
        '
        'LayoutControlGroup10
        '
        Me.LayoutControlGroup10.CustomizationFormText = "Registry of Deeds / Registry District"
        Me.LayoutControlGroup10.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem49, Me.LayoutControlItem50, Me.LayoutControlItem51, Me.LayoutControlItem52, Me.LayoutControlItem57, Me.LayoutControlItem58, Me.SplitterItem2, Me.LayoutControlItem53})
        Me.LayoutControlGroup10.Location = New System.Drawing.Point(0, 122)
        Me.LayoutControlGroup10.Name = "grpRegistryOfDeedsitem"
        Me.LayoutControlGroup10.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignLocal
        Me.LayoutControlGroup10.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup10.Size = New System.Drawing.Size(679, 253)
        Me.LayoutControlGroup10.Text = "Registry of Deeds / Registry District"
        '
        'LayoutControlItem49
        '
        Me.LayoutControlItem49.Control = Me.txtPropertyRegInstrument
        Me.LayoutControlItem49.CustomizationFormText = "Instrument #:"
        Me.LayoutControlItem49.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem49.Name = "txtPropertyRegInstrumentitem"
        Me.LayoutControlItem49.Size = New System.Drawing.Size(328, 26)
        Me.LayoutControlItem49.Text = "Instrument #:"
        Me.LayoutControlItem49.TextSize = New System.Drawing.Size(145, 15)
        '
        'LayoutControlItem50
        '
        Me.LayoutControlItem50.Control = Me.txtPropertyRegPage
        Me.LayoutControlItem50.CustomizationFormText = "Page:"
        Me.LayoutControlItem50.Location = New System.Drawing.Point(543, 0)
        Me.LayoutControlItem50.Name = "txtPropertyRegPageitem"
        Me.LayoutControlItem50.Size = New System.Drawing.Size(130, 52)
        Me.LayoutControlItem50.Text = "Page:"
        Me.LayoutControlItem50.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AlignLocal
        Me.LayoutControlItem50.TextSize = New System.Drawing.Size(29, 15)
        Me.LayoutControlItem50.TextToControlDistance = 3
        '
        'LayoutControlItem51
        '
        Me.LayoutControlItem51.Control = Me.txtPropertyRegBook
        Me.LayoutControlItem51.CustomizationFormText = "Book:"
        Me.LayoutControlItem51.Location = New System.Drawing.Point(328, 0)
        Me.LayoutControlItem51.Name = "txtPropertyRegBookitem"
        Me.LayoutControlItem51.Size = New System.Drawing.Size(215, 26)
        Me.LayoutControlItem51.Text = "Book:"
        Me.LayoutControlItem51.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AlignLocal
        Me.LayoutControlItem51.TextSize = New System.Drawing.Size(30, 15)
        Me.LayoutControlItem51.TextToControlDistance = 5
        '
        'LayoutControlItem52
        '
        Me.LayoutControlItem52.Control = Me.txtPropertyRegName
        Me.LayoutControlItem52.CustomizationFormText = "Name:"
        Me.LayoutControlItem52.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem52.Name = "txtPropertyRegNameitem"
        Me.LayoutControlItem52.Size = New System.Drawing.Size(328, 26)
        Me.LayoutControlItem52.Text = "Name:"
        Me.LayoutControlItem52.TextSize = New System.Drawing.Size(145, 15)
        '
        'LayoutControlItem57
        '
        Me.LayoutControlItem57.Control = Me.txtPropertyRegDescription
        Me.LayoutControlItem57.CustomizationFormText = "Description (as in deed):"
        Me.LayoutControlItem57.Location = New System.Drawing.Point(0, 52)
        Me.LayoutControlItem57.Name = "LayoutControlItem57"
        Me.LayoutControlItem57.Size = New System.Drawing.Size(336, 175)
        Me.LayoutControlItem57.Text = "Description (as in deed):"
        Me.LayoutControlItem57.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem57.TextSize = New System.Drawing.Size(145, 15)
        '
        'LayoutControlItem58
        '
        Me.LayoutControlItem58.Control = Me.txtPropertyRegEncumbrances
        Me.LayoutControlItem58.CustomizationFormText = "Encumbrances (as in deed):"
        Me.LayoutControlItem58.Location = New System.Drawing.Point(341, 52)
        Me.LayoutControlItem58.Name = "LayoutControlItem58"
        Me.LayoutControlItem58.Size = New System.Drawing.Size(332, 175)
        Me.LayoutControlItem58.Text = "Encumbrances (as in deed):"
        Me.LayoutControlItem58.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem58.TextSize = New System.Drawing.Size(145, 15)
        '
        'SplitterItem2
        '
        Me.SplitterItem2.AllowHotTrack = True
        Me.SplitterItem2.CustomizationFormText = "SplitterItem2"
        Me.SplitterItem2.Location = New System.Drawing.Point(336, 52)
        Me.SplitterItem2.Name = "SplitterItem2"
        Me.SplitterItem2.Size = New System.Drawing.Size(5, 175)
        '
        'LayoutControlItem53
        '
        Me.LayoutControlItem53.Control = Me.dtPropertyRegClosingDate
        Me.LayoutControlItem53.CustomizationFormText = "Closing date:"
        Me.LayoutControlItem53.Location = New System.Drawing.Point(328, 26)
        Me.LayoutControlItem53.Name = "dtPropertyRegClosingDateitem"
        Me.LayoutControlItem53.Size = New System.Drawing.Size(215, 26)
        Me.LayoutControlItem53.Text = "Closing date:"
        Me.LayoutControlItem53.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AlignLocal
        Me.LayoutControlItem53.TextSize = New System.Drawing.Size(69, 15)
        Me.LayoutControlItem53.TextToControlDistance = 5
        '
        'LayoutControlGroup11
        '
        Me.LayoutControlGroup11.CustomizationFormText = "Deed"
        Me.LayoutControlGroup11.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem54, Me.LayoutControlItem55, Me.LayoutControlItem56})
        Me.LayoutControlGroup11.Location = New System.Drawing.Point(386, 0)
        Me.LayoutControlGroup11.Name = "grpDeeditem"
        Me.LayoutControlGroup11.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignLocal
        Me.LayoutControlGroup11.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup11.Size = New System.Drawing.Size(293, 122)
        Me.LayoutControlGroup11.Text = "Deed"
        '
        'LayoutControlItem54
        '
        Me.LayoutControlItem54.Control = Me.txtDeedRecordationLocus
        Me.LayoutControlItem54.CustomizationFormText = "Recordation locus:"
        Me.LayoutControlItem54.Location = New System.Drawing.Point(0, 52)
        Me.LayoutControlItem54.Name = "txtDeedRecordationLocusitem"
        Me.LayoutControlItem54.Size = New System.Drawing.Size(287, 44)
        Me.LayoutControlItem54.Text = "Recordation locus:"
        Me.LayoutControlItem54.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem54.TextSize = New System.Drawing.Size(98, 15)
        '
        'LayoutControlItem55
        '
        Me.LayoutControlItem55.Control = Me.dtDeedDeliveryTime
        Me.LayoutControlItem55.CustomizationFormText = "Delivery time:"
        Me.LayoutControlItem55.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem55.Name = "dtDeedDeliveryTimeitem"
        Me.LayoutControlItem55.Size = New System.Drawing.Size(287, 26)
        Me.LayoutControlItem55.Text = "Delivery time:"
        Me.LayoutControlItem55.TextSize = New System.Drawing.Size(98, 15)
        '
        'LayoutControlItem56
        '
        Me.LayoutControlItem56.Control = Me.dtDeedDeliveryDate
        Me.LayoutControlItem56.CustomizationFormText = "Delivery date:"
        Me.LayoutControlItem56.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem56.Name = "dtDeedDeliveryDateitem"
        Me.LayoutControlItem56.Size = New System.Drawing.Size(287, 26)
        Me.LayoutControlItem56.Text = "Delivery date:"
        Me.LayoutControlItem56.TextSize = New System.Drawing.Size(98, 15)
        '
        'EmptySpaceItem8
        '
        Me.EmptySpaceItem8.AllowHotTrack = False
        Me.EmptySpaceItem8.CustomizationFormText = "EmptySpaceItem8"
        Me.EmptySpaceItem8.Location = New System.Drawing.Point(0, 78)
        Me.EmptySpaceItem8.Name = "EmptySpaceItem8"
        Me.EmptySpaceItem8.Size = New System.Drawing.Size(386, 44)
        Me.EmptySpaceItem8.TextSize = New System.Drawing.Size(0, 0)
        '
        'PageTitle
        '
        Me.PageTitle.Controls.Add(Me.TitleLayout)
        Me.PageTitle.Name = "PageTitle"
        Me.PageTitle.Size = New System.Drawing.Size(679, 375)
        Me.PageTitle.Text = "Certificate of Title"
        '
        'TitleLayout
        '
        Me.TitleLayout.Controls.Add(Me.txtTitleDocNum)
        Me.TitleLayout.Controls.Add(Me.txtTitlePage)
        Me.TitleLayout.Controls.Add(Me.txtTitleBook)
        Me.TitleLayout.Controls.Add(Me.txtTitleCounty)
        Me.TitleLayout.Controls.Add(Me.txtTitleDistrict)
        Me.TitleLayout.Controls.Add(Me.txtTitleNum)
        Me.TitleLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TitleLayout.Location = New System.Drawing.Point(0, 0)
        Me.TitleLayout.Name = "TitleLayout"
        Me.TitleLayout.Root = Me.TitleLayoutControlGroup
        Me.TitleLayout.Size = New System.Drawing.Size(679, 375)
        Me.TitleLayout.TabIndex = 0
        Me.TitleLayout.Text = "LayoutControl1"
        '
        'txtTitleDocNum
        '
        Me.txtTitleDocNum.Location = New System.Drawing.Point(346, 26)
        Me.txtTitleDocNum.Name = "txtTitleDocNum"
        Me.txtTitleDocNum.Size = New System.Drawing.Size(128, 20)
        Me.txtTitleDocNum.StyleController = Me.TitleLayout
        Me.txtTitleDocNum.TabIndex = 9
        '
        'txtTitlePage
        '
        Me.txtTitlePage.Location = New System.Drawing.Point(150, 26)
        Me.txtTitlePage.Name = "txtTitlePage"
        Me.txtTitlePage.Size = New System.Drawing.Size(83, 20)
        Me.txtTitlePage.StyleController = Me.TitleLayout
        Me.txtTitlePage.TabIndex = 8
        '
        'txtTitleBook
        '
        Me.txtTitleBook.Location = New System.Drawing.Point(35, 26)
        Me.txtTitleBook.Name = "txtTitleBook"
        Me.txtTitleBook.Size = New System.Drawing.Size(79, 20)
        Me.txtTitleBook.StyleController = Me.TitleLayout
        Me.txtTitleBook.TabIndex = 7
        '
        'txtTitleCounty
        '
        Me.txtTitleCounty.Location = New System.Drawing.Point(523, 2)
        Me.txtTitleCounty.Name = "txtTitleCounty"
        Me.txtTitleCounty.Size = New System.Drawing.Size(154, 20)
        Me.txtTitleCounty.StyleController = Me.TitleLayout
        Me.txtTitleCounty.TabIndex = 6
        '
        'txtTitleDistrict
        '
        Me.txtTitleDistrict.Location = New System.Drawing.Point(325, 2)
        Me.txtTitleDistrict.Name = "txtTitleDistrict"
        Me.txtTitleDistrict.Size = New System.Drawing.Size(149, 20)
        Me.txtTitleDistrict.StyleController = Me.TitleLayout
        Me.txtTitleDistrict.TabIndex = 5
        '
        'txtTitleNum
        '
        Me.txtTitleNum.Location = New System.Drawing.Point(112, 2)
        Me.txtTitleNum.Name = "txtTitleNum"
        Me.txtTitleNum.Size = New System.Drawing.Size(121, 20)
        Me.txtTitleNum.StyleController = Me.TitleLayout
        Me.txtTitleNum.TabIndex = 4
        '
        'TitleLayoutControlGroup
        '
        Me.TitleLayoutControlGroup.AppearanceGroup.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLayoutControlGroup.AppearanceGroup.Options.UseFont = True
        Me.TitleLayoutControlGroup.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLayoutControlGroup.AppearanceItemCaption.Options.UseFont = True
        Me.TitleLayoutControlGroup.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.TitleLayoutControlGroup.GroupBordersVisible = False
        Me.TitleLayoutControlGroup.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutTitleNum, Me.LayoutTitleDistrict, Me.LayoutTitleBook, Me.LayoutTitleCounty, Me.LayoutTitlePage, Me.LayoutTitleDocNum, Me.EmptySpaceItem9, Me.EmptySpaceItem10})
        Me.TitleLayoutControlGroup.Name = "TitleLayoutControlGroup"
        Me.TitleLayoutControlGroup.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignWithChildren
        Me.TitleLayoutControlGroup.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.TitleLayoutControlGroup.Size = New System.Drawing.Size(679, 375)
        Me.TitleLayoutControlGroup.TextVisible = False
        '
        'LayoutTitleNum
        '
        Me.LayoutTitleNum.Control = Me.txtTitleNum
        Me.LayoutTitleNum.Location = New System.Drawing.Point(0, 0)
        Me.LayoutTitleNum.Name = "LayoutTitleNum"
        Me.LayoutTitleNum.Size = New System.Drawing.Size(235, 24)
        Me.LayoutTitleNum.Text = "Certificate of Title #:"
        Me.LayoutTitleNum.TextSize = New System.Drawing.Size(107, 15)
        '
        'LayoutTitleDistrict
        '
        Me.LayoutTitleDistrict.Control = Me.txtTitleDistrict
        Me.LayoutTitleDistrict.Location = New System.Drawing.Point(235, 0)
        Me.LayoutTitleDistrict.Name = "LayoutTitleDistrict"
        Me.LayoutTitleDistrict.Size = New System.Drawing.Size(241, 24)
        Me.LayoutTitleDistrict.Text = "Registry District:"
        Me.LayoutTitleDistrict.TextSize = New System.Drawing.Size(85, 15)
        '
        'LayoutTitleBook
        '
        Me.LayoutTitleBook.Control = Me.txtTitleBook
        Me.LayoutTitleBook.Location = New System.Drawing.Point(0, 24)
        Me.LayoutTitleBook.Name = "LayoutTitleBook"
        Me.LayoutTitleBook.Size = New System.Drawing.Size(116, 24)
        Me.LayoutTitleBook.Text = "Book:"
        Me.LayoutTitleBook.TextSize = New System.Drawing.Size(30, 15)
        '
        'LayoutTitleCounty
        '
        Me.LayoutTitleCounty.Control = Me.txtTitleCounty
        Me.LayoutTitleCounty.Location = New System.Drawing.Point(476, 0)
        Me.LayoutTitleCounty.Name = "LayoutTitleCounty"
        Me.LayoutTitleCounty.Size = New System.Drawing.Size(203, 24)
        Me.LayoutTitleCounty.Text = "County:"
        Me.LayoutTitleCounty.TextSize = New System.Drawing.Size(42, 15)
        '
        'LayoutTitlePage
        '
        Me.LayoutTitlePage.Control = Me.txtTitlePage
        Me.LayoutTitlePage.Location = New System.Drawing.Point(116, 24)
        Me.LayoutTitlePage.Name = "LayoutTitlePage"
        Me.LayoutTitlePage.Size = New System.Drawing.Size(119, 24)
        Me.LayoutTitlePage.Text = "Page:"
        Me.LayoutTitlePage.TextSize = New System.Drawing.Size(29, 15)
        '
        'LayoutTitleDocNum
        '
        Me.LayoutTitleDocNum.Control = Me.txtTitleDocNum
        Me.LayoutTitleDocNum.Location = New System.Drawing.Point(235, 24)
        Me.LayoutTitleDocNum.Name = "LayoutTitleDocNum"
        Me.LayoutTitleDocNum.Size = New System.Drawing.Size(241, 24)
        Me.LayoutTitleDocNum.Text = "Document Number:"
        Me.LayoutTitleDocNum.TextSize = New System.Drawing.Size(106, 15)
        '
        'EmptySpaceItem9
        '
        Me.EmptySpaceItem9.AllowHotTrack = False
        Me.EmptySpaceItem9.Location = New System.Drawing.Point(0, 48)
        Me.EmptySpaceItem9.Name = "EmptySpaceItem9"
        Me.EmptySpaceItem9.Size = New System.Drawing.Size(679, 327)
        Me.EmptySpaceItem9.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem10
        '
        Me.EmptySpaceItem10.AllowHotTrack = False
        Me.EmptySpaceItem10.Location = New System.Drawing.Point(476, 24)
        Me.EmptySpaceItem10.Name = "EmptySpaceItem10"
        Me.EmptySpaceItem10.Size = New System.Drawing.Size(203, 24)
        Me.EmptySpaceItem10.TextSize = New System.Drawing.Size(0, 0)
        '
        'tipWizard
        '
        Me.tipWizard.IsBalloon = True
        '
        'txtCourtName
        '
        Me.txtCourtName.Location = New System.Drawing.Point(402, 22)
        Me.txtCourtName.Name = "txtCourtName"
        Me.txtCourtName.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCourtName.Properties.Appearance.Options.UseFont = True
        Me.txtCourtName.Size = New System.Drawing.Size(151, 22)
        Me.txtCourtName.TabIndex = 5
        '
        'LabelControl24
        '
        Me.LabelControl24.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl24.Appearance.Options.UseFont = True
        Me.LabelControl24.Location = New System.Drawing.Point(298, 25)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(68, 15)
        Me.LabelControl24.TabIndex = 4
        Me.LabelControl24.Text = "Court Name:"
        '
        'frmNHRealEstate
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(751, 576)
        Me.Controls.Add(Me.CaseWizard)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(767, 608)
        Me.Name = "frmNHRealEstate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "New Case - NH/Real Estate"
        CType(Me.CaseWizard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CaseWizard.ResumeLayout(False)
        Me.WizardPageCase.ResumeLayout(False)
        Me.grpCaseOptional.ResumeLayout(False)
        Me.grpCaseOptional.PerformLayout()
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
        Me.WizardPageParties.ResumeLayout(False)
        CType(Me.PanelPartiesConvertedLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelPartiesConvertedLayout.ResumeLayout(False)
        CType(Me.cmbPartyTypes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaxID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSSN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAttorney.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optNone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optFemale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optMale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDOB.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDOB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpPartyGender, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem48, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardPageProperty.ResumeLayout(False)
        CType(Me.TabProperty, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabProperty.ResumeLayout(False)
        Me.PageMortgage.ResumeLayout(False)
        CType(Me.PanelMortgageConvertedLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelMortgageConvertedLayout.ResumeLayout(False)
        CType(Me.txtDeedAdditionalDeposit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeedDeposit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeedCashEquity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDeedSecurityInstrument.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDeedSecurityInstrument.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeedPurchasePrice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMortgageMonthlyPayment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMortgageTerm.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMortgageInterestRate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtMortgageLoanDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtMortgageLoanDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMortgageLoanAmount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubordinateHolderAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubordinateMonthlyPayment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubordinateTerm.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubordinateInterestRate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtSubordinateDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtSubordinateDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubordinateAmount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubordinateHolderName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFEMortgageMonthlyPayment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFEMortgageInterestRate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtFEMortgageLoanDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtFEMortgageLoanDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFEMortgageLoanAmount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFEMortgageTerm.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PageDeed.ResumeLayout(False)
        CType(Me.PanelDeedConvertedLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelDeedConvertedLayout.ResumeLayout(False)
        CType(Me.txtPropertyRegEncumbrances.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPropertyRegDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPropertyParcelName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPropertyAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPropertyRegInstrument.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPropertyRegPage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPropertyRegBook.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPropertyRegName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtPropertyRegClosingDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtPropertyRegClosingDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeedRecordationLocus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDeedDeliveryTime.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDeedDeliveryTime.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDeedDeliveryDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDeedDeliveryDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem46, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem47, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem49, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem50, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem51, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem52, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem57, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem58, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem53, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem54, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem55, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem56, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PageTitle.ResumeLayout(False)
        CType(Me.TitleLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TitleLayout.ResumeLayout(False)
        CType(Me.txtTitleDocNum.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTitlePage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTitleBook.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTitleCounty.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTitleDistrict.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTitleNum.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TitleLayoutControlGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutTitleNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutTitleDistrict, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutTitleBook, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutTitleCounty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutTitlePage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutTitleDocNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCourtName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
