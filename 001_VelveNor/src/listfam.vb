Public Class listfam

End Class
