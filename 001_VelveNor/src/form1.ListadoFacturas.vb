' Loads date-filtered listings of cash notes, KRD13M recharges and invoices into grids on three
' listing forms. It also computes per-session cash-up totals for the tpv form. Each listing method
' follows the same pattern: it closes and reopens the shared dbCon, runs a parameterized SELECT
' bounded by the fechalistados1 and fechalistados2 text boxes of its form, fills a DataSet, binds
' its first table to DataGrid4 and closes the connection again. sacar_totales_re keeps a reader
' open on dbCon2 while it re-queries each ticket on dbCon, so both connections are in use together
' inside its loop. Both connection objects must already exist, because every method opens them
' unconditionally.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography
Imports System.Windows.Forms
Imports System.Management
Imports System.Web
Imports Interop


Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by sacar_totales_re to the fecha column of the last session ticket it reads; it keeps
    ''' its previous value when the session has no tickets.
    ''' </summary>
    Public fecha_de_arqueo_reimprimido As String
    ''' <summary>
    ''' Inside showgridfact the parameter of the same name shadows this field, so that method never
    ''' reads or writes it.
    ''' </summary>
    Public local As String

    ''' <summary>
    ''' Fills the grid of list_anot_caja with the anotaciones_de_caja rows whose fecha lies between
    ''' the two date boxes of that form, both ends included as BETWEEN does.
    ''' </summary>
    Public Sub showgrid_anotaciones_caja()

        If dbCon IsNot Nothing Then

            ' Closing first lets Open start from a closed state, because opening a connection that
            ' is already open raises an error; Close on a closed connection does nothing.
            dbCon.Close()
        End If
        dbCon.Open()

        Dim MysqlCmd As MySqlCommand
        Dim Mysqladapt As MySqlDataAdapter
        Dim MysqlDTS As DataSet
        Dim i As Integer = 1


        With list_anot_caja

            MysqlCmd = New MySqlCommand


            MysqlCmd.Connection = dbCon
            MysqlCmd.CommandText = "SELECT * FROM anotaciones_de_caja where fecha between @fecha1 And @fecha2"
            MysqlCmd.Parameters.AddWithValue("@fecha1", .fechalistados1.Text)
            MysqlCmd.Parameters.AddWithValue("@fecha2", .fechalistados2.Text)
            MysqlCmd.CommandType = CommandType.Text
            MysqlCmd.Connection = dbCon

            Mysqladapt = New MySqlDataAdapter(MysqlCmd)
            MysqlDTS = New DataSet

            ' Fill copies all rows into memory, so the grid stays populated after the connection
            ' is closed below.
            Mysqladapt.Fill(MysqlDTS)
            .DataGrid4.DataSource = MysqlDTS.Tables(0).DefaultView

        End With

        dbCon.Close()

    End Sub

    ''' <summary>
    ''' Uses the same pattern as showgrid_anotaciones_caja, over recargas_KRD13M and the
    ''' list_reckrd13m form.
    ''' </summary>
    Public Sub showgrid_recargas_krd13m()

        If dbCon IsNot Nothing Then

            dbCon.Close()
        End If
        dbCon.Open()

        Dim MysqlCmd As MySqlCommand
        Dim Mysqladapt As MySqlDataAdapter
        Dim MysqlDTS As DataSet
        Dim i As Integer = 1


        With list_reckrd13m

            MysqlCmd = New MySqlCommand


            MysqlCmd.Connection = dbCon
            MysqlCmd.CommandText = "SELECT * FROM recargas_KRD13M where fecha between @fecha1 And @fecha2"
            MysqlCmd.Parameters.AddWithValue("@fecha1", .fechalistados1.Text)
            MysqlCmd.Parameters.AddWithValue("@fecha2", .fechalistados2.Text)
            MysqlCmd.CommandType = CommandType.Text
            MysqlCmd.Connection = dbCon

            Mysqladapt = New MySqlDataAdapter(MysqlCmd)
            MysqlDTS = New DataSet

            Mysqladapt.Fill(MysqlDTS)
            .DataGrid4.DataSource = MysqlDTS.Tables(0).DefaultView

        End With

        dbCon.Close()


    End Sub

    ''' <summary>
    ''' Lists facturas in the date range of list_fact. The string "0" in local, tpv or cliente means
    ''' no filter on that column, and anuladas chooses whether rows with anulado = '1' are included.
    ''' </summary>
    Public Sub showgridfact(ByVal local As String, ByVal tpv As String, ByVal cliente As String, ByVal anuladas As Boolean)

        If dbCon IsNot Nothing Then

            dbCon.Close()
        End If
        dbCon.Open()

        Dim MysqlCmd As MySqlCommand
        Dim Mysqladapt As MySqlDataAdapter
        Dim MysqlDTS As DataSet
        Dim i As Integer = 1

        With list_fact

            MysqlCmd = New MySqlCommand


            MysqlCmd.Connection = dbCon
            ' This first chain picks the query from local and tpv; for example, local "2", tpv
            ' "0", cliente "0" and anuladas False selects the non-annulled invoices of local 2 in
            ' the range.
            If local = "0" And cliente = "0" Then
                If anuladas = True Then

                    MysqlCmd.CommandText = "SELECT * FROM facturas where (fecha between @fecha1 And @fecha2)"

                Else

                    MysqlCmd.CommandText = "SELECT * FROM facturas where (fecha between @fecha1 And @fecha2) and (anulado <> '1')"
                End If
            ElseIf local <> "0" And tpv = "0" Then
                If anuladas = True Then
                    MysqlCmd.CommandText = "SELECT * FROM facturas where (local = @local)and (fecha between @fecha1 And @fecha2)"

                Else

                    MysqlCmd.CommandText = "SELECT * FROM facturas where (local = @local)and (fecha between @fecha1 And @fecha2) and (anulado <> '1')"
                End If
            ElseIf local <> "0" And tpv <> "0" Then
                If anuladas = True Then

                    MysqlCmd.CommandText = "SELECT * FROM facturas where (local = @local)and (tpv = @tpv)and (fecha between @fecha1 And @fecha2)"

                Else

                    MysqlCmd.CommandText = "SELECT * FROM facturas where (local = @local)and (tpv = @tpv)and (fecha between @fecha1 And @fecha2) and (anulado <> '1')"
                End If
            ElseIf local = "0" And tpv <> "0" Then


            End If
            ' When a client is given with local "0", this block replaces whatever text the first
            ' chain set; for example, local "0", cliente "15" and anuladas True lists every
            ' invoice of client 15 in the range at any local.
            If local = "0" And cliente <> "0" Then

                If anuladas = True Then
                    MysqlCmd.CommandText = "SELECT * FROM facturas where (n_cliente = @cliente) and (fecha between @fecha1 And @fecha2)"

                Else

                    MysqlCmd.CommandText = "SELECT * FROM facturas where (n_cliente = @cliente) and (fecha between @fecha1 And @fecha2) and (anulado <> '1')"
                End If

                If local <> "0" And tpv = "0" Then
                    If anuladas = True Then
                        MysqlCmd.CommandText = "SELECT * FROM facturas where (n_cliente = @cliente) and (local = @local) and (fecha between @fecha1 And @fecha2)"

                    Else
                        MysqlCmd.CommandText = "SELECT * FROM facturas where (n_cliente = @cliente) and (local = @local) and (fecha between @fecha1 And @fecha2) and (anulado <> '1')"
                    End If
                ElseIf local <> "0" And tpv <> "0" Then

                    If anuladas = True Then
                        MysqlCmd.CommandText = "SELECT * FROM facturas where (n_cliente = @cliente) and (local = @local)and (tpv = @tpv)and (fecha between @fecha1 And @fecha2)"

                    Else

                        MysqlCmd.CommandText = "SELECT * FROM facturas where (n_cliente = @cliente) and (local = @local)and (tpv = @tpv)and (fecha between @fecha1 And @fecha2) and (anulado <> '1')"
                    End If
                ElseIf local = "0" And tpv <> "0" Then


                End If
            End If

            ' All five parameters are added whichever query text was chosen, so each variant can
            ' refer to any of them.
            MysqlCmd.Parameters.AddWithValue("@local", local)
            MysqlCmd.Parameters.AddWithValue("@tpv", tpv)
            MysqlCmd.Parameters.AddWithValue("@cliente", cliente)
            MysqlCmd.Parameters.AddWithValue("@fecha1", .fechalistados1.Text)
            MysqlCmd.Parameters.AddWithValue("@fecha2", .fechalistados2.Text)

            ' Clearing the source first drops the previous binding before the new view is
            ' attached.
            .DataGrid4.DataSource = Nothing

            MysqlCmd.CommandType = CommandType.Text


            MysqlCmd.Connection = dbCon

            Mysqladapt = New MySqlDataAdapter(MysqlCmd)
            MysqlDTS = New DataSet

            Mysqladapt.Fill(MysqlDTS)
            .DataGrid4.DataSource = MysqlDTS.Tables(0).DefaultView

        End With

        dbCon.Close()

    End Sub

    ''' <summary>
    ''' Computes cash-up totals for one session from its non-annulled tickets and invoices and
    ''' writes them to the tpv form, then starts seller identification unless tpv.ide_cama is "1".
    ''' </summary>
    Public Sub sacar_totales_re(ByVal sesion As String)

        Dim conexion_ok As Boolean = True
        Dim Obtenercodigo1 As String
        Dim ObtenerRecibo As String
        Dim notfact As Integer = 0
        Dim acumulado_recargas As Double
        Dim acumulado_invitaciones As Double
        Dim acumulado_ventas As Double
        Dim acumuladorv As Double
        Dim acumuladorh As Double
        Dim acumuladorc As Double
        Dim contador_tickets As Integer
        Dim total_vc As String
        Dim total_vt As String
        Dim total_vh As String
        Dim total_r As String
        Dim total_i As String
        Dim total_c As String
        'CONEXION AL SERVIDOR MYSQL'
        If dbCon2 IsNot Nothing Then

            dbCon2.Close()
        End If

        ' If the open fails, the error is shown, recorded through insertar_notificacion and passed
        ' to gestion_de_error, and the method returns without touching the totals.
        Try
            dbCon2.Open()
        Catch myerror As MySqlException
            MsgBox(myerror.Message)

            insertar_notificacion("Sacar totales re " + myerror.Message, "0")


            gestion_de_error(myerror.Message)

            conexion_ok = False


        End Try
        If Not conexion_ok Then Exit Sub

        Dim MysqlCmd As New MySqlCommand

        MysqlCmd.Connection = dbCon2
        MysqlCmd.CommandText = "SELECT * FROM `tickets` WHERE (sesion=@sesion) and ( anulado <> '1');"
        MysqlCmd.Parameters.AddWithValue("@sesion", sesion)
        MysqlCmd.CommandType = CommandType.Text

        'here we go on select on mysql'
        Dim Myreader As MySqlDataReader

        ' This reader holds dbCon2 until it is closed, which is why each ticket is re-read on the
        ' separate dbCon inside the loop.
        Myreader = MysqlCmd.ExecuteReader()

        'we read all the records from the database'
        While (Myreader.Read())
            Obtenercodigo1 = Myreader("id")


            fecha_de_arqueo_reimprimido = Myreader("fecha")

            conexion_ok = True



            'CONEXION AL SERVIDOR MYSQL'
            If dbCon IsNot Nothing Then

                dbCon.Close()
            End If
            ' dbCon is closed and reopened once per ticket, so a session of N tickets opens it N
            ' times.
            dbCon.Open()

            Try

            Catch myerror As MySqlException
                MsgBox(myerror.Message)

                insertar_notificacion("Sacar totales re " + myerror.Message, "0")

                gestion_de_error(myerror.Message)

                conexion_ok = False


            End Try

            Dim MysqlCmd2 As New MySqlCommand

            MysqlCmd2.Connection = dbCon
            MysqlCmd2.CommandText = "SELECT * FROM `tickets` WHERE `ID`=@id;"
            MysqlCmd2.Parameters.AddWithValue("@id", Obtenercodigo1)
            MysqlCmd2.CommandType = CommandType.Text

            'here we go on select on mysql'
            Dim Myreader2 As MySqlDataReader

            Myreader2 = MysqlCmd2.ExecuteReader()

            'we read all the records from the database'
            While (Myreader2.Read())

                ' Amounts are split by f_pago. "Contado" adds importe_entregado_fp1 to
                ' acumulado_ventas unless tipo is "Recarga". "Tarjeta" and "Huella" add fp1 to
                ' acumuladorv or acumuladorh and add fp2 to acumulado_ventas. "TC" adds fp1 to
                ' acumuladorc, and any other f_pago adds nothing. For example, a "Tarjeta" ticket
                ' with fp1 30 and fp2 5 raises acumuladorv by 30 and acumulado_ventas by 5.
                Select Case Myreader2.Item("f_pago")
                    Case "Contado"
                        If Myreader2.Item("tipo") <> "Recarga" Then
                            acumulado_ventas = acumulado_ventas + CDbl(Myreader2("importe_entregado_fp1"))
                        End If
                    Case "Tarjeta"
                        acumuladorv = acumuladorv + CDbl(Myreader2("importe_entregado_fp1"))
                        acumulado_ventas = acumulado_ventas + CDbl(Myreader2("importe_entregado_fp2"))
                    Case "Huella"

                        acumuladorh = acumuladorh + CDbl(Myreader2("importe_entregado_fp1"))
                        acumulado_ventas = acumulado_ventas + CDbl(Myreader2("importe_entregado_fp2"))

                    Case "TC"
                        acumuladorc = acumuladorc + CDbl(Myreader2("importe_entregado_fp1"))
                    Case Else
                End Select
                ' Every row read is counted, whatever its f_pago or tipo.
                contador_tickets = contador_tickets + 1
                ' tipo drives a second set of totals from importe_total: "Recarga" and
                ' "Invitacion" each have their own accumulator, while "Venta" and any other tipo
                ' add nothing here.
                Select Case Myreader2.Item("tipo")

                    Case "Recarga"
                        acumulado_recargas = acumulado_recargas + CDbl(Myreader2("importe_total"))

                    Case "Invitacion"
                        acumulado_invitaciones = acumulado_invitaciones + CDbl(Myreader2("importe_total"))

                    Case "Venta"

                    Case Else

                End Select


            End While

        End While

        dbCon.Close()

        ' Closing dbCon2 also ends the outer reader; the invoice count below reopens the
        ' connection.
        dbCon2.Close()

        Dim conexion_facturas_ok As Boolean = True

        'CONEXION AL SERVIDOR MYSQL'
        If dbCon2 IsNot Nothing Then

            dbCon2.Close()
        End If
        dbCon2.Open()

        Try

        Catch myerror As MySqlException
            MsgBox(myerror.Message)

            insertar_notificacion("Sacar totales re " + myerror.Message, "0")

            gestion_de_error(myerror.Message)

            conexion_facturas_ok = False


        End Try

        Dim MysqlCmd3 As New MySqlCommand

        MysqlCmd3.Connection = dbCon2
        MysqlCmd3.CommandText = "SELECT * FROM `Facturas` WHERE (sesion=@sesion) and (anulado <> '1');"
        MysqlCmd3.Parameters.AddWithValue("@sesion", sesion)
        MysqlCmd3.CommandType = CommandType.Text

        'here we go on select on mysql'
        Dim Myreader3 As MySqlDataReader

        ' Only the number of matching invoice rows is kept; their columns are not read.
        Myreader3 = MysqlCmd3.ExecuteReader

        While (Myreader3.Read())

            notfact = notfact + 1
        End While

        dbCon2.Close()


        ObtenerRecibo = contador_tickets


        ' desv is a percentage taken off each total. With desv "10" and acumulado_ventas 200,
        ' total_vc becomes 200 - 200*10/100 = 180, rounded to two decimals. acumuladorc is never
        ' reduced, and a blank or "0" desv copies the sums unchanged.
        If listarqueos.desv.Text = "0" Or listarqueos.desv.Text = "" Then

            total_vc = acumulado_ventas
            total_vt = acumuladorv
            total_vh = acumuladorh
            total_r = acumulado_recargas
            total_i = acumulado_invitaciones
            total_c = acumuladorc

        Else

            ' The arithmetic converts desv.Text to a number implicitly, so the box must hold
            ' numeric text.
            total_vc = Math.Round(acumulado_ventas - (acumulado_ventas * listarqueos.desv.Text / 100), 2)
            total_vt = Math.Round(acumuladorv - (acumuladorv * listarqueos.desv.Text / 100), 2)
            total_vh = Math.Round(acumuladorh - (acumuladorh * listarqueos.desv.Text / 100), 2)
            total_r = Math.Round(acumulado_recargas - (acumulado_recargas * listarqueos.desv.Text / 100), 2)
            total_i = Math.Round(acumulado_invitaciones - (acumulado_invitaciones * listarqueos.desv.Text / 100), 2)
            total_c = acumuladorc

        End If

        ' The counts and totals are written as text into the tpv form, together with the session
        ' they belong to.
        tpv.totfact.Text = notfact
        tpv.totti.Text = contador_tickets
        tpv.totvc.Text = total_vc
        tpv.totvt.Text = total_vt
        tpv.totvh.Text = total_vh
        tpv.totr.Text = total_r
        tpv.toti.Text = total_i
        tpv.totc.Text = total_c
        tpv.sesion_arqueo.Text = sesion
        ObtenerRecibo = total_vc + total_vt + total_vh + total_r + total_c

        Dim Fecha As String

        Fecha = Format(Now.Date, "yyyy/MM/dd")

        'buscar su nombre e insertarlo'

        If tpv.ide_cama.Text <> "1" Then

            ' When ide_cama is anything but "1", the entrdat prompt is labelled for seller
            ' identification and entdatos is called with tpv.nt, this form and 1. Otherwise the
            ' seller fields are set to "Defecto" directly.
            entrdat.Label1.Text = "IDENTIFICACION DE VENDEDOR - Pase la Tarjeta o teclee su numero"
            entrdat.entdatos(tpv.nt, Me, 1)
        Else
            tpv.codcam.Text = "0"
            tpv.Nvend.Text = "Defecto"
            tpv.N_usuario = "Defecto"
        End If

    End Sub

End Class
