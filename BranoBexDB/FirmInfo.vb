Namespace BranoBexDB

    ''' <summary>The user's own firm: the single row of table FirmInfo.</summary>
    <Table("FirmInfo", "")>
    Public Class FirmInfo

        Public Property name As String = String.Empty
        Public Property address1 As String = String.Empty
        Public Property address2 As String = String.Empty
        Public Property city As String = String.Empty
        Public Property state As String = String.Empty
        Public Property stateFull As String = String.Empty
        Public Property zip As String = String.Empty
        Public Property phone As String = String.Empty
        Public Property fax As String = String.Empty
        Public Property taxID As String = String.Empty
        ''' <summary>Letterhead choice: empty, the lines to leave blank, or a letterhead file.</summary>
        Public Property webpage As String = String.Empty

        Public ReadOnly Property StreetAddress As String
            Get
                Return RecordFormat.StreetAddress(address1, address2)
            End Get
        End Property

        Public ReadOnly Property CityStateZip As String
            Get
                Return RecordFormat.CityStateZip(city, state, zip)
            End Get
        End Property

        Public ReadOnly Property AddressString As String
            Get
                Return RecordFormat.AddressString(address1, address2, city, state, zip)
            End Get
        End Property

        ''' <summary>The street lines, one a line.</summary>
        Public ReadOnly Property StreetAddressBlock As String
            Get
                Return RecordFormat.Lines(address1, address2)
            End Get
        End Property

        ''' <summary>The firm name and address, one a line.</summary>
        Public ReadOnly Property AddressBlock As String
            Get
                Return RecordFormat.Lines(name, address1, address2, CityStateZip)
            End Get
        End Property

        ''' <summary>The firm; an empty one before it is first saved.</summary>
        Public Shared Function GetFirm() As FirmInfo
            Dim found As FirmInfo = LoadRecord(Of FirmInfo)("")
            If found Is Nothing Then Return New FirmInfo
            Return found
        End Function

        Public Sub Save()
            Execute("DELETE FROM [FirmInfo]")
            SaveRecordAsNew(Me)
        End Sub

    End Class

End Namespace
