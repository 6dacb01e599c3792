' Adds scanned quantities to an ingredient's stock and keeps an on-screen log of each change. A
' barcode typed or scanned into TextBox1 is resolved to an article id, the article gives its
' ingredient id in the id_ing field, and sumar_stock adds the keypad quantity to that ingredient's
' stock column for the location in nlocal. It then writes a row to Incrementos_De_Stock. The
' keypad buttons build the quantity text in cantidad and send focus back to TextBox1. Every query
' opens one of Form1's shared connections and closes it again before returning.
Imports MySql.Data.MySqlClient
Public Class Añadir_Stock_cb
    ''' <summary>
    ''' Ingredient id found by the last lookup, with "0" meaning none was found. Button2_Click
    ''' resets it after each scan so a failed lookup never reuses the previous ingredient.
    ''' </summary>
    Dim id_ing As String = "0"
    ''' <summary>
    ''' Filled by the two BUSCAR_CODIGO_BARRAS_Especial lookups, which clear it first, so a barcode
    ''' with no match leaves it empty.
    ''' </summary>
    Dim descripcion_fam As String
    Dim grupo_fam As String
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        If TextBox1.Text = "" Then


        Else

            ' An empty quantity counts as one unit, and a lone minus sign, as left by Button7,
            ' counts as minus one.
            If cantidad.Text = "" Then
                cantidad.Text = "1"
            End If
            If cantidad.Text = "-" Then
                cantidad.Text = "-1"
            End If
            ' BUSCAR_CODIGO_BARRAS returns Nothing when no article matches, and cargar_Datos_art
            ' treats that like an empty string (VB compares Nothing equal to ""), so id_ing keeps
            ' "0".
            cargar_Datos_art(BUSCAR_CODIGO_BARRAS(TextBox1.Text))
            If id_ing = "" Then
                id_ing = "0"
            End If
            ' No ingredient linked to the barcode: Label4 is shown and no stock is touched.
            If id_ing = "0" Then
                Label4.Visible = True
            Else
                sumar_stock(id_ing)
            End If

            ' Clearing both boxes and refocusing readies the form for the next scan; the quantity
            ' does not carry over.
            TextBox1.Text = ""
            cantidad.Text = ""
            id_ing = "0"
            TextBox1.Focus()

        End If
    End Sub
    ''' <summary>
    ''' Reads the current stock of ingredient id, writes stock plus cantidad back, logs a message
    ''' and inserts a history row. The read runs on dbCon3 and the writes on dbCon2. Each connection
    ''' is closed before it is opened, so the method starts from a known state whatever earlier code
    ''' left open.
    ''' </summary>
    Sub sumar_stock(id As String)
        If Form1.dbCon3 IsNot Nothing Then
            Form1.dbCon3.Close()
        End If
        Form1.dbCon3.Open()
        If Form1.dbCon2 IsNot Nothing Then
            Form1.dbCon2.Close()
        End If
        Form1.dbCon2.Open()
        Dim comando As MySqlCommand
        Dim comando2 As MySqlCommand
        Try
        Catch myerror As MySql.Data.MySqlClient.MySqlException
            MsgBox(myerror.Message)
            Form1.gestion_de_error(myerror.Message)

        End Try
        comando = New MySqlCommand
        comando2 = New MySqlCommand()
        comando.Connection = Form1.dbCon3
        comando.CommandText = "SELECT * FROM ingredientes where id = @id;"
        comando.Parameters.AddWithValue("@id", id)
        comando.CommandType = CommandType.Text
        Dim reader As IDataReader
        reader = comando.ExecuteReader()
        Dim descripcion_ingrediente As String
        Dim stock As String
        Dim command As String
        ' nlocal.Text picks the stock column: "1" uses stock and "2" to "9" use stock2 to stock9.
        ' For example, nlocal "3" reads stock3 and builds an UPDATE of stock3. Each case closes
        ' the reader before the update is built, and copies its value into stock so the shared
        ' code below works for every location.
        Select Case nlocal.Text
            Case "1"
                ' If several rows came back, the last one read supplies stock and description. An
                ' empty stock value is read as "0", so a blank column starts counting from zero.
                While reader.Read()
                    stock = reader("stock")
                    If stock = "" Then
                        stock = "0"
                    End If
                    descripcion_ingrediente = reader("descripcion")
                End While
                reader.Close()
                command = "update ingredientes set stock = @valor where id = @id;"
            Case "2"
                Dim stock2 As String
                While reader.Read()
                    stock2 = reader("stock2")
                    If stock2 = "" Then
                        stock2 = "0"
                    End If
                    descripcion_ingrediente = reader("descripcion")
                End While
                reader.Close()
                command = "update ingredientes set stock2 = @valor where id = @id;"
                stock = stock2
            Case "3"
                Dim stock3 As String
                While reader.Read()
                    stock3 = reader("stock3")
                    If stock3 = "" Then
                        stock3 = "0"
                    End If
                    descripcion_ingrediente = reader("descripcion")
                End While
                reader.Close()
                command = "update ingredientes set stock3 = @valor where id = @id;"
                stock = stock3
            Case "4"
                Dim stock4 As String
                While reader.Read()
                    stock4 = reader("stock4")
                    If stock4 = "" Then
                        stock4 = "0"
                    End If
                    descripcion_ingrediente = reader("descripcion")
                End While
                reader.Close()
                command = "update ingredientes set stock4 = @valor where id = @id;"
                stock = stock4
            Case "5"
                Dim stock5 As String
                While reader.Read()
                    stock5 = reader("stock5")
                    If stock5 = "" Then
                        stock5 = "0"
                    End If
                    descripcion_ingrediente = reader("descripcion")
                End While
                reader.Close()
                command = "update ingredientes set stock5 = @valor where id = @id;"
                stock = stock5
            Case "6"
                Dim stock6 As String
                While reader.Read()
                    stock6 = reader("stock6")
                    If stock6 = "" Then
                        stock6 = "0"
                    End If
                    descripcion_ingrediente = reader("descripcion")
                End While
                reader.Close()
                command = "update ingredientes set stock6 = @valor where id = @id;"
                stock = stock6
            Case "7"
                Dim stock7 As String
                While reader.Read()
                    stock7 = reader("stock7")
                    If stock7 = "" Then
                        stock7 = "0"
                    End If
                    descripcion_ingrediente = reader("descripcion")
                End While
                reader.Close()
                command = "update ingredientes set stock7 = @valor where id = @id;"
                stock = stock7
            Case "8"
                Dim stock8 As String
                While reader.Read()
                    stock8 = reader("stock8")
                    If stock8 = "" Then
                        stock8 = "0"
                    End If
                    descripcion_ingrediente = reader("descripcion")
                End While
                reader.Close()
                command = "update ingredientes set stock8 = @valor where id = @id;"
                stock = stock8
            Case "9"
                Dim stock9 As String
                While reader.Read()
                    stock9 = reader("stock9")
                    If stock9 = "" Then
                        stock9 = "0"
                    End If
                    descripcion_ingrediente = reader("descripcion")
                End While
                reader.Close()
                command = "update ingredientes set stock9 = @valor where id = @id;"
                stock = stock9
        End Select
        comando2 = New MySqlCommand()
        comando2.CommandText = command
        comando2.CommandType = CommandType.Text
        comando2.Connection = Form1.dbCon2
        ' The new value is the value read plus the quantity. For example, stock "12" with cantidad
        ' "3" stores 15, and cantidad "-1" stores 11. CDbl uses the current culture, so a
        ' quantity typed with the keypad's "," key parses as a decimal only where comma is the
        ' decimal separator; the sum goes to the column as a number, fraction and all.
        comando2.Parameters.AddWithValue("@valor", CDbl(stock) + CDbl(cantidad.Text))
        comando2.Parameters.AddWithValue("@id", id)
        comando2.ExecuteNonQuery()
        ' My.Settings.idioma selects the message language: "1" Spanish, "2" French, "3" English,
        ' and any other value falls back to Spanish. The total shown is recomputed the same way as
        ' the stored value.
        Select Case My.Settings.idioma
            Case "1"
                ListBox1.Items.Add(" Se Añadio al stock: " & cantidad.Text & " unidad/es de " & descripcion_ingrediente & " el total en este local son " & (CDbl(stock) + CDbl(cantidad.Text)) & " unidad/es ")
            Case "2" 'frances
                ListBox1.Items.Add(" Il a été ajouté au stock: " & cantidad.Text & " unités " & descripcion_ingrediente & " les unités totales dans cet emplacement sont " & (CDbl(stock) + CDbl(cantidad.Text)) & " unites ")
            Case "3" ' ingles 
                ListBox1.Items.Add("was added to the stock:" & cantidad.Text & "unit / s of" & descripcion_ingrediente & "total at this location are" & (CDbl(stock) + CDbl(cantidad.Text)) & "unit / s ")
            Case Else
                ListBox1.Items.Add(" Se Añadio al stock: " & cantidad.Text & " unidad/es de " & descripcion_ingrediente & " el total en este local son " & (CDbl(stock) + CDbl(cantidad.Text)) & " unidad/es ")
        End Select


        ' The update is finished, so both connections are closed. dbCon2 is then reopened alone
        ' for the history insert.
        Form1.dbCon2.Close()
        Form1.dbCon3.Close()
        If Form1.dbCon2 IsNot Nothing Then
            Form1.dbCon2.Close()
        End If
        Form1.dbCon2.Open()

        Dim command_historial As String
        ' Only the date part of Now is kept, formatted as yyyy-MM-dd, so every increase made on
        ' one day carries the same fecha.
        Dim fecha = Format(Now.Date, "yyyy-MM-dd")
        command_historial = "Insert into Incrementos_De_Stock ( id_ingrediente,nombre_ingrediente, cantidad_incrementada_ingrediente, local,fecha) values (@id,@nombre,@cantidad,@local,@fecha)"
        comando2 = New MySqlCommand()
        comando2.CommandText = command_historial
        comando2.CommandType = CommandType.Text
        comando2.Connection = Form1.dbCon2
        comando2.Parameters.AddWithValue("@id", id)
        comando2.Parameters.AddWithValue("@nombre", descripcion_ingrediente)
        ' The history row stores the quantity as typed, including a decimal comma or a minus sign,
        ' and not the resulting total.
        comando2.Parameters.AddWithValue("@cantidad", cantidad.Text)
        comando2.Parameters.AddWithValue("@local", nlocal.Text)
        comando2.Parameters.AddWithValue("@fecha", fecha)
        comando2.ExecuteNonQuery()
        Form1.dbCon2.Close()

    End Sub
    ''' <summary>
    ''' Sets id_ing to the ingredient column of the article whose ID matches id. An empty or Nothing
    ''' id skips the query and leaves id_ing unchanged. If the connection fails to open, the error
    ''' is shown, passed to Form1.gestion_de_error, and the method returns early.
    ''' </summary>
    Sub cargar_Datos_art(id As String)
        If id = "" Then
        Else
            Dim pasar As Boolean
            pasar = True
            Dim comando As MySqlCommand
            Dim reader As IDataReader

            If Form1.dbCon IsNot Nothing Then
                Form1.dbCon.Close()
            End If
            Try
                Form1.dbCon.Open()
            Catch myerror As MySql.Data.MySqlClient.MySqlException
                MsgBox(myerror.Message)
                Form1.gestion_de_error(myerror.Message)
                pasar = False
                Exit Sub
            End Try
            comando = New MySqlCommand
            comando.Connection = Form1.dbCon
            comando.CommandText = "SELECT * FROM `articulos` WHERE `ID`=@id;"
            comando.Parameters.AddWithValue("@id", id)
            comando.CommandType = CommandType.Text
            reader = comando.ExecuteReader()

            ' With no matching row the loop never runs and id_ing keeps its previous value, which
            ' Button2_Click has set to "0".
            While reader.Read()
                id_ing = reader("ingrediente")
            End While
            reader = Nothing

            Form1.dbCon.Close()
        End If

    End Sub
    ''' <summary>
    ''' Builds an amount from characters 8 to 13 of cod: the first three are the whole part and the
    ''' next two the decimals, and the sixth is ignored. For example, "ABCDEFG012345" gives
    ''' "012345", then "012" and "34", then "012,34". Assigning that to a Double converts it with
    ''' the current culture, so it becomes 12.34 only where comma is the decimal separator.
    ''' </summary>
    Function sacar_importe(cod As String)

        Dim con_decimal As String
        Dim son_centimos As String
        Dim son_euros As String
        Dim con_coma As String
        son_centimos = Mid(cod, 8, 6)
        son_euros = Mid(son_centimos, 1, 3)
        con_decimal = Mid(son_centimos, 4, 2)
        con_coma = son_euros & "," & con_decimal
        Dim importe As Double
        importe = con_coma
        Return (importe)
    End Function


    ''' <summary>
    ''' Returns the id of the article whose codigo_de_barras equals CODIGO, or Nothing if none
    ''' matches. If several match, the last row read wins. If the connection cannot open, the error
    ''' is shown and Nothing is returned.
    ''' </summary>
    Function BUSCAR_CODIGO_BARRAS(ByVal CODIGO As String)
        Dim pasar As Boolean
        Dim id As String
        pasar = True
        Dim comando As MySqlCommand
        Dim reader As IDataReader
        If Form1.dbCon IsNot Nothing Then
            Form1.dbCon.Close()
        End If
        Try
            Form1.dbCon.Open()
        Catch myerror As MySql.Data.MySqlClient.MySqlException
            MsgBox(myerror.Message)
            pasar = False
            Return id
        End Try
        comando = New MySqlCommand
        comando.Connection = Form1.dbCon
        comando.CommandText = "SELECT * FROM `articulos` WHERE codigo_de_barras = @codigo;"
        comando.Parameters.AddWithValue("@codigo", CODIGO)
        comando.CommandType = CommandType.Text
        reader = comando.ExecuteReader()
        While reader.Read()
            id = reader("id")
        End While
        reader.Close()
        Form1.dbCon.Close()

        Return id
    End Function
    ''' <summary>
    ''' Looks CODIGO up in familias by cod_barr_especial and returns the family id. As side effects
    ''' it sets descripcion_fam and grupo_fam from the last matching row.
    ''' </summary>
    Function BUSCAR_CODIGO_BARRAS_Especial(ByVal CODIGO As String)
        Dim pasar As Boolean
        Dim id As String
        pasar = True
        Dim comando As MySqlCommand
        Dim reader As IDataReader
        If Form1.dbCon IsNot Nothing Then
            Form1.dbCon.Close()
        End If
        Try
            Form1.dbCon.Open()
        Catch myerror As MySql.Data.MySqlClient.MySqlException
            MsgBox(myerror.Message)
            pasar = False
            Return id
        End Try
        ' Cleared before the query so values from an earlier lookup never survive a barcode with
        ' no match.
        descripcion_fam = ""
        grupo_fam = ""
        comando = New MySqlCommand
        comando.Connection = Form1.dbCon
        comando.CommandText = "SELECT * FROM `familias` WHERE cod_barr_especial = @codigo;"
        comando.Parameters.AddWithValue("@codigo", CODIGO)
        comando.CommandType = CommandType.Text
        reader = comando.ExecuteReader()
        While reader.Read()
            id = reader("id")
            descripcion_fam = reader("descripcion")
            grupo_fam = reader("grupo")
        End While
        reader.Close()
        Form1.dbCon.Close()

        Return id
    End Function
    ''' <summary>
    ''' Looks CODIGO up in Articulos by codigo_de_barras and returns the id. The article's
    ''' description goes into descripcion_fam, and grupo_fam is left empty.
    ''' </summary>
    Function BUSCAR_CODIGO_BARRAS_Especial_Articulo(ByVal CODIGO As String)
        Dim pasar As Boolean
        Dim id As String
        pasar = True
        Dim comando As MySqlCommand
        Dim reader As IDataReader
        If Form1.dbCon IsNot Nothing Then
            Form1.dbCon.Close()
        End If
        Try
            Form1.dbCon.Open()
        Catch myerror As MySql.Data.MySqlClient.MySqlException
            MsgBox(myerror.Message)
            pasar = False
            Return id
        End Try
        descripcion_fam = ""
        grupo_fam = ""
        comando = New MySqlCommand
        comando.Connection = Form1.dbCon
        comando.CommandText = "SELECT * FROM `Articulos` WHERE codigo_de_barras = @codigo;"
        comando.Parameters.AddWithValue("@codigo", CODIGO)
        comando.CommandType = CommandType.Text
        reader = comando.ExecuteReader()
        While reader.Read()
            id = reader("id")
            descripcion_fam = reader("descripcion")
        End While
        reader.Close()
        Form1.dbCon.Close()

        Return id
    End Function

    ''' <summary>
    ''' Each time the form is activated, focus returns to TextBox1 so scanner input lands in the
    ''' barcode box.
    ''' </summary>
    Private Sub LECT_COD_BARRAS_Activated(sender As Object, e As System.EventArgs) Handles MyBase.Activated
        TextBox1.Focus()
    End Sub

    Private Sub LECT_COD_BARRAS_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
    End Sub

    ''' <summary>
    ''' Hide keeps the form instance alive, so the ListBox log is still there when the form is shown
    ''' again.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Me.Hide()
    End Sub

    ''' <summary>
    ''' The digit buttons append to cantidad and hand focus back to TextBox1, so the next scan goes
    ''' to the barcode box and not into the quantity.
    ''' </summary>
    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click
        cantidad.Text = cantidad.Text & "0"
        TextBox1.Focus()
    End Sub

    Private Sub Button10_Click(sender As System.Object, e As System.EventArgs) Handles Button10.Click
        cantidad.Text = cantidad.Text & "1"
        TextBox1.Focus()
    End Sub

    Private Sub Button9_Click(sender As System.Object, e As System.EventArgs) Handles Button9.Click
        cantidad.Text = cantidad.Text & "2"
        TextBox1.Focus()
    End Sub

    Private Sub Button8_Click(sender As System.Object, e As System.EventArgs) Handles Button8.Click
        cantidad.Text = cantidad.Text & "3"
        TextBox1.Focus()
    End Sub

    Private Sub Button14_Click(sender As System.Object, e As System.EventArgs) Handles Button14.Click
        cantidad.Text = cantidad.Text & "4"
        TextBox1.Focus()
    End Sub

    Private Sub Button13_Click(sender As System.Object, e As System.EventArgs) Handles Button13.Click
        cantidad.Text = cantidad.Text & "5"
        TextBox1.Focus()
    End Sub

    Private Sub Button12_Click(sender As System.Object, e As System.EventArgs) Handles Button12.Click
        cantidad.Text = cantidad.Text & "6"
        TextBox1.Focus()
    End Sub

    Private Sub Button18_Click(sender As System.Object, e As System.EventArgs) Handles Button18.Click
        cantidad.Text = cantidad.Text & "7"
        TextBox1.Focus()
    End Sub

    Private Sub Button17_Click(sender As System.Object, e As System.EventArgs) Handles Button17.Click
        cantidad.Text = cantidad.Text & "8"
        TextBox1.Focus()
    End Sub

    Private Sub Button16_Click(sender As System.Object, e As System.EventArgs) Handles Button16.Click
        cantidad.Text = cantidad.Text & "9"
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Clears the quantity, which makes the next scan count as one unit.
    ''' </summary>
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        cantidad.Text = ""
        TextBox1.Focus()
    End Sub

    Private Sub TextBox1_Click(sender As System.Object, e As System.EventArgs) Handles TextBox1.Click
        Call entrdat.entdatos(TextBox1, Me, 0)
    End Sub
    Private Sub TextBox1_DoubleClick(sender As System.Object, e As System.EventArgs) Handles TextBox1.DoubleClick
        Call entrdat.entdatos(TextBox1, Me, 0)
    End Sub

    Private Sub TextBox1_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ListBox1.Items.Clear()
    End Sub

    ''' <summary>
    ''' Appends a decimal comma. How it parses depends on the culture used by CDbl in sumar_stock
    ''' and Button7_Click.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        cantidad.Text = cantidad.Text & ","
    End Sub

    ''' <summary>
    ''' Toggles the sign of the quantity. A lone "-" goes back to empty, a number is negated ("5"
    ''' becomes "-5" and "-5" becomes "5"), and an empty box or a lone comma becomes "-", which
    ''' Button2_Click reads as -1.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        If cantidad.Text = "-" Then
            cantidad.Text = ""
        ElseIf cantidad.Text <> "" AndAlso cantidad.Text <> "," Then
            cantidad.Text = -CDbl(cantidad.Text)
        Else
            cantidad.Text = "-"
        End If
    End Sub
End Class
