' The formatting the record types share: names, addresses, dates of birth and gender codes, as
' the merge modules, reports and case wizards print them. Lines of a block are joined with a
' vertical tab (Chr(11)), which a Word field shows as a line break and MergeUtils.FillCell turns
' into a new line. Empty parts are left out together with their separator.

Namespace BranoBexDB

    Friend Module RecordFormat

        ''' <summary>The non-empty values, trimmed, joined with separator.</summary>
        Friend Function JoinNonEmpty(ByVal separator As String, ByVal ParamArray values() As String) As String
            Dim parts As New List(Of String)
            For Each value As String In values
                If value IsNot Nothing AndAlso value.Trim.Length > 0 Then parts.Add(value.Trim)
            Next
            Return String.Join(separator, parts)
        End Function

        ''' <summary>The non-empty values, one a line.</summary>
        Friend Function Lines(ByVal ParamArray values() As String) As String
            Return JoinNonEmpty(vbVerticalTab, values)
        End Function

        ''' <summary>"First Middle Last".</summary>
        Friend Function NameFML(ByVal first As String, ByVal middle As String, ByVal last As String) As String
            Return JoinNonEmpty(" ", first, middle, last)
        End Function

        ''' <summary>"Last, First Middle".</summary>
        Friend Function NameLFM(ByVal first As String, ByVal middle As String, ByVal last As String) As String
            Return JoinNonEmpty(", ", last, JoinNonEmpty(" ", first, middle))
        End Function

        ''' <summary>"Last, First M."</summary>
        Friend Function NameLFMI(ByVal first As String, ByVal middle As String, ByVal last As String) As String
            Return JoinNonEmpty(", ", last, JoinNonEmpty(" ", first, Initial(middle)))
        End Function

        ''' <summary>"First M. Last".</summary>
        Friend Function NameFMIL(ByVal first As String, ByVal middle As String, ByVal last As String) As String
            Return JoinNonEmpty(" ", first, Initial(middle), last)
        End Function

        Private Function Initial(ByVal name As String) As String
            If name Is Nothing OrElse name.Trim.Length = 0 Then Return String.Empty
            Return name.Trim.Substring(0, 1) & "."
        End Function

        ''' <summary>"address1, address2".</summary>
        Friend Function StreetAddress(ByVal address1 As String, ByVal address2 As String) As String
            Return JoinNonEmpty(", ", address1, address2)
        End Function

        ''' <summary>"City, ST 01234".</summary>
        Friend Function CityStateZip(ByVal city As String, ByVal state As String, ByVal zip As String) As String
            Return JoinNonEmpty(" ", JoinNonEmpty(", ", city, state), zip)
        End Function

        ''' <summary>The whole address on one line: "address1, address2, City, ST 01234".</summary>
        Friend Function AddressString(ByVal address1 As String, ByVal address2 As String, ByVal city As String, ByVal state As String, ByVal zip As String) As String
            Return JoinNonEmpty(", ", StreetAddress(address1, address2), CityStateZip(city, state, zip))
        End Function

        ''' <summary>The address as lines: address1, address2, then "City, ST 01234".</summary>
        Friend Function AddressBlock(ByVal address1 As String, ByVal address2 As String, ByVal city As String, ByVal state As String, ByVal zip As String) As String
            Return Lines(address1, address2, CityStateZip(city, state, zip))
        End Function

        ''' <summary>"Male" for the gender code "1", "Female" for "0", else empty.</summary>
        Friend Function GenderString(ByVal gender As String) As String
            Select Case gender
                Case "1"
                    Return "Male"
                Case "0"
                    Return "Female"
            End Select
            Return String.Empty
        End Function

        ''' <summary>Whole years from a date of birth to today; empty when dob is not a date.</summary>
        Friend Function Age(ByVal dob As String) As String
            Return AgeAt(dob, Date.Today.ToShortDateString)
        End Function

        ''' <summary>Whole years from dob to onDate; empty when either is not a date.</summary>
        Friend Function AgeAt(ByVal dob As String, ByVal onDate As String) As String
            If Not IsDate(dob) OrElse Not IsDate(onDate) Then Return String.Empty
            Dim born As Date = CDate(dob)
            Dim until As Date = CDate(onDate)
            Dim years As Integer = until.Year - born.Year
            If until.Month < born.Month OrElse (until.Month = born.Month AndAlso until.Day < born.Day) Then years -= 1
            Return CStr(years)
        End Function

        ''' <summary>The day of the month of a date text ("5"); empty when it is not a date.</summary>
        Friend Function DayOf(ByVal dateText As String) As String
            If Not IsDate(dateText) Then Return String.Empty
            Return CStr(CDate(dateText).Day)
        End Function

        ''' <summary>The month name of a date text ("March"); empty when it is not a date.</summary>
        Friend Function MonthOf(ByVal dateText As String) As String
            If Not IsDate(dateText) Then Return String.Empty
            Return MonthName(CDate(dateText).Month)
        End Function

        ''' <summary>The four-digit year of a date text; empty when it is not a date.</summary>
        Friend Function YearOf(ByVal dateText As String) As String
            If Not IsDate(dateText) Then Return String.Empty
            Return CStr(CDate(dateText).Year)
        End Function

    End Module

    Friend Module RecordLookup

        ''' <summary>The id a reference holds ("12" gives 12); 0 when it holds none.</summary>
        Friend Function RecordId(ByVal reference As Object) As Integer
            Dim id As Integer
            If reference Is Nothing OrElse Not Integer.TryParse(CStr(reference).Trim, id) Then Return 0
            Return id
        End Function

        ''' <summary>The first record of type T matching the WHERE fragment; a new, empty one (id 0) when none does.</summary>
        Friend Function LoadOrNew(Of T As {Class, New})(ByVal where As String, ByVal ParamArray values() As Object) As T
            Dim found As T = LoadRecord(Of T)(where, values)
            If found Is Nothing Then found = New T
            Return found
        End Function

    End Module

End Namespace
