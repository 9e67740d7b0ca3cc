Imports MySql.Data.MySqlClient
''' <summary>
''' Adds stock by scanning articles' barcodes: each article adds cantidad x its cant_ingrediente to
''' the stock of its ingredient (articulos.ingrediente, the position in the ingredient list, that
''' is its id) in the store of local nlocal (stock, stock2 .. stock9).
''' </summary>
Public Class Añadir_Stock_cb
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim ing As Integer = 0, cant As Double = 0
        If form1.dbCon IsNot Nothing Then form1.dbCon.Close()
        form1.dbCon.Open()
        Dim cmd As New MySqlCommand("SELECT ingrediente, cant_ingrediente FROM articulos WHERE codigo_de_barras = @cb", form1.dbCon)
        cmd.Parameters.AddWithValue("@cb", codigo_de_barras.Text)
        Dim dr As MySqlDataReader = cmd.ExecuteReader()
        If dr.Read() Then ing = dr("ingrediente") : cant = Val(Replace(dr("cant_ingrediente"), ",", "."))
        dr.Close()
        If ing = 0 Then
            form1.dbCon.Close()
            MsgBox(Label4.Text)
            Exit Sub
        End If
        Dim col As String = "stock" & If(Val(nlocal.Text) > 1 And Val(nlocal.Text) <= 9, CStr(Val(nlocal.Text)), "")
        cmd = New MySqlCommand("UPDATE ingredientes SET " & col & " = " & col & " + @cant WHERE id = @id", form1.dbCon)
        cmd.Parameters.AddWithValue("@cant", Val(Replace(cantidad.Text, ",", ".")) * cant)
        cmd.Parameters.AddWithValue("@id", ing)
        cmd.ExecuteNonQuery()
        form1.dbCon.Close()
        codigo_de_barras.Text = ""
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        codigo_de_barras.Text = ""
        cantidad.Text = "1"
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Hide()
    End Sub
End Class
