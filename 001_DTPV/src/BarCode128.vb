''' <summary>
''' Turns a text into Code 128 bar code data in three forms: a string of run widths drawn as
''' vertical lines on a late-bound drawing object, the same string handed to the label form, or a
''' character string for a bar code font. The constructor fills a 107-entry table, each entry
''' pairing a check value, a character and a width pattern. Barras and Texto read that table both by
''' position and by character, so it must be built, or replaced through Tabla, before either runs.
''' GenerarBarras and GenerarBarrasImpresora both get their pattern from Barras. PonerFuente looks
''' up the font name set by the constructor or by AsignarFuente.
''' </summary>
Class BarCode128
    'EAN128
    Private mvarTabla As colC128
    ''' <summary>
    ''' Font name that PonerFuente searches for; the constructor sets a default and AsignarFuente
    ''' replaces it.
    ''' </summary>
    Private mvarFuente As String

    ''' <summary>
    ''' Barras keeps only set B and encodes every other member as set A; Texto handles A, B and C,
    ''' and gives Auto and CodABC no start value.
    ''' </summary>
    Public Enum eTipoDeCódigo128
        cC128_A = 1
        cC128_B = 2
        cC128_C = 3
        Auto = 4
        CodABC = 5
    End Enum

    ''' <summary>
    ''' Draws the pattern from Barras as vertical lines on DC. Each pattern digit is a run of that
    ''' many lines spaced Densidad apart. Runs are black for odd digit positions and white for even
    ''' ones. Ten steps of blank space come before the bars and ten white lines after.
    ''' </summary>
    Public Function GenerarBarras(ByRef Texto As String, ByRef DC As Object, Optional ByRef Codificación As eTipoDeCódigo128 = eTipoDeCódigo128.cC128_B, Optional ByRef X As Single = -1, Optional ByRef Y As Single = -1, Optional ByRef Densidad As Single = 15, Optional ByRef Alto As Single = 250, Optional ByRef ImprimirTexto As Boolean = False, Optional ByRef Fuente As String = "System", Optional ByRef Tamaño As Short = 4) As Boolean

        ' DrawWidth is set where DC supports it; an object without that member is still drawn on.
        On Error Resume Next
        DC.DrawWidth = 1
        On Error GoTo 0
        Dim Grueso
        Grueso = Densidad

        Dim Barra As String, Millar As Short, i As Short, Peso As Short, CX2 As Single
        Dim TextoH

        ' With -1 the drawing continues from DC's current position.
        If Y = -1 Then Y = DC.CurrentY
        If X = -1 Then
            CX2 = DC.CurrentX
        Else
            CX2 = X
        End If
        ' TextoH keeps the left edge so the caption can be centred under the whole drawn width,
        ' quiet zones included.
        TextoH = CX2

        ' Leading quiet zone: nothing is drawn over these ten steps, so with Densidad 15 the first
        ' bar starts 150 units right of the start.
        CX2 += 10 * Densidad

        ' Codificación is passed on by reference, so the remapping in Barras also reaches this
        ' method's caller.
        Barra = Barras(Texto, Codificación)

        For Millar = 1 To Len(Barra)

            ' Each character of Barra is one digit giving a run width. For example, the set B
            ' start "211214" gives 2 black, 1 white, 1 black, 2 white, 1 black and 4 white steps:
            ' 11 in all, or 165 units at Densidad 15.
            Peso = Val(Mid(Barra, Millar, 1))

            For i = 1 To Peso
                ' Odd digit positions draw black and even ones white. Each pattern before the
                ' seven-digit last one has six digits, so every added pattern starts again on a
                ' black run.
                If Millar Mod 2 = 0 Then
                    DC.Line(CX2, Y, CX2, Y + Alto, ColorTranslator.ToOle(Color.White))
                Else
                    DC.Line(CX2, Y, CX2, Y + Alto, ColorTranslator.ToOle(Color.Black))
                End If
                CX2 += Grueso
            Next i
        Next Millar

        ' Trailing quiet zone of ten white lines, so CX2 ends ten steps past the last bar.
        For Millar = 1 To 10
            DC.Line(CX2, Y, CX2, Y + Alto, ColorTranslator.ToOle(Color.White))
            CX2 += Grueso
        Next Millar

        If ImprimirTexto Then
            DC.Font.Name = Fuente
            DC.Font.Size = Tamaño
            DC.CurrentY = Y + Alto
            ' Centres the caption by adding half of the leftover width to the left edge: with a
            ' drawn width of 1000 and a text width of 200, the text starts 400 units right of
            ' TextoH.
            DC.CurrentX = TextoH + ((CX2 - TextoH) - DC.TextWidth(Texto)) / 2
            DC.Print(Texto)
        End If
    End Function

    ''' <summary>
    ''' Only builds the pattern and hands it to etiquetas.patron_barras. Drawing is left to the label form,
    ''' and the position, size and font arguments do not change the result.
    ''' </summary>
    Public Function GenerarBarrasImpresora(ByRef Texto As String, Optional ByRef Codificación As eTipoDeCódigo128 = eTipoDeCódigo128.cC128_B, Optional ByRef X As Single = -1, Optional ByRef Y As Single = -1, Optional ByRef Densidad As Single = 10, Optional ByRef Alto As Single = 250, Optional ByRef ImprimirTexto As Boolean = False, Optional ByRef Fuente As String = "System", Optional ByRef Tamaño As Short = 4) As Boolean

        Dim Barra As String

        Barra = (Barras(Texto, Codificación))
        ' Each call overwrites the pattern held by the label form, so only the latest text is kept
        ' there.
        etiquetas.patron_barras = Barra
    End Function

    ''' <summary>
    ''' Builds the full width string: the start pattern, one pattern per recognised character, the
    ''' check pattern, then the stop pattern. The sum starts at the start value (103 for A, 104 for
    ''' B) and adds each matched entry's Valor times the character's position. For "A" in set B: 104
    ''' + 33 x 1 = 137, and 137 Mod 103 = 34, so the check pattern is the one at position 35.
    ''' </summary>
    Public Function Barras(ByRef Texto As String, Optional ByRef Codificación As eTipoDeCódigo128 = eTipoDeCódigo128.cC128_B) As String
        Dim Barra As String, Valor As Integer
        ' Set B is kept; any other set (C, Auto, CodABC or none) is encoded in set A. Because the
        ' argument is ByRef, the caller's variable is then also set to A.
        If Codificación <> eTipoDeCódigo128.cC128_B Then Codificación = eTipoDeCódigo128.cC128_A
        Select Case Codificación
            Case eTipoDeCódigo128.cC128_A
                Barra = mvarTabla.Item(104).Patrón
                Valor = 103
            Case eTipoDeCódigo128.cC128_B
                Barra = mvarTabla.Item(105).Patrón
                Valor = 104
            Case eTipoDeCódigo128.cC128_C
                Barra = mvarTabla.Item(106).Patrón
                Valor = 105
        End Select

        Dim i, j, Peso As Short

        If Codificación = eTipoDeCódigo128.cC128_C Then
        Else
            ' A character that matches no loop adds neither a pattern nor a weight, but still
            ' counts toward the positions of the characters after it.
            For i = 1 To Len(Texto) Step 1
                ' Positions 1 to 63 hold space through "^" and are matched by Código in both sets.
                For j = 1 To 63 Step 1
                    If mvarTabla.Item(j).Código = Mid(Texto, i, 1) Then
                        Barra = Barra & mvarTabla.Item(j).Patrón
                        Valor = Valor + mvarTabla.Item(j).Valor * i
                        Exit For
                    End If
                Next j

                ' Set A control characters are matched by character code 0 to 31, not by Código,
                ' and take positions 65 to 96.
                If Codificación = eTipoDeCódigo128.cC128_A Then
                    For j = 0 To 31 Step 1
                        If j = Asc(Mid(Texto, i, 1)) Then
                            ' A control code j uses position j + 65, so character code 9 takes
                            ' position 74 and adds Valor 73 times its position.
                            Barra = Barra & mvarTabla.Item(j + 65).Patrón
                            Valor = Valor + mvarTabla.Item(j + 65).Valor * i
                            Exit For
                        End If
                    Next j
                Else
                    ' Set B goes on with positions 64 to 94, "_" through "}", matched by Código.
                    For j = 64 To 94 Step 1
                        If mvarTabla.Item(j).Código = Mid(Texto, i, 1) Then
                            Barra = Barra & mvarTabla.Item(j).Patrón
                            Valor = Valor + mvarTabla.Item(j).Valor * i
                            Exit For
                        End If
                    Next j
                End If

                ' Characters with codes 127 to 134 take positions 95 to 102, in either set.
                For j = 95 To 102 Step 1
                    If (Asc(Mid(Texto, i, 1)) = j + 32) Then
                        Barra = Barra & mvarTabla.Item(j).Patrón
                        Valor = Valor + mvarTabla.Item(j).Valor * i
                        Exit For
                    End If
                Next j
            Next i
        End If

        ' The remainder, 0 to 102, picks the entry one position higher, whose Valor equals the
        ' remainder; empty text in set B gives 104 Mod 103 = 1 and the pattern at position 2.
        Barra = Barra & mvarTabla.Item((Valor Mod 103) + 1).Patrón
        ' Position 107 holds the last table entry and the only seven-digit pattern, and it closes
        ' the string.
        Barra = Barra & mvarTabla.Item(107).Patrón

        Return Barra

    End Function

    ''' <summary>
    ''' Sets Objeto's font to the stored name if that name appears in Objeto.Fonts, compared without
    ''' case or outer spaces, and returns True only then. Any error raised while searching or
    ''' setting makes it return False, even after a match.
    ''' </summary>
    Public Function PonerFuente(ByRef Objeto As Object) As Boolean
        Dim i As Short
        PonerFuente = False
        On Error Resume Next

        For i = 0 To Objeto.FontCount - 1
            If UCase(Trim(mvarFuente)) = UCase(Trim(Objeto.Fonts(i))) Then
                Objeto.Font.Name = mvarFuente
                PonerFuente = True
                Exit For
            End If
        Next
        If Err.Number Then PonerFuente = False
        On Error GoTo 0
    End Function

    ''' <summary>
    ''' Only stores the name for PonerFuente; it returns False in every case.
    ''' </summary>
    Public Function AsignarFuente(ByRef Fuente As String) As Boolean

        AsignarFuente = False
        mvarFuente = Fuente


    End Function

    Public ReadOnly Property Fuente() As String
        Get
            Fuente = mvarFuente
        End Get
    End Property

    ''' <summary>
    ''' Replacing the table affects every later call of Barras and Texto, which expect the positions
    ''' laid out by InicializarTabla.
    ''' </summary>
    Public Property Tabla() As colC128
        Get
            Tabla = mvarTabla
        End Get
        Set(ByVal Value As colC128)
            mvarTabla = Value
        End Set
    End Property

    ''' <summary>
    ''' Builds a character string rather than widths: a start character, the data characters, a
    ''' check character and a closing "j". The sum follows the same rule as Barras: the start value
    ''' plus each value times its position. For "A" in set B: Chr(204), then "A"; 104 + 33 = 137,
    ''' and 137 Mod 103 = 34, which becomes Chr(66), "B", giving Chr(204) &amp; "AB" &amp; "j".
    ''' </summary>
    Public Function Texto(ByRef Frase As String, Optional ByRef Clase As eTipoDeCódigo128 = eTipoDeCódigo128.cC128_A) As String
        Dim Valor As Integer, Millar, Código As Short, Etiqueta As String
        Dim ValorCódigo As Short
        ' Auto and CodABC match no case, so Valor stays 0, the start character is Chr(0) and the
        ' sum starts at -100.
        Select Case Clase
            Case eTipoDeCódigo128.cC128_A
                Valor = 203
            Case eTipoDeCódigo128.cC128_B
                Valor = 204
            Case eTipoDeCódigo128.cC128_C
                Valor = 205
        End Select
        ' The start character is Chr of 203 to 205, and the check sum starts from that number
        ' less 100.
        Etiqueta = Chr(Valor)
        Valor = Valor - 100
        If Clase = eTipoDeCódigo128.cC128_C Then
            For Millar = 1 To Len(Frase) Step 2

                ' Set C reads the text two digits at a time, and Val turns each pair into its
                ' value, at table position value + 1. With an odd length the last pair is a single
                ' digit. The weight is the pair's number, so it goes 1, 2, 3, and so on.
                ValorCódigo = Val(Mid(Frase, Millar, 2))
                ' For "1234" the pairs are 12 and 34, written as the Códigos at positions 13 and
                ' 35 ("," and "B"), with a sum of 105 + 12 x 1 + 34 x 2 = 185. Pairs 95 to 99 land
                ' on entries with an empty Código, so they add no character but are still
                ' weighted.
                Etiqueta = Etiqueta & mvarTabla.Item(ValorCódigo + 1).Código
                Valor = Valor + ValorCódigo * ((Millar + 1) \ 2)
            Next Millar
        Else
            For Millar = 1 To Len(Frase) Step 1
                Select Case Clase
                    Case eTipoDeCódigo128.cC128_A
                        ' Me. is needed because the local Valor hides the private function of that
                        ' name; a character with no entry gives -1.
                        ValorCódigo = Me.Valor(Mid(Frase, Millar, 1))
                        ' Only values below 64 are written in set A; other characters are left out
                        ' of the string but still weighted.
                        If ValorCódigo < 64 Then Etiqueta = Etiqueta & Mid(Frase, Millar, 1)
                    Case eTipoDeCódigo128.cC128_B
                        ValorCódigo = Me.Valor(Mid(Frase, Millar, 1))
                        ' Set B writes values below 95.
                        If ValorCódigo < 95 Then Etiqueta = Etiqueta & Mid(Frase, Millar, 1)
                    Case eTipoDeCódigo128.cC128_C
                End Select
                ' Every character is weighted, including those not written; an unknown one adds -1
                ' times its position, which lowers the sum.
                Valor = Valor + ValorCódigo * Millar
            Next Millar
        End If
        ' The check value is the sum Mod 103, mapped to a character as the data and start
        ' characters are, and appended as the check character.
        Código = Valor Mod 103
        ' Values 0 to 94 map to Chr(value + 32) and 95 to 102 to Chr(value + 100); "1234" in set C
        ' gives 185 Mod 103 = 82, so Chr(114), "r".
        Etiqueta = Etiqueta & Chr(If(Código < 95, Código + 32, Código + 100))
        Etiqueta = Etiqueta & "j"

        Return Etiqueta

    End Function


    ''' <summary>
    ''' Returns the pattern of the first entry whose Código equals Texto, or "" if there is none.
    ''' For example, "'" resolves to the entry with Valor 7.
    ''' </summary>
    Private Function Patrón(ByRef Texto As String) As String

        For Each elemento As C128 In mvarTabla
            If elemento.Código = Texto Then Return elemento.Patrón
        Next

        Return ""
    End Function

    ''' <summary>
    ''' First match wins. Every entry from Valor 95 on has an empty Código, so "" resolves to 95,
    ''' and -1 means no entry.
    ''' </summary>
    Private Function Valor(ByRef Texto As String) As Short

        For Each elemento As C128 In mvarTabla
            If elemento.Código = Texto Then Return elemento.Valor
        Next

        Return -1
    End Function
    ''' <summary>
    ''' Fills the table in a fixed order that Barras and Texto depend on: the nth Add gets Valor n -
    ''' 1. Each Patrón digit is a run width in GenerarBarras; the first entry's "212222" spans 11
    ''' steps and the seven-digit last one 13.
    ''' </summary>
    Sub InicializarTabla()
        Dim elemento As C128
        elemento = mvarTabla.Add("A1", "")
        elemento.Valor = 0
        elemento.Código = " "
        elemento.Patrón = "212222"

        elemento = mvarTabla.Add("A2", "")
        elemento.Valor = 1
        elemento.Código = "!"
        elemento.Patrón = "222122"

        elemento = mvarTabla.Add("A3", "")
        elemento.Valor = 2
        elemento.Código = """"
        elemento.Patrón = "222221"

        elemento = mvarTabla.Add("A4", "")
        elemento.Valor = 3
        elemento.Código = "#"
        elemento.Patrón = "121223"

        elemento = mvarTabla.Add("A5", "")
        elemento.Valor = 4
        elemento.Código = "$"
        elemento.Patrón = "121322"

        elemento = mvarTabla.Add("A6", "")
        elemento.Valor = 5
        elemento.Código = "%"
        elemento.Patrón = "131222"

        elemento = mvarTabla.Add("A7", "")
        elemento.Valor = 6
        elemento.Código = "&"
        elemento.Patrón = "122213"

        elemento = mvarTabla.Add("A8", "")
        elemento.Valor = 7
        elemento.Código = "'"
        elemento.Patrón = "122312"

        elemento = mvarTabla.Add("A9", "")
        elemento.Valor = 8
        elemento.Código = "("
        elemento.Patrón = "132212"

        elemento = mvarTabla.Add("A10", "")
        elemento.Valor = 9
        elemento.Código = ")"
        elemento.Patrón = "221213"

        elemento = mvarTabla.Add("A11", "")
        elemento.Valor = 10
        elemento.Código = "*"
        elemento.Patrón = "221312"

        elemento = mvarTabla.Add("A12", "")
        elemento.Valor = 11
        elemento.Código = "+"
        elemento.Patrón = "231212"

        elemento = mvarTabla.Add("A13", "")
        elemento.Valor = 12
        elemento.Código = ","
        elemento.Patrón = "112232"

        elemento = mvarTabla.Add("A14", "")
        elemento.Valor = 13
        elemento.Código = "-"
        elemento.Patrón = "122132"

        elemento = mvarTabla.Add("A15", "")
        elemento.Valor = 14
        elemento.Código = "."
        elemento.Patrón = "122231"

        elemento = mvarTabla.Add("A16", "")
        elemento.Valor = 15
        elemento.Código = "/"
        elemento.Patrón = "113222"

        elemento = mvarTabla.Add("A17", "")
        elemento.Valor = 16
        elemento.Código = "0"
        elemento.Patrón = "123122"

        elemento = mvarTabla.Add("A18", "")
        elemento.Valor = 17
        elemento.Código = "1"
        elemento.Patrón = "123221"

        elemento = mvarTabla.Add("A19", "")
        elemento.Valor = 18
        elemento.Código = "2"
        elemento.Patrón = "223211"

        elemento = mvarTabla.Add("A20", "")
        elemento.Valor = 19
        elemento.Código = "3"
        elemento.Patrón = "221132"

        elemento = mvarTabla.Add("A21", "")
        elemento.Valor = 20
        elemento.Código = "4"
        elemento.Patrón = "221231"

        elemento = mvarTabla.Add("A22", "")
        elemento.Valor = 21
        elemento.Código = "5"
        elemento.Patrón = "213212"

        elemento = mvarTabla.Add("A23", "")
        elemento.Valor = 22
        elemento.Código = "6"
        elemento.Patrón = "223112"

        elemento = mvarTabla.Add("A24", "")
        elemento.Valor = 23
        elemento.Código = "7"
        elemento.Patrón = "312131"

        elemento = mvarTabla.Add("A25", "")
        elemento.Valor = 24
        elemento.Código = "8"
        elemento.Patrón = "311222"

        elemento = mvarTabla.Add("A26", "")
        elemento.Valor = 25
        elemento.Código = "9"
        elemento.Patrón = "321122"

        elemento = mvarTabla.Add("A27", "")
        elemento.Valor = 26
        elemento.Código = ":"
        elemento.Patrón = "321221"

        elemento = mvarTabla.Add("A28", "")
        elemento.Valor = 27
        elemento.Código = ";"
        elemento.Patrón = "312212"

        elemento = mvarTabla.Add("A29", "")
        elemento.Valor = 28
        elemento.Código = "<"
        elemento.Patrón = "322112"

        elemento = mvarTabla.Add("A30", "")
        elemento.Valor = 29
        elemento.Código = "="
        elemento.Patrón = "322211"

        elemento = mvarTabla.Add("A31", "")
        elemento.Valor = 30
        elemento.Código = ">"
        elemento.Patrón = "212123"

        elemento = mvarTabla.Add("A32", "")
        elemento.Valor = 31
        elemento.Código = "?"
        elemento.Patrón = "212321"

        elemento = mvarTabla.Add("A33", "")
        elemento.Valor = 32
        elemento.Código = "@"
        elemento.Patrón = "232121"

        elemento = mvarTabla.Add("A34", "")
        elemento.Valor = 33
        elemento.Código = "A"
        elemento.Patrón = "111323"

        elemento = mvarTabla.Add("A35", "")
        elemento.Valor = 34
        elemento.Código = "B"
        elemento.Patrón = "131123"

        elemento = mvarTabla.Add("A36", "")
        elemento.Valor = 35
        elemento.Código = "C"
        elemento.Patrón = "131321"

        elemento = mvarTabla.Add("A37", "")
        elemento.Valor = 36
        elemento.Código = "D"
        elemento.Patrón = "112313"

        elemento = mvarTabla.Add("A38", "")
        elemento.Valor = 37
        elemento.Código = "E"
        elemento.Patrón = "132113"

        elemento = mvarTabla.Add("A39", "")
        elemento.Valor = 38
        elemento.Código = "F"
        elemento.Patrón = "132311"

        elemento = mvarTabla.Add("A40", "")
        elemento.Valor = 39
        elemento.Código = "G"
        elemento.Patrón = "211313"

        elemento = mvarTabla.Add("A41", "")
        elemento.Valor = 40
        elemento.Código = "H"
        elemento.Patrón = "231113"

        elemento = mvarTabla.Add("A42", "")
        elemento.Valor = 41
        elemento.Código = "I"
        elemento.Patrón = "231311"

        elemento = mvarTabla.Add("A43", "")
        elemento.Valor = 42
        elemento.Código = "J"
        elemento.Patrón = "112133"

        elemento = mvarTabla.Add("A44", "")
        elemento.Valor = 43
        elemento.Código = "K"
        elemento.Patrón = "112331"

        elemento = mvarTabla.Add("A45", "")
        elemento.Valor = 44
        elemento.Código = "L"
        elemento.Patrón = "132131"

        elemento = mvarTabla.Add("A46", "")
        elemento.Valor = 45
        elemento.Código = "M"
        elemento.Patrón = "113123"

        elemento = mvarTabla.Add("A47", "")
        elemento.Valor = 46
        elemento.Código = "N"
        elemento.Patrón = "113321"

        elemento = mvarTabla.Add("A48", "")
        elemento.Valor = 47
        elemento.Código = "O"
        elemento.Patrón = "133121"

        elemento = mvarTabla.Add("A49", "")
        elemento.Valor = 48
        elemento.Código = "P"
        elemento.Patrón = "313121"

        elemento = mvarTabla.Add("A50", "")
        elemento.Valor = 49
        elemento.Código = "Q"
        elemento.Patrón = "211331"

        elemento = mvarTabla.Add("A51", "")
        elemento.Valor = 50
        elemento.Código = "R"
        elemento.Patrón = "231131"

        elemento = mvarTabla.Add("A52", "")
        elemento.Valor = 51
        elemento.Código = "S"
        elemento.Patrón = "213113"

        elemento = mvarTabla.Add("A53", "")
        elemento.Valor = 52
        elemento.Código = "T"
        elemento.Patrón = "213311"

        elemento = mvarTabla.Add("A54", "")
        elemento.Valor = 53
        elemento.Código = "U"
        elemento.Patrón = "213131"

        elemento = mvarTabla.Add("A55", "")
        elemento.Valor = 54
        elemento.Código = "V"
        elemento.Patrón = "311123"

        elemento = mvarTabla.Add("A56", "")
        elemento.Valor = 55
        elemento.Código = "W"
        elemento.Patrón = "311321"

        elemento = mvarTabla.Add("A57", "")
        elemento.Valor = 56
        elemento.Código = "X"
        elemento.Patrón = "331121"

        elemento = mvarTabla.Add("A58", "")
        elemento.Valor = 57
        elemento.Código = "Y"
        elemento.Patrón = "312113"

        elemento = mvarTabla.Add("A59", "")
        elemento.Valor = 58
        elemento.Código = "Z"
        elemento.Patrón = "312311"

        elemento = mvarTabla.Add("A60", "")
        elemento.Valor = 59
        elemento.Código = "["
        elemento.Patrón = "332111"

        elemento = mvarTabla.Add("A61", "")
        elemento.Valor = 60
        elemento.Código = "\"
        elemento.Patrón = "314111"

        elemento = mvarTabla.Add("A62", "")
        elemento.Valor = 61
        elemento.Código = "]"
        elemento.Patrón = "221411"

        elemento = mvarTabla.Add("A63", "")
        elemento.Valor = 62
        elemento.Código = "^"
        elemento.Patrón = "431111"

        elemento = mvarTabla.Add("A64", "")
        elemento.Valor = 63
        elemento.Código = "_"
        elemento.Patrón = "111224"

        elemento = mvarTabla.Add("A65", "")
        elemento.Valor = 64
        elemento.Código = "`"
        elemento.Patrón = "111422"

        elemento = mvarTabla.Add("A66", "")
        elemento.Valor = 65
        elemento.Código = "a"
        elemento.Patrón = "121124"

        elemento = mvarTabla.Add("A67", "")
        elemento.Valor = 66
        elemento.Código = "b"
        elemento.Patrón = "121421"

        elemento = mvarTabla.Add("A68", "")
        elemento.Valor = 67
        elemento.Código = "c"
        elemento.Patrón = "141122"

        elemento = mvarTabla.Add("A69", "")
        elemento.Valor = 68
        elemento.Código = "d"
        elemento.Patrón = "141221"

        elemento = mvarTabla.Add("A70", "")
        elemento.Valor = 69
        elemento.Código = "e"
        elemento.Patrón = "112214"

        elemento = mvarTabla.Add("A71", "")
        elemento.Valor = 70
        elemento.Código = "f"
        elemento.Patrón = "112412"

        elemento = mvarTabla.Add("A72", "")
        elemento.Valor = 71
        elemento.Código = "g"
        elemento.Patrón = "122114"

        elemento = mvarTabla.Add("A73", "")
        elemento.Valor = 72
        elemento.Código = "h"
        elemento.Patrón = "122411"

        elemento = mvarTabla.Add("A74", "")
        elemento.Valor = 73
        elemento.Código = "i"
        elemento.Patrón = "142112"

        elemento = mvarTabla.Add("A75", "")
        elemento.Valor = 74
        elemento.Código = "j"
        elemento.Patrón = "142211"

        elemento = mvarTabla.Add("A76", "")
        elemento.Valor = 75
        elemento.Código = "k"
        elemento.Patrón = "241211"

        elemento = mvarTabla.Add("A77", "")
        elemento.Valor = 76
        elemento.Código = "l"
        elemento.Patrón = "221114"

        elemento = mvarTabla.Add("A78", "")
        elemento.Valor = 77
        elemento.Código = "m"
        elemento.Patrón = "413111"

        elemento = mvarTabla.Add("A79", "")
        elemento.Valor = 78
        elemento.Código = "n"
        elemento.Patrón = "241112"

        elemento = mvarTabla.Add("A80", "")
        elemento.Valor = 79
        elemento.Código = "o"
        elemento.Patrón = "134111"

        elemento = mvarTabla.Add("A81", "")
        elemento.Valor = 80
        elemento.Código = "p"
        elemento.Patrón = "111242"

        elemento = mvarTabla.Add("A82", "")
        elemento.Valor = 81
        elemento.Código = "q"
        elemento.Patrón = "121142"

        elemento = mvarTabla.Add("A83", "")
        elemento.Valor = 82
        elemento.Código = "r"
        elemento.Patrón = "121241"

        elemento = mvarTabla.Add("A84", "")
        elemento.Valor = 83
        elemento.Código = "s"
        elemento.Patrón = "114212"

        elemento = mvarTabla.Add("A85", "")
        elemento.Valor = 84
        elemento.Código = "t"
        elemento.Patrón = "124112"

        elemento = mvarTabla.Add("A86", "")
        elemento.Valor = 85
        elemento.Código = "u"
        elemento.Patrón = "124211"

        elemento = mvarTabla.Add("A87", "")
        elemento.Valor = 86
        elemento.Código = "v"
        elemento.Patrón = "411212"

        elemento = mvarTabla.Add("A88", "")
        elemento.Valor = 87
        elemento.Código = "w"
        elemento.Patrón = "421112"

        elemento = mvarTabla.Add("A89", "")
        elemento.Valor = 88
        elemento.Código = "x"
        elemento.Patrón = "421211"

        elemento = mvarTabla.Add("A90", "")
        elemento.Valor = 89
        elemento.Código = "y"
        elemento.Patrón = "212141"

        elemento = mvarTabla.Add("A91", "")
        elemento.Valor = 90
        elemento.Código = "z"
        elemento.Patrón = "214121"

        elemento = mvarTabla.Add("A92", "")
        elemento.Valor = 91
        elemento.Código = "{"
        elemento.Patrón = "412121"

        elemento = mvarTabla.Add("A93", "")
        elemento.Valor = 92
        elemento.Código = "|"
        elemento.Patrón = "111143"

        elemento = mvarTabla.Add("A94", "")
        elemento.Valor = 93
        elemento.Código = "}"
        elemento.Patrón = "111341"

        elemento = mvarTabla.Add("A95", "")
        elemento.Valor = 94
        elemento.Código = "~"
        elemento.Patrón = "131141"

        ' From here on Código is empty, so these entries are found only by position or character
        ' code, never by matching a character.
        elemento = mvarTabla.Add("A96", "")
        elemento.Valor = 95
        elemento.Código = ""
        elemento.Patrón = "114113"

        elemento = mvarTabla.Add("A97", "")
        elemento.Valor = 96
        elemento.Código = ""
        elemento.Patrón = "114311"

        elemento = mvarTabla.Add("A98", "")
        elemento.Valor = 97
        elemento.Código = ""
        elemento.Patrón = "411113"

        elemento = mvarTabla.Add("A99", "")
        elemento.Valor = 98
        elemento.Código = ""
        elemento.Patrón = "411311"

        elemento = mvarTabla.Add("A100", "")
        elemento.Valor = 99
        elemento.Código = ""
        elemento.Patrón = "113141"

        elemento = mvarTabla.Add("A101", "")
        elemento.Valor = 100
        elemento.Código = ""
        elemento.Patrón = "114131"

        elemento = mvarTabla.Add("A102", "")
        elemento.Valor = 101
        elemento.Código = ""
        elemento.Patrón = "311141"

        elemento = mvarTabla.Add("A103", "")
        elemento.Valor = 102
        elemento.Código = ""
        elemento.Patrón = "411131"

        ' Positions 104, 105 and 106 are the start patterns Barras uses for sets A, B and C.
        elemento = mvarTabla.Add("A104", "")
        elemento.Valor = 103
        elemento.Código = ""
        elemento.Patrón = "211412"

        elemento = mvarTabla.Add("A105", "")
        elemento.Valor = 104
        elemento.Código = ""
        elemento.Patrón = "211214"

        elemento = mvarTabla.Add("A106", "")
        elemento.Valor = 105
        elemento.Código = ""
        elemento.Patrón = "211232"

        elemento = mvarTabla.Add("A107", "")
        elemento.Valor = 106
        elemento.Código = ""
        elemento.Patrón = "2331112"

    End Sub

    'UPGRADE_NOTE: Class_Initialize se actualizó a Class_Initialize_Renamed. Haga clic aquí para obtener más información: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="A9E4979A-37FA-4718-9994-97DD76ED70A7"'
    Private Sub Class_Initialize_Renamed()

        ' The table must exist before InicializarTabla adds to it.
        mvarFuente = "PF_C128.ttf"
        mvarTabla = New colC128
        InicializarTabla()

    End Sub
    ''' <summary>
    ''' Every new instance starts with the default font name and a filled table, so Barras and Texto
    ''' can run without further set-up.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Class_Initialize_Renamed()
    End Sub

End Class
