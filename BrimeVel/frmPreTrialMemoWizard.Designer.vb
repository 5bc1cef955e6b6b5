<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPreTrialMemoWizard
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
        Me.PreTrialWizard = New DevExpress.XtraWizard.WizardControl()
        Me.WizardPageIssues = New DevExpress.XtraWizard.WelcomeWizardPage()
        Me.WizardPageTrial = New DevExpress.XtraWizard.WizardPage()
        Me.WizardPageOther = New DevExpress.XtraWizard.CompletionWizardPage()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtStipulatedFacts = New DevExpress.XtraEditors.MemoEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtContestedIssues = New DevExpress.XtraEditors.MemoEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.txtLegalIssues = New DevExpress.XtraEditors.MemoEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.txtWitnesses = New DevExpress.XtraEditors.MemoEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.txtExperts = New DevExpress.XtraEditors.MemoEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.txtExhibits = New DevExpress.XtraEditors.MemoEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.txtDiscovery = New DevExpress.XtraEditors.MemoEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.txtPendingMotions = New DevExpress.XtraEditors.MemoEdit()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.txtSettlement = New DevExpress.XtraEditors.MemoEdit()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.txtTrialLength = New DevExpress.XtraEditors.MemoEdit()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.txtOtherMatters = New DevExpress.XtraEditors.MemoEdit()
        Me.tipWizard = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.PreTrialWizard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PreTrialWizard.SuspendLayout()
        Me.WizardPageIssues.SuspendLayout()
        Me.WizardPageTrial.SuspendLayout()
        Me.WizardPageOther.SuspendLayout()
        CType(Me.txtStipulatedFacts.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContestedIssues.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLegalIssues.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWitnesses.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExperts.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExhibits.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDiscovery.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPendingMotions.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSettlement.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTrialLength.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOtherMatters.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PreTrialWizard
        '
        Me.PreTrialWizard.Controls.Add(Me.WizardPageIssues)
        Me.PreTrialWizard.Controls.Add(Me.WizardPageTrial)
        Me.PreTrialWizard.Controls.Add(Me.WizardPageOther)
        Me.PreTrialWizard.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PreTrialWizard.Location = New System.Drawing.Point(0, 0)
        Me.PreTrialWizard.Name = "PreTrialWizard"
        Me.PreTrialWizard.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.WizardPageIssues, Me.WizardPageTrial, Me.WizardPageOther})
        Me.PreTrialWizard.Size = New System.Drawing.Size(751, 576)
        Me.PreTrialWizard.Text = "Pre-Trial Memorandum - MA/Divorce and Family Law"
        Me.PreTrialWizard.UseCancelButton = False
        Me.PreTrialWizard.WizardStyle = DevExpress.XtraWizard.WizardStyle.WizardAero
        '
        'WizardPageIssues
        '
        Me.WizardPageIssues.Controls.Add(Me.LabelControl1)
        Me.WizardPageIssues.Controls.Add(Me.txtStipulatedFacts)
        Me.WizardPageIssues.Controls.Add(Me.LabelControl2)
        Me.WizardPageIssues.Controls.Add(Me.txtContestedIssues)
        Me.WizardPageIssues.Controls.Add(Me.LabelControl3)
        Me.WizardPageIssues.Controls.Add(Me.txtLegalIssues)
        Me.WizardPageIssues.Name = "WizardPageIssues"
        Me.WizardPageIssues.Size = New System.Drawing.Size(751, 464)
        Me.WizardPageIssues.Text = "Facts and issues"
        '
        'WizardPageTrial
        '
        Me.WizardPageTrial.Controls.Add(Me.LabelControl4)
        Me.WizardPageTrial.Controls.Add(Me.txtWitnesses)
        Me.WizardPageTrial.Controls.Add(Me.LabelControl5)
        Me.WizardPageTrial.Controls.Add(Me.txtExperts)
        Me.WizardPageTrial.Controls.Add(Me.LabelControl6)
        Me.WizardPageTrial.Controls.Add(Me.txtExhibits)
        Me.WizardPageTrial.Name = "WizardPageTrial"
        Me.WizardPageTrial.Size = New System.Drawing.Size(751, 464)
        Me.WizardPageTrial.Text = "Witnesses and exhibits"
        '
        'WizardPageOther
        '
        Me.WizardPageOther.Controls.Add(Me.LabelControl7)
        Me.WizardPageOther.Controls.Add(Me.txtDiscovery)
        Me.WizardPageOther.Controls.Add(Me.LabelControl8)
        Me.WizardPageOther.Controls.Add(Me.txtPendingMotions)
        Me.WizardPageOther.Controls.Add(Me.LabelControl9)
        Me.WizardPageOther.Controls.Add(Me.txtSettlement)
        Me.WizardPageOther.Controls.Add(Me.LabelControl10)
        Me.WizardPageOther.Controls.Add(Me.txtTrialLength)
        Me.WizardPageOther.Controls.Add(Me.LabelControl11)
        Me.WizardPageOther.Controls.Add(Me.txtOtherMatters)
        Me.WizardPageOther.Name = "WizardPageOther"
        Me.WizardPageOther.Size = New System.Drawing.Size(751, 464)
        Me.WizardPageOther.Text = "Discovery, settlement and other matters"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(12, 6)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(700, 15)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Facts agreed upon by the parties (stipulations):"
        '
        'txtStipulatedFacts
        '
        Me.txtStipulatedFacts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtStipulatedFacts.Location = New System.Drawing.Point(12, 24)
        Me.txtStipulatedFacts.Name = "txtStipulatedFacts"
        Me.txtStipulatedFacts.Size = New System.Drawing.Size(715, 126)
        Me.txtStipulatedFacts.TabIndex = 1
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(12, 158)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(700, 15)
        Me.LabelControl2.TabIndex = 2
        Me.LabelControl2.Text = "Contested issues of fact:"
        '
        'txtContestedIssues
        '
        Me.txtContestedIssues.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtContestedIssues.Location = New System.Drawing.Point(12, 176)
        Me.txtContestedIssues.Name = "txtContestedIssues"
        Me.txtContestedIssues.Size = New System.Drawing.Size(715, 126)
        Me.txtContestedIssues.TabIndex = 3
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(12, 310)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(700, 15)
        Me.LabelControl3.TabIndex = 4
        Me.LabelControl3.Text = "Contested issues of law:"
        '
        'txtLegalIssues
        '
        Me.txtLegalIssues.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLegalIssues.Location = New System.Drawing.Point(12, 328)
        Me.txtLegalIssues.Name = "txtLegalIssues"
        Me.txtLegalIssues.Size = New System.Drawing.Size(715, 126)
        Me.txtLegalIssues.TabIndex = 5
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(12, 6)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(700, 15)
        Me.LabelControl4.TabIndex = 0
        Me.LabelControl4.Text = "Witnesses expected to testify (names and addresses):"
        '
        'txtWitnesses
        '
        Me.txtWitnesses.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWitnesses.Location = New System.Drawing.Point(12, 24)
        Me.txtWitnesses.Name = "txtWitnesses"
        Me.txtWitnesses.Size = New System.Drawing.Size(715, 126)
        Me.txtWitnesses.TabIndex = 1
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(12, 158)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(700, 15)
        Me.LabelControl5.TabIndex = 2
        Me.LabelControl5.Text = "Expert witnesses and the subject of their testimony:"
        '
        'txtExperts
        '
        Me.txtExperts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtExperts.Location = New System.Drawing.Point(12, 176)
        Me.txtExperts.Name = "txtExperts"
        Me.txtExperts.Size = New System.Drawing.Size(715, 126)
        Me.txtExperts.TabIndex = 3
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(12, 310)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(700, 15)
        Me.LabelControl6.TabIndex = 4
        Me.LabelControl6.Text = "Exhibits to be offered at trial:"
        '
        'txtExhibits
        '
        Me.txtExhibits.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtExhibits.Location = New System.Drawing.Point(12, 328)
        Me.txtExhibits.Name = "txtExhibits"
        Me.txtExhibits.Size = New System.Drawing.Size(715, 126)
        Me.txtExhibits.TabIndex = 5
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(12, 6)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(700, 15)
        Me.LabelControl7.TabIndex = 0
        Me.LabelControl7.Text = "Status of discovery:"
        '
        'txtDiscovery
        '
        Me.txtDiscovery.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDiscovery.Location = New System.Drawing.Point(12, 24)
        Me.txtDiscovery.Name = "txtDiscovery"
        Me.txtDiscovery.Size = New System.Drawing.Size(715, 65)
        Me.txtDiscovery.TabIndex = 1
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(12, 97)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(700, 15)
        Me.LabelControl8.TabIndex = 2
        Me.LabelControl8.Text = "Pending motions:"
        '
        'txtPendingMotions
        '
        Me.txtPendingMotions.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPendingMotions.Location = New System.Drawing.Point(12, 115)
        Me.txtPendingMotions.Name = "txtPendingMotions"
        Me.txtPendingMotions.Size = New System.Drawing.Size(715, 65)
        Me.txtPendingMotions.TabIndex = 3
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(12, 188)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(700, 15)
        Me.LabelControl9.TabIndex = 4
        Me.LabelControl9.Text = "Proposals for settlement:"
        '
        'txtSettlement
        '
        Me.txtSettlement.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSettlement.Location = New System.Drawing.Point(12, 206)
        Me.txtSettlement.Name = "txtSettlement"
        Me.txtSettlement.Size = New System.Drawing.Size(715, 65)
        Me.txtSettlement.TabIndex = 5
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(12, 279)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(700, 15)
        Me.LabelControl10.TabIndex = 6
        Me.LabelControl10.Text = "Estimated length of trial:"
        '
        'txtTrialLength
        '
        Me.txtTrialLength.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTrialLength.Location = New System.Drawing.Point(12, 297)
        Me.txtTrialLength.Name = "txtTrialLength"
        Me.txtTrialLength.Size = New System.Drawing.Size(715, 65)
        Me.txtTrialLength.TabIndex = 7
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(12, 370)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(700, 15)
        Me.LabelControl11.TabIndex = 8
        Me.LabelControl11.Text = "Other matters:"
        '
        'txtOtherMatters
        '
        Me.txtOtherMatters.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOtherMatters.Location = New System.Drawing.Point(12, 388)
        Me.txtOtherMatters.Name = "txtOtherMatters"
        Me.txtOtherMatters.Size = New System.Drawing.Size(715, 65)
        Me.txtOtherMatters.TabIndex = 9
        '
        'frmPreTrialMemoWizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(751, 576)
        Me.Controls.Add(Me.PreTrialWizard)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPreTrialMemoWizard"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Pre-Trial Memorandum"
        CType(Me.txtStipulatedFacts.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContestedIssues.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLegalIssues.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWitnesses.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExperts.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExhibits.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDiscovery.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPendingMotions.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSettlement.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTrialLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOtherMatters.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardPageIssues.ResumeLayout(False)
        Me.WizardPageTrial.ResumeLayout(False)
        Me.WizardPageOther.ResumeLayout(False)
        CType(Me.PreTrialWizard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PreTrialWizard.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PreTrialWizard As DevExpress.XtraWizard.WizardControl
    Friend WithEvents WizardPageIssues As DevExpress.XtraWizard.WelcomeWizardPage
    Friend WithEvents WizardPageTrial As DevExpress.XtraWizard.WizardPage
    Friend WithEvents WizardPageOther As DevExpress.XtraWizard.CompletionWizardPage
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtStipulatedFacts As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtContestedIssues As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtLegalIssues As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtWitnesses As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtExperts As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtExhibits As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDiscovery As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPendingMotions As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSettlement As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTrialLength As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtOtherMatters As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents tipWizard As System.Windows.Forms.ToolTip
End Class
