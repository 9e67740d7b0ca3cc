''' <summary>
''' Kiosk form for a user's personal details. Clicking any field passes it to entrdat.entdatos for
''' typing, and the navigation buttons show another kiosk form and hide this one. Button4 captures a
''' fingerprint into NUEVA_HUELLA_FIR, and Button1 copies it into Huella_FIR while saving, so a new
''' print only counts if it is captured before the save. Saving checks the name, surname and
''' matching passwords, then updates the record when tipo is "M" or creates one after a DNI
''' duplicate check.
''' </summary>
Public Class kiosko_datos_de_usuario

    ''' <summary>
    ''' Fingerprint template kept for the user; Button1 replaces it only when a fresh capture
    ''' exists.
    ''' </summary>
    Public Huella_FIR As String
    ''' <summary>
    ''' Button4 clears this before each capture, so it holds a value only when the last capture was
    ''' also accepted by NSDK_AddFIR.
    ''' </summary>
    Public NUEVA_HUELLA_FIR As String = "" ' Nueva huella codifica, dedo que se acaba de pasar
    Private Sub Label8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label8.Click

    End Sub

    Private Sub configuracion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles configuracion.Click
        Kiosko_configuracion.Show()
        Me.Hide()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Kiosko_identificacion.Show()
        Me.Hide()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Fills the fee form's course types using that form's Label2 text before showing it, so
        ' the list is ready when it appears.
        form1.llenartipos_cursos_auntarse_kiosko(Kiosko_pagar_Cuota.Label2.Text)
        Kiosko_pagar_Cuota.Show()
        Me.Hide()
    End Sub

    Private Sub Nombre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Nombre.Click
        ' Each field's click handler hands the control and this form to entrdat.entdatos, which
        ' types into that control; the other field handlers follow the same pattern.
        entrdat.entdatos(Nombre, Me, 0)
    End Sub

    Private Sub Nombre_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Nombre.TextChanged

    End Sub

    Private Sub apellidos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles apellidos.Click
        entrdat.entdatos(apellidos, Me, 0)
    End Sub

    Private Sub apellidos_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles apellidos.TextChanged

    End Sub

    Private Sub dni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dni.Click
        entrdat.entdatos(dni, Me, 0)
    End Sub

    Private Sub dni_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dni.TextChanged

    End Sub

    Private Sub email_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles email.Click
        entrdat.entdatos(email, Me, 0)
    End Sub

    Private Sub email_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles email.TextChanged

    End Sub

    Private Sub direccion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles direccion.Click
        entrdat.entdatos(direccion, Me, 0)
    End Sub

    Private Sub direccion_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles direccion.TextChanged

    End Sub

    Private Sub poblacion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles poblacion.Click
        entrdat.entdatos(poblacion, Me, 0)
    End Sub

    Private Sub poblacion_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles poblacion.TextChanged

    End Sub

    Private Sub password_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles password.Click
        ' Masking is set on the entry box before it opens, so the password is hidden while being
        ' typed; the other field handlers leave PasswordChar unchanged.
        entrdat.TextBox1.PasswordChar = "*"
        entrdat.entdatos(password, Me, 0)

    End Sub

    Private Sub password_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles password.TextChanged

    End Sub

    Private Sub password2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles password2.Click
        entrdat.TextBox1.PasswordChar = "*"
        entrdat.entdatos(password2, Me, 0)
    End Sub

    Private Sub password2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles password2.TextChanged

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Int converts the text and truncates it; non-numeric text raises a conversion error
        ' before any capture happens.
        Dim usuario_ID As Integer = Int(ID.Text)
        Dim fir_usuario As String = NSDK.NSDK_GetUserFIR()
        ' Cleared first so that a failed capture or a refused AddFIR leaves it empty, and Button1
        ' then keeps the old Huella_FIR.
        NUEVA_HUELLA_FIR = ""
        If fir_usuario <> "" Then
            If NSDK.NSDK_AddFIR(fir_usuario, usuario_ID) = 0 Then
                NUEVA_HUELLA_FIR = fir_usuario

            End If
        End If
        ' Runs whether or not the fingerprint was stored.
        form1.ActInfoDB()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Nombre.Text = "" Then
            MsgBox("Introduca Nombre")
            form1.insertar_notificacion("Listado de Usuarios, introduzca nombre.", "0")
            Exit Sub
        End If
        If apellidos.Text = "" Then
            MsgBox("Introduca Apelldos")
            form1.insertar_notificacion("Listado de Usuarios, introduzca nombre.", "0")
            Exit Sub
        End If
        ' Two empty passwords match, so this check does not require a password.
        If password.Text <> password2.Text Then
            MsgBox("Los password no coinciden")
            form1.insertar_notificacion("Listado de Usuarios Kiosko - Los passwords no coinciden", "0")
            Exit Sub
        End If
        ' Copy only a non-empty capture, so saving without a new print keeps the existing
        ' template.
        If NUEVA_HUELLA_FIR <> "" Then
            Huella_FIR = NUEVA_HUELLA_FIR
        End If

        If tipo.Text = "M" Then
            form1.guardarlistusuarios_kiosko(ID.Text, Label1.Text, "No")

        Else
            ' ES NUEVO 

            If dni.Text <> "" And form1.ex_dni_cli(dni.Text) > 0 Then

                MsgBox("Ya existe un cliente con ese DNI / CIF / NIF")
                form1.insertar_notificacion("Alta Usuario kiosko = Ya existe un cliente con ", "0")
                Exit Sub
            End If
            form1.Guardaralta_kiosko(ID.Text)
        End If
        ' Reached after either the update or the creation path.
        form1.insertar_notificacion("Listado de Usuarios Kiosko - Usuario registrado", "0")

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        form1.llenartipos_maquinas_reservar_kiosko(kiosko_reserva_maquina.Label2.Text)
        kiosko_reserva_maquina.dia.Text = Now.Day.ToString
        kiosko_reserva_maquina.mes.Text = Now.Month.ToString
        ' Month is padded to two digits but day and hour are not; at 9:05 on 3 March this gives
        ' dia "3", mes "03", hora "9", minuto "05".
        If Len(kiosko_reserva_maquina.mes.Text) = 1 Then kiosko_reserva_maquina.mes.Text = "0" & kiosko_reserva_maquina.mes.Text
        kiosko_reserva_maquina.ano.Text = Now.Year.ToString
        kiosko_reserva_maquina.hora.Text = Now.Hour.ToString
        kiosko_reserva_maquina.minuto.Text = Now.Minute.ToString
        If Len(kiosko_reserva_maquina.minuto.Text) = 1 Then kiosko_reserva_maquina.minuto.Text = "0" & kiosko_reserva_maquina.minuto.Text
        ' Button13 is only ever enabled here, never disabled, so at minute "00" it keeps whatever
        ' state it already had.
        If kiosko_reserva_maquina.minuto.Text <> "00" Then kiosko_reserva_maquina.Button13.Enabled = True
        ' Button15 is disabled only during hour 0, because the unpadded midnight hour is the text
        ' "0".
        kiosko_reserva_maquina.Button15.Enabled = kiosko_reserva_maquina.hora.Text <> "0"

        kiosko_reserva_maquina.Show()
        Me.Hide()
    End Sub

    Private Sub Telefono_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Telefono.Click
        entrdat.entdatos(Telefono, Me, 0)
    End Sub

    Private Sub Telefono_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Telefono.TextChanged

    End Sub

    Private Sub kiosko_datos_de_usuario_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
