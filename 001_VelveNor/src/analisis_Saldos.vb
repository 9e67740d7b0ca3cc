' Reconciles customer balances against ticket history and shows whether they agree. A button click
' calls two form1 routines and then sacar_totales, which reads ticket IDs from DataGrid4 and
' queries each ticket to total consumed and recharged amounts. sacar_totales then calls
' totales_Saldos, which sums every user's saldo and reads the two totals back from the impcom and
' impre text boxes. Both routines share form1.dbCon, closing and reopening it before each query,
' and both hide the pb1 progress bar when they finish or fail.
Imports MySql.Data.MySqlClient

Public Class analisis_Saldos

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        form1.showgridanalisis()
        form1.insertar_notificacion("Analisis de saldo", "0")
        ' sacar_totales reads whatever rows DataGrid4 holds once the two calls above return.
        sacar_totales()

    End Sub

    ''' <summary>
    ''' When the grid has no rows nothing runs, so the labels keep their old values and
    ''' totales_Saldos is skipped.
    ''' </summary>
    Private Sub sacar_totales()

        Dim numtickets As String = DataGrid4.RowCount

        If numtickets = 0 Then

        Else

            pb1.Minimum = 0
            pb1.Maximum = CInt(numtickets)
            pb1.Visible = True

            Dim importe_consumido As Double
            Dim importe_recargado As Double

            For i = 0 To CInt(numtickets) - 1

                ' Cell 0 of each row is taken as the ticket ID that the query below looks up.
                Dim id As Object = DataGrid4.Rows(i).Cells(0).Value
                Dim consultaBienRealizada As Boolean = True
                pb1.Value = i

                If form1.dbCon IsNot Nothing Then
                    form1.dbCon.Close()
                End If

                Try
                    form1.dbCon.Open()
                Catch ex As MySqlException
                    MsgBox(ex.Message)
                    form1.gestion_de_error(ex.Message)
                    consultaBienRealizada = False
                End Try

                ' If a connection fails partway through, the whole analysis stops and the partial
                ' sums are never shown.
                If Not consultaBienRealizada Then
                    pb1.Visible = False
                    Exit Sub
                End If

                Dim cmd As New MySqlCommand
                cmd.Connection = form1.dbCon
                cmd.CommandText = "SELECT * FROM `tickets` WHERE `ID`=@id;" 'Como tiene que estar sin redondear todos los decimales, lo saco de la bd casi en bruto
                cmd.Parameters.AddWithValue("@id", Str(id))
                cmd.CommandType = CommandType.Text
                Dim reader As MySqlDataReader = cmd.ExecuteReader()


                While reader.Read()

                    ' Contado tickets and any unlisted f_pago value add nothing to the consumed
                    ' total; a Tarjeta ticket with importe_entregado_fp1 2.5 adds 2.5.
                    Select Case reader("f_pago")

                        Case "Contado"


                        Case "Tarjeta"
                            importe_consumido += CDbl(reader("importe_entregado_fp1"))

                        Case "Huella"
                            importe_consumido += CDbl(reader("importe_entregado_fp1"))

                    End Select

                    ' This check is independent of the payment check, so a single ticket can add
                    ' to both totals.
                    Select Case reader("tipo")

                        Case "Recarga"
                            importe_recargado += CDbl(reader("importe_total"))

                    End Select

                End While

            Next

            ' The sums are written unrounded as text, and totales_Saldos parses them back with
            ' CDbl, so it must run after these two lines.
            impcom.Text = importe_consumido
            impre.Text = importe_recargado

            form1.dbCon.Close()

            totales_Saldos()

        End If

    End Sub

    Private Sub totales_Saldos()

        Dim numclientes As Integer
        Dim totalsaldo As Double
        Dim consultaBienRealizada As Boolean = True

        If form1.dbCon IsNot Nothing Then
            form1.dbCon.Close()
        End If

        Try
            form1.dbCon.Open()
        Catch ex As MySqlException
            MsgBox(ex.Message)
            form1.gestion_de_error(ex.Message)
            consultaBienRealizada = False
        End Try

        If Not consultaBienRealizada Then
            pb1.Visible = False
            Exit Sub
        End If

        Dim cmd As New MySqlCommand
        cmd.Connection = form1.dbCon
        cmd.CommandText = "SELECT * FROM usuarios;"
        cmd.CommandType = CommandType.Text
        Dim reader As MySqlDataReader = cmd.ExecuteReader()


        While reader.Read()

            totalsaldo += CDbl(reader("saldo"))

            numclientes += 1

        End While

        reader.Close()
        cmd.Dispose()
        form1.dbCon.Close()

        ncli.Text = numclientes
        impsal.Text = totalsaldo
        ' For example, 100 recharged minus (60 consumed plus 40 in balances) gives 0, while a
        ' balance total of 39.5 gives 0.5.
        descu.Text = CDbl(impre.Text) - (CDbl(impcom.Text) + CDbl(impsal.Text))

        ' A negative mismatch is judged by its size, the same as a positive one.
        If CDbl(descu.Text) = 0 Then

            ' Zero is compared exactly, so a tiny floating-point leftover falls into the under-1
            ' branch instead.
            como.Text = "¡¡ Perfecto !!"

        ElseIf Math.Abs(CDbl(descu.Text)) < 1 Then
            como.Text = "¡¡ Posible error en el redondeo de decimales !!"

        Else
            como.Text = "¡¡ Error en el redondeo de decimales !!"

        End If

        pb1.Visible = False

    End Sub

    Private Sub analisis_Saldos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub


    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Hiding keeps the form instance, so it shows its last results when opened again.
        Me.Hide()
    End Sub
End Class
