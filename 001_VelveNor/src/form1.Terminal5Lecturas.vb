' Routes terminal 5 reader events: fingerprint input goes straight to TrataFP5, while UART input
' flashes the activity indicator, bumps a counter and, when rfact_5 is "1", records the tag and
' pulses a relay.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports KNet
Imports System.Runtime.CompilerServices

Partial Public Class form1
    Inherits System.Windows.Forms.Form

#Region "term_5 "

    Private Sub KBIOMAXctl5_AnsInputFP(ByVal Ins As String, ByVal Data As String) Handles KBIOMAXctl5.AnsInputFP
        TrataFP5(Ins, Data)
    End Sub

    Private Sub KBIOMAXctl5_AnsInputUART(ByVal NumUART As Byte, ByVal Ins As String, ByVal Data As String) Handles KBIOMAXctl5.AnsInputUART
        act_T5.BackColor = Color.Green : N_e_T5.Text = Int(N_e_T5.Text) + 1 : MyBase.Refresh()
        Select Case rfact_5.Text
            Case "1" '0 uart 1 wegand
                If My.Settings.Modo_Archivo_RFID = "1" Then
                    ' Record is zone, first 21 data characters, IE text and terminal number 5.
                    Escribir_Archivo_tag(z_rfid_5.Text & Mid(Data, 1, 21) & IE_rfid_5.Text & "5")
                Else
                    gestion_lectura_tag(z_rfid_5.Text, Data, IE_rfid_5.Text, "5")
                End If
                Dim resA As Byte
                ' Relay duration is the s_r_rfid_5 value times ten, so 3 gives 30.
                resA = KBIOMAXctl5.ActivateRelay(Val(tipo_term.n_r_rfid_5.SelectedIndex), Val(tipo_term.s_r_rfid_5.Text) * 10)

            Case Else : TrataFP5(Ins, Data)
        End Select
        act_T5.BackColor = Color.White
    End Sub

#End Region

End Class
