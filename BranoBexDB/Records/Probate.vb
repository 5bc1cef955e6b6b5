' Probate records (MA and RI probate wizards): the people of a case (cReference = case index; one
' row per role, pType), their attorneys (a person's aRef = attorney id) and RI case file numbers.

Namespace BranoBexDB.Probate.Common

    ''' <summary>The attorney of a probate party.</summary>
    <Table()>
    Public Class Attorney
        Inherits AttorneyRecord

        ''' <summary>The record with this id; a new, empty record (id 0) when there is none.</summary>
        Public Shared Function GetAttorney(ByVal attorneyRef As String) As Attorney
            Return LoadOrNew(Of Attorney)("id=@p0", RecordId(attorneyRef))
        End Function

        Public Shared Function GetAttorneys() As ArrayList
            Return LoadRecords(Of Attorney)()
        End Function

    End Class

    ''' <summary>A person of a probate case in one role (pType).</summary>
    <Table()>
    Public Class Person
        Inherits TrackedRecord

        Public Property id As Integer
        Public Property alias1 As String = String.Empty
        Public Property alias2 As String = String.Empty
        Public Property aRef As Integer
        Public Property county As String = String.Empty
        Public Property cReference As Integer
        Public Property dob As String = String.Empty
        Public Property dod As String = String.Empty
        Public Property doe As String = String.Empty
        Public Property domAddress1 As String = String.Empty
        Public Property domAddress2 As String = String.Empty
        Public Property domCity As String = String.Empty
        Public Property domCounty As String = String.Empty
        Public Property domState As String = String.Empty
        Public Property domStateFull As String = String.Empty
        Public Property domZip As String = String.Empty
        Public Property dow As String = String.Empty
        Public Property dowe As String = String.Empty
        Public Property email As String = String.Empty
        Public Property firstName As String = String.Empty
        Public Property gender As String = String.Empty
        Public Property lastName As String = String.Empty
        Public Property middleName As String = String.Empty
        Public Property phone As String = String.Empty
        Public Property pPosition As String = String.Empty
        Public Property pType As String = String.Empty
        Public Property relationship As String = String.Empty

        Public ReadOnly Property lfm As String
            Get
                Return RecordFormat.NameLFM(firstName, middleName, lastName)
            End Get
        End Property

        Public ReadOnly Property fml As String
            Get
                Return RecordFormat.NameFML(firstName, middleName, lastName)
            End Get
        End Property

        Public ReadOnly Property DomAddressString As String
            Get
                Return RecordFormat.AddressString(domAddress1, domAddress2, domCity, domState, domZip)
            End Get
        End Property

        Public ReadOnly Property DomStreetAddress As String
            Get
                Return RecordFormat.StreetAddress(domAddress1, domAddress2)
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

        Public ReadOnly Property age_at_death As String
            Get
                Return RecordFormat.AgeAt(dob, dod)
            End Get
        End Property

        Public Shared Function GetPeople(ByVal caseIndex As Integer) As ArrayList
            Return LoadRecords(Of Person)("cReference=@p0", caseIndex)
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

        ''' <summary>The person as a TLCommon.CommonParty (for the address chooser), or a new record of targetType with the common values.</summary>
        Public Function ConvertTo(ByVal targetType As Type) As Object
            Return New TLCommon.CommonParty(Me).ConvertTo(targetType)
        End Function

        ''' <summary>A copy of every value, id included.</summary>
        Public Function ShallowCopy() As Person
            Return DirectCast(MemberwiseClone(), Person)
        End Function

        Public Overrides Function ToString() As String
            Return fml
        End Function

    End Class

End Namespace

Namespace BranoBexDB.Probate.RI

    ''' <summary>One of the file numbers of an RI probate case.</summary>
    <Table()>
    Public Class CaseFileNumber

        Public Property id As Integer
        Public Property cRef As Integer
        Public Property fileNum As String = String.Empty

        Public Shared Function GetCaseFileNumbers(ByVal caseIndex As Integer) As ArrayList
            Return LoadRecords(Of CaseFileNumber)("cRef=@p0", caseIndex)
        End Function

        Public Sub Save()
            SaveRecord(Me)
        End Sub

        Public Sub Delete()
            DeleteRecord(Me)
        End Sub

    End Class

End Namespace
