<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgCaseInfo
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgCaseInfo))
        Me.txtCaseName = New System.Windows.Forms.TextBox()
        Me.txtCaseAOP = New System.Windows.Forms.TextBox()
        Me.txtCaseID = New System.Windows.Forms.TextBox()
        Me.txtCaseDate = New System.Windows.Forms.TextBox()
        Me.radioActive = New System.Windows.Forms.RadioButton()
        Me.radioInactive = New System.Windows.Forms.RadioButton()
        Me.lblCaseName = New System.Windows.Forms.Label()
        Me.lblCaseAOP = New System.Windows.Forms.Label()
        Me.lblCaseID = New System.Windows.Forms.Label()
        Me.lblCaseDate = New System.Windows.Forms.Label()
        Me.lblCaseStatus = New System.Windows.Forms.Label()
        Me.grpAttorney = New System.Windows.Forms.GroupBox()
        Me.cmbAttorney = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.tipError = New System.Windows.Forms.ToolTip(Me.components)
        Me.myHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton()
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton()
        Me.lblCloseDate = New System.Windows.Forms.Label()
        Me.dtCloseDate = New DevExpress.XtraEditors.DateEdit()
        Me.grpAttorney.SuspendLayout()
        CType(Me.cmbAttorney.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtCloseDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtCloseDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtCaseName
        '
        Me.txtCaseName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCaseName.Location = New System.Drawing.Point(97, 12)
        Me.txtCaseName.Name = "txtCaseName"
        Me.txtCaseName.Size = New System.Drawing.Size(398, 25)
        Me.txtCaseName.TabIndex = 1
        '
        'txtCaseAOP
        '
        Me.txtCaseAOP.Location = New System.Drawing.Point(97, 43)
        Me.txtCaseAOP.Name = "txtCaseAOP"
        Me.txtCaseAOP.ReadOnly = True
        Me.txtCaseAOP.Size = New System.Drawing.Size(290, 25)
        Me.txtCaseAOP.TabIndex = 3
        '
        'txtCaseID
        '
        Me.txtCaseID.Location = New System.Drawing.Point(97, 74)
        Me.txtCaseID.Name = "txtCaseID"
        Me.txtCaseID.ReadOnly = True
        Me.txtCaseID.Size = New System.Drawing.Size(135, 25)
        Me.txtCaseID.TabIndex = 5
        '
        'txtCaseDate
        '
        Me.txtCaseDate.Location = New System.Drawing.Point(97, 105)
        Me.txtCaseDate.Name = "txtCaseDate"
        Me.txtCaseDate.ReadOnly = True
        Me.txtCaseDate.Size = New System.Drawing.Size(135, 25)
        Me.txtCaseDate.TabIndex = 7
        '
        'radioActive
        '
        Me.radioActive.AutoSize = True
        Me.radioActive.Location = New System.Drawing.Point(97, 136)
        Me.radioActive.Name = "radioActive"
        Me.radioActive.Size = New System.Drawing.Size(60, 21)
        Me.radioActive.TabIndex = 9
        Me.radioActive.TabStop = True
        Me.radioActive.Text = "Active"
        Me.radioActive.UseVisualStyleBackColor = True
        '
        'radioInactive
        '
        Me.radioInactive.AutoSize = True
        Me.radioInactive.Location = New System.Drawing.Point(163, 136)
        Me.radioInactive.Name = "radioInactive"
        Me.radioInactive.Size = New System.Drawing.Size(69, 21)
        Me.radioInactive.TabIndex = 10
        Me.radioInactive.TabStop = True
        Me.radioInactive.Text = "Inactive"
        Me.radioInactive.UseVisualStyleBackColor = True
        '
        'lblCaseName
        '
        Me.lblCaseName.AutoSize = True
        Me.lblCaseName.Location = New System.Drawing.Point(13, 15)
        Me.lblCaseName.Name = "lblCaseName"
        Me.lblCaseName.Size = New System.Drawing.Size(78, 17)
        Me.lblCaseName.TabIndex = 0
        Me.lblCaseName.Text = "Case Name:"
        '
        'lblCaseAOP
        '
        Me.lblCaseAOP.AutoSize = True
        Me.lblCaseAOP.Location = New System.Drawing.Point(13, 46)
        Me.lblCaseAOP.Name = "lblCaseAOP"
        Me.lblCaseAOP.Size = New System.Drawing.Size(68, 17)
        Me.lblCaseAOP.TabIndex = 2
        Me.lblCaseAOP.Text = "Case AOP:"
        '
        'lblCaseID
        '
        Me.lblCaseID.AutoSize = True
        Me.lblCaseID.Location = New System.Drawing.Point(13, 77)
        Me.lblCaseID.Name = "lblCaseID"
        Me.lblCaseID.Size = New System.Drawing.Size(55, 17)
        Me.lblCaseID.TabIndex = 4
        Me.lblCaseID.Text = "Case ID:"
        '
        'lblCaseDate
        '
        Me.lblCaseDate.AutoSize = True
        Me.lblCaseDate.Location = New System.Drawing.Point(13, 108)
        Me.lblCaseDate.Name = "lblCaseDate"
        Me.lblCaseDate.Size = New System.Drawing.Size(70, 17)
        Me.lblCaseDate.TabIndex = 6
        Me.lblCaseDate.Text = "Case Date:"
        '
        'lblCaseStatus
        '
        Me.lblCaseStatus.AutoSize = True
        Me.lblCaseStatus.Location = New System.Drawing.Point(13, 138)
        Me.lblCaseStatus.Name = "lblCaseStatus"
        Me.lblCaseStatus.Size = New System.Drawing.Size(78, 17)
        Me.lblCaseStatus.TabIndex = 8
        Me.lblCaseStatus.Text = "Case Status:"
        '
        'grpAttorney
        '
        Me.grpAttorney.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpAttorney.Controls.Add(Me.cmbAttorney)
        Me.grpAttorney.Location = New System.Drawing.Point(16, 196)
        Me.grpAttorney.Name = "grpAttorney"
        Me.grpAttorney.Size = New System.Drawing.Size(371, 66)
        Me.grpAttorney.TabIndex = 11
        Me.grpAttorney.TabStop = False
        Me.grpAttorney.Text = "Case Attorney"
        '
        'cmbAttorney
        '
        Me.cmbAttorney.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbAttorney.Location = New System.Drawing.Point(6, 24)
        Me.cmbAttorney.Name = "cmbAttorney"
        Me.cmbAttorney.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAttorney.Properties.Appearance.Options.UseFont = True
        Me.cmbAttorney.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAttorney.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbAttorney.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbAttorney.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbAttorney.Size = New System.Drawing.Size(359, 24)
        Me.cmbAttorney.TabIndex = 0
        '
        'tipError
        '
        Me.tipError.IsBalloon = True
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Appearance.Options.UseFont = True
        Me.btnSave.Location = New System.Drawing.Point(393, 195)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(102, 31)
        Me.btnSave.TabIndex = 14
        Me.btnSave.Text = "&Save"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Appearance.Options.UseFont = True
        Me.btnClose.Location = New System.Drawing.Point(393, 232)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(102, 31)
        Me.btnClose.TabIndex = 15
        Me.btnClose.Text = "Close"
        '
        'lblCloseDate
        '
        Me.lblCloseDate.AutoSize = True
        Me.lblCloseDate.Location = New System.Drawing.Point(13, 166)
        Me.lblCloseDate.Name = "lblCloseDate"
        Me.lblCloseDate.Size = New System.Drawing.Size(74, 17)
        Me.lblCloseDate.TabIndex = 16
        Me.lblCloseDate.Text = "Close Date:"
        Me.lblCloseDate.Visible = False
        '
        'dtCloseDate
        '
        Me.dtCloseDate.EditValue = Nothing
        Me.dtCloseDate.Location = New System.Drawing.Point(97, 163)
        Me.dtCloseDate.Name = "dtCloseDate"
        Me.dtCloseDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.dtCloseDate.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtCloseDate.Properties.Appearance.Options.UseFont = True
        Me.dtCloseDate.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtCloseDate.Properties.AppearanceDisabled.Options.UseFont = True
        Me.dtCloseDate.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtCloseDate.Properties.AppearanceDropDown.Options.UseFont = True
        Me.dtCloseDate.Properties.AppearanceReadOnly.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtCloseDate.Properties.AppearanceReadOnly.Options.UseFont = True
        Me.dtCloseDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtCloseDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtCloseDate.Size = New System.Drawing.Size(135, 24)
        Me.dtCloseDate.TabIndex = 17
        Me.dtCloseDate.Visible = False
        '
        'dlgCaseInfo
        '
        Me.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(507, 274)
        Me.Controls.Add(Me.dtCloseDate)
        Me.Controls.Add(Me.lblCloseDate)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.grpAttorney)
        Me.Controls.Add(Me.lblCaseStatus)
        Me.Controls.Add(Me.lblCaseDate)
        Me.Controls.Add(Me.lblCaseID)
        Me.Controls.Add(Me.lblCaseAOP)
        Me.Controls.Add(Me.lblCaseName)
        Me.Controls.Add(Me.radioInactive)
        Me.Controls.Add(Me.radioActive)
        Me.Controls.Add(Me.txtCaseDate)
        Me.Controls.Add(Me.txtCaseID)
        Me.Controls.Add(Me.txtCaseAOP)
        Me.Controls.Add(Me.txtCaseName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = True
        Me.myHelpProvider.SetHelpKeyword(Me, "managing-cases/index.html")
        Me.myHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgCaseInfo"
        Me.myHelpProvider.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Case Information"
        Me.grpAttorney.ResumeLayout(False)
        CType(Me.cmbAttorney.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtCloseDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtCloseDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtCaseName As TextBox
    Friend WithEvents txtCaseAOP As TextBox
    Friend WithEvents txtCaseID As TextBox
    Friend WithEvents txtCaseDate As TextBox
    Friend WithEvents radioActive As RadioButton
    Friend WithEvents radioInactive As RadioButton
    Friend WithEvents lblCaseName As Label
    Friend WithEvents lblCaseAOP As Label
    Friend WithEvents lblCaseID As Label
    Friend WithEvents lblCaseDate As Label
    Friend WithEvents lblCaseStatus As Label
    Friend WithEvents grpAttorney As GroupBox
    Friend WithEvents tipError As ToolTip
    Friend WithEvents myHelpProvider As HelpProvider
    Friend WithEvents cmbAttorney As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblCloseDate As Label
    Friend WithEvents dtCloseDate As DevExpress.XtraEditors.DateEdit
End Class
