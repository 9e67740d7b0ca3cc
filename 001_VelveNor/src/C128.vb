''' <summary>
''' Holds a code string, a Short value and a pattern string, each kept in its own private field and
''' read or replaced unchanged through its property, with no checks or derived state.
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
            ' Any Short is stored as given, including zero and negative values, because no range
            ' is enforced.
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
