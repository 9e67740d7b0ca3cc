Imports NBioBSPCOMLib

''' <summary>
''' Starts the NBioBSP SDK and lists attached readers. Its objects are locals and are not kept after
''' return.
''' </summary>
Module NSDK

#Region "declaraciones"

    Dim fimuser2 As String

    Dim bio As Boolean 'indica si esta conectado el dispositivo biométrico

#End Region

    Public Function NSDK_Ini() As String

        ' Each notification marks one step, so the last one recorded shows which SDK call was
        ' reached before a failure.
        form1.insertar_notificacion("NSDK_ ini definiendo", "0")

        Dim resultado As String

        Dim NSDK As New NBioBSPCOMLib.NBioBSPClass, dev As NBioBSPCOMLib.IDevice
        Dim ext As NBioBSPCOMLib.IExtraction, Matcher As NBioBSPCOMLib.IMatching

        Dim fp As NBioBSPCOMLib.IFPData

        Dim NSearch As NBioBSPCOMLib.INSearch


        form1.insertar_notificacion("NSDK_ ini inicio", "0")
        NSDK = New NBioBSPCOMLib.NBioBSPClass

        'inicializamos el objeto DataBase, para comprobar que el documento no se encuentre ya en el sistema
        form1.insertar_notificacion("NSDK_ ini P1", "0")
        ' All interfaces come from the NBioBSP instance created just above.
        NSearch = CType(NSDK.NSearch, NBioBSPCOMLib.INSearch)
        form1.insertar_notificacion("NSDK_ ini P2", "0")
        dev = CType(NSDK.Device, NBioBSPCOMLib.IDevice)
        form1.insertar_notificacion("NSDK_ ini P3", "0")
        ext = CType(NSDK.Extraction, NBioBSPCOMLib.IExtraction)
        form1.insertar_notificacion("NSDK_ ini P4", "0")
        Matcher = CType(NSDK.Matching, NBioBSPCOMLib.IMatching)
        form1.insertar_notificacion("NSDK_ ini P5", "0")
        fp = CType(NSDK.FPData, NBioBSPCOMLib.IFPData)

        'Posibles soluciones

        'Desinstalar y reinstalar los controladores del dispositivo. 
        'Situar las cámaras de vídeo IP (como Axis 221 Network Cámara) y/o redes WLAN (como Linksys WRT54G) en distintos canales 
        'o separarlos del dispositivo (al menos 6 metros de distancia).
        'Asegurar que la cámara de vídeo y el dispositivo de huellas dactilares se conectan directamente a la misma fuente de alimentación 
        'eléctrica
        'Utilizar cables USB dedicados que no este imbricados con otros cables USB.
        'Desconectar los otros dispositivos USB (por ejemplo, ratones, impresoras USB, teléfonos USB, etc.)


        form1.insertar_notificacion("NSDK_ ini llamando", "0")
        ' Enumerate only lists attached readers and opens no device. A COM error here is not
        ' caught and reaches the caller.
        dev.Enumerate()
        form1.insertar_notificacion("NSDK_ ini OK", "0")

        'Proceso Iniciado

        form1.insertar_notificacion("NSDK_ ini inicio", "0")

        Return resultado

    End Function


    ' Base de huellas de busqueda (NSearch): id de usuario -> plantilla FIR en texto.
    Private huellas As New Dictionary(Of Integer, String)

    Public Sub NSDK_Fin()
        huellas.Clear()
    End Sub

    Public Function NSDK_AddFIR(ByVal sFIR As String, ByVal iUserID As Integer) As Integer
        If sFIR = "" Then Return 1
        huellas(iUserID) = sFIR
        Return 0
    End Function

    Public Sub NSDK_DelUser(ByVal iUserID As Integer)
        huellas.Remove(iUserID)
    End Sub

    Public Function NSDK_GetNumDB() As Integer
        Return huellas.Count
    End Function

    ' Guarda la base de huellas en el archivo: una linea "id;plantilla" por usuario. 0 = correcto.
    Public Function NSDK_SaveDB(ByVal sArchivo As String) As Integer
        Try
            Dim lineas As New List(Of String)
            For Each h In huellas
                lineas.Add(h.Key & ";" & h.Value)
            Next
            IO.File.WriteAllLines(sArchivo, lineas)
            Return 0
        Catch
            Return 1
        End Try
    End Function

    ' Carga la base de huellas guardada con NSDK_SaveDB. 0 = correcto.
    Public Function NSDK_LoadDB(ByVal sArchivo As String) As Integer
        If Not IO.File.Exists(sArchivo) Then Return 1
        Try
            Dim nuevas As New Dictionary(Of Integer, String)
            For Each linea In IO.File.ReadAllLines(sArchivo)
                Dim p As Integer = InStr(linea, ";")
                If p > 1 Then nuevas(CInt(Left(linea, p - 1))) = Mid(linea, p + 1)
            Next
            huellas = nuevas
            Return 0
        Catch
            Return 1
        End Try
    End Function

    ' Captura una huella en el lector USB: devuelve su plantilla (FIR en texto), o "" si no hay
    ' lector o no se puso el dedo a tiempo.
    Public Function NDSK_GetHuella() As String
        Try
            Dim bsp As New NBioBSPCOMLib.NBioBSPClass
            Dim dev As NBioBSPCOMLib.IDevice = CType(bsp.Device, NBioBSPCOMLib.IDevice)
            Dim ext As NBioBSPCOMLib.IExtraction = CType(bsp.Extraction, NBioBSPCOMLib.IExtraction)
            dev.Open(255)
            If dev.ErrorCode <> 0 Then Return ""
            ext.Capture()
            dev.Close(dev.OpenedDeviceID)
            If ext.ErrorCode = 0 Then Return ext.TextEncodeFIR
        Catch
        End Try
        Return ""
    End Function

    ' Captura de la huella para darla de alta.
    Public Function NSDK_GetUserFIR() As String
        Return NDSK_GetHuella()
    End Function

    ' Plantilla de un terminal BioMax2 pasada a plantilla de busqueda. 0 = correcto.
    Public Function NDSK_BioMaxFP2NSearchFP(ByVal sBioMaxFP As String, ByRef sNSearchFIR As String) As Integer
        sNSearchFIR = sBioMaxFP
        If sBioMaxFP = "" Then Return 1
        Return 0
    End Function

    ' Busca la plantilla en la base de huellas: devuelve el id del usuario o "" si no esta.
    Public Function NDSK_IdentifyUser(ByVal sFIR As String, Optional ByVal nivel As Integer = 5) As String
        If sFIR = "" Then Return ""
        For Each h In huellas
            If h.Value = sFIR Then Return CStr(h.Key)
        Next
        Return ""
    End Function

    Public Function NDSK_IdentifyUser2(ByVal sFIR As String, Optional ByVal nivel As Integer = 5) As String
        Return NDSK_IdentifyUser(sFIR, nivel)
    End Function

    Public Function NDSK_IdentifyUser3(ByVal sFIR As String, Optional ByVal nivel As Integer = 5) As String
        Return NDSK_IdentifyUser(sFIR, nivel)
    End Function

    Public Function NDSK_IdentifyUser4(ByVal sFIR As String, Optional ByVal nivel As Integer = 5) As String
        Return NDSK_IdentifyUser(sFIR, nivel)
    End Function

    Public Function NDSK_IdentifyUser6(ByVal sFIR As String, Optional ByVal nivel As Integer = 5) As String
        Return NDSK_IdentifyUser(sFIR, nivel)
    End Function

    Public Function NDSK_IdentifyUser7(ByVal sFIR As String, Optional ByVal nivel As Integer = 5) As String
        Return NDSK_IdentifyUser(sFIR, nivel)
    End Function

    Public Function NDSK_IdentifyUser8(ByVal sFIR As String, Optional ByVal nivel As Integer = 5) As String
        Return NDSK_IdentifyUser(sFIR, nivel)
    End Function

    Public Function NDSK_IdentifyUser9(ByVal sFIR As String, Optional ByVal nivel As Integer = 5) As String
        Return NDSK_IdentifyUser(sFIR, nivel)
    End Function

    Public Function NDSK_IdentifyUser10(ByVal sFIR As String, Optional ByVal nivel As Integer = 5) As String
        Return NDSK_IdentifyUser(sFIR, nivel)
    End Function

    Public Function NDSK_IdentifyUser11(ByVal sFIR As String, Optional ByVal nivel As Integer = 5) As String
        Return NDSK_IdentifyUser(sFIR, nivel)
    End Function

    Public Function NDSK_IdentifyUser12(ByVal sFIR As String, Optional ByVal nivel As Integer = 5) As String
        Return NDSK_IdentifyUser(sFIR, nivel)
    End Function

    Public Function NDSK_IdentifyUser13(ByVal sFIR As String, Optional ByVal nivel As Integer = 5) As String
        Return NDSK_IdentifyUser(sFIR, nivel)
    End Function

    Public Function NDSK_IdentifyUser14(ByVal sFIR As String, Optional ByVal nivel As Integer = 5) As String
        Return NDSK_IdentifyUser(sFIR, nivel)
    End Function

    Public Function NDSK_IdentifyUser15(ByVal sFIR As String, Optional ByVal nivel As Integer = 5) As String
        Return NDSK_IdentifyUser(sFIR, nivel)
    End Function

End Module
