Imports MySql.Data.MySqlClient
''' <summary>
''' Manager authorisation: comprobar_encargado shows this window and, once a staff member
''' (camareros) is identified by card or by user and password, writes "E" into the caller's box if
''' that member is a manager (encargado = 1) and "N" otherwise or on cancel.
''' </summary>
Public Class IDentificacion_encargado
    Private resultado As TextBox

    Public Sub comprobar_encargado(ByVal ident As TextBox, ByVal formulario As Form, ByVal modo As Integer)
        resultado = ident
        usuario.Text = ""
        password.Text = ""
        Me.Show()
        Me.TopMost = True
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim encargado As String = ""
        If form1.dbCon IsNot Nothing Then form1.dbCon.Close()
        form1.dbCon.Open()
        Dim cmd As New MySqlCommand("SELECT encargado FROM camareros where (N_Tarjeta = @usuario and @usuario <> '') or (usuario = @usuario and password = @password)", form1.dbCon)
        cmd.Parameters.AddWithValue("@usuario", usuario.Text)
        cmd.Parameters.AddWithValue("@password", password.Text)
        Dim r As MySqlDataReader = cmd.ExecuteReader()
        While r.Read()
            encargado = r("encargado").ToString
        End While
        r.Close()
        form1.dbCon.Close()
        Me.Hide()
        If encargado = "1" Then resultado.Text = "E" Else resultado.Text = "N"
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Hide()
        If resultado IsNot Nothing Then resultado.Text = "N"
    End Sub
End Class
