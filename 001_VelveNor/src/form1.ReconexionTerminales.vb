' Checks up to fifteen reader terminals one after another and tracks whether each one is
' connected. For each terminal in use, it calls reconexion.test with the address from its ipN text
' box, paints the matching e_pN panel green or red, and turns the descN label red while that
' terminal is being checked. Each desconex_tN flag records the last known state. A loss
' notification is written only when a terminal changes from connected to not connected, and the
' recovery sequence runs only when it changes back. That sequence is a hot reset, a pause in
' WaitSeconds, reopening the UDP port, configuring the reader and a beep. A lighter routine only
' recolours six panels on another window. Two fingerprint routines capture a print and pass it to
' an identify call.
Imports System.Data.Sql
Imports System.Drawing.Color
Imports MySql.Data.MySqlClient
Imports System.Management
Imports NITGEN.SDK.NBioBSP
Imports System.Security.Cryptography
Imports System.Data.OleDb
Imports System.Net.Mail

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on the caller's thread and checks terminals 1 to 15 in a fixed order, using the same
    ''' pattern for each. WaitSeconds pumps the message loop, so other form events can run in the
    ''' middle of this sweep while it waits after a reset. Any code reached through those events
    ''' sees the desconex_tN flags as they stand at that moment. A full sweep can take about five
    ''' seconds for every terminal that is reconnecting in this pass, plus the time of each test.
    ''' </summary>
    Sub reconexionterminales()


        ' An unused terminal is marked disconnected in the final Else. If it is later switched on
        ' and passes the test, it goes through the full reactivation path instead of being treated
        ' as already running.
        If usando_t1 = True Then
            ' Painting the label red and refreshing before the test shows which terminal is being
            ' checked while the test call blocks. For terminal 1 this happens only when the
            ' terminal is in use. From terminal 2 on, the red colour and refresh come before the
            ' usando check, so unused terminals also flash briefly.
            desc1.ForeColor = Color.Red
            Me.Refresh()
            ' A True result means reachable. Both branches below decide their work from the
            ' previous state held in desconex_t1, not from this result alone.
            If reconexion.test(ip1.Text) = True Then
                e_p1.BackColor = Color.Green

                ' Recovery work runs only on the transition from disconnected to reachable. A
                ' terminal that stays reachable across sweeps only gets its panel repainted green.
                If desconex_t1 = True Then
                    dat.ListBox1.Items.Add("Reactivando Dispositivo " & desc1.Text)
                    insertar_notificacion("Reactivando Dispositivo " & desc1.Text & " " & ip1.Text, "0")

                    ' When T_T_1 holds "1", the Else is empty, so only the list entry and
                    ' notification are produced, with no reset or port reopening. Any other text,
                    ' including an empty one, takes the reset path.
                    If T_T_1.Text <> "1" Then

                        Dim val_Comb As Byte

                        ' Perform softreset on power cycle
                        val_Comb = KBIOMAXctl1.HotReset

                        ' The reset is sent first and five seconds pass before the port is
                        ' reopened. The events handled during this wait run with desconex_t1 still
                        ' True.
                        WaitSeconds(5)

                        ' The order is open the UDP port for slot 1 at the address and port text,
                        ' then configure slot 1, then beep slot 1. The numeric slot passed to all
                        ' three calls must stay the same as the terminal number.
                        abrir_puerto_udp_lector(ip1.Text, 1, Puerto_T_1.Text)
                        configurar_lector_biomax(1)
                        pitido_lector(1)
                    Else
                    End If
                End If

                ' This is cleared after every successful test, whether or not recovery ran, so the
                ' next sweep skips reactivation while the terminal stays up.
                desconex_t1 = False
            Else
                e_p1.BackColor = Color.Red
                ' The notification is written only on the first failed sweep after being
                ' connected. Repeated failures leave desconex_t1 True and add no further
                ' notifications.
                If desconex_t1 = False Then
                    insertar_notificacion("Perdida de conexion con el Dispositivo " & desc1.Text & " " & ip1.Text, "0")
                End If

                desconex_t1 = True
                ' Unlike the notification, the hot reset is sent on every sweep while the terminal
                ' stays unreachable. Terminal 1 sends no display text here, while terminals 2 to
                ' 15 also write a reconnecting message.
                Dim val_Comb As Byte

                ' Perform soft reset
                val_Comb = KBIOMAXctl1.HotReset
            End If
        Else
            ' Forcing True for an unused terminal means enabling it later triggers reactivation on
            ' its first successful test.
            desconex_t1 = True
        End If
        ' The label returns to white whatever the outcome, including when the terminal is unused.
        desc1.ForeColor = Color.White

        desc2.ForeColor = Color.Red

        Me.Refresh()
        ' Terminal 2 follows the same scheme as terminal 1, with slot number 2 and its own
        ' KBIOMAXctl2 control, port text and flag.
        If usando_t2 = True Then
            If reconexion.test(ip2.Text) = True Then
                e_p2.BackColor = Color.Green
                If desconex_t2 = True Then
                    dat.ListBox1.Items.Add("Reactivando Dispositivo " & desc2.Text)
                    insertar_notificacion("Reactivando Dispositivo " & desc2.Text & " " & ip2.Text, "0")
                    ' As with terminal 1, the value "1" in T_T_2 leaves only the log and
                    ' notification, with no reset.
                    If T_T_2.Text <> "1" Then
                        Dim val_Comb As Byte

                        ' Perform softreset on power cycle
                        val_Comb = KBIOMAXctl2.HotReset

                        WaitSeconds(5)
                        abrir_puerto_udp_lector(ip2.Text, 2, Puerto_T_2.Text)
                        configurar_lector_biomax(2)
                        pitido_lector(2)
                    Else
                    End If
                End If

                desconex_t2 = False
            Else
                ' The panel turns red on every failed sweep. The flag check just below limits only
                ' the notification.
                e_p2.BackColor = Color.Red
                If desconex_t2 = False Then
                    insertar_notificacion("Perdida de conexion con el Dispositivo " & desc2.Text & " " & ip2.Text, "0")
                End If

                desconex_t2 = True
                ' After the reset, the reconnecting text is sent through WriteDisplay on the same
                ' control. Its byte result overwrites the reset result in val_Comb and is not
                ' checked here.
                Dim val_Comb As Byte

                ' Perform soft reset
                val_Comb = KBIOMAXctl2.HotReset
                ' Write to display
                val_Comb = KBIOMAXctl2.WriteDisplay("    Reconectando    Espere por favor ...")

            End If
        Else
            ' This is the same unused-terminal rule as terminal 1: the flag is forced True so that
            ' enabling the terminal later triggers reactivation.
            desconex_t2 = True
        End If
        desc2.ForeColor = Color.White

        desc3.ForeColor = Color.Red

        Me.Refresh()
        ' Terminal 3 uses slot number 3 throughout. The empty Else again means the value "1" in
        ' T_T_3 gets only the log and notification.
        If usando_t3 = True Then
            If reconexion.test(ip3.Text) = True Then
                e_p3.BackColor = Color.Green
                If desconex_t3 = True Then
                    dat.ListBox1.Items.Add("Reactivando Dispositivo " & desc3.Text)
                    insertar_notificacion("Reactivando Dispositivo " & desc3.Text & " " & ip3.Text, "0")
                    If T_T_3.Text <> "1" Then
                        Dim val_Comb As Byte

                        ' Perform softreset on power cycle
                        val_Comb = KBIOMAXctl3.HotReset

                        WaitSeconds(5)
                        abrir_puerto_udp_lector(ip3.Text, 3, Puerto_T_3.Text)
                        configurar_lector_biomax(3)
                        pitido_lector(3)

                    Else

                    End If
                End If

                desconex_t3 = False
            Else
                e_p3.BackColor = Color.Red
                If desconex_t3 = False Then
                    insertar_notificacion("Perdida de conexion con el Dispositivo " & desc3.Text & " " & ip3.Text, "0")
                End If

                desconex_t3 = True
                Dim val_Comb As Byte

                ' Perform soft reset
                val_Comb = KBIOMAXctl3.HotReset
                ' Write to display
                val_Comb = KBIOMAXctl3.WriteDisplay("    Reconectando    Espere por favor ...")

            End If
        Else
            desconex_t3 = True
        End If
        desc3.ForeColor = Color.White

        desc4.ForeColor = Color.Red

        Me.Refresh()
        ' Terminal 4 is the last block where the value "1" in T_T_n skips the reset entirely.
        ' Terminals 5 and 6 reset first and then choose between two connect routines.
        If usando_t4 = True Then
            If reconexion.test(ip4.Text) = True Then
                e_p4.BackColor = Color.Green
                If desconex_t4 = True Then
                    dat.ListBox1.Items.Add("Reactivando Dispositivo " & desc4.Text)
                    insertar_notificacion("Reactivando Dispositivo " & desc4.Text & " " & ip4.Text, "0")

                    If T_T_4.Text <> "1" Then
                        Dim val_Comb As Byte

                        ' Perform softreset on power cycle
                        val_Comb = KBIOMAXctl4.HotReset

                        WaitSeconds(5)

                        abrir_puerto_udp_lector(ip4.Text, 4, Puerto_T_4.Text)
                        configurar_lector_biomax(4)
                        pitido_lector(4)
                    Else

                    End If
                End If

                desconex_t4 = False
            Else
                e_p4.BackColor = Color.Red
                If desconex_t4 = False Then
                    insertar_notificacion("Perdida de conexion con el Dispositivo " & desc4.Text & " " & ip4.Text, "0")
                End If

                desconex_t4 = True
                Dim val_Comb As Byte

                ' Perform soft reset
                val_Comb = KBIOMAXctl4.HotReset
                ' Write to display
                val_Comb = KBIOMAXctl4.WriteDisplay("    Reconectando    Espere por favor ...")

            End If
        Else
            desconex_t4 = True
        End If
        desc4.ForeColor = Color.White

        desc5.ForeColor = Color.Red

        Me.Refresh()
        ' Terminal 5 can be either kind of device, selected by T_T_5.
        If usando_t5 = True Then
            If reconexion.test(ip5.Text) = True Then
                e_p5.BackColor = Color.Green
                If desconex_t5 = True Then
                    ' Here the hot reset and five-second wait come before the type check. A
                    ' terminal with T_T_5 set to "1" is therefore reset too, unlike terminals 1 to
                    ' 4.
                    Dim val_Comb As Byte
                    ' Perform soft reset
                    val_Comb = KBIOMAXctl5.HotReset()
                    WaitSeconds(5)

                    ' The list entry and notification are written after the wait, so they appear
                    ' about five seconds after the terminal became reachable.
                    dat.ListBox1.Items.Add("Reactivando Dispositivo " & desc5.Text)
                    insertar_notificacion("Reactivando Dispositivo " & desc5.Text & " " & ip5.Text, "0")

                    ' Any value other than "1" takes the BioMax path with slot 5. The value "1"
                    ' calls conectar_syris, which receives the slot as the string "5" instead of
                    ' an integer.
                    If T_T_5.Text <> "1" Then
                        abrir_puerto_udp_lector(ip5.Text, 5, Puerto_T_5.Text)
                        configurar_lector_biomax(5)
                        pitido_lector(5)
                    Else

                        conectar_syris(ip5.Text, Puerto_T_5.Text, "5")

                    End If
                End If

                desconex_t5 = False
            Else
                ' The failure handling is the same as for the other terminals: a red panel every
                ' sweep, a notification only on the transition, and a reset plus display text
                ' every failed sweep.
                e_p5.BackColor = Color.Red
                If desconex_t5 = False Then
                    insertar_notificacion("Perdida de conexion con el Dispositivo " & desc5.Text & " " & ip5.Text, "0")
                End If

                desconex_t5 = True
                Dim val_Comb As Byte

                ' Perform soft reset
                val_Comb = KBIOMAXctl5.HotReset
                ' Write to display
                val_Comb = KBIOMAXctl5.WriteDisplay("    Reconectando    Espere por favor ...")

            End If
        Else
            desconex_t5 = True
        End If
        desc5.ForeColor = Color.White

        desc6.ForeColor = Color.Red

        Me.Refresh()
        ' Terminal 6 mirrors terminal 5: it is reset first, then T_T_6 chooses between the BioMax
        ' path and conectar_syris with "6".
        If usando_t6 = True Then
            If reconexion.test(ip6.Text) = True Then
                e_p6.BackColor = Color.Green
                If desconex_t6 = True Then
                    Dim val_Comb As Byte
                    ' Perform soft reset
                    val_Comb = KBIOMAXctl6.HotReset()


                    WaitSeconds(5)

                    dat.ListBox1.Items.Add("Reactivando Dispositivo " & desc6.Text)
                    insertar_notificacion("Reactivando Dispositivo " & desc6.Text & " " & ip6.Text, "0")

                    If T_T_6.Text <> "1" Then

                        abrir_puerto_udp_lector(ip6.Text, 6, Puerto_T_6.Text)

                        configurar_lector_biomax(6)
                        pitido_lector(6)
                    Else


                        ' The port text is passed unchanged to conectar_syris, just as
                        ' abrir_puerto_udp_lector receives it on the other path.
                        conectar_syris(ip6.Text, Puerto_T_6.Text, "6")

                    End If
                End If

                desconex_t6 = False
            Else
                e_p6.BackColor = Color.Red
                If desconex_t6 = False Then
                    insertar_notificacion("Perdida de conexion con el Dispositivo " & desc6.Text & " " & ip6.Text, "0")
                End If

                desconex_t6 = True
                Dim val_Comb As Byte

                ' Perform soft reset
                val_Comb = KBIOMAXctl6.HotReset
                ' Write to display
                val_Comb = KBIOMAXctl6.WriteDisplay("    Reconectando    Espere por favor ...")

            End If
        Else
            desconex_t6 = True
        End If
        desc6.ForeColor = Color.White

        desc7.ForeColor = Color.Red

        Me.Refresh()
        ' From terminal 7 on there is no T_T check, so every reactivation takes the BioMax path.
        If usando_t7 = True Then

            If reconexion.test(ip7.Text) = True Then
                e_p7.BackColor = Color.Green
                If desconex_t7 = True Then
                    Dim val_Comb As Byte
                    ' Perform soft reset
                    val_Comb = KBIOMAXctl7.HotReset()
                    WaitSeconds(5)

                    ' In blocks 7 to 15, the UDP port is opened before the list entry and
                    ' notification, and configuration and the beep follow them. Here the slot
                    ' number is 7.
                    abrir_puerto_udp_lector(ip7.Text, 7, Puerto_T_7.Text)
                    dat.ListBox1.Items.Add("Reactivando Dispositivo " & desc7.Text)
                    insertar_notificacion("Reactivando Dispositivo " & desc7.Text & " " & ip7.Text, "0")
                    configurar_lector_biomax(7)
                    pitido_lector(7)

                End If

                ' This flag is cleared on every successful test, as in the earlier blocks.
                desconex_t7 = False
            Else
                e_p7.BackColor = Color.Red
                If desconex_t7 = False Then
                    insertar_notificacion("Perdida de conexion con el Dispositivo " & desc7.Text & " " & ip7.Text, "0")
                End If

                desconex_t7 = True
                Dim val_Comb As Byte

                ' Perform soft reset
                val_Comb = KBIOMAXctl7.HotReset
                ' Write to display
                val_Comb = KBIOMAXctl7.WriteDisplay("    Reconectando    Espere por favor ...")

            End If
        Else
            desconex_t7 = True
        End If
        desc7.ForeColor = Color.White

        desc8.ForeColor = Color.Red

        Me.Refresh()
        ' Terminal 8 repeats the terminal 7 pattern with slot 8, control KBIOMAXctl8 and port text
        ' Puerto_T_8.
        If usando_t8 = True Then
            If reconexion.test(ip8.Text) = True Then
                e_p8.BackColor = Color.Green
                If desconex_t8 = True Then
                    Dim val_Comb As Byte
                    ' Perform soft reset
                    val_Comb = KBIOMAXctl8.HotReset()
                    WaitSeconds(5)
                    abrir_puerto_udp_lector(ip8.Text, 8, Puerto_T_8.Text)
                    dat.ListBox1.Items.Add("Reactivando Dispositivo " & desc8.Text)
                    insertar_notificacion("Reactivando Dispositivo " & desc8.Text & " " & ip8.Text, "0")
                    configurar_lector_biomax(8)
                    pitido_lector(8)
                End If

                desconex_t8 = False
            Else
                e_p8.BackColor = Color.Red
                If desconex_t8 = False Then
                    insertar_notificacion("Perdida de conexion con el Dispositivo " & desc8.Text & " " & ip8.Text, "0")
                End If

                desconex_t8 = True
                Dim val_Comb As Byte

                ' Perform soft reset
                val_Comb = KBIOMAXctl8.HotReset
                ' Write to display
                val_Comb = KBIOMAXctl8.WriteDisplay("    Reconectando    Espere por favor ...")

            End If
        Else
            desconex_t8 = True
        End If
        desc8.ForeColor = Color.White

        desc9.ForeColor = Color.Red

        Me.Refresh()
        ' Terminal 9 follows the same pattern with slot number 9.
        If usando_t9 = True Then
            If reconexion.test(ip9.Text) = True Then
                e_p9.BackColor = Color.Green
                If desconex_t9 = True Then
                    Dim val_Comb As Byte
                    ' Perform soft reset
                    val_Comb = KBIOMAXctl9.HotReset()
                    WaitSeconds(5)

                    abrir_puerto_udp_lector(ip9.Text, 9, Puerto_T_9.Text)
                    dat.ListBox1.Items.Add("Reactivando Dispositivo " & desc9.Text)
                    insertar_notificacion("Reactivando Dispositivo " & desc9.Text & " " & ip9.Text, "0")
                    configurar_lector_biomax(9)
                    pitido_lector(9)
                End If

                desconex_t9 = False
            Else
                e_p9.BackColor = Color.Red
                If desconex_t9 = False Then
                    insertar_notificacion("Perdida de conexion con el Dispositivo " & desc9.Text & " " & ip9.Text, "0")
                End If

                desconex_t9 = True
                Dim val_Comb As Byte

                ' Perform soft reset
                val_Comb = KBIOMAXctl9.HotReset
                ' Write to display
                val_Comb = KBIOMAXctl9.WriteDisplay("    Reconectando    Espere por favor ...")

            End If
        Else
            desconex_t9 = True
        End If
        desc9.ForeColor = Color.White

        desc10.ForeColor = Color.Red

        Me.Refresh()
        ' Terminal 10 follows the same pattern with slot number 10.
        If usando_t10 = True Then
            If reconexion.test(ip10.Text) = True Then
                e_p10.BackColor = Color.Green
                If desconex_t10 = True Then
                    Dim val_Comb As Byte
                    ' Perform soft reset
                    val_Comb = KBIOMAXctl10.HotReset()
                    WaitSeconds(5)

                    abrir_puerto_udp_lector(ip10.Text, 10, Puerto_T_10.Text)
                    dat.ListBox1.Items.Add("Reactivando Dispositivo " & desc10.Text)
                    insertar_notificacion("Reactivando Dispositivo " & desc10.Text & " " & ip10.Text, "0")
                    configurar_lector_biomax(10)
                    pitido_lector(10)
                End If

                desconex_t10 = False
            Else
                e_p10.BackColor = Color.Red
                If desconex_t10 = False Then
                    insertar_notificacion("Perdida de conexion con el Dispositivo " & desc10.Text & " " & ip10.Text, "0")
                End If

                desconex_t10 = True
                Dim val_Comb As Byte

                ' Perform soft reset
                val_Comb = KBIOMAXctl10.HotReset
                ' Write to display
                val_Comb = KBIOMAXctl10.WriteDisplay("    Reconectando    Espere por favor ...")

            End If
        Else
            desconex_t10 = True
        End If
        desc10.ForeColor = Color.White

        desc11.ForeColor = Color.Red

        Me.Refresh()
        ' Terminal 11 follows the same pattern with slot number 11.
        If usando_t11 = True Then
            If reconexion.test(ip11.Text) = True Then
                e_p11.BackColor = Color.Green
                If desconex_t11 = True Then
                    Dim val_Comb As Byte
                    ' Perform soft reset
                    val_Comb = KBIOMAXctl11.HotReset()
                    WaitSeconds(5)

                    abrir_puerto_udp_lector(ip11.Text, 11, Puerto_T_11.Text)
                    dat.ListBox1.Items.Add("Reactivando Dispositivo " & desc11.Text)
                    insertar_notificacion("Reactivando Dispositivo " & desc11.Text & " " & ip11.Text, "0")
                    configurar_lector_biomax(11)
                    pitido_lector(11)
                End If

                desconex_t11 = False
            Else
                e_p11.BackColor = Color.Red
                If desconex_t11 = False Then
                    insertar_notificacion("Perdida de conexion con el Dispositivo " & desc11.Text & " " & ip11.Text, "0")
                End If

                desconex_t11 = True
                Dim val_Comb As Byte

                ' Perform soft reset
                val_Comb = KBIOMAXctl11.HotReset
                ' Write to display
                val_Comb = KBIOMAXctl11.WriteDisplay("    Reconectando    Espere por favor ...")

            End If
        Else
            desconex_t11 = True
        End If
        desc11.ForeColor = Color.White

        desc12.ForeColor = Color.Red

        Me.Refresh()
        ' Terminal 12 follows the same pattern with slot number 12.
        If usando_t12 = True Then
            If reconexion.test(ip12.Text) = True Then
                e_p12.BackColor = Color.Green
                If desconex_t12 = True Then
                    Dim val_Comb As Byte
                    ' Perform soft reset
                    val_Comb = KBIOMAXctl12.HotReset()
                    WaitSeconds(5)

                    abrir_puerto_udp_lector(ip12.Text, 12, Puerto_T_12.Text)
                    dat.ListBox1.Items.Add("Reactivando Dispositivo " & desc12.Text)
                    insertar_notificacion("Reactivando Dispositivo " & desc12.Text & " " & ip12.Text, "0")
                    configurar_lector_biomax(12)
                    pitido_lector(12)
                End If

                desconex_t12 = False
            Else
                e_p12.BackColor = Color.Red
                If desconex_t12 = False Then
                    insertar_notificacion("Perdida de conexion con el Dispositivo " & desc12.Text & " " & ip12.Text, "0")
                End If

                desconex_t12 = True
                Dim val_Comb As Byte

                ' Perform soft reset
                val_Comb = KBIOMAXctl12.HotReset
                ' Write to display
                val_Comb = KBIOMAXctl12.WriteDisplay("    Reconectando    Espere por favor ...")

            End If
        Else
            desconex_t12 = True
        End If
        desc12.ForeColor = Color.White

        desc13.ForeColor = Color.Red

        Me.Refresh()
        ' Terminal 13 follows the same pattern with slot number 13.
        If usando_t13 = True Then
            If reconexion.test(ip13.Text) = True Then
                e_p13.BackColor = Color.Green
                If desconex_t13 = True Then
                    Dim val_Comb As Byte
                    ' Perform soft reset
                    val_Comb = KBIOMAXctl13.HotReset()
                    WaitSeconds(5)

                    abrir_puerto_udp_lector(ip13.Text, 13, Puerto_T_13.Text)
                    dat.ListBox1.Items.Add("Reactivando Dispositivo " & desc13.Text)
                    insertar_notificacion("Reactivando Dispositivo " & desc13.Text & " " & ip13.Text, "0")
                    configurar_lector_biomax(13)
                    pitido_lector(13)
                End If

                desconex_t13 = False
            Else
                e_p13.BackColor = Color.Red
                If desconex_t13 = False Then
                    insertar_notificacion("Perdida de conexion con el Dispositivo " & desc13.Text & " " & ip13.Text, "0")
                End If

                desconex_t13 = True
                Dim val_Comb As Byte

                ' Perform soft reset
                val_Comb = KBIOMAXctl13.HotReset
                ' Write to display
                val_Comb = KBIOMAXctl13.WriteDisplay("    Reconectando    Espere por favor ...")

            End If
        Else
            desconex_t13 = True
        End If
        desc13.ForeColor = Color.White

        desc14.ForeColor = Color.Red

        Me.Refresh()
        ' Terminal 14 follows the same pattern with slot number 14.
        If usando_t14 = True Then
            If reconexion.test(ip14.Text) = True Then
                e_p14.BackColor = Color.Green
                If desconex_t14 = True Then
                    Dim val_Comb As Byte
                    ' Perform soft reset
                    val_Comb = KBIOMAXctl14.HotReset()
                    WaitSeconds(5)

                    abrir_puerto_udp_lector(ip14.Text, 14, Puerto_T_14.Text)
                    dat.ListBox1.Items.Add("Reactivando Dispositivo " & desc14.Text)
                    insertar_notificacion("Reactivando Dispositivo " & desc14.Text & " " & ip14.Text, "0")
                    configurar_lector_biomax(14)
                    pitido_lector(14)
                End If

                desconex_t14 = False
            Else
                e_p14.BackColor = Color.Red
                If desconex_t14 = False Then
                    insertar_notificacion("Perdida de conexion con el Dispositivo " & desc14.Text & " " & ip14.Text, "0")
                End If

                desconex_t14 = True
                Dim val_Comb As Byte

                ' Perform soft reset
                val_Comb = KBIOMAXctl14.HotReset
                ' Write to display
                val_Comb = KBIOMAXctl14.WriteDisplay("    Reconectando    Espere por favor ...")

            End If
        Else
            desconex_t14 = True
        End If
        desc14.ForeColor = Color.White


        desc15.ForeColor = Color.Red

        Me.Refresh()
        ' Terminal 15 is the last one checked. Adding a terminal means copying a whole block and
        ' its matching controls, flag and slot number.
        If usando_t15 = True Then
            If reconexion.test(ip15.Text) = True Then
                e_p15.BackColor = Color.Green
                If desconex_t15 = True Then
                    Dim val_Comb As Byte
                    ' Perform soft reset
                    val_Comb = KBIOMAXctl15.HotReset()
                    WaitSeconds(5)

                    abrir_puerto_udp_lector(ip15.Text, 15, Puerto_T_15.Text)
                    dat.ListBox1.Items.Add("Reactivando Dispositivo " & desc15.Text)
                    insertar_notificacion("Reactivando Dispositivo " & desc15.Text & " " & ip15.Text, "0")
                    configurar_lector_biomax(15)
                    pitido_lector(15)
                End If

                desconex_t15 = False
            Else
                e_p15.BackColor = Color.Red
                If desconex_t15 = False Then
                    insertar_notificacion("Perdida de conexion con el Dispositivo " & desc15.Text & " " & ip15.Text, "0")
                End If

                desconex_t15 = True
                Dim val_Comb As Byte

                ' Perform soft reset
                val_Comb = KBIOMAXctl15.HotReset
                ' Write to display
                val_Comb = KBIOMAXctl15.WriteDisplay("    Reconectando    Espere por favor ...")

            End If
        Else
            desconex_t15 = True
        End If
        desc15.ForeColor = Color.White

        ' A final repaint makes sure the white reset of the last label is shown before the method
        ' returns.
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Waits by polling the clock instead of sleeping, processing pending window messages on each
    ''' pass so the form keeps repainting. Because DoEvents runs queued events, callers must accept
    ''' that other handlers can run before this returns.
    ''' </summary>
    Private Sub WaitSeconds(ByVal nSecs As Double)
        Const Nseconds_day As String = "0"
        Const Nseconds_hr As String = "00"
        Const Nseconds_min As String = "00"
        Dim str_nSecs As String
        Dim TSrest As TimeSpan
        Dim dt_1 As DateTime
        Dim dt_2 As DateTime

        ' This builds a day.hours:minutes:seconds string with days and hours and minutes at zero.
        ' For example, nSecs = 5 gives "0.00:00:5". With a comma decimal culture, 2.5 prints as
        ' "2,5", and the Replace turns it into "0.00:00:2.5".
        str_nSecs = Nseconds_day & "." & Nseconds_hr & ":" & Nseconds_min & ":" & nSecs.ToString.Replace(",", ".")
        ' TimeSpan.Parse rejects a seconds component of 60 or more, so nSecs must stay below 60. A
        ' negative value puts a minus sign inside the seconds field, which the format does not
        ' allow.
        TSrest = TimeSpan.Parse(str_nSecs)
        ' The target time is fixed once from the current clock. The loop below compares against
        ' fresh readings of DateTime.Now, so a change to the system clock lengthens or shortens
        ' the wait.
        dt_1 = DateTime.Now.Add(TSrest)
        dt_2 = DateTime.Now

        ' The loop ends as soon as the current time reaches or passes the target. When nSecs is 0,
        ' it exits after at most one pass.
        Do Until DateTime.Compare(dt_2, dt_1) >= 0
            ' Between clock readings the thread spins with no sleep, so the wait keeps one core
            ' busy for its whole length.
            Application.DoEvents()
            dt_2 = DateTime.Now
        Loop

    End Sub
    ''' <summary>
    ''' Only reports reachability for terminals 1 to 6, on the panels of Ventana_RFID_Activa_3. It
    ''' touches no desconex flags, writes no notifications and sends no resets. An unused terminal's
    ''' panel keeps whatever colour it had before, because each Else is empty.
    ''' </summary>
    Sub solo_Estado_terminales()

        If usando_t1 = True Then
            If reconexion.test(ip1.Text) = True Then
                Ventana_RFID_Activa_3.e_p1.BackColor = Color.Green
            Else
                Ventana_RFID_Activa_3.e_p1.BackColor = Color.Red
            End If
        Else
        End If
        If usando_t2 = True Then
            If reconexion.test(ip2.Text) = True Then
                Ventana_RFID_Activa_3.e_p2.BackColor = Color.Green
            Else
                Ventana_RFID_Activa_3.e_p2.BackColor = Color.Red
            End If
        Else
        End If
        If usando_t3 = True Then
            If reconexion.test(ip3.Text) = True Then
                Ventana_RFID_Activa_3.e_p3.BackColor = Color.Green
            Else
                Ventana_RFID_Activa_3.e_p3.BackColor = Color.Red
            End If
        Else
        End If
        If usando_t4 = True Then
            If reconexion.test(ip4.Text) = True Then
                Ventana_RFID_Activa_3.e_p4.BackColor = Color.Green
            Else
                Ventana_RFID_Activa_3.e_p4.BackColor = Color.Red
            End If
        Else
        End If

        ' Terminals 5 and 6 are checked the same way, and nothing beyond terminal 6 is checked
        ' here.
        If usando_t5 = True Then
            If reconexion.test(ip5.Text) = True Then
                Ventana_RFID_Activa_3.e_p5.BackColor = Color.Green
            Else
                Ventana_RFID_Activa_3.e_p5.BackColor = Color.Red
            End If
        Else
        End If

        If usando_t6 = True Then
            If reconexion.test(ip6.Text) = True Then
                Ventana_RFID_Activa_3.e_p6.BackColor = Color.Green
            Else
                Ventana_RFID_Activa_3.e_p6.BackColor = Color.Red
            End If
        Else
        End If
    End Sub
    ''' <summary>
    ''' Handles the menu item. It clears the result box, sets tipo to "Comprobacion", gets a
    ''' fingerprint string, shows GroupBox1 and then calls UserIdentify with that string.
    ''' </summary>
    Private Sub ComprobacionDeHuellasToolStripMenuItem1_Click_1(sender As Object, e As EventArgs) Handles ComprobacionDeHuellasToolStripMenuItem1.Click


        textcompro.Text = ""
        ' tipo is a shared field, and it is set before the identify call, so anything that reads
        ' it during that call sees this mode.
        tipo = "Comprobacion"
        Dim fprits1 As String
        Dim blah As String
        ' When Sistema_Huellas_nuevo is "1", no capture is done here, and UserIdentify receives an
        ' empty string. Any other setting value captures through NSDK.NDSK_GetHuella.
        If My.Settings.Sistema_Huellas_nuevo <> "1" Then
            fprits1 = ""
            fprits1 = NSDK.NDSK_GetHuella
        Else
            fprits1 = ""
        End If

        ' The group box becomes visible before identification starts, so it is already shown while
        ' UserIdentify runs.
        GroupBox1.Visible = True

        blah = UserIdentify(fprits1)


    End Sub
    ''' <summary>
    ''' This is the kiosk variant. It sets tipo to "kiosko", always captures through
    ''' NSDK.NDSK_GetHuella regardless of Sistema_Huellas_nuevo, does not show GroupBox1, and passes
    ''' the print to UserIdentify_kiosko.
    ''' </summary>
    Sub ComprobacionDeHuellaskiosko()
        textcompro.Text = ""
        tipo = "kiosko"
        Dim fprits1 As String
        Dim blah As String
        fprits1 = ""
        fprits1 = NSDK.NDSK_GetHuella
        blah = UserIdentify_kiosko(fprits1)


    End Sub
End Class
