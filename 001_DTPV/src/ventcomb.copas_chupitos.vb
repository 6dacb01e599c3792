' Adds drinks chosen on this form to the sale on tpv as item lines. The art15 and art16 handlers
' sell a mixed drink: they fill tpv.cant with a mixer quantity and load that mixer's ingredients.
' They can deduct stock for the mixer and the main ingredient, then add a priced drink line and a
' zero-price "I-" ingredient line. The art30 and art31 handlers add one shot ("Ch-") or glass
' ("Co-") line, priced from tpv.tpc or tpv.cpc, and hide the form. All four reuse the field
' cantidad and the product shown on datosarttemp.
Imports MySql.Data.MySqlClient

Partial Public Class ventcomb
    Inherits System.Windows.Forms.Form

    Private Sub art15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art15.Click
        tpv.cant.Text = datosarttemp.c15.Text
        cargar_ingredientes(idart15.Text)
        ' Multiplying two Text values converts both to numbers at run time, so non-numeric text
        ' throws here.
        cantidad = tpv.cant.Text * tpv.cantidad.Text
        Dim precio2 As String
        ' Unit price is base price plus ingredient surcharge, times units. The Double is stored in
        ' a String, so the text uses the current culture's decimal separator.
        precio2 = (tpv.cantidad.Text * (CDbl(tpv.pc.Text) + CDbl(tpv.pic.Text)))
        precio2 = Math.Round(CDbl(precio2), 2)
        If My.Settings.controlar_stock = "1" Then
            tpv.añadir_scan(idart15.Text, cantidad)
        End If
        cantidad = tpv.cantpri.Text * tpv.cantidad.Text
        If My.Settings.controlar_stock = "1" Then
            ' The stock entry for the main ingredient uses the combo's SelectedIndex as its
            ' identifier, with quantity cantpri times units.
            tpv.añadir_scan(datosarttemp.ingre_1.SelectedIndex, cantidad)
        End If

        Dim t As Integer
        Dim caracter As String
        Dim n As Integer
        Dim punto As String
        Dim punteada As Boolean
        ' The loop reads up to t characters of the price text. From the first comma on, it counts
        ' each non-blank character in n, and Mid returns "" past the end, which is never counted.
        t = Len(Int(precio2))
        For i = 1 To t
            caracter = Mid(precio2, i, 1)
            If caracter = "," Or punteada = True Then
                If caracter <> "" And caracter <> " " Then
                    n = n + 1
                    punteada = True
                    punto = punto & caracter
                Else
                End If
            Else
            End If
        Next

        ' n is the comma plus the decimals that follow it. For example, "3,5" gives n = 2 and
        ' becomes "3,50", and "3" gives n = 0 and becomes "3,00". This works only where the
        ' separator is a comma.
        If n = 2 Then
            precio2 = precio2 & "0"
        End If
        If n = 1 Then
            precio2 = precio2 & "00"
        End If
        If n = 0 Then
            precio2 = precio2 & ",00"
        End If


        Dim impri_coci As String
        ' impri_coci goes to tpv as "1" or "0", taken from datosarttemp's CheckBox16.
        If datosarttemp.CheckBox16.Checked = True Then
            impri_coci = "1"
        Else
            impri_coci = "0"
        End If
        tpv.añadir_linea(datosarttemp.cod.Text, datosarttemp.desc.Text, tpv.cantidad.Text, precio2, tpv.grupo.Text, datosarttemp.iva.SelectedIndex, impri_coci, "0", precio2, "0", "0", "0", "0")
        ' The ingredient line takes its VAT from tpv.iva_ing and has "0" in every price argument,
        ' so only the line above carries the amount.
        tpv.añadir_linea("I-" & idart15.Text, art15.Text, tpv.cantidad.Text, "0", tpv.grupo.Text, tpv.iva_ing.Text, impri_coci, "0", "0", "0", "0", "0", "0")

    End Sub

    Private Sub art30_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art30.Click
        ' Shots and glasses never call añadir_scan, so selling them doesn't change stock.
        cantidad = CDbl(tpv.cantidad.Text)
        Dim precio2 As String
        ' Shot price is units times tpv.tpc. It is rounded and padded to two decimals in the same
        ' way as the mixed drinks.
        precio2 = (tpv.cantidad.Text * tpv.tpc.Text)
        precio2 = Math.Round(CDbl(precio2), 2)
        Dim t As Integer
        Dim caracter As String
        Dim n As Integer
        Dim punto As String
        Dim punteada As Boolean
        t = Len(Int(precio2))
        For i = 1 To t
            caracter = Mid(precio2, i, 1)
            If caracter = "," Or punteada = True Then
                If caracter <> "" And caracter <> " " Then
                    n = n + 1
                    punteada = True
                    punto = punto & caracter
                Else
                End If
            Else
            End If
        Next

        If n = 2 Then
            precio2 = precio2 & "0"
        End If
        If n = 1 Then
            precio2 = precio2 & "00"
        End If
        If n = 0 Then
            precio2 = precio2 & ",00"
        End If

        Dim impri_coci As String
        If datosarttemp.CheckBox16.Checked = True Then
            impri_coci = "1"
        Else
            impri_coci = "0"
        End If
        tpv.añadir_linea("Ch-" & datosarttemp.cod.Text, "Chupito " & datosarttemp.desc.Text, tpv.cantidad.Text, precio2, tpv.grupo.Text, datosarttemp.iva.SelectedIndex, impri_coci, "0", precio2, "0", "0", "0", "0")
        ' The form hides after a shot, but the mixer handlers leave it open.
        Me.Hide()
    End Sub

    Private Sub art16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art16.Click
        tpv.cant.Text = datosarttemp.c16.Text
        cargar_ingredientes(idart16.Text)


        cantidad = tpv.cant.Text * tpv.cantidad.Text
        Dim precio2 As String
        precio2 = (tpv.cantidad.Text * (CDbl(tpv.pc.Text) + CDbl(tpv.pic.Text)))
        precio2 = Math.Round(CDbl(precio2), 2)
        If My.Settings.controlar_stock = "1" Then
            tpv.añadir_scan(idart16.Text, cantidad)
        End If
        ' As in art15, the main ingredient is counted with cantpri times units, after the mixer
        ' entry.
        cantidad = tpv.cantpri.Text * tpv.cantidad.Text
        If My.Settings.controlar_stock = "1" Then
            tpv.añadir_scan(datosarttemp.ingre_1.SelectedIndex, cantidad)
        End If

        Dim t As Integer
        Dim caracter As String
        Dim n As Integer
        Dim punto As String
        Dim punteada As Boolean
        t = Len(Int(precio2))
        For i = 1 To t
            caracter = Mid(precio2, i, 1)
            If caracter = "," Or punteada = True Then
                If caracter <> "" And caracter <> " " Then
                    n = n + 1
                    punteada = True
                    punto = punto & caracter
                Else
                End If
            Else
            End If
        Next

        If n = 2 Then
            precio2 = precio2 & "0"
        End If
        If n = 1 Then
            precio2 = precio2 & "00"
        End If
        If n = 0 Then
            precio2 = precio2 & ",00"
        End If

        Dim impri_coci As String
        If datosarttemp.CheckBox16.Checked = True Then
            impri_coci = "1"
        Else
            impri_coci = "0"
        End If

        tpv.añadir_linea(datosarttemp.cod.Text, datosarttemp.desc.Text, tpv.cantidad.Text, precio2, tpv.grupo.Text, datosarttemp.iva.SelectedIndex, impri_coci, "0", precio2, "0", "0", "0", "0")
        tpv.añadir_linea("I-" & idart16.Text, art16.Text, tpv.cantidad.Text, "0", tpv.grupo.Text, tpv.iva_ing.Text, impri_coci, "0", "0", "0", "0", "0", "0")
    End Sub

    Private Sub art31_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art31.Click
        cantidad = CDbl(tpv.cantidad.Text)
        Dim precio2 As String
        ' Glass price comes from tpv.cpc instead of the shot price tpv.tpc, and everything else
        ' matches art30.
        precio2 = (tpv.cantidad.Text * tpv.cpc.Text)
        precio2 = Math.Round(CDbl(precio2), 2)
        Dim t As Integer
        Dim caracter As String
        Dim n As Integer
        Dim punto As String
        Dim punteada As Boolean
        t = Len(Int(precio2))
        For i = 1 To t
            caracter = Mid(precio2, i, 1)
            If caracter = "," Or punteada = True Then
                If caracter <> "" And caracter <> " " Then
                    n = n + 1
                    punteada = True
                    punto = punto & caracter
                Else
                End If
            Else
            End If
        Next

        If n = 2 Then
            precio2 = precio2 & "0"
        End If
        If n = 1 Then
            precio2 = precio2 & "00"
        End If
        If n = 0 Then
            precio2 = precio2 & ",00"
        End If

        Dim impri_coci As String
        If datosarttemp.CheckBox16.Checked = True Then
            impri_coci = "1"
        Else
            impri_coci = "0"
        End If
        ' The "Co-" prefix and the "Copa " label set this line apart from the shot line built from
        ' the same product code.
        tpv.añadir_linea("Co-" & datosarttemp.cod.Text, "Copa " & datosarttemp.desc.Text, tpv.cantidad.Text, precio2, tpv.grupo.Text, datosarttemp.iva.SelectedIndex, impri_coci, "0", precio2, "0", "0", "0", "0")
        Me.Hide()
    End Sub


    Private Sub art1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles art1.DragEnter

    End Sub
End Class
