Imports NBioBSPCOMLib

''' <summary>
''' Starts the NBioBSP SDK and lists attached readers. Its objects are locals and are not kept after
''' return.
''' </summary>
Module FingerprintSdkHelper

#Region "declaraciones"

    Dim fimuser2 As String

    Dim bio As Boolean 'indica si esta conectado el dispositivo biométrico

#End Region

    Public Function InitializeNsdk() As String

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


End Module
