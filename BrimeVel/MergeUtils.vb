' Fills merge targets in a loaded GemBox document or workbook from strings, and turns numbers into
' ordinal or English word forms. The module fields hold shared state for every routine:
' documentFields maps field names to form fields, documentMergeRanges lists range-start markers,
' and workbookFieldNames maps names to cell ranges. Callers must fill these and set docObject
' before calling the Fill routines, because nothing here loads them. FillField and FillCell are
' the base writers. The per-district address routines and the checkbox, dropdown and bookmark
' helpers all go through them or the same dictionaries. Errors are written to the application log
' and never rethrown, so a failed field leaves the rest of the merge running.
Imports BranoBexDB
Imports BranoBexDB.Divorce
Imports BranoBexDB.Divorce.Common
Imports GemBox.Document
Imports GemBox.Spreadsheet
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions

Module MergeUtils

    ''' <summary>
    ''' A parsed merge-field name, split on underscores into a prefix with its number, an optional
    ''' subprefix with its number, a field code and a sequence number; GetFieldInfo builds it.
    ''' </summary>
    Structure FieldInfo
        Public prefix As String
        Public prefix_number As Integer

        Public subprefix As String
        Public subprefix_number As Integer

        Public field_code As String
        Public sequence_number As Integer
    End Structure

    Friend docObject As DocumentModel
    Friend excelObject As ExcelFile
    ''' <summary>
    ''' Keys are compared case-insensitively, so "courtaddress1" finds a field stored as
    ''' "CourtAddress1"; FillField, FillCheckbox and FillDropdown look fields up only here.
    ''' </summary>
    Public documentFields As New Dictionary(Of String, GemBox.Document.Field)(StringComparer.InvariantCultureIgnoreCase)
    Public documentMergeFields As New List(Of Field)
    ''' <summary>
    ''' Holds whole marker strings such as the RangeStart text that MergeRangeExists builds, not
    ''' bare range names.
    ''' </summary>
    Public documentMergeRanges As New List(Of String)
    ''' <summary>
    ''' Named cell ranges of the workbook, keyed case-insensitively; FillCell writes only to names
    ''' found here.
    ''' </summary>
    Public workbookFieldNames As New Dictionary(Of String, CellRange)(StringComparer.InvariantCultureIgnoreCase)

    ''' <summary>
    ''' Builds the English ordinal for a day of the month; 1, 2, 3, 21, 22, 23 and 31 are listed
    ''' explicitly.
    ''' </summary>
    Friend Function GetDayOrdinal(theDay As Integer) As String

        Select Case theDay
            Case 1
                Return "1st"
            Case 2
                Return "2nd"
            Case 3
                Return "3rd"
            Case 21
                Return "21st"
            Case 22
                Return "22nd"
            Case 23
                Return "23rd"
            Case 31
                Return "31st"
            ' Every other value gets "th", which also covers 11, 12 and 13: 12 gives "12th".
            ' Out-of-range input is not rejected, so 0 gives "0th".
            Case Else
                Return CStr(theDay) & "th"
        End Select
    End Function

    ''' <summary>
    ''' Spells an integer in words by recursion on its largest unit. Each word carries a trailing
    ''' space, and zero yields an empty string so round numbers end cleanly. For example, 1234
    ''' becomes "One Thousand " plus NumberToText(234). That is "Two " + "Hundreds " +
    ''' NumberToText(34), and 34 gives "Thirty " + "Four ". The whole result is "One Thousand Two
    ''' Hundreds Thirty Four ", with a trailing space the caller may need to trim.
    ''' </summary>
    Friend Function NumberToText(ByVal n As Integer) As String
        If n < 0 Then
            NumberToText = "Minus " + NumberToText(-n)
        ElseIf n = 0 Then
            ' An empty result lets a tens or hundreds step add nothing for a zero remainder: 20
            ' gives "Twenty " + "" = "Twenty ".
            NumberToText = ""
        ElseIf n <= 19 Then
            ' The array is indexed from zero, so n - 1 picks the word: n = 7 selects index 6,
            ' "Seven".
            NumberToText = New String() {"One", "Two", "Three", "Four", "Five", "Six", "Seven", "Eight", "Nine", "Ten", _
                    "Eleven", "Twelve", "Thirteen", "Fourteen", "Fifteen", "Sixteen", "Seventeen", _
                    "Eighteen", "Nineteen"}(n - 1) + " "
        ElseIf n <= 99 Then
            ' n \ 10 - 2 maps the tens digit onto the array: 45 gives 4 - 2 = 2, "Forty", then
            ' NumberToText(5) adds "Five ".
            NumberToText = New String() {"Twenty", "Thirty", "Forty", "Fifty", "Sixty", "Seventy", "Eighty", _
                    "Ninety"}(n \ 10 - 2) + " " + NumberToText(n Mod 10)
        ElseIf n <= 199 Then
            NumberToText = "One Hundred " + NumberToText(n Mod 100)
        ElseIf n <= 999 Then
            ' The hundreds count is spelled recursively, so 300 gives "Three " + "Hundreds " + ""
            ' = "Three Hundreds ".
            NumberToText = NumberToText(n \ 100) + "Hundreds " + NumberToText(n Mod 100)
        ElseIf n <= 1999 Then
            NumberToText = "One Thousand " + NumberToText(n Mod 1000)
        ElseIf n <= 999999 Then
            NumberToText = NumberToText(n \ 1000) + "Thousands " + NumberToText(n Mod 1000)
        ElseIf n <= 1999999 Then
            NumberToText = "One Million " + NumberToText(n Mod 1000000)
        ElseIf n <= 999999999 Then
            NumberToText = NumberToText(n \ 1000000) + "Millions " + NumberToText(n Mod 1000000)
        ElseIf n <= 1999999999 Then
            NumberToText = "One Billion " + NumberToText(n Mod 1000000000)
        Else
            NumberToText = NumberToText(n \ 1000000000) + "Billions " + NumberToText(n Mod 1000000000)
        End If
    End Function

    ''' <summary>
    ''' Looks for the exact marker string, with guillemets and the RangeStart: prefix, so a name
    ''' matches only when documentMergeRanges holds that full text.
    ''' </summary>
    Friend Function MergeRangeExists(rangeName As String)
        Return documentMergeRanges.Contains("«RangeStart:" & rangeName & "»")
    End Function

    ''' <summary>
    ''' Parses names shaped like "Party2_Name_1" into prefix "Party", prefix_number 2, field_code
    ''' "Name" and sequence_number 1. A four-part name such as "Party2_Child3_Name_1" also sets
    ''' subprefix "Child" and subprefix_number 3.
    ''' </summary>
    Friend Function GetFieldInfo(field_name As String) As FieldInfo
        GetFieldInfo = New FieldInfo
        GetFieldInfo.prefix = String.Empty
        GetFieldInfo.prefix_number = 0
        GetFieldInfo.subprefix = String.Empty
        GetFieldInfo.subprefix_number = 0
        GetFieldInfo.field_code = String.Empty
        GetFieldInfo.sequence_number = 0

        ' A name with any part count other than three or four falls through both branches and
        ' returns the empty strings and zeros set above.
        Dim info() As String = field_name.Split("_"c)
        Try
            If info.Length = 3 Then
                ' Takes the first run of non-digits and the first run of digits, so "A1B" gives
                ' prefix "A" and number 1. With no digits, CInt of an empty match throws and the
                ' Catch runs.
                Dim oPrefix As Match = Regex.Match(info(0), "\D+")
                Dim oPrefixNumber As Match = Regex.Match(info(0), "\d+")
                GetFieldInfo.prefix = oPrefix.ToString
                GetFieldInfo.prefix_number = CInt(oPrefixNumber.ToString)
                GetFieldInfo.field_code = info(1)
                GetFieldInfo.sequence_number = CInt(info(2))
            ElseIf info.Length = 4 Then
                Dim oPrefix As Match = Regex.Match(info(0), "\D+")
                Dim oPrefixNumber As Match = Regex.Match(info(0), "\d+")
                GetFieldInfo.prefix = oPrefix.ToString
                GetFieldInfo.prefix_number = CInt(oPrefixNumber.ToString)
                Dim oSubprefix As Match = Regex.Match(info(1), "\D+")
                Dim oSubprefixNumber As Match = Regex.Match(info(1), "\d+")
                GetFieldInfo.subprefix = oSubprefix.ToString
                GetFieldInfo.subprefix_number = CInt(oSubprefixNumber.ToString)
                GetFieldInfo.field_code = info(2)
                GetFieldInfo.sequence_number = CInt(info(3))
            End If
        Catch ex As Exception
            ' On a parse error the result is replaced by a fresh default structure, whose string
            ' members are Nothing rather than String.Empty, unlike a name with the wrong part
            ' count.
            GetFieldInfo = New FieldInfo
        End Try
    End Function

    ''' <summary>
    ''' Writes text into a named form field and does nothing when the text is empty or the name is
    ''' not in documentFields. An empty value therefore keeps whatever the template field already
    ''' shows.
    ''' </summary>
    Friend Sub FillField(fieldName As String, stringData As String)
        If stringData.Length > 0 AndAlso documentFields.ContainsKey(fieldName) Then
            Try
                ' Only text form fields carry ValueFormat, MaximumLength and TextType; any other
                ' field type gets the raw string loaded as is.
                If TypeOf documentFields(fieldName).FormData Is GemBox.Document.FormTextData Then
                    If CType(documentFields(fieldName).FormData, FormTextData).ValueFormat IsNot Nothing Then
                        ' ValueFormat is upper-cased before matching, so the case names are
                        ' accepted in any casing; a format not listed here, such as a date
                        ' pattern, leaves the text unchanged.
                        Select Case CType(documentFields(fieldName).FormData, FormTextData).ValueFormat.ToUpper
                            Case "UPPERCASE"
                                stringData = stringData.ToUpper
                            Case "LOWERCASE"
                                stringData = stringData.ToLower
                            Case "TITLE CASE"
                                ' The text is lowered first because ToTitleCase leaves
                                ' all-uppercase words as they are; "JOHN SMITH" would otherwise
                                ' stay unchanged.
                                stringData = Globalization.CultureInfo.CurrentCulture.TextInfo.ToTitleCase(stringData.ToLower)
                            Case "FIRST CAPITAL"
                                ' Indexing stringData(0) is safe because the outer check
                                ' guarantees at least one character.
                                stringData = Char.ToUpper(stringData(0)) & stringData.Substring(1).ToLower
                        End Select
                    End If
                    ' Text longer than the field's maximum length is cut to that length and loaded
                    ' directly, so date reformatting applies only to values that fit.
                    If stringData.Length > CType(documentFields(fieldName).FormData, FormTextData).MaximumLength Then
                        documentFields(fieldName).Content.LoadText(stringData.Substring(0, CType(documentFields(fieldName).FormData, FormTextData).MaximumLength))
                    Else
                        ' A date field with a format and a parsable value is rewritten with that
                        ' format string. The conditions use And rather than AndAlso, so IsDate
                        ' runs even when the earlier tests fail.
                        If CType(documentFields(fieldName).FormData, FormTextData).TextType = FormTextType.Date And CType(documentFields(fieldName).FormData, FormTextData).ValueFormat IsNot Nothing And IsDate(stringData) Then
                            stringData = Convert.ToDateTime(stringData).ToString(CType(documentFields(fieldName).FormData, FormTextData).ValueFormat)
                        End If
                        documentFields(fieldName).Content.LoadText(stringData)
                    End If
                Else
                    documentFields(fieldName).Content.LoadText(stringData)
                End If
                ' Chr(11) is the manual line-break character used in multi-line values such as the
                ' court address block.
                If stringData.Contains(Chr(11)) Then
                    If documentFields(fieldName).Parent.ElementType = ElementType.Paragraph Then
                        Dim the_para As Paragraph = DirectCast(documentFields(fieldName).Parent, Paragraph)
                        ' A justified paragraph holding manual line breaks is switched to left
                        ' alignment, so the broken lines are not stretched across the full width.
                        If the_para.ParagraphFormat.Alignment = HorizontalAlignment.Justify Then
                            the_para.ParagraphFormat.Alignment = HorizontalAlignment.Left
                        End If
                    End If
                End If
            Catch ex As Exception
                My.Application.Log.WriteEntry("Unable to fill out field '" & fieldName & "' because of an error: " & ex.Message)
                My.Application.Log.WriteException(ex)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Scans every bookmark and fills each one whose name equals bookmarkName, so duplicate names
    ''' all receive the text; empty text is skipped like in FillField.
    ''' </summary>
    Friend Sub FillBookmark(bookmarkName As String, stringData As String)
        If stringData.Length > 0 Then
            For Each bookmark_item In docObject.Bookmarks
                If bookmark_item.Name = bookmarkName Then
                    Try
                        bookmark_item.GetContent(False).LoadText(stringData)
                    Catch ex As Exception
                        My.Application.Log.WriteEntry("Unable to fill out bookmark '" & bookmarkName & "' because of an error: " & ex.Message)
                        My.Application.Log.WriteException(ex)
                    End Try
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' A checkbox field gets the Boolean directly. A text form field stands in for a checkbox by
    ''' showing "X" when true and being cleared when false. Unknown names and other field types are
    ''' ignored.
    ''' </summary>
    Friend Sub FillCheckbox(fieldName As String, checkState As Boolean)
        If documentFields.ContainsKey(fieldName) Then
            If documentFields(fieldName).FieldType = FieldType.FormCheckBox Then
                Try
                    CType(documentFields(fieldName).FormData, FormCheckBoxData).Value = checkState
                Catch ex As Exception
                    My.Application.Log.WriteEntry("Unable to fill out checkbox '" & fieldName & "' because of an error: " & ex.Message)
                    My.Application.Log.WriteException(ex)
                End Try
            ElseIf documentFields(fieldName).FieldType = FieldType.FormText Then
                ' Unlike FillField there is no empty-value guard here, so false actively clears a
                ' text field that already held a mark.
                If checkState Then
                    documentFields(fieldName).Content.LoadText("X")
                Else
                    documentFields(fieldName).Content.LoadText(String.Empty)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the selected item of a drop-down form field by zero-based index; names that are missing
    ''' or are not drop-downs are skipped silently.
    ''' </summary>
    Friend Sub FillDropdown(fieldName As String, selected_index As Integer)
        If documentFields.ContainsKey(fieldName) AndAlso documentFields(fieldName).FieldType = FieldType.FormDropDown Then
            Try
                ' The index must be below the item count: with 3 items, index 3 fails since 3 < 3
                ' + 1, and the event is logged instead of set.
                If CType(documentFields(fieldName).FormData, FormDropDownData).Items.Count < selected_index + 1 Then
                    My.Application.Log.WriteEntry("Unable to fill out drop-down box '" & fieldName & "' because the selected index (" & CStr(selected_index) & ") exceeds the number of items in the drop-down box.")
                Else
                    CType(documentFields(fieldName).FormData, FormDropDownData).SelectedItemIndex = selected_index
                End If
            Catch ex As Exception
                My.Application.Log.WriteEntry("Unable to fill out drop-down box '" & fieldName & "' because of an error: " & ex.Message)
                My.Application.Log.WriteException(ex)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Writes a value to a named cell range and then to any ranges named cellName followed by 1
    ''' through 20. A call for "CourtAddress1" therefore also reaches names like "CourtAddress11" if
    ''' they exist.
    ''' </summary>
    Friend Sub FillCell(cellName As String, stringData As String)
        ' Manual line breaks from the Word-side data become real newlines, because cells have no
        ' vertical-tab line break.
        stringData = stringData.Replace(Chr(11), vbNewLine)
        Dim i As Integer
        If stringData.Length > 0 And workbookFieldNames.ContainsKey(cellName) Then
            Try
                ' Numeric text is stored as a Decimal so the sheet can calculate with it. Text
                ' that starts with "0" and has more than one character is kept as a string to keep
                ' leading zeros: "02630" stays text, "0" becomes the number 0. "0.5" also stays
                ' text under this rule.
                If IsNumeric(stringData) Then
                    If stringData.StartsWith("0") And stringData.Length > 1 Then
                        workbookFieldNames(cellName).Value = stringData
                    Else
                        workbookFieldNames(cellName).Value = CDec(stringData)
                    End If
                Else
                    workbookFieldNames(cellName).Value = stringData
                End If
            Catch ex As Exception
                My.Application.Log.WriteEntry("Unable to fill out named cell range '" & cellName & "' because of an error: " & ex.Message)
                My.Application.Log.WriteException(ex)
            End Try
        End If
        Try
            ' The suffixed ranges always receive the string form, not the Decimal, and one Try
            ' wraps the whole loop. A failure stops the remaining suffixes, and i in the log
            ' message names the one that failed.
            For i = 1 To 20
                If stringData.Length > 0 And workbookFieldNames.ContainsKey(cellName & CStr(i)) Then
                    workbookFieldNames(cellName & CStr(i)).Value = stringData
                End If
            Next
        Catch ex As Exception
            My.Application.Log.WriteEntry("Unable to fill out named cell range '" & cellName & CStr(i) & "' because of an error: " & ex.Message)
            My.Application.Log.WriteException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns fullName for the four known party types and an empty string for any other object,
    ''' including Nothing, since TypeOf on Nothing is False.
    ''' </summary>
    Friend Function GetPartyName(ByRef theParty As Object) As String
        GetPartyName = String.Empty
        If TypeOf theParty Is OpposingCounsel Then
            GetPartyName = CType(theParty, OpposingCounsel).fullName
        ElseIf TypeOf theParty Is Party Then
            GetPartyName = CType(theParty, Party).fullName
        ElseIf TypeOf theParty Is Child Then
            GetPartyName = CType(theParty, Child).fullName
        ElseIf TypeOf theParty Is Attorney Then
            GetPartyName = CType(theParty, Attorney).fullName
        End If
    End Function

    ''' <summary>
    ''' Fills the court address fields for a Massachusetts district name, matched
    ''' case-insensitively; an unknown name fills nothing. Each district sets up to four numbered
    ''' lines plus a block joined with Chr(11) line breaks, and the block omits the phone line.
    ''' </summary>
    Friend Sub FillMACourtAddress(district_name As String)
        Select Case LCase(district_name)
            Case "barnstable"
                FillField("CourtAddress1", "3195 Main Street")
                FillField("CourtAddress2", "P.O. Box 346")
                FillField("CourtAddress3", "Barnstable, MA 02630")
                FillField("CourtAddress4", "(508) 375-6600")
                ' Passing an empty string is a no-op in FillField, so this field keeps its
                ' template content rather than being cleared.
                FillField("CourtAddress5", "")
                ' The Chr(11) breaks in the block make FillField switch a justified host paragraph
                ' to left alignment.
                FillField("CourtAddressBlock", "3195 Main Street" & Chr(11) & _
                          "P.O. Box 346" & Chr(11) & _
                          "Barnstable, MA 02630")

            Case "berkshire"
                FillField("CourtAddress1", "44 Bank Row")
                FillField("CourtAddress2", "Pittsfield, MA 01201")
                FillField("CourtAddress3", "(413) 442-6941")
                FillField("CourtAddress4", "")
                FillField("CourtAddress5", "")
                FillField("CourtAddressBlock", "44 Bank Row" & Chr(11) & _
                          "Pittsfield, MA 01201")

            Case "bristol"
                FillField("CourtAddress1", "Office of the Register Suite 240")
                FillField("CourtAddress2", "40 Broadway Street")
                FillField("CourtAddress3", "Taunton, MA 02780")
                FillField("CourtAddress4", "(508) 977-6040")
                FillField("CourtAddress5", "")
                FillField("CourtAddressBlock", "Office of the Register Suite 240" & Chr(11) & _
                          "40 Broadway Street" & Chr(11) & _
                          "Taunton, MA 02780")

            Case "dukes"
                FillField("CourtAddress1", "81 Main Street")
                FillField("CourtAddress2", "P.O. Box 237")
                FillField("CourtAddress3", "Edgartown, MA 02539")
                FillField("CourtAddress4", "(508) 627-4703")
                FillField("CourtAddress5", "")
                FillField("CourtAddressBlock", "81 Main Street" & Chr(11) & _
                          "P.O. Box 237" & Chr(11) & _
                          "Edgartown, MA 02539")

            Case "essex"
                FillField("CourtAddress1", "36 Federal Street")
                FillField("CourtAddress2", "Salem, MA 01970")
                FillField("CourtAddress3", "(978) 744-1020")
                FillField("CourtAddress4", "")
                FillField("CourtAddress5", "")
                FillField("CourtAddressBlock", "36 Federal Street" & Chr(11) & _
                          "Salem, MA 01970")

            Case "franklin"
                FillField("CourtAddress1", "43 Hope Street")
                FillField("CourtAddress2", "P.O. Box 590")
                FillField("CourtAddress3", "Greenfield, MA 01302")
                FillField("CourtAddress4", "(413) 774-7011")
                FillField("CourtAddress5", "")
                FillField("CourtAddressBlock", "43 Hope Street" & Chr(11) & _
                          "P.O. Box 590" & Chr(11) & _
                          "Greenfield, MA 01302")

            Case "hampden"
                FillField("CourtAddress1", "50 State Street")
                FillField("CourtAddress2", "Springfield, MA 01103")
                FillField("CourtAddress3", "(413) 748-8600")
                FillField("CourtAddress4", "")
                FillField("CourtAddress5", "")
                FillField("CourtAddressBlock", "50 State Street" & Chr(11) & _
                          "Springfield, MA 01103")

            Case "hampshire"
                FillField("CourtAddress1", "33 King Street")
                FillField("CourtAddress2", "Northampton, MA 01060")
                FillField("CourtAddress3", "(413) 586-8500")
                FillField("CourtAddress4", "")
                FillField("CourtAddress5", "")
                FillField("CourtAddressBlock", "33 King Street" & Chr(11) & _
                          "Northampton, MA 01060")

            Case "middlesex"
                FillField("CourtAddress1", "10-U Commerce Way")
                FillField("CourtAddress2", "Woburn, MA 01801")
                FillField("CourtAddress3", "(781) 865-4000")
                FillField("CourtAddress4", "")
                FillField("CourtAddress5", "")
                FillField("CourtAddressBlock", "10-U Commerce Way" & Chr(11) & _
                          "Woburn, MA 01801")

            Case "nantucket"
                FillField("CourtAddress1", "16 Broad Street")
                FillField("CourtAddress2", "P.O. Box 1116")
                FillField("CourtAddress3", "Nantucket, MA 02554")
                FillField("CourtAddress4", "(508) 228-2669")
                FillField("CourtAddress5", "")
                FillField("CourtAddressBlock", "16 Broad Street" & Chr(11) & _
                          "P.O. Box 1116" & Chr(11) & _
                          "Nantucket, MA 02554")

            Case "norfolk"
                FillField("CourtAddress1", "35 Shawmut Road")
                FillField("CourtAddress2", "Canton, MA 02021")
                FillField("CourtAddress3", "(781) 830-1200")
                FillField("CourtAddress4", "")
                FillField("CourtAddress5", "")
                FillField("CourtAddressBlock", "35 Shawmut Road" & Chr(11) & _
                          "Canton, MA 02021")

            Case "plymouth"
                FillField("CourtAddress1", "52 Obery Street")
                FillField("CourtAddress2", "Plymouth, MA 02360")
                FillField("CourtAddress3", "(508) 747-8400")
                FillField("CourtAddress4", "")
                FillField("CourtAddress5", "")
                FillField("CourtAddressBlock", "52 Obery Street" & Chr(11) & _
                          "Plymouth, MA 02360")

            Case "suffolk"
                FillField("CourtAddress1", "24 New Chardon Street")
                FillField("CourtAddress2", "Boston, MA 02114")
                FillField("CourtAddress3", "(617) 788-8300")
                FillField("CourtAddress4", "")
                FillField("CourtAddress5", "")
                FillField("CourtAddressBlock", "24 New Chardon Street" & Chr(11) & _
                          "Boston, MA 02114")

            Case "worcester"
                FillField("CourtAddress1", "225 Main Street")
                FillField("CourtAddress2", "Worcester, MA 01608")
                FillField("CourtAddress3", "(508) 831-2000")
                FillField("CourtAddress4", "")
                FillField("CourtAddress5", "")
                FillField("CourtAddressBlock", "225 Main Street" & Chr(11) & _
                          "Worcester, MA 01608")

        End Select

    End Sub

    ''' <summary>
    ''' Mirrors FillMACourtAddress for workbooks, sending the same district values through FillCell
    ''' instead of FillField.
    ''' </summary>
    Friend Sub FillMACourtAddressExcel(district_name As String)
        Select Case LCase(district_name)
            Case "barnstable"
                FillCell("CourtAddress1", "3195 Main Street")
                FillCell("CourtAddress2", "P.O. Box 346")
                FillCell("CourtAddress3", "Barnstable, MA 02630")
                FillCell("CourtAddress4", "(508) 375-6600")
                ' FillCell skips empty strings in both its main write and its suffix loop, so this
                ' cell and its numbered variants keep their existing values.
                FillCell("CourtAddress5", "")
                ' FillCell turns these Chr(11) separators into newlines, so the block fills one
                ' cell as several lines.
                FillCell("CourtAddressBlock", "3195 Main Street" & Chr(11) & _
                          "P.O. Box 346" & Chr(11) & _
                          "Barnstable, MA 02630")

            Case "berkshire"
                FillCell("CourtAddress1", "44 Bank Row")
                FillCell("CourtAddress2", "Pittsfield, MA 01201")
                FillCell("CourtAddress3", "(413) 442-6941")
                FillCell("CourtAddress4", "")
                FillCell("CourtAddress5", "")
                FillCell("CourtAddressBlock", "44 Bank Row" & Chr(11) & _
                          "Pittsfield, MA 01201")

            Case "bristol"
                FillCell("CourtAddress1", "Office of the Register Suite 240")
                FillCell("CourtAddress2", "40 Broadway Street")
                FillCell("CourtAddress3", "Taunton, MA 02780")
                FillCell("CourtAddress4", "(508) 977-6040")
                FillCell("CourtAddress5", "")
                FillCell("CourtAddressBlock", "Office of the Register Suite 240" & Chr(11) & _
                          "40 Broadway Street" & Chr(11) & _
                          "Taunton, MA 02780")

            Case "dukes"
                FillCell("CourtAddress1", "81 Main Street")
                FillCell("CourtAddress2", "P.O. Box 237")
                FillCell("CourtAddress3", "Edgartown, MA 02539")
                FillCell("CourtAddress4", "(508) 627-4703")
                FillCell("CourtAddress5", "")
                FillCell("CourtAddressBlock", "81 Main Street" & Chr(11) & _
                          "P.O. Box 237" & Chr(11) & _
                          "Edgartown, MA 02539")

            Case "essex"
                FillCell("CourtAddress1", "36 Federal Street")
                FillCell("CourtAddress2", "Salem, MA 01970")
                FillCell("CourtAddress3", "(978) 744-1020")
                FillCell("CourtAddress4", "")
                FillCell("CourtAddress5", "")
                FillCell("CourtAddressBlock", "36 Federal Street" & Chr(11) & _
                          "Salem, MA 01970")

            Case "franklin"
                FillCell("CourtAddress1", "43 Hope Street")
                FillCell("CourtAddress2", "P.O. Box 590")
                FillCell("CourtAddress3", "Greenfield, MA 01302")
                FillCell("CourtAddress4", "(413) 774-7011")
                FillCell("CourtAddress5", "")
                FillCell("CourtAddressBlock", "43 Hope Street" & Chr(11) & _
                          "P.O. Box 590" & Chr(11) & _
                          "Greenfield, MA 01302")

            Case "hampden"
                FillCell("CourtAddress1", "50 State Street")
                FillCell("CourtAddress2", "Springfield, MA 01103")
                FillCell("CourtAddress3", "(413) 748-8600")
                FillCell("CourtAddress4", "")
                FillCell("CourtAddress5", "")
                FillCell("CourtAddressBlock", "50 State Street" & Chr(11) & _
                          "Springfield, MA 01103")

            Case "hampshire"
                FillCell("CourtAddress1", "33 King Street")
                FillCell("CourtAddress2", "Northampton, MA 01060")
                FillCell("CourtAddress3", "(413) 586-8500")
                FillCell("CourtAddress4", "")
                FillCell("CourtAddress5", "")
                FillCell("CourtAddressBlock", "33 King Street" & Chr(11) & _
                          "Northampton, MA 01060")

            Case "middlesex"
                FillCell("CourtAddress1", "10-U Commerce Way")
                FillCell("CourtAddress2", "Woburn, MA 01801")
                FillCell("CourtAddress3", "(781) 865-4000")
                FillCell("CourtAddress4", "")
                FillCell("CourtAddress5", "")
                FillCell("CourtAddressBlock", "10-U Commerce Way" & Chr(11) & _
                          "Woburn, MA 01801")

            Case "nantucket"
                FillCell("CourtAddress1", "16 Broad Street")
                FillCell("CourtAddress2", "P.O. Box 1116")
                FillCell("CourtAddress3", "Nantucket, MA 02554")
                FillCell("CourtAddress4", "(508) 228-2669")
                FillCell("CourtAddress5", "")
                FillCell("CourtAddressBlock", "16 Broad Street" & Chr(11) & _
                          "P.O. Box 1116" & Chr(11) & _
                          "Nantucket, MA 02554")

            Case "norfolk"
                FillCell("CourtAddress1", "35 Shawmut Road")
                FillCell("CourtAddress2", "Canton, MA 02021")
                FillCell("CourtAddress3", "(781) 830-1200")
                FillCell("CourtAddress4", "")
                FillCell("CourtAddress5", "")
                FillCell("CourtAddressBlock", "35 Shawmut Road" & Chr(11) & _
                          "Canton, MA 02021")

            Case "plymouth"
                FillCell("CourtAddress1", "52 Obery Street")
                FillCell("CourtAddress2", "Plymouth, MA 02360")
                FillCell("CourtAddress3", "(508) 747-8400")
                FillCell("CourtAddress4", "")
                FillCell("CourtAddress5", "")
                FillCell("CourtAddressBlock", "52 Obery Street" & Chr(11) & _
                          "Plymouth, MA 02360")

            Case "suffolk"
                FillCell("CourtAddress1", "24 New Chardon Street")
                FillCell("CourtAddress2", "Boston, MA 02114")
                FillCell("CourtAddress3", "(617) 788-8300")
                FillCell("CourtAddress4", "")
                FillCell("CourtAddress5", "")
                FillCell("CourtAddressBlock", "24 New Chardon Street" & Chr(11) & _
                          "Boston, MA 02114")

            Case "worcester"
                FillCell("CourtAddress1", "225 Main Street")
                FillCell("CourtAddress2", "Worcester, MA 01608")
                FillCell("CourtAddress3", "(508) 831-2000")
                FillCell("CourtAddress4", "")
                FillCell("CourtAddress5", "")
                FillCell("CourtAddressBlock", "225 Main Street" & Chr(11) & _
                          "Worcester, MA 01608")

        End Select

    End Sub

End Module
