Namespace BranoBexDB

    ''' <summary>
    ''' One case: a row of table CaseInfo, keyed by index. The *Reference members hold the keys
    ''' of the case's records (aReference = the bboNum of the firm's attorney on the case).
    ''' </summary>
    <Table("CaseInfo", "index")>
    Public Class TLCase

        ''' <summary>
        ''' Has no setter, so nothing outside the class can change it. The Save summary says a new
        ''' case gets its index when saved, and Delete uses it as the key for the records to remove.
        ''' </summary>
        Public ReadOnly Property index As Integer
        Public Property caseName As String = String.Empty
        Public Property state As String = String.Empty
        Public Property stateFull As String = String.Empty
        Public Property aop As String = String.Empty
        ''' <summary>
        ''' New cases start active, so GetCases includes them even when inactive cases are left out.
        ''' </summary>
        Public Property active As Boolean = True
        Public Property available_offline As Boolean
        Public Property cCreationDate As Date
        Public Property close_date As String = String.Empty
        Public Property notes As String = String.Empty
        Public Property clientPosition As String = String.Empty
        Public Property nmcPosition As String = String.Empty
        Public Property county As String = String.Empty
        Public Property division As String = String.Empty
        Public Property docketNo As String = String.Empty
        Public Property service_date As String = String.Empty
        Public Property custom1 As String = String.Empty
        Public Property custom2 As String = String.Empty
        Public Property custom3 As String = String.Empty
        Public Property custom4 As String = String.Empty
        Public Property aReference As String = String.Empty
        Public Property cReference As String = String.Empty
        Public Property dReference As String = String.Empty
        Public Property eReference As String = String.Empty
        Public Property iReference As String = String.Empty
        Public Property jReference As String = String.Empty
        Public Property mReference As String = String.Empty
        Public Property ocReference As String = String.Empty
        Public Property pReference As String = String.Empty
        Public Property rReference As String = String.Empty
        Public Property tReference As String = String.Empty
        Public Property vReference As String = String.Empty
        Public Property dateOfMarriage As String = String.Empty
        Public Property dateOfDivorce As String = String.Empty
        Public Property cityOfMarriage As String = String.Empty
        Public Property countyOfMarriage As String = String.Empty
        Public Property stateOfMarriage As String = String.Empty
        Public Property stateOfMarriageFull As String = String.Empty
        Public Property countryOfMarriage As String = String.Empty
        Public Property marriedAddress1 As String = String.Empty
        Public Property marriedAddress2 As String = String.Empty
        Public Property marriedCity As String = String.Empty
        Public Property marriedCounty As String = String.Empty
        Public Property marriedState As String = String.Empty
        Public Property marriedStateFull As String = String.Empty
        Public Property marriedZip As String = String.Empty
        Public Property marriedLastDate As String = String.Empty

        ''' <summary>
        ''' Built only from the two street lines. City, state and zip go into MarriedAddressString.
        ''' </summary>
        Public ReadOnly Property MarriedStreetAddress As String
            Get
                Return RecordFormat.StreetAddress(marriedAddress1, marriedAddress2)
            End Get
        End Property

        Public ReadOnly Property MarriedAddressString As String
            Get
                Return RecordFormat.AddressString(marriedAddress1, marriedAddress2, marriedCity, marriedState, marriedZip)
            End Get
        End Property

        ''' <summary>
        ''' The cases (inactive ones too when includeInactive) that match sqlFilter, a WHERE
        ''' fragment over CaseInfo columns such as "AOP='Divorce'" ("" = all).
        ''' </summary>
        Public Shared Function GetCases(ByVal includeInactive As Boolean, ByVal sqlFilter As String) As ArrayList
            ' A Nothing filter becomes "", which means no condition.
            Dim where As String = If(sqlFilter, String.Empty).Trim
            If Not includeInactive Then
                ' The caller's filter goes in parentheses so an OR inside it cannot escape the
                ' active test. For example, includeInactive False with "AOP='Divorce' OR
                ' AOP='Probate'" becomes "[active]<>0 AND (AOP='Divorce' OR AOP='Probate')". An
                ' empty filter becomes just "[active]<>0".
                where = If(where.Length > 0, "[active]<>0 AND (" & where & ")", "[active]<>0")
            End If
            Return LoadRecords(Of TLCase)(where)
        End Function

        ''' <summary>The case with this index, or an empty case when there is none.</summary>
        Public Shared Function GetCase(ByVal caseIndex As Integer) As TLCase
            ' The index is passed as the bound parameter @p0, not spliced into the SQL text.
            Dim found As TLCase = LoadRecord(Of TLCase)("[index]=@p0", caseIndex)
            ' Returning a blank case instead of Nothing lets callers read members directly.
            ' CheckForConflictsOfInterest reads caseName without a check and, for the blank case's
            ' "", falls back to the party's role.
            If found Is Nothing Then Return New TLCase
            Return found
        End Function

        ''' <summary>Saves the case; a new case gets its index.</summary>
        Public Sub Save()
            SaveRecord(Me)
        End Sub

        ''' <summary>Deletes the case and the records that belong to it.</summary>
        Public Sub Delete()
            ' The case's own row goes first. Then every other type in this assembly that carries
            ' TableAttribute is scanned. Rows are deleted from each table whose type has a stored
            ' case column, where that column equals this case's index. Types for which CaseColumn
            ' returns Nothing keep all their rows.
            DeleteRecord(Me)
            For Each t As Type In GetType(TLCase).Assembly.GetTypes()
                If t Is GetType(TLCase) OrElse Not t.IsDefined(GetType(TableAttribute), False) Then Continue For
                Dim column As String = TLCommon.CaseColumn(t)
                If column IsNot Nothing Then Execute("DELETE FROM [" & TableName(t) & "] WHERE [" & column & "]=@p0", index)
            Next
        End Sub

    End Class

End Namespace
