' Checks whether the MAC address in the Configuracion form's text field is listed in the
' mac_anulada table over the external MySQL connection, and applies the language choice stored in
' My.Settings.idioma. The check closes and reopens dbCon_ext itself, and closes it again after
' reading.
Imports MySql.Data.MySqlClient
Imports MySql.Data
Imports System.Management
Imports System.Data.SqlClient
Imports NITGEN.SDK.NBioBSP
Imports KNet.Crypt
Imports System.Web
Imports System.DirectoryServices


Partial Public Class form1
    Inherits System.Windows.Forms.Form


    Public Function existo_en_MAC_ANU() As Boolean
        If Not dbCon_ext Is Nothing Then
            dbCon_ext.Close()
        End If

        Try
            dbCon_ext.Open()
        Catch ex As Exception
            ' If the connection cannot be opened, the function returns the Boolean default, False,
            ' so the MAC counts as not listed.
            Exit Function
        End Try

        Dim val As Boolean = False
        Dim conn As MySqlCommand
        Dim rd As IDataReader

        conn = New MySqlCommand
        conn.Connection = dbCon_ext
        conn.CommandText = "select * from mac_anulada where (mac = @mac) "
        conn.Parameters.AddWithValue("@mac", Configuracion.mac.Text)
        conn.CommandType = CommandType.Text

        Try
            rd = conn.ExecuteReader()
        Catch ex As Exception
            Exit Function
        End Try

        ' Any matching row sets True, and duplicate rows change nothing.
        Do While rd.Read()
            val = True

        Loop

        rd.Close()
        rd = Nothing
        dbCon_ext.Close()
        existo_en_MAC_ANU = val

    End Function

    Public Sub revisar_idioma()

        Dim strProv As String

        strProv = My.Settings.idioma

        ' Every value other than "2" falls back to idioma_1.
        Select Case strProv

            Case "1"
                idioma_1()
                Exit Select
            Case "2"
                idioma_2()
            Case Else
                idioma_1()
        End Select

    End Sub

End Class
