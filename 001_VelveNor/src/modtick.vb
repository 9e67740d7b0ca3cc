' A MySQL-backed form for viewing one ticket and deleting it after an authorization check. The
' combo boxes and the date box overwrite typed keys, and the date box is filled from a pop-up
' calendar. The fill routines each close and reopen the shared connection form1.dbCon before
' querying and close it again afterwards. The delete button clears ident, waits until the
' identification step writes a result into it, and deletes only on "E". The deletion removes the
' ticket header and its lines in one transaction, logs notifications, refreshes listtick and
' closes the form.
Imports MySql.Data.MySqlClient
Public Class Modtick

#Region "Boquear teclas"
    Private Sub tipo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tipo.KeyPress
        ' Each KeyPress handler in this region overwrites e.KeyChar, so the control does not
        ' receive the key the user typed and values come from the list instead.
        e.KeyChar = ""
    End Sub

    Private Sub tipo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tipo.SelectedIndexChanged

    End Sub

    Private Sub local_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles local.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub local_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles local.SelectedIndexChanged

    End Sub


    Private Sub tpv_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tpv.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub vendedor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles vendedor.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub vendedor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vendedor.SelectedIndexChanged

    End Sub


    Private Sub cliente_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cliente.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub cliente_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cliente.SelectedIndexChanged

    End Sub

    Private Sub fpago_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles fpago.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub fpago_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fpago.SelectedIndexChanged

    End Sub
