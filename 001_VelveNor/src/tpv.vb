Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
Public Class tpv
    ' Seller signed in (set by form1.identificacion_usuario_TARJETA) and its permissions.
    Public N_usuario, activo, encargado, gestion As String
    ' Receipt printed by imprimir_cosa_a_alguien (a top-up, for example).
    Public titulo_c, importe_c, concepto_c, a_aquien_c, importe_n_saldo_c As String

    Private Sub tpv_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If DataGridView1.Columns.Count = 0 Then
            For Each c As String In New String() {"cod_art", "desc_Art", "num_Art", "importe", "tarifa", "iva", "dto", "invitacion"}
                DataGridView1.Columns.Add(c, c)
            Next
            For Each c As String In New String() {"cod_art", "tarifa", "iva", "dto", "invitacion"}
                DataGridView1.Columns(c).Visible = False
            Next
        End If
        cargar_familias()
    End Sub

    ''' <summary>
    ''' Shows on fam1..fam9 the families of page Npagfam (familias.pagina, posicion 1 to 9).
    ''' </summary>
    Private Sub cargar_familias()
        Dim fam() As Button = {fam1, fam2, fam3, fam4, fam5, fam6, fam7, fam8, fam9}
        Dim idfam() As Label = {idfam1, idfam2, idfam3, idfam4, idfam5, idfam6, idfam7, idfam8, idfam9}
        For i As Integer = 0 To 8
            fam(i).Text = "" : idfam(i).Text = ""
        Next
        If Not form1.dbCon Is Nothing Then form1.dbCon.Close()
        form1.dbCon.Open()
        Dim cmd As New MySqlCommand("SELECT id, descripcion, posicion FROM familias WHERE pagina = @pagina", form1.dbCon)
        cmd.Parameters.AddWithValue("@pagina", Npagfam.Text)
        Dim dr As MySqlDataReader = cmd.ExecuteReader
        While dr.Read
            Dim p As Integer = Val(dr("posicion") & "")
            If p >= 1 And p <= 9 Then fam(p - 1).Text = dr("descripcion") & "" : idfam(p - 1).Text = dr("id") & ""
        End While
        dr.Close()
        form1.dbCon.Close()
    End Sub

    ''' <summary>
    ''' Shows on art1..art39 the articles of family nfamilia on page Npagart. An article may sit in
    ''' up to ten families (familia, familia2..familia10), each with its own pagina and posicion.
    ''' </summary>
    Private Sub cargar_articulos()
        Dim art() As Button = {art1, art2, art3, art4, art5, art6, art7, art8, art9, art10, art11, art12, art13, art14, art15, art16, art17, art18, art19, art20, _
                               art21, art22, art23, art24, art25, art26, art27, art28, art29, art30, art31, art32, art33, art34, art35, art36, art37, art38, art39}
        Dim idart() As Label = {idart1, idart2, idart3, idart4, idart5, idart6, idart7, idart8, idart9, idart10, idart11, idart12, idart13, idart14, idart15, idart16, idart17, idart18, idart19, idart20, _
                                idart21, idart22, idart23, idart24, idart25, idart26, idart27, idart28, idart29, idart30, idart31, idart32, idart33, idart34, idart35, idart36, idart37, idart38, idart39}
        For i As Integer = 0 To 38
            art(i).Text = "" : idart(i).Text = "" : art(i).Visible = False
        Next
        If Not form1.dbCon Is Nothing Then form1.dbCon.Close()
        form1.dbCon.Open()
        Dim cmd As New MySqlCommand("SELECT * FROM articulos WHERE @f IN (familia, familia2, familia3, familia4, familia5, familia6, familia7, familia8, familia9, familia10)", form1.dbCon)
        cmd.Parameters.AddWithValue("@f", nfamilia.Text)
        Dim dr As MySqlDataReader = cmd.ExecuteReader
        While dr.Read
            For Each k As String In New String() {"", "2", "3", "4", "5", "6", "7", "8", "9", "10"}
                Dim p As Integer = Val(dr("posicion" & k) & "")
                If dr("familia" & k) & "" = nfamilia.Text And dr("pagina" & k) & "" = Npagart.Text And p >= 1 And p <= 39 Then
                    art(p - 1).Text = dr("descripcion") & ""
                    idart(p - 1).Text = dr("ID") & ""
                    art(p - 1).Visible = True
                End If
            Next
        End While
        dr.Close()
        form1.dbCon.Close()
    End Sub

    Private Sub fam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fam1.Click, fam2.Click, fam3.Click, fam4.Click, fam5.Click, fam6.Click, fam7.Click, fam8.Click, fam9.Click
        Dim n As String = Mid(CType(sender, Button).Name, 4)
        nfamilia.Text = CType(Controls.Find("idfam" & n, True)(0), Label).Text
        Npagart.Text = "1"
        cargar_articulos()
    End Sub

    Private Sub sig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sig.Click, ant.Click
        Npagfam.Text = Math.Max(1, Val(Npagfam.Text) + IIf(sender Is sig, 1, -1))
        cargar_familias()
    End Sub

    Private Sub sigart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sigart.Click, antart.Click
        Npagart.Text = Math.Max(1, Val(Npagart.Text) + IIf(sender Is sigart, 1, -1))
        cargar_articulos()
    End Sub

    ' Keypad: the quantity for the next article.
    Private Sub tecla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button53.Click, Button49.Click, Button48.Click, Button47.Click, Button45.Click, Button44.Click, Button42.Click, Button43.Click, Button38.Click, Button39.Click, Button52.Click
        cantidad.Text &= CType(sender, Button).Text
    End Sub

    Private Sub Button51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button51.Click
        cantidad.Text = ""
    End Sub

    ''' <summary>
    ''' An article button adds one line: the keypad quantity (1 if empty) at the price of the
    ''' till's tariff (pc1..pc9 by ntarifa), less the next-line discount ndto.
    ''' </summary>
    Private Sub art_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art1.Click, art2.Click, art3.Click, art4.Click, art5.Click, art6.Click, art7.Click, art8.Click, art9.Click, art10.Click, art11.Click, art12.Click, art13.Click, art14.Click, art15.Click, art16.Click, art17.Click, art18.Click, art19.Click, art20.Click, art21.Click, art22.Click, art23.Click, art24.Click, art25.Click, art26.Click, art27.Click, art28.Click, art29.Click, art30.Click, art31.Click, art32.Click, art33.Click, art34.Click, art35.Click, art36.Click, art37.Click, art38.Click, art39.Click
        Dim id As String = CType(Controls.Find("idart" & Mid(CType(sender, Button).Name, 4), True)(0), Label).Text
        If id = "" Then Exit Sub
        Dim cant As Double = IIf(Val(Replace(cantidad.Text, ",", ".")) = 0, 1, Val(Replace(cantidad.Text, ",", ".")))
        Dim tarifa As String = IIf(Val(ntarifa.Text) < 1 Or Val(ntarifa.Text) > 9, "1", ntarifa.Text)
        Dim desc As String = "", precio As Double, iva As String = "0"
        If Not form1.dbCon Is Nothing Then form1.dbCon.Close()
        form1.dbCon.Open()
        Dim cmd As New MySqlCommand("SELECT * FROM articulos WHERE ID = @id", form1.dbCon)
        cmd.Parameters.AddWithValue("@id", id)
        Dim dr As MySqlDataReader = cmd.ExecuteReader
        While dr.Read
            desc = dr("descripcion") & ""
            precio = Val(Replace(dr("pc" & tarifa) & "", ",", "."))
            iva = dr("iva") & ""
        End While
        dr.Close()
        form1.dbCon.Close()
        Dim dto As Double = Val(ndto.Text)
        añadir_linea(id, desc, CStr(cant), CStr(Math.Round(cant * precio * (1 - dto / 100), 2)), tarifa, iva, CStr(dto), "0")
        cantidad.Text = ""
    End Sub

    ''' <summary>
    ''' Adds a line to the open ticket. importe is the line total with VAT; iva is the index of
    ''' the VAT rate (listart.ComboBox1); invitacion "1" charges nothing.
    ''' </summary>
    Public Sub añadir_linea(ByVal cod_art As String, ByVal desc_art As String, ByVal num_art As String, ByVal importe As String, ByVal tarifa As String, ByVal iva As String, ByVal dto As String, ByVal invitacion As String)
        If DataGridView1.Columns.Count = 0 Then tpv_Load(Me, EventArgs.Empty)
        If invitacion = "1" Then importe = "0"
        DataGridView1.Rows.Add(cod_art, desc_art, num_art, Format(CDbl(importe), "0.00"), tarifa, iva, dto, invitacion)
        calcular_total()
    End Sub

    Private Sub calcular_total()
        Dim t As Double = 0
        For Each r As DataGridViewRow In DataGridView1.Rows
            t += CDbl(r.Cells("importe").Value)
        Next
        total.Text = Format(t, "0.00")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        DataGridView1.Rows.Remove(DataGridView1.CurrentRow)
        calcular_total()
    End Sub

    ' Cerrar Ticket: the payment is chosen in fpago, which closes the ticket.
    Private Sub Button54_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button54.Click
        If DataGridView1.Rows.Count = 0 Then Exit Sub
        fpago.ShowDialog()
    End Sub

    ''' <summary>
    ''' Closes the open ticket: one l_tickets row per line and the tickets row (paid in full with
    ''' formapago, Contado by default), then starts the next ticket number.
    ''' </summary>
    Public Sub accion_Cerrar_Ticket()
        If DataGridView1.Rows.Count = 0 Then Exit Sub
        Dim fecha As String = Format(Now, "yyyy/MM/dd")
        Dim hora As String = Format(Now, "HH:mm:ss")
        If formapago.Text = "" Then formapago.Text = "Contado"
        If Nticket.Text = "" Then Nticket.Text = form1.ultticket()
        calcular_total()
        If Not form1.dbCon Is Nothing Then form1.dbCon.Close()
        form1.dbCon.Open()
        For Each r As DataGridViewRow In DataGridView1.Rows
            Dim cant As Double = Val(Replace(r.Cells("num_Art").Value & "", ",", "."))
            Dim importe As Double = CDbl(r.Cells("importe").Value)
            Dim civa As Double = importe / IIf(cant = 0, 1, cant)
            Dim rate As Double = tasa_iva(r.Cells("iva").Value & "")
            Dim cm As New MySqlCommand("INSERT INTO l_tickets(N_ticket,cod_art,desc_Art,num_Art,Cod_cliente,Nombre_cliente,fecha,hora,Cod_Camarero,Nombre_camarero,tarifa,precio_SIVA,precio_CIVA,dto,TOTAL_IMPORTE_SDTO,TOTAL_IMPORTE) " & _
                                       "values(@N_ticket,@cod_art,@desc_Art,@num_Art,@Cod_cliente,@Nombre_cliente,@fecha,@hora,@Cod_Camarero,@Nombre_camarero,@tarifa,@precio_SIVA,@precio_CIVA,@dto,@sdto,@total)", form1.dbCon)
            cm.Parameters.AddWithValue("@N_ticket", Nticket.Text)
            cm.Parameters.AddWithValue("@cod_art", r.Cells("cod_art").Value & "")
            cm.Parameters.AddWithValue("@desc_Art", r.Cells("desc_Art").Value & "")
            cm.Parameters.AddWithValue("@num_Art", cant)
            cm.Parameters.AddWithValue("@Cod_cliente", codcli.Text)
            cm.Parameters.AddWithValue("@Nombre_cliente", ncli.Text)
            cm.Parameters.AddWithValue("@fecha", fecha)
            cm.Parameters.AddWithValue("@hora", hora)
            cm.Parameters.AddWithValue("@Cod_Camarero", codcam.Text)
            cm.Parameters.AddWithValue("@Nombre_camarero", Nvend.Text)
            cm.Parameters.AddWithValue("@tarifa", r.Cells("tarifa").Value & "")
            cm.Parameters.AddWithValue("@precio_SIVA", Math.Round(civa / (1 + rate / 100), 2))
            cm.Parameters.AddWithValue("@precio_CIVA", civa)
            cm.Parameters.AddWithValue("@dto", Val(r.Cells("dto").Value & ""))
            cm.Parameters.AddWithValue("@sdto", IIf(Val(r.Cells("dto").Value & "") >= 100, 0, importe / (1 - Val(r.Cells("dto").Value & "") / 100)))
            cm.Parameters.AddWithValue("@total", importe)
            cm.ExecuteNonQuery()
        Next
        Dim ct As New MySqlCommand("INSERT INTO tickets(N_ticket,local,tpv,sesion,vendedor,cliente,f_pago,fecha,hora,importe_entregado_fp1,importe_devuelto,importe_entregado_fp2,importe_total,tipo,comedor,sala,anulado) " & _
                                   "values(@N_ticket,@local,@tpv,@sesion,@vendedor,@cliente,@f_pago,@fecha,@hora,@total,'0','0',@total,'Venta',@comedor,@sala,'0')", form1.dbCon)
        ct.Parameters.AddWithValue("@N_ticket", Nticket.Text)
        ct.Parameters.AddWithValue("@local", Nlocal.Text)
        ct.Parameters.AddWithValue("@tpv", Ntpv.Text)
        ct.Parameters.AddWithValue("@sesion", Nsesion.Text)
        ct.Parameters.AddWithValue("@vendedor", codcam.Text)
        ct.Parameters.AddWithValue("@cliente", codcli.Text)
        ct.Parameters.AddWithValue("@f_pago", formapago.Text)
        ct.Parameters.AddWithValue("@fecha", fecha)
        ct.Parameters.AddWithValue("@hora", hora)
        ct.Parameters.AddWithValue("@total", CDbl(total.Text))
        ct.Parameters.AddWithValue("@comedor", comedor.Text)
        ct.Parameters.AddWithValue("@sala", nsala.Text)
        ct.ExecuteNonQuery()
        form1.dbCon.Close()
        form1.insertar_notificacion("Ticket " & Nticket.Text & " cerrado: " & total.Text & " " & formapago.Text, "0")
        DataGridView1.Rows.Clear()
        total.Text = "0,00"
        formapago.Text = ""
        ndto.Text = "0"
        Nticket.Text = form1.ultticket()
    End Sub

    ' The VAT rate (%) of a line's VAT index (listart.ComboBox1).
    Private Function tasa_iva(ByVal iva As String) As Double
        If Val(iva) < listart.ComboBox1.Items.Count Then Return Val(listart.ComboBox1.Items(Val(iva)))
        Return 0
    End Function

    ''' <summary>
    ''' Crear Factura: the open ticket's invoice (form1.nueva_Factura keeps its number) in
    ''' crear_factura, its base and VAT taken line by line at each line's rate.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If DataGridView1.Rows.Count = 0 Then Exit Sub
        calcular_total()
        Dim base As Double = 0
        For Each r As DataGridViewRow In DataGridView1.Rows
            base += CDbl(r.Cells("importe").Value) / (1 + tasa_iva(r.Cells("iva").Value & "") / 100)
        Next
        With crear_factura
            .tipo.Text = "N"
            .serie_f.Text = My.Settings.Serie_facturas
            .n_fact.Text = form1.nueva_Factura(Nticket.Text)
            .comedor.Text = comedor.Text
            .sala.Text = nsala.Text
            .total.Text = total.Text
            .base_i.Text = Format(base, "0.00")
            .imp_iva.Text = Format(CDbl(total.Text) - Math.Round(base, 2), "0.00")
        End With
        crear_factura.ShowDialog()
    End Sub

    ' Salas: the pavilion and room of the ticket, picked in tpv_salas.
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        form1.llenarcomedores()
        tpv_salas.ShowDialog()
    End Sub

    ' Vales: a voucher for an amount, numbered after the last one (as Vale_x_importe goes on).
    Private Sub Button30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button30.Click
        Vale_x_importe.n_vale.Text = form1.ultvale()
        Vale_x_importe.ShowDialog()
    End Sub

    ''' <summary>
    ''' Sale paid with the identified member's balance (usuarios.saldo).
    ''' </summary>
    Public Sub finalizar_pago_huella()
        If DataGridView1.Rows.Count = 0 Then Exit Sub
        calcular_total()
        If Not form1.dbCon Is Nothing Then form1.dbCon.Close()
        form1.dbCon.Open()
        Dim cm As New MySqlCommand("update usuarios set saldo = saldo - @total Where ID = @id", form1.dbCon)
        cm.Parameters.AddWithValue("@total", CDbl(total.Text))
        cm.Parameters.AddWithValue("@id", codcli.Text)
        cm.ExecuteNonQuery()
        form1.dbCon.Close()
        formapago.Text = "Huella" ' the payment name the cash count and the balances analysis read
        accion_Cerrar_Ticket()
    End Sub

    ' Top-up of the identified member by the amount typed on the keypad.
    Public Sub cont_rec()
        If Val(Replace(cantidad.Text, ",", ".")) <= 0 Then MsgBox("Teclee el importe a recargar") : Exit Sub
        form1.recargar(codcli.Text, ncli.Text, codcam.Text, Nvend.Text, Replace(cantidad.Text, ".", ","), Ntpv.Text, Nlocal.Text)
        cantidad.Text = ""
    End Sub

    ' Balance check of the identified member.
    Public Sub cont_compo()
        MsgBox("Saldo de " & ncli.Text & ": " & saldo.Text)
    End Sub

    ' The discount of the member's customer type (tipo_cliente.descuento) applies to the lines.
    Public Sub comprobar_tipo_cliente()
        If Not form1.dbCon Is Nothing Then form1.dbCon.Close()
        form1.dbCon.Open()
        Dim cmd As New MySqlCommand("SELECT descuento FROM tipo_cliente WHERE ID = @id", form1.dbCon)
        cmd.Parameters.AddWithValue("@id", tcli.Text)
        Dim d As Object = cmd.ExecuteScalar()
        form1.dbCon.Close()
        ndto.Text = IIf(d Is Nothing OrElse IsDBNull(d), "0", CStr(d))
    End Sub

    Public Sub cliente_Defecto()
        codcli.Text = "0"
        ncli.Text = "Contado"
        Ncliente.Text = "Contado"
        saldo.Text = "0"
        tcli.Text = "0"
        ndto.Text = "0"
    End Sub

    Public Sub imprimir_cosa_a_alguien()
        Dim pd As New PrintDocument
        AddHandler pd.PrintPage, AddressOf prt_cosa_PrintPage
        Try
            pd.Print()
        Catch ex As Exception
            form1.gestion_de_error(ex.ToString)
        End Try
    End Sub

    Private Sub prt_cosa_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        Dim f As New Font("Arial", 9)
        Dim y As Integer = 10
        For Each l As String In New String() {nempresa.Text, titulo_c, Format(Now, "dd/MM/yyyy HH:mm"), concepto_c & ": " & importe_c, a_aquien_c, "Saldo: " & importe_n_saldo_c}
            e.Graphics.DrawString(l, f, Brushes.Black, 10, y)
            y += 18
        Next
        e.HasMorePages = False
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ' Arquear y Cerrar Sesion: the cash count of the till (arqueos, read by the Listado de Arqueos) ends the session.
    ' sacar_totales_re puts the session's totals on the till's boxes (tot*), then asks for the next seller.
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim empleado As String = codcam.Text
        form1.sacar_totales_re(Nsesion.Text)
        If Not form1.dbCon Is Nothing Then form1.dbCon.Close()
        form1.dbCon.Open()
        Dim cmd As New MySqlCommand("INSERT INTO arqueos (fecha_Arqueo, local, tpv, empleado, sesion, tickets, facturas, ventas_contado, ventas_tarjeta, ventas_huella, ventas_tc, recargas, invitaciones) " &
                                    "values(@fecha, @local, @tpv, @empleado, @sesion, @tickets, @facturas, @vc, @vt, @vh, @c, @r, @i)", form1.dbCon)
        cmd.Parameters.AddWithValue("@fecha", Format(Now, "yyyy/MM/dd"))
        cmd.Parameters.AddWithValue("@local", Nlocal.Text)
        cmd.Parameters.AddWithValue("@tpv", Ntpv.Text)
        cmd.Parameters.AddWithValue("@empleado", empleado)
        cmd.Parameters.AddWithValue("@sesion", sesion_arqueo.Text)
        cmd.Parameters.AddWithValue("@tickets", Val(totti.Text))
        cmd.Parameters.AddWithValue("@facturas", Val(totfact.Text))
        cmd.Parameters.AddWithValue("@vc", CDbl(totvc.Text))
        cmd.Parameters.AddWithValue("@vt", CDbl(totvt.Text))
        cmd.Parameters.AddWithValue("@vh", CDbl(totvh.Text))
        cmd.Parameters.AddWithValue("@c", CDbl(totc.Text))
        cmd.Parameters.AddWithValue("@r", CDbl(totr.Text))
        cmd.Parameters.AddWithValue("@i", CDbl(toti.Text))
        cmd.ExecuteNonQuery()
        form1.dbCon.Close()
        Nsesion.Text = form1.ultsesion()
    End Sub

    ' Cliente, Ver Saldo, Recargar and Modificar Datos: the customer passes the card or types the number
    ' (or, with none typed, puts the finger on the reader), and form1's identification goes on with
    ' tipooperacion: ident, Comprobacion (cont_compo), Recarga (cont_rec), Modificacion (moddatoclitpv).
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click, Button8.Click, Button9.Click, Button10.Click
        tipooperacion.Text = IIf(sender Is Button8, "Comprobacion", IIf(sender Is Button9, "Recarga", IIf(sender Is Button10, "Modificacion", "ident")))
        entrdat.Label1.Text = "IDENTIFICACION DE CLIENTE - Pase la Tarjeta o teclee su numero"
        Dim tarjeta As New TextBox
        entrdat.entdatos(tarjeta, Me, 0)
        If tarjeta.Text <> "" Then
            form1.identificacion_cliente_TARJETA(tarjeta.Text)
        Else
            Dim huella As String = NSDK.NDSK_GetHuella()
            If huella <> "" Then form1.UserIdentify_tpv(huella)
        End If
    End Sub

    ' Cliente Contado: the ticket goes back to the cash customer.
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        cliente_Defecto()
    End Sub

    ' Alta Cliente: the new member's window, as the members' list opens it.
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        usuarios.Button1_Click(sender, e)
    End Sub

    ' Vendedor: the seller passes the card or types the number (form1.identificacion_usuario_TARJETA).
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        entrdat.Label1.Text = "IDENTIFICACION DE VENDEDOR - Pase la Tarjeta o teclee su numero"
        entrdat.entdatos(nt, Me, 1)
    End Sub

    ' Arqueos / Saldo Caja: Ver Saldo Caja, Añadir y Descontar Anotacion Saldo Caja.
    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        comsal.ShowDialog()
    End Sub

    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        añadir_saldo_caja.ShowDialog()
    End Sub

    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click
        descontar_saldo_caja.ShowDialog()
    End Sub
End Class
