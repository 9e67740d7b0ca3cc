' Runs the fingerprint reader, keeps a heartbeat on disk, stores card reads and restarts a helper
' program, all on a partial part of the main form. iniciar_bar opens the device through the
' NBioBSPCOMLib objects and then stays inside hamster_II_Activo, whose polling loop holds the UI
' thread until CancelCapture is set or the form is disposed. sigo_vivo rewrites a timestamp and
' can go on to revision_cpower. extraer_Configuracion and regenerar_DK read the first line of
' files under the configuration folder and decrypt it with encriptador.
Imports Microsoft.Win32
Imports System.Threading
Imports System.Threading.Thread
Imports System.IO
Imports System.IO.Stream
Imports System.IO.Directory
Imports System.Runtime.InteropServices.Marshal
Imports System.Media
Imports System.Management
Imports System.Windows.Forms
Imports VelveNor.agente
Imports System.Web
Imports VelveNor.myftp
Imports System.Data.OleDb
Imports Util
Imports System.Drawing.Printing
Imports VelveNor.consulta_acciones_fichajes

Imports System.Text.RegularExpressions
Imports System.Drawing.Drawing2D
Imports System.Globalization.CultureInfo
Imports System.Diagnostics
Imports System.Threading.Timer
Imports System.DirectoryServices
Imports System.Runtime.InteropServices
Imports DxVBLib

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When True, sigo_vivo returns at once, so no heartbeat is written and revision_cpower is not
    ''' reached.
    ''' </summary>
    Private quiero_reiniciar As Boolean

    ''' <summary>
    ''' Set together in iniciar_bar; the capture loop reads only objDevice.
    ''' </summary>
    Private objNBioBSP As NBioBSPCOMLib.NBioBSP
    Private objDevice As NBioBSPCOMLib.IDevice
    Private objExtraction As NBioBSPCOMLib.IExtraction
    Private objMatching As NBioBSPCOMLib.IMatching
    Private objFPData As NBioBSPCOMLib.IFPData
    ''' <summary>
    ''' Stops the capture loop when True; hamster_II_Activo sets it to False each time it starts.
    ''' </summary>
    Private CancelCapture As Boolean
    ''' <summary>
    ''' Kills every process with the helper's name and checks again after WaitSeconds(10); if any
    ''' instance is still listed it jumps back to Retry. Once none is listed it launches the
    ''' executable from the resources folder and calls WaitSeconds(10) once more.
    ''' </summary>
    Public Sub proceso_restart_cp()




        Dim ram As System.Diagnostics.Process

        ' Target of the GoTo below; each retry repeats the kill pass.
        Retry:
        Try
            For Each ram In System.Diagnostics.Process.GetProcessesByName("CPower_VB")
                ram.Kill()
            Next
        Catch ex As Exception

        End Try


        WaitSeconds(10)

        Try

            Try
                For Each ram In System.Diagnostics.Process.GetProcessesByName("CPower_VB")
                    ' The first surviving process found restarts the kill pass; an empty list
                    ' falls through to the launch.
                    GoTo Retry
                Next

            Catch ex As Exception
                'si no hay ningun proceso se oculta
            End Try

            Try
                ' With Wait True and a 2000 ms timeout, Shell blocks for at most two seconds
                ' waiting on the launched program.
                Shell(Application.StartupPath & "\resources\CPower_VB.exe", AppWinStyle.NormalFocus, True, 2000)
            Catch ex As Exception
                'si falla no puedo hacer nada, quizas no este puesto el modo continuo
            End Try


        Catch ex As Exception
            'salir y no hay problema
        End Try

        WaitSeconds(10)

    End Sub

    ''' <summary>
    ''' Heartbeat: replaces imalive.dp with the current time as text, then runs revision_cpower if
    ''' CheckBox24 on the Configuracion form is ticked.
    ''' </summary>
    Public Sub sigo_vivo()
        Dim archivo As String = "c:\infobspr2\configuracion\imalive.dp"
        Dim mensaje As String

        If quiero_reiniciar = True Then Exit Sub

        ' The old copy is deleted first because OpenOrCreate does not truncate, so a shorter new
        ' timestamp would leave old characters at the end.
        If IO.File.Exists(archivo) Then 'existe borramos
            Try

                IO.File.Delete(archivo)

            Catch ex As Exception
            End Try
        End If

        ' The format comes from the current culture, so the file's text changes with regional
        ' settings.
        mensaje = Now.ToString


        Try

            Dim flujoescribe As FileStream = File.Open(archivo, FileMode.OpenOrCreate, FileAccess.Write)
            Dim escritor As New StreamWriter(flujoescribe)
            escritor.Write(mensaje)
            escritor.Close()

        Catch ex As Exception
        End Try


        Try
            ' An exception from the form or from revision_cpower is swallowed here.
            If My.Forms.Configuracion.CheckBox24.Checked = True Then
                revision_cpower()
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Writes datos to a new file in the tags folder. The name is built from the date and time text
    ''' with / \ - : space and . removed, so a time of day of 14:07:09.1234567 adds 1407091234567 to
    ''' the name.
    ''' </summary>
    Public Sub Escribir_Archivo_tag(ByVal datos As String)


        Dim fics As String
        ' Now.Date.ToString usually includes a midnight time part, so those zeros also end up in
        ' the name.
        fics = Now.Date.ToString & Now.TimeOfDay.ToString
        fics = Replace(fics, "/", "")
        fics = Replace(fics, "\", "")
        fics = Replace(fics, "-", "")
        fics = Replace(fics, ":", "")
        fics = Replace(fics, " ", "")
        fics = Replace(fics, ".", "")


        Dim path As String = "C:\infoBSPR2\tags\" & fics & ".dp"


        Try

            Dim flujoescribe As FileStream = File.Open(path, FileMode.OpenOrCreate, FileAccess.Write)
            Dim escritor As New StreamWriter(flujoescribe)
            escritor.Write(datos)
            escritor.Close()

        Catch ex As Exception
            ' A failed write is reported as a notification rather than thrown to the caller.
            insertar_notificacion("Fallo al guardar la lectura de la tarjeta: " & ex.Message, "0")
        End Try

    End Sub
    ''' <summary>
    ''' Same as Escribir_Archivo_tag, but the file goes to the tarjetas folder.
    ''' </summary>
    Public Sub Escribir_Archivo_tag_normal(ByVal datos As String)


        Dim fics As String
        fics = Now.Date.ToString & Now.TimeOfDay.ToString
        fics = Replace(fics, "/", "")
        fics = Replace(fics, "\", "")
        fics = Replace(fics, "-", "")
        fics = Replace(fics, ":", "")
        fics = Replace(fics, " ", "")
        fics = Replace(fics, ".", "")

        Dim path As String = "C:\infoBSPR2\tarjetas\" & fics & ".dp"


        Try

            Dim flujoescribe As FileStream = File.Open(path, FileMode.OpenOrCreate, FileAccess.Write)
            Dim escritor As New StreamWriter(flujoescribe)
            escritor.Write(datos)
            escritor.Close()

        Catch ex As Exception
            insertar_notificacion("Fallo al guardar la lectura de la tarjeta: " & ex.Message, "0")
        End Try

    End Sub
    ''' <summary>
    ''' Builds the NBioBSP object and keeps its device, extraction, matching and FPData interfaces
    ''' in the fields. It then opens device 4 and, if that succeeds, enters the capture loop, so
    ''' this call only returns after capture stops.
    ''' </summary>
    Public Sub iniciar_bar()
        objNBioBSP = New NBioBSPCOMLib.NBioBSP()

        objDevice = objNBioBSP.Device
        objExtraction = objNBioBSP.Extraction
        objMatching = objNBioBSP.Matching
        objFPData = objNBioBSP.FPData

        Dim Index As Integer
        objDevice.Enumerate()
        For Index = 0 To objDevice.EnumCount - 1

        Next
        ' Closes whatever device the library reports as open before opening again.
        objDevice.Close(objDevice.OpenedDeviceID)
        objDevice.Open(4)


        Try
            ' ErrorCode is read right after Open, so it reflects the result of that call.
            If objDevice.ErrorCode = 0 Then
                insertar_notificacion("Se inicio correctamente el Lector de Huellas Hamster II !", "0")
                hamster_II_Activo()
            Else
                insertar_notificacion("Fallo, no encontrado el Lector de Huellas Hamster II !", "0")

            End If
        Catch ex As Exception
            insertar_notificacion("Se detuvo la lectura del Lector de Huellas Hamster II: " & ex.Message, "0")
        End Try



    End Sub

    ''' <summary>
    ''' Polls objDevice.CheckFinger on the UI thread and calls DoEvents while no finger is present,
    ''' so the form still redraws and handles input.
    ''' </summary>
    Public Sub hamster_II_Activo()

        Dim Index As Integer

        CancelCapture = False '//Flag for canceling or exiting capture
        ' CancelCapture is also checked while the inner loop waits for a finger.
        While CancelCapture = False


            While CancelCapture = False AndAlso Not Me.IsDisposed AndAlso objDevice.CheckFinger = 0

                System.Windows.Forms.Application.DoEvents()


            End While

            ' Leaves the loop without reading a print when capture was cancelled or the form was
            ' disposed during the wait.
            If CancelCapture OrElse Me.IsDisposed Then Exit While


            ' Timer29 serves as a lockout: while it is enabled, a finger on the reader is ignored,
            ' and it is enabled right after each identification.
            If Timer29.Enabled = False Then
                textcompro.Text = ""
                tipo = "Fichaje"

                Dim huella As String = ""
                huella = NSDK.NDSK_GetHuella()


                Dim resultado1 As String
                resultado1 = UserIdentify(huella)

                Timer29.Enabled = True

            End If

            System.Windows.Forms.Application.DoEvents()


        End While

    End Sub
    ''' <summary>
    ''' Returns the first line of a file in the configuration folder, decrypted unless descencriptar
    ''' is False. Open and read errors are not caught here, so they reach the caller.
    ''' </summary>
    Public Function extraer_Configuracion(ByVal archivo As String, Optional ByVal descencriptar As Boolean = True) As String


        Dim cadena As String
        Dim flujolee As FileStream

        Dim path As String = "c:\infobspr2\configuracion\" & archivo
        Dim encriptador As encriptador

        encriptador = New encriptador

        flujolee = File.Open(path, FileMode.OpenOrCreate, FileAccess.Read)

        Dim leer As StreamReader
        leer = New StreamReader(flujolee)
        Dim resultado As String = leer.ReadLine()
        leer.Close()


        Select Case descencriptar
            Case False
                cadena = resultado
            Case True
                cadena = encriptador.DesEncriptarCadena(resultado)
        End Select
        Return cadena

    End Function
    ''' <summary>
    ''' Shows regdk on top, writes an encrypted "1" to BSPR2.sos, then blocks until BSPR2_gen_ok.dp
    ''' decrypts to "1". After that it reloads empresa, maquina and n_serie from their encrypted
    ''' files and saves the settings.
    ''' </summary>
    Private Sub regenerar_DK()

        Dim es_dk_gen_ok As String
        Dim encriptador As encriptador = New encriptador
        regdk.Show()
        regdk.TopMost = True
        regdk.Refresh()
        Try
            Dim path As String = "c:\DK\BSPR2.sos"

            Dim textoencri2 As String
            textoencri2 = encriptador.EncriptarCadena("1")
            Dim flujoescribeX As FileStream = File.Open(path, FileMode.OpenOrCreate, FileAccess.Write)
            Dim escribeescribeX As New StreamWriter(flujoescribeX)
            escribeescribeX.Write(textoencri2)
            escribeescribeX.Close()
        Catch ex As Exception
        End Try

        ' es_dk_gen_ok starts as Nothing, so the loop runs at least once. It polls with no pause
        ' and treats read errors as not ready yet.
        Do Until es_dk_gen_ok = "1" 'presentar pantalla de forzar la regenerar
            Try

                Dim path2 As String = "c:\DK\BSPR2_gen_ok.dp"
                If IO.File.Exists(path2) Then
                    Dim flujolee As FileStream = File.Open(path2, FileMode.OpenOrCreate, FileAccess.Read)
                    Dim leer As StreamReader = New StreamReader(flujolee)
                    Dim resultado As String = leer.ReadLine()
                    leer.Close()
                    es_dk_gen_ok = encriptador.DesEncriptarCadena(resultado)
                End If

            Catch ex As Exception
            End Try

        Loop

        regdk.TopMost = False
        regdk.Hide()


        Dim path3 As String = "c:\infoBSPR2\configuracion\emp.dp"
        ' A missing file leaves the current setting value unchanged.
        If IO.File.Exists(path3) Then 'existe
            Dim flujolee3 As FileStream = File.Open(path3, FileMode.OpenOrCreate, FileAccess.Read)
            Dim leer As StreamReader = New StreamReader(flujolee3)
            Dim resultado As String = leer.ReadLine()
            leer.Close()
            My.Settings.empresa = encriptador.DesEncriptarCadena(resultado)
        End If

        path3 = "c:\infoBSPR2\configuracion\maq.dp"
        If IO.File.Exists(path3) Then 'existe
            Dim flujolee3 As FileStream = File.Open(path3, FileMode.OpenOrCreate, FileAccess.Read)
            Dim leer As StreamReader = New StreamReader(flujolee3)
            Dim resultado As String = leer.ReadLine()
            leer.Close()
            My.Settings.maquina = encriptador.DesEncriptarCadena(resultado)
        End If

        path3 = "c:\infoBSPR2\configuracion\ns.dp"
        If IO.File.Exists(path3) Then 'existe
            Dim flujolee3 As FileStream = File.Open(path3, FileMode.OpenOrCreate, FileAccess.Read)
            Dim leer As StreamReader = New StreamReader(flujolee3)
            Dim resultado As String = leer.ReadLine()
            leer.Close()
            My.Settings.n_serie = encriptador.DesEncriptarCadena(resultado)
        End If
        ' Persists all three values, whether they were reloaded or left as they were.
        My.Settings.Save()

    End Sub



End Class
