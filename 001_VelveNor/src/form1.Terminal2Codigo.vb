' Decides whether an access code typed on terminal 2 is accepted, and reports the result in the
' form field num_menu_term_2, which stays "Codigo_No" unless a time-window check at the end sets
' "Codigo_si". The code is looked up in the temporary-code table and, failing that, in the
' web-paid table. Its pass or day limit is then checked through buscar_numero_pases_codigo and
' buscar_dia_inicial_codigo. Today's time windows come either from the monthly CALENDARIO grid
' plus TRAMO_HORARIO or from the weekly horarios table, as chosen by My.Settings.Usar_calendario.
' Every query shares the form's dbCon connection, which is closed before each Open and after each
' read.
Imports System.Net.Mail
Imports System.Web
Imports System.Security.Cryptography
Imports System.Math
Imports NITGEN.SDK.NBioBSP
#Disable Warning BC42016
Imports Interop.NBioBSPCOMLib
Imports System.Windows.Forms
Partial Public Class form1
    Inherits System.Windows.Forms.Form
#Enable Warning BC42016
    ''' <summary>
    ''' Validates code x through a chain of early exits; each Exit Sub leaves num_menu_term_2 at
    ''' "Codigo_No", so only a run that reaches the final window checks can accept the code.
    ''' </summary>
    Private Sub Acceso_Codigo_term_2(ByVal x As String)
        Dim fecha_actual = Format(Now.Date, "yyyy/MM/dd")
        ' The time-of-day string is converted to DateTime here so that later comparisons against
        ' the schedule's hour values are made on times.
        Dim hora_actual As DateTime = Now.TimeOfDay.ToString
        Dim fich As Boolean = False
        Dim vl_limite As String
        Dim vl_adicional As String
        Dim tipo_limite As String
        Dim emp_puerta As String
        Dim emp_puerta2 As String
        Dim fecha As Date
        Dim calendario_horario As String
        Dim horai1 As String
        Dim horaf1 As String
        Dim horai2 As String
        Dim horaf2 As String
        Dim laboral As String
        ' Logs the code and the previous menu state before that state is overwritten on the next
        ' line.
        insertar_notificacion("Acceso Codigo fichaje: " & x & " " & num_menu_term_2, "0")
        ' Rejection is the default from here on, so any failed lookup or exception below ends as a
        ' refusal.
        num_menu_term_2 = "Codigo_No"
        Dim cmd_cod_f As New MySql.Data.MySqlClient.MySqlCommand
        Dim myReader_fich_cod As System.Data.IDataReader
        ' ADO.NET Open throws on a connection that is already open, so the shared connection is
        ' closed first; this pattern repeats before every query.
        If dbCon Is Nothing = False Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim sql As String
        cmd_cod_f.Connection = dbCon
        sql = "select * from Codigos_de_Acceso_Temporales where codigo = @codigo;"
        cmd_cod_f.CommandText = sql
        cmd_cod_f.CommandType = CommandType.Text
        ' This @codigo parameter stays attached to cmd_cod_f and is reused unchanged by the
        ' fallback query on the web-paid table.
        cmd_cod_f.Parameters.AddWithValue("@codigo", x)
        Try
            myReader_fich_cod = cmd_cod_f.ExecuteReader
        Catch
            Exit Sub
        End Try
        ' If several rows share the code, the values of the last row read win.
        While myReader_fich_cod.Read()
            fich = True
            tipo_limite = myReader_fich_cod("tipo_limite")
            vl_limite = myReader_fich_cod("valor_limite")
            vl_adicional = myReader_fich_cod("valor_adicional")
            emp_puerta = myReader_fich_cod("puerta")
            emp_puerta2 = myReader_fich_cod("puerta_2")
            calendario_horario = myReader_fich_cod("calendario_horario")
            fecha = myReader_fich_cod("fecha")
        End While
        myReader_fich_cod = Nothing
        dbCon.Close()
        ' Only when the first table had no row is the web-paid table tried; that table supplies no
        ' puerta_2 column, so emp_puerta2 keeps its earlier value.
        If fich = False Then
            If dbCon Is Nothing = False Then
                dbCon.Close()
            End If
            dbCon.Open()
            sql = "select * from Codigos_de_Acceso_Temporales_a_pagar_por_webs where codigo = @codigo;"
            cmd_cod_f.Connection = dbCon
            cmd_cod_f.CommandText = sql
            cmd_cod_f.CommandType = CommandType.Text
            Try
                myReader_fich_cod = cmd_cod_f.ExecuteReader
            Catch
                Exit Sub
            End Try
            While myReader_fich_cod.Read()
                fich = True
                tipo_limite = myReader_fich_cod("tipo_limite")
                vl_limite = myReader_fich_cod("valor_limite")
                vl_adicional = myReader_fich_cod("valor_adicional")
                emp_puerta = myReader_fich_cod("puerta")
                calendario_horario = myReader_fich_cod("calendario_horario")
                fecha = myReader_fich_cod("fecha")
            End While
            myReader_fich_cod = Nothing
            dbCon.Close()
        End If
        ' An unknown code leaves vl_limite as Nothing, which VB string comparison treats as equal
        ' to "", so it exits here as rejected, as does a found code with an empty limit.
        If vl_limite = "" Then
            Exit Sub
        End If
        Dim aux_es2 As String

        ' es2 is read once here and used below to allow one extra pass when the count has exactly
        ' reached the limit.
        aux_es2 = es2.Text

        ' Any tipo_limite other than these three skips limit checking entirely and goes straight
        ' to the schedule check.
        Select Case tipo_limite
            Case "Pases"
                Dim numero_pases As Integer
                numero_pases = buscar_numero_pases_codigo(x)
                ' Example: limit 3 with 3 passes used is let through only when es2 is "S"; with 4
                ' passes, or with 3 passes and any other es2 value, the code is refused.
                If numero_pases >= Int(vl_limite) Then
                    If numero_pases = Int(vl_limite) And aux_es2 = "S" Then

                    Else
                        num_menu_term_2 = "Codigo_No"
                        Exit Sub
                    End If
                End If
            Case "Dias"
                Dim dia_inicial As DateTime
                Dim dif_dias As Integer
                dia_inicial = buscar_dia_inicial_codigo(x)
                ' Whole days from the first use to now; with limit 2 and a first use two days ago,
                ' dif_dias is 2 and the code is refused.
                dif_dias = DateDiff(DateInterval.Day, dia_inicial, Now, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                If dif_dias >= Int(vl_limite) Then
                    num_menu_term_2 = "Codigo_No"
                    Exit Sub
                End If
            ' Both checks use the same valor_limite value, so a limit of 5 means at most 5 passes
            ' and fewer than 5 days since first use.
            Case "Pases y Dias"
                Dim dia_inicial As DateTime
                Dim dif_dias As Integer
                Dim numero_pases As Integer
                numero_pases = buscar_numero_pases_codigo(x)
                If numero_pases >= Int(vl_limite) Then
                    If numero_pases = Int(vl_limite) And aux_es2 = "S" Then

                    Else
                        num_menu_term_2 = "Codigo_No"
                        Exit Sub
                    End If
                End If
                dia_inicial = buscar_dia_inicial_codigo(x)
                dif_dias = DateDiff(DateInterval.Day, dia_inicial, Now, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                If dif_dias >= Int(vl_limite) Then
                    num_menu_term_2 = "Codigo_No"
                    Exit Sub
                End If
        End Select
        ' DayOfWeek runs from Sunday = 0 to Saturday = 6 and is stored here as its numeric string;
        ' the weekly Select Case below depends on that numbering.
        Dim dia As String
        dia = Now.DayOfWeek

        If My.Settings.Usar_calendario = True Then
            Dim dia_num As String
            Dim mes_num As String
            Dim Mes As String
            mes_num = Now.Month
            dia_num = Now.Day
            ' Maps the month number to the Spanish month name held in CALENDARIO.MES.
            Select Case mes_num
                Case "1"
                    Mes = "ENERO"
                Case "2"
                    Mes = "FEBRERO"
                Case "3"
                    Mes = "MARZO"
                Case "4"
                    Mes = "ABRIL"
                Case "5"
                    Mes = "MAYO"
                Case "6"
                    Mes = "JUNIO"
                Case "7"
                    Mes = "JULIO"
                Case "8"
                    Mes = "AGOSTO"
                Case "9"
                    Mes = "SEPTIEMBRE"
                Case "10"
                    Mes = "OCTUBRE"
                Case "11"
                    Mes = "NOVIEMBRE"
                Case "12"
                    Mes = "DICIEMBRE"


            End Select
            If dbCon Is Nothing = False Then
                dbCon.Close()
            End If
            dbCon.Open()
            Dim cmd_c As New MySql.Data.MySqlClient.MySqlCommand
            Dim myReader_c As System.Data.IDataReader
            cmd_c.Connection = dbCon
            ' Each CALENDARIO row is matched on both calendar code and month, so at most one month
            ' grid is expected per calendar.
            cmd_c.CommandText = "SELECT * FROM CALENDARIO where (CODIGO_CALENDARIO = @calendario) AND (MES = @mes);"
            cmd_c.CommandType = CommandType.Text
            cmd_c.Parameters.AddWithValue("@calendario", calendario_horario)
            cmd_c.Parameters.AddWithValue("@mes", Mes)
            myReader_c = cmd_c.ExecuteReader()
            Dim horas_c As String
            ' The grid is scanned weekday by weekday (L to D) within each week row 1 to 6; the
            ' first cell holding today's day number supplies its paired "n" column, and a match in
            ' a later row overwrites an earlier one.
            While myReader_c.Read()
                If myReader_c("L___1") = dia_num Then
                    horas_c = myReader_c("Ln___1")
                ElseIf myReader_c("M___1") = dia_num Then
                    horas_c = myReader_c("Mn___1")
                ElseIf myReader_c("X___1") = dia_num Then
                    horas_c = myReader_c("Xn___1")
                ElseIf myReader_c("J___1") = dia_num Then
                    horas_c = myReader_c("Jn___1")
                ElseIf myReader_c("V___1") = dia_num Then
                    horas_c = myReader_c("Vn___1")
                ElseIf myReader_c("S___1") = dia_num Then
                    horas_c = myReader_c("Sn___1")
                ElseIf myReader_c("D___1") = dia_num Then
                    horas_c = myReader_c("Dn___1")
                ElseIf myReader_c("L___2") = dia_num Then
                    horas_c = myReader_c("Ln___2")
                ElseIf myReader_c("M___2") = dia_num Then
                    horas_c = myReader_c("Mn___2")
                ElseIf myReader_c("X___2") = dia_num Then
                    horas_c = myReader_c("Xn___2")
                ElseIf myReader_c("J___2") = dia_num Then
                    horas_c = myReader_c("Jn___2")
                ElseIf myReader_c("V___2") = dia_num Then
                    horas_c = myReader_c("Vn___2")
                ElseIf myReader_c("S___2") = dia_num Then
                    horas_c = myReader_c("Sn___2")
                ElseIf myReader_c("D___2") = dia_num Then
                    horas_c = myReader_c("Dn___2")
                ElseIf myReader_c("L___3") = dia_num Then
                    horas_c = myReader_c("Ln___3")
                ElseIf myReader_c("M___3") = dia_num Then
                    horas_c = myReader_c("Mn___3")
                ElseIf myReader_c("X___3") = dia_num Then
                    horas_c = myReader_c("Xn___3")
                ElseIf myReader_c("J___3") = dia_num Then
                    horas_c = myReader_c("Jn___3")
                ElseIf myReader_c("V___3") = dia_num Then
                    horas_c = myReader_c("Vn___3")
                ElseIf myReader_c("S___3") = dia_num Then
                    horas_c = myReader_c("Sn___3")
                ElseIf myReader_c("D___3") = dia_num Then
                    horas_c = myReader_c("Dn___3")
                ElseIf myReader_c("L___4") = dia_num Then
                    horas_c = myReader_c("Ln___4")
                ElseIf myReader_c("M___4") = dia_num Then
                    horas_c = myReader_c("Mn___4")
                ElseIf myReader_c("X___4") = dia_num Then
                    horas_c = myReader_c("Xn___4")
                ElseIf myReader_c("J___4") = dia_num Then
                    horas_c = myReader_c("Jn___4")
                ElseIf myReader_c("V___4") = dia_num Then
                    horas_c = myReader_c("Vn___4")
                ElseIf myReader_c("S___4") = dia_num Then
                    horas_c = myReader_c("Sn___4")
                ElseIf myReader_c("D___4") = dia_num Then
                    horas_c = myReader_c("Dn___4")
                ElseIf myReader_c("L___5") = dia_num Then
                    horas_c = myReader_c("Ln___5")
                ElseIf myReader_c("M___5") = dia_num Then
                    horas_c = myReader_c("Mn___5")
                ElseIf myReader_c("X___5") = dia_num Then
                    horas_c = myReader_c("Xn___5")
                ElseIf myReader_c("J___5") = dia_num Then
                    horas_c = myReader_c("Jn___5")
                ElseIf myReader_c("V___5") = dia_num Then
                    horas_c = myReader_c("Vn___5")
                ElseIf myReader_c("S___5") = dia_num Then
                    horas_c = myReader_c("Sn___5")
                ElseIf myReader_c("D___5") = dia_num Then
                    horas_c = myReader_c("Dn___5")
                ElseIf myReader_c("L___6") = dia_num Then
                    horas_c = myReader_c("Ln___6")
                ElseIf myReader_c("M___6") = dia_num Then
                    horas_c = myReader_c("Mn___6")
                ElseIf myReader_c("X___6") = dia_num Then
                    horas_c = myReader_c("Xn___6")
                ElseIf myReader_c("J___6") = dia_num Then
                    horas_c = myReader_c("Jn___6")
                ElseIf myReader_c("V___6") = dia_num Then
                    horas_c = myReader_c("Vn___6")
                ElseIf myReader_c("S___6") = dia_num Then
                    horas_c = myReader_c("Sn___6")
                ElseIf myReader_c("D___6") = dia_num Then
                    horas_c = myReader_c("Dn___6")
                End If
            End While
            myReader_c.Close()
            myReader_c = Nothing
            dbCon.Close()
            ' Only the second character of the matched cell is kept; if no cell matched, or the
            ' cell is shorter than two characters, the result is empty and the code is refused.
            horas_c = Trim(Mid(horas_c, 2, 1))
            If horas_c = "" Then
                Exit Sub
            End If
            ' Letters extend the single-character value beyond 9: "a" is 10 up to "r" at 27, while
            ' digits pass through as they are.
            If horas_c = "a" Then
                horas_c = "10"
            ElseIf horas_c = "b" Then
                horas_c = "11"
            ElseIf horas_c = "c" Then
                horas_c = "12"
            ElseIf horas_c = "d" Then
                horas_c = "13"
            ElseIf horas_c = "e" Then
                horas_c = "14"
            ElseIf horas_c = "f" Then
                horas_c = "15"
            ElseIf horas_c = "g" Then
                horas_c = "16"
            ElseIf horas_c = "h" Then
                horas_c = "17"
            ElseIf horas_c = "i" Then
                horas_c = "18"
            ElseIf horas_c = "j" Then
                horas_c = "19"
            ElseIf horas_c = "k" Then
                horas_c = "20"
            ElseIf horas_c = "l" Then
                horas_c = "21"
            ElseIf horas_c = "m" Then
                horas_c = "22"
            ElseIf horas_c = "n" Then
                horas_c = "23"
            ElseIf horas_c = "o" Then
                horas_c = "24"
            ElseIf horas_c = "p" Then
                horas_c = "25"
            ElseIf horas_c = "q" Then
                horas_c = "26"
            ElseIf horas_c = "r" Then
                horas_c = "27"
            End If
            ' The value is shifted by one to form the TRAMO_HORARIO ID; for example, a cell "xb"
            ' gives "b", then 11, then ID 12, and a cell "x3" gives ID 4.
            horas_c = Int(horas_c) + 1
            If dbCon Is Nothing = False Then
                dbCon.Close()
            End If
            dbCon.Open()
            Dim cmd_th As New MySql.Data.MySqlClient.MySqlCommand
            Dim myReader_th As System.Data.IDataReader
            cmd_th.Connection = dbCon
            cmd_th.CommandText = "SELECT * FROM TRAMO_HORARIO where ID = @id;"
            cmd_th.CommandType = CommandType.Text
            cmd_th.Parameters.AddWithValue("@id", horas_c)
            myReader_th = cmd_th.ExecuteReader()
            ' Reads two entry/exit windows and the working-day flag for that time band; if no row
            ' has this ID, all of them stay unset.
            While myReader_th.Read()
                horai1 = myReader_th("he1")
                horaf1 = myReader_th("hs1")
                horai2 = myReader_th("he2")
                horaf2 = myReader_th("hs2")
                laboral = myReader_th("lABORABLE")

            End While
            myReader_th.Close()
            myReader_th = Nothing
            dbCon.Close()
        Else
            ' Without the calendar option, the schedule comes from the weekly horarios row whose
            ' id equals calendario_horario.
            If dbCon Is Nothing = False Then
                dbCon.Close()
            End If
            dbCon.Open()
            Dim cmd_h As New MySql.Data.MySqlClient.MySqlCommand
            Dim myReader_h As System.Data.IDataReader
            cmd_h.Connection = dbCon
            cmd_h.CommandText = "SELECT * FROM horarios where id = @id"
            cmd_h.CommandType = CommandType.Text
            cmd_h.Parameters.AddWithValue("@id", calendario_horario)
            myReader_h = cmd_h.ExecuteReader()

            While myReader_h.Read()
                ' dia is a numeric string, so these integer cases compare its value; Monday (1)
                ' maps to the "l" columns through Saturday (6) to the "s" columns.
                Select Case dia
                    Case 1
                        horai1 = myReader_h("lhe1")
                        horaf1 = myReader_h("lhs1")
                        horai2 = myReader_h("lhe2")
                        horaf2 = myReader_h("lhs2")
                        laboral = myReader_h("ll")
                    Case 2
                        horai1 = myReader_h("mhe1")
                        horaf1 = myReader_h("mhs1")
                        horai2 = myReader_h("mhe2")
                        horaf2 = myReader_h("mhs2")
                        laboral = myReader_h("ml")
                    Case 3
                        horai1 = myReader_h("xhe1")
                        horaf1 = myReader_h("xhs1")
                        horai2 = myReader_h("xhe2")
                        horaf2 = myReader_h("xhs2")
                        laboral = myReader_h("xl")
                    Case 4
                        horai1 = myReader_h("jhe1")
                        horaf1 = myReader_h("jhs1")
                        horai2 = myReader_h("jhe2")
                        horaf2 = myReader_h("jhs2")
                        laboral = myReader_h("jl")
                    Case 5
                        horai1 = myReader_h("vhe1")
                        horaf1 = myReader_h("vhs1")
                        horai2 = myReader_h("vhe2")
                        horaf2 = myReader_h("vhs2")
                        laboral = myReader_h("vl")
                    Case 6
                        horai1 = myReader_h("she1")
                        horaf1 = myReader_h("shs1")
                        horai2 = myReader_h("she2")
                        horaf2 = myReader_h("shs2")
                        laboral = myReader_h("sl")
                    Case 7
                        horai1 = myReader_h("dhe1")
                        horaf1 = myReader_h("dhs1")
                        horai2 = myReader_h("dhe2")
                        horaf2 = myReader_h("dhs2")
                        laboral = myReader_h("dl")
                    ' DayOfWeek gives 0 for Sunday, so this case is the one that reads the Sunday
                    ' "d" columns.
                    Case 0
                        horai1 = myReader_h("dhe1")
                        horaf1 = myReader_h("dhs1")
                        horai2 = myReader_h("dhe2")
                        horaf2 = myReader_h("dhs2")
                        laboral = myReader_h("dl")
                End Select
            End While
            myReader_h.Close()
            myReader_h = Nothing
            dbCon.Close()
        End If
        ' A working-day flag of 0 ends here with the rejection already in place.
        If laboral = 0 Then
            Exit Sub
        End If
        ' Reset to rejection before the window tests, so only a match below can grant access.
        num_menu_term_2 = "Codigo_No"
        ' Bounds are strict: with a window of 08:00 to 14:00, 09:30 is accepted, while exactly
        ' 08:00 or 14:00 is not.
        If hora_actual > horai1 And hora_actual < horaf1 Then
            num_menu_term_2 = "Codigo_si"
        End If
        ' The second window is tested independently and can accept a time that fell outside the
        ' first window.
        If hora_actual > horai2 And hora_actual < horaf2 Then
            num_menu_term_2 = "Codigo_si"
        End If

        ' The code is stored whether it was accepted or refused, but only when the method reaches
        ' this point without an early exit.
        cod_acc_term_2 = x
    End Sub
End Class
