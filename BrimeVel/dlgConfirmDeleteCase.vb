''' <summary>
''' Modal dialog that confirms a permanent delete. The caller can call multiItems to choose singular
''' or plural wording, show the dialog, and then read DialogResult. That result is Yes only when
''' "yes" was typed (in any case) before pressing Delete, No from the no-delete button, and Cancel
''' otherwise. Each button logs its handler name and the form name before closing.
''' </summary>
Public Class dlgConfirmDeleteCase
    ''' <summary>
    ''' Omitting the argument gives the single-item wording. Call it before showing the dialog.
    ''' </summary>
    Sub multiItems(Optional isMultipleItems As Boolean = False)
        If (isMultipleItems = True) Then
            lblMessage.Text = "Deleting these items will remove them permanently. <b>There is no way to undo this action.</b>" & vbNewLine & vbNewLine & "Are you sure you want to delete these items?"
        Else
            lblMessage.Text = "Deleting this item will remove it permanently. <b>There is no way to undo this action.</b>" & vbNewLine & vbNewLine & "Are you sure you want to delete this item?"
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        Me.DialogResult = vbCancel
        Me.Close()
    End Sub

    Private Sub btnNoDelete_Click(sender As Object, e As EventArgs) Handles btnNoDelete.Click
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        Me.DialogResult = vbNo
        Me.Close()
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        ' ToLower accepts "YES" or "Yes", but a padded entry such as " yes" still ends as Cancel.
        If txtConfirm.Text.ToLower = "yes" Then
            Me.DialogResult = vbYes
            Me.Close()
        Else
            Me.DialogResult = vbCancel
            Me.Close()
        End If
    End Sub

    Private Sub dlgConfirmDeleteCase_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.Icon = SystemIcons.Question
        ' This is done in Shown because a control can take focus only once the form is visible.
        Me.btnCancel.Focus()
        My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Exclamation)
    End Sub

End Class
