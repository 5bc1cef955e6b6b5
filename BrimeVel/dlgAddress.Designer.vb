<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgAddress
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgAddress))
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.txtZip = New DevExpress.XtraEditors.TextEdit()
        Me.txtCounty = New DevExpress.XtraEditors.TextEdit()
        Me.cmbState = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtCity = New DevExpress.XtraEditors.TextEdit()
        Me.txtUnitNum = New DevExpress.XtraEditors.TextEdit()
        Me.txtAddress2 = New DevExpress.XtraEditors.TextEdit()
        Me.txtAddress1 = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.Address1LayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Address2LayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CityLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.StateLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CountyLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ZipLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.UnitNumControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.txtZip.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCounty.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbState.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUnitNum.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Address1LayoutControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Address2LayoutControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CityLayoutControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StateLayoutControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CountyLayoutControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ZipLayoutControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UnitNumControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.txtZip)
        Me.LayoutControl1.Controls.Add(Me.txtCounty)
        Me.LayoutControl1.Controls.Add(Me.cmbState)
        Me.LayoutControl1.Controls.Add(Me.txtCity)
        Me.LayoutControl1.Controls.Add(Me.txtUnitNum)
        Me.LayoutControl1.Controls.Add(Me.txtAddress2)
        Me.LayoutControl1.Controls.Add(Me.txtAddress1)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Nullable(Of System.Drawing.Rectangle)(New System.Drawing.Rectangle(623, 111, 250, 350))
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(364, 192)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'txtZip
        '
        Me.txtZip.Location = New System.Drawing.Point(123, 161)
        Me.txtZip.Name = "txtZip"
        Me.txtZip.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZip.Properties.Appearance.Options.UseFont = True
        Me.txtZip.Size = New System.Drawing.Size(234, 22)
        Me.txtZip.StyleController = Me.LayoutControl1
        Me.txtZip.TabIndex = 6
        '
        'txtCounty
        '
        Me.txtCounty.Location = New System.Drawing.Point(123, 135)
        Me.txtCounty.Name = "txtCounty"
        Me.txtCounty.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounty.Properties.Appearance.Options.UseFont = True
        Me.txtCounty.Size = New System.Drawing.Size(234, 22)
        Me.txtCounty.StyleController = Me.LayoutControl1
        Me.txtCounty.TabIndex = 5
        '
        'cmbState
        '
        Me.cmbState.Location = New System.Drawing.Point(123, 109)
        Me.cmbState.Name = "cmbState"
        Me.cmbState.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbState.Properties.Appearance.Options.UseFont = True
        Me.cmbState.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.cmbState.Size = New System.Drawing.Size(234, 22)
        Me.cmbState.StyleController = Me.LayoutControl1
        Me.cmbState.TabIndex = 4
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(123, 83)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCity.Properties.Appearance.Options.UseFont = True
        Me.txtCity.Size = New System.Drawing.Size(234, 22)
        Me.txtCity.StyleController = Me.LayoutControl1
        Me.txtCity.TabIndex = 3
        '
        'txtUnitNum
        '
        Me.txtUnitNum.Location = New System.Drawing.Point(123, 59)
        Me.txtUnitNum.Name = "txtUnitNum"
        Me.txtUnitNum.Size = New System.Drawing.Size(234, 20)
        Me.txtUnitNum.StyleController = Me.LayoutControl1
        Me.txtUnitNum.TabIndex = 2
        '
        'txtAddress2
        '
        Me.txtAddress2.Location = New System.Drawing.Point(123, 33)
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress2.Properties.Appearance.Options.UseFont = True
        Me.txtAddress2.Size = New System.Drawing.Size(234, 22)
        Me.txtAddress2.StyleController = Me.LayoutControl1
        Me.txtAddress2.TabIndex = 1
        '
        'txtAddress1
        '
        Me.txtAddress1.Location = New System.Drawing.Point(123, 7)
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress1.Properties.Appearance.Options.UseFont = True
        Me.txtAddress1.Size = New System.Drawing.Size(234, 22)
        Me.txtAddress1.StyleController = Me.LayoutControl1
        Me.txtAddress1.TabIndex = 0
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.AppearanceItemCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LayoutControlGroup1.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlGroup1.CustomizationFormText = "LayoutControlGroup1"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.Address1LayoutControlItem, Me.Address2LayoutControlItem, Me.CityLayoutControlItem, Me.StateLayoutControlItem, Me.CountyLayoutControlItem, Me.ZipLayoutControlItem, Me.UnitNumControlItem})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(364, 192)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'Address1LayoutControlItem
        '
        Me.Address1LayoutControlItem.Control = Me.txtAddress1
        Me.Address1LayoutControlItem.CustomizationFormText = "Address 1:"
        Me.Address1LayoutControlItem.Location = New System.Drawing.Point(0, 0)
        Me.Address1LayoutControlItem.Name = "Address1LayoutControlItem"
        Me.Address1LayoutControlItem.Size = New System.Drawing.Size(354, 26)
        Me.Address1LayoutControlItem.Text = "Address 1:"
        Me.Address1LayoutControlItem.TextSize = New System.Drawing.Size(113, 15)
        '
        'Address2LayoutControlItem
        '
        Me.Address2LayoutControlItem.Control = Me.txtAddress2
        Me.Address2LayoutControlItem.CustomizationFormText = "Address 2:"
        Me.Address2LayoutControlItem.Location = New System.Drawing.Point(0, 26)
        Me.Address2LayoutControlItem.Name = "Address2LayoutControlItem"
        Me.Address2LayoutControlItem.Size = New System.Drawing.Size(354, 26)
        Me.Address2LayoutControlItem.Text = "Address 2:"
        Me.Address2LayoutControlItem.TextSize = New System.Drawing.Size(113, 15)
        '
        'CityLayoutControlItem
        '
        Me.CityLayoutControlItem.Control = Me.txtCity
        Me.CityLayoutControlItem.CustomizationFormText = "City:"
        Me.CityLayoutControlItem.Location = New System.Drawing.Point(0, 76)
        Me.CityLayoutControlItem.Name = "CityLayoutControlItem"
        Me.CityLayoutControlItem.Size = New System.Drawing.Size(354, 26)
        Me.CityLayoutControlItem.Text = "City or Town:"
        Me.CityLayoutControlItem.TextSize = New System.Drawing.Size(113, 15)
        '
        'StateLayoutControlItem
        '
        Me.StateLayoutControlItem.Control = Me.cmbState
        Me.StateLayoutControlItem.CustomizationFormText = "State:"
        Me.StateLayoutControlItem.Location = New System.Drawing.Point(0, 102)
        Me.StateLayoutControlItem.Name = "StateLayoutControlItem"
        Me.StateLayoutControlItem.Size = New System.Drawing.Size(354, 26)
        Me.StateLayoutControlItem.Text = "State:"
        Me.StateLayoutControlItem.TextSize = New System.Drawing.Size(113, 15)
        '
        'CountyLayoutControlItem
        '
        Me.CountyLayoutControlItem.Control = Me.txtCounty
        Me.CountyLayoutControlItem.CustomizationFormText = "County (or Province):"
        Me.CountyLayoutControlItem.Location = New System.Drawing.Point(0, 128)
        Me.CountyLayoutControlItem.Name = "CountyLayoutControlItem"
        Me.CountyLayoutControlItem.Size = New System.Drawing.Size(354, 26)
        Me.CountyLayoutControlItem.Text = "County (or Province):"
        Me.CountyLayoutControlItem.TextSize = New System.Drawing.Size(113, 15)
        '
        'ZipLayoutControlItem
        '
        Me.ZipLayoutControlItem.Control = Me.txtZip
        Me.ZipLayoutControlItem.CustomizationFormText = "Zip / Postal Code:"
        Me.ZipLayoutControlItem.Location = New System.Drawing.Point(0, 154)
        Me.ZipLayoutControlItem.Name = "ZipLayoutControlItem"
        Me.ZipLayoutControlItem.Size = New System.Drawing.Size(354, 28)
        Me.ZipLayoutControlItem.Text = "Zip / Postal Code:"
        Me.ZipLayoutControlItem.TextSize = New System.Drawing.Size(113, 15)
        '
        'UnitNumControlItem
        '
        Me.UnitNumControlItem.Control = Me.txtUnitNum
        Me.UnitNumControlItem.CustomizationFormText = "Unit Number:"
        Me.UnitNumControlItem.Location = New System.Drawing.Point(0, 52)
        Me.UnitNumControlItem.Name = "UnitNumControlItem"
        Me.UnitNumControlItem.Size = New System.Drawing.Size(354, 24)
        Me.UnitNumControlItem.Text = "Unit Number:"
        Me.UnitNumControlItem.TextSize = New System.Drawing.Size(113, 15)
        Me.UnitNumControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Appearance.Options.UseFont = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(256, 198)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(96, 32)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Appearance.Options.UseFont = True
        Me.btnSave.Location = New System.Drawing.Point(154, 198)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(96, 32)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "Save"
        '
        'dlgAddress
        '
        Me.AcceptButton = Me.btnSave
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(364, 242)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.LayoutControl1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "dlgAddress"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Address"
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.txtZip.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCounty.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbState.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUnitNum.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Address1LayoutControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Address2LayoutControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CityLayoutControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StateLayoutControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CountyLayoutControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ZipLayoutControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UnitNumControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents txtCity As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtAddress2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtAddress1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Address1LayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Address2LayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CityLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtZip As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCounty As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cmbState As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents StateLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CountyLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ZipLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtUnitNum As DevExpress.XtraEditors.TextEdit
    Friend WithEvents UnitNumControlItem As DevExpress.XtraLayout.LayoutControlItem
End Class
