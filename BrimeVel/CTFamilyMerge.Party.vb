' Copies one party's data into a merge target, chosen by a short field code. FillParty writes into
' a GemBox Document form field, and FillPartyExcel writes into a named spreadsheet cell. Both use
' the same set of codes and nearly the same mapping. Each passes the chosen value to FillField or
' FillCell, keyed by the form field's name or the cell name. Gender and case-position codes turn
' stored values into words or an "X" mark, so a value that doesn't match writes nothing. Adding a
' code to one method leaves the other unchanged, so both lists need editing together.
Imports GemBox.Document

Partial Module CTFamilyMerge
    ''' <summary>
    ''' Picks the party property named by field_code and hands it, with the field's form-data name,
    ''' to FillField. Only the checkbox branches set a value on thisField itself. Neither ByRef
    ''' argument is reassigned here.
    ''' </summary>
    Private Sub FillParty(ByRef thisField As Field, field_code As String, ByRef thisParty As BranoBexDB.Divorce.Common.Party)
        With thisParty
            ' There is no Case Else, so a code that matches no branch leaves the field exactly as
            ' the template had it.
            Select Case field_code
                Case "NAME"
                    FillField(thisField.FormData.Name, .fullName)
                Case "NLFM"
                    FillField(thisField.FormData.Name, .nameLFM)
                Case "NLFI"
                    FillField(thisField.FormData.Name, .nameLFMI)
                Case "FMIL"
                    FillField(thisField.FormData.Name, .nameFMIL)
                Case "FINM"
                    FillField(thisField.FormData.Name, .firstName)
                Case "MINM"
                    FillField(thisField.FormData.Name, .middleName)
                Case "LANM"
                    FillField(thisField.FormData.Name, .lastName)
                Case "MDNM"
                    FillField(thisField.FormData.Name, .maidenName)
                Case "DADR"
                    FillField(thisField.FormData.Name, .AddressString)
                Case "DADB"
                    FillField(thisField.FormData.Name, .AddressBlock)
                Case "ADR1"
                    FillField(thisField.FormData.Name, .address1)
                Case "ADR2"
                    FillField(thisField.FormData.Name, .address2)
                Case "STAD"
                    FillField(thisField.FormData.Name, .StreetAddress)
                Case "CITY"
                    FillField(thisField.FormData.Name, .city)
                Case "STAT"
                    FillField(thisField.FormData.Name, .state)
                Case "STFU"
                    FillField(thisField.FormData.Name, .stateFull)
                Case "CNTY"
                    FillField(thisField.FormData.Name, .county)
                Case "CTRY"
                Case "ZIP"
                    FillField(thisField.FormData.Name, .zip)
                Case "CSZ"
                    FillField(thisField.FormData.Name, .CityStateZip)
                Case "SSN"
                    FillField(thisField.FormData.Name, .ssn)
                Case "DOB"
                    FillField(thisField.FormData.Name, .dob)
                Case "DOBD"
                    FillField(thisField.FormData.Name, .dob_day)
                Case "DOBM"
                    FillField(thisField.FormData.Name, .dob_month)
                Case "DOBY"
                    FillField(thisField.FormData.Name, .dob_year)
                Case "AGE"
                    FillField(thisField.FormData.Name, .age)
                Case "EML"
                    FillField(thisField.FormData.Name, .email)
                Case "PHN"
                    FillField(thisField.FormData.Name, .phone)
                Case "FAX"
                    FillField(thisField.FormData.Name, .fax)

                ' GEND writes the party's GenderString as given, while the codes after it test the
                ' raw gender value instead.
                Case "GEND"
                    FillField(thisField.FormData.Name, .GenderString)
                Case "GEMF"
                    ' Gender is compared as the string "1" or "0": "1" gives "father" and "0"
                    ' gives "mother". Any other value, including an empty one, writes nothing, so
                    ' the template text stays.
                    If .gender = "1" Then
                        FillField(thisField.FormData.Name, "father")
                    ElseIf .gender = "0" Then
                        FillField(thisField.FormData.Name, "mother")
                    End If
                ' Same test as GEMF, with "husband" for "1" and "wife" for "0".
                Case "GEHW"
                    If .gender = "1" Then
                        FillField(thisField.FormData.Name, "husband")
                    ElseIf .gender = "0" Then
                        FillField(thisField.FormData.Name, "wife")
                    End If
                ' Marks the male box. A form checkbox is ticked by setting its Value, and any
                ' other field type gets the text "X". Nothing is ever cleared, so for gender "0"
                ' the box keeps whatever state the template gave it.
                Case "GMCK"
                    If .gender = "1" Then
                        ' The FieldType check has to come before the DirectCast, because casting
                        ' the form data of a text field to FormCheckBoxData would throw.
                        If thisField.FieldType = FieldType.FormCheckBox Then
                            DirectCast(thisField.FormData, FormCheckBoxData).Value = True
                        Else
                            FillField(thisField.FormData.Name, "X")
                        End If
                    End If
                ' Mirror of GMCK for the female box, which is marked only when gender is "0".
                Case "GFCK"
                    If .gender = "0" Then
                        If thisField.FieldType = FieldType.FormCheckBox Then
                            DirectCast(thisField.FormData, FormCheckBoxData).Value = True
                        Else
                            FillField(thisField.FormData.Name, "X")
                        End If
                    End If
                ' positionInCase is compared with = against the literal "Plaintiff". A stored
                ' value spelled or spaced any other way marks nothing.
                Case "PECK"
                    If .positionInCase = "Plaintiff" Then
                        If thisField.FieldType = FieldType.FormCheckBox Then
                            DirectCast(thisField.FormData, FormCheckBoxData).Value = True
                        Else
                            FillField(thisField.FormData.Name, "X")
                        End If
                    End If
                ' Same as PECK, but the mark is made only when positionInCase equals "Defendant".
                Case "RECK"
                    If .positionInCase = "Defendant" Then
                        If thisField.FieldType = FieldType.FormCheckBox Then
                            DirectCast(thisField.FormData, FormCheckBoxData).Value = True
                        Else
                            FillField(thisField.FormData.Name, "X")
                        End If
                    End If
                ' Writes the stored position text unchanged, for example "Plaintiff", rather than
                ' a mark.
                Case "CPOS"
                    FillField(thisField.FormData.Name, .positionInCase)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Spreadsheet counterpart of FillParty, taking the same field codes. It writes through
    ''' FillCell by cell name, and thisCellName is never reassigned.
    ''' </summary>
    Private Sub FillPartyExcel(ByRef thisCellName As String, field_code As String, ByRef thisParty As BranoBexDB.Divorce.Common.Party)
        With thisParty
            ' As in FillParty, an unknown code has no Case Else and leaves the cell untouched.
            Select Case field_code
                Case "NAME"
                    FillCell(thisCellName, .fullName)
                Case "NLFM"
                    FillCell(thisCellName, .nameLFM)
                Case "NLFI"
                    FillCell(thisCellName, .nameLFMI)
                Case "FMIL"
                    FillCell(thisCellName, .nameFMIL)
                Case "FINM"
                    FillCell(thisCellName, .firstName)
                Case "MINM"
                    FillCell(thisCellName, .middleName)
                Case "LANM"
                    FillCell(thisCellName, .lastName)
                Case "MDNM"
                    FillCell(thisCellName, .maidenName)
                Case "DADR"
                    FillCell(thisCellName, .AddressString)
                Case "DADB"
                    FillCell(thisCellName, .AddressBlock)
                Case "ADR1"
                    FillCell(thisCellName, .address1)
                Case "ADR2"
                    FillCell(thisCellName, .address2)
                Case "STAD"
                    FillCell(thisCellName, .StreetAddress)
                Case "CITY"
                    FillCell(thisCellName, .city)
                Case "STAT"
                    FillCell(thisCellName, .state)
                Case "STFU"
                    FillCell(thisCellName, .stateFull)
                Case "CNTY"
                    FillCell(thisCellName, .county)
                Case "CTRY"
                Case "ZIP"
                    FillCell(thisCellName, .zip)
                Case "CSZ"
                    FillCell(thisCellName, .CityStateZip)
                Case "SSN"
                    FillCell(thisCellName, .ssn)
                Case "DOB"
                    FillCell(thisCellName, .dob)
                Case "DOBD"
                    FillCell(thisCellName, .dob_day)
                Case "DOBM"
                    FillCell(thisCellName, .dob_month)
                Case "DOBY"
                    FillCell(thisCellName, .dob_year)
                Case "AGE"
                    FillCell(thisCellName, .age)
                Case "EML"
                    FillCell(thisCellName, .email)
                Case "PHN"
                    FillCell(thisCellName, .phone)
                Case "FAX"
                    FillCell(thisCellName, .fax)

                ' GEND copies GenderString, while the cases below it test the raw gender code.
                Case "GEND"
                    FillCell(thisCellName, .GenderString)
                ' "1" writes "father" and "0" writes "mother". Any other gender value leaves the
                ' cell unwritten.
                Case "GEMF"
                    If .gender = "1" Then
                        FillCell(thisCellName, "father")
                    ElseIf .gender = "0" Then
                        FillCell(thisCellName, "mother")
                    End If
                Case "GEHW"
                    If .gender = "1" Then
                        FillCell(thisCellName, "husband")
                    ElseIf .gender = "0" Then
                        FillCell(thisCellName, "wife")
                    End If
                ' Cells have no checkbox type, so there is no FieldType branch here. A match
                ' always writes the text "X".
                Case "GMCK"
                    If .gender = "1" Then
                        FillCell(thisCellName, "X")
                    End If
                ' Writes "X" only for gender "0". A male party leaves this cell blank.
                Case "GFCK"
                    If .gender = "0" Then
                        FillCell(thisCellName, "X")
                    End If
                ' Exact comparison with "Plaintiff", the same as the PECK case in FillParty.
                Case "PECK"
                    If .positionInCase = "Plaintiff" Then
                        FillCell(thisCellName, "X")
                    End If
                ' "X" is written only when positionInCase equals "Defendant".
                Case "RECK"
                    If .positionInCase = "Defendant" Then
                        FillCell(thisCellName, "X")
                    End If
                ' Copies the position text itself into the cell.
                Case "CPOS"
                    FillCell(thisCellName, .positionInCase)
            End Select
        End With
    End Sub

End Module
