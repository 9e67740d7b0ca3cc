Imports MySql.Data.MySqlClient
Imports System.Threading
Imports Microsoft.Win32
Imports System.DirectoryServices
Imports System.Security.Cryptography
Imports System.Web
Imports System.Web.Mail
Imports System.Net.Mail
Imports cpSK7455
Imports System.Management

Partial Public Class form1
    Inherits System.Windows.Forms.Form


    Private Sub NotificacionesInternasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotificacionesInternasToolStripMenuItem.Click
        cargar_notificaciones()
    End Sub

    Sub cargar_notificaciones()
        notificaciones.ShowDialog()
    End Sub

    Sub show_notificaciones()


        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim cmd As New MySqlCommand
        cmd.Connection = dbCon
        If notificaciones.CheckBox1.Checked = False Then
            cmd.CommandText = "SELECT ID,N_IAD,Version,usuario,Notificacion,Fecha FROM notificaciones  where (lafecha between @fecha1 And @fecha2) and ( Notificacion like @que)"
        Else
            cmd.CommandText = "SELECT ID,N_IAD,Version,usuario,Notificacion,Fecha FROM notificaciones  where (lafecha between @fecha1 And @fecha2) and ( Notificacion like @que) ORDER BY id DESC"
        End If
        cmd.Parameters.AddWithValue("@fecha1", notificaciones.fechalistados1.Text)
        cmd.Parameters.AddWithValue("@fecha2", notificaciones.fechalistados2.Text)
        cmd.Parameters.AddWithValue("@que", notificaciones.que.Text & "%")

        cmd.CommandType = CommandType.Text
        cmd.Connection = dbCon
        Dim da As New MySqlDataAdapter(cmd)
        Dim ds As New DataSet

        Try
            da.Fill(ds)

            notificaciones.Datagrid1.DataSource = ds.Tables(0).DefaultView
            notificaciones.Datagrid1.Columns(0).Width = 50
            notificaciones.Datagrid1.Columns(1).Width = 50
            notificaciones.Datagrid1.Columns(2).Width = 50
            notificaciones.Datagrid1.Columns(3).Width = 50
            notificaciones.Datagrid1.Columns(4).Width = 620
            notificaciones.Datagrid1.Columns(5).Width = 120

        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString(), "0")
        End Try
        dbCon.Close()

    End Sub

    Private Sub ToolStripSplitButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSplitButton1.Click

        Dim mAdmUserCon As String

        mAdmUserCon = Now.Date & Now.Hour

        mAdmUserCon = Replace(mAdmUserCon, "/", "")
        mAdmUserCon = Hex(mAdmUserCon)


        Dim response As String = InputBox("Por favor introduzca el codigo de acceso a la Consola." & Chr(13) & Chr(10) & "Solicitelo a Velnenix si no lo tiene.", "Codigo de Acceso a Consola")
        If response = mAdmUserCon Then
            consola.TextBox2.Text = Now.ToString & " -> Consola Iniciada"
            consola.TextBox2.Text = consola.TextBox2.Text & vbCrLf & Now.ToString & " -> Esperando comando..."
            consola.ShowDialog()
        Else
            MsgBox("Codigo de Acceso a Consola Erroneo")
            insertar_notificacion("Codigo de Acceso a Consola erroneo", "0")
        End If

    End Sub

    Private Sub UltimosRegistrosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltimosRegistrosToolStripMenuItem.Click
        ult_Acceso.TopMost = True
        ult_Acceso.Show()
    End Sub

    Sub llenarclientes_correo()

        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim cmd As New MySqlCommand
        cmd.Connection = dbCon
        cmd.CommandText = "SELECT id,email,nombre,apellidos FROM usuarios"
        cmd.CommandType = CommandType.Text
        cmd.Connection = dbCon
        Dim da As New MySqlDataAdapter(cmd)

        Dim ds As New DataSet
        da.Fill(ds)

        correo.DataGrid1.DataSource = ds.Tables(0).DefaultView
        dbCon.Close()

    End Sub


    Private Sub EnviarEmailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnviarEmailsToolStripMenuItem.Click
        correo.TextBox2.Text = My.Settings.correo_desde
        correo.TextBox1.Text = My.Settings.nombre_correo_desde
        correo.correo_desde.Text = correo.TextBox2.Text
        correo.correo_de.Text = correo.TextBox1.Text
        correo.ShowDialog()
    End Sub

    Private Sub ListadoDeEventosEspecialesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadoDeEventosEspecialesToolStripMenuItem.Click
        llenarusuarios()
        Listado_Eventos_especiales.ShowDialog()
    End Sub

    Private Sub Timer_reconexiones_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer27.Tick
        If Timer_revision_timers.Enabled Then tu_27.BackColor = Color.DarkGreen : Refresh()
        If My.Settings.es_visor_RFID3 Then
            solo_Estado_terminales()
        Else
            reconexionterminales()
        End If

        Dim reloj_ahora As Date = CDate(Now.TimeOfDay.ToString)

        If My.Settings.AUTO_RESET = "1" Then
            If My.Settings.n_u_T1 = "1" Then
            Else
                If U_L_RFIDA_1.Text = "" Then
                    If T_T_1.Text <> "1" Then
                        reset_biomax("1")
                    Else
                        conectar_syris(ip1.Text, Puerto_T_1.Text, "1")
                    End If
                Else
                    Dim hora_ultact_1 As Date = CDate(Mid(U_L_RFIDA_1.Text, 12, 8))
                    Dim minutos As Integer = Val(sTiempo_minutos(hora_ultact_1, reloj_ahora))
                    If minutos > Val(Configuracion.min_autoreset.Text) Then
                        If T_T_1.Text <> "1" Then
                            reset_biomax("1")
                        Else
                            conectar_syris(ip1.Text, Puerto_T_1.Text, "1")
                        End If
                    End If
                End If

            End If
            If My.Settings.n_u_T2 = "1" Then
            Else
                If U_L_RFIDA_2.Text = "" Then
                    If T_T_2.Text <> "1" Then
                        reset_biomax("2")
                    Else
                        conectar_syris(ip2.Text, Puerto_T_2.Text, "2")
                    End If
                Else
                    Dim hora_ultact_1 As Date = CDate(Mid(U_L_RFIDA_2.Text, 12, 8))
                    Dim minutos As Integer = Val(sTiempo_minutos(hora_ultact_1, reloj_ahora))
                    If minutos > Val(Configuracion.min_autoreset.Text) Then
                        If T_T_2.Text <> "1" Then
                            reset_biomax("2")
                        Else
                            conectar_syris(ip2.Text, Puerto_T_2.Text, "2")
                        End If
                    End If
                End If
            End If
            If My.Settings.n_u_T3 = "1" Then
            Else
                If U_L_RFIDA_3.Text = "" Then
                    If T_T_3.Text <> "1" Then
                        reset_biomax("3")
                    Else
                        conectar_syris(ip3.Text, Puerto_T_3.Text, "3")
                    End If

                Else
                    Dim hora_ultact_1 As Date = CDate(Mid(U_L_RFIDA_3.Text, 12, 8))
                    Dim minutos As Integer = Val(sTiempo_minutos(hora_ultact_1, reloj_ahora))
                    If minutos > Val(Configuracion.min_autoreset.Text) Then
                        If T_T_3.Text <> "1" Then
                            reset_biomax("3")
                        Else
                            conectar_syris(ip3.Text, Puerto_T_3.Text, "3")
                        End If
                    End If
                End If
            End If
            If My.Settings.n_u_T4 = "1" Then
            Else
                If U_L_RFIDA_4.Text = "" Then
                    If T_T_4.Text <> "1" Then
                        reset_biomax("4")
                    Else
                        conectar_syris(ip4.Text, Puerto_T_4.Text, "4")
                    End If

                Else
                    Dim hora_ultact_1 As Date = CDate(Mid(U_L_RFIDA_4.Text, 12, 8))
                    Dim minutos As Integer = Val(sTiempo_minutos(hora_ultact_1, reloj_ahora))
                    If minutos > Val(Configuracion.min_autoreset.Text) Then
                        If T_T_4.Text <> "1" Then
                            reset_biomax("4")
                        Else
                            conectar_syris(ip4.Text, Puerto_T_4.Text, "4")
                        End If
                    End If
                End If
            End If
            If My.Settings.n_u_T5 = "1" Then
            Else
                If U_L_RFIDA_5.Text = "" Then
                    If T_T_5.Text <> "1" Then
                        reset_biomax("5")
                    Else
                        conectar_syris(ip5.Text, Puerto_T_5.Text, "5")
                    End If
                Else
                    Dim hora_ultact_1 As Date = CDate(Mid(U_L_RFIDA_5.Text, 12, 8))
                    Dim minutos As Integer = Val(sTiempo_minutos(hora_ultact_1, reloj_ahora))
                    If minutos > Val(Configuracion.min_autoreset.Text) Then
                        If T_T_5.Text <> "1" Then
                            reset_biomax("5")
                        Else
                            conectar_syris(ip5.Text, Puerto_T_5.Text, "5")
                        End If
                    End If
                End If

            End If
            If My.Settings.n_u_T6 = "1" Then
            Else
                If U_L_RFIDA_6.Text = "" Then
                    If T_T_6.Text <> "1" Then
                        reset_biomax("6")
                    Else
                        conectar_syris(ip6.Text, Puerto_T_6.Text, "6")
                    End If
                Else
                    Dim hora_ultact_1 As Date = CDate(Mid(U_L_RFIDA_6.Text, 12, 8))
                    Dim minutos As Integer = Val(sTiempo_minutos(hora_ultact_1, reloj_ahora))
                    If minutos > Val(Configuracion.min_autoreset.Text) Then
                        If T_T_6.Text <> "1" Then
                            reset_biomax("6")
                        Else
                            conectar_syris(ip6.Text, Puerto_T_6.Text, "6")
                        End If
                    End If
                End If

            End If
            If My.Settings.n_u_T7 = "1" Then
            Else
                If U_L_RFIDA_7.Text = "" Then
                    reset_biomax("7")
                Else
                    Dim hora_ultact_1 As Date = CDate(Mid(U_L_RFIDA_7.Text, 12, 8))
                    Dim minutos As Integer = Val(sTiempo_minutos(hora_ultact_1, reloj_ahora))

                    If minutos > Val(Configuracion.min_autoreset.Text) Then
                        reset_biomax("7")
                    End If
                End If

            End If
            If My.Settings.n_u_T8 = "1" Then
            Else
                If U_L_RFIDA_8.Text = "" Then
                    reset_biomax("8")
                Else
                    Dim hora_ultact_1 As Date = CDate(Mid(U_L_RFIDA_8.Text, 12, 8))
                    Dim minutos As Integer = Val(sTiempo_minutos(hora_ultact_1, reloj_ahora))

                    If minutos > Val(Configuracion.min_autoreset.Text) Then
                        reset_biomax("8")
                    End If
                End If
            End If
            If My.Settings.n_u_T9 = "1" Then
            Else
                If U_L_RFIDA_9.Text = "" Then
                    reset_biomax("9")
                Else
                    Dim hora_ultact_1 As Date = CDate(Mid(U_L_RFIDA_9.Text, 12, 8))
                    Dim minutos As Integer = Val(sTiempo_minutos(hora_ultact_1, reloj_ahora))
                    If minutos > Val(Configuracion.min_autoreset.Text) Then
                        reset_biomax("9")
                    End If
                End If
            End If
            If My.Settings.n_u_T10 = "1" Then
            Else
                If U_L_RFIDA_10.Text = "" Then
                    reset_biomax("10")
                Else
                    Dim hora_ultact_1 As Date = CDate(Mid(U_L_RFIDA_10.Text, 12, 8))
                    Dim minutos As Integer = Val(sTiempo_minutos(hora_ultact_1, reloj_ahora))
                    If minutos > Val(Configuracion.min_autoreset.Text) Then
                        reset_biomax("10")
                    End If
                End If
            End If

            If My.Settings.n_u_T11 = "1" Then
            Else
                If U_L_RFIDA_11.Text = "" Then
                    reset_biomax("11")
                Else
                    Dim hora_ultact_1 As Date = CDate(Mid(U_L_RFIDA_11.Text, 12, 8))
                    Dim minutos As Integer = Val(sTiempo_minutos(hora_ultact_1, reloj_ahora))
                    If minutos > Val(Configuracion.min_autoreset.Text) Then
                        reset_biomax("11")
                    End If
                End If
            End If
            If My.Settings.n_u_T12 = "1" Then
            Else
                If U_L_RFIDA_12.Text = "" Then
                    reset_biomax("12")
                Else
                    Dim hora_ultact_1 As Date = CDate(Mid(U_L_RFIDA_12.Text, 12, 8))
                    Dim minutos As Integer = Val(sTiempo_minutos(hora_ultact_1, reloj_ahora))
                    If minutos > Val(Configuracion.min_autoreset.Text) Then
                        reset_biomax("12")
                    End If
                End If
            End If
            If My.Settings.n_u_T13 = "1" Then
            Else
                If U_L_RFIDA_13.Text = "" Then
                    reset_biomax("13")
                Else
                    Dim hora_ultact_1 As Date = CDate(Mid(U_L_RFIDA_13.Text, 12, 8))
                    Dim minutos As Integer = Val(sTiempo_minutos(hora_ultact_1, reloj_ahora))
                    If minutos > Val(Configuracion.min_autoreset.Text) Then
                        reset_biomax("13")
                    End If

                End If
            End If
            If My.Settings.n_u_T14 = "1" Then
            Else
                If U_L_RFIDA_14.Text = "" Then
                    reset_biomax("14")
                Else
                    Dim hora_ultact_1 As Date = CDate(Mid(U_L_RFIDA_14.Text, 12, 8))
                    Dim minutos As Integer = Val(sTiempo_minutos(hora_ultact_1, reloj_ahora))
                    If minutos > Val(Configuracion.min_autoreset.Text) Then
                        reset_biomax("14")
                    End If
                End If
            End If


            If My.Settings.n_u_T15 = "1" Then
            Else
                If U_L_RFIDA_15.Text = "" Then
                    reset_biomax("15")
                Else
                    Dim hora_ultact_1 As Date = CDate(Mid(U_L_RFIDA_15.Text, 12, 8))
                    Dim minutos As Integer = Val(sTiempo_minutos(hora_ultact_1, reloj_ahora))
                    If minutos > Val(Configuracion.min_autoreset.Text) Then
                        reset_biomax("15")
                    End If
                End If
            End If
        End If

        If Timer_revision_timers.Enabled Then tu_27.BackColor = Color.Red : Refresh()
    End Sub
End Class
