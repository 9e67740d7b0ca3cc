Public Class Carta_Virtual
    Public n_usuario As String
End Class
