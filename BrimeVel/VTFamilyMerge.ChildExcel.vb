' Writes one field of a child's record into a spreadsheet cell during a merge. A four-letter field
' code picks which property of the child is used, and MergeUtils.FillCell writes that value into
' the cell named by thisCellName. Most codes copy a property directly. A few codes write a fixed
' mark or a Yes/No answer depending on the child's gender or CommonBirth value.
Imports System.Reflection
Imports DevExpress.Spreadsheet
Imports DevExpress.XtraRichEdit
Imports BranoBexDB.Divorce.Common

Partial Module VTFamilyMerge

    ''' <summary>
    ''' Each code matches at most one Case. A code not listed here falls through the Select without
    ''' calling FillCell, so this method writes nothing to the cell.
    ''' </summary>
    Private Sub FillChildExcel(ByRef thisCellName As String, field_code As String, ByRef thisChild As Child)

        With thisChild

            Select Case field_code

                Case "NAME" : MergeUtils.FillCell(thisCellName, .fullName)
                ' NLFM fills the name in last, first, middle order.
                Case "NLFM" : MergeUtils.FillCell(thisCellName, .nameLFM)
                Case "FMIL" : MergeUtils.FillCell(thisCellName, .nameFMIL)
                Case "NLFI" : MergeUtils.FillCell(thisCellName, .nameLFMI)
                Case "FINM" : MergeUtils.FillCell(thisCellName, .firstName)
                Case "MINM" : MergeUtils.FillCell(thisCellName, .middleName)
                Case "LANM" : MergeUtils.FillCell(thisCellName, .lastName)
                Case "AFNA" : MergeUtils.FillCell(thisCellName, .adoptedFullName)
                Case "ADFN" : MergeUtils.FillCell(thisCellName, .adoptedFirstName)
                Case "ADMN" : MergeUtils.FillCell(thisCellName, .adoptedMiddleName)
                Case "ADLN" : MergeUtils.FillCell(thisCellName, .adoptedLastName)
                Case "DADR" : MergeUtils.FillCell(thisCellName, .AddressString)
                Case "DADB" : MergeUtils.FillCell(thisCellName, .AddressBlock)
                Case "ADR1" : MergeUtils.FillCell(thisCellName, .address1)
                Case "ADR2" : MergeUtils.FillCell(thisCellName, .address2)
                Case "STAD" : MergeUtils.FillCell(thisCellName, .StreetAddress)
                Case "CSZ" : MergeUtils.FillCell(thisCellName, .CityStateZip)
                Case "CITY" : MergeUtils.FillCell(thisCellName, .city)
                Case "STAT" : MergeUtils.FillCell(thisCellName, .state)
                Case "STFU" : MergeUtils.FillCell(thisCellName, .stateFull)
                Case "ZIP" : MergeUtils.FillCell(thisCellName, .zip)
                Case "SSN" : MergeUtils.FillCell(thisCellName, .ssn)
                Case "DOB" : MergeUtils.FillCell(thisCellName, .dob)
                Case "DOBD" : MergeUtils.FillCell(thisCellName, .dob_day)
                Case "DOBM" : MergeUtils.FillCell(thisCellName, .dob_month)
                Case "DOBY" : MergeUtils.FillCell(thisCellName, .dob_year)
                Case "AGE" : MergeUtils.FillCell(thisCellName, .age)
                Case "GEND" : MergeUtils.FillCell(thisCellName, .GenderString)
                ' CMCK writes "X" only when gender is exactly the string "1", and GFCK writes "X"
                ' only when it is exactly "0". Any other gender value, including an empty string,
                ' leaves both cells unfilled, so a template may show neither box marked.
                Case "CMCK" : If .gender = "1" Then MergeUtils.FillCell(thisCellName, "X")
                Case "GFCK" : If .gender = "0" Then MergeUtils.FillCell(thisCellName, "X")
                Case "BCIT" : MergeUtils.FillCell(thisCellName, .cityOfBirth)
                Case "BCOT" : MergeUtils.FillCell(thisCellName, .countyOfBirth)
                Case "BSTA" : MergeUtils.FillCell(thisCellName, .stateOfBirth)
                Case "BCON" : MergeUtils.FillCell(thisCellName, .countryOfBirth)
                ' COMC works like a checkbox: it writes "X" when CommonBirth is True and nothing
                ' otherwise. COMM always writes text, "Yes" for True and "No" for False.
                Case "COMC" : If .CommonBirth Then MergeUtils.FillCell(thisCellName, "X")
                Case "COMM" : If .CommonBirth Then MergeUtils.FillCell(thisCellName, "Yes") Else MergeUtils.FillCell(thisCellName, "No")

            End Select

        End With

    End Sub

End Module
