' Checks, for each row of usuarios with df = 'd', whether today's scheduled shift has ended and
' how many minutes have passed since then. It records that delay and fires alarms when the delay
' reaches configured thresholds. Today's hours come from one of two places: a monthly calendar
' grid that points to a TRAMO_HORARIO row when My.Settings.Usar_calendario is on, or otherwise the
' current weekday's columns of the employee's horarios row. dbCon_monitorizacion carries the outer
' employee reader, while dbCon_monitorizacion2 and dbCon_monitorizacion3 run the nested lookups,
' so the outer reader stays open while each employee is processed. comprobar_si_hay_alertas is
' called once after the loop.
Imports System
Imports System.Management
Imports System.Runtime.CompilerServices
Imports MySql.Data.MySqlClient
Imports System.Security.Permissions
Imports System.Security.Principal
Imports Microsoft.VisualBasic
Imports System.Data
Imports System.DirectoryServices

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    Sub empleadostrabajando_horario_calendario()
        ' Each connection is closed before Open so that one left open by an earlier run does not
        ' make Open fail. The fields must already hold connection objects, because Open is called
        ' even when the field is Nothing.
        If dbCon_monitorizacion Is Nothing = False Then dbCon_monitorizacion.Close()
        dbCon_monitorizacion.Open()
        Dim sQuery_update As New MySql.Data.MySqlClient.MySqlCommand
        sQuery_update.Connection = dbCon_monitorizacion
        sQuery_update.CommandText = "SELECT * FROM usuarios where df ='d'"
        sQuery_update.CommandType = CommandType.Text
        Dim dr3 As IDataReader
        ' Only the employee query is guarded. If it fails, a notification with the error text is
        ' stored and the method returns before any employee is checked. Failures in the later
        ' queries and readers are not caught here.
        Try
            dr3 = sQuery_update.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & Err.Description, "0")
            Exit Sub
        End Try
        While dr3.Read()
            Dim codigo As String = dr3.Item("id")
            Dim nombre As String = dr3.Item("nombre") & " " & dr3.Item("apellidos")

            ' horario serves as the CODIGO_CALENDARIO value in calendar mode and as the horarios
            ' id in weekly mode.
            Dim horario As String = dr3.Item("horario")


            ' diasemanan first holds the matched calendar cell, then its second character, then
            ' the TRAMO_HORARIO id. It stays empty when no calendar cell matches today.
            Dim diasemanan As String = ""
            Dim dia_semana As String
            ' The four hours stay Nothing until a schedule row is read, and a Nothing first exit
            ' hour later makes the employee be skipped.
            Dim hora_entrada1 As String = Nothing
            Dim hora_salida1 As String = Nothing
            Dim hora_entrada2 As String = Nothing
            Dim hora_salida2 As String = Nothing
            Dim labo As String = Nothing
            If dbCon_monitorizacion2 Is Nothing = False Then dbCon_monitorizacion2.Close()
            dbCon_monitorizacion2.Open()


            ' Only the date part of today is used, and only to get the weekday number.
            Dim fecha As DateTime = Now.Date
            Dim diasemanan_n As String
            ' With FirstDayOfWeek.Monday, the result 1 to 7 counts from Monday. The weekly
            ' timetable below maps 1 to the "l" columns and 7 to the "d"
            ' columns.
            diasemanan_n = Weekday(fecha, FirstDayOfWeek.Monday)

            ' Calendar mode: the month selects the CALENDARIO row for this employee's calendar,
            ' and today's day of the month selects a cell in it.
            If My.Settings.Usar_calendario = True Then

                ' Month and day are plain numbers without leading zeros. For example, 7 March
                ' gives mes "3" and dia "7", and the grid cells are compared against that text.
                Dim mes As String = CStr(Now.Month)
                Dim dia As String = CStr(Now.Day)
                ' Despite its name, dia_semana receives the Spanish month name that the MES column
                ' is matched on.
                Select Case mes
                    Case "1"
                        dia_semana = "ENERO"

                    Case "2"
                        dia_semana = "FEBRERO"

                    Case "3"
                        dia_semana = "MARZO"

                    Case "4"
                        dia_semana = "ABRIL"

                    Case "5"
                        dia_semana = "MAYO"

                    Case "6"
                        dia_semana = "JUNIO"

                    Case "7"
                        dia_semana = "JULIO"

                    Case "8"
                        dia_semana = "AGOSTO"

                    Case "9"
                        dia_semana = "SEPTIEMBRE"

                    Case "10"
                        dia_semana = "OCTUBRE"

                    Case "11"
                        dia_semana = "NOVIEMBRE"

                    Case "12"
                        dia_semana = "DICIEMBRE"

                End Select


                If dbCon_monitorizacion2 Is Nothing = False Then dbCon_monitorizacion2.Close()
                dbCon_monitorizacion2.Open()
                Dim sQuery_dias_semana As New MySql.Data.MySqlClient.MySqlCommand
                sQuery_dias_semana.Connection = dbCon_monitorizacion2
                sQuery_dias_semana.CommandText = "SELECT * FROM CALENDARIO where (CODIGO_CALENDARIO = @codigo_calendario) AND (MES = @mes);"
                sQuery_dias_semana.Parameters.AddWithValue("@codigo_calendario", horario)
                sQuery_dias_semana.Parameters.AddWithValue("@mes", dia_semana)
                sQuery_dias_semana.CommandType = CommandType.Text
                Dim dr1 As IDataReader
                dr1 = sQuery_dias_semana.ExecuteReader()
                While dr1.Read()
                    ' The grid has six weeks of seven columns: the letters L, M, X, J, V, S and D
                    ' with suffixes 1 to 6, each holding a day of the month. The first cell in
                    ' this order that equals today's day selects its paired column, which has an n
                    ' after the letter. If several rows match, the last matching row wins.
                    If dr1("L___1") = dia Then
                        diasemanan = dr1("Ln___1")
                    ElseIf dr1("M___1") = dia Then
                        diasemanan = dr1("Mn___1")
                    ElseIf dr1("X___1") = dia Then
                        diasemanan = dr1("Xn___1")
                    ElseIf dr1("J___1") = dia Then
                        diasemanan = dr1("Jn___1")
                    ElseIf dr1("V___1") = dia Then
                        diasemanan = dr1("Vn___1")
                    ElseIf dr1("S___1") = dia Then
                        diasemanan = dr1("Sn___1")
                    ElseIf dr1("D___1") = dia Then
                        diasemanan = dr1("Dn___1")
                    ElseIf dr1("L___2") = dia Then
                        diasemanan = dr1("Ln___2")
                    ElseIf dr1("M___2") = dia Then
                        diasemanan = dr1("Mn___2")
                    ElseIf dr1("X___2") = dia Then
                        diasemanan = dr1("Xn___2")
                    ElseIf dr1("J___2") = dia Then
                        diasemanan = dr1("Jn___2")
                    ElseIf dr1("V___2") = dia Then
                        diasemanan = dr1("Vn___2")
                    ElseIf dr1("S___2") = dia Then
                        diasemanan = dr1("Sn___2")
                    ElseIf dr1("D___2") = dia Then
                        diasemanan = dr1("Dn___2")
                    ElseIf dr1("L___3") = dia Then
                        diasemanan = dr1("Ln___3")
                    ElseIf dr1("M___3") = dia Then
                        diasemanan = dr1("Mn___3")
                    ElseIf dr1("X___3") = dia Then
                        diasemanan = dr1("Xn___3")
                    ElseIf dr1("J___3") = dia Then
                        diasemanan = dr1("Jn___3")
                    ElseIf dr1("V___3") = dia Then
                        diasemanan = dr1("Vn___3")
                    ElseIf dr1("S___3") = dia Then
                        diasemanan = dr1("Sn___3")
                    ElseIf dr1("D___3") = dia Then
                        diasemanan = dr1("Dn___3")
                    ElseIf dr1("L___4") = dia Then
                        diasemanan = dr1("Ln___4")
                    ElseIf dr1("M___4") = dia Then
                        diasemanan = dr1("Mn___4")
                    ElseIf dr1("X___4") = dia Then
                        diasemanan = dr1("Xn___4")
                    ElseIf dr1("J___4") = dia Then
                        diasemanan = dr1("Jn___4")
                    ElseIf dr1("V___4") = dia Then
                        diasemanan = dr1("Vn___4")
                    ElseIf dr1("S___4") = dia Then
                        diasemanan = dr1("Sn___4")
                    ElseIf dr1("D___4") = dia Then
                        diasemanan = dr1("Dn___4")
                    ElseIf dr1("L___5") = dia Then
                        diasemanan = dr1("Ln___5")
                    ElseIf dr1("M___5") = dia Then
                        diasemanan = dr1("Mn___5")
                    ElseIf dr1("X___5") = dia Then
                        diasemanan = dr1("Xn___5")
                    ElseIf dr1("J___5") = dia Then
                        diasemanan = dr1("Jn___5")
                    ElseIf dr1("V___5") = dia Then
                        diasemanan = dr1("Vn___5")
                    ElseIf dr1("S___5") = dia Then
                        diasemanan = dr1("Sn___5")
                    ElseIf dr1("D___5") = dia Then
                        diasemanan = dr1("Dn___5")
                    ElseIf dr1("L___6") = dia Then
                        diasemanan = dr1("Ln___6")
                    ElseIf dr1("M___6") = dia Then
                        diasemanan = dr1("Mn___6")
                    ElseIf dr1("X___6") = dia Then
                        diasemanan = dr1("Xn___6")
                    ElseIf dr1("J___6") = dia Then
                        diasemanan = dr1("Jn___6")
                    ElseIf dr1("V___6") = dia Then
                        diasemanan = dr1("Vn___6")
                    ElseIf dr1("S___6") = dia Then
                        diasemanan = dr1("Sn___6")
                    ElseIf dr1("D___6") = dia Then
                        diasemanan = dr1("Dn___6")
                    End If
                End While
                ' The calendar reader is closed and dbCon_monitorizacion2 released before
                ' TRAMO_HORARIO is queried on dbCon_monitorizacion3.
                dr1.Close()
                dr1 = Nothing
                dbCon_monitorizacion2.Close()
                ' Only the trimmed second character of the chosen cell is used. An empty cell, or
                ' no match at all, yields "" and the employee is skipped.
                diasemanan = Trim(Mid(diasemanan, 2, 1))
                If diasemanan = "" Then Continue While
                ' Letters a to r become 10 to 27, so together with digits this character covers 0
                ' to 27. Any other character reaches Int unchanged.
                Select Case diasemanan
                    Case "a"
                        diasemanan = "10"

                    Case "b"
                        diasemanan = "11"

                    Case "c"
                        diasemanan = "12"

                    Case "d"
                        diasemanan = "13"

                    Case "e"
                        diasemanan = "14"

                    Case "f"
                        diasemanan = "15"

                    Case "g"
                        diasemanan = "16"

                    Case "h"
                        diasemanan = "17"

                    Case "i"
                        diasemanan = "18"

                    Case "j"
                        diasemanan = "19"

                    Case "k"
                        diasemanan = "20"

                    Case "l"
                        diasemanan = "21"

                    Case "m"
                        diasemanan = "22"

                    Case "n"
                        diasemanan = "23"

                    Case "o"
                        diasemanan = "24"

                    Case "p"
                        diasemanan = "25"

                    Case "q"
                        diasemanan = "26"

                    Case "r"
                        diasemanan = "27"

                End Select

                ' The number is shifted by one to form the TRAMO_HORARIO id. For example, a cell
                ' "Xb" gives "b", then 11, then id 12, and a cell "x5" gives id 6.
                diasemanan = Int(diasemanan) + 1
                If dbCon_monitorizacion3 Is Nothing = False Then dbCon_monitorizacion3.Close()
                dbCon_monitorizacion3.Open()
                Dim sQuery_dias_semana_calendario As New MySql.Data.MySqlClient.MySqlCommand
                sQuery_dias_semana_calendario.Connection = dbCon_monitorizacion3
                sQuery_dias_semana_calendario.CommandText = "SELECT * FROM TRAMO_HORARIO where ID = @id;"
                sQuery_dias_semana_calendario.Parameters.AddWithValue("@id", diasemanan)
                sQuery_dias_semana_calendario.CommandType = CommandType.Text
                Dim dr_calendario As IDataReader
                dr_calendario = sQuery_dias_semana_calendario.ExecuteReader()
                ' If several rows match, the last one's hours are kept. If none match, the hours
                ' stay unset and the employee is skipped below.
                While dr_calendario.Read()
                    hora_entrada1 = dr_calendario.Item("he1")
                    hora_salida1 = dr_calendario.Item("hs1")
                    hora_entrada2 = dr_calendario.Item("he2")
                    hora_salida2 = dr_calendario.Item("hs2")
                    labo = dr_calendario.Item("lABORABLE")


                End While
                dr_calendario.Close()
                dr_calendario = Nothing
                dbCon_monitorizacion3.Close()
            Else

                ' Weekly mode: one horarios row holds, for each weekday, columns prefixed l, m, x,
                ' j, v, s or d for the two entry and exit hours and the labo value.
                If dbCon_monitorizacion2 Is Nothing = False Then dbCon_monitorizacion2.Close()
                dbCon_monitorizacion2.Open()
                Dim sQuery_horario As New MySql.Data.MySqlClient.MySqlCommand
                sQuery_horario.Connection = dbCon_monitorizacion2
                sQuery_horario.CommandText = "SELECT * FROM horarios where id = @id"
                sQuery_horario.Parameters.AddWithValue("@id", horario)
                sQuery_horario.CommandType = CommandType.Text

                Dim dr1 As IDataReader
                dr1 = sQuery_horario.ExecuteReader()

                While dr1.Read()


                    ' The column prefix follows the weekday number. For example, Wednesday gives 3
                    ' and reads the x columns, and Sunday gives 7 and reads the d columns.
                    Select Case diasemanan_n
                        Case 1
                            hora_entrada1 = dr1("lhe1")
                            hora_salida1 = dr1("lhs1")
                            hora_entrada2 = dr1("lhe2")
                            hora_salida2 = dr1("lhs2")
                            labo = dr1("ll")


                        Case 2
                            hora_entrada1 = dr1("mhe1")
                            hora_salida1 = dr1("mhs1")
                            hora_entrada2 = dr1("mhe2")
                            hora_salida2 = dr1("mhs2")
                            labo = dr1("ml")


                        Case 3
                            hora_entrada1 = dr1("xhe1")
                            hora_salida1 = dr1("xhs1")
                            hora_entrada2 = dr1("xhe2")
                            hora_salida2 = dr1("xhs2")
                            labo = dr1("xl")

                        Case 4
                            hora_entrada1 = dr1("jhe1")
                            hora_salida1 = dr1("jhs1")
                            hora_entrada2 = dr1("jhe2")
                            hora_salida2 = dr1("jhs2")
                            labo = dr1("jl")

                        Case 5
                            hora_entrada1 = dr1("vhe1")
                            hora_salida1 = dr1("vhs1")
                            hora_entrada2 = dr1("vhe2")
                            hora_salida2 = dr1("vhs2")
                            labo = dr1("vl")

                        Case 6
                            hora_entrada1 = dr1("she1")
                            hora_salida1 = dr1("shs1")
                            hora_entrada2 = dr1("she2")
                            hora_salida2 = dr1("shs2")
                            labo = dr1("sl")

                        Case 7
                            hora_entrada1 = dr1("dhe1")
                            hora_salida1 = dr1("dhs1")
                            hora_entrada2 = dr1("dhe2")
                            hora_salida2 = dr1("dhs2")
                            labo = dr1("dl")


                        Case 0
                            hora_entrada1 = dr1("dhe1")
                            hora_salida1 = dr1("dhs1")
                            hora_entrada2 = dr1("dhe2")
                            hora_salida2 = dr1("dhs2")
                            labo = dr1("dl")

                    End Select
                End While
                dr1.Close()
                dr1 = Nothing

                dbCon_monitorizacion2.Close()

            End If

            ' Without a first exit hour there is nothing to measure the delay against, so the next
            ' employee is taken.
            If hora_salida1 Is Nothing Then Continue While
            Dim fecha_actual As String = Format(Now.Date, "yyyy/MM/dd")
            Dim hora_actual As Date
            ' The time of day is turned into a Date so it can be compared with the schedule's hour
            ' values.
            hora_actual = Now.TimeOfDay.ToString

            ' There are three cases. Before the second entry, the first exit is checked. After a
            ' second entry other than "00:00", the second exit is checked. Otherwise the first
            ' exit is checked again. For example, with he2 "00:00", now is never earlier than it,
            ' the middle test fails on the "00:00" check, and the last branch measures against
            ' hs1.
            If hora_actual < hora_entrada2 Then
                If hora_actual > hora_salida1 Then
                    Dim hs As DateTime = hora_salida1

                    ' demora is the minute count from sTiempo_minutos between the exit hour and
                    ' now.
                    Dim demora As Integer = Val(sTiempo_minutos(hs, hora_actual))
                    ' A delay is recorded only when it exceeds the number in
                    ' Configuracion.TextBox1, and Int needs numeric text there. The alarms need an
                    ' exact match: with TextBox5 at 15, alarm 1 fires only on a run where demora
                    ' is exactly 15, not at 14 or 16.
                    If Int(Configuracion.TextBox1.Text) < demora Then
                        insertar_monitorizacion(codigo, nombre, hs, demora)

                        If Int(Configuracion.TextBox5.Text) = demora Then
                            accion_alarma_1(codigo, nombre, hs, demora)
                        End If
                        If Int(Configuracion.TextBox6.Text) = demora Then
                            accion_alarma_2(codigo, nombre, hs, demora)
                        End If
                    Else


                    End If
                Else


                End If
            ElseIf hora_actual > hora_entrada2 And hora_entrada2 <> "00:00" Then
                ' After the second entry, the delay is measured from hs2 and only once that exit
                ' has passed, with the same thresholds as the first shift.
                If hora_actual > hora_salida2 Then
                    Dim hs As DateTime = hora_salida2

                    Dim demora As Integer = sTiempo_minutos(hs, hora_actual)
                    If Int(Configuracion.TextBox1.Text) < demora Then
                        insertar_monitorizacion(codigo, nombre, hs, demora)

                        If Int(Configuracion.TextBox5.Text) = demora Then
                            accion_alarma_1(codigo, nombre, hs, demora)
                        End If
                        If Int(Configuracion.TextBox6.Text) = demora Then
                            accion_alarma_2(codigo, nombre, hs, demora)
                        End If
                    Else

                    End If
                Else

                End If
            Else
                ' Reached when now equals the second entry or the second entry is "00:00". In both
                ' cases the delay runs from the first exit.
                If hora_actual > hora_salida1 Then
                    Dim hs As DateTime = hora_salida1

                    Dim demora As Integer = Val(sTiempo_minutos(hs, hora_actual))
                    If Int(Configuracion.TextBox1.Text) < demora Then
                        insertar_monitorizacion(codigo, nombre, hs, demora)

                        If Int(Configuracion.TextBox5.Text) = demora Then
                            accion_alarma_1(codigo, nombre, hs, demora)
                        End If
                        If Int(Configuracion.TextBox6.Text) = demora Then
                            accion_alarma_2(codigo, nombre, hs, demora)
                        End If
                    Else


                    End If
                Else


                End If
            End If
        End While
        ' The employee reader is closed only after every row has been handled or skipped.
        dr3.Close()
        dr3 = Nothing
        dbCon_monitorizacion4.Close()


        ' Alert checking runs once after the whole employee list. The early return on a failed
        ' employee query skips it.
        comprobar_si_hay_alertas()


    End Sub
End Class
