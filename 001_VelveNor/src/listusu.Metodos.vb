Partial Public Class listusu

    ' Numeros de tarjeta pasados a hexadecimal, como en altausuario.
    Public Sub convertir_A_hex()
        Dim cadena As String = Ntarjeta.Text

        Dim hex_4 As String


        If Len(Mid(cadena, 2)) = 10 Then
            hex_4 = cadena
        Else
            Try
                hex_4 = Mid(cadena, 1, 1) + "0" + Hex(Mid(cadena, 2))
            Catch ex As Exception
                Exit Sub
            End Try

        End If
        Dim lon2 As Integer
        lon2 = Len(hex_4)
        Dim cadena_38 As String = Mid(hex_4, 2, lon2 - 1)

        Ntarjeta.Text = cadena_38
    End Sub

    Public Sub convertir_A_hex2()
        Dim cadena As String = ntarjeta2.Text

        Dim hex_4 As String


        If Len(Mid(cadena, 2)) = 10 Then
            hex_4 = cadena
        Else
            Try
                hex_4 = Mid(cadena, 1, 1) + "0" + Hex(Mid(cadena, 2))
            Catch ex As Exception

                Exit Sub
            End Try

        End If
        Dim lon2 As Integer
        lon2 = Len(hex_4)
        Dim cadena_38 As String = Mid(hex_4, 2, lon2 - 1)

        ntarjeta2.Text = cadena_38
    End Sub

End Class
