' Routes KBIOMAXctl15 input events: AnsInputFP data always goes to TrataFP15, while AnsInputUART
' data, after pending UI messages are pumped, goes to gestion_lectura_tag with terminal "15" when
' rfact_15 reads "1", otherwise to TrataFP15.
Partial Public Class form1
    Inherits System.Windows.Forms.Form

    Private Sub KBIOMAXctl15_AnsInputFP(Ins As String, Data As String) Handles KBIOMAXctl15.AnsInputFP
        TrataFP15(Ins, Data)
    End Sub
    Private Sub KBIOMAXctl15_AnsInputUART(NumUART As Byte, Ins As String, Data As String) Handles KBIOMAXctl15.AnsInputUART
        Application.DoEvents()
        If rfact_15.Text = "1" Then
            gestion_lectura_tag(z_rfid_15.Text, Data, IE_rfid_15.Text, "15")
        Else
            TrataFP15(Ins, Data)
        End If
    End Sub
End Class
