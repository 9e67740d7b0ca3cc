''' <summary>
''' Top-up of a member's balance from the member forms (cliente, codigo and saldo are set by the
''' caller). The top-up itself is form1.recargar: ticket line, ticket, new balance and receipt.
''' </summary>
Public Class recargar
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Val(Replace(cantidad.Text, ",", ".")) <= 0 Then MsgBox("Teclee el importe a recargar") : Exit Sub
        form1.recargar(codigo.Text, cliente.Text, tpv.codcam.Text, tpv.Nvend.Text, Replace(cantidad.Text, ".", ","), tpv.Ntpv.Text, tpv.Nlocal.Text)
        cantidad.Text = ""
        Me.Hide()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub
End Class
