' Adds to frmMAWorkersComp a private code-and-description structure that sorts by Code, plus a
' double-click handler on txtTPIAttorney that logs the event before calling EditTPIAttorney.
Imports DevExpress.XtraWizard
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors

Partial Public Class frmMAWorkersComp
    Inherits DevExpress.XtraEditors.XtraForm

    Private Structure WCCode
        Implements IComparable
        Public Code As String
        Public Description As String

        Function CompareTo(obj As Object) As Integer Implements IComparable.CompareTo
            ' obj.Code is late-bound, so an argument without a Code member fails at run time.
            Return Code.CompareTo(obj.Code)
        End Function

        Public Overrides Function ToString() As String
            Return Code & " - " & Description
        End Function
    End Structure


    Private Sub txtTPIAttorney_DoubleClick(sender As Object, e As EventArgs) Handles txtTPIAttorney.DoubleClick

        ' Logs the current method's name together with the form's Name.
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Name)
        EditTPIAttorney()

    End Sub

End Class
