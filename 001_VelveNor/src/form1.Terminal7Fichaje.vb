Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports System.IO.Ports

Imports NITGEN.SDK.NBioBSP
Imports KNet
Imports NBioBSPCOMLib
Partial Public Class form1
    Inherits System.Windows.Forms.Form

    Private Sub anotar_fichaje7(ByVal x As Integer)

        Dim entrada_salida, DFNuevo As String
        Dim diainicio As Date
        Dim parte As Byte
        Dim cmd As MySqlCommand
        Dim SQLreader As IDataReader
        Dim num_pases_dia, num_pases_mes As Integer
        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim fecha_y_hora As DateTime
        fecha_y_hora = Now

        Dim fech As String
        fech = Format(fecha_y_hora.Date, "yyyy/MM/dd")

        fecha_y_hora = Now
        Dim hora_actual As TimeSpan = fecha_y_hora.TimeOfDay
        Dim hora_hora As Date = hora_actual.ToString
        entrada_salida = ""
        If tipo2 = "Comprobando" Then
            Exit Sub
        End If



        If num_menu_term_7 = "0,0,2" Then

            Dim cmdte As New MySqlCommand
            cmdte.Connection = dbCon
            cmdte.CommandText = "SELECT * FROM incidencias where codusuario = " & x & " AND estado = 'Iniciada' ORDER BY id"
            cmdte.CommandType = CommandType.Text
            Try
                SQLreader = cmdte.ExecuteReader()
            Catch ex As Exception
                insertar_notificacion("Error " + ex.ToString, "0")
                Exit Sub
            End Try
            idi_ult_inci_term7 = ""
            inci_act_term7 = ""
            estadoinc7 = ""
            Do While SQLreader.Read
                Try
                    idi_ult_inci_term7 = SQLreader("id")
                    inci_act_term7 = SQLreader("incidencia")
                    estadoinc7 = SQLreader("estado")
                Catch ex As Exception

                End Try
            Loop
            SQLreader.Close()
            SQLreader = Nothing

            If estadoinc7 = "Iniciada" Then
                'Sacar Aviso , Ya existe un Registro Iniciando esta Incidencia ¿Desea finalizarlo?
                If inci_act_term7 <> inci_term7 Then
                    Dim tex1, tex2, aenv As String
                    tex1 = "Incidencia N. " & inci_act_term7
                    tex1 = KimLib01.StringLen20(tex1)
                    tex2 = "Iniciada, Finalizar?"
                    tex2 = KimLib01.StringLen20(tex2)
                    aenv = tex1 & tex2
                    parte = KBIOMAXctl7.WriteDisplay(aenv)
                    num_menu_term_7 = "0,0,2,1"
                    Exit Sub
                End If

                cmd = New MySqlCommand
                cmd.CommandText = "update incidencias set hora_final= @hora_final, estado = 'Finalizada' Where ID = @id"
                cmd.Parameters.AddWithValue("@hora_final", CStr(hora_hora))
                cmd.Parameters.AddWithValue("@id", idi_ult_inci_term7 & "")
                cmd.CommandType = CommandType.Text
                cmd.Connection = dbCon
                cmd.ExecuteNonQuery()
                estinciden_term7 = "Fin"
                ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term7 & " Estado " & estinciden_term7 & " " & nom_usu_term7 & " a las " & Now.ToString
                NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term7 & " Estado " & estinciden_term7 & " " & nom_usu_term7 & " a las " & Now.ToString
                If My.Settings.no_globos <> "1" Then
                    NotifyIcon1.ShowBalloonTip(1000)
                End If
                num_menu_term_7 = "0,0,2,1,1"

            Else
                cmd = New MySqlCommand
                cmd.CommandText = "INSERT INTO incidencias(codusuario,usuario, fecha,hora_inicio,incidencia,estado) values(@codusuario,@usuario,@fecha,@hora_inicio,@incidencia,'Iniciada')"
                cmd.Parameters.AddWithValue("@codusuario", CStr(x))
                cmd.Parameters.AddWithValue("@usuario", nom_usu_term7 & "")
                cmd.Parameters.AddWithValue("@fecha", fech)
                cmd.Parameters.AddWithValue("@hora_inicio", CStr(hora_hora))
                cmd.Parameters.AddWithValue("@incidencia", inci_term7 & "")
                cmd.CommandType = CommandType.Text
                cmd.Connection = dbCon
                cmd.ExecuteNonQuery()
                estinciden_term7 = "Inicio"
                ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term7 & " Estado " & estinciden_term7 & " " & nom_usu_term7 & " a las " & Now.ToString
                NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term7 & " Estado " & estinciden_term7 & " " & nom_usu_term7 & " a las " & Now.ToString
                If My.Settings.no_globos <> "1" Then
                    NotifyIcon1.ShowBalloonTip(1000)
                End If
                num_menu_term_7 = "0,0,2,1,1"

            End If


        ElseIf num_menu_term_7 = "0,0,2,1" Then
            cmd = New MySqlCommand
            cmd.CommandText = "update incidencias set hora_final= @hora_final, estado = 'Finalizada' Where ID = @id"
            cmd.Parameters.AddWithValue("@hora_final", CStr(hora_hora))
            cmd.Parameters.AddWithValue("@id", idi_ult_inci_term7 & "")
            cmd.CommandType = CommandType.Text
            cmd.Connection = dbCon
            cmd.ExecuteNonQuery()
            estinciden_term7 = "Fin"
            ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term7 & " Estado " & estinciden_term7 & " " & nom_usu_term7 & " a las " & Now.ToString
            NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
            NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term7 & " Estado " & estinciden_term7 & " " & nom_usu_term7 & " a las " & Now.ToString
            If My.Settings.no_globos <> "1" Then
                NotifyIcon1.ShowBalloonTip(1000)
            End If
            num_menu_term_7 = "0,0,2,1,1"
            ShowWelcome7(nom_usu_term7)

        ElseIf num_menu_term_7 = "0,0b,2" Then
            'sacar tiempo de la ultima incidencia
            tiemp_inci_term7 = sacar_tiempo_inci_temp(inci_term7)
            dbCon.Open() ' sacar_tiempo_inci_temp closes it after its read
            Dim hora_hora_inciden_despues As Date
            fecha_y_hora = Now
            hora_hora_inciden_despues = fecha_y_hora.AddMinutes(tiemp_inci_term7)

            cmd = New MySqlCommand
            cmd.CommandText = "INSERT INTO incidencias(codusuario,usuario, fecha,hora_inicio,hora_final,incidencia,estado) values(@codusuario,@usuario,@fecha,@hora_inicio,@hora_final,@incidencia,'Finalizada')"
            cmd.Parameters.AddWithValue("@codusuario", CStr(x))
            cmd.Parameters.AddWithValue("@usuario", nom_usu_term7 & "")
            cmd.Parameters.AddWithValue("@fecha", fech)
            cmd.Parameters.AddWithValue("@hora_inicio", CStr(hora_hora))
            cmd.Parameters.AddWithValue("@hora_final", CStr(CDate(hora_hora_inciden_despues.TimeOfDay.ToString)))
            cmd.Parameters.AddWithValue("@incidencia", "A" & inci_term7)
            cmd.CommandType = CommandType.Text
            cmd.Connection = dbCon
            cmd.ExecuteNonQuery()
            cmd = New MySqlCommand
            cmd.CommandText = "INSERT INTO List_inc_temp(N_inci,N_emple,hora) values(@n_inci,@n_emple,@hora)"
            cmd.Parameters.AddWithValue("@n_inci", inci_term7 & "")
            cmd.Parameters.AddWithValue("@n_emple", nom_usu_term7 & "")
            cmd.Parameters.AddWithValue("@hora", CStr(hora_hora_inciden_despues))
            cmd.CommandType = CommandType.Text
            cmd.Connection = dbCon
            cmd.ExecuteNonQuery()

            estinciden_term7 = "Incidencia Automatica " & tiemp_inci_term7 & " min"

            ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term7 & " Estado " & estinciden_term7 & " " & nom_usu_term7 & " a las " & Now.ToString
            NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
            NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term7 & " Estado " & estinciden_term7 & " " & nom_usu_term7 & " a las " & Now.ToString
            If My.Settings.no_globos <> "1" Then
                NotifyIcon1.ShowBalloonTip(1000)
            End If
            num_menu_term_7 = "0,0b,2,1,1"
        ElseIf num_menu_term_7 = "0,2,1" Then

        ElseIf num_menu_term_7 = "0,2,2,2,si" Then

            'comprobar si tiene incidecia
            If dbCon IsNot Nothing Then
                dbCon.Close()
            End If
            dbCon.Open()
            Dim cmdcomp As MySqlCommand
            cmdcomp = New MySqlCommand
            cmdcomp.Connection = dbCon
            cmdcomp.CommandText = "SELECT * FROM incidencias where codusuario = " & x & " AND estado = 'Iniciada' ORDER BY id"
            cmdcomp.CommandType = CommandType.Text
            Try
                SQLreader = cmdcomp.ExecuteReader()
            Catch ex As Exception
                insertar_notificacion("Error " + ex.ToString, "0")
                Exit Sub
            End Try
            estadoinc7 = "Finalizada"
            Do While SQLreader.Read
                Try
                    idi_ult_inci_term7 = SQLreader("id")
                    inci_act_term7 = SQLreader("incidencia")
                    estadoinc7 = SQLreader("estado")
                Catch ex As Exception

                End Try
            Loop
            SQLreader.Close()
            SQLreader = Nothing
            dbCon.Close()
            If estadoinc7 = "Iniciada" Then
                Dim tex1, tex2, aenv As String
                tex1 = "Incidencia N. " & inci_act_term7
                tex1 = KimLib01.StringLen20(tex1)
                tex2 = "Iniciada, Finalizar?"
                tex2 = KimLib01.StringLen20(tex2)
                aenv = tex1 & tex2
                parte = KBIOMAXctl7.WriteDisplay(aenv)
                num_menu_term_7 = "0,0,2,1"
                seg_fich7 = "1"
                Exit Sub
            End If




            'recurpar el horario del trabajador
            If dbCon IsNot Nothing Then
                dbCon.Close()
            End If
            dbCon.Open()
            Dim cmd10 As MySqlCommand
            cmd10 = New MySqlCommand
            cmd10.Connection = dbCon
            cmd10.CommandText = "SELECT * FROM usuarios where id = " & x
            cmd10.CommandType = CommandType.Text
            Dim SQLreader10 As IDataReader
            Try
                SQLreader10 = cmd10.ExecuteReader()
            Catch ex As Exception
                insertar_notificacion("Error " + ex.ToString, "0")
                Exit Sub
            End Try
            Do While SQLreader10.Read
                nhorariora_usu_term7 = SQLreader10("horario")

                If dbCon2 IsNot Nothing Then
                    dbCon2.Close()
                End If
                dbCon2.Open()


                DFNuevo = SQLreader10("df")
                If DFNuevo = "d" Then
                    entrada_salida = "Salida"
                    Dim cmd4 As New MySqlCommand
                    cmd4.CommandText = "update usuarios set DF= 'f' Where ID = '" & x & "'"
                    cmd4.CommandType = CommandType.Text
                    cmd4.Connection = dbCon2
                    cmd4.ExecuteNonQuery()
                    Estado7 = "Salida"
                End If

                If DFNuevo = "f" Then
                    entrada_salida = "Entrada"
                    Dim cmd4 As New MySqlCommand
                    cmd4.CommandText = "update usuarios set DF= 'd' Where ID = '" & x & "'"
                    cmd4.CommandType = CommandType.Text
                    cmd4.Connection = dbCon2
                    cmd4.ExecuteNonQuery()
                    Estado7 = "Entrada"
                End If



                dbCon2.Close()
            Loop
            SQLreader10.Close()
            SQLreader10 = Nothing

            'comprobar si tiene un calendario
            Dim fecha_dia As Date = Now.Date
            Dim dia_hoy As String
            dia_hoy = Weekday(fecha_dia, FirstDayOfWeek.Monday)

            Dim hora_he1 As String
            Dim hora_hs1 As String
            Dim hora_he2 As String
            Dim hora_hs2 As String
            Dim festivo As String

            If My.Settings.Usar_calendario = True Then
                'Sacar codigo del calendario
                Dim codi_calend As String = ""
                Dim mes As String = ""
                Dim mess As String = ""
                Dim diaa As String = ""
                Dim SQLreaderCalenda As IDataReader

                mes = Now.Month
                diaa = Now.Day

                Select Case mes

                    Case "1"
                        mess = "ENERO"
                    Case "2"
                        mess = "FEBRERO"
                    Case "3"
                        mess = "MARZO"
                    Case "4"
                        mess = "ABRIL"
                    Case "5"
                        mess = "MAYO"
                    Case "6"
                        mess = "JUNIO"
                    Case "7"
                        mess = "JULIO"
                    Case "8"
                        mess = "AGOSTO"
                    Case "9"
                        mess = "SEPTIEMBRE"
                    Case "10"
                        mess = "OCTUBRE"
                    Case "11"
                        mess = "NOVIEMBRE"
                    Case "12"
                        mess = "DICIEMBRE"

                End Select

                If dbCon IsNot Nothing Then
                    dbCon.Close()
                End If
                dbCon.Open()
                Dim cmd_calen As New MySqlCommand
                cmd_calen.Connection = dbCon
                cmd_calen.CommandText = "SELECT * FROM CALENDARIO where (CODIGO_CALENDARIO = @codigo) AND (MES = @mes);"
                cmd_calen.Parameters.AddWithValue("@codigo", nhorariora_usu_term7 & "")
                cmd_calen.Parameters.AddWithValue("@mes", mess)
                cmd_calen.CommandType = CommandType.Text
                SQLreaderCalenda = cmd_calen.ExecuteReader()

                Do While SQLreaderCalenda.Read

                    If SQLreaderCalenda("L___1") = diaa Then
                        codi_calend = SQLreaderCalenda("Ln___1")
                    ElseIf SQLreaderCalenda("M___1") = diaa Then
                        codi_calend = SQLreaderCalenda("Mn___1")
                    ElseIf SQLreaderCalenda("X___1") = diaa Then
                        codi_calend = SQLreaderCalenda("Xn___1")
                    ElseIf SQLreaderCalenda("J___1") = diaa Then
                        codi_calend = SQLreaderCalenda("Jn___1")
                    ElseIf SQLreaderCalenda("V___1") = diaa Then
                        codi_calend = SQLreaderCalenda("Vn___1")
                    ElseIf SQLreaderCalenda("S___1") = diaa Then
                        codi_calend = SQLreaderCalenda("Sn___1")
                    ElseIf SQLreaderCalenda("D___1") = diaa Then
                        codi_calend = SQLreaderCalenda("Dn___1")

                    ElseIf SQLreaderCalenda("L___2") = diaa Then
                        codi_calend = SQLreaderCalenda("Ln___2")
                    ElseIf SQLreaderCalenda("M___2") = diaa Then
                        codi_calend = SQLreaderCalenda("Mn___2")
                    ElseIf SQLreaderCalenda("X___2") = diaa Then
                        codi_calend = SQLreaderCalenda("Xn___2")
                    ElseIf SQLreaderCalenda("J___2") = diaa Then
                        codi_calend = SQLreaderCalenda("Jn___2")
                    ElseIf SQLreaderCalenda("V___2") = diaa Then
                        codi_calend = SQLreaderCalenda("Vn___2")
                    ElseIf SQLreaderCalenda("S___2") = diaa Then
                        codi_calend = SQLreaderCalenda("Sn___2")
                    ElseIf SQLreaderCalenda("D___2") = diaa Then
                        codi_calend = SQLreaderCalenda("Dn___2")

                    ElseIf SQLreaderCalenda("L___3") = diaa Then
                        codi_calend = SQLreaderCalenda("Ln___3")
                    ElseIf SQLreaderCalenda("M___3") = diaa Then
                        codi_calend = SQLreaderCalenda("Mn___3")
                    ElseIf SQLreaderCalenda("X___3") = diaa Then
                        codi_calend = SQLreaderCalenda("Xn___3")
                    ElseIf SQLreaderCalenda("J___3") = diaa Then
                        codi_calend = SQLreaderCalenda("Jn___3")
                    ElseIf SQLreaderCalenda("V___3") = diaa Then
                        codi_calend = SQLreaderCalenda("Vn___3")
                    ElseIf SQLreaderCalenda("S___3") = diaa Then
                        codi_calend = SQLreaderCalenda("Sn___3")
                    ElseIf SQLreaderCalenda("D___3") = diaa Then
                        codi_calend = SQLreaderCalenda("Dn___3")

                    ElseIf SQLreaderCalenda("L___4") = diaa Then
                        codi_calend = SQLreaderCalenda("Ln___4")
                    ElseIf SQLreaderCalenda("M___4") = diaa Then
                        codi_calend = SQLreaderCalenda("Mn___4")
                    ElseIf SQLreaderCalenda("X___4") = diaa Then
                        codi_calend = SQLreaderCalenda("Xn___4")
                    ElseIf SQLreaderCalenda("J___4") = diaa Then
                        codi_calend = SQLreaderCalenda("Jn___4")
                    ElseIf SQLreaderCalenda("V___4") = diaa Then
                        codi_calend = SQLreaderCalenda("Vn___4")
                    ElseIf SQLreaderCalenda("S___4") = diaa Then
                        codi_calend = SQLreaderCalenda("Sn___4")
                    ElseIf SQLreaderCalenda("D___4") = diaa Then
                        codi_calend = SQLreaderCalenda("Dn___4")

                    ElseIf SQLreaderCalenda("L___5") = diaa Then
                        codi_calend = SQLreaderCalenda("Ln___5")
                    ElseIf SQLreaderCalenda("M___5") = diaa Then
                        codi_calend = SQLreaderCalenda("Mn___5")
                    ElseIf SQLreaderCalenda("X___5") = diaa Then
                        codi_calend = SQLreaderCalenda("Xn___5")
                    ElseIf SQLreaderCalenda("J___5") = diaa Then
                        codi_calend = SQLreaderCalenda("Jn___5")
                    ElseIf SQLreaderCalenda("V___5") = diaa Then
                        codi_calend = SQLreaderCalenda("Vn___5")
                    ElseIf SQLreaderCalenda("S___5") = diaa Then
                        codi_calend = SQLreaderCalenda("Sn___5")
                    ElseIf SQLreaderCalenda("D___5") = diaa Then
                        codi_calend = SQLreaderCalenda("Dn___5")

                    ElseIf SQLreaderCalenda("L___6") = diaa Then
                        codi_calend = SQLreaderCalenda("Ln___6")
                    ElseIf SQLreaderCalenda("M___6") = diaa Then
                        codi_calend = SQLreaderCalenda("Mn___6")
                    ElseIf SQLreaderCalenda("X___6") = diaa Then
                        codi_calend = SQLreaderCalenda("Xn___6")
                    ElseIf SQLreaderCalenda("J___6") = diaa Then
                        codi_calend = SQLreaderCalenda("Jn___6")
                    ElseIf SQLreaderCalenda("V___6") = diaa Then
                        codi_calend = SQLreaderCalenda("Vn___6")
                    ElseIf SQLreaderCalenda("S___6") = diaa Then
                        codi_calend = SQLreaderCalenda("Sn___6")
                    ElseIf SQLreaderCalenda("D___6") = diaa Then
                        codi_calend = SQLreaderCalenda("Dn___6")

                    End If
                Loop

                SQLreaderCalenda.Close()
                SQLreaderCalenda = Nothing
                dbCon.Close()

                codi_calend = Trim(Mid(codi_calend, 2, 1))

                If codi_calend = "a" Then
                    codi_calend = "10"
                ElseIf codi_calend = "b" Then
                    codi_calend = "11"
                ElseIf codi_calend = "c" Then
                    codi_calend = "12"
                ElseIf codi_calend = "d" Then
                    codi_calend = "13"
                ElseIf codi_calend = "e" Then
                    codi_calend = "14"
                ElseIf codi_calend = "f" Then
                    codi_calend = "15"
                ElseIf codi_calend = "g" Then
                    codi_calend = "16"
                ElseIf codi_calend = "h" Then
                    codi_calend = "17"
                ElseIf codi_calend = "i" Then
                    codi_calend = "18"
                ElseIf codi_calend = "j" Then
                    codi_calend = "19"
                ElseIf codi_calend = "k" Then
                    codi_calend = "20"
                ElseIf codi_calend = "l" Then
                    codi_calend = "21"
                ElseIf codi_calend = "m" Then
                    codi_calend = "22"
                ElseIf codi_calend = "n" Then
                    codi_calend = "23"
                ElseIf codi_calend = "o" Then
                    codi_calend = "24"
                ElseIf codi_calend = "p" Then
                    codi_calend = "25"
                ElseIf codi_calend = "q" Then
                    codi_calend = "26"
                ElseIf codi_calend = "r" Then
                    codi_calend = "27"
                End If

                If codi_calend <> "" Then codi_calend = Int(codi_calend) + 1

                If dbCon IsNot Nothing Then
                    dbCon.Close()
                End If
                dbCon.Open()
                Dim cmd50 As MySqlCommand
                cmd50 = New MySqlCommand
                cmd50.Connection = dbCon
                cmd50.CommandText = "SELECT * FROM TRAMO_HORARIO where ID = @id;"
                cmd50.Parameters.AddWithValue("@id", codi_calend & "")
                cmd50.CommandType = CommandType.Text
                Dim SQLreader50 As IDataReader
                SQLreader50 = cmd50.ExecuteReader()

                Do While SQLreader50.Read

                    hora_he1 = SQLreader50("he1")
                    hora_hs1 = SQLreader50("hs1")
                    hora_he2 = SQLreader50("he2")
                    hora_hs2 = SQLreader50("hs2")
                    festivo = SQLreader50("lABORABLE")

                Loop
                SQLreader50.Close()
                SQLreader50 = Nothing
                dbCon.Close()



            Else
                'Sacar el horario
                If dbCon IsNot Nothing Then
                    dbCon.Close()
                End If
                dbCon.Open()
                Dim cmd20 As MySqlCommand
                cmd20 = New MySqlCommand
                cmd20.Connection = dbCon
                cmd20.CommandText = "SELECT * FROM horarios where id = @id"
                cmd20.Parameters.AddWithValue("@id", nhorariora_usu_term7 & "")
                cmd20.CommandType = CommandType.Text
                Dim SQLreader20 As IDataReader
                SQLreader20 = cmd20.ExecuteReader()

                Do While SQLreader20.Read

                    Select Case dia_hoy

                        Case 1
                            hora_he1 = SQLreader20("lhe1")
                            hora_hs1 = SQLreader20("lhs1")
                            hora_he2 = SQLreader20("lhe2")
                            hora_hs2 = SQLreader20("lhs2")
                            festivo = SQLreader20("ll")
                        Case 2
                            hora_he1 = SQLreader20("mhe1")
                            hora_hs1 = SQLreader20("mhs1")
                            hora_he2 = SQLreader20("mhe2")
                            hora_hs2 = SQLreader20("mhs2")
                            festivo = SQLreader20("ml")
                        Case 3
                            hora_he1 = SQLreader20("xhe1")
                            hora_hs1 = SQLreader20("xhs1")
                            hora_he2 = SQLreader20("xhe2")
                            hora_hs2 = SQLreader20("xhs2")
                            festivo = SQLreader20("xl")
                        Case 4
                            hora_he1 = SQLreader20("jhe1")
                            hora_hs1 = SQLreader20("jhs1")
                            hora_he2 = SQLreader20("jhe2")
                            hora_hs2 = SQLreader20("jhs2")
                            festivo = SQLreader20("jl")
                        Case 5
                            hora_he1 = SQLreader20("vhe1")
                            hora_hs1 = SQLreader20("vhs1")
                            hora_he2 = SQLreader20("vhe2")
                            hora_hs2 = SQLreader20("vhs2")
                            festivo = SQLreader20("vl")
                        Case 6
                            hora_he1 = SQLreader20("she1")
                            hora_hs1 = SQLreader20("shs1")
                            hora_he2 = SQLreader20("she2")
                            hora_hs2 = SQLreader20("shs2")
                            festivo = SQLreader20("sl")
                        Case 7
                            hora_he1 = SQLreader20("dhe1")
                            hora_hs1 = SQLreader20("dhs1")
                            hora_he2 = SQLreader20("dhe2")
                            hora_hs2 = SQLreader20("dhs2")
                            festivo = SQLreader20("dl")
                        Case 0
                            hora_he1 = SQLreader20("dhe1")
                            hora_hs1 = SQLreader20("dhs1")
                            hora_he2 = SQLreader20("dhe2")
                            hora_hs2 = SQLreader20("dhs2")
                            festivo = SQLreader20("dl")
                    End Select

                Loop
                SQLreader20.Close()
                SQLreader20 = Nothing
                dbCon.Close()
            End If

            retraso = "00:00"
            anticipo = "00:00"
            tiempo_fichaje_term7 = Now.ToString
            Select Case If(hora_hs1 Is Nothing, "", Estado7)
                Case "Entrada"
                    If hora_hora < hora_hs1 Then

                        If hora_hora > hora_he1 Then

                            diainicio = hora_he1
                            retraso = sTiempo(diainicio, hora_hora)
                            anticipo = "00:00"
                            If My.Settings.mostrar_llt_sp = "1" Then
                                tiempo_fichaje_term7 = "Llega Tarde " & retraso
                            Else
                                tiempo_fichaje_term7 = Now.ToString
                            End If
                        Else
                            diainicio = hora_he1
                            anticipo = sTiempo(hora_hora, diainicio)
                            retraso = "00:00"
                            If My.Settings.mostrar_llt_sp = "1" Then
                                tiempo_fichaje_term7 = "Llega Pronto " & anticipo
                            Else
                                tiempo_fichaje_term7 = Now.ToString
                            End If

                        End If
                    ElseIf hora_hora < hora_hs2 Then
                        If hora_hora > hora_he2 Then
                            diainicio = hora_he2
                            retraso = sTiempo(diainicio, hora_hora)
                            anticipo = "00:00"
                            If My.Settings.mostrar_llt_sp = "1" Then
                                tiempo_fichaje_term7 = "Llega Tarde " & retraso
                            Else
                                tiempo_fichaje_term7 = Now.ToString
                            End If
                        Else
                            diainicio = hora_he2
                            retraso = "00:00"
                            anticipo = sTiempo(hora_hora, diainicio)
                            If My.Settings.mostrar_llt_sp = "1" Then
                                tiempo_fichaje_term7 = "Llega Pronto " & anticipo
                            Else
                                tiempo_fichaje_term7 = Now.ToString
                            End If
                        End If
                    End If

                Case "Salida"
                    If hora_hora < hora_he2 Then
                        If hora_hora < hora_hs1 Then
                            diainicio = hora_hs1
                            retraso = sTiempo(hora_hora, diainicio)
                            anticipo = "00:00"
                            If My.Settings.mostrar_llt_sp = "1" Then
                                tiempo_fichaje_term7 = "Sale Pronto " & retraso
                            Else
                                tiempo_fichaje_term7 = Now.ToString
                            End If
                        Else
                            diainicio = hora_hs1
                            anticipo = sTiempo(diainicio, hora_hora)
                            retraso = "00:00"
                            If My.Settings.mostrar_llt_sp = "1" Then
                                tiempo_fichaje_term7 = "Sale Tarde " & anticipo
                            Else
                                tiempo_fichaje_term7 = Now.ToString
                            End If
                        End If
                    ElseIf hora_hora > hora_he2 Then
                        If hora_hora < hora_hs2 Then
                            diainicio = hora_hs2
                            retraso = sTiempo(hora_hora, diainicio)
                            anticipo = "00:00"
                            If My.Settings.mostrar_llt_sp = "1" Then
                                tiempo_fichaje_term7 = "Sale Pronto " & retraso
                            Else
                                tiempo_fichaje_term7 = Now.ToString
                            End If
                        Else
                            diainicio = hora_hs2
                            anticipo = sTiempo(diainicio, hora_hora)
                            retraso = "00:00"
                            If My.Settings.mostrar_llt_sp = "1" Then
                                tiempo_fichaje_term7 = "Sale Tarde " & anticipo
                            Else
                                tiempo_fichaje_term7 = Now.ToString
                            End If
                        End If
                    End If

            End Select
            Dim cmd2 As MySqlCommand
            If dbCon IsNot Nothing Then
                dbCon.Close()
            End If
            dbCon.Open()
            cmd2 = New MySqlCommand
            cmd2.CommandText = "INSERT INTO fichajes(codusuario,usuario, fecha,hora,retraso,anticipo,ES) values(@codusuario,@usuario,@fecha,@hora,@retraso,@anticipo,@es)"
            cmd2.Parameters.AddWithValue("@codusuario", CStr(x))
            cmd2.Parameters.AddWithValue("@usuario", nom_usu_term7 & "")
            cmd2.Parameters.AddWithValue("@fecha", fech)
            cmd2.Parameters.AddWithValue("@hora", CStr(hora_hora))
            cmd2.Parameters.AddWithValue("@retraso", CStr(retraso))
            cmd2.Parameters.AddWithValue("@anticipo", CStr(anticipo))
            cmd2.Parameters.AddWithValue("@es", entrada_salida & "")
            cmd2.CommandType = CommandType.Text
            cmd2.Connection = dbCon
            cmd2.ExecuteNonQuery()

            dbCon.Close()
            ToolStripStatusLabel1.Text = "Ultimo registro " & Estado7 & " " & nom_usu_term7 & " a las " & Now.ToString
            NotifyIcon1.BalloonTipTitle = "GarriNo - Fichaje"
            NotifyIcon1.BalloonTipText = "Ultimo registro " & Estado7 & " " & nom_usu_term7 & " a las " & Now.ToString
            If My.Settings.no_globos <> "1" Then
                NotifyIcon1.ShowBalloonTip(1000)
            End If

        ElseIf num_menu_term_7 = "0,1,2" Or num_menu_term_7 = "0,1,2,2,si" Then
            num_menu_term_7 = "0,1,2,no"

            'comprobar si es normal o entra solo en la modalidad
            If puerta7 = "1" Then
                If siaccz1 = 1 Then

                    acchorario7 = haccz1

                Else
                    b7enprocesoa = False
                    b7enprocesoa3 = True
                    Exit Sub
                End If
            ElseIf puerta7 = "2" Then
                If siaccz2 = 1 Then

                    acchorario7 = haccz2

                Else
                    b7enprocesoa = False
                    b7enprocesoa3 = True
                    Exit Sub
                End If
            ElseIf puerta7 = "3" Then
                If siaccz3 = 1 Then

                    acchorario7 = haccz3

                Else
                    b7enprocesoa = False
                    b7enprocesoa3 = True
                    Exit Sub
                End If
            ElseIf puerta7 = "4" Then
                If siaccz4 = 1 Then

                    acchorario7 = haccz4

                Else
                    b7enprocesoa = False
                    b7enprocesoa3 = True
                    Exit Sub
                End If
            ElseIf puerta7 = "5" Then
                If siaccz5 = 1 Then

                    acchorario7 = haccz5

                Else
                    b7enprocesoa = False
                    b7enprocesoa3 = True
                    Exit Sub
                End If
            ElseIf puerta7 = "6" Then
                If siaccz6 = 1 Then

                    acchorario7 = haccz6

                Else
                    b7enprocesoa = False
                    b7enprocesoa3 = True
                    Exit Sub
                End If
            ElseIf puerta7 = "7" Then
                If siaccz7 = 1 Then

                    acchorario7 = haccz7

                Else
                    b7enprocesoa = False
                    b7enprocesoa3 = True
                    Exit Sub
                End If
            ElseIf puerta7 = "8" Then
                If siaccz8 = 1 Then

                    acchorario7 = haccz8

                Else
                    b7enprocesoa = False
                    b7enprocesoa3 = True
                    Exit Sub
                End If
            ElseIf puerta7 = "9" Then
                If siaccz9 = 1 Then

                    acchorario7 = haccz9

                Else
                    b7enprocesoa = False
                    b7enprocesoa3 = True
                    Exit Sub
                End If
            ElseIf puerta7 = "10" Then
                If siaccz10 = 1 Then

                    acchorario7 = haccz10

                Else
                    b7enprocesoa = False
                    b7enprocesoa3 = True
                    Exit Sub
                End If
            ElseIf puerta7 = "11" Then
                If siaccz11 = 1 Then

                    acchorario7 = haccz11

                Else
                    b7enprocesoa = False
                    b7enprocesoa3 = True
                    Exit Sub
                End If
            ElseIf puerta7 = "12" Then
                If siaccz12 = 1 Then

                    acchorario7 = haccz12

                Else
                    b7enprocesoa = False
                    b7enprocesoa3 = True
                    Exit Sub
                End If
            ElseIf puerta7 = "13" Then
                If siaccz13 = 1 Then

                    acchorario7 = haccz13

                Else
                    b7enprocesoa = False
                    b7enprocesoa3 = True
                    Exit Sub
                End If
            ElseIf puerta7 = "14" Then
                If siaccz14 = 1 Then

                    acchorario7 = haccz14

                Else
                    b7enprocesoa = False
                    b7enprocesoa3 = True
                    Exit Sub
                End If
            ElseIf puerta7 = "15" Then
                If siaccz15 = 1 Then

                    acchorario7 = haccz15

                Else
                    b7enprocesoa = False
                    b7enprocesoa3 = True
                    Exit Sub
                End If
            End If

            num_pases_dia = buscar_numero_pases_dia(x, fech, "")
            If max_acc_dia_7 > 0 Then
                If num_pases_dia >= Int(max_acc_dia_7) Then
                    b7enprocesoa = False
                    b7enprocesoa3 = True
                    Exit Sub
                End If
            End If

            num_pases_mes = buscar_numero_pases_mes(x)
            If max_acc_mes_7 > 0 Then
                If num_pases_mes >= Int(max_acc_mes_7) Then
                    b7enprocesoa = False
                    b7enprocesoa3 = True
                    Exit Sub
                End If
            End If

            Dim fecha_hoy As String
            fecha_hoy = Now.DayOfWeek
            Dim hora_he1 As String = ""
            Dim hora_hs1 As String = ""
            Dim hora_he2 As String = ""
            Dim hora_hs2 As String = ""
            Dim festivo As String = ""
            If My.Settings.Usar_calendario = True Then
                'Sacar codigo del calendario
                Dim codi_calend As String = ""
                Dim mes As String = ""
                Dim mess As String = ""
                Dim diaa As String = ""
                Dim SQLreaderCalenda As IDataReader

                mes = Now.Month
                diaa = Now.Day

                Select Case mes

                    Case "1"
                        mess = "ENERO"
                    Case "2"
                        mess = "FEBRERO"
                    Case "3"
                        mess = "MARZO"
                    Case "4"
                        mess = "ABRIL"
                    Case "5"
                        mess = "MAYO"
                    Case "6"
                        mess = "JUNIO"
                    Case "7"
                        mess = "JULIO"
                    Case "8"
                        mess = "AGOSTO"
                    Case "9"
                        mess = "SEPTIEMBRE"
                    Case "10"
                        mess = "OCTUBRE"
                    Case "11"
                        mess = "NOVIEMBRE"
                    Case "12"
                        mess = "DICIEMBRE"

                End Select

                If dbCon IsNot Nothing Then
                    dbCon.Close()
                End If
                dbCon.Open()

                Dim cmd_calen As New MySqlCommand
                cmd_calen.Connection = dbCon
                cmd_calen.CommandText = "SELECT * FROM CALENDARIO where (CODIGO_CALENDARIO = @codigo) AND (MES = @mes);"
                cmd_calen.Parameters.AddWithValue("@codigo", acchorario7 & "")
                cmd_calen.Parameters.AddWithValue("@mes", mess)
                cmd_calen.CommandType = CommandType.Text
                SQLreaderCalenda = cmd_calen.ExecuteReader()

                Do While SQLreaderCalenda.Read

                    If SQLreaderCalenda("L___1") = diaa Then
                        codi_calend = SQLreaderCalenda("Ln___1")
                    ElseIf SQLreaderCalenda("M___1") = diaa Then
                        codi_calend = SQLreaderCalenda("Mn___1")
                    ElseIf SQLreaderCalenda("X___1") = diaa Then
                        codi_calend = SQLreaderCalenda("Xn___1")
                    ElseIf SQLreaderCalenda("J___1") = diaa Then
                        codi_calend = SQLreaderCalenda("Jn___1")
                    ElseIf SQLreaderCalenda("V___1") = diaa Then
                        codi_calend = SQLreaderCalenda("Vn___1")
                    ElseIf SQLreaderCalenda("S___1") = diaa Then
                        codi_calend = SQLreaderCalenda("Sn___1")
                    ElseIf SQLreaderCalenda("D___1") = diaa Then
                        codi_calend = SQLreaderCalenda("Dn___1")

                    ElseIf SQLreaderCalenda("L___2") = diaa Then
                        codi_calend = SQLreaderCalenda("Ln___2")
                    ElseIf SQLreaderCalenda("M___2") = diaa Then
                        codi_calend = SQLreaderCalenda("Mn___2")
                    ElseIf SQLreaderCalenda("X___2") = diaa Then
                        codi_calend = SQLreaderCalenda("Xn___2")
                    ElseIf SQLreaderCalenda("J___2") = diaa Then
                        codi_calend = SQLreaderCalenda("Jn___2")
                    ElseIf SQLreaderCalenda("V___2") = diaa Then
                        codi_calend = SQLreaderCalenda("Vn___2")
                    ElseIf SQLreaderCalenda("S___2") = diaa Then
                        codi_calend = SQLreaderCalenda("Sn___2")
                    ElseIf SQLreaderCalenda("D___2") = diaa Then
                        codi_calend = SQLreaderCalenda("Dn___2")

                    ElseIf SQLreaderCalenda("L___3") = diaa Then
                        codi_calend = SQLreaderCalenda("Ln___3")
                    ElseIf SQLreaderCalenda("M___3") = diaa Then
                        codi_calend = SQLreaderCalenda("Mn___3")
                    ElseIf SQLreaderCalenda("X___3") = diaa Then
                        codi_calend = SQLreaderCalenda("Xn___3")
                    ElseIf SQLreaderCalenda("J___3") = diaa Then
                        codi_calend = SQLreaderCalenda("Jn___3")
                    ElseIf SQLreaderCalenda("V___3") = diaa Then
                        codi_calend = SQLreaderCalenda("Vn___3")
                    ElseIf SQLreaderCalenda("S___3") = diaa Then
                        codi_calend = SQLreaderCalenda("Sn___3")
                    ElseIf SQLreaderCalenda("D___3") = diaa Then
                        codi_calend = SQLreaderCalenda("Dn___3")

                    ElseIf SQLreaderCalenda("L___4") = diaa Then
                        codi_calend = SQLreaderCalenda("Ln___4")
                    ElseIf SQLreaderCalenda("M___4") = diaa Then
                        codi_calend = SQLreaderCalenda("Mn___4")
                    ElseIf SQLreaderCalenda("X___4") = diaa Then
                        codi_calend = SQLreaderCalenda("Xn___4")
                    ElseIf SQLreaderCalenda("J___4") = diaa Then
                        codi_calend = SQLreaderCalenda("Jn___4")
                    ElseIf SQLreaderCalenda("V___4") = diaa Then
                        codi_calend = SQLreaderCalenda("Vn___4")
                    ElseIf SQLreaderCalenda("S___4") = diaa Then
                        codi_calend = SQLreaderCalenda("Sn___4")
                    ElseIf SQLreaderCalenda("D___4") = diaa Then
                        codi_calend = SQLreaderCalenda("Dn___4")

                    ElseIf SQLreaderCalenda("L___5") = diaa Then
                        codi_calend = SQLreaderCalenda("Ln___5")
                    ElseIf SQLreaderCalenda("M___5") = diaa Then
                        codi_calend = SQLreaderCalenda("Mn___5")
                    ElseIf SQLreaderCalenda("X___5") = diaa Then
                        codi_calend = SQLreaderCalenda("Xn___5")
                    ElseIf SQLreaderCalenda("J___5") = diaa Then
                        codi_calend = SQLreaderCalenda("Jn___5")
                    ElseIf SQLreaderCalenda("V___5") = diaa Then
                        codi_calend = SQLreaderCalenda("Vn___5")
                    ElseIf SQLreaderCalenda("S___5") = diaa Then
                        codi_calend = SQLreaderCalenda("Sn___5")
                    ElseIf SQLreaderCalenda("D___5") = diaa Then
                        codi_calend = SQLreaderCalenda("Dn___5")

                    ElseIf SQLreaderCalenda("L___6") = diaa Then
                        codi_calend = SQLreaderCalenda("Ln___6")
                    ElseIf SQLreaderCalenda("M___6") = diaa Then
                        codi_calend = SQLreaderCalenda("Mn___6")
                    ElseIf SQLreaderCalenda("X___6") = diaa Then
                        codi_calend = SQLreaderCalenda("Xn___6")
                    ElseIf SQLreaderCalenda("J___6") = diaa Then
                        codi_calend = SQLreaderCalenda("Jn___6")
                    ElseIf SQLreaderCalenda("V___6") = diaa Then
                        codi_calend = SQLreaderCalenda("Vn___6")
                    ElseIf SQLreaderCalenda("S___6") = diaa Then
                        codi_calend = SQLreaderCalenda("Sn___6")
                    ElseIf SQLreaderCalenda("D___6") = diaa Then
                        codi_calend = SQLreaderCalenda("Dn___6")

                    End If
                Loop

                SQLreaderCalenda.Close()
                SQLreaderCalenda = Nothing
                dbCon.Close()

                codi_calend = Trim(Mid(codi_calend, 2, 1))
                If codi_calend = "" Then
                    b7enprocesoa = False
                    b7enprocesoa3 = True
                    Exit Sub
                End If

                If codi_calend = "a" Then
                    codi_calend = "10"
                ElseIf codi_calend = "b" Then
                    codi_calend = "11"
                ElseIf codi_calend = "c" Then
                    codi_calend = "12"
                ElseIf codi_calend = "d" Then
                    codi_calend = "13"
                ElseIf codi_calend = "e" Then
                    codi_calend = "14"
                ElseIf codi_calend = "f" Then
                    codi_calend = "15"
                ElseIf codi_calend = "g" Then
                    codi_calend = "16"
                ElseIf codi_calend = "h" Then
                    codi_calend = "17"
                ElseIf codi_calend = "i" Then
                    codi_calend = "18"
                ElseIf codi_calend = "j" Then
                    codi_calend = "19"
                ElseIf codi_calend = "k" Then
                    codi_calend = "20"
                ElseIf codi_calend = "l" Then
                    codi_calend = "21"
                ElseIf codi_calend = "m" Then
                    codi_calend = "22"
                ElseIf codi_calend = "n" Then
                    codi_calend = "23"
                ElseIf codi_calend = "o" Then
                    codi_calend = "24"
                ElseIf codi_calend = "p" Then
                    codi_calend = "25"
                ElseIf codi_calend = "q" Then
                    codi_calend = "26"
                ElseIf codi_calend = "r" Then
                    codi_calend = "27"
                End If

                codi_calend = Int(codi_calend) + 1

                If dbCon IsNot Nothing Then
                    dbCon.Close()
                End If
                dbCon.Open()
                Dim cmd20 As MySqlCommand
                cmd20 = New MySqlCommand
                cmd20.Connection = dbCon
                cmd20.CommandText = "SELECT * FROM TRAMO_HORARIO where ID = @id;"
                cmd20.Parameters.AddWithValue("@id", codi_calend & "")
                cmd20.CommandType = CommandType.Text
                Dim SQLreader20 As IDataReader
                SQLreader20 = cmd20.ExecuteReader()

                Do While SQLreader20.Read

                    hora_he1 = SQLreader20("he1")
                    hora_hs1 = SQLreader20("hs1")
                    hora_he2 = SQLreader20("he2")
                    hora_hs2 = SQLreader20("hs2")
                    festivo = SQLreader20("lABORABLE")

                Loop
                SQLreader20.Close()
                SQLreader20 = Nothing
                dbCon.Close()
            Else
                Dim cmd20 As MySqlCommand
                cmd20 = New MySqlCommand
                cmd20.Connection = dbCon
                cmd20.CommandText = "SELECT * FROM horarios where id = @id"
                cmd20.Parameters.AddWithValue("@id", acchorario7 & "")
                cmd20.CommandType = CommandType.Text
                Dim SQLreader20 As IDataReader
                SQLreader20 = cmd20.ExecuteReader()

                Do While SQLreader20.Read

                    Select Case fecha_hoy

                        Case 1
                            hora_he1 = SQLreader20("lhe1")
                            hora_hs1 = SQLreader20("lhs1")
                            hora_he2 = SQLreader20("lhe2")
                            hora_hs2 = SQLreader20("lhs2")
                            festivo = SQLreader20("ll")
                        Case 2
                            hora_he1 = SQLreader20("mhe1")
                            hora_hs1 = SQLreader20("mhs1")
                            hora_he2 = SQLreader20("mhe2")
                            hora_hs2 = SQLreader20("mhs2")
                            festivo = SQLreader20("ml")
                        Case 3
                            hora_he1 = SQLreader20("xhe1")
                            hora_hs1 = SQLreader20("xhs1")
                            hora_he2 = SQLreader20("xhe2")
                            hora_hs2 = SQLreader20("xhs2")
                            festivo = SQLreader20("xl")
                        Case 4
                            hora_he1 = SQLreader20("jhe1")
                            hora_hs1 = SQLreader20("jhs1")
                            hora_he2 = SQLreader20("jhe2")
                            hora_hs2 = SQLreader20("jhs2")
                            festivo = SQLreader20("jl")
                        Case 5
                            hora_he1 = SQLreader20("vhe1")
                            hora_hs1 = SQLreader20("vhs1")
                            hora_he2 = SQLreader20("vhe2")
                            hora_hs2 = SQLreader20("vhs2")
                            festivo = SQLreader20("vl")
                        Case 6
                            hora_he1 = SQLreader20("she1")
                            hora_hs1 = SQLreader20("shs1")
                            hora_he2 = SQLreader20("she2")
                            hora_hs2 = SQLreader20("shs2")
                            festivo = SQLreader20("sl")
                        Case 7
                            hora_he1 = SQLreader20("dhe1")
                            hora_hs1 = SQLreader20("dhs1")
                            hora_he2 = SQLreader20("dhe2")
                            hora_hs2 = SQLreader20("dhs2")
                            festivo = SQLreader20("dl")
                        Case 0
                            hora_he1 = SQLreader20("dhe1")
                            hora_hs1 = SQLreader20("dhs1")
                            hora_he2 = SQLreader20("dhe2")
                            hora_hs2 = SQLreader20("dhs2")
                            festivo = SQLreader20("dl")
                    End Select

                Loop
                SQLreader20.Close()
                SQLreader20 = Nothing
            End If

            If Val(festivo) = 0 Then
                b7enprocesoa = False
                b7enprocesoa3 = True
                Exit Sub
            End If
            accporhora7 = False
            If hora_hora > hora_he1 And hora_hora < hora_hs1 Then
                num_menu_term_7 = "0,1,2,si"
            End If
            If hora_hora > hora_he2 And hora_hora < hora_hs2 Then
                num_menu_term_7 = "0,1,2,si"
            End If


            If puerta7 = "1" Then
                If num_menu_term_7 = "0,1,2,si" And otp1.Text = "1" Then
                    Dim tex1, tex2, aenv As String
                    tex1 = "Introduzca Password:"
                    tex1 = KimLib01.StringLen20(tex1)
                    aenv = tex1 & tex2
                    parte = KBIOMAXctl7.WriteDisplay(aenv)
                    num_menu_term_7 = "0,4"
                    While num_menu_term_7 = "0,4"
                        Application.DoEvents()
                    End While
                End If
            ElseIf puerta7 = "2" Then
                If num_menu_term_7 = "0,1,2,si" And otp2.Text = "1" Then
                    Dim tex1, tex2, aenv As String
                    tex1 = "Introduzca Password:"
                    tex1 = KimLib01.StringLen20(tex1)
                    aenv = tex1 & tex2
                    parte = KBIOMAXctl7.WriteDisplay(aenv)
                    num_menu_term_7 = "0,4"
                    While num_menu_term_7 = "0,4"
                        Application.DoEvents()
                    End While
                End If
            ElseIf puerta7 = "3" Then
                If num_menu_term_7 = "0,1,2,si" And otp3.Text = "1" Then
                    Dim tex1, tex2, aenv As String
                    tex1 = "Introduzca Password:"
                    tex1 = KimLib01.StringLen20(tex1)
                    aenv = tex1 & tex2
                    parte = KBIOMAXctl7.WriteDisplay(aenv)
                    num_menu_term_7 = "0,4"
                    While num_menu_term_7 = "0,4"
                        Application.DoEvents()
                    End While
                End If
            ElseIf puerta7 = "4" Then
                If num_menu_term_7 = "0,1,2,si" And otp4.Text = "1" Then
                    Dim tex1, tex2, aenv As String
                    tex1 = "Introduzca Password:"
                    tex1 = KimLib01.StringLen20(tex1)
                    aenv = tex1 & tex2
                    parte = KBIOMAXctl7.WriteDisplay(aenv)
                    num_menu_term_7 = "0,4"
                    While num_menu_term_7 = "0,4"
                        Application.DoEvents()
                    End While
                End If
            ElseIf puerta7 = "5" Then
                If num_menu_term_7 = "0,1,2,si" And otp5.Text = "1" Then
                    Dim tex1, tex2, aenv As String
                    tex1 = "Introduzca Password:"
                    tex1 = KimLib01.StringLen20(tex1)
                    aenv = tex1 & tex2
                    parte = KBIOMAXctl7.WriteDisplay(aenv)
                    num_menu_term_7 = "0,4"
                    While num_menu_term_7 = "0,4"
                        Application.DoEvents()
                    End While
                End If
            ElseIf puerta7 = "6" Then
                If num_menu_term_7 = "0,1,2,si" And otp6.Text = "1" Then
                    Dim tex1, tex2, aenv As String
                    tex1 = "Introduzca Password:"
                    tex1 = KimLib01.StringLen20(tex1)
                    aenv = tex1 & tex2
                    parte = KBIOMAXctl7.WriteDisplay(aenv)
                    num_menu_term_7 = "0,4"
                    While num_menu_term_7 = "0,4"
                        Application.DoEvents()
                    End While
                End If
            ElseIf puerta7 = "7" Then
                If num_menu_term_7 = "0,1,2,si" And otp7.Text = "1" Then
                    Dim tex1, tex2, aenv As String
                    tex1 = "Introduzca Password:"
                    tex1 = KimLib01.StringLen20(tex1)
                    aenv = tex1 & tex2
                    parte = KBIOMAXctl7.WriteDisplay(aenv)
                    num_menu_term_7 = "0,4"
                    While num_menu_term_7 = "0,4"
                        Application.DoEvents()
                    End While
                End If
            ElseIf puerta7 = "8" Then
                If num_menu_term_7 = "0,1,2,si" And otp8.Text = "1" Then
                    Dim tex1, tex2, aenv As String
                    tex1 = "Introduzca Password:"
                    tex1 = KimLib01.StringLen20(tex1)
                    aenv = tex1 & tex2
                    parte = KBIOMAXctl7.WriteDisplay(aenv)
                    num_menu_term_7 = "0,4"
                    While num_menu_term_7 = "0,4"
                        Application.DoEvents()
                    End While
                End If
            ElseIf puerta7 = "9" Then
                If num_menu_term_7 = "0,1,2,si" And otp9.Text = "1" Then
                    Dim tex1, tex2, aenv As String
                    tex1 = "Introduzca Password:"
                    tex1 = KimLib01.StringLen20(tex1)
                    aenv = tex1 & tex2
                    parte = KBIOMAXctl7.WriteDisplay(aenv)
                    num_menu_term_7 = "0,4"
                    While num_menu_term_7 = "0,4"
                        Application.DoEvents()
                    End While
                End If
            ElseIf puerta7 = "10" Then
                If num_menu_term_7 = "0,1,2,si" And otp10.Text = "1" Then
                    Dim tex1, tex2, aenv As String
                    tex1 = "Introduzca Password:"
                    tex1 = KimLib01.StringLen20(tex1)
                    aenv = tex1 & tex2
                    parte = KBIOMAXctl7.WriteDisplay(aenv)
                    num_menu_term_7 = "0,4"
                    While num_menu_term_7 = "0,4"
                        Application.DoEvents()
                    End While
                End If
            ElseIf puerta7 = "11" Then
                If num_menu_term_7 = "0,1,2,si" And otp11.Text = "1" Then
                    Dim tex1, tex2, aenv As String
                    tex1 = "Introduzca Password:"
                    tex1 = KimLib01.StringLen20(tex1)
                    aenv = tex1 & tex2
                    parte = KBIOMAXctl7.WriteDisplay(aenv)
                    num_menu_term_7 = "0,4"
                    While num_menu_term_7 = "0,4"
                        Application.DoEvents()
                    End While
                End If
            ElseIf puerta7 = "12" Then
                If num_menu_term_7 = "0,1,2,si" And otp12.Text = "1" Then
                    Dim tex1, tex2, aenv As String
                    tex1 = "Introduzca Password:"
                    tex1 = KimLib01.StringLen20(tex1)
                    aenv = tex1 & tex2
                    parte = KBIOMAXctl7.WriteDisplay(aenv)
                    num_menu_term_7 = "0,4"
                    While num_menu_term_7 = "0,4"
                        Application.DoEvents()
                    End While
                End If
            ElseIf puerta7 = "13" Then
                If num_menu_term_7 = "0,1,2,si" And otp13.Text = "1" Then
                    Dim tex1, tex2, aenv As String
                    tex1 = "Introduzca Password:"
                    tex1 = KimLib01.StringLen20(tex1)
                    aenv = tex1 & tex2
                    parte = KBIOMAXctl7.WriteDisplay(aenv)
                    num_menu_term_7 = "0,4"
                    While num_menu_term_7 = "0,4"
                        Application.DoEvents()
                    End While
                End If
            ElseIf puerta7 = "14" Then
                If num_menu_term_7 = "0,1,2,si" And otp14.Text = "1" Then
                    Dim tex1, tex2, aenv As String
                    tex1 = "Introduzca Password:"
                    tex1 = KimLib01.StringLen20(tex1)
                    aenv = tex1 & tex2
                    parte = KBIOMAXctl7.WriteDisplay(aenv)
                    num_menu_term_7 = "0,4"
                    While num_menu_term_7 = "0,4"
                        Application.DoEvents()
                    End While
                End If
            ElseIf puerta7 = "15" Then
                If num_menu_term_7 = "0,1,2,si" And otp15.Text = "1" Then
                    Dim tex1, tex2, aenv As String
                    tex1 = "Introduzca Password:"
                    tex1 = KimLib01.StringLen20(tex1)
                    aenv = tex1 & tex2
                    parte = KBIOMAXctl7.WriteDisplay(aenv)
                    num_menu_term_7 = "0,4"
                    While num_menu_term_7 = "0,4"
                        Application.DoEvents()
                    End While
                End If
            End If
            If num_menu_term_7 = "0,1,2,si" Then accporhora7 = True
            If accporhora7 = False Then
                b7enprocesoa = False
                b7enprocesoa3 = True
                Exit Sub
            Else
                tipo7 = "Fichaje"
            End If

        End If


    End Sub
End Class
