Public Class altafamilia

End Class
