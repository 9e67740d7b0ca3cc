' Decides whether a keypad code typed at terminal 1 grants access. It leaves the verdict in the
' form field num_menu_term_1 ("Codigo_si" or "Codigo_No") and the code in cod_acc_term_1. The
' single method looks the code up in one of two code tables and enforces its pass and day limits
' through buscar_numero_pases_codigo and buscar_dia_inicial_codigo. It then finds today's two time
' bands, depending on My.Settings.Usar_calendario, either from a monthly calendar grid plus
' TRAMO_HORARIO or from the weekday columns of horarios. Every query reuses the form-level
' connection dbCon, which is closed before each Open and after each read, so the lookups run
' strictly one after another.
Partial Public Class form1
    Inherits Form

    ''' <summary>
    ''' x is the code as typed and is used unchanged as the lookup key in both code tables and in
    ''' the pass and first-day helpers. The Sub returns nothing, so callers read num_menu_term_1
    ''' afterwards to learn the outcome.
    ''' </summary>
    Private Sub Acceso_Codigo_term_1(x As String)
        Dim Contador As Integer
        Dim seguir_acceso As Boolean
        Dim dias_tecla_term_1 As String

        Dim hoy As String
        hoy = Format(Now.Date, "yyyy/MM/dd")

        Dim calendario_term_1 As String
        Dim puerta_term_1 As String
        Dim fecha_term_1 As Date
        Dim tipo_limite_term_1 As String
        Dim valor_limite_term_1 As String
        Dim valor_adicional_term_1 As String

        Dim hora_pulsacion1 As String
        Dim hora_pulsacion2 As String
        Dim hora_prohibido_pulsacion1 As String
        Dim hora_prohibido_pulsacion2 As String
        Dim laborables As String

        Dim hora_pulsacion As Date
        ' The time of day is turned into a string and converted back to Date, so hora_pulsacion
        ' carries the current clock time used by the band comparisons at the end of the method.
        hora_pulsacion = Now.TimeOfDay.ToString()
        ' The notification is written before the next line overwrites num_menu_term_1, so it
        ' records the menu state the terminal was in when the code arrived.
        insertar_notificacion("Acceso Codigo fichaje: " & x & " " & num_menu_term_1, "0")
        ' Refusal is the starting verdict, and every early Exit Sub below leaves it in place. That
        ' covers a failed query, an unknown code, an exhausted limit, a missing calendar band and
        ' a non-working day.
        num_menu_term_1 = "Codigo_No"

        Dim readerANTE As IDataReader
        Dim queryCommandANTE As New MySql.Data.MySqlClient.MySqlCommand

        ' dbCon is shared across the form, so it is closed first to make sure Open is not called
        ' on a connection that is still open from an earlier read.
        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If

        dbCon.Open()
        queryCommandANTE.Connection = dbCon
        queryCommandANTE.CommandText = "select * from Codigos_de_Acceso_Temporales where codigo = @codigo;"
        queryCommandANTE.Parameters.AddWithValue("@codigo", x)
        queryCommandANTE.CommandType = CommandType.Text
        ' If the query throws, the method ends here with the code refused.
        Try
            readerANTE = queryCommandANTE.ExecuteReader
        Catch
            Exit Sub
        End Try
        ' Each matching row overwrites the limit fields, so with duplicate codes the last row read
        ' wins. seguir_acceso records that at least one row was found.
        While readerANTE.Read
            seguir_acceso = True

            tipo_limite_term_1 = readerANTE("tipo_limite")
            valor_limite_term_1 = readerANTE("valor_limite")
            valor_adicional_term_1 = readerANTE("valor_adicional")
            puerta_term_1 = readerANTE("puerta")
            calendario_term_1 = readerANTE("calendario_horario")

            fecha_term_1 = readerANTE("fecha")
        End While
        readerANTE = Nothing
        dbCon.Close()


        ' The second table is searched only for codes absent from the first one, and it supplies
        ' the same columns. A code present in both tables always uses the first table's row.
        If Not seguir_acceso Then
            If dbCon IsNot Nothing Then
                dbCon.Close()
            End If

            dbCon.Open()
            queryCommandANTE.Connection = dbCon
            queryCommandANTE.CommandText = "select * from Codigos_de_Acceso_Temporales_a_pagar_por_webs where codigo = @codigo;"
            ' The command object is reused, so the earlier @codigo parameter must be removed.
            ' Otherwise AddWithValue would add a second parameter with the same name.
            queryCommandANTE.Parameters.Clear()
            queryCommandANTE.Parameters.AddWithValue("@codigo", x)
            queryCommandANTE.CommandType = CommandType.Text
            Try
                readerANTE = queryCommandANTE.ExecuteReader
            Catch
                Exit Sub
            End Try
            While readerANTE.Read
                seguir_acceso = True

                tipo_limite_term_1 = readerANTE("tipo_limite")
                valor_limite_term_1 = readerANTE("valor_limite")
                valor_adicional_term_1 = readerANTE("valor_adicional")
                puerta_term_1 = readerANTE("puerta")
                calendario_term_1 = readerANTE("calendario_horario")

                fecha_term_1 = readerANTE("fecha")
            End While
            readerANTE = Nothing
            dbCon.Close()
        End If

        ' A code found in neither table leaves valor_limite_term_1 unset, which compares equal to
        ' "" in VB, so unknown codes are refused here along with codes whose limit is blank.
        If valor_limite_term_1 = "" Then
            Exit Sub
        End If

        Dim hay_un_numero_diferente_de_pases As String
        ' When es1.Text is "S", one extra pass beyond the limit is allowed. With a limit of 3, a
        ' count of 3 is still accepted, while a count of 4 is refused either way.
        hay_un_numero_diferente_de_pases = es1.Text

        ' tipo_limite_term_1 decides which limits apply. Any value other than the three cases
        ' skips the limit checks and goes straight to the schedule lookup.
        Select Case tipo_limite_term_1
            Case "Pases"
                ' Contador is the number of passes already recorded for this code. With a limit
                ' stored as "5", counts 0 to 4 pass, and a count of 5 passes only with the es1
                ' allowance.
                Contador = buscar_numero_pases_codigo(x)
                If Contador >= Int(valor_limite_term_1) Then
                    If Contador = Int(valor_limite_term_1) And hay_un_numero_diferente_de_pases = "S" Then
                    Else
                        num_menu_term_1 = "Codigo_No"
                        Exit Sub
                    End If
                End If
            Case "Dias"
                Dim fecha_inicio As Date
                fecha_inicio = buscar_dia_inicial_codigo(x)
                ' This counts the days from the code's first use to now. The code stays valid
                ' while the count is below the limit, so a limit of 3 accepts differences 0, 1 and
                ' 2 and refuses from 3 on.
                Contador = DateDiff(DateInterval.Day, fecha_inicio, Now)
                If Contador >= Int(valor_limite_term_1) Then
                    num_menu_term_1 = "Codigo_No"
                    Exit Sub
                End If
            ' Both limits read the same valor_limite_term_1, so one number caps passes and days
            ' alike. The pass check runs first and can refuse before the first-use date is ever
            ' looked up.
            Case "Pases y Dias"

                Contador = buscar_numero_pases_codigo(x)
                If Contador >= Int(valor_limite_term_1) Then
                    If Contador = Int(valor_limite_term_1) And hay_un_numero_diferente_de_pases = "S" Then
                    Else
                        num_menu_term_1 = "Codigo_No"
                        Exit Sub
                    End If
                End If
                Dim fecha_inicio As Date
                fecha_inicio = buscar_dia_inicial_codigo(x)
                Contador = DateDiff(DateInterval.Day, fecha_inicio, Now)
                If Contador >= Int(valor_limite_term_1) Then
                    num_menu_term_1 = "Codigo_No"
                    Exit Sub
                End If

        End Select

        ' Now.DayOfWeek is stored as its number, 0 for Sunday through 6 for Saturday. The horarios
        ' branch picks columns with it directly, while calendar mode overwrites it with a grid
        ' cell value when one matches.
        dias_tecla_term_1 = Now.DayOfWeek

        If My.Settings.Usar_calendario = True Then
            Dim calendario_dia As String
            Dim calendario_mes As String
            ' Month and day become strings, and the month number is then replaced by its Spanish
            ' name because the query below matches the MES column against that name.
            calendario_mes = Now.Month
            calendario_dia = Now.Day

            Select Case calendario_mes
                Case "1"
                    calendario_mes = "ENERO"
                Case "2"
                    calendario_mes = "FEBRERO"
                Case "3"
                    calendario_mes = "MARZO"
                Case "4"
                    calendario_mes = "ABRIL"
                Case "5"
                    calendario_mes = "MAYO"
                Case "6"
                    calendario_mes = "JUNIO"
                Case "7"
                    calendario_mes = "JULIO"
                Case "8"
                    calendario_mes = "AGOSTO"
                Case "9"
                    calendario_mes = "SEPTIEMBRE"
                Case "10"
                    calendario_mes = "OCTUBRE"
                Case "11"
                    calendario_mes = "NOVIEMBRE"
                Case "12"
                    calendario_mes = "DICIEMBRE"
            End Select


            If dbCon IsNot Nothing Then
                dbCon.Close()
            End If
            dbCon.Open()
            Dim readerCALE As IDataReader
            Dim queryCommandCALE As New MySql.Data.MySqlClient.MySqlCommand
            queryCommandCALE.Connection = dbCon
            ' One CALENDARIO row covers a calendar code and a month as a grid of six weeks by
            ' seven days (L, M, X, J, V, S, D with suffixes ___1 to ___6). Each cell holds a day
            ' number and has a paired n-column with that day's value.
            queryCommandCALE.CommandText = "SELECT * FROM CALENDARIO where (CODIGO_CALENDARIO = @calendario) AND (MES = @mes);"
            queryCommandCALE.Parameters.AddWithValue("@calendario", calendario_term_1)
            queryCommandCALE.Parameters.AddWithValue("@mes", calendario_mes)
            queryCommandCALE.CommandType = CommandType.Text
            readerCALE = queryCommandCALE.ExecuteReader
            While readerCALE.Read
                ' Cells are tested week by week from Monday to Sunday, and the first cell equal to
                ' today's day number supplies its paired n value. Splitting the chain into an
                ' outer and a nested If keeps that same order.
                If readerCALE("L___1") = calendario_dia Then
                    dias_tecla_term_1 = readerCALE("Ln___1")
                ElseIf readerCALE("M___1") = calendario_dia Then
                    dias_tecla_term_1 = readerCALE("Mn___1")
                ElseIf readerCALE("X___1") = calendario_dia Then
                    dias_tecla_term_1 = readerCALE("Xn___1")
                ElseIf readerCALE("J___1") = calendario_dia Then
                    dias_tecla_term_1 = readerCALE("Jn___1")
                Else
                    If readerCALE("V___1") = calendario_dia Then
                        dias_tecla_term_1 = readerCALE("Vn___1")
                    ElseIf readerCALE("S___1") = calendario_dia Then
                        dias_tecla_term_1 = readerCALE("Sn___1")
                    ElseIf readerCALE("D___1") = calendario_dia Then
                        dias_tecla_term_1 = readerCALE("Dn___1")

                    ElseIf readerCALE("L___2") = calendario_dia Then
                        dias_tecla_term_1 = readerCALE("Ln___2")
                    ElseIf readerCALE("M___2") = calendario_dia Then
                        dias_tecla_term_1 = readerCALE("Mn___2")
                    ElseIf readerCALE("X___2") = calendario_dia Then
                        dias_tecla_term_1 = readerCALE("Xn___2")
                    ElseIf readerCALE("J___2") = calendario_dia Then
                        dias_tecla_term_1 = readerCALE("Jn___2")
                    ElseIf readerCALE("V___2") = calendario_dia Then
                        dias_tecla_term_1 = readerCALE("Vn___2")
                    ElseIf readerCALE("S___2") = calendario_dia Then
                        dias_tecla_term_1 = readerCALE("Sn___2")
                    ElseIf readerCALE("D___2") = calendario_dia Then
                        dias_tecla_term_1 = readerCALE("Dn___2")

                    ElseIf readerCALE("L___3") = calendario_dia Then
                        dias_tecla_term_1 = readerCALE("Ln___3")
                    ElseIf readerCALE("M___3") = calendario_dia Then
                        dias_tecla_term_1 = readerCALE("Mn___3")
                    ElseIf readerCALE("X___3") = calendario_dia Then
                        dias_tecla_term_1 = readerCALE("Xn___3")
                    ElseIf readerCALE("J___3") = calendario_dia Then
                        dias_tecla_term_1 = readerCALE("Jn___3")
                    ElseIf readerCALE("V___3") = calendario_dia Then
                        dias_tecla_term_1 = readerCALE("Vn___3")
                    ElseIf readerCALE("S___3") = calendario_dia Then
                        dias_tecla_term_1 = readerCALE("Sn___3")
                    ElseIf readerCALE("D___3") = calendario_dia Then
                        dias_tecla_term_1 = readerCALE("Dn___3")

                    ElseIf readerCALE("L___4") = calendario_dia Then
                        dias_tecla_term_1 = readerCALE("Ln___4")
                    ElseIf readerCALE("M___4") = calendario_dia Then
                        dias_tecla_term_1 = readerCALE("Mn___4")
                    ElseIf readerCALE("X___4") = calendario_dia Then
                        dias_tecla_term_1 = readerCALE("Xn___4")
                    ElseIf readerCALE("J___4") = calendario_dia Then
                        dias_tecla_term_1 = readerCALE("Jn___4")
                    ElseIf readerCALE("V___4") = calendario_dia Then
                        dias_tecla_term_1 = readerCALE("Vn___4")
                    ElseIf readerCALE("S___4") = calendario_dia Then
                        dias_tecla_term_1 = readerCALE("Sn___4")
                    ElseIf readerCALE("D___4") = calendario_dia Then
                        dias_tecla_term_1 = readerCALE("Dn___4")

                    ElseIf readerCALE("L___5") = calendario_dia Then
                        dias_tecla_term_1 = readerCALE("Ln___5")
                    ElseIf readerCALE("M___5") = calendario_dia Then
                        dias_tecla_term_1 = readerCALE("Mn___5")
                    ElseIf readerCALE("X___5") = calendario_dia Then
                        dias_tecla_term_1 = readerCALE("Xn___5")
                    ElseIf readerCALE("J___5") = calendario_dia Then
                        dias_tecla_term_1 = readerCALE("Jn___5")
                    ElseIf readerCALE("V___5") = calendario_dia Then
                        dias_tecla_term_1 = readerCALE("Vn___5")
                    ElseIf readerCALE("S___5") = calendario_dia Then
                        dias_tecla_term_1 = readerCALE("Sn___5")
                    ElseIf readerCALE("D___5") = calendario_dia Then
                        dias_tecla_term_1 = readerCALE("Dn___5")

                    ElseIf readerCALE("L___6") = calendario_dia Then
                        dias_tecla_term_1 = readerCALE("Ln___6")
                    ElseIf readerCALE("M___6") = calendario_dia Then
                        dias_tecla_term_1 = readerCALE("Mn___6")
                    ElseIf readerCALE("X___6") = calendario_dia Then
                        dias_tecla_term_1 = readerCALE("Xn___6")
                    ElseIf readerCALE("J___6") = calendario_dia Then
                        dias_tecla_term_1 = readerCALE("Jn___6")
                    ElseIf readerCALE("V___6") = calendario_dia Then
                        dias_tecla_term_1 = readerCALE("Vn___6")
                    ElseIf readerCALE("S___6") = calendario_dia Then
                        dias_tecla_term_1 = readerCALE("Sn___6")
                    ElseIf readerCALE("D___6") = calendario_dia Then
                        dias_tecla_term_1 = readerCALE("Dn___6")
                    End If


                End If
            End While
            readerCALE.Close()
            readerCALE = Nothing
            dbCon.Close()


            ' Only the second character of the cell value names the band: a digit is kept as it
            ' is, and the letters a to r become 10 to 27. If no cell matched, the value is still
            ' the one-character weekday number, so Mid yields an empty string.
            dias_tecla_term_1 = Trim(Mid(dias_tecla_term_1, 2, 1))
            ' No calendar cell matched today, or today's cell is uncoloured, so there is no time band
            ' and the code is refused.
            If dias_tecla_term_1 = "" Then
                Exit Sub
            End If
            If dias_tecla_term_1 = "a" Then
                dias_tecla_term_1 = "10"
            ElseIf dias_tecla_term_1 = "b" Then
                dias_tecla_term_1 = "11"
            ElseIf dias_tecla_term_1 = "c" Then
                dias_tecla_term_1 = "12"
            ElseIf dias_tecla_term_1 = "d" Then
                dias_tecla_term_1 = "13"
            ElseIf dias_tecla_term_1 = "e" Then
                dias_tecla_term_1 = "14"
            ElseIf dias_tecla_term_1 = "f" Then
                dias_tecla_term_1 = "15"
            ElseIf dias_tecla_term_1 = "g" Then
                dias_tecla_term_1 = "16"
            ElseIf dias_tecla_term_1 = "h" Then
                dias_tecla_term_1 = "17"
            ElseIf dias_tecla_term_1 = "i" Then
                dias_tecla_term_1 = "18"
            ElseIf dias_tecla_term_1 = "j" Then
                dias_tecla_term_1 = "19"
            ElseIf dias_tecla_term_1 = "k" Then
                dias_tecla_term_1 = "20"
            ElseIf dias_tecla_term_1 = "l" Then
                dias_tecla_term_1 = "21"
            ElseIf dias_tecla_term_1 = "m" Then
                dias_tecla_term_1 = "22"
            ElseIf dias_tecla_term_1 = "n" Then
                dias_tecla_term_1 = "23"
            ElseIf dias_tecla_term_1 = "o" Then
                dias_tecla_term_1 = "24"
            ElseIf dias_tecla_term_1 = "p" Then
                dias_tecla_term_1 = "25"
            ElseIf dias_tecla_term_1 = "q" Then
                dias_tecla_term_1 = "26"
            ElseIf dias_tecla_term_1 = "r" Then
                dias_tecla_term_1 = "27"

            End If
            ' The band number is shifted by one to form the TRAMO_HORARIO ID. A second character
            ' of 4 selects ID 5, and a second character of c becomes 12 and selects ID 13.
            dias_tecla_term_1 = Int(dias_tecla_term_1) + 1

            If dbCon IsNot Nothing Then
                dbCon.Close()
            End If
            dbCon.Open()
            Dim readerHORA As IDataReader
            Dim queryCommandHORA As New MySql.Data.MySqlClient.MySqlCommand
            queryCommandHORA.Connection = dbCon
            ' A TRAMO_HORARIO row holds two bands (he1 to hs1 and he2 to hs2) plus the working-day
            ' flag. If several rows share the ID, the last one read supplies the values.
            queryCommandHORA.CommandText = "SELECT * FROM TRAMO_HORARIO where ID = '" & dias_tecla_term_1 & "';"
            queryCommandHORA.CommandType = CommandType.Text
            readerHORA = queryCommandHORA.ExecuteReader
            While readerHORA.Read
                hora_prohibido_pulsacion1 = readerHORA("he1")
                hora_prohibido_pulsacion2 = readerHORA("hs1")
                hora_pulsacion1 = readerHORA("he2")
                hora_pulsacion2 = readerHORA("hs2")
                laborables = readerHORA("lABORABLE")
            End While
            readerHORA.Close()
            readerHORA = Nothing
            dbCon.Close()
        Else 'MODO HORIZONTALES
            If dbCon IsNot Nothing Then
                dbCon.Close()
            End If
            dbCon.Open()
            Dim readerHORA As IDataReader
            Dim queryCommandHORA As New MySql.Data.MySqlClient.MySqlCommand
            queryCommandHORA.Connection = dbCon
            ' Without the calendar, the code's calendario_horario value serves as the id of a
            ' horarios row. That row stores both bands and the working-day flag for each weekday,
            ' in columns prefixed l, m, x, j, v, s and d.
            queryCommandHORA.CommandText = "SELECT * FROM horarios where id = @calendario"
            queryCommandHORA.Parameters.AddWithValue("@calendario", calendario_term_1)
            queryCommandHORA.CommandType = CommandType.Text
            readerHORA = queryCommandHORA.ExecuteReader
            While readerHORA.Read
                ' dias_tecla_term_1 still holds the weekday number here, so Monday (1) reads the l
                ' columns and Sunday (0) reads the d columns.
                Select Case dias_tecla_term_1
                    Case 1
                        hora_prohibido_pulsacion1 = readerHORA("lhe1")
                        hora_prohibido_pulsacion2 = readerHORA("lhs1")
                        hora_pulsacion1 = readerHORA("lhe2")
                        hora_pulsacion2 = readerHORA("lhs2")
                        laborables = readerHORA("ll")
                    Case 2
                        hora_prohibido_pulsacion1 = readerHORA("mhe1")
                        hora_prohibido_pulsacion2 = readerHORA("mhs1")
                        hora_pulsacion1 = readerHORA("mhe2")
                        hora_pulsacion2 = readerHORA("mhs2")
                        laborables = readerHORA("ml")
                    Case 3
                        hora_prohibido_pulsacion1 = readerHORA("xhe1")
                        hora_prohibido_pulsacion2 = readerHORA("xhs1")
                        hora_pulsacion1 = readerHORA("xhe2")
                        hora_pulsacion2 = readerHORA("xhs2")
                        laborables = readerHORA("xl")
                    Case 4
                        hora_prohibido_pulsacion1 = readerHORA("jhe1")
                        hora_prohibido_pulsacion2 = readerHORA("jhs1")
                        hora_pulsacion1 = readerHORA("jhe2")
                        hora_pulsacion2 = readerHORA("jhs2")
                        laborables = readerHORA("jl")
                    Case 5
                        hora_prohibido_pulsacion1 = readerHORA("vhe1")
                        hora_prohibido_pulsacion2 = readerHORA("vhs1")
                        hora_pulsacion1 = readerHORA("vhe2")
                        hora_pulsacion2 = readerHORA("vhs2")
                        laborables = readerHORA("vl")
                    Case 6
                        hora_prohibido_pulsacion1 = readerHORA("she1")
                        hora_prohibido_pulsacion2 = readerHORA("shs1")
                        hora_pulsacion1 = readerHORA("she2")
                        hora_pulsacion2 = readerHORA("shs2")
                        laborables = readerHORA("sl")
                    Case 7
                        hora_prohibido_pulsacion1 = readerHORA("dhe1")
                        hora_prohibido_pulsacion2 = readerHORA("dhs1")
                        hora_pulsacion1 = readerHORA("dhe2")
                        hora_pulsacion2 = readerHORA("dhs2")
                        laborables = readerHORA("dl")
                    Case 0
                        hora_prohibido_pulsacion1 = readerHORA("dhe1")
                        hora_prohibido_pulsacion2 = readerHORA("dhs1")
                        hora_pulsacion1 = readerHORA("dhe2")
                        hora_pulsacion2 = readerHORA("dhs2")
                        laborables = readerHORA("dl")
                End Select
            End While
            readerHORA.Close()
            readerHORA = Nothing
            dbCon.Close()
        End If


        ' A flag of 0 marks today as non-working for this schedule, which keeps the refusal set at
        ' the start of the method.
        If laborables = 0 Then
            Exit Sub
        End If
        num_menu_term_1 = "Codigo_No"

        ' The two bands are tested independently, and a press inside either one grants access. For
        ' example, a press at 10:00 with bands 08:00–09:00 and 09:30–13:00 is accepted by the
        ' second band. The comparisons are strict, so a press exactly at a band's start or end
        ' time falls outside it.
        If hora_pulsacion > hora_prohibido_pulsacion1 And hora_pulsacion < hora_prohibido_pulsacion2 Then
            num_menu_term_1 = "Codigo_si"
        End If

        If hora_pulsacion > hora_pulsacion1 And hora_pulsacion < hora_pulsacion2 Then
            num_menu_term_1 = "Codigo_si"
        End If

        ' The code is stored whether or not the band checks granted it, as long as the schedule
        ' lookup ran to completion.
        cod_acc_term_1 = x

    End Sub


End Class
