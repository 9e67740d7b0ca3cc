Public Class datosarttemp

End Class
