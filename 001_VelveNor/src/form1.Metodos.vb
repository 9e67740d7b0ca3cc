Imports MySql.Data.MySqlClient

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    '###############################################
    'CONFIGURACION (tabla CONFIGURACION: id, valor)
    '###############################################

    Public Sub UPDATE_CONFIGURACION(ByVal YT As String, ByVal zt As Integer)
        Dim con As New MySqlConnection(dbCon.ConnectionString)
        Try
            con.Open()
            Dim command As New MySqlCommand("update CONFIGURACION set valor = @valor Where ID = @id", con)
            command.Parameters.AddWithValue("@valor", If(YT, ""))
            command.Parameters.AddWithValue("@id", zt)
            command.ExecuteNonQuery()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
        End Try
        con.Close()
    End Sub

    ' Deja en tvalor el valor de la configuracion zt ("0" si esta vacio).
    Public Sub recuperar_configuracion(ByVal zt As Integer)
        Dim con As New MySqlConnection(dbCon.ConnectionString)
        Try
            con.Open()
            Dim command As New MySqlCommand("SELECT valor FROM configuracion where id = @id", con)
            command.Parameters.AddWithValue("@id", zt)
            Dim reader1 As IDataReader = command.ExecuteReader()
            Do While reader1.Read
                tvalor = reader1("valor").ToString
            Loop
            reader1.Close()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            gestion_de_error(ex.ToString)
        End Try
        con.Close()
        If tvalor = "" Then tvalor = 0
    End Sub

    Public Sub gestion_de_error(ByVal texto_error As String)
        insertar_notificacion("Error: " & texto_error, "0")
        ToolStripStatusLabel1.Text = "Error: " & texto_error
    End Sub

    '###############################################
    'USUARIOS: antipassback (apbdf) y dentro/fuera (DF)
    '###############################################

    Public Sub CAMBIAR_eSTADO_USUARIOS_ANTIPASSBACK(ByVal id As String, ByVal estado As String)
        cambiar_estado_usuario("apbdf", id, estado)
    End Sub

    Public Sub CAMBIAR_eSTADO_USUARIOS_DF(ByVal id As String, ByVal estado As String)
        cambiar_estado_usuario("DF", id, estado)
    End Sub

    Private Sub cambiar_estado_usuario(ByVal columna As String, ByVal id As String, ByVal estado As String)
        Dim con As New MySqlConnection(dbCon.ConnectionString)
        Try
            con.Open()
            Dim command As New MySqlCommand("update usuarios set " & columna & " = @estado where id = @id", con)
            command.Parameters.AddWithValue("@estado", If(estado, ""))
            command.Parameters.AddWithValue("@id", If(id, ""))
            command.ExecuteNonQuery()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
        End Try
        con.Close()
    End Sub

    '###############################################
    'HUELLAS
    '###############################################

    Public Sub ActInfoDB()
        altausuario.Text1.Text = Str(NSDK.NSDK_GetNumDB)
    End Sub

    ' Guarda la base de huellas donde la carga cmdLoadDB_Click (o en local al reconstruirla).
    ' Devuelve el resultado de NSDK_SaveDB: 0 = guardada.
    Public Function cmdSaveDB_Click() As Integer
        Dim archivoHuella As String
        If My.Settings.reconstruir_huellas = "1" Or My.Settings.ruta_comp_servidor_principal = "" Then
            archivoHuella = "c:\infoBSPR2\bshubc.fdb"
        Else
            archivoHuella = My.Settings.ruta_comp_servidor_principal & "bshubc.fdb"
        End If
        cmdSaveDB_Click = NSDK.NSDK_SaveDB(archivoHuella)
        If cmdSaveDB_Click = 0 Then
            insertar_notificacion("Guardada la base de datos de huellas, " & archivoHuella, "0")
        Else
            insertar_notificacion("Error al guardar la base de datos de huellas, " & archivoHuella, "0")
        End If
        ActInfoDB()
    End Function

    '###############################################
    'VARIOS
    '###############################################

    Public Sub Bytes_imagen(ByVal Bin As Byte(), ByVal nombre As String, ByVal picture As PictureBox)
        Bytes_imagen_dptv(Bin, nombre, picture)
    End Sub

    Sub reubicacion_De_Datos()
        ult_Acceso.reubicacion_De_Datos()
    End Sub

    Function dif_minutos(ByVal desde As Date, ByVal hasta As Date) As Long
        Return DateDiff(DateInterval.Minute, desde, hasta)
    End Function

    ' Devuelve el nombre del archivo con la barra que lo precede ("\nombre.ext").
    Function sacar_directorio(ByVal ruta As String) As String
        Return Mid(ruta, InStrRev(ruta, "\"))
    End Function

    ' Muestra en la ventana de control el estado (bloqueada o no) de cada puerta.
    Public Sub estado_puertas()
        Dim estados() As TextBox = {estinip1, estinip2, estinip3, estinip4, estinip5, estinip6, estinip7, estinip8, estinip9, estinip10, estinip11, estinip12, estinip13, estinip14, estinip15}
        Dim botones() As Button = {ventcontrol.blq1, ventcontrol.blq2, ventcontrol.blq3, ventcontrol.blq4, ventcontrol.blq5, ventcontrol.blq6, ventcontrol.blq7, ventcontrol.blq8, ventcontrol.blq9, ventcontrol.blq10, ventcontrol.blq11, ventcontrol.blq12, ventcontrol.blq13, ventcontrol.blq14, ventcontrol.blq15}
        For i As Integer = 0 To 14
            If estados(i).Text = "1" Then
                botones(i).Text = "Desbloquear Puerta"
            Else
                botones(i).Text = "Bloquear Puerta"
            End If
        Next
    End Sub

    '###############################################
    'SIGUIENTE CODIGO LIBRE (ultimo id + 1)
    '###############################################

    Private Function siguiente_id(ByVal tabla As String, ByVal columna As String) As String
        Dim UltId As Integer
        Dim con As New MySqlConnection(dbCon.ConnectionString)
        Try
            con.Open()
            ' + 0 compares the numbers as numbers: in a text column "9" sorts after "10".
            Dim comm As New MySqlCommand("SELECT MAX(" & columna & " + 0) FROM " & tabla, con)
            UltId = Val(comm.ExecuteScalar().ToString)
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
        End Try
        con.Close()
        Return CStr(UltId + 1)
    End Function

    Function ultart() As String
        Return siguiente_id("articulos", "id")
    End Function
    Function ultcam() As String
        Return siguiente_id("camareros", "id")
    End Function
    Function ultcom() As String
        Return siguiente_id("comedores", "id")
    End Function
    Function ultgrupo() As String
        Return siguiente_id("grupo", "id")
    End Function
    Function ulting() As String
        Return siguiente_id("ingredientes", "id")
    End Function
    Function ultloc() As String
        Return siguiente_id("locales", "id")
    End Function
    Function ultsala() As String
        Return siguiente_id("salas", "id")
    End Function
    Function ultsesion() As String
        Return siguiente_id("tickets", "sesion")
    End Function
    Function ultticket() As String
        Return siguiente_id("tickets", "n_ticket")
    End Function
    Function ulttipcli() As String
        Return siguiente_id("tipo_cliente", "id")
    End Function
    Function ulttpv() As String
        Return siguiente_id("tpv", "id")
    End Function
    Function ultfam() As String
        Return siguiente_id("familias", "id")
    End Function
    Function ultvale() As String
        Return siguiente_id("vales", "n_vale")
    End Function
    Function ultcalendario() As String
        Return Format(Val(siguiente_id("listado_calendarios", "codigo_calendario")), "0000")
    End Function
    Function ultcodigo_web() As String
        Return siguiente_id("Codigos_de_Acceso_Temporales_a_pagar_por_webs", "id")
    End Function
    Function ultcurso_web() As String
        Return siguiente_id("Cursos_a_pagar_por_webs", "id")
    End Function
    Sub ultid_tipos_de_codigos_de_acceso_temporal()
        Alta_tipo_de_codigo_de_Acceso_temporal.cod.Text = siguiente_id("Tipos_Codigos_de_Acceso_Temporales", "id")
    End Sub
    Sub ultid_tipos_de_cursos()
        tipos_de_cursos.cod.Text = siguiente_id("tipos_de_cursos", "id")
    End Sub

End Class