#End Region


    Private Sub fecha_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fecha.Click
        ' Clicking the date box shows the calendar; MC1_DateChanged then writes the chosen date
        ' back and MC1_LostFocus hides it.
        MC1.Visible = True
    End Sub

    Private Sub fecha_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles fecha.KeyPress
        e.KeyChar = ""
    End Sub


    Private Sub fecha_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fecha.TextChanged

    End Sub

    Private Sub MC1_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MC1.DateChanged
        ' Uses a zero-padded year-month-day layout, the same form MySQL uses for DATE literals.
        fecha.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub

    Private Sub MC1_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MC1.LostFocus
        MC1.Visible = False
    End Sub

    Private Sub Modtick_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Clearing ident on close and on load means an earlier authorization result cannot satisfy
        ' the wait loop or the "E" test in Button5_Click.
        ident.Text = ""
    End Sub

    Private Sub Modtick_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ident.Text = ""
    End Sub

    ''' <summary>
    ''' Loads the L_tickets rows whose n_ticket equals nticket.Text and binds them to the grid;
    ''' nticket must be set before this is called.
    ''' </summary>
    Sub llenar_ltickect()

        ' creamos la conexión con la BD MySQL
        If form1.dbCon IsNot Nothing Then
            ' Closing first keeps Open from being called on a connection that is already open,
            ' which ADO.NET rejects with an exception.
            form1.dbCon.Close()
        End If
        form1.dbCon.Open()

        ' definimos un SqlDataAdapter
        Dim comm As MySqlCommand = New MySqlCommand()
        ' definimos la conexión utilizada
        comm.Connection = form1.dbCon

        ' consultamos los datos
        comm.CommandText = "SELECT * FROM L_tickets where n_ticket = @n_ticket;"
        ' The ticket number is sent as a parameter taken from the text box, not concatenated into
        ' the SQL.
        comm.Parameters.AddWithValue("@n_ticket", nticket.Text)
        comm.CommandType = System.Data.CommandType.Text

        comm.Connection = form1.dbCon

        ' definimos el SqlDataAdapter y le asociamos el comando a ejecutar
        Dim da As MySqlDataAdapter
        ' definimos el dataset que almacenara los datos
        da = New MySqlDataAdapter(comm)
        Dim ds As DataSet = New DataSet()

        da.Fill(ds)
        ' hacemos que el DataGridView1 muestre los datos del dataset
        DataGridView1.DataSource = ds.Tables(0).DefaultView

        ' Only the local references are dropped; the grid still holds the DefaultView through its
        ' DataSource.
        da = Nothing
        ds = Nothing


        ' The filled DataSet no longer needs the connection, so it can be closed right away.
        form1.dbCon.Close()
    End Sub

    Sub llenar_cliente()
        cliente.Items.Clear()
        ' The prompt takes index 0, so real customers start at index 1 in the list.
        cliente.Items.Add("Escoja Cliente")

        If form1.dbCon IsNot Nothing Then
            form1.dbCon.Close()
        End If
        form1.dbCon.Open()

        Dim readerClientes As IDataReader

        Dim loadClientesCmd As New MySqlCommand
        loadClientesCmd.Connection = form1.dbCon

        loadClientesCmd.CommandText = "SELECT * FROM usuarios"
        loadClientesCmd.CommandType = CommandType.Text

        Try
            readerClientes = loadClientesCmd.ExecuteReader
        Catch ex As Exception
            ' On a failed query the list keeps only the prompt and the method returns before the
            ' read loop.
            MsgBox("Error " & Err.Description)
            Exit Sub
        End Try

        Do While readerClientes.Read
            ' Only the nombre column of each usuarios row is shown; no id is kept alongside the
            ' name.
            cliente.Items.Add(readerClientes("nombre"))
        Loop

        readerClientes = Nothing

        form1.dbCon.Close()

    End Sub

    Sub llenar_vendedores()
        vendedor.Items.Clear()
        ' As with customers, index 0 holds the prompt and the camareros names follow it.
        vendedor.Items.Add("Escoja Vendedor")

        If form1.dbCon IsNot Nothing Then
            form1.dbCon.Close()
        End If
        form1.dbCon.Open()

        Dim readervendedores As IDataReader

        Dim loadcamareroscmd As New MySqlCommand
        loadcamareroscmd.Connection = form1.dbCon

        loadcamareroscmd.CommandText = "SELECT * FROM camareros"
        loadcamareroscmd.CommandType = CommandType.Text

        Try
            readervendedores = loadcamareroscmd.ExecuteReader
        Catch ex As Exception
            MsgBox("Error " & Err.Description)
            Exit Sub
        End Try

        Do While readervendedores.Read
            vendedor.Items.Add(readervendedores("nombre"))
        Loop

        readervendedores = Nothing

        form1.dbCon.Close()

    End Sub

    Sub llenarlocales()
        local.Items.Clear()
        ' The locales list shows the descripcion column rather than nombre.
        local.Items.Add("Escoja Local")

        If form1.dbCon IsNot Nothing Then
            form1.dbCon.Close()
        End If
        form1.dbCon.Open()

        Dim readerlocales As IDataReader

        Dim loadlocalesCmd As New MySqlCommand
        loadlocalesCmd.Connection = form1.dbCon

        loadlocalesCmd.CommandText = "SELECT * FROM locales"
        loadlocalesCmd.CommandType = CommandType.Text

        Try
            readerlocales = loadlocalesCmd.ExecuteReader
        Catch ex As Exception
            MsgBox("Error " & Err.Description)
            Exit Sub
        End Try

        Do While readerlocales.Read
            local.Items.Add(readerlocales("descripcion"))
        Loop

        readerlocales = Nothing

        form1.dbCon.Close()

    End Sub


    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ident.Text = ""
        ' Hide keeps the form instance and its loaded lists for the next time it is shown.
        Me.Hide()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ident.Text = ""

        ' The 0 argument and the form reference are passed to the identification step, which is
        ' expected to write its result into ident.
        IDentificacion_encargado.comprobar_encargado(ident, Me, 0)

        While ident.Text = ""

            ' The loop spins until ident has text; DoEvents keeps processing window messages
            ' meanwhile, so other forms stay responsive during the wait.
            Application.DoEvents()

        End While

        If ident.Text = "E" Then

            ' The notification is written before eliminar_ticket runs, so it is recorded even if
            ' the deletion then fails and rolls back.
            form1.insertar_notificacion("Eliminado el ticket " & nticket.Text, "0")
            eliminar_ticket(nticket.Text)

        Else
            MsgBox("No tiene suficientes permisos para realizar la operación")
        End If
    End Sub

    ''' <summary>
    ''' Keystrokes in ident are overwritten too, so its content is meant to come only from code.
    ''' </summary>
    Private Sub ident_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ident.KeyPress
        e.KeyChar = ""
    End Sub

    Sub eliminar_ticket(ByVal ticket As String)

        ' creamos la conexión con la BD MySQL
        If form1.dbCon IsNot Nothing Then
            form1.dbCon.Close()
        End If
        form1.dbCon.Open()
        ' Both deletes run under this transaction, and nothing is committed until the lines delete
        ' has also succeeded.
        Dim tran As MySqlTransaction = form1.dbCon.BeginTransaction()

        Dim strsql As String = "delete from tickets where n_ticket = @n_ticket;"
        Dim comm1 As New MySqlCommand
        comm1.CommandText = strsql
        comm1.Parameters.AddWithValue("@n_ticket", ticket)
        comm1.CommandType = CommandType.Text
        comm1.Connection = form1.dbCon
        comm1.Transaction = tran
        Try
            comm1.ExecuteNonQuery()

        Catch ex As Exception
            ' Rolls back the header delete and logs the full exception text, including its stack
            ' trace, with the ticket number.
            tran.Rollback()
            form1.insertar_notificacion("Error Eliminado Ticket " & ticket & " - " & ex.ToString, "0")
            Exit Sub
        End Try

        strsql = "delete from l_tickets where n_ticket = @n_ticket;"
        ' A fresh command is used so that @n_ticket is not added a second time to the parameter
        ' list of the first one.
        comm1 = New MySqlCommand
        comm1.CommandText = strsql
        comm1.Parameters.AddWithValue("@n_ticket", ticket)
        comm1.CommandType = CommandType.Text
        comm1.Connection = form1.dbCon
        comm1.Transaction = tran
        Try
            comm1.ExecuteNonQuery()
            tran.Commit()

        Catch ex As Exception
            Try
                ' Rollback sits in its own Try and its errors are ignored, so the notification
                ' below is still logged if rollback fails.
                tran.Rollback()
            Catch
            End Try
            form1.insertar_notificacion("Error Eliminado Lineas Ticket " & ticket & " - " & ex.ToString, "0")
            ' A failure here rolls back the header deletion as well, so the ticket stays whole.
            Exit Sub
        End Try
        ' Two success notifications are written only after Commit, one for the header and one for
        ' the lines.
        form1.insertar_notificacion("Eliminado Ticket " & ticket, "0")
        form1.insertar_notificacion("Eliminado Lineas Ticket " & ticket, "0")

        MsgBox("Eliminado")

        form1.dbCon.Close()

        ' Re-runs the ticket list search so the deleted ticket drops out of the list.
        listtick.realizar_busqueda()

        ' Closing fires Modtick_FormClosing, which clears ident for the next authorization.
        Me.Close()
    End Sub

    ''' <summary>
    ''' The wait loop in Button5_Click polls ident.Text directly, so this handler does not need to
    ''' react to the change.
    ''' </summary>
    Private Sub ident_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ident.TextChanged

    End Sub
End Class
