''' <summary>
''' List of payment methods; the chosen one goes to tpv.formapago.
''' </summary>
Public Class esc_f_pago

    ''' <summary>
    ''' Also runs on VisibleChanged, so the list is read again from formas_de_pago each time the
    ''' form appears.
    ''' </summary>
    Private Sub esc_f_pago_Load(sender As Object, e As EventArgs) Handles Me.Load, Me.VisibleChanged
        If Not Visible Then Exit Sub
        ListBox1.Items.Clear()
        For Each r As DataRow In Form1.tabla_sql("SELECT descripcion FROM formas_de_pago ORDER BY id").Rows
            ListBox1.Items.Add(r(0).ToString)
        Next
        ' An empty table leaves SelectedIndex at -1, so Button1 then does nothing.
        If ListBox1.Items.Count > 0 Then ListBox1.SelectedIndex = 0
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click, ListBox1.DoubleClick
        If ListBox1.SelectedIndex < 0 Then Exit Sub
        tpv.formapago.Text = ListBox1.Text
        Hide() : DialogResult = DialogResult.OK
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Also returns OK, but leaves tpv.formapago unchanged.
        Hide() : DialogResult = DialogResult.OK
    End Sub
End Class
