Partial Class frmFLDivorce
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFLDivorce))
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        '
        'cmbSameAddressMarriedList
        '
        Me.cmbSameAddressMarriedList.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSameAddressMarriedList.Properties.Appearance.Options.UseFont = True
        Me.cmbSameAddressMarriedList.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete, "", -1, True, True, True, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.cmbSameAddressMarriedList.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbSameAddressMarriedList.Size = New System.Drawing.Size(335, 22)
        Me.cmbSameAddressMarriedList.StyleController = Me.PanelControl1ConvertedLayout
        Me.cmbSameAddressMarriedList.TabIndex = 7
        '
        'txtCaseMarriageCountry
        '
        Me.txtCaseMarriageCountry.Location = New System.Drawing.Point(54, 127)
        Me.txtCaseMarriageCountry.Name = "txtCaseMarriageCountry"
        Me.txtCaseMarriageCountry.Size = New System.Drawing.Size(195, 20)
        Me.txtCaseMarriageCountry.StyleController = Me.PanelControl1ConvertedLayout
        ToolTipItem1.Text = "If the marriage was in the US, you can leave this field blank."
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.txtCaseMarriageCountry.SuperTip = SuperToolTip1
        Me.txtCaseMarriageCountry.TabIndex = 5
        '
        'dtCaseDOM
        '
        Me.dtCaseDOM.EditValue = Nothing
        Me.dtCaseDOM.Location = New System.Drawing.Point(104, 2)
        Me.dtCaseDOM.Name = "dtCaseDOM"
        Me.dtCaseDOM.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtCaseDOM.Properties.Appearance.Options.UseFont = True
        Me.dtCaseDOM.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtCaseDOM.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtCaseDOM.Size = New System.Drawing.Size(148, 22)
        Me.dtCaseDOM.StyleController = Me.PanelControl1ConvertedLayout
        Me.dtCaseDOM.TabIndex = 0
        '
        'txtCaseMarriedLastAddress
        '
        Me.txtCaseMarriedLastAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCaseMarriedLastAddress.Location = New System.Drawing.Point(259, 49)
        Me.txtCaseMarriedLastAddress.Name = "txtCaseMarriedLastAddress"
        Me.txtCaseMarriedLastAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCaseMarriedLastAddress.Properties.Appearance.Options.UseFont = True
        Me.txtCaseMarriedLastAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtCaseMarriedLastAddress.Properties.ReadOnly = True
        Me.txtCaseMarriedLastAddress.Size = New System.Drawing.Size(427, 22)
        Me.txtCaseMarriedLastAddress.StyleController = Me.PanelControl1ConvertedLayout
        Me.txtCaseMarriedLastAddress.TabIndex = 6
        '
        'txtCaseMarriageCounty
        '
        Me.txtCaseMarriageCounty.Location = New System.Drawing.Point(54, 101)
        Me.txtCaseMarriageCounty.Name = "txtCaseMarriageCounty"
        Me.txtCaseMarriageCounty.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCaseMarriageCounty.Properties.Appearance.Options.UseFont = True
        Me.txtCaseMarriageCounty.Size = New System.Drawing.Size(195, 22)
        Me.txtCaseMarriageCounty.StyleController = Me.PanelControl1ConvertedLayout
        ToolTipItem2.Text = "If the parties were married outside the US, enter the name of the country here in" & _
    "stead."
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.txtCaseMarriageCounty.SuperTip = SuperToolTip2
        Me.txtCaseMarriageCounty.TabIndex = 4
        '
        'cmbCaseMarriageState
        '
        Me.cmbCaseMarriageState.Location = New System.Drawing.Point(54, 75)
        Me.cmbCaseMarriageState.Name = "cmbCaseMarriageState"
        Me.cmbCaseMarriageState.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCaseMarriageState.Properties.Appearance.Options.UseFont = True
        Me.cmbCaseMarriageState.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.cmbCaseMarriageState.Size = New System.Drawing.Size(195, 22)
        Me.cmbCaseMarriageState.StyleController = Me.PanelControl1ConvertedLayout
        Me.cmbCaseMarriageState.TabIndex = 3
        '
        'txtCaseMarriageCity
        '
        Me.txtCaseMarriageCity.Location = New System.Drawing.Point(54, 49)
        Me.txtCaseMarriageCity.Name = "txtCaseMarriageCity"
        Me.txtCaseMarriageCity.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCaseMarriageCity.Properties.Appearance.Options.UseFont = True
        Me.txtCaseMarriageCity.Size = New System.Drawing.Size(195, 22)
        Me.txtCaseMarriageCity.StyleController = Me.PanelControl1ConvertedLayout
        Me.txtCaseMarriageCity.TabIndex = 2
        '
        'dtCaseDLL
        '
        Me.dtCaseDLL.EditValue = Nothing
        Me.dtCaseDLL.Location = New System.Drawing.Point(358, 2)
        Me.dtCaseDLL.Name = "dtCaseDLL"
        Me.dtCaseDLL.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtCaseDLL.Properties.Appearance.Options.UseFont = True
        Me.dtCaseDLL.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtCaseDLL.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtCaseDLL.Size = New System.Drawing.Size(162, 22)
        Me.dtCaseDLL.StyleController = Me.PanelControl1ConvertedLayout
        Me.dtCaseDLL.TabIndex = 1
        '
        'LayoutControlGroup8
        '
        Me.LayoutControlGroup8.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup8.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlGroup8.CustomizationFormText = "LayoutControlGroup8"
        Me.LayoutControlGroup8.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup8.GroupBordersVisible = False
        Me.LayoutControlGroup8.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem7, Me.LayoutControlGroup9, Me.LayoutControlGroup10, Me.EmptySpaceItem6, Me.EmptySpaceItem5, Me.LayoutControlItem8, Me.EmptySpaceItem7})
        Me.LayoutControlGroup8.Name = "Root"
        Me.LayoutControlGroup8.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup8.Size = New System.Drawing.Size(691, 428)
        Me.LayoutControlGroup8.TextVisible = False
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.dtCaseDOM
        Me.LayoutControlItem7.CustomizationFormText = "Date of marriage:"
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem7.Name = "dtCaseDOMitem"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(254, 26)
        Me.LayoutControlItem7.Text = "Date of marriage:"
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(99, 15)
        '
        'LayoutControlGroup9
        '
        Me.LayoutControlGroup9.CustomizationFormText = "Address Parties Last Lived Together"
        Me.LayoutControlGroup9.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem9, Me.LayoutControlItem44})
        Me.LayoutControlGroup9.Location = New System.Drawing.Point(254, 26)
        Me.LayoutControlGroup9.Name = "GroupBox2item"
        Me.LayoutControlGroup9.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup9.Size = New System.Drawing.Size(437, 76)
        Me.LayoutControlGroup9.Text = "Address Parties Last Lived Together"
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.txtCaseMarriedLastAddress
        Me.LayoutControlItem9.CustomizationFormText = "txtCaseMarriedLastAddressitem"
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem9.Name = "txtCaseMarriedLastAddressitem"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(431, 26)
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextVisible = False
        '
        'LayoutControlItem44
        '
        Me.LayoutControlItem44.Control = Me.cmbSameAddressMarriedList
        Me.LayoutControlItem44.CustomizationFormText = "Same address as:"
        Me.LayoutControlItem44.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem44.Name = "LayoutControlItem44"
        Me.LayoutControlItem44.Size = New System.Drawing.Size(431, 26)
        Me.LayoutControlItem44.Text = "Same address as:"
        Me.LayoutControlItem44.TextSize = New System.Drawing.Size(89, 15)
        '
        'LayoutControlGroup10
        '
        Me.LayoutControlGroup10.CustomizationFormText = "Place of Marriage"
        Me.LayoutControlGroup10.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem28, Me.LayoutControlItem32, Me.LayoutControlItem34, Me.LayoutControlItem38})
        Me.LayoutControlGroup10.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlGroup10.Name = "grpPlaceOfMarriageitem"
        Me.LayoutControlGroup10.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup10.Size = New System.Drawing.Size(254, 126)
        Me.LayoutControlGroup10.Text = "Place of Marriage"
        '
        'LayoutControlItem28
        '
        Me.LayoutControlItem28.Control = Me.txtCaseMarriageCounty
        Me.LayoutControlItem28.CustomizationFormText = "County:"
        Me.LayoutControlItem28.Location = New System.Drawing.Point(0, 52)
        Me.LayoutControlItem28.Name = "txtCaseMarriageCountyitem"
        Me.LayoutControlItem28.Size = New System.Drawing.Size(248, 26)
        Me.LayoutControlItem28.Text = "County:"
        Me.LayoutControlItem28.TextSize = New System.Drawing.Size(46, 15)
        '
        'LayoutControlItem32
        '
        Me.LayoutControlItem32.Control = Me.cmbCaseMarriageState
        Me.LayoutControlItem32.CustomizationFormText = "State:"
        Me.LayoutControlItem32.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem32.Name = "cmbCaseMarriageStateitem"
        Me.LayoutControlItem32.Size = New System.Drawing.Size(248, 26)
        Me.LayoutControlItem32.Text = "State:"
        Me.LayoutControlItem32.TextSize = New System.Drawing.Size(46, 15)
        '
        'LayoutControlItem34
        '
        Me.LayoutControlItem34.Control = Me.txtCaseMarriageCity
        Me.LayoutControlItem34.CustomizationFormText = "City:"
        Me.LayoutControlItem34.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem34.Name = "txtCaseMarriageCityitem"
        Me.LayoutControlItem34.Size = New System.Drawing.Size(248, 26)
        Me.LayoutControlItem34.Text = "City:"
        Me.LayoutControlItem34.TextSize = New System.Drawing.Size(46, 15)
        '
        'LayoutControlItem38
        '
        Me.LayoutControlItem38.Control = Me.txtCaseMarriageCountry
        Me.LayoutControlItem38.CustomizationFormText = "Country:"
        Me.LayoutControlItem38.Location = New System.Drawing.Point(0, 78)
        Me.LayoutControlItem38.Name = "LayoutControlItem38"
        Me.LayoutControlItem38.Size = New System.Drawing.Size(248, 24)
        Me.LayoutControlItem38.Text = "Country:"
        Me.LayoutControlItem38.TextSize = New System.Drawing.Size(46, 15)
        '
        'EmptySpaceItem6
        '
        Me.EmptySpaceItem6.AllowHotTrack = False
        Me.EmptySpaceItem6.CustomizationFormText = "EmptySpaceItem6"
        Me.EmptySpaceItem6.Location = New System.Drawing.Point(0, 152)
        Me.EmptySpaceItem6.Name = "EmptySpaceItem6"
        Me.EmptySpaceItem6.Size = New System.Drawing.Size(691, 276)
        Me.EmptySpaceItem6.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem5
        '
        Me.EmptySpaceItem5.AllowHotTrack = False
        Me.EmptySpaceItem5.CustomizationFormText = "EmptySpaceItem5"
        Me.EmptySpaceItem5.Location = New System.Drawing.Point(254, 102)
        Me.EmptySpaceItem5.Name = "EmptySpaceItem5"
        Me.EmptySpaceItem5.Size = New System.Drawing.Size(437, 50)
        Me.EmptySpaceItem5.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.dtCaseDLL
        Me.LayoutControlItem8.CustomizationFormText = "Date of separation:"
        Me.LayoutControlItem8.Location = New System.Drawing.Point(254, 0)
        Me.LayoutControlItem8.Name = "dtCaseDLLitem"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(268, 26)
        Me.LayoutControlItem8.Text = "Date of separation:"
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(99, 15)
        '
        'EmptySpaceItem7
        '
        Me.EmptySpaceItem7.AllowHotTrack = False
        Me.EmptySpaceItem7.CustomizationFormText = "EmptySpaceItem7"
        Me.EmptySpaceItem7.Location = New System.Drawing.Point(522, 0)
        Me.EmptySpaceItem7.Name = "EmptySpaceItem7"
        Me.EmptySpaceItem7.Size = New System.Drawing.Size(169, 26)
        Me.EmptySpaceItem7.TextSize = New System.Drawing.Size(0, 0)
        '
        'tipWizard
        '
        Me.tipWizard.IsBalloon = True
        '
        'frmFLDivorce
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(751, 596)
        Me.Controls.Add(Me.CaseWizard)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(767, 608)
        Me.Name = "frmFLDivorce"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "New Case - FL/Family Law"
        CType(Me.CaseWizard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CaseWizard.ResumeLayout(False)
        Me.WizardPageCase.ResumeLayout(False)
        Me.grpCaseOptional.ResumeLayout(False)
        Me.grpCaseOptional.PerformLayout()
        CType(Me.txtCaseDivision.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optCaseNeither.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optCaseRespondent.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optCasePetitioner.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaseDocket.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCaseCounty.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCaseCircuit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.cmbSameAddressList.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChildAdoptedName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBirthFather.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBirthMother.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCommonChild.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChildName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChildAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChildSSN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbChildBirthState.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChildBirthCountry.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChildBirthCounty.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChildBirthCity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optChildFemale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optChildMale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAdultDependant.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtChildDOB.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtChildDOB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChildAddressitem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem40, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardPageParties.ResumeLayout(False)
        CType(Me.PanelPartiesConvertedLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelPartiesConvertedLayout.ResumeLayout(False)
        CType(Me.cmbSameAddressPartyList.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optPetitioner.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSSN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAttorney.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optFemale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optMale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDOB.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDOB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optRespondent.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem43, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardPageMarriage.ResumeLayout(False)
        CType(Me.PanelControl1ConvertedLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1ConvertedLayout.ResumeLayout(False)
        CType(Me.cmbSameAddressMarriedList.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaseMarriageCountry.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtCaseDOM.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtCaseDOM.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaseMarriedLastAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaseMarriageCounty.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCaseMarriageState.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaseMarriageCity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtCaseDLL.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtCaseDLL.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
