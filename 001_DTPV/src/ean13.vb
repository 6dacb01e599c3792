''' <summary>
''' EAN-13 barcode drawn on a Graphics, following the EAN-13 standard: the twelve data digits are
''' CountryCode, ManufacturerCode and ProductCode joined; the thirteenth is the check digit computed
''' from them. The first digit picks the L/G set pattern of the left six digits; the right six use
''' set R; start and end guards 101, centre guard 01010; 95 modules in all. Scale multiplies sizes.
''' </summary>
Public Class ean13
    Public CountryCode As String = ""
    Public ManufacturerCode As String = ""
    Public ProductCode As String = ""
    Public ChecksumDigit As String = ""
    Public Scale As Single = 1

    Private Shared ReadOnly CodigosL() As String = {"0001101", "0011001", "0010011", "0111101", "0100011", "0110001", "0101111", "0111011", "0110111", "0001011"}
    Private Shared ReadOnly CodigosG() As String = {"0100111", "0110011", "0011011", "0100001", "0011101", "0111001", "0000101", "0010001", "0001001", "0010111"}
    Private Shared ReadOnly CodigosR() As String = {"1110010", "1100110", "1101100", "1000010", "1011100", "1001110", "1010000", "1000100", "1001000", "1110100"}
    Private Shared ReadOnly Paridad() As String = {"LLLLLL", "LLGLGG", "LLGGLG", "LLGGGL", "LGLLGG", "LGGLLG", "LGGGLL", "LGLGLG", "LGLGGL", "LGGLGL"}

    ''' <summary>The twelve data digits; anything else is an error.</summary>
    Private Function Datos() As String
        Dim d As String = CountryCode & ManufacturerCode & ProductCode
        If Len(d) <> 12 OrElse Not d.All(Function(c) Char.IsDigit(c)) Then
            Throw New ArgumentException("EAN-13 necesita 12 digitos: " & d)
        End If
        Return d
    End Function

    ''' <summary>Check digit of the twelve data digits: weights 1 and 3 from the left.</summary>
    Public Function CalculateChecksumDigit() As String
        Dim d As String = Datos()
        Dim suma As Integer = 0
        For i As Integer = 0 To 11
            suma += Val(d(i)) * If(i Mod 2 = 0, 1, 3)
        Next
        ChecksumDigit = CStr((10 - suma Mod 10) Mod 10)
        Return ChecksumDigit
    End Function

    ''' <summary>The 95 modules ("1" bar, "0" space) of the full code.</summary>
    Public Function Modulos() As String
        Dim d As String = Datos() & CalculateChecksumDigit()
        Dim p As String = Paridad(Val(d(0)))
        Dim m As String = "101"
        For i As Integer = 1 To 6
            m &= If(p(i - 1) = "L"c, CodigosL(Val(d(i))), CodigosG(Val(d(i))))
        Next
        m &= "01010"
        For i As Integer = 7 To 12
            m &= CodigosR(Val(d(i)))
        Next
        Return m & "101"
    End Function

    Public Sub DrawEan13Barcode(ByVal g As System.Drawing.Graphics, ByVal pt As System.Drawing.Point)
        Dibujar(g, pt, 1.3F, 50, 7, 0)
    End Sub

    Public Sub DrawEan13Barcode_estrecho(ByVal g As System.Drawing.Graphics, ByVal pt As System.Drawing.Point)
        Dibujar(g, pt, 1.0F, 30, 6, 0)
    End Sub

    Public Sub DrawEan13Barcode_estrecho_espaciado(ByVal g As System.Drawing.Graphics, ByVal pt As System.Drawing.Point)
        Dibujar(g, pt, 1.0F, 30, 6, 10)
    End Sub

    ''' <summary>
    ''' Draws the bars from pt (plus a lead of seven modules for the first digit, and margen), guard
    ''' bars longer, and the digits below: the first left of the bars, six under each half.
    ''' </summary>
    Private Sub Dibujar(ByVal g As System.Drawing.Graphics, ByVal pt As System.Drawing.Point, ByVal ancho As Single, ByVal alto As Single, ByVal tam_letra As Single, ByVal margen As Single)
        Dim m As String = Modulos()
        Dim d As String = Datos() & ChecksumDigit
        Dim w As Single = ancho * Scale
        Dim h As Single = alto * Scale
        Dim x0 As Single = pt.X + margen + 7 * w
        Dim letra As New System.Drawing.Font("Arial", tam_letra * Scale, System.Drawing.FontStyle.Regular)
        Dim alto_letra As Single = letra.GetHeight(g)
        For i As Integer = 0 To 94
            If m(i) = "1"c Then
                Dim guarda As Boolean = i < 3 OrElse (i >= 45 AndAlso i < 50) OrElse i >= 92
                g.FillRectangle(System.Drawing.Brushes.Black, x0 + i * w, pt.Y, w, If(guarda, h + alto_letra / 2, h))
            End If
        Next
        g.DrawString(d.Substring(0, 1), letra, System.Drawing.Brushes.Black, pt.X + margen, pt.Y + h)
        g.DrawString(d.Substring(1, 6), letra, System.Drawing.Brushes.Black, x0 + 4 * w, pt.Y + h)
        g.DrawString(d.Substring(7, 6), letra, System.Drawing.Brushes.Black, x0 + 50 * w, pt.Y + h)
    End Sub
End Class
