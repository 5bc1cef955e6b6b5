' Writes one piece of a divorce-case party's data into a template placeholder chosen by a short
' field code. FillParty targets a GemBox.Document form field and passes the field's form-data name
' to FillField. FillPartyExcel passes a cell name to FillCell. Both share the same code table, so
' a code added to one normally belongs in the other too, keeping Word and Excel templates in step.
' Codes that match no case, and the CTRY code, leave the target unchanged. The caller supplies the
' party and the extracted code, and neither routine reads the database itself.
Imports System.Data.OleDb
Imports GemBox.Document
Imports GemBox.Spreadsheet
Imports BranoBexDB

Partial Module SCFamilyMerge
    ''' <summary>
    ''' Every value-writing case addresses the output by thisField.FormData.Name, so the field must
    ''' carry form data with a name. The party's property is handed to FillField with no formatting
    ''' done here.
    ''' </summary>
    Private Sub FillParty(ByRef thisField As Field, ByVal field_code As String, ByRef thisParty As BranoBexDB.Divorce.Common.Party)
        With thisParty
            ' Codes are compared as whole strings. For example, "DOB" writes the full date of
            ' birth, while "DOBD", "DOBM" and "DOBY" write its day, month and year parts
            ' separately.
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
                ' CTRY is recognised but writes nothing, so a country placeholder stays as it was
                ' in the template.
                Case "CTRY"
                    'country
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
                Case "GEND"
                    FillField(thisField.FormData.Name, .GenderString)
                Case "GEMF"
                    ' Gender is held as a string: "1" yields "father" and "0" yields "mother". Any
                    ' other value writes nothing to the field.
                    If .gender = "1" Then
                        FillField(thisField.FormData.Name, "father")
                    ElseIf .gender = "0" Then
                        FillField(thisField.FormData.Name, "mother")
                    End If
                Case "GEHW"
                    If .gender = "1" Then
                        FillField(thisField.FormData.Name, "husband")
                    ElseIf .gender = "0" Then
                        FillField(thisField.FormData.Name, "wife")
                    End If
                ' The GMCK, GFCK, PECK and RECK cases mark a field only when their condition holds
                ' and never clear it. A field already marked in the template therefore stays
                ' marked whatever the party's data.
                Case "GMCK"
                    If .gender = "1" Then
                        ' When FieldType is 76, the form data is cast with CType to
                        ' FormCheckBoxData and its Value set to True; the cast throws if the form
                        ' data is of another type. Any other field type receives the text "X"
                        ' instead, so one code serves both check boxes and text fields.
                        If thisField.FieldType = 76 Then
                            CType(thisField.FormData, FormCheckBoxData).Value = True
                        Else
                            FillField(thisField.FormData.Name, "X")
                        End If
                    End If
                Case "GFCK"
                    If .gender = "0" Then
                        If thisField.FieldType = 76 Then
                            CType(thisField.FormData, FormCheckBoxData).Value = True
                        Else
                            FillField(thisField.FormData.Name, "X")
                        End If
                    End If
                ' The case position must equal "Plaintiff" for PECK to mark anything. A party with
                ' any other position leaves the field untouched, and RECK below mirrors this for
                ' "Defendant".
                Case "PECK"
                    If .positionInCase = "Plaintiff" Then
                        If thisField.FieldType = 76 Then
                            CType(thisField.FormData, FormCheckBoxData).Value = True
                        Else
                            FillField(thisField.FormData.Name, "X")
                        End If
                    End If
                Case "RECK"
                    If .positionInCase = "Defendant" Then
                        If thisField.FieldType = 76 Then
                            CType(thisField.FormData, FormCheckBoxData).Value = True
                        Else
                            FillField(thisField.FormData.Name, "X")
                        End If
                    End If
                Case "CPOS"
                    FillField(thisField.FormData.Name, .positionInCase)
                ' Unknown codes are ignored without error, so a misspelled code in a template
                ' leaves its field as it was rather than failing the merge.
                Case Else
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Excel counterpart of FillParty: the same codes map to the same party values, but the target
    ''' is the cell named by thisCellName, written through FillCell rather than a form field.
    ''' </summary>
    Private Sub FillPartyExcel(ByRef thisCellName As String, ByVal field_code As String, ByRef thisParty As BranoBexDB.Divorce.Common.Party)
        With thisParty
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
                ' As in FillParty, CTRY writes nothing, so the cell keeps its template content.
                Case "CTRY"
                    'country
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
                Case "GEMF"
                    ' Same gender mapping as the Word version: "1" gives "father" (or "husband"
                    ' for GEHW), "0" gives "mother" (or "wife"), and other values leave the cell
                    ' alone.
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
                ' There is no check-box branch here, so each marking code writes the text "X" when
                ' its condition holds. For example, a party with gender "0" puts "X" in a GFCK
                ' cell and nothing in a GMCK cell.
                Case "GMCK"
                    If .gender = "1" Then
                        FillCell(thisCellName, "X")
                    End If
                Case "GFCK"
                    If .gender = "0" Then
                        FillCell(thisCellName, "X")
                    End If
                ' A party whose position is "Plaintiff" gets an "X" in a PECK cell, while a RECK
                ' cell for the same party stays as it was.
                Case "PECK"
                    If .positionInCase = "Plaintiff" Then
                        FillCell(thisCellName, "X")
                    End If
                Case "RECK"
                    If .positionInCase = "Defendant" Then
                        FillCell(thisCellName, "X")
                    End If
                Case "CPOS"
                    FillCell(thisCellName, .positionInCase)
                ' Unrecognised codes write nothing to the cell and raise no error.
                Case Else
            End Select
        End With
    End Sub
End Module
