' Stands in for the KRD13M card module (a Mifare card reader/encoder) that VelveNor's
' Tarjetas_KRD13M drives over its TCP link (KNet's TCPClient, stubs/KNet/TCPClient.vb, to TCP 1001
' here; AccessTerminal hands it what such a link sends). Written from the form's own calls and
' frames only: STX (02), opcode, argument count, arguments, checksum (their sum mod 256), ETX (03);
' each answer carries the command's opcode + 80h. It answers TestLink (00), StartUp (01), ShutDown
' (05), ReadCfgByte (3A), leds and beeper (3C), Select (11), Halt (12), WakeUp (13), WriteKeyE2P
' (20), Login (21), ReadBlock (22), WriteBlock (23) and BackUp (26); any other frame gets FrameError
' (FE). A card is put on the module or taken off at the console (krd <uid>, krd off). Each card
' keeps its 256 blocks of 16 bytes in memory while the stand-in runs: a new card has its data
' blocks at zero and the transport key FFFFFFFFFFFF in its sector trailers, as has every key
' position of the module. Once started, the module reports the card in its field (AnsGetUID, 90)
' as it is put on and every half second until it is selected; a halted card is reported again only
' when it is put on anew or woken up.
Module ModuloKRD13M
    Private Class Tarjeta
        Public Uid() As Byte
        Public Bloques(255)() As Byte
    End Class

    Private ReadOnly m_oTarjetas As New Dictionary(Of String, Tarjeta)
    Private m_oTarjeta As Tarjeta                ' the card in the field (Nothing: none)
    Private m_sEstado As String = ""             ' the card's state: idle, active (selected), halt
    Private m_iSector As Integer = -1            ' the sector the last login opened
    Private m_bArrancado As Boolean              ' after StartUp, until ShutDown
    Private m_oEnlace As AccessTerminal.Enlace   ' the link the last command came on
    Private m_sEntrada As String = ""
    Private ReadOnly m_oClaves(23)() As Byte     ' the module's key positions (WriteKeyE2P)
    Private ReadOnly m_oConfig(255) As Byte      ' its configuration bytes (ReadCfgByte)

    Sub Run()
        For i As Integer = 0 To 23
            m_oClaves(i) = Enumerable.Repeat(CByte(&HFF), 6).ToArray
        Next
        Dim oHilo As New Thread(AddressOf Detectar) With {.IsBackground = True}
        oHilo.Start()
        Console.WriteLine("KRD13M card module on TCPClient links (TCP " & AccessTerminal.PuertoTCP & "): krd <uid> puts a card on it, krd off takes it off.")
    End Sub

    ''' <summary>The console command: krd <uid> (4, 7 or 10 bytes in hex) or krd off.</summary>
    Sub Ejecutar(ByVal sArg As String)
        SyncLock m_oTarjetas
            m_iSector = -1
            If LCase(sArg) = "off" Then
                m_oTarjeta = Nothing
                m_sEstado = ""
                Console.WriteLine("[KRD13M] no card on the module")
                Return
            End If
            sArg = UCase(sArg)
            If Not {8, 14, 20}.Contains(sArg.Length) OrElse Not sArg.All(Function(c) Uri.IsHexDigit(c)) Then Throw New ArgumentException("a card's UID is 4, 7 or 10 bytes in hex: krd 11223344")
            If Not m_oTarjetas.ContainsKey(sArg) Then m_oTarjetas(sArg) = Nueva(Hex2Bytes(sArg))
            m_oTarjeta = m_oTarjetas(sArg)
            m_sEstado = "idle"
            Console.WriteLine("[KRD13M] card " & sArg & " on the module")
            Reportar()
        End SyncLock
    End Sub

    Private Function Hex2Bytes(ByVal s As String) As Byte()
        Return Enumerable.Range(0, s.Length \ 2).Select(Function(k) Convert.ToByte(s.Substring(k * 2, 2), 16)).ToArray
    End Function

    Private Function Nueva(ByVal bUid() As Byte) As Tarjeta
        Dim t As New Tarjeta With {.Uid = bUid}
        For b As Integer = 0 To 255
            t.Bloques(b) = New Byte(15) {}
        Next
        For s As Integer = 0 To 39
            Dim bTrailer() As Byte = t.Bloques(Trailer(s))
            For i As Integer = 0 To 15
                bTrailer(i) = &HFF
            Next
            bTrailer(6) = &HFF : bTrailer(7) = &H7 : bTrailer(8) = &H80 : bTrailer(9) = &H69
        Next
        ' Block 0: the UID (and for 4 bytes its check byte, their XOR), written by the maker.
        Array.Copy(bUid, t.Bloques(0), bUid.Length)
        If bUid.Length = 4 Then t.Bloques(0)(4) = bUid(0) Xor bUid(1) Xor bUid(2) Xor bUid(3)
        Return t
    End Function

    ' 4K layout: sectors 0-31 of 4 blocks, 32-39 of 16; the last block of each is its trailer.
    Private Function Sector(ByVal iBloque As Integer) As Integer
        Return If(iBloque < 128, iBloque \ 4, 32 + (iBloque - 128) \ 16)
    End Function

    Private Function Trailer(ByVal iSector As Integer) As Integer
        Return If(iSector < 32, iSector * 4 + 3, 128 + (iSector - 32) * 16 + 15)
    End Function

    ''' <summary>A block the last login opened, on the selected card.</summary>
    Private Function Abierto(ByVal iBloque As Integer) As Boolean
        Return m_oTarjeta IsNot Nothing AndAlso m_sEstado = "active" AndAlso m_iSector >= 0 AndAlso Sector(iBloque) = m_iSector
    End Function

    Private Sub Detectar()
        Do
            Thread.Sleep(500)
            SyncLock m_oTarjetas
                Reportar()
            End SyncLock
        Loop
    End Sub

    ''' <summary>AnsGetUID for a card waiting in the field: A0h + UID length, ATQA (its UID size bits), UID.</summary>
    Private Sub Reportar()
        If m_bArrancado AndAlso m_oTarjeta IsNot Nothing AndAlso m_sEstado = "idle" AndAlso m_oEnlace IsNot Nothing Then
            Dim u() As Byte = m_oTarjeta.Uid
            Responder(&H90, New Byte() {CByte(&HA0 + u.Length), 0, CByte(4 Or ((u.Length \ 3 - 1) << 6))}.Concat(u).ToArray)
        End If
    End Sub

    ''' <summary>What a TCPClient link sends: the bytes as characters; frames may come split or joined.</summary>
    Sub Recibir(ByVal oT As AccessTerminal.Enlace, ByVal sDatos As String)
        SyncLock m_oTarjetas
            m_oEnlace = oT
            m_sEntrada &= sDatos
            Do
                Dim i As Integer = m_sEntrada.IndexOf(ChrW(2))
                If i < 0 Then m_sEntrada = "" : Exit Do
                m_sEntrada = m_sEntrada.Substring(i)
                If m_sEntrada.Length < 3 OrElse m_sEntrada.Length < AscW(m_sEntrada(2)) + 5 Then Exit Do
                Dim b() As Byte = m_sEntrada.Substring(0, AscW(m_sEntrada(2)) + 5).Select(Function(c) CByte(AscW(c) And 255)).ToArray
                m_sEntrada = m_sEntrada.Substring(b.Length)
                Orden(b)
            Loop
        End SyncLock
    End Sub

    Private Sub Orden(ByVal b() As Byte)
        Dim n As Integer = b(2), a() As Byte = b.Skip(3).Take(n).ToArray
        Dim iSuma As Integer = b.Skip(1).Take(n + 2).Sum(Function(x) CInt(x))
        Console.WriteLine("[T" & m_oEnlace.Numero & "] KRD13M <- " & BitConverter.ToString(b, 1, n + 2).Replace("-", " "))
        If b(b.Length - 1) <> 3 OrElse iSuma Mod 256 <> b(b.Length - 2) Then Responder(&HFE) : Return
        Dim iError As Byte = 1
        Select Case b(1)
            Case &H0 : Responder(&H80)
            Case &H1
                m_bArrancado = True
                Responder(&H81)
            Case &H5
                m_bArrancado = False
                Responder(&H85)
            Case &H3A : Responder(&HBA, a(0), m_oConfig(a(0)))
            Case &H3C
                Console.WriteLine("[KRD13M] " & Choose(Math.Min(a(0), 3) + 1, "LED green", "LED red", "output " & a(0), "beeper") & " (" & a(1) & ")")
                Responder(&HBC)
            Case &H11
                ' Select: 1, a card (now active); 0, no card.
                m_iSector = -1
                If m_oTarjeta IsNot Nothing AndAlso m_sEstado <> "halt" Then m_sEstado = "active" : Responder(&H91, 1) Else Responder(&H91, 0)
            Case &H12
                If m_oTarjeta IsNot Nothing AndAlso m_sEstado = "active" Then m_sEstado = "halt"
                m_iSector = -1
                Responder(&H92, 0)
            Case &H13
                If m_sEstado = "halt" Then m_sEstado = "idle"
                Responder(&H93, 0)
            Case &H20
                If a(0) <= 23 Then m_oClaves(a(0)) = a.Skip(1).Take(6).ToArray : iError = 0
                Responder(&HA0, iError)
            Case &H21
                ' Login (block, key A 0 / B 1, key position): the key must open the block's sector.
                m_iSector = -1
                If m_oTarjeta IsNot Nothing AndAlso m_sEstado = "active" AndAlso a(2) <= 23 Then
                    Dim bClave() As Byte = m_oTarjeta.Bloques(Trailer(Sector(a(0)))).Skip(If(a(1) = 1, 10, 0)).Take(6).ToArray
                    If bClave.SequenceEqual(m_oClaves(a(2))) Then m_iSector = Sector(a(0)) : iError = 0
                End If
                Responder(&HA1, iError)
            Case &H22
                If Abierto(a(0)) Then Responder(&HA2, m_oTarjeta.Bloques(a(0))) Else Responder(&HA2)
            Case &H23
                If Abierto(a(0)) AndAlso a(0) <> 0 Then m_oTarjeta.Bloques(a(0)) = a.Skip(1).Take(16).ToArray : iError = 0
                Responder(&HA3, iError)
            Case &H26
                If Abierto(a(0)) AndAlso Abierto(a(1)) AndAlso a(1) <> 0 Then m_oTarjeta.Bloques(a(1)) = CType(m_oTarjeta.Bloques(a(0)).Clone, Byte()) : iError = 0
                Responder(&HA6, iError)
            Case Else : Responder(&HFE)
        End Select
    End Sub

    ''' <summary>An answer frame to the program on the module's link.</summary>
    Private Sub Responder(ByVal bOp As Byte, ByVal ParamArray bArgs() As Byte)
        Dim b As New List(Of Byte) From {bOp, CByte(bArgs.Length)}
        b.AddRange(bArgs)
        Dim iSuma As Integer = b.Sum(Function(x) CInt(x))
        b.Add(CByte(iSuma Mod 256))
        Console.WriteLine("[T" & m_oEnlace.Numero & "] KRD13M -> " & BitConverter.ToString(b.ToArray, 0, b.Count - 1).Replace("-", " "))
        b.Insert(0, 2)
        b.Add(3)
        Try
            AccessTerminal.Evento(m_oEnlace, "DataReceived", New String(b.Select(Function(x) ChrW(x)).ToArray))
        Catch ex As Exception
            ' The program closed the link: nothing more goes on it.
            m_oEnlace = Nothing
        End Try
    End Sub
End Module
