' Loads one user row, selected by ID, into the labels, status indicators and picture box of the
' bienv form. Each column is read into its control as the row is read, with some columns guarded
' so that a failed read skips only that field. The dbCon connection is reopened at the start and
' closed again once the reader is done.
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox

    Public Sub cargar_Datos_para_bienv(ByVal id As String)
        Dim bienvscreen As bienv = bienv

        ' Closing first means Open runs on a closed connection, because opening an already open
        ' MySqlConnection throws.
        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim cmdg As New MySql.Data.MySqlClient.MySqlCommand
        Dim readerg As IDataReader
        cmdg.Connection = dbCon
        ' The ID is passed as a parameter rather than joined into the SQL text.
        cmdg.CommandText = "SELECT * FROM `USUARIOS` WHERE `ID`=@id;"
        cmdg.Parameters.AddWithValue("@id", id)
        cmdg.CommandType = CommandType.Text
        readerg = cmdg.ExecuteReader()

        Dim b As Integer
        Dim imagen_u As Byte()
        Dim filename_u As String
        While readerg.Read
            ' Clearing the image first means a row whose photo never loads leaves the box empty.
            bienvscreen.PictureBox2.Image = Nothing
            bienvscreen.cod.Text = readerg("id")
            bienvscreen.nombre.Text = readerg("nombre")
            ' A NULL or missing surname is skipped, and the label is left empty.
            Try
                bienvscreen.apellidos.Text = readerg("APELLIDOS")
            Catch
                bienvscreen.apellidos.Text = ""
            End Try

            bienvscreen.telefono.Text = readerg("telefono")
            bienvscreen.email.Text = readerg("email")
            bienvscreen.falta.Text = readerg("fechaalta")
            bienvscreen.cargo.Text = readerg("CARGO")
            bienvscreen.anacimiento.Text = readerg("ANACIMIENTO")
            bienvscreen.infoextra.Text = readerg("INFOEXTRA")
            ' If the card column cannot be read, the label keeps its earlier text; surnames are
            ' cleared instead.
            Try
                bienvscreen.n_tarjeta.Text = readerg("tarjeta")
            Catch ex As Exception

            End Try

            ' For example, activo = 1 shows ca and hides ci; 0 or any other value does the
            ' reverse.
            b = readerg("activo")
            If b = 1 Then
                bienvscreen.ca.Visible = True
                bienvscreen.ci.Visible = False
            Else
                bienvscreen.ca.Visible = False
                bienvscreen.ci.Visible = True
            End If
            Try
                filename_u = readerg("filename")
            Catch
            End Try

            Try
                imagen_u = readerg("imagen")
            Catch ex As Exception

            End Try

            Try
                ' A NULL filename ends the loop before any photo is loaded.
                If readerg("filename") Is DBNull.Value Then
                    Exit While
                End If
            Catch
            End Try

            Try
                ' Exit While runs only if this call raises no exception, so the first row whose
                ' photo loads is the one shown.
                Bytes_imagen(imagen_u, filename_u, bienvscreen.PictureBox2)
                Exit While
            Catch
            End Try

        End While
        bienvscreen = Nothing
        ' The reader is closed before its connection.
        readerg.Close()
        dbCon.Close()
    End Sub

End Class
