Public Class ultitick

End Class
