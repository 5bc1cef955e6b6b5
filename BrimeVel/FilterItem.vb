''' <summary>
''' Holds a text value tagged as State, AOP or Other; both constructors set the two properties, and
''' ToString returns the value, so controls that display items through ToString show that text.
''' </summary>
Public Class FilterItem


    Enum FilterItemType
        State
        AOP
        Other
    End Enum

    Property value As String = String.Empty
    Property filterType As FilterItemType = FilterItemType.Other

    Sub New()
        Me.value = String.Empty
        Me.filterType = FilterItemType.Other
    End Sub

    Sub New(theValue, theFilterType)
        Me.value = theValue
        Me.filterType = theFilterType
    End Sub

    Overrides Function ToString() As String
        Return Me.value
    End Function

End Class
