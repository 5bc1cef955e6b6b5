' Routes one merge-field code to a property of an opposing-counsel or child record and hands that
' value to the shared fill routines, addressed either by Word form-field name or by spreadsheet
' cell name. Each routine is a flat Select Case on the code, and a code that no case matches is
' skipped, leaving the field or cell untouched. The Word and Excel counsel routines carry the same
' code list, so a code added to only one of them works in only one output format. The child
' routine adds codes that tick a GemBox form checkbox directly when the field is a checkbox and
' otherwise write "X" as text.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports GemBox.Document
Imports GemBox.Spreadsheet
Imports BranoBexDB.Divorce.Courts.Waiver
Imports BranoBexDB.Divorce.Docket
Imports BranoBexDB.Divorce.Merge
Partial Module SCFamilyMerge

#Region "Components"

    ''' <summary>
    ''' field_code picks the counsel property to write, compared as an exact string, and FillField
    ''' receives the field's form-data name together with that value, so the value lands on the same
    ''' named field that carried the code.
    ''' </summary>
    Private Sub FillOpposingCounsel(ByRef thisField As Field, field_code As String, ByRef thisAttorney As BranoBexDB.Divorce.Common.OpposingCounsel)
        With thisAttorney
            Select Case field_code
                Case "NAME" : FillField(thisField.FormData.Name, .fullName)
                Case "FIRM" : FillField(thisField.FormData.Name, .firm)
                ' DADR and DADB read two different address properties of the record, AddressString
                ' and AddressBlock; AADB reads AttorneyAddressBlock.
                Case "DADR" : FillField(thisField.FormData.Name, .AddressString)
                Case "DADB" : FillField(thisField.FormData.Name, .AddressBlock)
                Case "AADB" : FillField(thisField.FormData.Name, .AttorneyAddressBlock)
                Case "ADR1" : FillField(thisField.FormData.Name, .address1)
                Case "ADR2" : FillField(thisField.FormData.Name, .address2)
                Case "STAD" : FillField(thisField.FormData.Name, .StreetAddress)
                Case "CITY" : FillField(thisField.FormData.Name, .city)
                Case "STAT" : FillField(thisField.FormData.Name, .state)
                Case "STFU" : FillField(thisField.FormData.Name, .stateFull)
                Case "ZIP" : FillField(thisField.FormData.Name, .zip)
                Case "CSZ" : FillField(thisField.FormData.Name, .CityStateZip)
                Case "EML" : FillField(thisField.FormData.Name, .email)
                Case "PHN" : FillField(thisField.FormData.Name, .phone)
                Case "FAX" : FillField(thisField.FormData.Name, .fax)
                Case "BBO" : FillField(thisField.FormData.Name, .bboNum)
            End Select

        End With
    End Sub

    ''' <summary>
    ''' Excel counterpart of FillOpposingCounsel that targets a cell name instead of a Word field,
    ''' with the same codes mapped to the same properties, so a change to either case list belongs
    ''' in both.
    ''' </summary>
    Private Sub FillOpposingCounselExcel(ByRef thisCellName As String, field_code As String, ByRef thisAttorney As BranoBexDB.Divorce.Common.OpposingCounsel)
        With thisAttorney
            Select Case field_code
                Case "NAME" : FillCell(thisCellName, .fullName)
                Case "FIRM" : FillCell(thisCellName, .firm)
                Case "DADR" : FillCell(thisCellName, .AddressString)
                Case "DADB" : FillCell(thisCellName, .AddressBlock)
                Case "AADB" : FillCell(thisCellName, .AttorneyAddressBlock)
                Case "ADR1" : FillCell(thisCellName, .address1)
                Case "ADR2" : FillCell(thisCellName, .address2)
                Case "STAD" : FillCell(thisCellName, .StreetAddress)
                Case "CITY" : FillCell(thisCellName, .city)
                Case "STAT" : FillCell(thisCellName, .state)
                Case "STFU" : FillCell(thisCellName, .stateFull)
                Case "ZIP" : FillCell(thisCellName, .zip)
                Case "CSZ" : FillCell(thisCellName, .CityStateZip)
                Case "EML" : FillCell(thisCellName, .email)
                Case "PHN" : FillCell(thisCellName, .phone)
                Case "FAX" : FillCell(thisCellName, .fax)
                Case "BBO" : FillCell(thisCellName, .bboNum)
            End Select

        End With
    End Sub

    ''' <summary>
    ''' Same dispatch as the counsel routine but for a child record, with extra name-order,
    ''' adoption, birth-date, birthplace and checkbox codes; there is no Excel version here.
    ''' </summary>
    Private Sub FillChild(ByRef thisField As Field, field_code As String, ByRef thisChild As BranoBexDB.Divorce.Common.Child)
        With thisChild
            Select Case field_code
                Case "NAME" : FillField(thisField.FormData.Name, .fullName)
                ' NLFM fills the name in last, first, middle order.
                Case "NLFM" : FillField(thisField.FormData.Name, .nameLFM)
                Case "FMIL" : FillField(thisField.FormData.Name, .nameFMIL)
                Case "NLFI" : FillField(thisField.FormData.Name, .nameLFMI)
                Case "FINM" : FillField(thisField.FormData.Name, .firstName)
                Case "MINM" : FillField(thisField.FormData.Name, .middleName)
                Case "LANM" : FillField(thisField.FormData.Name, .lastName)
                ' Adopted name codes read their own properties rather than being built from the
                ' ordinary name parts.
                Case "AFNA" : FillField(thisField.FormData.Name, .adoptedFullName)
                Case "ADFN" : FillField(thisField.FormData.Name, .adoptedFirstName)
                Case "ADMN" : FillField(thisField.FormData.Name, .adoptedMiddleName)
                Case "ADLN" : FillField(thisField.FormData.Name, .adoptedLastName)
                Case "DADR" : FillField(thisField.FormData.Name, .AddressString)
                Case "DADB" : FillField(thisField.FormData.Name, .AddressBlock)
                Case "ADR1" : FillField(thisField.FormData.Name, .address1)
                Case "ADR2" : FillField(thisField.FormData.Name, .address2)
                Case "STAD" : FillField(thisField.FormData.Name, .StreetAddress)
                Case "CSZ" : FillField(thisField.FormData.Name, .CityStateZip)
                Case "CITY" : FillField(thisField.FormData.Name, .city)
                Case "STAT" : FillField(thisField.FormData.Name, .state)
                Case "STFU" : FillField(thisField.FormData.Name, .stateFull)
                Case "ZIP" : FillField(thisField.FormData.Name, .zip)
                Case "SSN" : FillField(thisField.FormData.Name, .ssn)
                Case "DOB" : FillField(thisField.FormData.Name, .dob)
                ' Day, month and year come from separate record properties; nothing here splits
                ' dob itself.
                Case "DOBD" : FillField(thisField.FormData.Name, .dob_day)
                Case "DOBM" : FillField(thisField.FormData.Name, .dob_month)
                Case "DOBY" : FillField(thisField.FormData.Name, .dob_year)
                Case "AGE" : FillField(thisField.FormData.Name, .age)
                Case "GEND" : FillField(thisField.FormData.Name, .GenderString)
                ' The Else binds to the inner If, so the field is filled only when gender is
                ' exactly "1": a checkbox field is ticked and any other field type gets "X". For
                ' any other gender nothing is written. With gender "0", for example, CMCK leaves
                ' its field alone while GFCK fills its field.
                Case "CMCK" : If .gender = "1" Then If thisField.FieldType = FieldType.FormCheckBox Then DirectCast(thisField.FormData, FormCheckBoxData).Value = True Else FillField(thisField.FormData.Name, "X")
                ' Mirror of CMCK for gender "0", with the same nesting, so checkbox and text
                ' fields are both left untouched for any other gender value.
                Case "GFCK" : If .gender = "0" Then If thisField.FieldType = FieldType.FormCheckBox Then DirectCast(thisField.FormData, FormCheckBoxData).Value = True Else FillField(thisField.FormData.Name, "X")
                Case "BCIT" : FillField(thisField.FormData.Name, .cityOfBirth)
                Case "BCOT" : FillField(thisField.FormData.Name, .countyOfBirth)
                Case "BSTA" : FillField(thisField.FormData.Name, .stateOfBirth)
                Case "BCON" : FillField(thisField.FormData.Name, .countryOfBirth)
                ' Same shape as CMCK but keyed on CommonBirth being True; when it is False the
                ' field is left unfilled.
                Case "COMC" : If .CommonBirth Then If thisField.FieldType = FieldType.FormCheckBox Then DirectCast(thisField.FormData, FormCheckBoxData).Value = True Else FillField(thisField.FormData.Name, "X")
                ' Unlike COMC, this always writes something, "Yes" or "No", so the field never
                ' stays blank for this code.
                Case "COMM" : If .CommonBirth Then FillField(thisField.FormData.Name, "Yes") Else FillField(thisField.FormData.Name, "No")
            End Select

        End With
    End Sub

#End Region
End Module
