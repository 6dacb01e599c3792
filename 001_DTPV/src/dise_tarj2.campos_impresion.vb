Partial Public Class dise_tarj2
    ' Card field -> (visibility menu item, font combo, size combo, My.Settings key)
    Private Function campos() As Object()()
        ' Each entry holds the card field, its visibility menu item, its font-name combo, its size
        ' combo, then the key suffix twice: index 4 builds the visibility and font keys, index 5
        ' the position keys. The array is rebuilt on every call, so each loop in both partials
        ' walks the controls' current state.
        Return New Object()() {
            New Object() {Nombre, ToolStripMenuItem2, ToolStripComboBox2, ToolStripComboBox1, "nom", "nom"},
            New Object() {Apellidos, ToolStripMenuItem1, ToolStripComboBox3, ToolStripComboBox4, "apell", "apell"},
            New Object() {id_cliente, ToolStripMenuItem3, ToolStripComboBox5, ToolStripComboBox6, "id_cli", "id_cli"},
            New Object() {n_socio, ToolStripMenuItem4, ToolStripComboBox7, ToolStripComboBox8, "n_soc", "n_soc"},
            New Object() {f_alta, ToolStripMenuItem5, ToolStripComboBox9, ToolStripComboBox10, "f_alta", "f_alta"},
            New Object() {email, ToolStripMenuItem6, ToolStripComboBox11, ToolStripComboBox12, "email", "email"},
            New Object() {telefono, ToolStripMenuItem15, ToolStripComboBox13, ToolStripComboBox14, "tele", "tele"},
            New Object() {t_cliente, ToolStripMenuItem8, ToolStripComboBox15, ToolStripComboBox16, "t_cli", "t_cli"},
            New Object() {empresa, ToolStripMenuItem23, ToolStripComboBox17, ToolStripComboBox18, "empre", "empre"},
            New Object() {establecimiento, ToolStripMenuItem10, ToolStripComboBox19, ToolStripComboBox20, "esta", "esta"}}
    End Function

    Private Sub poner_ajuste(ByVal clave As String, ByVal valor As Object)
        ' Convert.ChangeType turns the value into the setting's declared type before storing it,
        ' so one helper can save Booleans, Singles and Strings alike; the key must name an
        ' existing setting.
        My.Settings(clave) = Convert.ChangeType(valor, My.Settings.Properties(clave).PropertyType)
    End Sub

    Private Sub visibilidad_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click, ToolStripMenuItem3.Click, ToolStripMenuItem4.Click, ToolStripMenuItem5.Click, ToolStripMenuItem6.Click, ToolStripMenuItem15.Click, ToolStripMenuItem8.Click, ToolStripMenuItem23.Click, ToolStripMenuItem10.Click
        For Each c As Object() In campos()
            If c(1) Is sender Then
                ' Only the entry whose menu item raised the click changes: the tick is flipped and
                ' the field's visibility follows it.
                c(1).Checked = Not c(1).Checked
                c(0).Visible = c(1).Checked
                ' For the Apellidos entry this writes "visi_apell", the same flag
                ' cargar_posiciones reads back.
                poner_ajuste("visi_" & c(4), c(1).Checked)
            End If
        Next
        My.Settings.Save()
    End Sub

    Private Sub fuente_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged, ToolStripComboBox2.SelectedIndexChanged, ToolStripComboBox3.SelectedIndexChanged, ToolStripComboBox4.SelectedIndexChanged, ToolStripComboBox5.SelectedIndexChanged, ToolStripComboBox6.SelectedIndexChanged, ToolStripComboBox7.SelectedIndexChanged, ToolStripComboBox8.SelectedIndexChanged, ToolStripComboBox9.SelectedIndexChanged, ToolStripComboBox10.SelectedIndexChanged, ToolStripComboBox11.SelectedIndexChanged, ToolStripComboBox12.SelectedIndexChanged, ToolStripComboBox13.SelectedIndexChanged, ToolStripComboBox14.SelectedIndexChanged, ToolStripComboBox15.SelectedIndexChanged, ToolStripComboBox16.SelectedIndexChanged, ToolStripComboBox17.SelectedIndexChanged, ToolStripComboBox18.SelectedIndexChanged, ToolStripComboBox19.SelectedIndexChanged, ToolStripComboBox20.SelectedIndexChanged
        ' The designer's combo texts raise this while the form is built: nothing is chosen then.
        If Not Created Then Exit Sub
        For Each c As Object() In campos()
            If c(2) Is sender Or c(3) Is sender Then
                Dim ctl As Control = c(0)
                Dim nombre_f As String = If(c(2).Text <> "", c(2).Text, ctl.Font.Name)
                ' The size is used only when the text is numeric and above zero; AndAlso keeps
                ' CSng from running on text like "abc". So "0" or "abc" leaves a 12-point field at
                ' 12.
                Dim tam As Single = If(IsNumeric(c(3).Text) AndAlso CSng(c(3).Text) > 0, CSng(c(3).Text), ctl.Font.Size)
                ctl.Font = New Font(nombre_f, tam)
                ' For the "nom" entry this stores "t_fuen_nom" and "tama_fuen_nom", the keys
                ' cargar_posiciones rebuilds the font from.
                poner_ajuste("t_fuen_" & c(4), nombre_f)
                poner_ajuste("tama_fuen_" & c(4), tam)
                My.Settings.Save()
            End If
        Next
    End Sub

    Private Sub combo_Click(sender As Object, e As EventArgs) Handles ToolStripComboBox1.Click, ToolStripComboBox2.Click, ToolStripComboBox7.Click, ToolStripComboBox9.Click, ToolStripComboBox10.Click, ToolStripComboBox11.Click, ToolStripComboBox12.Click, ToolStripComboBox13.Click, ToolStripComboBox14.Click, ToolStripComboBox15.Click, ToolStripComboBox16.Click, ToolStripComboBox17.Click, ToolStripComboBox18.Click, ToolStripComboBox19.Click, ToolStripComboBox20.Click
    End Sub

    Private Sub ToolStripComboBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ToolStripComboBox1.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub Nombre_Move(sender As Object, e As EventArgs) Handles Nombre.Move
        coord.Text = "(" & Nombre.Left & "," & Nombre.Top & ")"
    End Sub

    ' Guardar Posiciones: keeps each field's position in the settings.
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        For Each c As Object() In campos()
            ' For the "nom" entry this writes "nom_x" and "nom_y" as text, the form
            ' cargar_posiciones compares against "" and parses with Int.
            poner_ajuste(c(5) & "_x", CStr(c(0).Left))
            poner_ajuste(c(5) & "_y", CStr(c(0).Top))
        Next
        ' The barcode picture has no entry in campos, so its position is stored separately.
        My.Settings.c_b_ns_x = CStr(Codigo_barras_n_socio.Left)
        My.Settings.c_b_ns_y = CStr(Codigo_barras_n_socio.Top)
        My.Settings.Save()
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        ' Hiding keeps the form and its controls alive, so imprimir_tarjeta can still read their
        ' positions and fonts.
        Me.Hide()
    End Sub

    ' Imprimir Prueba: the card with the fields' sample texts.
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        ' An empty id skips the database lookup, so each field prints its own sample text.
        imprimir_tarjeta("")
    End Sub

    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        Dim pd As New PrintDialog
        If pd.ShowDialog() = DialogResult.OK Then
            ' This setting decides which printer imprimir_tarjeta sends the card to.
            My.Settings.impresora = pd.PrinterSettings.PrinterName
            My.Settings.Save()
            impre.Text = My.Settings.impresora
        End If
    End Sub

    ''' <summary>
    ''' Filled by imprimir_tarjeta before Print and read by tarjeta_PrintPage, so it must hold one
    ''' text per field before a page is drawn.
    ''' </summary>
    Private datos_tarjeta As New Dictionary(Of Control, String)

    ' Prints the card of client id, with the company (Datos de Empresa) and this shop, or with no id a
    ' test card of the fields' sample texts, in the current layout.
    Public Sub imprimir_tarjeta(ByVal id As String)
        datos_tarjeta.Clear()
        For Each c As Object() In campos()
            ' Every field starts with its own text, so the key exists for each control even when
            ' no client is loaded.
            datos_tarjeta(c(0)) = c(0).Text
        Next
        If id <> "" Then
            ' Val turns the id text into a number, so "12abc" looks up client 12. The LEFT JOIN
            ' plus IFNULL still return a client with no type, giving an empty type text.
            Dim dt As DataTable = Form1.tabla_sql("SELECT c.*, IFNULL(t.descripcion,'') AS tipo, (SELECT empresa FROM empresa WHERE id = 1) AS n_empresa FROM clientes c LEFT JOIN tipo_cliente t ON t.id = c.tipo_cliente WHERE c.id = @id", "@id", Val(id))
            ' An unknown client prints nothing and shows no message.
            If dt.Rows.Count = 0 Then Exit Sub
            Dim r As DataRow = dt.Rows(0)
            datos_tarjeta(Nombre) = r("nombre").ToString
            datos_tarjeta(Apellidos) = r("apellidos").ToString
            datos_tarjeta(id_cliente) = r("id").ToString
            datos_tarjeta(n_socio) = r("N_Tarjeta").ToString
            ' The registration date prints as two-digit day and month and a four-digit year.
            datos_tarjeta(f_alta) = Format(r("fechaalta"), "dd/MM/yyyy")
            datos_tarjeta(email) = r("email").ToString
            datos_tarjeta(telefono) = r("telefono").ToString
            datos_tarjeta(t_cliente) = r("tipo").ToString
            datos_tarjeta(empresa) = r("n_empresa").ToString
            datos_tarjeta(establecimiento) = Form1.Local.Text
        End If
        Dim prt As New Printing.PrintDocument()
        ' An empty printer name or "Ninguna" leaves the system's default printer.
        If My.Settings.impresora <> "" And My.Settings.impresora <> "Ninguna" Then prt.PrinterSettings.PrinterName = My.Settings.impresora
        AddHandler prt.PrintPage, AddressOf tarjeta_PrintPage
        Try
            ' A printing failure, such as an unreachable printer, is shown as a message instead of
            ' being raised.
            prt.Print()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Each field is drawn at its form Left and Top, used unchanged as page coordinates, with its
    ''' own font.
    ''' </summary>
    Private Sub tarjeta_PrintPage(sender As Object, e As Printing.PrintPageEventArgs)
        For Each c As Object() In campos()
            Dim ctl As Control = c(0)
            ' The menu check follows the field's visibility even while the window is hidden.
            If CType(c(1), ToolStripMenuItem).Checked Then e.Graphics.DrawString(datos_tarjeta(ctl), ctl.Font, Brushes.Black, ctl.Left, ctl.Top)
        Next
        ' The member number's barcode where its picture sits: one unit per module, odd digits are bars.
        If CodigoDeBarrasDelNºDeSocioToolStripMenuItem.Checked Then
            ' Each character of the returned string is read as a width digit. For example "2113"
            ' draws a bar two units wide, a one-unit gap, a one-unit bar, then a three-unit gap.
            Dim barras As String = New BarCode128().Barras(datos_tarjeta(n_socio))
            Dim x As Single = Codigo_barras_n_socio.Left
            For i As Integer = 1 To Len(barras)
                For j As Integer = 1 To Val(Mid(barras, i, 1))
                    ' Only odd positions draw; even ones just advance x, leaving a gap as tall as
                    ' the picture.
                    If i Mod 2 = 1 Then e.Graphics.DrawLine(Pens.Black, x, Codigo_barras_n_socio.Top, x, Codigo_barras_n_socio.Bottom)
                    x += 1
                Next
            Next
        End If
        ' The card always fits on a single page.
        e.HasMorePages = False
    End Sub

    ' Loads the layout chosen in "disenos" (saved by Form1.nuevODISENO2 / guardardiseno2).
    Private Sub CargarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CargarToolStripMenuItem.Click
        If disenos.Text = "" Then Exit Sub
        ' Val reads the leading number of the chosen text, so "12abc" loads layout 12.
        Dim id As Integer = Val(disenos.Text)
        Dim dt As DataTable = Form1.tabla_sql("SELECT nombre, datos FROM disenos_tarjeta WHERE id = @id", "@id", id)
        If dt.Rows.Count = 0 Then Exit Sub
        ' The stored layout has one control per line, as name;x;y;visible;font;size.
        For Each linea As String In dt.Rows(0)("datos").ToString.Split(vbLf)
            Dim p() As String = linea.Split(";")
            ' Lines with fewer than six parts are ignored rather than failing the load.
            If p.Length < 6 Then Continue For
            ' Find searches nested controls too; a name with no matching control is skipped.
            Dim ctl As Control = Me.Controls.Find(p(0), True).FirstOrDefault
            If ctl Is Nothing Then Continue For
            ctl.Location = New Point(Val(p(1)), Val(p(2)))
            ' Only "1" shows the control; any other value hides it.
            ctl.Visible = p(3) = "1"
            ctl.Font = New Font(p(4), CSng(Val(p(5))))
        Next
        id_d_t.Text = id
        n_d_t.Text = dt.Rows(0)("nombre").ToString
        ' The loaded layout's id and name are kept so cargar_posiciones shows them again on the
        ' next load.
        My.Settings.id_d_t = id_d_t.Text
        My.Settings.n_d_T = n_d_t.Text
        My.Settings.Save()
    End Sub
End Class
