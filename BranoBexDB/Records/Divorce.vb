' Divorce and family law records (every state's family wizard): the parties, the children and
' opposing counsel. A party and a child belong to the case whose index is their caseReference;
' a child's mRef, bfRef and fRef hold ids of the parties who are its parents.

Namespace BranoBexDB.Divorce.Common

    ''' <summary>A child of the parties of a family case.</summary>
    <Table()>
    Public Class Child
        Inherits TrackedRecord

        Public Property id As Integer
        Public Property adoptedFirstName As String = String.Empty
        Public Property adoptedFullName As String = String.Empty
        Public Property adoptedLastName As String = String.Empty
        Public Property adoptedMiddleName As String = String.Empty
        Public Property AdultDependent As Boolean
        ''' <summary>
        ''' bfRef, fRef and mRef are Integer party ids, unlike the String references of the criminal
        ''' Person.
        ''' </summary>
        Public Property bfRef As Integer
        ''' <summary>
        ''' This is the case index that GetChildren matches.
        ''' </summary>
        Public Property caseReference As Integer
        Public Property cityOfBirth As String = String.Empty
        Public Property CommonBirth As Boolean
        Public Property countryOfBirth As String = String.Empty
        Public Property countyOfBirth As String = String.Empty
        Public Property dob As String = String.Empty
        Public Property firstName As String = String.Empty
        Public Property flagSpecial As Boolean
        Public Property fRef As Integer
        Public Property gender As String = String.Empty
        Public Property lastName As String = String.Empty
        Public Property middleName As String = String.Empty
        Public Property mRef As Integer
        Public Property ssn As String = String.Empty
        Public Property stateOfBirth As String = String.Empty
        Public Property stateOfBirthFull As String = String.Empty

        ''' <summary>
        ''' Computed from the dob text through RecordFormat.Age on every read; no age value is
        ''' stored.
        ''' </summary>
        Public ReadOnly Property age As String
            Get
                Return RecordFormat.Age(dob)
            End Get
        End Property

        Public ReadOnly Property fullName As String
            Get
                Return RecordFormat.NameFML(firstName, middleName, lastName)
            End Get
        End Property

        Public ReadOnly Property nameFMIL As String
            Get
                Return RecordFormat.NameFMIL(firstName, middleName, lastName)
            End Get
        End Property

        Public ReadOnly Property nameLFMI As String
            Get
                Return RecordFormat.NameLFMI(firstName, middleName, lastName)
            End Get
        End Property

        ''' <summary>
        ''' dob_day, dob_month and dob_year each take the same dob text apart through RecordFormat;
        ''' an empty dob goes to those helpers as it is.
        ''' </summary>
        Public ReadOnly Property dob_day As String
            Get
                Return RecordFormat.DayOf(dob)
            End Get
        End Property

        Public ReadOnly Property dob_month As String
            Get
                Return RecordFormat.MonthOf(dob)
            End Get
        End Property

        Public ReadOnly Property dob_year As String
            Get
                Return RecordFormat.YearOf(dob)
            End Get
        End Property

        Public ReadOnly Property GenderString As String
            Get
                Return RecordFormat.GenderString(gender)
            End Get
        End Property

        Public ReadOnly Property nameLFM As String
            Get
                Return RecordFormat.NameLFM(firstName, middleName, lastName)
            End Get
        End Property

        ''' <summary>
        ''' Passes an empty middle name to NameLFM, giving the nameLFM layout without the middle
        ''' name.
        ''' </summary>
        Public ReadOnly Property nameLF As String
            Get
                Return RecordFormat.NameLFM(firstName, String.Empty, lastName)
            End Get
        End Property

        Public ReadOnly Property PlaceOfBirthAddressString As String
            Get
                ' Uses the short stateOfBirth rather than stateOfBirthFull, and leaves
                ' countyOfBirth out.
                Return RecordFormat.JoinNonEmpty(", ", cityOfBirth, stateOfBirth, countryOfBirth)
            End Get
        End Property

        Public Shared Function GetChildren(ByVal caseIndex As Integer) As ArrayList
            ' Returns every child of the case, whoever its parents are.
            Return LoadRecords(Of Child)("caseReference=@p0", caseIndex)
        End Function

        Public Sub Save()
            SaveRecord(Me)
        End Sub

        Public Sub Delete()
            DeleteRecord(Me)
        End Sub

        Public Overrides Function ToString() As String
            Return fullName
        End Function

    End Class

    ''' <summary>An attorney of a family case who is not in the user's firm, or a party's pro se entry.</summary>
    <Table()>
    Public Class OpposingCounsel
        Inherits AddressRecord

        ''' <summary>
        ''' Row key that GetOpposingCounsel matches; no query here reads case_id or client_id.
        ''' </summary>
        Public Property id As Integer
        Public Property bboNum As String = String.Empty
        Public Property case_id As Integer
        Public Property client_id As Integer
        Public Property email As String = String.Empty
        Public Property fax As String = String.Empty
        Public Property firm As String = String.Empty
        Public Property fullName As String = String.Empty
        Public Property phone As String = String.Empty

        ''' <summary>The lines under the attorney's name in a signature block: firm, then address.</summary>
        Public ReadOnly Property AttorneyAddressBlock As String
            Get
                ' Has no leading line break, unlike the criminal Attorney's block: the firm line
                ' comes first, then the inherited AddressBlock.
                Return RecordFormat.Lines(firm, AddressBlock)
            End Get
        End Property

        Public ReadOnly Property StreetAddressBlock As String
            Get
                ' address1 and address2 are inherited from AddressRecord.
                Return RecordFormat.Lines(address1, address2)
            End Get
        End Property

        ''' <summary>The record with this id; a new, empty record (id 0) when there is none.</summary>
        Public Shared Function GetOpposingCounsel(ByVal counselRef As String) As OpposingCounsel
            ' counselRef is the text kept in a Party's custom5 and is passed through RecordId
            ' before binding. A value that is not the id of any row yields the empty record.
            Return LoadOrNew(Of OpposingCounsel)("id=@p0", RecordId(counselRef))
        End Function

        Public Sub Save()
            SaveRecord(Me)
        End Sub

        Public Sub Delete()
            DeleteRecord(Me)
        End Sub

    End Class

    ''' <summary>A party of a family case (plaintiff, defendant, caretaker, ...).</summary>
    <Table()>
    Public Class Party
        Inherits TrackedRecord

        Public Property id As Integer
        Public Property caseReference As Integer
        Public Property county As String = String.Empty
        ''' <summary>
        ''' Only AttorneyDisplayName reads this attorney reference here; it is text because it may
        ''' hold a bboNum.
        ''' </summary>
        Public Property custom5 As String = String.Empty
        Public Property dob As String = String.Empty
        Public Property email As String = String.Empty
        Public Property employerAddress1 As String = String.Empty
        Public Property employerAddress2 As String = String.Empty
        Public Property employerCity As String = String.Empty
        Public Property employerName As String = String.Empty
        Public Property employerPhone As String = String.Empty
        Public Property employerState As String = String.Empty
        Public Property employerStateFull As String = String.Empty
        Public Property employerZip As String = String.Empty
        Public Property fax As String = String.Empty
        Public Property firstName As String = String.Empty
        Public Property gender As String = String.Empty
        Public Property lastName As String = String.Empty
        Public Property maidenName As String = String.Empty
        Public Property middleName As String = String.Empty
        Public Property phone As String = String.Empty
        Public Property pob As String = String.Empty
        ''' <summary>
        ''' This is the role text that GetParties filters on when a position is given.
        ''' </summary>
        Public Property positionInCase As String = String.Empty
        Public Property ssn As String = String.Empty

        Public ReadOnly Property fullName As String
            Get
                ' Built first, middle, last through NameFML. ToString returns it, so a Party is
                ' shown by this name.
                Return RecordFormat.NameFML(firstName, middleName, lastName)
            End Get
        End Property

        Public ReadOnly Property nameLFM As String
            Get
                ' nameLFM, nameLFMI and nameFMIL give the same three name fields in other orders
                ' through RecordFormat.
                Return RecordFormat.NameLFM(firstName, middleName, lastName)
            End Get
        End Property

        Public ReadOnly Property nameLFMI As String
            Get
                Return RecordFormat.NameLFMI(firstName, middleName, lastName)
            End Get
        End Property

        Public ReadOnly Property nameFMIL As String
            Get
                Return RecordFormat.NameFMIL(firstName, middleName, lastName)
            End Get
        End Property

        Public ReadOnly Property dob_day As String
            Get
                Return RecordFormat.DayOf(dob)
            End Get
        End Property

        Public ReadOnly Property dob_month As String
            Get
                Return RecordFormat.MonthOf(dob)
            End Get
        End Property

        Public ReadOnly Property dob_year As String
            Get
                Return RecordFormat.YearOf(dob)
            End Get
        End Property

        Public ReadOnly Property age As String
            Get
                Return RecordFormat.Age(dob)
            End Get
        End Property

        Public ReadOnly Property GenderString As String
            Get
                Return RecordFormat.GenderString(gender)
            End Get
        End Property

        ''' <summary>
        ''' The name of the party's attorney: custom5 holds the bboNum of one of the firm's attorneys,
        ''' or the id of an OpposingCounsel record. Empty when it holds neither.
        ''' </summary>
        Public ReadOnly Property AttorneyDisplayName As String
            Get
                ' An empty custom5 returns at once, with no query.
                If custom5.Length = 0 Then Return String.Empty
                ' The firm is checked first, so a value that is both a firm bboNum and an
                ' OpposingCounsel id, say "1024", names the firm attorney. IsAttorneyInMyFirm and
                ' GetAttorney each query the Attorney table, so this path costs two lookups.
                If BranoBexDB.Attorney.IsAttorneyInMyFirm(custom5) Then Return BranoBexDB.Attorney.GetAttorney(custom5).fullName
                ' When custom5 matches no OpposingCounsel row, GetOpposingCounsel returns a new
                ' record whose fullName is String.Empty, and that empty name is the result.
                Return OpposingCounsel.GetOpposingCounsel(custom5).fullName
            End Get
        End Property

        ''' <summary>
        ''' The employer properties use only the employer address, city, state and zip fields.
        ''' employerName, employerPhone and employerStateFull are not part of them.
        ''' </summary>
        Public ReadOnly Property EmployerAddressString As String
            Get
                Return RecordFormat.AddressString(employerAddress1, employerAddress2, employerCity, employerState, employerZip)
            End Get
        End Property

        Public ReadOnly Property EmployerStreetAddress As String
            Get
                Return RecordFormat.StreetAddress(employerAddress1, employerAddress2)
            End Get
        End Property

        Public ReadOnly Property EmployerAddressBlock As String
            Get
                Return RecordFormat.AddressBlock(employerAddress1, employerAddress2, employerCity, employerState, employerZip)
            End Get
        End Property

        ''' <summary>The case's parties in the order they were added; only those in positionInCase when one is given.</summary>
        Public Shared Function GetParties(ByVal caseIndex As Integer, Optional ByVal positionInCase As String = "") As ArrayList
            ' positionInCase must not be Nothing, because .Length is read on it. The empty default
            ' returns every party of the case.
            If positionInCase.Length = 0 Then Return LoadRecords(Of Party)("caseReference=@p0", caseIndex)
            ' Both conditions must hold, so a party of another case with the same role is not
            ' returned.
            Return LoadRecords(Of Party)("caseReference=@p0 AND positionInCase=@p1", caseIndex, positionInCase)
        End Function

        ''' <summary>The record with this id; a new, empty record (id 0) when there is none.</summary>
        Public Shared Function GetParty(ByVal partyRef As String) As Party
            Return LoadOrNew(Of Party)("id=@p0", RecordId(partyRef))
        End Function

        Public Sub Save()
            SaveRecord(Me)
        End Sub

        Public Sub Delete()
            DeleteRecord(Me)
        End Sub

        Public Overrides Function ToString() As String
            Return fullName
        End Function

    End Class

End Namespace
