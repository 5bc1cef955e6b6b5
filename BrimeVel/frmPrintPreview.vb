''' <summary>
''' Shows the pages of the document whose PrintingSystem the caller hands to MyPrintControl, and
''' prints them from its Print button.
''' </summary>
Public Class frmPrintPreview

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        Me.MyPrintControl.PrintingSystem.PrintDlg()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        Me.Close()
    End Sub
End Class
