' Adds a combination product and one chosen component to the sale on the tpv form when one of the
' buttons art3 to art8 is clicked. Each of the six handlers runs the same steps, reading its own
' quantity box (c3 to c8), id label and button caption. A handler copies the component quantity
' into tpv.cant and calls cargar_ingredientes. It then prices the line from tpv.cantidad, tpv.pc
' and tpv.pic, and sends two stock movements through tpv.añadir_scan when the controlar_stock
' setting is "1". Finally it pads the total as text to two decimals and adds two lines with
' tpv.añadir_linea, the product with the price and then the component at zero. The class field
' cantidad is shared and overwritten twice per click, so afterwards it holds only the last stock
' quantity.
Partial Public Class ventcomb
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the full add-to-sale sequence for the component shown on art3; the later handlers
    ''' differ only in the control names they read.
    ''' </summary>
    Private Sub art3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art3.Click
        ' The per-combination quantity of this component goes into tpv.cant first, because the
        ' stock quantity below multiplies tpv.cant by the number of units sold.
        tpv.cant.Text = datosarttemp.c3.Text

        ' cargar_ingredientes runs before the price is read, so the total below uses tpv.pc and
        ' tpv.pic as they stand after this call.
        cargar_ingredientes(idart3.Text)

        ' Text values are multiplied through implicit conversion: cant "2" and cantidad "3" give a
        ' component stock quantity of 6. Non-numeric text raises a conversion error here, before
        ' anything is added to the sale.
        cantidad = tpv.cant.Text * tpv.cantidad.Text
        Dim total As String
        ' Price is units times the sum of pc and pic: 3 * (2,5 + 0,75) = 9,75. Assigning the
        ' Double to a String formats it with the current culture.
        total = tpv.cantidad.Text * (CDbl(tpv.pc.Text) + CDbl(tpv.pic.Text))

        ' Rounding limits the decimals to two, which the padding below depends on, since it only
        ' ever appends zeros and never cuts.
        total = Math.Round(CDbl(total), 2)

        ' The component's own stock movement, keyed by the id text in idart3.
        If My.Settings.controlar_stock = "1" Then
            tpv.añadir_scan(idart3.Text, cantidad)
        End If
        ' cantidad is reused for the main product, cantpri per unit times units sold: 1 * 3 = 3.
        cantidad = tpv.cantpri.Text * tpv.cantidad.Text
        If My.Settings.controlar_stock = "1" Then
            ' This movement is keyed by the selected index of ingre_1 on datosarttemp rather than
            ' by an id text.
            tpv.añadir_scan(datosarttemp.ingre_1.SelectedIndex, cantidad)
        End If

        Dim valor As String
        Dim comas As Integer

        Dim i As Integer ' iterador numérico
        Dim letra As String ' almacena los caracteres de la cadena
        Dim sw As Boolean ' 1er punto
        ' comas counts every non-blank character from the first comma to the end, the comma
        ' included, so it equals the number of decimals plus one. sw stays True once the comma is
        ' seen, so the digits after it are counted too.
        comas = 0
        ' Counting only starts at a comma, so the scan relies on total being formatted with a
        ' comma as decimal separator; with no comma the count stays 0.
        For i = 1 To Len(total) ' recorre la cadena, carácter por carácter
            letra = Mid(total, i, 1) ' obtiene un caracter
            ' Sistema de "banderas"
            If letra = "," Or sw = True Then
                ' ¿está en blanco o era un espacio?
                If letra <> "" And letra <> " " Then
                    comas += 1
                    sw = True
                    valor += letra
                Else
                End If
            Else
            End If
        Next i

        ' Two counted characters mean one decimal, so "2,5" becomes "2,50".
        If comas = 2 Then
            total = total & "0"
        End If

        ' A lone comma with no digits after it gets two zeros.
        If comas = 1 Then
            total = total & "00"
        End If

        ' A whole number has no comma, so "9" becomes "9,00". A count of 3, as in "9,75", matches
        ' none of the branches and is left as is.
        If comas = 0 Then
            total = total & ",00"
        End If

        ' The same flag goes on both lines, so the component follows the main product's kitchen
        ' printer setting.
        Dim impri_coci As String
        ' CheckBox16 on datosarttemp decides the flag passed as the seventh argument of both
        ' lines.
        If datosarttemp.CheckBox16.Checked = True Then
            impri_coci = "1"
        Else
            impri_coci = "0"
        End If

        ' The product line carries the code, description and padded total from the combination
        ' data, with the same total again as the ninth argument; its VAT is the selected index of
        ' datosarttemp.iva.
        tpv.añadir_linea(datosarttemp.cod.Text, datosarttemp.desc.Text, tpv.cantidad.Text, total, tpv.grupo.Text, datosarttemp.iva.SelectedIndex, impri_coci, "0", total, "0", "0", "0", "0")
        ' The component line's code is the id prefixed with "I-" and its text is the button
        ' caption. Both price arguments are "0" and its VAT comes from tpv.iva_ing, so only the
        ' product line carries a price.
        tpv.añadir_linea("I-" & idart3.Text, art3.Text, tpv.cantidad.Text, "0", tpv.grupo.Text, tpv.iva_ing.Text, impri_coci, "0", "0", "0", "0", "0", "0")
    End Sub
    ''' <summary>
    ''' Same sequence as the art3 handler, reading c4, idart4 and art4; a change to the pricing or
    ''' padding has to be repeated in each of the six handlers.
    ''' </summary>
    Private Sub art4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art4.Click

        tpv.cant.Text = datosarttemp.c4.Text

        cargar_ingredientes(idart4.Text)

        cantidad = tpv.cant.Text * tpv.cantidad.Text
        Dim total As String
        total = tpv.cantidad.Text * (CDbl(tpv.pc.Text) + CDbl(tpv.pic.Text))

        ' For 2 * (1,25 + 0) the rounded total is 2,5, which the padding below turns into "2,50".
        total = Math.Round(CDbl(total), 2)

        If My.Settings.controlar_stock = "1" Then
            tpv.añadir_scan(idart4.Text, cantidad)
        End If
        cantidad = tpv.cantpri.Text * tpv.cantidad.Text
        If My.Settings.controlar_stock = "1" Then
            tpv.añadir_scan(datosarttemp.ingre_1.SelectedIndex, cantidad)
        End If

        Dim valor As String
        Dim comas As Integer

        Dim i As Integer ' iterador numérico
        Dim letra As String ' almacena los caracteres de la cadena
        Dim sw As Boolean ' 1er punto
        comas = 0
        For i = 1 To Len(total) ' recorre la cadena, carácter por carácter
            letra = Mid(total, i, 1) ' obtiene un caracter
            ' Sistema de "banderas"
            If letra = "," Or sw = True Then
                ' ¿está en blanco o era un espacio?
                If letra <> "" And letra <> " " Then
                    comas += 1
                    sw = True
                    valor += letra
                Else
                End If
            Else
            End If
        Next i

        ' For "2,5" the count is 2, the comma and the 5, so one zero is appended.
        If comas = 2 Then
            total = total & "0"
        End If

        If comas = 1 Then
            total = total & "00"
        End If

        If comas = 0 Then
            total = total & ",00"
        End If

        Dim impri_coci As String
        If datosarttemp.CheckBox16.Checked = True Then
            impri_coci = "1"
        Else
            impri_coci = "0"
        End If

        tpv.añadir_linea(datosarttemp.cod.Text, datosarttemp.desc.Text, tpv.cantidad.Text, total, tpv.grupo.Text, datosarttemp.iva.SelectedIndex, impri_coci, "0", total, "0", "0", "0", "0")
        tpv.añadir_linea("I-" & idart4.Text, art4.Text, tpv.cantidad.Text, "0", tpv.grupo.Text, tpv.iva_ing.Text, impri_coci, "0", "0", "0", "0", "0", "0")
    End Sub
    ''' <summary>
    ''' Same steps for component 5, with c5, idart5 and art5.
    ''' </summary>
    Private Sub art5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art5.Click

        tpv.cant.Text = datosarttemp.c5.Text

        cargar_ingredientes(idart5.Text)

        cantidad = tpv.cant.Text * tpv.cantidad.Text
        Dim total As String
        total = tpv.cantidad.Text * (CDbl(tpv.pc.Text) + CDbl(tpv.pic.Text))

        total = Math.Round(CDbl(total), 2)

        If My.Settings.controlar_stock = "1" Then
            tpv.añadir_scan(idart5.Text, cantidad)
        End If
        ' The component quantity held in cantidad has already been sent above, so it can now be
        ' replaced by the main product quantity; swapping the two stock calls would send the wrong
        ' quantity.
        cantidad = tpv.cantpri.Text * tpv.cantidad.Text
        If My.Settings.controlar_stock = "1" Then
            tpv.añadir_scan(datosarttemp.ingre_1.SelectedIndex, cantidad)
        End If

        Dim valor As String
        Dim comas As Integer

        Dim i As Integer ' iterador numérico
        Dim letra As String ' almacena los caracteres de la cadena
        Dim sw As Boolean ' 1er punto
        comas = 0
        For i = 1 To Len(total) ' recorre la cadena, carácter por carácter
            letra = Mid(total, i, 1) ' obtiene un caracter
            ' Sistema de "banderas"
            If letra = "," Or sw = True Then
                ' ¿está en blanco o era un espacio?
                If letra <> "" And letra <> " " Then
                    comas += 1
                    sw = True
                    valor += letra
                Else
                End If
            Else
            End If
        Next i

        If comas = 2 Then
            total = total & "0"
        End If

        If comas = 1 Then
            total = total & "00"
        End If

        ' A rounded total of 12 shows no comma and ends up as "12,00".
        If comas = 0 Then
            total = total & ",00"
        End If

        Dim impri_coci As String
        If datosarttemp.CheckBox16.Checked = True Then
            impri_coci = "1"
        Else
            impri_coci = "0"
        End If

        tpv.añadir_linea(datosarttemp.cod.Text, datosarttemp.desc.Text, tpv.cantidad.Text, total, tpv.grupo.Text, datosarttemp.iva.SelectedIndex, impri_coci, "0", total, "0", "0", "0", "0")
        tpv.añadir_linea("I-" & idart5.Text, art5.Text, tpv.cantidad.Text, "0", tpv.grupo.Text, tpv.iva_ing.Text, impri_coci, "0", "0", "0", "0", "0", "0")
    End Sub

    Private Sub idart3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles idart3.Click

    End Sub

    ''' <summary>
    ''' Component 6 handler, identical to the others apart from c6, idart6 and art6.
    ''' </summary>
    Private Sub art6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art6.Click
        tpv.cant.Text = datosarttemp.c6.Text

        cargar_ingredientes(idart6.Text)

        cantidad = tpv.cant.Text * tpv.cantidad.Text
        Dim total As String
        total = tpv.cantidad.Text * (CDbl(tpv.pc.Text) + CDbl(tpv.pic.Text))

        ' Rounding 9,996 gives 10, which prints without a comma and is padded to "10,00" below.
        total = Math.Round(CDbl(total), 2)

        If My.Settings.controlar_stock = "1" Then
            tpv.añadir_scan(idart6.Text, cantidad)
        End If
        cantidad = tpv.cantpri.Text * tpv.cantidad.Text
        If My.Settings.controlar_stock = "1" Then
            tpv.añadir_scan(datosarttemp.ingre_1.SelectedIndex, cantidad)
        End If

        Dim valor As String
        Dim comas As Integer

        Dim i As Integer ' iterador numérico
        Dim letra As String ' almacena los caracteres de la cadena
        Dim sw As Boolean ' 1er punto
        comas = 0
        For i = 1 To Len(total) ' recorre la cadena, carácter por carácter
            letra = Mid(total, i, 1) ' obtiene un caracter
            ' Sistema de "banderas"
            If letra = "," Or sw = True Then
                ' ¿está en blanco o era un espacio?
                If letra <> "" And letra <> " " Then
                    comas += 1
                    sw = True
                    valor += letra
                Else
                End If
            Else
            End If
        Next i

        If comas = 2 Then
            total = total & "0"
        End If

        If comas = 1 Then
            total = total & "00"
        End If

        If comas = 0 Then
            total = total & ",00"
        End If

        Dim impri_coci As String
        If datosarttemp.CheckBox16.Checked = True Then
            impri_coci = "1"
        Else
            impri_coci = "0"
        End If

        tpv.añadir_linea(datosarttemp.cod.Text, datosarttemp.desc.Text, tpv.cantidad.Text, total, tpv.grupo.Text, datosarttemp.iva.SelectedIndex, impri_coci, "0", total, "0", "0", "0", "0")
        tpv.añadir_linea("I-" & idart6.Text, art6.Text, tpv.cantidad.Text, "0", tpv.grupo.Text, tpv.iva_ing.Text, impri_coci, "0", "0", "0", "0", "0", "0")
    End Sub

    ''' <summary>
    ''' Component 7 handler, reading c7, idart7 and art7.
    ''' </summary>
    Private Sub art7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art7.Click
        tpv.cant.Text = datosarttemp.c7.Text

        cargar_ingredientes(idart7.Text)

        cantidad = tpv.cant.Text * tpv.cantidad.Text
        Dim total As String
        total = tpv.cantidad.Text * (CDbl(tpv.pc.Text) + CDbl(tpv.pic.Text))

        total = Math.Round(CDbl(total), 2)

        ' Both stock calls are skipped together unless controlar_stock is exactly the text "1".
        If My.Settings.controlar_stock = "1" Then
            tpv.añadir_scan(idart7.Text, cantidad)
        End If
        cantidad = tpv.cantpri.Text * tpv.cantidad.Text
        If My.Settings.controlar_stock = "1" Then
            tpv.añadir_scan(datosarttemp.ingre_1.SelectedIndex, cantidad)
        End If

        Dim valor As String
        Dim comas As Integer

        Dim i As Integer ' iterador numérico
        Dim letra As String ' almacena los caracteres de la cadena
        Dim sw As Boolean ' 1er punto
        comas = 0
        For i = 1 To Len(total) ' recorre la cadena, carácter por carácter
            letra = Mid(total, i, 1) ' obtiene un caracter
            ' Sistema de "banderas"
            If letra = "," Or sw = True Then
                ' ¿está en blanco o era un espacio?
                If letra <> "" And letra <> " " Then
                    ' A blank after the comma is neither counted nor added to valor, but sw stays
                    ' set, so counting goes on past it.
                    comas += 1
                    sw = True
                    valor += letra
                Else
                End If
            Else
            End If
        Next i

        If comas = 2 Then
            total = total & "0"
        End If

        If comas = 1 Then
            total = total & "00"
        End If

        If comas = 0 Then
            total = total & ",00"
        End If

        Dim impri_coci As String
        If datosarttemp.CheckBox16.Checked = True Then
            impri_coci = "1"
        Else
            impri_coci = "0"
        End If

        tpv.añadir_linea(datosarttemp.cod.Text, datosarttemp.desc.Text, tpv.cantidad.Text, total, tpv.grupo.Text, datosarttemp.iva.SelectedIndex, impri_coci, "0", total, "0", "0", "0", "0")
        tpv.añadir_linea("I-" & idart7.Text, art7.Text, tpv.cantidad.Text, "0", tpv.grupo.Text, tpv.iva_ing.Text, impri_coci, "0", "0", "0", "0", "0", "0")
    End Sub

    ''' <summary>
    ''' Component 8 handler, the last of the six, reading c8, idart8 and art8.
    ''' </summary>
    Private Sub art8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art8.Click
        tpv.cant.Text = datosarttemp.c8.Text

        cargar_ingredientes(idart8.Text)

        ' The quantity entered on tpv.cantidad scales both the stock quantities and the price, so
        ' the two always refer to the same number of units.
        cantidad = tpv.cant.Text * tpv.cantidad.Text
        Dim total As String
        total = tpv.cantidad.Text * (CDbl(tpv.pc.Text) + CDbl(tpv.pic.Text))

        total = Math.Round(CDbl(total), 2)

        If My.Settings.controlar_stock = "1" Then
            tpv.añadir_scan(idart8.Text, cantidad)
        End If
        cantidad = tpv.cantpri.Text * tpv.cantidad.Text
        If My.Settings.controlar_stock = "1" Then
            tpv.añadir_scan(datosarttemp.ingre_1.SelectedIndex, cantidad)
        End If

        Dim valor As String
        Dim comas As Integer

        Dim i As Integer ' iterador numérico
        Dim letra As String ' almacena los caracteres de la cadena
        Dim sw As Boolean ' 1er punto
        comas = 0
        For i = 1 To Len(total) ' recorre la cadena, carácter por carácter
            letra = Mid(total, i, 1) ' obtiene un caracter
            ' Sistema de "banderas"
            If letra = "," Or sw = True Then
                ' ¿está en blanco o era un espacio?
                If letra <> "" And letra <> " " Then
                    comas += 1
                    sw = True
                    valor += letra
                Else
                End If
            Else
            End If
        Next i

        If comas = 2 Then
            total = total & "0"
        End If

        If comas = 1 Then
            total = total & "00"
        End If

        If comas = 0 Then
            total = total & ",00"
        End If

        Dim impri_coci As String
        If datosarttemp.CheckBox16.Checked = True Then
            impri_coci = "1"
        Else
            impri_coci = "0"
        End If

        ' The product line is added before the component line, so the component follows the
        ' product it belongs to in the sale.
        tpv.añadir_linea(datosarttemp.cod.Text, datosarttemp.desc.Text, tpv.cantidad.Text, total, tpv.grupo.Text, datosarttemp.iva.SelectedIndex, impri_coci, "0", total, "0", "0", "0", "0")
        ' tpv.cantidad is passed as the units of both lines, so the component appears as many
        ' times as the combination was sold.
        tpv.añadir_linea("I-" & idart8.Text, art8.Text, tpv.cantidad.Text, "0", tpv.grupo.Text, tpv.iva_ing.Text, impri_coci, "0", "0", "0", "0", "0", "0")
    End Sub
End Class
