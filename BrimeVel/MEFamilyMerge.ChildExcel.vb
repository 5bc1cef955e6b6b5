' Writes one attribute of a child into one named spreadsheet cell, chosen by a short field code.
' FillChildExcel is called once per cell with that cell's code, and each matching branch reads a
' single Child member and hands it to FillCell. Checkbox codes write a mark only when their
' condition holds. A code with no branch writes nothing, so the cell keeps whatever it held.
Imports DevExpress.XtraEditors
Imports LEAP.Analytics.Google
Imports BranoBexDB
Imports BranoBexDB.Divorce.Common

Partial Module MEFamilyMerge
#Region "Child"
    ''' <summary>
    ''' Only one Case runs per call, and the With block lets every branch read thisChild's members
    ''' directly.
    ''' </summary>
    Private Sub FillChildExcel(ByRef thisCellName As String, ByVal field_code As String, ByRef thisChild As Child)
        With thisChild
            Select Case field_code
                ''NAME
                Case "NAME" : FillCell(thisCellName, .fullName)
                ' NLFM fills the name in last, first, middle order.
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

                ''ADDRESS
                Case "DADR" : FillCell(thisCellName, .AddressString)
                Case "DADB" : FillCell(thisCellName, .AddressBlock)
                Case "ADR1" : FillCell(thisCellName, .address1)
                Case "ADR2" : FillCell(thisCellName, .address2)
                Case "STAD" : FillCell(thisCellName, .StreetAddress)
                Case "CSZ" : FillCell(thisCellName, .CityStateZip)
                Case "CITY" : FillCell(thisCellName, .city)
                Case "STAT" : FillCell(thisCellName, .state)
                Case "STFU" : FillCell(thisCellName, .stateFull)
                Case "ZIP" : FillCell(thisCellName, .zip)

                ''SSN / DOB / AGE /GENDER
                Case "SSN" : FillCell(thisCellName, .ssn)
                ' DOB writes the whole dob member, while DOBD, DOBM and DOBY place the dob_day,
                ' dob_month and dob_year members in separate cells.
                Case "DOB" : FillCell(thisCellName, .dob)
                Case "DOBD" : FillCell(thisCellName, .dob_day)
                Case "DOBM" : FillCell(thisCellName, .dob_month)
                Case "DOBY" : FillCell(thisCellName, .dob_year)
                Case "AGE" : FillCell(thisCellName, .age)
                Case "GEND" : FillCell(thisCellName, .GenderString)
                ' CMCK and GFCK act as a pair of checkboxes on the raw gender value: "1" marks
                ' CMCK and "0" marks GFCK. Any other value, including empty, marks neither and
                ' leaves both cells as they were.
                Case "CMCK" : If .gender = "1" Then FillCell(thisCellName, "X")
                Case "GFCK" : If .gender = "0" Then FillCell(thisCellName, "X")

                ''BIRTH
                Case "BCIT" : FillCell(thisCellName, .cityOfBirth)
                Case "BCOT" : FillCell(thisCellName, .countyOfBirth)
                Case "BSTA" : FillCell(thisCellName, .stateOfBirth)
                Case "BCON" : FillCell(thisCellName, .countryOfBirth)
                ' COMC leaves the cell untouched when CommonBirth is False, whereas COMM always
                ' writes, giving "Yes" or "No".
                Case "COMC" : If .CommonBirth Then FillCell(thisCellName, "X")
                Case "COMM" : If .CommonBirth Then FillCell(thisCellName, "Yes") Else FillCell(thisCellName, "No")

            End Select
        End With
    End Sub

#End Region

End Module
