Public Class mod_Art_cod_bar

End Class
