Imports System.Drawing.Printing
''' <summary>
''' The voucher the promotion by amount (promo_importe) gives away: saved in vales and printed.
''' </summary>
Public Class Vale_x_importe

    ''' <summary>
    ''' The voucher row is stored before printing, with usado and anulado both '0'. Form1.tabla_sql
    ''' gets the SQL text followed by name, value pairs for its parameters.
    ''' </summary>
    Sub generar_Vale_x_importe()
        Form1.tabla_sql("INSERT INTO vales (n_vale,local,tpv,sesion,vendedor,cliente,fecha,importe_total,usado,anulado) VALUES (@n,@l,@t,@s,@v,@c,@f,@i,'0','0')", "@n", n_vale.Text, "@l", tpv.Nlocal.Text, "@t", tpv.Ntpv.Text, "@s", tpv.Nsesion.Text, "@v", tpv.codcam.Text, "@c", tpv.codcli.Text, "@f", fechalistados2.Text, "@i", importe_vale.Text)
        Dim pd As New PrintDocument()
        ' No PrinterName is set, so the new PrintDocument prints to the default printer.
        ' HasMorePages is never set, so one page prints.
        AddHandler pd.PrintPage, AddressOf prt_PrintPage
        pd.Print()
    End Sub

    Private Sub prt_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        Dim f As New Font("Arial", 10, FontStyle.Bold)
        e.Graphics.DrawString("VALE Nº " & n_vale.Text, f, Brushes.Black, 10, 20)
        ' The amount goes through Form1.poner_ceros_importes and is followed by the currency
        ' symbol text from Form1.
        e.Graphics.DrawString("Importe: " & Form1.poner_ceros_importes(importe_vale.Text) & " " & Form1.simbolo_moneda.Text, f, Brushes.Black, 10, 45)
        e.Graphics.DrawString("Válido hasta: " & fechalistados2.Text, f, Brushes.Black, 10, 70)
    End Sub
End Class
