' Storage: the open database connection and the helper with which each record type loads,
' saves and deletes itself. The database is an SQLite file (Mono.Data.Sqlite); TL2Database opens
' and closes it, and creates the tables of every record type when it opens a file.
'
' How a record type uses it (types in any BranoBexDB.* namespace of this assembly):
'
'   <Table()>                                  ' table "Divorce_Common_Party" (full name below
'   Public Class Party                         ' BranoBexDB, dots made "_"), key column "id"
'       Inherits TrackedRecord                 ' optional: gives hasChanged (see below)
'       Public Property id As Integer          ' key: INTEGER PRIMARY KEY AUTOINCREMENT (a deleted record's key is not given out again, as in Access), 0 = not saved yet
'       Public Property caseReference As Integer
'       Public Property firstName As String = String.Empty
'       <NotStored()> Public Property selected As Boolean    ' in-memory flag, no column
'       Public ReadOnly Property fullName As String          ' no setter: derived, no column
'           ...
'       Public Shared Function GetParties(ByVal caseIndex As Integer) As ArrayList
'           Return LoadRecords(Of Party)("caseReference=@p0", caseIndex)
'       End Function
'       Public Shared Function GetParty(ByVal partyRef As String) As Party
'           Return LoadRecord(Of Party)("id=@p0", CInt(Val(partyRef)))   ' Nothing if none
'       End Function
'       Public Sub Save()
'           SaveRecord(Me)          ' id = 0: INSERT and set id; else INSERT OR REPLACE
'       End Sub
'       Public Sub SaveAsNew()
'           SaveRecordAsNew(Me)     ' always INSERT, sets the new id
'       End Sub
'       Public Sub Delete()
'           DeleteRecord(Me)        ' DELETE by key
'       End Sub
'   End Class
'
' Rules:
' * Columns are the public instance properties with a setter (any access: a "Friend Set" key
'   works) of type String, Integer, Long, Short, Boolean, Date, Double, Single or Decimal, named
'   as the properties, minus those marked <NotStored()>. The key property is always a column; it
'   may be ReadOnly (an auto-property: its backing field "_id" is set) or Friend.
' * <Table("CaseInfo", "index")> gives another table name and/or key property name.
' * Types: String TEXT, Date TEXT (yyyy-MM-dd HH:mm:ss), Boolean INTEGER 0/1, integers INTEGER,
'   others REAL. A NULL column loads as String.Empty into a String, the default otherwise.
' * WHERE fragments name columns and take values as parameters @p0, @p1, ... in the order of
'   the values given. Rows come back ordered by the key.
' * Missing tables are created and missing columns added when a database is opened/checked.
' * hasChanged (TrackedRecord) is True when a column value differs from the record's values when
'   it was created, loaded or saved, or when hasChanged was last set False (Nothing and "" count
'   as equal, as a bound editor writes ""); setting it True makes it True until the next of these.
'
' Members (Friend, module Storage, callable unqualified anywhere in BranoBexDB.*):
'   LoadRecords(Of T)() / LoadRecords(Of T)(where, values...) As ArrayList (of T)
'   LoadRecord(Of T)(where, values...) As T            first match or Nothing
'   SaveRecord(record) / SaveRecordAsNew(record) / DeleteRecord(record)
'   DeleteRecords(Of T)(where, values...)
'   Execute(sql, values...) As Integer                  any statement on the open database
'   Connection                                          the open SqliteConnection (Nothing if none)
'   All throw InvalidOperationException when no database is open.

Imports System.Globalization
Imports System.Reflection
Imports Mono.Data.Sqlite

Namespace BranoBexDB

    ''' <summary>Stores a record type in the database; optional table and key property names.</summary>
    <AttributeUsage(AttributeTargets.Class, Inherited:=False)>
    Friend NotInheritable Class TableAttribute
        Inherits Attribute

        Public ReadOnly Property Name As String
        Public ReadOnly Property Key As String

        Public Sub New(Optional ByVal name As String = "", Optional ByVal key As String = "id")
            Me.Name = name
            Me.Key = key
        End Sub
    End Class

    ''' <summary>Marks a read/write property that is kept in memory only.</summary>
    <AttributeUsage(AttributeTargets.Property)>
    Friend NotInheritable Class NotStoredAttribute
        Inherits Attribute
    End Class

    ''' <summary>A record with a postal address, and that address as the merges, reports and wizards print it.</summary>
    Public MustInherit Class AddressRecord
        Public Property address1 As String = String.Empty
        Public Property address2 As String = String.Empty
        Public Property city As String = String.Empty
        Public Property state As String = String.Empty
        Public Property stateFull As String = String.Empty
        Public Property zip As String = String.Empty

        Public ReadOnly Property AddressString As String
            Get
                Return RecordFormat.AddressString(address1, address2, city, state, zip)
            End Get
        End Property

        Public ReadOnly Property StreetAddress As String
            Get
                Return RecordFormat.StreetAddress(address1, address2)
            End Get
        End Property

        Public ReadOnly Property AddressBlock As String
            Get
                Return RecordFormat.AddressBlock(address1, address2, city, state, zip)
            End Get
        End Property

        Public ReadOnly Property CityStateZip As String
            Get
                Return RecordFormat.CityStateZip(city, state, zip)
            End Get
        End Property
    End Class

    ''' <summary>An attorney of a case's party: the columns the attorney tables share.</summary>
    Public MustInherit Class AttorneyRecord
        Inherits AddressRecord

        Public Property id As Integer
        Public Property bboNum As String = String.Empty
        Public Property case_id As Integer
        Public Property client_id As Integer
        Public Property email As String = String.Empty
        Public Property fax As String = String.Empty
        Public Property firmName As String = String.Empty
        Public Property fullName As String = String.Empty
        Public Property phone As String = String.Empty

        ''' <summary>The lines under the attorney's name in a signature block: firm, then address.</summary>
        Public ReadOnly Property AttorneyAddressBlock As String
            Get
                Return RecordFormat.Lines(firmName, AddressBlock)
            End Get
        End Property

        Public Sub Save()
            SaveRecord(Me)
        End Sub

        Public Sub Delete()
            DeleteRecord(Me)
        End Sub
    End Class

    ''' <summary>An address record whose hasChanged tells whether its stored values changed (see the top comment).</summary>
    Public MustInherit Class TrackedRecord
        Inherits AddressRecord

        <NotStored()> Public Property hasChanged As Boolean
            Get
                Return IsChanged(Me)
            End Get
            Set(ByVal value As Boolean)
                SetChanged(Me, value)
            End Set
        End Property
    End Class

    Friend Module Storage

        ''' <summary>The open main database; Nothing when no database is open.</summary>
        Friend Connection As SqliteConnection

        ''' <summary>One command at a time on the shared connection (background workers use it too).</summary>
        Private ReadOnly m_lock As New Object

        ''' <summary>Each record's column values when it was loaded or saved, or hasChanged was set
        ''' (an empty array: set True). A record without one compares with a new record of its type.</summary>
        Private ReadOnly m_snapshots As New System.Runtime.CompilerServices.ConditionalWeakTable(Of Object, Object())

        Private Function ColumnValues(ByVal record As Object) As Object()
            Dim values As New List(Of Object)
            For Each p As PropertyInfo In Columns(record.GetType())
                values.Add(If(p.GetValue(record, Nothing), String.Empty))
            Next
            Return values.ToArray()
        End Function

        Friend Function IsChanged(ByVal record As Object) As Boolean
            Dim before As Object() = Nothing
            If Not m_snapshots.TryGetValue(record, before) Then before = ColumnValues(Activator.CreateInstance(record.GetType()))
            Dim now As Object() = ColumnValues(record)
            If before.Length <> now.Length Then Return True
            For i As Integer = 0 To now.Length - 1
                If Not Object.Equals(before(i), now(i)) Then Return True
            Next
            Return False
        End Function

        Friend Sub SetChanged(ByVal record As Object, ByVal value As Boolean)
            m_snapshots.Remove(record)
            m_snapshots.Add(record, If(value, New Object() {}, ColumnValues(record)))
        End Sub

        ''' <summary>Opens (and creates when missing) an SQLite file.</summary>
        Friend Function OpenFile(ByVal fileName As String) As SqliteConnection
            Dim conn As New SqliteConnection("Data Source=" & fileName & ";Version=3;Pooling=False")
            conn.Open()
            Return conn
        End Function

        Friend Function TableName(ByVal t As Type) As String
            Dim attr = DirectCast(Attribute.GetCustomAttribute(t, GetType(TableAttribute), False), TableAttribute)
            If attr IsNot Nothing AndAlso attr.Name.Length > 0 Then Return attr.Name
            Dim name As String = t.FullName
            If name.StartsWith("BranoBexDB.") Then name = name.Substring("BranoBexDB.".Length)
            Return name.Replace(".", "_").Replace("+", "_")
        End Function

        Friend Function KeyProperty(ByVal t As Type) As PropertyInfo
            Dim attr = DirectCast(Attribute.GetCustomAttribute(t, GetType(TableAttribute), False), TableAttribute)
            Dim key As String = If(attr Is Nothing, "id", attr.Key)
            If key.Length = 0 Then Return Nothing
            Return t.GetProperty(key, BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
        End Function

        ''' <summary>The stored properties of a record type (the key first).</summary>
        Friend Function Columns(ByVal t As Type) As List(Of PropertyInfo)
            Dim key As PropertyInfo = KeyProperty(t)
            Dim result As New List(Of PropertyInfo)
            If key IsNot Nothing Then result.Add(key)
            For Each p As PropertyInfo In t.GetProperties(BindingFlags.Public Or BindingFlags.Instance)
                If p.GetIndexParameters().Length > 0 OrElse SqlType(p.PropertyType) Is Nothing Then Continue For
                If key IsNot Nothing AndAlso p.Name = key.Name Then Continue For
                If p.GetSetMethod(True) Is Nothing OrElse p.IsDefined(GetType(NotStoredAttribute), True) Then Continue For
                result.Add(p)
            Next
            Return result
        End Function

        Private Function SqlType(ByVal t As Type) As String
            Select Case Type.GetTypeCode(t)
                Case TypeCode.String, TypeCode.DateTime
                    Return "TEXT"
                Case TypeCode.Int16, TypeCode.Int32, TypeCode.Int64, TypeCode.Boolean
                    Return "INTEGER"
                Case TypeCode.Double, TypeCode.Single, TypeCode.Decimal
                    Return "REAL"
            End Select
            Return Nothing
        End Function

        Friend Function CurrentConnection() As SqliteConnection
            If Connection Is Nothing Then Throw New InvalidOperationException("No database is open.")
            Return Connection
        End Function

        Private Function NewCommand(ByVal conn As SqliteConnection, ByVal sql As String, ByVal values() As Object) As SqliteCommand
            Dim cmd As New SqliteCommand(sql, conn)
            If values IsNot Nothing Then
                For i As Integer = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue("@p" & i, ToDb(values(i)))
                Next
            End If
            Return cmd
        End Function

        Private Function ToDb(ByVal value As Object) As Object
            If value Is Nothing Then Return DBNull.Value
            If TypeOf value Is Date Then Return CDate(value).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
            If TypeOf value Is Boolean Then Return If(CBool(value), 1, 0)
            Return value
        End Function

        Private Function FromDb(ByVal value As Object, ByVal t As Type) As Object
            If value Is Nothing OrElse IsDBNull(value) Then
                If t Is GetType(String) Then Return String.Empty
                Return Activator.CreateInstance(t)
            End If
            If t Is GetType(Date) AndAlso TypeOf value Is String Then
                Return Date.Parse(CStr(value), CultureInfo.InvariantCulture)
            End If
            Return CTypeDynamic(value, t)
        End Function

        ''' <summary>Runs a statement on a connection; values are @p0, @p1, ...</summary>
        Friend Function ExecuteOn(ByVal conn As SqliteConnection, ByVal sql As String, ByVal ParamArray values() As Object) As Integer
            SyncLock m_lock
                Using cmd = NewCommand(conn, sql, values)
                    Return cmd.ExecuteNonQuery()
                End Using
            End SyncLock
        End Function

        ''' <summary>Runs a statement on the open database; values are @p0, @p1, ...</summary>
        Friend Function Execute(ByVal sql As String, ByVal ParamArray values() As Object) As Integer
            Return ExecuteOn(CurrentConnection(), sql, values)
        End Function

        ''' <summary>First column of the first row, or Nothing.</summary>
        Friend Function ScalarOn(ByVal conn As SqliteConnection, ByVal sql As String, ByVal ParamArray values() As Object) As Object
            SyncLock m_lock
                Using cmd = NewCommand(conn, sql, values)
                    Dim result As Object = cmd.ExecuteScalar()
                    If IsDBNull(result) Then Return Nothing
                    Return result
                End Using
            End SyncLock
        End Function

        ''' <summary>The first column of every row, as strings (for distinct lists).</summary>
        Friend Function ColumnValuesOn(ByVal conn As SqliteConnection, ByVal sql As String, ByVal ParamArray values() As Object) As ArrayList
            Dim result As New ArrayList
            SyncLock m_lock
                Using cmd = NewCommand(conn, sql, values), reader = cmd.ExecuteReader()
                    While reader.Read()
                        If Not reader.IsDBNull(0) Then result.Add(Convert.ToString(reader.GetValue(0), CultureInfo.InvariantCulture))
                    End While
                End Using
            End SyncLock
            Return result
        End Function

        ''' <summary>Loads the rows of a table (WHERE fragment optional) into new objects of type t.</summary>
        Friend Function LoadRecordsOn(ByVal conn As SqliteConnection, ByVal t As Type, ByVal where As String, ByVal values() As Object) As ArrayList
            Dim sql As String = "SELECT * FROM [" & TableName(t) & "]"
            If where IsNot Nothing AndAlso where.Trim.Length > 0 Then sql &= " WHERE " & where
            Dim key As PropertyInfo = KeyProperty(t)
            If key IsNot Nothing Then sql &= " ORDER BY [" & key.Name & "]"

            Dim byName As New Dictionary(Of String, PropertyInfo)(StringComparer.OrdinalIgnoreCase)
            For Each p As PropertyInfo In Columns(t)
                byName(p.Name) = p
            Next

            Dim result As New ArrayList
            SyncLock m_lock
                Using cmd = NewCommand(conn, sql, values), reader = cmd.ExecuteReader()
                    While reader.Read()
                        Dim record As Object = Activator.CreateInstance(t)
                        For i As Integer = 0 To reader.FieldCount - 1
                            Dim p As PropertyInfo = Nothing
                            If byName.TryGetValue(reader.GetName(i), p) Then
                                SetValue(record, p, FromDb(reader.GetValue(i), p.PropertyType))
                            End If
                        Next
                        SetChanged(record, False)
                        result.Add(record)
                    End While
                End Using
            End SyncLock
            Return result
        End Function

        ''' <summary>All records of type T in the open database.</summary>
        Friend Function LoadRecords(Of T As New)() As ArrayList
            Return LoadRecordsOn(CurrentConnection(), GetType(T), "", Nothing)
        End Function

        ''' <summary>The records of type T matching the WHERE fragment ("" = all), values as @p0, @p1, ...</summary>
        Friend Function LoadRecords(Of T As New)(ByVal where As String, ByVal ParamArray values() As Object) As ArrayList
            Return LoadRecordsOn(CurrentConnection(), GetType(T), where, values)
        End Function

        ''' <summary>The first record of type T matching the WHERE fragment, or Nothing.</summary>
        Friend Function LoadRecord(Of T As New)(ByVal where As String, ByVal ParamArray values() As Object) As T
            Dim found As ArrayList = LoadRecords(Of T)(where, values)
            If found.Count = 0 Then Return Nothing
            Return DirectCast(found(0), T)
        End Function

        Private Sub SetValue(ByVal record As Object, ByVal p As PropertyInfo, ByVal value As Object)
            If p.GetSetMethod(True) IsNot Nothing Then
                p.SetValue(record, value, Nothing)
                Return
            End If
            ' ReadOnly auto-property: set its backing field
            Dim t As Type = record.GetType()
            While t IsNot Nothing
                Dim f As FieldInfo = t.GetField("_" & p.Name, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.DeclaredOnly)
                If f IsNot Nothing Then
                    f.SetValue(record, value)
                    Return
                End If
                t = t.BaseType
            End While
        End Sub

        ''' <summary>Inserts (key 0, or asNew) or replaces the record's row; sets the key of a new row.</summary>
        Friend Sub SaveRecordOn(ByVal conn As SqliteConnection, ByVal record As Object, ByVal asNew As Boolean)
            Dim t As Type = record.GetType()
            Dim cols As List(Of PropertyInfo) = Columns(t)
            Dim key As PropertyInfo = KeyProperty(t)
            Dim isNew As Boolean = asNew OrElse key Is Nothing OrElse CLng(key.GetValue(record, Nothing)) = 0
            If isNew AndAlso key IsNot Nothing Then cols.Remove(key)

            Dim names As New List(Of String)
            Dim marks As New List(Of String)
            Dim values As New List(Of Object)
            For i As Integer = 0 To cols.Count - 1
                names.Add("[" & cols(i).Name & "]")
                marks.Add("@p" & i)
                values.Add(cols(i).GetValue(record, Nothing))
            Next
            Dim sql As String = If(isNew, "INSERT", "INSERT OR REPLACE") & " INTO [" & TableName(t) & "] (" &
                String.Join(",", names) & ") VALUES (" & String.Join(",", marks) & ")"

            SyncLock m_lock
                Using cmd = NewCommand(conn, sql, values.ToArray())
                    cmd.ExecuteNonQuery()
                End Using
                If isNew AndAlso key IsNot Nothing Then
                    Using cmd As New SqliteCommand("SELECT last_insert_rowid()", conn)
                        SetValue(record, key, CTypeDynamic(cmd.ExecuteScalar(), key.PropertyType))
                    End Using
                End If
            End SyncLock
            SetChanged(record, False)
        End Sub

        ''' <summary>Saves the record: a new row when its key is 0 (the key is set), else its row.</summary>
        Friend Sub SaveRecord(ByVal record As Object)
            SaveRecordOn(CurrentConnection(), record, False)
        End Sub

        ''' <summary>Saves the record as a new row and sets its key.</summary>
        Friend Sub SaveRecordAsNew(ByVal record As Object)
            SaveRecordOn(CurrentConnection(), record, True)
        End Sub

        ''' <summary>Deletes the record's row (by key).</summary>
        Friend Sub DeleteRecord(ByVal record As Object)
            Dim t As Type = record.GetType()
            Dim key As PropertyInfo = KeyProperty(t)
            Execute("DELETE FROM [" & TableName(t) & "] WHERE [" & key.Name & "]=@p0", key.GetValue(record, Nothing))
        End Sub

        ''' <summary>Deletes the rows of type T's table matching the WHERE fragment.</summary>
        Friend Sub DeleteRecords(Of T)(ByVal where As String, ByVal ParamArray values() As Object)
            Execute("DELETE FROM [" & TableName(GetType(T)) & "] WHERE " & where, values)
        End Sub

        ''' <summary>Creates the table of a record type, or adds the columns it lacks.</summary>
        Friend Sub CreateTableOn(ByVal conn As SqliteConnection, ByVal t As Type)
            Dim table As String = TableName(t)
            Dim key As PropertyInfo = KeyProperty(t)
            Dim existing As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            SyncLock m_lock
                Using cmd As New SqliteCommand("PRAGMA table_info([" & table & "])", conn), reader = cmd.ExecuteReader()
                    While reader.Read()
                        existing.Add(CStr(reader("name")))
                    End While
                End Using
            End SyncLock

            If existing.Count = 0 Then
                Dim defs As New List(Of String)
                For Each p As PropertyInfo In Columns(t)
                    If key IsNot Nothing AndAlso p.Name = key.Name Then
                        defs.Add("[" & p.Name & "] INTEGER PRIMARY KEY AUTOINCREMENT")
                    Else
                        defs.Add("[" & p.Name & "] " & SqlType(p.PropertyType))
                    End If
                Next
                ExecuteOn(conn, "CREATE TABLE [" & table & "] (" & String.Join(", ", defs) & ")")
            Else
                For Each p As PropertyInfo In Columns(t)
                    If Not existing.Contains(p.Name) Then
                        ExecuteOn(conn, "ALTER TABLE [" & table & "] ADD COLUMN [" & p.Name & "] " & SqlType(p.PropertyType))
                    End If
                Next
            End If
        End Sub

        ''' <summary>Creates or completes the tables of every record type marked with Table.</summary>
        Friend Sub CreateTables(ByVal conn As SqliteConnection)
            For Each t As Type In GetType(Storage).Assembly.GetTypes()
                If t.IsDefined(GetType(TableAttribute), False) Then CreateTableOn(conn, t)
            Next
        End Sub

    End Module

End Namespace
