' Stand-in for GemBox.Document (outside code that no registry serves): elements, content ranges,
' bookmarks, formats and sections, each a view over the Open XML SDK's WordprocessingML tree.
Imports DocumentFormat.OpenXml
Imports W = DocumentFormat.OpenXml.Wordprocessing

Namespace GemBox.Document

    ''' <summary>
    ''' Exposes nodes of an Open XML SDK WordprocessingML tree as GemBox.Document-style elements,
    ''' ranges, positions, bookmarks, formats and sections, and every read and edit works straight
    ''' on that tree. This enum has only four kinds, while GemBox.Document's ElementType has many
    ''' more.
    ''' </summary>
    Public Enum ElementType
        Section
        Paragraph
        Run
        Field
    End Enum

    Public MustInherit Class Element
        Friend m_document As DocumentModel

        Public MustOverride ReadOnly Property ElementType As ElementType
    End Class

    Public MustInherit Class Inline
        Inherits Element
    End Class

    Public NotInheritable Class Run
        Inherits Inline

        Friend m_element As OpenXmlElement
        Private ReadOnly m_text As String

        Friend Sub New(document As DocumentModel, element As OpenXmlElement)
            m_document = document
            m_element = element
        End Sub

        Friend Sub New(document As DocumentModel, text As String)
            m_document = document
            m_text = text
        End Sub

        Public Overrides ReadOnly Property ElementType As ElementType
            Get
                Return ElementType.Run
            End Get
        End Property

        Public ReadOnly Property Text As String
            Get
                If m_element Is Nothing Then Return m_text
                Return String.Concat(m_element.Descendants().Select(Function(d) TextOf(d, False)))
            End Get
        End Property
    End Class

    Public NotInheritable Class Paragraph
        Inherits Element

        Friend m_element As OpenXmlElement

        Public Sub New(document As DocumentModel)
            m_document = document
            m_element = New W.Paragraph()
        End Sub

        Friend Sub New(document As DocumentModel, element As OpenXmlElement)
            m_document = document
            m_element = element
        End Sub

        Public Overrides ReadOnly Property ElementType As ElementType
            Get
                Return ElementType.Paragraph
            End Get
        End Property

        Public ReadOnly Property ParagraphFormat As ParagraphFormat
            Get
                Return New ParagraphFormat(m_element)
            End Get
        End Property

        Public WriteOnly Property CharacterFormatForParagraphMark As CharacterFormat
            Set(value As CharacterFormat)
                Dim pPr As OpenXmlElement = EnsureParagraphProperties(m_element)
                Dim mark As New W.ParagraphMarkRunProperties()
                For Each c As OpenXmlElement In value.Properties.ChildElements
                    mark.AppendChild(c.CloneNode(True))
                Next
                Dim old As OpenXmlElement = ChildW(pPr, "rPr")
                If old IsNot Nothing Then old.Remove()
                Dim before As OpenXmlElement = If(ChildW(pPr, "sectPr"), ChildW(pPr, "pPrChange"))
                If before IsNot Nothing Then before.InsertBeforeSelf(mark) Else pPr.AppendChild(mark)
            End Set
        End Property

        Public ReadOnly Property Content As ContentRange
            Get
                Return New ContentRange(m_document, m_element, False)
            End Get
        End Property

        Friend Shared Function EnsureParagraphProperties(p As OpenXmlElement) As OpenXmlElement
            Dim pPr As OpenXmlElement = ChildW(p, "pPr")
            If pPr Is Nothing Then
                pPr = New W.ParagraphProperties()
                p.PrependChild(pPr)
            End If
            Return pPr
        End Function
    End Class

    Public Enum HorizontalAlignment
        Left
        Center
        Right
        Justify
    End Enum

    Public NotInheritable Class ParagraphFormat
        Private ReadOnly m_paragraph As OpenXmlElement

        Friend Sub New(paragraph As OpenXmlElement)
            m_paragraph = paragraph
        End Sub

        ''' <summary>The paragraph's own w:jc: "both" and "distribute" read as Justify.</summary>
        Public Property Alignment As HorizontalAlignment
            Get
                Select Case AttrVal(ChildW(ChildW(m_paragraph, "pPr"), "jc"), "val")
                    Case "both", "distribute" : Return HorizontalAlignment.Justify
                    Case "center" : Return HorizontalAlignment.Center
                    Case "right", "end" : Return HorizontalAlignment.Right
                End Select
                Return HorizontalAlignment.Left
            End Get
            Set(value As HorizontalAlignment)
                Dim jc As New W.Justification()
                SetW(jc, "val", {"left", "center", "right", "both"}(value))
                CType(Paragraph.EnsureParagraphProperties(m_paragraph), W.ParagraphProperties).Justification = jc
            End Set
        End Property
    End Class

    Public NotInheritable Class CharacterFormat
        Friend Properties As W.RunProperties

        Public Sub New()
            Properties = New W.RunProperties()
        End Sub

        Friend Sub New(rPr As OpenXmlElement)
            Properties = New W.RunProperties()
            If rPr IsNot Nothing Then
                For Each c As OpenXmlElement In rPr.ChildElements
                    Properties.AppendChild(c.CloneNode(True))
                Next
            End If
        End Sub

        ''' <summary>
        ''' Font name and size can only be set here, while GemBox.Document's CharacterFormat can
        ''' also read them back.
        ''' </summary>
        Public WriteOnly Property FontName As String
            Set(value As String)
                Dim fonts As New W.RunFonts()
                For Each attribute As String In {"ascii", "hAnsi", "eastAsia", "cs"}
                    SetW(fonts, attribute, value)
                Next
                Properties.RunFonts = fonts
            End Set
        End Property

        ''' <summary>Points; Word keeps half points.</summary>
        Public WriteOnly Property Size As Double
            Set(value As Double)
                Dim halfPoints As String = CInt(System.Math.Round(value * 2)).ToString(Globalization.CultureInfo.InvariantCulture)
                Dim size As New W.FontSize()
                SetW(size, "val", halfPoints)
                Properties.FontSize = size
                Dim sizeCs As New W.FontSizeComplexScript()
                SetW(sizeCs, "val", halfPoints)
                Properties.FontSizeComplexScript = sizeCs
            End Set
        End Property

        Public Function Clone() As CharacterFormat
            Return New CharacterFormat(Properties)
        End Function
    End Class

    ''' <summary>The inlines (runs and fields) of a paragraph or other inline container.</summary>
    Public NotInheritable Class ElementCollection
        Private ReadOnly m_document As DocumentModel
        Private ReadOnly m_container As OpenXmlElement

        Friend Sub New(document As DocumentModel, container As OpenXmlElement)
            m_document = document
            m_container = container
        End Sub

        ' Each inline with the first node it starts at.
        Private Function Items() As List(Of KeyValuePair(Of Element, OpenXmlElement))
            Dim result As New List(Of KeyValuePair(Of Element, OpenXmlElement))
            Dim depth As Integer = 0
            For Each c As OpenXmlElement In m_container.ChildElements
                If Not IsW(c, "r") Then Continue For
                Dim charType As String = FldCharType(c)
                If depth = 0 Then
                    If charType = "begin" Then
                        result.Add(New KeyValuePair(Of Element, OpenXmlElement)(m_document.GetField(c), c))
                        depth = 1
                    Else
                        result.Add(New KeyValuePair(Of Element, OpenXmlElement)(New Run(m_document, c), c))
                    End If
                ElseIf charType = "begin" Then
                    depth += 1
                ElseIf charType = "end" Then
                    depth -= 1
                End If
            Next
            Return result
        End Function

        Public Function IndexOf(element As Element) As Integer
            Dim list As List(Of KeyValuePair(Of Element, OpenXmlElement)) = Items()
            For i As Integer = 0 To list.Count - 1
                If list(i).Key Is element Then Return i
            Next
            Return -1
        End Function

        ''' <summary>Puts a new field before the inline at index, or last when index is the count.</summary>
        Public Sub Insert(index As Integer, element As Element)
            Dim list As List(Of KeyValuePair(Of Element, OpenXmlElement)) = Items()
            If index < 0 OrElse index > list.Count Then Throw New ArgumentOutOfRangeException(NameOf(index))
            If Not TypeOf element Is Field Then Throw New NotSupportedException("Only new fields can be inserted.")
            For Each n As OpenXmlElement In DirectCast(element, Field).TakeNodes()
                If index < list.Count Then list(index).Value.InsertBeforeSelf(n) Else m_container.AppendChild(n)
            Next
        End Sub

        ''' <summary>Removes a field of this collection.</summary>
        Public Function Remove(element As Element) As Boolean
            If Not TypeOf element Is Field OrElse IndexOf(element) < 0 Then Return False
            DirectCast(element, Field).RemoveFromTree()
            Return True
        End Function
    End Class

    ''' <summary>
    ''' A stretch of content: a field's result, a bookmark's content, a paragraph, or the whole body
    ''' (when it holds none of the others).
    ''' </summary>
    Public NotInheritable Class ContentRange
        Private ReadOnly m_document As DocumentModel
        Friend ReadOnly m_field As Field
        Friend ReadOnly m_block As OpenXmlElement
        Private ReadOnly m_bookmarkStart As OpenXmlElement

        Friend Sub New(document As DocumentModel, field As Field)
            m_document = document
            m_field = field
        End Sub

        Friend Sub New(document As DocumentModel, element As OpenXmlElement, isBookmark As Boolean)
            m_document = document
            If isBookmark Then m_bookmarkStart = element Else m_block = element
        End Sub

        Friend Sub New(document As DocumentModel)
            m_document = document
        End Sub

        ''' <summary>Replaces a field's result or a bookmark's content with text (Chr(11) and CR LF become line breaks).</summary>
        Public Function LoadText(text As String) As ContentRange
            If m_field IsNot Nothing Then
                m_field.SetResultText(text)
            ElseIf m_bookmarkStart IsNot Nothing Then
                LoadBookmarkText(text)
            Else
                Throw New NotSupportedException("Text can be loaded into a field or a bookmark.")
            End If
            Return Me
        End Function

        Public Overrides Function ToString() As String
            If m_field IsNot Nothing Then Return m_field.ResultText()
            If m_bookmarkStart IsNot Nothing Then
                Dim bookmarkEnd As OpenXmlElement = FindBookmarkEnd()
                Return If(bookmarkEnd Is Nothing, "", TextBetween(m_bookmarkStart, bookmarkEnd))
            End If
            Dim root As OpenXmlElement = If(m_block, m_document.Body)
            Dim sb As New Text.StringBuilder
            For Each d As OpenXmlElement In root.Descendants()
                sb.Append(TextOf(d, sb.Length > 0))
            Next
            Return sb.ToString()
        End Function

        Public ReadOnly Property Start As ContentPosition
            Get
                If m_field IsNot Nothing Then Return New ContentPosition(m_document, m_field.BeginRun)
                If m_bookmarkStart IsNot Nothing Then Return New ContentPosition(m_document, m_bookmarkStart)
                Return New ContentPosition(m_document, m_block)
            End Get
        End Property

        Private Function FindBookmarkEnd() As OpenXmlElement
            Dim id As String = AttrVal(m_bookmarkStart, "id")
            For Each d As OpenXmlElement In TopAncestor(m_bookmarkStart).Descendants()
                If IsW(d, "bookmarkEnd") AndAlso AttrVal(d, "id") = id Then Return d
            Next
            Return Nothing
        End Function

        Private Sub LoadBookmarkText(text As String)
            Dim bookmarkEnd As OpenXmlElement = FindBookmarkEnd()
            If bookmarkEnd Is Nothing Then Return
            Dim rPr As OpenXmlElement = Nothing
            For Each d As OpenXmlElement In Between(m_bookmarkStart, bookmarkEnd)
                If IsW(d, "r") AndAlso ChildW(d, "rPr") IsNot Nothing Then
                    rPr = ChildW(d, "rPr").CloneNode(True)
                    Exit For
                End If
            Next
            DeleteBetween(m_bookmarkStart, bookmarkEnd)
            Dim anchor As OpenXmlElement = m_bookmarkStart
            If AncestorW(m_bookmarkStart, "p") Is Nothing Then
                ' A bookmark that starts between paragraphs: the text goes at the start of the next one.
                Dim p As OpenXmlElement = m_bookmarkStart.NextSibling()
                While p IsNot Nothing AndAlso Not IsW(p, "p")
                    p = p.NextSibling()
                End While
                If p Is Nothing Then
                    p = New W.Paragraph()
                    m_bookmarkStart.InsertAfterSelf(p)
                End If
                anchor = ChildW(p, "pPr")
                If anchor Is Nothing Then
                    anchor = New W.ParagraphProperties()
                    p.PrependChild(anchor)
                End If
            End If
            For Each r As OpenXmlElement In TextRuns(text, rPr)
                anchor.InsertAfterSelf(r)
                anchor = r
            Next
        End Sub
    End Class

    ''' <summary>A place in the document: before an element, or the start of the body (no element).</summary>
    Public NotInheritable Class ContentPosition
        Private ReadOnly m_document As DocumentModel
        Private ReadOnly m_anchor As OpenXmlElement

        Friend Sub New(document As DocumentModel, anchor As OpenXmlElement)
            m_document = document
            m_anchor = anchor
        End Sub

        ''' <summary>Inserts a new field, or a paragraph, at this place.</summary>
        Public Function InsertRange(range As ContentRange) As ContentRange
            If m_anchor IsNot Nothing AndAlso m_anchor.Parent Is Nothing Then Return range
            If range.m_field IsNot Nothing Then
                Dim nodes As List(Of OpenXmlElement) = range.m_field.TakeNodes()
                If m_anchor Is Nothing OrElse IsBlock(m_anchor) Then
                    Dim p As New W.Paragraph()
                    For Each n As OpenXmlElement In nodes
                        p.AppendChild(n)
                    Next
                    InsertBlock(p)
                Else
                    For Each n As OpenXmlElement In nodes
                        m_anchor.InsertBeforeSelf(n)
                    Next
                End If
                Return range
            End If
            If range.m_block IsNot Nothing AndAlso IsBlock(range.m_block) Then
                Dim block As OpenXmlElement = range.m_block
                If block.Parent IsNot Nothing Then block = block.CloneNode(True)
                InsertBlock(block)
                Return New ContentRange(m_document, block, False)
            End If
            Throw New NotSupportedException("Only a new field or a paragraph can be inserted.")
        End Function

        Private Shared Function IsBlock(el As OpenXmlElement) As Boolean
            Return IsW(el, "p") OrElse IsW(el, "tbl")
        End Function

        Private Sub InsertBlock(block As OpenXmlElement)
            If m_anchor Is Nothing Then
                m_document.Body.PrependChild(block)
            ElseIf IsBlock(m_anchor) Then
                m_anchor.InsertBeforeSelf(block)
            Else
                Dim p As OpenXmlElement = AncestorW(m_anchor, "p")
                If p Is Nothing Then m_document.Body.PrependChild(block) Else p.InsertBeforeSelf(block)
            End If
        End Sub
    End Class

    Public NotInheritable Class Bookmark
        Private ReadOnly m_document As DocumentModel
        Private ReadOnly m_start As OpenXmlElement

        Friend Sub New(document As DocumentModel, start As OpenXmlElement)
            m_document = document
            m_start = start
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return AttrVal(m_start, "name")
            End Get
        End Property

        ''' <summary>The content between the bookmark's start and end.</summary>
        Public Function GetContent(includeBookmarkStartAndEnd As Boolean) As ContentRange
            Return New ContentRange(m_document, m_start, True)
        End Function
    End Class

    ''' <summary>
    ''' Only NewPage exists here, while GemBox.Document also offers other section starts, such as
    ''' Continuous.
    ''' </summary>
    Public Enum SectionStart
        NewPage
    End Enum

    ''' <summary>
    ''' A section: its blocks and its w:sectPr, which sits in the last paragraph's properties, at the
    ''' end of the body for the last section, or on its own in an imported section not yet inserted.
    ''' </summary>
    Public NotInheritable Class Section
        Inherits Element

        Friend Blocks As New List(Of OpenXmlElement)
        Friend SectPr As OpenXmlElement

        Friend Sub New(document As DocumentModel)
            m_document = document
        End Sub

        Public Overrides ReadOnly Property ElementType As ElementType
            Get
                Return ElementType.Section
            End Get
        End Property

        Public ReadOnly Property PageSetup As PageSetup
            Get
                Return New PageSetup(Me)
            End Get
        End Property
    End Class

    Public NotInheritable Class PageSetup
        Private ReadOnly m_section As Section

        Friend Sub New(section As Section)
            m_section = section
        End Sub

        Public WriteOnly Property SectionStart As SectionStart
            Set(value As SectionStart)
                Dim sectPr As OpenXmlElement = m_section.SectPr
                Dim typeEl As OpenXmlElement = ChildW(sectPr, "type")
                If typeEl Is Nothing Then
                    typeEl = New W.SectionType()
                    Dim after As OpenXmlElement = Nothing
                    For Each c As OpenXmlElement In sectPr.ChildElements
                        If IsW(c, "headerReference") OrElse IsW(c, "footerReference") OrElse IsW(c, "footnotePr") OrElse IsW(c, "endnotePr") Then after = c
                    Next
                    If after Is Nothing Then sectPr.PrependChild(typeEl) Else after.InsertAfterSelf(typeEl)
                End If
                ' The set value is ignored and "nextPage" is always written, which matches only
                ' NewPage, the one member this stub's enum has.
                SetW(typeEl, "val", "nextPage")
            End Set
        End Property
    End Class

    Public NotInheritable Class SectionCollection
        Implements IEnumerable(Of Section)

        Private ReadOnly m_document As DocumentModel

        Friend Sub New(document As DocumentModel)
            m_document = document
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As Section
            Get
                Return m_document.ReadSections()(index)
            End Get
        End Property

        ''' <summary>Puts an imported section in front of the section at index.</summary>
        Public Sub Insert(index As Integer, section As Section)
            Dim sections As List(Of Section) = m_document.ReadSections()
            If index < 0 OrElse index >= sections.Count Then Throw New ArgumentOutOfRangeException(NameOf(index), "A section can be inserted in front of an existing section.")
            If section.Blocks.Any(Function(b) b.Parent IsNot Nothing) Then Throw New InvalidOperationException("The section already belongs to a document.")
            If section.Blocks.Count = 0 OrElse Not IsW(section.Blocks.Last(), "p") Then section.Blocks.Add(New W.Paragraph())
            If section.SectPr.Parent Is Nothing Then
                Dim pPr As OpenXmlElement = Paragraph.EnsureParagraphProperties(section.Blocks.Last())
                Dim change As OpenXmlElement = ChildW(pPr, "pPrChange")
                If change Is Nothing Then pPr.AppendChild(section.SectPr) Else change.InsertBeforeSelf(section.SectPr)
            End If
            Dim anchor As OpenXmlElement = If(sections(index).Blocks.FirstOrDefault(), sections(index).SectPr)
            For Each b As OpenXmlElement In section.Blocks
                anchor.InsertBeforeSelf(b)
            Next
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of Section) Implements IEnumerable(Of Section).GetEnumerator
            Return m_document.ReadSections().GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

End Namespace
