' Writes one property of a child into one named spreadsheet cell, chosen by a short field code.
' FillChildExcel takes the target cell name, the code and the child, and a single Select Case maps
' each code to a property or to a fixed mark, which it passes to FillCell. Codes with no matching
' case write nothing.
Imports BranoBexDB.Divorce.Common

Module SCFamilyMerge
    ''' <summary>
    ''' The code match is an exact string comparison, so a code such as "name" or "NAME " with a
    ''' trailing space reaches Case Else and leaves the cell untouched.
    ''' </summary>
    Private Sub FillChildExcel(ByRef thisCellName As String, field_code As String, ByRef thisChild As Child)
        With thisChild
            Select Case field_code
                Case "NAME" : FillCell(thisCellName, .fullName)
                Case "NLFM" : FillCell(thisCellName, .nameLFM)
                Case "FMIL" : FillCell(thisCellName, .nameFMIL)
                Case "NLFI" : FillCell(thisCellName, .nameLFMI)
                Case "FINM" : FillCell(thisCellName, .firstName)
                Case "MINM" : FillCell(thisCellName, .middleName)
                Case "LANM" : FillCell(thisCellName, .lastName)
                Case "AFNA" : FillCell(thisCellName, .adoptedFullName)
                Case "ADFN" : FillCell(thisCellName, .adoptedFirstName)
                Case "ADMN" : FillCell(thisCellName, .adoptedMiddleName)
                Case "ADLN" : FillCell(thisCellName, .adoptedLastName)
                '************************************************************
                '  (40)-(44) relative to child passed in
                Case "DADR" : FillCell(thisCellName, .AddressString)
                Case "DADB" : FillCell(thisCellName, .AddressBlock)
                Case "ADR1" : FillCell(thisCellName, .address1)
                Case "ADR2" : FillCell(thisCellName, .address2)
                Case "STAD" : FillCell(thisCellName, .StreetAddress)
                '************************************************************
                Case "CSZ" : FillCell(thisCellName, .CityStateZip)
                Case "CITY" : FillCell(thisCellName, .city)
                Case "STAT" : FillCell(thisCellName, .state)
                Case "STFU" : FillCell(thisCellName, .stateFull)
                Case "ZIP" : FillCell(thisCellName, .zip)
                Case "SSN" : FillCell(thisCellName, .ssn)
                Case "DOB" : FillCell(thisCellName, .dob)
                ' Day, month and year of the birth date are separate codes, so a template can put
                ' each part in its own cell next to the whole date from DOB.
                Case "DOBD" : FillCell(thisCellName, .dob_day)
                Case "DOBM" : FillCell(thisCellName, .dob_month)
                Case "DOBY" : FillCell(thisCellName, .dob_year)
                Case "AGE" : FillCell(thisCellName, .age)
                Case "GEND" : FillCell(thisCellName, .GenderString)
                ' CMCK and GFCK act as a pair of tick boxes. A gender of "1" marks only CMCK and
                ' "0" marks only GFCK, while any other value, such as an empty string, leaves both
                ' cells blank.
                Case "CMCK" : If thisChild.gender = "1" Then FillCell(thisCellName, "X")
                Case "GFCK" : If thisChild.gender = "0" Then FillCell(thisCellName, "X")
                Case "BCIT" : FillCell(thisCellName, .cityOfBirth)
                Case "BCOT" : FillCell(thisCellName, .countyOfBirth)
                Case "BSTA" : FillCell(thisCellName, .stateOfBirth)
                Case "BCON" : FillCell(thisCellName, .countryOfBirth)
                Case "COMC" : If .CommonBirth Then FillCell(thisCellName, "X")
                ' Unlike COMC, which writes only when CommonBirth is true, COMM always fills its
                ' cell with either "Yes" or "No".
                Case "COMM" : If .CommonBirth Then FillCell(thisCellName, "Yes") Else FillCell(thisCellName, "No")
                ' Unrecognised codes fall through here and do nothing, with no error raised.
                Case Else
            End Select
        End With
    End Sub
End Module
