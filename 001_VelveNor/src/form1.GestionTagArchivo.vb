Imports System.IO.Ports
Imports System.IO
Imports System.Security.Cryptography
Imports System
Imports System.Threading.Thread
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Net.Mail
Imports MySql.Data.MySqlClient
Imports System.Data
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports System.Security.Cryptography.X509Certificates
Imports System.String
Imports NBioBSPCOMLib
Imports System.Web
Imports System.Net.Security
Imports System.DirectoryServices
Imports System.IO.Path


Partial Public Class form1
    Inherits System.Windows.Forms.Form


    Public Sub gestion_lectura_tag_Archivo(ByVal archivo As String)
        Dim tarjeta, tarjeta2, nombre, apellido, df, IE_A As String
        Dim leido As String = ""
        Dim id As String
        Dim codusuario As String
        Dim re As String
        Dim reg_RSSI, reg_T As String
        Dim bateria, bat_mon As String
        Dim reg_num, fila_reg, letra_A As String
        Dim RSSI_leido As Integer
        Dim nombre_archivo, zone, listbox_info, num_TAG As String
        Dim fyh_carga, fyh As DateTime
        Dim inFile As System.IO.FileStream
        Dim sreader As System.IO.StreamReader
        Dim ultimo_estado, clase As String
        Dim duracion As TimeSpan
        Dim puerta As String
        Dim fecha As String
        Dim hora As String
        Dim relay As Byte
        Try
            inFile = File.Open(archivo, FileMode.OpenOrCreate, FileAccess.Read)

            sreader = New System.IO.StreamReader(inFile)

            reg_num = sreader.ReadLine()
            sreader.Close()

            reg_RSSI = Mid(reg_num, 25, 1)
            reg_T = Mid(reg_num, 26, 2)
            letra_A = Mid(reg_num, 1, 1)
            leido = Mid(reg_num, 2, 20)
        Catch ex As Exception
            Exit Sub
        End Try
        '************************ Obtención de fecha hora de la carga del archivo ***********************
        nombre_archivo = sacar_directorio(archivo)

        nombre_archivo = Mid(nombre_archivo, 2, Len(nombre_archivo) - 4)
        nombre_archivo = Mid(nombre_archivo, 1, 2) + "/" + Mid(nombre_archivo, 3, 2) + "/" + Mid(nombre_archivo, 5, 4) + " " + Mid(nombre_archivo, 14, 2) + ":" + Mid(nombre_archivo, 16, 2) + ":" + Mid(nombre_archivo, 18, 2)

        fyh_carga = nombre_archivo
        System.IO.File.Delete(archivo)


        tarjeta = Mid(leido, 1, 16)


        Select Case reg_RSSI
            Case "1"
                reg_RSSI = "I"
            Case "2"
                reg_RSSI = "E"
        End Select

        re = Mid(leido, 17, 2)
        bat_mon = Mid(reg_num, 24, 1)

        Select Case bat_mon
            Case "0"
                bat_mon = "0"
            Case "1"
                bat_mon = "6,66"
            Case "2"
                bat_mon = "13,32"
            Case "3"
                bat_mon = "19,98"
            Case "4"
                bat_mon = "26,64"
            Case "5"
                bat_mon = "33,30"
            Case "6"
                bat_mon = "39,96"
            Case "7"
                bat_mon = "46,62"
            Case "8"
                bat_mon = "53,28"
            Case "9"
                bat_mon = "59,94"
            Case "A"
                bat_mon = "66,60"
            Case "B"
                bat_mon = "73,26"
            Case "C"
                bat_mon = "79,92"
            Case "D"
                bat_mon = "86,58"
            Case "E"
                bat_mon = "93,24"
            Case "F"
                bat_mon = "100"
            Case Else
                bat_mon = "¿" + bat_mon + "?"
        End Select


        RSSI_leido = Convert.ToInt32(re, 16)
        If My.Settings.RSSI_minimo = "" Then
            My.Settings.RSSI_minimo = "0"
        End If

        If My.Settings.rEG_TAgRFIDA = "1" Then
            insertar_notificacion("TAG - Zona: " & letra_A & " - TAG: " & tarjeta & " - RSSI: " & RSSI_leido & " - IE : " & reg_RSSI & "- T: " & reg_T, "0")
        End If

        If My.Settings.monitorizar_timers = "1" Then
            Select Case reg_T
                Case "1"
                    U_L_RFIDA_1.Text = Now.ToString & " Zona: " & letra_A & " - TAG: " & tarjeta & " - RSSI: " & RSSI_leido & " - IE : " & reg_RSSI & " - T: " & reg_T & " - BAT: " & bat_mon & "%."
                    If T_T_1.Text = "1" Then
                        Try
                            N_e_T1.Text = Int(N_e_T1.Text) + 1
                        Catch ex As Exception

                        End Try
                    End If
                Case "2"
                    U_L_RFIDA_2.Text = Now.ToString & " Zona: " & letra_A & " - TAG: " & tarjeta & " - RSSI: " & RSSI_leido & " - IE : " & reg_RSSI & " - T: " & reg_T & " - BAT: " & bat_mon & "%."
                    If T_T_2.Text = "1" Then
                        Try
                            N_e_T2.Text = Int(N_e_T2.Text) + 1
                        Catch ex As Exception

                        End Try
                    End If
                Case "3"
                    U_L_RFIDA_3.Text = Now.ToString & " Zona: " & letra_A & " - TAG: " & tarjeta & " - RSSI: " & RSSI_leido & " - IE : " & reg_RSSI & " - T: " & reg_T & " - BAT: " & bat_mon & "%."
                    If T_T_3.Text = "1" Then
                        Try
                            N_e_T3.Text = Int(N_e_T3.Text) + 1
                        Catch ex As Exception

                        End Try
                    End If
                Case "4"
                    U_L_RFIDA_4.Text = Now.ToString & " Zona: " & letra_A & " - TAG: " & tarjeta & " - RSSI: " & RSSI_leido & " - IE : " & reg_RSSI & " - T: " & reg_T & " - BAT: " & bat_mon & "%."
                    If T_T_4.Text = "1" Then
                        Try
                            N_e_T4.Text = Int(N_e_T4.Text) + 1
                        Catch ex As Exception

                        End Try
                    End If
                Case "5"
                    U_L_RFIDA_5.Text = Now.ToString & " Zona: " & letra_A & " - TAG: " & tarjeta & " - RSSI: " & RSSI_leido & " - IE : " & reg_RSSI & " - T: " & reg_T & " - BAT: " & bat_mon & "%."
                    Try
                        N_e_T5.Text = Int(N_e_T5.Text) + 1
                    Catch ex As Exception

                    End Try
                Case "6"
                    U_L_RFIDA_6.Text = Now.ToString & " Zona: " & letra_A & " - TAG: " & tarjeta & " - RSSI: " & RSSI_leido & " - IE : " & reg_RSSI & " - T: " & reg_T & " - BAT: " & bat_mon & "%."
                    Try
                        N_e_T6.Text = Int(N_e_T6.Text) + 1
                    Catch ex As Exception

                    End Try
            End Select
        End If

        If RSSI_leido < Int(My.Settings.RSSI_minimo) Then
            Exit Sub
        End If


        Select Case reg_T
            Case "1"
                If (RSSI_leido < Int(rssi_T1.Text)) Then
                    Exit Sub
                End If
                relay = KBIOMAXctl1.ActivateRelay(Val(tipo_term.n_r_rfid_1.SelectedIndex), (Val(tipo_term.s_r_rfid_1.Text) * 10))
            Case "2"
                If (RSSI_leido < Int(rssi_T2.Text)) Then
                    Exit Sub
                End If
                relay = KBIOMAXctl2.ActivateRelay(Val(tipo_term.n_r_rfid_2.SelectedIndex), (Val(tipo_term.s_r_rfid_2.Text) * 10))
            Case "3"
                If (RSSI_leido < Int(rssi_T3.Text)) Then
                    Exit Sub
                End If
                relay = KBIOMAXctl3.ActivateRelay(Val(tipo_term.n_r_rfid_3.SelectedIndex), (Val(tipo_term.s_r_rfid_3.Text) * 10))
            Case "4"
                If (RSSI_leido < Int(rssi_T4.Text)) Then
                    Exit Sub
                End If
                relay = KBIOMAXctl4.ActivateRelay(Val(tipo_term.n_r_rfid_4.SelectedIndex), (Val(tipo_term.s_r_rfid_4.Text) * 10))
            Case "5"
                If (RSSI_leido < Int(rssi_T5.Text)) Then
                    Exit Sub
                End If
                relay = KBIOMAXctl5.ActivateRelay(Val(tipo_term.n_r_rfid_5.SelectedIndex), (Val(tipo_term.s_r_rfid_5.Text) * 10))
            Case "6"
                If (RSSI_leido < Int(rssi_T6.Text)) Then
                    Exit Sub
                End If
                relay = KBIOMAXctl6.ActivateRelay(Val(tipo_term.n_r_rfid_6.SelectedIndex), (Val(tipo_term.s_r_rfid_6.Text) * 10))
            Case "7"
                If tipo_term.r_rfid_7.Checked = True Then

                    relay = KBIOMAXctl7.ActivateRelay(Val(tipo_term.n_r_rfid_7.SelectedIndex), (Val(tipo_term.s_r_rfid_7.Text) * 10))
                End If
            Case "8"
                If tipo_term.r_rfid_8.Checked = True Then

                    relay = KBIOMAXctl8.ActivateRelay(Val(tipo_term.n_r_rfid_8.SelectedIndex), (Val(tipo_term.s_r_rfid_8.Text) * 10))
                End If
            Case "9"
                If tipo_term.r_rfid_9.Checked = True Then

                    relay = KBIOMAXctl9.ActivateRelay(Val(tipo_term.n_r_rfid_9.SelectedIndex), (Val(tipo_term.s_r_rfid_9.Text) * 10))
                End If
            Case "10"
                If tipo_term.r_rfid_10.Checked = True Then

                    relay = KBIOMAXctl10.ActivateRelay(Val(tipo_term.n_r_rfid_10.SelectedIndex), (Val(tipo_term.s_r_rfid_10.Text) * 10))
                End If
            Case "11"
                If tipo_term.r_rfid_11.Checked = True Then

                    relay = KBIOMAXctl11.ActivateRelay(Val(tipo_term.n_r_rfid_11.SelectedIndex), (Val(tipo_term.s_r_rfid_11.Text) * 10))
                End If
            Case "12"
                If tipo_term.r_rfid_12.Checked = True Then

                    relay = KBIOMAXctl12.ActivateRelay(Val(tipo_term.n_r_rfid_12.SelectedIndex), (Val(tipo_term.s_r_rfid_12.Text) * 10))
                End If
            Case "13"
                If tipo_term.r_rfid_13.Checked = True Then

                    relay = KBIOMAXctl13.ActivateRelay(Val(tipo_term.n_r_rfid_13.SelectedIndex), (Val(tipo_term.s_r_rfid_13.Text) * 10))
                End If
            Case "14"
                If tipo_term.r_rfid_14.Checked = True Then

                    relay = KBIOMAXctl14.ActivateRelay(Val(tipo_term.n_r_rfid_14.SelectedIndex), (Val(tipo_term.s_r_rfid_14.Text) * 10))
                End If
            Case "15"
                If tipo_term.r_rfid_15.Checked = True Then

                    relay = KBIOMAXctl15.ActivateRelay(Val(tipo_term.n_r_rfid_15.SelectedIndex), (Val(tipo_term.s_r_rfid_15.Text) * 10))
                End If
            Case Else
                insertar_notificacion("TAG - Zona: " & letra_A & " - TAG: " & tarjeta & " - RSSI: " & RSSI_leido & " - IE : " & reg_RSSI & "- T: " & reg_T & " Desconocido ", "0")
        End Select

        Select Case reg_RSSI
            Case "1"
                reg_RSSI = "I"
            Case "2"
                reg_RSSI = "E"
        End Select

        If dbCon_Tag2 IsNot Nothing Then
            dbCon_Tag2.Close()
        End If
        dbCon_Tag2.Open()
        Try
            Dim cmd2 = New MySqlCommand
            cmd2.Connection = dbCon_Tag2

            cmd2.CommandText = "SELECT id,nombre,apellidos,df,clase FROM usuarios where (tarjeta = @tarjeta) or ( tarjeta2 = @tarjeta);"
            cmd2.Parameters.AddWithValue("@tarjeta", tarjeta)
            cmd2.CommandType = CommandType.Text
            Dim reader2 As IDataReader
            Try
                reader2 = cmd2.ExecuteReader()
            Catch ex As Exception
                dbCon_Tag2.Close()
                insertar_notificacion("Error gestion lectura TAG Zona:" + letra_A + " TAG:" + leido + " tarjeta:" + tarjeta + " IE:" + reg_RSSI + " Error:" + ex.ToString, "0")
                Exit Sub
            End Try

            Do While reader2.Read()
                df = reader2("DF")

                If df = "F" And reg_RSSI = "E" Then
                    dbCon_Tag2.Close()

                    Exit Sub
                End If
                If df = "D" And reg_RSSI = "I" Then
                    dbCon_Tag2.Close()

                    Exit Sub
                End If

                id = reader2("id")
                nombre = reader2("nombre")
                apellido = reader2("apellidos")
                clase = reader2("clase")
                If My.Settings.Moni_bat_Tag = "1" Then
                    Try
                        If CDbl(bat_mon) < CDbl(My.Settings.Min_bateria) Then
                            If ListBox7.FindString(leido) = -1 Then
                                ListBox7.Items.Add("TAG " + leido + " de " + nombre + apellido + " tiene una bateria de " + bat_mon + " %.")
                            End If
                        End If
                    Catch ex As Exception

                    End Try

                End If
            Loop
            reader2.Close()
            reader2 = Nothing


        Catch ex As Exception
            dbCon_Tag2.Close()
            insertar_notificacion("Error gestion lectura TAG Zona int:" + letra_A + " TAG:" + leido + " tarjeta:" + tarjeta + " IE:" + reg_RSSI + " Error:" + ex.ToString, "0")
            Exit Sub
        End Try
        dbCon_Tag2.Close()
        If id = "" Then
            ListBox6.Items.Add(Now.ToString & " Zona: " & letra_A & " - TAG: " & tarjeta & " - RSSI: " & RSSI_leido & " - IE : " & reg_RSSI & " - T: " & reg_T)
            reg_listbox6.Text = ListBox6.Items.Count
            insertar_notificacion("Gestion lectura TAG Zona DESCONOCIDO :" + letra_A + " TAG:" + leido + " tarjeta:" + tarjeta + " IE:" + reg_RSSI, "0")
            Exit Sub
        Else
            hora = Format(fyh_carga, "yyyy/MM/dd")
            If df = "D" Then
                ultimo_estado = "Sale"
            Else
                ultimo_estado = "Entra"
            End If
            If clase = "1" Then
                ultimo_estado = "Persona " + ultimo_estado
            ElseIf clase = "2" Then
                ultimo_estado = "Vehiculo " + ultimo_estado
            End If
            If df = "D" Or df = "d" Then
                CAMBIAR_eSTADO_USUARIOS_DF(id, "F")
            ElseIf df = "F" Or df = "f" Then
                CAMBIAR_eSTADO_USUARIOS_DF(id, "D")
            Else
                insertar_notificacion("Error DF - Gestion TAG- DF=" + df + " con la ID: " + id + " - " + nombre + " " + apellido + " - " + letra_A + " - " + ultimo_estado, "0")
            End If
            el_df.Text = df

            If dbCon_Tag IsNot Nothing Then
                dbCon_Tag.Close()
            End If
            dbCon_Tag.Open()
            Try
                Dim cmd_user As New MySqlCommand
                cmd_user.CommandText = "INSERT INTO accesos(codusuario,usuario, fecha,hora,Puerta,Resultado) values(@codusuario,@usuario,@fecha,@hora,@puerta,@resultado)"
                cmd_user.Parameters.AddWithValue("@codusuario", id)
                cmd_user.Parameters.AddWithValue("@usuario", nombre + " " + apellido)
                cmd_user.Parameters.AddWithValue("@fecha", hora)
                cmd_user.Parameters.AddWithValue("@hora", fyh_carga.TimeOfDay.ToString)
                cmd_user.Parameters.AddWithValue("@puerta", letra_A)
                cmd_user.Parameters.AddWithValue("@resultado", ultimo_estado)
                cmd_user.CommandType = CommandType.Text
                cmd_user.Connection = dbCon_Tag
                cmd_user.ExecuteNonQuery()
                dbCon_Tag.Close()
            Catch ex As Exception
                dbCon_Tag.Close()
                insertar_notificacion("Error gestion registro acceso TAG Zona:" + letra_A + " TAG:" + leido + " tarjeta:" + tarjeta + " IE:" + reg_RSSI + " Error:" + ex.ToString, "0")
            End Try

        End If
    End Sub

End Class
