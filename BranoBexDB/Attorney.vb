Namespace BranoBexDB

    ''' <summary>An attorney of the user's firm: a row of table Attorney, keyed by bboNum.</summary>
    <Table("Attorney", "")>
    Public Class Attorney

        ''' <summary>The bboNum the row was loaded or last saved with.</summary>
        Private m_savedBBO As String

        Public Property fullName As String = String.Empty
        Public Property bboNum As String = String.Empty
        Public Property email As String = String.Empty

        ''' <summary>Name, firm and the firm's address, one a line.</summary>
        Public ReadOnly Property AttorneyAddressBlock As String
            Get
                Dim firm As FirmInfo = FirmInfo.GetFirm()
                Return RecordFormat.Lines(fullName, firm.name, firm.address1, firm.address2, firm.CityStateZip)
            End Get
        End Property

        Public Shared Function GetAttorneys() As ArrayList
            Dim result As ArrayList = LoadRecords(Of Attorney)()
            For Each a As Attorney In result
                a.m_savedBBO = a.bboNum
            Next
            Return result
        End Function

        ''' <summary>The attorney with this BBO number, or an empty one when there is none.</summary>
        Public Shared Function GetAttorney(ByVal bboNum As String) As Attorney
            Dim found As Attorney = LoadRecord(Of Attorney)("[bboNum]=@p0", bboNum)
            If found Is Nothing Then Return New Attorney
            found.m_savedBBO = found.bboNum
            Return found
        End Function

        Public Shared Function IsAttorneyInMyFirm(ByVal attorneyRef As String) As Boolean
            Return LoadRecord(Of Attorney)("[bboNum]=@p0", attorneyRef) IsNot Nothing
        End Function

        ''' <summary>Saves the attorney, replacing its row (also when its BBO number changed).</summary>
        Public Sub Save()
            Execute("DELETE FROM [Attorney] WHERE [bboNum]=@p0 OR [bboNum]=@p1", If(m_savedBBO, bboNum), bboNum)
            SaveRecordAsNew(Me)
            m_savedBBO = bboNum
        End Sub

        Public Sub Delete()
            Execute("DELETE FROM [Attorney] WHERE [bboNum]=@p0", If(m_savedBBO, bboNum))
        End Sub

        Public Function ShallowCopy() As Attorney
            Return DirectCast(MemberwiseClone(), Attorney)
        End Function

        Public Overrides Function ToString() As String
            Return fullName
        End Function

    End Class

End Namespace
