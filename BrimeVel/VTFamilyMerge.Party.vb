' Fills one template placeholder with data from a single party record, for two kinds of output:
' form fields in a GemBox word-processing document and named cells in a GemBox spreadsheet. The
' caller passes a short field code, and both routines use a Select Case on that code to pick the
' party property or fixed word to write. The document routine hands the form field's name to
' FillField, and the spreadsheet routine hands the cell name to FillCell. Both routines accept the
' same set of codes, so a code added to one should be added to the other.
Imports DevExpress.XtraEditors
Imports GemBox.Spreadsheet
Imports GemBox.Document
Imports BranoBexDB.Divorce

Partial Module VTFamilyMerge
#Region "<<<< FILL PARTY >>>>"
    ''' <summary>
    ''' Resolves field_code against thisParty and writes the chosen value through FillField, using
    ''' thisField.FormData.Name as the target. thisField is only read here, apart from the checkbox
    ''' cases, which change its FormData value directly.
    ''' </summary>
    Private Sub FillParty(ByRef thisField As GemBox.Document.Field, ByVal field_code As String, ByRef thisParty As BranoBexDB.Divorce.Common.Party)
        With thisParty
            ' There is no Case Else, so a code that matches no branch writes nothing and leaves
            ' the field as it was in the template. A code matches only when it equals one of these
            ' strings.
            Select Case field_code
                'Name
                Case "NAME"
                    ' The name codes pick between several name properties of the party. They
                    ' differ only in which property is read; no formatting happens in this
                    ' routine.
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
                    'ADDRESS
                Case "DADR"
                    ' DADR and DADB read two separate address properties. Any layout difference
                    ' between them comes from the Party class, not from this routine.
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
                    'DATE OF BIRTH
                Case "SSN"
                    FillField(thisField.FormData.Name, .ssn)
                Case "DOB"
                    ' DOB and its day, month and year parts are passed on as the Party properties
                    ' hold them. Nothing is parsed or reformatted here.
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
                    ' gender is compared as text. "1" gives "father" and "0" gives "mother". Any
                    ' other value, such as an empty string, writes nothing.
                    If .gender = "1" Then
                        FillField(thisField.FormData.Name, "father")
                    ElseIf .gender = "0" Then
                        FillField(thisField.FormData.Name, "mother")
                    End If
                    'GENDER
                Case "GEHW"
                    ' Same gender test as GEMF, with different words. For example, a party with
                    ' gender "0" gets "wife" here and "mother" under GEMF.
                    If .gender = "1" Then
                        FillField(thisField.FormData.Name, "husband")
                    ElseIf .gender = "0" Then
                        FillField(thisField.FormData.Name, "wife")
                    End If
                Case "GMCK"
                    'gender
                    If .gender = "1" Then
                        ' A real form checkbox is ticked by setting its value. Any other field
                        ' type gets the text "X" instead. Nothing here clears a box, so an
                        ' unmatched gender leaves the checkbox in its template state.
                        If thisField.FieldType = GemBox.Document.FieldType.FormCheckBox Then
                            CType(thisField.FormData, FormCheckBoxData).Value = True
                        Else
                            FillField(thisField.FormData.Name, "X")
                        End If
                    End If
                Case "GFCK"
                    ' This is the mirror of GMCK and fires only for gender "0". For one party, at
                    ' most one of GMCK and GFCK marks its field.
                    If .gender = "0" Then
                        If thisField.FieldType = GemBox.Document.FieldType.FormCheckBox Then
                            CType(thisField.FormData, FormCheckBoxData).Value = True
                        Else
                            FillField(thisField.FormData.Name, "X")
                        End If
                    End If

                Case "PECK"
                    ' positionInCase must equal "Plaintiff" exactly for the mark to be written.
                    ' With "Defendant", PECK leaves its field alone and RECK marks instead.
                    If .positionInCase = "Plaintiff" Then
                        If thisField.FieldType = GemBox.Document.FieldType.FormCheckBox Then
                            CType(thisField.FormData, FormCheckBoxData).Value = True
                        Else
                            FillField(thisField.FormData.Name, "X")
                        End If
                    End If
                Case "RECK"
                    ' This uses the same checkbox-or-"X" rule as PECK. A positionInCase that is
                    ' neither "Plaintiff" nor "Defendant" marks neither field.
                    If .positionInCase = "Defendant" Then
                        If thisField.FieldType = GemBox.Document.FieldType.FormCheckBox Then
                            CType(thisField.FormData, FormCheckBoxData).Value = True
                        Else
                            FillField(thisField.FormData.Name, "X")
                        End If
                    End If
                Case "CPOS" 'Current party
                    ' This writes the positionInCase text as stored, unlike PECK and RECK, which
                    ' only test it.
                    FillField(thisField.FormData.Name, .positionInCase)
            End Select
        End With
    End Sub
    ''' <summary>
    ''' This is the spreadsheet counterpart of FillParty. It uses the same codes and the same
    ''' property choices, but writes through FillCell keyed by thisCellName. A code with no matching
    ''' case writes no cell.
    ''' </summary>
    Private Sub FillPartyExcel(ByRef thisCellName As String, ByVal field_code As String, ByRef thisParty As BranoBexDB.Divorce.Common.Party)
        With thisParty
            Select Case field_code
                'Name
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
                    'ADDRESS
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
                    'DATE OF BIRTH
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
                    ' The gender mapping matches the document routine: "1" gives "father", "0"
                    ' gives "mother", and any other value leaves the cell unwritten.
                    If .gender = "1" Then
                        FillCell(thisCellName, "father")
                    ElseIf .gender = "0" Then
                        FillCell(thisCellName, "mother")
                    End If
                    'GENDER
                Case "GEHW"
                    ' "1" gives "husband" and "0" gives "wife". Any other gender value writes
                    ' nothing.
                    If .gender = "1" Then
                        FillCell(thisCellName, "husband")
                    ElseIf .gender = "0" Then
                        FillCell(thisCellName, "wife")
                    End If
                Case "GMCK"
                    'gender
                    If .gender = "1" Then
                        ' Cells have no checkbox type, so the male mark is always the text "X". It
                        ' is written only when gender is "1".
                        FillCell(thisCellName, "X")
                    End If
                Case "GFCK"
                    If .gender = "0" Then
                        ' The female mark is "X", written only for gender "0". A cell is never
                        ' cleared, so whatever the sheet already holds stays when the test fails.
                        FillCell(thisCellName, "X")
                    End If

                Case "PECK"
                    ' The plaintiff cell gets "X" only when positionInCase equals "Plaintiff".
                    If .positionInCase = "Plaintiff" Then
                        FillCell(thisCellName, "X")
                    End If
                Case "RECK"
                    ' The defendant cell gets "X" only when positionInCase equals "Defendant".
                    If .positionInCase = "Defendant" Then
                        FillCell(thisCellName, "X")
                    End If
                Case "CPOS" 'Current party
                    ' This writes the raw positionInCase value into the cell, the same as the CPOS
                    ' case in FillParty.
                    FillCell(thisCellName, .positionInCase)
            End Select
        End With
    End Sub
#End Region
End Module
