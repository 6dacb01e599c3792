' Loads one article by its id from the MySQL `articulos` table into the datosarttemp form and this
' form's price boxes, then either adds it as an order line or passes it on. Every article button
' on this form calls cargar_Datos_art with an id read from a matching label. The tariff number in
' ntarifa picks which set of price columns is read. An offer valid today can then replace the two
' main prices, and an invitation zeroes pc. Articles flagged combinable, chupito or copa open the
' ventcomb dialog; the rest get a two-decimal price string and go to añadir_linea, or to GroupBox1
' when carta_virtual_Ext is set.
Imports MySql.Data.MySqlClient

Partial Public Class Carta_Virtual
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills datosarttemp and the price boxes from the article row, checks offers and invitation,
    ''' then routes the article to ventcomb, añadir_linea or the extended panel.
    ''' </summary>
    Public Sub cargar_Datos_art(ByVal id As String)
        Dim cadena As String
        Dim texto_final As String
        Dim reader As IDataReader
        Dim hay As Boolean = False
        Dim text_con As String
        ' An empty id returns before any connection is touched, so nothing on either form changes.
        If id = "" Then
            Exit Sub
        End If
        ' Members written with a leading dot belong to datosarttemp; unprefixed controls such as
        ' ps, pc, ntarifa and Pu are on this form.
        With datosarttemp
            Dim resultado As Boolean = True
            ' The shared Form1.dbCon is closed before Open so that a connection left open
            ' elsewhere does not make Open throw.
            If Not Form1.dbCon Is Nothing Then
                Form1.dbCon.Close()
            End If
            Try
                Form1.dbCon.Open()
            Catch ex As MySqlException
                MsgBox(ex.Message)
                Form1.gestion_de_error(ex.Message)
                resultado = False
            End Try
            ' A failed Open has already been reported and logged through gestion_de_error, so the
            ' method stops without reading anything.
            If Not resultado Then Exit Sub
            Dim dbcmd As MySqlCommand = New MySqlCommand()
            dbcmd.Connection = Form1.dbCon
            dbcmd.CommandText = "SELECT * FROM `articulos` WHERE `ID`=@id;"
            dbcmd.Parameters.AddWithValue("@id", id)
            dbcmd.CommandType = CommandType.Text
            reader = dbcmd.ExecuteReader()
            ' The Finally block closes the reader and the connection even when a column read
            ' inside the loop throws.
            Try
            ' If no row matches, hay stays False and no line is added.
            While reader.Read
                hay = True
                .cod.Text = reader("id")
                .Ncod.Text = reader("codigo")
                .desc.Text = reader("descripcion")
                .pos.Text = reader("posicion")
                .pag.Text = reader("pagina")
                .Label1.Text = reader("filename")
                ' The tariff number selects one of nine column suffixes: tariff 3 reads ps3, pc3,
                ' tps3 and so on. Any other value leaves the price boxes as they were.
                Select Case ntarifa.Text
                    Case 1
                        ' Under tariff 1 with Pu visible, all six price fields are set to "0"
                        ' instead of being read from the row.
                        If Pu.Visible = True Then
                            tps.Text = "0"
                            ps.Text = "0"
                            pc.Text = "0"
                            cpc.Text = "0"
                            cps.Text = "0"
                            tpc.Text = "0"
                        Else
                            tps.Text = reader("tps1")
                            ps.Text = reader("ps1")
                            pc.Text = reader("pc1")
                            cpc.Text = reader("cpc1")
                            cps.Text = reader("cps1")
                            tpc.Text = reader("tpc1")
                        End If
                    Case 2
                        ps.Text = reader("ps2")
                        tpc.Text = reader("tpc2")
                        cpc.Text = reader("cpc2")
                        pc.Text = reader("pc2")
                        cps.Text = reader("cps2")
                        tps.Text = reader("tps2")

                    Case 3
                        ps.Text = reader("ps3")
                        pc.Text = reader("pc3")
                        cpc.Text = reader("cpc3")
                        cps.Text = reader("cps3")
                        tpc.Text = reader("tpc3")
                        tps.Text = reader("tps3")
                    Case 4
                        ps.Text = reader("ps4")
                        tps.Text = reader("tps4")
                        pc.Text = reader("pc4")
                        cpc.Text = reader("cpc4")
                        tpc.Text = reader("tpc4")
                        cps.Text = reader("cps4")
                    Case 5
                        tps.Text = reader("tps5")
                        tpc.Text = reader("tpc5")
                        ps.Text = reader("ps5")
                        pc.Text = reader("pc5")
                        cps.Text = reader("cps5")
                        cpc.Text = reader("cpc5")

                    Case 6
                        tpc.Text = reader("tpc6")
                        cps.Text = reader("cps6")
                        tps.Text = reader("tps6")
                        pc.Text = reader("pc6")
                        tpc.Text = reader("tpc6")
                        ps.Text = reader("ps6")
                        cpc.Text = reader("cpc6")
                    Case 7
                        pc.Text = reader("pc7")
                        ps.Text = reader("ps7")
                        tps.Text = reader("tps7")
                        cpc.Text = reader("cpc7")
                        cps.Text = reader("cps7")
                        tpc.Text = reader("tpc7")
                    Case 8
                        cps.Text = reader("cps8")
                        cpc.Text = reader("cpc8")
                        tpc.Text = reader("tpc8")
                        tps.Text = reader("tps8")
                        pc.Text = reader("pc8")
                        ps.Text = reader("ps8")
                    Case 9
                        tpc.Text = reader("tpc9")
                        cpc.Text = reader("cpc9")
                        cps.Text = reader("cps9")
                        ps.Text = reader("ps9")
                        tps.Text = reader("tps9")
                        pc.Text = reader("pc9")
                End Select
                Dim act As String
                Dim chup As String
                Dim copa As String
                Dim combi As String
                ' Each flag column counts as true only when it reads exactly "1"; any other value
                ' clears the matching checkbox.
                act = reader("activo")
                combi = reader("combinable")
                chup = reader("chupito")
                copa = reader("copa")
                If act = "1" Then
                    .CheckBox1.Checked = True
                Else
                    .CheckBox1.Checked = False
                End If
                If combi = "1" Then
                    .CheckBox2.Checked = True
                Else
                    .CheckBox2.Checked = False
                End If
                If chup = "1" Then
                    .CheckBox3.Checked = True
                Else
                    .CheckBox3.Checked = False
                End If
                If copa = "1" Then
                    .CheckBox4.Checked = True
                Else
                    .CheckBox4.Checked = False
                End If

                ' Val turns the stored number into a list position, so a stored 2 selects the
                ' third item of iva.
                .iva.SelectedIndex = Val(reader("iva"))
                .ingre_1.SelectedIndex = Val(reader("ingrediente"))
                .cant_ingre.Text = reader("cant_ingrediente")

                .ComboBox3.SelectedIndex = Val(reader("ingpos1"))
                .ComboBox4.SelectedIndex = Val(reader("ingpos2"))
                .ComboBox5.SelectedIndex = Val(reader("ingpos3"))
                .ComboBox6.SelectedIndex = Val(reader("ingpos4"))
                .ComboBox7.SelectedIndex = Val(reader("ingpos5"))
                .ComboBox8.SelectedIndex = Val(reader("ingpos6"))
                .ComboBox9.SelectedIndex = Val(reader("ingpos7"))
                .ComboBox10.SelectedIndex = Val(reader("ingpos8"))
                .ComboBox11.SelectedIndex = Val(reader("ingpos9"))
                ' From ComboBox13 to ComboBox20 the ingredient positions run backwards, from
                ' ingpos17 down to ingpos10.
                .ComboBox13.SelectedIndex = Val(reader("ingpos17"))
                .ComboBox14.SelectedIndex = Val(reader("ingpos16"))
                .ComboBox15.SelectedIndex = Val(reader("ingpos15"))
                .ComboBox16.SelectedIndex = Val(reader("ingpos14"))
                .ComboBox17.SelectedIndex = Val(reader("ingpos13"))
                .ComboBox18.SelectedIndex = Val(reader("ingpos12"))
                .ComboBox19.SelectedIndex = Val(reader("ingpos11"))
                .ComboBox20.SelectedIndex = Val(reader("ingpos10"))

                .c1.Text = reader("ingcant1")
                .c2.Text = reader("ingcant2")
                .c3.Text = reader("ingcant3")
                .c4.Text = reader("ingcant4")
                .c5.Text = reader("ingcant5")
                .c6.Text = reader("ingcant6")
                .c7.Text = reader("ingcant7")
                .c8.Text = reader("ingcant8")
                .c9.Text = reader("ingcant9")
                .c10.Text = reader("ingcant10")
                .c11.Text = reader("ingcant11")
                .c12.Text = reader("ingcant12")
                .c13.Text = reader("ingcant13")
                .c14.Text = reader("ingcant14")
                .c15.Text = reader("ingcant15")
                .c16.Text = reader("ingcant16")
                .c17.Text = reader("ingcant17")

                ' A failed read of filename_alta is ignored, and the path box keeps its previous
                ' text.
                Try
                    .rut_img_calidad.Text = reader("filename_alta")
                Catch ex As Exception
                End Try
                Try
                    .descripcion_alta.Text = reader("descripcion_Alta")
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try

                ' The high-quality image bytes and the path are handed to Form1.Bytes_imagen for
                ' PictureBox2. If the column cannot be read as a byte array, for example a NULL
                ' value, the picture is cleared.
                Try
                    Dim data() As Byte
                    data = reader("imagen_alta")
                    Form1.Bytes_imagen(data, .rut_img_calidad.Text, .PictureBox2)
                Catch ex As Exception
                    .PictureBox2.Image = Nothing
                End Try

            End While
            Finally
                reader.Close()
                Form1.dbCon.Close()
            End Try
        End With
        Form1.dbCon.Close()
        ' hay is set only inside the read loop, so offers, the invitation rule and line handling
        ' run only after a matching article was loaded.
        If Not hay Then Exit Sub

        '********************************************COMPROBAR OFERTAS*************************************
        If My.Settings.controlar_ofertas = "1" Then
            Dim fe = Format(Now, "yyyy-MM-dd")
            If Not Form1.dbCon Is Nothing Then
                Form1.dbCon.Close()
            End If
            Try
                Form1.dbCon.Open()
            Catch ex As MySqlException
                MsgBox(ex.Message)
                Form1.gestion_de_error(ex.Message)
            End Try
            ' The offer query runs only if the connection actually opened; otherwise the tariff
            ' prices stay in place.
            If Form1.dbCon.State = ConnectionState.Open Then
            Dim dbcm As MySqlCommand = New MySqlCommand()
            dbcm.Connection = Form1.dbCon
            dbcm.CommandText = "SELECT * FROM Ofertas where ((Fecha_desde <= @fe) and (fecha_hasta >= @fe)) and id_art = @id;"
            dbcm.Parameters.AddWithValue("@fe", fe)
            dbcm.Parameters.AddWithValue("@id", id)
            dbcm.CommandType = CommandType.Text
            Dim reader_ofertas As IDataReader = dbcm.ExecuteReader()
            ' Only the first matching offer is used. It overrides ps and pc and prefixes the
            ' description with "(*)" so the line shows it is on offer.
            While reader_ofertas.Read
                ps.Text = reader_ofertas("precio_oferta")
                pc.Text = reader_ofertas("precio_oferta_C")
                datosarttemp.desc.Text = "(*)" & datosarttemp.desc.Text
                Exit While
            End While
            Form1.dbCon.Close()
            End If
        End If

        ' This check runs after the offer, so an invitation sets pc to "0" even when an offer
        ' price was loaded.
        If en_invitacion.Text = "1" Then
            pc.Text = "0"
        End If
        ' Combinable, chupito or copa articles are not added here. art30 and/or art31 are shown,
        ' and the ventcomb dialog is refreshed and opened modally.
        If datosarttemp.CheckBox2.Checked = True Or datosarttemp.CheckBox3.Checked = True Or datosarttemp.CheckBox4.Checked = True Then
            If datosarttemp.CheckBox3.Checked = True Then
                art30.Enabled = True
                art30.Visible = True
            End If
            If datosarttemp.CheckBox4.Checked = True Then
                art31.Enabled = True
                art31.Visible = True
            End If

            ventcomb.actualizar_ventcomb()
            ventcomb.ShowDialog()

        Else
            ' An empty quantity box counts as 1, so the price computed below is never based on a
            ' blank value.
            If cantidad.Text = "" Then
                cantidad.Text = "1"
            End If
            If cantpri.Text = "" Then
                cantpri.Text = "1"
            End If
            texto_final = cantpri.Text * cantidad.Text
            ' The line price is quantity times pc. With cantidad 2 and pc 1,25 the product is 2,5,
            ' before it is rounded to two decimals.
            cadena = cantidad.Text * pc.Text

            cadena = Math.Round(CDbl(cadena), 2)
            Dim num As Integer = Len(Int(cadena))
            Dim caracter As String
            Dim subn As Boolean
            Dim cont As Integer
            ' The loop gathers the comma and the characters after it into cont, which sets the
            ' padding applied below.
            For i As Integer = 1 To num
                caracter = Mid(cadena, i, 1)
                If caracter = "," Or subn Then
                    If Not caracter = "" And Not caracter = " " Then
                        cont = cont + 1
                        subn = True
                        text_con = text_con & caracter

                    End If
                End If

            Next
            ' The padding expects a comma decimal separator. cont 2 (comma plus one digit, as in
            ' 2,5) becomes 2,50, cont 1 appends "00", and cont 0 appends ",00", so 3 becomes 3,00.
            If cont = 2 Then
                cadena = cadena & "0"
            End If
            If cont = 1 Then
                cadena = cadena & "00"
            End If
            If cont = 0 Then
                cadena = cadena & ",00"
            End If

            ' In the extended layout, the description, image and price are shown in GroupBox1
            ' rather than being added directly as a line.
            If My.Settings.carta_virtual_Ext = False Then
                añadir_linea(datosarttemp.cod.Text, datosarttemp.desc.Text, cantidad.Text, cadena, grupo.Text)
            Else
                Label2.Text = datosarttemp.descripcion_alta.Text
                PictureBox2.Image = datosarttemp.PictureBox2.Image
                precio.Text = cadena
                precio_final.Text = cadena
                GroupBox1.Visible = True
                Label1.Text = datosarttemp.desc.Text
            End If

        End If

    End Sub

    ''' <summary>
    ''' Handles art4 and passes the id held in idart4.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art4.Click
        cargar_Datos_art(idart4.Text)
    End Sub

    Private Sub art12_Click( sender As System.Object,  e As System.EventArgs) Handles art12.Click
        cargar_Datos_art(idart12.Text)
    End Sub

    ''' <summary>
    ''' The other article positions, as art1, art4 and art12: the id is in the idart label of the same number.
    ''' </summary>
    Private Sub art_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art2.Click, art3.Click, art5.Click, art6.Click, art7.Click, art8.Click, art9.Click, art10.Click, art11.Click, art13.Click, art14.Click, art15.Click, art16.Click, art17.Click, art18.Click, art19.Click, art20.Click, art21.Click, art22.Click, art23.Click, art24.Click, art25.Click, art26.Click, art27.Click, art28.Click, art29.Click, art30.Click, art31.Click, art32.Click, art33.Click, art34.Click, art35.Click, art36.Click, art37.Click, art38.Click, art39.Click
        ' The id label is found by name across nested containers, so art7 reads idart7. A matching
        ' label must exist, because element 0 of the result is read directly.
        cargar_Datos_art(Controls.Find("id" & CType(sender, Button).Name, True)(0).Text)
    End Sub


End Class
