Public Class altaarticulo

End Class
