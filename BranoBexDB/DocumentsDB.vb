Namespace BranoBexDB

    ''' <summary>
    ''' The catalogue of installed documents: table DocumentInfo of the open database.
    ''' </summary>
    Public NotInheritable Class DocumentsDB

        ''' <summary>True between BeginLargeWrite and EndLargeWrite.</summary>
        Friend Shared LargeWriteOpen As Boolean

        ''' <summary>
        ''' The constructor is Private so no instance can be made; every member is Shared.
        ''' </summary>
        Private Sub New()
        End Sub

        Public Shared ReadOnly Property DatabaseReady As Boolean
            Get
                Return TL2Database.DatabaseReady
            End Get
        End Property

        ''' <summary>Starts a transaction for many writes; EndLargeWrite commits it.</summary>
        Public Shared Sub BeginLargeWrite()
            ' BEGIN runs before the flag is set, so if it throws, the flag stays False and
            ' EndLargeWrite will not send a COMMIT with no transaction open.
            Execute("BEGIN TRANSACTION")
            LargeWriteOpen = True
        End Sub

        Public Shared Sub EndLargeWrite()
            ' A call without a matching BeginLargeWrite, or a second call after the first, returns
            ' here and sends nothing.
            If Not LargeWriteOpen Then Exit Sub
            ' The flag is cleared before COMMIT, so even when the commit throws, a later
            ' EndLargeWrite does not try it again.
            LargeWriteOpen = False
            Execute("COMMIT TRANSACTION")
        End Sub

        Public Shared Function GetInstalledStates() As ArrayList
            Return ColumnValuesOn(CurrentConnection(), "SELECT DISTINCT [state] FROM [DocumentInfo] ORDER BY [state]")
        End Function

        Public Shared Function GetDistinctAOPs() As ArrayList
            Return ColumnValuesOn(CurrentConnection(), "SELECT DISTINCT [aop] FROM [DocumentInfo] ORDER BY [aop]")
        End Function

        Public Shared Function GetAOPsByState(ByVal state As String) As ArrayList
            Return ColumnValuesOn(CurrentConnection(), "SELECT DISTINCT [aop] FROM [DocumentInfo] WHERE [state]=@p0 ORDER BY [aop]", state)
        End Function

        ''' <summary>Each installed state and area of practice pair.</summary>
        Public Shared Function GetInstalledAOPObjects() As ArrayList
            Dim result As New ArrayList
            ' One area query runs for each installed state. For example, MA with Divorce and
            ' Probate and NH with Divorce give three pairs: MA's two first, then NH's, with each
            ' state's areas in alphabetical order.
            For Each state As String In GetInstalledStates()
                For Each aop As String In GetAOPsByState(state)
                    result.Add(New AOPInfo(state, aop))
                Next
            Next
            Return result
        End Function

    End Class

End Namespace
