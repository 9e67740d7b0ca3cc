' Adds licence enforcement, terminal hover labels and a few menu and test handlers to the main
' form. enviar_mac_uso writes this machine's MAC and a usage flag into the licence row selected by
' ID_L, then starts Timer36. On each tick, Timer36 reads that row back and shuts the application
' down if another machine's MAC has replaced this one. The fifteen terminal controls share
' desc_guardada: hovering one swaps its description label for "IP - port", and leaving restores
' the saved text. Timer37 makes the form background blink, and Button23 runs a fixed lookup
' sequence for terminal 2.
Imports MySql.Data.MySqlClient
Imports System.Management
Imports System.Net.Sockets
Imports System.Threading
Imports System.Buffer
Imports System.Data.OleDb
Imports System.IO.File
Imports System.Drawing.Imaging

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the label text saved by the most recent hover on any of the fifteen terminal controls;
    ''' Nothing means there is nothing to restore. Because one field serves all fifteen, a
    ''' MouseLeave restores whatever the last hover saved.
    ''' </summary>
    Private desc_guardada As String

    ''' <summary>
    ''' Menu order string for terminal 2; in this file it is only set and tested by Button23_Click.
    ''' </summary>
    Private num_menu_term_2 As String

    Private Sub CopiaDeSeguridadDeLaBaseDeDatosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopiaDeSeguridadDeLaBaseDeDatosToolStripMenuItem.Click
        copia.ShowDialog()
    End Sub


    Private Sub UsuariosToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles UsuariosToolStripMenuItem1.Click

    End Sub

    ''' <summary>
    ''' A single click on this item does nothing; opening the user registration needs a
    ''' double-click.
    ''' </summary>
    Private Sub UsuariosToolStripMenuItem1_DoubleClick(sender As Object, e As EventArgs) Handles UsuariosToolStripMenuItem1.DoubleClick
        altausuarios_c()
    End Sub


    Private Sub enviar_mac_uso(uso As String)
        Dim cmd As New MySqlCommand
        ' Closing first means Open below starts from a closed connection, since opening an already
        ' open connection raises an error.
        If Not dbCon_ext Is Nothing Then
            dbCon_ext.Close()
        End If
        dbCon_ext.Open()
        cmd.Connection = dbCon_ext
        ' The statement is parameterized and runs without a Try. A failure in Open or
        ' ExecuteNonQuery reaches the caller, and Timer36 then stays off.
        cmd.CommandText = "update n_licenciabdc946111b3 set MAC=@mac, en_uso =@uso Where id = @id"
        cmd.Parameters.AddWithValue("@mac", Configuracion.mac.Text)
        cmd.Parameters.AddWithValue("@uso", uso)
        cmd.Parameters.AddWithValue("@id", ID_L.Text)
        cmd.CommandType = CommandType.Text
        cmd.ExecuteNonQuery()
        dbCon_ext.Close()
        ' The polling starts only after the write succeeds, so the first tick compares against the
        ' MAC just stored.
        Timer36.Enabled = True
    End Sub
    Private Sub Timer36_Tick(sender As Object, e As EventArgs) Handles Timer36.Tick
        Dim mac As String
        mac = ""
        ' The connection is rebuilt on every tick. If Open fails, the tick returns quietly with
        ' the timer still enabled, so an outage never closes the application and the check retries
        ' on the next tick.
        Conexion_externa()
        If Not dbCon_ext Is Nothing Then
            dbCon_ext.Close()
        End If
        Try
            dbCon_ext.Open()
        Catch ex As Exception
            Return
        End Try
        Try
            Dim comando As New MySqlCommand()
            comando.Connection = dbCon_ext
            ' If several rows share the id, the loop keeps the MAC of the last row read.
            comando.CommandText = "SELECT * FROM `n_licenciabdc946111b3` where id =@id;"
            comando.Parameters.AddWithValue("@id", ID_L.Text)
            comando.CommandType = CommandType.Text
            Dim registro As IDataReader = comando.ExecuteReader()
            While registro.Read()
                ' A NULL MAC column makes this conversion throw. The empty Catch then leaves mac
                ' as "", which means no decision this tick.
                mac = registro.Item("MAC")
            End While
            registro.Close()
            registro = Nothing
        Catch
        End Try
        dbCon_ext.Close()
        ' Empty means unknown, not a mismatch. Example: local MAC "A" and stored "" keeps running,
        ' stored "A" keeps running, and stored "B" closes the application.
        If mac = "" Then
        Else
            If Not (Configuracion.mac.Text = mac) Then
                ' The timer is stopped before the modal MsgBox, because a forms timer keeps
                ' ticking while the box is open and would otherwise stack repeated warnings.
                Timer36.Enabled = False
                MsgBox("Se inicio esta licencia de software en otro equipo, se cerrará la aplicacion")
                salir()
                Me.Close()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Toggles between dark gray (64,64,64) and DarkRed on each tick. Any other starting color
    ''' first goes to dark gray, so the blink settles into the two-color cycle after one tick.
    ''' </summary>
    Private Sub Timer37_Tick(sender As Object, e As EventArgs) Handles Timer37.Tick
        If Me.BackColor = Color.FromArgb(255, 64, 64, 64) Then
            Me.BackColor = Color.DarkRed
        Else
            Me.BackColor = Color.FromArgb(255, 64, 64, 64)
        End If
    End Sub

    Private Sub P_Act_MouseUp(sender As Object, e As MouseEventArgs) Handles P_Act.MouseUp

    End Sub
    Private Sub P_Act_Paint(sender As Object, e As PaintEventArgs) Handles P_Act.Paint

    End Sub

    Private Sub e_p1_MouseHover(sender As Object, e As EventArgs) Handles e_p1.MouseHover

    End Sub
    Private Sub e_p1_MouseLeave(sender As Object, e As EventArgs) Handles e_p1.MouseLeave

    End Sub
    Private Sub e_p1_Paint(sender As Object, e As PaintEventArgs) Handles e_p1.Paint

    End Sub

    Private Sub n_r_t_1_Click(sender As Object, e As EventArgs) Handles n_r_t_1.Click

    End Sub
    Private Sub n_r_t_1_MouseClick(sender As Object, e As MouseEventArgs) Handles n_r_t_1.MouseClick

    End Sub
    Private Sub n_r_t_1_MouseHover(sender As Object, e As EventArgs) Handles n_r_t_1.MouseHover
        desc_guardada = desc1.Text
        desc1.Text = ip1.Text & " - " & Puerto_T_1.Text
    End Sub
    Private Sub n_r_t_1_MouseLeave(sender As Object, e As EventArgs) Handles n_r_t_1.MouseLeave
        ' Restores only when a hover saved text, then clears desc_guardada so a repeated leave leaves the
        ' label alone.
        If Not desc_guardada Is Nothing Then
            desc1.Text = desc_guardada
            desc_guardada = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Terminals 2 to 15 repeat terminal 1's pattern, each pairing descN with ipN and Puerto_T_N
    ''' and sharing the same saved-text field.
    ''' </summary>
    Private Sub n_r_t_2_MouseHover(sender As Object, e As EventArgs) Handles n_r_t_2.MouseHover
        desc_guardada = desc2.Text
        desc2.Text = ip2.Text & " - " & Puerto_T_2.Text
    End Sub
    Private Sub n_r_t_2_MouseLeave(sender As Object, e As EventArgs) Handles n_r_t_2.MouseLeave
        If Not desc_guardada Is Nothing Then
            desc2.Text = desc_guardada
            desc_guardada = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Hover overwrites desc_guardada unconditionally, so the text saved by an earlier hover is
    ''' lost if no leave came in between.
    ''' </summary>
    Private Sub n_r_t_3_MouseHover(sender As Object, e As EventArgs) Handles n_r_t_3.MouseHover
        desc_guardada = desc3.Text
        desc3.Text = ip3.Text & " - " & Puerto_T_3.Text
    End Sub
    Private Sub n_r_t_3_MouseLeave(sender As Object, e As EventArgs) Handles n_r_t_3.MouseLeave
        If Not desc_guardada Is Nothing Then
            desc3.Text = desc_guardada
            desc_guardada = Nothing
        End If
    End Sub

    Private Sub n_r_t_4_MouseHover(sender As Object, e As EventArgs) Handles n_r_t_4.MouseHover
        desc_guardada = desc4.Text
        desc4.Text = ip4.Text & " - " & Puerto_T_4.Text
    End Sub
    Private Sub n_r_t_4_MouseLeave(sender As Object, e As EventArgs) Handles n_r_t_4.MouseLeave
        If Not desc_guardada Is Nothing Then
            desc4.Text = desc_guardada
            desc_guardada = Nothing
        End If
    End Sub

    Private Sub n_r_t_5_MouseHover(sender As Object, e As EventArgs) Handles n_r_t_5.MouseHover
        desc_guardada = desc5.Text
        desc5.Text = ip5.Text & " - " & Puerto_T_5.Text
    End Sub
    Private Sub n_r_t_5_MouseLeave(sender As Object, e As EventArgs) Handles n_r_t_5.MouseLeave
        If Not desc_guardada Is Nothing Then
            desc5.Text = desc_guardada
            desc_guardada = Nothing
        End If
    End Sub

    Private Sub n_r_t_6_MouseHover(sender As Object, e As EventArgs) Handles n_r_t_6.MouseHover
        desc_guardada = desc6.Text
        desc6.Text = ip6.Text & " - " & Puerto_T_6.Text
    End Sub
    Private Sub n_r_t_6_MouseLeave(sender As Object, e As EventArgs) Handles n_r_t_6.MouseLeave
        If Not desc_guardada Is Nothing Then
            desc6.Text = desc_guardada
            desc_guardada = Nothing
        End If
    End Sub

    Private Sub n_r_t_7_MouseHover(sender As Object, e As EventArgs) Handles n_r_t_7.MouseHover
        desc_guardada = desc7.Text
        desc7.Text = ip7.Text & " - " & Puerto_T_7.Text
    End Sub
    Private Sub n_r_t_7_MouseLeave(sender As Object, e As EventArgs) Handles n_r_t_7.MouseLeave
        If Not desc_guardada Is Nothing Then
            desc7.Text = desc_guardada
            desc_guardada = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Same swap for terminal 8: desc8 shows ip8 and Puerto_T_8 joined by " - ".
    ''' </summary>
    Private Sub n_r_t_8_MouseHover(sender As Object, e As EventArgs) Handles n_r_t_8.MouseHover
        desc_guardada = desc8.Text
        desc8.Text = ip8.Text & " - " & Puerto_T_8.Text
    End Sub
    Private Sub n_r_t_8_MouseLeave(sender As Object, e As EventArgs) Handles n_r_t_8.MouseLeave
        If Not desc_guardada Is Nothing Then
            desc8.Text = desc_guardada
            desc_guardada = Nothing
        End If
    End Sub

    Private Sub n_r_t_9_MouseHover(sender As Object, e As EventArgs) Handles n_r_t_9.MouseHover
        desc_guardada = desc9.Text
        desc9.Text = ip9.Text & " - " & Puerto_T_9.Text
    End Sub
    Private Sub n_r_t_9_MouseLeave(sender As Object, e As EventArgs) Handles n_r_t_9.MouseLeave
        If Not desc_guardada Is Nothing Then
            desc9.Text = desc_guardada
            desc_guardada = Nothing
        End If
    End Sub

    Private Sub n_r_t_10_MouseHover(sender As Object, e As EventArgs) Handles n_r_t_10.MouseHover
        desc_guardada = desc10.Text
        desc10.Text = ip10.Text & " - " & Puerto_T_10.Text
    End Sub
    Private Sub n_r_t_10_MouseLeave(sender As Object, e As EventArgs) Handles n_r_t_10.MouseLeave
        If Not desc_guardada Is Nothing Then
            desc10.Text = desc_guardada
            desc_guardada = Nothing
        End If
    End Sub

    Private Sub n_r_t_11_MouseHover(sender As Object, e As EventArgs) Handles n_r_t_11.MouseHover
        desc_guardada = desc11.Text
        desc11.Text = ip11.Text & " - " & Puerto_T_11.Text
    End Sub
    Private Sub n_r_t_11_MouseLeave(sender As Object, e As EventArgs) Handles n_r_t_11.MouseLeave
        If Not desc_guardada Is Nothing Then
            desc11.Text = desc_guardada
            desc_guardada = Nothing
        End If
    End Sub

    Private Sub n_r_t_12_MouseHover(sender As Object, e As EventArgs) Handles n_r_t_12.MouseHover
        desc_guardada = desc12.Text
        desc12.Text = ip12.Text & " - " & Puerto_T_12.Text
    End Sub
    Private Sub n_r_t_12_MouseLeave(sender As Object, e As EventArgs) Handles n_r_t_12.MouseLeave
        If Not desc_guardada Is Nothing Then
            desc12.Text = desc_guardada
            desc_guardada = Nothing
        End If
    End Sub

    Private Sub n_r_t_13_MouseHover(sender As Object, e As EventArgs) Handles n_r_t_13.MouseHover
        desc_guardada = desc13.Text
        desc13.Text = ip13.Text & " - " & Puerto_T_13.Text
    End Sub
    Private Sub n_r_t_13_MouseLeave(sender As Object, e As EventArgs) Handles n_r_t_13.MouseLeave
        If Not desc_guardada Is Nothing Then
            desc13.Text = desc_guardada
            desc_guardada = Nothing
        End If
    End Sub

    Private Sub n_r_t_14_MouseHover(sender As Object, e As EventArgs) Handles n_r_t_14.MouseHover
        desc_guardada = desc14.Text
        desc14.Text = ip14.Text & " - " & Puerto_T_14.Text
    End Sub
    Private Sub n_r_t_14_MouseLeave(sender As Object, e As EventArgs) Handles n_r_t_14.MouseLeave
        If Not desc_guardada Is Nothing Then
            desc14.Text = desc_guardada
            desc_guardada = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Last of the fifteen pairs; the matching leave restores desc15 and clears the shared field.
    ''' </summary>
    Private Sub n_r_t_15_MouseHover(sender As Object, e As EventArgs) Handles n_r_t_15.MouseHover
        desc_guardada = desc15.Text
        desc15.Text = ip15.Text & " - " & Puerto_T_15.Text
    End Sub
    Private Sub n_r_t_15_MouseLeave(sender As Object, e As EventArgs) Handles n_r_t_15.MouseLeave
        If Not desc_guardada Is Nothing Then
            desc15.Text = desc_guardada
            desc_guardada = Nothing
        End If
    End Sub

    Private Sub AperturaManualDePuertasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AperturaManualDePuertasToolStripMenuItem.Click
        ' Opens the manual door dialog modally, blocking the form until it closes.
        puertas_manual.ShowDialog()
    End Sub

    ''' <summary>
    ''' Prepares the terminal 2 state (menu "0,1,2", user "1", door "2") and then runs the search
    ''' and welcome routines for user "1". Changing the order of these assignments and calls changes
    ''' what those routines see.
    ''' </summary>
    Private Sub Button23_Click(sender As Object, e As EventArgs) Handles Button23.Click
        num_menu_term_2 = "0,1,2"
        ' Cleared first so that the check below sees True only if a call in between sets it.
        acc_2_ok = False
        id_usu_term2 = "1"
        puerta2 = "2"
        CodeSearch2("1", "Teodoro")
        ShowWelcome2("1")

        If acc_2_ok = True Then
            ' num_menu_term_2 was set to "0,1,2" above, so this branch runs only if something in
            ' between replaced it with "0". In that case the order becomes "0,2,1" before the
            ' second search.
            If num_menu_term_2 = "0" Then
                num_menu_term_2 = "0,2,1"
            End If
            ' The user id is set again before the repeat search, so the second CodeSearch2 starts
            ' from the same user value as the first, whatever the calls in between did to it.
            id_usu_term2 = "1"
            CodeSearch2("1", "Teodoro")
        End If
    End Sub
End Class
