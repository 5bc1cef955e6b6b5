' Stand-in for GemBox.Document (outside code that no registry serves): helpers over the Open XML SDK
' (DocumentFormat.OpenXml) that the document model of this stand-in works through. Elements are
' matched by their WordprocessingML names, so parts read from a file and parts made here are treated
' alike.
Imports System.Text
Imports DocumentFormat.OpenXml
Imports W = DocumentFormat.OpenXml.Wordprocessing

Namespace GemBox.Document

    Friend Module WordXml
        Friend Const WNs As String = "http://schemas.openxmlformats.org/wordprocessingml/2006/main"
        Friend Const RNs As String = "http://schemas.openxmlformats.org/officeDocument/2006/relationships"
        Friend Const XmlNs As String = "http://www.w3.org/XML/1998/namespace"

        ' Property elements that stay when the content around them is deleted.
        Private ReadOnly PropertyNames As String() = {"pPr", "rPr", "tblPr", "tblGrid", "trPr", "tcPr", "sectPr", "sdtPr", "sdtEndPr"}

        Friend Function IsW(el As OpenXmlElement, localName As String) As Boolean
            Return el IsNot Nothing AndAlso el.LocalName = localName AndAlso el.NamespaceUri = WNs
        End Function

        Friend Function ChildW(el As OpenXmlElement, localName As String) As OpenXmlElement
            If el Is Nothing Then Return Nothing
            For Each c As OpenXmlElement In el.ChildElements
                If IsW(c, localName) Then Return c
            Next
            Return Nothing
        End Function

        Friend Function AttrVal(el As OpenXmlElement, localName As String) As String
            If el Is Nothing Then Return Nothing
            For Each a As OpenXmlAttribute In el.GetAttributes()
                If a.LocalName = localName Then Return a.Value
            Next
            Return Nothing
        End Function

        Friend Sub SetW(el As OpenXmlElement, localName As String, value As String)
            el.SetAttribute(New OpenXmlAttribute("w", localName, WNs, value))
        End Sub

        Friend Function AncestorW(el As OpenXmlElement, localName As String) As OpenXmlElement
            Dim x As OpenXmlElement = If(el Is Nothing, Nothing, el.Parent)
            While x IsNot Nothing AndAlso Not IsW(x, localName)
                x = x.Parent
            End While
            Return x
        End Function

        ''' <summary>"begin", "separate" or "end" for a run holding a field character, else Nothing.</summary>
        Friend Function FldCharType(run As OpenXmlElement) As String
            Return AttrVal(ChildW(run, "fldChar"), "fldCharType")
        End Function

        ''' <summary>The runs of node in document order, node itself when it is a run.</summary>
        Friend Function RunsOf(node As OpenXmlElement) As IEnumerable(Of OpenXmlElement)
            If IsW(node, "r") Then Return {node}
            Return node.Descendants().Where(Function(e) IsW(e, "r"))
        End Function

        Friend Function NewFldCharRun(charType As String, rPr As OpenXmlElement) As W.Run
            Dim run As New W.Run()
            If rPr IsNot Nothing Then run.AppendChild(rPr.CloneNode(True))
            Dim fc As New W.FieldChar()
            SetW(fc, "fldCharType", charType)
            run.AppendChild(fc)
            Return run
        End Function

        Friend Function NewInstrRun(instruction As String, rPr As OpenXmlElement) As W.Run
            Dim run As New W.Run()
            If rPr IsNot Nothing Then run.AppendChild(rPr.CloneNode(True))
            Dim code As New W.FieldCode(instruction)
            code.SetAttribute(New OpenXmlAttribute("xml", "space", XmlNs, "preserve"))
            run.AppendChild(code)
            Return run
        End Function

        ''' <summary>
        ''' Text as runs: Chr(11), CR LF, CR and LF become line breaks, tabs become tab characters.
        ''' Empty text gives no run.
        ''' </summary>
        Friend Function TextRuns(text As String, rPr As OpenXmlElement) As List(Of OpenXmlElement)
            Dim result As New List(Of OpenXmlElement)
            If String.IsNullOrEmpty(text) Then Return result
            Dim run As New W.Run()
            If rPr IsNot Nothing Then run.AppendChild(rPr.CloneNode(True))
            Dim part As New StringBuilder
            Dim i As Integer = 0
            While i < text.Length
                Dim ch As Char = text(i)
                If ch = ChrW(11) OrElse ch = vbCr OrElse ch = vbLf OrElse ch = vbTab Then
                    AppendText(run, part)
                    If ch = vbTab Then
                        run.AppendChild(New W.TabChar())
                    Else
                        run.AppendChild(New W.Break())
                        If ch = vbCr AndAlso i + 1 < text.Length AndAlso text(i + 1) = vbLf Then i += 1
                    End If
                Else
                    part.Append(ch)
                End If
                i += 1
            End While
            AppendText(run, part)
            result.Add(run)
            Return result
        End Function

        Private Sub AppendText(run As OpenXmlElement, part As StringBuilder)
            If part.Length = 0 Then Return
            Dim t As New W.Text(part.ToString())
            t.SetAttribute(New OpenXmlAttribute("xml", "space", XmlNs, "preserve"))
            run.AppendChild(t)
            part.Clear()
        End Sub

        Friend Function TopAncestor(el As OpenXmlElement) As OpenXmlElement
            While el.Parent IsNot Nothing
                el = el.Parent
            End While
            Return el
        End Function

        Friend Function IsInside(el As OpenXmlElement, ancestor As OpenXmlElement) As Boolean
            Dim x As OpenXmlElement = el.Parent
            While x IsNot Nothing
                If x Is ancestor Then Return True
                x = x.Parent
            End While
            Return False
        End Function

        ''' <summary>The elements after a (outside a) and before b, in document order.</summary>
        Friend Iterator Function Between(a As OpenXmlElement, b As OpenXmlElement) As IEnumerable(Of OpenXmlElement)
            If a.Parent IsNot Nothing AndAlso a.Parent Is b.Parent Then
                Dim x As OpenXmlElement = a.NextSibling()
                While x IsNot Nothing AndAlso x IsNot b
                    Yield x
                    For Each d As OpenXmlElement In x.Descendants()
                        Yield d
                    Next
                    x = x.NextSibling()
                End While
                Return
            End If
            Dim started As Boolean = False
            For Each d As OpenXmlElement In TopAncestor(a).Descendants()
                If Not started Then
                    started = d Is a
                ElseIf d Is b Then
                    Exit For
                ElseIf Not IsInside(d, a) Then
                    Yield d
                End If
            Next
        End Function

        ''' <summary>Text of the elements between a and b: tabs, Chr(11) for line breaks, CR LF between paragraphs.</summary>
        Friend Function TextBetween(a As OpenXmlElement, b As OpenXmlElement) As String
            Dim sb As New StringBuilder
            Dim aInParagraph As Boolean = AncestorW(a, "p") IsNot Nothing
            For Each d As OpenXmlElement In Between(a, b)
                sb.Append(TextOf(d, aInParagraph OrElse sb.Length > 0))
            Next
            Return sb.ToString()
        End Function

        Friend Function TextOf(d As OpenXmlElement, paragraphBreak As Boolean) As String
            If d.NamespaceUri <> WNs Then Return ""
            Select Case d.LocalName
                Case "t"
                    Return d.InnerText
                Case "tab"
                    If IsW(d.Parent, "r") Then Return vbTab
                Case "br", "cr"
                    If IsW(d.Parent, "r") Then Return ChrW(11)
                Case "noBreakHyphen"
                    Return "-"
                Case "p"
                    If paragraphBreak Then Return vbCrLf
            End Select
            Return ""
        End Function

        Private Function Chain(el As OpenXmlElement) As List(Of OpenXmlElement)
            Dim result As New List(Of OpenXmlElement)
            While el IsNot Nothing
                result.Add(el)
                el = el.Parent
            End While
            Return result
        End Function

        Private Function IndexOfRef(list As List(Of OpenXmlElement), el As OpenXmlElement) As Integer
            For i As Integer = 0 To list.Count - 1
                If list(i) Is el Then Return i
            Next
            Return -1
        End Function

        ''' <summary>
        ''' The children of the nearest common ancestor of a and b that hold a and b: (common, aTop, bTop).
        ''' Nothing when they share no ancestor or one holds the other.
        ''' </summary>
        Friend Function CommonBranches(a As OpenXmlElement, b As OpenXmlElement) As OpenXmlElement()
            Dim aChain As List(Of OpenXmlElement) = Chain(a)
            Dim bChain As List(Of OpenXmlElement) = Chain(b)
            For ia As Integer = 0 To aChain.Count - 1
                Dim ib As Integer = IndexOfRef(bChain, aChain(ia))
                If ib >= 0 Then
                    If ia = 0 OrElse ib = 0 Then Return Nothing
                    Return {aChain(ia), aChain(ia - 1), bChain(ib - 1)}
                End If
            Next
            Return Nothing
        End Function

        Private Function IsProperties(el As OpenXmlElement) As Boolean
            Return el.NamespaceUri = WNs AndAlso PropertyNames.Contains(el.LocalName)
        End Function

        ''' <summary>
        ''' Deletes everything between a and b in document order, keeping both. When they sit in two
        ''' paragraphs, what is left of b's paragraph joins a's paragraph.
        ''' </summary>
        Friend Sub DeleteBetween(a As OpenXmlElement, b As OpenXmlElement)
            If a.Parent IsNot Nothing AndAlso a.Parent Is b.Parent Then
                Dim x As OpenXmlElement = a.NextSibling()
                While x IsNot Nothing AndAlso x IsNot b
                    Dim nx As OpenXmlElement = x.NextSibling()
                    x.Remove()
                    x = nx
                End While
                Return
            End If
            Dim branches As OpenXmlElement() = CommonBranches(a, b)
            If branches Is Nothing Then Return
            Dim aTop As OpenXmlElement = branches(1), bTop As OpenXmlElement = branches(2)
            Dim node As OpenXmlElement = a
            While node IsNot aTop
                Dim x As OpenXmlElement = node.NextSibling()
                While x IsNot Nothing
                    Dim nx As OpenXmlElement = x.NextSibling()
                    If Not IsProperties(x) Then x.Remove()
                    x = nx
                End While
                node = node.Parent
            End While
            node = b
            While node IsNot bTop
                Dim x As OpenXmlElement = node.PreviousSibling()
                While x IsNot Nothing
                    Dim px As OpenXmlElement = x.PreviousSibling()
                    If Not IsProperties(x) Then x.Remove()
                    x = px
                End While
                node = node.Parent
            End While
            Dim y As OpenXmlElement = aTop.NextSibling()
            While y IsNot Nothing AndAlso y IsNot bTop
                Dim ny As OpenXmlElement = y.NextSibling()
                y.Remove()
                y = ny
            End While
            If IsW(aTop, "p") AndAlso IsW(bTop, "p") Then
                For Each c As OpenXmlElement In bTop.ChildElements.ToList()
                    If Not IsW(c, "pPr") Then
                        c.Remove()
                        aTop.AppendChild(c)
                    End If
                Next
                bTop.Remove()
            End If
        End Sub

        ''' <summary>Splits instruction text into words; quoted text is one word without its quotes.</summary>
        Friend Function Tokenize(instruction As String) As List(Of String)
            Dim result As New List(Of String)
            Dim i As Integer = 0
            While i < instruction.Length
                If Char.IsWhiteSpace(instruction(i)) Then
                    i += 1
                ElseIf instruction(i) = """"c Then
                    Dim close As Integer = instruction.IndexOf(""""c, i + 1)
                    If close < 0 Then close = instruction.Length
                    result.Add(instruction.Substring(i + 1, close - i - 1))
                    i = close + 1
                Else
                    Dim start As Integer = i
                    While i < instruction.Length AndAlso Not Char.IsWhiteSpace(instruction(i))
                        i += 1
                    End While
                    result.Add(instruction.Substring(start, i - start))
                End If
            End While
            Return result
        End Function

    End Module

    ''' <summary>Keys elements by identity.</summary>
    Friend NotInheritable Class ReferenceComparer
        Implements IEqualityComparer(Of OpenXmlElement)

        Public Overloads Function Equals(x As OpenXmlElement, y As OpenXmlElement) As Boolean Implements IEqualityComparer(Of OpenXmlElement).Equals
            Return x Is y
        End Function

        Public Overloads Function GetHashCode(obj As OpenXmlElement) As Integer Implements IEqualityComparer(Of OpenXmlElement).GetHashCode
            Return Runtime.CompilerServices.RuntimeHelpers.GetHashCode(obj)
        End Function
    End Class

End Namespace
