''' <summary>
''' Holds three independent values, the string Código, the Short Valor and the string Patrón, each
''' in a private field exposed through a read-write property that stores and returns it unchanged,
''' without validation or linkage between them.
''' </summary>
Friend Class C128
    Private mvarCódigo As String

    Private mvarValor As Short
    Private mvarPatrón As String

    Public Property Patrón() As String
        Get
            Patrón = mvarPatrón
        End Get
        Set(ByVal Value As String)
            mvarPatrón = Value
        End Set
    End Property
    Public Property Valor() As Short
        Get
            Valor = mvarValor
        End Get
        Set(ByVal Value As Short)
            mvarValor = Value
        End Set
    End Property
    Public Property Código() As String
        Get
            Código = mvarCódigo
        End Get
        Set(ByVal Value As String)
            mvarCódigo = Value
        End Set
    End Property
End Class
