' Stand-in for GemBox.Document (outside code that no registry serves): loading, saving, field
' search, protection and section import of Word documents, handed on to the Open XML SDK
' (DocumentFormat.OpenXml). Only Office Open XML files (.docx, .docm, .dotx, .dotm) can be read: the
' format is told from the file's content, and a Word 97-2003 binary .doc gets a NotSupportedException.
Imports System.IO
Imports DocumentFormat.OpenXml
Imports DocumentFormat.OpenXml.Packaging
Imports W = DocumentFormat.OpenXml.Wordprocessing

Namespace GemBox.Document

    Public NotInheritable Class ComponentInfo
        Friend Shared LicenseKey As String

        Private Sub New()
        End Sub

        ''' <summary>
        ''' The key is only stored and nothing here reads it, so no license check and no free-mode
        ''' limit on document size applies, unlike GemBox.Document.
        ''' </summary>
        Public Shared Sub SetLicense(serialKey As String)
            LicenseKey = serialKey
        End Sub
    End Class

    Public NotInheritable Class DocLoadOptions
        ''' <summary>Kept for the callers: the package is edited in place, so every part is kept anyway.</summary>
        Public Property PreserveUnsupportedFeatures As Boolean
    End Class

    Public Enum EditingRestrictionType
        FillingInForms
    End Enum

    Public NotInheritable Class DocumentModel
        Private ReadOnly m_stream As MemoryStream
        Friend ReadOnly Package As WordprocessingDocument
        Private ReadOnly m_fields As New Dictionary(Of OpenXmlElement, Field)(New ReferenceComparer())

        Private Sub New(bytes As Byte())
            m_stream = New MemoryStream()
            m_stream.Write(bytes, 0, bytes.Length)
            m_stream.Position = 0
            Package = WordprocessingDocument.Open(m_stream, True)
            Normalize()
        End Sub

        Public Shared Function Load(path As String) As DocumentModel
            Return Load(path, Nothing)
        End Function

        ''' <summary>The options do not choose the format: the file's first bytes do.</summary>
        Public Shared Function Load(path As String, options As DocLoadOptions) As DocumentModel
            Dim bytes As Byte() = File.ReadAllBytes(path)
            ' GemBox.Document itself also loads Word 97-2003 .doc, RTF, HTML and other formats.
            ' Here anything but an Office Open XML package is refused.
            If FileContent.IsOleCompoundFile(bytes) Then
                Throw New NotSupportedException("'" & path & "' is a Word 97-2003 binary document (.doc). Word files are read through the Open XML SDK, " &
                                                "which reads only Office Open XML documents (.docx, .docm, .dotx, .dotm): save the file in that format first.")
            End If
            If Not FileContent.IsZipPackage(bytes) Then
                Throw New NotSupportedException("'" & path & "' is not an Office Open XML document (.docx, .docm, .dotx, .dotm), the only Word format that can be read.")
            End If
            Return New DocumentModel(bytes)
        End Function

        ''' <summary>Saves as .docx, .docm, .dotx or .dotm, chosen by the path's extension.</summary>
        Public Sub Save(path As String)
            Dim kind As WordprocessingDocumentType
            Select Case IO.Path.GetExtension(path).ToLowerInvariant()
                Case ".docx" : kind = WordprocessingDocumentType.Document
                Case ".docm" : kind = WordprocessingDocumentType.MacroEnabledDocument
                Case ".dotx" : kind = WordprocessingDocumentType.Template
                Case ".dotm" : kind = WordprocessingDocumentType.MacroEnabledTemplate
                ' GemBox.Document also saves by extension to formats such as PDF, RTF, HTML and
                ' plain text, which are refused here.
                Case Else
                    Throw New NotSupportedException("'" & path & "': Word documents are saved only as .docx, .docm, .dotx or .dotm.")
            End Select
            Package.Save()
            Using copy As New MemoryStream()
                m_stream.Position = 0
                m_stream.CopyTo(copy)
                copy.Position = 0
                Using saved As WordprocessingDocument = WordprocessingDocument.Open(copy, True)
                    If saved.DocumentType <> kind Then saved.ChangeDocumentType(kind)
                    ' A .docx or .dotx holding macros is refused by Word.
                    Dim vba As VbaProjectPart = saved.MainDocumentPart.VbaProjectPart
                    If vba IsNot Nothing AndAlso (kind = WordprocessingDocumentType.Document OrElse kind = WordprocessingDocumentType.Template) Then saved.MainDocumentPart.DeletePart(vba)
                End Using
                File.WriteAllBytes(path, copy.ToArray())
            End Using
        End Sub

        Friend ReadOnly Property Body As OpenXmlElement
            Get
                Return Package.MainDocumentPart.Document.Body
            End Get
        End Property

        ''' <summary>The body, then headers, footers, footnotes and endnotes.</summary>
        Friend Function StoryRoots() As List(Of OpenXmlElement)
            Dim main As MainDocumentPart = Package.MainDocumentPart
            Dim roots As New List(Of OpenXmlElement) From {Body}
            For Each part As HeaderPart In main.HeaderParts
                roots.Add(part.Header)
            Next
            For Each part As FooterPart In main.FooterParts
                roots.Add(part.Footer)
            Next
            If main.FootnotesPart IsNot Nothing Then roots.Add(main.FootnotesPart.Footnotes)
            If main.EndnotesPart IsNot Nothing Then roots.Add(main.EndnotesPart.Endnotes)
            Return roots.Where(Function(r) r IsNot Nothing).ToList()
        End Function

        ''' <summary>
        ''' Simple fields become begin/instruction/separate/result/end runs, and runs holding a field
        ''' character or instruction next to other content are split, so a field is always whole runs.
        ''' </summary>
        Private Sub Normalize()
            For Each root As OpenXmlElement In StoryRoots()
                Dim simpleFields As List(Of OpenXmlElement) = root.Descendants().Where(Function(e) IsW(e, "fldSimple")).ToList()
                simpleFields.Reverse()
                For Each fs As OpenXmlElement In simpleFields
                    Dim firstRun As OpenXmlElement = fs.Descendants().FirstOrDefault(Function(e) IsW(e, "r"))
                    Dim rPr As OpenXmlElement = ChildW(firstRun, "rPr")
                    fs.InsertBeforeSelf(NewFldCharRun("begin", rPr))
                    fs.InsertBeforeSelf(NewInstrRun(AttrVal(fs, "instr"), rPr))
                    fs.InsertBeforeSelf(NewFldCharRun("separate", rPr))
                    For Each c As OpenXmlElement In fs.ChildElements.ToList()
                        If Not IsW(c, "fldData") Then
                            c.Remove()
                            fs.InsertBeforeSelf(c)
                        End If
                    Next
                    fs.InsertBeforeSelf(NewFldCharRun("end", rPr))
                    fs.Remove()
                Next
                For Each r As OpenXmlElement In root.Descendants().Where(Function(e) IsW(e, "r")).ToList()
                    Dim content As List(Of OpenXmlElement) = r.ChildElements.Where(Function(c) Not IsW(c, "rPr")).ToList()
                    If content.Count > 1 AndAlso content.Any(Function(c) IsW(c, "fldChar") OrElse IsW(c, "instrText")) Then
                        Dim rPr As OpenXmlElement = ChildW(r, "rPr")
                        For Each c As OpenXmlElement In content
                            Dim part As New W.Run()
                            If rPr IsNot Nothing Then part.AppendChild(rPr.CloneNode(True))
                            c.Remove()
                            part.AppendChild(c)
                            r.InsertBeforeSelf(part)
                        Next
                        r.Remove()
                    End If
                Next
            Next
        End Sub

        Friend Function GetField(beginRun As OpenXmlElement) As Field
            Dim result As Field = Nothing
            If Not m_fields.TryGetValue(beginRun, result) Then
                result = New Field(Me, beginRun)
                m_fields.Add(beginRun, result)
            End If
            Return result
        End Function

        Friend Sub RegisterField(field As Field)
            m_fields(field.BeginRun) = field
        End Sub

        ''' <summary>
        ''' The whole fields under roots in document order (a field before the fields nested in it),
        ''' with their parts and instruction read afresh. Kept fields keep their identity.
        ''' </summary>
        Friend Function ScanFields(roots As IEnumerable(Of OpenXmlElement)) As List(Of Field)
            Return roots.SelectMany(Function(root) ScanRuns(RunsOf(root), True)).ToList()
        End Function

        ''' <summary>The whole fields made of these runs, in document order; new wrappers unless kept.</summary>
        Friend Function ScanRuns(runs As IEnumerable(Of OpenXmlElement), keep As Boolean) As List(Of Field)
            Dim result As New List(Of Field)
            Dim open As New Stack(Of Field)
            For Each r As OpenXmlElement In runs
                For Each c As OpenXmlElement In r.ChildElements
                    If IsW(c, "fldChar") Then
                        Select Case AttrVal(c, "fldCharType")
                            Case "begin"
                                Dim f As Field = If(keep, GetField(r), New Field(Me, r))
                                f.SepRun = Nothing
                                f.EndRun = Nothing
                                f.Instruction = ""
                                f.Nested = open.Count > 0
                                open.Push(f)
                                result.Add(f)
                            Case "separate"
                                If open.Count > 0 AndAlso open.Peek().SepRun Is Nothing Then open.Peek().SepRun = r
                            Case "end"
                                If open.Count > 0 Then open.Pop().EndRun = r
                        End Select
                    ElseIf IsW(c, "instrText") Then
                        If open.Count > 0 AndAlso open.Peek().SepRun Is Nothing Then open.Peek().Instruction &= c.InnerText
                    End If
                Next
            Next
            Return result.Where(Function(f) f.EndRun IsNot Nothing).ToList()
        End Function

        ''' <summary>The fields of the body, headers, footers and notes, in document order (a list taken now).</summary>
        Public Function GetChildElements(recursive As Boolean, elementType As ElementType) As IEnumerable(Of Element)
            ' recursive is ignored, so fields at any depth are returned, nested ones included. In
            ' GemBox.Document, False would keep only the direct children.
            If elementType <> ElementType.Field Then Throw New NotSupportedException("Only fields are listed.")
            Return ScanFields(StoryRoots()).Cast(Of Element)().ToList()
        End Function

        Public ReadOnly Property MailMerge As MailMerging.MailMerge
            Get
                Return New MailMerging.MailMerge(Me)
            End Get
        End Property

        Public ReadOnly Property Bookmarks As IList(Of Bookmark)
            Get
                Return StoryRoots().SelectMany(Function(root) root.Descendants().Where(Function(e) IsW(e, "bookmarkStart"))) _
                    .Select(Function(b) New Bookmark(Me, b)).ToList()
            End Get
        End Property

        Public ReadOnly Property Protection As DocumentProtection
            Get
                Return New DocumentProtection(Me)
            End Get
        End Property

        ''' <summary>The whole body; its Start is the body's beginning.</summary>
        Public ReadOnly Property Content As ContentRange
            Get
                Return New ContentRange(Me)
            End Get
        End Property

        Public ReadOnly Property Sections As SectionCollection
            Get
                Return New SectionCollection(Me)
            End Get
        End Property

        Friend Function ReadSections() As List(Of Section)
            Dim bodySectPr As OpenXmlElement = ChildW(Body, "sectPr")
            If bodySectPr Is Nothing Then
                bodySectPr = New W.SectionProperties()
                Body.AppendChild(bodySectPr)
            End If
            Dim result As New List(Of Section)
            Dim current As New Section(Me)
            For Each c As OpenXmlElement In Body.ChildElements
                If c Is bodySectPr Then Continue For
                current.Blocks.Add(c)
                Dim sectPr As OpenXmlElement = ChildW(ChildW(c, "pPr"), "sectPr")
                If IsW(c, "p") AndAlso sectPr IsNot Nothing Then
                    current.SectPr = sectPr
                    result.Add(current)
                    current = New Section(Me)
                End If
            Next
            current.SectPr = bodySectPr
            result.Add(current)
            Return result
        End Function

        ''' <summary>
        ''' A copy of a section of another document, for Sections.Insert: its blocks and properties,
        ''' with the parts they use (images, headers, footers, links) and missing styles copied over.
        ''' </summary>
        Public Function Import(Of T As Element)(source As T, deepClone As Boolean, mapping As ImportMapping) As T
            ' deepClone is ignored and the blocks are always copied with all their content,
            ' whereas in GemBox.Document False copies an element without its children.
            Dim sourceSection As Section = TryCast(source, Section)
            If sourceSection Is Nothing Then Throw New NotSupportedException("Only sections are imported.")
            Dim result As New Section(Me)
            For Each b As OpenXmlElement In sourceSection.Blocks
                result.Blocks.Add(b.CloneNode(True))
            Next
            If sourceSection.SectPr.Parent IsNot Nothing AndAlso IsW(sourceSection.SectPr.Parent, "pPr") Then
                result.SectPr = ChildW(ChildW(result.Blocks.Last(), "pPr"), "sectPr")
            Else
                result.SectPr = sourceSection.SectPr.CloneNode(True)
            End If
            Dim copies As New List(Of OpenXmlElement)(result.Blocks)
            If result.SectPr.Parent Is Nothing Then copies.Add(result.SectPr)
            For Each c As OpenXmlElement In copies
                mapping.Map(c)
            Next
            Return CType(CObj(result), T)
        End Function
    End Class

    Public NotInheritable Class DocumentProtection
        Private ReadOnly m_document As DocumentModel

        Friend Sub New(document As DocumentModel)
            m_document = document
        End Sub

        ''' <summary>Writes w:documentProtection w:edit="forms" w:enforcement="1" to the settings.</summary>
        Public Sub StartEnforcingProtection(restrictionType As EditingRestrictionType, Optional password As String = Nothing)
            If Not String.IsNullOrEmpty(password) Then Throw New NotSupportedException("Protection with a password is not written.")
            Dim main As MainDocumentPart = m_document.Package.MainDocumentPart
            Dim settingsPart As DocumentSettingsPart = main.DocumentSettingsPart
            If settingsPart Is Nothing Then
                settingsPart = main.AddNewPart(Of DocumentSettingsPart)()
                settingsPart.Settings = New W.Settings()
            End If
            Dim settings As W.Settings = settingsPart.Settings
            Dim old As OpenXmlElement = ChildW(settings, "documentProtection")
            If old IsNot Nothing Then old.Remove()
            Dim protection As New W.DocumentProtection()
            SetW(protection, "edit", "forms")
            SetW(protection, "enforcement", "1")
            settings.AddChild(protection)
        End Sub
    End Class

    ''' <summary>Carries parts and styles from a source document into a destination document.</summary>
    Public NotInheritable Class ImportMapping
        Private ReadOnly m_source As DocumentModel
        Private ReadOnly m_destination As DocumentModel
        Private ReadOnly m_ids As New Dictionary(Of String, String)

        ''' <summary>
        ''' destinationStylesHavePriority is ignored. CopyStyle adds only style ids the destination
        ''' lacks, so an existing destination style always wins, unlike GemBox.Document, where False
        ''' gives the source styles priority.
        ''' </summary>
        Public Sub New(sourceDocument As DocumentModel, destinationDocument As DocumentModel, destinationStylesHavePriority As Boolean)
            m_source = sourceDocument
            m_destination = destinationDocument
        End Sub

        ''' <summary>Points the relationship ids in a copied element at copies of the parts, and copies missing styles.</summary>
        Friend Sub Map(copy As OpenXmlElement)
            For Each el As OpenXmlElement In {copy}.Concat(copy.Descendants()).ToList()
                For Each a As OpenXmlAttribute In el.GetAttributes().ToList()
                    If a.NamespaceUri = RNs AndAlso Not String.IsNullOrEmpty(a.Value) Then
                        el.SetAttribute(New OpenXmlAttribute(a.Prefix, a.LocalName, a.NamespaceUri, MapId(a.Value)))
                    End If
                Next
                If IsW(el, "pStyle") OrElse IsW(el, "rStyle") OrElse IsW(el, "tblStyle") Then CopyStyle(AttrVal(el, "val"))
            Next
        End Sub

        Private Function MapId(id As String) As String
            Dim mapped As String = Nothing
            If m_ids.TryGetValue(id, mapped) Then Return mapped
            Dim sourceMain As MainDocumentPart = m_source.Package.MainDocumentPart
            Dim destinationMain As MainDocumentPart = m_destination.Package.MainDocumentPart
            mapped = id
            Dim sourcePart As OpenXmlPart = Nothing
            For Each pair As IdPartPair In sourceMain.Parts
                If pair.RelationshipId = id Then sourcePart = pair.OpenXmlPart
            Next
            If sourcePart IsNot Nothing Then
                mapped = destinationMain.GetIdOfPart(destinationMain.AddPart(sourcePart))
            Else
                Dim link As HyperlinkRelationship = sourceMain.HyperlinkRelationships.FirstOrDefault(Function(h) h.Id = id)
                If link IsNot Nothing Then
                    mapped = destinationMain.AddHyperlinkRelationship(link.Uri, link.IsExternal).Id
                Else
                    Dim external As ExternalRelationship = sourceMain.ExternalRelationships.FirstOrDefault(Function(x) x.Id = id)
                    If external IsNot Nothing Then mapped = destinationMain.AddExternalRelationship(external.RelationshipType, external.Uri).Id
                End If
            End If
            m_ids(id) = mapped
            Return mapped
        End Function

        ''' <summary>Copies a style the destination lacks, with the styles it is based on.</summary>
        Private Sub CopyStyle(styleId As String)
            Dim sourcePart As StyleDefinitionsPart = m_source.Package.MainDocumentPart.StyleDefinitionsPart
            If sourcePart Is Nothing OrElse String.IsNullOrEmpty(styleId) Then Return
            Dim destinationMain As MainDocumentPart = m_destination.Package.MainDocumentPart
            Dim destinationPart As StyleDefinitionsPart = destinationMain.StyleDefinitionsPart
            If destinationPart Is Nothing Then
                destinationPart = destinationMain.AddNewPart(Of StyleDefinitionsPart)()
                destinationPart.Styles = New W.Styles()
            End If
            If destinationPart.Styles.ChildElements.Any(Function(s) IsW(s, "style") AndAlso AttrVal(s, "styleId") = styleId) Then Return
            Dim style As OpenXmlElement = sourcePart.Styles.ChildElements.FirstOrDefault(Function(s) IsW(s, "style") AndAlso AttrVal(s, "styleId") = styleId)
            If style Is Nothing Then Return
            destinationPart.Styles.AppendChild(style.CloneNode(True))
            For Each link As String In {"basedOn", "next", "link"}
                CopyStyle(AttrVal(ChildW(style, link), "val"))
            Next
        End Sub
    End Class

End Namespace
