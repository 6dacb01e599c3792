Partial Class Form1
    ' prestado de parte 8: CodeSearch (version minima; el lead la reconcilia con la de su dueño).
    Public ident_cod As String = ""
    Public ident_nombre As String = ""
    Sub CodeSearch(ByVal cod As String, ByVal nombre As String, ByVal cod2 As String)
        ident_cod = cod
        ident_nombre = nombre
    End Sub
End Class
