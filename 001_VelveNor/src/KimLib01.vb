''' <summary>
''' Ayudas de texto para el display de los terminales (2 lineas de 20 caracteres).
''' </summary>
Module KimLib01

    ' Devuelve el texto ajustado a una linea de display: rellena con espacios o corta a 20 caracteres.
    Public Function StringLen20(ByVal sTexto As String) As String
        Return Left(sTexto & Space(20), 20)
    End Function

End Module
