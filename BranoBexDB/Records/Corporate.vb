' Corporate records (MA): the corporation (the case's cReference = corporation id) and its
' officers, directors and other parties (cRef = case index; PO* = post office address).

Namespace BranoBexDB.Corporate.MA

    ''' <summary>The corporation of a corporate case.</summary>
    <Table()>
    Public Class Corporation
        Inherits AddressRecord

        ''' <summary>
        ''' Row key; it is 0 on the record GetCorporation makes when no row matched.
        ''' </summary>
        Public Property id As Integer
        Public Property commonStockAuthorized As String = String.Empty
        Public Property commonStockIssued As String = String.Empty
        Public Property contactAddress1 As String = String.Empty
        Public Property contactAddress2 As String = String.Empty
        Public Property contactCity As String = String.Empty
        Public Property contactCounty As String = String.Empty
        Public Property contactEmail As String = String.Empty
        Public Property contactName As String = String.Empty
        Public Property contactPhone As String = String.Empty
        Public Property contactState As String = String.Empty
        Public Property contactStateFull As String = String.Empty
        Public Property contactZip As String = String.Empty
        Public Property corporateName As String = String.Empty
        Public Property county As String = String.Empty
        Public Property description As String = String.Empty
        Public Property federalID As String = String.Empty
        Public Property jurisdiction As String = String.Empty
        Public Property preferredStockAuthorized As String = String.Empty
        Public Property preferredStockIssued As String = String.Empty
        Public Property publiclyTraded As Boolean

        ''' <summary>
        ''' The four contact properties use only contactAddress1, contactAddress2, contactCity,
        ''' contactState and contactZip. contactCounty, contactStateFull, contactName, contactPhone
        ''' and contactEmail take no part.
        ''' </summary>
        Public ReadOnly Property ContactAddressString As String
            Get
                Return RecordFormat.AddressString(contactAddress1, contactAddress2, contactCity, contactState, contactZip)
            End Get
        End Property

        Public ReadOnly Property ContactCityStateZip As String
            Get
                Return RecordFormat.CityStateZip(contactCity, contactState, contactZip)
            End Get
        End Property

        Public ReadOnly Property ContactStreetAddress As String
            Get
                Return RecordFormat.StreetAddress(contactAddress1, contactAddress2)
            End Get
        End Property

        Public ReadOnly Property ContactAddressBlock As String
            Get
                Return RecordFormat.AddressBlock(contactAddress1, contactAddress2, contactCity, contactState, contactZip)
            End Get
        End Property

        ''' <summary>The record with this id; a new, empty record (id 0) when there is none.</summary>
        Public Shared Function GetCorporation(ByVal id As String) As Corporation
            ' The id arrives as a String and is passed through RecordId before it is bound to @p0.
            Return LoadOrNew(Of Corporation)("id=@p0", RecordId(id))
        End Function

        Public Sub Save()
            SaveRecord(Me)
        End Sub

    End Class

    ''' <summary>An officer, director or other party of a corporate case in one role (coType).</summary>
    <Table()>
    Public Class Party
        Inherits TrackedRecord

        ''' <summary>
        ''' Row key. SaveAsNew replaces it with the new row's id, and ShallowCopy copies it
        ''' unchanged.
        ''' </summary>
        Public Property id As Integer
        Public Property coType As String = String.Empty
        Public Property county As String = String.Empty
        ''' <summary>
        ''' This is the case index that GetParties matches, bound straight from its Integer
        ''' caseIndex.
        ''' </summary>
        Public Property cRef As Integer
        Public Property fullName As String = String.Empty
        Public Property isApplicant As Boolean
        Public Property POaddress1 As String = String.Empty
        Public Property POaddress2 As String = String.Empty
        Public Property POcity As String = String.Empty
        Public Property POcounty As String = String.Empty
        Public Property POstate As String = String.Empty
        Public Property POstateFull As String = String.Empty
        Public Property POzip As String = String.Empty
        ''' <summary>
        ''' Kept as free text; nothing here parses it.
        ''' </summary>
        Public Property termExpirationDate As String = String.Empty

        ''' <summary>
        ''' The PO properties use POaddress1, POaddress2, POcity, POstate and POzip. POcounty,
        ''' POstateFull and county are not part of them.
        ''' </summary>
        Public ReadOnly Property POAddressString As String
            Get
                Return RecordFormat.AddressString(POaddress1, POaddress2, POcity, POstate, POzip)
            End Get
        End Property

        Public ReadOnly Property POStreetAddress As String
            Get
                Return RecordFormat.StreetAddress(POaddress1, POaddress2)
            End Get
        End Property

        Public ReadOnly Property POCityStateZip As String
            Get
                Return RecordFormat.CityStateZip(POcity, POstate, POzip)
            End Get
        End Property

        Public ReadOnly Property POAddressBlock As String
            Get
                Return RecordFormat.AddressBlock(POaddress1, POaddress2, POcity, POstate, POzip)
            End Get
        End Property

        Public Shared Function GetParties(ByVal caseIndex As Integer) As ArrayList
            ' There is no coType filter, so every role of the case comes back in one list. A
            ' caller that wants one role must pick by coType.
            Return LoadRecords(Of Party)("cRef=@p0", caseIndex)
        End Function

        Public Sub Save()
            SaveRecord(Me)
        End Sub

        ''' <summary>Saves the record as a new row, whatever its id; id then holds the new row's id.</summary>
        Public Sub SaveAsNew()
            SaveRecordAsNew(Me)
        End Sub

        Public Sub Delete()
            DeleteRecord(Me)
        End Sub

        ''' <summary>A copy of every value, id included.</summary>
        Public Function ShallowCopy() As Party
            ' MemberwiseClone copies every property value, so the copy and the original carry the
            ' same id until SaveAsNew gives the copy a row of its own.
            Return DirectCast(MemberwiseClone(), Party)
        End Function

        Public Overrides Function ToString() As String
            Return fullName
        End Function

    End Class

End Namespace
