Imports MySql.Data.MySqlClient
Imports ExcelDataReader
''' <summary>
''' Imports families from a spreadsheet (xls/xlsx, read with ExcelDataReader): first sheet, first
''' row the header, then one family a row: description, group, tax type index. Each gets the next
''' free code.
''' </summary>
Public Class Importar_Familias_desde_Excel

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        OpenFileDialog1.Filter = "Excel|*.xls;*.xlsx"
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then ruta.Text = OpenFileDialog1.FileName
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If Not IO.File.Exists(ruta.Text) Then
            MsgBox("Seleccione el archivo a importar")
            Exit Sub
        End If
        resultado.Text = importar(ruta.Text) & " familias importadas"
        Form1.llenarfamilias()
    End Sub

    ''' <summary>Imports the rows of the file and gives back how many families were added.</summary>
    Function importar(ByVal archivo As String) As Integer
        Dim n As Integer = 0
        Using fs = IO.File.Open(archivo, IO.FileMode.Open, IO.FileAccess.Read), lector = ExcelReaderFactory.CreateReader(fs),
              con As New MySqlConnection(Form1.dbCon.ConnectionString)
            con.Open()
            Dim primera As Boolean = True
            While lector.Read()
                If primera Then
                    primera = False
                    Continue While
                End If
                Dim desc = If(lector.FieldCount > 0, Convert.ToString(lector.GetValue(0)), "").Trim
                If desc = "" Then Continue While
                Dim grupo = If(lector.FieldCount > 1, Convert.ToString(lector.GetValue(1)), "")
                Dim iva = If(lector.FieldCount > 2, Convert.ToString(lector.GetValue(2)), "")
                Using cmd As New MySqlCommand("INSERT INTO familias (id, descripcion, grupo, iva) VALUES (@id, @d, @g, @i)", con)
                    cmd.Parameters.AddWithValue("@id", Form1.ultfam())
                    cmd.Parameters.AddWithValue("@d", desc)
                    cmd.Parameters.AddWithValue("@g", CStr(Val(grupo)))
                    cmd.Parameters.AddWithValue("@i", CStr(Val(iva)))
                    cmd.ExecuteNonQuery()
                End Using
                n += 1
            End While
        End Using
        Return n
    End Function

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub
End Class
