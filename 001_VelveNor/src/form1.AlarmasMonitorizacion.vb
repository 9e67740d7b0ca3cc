' Reacts to late-departure and late-arrival alarms, keeps the monitorizacion and
' monitorizacion_ent tables of pending delays, and shows them to the user; menu handlers here
' prepare and open other dialogs. An alarm action (accion_alarma_*) runs up to three independent
' steps chosen by application settings: send an email, record a clock entry, and log a special
' event. insertar_monitorizacion* upsert one row per user code, and comprobar_si_hay_alertas* set
' the shared flags ya_hay and ya_hay_ent that together drive Panel6. show_monitorizacion* bind the
' same tables to grids on the monitoring dialog. Every database routine here closes its connection
' field before opening it, so the MySqlConnection fields can be reused call after call.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.IO

Imports System.DirectoryServices
Imports System.IO.Ports
Partial Public Class form1
    Inherits Form

    ''' <summary>
    ''' Seventeen slots, indexes 0 to 16, because a VB array bound is the last index, not the count.
    ''' </summary>
    Public id_w_t_web_link_array(16) As String
    ''' <summary>
    ''' Set by comprobar_si_hay_alertas when monitorizacion has at least one row; it is read
    ''' together with ya_hay_ent, so either table can keep Panel6 visible.
    ''' </summary>
    Public ya_hay As Boolean = False
    ''' <summary>
    ''' Same role for monitorizacion_ent, set by comprobar_si_hay_alertas_ent.
    ''' </summary>
    Public ya_hay_ent As Boolean = False
    ''' <summary>
    ''' Six separate socket client instances, each created when the form is constructed.
    ''' </summary>
    Public socketCliente As New ClaseClienteSocket
    Public socketCliente_2 As New ClaseClienteSocket
    Public socketCliente_3 As New ClaseClienteSocket
    Public socketCliente_4 As New ClaseClienteSocket
    Public socketCliente_5 As New ClaseClienteSocket
    Public socketCliente_6 As New ClaseClienteSocket
    Public dbCon_ext As New MySqlConnection
    Public fecha_fin_Asis As Date = CDate("01/01/2000")
    Public comando_IAD As String = "--"
    Public BD As String = "BS_PRO2"
    Public USU As String = "root"
    Public SERV As String = "localhost"
    Public PASS As String = "YOUR_DB_PASSWORD"
    Public reg As String = ""
    Public aREG As String = ""
    Public modo_rellenar_dat_fact As Boolean = False
    Public SREG As String = ""
    Public MREG As String = ""
    Public pprue As Integer = 0
    ''' <summary>
    ''' Separate connection objects let different routines use their own connection: dbCon serves
    ''' the grids and clock records, dbCon2 the delay upserts and dbCon_monitorizacion2 the alert
    ''' checks. Opening an already open MySqlConnection throws, hence the Close before each Open
    ''' below.
    ''' </summary>
    Public dbCon As New MySqlConnection
    Public dbCon_rf3 As New MySqlConnection
    Public dbCon_rf33 As New MySqlConnection
    Public dbCon_rf32 As New MySqlConnection
    Public dbCon2 As New MySqlConnection
    Public dbCon3 As New MySqlConnection
    Public dbCon4 As New MySqlConnection
    Public dbCon5 As New MySqlConnection
    Public dbCon_monitorizacion As New MySqlConnection
    Public dbCon_monitorizacion2 As New MySqlConnection
    Public dbCon_monitorizacion3 As New MySqlConnection
    Public dbCon_monitorizacion4 As New MySqlConnection
    Public dbCon_not As New MySqlConnection
    Public dbCon_EV As New MySqlConnection
    Public dbCon6 As New MySqlConnection
    Public dbCon7 As New MySqlConnection
    Public dbCon8 As New MySqlConnection
    Public dbCon_Tag As New MySqlConnection
    Public dbCon_Tag2 As New MySqlConnection
    Public tipo As String = "Fichaje"
    Public FRUTA As String = "c:\infoBS\PMR.DP"
    Public sRUTA As String = "c:\infoBS\SMR.DP"
    ''' <summary>
    ''' Captured once at form creation from the process working directory, which is not necessarily
    ''' the executable's folder.
    ''' </summary>
    Public AppPath As String = Directory.GetCurrentDirectory()

    ''' <summary>
    ''' Runs the actions enabled for departure alarm 1. Each of the three settings is compared with
    ''' the string "1" on its own, so any combination, including none, may run, always in the order
    ''' email, clock record, event. Example: with only the event flag at "1", no email is sent, no
    ''' clock record is written and one special event is inserted.
    ''' </summary>
    Public Sub accion_alarma_1(ByVal id_Empleado As String, ByVal nombre_Empreado As String, ByVal hora_salida As String, ByVal minutos_retraso As String)

        If My.Settings.monitorizar_salidas_alarma1_op_email = "1" Then
            correo.enviar_un_email_a(My.Settings.emailalarma1, "GarriNo PRO 2 : Alarma 1 - Retraso en salida de " & nombre_Empreado, "Garrino PRO 2 le informa: " & vbNewLine & "El empleado " & nombre_Empreado & " que debia salir a las " & hora_salida & " lleva un retraso de " & minutos_retraso & " minutos y esto ocasiono que saltara la alarma 1 generando los eventos programados")
        End If

        If My.Settings.monitorizar_Salidas_alarma1_op_fichar_sal = "1" Then
            Dim hora_final As String
            ' A tipo_hora of 0 stamps the record with the moment the alarm fires, and any other
            ' value with the scheduled departure. TimeOfDay.ToString yields hours:minutes:seconds
            ' plus a seven-digit fraction when it is nonzero, while hora_salida is passed through
            ' unchanged.
            If My.Settings.monitorizar_salidas_alarma1_tipo_hora = 0 Then
                hora_final = Now.TimeOfDay.ToString
            Else
                hora_final = hora_salida
            End If
            Dim f As String
            ' In Format the slash stands for the culture's date separator, so the order is year,
            ' month, day but the separator follows regional settings.
            f = Format(Now.Date, "yyyy/MM/dd")
            Mod_salida_emple.insertar_nuevo_fichaje_alarma(id_Empleado, nombre_Empreado, f, hora_final)
        End If

        If My.Settings.monitorizar_Salidas_alarma1_op_insertar_evento = "1" Then
            insertar_evento_especial(id_Empleado, nombre_Empreado, "El empleado que debia salir a las " & hora_salida & " lleva un retraso de " & minutos_retraso & " min y esto ocasiono que saltara la alarma 1 generando los eventos programados")
        End If
    End Sub
    ''' <summary>
    ''' Entry-side counterpart of accion_alarma_1, with the same three independent steps. It is
    ''' driven by the ENTRADA settings, mails emailalarma1_ent and records through the entry variant
    ''' of the clock insert.
    ''' </summary>
    Public Sub accion_alarma_1_ent(ByVal id_Empleado As String, ByVal nombre_Empreado As String, ByVal hora_entrada As String, ByVal minutos_retraso As String)

        If My.Settings.monitorizar_entrada_alarma1_op_email = "1" Then
            correo.enviar_un_email_a(My.Settings.emailalarma1_ent, "GarriNo PRO 2 : Alarma 1 - Retraso en entrada de " & nombre_Empreado, "Garrino PRO 2 le informa: " & vbNewLine & "El empleado " & nombre_Empreado & " que debia entrar a las " & hora_entrada & " lleva un retraso de " & minutos_retraso & " minutos y esto ocasiono que saltara la alarma 1 generando los eventos programados")
        End If

        If My.Settings.monitorizar_ENTRADA_alarma1_op_fichar_sal = "1" Then
            Dim hora_final As String
            ' 0 uses the current time; any other value uses the expected entry time.
            If My.Settings.monitorizar_ENTRADA_alarma1_tipo_hora = 0 Then
                hora_final = Now.TimeOfDay.ToString
            Else
                hora_final = hora_entrada
            End If
            Dim f As String
            f = Format(Now.Date, "yyyy/MM/dd")
            Mod_salida_emple.insertar_nuevo_fichaje_alarma_entrada(id_Empleado, nombre_Empreado, f, hora_final)
        End If

        If My.Settings.monitorizar_ENTRADA_alarma1_op_insertar_evento = "1" Then
            insertar_evento_especial(id_Empleado, nombre_Empreado, "El empleado que debia entrar a las " & hora_entrada & " lleva un retraso de " & minutos_retraso & " min y esto ocasiono que saltara la alarma 1 generando los eventos programados")
        End If
    End Sub
    ''' <summary>
    ''' Same flow as accion_alarma_1, but every flag, the time choice and the recipient come from
    ''' the alarm 2 settings.
    ''' </summary>
    Public Sub accion_alarma_2(ByVal id_Empleado As String, ByVal nombre_Empreado As String, ByVal hora_salida As String, ByVal minutos_retraso As String)

        If My.Settings.monitorizar_Salidas_alarma2_op_Email = "1" Then
            correo.enviar_un_email_a(My.Settings.emailalarma2, "GarriNo PRO 2 : Alarma 2 - Retraso en salida de " & nombre_Empreado, "Garrino PRO 2 le informa:" & vbNewLine & " El empleado " & nombre_Empreado & " que debia salir a las " & hora_salida & " lleva un retraso de " & minutos_retraso & " minutos y esto ocasiono que saltara la alarma 2 generando los eventos programados")
        End If

        If My.Settings.monitorizar_salidas_Alarma2_op_fichar_Sal = "1" Then
            Dim hora_final As String
            If My.Settings.monitorizar_salidas_alarma2_tipo_hora = 0 Then
                hora_final = Now.TimeOfDay.ToString
            Else
                hora_final = hora_salida
            End If
            Dim f As String
            f = Format(Now.Date, "yyyy/MM/dd")
            Mod_salida_emple.insertar_nuevo_fichaje_alarma(id_Empleado, nombre_Empreado, f, hora_final)
        End If

        If My.Settings.monitorizar_salidas_alarma2_op_insertar_Evento = "1" Then

            insertar_evento_especial(id_Empleado, nombre_Empreado, "El empleado que debia salir a las " & hora_salida & " lleva un retraso de " & minutos_retraso & " minutos y esto ocasiono que saltara la alarma 2 generando los eventos programados")
        End If
    End Sub

    ''' <summary>
    ''' Refreshes ya_hay by reading monitorizacion, where any single row makes it True. Panel6 is
    ''' then shown if this flag or ya_hay_ent is True. ya_hay_ent reflects the other table only as
    ''' of its last check, so both routines must run for the panel to match both tables.
    ''' </summary>
    Public Sub comprobar_si_hay_alertas()
        Dim reader As IDataReader
        If dbCon_monitorizacion2 IsNot Nothing Then
            dbCon_monitorizacion2.Close()
        End If
        dbCon_monitorizacion2.Open()
        ' Reset before the query so that an empty table clears the flag.
        ya_hay = False
        Dim comd As New MySqlClient.MySqlCommand
        comd.Connection = dbCon_monitorizacion2
        comd.CommandText = "SELECT * FROM monitorizacion;"
        comd.CommandType = System.Data.CommandType.Text
        Try
            reader = comd.ExecuteReader
        Catch ex As Exception
            insertar_notificacion("Error " & Err.Description, "0")
            Exit Sub
        End Try
        While reader.Read
            ya_hay = True
        End While
        dbCon_monitorizacion2.Close()
        If ya_hay = True Or ya_hay_ent = True Then
            Panel6.Visible = True
        Else
            Panel6.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Same check against monitorizacion_ent, updating ya_hay_ent; the panel combines both flags
    ''' exactly as in comprobar_si_hay_alertas.
    ''' </summary>
    Public Sub comprobar_si_hay_alertas_ent()
        Dim reader As IDataReader
        If dbCon_monitorizacion2 IsNot Nothing Then
            dbCon_monitorizacion2.Close()
        End If
        dbCon_monitorizacion2.Open()
        ya_hay_ent = False
        Dim comd As New MySqlClient.MySqlCommand
        comd.Connection = dbCon_monitorizacion2
        comd.CommandText = "SELECT * FROM monitorizacion_ent;"
        comd.CommandType = System.Data.CommandType.Text
        Try
            reader = comd.ExecuteReader
        Catch ex As Exception
            insertar_notificacion("Error " & Err.Description, "0")
            Exit Sub
        End Try
        While reader.Read
            ya_hay_ent = True
        End While
        dbCon_monitorizacion2.Close()
        If ya_hay = True Or ya_hay_ent = True Then
            Panel6.Visible = True
        Else
            Panel6.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Inserts a row only when none with this codusuario exists; otherwise it updates only retraso,
    ''' so fecha, hora and usuario keep the values from the first insert. Example: calls for user 7
    ''' with retraso "5" and then "12" leave one row holding the first hora and retraso 12.
    ''' </summary>
    Public Sub insertar_monitorizacion(ByVal id_usu As String, ByVal nomb_usu As String, ByVal hora_salida As String, ByVal retraso As String)

        Dim reader As IDataReader
        If dbCon2 IsNot Nothing Then
            dbCon2.Close()
        End If
        dbCon2.Open()
        Dim existe_codigo As Boolean

        existe_codigo = False
        Dim comd As New MySqlClient.MySqlCommand
        comd.Connection = dbCon2
        comd.CommandText = "SELECT * FROM monitorizacion where codusuario = @codusuario;"
        comd.Parameters.AddWithValue("@codusuario", id_usu)
        comd.CommandType = System.Data.CommandType.Text
        Try
            reader = comd.ExecuteReader
        Catch ex As Exception
            insertar_notificacion("Error " & Err.Description, "0")
            Exit Sub
        End Try
        ' Rows are only tested for existence; their columns are never read.
        While reader.Read

            existe_codigo = True

        End While
        dbCon2.Close()
        ' The update changes every row with that codusuario if more than one exists.
        If existe_codigo = True Then
            If dbCon2 IsNot Nothing Then
                dbCon2.Close()
            End If
            dbCon2.Open()
            Dim comd1 As New MySqlClient.MySqlCommand
            comd1.Connection = dbCon2
            comd1.CommandText = "update monitorizacion set retraso= @retraso Where codusuario = @codusuario"
            comd1.Parameters.AddWithValue("@retraso", retraso)
            comd1.Parameters.AddWithValue("@codusuario", id_usu)
            comd1.CommandType = System.Data.CommandType.Text
            comd1.ExecuteNonQuery()
            dbCon2.Close()
        Else
            If dbCon2 IsNot Nothing Then
                dbCon2.Close()
            End If

            dbCon2.Open()
            Dim cmd As MySqlClient.MySqlCommand = New MySqlClient.MySqlCommand
            cmd.Connection = dbCon2

            Dim fecha As String
            ' The date comes from the clock at insert time, not from the caller, so the row
            ' records the day the delay was first stored.
            fecha = Format(Now.Date, "yyyy/MM/dd")
            cmd.CommandText = "INSERT INTO monitorizacion (codusuario,usuario,fecha,hora,retraso)" & " values(@codusuario,@usuario,@fecha,@hora,@retraso)"
            cmd.Parameters.AddWithValue("@codusuario", id_usu)
            cmd.Parameters.AddWithValue("@usuario", nomb_usu)
            cmd.Parameters.AddWithValue("@fecha", fecha)
            cmd.Parameters.AddWithValue("@hora", hora_salida)
            cmd.Parameters.AddWithValue("@retraso", retraso)

            cmd.CommandType = CommandType.Text
            cmd.ExecuteNonQuery()

            dbCon2.Close()


        End If

    End Sub

    ''' <summary>
    ''' Same upsert against monitorizacion_ent. The hora_salida parameter carries whatever time the
    ''' caller passes and lands in the hora column.
    ''' </summary>
    Public Sub insertar_monitorizacion_ent(ByVal id_usu As String, ByVal nomb_usu As String, ByVal hora_salida As String, ByVal retraso As String)

        Dim reader As IDataReader
        If dbCon2 IsNot Nothing Then
            dbCon2.Close()
        End If
        dbCon2.Open()
        Dim existe_codigo As Boolean

        existe_codigo = False
        Dim comd As New MySqlClient.MySqlCommand
        comd.Connection = dbCon2
        comd.CommandText = "SELECT * FROM monitorizacion_ent where codusuario = @codusuario;"
        comd.Parameters.AddWithValue("@codusuario", id_usu)
        comd.CommandType = System.Data.CommandType.Text
        Try
            reader = comd.ExecuteReader
        Catch ex As Exception
            insertar_notificacion("Error " & Err.Description, "0")
            Exit Sub
        End Try
        While reader.Read

            existe_codigo = True

        End While
        dbCon2.Close()
        If existe_codigo = True Then
            If dbCon2 IsNot Nothing Then
                dbCon2.Close()
            End If
            dbCon2.Open()
            Dim comd1 As New MySqlClient.MySqlCommand
            comd1.Connection = dbCon2
            comd1.CommandText = "update monitorizacion_ent set retraso= @retraso Where codusuario = @codusuario"
            comd1.Parameters.AddWithValue("@retraso", retraso)
            comd1.Parameters.AddWithValue("@codusuario", id_usu)
            comd1.CommandType = System.Data.CommandType.Text
            comd1.ExecuteNonQuery()
            dbCon2.Close()
        Else
            If dbCon2 IsNot Nothing Then
                dbCon2.Close()
            End If

            dbCon2.Open()
            Dim cmd As MySqlClient.MySqlCommand = New MySqlClient.MySqlCommand
            cmd.Connection = dbCon2

            Dim fecha As String
            fecha = Format(Now.Date, "yyyy/MM/dd")
            cmd.CommandText = "INSERT INTO monitorizacion_ent (codusuario,usuario,fecha,hora,retraso)" & " values(@codusuario,@usuario,@fecha,@hora,@retraso)"
            cmd.Parameters.AddWithValue("@codusuario", id_usu)
            cmd.Parameters.AddWithValue("@usuario", nomb_usu)
            cmd.Parameters.AddWithValue("@fecha", fecha)
            cmd.Parameters.AddWithValue("@hora", hora_salida)
            cmd.Parameters.AddWithValue("@retraso", retraso)

            cmd.CommandType = CommandType.Text
            cmd.ExecuteNonQuery()

            dbCon2.Close()


        End If

    End Sub

    ''' <summary>
    ''' Loads all rows of monitorizacion into DataGrid4 of the monitoring dialog. The grid binds to
    ''' a DefaultView of a fresh DataSet, so it shows the snapshot from this call until the routine
    ''' runs again.
    ''' </summary>
    Public Sub show_monitorizacion()
        With Monitorizazion_de_Empleados
            If dbCon IsNot Nothing Then
                dbCon.Close()
            End If

            dbCon.Open()

            Dim comm As New MySqlClient.MySqlCommand
            comm.Connection = dbCon
            comm.CommandText = "SELECT codusuario,usuario,fecha,hora,retraso FROM monitorizacion"
            comm.CommandType = CommandType.Text
            comm.Connection = dbCon

            Dim adapter As New MySqlClient.MySqlDataAdapter(comm)
            Dim ds As New DataSet
            Try
                ' If Fill fails, the exception text goes to a notification and the assignment
                ' below is skipped, so the grid keeps its previous source.
                adapter.Fill(ds)
                .DataGrid4.DataSource = ds.Tables(0).DefaultView
            Catch ex As Exception
                insertar_notificacion("Error " & ex.ToString, "0")
            End Try
            dbCon.Close()


        End With

    End Sub
    ''' <summary>
    ''' Entry-side version, filling DataGrid1 from monitorizacion_ent.
    ''' </summary>
    Public Sub show_monitorizacion_ent()
        With Monitorizazion_de_Empleados

            If dbCon IsNot Nothing Then
                dbCon.Close()
            End If

            dbCon.Open()

            Dim comm As New MySqlClient.MySqlCommand
            comm.Connection = dbCon
            comm.CommandText = "SELECT codusuario,usuario,fecha,hora,retraso FROM monitorizacion_ent"
            comm.CommandType = CommandType.Text
            comm.Connection = dbCon

            Dim adapter As New MySqlClient.MySqlDataAdapter(comm)
            Dim ds As New DataSet
            Try
                adapter.Fill(ds)
                .DataGrid1.DataSource = ds.Tables(0).DefaultView
            Catch ex As Exception
                insertar_notificacion("Error " & ex.ToString, "0")
            End Try
            dbCon.Close()


        End With

    End Sub


    ''' <summary>
    ''' Both grids are loaded before the dialog opens, because ShowDialog blocks until the dialog is
    ''' closed.
    ''' </summary>
    Private Sub PictureBox2_Click_1(sender As System.Object, e As System.EventArgs)
        show_monitorizacion()
        show_monitorizacion_ent()
        Monitorizazion_de_Empleados.ShowDialog()


    End Sub

    ''' <summary>
    ''' Hides the form; the notify icon double-click below brings it back.
    ''' </summary>
    Private Sub MinimizarAIconoToolStripMenuItem_Click_2(sender As System.Object, e As System.EventArgs)
        Me.Visible = False

    End Sub

    Private Sub NotifyIcon1_MouseDoubleClick_2(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        Me.Visible = True
    End Sub

    ''' <summary>
    ''' Returns one more than the id of the last row the reader yields from fichajes; Val turns a
    ''' non-numeric id into 0. With no rows, UltId stays 0 and the result is "1". Example: ids read
    ''' in the order 3, 8, 5 give "6", because the last row read wins, not the largest id.
    ''' </summary>
    Function ultid_fich() As String
        Dim UltId As Integer

        Dim reader As IDataReader
        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim comm As New MySqlClient.MySqlCommand
        comm.Connection = dbCon
        comm.CommandText = "SELECT * FROM fichajes"
        Try
            reader = comm.ExecuteReader
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            ' Exiting before the assignment returns Nothing for the String result.
            Exit Function
        End Try
        While reader.Read()
            UltId = Val(reader.Item("id"))
        End While

        reader.Close()

        reader = Nothing

        dbCon.Close()
        ' The Integer sum is converted implicitly to the String return type.
        ultid_fich = UltId + 1
    End Function

    ''' <summary>
    ''' Binds fich_man's grid to the clock records of one user whose id is greater than id_1; for
    ''' example, id_1 "120" lists ids 121 and up. Errors are not caught here and reach the caller.
    ''' </summary>
    Sub showgrid_fi_a(id_1 As String, idusu As String)
        Dim comm As New MySqlClient.MySqlCommand

        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        comm.Connection = dbCon
        comm.CommandText = "SELECT * FROM fichajes where id > @id and codusuario = @codusuario"
        comm.Parameters.AddWithValue("@id", id_1)
        comm.Parameters.AddWithValue("@codusuario", idusu)
        comm.CommandType = CommandType.Text
        comm.Connection = dbCon

        Dim adapter As New MySqlClient.MySqlDataAdapter(comm)
        Dim ds As New DataSet

        adapter.Fill(ds)
        fich_man.DataGridView1.DataSource = ds.Tables(0).DefaultView
        dbCon.Close()
    End Sub

    ''' <summary>
    ''' InitializeComponent must run first so the designer-created controls exist before any handler
    ''' uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub ListadoDeArticulosToolStripMenuItem_Click1(sender As System.Object, e As System.EventArgs)


        ' The family, article and modification lists are filled before the modal listing opens,
        ' because it shows them at once.
        llenarfamartmod()
        llenararticulos()
        llenarmodaltaart()

        listart.ShowDialog()


    End Sub

    Private Sub NuevaFamiliaToolStripMenuItem_Click_1(sender As System.Object, e As System.EventArgs) Handles NuevaFamiliaToolStripMenuItem.Click
        ' Fills the code box with the value from ultfam before the new-family dialog is shown.
        altafamilia.cod.Text = ultfam()
        altafamilia.ShowDialog()
    End Sub

    Private Sub ListadoDeFamiliasToolStripMenuItem_Click_1(sender As System.Object, e As System.EventArgs)
        Try
            ' If iva_defecto does not hold a valid number or index, the error is swallowed and the
            ' combo keeps its current selection.
            listfam.ComboBox1.SelectedIndex = Int(My.Settings.iva_defecto)
        Catch ex As Exception
        End Try

        llenargrupos_list_fam()
        llenarfamilias()
        listfam.ShowDialog()

    End Sub

    Private Sub NuevoArticuloToolStripMenuItem_Click_1(sender As System.Object, e As System.EventArgs)
        Try
            ' Same guarded default IVA selection as in the family listing handler.
            altaarticulo.ComboBox1.SelectedIndex = Int(My.Settings.iva_defecto)
        Catch ex As Exception
        End Try
        ' Label77 is shown only when automatizar_crear_ingrediente is exactly "1".
        If My.Settings.automatizar_crear_ingrediente = "1" Then
            altaarticulo.Label77.Visible = True
        Else
            altaarticulo.Label77.Visible = False
        End If
        llenarfamart()
        llenaringaltaart()
        altaarticulo.cod.Text = ultart()
        Dim estado_new_tag_sql As String
        ' A checked RadioButton3 maps to state "0" and anything else to "1"; this state is passed
        ' to showgridbus_alta_tag before the dialog opens.
        If altaarticulo.RadioButton3.Checked = True Then
            estado_new_tag_sql = "0"
        Else
            estado_new_tag_sql = "1"
        End If
        showgridbus_alta_tag(estado_new_tag_sql)
        altaarticulo.ShowDialog()

    End Sub

    Private Sub BuscarArticuloPorCodigoDeBarrasToolStripMenuItem_Click_1(sender As System.Object, e As System.EventArgs)

        lec_mod_art_cb.ShowDialog()
    End Sub

    Private Sub NuevoIngredienteToolStripMenuItem_Click_1(sender As System.Object, e As System.EventArgs)


        altaingredientes.cod.Text = ulting()
        altaingredientes.ShowDialog()

    End Sub

    Private Sub ListadoDeIngredientesToolStripMenuItem_Click_1(sender As System.Object, e As System.EventArgs)
        llenaringredientes()
        Listingre.ShowDialog()
    End Sub

    Private Sub NuevaOfertaToolStripMenuItem_Click_1(sender As System.Object, e As System.EventArgs)

        llenarfamaOfertasw()
        alta_Oferta.ShowDialog()
    End Sub

    Private Sub AñadirStockDeIngredientesToolStripMenuItem_Click_1(sender As System.Object, e As System.EventArgs)
        ' Copies the Nlocal text of this form into the dialog's nlocal box so the stock entry
        ' starts with the current value.
        Añadir_Stock_cb.nlocal.Text = Nlocal.Text
        Añadir_Stock_cb.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem4_Click_1(sender As System.Object, e As System.EventArgs)
        ' The stock listing is refreshed first so the consultation dialog opens with current data.
        comprobar_stock_listado()
        cons_stock.ShowDialog()
    End Sub

    Private Sub NuevaReservaToolStripMenuItem_Click_1(sender As System.Object, e As System.EventArgs)


        ' ToString with a literal hyphen gives year-month-day with hyphens regardless of culture,
        ' unlike the Format calls above, where the slash follows regional settings.
        reservas.fechalistados1.Text = Now.ToString("yyyy-MM-dd")
        llenarcomedores()
        ' The same reservas dialog serves both menu items: Panel2 is visible for a new reservation
        ' and panel1 for the listing.
        reservas.panel1.Visible = False
        reservas.Panel2.Visible = True
        reservas.ShowDialog()

    End Sub

    Private Sub ListadoDeReservasToolStripMenuItem_Click_1(sender As System.Object, e As System.EventArgs)


        ' Mirrors the new-reservation handler with the two panels swapped.
        reservas.fechalistados1.Text = Now.ToString("yyyy-MM-dd")
        llenarcomedores()
        reservas.Panel2.Visible = False
        reservas.panel1.Visible = True


        reservas.ShowDialog()


    End Sub
End Class
