''' <summary>
''' Spells a number as an amount in Indian rupees and paise. SpellNumber turns two decimal places
''' into paise, then reads the integer part from the right in groups of three, two, two and two
''' digits. It names each group through GetHundreds, GetTens or GetDigit and puts the group's place
''' word after it. GetHundreds and SpellNumber share the module-level iLoop counter, which
''' SpellNumber clears after each conversion.
''' </summary>
Module ModuleNumToWords
    Dim iLoop As Double
    ''' <summary>
    ''' CDbl throws for text that is not a number.
    ''' </summary>
    Function numtowords(ByVal num As String)
        Return SpellNumber(CDbl(num))
    End Function

    Public Function SpellNumber(ByVal MyNumber)
        Dim Rupees, Paise As String, Temp As Integer
        ' Initialize value to null string.
        Rupees = ""
        Paise = ""
        Dim Hundreds As String = ""
        ' Indexed by the pass counter I; index 1 stays Nothing, so the lowest group gets no place
        ' word.
        Dim place(9) As String
        place(2) = " Thousand "
        place(3) = " Lakhs "
        place(4) = " Crores "
        place(5) = " Trillion "

        ' Str always writes a period as the decimal separator, which the InStr search relies on.
        MyNumber = Trim(Str(MyNumber))
        ' Make sure that there are at most 9 digits in the integral part of the number to store
        If MyNumber > 999999999.99 Then Return "Digit excced Maximum limit"

        Dim decimalPos As Integer = InStr(MyNumber, ".")

        If decimalPos > 0 Then
            ' decimalPos is location of decimal point in string. 
            Paise = GetTens(Left(Mid(MyNumber, decimalPos + 1) & "00", 2))
            MyNumber = Trim(Left(MyNumber, decimalPos - 1))
        End If

        Dim I As Object = 1
        ' Each pass names the rightmost group and cuts it off: three digits first, then two each
        ' for thousands, lakhs and crores. For 1234567 the passes take 567, 34 and 12.
        Do While MyNumber <> ""
            ' From the second pass on only two digits are read, so GetHundreds is reached on the
            ' first pass only.
            If I >= 2 Then
                Temp = CInt(Right(MyNumber, 2))
            ElseIf Len(MyNumber) = 2 Then
                Temp = CInt(Right(MyNumber, 2))  'Get last 2 figures
            ElseIf Len(MyNumber) = 1 Then
                Temp = CInt(Right(MyNumber, 1))
            Else
                Temp = CInt(Right(MyNumber, 3))
            End If

            If Temp > 99 Then
                Temp = CInt(Right(MyNumber, 3))
                Hundreds = GetHundreds(Temp)
            ElseIf Temp <= 99 And Temp > 9 Then
                Temp = CInt(Right(MyNumber, 2)) 'Get last 2 figures
                Hundreds = GetTens(Temp)
            ElseIf Temp < 10 Then
                Temp = CInt(Right(MyNumber, 2)) 'Get last 2 figures
                Hundreds = GetDigit(Temp)

            End If

            ' A zero group, such as 000 in 5000, yields no words and no place word.
            If Not Hundreds = "" Then
                Rupees = Hundreds & place(I) & Rupees
            End If

            If I = 2 Then
                If Len(MyNumber) = 1 Then
                    MyNumber = ""
                Else
                    MyNumber = Left(MyNumber, Len(MyNumber) - 2)
                End If
            ElseIf I = 3 Then
                If Len(MyNumber) >= 3 Then
                    MyNumber = Left(MyNumber, Len(MyNumber) - 2)
                Else
                    MyNumber = ""
                End If
            ElseIf I = 4 Then
                ' Crores is the last group; the limit check above keeps the integer part to nine
                ' digits at most.
                MyNumber = ""
            Else
                If Len(MyNumber) <= 2 Then
                    MyNumber = ""
                Else
                    MyNumber = Left(MyNumber, Len(MyNumber) - 3)
                End If
            End If
            I = I + 1
        Loop
        ' Only an exact One is made singular; otherwise the label goes first, as in Rupees Twelve.
        Select Case Rupees
            Case ""
                Rupees = "No Rupees"
            Case "One"
                Rupees = "One Rupee"
            Case Else
                Rupees = " Rupees " & Rupees
        End Select

        Select Case Paise
            Case ""
                Paise = ""
            Case "One"
                Paise = " and One Paisa"
            Case Else
                Paise = " and " & Paise & " Paisas"
        End Select

        SpellNumber = Rupees & Paise & " Only"
        iLoop = 0
    End Function
    ''' <summary>
    ''' Left-pads to three digits so each digit sits at a fixed position; 567 gives Five Hundred
    ''' Sixty Seven, and zero gives an empty string.
    ''' </summary>
    Function GetHundreds(ByVal MyNumber) As String
        Dim result As String = ""
        Dim Hundred As String = ""
        If Val(MyNumber) = 0 Then Return result
        MyNumber = Right("000" & MyNumber, 3)
        'Use of 000 if hundred place digit is not there.
        ' Convert the hundreds place. 
        If Mid(MyNumber, 1, 1) <> "0" Then
            ' iLoop alternates the wording: with iLoop at zero the hundreds digit gets Hundred and
            ' iLoop becomes one, and the next such call gets Lac and resets it.
            If iLoop > 0 Then
                Hundred = GetDigit(Mid(MyNumber, 1, 1)) & " Lac "
                iLoop = 0
            Else
                Hundred = GetDigit(Mid(MyNumber, 1, 1)) & " Hundred "
                iLoop = iLoop + 1
            End If

        End If
        ' Convert the tens and ones place. 
        If Mid(MyNumber, 2, 1) <> "0" Then
            Hundred = Hundred & GetTens(Mid(MyNumber, 2))
        Else
            Hundred = Hundred & GetDigit(Mid(MyNumber, 3))
        End If
        result = Hundred
        Return result
    End Function
    ''' <summary>
    ''' Reads the first character: a leading 1 picks a teen by full value, and any other digit gives
    ''' the tens word plus GetDigit of the last character, so 67 gives Sixty Seven and 05 gives
    ''' Five.
    ''' </summary>
    Public Function GetTens(ByVal TensText)
        ' Initialize result.
        Dim Result As String = ""
        Dim TensText2 As Double
        If Val(Left(TensText, 1)) = 1 Then
            TensText2 = Val(TensText)
            If TensText2 = 10 Then
                Result = "Ten"
            ElseIf TensText2 = 11 Then
                Result = "Eleven"
            ElseIf TensText2 = 12 Then
                Result = "Twelve"
            ElseIf TensText2 = 13 Then
                Result = "Thirteen"
            ElseIf TensText2 = 14 Then
                Result = "Fourteen"
            ElseIf TensText2 = 15 Then
                Result = "Fifteen"
            ElseIf TensText2 = 16 Then
                Result = "Sixteen"
            ElseIf TensText2 = 17 Then
                Result = "Seventeen"
            ElseIf TensText2 = 18 Then
                Result = "Eighteen"
            ElseIf TensText2 = 19 Then
                Result = "Nineteen"
            End If
        Else
            TensText2 = Val(Left(TensText, 1))
            If TensText2 = 2 Then
                Result = "Twenty "
            ElseIf TensText2 = 3 Then
                Result = "Thirty "
            ElseIf TensText2 = 4 Then
                Result = "Forty "
            ElseIf TensText2 = 5 Then
                Result = "Fifty "
            ElseIf TensText2 = 6 Then
                Result = "Sixty "
            ElseIf TensText2 = 7 Then
                Result = "Seventy "
            ElseIf TensText2 = 8 Then
                Result = "Eighty "
            ElseIf TensText2 = 9 Then
                Result = "Ninety "
            End If
            ' Retrieve ones place. 
            Result = Result & GetDigit(Right(TensText, 1))
        End If
        GetTens = Result

    End Function
    ''' <summary>
    ''' Zero or any value outside 1 to 9 gives an empty string, meaning there is nothing to say.
    ''' </summary>
    Public Function GetDigit(ByVal Digit)
        Dim Digit2 As Double
        Digit2 = Val(Digit)
        If Digit2 = 1 Then
            GetDigit = "One"
        ElseIf Digit2 = 2 Then
            GetDigit = "Two"
        ElseIf Digit2 = 3 Then
            GetDigit = "Three"
        ElseIf Digit2 = 4 Then
            GetDigit = "Four"
        ElseIf Digit2 = 5 Then
            GetDigit = "Five"
        ElseIf Digit2 = 6 Then
            GetDigit = "Six"
        ElseIf Digit2 = 7 Then
            GetDigit = "Seven"
        ElseIf Digit2 = 8 Then
            GetDigit = "Eight"
        ElseIf Digit2 = 9 Then
            GetDigit = "Nine"
        Else
            GetDigit = ""
        End If
    End Function

End Module
