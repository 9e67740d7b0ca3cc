''' <summary>
''' Edits one machine record. A timer tick calls cargar_datos with the ID in cod. cargar_datos
''' resets the fields, reads the matching `maquinas` row through form1.dbCon3 and fills the fields
''' from it. Button1 validates the fields, then calls form1 to log a notification, save through
''' update_maquina and refresh the grid, and hides the form. Button2 only hides it.
''' </summary>
Public Class Modificar_maquina

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        cargar_datos(cod.Text)
        ' Disabling here makes each enabling of the timer load the record just once.
        Timer1.Enabled = False
    End Sub

    Public Sub cargar_datos(ByVal id_maquina As String)

        ' An empty ID returns before any field is cleared, so the form keeps what it shows.
        If id_maquina = "" Then Exit Sub
        ' id_maquina keeps its value although cod is cleared here. Fields reset first, so an unmatched
        ' ID leaves the defaults.
        cod.Text = ""
        descripcion.Text = ""
        numero_maquina.Text = ""
        usuarios_limite.Text = "1"
        depsec.SelectedIndex = 0

        If Not form1.dbCon3 Is Nothing Then
            form1.dbCon3.Close()
        End If
        form1.dbCon3.Open()

        Dim MyCommand As MySql.Data.MySqlClient.MySqlCommand
        MyCommand = New MySql.Data.MySqlClient.MySqlCommand
        MyCommand.Connection = form1.dbCon3
        MyCommand.CommandText = "SELECT * FROM `maquinas` WHERE `ID`=@id;"
        MyCommand.Parameters.AddWithValue("@id", id_maquina)
        MyCommand.CommandType = CommandType.Text
        Dim dbReader As IDataReader
        dbReader = MyCommand.ExecuteReader
        Try

        ' Each matching row overwrites the fields, so if several rows match, the last one wins.
        While dbReader.Read()


            cod.Text = dbReader("id")
            descripcion.Text = dbReader("descripcion")
            numero_maquina.Text = dbReader("N_maquina")
            usuarios_limite.Text = dbReader("usuarios")

            Try
                ' tipo_maquina is the type id, found by its "id - " item. An unknown id keeps
                ' index 0.
                depsec.SelectedIndex = Math.Max(0, depsec.FindString(dbReader("tipo_maquina") & " - "))
            Catch
            End Try

        End While

        Finally
            ' These always run, even when reading a column throws, so the shared connection is
            ' left closed for its next user.
            dbReader.Close()
            MyCommand.Dispose()
            form1.dbCon3.Close()
        End Try

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click


        ' Index 0 is the reset value that means no type is chosen.
        If depsec.SelectedIndex = 0 Then
            MsgBox("Seleccione al tipo de maquina al que pertenece.")
            Exit Sub
        End If


        If descripcion.Text = "" Then
            MsgBox("Introduzca Descripcion de la maquina. Ejemplo: 'Bicicleta estatica'.")
            Exit Sub
        End If

        If numero_maquina.Text = "" Then
            MsgBox("Introduzca el numero de la maquina. Ejemplo: '1'.")
            Exit Sub
        End If


        If usuarios_limite.Text = "" Then
            MsgBox("Introduzca Limite de usuarios que pueden usar la maquina simultaneamente.")
            Exit Sub
        End If

        form1.insertar_notificacion("Modificada maquina " & cod.Text & " " & descripcion.Text, "0")

        ' The edited values are still in the fields at this call; they are cleared only
        ' afterwards.
        form1.update_maquina()

        MsgBox("Guardado")

        cod.Text = ""
        descripcion.Text = ""
        numero_maquina.Text = ""
        usuarios_limite.Text = "1"
        depsec.SelectedIndex = 0

        form1.showgrid_maquinas()

        Me.Hide()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' Cancel hides the form without clearing it, so the old values stay until the next load.
        Me.Hide()

    End Sub
End Class
