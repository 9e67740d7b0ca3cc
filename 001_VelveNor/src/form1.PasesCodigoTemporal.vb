' Records one more use of a temporary access code in MySQL. It reads the code's row to get its
' pass count and first-use date, then writes the count back incremented by one. When the stored
' first-use date is "0", it also stamps today's date. It shares the form's dbCon5 connection,
' closing and reopening it around each step, and reuses one command object so the @codigo
' parameter carries into the update.
Imports System.Web
Imports KWIN
Imports KNet
Imports System.Management
Imports System.Security.Cryptography
Imports NITGEN.SDK.NBioBSP
Imports NBioAPI_Type = NITGEN.SDK.NBioBSP.NBioAPI.Type
Imports System.Data.OleDb
Imports System.Math
Imports Interop
Imports MySql.Data.MySqlClient
Imports Interop.NBioBSPCOMLib

Partial Public Class form1
    Inherits Form

    Sub update_pases_cod_temporal(ByVal codigo As String)
        Dim readeri As IDataReader
        Dim comando As MySqlCommand
        Dim Fecha_primer_uso As String
        Dim pases_consumidos As Integer
        Dim fecha_de_hoy_sola As String
        If Not dbCon5 Is Nothing Then
            dbCon5.Close()
        End If
        dbCon5.Open()
        comando = New MySqlCommand()
        comando.Connection = dbCon5
        comando.CommandText = "select * from Codigos_de_Acceso_Temporales where codigo = @codigo;"
        comando.Parameters.AddWithValue("@codigo", codigo)
        comando.CommandType = CommandType.Text
        Try
            readeri = comando.ExecuteReader()
        Catch
            ' A failed query ends the method silently, with nothing updated.
            Return
        End Try
        Do While (readeri.Read)
            ' If several rows match, the last one read wins; a stored 4 becomes 5.
            pases_consumidos = Int(readeri("pases_consumidos")) + 1
            Fecha_primer_uso = readeri("Fecha_primer_uso")
        Loop
        readeri = Nothing
        dbCon5.Close()
        If Not dbCon5 Is Nothing Then
            dbCon5.Close()
        End If
        dbCon5.Open()
        fecha_de_hoy_sola = Format(Now.Date, "yyyy/MM/dd")
        ' A stored "0" marks a code never used, so only the first use writes fecha_primer_uso, as
        ' yyyy/MM/dd.
        If Fecha_primer_uso <> "0" Then
            comando.CommandText = "update Codigos_de_Acceso_Temporales set pases_consumidos= @pases where codigo = @codigo;"
            ' @codigo added for the select is still in the parameter collection, so the update
            ' targets the same row.
            comando.Parameters.AddWithValue("@pases", CStr(pases_consumidos))
        Else
            comando.CommandText = "update Codigos_de_Acceso_Temporales set pases_consumidos= @pases, fecha_primer_uso = @fecha where codigo = @codigo;"
            comando.Parameters.AddWithValue("@pases", CStr(pases_consumidos))
            comando.Parameters.AddWithValue("@fecha", fecha_de_hoy_sola)
        End If

        comando.CommandType = CommandType.Text
        comando.Connection = dbCon5
        comando.ExecuteNonQuery()
        dbCon5.Close()
    End Sub

End Class
