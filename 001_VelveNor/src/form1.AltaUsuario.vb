Imports System.DirectoryServices
Imports System
Imports System.IO
Imports System.Data
Imports MySql.Data.MySqlClient
Imports MySql.Data
Imports System.Security.Cryptography
Imports NITGEN.SDK.NBioBSP
Imports Interop.NBioBSPCOMLib
Partial Public Class form1
    Inherits System.Windows.Forms.Form

    Public imagen_red As Object
    Public imagenByte As Byte()

    Public Sub llenarusuarios_limitado_emp(ByVal dep As String, ByVal sec As String)
        If dep = "Todos" Then dep = "0"
        fichemp.usuariosempa.Items.Clear()
        fichemp.usuariosempa.Items.Add("0 - Todos los usuarios")
        fichemp.usuariosempa.SelectedIndex = 0

        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim dbcmd As MySqlCommand = New MySqlCommand()
        dbcmd.Connection = dbCon

        Select Case dep
            Case "0"
                dbcmd.CommandText = "SELECT * FROM USUARIOS where activo = '1'"
            Case Else
                Select Case sec
                    Case "0"
                        dbcmd.CommandText = "SELECT * FROM USUARIOS where (departamento = ?dep) and ( activo = '1');"
                        dbcmd.Parameters.AddWithValue("?dep", If(dep, ""))
                    Case Else
                        dbcmd.CommandText = "SELECT * FROM USUARIOS where (departamento = ?dep) and (seccion = ?sec) and ( activo = '1');"
                        dbcmd.Parameters.AddWithValue("?dep", If(dep, ""))
                        dbcmd.Parameters.AddWithValue("?sec", If(sec, ""))
                End Select
        End Select

        dbcmd.CommandType = CommandType.Text
        Dim reader As IDataReader
        Try
            reader = dbcmd.ExecuteReader()
        Catch ex As Exception
            ListBox1.Items.Add("Error " + Err.Description)
            Return
        End Try

        While reader.Read()
            fichemp.usuariosempa.Items.Add(reader("id") & " - " & reader("nombre") & " " & reader("apellidos"))
        End While
        reader = Nothing
        dbCon.Close()
    End Sub
    Private Sub llenarterminales()
        With parametros
            .DtComboBox1.Items.Clear()
            .DtComboBox2.Items.Clear()
            .DtComboBox3.Items.Clear()
            .DtComboBox4.Items.Clear()
            .DtComboBox5.Items.Clear()
            .DtComboBox6.Items.Clear()
            .DtComboBox7.Items.Clear()
            .DtComboBox8.Items.Clear()
            .DtComboBox9.Items.Clear()
            .DtComboBox10.Items.Clear()
            .DtComboBox11.Items.Clear()
            .DtComboBox12.Items.Clear()
            .DtComboBox13.Items.Clear()
            .DtComboBox14.Items.Clear()
            .DtComboBox15.Items.Clear()

            .DtComboBox1.Items.Add("Escoja Terminal")
            .DtComboBox2.Items.Add("Escoja Terminal")
            .DtComboBox3.Items.Add("Escoja Terminal")
            .DtComboBox4.Items.Add("Escoja Terminal")
            .DtComboBox5.Items.Add("Escoja Terminal")
            .DtComboBox6.Items.Add("Escoja Terminal")
            .DtComboBox7.Items.Add("Escoja Terminal")
            .DtComboBox8.Items.Add("Escoja Terminal")
            .DtComboBox9.Items.Add("Escoja Terminal")
            .DtComboBox10.Items.Add("Escoja Terminal")
            .DtComboBox11.Items.Add("Escoja Terminal")
            .DtComboBox12.Items.Add("Escoja Terminal")
            .DtComboBox13.Items.Add("Escoja Terminal")
            .DtComboBox14.Items.Add("Escoja Terminal")
            .DtComboBox15.Items.Add("Escoja Terminal")

            .DtComboBox1.SelectedIndex = 0
            .DtComboBox2.SelectedIndex = 0
            .DtComboBox3.SelectedIndex = 0
            .DtComboBox4.SelectedIndex = 0

            .ComboBox9.SelectedIndex = 0
            .ComboBox10.SelectedIndex = 0
            .ComboBox11.SelectedIndex = 0
            .ComboBox12.SelectedIndex = 0

            .DtComboBox5.SelectedIndex = 0
            .DtComboBox6.SelectedIndex = 0
            .DtComboBox7.SelectedIndex = 0
            .DtComboBox8.SelectedIndex = 0
            .DtComboBox9.SelectedIndex = 0
            .DtComboBox10.SelectedIndex = 0
            .DtComboBox11.SelectedIndex = 0
            .DtComboBox12.SelectedIndex = 0
            .DtComboBox13.SelectedIndex = 0
            .DtComboBox14.SelectedIndex = 0
            .DtComboBox15.SelectedIndex = 0

            If Not dbCon Is Nothing Then
                dbCon.Close()
            End If
            dbCon.Open()
            Dim dbcmd As MySqlCommand = New MySqlCommand()
            dbcmd.Connection = dbCon
            dbcmd.CommandText = "SELECT * FROM confiterminales"
            dbcmd.CommandType = CommandType.Text
            Dim reader As IDataReader
            Try
                reader = dbcmd.ExecuteReader()
            Catch ex As Exception
                insertar_notificacion("Error " & ex.ToString(), "0")
                Return
            End Try
            While reader.Read()
                .DtComboBox1.Items.Add(CStr(reader("id")) & " - " & CStr(reader("descripcion")))
                .DtComboBox2.Items.Add(CStr(reader("id")) & " - " & CStr(reader("descripcion")))
                .DtComboBox3.Items.Add(CStr(reader("id")) & " - " & CStr(reader("descripcion")))
                .DtComboBox4.Items.Add(CStr(reader("id")) & " - " & CStr(reader("descripcion")))

                .DtComboBox5.Items.Add(CStr(reader("id")) & " - " & CStr(reader("descripcion")))
                .DtComboBox6.Items.Add(CStr(reader("id")) & " - " & CStr(reader("descripcion")))
                .DtComboBox7.Items.Add(CStr(reader("id")) & " - " & CStr(reader("descripcion")))
                .DtComboBox8.Items.Add(CStr(reader("id")) & " - " & CStr(reader("descripcion")))
                .DtComboBox9.Items.Add(CStr(reader("id")) & " - " & CStr(reader("descripcion")))
                .DtComboBox10.Items.Add(CStr(reader("id")) & " - " & CStr(reader("descripcion")))
                .DtComboBox11.Items.Add(CStr(reader("id")) & " - " & CStr(reader("descripcion")))
                .DtComboBox12.Items.Add(CStr(reader("id")) & " - " & CStr(reader("descripcion")))
                .DtComboBox13.Items.Add(CStr(reader("id")) & " - " & CStr(reader("descripcion")))
                .DtComboBox14.Items.Add(CStr(reader("id")) & " - " & CStr(reader("descripcion")))
                .DtComboBox15.Items.Add(CStr(reader("id")) & " - " & CStr(reader("descripcion")))
            End While
            reader = Nothing
            dbCon.Close()
        End With
    End Sub
    Public Sub Guardaralta(ByVal ID As Integer, ByVal nombre As String)
        'guardar personal
        With altausuario
            Dim horario As String
            If .CheckBox1.Checked = True Then
                horario = "1"
            Else
                horario = "0"
            End If
            Dim administrador1 As String
            If .administrador.Checked = True Then
                administrador1 = "1"
            Else
                administrador1 = "0"
            End If
            Dim az1 As String
            Dim az2 As String
            Dim az3 As String
            Dim az4 As String
            Dim az5 As String
            Dim az6 As String
            Dim az7 As String
            Dim az8 As String
            Dim az9 As String
            Dim az10 As String
            Dim az11 As String
            Dim az12 As String
            Dim az13 As String
            Dim az14 As String
            Dim az15 As String

            If .az1.Checked = True Then
                az1 = "1"
            Else
                az1 = "0"
            End If
            If .az2.Checked = True Then
                az2 = "1"
            Else
                az2 = "0"
            End If
            If .az3.Checked = True Then
                az3 = "1"
            Else
                az3 = "0"
            End If
            If .az4.Checked = True Then
                az4 = "1"
            Else
                az4 = "0"
            End If
            If .az5.Checked = True Then
                az5 = "1"
            Else
                az5 = "0"
            End If
            If .az6.Checked = True Then
                az6 = "1"
            Else
                az6 = "0"
            End If
            If .az7.Checked = True Then
                az7 = "1"
            Else
                az7 = "0"
            End If
            If .az8.Checked = True Then
                az8 = "1"
            Else
                az8 = "0"
            End If
            If .az9.Checked = True Then
                az9 = "1"
            Else
                az9 = "0"
            End If
            If .az10.Checked = True Then
                az10 = "1"
            Else
                az10 = "0"
            End If
            If .az11.Checked = True Then
                az11 = "1"
            Else
                az11 = "0"
            End If
            If .az12.Checked = True Then
                az12 = "1"
            Else
                az12 = "0"
            End If
            If .az13.Checked = True Then
                az13 = "1"
            Else
                az13 = "0"
            End If
            If .az14.Checked = True Then
                az14 = "1"
            Else
                az14 = "0"
            End If
            If .az15.Checked = True Then
                az15 = "1"
            Else
                az15 = "0"
            End If
            Dim horario_id As String
            Dim hz1 As String
            Dim hz2 As String
            Dim hz3 As String
            Dim hz4 As String
            Dim hz5 As String
            Dim hz6 As String
            Dim hz7 As String
            Dim hz8 As String
            Dim hz9 As String
            Dim hz10 As String
            Dim hz11 As String
            Dim hz12 As String
            Dim hz13 As String
            Dim hz14 As String
            Dim hz15 As String
            If My.Settings.Usar_calendario = True Then
                horario_id = .cod_calendario.Text
                hz1 = .cod_Calendario_az1.Text
                hz2 = .cod_Calendario_az2.Text
                hz3 = .cod_Calendario_az3.Text
                hz4 = .cod_Calendario_az4.Text
                hz5 = .cod_Calendario_az5.Text
                hz6 = .cod_Calendario_az6.Text
                hz7 = .cod_Calendario_az7.Text
                hz8 = .cod_Calendario_az8.Text
                hz9 = .cod_Calendario_az9.Text
                hz10 = .cod_Calendario_az10.Text
                hz11 = .cod_Calendario_az11.Text
                hz12 = .cod_Calendario_az12.Text
                hz13 = .cod_Calendario_az13.Text
                hz14 = .cod_Calendario_az14.Text
                hz15 = .cod_Calendario_az15.Text
            Else
                horario_id = .horarioALTA.SelectedIndex
                hz1 = .hz1.SelectedIndex
                hz2 = .hz2.SelectedIndex
                hz3 = .hz3.SelectedIndex
                hz4 = .hz4.SelectedIndex
                hz5 = .hz5.SelectedIndex
                hz6 = .hz6.SelectedIndex
                hz7 = .hz7.SelectedIndex
                hz8 = .hz8.SelectedIndex
                hz9 = .hz9.SelectedIndex
                hz10 = .hz10.SelectedIndex
                hz11 = .hz11.SelectedIndex
                hz12 = .hz12.SelectedIndex
                hz13 = .hz13.SelectedIndex
                hz14 = .hz14.SelectedIndex
                hz15 = .hz15.SelectedIndex
            End If

            If Not dbCon Is Nothing Then
                dbCon.Close()
            End If
            dbCon.Open()
            Dim dbcmd As MySqlCommand = New MySqlCommand()
            dbcmd.Connection = dbCon

            Dim lenstring As Integer = Len(.seccionalta.SelectedItem.ToString)
            Dim z As Integer
            Dim letra As String
            Dim seccion As String
            For z = 1 To lenstring
                letra = Mid(.seccionalta.SelectedItem.ToString, z, 1)
                If letra = " " Then
                    Dim y As Integer = z - 1
                    seccion = Mid(.seccionalta.SelectedItem.ToString, 1, y)
                    Exit For
                End If
            Next
            Dim clase As String = .clase.SelectedIndex
            dbcmd.CommandText = "INSERT INTO usuarios(Numero_Accesos_maximos_semana,clase,desc_banco,iban,num_entidad,num_oficina,num_dc,Numero_Accesos_maximos_mes,Numero_Accesos_maximos_dia,administrador,phn,phe,APBDF,poblacion,direccion,n_socio,dni,tipo_cliente,n_cuenta,TARJETA,tarjeta2,nombre,apellidos,telefono,fechaalta,EMAIL,ANACIMIENTO,CARGO,INFOEXTRA,DEPARTAMENTO,seccion,HORARIO,az1,hz1,az2,hz2,az3,hz3,az4,hz4,az5,hz5,az6,hz6,az7,hz7,az8,hz8,az9,hz9,az10,hz10,az11,hz11,az12,hz12,az13,hz13,az14,hz14,az15,hz15,DF,ACTIVO,password,fecha_limite,Pases_Fuera_Fecha,filename,UserFIR) values(?Numero_Accesos_maximos_semana,?clase,?desc_banco,?iban,?num_entidad,?num_oficina,?num_dc,?Numero_Accesos_maximos_mes,?Numero_Accesos_maximos_dia,?administrador,?phn,?phe,'F',?poblacion,?direccion,?n_socio,?dni,?tipo_cliente,?n_cuenta,?TARJETA,?tarjeta2,?nombre,?apellidos,?telefono,?fechaalta,?EMAIL,?ANACIMIENTO,?CARGO,?INFOEXTRA,?DEPARTAMENTO,?seccion,?HORARIO,?az1,?hz1,?az2,?hz2,?az3,?hz3,?az4,?hz4,?az5,?hz5,?az6,?hz6,?az7,?hz7,?az8,?hz8,?az9,?hz9,?az10,?hz10,?az11,?hz11,?az12,?hz12,?az13,?hz13,?az14,?hz14,?az15,?hz15,'f',?ACTIVO,?password,?fecha_limite,?Pases_Fuera_Fecha,?filename,?UserFIR)"
            dbcmd.Parameters.AddWithValue("?Numero_Accesos_maximos_semana", .max_Acc_sema.Text)
            dbcmd.Parameters.AddWithValue("?clase", clase)
            dbcmd.Parameters.AddWithValue("?desc_banco", .desc_banco.Text)
            dbcmd.Parameters.AddWithValue("?iban", .iban.Text)
            dbcmd.Parameters.AddWithValue("?num_entidad", .entidad.Text)
            dbcmd.Parameters.AddWithValue("?num_oficina", .oficina.Text)
            dbcmd.Parameters.AddWithValue("?num_dc", .dc.Text)
            dbcmd.Parameters.AddWithValue("?Numero_Accesos_maximos_mes", .max_Acc_mes.Text)
            dbcmd.Parameters.AddWithValue("?Numero_Accesos_maximos_dia", .max_Acc_dia.Text)
            dbcmd.Parameters.AddWithValue("?administrador", administrador1)
            dbcmd.Parameters.AddWithValue("?phn", .phn.Text)
            dbcmd.Parameters.AddWithValue("?phe", .phe.Text)
            dbcmd.Parameters.AddWithValue("?poblacion", .poblacion.Text)
            dbcmd.Parameters.AddWithValue("?direccion", .direccion.Text)
            dbcmd.Parameters.AddWithValue("?n_socio", .n_socio.Text)
            dbcmd.Parameters.AddWithValue("?dni", .dni.Text)
            dbcmd.Parameters.AddWithValue("?tipo_cliente", CStr(.Tcli.SelectedIndex))
            dbcmd.Parameters.AddWithValue("?n_cuenta", .ncuenta.Text)
            dbcmd.Parameters.AddWithValue("?TARJETA", .Ntarjeta.Text)
            dbcmd.Parameters.AddWithValue("?tarjeta2", .ntarjeta2.Text)
            dbcmd.Parameters.AddWithValue("?nombre", .nombrealta.Text)
            dbcmd.Parameters.AddWithValue("?apellidos", .apellidosalta.Text)
            dbcmd.Parameters.AddWithValue("?telefono", .telefonoalta.Text)
            dbcmd.Parameters.AddWithValue("?fechaalta", .faltaalta.Text)
            dbcmd.Parameters.AddWithValue("?EMAIL", .emailalta.Text)
            dbcmd.Parameters.AddWithValue("?ANACIMIENTO", .ANACIMIENTOALTA.Text)
            dbcmd.Parameters.AddWithValue("?CARGO", .CARGOALTA.Text)
            dbcmd.Parameters.AddWithValue("?INFOEXTRA", .INFOEXTRAALTA.Text)
            dbcmd.Parameters.AddWithValue("?DEPARTAMENTO", CStr(.departamentoALTA.SelectedIndex))
            dbcmd.Parameters.AddWithValue("?seccion", If(seccion, ""))
            dbcmd.Parameters.AddWithValue("?HORARIO", horario_id)
            dbcmd.Parameters.AddWithValue("?az1", az1)
            dbcmd.Parameters.AddWithValue("?hz1", hz1)
            dbcmd.Parameters.AddWithValue("?az2", az2)
            dbcmd.Parameters.AddWithValue("?hz2", hz2)
            dbcmd.Parameters.AddWithValue("?az3", az3)
            dbcmd.Parameters.AddWithValue("?hz3", hz3)
            dbcmd.Parameters.AddWithValue("?az4", az4)
            dbcmd.Parameters.AddWithValue("?hz4", hz4)
            dbcmd.Parameters.AddWithValue("?az5", az5)
            dbcmd.Parameters.AddWithValue("?hz5", hz5)
            dbcmd.Parameters.AddWithValue("?az6", az6)
            dbcmd.Parameters.AddWithValue("?hz6", hz6)
            dbcmd.Parameters.AddWithValue("?az7", az7)
            dbcmd.Parameters.AddWithValue("?hz7", hz7)
            dbcmd.Parameters.AddWithValue("?az8", az8)
            dbcmd.Parameters.AddWithValue("?hz8", hz8)
            dbcmd.Parameters.AddWithValue("?az9", az9)
            dbcmd.Parameters.AddWithValue("?hz9", hz9)
            dbcmd.Parameters.AddWithValue("?az10", az10)
            dbcmd.Parameters.AddWithValue("?hz10", hz10)
            dbcmd.Parameters.AddWithValue("?az11", az11)
            dbcmd.Parameters.AddWithValue("?hz11", hz11)
            dbcmd.Parameters.AddWithValue("?az12", az12)
            dbcmd.Parameters.AddWithValue("?hz12", hz12)
            dbcmd.Parameters.AddWithValue("?az13", az13)
            dbcmd.Parameters.AddWithValue("?hz13", hz13)
            dbcmd.Parameters.AddWithValue("?az14", az14)
            dbcmd.Parameters.AddWithValue("?hz14", hz14)
            dbcmd.Parameters.AddWithValue("?az15", az15)
            dbcmd.Parameters.AddWithValue("?hz15", hz15)
            dbcmd.Parameters.AddWithValue("?ACTIVO", horario)
            dbcmd.Parameters.AddWithValue("?password", .TextBox2.Text)
            dbcmd.Parameters.AddWithValue("?fecha_limite", .fecha_hasta.Text)
            dbcmd.Parameters.AddWithValue("?Pases_Fuera_Fecha", .n_pases.Text)
            dbcmd.Parameters.AddWithValue("?filename", If(nombre, ""))
            dbcmd.Parameters.AddWithValue("?UserFIR", If(.HUELLA_FIR, ""))
            dbcmd.CommandType = CommandType.Text
            Try
                dbcmd.ExecuteNonQuery()
                MsgBox("Datos Guardados")
                insertar_notificacion("Alta Usuario - Datos Guardados", "0")
            Catch ex As Exception
                MsgBox("Error Guardando datos")
                insertar_notificacion("Alta Usuario - Error Guardando Datos", "0")
                dbCon.Close()
                Exit Sub
            End Try
            dbCon.Close()
            'guardar imagen
            Me.imagen_red = .imagenred.Image 'variable global
            Dim file As String = .nom2.Text
            If file = "---" Then
                Exit Sub
            End If
            imagenByte = imagen_Bytes(file)
            Dim OK As String = UpdateBD("UPDATE usuarios SET imagen = ?archivo WHERE id='" & ID & "'", imagenByte)
            If OK = "1" Then
                MsgBox("Archivo Imagen guardado")
                insertar_notificacion("Alta Usuario - Archivo de imagen guardado", "0")
            Else
                MsgBox("Archivo Imagen no se guardó")
                insertar_notificacion("Alta de Usuario - Archivo de imagen NO guardado", "0")
            End If

        End With


    End Sub

    Public Sub Guardaralta_kiosko(ByVal ID As Integer)
        'guardar personal
        With kiosko_datos_de_usuario
            Dim azActiva1 As String = "1"
            Dim administrador1 As String = "0"

            Dim az1 As String = "0"
            Dim az2 As String = "0"
            Dim az3 As String = "0"
            Dim az4 As String = "0"
            Dim az5 As String = "0"
            Dim az6 As String = "0"
            Dim az7 As String = "0"
            Dim az8 As String = "0"
            Dim az9 As String = "0"
            Dim az10 As String = "0"
            Dim az11 As String = "0"
            Dim az12 As String = "0"
            Dim az13 As String = "0"
            Dim az14 As String = "0"
            Dim az15 As String = "0"
            Dim horario_id As String
            Dim hz1 As String
            Dim hz2 As String
            Dim hz3 As String
            Dim hz4 As String
            Dim hz5 As String
            Dim hz6 As String
            Dim hz7 As String
            Dim hz8 As String
            Dim hz9 As String
            Dim hz10 As String
            Dim hz11 As String
            Dim hz12 As String
            Dim hz13 As String
            Dim hz14 As String
            Dim hz15 As String
            If My.Settings.Usar_calendario = True Then
                horario_id = "0000"
                hz1 = "0000"
                hz2 = "0000"
                hz3 = "0000"
                hz4 = "0000"
                hz5 = "0000"
                hz6 = "0000"
                hz7 = "0000"
                hz8 = "0000"
                hz9 = "0000"
                hz10 = "0000"
                hz11 = "0000"
                hz12 = "0000"
                hz13 = "0000"
                hz14 = "0000"
                hz15 = "0000"
            Else
                horario_id = "1"
                hz1 = "0"
                hz2 = "0"
                hz3 = "0"
                hz4 = "0"
                hz5 = "0"
                hz6 = "0"
                hz7 = "0"
                hz8 = "0"
                hz9 = "0"
                hz10 = "0"
                hz11 = "0"
                hz12 = "0"
                hz13 = "0"
                hz14 = "0"
                hz15 = "0"
            End If
            If Not dbCon Is Nothing Then
                dbCon.Close()
            End If
            dbCon.Open()
            Dim dbcmd As MySqlCommand = New MySqlCommand()
            dbcmd.Connection = dbCon

            Dim ACTIVO1 As String = "1"
            dbcmd.CommandText = "INSERT INTO usuarios(UserFIR,Numero_Accesos_maximos_mes,Numero_Accesos_maximos_dia,administrador,phn,phe,APBDF,poblacion,direccion,n_socio,dni,tipo_cliente,n_cuenta,TARJETA,tarjeta2,nombre,apellidos,telefono,fechaalta,EMAIL,ANACIMIENTO,CARGO,INFOEXTRA,DEPARTAMENTO,seccion,HORARIO,az1,hz1,az2,hz2,az3,hz3,az4,hz4,az5,hz5,az6,hz6,az7,hz7,az8,hz8,az9,hz9,az10,hz10,az11,hz11,az12,hz12,az13,hz13,az14,hz14,az15,hz15,DF,ACTIVO,password,fecha_limite,Pases_Fuera_Fecha,filename) values(?UserFIR,?Numero_Accesos_maximos_mes,?Numero_Accesos_maximos_dia,?administrador,'0,00','0,00','F',?poblacion,?direccion,' ',?dni,'','','','',?nombre,?apellidos,?telefono,?fechaalta,?EMAIL,'','','','1',?seccion,?HORARIO,?az1,?hz1,?az2,?hz2,?az3,?hz3,?az4,?hz4,?az5,?hz5,?az6,?hz6,?az7,?hz7,?az8,?hz8,?az9,?hz9,?az10,?hz10,?az11,?hz11,?az12,?hz12,?az13,?hz13,?az14,?hz14,?az15,?hz15,'f',?ACTIVO,?password,?fecha_limite,'','vacio')"
            dbcmd.Parameters.AddWithValue("?UserFIR", If(.Huella_FIR, ""))
            dbcmd.Parameters.AddWithValue("?Numero_Accesos_maximos_mes", My.Settings.acc_defecto_mes_usu_kiosko)
            dbcmd.Parameters.AddWithValue("?Numero_Accesos_maximos_dia", My.Settings.acc_defecto_dia_usu_kiosko)
            dbcmd.Parameters.AddWithValue("?administrador", administrador1)
            dbcmd.Parameters.AddWithValue("?poblacion", .poblacion.Text)
            dbcmd.Parameters.AddWithValue("?direccion", .direccion.Text)
            dbcmd.Parameters.AddWithValue("?dni", .dni.Text)
            dbcmd.Parameters.AddWithValue("?nombre", .Nombre.Text)
            dbcmd.Parameters.AddWithValue("?apellidos", .apellidos.Text)
            dbcmd.Parameters.AddWithValue("?telefono", .Telefono.Text)
            dbcmd.Parameters.AddWithValue("?fechaalta", .f_Alta.Text)
            dbcmd.Parameters.AddWithValue("?EMAIL", .email.Text)
            dbcmd.Parameters.AddWithValue("?seccion", ACTIVO1)
            dbcmd.Parameters.AddWithValue("?HORARIO", horario_id)
            dbcmd.Parameters.AddWithValue("?az1", az1)
            dbcmd.Parameters.AddWithValue("?hz1", hz1)
            dbcmd.Parameters.AddWithValue("?az2", az2)
            dbcmd.Parameters.AddWithValue("?hz2", hz2)
            dbcmd.Parameters.AddWithValue("?az3", az3)
            dbcmd.Parameters.AddWithValue("?hz3", hz3)
            dbcmd.Parameters.AddWithValue("?az4", az4)
            dbcmd.Parameters.AddWithValue("?hz4", hz4)
            dbcmd.Parameters.AddWithValue("?az5", az5)
            dbcmd.Parameters.AddWithValue("?hz5", hz5)
            dbcmd.Parameters.AddWithValue("?az6", az6)
            dbcmd.Parameters.AddWithValue("?hz6", hz6)
            dbcmd.Parameters.AddWithValue("?az7", az7)
            dbcmd.Parameters.AddWithValue("?hz7", hz7)
            dbcmd.Parameters.AddWithValue("?az8", az8)
            dbcmd.Parameters.AddWithValue("?hz8", hz8)
            dbcmd.Parameters.AddWithValue("?az9", az9)
            dbcmd.Parameters.AddWithValue("?hz9", hz9)
            dbcmd.Parameters.AddWithValue("?az10", az10)
            dbcmd.Parameters.AddWithValue("?hz10", hz10)
            dbcmd.Parameters.AddWithValue("?az11", az11)
            dbcmd.Parameters.AddWithValue("?hz11", hz11)
            dbcmd.Parameters.AddWithValue("?az12", az12)
            dbcmd.Parameters.AddWithValue("?hz12", hz12)
            dbcmd.Parameters.AddWithValue("?az13", az13)
            dbcmd.Parameters.AddWithValue("?hz13", hz13)
            dbcmd.Parameters.AddWithValue("?az14", az14)
            dbcmd.Parameters.AddWithValue("?hz14", hz14)
            dbcmd.Parameters.AddWithValue("?az15", az15)
            dbcmd.Parameters.AddWithValue("?hz15", hz15)
            dbcmd.Parameters.AddWithValue("?ACTIVO", azActiva1)
            dbcmd.Parameters.AddWithValue("?password", .password.Text)
            dbcmd.Parameters.AddWithValue("?fecha_limite", .f_baja.Text)
            dbcmd.CommandType = CommandType.Text
            Try
                dbcmd.ExecuteNonQuery()

                ' GUARDAR HUELLA FIR
                Try
                    If Not kiosko_datos_de_usuario.NUEVA_HUELLA_FIR = "" Then
                        If cmdSaveDB_Click() <> 0 Then Throw New IO.IOException("Error al guardar la base de datos de huellas")
                    End If
                Catch ex As Exception
                    MsgBox("Error Guardando huella")
                    insertar_notificacion("Alta Usuario - Error Guardando Huella " & ex.ToString, "0")
                End Try


                insertar_notificacion("Alta Usuario - Datos Guardados", "0")
                Kiosko_operacion_realizada.Show()
                kiosko_datos_de_usuario.Hide()
            Catch ex As Exception
                MsgBox("Error Guardando datos")
                Kiosko_operacion_cancelada.Show()
                kiosko_datos_de_usuario.Hide()
                insertar_notificacion("Alta Usuario - Error Guardando Datos " & ex.ToString, "0")
            End Try
            dbCon.Close()


        End With


    End Sub
End Class
