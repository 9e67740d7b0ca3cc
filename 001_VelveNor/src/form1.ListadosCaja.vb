' Fills DataGrid4 on the listusu, ultitick and listarqueos forms from MySQL: courses running today
' for a user, paid tickets for a store, terminal and session, and cash counts (arqueos) over a
' date range. Each grid routine closes and reopens the shared dbCon, builds a parameterized
' MySqlCommand, fills a new DataSet through a MySqlDataAdapter, binds the first table's
' DefaultView and closes the connection again. showgridart_vend runs no query itself and may hand
' off to buscar_venta_art_general.
Imports MySql.Data.MySqlClient
Imports MySql.Data.Types
Imports System.Management

Partial Public Class form1
    Inherits System.Windows.Forms.Form


    Sub showgrid_list_cursos_cli_hoy(ByVal usuario As String)

        Dim da As MySqlDataAdapter
        Dim ds As DataSet

        Dim str As String

        Dim cmd As MySqlCommand

        If dbCon IsNot Nothing Then

            ' Closing first lets the Open below start from a closed state even if an earlier
            ' routine left the connection open.
            dbCon.Close()

        End If

        dbCon.Open()


        Dim p As Integer = 1

        Dim fr As listusu = listusu

        ' Unbinding first means a failed Fill leaves the grid empty instead of showing the
        ' previous user's rows.
        fr.DataGrid4.DataSource = Nothing

        cmd = New MySqlCommand
        cmd.Connection = dbCon
        ' Today's date as year/month/day text; because @fecha is used for both bounds, a course is
        ' listed when today falls between Fecha_desde and FECHA_HASTA, ends included.
        str = Format(Now.Date, "yyyy/MM/dd")
        cmd.CommandText = "SELECT * FROM cursos where  (id_usuario = @usuario) and (Fecha_desde <= @fecha)  and (FECHA_HASTA >= @fecha)"
        ' If(usuario, "") turns Nothing into an empty string, so the parameter always carries a
        ' value.
        cmd.Parameters.AddWithValue("@usuario", If(usuario, ""))
        cmd.Parameters.AddWithValue("@fecha", str)

        cmd.CommandType = CommandType.Text
        cmd.Connection = dbCon

        da = New MySqlDataAdapter(cmd)

        ds = New DataSet
        Try
            da.Fill(ds)
            fr.DataGrid4.DataSource = ds.Tables(0).DefaultView
        Catch ex As Exception
            ' Errors are shown to the operator and also logged through insertar_notificacion with
            ' the code "0".
            MsgBox(ex.ToString)
            insertar_notificacion("Error al showgrid list cursos " & ex.ToString, "0")
        End Try

        dbCon.Close()


        fr = Nothing

    End Sub

    Sub showgridultitck(local As String, tpv As String, sesion As String)

        Dim da As MySqlDataAdapter
        Dim ds As DataSet

        Dim str As String

        Dim cmd As MySqlCommand

        If dbCon IsNot Nothing Then

            dbCon.Close()

        End If

        dbCon.Open()


        str = Format(Now.Date, "yyyy/MM/dd")
        Dim p As Integer = 1

        Dim fr As ultitick = ultitick

        cmd = New MySqlCommand
        cmd.Connection = dbCon
        ' F_pago <> '' keeps only tickets that have a payment recorded.
        cmd.CommandText = "SELECT n_ticket,vendedor,cliente,hora,importe_total FROM tickets where (F_pago <> '')and (local = @local)and (tpv = @tpv)and (sesion = @sesion)"
        cmd.Parameters.AddWithValue("@local", If(local, ""))
        cmd.Parameters.AddWithValue("@tpv", If(tpv, ""))
        cmd.Parameters.AddWithValue("@sesion", If(sesion, ""))

        cmd.CommandType = CommandType.Text
        cmd.Connection = dbCon

        da = New MySqlDataAdapter(cmd)

        ds = New DataSet

        da.Fill(ds)

        fr.DataGrid4.DataSource = ds.Tables(0).DefaultView


        ' Sorting by n_ticket descending puts the highest ticket number first; this needs n_ticket
        ' in the select list above.
        fr.DataGrid4.Sort(fr.DataGrid4.Columns("n_ticket"), System.ComponentModel.ListSortDirection.Descending)


        dbCon.Close()

        fr = Nothing

    End Sub


    Sub showgridarq(local As String, tpv As String, camarero As String)

        Dim da As MySqlDataAdapter
        Dim ds As DataSet


        Dim cmd As MySqlCommand

        If dbCon IsNot Nothing Then

            dbCon.Close()

        End If

        dbCon.Open()

        Dim p As Integer = 1

        Dim fr As listarqueos = listarqueos


        cmd = New MySqlCommand
        cmd.Connection = dbCon
        If local = "0" And camarero = "Todos los Camareros" Then
            cmd.CommandText = "SELECT * FROM arqueos where (fecha_Arqueo between @desde And @hasta)"

        Else
            If local <> "0" And tpv = "0" Then
                cmd.CommandText = "SELECT * FROM arqueos where (local = @local)and (fecha_Arqueo between @desde And @hasta)"

            Else
                If local <> 0 And tpv <> 0 Then
                    cmd.CommandText = "SELECT * FROM arqueos where (local = @local)and (tpv = @tpv)and (fecha_Arqueo between @desde And @hasta)"

                Else
                End If
            End If
        End If
        ' Runs after the block above and overwrites its text, so with local "0" and a named
        ' waiter, the nested checks keep the empleado-and-dates query.
        If local = "0" And camarero <> "Todos los Camareros" Then
            cmd.CommandText = "SELECT * FROM arqueos where (empleado = @camarero) and (fecha_Arqueo between @desde And @hasta)"
            If local <> "0" And tpv = "0" Then
                cmd.CommandText = "SELECT * FROM arqueos where (empleado = @camarero) and (local = @local) and (fecha_Arqueo between @desde And @hasta)"

            Else
                If local <> 0 And tpv <> 0 Then
                    cmd.CommandText = "SELECT * FROM arqueos where (empleado = @camarero) and (local = @local)and (tpv = @tpv)and (fecha_Arqueo between @desde And @hasta)"

                Else
                End If
            End If
        Else

        End If

        ' Every parameter is added in all cases, so whichever query text was chosen finds its
        ' placeholders.
        cmd.Parameters.AddWithValue("@local", If(local, ""))
        cmd.Parameters.AddWithValue("@tpv", If(tpv, ""))
        cmd.Parameters.AddWithValue("@camarero", If(camarero, ""))
        ' The range comes straight from the text of the two date boxes, and BETWEEN includes both
        ' ends.
        cmd.Parameters.AddWithValue("@desde", fr.fechalistados1.Text)
        cmd.Parameters.AddWithValue("@hasta", fr.fechalistados2.Text)

        cmd.CommandType = CommandType.Text
        cmd.Connection = dbCon

        da = New MySqlDataAdapter(cmd)

        ds = New DataSet

        da.Fill(ds)

        fr.DataGrid4.DataSource = ds.Tables(0).DefaultView

        dbCon.Close()


        fr = Nothing

    End Sub



    Sub showgridart_vend(local As String, tpv As String)


        Dim p As Integer = 1

        Dim fr As listarqueos = listarqueos


        ' Both branches do nothing; buscar_venta_art_general runs only when local is "0".
        If local <> "0" And tpv = "0" Then

        Else
            If local <> 0 And tpv <> 0 Then

            Else
                buscar_venta_art_general()

            End If
        End If


        fr = Nothing

    End Sub


End Class
