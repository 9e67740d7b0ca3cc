' Checks the users whose df field is 'f' against today's schedule and records late arrivals. For
' each user, the day's hours come from one of two places, chosen by My.Settings.Usar_calendario.
' One is a monthly calendar grid that points to a TRAMO_HORARIO row. The other is the weekly
' columns of the horarios row. The current time is then compared with the first and second entry
' hours: a delay above the TextBox16 value on Configuracion is stored with
' insertar_monitorizacion_ent, and the alarm routines run when the delay equals TextBox15 or
' TextBox14. Separate connections are used because the user reader stays open while the per-user
' queries run.
Imports System.Data
Imports System.Math
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System
Imports System.IO.Ports
Imports System.Management
Imports System.Security.Cryptography
Imports System.Net.Mail
Imports ADODB
Imports System.Web
Imports System.Web.Mail
Imports System.Security.Cryptography.X509Certificates
Imports System.DirectoryServices
Imports System.DirectoryServices.AccountManagement
Imports MySql.Data.MySqlClient.MySqlException
Imports System.ComponentModel
Imports zkemkeeper
Imports zkemkeeperData


Imports System.Drawing.Bitmap
Imports System.Drawing.Imaging
Imports System.Windows.Forms
Imports Microsoft.Win32

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only a failure of the user query is caught, reported through insertar_notificacion and ends
    ''' the run; exceptions from the later per-user queries and conversions are not caught here and
    ''' reach the caller.
    ''' </summary>
    Sub empleados_no_trabajando_horario_calendario()
        ' A connection is closed first so that Open does not throw on a connection left open by an
        ' earlier run; every connection below follows the same close-then-open pattern.
        If dbCon_monitorizacion4 IsNot Nothing Then dbCon_monitorizacion4.Close()
        dbCon_monitorizacion4.Open()
        Dim command As MySqlCommand
        command = New MySqlCommand
        command.Connection = dbCon_monitorizacion4
        ' Of each selected row, only the id, nombre, apellidos and horario columns are used.
        command.CommandText = "SELECT * FROM usuarios where df ='f'"
        command.CommandType = System.Data.CommandType.Text
        Dim r0 As IDataReader
        Try
            r0 = command.ExecuteReader
        Catch ex As Exception
            ' Err.Description carries the message of the exception just caught, and the "0"
            ' argument is passed as it stands.
            insertar_notificacion("Error " & Err.Description, "0")
            Exit Sub
        End Try
    
        ' The reader on dbCon_monitorizacion4 stays open for the whole loop, and a MySQL
        ' connection allows only one open reader at a time, so every per-user query goes through
        ' dbCon_monitorizacion2 or dbCon_monitorizacion3.
        While r0.Read
            Dim sid_ As String
            sid_ = r0("id")
            Dim snombre As String
            Dim sHorarioID As String
            snombre = r0("nombre") & " " & r0("apellidos")
            ' sHorarioID is used as the CODIGO_CALENDARIO in calendar mode and as the horarios row
            ' id otherwise.
            sHorarioID = r0("horario")

            If dbCon_monitorizacion2 IsNot Nothing Then dbCon_monitorizacion2.Close()
            dbCon_monitorizacion2.Open()

            Dim Sdia_semana As String
            Dim dia_semana As Date


            Dim t As Date = Now
            ' The date is taken directly, so the current culture does not affect it.
            dia_semana = t.Date
            ' With FirstDayOfWeek.Monday the numbering 1 to 7 runs from Monday to Sunday on every
            ' machine, whatever its regional settings.
            Sdia_semana = Weekday(dia_semana, FirstDayOfWeek.Monday)

            ' Set for each user, so that none keeps the previous user's hours.
            Dim he1 As String = Nothing
            Dim he2 As String = Nothing
            Dim hs1 As String = Nothing
            Dim hs2 As String = Nothing
            Dim salir As String = Nothing
            'calendario
            If My.Settings.Usar_calendario = True Then
                Dim mesactual As String
                Dim mes As String
                Dim diaactual As String
                Dim dia As String = ""
                Dim val As String

                ' Month and day are held as text, so the Select below matches strings and the grid
                ' cells are compared with the day as text; on 3 March both values are "3".
                mesactual = Now.Month
                diaactual = Now.Day

                val = mesactual
                ' MES holds the uppercase Spanish month name, so the month number is mapped to it;
                ' since Month is always 1 to 12, mes is always assigned.
                Select Case val

                    Case "1"
                        mes = "ENERO"

                    Case "2"
                        mes = "FEBRERO"

                    Case "3"
                        mes = "MARZO"

                    Case "4"
                        mes = "ABRIL"

                    Case "5"
                        mes = "MAYO"

                    Case "6"
                        mes = "JUNIO"

                    Case "7"
                        mes = "JULIO"

                    Case "8"
                        mes = "AGOSTO"

                    Case "9"
                        mes = "SEPTIEMBRE"

                    Case "10"
                        mes = "OCTUBRE"

                    Case "11"
                        mes = "NOVIEMBRE"

                    Case "12"
                        mes = "DICIEMBRE"
                End Select
                If dbCon_monitorizacion2 IsNot Nothing Then dbCon_monitorizacion2.Close()
                dbCon_monitorizacion2.Open()
                Dim command0 As MySqlCommand
                command0 = New MySqlCommand
                command0.Connection = dbCon_monitorizacion2
                ' Both the calendar code and the month name go in as parameters, so neither needs
                ' quoting in the SQL text.
                command0.CommandText = "SELECT * FROM CALENDARIO where (CODIGO_CALENDARIO = @codigo) AND (MES = @mes);"
                command0.Parameters.AddWithValue("@codigo", sHorarioID)
                command0.Parameters.AddWithValue("@mes", mes)
                command0.CommandType = System.Data.CommandType.Text
                Dim r1 As IDataReader
                r1 = command0.ExecuteReader
                ' Each row is a grid of six weeks by seven weekday columns (L, M, X, J, V, S, D
                ' with suffix 1 to 6) holding day numbers, each paired with an n column holding
                ' that day's code. Within a row the first cell equal to today's day wins; if
                ' several rows match, the last row read wins, and if none matches, dia stays
                ' empty.
                While r1.Read
                    If r1("L___1") = diaactual Then
                        dia = r1("Ln___1")
                    ElseIf r1("M___1") = diaactual Then
                        dia = r1("Mn___1")
                    ElseIf r1("X___1") = diaactual Then
                        dia = r1("Xn___1")
                    ElseIf r1("J___1") = diaactual Then
                        dia = r1("Jn___1")
                    ElseIf r1("V___1") = diaactual Then
                        dia = r1("Vn___1")
                    ElseIf r1("S___1") = diaactual Then
                        dia = r1("Sn___1")
                    ElseIf r1("D___1") = diaactual Then
                        dia = r1("Dn___1")
                    ElseIf r1("L___2") = diaactual Then
                        dia = r1("Ln___2")
                    ElseIf r1("M___2") = diaactual Then
                        dia = r1("Mn___2")
                    ElseIf r1("X___2") = diaactual Then
                        dia = r1("Xn___2")
                    ElseIf r1("J___2") = diaactual Then
                        dia = r1("Jn___2")
                    ElseIf r1("V___2") = diaactual Then
                        dia = r1("Vn___2")
                    ElseIf r1("S___2") = diaactual Then
                        dia = r1("Sn___2")
                    ElseIf r1("D___2") = diaactual Then
                        dia = r1("Dn___2")
                    ElseIf r1("L___3") = diaactual Then
                        dia = r1("Ln___3")
                    ElseIf r1("M___3") = diaactual Then
                        dia = r1("Mn___3")
                    ElseIf r1("X___3") = diaactual Then
                        dia = r1("Xn___3")
                    ElseIf r1("J___3") = diaactual Then
                        dia = r1("Jn___3")
                    ElseIf r1("V___3") = diaactual Then
                        dia = r1("Vn___3")
                    ElseIf r1("S___3") = diaactual Then
                        dia = r1("Sn___3")
                    ElseIf r1("D___3") = diaactual Then
                        dia = r1("Dn___3")
                    ElseIf r1("L___4") = diaactual Then
                        dia = r1("Ln___4")
                    ElseIf r1("M___4") = diaactual Then
                        dia = r1("Mn___4")
                    ElseIf r1("X___4") = diaactual Then
                        dia = r1("Xn___4")
                    ElseIf r1("J___4") = diaactual Then
                        dia = r1("Jn___4")
                    ElseIf r1("V___4") = diaactual Then
                        dia = r1("Vn___4")
                    ElseIf r1("S___4") = diaactual Then
                        dia = r1("Sn___4")
                    ElseIf r1("D___4") = diaactual Then
                        dia = r1("Dn___4")
                    ElseIf r1("L___5") = diaactual Then
                        dia = r1("Ln___5")
                    ElseIf r1("M___5") = diaactual Then
                        dia = r1("Mn___5")
                    ElseIf r1("X___5") = diaactual Then
                        dia = r1("Xn___5")
                    ElseIf r1("J___5") = diaactual Then
                        dia = r1("Jn___5")
                    ElseIf r1("V___5") = diaactual Then
                        dia = r1("Vn___5")
                    ElseIf r1("S___5") = diaactual Then
                        dia = r1("Sn___5")
                    ElseIf r1("D___5") = diaactual Then
                        dia = r1("Dn___5")
                    ElseIf r1("L___6") = diaactual Then
                        dia = r1("Ln___6")
                    ElseIf r1("M___6") = diaactual Then
                        dia = r1("Mn___6")
                    ElseIf r1("X___6") = diaactual Then
                        dia = r1("Xn___6")
                    ElseIf r1("J___6") = diaactual Then
                        dia = r1("Jn___6")
                    ElseIf r1("V___6") = diaactual Then
                        dia = r1("Vn___6")
                    ElseIf r1("S___6") = diaactual Then
                        dia = r1("Sn___6")
                    ElseIf r1("D___6") = diaactual Then
                        dia = r1("Dn___6")
                    End If

                End While
                r1.Close()
                r1 = Nothing
                dbCon_monitorizacion2.Close()
                ' Only the second character of the day code is used. A second character "c"
                ' becomes "12" below and selects TRAMO_HORARIO id 13, while a second character "4"
                ' passes through the Select unchanged and selects id 5.
                dia = Trim(Mid(dia, 2, 1))
                ' An empty code means today was not found in the grid or has no code, so the user
                ' is skipped with no check at all.
                If String.IsNullOrEmpty(dia) Then Continue While
                ' Letters a to r carry on after the digits, standing for 10 to 27; any other
                ' character is left as it is and must be a digit, since Int converts the text to a
                ' number.
                Select Case dia
                    Case "a"
                        dia = "10"
                    Case "b"
                        dia = "11"
                    Case "c"
                        dia = "12"
                    Case "d"
                        dia = "13"
                    Case "e"
                        dia = "14"
                    Case "f"
                        dia = "15"
                    Case "g"
                        dia = "16"
                    Case "h"
                        dia = "17"
                    Case "i"
                        dia = "18"
                    Case "j"
                        dia = "19"
                    Case "k"
                        dia = "20"
                    Case "l"
                        dia = "21"
                    Case "m"
                        dia = "22"
                    Case "n"
                        dia = "23"
                    Case "o"
                        dia = "24"
                    Case "p"
                        dia = "25"
                    Case "q"
                        dia = "26"
                    Case "r"
                        dia = "27"
                End Select
                ' Adding 1 turns the code value into the TRAMO_HORARIO id, so a code of 0 selects
                ' id 1.
                dia = Int(dia) + 1
                If dbCon_monitorizacion3 IsNot Nothing Then dbCon_monitorizacion3.Close()
                dbCon_monitorizacion3.Open()
                Dim command2 As MySqlCommand
                command2 = New MySqlCommand
                command2.Connection = dbCon_monitorizacion3
                command2.CommandText = "SELECT * FROM TRAMO_HORARIO where ID = @id;"
                command2.Parameters.AddWithValue("@id", dia)
                command2.CommandType = System.Data.CommandType.Text
                Dim r2 As IDataReader
                r2 = command2.ExecuteReader
                ' If several rows share the id, the last one read supplies the hours; if none
                ' exists, hs1 stays Nothing and the user is skipped further down.
                While r2.Read
                    he1 = r2("he1")
                    hs1 = r2("hs1")
                    he2 = r2("he2")
                    hs2 = r2("hs2")
                    ' lABORABLE plays the part of the weekly l flag columns: a value of "0" turns
                    ' off the lateness checks for the day.
                    salir = r2("lABORABLE")
                End While
                r2.Close()
                r2 = Nothing
                dbCon_monitorizacion3.Close()

            Else
                If dbCon_monitorizacion2 IsNot Nothing Then dbCon_monitorizacion2.Close()
                dbCon_monitorizacion2.Open()
                Dim command2 As MySqlCommand
                command2 = New MySqlCommand
                command2.Connection = dbCon_monitorizacion2
                command2.CommandText = "SELECT * FROM horarios where id = @id"
                command2.Parameters.AddWithValue("@id", sHorarioID)
                command2.CommandType = System.Data.CommandType.Text
                Dim r2 As IDataReader
                r2 = command2.ExecuteReader
                While r2.Read

                    ' Sdia_semana chooses the weekday prefix (l, m, x, j, v, s, d for Monday to
                    ' Sunday). Each day has two entry/exit pairs and a flag column ending in l,
                    ' and case 0 reads the Sunday columns just like case 7.
                    Select Case Sdia_semana
                        Case 1
                            he1 = r2("lhe1")
                            hs1 = r2("lhs1")
                            he2 = r2("lhe2")
                            hs2 = r2("lhs2")
                            salir = r2("ll")
                        Case 2
                            he1 = r2("mhe1")
                            hs1 = r2("mhs1")
                            he2 = r2("mhe2")
                            hs2 = r2("mhs2")
                            salir = r2("ml")
                        Case 3
                            he1 = r2("xhe1")
                            hs1 = r2("xhs1")
                            he2 = r2("xhe2")
                            hs2 = r2("xhs2")
                            salir = r2("xl")
                        Case 4
                            he1 = r2("jhe1")
                            hs1 = r2("jhs1")
                            he2 = r2("jhe2")
                            hs2 = r2("jhs2")
                            salir = r2("jl")
                        Case 5
                            he1 = r2("vhe1")
                            hs1 = r2("vhs1")
                            he2 = r2("vhe2")
                            hs2 = r2("vhs2")
                            salir = r2("vl")
                        Case 6
                            he1 = r2("she1")
                            hs1 = r2("shs1")
                            he2 = r2("she2")
                            hs2 = r2("shs2")
                            salir = r2("sl")
                        Case 7
                            he1 = r2("dhe1")
                            hs1 = r2("dhs1")
                            he2 = r2("dhe2")
                            hs2 = r2("dhs2")
                            salir = r2("dl")
                        Case 0
                            he1 = r2("dhe1")
                            hs1 = r2("dhs1")
                            he2 = r2("dhe2")
                            hs2 = r2("dhs2")
                            salir = r2("dl")
                    End Select
                End While
                r2.Close()
                r2 = Nothing
                dbCon_monitorizacion2.Close()
            End If
            ' No schedule row for this user today: nothing to check.
            If hs1 Is Nothing Then Continue While
            Dim fecha_actual As String
            Dim hora_actual As Date
            Dim t1 As Date = Now
            fecha_actual = Format(t1.Date, "yyyy/MM/dd")
            Dim tiempo As TimeSpan = Now.TimeOfDay

            ' hora_actual holds only the time of day, so the comparisons below with the stored
            ' hour strings compare clock times rather than full dates.
            hora_actual = tiempo.ToString
            ' A flag of "0" marks a day off, so no lateness is checked for it.
            If salir = "0" Then

            Else

                ' First shift: while the time is past the entry he1 but before the exit hs1, the
                ' delay is what sTiempo_minutos returns for he1 and the current time, read as a
                ' whole number of minutes.
                If hora_actual < hs1 Then
                    If hora_actual > he1 Then
                        Dim hora As Date = he1
                        Dim demora As Integer
                        demora = Val(sTiempo_minutos(hora, hora_actual))
                        ' Only delays strictly above the TextBox16 value are recorded. The alarms
                        ' fire only when the delay equals TextBox15 or TextBox14 exactly, so each
                        ' alarm runs only on a pass whose delay hits that exact value.
                        If Int(Configuracion.TextBox16.Text) < demora Then
                            insertar_monitorizacion_ent(sid_, snombre, hora, demora)
                            If Int(Configuracion.TextBox15.Text) = demora Then
                                accion_alarma_1_ent(sid_, snombre, hora, demora)
                            End If
                            If Int(Configuracion.TextBox14.Text) = demora Then
                                accion_alarma_2(sid_, snombre, hora, demora)
                            End If
                            ' Once a first-shift delay is recorded, the second-shift check is
                            ' skipped for this user on this pass.
                            Continue While
                        End If

                    End If
                Else

                End If

                ' Second shift: the time must lie between hs1 and hs2 and be past the second entry
                ' he2, and an he2 of "00:00" marks a day with no second shift. With hs1 13:00, he2
                ' 15:00, hs2 19:00 and the time at 15:10, the delay is measured from 15:00.
                If hora_actual > hs1 And hora_actual < hs2 And hora_actual > he2 And he2 <> "00:00" Then
                    If hora_actual > he2 Then
                        Dim hora As Date = he2
                        Dim demora As Integer
                        demora = sTiempo_minutos(hora, hora_actual)
                        ' The same three thresholds apply as for the first shift; no Continue is
                        ' needed because this is the last check for the user.
                        If Int(Configuracion.TextBox16.Text) < demora Then
                            insertar_monitorizacion_ent(sid_, snombre, hora, demora)
                            If Int(Configuracion.TextBox15.Text) = demora Then
                                accion_alarma_1_ent(sid_, snombre, hora, demora)
                            End If
                            If Int(Configuracion.TextBox14.Text) = demora Then
                                accion_alarma_2(sid_, snombre, hora, demora)
                            End If

                        Else

                        End If

                    Else

                    End If
                Else

                End If

            End If


        End While
        ' The user reader and its connection are closed only after the loop, once every per-user
        ' query has finished with the other connections.
        r0.Close()
        r0 = Nothing
        dbCon_monitorizacion4.Close()
        ' comprobar_si_hay_alertas_ent runs once per pass, after the entries for all users have
        ' been inserted.
        comprobar_si_hay_alertas_ent()

    End Sub

End Class
