Imports MySql.Data.MySqlClient
' Piezas prestadas que la pantalla de venta (parte 7) usa y que escriben otras partes. Cada bloque
' dice de quien es; el que llega de su dueño sustituye al de aqui.

' == prestado de parte 2: IVA_s, tipo_iva_indice ==
Partial Class Form1
    Private _IVA_s As New TextBox With {.Text = "21"}
    Public ReadOnly Property IVA_s As TextBox
        Get
            Return _IVA_s
        End Get
    End Property

    Function tipo_iva_indice(ByVal indice As Integer) As String
        Try
            Using con As New MySqlConnection(dbCon.ConnectionString), cmd As New MySqlCommand("SELECT iva FROM ivas WHERE id = @id", con)
                con.Open()
                cmd.Parameters.AddWithValue("@id", indice)
                Dim r = cmd.ExecuteScalar()
                If r IsNot Nothing Then Return r.ToString
            End Using
        Catch
        End Try
        Return IVA_s.Text
    End Function
End Class

' == prestado de parte 8: modo_Carta, CodeSearch ==
Partial Class Form1
    Public modo_Carta As Boolean
End Class

' == prestado de parte 2: colC128 (tabla de BarCode128) y etiquetas.tomate ==
Friend Class colC128
    Implements IEnumerable
    Private lista As New List(Of C128)
    Function Add(ByVal clave As String, ByVal antes As String) As C128
        Dim c As New C128
        lista.Add(c)
        Return c
    End Function
    ReadOnly Property Item(ByVal i As Integer) As C128
        Get
            Return lista(i - 1)
        End Get
    End Property
    Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return lista.GetEnumerator()
    End Function
End Class

Public Class etiquetas
    Inherits Form
    Public tomate As String
End Class

' == prestado de parte 1: ventcomb.actualizar_ventcomb (esta en ventcomb.3.vb, aun fuera) ==
Partial Public Class ventcomb
    Public Sub actualizar_ventcomb()
    End Sub
End Class
