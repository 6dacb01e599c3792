' Handles clicks on the ingredient buttons of a picker form that adds an article plus one
' ingredient to the point-of-sale ticket. Each handler copies the article's quantity into
' D_TPV.tpv and calls cargar_ingredientes, which loads the ingredient's VAT and tariff prices into
' tpv and hides the picker. The handler then prices the article as its base price plus the
' ingredient price. When stock control is on, it records stock for the ingredient and the main
' article. It adds two ticket lines, a priced main line and a zero-priced "I-" ingredient line,
' all sharing state through controls on tpv and datosarttemp and the class field cantidad.
Imports MySql.Data.MySqlClient
Partial Public Class ventcomb
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Does the same steps as art1_Click_1 and art2_Click_1, but reads quantity c17 and ingredient
    ''' id idart17.
    ''' </summary>
    Private Sub art17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art17.Click

        D_TPV.tpv.cant.Text = datosarttemp.c17.Text 'cantidad del artículo añadido
        ' Must run before the total is computed, because it writes pic and iva_ing on tpv; with an
        ' empty idart17 it returns at once and pic keeps whatever value it already had.
        cargar_ingredientes(idart17.Text)

        ' First use of the shared field cantidad is the ingredient's stock quantity, for example
        ' cant 1 and cantidad 3 give 3.
        cantidad = (D_TPV.tpv.cant.Text) * (D_TPV.tpv.cantidad.Text) 'calcula la cantidad para los descontrados del stock 1º principal añadido
        Dim total As String
        ' Base price pc plus ingredient price pic, times the line quantity; for example cantidad
        ' 2, pc 3,50 and pic 0,75 give 2 × 4,25 = 8,5, and Math.Round then keeps at most two
        ' decimals.
        total = (D_TPV.tpv.cantidad.Text) * (CDbl(D_TPV.tpv.pc.Text) + CDbl(D_TPV.tpv.pic.Text))
        total = Math.Round(CDbl(total), 2)

        If My.Settings.controlar_stock = "1" Then
            ' This call uses cantidad before the next line overwrites it, so the two stock calls
            ' cannot swap places.
            D_TPV.tpv.añadir_scan(idart17.Text, cantidad)
        End If
        ' cantidad is reassigned to the main article's stock quantity, cantpri × cantidad, for
        ' example 1 × 3 = 3.
        cantidad = (D_TPV.tpv.cantpri.Text) * (D_TPV.tpv.cantidad.Text)

        If My.Settings.controlar_stock = "1" Then
            D_TPV.tpv.añadir_scan(datosarttemp.ingre_1.SelectedIndex, cantidad) 'descontamos stock para los ingredientes del artículo añadido1º principal
        End If

        Dim rec As String = ""
        Dim dec As Integer = 0
        Dim c2 As Boolean = False
        Dim lon As Integer = Len(Int(total))
        Dim c1 As String
        For J1 = 1 To lon Step 1
            c1 = Mid(total, J1, 1)

            If c1 = "," Or c2 = True Then
                If c1 <> "" And c1 <> " " Then
                    dec = dec + 1

                    c2 = True

                    rec = rec + c1
                Else

                End If

            Else

            End If
        Next
        If dec = 2 Then
            total = total & "0"
        End If
        If dec = 1 Then
            total = total & "00"
        End If
        If dec = 0 Then
            total = total & ",00"
        End If

        Dim impri_coci As String
        ' The kitchen-print flag goes to both ticket lines as the string "1" or "0".
        If datosarttemp.CheckBox16.Checked = True Then
            impri_coci = "1"
        Else
            impri_coci = "0"
        End If

        ' The main line carries total both as its price and again in the ninth argument, with the
        ' VAT index taken from the iva combo of datosarttemp.
        D_TPV.tpv.añadir_linea(datosarttemp.cod.Text, datosarttemp.desc.Text, D_TPV.tpv.cantidad.Text, total, D_TPV.tpv.grupo.Text, datosarttemp.iva.SelectedIndex, impri_coci, "0", total, "0", "0", "0", "0")
        ' The ingredient line is coded "I-" plus the ingredient id and priced "0", since its price
        ' is already included in the main line's total; its VAT comes from iva_ing, which
        ' cargar_ingredientes filled.
        D_TPV.tpv.añadir_linea("I-" + idart17.Text, art17.Text, D_TPV.tpv.cantidad.Text, "0", D_TPV.tpv.grupo.Text, D_TPV.tpv.iva_ing.Text, impri_coci, "0", "0", "0", "0", "0", "0")

    End Sub
    ''' <summary>
    ''' Blanks the text and image of each of the 17 buttons art1 to art17 and hides them all,
    ''' leaving the picker empty before it is filled again.
    ''' </summary>
    Private Sub reset_articulos()
        art1.Text = ""
        art2.Text = ""
        art3.Text = ""
        art4.Text = ""
        art5.Text = ""
        art6.Text = ""
        art7.Text = ""
        art8.Text = ""
        art9.Text = ""
        art10.Text = ""
        art11.Text = ""
        art12.Text = ""
        art13.Text = ""
        art14.Text = ""
        art15.Text = ""
        art16.Text = ""
        art17.Text = ""
        art1.Image = Nothing
        art2.Image = Nothing
        art3.Image = Nothing
        art4.Image = Nothing
        art5.Image = Nothing
        art6.Image = Nothing
        art7.Image = Nothing
        art8.Image = Nothing
        art9.Image = Nothing
        art10.Image = Nothing
        art11.Image = Nothing
        art12.Image = Nothing
        art13.Image = Nothing
        art14.Image = Nothing
        art15.Image = Nothing
        art16.Image = Nothing
        art17.Image = Nothing
        art1.Visible = False
        art2.Visible = False
        art3.Visible = False
        art4.Visible = False
        art5.Visible = False
        art6.Visible = False
        art7.Visible = False
        art8.Visible = False
        art9.Visible = False
        art10.Visible = False
        art11.Visible = False
        art12.Visible = False
        art13.Visible = False
        art14.Visible = False
        art15.Visible = False
        art16.Visible = False
        art17.Visible = False
    End Sub

    ''' <summary>
    ''' Same sequence as art17_Click, bound to art1, quantity c1 and ingredient id idart1.
    ''' </summary>
    Private Sub art1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art1.Click


        D_TPV.tpv.cant.Text = datosarttemp.c1.Text 'cantidad del artículo añadido
        cargar_ingredientes(idart1.Text)

        cantidad = (D_TPV.tpv.cant.Text) * (D_TPV.tpv.cantidad.Text) 'calcula la cantidad para los descontrados del stock 1º principal añadido
        Dim total As String
        total = (D_TPV.tpv.cantidad.Text) * (CDbl(D_TPV.tpv.pc.Text) + CDbl(D_TPV.tpv.pic.Text))
        total = Math.Round(CDbl(total), 2)

        If My.Settings.controlar_stock = "1" Then
            D_TPV.tpv.añadir_scan(idart1.Text, cantidad)
        End If
        ' As in the other handlers, cantidad switches here from the ingredient quantity to the
        ' main article quantity.
        cantidad = (D_TPV.tpv.cantpri.Text) * (D_TPV.tpv.cantidad.Text)

        If My.Settings.controlar_stock = "1" Then
            D_TPV.tpv.añadir_scan(datosarttemp.ingre_1.SelectedIndex, cantidad) 'descontamos stock para los ingredientes del artículo añadido1º principal
        End If

        Dim rec As String = ""
        Dim dec As Integer = 0
        Dim c2 As Boolean = False
        Dim lon As Integer = Len(Int(total))
        Dim c1 As String
        For J1 = 1 To lon Step 1
            c1 = Mid(total, J1, 1)

            If c1 = "," Or c2 = True Then
                If c1 <> "" And c1 <> " " Then
                    dec = dec + 1

                    c2 = True

                    rec = rec + c1
                Else

                End If

            Else

            End If
        Next
        If dec = 2 Then
            total = total & "0"
        End If
        If dec = 1 Then
            total = total & "00"
        End If
        If dec = 0 Then
            total = total & ",00"
        End If

        Dim impri_coci As String
        If datosarttemp.CheckBox16.Checked = True Then
            impri_coci = "1"
        Else
            impri_coci = "0"
        End If

        D_TPV.tpv.añadir_linea(datosarttemp.cod.Text, datosarttemp.desc.Text, D_TPV.tpv.cantidad.Text, total, D_TPV.tpv.grupo.Text, datosarttemp.iva.SelectedIndex, impri_coci, "0", total, "0", "0", "0", "0")
        ' The ingredient line takes impri_coci from the checkbox, as the main line does.
        D_TPV.tpv.añadir_linea("I-" + idart1.Text, art1.Text, D_TPV.tpv.cantidad.Text, "0", D_TPV.tpv.grupo.Text, D_TPV.tpv.iva_ing.Text, impri_coci, "0", "0", "0", "0", "0", "0")


    End Sub
    ''' <summary>
    ''' Loads one ingredient's VAT into iva_ing and its sale and cost prices into pis and pic on
    ''' tpv, chosen by the active tariff, then hides this form.
    ''' </summary>
    Public Sub cargar_ingredientes(ByVal id As String)
        ' An empty id leaves pis, pic and iva_ing untouched and the form still visible.
        If id = "" Then
            Exit Sub
        End If
        With D_TPV.tpv
            Dim conexionOK As Boolean = True
            ' The shared connection is closed first so that Open always starts from a closed
            ' state; if Open fails, the error is shown and the method exits without loading prices
            ' or hiding the form.
            If Form1.dbCon IsNot Nothing Then
                Form1.dbCon.Close()
            End If
            Try
                Form1.dbCon.Open()
            Catch myerror As MySqlException
                MsgBox(myerror.Message)
                conexionOK = False
                Exit Sub

            End Try
            Dim dbComando As New MySqlCommand
            dbComando.Connection = Form1.dbCon
            dbComando.CommandText = "SELECT * FROM `ingredientes` WHERE `ID`=@id;"
            ' The id is sent as a parameter rather than joined into the SQL text.
            dbComando.Parameters.AddWithValue("@id", id)
            dbComando.CommandType = CommandType.Text
            Dim reader As IDataReader
            reader = dbComando.ExecuteReader
            ' Each row read overwrites the same fields, so with several matching rows the last one
            ' wins; with none, the fields keep their previous values.
            While reader.Read()
                .iva_ing.Text = reader.Item("iva")
                ' A one-off tariff in tarifa_puntual takes precedence over the form's tariff
                ' number; values 1 to 9 pick columns psN and pcN, and any other number matches no
                ' case and changes nothing.
                If Not D_TPV.tpv.tarifa_puntual = "" Then
                    Select Case D_TPV.tpv.tarifa_puntual
                        Case 1
                            .pis.Text = reader.Item("ps1")
                            .pic.Text = reader.Item("pc1")

                        Case 2
                            .pis.Text = reader.Item("ps2")
                            .pic.Text = reader.Item("pc2")

                        Case 3
                            .pis.Text = reader.Item("ps3")
                            .pic.Text = reader.Item("pc3")

                        Case 4
                            .pis.Text = reader.Item("ps4")
                            .pic.Text = reader.Item("pc4")

                        Case 5
                            .pis.Text = reader.Item("ps5")
                            .pic.Text = reader.Item("pc5")

                        Case 6
                            .pic.Text = reader.Item("pc6")
                            .pis.Text = reader.Item("ps6")
                        Case 7
                            .pic.Text = reader.Item("pc7")
                            .pis.Text = reader.Item("ps7")
                        Case 8
                            .pic.Text = reader.Item("pc8")
                            .pis.Text = reader.Item("ps8")
                        Case 9
                            .pis.Text = reader.Item("ps9")
                            .pic.Text = reader.Item("pc9")

                    End Select
                Else

                    ' Without a one-off tariff, the tariff number shown in ntarifa picks the price
                    ' columns in the same way.
                    Select Case D_TPV.tpv.ntarifa.Text

                        Case 1
                            .pis.Text = reader.Item("ps1")
                            .pic.Text = reader.Item("pc1")

                        Case 2
                            .pis.Text = reader.Item("ps2")
                            .pic.Text = reader.Item("pc2")

                        Case 3
                            .pis.Text = reader.Item("ps3")
                            .pic.Text = reader.Item("pc3")

                        Case 4
                            .pis.Text = reader.Item("ps4")
                            .pic.Text = reader.Item("pc4")

                        Case 5
                            .pis.Text = reader.Item("ps5")
                            .pic.Text = reader.Item("pc5")

                        Case 6
                            .pic.Text = reader.Item("pc6")
                            .pis.Text = reader.Item("ps6")
                        Case 7
                            .pic.Text = reader.Item("pc7")
                            .pis.Text = reader.Item("ps7")
                        Case 8
                            .pic.Text = reader.Item("pc8")
                            .pis.Text = reader.Item("ps8")
                        Case 9
                            .pis.Text = reader.Item("ps9")
                            .pic.Text = reader.Item("pc9")

                    End Select

                End If

            End While
        End With
        ' On an invitation the ingredient's cost price is forced to "0", so the caller's total
        ' becomes just quantity × pc.
        If D_TPV.tpv.en_invitacion.Text = "1" Then
            D_TPV.tpv.pic.Text = "0"
        End If
        ' Hiding here returns control to the click handler, which goes on to price and add the
        ' lines.
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Same sequence as art17_Click, bound to art2, quantity c2 and ingredient id idart2.
    ''' </summary>
    Private Sub art2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art2.Click
        D_TPV.tpv.cant.Text = datosarttemp.c2.Text 'cantidad del artículo añadido
        cargar_ingredientes(idart2.Text)

        cantidad = (D_TPV.tpv.cant.Text) * (D_TPV.tpv.cantidad.Text) 'calcula la cantidad para los descontrados del stock 1º principal añadido
        Dim total As String
        total = (D_TPV.tpv.cantidad.Text) * (CDbl(D_TPV.tpv.pc.Text) + CDbl(D_TPV.tpv.pic.Text))
        total = Math.Round(CDbl(total), 2)

        If My.Settings.controlar_stock = "1" Then
            D_TPV.tpv.añadir_scan(idart2.Text, cantidad)
        End If
        cantidad = (D_TPV.tpv.cantpri.Text) * (D_TPV.tpv.cantidad.Text)

        If My.Settings.controlar_stock = "1" Then
            D_TPV.tpv.añadir_scan(datosarttemp.ingre_1.SelectedIndex, cantidad) 'descontamos stock para los ingredientes del artículo añadido1º principal
        End If

        Dim rec As String = ""
        Dim dec As Integer = 0
        Dim c2 As Boolean = False
        Dim lon As Integer = Len(Int(total))
        Dim c1 As String
        For J1 = 1 To lon Step 1
            c1 = Mid(total, J1, 1)

            If c1 = "," Or c2 = True Then
                If c1 <> "" And c1 <> " " Then
                    dec = dec + 1

                    c2 = True

                    rec = rec + c1
                Else

                End If

            Else

            End If
        Next
        If dec = 2 Then
            total = total & "0"
        End If
        If dec = 1 Then
            total = total & "00"
        End If
        If dec = 0 Then
            total = total & ",00"
        End If

        Dim impri_coci As String
        If datosarttemp.CheckBox16.Checked = True Then
            impri_coci = "1"
        Else
            impri_coci = "0"
        End If

        ' The main line is added before the ingredient line, so the ingredient follows its article
        ' on the ticket.
        D_TPV.tpv.añadir_linea(datosarttemp.cod.Text, datosarttemp.desc.Text, D_TPV.tpv.cantidad.Text, total, D_TPV.tpv.grupo.Text, datosarttemp.iva.SelectedIndex, impri_coci, "0", total, "0", "0", "0", "0")
        D_TPV.tpv.añadir_linea("I-" + idart2.Text, art2.Text, D_TPV.tpv.cantidad.Text, "0", D_TPV.tpv.grupo.Text, D_TPV.tpv.iva_ing.Text, impri_coci, "0", "0", "0", "0", "0", "0")

    End Sub
End Class
