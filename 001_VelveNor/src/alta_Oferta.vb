Public Class alta_Oferta

End Class
