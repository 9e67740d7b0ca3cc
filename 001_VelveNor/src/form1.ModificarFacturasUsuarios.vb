Imports System.Drawing.Image
Imports System.Net.Mail

Imports System.Net.Sockets
Imports System.Object

Imports MySql.Data.MySqlClient

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    Public Sub Modificar_Factura(ByVal ID As String)
        Dim fecha As String = Format(Now.Date, "yyyy/MM/dd")
        Dim n As String = "Facturas"
        Dim hora As String = Now.Hour.ToString
        Dim minuto As String = Now.Minute.ToString
        Dim segundo As String = Now.Second.ToString
        If Len(hora) = 1 Then hora = "0" & hora
        If Len(minuto) = 1 Then minuto = "0" & minuto
        If Len(segundo) = 1 Then segundo = "0" & segundo
        Dim HORAS As String = hora & ":" & minuto & ":" & segundo

        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim ticket As String
        Select Case crear_factura.tipo.Text
            Case "N"
                ticket = tpv.Nticket.Text
                sql = "Update " & n & " set dni_Cliente = @dni,estado ='Abierta' ,comedor = @comedor,sala = @sala,ticket = @ticket,local=@local,tpv=@tpv,sesion=@sesion,vendedor =@vendedor,cliente =@cliente,fecha='" & fecha & "',hora='" & HORAS & "',base_imponible=@base_imponible,importe_iva=@importe_iva,importe=@importe,serie=@serie,n_cliente=@n_cliente,n_vendedor=@n_vendedor where n_factura = @n_factura"

            Case "R"
                ticket = ultitick.id_t.Text
                sql = "Update " & n & " set dni_cliente =@dni,estado ='Abierta' ,comedor = @comedor,sala = @sala,ticket = @ticket,local=@local,tpv=@tpv,sesion=@sesion,vendedor =@vendedor,cliente =@cliente,fecha='" & fecha & "',hora='" & HORAS & "',base_imponible=@base_imponible,importe_iva=@importe_iva,importe=@importe,serie=@serie,n_cliente=@n_cliente,n_vendedor=@n_vendedor where n_factura = @n_factura"
        End Select


        cm = New MySqlCommand
        cm.CommandText = sql
        cm.CommandType = CommandType.Text
        cm.Connection = dbCon
        cm.Parameters.AddWithValue("@dni", crear_factura.DNI_CLI.Text)
        cm.Parameters.AddWithValue("@comedor", crear_factura.comedor.Text)
        cm.Parameters.AddWithValue("@sala", crear_factura.sala.Text)
        cm.Parameters.AddWithValue("@ticket", ticket)
        cm.Parameters.AddWithValue("@local", tpv.Nlocal.Text)
        cm.Parameters.AddWithValue("@tpv", tpv.Ntpv.Text)
        cm.Parameters.AddWithValue("@sesion", tpv.Nsesion.Text)
        cm.Parameters.AddWithValue("@vendedor", tpv.Nvend.Text)
        cm.Parameters.AddWithValue("@cliente", crear_factura.N_CLI.Text & " " & crear_factura.APE_CLI.Text)
        cm.Parameters.AddWithValue("@base_imponible", crear_factura.base_i.Text)
        cm.Parameters.AddWithValue("@importe_iva", crear_factura.imp_iva.Text)
        cm.Parameters.AddWithValue("@importe", crear_factura.total.Text)
        cm.Parameters.AddWithValue("@serie", crear_factura.serie_f.Text)
        cm.Parameters.AddWithValue("@n_cliente", crear_factura.ID_CLI.Text)
        cm.Parameters.AddWithValue("@n_vendedor", tpv.codcam.Text)
        cm.Parameters.AddWithValue("@n_factura", crear_factura.n_fact.Text)
        cm.ExecuteNonQuery()
        dbCon.Close()
    End Sub

    Public Sub Modificar_F_pago_Factura(ByVal ID As String, ByVal forma_pago As String)

        Dim n As String = "Facturas"
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        sql = "Update " & n & " set F_Pago = @forma_pago where n_factura = @n_factura"

        cm = New MySqlCommand
        cm.CommandText = sql
        cm.CommandType = CommandType.Text
        cm.Connection = dbCon
        cm.Parameters.AddWithValue("@forma_pago", forma_pago)
        cm.Parameters.AddWithValue("@n_factura", ID)
        cm.ExecuteNonQuery()
        dbCon.Close()
    End Sub
    Public Sub anular_Factura(ByVal ID As String)
        Dim fecha As String = Format(Now.Date, "yyyy/MM/dd")
        Dim n As String = "Facturas"
        Dim hora As String = Now.Hour.ToString
        Dim minuto As String = Now.Minute.ToString
        Dim segundo As String = Now.Second.ToString
        If Len(hora) = 1 Then hora = "0" & hora
        If Len(minuto) = 1 Then minuto = "0" & minuto
        If Len(segundo) = 1 Then segundo = "0" & segundo
        Dim HORAS As String = hora & ":" & minuto & ":" & segundo

        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        sql = "Update " & n & " set anulado ='1' where n_factura = @n_factura"


        cm = New MySqlCommand
        cm.CommandText = sql
        cm.CommandType = CommandType.Text
        cm.Connection = dbCon
        cm.Parameters.AddWithValue("@n_factura", ID)
        cm.ExecuteNonQuery()
        dbCon.Close()

    End Sub

    Public Sub Modificar_usuarios(ByVal ID As Integer, ByVal nombre As String, ByVal condicion As String)

        If Not dbCon Is Nothing Then dbCon.Close()

        dbCon.Open()

        Dim activo As String

        If listclie.CheckBox1.Checked Then
            activo = "1"
        Else
            activo = "0"
        End If

        sql = "update usuarios set dni =@dni, direccion = @direccion, N_CUENTA = @n_cuenta, nombre= @nombre, apellidos = @apellidos, telefono = @telefono, email = @email, tipo_cliente = '" & listclie.Tcli.SelectedIndex & "', password = @password, tarjeta = @tarjeta, activo = '" & activo & "' Where ID = '" & ID & "'"

        cm = New MySqlCommand
        cm.CommandText = sql
        cm.CommandType = CommandType.Text
        cm.Connection = dbCon
        cm.Parameters.AddWithValue("@dni", listclie.DNI.Text)
        cm.Parameters.AddWithValue("@direccion", listclie.direccion.Text)
        cm.Parameters.AddWithValue("@n_cuenta", listclie.NCUENTA.Text)
        cm.Parameters.AddWithValue("@nombre", listclie.nombre.Text)
        cm.Parameters.AddWithValue("@apellidos", listclie.apellidos.Text)
        cm.Parameters.AddWithValue("@telefono", listclie.telefono.Text)
        cm.Parameters.AddWithValue("@email", listclie.email.Text)
        cm.Parameters.AddWithValue("@password", listclie.pw1.Text)
        cm.Parameters.AddWithValue("@tarjeta", listclie.ntarjeta.Text)
        cm.ExecuteNonQuery()

        Select Case condicion
            Case "No"
                dbCon.Close()
                Exit Sub
        End Select

        imagen_red = listclie.imagenred.Image

        Dim action As String

        Dim saludo As String
        saludo = listclie.nom2.Text
        Select Case saludo
            Case "---"
                dbCon.Close()
                Exit Sub
            Case Else
                imagenByte = imagen_Bytes(saludo)
                action = UpdateBD("UPDATE usuarios SET imagen = ?archivo WHERE id='" & ID & "'", imagenByte)
                Select Case action
                    Case "1"
                        MsgBox("Archivo guardado")
                        insertar_notificacion("Modificar Usuarios - Guardar imagen. ", "0")
                    Case Else
                        MsgBox("Archivo no se guardó")
                        insertar_notificacion("Modificar Usuarios - Error al guardar imagen.", "0")
                End Select

                dbCon.Close()
        End Select

    End Sub

    Public Sub Modificar_usuariosTPV(ByVal ID As Integer, ByVal nombre As String, ByVal condicion As String)
        If Not dbCon Is Nothing Then dbCon.Close()

        dbCon.Open()

        Dim activo As String

        If moddatoclitpv.CheckBox1.Checked Then
            activo = "1"
        Else
            activo = "0"
        End If

        sql = "update usuarios set direccion = @direccion,n_cuenta = @n_cuenta, dni =@dni,nombre= @nombre, apellidos = @apellidos, telefono = @telefono, email = @email, tipo_cliente = '" & moddatoclitpv.Tcli.SelectedIndex & "', password = @password, tarjeta = @tarjeta, activo = '" & activo & "' Where ID = '" & ID & "'"

        cm = New MySqlCommand
        cm.CommandText = sql
        cm.CommandType = CommandType.Text
        cm.Connection = dbCon
        cm.Parameters.AddWithValue("@direccion", moddatoclitpv.direccion.Text)
        cm.Parameters.AddWithValue("@n_cuenta", moddatoclitpv.NCUENTA.Text)
        cm.Parameters.AddWithValue("@dni", moddatoclitpv.DNI.Text)
        cm.Parameters.AddWithValue("@nombre", moddatoclitpv.nombre.Text)
        cm.Parameters.AddWithValue("@apellidos", moddatoclitpv.apellidos.Text)
        cm.Parameters.AddWithValue("@telefono", moddatoclitpv.telefono.Text)
        cm.Parameters.AddWithValue("@email", moddatoclitpv.email.Text)
        cm.Parameters.AddWithValue("@password", moddatoclitpv.pw1.Text)
        cm.Parameters.AddWithValue("@tarjeta", moddatoclitpv.ntarjeta.Text)
        cm.ExecuteNonQuery()

        Select Case condicion
            Case "No"
                dbCon.Close()
                Exit Sub
        End Select

        imagen_red = moddatoclitpv.imagenred.Image

        Dim action As String

        Dim saludo As String
        saludo = moddatoclitpv.nom2.Text
        Select Case saludo
            Case "---"
                dbCon.Close()
                Exit Sub
            Case Else
                imagenByte = imagen_Bytes(saludo)
                action = UpdateBD("UPDATE usuarios SET imagen = ?archivo WHERE id='" & ID & "'", imagenByte)
                Select Case action
                    Case "1"
                        MsgBox("Archivo guardado")
                        insertar_notificacion("Modificar Usuario TPV - Archivo de imagen guardado", "0")

                    Case Else
                        MsgBox("Archivo no se guardó")
                        insertar_notificacion("Modificar Usuario TPV - Error al guardar imagen. ", "0")

                End Select
                dbCon.Close()
        End Select

    End Sub


End Class
