Imports System.Net.NetworkInformation
''' <summary>
''' General configuration. form1 fills it from My.Settings at start-up; each option written here goes
''' back to its setting ("1" on, "0" off) and each "Establecer" saves its value. mac holds this
''' machine's network address.
''' </summary>
Public Class Configuracion
    Public Sub New()
        InitializeComponent()
        Try
            For Each n As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
                If n.NetworkInterfaceType <> NetworkInterfaceType.Loopback AndAlso n.GetPhysicalAddress().ToString <> "" Then
                    mac.Text = n.GetPhysicalAddress().ToString
                    Exit For
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Function v(ByVal c As CheckBox) As String
        If c.Checked Then Return "1" Else Return "0"
    End Function

    Private Sub Check1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check1.CheckedChanged
        My.Settings.con_hex_alta = v(Check1)
    End Sub

    Private Sub CheckBox10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox10.CheckedChanged
        My.Settings.mostrar_ult_reg = v(CheckBox10)
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        My.Settings.act_antipassback = v(CheckBox1)
    End Sub

    Private Sub CheckBox7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox7.CheckedChanged
        My.Settings.con_hex_list = v(CheckBox7)
    End Sub

    Private Sub CheckBox5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckedChanged
        My.Settings.controlar_Terminales = v(CheckBox5)
    End Sub

    Private Sub CheckBox8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox8.CheckedChanged
        My.Settings.usa_puertas = v(CheckBox8)
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        My.Settings.Usar_calendario = v(CheckBox2)
    End Sub

    Private Sub CheckBox6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox6.CheckedChanged
        My.Settings.no_hue_alta = v(CheckBox6)
    End Sub

    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        My.Settings.usar_tpv = v(CheckBox4)
    End Sub

    Private Sub CheckBox9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox9.CheckedChanged
        My.Settings.mostrar_llt_sp = v(CheckBox9)
    End Sub

    Private Sub CheckBox17_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox17.CheckedChanged
        My.Settings.mostrar_hora = v(CheckBox17)
    End Sub

    Private Sub CheckBox18_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox18.CheckedChanged
        My.Settings.reconstruir_huellas = v(CheckBox18)
    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        My.Settings.monitorizar_salidas = v(CheckBox3)
    End Sub

    Private Sub CheckBox11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox11.CheckedChanged
        My.Settings.monitorizar_salidas_alarma1_op_email = v(CheckBox11)
    End Sub

    Private Sub CheckBox12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox12.CheckedChanged
        My.Settings.monitorizar_Salidas_alarma1_op_fichar_sal = v(CheckBox12)
    End Sub

    Private Sub CheckBox43_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox43.CheckedChanged
        My.Settings.monitorizar_ENTRADA_alarma1_op_fichar_sal = v(CheckBox43)
    End Sub

    Private Sub CheckBox13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox13.CheckedChanged
        My.Settings.monitorizar_Salidas_alarma1_op_insertar_evento = v(CheckBox13)
    End Sub

    Private Sub CheckBox42_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox42.CheckedChanged
        My.Settings.monitorizar_ENTRADA_alarma1_op_insertar_evento = v(CheckBox42)
    End Sub

    Private Sub CheckBox16_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox16.CheckedChanged
        My.Settings.monitorizar_Salidas_alarma2_op_Email = v(CheckBox16)
    End Sub

    Private Sub CheckBox15_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox15.CheckedChanged
        My.Settings.monitorizar_salidas_Alarma2_op_fichar_Sal = v(CheckBox15)
    End Sub

    Private Sub CheckBox14_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox14.CheckedChanged
        My.Settings.monitorizar_salidas_alarma2_op_insertar_Evento = v(CheckBox14)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        My.Settings.tiempo_display_t1 = TextBox2.Text
        My.Settings.Save()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        My.Settings.tiempo_timeout = TextBox3.Text
        My.Settings.Save()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        My.Settings.aforo_max = TextBox4.Text
        ult_Acceso.af_max.Text = TextBox4.Text
        My.Settings.Save()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        My.Settings.minutos_monitorizacion = TextBox1.Text
        My.Settings.minutos_alarma1 = TextBox5.Text
        My.Settings.emailalarma1 = TextBox7.Text
        My.Settings.Save()
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        My.Settings.minutos_alarma2 = TextBox6.Text
        My.Settings.emailalarma2 = TextBox8.Text
        My.Settings.Save()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        My.Settings.acc_defecto_dia_usu_kiosko = TextBox9.Text
        My.Settings.Save()
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        My.Settings.acc_defecto_mes_usu_kiosko = TextBox10.Text
        My.Settings.Save()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Kiosko_inicio.Show()
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        kios_vent_reservas_maquinas.Show()
    End Sub

    ''' <summary>
    ''' Same commands as the terminal set-up window: switch this PC to Termiplus, kiosk or normal mode.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Select Case comando.Text
            Case "hazteuntermiplus"
                My.Settings.es_Term = True
                My.Settings.es_kiosko = False
                resp.Text = "Opcion Termiplus activada"
            Case "hazteunbspro2normal"
                My.Settings.es_Term = False
                My.Settings.es_kiosko = False
                resp.Text = "Opcion Termiplus y Kiosko desactivada"
            Case "hazteunkiosko"
                My.Settings.es_Term = False
                My.Settings.es_kiosko = True
                resp.Text = "Opcion Kiosko Activada"
            Case Else
                resp.Text = " ¿¿?? Comando desconocido"
        End Select
        My.Settings.Save()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        My.Settings.Save()
        Me.Hide()
    End Sub
End Class
