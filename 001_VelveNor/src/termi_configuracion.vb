''' <summary>
''' Configuration form that stores connection settings for a main and a local server (address,
''' database name, password, shared path) and an IP value in My.Settings. Button3 copies these
''' values into form1's fields and then calls form1.Conexion. Button4 opens CrearBD filled in for
''' the local database. Button6 changes the operating-mode flags from a typed command. The remaining
''' button handlers each pass one text box to entrdat.entdatos.
''' </summary>
Public Class termi_configuracion

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Button1 stores only the IP field. All other fields are saved by Button3.
        My.Settings.IP_elect_local = ip.Text
        My.Settings.Save()
        MsgBox("Memorizado")
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        My.Settings.n_bd = nbd.Text
        My.Settings.pass_Servidor_principal = pass.Text
        ' The main password goes to two settings keys and to form1. The server address is handled
        ' the same way below. If one key changes, the other must be changed too or they will
        ' disagree.
        My.Settings.password = pass.Text
        form1.password.Text = pass.Text
        My.Settings.pass_Servidor_local = pass2.Text
        form1.password2.Text = pass2.Text
        My.Settings.ip_servidor_principal = serv.Text
        My.Settings.servidor = serv.Text
        form1.server.Text = serv.Text
        My.Settings.n_bd2 = NBD2.Text
        My.Settings.ip_servidor_local = serv2.Text
        form1.server2.Text = serv2.Text

        My.Settings.ruta_comp_servidor_principal = rut.Text
        form1.rut_serv.Text = rut.Text
        My.Settings.ruta_comp_servidor_local = rut2.Text
        form1.rut_serv2.Text = rut2.Text
        ' Settings are saved and form1's fields are filled before Conexion is called.
        My.Settings.Save()
        form1.Conexion()
        Me.Hide()
    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' CrearBD gets the local server, password and database, with tipo set to "Local". Its
        ' Button2 is disabled before ShowDialog, so the modal dialog opens with that button off.
        CrearBD.serv.Text = serv2.Text
        CrearBD.pass.Text = pass2.Text
        CrearBD.Nbd.Text = NBD2.Text
        CrearBD.tipo.Text = "Local"
        CrearBD.Button2.Enabled = False
        CrearBD.ShowDialog()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        entrdat.entdatos(comando, Me, 0)
    End Sub


  
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Each mode command sets both es_Term and es_kiosko, so at most one of them ends up True.
        ' For example, "hazteunkiosko" gives es_Term False and es_kiosko True, while
        ' "hazteunbspro2normal" clears both.
        Select Case comando.Text
            Case "hazteuntermiplus"
                My.Settings.es_Term = True
                My.Settings.es_kiosko = False
                resp.Text = "Opcion Termiplus activada"
                My.Settings.Save()
            Case "hazteunbspro2normal"

                My.Settings.es_Term = False
                My.Settings.es_kiosko = False

                resp.Text = "Opcion Termiplus y Kiosko desactivada"
                My.Settings.Save()
            Case "verbspro2principaldesencajanda"
                ' This shows form1 modally and leaves the mode flags unchanged.
                form1.ShowDialog()

            Case "hazteunkiosko"
                My.Settings.es_Term = False
                My.Settings.es_kiosko = True
                resp.Text = "Opcion Kiosko Activada"
            Case Else
                resp.Text = " ¿¿?? Comando desconocido"

        End Select
        ' This save runs after every branch. That includes the kiosk case, which has no save of
        ' its own, and unknown commands.
        My.Settings.Save()

    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Each of these handlers passes its text box, this form and 0 to entrdat.entdatos.
        entrdat.entdatos(serv, Me, 0)
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        entrdat.entdatos(nbd, Me, 0)
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        entrdat.entdatos(pass, Me, 0)
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        entrdat.entdatos(rut, Me, 0)
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        entrdat.entdatos(serv2, Me, 0)
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        entrdat.entdatos(NBD2, Me, 0)
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        entrdat.entdatos(pass2, Me, 0)
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        entrdat.entdatos(rut2, Me, 0)
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        entrdat.entdatos(ip, Me, 0)
    End Sub
End Class
