Public Class vales

End Class
