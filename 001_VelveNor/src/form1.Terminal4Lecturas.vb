' Handles input events from terminal control 4, sending UART answers to RFID tag handling or to
' TrataFP4, which FP events also reach directly.
Imports System.Web.HttpUtility

Partial Public Class form1
    Inherits System.Windows.Forms.Form


    Private Sub KBIOMAXctl4_AnsInputUART(ByVal NumUART As Byte, ByVal Ins As String, ByVal Data As String) Handles KBIOMAXctl4.AnsInputUART
        ' The indicator stays green while the event is processed and turns white at the end;
        ' Refresh repaints it before the work below.
        act_T4.BackColor = Color.Green
        N_e_T4.Text = Int(N_e_T4.Text) + 1
        Me.Refresh()

        ' When rfact_4 is "1", Data is a tag read: a relay is activated, then only the first 21
        ' characters go to the file, or all of Data goes to gestion_lectura_tag.
        If rfact_4.Text = "1" Then
            Dim Rel As Byte
            Rel = KBIOMAXctl4.ActivateRelay(Val(tipo_term.n_r_rfid_4.SelectedIndex), Val(tipo_term.s_r_rfid_4.Text) * 10)
            If My.Settings.Modo_Archivo_RFID = "1" Then
                Escribir_Archivo_tag(z_rfid_4.Text & Mid(Data, 1, 21) & IE_rfid_4.Text & "4")
            Else
                gestion_lectura_tag(z_rfid_4.Text, Data, IE_rfid_4.Text, "4")
            End If
        Else
            TrataFP4(Ins, Data)
        End If

        act_T4.BackColor = Color.White

    End Sub


    Private Sub KBIOMAXctl4_AnsInputFP(ByVal Ins As String, ByVal Data As String) Handles KBIOMAXctl4.AnsInputFP
        TrataFP4(Ins, Data)
    End Sub

End Class
