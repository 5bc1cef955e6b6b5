Imports Mono.Data.Sqlite

Namespace BranoBexDB

    ''' <summary>
    ''' The database the program works on: one SQLite file, named by the program. Opening it
    ''' closes the one open before, refuses a missing file and creates the tables a new file lacks.
    ''' </summary>
    Public NotInheritable Class TL2Database

        Private Shared m_fileName As String = String.Empty

        Private Sub New()
        End Sub

        ''' <summary>Opens the database file (a new, empty file gets the schema); closes the open one first.</summary>
        Public Shared Sub OpenDatabase(ByVal fileName As String)
            ForceCloseDatabase()
            If Not IO.File.Exists(fileName) Then Throw New IO.FileNotFoundException("Could not find file '" & fileName & "'.", fileName)
            Dim conn As SqliteConnection = OpenFile(fileName)
            Try
                CreateTables(conn)
                ExecuteOn(conn, "CREATE TABLE IF NOT EXISTS [DatabaseInfo] ([version] TEXT)")
            Catch
                conn.Dispose()
                Throw
            End Try
            Connection = conn
            m_fileName = fileName
        End Sub

        ''' <summary>Closes the open database, if any.</summary>
        Public Shared Sub CloseDatabase()
            ForceCloseDatabase()
        End Sub

        ''' <summary>Releases the file whatever its state (an unfinished large write is rolled back).</summary>
        Public Shared Sub ForceCloseDatabase()
            Dim conn As SqliteConnection = Connection
            Connection = Nothing
            DocumentsDB.LargeWriteOpen = False
            If conn IsNot Nothing Then
                Try
                    conn.Dispose()
                Catch ex As Exception
                    ' the file is released either way
                End Try
            End If
        End Sub

        Public Shared ReadOnly Property DatabaseReady As Boolean
            Get
                Return Connection IsNot Nothing AndAlso Connection.State = System.Data.ConnectionState.Open
            End Get
        End Property

        Public Shared ReadOnly Property ConnectionState As System.Data.ConnectionState
            Get
                If Connection Is Nothing Then Return System.Data.ConnectionState.Closed
                Return Connection.State
            End Get
        End Property

        Public Shared ReadOnly Property DatabaseFileName As String
            Get
                Return m_fileName
            End Get
        End Property

        ''' <summary>Checks the file and adds the tables and columns it lacks.</summary>
        Public Shared Sub CheckDatabase()
            Dim result As String = CStr(ScalarOn(CurrentConnection(), "PRAGMA integrity_check"))
            If result <> "ok" Then Throw New ApplicationException("The database file is damaged (" & result & ").")
            CreateTables(CurrentConnection())
            Execute("CREATE TABLE IF NOT EXISTS [DatabaseInfo] ([version] TEXT)")
        End Sub

        ''' <summary>The version stamped by SetDatabaseVersion; 1.0.0.0 when none is.</summary>
        Public Shared Function GetDatabaseVersion() As Version
            Dim value As Object = ScalarOn(CurrentConnection(), "SELECT [version] FROM [DatabaseInfo]")
            If value Is Nothing Then Return New Version(1, 0, 0, 0)
            Return New Version(CStr(value))
        End Function

        Public Shared Sub SetDatabaseVersion(ByVal version As Version)
            Execute("DELETE FROM [DatabaseInfo]")
            Execute("INSERT INTO [DatabaseInfo] ([version]) VALUES (@p0)", version.ToString())
        End Sub

        ''' <summary>The connection stays open while the database is; this makes sure it is.</summary>
        Public Shared Sub dbConnect()
            If Connection IsNot Nothing AndAlso Connection.State <> System.Data.ConnectionState.Open Then Connection.Open()
        End Sub

        ''' <summary>The connection stays open until the database is closed.</summary>
        Public Shared Sub dbDisconnect()
        End Sub

        ''' <summary>The value as an SQL string literal.</summary>
        Public Shared Function QuoteStringSQL(ByVal value As String) As String
            Return "'" & If(value, String.Empty).Replace("'", "''") & "'"
        End Function

