Imports System.IO
Imports System.Globalization
Imports System.Security.Cryptography
Imports System.Text
Imports System.Reflection

''' <summary>
''' Validates a license file and returns the name, Edition and expiry text it yields.
''' CheckLicenseFile decodes the code, hash and name lines with CryptDecrypt, then tests the code's
''' length and fixed characters with bitmask helpers. Those helpers read and rewrite the Shared
''' xorKey and orMask, so they must run in the order the method calls them. It then pads the name to
''' 15 letters and compares the low hex digit of each name byte with the middle code characters in
''' reversed five-character blocks. Last, it builds an expiry date from code characters and the hash
''' line, or stores a fixed decoded value; any failed check or exception gives Nothing.
''' </summary>
Public Class LicenseManager

    ''' <summary>
    ''' Returns True only when the two codes differ by exactly 0 or 5; every other difference,
    ''' including 1 and 21, gives False. Digit code 49 matches 44, 49 or 54.
    ''' </summary>
    Private Shared Function IsMatchingDigit(value As Decimal, expected As Byte) As Boolean
        Select Case Math.Abs(Val(value) - Val(expected))
            Case 0
                Return True
            Case 1
                Return False
            Case 5
                Return True
            Case 21
                Return False
            Case Else
        End Select
        Return False
    End Function
    ''' <summary>
    ''' Results of the three block comparisons; being Shared, they outlive the call, and the segment
    ''' loop in CheckLicenseFile clears them.
    ''' </summary>
    Private Shared firstBlockValid As Boolean, secondBlockValid As Boolean, thirdBlockValid As Boolean
    ''' <summary>
    ''' Passes when (value Xor xorKey) Or orMask equals &amp;H55, then restores the keys to 10 and
    ''' 14; the caller sets 15 and 21 just before. With those keys a sum of 90 passes: 90 Xor 15 is
    ''' 85, and 85 Or 21 stays 85.
    ''' </summary>
    Private Shared Function CheckCharacterSum(value As Byte) As Integer
        maskedValue = (Val((value)) Xor xorKey) Or orMask
        If maskedValue = &H55 Then
            xorKey = &HA
            orMask = &HE
            Return 1
        Else

            Return 0

        End If
    End Function
    ''' <summary>
    ''' Same test as CheckCharacterSum, using the keys 15 and 21 left by CheckFourthCharacter; 'J'
    ''' (74) passes, as 74 Xor 15 is 69 and 69 Or 21 is 85. On success the keys go back to 10 and
    ''' 14.
    ''' </summary>
    Private Shared Function CheckLastCharacter(value As Byte) As Integer
        maskedValue = (Val((value)) Xor xorKey) Or orMask
        If maskedValue = &H55 Then
            xorKey = &HA
            orMask = &HE
            Return 1
        Else

            Return 0

        End If
    End Function
    ''' <summary>
    ''' Returns 1 only when both values are equal and each is 2 or below zero; 0, 1 or anything
    ''' above 2 in either gives 0. The caller passes last indexes, so 2 means a three-character
    ''' segment.
    ''' </summary>
    Private Shared Function CompareSegmentLengths(firstLength As String, secondLength As String) As Integer
        Select Case Val(firstLength)
            Case 0
                Return 0
            Case 1
                Return 0
            Case 2
            Case Is > 2
                Return 0
        End Select
        Select Case Val(secondLength)
            Case 0
                Return 0
            Case 1
                Return 0
            Case 2
            Case Is > 2
                Return 0
        End Select

        Select Case Val(secondLength) - Val(firstLength)
            Case 0
                Return 1
            Case 1
                Return 0
            Case 2
                Return 0
            Case Is > 2
                Return 0
        End Select
    End Function
    ''' <summary>
    ''' Accepts only a 24-character code: 24 Xor 10 is 18 (&amp;H12), the only length passing the
    ''' first test, and 18 Or 10 is 26 (&amp;H1A).
    ''' </summary>
    Private Shared Function HasValidCodeLength(code As String) As Boolean
        Dim baseValue As Decimal = &HA
        Dim codeLength As Integer
        Dim expectedMask, unusedTotal As Decimal
        unusedTotal = 0
        Dim secondBase As Decimal = &HA
        codeLength = code.Length
        expectedMask = &H55
        If (codeLength Xor &HA) = &H12 Then
        Else

            Return False
        End If
        Dim maskedLength As New Decimal(codeLength Xor &HA)
        If (CLng(maskedLength) Or &HA) = &H1A Then

            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Path handed to LicenseFile when the registration lines are read; if it names no existing
    ''' file, the default file is tried.
    ''' </summary>
    Public Shared RegistrationFile_ As String
    ''' <summary>
    ''' Returns the given path if that file exists, else LicenseDetails.dat in the executing
    ''' assembly's folder if present, else Nothing.
    ''' </summary>
    Public Shared Function LicenseFile(Optional L___ As String = Nothing) As String
        If File.Exists(L___) Then Return L___
        Dim FilePath As String = Path.Combine(Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location), "LicenseDetails" & ".dat")
        Return If(File.Exists(FilePath), FilePath, Nothing)
    End Function
    ''' <summary>
    ''' Checks the license file named by the last parameter; the first three parameters are
    ''' overwritten from the file, so their incoming values are ignored. Returns name, Edition and
    ''' expiry text on success, a one-item list with a decoded message once the expiry has passed,
    ''' or Nothing.
    ''' </summary>
    Public Function CheckLicenseFile(TxtCode As String, txtname As String, txthash As String, KPERApEexLuCYWxYCFNBpIHTa As String) As List(Of String)
        Dim checkByte As Byte
        ' These starting values are replaced by the code's bytes before any element is read.
        Dim codeBytes(3) As Byte
        codeBytes(0) = "45"
        codeBytes(1) = "55"
        codeBytes(2) = "120"
        codeBytes(3) = "39"
        Dim workText As String = ""
        Dim result As List(Of String)
        result = Nothing
        result = New List(Of String)()
        Dim myCryptDecrypt As New CryptDecrypt
        Try
            If Not File.Exists(KPERApEexLuCYWxYCFNBpIHTa) Then result = Nothing : Return Nothing

            Dim headerText As String = ""
            ' Half the first line's length sets how many two-digit codes are decoded from the
            ' start of the file text into headerText.
            Dim headerLength As Integer = File.ReadLines(KPERApEexLuCYWxYCFNBpIHTa, System.Text.Encoding.ASCII)(0).Length / 2
            Dim offset As Integer = 0
            For i As Integer = 0 To headerLength - 1
                headerText = headerText + ChrW(CInt(File.ReadAllText(KPERApEexLuCYWxYCFNBpIHTa).Substring(offset, 2)))
                offset = offset + 2
            Next
            If headerText = myCryptDecrypt.Strhjdkspoaiejfhdksnfd("76737069847377693286698283737978") Then
            Else
                headerText = headerText.Replace("F", "/")
            End If
            ' The second, third and fourth lines hold the code, hash and name, each in the
            ' two-digit form CryptDecrypt decodes.
            Dim codeLine As String = File.ReadLines(KPERApEexLuCYWxYCFNBpIHTa, System.Text.Encoding.ASCII)(1)
            codeLine = myCryptDecrypt.Strhjdkspoaiejfhdksnfd(codeLine)
            TxtCode = codeLine
            Dim hashLine As String = File.ReadLines(KPERApEexLuCYWxYCFNBpIHTa, System.Text.Encoding.ASCII)(2)
            hashLine = myCryptDecrypt.Strhjdkspoaiejfhdksnfd(hashLine)
            txthash = hashLine
            If KPERApEexLuCYWxYCFNBpIHTa Is Nothing AndAlso LicenseFile(Nothing) Is Nothing Then
                result = Nothing
                Return Nothing
            End If
            ' If neither RegistrationFile_ nor the default file exists, LicenseFile returns
            ' Nothing, ReadAllLines throws, and the Catch returns Nothing.
            Dim lines As String() = File.ReadAllLines(LicenseFile(RegistrationFile_))
            txtname = myCryptDecrypt.Strhjdkspoaiejfhdksnfd(File.ReadLines(KPERApEexLuCYWxYCFNBpIHTa, System.Text.Encoding.ASCII)(3))
            Dim codeValid = False
            ' The bitmask helpers change these Shared keys, so they are reset before each check
            ' sequence.
            xorKey = 10
            orMask = 14
            If Not String.IsNullOrWhiteSpace(TxtCode) AndAlso Not String.IsNullOrWhiteSpace(txtname) AndAlso Not String.IsNullOrWhiteSpace(txthash) Then
            Else
                codeValid = False : result = Nothing : Return Nothing
            End If
            ' Rejects names shorter than five characters.
            If Not lENnAMEBYmOdeMeThedo(txtname) Then codeValid = False : result = Nothing : Return Nothing
