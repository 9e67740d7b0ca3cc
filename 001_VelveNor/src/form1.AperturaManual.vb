' Records a manual door opening as a granted access row in the MySQL accesos table, then reports
' it in the status bar and, unless turned off in settings, as a tray balloon.
Imports MySql.Data.MySqlClient
Imports System.Management
Imports NITGEN.SDK.NBioBSP
Imports System.Drawing.Imaging 'libreria ImageFormat
Imports System.Data.SqlClient



Partial Public Class form1
    Inherits System.Windows.Forms.Form

  

    Sub acc_man(ByVal puerta As String)

        ' The date is stored as text with a four-digit year first and slashes, while the hour is
        ' stored separately as the time-of-day string.
        Dim fecha_sistema = Format(Now.Date, "yyyy/MM/dd")
        ' Closing first keeps Open from failing when the shared connection was left open.
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim salir_cmd As New MySqlCommand
        Try
        salir_cmd.CommandText = "INSERT INTO accesos(codusuario,usuario, fecha,hora,Puerta,Resultado) values('0','Apertura Manual',@fecha,@hora,@puerta,'Apertura Concedida')"
        salir_cmd.Parameters.AddWithValue("@fecha", fecha_sistema)
        salir_cmd.Parameters.AddWithValue("@hora", Now.TimeOfDay.ToString)
        salir_cmd.Parameters.AddWithValue("@puerta", puerta)
        salir_cmd.CommandType = CommandType.Text
        salir_cmd.Connection = dbCon
        salir_cmd.ExecuteNonQuery()
        Finally
            ' This runs even if the insert throws, so the shared connection is closed; the
            ' exception still propagates, so no status or balloon is shown.
            dbCon.Close()
            salir_cmd.Dispose()
        End Try
        ToolStripStatusLabel1.Text = "Ultimo Acceso: Puerta Nº " & puerta & " por Apertura Manual a las " & Now & ", resultado: Apertura Concedida "
        NotifyIcon1.BalloonTipTitle = "GarriNo - Acceso"
        NotifyIcon1.BalloonTipText = "Puerta Nº " & puerta & " por Apertura Manual a las " & Now & ", resultado: Apertura Concedida"
        ' Any no_globos value other than "1" shows the balloon.
        If My.Settings.no_globos <> "1" Then

            NotifyIcon1.ShowBalloonTip(1000)
        End If


    End Sub

   

End Class
