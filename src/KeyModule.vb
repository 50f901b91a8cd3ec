''' <summary>
''' Checks a software registration kept under HKEY_LOCAL_MACHINE\SOFTWARE\&lt;LMSkey&gt;. RegChk
''' opens or creates that key and checks the stored name and address fields. It then splits the
''' stored software key into five groups and tests them against type and date characters, ProdCode,
''' fixed characters and shifted letters of the stored fields; most failures call
''' InvalidSoftwareKey, which rewrites the demo values and shows a message. RegChk returns nothing
''' and reports only through shared fields such as Registered, TempReg, RegDate, TempExpDate and
''' LicAgree. A use counter is stored twice, as UC1 and UC2, encoded by Num2LetterCode and read back
''' by LetterCode2Num with separate digit strings, and copies that disagree give 9999999.
''' CharIncrementOrDecrement's wrap-around letter shift underlies both the key checks and the
''' counter codes, and DecodeDate reverses the three-character dates AlphaDate builds.
''' </summary>
Module KeyModule
    Public Function RegChk(ByVal LMSkey As String)
        Dim RK As Microsoft.Win32.RegistryKey
        Dim pName As String
        Dim FExst As String
        ' Registered starts True and is only ever cleared: a failed check, a blank optional field
        ' or the creation of a new key sets it False, so it stays True only when every check below
        ' passes.
        Registered = True
        Try
            ' Get the key-Directory.
            RK = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\" & LMSkey, True)
        Catch ex As Exception
            ' If opening throws, the error is shown and RK keeps its default Nothing, so the
            ' creation branch below runs.
            MsgBox(ex)
        End Try
        ' A missing key is created and filled with demo defaults so the field checks that follow
        ' find LName and FName values of at least two characters.
        If RK Is Nothing Then
            RK = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
            RK.CreateSubKey("MetaTagger")
            RK = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\" & LMSkey, True)
            RK.SetValue("SoftwareKey", "DEMO-KEY")
            RK.SetValue("Demo", True)
            RK.SetValue("LicAgreement", False)
            RK.SetValue("FName", "DEMO")
            RK.SetValue("LName", "MODE")
            RK.SetValue("Address1", "")
            RK.SetValue("Address2", "")
            RK.SetValue("City", "")
            RK.SetValue("ST", "")
            RK.SetValue("ZIP", "")
            RK.SetValue("Email", "")
            Dim RetUseCount As Integer
            RetUseCount = UseCountIncrement("MetaTagger") ' Initialize the UseCount Number in Registry.
            ' UseCountIncrement closed its own handle to this key, which under Mono closes RK too.
            RK = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\" & LMSkey, True)
            ' A freshly created key holds only demo data, so the program is not registered.
            Registered = False
        End If
        Dim s As String = ""
        Dim Demo As Boolean = True
