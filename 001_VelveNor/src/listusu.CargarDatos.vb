Imports MySql.Data.MySqlClient
Imports System.Text
Imports System.Security.Cryptography
Partial Public Class listusu
    Inherits System.Windows.Forms.Form

    Sub cargar_datos_usuario(ByVal id_usu As String)
        If id_usu = "" Then Exit Sub
        cod.Text = ""
        nombre.Text = ""
        apellidos.Text = ""
        n_socio.Text = ""
        telefono.Text = ""
        TextBox1.Text = ""
        TextBox2.Text = ""
        email.Text = ""
        img_huella.Visible = False
        img_t1.Visible = False
        img_t2.Visible = False

        n_socio.Text = ""
        poblacion.Text = ""

        Ntarjeta.Text = ""
        Huella_FIR = ""
        NUEVA_HUELLA_FIR = ""
        falta.Text = ""
        max_Acc_sema.Text = "0"

        iban.Text = ""
        CARGO.Text = ""
        ANACIMIENTO.Text = ""
        INFOEXTRA.Text = ""
        Ntarjeta.Text = ""
        desc_banco.Text = ""
        entidad.Text = ""
        oficina.Text = ""
        dc.Text = ""
        Label21.Text = "---"
        clase.SelectedIndex = 0
        PictureBox2.Image = Nothing
        imagenred.Image = Nothing

        nom2.Text = "---"
        OpenFileDialog1.FileName = ""

        acceptedterms.Checked = False
        approve.Checked = False
        overage.Checked = False
        new_cf.Checked = False
        ip_addr.Text = ""
        cf_tutor.Text = ""
        cf_tutor_Acepta.Checked = False
        cf_cuotabonificada.Checked = False
        cf_entrada_1.Checked = False
        cf_bono_s4e.Checked = False
        cf_bono_m5e.Checked = False
        cf_socioim.Checked = False
        cf_socioit.Checked = False
        cf_sociois.Checked = False
        cf_asesora_entrena_pm.Checked = False
        cf_Asesora_entrena_ps.Checked = False
        cf_Asesnutri_pm.Checked = False
        cf_asesnutri_ps.Checked = False
        cf_entrena_pm.Checked = False
        cf_entrena_ps.Checked = False
        cf_importe_Abonado.Text = "0"
        cf_sociogm3.Checked = False
        cf_sociogm5.Checked = False
        cf_gruposem.Checked = False
        cf_grupotrim.Checked = False
        cf_nombre_Adicional1.Text = ""
        cf_dni_adicional1.Text = ""
        cf_nombre_Adicional2.Text = ""
        cf_dni_Adicional2.Text = ""
        cf_nombre_Adicional3.Text = ""
        cf_dni_adicional3.Text = ""
        cf_nombre_Adicional4.Text = ""
        cf_dni_adicional4.Text = ""
        PictureBox2.Image = Nothing

        id_joomla.Text = ""
        ntarjeta2.Text = ""
        max_Acc_dia.Text = "0"
        max_Acc_mes.Text = "0"
        ncuenta.Text = ""
        dni.Text = ""
        phn.Text = "0"
        phe.Text = "0"
        n_sanc_mes.Text = "0"
        administrador.Checked = False
        Try
            horario.SelectedIndex = 0
        Catch ex As Exception
        End Try
        departamento.SelectedIndex = 0
        direccion.Text = ""

        seccion.SelectedIndex = 0
        Dim activo_usu As Integer = 0
        Dim admin As String = 0
        Dim acceso_puerta1 As String = 0
        Dim acceso_puerta2 As String = 0
        Dim acceso_puerta3 As String = 0
        Dim acceso_puerta4 As String = 0
        Dim acceso_puerta5 As String = 0
        Dim acceso_puerta6 As String = 0
        Dim acceso_puerta7 As String = 0
        Dim acceso_puerta8 As String = 0
        Dim acceso_puerta9 As String = 0
        Dim acceso_puerta10 As String = 0
        Dim acceso_puerta11 As String = 0
        Dim acceso_puerta12 As String = 0
        Dim acceso_puerta13 As String = 0
        Dim acceso_puerta14 As String = 0
        Dim acceso_puerta15 As String = 0

        If My.Settings.Usar_calendario Then
            cod_calendario.Text = "0000"
            cod_Calendario_az1.Text = "0000"
            cod_Calendario_az2.Text = "0000"
            cod_Calendario_az3.Text = "0000"
            cod_Calendario_az4.Text = "0000"
            cod_Calendario_az5.Text = "0000"
            cod_Calendario_az6.Text = "0000"
            cod_Calendario_az7.Text = "0000"
            cod_Calendario_az8.Text = "0000"
            cod_Calendario_az9.Text = "0000"
            cod_Calendario_az10.Text = "0000"
            cod_Calendario_az11.Text = "0000"
            cod_Calendario_az12.Text = "0000"
            cod_Calendario_az13.Text = "0000"
            cod_Calendario_az14.Text = "0000"
            cod_Calendario_az15.Text = "0000"

            Calendario_az1.SelectedIndex = 0
            Calendario_az2.SelectedIndex = 0
            Calendario_az3.SelectedIndex = 0
            Calendario_az4.SelectedIndex = 0
            Calendario_az5.SelectedIndex = 0
            Calendario_az6.SelectedIndex = 0
            Calendario_az7.SelectedIndex = 0
            Calendario_az8.SelectedIndex = 0
            Calendario_az9.SelectedIndex = 0
            Calendario_az10.SelectedIndex = 0
            Calendario_az11.SelectedIndex = 0
            Calendario_az12.SelectedIndex = 0
            Calendario_az13.SelectedIndex = 0
            Calendario_az14.SelectedIndex = 0
            Calendario_az15.SelectedIndex = 0

            año_az1.Text = "0000"
            año_az2.Text = "0000"
            año_az3.Text = "0000"
            año_az4.Text = "0000"
            año_az5.Text = "0000"
            año_az6.Text = "0000"
            año_az7.Text = "0000"
            año_az8.Text = "0000"
            año_az9.Text = "0000"
            año_az10.Text = "0000"
            año_az11.Text = "0000"
            año_az12.Text = "0000"
            año_az13.Text = "0000"
            año_az14.Text = "0000"
            año_az15.Text = "0000"

        Else
            hz1.SelectedIndex = 0
            hz2.SelectedIndex = 0
            hz3.SelectedIndex = 0
            hz4.SelectedIndex = 0
            hz5.SelectedIndex = 0
            hz6.SelectedIndex = 0
            hz7.SelectedIndex = 0
            hz8.SelectedIndex = 0
            hz9.SelectedIndex = 0
            hz10.SelectedIndex = 0
            hz11.SelectedIndex = 0
            hz12.SelectedIndex = 0
            hz13.SelectedIndex = 0
            hz14.SelectedIndex = 0
            hz15.SelectedIndex = 0
        End If


        n_sanc_mes.Text = form1.sanciones_usuario(id_usu)

        If form1.dbCon3 IsNot Nothing Then
            form1.dbCon3.Close()
        End If
        form1.dbCon3.Open()
        Dim da As New MySql.Data.MySqlClient.MySqlCommand
        da.Connection = form1.dbCon3
        da.CommandText = "SELECT * FROM `usuarios` WHERE `ID`=@id;"
        da.Parameters.AddWithValue("@id", id_usu)
        da.CommandType = Data.CommandType.Text
        Dim dr As IDataReader = da.ExecuteReader
        While dr.Read()
            Try
                clase.SelectedIndex = Int(dr("clase"))
            Catch ex As Exception

            End Try
            Try

                Dim userFIR As Byte() = CType(dr("UserFIR"), Byte())
                Huella_FIR = System.Text.Encoding.UTF8.GetString(userFIR)

            Catch ex As Exception
                Huella_FIR = ""
            End Try

            Try
                Dim terms As String = dr("acceptedterms")
                If terms = "1" Then
                    acceptedterms.Checked = True
                Else
                    acceptedterms.Checked = False
                End If
                Dim app As String = dr("approve")
                If app = "1" Then
                    approve.Checked = True
                Else
                    approve.Checked = False
                End If
                Dim over As String = dr("overage")
                If over = "1" Then
                    overage.Checked = True
                Else
                    overage.Checked = False
                End If
                new_cf.Checked = False
                ip_addr.Text = dr("ip_addr")
                Try
                    cf_tutor.Text = dr("cf_tutor")
                Catch ex As Exception

                End Try

                Try
                    max_Acc_sema.Text = dr("Numero_Accesos_maximos_semana")
                Catch ex As Exception

                End Try

                Dim acepta_T As String
                Try

                    acepta_T = dr("cf_tutor_Acepta")
                Catch ex As Exception

                End Try

                If acepta_T = "1" Then
                    cf_tutor_Acepta.Checked = True
                Else
                    cf_tutor_Acepta.Checked = False
                End If

                Dim cuotabonificada As String
                Try

                    cuotabonificada = dr("cf_cuotabonificada")
                Catch ex As Exception

                End Try

                If cuotabonificada = "1" Then
                    cf_cuotabonificada.Checked = True
                Else
                    cf_cuotabonificada.Checked = False
                End If

                Dim ent1 As String
                Try

                    ent1 = dr("cf_entrada_1")
                Catch ex As Exception

                End Try

                If ent1 = "1" Then
                    cf_entrada_1.Checked = True
                Else
                    cf_entrada_1.Checked = False
                End If

                Dim s4 As String
                Try

                    s4 = dr("cf_bono_s4e")
                Catch ex As Exception

                End Try

                If s4 = "1" Then
                    cf_bono_s4e.Checked = True
                Else
                    cf_bono_s4e.Checked = False
                End If

                Dim m5 As String
                Try

                    m5 = dr("cf_bono_m5e")
                Catch ex As Exception

                End Try

                If m5 = "1" Then
                    cf_bono_m5e.Checked = True
                Else
                    cf_bono_m5e.Checked = False
                End If


                Dim socioim As String
                Try

                    socioim = dr("cf_socioim")
                Catch ex As Exception

                End Try

                If socioim = "1" Then
                    cf_socioim.Checked = True
                Else
                    cf_socioim.Checked = False
                End If


                Dim socioit As String
                Try

                    socioit = dr("cf_socioit")
                Catch ex As Exception

                End Try

                If socioit = "1" Then
                    cf_socioit.Checked = True
                Else
                    cf_socioit.Checked = False
                End If


                Dim sociois As String
                Try

                    sociois = dr("cf_Sociois")
                Catch ex As Exception

                End Try

                If sociois = "1" Then
                    cf_sociois.Checked = True
                Else
                    cf_sociois.Checked = False
                End If

                Dim asesorasn_pm As String
                Try

                    asesorasn_pm = dr("cf_asesora_Entrena_pm")
                Catch ex As Exception

                End Try

                If asesorasn_pm = "1" Then
                    cf_asesora_entrena_pm.Checked = True
                Else
                    cf_asesora_entrena_pm.Checked = False
                End If

                Dim asesorasn_ps As String
                Try

                    asesorasn_ps = dr("cf_asesora_entrena_ps")
                Catch ex As Exception

                End Try

                If asesorasn_ps = "1" Then
                    cf_Asesora_entrena_ps.Checked = True
                Else
                    cf_Asesora_entrena_ps.Checked = False
                End If


                Dim asesnutri_pm As String
                Try

                    asesnutri_pm = dr("cf_Asesnutri_pm")
                Catch ex As Exception

                End Try

                If asesnutri_pm = "1" Then
                    cf_Asesnutri_pm.Checked = True
                Else
                    cf_Asesnutri_pm.Checked = False
                End If


                Dim asesnutri_ps As String
                Try

                    asesnutri_ps = dr("cf_asesnutri_ps")
                Catch ex As Exception

                End Try

                If asesnutri_ps = "1" Then
                    cf_asesnutri_ps.Checked = True
                Else
                    cf_asesnutri_ps.Checked = False
                End If


                Dim cf_entrena_pm As String
                Try

                    cf_entrena_pm = dr("cf_entrena_pm")
                Catch ex As Exception

                End Try

                If cf_entrena_pm = "1" Then
                    Me.cf_entrena_pm.Checked = True
                Else
                    Me.cf_entrena_pm.Checked = False
                End If


                Dim cf_entrena_ps As String
                Try

                    cf_entrena_ps = dr("cf_entrena_ps")
                Catch ex As Exception

                End Try

                If cf_entrena_ps = "1" Then
                    Me.cf_entrena_ps.Checked = True
                Else
                    Me.cf_entrena_ps.Checked = False
                End If

                Try
                    cf_importe_Abonado.Text = dr("cf_importe_Abonado")
                Catch ex As Exception

                End Try

                Dim cf_sociogm3 As String
                Try

                    cf_sociogm3 = dr("cf_sociogm3")
                Catch ex As Exception

                End Try

                If cf_sociogm3 = "1" Then
                    Me.cf_sociogm3.Checked = True
                Else
                    Me.cf_sociogm3.Checked = False
                End If

                Dim cf_sociogm5 As String
                Try

                    cf_sociogm5 = dr("cf_sociogm5")
                Catch ex As Exception

                End Try

                If cf_sociogm5 = "1" Then
                    Me.cf_sociogm5.Checked = True
                Else
                    Me.cf_sociogm5.Checked = False
                End If

                Dim cf_gruposem As String
                Try

                    cf_gruposem = dr("cf_gruposem")
                Catch ex As Exception

                End Try

                If cf_gruposem = "1" Then
                    Me.cf_gruposem.Checked = True
                Else
                    Me.cf_gruposem.Checked = False
                End If


                Dim cf_grupotrim As String
                Try

                    cf_grupotrim = dr("cf_grupotrim")
                Catch ex As Exception

                End Try

                If cf_grupotrim = "1" Then
                    Me.cf_grupotrim.Checked = True
                Else
                    Me.cf_grupotrim.Checked = False
                End If

                Try
                    cf_nombre_Adicional1.Text = dr("cf_nombre_Adicional1")
                    cf_dni_adicional1.Text = dr("cf_dni_Adicional1")
                Catch ex As Exception

                End Try

                Try
                    cf_nombre_Adicional2.Text = dr("cf_nombre_Adicional2")
                    cf_dni_Adicional2.Text = dr("cf_dni_Adicional2")
                Catch ex As Exception

                End Try

                Try
                    cf_nombre_Adicional3.Text = dr("cf_nombre_Adicional3")
                    cf_dni_adicional3.Text = dr("cf_dni_Adicional3")
                Catch ex As Exception

                End Try

                Try
                    cf_nombre_Adicional4.Text = dr("cf_nombre_Adicional4")
                    cf_dni_adicional4.Text = dr("cf_dni_Adicional4")
                Catch ex As Exception

                End Try

                Try
                    id_joomla.Text = dr("id_joomla")
                Catch ex As Exception

                End Try

            Catch ex As Exception

            End Try
            cod.Text = dr("id")
            nombre.Text = dr("nombre")
            Try
                apellidos.Text = dr("APELLIDOS")
            Catch ex As Exception

            End Try

            telefono.Text = dr("telefono")
            Try
                email.Text = dr("email")
            Catch ex As Exception

            End Try

            falta.Text = dr("fechaalta")

            CARGO.Text = dr("CARGO")
            ANACIMIENTO.Text = dr("ANACIMIENTO")
            INFOEXTRA.Text = dr("INFOEXTRA")



            Try
                max_Acc_dia.Text = dr("Numero_Accesos_maximos_dia")
            Catch ex As Exception

            End Try

            Try
                max_Acc_mes.Text = dr("Numero_Accesos_maximos_mes")
            Catch ex As Exception

            End Try

            departamento.SelectedIndex = dr("DEPARTAMENTO")

            form1.llenarseccioneslistado()
            Try
                seccion.SelectedIndex = dr("seccion")
            Catch ex As Exception

            End Try

            activo_usu = dr("activo")
            admin = dr("administrador")
            If My.Settings.Usar_calendario = "1" Then
                If Len(dr("horario")) = 4 Then cod_calendario.Text = dr("HORARIO")
                If Len(dr("hz1")) = 4 Then cod_Calendario_az1.Text = dr("hz1")
                If Len(dr("hz2")) = 4 Then cod_Calendario_az2.Text = dr("hz2")
                If Len(dr("hz3")) = 4 Then cod_Calendario_az3.Text = dr("hz3")
                If Len(dr("hz4")) = 4 Then cod_Calendario_az4.Text = dr("hz4")
                If Len(dr("hz5")) = 4 Then cod_Calendario_az5.Text = dr("hz5")
                If Len(dr("hz6")) = 4 Then cod_Calendario_az6.Text = dr("hz6")
                If Len(dr("hz7")) = 4 Then cod_Calendario_az7.Text = dr("hz7")
                If Len(dr("hz8")) = 4 Then cod_Calendario_az8.Text = dr("hz8")
                If Len(dr("hz9")) = 4 Then cod_Calendario_az9.Text = dr("hz9")
                If Len(dr("hz10")) = 4 Then cod_Calendario_az10.Text = dr("hz10")
                If Len(dr("hz11")) = 4 Then cod_Calendario_az11.Text = dr("hz11")
                If Len(dr("hz12")) = 4 Then cod_Calendario_az12.Text = dr("hz12")
                If Len(dr("hz13")) = 4 Then cod_Calendario_az13.Text = dr("hz13")
                If Len(dr("hz14")) = 4 Then cod_Calendario_az14.Text = dr("hz14")
                If Len(dr("hz15")) = 4 Then cod_Calendario_az15.Text = dr("hz15")
            Else
                horario.SelectedIndex = dr("HORARIO")
                hz1.SelectedIndex = Val(dr("hz1"))
                hz2.SelectedIndex = Val(dr("hz2"))
                hz3.SelectedIndex = Val(dr("hz3"))
                hz4.SelectedIndex = Val(dr("hz4"))
                hz5.SelectedIndex = Val(dr("hz5"))
                hz6.SelectedIndex = Val(dr("hz6"))
                hz7.SelectedIndex = Val(dr("hz7"))
                hz8.SelectedIndex = Val(dr("hz8"))
                hz9.SelectedIndex = Val(dr("hz9"))
                hz10.SelectedIndex = Val(dr("hz10"))
                hz11.SelectedIndex = Val(dr("hz11"))
                hz12.SelectedIndex = Val(dr("hz12"))
                hz13.SelectedIndex = Val(dr("hz13"))
                hz14.SelectedIndex = Val(dr("hz14"))
                hz15.SelectedIndex = Val(dr("hz15"))
            End If
            acceso_puerta1 = dr("az1")
            acceso_puerta2 = dr("az2")
            acceso_puerta3 = dr("az3")
            acceso_puerta4 = dr("az4")
            acceso_puerta5 = dr("az5")
            acceso_puerta6 = dr("az6")
            acceso_puerta7 = dr("az7")
            acceso_puerta8 = dr("az8")
            acceso_puerta9 = dr("az9")
            acceso_puerta10 = dr("az10")
            acceso_puerta11 = dr("az11")
            acceso_puerta12 = dr("az12")
            acceso_puerta13 = dr("az13")
            acceso_puerta14 = dr("az14")
            acceso_puerta15 = dr("az15")

            Try
                Ntarjeta.Text = dr("tarjeta")
            Catch ex As Exception

            End Try

            If Ntarjeta.Text = "" Then
                If My.Settings.auto_tarj_id = "1" Then
                    Ntarjeta.Text = cod.Text
                    Do While Len(Ntarjeta.Text) < 6
                        Ntarjeta.Text = "0" & Ntarjeta.Text
                    Loop
                End If
            End If


            Try
                ntarjeta2.Text = dr("tarjeta2")
            Catch ex As Exception

            End Try
            Try

                fecha_hasta.Text = Format(dr("Fecha_limite"), "yyyy-MM-dd")
            Catch ex As Exception

            End Try

            Try
                n_pases.Text = dr("Pases_Fuera_Fecha")
            Catch ex As Exception

            End Try

            If Huella_FIR <> "" Then
                img_huella.Visible = True
            End If
            If Ntarjeta.Text <> "" Then
                img_t1.Visible = True
            End If
            If ntarjeta2.Text <> "" Then
                img_t2.Visible = True
            End If

            Try
                desc_banco.Text = dr("desc_banco")
            Catch ex As Exception

            End Try
            Try
                iban.Text = dr("iban")
            Catch ex As Exception

            End Try
            Try
                entidad.Text = dr("num_entidad")
            Catch ex As Exception

            End Try
            Try
                oficina.Text = dr("num_oficina")
            Catch ex As Exception

            End Try
            Try
                dc.Text = dr("num_dc")
            Catch ex As Exception

            End Try

            Try
                TextBox1.Text = dr("password")
                TextBox2.Text = dr("password")
            Catch ex As Exception

            End Try
            If acceso_puerta1 = "1" Then az1.Checked = True Else az1.Checked = False
            If acceso_puerta2 = "1" Then az2.Checked = True Else az2.Checked = False
            If acceso_puerta3 = "1" Then az3.Checked = True Else az3.Checked = False
            If acceso_puerta4 = "1" Then az4.Checked = True Else az4.Checked = False
            If acceso_puerta5 = "1" Then az5.Checked = True Else az5.Checked = False
            If acceso_puerta6 = "1" Then az6.Checked = True Else az6.Checked = False
            If acceso_puerta7 = "1" Then az7.Checked = True Else az7.Checked = False
            If acceso_puerta8 = "1" Then az8.Checked = True Else az8.Checked = False
            If acceso_puerta9 = "1" Then az9.Checked = True Else az9.Checked = False
            If acceso_puerta10 = "1" Then az10.Checked = True Else az10.Checked = False
            If acceso_puerta11 = "1" Then az11.Checked = True Else az11.Checked = False
            If acceso_puerta12 = "1" Then az12.Checked = True Else az12.Checked = False
            If acceso_puerta13 = "1" Then az13.Checked = True Else az13.Checked = False
            If acceso_puerta14 = "1" Then az14.Checked = True Else az14.Checked = False
            If acceso_puerta15 = "1" Then az15.Checked = True Else az15.Checked = False

            If activo_usu = 1 Then Activo.Checked = True Else Activo.Checked = False
            If admin = "1" Then administrador.Checked = True Else administrador.Checked = False
            Try
                ncuenta.Text = dr("N_CUENTA")
            Catch ex As Exception

            End Try
            Try
                dni.Text = dr("dni")
            Catch ex As Exception

            End Try

            Try
                n_socio.Text = dr("n_socio")
            Catch ex As Exception

            End Try
            Try
                Tcli.SelectedIndex = Val(dr("tipo_cliente"))
            Catch ex As Exception

            End Try
            direccion.Text = dr("direccion")
            poblacion.Text = dr("poblacion")
            Try
                Dim bit_img() As Byte
                bit_img = dr.Item("imagen")
                form1.Bytes_imagen(bit_img, Label21.Text, PictureBox2)
            Catch ex As Exception
                PictureBox2.Image = Nothing
            End Try

            Try
                phn.Text = dr("phn")
            Catch ex As Exception

            End Try

            Try
                phe.Text = dr("phe")
            Catch ex As Exception

            End Try

            dr.Close()
            form1.dbCon3.Close()
            Exit Sub
        End While
        form1.dbCon3.Close()
    End Sub
End Class
