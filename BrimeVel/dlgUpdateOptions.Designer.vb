<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgUpdateOptions
    Inherits DevExpress.XtraEditors.XtraForm

    'XtraForm overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgUpdateOptions))
        Me.lblUpdateText = New System.Windows.Forms.Label()
        Me.btnOK = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.myHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.radioAutomatic = New DevExpress.XtraEditors.CheckEdit()
        Me.radioNotAutomatic = New DevExpress.XtraEditors.CheckEdit()
        Me.chkUpdateReminder = New DevExpress.XtraEditors.CheckEdit()
        CType(Me.radioAutomatic.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.radioNotAutomatic.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUpdateReminder.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblUpdateText
        '
        Me.lblUpdateText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUpdateText.Location = New System.Drawing.Point(13, 13)
        Me.lblUpdateText.Name = "lblUpdateText"
        Me.lblUpdateText.Size = New System.Drawing.Size(400, 46)
        Me.lblUpdateText.TabIndex = 0
        Me.lblUpdateText.Text = "BranoBex can check for updates automatically if an active Internet connection is " &
    "available."
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Appearance.Options.UseFont = True
        Me.btnOK.Location = New System.Drawing.Point(419, 12)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(115, 34)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Appearance.Options.UseFont = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(419, 52)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(115, 34)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'radioAutomatic
        '
        Me.radioAutomatic.EditValue = True
        Me.radioAutomatic.Location = New System.Drawing.Point(14, 59)
        Me.radioAutomatic.Name = "radioAutomatic"
        Me.radioAutomatic.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radioAutomatic.Properties.Appearance.Options.UseFont = True
        Me.radioAutomatic.Properties.Caption = "Check for updates automatically"
        Me.radioAutomatic.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.radioAutomatic.Properties.RadioGroupIndex = 1
        Me.radioAutomatic.Size = New System.Drawing.Size(399, 21)
        Me.radioAutomatic.TabIndex = 6
        '
        'radioNotAutomatic
        '
        Me.radioNotAutomatic.Location = New System.Drawing.Point(12, 86)
        Me.radioNotAutomatic.Name = "radioNotAutomatic"
        Me.radioNotAutomatic.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radioNotAutomatic.Properties.Appearance.Options.UseFont = True
        Me.radioNotAutomatic.Properties.Caption = "Do not check for updates automatically"
        Me.radioNotAutomatic.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.radioNotAutomatic.Properties.RadioGroupIndex = 1
        Me.radioNotAutomatic.Size = New System.Drawing.Size(401, 21)
        Me.radioNotAutomatic.TabIndex = 7
        Me.radioNotAutomatic.TabStop = False
        '
        'chkUpdateReminder
        '
        Me.chkUpdateReminder.Location = New System.Drawing.Point(38, 113)
        Me.chkUpdateReminder.Name = "chkUpdateReminder"
        Me.chkUpdateReminder.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUpdateReminder.Properties.Appearance.Options.UseFont = True
        Me.chkUpdateReminder.Properties.Caption = "Remind me periodically to check for updates manually"
        Me.chkUpdateReminder.Size = New System.Drawing.Size(496, 21)
        Me.chkUpdateReminder.TabIndex = 8
        '
        'dlgUpdateOptions
        '
        Me.AcceptButton = Me.btnOK
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(546, 157)
        Me.Controls.Add(Me.chkUpdateReminder)
        Me.Controls.Add(Me.radioNotAutomatic)
        Me.Controls.Add(Me.radioAutomatic)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblUpdateText)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = True
        Me.myHelpProvider.SetHelpKeyword(Me, "updates/index.html")
        Me.myHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgUpdateOptions"
        Me.myHelpProvider.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Update Options"
        CType(Me.radioAutomatic.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.radioNotAutomatic.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUpdateReminder.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblUpdateText As Label
    Friend WithEvents btnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents myHelpProvider As HelpProvider
    Friend WithEvents radioAutomatic As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents radioNotAutomatic As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkUpdateReminder As DevExpress.XtraEditors.CheckEdit
End Class
