' Turns a scanned barcode into a sale line on the tpv form. Button2_Click picks a lookup by the
' code's first character. A prefix equal to opciones.pde looks up a family by a six-character
' special code. One equal to opciones.pdea looks up an article by that code. Any other code looks
' up an article by the whole barcode. The special lookups leave description, VAT and group in the
' form's fields, which the handler reads right after, and the price comes from the code itself.
' The keypad builds the quantity in cantidad, which is copied to tpv.cantidad before the line is
' added and cleared after it.
Imports MySql.Data.MySqlClient
Public Class LECT_COD_BARRAS
    ''' <summary>
    ''' Filled by the two special lookups from their last matching row and read by Button2_Click
    ''' straight after the call.
    ''' </summary>
    Dim descripcion_fam As String
    Dim iva_fam As String
    Dim grupo_fam As String
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' An empty scan does nothing. An empty quantity becomes 1, and a lone "-" left by the sign
        ' key becomes -1.
        If TextBox1.Text = "" Then Exit Sub
        If cantidad.Text = "" Then cantidad.Text = "1"
        If cantidad.Text = "-" Then cantidad.Text = "-1"

        tpv.cantidad.Text = cantidad.Text
        ' Example: if opciones.pde holds "2" and the scan is "2000123004500", the family is looked
        ' up with "000123" and the price is 4,50.
        If Mid(TextBox1.Text, 1, 1) = opciones.pde.Text Then
            ' The lookup fills descripcion_fam, grupo_fam and iva_fam before they are read.
            Dim id_fam As String = BUSCAR_CODIGO_BARRAS_Especial(Mid(TextBox1.Text, 2, 6))
            ' A Nothing result compares equal to "" in VB, so a code with no matching family adds
            ' no line. The price is passed in two argument positions.
            If id_fam <> "" Then tpv.añadir_linea("fcu" & id_fam, descripcion_fam, "1", sacar_importe(TextBox1.Text), grupo_fam, iva_fam, "0", "0", sacar_importe(TextBox1.Text), "0", "0", "0", "0")
        ElseIf Mid(TextBox1.Text, 1, 1) = opciones.pdea.Text Then
            Dim id_art As String = BUSCAR_CODIGO_BARRAS_Especial_Articulo(Mid(TextBox1.Text, 2, 6))
            ' Group goes as "0" because the article lookup does not read it.
            If id_art <> "" Then tpv.añadir_linea(id_art, descripcion_fam, "1", sacar_importe(TextBox1.Text), "0", iva_fam, "0", "0", sacar_importe(TextBox1.Text), "0", "0", "0", "0")
        Else
            ' The whole text is the barcode here. tpv.cantidad was already set above, before this
            ' call.
            tpv.cargar_Datos_art(BUSCAR_CODIGO_BARRAS(TextBox1.Text), "tpv")
        End If

        ' Clearing both quantities and refocusing readies the form for the next scan.
        TextBox1.Text = ""
        tpv.cantidad.Text = ""
        cantidad.Text = ""
        TextBox1.Focus()
    End Sub
    ''' <summary>
    ''' Takes characters 8 to 13, then joins the first three and the next two with a comma; the
    ''' sixth is dropped. For "2000123004500" the slice is "004500", giving "004,50". CDbl reads
    ''' that with the current culture, so it gives 4.5 where the comma is the decimal mark. The
    ''' result is a boxed Double.
    ''' </summary>
    Public Function sacar_importe(ByVal cod As String)
        Dim cantidad As String
        Dim canti As Double
        cantidad = Mid(Mid(cod, 8, 6), 1, 3) + "," + Mid(Mid(cod, 8, 6), 4, 2)
        Try
            canti = CDbl(cantidad)
        Catch
            ' A slice that does not parse, for example from a short code, gives a price of 0.
            canti = CDbl("0,00")
        End Try
        Return canti
    End Function
    Public Function BUSCAR_CODIGO_BARRAS(ByVal CODIGO As String)
        Dim id_articulo As String
        Dim v As Boolean = True
        ' The shared connection is closed before opening, so the lookup starts from a closed
        ' state. A MySQL error on open is shown and Nothing is returned.
        If Form1.dbCon IsNot Nothing Then
            Form1.dbCon.Close()
        End If

        Try
            Form1.dbCon.Open()
        Catch MyerrorSQL As MySqlException
            MsgBox(MyerrorSQL.Message)
            v = False
        End Try
        If Not v Then Return id_articulo

        Dim dbCommand As MySqlCommand
        dbCommand = New MySqlCommand
        With dbCommand

            .Connection = Form1.dbCon
            .CommandText = "SELECT * FROM `articulos` WHERE codigo_de_barras = @codigo;"
            .Parameters.AddWithValue("@codigo", CODIGO)
            .CommandType = CommandType.Text

            Dim dbReader As IDataReader = dbCommand.ExecuteReader
            ' If several rows share the barcode the last one's id wins. No match leaves Nothing.
            While dbReader.Read
                id_articulo = dbReader("id")
            End While


        End With
        Return id_articulo
    End Function
    Public Function BUSCAR_CODIGO_BARRAS_Especial(ByVal CODIGO As String)
        Dim id_familia As String
        Dim v As Boolean = True
        If Form1.dbCon IsNot Nothing Then
            Form1.dbCon.Close()
        End If

        Try
            Form1.dbCon.Open()
        Catch MyerrorSQL As MySqlException
            MsgBox(MyerrorSQL.Message)
            v = False
        End Try
        If Not v Then Return id_familia


        ' Reset so that a miss leaves an empty description and group. iva_fam keeps its earlier
        ' value, but a miss also returns no id, so Button2_Click does not use it.
        descripcion_fam = ""
        grupo_fam = ""

        Dim dbCommand As MySqlCommand
        dbCommand = New MySqlCommand
        With dbCommand

            .Connection = Form1.dbCon
            .CommandText = "SELECT * FROM `familias` WHERE cod_barr_especial = @codigo;"
            .Parameters.AddWithValue("@codigo", CODIGO)
            .CommandType = CommandType.Text

            Dim dbReader As IDataReader = dbCommand.ExecuteReader
            While dbReader.Read
                id_familia = dbReader("id")
                descripcion_fam = dbReader("descripcion")
                grupo_fam = dbReader("grupo")
                iva_fam = dbReader("iva")
            End While
            dbReader = Nothing
            ' The connection is closed once the rows are read.
            Form1.dbCon.Close()

        End With
        Return id_familia
    End Function
    Public Function BUSCAR_CODIGO_BARRAS_Especial_Articulo(ByVal CODIGO As String)
        Dim id_articulo As String
        Dim v As Boolean = True
        If Form1.dbCon IsNot Nothing Then
            Form1.dbCon.Close()
        End If

        Try
            Form1.dbCon.Open()
        Catch MyerrorSQL As MySqlException
            MsgBox(MyerrorSQL.Message)
            v = False
        End Try
        If Not v Then Return id_articulo


        descripcion_fam = ""
        grupo_fam = ""

        Dim dbCommand As MySqlCommand
        dbCommand = New MySqlCommand
        With dbCommand

            .Connection = Form1.dbCon
            ' Only the six characters after the prefix are matched, against the same column used
            ' for full barcodes.
            .CommandText = "SELECT * FROM `Articulos` WHERE codigo_de_barras = @codigo;"
            .Parameters.AddWithValue("@codigo", CODIGO)
            .CommandType = CommandType.Text

            Dim dbReader As IDataReader = dbCommand.ExecuteReader
            While dbReader.Read
                id_articulo = dbReader("id")
                descripcion_fam = dbReader("descripcion")
                iva_fam = dbReader("iva")
            End While


        End With
        Return id_articulo
    End Function
    Private Sub LECT_COD_BARRAS_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated, MyBase.VisibleChanged
        ' Each time the form is shown or activated, focus returns to the scan box so scanner input
        ' and its Enter land there. Mono raises no Activated here, so showing it does it too.
        TextBox1.Focus()
    End Sub

    Private Sub LECT_COD_BARRAS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Hides rather than closes, so the form and the quantity typed so far stay until it is
        ' shown again.
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Each digit key appends to the quantity and returns focus to the scan box, so the scanner's
    ''' input still lands there.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        cantidad.Text = cantidad.Text & "0"
        TextBox1.Focus()
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        cantidad.Text = cantidad.Text & "1"
        TextBox1.Focus()
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        cantidad.Text = cantidad.Text & "2"
        TextBox1.Focus()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        cantidad.Text = cantidad.Text & "3"
        TextBox1.Focus()
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        cantidad.Text = cantidad.Text & "4"
        TextBox1.Focus()
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        cantidad.Text = cantidad.Text & "5"
        TextBox1.Focus()
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        cantidad.Text = cantidad.Text & "6"
        TextBox1.Focus()
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        cantidad.Text = cantidad.Text & "7"
        TextBox1.Focus()
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        cantidad.Text = cantidad.Text & "8"
        TextBox1.Focus()
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        cantidad.Text = cantidad.Text & "9"
        TextBox1.Focus()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Clears the quantity, so the next scan defaults to 1.
        cantidad.Text = ""
        TextBox1.Focus()
    End Sub

    Private Sub TextBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.Click
        entrdat.entdatos(TextBox1, Me, 0)
        ' Back from the keypad (not activated again under Mono) the Enter must reach this box too.
        TextBox1.Focus()
    End Sub

    Private Sub TextBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.DoubleClick
        ' Same keypad call as a single click, but without the refocus.
        entrdat.entdatos(TextBox1, Me, 0)
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Appends the decimal separator, so "1", "," and "5" give "1,5". Unlike the digit keys, it
        ' does not refocus the scan box.
        cantidad.Text = cantidad.Text & ","
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' The sign key cycles: a bare "-" is cleared, a number is negated, and an empty box gets
        ' "-".
        If cantidad.Text = "-" Then
            cantidad.Text = ""
        ElseIf cantidad.Text <> "" Then

            ' The text is converted to a number, negated and written back: "2" gives "-2", "-2"
            ' gives "2", and "1,5" gives "-1,5" where the comma is the decimal mark.
            cantidad.Text = -(cantidad.Text)
        Else

            ' A bare "-" waits for digits, for example "-" then "3" gives "-3". If a scan comes
            ' first, Button2_Click turns it into -1.
            cantidad.Text = "-"
        End If
    End Sub

End Class
