''' <summary>
''' Looks up a client by card number or by a fingerprint, then passes the found client to
''' Form1.CodeSearch and hides the form. Both lookups return the first matching row, or Nothing when
''' there is no match. elegir turns Nothing into a not-found message and leaves the form open, so
''' the user can try again.
''' </summary>
Public Class f_ident
    ' Identifies a client: by card (Button1) or fingerprint (Button2); Button3 searches by name.
    Public Function identificar_tarjeta(ByVal tarjeta As String) As DataRow
        ' Only rows with activo '1' match. If several active clients share a card number, the
        ' first row returned is used.
        Dim dt As DataTable = Form1.tabla_sql("SELECT * FROM clientes WHERE N_Tarjeta = @t AND activo = '1'", "@t", tarjeta)
        If dt.Rows.Count = 0 Then Return Nothing
        Return dt.Rows(0)
    End Function

    Public Function identificar_huella(ByVal firma As String) As DataRow
        ' An empty fingerprint signature returns before NSDK is called at all.
        If firma = "" Then Return Nothing
        Dim id As String = NSDK.NDSK_IdentifyUser(firma, 5)
        ' An empty id from NSDK_IdentifyUser means no user was identified, so the database is
        ' never queried.
        If id = "" Then Return Nothing
        ' The fingerprint path selects by id alone, without the activo condition that the card
        ' lookup uses.
        Dim dt As DataTable = Form1.tabla_sql("SELECT * FROM clientes WHERE id = @id", "@id", Val(id))
        If dt.Rows.Count = 0 Then Return Nothing
        Return dt.Rows(0)
    End Function

    Private Sub elegir(ByVal r As DataRow)
        If r Is Nothing Then
            resultado.Text = "Cliente no encontrado"
            Exit Sub
        End If
        resultado.Text = r("id") & " - " & r("nombre") & " " & r("apellidos")
        Form1.CodeSearch(r("id").ToString, r("nombre") & " " & r("apellidos"), r("id").ToString)
        ' The card box is cleared for the next identification. Hide keeps the form instance, so it
        ' can be shown again later.
        tarjeta.Text = ""
        Me.Hide()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        elegir(identificar_tarjeta(tarjeta.Text))
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        elegir(identificar_huella(NSDK.NDSK_GetHuella()))
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        busqu_cli.ShowDialog()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Me.Hide()
    End Sub
End Class
