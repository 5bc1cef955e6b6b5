' Fills merge placeholders from an opposing attorney's record or a child's record: each routine
' takes a short field code and writes the matching property of the record to one target. Word form
' fields are addressed by their form-data name through MergeUtils.FillField. The Excel variant
' sends the same values to a named cell through MergeUtils.FillCell. A code with no matching Case
' leaves the target untouched, so callers can pass any code without checking it first.
Imports GemBox.Document

Partial Module MEFamilyMerge
    ''' <summary>
    ''' Maps an attorney field code to one property and writes it into the Word form field named by
    ''' thisField.FormData.Name; the field itself is only read here, never reassigned.
    ''' </summary>
    Private Sub FillOpposingCounsel(ByRef thisField As Field, ByVal field_code As String, ByRef thisAttorney As BranoBexDB.Divorce.Common.OpposingCounsel)
        With thisAttorney
            Select Case field_code
                ' Every attorney Case passes the property straight through with no formatting, so
                ' what the document shows depends entirely on the OpposingCounsel property.
                Case "NAME" : MergeUtils.FillField(thisField.FormData.Name, .fullName)
                Case "FIRM" : MergeUtils.FillField(thisField.FormData.Name, .firm)
                Case "DADR" : MergeUtils.FillField(thisField.FormData.Name, .AddressString)
                Case "DADB" : MergeUtils.FillField(thisField.FormData.Name, .AddressBlock)
                Case "AADB" : MergeUtils.FillField(thisField.FormData.Name, .AttorneyAddressBlock)
                Case "ADR1" : MergeUtils.FillField(thisField.FormData.Name, .address1)
                Case "ADR2" : MergeUtils.FillField(thisField.FormData.Name, .address2)
                Case "STAD" : MergeUtils.FillField(thisField.FormData.Name, .StreetAddress)
                Case "CITY" : MergeUtils.FillField(thisField.FormData.Name, .city)
                Case "STAT" : MergeUtils.FillField(thisField.FormData.Name, .state)
                Case "STFU" : MergeUtils.FillField(thisField.FormData.Name, .stateFull)
                Case "ZIP" : MergeUtils.FillField(thisField.FormData.Name, .zip)
                Case "CSZ" : MergeUtils.FillField(thisField.FormData.Name, .CityStateZip)
                Case "EML" : MergeUtils.FillField(thisField.FormData.Name, .email)
                Case "PHN" : MergeUtils.FillField(thisField.FormData.Name, .phone)
                Case "FAX" : MergeUtils.FillField(thisField.FormData.Name, .fax)
                Case "BBO" : MergeUtils.FillField(thisField.FormData.Name, .bboNum)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Takes the same code list as FillOpposingCounsel, so an attorney template code gives the same
    ''' value whether the target is a Word field or an Excel cell; a new code has to be added to
    ''' both Select blocks.
    ''' </summary>
    Private Sub FillOpposingCounselExcel(ByRef thisCellName As String, ByVal field_code As String, ByRef thisAttorney As BranoBexDB.Divorce.Common.OpposingCounsel)
        With thisAttorney
            Select Case field_code
                Case "NAME" : MergeUtils.FillCell(thisCellName, .fullName)
                Case "FIRM" : MergeUtils.FillCell(thisCellName, .firm)
                Case "DADR" : MergeUtils.FillCell(thisCellName, .AddressString)
                Case "DADB" : MergeUtils.FillCell(thisCellName, .AddressBlock)
                Case "AADB" : MergeUtils.FillCell(thisCellName, .AttorneyAddressBlock)
                Case "ADR1" : MergeUtils.FillCell(thisCellName, .address1)
                Case "ADR2" : MergeUtils.FillCell(thisCellName, .address2)
                Case "STAD" : MergeUtils.FillCell(thisCellName, .StreetAddress)
                Case "CITY" : MergeUtils.FillCell(thisCellName, .city)
                Case "STAT" : MergeUtils.FillCell(thisCellName, .state)
                Case "STFU" : MergeUtils.FillCell(thisCellName, .stateFull)
                Case "ZIP" : MergeUtils.FillCell(thisCellName, .zip)
                Case "CSZ" : MergeUtils.FillCell(thisCellName, .CityStateZip)
                Case "EML" : MergeUtils.FillCell(thisCellName, .email)
                Case "PHN" : MergeUtils.FillCell(thisCellName, .phone)
                Case "FAX" : MergeUtils.FillCell(thisCellName, .fax)
                Case "BBO" : MergeUtils.FillCell(thisCellName, .bboNum)

            End Select

        End With
    End Sub

    ''' <summary>
    ''' Maps a child field code to a property or to a checkbox mark for the Word form field. It has
    ''' no Excel counterpart here, so child codes only reach Word fields.
    ''' </summary>
    Private Sub FillChild(ByRef thisField As Field, ByVal field_code As String, ByRef thisChild As BranoBexDB.Divorce.Common.Child)
        With thisChild
            Select Case field_code
                Case "NAME" : MergeUtils.FillField(thisField.FormData.Name, .fullName)
                Case "NLFM" : MergeUtils.FillField(thisField.FormData.Name, .nameLFM)
                Case "FMIL" : MergeUtils.FillField(thisField.FormData.Name, .nameFMIL)
                Case "NLFI" : MergeUtils.FillField(thisField.FormData.Name, .nameLFMI)
                Case "FINM" : MergeUtils.FillField(thisField.FormData.Name, .firstName)
                Case "MINM" : MergeUtils.FillField(thisField.FormData.Name, .middleName)
                Case "LANM" : MergeUtils.FillField(thisField.FormData.Name, .lastName)
                Case "AFNA" : MergeUtils.FillField(thisField.FormData.Name, .adoptedFullName)
                Case "ADFN" : MergeUtils.FillField(thisField.FormData.Name, .adoptedFirstName)
                Case "ADMN" : MergeUtils.FillField(thisField.FormData.Name, .adoptedMiddleName)
                Case "ADLN" : MergeUtils.FillField(thisField.FormData.Name, .adoptedLastName)
                Case "DADR" : MergeUtils.FillField(thisField.FormData.Name, .AddressString)
                Case "DADB" : MergeUtils.FillField(thisField.FormData.Name, .AddressBlock)
                Case "ADR1" : MergeUtils.FillField(thisField.FormData.Name, .address1)
                Case "ADR2" : MergeUtils.FillField(thisField.FormData.Name, .address2)
                Case "STAD" : MergeUtils.FillField(thisField.FormData.Name, .StreetAddress)
                Case "CSZ" : MergeUtils.FillField(thisField.FormData.Name, .CityStateZip)
                Case "CITY" : MergeUtils.FillField(thisField.FormData.Name, .city)
                Case "STAT" : MergeUtils.FillField(thisField.FormData.Name, .state)
                Case "STFU" : MergeUtils.FillField(thisField.FormData.Name, .stateFull)
                Case "ZIP" : MergeUtils.FillField(thisField.FormData.Name, .zip)
                Case "SSN" : MergeUtils.FillField(thisField.FormData.Name, .ssn)
                Case "DOB" : MergeUtils.FillField(thisField.FormData.Name, .dob)
                Case "DOBD" : MergeUtils.FillField(thisField.FormData.Name, .dob_day)
                Case "DOBM" : MergeUtils.FillField(thisField.FormData.Name, .dob_month)
                Case "DOBY" : MergeUtils.FillField(thisField.FormData.Name, .dob_year)
                Case "AGE" : MergeUtils.FillField(thisField.FormData.Name, .age)
                Case "GEND" : MergeUtils.FillField(thisField.FormData.Name, .GenderString)
                ' The Else belongs to the inner If, so a gender of "1" ticks a real checkbox field
                ' or writes "X" into any other field type. For example, a text field with gender
                ' "1" gets "X". Any other gender value leaves the field untouched in both cases,
                ' so this marker never shows an unchecked state.
                Case "CMCK" : If .gender = "1" Then If thisField.FieldType = FieldType.FormCheckBox Then DirectCast(thisField.FormData, FormCheckBoxData).Value = True Else MergeUtils.FillField(thisField.FormData.Name, "X")
                ' Same pattern as CMCK but triggered by a gender of "0". The gender value is
                ' compared as the string "0", so a record holding another value matches neither
                ' marker.
                Case "GFCK" : If .gender = "0" Then If thisField.FieldType = FieldType.FormCheckBox Then DirectCast(thisField.FormData, FormCheckBoxData).Value = True Else MergeUtils.FillField(thisField.FormData.Name, "X")
                Case "BCIT" : MergeUtils.FillField(thisField.FormData.Name, .cityOfBirth)
                Case "BCOT" : MergeUtils.FillField(thisField.FormData.Name, .countyOfBirth)
                Case "BSTA" : MergeUtils.FillField(thisField.FormData.Name, .stateOfBirth)
                Case "BCON" : MergeUtils.FillField(thisField.FormData.Name, .countryOfBirth)
                ' Only a true CommonBirth writes anything: a checkbox is ticked or a non-checkbox
                ' field gets "X". A false value leaves the field as it is.
                Case "COMC" : If .CommonBirth Then If thisField.FieldType = FieldType.FormCheckBox Then DirectCast(thisField.FormData, FormCheckBoxData).Value = True Else MergeUtils.FillField(thisField.FormData.Name, "X")
                ' Unlike COMC, this code writes text whether the flag is true or false, "Yes" or
                ' "No", and it does so even when the target is a checkbox field, which is always
                ' handled through FillField here.
                Case "COMM" : If .CommonBirth = True Then MergeUtils.FillField(thisField.FormData.Name, "Yes") Else MergeUtils.FillField(thisField.FormData.Name, "No")
            End Select
        End With
    End Sub
End Module
