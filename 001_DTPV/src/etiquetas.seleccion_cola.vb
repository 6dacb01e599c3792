Imports System.Drawing.Printing

''' <summary>
''' The label screen's own steps: pick articles (by family or search) or offers (between two dates),
''' keep a print queue (lista_impresion), and print the chosen articles with the layout the radio
''' buttons pick.
''' </summary>
Partial Public Class etiquetas

    ''' <summary>
    ''' My.Settings values are joined with "" so a missing setting becomes an empty string, and Val
    ''' of that gives 0.
    ''' </summary>
    Private Sub etiquetas_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        M_sup.Text = Val(My.Settings.m_sup & "")
        m_izq.Text = Val(My.Settings.m_izq & "")
        ' A stored spacing below 10 is replaced by 35. For example, a stored 4 gives 35, and a
        ' stored 40 stays 40.
        seo_entr_eti.Text = If(Val(My.Settings.seo_entr_eti & "") < 10, 35, Val(My.Settings.seo_entr_eti & ""))
        ' A TrackBar throws when Value is set outside Minimum..Maximum, so each saved value is
        ' clamped first. The text boxes keep the value before clamping.
        TrackBar1.Value = Math.Max(TrackBar1.Minimum, Math.Min(TrackBar1.Maximum, CInt(M_sup.Text)))
        TrackBar2.Value = Math.Max(TrackBar2.Minimum, Math.Min(TrackBar2.Maximum, CInt(m_izq.Text)))
        TrackBar3.Value = Math.Max(TrackBar3.Minimum, Math.Min(TrackBar3.Maximum, CInt(seo_entr_eti.Text)))
        Form1.llenar_familias_combo(ComboBox2)
        mostrar_cola()
    End Sub

    ''' <summary>Shows the print queue and how many labels it holds.</summary>
    Sub mostrar_cola()
        ' The LEFT JOIN keeps queue entries whose article no longer exists; those rows show an
        ' empty description.
        DataGrid1.DataSource = Form1.tabla_sql("SELECT l.id, l.id_art, a.descripcion FROM lista_impresion l LEFT JOIN articulos a ON a.id = l.id_art ORDER BY l.id")
        ' When AllowUserToAddRows is on, Rows.Count includes the blank new row. Three queued
        ' entries show as 4 rows, and the label gets 3.
        n_Eti.Text = DataGrid1.Rows.Count - If(DataGrid1.AllowUserToAddRows, 1, 0)
    End Sub

    Private Sub mostrar_articulos(ByVal sql As String, ParamArray parametros() As Object)
        ' Parameters are passed as name, value pairs, as in the handlers below.
        DataGrid5.DataSource = Form1.tabla_sql(sql, parametros)
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        ' Val reads the leading number of the selected family text. Text that does not start with
        ' a number gives 0.
        mostrar_articulos("SELECT id, descripcion, codigo_de_barras, pc1 FROM articulos WHERE familia = @f ORDER BY id", "@f", Val(ComboBox2.Text))
    End Sub

    Private Sub Button22_Click(sender As Object, e As EventArgs) Handles Button22.Click
        ' @c is used twice, so the search text matches the description anywhere, or the barcode or
        ' reference exactly.
        mostrar_articulos("SELECT id, descripcion, codigo_de_barras, pc1 FROM articulos WHERE descripcion LIKE @q OR codigo_de_barras = @c OR referencia = @c ORDER BY id", "@q", "%" & que.Text & "%", "@c", que.Text)
    End Sub

    Private Sub DataGrid5_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGrid5.CellClick
        ' A header click arrives with RowIndex -1 and has no row to read.
        If e.RowIndex < 0 Then Exit Sub
        id_Art_para_Añadir.Text = Convert.ToString(DataGrid5.Rows(e.RowIndex).Cells(0).Value)
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        ' The whole queue is emptied at once, with no confirmation.
        Form1.tabla_sql("DELETE FROM lista_impresion")
        mostrar_cola()
    End Sub

    ''' <summary>Ids of the grid's rows (all, or the selected ones) from its column col.</summary>
    Private Function ids_de(ByVal grid As DataGridView, ByVal todas As Boolean, ByVal col As String) As List(Of DataGridViewRow)
        Dim filas As New List(Of DataGridViewRow)
        For Each f As DataGridViewRow In grid.Rows
            ' The blank new row is never included. The current row counts even when it is not
            ' selected, so a single clicked article prints without an explicit selection.
            If Not f.IsNewRow AndAlso (todas OrElse f.Selected OrElse (grid.CurrentRow Is f)) Then filas.Add(f)
        Next
        Return filas
    End Function

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' With CheckBox2 checked, every listed article is printed instead of only the selected
        ' ones.
        Dim filas = ids_de(DataGrid5, CheckBox2.Checked, "id")
        imprimir(filas.Select(Function(f) Convert.ToString(f.Cells("id").Value)).ToList, Nothing, Nothing, Nothing)
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        ' Ordering by the queue id prints the labels in the order they were added.
        Dim t = Form1.tabla_sql("SELECT id_art FROM lista_impresion ORDER BY id")
        imprimir(t.Rows.Cast(Of DataRow).Select(Function(r) Convert.ToString(r(0))).ToList, Nothing, Nothing, Nothing)
    End Sub

    Private Sub fechalistados1_Click(sender As Object, e As EventArgs) Handles fechalistados1.Click
        MC1.Visible = True
    End Sub

    Private Sub fechalistados2_Click(sender As Object, e As EventArgs) Handles fechalistados2.Click
        MC2.Visible = True
    End Sub

    Private Sub MC1_DateChanged(sender As Object, e As DateRangeEventArgs) Handles MC1.DateChanged
        fechalistados1.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub

    Private Sub MC2_DateChanged(sender As Object, e As DateRangeEventArgs) Handles MC2.DateChanged
        fechalistados2.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub

    Private Sub MC1_LostFocus(sender As Object, e As EventArgs) Handles MC1.LostFocus
        MC1.Visible = False
    End Sub

    Private Sub MC2_LostFocus(sender As Object, e As EventArgs) Handles MC2.LostFocus
        MC2.Visible = False
    End Sub

    ''' <summary>The offers in force at some day between the two dates.</summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' A blank or invalid date opens that end of the range to the earliest or latest date.
        Dim desde = If(IsDate(fechalistados1.Text), CDate(fechalistados1.Text), Date.MinValue.Date)
        Dim hasta = If(IsDate(fechalistados2.Text), CDate(fechalistados2.Text), Date.MaxValue.Date)
        ' An offer is listed when it overlaps the range. An offer from day 1 to day 10 appears for
        ' the range 5..20, because 10 >= 5 and 1 <= 20.
        DataGrid4.DataSource = Form1.tabla_sql("SELECT ID, ID_art, art, fecha_desde, fecha_hasta, precio_oferta_C FROM ofertas WHERE fecha_hasta >= @d AND fecha_desde <= @h ORDER BY ID", "@d", desde, "@h", hasta)
    End Sub

    ''' <summary>Prints the offers' articles with the offer price and dates.</summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim filas = ids_de(DataGrid4, CheckBox3.Checked, "ID_art")
        ' All four lists are built from the same rows, so index i in each list belongs to the same
        ' offer.
        imprimir(filas.Select(Function(f) Convert.ToString(f.Cells("ID_art").Value)).ToList,
                 filas.Select(Function(f) Convert.ToString(f.Cells("precio_oferta_C").Value)).ToList,
                 filas.Select(Function(f) Format(f.Cells("fecha_desde").Value, "dd/MM/yyyy")).ToList,
                 filas.Select(Function(f) Format(f.Cells("fecha_hasta").Value, "dd/MM/yyyy")).ToList)
    End Sub

    ''' <summary>
    ''' Prints one label for each article id, with the layout of the checked radio button. Offer
    ''' prices and dates go with each id when printing offers.
    ''' </summary>
    Sub imprimir(ByVal ids As List(Of String), ByVal precios As List(Of String), ByVal desde As List(Of String), ByVal hasta As List(Of String))
        ' An empty list shows a message and starts no print job.
        If ids.Count = 0 Then
            MsgBox("Seleccione los Articulos a Imprimir")
            Exit Sub
        End If
        Dim n = ids.Count
        ' ReDim valor(n) makes n+1 slots, so the last slot stays Nothing, and the page handlers
        ' stop there. With 3 ids, valor(0..2) hold ids and valor(3) is Nothing.
        ReDim valor(n) : ReDim valor_P_o(n) : ReDim valor_f_d(n) : ReDim valor_f_h(n)
        For i As Integer = 0 To n - 1
            valor(i) = ids(i)
            ' In a single-line If, every statement after Then is conditional, so all three are
            ' skipped for plain article prints. valor_P_o then stays Nothing and the handlers use
            ' pc1. desde and hasta need at least as many items as ids.
            If precios IsNot Nothing Then valor_P_o(i) = precios(i) : valor_f_d(i) = desde(i) : valor_f_h(i) = hasta(i)
        Next
        ' id_valor is the cursor shared by every page handler, so it must restart at 0 before each
        ' job.
        id_valor = 0
        Dim prt As New PrintDocument
        ' The first checked button in this order picks the layout. If none is checked,
        ' prt_PrintPage is used.
        If RadioButton2.Checked Then
            AddHandler prt.PrintPage, AddressOf prt_PrintPage65
        ElseIf RadioButton6.Checked Then
            AddHandler prt.PrintPage, AddressOf prt_PrintPage56
        ElseIf RadioButton3.Checked Then
            AddHandler prt.PrintPage, AddressOf prt_PrintPage6jar
        ElseIf RadioButton4.Checked Then
            AddHandler prt.PrintPage, AddressOf prt_PrintPage39x20
        ElseIf RadioButton5.Checked Then
            AddHandler prt.PrintPage, AddressOf prt_PrintPage60x40
        Else
            AddHandler prt.PrintPage, AddressOf prt_PrintPage
        End If
        ' Print keeps raising PrintPage for as long as the handler sets HasMorePages to True.
        prt.Print()
    End Sub
End Class
