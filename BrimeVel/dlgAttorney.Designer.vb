<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgAttorney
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgAttorney))
        Me.lblEmailOptional = New System.Windows.Forms.Label()
        Me.lblAttorneyEmail = New System.Windows.Forms.Label()
        Me.lblAttorneyBBO = New System.Windows.Forms.Label()
        Me.lblAttorneyName = New System.Windows.Forms.Label()
        Me.txtAttorneyEmail = New System.Windows.Forms.TextBox()
        Me.txtAttorneyBBO = New System.Windows.Forms.TextBox()
        Me.txtAttorneyName = New System.Windows.Forms.TextBox()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton()
        Me.myHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.tipAttorney = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'lblEmailOptional
        '
        Me.lblEmailOptional.AutoSize = True
        Me.lblEmailOptional.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmailOptional.Location = New System.Drawing.Point(106, 90)
        Me.lblEmailOptional.Name = "lblEmailOptional"
        Me.lblEmailOptional.Size = New System.Drawing.Size(59, 13)
        Me.lblEmailOptional.TabIndex = 14
        Me.lblEmailOptional.Text = "(Optional)"
        '
        'lblAttorneyEmail
        '
        Me.lblAttorneyEmail.AutoSize = True
        Me.lblAttorneyEmail.Location = New System.Drawing.Point(12, 67)
        Me.lblAttorneyEmail.Name = "lblAttorneyEmail"
        Me.lblAttorneyEmail.Size = New System.Drawing.Size(82, 15)
        Me.lblAttorneyEmail.TabIndex = 12
        Me.lblAttorneyEmail.Text = "Email address:"
        '
        'lblAttorneyBBO
        '
        Me.lblAttorneyBBO.AutoSize = True
        Me.lblAttorneyBBO.Location = New System.Drawing.Point(12, 38)
        Me.lblAttorneyBBO.Name = "lblAttorneyBBO"
        Me.lblAttorneyBBO.Size = New System.Drawing.Size(88, 15)
        Me.lblAttorneyBBO.TabIndex = 10
        Me.lblAttorneyBBO.Text = "Attorney/Bar #:"
        '
        'lblAttorneyName
        '
        Me.lblAttorneyName.AutoSize = True
        Me.lblAttorneyName.Location = New System.Drawing.Point(12, 9)
        Me.lblAttorneyName.Name = "lblAttorneyName"
        Me.lblAttorneyName.Size = New System.Drawing.Size(91, 15)
        Me.lblAttorneyName.TabIndex = 8
        Me.lblAttorneyName.Text = "Attorney Name:"
        '
        'txtAttorneyEmail
        '
        Me.txtAttorneyEmail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAttorneyEmail.Location = New System.Drawing.Point(109, 64)
        Me.txtAttorneyEmail.Name = "txtAttorneyEmail"
        Me.txtAttorneyEmail.Size = New System.Drawing.Size(320, 23)
        Me.txtAttorneyEmail.TabIndex = 13
        '
        'txtAttorneyBBO
        '
        Me.txtAttorneyBBO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAttorneyBBO.Location = New System.Drawing.Point(109, 35)
        Me.txtAttorneyBBO.Name = "txtAttorneyBBO"
        Me.txtAttorneyBBO.Size = New System.Drawing.Size(320, 23)
        Me.txtAttorneyBBO.TabIndex = 11
        '
        'txtAttorneyName
        '
        Me.txtAttorneyName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAttorneyName.Location = New System.Drawing.Point(109, 6)
        Me.txtAttorneyName.Name = "txtAttorneyName"
        Me.txtAttorneyName.Size = New System.Drawing.Size(320, 23)
        Me.txtAttorneyName.TabIndex = 9
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Appearance.Options.UseFont = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(326, 106)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(103, 32)
        Me.btnCancel.TabIndex = 15
        Me.btnCancel.Text = "Cancel"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Appearance.Options.UseFont = True
        Me.btnSave.Location = New System.Drawing.Point(217, 106)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(103, 32)
        Me.btnSave.TabIndex = 16
        Me.btnSave.Text = "Save"
        '
        'tipAttorney
        '
        Me.tipAttorney.IsBalloon = True
        '
        'dlgAttorney
        '
        Me.AcceptButton = Me.btnSave
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(441, 150)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblEmailOptional)
        Me.Controls.Add(Me.lblAttorneyEmail)
        Me.Controls.Add(Me.lblAttorneyBBO)
        Me.Controls.Add(Me.lblAttorneyName)
        Me.Controls.Add(Me.txtAttorneyEmail)
        Me.Controls.Add(Me.txtAttorneyBBO)
        Me.Controls.Add(Me.txtAttorneyName)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = True
        Me.myHelpProvider.SetHelpKeyword(Me, "using-branobex/managing-your-firm.html")
        Me.myHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgAttorney"
        Me.myHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Edit Attorney"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblEmailOptional As Label
    Friend WithEvents lblAttorneyEmail As Label
    Friend WithEvents lblAttorneyBBO As Label
    Friend WithEvents lblAttorneyName As Label
    Friend WithEvents txtAttorneyEmail As TextBox
    Friend WithEvents txtAttorneyBBO As TextBox
    Friend WithEvents txtAttorneyName As TextBox
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents myHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents tipAttorney As System.Windows.Forms.ToolTip
End Class
