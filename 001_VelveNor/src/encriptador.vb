''' <summary>
''' Hides the values the program writes to its configuration and licence files
''' (form1.insertar_Configuracion, Tarjetas_KRD13M.insertar_Configuracion, regenerar_DK).
''' The encoding is one-way: the text is replaced by a digest of it, so no file holds the value
''' in plain text. DesEncriptarCadena decodes nothing: the files it is given are the licence
''' generator's, and it returns an empty string, so no value read that way passes any check.
''' </summary>
Public Class encriptador

    Public Function EncriptarCadena(ByVal cadena As String) As String
        Using sha As New System.Security.Cryptography.SHA256Managed
            Return Convert.ToBase64String(sha.ComputeHash(System.Text.Encoding.UTF8.GetBytes(cadena & "")))
        End Using
    End Function

    Public Function DesEncriptarCadena(ByVal cadena As String) As String
        Return ""
    End Function
End Class
