' Draws a one-page reprint of a session's cash count from values already held in form controls and
' from the tickets table. The header comes first, with the label language chosen by
' My.Settings.idioma. Next come the sales totals, each cut by the percentage in
' seleccion_impresion_Arqueos.desv when that field is neither "0" nor empty. The method then
' queries every ticket of the chosen session, local and tpv, sums importe_total into 24 hourly
' buckets by the hour of "hora", and prints each bucket with a positive amount. A grand total
' follows, with the optional sum and type blocks and a footer. The method reads controls on this
' form, on seleccion_impresion_Arqueos and on Form1, and it clears Form1.reim_a_mano after using
' it.
Imports System.Drawing.Color
Imports System.Drawing.Printing
Imports System.IO.Ports
Imports System.Net.Sockets
Imports System.IO.Stream
Imports MySql.Data.MySqlClient
Imports System.Math
Imports System.Security.Cryptography
Imports System.Windows.Forms.DataVisualization.Charting
Partial Public Class tpv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' PrintPage handler that draws the whole cash-count sheet on a single page. Header and sales
    ''' rows sit at literal y values, 20 to 155 for the header and 170 to 260 for sales, 15 units
    ''' apart. actualY is advanced next to them but is never passed to DrawString, so moving a row
    ''' means editing its literal y. Rows after the sales block use the running alturatotal instead.
    ''' </summary>
    Private Sub prt_PrintArqueo_re(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        ' Starts at the top margin and grows with each header row, but no drawing call reads it.
        Dim actualY As Single = e.MarginBounds.Top
        ' The 8pt regular font used for nearly every line. It is aliased as font_letragrande
        ' further down and disposed at the end of the method.
        Dim font2 As New Font("Arial", 8, FontStyle.Regular)
        Dim lineHeigth As Single

        ' The 24 hourly accumulators: TotalVentas_n holds the sum for hour n-1, so TotalVentas_1
        ' covers 00:00-00:59 and TotalVentas_24 covers 23:00-23:59. Each starts at 0 as a local
        ' Double.
        Dim TotalVentas_1 As Double
        Dim TotalVentas_2 As Double
        Dim TotalVentas_3 As Double
        Dim TotalVentas_4 As Double
        Dim TotalVentas_5 As Double
        Dim TotalVentas_6 As Double
        Dim TotalVentas_7 As Double
        Dim TotalVentas_8 As Double
        Dim TotalVentas_9 As Double
        Dim TotalVentas_10 As Double
        Dim TotalVentas_11 As Double
        Dim TotalVentas_12 As Double
        Dim TotalVentas_13 As Double
        Dim TotalVentas_14 As Double
        Dim TotalVentas_15 As Double
        Dim TotalVentas_16 As Double
        Dim TotalVentas_17 As Double
        Dim TotalVentas_18 As Double
        Dim TotalVentas_19 As Double
        Dim TotalVentas_20 As Double
        Dim TotalVentas_21 As Double
        Dim TotalVentas_22 As Double
        Dim TotalVentas_23 As Double
        Dim TotalVentas_24 As Double

        Dim terminal As Boolean
        Dim cmd As MySqlCommand
        Dim cmda As MySqlCommand

        ' Holds the "hora" column of the current ticket row; only its Hour part is used to pick a
        ' bucket.
        Dim values As DateTime

        Dim font_letragrande As Font
        Dim font_cabeceratitulada As Font
        Dim font_letraespecial As Font

        ' Stays Nothing when ExecuteReader throws, and the read loop checks for that before
        ' calling Read.
        Dim lector_sesion As IDataReader

        ' Session number shown in the title. It is not the value used to filter the ticket query,
        ' which comes from sesion_arqueo.Text.
        Dim _idsesion As String
        ' A manual session id typed into id_arq_man wins when it is neither "0" nor empty;
        ' otherwise the session chosen on seleccion_impresion_Arqueos is used. Both sides of And
        ' are plain comparisons, so evaluating both has no side effects.
        If ((id_arq_man.Text <> "0") And (id_arq_man.Text <> "")) = True Then
            _idsesion = id_arq_man.Text
        Else
            _idsesion = seleccion_impresion_Arqueos._nsesion
        End If

        ' font_letragrande refers to the same Font object as font2, which is why only font2 is
        ' disposed for it at the end.
        font_letragrande = font2
        ' Line height of the 8pt font on this printer's Graphics, used only to advance actualY.
        lineHeigth = font_letragrande.GetHeight(e.Graphics)

        ' Bold 9pt font for the title, and a 5pt font used only for the trailing dot at the bottom
        ' of the page. Both are disposed at the end.
        font_cabeceratitulada = New Font("Arial", 9, FontStyle.Bold)
        font_letraespecial = New Font("Arial", 5, FontStyle.Regular)
        ' Header language: "1" and any value not listed print Spanish labels, "2" prints French
        ' and "3" prints English. The "1" and Case Else branches are identical, so a change to one
        ' must be made in the other too.
        Select Case My.Settings.idioma
            Case "1"

                ' The title at y 20 includes the session number chosen above.
                e.Graphics.DrawString("Arqueo de Sesion Nº" & _idsesion, font_cabeceratitulada, Brushes.Black, 10, 20)
                actualY += font_cabeceratitulada.GetHeight(e.Graphics)
                actualY += lineHeigth
                ' When nom_loc_arq is "1", the local's description from desc_local is printed
                ' between the local number and the tpv number. Only the Spanish branches read this
                ' setting.
                If My.Settings.nom_loc_arq <> "1" Then
                    e.Graphics.DrawString("Local Nº " & seleccion_impresion_Arqueos.ellocal_.Text & " - Tpv Nº " & seleccion_impresion_Arqueos.latpv_.Text, font_letragrande, Brushes.Black, 10, 35)
                Else
                    e.Graphics.DrawString("Local Nº " & seleccion_impresion_Arqueos.ellocal_.Text & " " & seleccion_impresion_Arqueos.desc_local.Text & " - Tpv Nº " & seleccion_impresion_Arqueos.latpv_.Text, font_letragrande, Brushes.Black, 10, 35)
                End If
                actualY += lineHeigth
                ' The date is the text stored in Form1.fecha_de_arqueo_reimprimido and is printed
                ' as is, with no formatting here.
                e.Graphics.DrawString("Fecha: " & Form1.fecha_de_arqueo_reimprimido, font_letragrande, Brushes.Black, 10, 50)
                actualY += lineHeigth
                e.Graphics.DrawString("Empresa: " & nempresa.Text, font_letragrande, Brushes.Black, 10, 65)
                actualY += lineHeigth
                e.Graphics.DrawString("NIF: " & nif.Text, font_letragrande, Brushes.Black, 10, 80)
                actualY += lineHeigth
                e.Graphics.DrawString(direccion.Text, font_letragrande, Brushes.Black, 10, 95)
                actualY += lineHeigth
                e.Graphics.DrawString("Telefono: " & telefono.Text, font_letragrande, Brushes.Black, 10, 110)
                actualY += lineHeigth
                e.Graphics.DrawString("Realizado por: " & Nvend.Text, font_letragrande, Brushes.Black, 10, 125)
                actualY += lineHeigth
                e.Graphics.DrawString("Total Facturas: " & totfact.Text, font_letragrande, Brushes.Black, 10, 140)
                actualY += lineHeigth
                e.Graphics.DrawString("Total Tickets: " & totti.Text, font_letragrande, Brushes.Black, 10, 155)

            ' French header. Unlike the Spanish branches, it takes the local and tpv numbers from
            ' Nlocal and Ntpv on this form and ignores nom_loc_arq.
            Case "2"

                e.Graphics.DrawString("Quotidien fermeture nombre: " & _idsesion, font_cabeceratitulada, Brushes.Black, 10, 20)
                actualY += font_cabeceratitulada.GetHeight(e.Graphics)
                actualY += lineHeigth
                e.Graphics.DrawString("Local Nombre " & Nlocal.Text & " - Tpv Nº " & Ntpv.Text, font_letragrande, Brushes.Black, 10, 35)
                actualY += lineHeigth
                e.Graphics.DrawString("Date: " & Form1.fecha_de_arqueo_reimprimido, font_letragrande, Brushes.Black, 10, 50)
                actualY += lineHeigth
                e.Graphics.DrawString("Société: " & nempresa.Text, font_letragrande, Brushes.Black, 10, 65)
                actualY += lineHeigth
                e.Graphics.DrawString("Document d'identité: " & nif.Text, font_letragrande, Brushes.Black, 10, 80)
                actualY += lineHeigth
                e.Graphics.DrawString(direccion.Text, font_letragrande, Brushes.Black, 10, 95)
                actualY += lineHeigth
                e.Graphics.DrawString("Telephone: " & telefono.Text, font_letragrande, Brushes.Black, 10, 110)
                actualY += lineHeigth
                e.Graphics.DrawString("Vendeur: " & Nvend.Text, font_letragrande, Brushes.Black, 10, 125)
                actualY += lineHeigth
                e.Graphics.DrawString("Total des factures: " & totfact.Text, font_letragrande, Brushes.Black, 10, 140)
                actualY += lineHeigth
                e.Graphics.DrawString("Total de billets: " & totti.Text, font_letragrande, Brushes.Black, 10, 155)

            ' English header. Like the French one, it reads Nlocal and Ntpv from this form and
            ' ignores nom_loc_arq.
            Case "3"

                e.Graphics.DrawString("Closing cash journal No.: " & _idsesion, font_cabeceratitulada, Brushes.Black, 10, 20)
                actualY += font_cabeceratitulada.GetHeight(e.Graphics)
                actualY += lineHeigth
                e.Graphics.DrawString("Shop No. " & Nlocal.Text & "- POS No. " & Ntpv.Text, font_letragrande, Brushes.Black, 10, 35)
                actualY += lineHeigth
                e.Graphics.DrawString("Date:" & Form1.fecha_de_arqueo_reimprimido, font_letragrande, Brushes.Black, 10, 50)
                actualY += lineHeigth
                e.Graphics.DrawString("Company:" & nempresa.Text, font_letragrande, Brushes.Black, 10, 65)
                actualY += lineHeigth
                e.Graphics.DrawString("Identify Card:" & nif.Text, font_letragrande, Brushes.Black, 10, 80)
                actualY += lineHeigth
                e.Graphics.DrawString(direccion.Text, font_letragrande, Brushes.Black, 10, 95)
                actualY += lineHeigth
                e.Graphics.DrawString("Phone:" & telefono.Text, font_letragrande, Brushes.Black, 10, 110)
                actualY += lineHeigth
                e.Graphics.DrawString("Made by:" & Nvend.Text, font_letragrande, Brushes.Black, 10, 125)
                actualY += lineHeigth
                e.Graphics.DrawString("Total Invoices" & totfact.Text, font_letragrande, Brushes.Black, 10, 140)
                actualY += lineHeigth
                e.Graphics.DrawString("Total Tickets:" & totti.Text, font_letragrande, Brushes.Black, 10, 155)

            ' Fallback for any other idioma value; prints the same Spanish header as Case "1".
            Case Else

                e.Graphics.DrawString("Arqueo de Sesion Nº" & _idsesion, font_cabeceratitulada, Brushes.Black, 10, 20)
                actualY += font_cabeceratitulada.GetHeight(e.Graphics)
                actualY += lineHeigth
                If My.Settings.nom_loc_arq <> "1" Then
                    e.Graphics.DrawString("Local Nº " & seleccion_impresion_Arqueos.ellocal_.Text & " - Tpv Nº " & seleccion_impresion_Arqueos.latpv_.Text, font_letragrande, Brushes.Black, 10, 35)
                Else
                    e.Graphics.DrawString("Local Nº " & seleccion_impresion_Arqueos.ellocal_.Text & " " & seleccion_impresion_Arqueos.desc_local.Text & " - Tpv Nº " & seleccion_impresion_Arqueos.latpv_.Text, font_letragrande, Brushes.Black, 10, 35)
                End If
                actualY += lineHeigth
                e.Graphics.DrawString("Fecha: " & Form1.fecha_de_arqueo_reimprimido, font_letragrande, Brushes.Black, 10, 50)
                actualY += lineHeigth
                e.Graphics.DrawString("Empresa: " & nempresa.Text, font_letragrande, Brushes.Black, 10, 65)
                actualY += lineHeigth
                e.Graphics.DrawString("NIF: " & nif.Text, font_letragrande, Brushes.Black, 10, 80)
                actualY += lineHeigth
                e.Graphics.DrawString(direccion.Text, font_letragrande, Brushes.Black, 10, 95)
                actualY += lineHeigth
                e.Graphics.DrawString("Telefono: " & telefono.Text, font_letragrande, Brushes.Black, 10, 110)
                actualY += lineHeigth
                e.Graphics.DrawString("Realizado por: " & Nvend.Text, font_letragrande, Brushes.Black, 10, 125)
                actualY += lineHeigth
                e.Graphics.DrawString("Total Facturas: " & totfact.Text, font_letragrande, Brushes.Black, 10, 140)
                actualY += lineHeigth
                e.Graphics.DrawString("Total Tickets: " & totti.Text, font_letragrande, Brushes.Black, 10, 155)

        End Select

        ' desv is a percentage deduction. When it is "0" or empty the cash total is only
        ' reformatted; otherwise it becomes total - total*desv/100, rounded to 2 decimals.
        ' Example: totvc "100,00" with desv "10" gives 100 - 100*10/100 = 90, which goes through
        ' poner_ceros_importes. String-to-number conversion follows the current culture.
        If (seleccion_impresion_Arqueos.desv.Text = "0" Or seleccion_impresion_Arqueos.desv.Text = "") Then
            totvc.Text = Form1.poner_ceros_importes(totvc.Text)
        Else
            ' The reduced value is written back into totvc.Text, so any later read of that control
            ' during this run sees the reduced figure.
            totvc.Text = Form1.poner_ceros_importes(Round(totvc.Text - (totvc.Text * CDbl(seleccion_impresion_Arqueos.desv.Text) / 100), 2))
        End If

        ' Sales block at y 170 to 260. The three deducted totals (totvt, totvh, totr) are
        ' rewritten into their controls in the same way as totvc above.
        Select Case My.Settings.idioma
            Case "1"
                e.Graphics.DrawString("Total Ventas Contado: " + totvc.Text, font_letragrande, Brushes.Black, 10, 170)
                ' The credit-card total is printed exactly as held in totc; desv is not applied to
                ' it.
                e.Graphics.DrawString("Total Ventas Tarjeta Credito: " + totc.Text, font_letragrande, Brushes.Black, 10, 185)

                ' The loyalty total is computed from the unreduced totvt and totvh, before the
                ' lines below overwrite them, so the deduction is applied only once. Example:
                ' totvt 60 and totvh 40 with desv 10 give 100 - 100*10/100 = 90. Moving this after
                ' the overwrites would deduct twice.
                If (seleccion_impresion_Arqueos.desv.Text = "0" Or seleccion_impresion_Arqueos.desv.Text = "") Then
                    e.Graphics.DrawString("Total Ventas Fidelizacion: " & Form1.poner_ceros_importes(CDbl(totvt.Text) + CDbl(totvh.Text)), font_letragrande, Brushes.Black, 10, 200)
                Else
                    e.Graphics.DrawString("Total Ventas Fidelizacion: " & Form1.poner_ceros_importes(Round(CDbl(totvt.Text) + CDbl(totvh.Text) - (CDbl(totvt.Text) + CDbl(totvh.Text)) * CDbl(seleccion_impresion_Arqueos.desv.Text) / 100, 2)), font_letragrande, Brushes.Black, 10, 200)

                End If

                ' totvt is reduced by desv, rounded to 2 decimals, written back into the control
                ' and then printed as its own line at y 215.
                If (seleccion_impresion_Arqueos.desv.Text = "0" Or seleccion_impresion_Arqueos.desv.Text = "") Then
                    totvt.Text = Form1.poner_ceros_importes(totvt.Text)
                Else
                    totvt.Text = Form1.poner_ceros_importes(Round(totvt.Text - (totvt.Text * CDbl(seleccion_impresion_Arqueos.desv.Text) / 100), 2))
                End If
                e.Graphics.DrawString("-> Total Ventas Tarjeta: " + totvt.Text, font_letragrande, Brushes.Black, 10, 215)

                ' Same deduction for totvh, printed at y 230.
                If (seleccion_impresion_Arqueos.desv.Text = "0" Or seleccion_impresion_Arqueos.desv.Text = "") Then
                    totvh.Text = Form1.poner_ceros_importes(totvh.Text)
                Else
                    totvh.Text = Form1.poner_ceros_importes(Round(totvh.Text - (totvh.Text * CDbl(seleccion_impresion_Arqueos.desv.Text) / 100), 2))
                End If
                e.Graphics.DrawString("-> Total Ventas Huella: " + totvh.Text, font_letragrande, Brushes.Black, 10, 230)
                ' Same deduction for totr, printed at y 245.
                If (seleccion_impresion_Arqueos.desv.Text = "0" Or seleccion_impresion_Arqueos.desv.Text = "") Then
                    totr.Text = Form1.poner_ceros_importes(totr.Text)
                Else
                    totr.Text = Form1.poner_ceros_importes(Round(totr.Text - (totr.Text * CDbl(seleccion_impresion_Arqueos.desv.Text) / 100), 2))
                End If
                e.Graphics.DrawString("Total Recargas: " + totr.Text, font_letragrande, Brushes.Black, 10, 245)
                ' The invitations total is printed as held; desv is not applied to it.
                e.Graphics.DrawString("Total Invitaciones: " + toti.Text, font_letragrande, Brushes.Black, 10, 260)
            ' French labels. The order of compute, write back and print matches Case "1",
            ' including computing the loyalty sum before totvt and totvh change.
            Case "2"
                e.Graphics.DrawString("Total des ventes au comptant: " + totvc.Text, font_letragrande, Brushes.Black, 10, 170)
                e.Graphics.DrawString("Total des ventes carte de crédit: " + totc.Text, font_letragrande, Brushes.Black, 10, 185)
                If (seleccion_impresion_Arqueos.desv.Text = "0" Or seleccion_impresion_Arqueos.desv.Text = "") Then
                    e.Graphics.DrawString("Total des ventes de fidélisation: " & Form1.poner_ceros_importes(CDbl(totvt.Text) + CDbl(totvh.Text)), font_letragrande, Brushes.Black, 10, 200)
                Else
                    e.Graphics.DrawString("Total des ventes de fidélisation: " & Form1.poner_ceros_importes(Round(CDbl(totvt.Text) + CDbl(totvh.Text) - (CDbl(totvt.Text) + CDbl(totvh.Text)) * CDbl(seleccion_impresion_Arqueos.desv.Text) / 100, 2)), font_letragrande, Brushes.Black, 10, 200)
                End If
                If (seleccion_impresion_Arqueos.desv.Text = "0" Or seleccion_impresion_Arqueos.desv.Text = "") Then
                    totvt.Text = Form1.poner_ceros_importes(totvt.Text)
                Else
                    totvt.Text = Form1.poner_ceros_importes(Round(totvt.Text - (totvt.Text * CDbl(seleccion_impresion_Arqueos.desv.Text) / 100), 2))
                End If
                e.Graphics.DrawString("-> Total ventes de carte: " + totvt.Text, font_letragrande, Brushes.Black, 10, 215)
                If (seleccion_impresion_Arqueos.desv.Text = "0" Or seleccion_impresion_Arqueos.desv.Text = "") Then
                    totvh.Text = Form1.poner_ceros_importes(totvh.Text)
                Else
                    totvh.Text = Form1.poner_ceros_importes(Round(totvh.Text - (totvh.Text * CDbl(seleccion_impresion_Arqueos.desv.Text) / 100), 2))
                End If
                e.Graphics.DrawString("-> Total ventes avec empreintes digitales: " + totvh.Text, font_letragrande, Brushes.Black, 10, 230)
                If (seleccion_impresion_Arqueos.desv.Text = "0" Or seleccion_impresion_Arqueos.desv.Text = "") Then
                    totr.Text = Form1.poner_ceros_importes(totr.Text)
                Else
                    totr.Text = Form1.poner_ceros_importes(Round(totr.Text - (totr.Text * CDbl(seleccion_impresion_Arqueos.desv.Text) / 100), 2))
                End If
                e.Graphics.DrawString("Recharge totales: " + totr.Text, font_letragrande, Brushes.Black, 10, 245)
                e.Graphics.DrawString("Invitations totales: " + toti.Text, font_letragrande, Brushes.Black, 10, 260)
            ' English labels, same order of steps as Case "1".
            Case "3"
                e.Graphics.DrawString("Total Sales Cash:" + totvc.Text, font_letragrande, Brushes.Black, 10, 170)
                e.Graphics.DrawString("Credit Card Sales Total:" + totc.Text, font_letragrande, Brushes.Black, 10, 185)
                If (seleccion_impresion_Arqueos.desv.Text = "0" Or seleccion_impresion_Arqueos.desv.Text = "") Then
                    e.Graphics.DrawString("Total Sales Loyalty:" & Form1.poner_ceros_importes(CDbl(totvt.Text) + CDbl(totvh.Text)), font_letragrande, Brushes.Black, 10, 200)
                Else
                    e.Graphics.DrawString("Total Sales Loyalty:" & Form1.poner_ceros_importes(Round(CDbl(totvt.Text) + CDbl(totvh.Text) - (CDbl(totvt.Text) + CDbl(totvh.Text)) * CDbl(seleccion_impresion_Arqueos.desv.Text) / 100, 2)), font_letragrande, Brushes.Black, 10, 200)
                End If
                If (seleccion_impresion_Arqueos.desv.Text = "0" Or seleccion_impresion_Arqueos.desv.Text = "") Then
                    totvt.Text = Form1.poner_ceros_importes(totvt.Text)
                Else
                    totvt.Text = Form1.poner_ceros_importes(Round(totvt.Text - (totvt.Text * CDbl(seleccion_impresion_Arqueos.desv.Text) / 100), 2))
                End If
                e.Graphics.DrawString("-> Card Sales Total:" + totvt.Text, font_letragrande, Brushes.Black, 10, 215)
                If (seleccion_impresion_Arqueos.desv.Text = "0" Or seleccion_impresion_Arqueos.desv.Text = "") Then
                    totvh.Text = Form1.poner_ceros_importes(totvh.Text)
                Else
                    totvh.Text = Form1.poner_ceros_importes(Round(totvh.Text - (totvh.Text * CDbl(seleccion_impresion_Arqueos.desv.Text) / 100), 2))
                End If
                e.Graphics.DrawString("-> Total Sales Fingerprint" + totvh.Text, font_letragrande, Brushes.Black, 10, 230)
                If (seleccion_impresion_Arqueos.desv.Text = "0" Or seleccion_impresion_Arqueos.desv.Text = "") Then
                    totr.Text = Form1.poner_ceros_importes(totr.Text)
                Else
                    totr.Text = Form1.poner_ceros_importes(Round(totr.Text - (totr.Text * CDbl(seleccion_impresion_Arqueos.desv.Text) / 100), 2))
                End If
                e.Graphics.DrawString("Total Reloads:" + totr.Text, font_letragrande, Brushes.Black, 10, 245)
                e.Graphics.DrawString("Total Invitations:" + toti.Text, font_letragrande, Brushes.Black, 10, 260)
            ' Fallback with Spanish labels, identical to Case "1".
            Case Else
                e.Graphics.DrawString("Total Ventas Contado: " + totvc.Text, font_letragrande, Brushes.Black, 10, 170)
                e.Graphics.DrawString("Total Ventas Tarjeta Credito: " + totc.Text, font_letragrande, Brushes.Black, 10, 185)
                If (seleccion_impresion_Arqueos.desv.Text = "0" Or seleccion_impresion_Arqueos.desv.Text = "") Then
                    e.Graphics.DrawString("Total Ventas Fidelizacion: " & Form1.poner_ceros_importes(CDbl(totvt.Text) + CDbl(totvh.Text)), font_letragrande, Brushes.Black, 10, 200)
                Else
                    e.Graphics.DrawString("Total Ventas Fidelizacion: " & Form1.poner_ceros_importes(Round(CDbl(totvt.Text) + CDbl(totvh.Text) - (CDbl(totvt.Text) + CDbl(totvh.Text)) * CDbl(seleccion_impresion_Arqueos.desv.Text) / 100, 2)), font_letragrande, Brushes.Black, 10, 200)
                End If
                If (seleccion_impresion_Arqueos.desv.Text = "0" Or seleccion_impresion_Arqueos.desv.Text = "") Then
                    totvt.Text = Form1.poner_ceros_importes(totvt.Text)
                Else
                    totvt.Text = Form1.poner_ceros_importes(Round(totvt.Text - (totvt.Text * CDbl(seleccion_impresion_Arqueos.desv.Text) / 100), 2))
                End If
                e.Graphics.DrawString("-> Total Ventas Tarjeta: " + totvt.Text, font_letragrande, Brushes.Black, 10, 215)
                If (seleccion_impresion_Arqueos.desv.Text = "0" Or seleccion_impresion_Arqueos.desv.Text = "") Then
                    totvh.Text = Form1.poner_ceros_importes(totvh.Text)
                Else
                    totvh.Text = Form1.poner_ceros_importes(Round(totvh.Text - (totvh.Text * CDbl(seleccion_impresion_Arqueos.desv.Text) / 100), 2))
                End If
                e.Graphics.DrawString("-> Total Ventas Huella: " + totvh.Text, font_letragrande, Brushes.Black, 10, 230)
                If (seleccion_impresion_Arqueos.desv.Text = "0" Or seleccion_impresion_Arqueos.desv.Text = "") Then
                    totr.Text = Form1.poner_ceros_importes(totr.Text)
                Else
                    totr.Text = Form1.poner_ceros_importes(Round(totr.Text - (totr.Text * CDbl(seleccion_impresion_Arqueos.desv.Text) / 100), 2))
                End If
                e.Graphics.DrawString("Total Recargas: " + totr.Text, font_letragrande, Brushes.Black, 10, 245)
                e.Graphics.DrawString("Total Invitaciones: " + toti.Text, font_letragrande, Brushes.Black, 10, 260)

        End Select

        ' Running y position for everything from here to the footer. It starts at 290, below the
        ' last fixed sales row at 260, and each printed row adds 15, or 10 in the type block.
        Dim alturatotal As Integer

        alturatotal = 290


        ' Closes the shared Form1.dbCon connection when the object exists, so the Open below
        ' starts from a closed state.
        If Not (Form1.dbCon Is Nothing) Then
            Form1.dbCon.Close()
        End If

        ' Any failure to open, including a Nothing dbCon (calling Open on Nothing throws a
        ' NullReferenceException), falls through to Form1.Conexion to set up the connection.
        Try

            Form1.dbCon.Open()

        Catch
            Form1.Conexion()
        End Try

        Try

        Catch myerror As MySql.Data.MySqlClient.MySqlException
            MsgBox(myerror.Message)
            Form1.insertar_notificacion(" Error " & myerror.Message)
            Form1.gestion_de_error(myerror.Message)
            terminal = False
        End Try
        ' The table name is concatenated into the SQL, while session, local and tpv are bound as
        ' parameters.
        Dim tablas As String = "tickets"

        cmd = New MySqlCommand
        cmda = New MySqlCommand
        cmd.Connection = Form1.dbCon
        ' Selects every ticket row matching all three keys; the columns read later are "hora" and
        ' "importe_total".
        cmd.CommandText = "SELECT * FROM " & tablas & " where (sesion = @sesion) and (local = @local) and (tpv = @tpv);"
        ' The session filter comes from sesion_arqueo.Text on the selection form, which is a
        ' different source from the _idsesion printed in the title.
        cmd.Parameters.AddWithValue("@sesion", seleccion_impresion_Arqueos.sesion_arqueo.Text)
        cmd.Parameters.AddWithValue("@local", seleccion_impresion_Arqueos.ellocal_.Text)
        cmd.Parameters.AddWithValue("@tpv", seleccion_impresion_Arqueos.latpv_.Text)
        cmd.CommandType = CommandType.Text

        ' On failure the error is shown in a message box, logged through insertar_notificacion and
        ' passed to gestion_de_error. The reader stays Nothing, the loop is skipped, all 24
        ' buckets remain 0, and the rest of the sheet still prints.
        Try
            lector_sesion = cmd.ExecuteReader

        Catch myerror As Exception
            MsgBox(myerror.Message)
            Form1.insertar_notificacion(" Error " & myerror.Message)
            Form1.gestion_de_error(myerror.Message)
        End Try
        ' Reads every matching ticket once, in whatever order the database returns them.
        While lector_sesion IsNot Nothing AndAlso lector_sesion.Read
            ' The "hora" value is converted to DateTime; only the hour of day is used. A ticket at
            ' 14:37 adds to TotalVentas_15.
            values = lector_sesion.Item("hora")
            ' Each Case maps hour h to TotalVentas_(h+1), and every Case has the same shape. Hour
            ' is always 0 to 23, so every row lands in exactly one bucket.
            Select Case values.Hour

                Case 0
                    ' With no deduction the raw importe_total is added. Otherwise each ticket is
                    ' reduced by desv and rounded to 2 decimals before it is added. Example:
                    ' tickets of 10,00 and 5,00 at 14:xx with desv 20 add 8,00 + 4,00 = 12,00 to
                    ' TotalVentas_15. Because rounding is per ticket, the bucket can differ
                    ' slightly from rounding the summed amount once.
                    If (seleccion_impresion_Arqueos.desv.Text = "0" Or seleccion_impresion_Arqueos.desv.Text = "") Then
                        TotalVentas_1 += CDbl(lector_sesion.Item("importe_total"))
                    Else
                        TotalVentas_1 += Round(CDbl(lector_sesion.Item("importe_total")) - (CDbl(lector_sesion.Item("importe_total")) * CDbl(seleccion_impresion_Arqueos.desv.Text) / 100), 2)
                    End If

                Case 1
                    If (seleccion_impresion_Arqueos.desv.Text = "0" Or seleccion_impresion_Arqueos.desv.Text = "") Then
                        TotalVentas_2 += CDbl(lector_sesion.Item("importe_total"))
                    Else
                        TotalVentas_2 += Round(CDbl(lector_sesion.Item("importe_total")) - (CDbl(lector_sesion.Item("importe_total")) * CDbl(seleccion_impresion_Arqueos.desv.Text) / 100), 2)
                    End If

                Case 2
                    If (seleccion_impresion_Arqueos.desv.Text = "0" Or seleccion_impresion_Arqueos.desv.Text = "") Then
                        TotalVentas_3 += CDbl(lector_sesion.Item("importe_total"))
                    Else
                        TotalVentas_3 += Round(CDbl(lector_sesion.Item("importe_total")) - (CDbl(lector_sesion.Item("importe_total")) * CDbl(seleccion_impresion_Arqueos.desv.Text) / 100), 2)
                    End If

                Case 3
                    If (seleccion_impresion_Arqueos.desv.Text = "0" Or seleccion_impresion_Arqueos.desv.Text = "") Then
                        TotalVentas_4 += CDbl(lector_sesion.Item("importe_total"))
                    Else
                        TotalVentas_4 += Round(CDbl(lector_sesion.Item("importe_total")) - (CDbl(lector_sesion.Item("importe_total")) * CDbl(seleccion_impresion_Arqueos.desv.Text) / 100), 2)
                    End If

                Case 4
                    If (seleccion_impresion_Arqueos.desv.Text = "0" Or seleccion_impresion_Arqueos.desv.Text = "") Then
                        TotalVentas_5 += CDbl(lector_sesion.Item("importe_total"))
                    Else
                        TotalVentas_5 += Round(CDbl(lector_sesion.Item("importe_total")) - (CDbl(lector_sesion.Item("importe_total")) * CDbl(seleccion_impresion_Arqueos.desv.Text) / 100), 2)
                    End If

                Case 5
                    If (seleccion_impresion_Arqueos.desv.Text = "0" Or seleccion_impresion_Arqueos.desv.Text = "") Then
                        TotalVentas_6 += CDbl(lector_sesion.Item("importe_total"))
                    Else
                        TotalVentas_6 += Round(CDbl(lector_sesion.Item("importe_total")) - (CDbl(lector_sesion.Item("importe_total")) * CDbl(seleccion_impresion_Arqueos.desv.Text) / 100), 2)
                    End If

                Case 6
                    If (seleccion_impresion_Arqueos.desv.Text = "0" Or seleccion_impresion_Arqueos.desv.Text = "") Then
                        TotalVentas_7 += CDbl(lector_sesion.Item("importe_total"))
                    Else
                        TotalVentas_7 += Round(CDbl(lector_sesion.Item("importe_total")) - (CDbl(lector_sesion.Item("importe_total")) * CDbl(seleccion_impresion_Arqueos.desv.Text) / 100), 2)
                    End If

                Case 7
                    If (seleccion_impresion_Arqueos.desv.Text = "0" Or seleccion_impresion_Arqueos.desv.Text = "") Then
                        TotalVentas_8 += CDbl(lector_sesion.Item("importe_total"))
                    Else
                        TotalVentas_8 += Round(CDbl(lector_sesion.Item("importe_total")) - (CDbl(lector_sesion.Item("importe_total")) * CDbl(seleccion_impresion_Arqueos.desv.Text) / 100), 2)
                    End If

                Case 8
                    If (seleccion_impresion_Arqueos.desv.Text = "0" Or seleccion_impresion_Arqueos.desv.Text = "") Then
                        TotalVentas_9 += CDbl(lector_sesion.Item("importe_total"))
                    Else
                        TotalVentas_9 += Round(CDbl(lector_sesion.Item("importe_total")) - (CDbl(lector_sesion.Item("importe_total")) * CDbl(seleccion_impresion_Arqueos.desv.Text) / 100), 2)
                    End If

                Case 9
                    If (seleccion_impresion_Arqueos.desv.Text = "0" Or seleccion_impresion_Arqueos.desv.Text = "") Then
                        TotalVentas_10 += CDbl(lector_sesion.Item("importe_total"))
                    Else
                        TotalVentas_10 += Round(CDbl(lector_sesion.Item("importe_total")) - (CDbl(lector_sesion.Item("importe_total")) * CDbl(seleccion_impresion_Arqueos.desv.Text) / 100), 2)
                    End If

                Case 10
                    If (seleccion_impresion_Arqueos.desv.Text = "0" Or seleccion_impresion_Arqueos.desv.Text = "") Then
                        TotalVentas_11 += CDbl(lector_sesion.Item("importe_total"))
                    Else
                        TotalVentas_11 += Round(CDbl(lector_sesion.Item("importe_total")) - (CDbl(lector_sesion.Item("importe_total")) * CDbl(seleccion_impresion_Arqueos.desv.Text) / 100), 2)
                    End If

                Case 11
                    If (seleccion_impresion_Arqueos.desv.Text = "0" Or seleccion_impresion_Arqueos.desv.Text = "") Then
                        TotalVentas_12 += CDbl(lector_sesion.Item("importe_total"))
                    Else
                        TotalVentas_12 += Round(CDbl(lector_sesion.Item("importe_total")) - (CDbl(lector_sesion.Item("importe_total")) * CDbl(seleccion_impresion_Arqueos.desv.Text) / 100), 2)
                    End If

                Case 12
                    If (seleccion_impresion_Arqueos.desv.Text = "0" Or seleccion_impresion_Arqueos.desv.Text = "") Then
                        TotalVentas_13 += CDbl(lector_sesion.Item("importe_total"))
                    Else
                        TotalVentas_13 += Round(CDbl(lector_sesion.Item("importe_total")) - (CDbl(lector_sesion.Item("importe_total")) * CDbl(seleccion_impresion_Arqueos.desv.Text) / 100), 2)
                    End If

                Case 13
                    If (seleccion_impresion_Arqueos.desv.Text = "0" Or seleccion_impresion_Arqueos.desv.Text = "") Then
                        TotalVentas_14 += CDbl(lector_sesion.Item("importe_total"))
                    Else
                        TotalVentas_14 += Round(CDbl(lector_sesion.Item("importe_total")) - (CDbl(lector_sesion.Item("importe_total")) * CDbl(seleccion_impresion_Arqueos.desv.Text) / 100), 2)
                    End If

                Case 14
                    If (seleccion_impresion_Arqueos.desv.Text = "0" Or seleccion_impresion_Arqueos.desv.Text = "") Then
                        TotalVentas_15 += CDbl(lector_sesion.Item("importe_total"))
                    Else
                        TotalVentas_15 += Round(CDbl(lector_sesion.Item("importe_total")) - (CDbl(lector_sesion.Item("importe_total")) * CDbl(seleccion_impresion_Arqueos.desv.Text) / 100), 2)
                    End If

                Case 15
                    If (seleccion_impresion_Arqueos.desv.Text = "0" Or seleccion_impresion_Arqueos.desv.Text = "") Then
                        TotalVentas_16 += CDbl(lector_sesion.Item("importe_total"))
                    Else
                        TotalVentas_16 += Round(CDbl(lector_sesion.Item("importe_total")) - (CDbl(lector_sesion.Item("importe_total")) * CDbl(seleccion_impresion_Arqueos.desv.Text) / 100), 2)
                    End If

                Case 16
                    If (seleccion_impresion_Arqueos.desv.Text = "0" Or seleccion_impresion_Arqueos.desv.Text = "") Then
                        TotalVentas_17 += CDbl(lector_sesion.Item("importe_total"))
                    Else
                        TotalVentas_17 += Round(CDbl(lector_sesion.Item("importe_total")) - (CDbl(lector_sesion.Item("importe_total")) * CDbl(seleccion_impresion_Arqueos.desv.Text) / 100), 2)
                    End If

                Case 17
                    If (seleccion_impresion_Arqueos.desv.Text = "0" Or seleccion_impresion_Arqueos.desv.Text = "") Then
                        TotalVentas_18 += CDbl(lector_sesion.Item("importe_total"))
                    Else
                        TotalVentas_18 += Round(CDbl(lector_sesion.Item("importe_total")) - (CDbl(lector_sesion.Item("importe_total")) * CDbl(seleccion_impresion_Arqueos.desv.Text) / 100), 2)
                    End If

                Case 18
                    If (seleccion_impresion_Arqueos.desv.Text = "0" Or seleccion_impresion_Arqueos.desv.Text = "") Then
                        TotalVentas_19 += CDbl(lector_sesion.Item("importe_total"))
                    Else
                        TotalVentas_19 += Round(CDbl(lector_sesion.Item("importe_total")) - (CDbl(lector_sesion.Item("importe_total")) * CDbl(seleccion_impresion_Arqueos.desv.Text) / 100), 2)
                    End If

                Case 19
                    If (seleccion_impresion_Arqueos.desv.Text = "0" Or seleccion_impresion_Arqueos.desv.Text = "") Then
                        TotalVentas_20 += CDbl(lector_sesion.Item("importe_total"))
                    Else
                        TotalVentas_20 += Round(CDbl(lector_sesion.Item("importe_total")) - (CDbl(lector_sesion.Item("importe_total")) * CDbl(seleccion_impresion_Arqueos.desv.Text) / 100), 2)
                    End If

                Case 20
                    If (seleccion_impresion_Arqueos.desv.Text = "0" Or seleccion_impresion_Arqueos.desv.Text = "") Then
                        TotalVentas_21 += CDbl(lector_sesion.Item("importe_total"))
                    Else
                        TotalVentas_21 += Round(CDbl(lector_sesion.Item("importe_total")) - (CDbl(lector_sesion.Item("importe_total")) * CDbl(seleccion_impresion_Arqueos.desv.Text) / 100), 2)
                    End If

                Case 21
                    If (seleccion_impresion_Arqueos.desv.Text = "0" Or seleccion_impresion_Arqueos.desv.Text = "") Then
                        TotalVentas_22 += CDbl(lector_sesion.Item("importe_total"))
                    Else
                        TotalVentas_22 += Round(CDbl(lector_sesion.Item("importe_total")) - (CDbl(lector_sesion.Item("importe_total")) * CDbl(seleccion_impresion_Arqueos.desv.Text) / 100), 2)
                    End If

                Case 22
                    If (seleccion_impresion_Arqueos.desv.Text = "0" Or seleccion_impresion_Arqueos.desv.Text = "") Then
                        TotalVentas_23 += CDbl(lector_sesion.Item("importe_total"))
                    Else
                        TotalVentas_23 += Round(CDbl(lector_sesion.Item("importe_total")) - (CDbl(lector_sesion.Item("importe_total")) * CDbl(seleccion_impresion_Arqueos.desv.Text) / 100), 2)
                    End If
                ' Last hour of the day, stored in TotalVentas_24.
                Case 23
                    If (seleccion_impresion_Arqueos.desv.Text = "0" Or seleccion_impresion_Arqueos.desv.Text = "") Then
                        TotalVentas_24 += CDbl(lector_sesion.Item("importe_total"))
                    Else
                        TotalVentas_24 += Round(CDbl(lector_sesion.Item("importe_total")) - (CDbl(lector_sesion.Item("importe_total")) * CDbl(seleccion_impresion_Arqueos.desv.Text) / 100), 2)
                    End If


            End Select

        End While
        ' Closes the reader once all rows are consumed; it is skipped when the query failed and
        ' the reader is Nothing.
        If lector_sesion IsNot Nothing Then lector_sesion.Close()
        ' With CheckBox3 ticked on the selection form, the hourly lines are left out, but the
        ' grand total below is still computed from the buckets and printed.
        If seleccion_impresion_Arqueos.CheckBox3.Checked = True Then
        Else

            ' Blank gap of 15 units between the sales block and the first hourly line.
            alturatotal = alturatotal + 15

            ' Only buckets with a positive sum are printed, so hours with no sales, or with a net
            ' negative sum, take no space but still count in the grand total. CStr uses the
            ' current culture with no fixed number of decimals, so 12.5 prints as "12,5" in a
            ' comma-decimal culture.
            If TotalVentas_1 > 0.0 Then
                e.Graphics.DrawString("Tramo 00:00 a 00:59: " + CStr(TotalVentas_1), font_letragrande, Brushes.Black, 10, alturatotal)
                alturatotal = alturatotal + 15
            Else
            End If

            ' Same pattern for each remaining hour: print when positive, then move down 15 units.
            If TotalVentas_2 > 0 Then
                e.Graphics.DrawString("Tramo 01:00 a 01:59: " + CStr(TotalVentas_2), font_letragrande, Brushes.Black, 10, alturatotal)
                alturatotal = alturatotal + 15
            Else
            End If

            If TotalVentas_3 > 0 Then
                e.Graphics.DrawString("Tramo 02:00 a 02:59: " + CStr(TotalVentas_3), font_letragrande, Brushes.Black, 10, alturatotal)
                alturatotal = alturatotal + 15
            Else
            End If

            If TotalVentas_4 > 0 Then
                e.Graphics.DrawString("Tramo 03:00 a 03:59: " + CStr(TotalVentas_4), font_letragrande, Brushes.Black, 10, alturatotal)
                alturatotal = alturatotal + 15
            Else
            End If

            If TotalVentas_5 > 0 Then
                e.Graphics.DrawString("Tramo 04:00 a 04:59: " + CStr(TotalVentas_5), font_letragrande, Brushes.Black, 10, alturatotal)
                alturatotal = alturatotal + 15
            Else
            End If

            If TotalVentas_6 > 0 Then
                e.Graphics.DrawString("Tramo 05:00 a 05:59: " + CStr(TotalVentas_6), font_letragrande, Brushes.Black, 10, alturatotal)
                alturatotal = alturatotal + 15
            Else
            End If

            If TotalVentas_7 > 0 Then
                e.Graphics.DrawString("Tramo 06:00 a 06:59: " + CStr(TotalVentas_7), font_letragrande, Brushes.Black, 10, alturatotal)
                alturatotal = alturatotal + 15
            Else
            End If

            If TotalVentas_8 > 0 Then
                e.Graphics.DrawString("Tramo 07:00 a 07:59: " + CStr(TotalVentas_8), font_letragrande, Brushes.Black, 10, alturatotal)
                alturatotal = alturatotal + 15
            Else
            End If

            If TotalVentas_9 > 0 Then
                e.Graphics.DrawString("Tramo 08:00 a 08:59: " + CStr(TotalVentas_9), font_letragrande, Brushes.Black, 10, alturatotal)
                alturatotal = alturatotal + 15
            Else
            End If

            If TotalVentas_10 > 0 Then
                e.Graphics.DrawString("Tramo 09:00 a 09:59: " + CStr(TotalVentas_10), font_letragrande, Brushes.Black, 10, alturatotal)
                alturatotal = alturatotal + 15
            Else
            End If

            If TotalVentas_11 > 0 Then
                e.Graphics.DrawString("Tramo 10:00 a 10:59: " + CStr(TotalVentas_11), font_letragrande, Brushes.Black, 10, alturatotal)
                alturatotal = alturatotal + 15
            Else
            End If

            If TotalVentas_12 > 0 Then
                e.Graphics.DrawString("Tramo 11:00 a 11:59: " + CStr(TotalVentas_12), font_letragrande, Brushes.Black, 10, alturatotal)
                alturatotal = alturatotal + 15
            Else
            End If

            If TotalVentas_13 > 0 Then
                e.Graphics.DrawString("Tramo 12:00 a 12:59: " + CStr(TotalVentas_13), font_letragrande, Brushes.Black, 10, alturatotal)
                alturatotal = alturatotal + 15
            Else
            End If

            If TotalVentas_14 > 0 Then
                e.Graphics.DrawString("Tramo 13:00 a 13:59: " + CStr(TotalVentas_14), font_letragrande, Brushes.Black, 10, alturatotal)
                alturatotal = alturatotal + 15
            Else
            End If

            If TotalVentas_15 > 0 Then
                e.Graphics.DrawString("Tramo 14:00 a 14:59: " + CStr(TotalVentas_15), font_letragrande, Brushes.Black, 10, alturatotal)
                alturatotal = alturatotal + 15
            Else
            End If

            If TotalVentas_16 > 0 Then
                e.Graphics.DrawString("Tramo 15:00 a 15:59: " + CStr(TotalVentas_16), font_letragrande, Brushes.Black, 10, alturatotal)
                alturatotal = alturatotal + 15
            Else
            End If

            If TotalVentas_17 > 0 Then
                e.Graphics.DrawString("Tramo 16:00 a 16:59: " + CStr(TotalVentas_17), font_letragrande, Brushes.Black, 10, alturatotal)
                alturatotal = alturatotal + 15
            Else
            End If

            If TotalVentas_18 > 0 Then
                e.Graphics.DrawString("Tramo 17:00 a 17:59: " + CStr(TotalVentas_18), font_letragrande, Brushes.Black, 10, alturatotal)
                alturatotal = alturatotal + 15
            Else
            End If

            If TotalVentas_19 > 0 Then
                e.Graphics.DrawString("Tramo 18:00 a 18:59: " + CStr(TotalVentas_19), font_letragrande, Brushes.Black, 10, alturatotal)
                alturatotal = alturatotal + 15
            Else
            End If

            If TotalVentas_20 > 0 Then
                e.Graphics.DrawString("Tramo 19:00 a 19:59: " + CStr(TotalVentas_20), font_letragrande, Brushes.Black, 10, alturatotal)
                alturatotal = alturatotal + 15
            Else
            End If

            If TotalVentas_21 > 0 Then
                e.Graphics.DrawString("Tramo 20:00 a 20:59: " + CStr(TotalVentas_21), font_letragrande, Brushes.Black, 10, alturatotal)
                alturatotal = alturatotal + 15
            Else
            End If

            If TotalVentas_22 > 0 Then
                e.Graphics.DrawString("Tramo 21:00 a 21:59: " + CStr(TotalVentas_22), font_letragrande, Brushes.Black, 10, alturatotal)
                alturatotal = alturatotal + 15
            Else
            End If

            If TotalVentas_23 > 0 Then
                e.Graphics.DrawString("Tramo 22:00 a 22:59: " + CStr(TotalVentas_23), font_letragrande, Brushes.Black, 10, alturatotal)
                alturatotal = alturatotal + 15
            Else
            End If

            ' Last hourly line, for 23:00 to 23:59.
            If TotalVentas_24 > 0 Then
                e.Graphics.DrawString("Tramo 23:00 a 23:59: " + CStr(TotalVentas_24), font_letragrande, Brushes.Black, 10, alturatotal)
                alturatotal = alturatotal + 15
            Else
            End If
        End If

        ' Gap of 15 units before the grand total, added whether or not hourly lines were printed.
        alturatotal = alturatotal + 15
        ' Grand total of all 24 buckets, each already reduced by desv when a deduction applies.
        Dim values_22 As Double = TotalVentas_1 + TotalVentas_2 + TotalVentas_3 + TotalVentas_4 + TotalVentas_5 + TotalVentas_6 + TotalVentas_7 + TotalVentas_8 + TotalVentas_9 + TotalVentas_10 + TotalVentas_11 + TotalVentas_12 + TotalVentas_13 + TotalVentas_14 + TotalVentas_15 + TotalVentas_16 + TotalVentas_17 + TotalVentas_18 + TotalVentas_19 + TotalVentas_20 + TotalVentas_21 + TotalVentas_22 + TotalVentas_23 + TotalVentas_24

        ' When Form1.reim_a_mano is set, the amount in Form1.totventas_a_mano replaces the
        ' computed total. The flag is then cleared, so the override is used for this one page only
        ' and the next print uses the bucket sum again.
        If Form1.reim_a_mano = True Then
            values_22 = Form1.totventas_a_mano
            Form1.reim_a_mano = False
        End If

        ' Grand-total label by language, with the same mapping as the header. The value is printed
        ' with CStr, not poner_ceros_importes.
        Select Case My.Settings.idioma

            Case "1"
                e.Graphics.DrawString("Total Tramos: " + CStr(values_22), font_letragrande, Brushes.Black, 10, alturatotal)

            Case "2"

                e.Graphics.DrawString("Montants Total intervalles de temps: " + CStr(values_22), font_letragrande, Brushes.Black, 10, alturatotal)

            Case "3"
                e.Graphics.DrawString("Total Segments" + CStr(values_22), font_letragrande, Brushes.Black, 10, alturatotal)

            Case Else

                e.Graphics.DrawString("Total Tramos: " + CStr(values_22), font_letragrande, Brushes.Black, 10, alturatotal)

        End Select

        ' Move down past the grand-total line.
        alturatotal = alturatotal + 15

        ' When nom_sum_cont_y_rec is "1", an extra line prints sum_cont_rec through
        ' poner_ceros_importes. desv is not applied to this value here, and the y position
        ' advances only when the line is printed.
        If My.Settings.nom_sum_cont_y_rec = "1" Then
            Select Case My.Settings.idioma

                Case "1"

                    e.Graphics.DrawString("Total Ventas ( Contado + Recargas ) = " & Form1.poner_ceros_importes(sum_cont_rec.Text), font_letragrande, Brushes.Black, 10, alturatotal)

                Case "2"

                    e.Graphics.DrawString("Total Ventes + Reloads: " & Form1.poner_ceros_importes(sum_cont_rec.Text), font_letragrande, Brushes.Black, 10, alturatotal)

                Case "3"

                    e.Graphics.DrawString("Total Sales + Reloads: " & Form1.poner_ceros_importes(sum_cont_rec.Text), font_letragrande, Brushes.Black, 10, alturatotal)

                Case Else

                    e.Graphics.DrawString("Total Ventas ( Contado + Recargas ) = " & Form1.poner_ceros_importes(sum_cont_rec.Text), font_letragrande, Brushes.Black, 10, alturatotal)

            End Select
            alturatotal = alturatotal + 15
        End If


        ' When usar_pirotecnia is "1", up to seven typed totals are printed (tmr and t_t1 to
        ' t_t6). Each has its label at x 10 and its value at x 180, and these rows are 10 units
        ' apart rather than 15.
        If My.Settings.usar_pirotecnia = "1" Then

            alturatotal = alturatotal + 10

            ' The test compares text, so only the exact strings "0,00" and "" are hidden; any
            ' other text, even a zero written another way, prints. The y position moves only for
            ' lines actually drawn.
            If (tmr.Text <> "0,00") And (tmr.Text <> "") Then
                e.Graphics.DrawString("Total M.R.=", font_letragrande, Brushes.Black, 10, alturatotal)
                e.Graphics.DrawString(tmr.Text, font_letragrande, Brushes.Black, 180, alturatotal)
                alturatotal = alturatotal + 10
            End If


            ' The same show-if-not-empty rule applies to each type total below; the values are
            ' printed as held, with no desv deduction.
            If (t_t1.Text <> "0,00") And (t_t1.Text <> "") Then
                e.Graphics.DrawString("Total Tipo 1.1 =", font_letragrande, Brushes.Black, 10, alturatotal)
                e.Graphics.DrawString(t_t1.Text, font_letragrande, Brushes.Black, 180, alturatotal)
                alturatotal = alturatotal + 10
            End If

            If (t_t2.Text <> "0,00") And (t_t2.Text <> "") Then
                e.Graphics.DrawString("Total Tipo 1.2 =", font_letragrande, Brushes.Black, 10, alturatotal)
                e.Graphics.DrawString(t_t2.Text, font_letragrande, Brushes.Black, 180, alturatotal)
                alturatotal = alturatotal + 10
            End If

            If (t_t3.Text <> "0,00") And (t_t3.Text <> "") Then
                e.Graphics.DrawString("Total Tipo 1.3 =", font_letragrande, Brushes.Black, 10, alturatotal)
                e.Graphics.DrawString(t_t3.Text, font_letragrande, Brushes.Black, 180, alturatotal)
                alturatotal = alturatotal + 10
            End If

            If (t_t4.Text <> "0,00") And (t_t4.Text <> "") Then
                e.Graphics.DrawString("Total Tipo 1.4 =", font_letragrande, Brushes.Black, 10, alturatotal)
                e.Graphics.DrawString(t_t4.Text, font_letragrande, Brushes.Black, 180, alturatotal)
                alturatotal = alturatotal + 10
            End If

            If (t_t5.Text <> "0,00") And (t_t5.Text <> "") Then
                e.Graphics.DrawString("Total Tipo 1.5 =", font_letragrande, Brushes.Black, 10, alturatotal)
                e.Graphics.DrawString(t_t5.Text, font_letragrande, Brushes.Black, 180, alturatotal)
                alturatotal = alturatotal + 10
            End If
            If (t_t6.Text <> "0,00") And (t_t6.Text <> "") Then
                e.Graphics.DrawString("Total Tipo 1.6 =", font_letragrande, Brushes.Black, 10, alturatotal)
                e.Graphics.DrawString(t_t6.Text, font_letragrande, Brushes.Black, 180, alturatotal)
                alturatotal = alturatotal + 10
            End If
        End If

        ' Footer begins 15 units below the last printed row. Its first line carries the program
        ' version from Form1.ver.Text.
        alturatotal = alturatotal + 15
        e.Graphics.DrawString("D-TPV v." + Form1.ver.Text, font_letragrande, Brushes.Black, 10, alturatotal)
        alturatotal = alturatotal + 10

        alturatotal = alturatotal + 10
        ' Second footer line, drawn at x 8 rather than 10.
        e.Graphics.DrawString("Velnenix Biometry  -www.velnenix.com", font_letragrande, Brushes.Black, 8, alturatotal)
        ' Adds 150 units of blank space. The 5pt dot drawn next sits at the bottom of that space,
        ' so the printed content extends that far below the footer.
        alturatotal = alturatotal + 150

        e.Graphics.DrawString(".", font_letraespecial, Brushes.Black, 10, alturatotal)
        alturatotal = alturatotal + 10
        ' The sheet is always one page. Anything whose y falls beyond the printable height, for
        ' example with many hourly lines and the type block together, is not carried onto a second
        ' page.
        e.HasMorePages = False
        ' Releases the three fonts created in this method. font_letragrande is the same object as
        ' font2, so it needs no separate Dispose.
        font2.Dispose()
        font_cabeceratitulada.Dispose()
        font_letraespecial.Dispose()
    End Sub

End Class
