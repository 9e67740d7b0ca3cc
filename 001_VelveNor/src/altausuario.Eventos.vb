Partial Public Class altausuario

    ' Los datos los carga quien abre el formulario (usuarios.Añadir / Button1).
    Private Sub altausuario_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    ' Al cerrar se libera el lector de tarjetas, como en listusu.
    Private Sub altausuario_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Tarjetas_KRD13M.alta_usu = False
        Tarjetas_KRD13M.ExeClose()
    End Sub

    ' Al abrirse, la lista de secciones es la del departamento escogido, como al cambiarlo.
    Private Sub altausuario_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Visible And departamentoALTA.SelectedIndex > 0 Then form1.llenarseccionesalta2()
    End Sub

    ' Cancelar: sale sin guardar.
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    ' Toma la huella en el lector USB: se guarda con el alta (HUELLA_FIR) y entra en la base de
    ' huellas con el codigo del nuevo usuario, como en listusu (Button3).
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        HUELLA_FIR = NSDK_GetUserFIR()
        If HUELLA_FIR <> "" Then NSDK_AddFIR(HUELLA_FIR, Int(codalta.Text))
        form1.ActInfoDB()
    End Sub

End Class
