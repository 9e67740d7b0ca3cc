Public Class altaingredientes

End Class
