' Drives terminal 6 on the form: it opens the totals and manual-entry dialogs, and handles each
' device input by either firing a relay and recording an RFID tag or passing it to TrataFP6.
Partial Public Class form1
    Inherits System.Windows.Forms.Form

    Public Sub fich_tot_sec()
        fichtotal.ShowDialog()
    End Sub
    Public Sub fich_tot_inc_c()
        inctotsl.ShowDialog()
    End Sub
    Public Sub fichajes_man_C()
        ' Both lists are filled before the modal dialog opens.
        llenarusuarios()
        llenarincidencias()
        fich_man.ShowDialog()
    End Sub
    Private Sub KBIOMAXctl6_AnsInputFP(ByVal Ins As String, ByVal Data As String) Handles KBIOMAXctl6.AnsInputFP
        TrataFP6(Ins, Data)
    End Sub
    Private Sub KBIOMAXctl6_AnsInputUART(ByVal NumUART As Byte, ByVal Ins As String, ByVal Data As String) Handles KBIOMAXctl6.AnsInputUART
        act_T6.BackColor = Color.Green
        ' The count is parsed from the label's own text.
        N_e_T6.Text = Int(N_e_T6.Text) + 1
        Refresh()
        Dim tipo_lector_rfid As Byte
        If rfact_6.Text = "1" Then
            ' The duration text is scaled by ten, so "3" gives 30.
            tipo_lector_rfid = KBIOMAXctl6.ActivateRelay(Val(tipo_term.n_r_rfid_6.SelectedIndex), Val(tipo_term.s_r_rfid_6.Text) * 10)
            If My.Settings.Modo_Archivo_RFID = "1" Then
                ' The record is z_rfid_6, then the first 21 characters of Data, then IE_rfid_6,
                ' then "6".
                Escribir_Archivo_tag(z_rfid_6.Text + Mid(Data, 1, 21) + IE_rfid_6.Text + "6")
            Else
                gestion_lectura_tag(z_rfid_6.Text, Data, IE_rfid_6.Text, "6")
            End If
        Else
            TrataFP6(Ins, Data)
        End If
        ' Green marks the handling span.
        act_T6.BackColor = Color.White
    End Sub
End Class
