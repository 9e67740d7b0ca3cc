Public Class pago_fraccionado

End Class
