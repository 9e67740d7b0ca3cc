Partial Public Class CrearBD

    ''' <summary>
    ''' Stores the connection data ("Principal" or "Local") and, unless only the data is to be
    ''' memorised, creates the database on that server.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If tipo.Text = "Local" Then
            My.Settings.ip_servidor_local = serv.Text
            My.Settings.pass_Servidor_local = pass.Text
            My.Settings.n_bd2 = Nbd.Text
        Else
            My.Settings.servidor = serv.Text
            My.Settings.password = pass.Text
            My.Settings.n_bd = Nbd.Text
            form1.server.Text = serv.Text
            form1.password.Text = pass.Text
        End If
        My.Settings.Save()
        If CheckBox1.Checked = False Then
            Try
                Dim con As New MySql.Data.MySqlClient.MySqlConnection("server=" & serv.Text & ";port=" & port.Text & ";uid=" & usuario.Text & ";password=" & pass.Text)
                con.Open()
                Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("CREATE DATABASE IF NOT EXISTS `" & Nbd.Text & "`", con)
                cmd.ExecuteNonQuery()
                con.Close()
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End If
        Me.Hide()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        datcon.ShowDialog()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Hide()
    End Sub

    ' Los datos de conexion "Principal" parten de los actuales (termi_configuracion rellena los de "Local").
    Private Sub CrearBD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If tipo.Text = "Principal" And form1.server.Text <> "" Then
            serv.Text = form1.server.Text
            pass.Text = form1.password.Text
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked Then
            Button1.Text = "Memorizar datos de conexión"
        Else
            Button1.Text = "Crear Base de Datos y Memorizar datos de conexión"
        End If
    End Sub

End Class
