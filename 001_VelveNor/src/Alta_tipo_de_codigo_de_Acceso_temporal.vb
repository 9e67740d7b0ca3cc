''' <summary>
''' Lets the user define a new type of temporary access code, with a description, a price, doors, a
''' limitation type, and either a calendar or a time schedule for automatic activation, depending on
''' My.Settings.Usar_calendario. The calendar code box and the calendar combo box drive each other:
''' "0000" in the code box and the "Seleccione Calendario" text in the combo both mean that no
''' calendar is chosen. Saving checks the fields in a fixed order, then calls form1 to log a
''' notification, insert the record and refresh the code type grid, and then resets the inputs.
''' </summary>
Public Class Alta_tipo_de_codigo_de_Acceso_temporal

    ''' <summary>
    ''' Hiding keeps this form instance and its field values for the next time it is shown, where
    ''' closing would dispose it.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub

    Private Sub cod_Calendario_az1_TextChanged(sender As System.Object, e As System.EventArgs) Handles cod_Calendario_az1.TextChanged

        ' Only a full four-character code other than the "0000" sentinel triggers a lookup. For
        ' example, "0042" is looked up, while "004" or "0000" puts the placeholder text back in
        ' the combo.
        If Len(cod_Calendario_az1.Text) = 4 And cod_Calendario_az1.Text <> "0000" Then

            form1.busqu_calendario_calendario_alta_tipo_codigos_az1(cod_Calendario_az1.Text)

        Else

            Calendario_az1.Text = "Seleccione Calendario"

        End If

    End Sub

    Private Sub Calendario_az1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Calendario_az1.SelectedIndexChanged
        Try
            If Calendario_az1.Text <> "Seleccione Calendario" Then

                form1.busqu_calendarios_calendario_nombre_alta_tipo_codigo_Az1(Calendario_az1.Text)

            Else
                ' Writing "0000" here fires cod_Calendario_az1_TextChanged, which sets the combo
                ' back to the placeholder, so both controls agree that no calendar is chosen.
                cod_Calendario_az1.Text = "0000"

            End If

        Catch ex As Exception
            ' A failed lookup leaves no calendar chosen, so the save check cannot pass.
            cod_Calendario_az1.Text = "0000"
            MsgBox("Error al buscar el calendario: " & ex.Message)
        End Try

    End Sub

    Private Sub tipo_limitacion_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tipo_limitacion.KeyPress

        ' Every typed key is discarded, so the limitation type can only change by picking an item
        ' from the list.
        e.KeyChar = vbNullChar

    End Sub

    Private Sub tipo_limitacion_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tipo_limitacion.SelectedIndexChanged

        ' Only the third limitation type (index 2) uses the additional value, so the field is
        ' disabled for every other choice.
        If tipo_limitacion.SelectedIndex = 2 Then

            valor_limitacion_Adicional.Enabled = True

        Else

            valor_limitacion_Adicional.Enabled = False

        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        If descripcion.Text = "" Then

            MsgBox("Introduzca Descripcion del Curso")

        Else

            If Precio.Text = "" Then

                MsgBox("Introduzca Importe del Curso")

            Else

                ' Index 0 is treated as the unselected entry, both here and for hz1 below.
                If puerta_1.SelectedIndex = 0 Then

                    MsgBox("Seleccione Puerta de Activacion Automatica")

                Else

                    ' The setting decides which activation control is required: with "1" a
                    ' calendar must be chosen, and with any other value a time schedule must be.
                    If My.Settings.Usar_calendario = "1" Then

                        If cod_Calendario_az1.Text = "0000" Then

                            MsgBox("Seleccione Calendario de Activacion Automatica")
                            Exit Sub

                        End If

                    Else

                        If hz1.SelectedIndex = "0" Then

                            MsgBox("Seleccione Horario de Activacion Automatica")
                            Exit Sub

                        End If

                    End If

                    form1.insertar_notificacion("Creado nuevo tipo de codigo de acceso temporal: " & descripcion.Text, "0")

                    form1.nuevotipo_codigo_acceso()
                    MsgBox("Guardado")
                    cod.Text = ""
                    descripcion.Text = ""
                    Precio.Text = "0"
                    valor_limitacion.Text = "1"
                    puerta_1.SelectedIndex = 0
                    puerta_2.SelectedIndex = 0
                    CheckBox1.Checked = False

                    ' Resetting the code to "0000" also fires TextChanged, which restores the
                    ' combo's placeholder text.
                    If My.Settings.Usar_calendario = "1" Then

                        cod_Calendario_az1.Text = "0000"

                    Else

                        hz1.SelectedIndex = 0

                    End If

                    form1.showgrid_tipos_codigos_De_acceso()

                End If

            End If

        End If

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Both lists are filled before the dialog opens. ShowDialog blocks until the dialog is
        ' closed.
        form1.llenar_listado_calendarios()
        form1.llenar_tramos_horarios()
        Calendario_Laboral.ShowDialog()
    End Sub

End Class
