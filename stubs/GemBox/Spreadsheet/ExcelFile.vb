' Stand-in for GemBox.Spreadsheet (outside code that no registry serves): workbooks read and written
' through the Open XML SDK (DocumentFormat.OpenXml), which keeps every part of the package (macros,
' formats, formulas) as it was. Named ranges are listed per worksheet and their cells set to text or
' numbers. Only Office Open XML workbooks (.xlsx, .xlsm, .xltx, .xltm) can be read: the format is
' told from the file's content, and an Excel 97-2003 binary .xls gets a NotSupportedException.
Imports System.Globalization
Imports System.IO
Imports DocumentFormat.OpenXml
Imports DocumentFormat.OpenXml.Packaging
Imports S = DocumentFormat.OpenXml.Spreadsheet

Namespace GemBox.Spreadsheet

    Public NotInheritable Class SpreadsheetInfo
        Friend Shared LicenseKey As String

        Private Sub New()
        End Sub

        ''' <summary>
        ''' Only stores the key, which nothing checks or uses. GemBox.Spreadsheet's SetLicense
        ''' decides whether the component runs in its limited free mode.
        ''' </summary>
        Public Shared Sub SetLicense(serialKey As String)
            LicenseKey = serialKey
        End Sub
    End Class

    Public NotInheritable Class ExcelFile
        Private ReadOnly m_stream As MemoryStream
        Friend ReadOnly Package As SpreadsheetDocument
        Friend Changed As Boolean

        Private Sub New(bytes As Byte())
            m_stream = New MemoryStream()
            m_stream.Write(bytes, 0, bytes.Length)
            m_stream.Position = 0
            Package = SpreadsheetDocument.Open(m_stream, True)
        End Sub

        ''' <summary>The format is told from the file's first bytes, not from its extension.</summary>
        Public Shared Function Load(path As String) As ExcelFile
            ' Anything that is not a zip package is refused here. GemBox.Spreadsheet's Load also
            ' reads XLS, CSV, ODS and other formats.
            Dim bytes As Byte() = File.ReadAllBytes(path)
            If FileContent.IsOleCompoundFile(bytes) Then
                Throw New NotSupportedException("'" & path & "' is an Excel 97-2003 binary workbook (.xls). Workbooks are read through the Open XML SDK, " &
                                                "which reads only Office Open XML workbooks (.xlsx, .xlsm, .xltx, .xltm): save the file in that format first.")
            End If
            If Not FileContent.IsZipPackage(bytes) Then
                Throw New NotSupportedException("'" & path & "' is not an Office Open XML workbook (.xlsx, .xlsm, .xltx, .xltm), the only spreadsheet format that can be read.")
            End If
            Return New ExcelFile(bytes)
        End Function

        ''' <summary>
        ''' Saves as .xlsx, .xlsm, .xltx or .xltm, chosen by the path's extension. After cells were set,
        ''' the calculation chain is dropped and Excel is told to recalculate on opening.
        ''' </summary>
        Public Sub Save(path As String)
            ' Only the four Office Open XML extensions are accepted, and any other extension
            ' throws. GemBox.Spreadsheet's Save picks from many more formats by extension, such as
            ' XLS, CSV and PDF.
            Dim kind As SpreadsheetDocumentType
            Select Case IO.Path.GetExtension(path).ToLowerInvariant()
                Case ".xlsx" : kind = SpreadsheetDocumentType.Workbook
                Case ".xlsm" : kind = SpreadsheetDocumentType.MacroEnabledWorkbook
                Case ".xltx" : kind = SpreadsheetDocumentType.Template
                Case ".xltm" : kind = SpreadsheetDocumentType.MacroEnabledTemplate
                Case Else
                    Throw New NotSupportedException("'" & path & "': workbooks are saved only as .xlsx, .xlsm, .xltx or .xltm.")
            End Select
            If Changed Then
                Dim workbookPart As WorkbookPart = Package.WorkbookPart
                If workbookPart.CalculationChainPart IsNot Nothing Then workbookPart.DeletePart(workbookPart.CalculationChainPart)
                Dim workbook As S.Workbook = workbookPart.Workbook
                Dim calcPr As OpenXmlElement = workbook.ChildElements.FirstOrDefault(Function(e) e.LocalName = "calcPr")
                If calcPr Is Nothing Then
                    calcPr = New S.CalculationProperties()
                    workbook.AddChild(calcPr)
                End If
                calcPr.SetAttribute(New OpenXmlAttribute("fullCalcOnLoad", "", "1"))
            End If
            Package.Save()
            Using copy As New MemoryStream()
                m_stream.Position = 0
                m_stream.CopyTo(copy)
                copy.Position = 0
                Using saved As SpreadsheetDocument = SpreadsheetDocument.Open(copy, True)
                    If saved.DocumentType <> kind Then saved.ChangeDocumentType(kind)
                    ' An .xlsx or .xltx holding macros is refused by Excel.
                    Dim vba As VbaProjectPart = saved.WorkbookPart.VbaProjectPart
                    If vba IsNot Nothing AndAlso (kind = SpreadsheetDocumentType.Workbook OrElse kind = SpreadsheetDocumentType.Template) Then saved.WorkbookPart.DeletePart(vba)
                End Using
                File.WriteAllBytes(path, copy.ToArray())
            End Using
        End Sub

        ''' <summary>The worksheets in workbook order (chart sheets left out).</summary>
        Public ReadOnly Property Worksheets As IList(Of ExcelWorksheet)
            Get
                ' A new ExcelWorksheet is built for each sheet on every read of this property, so
                ' two reads do not give the same objects. GemBox returns one lasting collection.
                Dim result As New List(Of ExcelWorksheet)
                Dim workbookPart As WorkbookPart = Package.WorkbookPart
                For Each sheet As OpenXmlElement In workbookPart.Workbook.Descendants().Where(Function(e) e.LocalName = "sheet")
                    Dim part As WorksheetPart = TryCast(workbookPart.GetPartById(Attribute(sheet, "id")), WorksheetPart)
                    If part IsNot Nothing Then result.Add(New ExcelWorksheet(Me, Attribute(sheet, "name"), part))
                Next
                Return result
            End Get
        End Property

        Friend Shared Function Attribute(el As OpenXmlElement, localName As String) As String
            For Each a As OpenXmlAttribute In el.GetAttributes()
                If a.LocalName = localName Then Return a.Value
            Next
            Return Nothing
        End Function

        Friend Function FindWorksheet(name As String) As ExcelWorksheet
            Return Worksheets.FirstOrDefault(Function(w) String.Equals(w.Name, name, StringComparison.OrdinalIgnoreCase))
        End Function
    End Class

    Public NotInheritable Class ExcelWorksheet
        Private ReadOnly m_file As ExcelFile
        ''' <summary>
        ''' This name is read-only and visible only inside the assembly. GemBox's
        ''' ExcelWorksheet.Name is public and can be set to rename the sheet.
        ''' </summary>
        Friend ReadOnly Name As String
        Friend ReadOnly Part As WorksheetPart

        Friend Sub New(file As ExcelFile, name As String, part As WorksheetPart)
            m_file = file
            Me.Name = name
            Me.Part = part
        End Sub

        ''' <summary>
        ''' The defined names whose reference points at cells of this worksheet (the first area's
        ''' sheet decides). Built-in names (_xlnm.) and names that are not plain references are left out.
        ''' </summary>
        Public ReadOnly Property NamedRanges As IList(Of NamedRange)
            Get
                Dim result As New List(Of NamedRange)
                Dim definedNames As OpenXmlElement = m_file.Package.WorkbookPart.Workbook.ChildElements.FirstOrDefault(Function(e) e.LocalName = "definedNames")
                If definedNames Is Nothing Then Return result
                For Each definedName As OpenXmlElement In definedNames.ChildElements
                    Dim name As String = ExcelFile.Attribute(definedName, "name")
                    If String.IsNullOrEmpty(name) OrElse name.StartsWith("_xlnm.", StringComparison.OrdinalIgnoreCase) Then Continue For
                    Dim range As CellRange = CellRange.Parse(m_file, definedName.InnerText)
                    If range IsNot Nothing AndAlso range.Sheet.Part Is Part Then result.Add(New NamedRange(name, range))
                Next
                Return result
            End Get
        End Property
    End Class

    Public NotInheritable Class NamedRange
        Private ReadOnly m_name As String
        Private ReadOnly m_range As CellRange

        Friend Sub New(name As String, range As CellRange)
            m_name = name
            m_range = range
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return m_name
            End Get
        End Property

        Public ReadOnly Property Range As CellRange
            Get
                Return m_range
            End Get
        End Property
    End Class

    ''' <summary>One or more rectangular areas of one worksheet's cells.</summary>
    Public NotInheritable Class CellRange
        Private ReadOnly m_file As ExcelFile
        Friend ReadOnly Sheet As ExcelWorksheet
        ' Areas as first column, first row, last column, last row (1-based).
        Private ReadOnly m_areas As List(Of Integer())

        Private Sub New(file As ExcelFile, sheet As ExcelWorksheet, areas As List(Of Integer()))
            m_file = file
            Me.Sheet = sheet
            m_areas = areas
        End Sub

        ''' <summary>Reads "Sheet1!$A$1", "'My Sheet'!$B$2:$C$3" and comma-separated lists of them; Nothing for anything else.</summary>
        Friend Shared Function Parse(file As ExcelFile, reference As String) As CellRange
            Dim sheet As ExcelWorksheet = Nothing
            Dim areas As New List(Of Integer())
            For Each part As String In reference.Split(","c)
                Dim bang As Integer = part.LastIndexOf("!"c)
                If bang <= 0 Then Return Nothing
                Dim sheetName As String = part.Substring(0, bang).Trim()
                If sheetName.StartsWith("'") AndAlso sheetName.EndsWith("'") AndAlso sheetName.Length >= 2 Then
                    sheetName = sheetName.Substring(1, sheetName.Length - 2).Replace("''", "'")
                End If
                If sheet Is Nothing Then
                    sheet = file.FindWorksheet(sheetName)
                    If sheet Is Nothing Then Return Nothing
                End If
                Dim corners As String() = part.Substring(bang + 1).Replace("$", "").Split(":"c)
                Dim first As Integer() = ParseCell(corners(0))
                Dim last As Integer() = If(corners.Length > 1, ParseCell(corners(1)), first)
                If first Is Nothing OrElse last Is Nothing Then Return Nothing
                areas.Add({first(0), first(1), last(0), last(1)})
            Next
            Return New CellRange(file, sheet, areas)
        End Function

        ''' <summary>"B12" as {2, 12}; Nothing when it is not a cell reference.</summary>
        Private Shared Function ParseCell(text As String) As Integer()
            Dim column As Integer = 0, i As Integer = 0
            text = text.Trim().ToUpperInvariant()
            While i < text.Length AndAlso text(i) >= "A"c AndAlso text(i) <= "Z"c
                column = column * 26 + (AscW(text(i)) - AscW("A"c) + 1)
                i += 1
            End While
            Dim row As Integer
            If i = 0 OrElse Not Integer.TryParse(text.Substring(i), NumberStyles.None, CultureInfo.InvariantCulture, row) OrElse row < 1 Then Return Nothing
            Return {column, row}
        End Function

        Private Shared Function ColumnName(column As Integer) As String
            Dim name As String = ""
            While column > 0
                Dim m As Integer = (column - 1) Mod 26
                name = ChrW(AscW("A"c) + m) & name
                column = (column - m - 1) \ 26
            End While
            Return name
        End Function

        ''' <summary>
        ''' Sets every cell of the range (the first cell only of a merged block): a String as text,
        ''' a number as a number, a Date as its serial number. A formula in the cell is replaced.
        ''' </summary>
        Public WriteOnly Property Value As Object
            Set(value As Object)
                ' Only writing is offered here. GemBox's CellRange.Value can also be read.
                Dim merged As List(Of Integer()) = MergedAreas()
                For Each area As Integer() In m_areas
                    For row As Integer = area(1) To area(3)
                        For column As Integer = area(0) To area(2)
                            Dim r As Integer = row, c As Integer = column
                            If merged.Any(Function(m) c >= m(0) AndAlso c <= m(2) AndAlso r >= m(1) AndAlso r <= m(3) AndAlso Not (c = m(0) AndAlso r = m(1))) Then Continue For
                            SetCell(GetCell(column, row), value)
                        Next
                    Next
                Next
                m_file.Changed = True
            End Set
        End Property

        Private Function MergedAreas() As List(Of Integer())
            Dim result As New List(Of Integer())
            For Each m As OpenXmlElement In Sheet.Part.Worksheet.Descendants().Where(Function(e) e.LocalName = "mergeCell")
                Dim corners As String() = If(ExcelFile.Attribute(m, "ref"), "").Split(":"c)
                Dim first As Integer() = ParseCell(corners(0))
                Dim last As Integer() = If(corners.Length > 1, ParseCell(corners(1)), first)
                If first IsNot Nothing AndAlso last IsNot Nothing Then result.Add({first(0), first(1), last(0), last(1)})
            Next
            Return result
        End Function

        Private Function GetCell(column As Integer, row As Integer) As S.Cell
            Dim worksheet As S.Worksheet = Sheet.Part.Worksheet
            Dim sheetData As S.SheetData = worksheet.GetFirstChild(Of S.SheetData)()
            If sheetData Is Nothing Then
                sheetData = New S.SheetData()
                worksheet.AddChild(sheetData)
            End If
            Dim rowEl As S.Row = Nothing
            Dim nextRow As S.Row = Nothing
            For Each r As S.Row In sheetData.Elements(Of S.Row)()
                Dim index As Integer = CInt(r.RowIndex.Value)
                If index = row Then
                    rowEl = r
                    Exit For
                ElseIf index > row Then
                    nextRow = r
                    Exit For
                End If
            Next
            If rowEl Is Nothing Then
                rowEl = New S.Row() With {.RowIndex = CUInt(row)}
                If nextRow Is Nothing Then sheetData.AppendChild(rowEl) Else nextRow.InsertBeforeSelf(rowEl)
            End If
            rowEl.Spans = Nothing
            Dim reference As String = ColumnName(column) & row.ToString(CultureInfo.InvariantCulture)
            Dim nextCell As S.Cell = Nothing
            For Each c As S.Cell In rowEl.Elements(Of S.Cell)()
                Dim position As Integer() = ParseCell(If(c.CellReference Is Nothing, "", c.CellReference.Value))
                If position Is Nothing Then Continue For
                If position(0) = column Then Return c
                If position(0) > column Then
                    nextCell = c
                    Exit For
                End If
            Next
            Dim cell As New S.Cell() With {.CellReference = reference}
            If nextCell Is Nothing Then rowEl.AppendChild(cell) Else nextCell.InsertBeforeSelf(cell)
            Return cell
        End Function

        Private Shared Sub SetCell(cell As S.Cell, value As Object)
            cell.RemoveAllChildren(Of S.CellFormula)()
            cell.RemoveAllChildren(Of S.CellValue)()
            cell.RemoveAllChildren(Of S.InlineString)()
            Dim number As String = Nothing
            If TypeOf value Is Date Then
                number = CDate(value).ToOADate().ToString("R", CultureInfo.InvariantCulture)
            ElseIf value IsNot Nothing AndAlso Not TypeOf value Is String AndAlso Not TypeOf value Is Boolean AndAlso IsNumeric(value) Then
                number = Convert.ToString(value, CultureInfo.InvariantCulture)
            End If
            If number IsNot Nothing Then
                cell.RemoveAttribute("t", "")
                cell.AppendChild(New S.CellValue(number))
            Else
                cell.SetAttribute(New OpenXmlAttribute("t", "", "inlineStr"))
                Dim text As New S.Text(Convert.ToString(value, CultureInfo.CurrentCulture))
                text.SetAttribute(New OpenXmlAttribute("xml", "space", "http://www.w3.org/XML/1998/namespace", "preserve"))
                cell.AppendChild(New S.InlineString(text))
            End If
        End Sub
    End Class

End Namespace
