Imports MySql.Data.MySqlClient

' Minimal versions of Form1 members owned by other parts, needed by this part's screens
' (the lead reconciles them with the owners' versions).
Partial Class Form1
    ' Part 6: fills the shop list of the ticket search filter (position n = shop with ID n).
    Sub llenarlocales()
        Dim combo = Filtro_busqueda_ALBARANES_TICKETS_de_clientes.ComboBox1
        combo.Items.Clear()
        combo.Items.Add("Todos los Locales")
        Try
            For Each r As DataRow In consulta_doc("SELECT * FROM locales ORDER BY ID").Rows
                combo.Items.Add(r(1).ToString)
            Next
        Catch ex As Exception
            insertar_notificacion(" Error " & ex.Message)
        End Try
        combo.SelectedIndex = 0
    End Sub

    ' Part 2: the VAT percentage of VAT type n (1 = first type).
    Function tipo_iva_indice(ByVal n As Integer) As String
        Return CStr(iva_de_tipo(CStr(n - 1)))
    End Function
End Class
