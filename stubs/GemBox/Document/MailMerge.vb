' Stand-in for GemBox.Document's mail merge (outside code that no registry serves): repeats the
' content between the merge fields «RangeStart:X» and «RangeEnd:X» once per data item and fills the
' merge fields inside each copy from the item's properties, working on the Open XML SDK's tree.
Imports System.Globalization
Imports System.Reflection
Imports DocumentFormat.OpenXml

Namespace GemBox.Document.MailMerging

    Public NotInheritable Class MailMerge
        Private ReadOnly m_document As DocumentModel

        Friend Sub New(document As DocumentModel)
            m_document = document
        End Sub

        ''' <summary>
        ''' Every range named rangeName (merge fields RangeStart:rangeName … RangeEnd:rangeName) is
        ''' repeated once per item: within one paragraph the inline content is repeated, across cells
        ''' of a row the row, across rows the rows, otherwise the paragraphs and tables between. In each
        ''' copy the range's markers go and every other merge field becomes the text of the item's
        ''' property (or field) of that name, case ignored; a missing one gives no text. The original
        ''' range is removed, so no items remove it. A document without the range is left as it is.
        ''' </summary>
        Public Sub Execute(dataSource As IEnumerable, rangeName As String)
            Dim items As New List(Of Object)
            If dataSource IsNot Nothing Then
                For Each item As Object In dataSource
                    items.Add(item)
                Next
            End If
            For Each root As OpenXmlElement In m_document.StoryRoots()
                ' Each pass merges the first range left, so there are at most as many passes as start markers.
                Dim passes As Integer = m_document.ScanFields({root}).Where(Function(f) IsMarker(f, "RangeStart:" & rangeName)).Count()
                For pass As Integer = 1 To passes
                    Dim rangeStart As Field = Nothing, rangeEnd As Field = Nothing
                    For Each f As Field In m_document.ScanFields({root})
                        If rangeStart Is Nothing Then
                            If IsMarker(f, "RangeStart:" & rangeName) Then rangeStart = f
                        ElseIf IsMarker(f, "RangeEnd:" & rangeName) Then
                            rangeEnd = f
                            Exit For
                        End If
                    Next
                    If rangeStart Is Nothing OrElse rangeEnd Is Nothing Then Exit For
                    Repeat(rangeStart, rangeEnd, items, rangeName)
                Next
            Next
        End Sub

        Private Shared Function IsMarker(f As Field, name As String) As Boolean
            Return f.FieldType = FieldType.MergeField AndAlso String.Equals(MergeFieldName(f), name, StringComparison.OrdinalIgnoreCase)
        End Function

        Private Shared Function MergeFieldName(f As Field) As String
            Dim words As List(Of String) = Tokenize(f.Instruction)
            Return If(words.Count > 1, words(1), "")
        End Function

        ''' <summary>The sibling elements that make up the range, from the start marker to the end marker.</summary>
        Private Shared Function RangeNodes(rangeStart As Field, rangeEnd As Field) As List(Of OpenXmlElement)
            Dim branches As OpenXmlElement() = CommonBranches(rangeStart.BeginRun, rangeEnd.EndRun)
            If branches Is Nothing Then Return New List(Of OpenXmlElement)
            If Tables.TableRow.IsRow(branches(0)) Then Return New List(Of OpenXmlElement) From {branches(0)}
            Dim result As New List(Of OpenXmlElement)
            Dim x As OpenXmlElement = branches(1)
            While x IsNot Nothing
                result.Add(x)
                If x Is branches(2) Then Exit While
                x = x.NextSibling()
            End While
            Return result
        End Function

        Private Sub Repeat(rangeStart As Field, rangeEnd As Field, items As List(Of Object), rangeName As String)
            Dim unit As List(Of OpenXmlElement) = RangeNodes(rangeStart, rangeEnd)
            If unit.Count = 0 Then
                rangeStart.RemoveFromTree()
                Return
            End If
            ' All copies are placed first: filling one removes its markers, which may be its last node.
            Dim anchor As OpenXmlElement = unit.Last()
            Dim copiesPerItem As New List(Of List(Of OpenXmlElement))
            For Each item As Object In items
                Dim copies As New List(Of OpenXmlElement)
                For Each node As OpenXmlElement In unit
                    Dim copy As OpenXmlElement = node.CloneNode(True)
                    anchor.InsertAfterSelf(copy)
                    anchor = copy
                    copies.Add(copy)
                Next
                copiesPerItem.Add(copies)
            Next
            For i As Integer = 0 To items.Count - 1
                Fill(copiesPerItem(i), items(i), rangeName)
            Next
            For Each node As OpenXmlElement In unit
                node.Remove()
            Next
        End Sub

        Private Sub Fill(copies As List(Of OpenXmlElement), item As Object, rangeName As String)
            ' Bookmarks would be repeated with the same names and ids.
            For Each copy As OpenXmlElement In copies
                For Each mark As OpenXmlElement In {copy}.Concat(copy.Descendants()).Where(Function(e) IsW(e, "bookmarkStart") OrElse IsW(e, "bookmarkEnd")).ToList()
                    mark.Remove()
                Next
            Next
            Dim fields As List(Of Field) = m_document.ScanRuns(copies.SelectMany(Function(c) RunsOf(c)).ToList(), False)
            For i As Integer = fields.Count - 1 To 0 Step -1
                Dim f As Field = fields(i)
                If f.FieldType <> FieldType.MergeField Then Continue For
                Dim name As String = MergeFieldName(f)
                If String.Equals(name, "RangeStart:" & rangeName, StringComparison.OrdinalIgnoreCase) OrElse
                   String.Equals(name, "RangeEnd:" & rangeName, StringComparison.OrdinalIgnoreCase) Then
                    f.RemoveFromTree()
                ElseIf Not name.StartsWith("RangeStart:", StringComparison.OrdinalIgnoreCase) AndAlso
                       Not name.StartsWith("RangeEnd:", StringComparison.OrdinalIgnoreCase) Then
                    Dim rPr As OpenXmlElement = f.ResultRunProperties()
                    For Each r As OpenXmlElement In TextRuns(FormatValue(ValueOf(item, name), Tokenize(f.Instruction)), rPr)
                        f.BeginRun.InsertBeforeSelf(r)
                    Next
                    f.RemoveFromTree()
                End If
            Next
        End Sub

        Private Shared Function ValueOf(item As Object, name As String) As Object
            If item Is Nothing Then Return Nothing
            Dim flags As BindingFlags = BindingFlags.Public Or BindingFlags.Instance
            Dim prop As PropertyInfo = item.GetType().GetProperties(flags).FirstOrDefault(
                Function(p) String.Equals(p.Name, name, StringComparison.OrdinalIgnoreCase) AndAlso p.GetIndexParameters().Length = 0)
            If prop IsNot Nothing Then Return prop.GetValue(item, Nothing)
            Dim fld As FieldInfo = item.GetType().GetFields(flags).FirstOrDefault(Function(x) String.Equals(x.Name, name, StringComparison.OrdinalIgnoreCase))
            If fld IsNot Nothing Then Return fld.GetValue(item)
            Return Nothing
        End Function

        ''' <summary>
        ''' The merge field switches: \@ date pattern, \# number pattern, \* Upper / Lower / Caps /
        ''' FirstCap, \b text before and \f text after a value that is not empty.
        ''' </summary>
        Private Shared Function FormatValue(value As Object, words As List(Of String)) As String
            Dim datePattern As String = Nothing, numberPattern As String = Nothing
            Dim before As String = "", after As String = ""
            Dim cases As New List(Of String)
            Dim i As Integer = 2
            While i < words.Count
                Dim switch As String = words(i).ToLowerInvariant()
                Dim argument As String = If(i + 1 < words.Count, words(i + 1), "")
                Select Case switch
                    Case "\@" : datePattern = argument : i += 1
                    Case "\#" : numberPattern = argument : i += 1
                    Case "\*" : cases.Add(argument.ToUpperInvariant()) : i += 1
                    Case "\b" : before = argument : i += 1
                    Case "\f" : after = argument : i += 1
                End Select
                i += 1
            End While

            Dim text As String
            If value Is Nothing OrElse TypeOf value Is DBNull Then
                text = ""
            ElseIf datePattern IsNot Nothing AndAlso (TypeOf value Is Date OrElse IsDate(value)) Then
                Dim pattern As String = datePattern.Replace("AM/PM", "tt").Replace("am/pm", "tt")
                If pattern.Length = 1 Then pattern = "%" & pattern
                text = CDate(value).ToString(pattern)
            ElseIf TypeOf value Is Date Then
                Dim d As Date = CDate(value)
                text = If(d.TimeOfDay = TimeSpan.Zero, d.ToShortDateString(), d.ToString())
            ElseIf numberPattern IsNot Nothing AndAlso IsNumeric(value) Then
                text = CDec(value).ToString(numberPattern)
            Else
                text = Convert.ToString(value)
            End If
            For Each c As String In cases
                Select Case c
                    Case "UPPER" : text = text.ToUpper()
                    Case "LOWER" : text = text.ToLower()
                    Case "CAPS" : text = CultureInfo.CurrentCulture.TextInfo.ToTitleCase(text.ToLower())
                    Case "FIRSTCAP" : If text.Length > 0 Then text = Char.ToUpper(text(0)) & text.Substring(1)
                End Select
            Next
            If text.Length > 0 Then text = before & text & after
            Return text
        End Function
    End Class

End Namespace

' Four of the program's files import GemBox.Document.Tables; the mail merge uses it to tell table rows.
Namespace GemBox.Document.Tables

    Public NotInheritable Class TableRow
        Private Sub New()
        End Sub

        Friend Shared Function IsRow(el As OpenXmlElement) As Boolean
            Return IsW(el, "tr")
        End Function
    End Class

End Namespace
