<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgName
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
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.txtFirstName = New DevExpress.XtraEditors.TextEdit()
        Me.txtMiddleName = New DevExpress.XtraEditors.TextEdit()
        Me.txtLastName = New DevExpress.XtraEditors.TextEdit()
        Me.txtMaidenName = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.FirstNameLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.MiddleNameLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LastNameLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlMaidenName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.txtFirstName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMiddleName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLastName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaidenName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FirstNameLayoutControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MiddleNameLayoutControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LastNameLayoutControlItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlMaidenName, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Padding = New System.Windows.Forms.Padding(7, 7, 7, 0)
        Me.lblTitle.Size = New System.Drawing.Size(364, 30)
        Me.lblTitle.TabIndex = 3
        Me.lblTitle.Text = "Enter the name below"
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.txtFirstName)
        Me.LayoutControl1.Controls.Add(Me.txtMiddleName)
        Me.LayoutControl1.Controls.Add(Me.txtLastName)
        Me.LayoutControl1.Controls.Add(Me.txtMaidenName)
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 30)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(364, 118)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'txtFirstName
        '
        Me.txtFirstName.Location = New System.Drawing.Point(103, 7)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(254, 22)
        Me.txtFirstName.StyleController = Me.LayoutControl1
        Me.txtFirstName.TabIndex = 0
        '
        'txtMiddleName
        '
        Me.txtMiddleName.Location = New System.Drawing.Point(103, 33)
        Me.txtMiddleName.Name = "txtMiddleName"
        Me.txtMiddleName.Size = New System.Drawing.Size(254, 22)
        Me.txtMiddleName.StyleController = Me.LayoutControl1
        Me.txtMiddleName.TabIndex = 1
        '
        'txtLastName
        '
        Me.txtLastName.Location = New System.Drawing.Point(103, 59)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(254, 22)
        Me.txtLastName.StyleController = Me.LayoutControl1
        Me.txtLastName.TabIndex = 2
        '
        'txtMaidenName
        '
        Me.txtMaidenName.Location = New System.Drawing.Point(103, 85)
        Me.txtMaidenName.Name = "txtMaidenName"
        Me.txtMaidenName.Size = New System.Drawing.Size(254, 22)
        Me.txtMaidenName.StyleController = Me.LayoutControl1
        Me.txtMaidenName.TabIndex = 3
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.CustomizationFormText = "LayoutControlGroup1"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.FirstNameLayoutControlItem, Me.MiddleNameLayoutControlItem, Me.LastNameLayoutControlItem, Me.LayoutControlMaidenName})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(364, 118)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'FirstNameLayoutControlItem
        '
        Me.FirstNameLayoutControlItem.Control = Me.txtFirstName
        Me.FirstNameLayoutControlItem.CustomizationFormText = "First Name:"
        Me.FirstNameLayoutControlItem.Location = New System.Drawing.Point(0, 0)
        Me.FirstNameLayoutControlItem.Name = "FirstNameLayoutControlItem"
        Me.FirstNameLayoutControlItem.Size = New System.Drawing.Size(354, 26)
        Me.FirstNameLayoutControlItem.Text = "First Name:"
        Me.FirstNameLayoutControlItem.TextSize = New System.Drawing.Size(93, 15)
        '
        'MiddleNameLayoutControlItem
        '
        Me.MiddleNameLayoutControlItem.Control = Me.txtMiddleName
        Me.MiddleNameLayoutControlItem.CustomizationFormText = "Middle Name:"
        Me.MiddleNameLayoutControlItem.Location = New System.Drawing.Point(0, 26)
        Me.MiddleNameLayoutControlItem.Name = "MiddleNameLayoutControlItem"
        Me.MiddleNameLayoutControlItem.Size = New System.Drawing.Size(354, 26)
        Me.MiddleNameLayoutControlItem.Text = "Middle Name:"
        Me.MiddleNameLayoutControlItem.TextSize = New System.Drawing.Size(93, 15)
        '
        'LastNameLayoutControlItem
        '
        Me.LastNameLayoutControlItem.Control = Me.txtLastName
        Me.LastNameLayoutControlItem.CustomizationFormText = "Last Name:"
        Me.LastNameLayoutControlItem.Location = New System.Drawing.Point(0, 52)
        Me.LastNameLayoutControlItem.Name = "LastNameLayoutControlItem"
        Me.LastNameLayoutControlItem.Size = New System.Drawing.Size(354, 26)
        Me.LastNameLayoutControlItem.Text = "Last Name:"
        Me.LastNameLayoutControlItem.TextSize = New System.Drawing.Size(93, 15)
        '
        'LayoutControlMaidenName
        '
        Me.LayoutControlMaidenName.Control = Me.txtMaidenName
        Me.LayoutControlMaidenName.CustomizationFormText = "Maiden Name:"
        Me.LayoutControlMaidenName.Location = New System.Drawing.Point(0, 78)
        Me.LayoutControlMaidenName.Name = "LayoutControlMaidenName"
        Me.LayoutControlMaidenName.Size = New System.Drawing.Size(354, 26)
        Me.LayoutControlMaidenName.Text = "Maiden Name:"
        Me.LayoutControlMaidenName.TextSize = New System.Drawing.Size(93, 15)
        Me.LayoutControlMaidenName.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(256, 156)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(96, 32)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(154, 156)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(96, 32)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "OK"
        '
        'dlgName
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(364, 200)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.LayoutControl1)
        Me.Controls.Add(Me.lblTitle)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgName"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Name"
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.txtFirstName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMiddleName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLastName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaidenName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FirstNameLayoutControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MiddleNameLayoutControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LastNameLayoutControlItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlMaidenName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTitle As Label
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents txtFirstName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtMiddleName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtLastName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtMaidenName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents FirstNameLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents MiddleNameLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LastNameLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlMaidenName As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
End Class
