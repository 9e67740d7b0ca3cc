Public Class BUSC_ART

End Class
