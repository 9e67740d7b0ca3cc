''' <summary>
''' Code 128 encoder. GenerarBarrasImpresora leaves the module widths of the symbol (start, data,
''' check and stop, bar first) in etiquetas.patron_barras, which the print routines draw.
''' </summary>
Public Class BarCode128
    Public Enum eTipoDeCódigo128
        CODIGO_AUTOMATICO = 0
        cC128_A = 1
        cC128_B = 2
        cC128_C = 3
    End Enum

    Private Const PATRONES As String = "212222 222122 222221 121223 121322 131222 122213 122312 132212 221213 221312 231212 112232 122132 122231 113222 123122 123221 223211 221132 221231 213212 223112 312131 311222 321122 321221 312212 322112 322211 212123 212321 232121 111323 131123 131321 112313 132113 132311 211313 231113 231311 112133 112331 132131 113123 113321 133121 313121 211331 231131 213113 213311 213131 311123 311321 331121 312113 312311 332111 314111 221411 431111 111224 111422 121124 121421 141122 141221 112214 112412 122114 122411 142112 142211 241211 221114 413111 241112 134111 111242 121142 121241 114212 124112 124211 411212 421112 421211 212141 214121 412121 111143 111341 131141 114113 114311 411113 411311 113141 114131 311141 411131 211412 211214 211232 2331112"
    Private tabla As New Collection

    Public Sub New()
        Dim p() As String = PATRONES.Split(" "c)
        For v As Short = 0 To 106
            Dim c As New C128
            c.Valor = v
            c.Patrón = p(v)
            tabla.Add(c)
        Next
    End Sub

    Public Function GenerarBarrasImpresora(ByVal Datos As String, ByVal Tipo As eTipoDeCódigo128, ByVal X As Integer, ByVal Y As Integer, ByVal Alto As Integer, ByVal Ancho As Integer, ByVal VerTexto As Boolean, ByVal Fuente As String, ByVal TamañoFuente As Integer) As String
        If Datos Is Nothing Then Datos = ""
        If Tipo = eTipoDeCódigo128.CODIGO_AUTOMATICO Then
            If Datos.Length >= 4 And Datos.Length Mod 2 = 0 And IsNumeric(Datos) And Not Datos.Contains(",") And Not Datos.Contains(".") Then Tipo = eTipoDeCódigo128.cC128_C Else Tipo = eTipoDeCódigo128.cC128_B
        End If
        Dim valores As New List(Of Short)
        valores.Add(102 + Tipo)
        If Tipo = eTipoDeCódigo128.cC128_C Then
            For i As Integer = 0 To Datos.Length - 2 Step 2
                valores.Add(CShort(Datos.Substring(i, 2)))
            Next
        Else
            For Each ch As Char In Datos
                Dim a As Integer = AscW(ch)
                If Tipo = eTipoDeCódigo128.cC128_A And a < 32 Then valores.Add(a + 64) Else valores.Add(a - 32)
            Next
        End If
        Dim suma As Integer = valores(0)
        For i As Integer = 1 To valores.Count - 1
            suma += i * valores(i)
        Next
        valores.Add(suma Mod 103)
        valores.Add(106)
        Dim barras As String = ""
        For Each v As Short In valores
            barras &= CType(tabla(v + 1), C128).Patrón
        Next
        etiquetas.patron_barras = barras
        Return barras
    End Function
End Class
