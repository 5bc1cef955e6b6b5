' Copies one property of an opposing-counsel or child record into a merge target, chosen by a
' short field code. Each routine is a Select Case on the code. The Word routines pass the form
' field's FormData.Name to MergeUtils.FillField, and the Excel routine passes a cell name to
' MergeUtils.FillCell. A code that matches no Case does nothing here. The child's checkbox codes
' either tick a real form checkbox or write "X" into the field, and they do so only when their
' condition holds.
Imports GemBox.Document
Imports BranoBexDB.Divorce.Common

Partial Module CTFamilyMerge

    ''' <summary>
    ''' Fills a Word form field from an opposing-counsel record. The Field itself is not written
    ''' here: its FormData.Name is handed to FillField, which finds the target by that name. Neither
    ''' ByRef argument is reassigned.
    ''' </summary>
    Private Sub FillOpposingCounsel(ByRef thisField As Field, field_code As String, ByRef thisAttorney As OpposingCounsel)
        With thisAttorney
            Select Case field_code
                ' Most codes in this method map directly to a property of the same meaning on the
                ' record. The value is passed through unchanged.
                Case "NAME" : MergeUtils.FillField(thisField.FormData.Name, .fullName)
                Case "FIRM" : MergeUtils.FillField(thisField.FormData.Name, .firm)
                ' DADR, DADB and AADB select three different address properties (AddressString,
                ' AddressBlock and AttorneyAddressBlock). Each property builds its own text.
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
    ''' Excel counterpart of FillOpposingCounsel, with the same 17 codes in the same order, each
    ''' mapped to the same property. A code added to or changed in one method needs the same change
    ''' in the other, or Word and Excel output will differ.
    ''' </summary>
    Private Sub FillOpposingCounselExcel(ByRef thisCellName As String, field_code As String, ByRef thisAttorney As OpposingCounsel)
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
    ''' Fills a Word form field from a child record. Codes shared with the counsel methods, such as
    ''' NAME, DADR and CSZ, read the same-named property from the child. The child has no FIRM,
    ''' AADB, EML, PHN, FAX or BBO codes, so those fields stay unfilled.
    ''' </summary>
    Private Sub FillChild(ByRef thisField As Field, field_code As String, ByRef thisChild As BranoBexDB.Divorce.Common.Child)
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
                ' SSN and the DOB codes pass the child's stored values through as they are. No
                ' formatting happens in this method.
                Case "SSN" : MergeUtils.FillField(thisField.FormData.Name, .ssn)
                Case "DOB" : MergeUtils.FillField(thisField.FormData.Name, .dob)
                Case "DOBD" : MergeUtils.FillField(thisField.FormData.Name, .dob_day)
                Case "DOBM" : MergeUtils.FillField(thisField.FormData.Name, .dob_month)
                Case "DOBY" : MergeUtils.FillField(thisField.FormData.Name, .dob_year)
                Case "AGE" : MergeUtils.FillField(thisField.FormData.Name, .age)
                Case "GEND" : MergeUtils.FillField(thisField.FormData.Name, .GenderString)
                ' CMCK reacts only when gender is the string "1", and GFCK only when it is "0".
                ' Any other value, including an empty one, leaves both fields unset. Neither code
                ' ever writes False or clears text, so a box already checked in the template stays
                ' checked.
                Case "CMCK"
                    If .gender = "1" Then
                        ' A true form checkbox gets its Value set through FormCheckBoxData. Any
                        ' other field type receives the text "X" through FillField, so the same
                        ' code also works in plain text fields.
                        If thisField.FieldType = FieldType.FormCheckBox Then
                            DirectCast(thisField.FormData, GemBox.Document.FormCheckBoxData).Value = True
                        Else
                            MergeUtils.FillField(thisField.FormData.Name, "X")
                        End If
                    End If
                Case "GFCK"
                    If .gender = "0" Then
                        If thisField.FieldType = FieldType.FormCheckBox Then
                            DirectCast(thisField.FormData, GemBox.Document.FormCheckBoxData).Value = True
                        Else
                            MergeUtils.FillField(thisField.FormData.Name, "X")
                        End If
                    End If
                Case "BCIT" : MergeUtils.FillField(thisField.FormData.Name, .cityOfBirth)
                Case "BCOT" : MergeUtils.FillField(thisField.FormData.Name, .countyOfBirth)
                Case "BSTA" : MergeUtils.FillField(thisField.FormData.Name, .stateOfBirth)
                Case "BCON" : MergeUtils.FillField(thisField.FormData.Name, .countryOfBirth)
                ' COMC follows the same tick-or-"X" pattern, driven by the CommonBirth flag. When
                ' the flag is False, nothing is written.
                Case "COMC"
                    If .CommonBirth Then
                        If thisField.FieldType = FieldType.FormCheckBox Then
                            DirectCast(thisField.FormData, GemBox.Document.FormCheckBoxData).Value = True
                        Else
                            MergeUtils.FillField(thisField.FormData.Name, "X")
                        End If
                    End If
                ' Unlike COMC, COMM always writes something: "Yes" when CommonBirth is True,
                ' otherwise "No".
                Case "COMM" : MergeUtils.FillField(thisField.FormData.Name, If(.CommonBirth, "Yes", "No"))
            End Select
        End With
    End Sub
End Module
