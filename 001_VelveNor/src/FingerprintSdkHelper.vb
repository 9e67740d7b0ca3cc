Imports NBioBSPCOMLib

''' <summary>
''' Starts the NBioBSP SDK and lists attached readers. Its search engine (NSearch) keeps the base of
''' fingerprints the program identifies against.
''' </summary>
Module NSDK

#Region "declaraciones"

    Dim fimuser2 As String

    Dim bio As Boolean 'indica si esta conectado el dispositivo biométrico

    ' Base de huellas de busqueda del SDK (id de usuario -> plantilla FIR en texto).
    Dim NSearch As NBioBSPCOMLib.INSearch

#End Region

    Public Function NSDK_Ini() As String

        ' Each notification marks one step, so the last one recorded shows which SDK call was
        ' reached before a failure.
        form1.insertar_notificacion("NSDK_ ini definiendo", "0")

        Dim resultado As String

        Dim bsp As New NBioBSPCOMLib.NBioBSPClass, dev As NBioBSPCOMLib.IDevice
        Dim ext As NBioBSPCOMLib.IExtraction, Matcher As NBioBSPCOMLib.IMatching

        Dim fp As NBioBSPCOMLib.IFPData


        form1.insertar_notificacion("NSDK_ ini inicio", "0")
        bsp = New NBioBSPCOMLib.NBioBSPClass

        'inicializamos el objeto DataBase, para comprobar que el documento no se encuentre ya en el sistema
        form1.insertar_notificacion("NSDK_ ini P1", "0")
        ' All interfaces come from the NBioBSP instance created just above.
        NSearch = CType(bsp.NSearch, NBioBSPCOMLib.INSearch)
        NSearch.InitializeEngine()
        form1.insertar_notificacion("NSDK_ ini P2", "0")
        dev = CType(bsp.Device, NBioBSPCOMLib.IDevice)
        form1.insertar_notificacion("NSDK_ ini P3", "0")
        ext = CType(bsp.Extraction, NBioBSPCOMLib.IExtraction)
        form1.insertar_notificacion("NSDK_ ini P4", "0")
        Matcher = CType(bsp.Matching, NBioBSPCOMLib.IMatching)
        form1.insertar_notificacion("NSDK_ ini P5", "0")
        fp = CType(bsp.FPData, NBioBSPCOMLib.IFPData)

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
        ' La parte .NET del SDK (Sistema_Huellas_nuevo = "1"): lector USB y su base de busqueda.
        form1.m_NBioAPI = New NITGEN.SDK.NBioBSP.NBioAPI
        form1.m_IndexSearch = New NITGEN.SDK.NBioBSP.NBioAPI.IndexSearch(form1.m_NBioAPI)

        'Proceso Iniciado

        form1.insertar_notificacion("NSDK_ ini inicio", "0")

        Return resultado

    End Function


    ' Vacia la base de huellas (antes de NSDK_Ini no hay motor que vaciar).
    Public Sub NSDK_Fin()
        If NSearch IsNot Nothing Then NSearch.TerminateEngine()
    End Sub

    Public Function NSDK_AddFIR(ByVal sFIR As String, ByVal iUserID As Integer) As Integer
        If sFIR = "" Then Return 1
        NSearch.AddFIR(sFIR, iUserID)
        Return NSearch.ErrorCode
    End Function

    Public Sub NSDK_DelUser(ByVal iUserID As Integer)
        NSearch.RemoveUser(iUserID)
    End Sub

    Public Function NSDK_GetNumDB() As Integer
        Return NSearch.Count
    End Function

    ' Guarda la base de huellas en el archivo. 0 = correcto.
    Public Function NSDK_SaveDB(ByVal sArchivo As String) As Integer
        Try
            NSearch.SaveDBToFile(sArchivo)
            Return NSearch.ErrorCode
        Catch
            Return 1
        End Try
    End Function

    ' Carga la base de huellas guardada con NSDK_SaveDB. 0 = correcto.
    Public Function NSDK_LoadDB(ByVal sArchivo As String) As Integer
        NSearch.LoadDBFromFile(sArchivo)
        Return NSearch.ErrorCode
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

    ' Plantilla de un terminal BioMax2 pasada a plantilla de busqueda (en este SDK las dos son la
    ' misma plantilla en texto). 0 = correcto.
    Public Function NDSK_BioMaxFP2NSearchFP(ByVal sBioMaxFP As String, ByRef sNSearchFIR As String) As Integer
        sNSearchFIR = sBioMaxFP
        If sBioMaxFP = "" Then Return 1
        Return 0
    End Function

    ' Busca la plantilla en la base de huellas con el motor del SDK, al nivel de seguridad nivel
    ' (1-9): devuelve el id del usuario o "" si no esta.
    Public Function NDSK_IdentifyUser(ByVal sFIR As String, Optional ByVal nivel As Integer = 5) As String
        If sFIR = "" Then Return ""
        NSearch.IdentifyUser(sFIR, nivel)
        If NSearch.ErrorCode <> 0 Then Return ""
        Return CStr(NSearch.UserID)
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
