Public Class listart

End Class