' Set the variables or build the registry value - If Needed - Build registry

        If RK.GetValue("Demo") <> Nothing Then
            ' Registry values written from Booleans come back as the text True or False; Demo
            ' stays True unless that text converts to False.
            Select Case RK.GetValue("Demo")
                Case Is = False
                    Demo = False
            End Select
        Else
            RK.SetValue("Demo", True)
            Registered = False
        End If
        ' With late binding an empty string compares equal to Nothing, so blank values count as
        ' missing. LName and FName are required in every mode, and the defaults MODE and DEMO pass
        ' the two-character minimum.
        If RK.GetValue("LName") <> Nothing Then
            s = CType(RK.GetValue("LName"), String)
            If s.Length < 2 Then
                Call InvalidSoftwareKey(LMSkey, "Bad LNAME")
                Registered = False
                RK.Close()
                Exit Function
            End If
        Else
            Call InvalidSoftwareKey(LMSkey, "LNAME Missing")
            Registered = False
            RK.Close()
            Exit Function
        End If

        If RK.GetValue("FName") <> Nothing Then
            s = CType(RK.GetValue("FName"), String)
            If s.Length < 2 Then
                Call InvalidSoftwareKey(LMSkey, "Bad FNAME")
                Registered = False
                RK.Close()
                Exit Function
            End If
        Else
            Call InvalidSoftwareKey(LMSkey, "FNAME Missing")
            Registered = False
            RK.Close()
            Exit Function
        End If

        ' Address1, City, ST, ZIP and Email may be blank only while Demo is True; a blank one
        ' still clears Registered, so the demo defaults never leave the program registered.
        If RK.GetValue("Address1") <> Nothing Then
            s = CType(RK.GetValue("Address1"), String)
            If s.Length < 2 Then
                Call InvalidSoftwareKey(LMSkey, "Bad ADDRESS1")
                Registered = False
                RK.Close()
                Exit Function
            End If
        Else
            Registered = False
            If Demo = False Then
                Call InvalidSoftwareKey(LMSkey, "ADDRESS1 Missing")
                RK.Close()
                Exit Function
            End If
        End If

        If RK.GetValue("City") <> Nothing Then
            s = CType(RK.GetValue("City"), String)
            If s.Length < 2 Then
                Call InvalidSoftwareKey(LMSkey, "Bad CITY")
                Registered = False
                RK.Close()
                Exit Function
            End If
        Else
            Registered = False
            If Demo = False Then
                Call InvalidSoftwareKey(LMSkey, "CITY Missing")
                RK.Close()
                Exit Function
            End If
        End If

        If RK.GetValue("ST") <> Nothing Then
            s = CType(RK.GetValue("ST"), String)
            If s.Length < 2 Then
                Call InvalidSoftwareKey(LMSkey, "Bad ST")
                Registered = False
                RK.Close()
                Exit Function
            End If
        Else
            Registered = False
            If Demo = False Then
                Call InvalidSoftwareKey(LMSkey, "ST Missing")
                RK.Close()
                Exit Function
            End If
        End If

        If RK.GetValue("ZIP") <> Nothing Then
            s = CType(RK.GetValue("ZIP"), String)
            If s.Length < 2 Then
                Call InvalidSoftwareKey(LMSkey, "Bad ZIP")
                Registered = False
                RK.Close()
                Exit Function
            End If
        Else
            Registered = False
            If Demo = False Then
                Call InvalidSoftwareKey(LMSkey, "Missing ZIP")
                RK.Close()
                Exit Function
            End If
        End If

        If RK.GetValue("Email") <> Nothing Then
            s = CType(RK.GetValue("Email"), String)
            If s.Length < 2 Then
                Call InvalidSoftwareKey(LMSkey, "Bad EMAIL")
                Registered = False
                RK.Close()
                Exit Function
            End If
        Else
            Registered = False
            If Demo = False Then
                Call InvalidSoftwareKey(LMSkey, "EMAIL Missing")
                RK.Close()
                Exit Function
            End If
        End If
        ' Check license agreement and program use
        If RK.GetValue("LicAgreement") <> Nothing Then
            ' The flag is read back as text and CBool turns it into the shared LicAgree; a missing
            ' value is recreated as False.
            s = RK.GetValue("LicAgreement")
            LicAgree = CBool(s)
        Else
            LicAgree = False
            RK.SetValue("LicAgreement", False)
        End If
        ' A key with no SoftwareKey gets the full demo defaults again, and none of the key checks
        ' run.
        If RK.GetValue("SoftwareKey") Is Nothing Then
            RK.SetValue("SoftwareKey", "DEMO-KEY")  ' Write the SoftwareKey and other keys needed if this is a new registration
            RK.SetValue("Demo", True)
            RK.SetValue("LicAgreement", False)
            RK.SetValue("FName", "DEMO")
            RK.SetValue("LName", "MODE")
            RK.SetValue("Address1", "")
            RK.SetValue("Address2", "")
            RK.SetValue("City", "")
            RK.SetValue("ST", "")
            RK.SetValue("ZIP", "")
            RK.SetValue("Email", "")
            Registered = False
        Else
            Dim KeyPos1, KeyPos2, KeyPos3, KeyPos4, KeyPos5 As String
            ' The trimmed key must be 29 characters: five 5-character groups at offsets 0, 6, 12,
            ' 18 and 24, with the single characters between them never checked.
            Dim SwKey As String = Trim(RK.GetValue("SoftwareKey"))
            If SwKey.Length <> 29 Then 'check for length
                ' DEMO-KEY skips every key check and goes straight to closing; Registered keeps
                ' whatever the field checks left, which is False for the blank demo fields.
                If SwKey = "DEMO-KEY" Then
                    GoTo DemoMode
                Else
                    Call InvalidSoftwareKey(LMSkey, "Key not 29 characters or 'DEMO-KEY'")
                    Registered = False
                    RK.Close()
                    Exit Function
                End If
            End If
            KeyPos1 = SwKey.Substring(0, 5)
            KeyPos2 = SwKey.Substring(6, 5)
            KeyPos3 = SwKey.Substring(12, 5)
            KeyPos4 = SwKey.Substring(18, 5)
            KeyPos5 = SwKey.Substring(24, 5)
            ' The first character of group 1 chooses the key type: an even digit marks a full
            ' registration (TempReg False), an odd digit a temporary one. InStr returns a nonzero
            ' position, read as true, when the digit is in the list.
            If IsNumeric(KeyPos1.Substring(0, 1)) Then  'check Temporary Reg KeyPos1, Pos1
                If InStr(1, "02468", KeyPos1.Substring(0, 1), 0) Then
                    TempReg = False
                Else
                    TempReg = True
                End If
            Else
                Call InvalidSoftwareKey(LMSkey, "Not Numeric, Key1 Pos1")
                Registered = False
                RK.Close()
                Exit Function
            End If
            ' The fifth character of group 1 must agree with the type through the parity of its
            ' letter value (A is 1): temporary keys need an even value, such as B, and full keys
            ' an odd one, such as C.
            If TempReg = True And Not (Asc(KeyPos1.Substring(4, 1)) - 64) Mod 2 = 0 Then
                Call InvalidSoftwareKey(LMSkey, "Temp/Reg key mismatch")
                Registered = False
                RK.Close()
                Exit Function
            End If
            If TempReg = False And (Asc(KeyPos1.Substring(4, 1)) - 64) Mod 2 = 0 Then
                Call InvalidSoftwareKey(LMSkey, "Temp/Reg key mismatch")
                Registered = False
                RK.Close()
                Exit Function
            End If
            ' Group 1 characters two to four hold the registration date: a month letter from F to
            ' Q, a day letter or a digit 1 to 5, and an upper-case year letter.
            If InStr(1, "FGHIJKLMNOPQ", KeyPos1.Substring(1, 1), 0) = 0 Then  ' Check Month - KeyPos1, Pos2
                Call InvalidSoftwareKey(LMSkey, "RegDate Month Bad")
                Registered = False
                RK.Close()
                Exit Function
            End If
            If InStr(1, "ABCDEFGHIJKLMNOPQRSTUVWXYZ12345", KeyPos1.Substring(2, 1), 0) = 0 Then  ' Check Day - KeyPos1, Pos3
                Call InvalidSoftwareKey(LMSkey, "RegDate Day Bad")
                Registered = False
                RK.Close()
                Exit Function
            End If
            If IsUpperAlpha(KeyPos1.Substring(3, 1)) = False Then
                Call InvalidSoftwareKey(LMSkey, "RegDate Year Bad")
                Registered = False
                RK.Close()
                Exit Function
            Else
                ' DecodeDate takes the year letter first, then the month and the day, the order
                ' AlphaDate produces.
                RegDate = DecodeDate(KeyPos1.Substring(3, 1) & KeyPos1.Substring(1, 1) & KeyPos1.Substring(2, 1))
 'Check RegDate Compared to Current Date
                If RegDate > Now Then
                    ' A registration date later than the system clock rejects the key.
                    Call InvalidSoftwareKey(LMSkey, "RegDate occurs after current system time")
                    Registered = False
                    RK.Close()
                    Exit Function
                End If
            End If
            ' Check ProdCode
            If KeyPos2.Substring(0, 2) <> ProdCode Then
                ' The first two characters of group 2 must equal the shared ProdCode.
                Call InvalidSoftwareKey(LMSkey, "Invalid Product Code")
                Registered = False
                RK.Close()
                Exit Function
            End If
            If IsUpperAlpha(KeyPos2.Substring(2, 1)) = True Then
                If TempReg = True Then
                    ' For a temporary key, the third character of group 2 is shifted back six
                    ' places with wrap-around, and its letter value counts weeks after RegDate.
                    ' Example: G gives A, so 1 × 7 = 7 days; A wraps to U, so 21 × 7 = 147 days.
                    TempExpDate = DateAdd(DateInterval.Day, ((Asc(CharIncrementOrDecrement(KeyPos2.Substring(2, 1), -6)) - 64) * 7), RegDate)
                    If Now > TempExpDate Then
                        ' 6 is the Yes result. Yes writes the same demo values as
                        ' InvalidSoftwareKey, without its message, and returns; No stops the
                        ' program with End.
                        If MsgBox("Your temporary registration has expired!!!!  Would you like to reset the program to demo mode?", MsgBoxStyle.YesNo) = 6 Then
                            RK = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\" & LMSkey, True)
                            RK.SetValue("SoftwareKey", "DEMO-KEY")
                            RK.SetValue("Demo", True)
                            RK.SetValue("FName", "DEMO")
                            RK.SetValue("LName", "MODE")
                            RK.SetValue("Address1", "")
                            RK.SetValue("Address2", "")
                            RK.SetValue("City", "")
                            RK.SetValue("ST", "")
                            RK.SetValue("ZIP", "")
                            RK.SetValue("Email", "")
                            Registered = False
                            RK.Close()
                            Exit Function
                        Else
                            End
                        End If
                    End If
                End If
            Else
                Call InvalidSoftwareKey(LMSkey, "Temp Expiration not alpha")
                Registered = False
                RK.Close()
                Exit Function
            End If
            ' checking LName (and flag character) against product code
            pName = RK.GetValue("LName")
            ' The remaining checks tie the key to the stored fields through
            ' CharIncrementOrDecrement. Here group 2 characters four and five must be LName's
            ' first letter moved 13 forward and its second letter moved 7 back. Only the name
            ' letter is upper-cased, while key characters are compared as stored, and reading two
            ' letters relies on the length checks above.
            If KeyPos2.Substring(3, 1) <> CharIncrementOrDecrement(pName.Substring(0, 1), 13) Then
                Call InvalidSoftwareKey(LMSkey, "Bad LNAME Match - p1")
                Registered = False
                RK.Close()
                Exit Function
            End If
            If KeyPos2.Substring(4, 1) <> CharIncrementOrDecrement(pName.Substring(1, 1), -7) Then
                Call InvalidSoftwareKey(LMSkey, "Bad LNAME Match - p2")
                Registered = False
                RK.Close()
                Exit Function
            End If
            'Checking Firstname Match With Product Code
            pName = RK.GetValue("FName")
            ' Group 3 starts with FName's second letter moved 9 forward, then its first letter
            ' moved 7 forward, the reverse of the LName order.
            If KeyPos3.Substring(0, 1) <> CharIncrementOrDecrement(pName.Substring(1, 1), 9) Then
                Call InvalidSoftwareKey(LMSkey, "Bad FNAME Match - p2 " & pName & " " & KeyPos3.Substring(1, 1) & " " & CharIncrementOrDecrement(pName.Substring(1, 1), 9))
                Registered = False
                RK.Close()
                Exit Function
            End If
            If KeyPos3.Substring(1, 1) <> CharIncrementOrDecrement(pName.Substring(0, 1), 7) Then
                Call InvalidSoftwareKey(LMSkey, "Bad FNAME Match - p1 " & KeyPos3.Substring(1, 1) & " " & CharIncrementOrDecrement(pName.Substring(0, 1), 7))
                Registered = False
                RK.Close()
                Exit Function
            End If
            If KeyPos3.Substring(2, 1) <> "4" Then ' Checking to see that KeyPos3, Pos3 = "4"
                Call InvalidSoftwareKey(LMSkey, "Bad Plug, Key3 - '4'")
                Registered = False
                RK.Close()
                Exit Function
            End If
            ' Check against City
            pName = RK.GetValue("City")
            ' Group 3 ends with City's first letter moved 11 forward and its second moved 6 back;
            ' group 4 starts with the same two shifts applied to ST.
            If KeyPos3.Substring(3, 1) <> CharIncrementOrDecrement(pName.Substring(0, 1), 11) Then
                Call InvalidSoftwareKey(LMSkey, "Bad CITY Match - p1")
                Registered = False
                RK.Close()
                Exit Function
            End If
            If KeyPos3.Substring(4, 1) <> CharIncrementOrDecrement(pName.Substring(1, 1), -6) Then
                Call InvalidSoftwareKey(LMSkey, "Bad CITY Match - p2 ")
                Registered = False
                RK.Close()
                Exit Function
            End If
            ' Check Against ST
            pName = RK.GetValue("ST")
            If KeyPos4.Substring(0, 1) <> CharIncrementOrDecrement(pName.Substring(0, 1), 11) Then
                Call InvalidSoftwareKey(LMSkey, "Bad ST Match - p1")
                Registered = False
                RK.Close()
                Exit Function
            End If
            If KeyPos4.Substring(1, 1) <> CharIncrementOrDecrement(pName.Substring(1, 1), -6) Then
                Call InvalidSoftwareKey(LMSkey, "Bad ST Match - p2 ")
                Registered = False
                RK.Close()
                Exit Function
            End If
            ' Like the 4 in group 3, this position must hold a fixed character, and group 5 is
            ' compared as one literal further down.
            If KeyPos4.Substring(2, 1) <> "P" Then
                Call InvalidSoftwareKey(LMSkey, "Bad Plug, Key4 - 'P'")
                Registered = False
                RK.Close()
                Exit Function
            End If
            ' Check Against Address1
            pName = RK.GetValue("Address1")
            ' Group 4 ends with Address1's second letter moved 7 forward, then its first letter
            ' moved 9 forward.
            If KeyPos4.Substring(3, 1) <> CharIncrementOrDecrement(pName.Substring(1, 1), 7) Then
                Call InvalidSoftwareKey(LMSkey, "Bad ADDRESS1 Match - p2 " & KeyPos4.Substring(3, 1) & " " & CharIncrementOrDecrement(pName.Substring(1, 1), 7))
                Registered = False
                RK.Close()
                Exit Function
            End If
            If KeyPos4.Substring(4, 1) <> CharIncrementOrDecrement(pName.Substring(0, 1), 9) Then
                Call InvalidSoftwareKey(LMSkey, "Bad ADDRESS1 Match - p1  " & KeyPos4.Substring(4, 1) & " " & CharIncrementOrDecrement(pName.Substring(0, 1), 9))
                Registered = False
                RK.Close()
                Exit Function
            End If
            ' Check the end of the key
            If KeyPos5 <> "R6PZ5" Then
                Call InvalidSoftwareKey(LMSkey, "Bad Plug, Key5 - 'R6PZ5'")
                Registered = False
                RK.Close()
                Exit Function
            End If
        End If
