' Saves one user's details, enrolls fingerprints, limits password boxes to digits and keeps the
' calendar list in step with its code box. Saving checks its inputs in a fixed order and stops at
' the first failure. It then trims the card number, runs the optional hex conversions and hands
' the record to form1. The fingerprint database is written only when a fingerprint was captured.
' The legacy enrollment path in Button3_Click leaves the captured template in NUEVA_HUELLA_FIR,
' and guar_Click reads it later, so capture must happen before saving.
Imports System.Data.OleDb
Imports System.Management
Imports System.Security.Cryptography
Imports NITGEN.SDK.NBioBSP

Partial Public Class listusu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each failed check shows a message box, logs a notification with level "0" and exits before
    ''' anything is written.
    ''' </summary>
    Private Sub guar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles guar.Click
        Dim largo As Integer
        If nombre.Text = "" Then
            MsgBox("Introduca Nombre")
            form1.insertar_notificacion("Listado de Usuarios, introduzca nombre.", "0")
            Exit Sub
        End If

        ' Index 0 is treated as the placeholder entry and -1 as no selection, so both are
        ' rejected.
        If departamento.SelectedIndex = 0 Or departamento.SelectedIndex < 0 Then
            MsgBox("Seleccione Departamento")
            form1.insertar_notificacion("Listado de Usuarios - Seleccione Departamento", "0")
            Exit Sub
        End If

        ' The setting value "1" makes the calendar required; any other value makes the schedule
        ' required instead.
        If My.Settings.Usar_calendario = "1" Then
            If calendario.SelectedIndex = 0 Or calendario.SelectedIndex < 0 Then
                MsgBox("Seleccione Calendario ")
                form1.insertar_notificacion("Listado de Usuarios - Seleccione Calendario", "0")
                Exit Sub
            End If
        Else
            If horario.SelectedIndex = 0 Or horario.SelectedIndex < 0 Then
                MsgBox("Seleccione Horario")
                form1.insertar_notificacion("Listado de Usuarios - Selecciona Horario", "0")
                Exit Sub
            End If
        End If

        If TextBox1.Text <> TextBox2.Text Then
            MsgBox("Los password no coinciden")
            form1.insertar_notificacion("Listado de Usuarios - Los passwords no coinciden", "0")
            Exit Sub
        End If
        ' A freshly captured template replaces Huella_FIR before the save. With no capture,
        ' Huella_FIR keeps its current value.
        If NUEVA_HUELLA_FIR <> "" Then
            Huella_FIR = NUEVA_HUELLA_FIR
        End If

        If My.Settings.modifi_long_tarj = "1" Then
            If Ntarjeta.Text <> "" Then
                ' Leading characters are removed one at a time until the text fits the limit. With
                ' a limit of 8, "1234567890" becomes "34567890". If Mid fails, the loop stops and
                ' the text is left as it is.
                While Len(Ntarjeta.Text) > Int(My.Settings.modifi_long_tarj_cant)
                    largo = Len(Ntarjeta.Text)
                    Try
                        Ntarjeta.Text = (Mid(Ntarjeta.Text, 2, (largo - 1)))
                    Catch
                        Exit While
                    End Try
                End While
            Else
            End If
        End If

        ' These conversions run only after trimming, and only when the setting is "1".
        If My.Settings.con_hex_list = "1" Then
            convertir_A_hex()
            convertir_A_hex2()
        End If

        ' An empty FileName means no file was chosen in the dialog. Label1's text is then passed
        ' with "No"; otherwise the chosen path is passed with "Si". cod.Text must convert with
        ' CInt.
        If OpenFileDialog1.FileName = "" Then
            form1.guardarlistusuarios(CInt(cod.Text), Label1.Text, "No")
        Else
            form1.guardarlistusuarios(CInt(cod.Text), OpenFileDialog1.FileName, "Si")
        End If

        ' The fingerprint database is written only when a new fingerprint was captured. Any
        ' exception is shown and the saved message below does not appear.
        Try
            If NUEVA_HUELLA_FIR <> "" Then
                ' A nonzero result from cmdSaveDB_Click is turned into an exception so that it
                ' goes through the same catch.
                If form1.cmdSaveDB_Click() <> 0 Then Throw New IO.IOException("Error al guardar la base de datos de huellas")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

        ' These lines run only after the user record and any fingerprint save have both succeeded.
        ' Two notifications are logged: a generic one and one naming the user.
        MsgBox("Datos Guardados")
        form1.insertar_notificacion("Listado de Usuarios - Usuario registrado", "0")
        form1.insertar_notificacion("Modificado el usuario " & cod.Text & " - " & nombre.Text & " " & apellidos.Text, "0")

    End Sub

    ''' <summary>
    ''' It releases the card reader, clears the grids and zeroes
    ''' the report totals. The form is hidden rather than closed, so the same instance is reused.
    ''' </summary>
    Private Sub LABELPROCE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LABELPROCE.Click
        ' list_usu is cleared before ExeClose, in the same order used in listusu_FormClosing.
        Tarjetas_KRD13M.list_usu = False
        Tarjetas_KRD13M.ExeClose()
        DataGrid4.DataSource = Nothing
        FDataGrid4.DataSource = Nothing
        IDATAGRID4.DataSource = Nothing
        VDataGrid4.DataSource = Nothing
        DataGridView2.DataSource = Nothing
        Label110.Text = "-"
        totti.Text = "0"
        totvc.Text = "0"
        totvt.Text = "0"
        totvh.Text = "0"
        totr.Text = "0"
        totvtc.Text = "0"
        totv.Text = "0"

        ' The search on Usuarios is refreshed before the form is hidden, so the list reflects the
        ' changes.
        Usuarios.realizar_busqueda()
        Me.Hide()

    End Sub

    ''' <summary>
    ''' The setting picks one of two enrollment paths. The new path writes the template directly
    ''' into form1.m_IndexSearch and does not touch NUEVA_HUELLA_FIR. The legacy path keeps the
    ''' template for guar_Click.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If My.Settings.Sistema_Huellas_nuevo = "1" Then
            Dim FIRdata As NBioAPI.Type.HFIR
            Dim UserID As UInt32
            Dim retVal As UInt32
            Dim fpinfo() As NBioAPI.IndexSearch.FP_INFO

            Dim iUserID As Integer
            Try
                ' A non-numeric or zero ID shows an error and exits before the device is opened.
                iUserID = Convert.ToInt32(cod.Text, 10)
                If iUserID = 0 Then
                    Throw New Exception
                End If
            Catch
                MessageBox.Show("User ID must be have numeric type and greater than 0.", "Error!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try

            UserID = Convert.ToUInt32(cod.Text, 10)

            ' The device stays open only during Enroll and is closed on both the failure and the
            ' success branch.
            form1.m_NBioAPI.OpenDevice(NBioAPI.Type.DEVICE_ID.AUTO)
            retVal = form1.m_NBioAPI.Enroll(FIRdata, Nothing)
            ' A nonzero return value is an error code and is shown as a raw number.
            If CInt(retVal.ToString) <> 0 Then
                MsgBox(retVal)
                form1.m_NBioAPI.CloseDevice(NBioAPI.Type.DEVICE_ID.AUTO)
                Exit Sub
            End If
            form1.m_NBioAPI.CloseDevice(NBioAPI.Type.DEVICE_ID.AUTO)
            retVal = form1.m_IndexSearch.AddFIR(FIRdata, UserID, fpinfo)

            If CInt(retVal.ToString) <> 0 Then
                MsgBox(retVal)
            Else
            End If

        Else

            ' The field is cleared first, so a failed or cancelled capture leaves no stale
            ' template for the next save.
            NUEVA_HUELLA_FIR = ""
            Dim usuario_ID As Integer
            Dim fir_usuario As String
            If Not Integer.TryParse(cod.Text, usuario_ID) Then
                MessageBox.Show("User ID must be have numeric type.", "Error!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            fir_usuario = NSDK_GetUserFIR()
            If fir_usuario <> "" Then
                ' On a zero result, Text1 is set to the next ID, so ID 41 gives "42".
                ' NUEVA_HUELLA_FIR is set whenever capture returned text, even if NSDK_AddFIR did
                ' not return 0.
                If NSDK_AddFIR(fir_usuario, usuario_ID) = 0 Then
                    Text1.Text = CStr(usuario_ID + 1)
                End If
                NUEVA_HUELLA_FIR = fir_usuario
            End If

            ' This refresh runs on the legacy path after every capture attempt that got past the
            ' ID check.
            form1.ActInfoDB()
        End If
    End Sub
    Private Sub listusu_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Tarjetas_KRD13M.list_usu = False
        Tarjetas_KRD13M.ExeClose()
    End Sub

    Private Sub listusu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    ''' <summary>
    ''' Keys rejected by SoloNumeros are marked handled, so they never reach the text box.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        Dim numero As Short
        numero = Asc(e.KeyChar)
        numero = SoloNumeros(numero)
        If numero = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub
    ''' <summary>
    ''' Returns the key code for a digit, backspace (8) or Enter (13), and 0 for anything else. For
    ''' example, "a" (97) gives 0 and "5" (53) gives 53.
    ''' </summary>
    Public Function SoloNumeros(ByVal Keyascii As Short) As Short
        If InStr("1234567890", Chr(Keyascii)) = 0 Then
            SoloNumeros = 0
        Else
            SoloNumeros = Keyascii
        End If
        Select Case Keyascii
            Case 8
                SoloNumeros = Keyascii
            Case 13
                SoloNumeros = Keyascii
        End Select
    End Function
    ''' <summary>
    ''' GroupBox2 is shown only while CheckBox2 is checked.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            GroupBox2.Visible = True
        Else
            GroupBox2.Visible = False
        End If
    End Sub

    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        Dim numero As Short
        numero = Asc(e.KeyChar)
        numero = SoloNumeros(numero)
        If numero = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub departamento_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles departamento.SelectedIndexChanged
        form1.llenarsecciones2()
    End Sub

    Private Sub calendario_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles calendario.KeyPress
        ' Each typed key is replaced, so the calendar can only be chosen from the list and not
        ' typed in.
        e.KeyChar = ""
    End Sub

    Private Sub calendario_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calendario.SelectedIndexChanged
        Try
            ' The placeholder entry maps to the code "0000". Any other entry is looked up by name
            ' through form1, and any error is shown.
            If calendario.Text <> "Seleccione Calendario" Then
                form1.busqu_calendarios_calendario_nombre_mod_usuario(calendario.Text)
            Else
                cod_calendario.Text = "0000"

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub cod_calendario_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cod_calendario.TextChanged
        ' Only a four-character code other than "0000" is looked up. Anything else puts the list
        ' back on its placeholder text.
        If Len(cod_calendario.Text) = 4 And cod_calendario.Text <> "0000" Then
            Dim cod_calendario_cod_user As String
            cod_calendario_cod_user = (cod_calendario.Text)

            form1.busqu_calendario_calendario_mod_usuario(cod_calendario_cod_user)
        Else
            calendario.Text = "Seleccione Calendario"
        End If
    End Sub
End Class
