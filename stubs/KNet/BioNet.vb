' Stands in for KNet's BioNet class: one access terminal (card readers, keypad, display, relays,
' digital outputs, UARTs with the fingerprint module) reached over UDP, TCP or a serial line.
' Written from VelveNor's calls only. Each command goes to the stand-in terminal (stubs/Terminal,
' role AccessTerminal) as one text message "Name<tab>arg<tab>arg..."; what the terminal sends
' back ("OnTrack<tab>$1234567890", "OnKey<tab>5", "AnsInputUART<tab>1<tab>FIM16<tab>data" ...)
' is raised as the event of that name on the thread that created or opened the object.
' Every method returns 0 when the command was sent, 1 when no link is open or it failed.
Public Class BioNet
    Public Event OnTrack(ByVal Track As String)
    Public Event OnKey(ByVal Key As String)
    Public Event AnsInputUART(ByVal NumUART As Byte, ByVal Ins As String, ByVal Data As String)
    Public Event AnsInputFP(ByVal Ins As String, ByVal Data As String)
    Public Event IdentificationRequest(ByVal FPID As String)
    Public Event AnsWriteDisplay()
    Public Event TCPClose()
    Public Event TCPError(ByVal Number As Integer, ByVal Description As String)
    Public Event AnsTestNodeLink()
    Public Event AnsHotReset()
    Public Event AnsActivateDigitalOutput()
    Public Event AnsActivateRelay()
    Public Event OnDigitalInput(ByVal DigInput As Byte)
    Public Event AnsGetFirmwareVersion(ByVal Code1 As Byte, ByVal Code2 As Byte)
    Public Event AnsGetFirmwareVersion3(ByVal Code1 As Byte, ByVal Code2 As Byte, ByVal Code3 As Byte)
    Public Event AnsSetConfig(ByVal Param As Byte)
    Public Event AnsSetConfigNet(ByVal Param As Byte)
    Public Event AnsGetConfig(ByVal Param As Byte, ByVal ValPar As Byte)
    Public Event AnsGetConfigNet(ByVal Param As Byte, ByVal ValPar As String)
    Public Event NodeTimeOut()
    Public Event ErrOpCode()
    Public Event FrameDelay()
    Public Event FrameError()

    Private m_oEnlace As New Enlace(AddressOf Raise, AddressOf Cerrado)

    Public ReadOnly Property GetVersion As String
        Get
            Return "VER" & GetType(BioNet).Assembly.GetName().Version.ToString(3)
        End Get
    End Property

    ''' <summary>The terminal at sIP listens on iRemotePort; its messages come to iLocalPort here.</summary>
    Public Function OpenPortUDP(ByVal sIP As String, ByVal iRemotePort As Integer, ByVal iLocalPort As Integer) As Byte
        Return m_oEnlace.AbrirUDP(sIP, iRemotePort, iLocalPort, "BioNet")
    End Function

    Public Function OpenPortTCP(ByVal sIP As String, ByVal iPort As Integer, ByVal iOpt As Integer) As Byte
        Return m_oEnlace.AbrirTCP(sIP, iPort, "BioNet")
    End Function

    Public Function OpenPortCom(ByVal iCommPort As Byte, ByVal sSettings As String) As Byte
        Return m_oEnlace.AbrirSerie(iCommPort & "," & sSettings, "BioNet")
    End Function

    Public Function ClosePort() As Byte
        m_oEnlace.Cerrar()
        Return 0
    End Function

    Public Function SetUpBiomax2(ByVal bOpt As Byte) As Byte
        Return m_oEnlace.Enviar("SetUpBiomax2", bOpt)
    End Function

    Public Function SetUpKBio2(ByVal bOpt As Byte) As Byte
        Return m_oEnlace.Enviar("SetUpKBio2", bOpt)
    End Function

    ''' <summary>Pulses relay Relay (0 = first) for Time tenths of a second.</summary>
    Public Function ActivateRelay(ByVal Relay As Byte, ByVal Time As Byte) As Byte
        Return m_oEnlace.Enviar("ActivateRelay", Relay, Time)
    End Function

    Public Function ActivateDigitalOutput(ByVal Output As Byte, ByVal Time As Byte) As Byte
        Return m_oEnlace.Enviar("ActivateDigitalOutput", Output, Time)
    End Function

    ''' <summary>Text of two 20-character display lines.</summary>
    Public Function WriteDisplay(ByVal Text As String) As Byte
        Return m_oEnlace.Enviar("WriteDisplay", Text)
    End Function

    Public Function WriteDisplay2(ByVal Text As String, ByVal Attrib As Byte, ByVal Time As Byte) As Byte
        Return m_oEnlace.Enviar("WriteDisplay2", Attrib, Time, Text)
    End Function

    Public Function EnableOptBar() As Byte
        Return m_oEnlace.Enviar("EnableOptBar")
    End Function

    Public Function DisableOptBar() As Byte
        Return m_oEnlace.Enviar("DisableOptBar")
    End Function

    ''' <summary>Sends Ins/Data to the device on UART NumUART (the fingerprint module: "FIM16" = capture).</summary>
    Public Function OutputUART(ByVal NumUART As Byte, ByVal Ins As String, ByVal Data As String) As Byte
        Return m_oEnlace.Enviar("OutputUART", NumUART, Ins, Data)
    End Function

    Public Function HotReset() As Byte
        Return m_oEnlace.Enviar("HotReset")
    End Function

    Public Function TestNodeLink() As Byte
        Return m_oEnlace.Enviar("TestNodeLink")
    End Function

    Public Function GetFirmwareVersion() As Byte
        Return m_oEnlace.Enviar("GetFirmwareVersion")
    End Function

    Public Function GetFirmwareVersion3() As Byte
        Return m_oEnlace.Enviar("GetFirmwareVersion3")
    End Function

    Public Function TxDigitalInput() As Byte
        Return m_oEnlace.Enviar("TxDigitalInput")
    End Function

    Private Sub Cerrado(ByVal iNumero As Integer, ByVal sDescripcion As String)
        If iNumero = 0 Then RaiseEvent TCPClose() Else RaiseEvent TCPError(iNumero, sDescripcion)
    End Sub

    Private Sub Raise(ByVal s() As String)
        Select Case s(0)
            Case "OnTrack" : RaiseEvent OnTrack(s(1))
            Case "OnKey" : RaiseEvent OnKey(s(1))
            Case "AnsInputUART" : RaiseEvent AnsInputUART(CByte(s(1)), s(2), s(3))
            Case "AnsInputFP" : RaiseEvent AnsInputFP(s(1), s(2))
            Case "IdentificationRequest" : RaiseEvent IdentificationRequest(s(1))
            Case "AnsWriteDisplay" : RaiseEvent AnsWriteDisplay()
            Case "AnsTestNodeLink" : RaiseEvent AnsTestNodeLink()
            Case "AnsHotReset" : RaiseEvent AnsHotReset()
            Case "AnsActivateDigitalOutput" : RaiseEvent AnsActivateDigitalOutput()
            Case "AnsActivateRelay" : RaiseEvent AnsActivateRelay()
            Case "OnDigitalInput" : RaiseEvent OnDigitalInput(CByte(s(1)))
            Case "AnsGetFirmwareVersion" : RaiseEvent AnsGetFirmwareVersion(CByte(s(1)), CByte(s(2)))
            Case "AnsGetFirmwareVersion3" : RaiseEvent AnsGetFirmwareVersion3(CByte(s(1)), CByte(s(2)), CByte(s(3)))
            Case "AnsSetConfig" : RaiseEvent AnsSetConfig(CByte(s(1)))
            Case "AnsSetConfigNet" : RaiseEvent AnsSetConfigNet(CByte(s(1)))
            Case "AnsGetConfig" : RaiseEvent AnsGetConfig(CByte(s(1)), CByte(s(2)))
            Case "AnsGetConfigNet" : RaiseEvent AnsGetConfigNet(CByte(s(1)), s(2))
            Case "NodeTimeOut" : RaiseEvent NodeTimeOut()
            Case "ErrOpCode" : RaiseEvent ErrOpCode()
            Case "FrameDelay" : RaiseEvent FrameDelay()
            Case "FrameError" : RaiseEvent FrameError()
        End Select
    End Sub
End Class

''' <summary>
''' The link under BioNet, BioKSP and TCPClient: a UDP socket, a TCP connection (as client, or the
''' connections a TCP server accepts) or a serial line. A message is one UTF-8 text, fields split by
''' tabs (the last field may hold tabs); one datagram each on UDP, length-prefixed on a stream.
''' Received messages are handed to the owner on the SynchronizationContext of its creator or opener.
''' </summary>
Friend Class Enlace
    Private m_oRecibir As Action(Of String()), m_oCerrado As Action(Of Integer, String)
    ''' <summary>Fields every message of the owner carries before the event's own (BioKSP: AppId, NodeId).</summary>
    Public Extra As Integer
    Private m_oCtx As SynchronizationContext = If(SynchronizationContext.Current, New SynchronizationContext)
    Private m_oUdp As UdpClient, m_oDest As IPEndPoint
    Private m_oServidor As TcpListener
    Private m_oFlujos As New List(Of IO.Stream)
    Private m_oSerie As IO.Ports.SerialPort, m_bCrudo As Boolean

    Public Sub New(ByVal oRecibir As Action(Of String()), ByVal oCerrado As Action(Of Integer, String))
        m_oRecibir = oRecibir
        m_oCerrado = oCerrado
    End Sub

    Public ReadOnly Property Abierto As Boolean
        Get
            Return m_oUdp IsNot Nothing OrElse m_oServidor IsNot Nothing OrElse m_oFlujos.Count > 0
        End Get
    End Property

    Private Sub Captura()
        If SynchronizationContext.Current IsNot Nothing Then m_oCtx = SynchronizationContext.Current
    End Sub

    Public Function AbrirUDP(ByVal sIP As String, ByVal iRemoto As Integer, ByVal iLocal As Integer, ByVal sTipo As String) As Byte
        Dim oIP As IPAddress = Nothing
        If Abierto OrElse Not IPAddress.TryParse(sIP, oIP) Then Return 1
        Try
            m_oUdp = New UdpClient(iLocal)
        Catch
            Return 2
        End Try
        Captura()
        m_oDest = New IPEndPoint(oIP, iRemoto)
        Dim oUdp As UdpClient = m_oUdp
        Dim oHilo As New Thread(Sub() RecibirUDP(oUdp)) With {.IsBackground = True}
        oHilo.Start()
        Return Enviar("OpenPort", sTipo)
    End Function

    Public Function AbrirTCP(ByVal sIP As String, ByVal iPuerto As Integer, ByVal sTipo As String) As Byte
        If Abierto Then Return 1
        Try
            Dim oCliente As New Sockets.TcpClient
            oCliente.Connect(sIP, iPuerto)
            Captura()
            Empezar(oCliente.GetStream())
        Catch
            Return 2
        End Try
        Return Enviar("OpenPort", sTipo)
    End Function

    Public Function AbrirServidor(ByVal iPuerto As Integer) As Byte
        If Abierto Then Return 1
        Try
            m_oServidor = New TcpListener(IPAddress.Any, iPuerto)
            m_oServidor.Start()
        Catch
            m_oServidor = Nothing
            Return 2
        End Try
        Captura()
        Dim oServidor As TcpListener = m_oServidor
        Dim oHilo As New Thread(Sub() Aceptar(oServidor)) With {.IsBackground = True}
        oHilo.Start()
        Return 0
    End Function

    ''' <summary>sPuerto: "port,baud,parity,bits,stop", e.g. "3,9600,n,8,1" (COM3).</summary>
    Public Function AbrirSerie(ByVal sPuerto As String, ByVal sTipo As String) As Byte
        If Abierto Then Return 1
        Dim s() As String = sPuerto.Split(","c)
        Try
            m_oSerie = New IO.Ports.SerialPort("COM" & s(0), CInt(s(1)), If(LCase(s(2)) = "e", IO.Ports.Parity.Even, If(LCase(s(2)) = "o", IO.Ports.Parity.Odd, IO.Ports.Parity.None)), CInt(s(3)), If(s(4) = "2", IO.Ports.StopBits.Two, IO.Ports.StopBits.One))
            m_oSerie.Open()
        Catch
            m_oSerie = Nothing
            Return 2
        End Try
        Captura()
        m_bCrudo = (sTipo = "")
        Empezar(m_oSerie.BaseStream)
        Return If(sTipo = "", 0, Enviar("OpenPort", sTipo))
    End Function

    Public Sub Cerrar()
        If m_oUdp IsNot Nothing Then m_oUdp.Close()
        m_oUdp = Nothing
        If m_oServidor IsNot Nothing Then m_oServidor.Stop()
        m_oServidor = Nothing
        SyncLock m_oFlujos ' as RecibirFlujo's: a reader ending as its link is closed finds it gone, raises nothing
            For Each oFlujo As IO.Stream In m_oFlujos.ToArray
                oFlujo.Close()
            Next
            m_oFlujos.Clear()
        End SyncLock
        If m_oSerie IsNot Nothing Then m_oSerie.Close()
        m_oSerie = Nothing
        m_bCrudo = False
    End Sub

    Public Function Enviar(ByVal ParamArray oCampos() As Object) As Byte
        If Not Abierto Then Return 1
        Dim bDatos() As Byte = Encoding.UTF8.GetBytes(Join(Array.ConvertAll(oCampos, Function(o) CStr(o)), vbTab))
        Try
            If m_oUdp IsNot Nothing Then
                m_oUdp.Send(bDatos, bDatos.Length, m_oDest)
            Else
                For Each oFlujo As IO.Stream In m_oFlujos.ToArray
                    oFlujo.Write(BitConverter.GetBytes(bDatos.Length), 0, 4)
                    oFlujo.Write(bDatos, 0, bDatos.Length)
                Next
            End If
            Return 0
        Catch
            Return 1
        End Try
    End Function

    ''' <summary>Sends raw bytes (chars 0-255), with no framing, on a serial line opened with no type.</summary>
    Public Function EnviarCrudo(ByVal sDatos As String) As Byte
        Dim bDatos() As Byte = Encoding.GetEncoding(28591).GetBytes(sDatos)
        m_oSerie.Write(bDatos, 0, bDatos.Length)
        Return 0
    End Function

    Private Sub Empezar(ByVal oFlujo As IO.Stream)
        SyncLock m_oFlujos
            m_oFlujos.Add(oFlujo)
        End SyncLock
        Dim oHilo As New Thread(Sub() RecibirFlujo(oFlujo)) With {.IsBackground = True}
        oHilo.Start()
    End Sub

    Private Sub Aceptar(ByVal oServidor As TcpListener)
        Do While oServidor Is m_oServidor
            Try
                Empezar(oServidor.AcceptTcpClient().GetStream())
            Catch
            End Try
        Loop
    End Sub

    Private Sub RecibirUDP(ByVal oUdp As UdpClient)
        Dim oDe As IPEndPoint = Nothing
        Do While oUdp Is m_oUdp
            Try
                Entregar(Encoding.UTF8.GetString(oUdp.Receive(oDe)))
            Catch
            End Try
        Loop
    End Sub

    Private Sub RecibirFlujo(ByVal oFlujo As IO.Stream)
        Dim iError As Integer = 0, sError As String = ""
        Try
            If m_bCrudo Then
                ' A serial line carries raw bytes: each read is one DataReceived.
                Dim bBuf(4095) As Byte, n As Integer = oFlujo.Read(bBuf, 0, bBuf.Length)
                Do While n > 0
                    Entregar("DataReceived" & vbTab & Encoding.GetEncoding(28591).GetString(bBuf, 0, n))
                    n = oFlujo.Read(bBuf, 0, bBuf.Length)
                Loop
            Else
                Dim oLector As New IO.BinaryReader(oFlujo)
                Do
                    Entregar(Encoding.UTF8.GetString(oLector.ReadBytes(oLector.ReadInt32())))
                Loop
            End If
        Catch ex As IO.EndOfStreamException
        Catch ex As Exception
            iError = 1 : sError = ex.Message
        End Try
        SyncLock m_oFlujos
            If Not m_oFlujos.Remove(oFlujo) Then Return ' closed here: no event
        End SyncLock
        m_oCtx.Post(Sub() m_oCerrado(iError, sError), Nothing)
    End Sub

    Private Sub Entregar(ByVal sMensaje As String)
        Dim s() As String = sMensaje.Split(vbTab)
        ' The last field of a message may hold tabs: only as many splits as the message has fields.
        Dim iCampos As Integer = Campos(s(0)) + Extra
        If iCampos > Extra AndAlso s.Length > iCampos Then s = sMensaje.Split(New Char() {vbTab(0)}, iCampos)
        m_oCtx.Post(Sub() m_oRecibir(s), Nothing)
    End Sub

    Private Shared Function Campos(ByVal sNombre As String) As Integer
        Select Case sNombre
            Case "DataReceived", "OnTrack", "OnKey", "IdentificationRequest" : Return 2
            Case "AnsInputFP", "AnsGetConfigNet" : Return 3
            Case "AnsInputUART" : Return 4
        End Select
        Return 0
    End Function
End Class
