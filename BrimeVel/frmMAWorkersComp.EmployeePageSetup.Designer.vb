Partial Class frmMAWorkersComp
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim SuperToolTip17 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem17 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem17 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip18 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem18 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem18 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip19 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem19 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem19 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip20 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem20 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem20 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip21 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem21 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem21 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions3 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMAWorkersComp))
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip22 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem22 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem22 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip23 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem23 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem23 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions4 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject13 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject14 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject15 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject16 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip24 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem24 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem24 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip25 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem25 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem25 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions5 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject17 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject18 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject19 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject20 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip26 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem26 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem26 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()

        ' optCaseInactive
        '
        Me.optCaseInactive.Properties.Appearance.Options.UseFont = True
        Me.optCaseInactive.Properties.Caption = "Inactive"
        Me.optCaseInactive.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Default
        Me.optCaseInactive.Properties.RadioGroupIndex = 1
        Me.optCaseInactive.Size = New System.Drawing.Size(75, 19)
        Me.optCaseInactive.TabIndex = 1
        Me.optCaseInactive.TabStop = False
        '
        'optCaseActive
        '
        Me.optCaseActive.EditValue = True
        Me.optCaseActive.Location = New System.Drawing.Point(7, 21)
        Me.optCaseActive.Name = "optCaseActive"
        Me.optCaseActive.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCaseActive.Properties.Appearance.Options.UseFont = True
        Me.optCaseActive.Properties.Caption = "Active"
        Me.optCaseActive.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Default
        Me.optCaseActive.Properties.RadioGroupIndex = 1
        Me.optCaseActive.Size = New System.Drawing.Size(75, 19)
        Me.optCaseActive.TabIndex = 0
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(6, 22)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(63, 15)
        Me.LabelControl5.TabIndex = 0
        Me.LabelControl5.Text = "Case Name:"
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Location = New System.Drawing.Point(6, 81)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(115, 15)
        Me.LabelControl7.TabIndex = 4
        Me.LabelControl7.Text = "I am representing the:"
        '
        'cmbCaseAttorney
        '
        Me.cmbCaseAttorney.Location = New System.Drawing.Point(188, 47)
        Me.cmbCaseAttorney.Name = "cmbCaseAttorney"
        Me.cmbCaseAttorney.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCaseAttorney.Properties.Appearance.Options.UseFont = True
        Me.cmbCaseAttorney.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Down)})
        Me.cmbCaseAttorney.Properties.Sorted = True
        Me.cmbCaseAttorney.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCaseAttorney.Size = New System.Drawing.Size(246, 22)
        ToolTipTitleItem17.Text = "Attorney for this Case"
        ToolTipItem17.LeftIndent = 6
        ToolTipItem17.Text = "Select an attorney from your firm. This case will be assigned to the attorney you select."
        SuperToolTip17.Items.Add(ToolTipTitleItem17)
        SuperToolTip17.Items.Add(ToolTipItem17)
        Me.cmbCaseAttorney.SuperTip = SuperToolTip17
        Me.cmbCaseAttorney.TabIndex = 3
        '
        'optEmployee
        '
        Me.optEmployee.Location = New System.Drawing.Point(6, 102)
        Me.optEmployee.Name = "optEmployee"
        Me.optEmployee.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optEmployee.Properties.Appearance.Options.UseFont = True
        Me.optEmployee.Properties.Caption = "Employee / Worker"
        Me.optEmployee.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Default
        Me.optEmployee.Properties.RadioGroupIndex = 1
        Me.optEmployee.Size = New System.Drawing.Size(136, 19)
        Me.optEmployee.TabIndex = 5
        Me.optEmployee.TabStop = False
        '
        'optEmployer
        '
        Me.optEmployer.Location = New System.Drawing.Point(148, 102)
        Me.optEmployer.Name = "optEmployer"
        Me.optEmployer.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optEmployer.Properties.Appearance.Options.UseFont = True
        Me.optEmployer.Properties.Caption = "Employer"
        Me.optEmployer.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Default
        Me.optEmployer.Properties.RadioGroupIndex = 1
        Me.optEmployer.Size = New System.Drawing.Size(75, 19)
        Me.optEmployer.TabIndex = 6
        Me.optEmployer.TabStop = False
        '
        'optThirdParty
        '
        Me.optThirdParty.Location = New System.Drawing.Point(299, 102)
        Me.optThirdParty.Name = "optThirdParty"
        Me.optThirdParty.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optThirdParty.Properties.Appearance.Options.UseFont = True
        Me.optThirdParty.Properties.Caption = "Third Party"
        Me.optThirdParty.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Default
        Me.optThirdParty.Properties.RadioGroupIndex = 1
        Me.optThirdParty.Size = New System.Drawing.Size(93, 19)
        Me.optThirdParty.TabIndex = 8
        Me.optThirdParty.TabStop = False
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Location = New System.Drawing.Point(6, 50)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(160, 15)
        Me.LabelControl6.TabIndex = 2
        Me.LabelControl6.Text = "Attorney assigned to this case:"
        '
        'optThirdPartyInsurer
        '
        Me.optThirdPartyInsurer.Location = New System.Drawing.Point(398, 102)
        Me.optThirdPartyInsurer.Name = "optThirdPartyInsurer"
        Me.optThirdPartyInsurer.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optThirdPartyInsurer.Properties.Appearance.Options.UseFont = True
        Me.optThirdPartyInsurer.Properties.Caption = "Third Party Insurer"
        Me.optThirdPartyInsurer.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Default
        Me.optThirdPartyInsurer.Properties.RadioGroupIndex = 1
        Me.optThirdPartyInsurer.Size = New System.Drawing.Size(126, 19)
        Me.optThirdPartyInsurer.TabIndex = 9
        Me.optThirdPartyInsurer.TabStop = False
        '
        'optInsurer
        '
        Me.optInsurer.Location = New System.Drawing.Point(229, 102)
        Me.optInsurer.Name = "optInsurer"
        Me.optInsurer.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optInsurer.Properties.Appearance.Options.UseFont = True
        Me.optInsurer.Properties.Caption = "Insurer"
        Me.optInsurer.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Default
        Me.optInsurer.Properties.RadioGroupIndex = 1
        Me.optInsurer.Size = New System.Drawing.Size(64, 19)
        Me.optInsurer.TabIndex = 7
        Me.optInsurer.TabStop = False
        '
        'txtCaseName
        '
        Me.txtCaseName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCaseName.Location = New System.Drawing.Point(80, 19)
        Me.txtCaseName.Name = "txtCaseName"
        Me.txtCaseName.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCaseName.Properties.Appearance.Options.UseFont = True
        Me.txtCaseName.Size = New System.Drawing.Size(592, 22)
        ToolTipTitleItem18.Text = "Case Name"
        ToolTipItem18.LeftIndent = 6
        ToolTipItem18.Text = "The name of your case, as you would like it to appear."
        SuperToolTip18.Items.Add(ToolTipTitleItem18)
        SuperToolTip18.Items.Add(ToolTipItem18)
        Me.txtCaseName.SuperTip = SuperToolTip18
        Me.txtCaseName.TabIndex = 1
        '
        'grpCaseFolder
        '
        Me.grpCaseFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpCaseFolder.BackColor = System.Drawing.Color.Transparent
        Me.grpCaseFolder.Controls.Add(Me.txtCustomCaseFolder)
        Me.grpCaseFolder.Controls.Add(Me.lblCustomCaseFolder)
        Me.grpCaseFolder.Controls.Add(Me.optDefaultCaseFolder)
        Me.grpCaseFolder.Controls.Add(Me.optCustomCaseFolder)
        Me.grpCaseFolder.Location = New System.Drawing.Point(5, 278)
        Me.grpCaseFolder.Name = "grpCaseFolder"
        Me.grpCaseFolder.Size = New System.Drawing.Size(679, 128)
        Me.grpCaseFolder.TabIndex = 2
        Me.grpCaseFolder.TabStop = False
        Me.grpCaseFolder.Text = "Where will files for this case be saved?"
        '
        'txtCustomCaseFolder
        '
        Me.txtCustomCaseFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCustomCaseFolder.Location = New System.Drawing.Point(8, 97)
        Me.txtCustomCaseFolder.Name = "txtCustomCaseFolder"
        Me.txtCustomCaseFolder.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustomCaseFolder.Properties.Appearance.Options.UseFont = True
        Me.txtCustomCaseFolder.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Browse...", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtCustomCaseFolder.Properties.ReadOnly = True
        Me.txtCustomCaseFolder.Size = New System.Drawing.Size(664, 22)
        ToolTipTitleItem19.Text = "Custom Case Folder Location"
        ToolTipItem19.LeftIndent = 6
        ToolTipItem19.Text = "The location of where documents created by BranoBex for this case will be saved. Click the ""Browse"" button to choose a folder. (You can choose any folder you want.)"
        SuperToolTip19.Items.Add(ToolTipTitleItem19)
        SuperToolTip19.Items.Add(ToolTipItem19)
        Me.txtCustomCaseFolder.SuperTip = SuperToolTip19
        Me.txtCustomCaseFolder.TabIndex = 3
        Me.txtCustomCaseFolder.Visible = False
        '
        'lblCustomCaseFolder
        '
        Me.lblCustomCaseFolder.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomCaseFolder.Appearance.Options.UseFont = True
        Me.lblCustomCaseFolder.Location = New System.Drawing.Point(8, 76)
        Me.lblCustomCaseFolder.Name = "lblCustomCaseFolder"
        Me.lblCustomCaseFolder.Size = New System.Drawing.Size(182, 15)
        Me.lblCustomCaseFolder.TabIndex = 2
        Me.lblCustomCaseFolder.Text = "Save documents for this case here:"
        Me.lblCustomCaseFolder.Visible = False
        '
        'optDefaultCaseFolder
        '
        Me.optDefaultCaseFolder.EditValue = True
        Me.optDefaultCaseFolder.Location = New System.Drawing.Point(6, 22)
        Me.optDefaultCaseFolder.Name = "optDefaultCaseFolder"
        Me.optDefaultCaseFolder.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDefaultCaseFolder.Properties.Appearance.Options.UseFont = True
        Me.optDefaultCaseFolder.Properties.Caption = "I want BranoBex to manage where this case's files will be saved."
        Me.optDefaultCaseFolder.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Default
        Me.optDefaultCaseFolder.Properties.RadioGroupIndex = 1
        Me.optDefaultCaseFolder.Size = New System.Drawing.Size(518, 19)
        ToolTipTitleItem20.Text = "Default Case Folder"
        ToolTipItem20.LeftIndent = 6
        ToolTipItem20.Text = "BranoBex will choose where the documents you create for this case are saved."
        SuperToolTip20.Items.Add(ToolTipTitleItem20)
        SuperToolTip20.Items.Add(ToolTipItem20)
        Me.optDefaultCaseFolder.SuperTip = SuperToolTip20
        Me.optDefaultCaseFolder.TabIndex = 0
        '
        'optCustomCaseFolder
        '
        Me.optCustomCaseFolder.Location = New System.Drawing.Point(6, 48)
        Me.optCustomCaseFolder.Name = "optCustomCaseFolder"
        Me.optCustomCaseFolder.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCustomCaseFolder.Properties.Appearance.Options.UseFont = True
        Me.optCustomCaseFolder.Properties.Caption = "I want to choose where this case's files will be saved."
        Me.optCustomCaseFolder.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Default
        Me.optCustomCaseFolder.Properties.RadioGroupIndex = 1
        Me.optCustomCaseFolder.Size = New System.Drawing.Size(518, 19)
        ToolTipTitleItem21.Text = "Custom Case Folder"
        ToolTipItem21.LeftIndent = 6
        ToolTipItem21.Text = "You can choose where BranoBex will save the documents you create for this case (they will still be visible and available in BranoBex). You can choose any folder you want."
        SuperToolTip21.Items.Add(ToolTipTitleItem21)
        SuperToolTip21.Items.Add(ToolTipItem21)
        Me.optCustomCaseFolder.SuperTip = SuperToolTip21
        Me.optCustomCaseFolder.TabIndex = 1
        Me.optCustomCaseFolder.TabStop = False
        '
        'grpDIAConvertedLayout
        '
        Me.grpDIAConvertedLayout.AllowCustomization = False
        Me.grpDIAConvertedLayout.Controls.Add(Me.txtDIARegion)
        Me.grpDIAConvertedLayout.Controls.Add(Me.txtDIANumber)
        Me.grpDIAConvertedLayout.Controls.Add(Me.txtDIANumberSubsequent)
        Me.grpDIAConvertedLayout.Location = New System.Drawing.Point(5, 157)
        Me.grpDIAConvertedLayout.LookAndFeel.UseWindowsXPTheme = True
        Me.grpDIAConvertedLayout.Name = "grpDIAConvertedLayout"
        Me.grpDIAConvertedLayout.Root = Me.LayoutControlGroup1
        Me.grpDIAConvertedLayout.Size = New System.Drawing.Size(463, 122)
        Me.grpDIAConvertedLayout.TabIndex = 3
        '
        'txtDIARegion
        '
        Me.txtDIARegion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDIARegion.Location = New System.Drawing.Point(57, 84)
        Me.txtDIARegion.Name = "txtDIARegion"
        Me.txtDIARegion.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDIARegion.Properties.Appearance.Options.UseFont = True
        Me.txtDIARegion.Size = New System.Drawing.Size(173, 22)
        Me.txtDIARegion.StyleController = Me.grpDIAConvertedLayout
        Me.txtDIARegion.TabIndex = 5
        '
        'txtDIANumber
        '
        Me.txtDIANumber.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDIANumber.Location = New System.Drawing.Point(227, 58)
        Me.txtDIANumber.Name = "txtDIANumber"
        Me.txtDIANumber.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDIANumber.Properties.Appearance.Options.UseFont = True
        Me.txtDIANumber.Size = New System.Drawing.Size(224, 22)
        Me.txtDIANumber.StyleController = Me.grpDIAConvertedLayout
        Me.txtDIANumber.TabIndex = 1
        '
        'txtDIANumberSubsequent
        '
        Me.txtDIANumberSubsequent.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDIANumberSubsequent.Location = New System.Drawing.Point(271, 32)
        Me.txtDIANumberSubsequent.Name = "txtDIANumberSubsequent"
        Me.txtDIANumberSubsequent.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDIANumberSubsequent.Properties.Appearance.Options.UseFont = True
        Me.txtDIANumberSubsequent.Size = New System.Drawing.Size(180, 22)
        Me.txtDIANumberSubsequent.StyleController = Me.grpDIAConvertedLayout
        Me.txtDIANumberSubsequent.TabIndex = 3
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.AppearanceGroup.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup1.AppearanceGroup.Options.UseFont = True
        Me.LayoutControlGroup1.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup1.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlGroup1.CustomizationFormText = "DIA Information (Optional)"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem3, Me.LayoutControlItem2, Me.LayoutControlItem1, Me.EmptySpaceItem1})
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignWithChildren
        Me.LayoutControlGroup1.OptionsItemText.TextToControlDistance = 5
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(463, 122)
        Me.LayoutControlGroup1.Text = "DIA Information (Optional)"
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.txtDIANumberSubsequent
        Me.LayoutControlItem3.CustomizationFormText = "DIA Board Number regarding subsequent injury:"
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem3.Name = "txtDIANumberSubsequentitem"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(443, 26)
        Me.LayoutControlItem3.Text = "DIA Board Number regarding subsequent injury:"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(254, 15)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.txtDIANumber
        Me.LayoutControlItem2.CustomizationFormText = "DIA Board Number regarding the injury:"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem2.Name = "txtDIANumberitem"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(443, 26)
        Me.LayoutControlItem2.Text = "DIA Board Number regarding the injury:"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(210, 15)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.txtDIARegion
        Me.LayoutControlItem1.CustomizationFormText = "Region:"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 52)
        Me.LayoutControlItem1.Name = "txtDIARegionitem"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(222, 30)
        Me.LayoutControlItem1.Text = "Region:"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(40, 15)
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.CustomizationFormText = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(222, 52)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(221, 30)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'WizardPageParties
        '
        Me.WizardPageParties.Controls.Add(Me.tabParties)
        Me.WizardPageParties.Name = "WizardPageParties"
        Me.WizardPageParties.Size = New System.Drawing.Size(691, 408)
        Me.WizardPageParties.Text = "Parties involved in this case"
        '
        'tabParties
        '
        Me.tabParties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.tabParties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabParties.Appearance.Options.UseBackColor = True
        Me.tabParties.Appearance.Options.UseFont = True
        Me.tabParties.AppearancePage.Header.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabParties.AppearancePage.Header.Options.UseFont = True
        Me.tabParties.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabParties.AppearancePage.HeaderActive.Options.UseFont = True
        Me.tabParties.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabParties.Location = New System.Drawing.Point(0, 0)
        Me.tabParties.LookAndFeel.SkinName = "Seven Classic"
        Me.tabParties.Name = "tabParties"
        Me.tabParties.SelectedTabPage = Me.pageEmployee
        Me.tabParties.Size = New System.Drawing.Size(691, 408)
        Me.tabParties.TabIndex = 0
        Me.tabParties.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.pageEmployee, Me.pageEmployer, Me.pageInsurer, Me.pageThirdParty, Me.pageThirdPartyInsurer, Me.pageRehab})
        '
        'pageEmployee
        '
        Me.pageEmployee.Controls.Add(Me.PanelEmployeeConvertedLayout)
        Me.pageEmployee.Name = "pageEmployee"
        Me.pageEmployee.Size = New System.Drawing.Size(685, 378)
        Me.pageEmployee.Text = "Employee"
        '
        'PanelEmployeeConvertedLayout
        '
        Me.PanelEmployeeConvertedLayout.AllowCustomization = False
        Me.PanelEmployeeConvertedLayout.Controls.Add(Me.dtEmployeeDOB)
        Me.PanelEmployeeConvertedLayout.Controls.Add(Me.txtEmployeeSSN)
        Me.PanelEmployeeConvertedLayout.Controls.Add(Me.txtEmployeeName)
        Me.PanelEmployeeConvertedLayout.Controls.Add(Me.txtEmployeeEducation)
        Me.PanelEmployeeConvertedLayout.Controls.Add(Me.txtEmployeeAddress)
        Me.PanelEmployeeConvertedLayout.Controls.Add(Me.dtEmployeeDateHired)
        Me.PanelEmployeeConvertedLayout.Controls.Add(Me.txtEmployeeDependants)
        Me.PanelEmployeeConvertedLayout.Controls.Add(Me.txtEmployeePhone)
        Me.PanelEmployeeConvertedLayout.Controls.Add(Me.txtEmployeeJobTitle)
        Me.PanelEmployeeConvertedLayout.Controls.Add(Me.txtEmployeeAttorney)
        Me.PanelEmployeeConvertedLayout.Controls.Add(Me.optEmployeeFemale)
        Me.PanelEmployeeConvertedLayout.Controls.Add(Me.optEmployeeMale)
        Me.PanelEmployeeConvertedLayout.Controls.Add(Me.optEmployeeMarried)
        Me.PanelEmployeeConvertedLayout.Controls.Add(Me.optEmployeeSingle)
        Me.PanelEmployeeConvertedLayout.Controls.Add(Me.txtEmployeeEstimated)
        Me.PanelEmployeeConvertedLayout.Controls.Add(Me.txtEmployeeActual)
        Me.PanelEmployeeConvertedLayout.Controls.Add(Me.optEmployeeEstimated)
        Me.PanelEmployeeConvertedLayout.Controls.Add(Me.optEmployeeActual)
        Me.PanelEmployeeConvertedLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEmployeeConvertedLayout.Location = New System.Drawing.Point(0, 0)
        Me.PanelEmployeeConvertedLayout.Name = "PanelEmployeeConvertedLayout"
        Me.PanelEmployeeConvertedLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(592, 304, 394, 509)
        Me.PanelEmployeeConvertedLayout.Root = Me.LayoutControlGroup4
        Me.PanelEmployeeConvertedLayout.Size = New System.Drawing.Size(685, 378)
        Me.PanelEmployeeConvertedLayout.TabIndex = 21
        '
        'dtEmployeeDOB
        '
        Me.dtEmployeeDOB.EditValue = Nothing
        Me.dtEmployeeDOB.Location = New System.Drawing.Point(341, 80)
        Me.dtEmployeeDOB.Name = "dtEmployeeDOB"
        Me.dtEmployeeDOB.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtEmployeeDOB.Properties.Appearance.Options.UseFont = True
        Me.dtEmployeeDOB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Down)})
        Me.dtEmployeeDOB.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtEmployeeDOB.Size = New System.Drawing.Size(137, 22)
        Me.dtEmployeeDOB.StyleController = Me.PanelEmployeeConvertedLayout
        Me.dtEmployeeDOB.TabIndex = 20
        '
        'txtEmployeeSSN
        '
        Me.txtEmployeeSSN.Location = New System.Drawing.Point(74, 80)
        Me.txtEmployeeSSN.Name = "txtEmployeeSSN"
        Me.txtEmployeeSSN.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployeeSSN.Properties.Appearance.Options.UseFont = True
        Me.txtEmployeeSSN.Properties.Mask.EditMask = "000-00-0000"
        Me.txtEmployeeSSN.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Simple
        Me.txtEmployeeSSN.Size = New System.Drawing.Size(191, 22)
        Me.txtEmployeeSSN.StyleController = Me.PanelEmployeeConvertedLayout
        Me.txtEmployeeSSN.TabIndex = 19
        '
        'txtEmployeeName
        '
        Me.txtEmployeeName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEmployeeName.Location = New System.Drawing.Point(74, 2)
        Me.txtEmployeeName.Name = "txtEmployeeName"
        Me.txtEmployeeName.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployeeName.Properties.Appearance.Options.UseFont = True
        EditorButtonImageOptions3.Image = CType(resources.GetObject("EditorButtonImageOptions3.Image"), System.Drawing.Image)
        ToolTipTitleItem22.Text = "Choose Existing Party"
        ToolTipItem22.Appearance.Image = My.Resources.group
        ToolTipItem22.Appearance.Options.UseImage = True
        ToolTipItem22.ImageOptions.Image = My.Resources.group
        ToolTipItem22.LeftIndent = 6
        ToolTipItem22.Text = "Click to choose a party you've entered previously."
        SuperToolTip22.Items.Add(ToolTipTitleItem22)
        SuperToolTip22.Items.Add(ToolTipItem22)
        Me.txtEmployeeName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", Nothing, SuperToolTip22, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtEmployeeName.Properties.ReadOnly = True
        Me.txtEmployeeName.Size = New System.Drawing.Size(404, 22)
        Me.txtEmployeeName.StyleController = Me.PanelEmployeeConvertedLayout
        ToolTipTitleItem23.Text = "Employee Name"
        ToolTipItem23.LeftIndent = 6
        ToolTipItem23.Text = "Click to enter or edit the name of the employee."
        SuperToolTip23.Items.Add(ToolTipTitleItem23)
        SuperToolTip23.Items.Add(ToolTipItem23)
        Me.txtEmployeeName.SuperTip = SuperToolTip23
        Me.txtEmployeeName.TabIndex = 1
        '
        'txtEmployeeEducation
        '
        Me.txtEmployeeEducation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEmployeeEducation.Location = New System.Drawing.Point(2, 170)
        Me.txtEmployeeEducation.Name = "txtEmployeeEducation"
        Me.txtEmployeeEducation.Size = New System.Drawing.Size(681, 100)
        Me.txtEmployeeEducation.StyleController = Me.PanelEmployeeConvertedLayout
        Me.txtEmployeeEducation.TabIndex = 16
        '
        'txtEmployeeAddress
        '
        Me.txtEmployeeAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEmployeeAddress.Location = New System.Drawing.Point(74, 28)
        Me.txtEmployeeAddress.Name = "txtEmployeeAddress"
        Me.txtEmployeeAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployeeAddress.Properties.Appearance.Options.UseFont = True
        Me.txtEmployeeAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions4, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtEmployeeAddress.Properties.ReadOnly = True
        Me.txtEmployeeAddress.Size = New System.Drawing.Size(404, 22)
        Me.txtEmployeeAddress.StyleController = Me.PanelEmployeeConvertedLayout
        ToolTipTitleItem24.Text = "Employee Address"
        ToolTipItem24.LeftIndent = 6
        ToolTipItem24.Text = "Click to enter or edit the address of the employee."
        SuperToolTip24.Items.Add(ToolTipTitleItem24)
        SuperToolTip24.Items.Add(ToolTipItem24)
        Me.txtEmployeeAddress.SuperTip = SuperToolTip24
        Me.txtEmployeeAddress.TabIndex = 3
        '
        'dtEmployeeDateHired
        '
        Me.dtEmployeeDateHired.EditValue = Nothing
        Me.dtEmployeeDateHired.Location = New System.Drawing.Point(64, 106)
        Me.dtEmployeeDateHired.Name = "dtEmployeeDateHired"
        Me.dtEmployeeDateHired.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtEmployeeDateHired.Properties.Appearance.Options.UseFont = True
        Me.dtEmployeeDateHired.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Down)})
        Me.dtEmployeeDateHired.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtEmployeeDateHired.Size = New System.Drawing.Size(122, 22)
        Me.dtEmployeeDateHired.StyleController = Me.PanelEmployeeConvertedLayout
        ToolTipTitleItem25.Text = "Date Hired"
        ToolTipItem25.LeftIndent = 6
        ToolTipItem25.Text = "You can type a date in this box, or use the drop-down calendar to select a date. "
        SuperToolTip25.Items.Add(ToolTipTitleItem25)
        SuperToolTip25.Items.Add(ToolTipItem25)
        Me.dtEmployeeDateHired.SuperTip = SuperToolTip25
        Me.dtEmployeeDateHired.TabIndex = 13
        '
        'txtEmployeeDependants
        '
        Me.txtEmployeeDependants.Location = New System.Drawing.Point(418, 106)
        Me.txtEmployeeDependants.Name = "txtEmployeeDependants"
        Me.txtEmployeeDependants.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployeeDependants.Properties.Appearance.Options.UseFont = True
        Me.txtEmployeeDependants.Size = New System.Drawing.Size(60, 22)
        Me.txtEmployeeDependants.StyleController = Me.PanelEmployeeConvertedLayout
        Me.txtEmployeeDependants.TabIndex = 11
        '
        'txtEmployeePhone
        '
        Me.txtEmployeePhone.Location = New System.Drawing.Point(74, 54)
        Me.txtEmployeePhone.Name = "txtEmployeePhone"
        Me.txtEmployeePhone.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployeePhone.Properties.Appearance.Options.UseFont = True
        Me.txtEmployeePhone.Size = New System.Drawing.Size(191, 22)
        Me.txtEmployeePhone.StyleController = Me.PanelEmployeeConvertedLayout
        Me.txtEmployeePhone.TabIndex = 5
        '
        'txtEmployeeJobTitle
        '
        Me.txtEmployeeJobTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEmployeeJobTitle.Location = New System.Drawing.Point(341, 54)
        Me.txtEmployeeJobTitle.Name = "txtEmployeeJobTitle"
        Me.txtEmployeeJobTitle.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployeeJobTitle.Properties.Appearance.Options.UseFont = True
        Me.txtEmployeeJobTitle.Size = New System.Drawing.Size(137, 22)
        Me.txtEmployeeJobTitle.StyleController = Me.PanelEmployeeConvertedLayout
        Me.txtEmployeeJobTitle.TabIndex = 7
        '
        'txtEmployeeAttorney
        '
        Me.txtEmployeeAttorney.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEmployeeAttorney.Location = New System.Drawing.Point(5, 351)
        Me.txtEmployeeAttorney.Name = "txtEmployeeAttorney"
        Me.txtEmployeeAttorney.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployeeAttorney.Properties.Appearance.Options.UseFont = True
        Me.txtEmployeeAttorney.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Choose...", -1, True, True, False, EditorButtonImageOptions5, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject17, SerializableAppearanceObject18, SerializableAppearanceObject19, SerializableAppearanceObject20, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtEmployeeAttorney.Properties.ReadOnly = True
        Me.txtEmployeeAttorney.Size = New System.Drawing.Size(675, 22)
        Me.txtEmployeeAttorney.StyleController = Me.PanelEmployeeConvertedLayout
        ToolTipTitleItem26.Text = "Attorney Representing this Party"
        ToolTipItem26.LeftIndent = 6
        ToolTipItem26.Text = "Click the ""Choose"" button to select the attorney (if any) that is representing this party in this case."
        SuperToolTip26.Items.Add(ToolTipTitleItem26)
        SuperToolTip26.Items.Add(ToolTipItem26)
        Me.txtEmployeeAttorney.SuperTip = SuperToolTip26
        Me.txtEmployeeAttorney.TabIndex = 18
        '
        'optEmployeeFemale
        '
        Me.optEmployeeFemale.Location = New System.Drawing.Point(485, 48)
        Me.optEmployeeFemale.Name = "optEmployeeFemale"
        Me.optEmployeeFemale.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optEmployeeFemale.Properties.Appearance.Options.UseFont = True
        Me.optEmployeeFemale.Properties.Caption = "Female"
        Me.optEmployeeFemale.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Default
        Me.optEmployeeFemale.Properties.RadioGroupIndex = 1
        Me.optEmployeeFemale.Size = New System.Drawing.Size(61, 19)
        Me.optEmployeeFemale.StyleController = Me.PanelEmployeeConvertedLayout
        Me.optEmployeeFemale.TabIndex = 1
        Me.optEmployeeFemale.TabStop = False
        '
        'optEmployeeMale
        '
        Me.optEmployeeMale.Location = New System.Drawing.Point(485, 25)
        Me.optEmployeeMale.Name = "optEmployeeMale"
        Me.optEmployeeMale.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optEmployeeMale.Properties.Appearance.Options.UseFont = True
        Me.optEmployeeMale.Properties.Caption = "Male"
        Me.optEmployeeMale.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Default
        Me.optEmployeeMale.Properties.RadioGroupIndex = 1
        Me.optEmployeeMale.Size = New System.Drawing.Size(61, 19)
        Me.optEmployeeMale.StyleController = Me.PanelEmployeeConvertedLayout
        Me.optEmployeeMale.TabIndex = 0
        Me.optEmployeeMale.TabStop = False
        '
        'optEmployeeMarried
        '
        Me.optEmployeeMarried.Location = New System.Drawing.Point(556, 48)
        Me.optEmployeeMarried.Name = "optEmployeeMarried"
        Me.optEmployeeMarried.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optEmployeeMarried.Properties.Appearance.Options.UseFont = True
        Me.optEmployeeMarried.Properties.Caption = "Married"
        Me.optEmployeeMarried.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Default
        Me.optEmployeeMarried.Properties.RadioGroupIndex = 2
        Me.optEmployeeMarried.Size = New System.Drawing.Size(124, 19)
        Me.optEmployeeMarried.StyleController = Me.PanelEmployeeConvertedLayout
        Me.optEmployeeMarried.TabIndex = 1
        Me.optEmployeeMarried.TabStop = False
        '
        'optEmployeeSingle
        '
        Me.optEmployeeSingle.Location = New System.Drawing.Point(556, 25)
        Me.optEmployeeSingle.Name = "optEmployeeSingle"
        Me.optEmployeeSingle.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub


End Class
