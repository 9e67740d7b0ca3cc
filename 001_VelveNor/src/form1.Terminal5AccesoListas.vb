' Looks up a user read at terminal 5 and decides whether to grant access. It also fills
' department, section and user combo boxes on several forms from the MySQL database. CodeSearch5
' runs a parameterised query and copies the user's columns into form fields. It rejects inactive
' users, users past their end date, repeated entries or exits under anti-passback, and entries at
' full occupancy, signalling each case on the terminal's output and display. When access is
' granted in recording mode it calls anotar_fichaje5. Every method shares dbCon: each closes it,
' reopens it, reads from it and closes it again.
Imports System.Web
Imports System.Data.SqlClient
Imports System.Drawing.Text
Imports System.Security
Imports System.Xml.XPath
Imports KimLibDBF
Imports System.ComponentModel
Imports System.IO.Ports
Imports System.Data.OleDb
Imports System.Security.Permissions
Imports System.Windows
Imports Interop.NBioBSPCOMLib
Imports NITGEN.SDK.NBioBSP
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports MySql.Data.MySqlClient
Imports System.DirectoryServices
Imports KimLib01Net


Partial Public Class form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns True only when the user is accepted; every rejection, and every exit without a
    ''' matching row, leaves TarjetaOK at its default False.
    ''' </summary>
    Private Function CodeSearch5(ByVal xSearch As String, ByVal nombre As String) As Boolean
        Dim TarjetaOK As Boolean

        Dim opper As MySqlCommand

        ' "----" marks an unidentified read, so no query runs and the method returns False.
        If id_usu_term5 = "----" Then
            nom_usu_term5 = "Usuario No Identificado"
        Else
            opper = New MySqlCommand()

            ' Closing before Open resets the shared connection, since another method may have left
            ' it open.
            If dbCon IsNot Nothing Then
                dbCon.Close()
            End If

            dbCon.Open()

            opper.Connection = dbCon
            opper.CommandText = "SELECT * FROM usuarios where id = @id"
            opper.Parameters.AddWithValue("@id", xSearch)
            opper.CommandType = CommandType.Text
            Dim datas4 As IDataReader
            Dim dias_fuera_fecha As Integer
            Try
                datas4 = opper.ExecuteReader()
            Catch ex As Exception
                insertar_notificacion("Error " & ex.ToString, "0")
                dbCon.Close()
                Exit Function
            End Try

            ' Each row read overwrites the same fields. In recording mode the first row that
            ' reaches an accepting branch returns, and with no rows the loop is skipped and False
            ' is returned.
            While datas4.Read

                ' A NULL fecha_limite (no end date) sets fecha_limite5 to Date.MaxValue, which
                ' passes the expiry check below.
                Try
                    fecha_limite5 = datas4("fecha_limite")
                Catch ex As Exception
                    fecha_limite5 = Date.MaxValue
                End Try

                ' The photo bytes default to Nothing when the column is null or cannot be cast to
                ' a byte array.
                Try
                    imagen_u_t_5 = CType(datas4("imagen"), Byte())
                Catch ex As Exception
                    imagen_u_t_5 = Nothing
                End Try
                Try
                    dias_fuera_fecha = datas4("pases_fuera_fecha")

                    ' pases_fuera_fecha pushes the cut-off forward by that many days. With a limit
                    ' three days ago and 5 dias_fuera_fecha, the user is still accepted for two more
                    ' days. If the column is missing or unreadable, the limit stays as read.
                    fecha_limite5 = fecha_limite5.AddDays(dias_fuera_fecha)
                Catch ex As Exception

                End Try

                ' Unlike the reads around it, this one is not wrapped in Try, so a conversion
                ' failure propagates to the caller.
                pass_usu_term5 = datas4("password")
                Try
                    ' Daily and monthly access limits fall back to 0 when their columns are
                    ' missing or unreadable.
                    max_acc_dia_5 = datas4("Numero_Accesos_maximos_dia")
                Catch ex As Exception
                    max_acc_dia_5 = 0
                End Try
                Try
                    max_acc_mes_5 = datas4("Numero_Accesos_maximos_mes")
                Catch ex As Exception
                    max_acc_mes_5 = 0
                End Try


                ' A failure to read the name only clears TarjetaOK; the checks below still run and
                ' can set it to True again.
                Try

                    textcompro2.Text = datas4("nombre") & " " & datas4("apellidos")
                    nom_usu_term5 = datas4("nombre") & " " & datas4("apellidos")
                    id_usu_term5 = xSearch
                Catch ex As Exception
                    TarjetaOK = False
                End Try

                ' The schedule and the fifteen az/hz column pairs are copied without any Try, so a
                ' bad value in any of them aborts the method.
                nhorariora = datas4("HORARIO")

                siaccz1 = datas4("az1")
                haccz1 = datas4("hz1")
                siaccz2 = datas4("az2")
                haccz2 = datas4("hz2")
                siaccz3 = datas4("az3")
                haccz3 = datas4("hz3")
                siaccz4 = datas4("az4")
                haccz4 = datas4("hz4")
                siaccz5 = datas4("az5")
                haccz5 = datas4("hz5")
                siaccz6 = datas4("az6")
                haccz6 = datas4("hz6")
                siaccz7 = datas4("az7")
                haccz7 = datas4("hz7")
                siaccz8 = datas4("az8")
                haccz8 = datas4("hz8")
                siaccz9 = datas4("az9")
                haccz9 = datas4("hz9")
                siaccz10 = datas4("az10")
                haccz10 = datas4("hz10")
                siaccz11 = datas4("az11")
                haccz11 = datas4("hz11")
                siaccz12 = datas4("az12")
                haccz12 = datas4("hz12")
                siaccz13 = datas4("az13")
                haccz13 = datas4("hz13")
                siaccz14 = datas4("az14")
                haccz14 = datas4("hz14")
                siaccz15 = datas4("az15")
                haccz15 = datas4("hz15")


                ' The checks run in a fixed order: inactive, then past end date, then
                ' anti-passback. The first one that matches decides the outcome.
                Dim activo As Integer = datas4("activo")
                APBDF_5 = datas4("apbdf")

                If activo = 0 Then

                    Dim texto1 As String = KimLib01.StringLen20("     USUARIO     ")
                    Dim texto2 As String = KimLib01.StringLen20("     INACTIVO    ")
                    ' Every denial activates digital output 3 with argument 5 and writes two
                    ' StringLen20 lines to the display in a single call.
                    Dim cod1 As Byte = KBIOMAXctl5.ActivateDigitalOutput(3, 5)
                    cod1 = KBIOMAXctl5.WriteDisplay(texto1 & texto2)
                    ToolStripStatusLabel1.Text = "Usuario inactivo intentando fichar: " & nom_usu_term5 & " a las " & DateAndTime.Now.TimeOfDay.ToString()

                    TarjetaOK = False
                    b5enprocesoa3 = True
                ElseIf fecha_limite5 < DateAndTime.Now.Date Then


                    Dim texto1 As String = KimLib01.StringLen20("   FECHA DE BAJA   ")
                    Dim texto2 As String = KimLib01.StringLen20("    SOBREPASADA    ")
                    Dim cod1 As Byte = KBIOMAXctl5.ActivateDigitalOutput(3, 5)
                    cod1 = KBIOMAXctl5.WriteDisplay(texto1 & texto2)
                    ToolStripStatusLabel1.Text = "Usuario DE BAJA intentando fichar: " & nom_usu_term5 & " a las " & DateAndTime.Now.TimeOfDay.ToString()

                    TarjetaOK = False
                    b2enprocesoa5 = True

                ElseIf My.Settings.act_antipassback = "1" Then
                    Dim entrada_o_salida As String = ""

                    ' puerta5 selects which of the labels es1 to es15 supplies the direction, "E"
                    ' or "S". A value outside 1 to 15 leaves the direction empty, so no E/S check
                    ' matches and the user is accepted.
                    If Not (puerta5 = "0" Or puerta5 = 0) Then
                        Select Case puerta5

                            Case "1"
                                entrada_o_salida = es1.Text
                            Case "2"
                                entrada_o_salida = es2.Text
                            Case "3"
                                entrada_o_salida = es3.Text
                            Case "4"
                                entrada_o_salida = es4.Text
                            Case "5"
                                entrada_o_salida = es5.Text
                            Case "6"
                                entrada_o_salida = es6.Text
                            Case "7"
                                entrada_o_salida = es7.Text
                            Case "8"
                                entrada_o_salida = es8.Text
                            Case "9"
                                entrada_o_salida = es9.Text
                            Case "10"
                                entrada_o_salida = es10.Text
                            Case "11"
                                entrada_o_salida = es11.Text
                            Case "12"
                                entrada_o_salida = es12.Text
                            Case "13"
                                entrada_o_salida = es13.Text
                            Case "14"
                                entrada_o_salida = es14.Text
                            Case "15"
                                entrada_o_salida = es15.Text
                        End Select

                        ' Using the stored state APBDF_5: an entry with state "D" is rejected as
                        ' already inside, and an exit with state "F" is rejected as already
                        ' outside.
                        If entrada_o_salida = "E" And APBDF_5 = "D" Then

                            Dim texto1 As String = KimLib01.StringLen20("USTED YA ESTA DENTRO")
                            Dim texto2 As String = KimLib01.StringLen20("  DEBE SALIR ANTES  ")
                            Dim cod1 As Byte = KBIOMAXctl5.ActivateDigitalOutput(3, 5)
                            cod1 = KBIOMAXctl5.WriteDisplay(texto1 & texto2)
                            ToolStripStatusLabel1.Text = "Usuario DENTRO intentando ENTRAR DE NUEVO: " & nom_usu_term5 & " a las " & DateAndTime.Now.TimeOfDay.ToString()


                            TarjetaOK = False
                            b2enprocesoa5 = True

                        ElseIf entrada_o_salida = "S" And APBDF_5 = "F" Then

                            Dim texto1 As String = KimLib01.StringLen20(" USTED YA ESTA FUERA")
                            Dim texto2 As String = KimLib01.StringLen20("  DEBE ENTRAR ANTES ")
                            Dim cod1 As Byte = KBIOMAXctl5.ActivateDigitalOutput(3, 5)
                            cod1 = KBIOMAXctl5.WriteDisplay(texto1 & texto2)
                            ToolStripStatusLabel1.Text = "Usuario FUERA intentando SALIR DE NUEVO: " & nom_usu_term5 & " a las " & DateAndTime.Now.TimeOfDay.ToString()


                            TarjetaOK = False
                            b2enprocesoa5 = True
                        ElseIf My.Settings.aforo_max <> 0 And Int(ult_Acceso.af_act.Text) >= My.Settings.aforo_max And entrada_o_salida = "E" Then


                            Dim texto1 As String = KimLib01.StringLen20("  ACCESO DENEGADO   ")
                            Dim texto2 As String = KimLib01.StringLen20("AFORO MAX. ALCANZADO")
                            Dim cod1 As Byte = KBIOMAXctl5.ActivateDigitalOutput(3, 5)
                            cod1 = KBIOMAXctl5.WriteDisplay(texto1 & texto2)
                            ToolStripStatusLabel1.Text = "Aforo maximo alcanzado, acceso denegado: " & nom_usu_term5 & " a las " & DateAndTime.Now.TimeOfDay.ToString()
                            ' Only the occupancy denial is also stored as a notification, in
                            ' addition to the status bar message.
                            insertar_notificacion("Aforo maximo alcanzado, acceso denegado: " & nom_usu_term5 & " a las " & DateAndTime.Now.TimeOfDay.ToString(), "0")

                            TarjetaOK = False
                            b2enprocesoa5 = True
                        Else

                            ' This is the accepting path for a recognised door.
                            TarjetaOK = True
                            Select Case tipo5
                                ' In check-only mode nothing is recorded and the loop carries on.
                                ' The method then returns True after the reader is closed, whereas
                                ' the recording branches close it and return straight after
                                ' anote_fichaje5.
                                Case "Comprobacion"

                                    GroupBox1.Visible = True

                                Case Else

                                    acc_5_ok = True

                                    anotar_fichaje5(xSearch)
                                    datas4.Close()
                                    dbCon.Close()
                                    Return TarjetaOK


                            End Select

                        End If
                    Else

                        ' Door 0 skips all direction and occupancy checks and accepts just like
                        ' the branch above.
                        TarjetaOK = True
                        Select Case tipo5
                            Case "Comprobacion"

                                GroupBox1.Visible = True

                            Case Else

                                acc_5_ok = True

                                anotar_fichaje5(xSearch)
                                datas4.Close()
                                dbCon.Close()
                                Return TarjetaOK

                        End Select

                    End If

                Else


                    TarjetaOK = True
                    ' With anti-passback off, tipo5 is forced to "Fichaje", so even check mode
                    ' records the access and returns here.
                    tipo5 = "Fichaje"

                    acc_5_ok = True

                    anotar_fichaje5(xSearch)


                    dbCon.Close()

                    Return TarjetaOK


                End If

            End While

            ' Reached only when no row was read or after check-only mode.
            datas4.Close()
            datas4 = Nothing
            dbCon.Close()


        End If


        Return TarjetaOK
    End Function

    ''' <summary>
    ''' Rebuilds the department lists on seven combo boxes across several forms. Each box gets a
    ''' placeholder at index 0 and then one "id - descripcion" entry per row of DEPARTAMENTOS.
    ''' </summary>
    Sub llenardepartamentos()


        altausuario.departamentoALTA.Items.Clear()

        secciones.depsec.Items.Clear()

        secciones.depsecn.Items.Clear()

        fichemp.departamento.Items.Clear()
        listusu.departamento.Items.Clear()

        listacc.dep.Items.Clear()
        ALTA_USU_RFID_aCT.depa.Items.Clear()

        altausuario.departamentoALTA.Items.Add("Escoja Departamento")
        secciones.depsec.Items.Add("Escoja Departamento")
        secciones.depsecn.Items.Add("Escoja Departamento")
        listusu.departamento.Items.Add("Escoja Departamento")
        ' The access list uses an "all departments" entry and fichemp uses a "0 - " prefixed
        ' prompt, while the others share the same prompt text.
        listacc.dep.Items.Add("Todos los Departamentos")
        ALTA_USU_RFID_aCT.depa.Items.Add("Escoja Departamento")
        fichemp.departamento.Items.Add("0 - Seleccione Departamento")

        altausuario.departamentoALTA.SelectedIndex = 0
        secciones.depsec.SelectedIndex = 0
        secciones.depsecn.SelectedIndex = 0
        listusu.departamento.SelectedIndex = 0
        listacc.dep.SelectedIndex = 0
        ALTA_USU_RFID_aCT.depa.SelectedIndex = 0
        fichemp.departamento.SelectedIndex = 0

        Dim datas4 As IDataReader


        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If

        dbCon.Open()

        Dim opper = New MySqlCommand()
        opper.Connection = dbCon
        opper.CommandText = "SELECT * FROM DEPARTAMENTOS"
        opper.CommandType = CommandType.Text


        ' If the query fails, a notification is stored and the boxes keep only their placeholder.
        Try
            datas4 = opper.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Sub
        End Try


        While datas4.Read


            altausuario.departamentoALTA.Items.Add(CStr(datas4("id")) & " - " & CStr(datas4("descripcion")))
            secciones.depsec.Items.Add(CStr(datas4("id")) & " - " & CStr(datas4("descripcion")))
            secciones.depsecn.Items.Add(CStr(datas4("id")) & " - " & CStr(datas4("descripcion")))
            listusu.departamento.Items.Add(CStr(datas4("id")) & " - " & CStr(datas4("descripcion")))
            ' This line concatenates the raw values without CStr; ordinary values give the same
            ' text as the other boxes.
            fichemp.departamento.Items.Add(datas4("id") & " - " & datas4("descripcion"))
            listacc.dep.Items.Add(CStr(datas4("id")) & " - " & CStr(datas4("descripcion")))
            ALTA_USU_RFID_aCT.depa.Items.Add(CStr(datas4("id")) & " - " & CStr(datas4("descripcion")))

        End While

        datas4 = Nothing

        dbCon.Close()


        ' Selects the first real department on the registration form. With no departments, index 1
        ' is out of range, the exception is swallowed and the placeholder stays selected.
        Try
            altausuario.departamentoALTA.SelectedIndex = 1
        Catch ex As Exception

        End Try


    End Sub



    ''' <summary>
    ''' Fills the section boxes on listacc and fichemp with the sections whose ndepartamento equals
    ''' id, each shown as "id - seccion" after a "0 - " placeholder.
    ''' </summary>
    Sub llenarsecciones_list_fichajes(ByVal id As String)

        With listacc

            fichemp.seccion.Items.Clear()
            .sec.Items.Clear()
            fichemp.seccion.Items.Add("0 - Seleccione Seccion")
            .sec.Items.Add("0 - Todas")
            fichemp.seccion.SelectedIndex = 0

            .sec.SelectedIndex = 0
            Dim datas10 As IDataReader

            If dbCon IsNot Nothing Then
                dbCon.Close()
            End If

            dbCon.Open()


            Dim opper10 = New MySql.Data.MySqlClient.MySqlCommand()
            opper10.Connection = dbCon
            opper10.CommandText = "SELECT * FROM secciones where ndepartamento = @ndepartamento;"
            opper10.Parameters.AddWithValue("@ndepartamento", id)

            opper10.CommandType = CommandType.Text

            Try
                datas10 = opper10.ExecuteReader()
            Catch ex As Exception

                ' A query failure exits silently, leaving only the placeholders.
                Exit Sub
            End Try

            While datas10.Read
                .sec.Items.Add(datas10("id") & " - " & datas10("seccion"))
                fichemp.seccion.Items.Add(datas10("id") & " - " & datas10("seccion"))
            End While

            datas10 = Nothing
            dbCon.Close()

        End With

    End Sub


    ''' <summary>
    ''' Fills listacc.usuarioslistados with active users as "id - nombre apellidos", filtered by
    ''' department and section.
    ''' </summary>
    Sub llenarusuarios_limitado(ByVal dep As String, ByVal sec As String)
        If dep = "Todos" Then dep = "0"


        With listacc
            .usuarioslistados.Items.Clear()
            .usuarioslistados.Items.Add("0 - Todos los usuarios")
            .usuarioslistados.SelectedIndex = 0
            Dim datas10 As IDataReader

            If dbCon IsNot Nothing Then
                dbCon.Close()
            End If

            dbCon.Open()


            Dim opper10 = New MySql.Data.MySqlClient.MySqlCommand()
            opper10.Connection = dbCon

            ' Department "0" lists every active user and ignores sec. Section "0" filters by
            ' department only; otherwise both filters apply.
            Select Case dep
                Case "0"
                    opper10.CommandText = "SELECT * FROM USUARIOS where activo = '1'"
                Case Else
                    Select Case sec
                        Case "0"
                            opper10.CommandText = "SELECT * FROM USUARIOS where (departamento = @departamento) and ( activo = '1');"
                            opper10.Parameters.AddWithValue("@departamento", dep)
                        Case Else
                            opper10.CommandText = "SELECT * FROM USUARIOS where (departamento = @departamento) and (seccion = @seccion) and ( activo = '1');"
                            opper10.Parameters.AddWithValue("@departamento", dep)
                            opper10.Parameters.AddWithValue("@seccion", sec)
                    End Select

            End Select

            opper10.CommandType = CommandType.Text

            Try
                datas10 = opper10.ExecuteReader()
            Catch ex As Exception

                ' Failures are reported in ListBox1 from Err.Description, and the list keeps only
                ' its "0 - " entry.
                ListBox1.Items.Add("Error " & Err.Description)
                Exit Sub
            End Try

            While datas10.Read
                .usuarioslistados.Items.Add(datas10("id") & " - " & datas10("nombre") & " " & datas10("apellidos"))
            End While

            datas10 = Nothing
            dbCon.Close()


        End With
    End Sub

End Class
