' Runs the card-scan attendance screen. A submitted card number is looked up through Form1. For a
' matched client, the attendance for the chosen year and month is loaded, an auto-hide countdown
' and a printed ticket are optionally started, and the visit is recorded. Printing builds a
' PrintDocument whose page handler draws an optional logo, the current date and time, eight text
' lines from opciones, a version tag, and either a trailing dot or a barcode drawn from
' etiquetas.patron_barras. The year, month and day buttons share the fields ano, mes and dia and
' pass all three to comprobar_dia after each change. Timer1 keeps a clock label current, and
' Timer2 counts segundos_cierre down before hiding GroupBox1.
Partial Public Class Asistencias
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A new PrintDocument with default PrinterSettings is built on each call, so output goes to
    ''' the system default printer and prt_PrintPage is attached to it only once.
    ''' </summary>
    Sub enviar_impi()
        Dim Imprimir As New System.Drawing.Printing.PrintDocument
        AddHandler Imprimir.PrintPage, AddressOf prt_PrintPage
        Imprimir.Print()
    End Sub
    ''' <summary>
    ''' Draws every element at fixed coordinates, with posicion_DE_Y tracking the vertical position
    ''' and growing after each element. The fonts created here are disposed at the end.
    ''' </summary>
    Private Sub prt_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim tipo_codigo As BarCode128.eTipoDeCódigo128
        Dim Y As Single = e.MarginBounds.Top
        Dim X As Single = e.MarginBounds.Left

        Dim tipo As Font
        tipo = New Font("Arial", 8, FontStyle.Regular)

        Dim tit As String = "Ticket de Asistencia"

        Dim ancho_ima, alto_ima As Integer

        Dim posicion_DE_Y As Integer
        Dim num_menos_espacio As Integer
        Dim code_impre As Boolean = True
        Dim num As Single
        Dim b As Object
        Dim byIntCount, Columna As Short
        Dim y_codigo As Integer

        Dim dife_Ima_Y As Integer

        ' Only the exact text "1" prints the logo. Any other value, including empty, starts the
        ' text near the top of the page.
        If tpv.impri_image.Text = "1" Then

            ' When the flag is "1", PictureBox3 must hold an image or these reads throw.
            ancho_ima = tpv.PictureBox3.Image.Width
            alto_ima = tpv.PictureBox3.Image.Height

            ' A value other than "1" here draws the logo 100 by 100, while "1" draws it 200 wide
            ' and 100 high, whatever the picture's own size.
            If tpv.impri_image_200.Text <> "1" Then
                ' Centres on a 270-wide strip using the 100-unit drawn width, which gives an x of
                ' (270 - 100) / 2 = 85.
                Dim dife_1 As Integer = ((270 - 100) / 2)

                e.Graphics.DrawImage(tpv.PictureBox3.Image, dife_1, 5 + 5, 100, 100)

            Else

                ' (270 - 200) / 2 = 35 centres the 200-wide image on the same 270-wide strip.
                dife_Ima_Y = ((270 - 200) / 2)

                e.Graphics.DrawImage(tpv.PictureBox3.Image, dife_Ima_Y, 5 + 5, 200, 100)
            End If

            ' Text starts 20 below the 100-unit height the image is drawn at.
            posicion_DE_Y = 100 + 20


        Else

            ' Without a logo, the date line lands at 10 + 5 = 15.
            posicion_DE_Y = 10

        End If


        Dim tipolin As Font = tipo

        Dim linea As Single = tipolin.GetHeight(e.Graphics)

        Dim tipo3 As Font
        tipo3 = New Font("Arial", 9, FontStyle.Bold)

        Dim tipo2 As Font
        ' The 4-point font is used for the version tag and the barcode caption.
        tipo2 = New Font("Arial", 4, FontStyle.Regular)


        Y = Y + linea
        ' Trace with a logo: the date is at 125, TA1 at 150, TA8 at 255 and the version at 310,
        ' and the branch below starts at 320.
        posicion_DE_Y = posicion_DE_Y + 5

        ' Now.ToString uses the current culture's date format, and the leading spaces indent it on
        ' the line.
        e.Graphics.DrawString("             FECHA " & Now.ToString, tipolin, Brushes.Black, 10, posicion_DE_Y)
        posicion_DE_Y = posicion_DE_Y + 25
        ' The eight TA boxes are printed as they stand, empty ones included, each 15 units below
        ' the last. DrawString at a point does not wrap long text.
        e.Graphics.DrawString(opciones.TA1.Text, tipolin, Brushes.Black, 10, posicion_DE_Y)
        posicion_DE_Y = posicion_DE_Y + 15
        e.Graphics.DrawString(opciones.TA2.Text, tipolin, Brushes.Black, 10, posicion_DE_Y)
        posicion_DE_Y = posicion_DE_Y + 15
        e.Graphics.DrawString(opciones.TA3.Text, tipolin, Brushes.Black, 10, posicion_DE_Y)
        posicion_DE_Y = posicion_DE_Y + 15
        e.Graphics.DrawString(opciones.TA4.Text, tipolin, Brushes.Black, 10, posicion_DE_Y)
        posicion_DE_Y = posicion_DE_Y + 15
        e.Graphics.DrawString(opciones.TA5.Text, tipolin, Brushes.Black, 10, posicion_DE_Y)
        posicion_DE_Y = posicion_DE_Y + 15
        e.Graphics.DrawString(opciones.TA6.Text, tipolin, Brushes.Black, 10, posicion_DE_Y)
        posicion_DE_Y = posicion_DE_Y + 15
        e.Graphics.DrawString(opciones.TA7.Text, tipolin, Brushes.Black, 10, posicion_DE_Y)
        posicion_DE_Y = posicion_DE_Y + 15
        e.Graphics.DrawString(opciones.TA8.Text, tipolin, Brushes.Black, 10, posicion_DE_Y)

        posicion_DE_Y = posicion_DE_Y + 55
        e.Graphics.DrawString("D-TPV v." & Form1.ver.Text, tipo2, Brushes.Black, 40, posicion_DE_Y)

        posicion_DE_Y = posicion_DE_Y + 10


        ' When the setting is False, no barcode is drawn, only a "." 150 units further down, so
        ' the content reaches that far on the page. code_impre is always True, so the two branches
        ' cover both values of the setting.
        If My.Settings.impr_ticket_enri = False Then

            posicion_DE_Y = posicion_DE_Y + 150

            e.Graphics.DrawString(".", tipo2, Brushes.Black, 100, posicion_DE_Y)
        ElseIf My.Settings.impr_ticket_enri = code_impre Then

            Dim BarCode128 As BarCode128
            BarCode128 = New BarCode128
            ' The barcode text is the current date and time. The bars drawn below come from
            ' etiquetas.patron_barras after this call.
            BarCode128.GenerarBarrasImpresora(Now.ToString, tipo_codigo, -1, 2, 10, 250, False, "System", 4)

            ' Bars are 25 units tall and start 5 below the current position.
            num_menos_espacio = 25
            b = 1
            y_codigo = posicion_DE_Y + 5

            ' num is the x of the next column, and b is its step of 1.
            num = 10
            ' Both pens are 2 wide while columns are 1 apart, so each line overlaps its neighbour
            ' by one unit and a white column covers half of the black column before it.
            Dim pen_blanco As New System.Drawing.Pen(System.Drawing.Color.White, 2)
            Dim pen_negro As New System.Drawing.Pen(System.Drawing.Color.Black, 2)
            ' Each character of patron_barras is a width in columns. Odd positions are black and even
            ' positions are white. Every column is a 2-wide line, 1 unit right of the previous
            ' one, starting at x = 10. For example, "213" gives black at 10 and 11, white at 12,
            ' and black at 13 to 15. Val turns a non-digit into 0, which draws nothing.
            For byIntCount = 1 To Len(etiquetas.patron_barras)

                For Columna = 1 To Val(Mid(etiquetas.patron_barras, byIntCount, 1))

                    If byIntCount Mod 2 = 0 Then
                        e.Graphics.DrawLine(pen_blanco, num, y_codigo, num, y_codigo + num_menos_espacio)
                    Else
                        e.Graphics.DrawLine(pen_negro, num, y_codigo, num, y_codigo + num_menos_espacio)
                    End If

                    num = num + b

                Next
            Next
            pen_blanco.Dispose()
            pen_negro.Dispose()
            ' 5 + 25 = 30 places the caption at the bottom edge of the bars.
            posicion_DE_Y = posicion_DE_Y + 30

            e.Graphics.DrawString(Now.ToString, tipo2, Brushes.Black, 50, posicion_DE_Y)
        End If

        posicion_DE_Y = posicion_DE_Y + 10

        ' tipolin refers to the same Font as tipo, so this one call frees both names.
        tipo.Dispose()
        tipo2.Dispose()
        tipo3.Dispose()

        ' Setting HasMorePages to False ends the job after this single page.
        e.HasMorePages = False


    End Sub
    ''' <summary>
    ''' Looks up the client for the card. Only when id.Text comes back non-empty does it load the
    ''' month's attendance, start the countdown and the optional ticket, and record the visit.
    ''' </summary>
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click

        ' The description and the group are hidden before the lookup, and nothing in this handler
        ' shows them again when no client is found.
        TARJ_DESC.Visible = False
        GroupBox1.Visible = False
        pagar_Entrada = True
        Form1.identificacion_cliente_TARJETA_Asistencia(n_tarj.Text)
        If id.Text = "" Then
        Else

            ' ano and mes are the year and month last chosen with the buttons below.
            Form1.Sacar_Datos_asistencias_cliente(id.Text, ano, mes)
            If opciones.CheckBox28.Checked = True Then
                ' Enabling Timer2 before segundos_cierre is reset is harmless, because a Forms
                ' timer ticks on the UI thread and no tick can run until this handler returns.
                Timer2.Enabled = True
            End If

            ' t_ocultar_Asis must hold a number or Int throws, and a fraction is rounded down.
            segundos_cierre = Int(opciones.t_ocultar_Asis.Text)
            If opciones.CheckBox30.Checked = True Then
                ' The ticket prints before añadir_asistencia runs, so a print error that throws
                ' stops the visit from being added.
                enviar_impi()
            End If

            Form1.añadir_asistencia()

        End If
        ' The box is cleared and refocused whether or not a client was found, ready for the next
        ' card.
        n_tarj.Text = ""

        n_tarj.Focus()

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' TimeOfDay.ToString gives text such as "14:05:09.1234567", and the first 8 characters
        ' keep "14:05:09".
        hora.Text = Mid(Now.TimeOfDay.ToString, 1, 8)

    End Sub

    ''' <summary>
    ''' Each year, month and day button stores its value as text in the shared ano, mes or dia field
    ''' and passes all three to comprobar_dia. The check therefore always uses the latest choice of
    ''' the other two. Months and days carry no leading zero, so January is "1" and not "01".
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles a_1.Click

        ano = "2013"
        comprobar_dia(ano, mes, dia)

    End Sub
    Private Sub a_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles a_2.Click

        ano = "2014"
        comprobar_dia(ano, mes, dia)

    End Sub
    Private Sub a_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles a_3.Click

        ano = "2015"
        comprobar_dia(ano, mes, dia)

    End Sub
    ''' <summary>
    ''' Month buttons m_1 to m_12 store "1" to "12" in mes.
    ''' </summary>
    Private Sub m_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_1.Click

        mes = "1"
        comprobar_dia(ano, mes, dia)

    End Sub
    Private Sub m_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_2.Click

        mes = "2"
        comprobar_dia(ano, mes, dia)

    End Sub
    Private Sub m_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_3.Click

        mes = "3"
        comprobar_dia(ano, mes, dia)

    End Sub
    Private Sub m_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_4.Click

        mes = "4"
        comprobar_dia(ano, mes, dia)

    End Sub
    Private Sub m_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_5.Click

        mes = "5"
        comprobar_dia(ano, mes, dia)

    End Sub
    Private Sub m_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_6.Click

        mes = "6"
        comprobar_dia(ano, mes, dia)

    End Sub
    Private Sub m_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_7.Click

        mes = "7"
        comprobar_dia(ano, mes, dia)

    End Sub
    Private Sub m_8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_8.Click

        mes = "8"
        comprobar_dia(ano, mes, dia)

    End Sub
    Private Sub m_9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_9.Click

        mes = "9"
        comprobar_dia(ano, mes, dia)

    End Sub
    Private Sub m_10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_10.Click


        mes = "10"
        comprobar_dia(ano, mes, dia)

    End Sub
    Private Sub m_11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_11.Click


        mes = "11"
        comprobar_dia(ano, mes, dia)

    End Sub
    Private Sub m_12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_12.Click


        mes = "12"
        comprobar_dia(ano, mes, dia)

    End Sub
    ''' <summary>
    ''' Day buttons d_1 to d_31 store "1" to "31" in dia, whatever month is chosen.
    ''' </summary>
    Private Sub d_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles d_1.Click

        dia = "1"
        comprobar_dia(ano, mes, dia)

    End Sub
    Private Sub d_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles d_2.Click

        dia = "2"
        comprobar_dia(ano, mes, dia)

    End Sub
    Private Sub d_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles d_3.Click

        dia = "3"
        comprobar_dia(ano, mes, dia)

    End Sub
    Private Sub d_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles d_4.Click

        dia = "4"
        comprobar_dia(ano, mes, dia)

    End Sub
    Private Sub d_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles d_5.Click

        dia = "5"
        comprobar_dia(ano, mes, dia)

    End Sub
    Private Sub d_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles d_6.Click

        dia = "6"
        comprobar_dia(ano, mes, dia)

    End Sub
    Private Sub d_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles d_7.Click

        dia = "7"
        comprobar_dia(ano, mes, dia)

    End Sub
    Private Sub d_8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles d_8.Click

        dia = "8"
        comprobar_dia(ano, mes, dia)

    End Sub
    Private Sub d_9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles d_9.Click

        dia = "9"
        comprobar_dia(ano, mes, dia)

    End Sub
    Private Sub d_10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles d_10.Click

        dia = "10"
        comprobar_dia(ano, mes, dia)

    End Sub
    Private Sub d_11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles d_11.Click

        dia = "11"
        comprobar_dia(ano, mes, dia)

    End Sub
    Private Sub d_12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles d_12.Click

        dia = "12"
        comprobar_dia(ano, mes, dia)

    End Sub
    Private Sub d_13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles d_13.Click

        dia = "13"
        comprobar_dia(ano, mes, dia)

    End Sub
    Private Sub d_14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles d_14.Click

        dia = "14"
        comprobar_dia(ano, mes, dia)

    End Sub
    Private Sub d_15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles d_15.Click

        dia = "15"
        comprobar_dia(ano, mes, dia)

    End Sub
    Private Sub d_16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles d_16.Click

        dia = "16"
        comprobar_dia(ano, mes, dia)

    End Sub
    Private Sub d_17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles d_17.Click

        dia = "17"
        comprobar_dia(ano, mes, dia)

    End Sub
    Private Sub d_18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles d_18.Click

        dia = "18"
        comprobar_dia(ano, mes, dia)

    End Sub
    Private Sub d_19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles d_19.Click

        dia = "19"
        comprobar_dia(ano, mes, dia)

    End Sub
    Private Sub d_20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles d_20.Click

        dia = "20"
        comprobar_dia(ano, mes, dia)

    End Sub
    Private Sub d_21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles d_21.Click

        dia = "21"
        comprobar_dia(ano, mes, dia)

    End Sub
    Private Sub d_22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles d_22.Click

        dia = "22"
        comprobar_dia(ano, mes, dia)

    End Sub
    Private Sub d_23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles d_23.Click


        dia = "23"
        comprobar_dia(ano, mes, dia)

    End Sub
    Private Sub d_24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles d_24.Click

        dia = "24"
        comprobar_dia(ano, mes, dia)

    End Sub
    Private Sub d_25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles d_25.Click

        dia = "25"
        comprobar_dia(ano, mes, dia)

    End Sub
    Private Sub d_26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles d_26.Click

        dia = "26"
        comprobar_dia(ano, mes, dia)

    End Sub
    Private Sub d_27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles d_27.Click

        dia = "27"
        comprobar_dia(ano, mes, dia)

    End Sub
    Private Sub d_28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles d_28.Click

        dia = "28"
        comprobar_dia(ano, mes, dia)

    End Sub
    Private Sub d_29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles d_29.Click

        dia = "29"
        comprobar_dia(ano, mes, dia)

    End Sub
    Private Sub d_30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles d_30.Click

        dia = "30"
        comprobar_dia(ano, mes, dia)

    End Sub
    Private Sub d_31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles d_31.Click

        dia = "31"
        comprobar_dia(ano, mes, dia)

    End Sub

    ''' <summary>
    ''' Retaking focus whenever the box loses it keeps typed or scanned card numbers going into
    ''' n_tarj.
    ''' </summary>
    Private Sub n_tarj_LostFocus(sender As Object, e As EventArgs) Handles n_tarj.LostFocus

        n_tarj.Focus()

    End Sub

    Private Sub n_tarj_TextChanged(sender As Object, e As EventArgs) Handles n_tarj.TextChanged

    End Sub

    ''' <summary>
    ''' Counts segundos_cierre down once per tick. With t_ocultar_Asis set to "3", the ticks show 2,
    ''' 1 and 0. The fourth tick finds 0, stops the timer, hides GroupBox1 and the counter, and
    ''' reloads 3 for the next card.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick

        If segundos_cierre = 0 Then

            Timer2.Enabled = False
            segundos_cierre = Int(opciones.t_ocultar_Asis.Text)

            GroupBox1.Visible = False

            segu.Visible = False
            segu.Text = segundos_cierre

        Else
            segundos_cierre = segundos_cierre - 1


            segu.Visible = True
            segu.Text = segundos_cierre

        End If
    End Sub
End Class
