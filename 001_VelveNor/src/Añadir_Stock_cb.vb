Public Class Añadir_Stock_cb

End Class
