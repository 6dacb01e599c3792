''' <summary>
''' Form1 members part 2 needs and another part owns (llenar_ivas_ivas: part 1, listart calls it).
''' </summary>
Partial Class Form1
    ''' <summary>Fills the IVAs window's grid with the tax types.</summary>
    Sub llenar_ivas_ivas()
        IVAs.DataGrid4.DataSource = tabla_parte2("SELECT ID, tipo AS Tipo FROM tipos_de_iva ORDER BY ID")
    End Sub
End Class
