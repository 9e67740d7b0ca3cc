' Routes the third terminal's events: fingerprint input goes to TrataFP3, while serial input is
' counted and, with RFID enabled, saved to file or processed as a tag before pulsing a relay.
Imports NITGEN.SDK.NBioBSP
Imports MySql.Data.MySqlClient
Partial Public Class form1
    Inherits System.Windows.Forms.Form

#Region "KbioServer3"
    Private Sub KBIOMAXctl3_AnsInputFP(ByVal Ins As String, ByVal Data As String) Handles KBIOMAXctl3.AnsInputFP
        TrataFP3(Ins, Data)
    End Sub
    Private Sub KBIOMAXctl3_AnsInputUART(ByVal NumUART As Byte, ByVal Ins As String, ByVal Data As String) Handles KBIOMAXctl3.AnsInputUART
        act_T3.BackColor = Color.Green
        N_e_T3.Text = Int(N_e_T3.Text) + 1
        ' Repaints now so the green activity light shows while this handler blocks the UI thread.
        Me.Refresh()
        If rfact_3.Text = "1" Then
            If My.Settings.Modo_Archivo_RFID = "1" Then
                ' Only the first 21 characters of Data are kept, between the zone and entry/exit
                ' fields.
                Escribir_Archivo_tag(z_rfid_3.Text + Mid(Data, 1, 21) + IE_rfid_3.Text + "3")
            Else
                gestion_lectura_tag(z_rfid_3.Text, Data, IE_rfid_3.Text, "3")
            End If
            ' The duration text is scaled by ten, so "1.5" sends 15.
            Dim resultado1 As Byte = Me.KBIOMAXctl3.ActivateRelay(CByte(Val(tipo_term.n_r_rfid_3.SelectedIndex)), CByte(Val(tipo_term.s_r_rfid_3.Text) * 10))
        Else
            TrataFP3(Ins, Data)
        End If
        act_T3.BackColor = Color.White

    End Sub
    Private Sub KBIOMAXctl3_AnsWriteDisplay() Handles KBIOMAXctl3.AnsWriteDisplay
    End Sub

#End Region

End Class
