''' <summary>
''' Form that checks the machine fields in order and stops at the first empty one with a message;
''' otherwise form1 stores the machine, logs a notification and refreshes its grid, and the fields
''' are reset.
''' </summary>
Public Class Alta_maquina

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Index 0 and no selection are rejected here, and after a save the combo is set back to 0.
        If depsec.SelectedIndex <= 0 Then
            MsgBox("Seleccione al tipo de maquina al que pertenece.")
            Exit Sub
        End If


        ' Only an exactly empty string is rejected, so whitespace passes.
        If descripcion.Text = "" Then
            MsgBox("Introduzca Descripcion de la maquina. Ejemplo: 'Bicicleta estatatica'.")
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

        My.Forms.form1.nueva_maquina()
        ' The notification text uses descripcion.Text, so the fields are cleared only after this
        ' call.
        My.Forms.form1.insertar_notificacion("Nueva Maquina añadida: " & descripcion.Text, "0")

        MsgBox("Guardado")
        cod.Text = ""
        descripcion.Text = ""
        numero_maquina.Text = ""
        ' The user limit resets to "1", not empty, so it already passes its check on the next
        ' entry.
        usuarios_limite.Text = "1"
        depsec.SelectedIndex = 0
        My.Forms.form1.showgrid_maquinas()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Hiding rather than closing keeps the form instance and its field values.
        Me.Hide()
    End Sub

    Private Sub Alta_maquina_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
