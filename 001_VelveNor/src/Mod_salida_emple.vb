Imports MySql.Data.MySqlClient
''' <summary>
''' Automatic clock-in written by the employee monitoring alarms (form1.accion_alarma_*): an exit
''' (ES "Salida") for a late exit, an entry (ES "Entrada") for a late entry; tipo "A" as the terminals' ones.
''' </summary>
Module Mod_salida_emple
    Public Sub insertar_nuevo_fichaje_alarma(ByVal id_Empleado As String, ByVal nombre As String, ByVal fecha As String, ByVal hora As String)
        insertar(id_Empleado, nombre, fecha, hora, "Salida")
    End Sub

    Public Sub insertar_nuevo_fichaje_alarma_entrada(ByVal id_Empleado As String, ByVal nombre As String, ByVal fecha As String, ByVal hora As String)
        insertar(id_Empleado, nombre, fecha, hora, "Entrada")
    End Sub

    Private Sub insertar(ByVal id_Empleado As String, ByVal nombre As String, ByVal fecha As String, ByVal hora As String, ByVal es As String)
        Dim con As MySqlConnection = form1.dbCon
        Try
            con.Close()
            con.Open()
            Dim cmd As New MySqlCommand("INSERT INTO fichajes(codusuario,usuario,fecha,hora,ES,tipo) values(@codusuario,@usuario,@fecha,@hora,@es,'A')", con)
            cmd.Parameters.AddWithValue("@codusuario", id_Empleado)
            cmd.Parameters.AddWithValue("@usuario", nombre)
            cmd.Parameters.AddWithValue("@fecha", fecha)
            cmd.Parameters.AddWithValue("@hora", hora)
            cmd.Parameters.AddWithValue("@es", es)
            cmd.ExecuteNonQuery()
            ' Dentro (d) tras una entrada, fuera (f) tras una salida, como en los terminales.
            form1.CAMBIAR_eSTADO_USUARIOS_DF(id_Empleado, If(es = "Entrada", "d", "f"))
            form1.insertar_notificacion("Fichaje automatico por alarma (" & es & ") de " & nombre, "0")
        Catch ex As Exception
            form1.insertar_notificacion("Fichaje por alarma - " & ex.Message, "0")
        End Try
        con.Close()
    End Sub
End Module
