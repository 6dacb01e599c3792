''' <summary>
''' Declares a public class whose body here defines no members.
''' </summary>
Public Class Facturas_de_Clientes

End Class
