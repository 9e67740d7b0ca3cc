Imports MySql.Data.MySqlClient

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The invoice of ticket zt: its number if the ticket has one (sacar_numero_Factura), else a new
    ''' open invoice row with the next number, which Modificar_Factura then fills and cerrar_Factura closes.
    ''' </summary>
    Public Function nueva_Factura(ByVal zt As String) As String
        Dim n As String = sacar_numero_Factura(zt)
        If n <> "" Then Return n
        n = siguiente_id("facturas", "n_factura")
        If dbCon IsNot Nothing Then dbCon.Close()
        dbCon.Open()
        Dim cmd As New MySqlCommand("INSERT INTO facturas (n_factura, ticket, estado, fecha, local, tpv, sesion) values(@n_factura, @ticket, 'Abierta', @fecha, @local, @tpv, @sesion)", dbCon)
        cmd.Parameters.AddWithValue("@n_factura", n)
        cmd.Parameters.AddWithValue("@ticket", zt)
        cmd.Parameters.AddWithValue("@fecha", Format(Now, "yyyy/MM/dd"))
        cmd.Parameters.AddWithValue("@local", tpv.Nlocal.Text)
        cmd.Parameters.AddWithValue("@tpv", tpv.Ntpv.Text)
        cmd.Parameters.AddWithValue("@sesion", tpv.Nsesion.Text)
        cmd.ExecuteNonQuery()
        dbCon.Close()
        Return n
    End Function
End Class
