' Builds a per-terminal rate table in MySQL and fills it with one row for every weekday and hourly
' slot. The table is created with only an auto-increment `id` key, and one ALTER statement per
' column then adds five text columns. Next, 7 × 24 = 168 rows are inserted, each carrying the same
' `tarifa`, `familia` and `dto` values. The code relies on the shared form fields `dbCon`, `cm`,
' `sql` and `BD`, and it updates a progress label on `tpvs` while the rows go in.
Imports MySql.Data
Imports MySql.Data.MySqlClient

Imports System.Windows.Forms
Imports Microsoft.VisualBasic.Strings
Imports System.Net.Mail
Imports System.Drawing.Printing
Imports System.Management
Imports System.IO.Ports

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Wraps an identifier in backticks and doubles any backtick inside it, so that a name such as
    ''' a`b becomes `a``b` and cannot end the quoting early. Nothing is treated as an empty string
    ''' and yields ``.
    ''' </summary>
    Private Function nombre_sql(ByVal nombre As String) As String
        If nombre Is Nothing Then nombre = ""
        Return "`" & nombre.Replace("`", "``") & "`"
    End Function

    Sub crear_tabla_tarifas(ByVal tpv As String, ByVal tarifa As String, familia As String, dto As String)

        '=========================================================================================================================================================================
        ' CREACION DE LA TABLA DE TARIFAS
        '=========================================================================================================================================================================

        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        ' The connection is closed before it is opened, because calling Open on an already open
        ' connection throws.
        dbCon.Open()

        ' The table is created with only its key, and each column is added by a separate
        ' statement. If any statement fails, control jumps straight to the Catch, and no later
        ' statements in this block run.
        Try
            '=======================================================================================================================================
            ' Creamos la tabla y le insertamos las columnas
            '=======================================================================================================================================
            sql = "CREATE TABLE " & nombre_sql(BD) & "." & nombre_sql(tpv) & " (  `id` int(11) NOT NULL AUTO_INCREMENT,  PRIMARY KEY (`id`)) ENGINE=InnoDB;"

            cm = New MySqlCommand
            cm.CommandText = sql
            cm.CommandType = CommandType.Text
            cm.Connection = dbCon
            cm.ExecuteNonQuery()

            ' Every added column is a nullable varchar, so all values, including day and hour, are
            ' stored as text.
            sql = "ALTER TABLE " & nombre_sql(BD) & "." & nombre_sql(tpv) & " " & _
                   "ADD COLUMN `Dia_Semana` varchar(20) NULL DEFAULT 0;"
            cm = New MySqlCommand
            cm.CommandText = sql
            cm.CommandType = CommandType.Text
            cm.Connection = dbCon
            cm.ExecuteNonQuery()

            sql = "ALTER TABLE " & nombre_sql(BD) & "." & nombre_sql(tpv) & " " & _
                   "ADD COLUMN `Tramo_horario` varchar(20) NULL DEFAULT 0;"
            cm = New MySqlCommand
            cm.CommandText = sql
            cm.CommandType = CommandType.Text
            cm.Connection = dbCon
            cm.ExecuteNonQuery()

            sql = "ALTER TABLE " & nombre_sql(BD) & "." & nombre_sql(tpv) & " " & _
                   "ADD COLUMN `tarifa` varchar(10) NULL DEFAULT 0;"
            cm = New MySqlCommand
            cm.CommandText = sql
            cm.CommandType = CommandType.Text
            cm.Connection = dbCon
            cm.ExecuteNonQuery()

            sql = "ALTER TABLE " & nombre_sql(BD) & "." & nombre_sql(tpv) & " " & _
                   "ADD COLUMN `familia` varchar(10) NULL DEFAULT 0;"
            cm = New MySqlCommand
            cm.CommandText = sql
            cm.CommandType = CommandType.Text
            cm.Connection = dbCon
            cm.ExecuteNonQuery()

            sql = "ALTER TABLE " & nombre_sql(BD) & "." & nombre_sql(tpv) & " " & _
                   "ADD COLUMN `dto` varchar(10) NULL DEFAULT 0;"
            cm = New MySqlCommand
            cm.CommandText = sql
            cm.CommandType = CommandType.Text
            cm.Connection = dbCon
            cm.ExecuteNonQuery()


        Catch ex As Exception
            ' After the error is reported, execution does not stop. It carries on to the row
            ' inserts below.
            gestion_de_error(ex.ToString)
        End Try

        '=======================================================================================================================================
        ' Creamos las filas
        '=======================================================================================================================================
        Dim hora As Integer
        ' The outer loop covers days 1 to 7 and the inner loop covers hours 0 to 23, giving 168
        ' inserts.
        For dia As Integer = 1 To 7
            For hora = 0 To 23
                tpvs.Refresh()
                ' For dia = 3 and hora = 12, Int(42.857) − 1 = 41 and Int(52.17) = 52, so the
                ' label reads "41,52 %". The subtraction binds tighter than &, so it applies
                ' before the text is joined. Refresh repaints the form between inserts.
                tpvs.Label10.Text = "Espere por favor ... Procesado " & Int(dia / 7 * 100) - 1 & "," & Int(hora / 23 * 100) & " %"

                ' Database and table names cannot be parameters, so they are quoted through
                ' nombre_sql. The data values go through @ parameters.
                sql = "INSERT INTO " & nombre_sql(BD) & "." & nombre_sql(tpv) & "(Dia_Semana,Tramo_Horario,Tarifa,familia,dto) " & _
                                "values( @dia,@hora,@tarifa,@familia,@dto )"


                cm = New MySqlCommand
                cm.CommandText = sql
                cm.CommandType = CommandType.Text
                cm.Connection = dbCon
                ' Day and hour are converted to strings to match the varchar columns.
                cm.Parameters.AddWithValue("@dia", CStr(dia))
                cm.Parameters.AddWithValue("@hora", CStr(hora))
                cm.Parameters.AddWithValue("@tarifa", tarifa)
                cm.Parameters.AddWithValue("@familia", familia)
                cm.Parameters.AddWithValue("@dto", dto)
                cm.ExecuteNonQuery()

            Next
        Next

        ' The connection is closed only after all 168 inserts have run.
        dbCon.Close()

    End Sub
    
End Class
