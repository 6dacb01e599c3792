Partial Public Class ventcomb
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds the article bound to button art9 to the ticket on tpv. It copies the button's quantity
    ''' into tpv.cant, calls cargar_ingredientes with idart9, computes and pads the total,
    ''' optionally queues stock entries, then appends an article line and an ingredient line.
    ''' </summary>
    Private Sub art9_Click(sender As System.Object, e As System.EventArgs) Handles art9.Click
        ' tpv.cant is overwritten here, so the product on the next line uses c9's value rather
        ' than whatever tpv.cant held before the click.
        tpv.cant.Text = datosarttemp.c9.Text
        cargar_ingredientes(idart9.Text)
        ' cantidad is a class field shared by all these handlers and relies on implicit
        ' string-to-number conversion. For example, c9 "2" and tpv.cantidad "3" give 6 units for
        ' the article's stock entry.
        cantidad = tpv.cant.Text * tpv.cantidad.Text
        ' pc and pic are read before either deduction, so a non-numeric price throws before any
        ' stock is queued. Example: cantidad 2, pc 4,5 and pic 1,25 give 11,5.
        Dim res As String = tpv.cantidad.Text * (CDbl(tpv.pc.Text) + CDbl(tpv.pic.Text))
        ' Assigning the rounded Double back to a String formats it with the current culture, so
        ' the padding loop below sees text such as "11,5" or "7".
        res = Math.Round(CDbl(res), 2)
        ' Stock entries are queued only when the setting is exactly the string "1". Any other
        ' value skips both añadir_scan calls, but the ticket lines are still added.
        If My.Settings.controlar_stock = "1" Then
            tpv.añadir_scan(idart9.Text, cantidad)
        End If
        ' cantidad is reused for the second stock entry, scaled by tpv.cantpri instead of the
        ' button's quantity. For example, cantpri 0,5 and cantidad 3 give 1,5.
        cantidad = tpv.cantpri.Text * tpv.cantidad.Text
        If My.Settings.controlar_stock = "1" Then
            ' This entry is keyed by the selected index of datosarttemp.ingre_1, not by an article
            ' id, so it follows whatever is selected at click time.
            tpv.añadir_scan(datosarttemp.ingre_1.SelectedIndex, cantidad)
        End If
        Dim caracter As String
        Dim nume_dec As Integer
        Dim punteada As Boolean
        Dim decimales As String
        ' The loop counts the comma and every non-space character after it. "11,5" yields 2,
        ' "3,25" yields 3, and "7" with no comma yields 0.
        For i = 1 To Len(res)
            caracter = Mid(res, i, 1)
            If caracter = "," Or punteada = True Then
                If caracter <> "" And caracter <> " " Then
                    nume_dec = nume_dec + 1
                    punteada = True
                    decimales = decimales + caracter
                Else

                End If

            Else

            End If

        Next
        ' A count of 2 means one decimal digit, so one zero is appended: "11,5" becomes "11,50". A
        ' count of 3 leaves the text unchanged.
        If nume_dec = 2 Then
            res = res + "0"
        End If
        If nume_dec = 1 Then
            res = res + "00"
        End If
        ' No comma means a whole number, so ",00" is appended: "7" becomes "7,00". The padding
        ' assumes the comma is the decimal separator produced by the conversion above.
        If nume_dec = 0 Then
            res = res + ",00"

        End If
        Dim impri_coci As String
        ' impri_coci is passed as "1" or "0" to both lines, so the article and its ingredient line
        ' share the same CheckBox16 flag.
        If datosarttemp.CheckBox16.Checked = True Then
            impri_coci = "1"
        Else
            impri_coci = "0"
        End If
        ' The article line takes its code, description and IVA index from datosarttemp. The padded
        ' total res is passed in two argument positions.
        tpv.añadir_linea(datosarttemp.cod.Text, datosarttemp.desc.Text, tpv.cantidad.Text, res, tpv.grupo.Text, datosarttemp.iva.SelectedIndex, impri_coci, "0", res, "0", "0", "0", "0")
        ' The companion line prefixes the article id with "I-", uses the button caption as its
        ' text and tpv.iva_ing for IVA. It passes "0" where the article line passes res, and it is
        ' added after the article line.
        tpv.añadir_linea("I-" & idart9.Text, art9.Text, tpv.cantidad.Text, "0", tpv.grupo.Text, tpv.iva_ing.Text, impri_coci, "0", "0", "0", "0", "0", "0")

    End Sub
    ''' <summary>
    ''' Same steps as art9_Click, driven by c10, idart10 and the art10 caption. The ticket lines and
    ''' stock entries differ only in these inputs.
    ''' </summary>
    Private Sub art10_Click_1(sender As System.Object, e As System.EventArgs) Handles art10.Click
        tpv.cant.Text = datosarttemp.c10.Text
        cargar_ingredientes(idart10.Text)
        ' As with art9, the first stock quantity is c10 times tpv.cantidad. For example, c10 "1"
        ' and cantidad "4" give 4.
        cantidad = tpv.cant.Text * tpv.cantidad.Text
        Dim res As String = tpv.cantidad.Text * (CDbl(tpv.pc.Text) + CDbl(tpv.pic.Text))
        res = Math.Round(CDbl(res), 2)
        If My.Settings.controlar_stock = "1" Then
            tpv.añadir_scan(idart10.Text, cantidad)
        End If
        cantidad = tpv.cantpri.Text * tpv.cantidad.Text
        If My.Settings.controlar_stock = "1" Then
            tpv.añadir_scan(datosarttemp.ingre_1.SelectedIndex, cantidad)
        End If
        Dim caracter As String
        Dim nume_dec As Integer
        Dim punteada As Boolean
        Dim decimales As String
        ' Padding works from the comma position: "2,4" counts 2 and gets one zero, while "2,45"
        ' counts 3 and is kept as is.
        For i = 1 To Len(res)
            caracter = Mid(res, i, 1)
            If caracter = "," Or punteada = True Then
                If caracter <> "" And caracter <> " " Then
                    nume_dec = nume_dec + 1
                    punteada = True
                    decimales = decimales + caracter
                Else

                End If

            Else

            End If

        Next
        If nume_dec = 2 Then
            res = res + "0"
        End If
        If nume_dec = 1 Then
            res = res + "00"
        End If
        If nume_dec = 0 Then
            res = res + ",00"

        End If
        Dim impri_coci As String
        If datosarttemp.CheckBox16.Checked = True Then
            impri_coci = "1"
        Else
            impri_coci = "0"
        End If
        tpv.añadir_linea(datosarttemp.cod.Text, datosarttemp.desc.Text, tpv.cantidad.Text, res, tpv.grupo.Text, datosarttemp.iva.SelectedIndex, impri_coci, "0", res, "0", "0", "0", "0")
        tpv.añadir_linea("I-" & idart10.Text, art10.Text, tpv.cantidad.Text, "0", tpv.grupo.Text, tpv.iva_ing.Text, impri_coci, "0", "0", "0", "0", "0", "0")
    End Sub

    ''' <summary>
    ''' Handler for art11, reading c11 and idart11. Apart from those controls it mirrors art9_Click
    ''' step for step.
    ''' </summary>
    Private Sub art11_Click_1(sender As System.Object, e As System.EventArgs) Handles art11.Click
        tpv.cant.Text = datosarttemp.c11.Text
        cargar_ingredientes(idart11.Text)
        cantidad = tpv.cant.Text * tpv.cantidad.Text
        Dim res As String = tpv.cantidad.Text * (CDbl(tpv.pc.Text) + CDbl(tpv.pic.Text))
        res = Math.Round(CDbl(res), 2)
        If My.Settings.controlar_stock = "1" Then
            tpv.añadir_scan(idart11.Text, cantidad)
        End If
        cantidad = tpv.cantpri.Text * tpv.cantidad.Text
        If My.Settings.controlar_stock = "1" Then
            tpv.añadir_scan(datosarttemp.ingre_1.SelectedIndex, cantidad)
        End If
        Dim caracter As String
        Dim nume_dec As Integer
        Dim punteada As Boolean
        Dim decimales As String
        For i = 1 To Len(res)
            caracter = Mid(res, i, 1)
            If caracter = "," Or punteada = True Then
                If caracter <> "" And caracter <> " " Then
                    nume_dec = nume_dec + 1
                    punteada = True
                    decimales = decimales + caracter
                Else

                End If

            Else

            End If

        Next
        If nume_dec = 2 Then
            res = res + "0"
        End If
        If nume_dec = 1 Then
            res = res + "00"
        End If
        ' A rounded total of 0 becomes "0,00" through this no-comma case.
        If nume_dec = 0 Then
            res = res + ",00"

        End If
        Dim impri_coci As String
        If datosarttemp.CheckBox16.Checked = True Then
            impri_coci = "1"
        Else
            impri_coci = "0"
        End If
        tpv.añadir_linea(datosarttemp.cod.Text, datosarttemp.desc.Text, tpv.cantidad.Text, res, tpv.grupo.Text, datosarttemp.iva.SelectedIndex, impri_coci, "0", res, "0", "0", "0", "0")
        tpv.añadir_linea("I-" & idart11.Text, art11.Text, tpv.cantidad.Text, "0", tpv.grupo.Text, tpv.iva_ing.Text, impri_coci, "0", "0", "0", "0", "0", "0")
    End Sub

    ''' <summary>
    ''' Handler for art12 with c12 and idart12. A change to the shared steps has to be made alike in
    ''' each of the six handlers in this file.
    ''' </summary>
    Private Sub art12_Click_1(sender As System.Object, e As System.EventArgs) Handles art12.Click
        tpv.cant.Text = datosarttemp.c12.Text
        cargar_ingredientes(idart12.Text)
        cantidad = tpv.cant.Text * tpv.cantidad.Text
        Dim res As String = tpv.cantidad.Text * (CDbl(tpv.pc.Text) + CDbl(tpv.pic.Text))
        res = Math.Round(CDbl(res), 2)
        If My.Settings.controlar_stock = "1" Then
            tpv.añadir_scan(idart12.Text, cantidad)
        End If
        ' Example for the ingredient entry: cantpri 2 and cantidad 3 queue 6 under ingre_1's
        ' selected index.
        cantidad = tpv.cantpri.Text * tpv.cantidad.Text
        If My.Settings.controlar_stock = "1" Then
            tpv.añadir_scan(datosarttemp.ingre_1.SelectedIndex, cantidad)
        End If
        Dim caracter As String
        Dim nume_dec As Integer
        Dim punteada As Boolean
        Dim decimales As String
        For i = 1 To Len(res)
            caracter = Mid(res, i, 1)
            If caracter = "," Or punteada = True Then
                If caracter <> "" And caracter <> " " Then
                    nume_dec = nume_dec + 1
                    punteada = True
                    decimales = decimales + caracter
                Else

                End If

            Else

            End If

        Next
        If nume_dec = 2 Then
            res = res + "0"
        End If
        If nume_dec = 1 Then
            res = res + "00"
        End If
        If nume_dec = 0 Then
            res = res + ",00"

        End If
        Dim impri_coci As String
        If datosarttemp.CheckBox16.Checked = True Then
            impri_coci = "1"
        Else
            impri_coci = "0"
        End If
        tpv.añadir_linea(datosarttemp.cod.Text, datosarttemp.desc.Text, tpv.cantidad.Text, res, tpv.grupo.Text, datosarttemp.iva.SelectedIndex, impri_coci, "0", res, "0", "0", "0", "0")
        tpv.añadir_linea("I-" & idart12.Text, art12.Text, tpv.cantidad.Text, "0", tpv.grupo.Text, tpv.iva_ing.Text, impri_coci, "0", "0", "0", "0", "0", "0")
    End Sub

    ''' <summary>
    ''' Handler for art13, reading c13 and idart13, otherwise the same sequence as art9_Click.
    ''' </summary>
    Private Sub art13_Click_1(sender As System.Object, e As System.EventArgs) Handles art13.Click
        tpv.cant.Text = datosarttemp.c13.Text
        cargar_ingredientes(idart13.Text)
        cantidad = tpv.cant.Text * tpv.cantidad.Text
        Dim res As String = tpv.cantidad.Text * (CDbl(tpv.pc.Text) + CDbl(tpv.pic.Text))
        res = Math.Round(CDbl(res), 2)
        If My.Settings.controlar_stock = "1" Then
            tpv.añadir_scan(idart13.Text, cantidad)
        End If
        cantidad = tpv.cantpri.Text * tpv.cantidad.Text
        If My.Settings.controlar_stock = "1" Then
            tpv.añadir_scan(datosarttemp.ingre_1.SelectedIndex, cantidad)
        End If
        Dim caracter As String
        Dim nume_dec As Integer
        Dim punteada As Boolean
        Dim decimales As String
        For i = 1 To Len(res)
            caracter = Mid(res, i, 1)
            If caracter = "," Or punteada = True Then
                If caracter <> "" And caracter <> " " Then
                    nume_dec = nume_dec + 1
                    punteada = True
                    decimales = decimales + caracter
                Else

                End If

            Else

            End If

        Next
        ' Example: cantidad 1 with pc 3,1 and pic 0,2 gives "3,3", which is counted as 2 and
        ' padded to "3,30".
        If nume_dec = 2 Then
            res = res + "0"
        End If
        If nume_dec = 1 Then
            res = res + "00"
        End If
        If nume_dec = 0 Then
            res = res + ",00"

        End If
        Dim impri_coci As String
        If datosarttemp.CheckBox16.Checked = True Then
            impri_coci = "1"
        Else
            impri_coci = "0"
        End If
        tpv.añadir_linea(datosarttemp.cod.Text, datosarttemp.desc.Text, tpv.cantidad.Text, res, tpv.grupo.Text, datosarttemp.iva.SelectedIndex, impri_coci, "0", res, "0", "0", "0", "0")
        tpv.añadir_linea("I-" & idart13.Text, art13.Text, tpv.cantidad.Text, "0", tpv.grupo.Text, tpv.iva_ing.Text, impri_coci, "0", "0", "0", "0", "0", "0")
    End Sub

    ''' <summary>
    ''' Handler for art14, the last in this file, reading c14 and idart14 with the same steps as
    ''' art9_Click.
    ''' </summary>
    Private Sub art14_Click_1(sender As System.Object, e As System.EventArgs) Handles art14.Click
        tpv.cant.Text = datosarttemp.c14.Text
        cargar_ingredientes(idart14.Text)
        cantidad = tpv.cant.Text * tpv.cantidad.Text
        Dim res As String = tpv.cantidad.Text * (CDbl(tpv.pc.Text) + CDbl(tpv.pic.Text))
        res = Math.Round(CDbl(res), 2)
        If My.Settings.controlar_stock = "1" Then
            tpv.añadir_scan(idart14.Text, cantidad)
        End If
        cantidad = tpv.cantpri.Text * tpv.cantidad.Text
        If My.Settings.controlar_stock = "1" Then
            tpv.añadir_scan(datosarttemp.ingre_1.SelectedIndex, cantidad)
        End If
        Dim caracter As String
        Dim nume_dec As Integer
        Dim punteada As Boolean
        Dim decimales As String
        For i = 1 To Len(res)
            caracter = Mid(res, i, 1)
            If caracter = "," Or punteada = True Then
                If caracter <> "" And caracter <> " " Then
                    nume_dec = nume_dec + 1
                    punteada = True
                    decimales = decimales + caracter
                Else

                End If

            Else

            End If

        Next
        If nume_dec = 2 Then
            res = res + "0"
        End If
        If nume_dec = 1 Then
            res = res + "00"
        End If
        If nume_dec = 0 Then
            res = res + ",00"

        End If
        Dim impri_coci As String
        If datosarttemp.CheckBox16.Checked = True Then
            impri_coci = "1"
        Else
            impri_coci = "0"
        End If
        tpv.añadir_linea(datosarttemp.cod.Text, datosarttemp.desc.Text, tpv.cantidad.Text, res, tpv.grupo.Text, datosarttemp.iva.SelectedIndex, impri_coci, "0", res, "0", "0", "0", "0")
        ' The ingredient line uses the art14 caption as its description, so renaming the button
        ' changes the ticket text.
        tpv.añadir_linea("I-" & idart14.Text, art14.Text, tpv.cantidad.Text, "0", tpv.grupo.Text, tpv.iva_ing.Text, impri_coci, "0", "0", "0", "0", "0", "0")
    End Sub
End Class
