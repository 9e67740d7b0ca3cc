Public Class Listingre

End Class