' The checks run once; after they pass, codeValid is True and the jump back leads straight to
' CodeChecked.
CheckCode:
            If codeValid = True Then GoTo CodeChecked
            If HasValidCodeLength(TxtCode) = True Then
                codeBytes = System.Text.Encoding.ASCII.GetBytes(TxtCode)
                ' The fourth character must pass with keys 10 and 14, e.g. '-' (45): 45 Xor 10 is
                ' 39, and 39 Or 14 is 47 (&H2F). Comparing the Integer result with Nothing tests
                ' for 0.
                checkByte = codeBytes(3)

                If CheckFourthCharacter(checkByte) = Nothing Then codeValid = False : result = Nothing : Return Nothing
                Dim lastByte As Byte = codeBytes(codeBytes.Length - 1)
                If CheckLastCharacter(lastByte) = Nothing Then codeValid = False : result = Nothing : Return Nothing
                codeValid = True
            Else
                codeValid = False : result = Nothing : Return Nothing
            End If
            GoTo CheckCode
CodeChecked:
            ' The fourth and eleventh character codes are summed into a Byte; a total above 255
            ' throws into the Catch. With '-' in both places the sum is 90, which passes
            ' CheckCharacterSum.
            Dim eleventhByte = codeBytes(10)
            checkByte = Val(checkByte) + Val(eleventhByte)
            xorKey = 15
            orMask = 21
            If CheckCharacterSum(checkByte) = Nothing Then codeValid = False : result = Nothing : Return Nothing
            Dim codeDigits As String = TxtCode.Replace("-", "")
            Dim checkDigitByte = codeBytes(20)
            ' The twenty-first character must be half the sum; a sum of 90 needs code 45.
            checkByte = Math.Abs(Val(checkByte) / 2 - checkDigitByte)
            If checkByte <> 0 Then codeValid = False : result = Nothing : Return Nothing

            ' Builds a 15-character key from the spaceless name: shorter names are extended with
            ' padLetters entries indexed by their own character codes, longer ones are cut.
            ' "ABCDEFGHIJ" gains N, O, P, Q and R from codes 65 to 69.
            Dim lastIndex = Len(txtname) - 1
            Dim paddedName = txtname
            paddedName = paddedName.Replace(" ", "")
            Dim padIndex As Integer = 0
            Do
                If lastIndex < 15 Then
                    Do Until lastIndex = 14
                        paddedName = paddedName + padLetters(System.Text.Encoding.ASCII.GetBytes(paddedName(padIndex))(0))
                        lastIndex = Len(paddedName) - 1
                        padIndex = padIndex + 1
                    Loop
                End If
                lastIndex = Len(paddedName) - 1
                If lastIndex > 14 Then
                    Do While lastIndex > 14
                        paddedName = paddedName.Remove(paddedName.Length - 1, 1)
                        lastIndex = Len(paddedName) - 1
                    Loop
                    Exit Do
                End If
                If lastIndex >= 14 Then Exit Do
                ' Reached when the length counted with spaces stopped padding early; padding
                ' restarts from the spaceless name using the recalculated index.
                padIndex = 0
                paddedName = txtname.Replace(" ", "")
            Loop
            Dim nameBytes As Byte() = System.Text.Encoding.ASCII.GetBytes(paddedName)
            Dim bytes1(4) As Byte
            For i As Integer = 0 To 4

                bytes1.SetValue(nameBytes(i), i)
            Next
            Dim bytes2(4) As Byte
            Dim position As Integer = 0
            For i As Integer = 5 To 9
                bytes2.SetValue(nameBytes(i), position)
                position += 1
            Next
            Dim bytes3(4) As Byte
            position = 0
            For i As Integer = 10 To 14
                bytes3.SetValue(nameBytes(i), position)
                position += 1
            Next
            ' Each block keeps the low hex digit of every byte, reversed; Hex of a byte below 16
            ' has one digit, so Substring throws into the Catch.
            Dim firstHex As String = ""
            For i As Integer = 0 To 4
                firstHex += Hex(bytes1(i)).Substring(1, 1)
            Next
            firstHex = StrReverse(firstHex)
            Dim secondHex As String = ""
            For i As Integer = 0 To 4
                secondHex += Hex(bytes2(i)).Substring(1, 1)
            Next
            secondHex = StrReverse(secondHex)
            Dim thirdHex As String = ""
            For i As Integer = 0 To 4
                thirdHex += Hex(bytes3(i)).Substring(1, 1)
            Next
            thirdHex = StrReverse(thirdHex)
            Dim combinedHex As String = secondHex + thirdHex + firstHex
            position = 0
            ' Drops the first and last three characters of the hyphen-free code; the first fifteen
            ' left are split into obytes1 to obytes3.
            codeDigits = codeDigits.Remove(0, 3)
            codeDigits = codeDigits.Remove(codeDigits.Length - 3, 3)
            Dim digitBytes As Byte() = System.Text.Encoding.ASCII.GetBytes(codeDigits)
            Dim obytes1(4) As Byte
            For co1 As Integer = 0 To 4
                obytes1.SetValue(digitBytes(co1), co1)
            Next
            Dim obytes2(4) As Byte
            For co3 As Integer = 5 To 9
                obytes2.SetValue(digitBytes(co3), position)
                position += 1
            Next
            Dim obytes3(4) As Byte
            position = 0
            For co2 As Integer = 10 To 14
                obytes3.SetValue(digitBytes(co2), position)
                position += 1
            Next
            ' Name block 1 is checked against code block 3, block 2 against 1 and block 3 against
            ' 2, each code block read from its last byte backwards. Name byte 'A' (&H41) gives
            ' digit '1' (49), matching code characters 44, 49 or 54.
            position = 4
            For co3 As Integer = 0 To 4
                Dim hexDigit = Hex(bytes1(co3)).Substring(1, 1)
                Dim hexCode As Decimal = System.Text.Encoding.ASCII.GetBytes(hexDigit)(0)
                firstBlockValid = IsMatchingDigit(hexCode, obytes3(position))
                If firstBlockValid = True Then
                Else
                    firstBlockValid = False : codeValid = False : result = Nothing : Return Nothing
                End If
                position -= 1
            Next
            position = 4
            For co3 As Integer = 0 To 4
                Dim hexDigit = Hex(bytes2(co3)).Substring(1, 1)
                Dim hexCode As Decimal = System.Text.Encoding.ASCII.GetBytes(hexDigit)(0)
                secondBlockValid = IsMatchingDigit(hexCode, obytes1(position))
                If secondBlockValid = True Then
                Else
                    secondBlockValid = False : codeValid = False : result = Nothing : Return Nothing
                End If
                position -= 1
            Next
            position = 4
            For co3 As Integer = 0 To 4
                Dim hexDigit = Hex(bytes3(co3)).Substring(1, 1)
                Dim hexCode As Decimal = System.Text.Encoding.ASCII.GetBytes(hexDigit)(0)
                thirdBlockValid = IsMatchingDigit(hexCode, obytes2(position))
                If thirdBlockValid = True Then
                Else
                    thirdBlockValid = False : codeValid = False : result = Nothing : Return Nothing
                End If
                position -= 1
            Next

            Dim checkDate As Date
            If firstBlockValid = True AndAlso secondBlockValid = True AndAlso thirdBlockValid = True Then
                ' Today's short date text is converted back to a Date under the current culture.
                checkDate = (Date.Today.ToShortDateString)
            Else
                codeValid = False : result = Nothing : Return Nothing
            End If

            Dim lastPart As String
            ' First and fourth hyphen-separated parts; with fewer than three hyphens,
            ' Split(...)(3) throws into the Catch.
            codeDigits = TxtCode.Split(New Char() {"-"c})(0)
            lastPart = TxtCode.Split(New Char() {"-"c})(3)
            Dim finished = False
            Dim firstPartEnd = codeDigits.Length - 1
            Dim lastPartEnd = lastPart.Length - 1
            ' Rejects the code on the first pass unless CompareSegmentLengths returns 1; by the
            ' second pass all three flags are False, so the loop exits.
            Do
                If CompareSegmentLengths(firstPartEnd, lastPartEnd) = 0 Then
                    If firstBlockValid AndAlso secondBlockValid AndAlso thirdBlockValid Then
                        codeValid = False : result = Nothing : Return Nothing
                    End If
                End If
                firstBlockValid = False
                secondBlockValid = False
                If (firstBlockValid AndAlso secondBlockValid) OrElse thirdBlockValid Then
                Else
                    Exit Do
                End If
                thirdBlockValid = False
            Loop
            Dim partBytes = System.Text.Encoding.ASCII.GetBytes(codeDigits)
            Dim lastPartBytes = System.Text.Encoding.ASCII.GetBytes(lastPart)

            If IsNothing(checkDate) Then codeValid = False : result = Nothing : Return Nothing
            Dim dateText As String = checkDate
            Dim compactDate = dateText.Replace("/", "")


            Dim firstDistance As Decimal = CharacterDistance(partBytes(1), partBytes(2))

            Dim lastDistance As Decimal = CharacterDistance(lastPartBytes(0), lastPartBytes(1))
            Dim firstCode As Decimal
            Dim lastCode As Decimal
            partBytes = System.Text.Encoding.ASCII.GetBytes(TxtCode)
            firstCode = partBytes(0)
            lastCode = partBytes(partBytes.Length - 1)
            ' The last character's code minus the first's and the second character read as hex
            ' give the first two fields of the date text; first 'B' (66), last 'N' (78) and second
            ' 'F' give 12 and 15. A non-hex second character throws into the Catch.
            Dim syear As Decimal = Decimal.Subtract(lastCode, firstCode)
            Dim sday As String = Convert.ToInt32(ChrW(partBytes(1)), 16)
            Dim symbols As String = "1234567890ABCDEFGHIJKLMNOPQRSTUVWXYZ"

            Dim nameHash As String = GetHash(txtname) + GetHash(ChrW(partBytes(1)))
            ' Indexes in symbols of the first and twenty-second characters pick two-digit pairs in
            ' the hash line; each pair, read as a decimal code, becomes one yearText character,
            ' e.g. '4' and '9' give '1'. An index out of range throws into the Catch.
            Dim firstIndex As String = symbols.IndexOf(TxtCode(0))
            Dim secondIndex As String = symbols.IndexOf(TxtCode(21))
            Dim yearText As String = ChrW(CInt(txthash(firstIndex) & txthash(firstIndex + 1)))
            yearText = yearText + ChrW(CInt(txthash(secondIndex) & txthash(secondIndex + 1)))
            ' A yearText of 10 stores a fixed decoded value in Edition and expiryText instead of
            ' computing a date.
            If Val(yearText) = 10 Then
                Edition = myCryptDecrypt.Strhjdkspoaiejfhdksnfd("76737069847377693286698283737978")
                expiryText = myCryptDecrypt.Strhjdkspoaiejfhdksnfd("76737069847377693286698283737978")
            Else
                ' Otherwise the date text is syear, sday and "20" plus yearText, parsed by
                ' Convert.ToDateTime under the current culture.
                yearText = syear & "/" & sday & "/20" & yearText
                Dim expiryDate As Date = Convert.ToDateTime(yearText).ToShortDateString

                headerText = Date.Today.ToString("dd/MM/yyyy")
                ' A positive day count means the expiry has passed; the method then adds the
                ' decoded message, shows it and returns a list holding only that message.
                Dim daysPast As Decimal = GetDayDifference(expiryDate, headerText)
                If daysPast > 0 Then
                    result.Add(myCryptDecrypt.Strhjdkspoaiejfhdksnfd("76736769788369327569893269888073826968"))
                    MsgBox(myCryptDecrypt.Strhjdkspoaiejfhdksnfd("76736769788369327569893269888073826968"), MsgBoxStyle.Information, "INFO")
                    expiryText = expiryDate
                    Return result
                Else
                    ' On or before expiry, Edition holds the days remaining; an expiry five days
                    ' ahead gives -5, stored as 5.
                    expiryText = expiryDate
                    Dim daysLeft As Decimal = Math.Abs(daysPast)
                    Edition = daysLeft.ToString
                End If
            End If

        Catch ex As Exception
            ' Any exception during the checks, including index, parse and overflow errors, gives
            ' Nothing.
            result = Nothing
            Return Nothing
        End Try
        ' Reached after either date branch completes; Edition and expiryText are Shared and hold
        ' the values this call set.
        result.Add(txtname)
        result.Add(Edition)
        result.Add(expiryText)
        Return result
    End Function

    ''' <summary>
    ''' Shared state for the bitmask checks: each successful check rewrites xorKey and orMask for
    ''' the next, and all instances see the same values.
    ''' </summary>
    Private Shared xorKey As Decimal = 10, maskedValue As Decimal, orMask As Decimal = &HE
    ''' <summary>
    ''' The alphabet repeated, so a character code n picks the letter at n mod 26; 65 gives N.
    ''' </summary>
    Private Shared padLetters As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZABCDEFGHIJKLMNOPQRSTUVWXYZABCDEFGHIJKLMNOPQRSTUVWXYZABCDEFGHIJKLMNOPQRSTUVWXYZABCDEFGHIJKLMNOPQRSTUVWXYZABCDEFGHIJKLMNOPQRSTUVWXYZABCDEFGHIJKLMNOPQRSTUVWXYZABCDEFGHIJKLMNOPQRSTUVWXYZ"
    ''' <summary>
    ''' Edition and expiryText become the second and third entries of the returned list.
    ''' </summary>
    Private Shared Edition As String = ""
    Private Shared expiryText As String = ""

    ''' <summary>
    ''' Returns False only for names of 0 to 4 characters: lengths ending in 5 to 9 pass at once,
    ''' and others need length plus length mod 10 to reach 10, so 4 gives 8 and fails while 12 gives
    ''' 14.
    ''' </summary>
    Public Function lENnAMEBYmOdeMeThedo(ThnamComFoChIfNaLenIsOk As String) As Boolean
        Dim fallback = True
        Dim nameLength As Integer
        nameLength = ThnamComFoChIfNaLenIsOk.Length
        Dim remainder As New Decimal(nameLength Mod 10)
        Dim total As Integer = remainder

        Dim selector = remainder
        Select Case selector
            Case 0
                total = total + nameLength
            Case 1
                total = total + nameLength
            Case 2
                total = total + nameLength
            Case 3
                total = total + nameLength
            Case 4
                total = total + nameLength
            Case Is >= 5
                Return True
        End Select
        Select Case total
            Case Is < 10
                Return False
            Case Is >= 10
                Return True
            Case Else
                Return fallback
        End Select

    End Function
    ''' <summary>
    ''' Returns the MD5 digest of the UTF-8 bytes as 32 uppercase hex characters.
    ''' </summary>
    Public Function GetHash(theInput As String) As String

        Using hashAlgorithm As MD5 = MD5.Create()
            Dim bytes As Byte() = hashAlgorithm.ComputeHash(Encoding.UTF8.GetBytes(theInput))
            Dim builder = New StringBuilder()

            For i As Integer = 0 To bytes.Length - 1
                builder.Append(bytes(i).ToString("X2"))
            Next
            Return builder.ToString()
        End Using
    End Function

    ''' <summary>
    ''' Returns the absolute difference only when both codes are digits or capital letters (48 to
    ''' 57, 65 to 90); any other pair gives 0. 'A' and 'D' give 3.
    ''' </summary>
    Private Shared Function CharacterDistance(firstValue As Decimal, secondValue As Decimal) As Decimal
        Select Case firstValue
            Case 0
                Return 0
            Case 1
                Return 0
            Case 2 To 47
                Return 0
            Case 58 To 64
                Return 0
            Case 48 To 90

                Select Case secondValue
                    Case 0
                        Return 0

                    Case 1
                        Return 0

                    Case 2 To 47
                        Return 0

                    Case 58 To 64
                        Return 0

                    Case 48 To 90
                        Return Math.Abs(firstValue - secondValue)
                End Select

        End Select
        Return 0
    End Function

    ''' <summary>
    ''' Passes when (value Xor xorKey) Or orMask equals &amp;H2F, then sets keys 15 and 21, which
    ''' CheckLastCharacter needs next.
    ''' </summary>
    Private Shared Function CheckFourthCharacter(value As Byte) As Integer
        maskedValue = (Val((value)) Xor xorKey) Or orMask
        If maskedValue = &H2F Then
            xorKey = &HF
            orMask = &H15
            Return 1
        Else

            Return 0

        End If
    End Function

    ''' <summary>
    ''' Returns today minus the expiry in days, parsing both strings exactly as dd/MM/yyyy with
    ''' invariant rules, so text in any other form throws. todayValue first goes to a Date and back
    ''' to a String under the current culture. Both dates are midnight, so an expiry three days ago
    ''' gives 3.
    ''' </summary>
    Private Shared Function GetDayDifference(expiryValue As String, todayValue As String) As Decimal
        Dim expiryDate As Date = Date.ParseExact(expiryValue, "dd/MM/yyyy", DateTimeFormatInfo.InvariantInfo)
        todayValue = Convert.ToDateTime(todayValue)
        Dim todayDate As Date = Date.ParseExact(todayValue, "dd/MM/yyyy", DateTimeFormatInfo.InvariantInfo)
        Dim difference As TimeSpan = todayDate - expiryDate
        Dim DDiff As String = difference.TotalDays.ToString
        Return CDec(DDiff.ToString)
    End Function

End Class
