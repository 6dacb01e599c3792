' Runs a client list window: it shows matching rows in DataGrid4, remembers the clicked row, and
' opens the other client dialogs (add, edit, mail, import) after preparing their controls. The
' search text and the inactive checkbox are passed to Form1.showgridbus_list_clie, which fills the
' grid. A single click stores the row's trimmed ID and name in a_modificar and desc_a_modificar,
' and the edit, delete and picker actions all read that shared state. Edit loads the record
' through cargar_datos before the modal listclie dialog opens. Delete runs a parameterised DELETE
' and then has Form1 refill the client data. Another form can use the window as a picker by
' setting reclamado_por to itself and reading respuesta after a double-click hides it.
Imports MySql.Data.MySqlClient
Public Class Clientes
    ''' <summary>
    ''' Form waiting for a double-click pick. It holds Me when no pick is pending, and the
    ''' double-click handlers then do nothing.
    ''' </summary>
    Public reclamado_por As Form
    ''' <summary>
    ''' respuesta gets the trimmed ID of the double-clicked client. a_modificar holds the trimmed ID
    ''' of the last clicked row, and "" means nothing is selected yet.
    ''' </summary>
    Public respuesta, a_modificar As String
    ''' <summary>
    ''' Trimmed text of the clicked row's second column. It only appears in the delete confirmation
    ''' messages.
    ''' </summary>
    Public desc_a_modificar As String
    ''' <summary>
    ''' Starts in browse mode, with reclamado_por as Me and no selection, so double-clicks return
    ''' nothing and edit/delete ask for a selection first.
    ''' </summary>
    Sub New()
        reclamado_por = Me
        a_modificar = ""

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
    End Sub
    ''' <summary>
    ''' Prepares and opens the new-client dialog. The Select on idioma only chooses the language
    ''' words for "no printer" and "unlimited", and each branch runs the same steps. If the client
    ''' limit is reached, the method exits before the dialog is shown.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles Button1.Click
        Select Case My.Settings.idioma
            Case "1"
                ' The print button is enabled only when a printer name is set and it is not that
                ' language's word for none. Nothing here sets it back to False, so an earlier True
                ' stays.
                If My.Settings.impresora <> "" And My.Settings.impresora <> "Ninguna" Then
                    altacliente.Button5.Enabled = True
                End If

                ' The Form1 fill calls run before the dialog opens so that its type, payment and
                ' country lists are loaded.
                Form1.llenartipo_cliente()
                Form1.llenarformas_de_pago()
                Form1.llenar_paises_alta_cliente()
                ' The registration date is today in yyyy-MM-dd form, and the proposed code comes
                ' from Form1.ultcli.
                altacliente.faltaalta.Text = Format(Now.Date, "yyyy-MM-dd")
                altacliente.ncod.Text = Form1.ultcli
                ' Unless the limit text is this language's "unlimited" word, both texts go through
                ' Int. Example: code 101 against limit 100 gives 101 > 100, so the message appears
                ' and no dialog opens; code 100 is still allowed. A limit text that is neither the
                ' word nor a number makes Int raise.
                If altacliente.n_max_cli.Text <> "Ilimitado" Then
                    If Int(altacliente.ncod.Text) > Int(altacliente.n_max_cli.Text) Then
                        MsgBox("Alcanzo el Numero maximo de Cliente" & vbCrLf & "Si desea Aumentar sus capacidades adquiera una version superior de su D-TPV." & vbCrLf & "Pongase en contacto con Velnenix.")
                        Exit Sub
                    End If
                Else
                End If

            Case "2"
                ' French settings: the printer "none" word and the "unlimited" word are checked in
                ' French. The rest matches the first branch.
                If My.Settings.impresora <> "" And My.Settings.impresora <> "Aucun" Then
                    altacliente.Button5.Enabled = True
                End If
                Form1.llenartipo_cliente()
                Form1.llenarformas_de_pago()
                Form1.llenar_paises_alta_cliente()
                altacliente.faltaalta.Text = Format(Now.Date, "yyyy-MM-dd")
                altacliente.ncod.Text = Form1.ultcli
                If altacliente.n_max_cli.Text <> "Illimité" Then
                    If Int(altacliente.ncod.Text) > Int(altacliente.n_max_cli.Text) Then
                        MsgBox("Client maximum" & vbCrLf & "Si vous voulez augmenter votre capacité d'acquérir une version supérieure de son D-TPV." & vbCrLf & "S'il vous plaît contactez Velnenix.")
                        Exit Sub
                    End If
                Else
                End If
            Case "3"
                ' English settings: same steps with the English words None and Unlimited.
                If My.Settings.impresora <> "" And My.Settings.impresora <> "None" Then
                    altacliente.Button5.Enabled = True
                End If
                Form1.llenartipo_cliente()
                Form1.llenarformas_de_pago()
                Form1.llenar_paises_alta_cliente()
                altacliente.faltaalta.Text = Format(Now.Date, "yyyy-MM-dd")
                altacliente.ncod.Text = Form1.ultcli
                If altacliente.n_max_cli.Text <> "Unlimited" Then
                    If Int(altacliente.ncod.Text) > Int(altacliente.n_max_cli.Text) Then
                        MsgBox("Hit Maximum Customer" & vbCrLf & "If you want to increase your capacity to acquire a superior version of its D-TPV." & vbCrLf & "Please contact Velnenix.")
                        Exit Sub
                    End If
                Else
                End If
            Case Else
                ' Any other idioma value falls back to the Spanish words, the same as "1".
                If My.Settings.impresora <> "" And My.Settings.impresora <> "Ninguna" Then
                    altacliente.Button5.Enabled = True
                End If
                Form1.llenartipo_cliente()
                Form1.llenarformas_de_pago()
                Form1.llenar_paises_alta_cliente()
                altacliente.faltaalta.Text = Format(Now.Date, "yyyy-MM-dd")
                altacliente.ncod.Text = Form1.ultcli
                If altacliente.n_max_cli.Text <> "Ilimitado" Then
                    If Int(altacliente.ncod.Text) > Int(altacliente.n_max_cli.Text) Then
                        MsgBox("Alcanzo el Numero maximo de Cliente" & vbCrLf & "Si desea Aumentar sus capacidades adquiera una version superior de su D-TPV." & vbCrLf & "Pongase en contacto con Velnenix.")
                        Exit Sub
                    End If
                Else
                End If
        End Select

        ' With no_usa_huella set to "1", the fingerprint checkbox is forced on and locked.
        ' Otherwise it starts cleared and editable. This must happen before ShowDialog, which
        ' blocks until the dialog closes.
        If My.Settings.no_usa_huella = "1" Then
            altacliente.CheckBox2.Checked = True
            altacliente.CheckBox2.Enabled = False
        Else
            altacliente.CheckBox2.Checked = False
            altacliente.CheckBox2.Enabled = True
        End If
        altacliente.ShowDialog()
    End Sub

    ''' <summary>
    ''' Records the clicked row as the current selection for edit and delete. Header clicks (row
    ''' index -1) and rows with an empty first cell leave the previous selection unchanged.
    ''' </summary>
    Private Sub DataGrid4_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellClick
        If e.RowIndex < 0 Then
            Exit Sub
        Else
            Dim id_cliente = DataGrid4.Rows(e.RowIndex).Cells(0).Value
            If id_cliente.ToString = "" Then
                Exit Sub
            Else
                ' Str puts a leading space before a non-negative number, for example Str(42) gives
                ' " 42", so the Trim makes the ID match as "42".
                a_modificar = Str(DataGrid4.Rows(e.RowIndex).Cells(0).Value)
                a_modificar = a_modificar.Trim
                desc_a_modificar = DataGrid4.Rows(e.RowIndex).Cells(1).Value
                desc_a_modificar = desc_a_modificar.Trim
            End If
        End If
    End Sub


    ''' <summary>
    ''' Clicking cell content raises both CellClick and CellContentClick. This handler writes the
    ''' same two values, so running twice changes nothing.
    ''' </summary>
    Private Sub DataGrid4_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellContentClick
        If e.RowIndex < 0 Then
            Exit Sub
        Else
            Dim id_cliente = DataGrid4.Rows(e.RowIndex).Cells(0).Value
            If id_cliente.ToString = "" Then
                Exit Sub
            Else
                a_modificar = Str(DataGrid4.Rows(e.RowIndex).Cells(0).Value)
                a_modificar = a_modificar.Trim
                desc_a_modificar = DataGrid4.Rows(e.RowIndex).Cells(1).Value
                desc_a_modificar = desc_a_modificar.Trim
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills the listclie dialog from one clientes row. An empty ID returns at once, leaving the
    ''' dialog as it was. The dialog is reset first so that no value from an earlier client stays in
    ''' it.
    ''' </summary>
    Public Sub cargar_datos(ByVal id As String)
        If id = "" Or id = Nothing Then
            Exit Sub
        End If

        With listclie
            .reset_datos()
            ' Closing the shared Form1.dbCon7 first means Open starts from a closed connection,
            ' whatever state an earlier caller left it in.
            If Not (Form1.dbCon7 Is Nothing) Then
                Form1.dbCon7.Close()
            End If

            Form1.dbCon7.Open()
            Dim dbcmd7 As New MySqlCommand()
            dbcmd7.Connection = Form1.dbCon7
            ' The ID goes in as a parameter, not as text in the SQL. If several rows came back,
            ' each one would overwrite the fields and the last would win.
            dbcmd7.CommandText = "SELECT * FROM `clientes` WHERE `ID`=@id;"
            dbcmd7.Parameters.AddWithValue("@id", id)
            dbcmd7.CommandType = CommandType.Text
            Dim reader7 As IDataReader = dbcmd7.ExecuteReader()
            Try

            While reader7.Read()

                ' Columns read outside a Try must not be NULL. A failing read ends the method with
                ' an exception after the Finally block closes the reader and the connection.
                .ncod.Text = reader7("id")
                .nombre.Text = reader7("nombre")
                .apellidos.Text = reader7("apellidos")
                ' Country and province are optional. A stored "0" is shown as "0000", and a failed
                ' read just leaves the field unchanged.
                Try
                    .cod_pais.Text = reader7("pais")
                    If .cod_pais.Text = "0" Then
                        .cod_pais.Text = "0000"
                    End If
                    .cod_prov.Text = reader7("provincia")
                    If .cod_prov.Text = "0" Then
                        .cod_prov.Text = "0000"
                    End If
                Catch ex As Exception
                End Try

                Try
                    ' The payment method gets the same "0" to "0000" handling, inside its own Try
                    ' so that its failure does not skip the country fields.
                    .cod_fp.Text = reader7("forma_De_pago")
                    If .cod_fp.Text = "0" Then
                        .cod_fp.Text = "0000"
                    End If
                Catch ex As Exception
                End Try

                .falta.Text = reader7("fechaalta")
                .email.Text = reader7("email")
                .telefono.Text = reader7("telefono")
                ' The stored type number is used directly as the list position, so the order of
                ' Tcli's items has to match the stored values.
                .Tcli.SelectedIndex = Val(reader7("tipo_cliente"))

                Try
                    .DNI.Text = reader7("dni")
                Catch ex As Exception

                End Try


                ' Each optional column has its own Try, so one NULL or missing column skips only
                ' that field.
                Try
                    .Huella_FIR = reader7("UserFIR")
                Catch ex As Exception

                End Try

                ' Holds the raw image bytes. If the read fails, the array stays unset and the
                ' image step below runs with it anyway.
                Dim bytes_imagen() As Byte
                Try
                    bytes_imagen = reader7("imagen")
                Catch ex As Exception

                End Try


                Try
                    ' Reorders a stored day/month/year text by position: "25/12/1980" gives
                    ' characters 7-10, 4-5 and 1-2, which is "1980/12/25". If the read or slicing
                    ' fails, the field shows 1900/01/01 instead.
                    .F_NACIMIENTO.Text = Mid(reader7("FECHA_NACIMIENTO"), 7, 4) & "/" & Mid(reader7("FECHA_NACIMIENTO"), 4, 2) & "/" & Mid(reader7("FECHA_NACIMIENTO"), 1, 2)
                Catch ex As Exception
                    .F_NACIMIENTO.Text = "1900/01/01"
                End Try
                
                Try
                    .Label11.Text = reader7("filename")
                Catch ex As Exception

                End Try

                ' activo is kept as text and turned into CheckBox1 further down, once the other
                ' fields are set.
                Dim activo As String = reader7("activo")
                .saldo.Text = reader7("saldo")
                .saldo_regalo.Text = reader7("saldo_regalo")
                .puntos.Text = reader7("puntos")
                .ntarjeta.Text = reader7("N_Tarjeta")
                .pw1.Text = reader7("password")
                Try
                    ' datos_adicionales is read as bytes and decoded as UTF-8 text. A NULL or
                    ' non-byte value leaves the box unchanged.
                    .dat_adi.Text = System.Text.Encoding.UTF8.GetString(reader7("datos_adicionales"))
                Catch ex As Exception

                End Try
                Try
                    .NCUENTA.Text = reader7("N_CUENTA")
                Catch ex As Exception

                End Try
                Try
                    .direccion.Text = reader7("direccion")
                Catch ex As Exception

                End Try
                Try
                    ' tarifa_defecto is used as a list position, like the client type. A value
                    ' outside the list's range throws, and the empty Catch ignores it.
                    .tarifa.SelectedIndex = Int(reader7("tarifa_defecto"))
                Catch ex As Exception

                End Try

                ' Only the exact text "1" counts as active. Any other value unchecks the box.
                If activo = "1" Then
                    .CheckBox1.Checked = True
                Else
                    .CheckBox1.Checked = False
                End If

                Try
                    ' The picture is cleared first so that a failed conversion in
                    ' Form1.Bytes_imagen does not leave the previous client's image on screen.
                    .PictureBox1.Image = Nothing
                    Form1.Bytes_imagen(bytes_imagen, reader7("id"), .PictureBox1)
                Catch
                End Try
            End While
            Finally
                ' The Finally block releases the reader and the shared connection even when a
                ' field read throws.
                reader7.Close()
                Form1.dbCon7.Close()
            End Try
        End With
        Form1.dbCon7.Close()
    End Sub

    ''' <summary>
    ''' Opens the edit dialog for the selected client. It stops with a language-specific prompt when
    ''' no row has been clicked yet.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles Button2.Click


        If a_modificar = "" Then
            Select Case My.Settings.idioma
                Case "1"
                    MsgBox("Seleccione Cliente a Modificar")
                Case "2"
                    MsgBox("Sélectionnez Client pour modifier")
                Case "3"
                    MsgBox("Select Client to Modify")
                Case Else
                    MsgBox("Seleccione Cliente a Modificar")
            End Select

            Exit Sub
        End If
        Select Case My.Settings.idioma
            Case "1"
                ' These conditions join their two tests with Or, unlike the add handlers, which
                ' use And.
                If My.Settings.impresora <> "" Or My.Settings.impresora <> "Ninguna" Then
                    listclie.Button6.Enabled = True
                End If
            Case "2"
                If My.Settings.impresora <> "" Or My.Settings.impresora <> "Aucun" Then
                    listclie.Button6.Enabled = True
                End If
            Case "3"
                If My.Settings.impresora <> "" Or My.Settings.impresora <> "None" Then
                    listclie.Button6.Enabled = True
                End If
            Case Else
                If My.Settings.impresora <> "" Or My.Settings.impresora <> "Ninguna" Then
                    listclie.Button6.Enabled = True
                End If
        End Select
        ' Errors from Form1.cmdLoadDB_Click are ignored here, so the dialog still opens.
        ' Modificar_Click and ToolStripMenuItem2_Click call it without a Try.
        Try
            Form1.cmdLoadDB_Click()
        Catch ex As Exception

        End Try

        ' Order matters: the lists are filled before reset_datos and cargar_datos, so the
        ' index-based selections in cargar_datos have items to point at.
        Form1.llenartipo_cliente()
        Form1.llenarformas_de_pago()
        Form1.llenar_paises_list_cliente()
        listclie.reset_datos()
        cargar_datos(a_modificar)

        If My.Settings.no_usa_huella = "1" Then
            listclie.CheckBox2.Checked = True
            listclie.CheckBox2.Enabled = False
        Else
            listclie.CheckBox2.Checked = False
            listclie.CheckBox2.Enabled = True
        End If
        ' The Button9 action is available only when modo_domiciliacion is off.
        If My.Settings.modo_domiciliacion = False Then
            listclie.Button9.Enabled = True
        Else
            listclie.Button9.Enabled = False
        End If
        listclie.ShowDialog()
    End Sub

    ''' <summary>
    ''' Deletes the selected client after a Yes/No confirmation. The four language branches differ
    ''' only in their message text.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim strNum As String
        If a_modificar = "" Then
            Select Case My.Settings.idioma
                Case "1"
                    MsgBox("Seleccione Cliente a Eliminar")
                Case "2"
                    MsgBox("Sélectionnez Client pour supprimer")
                Case "3"
                    MsgBox("Select Client to Delete")
                Case Else
                    MsgBox("Seleccione Cliente a Eliminar")
            End Select

            Exit Sub
        End If

        ' The padded copy is only for the message: "7" is shown as "0007", and IDs of four or more
        ' characters are shown unchanged. The DELETE still uses a_modificar as it is.
        strNum = a_modificar

        While Len(strNum) < 4
            strNum = "0" & strNum
        End While
        Select Case My.Settings.idioma

            Case "1"
                If MessageBox.Show("¿Esta seguro de que desea eliminar " & desc_a_modificar & " con ID " & strNum & " ?", "D-TPV - Eliminacion de Datos", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                    ' The shared Form1.dbCon is closed first so that Open does not find it already
                    ' open from another caller.
                    If Not (Form1.dbCon Is Nothing) Then
                        Form1.dbCon.Close()
                    End If
                    Form1.dbCon.Open()

                    Dim sSQL As String
                    Dim dbcmd As MySqlCommand
                    sSQL = "DELETE FROM clientes WHERE id = @id;"
                    dbcmd = New MySqlCommand
                    dbcmd.CommandText = sSQL
                    ' The ID is sent as a parameter. If no row has that ID, the query deletes
                    ' nothing, and the success message still appears.
                    dbcmd.Parameters.AddWithValue("@id", a_modificar)
                    dbcmd.CommandType = CommandType.Text
                    dbcmd.Connection = Form1.dbCon
                    dbcmd.ExecuteNonQuery()

                    MsgBox("Datos Borrados.")
                    ' Form1 refills its client data after the delete, before the connection is
                    ' closed here.
                    Form1.llenarclientes_nuevo()
                    Form1.dbCon.Close()

                Else

                End If
            Case "2"
                If MessageBox.Show("Etes-vous sûr que vous voulez supprimer " & desc_a_modificar & " ID con " & strNum & " ?", "D-TPV - Suppression des données", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                    If Not (Form1.dbCon Is Nothing) Then
                        Form1.dbCon.Close()
                    End If
                    Form1.dbCon.Open()

                    Dim sSQL As String
                    Dim dbcmd As MySqlCommand
                    sSQL = "DELETE FROM clientes WHERE id = @id;"
                    dbcmd = New MySqlCommand
                    dbcmd.CommandText = sSQL
                    dbcmd.Parameters.AddWithValue("@id", a_modificar)
                    dbcmd.CommandType = CommandType.Text
                    dbcmd.Connection = Form1.dbCon
                    dbcmd.ExecuteNonQuery()

                    MsgBox("Supprimé de données.")
                    Form1.llenarclientes_nuevo()
                    Form1.dbCon.Close()

                Else

                End If

            Case "3"
                If MessageBox.Show("Are you sure you want to delete " & desc_a_modificar & " with ID " & strNum & " ?", "D-TPV - Deleting data", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                    If Not (Form1.dbCon Is Nothing) Then
                        Form1.dbCon.Close()
                    End If
                    Form1.dbCon.Open()

                    Dim sSQL As String
                    Dim dbcmd As MySqlCommand
                    sSQL = "DELETE FROM clientes WHERE id = @id;"
                    dbcmd = New MySqlCommand
                    dbcmd.CommandText = sSQL
                    dbcmd.Parameters.AddWithValue("@id", a_modificar)
                    dbcmd.CommandType = CommandType.Text
                    dbcmd.Connection = Form1.dbCon
                    dbcmd.ExecuteNonQuery()

                    MsgBox("Deleted data.")
                    Form1.llenarclientes_nuevo()
                    Form1.dbCon.Close()

                Else

                End If
            Case Else
                If MessageBox.Show("¿Esta seguro de que desea eliminar " & desc_a_modificar & " con ID " & strNum & " ?", "D-TPV - Eliminacion de Datos", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                    If Not (Form1.dbCon Is Nothing) Then
                        Form1.dbCon.Close()
                    End If
                    Form1.dbCon.Open()

                    Dim sSQL As String
                    Dim dbcmd As MySqlCommand
                    sSQL = "DELETE FROM clientes WHERE id = @id;"
                    dbcmd = New MySqlCommand
                    dbcmd.CommandText = sSQL
                    dbcmd.Parameters.AddWithValue("@id", a_modificar)
                    dbcmd.CommandType = CommandType.Text
                    dbcmd.Connection = Form1.dbCon
                    dbcmd.ExecuteNonQuery()

                    MsgBox("Datos Borrados.")
                    Form1.llenarclientes_nuevo()
                    Form1.dbCon.Close()

                Else

                End If
        End Select
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Menu version of the add-client action. Unlike Button1_Click, each language branch sets the
    ''' fingerprint checkbox and opens the dialog itself, so the whole branch is skipped when the
    ''' limit is reached.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Select Case My.Settings.idioma
            Case "1"
                If My.Settings.impresora <> "" And My.Settings.impresora <> "Ninguna" Then
                    altacliente.Button5.Enabled = True
                End If
                Form1.llenartipo_cliente()
                Form1.llenarformas_de_pago()
                Form1.llenar_paises_alta_cliente()
                altacliente.faltaalta.Text = Format(Now.Date, "yyyy-MM-dd")
                altacliente.ncod.Text = Form1.ultcli

                ' Same limit rule as the button: the limit text is checked against the Spanish
                ' "unlimited" word, then both numbers go through Int.
                If altacliente.n_max_cli.Text <> "Ilimitado" Then
                    If Int(altacliente.ncod.Text) > Int(altacliente.n_max_cli.Text) Then
                        MsgBox("Alcanzo el Numero maximo de Cliente" & vbCrLf & "Si desea Aumentar sus capacidades adquiera una version superior de su D-TPV." & vbCrLf & "Pongase en contacto con Velnenix.")
                        Exit Sub
                    End If
                Else
                End If


                If My.Settings.no_usa_huella = "1" Then
                    altacliente.CheckBox2.Checked = True
                    altacliente.CheckBox2.Enabled = False
                Else
                    altacliente.CheckBox2.Checked = False
                    altacliente.CheckBox2.Enabled = True
                End If

                altacliente.ShowDialog()
            Case "2"
                If My.Settings.impresora <> "" And My.Settings.impresora <> "Aucun" Then
                    altacliente.Button5.Enabled = True
                End If

                Form1.llenartipo_cliente()
                Form1.llenarformas_de_pago()
                Form1.llenar_paises_alta_cliente()
                altacliente.faltaalta.Text = Format(Now.Date, "yyyy-MM-dd")
                altacliente.ncod.Text = Form1.ultcli

                ' French branch: the limit text is checked against the French word before any
                ' number is compared.
                If altacliente.n_max_cli.Text <> "Illimité" Then
                    If Int(altacliente.ncod.Text) > Int(altacliente.n_max_cli.Text) Then
                        MsgBox("Client maximum hit" & vbCrLf & "Si vous voulez augmenter votre capacité d'acquérir une version supérieure de son D-TPV." & vbCrLf & "S'il vous plaît contactez Velnenix.")
                        Exit Sub
                    End If
                Else
                End If


                If My.Settings.no_usa_huella = "1" Then
                    altacliente.CheckBox2.Checked = True
                    altacliente.CheckBox2.Enabled = False
                Else
                    altacliente.CheckBox2.Checked = False
                    altacliente.CheckBox2.Enabled = True
                End If

                altacliente.ShowDialog()
            Case "3"
                If My.Settings.impresora <> "" And My.Settings.impresora <> "None" Then
                    altacliente.Button5.Enabled = True
                End If

                Form1.llenartipo_cliente()
                Form1.llenarformas_de_pago()
                Form1.llenar_paises_alta_cliente()
                altacliente.faltaalta.Text = Format(Now.Date, "yyyy-MM-dd")
                altacliente.ncod.Text = Form1.ultcli

                ' English branch, with the English words for none and unlimited.
                If altacliente.n_max_cli.Text <> "Unlimited" Then
                    If Int(altacliente.ncod.Text) > Int(altacliente.n_max_cli.Text) Then
                        MsgBox("Hit Maximum Customer" & vbCrLf & "If you want to increase your capacity to acquire a superior version of its D-TPV." & vbCrLf & "Please contact Velnenix.")
                        Exit Sub
                    End If
                Else
                End If

                If My.Settings.no_usa_huella = "1" Then
                    altacliente.CheckBox2.Checked = True
                    altacliente.CheckBox2.Enabled = False
                Else
                    altacliente.CheckBox2.Checked = False
                    altacliente.CheckBox2.Enabled = True
                End If
                altacliente.ShowDialog()

            Case Else
                ' Unknown idioma values use the Spanish words, the same as "1".
                If My.Settings.impresora <> "" And My.Settings.impresora <> "Ninguna" Then
                    altacliente.Button5.Enabled = True
                End If

                Form1.llenartipo_cliente()
                Form1.llenarformas_de_pago()
                Form1.llenar_paises_alta_cliente()
                altacliente.faltaalta.Text = Format(Now.Date, "yyyy-MM-dd")
                altacliente.ncod.Text = Form1.ultcli

                If altacliente.n_max_cli.Text <> "Ilimitado" Then
                    If Int(altacliente.ncod.Text) > Int(altacliente.n_max_cli.Text) Then
                        MsgBox("Alcanzo el Numero maximo de Cliente" & vbCrLf & "Si desea Aumentar sus capacidades adquiera una version superior de su D-TPV." & vbCrLf & "Pongase en contacto con Velnenix.")
                        Exit Sub
                    End If
                Else
                End If

                If My.Settings.no_usa_huella = "1" Then
                    altacliente.CheckBox2.Checked = True
                    altacliente.CheckBox2.Enabled = False
                Else
                    altacliente.CheckBox2.Checked = False
                    altacliente.CheckBox2.Enabled = True
                End If
                altacliente.ShowDialog()
        End Select
    End Sub
    

    ''' <summary>
    ''' Menu version of the edit action. Here Form1.cmdLoadDB_Click is not wrapped, so an error from
    ''' it stops the method before any dialog opens. This handler also sets Button9 from
    ''' modo_domiciliacion.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        If a_modificar = "" Then
            Select Case My.Settings.idioma
                Case "1"
                    MsgBox("Seleccione Cliente a Modificar")
                Case "2"
                    MsgBox("Sélectionnez Client pour modifier")
                Case "3"
                    MsgBox("Select Client to Modify")
                Case Else
                    MsgBox("Seleccione Cliente a Modificar")
            End Select
            Exit Sub
        End If
        Select Case My.Settings.idioma
            Case "1"
                If My.Settings.impresora <> "" Or My.Settings.impresora <> "Ninguna" Then
                    listclie.Button6.Enabled = True
                End If
            Case "2"
                If My.Settings.impresora <> "" Or My.Settings.impresora <> "Aucun" Then
                    listclie.Button6.Enabled = True
                End If
            Case "3"
                If My.Settings.impresora <> "" Or My.Settings.impresora <> "None" Then
                    listclie.Button6.Enabled = True
                End If
            Case Else
                If My.Settings.impresora <> "" Or My.Settings.impresora <> "Ninguna" Then
                    listclie.Button6.Enabled = True
                End If
        End Select
        ' The lists are filled before the reset and the record load, so that the index-based
        ' fields in cargar_datos land on loaded items.
        Form1.cmdLoadDB_Click()
        Form1.llenartipo_cliente()
        Form1.llenarformas_de_pago()
        Form1.llenar_paises_list_cliente()
        listclie.reset_datos()
        cargar_datos(a_modificar)

        If My.Settings.no_usa_huella = "1" Then
            listclie.CheckBox2.Checked = True
            listclie.CheckBox2.Enabled = False
        Else
            listclie.CheckBox2.Checked = False
            listclie.CheckBox2.Enabled = True
        End If
        If My.Settings.modo_domiciliacion = False Then
            listclie.Button9.Enabled = True
        Else
            listclie.Button9.Enabled = False
        End If
        listclie.ShowDialog()
    End Sub

    ''' <summary>
    ''' Menu version of the delete action. It uses the same selection check, the same four-digit
    ''' display ID, a parameterised DELETE, and then a refill through Form1.llenarclientes_nuevo.
    ''' </summary>
    Private Sub EliminarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EliminarToolStripMenuItem.Click
        Dim strNum As String
        If a_modificar = "" Then
            Select Case My.Settings.idioma
                Case "1"
                    MsgBox("Seleccione Cliente a Eliminar")
                Case "2"
                    MsgBox("Sélectionnez Client pour supprimer")
                Case "3"
                    MsgBox("Select Client to Delete")
                Case Else
                    MsgBox("Seleccione Cliente a Eliminar")
            End Select

            Exit Sub
        End If

        strNum = a_modificar

        ' Pads only the displayed ID. For example "45" becomes "0045", and the query still
        ' receives "45".
        While Len(strNum) < 4
            strNum = "0" & strNum
        End While
        Select Case My.Settings.idioma

            Case "1"
                If MessageBox.Show("¿Esta seguro de que desea eliminar " & desc_a_modificar & " con ID " & strNum & " ?", "D-TPV - Eliminacion de Datos", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                    If Not (Form1.dbCon Is Nothing) Then
                        Form1.dbCon.Close()
                    End If
                    ' The connection is reopened from a closed state before the command runs, as
                    ' in the button version.
                    Form1.dbCon.Open()

                    Dim sSQL As String
                    Dim dbcmd As MySqlCommand
                    sSQL = "DELETE FROM clientes WHERE id = @id;"
                    dbcmd = New MySqlCommand
                    dbcmd.CommandText = sSQL
                    dbcmd.Parameters.AddWithValue("@id", a_modificar)
                    dbcmd.CommandType = CommandType.Text
                    dbcmd.Connection = Form1.dbCon
                    dbcmd.ExecuteNonQuery()

                    MsgBox("Datos Borrados.")
                    Form1.llenarclientes_nuevo()
                    Form1.dbCon.Close()

                Else

                End If

            Case "2"
                If MessageBox.Show("Etes-vous sûr que vous voulez supprimer " & desc_a_modificar & " ID con" & strNum & " ?", "D-TPV - Suppression des données", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                    If Not (Form1.dbCon Is Nothing) Then
                        Form1.dbCon.Close()
                    End If
                    Form1.dbCon.Open()

                    Dim sSQL As String
                    Dim dbcmd As MySqlCommand
                    sSQL = "DELETE FROM clientes WHERE id = @id;"
                    dbcmd = New MySqlCommand
                    dbcmd.CommandText = sSQL
                    dbcmd.Parameters.AddWithValue("@id", a_modificar)
                    dbcmd.CommandType = CommandType.Text
                    dbcmd.Connection = Form1.dbCon
                    dbcmd.ExecuteNonQuery()

                    MsgBox("Supprimé de données.")
                    Form1.llenarclientes_nuevo()
                    Form1.dbCon.Close()

                Else

                End If
            Case "3"
                If MessageBox.Show("Are you sure you want to delete " & desc_a_modificar & " with ID " & strNum & "?", "D-TPV - Deleting data", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                    If Not (Form1.dbCon Is Nothing) Then
                        Form1.dbCon.Close()
                    End If
                    Form1.dbCon.Open()

                    Dim sSQL As String
                    Dim dbcmd As MySqlCommand
                    sSQL = "DELETE FROM clientes WHERE id = @id;"
                    dbcmd = New MySqlCommand
                    dbcmd.CommandText = sSQL
                    dbcmd.Parameters.AddWithValue("@id", a_modificar)
                    dbcmd.CommandType = CommandType.Text
                    dbcmd.Connection = Form1.dbCon
                    dbcmd.ExecuteNonQuery()

                    MsgBox("deleted data.")
                    Form1.llenarclientes_nuevo()
                    Form1.dbCon.Close()

                Else

                End If

            Case Else
                If MessageBox.Show("¿Esta seguro de que desea eliminar " & desc_a_modificar & " con ID " & strNum & " ?", "D-TPV - Eliminacion de Datos", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                    If Not (Form1.dbCon Is Nothing) Then
                        Form1.dbCon.Close()
                    End If
                    Form1.dbCon.Open()

                    Dim sSQL As String
                    Dim dbcmd As MySqlCommand
                    sSQL = "DELETE FROM clientes WHERE id = @id;"
                    dbcmd = New MySqlCommand
                    dbcmd.CommandText = sSQL
                    dbcmd.Parameters.AddWithValue("@id", a_modificar)
                    dbcmd.CommandType = CommandType.Text
                    dbcmd.Connection = Form1.dbCon
                    dbcmd.ExecuteNonQuery()

                    MsgBox("Datos Borrados.")
                    Form1.llenarclientes_nuevo()
                    Form1.dbCon.Close()

                Else

                End If
        End Select
    End Sub

    ''' <summary>
    ''' Runs the search again on every text change, so the grid follows each keystroke.
    ''' </summary>
    Private Sub que_TextChanged(sender As Object, e As EventArgs) Handles que.TextChanged
        realizar_busqueda()
    End Sub

    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        realizar_busqueda()
    End Sub

    ''' <summary>
    ''' Hide keeps this form alive, so its selection, grid contents and picker fields are still
    ''' there the next time it is shown.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Hide()
    End Sub

    ''' <summary>
    ''' A lighter add path. It fills only the client type list and sets the date and code. It does
    ''' not check the client limit, fill the payment or country lists, or set the fingerprint
    ''' checkbox.
    ''' </summary>
    Private Sub Añadir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Añadir.Click
        Select Case My.Settings.idioma
            Case "1"
                If My.Settings.impresora <> "" And My.Settings.impresora <> "Ninguna" Then
                    altacliente.Button5.Enabled = True
                End If
            Case "2"
                If My.Settings.impresora <> "" And My.Settings.impresora <> "Aucun" Then
                    altacliente.Button5.Enabled = True
                End If
            Case "3"
                If My.Settings.impresora <> "" And My.Settings.impresora <> "None" Then
                    altacliente.Button5.Enabled = True
                End If
            Case Else
                If My.Settings.impresora <> "" And My.Settings.impresora <> "Ninguna" Then
                    altacliente.Button5.Enabled = True
                End If
        End Select
        Form1.llenartipo_cliente()
        altacliente.faltaalta.Text = Format(Now.Date, "yyyy-MM-dd")
        altacliente.ncod.Text = Form1.ultcli

        altacliente.ShowDialog()
    End Sub

    ''' <summary>
    ''' Edit action for the Modificar control. It uses the same loading order as Button2_Click, but
    ''' it does not touch Button9 and does not catch errors from cmdLoadDB_Click.
    ''' </summary>
    Private Sub Modificar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Modificar.Click
        If a_modificar = "" Then
            Select Case My.Settings.idioma
                Case "1"
                    MsgBox("Seleccione Cliente a Modificar")
                Case "2"
                    MsgBox("Sélectionnez Client pour modifier")
                Case "3"
                    MsgBox("Select Client to Modify")
                Case Else
                    MsgBox("Seleccione Cliente a Modificar")
            End Select
            Exit Sub
        End If
        Select Case My.Settings.idioma
            Case "1"
                If My.Settings.impresora <> "" Or My.Settings.impresora <> "Ninguna" Then
                    listclie.Button6.Enabled = True
                End If
            Case "2"
                If My.Settings.impresora <> "" Or My.Settings.impresora <> "Aucun" Then
                    listclie.Button6.Enabled = True
                End If
            Case "3"
                If My.Settings.impresora <> "" Or My.Settings.impresora <> "None" Then
                    listclie.Button6.Enabled = True
                End If
            Case Else
                If My.Settings.impresora <> "" Or My.Settings.impresora <> "Ninguna" Then
                    listclie.Button6.Enabled = True
                End If
        End Select
        ' Fills the lists and reloads the client data before the form is reset and filled from the
        ' selected ID.
        Form1.cmdLoadDB_Click()
        Form1.llenartipo_cliente()
        Form1.llenarformas_de_pago()
        Form1.llenar_paises_list_cliente()
        listclie.reset_datos()
        cargar_datos(a_modificar)

        If My.Settings.no_usa_huella = "1" Then
            listclie.CheckBox2.Checked = True
            listclie.CheckBox2.Enabled = False
        Else
            listclie.CheckBox2.Checked = False
            listclie.CheckBox2.Enabled = True
        End If
        listclie.ShowDialog()
    End Sub

    ''' <summary>
    ''' Delete action for the Eliminar control. It asks for confirmation, deletes by the unpadded
    ''' ID, and refills the client data.
    ''' </summary>
    Private Sub Eliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Eliminar.Click
        Dim strNum As String
        If a_modificar = "" Then
            Select Case My.Settings.idioma
                Case "1"
                    MsgBox("Seleccione Cliente a Eliminar")
                Case "2"
                    MsgBox("Sélectionnez Client pour supprimer")
                Case "3"
                    MsgBox("Select Client to Delete")
                Case Else
                    MsgBox("Seleccione Cliente a Eliminar")
            End Select

            Exit Sub
        End If

        strNum = a_modificar

        ' Four-digit padding for display only. For example "3" is shown as "0003".
        While Len(strNum) < 4
            strNum = "0" & strNum
        End While
        Select Case My.Settings.idioma

            Case "1"
                If MessageBox.Show("¿Esta seguro de que desea eliminar " & desc_a_modificar & " con ID " & strNum & " ?", "D-TPV - Eliminacion de Datos", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                    If Not (Form1.dbCon Is Nothing) Then
                        Form1.dbCon.Close()
                    End If
                    Form1.dbCon.Open()

                    Dim sSQL As String
                    Dim dbcmd As MySqlCommand
                    sSQL = "DELETE FROM clientes WHERE id = @id;"
                    dbcmd = New MySqlCommand
                    dbcmd.CommandText = sSQL
                    dbcmd.Parameters.AddWithValue("@id", a_modificar)
                    dbcmd.CommandType = CommandType.Text
                    dbcmd.Connection = Form1.dbCon
                    dbcmd.ExecuteNonQuery()

                    MsgBox("Datos Borrados.")
                    Form1.llenarclientes_nuevo()
                    Form1.dbCon.Close()

                Else

                End If

            Case "2"
                ' French confirmation text. The DELETE below is the same as in every other branch.
                If MessageBox.Show("Etes-vous sûr que vous voulez supprimer " & desc_a_modificar & " ID con" & strNum & " ?", "D-TPV - Suppression des données", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                    If Not (Form1.dbCon Is Nothing) Then
                        Form1.dbCon.Close()
                    End If
                    Form1.dbCon.Open()

                    Dim sSQL As String
                    Dim dbcmd As MySqlCommand
                    sSQL = "DELETE FROM clientes WHERE id = @id;"
                    dbcmd = New MySqlCommand
                    dbcmd.CommandText = sSQL
                    dbcmd.Parameters.AddWithValue("@id", a_modificar)
                    dbcmd.CommandType = CommandType.Text
                    dbcmd.Connection = Form1.dbCon
                    dbcmd.ExecuteNonQuery()

                    MsgBox("Supprimé de données.")
                    Form1.llenarclientes_nuevo()
                    Form1.dbCon.Close()

                Else

                End If

            Case "3"
                ' English confirmation text. After Yes, it runs the same parameterised DELETE and
                ' then the refill.
                If MessageBox.Show("Are you sure you want to delete" & desc_a_modificar & "with ID" & strNum & "?", "D-TPV - Deleting data", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                    If Not (Form1.dbCon Is Nothing) Then
                        Form1.dbCon.Close()
                    End If
                    Form1.dbCon.Open()

                    Dim sSQL As String
                    Dim dbcmd As MySqlCommand
                    sSQL = "DELETE FROM clientes WHERE id = @id;"
                    dbcmd = New MySqlCommand
                    dbcmd.CommandText = sSQL
                    dbcmd.Parameters.AddWithValue("@id", a_modificar)
                    dbcmd.CommandType = CommandType.Text
                    dbcmd.Connection = Form1.dbCon
                    dbcmd.ExecuteNonQuery()

                    MsgBox("deleted data.")
                    Form1.llenarclientes_nuevo()
                    Form1.dbCon.Close()

                Else

                End If

            Case Else
                If MessageBox.Show("¿Esta seguro de que desea eliminar " & desc_a_modificar & " con ID " & strNum & " ?", "D-TPV - Eliminacion de Datos", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                    If Not (Form1.dbCon Is Nothing) Then
                        Form1.dbCon.Close()
                    End If
                    Form1.dbCon.Open()

                    Dim sSQL As String
                    Dim dbcmd As MySqlCommand
                    sSQL = "DELETE FROM clientes WHERE id = @id;"
                    dbcmd = New MySqlCommand
                    dbcmd.CommandText = sSQL
                    dbcmd.Parameters.AddWithValue("@id", a_modificar)
                    dbcmd.CommandType = CommandType.Text
                    dbcmd.Connection = Form1.dbCon
                    dbcmd.ExecuteNonQuery()

                    MsgBox("Datos Borrados.")
                    Form1.llenarclientes_nuevo()
                    Form1.dbCon.Close()

                Else

                End If
        End Select
    End Sub


    ''' <summary>
    ''' Passes the grid itself to Form1.Exportar, so only the rows currently shown by the last
    ''' search are exported.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Form1.Exportar(DataGrid4)
    End Sub

    Private Sub ExportarAExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportarAExcelToolStripMenuItem.Click
        Form1.Exportar(DataGrid4)
    End Sub

    ''' <summary>
    ''' Opens the mail dialog modally. Nothing from the current selection is passed to it here.
    ''' </summary>
    Private Sub Button5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        correo.ShowDialog()
    End Sub

    Private Sub EnviarEmailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnviarEmailsToolStripMenuItem.Click
        correo.ShowDialog()
    End Sub

    Private Sub Clientes_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Picker return on double-click. It does nothing unless another form has put itself in
    ''' reclamado_por. Otherwise it stores the trimmed ID in respuesta, goes back to browse mode and
    ''' hides, so the waiting caller can read respuesta.
    ''' </summary>
    Private Sub DataGrid4_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGrid4.CellContentDoubleClick
        If e.RowIndex < 0 Then
            Exit Sub
        Else
            Dim id_cliente = DataGrid4.Rows(e.RowIndex).Cells(0).Value
            If id_cliente.ToString = "" Then
                Exit Sub
            Else
                Dim id_respuesta = DataGrid4.Rows(e.RowIndex).Cells(0).Value
                ' Double-clicking cell content raises both this handler and CellDoubleClick.
                ' Whichever runs first sets reclamado_por to Me, so the second one exits here and
                ' does not hide the form again.
                If reclamado_por Is Me Then
                    Exit Sub
                End If
                ' Str adds a leading space before a non-negative number, for example 15 becomes "
                ' 15", so the Trim leaves "15".
                respuesta = Str(id_respuesta)
                respuesta = respuesta.Trim
                reclamado_por = Me
                Me.Hide()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same picker return for double-clicks outside the cell content. Together with the handler
    ''' above, a pick is taken exactly once for each request.
    ''' </summary>
    Private Sub DataGrid4_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGrid4.CellDoubleClick
        If e.RowIndex < 0 Then
            Exit Sub
        Else
            Dim id_cliente = DataGrid4.Rows(e.RowIndex).Cells(0).Value
            If id_cliente.ToString = "" Then
                Exit Sub
            Else
                Dim id_respuesta = DataGrid4.Rows(e.RowIndex).Cells(0).Value
                If reclamado_por Is Me Then
                    Exit Sub
                End If
                respuesta = Str(id_respuesta)
                respuesta = respuesta.Trim
                reclamado_por = Me
                Me.Hide()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Toggling the inactive filter runs the search again at once with the current text.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        realizar_busqueda()
    End Sub

    ''' <summary>
    ''' Turns CheckBox1 into the flag Form1.showgridbus_list_clie expects: "1" when checked, "0"
    ''' otherwise. It passes the search text unchanged, and Form1 refills DataGrid4 from those two
    ''' values.
    ''' </summary>
    Public Sub realizar_busqueda()
        Dim inac As String
        If CheckBox1.Checked = True Then
            inac = "1"
        Else
            inac = "0"
        End If
        Form1.showgridbus_list_clie(que.Text, inac)
    End Sub

    Private Sub MenuStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles MenuStrip1.ItemClicked

    End Sub

    ''' <summary>
    ''' The client type list for the import is filled before the import dialog opens, so that the
    ''' dialog can use it.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Form1.llenartipo_cliente_importacion()
        Importar_desde_Excel.ShowDialog()
    End Sub

    ''' <summary>
    ''' Menu version of the import action: same preparation, then the modal import dialog.
    ''' </summary>
    Private Sub ImportarDesdeExcelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImportarDesdeExcelToolStripMenuItem.Click
        Form1.llenartipo_cliente_importacion()
        Importar_desde_Excel.ShowDialog()
    End Sub
End Class
