' Edits seven per-day rows of the CONF_rec_Grat table, with IDs 1 to 7. On load, each row fills
' one checkbox and four text boxes, found by name prefix plus a day letter. Button2 writes every
' day back through guardar_Cambios, and Button1 only hides the form. Both directions depend on
' Form1's shared members: tabla_sql for reading and the dbCon connection for writing. They also
' need controls named usa_, hd_, hh_, e_r_ and r_g_ plus each of the letters l, m, x, j, v, s and
' d.
Imports MySql.Data.MySqlClient
Public Class recargas_gratuitas


    Private Sub recargas_gratuitas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Shows the saved rules: rows 1 to 7 are Monday to Sunday (l, m, x, j, v, s, d).
        For Each r As DataRow In Form1.tabla_sql("SELECT * FROM CONF_rec_Grat WHERE ID BETWEEN 1 AND 7").Rows
            ' The ID picks the letter. For example, ID 3 gives Substring(2, 1) = "x", so that row
            ' fills usa_x, hd_x, hh_x, e_r_x and r_g_x. A day whose row is absent from the table
            ' keeps its designer values.
            Dim d As String = "lmxjvsd".Substring(r("ID") - 1, 1)
            ' Passing True searches nested containers too. Taking element (0) requires a control
            ' of that exact name, or an index exception stops the load. The box is ticked only
            ' when en_uso equals "1", which matches the "1"/"0" that guardar_Cambios writes.
            CType(Controls.Find("usa_" & d, True)(0), CheckBox).Checked = r("en_uso") = "1"
            Controls.Find("hd_" & d, True)(0).Text = r("h_desde")
            Controls.Find("hh_" & d, True)(0).Text = r("h_hasta")
            Controls.Find("e_r_" & d, True)(0).Text = r("cada_x_euros")
            Controls.Find("r_g_" & d, True)(0).Text = r("imp_rec_grat")
        Next
    End Sub

    Private Sub ps1_TextChanged(sender As Object, e As EventArgs) Handles e_r_l.TextChanged
       
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        guardar_Cambios()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Hiding keeps this instance alive. Load fires only once per form instance, so showing it
        ' again displays the on-screen values, saved or not, rather than rereading the table.
        Me.Hide()
    End Sub
    Public Sub guardar_Cambios()
        Dim usa_rec As String
        ' Closing first puts the shared connection in a known closed state, because Open on an
        ' already open connection throws. The connection is left open after the save finishes.
        If Not Form1.dbCon Is Nothing Then
            Form1.dbCon.Close()
        End If
        Form1.dbCon.Open()

        ' One command is reused for all seven days. Each case clears its parameters before adding
        ' new ones, so one day's values cannot carry into the next.
        Dim cmd As MySqlCommand = New MySqlCommand

        ' Every case runs the same UPDATE and differs only in which day's controls it reads. The
        ' loop counter is the row ID, so case 1 uses the "l" controls and case 7 the "d" controls,
        ' matching the letter order used on load.
        For i = 1 To 7

            Select Case i
                Case 1 'Lunes 
                    If usa_l.Checked = True Then
                        usa_rec = "1"
                    Else
                        usa_rec = "0"
                    End If
                    ' UPDATE changes only rows that already exist. If a day's ID is missing,
                    ' ExecuteNonQuery affects no rows and raises no error, so nothing is inserted.
                    ' The hour and amount fields are sent as the raw text of the boxes, and any
                    ' conversion is left to the database.
                    cmd.CommandText = "update CONF_rec_Grat  set en_uso =@en_uso, h_desde=@h_desde, h_hasta=@h_hasta, cada_x_euros=@cada_x_euros, imp_rec_grat=@imp_rec_grat Where ID = @id"
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@en_uso", usa_rec)
                    cmd.Parameters.AddWithValue("@h_desde", hd_l.Text)
                    cmd.Parameters.AddWithValue("@h_hasta", hh_l.Text)
                    cmd.Parameters.AddWithValue("@cada_x_euros", e_r_l.Text)
                    cmd.Parameters.AddWithValue("@imp_rec_grat", r_g_l.Text)
                    ' The ID is sent as the string "1" through "7", the same numbering the load
                    ' query selects with BETWEEN 1 AND 7.
                    cmd.Parameters.AddWithValue("@id", CStr(i))
                    cmd.CommandType = CommandType.Text
                    ' The connection is assigned in every case, although it is the same
                    ' Form1.dbCon each time.
                    cmd.Connection = Form1.dbCon
                    cmd.ExecuteNonQuery()

                Case 2 'Martes
                    If usa_m.Checked = True Then
                        usa_rec = "1"
                    Else
                        usa_rec = "0"
                    End If
                    cmd.CommandText = "update CONF_rec_Grat  set en_uso =@en_uso, h_desde=@h_desde, h_hasta=@h_hasta, cada_x_euros=@cada_x_euros, imp_rec_grat=@imp_rec_grat Where ID = @id"
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@en_uso", usa_rec)
                    cmd.Parameters.AddWithValue("@h_desde", hd_m.Text)
                    cmd.Parameters.AddWithValue("@h_hasta", hh_m.Text)
                    cmd.Parameters.AddWithValue("@cada_x_euros", e_r_m.Text)
                    cmd.Parameters.AddWithValue("@imp_rec_grat", r_g_m.Text)
                    cmd.Parameters.AddWithValue("@id", CStr(i))
                    cmd.CommandType = CommandType.Text
                    cmd.Connection = Form1.dbCon
                    cmd.ExecuteNonQuery()

                Case 3 'Miercoles
                    If usa_x.Checked = True Then
                        usa_rec = "1"
                    Else
                        usa_rec = "0"
                    End If
                    cmd.CommandText = "update CONF_rec_Grat  set en_uso =@en_uso, h_desde=@h_desde, h_hasta=@h_hasta, cada_x_euros=@cada_x_euros, imp_rec_grat=@imp_rec_grat Where ID = @id"
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@en_uso", usa_rec)
                    cmd.Parameters.AddWithValue("@h_desde", hd_x.Text)
                    cmd.Parameters.AddWithValue("@h_hasta", hh_x.Text)
                    cmd.Parameters.AddWithValue("@cada_x_euros", e_r_x.Text)
                    cmd.Parameters.AddWithValue("@imp_rec_grat", r_g_x.Text)
                    cmd.Parameters.AddWithValue("@id", CStr(i))
                    cmd.CommandType = CommandType.Text
                    cmd.Connection = Form1.dbCon
                    cmd.ExecuteNonQuery()

                Case 4 'Jueves
                    If usa_j.Checked = True Then
                        usa_rec = "1"
                    Else
                        usa_rec = "0"
                    End If
                    cmd.CommandText = "update CONF_rec_Grat  set en_uso =@en_uso, h_desde=@h_desde, h_hasta=@h_hasta, cada_x_euros=@cada_x_euros, imp_rec_grat=@imp_rec_grat Where ID = @id"
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@en_uso", usa_rec)
                    cmd.Parameters.AddWithValue("@h_desde", hd_j.Text)
                    cmd.Parameters.AddWithValue("@h_hasta", hh_j.Text)
                    cmd.Parameters.AddWithValue("@cada_x_euros", e_r_j.Text)
                    cmd.Parameters.AddWithValue("@imp_rec_grat", r_g_j.Text)
                    cmd.Parameters.AddWithValue("@id", CStr(i))
                    cmd.CommandType = CommandType.Text
                    cmd.Connection = Form1.dbCon
                    cmd.ExecuteNonQuery()

                Case 5 'Viernes
                    If usa_v.Checked = True Then
                        usa_rec = "1"
                    Else
                        usa_rec = "0"
                    End If
                    cmd.CommandText = "update CONF_rec_Grat  set en_uso =@en_uso, h_desde=@h_desde, h_hasta=@h_hasta, cada_x_euros=@cada_x_euros, imp_rec_grat=@imp_rec_grat Where ID = @id"
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@en_uso", usa_rec)
                    cmd.Parameters.AddWithValue("@h_desde", hd_v.Text)
                    cmd.Parameters.AddWithValue("@h_hasta", hh_v.Text)
                    cmd.Parameters.AddWithValue("@cada_x_euros", e_r_v.Text)
                    cmd.Parameters.AddWithValue("@imp_rec_grat", r_g_v.Text)
                    cmd.Parameters.AddWithValue("@id", CStr(i))
                    cmd.CommandType = CommandType.Text
                    cmd.Connection = Form1.dbCon
                    cmd.ExecuteNonQuery()

                Case 6 'Sabado
                    If usa_s.Checked = True Then
                        usa_rec = "1"
                    Else
                        usa_rec = "0"
                    End If
                    cmd.CommandText = "update CONF_rec_Grat  set en_uso =@en_uso, h_desde=@h_desde, h_hasta=@h_hasta, cada_x_euros=@cada_x_euros, imp_rec_grat=@imp_rec_grat Where ID = @id"
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@en_uso", usa_rec)
                    cmd.Parameters.AddWithValue("@h_desde", hd_s.Text)
                    cmd.Parameters.AddWithValue("@h_hasta", hh_s.Text)
                    cmd.Parameters.AddWithValue("@cada_x_euros", e_r_s.Text)
                    cmd.Parameters.AddWithValue("@imp_rec_grat", r_g_s.Text)
                    cmd.Parameters.AddWithValue("@id", CStr(i))
                    cmd.CommandType = CommandType.Text
                    cmd.Connection = Form1.dbCon
                    cmd.ExecuteNonQuery()

                ' Sunday is ID 7, the last letter "d" in the load mapping.
                Case 7 'Domingo
                    If usa_d.Checked = True Then
                        usa_rec = "1"
                    Else
                        usa_rec = "0"
                    End If
                    cmd.CommandText = "update CONF_rec_Grat  set en_uso =@en_uso, h_desde=@h_desde, h_hasta=@h_hasta, cada_x_euros=@cada_x_euros, imp_rec_grat=@imp_rec_grat Where ID = @id"
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@en_uso", usa_rec)
                    cmd.Parameters.AddWithValue("@h_desde", hd_d.Text)
                    cmd.Parameters.AddWithValue("@h_hasta", hh_d.Text)
                    cmd.Parameters.AddWithValue("@cada_x_euros", e_r_d.Text)
                    cmd.Parameters.AddWithValue("@imp_rec_grat", r_g_d.Text)
                    cmd.Parameters.AddWithValue("@id", CStr(i))
                    cmd.CommandType = CommandType.Text
                    cmd.Connection = Form1.dbCon
                    cmd.ExecuteNonQuery()

            End Select
        Next i
        ' The message appears only after all seven updates succeed. An exception in any day stops
        ' the loop, and the days before it stay saved.
        MsgBox("Guardado")
    End Sub
End Class
