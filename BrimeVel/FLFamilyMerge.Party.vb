' Turns a short field code into a value taken from a divorce-case party record and writes it into
' a merge template, either a named form field in a GemBox Word document or a named spreadsheet
' cell. Each method switches on the code, reads the matching party property and passes the text to
' FillField (keyed by the form field's name) or FillCell (keyed by the cell name). Role words and
' check marks are worked out from the party's gender flag or case position instead of being
' copied. Both methods answer the same set of codes, and any code they do not match leaves its
' target untouched.
Imports GemBox.Document
Imports GemBox.Document.Tables
Imports GemBox.Spreadsheet
Imports BranoBexDB

Partial Module FLFamilyMerge

#Region "Set Data Source"
    ''' <summary>
    ''' Word-side mapper: the value goes to FillField under thisField.FormData.Name, so the target
    ''' must be a named form field. The code is matched exactly, and with no Case Else an unknown
    ''' code such as "XYZ" writes nothing.
    ''' </summary>
    Private Sub FillParty(ByRef thisField As Field, _
                          ByVal field_code As String, _
                          ByRef thisParty As BranoBexDB.Divorce.Common.Party)

        With thisParty
            Select Case field_code
                Case "NAME" 'name
                    ' Each of these plain codes copies one party property unchanged, so any
                    ' formatting comes from the party object, not from this method.
                    FillField(thisField.FormData.Name, .fullName)
                Case "NLFM" 'name last first middle
                    FillField(thisField.FormData.Name, .nameLFM)
                Case "NLFI" 'name last first initial
                    FillField(thisField.FormData.Name, .nameLFMI)
                Case "FMIL" 'name first mi last
                    FillField(thisField.FormData.Name, .nameFMIL)
                Case "FINM" 'first
                    FillField(thisField.FormData.Name, .firstName)
                Case "MINM" 'middle
                    FillField(thisField.FormData.Name, .middleName)
                Case "LANM" 'last
                    FillField(thisField.FormData.Name, .lastName)
                Case "MDNM" 'maiden
                    FillField(thisField.FormData.Name, .maidenName)
                Case "DADR"
                    FillField(thisField.FormData.Name, .AddressString)
                Case "DADB"
                    FillField(thisField.FormData.Name, .AddressBlock)
                Case "ADR1"
                    FillField(thisField.FormData.Name, .address1)
                Case "ADR2"
                    FillField(thisField.FormData.Name, .address2)
                Case "STAD" 'address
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
                ' Date of birth can be merged whole with DOB, or as separate day, month and year
                ' parts, so a template can lay it out in boxes.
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
                Case "GEND"
                    FillField(thisField.FormData.Name, .GenderString)
                ' Gender is stored as text: "1" gives "father" and "0" gives "mother". Any other
                ' value, including an empty one, writes nothing and leaves the field as the
                ' template had it.
                Case "GEMF"
                    If .gender = "1" Then
                        FillField(thisField.FormData.Name, "father")
                    ElseIf .gender = "0" Then
                        FillField(thisField.FormData.Name, "mother")
                    End If
                ' Uses the same gender rule as GEMF, so "1" gives "husband" and "0" gives "wife".
                Case "GEHW"
                    If .gender = "1" Then
                        FillField(thisField.FormData.Name, "husband")
                    ElseIf .gender = "0" Then
                        FillField(thisField.FormData.Name, "wife")
                    End If
                ' A real form check box is cast to FormCheckBoxData and ticked. Any other field
                ' type gets the text "X" instead. The box is only ever set, never cleared, so for
                ' a party whose gender is "0" it keeps its template state.
                Case "GMCK"
                    If .gender = "1" Then
                        If thisField.FieldType = FieldType.FormCheckBox Then
                            CType(thisField.FormData, FormCheckBoxData).Value = True
                        Else
                            FillField(thisField.FormData.Name, "X")
                        End If
                    End If
                ' Mirror of GMCK, triggered by gender "0" instead of "1".
                Case "GFCK"
                    If .gender = "0" Then
                        If thisField.FieldType = FieldType.FormCheckBox Then
                            CType(thisField.FormData, FormCheckBoxData).Value = True
                        Else
                            FillField(thisField.FormData.Name, "X")
                        End If
                    End If
                ' Compares positionInCase with the literal "Petitioner". Stored text with other
                ' spelling or spacing, for example "petitioner " with a trailing space, marks
                ' nothing.
                Case "PECK"
                    If .positionInCase = "Petitioner" Then
                        If thisField.FieldType = FieldType.FormCheckBox Then
                            CType(thisField.FormData, FormCheckBoxData).Value = True
                        Else
                            FillField(thisField.FormData.Name, "X")
                        End If
                    End If
                ' Same rule as PECK, but against the literal "Respondent".
                Case "RECK"
                    If .positionInCase = "Respondent" Then
                        If thisField.FieldType = FieldType.FormCheckBox Then
                            CType(thisField.FormData, FormCheckBoxData).Value = True
                        Else
                            FillField(thisField.FormData.Name, "X")
                        End If
                    End If
                ' Writes the stored position text as it is, so the merged word is exactly what the
                ' party record holds.
                Case "CPOS"
                    FillField(thisField.FormData.Name, .positionInCase)
            End Select
        End With

    End Sub

    ''' <summary>
    ''' Spreadsheet counterpart of FillParty, with the same codes and the same sources. The target
    ''' is only a cell name, so there is no field type to inspect, and FillCell receives every
    ''' value.
    ''' </summary>
    Private Sub FillPartyExcel(ByRef thisCellName As String, _
                               ByVal field_code As String, _
                               ByRef thisParty As BranoBexDB.Divorce.Common.Party)

        With thisParty
            Select Case field_code
                ' Plain codes copy the party property into the named cell unchanged, exactly as
                ' the Word mapper does for form fields.
                Case "NAME" 'name
                    FillCell(thisCellName, .fullName)
                Case "NLFM" 'name last first middle
                    FillCell(thisCellName, .nameLFM)
                Case "NLFI" 'name last first initial
                    FillCell(thisCellName, .nameLFMI)
                Case "FINM" 'first
                    FillCell(thisCellName, .firstName)
                Case "MINM" 'middle
                    FillCell(thisCellName, .middleName)
                Case "LANM" 'last
                    FillCell(thisCellName, .lastName)
                Case "MDNM" 'maiden
                    FillCell(thisCellName, .maidenName)
                Case "FMIL" 'name first mi last
                    FillCell(thisCellName, .nameFMIL)
                Case "DADR"
                    FillCell(thisCellName, .AddressString)
                Case "DADB"
                    FillCell(thisCellName, .AddressBlock)
                Case "ADR1"
                    FillCell(thisCellName, .address1)
                Case "ADR2"
                    FillCell(thisCellName, .address2)
                Case "STAD" 'address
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
                Case "GEND"
                    FillCell(thisCellName, .GenderString)
                ' Same gender rule as the Word side: "1" gives "father", "0" gives "mother", and
                ' anything else leaves the cell unwritten.
                Case "GEMF"
                    If .gender = "1" Then
                        FillCell(thisCellName, "father")
                    ElseIf .gender = "0" Then
                        FillCell(thisCellName, "mother")
                    End If
                ' "1" gives "husband" and "0" gives "wife"; any other gender value writes nothing.
                Case "GEHW"
                    If .gender = "1" Then
                        FillCell(thisCellName, "husband")
                    ElseIf .gender = "0" Then
                        FillCell(thisCellName, "wife")
                    End If
                ' A cell has no check-box object here, so the check codes always write the text
                ' "X", and only when the condition holds.
                Case "GMCK"
                    If .gender = "1" Then
                        FillCell(thisCellName, "X")
                    End If
                ' Female mark: "X" only when gender is "0".
                Case "GFCK"
                    If .gender = "0" Then
                        FillCell(thisCellName, "X")
                    End If
                ' Same exact "Petitioner" comparison as the Word mapper, so both outputs mark the
                ' same party.
                Case "PECK"
                    If .positionInCase = "Petitioner" Then
                        FillCell(thisCellName, "X")
                    End If
                ' Same exact "Respondent" comparison as the Word mapper.
                Case "RECK"
                    If .positionInCase = "Respondent" Then
                        FillCell(thisCellName, "X")
                    End If
                ' Copies the position text into the cell unchanged, matching the Word-side CPOS.
                Case "CPOS"
                    FillCell(thisCellName, .positionInCase)
            End Select
        End With

    End Sub


#End Region

End Module
