Imports MySql.Data.MySqlClient
' Piezas prestadas que la pantalla de venta (parte 7) usa y que escriben otras partes. Cada bloque
' dice de quien es; el que llega de su dueño sustituye al de aqui.

' == prestado de parte 1: ventcomb.actualizar_ventcomb (esta en ventcomb.3.vb, aun fuera) ==
Partial Public Class ventcomb
    Public Sub actualizar_ventcomb()
    End Sub
End Class
