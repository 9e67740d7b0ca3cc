' Shows a page of nine family slots so the user can pick a free page and position, then hands that
' choice to altafamilia. Each page change first blanks all nine buttons with reset_familias, then
' actualizar_familias reads the `familias` rows for the page in pag and fills the matching buttons
' with their description and image. Clicking a slot button only records its number in pos. The
' query opens and closes the shared form1.dbCon every time, so nothing stays connected between
' page changes.
Imports MySql.Data.MySqlClient

Public Class Posfam

    ''' <summary>
    ''' Starts on page 1, slot 1. The back button starts disabled because there is no page 0.
    ''' </summary>
    Private Sub Posfam_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        reset_familias()
        pag.Text = "1"
        pos.Text = "1"
        ant.Enabled = False
        actualizar_familias()
    End Sub

    Private Sub TextBox6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.KeyChar = Chr(0)
    End Sub

    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Replacing the typed character with Chr(0) discards every keystroke, so pos and pag change
    ''' only through code, never by typing.
    ''' </summary>
    Private Sub pos_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pos.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub pos_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pos.TextChanged

    End Sub

    Private Sub pag_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pag.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub pag_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pag.TextChanged

    End Sub

    ''' <summary>
    ''' Each slot button sets only pos. The page stays whatever pag shows, so a choice is always the
    ''' pair of the current page and the clicked slot.
    ''' </summary>
    Private Sub fam1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fam1.Click
        pos.Text = "1"
    End Sub

    Private Sub fam2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fam2.Click
        pos.Text = "2"
    End Sub
    Private Sub fam3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fam3.Click
        pos.Text = "3"
    End Sub
    Private Sub fam4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fam4.Click
        pos.Text = "4"
    End Sub
    Private Sub fam5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fam5.Click
        pos.Text = "5"
    End Sub
    Private Sub fam6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fam6.Click
        pos.Text = "6"
    End Sub
    Private Sub fam7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fam7.Click
        pos.Text = "7"
    End Sub
    Private Sub fam8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fam8.Click
        pos.Text = "8"
    End Sub
    Private Sub fam9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fam9.Click
        pos.Text = "9"
    End Sub

    ''' <summary>
    ''' Pages run from 1 to 8. Val turns the text into a number, so "7" becomes 8. Assigning that
    ''' number back to Text stores "8", which disables sig, so the page can never pass 8.
    ''' </summary>
    Private Sub sig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sig.Click
        reset_familias()
        pag.Text = Val(pag.Text) + 1
        ant.Enabled = True
        If pag.Text = "8" Then
            sig.Enabled = False
        End If
        actualizar_familias()

    End Sub

    
    ''' <summary>
    ''' This mirrors sig_Click. Going from "2" to "1" disables ant, so the page never drops below 1.
    ''' </summary>
    Private Sub ant_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ant.Click
        reset_familias()
        pag.Text = Val(pag.Text) - 1
        sig.Enabled = True
        If pag.Text = "1" Then
            ant.Enabled = False
        End If
        actualizar_familias()
    End Sub

    ''' <summary>
    ''' The selection is copied into altafamilia's own pag and pos boxes. The form is only hidden,
    ''' so its controls and current page are kept for the next time it is shown.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        altafamilia.pag.Text = pag.Text
        altafamilia.pos.Text = pos.Text
        Me.Hide()
    End Sub

    ''' <summary>
    ''' This must run before actualizar_familias. The query only writes slots that have a row, so
    ''' without this a slot left empty on the new page would still show the previous page's text and
    ''' image.
    ''' </summary>
    Private Sub reset_familias()

        fam1.Text = ""
        fam2.Text = ""
        fam3.Text = ""
        fam4.Text = ""
        fam5.Text = ""
        fam6.Text = ""
        fam7.Text = ""
        fam8.Text = ""
        fam9.Text = ""


        fam1.Image = Nothing
        fam2.Image = Nothing
        fam3.Image = Nothing
        fam4.Image = Nothing
        fam5.Image = Nothing
        fam6.Image = Nothing
        fam7.Image = Nothing
        fam8.Image = Nothing
        fam9.Image = Nothing

    End Sub

    ''' <summary>
    ''' The connection is closed first because opening a connection that is already open would
    ''' throw. If form1.dbCon is Nothing, Close is skipped and the Open call throws. That exception
    ''' is caught, shown in a message box, and the method exits with all slots blank.
    ''' </summary>
    Private Sub actualizar_familias()
        Dim ret As Boolean = True
        If form1.dbCon IsNot Nothing Then
            form1.dbCon.Close()
        End If

        Try
            form1.dbCon.Open()
        Catch ex As Exception
            MsgBox(ex.Message)
            ret = False
        End Try
        If Not ret Then Exit Sub

        Dim dbCmd As New MySqlCommand
        dbCmd.Connection = form1.dbCon
        ' Filters on the page held in pag; pag.Text is passed as the @pagina parameter.
        dbCmd.CommandText = "SELECT * FROM `familias` WHERE pagina = @pagina;"
        dbCmd.Parameters.AddWithValue("@pagina", pag.Text)
        dbCmd.CommandType = CommandType.Text
        Dim myReader As IDataReader = dbCmd.ExecuteReader()





        While myReader.Read
            Dim imagen As Byte()
            ' posicion is compared as text. A value outside "1" to "9" matches no Case and fills
            ' no slot. If two rows share a position on the same page, the later row overwrites the
            ' earlier one.
            Dim pos As String = myReader("posicion")

            Select Case pos
                Case "1"
                    fam1.Text = myReader("descripcion")
                    ' A missing or unreadable image raises an exception inside this Try. The empty
                    ' Catch swallows it, so the button keeps its description and simply has no
                    ' image.
                    Try
                        imagen = myReader("imagen")
                        ' PictureBox1 serves as a scratch target. Bytes_imagen receives the bytes,
                        ' the stored file name and PictureBox1, and the button then takes whatever
                        ' Image PictureBox1 holds afterwards.
                        form1.Bytes_imagen(imagen, myReader("filename"), PictureBox1)
                        fam1.Image = PictureBox1.Image
                    Catch ex As Exception
                    End Try


                Case "2"
                    fam2.Text = myReader("descripcion")
                    Try
                        imagen = myReader("imagen")
                        form1.Bytes_imagen(imagen, myReader("filename"), PictureBox1)
                        fam2.Image = PictureBox1.Image
                    Catch ex As Exception
                    End Try

                Case "3"
                    fam3.Text = myReader("descripcion")
                    Try
                        imagen = myReader("imagen")
                        form1.Bytes_imagen(imagen, myReader("filename"), PictureBox1)
                        fam3.Image = PictureBox1.Image
                    Catch ex As Exception
                    End Try

                Case "4"
                    fam4.Text = myReader("descripcion")
                    Try
                        imagen = myReader("imagen")
                        form1.Bytes_imagen(imagen, myReader("filename"), PictureBox1)
                        fam4.Image = PictureBox1.Image
                    Catch ex As Exception
                    End Try

                Case "5"
                    fam5.Text = myReader("descripcion")
                    Try
                        imagen = myReader("imagen")
                        form1.Bytes_imagen(imagen, myReader("filename"), PictureBox1)
                        fam5.Image = PictureBox1.Image
                    Catch ex As Exception
                    End Try

                Case "6"
                    fam6.Text = myReader("descripcion")
                    Try
                        imagen = myReader("imagen")
                        form1.Bytes_imagen(imagen, myReader("filename"), PictureBox1)
                        fam6.Image = PictureBox1.Image
                    Catch ex As Exception
                    End Try

                Case "7"
                    fam7.Text = myReader("descripcion")
                    Try
                        imagen = myReader("imagen")
                        form1.Bytes_imagen(imagen, myReader("filename"), PictureBox1)
                        fam7.Image = PictureBox1.Image
                    Catch ex As Exception
                    End Try

                Case "8"
                    fam8.Text = myReader("descripcion")
                    Try
                        imagen = myReader("imagen")
                        form1.Bytes_imagen(imagen, myReader("filename"), PictureBox1)
                        fam8.Image = PictureBox1.Image
                    Catch ex As Exception
                    End Try

                Case "9"
                    fam9.Text = myReader("descripcion")
                    Try
                        imagen = myReader("imagen")
                        form1.Bytes_imagen(imagen, myReader("filename"), PictureBox1)
                        fam9.Image = PictureBox1.Image
                    Catch ex As Exception
                    End Try


            End Select


        End While

        ' The reader is closed before the connection, so the connection is not closed while a
        ' reader on it is still open.
        myReader.Close()
        myReader = Nothing

        form1.dbCon.Close()

    End Sub

End Class
