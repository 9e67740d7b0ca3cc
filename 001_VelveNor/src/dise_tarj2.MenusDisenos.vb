' Event handlers for a card design form: its menus show or hide card fields, set their font face
' and size, choose the printer, load a stored design from the MySQL table D_TAR2, and pick or
' clear a background image. My.Settings is the state all handlers share; each handler writes the
' values it changes and calls Save at once, so the choice persists without a separate save step.
' Loading a design copies a whole row into My.Settings and only then calls cargar_posiciones. The
' database connection and the image helpers are reached through form1, so these handlers depend on
' that form's shared connection and methods.
Imports System.Drawing.Drawing2D.LineCap
Imports MySql.Data.MySqlClient

Partial Public Class dise_tarj2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Toggles the client-type field. The menu check mark, the control's visibility and visi_t_cli
    ''' are flipped together so they stay in step. The setting is saved after either branch.
    ''' </summary>
    Private Sub ToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem8.Click
        If ToolStripMenuItem8.Checked = True Then
            ToolStripMenuItem8.Checked = False
            t_cliente.Visible = False
            My.Settings.visi_t_cli = False
        Else
            ToolStripMenuItem8.Checked = True
            t_cliente.Visible = True
            My.Settings.visi_t_cli = True
        End If
        My.Settings.Save()
    End Sub

    Private Sub ToolStripComboBox15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox15.Click

    End Sub

    ''' <summary>
    ''' Index 0 is ignored, so choosing the first entry changes nothing. For any other entry the
    ''' face name is saved first and the font is rebuilt from both stored settings. The size comes
    ''' from tama_fuen_t_cli, which the size combo fills.
    ''' </summary>
    Private Sub ToolStripComboBox15_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox15.SelectedIndexChanged
        If ToolStripComboBox15.SelectedIndex <> 0 Then
            My.Settings.t_fuen_t_cli = ToolStripComboBox15.SelectedItem.ToString
            My.Settings.Save()
            Try
                ' If the stored size is not numeric, CSng throws and the exception is swallowed.
                ' The label keeps its old font, but the new face name stays saved and is used the
                ' next time either combo changes.
                t_cliente.Font = New Font(My.Settings.t_fuen_t_cli, CSng(My.Settings.tama_fuen_t_cli))
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub ToolStripComboBox16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox16.Click

    End Sub

    ''' <summary>
    ''' Mirror of the face handler: this saves the size string and rebuilds the font with the saved
    ''' face. For example, "12" gives a 12-point font.
    ''' </summary>
    Private Sub ToolStripComboBox16_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox16.SelectedIndexChanged
        If ToolStripComboBox16.SelectedIndex <> 0 Then
            My.Settings.tama_fuen_t_cli = ToolStripComboBox16.SelectedItem.ToString
            My.Settings.Save()
            Try
                t_cliente.Font = New Font(My.Settings.t_fuen_t_cli, CSng(My.Settings.tama_fuen_t_cli))
            Catch ex As Exception

            End Try
        Else
        End If
    End Sub

    ''' <summary>
    ''' Same toggle pattern as the client-type field, applied to the empresa control and visi_empre.
    ''' </summary>
    Private Sub ToolStripMenuItem23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem23.Click
        If ToolStripMenuItem23.Checked = True Then
            ToolStripMenuItem23.Checked = False
            empresa.Visible = False
            My.Settings.visi_empre = False
        Else
            ToolStripMenuItem23.Checked = True
            empresa.Visible = True
            My.Settings.visi_empre = True
        End If
        My.Settings.Save()
    End Sub

    Private Sub ToolStripComboBox17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox17.Click

    End Sub

    ''' <summary>
    ''' Index 0 is skipped here as well. A font that fails to build leaves the control unchanged,
    ''' but the saved face name is kept.
    ''' </summary>
    Private Sub ToolStripComboBox17_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox17.SelectedIndexChanged
        If ToolStripComboBox17.SelectedIndex <> 0 Then
            My.Settings.t_fuen_empre = ToolStripComboBox17.SelectedItem.ToString
            My.Settings.Save()
            Try
                empresa.Font = New Font(My.Settings.t_fuen_empre, CSng(My.Settings.tama_fuen_empre))
            Catch ex As Exception
            End Try

        End If
    End Sub

    Private Sub ToolStripComboBox18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox18.Click

    End Sub

    ''' <summary>
    ''' Saves the size for empresa and rebuilds its font from the stored face and size pair.
    ''' </summary>
    Private Sub ToolStripComboBox18_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox18.SelectedIndexChanged
        If ToolStripComboBox18.SelectedIndex <> 0 Then
            My.Settings.tama_fuen_empre = ToolStripComboBox18.SelectedItem.ToString
            My.Settings.Save()
            Try
                empresa.Font = New Font(My.Settings.t_fuen_empre, CSng(My.Settings.tama_fuen_empre))
            Catch ex As Exception

            End Try
        Else
        End If
    End Sub

    ''' <summary>
    ''' Same toggle pattern, applied to the establecimiento control and visi_esta.
    ''' </summary>
    Private Sub ToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem10.Click
        If ToolStripMenuItem10.Checked = True Then
            ToolStripMenuItem10.Checked = False
            establecimiento.Visible = False
            My.Settings.visi_esta = False
        Else
            ToolStripMenuItem10.Checked = True
            establecimiento.Visible = True
            My.Settings.visi_esta = True
        End If
        My.Settings.Save()
    End Sub

    Private Sub ToolStripComboBox19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox19.Click

    End Sub

    ''' <summary>
    ''' Face choice for establecimiento. It follows the same index-0 skip and saves before building
    ''' the font.
    ''' </summary>
    Private Sub ToolStripComboBox19_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox19.SelectedIndexChanged
        If ToolStripComboBox19.SelectedIndex <> 0 Then
            My.Settings.t_fuen_esta = ToolStripComboBox19.SelectedItem.ToString
            My.Settings.Save()
            Try
                establecimiento.Font = New Font(My.Settings.t_fuen_esta, CSng(My.Settings.tama_fuen_esta))
            Catch ex As Exception
            End Try
        Else

        End If
    End Sub

    Private Sub ToolStripComboBox20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox20.Click

    End Sub

    ''' <summary>
    ''' Size choice for establecimiento. CSng is applied to the saved string, so a value that is not
    ''' numeric leaves the font unchanged.
    ''' </summary>
    Private Sub ToolStripComboBox20_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox20.SelectedIndexChanged
        If ToolStripComboBox20.SelectedIndex <> 0 Then
            My.Settings.tama_fuen_esta = ToolStripComboBox20.SelectedItem.ToString
            My.Settings.Save()
            Try
                establecimiento.Font = New Font(My.Settings.t_fuen_esta, CSng(My.Settings.tama_fuen_esta))
            Catch ex As Exception
            End Try
        Else

        End If
    End Sub

    ''' <summary>
    ''' Only an OK result changes anything. The chosen printer is applied to PrintDocument1, stored
    ''' by name in the settings and shown in impre.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If prtDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PrintDocument1.PrinterSettings = prtDialog.PrinterSettings
            My.Settings.impresora = prtDialog.PrinterSettings.PrinterName
            impre.Text = prtDialog.PrinterSettings.PrinterName
            My.Settings.Save()
        End If

    End Sub

    Private Sub GuardarComoNuevoDiseñoDeTarjetaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Loads the design whose ID equals the selected index of the disenos list into My.Settings,
    ''' then recreates the background image file if the design has one. A failure while opening the
    ''' connection shows the message and ends the handler before any query runs.
    ''' </summary>
    Private Sub CargarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CargarToolStripMenuItem.Click
        Dim bytImage As Byte()
        Dim cmd As MySqlCommand
        Dim dtr As IDataReader
        Dim longitud As Integer
        Dim inicio_extension As Integer
        Try
            If Not form1.dbCon Is Nothing Then
                form1.dbCon.Close()
            End If
            form1.dbCon.Open()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return
        End Try
        cmd = New MySqlCommand
        cmd.Connection = form1.dbCon

        PictureBox1.Image = Nothing
        cmd.CommandText = "SELECT * FROM `D_TAR2` WHERE `ID`=@id;"
        ' The selected position in the list, not the item text, is sent as the ID. For example,
        ' the third entry (index 2) queries ID "2".
        cmd.Parameters.AddWithValue("@id", CStr(disenos.SelectedIndex))
        cmd.CommandType = CommandType.Text
        Try
            dtr = cmd.ExecuteReader()
            ' A matching row overwrites the current settings field by field. If no row matches,
            ' the settings stay as they were and only the picture is cleared.
            While dtr.Read()

                Try
                    ' The design's ID and name are kept both in the settings and in the id_d_t and
                    ' n_d_t labels. Saving later uses id_d_t.
                    My.Settings.id_d_t = dtr("ID")
                    My.Settings.n_d_T = dtr("nombre")
                    id_d_t.Text = My.Settings.id_d_t
                    n_d_t.Text = My.Settings.n_d_T


                    My.Settings.visi_nom = CBool(dtr("VISI_NOM"))
                    My.Settings.t_fuen_nom = CStr(dtr("T_FUEN_NOM"))
                    ' Val reads the leading numeric part of the stored size, and the result is
                    ' kept as a string. For example, "10.5" stays "10.5" and a value with no
                    ' digits becomes "0".
                    My.Settings.tama_fuen_nom = CStr(Val(dtr("TAMA_FUEN_NOM")))
                    My.Settings.nom_x = CStr(dtr("NOM_X"))
                    My.Settings.nom_y = CStr(dtr("NOM_Y"))
                    My.Settings.visi_apell = CBool(dtr("VISI_APELL"))
                    My.Settings.t_fuen_apell = CStr(dtr("T_FUEN_APELL"))
                    My.Settings.tama_fuen_apell = CStr(Val(dtr("TAMA_FUEN_APELL")))
                    My.Settings.apell_x = CStr(dtr("APELL_X"))
                    My.Settings.apell_y = CStr(dtr("APELL_Y"))
                    My.Settings.visi_id_cli = CBool(dtr("VISI_ID_CLI"))
                    My.Settings.t_fuen_id_cli = CStr(dtr("T_FUEN_ID_CLI"))
                    My.Settings.tama_fuen_id_cli = CStr(Val(dtr("TAMA_FUEN_ID_CLI")))
                    My.Settings.id_cli_x = CStr(dtr("ID_CLI_X"))
                    My.Settings.id_cli_y = CStr(dtr("ID_CLI_Y"))
                    My.Settings.visi_n_soc = CBool(dtr("VISI_N_SOC"))
                    My.Settings.t_fuen_n_soc = CStr(dtr("T_FUEN_N_SOC"))
                    My.Settings.tama_fuen_n_soc = CStr(Val(dtr("TAMA_FUEN_N_SOC")))
                    My.Settings.n_soc_x = CStr(dtr("N_SOC_X"))
                    My.Settings.n_soc_y = CStr(dtr("N_SOC_Y"))
                    My.Settings.visi_f_alta = CBool(dtr("VISI_F_ALTA"))
                    My.Settings.t_fuen_f_alta = CStr(dtr("T_FUEN_F_ALTA"))
                    My.Settings.tama_fuen_f_alta = CStr(Val(dtr("TAMA_FUEN_F_ALTA")))
                    My.Settings.f_alta_x = CStr(dtr("F_ALTA_X"))
                    My.Settings.f_alta_y = CStr(dtr("F_ALTA_Y"))
                    My.Settings.visi_email = CBool(dtr("VISI_EMAIL"))
                    My.Settings.t_fuen_email = CStr(dtr("T_FUEN_EMAIL"))
                    My.Settings.tama_fuen_email = CStr(Val(dtr("TAMA_FUEN_EMAIL")))
                    My.Settings.email_x = CStr(dtr("EMAIL_X"))
                    My.Settings.email_y = CStr(dtr("EMAIL_Y"))
                    My.Settings.visi_tele = CBool(dtr("VISI_TELE"))
                    My.Settings.t_fuen_tele = CStr(dtr("T_FUEN_TELE"))
                    My.Settings.tama_fuen_tele = CStr(Val(dtr("TAMA_FUEN_TELE")))
                    My.Settings.tele_x = CStr(dtr("TELE_X"))
                    My.Settings.tele_y = CStr(dtr("TELE_Y"))
                    My.Settings.visi_t_cli = CBool(dtr("VISI_T_CLI"))
                    My.Settings.t_fuen_t_cli = CStr(dtr("T_FUEN_T_CLI"))
                    My.Settings.tama_fuen_t_cli = CStr(Val(dtr("TAMA_FUEN_T_CLI")))
                    My.Settings.t_cli_x = CStr(dtr("T_CLI_X"))
                    My.Settings.t_cli_y = CStr(dtr("T_CLI_Y"))
                    My.Settings.visi_empre = CBool(dtr("VISI_EMPRE"))
                    My.Settings.t_fuen_empre = CStr(dtr("T_FUEN_EMPRE"))
                    My.Settings.tama_fuen_empre = CStr(Val(dtr("TAMA_FUEN_EMPRE")))
                    My.Settings.empre_x = CStr(dtr("EMPRE_X"))
                    My.Settings.empre_y = CStr(dtr("EMPRE_Y"))
                    My.Settings.visi_esta = CBool(dtr("VISI_ESTA"))
                    My.Settings.t_fuen_esta = CStr(dtr("T_FUEN_ESTA"))
                    My.Settings.tama_fuen_esta = CStr(Val(dtr("TAMA_FUEN_ESTA")))
                    My.Settings.esta_x = CStr(dtr("ESTA_X"))
                    My.Settings.esta_y = CStr(dtr("ESTA_Y"))
                    ' These values go through CStr although some of the related settings elsewhere
                    ' in this form are assigned booleans.
                    My.Settings.visi_c_b_ns = CStr(dtr("VISI_C_B_NS"))
                    My.Settings.c_b_ns_x = CStr(dtr("C_B_NS_X"))
                    My.Settings.c_b_ns_y = CStr(dtr("C_B_NS_Y"))
                    My.Settings.Save()
                    My.Settings.visi_foto = CStr(dtr("VISI_foto"))
                    My.Settings.foto_x = CStr(dtr("foto_X"))
                    My.Settings.foto_y = CStr(dtr("foto_Y"))

                    ' A filename of "---" means the design has no background. That is the same
                    ' marker Button2 writes into Label11 and nom2.
                    If dtr("filename") <> "---" Then
                        Try
                            bytImage = dtr("imagen")
                            ' form1.Bytes_imagen turns the stored bytes into the picture.
                            ' Label11's text is what the extension is taken from below.
                            form1.Bytes_imagen(bytImage, Label11.Text, PictureBox1)
                            ' This takes the last four characters of Label11.Text as the
                            ' extension. For example, "C:\a\b.jpg" has length 10, so inicio_extension is 7 and
                            ' Mid returns ".jpg". Only three-letter extensions come out whole.
                            longitud = Len(Label11.Text)
                            inicio_extension = longitud - 3
                            Dim extension As String
                            extension = Mid(Label11.Text, inicio_extension, 4)
                            ' The image is written to a fixed folder as "fondo" plus the
                            ' extension, and that full path is stored in nombre_fondo. Any failure
                            ' clears the picture but leaves the other loaded settings in place.
                            PictureBox1.Image.Save("C:\infoBSPR2\fondo" & extension)
                            My.Settings.nombre_fondo = "C:\infoBSPR2\fondo" & extension
                            My.Settings.Save()
                        Catch ex As Exception
                            PictureBox1.Image = Nothing
                        End Try
                    Else
                        My.Settings.nombre_fondo = "---"
                        My.Settings.Save()
                    End If
                    ' Called only after every value from the row has been stored, so it sees the
                    ' loaded design rather than the previous one.
                    cargar_posiciones()
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    dtr.Close()
                    form1.dbCon.Close()
                    Return
                End Try

            End While

        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try
        ' A design marked vertical swaps the card to 212 wide by 332 high for both the picture and
        ' the fondo panel.
        If My.Settings.d_tar_vertical = "1" Then
            PictureBox1.Size = New Size(212, 332)
            fondo.Size = New Size(212, 332)
        End If
        form1.dbCon.Close()
    End Sub

    Private Sub GuardarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GuardarToolStripMenuItem.Click
        ' A new design needs a name. When N_N_DISE is filled, the design is created first and the
        ' design list is refilled afterward so it includes the new entry.
        If N_N_DISE.Text = "" Then
            MsgBox("Introduzca nombre para el nuevo diseño de Tarjeta de Cliente")
        Else
            form1.nuevODISENO2()
            form1.llenardiseños2()
        End If
    End Sub

    Private Sub n_d_t_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles n_d_t.Click
        ' Saving over a design is allowed only when one is named. "Ninguno" counts the same as an
        ' empty name.
        If n_d_t.Text = "Ninguno" Or n_d_t.Text = "" Then
            GuardarDiseñoDeTarjetaToolStripMenuItem.Enabled = False
        Else
            GuardarDiseñoDeTarjetaToolStripMenuItem.Enabled = True
        End If

    End Sub

    Private Sub GuardarDiseñoDeTarjetaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GuardarDiseñoDeTarjetaToolStripMenuItem.Click
        ' Overwrites the stored design whose ID is shown in id_d_t, which is the ID set by the
        ' last load.
        form1.guardardiseno2(id_d_t.Text)
    End Sub

    ''' <summary>
    ''' Same toggle pattern, applied to the photo field and visi_foto.
    ''' </summary>
    Private Sub FotoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FotoToolStripMenuItem.Click
        If FotoToolStripMenuItem.Checked = True Then
            FotoToolStripMenuItem.Checked = False
            foto.Visible = False
            My.Settings.visi_foto = False
        Else
            FotoToolStripMenuItem.Checked = True
            foto.Visible = True
            My.Settings.visi_foto = True
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Label11 holds the chosen original path and nom2 holds a 332 x 212 copy saved next to it. If
    ''' the dialog is cancelled, nothing changes.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        OpenFileDialog1.Filter = "Archivos Jpg|*.jpg|Archivos Bmp|*.bmp|Archivos Gif|*.gif|Archivos de íconos|*.ico"
        If OpenFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
            Return
        End If
        Try
            PictureBox1.Load(OpenFileDialog1.FileName)
            PictureBox1.Width = 332
            PictureBox1.Height = 212

            imagenred.Image = form1.resizeImage_332_212(OpenFileDialog1.FileName)

            Label11.Text = OpenFileDialog1.FileName
            Dim longitud As Integer
            longitud = Len(Label11.Text)
            ' Builds the copy's name by inserting "mini" before the last four characters. For
            ' example, "C:\a\b.jpg" (length 10) becomes "C:\a\b" plus "mini" plus ".jpg", giving
            ' "C:\a\bmini.jpg".
            nom2.Text = Mid(Label11.Text, 1, longitud - 4) & "mini" & Mid(Label11.Text, longitud - 3, longitud)
            imagenred.Image.Save(nom2.Text)
            ' Reloading from nom2 makes the picture box show the resized copy rather than the
            ' original file.
            PictureBox1.Load(nom2.Text)
        Catch ex As Exception
            MsgBox("No se cargo la imagen")
        End Try
        ' This runs after the Try block, so Label11 shows the chosen path even when loading or
        ' resizing failed.
        Label11.Text = OpenFileDialog1.FileName


    End Sub

    ''' <summary>
    ''' Clears the background. The "---" markers written here are the values the load code treats as
    ''' having no image.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        PictureBox1.Image = Nothing
        Label11.Text = "---"
        nom2.Text = "---"
    End Sub

    Private Sub ResetPosicionToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResetPosicionToolStripMenuItem.Click
        ' Puts the Nombre label back at its default position, (3, 1).
        Nombre.Location = New Point(3, 1)
    End Sub

    ''' <summary>
    ''' Puts the Apellidos label back at (3, 16), just below where Nombre is reset.
    ''' </summary>
    Private Sub ResetPosicionToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResetPosicionToolStripMenuItem1.Click
        Apellidos.Location = New Point(3, 16)
    End Sub


End Class
