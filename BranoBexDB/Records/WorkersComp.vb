' Workers' compensation records (MA): one of each per case, found through the case's references
' (eReference employee, rReference employer, cReference insurer, tReference third party,
' iReference third-party insurer, vReference vocational rehabilitation, mReference medical
' treatment, jReference injury, dReference DIA), each holding the record's id as text. The a*
' values are the party's attorney; the CR* values are the insurer's claims representative.

Namespace BranoBexDB.WorkersComp.MA

    ''' <summary>The Department of Industrial Accidents numbers (num, numSub) and region of a case.</summary>
    <Table()>
    Public Class DIA

        ''' <summary>
        ''' With &lt;Table()&gt; given no arguments, TableName builds the table name from the full
        ''' type name BranoBexDB.WorkersComp.MA.DIA: it drops the prefix and turns dots into "_",
        ''' giving "WorkersComp_MA_DIA". KeyProperty picks this property as the key, and
        ''' CreateTableOn makes it INTEGER PRIMARY KEY AUTOINCREMENT; 0 means the record has no row
        ''' yet.
        ''' </summary>
        Public Property id As Integer
        ''' <summary>
        ''' A new record starts with String.Empty, and FromDb loads a NULL column as String.Empty
        ''' too, so these values are never Nothing after a load or on a new record.
        ''' </summary>
        Public Property num As String = String.Empty
        Public Property numSub As String = String.Empty
        Public Property region As String = String.Empty

        ''' <summary>The record with this id; a new, empty record (id 0) when there is none.</summary>
        Public Shared Function GetDIA(ByVal id As String) As DIA
            Return LoadOrNew(Of DIA)("id=@p0", RecordId(id))
        End Function

        Public Sub Save()
            ' When id is 0, SaveRecordOn drops the id column, runs a plain INSERT and reads
            ' last_insert_rowid() back into id. Otherwise it runs INSERT OR REPLACE with the
            ' current id, which overwrites that row as a whole.
            SaveRecord(Me)
        End Sub

        Public Sub Delete()
            ' Runs DELETE ... WHERE [id]=@p0 with this object's id and leaves the id on the
            ' object. A later Save on the same object therefore runs INSERT OR REPLACE and writes
            ' the row back under that id.
            DeleteRecord(Me)
        End Sub

    End Class

    ''' <summary>A party of a workers' compensation case with its attorney (the a* columns).</summary>
    Public MustInherit Class RepresentedParty
        Inherits AddressRecord

        ''' <summary>
        ''' RepresentedParty carries no Table attribute, and TableAttribute is declared
        ''' Inherited:=False, so CreateTables makes no table for it. Columns reads public instance
        ''' properties with a setter, inherited ones included, so these a* values and the inherited
        ''' address1..zip become columns of each derived table.
        ''' </summary>
        Public Property aAddress1 As String = String.Empty
        Public Property aAddress2 As String = String.Empty
        Public Property aBBONum As String = String.Empty
        Public Property aCity As String = String.Empty
        Public Property aEmail As String = String.Empty
        Public Property aFax As String = String.Empty
        Public Property aFirm As String = String.Empty
        Public Property aFullName As String = String.Empty
        Public Property aPhone As String = String.Empty
        Public Property aState As String = String.Empty
        Public Property aStateFull As String = String.Empty
        Public Property aZip As String = String.Empty

        ''' <summary>
        ''' This property has no setter, so Columns skips it and it gets no column. It is rebuilt
        ''' from the a* values on every read, so it follows edits to them at once.
        ''' </summary>
        Public ReadOnly Property AttorneyAddressString As String
            Get
                Return RecordFormat.AddressString(aAddress1, aAddress2, aCity, aState, aZip)
            End Get
        End Property

        Public ReadOnly Property AttorneyStreetAddress As String
            Get
                Return RecordFormat.StreetAddress(aAddress1, aAddress2)
            End Get
        End Property

        Public ReadOnly Property AttorneyAddressBlock As String
            Get
                Return RecordFormat.AddressBlock(aAddress1, aAddress2, aCity, aState, aZip)
            End Get
        End Property

        Public ReadOnly Property AttorneyCityStateZip As String
            Get
                Return RecordFormat.CityStateZip(aCity, aState, aZip)
            End Get
        End Property
    End Class

    ''' <summary>The injured employee and the employee's attorney.</summary>
    <Table()>
    Public Class Employee
        Inherits RepresentedParty

        ''' <summary>
        ''' The key of table "WorkersComp_MA_Employee"; a value of 0 means the employee has not been
        ''' saved.
        ''' </summary>
        Public Property id As Integer
        ''' <summary>
        ''' These are String columns, stored as TEXT exactly as given, so no numeric check happens
        ''' when the record is saved.
        ''' </summary>
        Public Property aww As String = String.Empty
        Public Property awwActual As String = String.Empty
        Public Property awwEstimated As String = String.Empty
        ''' <summary>
        ''' An Integer column: a NULL here loads as 0 through Activator.CreateInstance, the same
        ''' value a new record starts with.
        ''' </summary>
        Public Property case_id As Integer
        Public Property dependentsNo As String = String.Empty
        Public Property dob As String = String.Empty
        Public Property education As String = String.Empty
        Public Property firstName As String = String.Empty
        Public Property gender As String = String.Empty
        Public Property hireDate As String = String.Empty
        Public Property lastName As String = String.Empty
        Public Property maritalStatus As String = String.Empty
        Public Property middleName As String = String.Empty
        Public Property phone As String = String.Empty
        Public Property ssn As String = String.Empty
        Public Property title As String = String.Empty

        ''' <summary>
        ''' This property is derived and not stored. It has no setter, so Columns leaves it out and
        ''' it always reflects the current name parts.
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

        ''' <summary>
        ''' This property is computed on each read from dob and has no column. dob itself is kept as
        ''' text, because Storage stores a String property as TEXT without parsing it.
        ''' </summary>
        Public ReadOnly Property age As String
            Get
                Return RecordFormat.Age(dob)
            End Get
        End Property

        ''' <summary>The record with this id; a new, empty record (id 0) when there is none.</summary>
        Public Shared Function GetPerson(ByVal id As String) As Employee
            Return LoadOrNew(Of Employee)("id=@p0", RecordId(id))
        End Function

        Public Shared Function GetAllPeople() As ArrayList
            ' Returns every Employee row across all cases, because LoadRecordsOn gets no WHERE and
            ' appends ORDER BY [id]; rows with ids 7, 2, 4 come back as 2, 4, 7. Each loaded
            ' object gets its snapshot taken through SetChanged(record, False).
            Return LoadRecords(Of Employee)()
        End Function

        Public Sub Save()
            ' A single INSERT or INSERT OR REPLACE writes the employee's own columns together with
            ' the inherited attorney and address columns, all in one row.
            SaveRecord(Me)
        End Sub

        Public Sub Delete()
            DeleteRecord(Me)
        End Sub

    End Class

    ''' <summary>The employer and its attorney.</summary>
    <Table()>
    Public Class Employer
        Inherits RepresentedParty

        ''' <summary>
        ''' The key of table "WorkersComp_MA_Employer", named by the same rule as the other types
        ''' here.
        ''' </summary>
        Public Property id As Integer
        Public Property businessType As String = String.Empty
        Public Property case_id As Integer
        Public Property industryCode As String = String.Empty
        Public Property name As String = String.Empty
        Public Property phone As String = String.Empty
        ''' <summary>
        ''' This is a String column rather than a Boolean one, so it is stored as the text given and
        ''' not as 0/1.
        ''' </summary>
        Public Property selfInsured As String = String.Empty
        Public Property siNum As String = String.Empty
        Public Property taxID As String = String.Empty

        ''' <summary>The record with this id; a new, empty record (id 0) when there is none.</summary>
        Public Shared Function GetPerson(ByVal id As String) As Employer
            Return LoadOrNew(Of Employer)("id=@p0", RecordId(id))
        End Function

        Public Shared Function GetAllPeople() As ArrayList
            Return LoadRecords(Of Employer)()
        End Function

        Public Sub Save()
            SaveRecord(Me)
        End Sub

        Public Sub Delete()
            DeleteRecord(Me)
        End Sub

        ''' <summary>A copy of every value, id included.</summary>
        Public Function ShallowCopy() As Employer
            ' MemberwiseClone copies every field, id included, and all stored properties here are
            ' String or Integer, so changing the copy never changes the original. Saving the copy
            ' unchanged replaces the original's row; with its id set to 0 first, Save inserts a
            ' new row and gives the copy its own id.
            Return DirectCast(MemberwiseClone(), Employer)
        End Function

        Public Overrides Function ToString() As String
            ' Wherever the object is turned into text it shows the employer name, which is ""
            ' until a name is set.
            Return name
        End Function

    End Class

    ''' <summary>The injury: dates, codes, body parts and witnesses.</summary>
    <Table()>
    Public Class Injury

        ''' <summary>
        ''' The key of table "WorkersComp_MA_Injury". This type has no case_id column, so a row is
        ''' reached only through its id.
        ''' </summary>
        Public Property id As Integer
        Public Property codeA As String = String.Empty
        Public Property codeB As String = String.Empty
        Public Property codeC As String = String.Empty
        ''' <summary>
        ''' These dates are held as text. Storage parses and writes the "yyyy-MM-dd HH:mm:ss" form
        ''' only for Date properties, so these values are stored as entered.
        ''' </summary>
        Public Property deathDate As String = String.Empty
        Public Property incapacityDay1 As String = String.Empty
        Public Property incapacityDay5 As String = String.Empty
        Public Property occurrenceDate As String = String.Empty
        Public Property parts As String = String.Empty
        Public Property partsCodeA As String = String.Empty
        Public Property partsCodeB As String = String.Empty
        Public Property partsCodeC As String = String.Empty
        Public Property reportedDate As String = String.Empty
        Public Property returned As String = String.Empty
        Public Property returnedDate As String = String.Empty
        Public Property source As String = String.Empty
        ''' <summary>
        ''' The brackets only escape the Visual Basic keyword. The property's name, and so its
        ''' column name, is plain "type", which Storage writes as [type] in SQL like every other
        ''' column.
        ''' </summary>
        Public Property [type] As String = String.Empty
        Public Property witness1 As String = String.Empty
        Public Property witness2 As String = String.Empty
        Public Property witness3 As String = String.Empty
        Public Property witness4 As String = String.Empty
        Public Property workDate As String = String.Empty

        ''' <summary>The record with this id; a new, empty record (id 0) when there is none.</summary>
        Public Shared Function GetInjury(ByVal id As String) As Injury
            Return LoadOrNew(Of Injury)("id=@p0", RecordId(id))
        End Function

        Public Sub Save()
            SaveRecord(Me)
        End Sub

        Public Sub Delete()
            DeleteRecord(Me)
        End Sub

    End Class

    ''' <summary>The insurer, its claims representative and its attorney.</summary>
    <Table()>
    Public Class Insurer
        Inherits RepresentedParty

        ''' <summary>
        ''' The key of table "WorkersComp_MA_Insurer", whose columns also include the inherited a*
        ''' and address1..zip values.
        ''' </summary>
        Public Property id As Integer
        Public Property case_id As Integer
        Public Property caseFileNo As String = String.Empty
        ''' <summary>
        ''' The CR* values are a third address in the same row, alongside the insurer's own
        ''' inherited address and its attorney's a* address.
        ''' </summary>
        Public Property CRaddress1 As String = String.Empty
        Public Property CRaddress2 As String = String.Empty
        Public Property CRcity As String = String.Empty
        Public Property CRname As String = String.Empty
        Public Property CRphone As String = String.Empty
        Public Property CRstate As String = String.Empty
        Public Property CRstateFull As String = String.Empty
        Public Property CRzip As String = String.Empty
        Public Property name As String = String.Empty
        Public Property phone As String = String.Empty
        Public Property policyNo As String = String.Empty
        Public Property report As String = String.Empty
        Public Property reportDate As String = String.Empty
        Public Property taxID As String = String.Empty

        ''' <summary>
        ''' Built from the CR* values on each read; with no setter it is not a column.
        ''' </summary>
        Public ReadOnly Property CRAddressString As String
            Get
                Return RecordFormat.AddressString(CRaddress1, CRaddress2, CRcity, CRstate, CRzip)
            End Get
        End Property

        Public ReadOnly Property CRStreetAddress As String
            Get
                Return RecordFormat.StreetAddress(CRaddress1, CRaddress2)
            End Get
        End Property

        Public ReadOnly Property CRAddressBlock As String
            Get
                Return RecordFormat.AddressBlock(CRaddress1, CRaddress2, CRcity, CRstate, CRzip)
            End Get
        End Property

        Public ReadOnly Property CRCityStateZip As String
            Get
                Return RecordFormat.CityStateZip(CRcity, CRstate, CRzip)
            End Get
        End Property

        ''' <summary>The record with this id; a new, empty record (id 0) when there is none.</summary>
        Public Shared Function GetInsurer(ByVal id As String) As Insurer
            Return LoadOrNew(Of Insurer)("id=@p0", RecordId(id))
        End Function

        Public Shared Function GetAllInsurers() As ArrayList
            ' Returns every insurer row in the database, of all cases, as an ArrayList of Insurer
            ' ordered by id.
            Return LoadRecords(Of Insurer)()
        End Function

        Public Sub Save()
            SaveRecord(Me)
        End Sub

        Public Sub Delete()
            DeleteRecord(Me)
        End Sub

        ''' <summary>A copy of every value, id included.</summary>
        Public Function ShallowCopy() As Insurer
            ' The copy keeps the id, so a Save on it overwrites the original's row unless its id
            ' is set to 0 first.
            Return DirectCast(MemberwiseClone(), Insurer)
        End Function

        Public Overrides Function ToString() As String
            Return name
        End Function

    End Class

    ''' <summary>The treating facility and physician (P*).</summary>
    <Table()>
    Public Class MedicalTreatment
        Inherits AddressRecord

        ''' <summary>
        ''' MedicalTreatment inherits AddressRecord directly, not RepresentedParty, so its table
        ''' "WorkersComp_MA_MedicalTreatment" has no a* columns and also no case_id.
        ''' </summary>
        Public Property id As Integer
        Public Property name As String = String.Empty
        ''' <summary>
        ''' The P* values are separate columns from the inherited address1..zip, so one row holds
        ''' two addresses.
        ''' </summary>
        Public Property Paddress1 As String = String.Empty
        Public Property Paddress2 As String = String.Empty
        Public Property Pcity As String = String.Empty
        Public Property Pname As String = String.Empty
        Public Property Pstate As String = String.Empty
        Public Property PstateFull As String = String.Empty
        Public Property Pzip As String = String.Empty

        ''' <summary>
        ''' Derived from the P* values on each read and never stored.
        ''' </summary>
        Public ReadOnly Property PAddressString As String
            Get
                Return RecordFormat.AddressString(Paddress1, Paddress2, Pcity, Pstate, Pzip)
            End Get
        End Property

        Public ReadOnly Property PStreetAddress As String
            Get
                Return RecordFormat.StreetAddress(Paddress1, Paddress2)
            End Get
        End Property

        Public ReadOnly Property PCityStateZip As String
            Get
                Return RecordFormat.CityStateZip(Pcity, Pstate, Pzip)
            End Get
        End Property

        Public ReadOnly Property PAddressBlock As String
            Get
                Return RecordFormat.AddressBlock(Paddress1, Paddress2, Pcity, Pstate, Pzip)
            End Get
        End Property

        ''' <summary>The record with this id; a new, empty record (id 0) when there is none.</summary>
        Public Shared Function GetMedicalTreatment(ByVal id As String) As MedicalTreatment
            Return LoadOrNew(Of MedicalTreatment)("id=@p0", RecordId(id))
        End Function

        Public Shared Function GetAllMedicalTreatments() As ArrayList
            ' Returns all rows ordered by id; with no case_id, nothing here narrows them to one
            ' case.
            Return LoadRecords(Of MedicalTreatment)()
        End Function

        Public Sub Save()
            SaveRecord(Me)
        End Sub

        Public Sub Delete()
            DeleteRecord(Me)
        End Sub

        ''' <summary>A copy of every value, id included.</summary>
        Public Function ShallowCopy() As MedicalTreatment
            ' The id is copied too. With the id set to 0, Save gives the copy a new row instead of
            ' replacing the original.
            Return DirectCast(MemberwiseClone(), MedicalTreatment)
        End Function

        Public Overrides Function ToString() As String
            Return name
        End Function

    End Class

    ''' <summary>A third party liable for the injury and its attorney.</summary>
    <Table()>
    Public Class ThirdParty
        Inherits RepresentedParty

        ''' <summary>
        ''' The key of table "WorkersComp_MA_ThirdParty".
        ''' </summary>
        Public Property id As Integer
        Public Property case_id As Integer
        Public Property name As String = String.Empty
        Public Property phone As String = String.Empty
        Public Property status As String = String.Empty

        ''' <summary>The record with this id; a new, empty record (id 0) when there is none.</summary>
        Public Shared Function GetParty(ByVal id As String) As ThirdParty
            Return LoadOrNew(Of ThirdParty)("id=@p0", RecordId(id))
        End Function

        Public Shared Function GetAllPeople() As ArrayList
            ' Returns all third-party rows of every case, ordered by id.
            Return LoadRecords(Of ThirdParty)()
        End Function

        Public Sub Save()
            SaveRecord(Me)
        End Sub

        Public Sub Delete()
            DeleteRecord(Me)
        End Sub

        ''' <summary>A copy of every value, id included.</summary>
        Public Function ShallowCopy() As ThirdParty
            ' MemberwiseClone copies the String and Integer values, including id and case_id.
            Return DirectCast(MemberwiseClone(), ThirdParty)
        End Function

        Public Overrides Function ToString() As String
            ' Shows name when the object is turned into text; that is "" for a new record.
            Return name
        End Function

    End Class

    ''' <summary>The third party's insurer, its claims representative and its attorney.</summary>
    <Table()>
    Public Class ThirdPartyInsurer
        Inherits RepresentedParty

        ''' <summary>
        ''' The key of table "WorkersComp_MA_ThirdPartyInsurer". This table is separate from
        ''' Insurer's even though both use the same CR* column names.
        ''' </summary>
        Public Property id As Integer
        Public Property case_id As Integer
        Public Property cfNum As String = String.Empty
        Public Property CRaddress1 As String = String.Empty
        Public Property CRaddress2 As String = String.Empty
        Public Property CRcity As String = String.Empty
        Public Property CRname As String = String.Empty
        Public Property CRphone As String = String.Empty
        Public Property CRstate As String = String.Empty
        Public Property CRstateFull As String = String.Empty
        Public Property CRzip As String = String.Empty
        Public Property name As String = String.Empty
        Public Property phone As String = String.Empty
        Public Property pNum As String = String.Empty

        ''' <summary>
        ''' Built from this row's CR* values on each read, so it does not read the Insurer table.
        ''' </summary>
        Public ReadOnly Property CRAddressString As String
            Get
                Return RecordFormat.AddressString(CRaddress1, CRaddress2, CRcity, CRstate, CRzip)
            End Get
        End Property

        Public ReadOnly Property CRStreetAddress As String
            Get
                Return RecordFormat.StreetAddress(CRaddress1, CRaddress2)
            End Get
        End Property

        Public ReadOnly Property CRAddressBlock As String
            Get
                Return RecordFormat.AddressBlock(CRaddress1, CRaddress2, CRcity, CRstate, CRzip)
            End Get
        End Property

        Public ReadOnly Property CRCityStateZip As String
            Get
                Return RecordFormat.CityStateZip(CRcity, CRstate, CRzip)
            End Get
        End Property

        ''' <summary>The record with this id; a new, empty record (id 0) when there is none.</summary>
        Public Shared Function GetInsurer(ByVal id As String) As ThirdPartyInsurer
            Return LoadOrNew(Of ThirdPartyInsurer)("id=@p0", RecordId(id))
        End Function

        Public Shared Function GetAllInsurers() As ArrayList
            ' Returns every row of this type across all cases, ordered by id.
            Return LoadRecords(Of ThirdPartyInsurer)()
        End Function

        Public Sub Save()
            SaveRecord(Me)
        End Sub

        Public Sub Delete()
            DeleteRecord(Me)
        End Sub

        ''' <summary>A copy of every value, id included.</summary>
        Public Function ShallowCopy() As ThirdPartyInsurer
            ' A Save on the copy as it stands replaces the row of the id it carries.
            Return DirectCast(MemberwiseClone(), ThirdPartyInsurer)
        End Function

        Public Overrides Function ToString() As String
            Return name
        End Function

    End Class

    ''' <summary>The vocational rehabilitation provider.</summary>
    <Table()>
    Public Class VocationalRehabilitation
        Inherits AddressRecord

        ''' <summary>
        ''' The key of table "WorkersComp_MA_VocationalRehabilitation"; the inherited address1..zip
        ''' are stored in the same row.
        ''' </summary>
        Public Property id As Integer
        Public Property case_id As Integer
        Public Property counselor As String = String.Empty
        Public Property dotCode As String = String.Empty
        Public Property goal As String = String.Empty
        Public Property name As String = String.Empty
        Public Property phone As String = String.Empty
        ''' <summary>
        ''' A date held as text and stored as TEXT without being parsed.
        ''' </summary>
        Public Property referralDate As String = String.Empty
        Public Property specialist As String = String.Empty

        ''' <summary>The record with this id; a new, empty record (id 0) when there is none.</summary>
        Public Shared Function GetVRInfo(ByVal id As String) As VocationalRehabilitation
            Return LoadOrNew(Of VocationalRehabilitation)("id=@p0", RecordId(id))
        End Function

        Public Shared Function GetAllVRInfo() As ArrayList
            ' Returns all rows of this type, of every case, as an ArrayList ordered by id.
            Return LoadRecords(Of VocationalRehabilitation)()
        End Function

        Public Sub Save()
            ' A record loaded through GetVRInfo keeps its id, so saving it replaces its own row; a
            ' new record gets its id here.
            SaveRecord(Me)
        End Sub

        Public Sub Delete()
            ' The object keeps its id after the row is deleted.
            DeleteRecord(Me)
        End Sub

        ''' <summary>A copy of every value, id included.</summary>
        Public Function ShallowCopy() As VocationalRehabilitation
            ' The copy shares no state with the original beyond equal values, but it has the same
            ' id until that id is changed.
            Return DirectCast(MemberwiseClone(), VocationalRehabilitation)
        End Function

        Public Overrides Function ToString() As String
            ' Shows name, which starts as String.Empty.
            Return name
        End Function

    End Class

End Namespace
