Partial Class frmMAWorkersComp
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()
        Dim SuperToolTip105 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem101 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem101 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip106 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem102 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem102 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip107 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem103 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem103 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions67 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject289 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject290 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject291 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject292 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip108 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem104 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem104 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip109 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem105 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem105 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions68 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject293 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject294 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject295 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject296 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip110 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem106 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem106 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        ToolTipTitleItem101.Text = "Injury Code"
        ToolTipItem101.LeftIndent = 6
        ToolTipItem101.Text = "Legend:" & vbCrLf & vbCrLf & "* UNS - Unspecified" & vbCrLf & "** NEC - Not elsewhere classified"
        SuperToolTip105.Items.Add(ToolTipTitleItem101)
        SuperToolTip105.Items.Add(ToolTipItem101)
        Me.cmbInjuryCodeC.SuperTip = SuperToolTip105
        Me.cmbInjuryCodeC.TabIndex = 13
        Me.cmbInjuryCodeB.Location = New System.Drawing.Point(22, 300)
        Me.cmbInjuryCodeB.Name = "cmbInjuryCodeB"
        Me.cmbInjuryCodeB.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbInjuryCodeB.Properties.Appearance.Options.UseFont = True
        Me.cmbInjuryCodeB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Right)})
        Me.cmbInjuryCodeB.Size = New System.Drawing.Size(313, 22)
        Me.cmbInjuryCodeB.StyleController = Me.PanelInjuryConvertedLayout
        ToolTipTitleItem102.Text = "Injury Code"
        ToolTipItem102.LeftIndent = 6
        ToolTipItem102.Text = "Legend:" & vbCrLf & vbCrLf & "* UNS - Unspecified" & vbCrLf & "** NEC - Not elsewhere classified"
        SuperToolTip106.Items.Add(ToolTipTitleItem102)
        SuperToolTip106.Items.Add(ToolTipItem102)
        Me.cmbInjuryCodeB.SuperTip = SuperToolTip106
        Me.cmbInjuryCodeB.TabIndex = 12
        Me.cmbInjuryCodeA.Location = New System.Drawing.Point(22, 274)
        Me.cmbInjuryCodeA.Name = "cmbInjuryCodeA"
        Me.cmbInjuryCodeA.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbInjuryCodeA.Properties.Appearance.Options.UseFont = True
        Me.cmbInjuryCodeA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Right)})
        Me.cmbInjuryCodeA.Size = New System.Drawing.Size(313, 22)
        Me.cmbInjuryCodeA.StyleController = Me.PanelInjuryConvertedLayout
        ToolTipTitleItem103.Text = "Injury Code"
        ToolTipItem103.LeftIndent = 6
        ToolTipItem103.Text = "Legend:" & vbCrLf & vbCrLf & "* UNS - Unspecified" & vbCrLf & "** NEC - Not elsewhere classified"
        SuperToolTip107.Items.Add(ToolTipTitleItem103)
        SuperToolTip107.Items.Add(ToolTipItem103)
        Me.cmbInjuryCodeA.SuperTip = SuperToolTip107
        Me.cmbInjuryCodeA.TabIndex = 11
        Me.dtInjuryIncapacityFifthDay.EditValue = Nothing
        Me.dtInjuryIncapacityFifthDay.Location = New System.Drawing.Point(58, 129)
        Me.dtInjuryIncapacityFifthDay.Name = "dtInjuryIncapacityFifthDay"
        Me.dtInjuryIncapacityFifthDay.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtInjuryIncapacityFifthDay.Properties.Appearance.Options.UseFont = True
        Me.dtInjuryIncapacityFifthDay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtInjuryIncapacityFifthDay.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtInjuryIncapacityFifthDay.Size = New System.Drawing.Size(180, 22)
        Me.dtInjuryIncapacityFifthDay.StyleController = Me.PanelInjuryConvertedLayout
        Me.dtInjuryIncapacityFifthDay.TabIndex = 5
        Me.dtInjuryIncapacityFirstDay.EditValue = Nothing
        Me.dtInjuryIncapacityFirstDay.Location = New System.Drawing.Point(58, 103)
        Me.dtInjuryIncapacityFirstDay.Name = "dtInjuryIncapacityFirstDay"
        Me.dtInjuryIncapacityFirstDay.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtInjuryIncapacityFirstDay.Properties.Appearance.Options.UseFont = True
        Me.dtInjuryIncapacityFirstDay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtInjuryIncapacityFirstDay.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtInjuryIncapacityFirstDay.Size = New System.Drawing.Size(180, 22)
        Me.dtInjuryIncapacityFirstDay.StyleController = Me.PanelInjuryConvertedLayout
        Me.dtInjuryIncapacityFirstDay.TabIndex = 4
        Me.LayoutControlGroup24.AppearanceGroup.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup24.AppearanceGroup.Options.UseFont = True
        Me.LayoutControlGroup24.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup24.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlGroup24.CustomizationFormText = "LayoutControlGroup24"
        Me.LayoutControlGroup24.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup24.GroupBordersVisible = False
        Me.LayoutControlGroup24.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup25, Me.LayoutControlGroup26, Me.LayoutControlGroup27, Me.LayoutControlGroup28, Me.EmptySpaceItem20})
        Me.LayoutControlGroup24.Name = "LayoutControlGroup24"
        Me.LayoutControlGroup24.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup24.Size = New System.Drawing.Size(685, 378)
        Me.LayoutControlGroup24.TextVisible = False
        Me.LayoutControlGroup25.CustomizationFormText = "Injury Dates"
        Me.LayoutControlGroup25.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem76, Me.LayoutControlItem77, Me.LayoutControlItem78, Me.LayoutControlItem79, Me.EmptySpaceItem19})
        Me.LayoutControlGroup25.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup25.Name = "grpInjuryDatesitem"
        Me.LayoutControlGroup25.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignWithChildren
        Me.LayoutControlGroup25.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup25.Size = New System.Drawing.Size(685, 78)
        Me.LayoutControlGroup25.Text = "Injury Dates"
        Me.LayoutControlItem76.Control = Me.dtInjuryWorkRelated
        Me.LayoutControlItem76.CustomizationFormText = "Date reported as work related:"
        Me.LayoutControlItem76.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem76.Name = "dtInjuryWorkRelateditem"
        Me.LayoutControlItem76.Size = New System.Drawing.Size(339, 26)
        Me.LayoutControlItem76.Text = "Date reported as work related:"
        Me.LayoutControlItem76.TextSize = New System.Drawing.Size(157, 15)
        Me.LayoutControlItem77.Control = Me.dtInjuryReported
        Me.LayoutControlItem77.CustomizationFormText = "Date reported:"
        Me.LayoutControlItem77.Location = New System.Drawing.Point(453, 0)
        Me.LayoutControlItem77.Name = "dtInjuryReporteditem"
        Me.LayoutControlItem77.Size = New System.Drawing.Size(226, 26)
        Me.LayoutControlItem77.Text = "Date reported:"
        Me.LayoutControlItem77.TextSize = New System.Drawing.Size(75, 15)
        Me.LayoutControlItem78.Control = Me.dtInjuryDeath
        Me.LayoutControlItem78.CustomizationFormText = "Date of death:"
        Me.LayoutControlItem78.Location = New System.Drawing.Point(226, 0)
        Me.LayoutControlItem78.Name = "dtInjuryDeathitem"
        Me.LayoutControlItem78.Size = New System.Drawing.Size(227, 26)
        Me.LayoutControlItem78.Text = "Date of death:"
        Me.LayoutControlItem78.TextSize = New System.Drawing.Size(74, 15)
        Me.LayoutControlItem79.Control = Me.dtInjuryDate
        Me.LayoutControlItem79.CustomizationFormText = "Date of injury:"
        Me.LayoutControlItem79.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem79.Name = "dtInjuryDateitem"
        Me.LayoutControlItem79.Size = New System.Drawing.Size(226, 26)
        Me.LayoutControlItem79.Text = "Date of injury:"
        Me.LayoutControlItem79.TextSize = New System.Drawing.Size(74, 15)
        Me.EmptySpaceItem19.AllowHotTrack = False
        Me.EmptySpaceItem19.CustomizationFormText = "EmptySpaceItem19"
        Me.EmptySpaceItem19.Location = New System.Drawing.Point(339, 26)
        Me.EmptySpaceItem19.Name = "EmptySpaceItem19"
        Me.EmptySpaceItem19.Size = New System.Drawing.Size(340, 26)
        Me.EmptySpaceItem19.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlGroup26.CustomizationFormText = "Employee Returned to Work?"
        Me.LayoutControlGroup26.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem80, Me.LayoutControlItem81, Me.LayoutControlItem82})
        Me.LayoutControlGroup26.Location = New System.Drawing.Point(243, 78)
        Me.LayoutControlGroup26.Name = "grpInjuryReturnedToWorkitem"
        Me.LayoutControlGroup26.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignLocal
        Me.LayoutControlGroup26.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup26.Size = New System.Drawing.Size(308, 78)
        Me.LayoutControlGroup26.Text = "Employee Returned to Work?"
        Me.LayoutControlItem80.Control = Me.optInjuryReturnNo
        Me.LayoutControlItem80.CustomizationFormText = "optInjuryReturnNoitem"
        Me.LayoutControlItem80.Location = New System.Drawing.Point(77, 0)
        Me.LayoutControlItem80.Name = "optInjuryReturnNoitem"
        Me.LayoutControlItem80.Size = New System.Drawing.Size(225, 23)
        Me.LayoutControlItem80.TextLocation = DevExpress.Utils.Locations.Bottom
        Me.LayoutControlItem80.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem80.TextVisible = False
        Me.LayoutControlItem81.Control = Me.optInjuryReturnYes
        Me.LayoutControlItem81.CustomizationFormText = "optInjuryReturnYesitem"
        Me.LayoutControlItem81.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem81.Name = "optInjuryReturnYesitem"
        Me.LayoutControlItem81.Size = New System.Drawing.Size(77, 23)
        Me.LayoutControlItem81.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem81.TextVisible = False
        Me.LayoutControlItem82.Control = Me.dtInjuryReturned
        Me.LayoutControlItem82.CustomizationFormText = "Date employee returned to work:"
        Me.LayoutControlItem82.Location = New System.Drawing.Point(0, 23)
        Me.LayoutControlItem82.Name = "dtInjuryReturneditem"
        Me.LayoutControlItem82.Size = New System.Drawing.Size(302, 29)
        Me.LayoutControlItem82.Text = "Date employee returned to work:"
        Me.LayoutControlItem82.TextSize = New System.Drawing.Size(173, 15)
        Me.LayoutControlGroup27.CustomizationFormText = "Injury"
        Me.LayoutControlGroup27.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem83, Me.LayoutControlItem84, Me.LayoutControlItem85, Me.LayoutControlGroup29, Me.LayoutControlGroup30})
        Me.LayoutControlGroup27.Location = New System.Drawing.Point(0, 156)
        Me.LayoutControlGroup27.Name = "grpInjuryitem"
        Me.LayoutControlGroup27.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignLocal
        Me.LayoutControlGroup27.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup27.Size = New System.Drawing.Size(685, 222)
        Me.LayoutControlGroup27.Text = "Injury"
        Me.LayoutControlItem83.Control = Me.txtInjuryBodyParts
        Me.LayoutControlItem83.CustomizationFormText = "Body parts affected:"
        Me.LayoutControlItem83.Location = New System.Drawing.Point(337, 0)
        Me.LayoutControlItem83.Name = "txtInjuryBodyPartsitem"
        Me.LayoutControlItem83.Size = New System.Drawing.Size(342, 44)
        Me.LayoutControlItem83.Text = "Body parts affected:"
        Me.LayoutControlItem83.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem83.TextSize = New System.Drawing.Size(195, 15)
        Me.LayoutControlItem84.Control = Me.txtInjuryType
        Me.LayoutControlItem84.CustomizationFormText = "Type of injury or exposure (or death):"
        Me.LayoutControlItem84.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem84.Name = "txtInjuryTypeitem"
        Me.LayoutControlItem84.Size = New System.Drawing.Size(337, 44)
        Me.LayoutControlItem84.Text = "Type of injury or exposure (or death):"
        Me.LayoutControlItem84.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem84.TextSize = New System.Drawing.Size(195, 15)
        Me.LayoutControlItem85.Control = Me.txtInjurySource
        Me.LayoutControlItem85.CustomizationFormText = "Injury source:"
        Me.LayoutControlItem85.Location = New System.Drawing.Point(0, 44)
        Me.LayoutControlItem85.Name = "txtInjurySourceitem"
        Me.LayoutControlItem85.Size = New System.Drawing.Size(337, 26)
        Me.LayoutControlItem85.Text = "Injury source:"
        Me.LayoutControlItem85.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.LayoutControlItem85.TextSize = New System.Drawing.Size(71, 15)
        Me.LayoutControlItem85.TextToControlDistance = 5
        Me.LayoutControlGroup29.CustomizationFormText = "Body Parts Codes"
        Me.LayoutControlGroup29.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem86, Me.LayoutControlItem87, Me.LayoutControlItem88})
        Me.LayoutControlGroup29.Location = New System.Drawing.Point(337, 44)
        Me.LayoutControlGroup29.Name = "grpBodyPartCodesitem"
        Me.LayoutControlGroup29.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup29.Size = New System.Drawing.Size(342, 152)
        Me.LayoutControlGroup29.Text = "Body Parts Codes"
        Me.LayoutControlItem86.Control = Me.cmbBodyCodeC
        Me.LayoutControlItem86.CustomizationFormText = "C:"
        Me.LayoutControlItem86.Location = New System.Drawing.Point(0, 52)
        Me.LayoutControlItem86.Name = "cmbBodyCodeCitem"
        Me.LayoutControlItem86.Size = New System.Drawing.Size(336, 74)
        Me.LayoutControlItem86.Text = "C:"
        Me.LayoutControlItem86.TextSize = New System.Drawing.Size(11, 15)
        Me.LayoutControlItem87.Control = Me.cmbBodyCodeB
        Me.LayoutControlItem87.CustomizationFormText = "B:"
        Me.LayoutControlItem87.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem87.Name = "cmbBodyCodeBitem"
        Me.LayoutControlItem87.Size = New System.Drawing.Size(336, 26)
        Me.LayoutControlItem87.Text = "B:"
        Me.LayoutControlItem87.TextSize = New System.Drawing.Size(11, 15)
        Me.LayoutControlItem88.Control = Me.cmbBodyCodeA
        Me.LayoutControlItem88.CustomizationFormText = "A:"
        Me.LayoutControlItem88.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem88.Name = "cmbBodyCodeAitem"
        Me.LayoutControlItem88.Size = New System.Drawing.Size(336, 26)
        Me.LayoutControlItem88.Text = "A:"
        Me.LayoutControlItem88.TextSize = New System.Drawing.Size(11, 15)
        Me.LayoutControlGroup30.CustomizationFormText = "Injury Codes"
        Me.LayoutControlGroup30.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem89, Me.LayoutControlItem90, Me.LayoutControlItem91})
        Me.LayoutControlGroup30.Location = New System.Drawing.Point(0, 70)
        Me.LayoutControlGroup30.Name = "grpInjuryCodesitem"
        Me.LayoutControlGroup30.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup30.Size = New System.Drawing.Size(337, 126)
        Me.LayoutControlGroup30.Text = "Injury Codes"
        Me.LayoutControlItem89.Control = Me.cmbInjuryCodeC
        Me.LayoutControlItem89.CustomizationFormText = "C:"
        Me.LayoutControlItem89.Location = New System.Drawing.Point(0, 52)
        Me.LayoutControlItem89.Name = "cmbInjuryCodeCitem"
        Me.LayoutControlItem89.Size = New System.Drawing.Size(331, 48)
        Me.LayoutControlItem89.Text = "C:"
        Me.LayoutControlItem89.TextSize = New System.Drawing.Size(11, 15)
        Me.LayoutControlItem90.Control = Me.cmbInjuryCodeB
        Me.LayoutControlItem90.CustomizationFormText = "B:"
        Me.LayoutControlItem90.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem90.Name = "cmbInjuryCodeBitem"
        Me.LayoutControlItem90.Size = New System.Drawing.Size(331, 26)
        Me.LayoutControlItem90.Text = "B:"
        Me.LayoutControlItem90.TextSize = New System.Drawing.Size(11, 15)
        Me.LayoutControlItem91.Control = Me.cmbInjuryCodeA
        Me.LayoutControlItem91.CustomizationFormText = "A:"
        Me.LayoutControlItem91.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem91.Name = "cmbInjuryCodeAitem"
        Me.LayoutControlItem91.Size = New System.Drawing.Size(331, 26)
        Me.LayoutControlItem91.Text = "A:"
        Me.LayoutControlItem91.TextSize = New System.Drawing.Size(11, 15)
        Me.LayoutControlGroup28.CustomizationFormText = "Total or Partial Incapacity to Earn Wages"
        Me.LayoutControlGroup28.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem92, Me.LayoutControlItem93})
        Me.LayoutControlGroup28.Location = New System.Drawing.Point(0, 78)
        Me.LayoutControlGroup28.Name = "grpInjuryIncapacityitem"
        Me.LayoutControlGroup28.OptionsItemText.TextAlignMode = DevExpress.XtraLayout.TextAlignModeGroup.AlignLocal
        Me.LayoutControlGroup28.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup28.Size = New System.Drawing.Size(243, 78)
        Me.LayoutControlGroup28.Text = "Total or Partial Incapacity to Earn Wages"
        Me.LayoutControlItem92.Control = Me.dtInjuryIncapacityFifthDay
        Me.LayoutControlItem92.CustomizationFormText = "Fifth Day:"
        Me.LayoutControlItem92.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem92.Name = "dtInjuryIncapacityFifthDayitem"
        Me.LayoutControlItem92.Size = New System.Drawing.Size(237, 26)
        Me.LayoutControlItem92.Text = "Fifth Day:"
        Me.LayoutControlItem92.TextSize = New System.Drawing.Size(50, 15)
        Me.LayoutControlItem93.Control = Me.dtInjuryIncapacityFirstDay
        Me.LayoutControlItem93.CustomizationFormText = "First Day:"
        Me.LayoutControlItem93.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem93.Name = "dtInjuryIncapacityFirstDayitem"
        Me.LayoutControlItem93.Size = New System.Drawing.Size(237, 26)
        Me.LayoutControlItem93.Text = "First Day:"
        Me.LayoutControlItem93.TextSize = New System.Drawing.Size(50, 15)
        Me.EmptySpaceItem20.AllowHotTrack = False
        Me.EmptySpaceItem20.CustomizationFormText = "EmptySpaceItem20"
        Me.EmptySpaceItem20.Location = New System.Drawing.Point(551, 78)
        Me.EmptySpaceItem20.Name = "EmptySpaceItem20"
        Me.EmptySpaceItem20.Size = New System.Drawing.Size(134, 78)
        Me.EmptySpaceItem20.TextSize = New System.Drawing.Size(0, 0)
        Me.pageWitnesses.Controls.Add(Me.PanelWitnessesConvertedLayout)
        Me.pageWitnesses.Name = "pageWitnesses"
        Me.pageWitnesses.Size = New System.Drawing.Size(685, 384)
        Me.pageWitnesses.Text = "Witnesses"
        Me.PanelWitnessesConvertedLayout.AllowCustomization = False
        Me.PanelWitnessesConvertedLayout.Controls.Add(Me.txtInjuryWitness4)
        Me.PanelWitnessesConvertedLayout.Controls.Add(Me.txtInjuryWitness1)
        Me.PanelWitnessesConvertedLayout.Controls.Add(Me.txtInjuryWitness2)
        Me.PanelWitnessesConvertedLayout.Controls.Add(Me.txtInjuryWitness3)
        Me.PanelWitnessesConvertedLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelWitnessesConvertedLayout.Location = New System.Drawing.Point(0, 0)
        Me.PanelWitnessesConvertedLayout.Name = "PanelWitnessesConvertedLayout"
        Me.PanelWitnessesConvertedLayout.Root = Me.LayoutControlGroup34
        Me.PanelWitnessesConvertedLayout.Size = New System.Drawing.Size(685, 384)
        Me.PanelWitnessesConvertedLayout.TabIndex = 9
        Me.txtInjuryWitness4.Location = New System.Drawing.Point(359, 75)
        Me.txtInjuryWitness4.Name = "txtInjuryWitness4"
        Me.txtInjuryWitness4.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInjuryWitness4.Properties.Appearance.Options.UseFont = True
        Me.txtInjuryWitness4.Size = New System.Drawing.Size(269, 22)
        Me.txtInjuryWitness4.StyleController = Me.PanelWitnessesConvertedLayout
        Me.txtInjuryWitness4.TabIndex = 7
        Me.txtInjuryWitness1.Location = New System.Drawing.Point(90, 25)
        Me.txtInjuryWitness1.Name = "txtInjuryWitness1"
        Me.txtInjuryWitness1.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInjuryWitness1.Properties.Appearance.Options.UseFont = True
        Me.txtInjuryWitness1.Size = New System.Drawing.Size(209, 22)
        Me.txtInjuryWitness1.StyleController = Me.PanelWitnessesConvertedLayout
        Me.txtInjuryWitness1.TabIndex = 1
        Me.txtInjuryWitness2.Location = New System.Drawing.Point(359, 25)
        Me.txtInjuryWitness2.Name = "txtInjuryWitness2"
        Me.txtInjuryWitness2.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInjuryWitness2.Properties.Appearance.Options.UseFont = True
        Me.txtInjuryWitness2.Size = New System.Drawing.Size(269, 22)
        Me.txtInjuryWitness2.StyleController = Me.PanelWitnessesConvertedLayout
        Me.txtInjuryWitness2.TabIndex = 3
        Me.txtInjuryWitness3.Location = New System.Drawing.Point(90, 75)
        Me.txtInjuryWitness3.Name = "txtInjuryWitness3"
        Me.txtInjuryWitness3.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInjuryWitness3.Properties.Appearance.Options.UseFont = True
        Me.txtInjuryWitness3.Size = New System.Drawing.Size(209, 22)
        Me.txtInjuryWitness3.StyleController = Me.PanelWitnessesConvertedLayout
        Me.txtInjuryWitness3.TabIndex = 5
        Me.LayoutControlGroup34.AppearanceGroup.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup34.AppearanceGroup.Options.UseFont = True
        Me.LayoutControlGroup34.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup34.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlGroup34.CustomizationFormText = "LayoutControlGroup34"
        Me.LayoutControlGroup34.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup34.GroupBordersVisible = False
        Me.LayoutControlGroup34.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem99, Me.LayoutControlItem100, Me.LayoutControlItem101, Me.LayoutControlItem102, Me.EmptySpaceItem22, Me.EmptySpaceItem23, Me.EmptySpaceItem24, Me.EmptySpaceItem25, Me.EmptySpaceItem26})
        Me.LayoutControlGroup34.Name = "LayoutControlGroup34"
        Me.LayoutControlGroup34.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup34.Size = New System.Drawing.Size(685, 384)
        Me.LayoutControlGroup34.TextVisible = False
        Me.LayoutControlItem99.Control = Me.txtInjuryWitness4
        Me.LayoutControlItem99.CustomizationFormText = "Witness 4:"
        Me.LayoutControlItem99.Location = New System.Drawing.Point(301, 73)
        Me.LayoutControlItem99.Name = "txtInjuryWitness4item"
        Me.LayoutControlItem99.Size = New System.Drawing.Size(329, 26)
        Me.LayoutControlItem99.Text = "Witness 4:"
        Me.LayoutControlItem99.TextSize = New System.Drawing.Size(53, 15)
        Me.LayoutControlItem100.Control = Me.txtInjuryWitness1
        Me.LayoutControlItem100.CustomizationFormText = "Witness 1:"
        Me.LayoutControlItem100.Location = New System.Drawing.Point(32, 23)
        Me.LayoutControlItem100.Name = "txtInjuryWitness1item"
        Me.LayoutControlItem100.Size = New System.Drawing.Size(269, 26)
        Me.LayoutControlItem100.Text = "Witness 1:"
        Me.LayoutControlItem100.TextSize = New System.Drawing.Size(53, 15)
        Me.LayoutControlItem101.Control = Me.txtInjuryWitness2
        Me.LayoutControlItem101.CustomizationFormText = "Witness 2:"
        Me.LayoutControlItem101.Location = New System.Drawing.Point(301, 23)
        Me.LayoutControlItem101.Name = "txtInjuryWitness2item"
        Me.LayoutControlItem101.Size = New System.Drawing.Size(329, 26)
        Me.LayoutControlItem101.Text = "Witness 2:"
        Me.LayoutControlItem101.TextSize = New System.Drawing.Size(53, 15)
        Me.LayoutControlItem102.Control = Me.txtInjuryWitness3
        Me.LayoutControlItem102.CustomizationFormText = "Witness 3:"
        Me.LayoutControlItem102.Location = New System.Drawing.Point(32, 73)
        Me.LayoutControlItem102.Name = "txtInjuryWitness3item"
        Me.LayoutControlItem102.Size = New System.Drawing.Size(269, 26)
        Me.LayoutControlItem102.Text = "Witness 3:"
        Me.LayoutControlItem102.TextSize = New System.Drawing.Size(53, 15)
        Me.EmptySpaceItem22.AllowHotTrack = False
        Me.EmptySpaceItem22.CustomizationFormText = "EmptySpaceItem22"
        Me.EmptySpaceItem22.Location = New System.Drawing.Point(0, 99)
        Me.EmptySpaceItem22.Name = "EmptySpaceItem22"
        Me.EmptySpaceItem22.Size = New System.Drawing.Size(685, 285)
        Me.EmptySpaceItem22.TextSize = New System.Drawing.Size(0, 0)
        Me.EmptySpaceItem23.AllowHotTrack = False
        Me.EmptySpaceItem23.CustomizationFormText = "EmptySpaceItem23"
        Me.EmptySpaceItem23.Location = New System.Drawing.Point(32, 0)
        Me.EmptySpaceItem23.Name = "EmptySpaceItem23"
        Me.EmptySpaceItem23.Size = New System.Drawing.Size(598, 23)
        Me.EmptySpaceItem23.TextSize = New System.Drawing.Size(0, 0)
        Me.EmptySpaceItem24.AllowHotTrack = False
        Me.EmptySpaceItem24.CustomizationFormText = "EmptySpaceItem24"
        Me.EmptySpaceItem24.Location = New System.Drawing.Point(0, 0)
        Me.EmptySpaceItem24.Name = "EmptySpaceItem24"
        Me.EmptySpaceItem24.Size = New System.Drawing.Size(32, 99)
        Me.EmptySpaceItem24.TextSize = New System.Drawing.Size(0, 0)
        Me.EmptySpaceItem25.AllowHotTrack = False
        Me.EmptySpaceItem25.CustomizationFormText = "EmptySpaceItem25"
        Me.EmptySpaceItem25.Location = New System.Drawing.Point(630, 0)
        Me.EmptySpaceItem25.Name = "EmptySpaceItem25"
        Me.EmptySpaceItem25.Size = New System.Drawing.Size(55, 99)
        Me.EmptySpaceItem25.TextSize = New System.Drawing.Size(0, 0)
        Me.EmptySpaceItem26.AllowHotTrack = False
        Me.EmptySpaceItem26.CustomizationFormText = "EmptySpaceItem26"
        Me.EmptySpaceItem26.Location = New System.Drawing.Point(32, 49)
        Me.EmptySpaceItem26.Name = "EmptySpaceItem26"
        Me.EmptySpaceItem26.Size = New System.Drawing.Size(598, 24)
        Me.EmptySpaceItem26.TextSize = New System.Drawing.Size(0, 0)
        Me.pageMedicalTreatment.Controls.Add(Me.PanelMedicalTreatmentConvertedLayout)
        Me.pageMedicalTreatment.Name = "pageMedicalTreatment"
        Me.pageMedicalTreatment.Size = New System.Drawing.Size(685, 384)
        Me.pageMedicalTreatment.Text = "Medical Treatment"
        Me.PanelMedicalTreatmentConvertedLayout.AllowCustomization = False
        Me.PanelMedicalTreatmentConvertedLayout.Controls.Add(Me.txtMTPhysicianAddress)
        Me.PanelMedicalTreatmentConvertedLayout.Controls.Add(Me.txtMTPhysicianName)
        Me.PanelMedicalTreatmentConvertedLayout.Controls.Add(Me.chkPhysicianUseSameAddress)
        Me.PanelMedicalTreatmentConvertedLayout.Controls.Add(Me.txtMTFacilityAddress)
        Me.PanelMedicalTreatmentConvertedLayout.Controls.Add(Me.cmbMTFacilityName)
        Me.PanelMedicalTreatmentConvertedLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelMedicalTreatmentConvertedLayout.Location = New System.Drawing.Point(0, 0)
        Me.PanelMedicalTreatmentConvertedLayout.Name = "PanelMedicalTreatmentConvertedLayout"
        Me.PanelMedicalTreatmentConvertedLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(478, 268, 466, 520)
        Me.PanelMedicalTreatmentConvertedLayout.Root = Me.LayoutControlGroup31
        Me.PanelMedicalTreatmentConvertedLayout.Size = New System.Drawing.Size(685, 384)
        Me.PanelMedicalTreatmentConvertedLayout.TabIndex = 3
        Me.txtMTPhysicianAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMTPhysicianAddress.Location = New System.Drawing.Point(53, 129)
        Me.txtMTPhysicianAddress.Name = "txtMTPhysicianAddress"
        Me.txtMTPhysicianAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMTPhysicianAddress.Properties.Appearance.Options.UseFont = True
        Me.txtMTPhysicianAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions67, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject289, SerializableAppearanceObject290, SerializableAppearanceObject291, SerializableAppearanceObject292, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtMTPhysicianAddress.Properties.ReadOnly = True
        Me.txtMTPhysicianAddress.Size = New System.Drawing.Size(627, 22)
        Me.txtMTPhysicianAddress.StyleController = Me.PanelMedicalTreatmentConvertedLayout
        ToolTipTitleItem104.Text = "Treating Physician Address"
        ToolTipItem104.LeftIndent = 6
        ToolTipItem104.Text = "Click to enter or edit the treating physician's address."
        SuperToolTip108.Items.Add(ToolTipTitleItem104)
        SuperToolTip108.Items.Add(ToolTipItem104)
        Me.txtMTPhysicianAddress.SuperTip = SuperToolTip108
        Me.txtMTPhysicianAddress.TabIndex = 3
        Me.txtMTPhysicianName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMTPhysicianName.Location = New System.Drawing.Point(53, 103)
        Me.txtMTPhysicianName.Name = "txtMTPhysicianName"
        Me.txtMTPhysicianName.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMTPhysicianName.Properties.Appearance.Options.UseFont = True
        Me.txtMTPhysicianName.Size = New System.Drawing.Size(627, 22)
        Me.txtMTPhysicianName.StyleController = Me.PanelMedicalTreatmentConvertedLayout
        Me.txtMTPhysicianName.TabIndex = 1
        Me.chkPhysicianUseSameAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkPhysicianUseSameAddress.Location = New System.Drawing.Point(5, 155)
        Me.chkPhysicianUseSameAddress.Name = "chkPhysicianUseSameAddress"
        Me.chkPhysicianUseSameAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPhysicianUseSameAddress.Properties.Appearance.Options.UseFont = True
        Me.chkPhysicianUseSameAddress.Properties.Caption = "Use the same address as the treating facility"
        Me.chkPhysicianUseSameAddress.Size = New System.Drawing.Size(675, 19)
        Me.chkPhysicianUseSameAddress.StyleController = Me.PanelMedicalTreatmentConvertedLayout
        ToolTipTitleItem105.Text = "Physician Address"
        ToolTipItem105.LeftIndent = 6
        ToolTipItem105.Text = "Check this box if the treating physician's address is the same as the treating fa" &
    "cility."
        SuperToolTip109.Items.Add(ToolTipTitleItem105)
        SuperToolTip109.Items.Add(ToolTipItem105)
        Me.chkPhysicianUseSameAddress.SuperTip = SuperToolTip109
        Me.chkPhysicianUseSameAddress.TabIndex = 4
        Me.txtMTFacilityAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMTFacilityAddress.Location = New System.Drawing.Point(53, 51)
        Me.txtMTFacilityAddress.Name = "txtMTFacilityAddress"
        Me.txtMTFacilityAddress.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMTFacilityAddress.Properties.Appearance.Options.UseFont = True
        Me.txtMTFacilityAddress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit...", -1, True, True, False, EditorButtonImageOptions68, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject293, SerializableAppearanceObject294, SerializableAppearanceObject295, SerializableAppearanceObject296, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtMTFacilityAddress.Properties.ReadOnly = True
        Me.txtMTFacilityAddress.Size = New System.Drawing.Size(627, 22)
        Me.txtMTFacilityAddress.StyleController = Me.PanelMedicalTreatmentConvertedLayout
        ToolTipTitleItem106.Text = "Treating Facility Address"
        ToolTipItem106.LeftIndent = 6
        ToolTipItem106.Text = "Click to enter or edit the treating facility's address."
        SuperToolTip110.Items.Add(ToolTipTitleItem106)
        SuperToolTip110.Items.Add(ToolTipItem106)
        Me.txtMTFacilityAddress.SuperTip = SuperToolTip110
        Me.txtMTFacilityAddress.TabIndex = 3
        Me.cmbMTFacilityName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbMTFacilityName.Location = New System.Drawing.Point(53, 25)
        Me.cmbMTFacilityName.Name = "cmbMTFacilityName"
        Me.cmbMTFacilityName.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMTFacilityName.Properties.Appearance.Options.UseFont = True
        Me.cmbMTFacilityName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbMTFacilityName.Properties.Sorted = True
        Me.cmbMTFacilityName.Size = New System.Drawing.Size(627, 22)
        Me.cmbMTFacilityName.StyleController = Me.PanelMedicalTreatmentConvertedLayout
        Me.cmbMTFacilityName.TabIndex = 1
        Me.LayoutControlGroup31.AppearanceGroup.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup31.AppearanceGroup.Options.UseFont = True
        Me.LayoutControlGroup31.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup31.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlGroup31.CustomizationFormText = "Root"
        Me.LayoutControlGroup31.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup31.GroupBordersVisible = False
        Me.LayoutControlGroup31.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup32, Me.LayoutControlGroup33, Me.EmptySpaceItem21})
        Me.LayoutControlGroup31.Name = "Root"
        Me.LayoutControlGroup31.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup31.Size = New System.Drawing.Size(685, 384)
        Me.LayoutControlGroup31.TextVisible = False
        Me.LayoutControlGroup32.CustomizationFormText = "Treating Physician"
        Me.LayoutControlGroup32.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem94, Me.LayoutControlItem95, Me.LayoutControlItem96})
        Me.LayoutControlGroup32.Location = New System.Drawing.Point(0, 78)
        Me.LayoutControlGroup32.Name = "grpMedicalTreatmentPhysicianitem"
        Me.LayoutControlGroup32.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup32.Size = New System.Drawing.Size(685, 101)
        Me.LayoutControlGroup32.Text = "Treating Physician"
    End Sub

End Class
