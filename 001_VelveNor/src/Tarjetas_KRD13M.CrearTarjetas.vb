' Builds hex strings for card blocks and sets the read, write and backup options of a card-reader
' form through its checkboxes and combo boxes. Most button handlers add up the digits of several
' text boxes, turn the sum into a check digit with digi_contr, and sometimes add a one-byte hex
' checksum. They then join the fields into txtWriteBlock and tick the write option. GetInfoSaldo
' turns an amount into a block laid out as value, complement and address bytes. The timers poll
' the shared strings saldo and tarj, copy them into this form or into the altausuario and listusu
' forms, and usually clear them so that each value is used once.
Partial Class Tarjetas_KRD13M
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the combo with 40 entries, "Sector 0" through "Sector 39", so that the text GetSector
    ''' parses always has the same prefix.
    ''' </summary>
    Private Sub IniSelSector(ByVal cControl As ComboBox)
        Dim iCont As Byte
        Dim iNumSector As Byte = 39
        cControl.Items.Clear()
        For iCont = 0 To iNumSector
            cControl.Items.Add("Sector " + CStr(iCont))
        Next
    End Sub

    ''' <summary>
    ''' "Sector " is seven characters, so Mid from position 7 starts at the space, which Val skips:
    ''' "Sector 12" gives " 12" and then 12. Text with no number after the prefix gives 0.
    ''' </summary>
    Private Function GetSector(ByVal cControl As ComboBox) As Byte
        Return CByte(Val(Mid(cControl.Text, 7)))
    End Function

    ''' <summary>
    ''' Sectors above 31 get blocks 0 to 15, and all lower sectors get blocks 0 to 3.
    ''' </summary>
    Private Sub IniSelBlock(ByVal cControl As ComboBox, ByVal iNumSector As Byte)
        Dim iCont As Byte
        Dim iNumBlock As Byte = 3
        If iNumSector > 31 Then iNumBlock = 15
        cControl.Items.Clear()
        For iCont = 0 To iNumBlock
            cControl.Items.Add("Block " + CStr(iCont))
        Next
    End Sub

    ''' <summary>
    ''' "Block " is six characters, so Mid from 6 starts at the space: "Block 3" gives 3.
    ''' </summary>
    Private Function GetBlock(ByVal cControl As ComboBox) As Byte
        Return CByte(Val(Mid(cControl.Text, 6)))
    End Function

    Private Sub cSelMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cSelMode.SelectedIndexChanged
        EnableButtons()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The number 11 becomes the string "11", whose last digit is 1, so the box shows "9".
        MsgBox(digi_contr(11))
    End Sub
    ''' <summary>
    ''' Only the last decimal digit matters: it returns ten minus that digit, or "0" when the digit
    ''' is 0. A sum of 27 gives "3" and 30 gives "0". num must not be empty, because Mid with a
    ''' start of 0 throws.
    ''' </summary>
    Function digi_contr(ByVal num As String) As String
        Dim longitud As String
        Dim ultimo_digito As Integer
        longitud = Len(num)
        ultimo_digito = CInt(Mid(num, longitud, 1))
        If ultimo_digito = 0 Then
            Return "0"
        Else : Return CStr(10 - ultimo_digito)
        End If
    End Function
    ''' <summary>
    ''' Adds fixed bytes and shows the total in hex. 0x10+0x12+0x10+0x01+0x01 = 52, then adding
    ''' 0x27, 0xFF, 0, 0 and 0x05 gives 351, which shows as "15F".
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim a, b, c, d, f, g, h, i, j As Byte
        a = Convert.ToByte("10", 16)
        b = Convert.ToByte("12", 16) 'byte alto uni tarjeta
        c = Convert.ToByte("10", 16) 'byte bajo uni tarjeta
        d = Convert.ToByte("01", 16) 'byte alto tmp rele
        f = Convert.ToByte("01", 16) 'byte bajo tmp rele
        g = Convert.ToByte("27", 16) 'nada
        h = Convert.ToByte("FF", 16) 'nada
        i = Convert.ToByte("00", 16) 'nada
        j = Convert.ToByte("00", 16) 'nada
        Dim cadena As String
        Dim k As Byte
        k = Convert.ToByte("05", 16) ' chk 
        ' Byte plus Byte stays a Byte in VB, so only this first partial sum, 52, has to fit in
        ' 255. The round trip through Double lets the later additions go past 255.
        cadena = CStr(a + b + c + d + f)
        cadena = CStr(CDbl(cadena) + g + h + i + j + k)
        MsgBox(Hex(cadena))
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim a_uni_temp, a_borr_lista, a_tipo_lista, a_tipo_nodo, a_nodo, a_tiempo_entr_scan, a_long_trama, a_cant_decre_saldo, a_ninguno, a_chk As Byte
        Dim cadena As String
        Dim long_hex As Integer

        ' Adds the single digits of a_1 (two), a_2 (four) and a_3 (two). Every one of those
        ' characters must be a decimal digit, or the conversion throws. For "12", "3456" and "78"
        ' the sum is 36, and a_4 becomes "4".
        Dim suma_digitos As Integer = Int(Mid(a_1.Text, 1, 1)) + Int(Mid(a_1.Text, 2, 1)) + Int(Mid(a_2.Text, 1, 1)) + Int(Mid(a_2.Text, 2, 1)) + Int(Mid(a_2.Text, 3, 1)) + Int(Mid(a_2.Text, 4, 1)) + Int(Mid(a_3.Text, 1, 1)) + Int(Mid(a_3.Text, 2, 1))
        a_4.Text = digi_contr(CStr(suma_digitos))
        ' a_5 holds two hex bytes and a_6 holds six, read two characters at a time. Any pair that
        ' is not valid hex makes Convert.ToByte throw.
        a_uni_temp = Convert.ToByte(Mid(a_5.Text, 1, 2), 16) 'dos primeros numeros
        a_borr_lista = Convert.ToByte(Mid(a_5.Text, 3, 2), 16) 'dos siguientes numeros
        a_tipo_lista = Convert.ToByte(Mid(a_6.Text, 1, 2), 16)
        a_tipo_nodo = Convert.ToByte(Mid(a_6.Text, 3, 2), 16)
        a_nodo = Convert.ToByte(Mid(a_6.Text, 5, 2), 16)
        a_tiempo_entr_scan = Convert.ToByte(Mid(a_6.Text, 7, 2), 16)
        a_long_trama = Convert.ToByte(Mid(a_6.Text, 9, 2), 16)
        a_cant_decre_saldo = Convert.ToByte(Mid(a_6.Text, 11, 2), 16)
        a_ninguno = Convert.ToByte(a_7.Text, 16) 'ninguno de los datos
        a_chk = Convert.ToByte(a_8.Text, 16) ' chk 

        ' CInt widens the first operand so the running sum is an Integer and cannot overflow a
        ' Byte. Ten bytes add up to at most 2550.
        cadena = CStr(CInt(a_uni_temp) + a_borr_lista)
        cadena = CStr(CDbl(cadena) + a_tipo_lista + a_tipo_nodo + a_nodo)
        cadena = CStr(CDbl(cadena) + a_tiempo_entr_scan + a_long_trama)
        cadena = CStr(CDbl(cadena) + a_cant_decre_saldo + a_ninguno + a_chk)
        ' For a one-digit hex sum, long_hex is forced to 2. Mid then starts at 1 and yields just
        ' that digit, which the check below pads with a zero.
        long_hex = Len((Hex(cadena)))
        If long_hex = 1 Then
            long_hex = 2
            cadena = "0" & cadena
        End If

        ' Keeps the last two hex digits, which is the sum modulo 256. A sum of 351 gives "15F",
        ' long_hex 3, and Mid from 2 returns "5F".
        a_9.Text = Mid(Hex(cadena), long_hex - 1, 2)

        If Len(a_9.Text) = 1 Then
            a_9.Text = "0" & a_9.Text
        End If

        ' The record is the plain concatenation of all nine boxes. It is written with key index 0.
        txtWriteBlock.Text = a_1.Text & a_2.Text & a_3.Text & a_4.Text & a_5.Text & a_6.Text & a_7.Text & a_8.Text & a_9.Text
        cSelKeyNum01.SelectedIndex = 0
        chkWriteBlock.Checked = True

        ' Keeps a_5 and a_6 in user settings so they come back next session. Button12 also reuses
        ' a_6.
        My.Settings.Cod_inst_KRD = a_5.Text
        My.Settings.Key_MifareKRD = a_6.Text
        My.Settings.Save()
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim c_uni_temp, c_borr_lista, c_tipo_lista, c_tipo_nodo, c_nodo, c_tiempo_entr_scan, c_long_trama, c_cant_decre_saldo, c_chk, c_chk_2 As Byte
        Dim cadena As String
        Dim long_hex As Integer

        Dim suma_digitos As Integer = Int(Mid(c_1.Text, 1, 1)) + Int(Mid(c_1.Text, 2, 1)) + Int(Mid(c_2.Text, 1, 1)) + Int(Mid(c_2.Text, 2, 1)) + Int(Mid(c_2.Text, 3, 1)) + Int(Mid(c_2.Text, 4, 1)) + Int(Mid(c_3.Text, 1, 1)) + Int(Mid(c_3.Text, 2, 1))

        c_4.Text = digi_contr(CStr(suma_digitos))

        ' Each byte spans two boxes. The one-character box gives the high hex digit and the first
        ' character of the next box gives the low one, and the next box's remaining two characters
        ' form a full byte. With c_5 "1" and c_6 "2A3", this gives 0x12 and 0xA3. A c_5 longer
        ' than one hex character gives a value over 255, and the conversion throws.
        c_uni_temp = Convert.ToByte(c_5.Text & Mid(c_6.Text, 1, 1), 16) ' 3 primeros numeros
        c_borr_lista = Convert.ToByte(Mid(c_6.Text, 2, 2), 16)  ' 2 siguientes
        c_tipo_lista = Convert.ToByte(c_7.Text & Mid(c_8.Text, 1, 1), 16)
        c_tipo_nodo = Convert.ToByte(Mid(c_8.Text, 2, 2), 16)
        c_nodo = Convert.ToByte(c_9.Text & Mid(c_10.Text, 1, 1), 16)
        c_tiempo_entr_scan = Convert.ToByte(Mid(c_10.Text, 2, 2), 16)
        c_long_trama = Convert.ToByte(Mid(c_11.Text, 1, 2), 16)
        c_cant_decre_saldo = Convert.ToByte(Mid(c_12.Text, 1, 2), 16)
        c_chk = Convert.ToByte(Mid(c_13.Text, 1, 2), 16)
        c_chk_2 = Convert.ToByte(Mid(c_13.Text, 3, 2), 16)

        cadena = CStr(CInt(c_uni_temp) + c_borr_lista)
        cadena = CStr(CDbl(cadena) + c_tipo_lista + c_tipo_nodo + c_nodo)
        cadena = CStr(CDbl(cadena) + c_tiempo_entr_scan + c_long_trama)
        cadena = CStr(CDbl(cadena) + c_cant_decre_saldo + c_chk + c_chk_2)
        long_hex = Len((Hex(cadena)))
        ' Pads and keeps the low byte: 351 becomes "015F" and then "5F", and 5 becomes "05".
        c_14.Text = Strings.Right("0" & Hex(cadena), 2)

        txtWriteBlock.Text = c_1.Text & c_2.Text & c_3.Text & c_4.Text & c_5.Text & c_6.Text & c_7.Text & c_8.Text & c_9.Text & c_10.Text & c_11.Text & c_12.Text & c_13.Text & c_14.Text
        cSelKeyNum01.SelectedIndex = 0
        chkWriteBlock.Checked = True

        ' Persists the field texts so they load again next session.
        My.Settings.krd_uni_temp = c_5.Text
        My.Settings.krd_temp_rele = c_6.Text
        My.Settings.krd_borr_lista = c_7.Text
        My.Settings.krd_tipo_lista = c_8.Text
        My.Settings.krd_tipo_nodo = c_9.Text
        My.Settings.krd_nodo = c_10.Text
        My.Settings.krd_tiempo_entr_Scan = c_11.Text
        My.Settings.krd_long_trama = c_12.Text
        My.Settings.krd_cant_decre_Saldo = c_13.Text
        My.Settings.Save()

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Unlike Button4, this sums three digits of u_3, nine digits in all.
        Dim suma_digitos As Integer = Int(Mid(u_1.Text, 1, 1)) + Int(Mid(u_1.Text, 2, 1)) + Int(Mid(U_2.Text, 1, 1)) + Int(Mid(U_2.Text, 2, 1)) + Int(Mid(U_2.Text, 3, 1)) + Int(Mid(U_2.Text, 4, 1)) + Int(Mid(u_3.Text, 1, 1)) + Int(Mid(u_3.Text, 2, 1)) + Int(Mid(u_3.Text, 3, 1))

        u_4.Text = digi_contr(CStr(suma_digitos))

        txtWriteBlock.Text = u_1.Text & U_2.Text & u_3.Text & u_4.Text & u_5.Text
        cSelKeyNum01.SelectedIndex = 0
        chkWriteBlock.Checked = True
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Same as Button5, but with r_2 in place of U_2 and only two digits of u_3. The result
        ' goes into the same u_4 box, so the last handler clicked decides its value.
        Dim suma_digitos As Integer = Int(Mid(u_1.Text, 1, 1)) + Int(Mid(u_1.Text, 2, 1)) + Int(Mid(r_2.Text, 1, 1)) + Int(Mid(r_2.Text, 2, 1)) + Int(Mid(r_2.Text, 3, 1)) + Int(Mid(r_2.Text, 4, 1)) + Int(Mid(u_3.Text, 1, 1)) + Int(Mid(u_3.Text, 2, 1))

        u_4.Text = digi_contr(CStr(suma_digitos))

        txtWriteBlock.Text = u_1.Text & r_2.Text & u_3.Text & u_4.Text & u_5.Text
        cSelKeyNum01.SelectedIndex = 0
        chkWriteBlock.Checked = True
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            listInfo.Visible = True

        Else
            listInfo.Visible = False

        End If

    End Sub

    Private Sub txtWriteBlock_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWriteBlock.TextChanged

    End Sub

    ''' <summary>
    ''' Sets up a read of block index 1 with write and backup off. It raises con_Saldo and starts
    ''' Timer1, which waits for saldo to be filled.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        chkWriteBlock.Checked = False
        chkBackup.Checked = False
        chkReadBlock01.Checked = True
        cSelRBlock01.SelectedIndex = 1
        cSelWBlock.SelectedIndex = 0
        cSelKeyNum01.SelectedIndex = 0
        con_Saldo = True
        recargando = False
        alta_saldo = False
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim parte2 As String

        ' saldo holds four bytes, least significant first. Reversing the byte pairs gives normal
        ' hex order, so "10270000" becomes "00002710", which is 10000. A top bit that is set gives
        ' a negative result. Clearing saldo means each reading is shown once.
        If (con_Saldo = True) And (saldo <> "") Then
            parte2 = Mid(saldo, 7, 2) & Mid(saldo, 5, 2) & Mid(saldo, 3, 2) & Mid(saldo, 1, 2)
            consul_saldo.Text = (Int32.Parse(parte2, System.Globalization.NumberStyles.HexNumber))
            s_a.Text = consul_saldo.Text

            saldo = ""
        End If
    End Sub

    ''' <summary>
    ''' Writes the text of n_saldo to block index 1 and reads it back.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        chkWriteBlock.Checked = True
        chkReadBlock01.Checked = True
        cSelRBlock01.SelectedIndex = 1
        cSelWBlock.SelectedIndex = 1
        txtWriteBlock.Text = n_saldo.Text
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

        ' Same check-digit scheme over nine digits. recargando is cleared here as well.
        Dim tiempo_recarg As Integer = Int(Mid(tr_1.Text, 1, 1)) + Int(Mid(tr_1.Text, 2, 1)) + Int(Mid(tr_2.Text, 1, 1)) + Int(Mid(tr_2.Text, 2, 1)) + Int(Mid(tr_2.Text, 3, 1)) + Int(Mid(tr_2.Text, 4, 1)) + Int(Mid(tr_3.Text, 1, 1)) + Int(Mid(tr_3.Text, 2, 1)) + Int(Mid(tr_3.Text, 3, 1))

        tr_4.Text = digi_contr(CStr(tiempo_recarg))

        txtWriteBlock.Text = tr_1.Text & tr_2.Text & tr_3.Text & tr_4.Text & tr_5.Text
        cSelKeyNum01.SelectedIndex = 0
        chkWriteBlock.Checked = True
        recargando = False
    End Sub

    ''' <summary>
    ''' Resets every option and flag, stops Timer1 and calls ExeClose. The form is hidden, not
    ''' closed, so the instance and its box values stay in place for the next Show.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Salir.Click
        m_bFinBucle = True
        chkWriteBlock.Checked = False
        chkReadBlock01.Checked = False
        chkBackup.Checked = False
        cSelRBlock01.SelectedIndex = 0
        cSelWBlock.SelectedIndex = 0
        con_Saldo = False
        consul_saldo.Text = ""
        n_saldo.Text = ""
        s_r.Text = ""
        Timer1.Enabled = False
        recargando = False
        alta_saldo = False
        ExeClose()
        Me.Hide()
    End Sub


    ''' <summary>
    ''' Stores the selected COM port index so the choice persists.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        My.Settings.Puerto_KRD13m = cSelCOM.SelectedIndex
        My.Settings.Save()
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Passes a card number to the altausuario form only while alta_usu is set. Clearing tarj
        ' stops it from being copied twice.
        If (alta_usu = True) And (tarj <> "") Then
            altausuario.Ntarjeta.Text = tarj
            tarj = ""
        End If
    End Sub


    ''' <summary>
    ''' Writes to block index 3 with key index 1. The six hex bytes of a_6 plus a fixed 20-character
    ''' suffix make 32 hex characters, which is 16 bytes.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        chkWriteBlock.Checked = True
        chkReadBlock01.Checked = True
        cSelRBlock01.SelectedIndex = 3
        cSelWBlock.SelectedIndex = 3
        cSelKeyNum01.SelectedIndex = 1
        txtWriteBlock.Text = a_6.Text & "FF0780FFFFFFFFFFFFFF"
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        ' Must run first, because it fills s1, which is copied into txtWriteBlock below. A backup
        ' from block index 1 to block index 2 is enabled as well.
        GetInfoSaldo()

        chkWriteBlock.Checked = True
        chkReadBlock01.Checked = True
        cSelRBlock01.SelectedIndex = 1
        cSelWBlock.SelectedIndex = 1
        cSelBOBlock.SelectedIndex = 1
        cSelBDBlock.SelectedIndex = 2
        chkBackup.Checked = True
        cSelKeyNum01.SelectedIndex = 0
        recargando = False
        alta_saldo = True
        txtWriteBlock.Text = s1.Text
    End Sub
    ''' <summary>
    ''' Builds two 32-hex-character blocks in the same layout: the amount, its bitwise complement,
    ''' the amount again, then an address byte, its complement, the byte and its complement again.
    ''' s1 uses address byte 6 and s2 uses 5. The value returned is the s2 block.
    ''' </summary>
    Private Function GetInfoSaldo()

        Dim Valor, ValorLen As Integer
        Dim ValorHex As String

        ' Val reads the leading number and stops at the first character that is not numeric, so an
        ' empty box gives 0.
        Valor = Val(txtsalval.Text)

        ValorHex = Hex(Valor)
        Do While Len(ValorHex) < 8
            ValorHex = "0" + ValorHex
        Loop
        ValorLen = Len(ValorHex)
        If ValorLen > 8 Then ValorHex = Mid(ValorHex, ValorLen - 7, 8)
        Dim Valor1 As String
        ' Reverses the byte order so the least significant byte comes first: 10000 gives
        ' "00002710" and then "10270000".
        Valor1 = Mid(ValorHex, 7, 2) + Mid(ValorHex, 5, 2) + Mid(ValorHex, 3, 2) + Mid(ValorHex, 1, 2)

        ' For a non-negative amount, the complement is negative, and Hex gives eight characters:
        ' 10000 gives "FFFFD8EF", stored as "EFD8FFFF". Padding with F keeps the sign extension
        ' for shorter strings.
        ValorHex = Hex(Not Valor)
        Do While Len(ValorHex) < 8
            ValorHex = "F" + ValorHex
        Loop
        ValorLen = Len(ValorHex)
        If ValorLen > 8 Then ValorHex = Mid(ValorHex, ValorLen - 7, 8)
        Dim Valor2 As String
        Valor2 = Mid(ValorHex, 7, 2) + Mid(ValorHex, 5, 2) + Mid(ValorHex, 3, 2) + Mid(ValorHex, 1, 2)

        Dim ByteBlock1 As String
        Dim ByteBlock2 As String

        ' 1*4+2 = 6, so the address byte is "06". Not 6 is -7, which Hex shows as "FFFFFFF9", and
        ' the trim below keeps "F9".
        Valor = (Val(1)) * 4 + 2
        ByteBlock1 = Hex(Valor)
        Do While Len(ByteBlock1) < 2
            ByteBlock1 = "0" + ByteBlock1
        Loop
        ValorLen = Len(ByteBlock1)
        If ValorLen > 2 Then ByteBlock1 = Mid(ByteBlock1, ValorLen - 1, 2)

        ByteBlock2 = Hex(Not Valor)
        Do While Len(ByteBlock2) < 2
            ByteBlock2 = "F" + ByteBlock2
        Loop
        ValorLen = Len(ByteBlock2)
        If ValorLen > 2 Then ByteBlock2 = Mid(ByteBlock2, ValorLen - 1, 2)

        GetInfoSaldo = Valor1 & Valor2 & Valor1 & ByteBlock1 & ByteBlock2 & ByteBlock1 & ByteBlock2

        s1.Text = GetInfoSaldo


        ' Same steps with 1*4+1 = 5, which gives "05" and "FA" for s2.
        Valor = (Val(1)) * 4 + 1
        ByteBlock1 = Hex(Valor)
        Do While Len(ByteBlock1) < 2
            ByteBlock1 = "0" + ByteBlock1
        Loop
        ValorLen = Len(ByteBlock1)
        If ValorLen > 2 Then ByteBlock1 = Mid(ByteBlock1, ValorLen - 1, 2)

        ByteBlock2 = Hex(Not Valor)
        Do While Len(ByteBlock2) < 2
            ByteBlock2 = "F" + ByteBlock2
        Loop
        ValorLen = Len(ByteBlock2)
        If ValorLen > 2 Then ByteBlock2 = Mid(ByteBlock2, ValorLen - 1, 2)

        GetInfoSaldo = Valor1 & Valor2 & Valor1 & ByteBlock1 & ByteBlock2 & ByteBlock1 & ByteBlock2

        s2.Text = GetInfoSaldo

        Return GetInfoSaldo
    End Function

    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        ' Copies tarj without clearing it, so id_tarj keeps showing it until Timer2 or Timer4
        ' consumes the value.
        If tarj <> "" Then id_tarj.Text = tarj
    End Sub

    Private Sub consul_saldo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles consul_saldo.KeyPress
        ' Replaces each typed character with a null character so typing does not insert text.
        ' consul_saldo is filled only by Timer1.
        e.KeyChar = Chr(0)
    End Sub

    Private Sub consul_saldo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles consul_saldo.TextChanged

    End Sub

    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        ' Same hand-off as Timer2, but to the listusu form and gated by list_usu.
        If (list_usu = True) And (tarj <> "") Then
            listusu.Ntarjeta.Text = tarj
            tarj = ""
        End If
    End Sub
End Class
