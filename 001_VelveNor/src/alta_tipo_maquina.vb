Imports MySql.Data.MySqlClient

''' <summary>
''' New machine type: description and minutes each booking lasts (tipos_de_maquinas).
''' </summary>
Public Class alta_tipo_maquina

    Private Sub alta_tipo_maquina_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The code the new type will get.
        If form1.dbCon IsNot Nothing Then form1.dbCon.Close()
        form1.dbCon.Open()
        Dim cmd As New MySqlCommand("SELECT IFNULL(MAX(id),0) + 1 FROM tipos_de_maquinas", form1.dbCon)
        cod.Text = cmd.ExecuteScalar().ToString
        form1.dbCon.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If descripcion.Text = "" Then MsgBox("Introduzca Descripcion del tipo de maquina.") : Exit Sub
        If Not IsNumeric(minutos.Text) Then MsgBox("Introduzca los minutos que dura cada reserva.") : Exit Sub
        If form1.dbCon IsNot Nothing Then form1.dbCon.Close()
        form1.dbCon.Open()
        Dim cmd As New MySqlCommand("INSERT INTO tipos_de_maquinas (id,descripcion,minutos_duracion_reserva) values(@id,@descripcion,@minutos)", form1.dbCon)
        cmd.Parameters.AddWithValue("@id", cod.Text)
        cmd.Parameters.AddWithValue("@descripcion", descripcion.Text)
        cmd.Parameters.AddWithValue("@minutos", minutos.Text)
        cmd.ExecuteNonQuery()
        form1.dbCon.Close()
        form1.insertar_notificacion("Nuevo tipo de maquina: " & descripcion.Text, "0")
        MsgBox("Guardado")
        descripcion.Text = ""
        form1.showgrid_tipos_maquinas()
        Me.Hide()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub
End Class
