<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgReminder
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgReminder))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblReminder = New System.Windows.Forms.Label()
        Me.lblRenewText = New System.Windows.Forms.Label()
        Me.linkBranoBex = New System.Windows.Forms.LinkLabel()
        Me.lblRemind1 = New System.Windows.Forms.Label()
        Me.cmbRemindInterval = New System.Windows.Forms.ComboBox()
        Me.lblRemind2 = New System.Windows.Forms.Label()
        Me.btnOK = New DevExpress.XtraEditors.SimpleButton()
        Me.picWarning = New System.Windows.Forms.PictureBox()
        CType(Me.picWarning, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(12, 9)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(327, 51)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Updates and Support" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Subscription Reminder"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblReminder
        '
        Me.lblReminder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblReminder.Location = New System.Drawing.Point(12, 76)
        Me.lblReminder.Name = "lblReminder"
        Me.lblReminder.Size = New System.Drawing.Size(327, 81)
        Me.lblReminder.TabIndex = 1
        Me.lblReminder.Text = "This is a reminder that your subscription for Updates and Support will expire in " & _
            "[x] days. If you wish to continue to receive updates, as well as technical suppor" & _
            "t, you must renew your subscription."
        '
        'lblRenewText
        '
        Me.lblRenewText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRenewText.Location = New System.Drawing.Point(12, 157)
        Me.lblRenewText.Name = "lblRenewText"
        Me.lblRenewText.Size = New System.Drawing.Size(327, 36)
        Me.lblRenewText.TabIndex = 2
        Me.lblRenewText.Text = "You can renew your subscription by calling BranoBex at (800) 555-0100 or by visit" & _
            "ing"
        Me.lblRenewText.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'linkBranoBex
        '
        Me.linkBranoBex.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.linkBranoBex.AutoSize = True
        Me.linkBranoBex.Location = New System.Drawing.Point(115, 193)
        Me.linkBranoBex.Name = "linkBranoBex"
        Me.linkBranoBex.Size = New System.Drawing.Size(117, 17)
        Me.linkBranoBex.TabIndex = 3
        Me.linkBranoBex.TabStop = True
        Me.linkBranoBex.Text = "www.productsite.example"
        '
        'lblRemind1
        '
        Me.lblRemind1.AutoSize = True
        Me.lblRemind1.Location = New System.Drawing.Point(67, 236)
        Me.lblRemind1.Name = "lblRemind1"
        Me.lblRemind1.Size = New System.Drawing.Size(124, 17)
        Me.lblRemind1.TabIndex = 4
        Me.lblRemind1.Text = "Remind me again in"
        '
        'cmbRemindInterval
        '
        Me.cmbRemindInterval.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRemindInterval.FormattingEnabled = True
        Me.cmbRemindInterval.Items.AddRange(New Object() {"1", "3", "5", "7", "14"})
        Me.cmbRemindInterval.Location = New System.Drawing.Point(197, 233)
        Me.cmbRemindInterval.Name = "cmbRemindInterval"
        Me.cmbRemindInterval.Size = New System.Drawing.Size(56, 25)
        Me.cmbRemindInterval.TabIndex = 5
        '
        'lblRemind2
        '
        Me.lblRemind2.AutoSize = True
        Me.lblRemind2.Location = New System.Drawing.Point(259, 236)
        Me.lblRemind2.Name = "lblRemind2"
        Me.lblRemind2.Size = New System.Drawing.Size(38, 17)
        Me.lblRemind2.TabIndex = 6
        Me.lblRemind2.Text = "days."
        '
        'btnOK
        '
        Me.btnOK.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnOK.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Appearance.Options.UseFont = True
        Me.btnOK.Location = New System.Drawing.Point(128, 286)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(94, 33)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "OK"
        '
        'picWarning
        '
        Me.picWarning.Image = My.Resources.Resources.alert_64
        Me.picWarning.Location = New System.Drawing.Point(12, 9)
        Me.picWarning.Name = "picWarning"
        Me.picWarning.Size = New System.Drawing.Size(64, 64)
        Me.picWarning.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWarning.TabIndex = 9
        Me.picWarning.TabStop = False
        Me.picWarning.Visible = False
        '
        'dlgReminder
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(351, 331)
        Me.Controls.Add(Me.picWarning)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblRemind2)
        Me.Controls.Add(Me.cmbRemindInterval)
        Me.Controls.Add(Me.lblRemind1)
        Me.Controls.Add(Me.linkBranoBex)
        Me.Controls.Add(Me.lblRenewText)
        Me.Controls.Add(Me.lblReminder)
        Me.Controls.Add(Me.lblTitle)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgReminder"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Updates & Support Subscription Reminder"
        CType(Me.picWarning, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblReminder As System.Windows.Forms.Label
    Friend WithEvents lblRenewText As System.Windows.Forms.Label
    Friend WithEvents linkBranoBex As System.Windows.Forms.LinkLabel
    Friend WithEvents lblRemind1 As System.Windows.Forms.Label
    Friend WithEvents cmbRemindInterval As System.Windows.Forms.ComboBox
    Friend WithEvents lblRemind2 As System.Windows.Forms.Label
    Friend WithEvents btnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents picWarning As System.Windows.Forms.PictureBox
End Class
