Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Text
Imports System.Threading

''' <summary>
''' Checks a user name, a 24-character key and a code through a fixed chain of byte tests, then
''' writes LicenseDetails.dat and updates Configuration.ini. The mask fields are Shared, so every
''' instance and call sees the same values. Each Check*Char method reads them and may rewrite them,
''' so the checks only agree when run in the order CheckRegistrationKey uses.
''' </summary>
Public Class RegistrationManager
    ''' <summary>
    ''' Holds the text the first license-file line is built from: a CrDc result, the remaining day
    ''' count as text, or 0 after expiry.
    ''' </summary>
    Private Shared Edition As String = ""
    ''' <summary>
    ''' Set by the three name-versus-key block comparisons and later cleared by the loop after the
    ''' date checks; being Shared, the values outlive the call.
    ''' </summary>
    Private Shared firstBlockValid As Boolean
    Private Shared secondBlockValid As Boolean
    Private Shared thirdBlockValid As Boolean
    Private Shared storedDateFile As String


    ''' <summary>
    ''' Twenty-six letters repeated eight times (208 characters), indexed by a character code when
    ''' padding short names, so code c yields letter number c Mod 26, e.g. 'B' (66) gives index 14,
    ''' 'O'.
    ''' </summary>
    Private Shared paddingAlphabet As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZABCDEFGHIJKLMNOPQRSTUVWXYZABCDEFGHIJKLMNOPQRSTUVWXYZABCDEFGHIJKLMNOPQRSTUVWXYZABCDEFGHIJKLMNOPQRSTUVWXYZABCDEFGHIJKLMNOPQRSTUVWXYZABCDEFGHIJKLMNOPQRSTUVWXYZABCDEFGHIJKLMNOPQRSTUVWXYZ"
    Private Shared unusedText As String = ""

    ''' <summary>
    ''' xorMask and orMask form the state machine for the character checks: CheckFourthChar expects
    ''' 10/14 and leaves 15/21, CheckLastChar and CheckSumChar expect 15/21 and put back 10/14.
    ''' </summary>
    Private Shared xorMask As Decimal = 10
    Private Shared checkValue As Decimal = 0
    Private Shared orMask As Decimal = 14

    ''' <summary>
    ''' Returns True only when every check passes and CreatLicenseFile has been called; each failing
    ''' check shows the same message box and returns False, and any exception thrown on the way is
    ''' caught and reported the same way.
    ''' </summary>
    Public Function CheckRegistrationKey(Txtname As String, TxtKey As String, TxtCode As String) As Boolean

        Dim asciiByteaut() As Byte = {CByte("55"), CByte("255"), CByte("99"), CByte("121")}
        Dim checkByte As Byte
        Dim authBody As String = ""
        Dim status As Boolean = False
        Dim RegMng As New LicenseManager
        Dim CrDc As New CryptDecrypt
        Try
            Dim validkey As Boolean = False
            ' Masks are reset first because an earlier call may have left them at 15/21 after a
            ' partial success, which would make CheckFourthChar reject a valid key.
            xorMask = 10
            orMask = 14
            If String.IsNullOrWhiteSpace(Txtname) = True OrElse String.IsNullOrWhiteSpace(TxtKey) = True OrElse String.IsNullOrWhiteSpace(TxtCode) = True Then
                validkey = False
                MsgBox("Invalid License key", MsgBoxStyle.Exclamation, "Info")
                status = False
                Return status
            End If
            If RegMng.lENnAMEBYmOdeMeThedo(Txtname) = True Then
                If validkey = True Then
                    GoTo keyChecked
                End If
                ' HasValidKeyLength accepts only 24 characters, so indexes 3, 10, 20 and 21 read
                ' below are always in range.
                If HasValidKeyLength(TxtKey) = True Then
                    asciiByteaut = Encoding.ASCII.GetBytes(TxtKey)
                    ' The fourth key character must give 47 under (b Xor 10) Or 14; on success
                    ' CheckFourthChar switches the masks to 15/21, which the last-character check
                    ' needs.
                    checkByte = asciiByteaut(3)
                    If CheckFourthChar(checkByte) = 0 Then
                        validkey = False
                        MsgBox("Invalid License key", MsgBoxStyle.Exclamation, "Info")
                        status = False
                        Return status
                    Else
                        ' The last character is tested with masks 15/21 and must give 85; success
                        ' resets the masks to 10/14.
                        Dim keyLastByte As Byte = asciiByteaut(asciiByteaut.Length - 1)
                        If CheckLastChar(keyLastByte) = 0 Then
                            validkey = False
                            MsgBox("Invalid License key", MsgBoxStyle.Exclamation, "Info")
                            status = False
                            Return status
                        End If
                        validkey = True
                    End If
                Else
                    validkey = False
                    MsgBox("Invalid License key", MsgBoxStyle.Exclamation, "Info")
                    status = False
                    Return status
                End If

