Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Net.Mail
Imports System.data
Imports System.Drawing
Imports System.drawing.drawing2d
Imports System.drawing.printing
Imports System.Printing
Imports System.Security.Cryptography
Imports System.Web
Imports System.Windows.Forms.Application
Imports System.DirectoryServices
Imports System.Data.OleDb
Imports Interop.NBioBSPCOMLib
Imports System.Net.Sockets
Imports Microsoft.Win32

Partial Public Class form1
    Inherits System.Windows.Forms.Form


    Public gestion As String

#Region "copia_Seg_C"
    Public Sub copia_Seg_C()
        copia.ShowDialog()


    End Sub

#End Region

    Public Sub leer_tarjeta_terminal1(ByVal numero As String)
        KBIOMAXctl1_OnTrack(numero)

    End Sub


#Region "GESTION_TAG_lectura"
    Public Sub gestion_lectura_tag(ByVal zona As String, ByVal ntag As String, ByVal interior_exterior As String, ByVal terminal As String)

        Dim R As Byte
        Dim Tarjeta As String = Mid(ntag, 1, 16)

        If interior_exterior = "1" Then
            interior_exterior = "I"
        ElseIf interior_exterior = "2" Then
            interior_exterior = "E"
        End If

        Dim RSSI = Mid(ntag, 17, 2)
        Dim RSSI2 = Convert.ToInt32(RSSI, 16)


        If My.Settings.RSSI_minimo = "" Then My.Settings.RSSI_minimo = "0"


        If My.Settings.monitorizar_timers = "1" Then
            Select Case terminal
                Case "1"
                    U_L_RFIDA_1.Text = Now.ToString & " Zona: " & zona & " - " & "TAG: " & Tarjeta & " - " & "RSSI: " & RSSI2 & " - IE : " & interior_exterior & " - T: " & terminal
                Case "2"
                    U_L_RFIDA_2.Text = Now.ToString & " Zona: " & zona & " - " & "TAG: " & Tarjeta & " - " & "RSSI: " & RSSI2 & " - IE : " & interior_exterior & " - T: " & terminal
                Case "3"
                    U_L_RFIDA_3.Text = Now.ToString & " Zona: " & zona & " - " & "TAG: " & Tarjeta & " - " & "RSSI: " & RSSI2 & " - IE : " & interior_exterior & " - T: " & terminal
                Case "4"
                    U_L_RFIDA_4.Text = Now.ToString & " Zona: " & zona & " - " & "TAG: " & Tarjeta & " - " & "RSSI: " & RSSI2 & " - IE : " & interior_exterior & " - T: " & terminal
                Case "5"
                    U_L_RFIDA_5.Text = Now.ToString & " Zona: " & zona & " - " & "TAG: " & Tarjeta & " - " & "RSSI: " & RSSI2 & " - IE : " & interior_exterior & " - T: " & terminal
                Case "6"
                    U_L_RFIDA_6.Text = Now.ToString & " Zona: " & zona & " - " & "TAG: " & Tarjeta & " - " & "RSSI: " & RSSI2 & " - IE : " & interior_exterior & " - T: " & terminal
            End Select
        End If


        Select Case terminal
            Case "1" : If RSSI2 < Int(rssi_T1.Text) Then Exit Sub
                R = KBIOMAXctl1.ActivateRelay(Val(tipo_term.n_r_rfid_1.SelectedIndex), Val(tipo_term.s_r_rfid_1.Text) * 10)
            Case "2" : If RSSI2 < Int(rssi_T2.Text) Then Exit Sub
                R = KBIOMAXctl2.ActivateRelay(Val(tipo_term.n_r_rfid_2.SelectedIndex), Val(tipo_term.s_r_rfid_2.Text) * 10)
            Case "3" : If RSSI2 < Int(rssi_T3.Text) Then Exit Sub
                R = KBIOMAXctl3.ActivateRelay(Val(tipo_term.n_r_rfid_3.SelectedIndex), Val(tipo_term.s_r_rfid_3.Text) * 10)
            Case "4" : If RSSI2 < Int(rssi_T4.Text) Then Exit Sub
                R = KBIOMAXctl4.ActivateRelay(Val(tipo_term.n_r_rfid_4.SelectedIndex), Val(tipo_term.s_r_rfid_4.Text) * 10)
            Case "5" : If RSSI2 < Int(rssi_T5.Text) Then Exit Sub
                R = KBIOMAXctl5.ActivateRelay(Val(tipo_term.n_r_rfid_5.SelectedIndex), Val(tipo_term.s_r_rfid_5.Text) * 10)
            Case "6" : If RSSI2 < Int(rssi_T6.Text) Then Exit Sub
                R = KBIOMAXctl6.ActivateRelay(Val(tipo_term.n_r_rfid_6.SelectedIndex), Val(tipo_term.s_r_rfid_6.Text) * 10)
            Case "7" : If tipo_term.r_rfid_7.Checked = True Then R = KBIOMAXctl7.ActivateRelay(Val(tipo_term.n_r_rfid_7.SelectedIndex), Val(tipo_term.s_r_rfid_7.Text) * 10)
            Case "8" : If tipo_term.r_rfid_8.Checked = True Then R = KBIOMAXctl8.ActivateRelay(Val(tipo_term.n_r_rfid_8.SelectedIndex), Val(tipo_term.s_r_rfid_8.Text) * 10)
            Case "9" : If tipo_term.r_rfid_9.Checked = True Then R = KBIOMAXctl9.ActivateRelay(Val(tipo_term.n_r_rfid_9.SelectedIndex), Val(tipo_term.s_r_rfid_9.Text) * 10)
            Case "10" : If tipo_term.r_rfid_10.Checked = True Then R = KBIOMAXctl10.ActivateRelay(Val(tipo_term.n_r_rfid_10.SelectedIndex), Val(tipo_term.s_r_rfid_10.Text) * 10)
            Case "11" : If tipo_term.r_rfid_11.Checked = True Then R = KBIOMAXctl11.ActivateRelay(Val(tipo_term.n_r_rfid_11.SelectedIndex), Val(tipo_term.s_r_rfid_11.Text) * 10)
            Case "12" : If tipo_term.r_rfid_12.Checked = True Then R = KBIOMAXctl12.ActivateRelay(Val(tipo_term.n_r_rfid_12.SelectedIndex), Val(tipo_term.s_r_rfid_12.Text) * 10)
            Case "13" : If tipo_term.r_rfid_13.Checked = True Then R = KBIOMAXctl13.ActivateRelay(Val(tipo_term.n_r_rfid_13.SelectedIndex), Val(tipo_term.s_r_rfid_13.Text) * 10)
            Case "14" : If tipo_term.r_rfid_14.Checked = True Then R = KBIOMAXctl14.ActivateRelay(Val(tipo_term.n_r_rfid_14.SelectedIndex), Val(tipo_term.s_r_rfid_14.Text) * 10)
            Case "15" : If tipo_term.r_rfid_15.Checked = True Then R = KBIOMAXctl15.ActivateRelay(Val(tipo_term.n_r_rfid_15.SelectedIndex), Val(tipo_term.s_r_rfid_15.Text) * 10)
            Case Else : insertar_notificacion("TAG - Zona: " & zona & " - " & "TAG: " & Tarjeta & " - " & "RSSI: " & RSSI2 & " - IE : " & interior_exterior & "- T: " & terminal & " Desconocido ", "0")
        End Select


        If My.Settings.rEG_TAgRFIDA = "1" Then insertar_notificacion("TAG - Zona: " & zona & " - " & "TAG: " & Tarjeta & " - " & "RSSI: " & RSSI2 & " - IE : " & interior_exterior & "- T: " & terminal, "0")
    If interior_exterior = "1" Then
        interior_exterior = "I"
    ElseIf interior_exterior = "2" Then
        interior_exterior = "E"
    End If




        ''''''''''''''''''''''' OBTENEMOS LOS DATOS DE LA PERSONA ''''''''''''''''''''''''''

        Dim Nombre As String
        Dim Apellidos As String
        Dim Dfp As String
        Dim rd As IDataReader
        Dim CLASE As String
        Dim id_usuario As String

        If Not dbCon_Tag2 Is Nothing Then
            dbCon_Tag2.Close()
        End If

        dbCon_Tag2.Open()
        Try

            Dim miComando2 As MySql.Data.MySqlClient.MySqlCommand = New MySql.Data.MySqlClient.MySqlCommand()
            miComando2.Connection = dbCon_Tag2
            miComando2.CommandText = "SELECT id,nombre,apellidos,df,clase FROM usuarios where (tarjeta = @tarjeta) or ( tarjeta2 =@tarjeta);"
            miComando2.Parameters.AddWithValue("@tarjeta", Tarjeta)
            miComando2.CommandType = CommandType.Text

            Try
                rd = miComando2.ExecuteReader()
            Catch ex As Exception
                dbCon_Tag2.Close()
                insertar_notificacion("Error gestion lectura TAG Zona:" & zona & " TAG:" & ntag & " tarjeta:" & Tarjeta & " IE:" & interior_exterior & " Error:" & ex.ToString, "0")
                Exit Sub
            End Try

            Do While rd.Read
                Dfp = rd("DF")
                If Dfp = "F" And interior_exterior = "E" Then
                    dbCon_Tag2.Close()
                    Exit Sub

                ElseIf Dfp = "D" And interior_exterior = "I" Then
                    dbCon_Tag2.Close()
                    Exit Sub
                End If
                id_usuario = rd("id")
                Nombre = rd("nombre")
                Apellidos = rd("apellidos")
                CLASE = rd("clase")

            Loop
            rd.Close()
            rd = Nothing

        Catch ex As Exception
            insertar_notificacion("Error gestion lectura TAG Zona:" & zona & " TAG:" & ntag & " tarjeta:" & Tarjeta & " IE:" & interior_exterior & " Error:" & ex.ToString, "0")
            Exit Sub
        End Try
        dbCon_Tag2.Close()

        If id_usuario = "" Then Exit Sub

        Dim Fecha As String = Format(Now.Date, "yyyy/MM/dd")
        Dim estado As String

        If Dfp = "D" Then estado = "Sale" Else estado = "Entra"

        If CLASE = "1" Then estado = "Persona " & estado Else If CLASE = "2" Then estado = "Vehiculo " & estado

        If Dfp = "D" Or Dfp = "d" Then
            CAMBIAR_eSTADO_USUARIOS_DF(id_usuario, "F")
        ElseIf Dfp = "F" Or Dfp = "f" Then
            CAMBIAR_eSTADO_USUARIOS_DF(id_usuario, "D")
        Else
            insertar_notificacion("Error DF - Gestion TAG- DF=" & Dfp & " con la ID: " & id_usuario & " - " & Nombre & " " & Apellidos & " - " & zona & " - " & estado, "0")
        End If

        el_df.Text = Dfp

        If Not dbCon_Tag Is Nothing Then
            dbCon_Tag.Close()
        End If

        dbCon_Tag.Open()

        Try

            Dim miComando As MySql.Data.MySqlClient.MySqlCommand = New MySql.Data.MySqlClient.MySqlCommand()
            miComando.CommandText = "INSERT INTO accesos(codusuario,usuario, fecha,hora,Puerta,Resultado) values(@codusuario,@usuario,@fecha,@hora,@puerta,@resultado)"
            miComando.Parameters.AddWithValue("@codusuario", id_usuario)
            miComando.Parameters.AddWithValue("@usuario", Nombre & " " & Apellidos)
            miComando.Parameters.AddWithValue("@fecha", Fecha)
            miComando.Parameters.AddWithValue("@hora", Now.TimeOfDay.ToString)
            miComando.Parameters.AddWithValue("@puerta", zona)
            miComando.Parameters.AddWithValue("@resultado", estado)
            miComando.CommandType = CommandType.Text
            miComando.Connection = dbCon_Tag
            miComando.ExecuteNonQuery()
            dbCon_Tag.Close()
        Catch ex As Exception
            dbCon_Tag.Close()
            insertar_notificacion("Error gestion registro acceso TAG Zona:" & zona & " TAG:" & ntag & " tarjeta:" & Tarjeta & " IE:" & interior_exterior & " Error:" & ex.ToString, "0")
            Exit Sub
        End Try

    End Sub

#End Region



End Class
