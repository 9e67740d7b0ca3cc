Public Class altacliente

End Class
