' Criminal law records (MA): the people of a case (cRef = case index; aRef = attorney id) and
' their attorneys.

Namespace BranoBexDB.Criminal.MA

    ''' <summary>The attorney of a party of a criminal case; side is the side the attorney is for.</summary>
    <Table()>
    Public Class Attorney
        Inherits AddressRecord

        ''' <summary>
        ''' Row key that GetAttorney matches; it is 0 on the empty record returned when none
        ''' matched.
        ''' </summary>
        Public Property id As Integer
        Public Property bbo As String = String.Empty
        Public Property client_id As Integer
        Public Property email As String = String.Empty
        Public Property fax As String = String.Empty
        Public Property firmName As String = String.Empty
        Public Property firstName As String = String.Empty
        Public Property middleName As String = String.Empty
        Public Property lastName As String = String.Empty
        Public Property phone As String = String.Empty
        Public Property side As String = String.Empty
        Public Property title As String = String.Empty

        Public ReadOnly Property nameFML As String
            Get
                Return RecordFormat.NameFML(firstName, middleName, lastName)
            End Get
        End Property

        ''' <summary>
        ''' The lines that follow the attorney's name in a signature block (firm, then address),
        ''' starting with a line break: MACriminalMerge appends it straight after nameFML.
        ''' </summary>
        Public ReadOnly Property AttorneyAddressBlock As String
            Get
                ' A vbVerticalTab is put before the firm line. The family
                ' OpposingCounsel.AttorneyAddressBlock has no such leading break, so the two
                ' blocks are not interchangeable in a merge.
                Return vbVerticalTab & RecordFormat.Lines(firmName, AddressBlock)
            End Get
        End Property

        ''' <summary>The record with this id; a new, empty record (id 0) when there is none.</summary>
        Public Shared Function GetAttorney(ByVal attorneyRef As String) As Attorney
            ' attorneyRef is the text form of the id, as kept in a Person's aRef. It is passed
            ' through RecordId before it is bound to @p0.
            Return LoadOrNew(Of Attorney)("id=@p0", RecordId(attorneyRef))
        End Function

        Public Shared Function GetAttorneys() As ArrayList
            ' Returns every attorney of every case, with no filter on side or client_id.
            Return LoadRecords(Of Attorney)()
        End Function

        Public Sub Save()
            SaveRecord(Me)
        End Sub

        Public Sub Delete()
            DeleteRecord(Me)
        End Sub

    End Class

    ''' <summary>A person of a criminal case (pType: defendant, co-defendant, mother, father, child, ...).</summary>
    <Table()>
    Public Class Person
        Inherits TrackedRecord

        Public Property id As Integer
        Public Property aRef As String = String.Empty
        Public Property cellPhone As String = String.Empty
        Public Property childSupport As Boolean
        Public Property citizenship As String = String.Empty
        Public Property clothing As String = String.Empty
        Public Property complexion As String = String.Empty
        Public Property county As String = String.Empty
        Public Property cRef As String = String.Empty
        Public Property DLNumber As String = String.Empty
        Public Property DLState As String = String.Empty
        Public Property dob As String = String.Empty
        Public Property dod As String = String.Empty
        Public Property dom As String = String.Empty
        Public Property dos As String = String.Empty
        Public Property dss As Boolean
        Public Property employment As String = String.Empty
        Public Property enrolled As Boolean
        Public Property eyes As String = String.Empty
        Public Property features_marks As String = String.Empty
        Public Property firstName As String = String.Empty
        Public Property fRef As String = String.Empty
        Public Property gender As String = String.Empty
        Public Property grade As String = String.Empty
        Public Property greencard As Boolean
        Public Property hair As String = String.Empty
        Public Property health_insurance As String = String.Empty
        Public Property height As String = String.Empty
        Public Property homePhone As String = String.Empty
        Public Property isGuardian As Boolean
        Public Property isJuvinile As Boolean
        Public Property lastName As String = String.Empty
        Public Property maidenName As String = String.Empty
        Public Property maritalStatus As String = String.Empty
        Public Property middleName As String = String.Empty
        Public Property mRef As String = String.Empty
        Public Property pob As String = String.Empty
        Public Property pRef As String = String.Empty
        Public Property probation_officer As String = String.Empty
        Public Property pType As String = String.Empty
        Public Property race As String = String.Empty
        Public Property reside_with_client As Boolean
        Public Property restraining_order As String = String.Empty
        Public Property restraining_order_court As String = String.Empty
        Public Property school As String = String.Empty
        Public Property siblings As String = String.Empty
        Public Property special_ed As Boolean
        Public Property ssn As String = String.Empty
        Public Property weight As String = String.Empty
        Public Property workPhone As String = String.Empty
        ''' <summary>
        ''' Starts True, so a Person made with New counts as selected until code clears it.
        ''' </summary>
        Public Property pSelected As Boolean = True

        ''' <summary>
        ''' Gives first, middle, last order through RecordFormat.NameFML; nameLFM below gives the
        ''' last-name-first order.
        ''' </summary>
        Public ReadOnly Property nameFML As String
            Get
                Return RecordFormat.NameFML(firstName, middleName, lastName)
            End Get
        End Property

        Public ReadOnly Property nameLFM As String
            Get
                Return RecordFormat.NameLFM(firstName, middleName, lastName)
            End Get
        End Property

        Public Shared Function GetPeople(ByVal caseIndex As Integer) As ArrayList
            ' Returns every person of the case, whatever their pType, in one list.
            Return LoadRecords(Of Person)("cRef=@p0", caseIndex)
        End Function

        ''' <summary>The record with this id; a new, empty record (id 0) when there is none.</summary>
        Public Shared Function GetPerson(ByVal personRef As String) As Person
            ' personRef is a String and is passed through RecordId before it is bound to @p0.
            Return LoadOrNew(Of Person)("id=@p0", RecordId(personRef))
        End Function

        Public Sub Save()
            SaveRecord(Me)
        End Sub

        Public Sub Delete()
            DeleteRecord(Me)
        End Sub

    End Class

End Namespace
