' Personal injury records (MA): the parties (cReference = case index) and their attorneys
' (a person's aReference = attorney id).

Namespace BranoBexDB.PersonalInjury.MA

    ''' <summary>The attorney of a personal injury party.</summary>
    <Table()>
    Public Class Attorney
        Inherits AttorneyRecord

        ''' <summary>
        ''' Only this Attorney class declares its own name fields; the Attorney classes of the other
        ''' record namespaces add nothing to AttorneyRecord.
        ''' </summary>
        Public Property firstName As String = String.Empty
        Public Property lastName As String = String.Empty

        ''' <summary>The record with this id; a new, empty record (id 0) when there is none.</summary>
        Public Shared Function GetAttorney(ByVal attorneyRef As String) As Attorney
            ' RecordId trims and parses the reference, so " 12 " gives 12 and null, blank or
            ' non-numeric text gives 0. When no row matches, LoadOrNew returns a new Attorney
            ' rather than Nothing, so the result needs no null check.
            Return LoadOrNew(Of Attorney)("id=@p0", RecordId(attorneyRef))
        End Function

        Public Shared Function GetAttorneys() As ArrayList
            Return LoadRecords(Of Attorney)()
        End Function

    End Class

    ''' <summary>A party of a personal injury case (pType).</summary>
    <Table()>
    Public Class Person
        Inherits TrackedRecord

        Public Property id As Integer
        Public Property aReference As String = String.Empty
        ''' <summary>
        ''' This is an Integer here, while the GenLit and RealEstate Person classes keep cReference
        ''' as a String. GetPeople filters on it with the case index.
        ''' </summary>
        Public Property cReference As Integer
        Public Property custom1 As String = String.Empty
        Public Property ddb As String = String.Empty
        Public Property doa As String = String.Empty
        ''' <summary>
        ''' Dates are kept as text, and nothing in this class checks or parses them.
        ''' </summary>
        Public Property dob As String = String.Empty
        Public Property dod As String = String.Empty
        Public Property doe As String = String.Empty
        Public Property doh As String = String.Empty
        Public Property email As String = String.Empty
        Public Property fax As String = String.Empty
        Public Property firstName As String = String.Empty
        Public Property gender As String = String.Empty
        Public Property lastName As String = String.Empty
        Public Property middleName As String = String.Empty
        Public Property phone As String = String.Empty
        Public Property pType As String = String.Empty
        Public Property ssn As String = String.Empty
        Public Property pSelected As Boolean

        ''' <summary>
        ''' Each part is trimmed, and a blank part is dropped along with its separator: first "Ann",
        ''' no middle and last "Cole" gives "Cole, Ann". With no last name it gives just "Ann".
        ''' </summary>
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

        Public Shared Function GetPeople(ByVal caseIndex As Integer) As ArrayList
            Return LoadRecords(Of Person)("cReference=@p0", caseIndex)
        End Function

        Public Sub Save()
            SaveRecord(Me)
        End Sub

        Public Sub Delete()
            DeleteRecord(Me)
        End Sub

        ''' <summary>
        ''' Returns fml, so anything that shows the record through ToString prints "First Middle
        ''' Last".
        ''' </summary>
        Public Overrides Function ToString() As String
            Return fml
        End Function

    End Class

End Namespace
