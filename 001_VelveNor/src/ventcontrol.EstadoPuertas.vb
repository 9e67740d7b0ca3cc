' Keeps a control window in step with door codes that form1 holds as text in its estinipN labels:
' "0" and "1" pick the lock or unlock caption, and "2" marks the door as "Inhabilitado". Lock
' buttons write the new code back into form1 and then call form1.estado_puertas, while open
' buttons pass the door number to form1.apertura_puerta_manual unless that door's code is "2".
' Doors 1 to 4 each have a timer that counts ticks against form1's segaperN value and shows the
' open icon meanwhile. When the count is reached, the timer logs the user and time into that
' door's list box and restores the icon for the door's current code. A code typed into Codusu must
' match form1.codusu before the extra control groups can be shown or hidden, and the window
' cancels every close request it gets, so Button4 fades it and drops it from the taskbar instead.
Partial Public Class ventcontrol
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Re-reads the codes for doors 1 to 4 from form1 each time this window gains focus, so the
    ''' captions follow codes changed elsewhere since it last had focus. A code other than "0", "1"
    ''' or "2" leaves both of that door's captions as they were.
    ''' </summary>
    Private Sub ventcontrol_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Try

            Dim estinip1 As String = form1.estinip1.Text
            If estinip1 = "0" Then
                blq1.Text = "Bloquear Puerta"
                ap1.Text = "Abrir Puerta"
            ElseIf estinip1 = "1" Then
                blq1.Text = "Desbloquear Puerta"
                ap1.Text = "Abrir Puerta"
            ElseIf estinip1 = "2" Then
                ap1.Text = "Inhabilitado"
                blq1.Text = "Inhabilitado"

            End If

            Dim estinip2 As String = form1.estinip2.Text
            If estinip2 = "0" Then
                blq2.Text = "Bloquear Puerta"
                ap2.Text = "Abrir Puerta"
            ElseIf estinip2 = "1" Then
                blq2.Text = "Desbloquear Puerta"
                ap2.Text = "Abrir Puerta"
            ElseIf estinip2 = "2" Then
                blq2.Text = "Inhabilitado"
                ap2.Text = "Inhabilitado"

            End If

            Dim estinip3 As String = form1.estinip3.Text
            If estinip3 = "0" Then
                blq3.Text = "Bloquear Puerta"
                ap3.Text = "Abrir Puerta"
            ElseIf estinip3 = "1" Then
                blq3.Text = "Desbloquear Puerta"
                ap3.Text = "Abrir Puerta"
            ElseIf estinip3 = "2" Then
                blq3.Text = "Inhabilitado"
                ap3.Text = "Inhabilitado"

            End If

            Dim estinip4 As String = form1.estinip4.Text
            If estinip4 = "0" Then
                blq4.Text = "Bloquear Puerta"
                ap4.Text = "Abrir Puerta"
            ElseIf estinip4 = "1" Then
                blq4.Text = "Desbloquear Puerta"
                ap4.Text = "Abrir Puerta"
            ElseIf estinip4 = "2" Then
                blq4.Text = "Inhabilitado"
                ap4.Text = "Inhabilitado"

            End If
        Catch ex As Exception
            ' Any exception while reading form1 or setting captions is shown with its full text.
            ' Doors after the failing one keep their old captions for this activation.
            MsgBox("Excepcion controlada por Velnenix " + vbCrLf + ex.ToString)
        End Try

        ' Runs after the Try block on every activation. Unless CheckBox1 is checked, the typed
        ' user code is cleared, so it must be entered again before Button2 accepts it.
        If CheckBox1.Checked = False Then Codusu.Text = ""
    End Sub

    Private Sub ventcontrol_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Cancelling without checking the close reason keeps this window, its timers and its
        ' access lists alive. Button4 hides it instead of closing it.
        e.Cancel = True
    End Sub

    Private Sub ventcontrol_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Each tick while the counter is below the open time adds one to n and shows the open icon.
    ''' The tick where n reaches Val(segaper) logs the entry and restores the normal icon. With
    ''' segaper "5", the ticks at n = 0 to 4 show the door open, and the sixth tick logs it.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' Val reads the leading number from form1's text, so empty or non-numeric text gives 0 and
        ' the first tick goes straight to logging. With "2.5", the ticks at n = 0, 1 and 2 count
        ' and the fourth tick logs.
        If n < Val(form1.segaper.Text) Then
            puerta1n.Visible = False
            puerta1a.Visible = True
            puerta1c.Visible = False
            puerta1s.Visible = False
            ' n persists between ticks and is the only record of how long the door has been shown
            ' open.
            n = n + 1
        Else
            ' Disabling the timer first stops further ticks. Zeroing n lets the next opening start
            ' a full count.
            Timer1.Enabled = False
            n = 0
            Dim minutos As String
            Dim segundos As String
            minutos = Now.Minute
            segundos = Now.Second

            ' Minute and second become strings without padding, so minute 7 turns into "07". The
            ' hour is never padded, which gives entries such as "9:07:05".
            If Len(minutos) = 1 Then minutos = "0" + minutos
            If Len(segundos) = 1 Then segundos = "0" + segundos

            ' The entry takes usu1's text before it is overwritten with "Inactiva" below, so this
            ' call has to stay ahead of that reset.
            recordad_Acceso(usu1.Text, Now.Hour & ":" & minutos & ":" & segundos)

            Dim estinip1 As String = form1.estinip1.Text

            ' After the open period, the icon follows form1's current code: "0" shows puerta1n,
            ' "1" shows puerta1c and "2" shows puerta1s.
            If estinip1 = "0" Then
                puerta1n.Visible = True
                puerta1a.Visible = False
                puerta1c.Visible = False
                puerta1s.Visible = False
            ElseIf estinip1 = "1" Then
                puerta1n.Visible = False
                puerta1a.Visible = False
                puerta1c.Visible = True
                puerta1s.Visible = False
            ElseIf estinip1 = "2" Then
                puerta1n.Visible = False
                puerta1a.Visible = False
                puerta1c.Visible = False
                puerta1s.Visible = True
            End If
            ' Marks the door idle and clears its picture, ready for the next access on door 1.
            usu1.Text = "Inactiva"
            img1.Image = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Appends one "person, tab, time" line to door 1's log and selects it, which scrolls the list
    ''' to the newest entry.
    ''' </summary>
    Sub recordad_Acceso(ByVal persona As String, ByVal hora As String)
        With ListBox1
            .Items.Add(persona + vbTab + hora)
            .SelectedIndex = .Items.Count - 1
        End With
    End Sub
    ''' <summary>
    ''' recordad_Acceso2 to recordad_Acceso15 do the same for ListBox2 to ListBox15 (Listbox5 for
    ''' the fifth). The timer handlers here call the versions for doors 1 to 4.
    ''' </summary>
    Sub recordad_Acceso2(ByVal persona As String, ByVal hora As String)
        With ListBox2
            .Items.Add(persona + vbTab + hora)
            .SelectedIndex = .Items.Count - 1
        End With
    End Sub
    Sub recordad_Acceso3(ByVal persona As String, ByVal hora As String)
        With ListBox3
            .Items.Add(persona + vbTab + hora)
            .SelectedIndex = .Items.Count - 1
        End With
    End Sub
    Sub recordad_Acceso4(ByVal persona As String, ByVal hora As String)
        With ListBox4
            .Items.Add(persona + vbTab + hora)
            .SelectedIndex = .Items.Count - 1
        End With
    End Sub
    Sub recordad_Acceso5(ByVal persona As String, ByVal hora As String)
        With Listbox5
            .Items.Add(persona + vbTab + hora)
            .SelectedIndex = .Items.Count - 1
        End With
    End Sub
    Sub recordad_Acceso6(ByVal persona As String, ByVal hora As String)
        With ListBox6
            .Items.Add(persona + vbTab + hora)
            .SelectedIndex = .Items.Count - 1
        End With
    End Sub
    Sub recordad_Acceso7(ByVal persona As String, ByVal hora As String)
        With ListBox7
            .Items.Add(persona + vbTab + hora)
            .SelectedIndex = .Items.Count - 1
        End With
    End Sub
    Sub recordad_Acceso8(ByVal persona As String, ByVal hora As String)
        With ListBox8
            .Items.Add(persona + vbTab + hora)
            .SelectedIndex = .Items.Count - 1
        End With
    End Sub
    Sub recordad_Acceso9(ByVal persona As String, ByVal hora As String)
        With ListBox9
            .Items.Add(persona + vbTab + hora)
            .SelectedIndex = .Items.Count - 1
        End With
    End Sub
    Sub recordad_Acceso10(ByVal persona As String, ByVal hora As String)
        With ListBox10
            .Items.Add(persona + vbTab + hora)
            .SelectedIndex = .Items.Count - 1
        End With
    End Sub
    Sub recordad_Acceso11(ByVal persona As String, ByVal hora As String)
        With ListBox11
            .Items.Add(persona + vbTab + hora)
            .SelectedIndex = .Items.Count - 1
        End With
    End Sub
    Sub recordad_Acceso12(ByVal persona As String, ByVal hora As String)
        With ListBox12
            .Items.Add(persona + vbTab + hora)
            .SelectedIndex = .Items.Count - 1
        End With
    End Sub
    Sub recordad_Acceso13(ByVal persona As String, ByVal hora As String)
        With ListBox13
            .Items.Add(persona + vbTab + hora)
            .SelectedIndex = .Items.Count - 1
        End With
    End Sub
    Sub recordad_Acceso14(ByVal persona As String, ByVal hora As String)
        With ListBox14
            .Items.Add(persona + vbTab + hora)
            .SelectedIndex = .Items.Count - 1
        End With
    End Sub
    Sub recordad_Acceso15(ByVal persona As String, ByVal hora As String)
        With ListBox15
            .Items.Add(persona + vbTab + hora)
            .SelectedIndex = .Items.Count - 1
        End With
    End Sub


    ''' <summary>
    ''' Runs the same sequence as Timer1_Tick for door 2, with its own counter n2, open time
    ''' segaper2, user label usu2, log ListBox2 and puerta2 icons. Separate counters let several
    ''' doors be counting at once without disturbing each other.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If n2 < Val(form1.segaper2.Text) Then
            puerta2n.Visible = False
            puerta2a.Visible = True
            puerta2c.Visible = False
            puerta2s.Visible = False
            n2 = n2 + 1
        Else
            Timer2.Enabled = False
            n2 = 0
            Dim minutos As String
            Dim segundos As String
            minutos = Now.Minute
            segundos = Now.Second

            If Len(minutos) = 1 Then minutos = "0" + minutos
            If Len(segundos) = 1 Then segundos = "0" + segundos
            ' As for door 1, usu2's text is logged before it is reset to "Inactiva" further down.
            recordad_Acceso2(usu2.Text, Now.Hour & ":" & minutos & ":" & segundos)

            Dim estinip2 As String = form1.estinip2.Text

            If estinip2 = "0" Then
                puerta2n.Visible = True
                puerta2a.Visible = False
                puerta2c.Visible = False
                puerta2s.Visible = False
            ElseIf estinip2 = "1" Then
                puerta2n.Visible = False
                puerta2a.Visible = False
                puerta2c.Visible = True
                puerta2s.Visible = False
            ElseIf estinip2 = "2" Then
                puerta2n.Visible = False
                puerta2a.Visible = False
                puerta2c.Visible = False
                puerta2s.Visible = True
            End If

            usu2.Text = "Inactiva"
            img2.Image = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Runs the same sequence as Timer1_Tick for door 3, using n3, segaper3, usu3, ListBox3 and the
    ''' puerta3 icons.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        If n3 < Val(form1.segaper3.Text) Then
            puerta3n.Visible = False
            puerta3a.Visible = True
            puerta3c.Visible = False
            puerta3s.Visible = False
            n3 = n3 + 1
        Else
            Timer3.Enabled = False
            n3 = 0

            Dim minutos As String
            Dim segundos As String
            minutos = Now.Minute
            segundos = Now.Second

            If Len(minutos) = 1 Then minutos = "0" + minutos
            If Len(segundos) = 1 Then segundos = "0" + segundos
            recordad_Acceso3(usu3.Text, Now.Hour & ":" & minutos & ":" & segundos)

            Dim estinip3 As String = form1.estinip3.Text

            If estinip3 = "0" Then
                puerta3n.Visible = True
                puerta3a.Visible = False
                puerta3c.Visible = False
                puerta3s.Visible = False
            ElseIf estinip3 = "1" Then
                puerta3n.Visible = False
                puerta3a.Visible = False
                puerta3c.Visible = True
                puerta3s.Visible = False
            ElseIf estinip3 = "2" Then
                puerta3n.Visible = False
                puerta3a.Visible = False
                puerta3c.Visible = False
                puerta3s.Visible = True
            End If

            usu3.Text = "Inactiva"
            img3.Image = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Runs the same sequence as Timer1_Tick for door 4, using n4, segaper4, usu4, ListBox4 and the
    ''' puerta4 icons.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick

        If n4 < Val(form1.segaper4.Text) Then
            puerta4n.Visible = False
            puerta4a.Visible = True
            puerta4c.Visible = False
            puerta4s.Visible = False
            n4 = n4 + 1
        Else
            Timer4.Enabled = False
            n4 = 0
            Dim minutos As String
            Dim segundos As String
            minutos = Now.Minute
            segundos = Now.Second

            If Len(minutos) = 1 Then minutos = "0" + minutos
            If Len(segundos) = 1 Then segundos = "0" + segundos
            recordad_Acceso4(usu4.Text, Now.Hour & ":" & minutos & ":" & segundos)

            Dim estinip4 As String = form1.estinip4.Text

            If estinip4 = "0" Then
                puerta4n.Visible = True
                puerta4a.Visible = False
                puerta4c.Visible = False
                puerta4s.Visible = False
            ElseIf estinip4 = "1" Then
                puerta4n.Visible = False
                puerta4a.Visible = False
                puerta4c.Visible = True
                puerta4s.Visible = False
            ElseIf estinip4 = "2" Then
                puerta4n.Visible = False
                puerta4a.Visible = False
                puerta4c.Visible = False
                puerta4s.Visible = True
            End If
            usu4.Text = "Inactiva"
            img4.Image = Nothing

        End If

    End Sub


    ''' <summary>
    ''' The button's own caption decides the direction. "Bloquear Puerta" writes "1" into
    ''' form1.estinip1 and "Desbloquear Puerta" writes "0", and form1.estado_puertas is called after
    ''' each write. Any other caption, such as "Inhabilitado", falls through and changes nothing, so
    ''' the caption must stay in step with the code, which Activated does.
    ''' </summary>
    Private Sub blq1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles blq1.Click
        If blq1.Text = "Bloquear Puerta" Then
            blq1.Text = "Desbloquear Puerta"
            form1.estinip1.Text = "1"
            form1.estado_puertas()
        ElseIf blq1.Text = "Desbloquear Puerta" Then
            blq1.Text = "Bloquear Puerta"
            form1.estinip1.Text = "0"
            form1.estado_puertas()
        Else
        End If

    End Sub

    ''' <summary>
    ''' The check reads form1's code, not this button's caption. A door at "2" is skipped; otherwise
    ''' the door number goes to form1.apertura_puerta_manual.
    ''' </summary>
    Private Sub ap2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ap2.Click
        If form1.estinip2.Text <> "2" Then
            form1.apertura_puerta_manual(2)
        End If
    End Sub

    ''' <summary>
    ''' Same caption-driven toggle as blq1_Click, for form1.estinip2.
    ''' </summary>
    Private Sub blq2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles blq2.Click
        If blq2.Text = "Bloquear Puerta" Then
            blq2.Text = "Desbloquear Puerta"
            form1.estinip2.Text = "1"
            form1.estado_puertas()
        ElseIf blq2.Text = "Desbloquear Puerta" Then
            blq2.Text = "Bloquear Puerta"
            form1.estinip2.Text = "0"
            form1.estado_puertas()
        Else
        End If
    End Sub
    ''' <summary>
    ''' Opens door 3 through form1 unless its code is "2".
    ''' </summary>
    Private Sub ap3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ap3.Click
        If form1.estinip3.Text <> "2" Then
            form1.apertura_puerta_manual(3)
        End If


    End Sub

    ''' <summary>
    ''' Same caption-driven toggle as blq1_Click, for form1.estinip3.
    ''' </summary>
    Private Sub blq3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles blq3.Click
        If blq3.Text = "Bloquear Puerta" Then
            blq3.Text = "Desbloquear Puerta"
            form1.estinip3.Text = "1"
            form1.estado_puertas()
        ElseIf blq3.Text = "Desbloquear Puerta" Then
            blq3.Text = "Bloquear Puerta"
            form1.estinip3.Text = "0"
            form1.estado_puertas()
        Else
        End If
    End Sub
    ''' <summary>
    ''' Opens door 4 through form1 unless its code is "2".
    ''' </summary>
    Private Sub ap4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ap4.Click
        If form1.estinip4.Text <> "2" Then
            form1.apertura_puerta_manual(4)
        End If

    End Sub

    ''' <summary>
    ''' Same caption-driven toggle as blq1_Click, for form1.estinip4.
    ''' </summary>
    Private Sub blq4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles blq4.Click
        If blq4.Text = "Bloquear Puerta" Then
            blq4.Text = "Desbloquear Puerta"
            form1.estinip4.Text = "1"
            form1.estado_puertas()
        ElseIf blq4.Text = "Desbloquear Puerta" Then
            blq4.Text = "Bloquear Puerta"
            form1.estinip4.Text = "0"
            form1.estado_puertas()
        Else
        End If
    End Sub
    ''' <summary>
    ''' Showing and hiding ghutr, GroupBox4 and GroupBox5 both need the typed code to equal
    ''' form1.codusu. A mismatch only shows a warning and leaves visibility and caption unchanged.
    ''' Any caption other than "Desbloquear Controles" is taken as the hiding branch.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        If Button2.Text = "Desbloquear Controles" Then
            If Codusu.Text = form1.codusu.Text Then
                ghutr.Visible = True
                GroupBox4.Visible = True
                GroupBox5.Visible = True
                Button2.Text = "Bloquear Controles"
            Else
                MsgBox("Codigo de Usuario incorrecto", MsgBoxStyle.Exclamation)
            End If
        Else
            If Codusu.Text = form1.codusu.Text Then
                ghutr.Visible = False
                GroupBox4.Visible = False
                GroupBox5.Visible = False
                Button2.Text = "Desbloquear Controles"
            Else
                MsgBox("Codigo de Usuario incorrecto", MsgBoxStyle.Exclamation)
            End If
        End If


        ' As in Activated, the code box is cleared after every attempt unless CheckBox1 is
        ' checked, so each toggle then needs the code typed again.
        If CheckBox1.Checked = False Then Codusu.Text = ""

    End Sub

    ''' <summary>
    ''' The loop steps Opacity down from 1 in tenths (i = 3 gives 1 - 3/10 = 0.7) with no pause
    ''' between steps. It ends at 0, leaving the window open but transparent. Then form1's
    ''' n_iad_timer is set to 0, Timer23 is enabled and form1 is shown.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim i As Integer
        For i = 0 To 10
            Me.Opacity = 1 - ((0 + i) / 10)
        Next
        form1.n_iad_timer = 0
        form1.Timer23.Enabled = True
        Me.ShowInTaskbar = False ' Oculto el formulario
        form1.Show()

    End Sub
    ''' <summary>
    ''' Same caption-driven toggle for door 11, writing form1.estinip11. Activated does not resync
    ''' this caption from form1, unlike doors 1 to 4.
    ''' </summary>
    Private Sub blq11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles blq11.Click
        If blq11.Text = "Bloquear Puerta" Then
            blq11.Text = "Desbloquear Puerta"
            form1.estinip11.Text = "1"
            form1.estado_puertas()
        ElseIf blq11.Text = "Desbloquear Puerta" Then
            blq11.Text = "Bloquear Puerta"
            form1.estinip11.Text = "0"
            form1.estado_puertas()
        Else
        End If
    End Sub

    ''' <summary>
    ''' Same caption-driven toggle for door 14, writing form1.estinip14. Its caption is also not
    ''' refreshed in Activated.
    ''' </summary>
    Private Sub blq14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles blq14.Click
        If blq14.Text = "Bloquear Puerta" Then
            blq14.Text = "Desbloquear Puerta"
            form1.estinip14.Text = "1"
            form1.estado_puertas()
        ElseIf blq14.Text = "Desbloquear Puerta" Then
            blq14.Text = "Bloquear Puerta"
            form1.estinip14.Text = "0"
            form1.estado_puertas()
        Else
        End If
    End Sub
    ''' <summary>
    ''' Opens door 14 through form1 unless form1.estinip14 holds "2".
    ''' </summary>
    Private Sub ap14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ap14.Click
        If form1.estinip14.Text <> "2" Then
            form1.apertura_puerta_manual(14)
        End If
    End Sub

    ''' <summary>
    ''' Same caption-driven toggle for door 13, writing form1.estinip13, with no resync in
    ''' Activated.
    ''' </summary>
    Private Sub blq13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles blq13.Click
        If blq13.Text = "Bloquear Puerta" Then
            blq13.Text = "Desbloquear Puerta"
            form1.estinip13.Text = "1"
            form1.estado_puertas()
        ElseIf blq13.Text = "Desbloquear Puerta" Then
            blq13.Text = "Bloquear Puerta"
            form1.estinip13.Text = "0"
            form1.estado_puertas()
        Else
        End If
    End Sub

    ''' <summary>
    ''' Opens door 13 through form1 unless form1.estinip13 holds "2".
    ''' </summary>
    Private Sub ap13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ap13.Click
        If form1.estinip13.Text <> "2" Then
            form1.apertura_puerta_manual(13)
        End If

    End Sub

    ''' <summary>
    ''' Same caption-driven toggle for door 5, writing form1.estinip5, with no resync in Activated.
    ''' </summary>
    Private Sub blq5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles blq5.Click
        If blq5.Text = "Bloquear Puerta" Then
            blq5.Text = "Desbloquear Puerta"
            form1.estinip5.Text = "1"
            form1.estado_puertas()
        ElseIf blq5.Text = "Desbloquear Puerta" Then
            blq5.Text = "Bloquear Puerta"
            form1.estinip5.Text = "0"
            form1.estado_puertas()
        Else
        End If
    End Sub

    ''' <summary>
    ''' Opens door 5 through form1 unless form1.estinip5 holds "2".
    ''' </summary>
    Private Sub ap5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ap5.Click
        If form1.estinip5.Text <> "2" Then
            form1.apertura_puerta_manual(5)
        End If
    End Sub

    Private Sub Label32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
