' Stand-in for the web browser that shows the outside payment page (payment gateway) in the
' kiosk (Kiosko_Navegador.WebBrowser1). It opens nothing on the network: Navigate only keeps the
' address. The page never pays, so every operation stays unpaid (pagado '0') unless a test
' itself marks the row pagado '1' in Cursos_a_pagar_por_webs or
' Codigos_de_Acceso_Temporales_a_pagar_por_webs, as the real payment page would.
Public Class NavegadorPasarela
    Inherits System.Windows.Forms.Panel

    Public Url As String = ""

    Public Sub Navigate(ByVal direccion As String)
        Url = direccion
        Me.Text = direccion
    End Sub
End Class
