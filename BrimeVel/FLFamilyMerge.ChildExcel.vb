' Writes one child's data into one spreadsheet cell for a merge. FillChildExcel matches the field
' code to a property of the Child record, or to a fixed mark, and passes that value with the cell
' name to MergeUtils.FillCell. It keeps no state between calls, so the caller can fill cells one
' at a time in any order.
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native
Imports BranoBexDB
Partial Module FLFamilyMerge

    ''' <summary>
    ''' A code that matches no Case makes no call and raises no error, so an unknown or misspelled
    ''' code leaves its cell untouched. Child members are read only inside a matched Case, so a
    ''' Nothing child fails only when its code matches.
    ''' </summary>
    Private Sub FillChildExcel(ByRef thisCellName As String, ByVal field_code As String, ByRef thisChild As BranoBexDB.Divorce.Common.Child)
        With thisChild
            Select Case field_code
                Case "NAME"
                    ' The name codes each pass a name string that the Child already builds. This
                    ' sub does no formatting itself, so to change how a name looks you change the
                    ' Child property, not this sub.
                    Call MergeUtils.FillCell(thisCellName, .fullName)

                Case "NLFM" 'Last name, first name middle name
                    Call MergeUtils.FillCell(thisCellName, .nameLFM)

                Case "FMIL" 'First Middle Initial Last name for Children
                    Call MergeUtils.FillCell(thisCellName, .nameFMIL)

                Case "NLFI" 'Last name, First Middle Initial for Children
                    Call MergeUtils.FillCell(thisCellName, .nameLFMI)

                Case "FINM"
                    Call MergeUtils.FillCell(thisCellName, .firstName)

                Case "MINM"
                    Call MergeUtils.FillCell(thisCellName, .middleName)

                Case "LANM"
                    Call MergeUtils.FillCell(thisCellName, .lastName)

                ' The adopted-name codes match the birth-name codes one for one, each reading the
                ' matching adopted property.
                Case "AFNA"
                    Call MergeUtils.FillCell(thisCellName, .adoptedFullName)

                Case "ADFN"
                    Call MergeUtils.FillCell(thisCellName, .adoptedFirstName)

                Case "ADMN"
                    Call MergeUtils.FillCell(thisCellName, .adoptedMiddleName)

                Case "ADLN"
                    Call MergeUtils.FillCell(thisCellName, .adoptedLastName)

                ' The address codes give either a combined form (AddressString, AddressBlock,
                ' StreetAddress, CityStateZip) or a single part, so a template can use either
                ' style.
                Case "DADR" 'Is this ever used?
                    Call MergeUtils.FillCell(thisCellName, .AddressString)

                Case "DADB" 'Are these ever used?
                    Call MergeUtils.FillCell(thisCellName, .AddressBlock)

                Case "ADR1"
                    Call MergeUtils.FillCell(thisCellName, .address1)

                Case "ADR2"
                    Call MergeUtils.FillCell(thisCellName, .address2)

                Case "STAD"
                    Call MergeUtils.FillCell(thisCellName, .StreetAddress)

                Case "CSZ"
                    Call MergeUtils.FillCell(thisCellName, .CityStateZip)

                Case "CITY"
                    Call MergeUtils.FillCell(thisCellName, .city)

                Case "STAT"
                    Call MergeUtils.FillCell(thisCellName, .state)

                Case "STFU"
                    Call MergeUtils.FillCell(thisCellName, .stateFull)

                Case "ZIP"
                    Call MergeUtils.FillCell(thisCellName, .zip)

                Case "SSN"
                    Call MergeUtils.FillCell(thisCellName, .ssn)

                ' DOB and its day, month and year parts are passed just as the Child exposes them,
                ' with no conversion here.
                Case "DOB"
                    Call MergeUtils.FillCell(thisCellName, .dob)

                Case "DOBD"
                    Call MergeUtils.FillCell(thisCellName, .dob_day)

                Case "DOBM"
                    Call MergeUtils.FillCell(thisCellName, .dob_month)

                Case "DOBY"
                    Call MergeUtils.FillCell(thisCellName, .dob_year)

                Case "AGE"
                    Call MergeUtils.FillCell(thisCellName, .age)

                Case "GEND"
                    Call MergeUtils.FillCell(thisCellName, .GenderString)

                ' A checkbox code writes "X" only when its test is true and does nothing
                ' otherwise. For example, gender "1" marks CMCK and leaves GFCK blank, and any
                ' value other than "1" or "0" leaves both blank.
                Case "CMCK" 'checkbox
                    If .gender = "1" Then
                        Call MergeUtils.FillCell(thisCellName, "X")
                    End If
                Case "GFCK" 'checkbox
                    If .gender = "0" Then
                        Call MergeUtils.FillCell(thisCellName, "X")
                    End If

                'Other (this is about the child's birth)
                Case "BCIT" '       CITY 
                    Call MergeUtils.FillCell(thisCellName, .cityOfBirth)
                Case "BCOT" '       COUNTY or town
                    Call MergeUtils.FillCell(thisCellName, .countyOfBirth)
                Case "BSTA" '       STATE
                    Call MergeUtils.FillCell(thisCellName, .stateOfBirth)
                Case "BCON" '       COUNTRY
                    Call MergeUtils.FillCell(thisCellName, .countryOfBirth)
                ' COMC and COMM read the same CommonBirth flag but act differently when it is
                ' False. COMC writes nothing and leaves the cell blank, while COMM writes "No".
                Case "COMC" '   Cause this is a checkbox to see if their birthplace place is the common birth place
                    If .CommonBirth Then
                        Call MergeUtils.FillCell(thisCellName, "X")
                    End If
                Case "COMM" '   This is the common birthplace Yes or No 
                    If .CommonBirth Then
                        Call MergeUtils.FillCell(thisCellName, "Yes")
                    Else
                        Call MergeUtils.FillCell(thisCellName, "No")
                    End If

            End Select
        End With
    End Sub
End Module
