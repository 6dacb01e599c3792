''' <summary>
''' The numeric-only key filter that the KeyPress handlers call (bare or as
''' Modsolonumeros.SoloNumeros): it gives back the key code of a digit, the decimal comma or
''' Backspace, and 0 for any other key, which the caller then drops (e.Handled = True).
''' </summary>
Module Modsolonumeros
    Function SoloNumeros(ByVal Keyascii As Short) As Short
        If InStr("1234567890,", Chr(Keyascii)) = 0 And Keyascii <> 8 Then
            SoloNumeros = 0
        Else
            SoloNumeros = Keyascii
        End If
    End Function
End Module
