' Real estate records (MA, RI, NH and VT real estate wizards): the parties (cReference = case
' index), their attorneys (aReference = attorney id), the deed and the mortgages/financing
' (case_id = case index) and the property (the case's pReference = property id).

Namespace BranoBexDB.RealEstate.Common

    ''' <summary>The attorney of a real estate party.</summary>
    <Table()>
    Public Class Attorney
        Inherits AttorneyRecord

        ''' <summary>The record with this id; a new, empty record (id 0) when there is none.</summary>
        Public Shared Function GetAttorney(ByVal attorneyRef As String) As Attorney
            ' A blank or non-numeric reference becomes id 0 through RecordId. When no row matches,
            ' LoadOrNew hands back a new Attorney instead of Nothing.
            Return LoadOrNew(Of Attorney)("id=@p0", RecordId(attorneyRef))
        End Function

        Public Shared Function GetAttorneys() As ArrayList
            Return LoadRecords(Of Attorney)()
        End Function

    End Class

    ''' <summary>The deed terms of a real estate case.</summary>
    <Table()>
    Public Class Deed

        Public Property id As Integer
        Public Property additional_deposit As String = String.Empty
        ''' <summary>
        ''' This holds the case index, not a deed id; GetDeed and GetDeeds both look deeds up by
        ''' this column.
        ''' </summary>
        Public Property case_id As Integer
        Public Property cash_equity As String = String.Empty
        Public Property delivery_date As String = String.Empty
        Public Property delivery_time As String = String.Empty
        Public Property deposit As String = String.Empty
        Public Property purchase_price As String = String.Empty
        Public Property recordation_locus As String = String.Empty
        Public Property security_instrument_date As String = String.Empty

        ''' <summary>The first deed of the case whose index deedRef holds; a new, empty deed when there is none.</summary>
        Public Shared Function GetDeed(ByVal deedRef As String) As Deed
            ' The lookup is on case_id, not id: deedRef "12" loads a deed of case 12, while blank
            ' or non-numeric text searches case 0. A new deed returned because none matched has
            ' case_id 0, so it must be given the case index before Save for GetDeed or GetDeeds to
            ' find it under that case later.
            Return LoadOrNew(Of Deed)("case_id=@p0", RecordId(deedRef))
        End Function

        ''' <summary>
        ''' Returns every deed of the case; GetDeed returns just one of them, or a new deed.
        ''' </summary>
        Public Shared Function GetDeeds(ByVal caseIndex As Integer) As ArrayList
            Return LoadRecords(Of Deed)("case_id=@p0", caseIndex)
        End Function

        Public Sub Save()
            SaveRecord(Me)
        End Sub

        Public Sub Delete()
            DeleteRecord(Me)
        End Sub

    End Class

    ''' <summary>A mortgage, other mortgage or financing of a real estate case (reType) and its holder.</summary>
    <Table()>
    Public Class Money

        Public Property id As Integer
        Public Property case_id As Integer
        Public Property holder_address1 As String = String.Empty
        Public Property holder_address_2 As String = String.Empty
        Public Property holder_city As String = String.Empty
        Public Property holder_county As String = String.Empty
        Public Property holder_name As String = String.Empty
        Public Property holder_state As String = String.Empty
        Public Property holder_stateFull As String = String.Empty
        Public Property holder_zip As String = String.Empty
        Public Property interest_rate As String = String.Empty
        Public Property loan_amount As String = String.Empty
        Public Property loan_date As String = String.Empty
        Public Property monthly_payment As String = String.Empty
        ''' <summary>
        ''' This tells the kinds apart. GetAllMoney does not filter on it, so every kind for a case
        ''' comes back in one list.
        ''' </summary>
        Public Property reType As String = String.Empty
        Public Property term As String = String.Empty

        ''' <summary>
        ''' Gives one line with blanks dropped: "1 Main St", "", "Town", "MA", "01234" gives "1 Main
        ''' St, Town, MA 01234", because the empty second line takes its comma with it.
        ''' </summary>
        Public ReadOnly Property AddressString As String
            Get
                Return RecordFormat.AddressString(holder_address1, holder_address_2, holder_city, holder_state, holder_zip)
            End Get
        End Property

        ''' <summary>
        ''' Uses the same parts as AddressString, but joins the non-empty lines with a vertical tab,
        ''' with city, state and zip sharing the last line.
        ''' </summary>
        Public ReadOnly Property AddressBlock As String
            Get
                Return RecordFormat.AddressBlock(holder_address1, holder_address_2, holder_city, holder_state, holder_zip)
            End Get
        End Property

        Public ReadOnly Property StreetAddress As String
            Get
                Return RecordFormat.StreetAddress(holder_address1, holder_address_2)
            End Get
        End Property

        ''' <summary>
        ''' City and state are joined by a comma and zip follows a space. With no city this gives
        ''' "MA 01234"; with no state it gives "Town 01234".
        ''' </summary>
        Public ReadOnly Property CityStateZip As String
            Get
                Return RecordFormat.CityStateZip(holder_city, holder_state, holder_zip)
            End Get
        End Property

        Public Shared Function GetAllMoney(ByVal caseIndex As Integer) As ArrayList
            Return LoadRecords(Of Money)("case_id=@p0", caseIndex)
        End Function

        Public Sub Save()
            SaveRecord(Me)
        End Sub

        Public Sub Delete()
            DeleteRecord(Me)
        End Sub

    End Class

    ''' <summary>A party of a real estate case in one role (reType).</summary>
    <Table()>
    Public Class Person
        Inherits TrackedRecord

        Public Property id As Integer
        Public Property aReference As String = String.Empty
        Public Property county As String = String.Empty
        ''' <summary>
        ''' Held as text, although GetPeople passes the case index as an Integer.
        ''' </summary>
        Public Property cReference As String = String.Empty
        Public Property dob As String = String.Empty
        Public Property email As String = String.Empty
        Public Property fax As String = String.Empty
        Public Property firstName As String = String.Empty
        Public Property gender As String = String.Empty
        Public Property lastName As String = String.Empty
        Public Property middleName As String = String.Empty
        Public Property phone As String = String.Empty
        Public Property reType As String = String.Empty
        Public Property ssn As String = String.Empty
        Public Property taxID As String = String.Empty
        Public Property reSelected As Boolean

        Public ReadOnly Property fml As String
            Get
                Return RecordFormat.NameFML(firstName, middleName, lastName)
            End Get
        End Property

        Public ReadOnly Property lfm As String
            Get
                Return RecordFormat.NameLFM(firstName, middleName, lastName)
            End Get
        End Property

        ''' <summary>
        ''' The middle name shrinks to its first trimmed letter plus a period, with its case kept:
        ''' "Ann", "beth", "Cole" gives "Cole, Ann b.". A blank middle name gives "Cole, Ann".
        ''' </summary>
        Public ReadOnly Property nameLFMI As String
            Get
                Return RecordFormat.NameLFMI(firstName, middleName, lastName)
            End Get
        End Property

        ''' <summary>
        ''' Follows the same initial rule: "Ann", "Beth", "Cole" gives "Ann B. Cole".
        ''' </summary>
        Public ReadOnly Property nameFMIL As String
            Get
                Return RecordFormat.NameFMIL(firstName, middleName, lastName)
            End Get
        End Property

        ''' <summary>
        ''' Each date part is empty when dob fails IsDate. A dob on the 5th of March gives dob_day
        ''' "5", with no leading zero, and dob_month "March".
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

        ''' <summary>
        ''' Counts whole years to today: the year difference, less one while this year's birthday is
        ''' still ahead. With a birthday on the 10th of a month and today the 1st of that month 44
        ''' years on, 44 drops to 43.
        ''' </summary>
        Public ReadOnly Property age As String
            Get
                Return RecordFormat.Age(dob)
            End Get
        End Property

        ''' <summary>
        ''' Only "1" and "0" map to a word; "M", "F" or blank give empty text.
        ''' </summary>
        Public ReadOnly Property GenderString As String
            Get
                Return RecordFormat.GenderString(gender)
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
            ' Pairs with ShallowCopy: the copy still carries the source's id, and this call stores
            ' it as a row of its own anyway.
            SaveRecordAsNew(Me)
        End Sub

        Public Sub Delete()
            DeleteRecord(Me)
        End Sub

        ''' <summary>A copy of every value, id included.</summary>
        Public Function ShallowCopy() As Person
            ' MemberwiseClone copies every field, including those of the base class. The
            ' properties declared here are strings, integers and a Boolean, so changing any of
            ' them on the copy leaves the source as it was.
            Return DirectCast(MemberwiseClone(), Person)
        End Function

    End Class

    ''' <summary>The property of a real estate case and its registry and title references.</summary>
    <Table()>
    Public Class PropertyInfo
        Inherits AddressRecord

        Public Property id As Integer
        Public Property closingDate As String = String.Empty
        Public Property county As String = String.Empty
        Public Property description As String = String.Empty
        Public Property encumbrances As String = String.Empty
        Public Property name As String = String.Empty
        Public Property regBook As String = String.Empty
        Public Property regCert As String = String.Empty
        Public Property regName As String = String.Empty
        Public Property regPage As String = String.Empty
        Public Property titleBook As String = String.Empty
        Public Property titleCounty As String = String.Empty
        Public Property titleDistrict As String = String.Empty
        Public Property titleDocNum As String = String.Empty
        Public Property titleNum As String = String.Empty
        Public Property titlePage As String = String.Empty
        Public Property unitNum As String = String.Empty

        ''' <summary>The record with this id; a new, empty record (id 0) when there is none.</summary>
        Public Shared Function GetProperty(ByVal propertyRef As String) As PropertyInfo
            ' Unlike GetDeed, this matches on id itself. A blank or non-numeric reference gives id
            ' 0, and an unmatched id yields a new PropertyInfo rather than Nothing.
            Return LoadOrNew(Of PropertyInfo)("id=@p0", RecordId(propertyRef))
        End Function

        Public Sub Save()
            SaveRecord(Me)
        End Sub

        Public Sub Delete()
            DeleteRecord(Me)
        End Sub

    End Class

End Namespace
