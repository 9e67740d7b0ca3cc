Partial Public Class dise_tarj2
    Inherits System.Windows.Forms.Form

    ' Constantes usadas para modificar el estilo de un control.
    'Private Const GWL_STYLE = (-16)   ' repeat of dise_tarj2.vb
    'Private Const WS_THICKFRAME = &H40000   ' repeat of dise_tarj2.vb

    Private Sub Panel1_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs)

    End Sub
    Private Sub Panel1_Resize(sender As System.Object, e As System.EventArgs)

    End Sub

    ' Si el usuario cierra la ventana, preguntamos si es necesario guardar las nuevas coordenadas
    Private Sub dise_tarj2_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Select Case MessageBox.Show("¿Desea guardar los cambios en la posicion de los campos?", "GarriNo PRO 2 ", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Case Windows.Forms.DialogResult.Yes
                guardar_Cambios()
                Me.Hide()

            Case Windows.Forms.DialogResult.No
                Me.Hide()

            Case Windows.Forms.DialogResult.Cancel
                e.Cancel = True

        End Select
    End Sub

    Private Sub dise_tarj2_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Recorremos los controles asociados al formulario para asignarles los eventos
        AsignarEventos(Me)
    End Sub
    Private Sub Control_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        ' Guardamos las coordenadas donde se clikó el botón
        DX = e.X
        DY = e.Y
        ' Brings the dragged field above any fields it overlaps.
        CType(sender, Control).BringToFront()
    End Sub
    ' Rutina de conmutación de estilo (borde visible / invisible).
    Private Sub CambiarEstilo(ByVal aControl As ventcontrol)
        Dim Estilo As Integer
        Try
            Estilo = GetWindowLong(aControl.Handle.ToInt32, GWL_STYLE)
            ' Toggles the resizable border. Xor only runs when the bit is set, so it only clears
            ' it.
            If (Estilo And WS_THICKFRAME) = WS_THICKFRAME Then
                Estilo = Estilo Xor WS_THICKFRAME
            Else
                Estilo = Estilo Or WS_THICKFRAME
            End If
            SetWindowLong(aControl.Handle.ToInt32, GWL_STYLE, Estilo)
            ' A changed window style only shows once the frame is recalculated. The flags keep
            ' position, size and Z-order, and force that redraw.
            SetWindowPos(aControl.Handle.ToInt32, Me.Handle.ToInt32, 0, 0, 0, 0, &H2 Or &H1 Or &H4 Or &H20)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Control_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        ' Los campos se mueven como un todo,
        ' si el botón está presionado y el puntero se ha movido a una nueva posición
        ' volvemos a pintar el campo en su nuevo sitio

        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' e.X is relative to the field itself, so shifting Left by (e.X - DX) keeps the grab
            ' point under the cursor. With DX=10 and e.X=25, Left grows by 15.
            CType(sender, Control).Left = e.X + CType(sender, Control).Left - DX
            CType(sender, Control).Top = e.Y + CType(sender, Control).Top - DY

        End If
    End Sub
End Class
