' Fills one spreadsheet cell with a child's data, as a template's field code asks for it.
' FillChildExcel matches the code against a fixed set of strings and passes the cell name and the
' chosen Child property to FillCell, which does the actual write. The Child is only read here.
Imports System.Math
Imports Microsoft.Office.Interop
Imports DevExpress.Spreadsheet
Imports GemBox.Document
Imports BranoBexDB.Divorce.Common

Partial Module CTFamilyMerge
#Region "Shared Excel Functions"
    ''' <summary>
    ''' Each call handles one cell, so a caller runs it once for each field code in the template.
    ''' thisCellName is passed ByRef but is only handed on to FillCell.
    ''' </summary>
    Private Sub FillChildExcel(ByRef thisCellName As String, ByVal field_code As String, ByRef thisChild As BranoBexDB.Divorce.Common.Child)
        With thisChild
            ' Most codes copy one Child property as it is. A few write a marker instead, and any
            ' code not listed writes nothing.
            Select Case field_code
                Case "NAME"
                    FillCell(thisCellName, .fullName)
                Case "NLFM"
                    FillCell(thisCellName, .nameLFM)
                Case "FMIL"
                    FillCell(thisCellName, .nameFMIL)
                Case "NLFI"
                    FillCell(thisCellName, .nameLFMI)
                Case "FINM"
                    FillCell(thisCellName, .firstName)
                Case "MINM"
                    FillCell(thisCellName, .middleName)
                Case "LANM"
                    FillCell(thisCellName, .lastName)
                Case "AFNA"
                    FillCell(thisCellName, .adoptedFullName)
                Case "ADFN"
                    FillCell(thisCellName, .adoptedFirstName)
                Case "ADMN"
                    FillCell(thisCellName, .adoptedMiddleName)
                Case "ADLN"
                    FillCell(thisCellName, .adoptedLastName)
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
                Case "CSZ"
                    FillCell(thisCellName, .CityStateZip)
                Case "CITY"
                    FillCell(thisCellName, .city)
                Case "STAT"
                    FillCell(thisCellName, .state)
                Case "STFU"
                    FillCell(thisCellName, .stateFull)
                Case "ZIP"
                    FillCell(thisCellName, .zip)
                Case "SSN"
                    FillCell(thisCellName, .ssn)
                ' The birth date can be placed whole or as separate day, month and year codes, so
                ' a template can put each part in its own cell.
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
                Case "GEND"
                    FillCell(thisCellName, .GenderString)
                ' These two codes mark gender boxes. CMCK writes "X" only when gender is the
                ' string "1", and GFCK only when it is "0". Any other gender value, such as an
                ' empty one, marks neither box.
                Case "CMCK"
                    If .gender = "1" Then FillCell(thisCellName, "X")
                Case "GFCK"
                    If .gender = "0" Then FillCell(thisCellName, "X")
                Case "BCIT"
                    FillCell(thisCellName, .cityOfBirth)
                Case "BCOT"
                    FillCell(thisCellName, .countyOfBirth)
                Case "BSTA"
                    FillCell(thisCellName, .stateOfBirth)
                Case "BCON"
                    FillCell(thisCellName, .countryOfBirth)
                ' COMC writes "X" only when CommonBirth is true, so a false value leaves the cell
                ' unchanged. COMM writes "Yes" or "No", so it always fills the cell.
                Case "COMC"
                    If .CommonBirth Then FillCell(thisCellName, "X")
                Case "COMM"
                    If (.CommonBirth = True) Then
                        FillCell(thisCellName, "Yes")
                    Else
                        FillCell(thisCellName, "No")
                    End If
                ' An unknown code leaves the cell as it is and raises no error.
                Case Else
            End Select
        End With
    End Sub
#End Region

End Module
