''' <summary>
''' Sorts ListView rows by one column: dates as dates, numbers as numbers, anything else as
''' case-insensitive text.
''' </summary>
Public Class ListViewColumnSorter
    Implements System.Collections.IComparer

    'Specifies the column to be sorted
    Private ColumnToSort As Integer
    'Specifies the order in which to sort (i.e. 'Ascending').
    Private OrderOfSort As SortOrder
    'Case insensitive comparer object
    Private ObjectCompare As System.Collections.CaseInsensitiveComparer

    'Less than 0   x is less than y.
    'Zero	        x equals y.
    'Greater than 0	x is greater than y.
    'http://msdn.microsoft.com/en-us/library/system.collections.icomparer.compare(v=vs.110).aspx

    Public Function Compare(ByVal x As Object,
                            ByVal y As Object) As Integer Implements IComparer.Compare

        'Cast the objects to be compared to ListViewItem objects
        Dim listviewX As System.Windows.Forms.ListViewItem
        Dim listviewY As System.Windows.Forms.ListViewItem
        listviewX = CType(x, System.Windows.Forms.ListViewItem)
        listviewY = CType(y, System.Windows.Forms.ListViewItem)

        ' A column index past a row's subitems reads that row's cell as empty text.
        Dim textX As String = If(ColumnToSort < listviewX.SubItems.Count, listviewX.SubItems(ColumnToSort).Text, "")
        Dim textY As String = If(ColumnToSort < listviewY.SubItems.Count, listviewY.SubItems(ColumnToSort).Text, "")

        Dim compareResult As Integer
        ' Dates are tested before numbers, and both cells must pass the same test. A date cell
        ' next to a text cell falls through to a text comparison.
        If IsDate(textX) And IsDate(textY) Then
            compareResult = Date.Compare(CDate(textX), CDate(textY))
        ElseIf IsNumeric(textX) And IsNumeric(textY) Then
            ' Compared as Double so "9" sorts before "10". As text, "10" would come first.
            compareResult = Me.ObjectCompare.Compare(CDbl(textX), CDbl(textY))
        Else
            compareResult = Me.ObjectCompare.Compare(textX, textY)
        End If

        'Compare the two items
        If (OrderOfSort = SortOrder.Ascending) Then
            'Return the result of the comparison.
            Return compareResult
        ElseIf (OrderOfSort = SortOrder.Descending) Then
            'Return the result of the comparison.
            Return (-compareResult)
        Else
            'Return '0' to indicate that they are equal. 
            Return 0
        End If

    End Function

    Public Property SortColumn() As Integer
        Set(ByVal Value As Integer)
            ColumnToSort = Value
        End Set
        Get
            Return ColumnToSort
        End Get
    End Property

    Public Property Order() As SortOrder
        Set(ByVal Value As SortOrder)
            OrderOfSort = Value
        End Set
        Get
            Return OrderOfSort
        End Get
    End Property

    Public Sub New()
        'Initialize the column to '0'.
        ColumnToSort = 0

        'Initialize the sort order to 'none'.
        OrderOfSort = SortOrder.Ascending

        'Initialize the CaseInsensitiveComparer object.
        ObjectCompare = New System.Collections.CaseInsensitiveComparer()
    End Sub
End Class
