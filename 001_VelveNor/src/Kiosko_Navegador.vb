''' <summary>
''' Payment page for the kiosk. The caller has stored the operation (NOP = its id in
''' Cursos_a_pagar_por_webs or Codigos_de_Acceso_Temporales_a_pagar_por_webs, pagado '0'),
''' navigated WebBrowser1 to the payment page and enabled Timer2, which waits until the payment
''' page marks the row pagado '1'.
''' </summary>
Public Class Kiosko_Navegador

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Dim es_curso As Boolean = InStr(WebBrowser1.Url, "tipo=curso") > 0
        Dim estado As String
        If es_curso Then
            estado = form1.estado_cursos_pago_web(NOP.Text)
        Else
            estado = form1.estado_bono_pago_web(NOP.Text)
        End If
        If estado = "1" Then
            Timer2.Enabled = False
            ' A paid pass prints its code ticket.
            If Not es_curso Then Kiosko_Comprar_Codigo_Acceso_Temporal.imprimir()
            form1.insertar_notificacion("Kiosko - Pago realizado, operacion " & NOP.Text, "0")
            Kiosko_operacion_realizada.Show()
            Me.Hide()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Timer2.Enabled = False
        form1.insertar_notificacion("Kiosko - Pago cancelado, operacion " & NOP.Text, "0")
        Kiosko_operacion_cancelada.Show()
        Me.Hide()
    End Sub
End Class
