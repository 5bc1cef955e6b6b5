<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdated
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUpdated))
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.lstUpdated = New DevExpress.XtraEditors.ListBoxControl()
        Me.btnOK = New DevExpress.XtraEditors.SimpleButton()
        Me.lnkHistory = New System.Windows.Forms.LinkLabel()
        CType(Me.lstUpdated, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Location = New System.Drawing.Point(13, 13)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(248, 14)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "These are the files which were just updated:"
        '
        'lstUpdated
        '
        Me.lstUpdated.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstUpdated.Location = New System.Drawing.Point(13, 34)
        Me.lstUpdated.Name = "lstUpdated"
        Me.lstUpdated.Size = New System.Drawing.Size(642, 279)
        Me.lstUpdated.SortOrder = System.Windows.Forms.SortOrder.Ascending
        Me.lstUpdated.TabIndex = 1
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(580, 319)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'lnkHistory
        '
        Me.lnkHistory.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkHistory.AutoSize = True
        Me.lnkHistory.Location = New System.Drawing.Point(12, 329)
        Me.lnkHistory.Name = "lnkHistory"
        Me.lnkHistory.Size = New System.Drawing.Size(261, 13)
        Me.lnkHistory.TabIndex = 3
        Me.lnkHistory.TabStop = True
        Me.lnkHistory.Text = "To see files that were updated previously, click here."
        '
        'frmUpdated
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(667, 354)
        Me.Controls.Add(Me.lnkHistory)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lstUpdated)
        Me.Controls.Add(Me.LabelControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmUpdated"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Updated Files"
        CType(Me.lstUpdated, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lstUpdated As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents btnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lnkHistory As System.Windows.Forms.LinkLabel
End Class
