' Routes a short field code to one property of an opposing-counsel or child record and passes that
' value, along with a destination, to MergeUtils for writing. The two opposing-counsel methods
' share one code table. One writes to a GemBox document form field by its form-data name, and the
' other writes to a spreadsheet cell name, so a code added to one should be added to both. The
' child method adds name variants, birth data and gender, and handles flag-style codes itself by
' ticking a checkbox or writing "X", "Yes" or "No". No state is kept between calls, and each call
' fills at most one destination.
Option Strict Off

Imports DevExpress.XtraEditors
Imports DevExpress.XtraReports.UI
Imports GemBox
Imports GemBox.Document
Partial Module VTFamilyMerge



    ''' <summary>
    ''' Fills one document form field from an opposing-counsel record. For example, code "CSZ" sends
    ''' .CityStateZip to MergeUtils.FillField under thisField.FormData.Name. Only the field's name
    ''' is passed on, never the Field object.
    ''' </summary>
    Private Sub FillOpposingCounsel(ByRef thisField As Field, ByVal field_code As String, ByRef thisAttorney As BranoBexDB.Divorce.Common.OpposingCounsel)
        With thisAttorney

            ' field_code must match one of the literal codes below exactly. Any other value falls
            ' through to Case Else.
            Select Case field_code

                Case "NAME"
                    MergeUtils.FillField(thisField.FormData.Name, .fullName)
                Case "FIRM"
                    MergeUtils.FillField(thisField.FormData.Name, .firm)
                Case "DADR"
                    MergeUtils.FillField(thisField.FormData.Name, .AddressString)
                Case "DADB"
                    MergeUtils.FillField(thisField.FormData.Name, .AddressBlock)
                Case "AADB"
                    MergeUtils.FillField(thisField.FormData.Name, .AttorneyAddressBlock)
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
                Case "ZIP"
                    MergeUtils.FillField(thisField.FormData.Name, .zip)
                Case "CSZ"
                    MergeUtils.FillField(thisField.FormData.Name, .CityStateZip)
                Case "EML"
                    MergeUtils.FillField(thisField.FormData.Name, .email)
                Case "PHN"
                    MergeUtils.FillField(thisField.FormData.Name, .phone)
                Case "FAX"
                    MergeUtils.FillField(thisField.FormData.Name, .fax)
                Case "BBO"
                    MergeUtils.FillField(thisField.FormData.Name, .bboNum)
                ' An unknown code writes nothing and raises no error, so the field keeps whatever
                ' it already held.
                Case Else

            End Select
        End With
    End Sub
    ''' <summary>
    ''' Uses the same codes and properties as FillOpposingCounsel, but the destination is a cell
    ''' name handed to MergeUtils.FillCell; for example, code "BBO" writes .bboNum to thisCellName.
    ''' The two Select blocks are separate, so a mapping change must be made in both.
    ''' </summary>
    Private Sub FillOpposingCounselExcel(ByRef thisCellName As String, ByVal field_code As String, ByRef thisAttorney As BranoBexDB.Divorce.Common.OpposingCounsel)
        With thisAttorney

            Select Case field_code

                Case "NAME"
                    MergeUtils.FillCell(thisCellName, .fullName)
                Case "FIRM"
                    MergeUtils.FillCell(thisCellName, .firm)
                Case "DADR"
                    MergeUtils.FillCell(thisCellName, .AddressString)
                Case "DADB"
                    MergeUtils.FillCell(thisCellName, .AddressBlock)
                Case "AADB"
                    MergeUtils.FillCell(thisCellName, .AttorneyAddressBlock)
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
                Case "ZIP"
                    MergeUtils.FillCell(thisCellName, .zip)
                Case "CSZ"
                    MergeUtils.FillCell(thisCellName, .CityStateZip)
                Case "EML"
                    MergeUtils.FillCell(thisCellName, .email)
                Case "PHN"
                    MergeUtils.FillCell(thisCellName, .phone)
                Case "FAX"
                    MergeUtils.FillCell(thisCellName, .fax)
                Case "BBO"
                    MergeUtils.FillCell(thisCellName, .bboNum)
                ' An unrecognised code leaves the cell untouched.
                Case Else

            End Select
        End With
    End Sub
    ''' <summary>
    ''' Fills one document form field from a child record. Most codes copy a property straight
    ''' through. CMCK, GFCK and COMC act only when a condition holds and adapt to the field type,
    ''' while COMM writes a word in every case.
    ''' </summary>
    Private Sub FillChild(ByRef thisField As Field, ByVal field_code As String, ByRef thisChild As BranoBexDB.Divorce.Common.Child)
        With thisChild

            Select Case field_code

                Case "NAME"
                    MergeUtils.FillField(thisField.FormData.Name, .fullName)
                Case "NLFM"
                    MergeUtils.FillField(thisField.FormData.Name, .nameLFM)
                Case "FMIL"
                    MergeUtils.FillField(thisField.FormData.Name, .nameFMIL)
                Case "NLFI"
                    MergeUtils.FillField(thisField.FormData.Name, .nameLFMI)
                Case "FINM"
                    MergeUtils.FillField(thisField.FormData.Name, .firstName)
                Case "MINM"
                    MergeUtils.FillField(thisField.FormData.Name, .middleName)
                Case "LANM"
                    MergeUtils.FillField(thisField.FormData.Name, .lastName)
                Case "AFNA"
                    MergeUtils.FillField(thisField.FormData.Name, .adoptedFullName)
                Case "ADFN"
                    MergeUtils.FillField(thisField.FormData.Name, .adoptedFirstName)
                Case "ADMN"
                    MergeUtils.FillField(thisField.FormData.Name, .adoptedMiddleName)
                Case "ADLN"
                    MergeUtils.FillField(thisField.FormData.Name, .adoptedLastName)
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
                Case "CSZ"
                    MergeUtils.FillField(thisField.FormData.Name, .CityStateZip)
                Case "CITY"
                    MergeUtils.FillField(thisField.FormData.Name, .city)
                Case "STAT"
                    MergeUtils.FillField(thisField.FormData.Name, .state)
                Case "STFU"
                    MergeUtils.FillField(thisField.FormData.Name, .stateFull)
                Case "ZIP"
                    MergeUtils.FillField(thisField.FormData.Name, .zip)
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
                Case "GEND"
                    MergeUtils.FillField(thisField.FormData.Name, .GenderString)
                ' Marks the field only when .gender is the string "1". For any other value,
                ' including "0" or an empty string, nothing is written. For example, gender "1"
                ' sets Value to True on a FormCheckBox field and writes "X" into a text field.
                Case "CMCK"
                    If .gender = "1" Then
                        ' The FieldType test comes before the cast because casting FormData to
                        ' FormCheckBoxData is only valid for checkbox fields. Other field types
                        ' get the text "X" through FillField instead.
                        If thisField.FieldType = GemBox.Document.FieldType.FormCheckBox Then
                            CType(thisField.FormData, FormCheckBoxData).Value = True
                        Else
                            MergeUtils.FillField(thisField.FormData.Name, "X")
                        End If
                    End If
                ' Mirrors CMCK but tests for "0", so for one child at most one of these two codes
                ' marks its field. A gender that is neither "0" nor "1" marks neither field.
                Case "GFCK"
                    If .gender = "0" Then
                        If thisField.FieldType = GemBox.Document.FieldType.FormCheckBox Then
                            CType(thisField.FormData, FormCheckBoxData).Value = True
                        Else
                            MergeUtils.FillField(thisField.FormData.Name, "X")
                        End If
                    End If
                Case "BCIT"
                    MergeUtils.FillField(thisField.FormData.Name, .cityOfBirth)
                Case "BCOT"
                    MergeUtils.FillField(thisField.FormData.Name, .countyOfBirth)
                Case "BSTA"
                    MergeUtils.FillField(thisField.FormData.Name, .stateOfBirth)
                Case "BCON"
                    MergeUtils.FillField(thisField.FormData.Name, .countryOfBirth)
                ' Follows the same tick-or-"X" pattern, driven by the CommonBirth boolean. When
                ' CommonBirth is False, nothing is written.
                Case "COMC"
                    If .CommonBirth Then
                        If thisField.FieldType = GemBox.Document.FieldType.FormCheckBox Then
                            CType(thisField.FormData, FormCheckBoxData).Value = True
                        Else
                            MergeUtils.FillField(thisField.FormData.Name, "X")
                        End If
                    End If
                ' Unlike COMC, this code always writes something: "Yes" when CommonBirth is True
                ' and "No" otherwise.
                Case "COMM"
                    If .CommonBirth Then
                        MergeUtils.FillField(thisField.FormData.Name, "Yes")
                    Else
                        MergeUtils.FillField(thisField.FormData.Name, "No")
                    End If

                ' Codes not listed for children, such as the counsel-only FIRM or BBO, leave the
                ' field unchanged.
                Case Else

            End Select
        End With
    End Sub


End Module
