''' <summary>
''' Recomputes tax-inclusive prices in the familias, articulos and ingredientes tables from their
''' stored tax-free prices. Button1 opens the options panel, and Button7, Button8 or Button9 then
''' choose the number of rounding decimals and re-enable Button3. Button2 instead takes a path that
''' skips the recalculation. Button3 runs the three table passes in a fixed order; each pass reads
''' rows through form1.dbCon2 and writes updates through form1.dbCon, and both paths end by calling
''' form1.UPDATE_CONFIGURACION with "1" and 131. Each row's rate is the Text of a combo box entry in
''' listfam or listart, picked by the row's iva value, so those lists must already hold entries.
''' </summary>
Public Class Adaptacion_IVA
    ''' <summary>
    ''' Chooses Button3's path: Button1 sets it True, which runs the recalculation; Button2 sets it
    ''' False, which makes only the configuration call.
    ''' </summary>
    Public INCREMENTAR As Boolean
    ''' <summary>
    ''' Digit count passed to Math.Round in every pass. Only Button8, Button7 and Button9 set it, to
    ''' 0, 1 and 2, and it stays 0 until one of them is pressed.
    ''' </summary>
    Public decimales As Integer
    ''' <summary>
    ''' Every UPDATE in the three passes builds a fresh command into this field, so no parameters
    ''' carry over from one statement to the next.
    ''' </summary>
    Dim cm As MySql.Data.MySqlClient.MySqlCommand
    Dim sql As String

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' The form is hidden, not closed, so the same instance keeps INCREMENTAR and decimales for
        ' its next Show.
        Me.Hide()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Button3 is enabled here without a decimal choice, because the False path in Button3
        ' never reads decimales.
        Button3.Enabled = True
        Button4.Enabled = False
        Panel1.Visible = False
        INCREMENTAR = False
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Panel1.Visible = True
        INCREMENTAR = True
        ' Button3 stays disabled until Button7, Button8 or Button9 is pressed, so the
        ' recalculation cannot start before decimales has been chosen.
        Button3.Enabled = False
        Button4.Enabled = False
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' False means Button2 was the last choice, and the configuration call is the only work
        ' done.
        If INCREMENTAR = False Then
            form1.UPDATE_CONFIGURACION("1", 131)
        Else
            ' The passes run one after another on the UI thread. Each one closes and reopens
            ' form1.dbCon2 for itself, so they must not overlap.
            actualizar_familias()
            actualizar_articulos()
            actualizar_ingredientes()

            MsgBox("Proceso Finalizado.", MsgBoxStyle.Information)
            Me.Hide()
            ' This runs after Me.Hide, so the configuration update happens once the form is out of
            ' view.
            form1.UPDATE_CONFIGURACION("1", 131)
        End If

    End Sub

    ''' <summary>
    ''' Walks every row of familias. Where precio_s_iva is neither "0" nor empty, it writes
    ''' precio_c_iva as that price plus the rate percentage, rounded to decimales and passed through
    ''' form1.poner_ceros_importes. Rows with a zero or empty base price are left unchanged.
    ''' </summary>
    Sub actualizar_familias()

        Dim update As Double

        ' The counter label and the bar's maximum come from form1.ultfam minus one. For example,
        ' 51 gives a bar running 0 to 50, and each row's id is used as its position.
        famtot.Text = form1.ultfam - 1
        Panel2.Visible = True
        ProgressBar1.Maximum = Int(famtot.Text)
        ' Closing first means Open is never called on a connection that is already open, which
        ' ADO.NET connections reject with an exception.
        If Not (form1.dbCon2 Is Nothing) Then
            form1.dbCon2.Close()
        End If
        form1.dbCon2.Open()

        ' The reader stays open on dbCon2 for the whole loop. A MySql connection cannot run
        ' another command while its reader is open, so every update goes through form1.dbCon
        ' instead.
        Dim cmdSelect As New MySql.Data.MySqlClient.MySqlCommand
        cmdSelect.Connection = form1.dbCon2
        cmdSelect.CommandText = "SELECT * FROM `familias`;"
        cmdSelect.CommandType = CommandType.Text

        Dim rowsAffected As Integer
        Dim objResult As IDataReader

        objResult = cmdSelect.ExecuteReader()

        While objResult.Read

            famact.Text = objResult.Item("id")
            ' Row ids are used as bar positions. An id above Maximum makes the Value setter throw,
            ' and the empty Catch leaves the bar where it was.
            Try
                ProgressBar1.Value = Int(famact.Text)
            Catch
            End Try
            ' Repaints the form so the counter label and the bar change visibly while the loop
            ' keeps the UI thread busy.
            refresh()

            ' Closing before Open covers a row where the previous iteration skipped the update and
            ' left dbCon open.
            If Not (form1.dbCon Is Nothing) Then
                form1.dbCon.Close()
            End If
            form1.dbCon.Open()

            ' The price is compared as text, so only the exact strings "0" and "" skip the row.
            If (CStr(objResult.Item("precio_s_iva")) <> "0") And (CStr(objResult.Item("precio_s_iva")) <> "") Then
                ' The iva column holds a list position, not the rate. It selects an entry in
                ' listfam.ComboBox1, and the rate is read back from that entry's Text. A position
                ' outside the list makes the SelectedIndex setter throw, and nothing here catches
                ' it.
                listfam.ComboBox1.SelectedIndex = Int(objResult.Item("iva"))
                ' Adds base/100 times the rate to the base, which equals base times (1 +
                ' rate/100). Base 50 with rate text 10 gives 50 + 0.5*10 = 55. Math.Round with a
                ' digit count rounds midpoints to even, so 12.5 with decimales 0 gives 12.
                update = Math.Round(CDbl(objResult.Item("precio_s_iva")) + CDbl(objResult.Item("precio_s_iva")) / 100 * CDbl(listfam.ComboBox1.Text), decimales)
                update = form1.poner_ceros_importes(update)

                ' The new price and the id go in as parameters rather than as SQL text. This pass
                ' converts ID to a string, while the other two passes bind the value exactly as
                ' the reader returned it.
                sql = "update familias set precio_c_iva = @importe Where ID = @id"
                cm = New MySql.Data.MySqlClient.MySqlCommand
                cm.CommandText = sql
                cm.Parameters.AddWithValue("@importe", update)
                cm.Parameters.AddWithValue("@id", CStr(objResult.Item("ID")))
                cm.CommandType = CommandType.Text
                cm.Connection = form1.dbCon
                rowsAffected = cm.ExecuteNonQuery()

                form1.dbCon.Close()
            Else

            End If


        End While
        ' Only the bar is hidden; Panel2 stays visible with the last counter value and this label.
        ProgressBar1.Visible = False
        texto_fami.Text = "Familias Actualizadas"
        ' Closing dbCon2 also ends the reader that was using it, so the next pass can reopen the
        ' same connection.
        form1.dbCon2.Close()
    End Sub

    ''' <summary>
    ''' Runs the same row walk over articulos, but each row has nine tax-free prices, ps1 to ps9.
    ''' Each one becomes pc1 to pc9 using the row's rate. A zero or empty psN leaves its pcN
    ''' unchanged and does not stop the other levels.
    ''' </summary>
    Sub actualizar_articulos()
        Dim update As Double
        ' form1.ultart minus one becomes ProgressBar2's maximum, as in the families pass.
        artitot.Text = form1.ultart - 1
        Panel3.Visible = True
        ProgressBar2.Maximum = Int(artitot.Text)
        If Not (form1.dbCon2 Is Nothing) Then
            form1.dbCon2.Close()
        End If
        form1.dbCon2.Open()

        Dim cmdSelect As New MySql.Data.MySqlClient.MySqlCommand
        cmdSelect.Connection = form1.dbCon2
        cmdSelect.CommandText = "SELECT * FROM `articulos`;"
        cmdSelect.CommandType = CommandType.Text

        Dim rowsAffected As Integer
        Dim objResult As IDataReader

        objResult = cmdSelect.ExecuteReader()

        While objResult.Read

            artiact.Text = objResult.Item("id")
            Try
                ProgressBar2.Value = Int(artiact.Text)
            Catch
            End Try
            refresh()

            If Not (form1.dbCon Is Nothing) Then
                form1.dbCon.Close()
            End If
            ' dbCon is opened once per row, and all nine level updates below share that open
            ' connection until it is closed at the end of the row.
            form1.dbCon.Open()

            'ACTUALIZACION DE PRECIOS
            If (CStr(objResult.Item("ps1")) <> "0") And (CStr(objResult.Item("ps1")) <> "") Then
                ' The same iva position is selected again before every level; only the base and
                ' target columns differ between the nine blocks.
                listart.ComboBox1.SelectedIndex = Int(objResult.Item("iva"))
                ' With ps1 at 20 and a rate text of 4, this gives 20 + 0.2*4 = 20.8. That stays
                ' 20.8 when decimales is 1 or 2 and rounds to 21 when it is 0.
                update = Math.Round(CDbl(objResult.Item("ps1")) + CDbl(objResult.Item("ps1")) / 100 * CDbl(listart.ComboBox1.Text), decimales)
                update = form1.poner_ceros_importes(update)

                sql = "update articulos set pc1 = @importe Where ID = @id"
                cm = New MySql.Data.MySqlClient.MySqlCommand
                cm.CommandText = sql
                cm.Parameters.AddWithValue("@importe", update)
                ' The id is bound with whatever type the reader returned for ID.
                cm.Parameters.AddWithValue("@id", objResult.Item("ID"))
                cm.CommandType = CommandType.Text
                cm.Connection = form1.dbCon
                rowsAffected = cm.ExecuteNonQuery()

            Else

            End If

            ' Levels 2 to 9 repeat the level 1 block with only the ps and pc column changed. A
            ' change to the formula must be made in every block here and in the ingredientes pass.
            If (CStr(objResult.Item("ps2")) <> "0") And (CStr(objResult.Item("ps2")) <> "") Then
                listart.ComboBox1.SelectedIndex = Int(objResult.Item("iva"))
                update = Math.Round(CDbl(objResult.Item("ps2")) + CDbl(objResult.Item("ps2")) / 100 * CDbl(listart.ComboBox1.Text), decimales)
                update = form1.poner_ceros_importes(update)

                sql = "update articulos set pc2 = @importe Where ID = @id"
                cm = New MySql.Data.MySqlClient.MySqlCommand
                cm.CommandText = sql
                cm.Parameters.AddWithValue("@importe", update)
                cm.Parameters.AddWithValue("@id", objResult.Item("ID"))
                cm.CommandType = CommandType.Text
                cm.Connection = form1.dbCon
                rowsAffected = cm.ExecuteNonQuery()

            Else

            End If

            If (CStr(objResult.Item("ps3")) <> "0") And (CStr(objResult.Item("ps3")) <> "") Then
                listart.ComboBox1.SelectedIndex = Int(objResult.Item("iva"))
                update = Math.Round(CDbl(objResult.Item("ps3")) + CDbl(objResult.Item("ps3")) / 100 * CDbl(listart.ComboBox1.Text), decimales)
                update = form1.poner_ceros_importes(update)

                sql = "update articulos set pc3 = @importe Where ID = @id"
                cm = New MySql.Data.MySqlClient.MySqlCommand
                cm.CommandText = sql
                cm.Parameters.AddWithValue("@importe", update)
                cm.Parameters.AddWithValue("@id", objResult.Item("ID"))
                cm.CommandType = CommandType.Text
                cm.Connection = form1.dbCon
                rowsAffected = cm.ExecuteNonQuery()

            Else

            End If

            If (CStr(objResult.Item("ps4")) <> "0") And (CStr(objResult.Item("ps4")) <> "") Then
                listart.ComboBox1.SelectedIndex = Int(objResult.Item("iva"))
                update = Math.Round(CDbl(objResult.Item("ps4")) + CDbl(objResult.Item("ps4")) / 100 * CDbl(listart.ComboBox1.Text), decimales)
                update = form1.poner_ceros_importes(update)

                sql = "update articulos set pc4 = @importe Where ID = @id"
                cm = New MySql.Data.MySqlClient.MySqlCommand
                cm.CommandText = sql
                cm.Parameters.AddWithValue("@importe", update)
                cm.Parameters.AddWithValue("@id", objResult.Item("ID"))
                cm.CommandType = CommandType.Text
                cm.Connection = form1.dbCon
                rowsAffected = cm.ExecuteNonQuery()

            Else

            End If

            If (CStr(objResult.Item("ps5")) <> "0") And (CStr(objResult.Item("ps5")) <> "") Then
                listart.ComboBox1.SelectedIndex = Int(objResult.Item("iva"))
                update = Math.Round(CDbl(objResult.Item("ps5")) + CDbl(objResult.Item("ps5")) / 100 * CDbl(listart.ComboBox1.Text), decimales)
                update = form1.poner_ceros_importes(update)

                sql = "update articulos set pc5 = @importe Where ID = @id"
                cm = New MySql.Data.MySqlClient.MySqlCommand
                cm.CommandText = sql
                cm.Parameters.AddWithValue("@importe", update)
                cm.Parameters.AddWithValue("@id", objResult.Item("ID"))
                cm.CommandType = CommandType.Text
                cm.Connection = form1.dbCon
                rowsAffected = cm.ExecuteNonQuery()

            Else

            End If

            If (CStr(objResult.Item("ps6")) <> "0") And (CStr(objResult.Item("ps6")) <> "") Then
                listart.ComboBox1.SelectedIndex = Int(objResult.Item("iva"))
                update = Math.Round(CDbl(objResult.Item("ps6")) + CDbl(objResult.Item("ps6")) / 100 * CDbl(listart.ComboBox1.Text), decimales)
                update = form1.poner_ceros_importes(update)

                sql = "update articulos set pc6 = @importe Where ID = @id"
                cm = New MySql.Data.MySqlClient.MySqlCommand
                cm.CommandText = sql
                cm.Parameters.AddWithValue("@importe", update)
                cm.Parameters.AddWithValue("@id", objResult.Item("ID"))
                cm.CommandType = CommandType.Text
                cm.Connection = form1.dbCon
                rowsAffected = cm.ExecuteNonQuery()

            Else

            End If

            If (CStr(objResult.Item("ps7")) <> "0") And (CStr(objResult.Item("ps7")) <> "") Then
                listart.ComboBox1.SelectedIndex = Int(objResult.Item("iva"))
                update = Math.Round(CDbl(objResult.Item("ps7")) + CDbl(objResult.Item("ps7")) / 100 * CDbl(listart.ComboBox1.Text), decimales)
                update = form1.poner_ceros_importes(update)

                sql = "update articulos set pc7 = @importe Where ID = @id"
                cm = New MySql.Data.MySqlClient.MySqlCommand
                cm.CommandText = sql
                cm.Parameters.AddWithValue("@importe", update)
                cm.Parameters.AddWithValue("@id", objResult.Item("ID"))
                cm.CommandType = CommandType.Text
                cm.Connection = form1.dbCon
                rowsAffected = cm.ExecuteNonQuery()

            Else

            End If

            If (CStr(objResult.Item("ps8")) <> "0") And (CStr(objResult.Item("ps8")) <> "") Then
                listart.ComboBox1.SelectedIndex = Int(objResult.Item("iva"))
                update = Math.Round(CDbl(objResult.Item("ps8")) + CDbl(objResult.Item("ps8")) / 100 * CDbl(listart.ComboBox1.Text), decimales)
                update = form1.poner_ceros_importes(update)

                sql = "update articulos set pc8 = @importe Where ID = @id"
                cm = New MySql.Data.MySqlClient.MySqlCommand
                cm.CommandText = sql
                cm.Parameters.AddWithValue("@importe", update)
                cm.Parameters.AddWithValue("@id", objResult.Item("ID"))
                cm.CommandType = CommandType.Text
                cm.Connection = form1.dbCon
                rowsAffected = cm.ExecuteNonQuery()

            Else

            End If

            If (CStr(objResult.Item("ps9")) <> "0") And (CStr(objResult.Item("ps9")) <> "") Then
                listart.ComboBox1.SelectedIndex = Int(objResult.Item("iva"))
                update = Math.Round(CDbl(objResult.Item("ps9")) + CDbl(objResult.Item("ps9")) / 100 * CDbl(listart.ComboBox1.Text), decimales)
                update = form1.poner_ceros_importes(update)

                sql = "update articulos set pc9 = @importe Where ID = @id"
                cm = New MySql.Data.MySqlClient.MySqlCommand
                cm.CommandText = sql
                cm.Parameters.AddWithValue("@importe", update)
                cm.Parameters.AddWithValue("@id", objResult.Item("ID"))
                cm.CommandType = CommandType.Text
                cm.Connection = form1.dbCon
                rowsAffected = cm.ExecuteNonQuery()

            Else

            End If

            ' Closed once per row after all nine levels, unlike the families pass, which closes
            ' right after its single update.
            form1.dbCon.Close()
        End While
        ' The bar is hidden but Panel3 stays visible with the last counter value and this label.
        ProgressBar2.Visible = False
        texto_arti.Text = "Articulos Actualizados"
        ' Closing dbCon2 also ends this pass's reader before actualizar_ingredientes reopens the
        ' connection.
        form1.dbCon2.Close()

    End Sub

    ''' <summary>
    ''' Same nine-level scheme as the articles, for the ingredientes table. The rate is read from
    ''' listart.ComboBox1, the same list the articles use.
    ''' </summary>
    Sub actualizar_ingredientes()
        ' The counter and ProgressBar3's maximum use form1.ulting minus one, like the other two
        ' passes.
        Dim update As Double
        ingtot.Text = form1.ulting - 1
        Panel4.Visible = True
        ProgressBar3.Maximum = Int(ingtot.Text)
        If Not (form1.dbCon2 Is Nothing) Then
            form1.dbCon2.Close()
        End If
        ' The reader on dbCon2 is held for the whole loop, so the per-row updates use form1.dbCon,
        ' as in the other passes.
        form1.dbCon2.Open()

        Dim cmdSelect As New MySql.Data.MySqlClient.MySqlCommand
        cmdSelect.Connection = form1.dbCon2
        cmdSelect.CommandText = "SELECT * FROM `ingredientes`;"
        cmdSelect.CommandType = CommandType.Text

        Dim rowsAffected As Integer
        Dim objResult As IDataReader

        objResult = cmdSelect.ExecuteReader()

        While objResult.Read

            ingreact.Text = objResult.Item("id")
            Try
                ' An id outside the bar's range is swallowed here, as in the other passes, so the
                ' bar just stays at its last value.
                ProgressBar3.Value = Int(ingreact.Text)
            Catch
            End Try
            refresh()

            If Not (form1.dbCon Is Nothing) Then
                form1.dbCon.Close()
            End If
            form1.dbCon.Open()

            'ACTUALIZACION DE PRECIOS
            If (CStr(objResult.Item("ps1")) <> "0") And (CStr(objResult.Item("ps1")) <> "") Then
                ' An iva of exactly "16" selects list position 1 instead of 16. Every other value
                ' is used directly as the position, as in articulos. This check is repeated before
                ' each of the nine levels.
                If objResult.Item("iva") = "16" Then
                    listart.ComboBox1.SelectedIndex = 1
                Else
                    listart.ComboBox1.SelectedIndex = Int(objResult.Item("iva"))
                End If

                ' The formula is the same as for articulos: with ps1 at 8.4, a rate text of 10 and
                ' decimales 2, it gives 8.4 + 0.084*10 = 9.24.
                update = Math.Round(CDbl(objResult.Item("ps1")) + CDbl(objResult.Item("ps1")) / 100 * CDbl(listart.ComboBox1.Text), decimales)
                update = form1.poner_ceros_importes(update)

                sql = "update ingredientes set pc1 = @importe Where ID = @id"
                cm = New MySql.Data.MySqlClient.MySqlCommand
                cm.CommandText = sql
                cm.Parameters.AddWithValue("@importe", update)
                cm.Parameters.AddWithValue("@id", objResult.Item("ID"))
                cm.CommandType = CommandType.Text
                cm.Connection = form1.dbCon
                rowsAffected = cm.ExecuteNonQuery()

            Else

            End If

            ' Levels 2 to 9 repeat the level 1 block, including the "16" mapping, with only the ps
            ' and pc column changed.
            If (CStr(objResult.Item("ps2")) <> "0") And (CStr(objResult.Item("ps2")) <> "") Then
                If objResult.Item("iva") = "16" Then
                    listart.ComboBox1.SelectedIndex = 1
                Else
                    listart.ComboBox1.SelectedIndex = Int(objResult.Item("iva"))
                End If
                update = Math.Round(CDbl(objResult.Item("ps2")) + CDbl(objResult.Item("ps2")) / 100 * CDbl(listart.ComboBox1.Text), decimales)
                update = form1.poner_ceros_importes(update)

                sql = "update ingredientes set pc2 = @importe Where ID = @id"
                cm = New MySql.Data.MySqlClient.MySqlCommand
                cm.CommandText = sql
                cm.Parameters.AddWithValue("@importe", update)
                cm.Parameters.AddWithValue("@id", objResult.Item("ID"))
                cm.CommandType = CommandType.Text
                cm.Connection = form1.dbCon
                rowsAffected = cm.ExecuteNonQuery()

            Else

            End If

            If (CStr(objResult.Item("ps3")) <> "0") And (CStr(objResult.Item("ps3")) <> "") Then
                If objResult.Item("iva") = "16" Then
                    listart.ComboBox1.SelectedIndex = 1
                Else
                    listart.ComboBox1.SelectedIndex = Int(objResult.Item("iva"))
                End If
                update = Math.Round(CDbl(objResult.Item("ps3")) + CDbl(objResult.Item("ps3")) / 100 * CDbl(listart.ComboBox1.Text), decimales)
                update = form1.poner_ceros_importes(update)

                sql = "update ingredientes set pc3 = @importe Where ID = @id"
                cm = New MySql.Data.MySqlClient.MySqlCommand
                cm.CommandText = sql
                cm.Parameters.AddWithValue("@importe", update)
                cm.Parameters.AddWithValue("@id", objResult.Item("ID"))
                cm.CommandType = CommandType.Text
                cm.Connection = form1.dbCon
                rowsAffected = cm.ExecuteNonQuery()

            Else

            End If

            If (CStr(objResult.Item("ps4")) <> "0") And (CStr(objResult.Item("ps4")) <> "") Then
                If objResult.Item("iva") = "16" Then
                    listart.ComboBox1.SelectedIndex = 1
                Else
                    listart.ComboBox1.SelectedIndex = Int(objResult.Item("iva"))
                End If
                update = Math.Round(CDbl(objResult.Item("ps4")) + CDbl(objResult.Item("ps4")) / 100 * CDbl(listart.ComboBox1.Text), decimales)
                update = form1.poner_ceros_importes(update)

                sql = "update ingredientes set pc4 = @importe Where ID = @id"
                cm = New MySql.Data.MySqlClient.MySqlCommand
                cm.CommandText = sql
                cm.Parameters.AddWithValue("@importe", update)
                cm.Parameters.AddWithValue("@id", objResult.Item("ID"))
                cm.CommandType = CommandType.Text
                cm.Connection = form1.dbCon
                rowsAffected = cm.ExecuteNonQuery()

            Else

            End If

            If (CStr(objResult.Item("ps5")) <> "0") And (CStr(objResult.Item("ps5")) <> "") Then
                If objResult.Item("iva") = "16" Then
                    listart.ComboBox1.SelectedIndex = 1
                Else
                    listart.ComboBox1.SelectedIndex = Int(objResult.Item("iva"))
                End If
                update = Math.Round(CDbl(objResult.Item("ps5")) + CDbl(objResult.Item("ps5")) / 100 * CDbl(listart.ComboBox1.Text), decimales)
                update = form1.poner_ceros_importes(update)

                sql = "update ingredientes set pc5 = @importe Where ID = @id"
                cm = New MySql.Data.MySqlClient.MySqlCommand
                cm.CommandText = sql
                cm.Parameters.AddWithValue("@importe", update)
                cm.Parameters.AddWithValue("@id", objResult.Item("ID"))
                cm.CommandType = CommandType.Text
                cm.Connection = form1.dbCon
                rowsAffected = cm.ExecuteNonQuery()

            Else

            End If

            If (CStr(objResult.Item("ps6")) <> "0") And (CStr(objResult.Item("ps6")) <> "") Then
                If objResult.Item("iva") = "16" Then
                    listart.ComboBox1.SelectedIndex = 1
                Else
                    listart.ComboBox1.SelectedIndex = Int(objResult.Item("iva"))
                End If
                update = Math.Round(CDbl(objResult.Item("ps6")) + CDbl(objResult.Item("ps6")) / 100 * CDbl(listart.ComboBox1.Text), decimales)
                update = form1.poner_ceros_importes(update)

                sql = "update ingredientes set pc6 = @importe Where ID = @id"
                cm = New MySql.Data.MySqlClient.MySqlCommand
                cm.CommandText = sql
                cm.Parameters.AddWithValue("@importe", update)
                cm.Parameters.AddWithValue("@id", objResult.Item("ID"))
                cm.CommandType = CommandType.Text
                cm.Connection = form1.dbCon
                rowsAffected = cm.ExecuteNonQuery()

            Else

            End If

            If (CStr(objResult.Item("ps7")) <> "0") And (CStr(objResult.Item("ps7")) <> "") Then
                If objResult.Item("iva") = "16" Then
                    listart.ComboBox1.SelectedIndex = 1
                Else
                    listart.ComboBox1.SelectedIndex = Int(objResult.Item("iva"))
                End If
                update = Math.Round(CDbl(objResult.Item("ps7")) + CDbl(objResult.Item("ps7")) / 100 * CDbl(listart.ComboBox1.Text), decimales)
                update = form1.poner_ceros_importes(update)

                sql = "update ingredientes set pc7 = @importe Where ID = @id"
                cm = New MySql.Data.MySqlClient.MySqlCommand
                cm.CommandText = sql
                cm.Parameters.AddWithValue("@importe", update)
                cm.Parameters.AddWithValue("@id", objResult.Item("ID"))
                cm.CommandType = CommandType.Text
                cm.Connection = form1.dbCon
                rowsAffected = cm.ExecuteNonQuery()

            Else

            End If

            If (CStr(objResult.Item("ps8")) <> "0") And (CStr(objResult.Item("ps8")) <> "") Then
                If objResult.Item("iva") = "16" Then
                    listart.ComboBox1.SelectedIndex = 1
                Else
                    listart.ComboBox1.SelectedIndex = Int(objResult.Item("iva"))
                End If
                update = Math.Round(CDbl(objResult.Item("ps8")) + CDbl(objResult.Item("ps8")) / 100 * CDbl(listart.ComboBox1.Text), decimales)
                update = form1.poner_ceros_importes(update)

                sql = "update ingredientes set pc8 = @importe Where ID = @id"
                cm = New MySql.Data.MySqlClient.MySqlCommand
                cm.CommandText = sql
                cm.Parameters.AddWithValue("@importe", update)
                cm.Parameters.AddWithValue("@id", objResult.Item("ID"))
                cm.CommandType = CommandType.Text
                cm.Connection = form1.dbCon
                rowsAffected = cm.ExecuteNonQuery()

            Else

            End If

            If (CStr(objResult.Item("ps9")) <> "0") And (CStr(objResult.Item("ps9")) <> "") Then
                If objResult.Item("iva") = "16" Then
                    listart.ComboBox1.SelectedIndex = 1
                Else
                    listart.ComboBox1.SelectedIndex = Int(objResult.Item("iva"))
                End If
                update = Math.Round(CDbl(objResult.Item("ps9")) + CDbl(objResult.Item("ps9")) / 100 * CDbl(listart.ComboBox1.Text), decimales)
                update = form1.poner_ceros_importes(update)

                sql = "update ingredientes set pc9 = @importe Where ID = @id"
                cm = New MySql.Data.MySqlClient.MySqlCommand
                cm.CommandText = sql
                cm.Parameters.AddWithValue("@importe", update)
                cm.Parameters.AddWithValue("@id", objResult.Item("ID"))
                cm.CommandType = CommandType.Text
                cm.Connection = form1.dbCon
                rowsAffected = cm.ExecuteNonQuery()

            Else

            End If

            ' One close per row after the nine levels, matching the articulos pass.
            form1.dbCon.Close()
        End While
        ' Panel4 stays visible; only the bar is hidden before the final label is shown.
        ProgressBar3.Visible = False
        text_ingre.Text = "Ingredientes Actualizados"
        form1.dbCon2.Close()

    End Sub
    ''' <summary>
    ''' Each decimal button sets the rounding digits and unlocks Button3, which Button1 had
    ''' disabled. Pressing another decimal button before Button3 just overwrites decimales.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        decimales = 0
        Button3.Enabled = True
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' With 1, a computed 20.85 rounds to 20.8 because of midpoint-to-even rounding, though
        ' binary storage of the double can tip such cases either way.
        decimales = 1
        Button3.Enabled = True

    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' Two digits keep results like 9.24 unchanged; a third significant decimal is rounded away
        ' before form1.poner_ceros_importes sees the value.
        decimales = 2
        Button3.Enabled = True
    End Sub
End Class
