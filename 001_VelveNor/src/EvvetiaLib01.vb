''' <summary>
''' Ayudas de conversion hexadecimal para las tramas del lector KRD13M.
''' </summary>
Module EvvetiaLib01

    ' Valor (0-255) en 2 digitos hexadecimales.
    Public Function Hex2(ByVal valor As Integer) As String
        Return Right("0" & Hex(valor), 2)
    End Function

    ' Cada caracter de la cadena pasa a sus 2 digitos hexadecimales.
    Public Function StrByte2StrHex(ByVal sDatos As String) As String
        Dim res As String = ""
        For i As Integer = 1 To Len(sDatos)
            res = res & Hex2(Asc(Mid(sDatos, i, 1)))
        Next
        Return res
    End Function

    ' Cada par de digitos hexadecimales pasa a su caracter.
    Public Function StrHex2StrByte(ByVal sHex As String) As String
        Dim res As String = ""
        For i As Integer = 1 To Len(sHex) - 1 Step 2
            res = res & Chr(CInt("&H" & Mid(sHex, i, 2)))
        Next
        Return res
    End Function

    ' True si la cadena tiene exactamente nLen digitos hexadecimales.
    Public Function ChkValHex(ByVal sHex As String, ByVal nLen As Integer) As Boolean
        If Len(sHex) <> nLen Then Return False
        For i As Integer = 1 To nLen
            If InStr("0123456789ABCDEF", UCase(Mid(sHex, i, 1))) = 0 Then Return False
        Next
        Return True
    End Function

End Module
