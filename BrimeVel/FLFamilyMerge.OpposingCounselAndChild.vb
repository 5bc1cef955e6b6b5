' Fills merge-template fields with data about opposing counsel or a child by matching a short
' field code against a Select Case and passing the matching property value on. Counsel data can go
' either to a Word form field, through FillField keyed by the field's form-data name, or to a
' spreadsheet cell, through FillCell keyed by the cell name. Child data goes only to Word form
' fields. A few child codes tick a check box instead of writing text. A code that matches no Case
' leaves the field or cell unchanged. The caller must already have split the field code out of the
' field's name and chosen which record to pass.
Imports BranoBexDB
Imports BranoBexDB.Divorce


Imports GemBox.Document
Imports GemBox.Spreadsheet

Partial Module FLFamilyMerge
    ''' <summary>
    ''' Sends one counsel property to the Word form field named by thisField.FormData.Name.
    ''' FillField gets only that name, not the field object. For example, code "CSZ" writes the
    ''' counsel's CityStateZip value. Any code outside the seventeen listed here, such as a
    ''' child-only code like "SSN", falls through the Select and writes nothing.
    ''' </summary>
    Private Sub FillOpposingCounsel(ByRef thisField As GemBox.Document.Field, ByVal field_code As String, ByRef thisAttorney As BranoBexDB.Divorce.Common.OpposingCounsel)
        With thisAttorney
            Select Case field_code
                Case "NAME"
                    Call FillField(thisField.FormData.Name, .fullName)
                Case "FIRM"
                    Call FillField(thisField.FormData.Name, .firm)
                Case "DADR"
                    Call FillField(thisField.FormData.Name, .AddressString)
                Case "DADB"
                    Call FillField(thisField.FormData.Name, .AddressBlock)
                Case "AADB"
                    Call FillField(thisField.FormData.Name, .AttorneyAddressBlock)
                Case "ADR1"
                    Call FillField(thisField.FormData.Name, .address1)
                Case "ADR2"
                    Call FillField(thisField.FormData.Name, .address2)
                Case "STAD"
                    Call FillField(thisField.FormData.Name, .StreetAddress)
                Case "CITY"
                    Call FillField(thisField.FormData.Name, .city)
                Case "STAT"
                    Call FillField(thisField.FormData.Name, .state)
                Case "STFU"
                    Call FillField(thisField.FormData.Name, .stateFull)
                Case "ZIP"
                    Call FillField(thisField.FormData.Name, .zip)
                Case "CSZ"
                    Call FillField(thisField.FormData.Name, .CityStateZip)
                Case "EML"
                    Call FillField(thisField.FormData.Name, .email)
                Case "PHN"
                    Call FillField(thisField.FormData.Name, .phone)
                Case "FAX"
                    Call FillField(thisField.FormData.Name, .fax)
                Case "BBO"
                    Call FillField(thisField.FormData.Name, .bboNum)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Spreadsheet twin of FillOpposingCounsel, with the same codes mapped to the same properties.
    ''' A template's counsel codes therefore give the same values whether the output is a document
    ''' or a workbook. A code added to one routine has to be added to the other to keep them
    ''' matching. thisCellName is passed to FillCell unchanged.
    ''' </summary>
    Private Sub FillOpposingCounselExcel(ByRef thisCellName As String, ByVal field_code As String, ByRef thisAttorney As BranoBexDB.Divorce.Common.OpposingCounsel)
        With thisAttorney
            Select Case field_code
                Case "NAME"
                    Call FillCell(thisCellName, .fullName)
                Case "FIRM"
                    Call FillCell(thisCellName, .firm)
                Case "DADR"
                    Call FillCell(thisCellName, .AddressString)
                Case "DADB"
                    Call FillCell(thisCellName, .AddressBlock)
                Case "AADB"
                    Call FillCell(thisCellName, .AttorneyAddressBlock)
                Case "ADR1"
                    Call FillCell(thisCellName, .address1)
                Case "ADR2"
                    Call FillCell(thisCellName, .address2)
                Case "STAD"
                    Call FillCell(thisCellName, .StreetAddress)
                Case "CITY"
                    Call FillCell(thisCellName, .city)
                Case "STAT"
                    Call FillCell(thisCellName, .state)
                Case "STFU"
                    Call FillCell(thisCellName, .stateFull)
                Case "ZIP"
                    Call FillCell(thisCellName, .zip)
                Case "CSZ"
                    Call FillCell(thisCellName, .CityStateZip)
                Case "EML"
                    Call FillCell(thisCellName, .email)
                Case "PHN"
                    Call FillCell(thisCellName, .phone)
                Case "FAX"
                    Call FillCell(thisCellName, .fax)
                Case "BBO"
                    Call FillCell(thisCellName, .bboNum)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Child codes reuse several counsel codes, such as NAME, DADR, CITY and ZIP, but read them
    ''' from the Child record. Counsel-only codes such as FIRM, AADB, EML or BBO match no Case here
    ''' and are ignored.
    ''' </summary>
    Private Sub FillChild(ByRef thisField As GemBox.Document.Field, ByVal field_code As String, ByRef thisChild As BranoBexDB.Divorce.Common.Child)
        With thisChild
            Select Case field_code
                'Name Info
                Case "NAME"
                    Call FillField(thisField.FormData.Name, .fullName)
                Case "NLFM"
                    Call FillField(thisField.FormData.Name, .nameLFM)
                Case "FMIL"
                    Call FillField(thisField.FormData.Name, .nameFMIL)
                Case "NLFI"
                    Call FillField(thisField.FormData.Name, .nameLFMI)
                Case "FINM"
                    Call FillField(thisField.FormData.Name, .firstName)
                Case "MINM"
                    Call FillField(thisField.FormData.Name, .middleName)
                Case "LANM"
                    Call FillField(thisField.FormData.Name, .lastName)
                Case "AFNA"
                    Call FillField(thisField.FormData.Name, .adoptedFullName)
                Case "ADFN"
                    Call FillField(thisField.FormData.Name, .adoptedFirstName)
                Case "ADMN"
                    Call FillField(thisField.FormData.Name, .adoptedMiddleName)
                Case "ADLN"
                    Call FillField(thisField.FormData.Name, .adoptedLastName)

                    'Address Info
                Case "DADR"
                    Call FillField(thisField.FormData.Name, .AddressString)
                Case "DADB"
                    Call FillField(thisField.FormData.Name, .AddressBlock)
                Case "ADR1"
                    Call FillField(thisField.FormData.Name, .address1)
                Case "ADR2"
                    Call FillField(thisField.FormData.Name, .address2)
                Case "STAD"
                    Call FillField(thisField.FormData.Name, .StreetAddress)
                Case "CSZ"
                    Call FillField(thisField.FormData.Name, .CityStateZip)
                Case "CITY"
                    Call FillField(thisField.FormData.Name, .city)
                Case "STAT"
                    Call FillField(thisField.FormData.Name, .state)
                Case "STFU"
                    Call FillField(thisField.FormData.Name, .stateFull)
                Case "ZIP"
                    Call FillField(thisField.FormData.Name, .zip)

                    'Demographic Stuff
                Case "SSN"
                    Call FillField(thisField.FormData.Name, .ssn)
                Case "DOB"
                    ' The whole date of birth and its day, month and year parts are separate
                    ' properties, so a template can show them together or split across fields.
                    Call FillField(thisField.FormData.Name, .dob)
                Case "DOBD"
                    Call FillField(thisField.FormData.Name, .dob_day)
                Case "DOBM"
                    Call FillField(thisField.FormData.Name, .dob_month)
                Case "DOBY"
                    Call FillField(thisField.FormData.Name, .dob_year)
                Case "AGE"
                    Call FillField(thisField.FormData.Name, .age)
                Case "GEND"
                    Call FillField(thisField.FormData.Name, .GenderString)
                ' CMCK marks the field only when gender is "1". GFCK below marks it only when
                ' gender is "0". Any other value, including an empty string, leaves both
                ' untouched. Neither branch ever clears a mark, so an unmarked field keeps
                ' whatever the template already holds.
                Case "CMCK"
                    If .gender = "1" Then
                        ' The field type decides the output. A real form check box is ticked by
                        ' casting FormData to FormCheckBoxData and setting Value. The cast is only
                        ' done on that branch, because other field kinds have different form data.
                        ' A text field gets "X" instead.
                        If thisField.FieldType = GemBox.Document.FieldType.FormCheckBox Then
                            CType(thisField.FormData, GemBox.Document.FormCheckBoxData).Value = True
                        Else
                            Call FillField(thisField.FormData.Name, "X")
                        End If
                    End If
                Case "GFCK"
                    ' Mirror of CMCK for gender "0", with the same check-box-or-"X" choice.
                    If .gender = "0" Then
                        If thisField.FieldType = GemBox.Document.FieldType.FormCheckBox Then
                            CType(thisField.FormData, GemBox.Document.FormCheckBoxData).Value = True
                        Else
                            Call FillField(thisField.FormData.Name, "X")
                        End If
                    End If
                Case "BCIT"
                    Call FillField(thisField.FormData.Name, .cityOfBirth)
                Case "BCOT"
                    Call FillField(thisField.FormData.Name, .countyOfBirth)
                Case "BSTA"
                    Call FillField(thisField.FormData.Name, .stateOfBirth)
                Case "BCON"
                    Call FillField(thisField.FormData.Name, .countryOfBirth)
                Case "COMC"
                    ' COMC marks the field only when CommonBirth is True. When it is False, the
                    ' field is left as the template has it.
                    If .CommonBirth = True Then
                        If thisField.FieldType = GemBox.Document.FieldType.FormCheckBox Then
                            CType(thisField.FormData, GemBox.Document.FormCheckBoxData).Value = True
                        Else
                            Call FillField(thisField.FormData.Name, "X")
                        End If
                    End If
                Case "COMM"
                    ' COMM always writes text, "Yes" when CommonBirth is True and "No" otherwise.
                    ' Unlike COMC, it never leaves the field blank.
                    If .CommonBirth = True Then
                        Call FillField(thisField.FormData.Name, "Yes")
                    Else
                        Call FillField(thisField.FormData.Name, "No")
                    End If
            End Select
        End With
    End Sub

End Module
