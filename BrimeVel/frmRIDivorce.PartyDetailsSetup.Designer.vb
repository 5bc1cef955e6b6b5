Partial Class frmRIDivorce
  Inherits DevExpress.XtraEditors.XtraForm

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()>
  Private Sub InitializeComponentPart3()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRIDivorce))
    Dim EditorButtonImageOptions101 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
    Dim SerializableAppearanceObject101 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SerializableAppearanceObject102 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SerializableAppearanceObject103 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SerializableAppearanceObject104 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SuperToolTip91 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim ToolTipTitleItem91 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim ToolTipItem91 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim EditorButtonImageOptions102 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
    Dim SerializableAppearanceObject105 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SerializableAppearanceObject106 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SerializableAppearanceObject107 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SerializableAppearanceObject108 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim EditorButtonImageOptions103 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
    Dim SerializableAppearanceObject109 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SerializableAppearanceObject110 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SerializableAppearanceObject111 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SerializableAppearanceObject112 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SuperToolTip92 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim ToolTipTitleItem92 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim ToolTipItem92 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim SuperToolTip93 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim ToolTipTitleItem93 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim ToolTipItem93 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim EditorButtonImageOptions104 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
    Dim SerializableAppearanceObject113 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SerializableAppearanceObject114 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SerializableAppearanceObject115 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SerializableAppearanceObject116 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SuperToolTip94 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim ToolTipTitleItem94 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim ToolTipItem94 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim SuperToolTip95 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim ToolTipTitleItem95 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim ToolTipItem95 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim EditorButtonImageOptions105 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
    Dim SerializableAppearanceObject117 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SerializableAppearanceObject118 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SerializableAppearanceObject119 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SerializableAppearanceObject120 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SuperToolTip96 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim ToolTipTitleItem96 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim ToolTipItem96 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim EditorButtonImageOptions106 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
    Dim SerializableAppearanceObject121 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SerializableAppearanceObject122 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SerializableAppearanceObject123 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SerializableAppearanceObject124 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim EditorButtonImageOptions107 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
    Dim SerializableAppearanceObject125 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SerializableAppearanceObject126 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SerializableAppearanceObject127 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SerializableAppearanceObject128 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SuperToolTip97 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim ToolTipTitleItem97 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim ToolTipItem97 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim SuperToolTip98 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim ToolTipTitleItem98 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim ToolTipItem98 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim EditorButtonImageOptions108 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
    Dim SerializableAppearanceObject129 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SerializableAppearanceObject130 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SerializableAppearanceObject131 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SerializableAppearanceObject132 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
    Dim SuperToolTip99 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim ToolTipTitleItem99 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim ToolTipItem99 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Me.btnSwapPlaintiff.Text = "Swap Plaintiff && Defendant"
    Me.btnSwapPlaintiff.Visible = False
    '
    'chkPlaintiffSameAddress
    '
    Me.chkPlaintiffSameAddress.Location = New System.Drawing.Point(58, 63)
    Me.chkPlaintiffSameAddress.Name = "chkPlaintiffSameAddress"
    Me.chkPlaintiffSameAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.chkPlaintiffSameAddress.Properties.Appearance.Options.UseFont = True
    Me.chkPlaintiffSameAddress.Properties.Caption = "Same address as the defendant"
    Me.chkPlaintiffSameAddress.Size = New System.Drawing.Size(353, 19)
    Me.chkPlaintiffSameAddress.TabIndex = 4
    '
    'grpPartyGender
    '
    Me.grpPartyGender.Controls.Add(Me.optPlaintiffFemale)
    Me.grpPartyGender.Controls.Add(Me.optPlaintiffMale)
    Me.grpPartyGender.Location = New System.Drawing.Point(9, 145)
    Me.grpPartyGender.Name = "grpPartyGender"
    Me.grpPartyGender.Size = New System.Drawing.Size(156, 57)
    Me.grpPartyGender.TabIndex = 13
    Me.grpPartyGender.TabStop = False
    Me.grpPartyGender.Text = "Gender"
    '
    'optPlaintiffFemale
    '
    Me.optPlaintiffFemale.Location = New System.Drawing.Point(79, 22)
    Me.optPlaintiffFemale.Name = "optPlaintiffFemale"
    Me.optPlaintiffFemale.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.optPlaintiffFemale.Properties.Appearance.Options.UseFont = True
    Me.optPlaintiffFemale.Properties.Caption = "Female"
    Me.optPlaintiffFemale.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
    Me.optPlaintiffFemale.Properties.RadioGroupIndex = 1
    Me.optPlaintiffFemale.Size = New System.Drawing.Size(72, 19)
    Me.optPlaintiffFemale.TabIndex = 1
    Me.optPlaintiffFemale.TabStop = False
    '
    'optPlaintiffMale
    '
    Me.optPlaintiffMale.Location = New System.Drawing.Point(11, 22)
    Me.optPlaintiffMale.Name = "optPlaintiffMale"
    Me.optPlaintiffMale.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.optPlaintiffMale.Properties.Appearance.Options.UseFont = True
    Me.optPlaintiffMale.Properties.Caption = "Male"
    Me.optPlaintiffMale.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
    Me.optPlaintiffMale.Properties.RadioGroupIndex = 1
    Me.optPlaintiffMale.Size = New System.Drawing.Size(58, 19)
    Me.optPlaintiffMale.TabIndex = 0
    Me.optPlaintiffMale.TabStop = False
    '
    'LabelControl21
    '
    Me.LabelControl21.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LabelControl21.Appearance.Options.UseFont = True
    Me.LabelControl21.Location = New System.Drawing.Point(198, 120)
    Me.LabelControl21.Name = "LabelControl21"
    Me.LabelControl21.Size = New System.Drawing.Size(69, 15)
    Me.LabelControl21.TabIndex = 11
    Me.LabelControl21.Text = "Date of Birth:"
    '
    'dtPlaintiffDOB
    '
    Me.dtPlaintiffDOB.EditValue = Nothing
    Me.dtPlaintiffDOB.Location = New System.Drawing.Point(282, 117)
    Me.dtPlaintiffDOB.Name = "dtPlaintiffDOB"
    Me.dtPlaintiffDOB.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.dtPlaintiffDOB.Properties.Appearance.Options.UseFont = True
    Me.dtPlaintiffDOB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.dtPlaintiffDOB.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
    Me.dtPlaintiffDOB.Size = New System.Drawing.Size(138, 22)
    Me.dtPlaintiffDOB.TabIndex = 12
    '
    'txtPlaintiffSSN
    '
    Me.txtPlaintiffSSN.Location = New System.Drawing.Point(60, 117)
    Me.txtPlaintiffSSN.Name = "txtPlaintiffSSN"
    Me.txtPlaintiffSSN.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtPlaintiffSSN.Properties.Appearance.Options.UseFont = True
    Me.txtPlaintiffSSN.Properties.Mask.EditMask = "000-00-0000"
    Me.txtPlaintiffSSN.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Simple
    Me.txtPlaintiffSSN.Size = New System.Drawing.Size(132, 22)
    Me.txtPlaintiffSSN.TabIndex = 10
    '
    'LabelControl20
    '
    Me.LabelControl20.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LabelControl20.Appearance.Options.UseFont = True
    Me.LabelControl20.Location = New System.Drawing.Point(9, 120)
    Me.LabelControl20.Name = "LabelControl20"
    Me.LabelControl20.Size = New System.Drawing.Size(24, 15)
    Me.LabelControl20.TabIndex = 9
    Me.LabelControl20.Text = "SSN:"
    '
    'txtPlaintiffEmail
    '
    Me.txtPlaintiffEmail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.txtPlaintiffEmail.Location = New System.Drawing.Point(237, 89)
    Me.txtPlaintiffEmail.Name = "txtPlaintiffEmail"
    Me.txtPlaintiffEmail.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtPlaintiffEmail.Properties.Appearance.Options.UseFont = True
    Me.txtPlaintiffEmail.Size = New System.Drawing.Size(445, 22)
    Me.txtPlaintiffEmail.TabIndex = 8
    '
    'LabelControl19
    '
    Me.LabelControl19.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LabelControl19.Appearance.Options.UseFont = True
    Me.LabelControl19.Location = New System.Drawing.Point(198, 92)
    Me.LabelControl19.Name = "LabelControl19"
    Me.LabelControl19.Size = New System.Drawing.Size(32, 15)
    Me.LabelControl19.TabIndex = 7
    Me.LabelControl19.Text = "Email:"
    '
    'txtPlaintiffPhone
    '
    Me.txtPlaintiffPhone.Location = New System.Drawing.Point(60, 89)
    Me.txtPlaintiffPhone.Name = "txtPlaintiffPhone"
    Me.txtPlaintiffPhone.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtPlaintiffPhone.Properties.Appearance.Options.UseFont = True
    Me.txtPlaintiffPhone.Size = New System.Drawing.Size(132, 22)
    Me.txtPlaintiffPhone.TabIndex = 6
    '
    'LabelControl18
    '
    Me.LabelControl18.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LabelControl18.Appearance.Options.UseFont = True
    Me.LabelControl18.Location = New System.Drawing.Point(9, 92)
    Me.LabelControl18.Name = "LabelControl18"
    Me.LabelControl18.Size = New System.Drawing.Size(37, 15)
    Me.LabelControl18.TabIndex = 5
    Me.LabelControl18.Text = "Phone:"
    '
    'LabelControl3
    '
    Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LabelControl3.Appearance.Options.UseFont = True
    Me.LabelControl3.Location = New System.Drawing.Point(9, 38)
    Me.LabelControl3.Name = "LabelControl3"
    Me.LabelControl3.Size = New System.Drawing.Size(45, 15)
    Me.LabelControl3.TabIndex = 2
    Me.LabelControl3.Text = "Address:"
    '
    'txtPlaintiffAddress
    '
    Me.txtPlaintiffAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.txtPlaintiffAddress.Location = New System.Drawing.Point(60, 35)
    Me.txtPlaintiffAddress.Name = "txtPlaintiffAddress"
    Me.txtPlaintiffAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtPlaintiffAddress.Properties.Appearance.Options.UseFont = True
    Me.txtPlaintiffAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions101, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject101, SerializableAppearanceObject102, SerializableAppearanceObject103, SerializableAppearanceObject104, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
    Me.txtPlaintiffAddress.Properties.ReadOnly = True
    Me.txtPlaintiffAddress.Size = New System.Drawing.Size(622, 22)
    ToolTipTitleItem91.Text = "Party Address"
    ToolTipItem91.LeftIndent = 6
    ToolTipItem91.Text = "Click to enter or edit the address of the party."
    SuperToolTip91.Items.Add(ToolTipTitleItem91)
    SuperToolTip91.Items.Add(ToolTipItem91)
    Me.txtPlaintiffAddress.SuperTip = SuperToolTip91
    Me.txtPlaintiffAddress.TabIndex = 3
    '
    'txtPlaintiffName
    '
    Me.txtPlaintiffName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.txtPlaintiffName.Location = New System.Drawing.Point(60, 7)
    Me.txtPlaintiffName.Name = "txtPlaintiffName"
    Me.txtPlaintiffName.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtPlaintiffName.Properties.Appearance.Options.UseFont = True
    EditorButtonImageOptions103.Image = CType(resources.GetObject("EditorButtonImageOptions9.Image"), System.Drawing.Image)
    ToolTipTitleItem92.Text = "Choose Existing Party"
    ToolTipItem92.Appearance.Image = My.Resources.Resources.group
    ToolTipItem92.Appearance.Options.UseImage = True
    ToolTipItem92.ImageOptions.Image = My.Resources.Resources.group
    ToolTipItem92.LeftIndent = 6
    ToolTipItem92.Text = "Click to choose a party you've entered previously."
    SuperToolTip92.Items.Add(ToolTipTitleItem92)
    SuperToolTip92.Items.Add(ToolTipItem92)
    Me.txtPlaintiffName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions102, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject105, SerializableAppearanceObject106, SerializableAppearanceObject107, SerializableAppearanceObject108, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default]), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions103, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject109, SerializableAppearanceObject110, SerializableAppearanceObject111, SerializableAppearanceObject112, "", Nothing, SuperToolTip92, DevExpress.Utils.ToolTipAnchor.[Default])})
    Me.txtPlaintiffName.Properties.ReadOnly = True
    Me.txtPlaintiffName.Size = New System.Drawing.Size(622, 22)
    ToolTipTitleItem93.Text = "Party Name"
    ToolTipItem93.LeftIndent = 6
    ToolTipItem93.Text = "Click to enter or edit the name of the party."
    SuperToolTip93.Items.Add(ToolTipTitleItem93)
    SuperToolTip93.Items.Add(ToolTipItem93)
    Me.txtPlaintiffName.SuperTip = SuperToolTip93
    Me.txtPlaintiffName.TabIndex = 1
    '
    'LabelControl13
    '
    Me.LabelControl13.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LabelControl13.Appearance.Options.UseFont = True
    Me.LabelControl13.Location = New System.Drawing.Point(9, 10)
    Me.LabelControl13.Name = "LabelControl13"
    Me.LabelControl13.Size = New System.Drawing.Size(35, 15)
    Me.LabelControl13.TabIndex = 0
    Me.LabelControl13.Text = "Name:"
    '
    'grpPlaintiffAttorney
    '
    Me.grpPlaintiffAttorney.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.grpPlaintiffAttorney.Controls.Add(Me.txtPlaintiffAttorney)
    Me.grpPlaintiffAttorney.Location = New System.Drawing.Point(3, 326)
    Me.grpPlaintiffAttorney.Name = "grpPlaintiffAttorney"
    Me.grpPlaintiffAttorney.Size = New System.Drawing.Size(679, 55)
    Me.grpPlaintiffAttorney.TabIndex = 15
    Me.grpPlaintiffAttorney.TabStop = False
    Me.grpPlaintiffAttorney.Text = "Attorney representing this party"
    '
    'txtPlaintiffAttorney
    '
    Me.txtPlaintiffAttorney.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.txtPlaintiffAttorney.Location = New System.Drawing.Point(6, 22)
    Me.txtPlaintiffAttorney.Name = "txtPlaintiffAttorney"
    Me.txtPlaintiffAttorney.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtPlaintiffAttorney.Properties.Appearance.Options.UseFont = True
    Me.txtPlaintiffAttorney.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Choose...", -1, True, True, False, EditorButtonImageOptions104, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject113, SerializableAppearanceObject114, SerializableAppearanceObject115, SerializableAppearanceObject116, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
    Me.txtPlaintiffAttorney.Properties.ReadOnly = True
    Me.txtPlaintiffAttorney.Size = New System.Drawing.Size(670, 22)
    ToolTipTitleItem94.Text = "Attorney Representing this Party"
    ToolTipItem94.LeftIndent = 6
    ToolTipItem94.Text = "Click the ""Choose"" button to select the attorney (if any) that is representing t" &
    "his party in this case."
    SuperToolTip94.Items.Add(ToolTipTitleItem94)
    SuperToolTip94.Items.Add(ToolTipItem94)
    Me.txtPlaintiffAttorney.SuperTip = SuperToolTip94
    Me.txtPlaintiffAttorney.TabIndex = 0
    '
    'PageDefendant
    '
    Me.PageDefendant.Controls.Add(Me.btnSwapDefendant)
    Me.PageDefendant.Controls.Add(Me.chkDefendantSameAddress)
    Me.PageDefendant.Controls.Add(Me.grpDefendantGender)
    Me.PageDefendant.Controls.Add(Me.LabelControl14)
    Me.PageDefendant.Controls.Add(Me.dtDefendantDOB)
    Me.PageDefendant.Controls.Add(Me.txtDefendantSSN)
    Me.PageDefendant.Controls.Add(Me.LabelControl15)
    Me.PageDefendant.Controls.Add(Me.txtDefendantEmail)
    Me.PageDefendant.Controls.Add(Me.LabelControl16)
    Me.PageDefendant.Controls.Add(Me.txtDefendantPhone)
    Me.PageDefendant.Controls.Add(Me.LabelControl17)
    Me.PageDefendant.Controls.Add(Me.LabelControl22)
    Me.PageDefendant.Controls.Add(Me.txtDefendantAddress)
    Me.PageDefendant.Controls.Add(Me.txtDefendantName)
    Me.PageDefendant.Controls.Add(Me.LabelControl23)
    Me.PageDefendant.Controls.Add(Me.grpDefendantAttorney)
    Me.PageDefendant.ImageOptions.Image = My.Resources.Resources.user
    Me.PageDefendant.ImageOptions.Padding = New System.Windows.Forms.Padding(0, 0, 0, 0)
    Me.PageDefendant.Name = "PageDefendant"
    Me.PageDefendant.Size = New System.Drawing.Size(685, 377)
    Me.PageDefendant.Text = "Defendant (or Petitioner 2)"
    '
    'btnSwapDefendant
    '
    Me.btnSwapDefendant.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.btnSwapDefendant.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnSwapDefendant.Appearance.Options.UseFont = True
    Me.btnSwapDefendant.ImageOptions.Image = My.Resources.Resources.arrow_refresh
    Me.btnSwapDefendant.Location = New System.Drawing.Point(9, 292)
    Me.btnSwapDefendant.Name = "btnSwapDefendant"
    Me.btnSwapDefendant.Size = New System.Drawing.Size(194, 29)
    ToolTipTitleItem95.Appearance.Image = My.Resources.Resources.arrow_refresh
    ToolTipTitleItem95.Appearance.Options.UseImage = True
    ToolTipTitleItem95.ImageOptions.Image = My.Resources.Resources.arrow_refresh
    ToolTipTitleItem95.Text = "Swap Plaintiff && Defendant"
    ToolTipItem95.LeftIndent = 6
    ToolTipItem95.Text = "Changes the plaintiff to the defendant and the defendant to the plaintiff. "
    SuperToolTip95.Items.Add(ToolTipTitleItem95)
    SuperToolTip95.Items.Add(ToolTipItem95)
    Me.btnSwapDefendant.SuperTip = SuperToolTip95
    Me.btnSwapDefendant.TabIndex = 14
    Me.btnSwapDefendant.Text = "Swap Plaintiff && Defendant"
    Me.btnSwapDefendant.Visible = False
    '
    'chkDefendantSameAddress
    '
    Me.chkDefendantSameAddress.Location = New System.Drawing.Point(58, 63)
    Me.chkDefendantSameAddress.Name = "chkDefendantSameAddress"
    Me.chkDefendantSameAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.chkDefendantSameAddress.Properties.Appearance.Options.UseFont = True
    Me.chkDefendantSameAddress.Properties.Caption = "Same address as the plaintiff"
    Me.chkDefendantSameAddress.Size = New System.Drawing.Size(353, 19)
    Me.chkDefendantSameAddress.TabIndex = 4
    '
    'grpDefendantGender
    '
    Me.grpDefendantGender.Controls.Add(Me.optDefendantFemale)
    Me.grpDefendantGender.Controls.Add(Me.optDefendantMale)
    Me.grpDefendantGender.Location = New System.Drawing.Point(9, 145)
    Me.grpDefendantGender.Name = "grpDefendantGender"
    Me.grpDefendantGender.Size = New System.Drawing.Size(156, 57)
    Me.grpDefendantGender.TabIndex = 13
    Me.grpDefendantGender.TabStop = False
    Me.grpDefendantGender.Text = "Gender"
    '
    'optDefendantFemale
    '
    Me.optDefendantFemale.Location = New System.Drawing.Point(79, 22)
    Me.optDefendantFemale.Name = "optDefendantFemale"
    Me.optDefendantFemale.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.optDefendantFemale.Properties.Appearance.Options.UseFont = True
    Me.optDefendantFemale.Properties.Caption = "Female"
    Me.optDefendantFemale.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
    Me.optDefendantFemale.Properties.RadioGroupIndex = 1
    Me.optDefendantFemale.Size = New System.Drawing.Size(72, 19)
    Me.optDefendantFemale.TabIndex = 1
    Me.optDefendantFemale.TabStop = False
    '
    'optDefendantMale
    '
    Me.optDefendantMale.Location = New System.Drawing.Point(11, 22)
    Me.optDefendantMale.Name = "optDefendantMale"
    Me.optDefendantMale.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.optDefendantMale.Properties.Appearance.Options.UseFont = True
    Me.optDefendantMale.Properties.Caption = "Male"
    Me.optDefendantMale.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
    Me.optDefendantMale.Properties.RadioGroupIndex = 1
    Me.optDefendantMale.Size = New System.Drawing.Size(58, 19)
    Me.optDefendantMale.TabIndex = 0
    Me.optDefendantMale.TabStop = False
    '
    'LabelControl14
    '
    Me.LabelControl14.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LabelControl14.Appearance.Options.UseFont = True
    Me.LabelControl14.Location = New System.Drawing.Point(198, 120)
    Me.LabelControl14.Name = "LabelControl14"
    Me.LabelControl14.Size = New System.Drawing.Size(69, 15)
    Me.LabelControl14.TabIndex = 11
    Me.LabelControl14.Text = "Date of Birth:"
    '
    'dtDefendantDOB
    '
    Me.dtDefendantDOB.EditValue = Nothing
    Me.dtDefendantDOB.Location = New System.Drawing.Point(282, 117)
    Me.dtDefendantDOB.Name = "dtDefendantDOB"
    Me.dtDefendantDOB.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.dtDefendantDOB.Properties.Appearance.Options.UseFont = True
    Me.dtDefendantDOB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.dtDefendantDOB.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
    Me.dtDefendantDOB.Size = New System.Drawing.Size(138, 22)
    Me.dtDefendantDOB.TabIndex = 12
    '
    'txtDefendantSSN
    '
    Me.txtDefendantSSN.Location = New System.Drawing.Point(60, 117)
    Me.txtDefendantSSN.Name = "txtDefendantSSN"
    Me.txtDefendantSSN.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtDefendantSSN.Properties.Appearance.Options.UseFont = True
    Me.txtDefendantSSN.Properties.Mask.EditMask = "000-00-0000"
    Me.txtDefendantSSN.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Simple
    Me.txtDefendantSSN.Size = New System.Drawing.Size(132, 22)
    Me.txtDefendantSSN.TabIndex = 10
    '
    'LabelControl15
    '
    Me.LabelControl15.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LabelControl15.Appearance.Options.UseFont = True
    Me.LabelControl15.Location = New System.Drawing.Point(9, 120)
    Me.LabelControl15.Name = "LabelControl15"
    Me.LabelControl15.Size = New System.Drawing.Size(24, 15)
    Me.LabelControl15.TabIndex = 9
    Me.LabelControl15.Text = "SSN:"
    '
    'txtDefendantEmail
    '
    Me.txtDefendantEmail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.txtDefendantEmail.Location = New System.Drawing.Point(237, 89)
    Me.txtDefendantEmail.Name = "txtDefendantEmail"
    Me.txtDefendantEmail.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtDefendantEmail.Properties.Appearance.Options.UseFont = True
    Me.txtDefendantEmail.Size = New System.Drawing.Size(448, 22)
    Me.txtDefendantEmail.TabIndex = 8
    '
    'LabelControl16
    '
    Me.LabelControl16.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LabelControl16.Appearance.Options.UseFont = True
    Me.LabelControl16.Location = New System.Drawing.Point(198, 92)
    Me.LabelControl16.Name = "LabelControl16"
    Me.LabelControl16.Size = New System.Drawing.Size(32, 15)
    Me.LabelControl16.TabIndex = 7
    Me.LabelControl16.Text = "Email:"
    '
    'txtDefendantPhone
    '
    Me.txtDefendantPhone.Location = New System.Drawing.Point(60, 89)
    Me.txtDefendantPhone.Name = "txtDefendantPhone"
    Me.txtDefendantPhone.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtDefendantPhone.Properties.Appearance.Options.UseFont = True
    Me.txtDefendantPhone.Size = New System.Drawing.Size(132, 22)
    Me.txtDefendantPhone.TabIndex = 6
    '
    'LabelControl17
    '
    Me.LabelControl17.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LabelControl17.Appearance.Options.UseFont = True
    Me.LabelControl17.Location = New System.Drawing.Point(9, 92)
    Me.LabelControl17.Name = "LabelControl17"
    Me.LabelControl17.Size = New System.Drawing.Size(37, 15)
    Me.LabelControl17.TabIndex = 5
    Me.LabelControl17.Text = "Phone:"
    '
    'LabelControl22
    '
    Me.LabelControl22.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LabelControl22.Appearance.Options.UseFont = True
    Me.LabelControl22.Location = New System.Drawing.Point(9, 38)
    Me.LabelControl22.Name = "LabelControl22"
    Me.LabelControl22.Size = New System.Drawing.Size(45, 15)
    Me.LabelControl22.TabIndex = 2
    Me.LabelControl22.Text = "Address:"
    '
    'txtDefendantAddress
    '
    Me.txtDefendantAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.txtDefendantAddress.Location = New System.Drawing.Point(60, 35)
    Me.txtDefendantAddress.Name = "txtDefendantAddress"
    Me.txtDefendantAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtDefendantAddress.Properties.Appearance.Options.UseFont = True
    Me.txtDefendantAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions105, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject117, SerializableAppearanceObject118, SerializableAppearanceObject119, SerializableAppearanceObject120, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
    Me.txtDefendantAddress.Properties.ReadOnly = True
    Me.txtDefendantAddress.Size = New System.Drawing.Size(625, 22)
    ToolTipTitleItem96.Text = "Party Address"
    ToolTipItem96.LeftIndent = 6
    ToolTipItem96.Text = "Click to enter or edit the address of the party."
    SuperToolTip96.Items.Add(ToolTipTitleItem96)
    SuperToolTip96.Items.Add(ToolTipItem96)
    Me.txtDefendantAddress.SuperTip = SuperToolTip96
    Me.txtDefendantAddress.TabIndex = 3
    '
    'txtDefendantName
    '
    Me.txtDefendantName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.txtDefendantName.Location = New System.Drawing.Point(60, 7)
    Me.txtDefendantName.Name = "txtDefendantName"
    Me.txtDefendantName.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtDefendantName.Properties.Appearance.Options.UseFont = True
    EditorButtonImageOptions107.Image = CType(resources.GetObject("EditorButtonImageOptions13.Image"), System.Drawing.Image)
    ToolTipTitleItem97.Text = "Choose Existing Party"
    ToolTipItem97.Appearance.Image = My.Resources.Resources.group
    ToolTipItem97.Appearance.Options.UseImage = True
    ToolTipItem97.ImageOptions.Image = My.Resources.Resources.group
    ToolTipItem97.LeftIndent = 6
    ToolTipItem97.Text = "Click to choose a party you've entered previously."
    SuperToolTip97.Items.Add(ToolTipTitleItem97)
    SuperToolTip97.Items.Add(ToolTipItem97)
    Me.txtDefendantName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions106, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject121, SerializableAppearanceObject122, SerializableAppearanceObject123, SerializableAppearanceObject124, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default]), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions107, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject125, SerializableAppearanceObject126, SerializableAppearanceObject127, SerializableAppearanceObject128, "", Nothing, SuperToolTip97, DevExpress.Utils.ToolTipAnchor.[Default])})
    Me.txtDefendantName.Properties.ReadOnly = True
    Me.txtDefendantName.Size = New System.Drawing.Size(625, 22)
    ToolTipTitleItem98.Text = "Party Name"
    ToolTipItem98.LeftIndent = 6
    ToolTipItem98.Text = "Click to enter or edit the name of the party."
    SuperToolTip98.Items.Add(ToolTipTitleItem98)
    SuperToolTip98.Items.Add(ToolTipItem98)
    Me.txtDefendantName.SuperTip = SuperToolTip98
    Me.txtDefendantName.TabIndex = 1
    '
    'LabelControl23
    '
    Me.LabelControl23.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LabelControl23.Appearance.Options.UseFont = True
    Me.LabelControl23.Location = New System.Drawing.Point(9, 10)
    Me.LabelControl23.Name = "LabelControl23"
    Me.LabelControl23.Size = New System.Drawing.Size(35, 15)
    Me.LabelControl23.TabIndex = 0
    Me.LabelControl23.Text = "Name:"
    '
    'grpDefendantAttorney
    '
    Me.grpDefendantAttorney.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.grpDefendantAttorney.Controls.Add(Me.txtDefendantAttorney)
    Me.grpDefendantAttorney.Location = New System.Drawing.Point(3, 326)
    Me.grpDefendantAttorney.Name = "grpDefendantAttorney"
    Me.grpDefendantAttorney.Size = New System.Drawing.Size(682, 55)
    Me.grpDefendantAttorney.TabIndex = 15
    Me.grpDefendantAttorney.TabStop = False
    Me.grpDefendantAttorney.Text = "Attorney representing this party"
    '
    'txtDefendantAttorney
    '
    Me.txtDefendantAttorney.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.txtDefendantAttorney.Location = New System.Drawing.Point(6, 22)
    Me.txtDefendantAttorney.Name = "txtDefendantAttorney"
    Me.txtDefendantAttorney.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtDefendantAttorney.Properties.Appearance.Options.UseFont = True
    Me.txtDefendantAttorney.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Choose...", -1, True, True, False, EditorButtonImageOptions108, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject129, SerializableAppearanceObject130, SerializableAppearanceObject131, SerializableAppearanceObject132, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
    Me.txtDefendantAttorney.Properties.ReadOnly = True
    Me.txtDefendantAttorney.Size = New System.Drawing.Size(673, 22)
    ToolTipTitleItem99.Text = "Attorney Representing this Party"
    ToolTipItem99.LeftIndent = 6
    ToolTipItem99.Text = "Click the ""Choose"" button to select the attorney (if any) that is representing t" &
    "his party in this case."
    SuperToolTip99.Items.Add(ToolTipTitleItem99)
    SuperToolTip99.Items.Add(ToolTipItem99)
    Me.txtDefendantAttorney.SuperTip = SuperToolTip99
    Me.txtDefendantAttorney.TabIndex = 0
    '
    'PageCaretaker
    '
    Me.PageCaretaker.Controls.Add(Me.grpCaretakerGender)
    Me.PageCaretaker.Controls.Add(Me.LabelControl24)
    Me.PageCaretaker.Controls.Add(Me.dtCaretakerDOB)
    Me.PageCaretaker.Controls.Add(Me.txtCaretakerSSN)
    Me.PageCaretaker.Controls.Add(Me.LabelControl25)
    Me.PageCaretaker.Controls.Add(Me.txtCaretakerEmail)
    Me.PageCaretaker.Controls.Add(Me.LabelControl26)
    Me.PageCaretaker.Controls.Add(Me.txtCaretakerPhone)
    Me.PageCaretaker.Controls.Add(Me.LabelControl27)
    Me.PageCaretaker.Controls.Add(Me.LabelControl28)
    Me.PageCaretaker.Controls.Add(Me.txtCaretakerAddress)
    Me.PageCaretaker.Controls.Add(Me.txtCaretakerName)
    Me.PageCaretaker.Controls.Add(Me.LabelControl29)
    Me.PageCaretaker.ImageOptions.Image = My.Resources.Resources.user_orange
    Me.PageCaretaker.ImageOptions.Padding = New System.Windows.Forms.Padding(0, 0, 0, 0)
    Me.PageCaretaker.Name = "PageCaretaker"
    Me.PageCaretaker.Size = New System.Drawing.Size(685, 377)
    Me.PageCaretaker.Text = "Caretaker"
    '
    'grpCaretakerGender
    '
    Me.grpCaretakerGender.Controls.Add(Me.optCaretakerFemale)
    Me.grpCaretakerGender.Controls.Add(Me.optCaretakerMale)
    Me.grpCaretakerGender.Location = New System.Drawing.Point(9, 119)
    Me.grpCaretakerGender.Name = "grpCaretakerGender"
    Me.grpCaretakerGender.Size = New System.Drawing.Size(156, 57)
    Me.grpCaretakerGender.TabIndex = 12
    Me.grpCaretakerGender.TabStop = False
    Me.grpCaretakerGender.Text = "Gender"
    '
    'optCaretakerFemale
    '
    Me.optCaretakerFemale.Location = New System.Drawing.Point(79, 22)
    Me.optCaretakerFemale.Name = "optCaretakerFemale"
    Me.optCaretakerFemale.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.optCaretakerFemale.Properties.Appearance.Options.UseFont = True
    Me.optCaretakerFemale.Properties.Caption = "Female"
    Me.optCaretakerFemale.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
    Me.optCaretakerFemale.Properties.RadioGroupIndex = 1
    Me.optCaretakerFemale.Size = New System.Drawing.Size(72, 19)
    Me.optCaretakerFemale.TabIndex = 1
    Me.optCaretakerFemale.TabStop = False
    '
    'optCaretakerMale
    '
    Me.optCaretakerMale.Location = New System.Drawing.Point(11, 22)
    Me.optCaretakerMale.Name = "optCaretakerMale"
    Me.optCaretakerMale.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.optCaretakerMale.Properties.Appearance.Options.UseFont = True
    Me.optCaretakerMale.Properties.Caption = "Male"
    Me.optCaretakerMale.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
    Me.optCaretakerMale.Properties.RadioGroupIndex = 1
    Me.optCaretakerMale.Size = New System.Drawing.Size(58, 19)
    Me.optCaretakerMale.TabIndex = 0
    Me.optCaretakerMale.TabStop = False
    '
    'LabelControl24
    '
    Me.LabelControl24.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LabelControl24.Appearance.Options.UseFont = True
    Me.LabelControl24.Location = New System.Drawing.Point(198, 94)
    Me.LabelControl24.Name = "LabelControl24"
    Me.LabelControl24.Size = New System.Drawing.Size(69, 15)
    Me.LabelControl24.TabIndex = 10
    Me.LabelControl24.Text = "Date of Birth:"
    '
    'dtCaretakerDOB
    '
    Me.dtCaretakerDOB.EditValue = Nothing
    Me.dtCaretakerDOB.Location = New System.Drawing.Point(283, 91)
    Me.dtCaretakerDOB.Name = "dtCaretakerDOB"
    Me.dtCaretakerDOB.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.dtCaretakerDOB.Properties.Appearance.Options.UseFont = True
    Me.dtCaretakerDOB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.dtCaretakerDOB.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
    Me.dtCaretakerDOB.Size = New System.Drawing.Size(138, 22)
    Me.dtCaretakerDOB.TabIndex = 11
    '
    'txtCaretakerSSN
    '
    Me.txtCaretakerSSN.Location = New System.Drawing.Point(60, 91)
    Me.txtCaretakerSSN.Name = "txtCaretakerSSN"
    Me.txtCaretakerSSN.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtCaretakerSSN.Properties.Appearance.Options.UseFont = True
    Me.txtCaretakerSSN.Properties.Mask.EditMask = "000-00-0000"
    Me.txtCaretakerSSN.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Simple
    Me.txtCaretakerSSN.Size = New System.Drawing.Size(132, 22)
    Me.txtCaretakerSSN.TabIndex = 9
    '
    'LabelControl25
    '
    Me.LabelControl25.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LabelControl25.Appearance.Options.UseFont = True
    Me.LabelControl25.Location = New System.Drawing.Point(9, 94)
    Me.LabelControl25.Name = "LabelControl25"
    Me.LabelControl25.Size = New System.Drawing.Size(24, 15)
    Me.LabelControl25.TabIndex = 8
    Me.LabelControl25.Text = "SSN:"
    '
    'txtCaretakerEmail
    '
    Me.txtCaretakerEmail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.txtCaretakerEmail.Location = New System.Drawing.Point(237, 63)
    Me.txtCaretakerEmail.Name = "txtCaretakerEmail"
    Me.txtCaretakerEmail.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtCaretakerEmail.Properties.Appearance.Options.UseFont = True
    Me.txtCaretakerEmail.Size = New System.Drawing.Size(448, 22)
    Me.txtCaretakerEmail.TabIndex = 7
    '
    'LabelControl26
    '
    Me.LabelControl26.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LabelControl26.Appearance.Options.UseFont = True
    Me.LabelControl26.Location = New System.Drawing.Point(198, 66)
  End Sub

End Class
