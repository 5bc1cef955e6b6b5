' A dialog whose Save and Cancel buttons set DialogResult to OK or Cancel and close it, so the
' caller reads the outcome from ShowDialog.
Imports DevExpress.XtraEditors.Controls

Public Class dlgAddress
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub cmbState_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles cmbState.ButtonClick
        If e.Button.Kind = ButtonPredefines.Delete Then
            Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
            ' Only the Delete button kind reaches here, and it blanks the state instead of
            ' choosing another entry.
            Me.cmbState.SelectedItem = Nothing
        End If
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.cmbState.Properties.Items.Clear()
        ' Clearing first leaves only the database abbreviations, dropping any items set in the
        ' designer.
        Me.cmbState.Properties.Items.AddRange(BranoBexDB.TL2Database.GetStateAbbreviations)

    End Sub
End Class
