' Keeps fifteen numbered calendar pairs on this form in step, each pair being a code box
' (cod_Calendario_azN) and a name combo (Calendario_azN). A four-character code other than "0000"
' goes to form1's busqu_calendario_calendario_mod_usuario_azN method, and a chosen name goes to
' form1's busqu_calendarios_calendario_nombre_mod_usuario_AzN method. The combo text "Seleccione
' Calendario" and the code "0000" are the pair's empty state. When its own input can't be used,
' each handler writes that empty value into the other control. Only the combo handlers catch
' exceptions, and they show the message in a dialog.
Imports System.Data.Odbc
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography
Imports System.DirectoryServices
Partial Public Class listusu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles a pick in the fifth combo. Any text other than the placeholder is sent to form1 as a
    ''' name. Choosing the placeholder clears the matching code box.
    ''' </summary>
    Private Sub Calendario_az5_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calendario_az5.SelectedIndexChanged
        Try

            ' The test compares against the exact placeholder text, so any other text goes to the
            ' lookup, including an empty one.
            If Calendario_az5.Text <> "Seleccione Calendario" Then

                form1.busqu_calendarios_calendario_nombre_mod_usuario_Az5(Calendario_az5.Text)
            Else

                ' If this changes the box's text, cod_Calendario_az5_TextChanged runs and takes
                ' its else branch, because "0000" is excluded there. That branch only puts the
                ' placeholder back, so no lookup starts and the two handlers do not loop.
                cod_Calendario_az5.Text = "0000"

            End If
        Catch ex As Exception
            ' Errors from the form1 call are shown and then swallowed, so the event returns
            ' normally.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Handles the first code box. A lookup starts only when exactly four characters are present.
    ''' For example, typing "0", "01" and "012" resets the combo each time, and the fourth key,
    ''' giving "0123", starts the lookup.
    ''' </summary>
    Private Sub cod_Calendario_az1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cod_Calendario_az1.TextChanged

        ' VB's And evaluates both sides here. Len of an empty box is 0, so a cleared box falls to
        ' the else branch. Excluding "0000" keeps the value written by the combo handler from
        ' starting a lookup.
        If Len(cod_Calendario_az1.Text) = 4 And cod_Calendario_az1.Text <> "0000" Then

            Dim codigo_calendario_Az1 As String = cod_Calendario_az1.Text
            ' This handler has no Try, so an exception from the form1 call leaves the TextChanged
            ' event unhandled.
            form1.busqu_calendario_calendario_mod_usuario_az1(codigo_calendario_Az1)
        Else

            ' Partial, too long or "0000" entries all land here. For example, "12345" has length 5
            ' and resets the combo.
            Calendario_az1.Text = "Seleccione Calendario"
        End If
    End Sub

    ''' <summary>
    ''' Pair 1 combo: a real name goes to form1's Az1 name method, and the placeholder sends the
    ''' pair back to its empty state.
    ''' </summary>
    Private Sub Calendario_az1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calendario_az1.SelectedIndexChanged
        Try

            If Calendario_az1.Text <> "Seleccione Calendario" Then

                form1.busqu_calendarios_calendario_nombre_mod_usuario_Az1(Calendario_az1.Text)
            Else

                ' The resulting TextChanged on cod_Calendario_az1 leaves this combo on the
                ' placeholder, so the pair stays consistent.
                cod_Calendario_az1.Text = "0000"

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Pair 2 code box: length 4 is the only trigger, so "0012" is looked up but "12" just resets
    ''' Calendario_az2.
    ''' </summary>
    Private Sub cod_Calendario_az2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cod_Calendario_az2.TextChanged

        If Len(cod_Calendario_az2.Text) = 4 And cod_Calendario_az2.Text <> "0000" Then

            Dim codigo_calendario_Az2 As String = cod_Calendario_az2.Text
            ' The text is passed without trimming, so " 123" with a leading space counts as four
            ' characters and is sent as is.
            form1.busqu_calendario_calendario_mod_usuario_az2(codigo_calendario_Az2)
        Else

            Calendario_az2.Text = "Seleccione Calendario"
        End If
    End Sub

    ''' <summary>
    ''' Pair 2 combo: a name is looked up through form1's Az2 method, and the placeholder resets
    ''' cod_Calendario_az2 to "0000".
    ''' </summary>
    Private Sub Calendario_az2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calendario_az2.SelectedIndexChanged
        Try

            If Calendario_az2.Text <> "Seleccione Calendario" Then

                form1.busqu_calendarios_calendario_nombre_mod_usuario_Az2(Calendario_az2.Text)
            Else

                cod_Calendario_az2.Text = "0000"

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Pair 3 code box: the same four-character, not-"0000" rule decides between a lookup and
    ''' resetting Calendario_az3.
    ''' </summary>
    Private Sub cod_Calendario_az3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cod_Calendario_az3.TextChanged

        If Len(cod_Calendario_az3.Text) = 4 And cod_Calendario_az3.Text <> "0000" Then

            Dim codigo_calendario_Az3 As String = cod_Calendario_az3.Text
            form1.busqu_calendario_calendario_mod_usuario_az3(codigo_calendario_Az3)
        Else

            Calendario_az3.Text = "Seleccione Calendario"
        End If
    End Sub

    ''' <summary>
    ''' Pair 3 combo: lookup failures are shown to the user and are not passed on to the caller.
    ''' </summary>
    Private Sub Calendario_az3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calendario_az3.SelectedIndexChanged
        Try

            If Calendario_az3.Text <> "Seleccione Calendario" Then

                form1.busqu_calendarios_calendario_nombre_mod_usuario_Az3(Calendario_az3.Text)
            Else

                cod_Calendario_az3.Text = "0000"

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Pair 4 code box: only a full code other than the sentinel reaches form1's az4 method.
    ''' </summary>
    Private Sub cod_Calendario_az4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cod_Calendario_az4.TextChanged

        If Len(cod_Calendario_az4.Text) = 4 And cod_Calendario_az4.Text <> "0000" Then

            Dim codigo_calendario_Az4 As String = cod_Calendario_az4.Text
            form1.busqu_calendario_calendario_mod_usuario_az4(codigo_calendario_Az4)
        Else

            Calendario_az4.Text = "Seleccione Calendario"
        End If
    End Sub

    ''' <summary>
    ''' Pair 4 combo: choosing the placeholder writes "0000", which the pair 4 code handler treats
    ''' as empty.
    ''' </summary>
    Private Sub Calendario_az4_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calendario_az4.SelectedIndexChanged
        Try

            If Calendario_az4.Text <> "Seleccione Calendario" Then

                form1.busqu_calendarios_calendario_nombre_mod_usuario_Az4(Calendario_az4.Text)
            Else

                cod_Calendario_az4.Text = "0000"

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Pair 5 code box. The Handles clause binds by control, so it has no effect that this handler
    ''' sits apart from its combo handler at the top.
    ''' </summary>
    Private Sub cod_Calendario_az5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cod_Calendario_az5.TextChanged

        If Len(cod_Calendario_az5.Text) = 4 And cod_Calendario_az5.Text <> "0000" Then

            Dim codigo_calendario_Az5 As String = cod_Calendario_az5.Text
            form1.busqu_calendario_calendario_mod_usuario_az5(codigo_calendario_Az5)
        Else

            Calendario_az5.Text = "Seleccione Calendario"
        End If
    End Sub

    ''' <summary>
    ''' Pair 6 combo: any non-placeholder text, even text typed rather than chosen, is passed to
    ''' form1's Az6 name method.
    ''' </summary>
    Private Sub Calendario_az6_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calendario_az6.SelectedIndexChanged
        Try

            If Calendario_az6.Text <> "Seleccione Calendario" Then

                form1.busqu_calendarios_calendario_nombre_mod_usuario_Az6(Calendario_az6.Text)
            Else

                cod_Calendario_az6.Text = "0000"

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Pair 6 code box: a lookup runs only on a four-character value other than "0000".
    ''' </summary>
    Private Sub cod_Calendario_az6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cod_Calendario_az6.TextChanged

        If Len(cod_Calendario_az6.Text) = 4 And cod_Calendario_az6.Text <> "0000" Then

            Dim codigo_calendario_Az6 As String = cod_Calendario_az6.Text
            form1.busqu_calendario_calendario_mod_usuario_az6(codigo_calendario_Az6)
        Else
            Calendario_az6.Text = "Seleccione Calendario"
        End If
    End Sub

    ''' <summary>
    ''' Pair 7 combo: the same placeholder test and reset to "0000" as the other pairs.
    ''' </summary>
    Private Sub Calendario_az7_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calendario_az7.SelectedIndexChanged
        Try

            If Calendario_az7.Text <> "Seleccione Calendario" Then

                form1.busqu_calendarios_calendario_nombre_mod_usuario_Az7(Calendario_az7.Text)
            Else

                cod_Calendario_az7.Text = "0000"

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Pair 7 code box: it resets Calendario_az7 to the placeholder on every keystroke until four
    ''' characters are present.
    ''' </summary>
    Private Sub cod_Calendario_az7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cod_Calendario_az7.TextChanged

        If Len(cod_Calendario_az7.Text) = 4 And cod_Calendario_az7.Text <> "0000" Then

            Dim codigo_calendario_Az7 As String = cod_Calendario_az7.Text
            form1.busqu_calendario_calendario_mod_usuario_az7(codigo_calendario_Az7)
        Else

            Calendario_az7.Text = "Seleccione Calendario"
        End If
    End Sub

    ''' <summary>
    ''' Pair 8 combo: the error message is shown in a message box and the handler then returns.
    ''' </summary>
    Private Sub Calendario_az8_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calendario_az8.SelectedIndexChanged
        Try

            If Calendario_az8.Text <> "Seleccione Calendario" Then

                form1.busqu_calendarios_calendario_nombre_mod_usuario_Az8(Calendario_az8.Text)
            Else

                cod_Calendario_az8.Text = "0000"

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Pair 8 code box: the exact code text goes to form1's az8 method.
    ''' </summary>
    Private Sub cod_Calendario_az8_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cod_Calendario_az8.TextChanged

        If Len(cod_Calendario_az8.Text) = 4 And cod_Calendario_az8.Text <> "0000" Then

            Dim codigo_calendario_Az8 As String = cod_Calendario_az8.Text
            form1.busqu_calendario_calendario_mod_usuario_az8(codigo_calendario_Az8)
        Else

            Calendario_az8.Text = "Seleccione Calendario"
        End If
    End Sub

    ''' <summary>
    ''' Pair 9 code box: unlike the combo handlers, exceptions from the lookup are not caught.
    ''' </summary>
    Private Sub cod_Calendario_az9_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cod_Calendario_az9.TextChanged

        If Len(cod_Calendario_az9.Text) = 4 And cod_Calendario_az9.Text <> "0000" Then

            Dim codigo_calendario_Az9 As String = cod_Calendario_az9.Text
            form1.busqu_calendario_calendario_mod_usuario_az9(codigo_calendario_Az9)
        Else

            Calendario_az9.Text = "Seleccione Calendario"
        End If
    End Sub

    ''' <summary>
    ''' Pair 9 combo: the placeholder clears cod_Calendario_az9, and any other text is looked up by
    ''' name.
    ''' </summary>
    Private Sub Calendario_az9_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calendario_az9.SelectedIndexChanged
        Try

            If Calendario_az9.Text <> "Seleccione Calendario" Then

                form1.busqu_calendarios_calendario_nombre_mod_usuario_Az9(Calendario_az9.Text)
            Else

                cod_Calendario_az9.Text = "0000"

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Pair 10 code box: the length and sentinel test decide between a lookup and resetting
    ''' Calendario_az10.
    ''' </summary>
    Private Sub cod_Calendario_az10_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cod_Calendario_az10.TextChanged

        If Len(cod_Calendario_az10.Text) = 4 And cod_Calendario_az10.Text <> "0000" Then

            Dim codigo_calendario_Az10 As String = cod_Calendario_az10.Text
            form1.busqu_calendario_calendario_mod_usuario_az10(codigo_calendario_Az10)
        Else

            Calendario_az10.Text = "Seleccione Calendario"
        End If
    End Sub

    ''' <summary>
    ''' Pair 10 combo: it routes to the Az10 name lookup on form1.
    ''' </summary>
    Private Sub Calendario_az10_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calendario_az10.SelectedIndexChanged
        Try

            If Calendario_az10.Text <> "Seleccione Calendario" Then

                form1.busqu_calendarios_calendario_nombre_mod_usuario_Az10(Calendario_az10.Text)
            Else

                cod_Calendario_az10.Text = "0000"

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Pair 11 code box: "0000" counts as empty, just like any partial code.
    ''' </summary>
    Private Sub cod_Calendario_az11_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cod_Calendario_az11.TextChanged

        If Len(cod_Calendario_az11.Text) = 4 And cod_Calendario_az11.Text <> "0000" Then

            Dim codigo_calendario_Az11 As String = cod_Calendario_az11.Text
            form1.busqu_calendario_calendario_mod_usuario_az11(codigo_calendario_Az11)
        Else

            Calendario_az11.Text = "Seleccione Calendario"
        End If
    End Sub

    ''' <summary>
    ''' Pair 11 combo: choosing the placeholder returns the pair to its empty state.
    ''' </summary>
    Private Sub Calendario_az11_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calendario_az11.SelectedIndexChanged
        Try

            If Calendario_az11.Text <> "Seleccione Calendario" Then

                form1.busqu_calendarios_calendario_nombre_mod_usuario_Az11(Calendario_az11.Text)
            Else

                cod_Calendario_az11.Text = "0000"

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Pair 12 code box: it starts form1's az12 lookup once four characters are present.
    ''' </summary>
    Private Sub cod_Calendario_az12_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cod_Calendario_az12.TextChanged

        If Len(cod_Calendario_az12.Text) = 4 And cod_Calendario_az12.Text <> "0000" Then

            Dim codigo_calendario_Az12 As String = cod_Calendario_az12.Text
            form1.busqu_calendario_calendario_mod_usuario_az12(codigo_calendario_Az12)
        Else

            Calendario_az12.Text = "Seleccione Calendario"
        End If
    End Sub

    ''' <summary>
    ''' Pair 12 combo: failures are reported in a dialog and do not stop the form.
    ''' </summary>
    Private Sub Calendario_az12_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calendario_az12.SelectedIndexChanged
        Try

            If Calendario_az12.Text <> "Seleccione Calendario" Then

                form1.busqu_calendarios_calendario_nombre_mod_usuario_Az12(Calendario_az12.Text)
            Else

                cod_Calendario_az12.Text = "0000"

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Pair 13 code box: any value other than four characters, or "0000", resets Calendario_az13.
    ''' </summary>
    Private Sub cod_Calendario_az13_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cod_Calendario_az13.TextChanged

        If Len(cod_Calendario_az13.Text) = 4 And cod_Calendario_az13.Text <> "0000" Then

            Dim codigo_calendario_Az13 As String = cod_Calendario_az13.Text
            form1.busqu_calendario_calendario_mod_usuario_az13(codigo_calendario_Az13)
        Else

            Calendario_az13.Text = "Seleccione Calendario"
        End If
    End Sub

    ''' <summary>
    ''' Pair 13 combo: it uses the same exact placeholder comparison as every other combo.
    ''' </summary>
    Private Sub Calendario_az13_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calendario_az13.SelectedIndexChanged
        Try

            If Calendario_az13.Text <> "Seleccione Calendario" Then

                form1.busqu_calendarios_calendario_nombre_mod_usuario_Az13(Calendario_az13.Text)
            Else

                cod_Calendario_az13.Text = "0000"

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Pair 14 code box: the code is passed to form1's az14 method unchanged.
    ''' </summary>
    Private Sub cod_Calendario_az14_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cod_Calendario_az14.TextChanged

        If Len(cod_Calendario_az14.Text) = 4 And cod_Calendario_az14.Text <> "0000" Then

            Dim codigo_calendario_Az14 As String = cod_Calendario_az14.Text
            form1.busqu_calendario_calendario_mod_usuario_az14(codigo_calendario_Az14)
        Else

            Calendario_az14.Text = "Seleccione Calendario"
        End If
    End Sub

    ''' <summary>
    ''' Pair 14 combo: the placeholder writes "0000", and a name goes to the Az14 lookup.
    ''' </summary>
    Private Sub Calendario_az14_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calendario_az14.SelectedIndexChanged
        Try

            If Calendario_az14.Text <> "Seleccione Calendario" Then

                form1.busqu_calendarios_calendario_nombre_mod_usuario_Az14(Calendario_az14.Text)
            Else

                cod_Calendario_az14.Text = "0000"

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Pair 15 code box: this is the last pair and follows the same four-character rule.
    ''' </summary>
    Private Sub cod_Calendario_az15_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cod_Calendario_az15.TextChanged

        If Len(cod_Calendario_az15.Text) = 4 And cod_Calendario_az15.Text <> "0000" Then

            Dim codigo_calendario_Az15 As String = cod_Calendario_az15.Text
            form1.busqu_calendario_calendario_mod_usuario_az15(codigo_calendario_Az15)
        Else

            Calendario_az15.Text = "Seleccione Calendario"
        End If
    End Sub

    ''' <summary>
    ''' Pair 15 combo: it routes to form1's Az15 name method, and exceptions are shown in a message
    ''' box.
    ''' </summary>
    Private Sub Calendario_az15_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calendario_az15.SelectedIndexChanged
        Try

            If Calendario_az15.Text <> "Seleccione Calendario" Then

                form1.busqu_calendarios_calendario_nombre_mod_usuario_Az15(Calendario_az15.Text)
            Else

                cod_Calendario_az15.Text = "0000"

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


End Class
