' Loads the settings of fifteen numbered terminal slots from the confiterminales table and brings
' each configured slot online on the main form. recuperar_confiterminales runs one query per slot
' id over the shared dbCon3 connection and copies the returned columns into that slot's own
' controls. A non-empty ip marks the slot as configured. A configured slot is then opened as a UDP
' reader through abrir_puerto_udp_lector, configurar_lector_biomax and pitido_lector, or connected
' through conectar_syris, or, for slots 1 to 6 whose My.Settings switch is "1", only displayed.
' Each activated slot sets its usando flag, enables the shared Timer27 and resizes
' estadoterminales, and the UDP path also enables a per-slot timer; Timer9 is started once, after
' the loop.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.IO.Ports
Imports System.DirectoryServices
Imports System.Management
Imports System.Net.Sockets

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Slots are read in ascending id order from 1 to 15, so when several slots are active, the
    ''' strip height and any other values written by more than one slot end with those of the
    ''' highest active slot. The method takes no parameter and returns nothing; all of its effects
    ''' land on form controls, sibling forms, slot flags and timers.
    ''' </summary>
    Public Sub recuperar_confiterminales()
        ' Each pass handles exactly one slot, and x serves as the database id, the Select Case
        ' key, the index into id_w_t_web_link_array and the argument passed to the reader helpers.
        For x = 1 To 15
            ' dbCon3 is reused for every slot. Closing it first matters because calling Open on an
            ' ADO.NET connection that is already open throws InvalidOperationException, and a
            ' previous call that left through Exit Sub leaves the connection open.
            If dbCon3 IsNot Nothing Then
                dbCon3.Close()
            End If

            dbCon3.Open()
            Dim command2 As MySqlCommand

            ' The slot number is concatenated into the query as a quoted value, so for x = 3 the
            ' text is SELECT * FROM confiterminales where id = '3'; a slot with no matching row
            ' gives an empty reader and nothing in its case runs.
            command2 = New MySqlCommand
            command2.Connection = dbCon3
            'comprobar si existe
            command2.CommandText = "SELECT * FROM confiterminales where id = '" & x & "';"
            command2.CommandType = CommandType.Text
            Dim reader2 As IDataReader
            ' A failed query is logged through insertar_notificacion with the full exception text
            ' and then ends the whole method: the remaining slots are skipped, Timer9 is not
            ' enabled, and dbCon3 stays open until the next call closes it at the top of the loop.
            Try
                reader2 = command2.ExecuteReader()

            Catch myerror As Exception
                insertar_notificacion("Error " & myerror.ToString, "0")

                Exit Sub
            End Try

            ' Normally one row matches each id. If several rows match, each row runs the slot's
            ' case in turn, so the last row's values remain in the controls and the activation
            ' calls repeat once per row.
            While reader2.Read()

                ' Slots 1 to 6 and slots 7 to 15 follow two different shapes. The first group
                ' checks a per-slot My.Settings switch, chooses between the UDP reader path and
                ' conectar_syris by tipo, and copies the description to Ventana_RFID_Activa_3. The
                ' second group always takes the UDP path.
                Select Case x


                    Case 1

                        ' ip is the only column read outside a Try. A missing ip column or a
                        ' DBNull value therefore raises an exception out of this method instead of
                        ' being skipped, while an empty string is accepted and leaves the slot
                        ' inactive.
                        ip1.Text = reader2("ip")
                        ' Each optional column has its own Try with an empty Catch, so a missing
                        ' column or an unconvertible value leaves that control with the text it
                        ' already had, and the rest of the slot still loads.
                        Try
                            Mac_t_1.Text = reader2("mac")
                        Catch ex As Exception

                        End Try
                        Try
                            ' RSSI is read only for slots 1 to 6; slots 7 to 15 never fill an RSSI
                            ' field in this method.
                            rssi_T1.Text = reader2("RSSI")
                        Catch ex As Exception

                        End Try
                        ' tipo and puerto share one Try, so if reading tipo fails, puerto is not
                        ' read either. Puerto_T_1 then keeps its previous text, and the activation
                        ' call below receives that old port.
                        Try
                            T_T_1.Text = reader2("tipo")
                            Puerto_T_1.Text = reader2("puerto")
                        Catch ex As Exception

                        End Try
                        Try
                            ' The value is stored at index x, so the array must reach at least
                            ' index 15; a slot whose row lacks this column keeps its earlier array
                            ' entry.
                            id_w_t_web_link_array(x) = reader2("ID_T_web_lin")
                        Catch ex As Exception

                        End Try
                        ' A non-empty ip is what marks a slot as configured. With an empty ip,
                        ' descripcion is never read, and nothing is opened, shown or timed for
                        ' this slot.
                        If ip1.Text <> "" Then
                            ' The description is copied to Ventana_RFID_Activa_3 and ventcontrol
                            ' before any connection attempt, so those windows show the name even
                            ' when the settings switch below keeps the terminal offline.
                            desc1.Text = reader2("descripcion")
                            Ventana_RFID_Activa_3.desc1.Text = desc1.Text
                            ventcontrol.np1.Text = desc1.Text

                            ' dat is shown for every configured slot, and its ListBox gains one
                            ' line per configured slot, building a running log across the whole
                            ' loop.
                            dat.Show()
                            dat.ListBox1.Items.Add("Activando Dispositivo " & reader2("descripcion"))
                            ' When n_u_T1 is "1", the slot is only displayed: desc1 and e_p1
                            ' appear with a white background, but no port is opened, no timer is
                            ' enabled, usando_t1 is left unchanged and the strip height is not
                            ' set.
                            If My.Settings.n_u_T1 = "1" Then
                                desc1.Visible = True
                                e_p1.Visible = True
                                e_p1.BackColor = Color.White
                            Else
                                ' Any tipo other than "1", including a blank left by a failed
                                ' read, sends the slot down the UDP reader path; tipo "1" sends it
                                ' to conectar_syris instead.
                                If T_T_1.Text <> "1" Then
                                    ' This call receives the raw ip column value, while
                                    ' conectar_syris below receives ip1.Text; both hold the same
                                    ' value read at the top of this case.
                                    abrir_puerto_udp_lector(reader2("ip"), x, Puerto_T_1.Text)
                                    ' The UDP branch runs in this order: open the port for slot x
                                    ' on the configured port, enable the slot's own timer (Timer2
                                    ' for slot 1), configure the reader and sound it through
                                    ' helpers that take the slot number, then log the activation.
                                    Timer2.Enabled = True
                                    configurar_lector_biomax(x)
                                    pitido_lector(x)
                                    insertar_notificacion("Activando Dispositivo " & reader2("descripcion") & " " & reader2("ip"), "0")
                                    ' Timer22 is enabled only in this slot 1 UDP branch; no other
                                    ' slot and no Syris branch enables it.
                                    Timer22.Enabled = True
                                Else
                                    ' The Syris branch passes the slot number as the string "1"
                                    ' and enables no per-slot timer; only Timer27 below is started
                                    ' for it.
                                    conectar_syris(ip1.Text, Puerto_T_1.Text, "1")
                                    insertar_notificacion("Activando Dispositivo Syris " & reader2("descripcion") & " " & reader2("ip"), "0")
                                End If

                                ' Timer27 is shared by every slot and is enabled by any slot that
                                ' reaches activation, whichever branch it took. usando_t1 is only
                                ' ever set to True here, never cleared by this method.
                                Timer27.Enabled = True
                                usando_t1 = True
                                desc1.Visible = True
                                e_p1.Visible = True
                                U_L_RFIDA_1.Visible = True
                                act_T1.Visible = True

                                N_e_T1.Visible = True
                                ' For slot 1 the strip height is set only inside this activation
                                ' branch. Slots 2 to 6 set theirs whenever the ip is non-empty,
                                ' even when their settings switch keeps the terminal offline.
                                estadoterminales.Height = 40
                            End If

                        End If
                    ' Slot 2 follows the slot 1 pattern with its own controls, n_u_T2 and Timer3,
                    ' but it does not enable Timer22.
                    Case 2
                        ip2.Text = reader2("ip")
                        Try
                            Mac_t_2.Text = reader2("mac")
                        Catch ex As Exception

                        End Try
                        Try
                            rssi_T2.Text = reader2("RSSI")
                        Catch ex As Exception

                        End Try
                        Try
                            T_T_2.Text = reader2("tipo")
                            Puerto_T_2.Text = reader2("puerto")
                        Catch ex As Exception

                        End Try

                        Try
                            id_w_t_web_link_array(x) = reader2("ID_T_web_lin")
                        Catch ex As Exception

                        End Try
                        If ip2.Text <> "" Then
                            desc2.Text = reader2("descripcion")
                            Ventana_RFID_Activa_3.desc2.Text = desc2.Text

                            ventcontrol.np2.Text = desc2.Text
                            dat.Show()
                            dat.ListBox1.Items.Add("Activando Dispositivo " & reader2("descripcion"))
                            If My.Settings.n_u_T2 = "1" Then
                                desc2.Visible = True
                                e_p2.Visible = True
                                e_p2.BackColor = Color.White
                            Else

                                If T_T_2.Text <> "1" Then
                                    abrir_puerto_udp_lector(reader2("ip"), x, Puerto_T_2.Text)
                                    Timer3.Enabled = True
                                    configurar_lector_biomax(x)
                                    pitido_lector(x)
                                    insertar_notificacion("Activando Dispositivo " & reader2("descripcion") & " " & reader2("ip"), "0")
                                Else
                                    ' conectar_syris gets the ip from the text box and the slot as
                                    ' "2". The notification adds the word Syris, so log entries
                                    ' show which path each slot took.
                                    conectar_syris(ip2.Text, Puerto_T_2.Text, "2")
                                    insertar_notificacion("Activando Dispositivo Syris " & reader2("descripcion") & " " & reader2("ip"), "0")
                                End If

                                Timer27.Enabled = True
                                usando_t2 = True
                                desc2.Visible = True
                                e_p2.Visible = True
                                U_L_RFIDA_2.Visible = True
                                act_T2.Visible = True
                                N_e_T2.Visible = True
                            End If
                            ' This is set outside the settings check, so a configured slot 2
                            ' enlarges the strip to 51 even when n_u_T2 is "1" and nothing was
                            ' opened.
                            estadoterminales.Height = 51
                        End If
                    ' Slot 3 reads ID_T_web_lin before tipo and puerto, unlike slots 1 and 2. The
                    ' reads are independent of each other, so this order has no effect on the
                    ' result.
                    Case 3
                        ip3.Text = reader2("ip")
                        Try
                            Mac_t_3.Text = reader2("mac")
                        Catch ex As Exception

                        End Try
                        Try
                            rssi_T3.Text = reader2("RSSI")
                        Catch ex As Exception

                        End Try
                        Try
                            id_w_t_web_link_array(x) = reader2("ID_T_web_lin")
                        Catch ex As Exception

                        End Try
                        Try
                            T_T_3.Text = reader2("tipo")
                            Puerto_T_3.Text = reader2("puerto")
                        Catch ex As Exception

                        End Try
                        If ip3.Text <> "" Then
                            desc3.Text = reader2("descripcion")
                            ventcontrol.np3.Text = desc3.Text
                            Ventana_RFID_Activa_3.desc3.Text = desc3.Text
                            dat.Show()
                            dat.ListBox1.Items.Add("Activando Dispositivo " & reader2("descripcion"))


                            If My.Settings.n_u_T3 = "1" Then
                                desc3.Visible = True
                                e_p3.Visible = True
                                e_p3.BackColor = Color.White
                            Else
                                If T_T_3.Text <> "1" Then
                                    abrir_puerto_udp_lector(reader2("ip"), x, Puerto_T_3.Text)
                                    ' Slot 3's own timer is Timer4. For slots 1 to 5 the timer
                                    ' number is the slot number plus one.
                                    Timer4.Enabled = True
                                    configurar_lector_biomax(x)
                                    pitido_lector(x)
                                    insertar_notificacion("Activando Dispositivo " & reader2("descripcion") & " " & reader2("ip"), "0")
                                Else
                                    conectar_syris(ip3.Text, Puerto_T_3.Text, "3")
                                    insertar_notificacion("Activando Dispositivo Syris " & reader2("descripcion") & " " & reader2("ip"), "0")
                                End If

                                Timer27.Enabled = True
                                usando_t3 = True
                                desc3.Visible = True
                                e_p3.Visible = True
                                U_L_RFIDA_3.Visible = True
                                act_T3.Visible = True
                                N_e_T3.Visible = True
                            End If
                            ' Heights rise with the slot number, so the last configured slot in id
                            ' order decides the final size. For example, with only slots 2 and 5
                            ' configured, the height is 51 after slot 2 and 97 after slot 5, and
                            ' slots 6 to 15 with an empty ip leave it at 97.
                            estadoterminales.Height = 68
                        End If
                    ' Slot 4 uses n_u_T4, Timer5 and height 81.
                    Case 4
                        ip4.Text = reader2("ip")
                        Try
                            Mac_t_4.Text = reader2("mac")
                        Catch ex As Exception

                        End Try
                        Try
                            rssi_T4.Text = reader2("RSSI")
                        Catch ex As Exception

                        End Try
                        Try
                            id_w_t_web_link_array(x) = reader2("ID_T_web_lin")
                        Catch ex As Exception

                        End Try
                        Try
                            T_T_4.Text = reader2("tipo")
                            Puerto_T_4.Text = reader2("puerto")
                        Catch ex As Exception

                        End Try
                        If ip4.Text <> "" Then
                            desc4.Text = reader2("descripcion")
                            Ventana_RFID_Activa_3.desc4.Text = desc4.Text

                            ventcontrol.np4.Text = desc4.Text
                            dat.Show()

                            dat.ListBox1.Items.Add("Activando Dispositivo " & reader2("descripcion"))
                            If My.Settings.n_u_T4 = "1" Then
                                desc4.Visible = True
                                e_p4.Visible = True
                                e_p4.BackColor = Color.White
                            Else

                                If T_T_4.Text <> "1" Then
                                    abrir_puerto_udp_lector(reader2("ip"), x, Puerto_T_4.Text)
                                    Timer5.Enabled = True
                                    configurar_lector_biomax(x)
                                    pitido_lector(x)
                                    insertar_notificacion("Activando Dispositivo " & reader2("descripcion") & " " & reader2("ip"), "0")
                                Else
                                    conectar_syris(ip4.Text, Puerto_T_4.Text, "4")
                                    insertar_notificacion("Activando Dispositivo Syris " & reader2("descripcion") & " " & reader2("ip"), "0")
                                End If

                                Timer27.Enabled = True
                                usando_t4 = True
                                desc4.Visible = True
                                U_L_RFIDA_4.Visible = True
                                act_T4.Visible = True
                                N_e_T4.Visible = True
                                e_p4.Visible = True
                            End If

                            estadoterminales.Height = 81
                        End If
                    ' Slot 5 uses n_u_T5, Timer6 and height 97.
                    Case 5
                        ip5.Text = reader2("ip")
                        Try
                            Mac_t_5.Text = reader2("mac")
                        Catch ex As Exception

                        End Try
                        Try
                            rssi_T5.Text = reader2("RSSI")
                        Catch ex As Exception

                        End Try
                        Try
                            id_w_t_web_link_array(x) = reader2("ID_T_web_lin")
                        Catch ex As Exception

                        End Try
                        Try
                            T_T_5.Text = reader2("tipo")
                            Puerto_T_5.Text = reader2("puerto")
                        Catch ex As Exception

                        End Try
                        If ip5.Text <> "" Then
                            desc5.Text = reader2("descripcion")
                            ventcontrol.np5.Text = desc5.Text
                            Ventana_RFID_Activa_3.desc5.Text = desc5.Text
                            dat.Show()

                            dat.ListBox1.Items.Add("Activando Dispositivo " & reader2("descripcion"))
                            If My.Settings.n_u_T5 = "1" Then
                                desc5.Visible = True
                                e_p5.Visible = True
                                e_p5.BackColor = Color.White
                            Else

                                If T_T_5.Text <> "1" Then
                                    abrir_puerto_udp_lector(reader2("ip"), x, Puerto_T_5.Text)
                                    Timer6.Enabled = True
                                    configurar_lector_biomax(x)
                                    pitido_lector(x)
                                    insertar_notificacion("Activando Dispositivo " & reader2("descripcion") & " " & reader2("ip"), "0")
                                Else
                                    conectar_syris(ip5.Text, Puerto_T_5.Text, "5")
                                    insertar_notificacion("Activando Dispositivo Syris " & reader2("descripcion") & " " & reader2("ip"), "0")
                                End If

                                Timer27.Enabled = True
                                usando_t5 = True
                                desc5.Visible = True
                                e_p5.Visible = True
                                U_L_RFIDA_5.Visible = True
                                act_T5.Visible = True
                                N_e_T5.Visible = True

                            End If
                            estadoterminales.Height = 97
                        End If
                    ' Slot 6 is the last slot with an RSSI read, a Ventana_RFID_Activa_3 copy, a
                    ' settings switch and a Syris option. Its timer is Timer12 and its height 110.
                    Case 6

                        ip6.Text = reader2("ip")
                        Try
                            Mac_t_6.Text = reader2("mac")
                        Catch ex As Exception

                        End Try
                        Try
                            rssi_T6.Text = reader2("RSSI")
                        Catch ex As Exception

                        End Try
                        Try
                            id_w_t_web_link_array(x) = reader2("ID_T_web_lin")
                        Catch ex As Exception

                        End Try
                        Try
                            T_T_6.Text = reader2("tipo")
                            Puerto_T_6.Text = reader2("puerto")
                        Catch ex As Exception

                        End Try
                        If ip6.Text <> "" Then
                            desc6.Text = reader2("descripcion")
                            ventcontrol.np6.Text = desc6.Text
                            Ventana_RFID_Activa_3.desc6.Text = desc6.Text
                            dat.Show()
                            dat.ListBox1.Items.Add("Activando Dispositivo " & reader2("descripcion"))
                            If My.Settings.n_u_T6 = "1" Then
                                desc6.Visible = True
                                e_p6.Visible = True
                                e_p6.BackColor = Color.White
                            Else


                                If T_T_6.Text <> "1" Then
                                    abrir_puerto_udp_lector(reader2("ip"), x, Puerto_T_6.Text)
                                    Timer12.Enabled = True
                                    configurar_lector_biomax(x)
                                    pitido_lector(x)
                                    insertar_notificacion("Activando Dispositivo " & reader2("descripcion") & " " & reader2("ip"), "0")
                                Else
                                    conectar_syris(ip6.Text, Puerto_T_6.Text, "6")
                                    insertar_notificacion("Activando Dispositivo Syris " & reader2("descripcion") & " " & reader2("ip"), "0")
                                End If

                                Timer27.Enabled = True
                                usando_t6 = True
                                desc6.Visible = True
                                e_p6.Visible = True
                                U_L_RFIDA_6.Visible = True
                                act_T6.Visible = True
                                N_e_T6.Visible = True
                            End If
                            estadoterminales.Height = 110
                        End If
                    ' Slots 7 to 15 have no RSSI read, no My.Settings switch and no tipo branch:
                    ' every configured slot here goes through abrir_puerto_udp_lector,
                    ' configurar_lector_biomax and pitido_lector.
                    Case 7
                        ip7.Text = reader2("ip")
                        Try
                            Mac_t_7.Text = reader2("mac")
                        Catch ex As Exception
                        End Try
                        Try
                            id_w_t_web_link_array(x) = reader2("ID_T_web_lin")
                        Catch ex As Exception
                        End Try
                        Try
                            ' tipo is still loaded into T_T_7, but this slot's case never tests
                            ' it.
                            T_T_7.Text = reader2("tipo")
                            Puerto_T_7.Text = reader2("puerto")
                        Catch ex As Exception
                        End Try
                        If ip7.Text <> "" Then
                            desc7.Text = reader2("descripcion")
                            ventcontrol.np7.Text = desc7.Text

                            ' Here the UDP port is opened before dat is shown, and the activation
                            ' is logged before the reader is configured, the reverse of the order
                            ' used by slots 1 to 6. The slot timer is enabled only after the beep.
                            abrir_puerto_udp_lector(reader2("ip"), x, Puerto_T_7.Text)
                            dat.Show()
                            dat.ListBox1.Items.Add("Activando Dispositivo " & reader2("descripcion"))
                            insertar_notificacion("Activando Dispositivo " & reader2("descripcion") & " " & reader2("ip"), "0")
                            configurar_lector_biomax(x)
                            pitido_lector(x)
                            ' From slot 6 onward the timer number is the slot number plus six, so
                            ' slot 7 uses Timer13.
                            Timer13.Enabled = True
                            Timer27.Enabled = True
                            usando_t7 = True
                            desc7.Visible = True
                            e_p7.Visible = True
                            U_L_RFIDA_7.Visible = True
                            act_T7.Visible = True
                            N_e_T7.Visible = True
                            ' Heights keep growing for slots 7 to 15: 124, 142, 157, 170, 185,
                            ' 200, 215, 232 and 248.
                            estadoterminales.Height = 124
                        End If

                    ' Slot 8 uses Timer14 and height 142.
                    Case 8
                        ip8.Text = reader2("ip")
                        Try
                            Mac_t_8.Text = reader2("mac")
                        Catch ex As Exception
                        End Try
                        Try
                            id_w_t_web_link_array(x) = reader2("ID_T_web_lin")
                        Catch ex As Exception
                        End Try
                        Try
                            T_T_8.Text = reader2("tipo")
                            Puerto_T_8.Text = reader2("puerto")
                        Catch ex As Exception
                        End Try
                        If ip8.Text <> "" Then
                            desc8.Text = reader2("descripcion")
                            ventcontrol.np8.Text = desc8.Text
                            abrir_puerto_udp_lector(reader2("ip"), x, Puerto_T_8.Text)
                            dat.Show()
                            dat.ListBox1.Items.Add("Activando Dispositivo " & reader2("descripcion"))
                            insertar_notificacion("Activando Dispositivo " & reader2("descripcion") & " " & reader2("ip"), "0")
                            configurar_lector_biomax(x)
                            pitido_lector(x)
                            Timer14.Enabled = True
                            Timer27.Enabled = True
                            usando_t8 = True
                            desc8.Visible = True
                            e_p8.Visible = True
                            U_L_RFIDA_8.Visible = True
                            act_T8.Visible = True
                            N_e_T8.Visible = True
                            estadoterminales.Height = 142
                        End If

                    Case 9
                        ip9.Text = reader2("ip")
                        Try
                            Mac_t_9.Text = reader2("mac")
                        Catch ex As Exception
                        End Try
                        Try
                            id_w_t_web_link_array(x) = reader2("ID_T_web_lin")
                        Catch ex As Exception
                        End Try
                        Try
                            T_T_9.Text = reader2("tipo")
                            Puerto_T_9.Text = reader2("puerto")
                        Catch ex As Exception
                        End Try

                        If ip9.Text <> "" Then
                            desc9.Text = reader2("descripcion")
                            ventcontrol.np9.Text = desc9.Text
                            abrir_puerto_udp_lector(reader2("ip"), x, Puerto_T_9.Text)
                            dat.Show()
                            dat.ListBox1.Items.Add("Activando Dispositivo " & reader2("descripcion"))
                            insertar_notificacion("Activando Dispositivo " & reader2("descripcion") & " " & reader2("ip"), "0")
                            configurar_lector_biomax(x)
                            pitido_lector(x)
                            ' Slot 9 uses Timer15, following the slot-plus-six rule.
                            Timer15.Enabled = True
                            Timer27.Enabled = True
                            usando_t9 = True
                            desc9.Visible = True
                            e_p9.Visible = True
                            U_L_RFIDA_9.Visible = True
                            act_T9.Visible = True
                            N_e_T9.Visible = True
                            estadoterminales.Height = 157
                        End If

                    Case 10
                        ip10.Text = reader2("ip")
                        Try
                            Mac_t_10.Text = reader2("mac")
                        Catch ex As Exception
                        End Try
                        Try
                            id_w_t_web_link_array(x) = reader2("ID_T_web_lin")
                        Catch ex As Exception
                        End Try
                        Try
                            T_T_10.Text = reader2("tipo")
                            Puerto_T_10.Text = reader2("puerto")
                        Catch ex As Exception
                        End Try

                        If ip10.Text <> "" Then
                            desc10.Text = reader2("descripcion")
                            ventcontrol.np10.Text = desc10.Text
                            abrir_puerto_udp_lector(reader2("ip"), x, Puerto_T_10.Text)
                            dat.Show()
                            dat.ListBox1.Items.Add("Activando Dispositivo " & reader2("descripcion"))
                            insertar_notificacion("Activando Dispositivo " & reader2("descripcion") & " " & reader2("ip"), "0")
                            configurar_lector_biomax(x)
                            pitido_lector(x)
                            ' Slot 10 uses Timer16; slot 11 below uses Timer17, and slot 12 uses
                            ' Timer18.
                            Timer16.Enabled = True
                            Timer27.Enabled = True
                            usando_t10 = True
                            desc10.Visible = True
                            e_p10.Visible = True
                            U_L_RFIDA_10.Visible = True
                            act_T10.Visible = True
                            N_e_T10.Visible = True
                            estadoterminales.Height = 170
                        End If

                    Case 11
                        ip11.Text = reader2("ip")
                        Try
                            Mac_t_11.Text = reader2("mac")
                        Catch ex As Exception
                        End Try
                        Try
                            id_w_t_web_link_array(x) = reader2("ID_T_web_lin")
                        Catch ex As Exception
                        End Try
                        Try
                            T_T_11.Text = reader2("tipo")
                            Puerto_T_11.Text = reader2("puerto")
                        Catch ex As Exception
                        End Try

                        If ip11.Text <> "" Then
                            desc11.Text = reader2("descripcion")
                            ventcontrol.np11.Text = desc11.Text
                            abrir_puerto_udp_lector(reader2("ip"), x, Puerto_T_11.Text)
                            dat.Show()
                            dat.ListBox1.Items.Add("Activando Dispositivo " & reader2("descripcion"))
                            insertar_notificacion("Activando Dispositivo " & reader2("descripcion") & " " & reader2("ip"), "0")
                            configurar_lector_biomax(x)
                            pitido_lector(x)
                            Timer17.Enabled = True
                            Timer27.Enabled = True
                            usando_t11 = True
                            desc11.Visible = True
                            e_p11.Visible = True
                            U_L_RFIDA_11.Visible = True
                            act_T11.Visible = True
                            N_e_T11.Visible = True
                            estadoterminales.Height = 185
                        End If

                    Case 12
                        ip12.Text = reader2("ip")
                        Try
                            Mac_t_12.Text = reader2("mac")
                        Catch ex As Exception
                        End Try
                        Try
                            id_w_t_web_link_array(x) = reader2("ID_T_web_lin")
                        Catch ex As Exception
                        End Try
                        Try
                            T_T_12.Text = reader2("tipo")
                            Puerto_T_12.Text = reader2("puerto")
                        Catch ex As Exception
                        End Try

                        If ip12.Text <> "" Then
                            desc12.Text = reader2("descripcion")
                            ventcontrol.np12.Text = desc12.Text
                            abrir_puerto_udp_lector(reader2("ip"), x, Puerto_T_12.Text)
                            dat.Show()
                            dat.ListBox1.Items.Add("Activando Dispositivo " & reader2("descripcion"))
                            insertar_notificacion("Activando Dispositivo " & reader2("descripcion") & " " & reader2("ip"), "0")
                            configurar_lector_biomax(x)
                            pitido_lector(x)
                            Timer18.Enabled = True
                            Timer27.Enabled = True
                            usando_t12 = True
                            desc12.Visible = True
                            e_p12.Visible = True
                            U_L_RFIDA_12.Visible = True
                            act_T12.Visible = True
                            N_e_T12.Visible = True
                            ' Slot 12 sets the height to 200; an empty ip in a later slot does not
                            ' shrink the strip back.
                            estadoterminales.Height = 200
                        End If
                    Case 13
                        ip13.Text = reader2("ip")
                        Try
                            Mac_t_13.Text = reader2("mac")
                        Catch ex As Exception
                        End Try
                        Try
                            id_w_t_web_link_array(x) = reader2("ID_T_web_lin")
                        Catch ex As Exception
                        End Try
                        Try
                            T_T_13.Text = reader2("tipo")
                            Puerto_T_13.Text = reader2("puerto")
                        Catch ex As Exception
                        End Try

                        If ip13.Text <> "" Then
                            desc13.Text = reader2("descripcion")
                            ventcontrol.np13.Text = desc13.Text
                            abrir_puerto_udp_lector(reader2("ip"), x, Puerto_T_13.Text)
                            dat.Show()
                            dat.ListBox1.Items.Add("Activando Dispositivo " & reader2("descripcion"))
                            insertar_notificacion("Activando Dispositivo " & reader2("descripcion") & " " & reader2("ip"), "0")
                            configurar_lector_biomax(x)
                            pitido_lector(x)
                            Timer19.Enabled = True
                            Timer27.Enabled = True
                            usando_t13 = True
                            desc13.Visible = True
                            e_p13.Visible = True
                            U_L_RFIDA_13.Visible = True
                            act_T13.Visible = True
                            N_e_T13.Visible = True
                            ' Slot 13 uses Timer19 and height 215; slot 14 follows with Timer20
                            ' and height 232.
                            estadoterminales.Height = 215
                        End If
                    Case 14
                        ip14.Text = reader2("ip")
                        Try
                            Mac_t_14.Text = reader2("mac")
                        Catch ex As Exception
                        End Try
                        Try
                            id_w_t_web_link_array(x) = reader2("ID_T_web_lin")
                        Catch ex As Exception
                        End Try
                        Try
                            T_T_14.Text = reader2("tipo")
                            Puerto_T_14.Text = reader2("puerto")
                        Catch ex As Exception
                        End Try

                        If ip14.Text <> "" Then
                            desc14.Text = reader2("descripcion")
                            ventcontrol.np14.Text = desc14.Text
                            abrir_puerto_udp_lector(reader2("ip"), x, Puerto_T_14.Text)
                            dat.Show()
                            dat.ListBox1.Items.Add("Activando Dispositivo " & reader2("descripcion"))
                            insertar_notificacion("Activando Dispositivo " & reader2("descripcion") & " " & reader2("ip"), "0")
                            configurar_lector_biomax(x)
                            pitido_lector(x)
                            Timer20.Enabled = True
                            Timer27.Enabled = True
                            usando_t14 = True
                            desc14.Visible = True
                            e_p14.Visible = True
                            U_L_RFIDA_14.Visible = True
                            act_T14.Visible = True
                            N_e_T14.Visible = True
                            estadoterminales.Height = 232
                        End If
                    ' Slot 15 is the last pass of the loop, so when it is configured its height of
                    ' 248 is the final strip height, whatever the earlier slots set.
                    Case 15
                        ip15.Text = reader2("ip")
                        Try
                            Mac_t_15.Text = reader2("mac")
                        Catch ex As Exception
                        End Try
                        Try
                            id_w_t_web_link_array(x) = reader2("ID_T_web_lin")
                        Catch ex As Exception
                        End Try
                        Try
                            T_T_15.Text = reader2("tipo")
                            Puerto_T_15.Text = reader2("puerto")
                        Catch ex As Exception
                        End Try
                        If ip15.Text <> "" Then
                            desc15.Text = reader2("descripcion")
                            ventcontrol.np15.Text = desc15.Text
                            abrir_puerto_udp_lector(reader2("ip"), x, Puerto_T_15.Text)
                            dat.Show()
                            dat.ListBox1.Items.Add("Activando Dispositivo " & reader2("descripcion"))
                            insertar_notificacion("Activando Dispositivo " & reader2("descripcion") & " " & reader2("ip"), "0")
                            configurar_lector_biomax(x)
                            pitido_lector(x)
                            ' Timer21 belongs to slot 15 (15 plus 6) and is the highest-numbered
                            ' per-slot timer.
                            Timer21.Enabled = True
                            Timer27.Enabled = True
                            usando_t15 = True
                            desc15.Visible = True
                            e_p15.Visible = True

                            U_L_RFIDA_15.Visible = True
                            act_T15.Visible = True
                            N_e_T15.Visible = True
                            estadoterminales.Height = 248
                        End If

                End Select

            End While
            ' The reader is closed before dbCon3 so the connection is released at the end of each
            ' pass; the next pass reopens it at the top of the loop.
            reader2.Close()
            reader2 = Nothing
            dbCon3.Close()


        Next x
        ' Timer9 is enabled only after all fifteen slots have been processed. A query failure or
        ' an exception from an ip read ends the method first and leaves Timer9 off.
        Timer9.Enabled = True


    End Sub
End Class
