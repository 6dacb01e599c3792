' Loads one article row from the MySQL articulos table into the datosarttemp form and this form's
' price fields, then turns it into sale lines. The prices come from tarifa_puntual when it is not
' empty, otherwise from ntarifa. They can then be zeroed, raised by a bag surcharge, replaced by a
' dated offer, or zeroed for an invitation, in that order. Combinable, shot or glass articles go
' to the modal ventcomb dialog. Every other article gets a line priced as quantity times pc, with
' a discount, optional stock deductions through añadir_scan, an optional tag choice, and one
' zero-priced line per component for batch articles. The shared Form1.dbCon connection is closed
' and reopened around each query, and the quantity, discount and invitation fields are cleared
' once a found article is handled.
Imports System.Data.OleDb
Imports System.Math
Imports MySql.Data.MySqlClient
Imports System.Drawing.Imaging
Imports AxMSCommLib

Partial Public Class tpv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes the article ID and a tipo that picks where the discount comes from, with "tpv" as the
    ''' default. An empty ID makes the call do nothing. Almost everything read here lands in
    ''' controls of datosarttemp, ventcomb and this form, and later steps read those controls back
    ''' rather than locals.
    ''' </summary>
    Public Sub cargar_Datos_art(ByVal id As String, Optional ByVal tipo As String = "tpv")
        ' modo ends up holding the pb_es_bolsa value of the last row read, and stays "0" when bag
        ' pricing is off.
        Dim modo As String = "0"
        If id = "" Then
        Else
            ' Clears the batch flag and hides the shot and glass buttons first, so an article
            ' without those settings does not inherit them from the previously loaded one.
            datosarttemp.lote.Checked = False
            ventcomb.art30.Visible = False
            ventcomb.art31.Visible = False
            Dim hay As Boolean = True
            Dim reader As IDataReader
            Dim imprimir_cocina As String
            ' The shared connection is closed before being opened, so Open starts from a known
            ' state. If Open throws, including when dbCon is Nothing, Form1.Conexion is called
            ' instead.
            If Not Form1.dbCon Is Nothing Then
                Call Form1.dbCon.Close()
            End If
            Try
                Call Form1.dbCon.Open()
            Catch
                Call Form1.Conexion()
            End Try
            Dim cmd As New MySqlCommand
            Try
                cmd.Connection = Form1.dbCon
            Catch myerror As MySqlException
                Call Form1.Conexion()
            End Try
            ' The ID is passed as a parameter rather than being concatenated into the SQL text.
            cmd.CommandText = "SELECT * FROM `articulos` WHERE `ID`=@id;"
            cmd.Parameters.AddWithValue("@id", id)
            cmd.CommandType = CommandType.Text
            ' A failure in ExecuteReader propagates to the caller. The Finally that closes the
            ' reader, command and connection only covers the reading loop below.
            reader = cmd.ExecuteReader()
            hay = False
            Try
            ' If no row matches, hay stays False and the method returns once the reader is
            ' closed.
            While reader.Read()
                ' Each row read overwrites the same controls, so if several rows shared the ID,
                ' the values of the last one would remain.
                hay = True
                ' These identity columns are read without a Catch, so a missing or null value ends
                ' the method with an exception once the Finally has run.
                datosarttemp.cod.Text = reader("id")
                datosarttemp.Ncod.Text = reader("codigo")
                datosarttemp.desc.Text = reader("descripcion")
                datosarttemp.pos.Text = reader("posicion")
                datosarttemp.pag.Text = reader("pagina")
                Dim valor_pirotecnia As String
                Dim valor_lote As String
                Dim valor_promo As String
                ' Each optional flag column is read inside its own Try. A missing or unreadable
                ' column leaves that control as it was, and the rest of the row still loads.
                Try
                    valor_pirotecnia = reader("pirotecnia")
                    If valor_pirotecnia = "1" Then
                        datosarttemp.pirotecnia.Checked = True
                        ' MR and DR are read only for pyrotechnic articles; other articles reset
                        ' them. The sale line further down multiplies MR.Text by the quantity.
                        Try
                            datosarttemp.MR.Text = reader("mr")
                        Catch ex As Exception

                        End Try
                        Try
                            datosarttemp.DR.SelectedIndex = Int(reader("DR"))
                        Catch ex As Exception

                        End Try
                    Else
                        datosarttemp.pirotecnia.Checked = False
                        datosarttemp.MR.Text = "0"
                        datosarttemp.DR.SelectedIndex = 0
                    End If
                Catch ex As Exception

                End Try
                Try
                    valor_lote = reader("lote")
                    ' The batch flag decides later whether the component rows of DataGrid4 are
                    ' expanded into extra sale lines.
                    If valor_lote = "1" Then
                        datosarttemp.lote.Checked = True
                    Else
                        datosarttemp.lote.Checked = False
                    End If
                Catch ex As Exception

                End Try
                Try
                    valor_promo = reader("promo3x2")
                    ' cant_promo3x2 is only loaded when the promotion flag is "1". Otherwise the
                    ' box keeps whatever the previous article left in it.
                    If valor_promo = "1" Then
                        datosarttemp.promo3x2.Checked = True
                        Try
                            datosarttemp.cant_promo3x2.Text = Int(reader("cant_promo3x2"))
                        Catch ex As Exception

                        End Try
                    Else
                        datosarttemp.promo3x2.Checked = False
                    End If
                Catch ex As Exception

                End Try
                Try
                    datosarttemp.Label1.Text = reader("filename")
                Catch ex As Exception

                End Try
                Try
                    ' imprimir_cocina is declared outside the loop and is passed to every
                    ' añadir_linea call below. If this column cannot be read, the variable keeps
                    ' its previous value, or Nothing if none was set.
                    imprimir_cocina = reader("imprimir_cocina")
                    If imprimir_cocina = "1" Then
                        ' CheckBox16 mirrors the kitchen-print flag on the form. The string itself
                        ' is what reaches the sale line.
                        datosarttemp.CheckBox16.Checked = True
                    Else
                        datosarttemp.CheckBox16.Checked = False
                    End If
                Catch

                End Try
                Dim tarificacion_minutos As String
                Try
                    tarificacion_minutos = reader("tarificacion_minutos")
                Catch ex As Exception

                End Try
                ' If tarificacion_minutos was never read successfully it is Nothing, which does
                ' not equal "1", so minute billing is switched off. When it is on, its visible
                ' effect is the time stamp added to the description further down.
                If tarificacion_minutos = "1" Then
                    datosarttemp.tari_minutos.Checked = True
                    Try : datosarttemp.min_min.Text = reader("minutos_minimos") : Catch : End Try

                    Try : datosarttemp.min_gratu.Text = reader("minutos_gratis") : Catch : End Try
                Else
                    datosarttemp.tari_minutos.Checked = False
                End If
                ' This parses as (tarifa_puntual = "") = False, so a non-empty tarifa_puntual
                ' overrides the tariff shown in ntarifa. Values 1 to 9 pick the columns with that
                ' suffix; for example, 3 reads ps3, pc3, cpc3, cps3, tpc3 and tps3. Any other
                ' value leaves all six price fields unchanged from the previous article.
                If tarifa_puntual = "" = False Then
                    Select Case tarifa_puntual
                        Case 1
                            ' When Pu is visible, every price field is forced to "0" instead of
                            ' being read from the row, whatever tariff is selected.
                            If Pu.Visible = True Then
                                tps.Text = "0" : ps.Text = "0" : pc.Text = "0" : cpc.Text = "0" : cps.Text = "0" : tpc.Text = "0"
                            Else
                                tps.Text = reader("tps1") : ps.Text = reader("ps1") : pc.Text = reader("pc1") : cpc.Text = reader("cpc1") : cps.Text = reader("cps1") : tpc.Text = reader("tpc1")
                            End If
                        Case 2
                            If Pu.Visible = True Then
                                tps.Text = "0" : ps.Text = "0" : pc.Text = "0" : cpc.Text = "0" : cps.Text = "0" : tpc.Text = "0"
                            Else
                                ps.Text = reader("ps2") : tpc.Text = reader("tpc2") : cpc.Text = reader("cpc2") : pc.Text = reader("pc2") : cps.Text = reader("cps2") : tps.Text = reader("tps2")
                            End If
                        Case 3
                            If Pu.Visible = True Then
                                tps.Text = "0" : ps.Text = "0" : pc.Text = "0" : cpc.Text = "0" : cps.Text = "0" : tpc.Text = "0"
                            Else
                                ps.Text = reader("ps3") : pc.Text = reader("pc3") : cpc.Text = reader("cpc3") : cps.Text = reader("cps3") : tpc.Text = reader("tpc3") : tps.Text = reader("tps3")
                            End If
                        Case 4
                            If Pu.Visible = True Then
                                tps.Text = "0" : ps.Text = "0" : pc.Text = "0" : cpc.Text = "0" : cps.Text = "0" : tpc.Text = "0"
                            Else
                                ps.Text = reader("ps4") : tps.Text = reader("tps4") : pc.Text = reader("pc4") : cpc.Text = reader("cpc4") : tpc.Text = reader("tpc4") : cps.Text = reader("cps4")
                            End If
                        Case 5
                            If Pu.Visible = True Then
                                tps.Text = "0" : ps.Text = "0" : pc.Text = "0" : cpc.Text = "0" : cps.Text = "0" : tpc.Text = "0"
                            Else
                                tps.Text = reader("tps5") : tpc.Text = reader("tpc5") : ps.Text = reader("ps5") : pc.Text = reader("pc5") : cps.Text = reader("cps5") : cpc.Text = reader("cpc5")
                            End If
                        Case 6
                            If Pu.Visible = True Then
                                tps.Text = "0" : ps.Text = "0" : pc.Text = "0" : cpc.Text = "0" : cps.Text = "0" : tpc.Text = "0"
                            Else
                                tpc.Text = reader("tpc6") : cps.Text = reader("cps6") : tps.Text = reader("tps6") : pc.Text = reader("pc6") : tpc.Text = reader("tpc6") : ps.Text = reader("ps6") : cpc.Text = reader("cpc6")
                            End If
                        Case 7
                            If Pu.Visible = True Then
                                tps.Text = "0" : ps.Text = "0" : pc.Text = "0" : cpc.Text = "0" : cps.Text = "0" : tpc.Text = "0"
                            Else
                                pc.Text = reader("pc7") : ps.Text = reader("ps7") : tps.Text = reader("tps7") : cpc.Text = reader("cpc7") : cps.Text = reader("cps7") : tpc.Text = reader("tpc7")
                            End If
                        Case 8
                            If Pu.Visible = True Then
                                tps.Text = "0" : ps.Text = "0" : pc.Text = "0" : cpc.Text = "0" : cps.Text = "0" : tpc.Text = "0"
                            Else
                                cps.Text = reader("cps8") : cpc.Text = reader("cpc8") : tpc.Text = reader("tpc8") : tps.Text = reader("tps8") : pc.Text = reader("pc8") : ps.Text = reader("ps8")
                            End If
                        Case 9
                            If Pu.Visible = True Then
                                tps.Text = "0" : ps.Text = "0" : pc.Text = "0" : cpc.Text = "0" : cps.Text = "0" : tpc.Text = "0"
                            Else
                                tpc.Text = reader("tpc9") : cpc.Text = reader("cpc9") : cps.Text = reader("cps9") : ps.Text = reader("ps9") : tps.Text = reader("tps9") : pc.Text = reader("pc9")
                            End If
                    End Select
                Else
                    ' Same column mapping as above, driven by the tariff number in ntarifa when
                    ' tarifa_puntual is empty.
                    Select Case ntarifa.Text
                        Case 1
                            If Pu.Visible = True Then
                                tps.Text = "0" : ps.Text = "0" : pc.Text = "0" : cpc.Text = "0" : cps.Text = "0" : tpc.Text = "0"
                            Else
                                tps.Text = reader("tps1") : ps.Text = reader("ps1") : pc.Text = reader("pc1") : cpc.Text = reader("cpc1") : cps.Text = reader("cps1") : tpc.Text = reader("tpc1")
                            End If
                        Case 2
                            If Pu.Visible = True Then
                                tps.Text = "0" : ps.Text = "0" : pc.Text = "0" : cpc.Text = "0" : cps.Text = "0" : tpc.Text = "0"
                            Else
                                ps.Text = reader("ps2") : tpc.Text = reader("tpc2") : cpc.Text = reader("cpc2") : pc.Text = reader("pc2") : cps.Text = reader("cps2") : tps.Text = reader("tps2")
                            End If
                        Case 3
                            If Pu.Visible = True Then
                                tps.Text = "0" : ps.Text = "0" : pc.Text = "0" : cpc.Text = "0" : cps.Text = "0" : tpc.Text = "0"
                            Else
                                ps.Text = reader("ps3") : pc.Text = reader("pc3") : cpc.Text = reader("cpc3") : cps.Text = reader("cps3") : tpc.Text = reader("tpc3") : tps.Text = reader("tps3")
                            End If
                        Case 4
                            If Pu.Visible = True Then
                                tps.Text = "0" : ps.Text = "0" : pc.Text = "0" : cpc.Text = "0" : cps.Text = "0" : tpc.Text = "0"
                            Else
                                ps.Text = reader("ps4") : tps.Text = reader("tps4") : pc.Text = reader("pc4") : cpc.Text = reader("cpc4") : tpc.Text = reader("tpc4") : cps.Text = reader("cps4")
                            End If
                        Case 5
                            If Pu.Visible = True Then
                                tps.Text = "0" : ps.Text = "0" : pc.Text = "0" : cpc.Text = "0" : cps.Text = "0" : tpc.Text = "0"
                            Else
                                tps.Text = reader("tps5") : tpc.Text = reader("tpc5") : ps.Text = reader("ps5") : pc.Text = reader("pc5") : cps.Text = reader("cps5") : cpc.Text = reader("cpc5")
                            End If
                        Case 6
                            If Pu.Visible = True Then
                                tps.Text = "0" : ps.Text = "0" : pc.Text = "0" : cpc.Text = "0" : cps.Text = "0" : tpc.Text = "0"
                            Else
                                tpc.Text = reader("tpc6") : cps.Text = reader("cps6") : tps.Text = reader("tps6") : pc.Text = reader("pc6") : tpc.Text = reader("tpc6") : ps.Text = reader("ps6") : cpc.Text = reader("cpc6")
                            End If
                        Case 7
                            If Pu.Visible = True Then
                                tps.Text = "0" : ps.Text = "0" : pc.Text = "0" : cpc.Text = "0" : cps.Text = "0" : tpc.Text = "0"
                            Else
                                pc.Text = reader("pc7") : ps.Text = reader("ps7") : tps.Text = reader("tps7") : cpc.Text = reader("cpc7") : cps.Text = reader("cps7") : tpc.Text = reader("tpc7")
                            End If
                        Case 8
                            If Pu.Visible = True Then
                                tps.Text = "0" : ps.Text = "0" : pc.Text = "0" : cpc.Text = "0" : cps.Text = "0" : tpc.Text = "0"
                            Else
                                cps.Text = reader("cps8") : cpc.Text = reader("cpc8") : tpc.Text = reader("tpc8") : tps.Text = reader("tps8") : pc.Text = reader("pc8") : ps.Text = reader("ps8")
                            End If
                        Case 9
                            If Pu.Visible = True Then
                                tps.Text = "0" : ps.Text = "0" : pc.Text = "0" : cpc.Text = "0" : cps.Text = "0" : tpc.Text = "0"
                            Else
                                tpc.Text = reader("tpc9") : cpc.Text = reader("cpc9") : cps.Text = reader("cps9") : ps.Text = reader("ps9") : tps.Text = reader("tps9") : pc.Text = reader("pc9")
                            End If
                    End Select
                End If
                ' These four flags are read without a Catch, so a missing or null column raises
                ' out of the method after the Finally has closed the reader.
                Dim activo As String = reader("activo")
                Dim combinable As String = reader("combinable")
                Dim chupito As String = reader("chupito")
                Dim copa As String = reader("copa")
                If activo = "1" Then
                    datosarttemp.CheckBox1.Checked = True
                Else
                    datosarttemp.CheckBox1.Checked = False
                End If
                ' A combinable article loads 17 ingredient slots. ComboBox3 to ComboBox11 take
                ' ingpos1 to ingpos9 in order, while ComboBox13 to ComboBox20 take ingpos17 down
                ' to ingpos10. Val turns a non-numeric value into 0, the first entry. A
                ' non-combinable article leaves whatever slot values were loaded before.
                If combinable = "1" Then
                    datosarttemp.CheckBox2.Checked = True
                    datosarttemp.ComboBox3.SelectedIndex = Val(reader("ingpos1"))
                    datosarttemp.ComboBox4.SelectedIndex = Val(reader("ingpos2"))
                    datosarttemp.ComboBox5.SelectedIndex = Val(reader("ingpos3"))
                    datosarttemp.ComboBox6.SelectedIndex = Val(reader("ingpos4"))
                    datosarttemp.ComboBox7.SelectedIndex = Val(reader("ingpos5"))
                    datosarttemp.ComboBox8.SelectedIndex = Val(reader("ingpos6"))
                    datosarttemp.ComboBox9.SelectedIndex = Val(reader("ingpos7"))
                    datosarttemp.ComboBox10.SelectedIndex = Val(reader("ingpos8"))
                    datosarttemp.ComboBox11.SelectedIndex = Val(reader("ingpos9"))
                    datosarttemp.ComboBox13.SelectedIndex = Val(reader("ingpos17"))
                    datosarttemp.ComboBox14.SelectedIndex = Val(reader("ingpos16"))
                    datosarttemp.ComboBox15.SelectedIndex = Val(reader("ingpos15"))
                    datosarttemp.ComboBox16.SelectedIndex = Val(reader("ingpos14"))
                    datosarttemp.ComboBox17.SelectedIndex = Val(reader("ingpos13"))
                    datosarttemp.ComboBox18.SelectedIndex = Val(reader("ingpos12"))
                    datosarttemp.ComboBox19.SelectedIndex = Val(reader("ingpos11"))
                    datosarttemp.ComboBox20.SelectedIndex = Val(reader("ingpos10"))
                    ' c1 to c17 hold the quantities, numbered by ingcant index to match ingpos
                    ' rather than by combo box.
                    datosarttemp.c1.Text = reader("ingcant1")
                    datosarttemp.c2.Text = reader("ingcant2")
                    datosarttemp.c3.Text = reader("ingcant3")
                    datosarttemp.c4.Text = reader("ingcant4")
                    datosarttemp.c5.Text = reader("ingcant5")
                    datosarttemp.c6.Text = reader("ingcant6")
                    datosarttemp.c7.Text = reader("ingcant7")
                    datosarttemp.c8.Text = reader("ingcant8")
                    datosarttemp.c9.Text = reader("ingcant9")
                    datosarttemp.c10.Text = reader("ingcant10")
                    datosarttemp.c11.Text = reader("ingcant11")
                    datosarttemp.c12.Text = reader("ingcant12")
                    datosarttemp.c13.Text = reader("ingcant13")
                    datosarttemp.c14.Text = reader("ingcant14")
                    datosarttemp.c15.Text = reader("ingcant15")
                    datosarttemp.c16.Text = reader("ingcant16")
                    datosarttemp.c17.Text = reader("ingcant17")
                Else
                    datosarttemp.CheckBox2.Checked = False
                End If
                ' The shot and glass flags, like combinable, send the article to the ventcomb
                ' dialog instead of adding a line directly.
                If chupito = "1" Then
                    datosarttemp.CheckBox3.Checked = True
                Else
                    datosarttemp.CheckBox3.Checked = False
                End If
                If copa = "1" Then
                    datosarttemp.CheckBox4.Checked = True
                Else
                    datosarttemp.CheckBox4.Checked = False
                End If

                ' The stored iva value is used as the index into the tax combo, and that index is
                ' passed to añadir_linea as is.
                datosarttemp.iva.SelectedIndex = Val(reader("iva"))

                ' With stock control on, up to nine ingredient slots are filled. Each slot is
                ' first reset to index 0, meaning no ingredient, so a failed read leaves it empty
                ' rather than keeping the previous article's ingredient. A failure after the index
                ' is set leaves the old quantity text.
                If My.Settings.controlar_stock = "1" Then
                    Try
                        datosarttemp.ingre_1.SelectedIndex = 0
                        datosarttemp.ingre_1.SelectedIndex = reader("ingrediente")
                        datosarttemp.cant_ingre.Text = reader("cant_ingrediente")
                    Catch
                    End Try
                    Try
                        datosarttemp.ingre_2.SelectedIndex = 0
                        datosarttemp.ingre_2.SelectedIndex = reader("ingrediente_2")
                        datosarttemp.cant_ingre_2.Text = reader("cant_ingrediente_2")
                    Catch
                    End Try
                    Try
                        datosarttemp.ingre_3.SelectedIndex = 0
                        datosarttemp.ingre_3.SelectedIndex = reader("ingrediente_3")
                        datosarttemp.cant_ingre_3.Text = reader("cant_ingrediente_3")
                    Catch
                    End Try
                    Try
                        datosarttemp.ingre_4.SelectedIndex = 0
                        datosarttemp.ingre_4.SelectedIndex = reader("ingrediente_4")
                        datosarttemp.cant_ingre_4.Text = reader("cant_ingrediente_4")
                    Catch
                    End Try
                    Try
                        datosarttemp.ingre_5.SelectedIndex = 0
                        datosarttemp.ingre_5.SelectedIndex = reader("ingrediente_5")
                        datosarttemp.cant_ingre_5.Text = reader("cant_ingrediente_5")
                    Catch
                    End Try
                    Try
                        datosarttemp.ingre_6.SelectedIndex = 0
                        datosarttemp.ingre_6.SelectedIndex = reader("ingrediente_6")
                        datosarttemp.cant_ingre_6.Text = reader("cant_ingrediente_6")
                    Catch
                    End Try
                    Try
                        datosarttemp.ingre_7.SelectedIndex = 0
                        datosarttemp.ingre_7.SelectedIndex = reader("ingrediente_7")
                        datosarttemp.cant_ingre_7.Text = reader("cant_ingrediente_7")
                    Catch
                    End Try
                    Try
                        datosarttemp.ingre_8.SelectedIndex = 0
                        datosarttemp.ingre_8.SelectedIndex = reader("ingrediente_8")
                        datosarttemp.cant_ingre_8.Text = reader("cant_ingrediente_8")
                    Catch
                    End Try
                    Try
                        datosarttemp.ingre_9.SelectedIndex = 0
                        datosarttemp.ingre_9.SelectedIndex = reader("ingrediente_9")
                        datosarttemp.cant_ingre_9.Text = reader("cant_ingrediente_9")
                    Catch
                    End Try
                Else


                End If
                ' Bag pricing needs both settings at "1". For a bag article pc is increased, not
                ' replaced: by pb_imp_vari normally, or by the pbtNcr column matching ntarifa. For
                ' example, pc 2,00 plus 0,50 gives 2,50.
                If My.Settings.usa_bolsa = "1" And My.Settings.bolsa_iniciada = "1" Then
                    modo = reader("pb_es_bolsa")
                    If modo = "1" Then
                        datosarttemp.CheckBox7.Checked = "TRUE"
                        datosarttemp.pb_imp_vari.Text = reader("pb_imp_vari")
                        ' This reads as (en_Crack = "1") = False. The other branch picks the
                        ' surcharge column by ntarifa, even when tarifa_puntual chose the prices.
                        If My.Settings.en_Crack = "1" = False Then
                            pc.Text += CDbl(datosarttemp.pb_imp_vari.Text)
                        Else
                            Select Case ntarifa.Text
                                Case "1"
                                    pc.Text += CDbl(reader("pbt1cr"))
                                Case "2"
                                    pc.Text += CDbl(reader("pbt2cr"))
                                Case "3"
                                    pc.Text += CDbl(reader("pbt3cr"))
                                Case "4"
                                    pc.Text += CDbl(reader("pbt4cr"))
                                Case "5"
                                    pc.Text += CDbl(reader("pbt5cr"))
                                Case "6"
                                    pc.Text += CDbl(reader("pbt6cr"))
                                Case "7"
                                    pc.Text += CDbl(reader("pbt7cr"))
                                Case "8"
                                    pc.Text += CDbl(reader("pbt8cr"))
                                Case "9"
                                    pc.Text += CDbl(reader("pbt9cr"))
                            End Select
                        End If

                    End If
                End If
            End While
            Finally
                ' Runs whether or not reading failed. It releases the reader, the command and the
                ' shared connection before any later query reopens it.
                reader.Close()
                cmd.Dispose()
                Form1.dbCon.Close()
            End Try
            ' With no matching row the method stops here, so the quantity, discount and invitation
            ' fields are not cleared at the end.
            If hay = False Then Exit Sub
            ' The offer check reopens the shared connection the same way as the article query did.
            If My.Settings.controlar_ofertas = "1" Then
                If Not Form1.dbCon Is Nothing Then
                    Call Form1.dbCon.Close()
                End If
                Try
                    Call Form1.dbCon.Open()
                Catch
                    Call Form1.Conexion()
                End Try

                Try

                Catch myerror As MySqlException
                    MsgBox(myerror.Message)
                    Form1.insertar_notificacion(" Error " & myerror.Message)
                    Form1.gestion_de_error(myerror.Message)
                End Try
                Dim cmd3 As New MySqlCommand
                cmd3.Connection = Form1.dbCon
                ' Today's date, formatted yyyy-MM-dd, is compared inclusively against both ends of
                ' the offer range, for offers on this article ID only.
                Dim fecha_sistema As String = Format(Now, "yyyy-MM-dd")
                cmd3.CommandText = "SELECT * FROM Ofertas where ((Fecha_desde <= @fecha) and (fecha_hasta >= @fecha)) and id_art = @id;"
                cmd3.Parameters.AddWithValue("@fecha", fecha_sistema)
                cmd3.Parameters.AddWithValue("@id", id)
                cmd3.CommandType = CommandType.Text
                Dim reader3 As IDataReader
                reader3 = cmd3.ExecuteReader()
                ' Only the first matching offer is applied. It replaces ps and pc outright, which
                ' discards any bag surcharge added above, and marks the description with "(*)".
                While reader3.Read()
                    ps.Text = reader3("precio_oferta")
                    pc.Text = reader3("precio_oferta_C")
                    datosarttemp.desc.Text = "(*)" & datosarttemp.desc.Text
                    Exit While
                End While
                Form1.dbCon.Close()
            End If
            ' Normalises incomplete keypad input: an empty quantity or a bare "0," means one unit,
            ' and a lone minus sign means minus one.
            If cantidad.Text = "" Then cantidad.Text = "1"
            If cantidad.Text = "0," Then cantidad.Text = "1"
            If cantidad.Text = "-" Then cantidad.Text = "-1"
            ' An invitation zeroes the price after tariff, bag and offer have all been applied, so
            ' it takes precedence over all of them.
            If en_invitacion.Text = "1" Then pc.Text = "0"

            ' Combinable, shot or glass articles open ventcomb modally, and this method adds no
            ' line for them itself. The shot and glass buttons are shown only when their own flag
            ' is set.
            If datosarttemp.CheckBox2.Checked = True Or datosarttemp.CheckBox3.Checked = True Or datosarttemp.CheckBox4.Checked = True Then
                If datosarttemp.CheckBox3.Checked = True Then
                    ventcomb.art30.Enabled = True
                    ventcomb.art30.Visible = True
                End If
                If datosarttemp.CheckBox4.Checked = True Then
                    ventcomb.art31.Enabled = True
                    ventcomb.art31.Visible = True
                End If

                ventcomb.actualizar_ventcomb()
                ventcomb.ShowDialog()

            Else
                Dim precio_linea As String
                ' Stock deduction works per ingredient slot. For each slot with a selection above
                ' 0, the per-unit quantity times the sale quantity goes to añadir_scan, and an
                ' empty per-unit quantity counts as 1. For example, cant_ingre 2 with cantidad 3
                ' sends 6. A failing slot is skipped without stopping the others. Here
                ' precio_linea holds this quantity, not a price.
                If My.Settings.controlar_stock = "1" Then
                    Try
                        If datosarttemp.ingre_1.SelectedIndex > 0 Then
                            If datosarttemp.cant_ingre.Text = "" Then datosarttemp.cant_ingre.Text = "1"
                            precio_linea = CDbl(datosarttemp.cant_ingre.Text) * cantidad.Text
                            añadir_scan(datosarttemp.ingre_1.SelectedIndex, precio_linea)
                        Else
                        End If
                    Catch ex As Exception
                    End Try
                    Try
                        If datosarttemp.ingre_2.SelectedIndex > 0 Then
                            If datosarttemp.cant_ingre_2.Text = "" Then datosarttemp.cant_ingre_2.Text = "1"
                            precio_linea = CDbl(datosarttemp.cant_ingre_2.Text) * cantidad.Text
                            añadir_scan(datosarttemp.ingre_2.SelectedIndex, precio_linea)
                        Else
                        End If
                    Catch ex As Exception
                    End Try
                    Try
                        If datosarttemp.ingre_3.SelectedIndex > 0 Then
                            If datosarttemp.cant_ingre_3.Text = "" Then datosarttemp.cant_ingre_3.Text = "1"
                            precio_linea = CDbl(datosarttemp.cant_ingre_3.Text) * cantidad.Text
                            añadir_scan(datosarttemp.ingre_3.SelectedIndex, precio_linea)
                        Else
                        End If
                    Catch ex As Exception
                    End Try
                    Try
                        If datosarttemp.ingre_4.SelectedIndex > 0 Then
                            If datosarttemp.cant_ingre_4.Text = "" Then datosarttemp.cant_ingre_4.Text = "1"
                            precio_linea = CDbl(datosarttemp.cant_ingre_4.Text) * cantidad.Text
                            añadir_scan(datosarttemp.ingre_4.SelectedIndex, precio_linea)
                        Else
                        End If
                    Catch ex As Exception
                    End Try
                    Try
                        If datosarttemp.ingre_5.SelectedIndex > 0 Then
                            If datosarttemp.cant_ingre_5.Text = "" Then datosarttemp.cant_ingre_5.Text = "1"
                            precio_linea = CDbl(datosarttemp.cant_ingre_5.Text) * cantidad.Text
                            añadir_scan(datosarttemp.ingre_5.SelectedIndex, precio_linea)
                        Else
                        End If
                    Catch ex As Exception
                    End Try
                    Try
                        If datosarttemp.ingre_6.SelectedIndex > 0 Then
                            If datosarttemp.cant_ingre_6.Text = "" Then datosarttemp.cant_ingre_6.Text = "1"
                            precio_linea = CDbl(datosarttemp.cant_ingre_6.Text) * cantidad.Text
                            añadir_scan(datosarttemp.ingre_6.SelectedIndex, precio_linea)
                        Else
                        End If
                    Catch ex As Exception
                    End Try
                    Try
                        If datosarttemp.ingre_7.SelectedIndex > 0 Then
                            If datosarttemp.cant_ingre_7.Text = "" Then datosarttemp.cant_ingre_7.Text = "1"
                            precio_linea = CDbl(datosarttemp.cant_ingre_7.Text) * cantidad.Text
                            añadir_scan(datosarttemp.ingre_7.SelectedIndex, precio_linea)
                        Else
                        End If
                    Catch ex As Exception
                    End Try
                    Try
                        If datosarttemp.ingre_8.SelectedIndex > 0 Then
                            If datosarttemp.cant_ingre_8.Text = "" Then datosarttemp.cant_ingre_8.Text = "1"
                            precio_linea = CDbl(datosarttemp.cant_ingre_8.Text) * cantidad.Text
                            añadir_scan(datosarttemp.ingre_8.SelectedIndex, precio_linea)
                        Else
                        End If
                    Catch ex As Exception
                    End Try
                    Try
                        If datosarttemp.ingre_9.SelectedIndex > 0 Then
                            If datosarttemp.cant_ingre_9.Text = "" Then datosarttemp.cant_ingre_9.Text = "1"
                            precio_linea = CDbl(datosarttemp.cant_ingre_9.Text) * cantidad.Text
                            añadir_scan(datosarttemp.ingre_9.SelectedIndex, precio_linea)
                        Else
                        End If
                    Catch ex As Exception
                    End Try
                Else

                End If

                Dim decimales As Integer = 0
                Dim preti As Integer

                Dim ch As Color
                Dim contador As Integer = 0
                Dim tras_coma As Boolean
                Dim caracter As String
                Dim prelcom As String

                ' The line amount is quantity times the current pc, rounded to two decimals. For
                ' example, cantidad 3 and pc 1,25 give 3,75.
                precio_linea = CDbl(cantidad.Text) * pc.Text
                precio_linea = Math.Round(CDbl(precio_linea), 2)
                ' The loop scans the first longitud characters, where longitud is the number of
                ' characters in the integer part. decimales counts the comma and each non-blank
                ' character after it. The checks below then pad to two decimals: a count of 2
                ' (comma plus one digit) gets one 0, a count of 1 gets 00, and a count of 0 gets
                ' ,00.
                Dim longitud As Integer = Len(Int(precio_linea))
                For o As Integer = 1 To longitud
                    caracter = Mid(precio_linea, o, 1)
                    If caracter = "," Or tras_coma = True Then
                        If caracter = "" = False And caracter = " " = False Then
                            decimales = decimales + 1
                            tras_coma = True
                            prelcom = prelcom + caracter
                        Else
                        End If
                    Else
                    End If
                Next
                If decimales = 2 Then
                    precio_linea = precio_linea & "0"
                End If
                If decimales = 1 Then
                    precio_linea = precio_linea & "00"
                End If
                If decimales = 0 Then
                    precio_linea = precio_linea & ",00"
                End If
                ' For a "tpv" line with a non-zero d_temp, imp_sdto keeps the amount before
                ' discount and the line gets the discounted amount. For example, 20,00 at 10
                ' percent becomes 18 before rounding and formatting by poner_ceros_importes.
                Select Case tipo
                    Case "tpv"
                        If d_temp.Text = "0" = False Then
                            imp_sdto.Text = precio_linea
                            precio_linea = precio_linea - ((precio_linea * d_temp.Text) / 100)
                            precio_linea = Math.Round(CDbl(precio_linea), 2)
                            precio_linea = Form1.poner_ceros_importes(precio_linea)
                        Else
                            imp_sdto.Text = precio_linea
                        End If
                    ' On an invoice line with a zero discount, imp_sdto takes the undiscounted
                    ' amount. Any tipo other than "tpv" or "factura" applies no
                    ' discount at all.
                    Case "factura"
                        ' Same calculation, but using the invoice line's own discount field
                        ' instead of d_temp.
                        If Linea_factura_a_cliente.descuento_linea.Text = "0" = False Then
                            imp_sdto.Text = precio_linea
                            precio_linea = precio_linea - ((precio_linea * Linea_factura_a_cliente.descuento_linea.Text) / 100)
                            precio_linea = Math.Round(CDbl(precio_linea), 2)
                            precio_linea = Form1.poner_ceros_importes(precio_linea)
                        Else
                            imp_sdto.Text = precio_linea
                        End If
                End Select

                ' Minute-billed articles get the current time added in front of the description,
                ' with hours and minutes padded to two digits. For example, 9:05 becomes "[09:05]
                ' " before the description.
                If datosarttemp.tari_minutos.Checked = True Then
                    Dim minutos_art As String
                    Dim horas_art As String
                    Dim ahora As DateTime = Now
                    minutos_art = ahora.Minute
                    If Len(minutos_art) = 1 Then
                        minutos_art = "0" & minutos_art
                    End If
                    horas_art = ahora.Hour
                    If Len(horas_art) = 1 Then
                        horas_art = "0" & horas_art
                    End If
                    datosarttemp.desc.Text = "[" & horas_art & ":" & minutos_art & "] " & datosarttemp.desc.Text

                End If
                ' Both tag IDs are reset to "0", so an article without tags does not carry the
                ' previous selection. When tag control is on and ex_tag_en_art finds tags for the
                ' article, the modal dialog sets them before the line is added.
                TAG_numero_de_serie.id_tag.Text = "0"
                TAG_numero_de_serie.id_tag_m.Text = "0"
                If My.Settings.controlar_tags = "1" Then
                    If Form1.ex_tag_en_art(datosarttemp.cod.Text) > 0 Then
                        Form1.showgridbus_tpv_tag()
                        TAG_numero_de_serie.ShowDialog()
                    End If
                End If
                ' The sale quantity is copied before the component loop, which multiplies each
                ' component's quantity by it.
                Dim cantidad_lote As String
                cantidad_lote = cantidad.Text
                Call añadir_linea(datosarttemp.cod.Text, datosarttemp.desc.Text, cantidad.Text, precio_linea, grupo.Text, datosarttemp.iva.SelectedIndex, imprimir_cocina, d_temp.Text, imp_sdto.Text, TAG_numero_de_serie.id_tag.Text, TAG_numero_de_serie.id_tag_m.Text, datosarttemp.MR.Text * cantidad.Text, datosarttemp.DR.SelectedIndex)
                ' A batch article adds one line per DataGrid4 row. Column 1 is the component ID,
                ' column 2 its description (shown with an "(L) " prefix) and column 3 the quantity
                ' per unit. Component lines are priced "0,00" and their quantity scales with the
                ' sale, so 2 per unit sold 3 times gives 6.
                If datosarttemp.lote.Checked = True Then
                    Dim filas_lote As Integer = datosarttemp.DataGrid4.Rows.Count
                    Dim cantidad_componente As String

                    For fila As Integer = 0 To filas_lote - 1
                        ' Called for each row before that row's line is built. mr_Art_lot,
                        ' dr_Art_lot, id_ing and cant_ing are read right after it.
                        Call cargar_Datos_ing_Art(datosarttemp.DataGrid4.Rows(fila).Cells(1).Value)
                        cantidad_componente = CDbl(datosarttemp.DataGrid4.Rows(fila).Cells(3).Value) * CDbl(cantidad_lote)
                        Call añadir_linea(datosarttemp.DataGrid4.Rows(fila).Cells(1).Value, "(L) " & datosarttemp.DataGrid4.Rows(fila).Cells(2).Value, cantidad_componente, "0,00", grupo.Text, datosarttemp.iva.SelectedIndex, imprimir_cocina, d_temp.Text, imp_sdto.Text, TAG_numero_de_serie.id_tag.Text, TAG_numero_de_serie.id_tag_m.Text, mr_Art_lot * cantidad_componente, dr_Art_lot)
                        If My.Settings.controlar_stock = "1" Then
                            Try
                                If datosarttemp.cant_ingre.Text = "" Then datosarttemp.cant_ingre.Text = "1"
                                ' With stock control on, the component quantity is also multiplied
                                ' by cant_ing and sent to añadir_scan under id_ing. A failure
                                ' skips only that one deduction.
                                cantidad_componente = CDbl(datosarttemp.DataGrid4.Rows(fila).Cells(3).Value) * CDbl(cantidad_lote) * CDbl(cant_ing)
                                añadir_scan(id_ing, cantidad_componente)
                            Catch ex As Exception
                            End Try
                        Else

                        End If
                    Next
                Else

                End If
            End If
            ' Clears the quantity, discount and invitation state and restores Button5's colour, so
            ' the next article starts from the defaults. This also runs after the ventcomb dialog
            ' closes.
            cantidad.Text = ""
            d_temp.Text = "0"
            en_invitacion.Text = "0"
            Button5.BackColor = Color.Transparent

        End If
    End Sub

End Class
