Imports MySql.Data.MySqlClient

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents password2 As System.Windows.Forms.TextBox
    Friend WithEvents Timer2 As System.Windows.Forms.Timer

    Private comida As String
    Private temp_departamento As String
    Private temp_socio As String

    Public num_menu_term_1 As String
    Public id_usu_term1 As String
    Public pass_usu_term1 As String

    Private num_menu_term_3 As String
    Private pass_usu_term3 As String

    Private num_menu_term_4 As String


    Private Sub obtener_Datos_usuario_por_password(ByVal id As String)
        Dim err_control As Byte

        nom_usu_term1 = ""
        pass_usu_term1 = "Null"


        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim cmd As MySqlCommand = New MySqlCommand()
        cmd.Connection = dbCon
        cmd.CommandText = "SELECT * FROM usuarios where id = @id"
        cmd.Parameters.AddWithValue("@id", id)
        cmd.CommandType = CommandType.Text

        Dim dr As IDataReader

        Try
            ' Execute query
            dr = cmd.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Sub
        End Try

        While dr.Read()
            id_usu_term1 = dr("id")
            nom_usu_term1 = dr("nombre") & " " & dr("apellidos")
            pass_usu_term1 = dr("password") ' o rfid


            Try
                comida = dr("Tarjeta2")
            Catch
                comida = "Vale de comida"
            End Try

            Try
                temp_departamento = dr("departamento")
            Catch ex As Exception
                temp_departamento = ""
            End Try

            Try
                temp_socio = dr("n_socio")
            Catch ex2 As Exception
                temp_socio = ""
            End Try


        End While
        dr.Close()
        dr = Nothing

        dbCon.Close()
        pass_usu_term1 = LTrim(pass_usu_term1)


        If nom_usu_term1 = "" Then
            Dim texto As String = "No existe esa ID"
            Dim Linea1 As String = StringLen20(texto)
            texto = "de Usuario"
            Dim Linea2 As String = StringLen20(texto)


            err_control = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
            num_menu_term_1 = "0"
            Timer2.Enabled = True
        Else
            If pass_usu_term1 = "Null" Or pass_usu_term1 = "" Then
                Dim texto As String = "El Usuario NO tiene"
                Dim Linea1 As String = StringLen20(texto)
                texto = "acceso por Password"
                Dim Linea2 As String = StringLen20(texto)

                err_control = KBIOMAXctl1.WriteDisplay(Linea1 & Linea2)
                num_menu_term_1 = "0"
                Timer2.Enabled = True

            Else


            End If


        End If


    End Sub

    Public Function dame_el_pass_Del_usuario_con_ID(ByVal id As String) As String
        Dim dr As IDataReader
        Dim nombre As String
        Dim password As String

        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim cmd As MySqlCommand = New MySqlCommand()
        cmd.Connection = dbCon
        cmd.CommandText = "SELECT * FROM usuarios where id = @id"
        cmd.Parameters.AddWithValue("@id", id)
        cmd.CommandType = CommandType.Text

        Try
            ' Execute query
            dr = cmd.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Function
        End Try

        While dr.Read()
            nombre = dr("nombre") & " " & dr("apellidos")
            password = dr("password")
        End While
        dr.Close()
        dr = Nothing

        dbCon.Close()
        password = LTrim(password)
        dame_el_pass_Del_usuario_con_ID = password
    End Function

    Public Sub Login_termiplus_ID(ByVal id As String, ByVal pass As String)

        principalTermiplus.usuario = ""
        principalTermiplus.pass_usu = ""
        principalTermiplus.es_admin = ""
        principalTermiplus.id_usuario = ""

        Dim dr As IDataReader
        Dim nombre As String
        Dim password As String
        Dim administrador As String

        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim cmd As MySqlCommand = New MySqlCommand()
        cmd.Connection = dbCon
        cmd.CommandText = "SELECT * FROM usuarios where id = @id"
        cmd.Parameters.AddWithValue("@id", id)
        cmd.CommandType = CommandType.Text

        Try
            ' Execute query
            dr = cmd.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Sub
        End Try

        While dr.Read()
            nombre = dr("nombre") & " " & dr("apellidos")
            password = dr("password")
            administrador = dr("administrador")
        End While
        dr.Close()
        dr = Nothing
        dbCon.Close()

        principalTermiplus.usuario = nombre
        principalTermiplus.pass_usu = password
        principalTermiplus.es_admin = administrador
        principalTermiplus.id_usuario = id

    End Sub

    Public Sub Login_kiosko_ID(ByVal id As String, ByVal pass As String)

        Kiosko_inicio.usuario = ""
        Kiosko_inicio.pass_usu = ""
        Kiosko_inicio.es_admin = ""
        Kiosko_inicio.id_usuario = ""

        kiosko_datos_de_usuario.ID.Text = ""
        kiosko_datos_de_usuario.Nombre.Text = ""
        kiosko_datos_de_usuario.apellidos.Text = ""
        kiosko_datos_de_usuario.dni.Text = ""
        kiosko_datos_de_usuario.email.Text = ""
        kiosko_datos_de_usuario.direccion.Text = ""
        kiosko_datos_de_usuario.poblacion.Text = ""
        kiosko_datos_de_usuario.Telefono.Text = ""
        kiosko_datos_de_usuario.password.Text = ""
        kiosko_datos_de_usuario.password2.Text = ""
        kiosko_datos_de_usuario.f_Alta.Text = ""
        kiosko_datos_de_usuario.f_baja.Text = ""
        kiosko_datos_de_usuario.n_sanc.Text = "0"
        kiosko_datos_de_usuario.Huella_FIR = ""
        kiosko_datos_de_usuario.NUEVA_HUELLA_FIR = ""
        kiosko_datos_de_usuario.n_sanc.Text = sanciones_usuario(id)


        Dim dr As IDataReader
        Dim nombre As String
        Dim password As String
        Dim administrador As String
        Dim bytes As Byte()


        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim cmd As MySqlCommand = New MySqlCommand()
        cmd.Connection = dbCon
        cmd.CommandText = "SELECT * FROM usuarios where id = @id"
        cmd.Parameters.AddWithValue("@id", id)
        cmd.CommandType = CommandType.Text

        Try
            ' Execute query
            dr = cmd.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Sub
        End Try

        While dr.Read()
            nombre = dr("nombre") & " " & dr("apellidos")
            password = dr("password")
            administrador = dr("administrador")

            kiosko_datos_de_usuario.ID.Text = id
            kiosko_datos_de_usuario.Nombre.Text = dr("nombre")
            kiosko_datos_de_usuario.apellidos.Text = dr("apellidos")
            kiosko_datos_de_usuario.dni.Text = dr("dni")
            kiosko_datos_de_usuario.direccion.Text = dr("direccion")
            Try
                kiosko_datos_de_usuario.email.Text = dr("email")
            Catch
            End Try

            kiosko_datos_de_usuario.poblacion.Text = dr("poblacion")
            kiosko_datos_de_usuario.Telefono.Text = dr("telefono")
            kiosko_datos_de_usuario.password.Text = dr("password")
            kiosko_datos_de_usuario.password2.Text = dr("password")

            Try
                bytes = dr("UserFIR")
                kiosko_datos_de_usuario.Huella_FIR = System.Text.Encoding.UTF8.GetString(bytes)

            Catch ex As Exception
                kiosko_datos_de_usuario.Huella_FIR = ""
            End Try

            Try
                kiosko_datos_de_usuario.f_Alta.Text = Format(dr("Fechaalta"), "yyyy-MM-dd")
            Catch ex As Exception

            End Try

            Try
                kiosko_datos_de_usuario.f_baja.Text = Format(dr("Fecha_limite"), "yyyy-MM-dd")
            Catch ex As Exception

            End Try


        End While
        dr.Close()
        dr = Nothing
        dbCon.Close()

        Kiosko_inicio.usuario = nombre
        Kiosko_inicio.pass_usu = password
        Kiosko_inicio.es_admin = administrador
        Kiosko_inicio.id_usuario = id

    End Sub

    Public Sub Login_kiosko_Huella(ByVal id As String)

        Kiosko_inicio.usuario = ""
        Kiosko_inicio.pass_usu = ""
        Kiosko_inicio.es_admin = ""
        Kiosko_inicio.id_usuario = ""

        kiosko_datos_de_usuario.ID.Text = ""
        kiosko_datos_de_usuario.Nombre.Text = ""
        kiosko_datos_de_usuario.apellidos.Text = ""
        kiosko_datos_de_usuario.dni.Text = ""
        kiosko_datos_de_usuario.direccion.Text = ""
        kiosko_datos_de_usuario.email.Text = ""
        kiosko_datos_de_usuario.poblacion.Text = ""
        kiosko_datos_de_usuario.Telefono.Text = ""
        kiosko_datos_de_usuario.password.Text = ""
        kiosko_datos_de_usuario.password2.Text = ""
        kiosko_datos_de_usuario.f_Alta.Text = ""
        kiosko_datos_de_usuario.f_baja.Text = ""
        kiosko_datos_de_usuario.n_sanc.Text = "0"

        kiosko_datos_de_usuario.n_sanc.Text = sanciones_usuario(id)

        Dim dr As IDataReader
        Dim nombre As String
        Dim password As String
        Dim administrador As String

        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim cmd As MySqlCommand = New MySqlCommand()
        cmd.Connection = dbCon
        cmd.CommandText = "SELECT * FROM usuarios where id = @id"
        cmd.Parameters.AddWithValue("@id", id)
        cmd.CommandType = CommandType.Text

        Try
            ' Execute query
            dr = cmd.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Sub
        End Try

        While dr.Read()
            nombre = dr("nombre") & " " & dr("apellidos")
            password = dr("password")
            administrador = dr("administrador")

            kiosko_datos_de_usuario.ID.Text = id
            kiosko_datos_de_usuario.Nombre.Text = dr("nombre")
            kiosko_datos_de_usuario.apellidos.Text = dr("apellidos")
            kiosko_datos_de_usuario.dni.Text = dr("dni")
            kiosko_datos_de_usuario.direccion.Text = dr("direccion")
            kiosko_datos_de_usuario.poblacion.Text = dr("poblacion")
            kiosko_datos_de_usuario.Telefono.Text = dr("telefono")
            kiosko_datos_de_usuario.email.Text = dr("email").ToString()
            kiosko_datos_de_usuario.password.Text = dr("password")
            kiosko_datos_de_usuario.password2.Text = dr("password")
            Try
                kiosko_datos_de_usuario.f_Alta.Text = Format(dr("Fechaalta"), "yyyy-MM-dd")
            Catch ex As Exception
            End Try
            Try
                kiosko_datos_de_usuario.f_baja.Text = Format(dr("Fecha_limite"), "yyyy-MM-dd")
            Catch ex As Exception
            End Try

        End While
        dr.Close()

        dr = Nothing

        dbCon.Close()

        Kiosko_inicio.usuario = nombre
        Kiosko_inicio.pass_usu = password
        Kiosko_inicio.es_admin = administrador
        Kiosko_inicio.id_usuario = id
    End Sub

    Private Sub obtener_Datos_usuario_por_password3(ByVal id As String)
        Dim err_control As Byte

        nom_usu_term3 = ""
        pass_usu_term3 = "Null"


        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim cmd As MySqlCommand = New MySqlCommand()
        cmd.Connection = dbCon
        cmd.CommandText = "SELECT * FROM usuarios where id = @id"
        cmd.Parameters.AddWithValue("@id", id)
        cmd.CommandType = CommandType.Text

        Dim dr As IDataReader

        Try
            ' Execute query
            dr = cmd.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Sub
        End Try

        While dr.Read()
            id_usu_term3 = dr("id")
            nom_usu_term3 = dr("nombre") & " " & dr("apellidos")
            pass_usu_term3 = dr("password").ToString() ' o rfid
        End While
        dr.Close()
        dr = Nothing
        dbCon.Close()
        pass_usu_term3 = LTrim(pass_usu_term3)


        If nom_usu_term3 = "" Then
            Dim texto As String = "No existe esa ID"
            Dim Linea1 As String = StringLen20(texto)
            texto = "de Usuario"

            Dim Linea2 As String = StringLen20(texto)

            err_control = KBIOMAXctl3.WriteDisplay(Linea1 & Linea2)
            num_menu_term_3 = "0"
            Timer4.Enabled = True
        Else
            If pass_usu_term3 = "Null" Or pass_usu_term3 = "" Then
                Dim texto As String = "El Usuario NO tiene"
                Dim Linea1 As String = StringLen20(texto)
                texto = "acceso por Password"
                Dim Linea2 As String = StringLen20(texto)


                err_control = KBIOMAXctl3.WriteDisplay(Linea1 & Linea2)
                num_menu_term_3 = "0"
                Timer4.Enabled = True

            Else


            End If


        End If


    End Sub

    Private Sub obtener_Datos_usuario_por_password4(ByVal id As String)
        Dim err_control As Byte

        nom_usu_term4 = ""
        pass_usu_term4 = "Null"


        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim cmd As MySqlCommand = New MySqlCommand()
        cmd.Connection = dbCon
        cmd.CommandText = "SELECT * FROM usuarios where id = @id"
        cmd.Parameters.AddWithValue("@id", id)
        cmd.CommandType = CommandType.Text

        Dim dr As IDataReader

        Try
            ' Execute query
            dr = cmd.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Sub
        End Try

        While dr.Read()
            id_usu_term4 = dr("id")
            nom_usu_term4 = dr("nombre") & " " & dr("apellidos")
            pass_usu_term4 = dr("password").ToString() ' o rfid
        End While
        dr.Close()
        dr = Nothing


        dbCon.Close()
        pass_usu_term4 = LTrim(pass_usu_term4)


        If nom_usu_term4 = "" Then
            Dim texto As String = "No existe esa ID"
            Dim Linea1 As String = StringLen20(texto)
            texto = "de Usuario"

            Dim Linea2 As String = StringLen20(texto)

            err_control = KBIOMAXctl4.WriteDisplay(Linea1 & Linea2)
            num_menu_term_4 = "0"
            Timer5.Enabled = True
        Else
            If pass_usu_term4 = "Null" Or pass_usu_term4 = "" Then
                Dim texto As String = "El Usuario NO tiene"
                Dim Linea1 As String = StringLen20(texto)
                texto = "acceso por Password"
                Dim Linea2 As String = StringLen20(texto)

                err_control = KBIOMAXctl4.WriteDisplay(Linea1 & Linea2)
                num_menu_term_4 = "0"
                Timer5.Enabled = True

            Else


            End If


        End If


    End Sub

End Class
