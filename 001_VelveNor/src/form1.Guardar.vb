Imports MySql.Data.MySqlClient

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    '###############################################
    'AYUDANTES
    '###############################################

    ' Ejecuta sql con los parametros dados por pares (nombre, valor) en una conexion propia y
    ' devuelve la primera columna de la primera fila (Nothing en INSERT/UPDATE o si falla).
    Private Function ejecutar_sql(ByVal sql As String, ByVal ParamArray pares() As Object) As Object
        Dim con As MySqlConnection = dbCon.Clone()
        Dim cmd As New MySqlCommand(sql, con)
        For i As Integer = 0 To pares.Length - 2 Step 2
            cmd.Parameters.AddWithValue(pares(i), pares(i + 1))
        Next
        Try
            con.Open()
            ejecutar_sql = cmd.ExecuteScalar()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
        End Try
        con.Close()
    End Function

    ' Fecha de un TextBox como yyyy-MM-dd (los listados la muestran con el formato local).
    Private Function fecha_sql(ByVal texto As String) As Object
        If IsDate(texto) Then Return Format(CDate(texto), "yyyy-MM-dd")
        Return DBNull.Value
    End Function

    ' Control de un formulario por su nombre (los campos Friend no los ve CallByName).
    Private Function control_de(ByVal f As Form, ByVal nombre As String) As Object
        Return f.GetType().GetProperty(nombre, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.IgnoreCase).GetValue(f, Nothing)
    End Function

    Private Function uno_cero(ByVal marcado As Boolean) As String
        Return If(marcado, "1", "0")
    End Function

    Private Sub mostrar_tabla(ByVal grid As DataGridView, ByVal tabla As String)
        Dim adaptador As New MySqlDataAdapter("SELECT * FROM " & tabla, CType(dbCon.Clone(), MySqlConnection))
        Dim dSet As New DataSet
        Try
            adaptador.Fill(dSet)
            grid.DataSource = dSet.Tables(0).DefaultView
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
        End Try
    End Sub

    Public Sub showgriddepartamentos()
        mostrar_tabla(departamentos.DataGrid2, "departamentos")
    End Sub

    Public Sub showgridsecciones()
        mostrar_tabla(secciones.DataGrid3, "secciones")
    End Sub

    Public Sub showgridterminales()
        mostrar_tabla(confiterminal.DataGrid2, "confiterminales")
    End Sub

    '###############################################
    'VENDEDORES (camareros)
    '###############################################

    ' Alta de vendedor desde altacama; la foto es la copia "mini" (nom2) o el logo por defecto (Label1).
    Public Sub Guardar_camarero(ByVal ID As Integer, ByVal nfile As String)
        With altacama
            ejecutar_sql("INSERT INTO camareros (id,usuario,N_Tarjeta,nombre,apellidos,activo,imagen,filename,encargado,gestion,password,configuracion,vendedores,usuarios,departamentos,fichajes,incidencias,accesos,horarios,codigos,familias,ofertas,reservas,ventas,locales,configuracion_tpv,fechaalta,email,telefono) " &
                "values(@id,@usuario,@tarjeta,@nombre,@apellidos,@activo,@imagen,@filename,@encargado,@gestion,@password,@conf,@vend,@usu,@dep,@fich,@inci,@acc,@hor,@cod,@fam,@ofer,@res,@ven,@loc,@ctpv,@fechaalta,@email,@telefono)",
                "@id", ID, "@usuario", .usuario.Text, "@tarjeta", .ntarjeta.Text, "@nombre", .nombrealta.Text, "@apellidos", .apellidosalta.Text,
                "@activo", uno_cero(.CheckBox1.Checked), "@imagen", If(imagen_Bytes(If(.nom2.Text = "---", .Label1.Text, .nom2.Text)), New Byte() {}), "@filename", nfile,
                "@encargado", uno_cero(.CheckBox2.Checked), "@gestion", uno_cero(.CheckBox3.Checked), "@password", .pw1.Text,
                "@conf", uno_cero(.v_conf.Checked), "@vend", uno_cero(.v_vend.Checked), "@usu", uno_cero(.v_u.Checked), "@dep", uno_cero(.v_ds.Checked),
                "@fich", uno_cero(.v_lf.Checked), "@inci", uno_cero(.v_li.Checked), "@acc", uno_cero(.v_la.Checked), "@hor", uno_cero(.v_hc.Checked),
                "@cod", uno_cero(.v_cat.Checked), "@fam", uno_cero(.v_fa.Checked), "@ofer", uno_cero(.v_os.Checked), "@res", uno_cero(.v_rc.Checked),
                "@ven", uno_cero(.v_va.Checked), "@loc", uno_cero(.v_lt.Checked), "@ctpv", uno_cero(.v_ct.Checked),
                "@fechaalta", fecha_sql(.faltaalta.Text), "@email", .emailalta.Text, "@telefono", .telefonoalta.Text)
        End With
    End Sub

    ' Guarda los cambios de listcama; con condicion "Si" tambien la foto nueva (nom2) y su archivo.
    Public Sub Modificar_camareros(ByVal ID As Integer, ByVal nombre As String, ByVal condicion As String)
        With listcama
            ejecutar_sql("update camareros set usuario = @usuario, N_Tarjeta = @tarjeta, nombre = @nombre, apellidos = @apellidos, activo = @activo, encargado = @encargado, password = @password, " &
                "configuracion = @conf, vendedores = @vend, usuarios = @usu, departamentos = @dep, fichajes = @fich, incidencias = @inci, accesos = @acc, horarios = @hor, codigos = @cod, familias = @fam, " &
                "ofertas = @ofer, reservas = @res, ventas = @ven, locales = @loc, configuracion_tpv = @ctpv, fechaalta = @fechaalta, email = @email, telefono = @telefono Where ID = @id",
                "@usuario", .usuario.Text, "@tarjeta", .ntarjeta.Text, "@nombre", .nombre.Text, "@apellidos", .apellidos.Text,
                "@activo", uno_cero(.CheckBox1.Checked), "@encargado", uno_cero(.CheckBox2.Checked), "@password", .pw1.Text,
                "@conf", uno_cero(.v_conf.Checked), "@vend", uno_cero(.v_Vend.Checked), "@usu", uno_cero(.v_u.Checked), "@dep", uno_cero(.v_ds.Checked),
                "@fich", uno_cero(.v_lf.Checked), "@inci", uno_cero(.v_li.Checked), "@acc", uno_cero(.v_la.Checked), "@hor", uno_cero(.v_hc.Checked),
                "@cod", uno_cero(.v_cat.Checked), "@fam", uno_cero(.v_fa.Checked), "@ofer", uno_cero(.v_os.Checked), "@res", uno_cero(.v_rc.Checked),
                "@ven", uno_cero(.v_va.Checked), "@loc", uno_cero(.v_lt.Checked), "@ctpv", uno_cero(.v_ct.Checked),
                "@fechaalta", fecha_sql(.falta.Text), "@email", .email.Text, "@telefono", .telefono.Text, "@id", ID)
            If condicion = "Si" And .nom2.Text <> "---" Then
                ejecutar_sql("update camareros set imagen = @imagen, filename = @filename Where ID = @id", "@imagen", If(imagen_Bytes(.nom2.Text), New Byte() {}), "@filename", nombre, "@id", ID)
            End If
        End With
    End Sub

    '###############################################
    'USUARIOS
    '###############################################

    ' Guarda la ficha editada en listusu (como Guardaralta, pero UPDATE); "Si" guarda tambien la foto.
    ' Departamento y seccion se guardan por su id (el numero delante de " - "), como los filtra fichemp.
    Public Sub guardarlistusuarios(ByVal ID As Integer, ByVal nombre As String, ByVal condicion As String)
        Dim sql As String = "update usuarios set nombre = @nombre, apellidos = @apellidos, n_socio = @n_socio, telefono = @telefono, email = @email, fechaalta = @fechaalta, CARGO = @cargo, ANACIMIENTO = @anacimiento, INFOEXTRA = @infoextra, " &
            "Numero_Accesos_maximos_dia = @max_dia, Numero_Accesos_maximos_mes = @max_mes, Numero_Accesos_maximos_semana = @max_sema, DEPARTAMENTO = @departamento, seccion = @seccion, activo = @activo, administrador = @administrador, " &
            "HORARIO = @horario, tarjeta = @tarjeta, tarjeta2 = @tarjeta2, fecha_limite = @fecha_limite, Pases_Fuera_Fecha = @pases, desc_banco = @desc_banco, iban = @iban, num_entidad = @entidad, num_oficina = @oficina, num_dc = @dc, " &
            "password = @password, N_CUENTA = @n_cuenta, dni = @dni, tipo_cliente = @tipo_cliente, direccion = @direccion, poblacion = @poblacion, phn = @phn, phe = @phe, clase = @clase, UserFIR = @UserFIR"
        With listusu
            Dim pares As New List(Of Object)(New Object() {"@nombre", .nombre.Text, "@apellidos", .apellidos.Text, "@n_socio", .n_socio.Text, "@telefono", .telefono.Text, "@email", .email.Text,
                "@fechaalta", fecha_sql(.falta.Text), "@cargo", .CARGO.Text, "@anacimiento", .ANACIMIENTO.Text, "@infoextra", .INFOEXTRA.Text,
                "@max_dia", .max_Acc_dia.Text, "@max_mes", .max_Acc_mes.Text, "@max_sema", .max_Acc_sema.Text, "@departamento", CStr(Val(.departamento.Text)), "@seccion", CStr(Val(.seccion.Text)),
                "@activo", uno_cero(.Activo.Checked), "@administrador", uno_cero(.administrador.Checked),
                "@horario", If(My.Settings.Usar_calendario = "1", .cod_calendario.Text, CStr(.horario.SelectedIndex)),
                "@tarjeta", .Ntarjeta.Text, "@tarjeta2", .ntarjeta2.Text, "@fecha_limite", fecha_sql(.fecha_hasta.Text), "@pases", .n_pases.Text,
                "@desc_banco", .desc_banco.Text, "@iban", .iban.Text, "@entidad", .entidad.Text, "@oficina", .oficina.Text, "@dc", .dc.Text,
                "@password", .TextBox1.Text, "@n_cuenta", .ncuenta.Text, "@dni", .dni.Text, "@tipo_cliente", CStr(.Tcli.SelectedIndex),
                "@direccion", .direccion.Text, "@poblacion", .poblacion.Text, "@phn", .phn.Text, "@phe", .phe.Text, "@clase", CStr(.clase.SelectedIndex), "@UserFIR", If(.Huella_FIR, ""), "@id", ID})
            ' Acceso (az) y horario o calendario (hz) de las 15 puertas.
            For i As Integer = 1 To 15
                sql &= ", az" & i & " = @az" & i & ", hz" & i & " = @hz" & i
                pares.AddRange(New Object() {"@az" & i, uno_cero(control_de(listusu, "az" & i).Checked),
                    "@hz" & i, If(My.Settings.Usar_calendario = "1", control_de(listusu, "cod_Calendario_az" & i).Text, CStr(control_de(listusu, "hz" & i).SelectedIndex))})
            Next
            ' Datos del alta web (casillas "1"/"0" y textos), con el nombre del control igual a la columna.
            For Each c As String In {"acceptedterms", "approve", "overage", "cf_tutor_Acepta", "cf_cuotabonificada", "cf_entrada_1", "cf_bono_s4e", "cf_bono_m5e", "cf_socioim", "cf_socioit", "cf_sociois",
                    "cf_asesora_entrena_pm", "cf_Asesora_entrena_ps", "cf_Asesnutri_pm", "cf_asesnutri_ps", "cf_entrena_pm", "cf_entrena_ps", "cf_sociogm3", "cf_sociogm5", "cf_gruposem", "cf_grupotrim"}
                sql &= ", " & c & " = @" & c
                pares.AddRange(New Object() {"@" & c, uno_cero(control_de(listusu, c).Checked)})
            Next
            For Each c As String In {"ip_addr", "cf_tutor", "cf_importe_Abonado", "cf_nombre_Adicional1", "cf_dni_adicional1", "cf_nombre_Adicional2", "cf_dni_Adicional2", "cf_nombre_Adicional3", "cf_dni_adicional3", "cf_nombre_Adicional4", "cf_dni_adicional4", "id_joomla"}
                sql &= ", " & c & " = @" & c
                pares.AddRange(New Object() {"@" & c, control_de(listusu, c).Text})
            Next
            ejecutar_sql(sql & " Where ID = @id", pares.ToArray())
            If condicion = "Si" And .nom2.Text <> "---" Then
                ejecutar_sql("UPDATE usuarios SET imagen = @imagen, filename = @filename WHERE id = @id", "@imagen", imagen_Bytes(.nom2.Text), "@filename", nombre, "@id", ID)
            End If
        End With
    End Sub

    ' Datos que el usuario cambia en el kiosko (sin foto).
    Public Sub guardarlistusuarios_kiosko(ByVal ID As Integer, ByVal nombre As String, ByVal condicion As String)
        With kiosko_datos_de_usuario
            ejecutar_sql("update usuarios set nombre = @nombre, apellidos = @apellidos, dni = @dni, email = @email, direccion = @direccion, poblacion = @poblacion, telefono = @telefono, password = @password, UserFIR = @UserFIR Where ID = @id",
                "@nombre", .Nombre.Text, "@apellidos", .apellidos.Text, "@dni", .dni.Text, "@email", .email.Text, "@direccion", .direccion.Text,
                "@poblacion", .poblacion.Text, "@telefono", .Telefono.Text, "@password", .password.Text, "@UserFIR", If(.Huella_FIR, ""), "@id", ID)
        End With
    End Sub

    ' Alta de un usuario de TAG RFID activo (clase 1 persona, 2 vehiculo).
    Public Sub Guardaralta_RFID(ByVal ID As String)
        With ALTA_USU_RFID_aCT
            ejecutar_sql("INSERT INTO usuarios (id,nombre,apellidos,dni,tarjeta,DEPARTAMENTO,seccion,clase,activo,fechaalta,DF,APBDF) values(@id,@nombre,@apellidos,@dni,@tarjeta,@departamento,@seccion,@clase,'1',@fechaalta,'f','F')",
                "@id", Val(ID), "@nombre", .Nombre.Text, "@apellidos", .apellidos.Text, "@dni", .dni.Text, "@tarjeta", .tarjeta.Text,
                "@departamento", CStr(.depa.SelectedIndex), "@seccion", Split(.secc.Text, " ")(0), "@clase", If(.RadioButton2.Checked, "2", "1"), "@fechaalta", Format(Now.Date, "yyyy-MM-dd"))
        End With
        insertar_notificacion("Alta Usuario RFID - " & ID & " " & ALTA_USU_RFID_aCT.Nombre.Text, "0")
    End Sub

    ' Acceso automatico que da un curso: puerta N (az) con su calendario u horario (hz).
    Public Sub guardar_uarios_Acceso_Automatico(ByVal id_usuario As String, ByVal puerta As String, ByVal calendario_horario As String)
        Dim n As Integer = Val(puerta)
        If n < 1 Or n > 15 Then Exit Sub
        ejecutar_sql("update usuarios set az" & n & " = '1', hz" & n & " = @hz Where ID = @id", "@hz", calendario_horario, "@id", id_usuario)
    End Sub

    ' Cuentan los usuarios con ese numero de tarjeta (1 o 2) / DNI.
    Public Function ex_TAR_cli(ByVal tarjeta As String) As Integer
        Return Val(Convert.ToString(ejecutar_sql("select count(*) from usuarios where tarjeta = @t or tarjeta2 = @t", "@t", tarjeta)))
    End Function

    Public Function ex_dni_cli(ByVal dni As String) As Integer
        Return Val(Convert.ToString(ejecutar_sql("select count(*) from usuarios where dni = @dni", "@dni", dni)))
    End Function

    '###############################################
    'CURSOS Y SANCIONES
    '###############################################

    Public Sub nuevocurso_usuario()
        With Apuntar_usuario_acurso
            ejecutar_sql("INSERT INTO cursos (id_usuario,id_Curso,tipo_Curso,Fecha_desde,FECHA_HASTA,precio_curso,pagado,renovar,domiciliacion) values(@id_usuario,@id_curso,@tipo_curso,@fecha_desde,@fecha_hasta,@precio,@pagado,@renovar,@domiciliacion)",
                "@id_usuario", .cod.Text, "@id_curso", .id_Curso.Text, "@tipo_curso", .desc_curso.Text, "@fecha_desde", .fechalistados1.Text, "@fecha_hasta", .fechalistados2.Text,
                "@precio", Val(Replace(.pc1.Text, ",", ".")), "@pagado", uno_cero(.PAGADO.Checked), "@renovar", uno_cero(.RENOVAR.Checked), "@domiciliacion", uno_cero(.domiciliacion.Checked))
        End With
    End Sub

    ' Sanciones por no asistir a una reserva de maquina (tabla sanciones).
    Public Sub Añadir_sancion(ByVal id_usuario As String, ByVal nombre_usuario As String, ByVal id_reserva As String)
        ejecutar_sql("INSERT INTO sanciones (id_usuario,nombre_usuario,id_reserva,fecha) values(@id_usuario,@nombre,@id_reserva,@fecha)",
            "@id_usuario", id_usuario, "@nombre", nombre_usuario, "@id_reserva", id_reserva, "@fecha", Format(Now.Date, "yyyy-MM-dd"))
    End Sub

    Public Function ex_sancion(ByVal id_reserva As String) As Integer
        Return Val(Convert.ToString(ejecutar_sql("select count(*) from sanciones where id_reserva = @id", "@id", id_reserva)))
    End Function

    ' Numero de sanciones del usuario en el mes en curso.
    Public Function sanciones_usuario(ByVal id_usuario As String) As String
        Return Val(Convert.ToString(ejecutar_sql("select count(*) from sanciones where id_usuario = @id and year(fecha) = year(curdate()) and month(fecha) = month(curdate())", "@id", id_usuario)))
    End Function

    '###############################################
    'MAQUINAS Y RESERVAS
    '###############################################

    ' El tipo de maquina es su id (el numero delante de " - " en depsec), como lo leen las reservas.
    Public Sub nueva_maquina()
        With Alta_maquina
            ejecutar_sql("INSERT INTO maquinas (tipo_maquina,descripcion,N_maquina,usuarios) values(@tipo,@descripcion,@n_maquina,@usuarios)",
                "@tipo", CStr(Val(.depsec.Text)), "@descripcion", .descripcion.Text, "@n_maquina", .numero_maquina.Text, "@usuarios", .usuarios_limite.Text)
        End With
    End Sub

    Public Sub update_maquina()
        With Modificar_maquina
            ejecutar_sql("update maquinas set tipo_maquina = @tipo, descripcion = @descripcion, N_maquina = @n_maquina, usuarios = @usuarios Where ID = @id",
                "@tipo", CStr(Val(.depsec.Text)), "@descripcion", .descripcion.Text, "@n_maquina", .numero_maquina.Text, "@usuarios", .usuarios_limite.Text, "@id", .cod.Text)
        End With
    End Sub

    Public Sub UPDATE_asistio_reserva_maquina(ByVal id As String)
        ejecutar_sql("update reservas_maquinas set asistio = '1' Where id = @id", "@id", id)
    End Sub

    ' Reserva hecha desde Reservas_maquinas (como la del kiosko, con las personas indicadas).
    Public Sub Guardar_reserva_maquina_manual()
        With Reservas_maquinas
            ejecutar_sql("INSERT INTO reservas_maquinas (maquina,fecha,cod_cliente,nombre_cliente,apellidos_Cliente,telefono_cliente,Tipo_maquina,hora,numero_usuarios,asistio,local) values(@maquina,@fecha,@cod_cliente,@nombre_cliente,@apellidos_cliente,'',@tipo_maquina,@hora,@personas,'0',@local)",
                "@maquina", .cod.Text, "@fecha", .fecha_n_reserva.Text, "@cod_cliente", .id_usu.Text, "@nombre_cliente", .usu.Text, "@apellidos_cliente", .apell_usu.Text,
                "@tipo_maquina", Val(.tipo_maquina.Text), "@hora", .hora.Text & ":00", "@personas", Val(.Personas.Text), "@local", Nlocal.Text)
        End With
        insertar_notificacion("Reserva de maquina " & Reservas_maquinas.cod.Text & " para " & Reservas_maquinas.usu.Text, "0")
    End Sub

    '###############################################
    'CODIGOS DE ACCESO TEMPORAL Y ENTRADAS
    '###############################################

    ' Con calendarios se guarda el codigo de calendario; si no, la posicion del horario en hz1.
    Public Sub nuevotipo_codigo_acceso()
        With Alta_tipo_de_codigo_de_Acceso_temporal
            ejecutar_sql("INSERT INTO Tipos_Codigos_de_Acceso_Temporales (descripcion,precio,tipo_limite,valor_limite,valor_adicional,puerta,puerta_2,calendario_horario,Maximos_digitos_codigo,No_crear_codigo) values(@descripcion,@precio,@tipo_limite,@valor_limite,@valor_adicional,@puerta,@puerta_2,@cal,@digitos,@no_crear)",
                "@descripcion", .descripcion.Text, "@precio", Val(Replace(.Precio.Text, ",", ".")), "@tipo_limite", .tipo_limitacion.Text, "@valor_limite", .valor_limitacion.Text,
                "@valor_adicional", .valor_limitacion_Adicional.Text, "@puerta", .puerta_1.Text, "@puerta_2", If(.puerta_2.SelectedIndex > 0, .puerta_2.Text, ""),
                "@cal", If(My.Settings.Usar_calendario = "1", .cod_Calendario_az1.Text, CStr(.hz1.SelectedIndex)), "@digitos", .n_dig_cod.Text, "@no_crear", uno_cero(.CheckBox1.Checked))
        End With
    End Sub

    ' Registra un codigo con los limites del tipo cargado en Crear_codigos_de_acceso_temporal.
    Public Sub nuevo_codigo_acceso(ByVal codigo As String)
        With Crear_codigos_de_acceso_temporal
            ejecutar_sql("INSERT INTO Codigos_de_Acceso_Temporales (codigo,fecha,pases_consumidos,tipo_limite,valor_limite,valor_adicional,puerta,puerta_2,calendario_horario) values(@codigo,@fecha,0,@tipo_limite,@valor_limite,@valor_adicional,@puerta,@puerta_2,@cal)",
                "@codigo", codigo, "@fecha", Format(Now.Date, "yyyy-MM-dd"), "@tipo_limite", .tipo_limitacion.Text, "@valor_limite", .valor_limitacion.Text, "@valor_adicional", .valor_Adicional.Text,
                "@puerta", .puerta_1.Text, "@puerta_2", .puerta_2.Text, "@cal", If(My.Settings.Usar_calendario = "1", .cod_Calendario_az1.Text, CStr(.hz1.SelectedIndex)))
        End With
    End Sub

    ' Siguiente numero de entrada del evento (calendario) y su guardado.
    Public Function nuevo_num_entrada(ByVal codigo_calendario As String) As String
        Return CStr(Val(Convert.ToString(ejecutar_sql("select max(numero_ultima_entrada_evento + 0) from listado_calendarios where codigo_calendario = @cod", "@cod", codigo_calendario))) + 1)
    End Function

    Public Sub UPDATE_nume_ult_entrada(ByVal numero As String, ByVal codigo_calendario As String)
        ejecutar_sql("update listado_calendarios set numero_ultima_entrada_evento = @num Where codigo_calendario = @cod", "@num", numero, "@cod", codigo_calendario)
    End Sub

    Public Function ex_n_calendar(ByVal nombre As String) As Integer
        Return Val(Convert.ToString(ejecutar_sql("select count(*) from listado_calendarios where nombre_Calendario = @nombre", "@nombre", nombre)))
    End Function

    '###############################################
    'TERMINALES Y DEPARTAMENTOS
    '###############################################

    ' Los terminales ocupan los huecos 1-15 de confiterminales: sin codigo se toma el primero libre (sin IP),
    ' y se deja en coddepartamento para no_se_usa.
    Public Sub nuevoterminal()
        With confiterminal
            If .coddepartamento.Text = "" Then .coddepartamento.Text = Convert.ToString(ejecutar_sql("SELECT MIN(id) FROM confiterminales WHERE ip = ''"))
            ejecutar_sql("REPLACE INTO confiterminales (id,descripcion,ip,mac,tipo,puerto,RSSI,ID_T_web_lin,tarjmaspass) values(@id,@descripcion,@ip,@mac,@tipo,@puerto,@rssi,@id_web,@tarjmaspass)",
                "@id", Val(.coddepartamento.Text), "@descripcion", .descdepartamento.Text, "@ip", .TextBox1.Text, "@mac", .MAC.Text, "@tipo", CStr(.ComboBox1.SelectedIndex),
                "@puerto", .puerto.Text, "@rssi", .rssi.Text, "@id_web", .id_t_wl.Text, "@tarjmaspass", uno_cero(.CheckBox2.Checked))
        End With
        showgridterminales()
    End Sub

    Public Sub guardarterminal()
        With confiterminal
            ejecutar_sql("update confiterminales set descripcion = @descripcion, ip = @ip, mac = @mac, tipo = @tipo, puerto = @puerto, RSSI = @rssi, ID_T_web_lin = @id_web, tarjmaspass = @tarjmaspass Where id = @id",
                "@descripcion", .descdepartamenton.Text, "@ip", .TextBox2.Text, "@mac", .MAC_m.Text, "@tipo", CStr(.ComboBox2.SelectedIndex), "@puerto", .puerto_m.Text,
                "@rssi", .rssi_m.Text, "@id_web", .id_t_wl_n.Text, "@tarjmaspass", uno_cero(.CheckBox3.Checked), "@id", .coddepartamenton.Text)
        End With
        showgridterminales()
    End Sub

    Public Sub nuevodepartamento()
        ejecutar_sql("INSERT INTO departamentos (descripcion) values(@descripcion)", "@descripcion", departamentos.descdepartamento.Text)
        showgriddepartamentos()
        llenardepartamentos()
    End Sub

    Public Sub guardardepartamento()
        ejecutar_sql("update departamentos set descripcion = @descripcion Where ID = @id", "@descripcion", departamentos.descdepartamenton.Text, "@id", departamentos.coddepartamenton.Text)
        showgriddepartamentos()
        llenardepartamentos()
        departamentos.guardep.Enabled = False
    End Sub

    ' La seccion guarda el ID de su departamento (el numero delante de " - " en la lista).
    Public Sub nuevaseccion()
        ejecutar_sql("INSERT INTO secciones (seccion,ndepartamento) values(@seccion,@dep)", "@seccion", secciones.descseccion.Text, "@dep", CStr(Val(secciones.depsec.Text)))
        showgridsecciones()
    End Sub

    Public Sub guardarseccion()
        ejecutar_sql("update secciones set seccion = @seccion, ndepartamento = @dep Where id = @id", "@seccion", secciones.descseccionn.Text, "@dep", CStr(Val(secciones.depsecn.Text)), "@id", secciones.codseccionn.Text)
        showgridsecciones()
        secciones.guarsec.Enabled = False
    End Sub

    '###############################################
    'DISEÑO DE TARJETA DE USUARIO (D_TAR2, dise_tarj2)
    '###############################################

    ' Columnas de D_TAR2 y sus valores en My.Settings (los que lee dise_tarj2 al cargar un diseño).
    Private Function campos_d_tar2(ByVal cmd As List(Of Object)) As List(Of String)
        Dim cols As New List(Of String)
        For Each c As String In {"nom", "apell", "id_cli", "n_soc", "f_alta", "email", "tele", "t_cli", "empre", "esta", "c_b_ns", "foto"}
            Dim ajustes As New List(Of String)(New String() {"visi_" & c, c & "_x", c & "_y"})
            If c <> "c_b_ns" And c <> "foto" Then ajustes.AddRange(New String() {"t_fuen_" & c, "tama_fuen_" & c})
            For Each a As String In ajustes
                cols.Add(a)
                cmd.AddRange(New Object() {"@" & a, If(a.StartsWith("visi_"), uno_cero(CBool(My.Settings.Item(a))), If(a.StartsWith("tama_"), CStr(Val(My.Settings.Item(a))), CStr(My.Settings.Item(a))))})
            Next
        Next
        Return cols
    End Function

    Public Sub nuevODISENO2()
        Dim pares As New List(Of Object)(New Object() {"@nombre", dise_tarj2.N_N_DISE.Text, "@filename", dise_tarj2.nom2.Text,
            "@imagen", If(dise_tarj2.nom2.Text = "---", DBNull.Value, CObj(imagen_Bytes(dise_tarj2.nom2.Text)))})
        Dim cols As List(Of String) = campos_d_tar2(pares)
        ejecutar_sql("INSERT INTO D_TAR2 (nombre,filename,imagen," & String.Join(",", cols) & ") values(@nombre,@filename,@imagen,@" & String.Join(",@", cols) & ")", pares.ToArray())
        MsgBox("Guardado diseño: " & dise_tarj2.N_N_DISE.Text)
        insertar_notificacion("Guarda Diseño - Diseño Guardado. " & dise_tarj2.N_N_DISE.Text, "0")
    End Sub

    ' Como guardardiseno: guarda la posicion, fuente y visibilidad actuales sobre el diseño ID.
    Public Sub guardardiseno2(ByVal ID As String)
        Dim pares As New List(Of Object)(New Object() {"@id", ID})
        Dim sets As New List(Of String)
        For Each c As String In campos_d_tar2(pares)
            sets.Add(c & " = @" & c)
        Next
        ejecutar_sql("update D_TAR2 set " & String.Join(", ", sets) & " Where ID = @id", pares.ToArray())
        MsgBox("Cambios Guardados")
        insertar_notificacion("Guardar Diseño - Diseño Guardado. ", "0")
    End Sub

    ' Como llenardiseños, para la lista de dise_tarj2 (la posicion es el ID del diseño).
    Public Sub llenardiseños2()
        dise_tarj2.disenos.Items.Clear()
        dise_tarj2.disenos.Items.Add("Escoja Diseño")
        dise_tarj2.disenos.SelectedIndex = 0
        Dim tabla As New DataTable
        Dim adaptador As New MySqlDataAdapter("SELECT id, nombre FROM D_TAR2", CType(dbCon.Clone(), MySqlConnection))
        Try
            adaptador.Fill(tabla)
        Catch ex As Exception
            insertar_notificacion("Llenar Diseños -  " & ex.Message, "0")
        End Try
        For Each fila As DataRow In tabla.Rows
            dise_tarj2.disenos.Items.Add(fila("id") & " - " & CStr(fila("nombre")))
        Next
    End Sub

    '###############################################
    'TPV
    '###############################################

    ' Indicadores de modo domiciliacion (md) o pago (mp) en la ventana principal y en el TPV, como en opciones.
    Public Sub modo_domiciliacion(ByVal domiciliacion As Boolean)
        md.Visible = domiciliacion
        mp.Visible = Not domiciliacion
        tpv.md.Visible = domiciliacion
        tpv.mp.Visible = Not domiciliacion
    End Sub

End Class
