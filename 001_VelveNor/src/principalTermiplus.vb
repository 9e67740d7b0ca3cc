' Merges tickets kept in temporary tables on a second server into the main ticket tables when the
' connection state switches to the main server. Changing conn.Text updates the status label, and
' on "1" it runs actualizar_cambios_ser. That routine reads tickets_temp and l_tickets_temp from
' the second server over dbCon4 and dbCon5, and writes tickets and L_tickets over dbCon2 and
' dbCon3. It gives the merged tickets new consecutive numbers and clears the temporary tables
' afterwards. Every connection lives on form1, and so do the server fields and the error and
' notification helpers.
Imports MySql.Data.MySqlClient

Public Class principalTermiplus
   Public id_usuario As String
   Public usuario As String
   Public es_admin As String
   Public pass_usu As String

   Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
      ' Opens the login form modally, so this form waits until it closes.
      termi_login.ShowDialog()

   End Sub

   Private Sub conn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles conn.Click

   End Sub

   Sub actualizar_cambios_ser()
      'FUNCION PARA ACTUALIZAR LAS MESAS EN CASO DE ESTAR DESCONECTADO
      Dim noerror As Boolean = True
      Dim sql As String
      Dim cmd As MySqlCommand
      Dim reader As IDataReader
      Dim reader2 As IDataReader

      Dim numero_sesion As String
      Dim numero_copia As String
      Dim actualizada As Boolean = False
      Dim copiados As New List(Of String)
      Dim copiado As Boolean

      ' With both server fields equal, the second server is the main one and there is nothing to
      ' merge. An empty second server means none is configured.
      If form1.server.Text = form1.server2.Text Then
         Exit Sub

      ElseIf form1.server2.Text = "" Then
         Exit Sub
      Else
         Dim cadena_conexion As String
         Try
            ' The connection string comes from form1's second-server fields and this form's bd
            ' field, so both must be filled before a merge.
            cadena_conexion = "server=" & form1.server2.Text & ";port=" & form1.port_bd2.Text & ";uid=root;password=" & form1.password2.Text & ";database=" & bd.Text

            ' Two connections to the same backup are needed because the ticket reader keeps dbCon4
            ' busy while each ticket's lines are read over dbCon5.
            form1.dbCon4 = New MySqlConnection(cadena_conexion)
            form1.dbCon5 = New MySqlConnection(cadena_conexion)


            ' dbCon5 opens first, so if dbCon4 then fails the catch must close dbCon5 before
            ' leaving.
            form1.dbCon5.Open()
            form1.dbCon4.Open()

         Catch myerror As MySqlException
            form1.insertar_notificacion("Actualizar Cambios Servidor - Error " & myerror.Message, "0")
            MsgBox(myerror.Message)
            form1.gestion_de_error(myerror.Message)
            noerror = False
            If form1.dbCon5 IsNot Nothing Then
               form1.dbCon5.Close()
            End If
            Exit Sub
         End Try
      End If

      cmd = New MySqlCommand
      Dim cmd1 As New MySqlCommand

      cmd.Connection = form1.dbCon4
      cmd.CommandText = "SELECT * FROM tickets_temp"
      cmd.CommandType = CommandType.Text

      ' Closing first lets Open reuse dbCon2's existing connection string without failing on an
      ' already-open connection.
      If form1.dbCon2 IsNot Nothing Then
         form1.dbCon2.Close()
      End If
      form1.dbCon2.Open()

      Try
         reader = cmd.ExecuteReader
      Catch myerror As MySqlException
         form1.insertar_notificacion("Actualizar Cambios Servidor - Error " & myerror.Message, "0")
         MsgBox(myerror.Message)
         form1.gestion_de_error(myerror.Message)
         ' A failed read of tickets_temp ends the merge with nothing written, so all three open
         ' connections are closed here.
         form1.dbCon4.Close()
         form1.dbCon2.Close()
         form1.dbCon5.Close()
         Exit Sub
      End Try

      ' The value ultticket returns is used as-is for the first merged ticket, and every merged
      ' ticket goes into the single session ultsesion returns.
      Dim numero_ticket As String = form1.ultticket()
      numero_sesion = form1.ultsesion()

      While reader.Read

         numero_copia = reader("n_Ticket")
         ' copiado starts True for each ticket and turns False on any failure in its header
         ' insert, line read or line inserts.
         copiado = True
         Dim fecha_ticket As String = Format(reader("fecha"), "yyyy/MM/dd")

         ' importe_devuelto is always written as '0', whatever the backup row holds.
         sql = "INSERT INTO tickets (N_ticket,local,tpv,sesion,vendedor,cliente,f_pago,fecha,hora,importe_entregado_fp1,importe_entregado_fp2,importe_devuelto,importe_total,tipo,comedor,mesa) values( @N_ticket,@local,@tpv,@sesion,@vendedor,@cliente,@f_pago,@fecha,@hora,@importe_entregado_fp1,@importe_entregado_fp2,'0',@importe_total,@tipo,@comedor,@mesa)"
         cmd1 = New MySqlCommand
         cmd1.CommandText = sql
         cmd1.CommandType = CommandType.Text
         cmd1.Connection = form1.dbCon2
         ' The main server gets numero_ticket as the ticket number, not the backup number.
         ' numero_copia keeps the backup number only to find this ticket's lines, and the lines get
         ' the same numero_ticket so they stay tied to the new ticket.
         cmd1.Parameters.AddWithValue("@N_ticket", numero_ticket & "")
         cmd1.Parameters.AddWithValue("@local", reader("local"))
         cmd1.Parameters.AddWithValue("@tpv", reader("tpv"))
         cmd1.Parameters.AddWithValue("@sesion", numero_sesion & "")
         cmd1.Parameters.AddWithValue("@vendedor", reader("vendedor"))
         cmd1.Parameters.AddWithValue("@cliente", reader("cliente"))
         cmd1.Parameters.AddWithValue("@f_pago", reader("f_pago"))
         cmd1.Parameters.AddWithValue("@fecha", fecha_ticket)
         cmd1.Parameters.AddWithValue("@hora", reader("hora"))
         cmd1.Parameters.AddWithValue("@importe_entregado_fp1", reader("importe_entregado_fp1"))
         cmd1.Parameters.AddWithValue("@importe_entregado_fp2", reader("importe_entregado_fp2"))
         cmd1.Parameters.AddWithValue("@importe_total", reader("importe_total"))
         cmd1.Parameters.AddWithValue("@tipo", reader("tipo"))
         cmd1.Parameters.AddWithValue("@comedor", reader("comedor"))
         cmd1.Parameters.AddWithValue("@mesa", reader("mesa"))
         ' A failed header insert does not stop the loop, so this ticket's lines are still read
         ' and inserted under the same number.
         Try
            cmd1.ExecuteNonQuery()
            actualizada = True
         Catch myerror As MySqlException
            form1.insertar_notificacion("Actualizar Cambios Servidor - Error " & myerror.ToString, "0")
            MsgBox(myerror.Message)
            form1.gestion_de_error(myerror.Message)
            actualizada = False
            noerror = False
            copiado = False
         End Try

         cmd = New MySqlCommand
         cmd1 = New MySqlCommand
         cmd.Connection = form1.dbCon5
         cmd.CommandText = "SELECT * FROM l_tickets_temp where N_ticket = @N_ticket;"
         cmd.CommandType = CommandType.Text
         cmd.Parameters.AddWithValue("@N_ticket", numero_copia)

         ' dbCon3 is reopened for every ticket, so each ticket's line inserts start on a fresh
         ' connection.
         If form1.dbCon3 IsNot Nothing Then
            form1.dbCon3.Close()
         End If
         form1.dbCon3.Open()

         ' Reset so that a failed ExecuteReader leaves Nothing and the line loop is skipped,
         ' rather than reusing the previous ticket's reader.
         reader2 = Nothing
         Try
            reader2 = cmd.ExecuteReader
            actualizada = True
         Catch myerror As MySqlException
            form1.insertar_notificacion("Actualizar Cambios Servidor - Error " & myerror.Message, "0")
            MsgBox(myerror.Message)
            form1.gestion_de_error(myerror.Message)
            actualizada = False
            noerror = False
            copiado = False
         End Try
         While reader2 IsNot Nothing AndAlso reader2.Read
            Dim fecha_linea As String = Format(reader2("fecha"), "yyyy/MM/dd")

            'insert linea de ticket con cunato servidor, y mysql local (terminal que este conectandose) 

            sql = "INSERT INTO L_tickets (N_ticket,cod_art,desc_Art,num_Art,Cod_cliente,Nombre_cliente,fecha,hora,Cod_Camarero,Nombre_camarero,tarifa,precio_SIVA,precio_CIVA,dto,TOTAL_IMPORTE_SDTO,TOTAL_IMPORTE) values( @N_ticket,@cod_art,@desc_Art,@num_Art,@Cod_cliente,@Nombre_cliente,@fecha,@hora,@Cod_Camarero,@Nombre_camarero,@tarifa,'0',@precio_CIVA,'0','0',@TOTAL_IMPORTE )"
            cmd1 = New MySqlCommand
            cmd1.CommandText = sql
            cmd1.CommandType = CommandType.Text
            cmd1.Connection = form1.dbCon3
            cmd1.Parameters.AddWithValue("@N_ticket", numero_ticket & "")
            cmd1.Parameters.AddWithValue("@cod_art", reader2("cod_Art"))
            cmd1.Parameters.AddWithValue("@desc_Art", reader2("desc_Art"))
            cmd1.Parameters.AddWithValue("@num_Art", reader2("num_art"))
            cmd1.Parameters.AddWithValue("@Cod_cliente", reader2("cod_cliente"))
            cmd1.Parameters.AddWithValue("@Nombre_cliente", reader2("nombre_cliente"))
            cmd1.Parameters.AddWithValue("@fecha", fecha_linea)
            cmd1.Parameters.AddWithValue("@hora", reader2("hora"))
            cmd1.Parameters.AddWithValue("@Cod_Camarero", reader2("cod_camarero"))
            cmd1.Parameters.AddWithValue("@Nombre_camarero", reader2("nombre_camarero"))
            cmd1.Parameters.AddWithValue("@tarifa", reader2("tarifa"))
            cmd1.Parameters.AddWithValue("@precio_CIVA", reader2("precio_sIva"))
            cmd1.Parameters.AddWithValue("@TOTAL_IMPORTE", reader2("total_importe"))
            Try
               cmd1.ExecuteNonQuery()
               actualizada = True
            Catch myerror As MySqlException
               form1.insertar_notificacion("Actualizar Cambios servidor - Error " & myerror.Message, "0")
               MsgBox(myerror.Message)
               form1.gestion_de_error(myerror.Message)
               actualizada = False
               noerror = False
               copiado = False
            End Try
         End While
         ' reader2 must be closed before the next ticket, because dbCon5 can hold only one open
         ' reader.
         If reader2 IsNot Nothing Then
            reader2.Close()
         End If
         ' Only tickets whose header, line read and every line insert succeeded are listed for
         ' removal from the backup.
         If copiado Then copiados.Add(numero_copia)
         ' Val turns the text number into a numeric value and the assignment turns it back to
         ' text, so "57" becomes "58". A non-numeric value gives 0, so the next ticket is "1".
         numero_ticket = Val(numero_ticket) + 1
      End While
      reader.Close()
      ' actualizada is overwritten by every insert and read; noerror stays False once any fails. An
      ' empty tickets_temp leaves it False, and the truncates are skipped. After a failure only the
      ' tickets copied whole leave the backup, so they are not copied twice on the next merge.
      If actualizada = False Or noerror = False Then
         For Each n As String In copiados
            ' One command deletes a ticket's lines and then its header, matched on the backup
            ' number, not the new number.
            cmd1 = New MySqlCommand("DELETE FROM l_tickets_temp WHERE N_ticket = @n; DELETE FROM tickets_temp WHERE n_Ticket = @n;", form1.dbCon4)
            cmd1.Parameters.AddWithValue("@n", n)
            Try
               cmd1.ExecuteNonQuery()
            Catch myerror As MySqlException
               ' A failed delete is only reported, so that ticket stays in the backup and will be
               ' copied again on the next merge.
               form1.gestion_de_error(myerror.Message)
            End Try
         Next
      Else
         ' The truncates run only when every step succeeded, the lines table first and then the
         ' headers.
         sql = "truncate table l_tickets_temp"
         cmd1 = New MySqlCommand
         cmd1.CommandText = sql
         cmd1.CommandType = CommandType.Text
         cmd1.Connection = form1.dbCon4
         Try
            cmd1.ExecuteNonQuery()
         Catch myerror As MySqlException
            form1.gestion_de_error(myerror.Message)
         End Try

         sql = "truncate table tickets_temp"
         cmd1 = New MySqlCommand
         cmd1.CommandText = sql
         cmd1.CommandType = CommandType.Text
         cmd1.Connection = form1.dbCon4
         Try
            cmd1.ExecuteNonQuery()
         Catch myerror As MySqlException
            form1.gestion_de_error(myerror.Message)
         End Try
      End If

      ' All four connections are closed whichever branch ran. dbCon3 is only opened inside the
      ' loop.
      form1.dbCon4.Close()
      form1.dbCon2.Close()
      form1.dbCon5.Close()
      form1.dbCon3.Close()

   End Sub

   Private Sub conn_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles conn.TextChanged
      ' Only "1", "2" and "3" change the label. Any other text leaves it as it was.
      Select Case conn.Text
         Case "1"
            serv_num.Text = "Servidor Principal"
            serv_num.ForeColor = Color.Green
            ' The merge runs before the change is logged, so its own error notifications appear
            ' first.
            Call actualizar_cambios_ser()
            form1.insertar_notificacion("Cambio de Conexion - Conexion Actual '1'", "0")
         Case "2"
            serv_num.Text = "Servidor Local"
            serv_num.ForeColor = Color.Yellow
            form1.insertar_notificacion("Cambio de conexion - Conexion Actual '2'", "0")
         Case "3"
            serv_num.Text = "Sin Servidor"
            serv_num.ForeColor = Color.Red
            form1.insertar_notificacion("Cambio de conexion - Conexion Actual '3'", "0")
      End Select

   End Sub

   Private Sub principalTermiplus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
   End Sub
End Class
