Partial Public Class altausuario

    ' Los datos los carga quien abre el formulario (usuarios.Añadir / Button1).
    Private Sub altausuario_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    ' Al cerrar se libera el lector de tarjetas, como en listusu.
    Private Sub altausuario_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Tarjetas_KRD13M.alta_usu = False
        Tarjetas_KRD13M.ExeClose()
    End Sub

End Class
