' Fills merge targets with one party's data by turning a field code into a value from a
' Common.Party and handing it to MergeUtils. FillParty writes into a GemBox.Document form field,
' and FillPartyExcel writes into a cell found by its name. Both share the same table of codes, so
' a code added or changed in one should be mirrored in the other to keep document and spreadsheet
' output alike. Most codes copy a property as it stands, while the gender, check and position
' codes derive their text from the party's gender or positionInCase string.
Imports BranoBexDB.Divorce

Partial Module MEFamilyMerge

#Region "Merge - Party"

    ''' <summary>
    ''' Fills one document field for the given code. The text goes through MergeUtils.FillField
    ''' keyed by the field's form-data name, not the field object; only the check-box branches touch
    ''' thisField itself, setting its FormCheckBoxData.
    ''' </summary>
    Private Sub FillParty(ByRef thisField As GemBox.Document.Field, field_code As String, ByRef thisParty As Common.Party)
        With thisParty
            ' A code with no matching Case writes nothing, so the field keeps whatever the
            ' template already held.
            Select Case field_code
                Case "NAME"
                    ' Plain codes pass the party property through unchanged; any name, address or
                    ' date formatting is done by Party, not here.
                    MergeUtils.FillField(thisField.FormData.Name, .fullName)
                Case "NLFM"
                    MergeUtils.FillField(thisField.FormData.Name, .nameLFM)
                Case "NLFI"
                    MergeUtils.FillField(thisField.FormData.Name, .nameLFMI)
                Case "FMIL"
                    MergeUtils.FillField(thisField.FormData.Name, .nameFMIL)
                Case "FINM"
                    MergeUtils.FillField(thisField.FormData.Name, .firstName)
                Case "MINM"
                    MergeUtils.FillField(thisField.FormData.Name, .middleName)
                Case "LANM"
                    MergeUtils.FillField(thisField.FormData.Name, .lastName)
                Case "MDNM"
                    MergeUtils.FillField(thisField.FormData.Name, .maidenName)
                Case "DADR"
                    MergeUtils.FillField(thisField.FormData.Name, .AddressString)
                Case "DADB"
                    MergeUtils.FillField(thisField.FormData.Name, .AddressBlock)
                Case "ADR1"
                    MergeUtils.FillField(thisField.FormData.Name, .address1)
                Case "ADR2"
                    MergeUtils.FillField(thisField.FormData.Name, .address2)
                Case "STAD"
                    MergeUtils.FillField(thisField.FormData.Name, .StreetAddress)
                Case "CITY"
                    MergeUtils.FillField(thisField.FormData.Name, .city)
                Case "STAT"
                    MergeUtils.FillField(thisField.FormData.Name, .state)
                Case "STFU"
                    MergeUtils.FillField(thisField.FormData.Name, .stateFull)
                Case "CNTY"
                    MergeUtils.FillField(thisField.FormData.Name, .county)
                Case "CTRY"
                Case "ZIP"
                    MergeUtils.FillField(thisField.FormData.Name, .zip)
                Case "CSZ"
                    MergeUtils.FillField(thisField.FormData.Name, .CityStateZip)
                Case "SSN"
                    MergeUtils.FillField(thisField.FormData.Name, .ssn)
                Case "DOB"
                    MergeUtils.FillField(thisField.FormData.Name, .dob)
                Case "DOBD"
                    MergeUtils.FillField(thisField.FormData.Name, .dob_day)
                Case "DOBM"
                    MergeUtils.FillField(thisField.FormData.Name, .dob_month)
                Case "DOBY"
                    MergeUtils.FillField(thisField.FormData.Name, .dob_year)
                Case "AGE"
                    MergeUtils.FillField(thisField.FormData.Name, .age)
                Case "EML"
                    MergeUtils.FillField(thisField.FormData.Name, .email)
                Case "PHN"
                    MergeUtils.FillField(thisField.FormData.Name, .phone)
                Case "FAX"
                    MergeUtils.FillField(thisField.FormData.Name, .fax)
                Case "GEND"
                    MergeUtils.FillField(thisField.FormData.Name, .GenderString)
                Case "GEMF"
                    ' Gender is held as a string and compared to the literals "1" and "0": "1"
                    ' gives "father", "0" gives "mother", and any other value, including an empty
                    ' string, leaves the field unfilled.
                    If .gender = "1" Then
                        MergeUtils.FillField(thisField.FormData.Name, "father")
                    ElseIf .gender = "0" Then
                        MergeUtils.FillField(thisField.FormData.Name, "mother")
                    End If
                Case "GEHW"
                    ' Same gender rule as GEMF: "1" gives "husband", "0" gives "wife", and other
                    ' values write nothing.
                    If .gender = "1" Then
                        MergeUtils.FillField(thisField.FormData.Name, "husband")
                    ElseIf .gender = "0" Then
                        MergeUtils.FillField(thisField.FormData.Name, "wife")
                    End If
                Case "GMCK"
                    ' A real check-box form field is ticked by setting its Value to True, since
                    ' its state is not text; any other field type instead gets the text "X"
                    ' through FillField, so one template code works with either kind of field.
                    If .gender = "1" Then ' male
                        If thisField.FieldType = GemBox.Document.FieldType.FormCheckBox Then
                            DirectCast(thisField.FormData, GemBox.Document.FormCheckBoxData).Value = True
                        Else
                            MergeUtils.FillField(thisField.FormData.Name, "X")
                        End If
                    End If
                Case "GFCK"
                    ' Mirrors GMCK for gender "0"; a party whose gender is neither "1" nor "0"
                    ' leaves both the male and female boxes unmarked.
                    If .gender = "0" Then
                        If thisField.FieldType = GemBox.Document.FieldType.FormCheckBox Then
                            DirectCast(thisField.FormData, GemBox.Document.FormCheckBoxData).Value = True
                        Else
                            MergeUtils.FillField(thisField.FormData.Name, "X")
                        End If
                    End If
                Case "PECK"
                    ' Marked only when positionInCase equals the literal "Plaintiff"; a value such
                    ' as "Petitioner" leaves the box or text field untouched.
                    If .positionInCase = "Plaintiff" Then
                        If thisField.FieldType = GemBox.Document.FieldType.FormCheckBox Then
                            DirectCast(thisField.FormData, GemBox.Document.FormCheckBoxData).Value = True
                        Else
                            MergeUtils.FillField(thisField.FormData.Name, "X")
                        End If
                    End If
                Case "RECK"
                    ' Same pattern as PECK, keyed on the literal "Defendant".
                    If .positionInCase = "Defendant" Then
                        If thisField.FieldType = GemBox.Document.FieldType.FormCheckBox Then
                            DirectCast(thisField.FormData, GemBox.Document.FormCheckBoxData).Value = True
                        Else
                            MergeUtils.FillField(thisField.FormData.Name, "X")
                        End If
                    End If
                Case "CPOS"
                    ' Writes the raw position text, the same string the PECK and RECK tests
                    ' compare against.
                    MergeUtils.FillField(thisField.FormData.Name, .positionInCase)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Spreadsheet counterpart of FillParty: the same codes map to the same properties, but the
    ''' target is a cell name passed to MergeUtils.FillCell, and there is no check-box handling.
    ''' </summary>
    Private Sub FillPartyExcel(ByRef thisCellName As String, field_code As String, ByRef thisParty As Common.Party)
        With thisParty
            ' As in FillParty, an unlisted code writes nothing and leaves the cell as it was.
            Select Case field_code
                Case "NAME"
                    ' Keep this case list in step with FillParty so that a code behaves alike in
                    ' both outputs.
                    MergeUtils.FillCell(thisCellName, .fullName)
                Case "NLFM"
                    MergeUtils.FillCell(thisCellName, .nameLFM)
                Case "NLFI"
                    MergeUtils.FillCell(thisCellName, .nameLFMI)
                Case "FMIL"
                    MergeUtils.FillCell(thisCellName, .nameFMIL)
                Case "FINM"
                    MergeUtils.FillCell(thisCellName, .firstName)
                Case "MINM"
                    MergeUtils.FillCell(thisCellName, .middleName)
                Case "LANM"
                    MergeUtils.FillCell(thisCellName, .lastName)
                Case "MDNM"
                    MergeUtils.FillCell(thisCellName, .maidenName)
                Case "DADR"
                    MergeUtils.FillCell(thisCellName, .AddressString)
                Case "DADB"
                    MergeUtils.FillCell(thisCellName, .AddressBlock)
                Case "ADR1"
                    MergeUtils.FillCell(thisCellName, .address1)
                Case "ADR2"
                    MergeUtils.FillCell(thisCellName, .address2)
                Case "STAD"
                    MergeUtils.FillCell(thisCellName, .StreetAddress)
                Case "CITY"
                    MergeUtils.FillCell(thisCellName, .city)
                Case "STAT"
                    MergeUtils.FillCell(thisCellName, .state)
                Case "STFU"
                    MergeUtils.FillCell(thisCellName, .stateFull)
                Case "CNTY"
                    MergeUtils.FillCell(thisCellName, .county)
                Case "CTRY"
                Case "ZIP"
                    MergeUtils.FillCell(thisCellName, .zip)
                Case "CSZ"
                    MergeUtils.FillCell(thisCellName, .CityStateZip)
                Case "SSN"
                    MergeUtils.FillCell(thisCellName, .ssn)
                Case "DOB"
                    MergeUtils.FillCell(thisCellName, .dob)
                Case "DOBD"
                    MergeUtils.FillCell(thisCellName, .dob_day)
                Case "DOBM"
                    MergeUtils.FillCell(thisCellName, .dob_month)
                Case "DOBY"
                    MergeUtils.FillCell(thisCellName, .dob_year)
                Case "AGE"
                    MergeUtils.FillCell(thisCellName, .age)
                Case "EML"
                    MergeUtils.FillCell(thisCellName, .email)
                Case "PHN"
                    MergeUtils.FillCell(thisCellName, .phone)
                Case "FAX"
                    MergeUtils.FillCell(thisCellName, .fax)
                Case "GEND"
                    MergeUtils.FillCell(thisCellName, .GenderString)
                Case "GEMF"
                    ' Same gender literals as in FillParty: "1" gives "father", "0" gives
                    ' "mother", and any other value leaves the cell unwritten.
                    If .gender = "1" Then
                        MergeUtils.FillCell(thisCellName, "father")
                    ElseIf .gender = "0" Then
                        MergeUtils.FillCell(thisCellName, "mother")
                    End If
                Case "GEHW"
                    ' "1" gives "husband", "0" gives "wife", and other gender values write
                    ' nothing.
                    If .gender = "1" Then
                        MergeUtils.FillCell(thisCellName, "husband")
                    ElseIf .gender = "0" Then
                        MergeUtils.FillCell(thisCellName, "wife")
                    End If
                Case "GMCK"
                    ' Cells have no check-box state, so each check code writes "X" when its test
                    ' holds; otherwise nothing is written and the cell keeps its earlier content.
                    If .gender = "1" Then MergeUtils.FillCell(thisCellName, "X")
                Case "GFCK"
                    ' Female counterpart of GMCK, marking the cell only for gender "0".
                    If .gender = "0" Then MergeUtils.FillCell(thisCellName, "X")
                Case "PECK"
                    ' Marks the cell only for the literal "Plaintiff", the same test FillParty
                    ' uses.
                    If .positionInCase = "Plaintiff" Then MergeUtils.FillCell(thisCellName, "X")
                Case "RECK"
                    ' Marks the cell only for the literal "Defendant".
                    If .positionInCase = "Defendant" Then MergeUtils.FillCell(thisCellName, "X")
                Case "CPOS"
                    ' Writes positionInCase as it stands, matching CPOS in FillParty.
                    MergeUtils.FillCell(thisCellName, .positionInCase)
            End Select
        End With
    End Sub

#End Region

End Module
