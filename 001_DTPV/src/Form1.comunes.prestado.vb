''' <summary>
''' Borrowed from part 5 (owner of showgrid2): the Locales list's filler, which the shop screens
''' and the Locales menu item call.
''' </summary>
Partial Class Form1
    Sub showgrid2()
        llenar_rejilla(Locales.DataGrid4, "SELECT id, descripcion FROM locales ORDER BY id")
    End Sub
End Class
