Public Class secciones

End Class
