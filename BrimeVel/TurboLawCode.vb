Imports Microsoft.VisualBasic

Module TurboLawCode
    'Security Numbers
    '----------------
    Private Const yCode As Int16 = 6328
    Private Const mCode As Int16 = 91
    Private Const dCode As Int16 = 13
    Private Const cCode As Int16 = 3915
    Private Const tCode As Int16 = 8427

    ''' <summary>
    ''' Creates a registration code.
    ''' </summary>
    ''' <param name="expireY">The expire year.</param>
    ''' <param name="expireM">The expire month.</param>
    ''' <param name="expireD">The expire day.</param>
    ''' <param name="userKey">The user's serial number, without a dash.</param>
    ''' <param name="isTrial">True to create a trial code.</param>
    ''' <returns>The registration code, or an error message.</returns>
    Friend Function createCode(ByVal expireY As String, ByVal expireM As String, ByVal expireD As String, ByVal userKey As String, Optional ByVal isTrial As Boolean = False) As String

        Try
            Dim sCode1 As String = String.Empty
            Dim sCode2 As String = String.Empty
            Dim sCode3 As String = String.Empty
            Dim sCode4 As String = String.Empty
            Dim fullCode As String = String.Empty
            Dim Randomizer As New Random
            Dim errCount As Int16 = 0
            Dim orgMonth As String = String.Empty
            Dim orgDay As String = String.Empty

            'Year: Convert the year from the expireY value
            sCode1 = CInt(expireY) Xor yCode
            'Month: Convert the month (add on leading zero)
            sCode2 = Trim(expireM)
            'Day: 
            sCode3 = Trim(expireD)
            'User Key
            If Not IsNothing(isTrial) And isTrial = True Then
                sCode4 = CInt(userKey) Xor tCode
            ElseIf Not IsNothing(isTrial) And isTrial = False Then
                sCode4 = CInt(userKey) Xor cCode
            ElseIf IsNothing(isTrial) Then
                sCode4 = CInt(userKey) Xor cCode
            End If


            'Add leading zero to month and day if necessary
            If Len(sCode2) = 1 Then sCode2 = "0" & sCode2
            If Len(sCode3) = 1 Then sCode3 = "0" & sCode3

            'Keep track of the original month and day
            orgMonth = sCode2
            orgDay = sCode3

            'encode month and day
            sCode2 = encodeNum(sCode2, mCode)
            sCode3 = encodeNum(sCode3, dCode)

            'Convert to hex
            sCode1 = Hex(CLng(sCode1))
            sCode2 = Hex(CLng(sCode2))
            sCode3 = Hex(CLng(sCode3))

            'clean up
            If Len(sCode2) = 1 Then sCode2 = "0" & sCode2
            If Len(sCode3) = 1 Then sCode3 = "0" & sCode3

            'Add leading zeroes to resulting hex codes
            Do While Len(sCode1) < 4
                sCode1 = "0" & sCode1
            Loop

            'To help keep the random codes buried deeply on the code so as not to reveal the real code easily, add additional random numbers to the beginning if necessary.
            Do While Len(sCode2) < 4
                sCode2 = Randomizer.Next(0, 9).ToString & sCode2
                If Len(sCode2) > 4 Then sCode2 = Microsoft.VisualBasic.Right(sCode2, 4)
            Loop
            Do While Len(sCode3) < 4
                sCode3 = Randomizer.Next(0, 9).ToString & sCode3
                If Len(sCode3) > 4 Then sCode3 = Microsoft.VisualBasic.Right(sCode3, 4)
            Loop
            Do While Len(sCode4) < 6
                sCode4 = "0" & sCode4  'for the user key, leading zeros are necessary
            Loop

            If Len(sCode1) <> 4 Then errCount += 1 : Throw New ApplicationException("Error! Number 1 (" & sCode1 & ") is not valid! - Possible Calculation Error")
            If Len(sCode2) <> 4 Then errCount += 1 : Throw New ApplicationException("Error! Number 2 (" & sCode2 & ", originally " & orgMonth & ") is not valid! - Possible Calculation Error")
            If Len(sCode3) <> 4 Then errCount += 1 : Throw New ApplicationException("Error! Number 3 (" & sCode3 & ", originally " & orgDay & ") is not valid! - Possible Calculation Error")
            If Len(sCode4) <> 6 Then errCount += 1 : Throw New ApplicationException("Error! Number 4 (" & sCode4 & ") is not valid! - Possible Calculation Error")

            fullCode = sCode1 & "-" & sCode2 & "-" & sCode3 & "-" & sCode4

            If errCount = 0 Then
                'check for success of conversion back to regular numbers
                If verifyCode(fullCode, CInt(userKey)) = True Then
                    Return fullCode
                Else
                    Return "Code failed verification."
                End If
            Else
                Return "Calculation Error!"
            End If

        Catch ex As Exception

            Throw
        End Try

    End Function

    ''' <summary>
    ''' Creates the key.
    ''' </summary>
    ''' <returns>Text String</returns>
    Friend Function createKey() As String
        Dim Randomizer As New Random
        Dim myKey As String = String.Empty
        Do While myKey.Length < 5
            myKey += Randomizer.Next(0, 9).ToString
        Loop
        Return myKey
    End Function

    ''' <summary>
    ''' Returns boolean indicating whether the registration code is valid
    ''' </summary>
    ''' <param name="myCode">The subject registration code.</param>
    ''' <param name="myKey">The user key.</param>
    ''' <returns>True when the code is valid.</returns>
    Friend Function verifyCode(ByVal myCode As String, ByVal myKey As Integer) As Boolean
        '-- Test for Normal or Trial Code
        If Not ((CInt(Microsoft.VisualBasic.Right(myCode, 6)) Xor cCode) = myKey Or (CInt(Microsoft.VisualBasic.Right(myCode, 6)) Xor tCode) = myKey) Then Return False
        '-- The user key matches; now check the encoded date
        'extract year
        Dim tMonth As String = CInt("&H" & Microsoft.VisualBasic.Left(myCode, 4))
        tMonth = CInt(tMonth) Xor yCode
        If Microsoft.VisualBasic.Len(tMonth) > 4 Or Microsoft.VisualBasic.Len(tMonth) < 4 Then Return False
        If CShort(tMonth) < 2000 Then Return False
        'extract month of year
        Dim tDay As String = Microsoft.VisualBasic.Mid(myCode, 6, 4)
        tDay = CInt("&H" & Microsoft.VisualBasic.Right(tDay, 2))
        tDay = decodeNum(tDay, mCode)
        If Microsoft.VisualBasic.Len(tDay) > 2 Then Return False
        If CShort(tDay) > 12 Or CShort(tDay) = 0 Then Return False

        'extract day of month
        Dim tYear As String = Microsoft.VisualBasic.Mid(myCode, 11, 4)
        tYear = CInt("&H" & Microsoft.VisualBasic.Right(tYear, 2))
        tYear = decodeNum(tYear, dCode)
        If Microsoft.VisualBasic.Len(tYear) > 2 Then Return False
        If CShort(tYear) > 31 Or CShort(tYear) = 0 Then Return False

        'passed all the tests?
        Return True

    End Function

    ''' <summary>
    ''' Returns the code type ("Normal", "Trial" or "Invalid")
    ''' </summary>
    ''' <param name="myCode">The subject registration code.</param>
    ''' <param name="myKey">The user key.</param>
    Friend Function codeType(ByVal myCode As String, ByVal myKey As Integer) As String
        If (CInt(Microsoft.VisualBasic.Right(myCode, 6)) Xor cCode) = myKey Then
            Return "Normal"
        ElseIf (CInt(Microsoft.VisualBasic.Right(myCode, 6)) Xor tCode) = myKey Then
            Return "Trial"
        Else
            Return "Invalid"
        End If
    End Function

    ''' <summary>
    ''' Extracts the date from the code.
    ''' </summary>
    ''' <param name="myCode">My code.</param>
    ''' <returns>Date</returns>
    Friend Function extractDateFromCode(ByVal myCode As String) As Date
        Dim mm, dd, yy, ddd As String
        Try
            'extract year
            yy = CInt("&H" & Microsoft.VisualBasic.Left(myCode, 4))
            yy = CInt(yy) Xor yCode

            'extract month of year
            dd = Microsoft.VisualBasic.Mid(myCode, 6, 4)
            dd = CInt("&H" & Microsoft.VisualBasic.Right(dd, 2))
            dd = decodeNum(dd, mCode)

            'extract day of month
            mm = Microsoft.VisualBasic.Mid(myCode, 11, 4)
            mm = CInt("&H" & Microsoft.VisualBasic.Right(mm, 2))
            mm = decodeNum(mm, dCode)

            ddd = dd & "/" & mm & "/" & yy

        Catch ex As Exception
            ddd = CDate(DateAdd(DateInterval.Day, -1, Date.Today))
        End Try

        Return Date.Parse(ddd)
    End Function

    ''' <summary>
    ''' Encodes the num.
    ''' </summary>
    ''' <param name="myNum">My Num.</param>
    ''' <param name="myCode">My code.</param>
    ''' <returns>Text String</returns>
    Friend Function encodeNum(ByVal myNum As String, ByVal myCode As Integer) As String

        myNum = CInt(myNum) Xor myCode
        If Microsoft.VisualBasic.Len(myNum) = 1 Then myNum = "0" & myNum

        Return (myNum)
    End Function

    ''' <summary>
    ''' Decodes the num.
    ''' </summary>
    ''' <param name="myNum">My Num.</param>
    ''' <param name="myCode">My code.</param>
    ''' <returns>Text String</returns>
    Friend Function decodeNum(ByVal myNum As String, ByVal myCode As Integer) As String

        If Microsoft.VisualBasic.Left(myNum, 1) = "0" Then myNum = Microsoft.VisualBasic.Right(myNum, 1)
        myNum = CInt(myNum) Xor myCode

        Return (myNum)
    End Function

End Module
