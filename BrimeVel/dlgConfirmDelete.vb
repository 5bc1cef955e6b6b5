Imports System.Reflection
Imports System.Media

Public Class dlgConfirmDelete

    ''' <summary>
    ''' The parameter of this void will let us know if we are deleting
    ''' more than one item. It is only multiple if an array is supplied.
    ''' Accepts true or false with default to false.
    ''' </summary>
    ''' <param name="isMultipleItems"></param>
    Public Sub multiItems(Optional isMultipleItems As Boolean = False)
        If isMultipleItems Then
            lblMessage.Text = "Deleting these items will remove them permanently. <b>There is no way to undo this action.</b>" & vbCrLf & vbCrLf & "Are you sure you want to delete these items?"
        Else
            lblMessage.Text = "Deleting this item will remove it permanently. <b>There is no way to undo this action.</b>" & vbCrLf & vbCrLf & "Are you sure you want to delete this item?"
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' This logs the handler's own name, such as "btnCancel_Click", so renaming a handler
        ' changes the logged event.
        Utilities.LogUXEvent(MethodBase.GetCurrentMethod().Name, Name)

        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnNoDelete_Click(sender As Object, e As EventArgs) Handles btnNoDelete.Click
        Utilities.LogUXEvent(MethodBase.GetCurrentMethod().Name, Name)

        ' No is kept separate from Cancel, which Escape also returns through CancelButton.
        Me.DialogResult = DialogResult.No
        Me.Close()
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Utilities.LogUXEvent(MethodBase.GetCurrentMethod().Name, Name)

        ' Yes is the only result that means delete.
        Me.DialogResult = DialogResult.Yes
        Me.Close()
    End Sub

    Private Sub dlgConfirmDelete_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Me.Icon = SystemIcons.Question

        ' Delete has the lowest tab index and would otherwise get focus, so pressing Enter would
        ' confirm the deletion.
        btnCancel.Focus()
        My.Computer.Audio.PlaySystemSound(SystemSounds.Exclamation)
    End Sub
End Class
