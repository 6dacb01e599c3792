Imports ExcelDataReader
Public Class Importar_desde_Excel
    ' The sheet read; columns in order: name, surnames, DNI, phone, email, address, card number.
    Private hoja As DataTable

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim f As New OpenFileDialog
        f.Filter = "Excel (*.xlsx;*.xls)|*.xlsx;*.xls"
        If f.ShowDialog() = DialogResult.OK Then
            archivo.Text = f.FileName
        End If
    End Sub

    ''' <summary>
    ''' Runs both when the path changes and when CheckBox1 toggles, rereading the whole file each
    ''' time so the header choice applies. The sheet and grid are cleared first, so a wrong path
    ''' leaves nothing stale to import.
    ''' </summary>
    Private Sub archivo_TextChanged(sender As Object, e As EventArgs) Handles archivo.TextChanged, CheckBox1.CheckedChanged
        hoja = Nothing
        DataGrid1.DataSource = Nothing
        If Not IO.File.Exists(archivo.Text) Then Exit Sub
        hoja = New DataTable
        Using st As IO.Stream = IO.File.Open(archivo.Text, IO.FileMode.Open, IO.FileAccess.Read)
            Using rd As IExcelDataReader = ExcelReaderFactory.CreateReader(st)
                Dim primera As Boolean = True
                While rd.Read()
                    ' Rows can have different field counts, so columns grow to the widest row read
                    ' so far; a first row of 3 fields and a later one of 5 add Columna4 and
                    ' Columna5.
                    While hoja.Columns.Count < rd.FieldCount
                        hoja.Columns.Add("Columna" & (hoja.Columns.Count + 1))
                    End While
                    Dim fila(rd.FieldCount - 1) As Object
                    For i As Integer = 0 To rd.FieldCount - 1
                        ' Null cells become "", so every cell holds a string.
                        fila(i) = If(rd.GetValue(i), "").ToString
                    Next
                    ' With CheckBox1 checked, the first row names the columns instead of becoming
                    ' data. A blank header text, or one already used as a column name, keeps its
                    ' ColumnaN name.
                    If primera And CheckBox1.Checked Then
                        For i As Integer = 0 To rd.FieldCount - 1
                            If fila(i) <> "" And Not hoja.Columns.Contains(fila(i)) Then hoja.Columns(i).ColumnName = fila(i)
                        Next
                    Else
                        hoja.Rows.Add(fila)
                    End If
                    primera = False
                End While
            End Using
        End Using
        DataGrid1.DataSource = hoja
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If hoja Is Nothing Then
            MsgBox("Seleccione el archivo a importar")
            Exit Sub
        End If
        Dim n, omitidos As Integer
        For Each r As DataRow In hoja.Rows
            Dim c(6) As String
            For i As Integer = 0 To 6
                ' Columns are taken by position, not by header name. Missing columns and short
                ' rows (their unfilled cells are DBNull) read as "".
                If i < hoja.Columns.Count Then c(i) = r(i).ToString.Trim Else c(i) = ""
            Next
            ' A row with no name, or with a card another client holds, is not imported.
            If c(0) = "" Or (c(6) <> "" AndAlso Form1.ex_TAR_cli(c(6)) > 0) Then
                omitidos = omitidos + 1
                Continue For
            End If
            ' The id comes from Form1.ultcli on every row, so each insert sees the rows added
            ' before it. Tcli with nothing selected (-1) is stored as type 0. The statement
            ' returns no value, so what valor_sql gives back goes unused.
            Form1.valor_sql("INSERT INTO clientes (id,nombre,apellidos,dni,telefono,email,direccion,N_Tarjeta,tipo_cliente,fechaalta) VALUES (@id,@n,@a,@d,@t,@e,@dir,@tar,@tipo,@f)",
                "@id", Val(Form1.ultcli()), "@n", c(0), "@a", c(1), "@d", c(2), "@t", c(3), "@e", c(4), "@dir", c(5), "@tar", c(6), "@tipo", Math.Max(Tcli.SelectedIndex, 0), "@f", Now.Date)
            n = n + 1
        Next
        resultado.Text = n & " clientes importados, " & omitidos & " omitidos"
        Form1.llenarclientes_nuevo()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub
End Class
