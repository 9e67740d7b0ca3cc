' Formats the span between two dates as elapsed time. sTiempo returns hours:minutes:seconds, with
' whole days folded into the hours, and also stores the three parts in horas_tiempo,
' minutos_tiempo and segundos_tiempo. It gets the day count from diassTiempo and each part from
' DateDiff second counts. sTiempo_minutos and diassTiempo each return a single DateDiff count as
' Str text.
Imports MySql.Data.MySqlClient.MySqlException
Imports MySql.Data.MySqlClient

Partial Public Class form1
    Inherits Form

    ''' <summary>
    ''' Each part comes from the total seconds: hours from \3600, minutes from \60 Mod 60, seconds
    ''' from Mod 60.
    ''' </summary>
    Public Function sTiempo(ByVal dInicio As Date, ByVal dFin As Date) As String

        Dim dias_tiempo As String

        Dim aux_tmp As String

        Dim minutos_aux As String
        Dim segundos_aux As String
        Dim tiempo_aux As String
        Dim bandera As Boolean


        ' The day count is text, and the comparisons below convert it to a number.
        dias_tiempo = diassTiempo(dInicio, dFin)

        'HORAS
        bandera = Int(dias_tiempo > 0)
        If bandera = True Then

            ' Whole days add 24 hours each, so hours can exceed 23. For example, 08:00 to 10:30
            ' the next day is 95400 seconds with days = 1, so hours = 24 + 26 Mod 24 = 26.
            tiempo_aux = Str(24 * dias_tiempo + (DateDiff("s", dInicio, dFin) \ 3600) Mod 24) + ":"
            horas_tiempo = CInt(Str(24 * dias_tiempo + (DateDiff("s", dInicio, dFin) \ 3600) Mod 24))
        Else
            ' For a negative span, VB Mod keeps the dividend's sign, so the remainder and the
            ' hours come out negative.
            bandera = Int(dias_tiempo < 0)
            If bandera = True Then
                tiempo_aux = Str(24 * dias_tiempo + (DateDiff("s", dInicio, dFin) \ 3600) Mod 24) + ":"
                horas_tiempo = CInt(Str(24 * dias_tiempo + (DateDiff("s", dInicio, dFin) \ 3600) Mod 24))
            Else
                ' After the spaces are removed, a length of 2 means a within-day hour from 10 to
                ' 23.
                bandera = Len(Replace(Str(((DateDiff("s", dInicio, dFin) \ 3600) Mod 24)), " ", "")) = 2
                If bandera = True Then
                    tiempo_aux = Replace(Str(((DateDiff("s", dInicio, dFin) \ 3600) Mod 24)), " ", "") + ":"
                    horas_tiempo = CInt(Replace(Str(((DateDiff("s", dInicio, dFin) \ 3600) Mod 24)), " ", ""))
                Else
                    bandera = Mid((Replace(Str((DateDiff("s", dInicio, dFin) \ 3600) Mod 24), " ", "")), 1, 1) = "-"
                    If bandera = True Then
                        tiempo_aux = Replace(Str((DateDiff("s", dInicio, dFin) \ 3600) Mod 24), " ", "") + ":"
                        horas_tiempo = CInt(Replace(Str((DateDiff("s", dInicio, dFin) \ 3600) Mod 24), " ", ""))
                    Else
                        ' CInt drops this leading zero, so horas_tiempo holds the plain hour.
                        tiempo_aux = "0" + Replace(Str((DateDiff("s", dInicio, dFin) \ 3600) Mod 24), " ", "") + ":"
                        horas_tiempo = CInt("0" + Replace(Str(((DateDiff("s", dInicio, dFin) \ 3600) Mod 24)), " ", ""))
                    End If

                End If
            End If

        End If


        'MINUTOS
        bandera = Len(Replace(Str(((DateDiff("s", dInicio, dFin) \ 60) Mod 60)), " ", "")) >= 2
        ' Str puts a space before non-negative numbers, so the spaces are stripped before the
        ' length test.
        If bandera = True Then
            tiempo_aux = tiempo_aux + Replace(Str(((DateDiff("s", dInicio, dFin) \ 60) Mod 60)), " ", "") + ":"
            minutos_tiempo = CInt(Replace(Str(((DateDiff("s", dInicio, dFin) \ 60) Mod 60)), " ", ""))
        Else
            tiempo_aux = tiempo_aux + "0" + Replace(Str(((DateDiff("s", dInicio, dFin) \ 60) Mod 60)), " ", "") + ":"
            minutos_tiempo = CInt("0" + Replace(Str(((DateDiff("s", dInicio, dFin) \ 60) Mod 60)), " ", ""))
        End If

        'SEGUNDOS
        bandera = Len(Replace(Str(((DateDiff("s", dInicio, dFin)) Mod 60)), " ", "")) >= 2
        If bandera = True Then
            tiempo_aux = tiempo_aux + Replace(Str(DateDiff("s", dInicio, dFin) Mod 60), " ", "")
            segundos_tiempo = CInt(Replace(Str(DateDiff("s", dInicio, dFin) Mod 60), " ", ""))

        Else
            ' A negative single-digit remainder such as "-5" is kept as it is rather than padded.
            bandera = Mid((Replace(Str((DateDiff("s", dInicio, dFin) Mod 60)), " ", "")), 1, 1) = "-"
            If bandera = True Then
                tiempo_aux = tiempo_aux + Replace(Str((DateDiff("s", dInicio, dFin) Mod 60)), " ", "")
                segundos_tiempo = CInt(Replace(Str((DateDiff("s", dInicio, dFin) Mod 60)), " ", ""))

            Else
                tiempo_aux = tiempo_aux + "0" + Replace(Str((DateDiff("s", dInicio, dFin) Mod 60)), " ", "")
                segundos_tiempo = CInt("0" + Replace(Str((DateDiff("s", dInicio, dFin) Mod 60)), " ", ""))
            End If
        End If

        'Minutos
        bandera = (Mid((minutos_tiempo), 1, 1) = "-")
        If bandera = True Then
            ' Signs are removed from the minutes and seconds, so only the hour can carry one.
            minutos_tiempo = CInt(Replace((minutos_tiempo), "-", ""))
        End If
        ' Str(7) is " 7", so a length of 2 or less means one digit, which gets a zero in front.
        If Len(Str(minutos_tiempo)) <= 2 Then
            minutos_aux = "0" & minutos_tiempo
        Else
            minutos_aux = minutos_tiempo

        End If

        'Segundos
        bandera = (Mid(Str(segundos_tiempo), 1, 1) = "-")
        If bandera = True Then
            segundos_tiempo = CInt(Replace((segundos_tiempo), "-", ""))
        End If
        If Len(Str(segundos_tiempo)) <= 2 Then
            segundos_aux = "0" & segundos_tiempo
        Else
            segundos_aux = CStr(segundos_tiempo)
        End If


        ' The hour is not zero-padded. For example, 5 h 7 min 3 s gives "5:07:03".
        tiempo_aux = CStr(horas_tiempo) + ":" + minutos_aux + ":" + segundos_aux

        Return tiempo_aux

    End Function

    Public Function sTiempo_minutos(ByVal dInicio As Date, ByVal dFin As Date) As String

        ' The result is whole minutes from Str, with a leading space when it is not negative.
        Return Str(DateDiff(DateInterval.Minute, dInicio, dFin))

    End Function

    Public Function diassTiempo(ByVal dInicio As Date, ByVal dFin As Date) As String
        'Compare two dates.
        Return Str(DateDiff(DateInterval.Day, dInicio, dFin))

    End Function


End Class
