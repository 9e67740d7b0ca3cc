' Identifies a customer either by card number or by fingerprint, copying the matching `usuarios`
' row into the text boxes of the `tpv` and `Carta_Virtual` forms, and into `crear_factura` when
' requested. The card lookup then continues the pending till action chosen by
' `tpv.tipooperacion.Text`. The fingerprint path asks NSDK for a match and turns the result into a
' customer id. It then reads only the name and hands off to `CodeSearch_tpv`. Both paths share the
' form-level `dbCon` connection, closing it before reopening it and closing it when done.
Imports MySql.Data.MySqlClient

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    Public ruta As String
    ''' <summary>
    ''' Set only by the card lookup, to the id of the last matched row; it is not cleared when no
    ''' row matches, so it can still hold a previous customer's id.
    ''' </summary>
    Public ID_cliente As String
    Public saldo As String
    Public activoc As String
    Public puntos As String

    ''' <summary>
    ''' `Str` adds a leading space for non-negative numbers, so a count of 5 is shown as " 5".
    ''' </summary>
    Public Sub ActInfoDB_dtpv()
        altacliente.Text1.Text = Str(NSDK.NSDK_GetNumDB)
    End Sub

    Public Sub identificacion_cliente_TARJETA(ByVal TARJETA As String)
        Dim id_leido As String
        Dim identificado As Boolean = True
        Dim operacion As String
        ' Closing first lets `Open` run whether or not a previous call left the connection open.
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        Try
            dbCon.Open()
        Catch myerror As MySqlException
            MsgBox(myerror.Message)
            insertar_notificacion("Error " & myerror.Message, "0")
            gestion_de_error(myerror.Message)
            identificado = False

        End Try
        ' When the connection cannot be opened, the method returns before the forms are reset, so
        ' the previous customer's data stays on screen.
        If identificado = False Then Exit Sub

        With tpv
            Dim dbCom As New MySql.Data.MySqlClient.MySqlCommand()
            dbCom.Connection = dbCon
            dbCom.CommandText = "SELECT * FROM `usuarios` WHERE tarjeta=@tarjeta or tarjeta2=@tarjeta;"
            dbCom.Parameters.AddWithValue("@tarjeta", TARJETA)
            dbCom.CommandType = CommandType.Text
            ' Both forms are reset before reading, so a card that matches no row leaves zeros and
            ' blanks instead of the previous customer's data.
            tpv.saldo.Text = "0"
            tpv.codcli.Text = "0"
            tpv.puntos.Text = "0"
            tpv.tcli.Text = "0"
            tpv.APEL_CLI.Text = ""
            tpv.DIRECC_CLI.Text = ""
            tpv.DNI_CLI.Text = ""
            tpv.ncli.Text = ""
            tpv.scli.Text = "0"
            tpv.Ncliente.Text = ""
            tpv.activoc.Text = ""

            Carta_Virtual.saldo.Text = "0"
            Carta_Virtual.codcli.Text = "0"
            Carta_Virtual.puntos.Text = "0"
            Carta_Virtual.tcli.Text = "0"
            Carta_Virtual.APEL_CLI.Text = ""
            Carta_Virtual.DIRECC_CLI.Text = ""
            Carta_Virtual.DNI_CLI.Text = ""
            Carta_Virtual.ncli.Text = ""
            Carta_Virtual.scli.Text = "0"
            Carta_Virtual.Ncliente.Text = ""
            Carta_Virtual.activoc.Text = ""

            Dim reader As IDataReader = dbCom.ExecuteReader
            ' The query matches either card column, so several rows can match; each row overwrites
            ' the fields and the last one wins. `id_leido` keeps that last id for the Modificacion
            ' branch.
            While reader.Read
                id_leido = reader.Item("id")
                ID_cliente = reader.Item("id")
                .codcli.Text = reader.Item("id")
                .Ncliente.Text = reader.Item("nombre")
                .saldo.Text = reader.Item("saldo")
                .codcli.Text = reader.Item("id")
                .puntos.Text = reader.Item("puntos")
                .tcli.Text = reader.Item("tipo_cliente")
                .activoc.Text = reader.Item("activo")
                .APEL_CLI.Text = reader.Item("apellidos")
                ' Only address and DNI are guarded; if assigning them fails, the cleared blank
                ' value stays and reading continues.
                Try
                    .DIRECC_CLI.Text = reader.Item("direccion")
                Catch ex As Exception

                End Try
                Try
                    .DNI_CLI.Text = reader.Item("dni")
                Catch ex As Exception

                End Try
                .ncli.Text = reader.Item("nombre")
                .scli.Text = reader.Item("saldo")


                'carta Virtual

                Carta_Virtual.codcli.Text = reader.Item("id")
                Carta_Virtual.Ncliente.Text = reader.Item("nombre")
                Carta_Virtual.saldo.Text = reader.Item("saldo")
                Carta_Virtual.codcli.Text = reader.Item("id")
                Carta_Virtual.puntos.Text = reader.Item("puntos")
                Carta_Virtual.tcli.Text = reader.Item("tipo_cliente")
                Carta_Virtual.activoc.Text = reader.Item("activo")
                Carta_Virtual.APEL_CLI.Text = reader.Item("apellidos")
                Try
                    Carta_Virtual.DIRECC_CLI.Text = reader.Item("direccion")
                Catch ex As Exception

                End Try
                Try
                    Carta_Virtual.DNI_CLI.Text = reader.Item("dni")
                Catch ex As Exception

                End Try

                Carta_Virtual.ncli.Text = reader.Item("nombre")
                Carta_Virtual.scli.Text = reader.Item("saldo")

                ' A one-shot flag: the invoice form takes the first matched row only, and
                ' resetting it stops later rows and later calls from overwriting those fields.
                If modo_rellenar_dat_fact = True Then
                    crear_factura.ID_CLI.Text = reader.Item("id")
                    crear_factura.APE_CLI.Text = reader.Item("apellidos")
                    Try
                        crear_factura.DNI_CLI.Text = reader.Item("dni")
                    Catch ex As Exception

                    End Try
                    Try
                        crear_factura.DIRECC_CLI.Text = reader.Item("direccion")
                    Catch ex As Exception

                    End Try
                    crear_factura.N_CLI.Text = reader.Item("nombre")
                    modo_rellenar_dat_fact = False

                End If
            End While
        End With
        ' Runs only after both forms hold the new customer's values.
        tpv.comprobar_tipo_cliente()
        operacion = tpv.tipooperacion.Text


        ' Exact string match; any other value, including an empty one, does nothing here except
        ' close the connection below.
        Select Case tpv.tipooperacion.Text
            Case "ident"
                entrdat.Hide()

            Case "Venta"

                tpv.finalizar_pago_huella()
            Case "Recarga"

                tpv.cont_rec()


            Case "Comprobacion"


                tpv.cont_compo()


            Case "Modificacion"


                ' The password dialog is pre-filled from data that `cargardatoscliente` loads, so
                ' that load must come before it. Because `ShowDialog` blocks, the data form opens
                ' only after the password dialog closes.
                entrdat.Hide()
                moddatoclitpv.cargardatoscliente(id_leido)
                passtarj.cliente.Text = moddatoclitpv.nombre.Text
                passtarj.pass.Text = moddatoclitpv.pw1.Text
                passtarj.ShowDialog()
                ' Then the member's data to change, as CodeSearch_tpv opens them after a finger.
                moddatoclitpv.ShowDialog()
        End Select
        ' Reached after every branch, including after the modal dialogs return.
        dbCon.Close()
    End Sub

    Public Sub cmdSaveDB_Click_dtpv()
        Dim strFilename As String = ""
        ' With the setting at "1", a fixed local path is used. Otherwise `rut_serv.Text` is
        ' concatenated directly, so it must end in a separator, e.g. "\\srv\share\" gives
        ' "\\srv\share\bshubc.fdb".
        If My.Settings.reconstruir_huellas = "1" Then
            strFilename = "c:\infoBSPR2\bshubc.fdb"
        Else
            strFilename = rut_serv.Text & "bshubc.fdb"
        End If
        If (strFilename <> "") Then
            ' A return of 0 means saved; any other result shows nothing and logs nothing.
            If (NSDK.NSDK_SaveDB(strFilename) = 0) Then
                'SearchDB is saved to file successfully.
                MsgBox("Save SearchDB to file success !", , "Success")
                insertar_notificacion("Cargado el archivo de huellas perfectamente, " & strFilename, "0")

            End If
        Else
            MsgBox("You must enter filename !", , "Error")
            insertar_notificacion("Error al cargar archivo de huellas, ruta vacia ", "0")
        End If
        ' Refreshes whether or not the save succeeded.
        ActInfoDB()
    End Sub
    Public Function UserIdentify_tpv(ByVal sUserFIR As String) As String
        Dim ID_Nombre As String
        Dim ID As String
        ' An empty result means no enrolled fingerprint matched.
        ID_Nombre = NSDK.NDSK_IdentifyUser(sUserFIR, 5)
        If Not ID_Nombre = "" Then
            ID_Nombre = ID_Nombre
            ' Only the last four characters are kept as the customer id; for example, "XY0123"
            ' becomes "0123".
            ID_Nombre = Strings.Right(ID_Nombre, 4)
            tpv.codcli.Text = ID_Nombre
            ID = ID_Nombre


            Dim dbCom As New MySql.Data.MySqlClient.MySqlCommand()
            If Not dbCon Is Nothing Then
                dbCon.Close()
            End If
            dbCon.Open()


            dbCom.Connection = dbCon
            dbCom.CommandText = "SELECT * FROM usuarios where id = @id"
            dbCom.Parameters.AddWithValue("@id", ID_Nombre)
            dbCom.CommandType = CommandType.Text
            Dim reader As IDataReader = Nothing
            Try
                reader = dbCom.ExecuteReader
            Catch myerror As Exception
                insertar_notificacion("Error " & myerror.ToString, "0")
                gestion_de_error(myerror.ToString)
                ' On query failure, the jump skips both `dbCon.Close` and `CodeSearch_tpv`, so the
                ' connection stays open until the next method closes it before reopening.
                GoTo actualizar_dat_cliente
            End Try
            ' Only the name is copied; balance, points and the other fields are left as they were.
            While reader.Read
                tpv.Ncliente.Text = reader.Item("nombre")
                Carta_Virtual.Ncliente.Text = reader.Item("nombre")
            End While
            reader = Nothing

        Else
            'cliente desconocido
            MsgBox("Cliente Desconocido")
            ' An unknown customer is written into both forms as "Ninguno" with code "0", and the
            ' payment form is then opened modally.
            insertar_notificacion("Cliente Desconocido", "0")
            tpv.Ncliente.Text = "Ninguno"
            tpv.codcli.Text = "0"
            tpv.ncli.Text = "Ninguno"

            tpv.APEL_CLI.Text = ""
            tpv.DIRECC_CLI.Text = ""
            tpv.DNI_CLI.Text = ""
            Carta_Virtual.Ncliente.Text = "Ninguno"
            Carta_Virtual.codcli.Text = "0"
            Carta_Virtual.ncli.Text = "Ninguno"

            Carta_Virtual.APEL_CLI.Text = ""
            Carta_Virtual.DIRECC_CLI.Text = ""
            Carta_Virtual.DNI_CLI.Text = ""

            fpago.Show()
            fpago.Hide()
            Try
                ' Any exception from showing the payment dialog is ignored, and processing
                ' continues.
                fpago.ShowDialog()
            Catch ex As Exception

            End Try

        End If
        dbCon.Close()

        ' Called in both branches; for an unknown customer, `ID` is still Nothing, and the name
        ' and code are "Ninguno" and "0".
        CodeSearch_tpv(ID, tpv.Ncliente.Text, tpv.codcli.Text)

actualizar_dat_cliente:

    End Function
End Class
