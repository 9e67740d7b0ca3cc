' Saves network-PC rows and top-up records to MySQL, loads stored settings into the parametros
' form, and drives fifteen KBIOMAXctl reader controls chosen by index. Every database method here
' shares the form-level dbCon connection: each one closes it first and then reopens it, so a
' connection left open by an earlier failure never blocks the next call. nuevo_PCRED and
' guardar_PCRED read their values from the Editar_pc_Red form and report success as a Boolean.
' carparam depends on a strict call order: it calls recuperar_configuracion with a key and then at
' once reads tvalor. configurar_lector_biomax and pitido_lector send an index from 1 to 15 to the
' matching control.
Imports MySql.Data.MySqlClient
Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' carparam reads this field straight after each recuperar_configuracion call, so every pairing
    ''' there assumes the call has just left its value here; a stale value would be copied into the
    ''' wrong control.
    ''' </summary>
    Public tvalor As String
    ''' <summary>
    ''' Holds "BIOMAX2" or "KBIO2-ON", as set by configurar_lector_biomax.
    ''' </summary>
    Private sTipHard As String

    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Inserts one PCRED row from the Editar_pc_Red fields and returns True when ExecuteNonQuery
    ''' completes. It returns False when the insert throws, but a failure to open the connection is
    ''' not caught here and reaches the caller.
    ''' </summary>
    Public Function nuevo_PCRED() As Boolean
        ' Closing first matters because Open on a connection that is already open throws, and the
        ' previous method may have left dbCon open.
        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        Try
            dbCon.Open()
        Catch ex As Exception
            ' There is one recovery attempt: rebuild through Conexion, then open again with no
            ' further catch.
            Conexion()
            dbCon.Open()
        End Try


        With My.Forms.Editar_pc_Red

            Dim dbCom As New MySqlCommand
            ' The five placeholders are bound by name below, so their order in the VALUES list
            ' must match the column list.
            dbCom.CommandText = "INSERT INTO PCRED (IP_HOSTNAME,DESCRIPCION,PASS_MYSQL, USU_MYSQL,BD_MYSQL) values(@ip,@desc,@pass,@usu,@bd)"
            dbCom.Parameters.AddWithValue("@ip", .ip.Text)
            dbCom.Parameters.AddWithValue("@desc", .desc.Text)
            dbCom.Parameters.AddWithValue("@pass", .pass.Text)
            dbCom.Parameters.AddWithValue("@usu", .usu.Text)
            dbCom.Parameters.AddWithValue("@bd", .bd.Text)
            dbCom.CommandType = CommandType.Text
            dbCom.Connection = dbCon

            ' The bare Catch turns any insert error into False and discards the error detail, and
            ' it does not rethrow, so the Close below still runs.
            Try
                dbCom.ExecuteNonQuery()
                nuevo_PCRED = True
            Catch
                nuevo_PCRED = False
            End Try


            ' The Close runs on both the True and the False path, so after a normal return the
            ' shared connection is always closed.
            dbCon.Close()

        End With


    End Function

    ''' <summary>
    ''' Updates the PCRED row whose ID equals the id box on Editar_pc_Red. The method returns True
    ''' whenever ExecuteNonQuery does not throw, including when no row has that ID and nothing
    ''' changes, because the affected-row count is not checked.
    ''' </summary>
    Public Function guardar_PCRED() As Boolean

        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        ' If Open fails here, Conexion runs and Open is tried once more. If that also fails, the
        ' exception reaches the caller.
        Try
            dbCon.Open()
        Catch ex As Exception
            Conexion()
            dbCon.Open()
        End Try


        With My.Forms.Editar_pc_Red
            Dim dbCom As New MySqlCommand
            dbCom.CommandText = "update PCRED set IP_HOSTNAME = @ip, DESCRIPCION = @desc, PASS_MYSQL = @pass, USU_MYSQL= @usu, BD_MYSQL= @bd Where ID = @id"
            dbCom.Parameters.AddWithValue("@ip", .ip.Text)
            dbCom.Parameters.AddWithValue("@desc", .desc.Text)
            dbCom.Parameters.AddWithValue("@pass", .pass.Text)
            dbCom.Parameters.AddWithValue("@usu", .usu.Text)
            dbCom.Parameters.AddWithValue("@bd", .bd.Text)
            dbCom.Parameters.AddWithValue("@id", .id.Text)
            dbCom.CommandType = CommandType.Text
            dbCom.Connection = dbCon

            Try
                dbCom.ExecuteNonQuery()
                guardar_PCRED = True
            Catch
                guardar_PCRED = False
            End Try


        End With

        ' This Close sits outside the With block, unlike in nuevo_PCRED, but it has the same
        ' effect: it runs on both the True and the False path.
        dbCon.Close()

    End Function
    ''' <summary>
    ''' Appends one movement to Recargas_KRD13M, stamped with the current local date and time. The
    ''' balances arrive as strings and are bound unchanged. An insert error is shown in a message
    ''' box and not rethrown, but the Open below is outside the Try, so a connection failure reaches
    ''' the caller.
    ''' </summary>
    Public Sub añadir_recarga_kerd13m(ByVal tipo_operacion As String, ByVal saldo_Anterior As String, ByVal saldo_recarga As String, ByVal saldo_nuevo As String, ByVal tarjeta As String)
        ' Módulo para añadir recargas al .13 monedero
        Dim bd As String = "Recargas_KRD13M"
        ' In a .NET custom date format the slashes stand for the current culture's date separator,
        ' so the stored text follows that separator.
        Dim v_Fecha As String = Format$(Now.Date(), "yyyy/MM/dd")
        ' Hour, minute and second are built one by one and padded below. For example, 9, 5 and 30
        ' become "09:05:30".
        Dim v_hora As String = Now.Hour.ToString
        Dim v_min As String = Now.Minute.ToString
        Dim v_seg As String = Now.Second.ToString

        ' These values are always between 0 and 59, so one leading zero is enough to make two
        ' digits.
        If Len(v_hora) = 1 Then
            v_hora = "0" & v_hora
        End If
        If Len(v_min) = 1 Then
            v_min = "0" & v_min
        End If
        If Len(v_seg) = 1 Then
            v_seg = "0" & v_seg
        End If
        Dim horas As String = v_hora & ":" & v_min & ":" & v_seg
        ' "Is Nothing = False" is the same test as IsNot Nothing. Unlike in the PCRED methods,
        ' there is no Conexion retry here if the Open below fails.
        If dbCon Is Nothing = False Then
            dbCon.Close()
        End If
        dbCon.Open()
        Try
            ' Only the table name is fixed; the schema comes from nbd.Text. With nbd holding "x",
            ' the statement targets x.Recargas_KRD13M. The seven values are parameters.
            Dim SQL As String = "INSERT INTO " & nbd.Text & "." & bd & " (tipo_movimiento,saldo_Anterior,saldo_recargado,saldo_nuevo,fecha,hora,tarjeta) values ( @tipo,@anterior,@recarga,@nuevo,@fecha,@hora,@tarjeta)"
            Dim dbCmd As New MySqlCommand
            dbCmd.CommandText = SQL
            dbCmd.Parameters.AddWithValue("@tipo", tipo_operacion)
            dbCmd.Parameters.AddWithValue("@anterior", saldo_Anterior)
            dbCmd.Parameters.AddWithValue("@recarga", saldo_recarga)
            dbCmd.Parameters.AddWithValue("@nuevo", saldo_nuevo)
            dbCmd.Parameters.AddWithValue("@fecha", v_Fecha)
            dbCmd.Parameters.AddWithValue("@hora", horas)
            dbCmd.Parameters.AddWithValue("@tarjeta", tarjeta)
            dbCmd.CommandType = CommandType.Text
            dbCmd.Connection = dbCon
            dbCmd.ExecuteNonQuery()
            ' The connection is closed only on success. If the insert throws, dbCon stays open
            ' until the next method here closes it before reopening.
            dbCon.Close()

        Catch ex As Exception
            ' Shows the full exception text, stack trace included, instead of a short message.
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Copies stored settings into the parametros form, one key at a time. For combo boxes, Val
    ''' turns the text into a number: "3" selects item 3, and non-numeric text gives 0, the first
    ''' item. "2.7" is rounded to 3 when it is assigned to the Integer index. A number past the item
    ''' count makes SelectedIndex throw, which stops the remaining loads.
    ''' </summary>
    Public Sub carparam()
        ' Módulo para configurar Parámetros

        With My.Forms.parametros

            ' Key 5 is copied as raw text into a text box; keys 6 to 9 then feed ComboBox9 to
            ' ComboBox12 in order.
            recuperar_configuracion(5)
            .TextBox1.Text = tvalor
            recuperar_configuracion(6)
            .ComboBox9.SelectedIndex = Val(tvalor)
            recuperar_configuracion(7)
            .ComboBox10.SelectedIndex = Val(tvalor)
            recuperar_configuracion(8)
            .ComboBox11.SelectedIndex = Val(tvalor)
            recuperar_configuracion(9)
            .ComboBox12.SelectedIndex = Val(tvalor)

            ' Keys 35 to 45 map one to one, in order, onto ItemComboBox5 to ItemComboBox15.
            recuperar_configuracion(35)
            .ItemComboBox5.SelectedIndex = Val(tvalor)
            recuperar_configuracion(36)
            .ItemComboBox6.SelectedIndex = Val(tvalor)
            recuperar_configuracion(37)
            .ItemComboBox7.SelectedIndex = Val(tvalor)
            recuperar_configuracion(38)
            .ItemComboBox8.SelectedIndex = Val(tvalor)
            recuperar_configuracion(39)
            .ItemComboBox9.SelectedIndex = Val(tvalor)
            recuperar_configuracion(40)
            .ItemComboBox10.SelectedIndex = Val(tvalor)
            recuperar_configuracion(41)
            .ItemComboBox11.SelectedIndex = Val(tvalor)
            recuperar_configuracion(42)
            .ItemComboBox12.SelectedIndex = Val(tvalor)
            recuperar_configuracion(43)
            .ItemComboBox13.SelectedIndex = Val(tvalor)
            recuperar_configuracion(44)
            .ItemComboBox14.SelectedIndex = Val(tvalor)
            recuperar_configuracion(45)
            .ItemComboBox15.SelectedIndex = Val(tvalor)


            ' The DtComboBox group uses two key ranges: keys 12 to 15 feed boxes 1 to 4, and keys
            ' 46 to 56 feed boxes 5 to 15.
            recuperar_configuracion(12)
            .DtComboBox1.SelectedIndex = Val(tvalor)
            recuperar_configuracion(13)
            .DtComboBox2.SelectedIndex = Val(tvalor)
            recuperar_configuracion(14)
            .DtComboBox3.SelectedIndex = Val(tvalor)
            recuperar_configuracion(15)
            .DtComboBox4.SelectedIndex = Val(tvalor)
            recuperar_configuracion(46)
            .DtComboBox5.SelectedIndex = Val(tvalor)
            recuperar_configuracion(47)
            .DtComboBox6.SelectedIndex = Val(tvalor)
            recuperar_configuracion(48)
            .DtComboBox7.SelectedIndex = Val(tvalor)
            recuperar_configuracion(49)
            .DtComboBox8.SelectedIndex = Val(tvalor)
            recuperar_configuracion(50)
            .DtComboBox9.SelectedIndex = Val(tvalor)
            recuperar_configuracion(51)
            .DtComboBox10.SelectedIndex = Val(tvalor)
            recuperar_configuracion(52)
            .DtComboBox11.SelectedIndex = Val(tvalor)
            recuperar_configuracion(53)
            .DtComboBox12.SelectedIndex = Val(tvalor)
            recuperar_configuracion(54)
            .DtComboBox13.SelectedIndex = Val(tvalor)
            recuperar_configuracion(55)
            .DtComboBox14.SelectedIndex = Val(tvalor)
            recuperar_configuracion(56)
            .DtComboBox15.SelectedIndex = Val(tvalor)


            ' Keys 16 to 19 feed ComboBox5 to ComboBox8, and keys 57 to 67 then feed RlComboBox5
            ' to RlComboBox15.
            recuperar_configuracion(16)
            .ComboBox5.SelectedIndex = Val(tvalor)
            recuperar_configuracion(17)
            .ComboBox6.SelectedIndex = Val(tvalor)
            recuperar_configuracion(18)
            .ComboBox7.SelectedIndex = Val(tvalor)
            recuperar_configuracion(19)
            .ComboBox8.SelectedIndex = Val(tvalor)

            recuperar_configuracion(57)
            .RlComboBox5.SelectedIndex = Val(tvalor)
            recuperar_configuracion(58)
            .RlComboBox6.SelectedIndex = Val(tvalor)
            recuperar_configuracion(59)
            .RlComboBox7.SelectedIndex = Val(tvalor)
            recuperar_configuracion(60)
            .RlComboBox8.SelectedIndex = Val(tvalor)
            recuperar_configuracion(61)
            .RlComboBox9.SelectedIndex = Val(tvalor)
            recuperar_configuracion(62)
            .RlComboBox10.SelectedIndex = Val(tvalor)
            recuperar_configuracion(63)
            .RlComboBox11.SelectedIndex = Val(tvalor)
            recuperar_configuracion(64)
            .RlComboBox12.SelectedIndex = Val(tvalor)
            recuperar_configuracion(65)
            .RlComboBox13.SelectedIndex = Val(tvalor)
            recuperar_configuracion(66)
            .RlComboBox14.SelectedIndex = Val(tvalor)
            recuperar_configuracion(67)
            .RlComboBox15.SelectedIndex = Val(tvalor)

            ' Keys 23 to 25 go to TextBox2 to TextBox4. Keys 68 to 78 go to TextBox52 and then
            ' TextBox6 to TextBox15, so key 68 lands in TextBox52 rather than a TextBox5.
            recuperar_configuracion(23)
            .TextBox2.Text = tvalor
            recuperar_configuracion(24)
            .TextBox3.Text = tvalor
            recuperar_configuracion(25)
            .TextBox4.Text = tvalor

            recuperar_configuracion(68)
            .TextBox52.Text = tvalor
            recuperar_configuracion(69)
            .TextBox6.Text = tvalor
            recuperar_configuracion(70)
            .TextBox7.Text = tvalor
            recuperar_configuracion(71)
            .TextBox8.Text = tvalor
            recuperar_configuracion(72)
            .TextBox9.Text = tvalor
            recuperar_configuracion(73)
            .TextBox10.Text = tvalor
            recuperar_configuracion(74)
            .TextBox11.Text = tvalor
            recuperar_configuracion(75)
            .TextBox12.Text = tvalor
            recuperar_configuracion(76)
            .TextBox13.Text = tvalor
            recuperar_configuracion(77)
            .TextBox14.Text = tvalor
            recuperar_configuracion(78)
            .TextBox15.Text = tvalor


        End With

    End Sub

    ' INICIO BM2

    Private Sub configurar_lector_biomax(ByVal zt As Integer)
        ' Each case handles one of the fifteen controls the same way; an index outside 1 to 15
        ' matches no case and the method does nothing. In every branch the setup call receives 0,
        ' and sTipHard records which setup was used.
        Select Case zt
            Case 1
                Dim nRet As Byte
                ' This is an exact string comparison: only "1" takes the SetUpKBio2 path. Empty
                ' text, " 1" and "01" all take the SetUpBiomax2 path.
                If kbio2.Text <> "1" Then
                    nRet = KBIOMAXctl1.SetUpBiomax2(0)
                    sTipHard = "BIOMAX2"
                Else
                    nRet = KBIOMAXctl1.SetUpKBio2(0)
                    sTipHard = "KBIO2-ON"
                End If
            Case 2
                Dim nRet As Byte
                If kbio2.Text <> "1" Then
                    nRet = KBIOMAXctl2.SetUpBiomax2(0)
                    sTipHard = "BIOMAX2"
                Else
                    nRet = KBIOMAXctl2.SetUpKBio2(0)
                    sTipHard = "KBIO2-ON"
                End If
            Case 3
                Dim nRet As Byte
                If kbio2.Text <> "1" Then
                    nRet = KBIOMAXctl3.SetUpBiomax2(0)
                    sTipHard = "BIOMAX2"
                Else
                    nRet = KBIOMAXctl3.SetUpKBio2(0)
                    sTipHard = "KBIO2-ON"
                End If
            Case 4
                Dim nRet As Byte
                If kbio2.Text <> "1" Then
                    nRet = KBIOMAXctl4.SetUpBiomax2(0)
                    sTipHard = "BIOMAX2"
                Else
                    nRet = KBIOMAXctl4.SetUpKBio2(0)
                    sTipHard = "KBIO2-ON"
                End If
            Case 5
                Dim nRet As Byte
                If kbio2.Text <> "1" Then
                    nRet = KBIOMAXctl5.SetUpBiomax2(0)
                    sTipHard = "BIOMAX2"
                Else
                    nRet = KBIOMAXctl5.SetUpKBio2(0)
                    sTipHard = "KBIO2-ON"
                End If
            Case 6
                Dim nRet As Byte
                If kbio2.Text <> "1" Then
                    nRet = KBIOMAXctl6.SetUpBiomax2(0)
                    sTipHard = "BIOMAX2"
                Else
                    nRet = KBIOMAXctl6.SetUpKBio2(0)
                    sTipHard = "KBIO2-ON"
                End If
            Case 7
                Dim nRet As Byte
                If kbio2.Text <> "1" Then
                    nRet = KBIOMAXctl7.SetUpBiomax2(0)
                    sTipHard = "BIOMAX2"
                Else
                    nRet = KBIOMAXctl7.SetUpKBio2(0)
                    sTipHard = "KBIO2-ON"
                End If
            Case 8
                Dim nRet As Byte
                If kbio2.Text <> "1" Then
                    nRet = KBIOMAXctl8.SetUpBiomax2(0)
                    sTipHard = "BIOMAX2"
                Else
                    nRet = KBIOMAXctl8.SetUpKBio2(0)
                    sTipHard = "KBIO2-ON"
                End If
            Case 9
                Dim nRet As Byte
                If kbio2.Text <> "1" Then
                    nRet = KBIOMAXctl9.SetUpBiomax2(0)
                    sTipHard = "BIOMAX2"
                Else
                    nRet = KBIOMAXctl9.SetUpKBio2(0)
                    sTipHard = "KBIO2-ON"
                End If
            Case 10
                Dim nRet As Byte
                If kbio2.Text <> "1" Then
                    nRet = KBIOMAXctl10.SetUpBiomax2(0)
                    sTipHard = "BIOMAX2"
                Else
                    nRet = KBIOMAXctl10.SetUpKBio2(0)
                    sTipHard = "KBIO2-ON"
                End If
            Case 11
                Dim nRet As Byte
                If kbio2.Text <> "1" Then
                    nRet = KBIOMAXctl11.SetUpBiomax2(0)
                    sTipHard = "BIOMAX2"
                Else
                    nRet = KBIOMAXctl11.SetUpKBio2(0)
                    sTipHard = "KBIO2-ON"
                End If
            Case 12
                Dim nRet As Byte
                If kbio2.Text <> "1" Then
                    nRet = KBIOMAXctl12.SetUpBiomax2(0)
                    sTipHard = "BIOMAX2"
                Else
                    nRet = KBIOMAXctl12.SetUpKBio2(0)
                    sTipHard = "KBIO2-ON"
                End If
            Case 13
                Dim nRet As Byte
                If kbio2.Text <> "1" Then
                    nRet = KBIOMAXctl13.SetUpBiomax2(0)
                    sTipHard = "BIOMAX2"
                Else
                    nRet = KBIOMAXctl13.SetUpKBio2(0)
                    sTipHard = "KBIO2-ON"
                End If
            Case 14
                Dim nRet As Byte
                If kbio2.Text <> "1" Then
                    nRet = KBIOMAXctl14.SetUpBiomax2(0)
                    sTipHard = "BIOMAX2"
                Else
                    nRet = KBIOMAXctl14.SetUpKBio2(0)
                    sTipHard = "KBIO2-ON"
                End If
            Case 15
                Dim nRet As Byte
                If kbio2.Text <> "1" Then
                    nRet = KBIOMAXctl15.SetUpBiomax2(0)
                    sTipHard = "BIOMAX2"
                Else
                    nRet = KBIOMAXctl15.SetUpKBio2(0)
                    sTipHard = "KBIO2-ON"
                End If
        End Select
    End Sub
    Private Sub pitido_lector(ByVal zt As Integer)
        ' Uses the same index mapping as configurar_lector_biomax and calls ActivateDigitalOutput
        ' with the same two arguments for every control. An index outside 1 to 15 leaves the
        ' status label unchanged.
        Select Case zt

            Case 1
                Dim nRet As Byte
                nRet = KBIOMAXctl1.ActivateDigitalOutput(3, 2)
                ' The status text is set right after the call whatever the returned byte holds,
                ' and it is the same whether the control was set up in BIOMAX2 or KBIO2-ON mode.
                ToolStripStatusLabel1.Text = "Pitido Biomax2 EMITIDO"
            Case 2
                Dim nRet As Byte
                nRet = KBIOMAXctl2.ActivateDigitalOutput(3, 2)
                ToolStripStatusLabel1.Text = "Pitido Biomax2 EMITIDO"
            Case 3
                Dim nRet As Byte
                nRet = KBIOMAXctl3.ActivateDigitalOutput(3, 2)
                ToolStripStatusLabel1.Text = "Pitido Biomax2 EMITIDO"
            Case 4
                Dim nRet As Byte
                nRet = KBIOMAXctl4.ActivateDigitalOutput(3, 2)
                ToolStripStatusLabel1.Text = "Pitido Biomax2 EMITIDO"
            Case 5
                Dim nRet As Byte
                nRet = KBIOMAXctl5.ActivateDigitalOutput(3, 2)
                ToolStripStatusLabel1.Text = "Pitido Biomax2 EMITIDO"
            Case 6
                Dim nRet As Byte
                nRet = KBIOMAXctl6.ActivateDigitalOutput(3, 2)
                ToolStripStatusLabel1.Text = "Pitido Biomax2 EMITIDO"
            Case 7
                Dim nRet As Byte
                nRet = KBIOMAXctl7.ActivateDigitalOutput(3, 2)
                ToolStripStatusLabel1.Text = "Pitido Biomax2 EMITIDO"
            Case 8
                Dim nRet As Byte
                nRet = KBIOMAXctl8.ActivateDigitalOutput(3, 2)
                ToolStripStatusLabel1.Text = "Pitido Biomax2 EMITIDO"
            Case 9
                Dim nRet As Byte
                nRet = KBIOMAXctl9.ActivateDigitalOutput(3, 2)
                ToolStripStatusLabel1.Text = "Pitido Biomax2 EMITIDO"
            Case 10
                Dim nRet As Byte
                nRet = KBIOMAXctl10.ActivateDigitalOutput(3, 2)
                ToolStripStatusLabel1.Text = "Pitido Biomax2 EMITIDO"
            Case 11
                Dim nRet As Byte
                nRet = KBIOMAXctl11.ActivateDigitalOutput(3, 2)
                ToolStripStatusLabel1.Text = "Pitido Biomax2 EMITIDO"
            Case 12
                Dim nRet As Byte
                nRet = KBIOMAXctl12.ActivateDigitalOutput(3, 2)
                ToolStripStatusLabel1.Text = "Pitido Biomax2 EMITIDO"
            Case 13
                Dim nRet As Byte
                nRet = KBIOMAXctl13.ActivateDigitalOutput(3, 2)
                ToolStripStatusLabel1.Text = "Pitido Biomax2 EMITIDO"
            Case 14
                Dim nRet As Byte
                nRet = KBIOMAXctl14.ActivateDigitalOutput(3, 2)
                ToolStripStatusLabel1.Text = "Pitido Biomax2 EMITIDO"
            Case 15
                Dim nRet As Byte
                nRet = KBIOMAXctl15.ActivateDigitalOutput(3, 2)
                ToolStripStatusLabel1.Text = "Pitido Biomax2 EMITIDO"
        End Select
    End Sub
End Class
