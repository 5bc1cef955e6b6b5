' Stand-in for GemBox.Document (outside code that no registry serves): fields and legacy form fields.
' A field is the WordprocessingML run sequence fldChar begin, instruction, fldChar separate, result,
' fldChar end; a legacy form field (FORMTEXT, FORMCHECKBOX, FORMDROPDOWN) keeps its settings in the
' w:ffData of its begin character. The work is done on the Open XML SDK's element tree.
Imports DocumentFormat.OpenXml
Imports W = DocumentFormat.OpenXml.Wordprocessing

Namespace GemBox.Document

    ''' <summary>Field kinds. The form field values are compared as numbers by the callers: 76, 77, 78.</summary>
    Public Enum FieldType
        Unsupported = 0
        DocVariable = 20
        MergeField = 50
        FormCheckBox = 76
        FormDropDown = 77
        FormText = 78
    End Enum

    Public Enum FormTextType
        Regular
        Number
        [Date]
        CurrentDate
        CurrentTime
        Calculation
    End Enum

    Public NotInheritable Class Field
        Inherits Inline

        Friend BeginRun As OpenXmlElement
        Friend SepRun As OpenXmlElement
        Friend EndRun As OpenXmlElement
        Friend Instruction As String = ""
        Friend Nested As Boolean
        ' Paragraph that holds a new field until it is inserted into a document.
        Friend Holder As OpenXmlElement
        Private m_formData As FormFieldData

        Friend Sub New(document As DocumentModel, beginRun As OpenXmlElement)
            m_document = document
            Me.BeginRun = beginRun
        End Sub

        Public Sub New(document As DocumentModel, fieldType As FieldType, Optional instructionText As String = Nothing, Optional resultText As String = Nothing)
            m_document = document
            Instruction = " " & Keyword(fieldType) & If(String.IsNullOrEmpty(instructionText), "", " " & instructionText) & " "
            Holder = New W.Paragraph()
            BeginRun = NewFldCharRun("begin", Nothing)
            Select Case fieldType
                Case FieldType.FormText
                    ChildW(BeginRun, "fldChar").AppendChild(New W.FormFieldData(FfDataXml("<w:textInput/>")))
                Case FieldType.FormCheckBox
                    ChildW(BeginRun, "fldChar").AppendChild(New W.FormFieldData(FfDataXml("<w:checkBox><w:sizeAuto/><w:default w:val=""0""/></w:checkBox>")))
                Case FieldType.FormDropDown
                    ChildW(BeginRun, "fldChar").AppendChild(New W.FormFieldData(FfDataXml("<w:ddList/>")))
            End Select
            SepRun = NewFldCharRun("separate", Nothing)
            EndRun = NewFldCharRun("end", Nothing)
            Holder.AppendChild(BeginRun)
            Holder.AppendChild(NewInstrRun(Instruction, Nothing))
            Holder.AppendChild(SepRun)
            For Each r As OpenXmlElement In TextRuns(resultText, Nothing)
                Holder.AppendChild(r)
            Next
            Holder.AppendChild(EndRun)
            document.RegisterField(Me)
        End Sub

        Private Shared Function FfDataXml(kind As String) As String
            Return "<w:ffData xmlns:w=""" & WNs & """><w:enabled/><w:calcOnExit w:val=""0""/>" & kind & "</w:ffData>"
        End Function

        Private Shared Function Keyword(fieldType As FieldType) As String
            Select Case fieldType
                Case FieldType.FormText : Return "FORMTEXT"
                Case FieldType.FormCheckBox : Return "FORMCHECKBOX"
                Case FieldType.FormDropDown : Return "FORMDROPDOWN"
                Case FieldType.MergeField : Return "MERGEFIELD"
                Case FieldType.DocVariable : Return "DOCVARIABLE"
            End Select
            ' Only the form field, merge field and document variable kinds can be built in this
            ' stub, and any other kind throws. GemBox.Document can build fields of its many other
            ' types as well.
            Throw New NotSupportedException("Fields of type " & fieldType.ToString() & " cannot be made.")
        End Function

        Public Overrides ReadOnly Property ElementType As ElementType
            Get
                Return ElementType.Field
            End Get
        End Property

        Public ReadOnly Property FieldType As FieldType
            Get
                Dim words As List(Of String) = Tokenize(Instruction)
                If words.Count = 0 Then Return FieldType.Unsupported
                Select Case words(0).ToUpperInvariant()
                    Case "FORMTEXT" : Return FieldType.FormText
                    Case "FORMCHECKBOX" : Return FieldType.FormCheckBox
                    Case "FORMDROPDOWN" : Return FieldType.FormDropDown
                    Case "MERGEFIELD" : Return FieldType.MergeField
                    Case "DOCVARIABLE" : Return FieldType.DocVariable
                End Select
                ' Any keyword other than these five gives Unsupported in this stub, whereas
                ' GemBox.Document recognizes many more field types.
                Return FieldType.Unsupported
            End Get
        End Property

        ''' <summary>The form field's settings; Nothing for fields that are not form fields.</summary>
        Public ReadOnly Property FormData As FormFieldData
            Get
                If m_formData Is Nothing Then
                    Dim kind As FieldType = FieldType
                    If kind <> FieldType.FormText AndAlso kind <> FieldType.FormCheckBox AndAlso kind <> FieldType.FormDropDown Then Return Nothing
                    Dim fldChar As OpenXmlElement = ChildW(BeginRun, "fldChar")
                    Dim ffData As OpenXmlElement = ChildW(fldChar, "ffData")
                    If ffData Is Nothing Then
                        ffData = New W.FormFieldData()
                        fldChar.AppendChild(ffData)
                    End If
                    Select Case kind
                        Case FieldType.FormText : m_formData = New FormTextData(Me, ffData)
                        Case FieldType.FormCheckBox : m_formData = New FormCheckBoxData(Me, ffData)
                        Case Else : m_formData = New FormDropDownData(Me, ffData)
                    End Select
                End If
                Return m_formData
            End Get
        End Property

        ''' <summary>The field's result: ToString reads it, LoadText replaces it.</summary>
        Public ReadOnly Property Content As ContentRange
            Get
                Return New ContentRange(m_document, Me)
            End Get
        End Property

        Public ReadOnly Property Parent As Element
            Get
                Dim p As OpenXmlElement = AncestorW(BeginRun, "p")
                If p Is Nothing Then Return Nothing
                Return New Paragraph(m_document, p)
            End Get
        End Property

        ''' <summary>The inlines of the element that holds the field; Nothing for a field nested in another field.</summary>
        Public ReadOnly Property ParentCollection As ElementCollection
            Get
                If Nested OrElse BeginRun.Parent Is Nothing Then Return Nothing
                Return New ElementCollection(m_document, BeginRun.Parent)
            End Get
        End Property

        ''' <summary>The instruction after its keyword, as one run ("NAME \* MERGEFORMAT").</summary>
        Public ReadOnly Property InstructionInlines As IList(Of Inline)
            Get
                ' The list is built anew on each read and holds at most one run, so adding to it
                ' or editing it leaves the field's instruction unchanged in this stub. In
                ' GemBox.Document, the instruction inlines are the field's own collection.
                Dim result As New List(Of Inline)
                Dim text As String = Instruction.Trim()
                Dim space As Integer = text.IndexOf(" "c)
                text = If(space < 0, "", text.Substring(space + 1).Trim())
                If text.Length > 0 Then result.Add(New Run(m_document, text))
                Return result
            End Get
        End Property

        Public Property CharacterFormat As CharacterFormat
            Get
                Return New CharacterFormat(ChildW(BeginRun, "rPr"))
            End Get
            Set(value As CharacterFormat)
                For Each r As OpenXmlElement In AllRuns()
                    Dim old As OpenXmlElement = ChildW(r, "rPr")
                    If old IsNot Nothing Then old.Remove()
                    r.PrependChild(value.Properties.CloneNode(True))
                Next
            End Set
        End Property

        Friend Function AllRuns() As List(Of OpenXmlElement)
            Dim result As New List(Of OpenXmlElement) From {BeginRun}
            If EndRun Is Nothing Then Return result
            For Each d As OpenXmlElement In Between(BeginRun, EndRun)
                If IsW(d, "r") Then result.Add(d)
            Next
            result.Add(EndRun)
            Return result
        End Function

        Friend Function ResultText() As String
            If SepRun Is Nothing OrElse EndRun Is Nothing Then Return ""
            Return TextBetween(SepRun, EndRun)
        End Function

        ''' <summary>Run properties for new result text: the first result run's, else the field's own.</summary>
        Friend Function ResultRunProperties() As OpenXmlElement
            If SepRun IsNot Nothing AndAlso EndRun IsNot Nothing Then
                For Each d As OpenXmlElement In Between(SepRun, EndRun)
                    If IsW(d, "r") AndAlso ChildW(d, "rPr") IsNot Nothing Then Return ChildW(d, "rPr")
                Next
            End If
            Return ChildW(BeginRun, "rPr")
        End Function

        Friend Sub SetResultText(text As String)
            If EndRun Is Nothing OrElse EndRun.Parent Is Nothing Then Return
            Dim rPr As OpenXmlElement = ResultRunProperties()
            If rPr IsNot Nothing Then rPr = rPr.CloneNode(True)
            If SepRun Is Nothing Then
                SepRun = NewFldCharRun("separate", ChildW(BeginRun, "rPr"))
                EndRun.InsertBeforeSelf(SepRun)
            End If
            DeleteBetween(SepRun, EndRun)
            Dim anchor As OpenXmlElement = SepRun
            For Each r As OpenXmlElement In TextRuns(text, rPr)
                anchor.InsertAfterSelf(r)
                anchor = r
            Next
        End Sub

        ''' <summary>Takes a new field's runs out of its holder, to be placed in a document.</summary>
        Friend Function TakeNodes() As List(Of OpenXmlElement)
            If Holder Is Nothing OrElse BeginRun.Parent IsNot Holder Then
                Throw New InvalidOperationException("Only a new field can be inserted; this field is already in a document.")
            End If
            Dim nodes As List(Of OpenXmlElement) = Holder.ChildElements.ToList()
            For Each n As OpenXmlElement In nodes
                n.Remove()
            Next
            Holder = Nothing
            Return nodes
        End Function

        Friend Sub RemoveFromTree()
            If BeginRun.Parent Is Nothing OrElse EndRun Is Nothing Then Return
            If BeginRun.Parent Is EndRun.Parent Then
                Dim x As OpenXmlElement = BeginRun
                While x IsNot Nothing AndAlso x IsNot EndRun
                    Dim nx As OpenXmlElement = x.NextSibling()
                    x.Remove()
                    x = nx
                End While
            Else
                DeleteBetween(BeginRun, EndRun)
                BeginRun.Remove()
            End If
            If EndRun.Parent IsNot Nothing Then EndRun.Remove()
        End Sub
    End Class

    ''' <summary>Settings of a legacy form field, kept in its w:ffData.</summary>
    Public MustInherit Class FormFieldData
        Friend m_field As Field
        Friend m_ffData As OpenXmlElement

        Friend Sub New(field As Field, ffData As OpenXmlElement)
            m_field = field
            m_ffData = ffData
        End Sub

        ''' <summary>Nothing when the field has no name.</summary>
        Public Property Name As String
            Get
                Return AttrVal(ChildW(m_ffData, "name"), "val")
            End Get
            Set(value As String)
                Dim el As OpenXmlElement = ChildW(m_ffData, "name")
                If el Is Nothing Then
                    el = New W.FormFieldName()
                    m_ffData.PrependChild(el)
                End If
                SetW(el, "val", value)
            End Set
        End Property

        Public ReadOnly Property Value As Object
            Get
                Return GetValue()
            End Get
        End Property

        Public ReadOnly Property ValueOrDefault As Object
            Get
                Return GetValueOrDefault()
            End Get
        End Property

        Friend MustOverride Function GetValue() As Object

        Friend Overridable Function GetValueOrDefault() As Object
            Return GetValue()
        End Function

        Friend Function Kind() As OpenXmlElement
            Return ChildW(m_ffData, KindName())
        End Function

        Friend MustOverride Function KindName() As String

        ''' <summary>Sets w:val of a child of the kind element, placing a new child by the schema's order.</summary>
        Friend Sub SetKindChild(order As String(), localName As String, value As String, make As Func(Of OpenXmlElement))
            Dim kindEl As OpenXmlElement = Kind()
            If kindEl Is Nothing Then
                kindEl = MakeKind()
                m_ffData.AppendChild(kindEl)
            End If
            Dim el As OpenXmlElement = ChildW(kindEl, localName)
            If value Is Nothing Then
                If el IsNot Nothing Then el.Remove()
                Return
            End If
            If el Is Nothing Then
                el = make()
                Dim position As Integer = Array.IndexOf(order, localName)
                Dim before As OpenXmlElement = Nothing
                For Each c As OpenXmlElement In kindEl.ChildElements
                    If Array.IndexOf(order, c.LocalName) > position Then
                        before = c
                        Exit For
                    End If
                Next
                If before Is Nothing Then kindEl.AppendChild(el) Else before.InsertBeforeSelf(el)
            End If
            SetW(el, "val", value)
        End Sub

        Friend MustOverride Function MakeKind() As OpenXmlElement
    End Class

    Public NotInheritable Class FormTextData
        Inherits FormFieldData

        Private Shared ReadOnly Order As String() = {"type", "default", "maxLength", "format"}

        Friend Sub New(field As Field, ffData As OpenXmlElement)
            MyBase.New(field, ffData)
        End Sub

        Friend Overrides Function KindName() As String
            Return "textInput"
        End Function

        Friend Overrides Function MakeKind() As OpenXmlElement
            Return New W.TextInput()
        End Function

        ''' <summary>The field's current text.</summary>
        Friend Overrides Function GetValue() As Object
            Return m_field.ResultText()
        End Function

        Public Property TextType As FormTextType
            Get
                Select Case AttrVal(ChildW(Kind(), "type"), "val")
                    Case "number" : Return FormTextType.Number
                    Case "date" : Return FormTextType.Date
                    Case "currentDate" : Return FormTextType.CurrentDate
                    Case "currentTime" : Return FormTextType.CurrentTime
                    Case "calculated" : Return FormTextType.Calculation
                End Select
                Return FormTextType.Regular
            End Get
            Set(value As FormTextType)
                Dim names As String() = {"regular", "number", "date", "currentDate", "currentTime", "calculated"}
                SetKindChild(Order, "type", If(value = FormTextType.Regular, Nothing, names(value)), Function() New W.TextBoxFormFieldType())
            End Set
        End Property

        ''' <summary>Nothing when unset; Word keeps "UPPERCASE", "LOWERCASE", "TITLE CASE", "FIRST CAPITAL" or a date or number pattern.</summary>
        Public Property ValueFormat As String
            Get
                Dim format As String = AttrVal(ChildW(Kind(), "format"), "val")
                If String.IsNullOrEmpty(format) Then Return Nothing
                Return format
            End Get
            Set(value As String)
                SetKindChild(Order, "format", If(String.IsNullOrEmpty(value), Nothing, value), Function() New W.Format())
            End Set
        End Property

        ''' <summary>Integer.MaxValue when the field sets no limit (or 0, which Word reads as none).</summary>
        Public ReadOnly Property MaximumLength As Integer
            Get
                Dim length As Integer
                If Integer.TryParse(AttrVal(ChildW(Kind(), "maxLength"), "val"), length) AndAlso length > 0 Then Return length
                Return Integer.MaxValue
            End Get
        End Property
    End Class

    Public NotInheritable Class FormCheckBoxData
        Inherits FormFieldData

        Friend Sub New(field As Field, ffData As OpenXmlElement)
            MyBase.New(field, ffData)
        End Sub

        Friend Overrides Function KindName() As String
            Return "checkBox"
        End Function

        Friend Overrides Function MakeKind() As OpenXmlElement
            Return New W.CheckBox("<w:checkBox xmlns:w=""" & WNs & """><w:sizeAuto/></w:checkBox>")
        End Function

        Friend Overrides Function GetValue() As Object
            Return Value
        End Function

        ''' <summary>w:checked when present (no w:val means checked), else w:default.</summary>
        Public Shadows Property Value As Boolean
            Get
                Dim state As OpenXmlElement = ChildW(Kind(), "checked")
                If state Is Nothing Then state = ChildW(Kind(), "default")
                If state Is Nothing Then Return False
                Dim val As String = AttrVal(state, "val")
                Return val Is Nothing OrElse val = "1" OrElse val = "true" OrElse val = "on"
            End Get
            Set(value As Boolean)
                SetKindChild({"size", "sizeAuto", "default", "checked"}, "checked", If(value, "1", "0"), Function() New W.Checked())
            End Set
        End Property
    End Class

    Public NotInheritable Class FormDropDownData
        Inherits FormFieldData

        Friend Sub New(field As Field, ffData As OpenXmlElement)
            MyBase.New(field, ffData)
        End Sub

        Friend Overrides Function KindName() As String
            Return "ddList"
        End Function

        Friend Overrides Function MakeKind() As OpenXmlElement
            Return New W.DropDownListFormField()
        End Function

        Public ReadOnly Property Items As IList(Of String)
            Get
                Dim result As New List(Of String)
                Dim kindEl As OpenXmlElement = Kind()
                If kindEl IsNot Nothing Then
                    For Each c As OpenXmlElement In kindEl.ChildElements
                        If IsW(c, "listEntry") Then result.Add(AttrVal(c, "val"))
                    Next
                End If
                Return result.AsReadOnly()
            End Get
        End Property

        ''' <summary>The chosen item (w:result); -1 when none is chosen.</summary>
        Public Property SelectedItemIndex As Integer
            Get
                Dim index As Integer
                If Integer.TryParse(AttrVal(ChildW(Kind(), "result"), "val"), index) Then Return index
                Return -1
            End Get
            Set(value As Integer)
                SetKindChild({"result", "default", "listEntry"}, "result", CStr(value), Function() New W.DropDownListSelection())
                m_field.SetResultText(Items(value))
            End Set
        End Property

        ''' <summary>The chosen item; Nothing when none is chosen.</summary>
        Friend Overrides Function GetValue() As Object
            Dim index As Integer = SelectedItemIndex
            If index < 0 OrElse index >= Items.Count Then Return Nothing
            Return Items(index)
        End Function

        ''' <summary>The chosen item, else the default item (w:default, else the first).</summary>
        Friend Overrides Function GetValueOrDefault() As Object
            Dim chosen As Object = GetValue()
            If chosen IsNot Nothing Then Return chosen
            Dim index As Integer
            If Not Integer.TryParse(AttrVal(ChildW(Kind(), "default"), "val"), index) Then index = 0
            If index < 0 OrElse index >= Items.Count Then Return Nothing
            Return Items(index)
        End Function
    End Class

End Namespace
