' The common view of the party-like and attorney-like records of every area of practice, for
' the lists of all parties and attorneys, the conflict check and the choose-a-party dialogs. Each
' adapter reads the common values from its SourceObject by member name; UpdateSource writes them
' back, and the program then calls SourceObject.Save() or .Delete() itself.

Imports System.Reflection

Namespace BranoBexDB.TLCommon

    ''' <summary>
    ''' Shared helpers for CommonParty and CommonAttorney. Members are found by name through
    ''' reflection, so one adapter can serve record types that have no common base.
    ''' </summary>
    Friend Module Adapters

        ''' <summary>The record types GetAllParties lists.</summary>
        Friend ReadOnly PartyTypes As Type() = {
            GetType(Criminal.MA.Person), GetType(Divorce.Common.Child), GetType(Divorce.Common.Party),
            GetType(GenLit.MA.Person), GetType(PersonalInjury.MA.Person), GetType(Probate.Common.Person),
            GetType(RealEstate.Common.Person), GetType(WorkersComp.MA.Employee), GetType(WorkersComp.MA.Employer),
            GetType(WorkersComp.MA.Insurer), GetType(WorkersComp.MA.ThirdParty), GetType(WorkersComp.MA.ThirdPartyInsurer),
            GetType(WorkersComp.MA.VocationalRehabilitation), GetType(Corporate.MA.Party), GetType(ConsultationData)}

        ''' <summary>The workers' compensation records, which hold their attorney in a*-named members.</summary>
        Friend ReadOnly WorkersCompTypes As Type() = {
            GetType(WorkersComp.MA.Employee), GetType(WorkersComp.MA.Employer), GetType(WorkersComp.MA.Insurer),
            GetType(WorkersComp.MA.ThirdParty), GetType(WorkersComp.MA.ThirdPartyInsurer)}

        ''' <summary>The record types GetAllAttorneys lists.</summary>
        Friend ReadOnly AttorneyTypes As Type() = {
            GetType(Criminal.MA.Attorney), GetType(Divorce.Common.OpposingCounsel), GetType(GenLit.MA.Attorney),
            GetType(PersonalInjury.MA.Attorney), GetType(Probate.Common.Attorney), GetType(RealEstate.Common.Attorney),
            GetType(WorkersComp.MA.Employee), GetType(WorkersComp.MA.Employer), GetType(WorkersComp.MA.Insurer),
            GetType(WorkersComp.MA.ThirdParty), GetType(WorkersComp.MA.ThirdPartyInsurer)}

        ''' <summary>The record type of the client an attorney record's client_id points to.</summary>
        Friend Function ClientType(ByVal attorneyType As Type) As Type
            ' Maps each non-workers'-comp attorney type to the type its client_id refers to.
            ' Workers'-comp types fall through to Nothing, because such a record holds the client
            ' itself, and Client() returns the record.
            Select Case attorneyType
                Case GetType(Criminal.MA.Attorney) : Return GetType(Criminal.MA.Person)
                Case GetType(Divorce.Common.OpposingCounsel) : Return GetType(Divorce.Common.Party)
                Case GetType(GenLit.MA.Attorney) : Return GetType(GenLit.MA.Person)
                Case GetType(PersonalInjury.MA.Attorney) : Return GetType(PersonalInjury.MA.Person)
                Case GetType(Probate.Common.Attorney) : Return GetType(Probate.Common.Person)
                Case GetType(RealEstate.Common.Attorney) : Return GetType(RealEstate.Common.Person)
            End Select
            Return Nothing
        End Function

        ''' <summary>The stored column of a record type that holds its case's index, or Nothing.</summary>
        Friend Function CaseColumn(ByVal t As Type) As String
            ' Candidate names are tried in order and the first existing public property wins. A
            ' result comes back only when that property is also among Columns(t), so a case-like
            ' property that is not stored yields Nothing and Delete skips the type.
            Dim p As PropertyInfo = FindProperty(t, False, "caseReference", "cReference", "cRef", "case_id")
            If p Is Nothing OrElse Not Columns(t).Contains(p) Then Return Nothing
            Return p.Name
        End Function

        ''' <summary>The first public property with one of the names (writable ones only when asked).</summary>
        Friend Function FindProperty(ByVal t As Type, ByVal writable As Boolean, ByVal ParamArray names() As String) As PropertyInfo
            ' The order of names is the priority order. Case is ignored, so "cref" would also find
            ' "cRef". With writable True, a property lacking a public setter (such as
            ' TLCase.index) is passed over and the next name is tried. An empty names array always
            ' gives Nothing.
            For Each name As String In names
                Dim p As PropertyInfo = t.GetProperty(name, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                If p IsNot Nothing AndAlso (Not writable OrElse p.GetSetMethod() IsNot Nothing) Then Return p
            Next
            Return Nothing
        End Function

        ''' <summary>The value of the first of the named properties the record has, as text ("" if none).</summary>
        Friend Function ReadValue(ByVal record As Object, ByVal ParamArray names() As String) As String
            ' A record without any of the named members, or with a Nothing value, reads as "".
            ' Other values go through CStr, so an Integer 42 becomes "42" and True becomes "True".
            Dim p As PropertyInfo = FindProperty(record.GetType, False, names)
            If p Is Nothing Then Return String.Empty
            Dim value As Object = p.GetValue(record, Nothing)
            If value Is Nothing Then Return String.Empty
            Return CStr(value)
        End Function

        ''' <summary>Sets the first of the named writable properties the record has.</summary>
        Friend Sub WriteValue(ByVal record As Object, ByVal value As String, ByVal ParamArray names() As String)
            Dim p As PropertyInfo = FindProperty(record.GetType, True, names)
            ' CTypeDynamic turns the text into the property's own type, for example "42" into
            ' Integer 42. Text that does not convert raises the conversion's exception. When no
            ' writable property matches, including an empty names array, nothing is written.
            If p IsNot Nothing Then p.SetValue(record, CTypeDynamic(value, p.PropertyType), Nothing)
        End Sub

        ''' <summary>The record of type t with this id, or Nothing.</summary>
        Friend Function LoadById(ByVal t As Type, ByVal id As Integer) As Object
            ' An id of 0 means no reference, so no query is run.
            If id = 0 Then Return Nothing
            ' Only the first matching row is used.
            Dim found As ArrayList = LoadRecordsOn(CurrentConnection(), t, "[id]=@p0", New Object() {id})
            If found.Count = 0 Then Return Nothing
            Return found(0)
        End Function

    End Module

    ''' <summary>A party-like record of any area, with the values the areas have in common.</summary>
    Public Class CommonParty

        ''' <summary>
        ''' The whole name read from fullName or name. nameFML falls back to it when the record has
        ''' no name parts.
        ''' </summary>
        Private m_name As String = String.Empty

        ''' <summary>
        ''' The record this adapter was built from. It stays Nothing for adapters made with the
        ''' parameterless constructor, and UpdateSource needs it set.
        ''' </summary>
        Public ReadOnly Property SourceObject As Object
        Public ReadOnly Property case_id As Integer
        Public ReadOnly Property role As String = String.Empty
        Public ReadOnly Property maidenName As String = String.Empty
        ''' <summary>
        ''' Read only by the conflict check in TL2Database, which compares its letters and digits
        ''' with the given SSN.
        ''' </summary>
        Friend ReadOnly Property taxID As String = String.Empty

        Public Property firstName As String = String.Empty
        Public Property middleName As String = String.Empty
        Public Property lastName As String = String.Empty
        Public Property address1 As String = String.Empty
        Public Property address2 As String = String.Empty
        Public Property city As String = String.Empty
        Public Property county As String = String.Empty
        Public Property state As String = String.Empty
        Public Property stateFull As String = String.Empty
        Public Property zip As String = String.Empty
        Public Property ssn As String = String.Empty
        Public Property dob As String = String.Empty
        Public Property gender As String = String.Empty
        Public Property email As String = String.Empty
        Public Property home_phone As String = String.Empty
        Public Property work_phone As String = String.Empty
        Public Property cell_phone As String = String.Empty

        ''' <summary>
        ''' Leaves SourceObject Nothing. Such an adapter can be filled in and passed to ConvertTo,
        ''' but not to UpdateSource.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>The common values of a party-like record.</summary>
        Friend Sub New(ByVal source As Object)
            SourceObject = source
            ' Each ReadValue gives "" when the record has none of the names, so every field of the
            ' adapter is a non-Nothing string.
            m_name = ReadValue(source, "fullName", "name")
            firstName = ReadValue(source, "firstName")
            middleName = ReadValue(source, "middleName")
            lastName = ReadValue(source, "lastName")
            maidenName = ReadValue(source, "maidenName")
            address1 = ReadValue(source, "address1")
            address2 = ReadValue(source, "address2")
            city = ReadValue(source, "city")
            county = ReadValue(source, "county")
            state = ReadValue(source, "state")
            stateFull = ReadValue(source, "stateFull")
            zip = ReadValue(source, "zip")
            ssn = ReadValue(source, "ssn")
            ' Some areas keep the number as taxID and others as federalID; the first one present
            ' is taken.
            taxID = ReadValue(source, "taxID", "federalID")
            dob = ReadValue(source, "dob")
            gender = ReadValue(source, "gender")
            email = ReadValue(source, "email")
            ' The phone member names depend on the record type; see HomePhoneNames and
            ' WorkPhoneNames.
            home_phone = ReadValue(source, HomePhoneNames(source.GetType))
            work_phone = ReadValue(source, WorkPhoneNames(source.GetType))
            cell_phone = ReadValue(source, "cellPhone")
            ' The first case-reference member present is turned into the case index by
            ' RecordLookup.RecordId.
            case_id = RecordLookup.RecordId(ReadValue(source, "caseReference", "cReference", "cRef", "case_id"))
            ' The role comes from the first role-like member when the type has one, even if its
            ' value is empty. In that case role stays "" instead of falling back to RoleOf.
            If FindProperty(source.GetType, False, "positionInCase", "pType", "reType", "glType", "coType") IsNot Nothing Then
                role = ReadValue(source, "positionInCase", "pType", "reType", "glType", "coType")
            Else
                role = RoleOf(source.GetType)
            End If
        End Sub

        ''' <summary>The records whose phone is a work phone.</summary>
        Private Shared ReadOnly BusinessTypes As Type() = {
            GetType(WorkersComp.MA.Employer), GetType(WorkersComp.MA.Insurer), GetType(WorkersComp.MA.ThirdParty),
            GetType(WorkersComp.MA.ThirdPartyInsurer), GetType(WorkersComp.MA.VocationalRehabilitation)}

        ''' <summary>
        ''' For business records the home phone has no source member, so it reads "" and is never
        ''' written back. Their single "phone" member is mapped to work_phone instead. For other
        ''' records "homePhone" is tried before "phone".
        ''' </summary>
        Private Shared Function HomePhoneNames(ByVal t As Type) As String()
            If Array.IndexOf(BusinessTypes, t) >= 0 Then Return New String() {}
            Return New String() {"homePhone", "phone"}
        End Function

        Private Shared Function WorkPhoneNames(ByVal t As Type) As String()
            If Array.IndexOf(BusinessTypes, t) >= 0 Then Return New String() {"phone"}
            Return New String() {"workPhone"}
        End Function

        ''' <summary>
        ''' Fixed labels for record types that have no role member. Any other type gives its bare
        ''' class name, such as "Person".
        ''' </summary>
        Private Shared Function RoleOf(ByVal t As Type) As String
            Select Case t
                Case GetType(Divorce.Common.Child) : Return "Child"
                Case GetType(WorkersComp.MA.Employee) : Return "Employee"
                Case GetType(WorkersComp.MA.Employer) : Return "Employer"
                Case GetType(WorkersComp.MA.Insurer) : Return "Insurer"
                Case GetType(WorkersComp.MA.ThirdParty) : Return "Third Party"
                Case GetType(WorkersComp.MA.ThirdPartyInsurer) : Return "Third Party Insurer"
                Case GetType(WorkersComp.MA.VocationalRehabilitation) : Return "Vocational Rehabilitation"
                Case GetType(ConsultationData) : Return "Consultation"
            End Select
            Return t.Name
        End Function

        ''' <summary>"First Middle Last", or the whole name of a record that has no name parts.</summary>
        Public Property nameFML As String
            Get
                ' The getter prefers the name parts. The setter changes only the stored whole
                ' name, so on a record whose parts are non-empty a set value does not show until
                ' the parts are cleared.
                Dim parts As String = RecordFormat.NameFML(firstName, middleName, lastName)
                If parts.Length > 0 Then Return parts
                Return m_name
            End Get
            Set(ByVal value As String)
                m_name = If(value, String.Empty)
            End Set
        End Property

        ''' <summary>"Last, First Middle"; empty when there is no last name.</summary>
        Public ReadOnly Property nameLFM As String
            Get
                ' Without a last name, "Last, First Middle" would begin with a comma, so "" is
                ' returned instead.
                If lastName.Trim.Length = 0 Then Return String.Empty
                Return RecordFormat.NameLFM(firstName, middleName, lastName)
            End Get
        End Property

        Public ReadOnly Property AddressString As String
            Get
                Return RecordFormat.AddressString(address1, address2, city, state, zip)
            End Get
        End Property

        ''' <summary>
        ''' A shallow copy: the clone shares the same SourceObject, so UpdateSource on either writes
        ''' into the same record.
        ''' </summary>
        Public Function Clone() As Object
            Return MemberwiseClone()
        End Function

        ''' <summary>A new record of the target type holding these common values (or a copy of this adapter).</summary>
        Public Function ConvertTo(ByVal targetType As Type) As Object
            ' For any other type, Activator.CreateInstance needs a public parameterless
            ' constructor. WriteTo fills only the common values, so the new record gets no case
            ' reference, role, maiden name or tax id from this adapter.
            If targetType Is GetType(CommonParty) Then Return Clone()
            Dim target As Object = Activator.CreateInstance(targetType)
            WriteTo(target)
            Return target
        End Function

        ''' <summary>Copies the common values back into SourceObject.</summary>
        Public Sub UpdateSource()
            ' Changes only the in-memory record; storing it is left to the caller's Save or
            ' Delete.
            WriteTo(SourceObject)
        End Sub

        Private Sub WriteTo(ByVal target As Object)
            Dim t As Type = target.GetType
            ' A target with a writable firstName or lastName gets the three name parts. Any other
            ' target gets the combined nameFML in fullName, or in name when fullName is absent.
            If FindProperty(t, True, "firstName", "lastName") IsNot Nothing Then
                WriteValue(target, firstName, "firstName")
                WriteValue(target, middleName, "middleName")
                WriteValue(target, lastName, "lastName")
            Else
                WriteValue(target, nameFML, "fullName", "name")
            End If
            WriteValue(target, address1, "address1")
            WriteValue(target, address2, "address2")
            WriteValue(target, city, "city")
            WriteValue(target, county, "county")
            WriteValue(target, state, "state")
            WriteValue(target, stateFull, "stateFull")
            WriteValue(target, zip, "zip")
            WriteValue(target, ssn, "ssn")
            WriteValue(target, dob, "dob")
            WriteValue(target, gender, "gender")
            WriteValue(target, email, "email")
            ' The phone names are chosen by the target's type, so a home phone copied to a
            ' business record is dropped. A work phone lands in that record's "phone".
            WriteValue(target, home_phone, HomePhoneNames(t))
            WriteValue(target, work_phone, WorkPhoneNames(t))
            WriteValue(target, cell_phone, "cellPhone")
        End Sub

        Public Overrides Function ToString() As String
            Return nameFML
        End Function

    End Class

    ''' <summary>An attorney-like record of any area, with the values the areas have in common.</summary>
    Public Class CommonAttorney

        ''' <summary>
        ''' The whole attorney name from the record's name member or nameFML, used by nameFML when
        ''' no parts are set.
        ''' </summary>
        Private m_name As String = String.Empty
        ''' <summary>
        ''' Set only for non-workers'-comp records and used by Client() to load the client. It stays
        ''' 0 otherwise, which makes LoadById return Nothing.
        ''' </summary>
        Private m_clientId As Integer

        Public ReadOnly Property SourceObject As Object
        Public ReadOnly Property case_id As Integer

        Public Property firstName As String = String.Empty
        Public Property middleName As String = String.Empty
        Public Property lastName As String = String.Empty
        Public Property firmName As String = String.Empty
        Public Property address1 As String = String.Empty
        Public Property address2 As String = String.Empty
        Public Property city As String = String.Empty
        Public Property state As String = String.Empty
        Public Property stateFull As String = String.Empty
        Public Property zip As String = String.Empty
        Public Property phone As String = String.Empty
        Public Property fax As String = String.Empty
        Public Property email As String = String.Empty
        Public Property bbo As String = String.Empty

        Public Sub New()
        End Sub

        ''' <summary>The common values of an attorney-like record.</summary>
        Friend Sub New(ByVal source As Object)
            SourceObject = source
            ' The twelve member names are read by position, so n(0) is the name, n(1) the firm,
            ' and so on up to n(11) for the BBO number.
            Dim n As String() = MemberNames(source.GetType)
            m_name = ReadValue(source, n(0), "nameFML")
            ' A workers' comp record's own name parts are the employee's, not its attorney's.
            If Array.IndexOf(WorkersCompTypes, source.GetType) < 0 Then
                firstName = ReadValue(source, "firstName")
                middleName = ReadValue(source, "middleName")
                lastName = ReadValue(source, "lastName")
            End If
            ' A record without the firm member listed in MemberNames is tried under "firm".
            firmName = ReadValue(source, n(1), "firm")
            address1 = ReadValue(source, n(2))
            address2 = ReadValue(source, n(3))
            city = ReadValue(source, n(4))
            state = ReadValue(source, n(5))
            stateFull = ReadValue(source, n(6))
            zip = ReadValue(source, n(7))
            phone = ReadValue(source, n(8))
            fax = ReadValue(source, n(9))
            email = ReadValue(source, n(10))
            bbo = ReadValue(source, n(11), "bbo")
            ' Must run before the Client() call below, which reads m_clientId to find the client
            ' record.
            If Array.IndexOf(WorkersCompTypes, source.GetType) < 0 Then m_clientId = RecordLookup.RecordId(ReadValue(source, "client_id"))
            ' A record with its own case_id uses it directly. Otherwise the case comes from the
            ' client. For a workers'-comp record Client() returns the record itself, so its own
            ' case reference is read through CommonParty.
            If FindProperty(source.GetType, False, "case_id") IsNot Nothing Then
                case_id = RecordLookup.RecordId(ReadValue(source, "case_id"))
            Else
                Dim client As Object = Client()
                If client IsNot Nothing Then case_id = New CommonParty(client).case_id
            End If
        End Sub

        ''' <summary>
        ''' The source members of name, firm, address1, address2, city, state, stateFull, zip,
        ''' phone, fax, email and bbo.
        ''' </summary>
        Private Shared Function MemberNames(ByVal t As Type) As String()
            ' Both arrays must keep the same twelve positions, because the constructor and
            ' UpdateSource index them as n(0) to n(11). Workers'-comp records keep their attorney
            ' in a-prefixed members.
            If Array.IndexOf(WorkersCompTypes, t) >= 0 Then
                Return New String() {"aFullName", "aFirm", "aAddress1", "aAddress2", "aCity", "aState", "aStateFull", "aZip", "aPhone", "aFax", "aEmail", "aBBONum"}
            End If
            Return New String() {"fullName", "firmName", "address1", "address2", "city", "state", "stateFull", "zip", "phone", "fax", "email", "bboNum"}
        End Function

        ''' <summary>The record of the client this attorney represents, or Nothing.</summary>
        Private Function Client() As Object
            If SourceObject Is Nothing Then Return Nothing
            ' A workers'-comp record is both the client and the holder of its attorney's values.
            If Array.IndexOf(WorkersCompTypes, SourceObject.GetType) >= 0 Then Return SourceObject
            Dim t As Type = ClientType(SourceObject.GetType)
            If t Is Nothing Then Return Nothing
            ' With m_clientId 0 or no matching row, Nothing is returned.
            Return LoadById(t, m_clientId)
        End Function

        ''' <summary>The name of the client this attorney represents ("" when unknown).</summary>
        Public Function GetClientName() As String
            Dim c As Object = Client()
            If c Is Nothing Then Return String.Empty
            ' The client is wrapped in a CommonParty so its name follows the same
            ' parts-or-whole-name rule.
            Return New CommonParty(c).nameFML
        End Function

        ''' <summary>"First Middle Last", or the whole name of a record that has no name parts.</summary>
        Public Property nameFML As String
            Get
                ' The same rule as CommonParty.nameFML. For workers'-comp records the parts are
                ' never read, so this normally returns the a-prefixed full name.
                Dim parts As String = RecordFormat.NameFML(firstName, middleName, lastName)
                If parts.Length > 0 Then Return parts
                Return m_name
            End Get
            Set(ByVal value As String)
                m_name = If(value, String.Empty)
            End Set
        End Property

        Public ReadOnly Property AddressString As String
            Get
                Return RecordFormat.AddressString(address1, address2, city, state, zip)
            End Get
        End Property

        ''' <summary>
        ''' A shallow copy, so the clone shares SourceObject with the original.
        ''' </summary>
        Public Function Clone() As CommonAttorney
            Return DirectCast(MemberwiseClone(), CommonAttorney)
        End Function

        ''' <summary>Copies the common values back into SourceObject.</summary>
        Public Sub UpdateSource()
            Dim n As String() = MemberNames(SourceObject.GetType)
            ' The name parts are written only to records whose own parts belong to the attorney.
            ' Writing them to a workers'-comp record would overwrite the employee's name.
            If Array.IndexOf(WorkersCompTypes, SourceObject.GetType) < 0 Then
                WriteValue(SourceObject, firstName, "firstName")
                WriteValue(SourceObject, middleName, "middleName")
                WriteValue(SourceObject, lastName, "lastName")
            End If
            ' The combined name is written as well, so a record that stores both the parts and a
            ' full name stays consistent.
            WriteValue(SourceObject, nameFML, n(0))
            ' Like the constructor, this falls back to "firm" or "bbo" when the primary member is
            ' missing, so values are written back to the member they were read from.
            WriteValue(SourceObject, firmName, n(1), "firm")
            WriteValue(SourceObject, address1, n(2))
            WriteValue(SourceObject, address2, n(3))
            WriteValue(SourceObject, city, n(4))
            WriteValue(SourceObject, state, n(5))
            WriteValue(SourceObject, stateFull, n(6))
            WriteValue(SourceObject, zip, n(7))
            WriteValue(SourceObject, phone, n(8))
            WriteValue(SourceObject, fax, n(9))
            WriteValue(SourceObject, email, n(10))
            WriteValue(SourceObject, bbo, n(11), "bbo")
        End Sub

        Public Overrides Function ToString() As String
            Return nameFML
        End Function

    End Class

End Namespace
