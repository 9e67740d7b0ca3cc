' Stands in for the access terminals VelveNor drives through KNet's BioNet, BioKSP and TCPClient
' (card readers, keypad, two-line display, relays, digital outputs, UARTs with the fingerprint
' module) and for the USB fingerprint reader of the NITGEN SDK stand-in (stubs/NBioBSP).
' It prints every command the program sends and answers it as a device would; a person presents
' cards, keys, fingers and UART frames by typing commands on the console, or by sending the same
' lines as UDP datagrams to port 5599 (each answered "ok" or with the error).
' Links: UDP 5500 (BioNet), UDP 6001 (BioKSP), TCP 1001 (BioNet over TCP, TCPClient). Messages are
' text, fields split by tabs, as KNet's stand-in sends them (stubs/KNet/BioNet.vb); what a TCPClient
' link sends goes to the KRD13M card module (ModuloKRD13M.vb). A terminal is
' numbered by the program's port: a link from local port 5501 is terminal 1, 5507 terminal 7; TCP
' links count from 101. Before the program sends anything, terminal N answers to port 5500+N.
Module AccessTerminal
    Public Const PuertoUDP As Integer = 5500, PuertoKSP As Integer = 6001, PuertoTCP As Integer = 1001, PuertoControl As Integer = 5599
    ''' <summary>The file that holds the finger on the USB reader (read by the NBioBSP stand-in).</summary>
    Public FicheroUSB As String = IO.Path.Combine(IO.Path.GetTempPath(), "NBioBSP.finger")

    Public Const Ayuda As String = "Commands (N = terminal number):" & vbLf &
        "  card N <track>         a card, track with its reader prefix: card 1 $1234567890 ($ & * # = readers 1-4)" & vbLf &
        "  key N <keys>           keys pressed, one event each: key 1 C1234" & vbLf &
        "  finger N <name|@file>  a finger on the terminal's fingerprint module (answers its last UART request, FIM16 on UART 1 by default)" & vbLf &
        "  uart N <uart> <ins> <data>   a frame from a UART device (RFID tag ...): uart 1 1 >> E2003412B802011726105C2A" & vbLf &
        "  data N <hex>           raw data to a TCPClient link" & vbLf &
        "  krd <uid> | krd off    a card put on the KRD13M card module (TCPClient links) or taken off: krd 11223344" & vbLf &
        "  send N <Event> [args]  any other event: send 1 OnDigitalInput 1, send 1 AnsInputFP FIM16 <data>" & vbLf &
        "  usb <name|@file>       a finger on the USB fingerprint reader;  connect <port>: join a BioKSP TCP server" & vbLf &
        "  list, help"

    Class Enlace
        Public Numero As Integer, Tipo As String = "BioNet", App As Byte, Nodo As Byte
        Public Udp As UdpClient, Destino As IPEndPoint, Flujo As IO.Stream
        Public Uart As Byte = 1, Ins As String = "FIM16"
    End Class
    Public Enlaces As New Dictionary(Of Integer, Enlace)
    Private m_oUdp, m_oKsp As UdpClient

    Sub Run()
        m_oUdp = New UdpClient(New IPEndPoint(IPAddress.Parse(Program.Address), PuertoUDP))
        m_oKsp = New UdpClient(New IPEndPoint(IPAddress.Parse(Program.Address), PuertoKSP))
        Dim oTcp As New TcpListener(IPAddress.Parse(Program.Address), PuertoTCP)
        oTcp.Start()
        Dim oControl As New UdpClient(New IPEndPoint(IPAddress.Parse(Program.Address), PuertoControl))
        Dim oHilos() As Thread = {New Thread(Sub() RecibirUDP(m_oUdp)), New Thread(Sub() RecibirUDP(m_oKsp)),
            New Thread(Sub() Aceptar(oTcp)), New Thread(Sub() Control(oControl))}
        For Each oHilo As Thread In oHilos
            oHilo.Start()
        Next
        Console.WriteLine("Access terminals: UDP " & PuertoUDP & " (BioNet), UDP " & PuertoKSP & " (BioKSP), TCP " & PuertoTCP & ", control UDP " & PuertoControl & ". Type help.")
        Dim sLinea As String = Console.ReadLine()
        Do While sLinea IsNot Nothing
            Try
                Ejecutar(sLinea)
            Catch ex As Exception
                Console.WriteLine("error: " & ex.Message)
            End Try
            sLinea = Console.ReadLine()
        Loop
        If Program.QuitAtEndOfInput Then Diagnostics.Process.GetCurrentProcess().Kill() ' at once: Mono's own exit waits seconds on the listening threads
    End Sub

    ''' <summary>The link for terminal N; one nobody has opened yet answers to port 5500+N.</summary>
    Function Terminal(ByVal N As Integer) As Enlace
        SyncLock Enlaces
            If Not Enlaces.ContainsKey(N) Then Enlaces(N) = New Enlace With {.Numero = N, .Udp = m_oUdp, .Destino = New IPEndPoint(IPAddress.Parse(Program.Address), PuertoUDP + N)}
            Return Enlaces(N)
        End SyncLock
    End Function

    Function Plantilla(ByVal sDedo As String) As String
        If sDedo.StartsWith("@") Then Return IO.File.ReadAllText(Mid(sDedo, 2)).Trim
        ' A made-up template of 404 bytes (808 hex digits), the same every time for one name.
        Dim oMd5 As Security.Cryptography.MD5 = Security.Cryptography.MD5.Create()
        Dim sb As New StringBuilder
        Dim i As Integer = 0
        Do While sb.Length < 808
            For Each b As Byte In oMd5.ComputeHash(Encoding.UTF8.GetBytes(sDedo & "#" & i))
                sb.Append(b.ToString("X2"))
            Next
            i += 1
        Loop
        Return sb.ToString(0, 808)
    End Function

    Sub Ejecutar(ByVal sLinea As String)
        Dim s() As String = sLinea.Trim.Split(New Char() {" "c}, 3, StringSplitOptions.RemoveEmptyEntries)
        If s.Length = 0 Then Return
        Select Case LCase(s(0))
            Case "card" : Evento(Terminal(CInt(s(1))), "OnTrack", s(2))
            Case "key"
                For Each c As Char In s(2)
                    Evento(Terminal(CInt(s(1))), "OnKey", c)
                Next
            Case "finger"
                Dim oT As Enlace = Terminal(CInt(s(1)))
                Evento(oT, "AnsInputUART", oT.Uart, oT.Ins, "00000000,00000000" & Plantilla(s(2)))
            Case "uart"
                Dim a() As String = s(2).Split(New Char() {" "c}, 3)
                Evento(Terminal(CInt(s(1))), "AnsInputUART", a(0), a(1), a(2))
            Case "data"
                Evento(Terminal(CInt(s(1))), "DataReceived", Encoding.GetEncoding(28591).GetString(Array.ConvertAll(Enumerable.Range(0, Len(s(2)) \ 2).ToArray, Function(k) CByte("&H" & Mid(s(2), k * 2 + 1, 2)))))
            Case "send"
                Dim a() As String = s(2).Split(" "c)
                Evento(Terminal(CInt(s(1))), a(0), a.Skip(1).ToArray)
            Case "krd" : ModuloKRD13M.Ejecutar(s(1))
            Case "usb"
                IO.File.WriteAllText(FicheroUSB, Plantilla(s(1)))
                Console.WriteLine("[USB] finger on the reader: " & s(1))
            Case "connect"
                Dim oCliente As New Sockets.TcpClient(Program.Address, CInt(s(1)))
                Empezar(oCliente.GetStream(), "BioKSP")
            Case "list"
                SyncLock Enlaces
                    For Each oT As Enlace In Enlaces.Values
                        Console.WriteLine("[T" & oT.Numero & "] " & oT.Tipo & " " & If(oT.Flujo Is Nothing, "UDP " & oT.Destino.ToString, "TCP"))
                    Next
                End SyncLock
            Case Else : Console.WriteLine(Ayuda)
        End Select
    End Sub

    ''' <summary>Sends an event to the program on the terminal's link (BioKSP links put AppId and NodeId first).</summary>
    Sub Evento(ByVal oT As Enlace, ByVal sNombre As String, ByVal ParamArray oArgs() As Object)
        Dim sCampos As New List(Of String) From {sNombre}
        If oT.Tipo = "BioKSP" Then sCampos.AddRange({oT.App, oT.Nodo})
        sCampos.AddRange(Array.ConvertAll(oArgs, Function(o) CStr(o)))
        Dim bDatos() As Byte = Encoding.UTF8.GetBytes(String.Join(vbTab, sCampos))
        Console.WriteLine("[T" & oT.Numero & "] -> " & Legible(String.Join(" ", sCampos)))
        If oT.Flujo Is Nothing Then
            oT.Udp.Send(bDatos, bDatos.Length, oT.Destino)
        Else
            SyncLock oT
                oT.Flujo.Write(BitConverter.GetBytes(bDatos.Length), 0, 4)
                oT.Flujo.Write(bDatos, 0, bDatos.Length)
            End SyncLock
        End If
    End Sub

    Function Legible(ByVal sTexto As String) As String
        Dim sb As New StringBuilder
        For Each c As Char In sTexto
            sb.Append(If(AscW(c) < 32 OrElse (AscW(c) > 126 AndAlso AscW(c) < 160), "<" & Hex(AscW(c)).PadLeft(2, "0"c) & ">", c))
        Next
        Return sb.ToString
    End Function

    Sub RecibirUDP(ByVal oUdp As UdpClient)
        Dim oDe As IPEndPoint = Nothing
        Do
            Try
                Dim sMensaje As String = Encoding.UTF8.GetString(oUdp.Receive(oDe))
                Dim iNum As Integer = If(oDe.Port > PuertoUDP AndAlso oDe.Port < PuertoUDP + 100, oDe.Port - PuertoUDP, oDe.Port)
                Dim oT As Enlace = Terminal(iNum)
                oT.Udp = oUdp
                oT.Destino = oDe
                If oUdp Is m_oKsp Then oT.Tipo = "BioKSP"
                Orden(oT, sMensaje)
            Catch ex As SocketException
                ' A program that went away: keep serving.
            End Try
        Loop
    End Sub

    Sub Aceptar(ByVal oTcp As TcpListener)
        Do
            Empezar(oTcp.AcceptTcpClient().GetStream(), "BioNet")
        Loop
    End Sub

    Sub Empezar(ByVal oFlujo As IO.Stream, ByVal sTipo As String)
        Dim oT As Enlace
        SyncLock Enlaces
            Dim iNum As Integer = 101
            Do While Enlaces.ContainsKey(iNum)
                iNum += 1
            Loop
            oT = New Enlace With {.Numero = iNum, .Tipo = sTipo, .Flujo = oFlujo}
            Enlaces(iNum) = oT
        End SyncLock
        Console.WriteLine("[T" & oT.Numero & "] TCP link")
        Dim oHilo As New Thread(Sub()
                                    Dim oLector As New IO.BinaryReader(oFlujo)
                                    Try
                                        Do
                                            Orden(oT, Encoding.UTF8.GetString(oLector.ReadBytes(oLector.ReadInt32())))
                                        Loop
                                    Catch
                                        Console.WriteLine("[T" & oT.Numero & "] TCP link closed")
                                        SyncLock Enlaces
                                            Enlaces.Remove(oT.Numero)
                                        End SyncLock
                                    End Try
                                End Sub) With {.IsBackground = True}
        oHilo.Start()
    End Sub

    Sub Control(ByVal oUdp As UdpClient)
        Dim oDe As IPEndPoint = Nothing
        Do
            Try
                Dim sLinea As String = Encoding.UTF8.GetString(oUdp.Receive(oDe)), sRespuesta As String = "ok"
                Try
                    Ejecutar(sLinea)
                Catch ex As Exception
                    sRespuesta = "error: " & ex.Message
                    Console.WriteLine(sRespuesta)
                End Try
                Dim bDatos() As Byte = Encoding.UTF8.GetBytes(sRespuesta)
                oUdp.Send(bDatos, bDatos.Length, oDe)
            Catch ex As SocketException
            End Try
        Loop
    End Sub

    ''' <summary>A command from the program: printed, and answered as the terminal would.</summary>
    Sub Orden(ByVal oT As Enlace, ByVal sMensaje As String)
        Dim sNombre As String = Split(sMensaje, vbTab)(0)
        Dim iExtra As Integer = If(oT.Tipo = "BioKSP", 2, 0)
        ' The last field (text, UART data) may hold tabs.
        Dim iCampos As Integer = 0
        Select Case sNombre
            Case "WriteDisplay", "SendData" : iCampos = 2
            Case "WriteDisplay2", "OutputUART" : iCampos = 4
        End Select
        Dim s() As String = If(iCampos = 0, Split(sMensaje, vbTab), sMensaje.Split(New Char() {vbTab(0)}, iCampos + iExtra))
        If sNombre = "OpenPort" Then oT.Tipo = s(1)
        If iExtra = 2 AndAlso s.Length > 2 Then
            oT.App = CByte(s(1)) : oT.Nodo = CByte(s(2))
            s = {sNombre}.Concat(s.Skip(3)).ToArray
        End If
        Dim sT As String = "[T" & oT.Numero & If(iExtra = 2, " " & oT.App & "." & oT.Nodo, "") & "] "
        If sNombre = "SendData" AndAlso oT.Tipo = "TCPClient" Then ModuloKRD13M.Recibir(oT, s(1)) : Return
        Select Case sNombre
            Case "OpenPort" : Console.WriteLine(sT & "link open (" & oT.Tipo & ")")
            Case "SetUpBiomax2", "SetUpKBio2", "SetUpGeneric"
                Console.WriteLine(sT & sNombre & " " & Join(s.Skip(1).ToArray, " "))
                If iExtra = 2 Then Evento(oT, "NodeConnected", 98, 1)
            Case "ActivateRelay"
                Console.WriteLine(sT & "RELAY " & s(1) & " pulse " & (CInt(s(2)) / 10).ToString("0.0", Globalization.CultureInfo.InvariantCulture) & " s")
                Evento(oT, "AnsActivateRelay")
            Case "ActivateDigitalOutput"
                Console.WriteLine(sT & "DIGITAL OUTPUT " & s(1) & " on, time " & s(2))
                Evento(oT, "AnsActivateDigitalOutput")
            Case "WriteDisplay", "WriteDisplay2"
                Dim sTexto As String = s(s.Length - 1).PadRight(40)
                Console.WriteLine(sT & "DISPLAY |" & Legible(sTexto.Substring(0, 20)) & "|" & If(sNombre = "WriteDisplay2", " (attrib " & s(1) & ", time " & s(2) & ")", ""))
                Console.WriteLine(Space(sT.Length) & "        |" & Legible(sTexto.Substring(20, 20)) & "|" & If(sTexto.Length > 40, " " & Legible(sTexto.Substring(40)), ""))
                Evento(oT, "AnsWriteDisplay")
            Case "EnableOptBar" : Console.WriteLine(sT & "option bar on")
            Case "DisableOptBar" : Console.WriteLine(sT & "option bar off")
            Case "OutputUART"
                oT.Uart = CByte(s(1)) : oT.Ins = s(2)
                Console.WriteLine(sT & "UART " & s(1) & " <- " & s(2) & " " & Legible(s(3)) & If(Left(s(2), 3) = "FIM", "   (waiting for: finger " & oT.Numero & " <name>)", ""))
            Case "HotReset"
                Console.WriteLine(sT & "hot reset")
                Evento(oT, "AnsHotReset")
            Case "TestNodeLink"
                Console.WriteLine(sT & "test link")
                Evento(oT, "AnsTestNodeLink")
            Case "GetFirmwareVersion"
                Console.WriteLine(sT & "firmware version?")
                Evento(oT, "AnsGetFirmwareVersion", 98, 1)
            Case "GetFirmwareVersion3"
                Console.WriteLine(sT & "firmware version 3?")
                Evento(oT, "AnsGetFirmwareVersion3", 99, 1, 0)
            Case "TxDigitalInput"
                Console.WriteLine(sT & "digital inputs?")
                Evento(oT, "OnDigitalInput", 0)
            Case Else : Console.WriteLine(sT & Legible(Join(s, " ")))
        End Select
    End Sub
End Module
