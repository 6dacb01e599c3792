Module KimLib01
    ''' <summary>
    ''' True only when strNum is exactly lngLen characters long and each one is a digit or A to F.
    ''' </summary>
    Function ChkValHex(ByVal strNum As String, ByVal lngLen As Integer) As Boolean
        '--------- CHECK FUNCTION ------------------------------------------------
        'Purpose: Check Hex.
        'Inputs: strNum
        '        LngLen
        'Outputs: Boolean (true/false)
        '-------------------------------------------------------------------------
        Dim i      As Integer
        Dim strTmp As String

        ' An early exit returns the Boolean default, False.
        If Len(strNum) <> lngLen Then
            Exit Function
        End If

        For i = 1 To lngLen
            strTmp = Mid(strNum, i, 1)
            If strTmp < "0" Or strTmp > "9" Then
                If strTmp < "A" Or strTmp > "F" Then
                    Exit Function
                End If
            End If
        Next i

        ChkValHex = True
    End Function

    Function Hex2(ByRef bytB As Byte) As String
        '--------- FUNCTION ---------------------------------------------------------
        'Purpose: Hex a Byte and fills with Zeros at left until complete two digits.
        'Inputs: A Byte.
        'Outputs: A String in Hexadecimal.
        '-------------------------------------------------------------------------
        Dim strHex As String
        ' Hex adds no leading zero, so 10 gives "A", and the loop pads it to "0A".
        strHex = Hex(bytB)
        While Len(strHex) < 2 : strHex = "0" + strHex : End While
        Hex2 = strHex
    End Function

    Function StrByte2StrHex(ByRef sStrByte As String) As String
        '----------FUNCTION --------------------------------------------------------------------------------
        'Purpose: Convert ByteString into HexaString.
        'Inputs:  StrByte, a string of bytes.
        'Outputs: Same string of bytes in Hex.
        'Notes: Example:
        '       StrByte="X3HEREWISHYOUCOULDIT"
        '       Is converted to:
        '       StrHex =58334845524557495348594F55434F554C444954
        '       As it can be seen, It doubles original lenght.
        '-------------------------------------------------------------------------------------------------
        Dim sTmp As String,
            nInd As Short
        sTmp = ""
        For nInd = 1 To Len(sStrByte)
            ' Asc gives the character's code, and each character becomes exactly two hex digits.
            sTmp = sTmp + Hex2(Asc(Mid(sStrByte, nInd, 1)))
        Next nInd
        StrByte2StrHex = sTmp
    End Function

    Function StrHex2Byte(ByRef sStrHex As String) As Byte
        '----------- FUNCTION --------------------------------------------------------------------------------
        'Purpose: Converts 2 bytes in Hex into a byte.
        'Inputs:  A Two Byte String in Hex.
        'Outputs: a Byte.
        '-------------------------------------------------------------------------------------------------
        StrHex2Byte = Val("&H" + Mid(sStrHex, 1, 2))
    End Function
    Function StrHex2StrByte(ByRef sStrHex As String) As String
        '----------FUNCTION --------------------------------------------------------------------------------
        'Purpose: Convert an HexaString into a ByteString.
        'Inputs:  sHex - Hexadecimal numbers in String, eg: A37F
        'Outputs: sByte - String.
        'Notes:   It is exact reverse of StrByte2StrHex(). Eg:
        '         sStrHex =303142444534443743330D0A
        '         Is converted to
        '         StrByte =01BDE4D7C30d0A
        '--------------------------------------------------------------------------------------------------
        Dim sTmp As String,
            nInd As Short
        sTmp = ""
        ' Input is read in pairs. With an odd length the last digit is read alone, so a trailing
        ' "A" gives 10.
        For nInd = 1 To Len(sStrHex) Step 2
            sTmp = sTmp + Chr(StrHex2Byte(Mid$(sStrHex, nInd, 2)))
        Next nInd
        StrHex2StrByte = sTmp
    End Function

    Function StringLen20(ByRef StrString As String) As String
        '----------FUNCTION --------------------------------------------------------------------------------
        'Purpose: Fills Up a String to 20 Bytes
        'Inputs: StrString - The String to be filled
        'Outputs: A filled String.
        '--------------------------------------------------------------------------------------------------
        While Len(StrString) < 20
            ' StrString is ByRef, so a short caller string is padded in place as well.
            StrString = StrString + Chr(32)
        End While
        ' Longer input is cut to its first 20 characters only in the result. The caller's variable
        ' keeps its full length.
        StringLen20 = Left$(StrString, 20)
    End Function

   

End Module
