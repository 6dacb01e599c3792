' Loads one article from the MySQL `articulos` table, looked up by barcode, into the controls of
' the mod_Art_cod_bar form. The method opens the shared Form1.dbCon connection and clears the
' editable fields. It then runs a parameterized SELECT and copies each column into text boxes,
' checkboxes, combo boxes and unit radio buttons, and passes the stored image bytes to
' Form1.Bytes_imagen. Once reading ends, the Finally block closes the reader, disposes the command
' and closes the connection. Last, three price tab pages are shown or hidden according to the
' flags just loaded.
Imports System.Web
Imports KNET
Imports Microsoft.Win32
Imports System.Data
Imports MySql.Data.MySqlClient
Imports System.IO.Ports
Partial Public Class mod_Art_cod_bar
    Inherits Form

    ''' <summary>
    ''' cb is the barcode to search for; Nothing is sent to the query as an empty string. If several
    ''' rows share the barcode, the loop fills the controls once per row, so the last row read is
    ''' what stays on screen.
    ''' </summary>
    Sub cargar_datos_art(ByVal cb As String)
        Dim tabla As Boolean = True
        ' Closing first lets the Open below succeed even if an earlier call left the connection
        ' open. If dbCon is Nothing, the Open call throws and the Catch below handles it like any
        ' other open failure.
        If Not Form1.dbCon Is Nothing Then Form1.dbCon.Close()

        Try
            Form1.dbCon.Open()
        Catch err As System.Exception
            MsgBox(err.Message)
            ' On failure the message is shown to the user and also logged through
            ' Form1.gestion_de_error. tabla = False then makes the method return before any
            ' control is touched.
            Form1.gestion_de_error(err.Message)
            tabla = False
        End Try
        If Not tabla Then Exit Sub


        ' These fields are reset before the query, so a barcode with no row leaves no code,
        ' description, flags or ingredient quantities, blank positions and zero prices. The tps,
        ' tpc, cps and cpc boxes are not reset and keep the previous article's values.
        cod.Text = ""
        Ncod.Text = ""
        desc.Text = ""
        CheckBox1.Checked = False
        CheckBox2.Checked = False
        CheckBox3.Checked = False
        CheckBox4.Checked = False
        cant_ingre.Text = ""
        c1.Text = ""
        c2.Text = ""
        c3.Text = ""
        c4.Text = ""
        c5.Text = ""
        c6.Text = ""
        c7.Text = ""
        c8.Text = ""
        c9.Text = ""
        c10.Text = ""
        c11.Text = ""
        c12.Text = ""
        c13.Text = ""
        c14.Text = ""
        c15.Text = ""
        c16.Text = ""
        c17.Text = ""
        POS.Text = ""
        PAG.Text = ""
        pos2.Text = ""
        pag2.Text = ""
        pos3.Text = ""
        pag3.Text = ""
        pos4.Text = ""
        pag4.Text = ""
        pos5.Text = ""
        pag5.Text = ""
        pos6.Text = ""
        pag6.Text = ""
        pos7.Text = ""
        pag7.Text = ""
        pos8.Text = ""
        pag8.Text = ""
        pos9.Text = ""
        pag9.Text = ""
        pos10.Text = ""
        pag10.Text = ""
        ' Prices are reset to "0" rather than blank, so a barcode with no match shows zero prices.
        ps1.Text = "0"
        ps2.Text = "0"
        ps3.Text = "0"
        ps4.Text = "0"
        ps5.Text = "0"
        ps6.Text = "0"
        ps7.Text = "0"
        ps8.Text = "0"
        ps9.Text = "0"
        pc1.Text = "0"
        pc2.Text = "0"
        pc3.Text = "0"
        pc4.Text = "0"
        pc5.Text = "0"
        pc6.Text = "0"
        pc7.Text = "0"
        pc8.Text = "0"
        pc9.Text = "0"


        ' Index 0 puts each family combo back to its first entry. rf1 is not reset here, so it
        ' keeps the family from the previous lookup until a row with a non-empty familia
        ' overwrites it.
        fam1.SelectedIndex = 0
        fam2.SelectedIndex = 0
        fam3.SelectedIndex = 0
        fam4.SelectedIndex = 0
        fam5.SelectedIndex = 0
        fam6.SelectedIndex = 0
        fam7.SelectedIndex = 0
        fam8.SelectedIndex = 0
        fam9.SelectedIndex = 0
        fam10.SelectedIndex = 0

        codigo_de_barras.Text = ""


        Dim command As MySqlCommand
        command = New MySqlCommand
        command.Connection = Form1.dbCon
        command.CommandText = "SELECT * FROM `articulos` WHERE `codigo_de_barras`=@cb;"
        ' The barcode travels as a parameter, so quotes or other SQL characters in it are matched
        ' literally instead of changing the statement.
        command.Parameters.AddWithValue("@cb", If(cb, ""))
        command.CommandType = CommandType.Text
        Dim reader As IDataReader = command.ExecuteReader()
        Try


        Dim activo As String
        Dim chupito As String
        Dim combinable As String
        Dim copa As String

        While reader.Read()

            cod.Text = reader.Item("id")
            Ncod.Text = reader.Item("codigo")
            desc.Text = reader.Item("descripcion")
            ' The first family is copied only when it is non-empty, and a trailing space is
            ' appended before it is stored. rf1 mirrors the same text, including that space.
            If reader.Item("familia") <> "" Then
                fam1.Text = reader.Item("familia") & " "
                rf1.Text = fam1.Text
            End If
            POS.Text = reader.Item("posicion")
            PAG.Text = reader.Item("pagina")

            ' Families 2 to 10 each sit in their own Try, so a missing or unconvertible column is
            ' logged and the remaining slots still load. A failure part-way through a slot can
            ' leave its family set while its position or page stays blank.
            Try
                fam2.Text = reader.Item("familia2") & " "
                pos2.Text = reader.Item("posicion2")
                pag2.Text = reader.Item("pagina2")
            Catch err As System.Exception
                Form1.gestion_de_error(err.ToString)
            End Try

            Try
                fam3.Text = reader.Item("familia3") & " "
                pos3.Text = reader.Item("posicion3")
                pag3.Text = reader.Item("pagina3")
            Catch err As System.Exception
                Form1.gestion_de_error(err.ToString)
            End Try

            Try
                fam4.Text = reader.Item("familia4") & " "
                pos4.Text = reader.Item("posicion4")
                pag4.Text = reader.Item("pagina4")
            Catch err As System.Exception
                Form1.gestion_de_error(err.ToString)
            End Try

            Try
                fam5.Text = reader.Item("familia5") & " "
                pos5.Text = reader.Item("posicion5")
                pag5.Text = reader.Item("pagina5")
            Catch err As System.Exception
                Form1.gestion_de_error(err.ToString)
            End Try

            Try
                fam6.Text = reader.Item("familia6") & " "
                pos6.Text = reader.Item("posicion6")
                pag6.Text = reader.Item("pagina6")
            Catch err As System.Exception
                Form1.gestion_de_error(err.ToString)
            End Try

            Try
                fam7.Text = reader.Item("familia7") & " "
                pos7.Text = reader.Item("posicion7")
                pag7.Text = reader.Item("pagina7")
            Catch err As System.Exception
                Form1.gestion_de_error(err.ToString)
            End Try

            Try
                fam8.Text = reader.Item("familia8") & " "
                pos8.Text = reader.Item("posicion8")
                pag8.Text = reader.Item("pagina8")
            Catch err As System.Exception
                Form1.gestion_de_error(err.ToString)
            End Try

            Try
                fam9.Text = reader.Item("familia9") & " "
                pos9.Text = reader.Item("posicion9")
                pag9.Text = reader.Item("pagina9")
            Catch err As System.Exception
                Form1.gestion_de_error(err.ToString)
            End Try

            Try
                fam10.Text = reader.Item("familia10") & " "
                pos10.Text = reader.Item("posicion10")
                pag10.Text = reader.Item("pagina10")
            Catch err As System.Exception
                Form1.gestion_de_error(err.ToString)
            End Try


            ' Label1 receives the stored file name, which is later passed to Form1.Bytes_imagen
            ' together with the image bytes.
            Label1.Text = reader.Item("filename")
            ps1.Text = reader.Item("ps1")
            ps2.Text = reader.Item("ps2")
            ps3.Text = reader.Item("ps3")
            ps4.Text = reader.Item("ps4")
            ps5.Text = reader.Item("ps5")
            ps6.Text = reader.Item("ps6")
            ps7.Text = reader.Item("ps7")
            ps8.Text = reader.Item("ps8")
            ps9.Text = reader.Item("ps9")


            pc1.Text = reader.Item("pc1")
            pc2.Text = reader.Item("pc2")
            pc3.Text = reader.Item("pc3")
            pc4.Text = reader.Item("pc4")
            pc5.Text = reader.Item("pc5")
            pc6.Text = reader.Item("pc6")
            pc7.Text = reader.Item("pc7")
            pc8.Text = reader.Item("pc8")
            pc9.Text = reader.Item("pc9")

            tps1.Text = reader.Item("tps1")
            tps2.Text = reader.Item("tps2")
            tps3.Text = reader.Item("tps3")
            tps4.Text = reader.Item("tps4")
            tps5.Text = reader.Item("tps5")
            tps6.Text = reader.Item("tps6")
            tps7.Text = reader.Item("tps7")
            tps8.Text = reader.Item("tps8")
            tps9.Text = reader.Item("tps9")

            tpc1.Text = reader.Item("tpc1")
            tpc2.Text = reader.Item("tpc2")
            tpc3.Text = reader.Item("tpc3")
            tpc4.Text = reader.Item("tpc4")
            tpc5.Text = reader.Item("tpc5")
            tpc6.Text = reader.Item("tpc6")
            tpc7.Text = reader.Item("tpc7")
            tpc8.Text = reader.Item("tpc8")
            tpc9.Text = reader.Item("tpc9")


            cps1.Text = reader.Item("cps1")
            cps2.Text = reader.Item("cps2")
            cps3.Text = reader.Item("cps3")
            cps4.Text = reader.Item("cps4")
            cps5.Text = reader.Item("cps5")
            cps6.Text = reader.Item("cps6")
            cps7.Text = reader.Item("cps7")
            cps8.Text = reader.Item("cps8")
            cps9.Text = reader.Item("cps9")

            cpc1.Text = reader.Item("cpc1")
            cpc2.Text = reader.Item("cpc2")
            cpc3.Text = reader.Item("cpc3")
            cpc4.Text = reader.Item("cpc4")
            cpc5.Text = reader.Item("cpc5")
            cpc6.Text = reader.Item("cpc6")
            cpc7.Text = reader.Item("cpc7")
            cpc8.Text = reader.Item("cpc8")
            cpc9.Text = reader.Item("cpc9")


            ' The four flags are read as strings and become checkbox states below only by
            ' comparison with "1".
            activo = reader.Item("activo")
            combinable = reader.Item("combinable")
            chupito = reader.Item("chupito")
            copa = reader.Item("copa")

            ' An error reading the barcode column is swallowed silently, and the box keeps the
            ' empty value set before the query.
            Try
                codigo_de_barras.Text = reader.Item("codigo_de_barras")
            Catch
            End Try

            ' Only the exact text "1" checks a box; "0", "true" or any other value unchecks it.
            If activo = "1" Then
                CheckBox1.Checked = True
            Else
                CheckBox1.Checked = False
            End If

            If combinable = "1" Then
                CheckBox2.Checked = True
            Else
                CheckBox2.Checked = False
            End If

            If chupito = "1" Then
                CheckBox3.Checked = True
            Else
                CheckBox3.Checked = False
            End If

            If copa = "1" Then
                CheckBox4.Checked = True
            Else
                CheckBox4.Checked = False
            End If
            'REM ******IVA****
            ComboBox1.SelectedIndex = CInt(CDbl(reader.Item("iva")))
            'REM ******ingredientes******
            ComboBox2.SelectedIndex = CInt(CDbl(reader.Item("ingrediente")))
            cant_ingre.Text = reader.Item("cant_ingrediente")
            ' Positions go through CDbl and then CInt, so stored text such as "3.0" becomes index
            ' 3; CInt rounds halves to even, turning 2.5 into 2. An index outside a combo's item
            ' range throws outside any inner Try, which ends the loop, runs the Finally block and
            ' propagates to the caller. ComboBox13 to ComboBox20 take ingpos17 down to ingpos10,
            ' in reverse order.
            ComboBox3.SelectedIndex = CInt(CDbl(reader.Item("ingpos1")))
            ComboBox4.SelectedIndex = CInt(CDbl(reader.Item("ingpos2")))
            ComboBox5.SelectedIndex = CInt(CDbl(reader.Item("ingpos3")))
            ComboBox6.SelectedIndex = CInt(CDbl(reader.Item("ingpos4")))
            ComboBox7.SelectedIndex = CInt(CDbl(reader.Item("ingpos5")))
            ComboBox8.SelectedIndex = CInt(CDbl(reader.Item("ingpos6")))
            ComboBox9.SelectedIndex = CInt(CDbl(reader.Item("ingpos7")))
            ComboBox10.SelectedIndex = CInt(CDbl(reader.Item("ingpos8")))
            ComboBox11.SelectedIndex = CInt(CDbl(reader.Item("ingpos9")))
            ComboBox13.SelectedIndex = CInt(CDbl(reader.Item("ingpos17")))
            ComboBox14.SelectedIndex = CInt(CDbl(reader.Item("ingpos16")))
            ComboBox15.SelectedIndex = CInt(CDbl(reader.Item("ingpos15")))
            ComboBox16.SelectedIndex = CInt(CDbl(reader.Item("ingpos14")))
            ComboBox17.SelectedIndex = CInt(CDbl(reader.Item("ingpos13")))
            ComboBox18.SelectedIndex = CInt(CDbl(reader.Item("ingpos12")))
            ComboBox19.SelectedIndex = CInt(CDbl(reader.Item("ingpos11")))
            ComboBox20.SelectedIndex = CInt(CDbl(reader.Item("ingpos10")))

            ' Ingredient quantities map in order: box c1 takes ingcant1, through c17 taking
            ' ingcant17.
            c1.Text = reader.Item("ingcant1")
            c2.Text = reader.Item("ingcant2")
            c3.Text = reader.Item("ingcant3")
            c4.Text = reader.Item("ingcant4")
            c5.Text = reader.Item("ingcant5")
            c6.Text = reader.Item("ingcant6")
            c7.Text = reader.Item("ingcant7")
            c8.Text = reader.Item("ingcant8")
            c9.Text = reader.Item("ingcant9")
            c10.Text = reader.Item("ingcant10")
            c11.Text = reader.Item("ingcant11")
            c12.Text = reader.Item("ingcant12")
            c13.Text = reader.Item("ingcant13")
            c14.Text = reader.Item("ingcant14")
            c15.Text = reader.Item("ingcant15")
            c16.Text = reader.Item("ingcant16")
            c17.Text = reader.Item("ingcant17")

            Try
                ' Failures reading fabricante or unidades_o_medida are dropped without logging,
                ' unlike the family slots, and the boxes keep whatever they showed before.
                Fabricante.Text = reader.Item("fabricante")
            Catch err As System.Exception

            End Try
            Try
                medida.Text = reader.Item("unidades_o_medida")
            Catch err As System.Exception

            End Try

            'medida
            Dim unidad_medida = reader.Item("unidad_medida")
            ' Only these three exact strings select a unit button. Any other value leaves the
            ' radio buttons as they were, since they are not reset before the query.
            If unidad_medida = "Unidad/es" Then
                Unidades.Checked = True
            ElseIf unidad_medida = "Kg/s" Then
                Kg.Checked = True
            ElseIf unidad_medida = "Ltr/s" Then
                ltr.Checked = True
            End If

            Try
                ' If the image column is null or does not hold bytes, the cast throws and the
                ' picture is cleared. An exception raised inside Form1.Bytes_imagen clears it as
                ' well.
                Dim bytes_imagen As Byte() = CType(reader("imagen"), Byte())

                Form1.Bytes_imagen(bytes_imagen, Label1.Text, PictureBox1)

            Catch
                PictureBox1.Image = Nothing
            End Try

        End While
        Finally
            ' These cleanup steps run whether the loop ends normally or an exception escapes from
            ' it.
            reader.Close()
            command.Dispose()
            Form1.dbCon.Close()
        End Try
        ' Each price tab is attached to the Precio tab control when its flag is set and detached
        ' when it is not. When no row matched, all three checkboxes are still False from the
        ' reset, so all three tabs are hidden. CheckBox1 (activo) does not drive a tab.
        If CheckBox2.Checked = True Then
            TabPage2.Parent = Precio
        Else
            TabPage2.Parent = Nothing
        End If

        If CheckBox3.Checked = True Then
            TabPage3.Parent = Precio
        Else
            TabPage3.Parent = Nothing
        End If

        If CheckBox4.Checked = True Then
            TabPage4.Parent = Precio
        Else
            TabPage4.Parent = Nothing
        End If

        ' The connection was already closed in the Finally block; calling Close on a closed
        ' ADO.NET connection does nothing.
        Form1.dbCon.Close()
    End Sub
End Class
