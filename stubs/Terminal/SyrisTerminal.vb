' Stands in for the Syris RFID terminals VelveNor reaches over TCP (form1.conectar_syris, the
' ClaseClienteSocket links socketCliente .. socketCliente_6, form1.enviar_mensaje). Such a terminal
' takes text frames, STX (02) ... ETX (03), one byte a character (Latin-1), and sends nothing back.
' It listens on TCP 9000 (ClaseClienteSocket's default, used when confiterminales.puerto is "" or
' "0") and 5501 (the port confiterminal proposes for a new terminal), and prints each frame.
Module SyrisTerminal
    Public Puertos As Integer() = {9000, 5501}

    Sub Run()
        For Each iPuerto As Integer In Puertos
            Dim oTcp As New TcpListener(IPAddress.Parse(Program.Address), iPuerto)
            oTcp.Start()
            Dim oHilo As New Thread(Sub() Aceptar(oTcp, iPuerto))
            oHilo.Start()
        Next
        Console.WriteLine("Syris RFID terminals: TCP " & String.Join(", ", Puertos) & " (frames STX ... ETX are printed)")
    End Sub

    Sub Aceptar(ByVal oTcp As TcpListener, ByVal iPuerto As Integer)
        Do
            Dim oCliente As TcpClient = oTcp.AcceptTcpClient()
            Console.WriteLine("[Syris " & iPuerto & "] link from " & oCliente.Client.RemoteEndPoint.ToString)
            Dim oHilo As New Thread(Sub() Recibir(oCliente, iPuerto))
            oHilo.Start()
        Loop
    End Sub

    ''' <summary>Prints each frame between STX and ETX; bytes outside a frame are printed as they come.</summary>
    Sub Recibir(ByVal oCliente As TcpClient, ByVal iPuerto As Integer)
        Dim oFlujo As IO.Stream = oCliente.GetStream()
        Dim sb As New StringBuilder
        Dim iByte As Integer = oFlujo.ReadByte()
        Do While iByte >= 0
            If iByte = 2 Then
                If sb.Length > 0 Then Console.WriteLine("[Syris " & iPuerto & "] <- (outside a frame) " & AccessTerminal.Legible(sb.ToString))
                sb.Clear()
            ElseIf iByte = 3 Then
                Console.WriteLine("[Syris " & iPuerto & "] <- " & AccessTerminal.Legible(sb.ToString))
                sb.Clear()
            Else
                sb.Append(ChrW(iByte))
            End If
            iByte = oFlujo.ReadByte()
        Loop
        If sb.Length > 0 Then Console.WriteLine("[Syris " & iPuerto & "] <- (outside a frame) " & AccessTerminal.Legible(sb.ToString))
        Console.WriteLine("[Syris " & iPuerto & "] link closed")
    End Sub
End Module