keyChecked:
                ' The fourth and eleventh key bytes are summed into a Byte; a sum above 255
                ' overflows on conversion and ends in the Catch as an invalid key.
                Dim tenthByte As Byte = asciiByteaut(10)
                checkByte = Val(checkByte) + Val(tenthByte)
                ' The masks are set back to 15/21 here because CheckLastChar reset them, and
                ' CheckSumChar must see the same values as CheckLastChar.
                xorMask = 10 + 5
                orMask = 14 + 7

                If CheckSumChar(checkByte) = 0 Then
                    validkey = False
                    MsgBox("Invalid License key", MsgBoxStyle.Exclamation, "Info")
                    status = False
                    Return status
                End If

                Dim keyDigits As String = TxtKey.Replace("-", "")

                Dim twentiethByte As Byte = asciiByteaut(20)

                ' Half the sum must equal the code of the 21st key character; for a sum of 100 the
                ' 21st character must have code 50.
                checkByte = Math.Abs(Val(checkByte) / 2 - twentiethByte)

                If checkByte <> 0 Then
                    validkey = False
                    MsgBox("Invalid License key", MsgBoxStyle.Exclamation, "Info")
                    status = False
                    Return status
                End If


                ' lastIndex is taken from the raw name, spaces included, while padding works on
                ' the name with spaces removed.
                Dim lastIndex As Integer = Len(Txtname) - 1
                Dim Username As String = Txtname
                Dim i As Integer
                Username = Username.Replace(" ", "")


                i = 0

                ' Brings the name to exactly 15 characters: short names get letters appended,
                ' chosen by the code of the name's own characters in order, and long names are
                ' trimmed from the end. For "Bob" the first appended letters are 'O' (66 Mod 26 =
                ' 14) and then 'H' (111 Mod 26 = 7). If the count still falls short, the loop
                ' restarts from the raw name.
                Do
                    If lastIndex < 15 Then
                        While lastIndex <> 14
                            Username = Username + paddingAlphabet(Encoding.ASCII.GetBytes(Username(i))(0))
                            lastIndex = Len(Username) - 1
                            i = i + 1
                        End While
                    End If
                    lastIndex = Len(Username) - 1
                    If lastIndex > 14 Then
                        While lastIndex > 14
                            Username = Username.Remove(Username.Length - 1, 1)
                            lastIndex = Len(Username) - 1
                        End While
                        Exit Do
                    ElseIf lastIndex < 14 Then
                        i = 0
                        Username = Txtname
                    ElseIf lastIndex = 14 Then
                        Exit Do
                    End If
                Loop

                ' The 15 name bytes are split into three 5-byte blocks, Edition1, Edition2 and
                ' Edition3, which are compared with the key below.
                Dim nameBytes As Byte() = Encoding.ASCII.GetBytes(Username)
                Dim Edition1 As Byte() = New [Byte](4) {}
                For i = 0 To 4
                    Edition1.SetValue(nameBytes(i), i)
                Next i
                Dim Edition2 As Byte() = New [Byte](4) {}
                Dim j As Integer = 0
                For i = 5 To 9
                    Edition2.SetValue(nameBytes(i), j)
                    j += 1
                Next i
                Dim Edition3 As Byte() = New [Byte](4) {}
                j = 0
                For i = 10 To 14
                    Edition3.SetValue(nameBytes(i), j)
                    j += 1
                Next i


                Dim user_ As String = ""
                For i = 0 To 4
                    user_ = user_ + Hex(Edition1(i)).Substring(1, 1)
                Next i
                user_ = StrReverse(user_)
                Dim user2 As String = ""
                For i = 0 To 4
                    user2 = user2 + Hex(Edition2(i)).Substring(1, 1)
                Next i
                user2 = StrReverse(user2)
                Dim user3 As String = ""
                For i = 0 To 4
                    user3 = user3 + Hex(Edition3(i)).Substring(1, 1)
                Next i
                user3 = StrReverse(user3)


                Dim reconstructUsername As String = user2 & user3 & user_


                j = 0

                ' Hyphens are removed, then the first three and last three characters are dropped;
                ' the next 15 characters form Key1, Key2 and Key3.
                keyDigits = keyDigits.Remove(0, 3)
                keyDigits = keyDigits.Remove(keyDigits.Length - 3, 3)
                Dim digitBytes As Byte() = Encoding.ASCII.GetBytes(keyDigits)
                Dim Key1 As Byte() = New [Byte](4) {}
                For i = 0 To 4
                    Key1.SetValue(digitBytes(i), i)
                Next i
                Dim Key2 As Byte() = New [Byte](4) {}
                For i = 5 To 9
                    Key2.SetValue(digitBytes(i), j)
                    j += 1
                Next i
                Dim Key3 As Byte() = New [Byte](4) {}
                j = 0
                For i = 10 To 14
                    Key3.SetValue(digitBytes(i), j)
                    j += 1
                Next i

                ' Each block is compared crosswise and reversed: the low hex digit of Edition1
                ' byte i is checked against Key3 character 4-i, Edition2 against Key1, and
                ' Edition3 against Key2. For a name byte 'B' (Hex "42") the digit is '2' (code
                ' 50).
                j = 4
                Dim firstHexCode As Decimal
                For i = 0 To 4
                    Dim firstHex = Hex(Edition1(i)).Substring(1, 1)
                    firstHexCode = Encoding.ASCII.GetBytes(firstHex)(0)
                    ' CharsMatch accepts key codes that equal the digit's code or differ from it
                    ' by 5.
                    firstBlockValid = CharsMatch(firstHexCode, Key3(j))
                    If firstBlockValid = False Then
                        firstBlockValid = False
                        validkey = False
                        MsgBox("Invalid License key", MsgBoxStyle.Exclamation, "Info")
                        status = False
                        Return status
                    End If
                    j = j - 1
                Next i

                j = 4

                Dim secondHexCode As Decimal
                For i = 0 To 4
                    Dim secondHex = Hex(Edition2(i)).Substring(1, 1)
                    secondHexCode = Encoding.ASCII.GetBytes(secondHex)(0)
                    secondBlockValid = CharsMatch(secondHexCode, Key1(j))
                    If secondBlockValid = False Then
                        secondBlockValid = False
                        validkey = False
                        MsgBox("Invalid License key", MsgBoxStyle.Exclamation, "Info")
                        status = False
                        Return status
                    End If
                    j = j - 1
                Next i

                j = 4

                Dim thirdHexCode As Decimal
                For i = 0 To 4
                    Dim thirdHex = Hex(Edition3(i)).Substring(1, 1)
                    thirdHexCode = Encoding.ASCII.GetBytes(thirdHex)(0)
                    thirdBlockValid = CharsMatch(thirdHexCode, Key2(j))
                    If thirdBlockValid = False Then
                        thirdBlockValid = False
                        validkey = False
                        MsgBox("Invalid License key", MsgBoxStyle.Exclamation, "Info")
                        status = False
                        Return status
                    End If
                    j = j - 1
                Next i

                Dim strDat As New Date
                Dim availabledate As Boolean
                If firstBlockValid AndAlso secondBlockValid AndAlso thirdBlockValid = True Then
                    availabledate = True
                Else
                    availabledate = False
                End If
                If availabledate = True Then
                    ' Today's short date is produced in the current culture and converted back to
                    ' a Date.
                    strDat = System.DateTime.Today.ToShortDateString
                Else
                    validkey = False
                    MsgBox("Invalid License key", MsgBoxStyle.Exclamation, "Info")
                    status = False
                    Return status
                End If

                ' keyDigits now holds the first hyphen group and hardCodeBurnedKey the fourth; a
                ' key with fewer than four groups throws here and is reported as invalid.
                keyDigits = TxtKey.Split("-"c)(0)
                Dim hardCodeBurnedKey As String = TxtKey.Split("-"c)(3)

                Dim NextDate As Boolean = False

                Dim xdate = keyDigits.Length - 1
                Dim xBurndate = hardCodeBurnedKey.Length - 1

                ' On the first pass, a key whose first and fourth groups are both exactly three
                ' characters long is rejected, since CompareLengths returns 1 only when both
                ' arguments are 2. The second pass always exits, leaving all three block flags
                ' False.
                While True
                    If CompareLengths(xdate, xBurndate) = 0 Then
                        If firstBlockValid = True AndAlso secondBlockValid = True AndAlso thirdBlockValid = True Then
                            validkey = False
                            MsgBox("Invalid License key", MsgBoxStyle.Exclamation, "Info")
                            status = False
                            Return status
                        End If
                    End If
                    firstBlockValid = False
                    secondBlockValid = False
                    If Not (firstBlockValid = True AndAlso secondBlockValid = True OrElse thirdBlockValid = True) Then
                        Exit While
                    End If
                    thirdBlockValid = False
                End While

                Dim expiryBytes As Byte() = Encoding.ASCII.GetBytes(keyDigits)
                Dim burnedBytes As Byte() = Encoding.ASCII.GetBytes(hardCodeBurnedKey)


                If IsNothing(strDat) Then
                    validkey = False
                    MsgBox("Invalid License key", MsgBoxStyle.Exclamation, "Info")
                    status = False
                    Return status
                End If

                Dim expdate_ As String = strDat
                Dim expdatee As String = expdate_.Replace("/", "")

                ' These reads need at least three characters in the first group and two in the
                ' fourth; shorter groups throw and end as invalid.
                Dim by1 As Decimal = ConvertDateToBytes(expiryBytes(1), expiryBytes(2))
                Dim by2 As Decimal = ConvertDateToBytes(burnedBytes(0), burnedBytes(1))


                Dim charPos As Integer = 0
                Dim storedDate As String = ""
                If NextDate = True AndAlso File.Exists(storedDateFile) Then
                    For i = 0 To 8
                        storedDate = storedDate + ChrW(CInt(File.ReadAllText(storedDateFile).Substring(charPos, 2)))
                        charPos = charPos + 2
                    Next i
                    storedDate = storedDate.Replace("F", "/")
                End If

                If storedDate.Length < 8 Then
                    storedDate = "0" + storedDate
                End If



                expiryBytes = Encoding.ASCII.GetBytes(TxtKey)
                ' The expiry day is the code of the last key character minus the code of the
                ' first; a key starting with 'A' (65) and ending in 'Z' (90) gives day 25.
                Dim firstByte As Decimal = expiryBytes(0)
                Dim lastByte As Decimal = expiryBytes(expiryBytes.Length - 1)
                Dim keyDay As Decimal = lastByte - firstByte


                ' The second key character is read as one hex digit to give the month, so 'C'
                ' gives 12; a character that is not a hex digit throws.
                Dim month As String = Convert.ToInt32(CStr(ChrW(expiryBytes(1))), 16)
                Dim keyAlphabet As String = "1234567890ABCDEFGHIJKLMNOPQRSTUVWXYZ"
                Dim hashUsername As String
                hashUsername = RegMng.GetHash(Txtname) & RegMng.GetHash(ChrW(expiryBytes(1)))


                ' Positions of key characters 0 and 21 in keyAlphabet select offsets into TxtCode.
                ' At each offset, two decimal digits form a character code, and the two characters
                ' together give the two-digit year. For example, '3' is at index 2, so TxtCode(2)
                ' and TxtCode(3) = "50" yield "2"; a key character outside keyAlphabet gives index
                ' -1 and throws.
                Dim codeIndex1 As String = keyAlphabet.IndexOf(TxtKey(0))
                Dim codeIndex2 As String = keyAlphabet.IndexOf(TxtKey(21))
                Dim yrCode As String = ChrW(CInt(TxtCode(CInt(codeIndex1)) & TxtCode(codeIndex1 + 1)))
                yrCode = yrCode & ChrW(CInt(TxtCode(CInt(codeIndex2)) & TxtCode(codeIndex2 + 1)))

                ' A year code of 10 selects a fixed Edition value instead of a date.
                If Val(yrCode) = 10 Then
                    Edition = CrDc.Strhjdkspoaiejfhdksnfd("76737069847377693286698283737978")
                Else
                    ' The day/month/20yy string is parsed in the current culture, so a day or
                    ' month out of range throws and is reported as invalid.
                    yrCode = keyDay & "/" & month & "/20" & yrCode
                    Dim eDate As Date = Convert.ToDateTime(yrCode).ToShortDateString()


                    ' eDate reaches GetDaysSince as a string in the current culture, while
                    ' GetDaysSince parses only dd/MM/yyyy; any other form throws into the Catch.
                    Dim TrialTimeRemaining As Decimal = GetDaysSince(eDate)


                    Thread.Sleep(1000)

                    ' A positive result means the expiry date is already past; an expiry ten days
                    ' ahead gives -10, which is stored as "10".
                    If TrialTimeRemaining > 0 Then
                        MsgBox(CrDc.Strhjdkspoaiejfhdksnfd("76736769788369327569893269888073826968"), MsgBoxStyle.Information, "Err")
                        'trial period ended
                        Edition = 0
                        status = False
                        Return status
                    Else
                        Dim myDays As Decimal = Math.Abs(TrialTimeRemaining)
                        Edition = myDays.ToString
                    End If
                End If
                Dim todaysDate As String = Date.Today.ToString("dd/MM/yyyy")
                todaysDate = todaysDate.Replace("/", "F")
                Dim licenseText As String = ""
                ' For a day count, today's date with "/" replaced by "F" is read as one hex
                ' number. Each hex digit of the result is then written as its decimal ASCII code,
                ' so 'F' becomes "70" and any leading zero is lost.
                If IsNumeric(Edition) = True Then
                    For Each hexChar As String In Hex("&H" & todaysDate)
                        licenseText &= Encoding.ASCII.GetBytes(hexChar)(0)
                    Next
                ElseIf Edition = "0" Then
                    Edition = 0
                Else
                    licenseText = CrDc.Lkpdrstubxgjkdsjr(Edition)
                End If


                ' Line order matters to CreatLicenseFile: edition data, key, code, name, joined by
                ' CR LF, with the name always the fourth line.
                licenseText = licenseText & vbNewLine & CrDc.Lkpdrstubxgjkdsjr(TxtKey)
                licenseText = licenseText & vbNewLine & CrDc.Lkpdrstubxgjkdsjr(TxtCode)
                licenseText = licenseText & vbNewLine & CrDc.Lkpdrstubxgjkdsjr(Txtname)
                CreatLicenseFile(licenseText)
            Else
                validkey = False
                MsgBox("Invalid License key", MsgBoxStyle.Exclamation, "Info")
                status = False
                Return status
            End If
        Catch ex As Exception
            MsgBox("Invalid License key", MsgBoxStyle.Exclamation, "Info")
            status = False
            Return status
        End Try
        ' Also reached when the user declines to overwrite an existing license file or when
        ' CreatLicenseFile hits an error, because that method returns nothing and swallows its
        ' exceptions.
        Return True
    End Function

    ''' <summary>
    ''' Returns the absolute difference of the two codes only when both are digits (48-57) or
    ''' capital letters (65-90). Codes below 48 or from 58 to 64 return 0, and codes above 90 fall
    ''' through to the default 0. For example, '7' (55) and 'A' (65) give 10.
    ''' </summary>
    Private Shared Function ConvertDateToBytes(ByVal firstCode As Decimal, ByVal secondCode As Decimal) As Decimal
        Select Case (firstCode)
            Case 0
                Return 0
            Case 1
                Return 0
            Case 2 To 47
                Return 0
            Case 58 To 64
                Return 0
            Case 48 To 90
                Select Case (secondCode)
                    Case 0
                        Return 0
                    Case 1
                        Return 0
                    Case 2 To 47
                        Return 0
                    Case 58 To 64
                        Return 0
                    Case 48 To 90
                        Return Math.Abs(firstCode - secondCode)
                End Select
        End Select
    End Function

    Private Shared Function ReturnFalse() As Boolean
        Return False
    End Function

    Private Shared Function ReturnTrue() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Codes that are equal or differ by 5 match; a difference of 1 or 21, or any other value,
    ''' falls through to the default False.
    ''' </summary>
    Private Shared Function CharsMatch(ByVal nameCode As Decimal, ByVal keyCode As Byte) As Boolean
        Dim au As Double = Math.Abs(Val(nameCode) - Val(keyCode))
        Select Case au
            Case 0
                Return True
            Case 1
                Return False
            Case 5
                Return True
            Case 21
                Return False
        End Select
    End Function
    ''' <summary>
    ''' Same test as CheckLastChar; the caller must set the masks to 15/21 first, and success
    ''' restores 10/14.
    ''' </summary>
    Private Shared Function CheckSumChar(sumByte As Byte) As Integer
        checkValue = (Val(sumByte) Xor xorMask) Or orMask
        Select Case checkValue
            Case 85
                xorMask = 10
                orMask = 14
                Return 1
            Case Else
                Return 0
        End Select
    End Function
    Private Shared Function CheckLastChar(lastChar As Byte) As Integer
        checkValue = (Val(lastChar) Xor xorMask) Or orMask
        Select Case checkValue
            Case 85
                xorMask = 10
                orMask = 14
                Return 1
            Case Else
                Return 0
        End Select
    End Function

    Private Shared Function CompareLengths(firstLength As String, secondLength As String) As Integer
        Dim compared As Double

        compared = Val(firstLength)
        Select Case compared
            Case 0
                Return 0
            Case 1
                Return 0
            Case 2
            Case Is > 2
                Return 0
        End Select

        compared = Val(secondLength)

        Select Case compared
            Case 0
                Return 0
            Case 1
                Return 0
            Case 2
            Case Is > 2
                Return 0
        End Select

        compared = Val(secondLength) - Val(firstLength)
        Select Case compared
            Case 0
                Return 1
            Case 1
                Return 0
            Case 2
                Return 0
            Case Is > 2
                Return 0
        End Select
        Return 0
    End Function

    ''' <summary>
    ''' Only a result of 47 passes, and passing moves the masks to 15/21; a failure leaves them
    ''' unchanged.
    ''' </summary>
    Private Shared Function CheckFourthChar(fourthChar As Byte) As Integer
        checkValue = (Val(fourthChar) Xor xorMask) Or orMask
        Select Case checkValue
            Case 47
                xorMask = 10 + 5
                orMask = 14 + 7
                Return 1
            Case Else
                Return 0
        End Select
    End Function

    ''' <summary>
    ''' Only a length of 24 passes: 24 Xor 10 = 18, and 18 Or 10 = 26, while any other length fails
    ''' the first test.
    ''' </summary>
    Private Shared Function HasValidKeyLength(key As String) As Boolean
        Dim baseValue As Decimal = 10
        Dim keyLength As Integer
        Dim unusedValue As Decimal
        Dim emptyValue As Decimal
        Dim stepValue As Decimal = 10
        keyLength = key.Length
        Dim limitValue As Decimal = 85


        If (keyLength Xor 10) <> 18 Then
            Return False
        End If
        Dim maskedLength As Decimal = keyLength Xor 10
        If (maskedLength Or 10) <> 26 Then
            Return False
        End If
        Return True
    End Function


    ''' <summary>
    ''' Returns today minus startDate in whole days, positive when startDate is in the past. Today
    ''' is taken through its current-culture short date string.
    ''' </summary>
    Private Shared Function GetDaysSince(startDate As String) As Decimal
        Dim InitialDate As DateTime = DateTime.ParseExact(startDate, "dd/MM/yyyy", DateTimeFormatInfo.InvariantInfo)

        Dim CurrentDate As Date = Date.Today.ToShortDateString
        Dim TimeRemaining As TimeSpan = CurrentDate.Subtract(InitialDate)
        Dim DaysRemaining As TimeSpan = CurrentDate - InitialDate
        Dim TotalDays As String = (CurrentDate - InitialDate).TotalDays.ToString
        Return TotalDays.ToString
    End Function

    ''' <summary>
    ''' Both files sit next to the executing assembly. If a license file already exists and the user
    ''' answers No, nothing is written. Errors, including a missing Configuration.ini, are swallowed
    ''' after the license file may already have been written.
    ''' </summary>
    Private Shared Sub CreatLicenseFile(LicenseDetails_ As String)
        Dim licenseFile As String = Path.Combine(Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location), "LicenseDetails.dat")
        Dim configFile As String = Path.Combine(Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location), "Configuration.ini")
        Dim Cr As New CryptDecrypt
        Try

            If File.Exists(licenseFile) = True Then
                If MsgBox("Do you want update your license details ?", MsgBoxStyle.YesNo, "INFO") = MsgBoxResult.Yes Then
                    File.Delete(licenseFile)
                Else
                    Exit Sub
                End If
            End If
            File.WriteAllText(licenseFile, LicenseDetails_)
            Dim lines = File.ReadAllLines(configFile)
            ' Every line whose key before "=" is "username" is replaced, and the whole file is
            ' rewritten after each replacement.
            For i = 0 To lines.Length - 1
                If CStr(lines(i).Split("="c)(0)) = "username" Then
                    ' Splitting on CR leaves the name as element 3 with the LF from vbNewLine in
                    ' front, which Remove(0, 1) drops before the CrDc call.
                    lines(i) = "username=" & Cr.Strhjdkspoaiejfhdksnfd(CStr(LicenseDetails_.Split(ChrW(13))(3).Remove(0, 1)))
                    File.WriteAllLines(configFile, lines)
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
End Class
