Imports System.DirectoryServices
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography
Imports System.Threading
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Drawing
Imports NITGEN.SDK.NBioBSP
Imports System.Management
Imports System.Data.SqlClient
Imports System.Threading.Thread
Imports System.Collections.ObjectModel
#Disable Warning BC42016 ' Conversión de "Long" a "Integer".
#Disable Warning BC42016 ' Conversión de "Long" a "Integer".
#Disable Warning BC42016 ' Conversión de "Long" a "Integer".
#Disable Warning BC42016 ' Conversión de "Long" a "Integer".
Partial Public Class form1
    Inherits System.Windows.Forms.Form


    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click


        Dim dias As Long
        Dim fecha1, fecha2 As Date




        Dim n_empresa_R_alfa, direccion_R_alfa, nif_R_alfa, telefono_R_alfa As String

        ' Spaces become underscores first, because the whole URL has its spaces removed later.
        ' Without this, a name like "Foo Bar" would reach the shop as "FooBar".
        n_empresa_R_alfa = Replace(empresa.nempresa.Text, " ", "_", 1, -1, CompareMethod.Binary)
        direccion_R_alfa = Replace(empresa.direccion.Text, " ", "_", 1, -1, CompareMethod.Binary)
        nif_R_alfa = Replace(empresa.nif.Text, " ", "_", 1, -1, CompareMethod.Binary)
        telefono_R_alfa = Replace(empresa.telefono.Text, " ", "_", 1, -1, CompareMethod.Binary)


        fecha1 = f_hasta_Asis.Text
        ' This counts days from today to the expiry in f_hasta_Asis. The text must parse as a date
        ' in the current culture, or the conversion throws before the browser opens.
        dias = DateDiff(DateInterval.Day, Now.Date, fecha1)

        Dim precio As String = ""
        ' The lower price applies while the support is still valid or expired less than 30 days
        ' ago. For example, expiry 10 days ago gives -10 and "89,95". Expiry 45 days ago gives -45
        ' and "170,90". The price goes into the URL as text with a decimal comma.
        If dias > -30 Then
            precio = "89,95"
        Else
            precio = "170,90"

        End If


        avi_inter.Visible = True

        Dim encri As New encriptador

        Dim proceso As New Process()

        proceso.StartInfo.FileName = "http://www.vendor.example/gestion/Recepcion_cobro.php?IAD=" + My.Settings.id_iae + "&USU_IAD=" + id_usuario_licencia + "&EMP=" + n_empresa_R_alfa + "-" + Configuracion.mac.Text + "&N_SER=" + My.Settings.n_serie + "&N_MAQ=" + My.Settings.maquina + "&F_HASTA=" + f_hasta_Asis.Text + "&REF=Asist_A_BS-PRO2" + "&ART=Renovacion_Asistencia_Tecnica_Online_Anual_GarriNo_PRO_2" + "&MESES=12" + "&PRECIO=" + precio + "&SOFT=BS-PRO2" + "&EMAIL=" + empresa.email.Text + "&DIRECC=" + direccion_R_alfa + "&CIF=" + nif_R_alfa + "&TELE=" + telefono_R_alfa + ""
        ' This removes any spaces still in the URL, such as from the e-mail field or MAC text.
        proceso.StartInfo.FileName = Replace(proceso.StartInfo.FileName, " ", "", 1, -1, CompareMethod.Binary)
        ' Starting a URL opens it in the default browser through the shell.
        proceso.Start()


        Timer33.Enabled = True


    End Sub

    Private Sub asis_cuidado_Click(sender As Object, e As EventArgs) Handles asis_cuidado.Click
        revisar_Actualizacion()
        Actualizacion.Show()
    End Sub


    Private Sub Label48_Click(sender As Object, e As EventArgs) Handles Label48.Click
        revisar_Actualizacion()
        Actualizacion.Show()

    End Sub

    Private Sub Label47_Click(sender As Object, e As EventArgs) Handles Label47.Click
        revisar_Actualizacion()
        Actualizacion.Show()
    End Sub

    Private Sub P_Act_Click(sender As Object, e As EventArgs) Handles P_Act.Click
        revisar_Actualizacion()
        Actualizacion.Show()

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs)

        Dim l_actual As String = "16,66"

        ' CDbl reads the comma using the current culture. "16,66" is 16.66 under a culture with a
        ' decimal comma, but 1666 under one that uses a decimal point.
        If CDbl(l_actual) < CDbl(My.Settings.Min_bateria) Then

            ' FindString matches a prefix, ignores case, and returns -1 when nothing matches. The
            ' line is only added when it isn't already listed.
            If ListBox7.FindString("TAG 1 de q tiene una bateria de 6,66 %.") = -1 Then
                ListBox7.Items.Add("TAG 1 de q tiene una bateria de 6,66 %.")
            End If


        End If

    End Sub

    Private Sub Timer_actualizacion_huellas_Tick(sender As Object, e As EventArgs) Handles Timer11.Tick

        ' The indicator is green only while cmdLoadDB_Click runs. Refresh repaints it at once,
        ' because the call blocks the UI thread and the colour change would not show otherwise.
        If Timer_revision_timers.Enabled Then
            tu_11.BackColor = Color.DarkGreen
            Refresh()
        End If

        cmdLoadDB_Click()

        If Timer_revision_timers.Enabled Then
            tu_11.BackColor = Color.Red
            Refresh()
        End If

    End Sub


    Private Sub anuncio_Click(sender As Object, e As EventArgs)

        Dim proceso As New Process()

        With proceso
            .StartInfo.FileName = "http://www.vendor.example/gana-un-ano-de-asistencia-tecnica,-mantenimiento-y-actualizaciones-online.html"
            .Start()
        End With


    End Sub

    Private Sub EspañolToolStripMenuItem_CheckStateChanged(sender As Object, e As EventArgs) Handles EspañolToolStripMenuItem.CheckStateChanged
        ' The postcarga check stops the setting from being saved while the menu is still being set
        ' up at load. Unchecking Spanish saves nothing.
        If EspañolToolStripMenuItem.Checked And postcarga Then
            My.Settings.idioma = "1"

            insertar_Configuracion("idioma.dp", My.Settings.idioma, True)

            ' This keeps only one language checked at a time.
            EnglishToolStripMenuItem.Checked = False


            revisar_idioma()

        Else

        End If
    End Sub

    Private Sub EspañolToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EspañolToolStripMenuItem.Click
        ' Changing Checked here raises CheckStateChanged, and that handler does the saving and
        ' relabeling.
        If EspañolToolStripMenuItem.Checked Then
            EspañolToolStripMenuItem.Checked = False
        Else
            EspañolToolStripMenuItem.Checked = True
        End If
    End Sub

    Private Sub PictureBox13_Click(sender As Object, e As EventArgs) Handles PictureBox13.Click
        revisar_Actualizacion()
        Actualizacion.Show()
    End Sub

    Private Sub EnglishToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EnglishToolStripMenuItem.Click
        If EnglishToolStripMenuItem.Checked Then
            EnglishToolStripMenuItem.Checked = False
        Else
            EnglishToolStripMenuItem.Checked = True
        End If
    End Sub

    Private Sub msgIAD_Click(sender As Object, e As EventArgs) Handles msgIAD.Click

    End Sub

    Private Sub ForoDeDudasToolStripMenuItem_Click(sender As Object, e As EventArgs)

        Dim proceso As New Process()

        With proceso

            .StartInfo.FileName = "http://www.vendor.example/foro/index.php?board=7.0"

            .Start()

        End With

    End Sub

    Private Sub WebOficialDeVelveNorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WebOficialDeVelveNorToolStripMenuItem.Click
        Dim proceso As New Process()


        With proceso

            .StartInfo.FileName = "http://www.vendor.example/garrino-pro-2.php"


            .Start()

        End With

    End Sub

    Private Sub SoporteTécnicoOnlineToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SoporteTécnicoOnlineToolStripMenuItem.Click
        Dim x As String = ""
        x = AppPath + "\TeamViewerQS_es.exe"
        Try
            ' Shell throws if the executable is missing from the application folder. That lands in
            ' the Catch below.
            Shell(x, AppWinStyle.MinimizedFocus)

        Catch ex As Exception
            gestion_de_error("Error intentando arrancar soporte tecnico - " & ex.ToString)

            insertar_notificacion("Error intentando arrancar soporte tecnico - " & ex.ToString, "0")
            ' The message follows the language code. Any code other than 1, 2 or 3 falls back to
            ' Spanish.
            Select Case My.Settings.idioma

                Case "1"
                    MsgBox("Error intentando arrancar Soporte Tecnico")

                Case "2"
                    MsgBox("Erreur en essayant de démarrer soutien")

                Case "3"
                    MsgBox("Error trying to boot Support")

                Case Else
                    MsgBox("Error intentando arrancar Soporte Tecnico")

            End Select

        End Try

    End Sub

    Private Sub BuscarActualizacionesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BuscarActualizacionesToolStripMenuItem.Click

        revisar_Actualizacion()

    End Sub

    Private Sub BuscarToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub ComprobacionDeTarjetasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ComprobacionDeTarjetasToolStripMenuItem.Click

        compro_Tarj_C()

    End Sub

    Sub compro_Tarj_C()

        comprobacion_tarjeta.ShowDialog()

    End Sub

    Private Sub ModuloTarjetasKRD13MToolStripMenuItem_Click(sender As Object, e As EventArgs)
        m = 14
        msgseg.ShowDialog()
    End Sub

    Sub tarj_kerd()

        ' iniciar_todo runs before the port is chosen, so the port list is filled first.
        Tarjetas_KRD13M.iniciar_todo()

        ' The setting stores the position of the port in the list, not its name. When it is empty,
        ' no port is opened and the dialog starts closed.
        If My.Settings.Puerto_KRD13m <> "" Then
            Tarjetas_KRD13M.cSelCOM.SelectedIndex = Int(My.Settings.Puerto_KRD13m)
            Tarjetas_KRD13M.abrir_com()
        End If

        Tarjetas_KRD13M.ShowDialog()
    End Sub


    Private Sub GroupBox3_Enter(sender As Object, e As EventArgs) Handles GroupBox3.Enter

    End Sub

    Private Sub desc1_Click(sender As Object, e As EventArgs)


    End Sub

    Private Sub Label53_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Each ta_ box is green while its timer is enabled and red while it is stopped. Each ims_ box
    ''' shows that timer's interval in milliseconds.
    ''' </summary>
    Private Sub Timer_revision_timers_Tick(sender As Object, e As EventArgs) Handles Timer_revision_timers.Tick

        If Timer1.Enabled Then
            ta_1.BackColor = Color.DarkGreen
        Else
            ta_1.BackColor = Color.Red

        End If

        If Timer2.Enabled Then
            ta_2.BackColor = Color.DarkGreen
        Else
            ta_2.BackColor = Color.Red
        End If

        If Timer3.Enabled Then
            ta_3.BackColor = Color.DarkGreen
        Else
            ta_3.BackColor = Color.Red
        End If

        If Timer4.Enabled Then
            ta_4.BackColor = Color.DarkGreen
        Else
            ta_4.BackColor = Color.Red
        End If

        If Timer5.Enabled Then
            ta_5.BackColor = Color.DarkGreen
        Else
            ta_5.BackColor = Color.Red
        End If

        If Timer6.Enabled Then
            ta_6.BackColor = Color.DarkGreen
        Else
            ta_6.BackColor = Color.Red
        End If

        If Timer7.Enabled Then
            ta_7.BackColor = Color.DarkGreen
        Else
            ta_7.BackColor = Color.Red
        End If

        If Timer8.Enabled Then
            ta_8.BackColor = Color.DarkGreen
        Else
            ta_8.BackColor = Color.Red
        End If

        If Timer9.Enabled Then
            ta_9.BackColor = Color.DarkGreen
        Else
            ta_9.BackColor = Color.Red
        End If

        If Timer10.Enabled Then
            ta_10.BackColor = Color.DarkGreen
        Else
            ta_10.BackColor = Color.Red
        End If

        If Timer11.Enabled Then
            ta_11.BackColor = Color.DarkGreen
        Else
            ta_11.BackColor = Color.Red
        End If

        If Timer12.Enabled Then
            ta_12.BackColor = Color.DarkGreen
        Else
            ta_12.BackColor = Color.Red
        End If

        If Timer13.Enabled Then
            ta_13.BackColor = Color.DarkGreen
        Else
            ta_13.BackColor = Color.Red
        End If

        If Timer14.Enabled Then
            ta_14.BackColor = Color.DarkGreen
        Else
            ta_14.BackColor = Color.Red
        End If

        If Timer15.Enabled Then
            ta_15.BackColor = Color.DarkGreen
        Else
            ta_15.BackColor = Color.Red
        End If

        If Timer16.Enabled Then
            ta_16.BackColor = Color.DarkGreen
        Else
            ta_16.BackColor = Color.Red
        End If


        If Timer17.Enabled Then
            ta_17.BackColor = Color.DarkGreen
        Else
            ta_17.BackColor = Color.Red
        End If


        If Timer18.Enabled Then
            ta_18.BackColor = Color.DarkGreen
        Else
            ta_18.BackColor = Color.Red
        End If

        If Timer19.Enabled Then
            ta_19.BackColor = Color.DarkGreen
        Else
            ta_19.BackColor = Color.Red
        End If

        If Timer20.Enabled Then
            ta_20.BackColor = Color.DarkGreen
        Else
            ta_20.BackColor = Color.Red
        End If

        If Timer21.Enabled Then
            ta_21.BackColor = Color.DarkGreen
        Else
            ta_21.BackColor = Color.Red
        End If


        If Timer22.Enabled Then
            ta_22.BackColor = Color.DarkGreen
        Else
            ta_22.BackColor = Color.Red
        End If


        If Timer23.Enabled Then
            ta_23.BackColor = Color.DarkGreen
        Else
            ta_23.BackColor = Color.Red
        End If

        If Timer24.Enabled Then
            ta_24.BackColor = Color.DarkGreen
        Else
            ta_24.BackColor = Color.Red
        End If

        If Timer25.Enabled Then
            ta_25.BackColor = Color.DarkGreen
        Else
            ta_25.BackColor = Color.Red
        End If

        If Timer26.Enabled Then
            ta_26.BackColor = Color.DarkGreen
        Else
            ta_26.BackColor = Color.Red
        End If

        If Timer27.Enabled Then
            ta_27.BackColor = Color.DarkGreen
        Else
            ta_27.BackColor = Color.Red
        End If


        If timer28.Enabled Then
            ta_28.BackColor = Color.DarkGreen
        Else
            ta_28.BackColor = Color.Red
        End If

        ims_1.Text = Timer1.Interval.ToString

        ' Box 29 shows Timer1 of the Ventana_RFID_Activa_3 form, not a timer of this form.
        If Ventana_RFID_Activa_3.Timer1.Enabled Then
            ta_29.BackColor = Color.DarkGreen
        Else
            ta_29.BackColor = Color.Red
        End If


        If Timer30.Enabled Then
            ta_30.BackColor = Color.DarkGreen
        Else
            ta_30.BackColor = Color.Red
        End If


        If Timer32.Enabled Then
            TA_32.BackColor = Color.DarkGreen
        Else
            TA_32.BackColor = Color.Red
        End If

        ims_32.Text = Timer32.Interval.ToString
        ims_30.Text = Timer30.Interval.ToString
        ims_2.Text = Timer2.Interval.ToString
        ims_3.Text = Timer3.Interval.ToString
        ims_4.Text = Timer4.Interval.ToString
        ims_5.Text = Timer5.Interval.ToString
        ims_6.Text = Timer6.Interval.ToString
        ims_7.Text = Timer7.Interval.ToString
        ims_8.Text = Timer8.Interval.ToString
        ims_9.Text = Timer9.Interval.ToString
        ims_10.Text = Timer10.Interval.ToString
        ims_11.Text = Timer11.Interval.ToString
        ims_12.Text = Timer12.Interval.ToString
        ims_13.Text = Timer13.Interval.ToString
        ims_14.Text = Timer14.Interval.ToString
        ims_15.Text = Timer15.Interval.ToString
        ims_16.Text = Timer16.Interval.ToString
        ims_17.Text = Timer17.Interval.ToString
        ims_18.Text = Timer18.Interval.ToString
        ims_19.Text = Timer19.Interval.ToString
        ims_20.Text = Timer20.Interval.ToString
        ims_21.Text = Timer21.Interval.ToString
        ims_22.Text = Timer22.Interval.ToString
        ims_23.Text = Timer23.Interval.ToString
        ims_24.Text = Timer24.Interval.ToString
        ims_25.Text = Timer25.Interval.ToString
        ims_26.Text = Timer26.Interval.ToString
        ims_27.Text = Timer27.Interval.ToString
        ims_28.Text = timer28.Interval.ToString
        ims_29.Text = Ventana_RFID_Activa_3.Timer1.Interval.ToString

        Refresh()


    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged

        ' Turning this off stops both this panel and the tu_ busy indicators in the tick handlers,
        ' because those are only painted while this timer is enabled.
        If CheckBox1.Checked Then
            Timer_revision_timers.Enabled = True
        Else
            Timer_revision_timers.Enabled = False
        End If

    End Sub

    Private Sub Label91_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Label90_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Label89_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub ta_30_Paint(sender As Object, e As PaintEventArgs)

    End Sub

    Private Sub Panel26_Paint(sender As Object, e As PaintEventArgs)

    End Sub

    Private Sub Panel25_Paint(sender As Object, e As PaintEventArgs)

    End Sub

    Private Sub Panel12_Paint(sender As Object, e As PaintEventArgs)

    End Sub

    Private Sub Panel11_Paint(sender As Object, e As PaintEventArgs)

    End Sub

    Private Sub Panel10_Paint(sender As Object, e As PaintEventArgs)

    End Sub

    Private Sub ims_30_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Label72_Click(sender As Object, e As EventArgs)

    End Sub


    Private Sub Label71_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub U_L_RFIDA_KeyPress(sender As Object, e As KeyPressEventArgs) Handles U_L_RFIDA_1.KeyPress

        ' Replacing the key with Chr(0) drops every typed character. The box still shows text set
        ' by code.
        e.KeyChar = Chr(0)


    End Sub

    Private Sub U_L_RFIDA_TextChanged(sender As Object, e As EventArgs) Handles U_L_RFIDA_1.TextChanged


    End Sub

    Sub enviar_mensaje(mensaje As String)
        Try
            ' The message is framed with STX (0x02) before it and ETX (0x03) after it. A send
            ' failure is shown to the user and not passed on to the caller.
            socketCliente.EnviarDatos(Chr(2) & mensaje & Chr(3))
        Catch ex As Exception
            MsgBox("Error al enviar mensaje al servidor." & vbCrLf & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        If ListBox7.FindString("TAG 0001000112362218 de usuario Juan Perez Lopez, tiene una bateria de 23,31 %.") = -1 Then
            ListBox7.Items.Add("TAG 0001000112362218 de usuario Juan Perez Lopez, tiene una bateria de 23,31 %.")
        End If

    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        ' The box stays green while units 1 to 15 are reset one after another.
        Rec_.BackColor = Color.DarkGreen

        For i As Integer = 1 To 15
            reset_biomax(i)
        Next i

        Rec_.BackColor = Color.White

    End Sub

    Private Sub Timer30_Tick(sender As Object, e As EventArgs) Handles Timer30.Tick

        If proceso_Arc_rfid Then

        Else

            ' The flag is set before any work because Application.DoEvents inside the loop lets
            ' another Tick run while files are still being handled. A nested Tick sees the flag
            ' and does nothing, so one file is never read twice at the same time.
            proceso_Arc_rfid = True

            Dim tag_actual As String

            Dim pos As Integer = 0

            If Timer_revision_timers.Enabled Then
                tu_30.BackColor = Color.DarkGreen
                Refresh()
            End If


            If Configuracion.direc_tramas.Text = "" Then
                Configuracion.direc_tramas.Text = "C:\infoBSPR2\tags\"
            End If

            Try

                ' GetFiles throws if the folder is missing or can't be read. The outer Catch then
                ' counts one error for the whole pass. Files that stay in the folder are listed
                ' again on the next tick.
                Dim myfiles As ReadOnlyCollection(Of String) = My.Computer.FileSystem.GetFiles(Configuracion.direc_tramas.Text)
                ar_pendientes.Text = myfiles.Count

                For Each myFile As String In myfiles


                    ' pos follows the loop, so this is the same path as myFile.
                    tag_actual = myfiles.Item(pos).ToString

                    Try

                        gestion_lectura_tag_Archivo(tag_actual)
                        ' The counters are kept as label text and read back with Int, so each
                        ' label must hold a number before the first tick.
                        ar_proce.Text = Int(ar_proce.Text) + 1

                    Catch ex As Exception

                        ' If one file fails, it is counted and logged, and the loop moves on to
                        ' the next file.
                        ar_err.Text = Int(ar_err.Text) + 1
                        insertar_notificacion("Timer 30 Error: " & ex.ToString & " Ruta: " & tag_actual, "0")

                    End Try

                    pos += 1
                    ' This shows how many files are still to do. For example, with 5 files and 2
                    ' done it shows 3.
                    ar_pendientes.Text = myfiles.Count - pos

                    Refresh()

                    Application.DoEvents()


                Next

                If Timer_revision_timers.Enabled Then
                    tu_30.BackColor = Color.Red
                    Refresh()
                End If


                proceso_Arc_rfid = False

            Catch ex As Exception


                ' This has its own Try so a label that isn't a number can't stop the notification
                ' below.
                Try

                    ar_err.Text = Int(ar_err.Text) + 1

                Catch

                End Try


                insertar_notificacion("Timer 30 Fuera Error: " & ex.ToString & " Directorop Tramas: " & Configuracion.direc_tramas.Text, "0")

                If Timer_revision_timers.Enabled Then
                    tu_30.BackColor = Color.Red
                    Refresh()
                End If


                proceso_Arc_rfid = False


            End Try

            ' The flag is cleared here as well as in both branches above, so no path out of the
            ' Try leaves the import blocked for good.
            proceso_Arc_rfid = False

        End If

    End Sub


    Private Sub Timer31_Tick(sender As Object, e As EventArgs) Handles Timer31.Tick
        If proceso_arc_rfid_normal Then

        Else

            ' This uses its own flag, separate from Timer30's, so the tag folder and the card
            ' folder can each be read while the other is busy. Both timers write to the same
            ' ar_pendientes and ar_proce labels.
            proceso_arc_rfid_normal = True


            Dim tag_actual As String

            If Configuracion.direc_tarj.Text = "" Then Configuracion.direc_tarj.Text = "C:\infoBSPR2\tarjetas\"
            Try

                Dim pos As Integer = 0


                Dim myfiles As ReadOnlyCollection(Of String) = My.Computer.FileSystem.GetFiles(Configuracion.direc_tarj.Text)
                ar_pendientes.Text = myfiles.Count

                For Each myFile As String In myfiles

                    tag_actual = myfiles.Item(pos).ToString

                    Try


                        gestion_tarjeta_rfid_normal_Archivo(tag_actual)
                        ar_proce.Text = Int(ar_proce.Text) + 1

                    Catch ex As Exception

                        insertar_notificacion("Timer 31 Error: " & ex.ToString, "0")

                    End Try

                    pos += 1
                    ar_pendientes.Text = myfiles.Count - pos


                    Refresh()

                    Application.DoEvents()


                Next

            Catch

            End Try

            proceso_arc_rfid_normal = False

        End If


    End Sub

    Private Sub KBIOMAXctl1_TCPClose() Handles KBIOMAXctl1.TCPClose

        Try

            ' Failures while logging are swallowed so this control event never throws back into
            ' the control.
            insertar_notificacion("K_1_TCP_Close", "1")


        Catch

        End Try

    End Sub

    Private Sub KBIOMAXctl1_TCPError(Number As Integer, Description As String) Handles KBIOMAXctl1.TCPError

        Try

            insertar_notificacion("K_1_TCP_Error", "1")


        Catch

        End Try

    End Sub

    Private Sub Button5_Click_1(sender As Object, e As EventArgs) Handles Button5.Click
        ' The test file is only written when file mode for normal RFID is "1".
        If My.Settings.Modo_Archivo_RFID_normal = "1" Then

            Escribir_Archivo_tag_normal("2_" + simbolo_a.Text + "1234567890")

        Else

        End If

    End Sub

End Class
