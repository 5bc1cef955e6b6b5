' Shows the program's option settings and saves them back when OK is pressed; the settings come
' from My.Settings and from the firm record. When the dialog is shown, each setting is copied into
' its radio buttons and spinners, and OK writes the controls back. The firm's webpage field holds
' the letterhead choice: empty means none, a number means space for pre-printed paper, and a file
' path means a custom letterhead. The letterhead group is enabled only when the database is ready,
' and OK checks that same enabled state before saving the firm record.
Imports System.IO
Imports System.Reflection

Imports BranoBexDB

Public Class dlgOptions
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Replaced by the stored firm in the Shown handler when the database is ready; btnOK_Click
    ''' then edits and saves this instance.
    ''' </summary>
    Dim m_myFirm As New FirmInfo

    Private Sub dlgOptions_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Points F1 help at the help file in the program folder.
        myHelpProvider.HelpNamespace = Path.Combine(My.Settings.ProgramPath, "BranoBex.chm")
    End Sub

    Private Sub dlgOptions_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        If My.Settings.showMessages = True Then
            radioShowMessages.Checked = True
        Else
            radioShowNoMessages.Checked = True
        End If
        If My.Settings.UseExistingObject = True Then
            radioUseExistingWindow.Checked = True
        Else
            radioUseNewWindow.Checked = True
        End If

        udBackupReminderInterval.Value = My.Settings.BackupReminderInterval

        If TL2Database.DatabaseReady = True Then
            grpLetterheadOptions.Enabled = True
            m_myFirm = FirmInfo.GetFirm
            ' Reads the letterhead choice from webpage. For example, "1.5" selects pre-printed
            ' with a spinner value of 1.5. An existing file path selects custom, and a path whose
            ' file is missing falls back to no letterhead.
            If m_myFirm.webpage.Length < 1 Then
                radioNoLetterhead.Checked = True
            ElseIf IsNumeric(m_myFirm.webpage) Then
                radioPrePrintedLetterhead.Checked = True
                udLetterheadSpace.Value = CDbl(m_myFirm.webpage)
            Else
                If My.Computer.FileSystem.FileExists(m_myFirm.webpage) = True Then
                    radioCustomLetterhead.Checked = True
                Else
                    radioNoLetterhead.Checked = True
                End If
            End If
        Else
            grpLetterheadOptions.Enabled = False
        End If

        If My.Settings.EnableUXReporting = True Then
            optYes.Checked = True
        Else
            optNo.Checked = True
        End If

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs)
        Utilities.LogUXEvent(MethodBase.GetCurrentMethod().Name, Me.Name)

        Me.DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Utilities.LogUXEvent(MethodBase.GetCurrentMethod().Name, Me.Name)

        My.Settings.showMessages = radioShowMessages.Checked
        ' The checkbox is enabled only while radioShowMessages is checked, so the reset runs only
        ' when messages are being shown.
        If chkResetMessages.Checked = True And chkResetMessages.Enabled = True Then
            Document.ResetMessages()
            UserTemplate.ResetMessages()
        End If


        My.Settings.UseExistingObject = radioUseExistingWindow.Checked
        My.Settings.BackupReminderInterval = udBackupReminderInterval.Value

        If grpLetterheadOptions.Enabled = True Then
            If radioNoLetterhead.Checked = True Then
                m_myFirm.webpage = String.Empty
            ElseIf radioPrePrintedLetterhead.Checked = True Then
                ' The spinner value is stored as text, so IsNumeric recognises it the next time
                ' the dialog is shown.
                m_myFirm.webpage = udLetterheadSpace.Value
            ElseIf radioCustomLetterhead.Checked = True Then
                ' This is the same path that btnCreateLetterhead_Click creates and opens, so the
                ' Shown handler's FileExists check finds it once it has been created.
                m_myFirm.webpage = Path.Combine(My.Settings.CasesPath, "letterhead.doc")
            End If
            ' Saves even when no letterhead radio is checked, and in that case webpage keeps its
            ' loaded value.
            m_myFirm.Save()
        End If

        My.Settings.EnableUXReporting = optYes.Checked
        ' Persists every My.Settings value assigned above in one call.
        My.Settings.Save()

        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    Private Sub radioMessages_CheckedChanged(sender As Object, e As EventArgs) Handles radioShowMessages.CheckedChanged, radioShowNoMessages.CheckedChanged
        ' Runs for either radio in the pair, so the checkbox always follows the current selection.
        chkResetMessages.Enabled = radioShowMessages.Checked
    End Sub

    Private Sub radioLetterhead_CheckedChanged(sender As Object, e As EventArgs) Handles radioPrePrintedLetterhead.CheckedChanged, radioCustomLetterhead.CheckedChanged, radioNoLetterhead.CheckedChanged
        ' Only the control belonging to the checked letterhead option stays usable.
        udLetterheadSpace.Enabled = radioPrePrintedLetterhead.Checked
        btnCreateLetterhead.Enabled = radioCustomLetterhead.Checked
    End Sub

    Private Sub btnCreateLetterhead_Click(sender As Object, e As EventArgs) Handles btnCreateLetterhead.Click
        Utilities.LogUXEvent(MethodBase.GetCurrentMethod().Name, Me.Name)

        Dim strLetterhead As String = Path.Combine(My.Settings.CasesPath, "letterhead.doc")

        DevExpress.XtraEditors.XtraMessageBox.Show("On the following screen, you will be able to design your own letterhead for use within BranoBex. Simply type your letterhead out as you would like it to appear, and then SAVE the document. The text you entered will be automatically inserted at the very top of any document which requires letterhead.", "Letterhead Instructions", MessageBoxButtons.OK, MessageBoxIcon.Information)
        If Not File.Exists(strLetterhead) Then
            ' File.Create returns an open stream, and disposing it releases the new empty file
            ' before it is opened below.
            File.Create(strLetterhead).Dispose()
        End If
        ' Opens the file with whatever program the shell associates with .doc files.
        Process.Start(strLetterhead)


    End Sub

End Class
