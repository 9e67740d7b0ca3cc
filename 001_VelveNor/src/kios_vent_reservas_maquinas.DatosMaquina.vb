' Fills the per-row machine description (dm*) and number (nm*) labels of this form from the MySQL
' `maquinas` table, and rotates which display panel is visible on a timer. Each idmN text box
' feeds its row: its TextChanged handler passes the new text and the row number as a string to
' cargar_datos_maquina, which queries by ID and writes into the matching dmN/nmN pair. The
' idtm15–idtm28 boxes follow the same pattern but call cargar_datos_tipo. Every load shares the
' connection form1.Dbcon3, which is closed, reopened and closed again inside each call. Timer2
' drives the page rotation through the counter pant_Act, the flag hay_segunda_pa and the limit
' n_pan.
Partial Public Class kios_vent_reservas_maquinas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks up one machine by its ID and copies its descripcion and N_maquina columns into the
    ''' label pair chosen by indice. id_Maqui comes straight from a text box, so it can be any
    ''' string. The connection is opened and closed within the call, so calls from different rows
    ''' run one after another on the same shared connection.
    ''' </summary>
    Sub cargar_datos_maquina(ByVal id_Maqui As String, ByVal indice As String)
        ' Closing first means Open on the next line does not fail when an earlier call or another
        ' part of the form left the shared connection open. Closing an already closed connection
        ' does nothing.
        If form1.Dbcon3 Is Nothing = False Then form1.Dbcon3.Close()
        form1.Dbcon3.Open()
        Dim sqlr As New MySql.Data.MySqlClient.MySqlCommand
        sqlr.Connection = form1.dbcon3
        sqlr.CommandText = "SELECT * FROM `maquinas` WHERE `ID`=@id;"
        ' The ID goes in as a parameter, not spliced into the SQL. Whatever the user typed is
        ' compared as a value, and quotes in it cannot change the statement.
        sqlr.Parameters.AddWithValue("@id", id_Maqui)
        sqlr.CommandType = CommandType.Text
        Dim lector As Data.IDataReader = sqlr.ExecuteReader()
        ' If no row has that ID, the loop body never runs and the row's labels keep whatever they
        ' showed before. If several rows match, each one overwrites the same pair, so the last row
        ' read is what stays on screen.
        While lector.Read()
            ' indice is matched as text. Only the exact strings "1" to "28" select a pair: "05" or
            ' " 5" match no case, so the row is read but nothing on the form changes.
            Select Case indice
                Case "1"
                    ' The column values are assigned to Text through VB's implicit conversion to
                    ' String. Each case differs only in which dmN/nmN controls it writes.
                    dm1.Text = lector("descripcion")
                    nm1.Text = lector("N_maquina")
                Case "2"
                    dm2.Text = lector("descripcion")
                    nm2.Text = lector("N_maquina")
                Case "3"
                    dm3.Text = lector("descripcion")
                    nm3.Text = lector("N_maquina")
                Case "4"
                    dm4.Text = lector("descripcion")
                    nm4.Text = lector("N_maquina")
                Case "5"
                    dm5.Text = lector("descripcion")
                    nm5.Text = lector("N_maquina")
                Case "6"
                    dm6.Text = lector("descripcion")
                    nm6.Text = lector("N_maquina")
                Case "7"
                    dm7.Text = lector("descripcion")
                    nm7.Text = lector("N_maquina")
                Case "8"
                    dm8.Text = lector("descripcion")
                    nm8.Text = lector("N_maquina")
                Case "9"
                    dm9.Text = lector("descripcion")
                    nm9.Text = lector("N_maquina")
                Case "10"
                    dm10.Text = lector("descripcion")
                    nm10.Text = lector("N_maquina")
                Case "11"
                    dm11.Text = lector("descripcion")
                    nm11.Text = lector("N_maquina")
                Case "12"
                    dm12.Text = lector("descripcion")
                    nm12.Text = lector("N_maquina")
                Case "13"
                    dm13.Text = lector("descripcion")
                    nm13.Text = lector("N_maquina")
                Case "14"
                    dm14.Text = lector("descripcion")
                    nm14.Text = lector("N_maquina")
                Case "15"
                    dm15.Text = lector("descripcion")
                    nm15.Text = lector("N_maquina")
                Case "16"
                    dm16.Text = lector("descripcion")
                    nm16.Text = lector("N_maquina")
                Case "17"
                    dm17.Text = lector("descripcion")
                    nm17.Text = lector("N_maquina")
                Case "18"
                    dm18.Text = lector("descripcion")
                    nm18.Text = lector("N_maquina")
                Case "19"
                    dm19.Text = lector("descripcion")
                    nm19.Text = lector("N_maquina")
                Case "20"
                    dm20.Text = lector("descripcion")
                    nm20.Text = lector("N_maquina")
                Case "21"
                    dm21.Text = lector("descripcion")
                    nm21.Text = lector("N_maquina")
                Case "22"
                    dm22.Text = lector("descripcion")
                    nm22.Text = lector("N_maquina")
                Case "23"
                    dm23.Text = lector("descripcion")
                    nm23.Text = lector("N_maquina")
                Case "24"
                    dm24.Text = lector("descripcion")
                    nm24.Text = lector("N_maquina")
                Case "25"
                    dm25.Text = lector("descripcion")
                    nm25.Text = lector("N_maquina")
                Case "26"
                    dm26.Text = lector("descripcion")
                    nm26.Text = lector("N_maquina")
                Case "27"
                    dm27.Text = lector("descripcion")
                    nm27.Text = lector("N_maquina")
                Case "28"
                    dm28.Text = lector("descripcion")
                    nm28.Text = lector("N_maquina")
            End Select

        End While
        ' Closing here returns the shared connection to a closed state, which the next call's
        ' close-then-open sequence also expects.
        form1.Dbcon3.Close()
    End Sub

    ''' <summary>
    ''' "-" marks a row with no machine and skips the query. Any other text, including an empty
    ''' string, triggers a lookup. TextChanged fires on every edit and on programmatic assignments
    ''' to Text, so typing an ID digit by digit runs one query per keystroke. For example, typing
    ''' "12" queries "1" first and then "12".
    ''' </summary>
    Private Sub idm2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idm2.TextChanged
        If idm2.Text <> "-" Then
            cargar_datos_maquina(idm2.Text, "2")
        End If
    End Sub
    Private Sub idm3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idm3.TextChanged
        If idm3.Text <> "-" Then
            cargar_datos_maquina(idm3.Text, "3")
        End If
    End Sub
    Private Sub idm4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idm4.TextChanged
        If idm4.Text <> "-" Then
            cargar_datos_maquina(idm4.Text, "4")
        End If
    End Sub
    Private Sub idm5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idm5.TextChanged
        If idm5.Text <> "-" Then
            cargar_datos_maquina(idm5.Text, "5")
        End If
    End Sub
    Private Sub idm6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idm6.TextChanged
        If idm6.Text <> "-" Then
            cargar_datos_maquina(idm6.Text, "6")
        End If
    End Sub
    Private Sub idm7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idm7.TextChanged
        If idm7.Text <> "-" Then
            cargar_datos_maquina(idm7.Text, "7")
        End If
    End Sub
    Private Sub idm8_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idm8.TextChanged
        If idm8.Text <> "-" Then
            cargar_datos_maquina(idm8.Text, "8")
        End If
    End Sub

    Private Sub idm9_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idm9.TextChanged
        If idm9.Text <> "-" Then
            cargar_datos_maquina(idm9.Text, "9")
        End If
    End Sub

    Private Sub idm10_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idm10.TextChanged
        If idm10.Text <> "-" Then
            cargar_datos_maquina(idm10.Text, "10")
        End If
    End Sub

    Private Sub idm11_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idm11.TextChanged
        If idm11.Text <> "-" Then
            cargar_datos_maquina(idm11.Text, "11")
        End If
    End Sub

    Private Sub idm12_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idm12.TextChanged
        If idm12.Text <> "-" Then
            cargar_datos_maquina(idm12.Text, "12")
        End If
    End Sub

    Private Sub idm13_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idm13.TextChanged
        If idm13.Text <> "-" Then
            cargar_datos_maquina(idm13.Text, "13")
        End If
    End Sub

    Private Sub idm14_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idm14.TextChanged
        If idm14.Text <> "-" Then
            cargar_datos_maquina(idm14.Text, "14")
        End If
    End Sub

    ''' <summary>
    ''' Hide only makes the form invisible. The instance, its loaded labels and its timer state stay
    ''' in memory, so the same form can be shown again without reloading.
    ''' </summary>
    Private Sub hora_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles hora.Click
        Me.Hide()
    End Sub

    Private Sub idtm15_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles idtm15.Click

    End Sub

    ''' <summary>
    ''' Rows 15 to 28 have two inputs: idmN loads machine data through cargar_datos_maquina, and
    ''' idtmN (handled further down) goes through cargar_datos_tipo. Both use the same row index
    ''' string.
    ''' </summary>
    Private Sub idm15_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idm15.TextChanged
        If idm15.Text <> "-" Then
            cargar_datos_maquina(idm15.Text, "15")
        End If
    End Sub

    Private Sub idm16_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idm16.TextChanged
        If idm16.Text <> "-" Then
            cargar_datos_maquina(idm16.Text, "16")
        End If
    End Sub

    Private Sub idm17_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idm17.TextChanged
        If idm17.Text <> "-" Then
            cargar_datos_maquina(idm17.Text, "17")
        End If
    End Sub

    Private Sub idm18_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idm18.TextChanged
        If idm18.Text <> "-" Then
            cargar_datos_maquina(idm18.Text, "18")
        End If
    End Sub

    Private Sub idm19_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idm19.TextChanged
        If idm19.Text <> "-" Then
            cargar_datos_maquina(idm19.Text, "19")
        End If
    End Sub

    Private Sub idm20_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idm20.TextChanged
        If idm20.Text <> "-" Then
            cargar_datos_maquina(idm20.Text, "20")
        End If
    End Sub

    Private Sub idm21_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idm21.TextChanged
        If idm21.Text <> "-" Then
            cargar_datos_maquina(idm21.Text, "21")
        End If
    End Sub

    Private Sub idm22_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idm22.TextChanged
        If idm22.Text <> "-" Then
            cargar_datos_maquina(idm22.Text, "22")
        End If
    End Sub

    Private Sub idm23_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idm23.TextChanged
        If idm23.Text <> "-" Then
            cargar_datos_maquina(idm23.Text, "23")
        End If
    End Sub

    Private Sub idm24_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idm24.TextChanged
        If idm24.Text <> "-" Then
            cargar_datos_maquina(idm24.Text, "24")
        End If
    End Sub

    Private Sub idm25_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idm25.TextChanged
        If idm25.Text <> "-" Then
            cargar_datos_maquina(idm25.Text, "25")
        End If
    End Sub

    ''' <summary>
    ''' Row 26 is loaded when the text of idm26 changes, and again on a mouse double click on idm26.
    ''' </summary>
    Private Sub idm26_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idm26.TextChanged
        If idm26.Text <> "-" Then
            cargar_datos_maquina(idm26.Text, "26")
        End If
    End Sub
    ''' <summary>
    ''' A double click re-runs the query even when the text has not changed, so the labels pick up
    ''' whatever the database holds at that moment.
    ''' </summary>
    Private Sub idm26_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles idm26.MouseDoubleClick
        If idm26.Text <> "-" Then
            cargar_datos_maquina(idm26.Text, "26")
        End If
    End Sub

    ''' <summary>
    ''' Row 27 is loaded when the text of idm27 changes, and again from the PreviewKeyDown event of idm27.
    ''' </summary>
    Private Sub idm27_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idm27.TextChanged
        If idm27.Text <> "-" Then
            cargar_datos_maquina(idm27.Text, "27")
        End If
    End Sub
    ''' <summary>
    ''' PreviewKeyDown fires before the key is processed, so it queries with the text as it was
    ''' before the keystroke. When the key then edits the text, TextChanged queries again with the
    ''' new value, giving two queries for one typed character.
    ''' </summary>
    Private Sub idm27_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles idm27.PreviewKeyDown
        If idm27.Text <> "-" Then
            cargar_datos_maquina(idm27.Text, "27")
        End If
    End Sub

    Private Sub idm28_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idm28.TextChanged
        If idm28.Text <> "-" Then
            cargar_datos_maquina(idm28.Text, "28")
        End If
    End Sub
    ''' <summary>
    ''' Same "-" guard as the machine handlers. The text and the row number are passed unchanged to
    ''' cargar_datos_tipo.
    ''' </summary>
    Private Sub idtm15_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idtm15.TextChanged
        If idtm15.Text <> "-" Then
            cargar_datos_tipo(idtm15.Text, "15")
        End If
    End Sub

    Private Sub idtm16_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idtm16.TextChanged
        If idtm16.Text <> "-" Then
            cargar_datos_tipo(idtm16.Text, "16")
        End If
    End Sub

    Private Sub idtm17_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idtm17.TextChanged
        If idtm17.Text <> "-" Then
            cargar_datos_tipo(idtm17.Text, "17")
        End If
    End Sub

    Private Sub idtm18_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idtm18.TextChanged
        If idtm18.Text <> "-" Then
            cargar_datos_tipo(idtm18.Text, "18")
        End If
    End Sub

    Private Sub idtm19_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idtm19.TextChanged
        If idtm19.Text <> "-" Then
            cargar_datos_tipo(idtm19.Text, "19")
        End If
    End Sub

    Private Sub idtm20_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idtm20.TextChanged
        If idtm20.Text <> "-" Then
            cargar_datos_tipo(idtm20.Text, "20")
        End If
    End Sub

    Private Sub idtm21_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idtm21.TextChanged
        If idtm21.Text <> "-" Then
            cargar_datos_tipo(idtm21.Text, "21")
        End If
    End Sub

    Private Sub idtm22_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idtm22.TextChanged
        If idtm22.Text <> "-" Then
            cargar_datos_tipo(idtm22.Text, "22")
        End If
    End Sub

    Private Sub idtm23_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idtm23.TextChanged
        If idtm23.Text <> "-" Then
            cargar_datos_tipo(idtm23.Text, "23")
        End If
    End Sub

    Private Sub idtm24_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idtm24.TextChanged
        If idtm24.Text <> "-" Then
            cargar_datos_tipo(idtm24.Text, "24")
        End If
    End Sub

    Private Sub idtm25_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idtm25.TextChanged
        If idtm25.Text <> "-" Then
            cargar_datos_tipo(idtm25.Text, "25")
        End If
    End Sub

    Private Sub idtm26_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idtm26.TextChanged
        If idtm26.Text <> "-" Then
            cargar_datos_tipo(idtm26.Text, "26")
        End If
    End Sub

    Private Sub idtm27_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idtm27.TextChanged
        If idtm27.Text <> "-" Then
            cargar_datos_tipo(idtm27.Text, "27")
        End If
    End Sub

    Private Sub idtm28_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idtm28.TextChanged
        If idtm28.Text <> "-" Then
            cargar_datos_tipo(idtm28.Text, "28")
        End If
    End Sub

    ''' <summary>
    ''' Each tick advances pant_Act and shows the page for the new value. Example with n_pan = 3 and
    ''' hay_segunda_pa True: the ticks give 1, 2 and 3, showing Panel1, Panel2 and Panel3
    ''' (Publicidad). At 3 the counter resets to 0, so the next tick is 1 again. With n_pan = 2, the
    ''' reset happens at 2 and the form alternates between Panel1 and Panel2.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Incrementing before the Select means a counter reset to 0 produces case 1 on the
        ' following tick.
        pant_Act += 1

        Select Case pant_Act
            ' Case 1 never resets the counter itself, so the rotation relies on n_pan being
            ' reached in case 2 or case 3.
            Case 1
                Me.Panel3.Visible = False
                Me.Panel1.Visible = True
                Me.Panel2.Visible = False
                Me.Pagi.Text = "Pagina 1"
            Case 2
                ' When there is no second page, the panels are left as case 1 set them. Panel1 and
                ' "Pagina 1" then stay on screen for one extra tick, while the counter still
                ' advances. With n_pan = 3, the sequence becomes Panel1, Panel1, Publicidad.
                If hay_segunda_pa = True Then
                    Me.Panel3.Visible = False
                    Me.Panel1.Visible = False
                    Me.Panel2.Visible = True
                    Me.Pagi.Text = "Pagina 2"
                Else
                    'no se hace
                End If
                ' This check runs whether or not Panel2 was shown. With n_pan = 2, the cycle
                ' closes here even when hay_segunda_pa is False, leaving Panel1 up permanently.
                If pant_Act = n_pan Then
                    pant_Act = 0
                End If
            Case 3
                ' Panel3 is the only panel visible on this step, and the page label switches from
                ' a page number to "Publicidad".
                Me.Panel3.Visible = True
                Me.Panel1.Visible = False
                Me.Panel2.Visible = False
                Me.Pagi.Text = "Publicidad"
                ' When n_pan is 3, this is the last step of the cycle, and the reset sends the
                ' next tick back to Panel1.
                If pant_Act = n_pan Then
                    pant_Act = 0
                End If
        End Select
    End Sub

    Private Sub Pagi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pagi.Click

    End Sub
End Class
