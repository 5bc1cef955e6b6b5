<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgOpenBlankDoc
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgOpenBlankDoc))
        Me.splitCommandLink = New System.Windows.Forms.SplitContainer()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.linkOpenTemp = New Vista_Api.CommandLink()
        Me.lblSubTitle = New System.Windows.Forms.Label()
        Me.linkSaveAndOpen = New Vista_Api.CommandLink()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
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
        Me.splitCommandLink.Size = New System.Drawing.Size(409, 309)
        Me.splitCommandLink.SplitterDistance = 258
        Me.splitCommandLink.SplitterWidth = 1
        Me.splitCommandLink.TabIndex = 2
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 26.54639!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 73.45361!))
        Me.TableLayoutPanel2.Controls.Add(Me.PictureBox1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.linkOpenTemp, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.lblSubTitle, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.linkSaveAndOpen, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.lblTitle, 1, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.Padding = New System.Windows.Forms.Padding(2)
        Me.TableLayoutPanel2.RowCount = 4
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 34.17722!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 65.82278!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 84.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 89.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(409, 258)
        Me.TableLayoutPanel2.TabIndex = 4
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.BrimeVel.My.Resources.Resources.questionmark_blue
        Me.PictureBox1.Location = New System.Drawing.Point(5, 4)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.TableLayoutPanel2.SetRowSpan(Me.PictureBox1, 2)
        Me.PictureBox1.Size = New System.Drawing.Size(97, 76)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'linkOpenTemp
        '
        Me.linkOpenTemp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.linkOpenTemp.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel2.SetColumnSpan(Me.linkOpenTemp, 2)
        Me.linkOpenTemp.Description = "I just want to look at this document quickly or print it out without saving it."
        Me.linkOpenTemp.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.linkOpenTemp.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linkOpenTemp.Location = New System.Drawing.Point(5, 168)
        Me.linkOpenTemp.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.linkOpenTemp.Name = "linkOpenTemp"
        Me.linkOpenTemp.Size = New System.Drawing.Size(399, 78)
        Me.linkOpenTemp.TabIndex = 3
        Me.linkOpenTemp.TabStop = False
        Me.linkOpenTemp.Text = "Open without saving"
        Me.linkOpenTemp.UseVisualStyleBackColor = True
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSubTitle.AutoSize = True
        Me.lblSubTitle.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubTitle.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblSubTitle.Location = New System.Drawing.Point(112, 29)
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Size = New System.Drawing.Size(292, 17)
        Me.lblSubTitle.TabIndex = 1
        Me.lblSubTitle.Text = "How would you like to open this document?"
        '
        'linkSaveAndOpen
        '
        Me.linkSaveAndOpen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.linkSaveAndOpen.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel2.SetColumnSpan(Me.linkSaveAndOpen, 2)
        Me.linkSaveAndOpen.Description = "I'm going to fill this document out and save it. (This is recommended.)"
        Me.linkSaveAndOpen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.linkSaveAndOpen.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linkSaveAndOpen.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.linkSaveAndOpen.Location = New System.Drawing.Point(5, 84)
        Me.linkSaveAndOpen.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.linkSaveAndOpen.Name = "linkSaveAndOpen"
        Me.linkSaveAndOpen.Size = New System.Drawing.Size(399, 78)
        Me.linkSaveAndOpen.TabIndex = 2
        Me.linkSaveAndOpen.TabStop = False
        Me.linkSaveAndOpen.Text = "Save and open"
        Me.linkSaveAndOpen.UseVisualStyleBackColor = True
        '
        'lblTitle
        '
        Me.lblTitle.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Franklin Gothic Medium", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblTitle.Location = New System.Drawing.Point(112, 2)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(292, 26)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Open a Blank Document"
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
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(409, 50)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnCancel.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Appearance.Options.UseFont = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(305, 10)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(101, 29)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        '
        'dlgOpenBlankDoc
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(409, 309)
        Me.Controls.Add(Me.splitCommandLink)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgOpenBlankDoc"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Open Blank Document"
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
    Friend WithEvents linkOpenTemp As Vista_Api.CommandLink
    Friend WithEvents linkSaveAndOpen As Vista_Api.CommandLink
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
End Class
