' Fills the temporary access code forms and the offer form from database records, builds random
' digit strings, and counts matching rows in the access code, tag and access log tables. Each
' query method first closes one shared connection (dbCon, dbCon4, dbCon7 or dbCon8) if it exists,
' then reopens it, runs one parameterised SELECT and reads every row. After reading, it drops the
' reader reference and closes the connection. The counts come from reading rows one by one rather
' than from a COUNT query. The three pass counters check My.Settings.no_pases first and skip the
' database entirely when it is "1".
Imports MySql.Data.MySqlClient
Imports System.Net.Mail
Imports System.IO
Imports System.Drawing.Graphics
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Management
Imports System.Text
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Security.Cryptography

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads one row of Tipos_Codigos_de_Acceso_Temporales by id and copies its fields straight
    ''' into the controls of Crear_codigos_de_acceso_temporal. If no row matches, Precio keeps the
    ''' "0" set on the first line and the other fields keep their previous values.
    ''' </summary>
    Public Sub llenar_precio_tipo_codigo(ByVal id As String)
        Crear_codigos_de_acceso_temporal.Precio.Text = "0"
        Dim dbcoman1 As MySqlCommand
        Dim dbread1 As IDataReader
        Dim crear_codigo As String
        ' The connection is closed before it is opened, so Open succeeds even when an earlier call
        ' left dbCon4 open.
        If Not (dbCon4 Is Nothing) Then
            dbCon4.Close()
        End If
        dbCon4.Open()

        dbcoman1 = New MySqlCommand()
        dbcoman1.Connection = dbCon4
        dbcoman1.CommandText = "SELECT * FROM Tipos_Codigos_de_Acceso_Temporales where id = @id;"
        dbcoman1.Parameters.AddWithValue("@id", id)
        dbcoman1.CommandType = CommandType.Text

        Try
            ' On a query error the failure goes to insertar_notificacion and the sub returns,
            ' leaving the form untouched apart from Precio, which has already been set to "0".
            dbread1 = dbcoman1.ExecuteReader
        Catch ex As Exception
            insertar_notificacion("Error " & Err.Description, "0")
            Exit Sub
        End Try

        While dbread1.Read

            Crear_codigos_de_acceso_temporal.cod.Text = dbread1!id
            Crear_codigos_de_acceso_temporal.descripcion.Text = dbread1!descripcion
            ' The price is converted with CDbl before it is passed through poner_ceros_importes,
            ' and the result of that call is what the field shows.
            Crear_codigos_de_acceso_temporal.Precio.Text = CDbl(dbread1!precio)
            Crear_codigos_de_acceso_temporal.Precio.Text = poner_ceros_importes(Crear_codigos_de_acceso_temporal.Precio.Text)
            Crear_codigos_de_acceso_temporal.tipo_limitacion.Text = dbread1!tipo_limite
            Crear_codigos_de_acceso_temporal.valor_limitacion.Text = dbread1!valor_limite
            Crear_codigos_de_acceso_temporal.valor_Adicional.Text = dbread1!valor_adicional

            ' puerta and puerta_2 are each wrapped on their own, so a missing or null door column
            ' leaves that field unchanged without stopping the other assignments.
            Try
                Crear_codigos_de_acceso_temporal.puerta_1.Text = dbread1!puerta
            Catch ex As Exception
            End Try

            Try
                Crear_codigos_de_acceso_temporal.puerta_2.Text = dbread1!puerta_2
            Catch ex As Exception
            End Try

            ' With the calendar setting "1", the raw calendario_horario value goes into a text
            ' box. Otherwise the same column is read as a number and used as the hz1 list index,
            ' so it must fall within that list's range. Panel1 is made visible in both cases.
            If My.Settings.Usar_calendario = "1" Then
                Crear_codigos_de_acceso_temporal.cod_Calendario_az1.Text = dbread1!calendario_horario
                Crear_codigos_de_acceso_temporal.Panel1.Visible = 1
            Else
                Crear_codigos_de_acceso_temporal.Panel1.Visible = 1
                Crear_codigos_de_acceso_temporal.hz1.SelectedIndex = Int(dbread1!calendario_horario)
            End If

            Try
                ' If Maximos_digitos_codigo cannot be read, num_dig falls back to "10".
                Crear_codigos_de_acceso_temporal.num_dig.Text = dbread1!Maximos_digitos_codigo
            Catch ex As Exception
                Crear_codigos_de_acceso_temporal.num_dig.Text = "10"
            End Try

            Try
                ' If No_crear_codigo cannot be read, the flag is treated as "0". Only the last row
                ' read decides the flag.
                crear_codigo = dbread1!No_crear_codigo
            Catch ex As Exception
                crear_codigo = "0"
            End Try

        End While

        ' When no row was read, crear_codigo is never assigned, so the comparison with "1" fails
        ' and no_generar is hidden.
        If crear_codigo = "1" Then
            Crear_codigos_de_acceso_temporal.no_generar.Visible = 1
        Else
            Crear_codigos_de_acceso_temporal.no_generar.Visible = 0
        End If

        dbread1 = Nothing
        dbCon4.Close()
    End Sub

    ''' <summary>
    ''' Kiosk counterpart of llenar_precio_tipo_codigo that fills
    ''' Kiosko_Comprar_Codigo_Acceso_Temporal. The price is passed to poner_ceros_importes as read,
    ''' without CDbl. Only one door is read, and there is no digit count or no-create flag.
    ''' </summary>
    Public Sub llenar_precio_tipo_codigo_kiosko(ByVal id As String)
        Kiosko_Comprar_Codigo_Acceso_Temporal.Precio.Text = "0"
        Dim dbcoman1 As MySqlCommand
        Dim dbread1 As IDataReader
        If Not (dbCon4 Is Nothing) Then
            dbCon4.Close()
        End If
        dbCon4.Open()

        dbcoman1 = New MySqlCommand()
        dbcoman1.Connection = dbCon4
        dbcoman1.CommandText = "SELECT * FROM Tipos_Codigos_de_Acceso_Temporales where id = @id;"
        dbcoman1.Parameters.AddWithValue("@id", id)
        dbcoman1.CommandType = CommandType.Text

        Try

            dbread1 = dbcoman1.ExecuteReader
        Catch ex As Exception
            insertar_notificacion("Error " & Err.Description, "0")
            Exit Sub
        End Try

        While dbread1.Read

            Kiosko_Comprar_Codigo_Acceso_Temporal.cod.Text = dbread1!id
            Kiosko_Comprar_Codigo_Acceso_Temporal.descripcion.Text = dbread1!descripcion
            Kiosko_Comprar_Codigo_Acceso_Temporal.Precio.Text = dbread1!precio
            Kiosko_Comprar_Codigo_Acceso_Temporal.Precio.Text = poner_ceros_importes(Kiosko_Comprar_Codigo_Acceso_Temporal.Precio.Text)
            Kiosko_Comprar_Codigo_Acceso_Temporal.tipo_limitacion.Text = dbread1!tipo_limite
            Kiosko_Comprar_Codigo_Acceso_Temporal.valor_limitacion.Text = dbread1!valor_limite

            ' The extra value and its label are revealed only for the "Pases y Dias" limit type.
            ' For any other type, nothing here changes their visibility or text.
            If Kiosko_Comprar_Codigo_Acceso_Temporal.tipo_limitacion.Text = "Pases y Dias" Then

                Kiosko_Comprar_Codigo_Acceso_Temporal.valor_adicional.Visible = True
                Kiosko_Comprar_Codigo_Acceso_Temporal.Label8.Visible = True
                Kiosko_Comprar_Codigo_Acceso_Temporal.valor_adicional.Text = dbread1!valor_adicional
            Else
            End If

            ' A missing or null puerta column is ignored, and puerta_1 keeps its previous text.
            Try
                Kiosko_Comprar_Codigo_Acceso_Temporal.puerta_1.Text = dbread1!puerta
            Catch ex As Exception
            End Try


            If My.Settings.Usar_calendario = "1" Then

                Kiosko_Comprar_Codigo_Acceso_Temporal.cod_Calendario_az1.Text = dbread1!calendario_horario
                Kiosko_Comprar_Codigo_Acceso_Temporal.Panel1.Visible = 1
            Else
                Kiosko_Comprar_Codigo_Acceso_Temporal.Panel1.Visible = 1
                Kiosko_Comprar_Codigo_Acceso_Temporal.hz1.SelectedIndex = Int(dbread1!calendario_horario)
            End If

        End While
        dbread1 = Nothing
        dbCon4.Close()
    End Sub

    ''' <summary>
    ''' Returns a string of random decimal digits drawn from a cryptographic generator. Because the
    ''' loop runs from 0 to numeroCaracteres inclusive, a request for 6 yields 7 digits.
    ''' </summary>
    Function GenerarCadena(ByVal numeroCaracteres As Integer) As String

        Dim caracter As Char
        Dim cadenaResultado As String = String.Empty

        Dim enteroAleatorio As Integer
        Dim objetoRandom As RandomNumberGenerator


        'Se genera un arreglo que será donde se almacenarán todos los caracteres a elegir
        Dim matrizCaracteres(51) As String


        Dim objRandomEntero As RandomNumberGenerator
        objRandomEntero = RandomNumberGenerator.Create()

        Dim i As Integer
        Dim numerico As Integer = 48

        ' For character codes 48 to 57, the even slot i gets the digit character "0" to "9" and
        ' the odd slot i+1 gets a random digit. For example, the pass with code 50 writes "2" into
        ' slot 4 and a random digit into slot 5.
        For numerico = 48 To 57

            matrizCaracteres(i) = Chr(numerico)
            enteroAleatorio = digito_aleatorio(objRandomEntero)
            matrizCaracteres(i + 1) = enteroAleatorio
            i = i + 2

        Next


        cadenaResultado = String.Empty

        objetoRandom = RandomNumberGenerator.Create()


        ' Each pick is an index from 0 to 9, doubled, so only the even slots 0 to 18 are used:
        ' "0" to "9" once each. The result is digits only.
        For i = 0 To numeroCaracteres

            enteroAleatorio = digito_aleatorio(objetoRandom)
            cadenaResultado = cadenaResultado & matrizCaracteres(enteroAleatorio * 2)
        Next


        Return cadenaResultado

    End Function

    ''' <summary>
    ''' Returns a uniformly distributed digit from 0 to 9 using one random byte at a time. Bytes
    ''' from 250 to 255 are discarded and redrawn, so the 250 accepted values map to each digit
    ''' exactly 25 times under Mod 10.
    ''' </summary>
    Private Shared Function digito_aleatorio(ByVal generador As RandomNumberGenerator) As Integer
        Dim octeto(0) As Byte
        Do
            generador.GetBytes(octeto)
        Loop While octeto(0) >= 250
        Return octeto(0) Mod 10
    End Function


    ''' <summary>
    ''' Returns how many Codigos_de_Acceso_Temporales rows have the given code. A result above 0
    ''' means the code is already taken.
    ''' </summary>
    Public Function ex_cod_vale(ByVal N_codigo As String) As Integer
        Dim dbcoman7 As MySqlCommand
        Dim dbread7 As IDataReader
        If Not (dbCon Is Nothing) Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim r As Integer = 0
        dbcoman7 = New MySqlCommand()
        dbcoman7.Connection = dbCon
        dbcoman7.CommandText = "select * from Codigos_de_Acceso_Temporales where codigo = @codigo;"
        dbcoman7.Parameters.AddWithValue("@codigo", N_codigo)
        dbcoman7.CommandType = CommandType.Text

        Try
            dbread7 = dbcoman7.ExecuteReader
        Catch ex As Exception
            ' The function's return value is still at its default here, so a query failure returns
            ' 0, the same result as a code with no rows.
            Exit Function
        End Try

        While dbread7.Read
            r = r + 1
        End While
        dbread7 = Nothing
        dbCon.Close()
        ex_cod_vale = r

    End Function

    ''' <summary>
    ''' Counts Tags_numeros rows with the given serial number. A query failure returns 0.
    ''' </summary>
    Public Function ex_tag_nun(ByVal N_codigo As String) As Integer
        Dim dbcoman7 As MySqlCommand
        Dim dbread7 As IDataReader
        If Not (dbCon Is Nothing) Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim r As Integer = 0
        dbcoman7 = New MySqlCommand()
        dbcoman7.Connection = dbCon
        dbcoman7.CommandText = "select * from Tags_numeros where N_TAG_Serie = @serie;"
        dbcoman7.Parameters.AddWithValue("@serie", N_codigo)
        dbcoman7.CommandType = CommandType.Text

        Try
            dbread7 = dbcoman7.ExecuteReader
        Catch ex As Exception
            Exit Function
        End Try

        While dbread7.Read
            r = r + 1
        End While
        dbread7 = Nothing
        dbCon.Close()
        ex_tag_nun = r

    End Function


    ''' <summary>
    ''' Returns the id of a Tags_numeros row matching both the serial number and the article, or 0
    ''' when none matches or the query fails. With several matches, the id of the last row read is
    ''' returned.
    ''' </summary>
    Public Function ex_tag_nunen_art(ByVal id_Art As String, ByVal N_codigo As String) As Integer
        Dim dbcoman7 As MySqlCommand
        Dim dbread7 As IDataReader
        If Not (dbCon Is Nothing) Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim r As Integer = 0
        dbcoman7 = New MySqlCommand()
        dbcoman7.Connection = dbCon
        dbcoman7.CommandText = "select * from Tags_numeros where (N_TAG_Serie = @serie) and (ID_Articulo = @articulo);"
        dbcoman7.Parameters.AddWithValue("@serie", N_codigo)
        dbcoman7.Parameters.AddWithValue("@articulo", id_Art)
        dbcoman7.CommandType = CommandType.Text

        Try
            dbread7 = dbcoman7.ExecuteReader
        Catch ex As Exception
            Exit Function
        End Try

        While dbread7.Read
            r = dbread7!id
        End While
        dbread7 = Nothing
        dbCon.Close()
        ex_tag_nunen_art = r
    End Function


    ''' <summary>
    ''' Counts how many Tags_numeros rows belong to the given article. A query failure returns 0.
    ''' </summary>
    Public Function ex_tag_en_art(ByVal id_Art As String) As Integer
        Dim dbcoman7 As MySqlCommand
        Dim dbread7 As IDataReader
        If Not (dbCon Is Nothing) Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim r As Integer = 0
        dbcoman7 = New MySqlCommand()
        dbcoman7.Connection = dbCon
        dbcoman7.CommandText = "select * from Tags_numeros where ID_Articulo = @articulo;"
        dbcoman7.Parameters.AddWithValue("@articulo", id_Art)
        dbcoman7.CommandType = CommandType.Text

        Try
            dbread7 = dbcoman7.ExecuteReader
        Catch ex As Exception
            Exit Function
        End Try

        While dbread7.Read
            r = r + 1
        End While

        dbread7 = Nothing
        dbCon.Close()
        ex_tag_en_art = r
    End Function


    ''' <summary>
    ''' Counts all Accesos rows logged for the given user code, with no date limit. A query failure
    ''' returns 0.
    ''' </summary>
    Public Function buscar_numero_pases_codigo(ByVal N_codigo As String) As Integer
        Dim dbcoman4 As MySqlCommand
        Dim dbread4 As IDataReader
        If Not (dbCon Is Nothing) Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim r As Integer = 0
        dbcoman4 = New MySqlCommand()
        dbcoman4.Connection = dbCon
        dbcoman4.CommandText = "select * from Accesos where codusuario = @codusuario;"
        dbcoman4.Parameters.AddWithValue("@codusuario", N_codigo)
        dbcoman4.CommandType = CommandType.Text

        Try
            dbread4 = dbcoman4.ExecuteReader
        Catch ex As Exception
            Exit Function
        End Try

        While dbread4.Read
            r = r + 1
        End While
        dbread4 = Nothing
        dbCon.Close()
        buscar_numero_pases_codigo = r

    End Function

    ''' <summary>
    ''' Returns the earliest fecha among the user's Accesos rows. The value starts at the current
    ''' time, so with no rows it stays at Now.
    ''' </summary>
    Public Function buscar_dia_inicial_codigo(ByVal N_codigo As String) As Date
        Dim dbcoman4 As MySqlCommand
        Dim dbread4 As IDataReader
        If Not (dbCon Is Nothing) Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim r As Date = Now
        dbcoman4 = New MySqlCommand()
        dbcoman4.Connection = dbCon
        dbcoman4.CommandText = "select * from Accesos where codusuario = @codusuario;"
        dbcoman4.Parameters.AddWithValue("@codusuario", N_codigo)
        dbcoman4.CommandType = CommandType.Text

        Try
            dbread4 = dbcoman4.ExecuteReader
        Catch ex As Exception
            Exit Function
        End Try

        While dbread4.Read
            ' This keeps the smaller of the running value and the row's date. A row dated later
            ' than the current time never replaces the initial Now.
            If r > dbread4!fecha Then
                r = dbread4!fecha
            Else
            End If
        End While
        dbread4 = Nothing
        dbCon.Close()
        buscar_dia_inicial_codigo = r

    End Function

    ''' <summary>
    ''' Counts the user's Accesos rows for one day. When puerta is given, only rows for that door
    ''' are counted; an empty puerta counts every door.
    ''' </summary>
    Public Function buscar_numero_pases_dia(ByVal id_usu As String, ByVal fecha As String, Optional ByVal puerta As String = "") As Integer


        ' The no_pases setting "1" makes this return 0 without opening dbCon8.
        If My.Settings.no_pases = "1" Then
            buscar_numero_pases_dia = 0
        Else

            Dim dbcoman4 As MySqlCommand
            Dim dbread4 As IDataReader
            If Not (dbCon8 Is Nothing) Then
                dbCon8.Close()
            End If
            dbCon8.Open()

            Dim r As Integer = 0
            dbcoman4 = New MySqlCommand()
            dbcoman4.Connection = dbCon8
            ' With named parameters, adding @puerta before the other two parameters does not
            ' change how the query binds them.
            If puerta <> "" Then
                dbcoman4.CommandText = "select * from Accesos where (codusuario = @codusuario) and (fecha = @fecha) and ( puerta = @puerta);"
                dbcoman4.Parameters.AddWithValue("@puerta", puerta)
            Else
                dbcoman4.CommandText = "select * from Accesos where codusuario = @codusuario and fecha = @fecha;"
            End If
            dbcoman4.Parameters.AddWithValue("@codusuario", id_usu)
            dbcoman4.Parameters.AddWithValue("@fecha", fecha)

            dbcoman4.CommandType = CommandType.Text

            Try
                dbread4 = dbcoman4.ExecuteReader
            Catch ex As Exception
                ' A query failure is reported in full through insertar_notificacion and returns 0.
                insertar_notificacion("Buscar numero pases dia error: " & ex.ToString, "0")
                Exit Function
            End Try

            While dbread4.Read
                r = r + 1
            End While
            dbread4 = Nothing
            dbCon8.Close()
            buscar_numero_pases_dia = r

        End If
    End Function

    ''' <summary>
    ''' Counts the user's Accesos rows from the first day of the current month onward, using dbCon7.
    ''' </summary>
    Public Function buscar_numero_pases_mes(ByVal id_usu As String) As Integer


        If My.Settings.no_pases = "1" Then
            buscar_numero_pases_mes = 0
        Else

            Dim dbcoman4 As MySqlCommand
            Dim dbread4 As IDataReader
            If Not (dbCon7 Is Nothing) Then
                dbCon7.Close()
            End If
            dbCon7.Open()

            ' The start of the month is built from the current year and month numbers joined with
            ' dashes, with "-01" as the day. This text is sent as the @fecha parameter.
            Dim fechames As String = Now.Year.ToString & "-" & Now.Month.ToString & "-01"

            Dim r As Integer = 0
            dbcoman4 = New MySqlCommand()
            dbcoman4.Connection = dbCon7
            dbcoman4.CommandText = "select * from Accesos where codusuario = @codusuario and fecha >= @fecha;"
            dbcoman4.Parameters.AddWithValue("@codusuario", id_usu)
            dbcoman4.Parameters.AddWithValue("@fecha", fechames)
            dbcoman4.CommandType = CommandType.Text

            Try
                dbread4 = dbcoman4.ExecuteReader
            Catch ex As Exception
                insertar_notificacion("Buscar numero pases mes error: " & ex.ToString, "0")
                Exit Function
            End Try

            While dbread4.Read
                r = r + 1
            End While
            dbread4 = Nothing
            dbCon7.Close()
            buscar_numero_pases_mes = r

        End If
    End Function

    ''' <summary>
    ''' Counts the user's Accesos rows dated after the point seven days before now, using dbCon7
    ''' like the monthly count.
    ''' </summary>
    Public Function buscar_numero_pases_semana(ByVal id_usu As String) As Integer


        If My.Settings.no_pases = "1" Then
            buscar_numero_pases_semana = 0
        Else

            Dim dbcoman4 As MySqlCommand
            Dim dbread4 As IDataReader
            If Not (dbCon7 Is Nothing) Then
                dbCon7.Close()
            End If
            dbCon7.Open()

            ' The cutoff is formatted as year/month/day with no time part. Because the comparison
            ' is strictly greater, rows dated on the cutoff day itself are left out.
            Dim fecha_corte As Date = Now.AddDays(-7)
            Dim buscar_d As String = Format(fecha_corte, "yyyy/MM/dd")

            Dim r As Integer = 0
            dbcoman4 = New MySqlCommand()
            dbcoman4.Connection = dbCon7
            dbcoman4.CommandText = "select * from Accesos where codusuario = @codusuario and fecha > @fecha;"
            dbcoman4.Parameters.AddWithValue("@codusuario", id_usu)
            dbcoman4.Parameters.AddWithValue("@fecha", buscar_d)
            dbcoman4.CommandType = CommandType.Text

            Try
                dbread4 = dbcoman4.ExecuteReader
            Catch ex As Exception
                insertar_notificacion("Buscar numero pases mes error: " & ex.ToString, "0")
                Exit Function
            End Try

            While dbread4.Read
                r = r + 1
            End While
            dbread4 = Nothing
            dbCon7.Close()
            buscar_numero_pases_semana = r

        End If
    End Function


    ''' <summary>
    ''' Loads the article chosen in alta_Oferta.ComboBox1 into the offer form's price and
    ''' description fields. Index 0 is treated as no selection, and nothing happens in that case.
    ''' </summary>
    Public Sub llenar_dar_art_oferta()
        If alta_Oferta.ComboBox1.SelectedIndex = 0 Then
        Else
            ' The cost fields are reset to "0" first, so they read 0 if no article row is found.
            alta_Oferta.pc1.Text = "0"
            alta_Oferta.pco1.Text = "0"
            Dim articulo As String
            Dim precio As Double
            Dim rellenado_5 As String
            Dim dbcoman3 As MySqlCommand
            Dim dbread3 As IDataReader
            Dim p As Integer
            Dim sust As Integer

            If Not (dbCon Is Nothing) Then
                dbCon.Close()
            End If
            dbCon.Open()

            p = Len(alta_Oferta.ComboBox1.Text)

            Dim letra As String

            ' The article id is the text before the first space. For example, "12 Tornillo" gives
            ' "12". If the text has no space, articulo is never assigned.
            For i = 1 To p
                letra = Mid(alta_Oferta.ComboBox1.Text, i, 1)
                If letra = " " Then
                    sust = i - 1
                    articulo = Mid(alta_Oferta.ComboBox1.Text, 1, sust)
                    Exit For ' se interrumpe el bucle para que siga ejecutando el
                    ' codigo de visual basic
                End If
            Next


            dbcoman3 = New MySqlCommand()
            dbcoman3.Connection = dbCon
            dbcoman3.CommandText = "SELECT * FROM Articulos where id = @id;"
            dbcoman3.Parameters.AddWithValue("@id", articulo)
            dbcoman3.CommandType = CommandType.Text

            Try
                dbread3 = dbcoman3.ExecuteReader
            Catch ex As Exception
                ' A query failure is reported and the sub returns, leaving pc1 and pco1 at "0".
                insertar_notificacion("Error " & Err.Description, "0")
                Exit Sub
            End Try

            While dbread3.Read

                ' The outer handler silently stops at the first field that fails to read or
                ' assign, so the fields after it keep their old values. The inner handler lets a
                ' bad iva value be skipped without losing the price fields.
                Try
                    Try
                        ' The stored iva value is converted with Val and used directly as the iva
                        ' list index.
                        alta_Oferta.iva.SelectedIndex = Val(dbread3!iva)

                    Catch ex As Exception

                    End Try


                    ' Both the sale price ps1 and the cost pc1 are copied twice, once into the
                    ' article field and once into its offer counterpart (pso1, pco1). The offer
                    ' fields therefore start equal to the article's own prices.
                    alta_Oferta.ps1.Text = dbread3!ps1
                    alta_Oferta.pso1.Text = dbread3!ps1
                    alta_Oferta.pc1.Text = dbread3!pc1
                    alta_Oferta.pco1.Text = dbread3!pc1
                    alta_Oferta.nom_art.Text = dbread3!descripcion
                Catch ex As Exception

                End Try

            End While


            dbread3 = Nothing
            dbCon.Close()

        End If
    End Sub



End Class
