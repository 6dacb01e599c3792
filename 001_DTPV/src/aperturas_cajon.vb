''' <summary>
''' A filter form: on load it fills the vendor list with a language-specific "all" entry followed by
''' every nombre from the camareros table. The two date boxes refuse typing, and clicking one shows
''' a calendar that writes the picked day into it and hides again when it loses focus. Choosing in
''' ComboBox1 either hands the index to Form1.llenartpv_list_apert or resets usuarioslistados to a
''' single "all" entry. Button1 passes the three selected indexes to Form1.showgrid_aper and then
''' enables Button2.
''' </summary>
Public Class aperturas_cajon

    Private Sub aperturas_cajon_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Load fires once per form instance and Button3 only hides the form, so the vendor list is
        ' not rebuilt on later showings.
        llenar_vendedores()
    End Sub

    Sub llenar_vendedores()
        vendedor.Items.Clear()

        ' The idioma setting picks the wording: "1" Spanish, "2" French, "3" English, and any
        ' other value falls back to Spanish.
        Select Case My.Settings.idioma
            Case "1"
                vendedor.Items.Add("Todos los Vendedores")
            Case "2"
                vendedor.Items.Add("Tous les vendeurs")
            Case "3"
                vendedor.Items.Add("All Vendors")
            Case Else
                vendedor.Items.Add("Todos los Vendedores")
        End Select

        ' The "all" entry sits at index 0 and is selected before the query runs, so it stays the
        ' default even if the query fails.
        vendedor.SelectedIndex = 0
        If Form1.dbCon IsNot Nothing Then
            Form1.dbCon.Close()
        End If
        Form1.dbCon.Open()
        Dim consulta As New MySql.Data.MySqlClient.MySqlCommand()
        consulta.Connection = Form1.dbCon
        consulta.CommandText = "SELECT * FROM camareros"
        consulta.CommandType = CommandType.Text
        Dim reader As IDataReader
        Try
            reader = consulta.ExecuteReader()
        Catch
            MsgBox("Error " & Err.Description)
            consulta.Dispose()
            Form1.dbCon.Close()
            Exit Sub
        End Try
        While reader.Read
            ' Names are added in reader order, so vendor index n is the nth row read; Button1
            ' passes that index, not the name.
            vendedor.Items.Add(reader("nombre"))

        End While
        reader = Nothing
        Form1.dbCon.Close()


    End Sub



    Private Sub fechalistados1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fechalistados1.Click
        MC1.Visible = True
    End Sub

    Private Sub fechalistados1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles fechalistados1.KeyPress
        ' Blanking every typed key means these boxes only get text from the calendars.
        e.KeyChar = ""
    End Sub


    Private Sub fechalistados1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fechalistados1.TextChanged

    End Sub

    Private Sub fechalistados2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fechalistados2.Click
        MC2.Visible = True

    End Sub

    Private Sub fechalistados2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles fechalistados2.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub usuarioslistados_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles usuarioslistados.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub MC1_DateChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MC1.DateChanged
        ' The date is written as four-digit year, then two-digit month and day, joined by hyphens.
        fechalistados1.Text = e.Start.ToString("yyyy-MM-dd")

    End Sub

    Private Sub MC2_DateChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MC2.DateChanged
        fechalistados2.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub

    Private Sub MC2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MC2.LostFocus
        ' The calendar closes as soon as focus leaves it, so each date box shows only its own
        ' calendar while in use.
        MC2.Visible = False
    End Sub

    Private Sub MC1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MC1.LostFocus
        MC1.Visible = False
    End Sub

    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Index 0 is the "all" choice; only other indexes go to Form1.llenartpv_list_apert.
        If ComboBox1.SelectedIndex <> 0 Then
            Form1.llenartpv_list_apert(ComboBox1.SelectedIndex)
        Else
            usuarioslistados.Items.Clear()

            Select Case My.Settings.idioma
                Case "1"
                    usuarioslistados.Items.Add("Todas las TPV")
                Case "2"
                    usuarioslistados.Items.Add("Tous les POS")
                Case "3"
                    usuarioslistados.Items.Add("All POS")
                Case Else
                    usuarioslistados.Items.Add("Todas las TPV")
            End Select


            usuarioslistados.SelectedIndex = 0

        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Only indexes go to Form1, and 0 in usuarioslistados or vendedor means the "all" entry.
        ' Button2 stays unusable until this has run once.
        Form1.showgrid_aper(ComboBox1.SelectedIndex, usuarioslistados.SelectedIndex, vendedor.SelectedIndex)
        Button2.Enabled = True
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Hiding rather than closing keeps the form's selections for the next showing.
        Me.Hide()
    End Sub
End Class