#Region " States "

        Private Shared ReadOnly m_states(,) As String = {
            {"AK", "Alaska"}, {"AL", "Alabama"}, {"AR", "Arkansas"}, {"AZ", "Arizona"},
            {"CA", "California"}, {"CO", "Colorado"}, {"CT", "Connecticut"},
            {"DC", "District of Columbia"}, {"DE", "Delaware"}, {"FL", "Florida"},
            {"GA", "Georgia"}, {"HI", "Hawaii"}, {"IA", "Iowa"}, {"ID", "Idaho"},
            {"IL", "Illinois"}, {"IN", "Indiana"}, {"KS", "Kansas"}, {"KY", "Kentucky"},
            {"LA", "Louisiana"}, {"MA", "Massachusetts"}, {"MD", "Maryland"}, {"ME", "Maine"},
            {"MI", "Michigan"}, {"MN", "Minnesota"}, {"MO", "Missouri"}, {"MS", "Mississippi"},
            {"MT", "Montana"}, {"NC", "North Carolina"}, {"ND", "North Dakota"},
            {"NE", "Nebraska"}, {"NH", "New Hampshire"}, {"NJ", "New Jersey"},
            {"NM", "New Mexico"}, {"NV", "Nevada"}, {"NY", "New York"}, {"OH", "Ohio"},
            {"OK", "Oklahoma"}, {"OR", "Oregon"}, {"PA", "Pennsylvania"},
            {"RI", "Rhode Island"}, {"SC", "South Carolina"}, {"SD", "South Dakota"},
            {"TN", "Tennessee"}, {"TX", "Texas"}, {"UT", "Utah"}, {"VA", "Virginia"},
            {"VT", "Vermont"}, {"WA", "Washington"}, {"WI", "Wisconsin"},
            {"WV", "West Virginia"}, {"WY", "Wyoming"}}

        Public Shared Function GetStateAbbreviations() As ArrayList
            Dim result As New ArrayList
            For i As Integer = 0 To m_states.GetUpperBound(0)
                result.Add(m_states(i, 0))
            Next
            Return result
        End Function

        ''' <summary>The state's full name, or String.Empty for an unknown abbreviation.</summary>
        Public Shared Function GetFullStateName(ByVal stateAbbreviation As String) As String
            For i As Integer = 0 To m_states.GetUpperBound(0)
                If String.Equals(m_states(i, 0), stateAbbreviation, StringComparison.OrdinalIgnoreCase) Then Return m_states(i, 1)
            Next
            Return String.Empty
        End Function

#End Region

#Region " Parties and attorneys of all areas "

        ''' <summary>The party-like records of every area, each wrapped in a CommonParty.</summary>
        Public Shared Function GetAllParties() As ArrayList
            Dim result As New ArrayList
            For Each t As Type In TLCommon.PartyTypes
                For Each record As Object In LoadRecordsOn(CurrentConnection(), t, "", Nothing)
                    result.Add(New TLCommon.CommonParty(record))
                Next
            Next
            Return result
        End Function

        ''' <summary>The attorney-like records of every area, each wrapped in a CommonAttorney.</summary>
        Public Shared Function GetAllAttorneys() As ArrayList
            Dim result As New ArrayList
            For Each t As Type In TLCommon.AttorneyTypes
                For Each record As Object In LoadRecordsOn(CurrentConnection(), t, "", Nothing)
                    result.Add(New TLCommon.CommonAttorney(record))
                Next
            Next
            Return result
        End Function

        ''' <summary>
        ''' Names (with their case) of the parties of other cases that have the same SSN or tax id,
        ''' or the same name, as the one given.
        ''' </summary>
        Public Shared Function CheckForConflictsOfInterest(ByVal ssn As String, ByVal name As String, ByVal excludeCaseIndex As Integer) As ArrayList
            Dim result As New ArrayList
            Dim theSSN As String = Digits(ssn)
            Dim theName As String = If(name, String.Empty).Trim
            For Each party As TLCommon.CommonParty In GetAllParties()
                If party.case_id = excludeCaseIndex Then Continue For
                Dim sameNumber As Boolean = theSSN.Length > 0 AndAlso (Digits(party.ssn) = theSSN OrElse Digits(party.taxID) = theSSN)
                Dim sameName As Boolean = theName.Length > 0 AndAlso String.Equals(party.nameFML.Trim, theName, StringComparison.OrdinalIgnoreCase)
                If sameNumber OrElse sameName Then
                    Dim caseName As String = TLCase.GetCase(party.case_id).caseName
                    If caseName.Length > 0 Then
                        result.Add(party.nameFML & " (" & caseName & ")")
                    Else
                        result.Add(party.nameFML & " (" & party.role & ")")
                    End If
                End If
            Next
            Return result
        End Function

        Private Shared Function Digits(ByVal value As String) As String
            Dim sb As New System.Text.StringBuilder
            For Each c As Char In If(value, String.Empty)
                If Char.IsLetterOrDigit(c) Then sb.Append(c)
            Next
            Return sb.ToString
        End Function

#End Region

    End Class

End Namespace
