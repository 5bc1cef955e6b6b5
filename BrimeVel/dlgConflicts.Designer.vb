<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgConflicts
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
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblHeading = New System.Windows.Forms.Label()
        Me.lstConflicts = New System.Windows.Forms.ListView()
        Me.colParty = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnOK = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(12, 9)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(456, 25)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Possible Conflict of Interest"
        '
        'lblHeading
        '
        Me.lblHeading.Location = New System.Drawing.Point(12, 38)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(456, 36)
        Me.lblHeading.TabIndex = 1
        Me.lblHeading.Text = "These parties share the same name/SSN/taxID:"
        '
        'lstConflicts
        '
        Me.lstConflicts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstConflicts.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colParty})
        Me.lstConflicts.FullRowSelect = True
        Me.lstConflicts.HideSelection = False
        Me.lstConflicts.Location = New System.Drawing.Point(12, 80)
        Me.lstConflicts.Name = "lstConflicts"
        Me.lstConflicts.Size = New System.Drawing.Size(456, 180)
        Me.lstConflicts.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lstConflicts.TabIndex = 2
        Me.lstConflicts.UseCompatibleStateImageBehavior = False
        Me.lstConflicts.View = System.Windows.Forms.View.Details
        '
        'colParty
        '
        Me.colParty.Text = "Party"
        Me.colParty.Width = 430
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(372, 270)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(96, 32)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        '
        'dlgConflicts
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.btnOK
        Me.ClientSize = New System.Drawing.Size(480, 314)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lstConflicts)
        Me.Controls.Add(Me.lblHeading)
        Me.Controls.Add(Me.lblTitle)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinimizeBox = False
        Me.Name = "dlgConflicts"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Conflict of Interest"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblHeading As Label
    Friend WithEvents lstConflicts As ListView
    Friend WithEvents colParty As ColumnHeader
    Friend WithEvents btnOK As DevExpress.XtraEditors.SimpleButton
End Class
