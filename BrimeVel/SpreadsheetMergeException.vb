''' <summary>
''' Separate exception type whose three constructors only forward an optional message and inner
''' exception to Exception.
''' </summary>
Public Class SpreadsheetMergeException
    Inherits Exception


    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(message As String)
        MyBase.New(message)
    End Sub

    Public Sub New(message As String, inner As Exception)
        MyBase.New(message, inner)
    End Sub
End Class
