Imports MySql.Data.MySqlClient

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ' Como llenarnumhorarios_tipos_codigos_accesp_temporal: el tipo guarda la posicion del horario
    ' en hz1, que llenar_precio_tipo_codigo vuelve a elegir en Crear_codigos_de_acceso_temporal.
    Sub llenarnumhorarios_crear_codigos_accesp_temporal()
        With Crear_codigos_de_acceso_temporal
            .hz1.Items.Clear()
            .hz1.Items.Add("Escoja Horario")
            If dbCon IsNot Nothing Then dbCon.Close()
            dbCon.Open()
            Dim sdr As IDataReader = New MySqlCommand("SELECT * FROM horarios", dbCon).ExecuteReader()
            While sdr.Read()
                .hz1.Items.Add(sdr("id") & " (" & sdr("alias") & ")")
            End While
            dbCon.Close()
        End With
    End Sub

    ' Lo mismo en el quiosco: insertar_codigo_acceso_para_web guarda la posicion de su hz1.
    Sub llenarnumhorarios_kiosko_codigos_accesp_temporal()
        llenar_lista(Kiosko_Comprar_Codigo_Acceso_Temporal.hz1, "Escoja Horario", "SELECT * FROM horarios", "alias")
    End Sub

End Class
