' Fills controls on several forms from MySQL queries that all run over the shared connection
' dbCon. Each method closes dbCon if it is set and then reopens it. It then runs one command,
' copies the rows it reads into controls on other forms, and closes dbCon again, so the methods
' can be called in any order. Keys are usually taken from a combo box's text up to its first
' space. When a query fails, the error goes to insertar_notificacion. Course-type lookups also set
' a price, a listing date range and door and calendar fields.
Imports Microsoft.Win32
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports MySql
Imports System.Security.Cryptography
Imports System.IO.File
Imports System.Data.SqlClient
Imports NITGEN.SDK.NBioBSP

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds up Numero_usuarios over bookings of the machine in Reservas_maquinas.cod on the chosen
    ''' date whose hour falls strictly inside hora plus or minus min_reserva minutes. If the query
    ''' fails, the error is logged and passed on to the caller.
    ''' </summary>
    Public Function comprobar_disponibilidad_maquinas_manual() As Integer
        Dim myReader As IDataReader
        Dim nombre_maquina As String, longmaquina As Integer
        Dim sql2 As MySql.Data.MySqlClient.MySqlCommand
        Dim minmenor, minMayor As String
        Dim hora As Date
        Dim espacio As Integer
        Dim marca As String
        Dim suma_de_reservados As Integer = 0
        Dim i As Integer
        Try
            ' If nothing is selected, SelectedItem.ToString throws and the error is swallowed.
            ' longmaquina then stays 0, the loop below does not run and nombre_maquina stays
            ' Nothing.
            longmaquina = Len(reservas.ComboBox3.SelectedItem.ToString)
        Catch ex As Exception
        End Try
        ' Keeps the text before the first space. For "M3 Rower", the space is found at i=3, so
        ' espacio=2 and nombre_maquina is "M3".
        For i = 1 To longmaquina
            marca = Mid(reservas.ComboBox3.SelectedItem.ToString, i, 1)
            If marca = " " Then
                espacio = i - 1
                nombre_maquina = Mid(reservas.ComboBox3.SelectedItem.ToString, 1, espacio)
                Exit For
            End If
        Next

        ' Closing first means Open does not fail when an earlier method left dbCon open.
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        sql2 = New MySql.Data.MySqlClient.MySqlCommand
        sql2.Connection = dbCon
        Dim hora_pedida As Date
        ' On today's date, so min_reserva minutes before 00:10 fall on the day before.
        hora_pedida = Today.Add(CDate(Reservas_maquinas.hora.Text & ":00").TimeOfDay)
        ' The window bounds are Date values held in String variables, and they are converted back
        ' to Date for the comparisons below. With hora "10:00" and min_reserva "30", the bounds
        ' are 09:30 and 10:30.
        minMayor = hora_pedida.AddMinutes(Int(Reservas_maquinas.min_reserva.Text))
        minmenor = hora_pedida.AddMinutes(-Int(Reservas_maquinas.min_reserva.Text))
        ' The query takes every booking of the machine in Reservas_maquinas.cod on
        ' fecha_n_reserva, and the time window is applied in code afterwards.
        sql2.CommandText = "SELECT * FROM reservas_maquinas where (maquina = @maquina) and (fecha = @fecha);"
        sql2.Parameters.AddWithValue("@maquina", Reservas_maquinas.cod.Text)
        sql2.Parameters.AddWithValue("@fecha", Reservas_maquinas.fecha_n_reserva.Text)
        sql2.CommandType = CommandType.Text
        Try
            myReader = sql2.ExecuteReader
        Catch myerror As Exception
            insertar_notificacion("Error " + Err.Description, "0")
            ' The exception is rethrown rather than returning 0, so the caller cannot mistake a
            ' failed query for a free machine.
            Throw
        End Try
        Do While myReader.Read
            ' The booking's time of day is placed on the same date as hora_pedida, so only times
            ' are compared.
            hora = hora_pedida.Date.Add(CDate(myReader("hora")).TimeOfDay)
            ' The bounds are strict: with a 09:30 to 10:30 window, bookings at 09:30 or 10:30 are
            ' not counted, but one at 10:15 is.
            If hora > minmenor And hora < minMayor Then

                ' Numero_usuarios is added per booking, so the result counts users rather than
                ' bookings.
                suma_de_reservados = suma_de_reservados + Int(myReader("Numero_usuarios"))
            End If
        Loop
        myReader = Nothing
        dbCon.Close()
        Return suma_de_reservados
bye:
    End Function
    Sub llenartpvs()
        Dim myReader As IDataReader
        ' Index 0 is the placeholder entry, so no terminals are loaded and ComboBox1 is left as it
        ' is.
        If selectpv.depsec.SelectedIndex = 0 Then

        Else
            ' The list is rebuilt with "Escoja Local" at index 0, and that entry stays selected
            ' after loading.
            selectpv.ComboBox1.Items.Clear()
            selectpv.ComboBox1.Items.Add("Escoja Local")
            selectpv.ComboBox1.SelectedIndex = 0
            If Not dbCon Is Nothing Then
                dbCon.Close()
            End If
            dbCon.Open()
            Dim sql As MySql.Data.MySqlClient.MySqlCommand
            sql = New MySql.Data.MySqlClient.MySqlCommand
            sql.Connection = dbCon

            ' The position of the selected entry in depsec is used as the N_local value. For
            ' example, the second entry (index 1) matches rows with N_local '1', so the list order
            ' has to follow the local numbers.
            sql.CommandText = "SELECT * FROM tpv where N_local = '" & selectpv.depsec.SelectedIndex & "';"
            sql.CommandType = CommandType.Text
            Try
                myReader = sql.ExecuteReader
            Catch myerror As Exception
                insertar_notificacion("Error " + Err.Description, "0")
                Exit Sub
            End Try
            Do While myReader.Read
                ' Only the descripcion column is added, so terminals are picked by description.
                selectpv.ComboBox1.Items.Add(myReader("descripcion"))

            Loop
            myReader = Nothing
            dbCon.Close()

        End If
    End Sub
    Sub llenar_art_fam_oferta()
        Dim myReader As IDataReader
        Dim a As String
        Dim espacio As Integer
        Dim longcampo3 As Integer
        Dim marca As String
        Dim i As Integer
        ' Index 0 of ComboBox2 is the placeholder, so nothing is cleared or queried.
        If alta_Oferta.ComboBox2.SelectedIndex = 0 Then
            Exit Sub
        Else
            alta_Oferta.ComboBox1.Items.Clear()
            alta_Oferta.ComboBox1.Items.Add("Escoja Articulo")
            alta_Oferta.ComboBox1.SelectedIndex = 0
            If Not dbCon Is Nothing Then
                dbCon.Close()
            End If
            dbCon.Open()
            Dim sql As MySql.Data.MySqlClient.MySqlCommand
            longcampo3 = Len(alta_Oferta.ComboBox2.Text)
            ' The family key is the text before the first space. If there is no space, a stays
            ' Nothing and the parameter below is sent as an empty string.
            For i = 1 To longcampo3
                marca = Mid(alta_Oferta.ComboBox2.Text, i, 1)
                If marca = " " Then
                    espacio = i - 1
                    a = Mid(alta_Oferta.ComboBox2.Text, 1, espacio)
                    Exit For
                End If
            Next

            sql = New MySql.Data.MySqlClient.MySqlCommand
            sql.Connection = dbCon
            ' An article matches when any of its ten family columns equals the key.
            sql.CommandText = "SELECT * FROM Articulos where (familia = @familia) or (familia2 = @familia) or (familia3 = @familia) or (familia4 = @familia) or (familia5 = @familia) or (familia6 = @familia) or (familia7 = @familia) or (familia8 = @familia) or (familia9 = @familia) or (familia10 = @familia);"
            sql.Parameters.AddWithValue("@familia", If(a, ""))
            sql.CommandType = CommandType.Text
            Try
                myReader = sql.ExecuteReader
            Catch myerror As Exception
                insertar_notificacion("Error " + Err.Description, "0")
                Exit Sub
            End Try
            Do While myReader.Read

                ' Entries are written as "id - descripcion", which lets later code split off the
                ' id at the first space in the same way.
                alta_Oferta.ComboBox1.Items.Add(myReader("id") & " - " & CStr(myReader("descripcion")))
            Loop
            myReader = Nothing
            dbCon.Close()
        End If
    End Sub
    Sub llenar_precio_tipo_curso()
        Dim p As String
        Dim myReader As IDataReader
        Dim espacio As Integer
        Dim longcampo3 As Integer
        Dim marca As String
        Dim i As Integer
        Dim Permiso As String
        Dim listado1 As Date
        ' Index 0 is the placeholder, and in that case the displayed price and ids are left
        ' unchanged.
        If Apuntase_a_curso.CURSO.SelectedIndex = 0 Then
            Exit Sub
        End If

        ' These defaults stay on screen when no course type matches the id.
        Apuntase_a_curso.pc1.Text = "0"
        Apuntase_a_curso.id_Curso.Text = "-"

        Apuntase_a_curso.desc_curso.Text = "-"
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim sql As MySql.Data.MySqlClient.MySqlCommand
        longcampo3 = Len(Apuntase_a_curso.CURSO.Text)
        ' For "12 Spinning", the space is at i=3, so p becomes "12".
        For i = 1 To longcampo3
            marca = Mid(Apuntase_a_curso.CURSO.Text, i, 1)
            If marca = " " Then
                espacio = i - 1
                p = Mid(Apuntase_a_curso.CURSO.Text, 1, espacio)
                Exit For
            End If
        Next

        sql = New MySql.Data.MySqlClient.MySqlCommand
        sql.Connection = dbCon
        sql.CommandText = "SELECT * FROM tipos_De_cursos where id = @id;"
        sql.Parameters.AddWithValue("@id", If(p, ""))
        sql.CommandType = CommandType.Text
        Try
            myReader = sql.ExecuteReader
        Catch myerror As Exception
            insertar_notificacion("Error " + Err.Description, "0")
            Exit Sub
        End Try
        ' Each row read overwrites the fields, so the last row is the one shown.
        Do While myReader.Read
            Apuntase_a_curso.id_Curso.Text = myReader("id")
            Apuntase_a_curso.desc_curso.Text = myReader("descripcion")
            Apuntase_a_curso.pc1.Text = myReader("precio")
            ' The price read from the row is reformatted by poner_ceros_importes before it is
            ' displayed.
            Apuntase_a_curso.pc1.Text = poner_ceros_importes(Apuntase_a_curso.pc1.Text)
            Apuntase_a_curso.fechalistados1.Text = ""
            ' The dates are cleared first, so a course with dias "0" shows no range instead of one
            ' left over from an earlier course.
            Apuntase_a_curso.fechalistados2.Text = ""

            Try
                Apuntase_a_curso.dias.Text = myReader("dias")
                If Not Apuntase_a_curso.dias.Text = "0" Then
                    ' AddDays converts the text to a number. A dias of 30 gives a range from today
                    ' to 30 days later, both formatted as yyyy-MM-dd.
                    listado1 = Date.Now.AddDays(Apuntase_a_curso.dias.Text)
                    Apuntase_a_curso.fechalistados1.Text = Format(Now.Date, "yyyy-MM-dd")
                    Apuntase_a_curso.fechalistados2.Text = Format(listado1, "yyyy-MM-dd")
                Else

                End If
                ' This Try sits inside the one around dias. If reading or converting dias throws,
                ' the permission block is skipped and the GroupBox keeps its previous visibility.
                Try
                    Permiso = myReader("activa_permiso")
                    ' Only the value "1" shows the door and calendar group, and any other value
                    ' hides it.
                    If Permiso = "1" Then
                        Apuntase_a_curso.GroupBox1.Visible = True
                        ' Each door read has its own Try, so a missing or null door leaves that
                        ' box's earlier text and does not stop the calendar code from being read.
                        Try
                            Apuntase_a_curso.N_puerta.Text = myReader("puerta_Asociada")
                        Catch ex As Exception

                        End Try
                        Try
                            Apuntase_a_curso.N_puerta_2.Text = myReader("puerta_Asociada_2")
                        Catch ex As Exception

                        End Try
                        ' This read is not separately guarded. If it fails, the inner Catch takes
                        ' it after GroupBox1 has already been made visible.
                        Apuntase_a_curso.cod_Cal_hor.Text = myReader("cod_calendario")
                    Else
                        Apuntase_a_curso.GroupBox1.Visible = False
                    End If
                Catch ex As Exception
                End Try

            Catch ex As Exception
            End Try

        Loop
        myReader = Nothing
        dbCon.Close()

    End Sub
    ''' <summary>
    ''' Follows the same steps as llenar_precio_tipo_curso, but reads Apuntar_usuario_acurso.CURSO
    ''' and writes to that form's controls.
    ''' </summary>
    Sub llenar_precio_tipo_curso_usuario()
        Dim p As String
        Dim myReader As IDataReader
        Dim espacio As Integer
        Dim longcampo3 As Integer
        Dim marca As String
        Dim i As Integer
        Dim Permiso As String
        Dim listado1 As Date
        If Apuntar_usuario_acurso.CURSO.SelectedIndex = 0 Then
            Exit Sub
        End If
        ' These defaults remain when the id taken from CURSO matches no course type.
        Apuntar_usuario_acurso.pc1.Text = "0"
        Apuntar_usuario_acurso.id_Curso.Text = "-"

        Apuntar_usuario_acurso.desc_curso.Text = "-"
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim sql As MySql.Data.MySqlClient.MySqlCommand
        longcampo3 = Len(Apuntar_usuario_acurso.CURSO.Text)
        ' Takes the text before the first space as the course id, and that id goes to the @id
        ' parameter.
        For i = 1 To longcampo3
            marca = Mid(Apuntar_usuario_acurso.CURSO.Text, i, 1)
            If marca = " " Then
                espacio = i - 1
                p = Mid(Apuntar_usuario_acurso.CURSO.Text, 1, espacio)
                Exit For
            End If
        Next

        sql = New MySql.Data.MySqlClient.MySqlCommand
        sql.Connection = dbCon
        sql.CommandText = "SELECT * FROM tipos_De_cursos where id = @id;"
        sql.Parameters.AddWithValue("@id", If(p, ""))
        sql.CommandType = CommandType.Text
        Try
            myReader = sql.ExecuteReader
        Catch myerror As Exception
            insertar_notificacion("Error " + Err.Description, "0")
            Exit Sub
        End Try
        Do While myReader.Read
            Apuntar_usuario_acurso.id_Curso.Text = myReader("id")
            Apuntar_usuario_acurso.desc_curso.Text = myReader("descripcion")
            Apuntar_usuario_acurso.pc1.Text = myReader("precio")
            Apuntar_usuario_acurso.pc1.Text = poner_ceros_importes(Apuntar_usuario_acurso.pc1.Text)
            Apuntar_usuario_acurso.fechalistados1.Text = ""
            Apuntar_usuario_acurso.fechalistados2.Text = ""

            Try
                Apuntar_usuario_acurso.dias.Text = myReader("dias")
                ' When dias is "0", both listing dates stay empty. Otherwise they run from today
                ' to dias days later.
                If Not Apuntar_usuario_acurso.dias.Text = "0" Then
                    listado1 = Date.Now.AddDays(Apuntar_usuario_acurso.dias.Text)
                    Apuntar_usuario_acurso.fechalistados1.Text = Format(Now.Date, "yyyy-MM-dd")
                    Apuntar_usuario_acurso.fechalistados2.Text = Format(listado1, "yyyy-MM-dd")
                Else

                End If
                Try
                    Permiso = myReader("activa_permiso")
                    ' A value of "1" shows GroupBox1 with both doors and the calendar code, and
                    ' any other value hides it.
                    If Permiso = "1" Then
                        Apuntar_usuario_acurso.GroupBox1.Visible = True
                        Try
                            Apuntar_usuario_acurso.N_puerta.Text = myReader("puerta_Asociada")
                        Catch ex As Exception

                        End Try
                        Try
                            Apuntar_usuario_acurso.N_puerta_2.Text = myReader("puerta_Asociada_2")
                        Catch ex As Exception

                        End Try
                        ' A failure here is caught after GroupBox1 is already visible, so the
                        ' group can appear with an empty or outdated calendar code.
                        Apuntar_usuario_acurso.cod_Cal_hor.Text = myReader("cod_calendario")
                    Else
                        Apuntar_usuario_acurso.GroupBox1.Visible = False
                    End If
                Catch ex As Exception
                End Try

            Catch ex As Exception
            End Try

        Loop
        myReader = Nothing
        dbCon.Close()

    End Sub

    ''' <summary>
    ''' Takes the course id directly instead of parsing it from a combo box. Only PC1 is reset, so
    ''' id_curso and desc_curso keep their earlier values when no row matches.
    ''' </summary>
    Sub llenar_precio_tipo_curso_kiosko(ByVal id As String)
        Dim myReader As IDataReader
        Dim Permiso As String
        Dim listado1 As Date
        Kiosko_pagar_Cuota.PC1.Text = "0"
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim sql As MySql.Data.MySqlClient.MySqlCommand

        sql = New MySql.Data.MySqlClient.MySqlCommand
        sql.Connection = dbCon
        sql.CommandText = "SELECT * FROM tipos_De_cursos where id = @id;"
        ' If id is Nothing, an empty string is sent as the parameter.
        sql.Parameters.AddWithValue("@id", If(id, ""))
        sql.CommandType = CommandType.Text
        Try
            myReader = sql.ExecuteReader
        Catch myerror As Exception
            insertar_notificacion("Error " + Err.Description, "0")
            Exit Sub
        End Try
        Do While myReader.Read
            Kiosko_pagar_Cuota.id_curso.Text = myReader("id")
            Kiosko_pagar_Cuota.desc_curso.Text = myReader("descripcion")
            Kiosko_pagar_Cuota.PC1.Text = myReader("precio")
            Kiosko_pagar_Cuota.PC1.Text = poner_ceros_importes(Kiosko_pagar_Cuota.PC1.Text)
            Kiosko_pagar_Cuota.fechalistados1.Text = ""
            Kiosko_pagar_Cuota.fechalistados2.Text = ""

            Try
                ' As in the other course lookups, a dias value that cannot be read or converted
                ' skips the permission handling below.
                Kiosko_pagar_Cuota.dias.Text = myReader("dias")
                If Not Kiosko_pagar_Cuota.dias.Text = "0" Then
                    listado1 = Date.Now.AddDays(Kiosko_pagar_Cuota.dias.Text)
                    Kiosko_pagar_Cuota.fechalistados1.Text = Format(Now.Date, "yyyy-MM-dd")
                    Kiosko_pagar_Cuota.fechalistados2.Text = Format(listado1, "yyyy-MM-dd")
                Else

                End If
                Try
                    Permiso = myReader("activa_permiso")

                    ' Unlike the other two course lookups, this one fills a single door along with
                    ' the calendar code.
                    If Permiso = "1" Then
                        Kiosko_pagar_Cuota.GroupBox2.Visible = True
                        Try
                            Kiosko_pagar_Cuota.n_puerta.Text = myReader("puerta_Asociada")
                        Catch ex As Exception

                        End Try
                        Kiosko_pagar_Cuota.cod_calenda_horario.Text = myReader("cod_calendario")
                    Else
                        Kiosko_pagar_Cuota.GroupBox2.Visible = False
                    End If
                Catch ex As Exception
                End Try

            Catch ex As Exception
            End Try

        Loop
        myReader = Nothing
        dbCon.Close()
        ' GroupBox1 is shown even when no row matched. It stays hidden only when the query itself
        ' failed, because that path exits earlier.
        Kiosko_pagar_Cuota.GroupBox1.Visible = True
    End Sub
End Class
