Imports MySql.Data.MySqlClient

Public Class listcama


    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    '---------------------------------------
    'Modificacion del camarero
    '----------------------------------------

    Private Sub listcama_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    ''' <summary>
    ''' Fills the edit fields from the `camareros` record whose ID is in the first cell of the
    ''' clicked row. CellContentClick, CellContentDoubleClick and CellDoubleClick repeat the same
    ''' steps. A click on cell content raises both CellContentClick and CellClick, so one click can
    ''' run the query twice. Each run closes the shared connection before opening it.
    ''' </summary>
    Private Sub DataGrid1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid1.CellClick

        Dim imagn As Byte()

        ' DataGridView reports -1 for the column header row, which has no record behind it.
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        Dim idcelda = DataGrid1.Rows(e.RowIndex).Cells.Item(0).Value

        ' Checking for Nothing before ToString lets a row with an empty first cell return quietly
        ' instead of throwing.
        If idcelda Is Nothing OrElse idcelda.ToString = "" Then
            Exit Sub
        End If

        Dim ID2 = DataGrid1.Rows(e.RowIndex).Cells.Item(0).Value

        Dim prev As Boolean = True
        Dim dr As IDataReader

        ' form1.dbCon is shared with the rest of the program. Closing it first means the Open
        ' below starts from a closed connection, whatever state the last user left it in.
        If Not form1.dbCon Is Nothing Then
            form1.dbCon.Close()
        End If

        ' If Open fails, the message is shown and the handler returns with the form fields
        ' untouched.
        Try
            form1.dbCon.Open()
        Catch myerror As MySqlException
            MsgBox(myerror.Message)
            prev = False
            Exit Sub
        End Try

        ' The command is bound to the shared connection, so it only works while that connection
        ' stays open from the step above.
        Dim comm As New MySqlCommand


        comm.Connection = form1.dbCon


        ' The ID is bound as a parameter instead of being joined into the SQL text.
        comm.CommandText = "SELECT * FROM `camareros` WHERE `ID`=@id;"
        comm.Parameters.AddWithValue("@id", Str(ID2))

        comm.CommandType = CommandType.Text

        dr = comm.ExecuteReader()

        ' Each row read overwrites every field, so if several rows matched, the form would show
        ' the last one.
        While dr.Read()
            ncod.Text = dr!id
            nombre.Text = dr!nombre
            apellidos.Text = dr!apellidos
            falta.Text = dr!fechaalta
            email.Text = dr!email
            telefono.Text = dr!telefono
            usuario.Text = dr!usuario

            Try
                ' A DBNull image column makes the cast throw. The empty Catch leaves imagn as
                ' Nothing, so the check below can skip drawing.
                imagn = CType(dr("imagen"), Byte())
            Catch ex As Exception
            End Try
            Label11.Text = dr!filename
            Dim act As String = dr!activo
            Dim enca As String = dr!encargado
            Dim gest As String = dr!gestion
            ntarjeta.Text = dr!N_Tarjeta
            Me.pw1.Text = dr!password

            ' activo and encargado are read as text, so only the exact value "1" ticks a box. "0",
            ' an empty string or any other text clears it.
            If act = "1" Then
                CheckBox1.Checked = True
            Else
                CheckBox1.Checked = False
            End If
            If enca = "1" Then
                CheckBox2.Checked = True
            Else
                CheckBox2.Checked = False
            End If

            ' With no image, the connection is closed and the handler returns at once instead of
            ' passing Nothing to form1.Bytes_imagen.
            If imagn Is Nothing Then
                form1.dbCon.Close()
                Exit Sub
            End If
            ' form1.Bytes_imagen receives the raw bytes together with Label8.Text and the
            ' PictureBox1 control it should fill.
            form1.Bytes_imagen(imagn, Label8.Text, PictureBox1)
        End While

        ' Reached only when the loop ends without the early exit for a missing image. It closes
        ' the shared connection for the next caller.
        form1.dbCon.Close()

    End Sub

    ''' <summary>
    ''' Does the same load as DataGrid1_CellClick, but runs only when the click lands on a cell's
    ''' content.
    ''' </summary>
    Private Sub DataGrid1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid1.CellContentClick

        Dim imagn As Byte()

        If e.RowIndex < 0 Then
            Exit Sub
        End If
        Dim idcelda = DataGrid1.Rows(e.RowIndex).Cells.Item(0).Value

        If idcelda.ToString = "" Then
            Exit Sub
        End If

        Dim ID2 = DataGrid1.Rows(e.RowIndex).Cells.Item(0).Value

        Dim prev As Boolean = True
        Dim dr As IDataReader

        If Not form1.dbCon Is Nothing Then
            form1.dbCon.Close()
        End If

        Try
            form1.dbCon.Open()
        Catch myerror As MySqlException
            MsgBox(myerror.Message)
            prev = False
            Exit Sub
        End Try

        Dim comm As New MySqlCommand


        comm.Connection = form1.dbCon


        comm.CommandText = "SELECT * FROM `camareros` WHERE `ID`=@id;"
        comm.Parameters.AddWithValue("@id", Str(ID2))

        comm.CommandType = CommandType.Text

        dr = comm.ExecuteReader()

        While dr.Read()
            ncod.Text = dr!id
            nombre.Text = dr!nombre
            apellidos.Text = dr!apellidos
            falta.Text = dr!fechaalta
            email.Text = dr!email
            telefono.Text = dr!telefono
            usuario.Text = dr!usuario

            Try
                imagn = CType(dr("imagen"), Byte())
            Catch ex As Exception
            End Try
            Label11.Text = dr!filename

            Dim act As String = dr!activo
            Dim enca As String = dr!encargado
            Dim gest As String = dr!gestion
            ntarjeta.Text = dr!N_Tarjeta
            Me.pw1.Text = dr!password
            If act = "1" Then
                CheckBox1.Checked = True
            Else
                CheckBox1.Checked = False
            End If
            If enca = "1" Then
                CheckBox2.Checked = True
            Else
                CheckBox2.Checked = False
            End If

            If imagn Is Nothing Then
                form1.dbCon.Close()
                Exit Sub
            End If
            form1.Bytes_imagen(imagn, Label8.Text, PictureBox1)
        End While

        form1.dbCon.Close()


    End Sub

    ''' <summary>
    ''' Does the same load on a double-click of cell content. Unlike the single-click handlers, a
    ''' missing image only skips drawing, and the loop and the final Close still run.
    ''' </summary>
    Private Sub DataGrid1_CellContentDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid1.CellContentDoubleClick

        Dim imagn As Byte()

        If e.RowIndex < 0 Then
            Exit Sub
        End If
        Dim idcelda = DataGrid1.Rows(e.RowIndex).Cells.Item(0).Value

        If idcelda.ToString = "" Then
            Exit Sub
        End If

        Dim ID2 = DataGrid1.Rows(e.RowIndex).Cells.Item(0).Value

        Dim prev As Boolean = True
        Dim dr As IDataReader

        If Not form1.dbCon Is Nothing Then
            form1.dbCon.Close()
        End If

        Try
            form1.dbCon.Open()
        Catch myerror As MySqlException
            MsgBox(myerror.Message)
            prev = False
            Exit Sub
        End Try

        Dim comm As New MySqlCommand


        comm.Connection = form1.dbCon


        comm.CommandText = "SELECT * FROM `camareros` WHERE `ID`=@id;"
        comm.Parameters.AddWithValue("@id", Str(ID2))

        comm.CommandType = CommandType.Text

        dr = comm.ExecuteReader()

        While dr.Read()
            ncod.Text = dr!id
            nombre.Text = dr!nombre
            apellidos.Text = dr!apellidos
            pw1.Text = dr!password
            falta.Text = dr!fechaalta
            email.Text = dr!email
            telefono.Text = dr!telefono
            usuario.Text = dr!usuario

            Try
                imagn = CType(dr("imagen"), Byte())
            Catch ex As Exception
            End Try
            Label11.Text = dr!filename
            Dim act As String = dr!activo
            Dim enca As String = dr!encargado
            Dim gest As String = dr!gestion
            ntarjeta.Text = dr!N_Tarjeta

            If act = "1" Then
                CheckBox1.Checked = True
            Else
                CheckBox1.Checked = False
            End If
            If enca = "1" Then
                CheckBox2.Checked = True
            Else
                CheckBox2.Checked = False
            End If


            If imagn IsNot Nothing Then form1.Bytes_imagen(imagn, Label8.Text, PictureBox1)
        End While

        form1.dbCon.Close()

    End Sub

    ''' <summary>
    ''' Public entry that loads one record by the ID text it is given, with no grid row involved;
    ''' Timer1_Tick calls it with the current ncod value. Besides the fields the grid handlers fill,
    ''' it sets the fifteen permission checkboxes from their columns through permiso.
    ''' </summary>
    Public Sub cargar_Datos_cama(ByVal id As String)

        Dim imagn As Byte()
        Dim prev As Boolean = True
        Dim dr As IDataReader

        If Not form1.dbCon Is Nothing Then
            form1.dbCon.Close()
        End If

        Try
            form1.dbCon.Open()
        Catch myerror As MySqlException
            MsgBox(myerror.Message)
            prev = False
            Exit Sub
        End Try

        Dim comm As New MySqlCommand


        comm.Connection = form1.dbCon


        comm.CommandText = "SELECT * FROM `camareros` WHERE `ID`=@id;"
        ' The id string is bound exactly as given, without the Str conversion the grid handlers
        ' apply to the cell value.
        comm.Parameters.AddWithValue("@id", id)

        comm.CommandType = CommandType.Text

        dr = comm.ExecuteReader()

        While dr.Read()
            ncod.Text = dr!id
            nombre.Text = dr!nombre
            apellidos.Text = dr!apellidos
            pw1.Text = dr!password
            falta.Text = dr!fechaalta
            email.Text = dr!email
            telefono.Text = dr!telefono
            usuario.Text = dr!usuario

            Try
                imagn = CType(dr("imagen"), Byte())
            Catch ex As Exception
            End Try
            Label11.Text = dr!filename
            Dim act As String = dr!activo
            Dim enca As String = dr!encargado
            Dim gest As String = dr!gestion
            ntarjeta.Text = dr!N_Tarjeta

            If act = "1" Then
                CheckBox1.Checked = True
            Else
                CheckBox1.Checked = False
            End If
            If enca = "1" Then
                CheckBox2.Checked = True
            Else
                CheckBox2.Checked = False
            End If

            ' A single Try wraps all fifteen assignments. permiso already turns unreadable values
            ' into Unchecked, so this Try only guards the checkbox assignments themselves. If one
            ' of them fails, the boxes after it keep their previous state.
            Try
                v_conf.CheckState = permiso(dr, "configuracion")
                v_Vend.CheckState = permiso(dr, "vendedores")
                v_u.CheckState = permiso(dr, "usuarios")
                v_ds.CheckState = permiso(dr, "departamentos")
                v_lf.CheckState = permiso(dr, "fichajes")
                v_li.CheckState = permiso(dr, "incidencias")
                v_la.CheckState = permiso(dr, "accesos")
                v_hc.CheckState = permiso(dr, "horarios")
                v_cat.CheckState = permiso(dr, "codigos")
                v_fa.CheckState = permiso(dr, "familias")
                v_os.CheckState = permiso(dr, "ofertas")
                v_rc.CheckState = permiso(dr, "reservas")
                v_va.CheckState = permiso(dr, "ventas")
                v_lt.CheckState = permiso(dr, "locales")
                v_ct.CheckState = permiso(dr, "configuracion_tpv")
            Catch ex As Exception
            End Try

            ' Unlike the grid handlers, there is no Nothing check here. The Try swallows whatever
            ' Bytes_imagen does with a missing image, and the loop carries on.
            Try
                form1.Bytes_imagen(imagn, Label8.Text, PictureBox1)
            Catch ex As Exception
            End Try
        End While

        form1.dbCon.Close()

    End Sub

    ''' <summary>
    ''' Turns one permission column into a checkbox state by converting the value to Integer and
    ''' casting it to CheckState, where 0 is Unchecked, 1 is Checked and 2 is Indeterminate. For
    ''' example, a stored 1 gives Checked. A missing column, DBNull or non-numeric text makes the
    ''' lookup or CInt throw, and the Catch returns Unchecked. Integers outside 0 to 2 are not
    ''' rejected here.
    ''' </summary>
    Private Function permiso(ByVal dr As IDataReader, ByVal campo As String) As CheckState
        Try
            Return CType(CInt(dr(campo)), CheckState)
        Catch ex As Exception
            Return CheckState.Unchecked
        End Try
    End Function

    ''' <summary>
    ''' Handles a double-click anywhere in a cell with the same load as
    ''' DataGrid1_CellContentDoubleClick, drawing only when an image was read.
    ''' </summary>
    Private Sub DataGrid1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid1.CellDoubleClick

        Dim imagn As Byte()

        If e.RowIndex < 0 Then
            Exit Sub
        End If
        Dim idcelda = DataGrid1.Rows(e.RowIndex).Cells.Item(0).Value

        If idcelda.ToString = "" Then
            Exit Sub
        End If

        Dim ID2 = DataGrid1.Rows(e.RowIndex).Cells.Item(0).Value

        Dim prev As Boolean = True
        Dim dr As IDataReader

        If Not form1.dbCon Is Nothing Then
            form1.dbCon.Close()
        End If

        Try
            form1.dbCon.Open()
        Catch myerror As MySqlException
            MsgBox(myerror.Message)
            prev = False
            Exit Sub
        End Try

        Dim comm As New MySqlCommand


        comm.Connection = form1.dbCon


        comm.CommandText = "SELECT * FROM `camareros` WHERE `ID`=@id;"
        comm.Parameters.AddWithValue("@id", Str(ID2))

        comm.CommandType = CommandType.Text

        dr = comm.ExecuteReader()

        While dr.Read()
            ncod.Text = dr!id
            nombre.Text = dr!nombre
            apellidos.Text = dr!apellidos
            falta.Text = dr!fechaalta
            email.Text = dr!email
            telefono.Text = dr!telefono
            usuario.Text = dr!usuario

            Try
                imagn = CType(dr("imagen"), Byte())
            Catch ex As Exception
            End Try
            Label11.Text = dr!filename
            Dim act As String = dr!activo
            Dim enca As String = dr!encargado
            Dim gest As String = dr!gestion
            ntarjeta.Text = dr!N_Tarjeta
            pw1.Text = dr!password

            If act = "1" Then
                CheckBox1.Checked = True
            Else
                CheckBox1.Checked = False
            End If
            If enca = "1" Then
                CheckBox2.Checked = True
            Else
                CheckBox2.Checked = False
            End If

            If imagn IsNot Nothing Then form1.Bytes_imagen(imagn, Label8.Text, PictureBox1)
        End While

        form1.dbCon.Close()

    End Sub
    ''' <summary>
    ''' Clicking the card number box opens modtarj as a modal dialog, so this form waits until that
    ''' dialog closes.
    ''' </summary>
    Private Sub ntarjeta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ntarjeta.Click
        modtarj.ShowDialog()
    End Sub
    Private Sub ntarjeta_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ntarjeta.TextChanged

    End Sub

    ''' <summary>
    ''' Saves the edited record through form1.Modificar_camareros. An empty OpenFileDialog1.FileName
    ''' means no new picture was chosen, so the stored file name from Label11 is sent with "No".
    ''' Otherwise the chosen path is sent with "Si". CInt(ncod.Text) needs ncod to hold a whole
    ''' number, so a record must be loaded before saving.
    ''' </summary>
    Private Sub guar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles guar.Click

        If OpenFileDialog1.FileName = "" Then
            form1.Modificar_camareros(CInt(ncod.Text), Me.Label11.Text, "No")
        Else
            form1.Modificar_camareros(CInt(ncod.Text), OpenFileDialog1.FileName, "Si")

        End If


        ' The notification text records the ID and user name, and is sent only after the save call
        ' has returned.
        form1.insertar_notificacion("Modificado Staff User: " & Me.ncod.Text & " - " & Me.usuario.Text, "0")

        MsgBox("Cambios guardados")

        ' Hide, rather than Close, keeps this form instance and its OpenFileDialog1.FileName for
        ' the next time the form is shown.
        Me.Hide()
    End Sub

    Private Sub modi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles modi.Click

    End Sub

    ''' <summary>
    ''' Lets the user pick a picture and previews it. It then writes a resized copy next to the
    ''' original, with "mini" added before the extension. That copy is what PictureBox1 finally
    ''' shows.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        Dim largo As Integer

        Me.OpenFileDialog1.Filter = "Archivos Jpg|*.jpg|Archivos Bmp|*.bmp|Archivos Gif|*.gif|Archivos de íconos|*.ico"

        Me.OpenFileDialog1.ShowDialog()

        Try

            Me.PictureBox1.Load(Me.OpenFileDialog1.FileName)
            Me.PictureBox1.Width = 45
            Me.PictureBox1.Height = 45
            Me.imagenred.Image = form1.resizeImage(Me.OpenFileDialog1.FileName)
            Me.Label1.Text = Me.OpenFileDialog1.FileName

            largo = Len(Me.Label1.Text)
            ' Splits the path four characters from the end, which assumes a dot plus a
            ' three-letter extension. For "C:\img\foto.jpg", largo is 15. The first 11 characters,
            ' "C:\img\foto", get "mini" appended, followed by ".jpg" from position 12, giving
            ' "C:\img\fotomini.jpg".
            Me.nom2.Text = Mid(Me.Label1.Text, 1, largo - 4) + "mini" + Mid(Me.Label1.Text, largo - 3, largo)

            ' The resized image from form1.resizeImage is saved at the new path and loaded back,
            ' so PictureBox1 ends up showing the small copy rather than the original.
            Me.imagenred.Image.Save(nom2.Text)
            Me.PictureBox1.Load(nom2.Text)

        Catch ex As Exception
            MsgBox("No se cargo la imagen")
        End Try
        ' Runs even after a failure in the block above, so Label1 always ends up holding the
        ' dialog's file name.
        Me.Label1.Text = Me.OpenFileDialog1.FileName
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Reruns the Vendedores search with its current text, passing "1" or "0" depending on
    ''' Vendedores.CheckBox1, so the list reflects any change just made. It then hides this form.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim incluir_bajas As String
        If Vendedores.CheckBox1.Checked = True Then
            incluir_bajas = "1"
        Else
            incluir_bajas = "0"
        End If
        form1.showgridbus_vend(Vendedores.que.Text, incluir_bajas)
        Me.Hide()


    End Sub


    ''' <summary>
    ''' Each of these PictureBox handlers passes one text box and this form to entrdat.entdatos,
    ''' with 0 as the last argument; only the target box differs between them.
    ''' </summary>
    Private Sub PictureBox10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click
        entrdat.entdatos(Me.ntarjeta, Me, 0)
    End Sub

    Private Sub PictureBox9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click
        entrdat.entdatos(Me.pw2, Me, 0)
    End Sub

    Private Sub PictureBox2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        entrdat.entdatos(Me.nombre, Me, 0)
    End Sub

    Private Sub PictureBox8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click
        entrdat.entdatos(Me.pw1, Me, 0)
    End Sub

    Private Sub PictureBox7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        entrdat.entdatos(Me.usuario, Me, 0)
    End Sub

    Private Sub PictureBox6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        entrdat.entdatos(Me.email, Me, 0)
    End Sub

    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        entrdat.entdatos(Me.telefono, Me, 0)
    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        entrdat.entdatos(Me.apellidos, Me, 0)
    End Sub

    ''' <summary>
    ''' Loads the record for the current ncod text and then turns the timer off, so each time the
    ''' timer is enabled the reload happens only once.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Me.cargar_Datos_cama(Me.ncod.Text)
        Me.Timer1.Enabled = False

    End Sub
End Class
