Imports System.Text

''' <summary>
''' Asks the questions of the MA Pre-Trial Memorandum before the document is merged. The answers
''' go to pre-trial-answers.txt in the user's application data folder, where
''' MADivorceMerge.MergePreTrialMemo reads them: a line with the bookmark name ("Wizard..."), then
''' the answer's lines, for each question. Cancel stops the document.
''' </summary>
Public Class frmPreTrialMemoWizard

    ''' <summary>The case the memorandum is for (set by the case documents window).</summary>
    Public m_case As BranoBexDB.TLCase

    ''' <summary>
    ''' The answer boxes and the bookmarks they fill, in the order they are written. The merge writes
    ''' each answer when it reads the next bookmark name, so the list ends with a closing name.
    ''' </summary>
    Private Function Answers() As KeyValuePair(Of String, DevExpress.XtraEditors.MemoEdit)()
        Return {New KeyValuePair(Of String, DevExpress.XtraEditors.MemoEdit)("WizardStipulatedFacts", txtStipulatedFacts),
                New KeyValuePair(Of String, DevExpress.XtraEditors.MemoEdit)("WizardContestedIssues", txtContestedIssues),
                New KeyValuePair(Of String, DevExpress.XtraEditors.MemoEdit)("WizardLegalIssues", txtLegalIssues),
                New KeyValuePair(Of String, DevExpress.XtraEditors.MemoEdit)("WizardWitnesses", txtWitnesses),
                New KeyValuePair(Of String, DevExpress.XtraEditors.MemoEdit)("WizardExperts", txtExperts),
                New KeyValuePair(Of String, DevExpress.XtraEditors.MemoEdit)("WizardExhibits", txtExhibits),
                New KeyValuePair(Of String, DevExpress.XtraEditors.MemoEdit)("WizardDiscovery", txtDiscovery),
                New KeyValuePair(Of String, DevExpress.XtraEditors.MemoEdit)("WizardPendingMotions", txtPendingMotions),
                New KeyValuePair(Of String, DevExpress.XtraEditors.MemoEdit)("WizardSettlement", txtSettlement),
                New KeyValuePair(Of String, DevExpress.XtraEditors.MemoEdit)("WizardTrialLength", txtTrialLength),
                New KeyValuePair(Of String, DevExpress.XtraEditors.MemoEdit)("WizardOtherMatters", txtOtherMatters)}
    End Function

    Friend Shared ReadOnly Property AnswerFilePath As String
        Get
            Return IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "pre-trial-answers.txt")
        End Get
    End Property

    Private Sub frmPreTrialMemoWizard_Load(sender As Object, e As EventArgs) Handles Me.Load
        If m_case IsNot Nothing Then Me.Text = "Pre-Trial Memorandum - " & m_case.caseName
    End Sub

    ''' <summary>Writes the answers; an empty answer writes only its bookmark name.</summary>
    Private Sub SaveAnswers()
        Dim sb As New StringBuilder
        For Each answer In Answers()
            sb.AppendLine(answer.Key)
            If answer.Value.Text.Length > 0 Then sb.AppendLine(answer.Value.Text)
        Next
        sb.AppendLine("WizardEnd")
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(AnswerFilePath))
        My.Computer.FileSystem.WriteAllText(AnswerFilePath, sb.ToString, False)
    End Sub

    Private Sub PreTrialWizard_FinishClick(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles PreTrialWizard.FinishClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        Try
            SaveAnswers()
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving your answers:" & vbCrLf & vbCrLf & ex.Message, _
                                                       "Error Saving Answers", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
            Exit Sub
        End Try
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub PreTrialWizard_CancelClick(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles PreTrialWizard.CancelClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

End Class