' The path that passes every check and the DEMO-KEY jump both end here; callers read Registered,
' TempReg, RegDate, TempExpDate and LicAgree rather than a return value.
DemoMode:
        RK.Close()
    End Function
    ''' <summary>
    ''' Stores the acceptance flag that RegChk later reads into LicAgree; any error, including a
    ''' missing key that leaves RK as Nothing, is shown in a message box instead of being raised.
    ''' </summary>
    Public Function LicenseAgree(ByVal LMSkey As String, ByVal LA As Boolean)
        Try
            Dim RK As Microsoft.Win32.RegistryKey
            RK = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\" & LMSkey, True)
            RK.SetValue("LicAgreement", LA)
        Catch ex As Exception
            MsgBox(ex)
        End Try
    End Function
    ''' <summary>
    ''' The count is kept twice, as UC1 and UC2, each encoded with its own digit string, and a
    ''' missing copy counts as 0, so the first call writes 1. Equal copies are incremented, while
    ''' unequal ones make both 9999999, which the next call sees as equal and raises to 10000000.
    ''' Returns the new count; the key must already exist.
    ''' </summary>
    Public Function UseCountIncrement(ByVal LMSkey As String)
        Dim RK As Microsoft.Win32.RegistryKey
        Dim UseCt1, UseCt2, UseCount As Integer
        RK = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\" & LMSkey, True)
        If RK.GetValue("UC1") <> Nothing Then
            UseCt1 = LetterCode2Num(RK.GetValue("UC1"), UC1key)
        Else
            UseCt1 = 0
        End If
        If RK.GetValue("UC2") <> Nothing Then
            UseCt2 = LetterCode2Num(RK.GetValue("UC2"), UC2key)
        Else
            UseCt2 = 0
        End If
        If UseCt1 = UseCt2 Then
            UseCount = UseCt1 + 1
        Else
            UseCount = 9999999
        End If
        ' Both copies are rewritten with the same number, so they agree again after every call.
        RK.SetValue("UC1", Num2LetterCode(UseCount, UC1key))
        RK.SetValue("UC2", Num2LetterCode(UseCount, UC2key))
        RK.Close()
        Return UseCount
    End Function
    ''' <summary>
    ''' Encodes a number as nine letters: it is zero-padded to nine digits, keeping only the last
    ''' nine, each digit d becomes the letter A + d, and that letter is moved forward by the
    ''' matching digit of xPrime. Example: digit 7 gives H, and a prime digit 5 moves it to M.
    ''' </summary>
    Public Function Num2LetterCode(ByVal xNum As Integer, ByVal xPrime As String)
        Dim yNum As String = Right("0000000000" & Trim(Str(xNum)), 9)
        Dim LetterCode(9) As Char
        For i As Byte = 1 To 9   ' produce LetterCode
            ' Val reads one digit, and Chr(65 + d) maps 0–9 to A–J.
            LetterCode(i - 1) = Chr(65.0 + Val(Mid(yNum, i, 1)))
        Next
        Dim PrimeNumber(9) As Integer
        For i As Byte = 1 To 9   ' produce PrimeNumber
            ' A non-digit or absent character in xPrime gives 0, which leaves that letter
            ' unshifted.
            PrimeNumber(i - 1) = Val(Mid(xPrime, i, 1))
        Next
        For i As Byte = 1 To 9   ' Adjust Letters
            ' A + 9 + 9 is at most S, so this shift never wraps, which lets LetterCode2Num reverse
            ' it by plain subtraction.
            LetterCode(i - 1) = CharIncrementOrDecrement(LetterCode(i - 1), PrimeNumber(i - 1))
        Next
        yNum = ""
        For i As Byte = 1 To 9   ' build word yNum
            yNum = yNum & LetterCode(i - 1)
        Next
        Return (yNum.ToUpper)
    End Function
    ''' <summary>
    ''' Reverses Num2LetterCode with the same digit string: each letter's code minus its prime digit
    ''' minus 65 gives back one digit, so M with prime 5 gives 77 − 5 − 65 = 7. The nine digits are
    ''' joined, and Val drops the leading zeros.
    ''' </summary>
    Public Function LetterCode2Num(ByVal xLetterCode As String, ByVal xPrime As String)
        Dim yLC As Char() = New Char(9) {}
        Dim PN As Integer()
        Dim dNumb As Byte()
        Dim yNum As String
        Dim xInitNumber As Integer

        For i As Byte = 1 To 9   ' break the coded string into letters
            yLC(i - 1) = CType(Mid(xLetterCode, i, 1), Char)
        Next

        PN = New Integer(9) {}
        For i As Byte = 1 To 9   ' produce PN
            PN(i - 1) = Val(Mid(xPrime, i, 1))
        Next

        dNumb = New Byte(9) {}
        For i As Byte = 0 To 8
            dNumb(i) = (Asc(yLC(i)) - PN(i) - 65)
        Next

        For i As Byte = 0 To 8
            yNum = yNum & Trim(Str(dNumb(i)))
        Next

        xInitNumber = Val(yNum)
        Return xInitNumber
    End Function
    ''' <summary>
    ''' Upper-cases the letter, shifts its code and wraps once by 26, which keeps letters inside A–Z
    ''' for offsets up to 26 either way. Example: Y + 3 is 92, above 90, so it becomes 66, B; C − 6
    ''' is 61, below 65, so it becomes 87, W.
    ''' </summary>
    Public Function CharIncrementOrDecrement(ByVal xLetter As Char, ByVal xAdjustment As Integer) As Char
        xLetter = Char.ToUpper(xLetter)
        If Asc(xLetter) + xAdjustment < 65 Then
            Return Chr(Asc(xLetter) + xAdjustment + 26)
        ElseIf Asc(xLetter) + xAdjustment > 90 Then
            Return Chr(Asc(xLetter) + xAdjustment - 26)

        Else
            Return Chr(Asc(xLetter) + xAdjustment)
        End If
    End Function
    ''' <summary>
    ''' Reads the count the same way UseCountIncrement does but writes nothing, so copies that
    ''' disagree return 9999999 without being rewritten.
    ''' </summary>
    Public Function GetUseCount(ByVal LMSkey As String)
        Dim RK As Microsoft.Win32.RegistryKey
        Dim UseCt1, UseCt2, UseCount As Integer
        RK = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\" & LMSkey, True)
        If RK.GetValue("UC1") Is Nothing Then
            UseCt1 = 0
        Else
            UseCt1 = LetterCode2Num(RK.GetValue("UC1"), UC1key)
        End If
        If RK.GetValue("UC2") Is Nothing Then
            UseCt2 = 0
        Else
            UseCt2 = LetterCode2Num(RK.GetValue("UC2"), UC2key)
        End If
        If UseCt1 = UseCt2 Then
            UseCount = UseCt1
        Else
            UseCount = 9999999
        End If
        RK.Close()
        Return UseCount
    End Function
    ''' <summary>
    ''' Puts the demo values back into the key and tells the user; LicAgreement is left as it was
    ''' and Registered is not touched, so each caller clears it itself.
    ''' </summary>
    Public Function InvalidSoftwareKey(ByVal LMSkey As String, ByVal errMessage As String)
        Dim RK As Microsoft.Win32.RegistryKey

        RK = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\" & LMSkey, True)
        RK.SetValue("SoftwareKey", "DEMO-KEY")
        RK.SetValue("Demo", True)
        RK.SetValue("FName", "DEMO")
        RK.SetValue("LName", "MODE")
        RK.SetValue("Address1", "")
        RK.SetValue("Address2", "")
        RK.SetValue("City", "")
        RK.SetValue("ST", "")
        RK.SetValue("ZIP", "")
        RK.SetValue("Email", "")
        MsgBox("Your software key is invalid!  The Key has been set back to DEMO mode.")
    End Function
    ''' <summary>
    ''' Encodes a date as year, month and day characters for group 1 of the key. alpha maps 1 to 26
    ''' and 26 to 1, so the letters run backwards.
    ''' </summary>
    Public Function AlphaDate(ByVal ADate As Date)
        Dim yearA, monthA, dayA, Monthadder, dayAdder As Integer
        Dim yearAcode, monthAcode, dayAcode, dateA As String
        Dim alpha(26) As Integer
        '   alpha() used to lookup alphadate for day of the month
        For yearA = 1 To 26
            ' alpha(0) is never set and stays 0.
            alpha(yearA) = 27 - yearA
        Next yearA
        '   Day
        If ADate.Day <= 26 Then
            ' Days 1–26 map to Z down to A; days 27–31 become the digit day − 26, so the 30th
            ' gives 4 once Trim strips Str's leading space.
            dayAcode = Chr(64 + alpha(ADate.Day))
        Else
            dayAdder = ADate.Day - 26
            dayAcode = Str(dayAdder)
        End If
        '   Month  F = Jan, G = Feb.....
        monthAcode = Chr(69 + (ADate.Month))
        ' Year − 2003 indexes alpha, so 2004 gives Z and 2029 gives A, while the month letter
        ' above gives F for January.
        yearAcode = Chr(64 + alpha((ADate.Year) - 2003)) 'since reg codes will not expire until 2010, start date = 2003 so the 7th can be FF
        dateA = Trim(yearAcode) & Trim(monthAcode) & Trim(dayAcode)
        Return dateA
    End Function
    ''' <summary>
    ''' Inverts AlphaDate. Month1 holds the year letter, Day1 the month letter and Year1 the day
    ''' character. Example: Z, F, Z gives year alpha(26) + 2003 = 2004, month 70 − 69 = 1 and day
    ''' alpha(26) = 1.
    ''' </summary>
    Public Function DecodeDate(ByVal ADate As String)
        Dim Month1 As String = Mid(ADate, 1, 1)
        Dim Day1 As String = Mid(ADate, 2, 1)
        Dim Year1 As String = Mid(ADate, 3, 1)
        Dim dayAdder, monthCalcd, yearAdder, dayCalcd As Integer
        Dim alpha(26) As Integer

        For dayAdder = 1 To 26
            alpha(dayAdder) = 27 - dayAdder
        Next dayAdder

        yearAdder = alpha(Asc(Month1) - 64) + 2003
        monthCalcd = Str(Asc(Day1) - 69)

        ' A digit in the day position stands for days 27 to 31, the digit plus 26.
        If IsNumeric(Year1) Then
            dayCalcd = ((Val(Year1)) + 26)
        Else
            dayCalcd = alpha(Asc(Year1) - 64)
        End If

        ' The parts are joined as month/day/year text and turned into a Date by VB's implicit
        ' string conversion.
        Dim DecodedDate As Date = Str(monthCalcd) & "/" & Str(dayCalcd) & "/" & Str(yearAdder)
        Return DecodedDate
    End Function

    ''' <summary>
    ''' Returns True when every character's code lies between 65 and 90 (A–Z); an empty string also
    ''' gives True because the loop never runs.
    ''' </summary>
    Public Function IsUpperAlpha(ByVal UA As String)
        Dim xFlag As Boolean = True
        For xI As Integer = 0 To UA.Length - 1
            If Asc(UA.Substring(xI, 1)) < 65 Then
                xFlag = False
            End If
            If Asc(UA.Substring(xI, 1)) > 90 Then
                xFlag = False
            End If
        Next
        Return xFlag
    End Function

End Module
