Imports MySql.Data.MySqlClient

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ' Como llenarnumhorarios_tipos_codigos_accesp_temporal: el tipo guarda la posicion del horario
    ' en hz1, que llenar_precio_tipo_codigo vuelve a elegir en Crear_codigos_de_acceso_temporal.
    ' Tambien el hz1 del quiosco (insertar_codigo_acceso_para_web guarda su posicion), que se pasa en hz1.
    Sub llenarnumhorarios_crear_codigos_accesp_temporal(Optional ByVal hz1 As ComboBox = Nothing)
        If hz1 Is Nothing Then hz1 = Crear_codigos_de_acceso_temporal.hz1
        hz1.Items.Clear()
        hz1.Items.Add("Escoja Horario")
        If dbCon IsNot Nothing Then dbCon.Close()
        dbCon.Open()
        Dim sdr As IDataReader = New MySqlCommand("SELECT * FROM horarios", dbCon).ExecuteReader()
        While sdr.Read()
            hz1.Items.Add(sdr("id") & " (" & sdr("alias") & ")")
        End While
        dbCon.Close()
    End Sub

End Class
