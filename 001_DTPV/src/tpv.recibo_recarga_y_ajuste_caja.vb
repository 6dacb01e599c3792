' Prints a one-page receipt for a balance top-up or cash movement, records cash-drawer movements
' in a MySQL table, and adds a free-priced "miscellaneous" line to the current sale. The page
' handler reads shared fields of the form (titulo_c, concepto_c, cantidad_c, importe_c,
' importe_n_saldo_c, a_aquien_c, hay_nuevo_saldo_regalo) instead of parameters, and
' descontar_saldo_a_caja fills some of them before it calls imprimir_cosa. Both cash methods close
' and reopen the shared Form1.dbCon, insert one parameterised row into anotaciones_de_caja, and
' differ in the movement type they write and in whether a receipt follows. The miscellaneous-line
' button pads the typed amount to two decimals before calling añadir_linea.
Imports System
Imports MySql.Data.MySqlClient
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices


Partial Public Class tpv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lays out one receipt page top to bottom: optional logo, header of shop, terminal, date,
    ''' company and customer details, a bold title, one item row, an optional gift top-up row, an
    ''' optional new balance, then a version footer. My.Settings.idioma picks the label set: "1"
    ''' Spanish, "2" French, "3" English, and any other value repeats the Spanish branch. All four
    ''' branches use the same coordinates and step sizes. yPos moves in fixed steps, not by font
    ''' height, so changing a font size will not change the spacing.
    ''' </summary>
    Private Sub prt_Printcosa_a_alguien(ByVal sender As Object, _
    ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        'DECLARANDO VARIABLES

        Dim eH As Integer 'ALTURA DE IMAGEN

        Dim eW As Integer 'ANCHO DE IMAGEN

        Dim eX As Integer 'COORDENADA X DE IMAGEN

        Dim eY As Integer

        Dim yPos As Integer

        Dim infont As Font

        Dim infont_ticket_enri As Font

        Dim smallfont As Font

        Dim leftMargin As Single

        Dim topMargin As Single

        Dim lineHeight As Single

        '-----------------------

        topMargin = e.MarginBounds.Top

        leftMargin = e.MarginBounds.Left

        infont = New Font("Arial", 8, FontStyle.Regular)


        ' A value of "1" prints the picture held in PictureBox3, which must have an image, because
        ' its Width and Height are read before drawing.
        If impri_image.Text = "1" Then
            eW = PictureBox3.Image.Width
            eH = PictureBox3.Image.Height

            ' Any value other than "1" draws a 100x100 box. "1" draws a 200-wide, 100-high box.
            If impri_image_200.Text <> "1" Then
                ' The offset centres the width the image is drawn at in 270 units, whatever its
                ' natural width: (270 - 100) / 2 = 85.
                eX = (270 - 100) / 2
                e.Graphics.DrawImage(PictureBox3.Image, eX, 10, 100, 100)
            Else
                ' In this branch eY holds the x offset, not a y coordinate: (270 - 200) / 2 = 35
                ' centres the 200-wide image.
                eY = (270 - 200) / 2
                e.Graphics.DrawImage(PictureBox3.Image, eY, 10, 200, 100)

            End If

            ' Text starts from the height the image is drawn at, 100, whatever its natural height,
            ' so the first text line is at 120 + 15 = 135.
            yPos = 100 + 20
        Else
            ' With no logo, text starts near the top, and the +15 below puts the first header line
            ' at 25.
            yPos = 10

        End If

        lineHeight = infont.GetHeight(e.Graphics)

        infont_ticket_enri = New Font("Arial", 9, FontStyle.Bold)

        smallfont = New Font("Arial", 5, FontStyle.Regular)

        ' First header line: 120 + 15 = 135 with a logo, 10 + 15 = 25 without.
        yPos = yPos + 15

        topMargin = topMargin + lineHeight

        Dim idioma = My.Settings.idioma

        ' Worked positions with a logo: header lines at 135, 150, 165, 180, 195, 210, 225 and 240.
        ' The title is at 260, the column headings at 280, the rule at 295 and the item row at
        ' 310. A gift row, when present, is at 325, and the new balance then falls 25 lower.
        If idioma = "1" Then
            '--------------------------------------------------------------

            e.Graphics.DrawString(Form1.Local.Text & " - Tpv Nº " & Ntpv.Text, infont, System.Drawing.Brushes.Black, 10, yPos)

            yPos = yPos + 15

            topMargin = topMargin + lineHeight

            ' Now.ToString uses the current culture's date and time format, so the printed form
            ' follows the machine's regional settings.
            e.Graphics.DrawString(Now.ToString, infont, System.Drawing.Brushes.Black, 10, yPos)

            yPos = yPos + 15

            topMargin = topMargin + lineHeight

            e.Graphics.DrawString(nempresa.Text, infont, System.Drawing.Brushes.Black, 10, yPos)

            yPos = yPos + 15

            topMargin = topMargin + lineHeight

            e.Graphics.DrawString("NIF: " & nif.Text, infont, System.Drawing.Brushes.Black, 10, yPos)

            yPos = yPos + 15

            topMargin = topMargin + lineHeight

            e.Graphics.DrawString(direccion.Text, infont, System.Drawing.Brushes.Black, 10, yPos)

            yPos = yPos + 15

            topMargin = topMargin + lineHeight

            e.Graphics.DrawString("TFNO: " & telefono.Text, infont, System.Drawing.Brushes.Black, 10, yPos)

            yPos = yPos + 15

            topMargin = topMargin + lineHeight

            e.Graphics.DrawString("Realizado por: " & Nvend.Text, infont, System.Drawing.Brushes.Black, 10, yPos)

            yPos = yPos + 15

            topMargin = topMargin + lineHeight

            ' a_aquien_c is a shared form field that the caller must set before printing, or the
            ' previous value is printed.
            e.Graphics.DrawString("Cliente: " & a_aquien_c, infont, System.Drawing.Brushes.Black, 10, yPos)

            ' The +5 here and the +15 below leave a 20-unit gap before the bold title.
            yPos = yPos + 5

            Dim fecha_actual As String = Format(Now.Date, "yyyy/MM/dd")

            yPos = yPos + 15

            e.Graphics.DrawString(titulo_c, infont_ticket_enri, System.Drawing.Brushes.Black, 10, yPos)

            topMargin = topMargin + infont_ticket_enri.GetHeight(e.Graphics)

            yPos = yPos + 20

            ' Headings sit at x 10, 175 and 210. The bold values below are drawn slightly to the
            ' right of them, at 10, 180 and 220.
            e.Graphics.DrawString("Articulo", infont, System.Drawing.Brushes.Black, 10, yPos)

            e.Graphics.DrawString("Cant", infont, System.Drawing.Brushes.Black, 175, yPos)

            e.Graphics.DrawString("Importe", infont, System.Drawing.Brushes.Black, 210, yPos)

            yPos = yPos + 15

            ' The rule spans x 5 to 270, the same 270-unit width used to centre the logo.
            e.Graphics.DrawLine(System.Drawing.Pens.Black, 5, yPos, 270, yPos)

            yPos = yPos + 15

            e.Graphics.DrawString(concepto_c, infont_ticket_enri, Brushes.Black, 10, yPos)

            e.Graphics.DrawString(cantidad_c, infont_ticket_enri, Brushes.Black, 180, yPos)

            ' importe_c is printed as stored, with no number formatting, followed by the currency
            ' symbol taken from Form1.
            e.Graphics.DrawString(importe_c & " " & Form1.simbolo_moneda.Text, infont_ticket_enri, Brushes.Black, 220, yPos)


            ' The gift row takes its amount from recargartpv.n_s_regalo. The empty string drawn at
            ' x 180 leaves the quantity column blank for this row.
            If hay_nuevo_saldo_regalo = True Then
                yPos = yPos + 15

                e.Graphics.DrawString("Recarga regalo", infont_ticket_enri, Brushes.Black, 10, yPos)

                e.Graphics.DrawString("", infont_ticket_enri, Brushes.Black, 180, yPos)

                e.Graphics.DrawString(recargartpv.n_s_regalo.Text & " " & Form1.simbolo_moneda.Text, infont_ticket_enri, Brushes.Black, 220, yPos)
            End If

            yPos = yPos + 25

            ' The balance line appears only when importe_n_saldo_c is non-empty. In VB + binds
            ' tighter than &, so the two values are summed before being joined to the text. For
            ' example, "50" and "5" print as 55. Both strings must convert with CDbl under the
            ' current culture, or an InvalidCastException ends the page.
            If importe_n_saldo_c <> "" Then

                e.Graphics.DrawString(" Nuevo Saldo: " & CDbl(importe_n_saldo_c) + CDbl(recargartpv.s_regalo.Text) & " " & Form1.simbolo_moneda.Text, infont, System.Drawing.Brushes.Black, 10, yPos)

                yPos = yPos + 25
            Else

            End If

            ' -------------------------------------------------------------------------------

        ElseIf idioma = "2" Then

            ' French labels, with the same layout as the Spanish branch. The gift and balance
            ' lines below keep their Spanish text.
            e.Graphics.DrawString(Form1.Local.Text & " - POS " & Ntpv.Text, infont, System.Drawing.Brushes.Black, 10, yPos)

            yPos = yPos + 15

            topMargin = topMargin + lineHeight

            e.Graphics.DrawString(Now.ToString, infont, System.Drawing.Brushes.Black, 10, yPos)

            yPos = yPos + 15

            topMargin = topMargin + lineHeight

            e.Graphics.DrawString(nempresa.Text, infont, System.Drawing.Brushes.Black, 10, yPos)

            yPos = yPos + 15

            topMargin = topMargin + lineHeight

            e.Graphics.DrawString("Document d'identité: " & nif.Text, infont, System.Drawing.Brushes.Black, 10, yPos)

            yPos = yPos + 15

            topMargin = topMargin + lineHeight

            e.Graphics.DrawString(direccion.Text, infont, System.Drawing.Brushes.Black, 10, yPos)

            yPos = yPos + 15

            topMargin = topMargin + lineHeight

            e.Graphics.DrawString("Telephone: " & telefono.Text, infont, System.Drawing.Brushes.Black, 10, yPos)

            yPos = yPos + 15

            topMargin = topMargin + lineHeight

            e.Graphics.DrawString("Vendeur: " & Nvend.Text, infont, System.Drawing.Brushes.Black, 10, yPos)

            yPos = yPos + 15

            topMargin = topMargin + lineHeight

            e.Graphics.DrawString("Client: " & a_aquien_c, infont, System.Drawing.Brushes.Black, 10, yPos)

            yPos = yPos + 5


            Dim fecha_actual As String = Format(Now.Date, "yyyy/MM/dd")

            yPos = yPos + 15

            e.Graphics.DrawString(titulo_c, infont_ticket_enri, System.Drawing.Brushes.Black, 10, yPos)

            topMargin = topMargin + infont_ticket_enri.GetHeight(e.Graphics)

            yPos = yPos + 20

            e.Graphics.DrawString("Produit", infont, System.Drawing.Brushes.Black, 10, yPos)

            e.Graphics.DrawString("Quantité", infont, System.Drawing.Brushes.Black, 175, yPos)

            e.Graphics.DrawString("Montant", infont, System.Drawing.Brushes.Black, 210, yPos)

            yPos = yPos + 15

            e.Graphics.DrawLine(System.Drawing.Pens.Black, 5, yPos, 270, yPos)

            yPos = yPos + 15

            e.Graphics.DrawString(concepto_c, infont_ticket_enri, Brushes.Black, 10, yPos)

            e.Graphics.DrawString(cantidad_c, infont_ticket_enri, Brushes.Black, 180, yPos)

            e.Graphics.DrawString(importe_c & " " & Form1.simbolo_moneda.Text, infont_ticket_enri, Brushes.Black, 220, yPos)


            If hay_nuevo_saldo_regalo = True Then
                yPos = yPos + 15

                e.Graphics.DrawString("Recarga regalo", infont_ticket_enri, Brushes.Black, 10, yPos)

                e.Graphics.DrawString("", infont_ticket_enri, Brushes.Black, 180, yPos)

                e.Graphics.DrawString(recargartpv.n_s_regalo.Text & " " & Form1.simbolo_moneda.Text, infont_ticket_enri, Brushes.Black, 220, yPos)
            End If

            yPos = yPos + 25


            If importe_n_saldo_c <> "" Then

                e.Graphics.DrawString(" Nuevo Saldo: " & CDbl(importe_n_saldo_c) + CDbl(recargartpv.s_regalo.Text) & " " & Form1.simbolo_moneda.Text, infont, System.Drawing.Brushes.Black, 10, yPos)

                yPos = yPos + 25
            Else

            End If

        ElseIf idioma = "3" Then

            ' English labels. Several labels are joined to their values with no separating space.
            e.Graphics.DrawString(Form1.Local.Text & "- POS No." & Ntpv.Text, infont, System.Drawing.Brushes.Black, 10, yPos)

            yPos = yPos + 15

            topMargin = topMargin + lineHeight

            e.Graphics.DrawString(Now.ToString, infont, System.Drawing.Brushes.Black, 10, yPos)

            yPos = yPos + 15

            topMargin = topMargin + lineHeight

            e.Graphics.DrawString(nempresa.Text, infont, System.Drawing.Brushes.Black, 10, yPos)

            yPos = yPos + 15

            topMargin = topMargin + lineHeight

            e.Graphics.DrawString("Identify Card" & nif.Text, infont, System.Drawing.Brushes.Black, 10, yPos)

            yPos = yPos + 15

            topMargin = topMargin + lineHeight

            e.Graphics.DrawString(direccion.Text, infont, System.Drawing.Brushes.Black, 10, yPos)

            yPos = yPos + 15

            topMargin = topMargin + lineHeight

            e.Graphics.DrawString("Phone:" & telefono.Text, infont, System.Drawing.Brushes.Black, 10, yPos)

            yPos = yPos + 15

            topMargin = topMargin + lineHeight

            e.Graphics.DrawString("Made by:" & Nvend.Text, infont, System.Drawing.Brushes.Black, 10, yPos)

            yPos = yPos + 15

            topMargin = topMargin + lineHeight

            e.Graphics.DrawString("Client:" & a_aquien_c, infont, System.Drawing.Brushes.Black, 10, yPos)

            yPos = yPos + 5

            Dim fecha_actual As String = Format(Now.Date, "yyyy/MM/dd")

            yPos = yPos + 15

            e.Graphics.DrawString(titulo_c, infont_ticket_enri, System.Drawing.Brushes.Black, 10, yPos)

            topMargin = topMargin + infont_ticket_enri.GetHeight(e.Graphics)

            yPos = yPos + 20

            e.Graphics.DrawString("Item", infont, System.Drawing.Brushes.Black, 10, yPos)

            e.Graphics.DrawString("Qty", infont, System.Drawing.Brushes.Black, 175, yPos)

            e.Graphics.DrawString("Amount", infont, System.Drawing.Brushes.Black, 210, yPos)

            yPos = yPos + 15

            e.Graphics.DrawLine(System.Drawing.Pens.Black, 5, yPos, 270, yPos)

            yPos = yPos + 15

            e.Graphics.DrawString(concepto_c, infont_ticket_enri, Brushes.Black, 10, yPos)

            e.Graphics.DrawString(cantidad_c, infont_ticket_enri, Brushes.Black, 180, yPos)

            e.Graphics.DrawString(importe_c & " " & Form1.simbolo_moneda.Text, infont_ticket_enri, Brushes.Black, 220, yPos)


            If hay_nuevo_saldo_regalo = True Then
                yPos = yPos + 15

                e.Graphics.DrawString("Recarga regalo", infont_ticket_enri, Brushes.Black, 10, yPos)

                e.Graphics.DrawString("", infont_ticket_enri, Brushes.Black, 180, yPos)

                e.Graphics.DrawString(recargartpv.n_s_regalo.Text & " " & Form1.simbolo_moneda.Text, infont_ticket_enri, Brushes.Black, 220, yPos)
            End If

            yPos = yPos + 25


            If importe_n_saldo_c <> "" Then

                e.Graphics.DrawString(" Nuevo Saldo: " & CDbl(importe_n_saldo_c) + CDbl(recargartpv.s_regalo.Text) & " " & Form1.simbolo_moneda.Text, infont, System.Drawing.Brushes.Black, 10, yPos)

                yPos = yPos + 25

            Else

            End If

            '--------------------------------------------------------------

        Else
            ' Fallback for any idioma value other than "1", "2" or "3". It prints the same content
            ' as the Spanish branch.
            e.Graphics.DrawString(Form1.Local.Text & " - Tpv Nº " & Ntpv.Text, infont, System.Drawing.Brushes.Black, 10, yPos)

            yPos = yPos + 15

            topMargin = topMargin + lineHeight

            e.Graphics.DrawString(Now.ToString, infont, System.Drawing.Brushes.Black, 10, yPos)

            yPos = yPos + 15

            topMargin = topMargin + lineHeight

            e.Graphics.DrawString(nempresa.Text, infont, System.Drawing.Brushes.Black, 10, yPos)

            yPos = yPos + 15

            topMargin = topMargin + lineHeight

            e.Graphics.DrawString("NIF: " & nif.Text, infont, System.Drawing.Brushes.Black, 10, yPos)

            yPos = yPos + 15

            topMargin = topMargin + lineHeight

            e.Graphics.DrawString(direccion.Text, infont, System.Drawing.Brushes.Black, 10, yPos)

            yPos = yPos + 15

            topMargin = topMargin + lineHeight

            e.Graphics.DrawString("TFNO: " & telefono.Text, infont, System.Drawing.Brushes.Black, 10, yPos)

            yPos = yPos + 15

            topMargin = topMargin + lineHeight

            e.Graphics.DrawString("Realizado por: " & Nvend.Text, infont, System.Drawing.Brushes.Black, 10, yPos)

            yPos = yPos + 15

            topMargin = topMargin + lineHeight

            e.Graphics.DrawString("Cliente: " & a_aquien_c, infont, System.Drawing.Brushes.Black, 10, yPos)

            yPos = yPos + 5

            Dim fecha_actual As String = Format(Now.Date, "yyyy/MM/dd")

            yPos = yPos + 15

            e.Graphics.DrawString(titulo_c, infont_ticket_enri, System.Drawing.Brushes.Black, 10, yPos)

            topMargin = topMargin + infont_ticket_enri.GetHeight(e.Graphics)

            yPos = yPos + 20

            e.Graphics.DrawString("Articulo", infont, System.Drawing.Brushes.Black, 10, yPos)

            e.Graphics.DrawString("Cant", infont, System.Drawing.Brushes.Black, 175, yPos)

            e.Graphics.DrawString("Importe", infont, System.Drawing.Brushes.Black, 210, yPos)

            yPos = yPos + 15

            e.Graphics.DrawLine(System.Drawing.Pens.Black, 5, yPos, 270, yPos)

            yPos = yPos + 15

            e.Graphics.DrawString(concepto_c, infont_ticket_enri, Brushes.Black, 10, yPos)

            e.Graphics.DrawString(cantidad_c, infont_ticket_enri, Brushes.Black, 180, yPos)

            e.Graphics.DrawString(importe_c & " " & Form1.simbolo_moneda.Text, infont_ticket_enri, Brushes.Black, 220, yPos)


            If hay_nuevo_saldo_regalo = True Then
                yPos = yPos + 15

                e.Graphics.DrawString("Recarga regalo", infont_ticket_enri, Brushes.Black, 10, yPos)

                e.Graphics.DrawString("", infont_ticket_enri, Brushes.Black, 180, yPos)

                e.Graphics.DrawString(recargartpv.n_s_regalo.Text & " " & Form1.simbolo_moneda.Text, infont_ticket_enri, Brushes.Black, 220, yPos)
            End If

            yPos = yPos + 25


            If importe_n_saldo_c <> "" Then

                e.Graphics.DrawString(" Nuevo Saldo: " & CDbl(importe_n_saldo_c) + CDbl(recargartpv.s_regalo.Text) & " " & Form1.simbolo_moneda.Text, infont, System.Drawing.Brushes.Black, 10, yPos)

                yPos = yPos + 25

            Else

            End If
        End If

        ' Footer in 5-point type at x 40, with the version taken from Form1.ver, drawn at wherever
        ' the body ended.
        e.Graphics.DrawString("D-TPV v." & Form1.ver.Text, smallfont, System.Drawing.Brushes.Black, 40, yPos)


        yPos = yPos + 10

        ' Only when impr_ticket_enri is False is a single dot printed 10 units below the footer.
        If My.Settings.impr_ticket_enri = False Then
            e.Graphics.DrawString(".", smallfont, System.Drawing.Brushes.Black, 100, yPos)

            yPos = yPos + 40
        End If


        ' hay mas paginas?
        yPos = yPos + 10

        ' The receipt is always exactly one page, so the handler is never called again for the
        ' same job.
        e.HasMorePages = False

        ' The three fonts are created on every page and released here. Brushes.Black and
        ' Pens.Black are system-owned and are not disposed.
        infont.Dispose()
        infont_ticket_enri.Dispose()
        smallfont.Dispose()

        '--------------------------------------------------------------

    End Sub

    ''' <summary>
    ''' Writes one anotaciones_de_caja row with movement type 'Establecido tras Arqueo', storing
    ''' importe, descripcion and the resulting balance total exactly as the caller's strings. Local,
    ''' terminal and session come from the form's labels. Unlike descontar_saldo_a_caja, it prints
    ''' no receipt.
    ''' </summary>
    Sub ESTABLECER_saldo_a_caja(ByVal importe As String, ByVal descripcion As String, ByVal total As String)

        '*************************************************************

        Dim comando As MySqlCommand

        Dim Tabla As String = "anotaciones_de_caja"

        Dim fecha_tabla As String

        Dim Hora As String

        Dim minu As String

        Dim segun As String

        Dim orden_sql As String


        'fecha
        Dim ahora As DateTime = Now
        ' Date and time both come from the single ahora snapshot. A call made across midnight
        ' therefore cannot pair one day's date with the next day's time.
        fecha_tabla = Format(ahora.Date, "yyyy/MM/dd")

        '*************************************************************

        'hora

        Hora = ahora.Hour.ToString

        minu = ahora.Minute.ToString

        segun = ahora.Second.ToString

        '*************************************************************

        If Len(Hora) = 1 Then
            ' Hour, minute and second are zero-padded to two digits, so 9:05:03 is stored as
            ' "09:05:03".
            Hora = "0" & Hora
        End If

        If Len(minu) = 1 Then
            minu = "0" & minu
        End If

        If Len(segun) = 1 Then
            segun = "0" & segun
        End If

        Hora = Hora & ":" & minu & ":" & segun

        '-------------------------------------------------------------

        If Not Form1.dbCon Is Nothing Then

            ' Closing first keeps Open from failing on a connection left open by an earlier call.
            ' If Open throws for any reason, including dbCon being Nothing, the catch falls back
            ' to Form1.Conexion().
            Form1.dbCon.Close()

        End If

        Try

            Form1.dbCon.Open()

        Catch

            Form1.Conexion()

        End Try

        Try

            ' The schema name from Form1.nbd.Text is concatenated into the SQL and must be a valid
            ' database name. The movement type is a literal, and all other values go through
            ' parameters.
            orden_sql = "INSERT INTO " & Form1.nbd.Text & "." & Tabla & " (tipo_movimiento,descripcion,importe,fecha,hora,local,tpv,sesion,saldo_caja) " & _
            "values ( 'Establecido tras Arqueo',@descripcion,@importe,@fecha,@hora,@local,@tpv,@sesion,@saldo_caja)"


            comando = New MySqlCommand
            comando.CommandText = orden_sql
            comando.CommandType = CommandType.Text
            comando.Connection = Form1.dbCon
            ' Every parameter is passed as a string, so MySQL converts them to the column types.
            ' Amounts must be in a form the server accepts.
            comando.Parameters.AddWithValue("@descripcion", descripcion)
            comando.Parameters.AddWithValue("@importe", importe)
            comando.Parameters.AddWithValue("@fecha", fecha_tabla)
            comando.Parameters.AddWithValue("@hora", Hora)
            comando.Parameters.AddWithValue("@local", Nlocal.Text)
            comando.Parameters.AddWithValue("@tpv", Ntpv.Text)
            comando.Parameters.AddWithValue("@sesion", Nsesion.Text)
            comando.Parameters.AddWithValue("@saldo_caja", total)
            comando.ExecuteNonQuery()

            ' The close runs only after a successful insert. Any failure is shown in a MsgBox and
            ' is not rethrown, so the caller cannot tell whether the row was written.
            Form1.dbCon.Close()

        Catch myerror As Exception

            MsgBox(myerror.ToString)

        End Try


    End Sub

    ''' <summary>
    ''' Writes a 'Salida' row in the same way as ESTABLECER_saldo_a_caja, then prepares and prints a
    ''' receipt for the withdrawal. The receipt code sits inside the same Try, so it runs only if
    ''' the insert succeeded.
    ''' </summary>
    Sub descontar_saldo_a_caja(ByVal importe As String, ByVal descripcion As String, ByVal total As String)

        '*************************************************************

        Dim comando As MySqlCommand

        Dim Tabla As String = "anotaciones_de_caja"

        Dim fecha_tabla As String

        Dim Hora As String

        Dim minu As String

        Dim segun As String

        Dim orden_sql As String


        'fecha
        Dim ahora As DateTime = Now
        fecha_tabla = Format(ahora.Date, "yyyy/MM/dd")

        '*************************************************************

        'hora

        Hora = ahora.Hour.ToString

        minu = ahora.Minute.ToString

        segun = ahora.Second.ToString

        '*************************************************************

        If Len(Hora) = 1 Then
            Hora = "0" & Hora
        End If

        If Len(minu) = 1 Then
            minu = "0" & minu
        End If

        If Len(segun) = 1 Then
            segun = "0" & segun
        End If

        Hora = Hora & ":" & minu & ":" & segun

        '-------------------------------------------------------------

        If Not Form1.dbCon Is Nothing Then

            ' Same close-then-open sequence as in ESTABLECER_saldo_a_caja, with Form1.Conexion()
            ' as the fallback when Open throws.
            Form1.dbCon.Close()

        End If

        Try

            Form1.dbCon.Open()

        Catch

            Form1.Conexion()

        End Try

        Try

            orden_sql = "INSERT INTO " & Form1.nbd.Text & "." & Tabla & " (tipo_movimiento,descripcion,importe,fecha,hora,local,tpv,sesion,saldo_caja) " & _
            "values ( 'Salida',@descripcion,@importe,@fecha,@hora,@local,@tpv,@sesion,@saldo_caja)"

            comando = New MySqlCommand
            comando.CommandText = orden_sql
            comando.CommandType = CommandType.Text
            comando.Connection = Form1.dbCon
            comando.Parameters.AddWithValue("@descripcion", descripcion)
            comando.Parameters.AddWithValue("@importe", importe)
            comando.Parameters.AddWithValue("@fecha", fecha_tabla)
            comando.Parameters.AddWithValue("@hora", Hora)
            comando.Parameters.AddWithValue("@local", Nlocal.Text)
            comando.Parameters.AddWithValue("@tpv", Ntpv.Text)
            comando.Parameters.AddWithValue("@sesion", Nsesion.Text)
            comando.Parameters.AddWithValue("@saldo_caja", total)
            comando.ExecuteNonQuery()

            Form1.dbCon.Close()


            ' The title follows the same language codes as the receipt, with Spanish for any
            ' unknown value.
            Dim idioma = My.Settings.idioma

            If idioma = "1" Then
                titulo_c = "Saldo de Caja Descontado"

            ElseIf idioma = "2" Then
                titulo_c = "Balance Discounted Cash"

            ElseIf idioma = "3" Then
                titulo_c = "Discounted Cash Balance"

            Else
                titulo_c = "Saldo de Caja Descontado"


            End If

            ' Only the title, amount and concept are set here. cantidad_c, a_aquien_c,
            ' importe_n_saldo_c and hay_nuevo_saldo_regalo keep whatever values they already held
            ' and are printed as such.
            importe_c = importe

            concepto_c = descripcion


            ' Printing is skipped only when no_imp_ano_caja is exactly "1". Any other value,
            ' including empty, prints the receipt.
            If My.Settings.no_imp_ano_caja <> "1" Then

                imprimir_cosa()

            End If

        Catch myerror As Exception

            MsgBox(myerror.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' Calls Form1.show_anotacion_descontar_caja first, then opens descontar_saldo_caja as a modal
    ''' dialog, so this handler blocks until that dialog closes.
    ''' </summary>
    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click

        Form1.show_anotacion_descontar_caja()

        descontar_saldo_caja.ShowDialog()

    End Sub


    ''' <summary>
    ''' Adds a "Var" sale line priced at the amount typed in cantidad. An empty entry shows a
    ''' message in the configured language and adds nothing.
    ''' </summary>
    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click

        If cantidad.Text <> "" Then

        Else

            Dim idioma = My.Settings.idioma

            If idioma = "1" Then
                MsgBox("Introducir primero el importe del Articulo 'Varios' con los botones de 'Teclas'")
            ElseIf idioma = "2" Then
                MsgBox("Entrez d'abord le coût du« nombre »de l'élément avec les 'Touches' boutons")
            ElseIf idioma = "3" Then
                MsgBox("Enter first the cost of the item 'number' with the buttons 'Keys'")
            Else
                MsgBox("Introducir primero el importe del Articulo 'Varios' con los botones de 'Teclas'")
            End If

            Exit Sub

        End If

        Dim cuantos As String = cantidad.Text
        Dim un_numero As String
        Dim c_1 As Integer
        Dim l_w As Integer
        Dim l_w_2 As Integer
        Dim contador As Integer
        Dim punto_deci As Boolean
        Dim importe_integro As String

        ' The loop walks cuantos one character at a time and counts characters from the first
        ' comma onward, the comma included and spaces excluded. contador therefore equals 1 plus
        ' the number of decimals typed.
        l_w = Len(cuantos)

        c_1 = 1

        l_w_2 = l_w

        While c_1 <= l_w_2

            un_numero = Mid(cuantos, c_1, 1)

            ' Once the comma has been seen, punto_deci stays True, so every later non-space
            ' character is counted as well.
            If un_numero = "," Or punto_deci Then

                If un_numero <> "" And un_numero <> " " Then

                    contador = contador + 1
                    punto_deci = True

                    importe_integro &= un_numero
                Else

                End If

            Else

            End If

            c_1 = c_1 + 1

        End While

        ' Padding examples: "12,5" gives contador 2 and becomes "12,50". "12," gives 1 and becomes
        ' "12,00". "12" gives 0 and becomes "12,00". "12,50" gives 3 and stays as typed. Only a
        ' comma is treated as the decimal mark.
        If contador = 2 Then
            cuantos = cuantos & "0"
        End If

        If contador = 1 Then
            cuantos = cuantos & "00"
        End If

        If contador = 0 Then
            cuantos = cuantos & ",00"
        End If


        ' Only the description changes with the language: Varios, Plusieurs or Miscellaneous. The
        ' code "Var", quantity "1" and the other arguments stay the same.
        Dim idioma_linea = My.Settings.idioma

        If idioma_linea = "1" Then

            ' The padded amount is passed twice, in the fourth and ninth positions. The group
            ' comes from grupo.Text and the tax rate from My.Settings.iva_defecto.
            añadir_linea("Var", "Varios", "1", cuantos, grupo.Text, My.Settings.iva_defecto, "0", "0", cuantos, "0", "0", "0", "0")

        ElseIf idioma_linea = "2" Then

            añadir_linea("Var", "Plusieurs", "1", cuantos, grupo.Text, My.Settings.iva_defecto, "0", "0", cuantos, "0", "0", "0", "0")

        ElseIf idioma_linea = "3" Then

            añadir_linea("Var", "Miscellaneous", "1", cuantos, grupo.Text, My.Settings.iva_defecto, "0", "0", cuantos, "0", "0", "0", "0")

        Else

            añadir_linea("Var", "Varios", "1", cuantos, grupo.Text, My.Settings.iva_defecto, "0", "0", cuantos, "0", "0", "0", "0")


        End If

        ' The entry is cleared only after the line has been added, so the next amount starts from
        ' an empty field.
        cantidad.Text = ""

    End Sub

    Private Sub Label9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label9.Click

    End Sub

    Private Sub TabPage1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage1.Click

    End Sub



End Class
