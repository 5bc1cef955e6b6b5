Partial Class frmMAWorkersComp
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMAWorkersComp))
        Dim EditorButtonImageOptions6 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject21 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject22 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject23 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject24 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem9 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem9 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem10 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem10 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions7 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject25 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject26 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject27 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject28 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem11 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem11 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions8 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject29 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject30 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject31 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject32 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem12 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem12 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.optEmployeeSingle.Properties.Appearance.Options.UseFont = True
        Me.optEmployeeSingle.Properties.Caption = "Single"
        Me.optEmployeeSingle.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optEmployeeSingle.Properties.RadioGroupIndex = 2
        Me.optEmployeeSingle.Size = New System.Drawing.Size(124, 19)
        Me.optEmployeeSingle.StyleController = Me.PanelEmployeeConvertedLayout
        Me.optEmployeeSingle.TabIndex = 0
        Me.optEmployeeSingle.TabStop = False
        '
        'txtEmployeeEstimated
        '
        Me.txtEmployeeEstimated.Location = New System.Drawing.Point(564, 123)
        Me.txtEmployeeEstimated.Name = "txtEmployeeEstimated"
        Me.txtEmployeeEstimated.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployeeEstimated.Properties.Appearance.Options.UseFont = True
        Me.txtEmployeeEstimated.Properties.Mask.EditMask = "c"
        Me.txtEmployeeEstimated.Size = New System.Drawing.Size(116, 22)
        Me.txtEmployeeEstimated.StyleController = Me.PanelEmployeeConvertedLayout
        Me.txtEmployeeEstimated.TabIndex = 3
        '
        'txtEmployeeActual
        '
        Me.txtEmployeeActual.Location = New System.Drawing.Point(564, 97)
        Me.txtEmployeeActual.Name = "txtEmployeeActual"
        Me.txtEmployeeActual.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployeeActual.Properties.Appearance.Options.UseFont = True
        Me.txtEmployeeActual.Properties.Mask.EditMask = "c"
        Me.txtEmployeeActual.Size = New System.Drawing.Size(116, 22)
        Me.txtEmployeeActual.StyleController = Me.PanelEmployeeConvertedLayout
        Me.txtEmployeeActual.TabIndex = 2
        '
        'optEmployeeEstimated
        '
        Me.optEmployeeEstimated.Location = New System.Drawing.Point(485, 120)
        Me.optEmployeeEstimated.Name = "optEmployeeEstimated"
        Me.optEmployeeEstimated.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optEmployeeEstimated.Properties.Appearance.Options.UseFont = True
        Me.optEmployeeEstimated.Properties.Caption = "Estimated"
        Me.optEmployeeEstimated.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optEmployeeEstimated.Properties.RadioGroupIndex = 3
        Me.optEmployeeEstimated.Size = New System.Drawing.Size(75, 19)
        Me.optEmployeeEstimated.StyleController = Me.PanelEmployeeConvertedLayout
        Me.optEmployeeEstimated.TabIndex = 1
        Me.optEmployeeEstimated.TabStop = False
        '
        'optEmployeeActual
        '
        Me.optEmployeeActual.Location = New System.Drawing.Point(485, 97)
        Me.optEmployeeActual.Name = "optEmployeeActual"
        Me.optEmployeeActual.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optEmployeeActual.Properties.Appearance.Options.UseFont = True
        Me.optEmployeeActual.Properties.Caption = "Actual"
        Me.optEmployeeActual.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optEmployeeActual.Properties.RadioGroupIndex = 3
        Me.optEmployeeActual.Size = New System.Drawing.Size(75, 19)
        Me.optEmployeeActual.StyleController = Me.PanelEmployeeConvertedLayout
        Me.optEmployeeActual.TabIndex = 0
        Me.optEmployeeActual.TabStop = False
        '
        'LayoutControlGroup4
        '
        Me.LayoutControlGroup4.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup4.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlGroup4.CustomizationFormText = "LayoutControlGroup4"
        Me.LayoutControlGroup4.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup4.GroupBordersVisible = False
        Me.LayoutControlGroup4.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup5, Me.LayoutControlGroup6, Me.LayoutControlGroup7, Me.LayoutControlGroup8, Me.EmptySpaceItem2, Me.LayoutControlItem11, Me.LayoutControlGroup9})
        Me.LayoutControlGroup4.Name = "LayoutControlGroup4"
        Me.LayoutControlGroup4.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignWithChildren
        Me.LayoutControlGroup4.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup4.Size = New System.Drawing.Size(685, 378)
        Me.LayoutControlGroup4.TextVisible = False
        '
        'LayoutControlGroup5
        '
        Me.LayoutControlGroup5.AppearanceGroup.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup5.AppearanceGroup.Options.UseFont = True
        Me.LayoutControlGroup5.CustomizationFormText = "Attorney representing this party"
        Me.LayoutControlGroup5.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem17})
        Me.LayoutControlGroup5.Location = New System.Drawing.Point(0, 326)
        Me.LayoutControlGroup5.Name = "GroupBox1item"
        Me.LayoutControlGroup5.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup5.Size = New System.Drawing.Size(685, 52)
        Me.LayoutControlGroup5.Text = "Attorney representing this party"
        '
        'LayoutControlItem17
        '
        Me.LayoutControlItem17.Control = Me.txtEmployeeAttorney
        Me.LayoutControlItem17.CustomizationFormText = "txtEmployeeAttorneyitem"
        Me.LayoutControlItem17.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem17.Name = "txtEmployeeAttorneyitem"
        Me.LayoutControlItem17.Size = New System.Drawing.Size(679, 26)
        Me.LayoutControlItem17.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem17.TextVisible = False
        '
        'LayoutControlGroup6
        '
        Me.LayoutControlGroup6.AppearanceGroup.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup6.AppearanceGroup.Options.UseFont = True
        Me.LayoutControlGroup6.CustomizationFormText = "Gender"
        Me.LayoutControlGroup6.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem18, Me.LayoutControlItem19})
        Me.LayoutControlGroup6.Location = New System.Drawing.Point(480, 0)
        Me.LayoutControlGroup6.Name = "grpEmployeeGenderitem"
        Me.LayoutControlGroup6.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup6.Size = New System.Drawing.Size(71, 72)
        Me.LayoutControlGroup6.Text = "Gender"
        '
        'LayoutControlItem18
        '
        Me.LayoutControlItem18.Control = Me.optEmployeeFemale
        Me.LayoutControlItem18.CustomizationFormText = "optEmployeeFemaleitem"
        Me.LayoutControlItem18.Location = New System.Drawing.Point(0, 23)
        Me.LayoutControlItem18.Name = "optEmployeeFemaleitem"
        Me.LayoutControlItem18.Size = New System.Drawing.Size(65, 23)
        Me.LayoutControlItem18.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem18.TextVisible = False
        '
        'LayoutControlItem19
        '
        Me.LayoutControlItem19.Control = Me.optEmployeeMale
        Me.LayoutControlItem19.CustomizationFormText = "optEmployeeMaleitem"
        Me.LayoutControlItem19.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem19.Name = "optEmployeeMaleitem"
        Me.LayoutControlItem19.Size = New System.Drawing.Size(65, 23)
        Me.LayoutControlItem19.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem19.TextVisible = False
        '
        'LayoutControlGroup7
        '
        Me.LayoutControlGroup7.AppearanceGroup.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup7.AppearanceGroup.Options.UseFont = True
        Me.LayoutControlGroup7.CustomizationFormText = "Marital Status"
        Me.LayoutControlGroup7.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem20, Me.LayoutControlItem21})
        Me.LayoutControlGroup7.Location = New System.Drawing.Point(551, 0)
        Me.LayoutControlGroup7.Name = "grpEmployeeMaritalStatusitem"
        Me.LayoutControlGroup7.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup7.Size = New System.Drawing.Size(134, 72)
        Me.LayoutControlGroup7.Text = "Marital Status"
        '
        'LayoutControlItem20
        '
        Me.LayoutControlItem20.Control = Me.optEmployeeMarried
        Me.LayoutControlItem20.CustomizationFormText = "optEmployeeMarrieditem"
        Me.LayoutControlItem20.Location = New System.Drawing.Point(0, 23)
        Me.LayoutControlItem20.Name = "optEmployeeMarrieditem"
        Me.LayoutControlItem20.Size = New System.Drawing.Size(128, 23)
        Me.LayoutControlItem20.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem20.TextVisible = False
        '
        'LayoutControlItem21
        '
        Me.LayoutControlItem21.Control = Me.optEmployeeSingle
        Me.LayoutControlItem21.CustomizationFormText = "optEmployeeSingleitem"
        Me.LayoutControlItem21.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem21.Name = "optEmployeeSingleitem"
        Me.LayoutControlItem21.Size = New System.Drawing.Size(128, 23)
        Me.LayoutControlItem21.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem21.TextVisible = False
        '
        'LayoutControlGroup8
        '
        Me.LayoutControlGroup8.AppearanceGroup.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup8.AppearanceGroup.Options.UseFont = True
        Me.LayoutControlGroup8.CustomizationFormText = "Average Weekly Wage"
        Me.LayoutControlGroup8.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem22, Me.LayoutControlItem23, Me.LayoutControlItem24, Me.LayoutControlItem25})
        Me.LayoutControlGroup8.Location = New System.Drawing.Point(480, 72)
        Me.LayoutControlGroup8.Name = "grpEmployeeAverageWeeklyWageitem"
        Me.LayoutControlGroup8.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup8.Size = New System.Drawing.Size(205, 78)
        Me.LayoutControlGroup8.Text = "Average Weekly Wage"
        '
        'LayoutControlItem22
        '
        Me.LayoutControlItem22.Control = Me.txtEmployeeEstimated
        Me.LayoutControlItem22.CustomizationFormText = "txtEmployeeEstimateditem"
        Me.LayoutControlItem22.Location = New System.Drawing.Point(79, 26)
        Me.LayoutControlItem22.Name = "txtEmployeeEstimateditem"
        Me.LayoutControlItem22.Size = New System.Drawing.Size(120, 26)
        Me.LayoutControlItem22.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem22.TextVisible = False
        '
        'LayoutControlItem23
        '
        Me.LayoutControlItem23.Control = Me.txtEmployeeActual
        Me.LayoutControlItem23.CustomizationFormText = "txtEmployeeActualitem"
        Me.LayoutControlItem23.Location = New System.Drawing.Point(79, 0)
        Me.LayoutControlItem23.Name = "txtEmployeeActualitem"
        Me.LayoutControlItem23.Size = New System.Drawing.Size(120, 26)
        Me.LayoutControlItem23.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem23.TextVisible = False
        '
        'LayoutControlItem24
        '
        Me.LayoutControlItem24.Control = Me.optEmployeeEstimated
        Me.LayoutControlItem24.CustomizationFormText = "optEmployeeEstimateditem"
        Me.LayoutControlItem24.Location = New System.Drawing.Point(0, 23)
        Me.LayoutControlItem24.Name = "optEmployeeEstimateditem"
        Me.LayoutControlItem24.Size = New System.Drawing.Size(79, 29)
        Me.LayoutControlItem24.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem24.TextVisible = False
        '
        'LayoutControlItem25
        '
        Me.LayoutControlItem25.Control = Me.optEmployeeActual
        Me.LayoutControlItem25.CustomizationFormText = "optEmployeeActualitem"
        Me.LayoutControlItem25.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem25.Name = "optEmployeeActualitem"
        Me.LayoutControlItem25.Size = New System.Drawing.Size(79, 23)
        Me.LayoutControlItem25.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem25.TextVisible = False
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.CustomizationFormText = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(0, 272)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(685, 54)
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.txtEmployeeEducation
        Me.LayoutControlItem11.CustomizationFormText = "Educational background:"
        Me.LayoutControlItem11.Location = New System.Drawing.Point(0, 150)
        Me.LayoutControlItem11.Name = "txtEmployeeEducationitem"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(685, 122)
        Me.LayoutControlItem11.Text = "Educational background:"
        Me.LayoutControlItem11.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(132, 15)
        '
        'LayoutControlGroup9
        '
        Me.LayoutControlGroup9.CustomizationFormText = "LayoutControlGroup9"
        Me.LayoutControlGroup9.GroupBordersVisible = False
        Me.LayoutControlGroup9.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem10, Me.LayoutControlItem12, Me.LayoutControlItem15, Me.LayoutControlItem16, Me.LayoutControlItem13, Me.EmptySpaceItem3, Me.LayoutControlItem14, Me.LayoutControlItem103, Me.LayoutControlItem104})
        Me.LayoutControlGroup9.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup9.Name = "LayoutControlGroup9"
        Me.LayoutControlGroup9.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignLocal
        Me.LayoutControlGroup9.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup9.Size = New System.Drawing.Size(480, 150)
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.txtEmployeeName
        Me.LayoutControlItem10.CustomizationFormText = "Name:"
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem10.Name = "txtEmployeeNameitem"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(480, 26)
        Me.LayoutControlItem10.Text = "Name:"
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(69, 15)
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.txtEmployeeAddress
        Me.LayoutControlItem12.CustomizationFormText = "Address:"
        Me.LayoutControlItem12.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem12.Name = "txtEmployeeAddressitem"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(480, 26)
        Me.LayoutControlItem12.Text = "Address:"
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(69, 15)
        '
        'LayoutControlItem15
        '
        Me.LayoutControlItem15.Control = Me.txtEmployeePhone
        Me.LayoutControlItem15.CustomizationFormText = "Phone:"
        Me.LayoutControlItem15.Location = New System.Drawing.Point(0, 52)
        Me.LayoutControlItem15.Name = "txtEmployeePhoneitem"
        Me.LayoutControlItem15.Size = New System.Drawing.Size(267, 26)
        Me.LayoutControlItem15.Text = "Phone:"
        Me.LayoutControlItem15.TextSize = New System.Drawing.Size(69, 15)
        '
        'LayoutControlItem16
        '
        Me.LayoutControlItem16.Control = Me.txtEmployeeJobTitle
        Me.LayoutControlItem16.CustomizationFormText = "Job Title:"
        Me.LayoutControlItem16.Location = New System.Drawing.Point(267, 52)
        Me.LayoutControlItem16.Name = "txtEmployeeJobTitleitem"
        Me.LayoutControlItem16.Size = New System.Drawing.Size(213, 26)
        Me.LayoutControlItem16.Text = "Job Title:"
        Me.LayoutControlItem16.TextSize = New System.Drawing.Size(69, 15)
        '
        'LayoutControlItem13
        '
        Me.LayoutControlItem13.Control = Me.dtEmployeeDateHired
        Me.LayoutControlItem13.CustomizationFormText = "Date hired:"
        Me.LayoutControlItem13.Location = New System.Drawing.Point(0, 104)
        Me.LayoutControlItem13.Name = "dtEmployeeDateHireditem"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(188, 46)
        Me.LayoutControlItem13.Text = "Date hired:"
        Me.LayoutControlItem13.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(57, 15)
        Me.LayoutControlItem13.TextToControlDistance = 5
        '
        'EmptySpaceItem3
        '
        Me.EmptySpaceItem3.AllowHotTrack = False
        Me.EmptySpaceItem3.CustomizationFormText = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Location = New System.Drawing.Point(188, 130)
        Me.EmptySpaceItem3.Name = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Size = New System.Drawing.Size(292, 20)
        Me.EmptySpaceItem3.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem14
        '
        Me.LayoutControlItem14.Control = Me.txtEmployeeDependants
        Me.LayoutControlItem14.CustomizationFormText = "Number of dependents (not just children):"
        Me.LayoutControlItem14.Location = New System.Drawing.Point(188, 104)
        Me.LayoutControlItem14.Name = "txtEmployeeDependantsitem"
        Me.LayoutControlItem14.Size = New System.Drawing.Size(292, 26)
        Me.LayoutControlItem14.Text = "Number of dependents (not just children):"
        Me.LayoutControlItem14.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.LayoutControlItem14.TextSize = New System.Drawing.Size(223, 15)
        Me.LayoutControlItem14.TextToControlDistance = 5
        '
        'LayoutControlItem103
        '
        Me.LayoutControlItem103.Control = Me.txtEmployeeSSN
        Me.LayoutControlItem103.CustomizationFormText = "SSN:"
        Me.LayoutControlItem103.Location = New System.Drawing.Point(0, 78)
        Me.LayoutControlItem103.Name = "LayoutControlItem103"
        Me.LayoutControlItem103.Size = New System.Drawing.Size(267, 26)
        Me.LayoutControlItem103.Text = "SSN:"
        Me.LayoutControlItem103.TextSize = New System.Drawing.Size(69, 15)
        '
        'LayoutControlItem104
        '
        Me.LayoutControlItem104.Control = Me.dtEmployeeDOB
        Me.LayoutControlItem104.CustomizationFormText = "Date of birth:"
        Me.LayoutControlItem104.Location = New System.Drawing.Point(267, 78)
        Me.LayoutControlItem104.Name = "LayoutControlItem104"
        Me.LayoutControlItem104.Size = New System.Drawing.Size(213, 26)
        Me.LayoutControlItem104.Text = "Date of birth:"
        Me.LayoutControlItem104.TextSize = New System.Drawing.Size(69, 15)
        '
        'pageEmployer
        '
        Me.pageEmployer.Controls.Add(Me.PanelEmployerConvertedLayout)
        Me.pageEmployer.Name = "pageEmployer"
        Me.pageEmployer.Size = New System.Drawing.Size(685, 378)
        Me.pageEmployer.Text = "Employer"
        '
        'PanelEmployerConvertedLayout
        '
        Me.PanelEmployerConvertedLayout.AllowCustomization = False
        Me.PanelEmployerConvertedLayout.Controls.Add(Me.cmbEmployerName)
        Me.PanelEmployerConvertedLayout.Controls.Add(Me.txtEmployerAddress)
        Me.PanelEmployerConvertedLayout.Controls.Add(Me.txtEmployerTaxID)
        Me.PanelEmployerConvertedLayout.Controls.Add(Me.txtEmployerPhone)
        Me.PanelEmployerConvertedLayout.Controls.Add(Me.grpEmployerInsuranceConvertedLayout)
        Me.PanelEmployerConvertedLayout.Controls.Add(Me.txtEmployerAttorney)
        Me.PanelEmployerConvertedLayout.Controls.Add(Me.cmbEmployerIndustryCode)
        Me.PanelEmployerConvertedLayout.Controls.Add(Me.txtEmployerOther)
        Me.PanelEmployerConvertedLayout.Controls.Add(Me.optEmployerOther)
        Me.PanelEmployerConvertedLayout.Controls.Add(Me.optEmployerRetail)
        Me.PanelEmployerConvertedLayout.Controls.Add(Me.optEmployerManufacturing)
        Me.PanelEmployerConvertedLayout.Controls.Add(Me.optEmployerWholesale)
        Me.PanelEmployerConvertedLayout.Controls.Add(Me.optEmployerService)
        Me.PanelEmployerConvertedLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEmployerConvertedLayout.Location = New System.Drawing.Point(0, 0)
        Me.PanelEmployerConvertedLayout.Name = "PanelEmployerConvertedLayout"
        Me.PanelEmployerConvertedLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Nullable(Of System.Drawing.Rectangle)(New System.Drawing.Rectangle(467, 478, 380, 536))
        Me.PanelEmployerConvertedLayout.Root = Me.LayoutControlGroup10
        Me.PanelEmployerConvertedLayout.Size = New System.Drawing.Size(685, 378)
        Me.PanelEmployerConvertedLayout.TabIndex = 17
        '
        'cmbEmployerName
        '
        Me.cmbEmployerName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbEmployerName.Location = New System.Drawing.Point(80, 2)
        Me.cmbEmployerName.Name = "cmbEmployerName"
        Me.cmbEmployerName.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEmployerName.Properties.Appearance.Options.UseFont = True
        EditorButtonImageOptions6.Image = CType(resources.GetObject("EditorButtonImageOptions6.Image"), System.Drawing.Image)
        ToolTipTitleItem9.Text = "Choose Existing Party"
        ToolTipItem9.Appearance.Image = My.Resources.Resources.group
        ToolTipItem9.Appearance.Options.UseImage = True
        ToolTipItem9.ImageOptions.Image = My.Resources.Resources.group
        ToolTipItem9.LeftIndent = 6
        ToolTipItem9.Text = "Click to choose a party you've entered previously."
        SuperToolTip5.Items.Add(ToolTipTitleItem9)
        SuperToolTip5.Items.Add(ToolTipItem9)
        Me.cmbEmployerName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions6, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject21, SerializableAppearanceObject22, SerializableAppearanceObject23, SerializableAppearanceObject24, "", Nothing, SuperToolTip5, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.cmbEmployerName.Properties.Sorted = True
        Me.cmbEmployerName.Size = New System.Drawing.Size(411, 22)
        Me.cmbEmployerName.StyleController = Me.PanelEmployerConvertedLayout
        ToolTipTitleItem10.Text = "Employer Name"
        ToolTipItem10.LeftIndent = 6
        ToolTipItem10.Text = "Type in the employer's name, or select a previously entered employer from the dr" &
    "op-down list."
        SuperToolTip6.Items.Add(ToolTipTitleItem10)
        SuperToolTip6.Items.Add(ToolTipItem10)
        Me.cmbEmployerName.SuperTip = SuperToolTip6
        Me.cmbEmployerName.TabIndex = 1
        '
        'txtEmployerAddress
        '
        Me.txtEmployerAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEmployerAddress.Location = New System.Drawing.Point(80, 28)
        Me.txtEmployerAddress.Name = "txtEmployerAddress"
        Me.txtEmployerAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployerAddress.Properties.Appearance.Options.UseFont = True
        Me.txtEmployerAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions7, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject25, SerializableAppearanceObject26, SerializableAppearanceObject27, SerializableAppearanceObject28, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtEmployerAddress.Properties.ReadOnly = True
        Me.txtEmployerAddress.Size = New System.Drawing.Size(411, 22)
        Me.txtEmployerAddress.StyleController = Me.PanelEmployerConvertedLayout
        ToolTipTitleItem11.Text = "Employer Address"
        ToolTipItem11.LeftIndent = 6
        ToolTipItem11.Text = "Click to enter or edit the employer's address."
        SuperToolTip7.Items.Add(ToolTipTitleItem11)
        SuperToolTip7.Items.Add(ToolTipItem11)
        Me.txtEmployerAddress.SuperTip = SuperToolTip7
        Me.txtEmployerAddress.TabIndex = 3
        '
        'txtEmployerTaxID
        '
        Me.txtEmployerTaxID.Location = New System.Drawing.Point(325, 54)
        Me.txtEmployerTaxID.Name = "txtEmployerTaxID"
        Me.txtEmployerTaxID.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployerTaxID.Properties.Appearance.Options.UseFont = True
        Me.txtEmployerTaxID.Size = New System.Drawing.Size(166, 22)
        Me.txtEmployerTaxID.StyleController = Me.PanelEmployerConvertedLayout
        Me.txtEmployerTaxID.TabIndex = 7
        '
        'txtEmployerPhone
        '
        Me.txtEmployerPhone.Location = New System.Drawing.Point(80, 54)
        Me.txtEmployerPhone.Name = "txtEmployerPhone"
        Me.txtEmployerPhone.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployerPhone.Properties.Appearance.Options.UseFont = True
        Me.txtEmployerPhone.Size = New System.Drawing.Size(163, 22)
        Me.txtEmployerPhone.StyleController = Me.PanelEmployerConvertedLayout
        Me.txtEmployerPhone.TabIndex = 5
        '
        'grpEmployerInsuranceConvertedLayout
        '
        Me.grpEmployerInsuranceConvertedLayout.AllowCustomization = False
        Me.grpEmployerInsuranceConvertedLayout.Controls.Add(Me.txtEmployerSINumber)
        Me.grpEmployerInsuranceConvertedLayout.Controls.Add(Me.optEmployerNo)
        Me.grpEmployerInsuranceConvertedLayout.Controls.Add(Me.optEmployerYes)
        Me.grpEmployerInsuranceConvertedLayout.Location = New System.Drawing.Point(2, 106)
        Me.grpEmployerInsuranceConvertedLayout.Name = "grpEmployerInsuranceConvertedLayout"
        Me.grpEmployerInsuranceConvertedLayout.Root = Me.LayoutControlGroup2
        Me.grpEmployerInsuranceConvertedLayout.Size = New System.Drawing.Size(242, 78)
        Me.grpEmployerInsuranceConvertedLayout.TabIndex = 15
        '
        'txtEmployerSINumber
        '
        Me.txtEmployerSINumber.Location = New System.Drawing.Point(114, 46)
        Me.txtEmployerSINumber.Name = "txtEmployerSINumber"
        Me.txtEmployerSINumber.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployerSINumber.Properties.Appearance.Options.UseFont = True
        Me.txtEmployerSINumber.Size = New System.Drawing.Size(125, 22)
        Me.txtEmployerSINumber.StyleController = Me.grpEmployerInsuranceConvertedLayout
        Me.txtEmployerSINumber.TabIndex = 4
        '
        'optEmployerNo
        '
        Me.optEmployerNo.Location = New System.Drawing.Point(171, 23)
        Me.optEmployerNo.Name = "optEmployerNo"
        Me.optEmployerNo.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optEmployerNo.Properties.Appearance.Options.UseFont = True
        Me.optEmployerNo.Properties.Caption = "No"
        Me.optEmployerNo.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optEmployerNo.Properties.RadioGroupIndex = 2
        Me.optEmployerNo.Size = New System.Drawing.Size(68, 19)
        Me.optEmployerNo.StyleController = Me.grpEmployerInsuranceConvertedLayout
        Me.optEmployerNo.TabIndex = 2
        Me.optEmployerNo.TabStop = False
        '
        'optEmployerYes
        '
        Me.optEmployerYes.Location = New System.Drawing.Point(114, 23)
        Me.optEmployerYes.Name = "optEmployerYes"
        Me.optEmployerYes.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optEmployerYes.Properties.Appearance.Options.UseFont = True
        Me.optEmployerYes.Properties.Caption = "Yes"
        Me.optEmployerYes.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optEmployerYes.Properties.RadioGroupIndex = 2
        Me.optEmployerYes.Size = New System.Drawing.Size(53, 19)
        Me.optEmployerYes.StyleController = Me.grpEmployerInsuranceConvertedLayout
        Me.optEmployerYes.TabIndex = 1
        Me.optEmployerYes.TabStop = False
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.AppearanceGroup.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup2.AppearanceGroup.Options.UseFont = True
        Me.LayoutControlGroup2.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup2.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlGroup2.CustomizationFormText = "Employer Insurance"
        Me.LayoutControlGroup2.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem4, Me.LayoutControlItem5, Me.LayoutControlItem6})
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(242, 78)
        Me.LayoutControlGroup2.Text = "Employer Insurance"
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.txtEmployerSINumber
        Me.LayoutControlItem4.CustomizationFormText = "Self-insurer number:"
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 23)
        Me.LayoutControlItem4.Name = "txtEmployerSINumberitem"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(240, 33)
        Me.LayoutControlItem4.Text = "Self-insurer number:"
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(108, 15)
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.optEmployerNo
        Me.LayoutControlItem5.CustomizationFormText = "optEmployerNoitem"
        Me.LayoutControlItem5.Location = New System.Drawing.Point(168, 0)
        Me.LayoutControlItem5.Name = "optEmployerNoitem"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(72, 23)
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.optEmployerYes
        Me.LayoutControlItem6.CustomizationFormText = "Self insured?"
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem6.Name = "optEmployerYesitem"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(168, 23)
        Me.LayoutControlItem6.Text = "Self insured?"
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(108, 15)
        '
        'txtEmployerAttorney
        '
        Me.txtEmployerAttorney.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEmployerAttorney.Location = New System.Drawing.Point(5, 351)
        Me.txtEmployerAttorney.Name = "txtEmployerAttorney"
        Me.txtEmployerAttorney.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployerAttorney.Properties.Appearance.Options.UseFont = True
        Me.txtEmployerAttorney.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Choose...", -1, True, True, False, EditorButtonImageOptions8, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject29, SerializableAppearanceObject30, SerializableAppearanceObject31, SerializableAppearanceObject32, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtEmployerAttorney.Properties.ReadOnly = True
        Me.txtEmployerAttorney.Size = New System.Drawing.Size(675, 22)
        Me.txtEmployerAttorney.StyleController = Me.PanelEmployerConvertedLayout
        ToolTipTitleItem12.Text = "Attorney Representing this Party"
        ToolTipItem12.LeftIndent = 6
        ToolTipItem12.Text = "Click the ""Choose"" button to select the attorney (if any) that is representing t" &
    "his party in this case."
        SuperToolTip8.Items.Add(ToolTipTitleItem12)
        SuperToolTip8.Items.Add(ToolTipItem12)
        Me.txtEmployerAttorney.SuperTip = SuperToolTip8
        Me.txtEmployerAttorney.TabIndex = 13
        '
        'cmbEmployerIndustryCode
        '
        Me.cmbEmployerIndustryCode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbEmployerIndustryCode.Location = New System.Drawing.Point(80, 80)
        Me.cmbEmployerIndustryCode.Name = "cmbEmployerIndustryCode"
        Me.cmbEmployerIndustryCode.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEmployerIndustryCode.Properties.Appearance.Options.UseFont = True
        Me.cmbEmployerIndustryCode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbEmployerIndustryCode.Size = New System.Drawing.Size(411, 22)
        Me.cmbEmployerIndustryCode.StyleController = Me.PanelEmployerConvertedLayout
        Me.cmbEmployerIndustryCode.TabIndex = 10
        '
        'txtEmployerOther
        '
        Me.txtEmployerOther.Location = New System.Drawing.Point(498, 94)
        Me.txtEmployerOther.Name = "txtEmployerOther"
        Me.txtEmployerOther.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployerOther.Properties.Appearance.Options.UseFont = True
        Me.txtEmployerOther.Size = New System.Drawing.Size(182, 22)
        Me.txtEmployerOther.StyleController = Me.PanelEmployerConvertedLayout
        Me.txtEmployerOther.TabIndex = 5
        '
        'optEmployerOther
        '
        Me.optEmployerOther.Location = New System.Drawing.Point(498, 71)
        Me.optEmployerOther.Name = "optEmployerOther"
        Me.optEmployerOther.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optEmployerOther.Properties.Appearance.Options.UseFont = True
        Me.optEmployerOther.Properties.Caption = "Other (specify)"
        Me.optEmployerOther.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optEmployerOther.Properties.RadioGroupIndex = 1
        Me.optEmployerOther.Size = New System.Drawing.Size(182, 19)
        Me.optEmployerOther.StyleController = Me.PanelEmployerConvertedLayout
        Me.optEmployerOther.TabIndex = 4
        Me.optEmployerOther.TabStop = False
        '
        'optEmployerRetail
        '
        Me.optEmployerRetail.Location = New System.Drawing.Point(603, 48)
        Me.optEmployerRetail.Name = "optEmployerRetail"
        Me.optEmployerRetail.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optEmployerRetail.Properties.Appearance.Options.UseFont = True
        Me.optEmployerRetail.Properties.Caption = "Retail"
        Me.optEmployerRetail.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optEmployerRetail.Properties.RadioGroupIndex = 1
        Me.optEmployerRetail.Size = New System.Drawing.Size(77, 19)
        Me.optEmployerRetail.StyleController = Me.PanelEmployerConvertedLayout
        Me.optEmployerRetail.TabIndex = 3
        Me.optEmployerRetail.TabStop = False
        '
        'optEmployerManufacturing
        '
        Me.optEmployerManufacturing.Location = New System.Drawing.Point(498, 48)
        Me.optEmployerManufacturing.Name = "optEmployerManufacturing"
        Me.optEmployerManufacturing.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optEmployerManufacturing.Properties.Appearance.Options.UseFont = True
        Me.optEmployerManufacturing.Properties.Caption = "Manufacturing"
        Me.optEmployerManufacturing.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optEmployerManufacturing.Properties.RadioGroupIndex = 1
        Me.optEmployerManufacturing.Size = New System.Drawing.Size(101, 19)
        Me.optEmployerManufacturing.StyleController = Me.PanelEmployerConvertedLayout
        Me.optEmployerManufacturing.TabIndex = 2
        Me.optEmployerManufacturing.TabStop = False
        '
        'optEmployerWholesale
        '
        Me.optEmployerWholesale.Location = New System.Drawing.Point(603, 25)
        Me.optEmployerWholesale.Name = "optEmployerWholesale"
        Me.optEmployerWholesale.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optEmployerWholesale.Properties.Appearance.Options.UseFont = True
        Me.optEmployerWholesale.Properties.Caption = "Wholesale"
        Me.optEmployerWholesale.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optEmployerWholesale.Properties.RadioGroupIndex = 1
        Me.optEmployerWholesale.Size = New System.Drawing.Size(77, 19)
        Me.optEmployerWholesale.StyleController = Me.PanelEmployerConvertedLayout
        Me.optEmployerWholesale.TabIndex = 1
        Me.optEmployerWholesale.TabStop = False
        '
        'optEmployerService
        '
        Me.optEmployerService.Location = New System.Drawing.Point(498, 25)
        Me.optEmployerService.Name = "optEmployerService"
        Me.optEmployerService.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub

End Class
