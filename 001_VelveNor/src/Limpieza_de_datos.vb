' Gives a maintenance form where each button, after a Yes/No confirmation, permanently empties one
' group of MySQL tables with TRUNCATE TABLE. Every handler follows the same path. It rebuilds the
' connection strings from the current text of the form1 controls, opens fresh connections and runs
' the statements on dbCon2. Then it closes the connections in Finally, shows its own label lN and
' calls form1.insertar_notificacion with a fixed message. The connection, command and SQL fields
' are shared by all handlers and overwritten on each click, so no handler depends on state left by
' another.
Imports MySql.Data.MySqlClient
Public Class Limpieza_de_datos
    ''' <summary>
    ''' The strings are rebuilt at the start of every confirmed click, so edits made in form1's
    ''' server, port, password or database boxes take effect on the next button press without
    ''' reopening this form.
    ''' </summary>
    Dim constr, constr2, constr3, nombreimagen As String
    ''' <summary>
    ''' These instances are replaced by New MySqlConnection in each handler before they are opened,
    ''' so the objects created here are never the ones used for a command.
    ''' </summary>
    Dim dbCon As New MySqlConnection
    Dim dbCon2 As New MySqlConnection
    Dim dbCon3 As New MySqlConnection
    Dim imagen() As Byte
    Dim imagenByte() As Byte
    Dim ms
    Dim pathTemporal, sql, sql4 As String
    ''' <summary>
    ''' A new command object is assigned for each statement, so one statement's text or settings
    ''' never carry over into the next.
    ''' </summary>
    Dim cm As MySqlCommand

    ''' <summary>
    ''' Hide keeps this form instance and its fields alive, so any lN labels already shown stay
    ''' visible if the same instance is shown again.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Clears all ticket data by truncating five tables in sequence on a single connection.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Only Yes continues; No or closing the dialog falls through to the empty Else and nothing
        ' is touched.
        If MessageBox.Show("¿Desea eliminar TODOS los datos de Tickets ? ", "GarriNo PRO 2  - Eliminacion de Datos", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            ' Example: server "srv", port "3306", password "pw", database "tpv" gives
            ' "server=srv;port=3306;uid=root;password=pw;database=tpv". The values are joined in
            ' exactly as typed, and the user is always root.
            constr = "server=" & form1.server.Text & ";port=" & form1.port_bd.Text & ";uid=root;password=" & form1.password.Text & ";database=" & form1.nbd.Text
            ' Unlike constr, this string has no port key, so the connector's default port applies
            ' when it is used.
            constr2 = "server=" & form1.server2.Text & ";uid=root;password=" & form1.password2.Text & ";database=" & form1.nbd.Text
            constr3 = "server=" & form1.server2.Text & ";uid=root;password=" & form1.password2.Text & ";database=" & form1.nbd.Text

            dbCon = New MySqlConnection(constr)
            ' dbCon2 is built from constr, not constr2, so every TRUNCATE below goes to the
            ' server, port and password entered in form1's first set of fields.
            dbCon2 = New MySqlConnection(constr)
            dbCon3 = New MySqlConnection(constr3)
            ' Open and ExecuteNonQuery run inside Try/Finally, so both connections are closed. Any
            ' exception still leaves the handler with the label hidden and no notification recorded.
            Try
            ' dbCon is opened before dbCon2. If it fails, dbCon2 is never opened, and calling
            ' Close in Finally on a connection that was never opened does not throw.
            dbCon.Open()
            dbCon2.Open()

            ' MySQL commits each TRUNCATE at once and it cannot be rolled back. If a later
            ' statement fails, the tables already emptied stay empty. Pressing the button again is
            ' harmless, because truncating an empty table succeeds.
            sql = "Truncate Table tickets_apar"
            cm = New MySqlCommand
            cm.CommandText = sql
            cm.CommandType = CommandType.Text
            cm.Connection = dbCon2
            cm.ExecuteNonQuery()

            sql = "Truncate Table L_tickets_apar"
            cm = New MySqlCommand
            cm.CommandText = sql
            cm.CommandType = CommandType.Text
            cm.Connection = dbCon2
            cm.ExecuteNonQuery()

            ' MySQL refuses to TRUNCATE a table that another table references through a foreign
            ' key while foreign key checks are on. With such constraints, this statement throws
            ' and tickets_temp and L_tickets are left untouched.
            sql = "Truncate Table tickets"
            cm = New MySqlCommand
            cm.CommandText = sql
            cm.CommandType = CommandType.Text
            cm.Connection = dbCon2
            cm.ExecuteNonQuery()

            sql = "Truncate Table tickets_temp"
            cm = New MySqlCommand
            cm.CommandText = sql
            cm.CommandType = CommandType.Text
            cm.Connection = dbCon2
            cm.ExecuteNonQuery()

            sql = "Truncate Table L_tickets"
            cm = New MySqlCommand
            cm.CommandText = sql
            cm.CommandType = CommandType.Text
            cm.Connection = dbCon2
            cm.ExecuteNonQuery()

            Finally
            dbCon.Close()
            dbCon2.Close()
            End Try
            ' These two lines sit after End Try, so they are reached only when all five truncates
            ' succeeded.
            l1.Visible = True
            ' The notification is written after both connections are closed, so any database work
            ' inside insertar_notificacion uses its own connection.
            form1.insertar_notificacion("Limpiada y vaciada tabla Tickets", "0")
        Else
        End If
    End Sub

    ''' <summary>
    ''' Empties only the arqueos table, following the same confirm, connect, truncate and close
    ''' sequence as the ticket button.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If MessageBox.Show("¿Desea eliminar TODOS los datos de Arqueos ? ", "GarriNo PRO 2  - Eliminacion de Datos", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            constr = "server=" & form1.server.Text & ";port=" & form1.port_bd.Text & ";uid=root;password=" & form1.password.Text & ";database=" & form1.nbd.Text
            constr2 = "server=" & form1.server2.Text & ";uid=root;password=" & form1.password2.Text & ";database=" & form1.nbd.Text
            constr3 = "server=" & form1.server2.Text & ";uid=root;password=" & form1.password2.Text & ";database=" & form1.nbd.Text

            dbCon = New MySqlConnection(constr)
            dbCon2 = New MySqlConnection(constr)
            dbCon3 = New MySqlConnection(constr3)
            Try
            dbCon.Open()
            dbCon2.Open()

            ' Besides deleting rows, TRUNCATE resets the table's AUTO_INCREMENT counter, so new
            ' arqueos rows are numbered from the start again.
            sql = "Truncate Table arqueos"
            cm = New MySqlCommand
            cm.CommandText = sql
            cm.CommandType = CommandType.Text
            cm.Connection = dbCon2
            cm.ExecuteNonQuery()

            Finally
            dbCon.Close()
            dbCon2.Close()
            End Try
            l2.Visible = True
            form1.insertar_notificacion("Limpiada y vaciada tabla Arqueos", "0")
        Else
        End If

    End Sub

    ''' <summary>
    ''' Empties the usuarios table and then removes a file under form1.rut_serv, in that order.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If MessageBox.Show("¿Desea eliminar TODOS los datos de usuarios ? ", "GarriNo PRO 2  - Eliminacion de Datos", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            constr = "server=" & form1.server.Text & ";port=" & form1.port_bd.Text & ";uid=root;password=" & form1.password.Text & ";database=" & form1.nbd.Text
            constr2 = "server=" & form1.server2.Text & ";uid=root;password=" & form1.password2.Text & ";database=" & form1.nbd.Text
            constr3 = "server=" & form1.server2.Text & ";uid=root;password=" & form1.password2.Text & ";database=" & form1.nbd.Text

            dbCon = New MySqlConnection(constr)
            dbCon2 = New MySqlConnection(constr)
            dbCon3 = New MySqlConnection(constr3)
            Try
            dbCon.Open()
            dbCon2.Open()

            ' TRUNCATE needs the DROP privilege. The connection strings always log in as root,
            ' which holds it on a default MySQL install.
            sql = "Truncate Table usuarios"
            cm = New MySqlCommand
            cm.CommandText = sql
            cm.CommandType = CommandType.Text
            cm.Connection = dbCon2
            cm.ExecuteNonQuery()

            Finally
            dbCon.Close()
            dbCon2.Close()
            End Try
            ' This runs only after usuarios is already empty and both connections are closed. Kill
            ' is called only when the file exists, so the label and notification below still
            ' appear when it is already gone. The file name is appended directly, so rut_serv
            ' must end with a path separator.
            If System.IO.File.Exists(form1.rut_serv.Text & "bshubc.fdb") Then Kill(form1.rut_serv.Text & "bshubc.fdb")
            l3.Visible = True
            form1.insertar_notificacion("Limpiada y vaciada tabla Usuarios", "0")
        Else
        End If

    End Sub

    ''' <summary>
    ''' Empties the Articulos table with the same single-statement pattern.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If MessageBox.Show("¿Desea eliminar TODOS los datos de Articulos ? ", "GarriNo PRO 2  - Eliminacion de Datos", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            constr = "server=" & form1.server.Text & ";port=" & form1.port_bd.Text & ";uid=root;password=" & form1.password.Text & ";database=" & form1.nbd.Text
            constr2 = "server=" & form1.server2.Text & ";uid=root;password=" & form1.password2.Text & ";database=" & form1.nbd.Text
            constr3 = "server=" & form1.server2.Text & ";uid=root;password=" & form1.password2.Text & ";database=" & form1.nbd.Text

            dbCon = New MySqlConnection(constr)
            dbCon2 = New MySqlConnection(constr)
            dbCon3 = New MySqlConnection(constr3)
            Try
            dbCon.Open()
            dbCon2.Open()

            ' The table name is sent with a capital A exactly as written. Whether it matches a
            ' lower-case table depends on the server's lower_case_table_names setting.
            sql = "Truncate Table Articulos"
            cm = New MySqlCommand
            cm.CommandText = sql
            cm.CommandType = CommandType.Text
            cm.Connection = dbCon2
            cm.ExecuteNonQuery()

            Finally
            dbCon.Close()
            dbCon2.Close()
            End Try
            l4.Visible = True
            form1.insertar_notificacion("Limpiada y vaciada tabla Articulos", "0")
        Else
        End If

    End Sub

    ''' <summary>
    ''' Empties the ingredientes table, using the same connect, truncate and close sequence.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If MessageBox.Show("¿Desea eliminar TODOS los datos de Ingredientes ? ", "GarriNo PRO 2  - Eliminacion de Datos", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            constr = "server=" & form1.server.Text & ";port=" & form1.port_bd.Text & ";uid=root;password=" & form1.password.Text & ";database=" & form1.nbd.Text
            constr2 = "server=" & form1.server2.Text & ";uid=root;password=" & form1.password2.Text & ";database=" & form1.nbd.Text
            constr3 = "server=" & form1.server2.Text & ";uid=root;password=" & form1.password2.Text & ";database=" & form1.nbd.Text

            dbCon = New MySqlConnection(constr)
            dbCon2 = New MySqlConnection(constr)
            dbCon3 = New MySqlConnection(constr3)
            Try
            dbCon.Open()
            dbCon2.Open()

            ' If the table does not exist, ExecuteNonQuery throws, the Finally still closes both
            ' connections, and l5 stays hidden.
            sql = "Truncate Table ingredientes"
            cm = New MySqlCommand
            cm.CommandText = sql
            cm.CommandType = CommandType.Text
            cm.Connection = dbCon2
            cm.ExecuteNonQuery()

            Finally
            dbCon.Close()
            dbCon2.Close()
            End Try
            l5.Visible = True
            form1.insertar_notificacion("Limpiada y vaciada tabla Ingredientes", "0")
        Else
        End If

    End Sub


    ''' <summary>
    ''' The prompt mentions courses and vouchers, but this handler truncates only the cursos table.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        If MessageBox.Show("¿Desea eliminar TODOS los cursos y abonos vendidos ? ", "GarriNo PRO 2  - Eliminacion de Datos", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            constr = "server=" & form1.server.Text & ";port=" & form1.port_bd.Text & ";uid=root;password=" & form1.password.Text & ";database=" & form1.nbd.Text
            constr2 = "server=" & form1.server2.Text & ";uid=root;password=" & form1.password2.Text & ";database=" & form1.nbd.Text
            constr3 = "server=" & form1.server2.Text & ";uid=root;password=" & form1.password2.Text & ";database=" & form1.nbd.Text

            dbCon = New MySqlConnection(constr)
            dbCon2 = New MySqlConnection(constr)
            dbCon3 = New MySqlConnection(constr3)
            Try
            dbCon.Open()
            dbCon2.Open()

            ' Runs on dbCon2, so like the other buttons it targets the first server settings from
            ' form1.
            sql = "Truncate Table cursos"
            cm = New MySqlCommand
            cm.CommandText = sql
            cm.CommandType = CommandType.Text
            cm.Connection = dbCon2
            cm.ExecuteNonQuery()

            Finally
            dbCon.Close()
            dbCon2.Close()
            End Try
            l6.Visible = True
            form1.insertar_notificacion("Limpiada y vaciada tabla Cursos y bonos vendidos", "0")
        Else
        End If
    End Sub

    ''' <summary>
    ''' Empties the codigos_de_acceso_temporales table after confirmation.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        If MessageBox.Show("¿Desea eliminar TODOS los codigos de acceso temporal generados ? ", "GarriNo PRO 2  - Eliminacion de Datos", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            constr = "server=" & form1.server.Text & ";port=" & form1.port_bd.Text & ";uid=root;password=" & form1.password.Text & ";database=" & form1.nbd.Text
            constr2 = "server=" & form1.server2.Text & ";uid=root;password=" & form1.password2.Text & ";database=" & form1.nbd.Text
            constr3 = "server=" & form1.server2.Text & ";uid=root;password=" & form1.password2.Text & ";database=" & form1.nbd.Text

            dbCon = New MySqlConnection(constr)
            dbCon2 = New MySqlConnection(constr)
            dbCon3 = New MySqlConnection(constr3)
            Try
            dbCon.Open()
            dbCon2.Open()

            ' Every row is removed regardless of age or state, because TRUNCATE takes no WHERE
            ' clause.
            sql = "Truncate Table codigos_de_acceso_temporales"
            cm = New MySqlCommand
            cm.CommandText = sql
            cm.CommandType = CommandType.Text
            cm.Connection = dbCon2
            cm.ExecuteNonQuery()

            Finally
            dbCon.Close()
            dbCon2.Close()
            End Try
            l7.Visible = True
            form1.insertar_notificacion("Limpiada y vaciada tabla codigos de acceso temporal generados", "0")
        Else
        End If
    End Sub

    ''' <summary>
    ''' Empties the accesos table after confirmation.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        If MessageBox.Show("¿Desea eliminar TODOS los accesos ? ", "GarriNo PRO 2  - Eliminacion de Datos", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            constr = "server=" & form1.server.Text & ";port=" & form1.port_bd.Text & ";uid=root;password=" & form1.password.Text & ";database=" & form1.nbd.Text
            constr2 = "server=" & form1.server2.Text & ";uid=root;password=" & form1.password2.Text & ";database=" & form1.nbd.Text
            constr3 = "server=" & form1.server2.Text & ";uid=root;password=" & form1.password2.Text & ";database=" & form1.nbd.Text

            dbCon = New MySqlConnection(constr)
            dbCon2 = New MySqlConnection(constr)
            dbCon3 = New MySqlConnection(constr3)
            Try
            dbCon.Open()
            dbCon2.Open()

            ' As with the other buttons, the work is one statement. The label and notification
            ' depend only on this statement completing without an exception.
            sql = "Truncate Table accesos"
            cm = New MySqlCommand
            cm.CommandText = sql
            cm.CommandType = CommandType.Text
            cm.Connection = dbCon2
            cm.ExecuteNonQuery()

            Finally
            dbCon.Close()
            dbCon2.Close()
            End Try
            l8.Visible = True
            form1.insertar_notificacion("Limpiada y vaciada tabla Acessos", "0")
        Else
        End If
    End Sub

    ''' <summary>
    ''' Empties the fichajes table after confirmation.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        If MessageBox.Show("¿Desea eliminar TODOS los fichajes ? ", "GarriNo PRO 2  - Eliminacion de Datos", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            constr = "server=" & form1.server.Text & ";port=" & form1.port_bd.Text & ";uid=root;password=" & form1.password.Text & ";database=" & form1.nbd.Text
            constr2 = "server=" & form1.server2.Text & ";uid=root;password=" & form1.password2.Text & ";database=" & form1.nbd.Text
            constr3 = "server=" & form1.server2.Text & ";uid=root;password=" & form1.password2.Text & ";database=" & form1.nbd.Text

            dbCon = New MySqlConnection(constr)
            dbCon2 = New MySqlConnection(constr)
            dbCon3 = New MySqlConnection(constr3)
            Try
            dbCon.Open()
            dbCon2.Open()

            ' The AUTO_INCREMENT counter restarts, so a fichaje added after this may reuse an id
            ' that a deleted row once had.
            sql = "Truncate Table fichajes"
            cm = New MySqlCommand
            cm.CommandText = sql
            cm.CommandType = CommandType.Text
            cm.Connection = dbCon2
            cm.ExecuteNonQuery()

            Finally
            dbCon.Close()
            dbCon2.Close()
            End Try
            l9.Visible = True
            form1.insertar_notificacion("Limpiada y vaciada tabla Fichajes", "0")
        Else
        End If
    End Sub

    ''' <summary>
    ''' Empties the incidencias table after confirmation.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        If MessageBox.Show("¿Desea eliminar TODAS las incidencias ? ", "GarriNo PRO 2  - Eliminacion de Datos", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            constr = "server=" & form1.server.Text & ";port=" & form1.port_bd.Text & ";uid=root;password=" & form1.password.Text & ";database=" & form1.nbd.Text
            constr2 = "server=" & form1.server2.Text & ";uid=root;password=" & form1.password2.Text & ";database=" & form1.nbd.Text
            constr3 = "server=" & form1.server2.Text & ";uid=root;password=" & form1.password2.Text & ";database=" & form1.nbd.Text

            dbCon = New MySqlConnection(constr)
            dbCon2 = New MySqlConnection(constr)
            dbCon3 = New MySqlConnection(constr3)
            Try
            dbCon.Open()
            dbCon2.Open()

            ' TRUNCATE needs no row-by-row scan, so it finishes the same way whether the table
            ' holds zero rows or many.
            sql = "Truncate Table incidencias"
            cm = New MySqlCommand
            cm.CommandText = sql
            cm.CommandType = CommandType.Text
            cm.Connection = dbCon2
            cm.ExecuteNonQuery()

            Finally
            dbCon.Close()
            dbCon2.Close()
            End Try
            l10.Visible = True
            form1.insertar_notificacion("Limpiada y vaciada tabla Incidencias", "0")
        Else
        End If
    End Sub

    ''' <summary>
    ''' Empties the Facturas table after confirmation.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        If MessageBox.Show("¿Desea eliminar TODAS las Facturas ? ", "GarriNo PRO 2  - Eliminacion de Datos", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            constr = "server=" & form1.server.Text & ";port=" & form1.port_bd.Text & ";uid=root;password=" & form1.password.Text & ";database=" & form1.nbd.Text
            constr2 = "server=" & form1.server2.Text & ";uid=root;password=" & form1.password2.Text & ";database=" & form1.nbd.Text
            constr3 = "server=" & form1.server2.Text & ";uid=root;password=" & form1.password2.Text & ";database=" & form1.nbd.Text

            dbCon = New MySqlConnection(constr)
            dbCon2 = New MySqlConnection(constr)
            dbCon3 = New MySqlConnection(constr3)
            Try
            dbCon.Open()
            dbCon2.Open()

            ' The capitalised name Facturas is sent as written, so the same lower_case_table_names
            ' rule applies as for Articulos.
            sql = "Truncate Table Facturas"
            cm = New MySqlCommand
            cm.CommandText = sql
            cm.CommandType = CommandType.Text
            cm.Connection = dbCon2
            cm.ExecuteNonQuery()

            Finally
            dbCon.Close()
            dbCon2.Close()
            End Try
            l11.Visible = True
            form1.insertar_notificacion("Limpiada y vaciada tabla Facturas", "0")
        Else
        End If
    End Sub

    ''' <summary>
    ''' Empties the sesiones table after confirmation.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        If MessageBox.Show("¿Desea eliminar TODAS las Sesiones ? ", "GarriNo PRO 2  - Eliminacion de Datos", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            constr = "server=" & form1.server.Text & ";port=" & form1.port_bd.Text & ";uid=root;password=" & form1.password.Text & ";database=" & form1.nbd.Text
            constr2 = "server=" & form1.server2.Text & ";uid=root;password=" & form1.password2.Text & ";database=" & form1.nbd.Text
            constr3 = "server=" & form1.server2.Text & ";uid=root;password=" & form1.password2.Text & ";database=" & form1.nbd.Text

            dbCon = New MySqlConnection(constr)
            dbCon2 = New MySqlConnection(constr)
            dbCon3 = New MySqlConnection(constr3)
            Try
            dbCon.Open()
            dbCon2.Open()

            ' Sessions stored in this table are gone as soon as the statement completes, because
            ' the change is committed at once.
            sql = "Truncate Table sesiones"
            cm = New MySqlCommand
            cm.CommandText = sql
            cm.CommandType = CommandType.Text
            cm.Connection = dbCon2
            cm.ExecuteNonQuery()

            Finally
            dbCon.Close()
            dbCon2.Close()
            End Try
            ' Each button shows only its own label. None of the handlers hides a label again, so
            ' several can be visible after a series of clean-ups.
            l12.Visible = True
            form1.insertar_notificacion("Limpiada y vaciada tabla Sessiones", "0")
        Else
        End If
    End Sub

    ''' <summary>
    ''' The Load handler is empty, so the labels start in whatever visibility the designer gives
    ''' them.
    ''' </summary>
    Private Sub Limpieza_de_datos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
