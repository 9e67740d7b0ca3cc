Public Class etiquetas
    ' Bar widths of the last code made by BarCode128.GenerarBarrasImpresora.
    Public tomate As String = ""
End Class
