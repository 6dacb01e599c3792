' Saves changes to the article whose code is in cod, then clears the entry controls for the next
' edit. The handler first normalizes text boxes in place. Empty ps and pc boxes get "0", and the
' ps, pc, tps, tpc, cps and cpc boxes are cut to nine characters. It then passes the code, a file
' path and a "Si"/"No" flag to Form1.Modificar_articulo_cb. The reset only starts after that call
' returns, so the boxes hold their normalized values while the save runs.
Partial Public Class mod_Art_cod_bar
    Inherits System.Windows.Forms.Form

    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click
        ' Only the ps and pc boxes get a "0" default. Blank tps, tpc, cps and cpc boxes stay
        ' empty, and the cut below leaves them empty because Len of an empty string is 0.
        If ps1.Text = "" Then ps1.Text = "0"
        If ps2.Text = "" Then ps2.Text = "0"
        If ps3.Text = "" Then ps3.Text = "0"
        If ps4.Text = "" Then ps4.Text = "0"
        If ps5.Text = "" Then ps5.Text = "0"
        If ps6.Text = "" Then ps6.Text = "0"
        If ps7.Text = "" Then ps7.Text = "0"
        If ps8.Text = "" Then ps8.Text = "0"
        If ps9.Text = "" Then ps9.Text = "0"
        If pc1.Text = "" Then pc1.Text = "0"
        If pc2.Text = "" Then pc2.Text = "0"
        If pc3.Text = "" Then pc3.Text = "0"
        If pc4.Text = "" Then pc4.Text = "0"
        If pc5.Text = "" Then pc5.Text = "0"
        If pc6.Text = "" Then pc6.Text = "0"
        If pc7.Text = "" Then pc7.Text = "0"
        If pc8.Text = "" Then pc8.Text = "0"
        If pc9.Text = "" Then pc9.Text = "0"

        ' Mid(text, 1, 9) keeps the first nine characters, so "1234567890" becomes "123456789",
        ' while text of nine or fewer characters is unchanged. The cut runs after the defaults, so
        ' a filled-in "0" is never altered.
        If Len(ps1.Text) > 9 Then ps1.Text = Mid(ps1.Text, 1, 9)
        If Len(ps2.Text) > 9 Then ps2.Text = Mid(ps2.Text, 1, 9)
        If Len(ps3.Text) > 9 Then ps3.Text = Mid(ps3.Text, 1, 9)
        If Len(ps4.Text) > 9 Then ps4.Text = Mid(ps4.Text, 1, 9)
        If Len(ps5.Text) > 9 Then ps5.Text = Mid(ps5.Text, 1, 9)
        If Len(ps6.Text) > 9 Then ps6.Text = Mid(ps6.Text, 1, 9)
        If Len(ps7.Text) > 9 Then ps7.Text = Mid(ps7.Text, 1, 9)
        If Len(ps8.Text) > 9 Then ps8.Text = Mid(ps8.Text, 1, 9)
        If Len(ps9.Text) > 9 Then ps9.Text = Mid(ps9.Text, 1, 9)
        If Len(pc1.Text) > 9 Then pc1.Text = Mid(pc1.Text, 1, 9)
        If Len(pc2.Text) > 9 Then pc2.Text = Mid(pc2.Text, 1, 9)
        If Len(pc3.Text) > 9 Then pc3.Text = Mid(pc3.Text, 1, 9)
        If Len(pc4.Text) > 9 Then pc4.Text = Mid(pc4.Text, 1, 9)
        If Len(pc5.Text) > 9 Then pc5.Text = Mid(pc5.Text, 1, 9)
        If Len(pc6.Text) > 9 Then pc6.Text = Mid(pc6.Text, 1, 9)
        If Len(pc7.Text) > 9 Then pc7.Text = Mid(pc7.Text, 1, 9)
        If Len(pc8.Text) > 9 Then pc8.Text = Mid(pc8.Text, 1, 9)
        If Len(pc9.Text) > 9 Then pc9.Text = Mid(pc9.Text, 1, 9)
        If Len(tps1.Text) > 9 Then tps1.Text = Mid(tps1.Text, 1, 9)
        If Len(tps2.Text) > 9 Then tps2.Text = Mid(tps2.Text, 1, 9)
        If Len(tps3.Text) > 9 Then tps3.Text = Mid(tps3.Text, 1, 9)
        If Len(tps4.Text) > 9 Then tps4.Text = Mid(tps4.Text, 1, 9)
        If Len(tps5.Text) > 9 Then tps5.Text = Mid(tps5.Text, 1, 9)
        If Len(tps6.Text) > 9 Then tps6.Text = Mid(tps6.Text, 1, 9)
        If Len(tps7.Text) > 9 Then tps7.Text = Mid(tps7.Text, 1, 9)
        If Len(tps8.Text) > 9 Then tps8.Text = Mid(tps8.Text, 1, 9)
        If Len(tps9.Text) > 9 Then tps9.Text = Mid(tps9.Text, 1, 9)
        If Len(tpc1.Text) > 9 Then tpc1.Text = Mid(tpc1.Text, 1, 9)
        If Len(tpc2.Text) > 9 Then tpc2.Text = Mid(tpc2.Text, 1, 9)
        If Len(tpc3.Text) > 9 Then tpc3.Text = Mid(tpc3.Text, 1, 9)
        If Len(tpc4.Text) > 9 Then tpc4.Text = Mid(tpc4.Text, 1, 9)
        If Len(tpc5.Text) > 9 Then tpc5.Text = Mid(tpc5.Text, 1, 9)
        If Len(tpc6.Text) > 9 Then tpc6.Text = Mid(tpc6.Text, 1, 9)
        If Len(tpc7.Text) > 9 Then tpc7.Text = Mid(tpc7.Text, 1, 9)
        If Len(tpc8.Text) > 9 Then tpc8.Text = Mid(tpc8.Text, 1, 9)
        If Len(tpc9.Text) > 9 Then tpc9.Text = Mid(tpc9.Text, 1, 9)
        If Len(cps1.Text) > 9 Then cps1.Text = Mid(cps1.Text, 1, 9)
        If Len(cps2.Text) > 9 Then cps2.Text = Mid(cps2.Text, 1, 9)
        If Len(cps3.Text) > 9 Then cps3.Text = Mid(cps3.Text, 1, 9)
        If Len(cps4.Text) > 9 Then cps4.Text = Mid(cps4.Text, 1, 9)
        If Len(cps5.Text) > 9 Then cps5.Text = Mid(cps5.Text, 1, 9)
        If Len(cps6.Text) > 9 Then cps6.Text = Mid(cps6.Text, 1, 9)
        If Len(cps7.Text) > 9 Then cps7.Text = Mid(cps7.Text, 1, 9)
        If Len(cps8.Text) > 9 Then cps8.Text = Mid(cps8.Text, 1, 9)
        If Len(cps9.Text) > 9 Then cps9.Text = Mid(cps9.Text, 1, 9)
        If Len(cpc1.Text) > 9 Then cpc1.Text = Mid(cpc1.Text, 1, 9)
        If Len(cpc2.Text) > 9 Then cpc2.Text = Mid(cpc2.Text, 1, 9)
        If Len(cpc3.Text) > 9 Then cpc3.Text = Mid(cpc3.Text, 1, 9)
        If Len(cpc4.Text) > 9 Then cpc4.Text = Mid(cpc4.Text, 1, 9)
        If Len(cpc5.Text) > 9 Then cpc5.Text = Mid(cpc5.Text, 1, 9)
        If Len(cpc6.Text) > 9 Then cpc6.Text = Mid(cpc6.Text, 1, 9)
        If Len(cpc7.Text) > 9 Then cpc7.Text = Mid(cpc7.Text, 1, 9)
        If Len(cpc8.Text) > 9 Then cpc8.Text = Mid(cpc8.Text, 1, 9)
        If Len(cpc9.Text) > 9 Then cpc9.Text = Mid(cpc9.Text, 1, 9)

        ' An empty FileName means no file has been picked in OpenFileDialog1. In that case
        ' Label1's text is passed with the flag "No"; otherwise the picked file's path is passed
        ' with "Si".
        If OpenFileDialog1.FileName = "" Then
            ' CInt raises an InvalidCastException when cod holds text that is not a number, and
            ' then neither the save nor the reset below runs. A decimal value is rounded to an
            ' integer, for example "12.5" becomes 12 under banker's rounding.
            Form1.Modificar_articulo_cb(CInt(cod.Text), Label1.Text, "No")
        Else
            Form1.Modificar_articulo_cb(CInt(cod.Text), OpenFileDialog1.FileName, "Si")
        End If
        ' The cod box and the ps, pc, tps, tpc, cps and cpc boxes are not cleared here. They keep
        ' the values just saved, while the pos and pag pairs are emptied.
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
        rf1.Text = "-"
        medida.Text = "1"
        Unidades.Checked = True
        Fabricante.Text = ""
        ' Setting SelectedIndex to 0 requires each fam combo box to hold at least one item. An
        ' empty list raises ArgumentOutOfRangeException and stops the reset partway through.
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
    End Sub

End Class
