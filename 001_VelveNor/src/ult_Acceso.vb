' Shows a movable window with a five-row history of the latest access records, an occupancy alarm
' and two employee counts. reubicacion_De_Datos copies the pending record from the usu_e, datos_e,
' fecha_E, tipo_e, t_e and foto_e controls into row 1 and shifts older rows down. A Timer2 tick or
' a click on Panel10 starts that push. The load handler and Timer2 compare the count returned by
' form1.numero_empleadosdentro with af_max to colour Panel11 red or green, and Timer1 makes it
' blink while red. Dragging PictureBox7 moves the window, and Panel6 or PictureBox6 hides it.
Imports System.Data.OleDb


Public Class ult_Acceso

    ''' <summary>
    ''' Pointer position inside PictureBox7 when a drag starts. MouseMove subtracts it to find how
    ''' far the pointer has travelled since then.
    ''' </summary>
    Private x, y As Integer
    ''' <summary>
    ''' True only between a left-button press and its release on PictureBox7. MouseMove moves the
    ''' form only while this is set.
    ''' </summary>
    Private mover As Boolean
    Private modo As Boolean


    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub


    Private Sub Panel6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel6.Click
        ' Hide keeps the form instance, so the history rows and counters are still filled when the
        ' window is shown again.
        TopMost = False
        Me.Hide()
    End Sub

    Private Sub Panel6_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel6.Paint

    End Sub

    Private Sub PictureBox6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        TopMost = False
        Me.Hide()
    End Sub

    Private Sub PictureBox7_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox7.MouseDown
        ' Only the left button starts a drag, so other buttons leave mover False and the window
        ' stays still.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            mover = True
            x = e.X
            y = e.Y
            Me.Cursor = Cursors.NoMove2D
        End If
    End Sub

    Private Sub PictureBox7_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox7.MouseMove
        If mover Then
            ' e.X and e.Y are relative to PictureBox7, which moves with the form. Each move
            ' therefore shifts the window by the pointer's offset from the grab point. For
            ' example, grabbing at (10,5) and moving to (14,8) moves the form 4 right and 3 down.
            Me.Location = New Point(Me.Left + e.X - x, Me.Top + e.Y - y)
        End If
    End Sub

    Private Sub PictureBox7_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox7.MouseUp
        mover = False
        Me.Cursor = Cursors.Default
    End Sub


    '========================================================================================  
    'PROCEDIMIENTO PARA DETERMINAR EN COLORES VERDE Y ROJO EL COLOR DE ALARMA DE AFORO       
    '========================================================================================  
    Private Sub ult_Acceso_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The occupancy count is refreshed before the comparison below, so the colour matches the
        ' number on screen.
        af_act.Text = form1.numero_empleadosdentro()

        ' Red needs all three conditions: the count has reached af_max, af_max is not "0" (so zero
        ' means no limit), and the setting act_antipassback is "1". VB's And does not
        ' short-circuit, so both texts go through Int even when af_max is "0".
        If Int(af_act.Text) >= Int(af_max.Text) And af_max.Text <> "0" And My.Settings.act_antipassback = "1" Then
            Panel11.BackColor = Color.Red
            Timer1.Enabled = True
        Else
            Panel11.BackColor = Color.Green
            Timer1.Enabled = False
            ' Panel11 is made visible again in case Timer1 had hidden it partway through a blink.
            Panel11.Visible = True
        End If
        e_t.Text = form1.numero_empleadostrabajando()
        e_i.Text = form1.numero_empleadosincidencia()

    End Sub


    '========================================================================================  
    'PROCEDIMIENTO PARA REUBICAR CADA DATO Y FOTO DE LOS ULTIMOS 5 INGRESOS REGISTRADOS      
    '========================================================================================  
    Sub reubicacion_De_Datos()
        ' With the setting mostrar_ult_reg other than "1", the history rows are not changed, even
        ' though the pending record is there.
        If My.Settings.mostrar_ult_reg <> "1" Then
            Exit Sub
        End If

        Me.Refresh()
        ' "Sin Datos" marks an empty row, and the first empty row decides how many rows shift. For
        ' example, with rows 1 and 2 filled, the USU3 branch runs: row 2 goes to 3, row 1 to 2,
        ' and the new record to 1.
        If USU1.Text = "Sin Datos" Then
            USU1.Text = usu_e.Text
            USU1.Refresh()
            DATOS1.Text = datos_e.Text
            DATOS1.Refresh()
            FECHA1.Text = fecha_E.Text
            TIPO1.Text = tipo_e.Text
            T1.Text = t_e.Text
            FOTO1.Image = foto_e.Image
            Panel1.Visible = True
        ElseIf USU2.Text = "Sin Datos" Then
            ' Rows are copied from the bottom up, so each row is read before it is overwritten.
            USU2.Text = USU1.Text
            DATOS2.Text = DATOS1.Text
            FECHA2.Text = FECHA1.Text
            TIPO2.Text = TIPO1.Text
            T2.Text = T1.Text
            FOTO2.Image = FOTO1.Image

            'DATOS
            USU1.Text = usu_e.Text
            DATOS1.Text = datos_e.Text
            FECHA1.Text = fecha_E.Text
            TIPO1.Text = tipo_e.Text
            T1.Text = t_e.Text
            FOTO1.Image = foto_e.Image

            ' Each branch makes visible the panel of the row that has just been filled for the
            ' first time.
            Panel2.Visible = True
            Panel2.Refresh()
        ElseIf USU3.Text = "Sin Datos" Then
            USU3.Text = USU2.Text
            DATOS3.Text = DATOS2.Text
            FECHA3.Text = FECHA2.Text
            TIPO3.Text = TIPO2.Text
            T3.Text = T2.Text
            FOTO3.Image = FOTO2.Image


            USU2.Text = USU1.Text
            DATOS2.Text = DATOS1.Text
            FECHA2.Text = FECHA1.Text
            TIPO2.Text = TIPO1.Text
            T2.Text = T1.Text
            FOTO2.Image = FOTO1.Image

            'DATOS
            USU1.Text = usu_e.Text
            DATOS1.Text = datos_e.Text
            FECHA1.Text = fecha_E.Text
            TIPO1.Text = tipo_e.Text
            T1.Text = t_e.Text
            FOTO1.Image = foto_e.Image
            Panel3.Visible = True
        ElseIf USU4.Text = "Sin Datos" Then
            USU4.Text = USU3.Text
            DATOS4.Text = DATOS3.Text
            FECHA4.Text = FECHA3.Text
            TIPO4.Text = TIPO3.Text
            T4.Text = T3.Text
            FOTO4.Image = FOTO3.Image


            USU3.Text = USU2.Text
            DATOS3.Text = DATOS2.Text
            FECHA3.Text = FECHA2.Text
            TIPO3.Text = TIPO2.Text
            T3.Text = T2.Text
            FOTO3.Image = FOTO2.Image


            USU2.Text = USU1.Text
            DATOS2.Text = DATOS1.Text
            FECHA2.Text = FECHA1.Text
            TIPO2.Text = TIPO1.Text
            T2.Text = T1.Text
            FOTO2.Image = FOTO1.Image


            'DATOS
            USU1.Text = usu_e.Text
            DATOS1.Text = datos_e.Text
            FECHA1.Text = fecha_E.Text
            TIPO1.Text = tipo_e.Text
            T1.Text = t_e.Text
            FOTO1.Image = foto_e.Image

            Panel4.Visible = True
        Else
            ' All five rows are full here, so row 5's old contents are dropped and every row moves
            ' down one place.
            USU5.Text = USU4.Text
            DATOS5.Text = DATOS4.Text
            FECHA5.Text = FECHA4.Text
            TIPO5.Text = TIPO4.Text
            T5.Text = T4.Text
            FOTO5.Image = FOTO4.Image


            USU4.Text = USU3.Text
            DATOS4.Text = DATOS3.Text
            FECHA4.Text = FECHA3.Text
            TIPO4.Text = TIPO3.Text
            T4.Text = T3.Text
            FOTO4.Image = FOTO3.Image


            USU3.Text = USU2.Text
            DATOS3.Text = DATOS2.Text
            FECHA3.Text = FECHA2.Text
            TIPO3.Text = TIPO2.Text
            T3.Text = T2.Text
            FOTO3.Image = FOTO2.Image


            USU2.Text = USU1.Text
            DATOS2.Text = DATOS1.Text
            FECHA2.Text = FECHA1.Text
            TIPO2.Text = TIPO1.Text
            T2.Text = T1.Text
            FOTO2.Image = FOTO1.Image


            'DATOS
            USU1.Text = usu_e.Text
            DATOS1.Text = datos_e.Text
            FECHA1.Text = fecha_E.Text
            TIPO1.Text = tipo_e.Text
            T1.Text = t_e.Text
            FOTO1.Image = foto_e.Image

            Panel5.Visible = True
        End If

        Me.Refresh()
    End Sub

    Private Sub af_max_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles af_max.Click
    End Sub

    Private Sub PictureBox7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click

    End Sub


    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Each tick toggles visibility, which makes the panel blink. The beep sounds only when the
        ' panel reappears, so once every two ticks.
        If Panel11.Visible = True Then
            Panel11.Visible = False
        Else
            Panel11.Visible = True
            Beep()
        End If

    End Sub

    Private Sub Panel10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel10.Click
        ' Clicking Panel10 pushes the pending record the same way a Timer2 tick does.
        reubicacion_De_Datos()
    End Sub

    Private Sub Panel10_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel10.Paint

    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        reubicacion_De_Datos()

        ' This first check uses the af_act value from before the refresh. The check after the
        ' refresh then sets the final colour and Timer1 state.
        If Int(af_act.Text) >= Int(af_max.Text) And af_max.Text <> "0" And My.Settings.act_antipassback = "1" Then
            Panel11.BackColor = Color.Red
            Timer1.Enabled = True
        Else
            Panel11.BackColor = Color.Green
            Timer1.Enabled = False
            Panel11.Visible = True
        End If
        ' Refreshes the occupancy count after the new record has been placed in the history.
        af_act.Text = form1.numero_empleadosdentro()

        If Int(af_act.Text) >= Int(af_max.Text) And af_max.Text <> "0" And My.Settings.act_antipassback = "1" Then
            Panel11.BackColor = Color.Red
            Timer1.Enabled = True
        Else
            Panel11.BackColor = Color.Green
            Timer1.Enabled = False
            Panel11.Visible = True
        End If
        e_t.Text = form1.numero_empleadostrabajando()
        e_i.Text = form1.numero_empleadosincidencia()
        ' Timer2 turns itself off, so each time it is enabled it processes one record and then
        ' stops.
        Timer2.Enabled = False
    End Sub


    Private Sub usu_e_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles usu_e.Click

    End Sub

    Private Sub usu_e_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles usu_e.TextChanged

    End Sub
End Class
