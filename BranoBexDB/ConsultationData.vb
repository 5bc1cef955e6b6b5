Namespace BranoBexDB

    ''' <summary>A person who came for a consultation (checked for conflicts like a party).</summary>
    <Table()>
    Public Class ConsultationData

        Friend Property id As Integer
        Public Property name As String = String.Empty
        Public Property ssn As String = String.Empty

        Public Shared Function GetConsultations() As ArrayList
            Return LoadRecords(Of ConsultationData)()
        End Function

        Public Sub Save()
            SaveRecord(Me)
        End Sub

        Public Sub Delete()
            DeleteRecord(Me)
        End Sub

    End Class

End Namespace
