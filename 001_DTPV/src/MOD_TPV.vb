Imports MySql.Data.MySqlClient

''' <summary>
''' Edits one row of the tpv table, chosen by cod_tpv. Guardar writes every field back under the
''' same id and refreshes the till list.
''' </summary>
Public Class MOD_TPV

    ''' <summary>
    ''' tpvs sets cod_tpv and starts Timer1 before showing this form: the first tick loads that
    ''' till's data.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Stopping the timer first means later ticks can't reload the row and overwrite what the
        ' user has typed.
        Timer1.Enabled = False
        ' Form1.dbCon is shared by many screens and may be left open, so it is closed before it is
        ' opened again.
        If Form1.dbCon IsNot Nothing Then
            Form1.dbCon.Close()
        End If
        Form1.dbCon.Open()
        Dim cmd As New MySqlCommand("SELECT * FROM tpv WHERE id = @id", Form1.dbCon)
        cmd.Parameters.AddWithValue("@id", cod_tpv.Text)
        Dim rdr As IDataReader = cmd.ExecuteReader()
        ' When no row has this id, the boxes keep whatever they held before.
        If rdr.Read() Then
            descripcion.Text = rdr("descripcion").ToString
            n_local.Text = rdr("n_local").ToString
            ' The rate is stored as the list index; an empty or non-numeric value selects index 0.
            tarifa.SelectedIndex = Val(rdr("tarifa").ToString)
            familia.Text = rdr("familia").ToString
            dto_vip.Text = rdr("dto_vip").ToString
            eur_punt.Text = rdr("eur_punto").ToString
            ' The flags are stored as text: only "1" checks the box, and any other value leaves it
            ' unchecked.
            es_serv_bolsa.Checked = rdr("serv_bolsa").ToString = "1"
            es_tpv_usa_bolsa.Checked = rdr("usa_bolsa").ToString = "1"
        End If
        rdr.Close()
        Form1.dbCon.Close()
    End Sub

    Private Sub guardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles guardar.Click
        If descripcion.Text = "" Then
            ' My.Settings.idioma picks the message language: "2" French, "3" English, anything
            ' else Spanish.
            Select Case My.Settings.idioma
                Case Is = "2"
                    MsgBox("Entrez Description complète du POS, s'il vous plaît")
                Case Is = "3"
                    MsgBox("Enter Full Description of the POS, please")
                Case Else
                    MsgBox("Introduzca Descripccion de la TPV, por favor")
            End Select
            Exit Sub
        End If
        If Form1.dbCon IsNot Nothing Then
            Form1.dbCon.Close()
        End If
        Form1.dbCon.Open()
        ' Only updates an existing row by id. It never creates one, and no message tells the user
        ' when nothing matched.
        Dim cmd As New MySqlCommand("UPDATE tpv SET descripcion = @descripcion, n_local = @n_local, tarifa = @tarifa, familia = @familia, dto_vip = @dto_vip, eur_punto = @eur_punto, serv_bolsa = @serv_bolsa, usa_bolsa = @usa_bolsa WHERE id = @id", Form1.dbCon)
        cmd.Parameters.AddWithValue("@descripcion", descripcion.Text)
        cmd.Parameters.AddWithValue("@n_local", n_local.Text)
        cmd.Parameters.AddWithValue("@tarifa", tarifa.SelectedIndex)
        cmd.Parameters.AddWithValue("@familia", familia.Text)
        cmd.Parameters.AddWithValue("@dto_vip", dto_vip.Text)
        cmd.Parameters.AddWithValue("@eur_punto", eur_punt.Text)
        ' Saved as "1"/"0", the same form the load reads back.
        cmd.Parameters.AddWithValue("@serv_bolsa", If(es_serv_bolsa.Checked, "1", "0"))
        cmd.Parameters.AddWithValue("@usa_bolsa", If(es_tpv_usa_bolsa.Checked, "1", "0"))
        cmd.Parameters.AddWithValue("@id", cod_tpv.Text)
        cmd.ExecuteNonQuery()
        Form1.dbCon.Close()
        Select Case My.Settings.idioma
            Case Is = "2"
                MsgBox("Données sauvegardées")
            Case Is = "3"
                MsgBox("Data Saved")
            Case Else
                MsgBox("Datos Guardados")
        End Select
        ' The list of tills is refreshed before the form hides.
        Form1.showgrid3()
        Me.Hide()
    End Sub

    Private Sub cerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cerrar.Click
        Me.Hide()
    End Sub
End Class
