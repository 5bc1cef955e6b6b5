<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgActivationReminder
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
    components = New ComponentModel.Container
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgActivationReminder))
    Me.splitCommandLink = New System.Windows.Forms.SplitContainer
    Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
    Me.PictureBox1 = New System.Windows.Forms.PictureBox
    Me.linkActivateLater = New Vista_Api.CommandLink
    Me.linkActivateNow = New Vista_Api.CommandLink
    Me.lblTitle = New System.Windows.Forms.Label
    Me.lblSubTitle = New System.Windows.Forms.Label
    Me.lblExplanation = New System.Windows.Forms.Label
    Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
    Me.btnCancel = New DevExpress.XtraEditors.SimpleButton
    Me.tipActivationReminder = New System.Windows.Forms.ToolTip(Me.components)
    Me.myHelpProvider = New System.Windows.Forms.HelpProvider
    CType(Me.splitCommandLink, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.splitCommandLink.Panel1.SuspendLayout()
    Me.splitCommandLink.Panel2.SuspendLayout()
    Me.splitCommandLink.SuspendLayout()
    Me.TableLayoutPanel2.SuspendLayout()
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.TableLayoutPanel1.SuspendLayout()
    Me.SuspendLayout()
    '
    'splitCommandLink
    '
    Me.splitCommandLink.Dock = System.Windows.Forms.DockStyle.Fill
    Me.splitCommandLink.IsSplitterFixed = True
    Me.splitCommandLink.Location = New System.Drawing.Point(0, 0)
    Me.splitCommandLink.Name = "splitCommandLink"
    Me.splitCommandLink.Orientation = System.Windows.Forms.Orientation.Horizontal
    '
    'splitCommandLink.Panel1
    '
    Me.splitCommandLink.Panel1.BackColor = System.Drawing.Color.White
    Me.splitCommandLink.Panel1.Controls.Add(Me.TableLayoutPanel2)
    '
    'splitCommandLink.Panel2
    '
    Me.splitCommandLink.Panel2.Controls.Add(Me.TableLayoutPanel1)
    Me.splitCommandLink.Size = New System.Drawing.Size(428, 338)
    Me.splitCommandLink.SplitterDistance = 285
    Me.splitCommandLink.SplitterWidth = 1
    Me.splitCommandLink.TabIndex = 1
    '
    'TableLayoutPanel2
    '
    Me.TableLayoutPanel2.ColumnCount = 2
    Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.46729!))
    Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 74.53271!))
    Me.TableLayoutPanel2.Controls.Add(Me.PictureBox1, 0, 0)
    Me.TableLayoutPanel2.Controls.Add(Me.linkActivateLater, 0, 4)
    Me.TableLayoutPanel2.Controls.Add(Me.linkActivateNow, 0, 3)
    Me.TableLayoutPanel2.Controls.Add(Me.lblTitle, 1, 0)
    Me.TableLayoutPanel2.Controls.Add(Me.lblSubTitle, 1, 1)
    Me.TableLayoutPanel2.Controls.Add(Me.lblExplanation, 0, 2)
    Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
    Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
    Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
    Me.TableLayoutPanel2.RowCount = 5
    Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 53.33333!))
    Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 46.66667!))
    Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
    Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 77.0!))
    Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 72.0!))
    Me.TableLayoutPanel2.Size = New System.Drawing.Size(428, 285)
    Me.TableLayoutPanel2.TabIndex = 5
    '
    'PictureBox1
    '
    Me.PictureBox1.Image = My.Resources.Resources.questionmark_blue
    Me.PictureBox1.Location = New System.Drawing.Point(3, 2)
    Me.PictureBox1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.PictureBox1.Name = "PictureBox1"
    Me.TableLayoutPanel2.SetRowSpan(Me.PictureBox1, 2)
    Me.PictureBox1.Size = New System.Drawing.Size(102, 56)
    Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.PictureBox1.TabIndex = 0
    Me.PictureBox1.TabStop = False
    '
    'linkActivateLater
    '
    Me.linkActivateLater.BackColor = System.Drawing.Color.White
    Me.TableLayoutPanel2.SetColumnSpan(Me.linkActivateLater, 2)
    Me.linkActivateLater.Description = "Click here if you don't want to activate TurboLaw right now."
    Me.linkActivateLater.Dock = System.Windows.Forms.DockStyle.Fill
    Me.linkActivateLater.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.myHelpProvider.SetHelpKeyword(Me.linkActivateLater, "")
    Me.myHelpProvider.SetHelpNavigator(Me.linkActivateLater, System.Windows.Forms.HelpNavigator.Topic)
    Me.myHelpProvider.SetHelpString(Me.linkActivateLater, "Click this button if you don't want to register now.")
    Me.linkActivateLater.Location = New System.Drawing.Point(3, 214)
    Me.linkActivateLater.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.linkActivateLater.Name = "linkActivateLater"
    Me.myHelpProvider.SetShowHelp(Me.linkActivateLater, True)
    Me.linkActivateLater.Size = New System.Drawing.Size(422, 69)
    Me.linkActivateLater.TabIndex = 3
    Me.linkActivateLater.TabStop = False
    Me.linkActivateLater.Text = "I'll activate later"
    Me.tipActivationReminder.SetToolTip(Me.linkActivateLater, "Select this option if you would rather register at a later time.")
    Me.linkActivateLater.UseVisualStyleBackColor = True
    '
    'linkActivateNow
    '
    Me.linkActivateNow.BackColor = System.Drawing.Color.White
    Me.TableLayoutPanel2.SetColumnSpan(Me.linkActivateNow, 2)
    Me.linkActivateNow.Description = "Click here if you have a license for TurboLaw and want to activate it now."
    Me.linkActivateNow.Dock = System.Windows.Forms.DockStyle.Fill
    Me.linkActivateNow.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.myHelpProvider.SetHelpKeyword(Me.linkActivateNow, "")
    Me.myHelpProvider.SetHelpNavigator(Me.linkActivateNow, System.Windows.Forms.HelpNavigator.Topic)
    Me.myHelpProvider.SetHelpString(Me.linkActivateNow, "Click this button if you want to activate your license now.")
    Me.linkActivateNow.ImageAlign = System.Drawing.ContentAlignment.BottomRight
    Me.linkActivateNow.Location = New System.Drawing.Point(3, 137)
    Me.linkActivateNow.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.linkActivateNow.Name = "linkActivateNow"
    Me.myHelpProvider.SetShowHelp(Me.linkActivateNow, True)
    Me.linkActivateNow.Size = New System.Drawing.Size(422, 73)
    Me.linkActivateNow.TabIndex = 2
    Me.linkActivateNow.TabStop = False
    Me.linkActivateNow.Text = "I want to activate now"
    Me.tipActivationReminder.SetToolTip(Me.linkActivateNow, "Select this option if you want to register TurboLaw now.")
    Me.linkActivateNow.UseVisualStyleBackColor = True
    '
    'lblTitle
    '
    Me.lblTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.lblTitle.AutoSize = True
    Me.lblTitle.Font = New System.Drawing.Font("Franklin Gothic Medium", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblTitle.ForeColor = System.Drawing.Color.MidnightBlue
    Me.lblTitle.Location = New System.Drawing.Point(112, 0)
    Me.lblTitle.Name = "lblTitle"
    Me.lblTitle.Size = New System.Drawing.Size(313, 26)
    Me.lblTitle.TabIndex = 0
    Me.lblTitle.Text = "Activation Reminder"
    '
    'lblSubTitle
    '
    Me.lblSubTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.lblSubTitle.AutoSize = True
    Me.lblSubTitle.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblSubTitle.ForeColor = System.Drawing.Color.MidnightBlue
    Me.lblSubTitle.Location = New System.Drawing.Point(112, 32)
    Me.lblSubTitle.Name = "lblSubTitle"
    Me.lblSubTitle.Size = New System.Drawing.Size(313, 17)
    Me.lblSubTitle.TabIndex = 1
    Me.lblSubTitle.Text = "TurboLaw has not been activated yet."
    '
    'lblExplanation
    '
    Me.lblExplanation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.TableLayoutPanel2.SetColumnSpan(Me.lblExplanation, 2)
    Me.lblExplanation.ForeColor = System.Drawing.Color.MidnightBlue
    Me.lblExplanation.Location = New System.Drawing.Point(3, 60)
    Me.lblExplanation.Name = "lblExplanation"
    Me.lblExplanation.Size = New System.Drawing.Size(422, 75)
    Me.lblExplanation.TabIndex = 4
    Me.lblExplanation.Text = resources.GetString("lblExplanation.Text")
    '
    'TableLayoutPanel1
    '
    Me.TableLayoutPanel1.ColumnCount = 1
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
    Me.TableLayoutPanel1.Controls.Add(Me.btnCancel, 0, 0)
    Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
    Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
    Me.TableLayoutPanel1.RowCount = 1
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
    Me.TableLayoutPanel1.Size = New System.Drawing.Size(428, 52)
    Me.TableLayoutPanel1.TabIndex = 2
    '
    'btnCancel
    '
    Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.Right
    Me.btnCancel.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnCancel.Appearance.Options.UseFont = True
    Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.myHelpProvider.SetHelpString(Me.btnCancel, "Clicking this button closes this window without creating anything.")
    Me.btnCancel.Location = New System.Drawing.Point(338, 13)
    Me.btnCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.btnCancel.Name = "btnCancel"
    Me.myHelpProvider.SetShowHelp(Me.btnCancel, True)
    Me.btnCancel.Size = New System.Drawing.Size(87, 25)
    Me.btnCancel.TabIndex = 1
    Me.btnCancel.Text = "Cancel"
    '
    'myHelpProvider
    '
    Me.myHelpProvider.HelpNamespace = "C:\Documents and Settings\Belvabex\My Documents\Visual Studio 2005\Projects\TurboLa" & _
        "w Billing\TurboLawBilling\TurboLawBilling.chm"
    '
    'dlgActivationReminder
    '
    Me.Appearance.Options.UseFont = True
    Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
    Me.CancelButton = Me.btnCancel
    Me.ClientSize = New System.Drawing.Size(428, 338)
    Me.Controls.Add(Me.splitCommandLink)
    Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.HelpButton = True
    Me.myHelpProvider.SetHelpKeyword(Me, "registration.html")
    Me.myHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "dlgActivationReminder"
    Me.myHelpProvider.SetShowHelp(Me, True)
    Me.ShowIcon = False
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Activation Reminder"
    Me.splitCommandLink.Panel1.ResumeLayout(False)
    Me.splitCommandLink.Panel2.ResumeLayout(False)
    CType(Me.splitCommandLink, System.ComponentModel.ISupportInitialize).EndInit()
    Me.splitCommandLink.ResumeLayout(False)
    Me.TableLayoutPanel2.ResumeLayout(False)
    Me.TableLayoutPanel2.PerformLayout()
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TableLayoutPanel1.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub

  Friend WithEvents splitCommandLink As System.Windows.Forms.SplitContainer
  Friend WithEvents lblSubTitle As System.Windows.Forms.Label
  Friend WithEvents linkActivateLater As Vista_Api.CommandLink
  Friend WithEvents myHelpProvider As System.Windows.Forms.HelpProvider
  Friend WithEvents tipActivationReminder As System.Windows.Forms.ToolTip
  Friend WithEvents linkActivateNow As Vista_Api.CommandLink
  Friend WithEvents lblTitle As System.Windows.Forms.Label
  Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
  Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
  Friend WithEvents lblExplanation As System.Windows.Forms.Label
  Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
  Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
End Class
