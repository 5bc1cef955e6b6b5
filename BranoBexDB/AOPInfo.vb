Namespace BranoBexDB

    ''' <summary>A state and an area of practice (the folder pair of a set of documents).</summary>
    Public Class AOPInfo

        Public Property state As String = String.Empty
        Public Property aop As String = String.Empty

        Public Sub New()
        End Sub

        Public Sub New(ByVal state As String, ByVal aop As String)
            Me.state = state
            Me.aop = aop
        End Sub

        ''' <summary>The state and area together, for example "MA Divorce".</summary>
        Public ReadOnly Property FullAOPName As String
            Get
                Return state & " " & aop
            End Get
        End Property

    End Class

End Namespace
