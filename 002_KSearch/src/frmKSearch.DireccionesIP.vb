' Runs the form's start-up and shutdown and the IP side of terminal configuration: it lists the
' host's adapters, addresses and gateways, checks address, mask and gateway values, and converts
' between dotted-decimal text and the hex strings exchanged with the terminal. Cfg2Str packs one
' configuration page from the edit boxes into hex, using Str2IP for each address. Str2Cfg unpacks
' a reply for a page back into dotted text in terminalconfiguration. CheckCfgIP runs the mask,
' address, gateway and subnet checks in that order and stops at the first failure. Closing the
' form closes the port held in m_oSLK.
Option Strict Off
Option Explicit On

Imports System.Net
Imports System.Net.NetworkInformation
Imports System.Threading
Imports Microsoft.Win32
Imports KNet

Partial Public Class frmKSearch
	Inherits System.Windows.Forms.Form
	#Region "Inicio de Config EQUIPO"
    Public WithEvents txtAddrIP As TextBox

#End Region

    Private Sub frmKSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centres the form in the primary screen's working area, which leaves out the taskbar.
        Me.Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2
        Me.Top = (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2
        lclasse.Text = "SLK - ver." & Replace(m_oSLK.GetVersion.ToString, "VER", "")
        dllversion.Text = "KNet.dll - ver. " + Reflection.AssemblyName.GetAssemblyName("KNet.dll").Version.ToString
        ' Cleared before ExeOpenPort so that the later test reads only the result of this
        ' start-up's port attempt.
        m_bOpenCom = False

        Call ClearCfgEquip()

        ' Buttons stay disabled while the configuration is loaded and the port is opened, and are
        ' enabled again at the end of Load.
        Call SetEnableButton(False)

        m_iTOBuscar = 0
        ' The timer ticks every 100 ms, starting with m_iTOBuscar at zero.
        Timer1.Interval = 100
        Timer1.Enabled = True

        ' The limited broadcast address is the default. Any command-line text replaces it as
        ' given, without validation here.
        txtAddrIP.Text = "255.255.255.255"
        If Command() <> "" Then
            txtAddrIP.Text = Command()
        End If
        m_oToolTip = New ToolTip

        LoadMis()
        Call IniMis()
        Call cmdClear_Click()
        Call ExeOpenPort()
        ' The form is cleared a second time only when the port came up open.
        If m_bOpenCom = True Then
            Call cmdClear_Click()
        End If
        Call SetEnableButton(True)
    End Sub

    Private Sub frmKSearch_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        m_oToolTip = Nothing
        ' The port is closed before the reference is dropped.
        m_oSLK.ClosePort()
        m_oSLK = Nothing
    End Sub
    Public Sub IniAdapters()
        Dim i As Integer
        Dim nets() As NetworkInterface
        ' Sized below to hold one entry per adapter.
        Dim cards() As pInfoNet

        nets = NetworkInterface.GetAllNetworkInterfaces()
        ' cards gets one slot per adapter. The index i starts at 0 because VB initialises local
        ' integers.
        ReDim cards(nets.Length - 1)

        Dim properties As IPInterfaceProperties = Nothing

        Dim net As NetworkInterface

        networkcards.Items.Clear()
        iNumEquip = 0
        For Each net In nets

            properties = net.GetIPProperties
            ' Each adapter's description fills the list box in enumeration order, so list position
            ' matches the cards index.
            cards(i).sName = net.Description
            cards(i).sAddress = properties.DnsAddresses.ToString
            cards(i).sMask = properties.UnicastAddresses.ToString
            cards(i).sGateWay = properties.GatewayAddresses.ToString
            networkcards.Items.Add(cards(i).sName)
            i = i + 1
        Next
    End Sub

    ''' <summary>
    ''' laninterfaces is grown to hold every address of the host, IPv6 included. The
    ''' function always returns True.
    ''' </summary>
    Public Function GetIPAddress() As Boolean
        Dim sCad As String
        Dim strHostName As Object
        Dim nIndex, y As Integer
        strHostName = Dns.GetHostName()
        Dim ipArray As System.Net.IPAddress()

        sCad = ""

        Dim myIPs As System.Net.IPHostEntry = _
             System.Net.Dns.GetHostEntry(strHostName)

        ipArray = myIPs.AddressList
        ' The array only grows and never shrinks. Slots above the current address count keep
        ' whatever an earlier call stored there.
        If ipArray.Length > laninterfaces.Length Then ReDim Preserve laninterfaces(ipArray.GetUpperBound(0))
        nIndex = 0

        For y = 0 To ipArray.GetUpperBound(0)
            ' sCad is reset every pass, so each slot holds exactly one address in the text form of
            ' IPAddress.ToString.
            sCad = sCad + ipArray(y).ToString
            laninterfaces(y) = sCad
            sCad = ""
        Next
        Return True
    End Function

    Private Function gatewaydefault() As Boolean
        Dim nets() As NetworkInterface

        nets = NetworkInterface.GetAllNetworkInterfaces()


        Dim properties As IPInterfaceProperties = Nothing
        Dim addresses As GatewayIPAddressInformationCollection = Nothing
        Dim address As GatewayIPAddressInformation
        Dim sCad As String = ""

        Dim net As NetworkInterface
        Dim i As Integer


        For Each net In nets


            properties = net.GetIPProperties

            addresses = properties.GatewayAddresses
            ' The index restarts at 0 for every adapter. Gateways of a later adapter therefore
            ' overwrite the slots written for an earlier one, and langateways ends up holding the
            ' last adapter's list at the front.
            i = 0
            For Each address In addresses
                sCad = address.Address.ToString
                langateways(i) = sCad
                sCad = ""
                i = i + 1
            Next
        Next

        Return True
    End Function
    Private Function CheckNetMask(ByVal bMask() As Byte) As Byte
        Dim iNum As Integer

        CheckNetMask = 0
        iNum = 0
        Do While ((iNum < 4) AndAlso (bMask(iNum) = 255))
            iNum = iNum + 1
        Loop
        ' These are the only byte values whose set bits run unbroken from the top bit: 11111110
        ' down to 00000000.
        If ((bMask(iNum) <> 254) And (bMask(iNum) <> 252) And (bMask(iNum) <> 248) And (bMask(iNum) <> 240) And (bMask(iNum) <> 224) And (bMask(iNum) <> 192) And (bMask(iNum) <> 128) And (bMask(iNum) <> 0)) Then
            CheckNetMask = 1 'mascara con bits intercalados a 0
        Else
            iNum = iNum + 1
            Do While ((iNum < 4) AndAlso (bMask(iNum) = 0))
                iNum = iNum + 1
            Loop
            If (iNum <> 4) Then
                CheckNetMask = 2 'mascara con bits intercalados a 1
            End If

        End If
    End Function
    Private Function CheckValIP(ByVal bIp() As Byte, ByVal bMask() As Byte, ByVal bValNull As Boolean) As Byte
        Dim bAux(4) As Byte 'Auxiliar para comprobar colision con la mascara

        CheckValIP = 0
        If ((bIp(0) = 0) And (bIp(1) = 0) And (bIp(2) = 0) And (bIp(3) = 0)) Then
            If bValNull = False Then CheckValIP = 1
        Else
            For i As Integer = 0 To 3
                bAux(i) = bIp(i) And Not bMask(i)
            Next
            If ((bAux(0) = 0) And (bAux(1) = 0) And (bAux(2) = 0) And (bAux(3) = 0)) Then
                CheckValIP = 3  'codigos 0  colisiona con zona de RED
            Else
                For i As Integer = 0 To 3
                    bAux(i) = bIp(i) Or bMask(i)
                Next
                If ((bAux(0) = 255) And (bAux(1) = 255) And (bAux(2) = 255) And (bAux(3) = 255)) Then
                    CheckValIP = 4 'codigos 1 colisiona con zona de BroadCast
                End If
            End If
        End If
    End Function
    Private Function CheckMask(ByVal sMask As String) As Byte
        Dim iNum As Integer
        Dim sAux As String

        CheckMask = 0
        sAux = Str2IP(sMask)
        iNum = 1
        If (Mid(sAux, iNum, 1) = "0") Then 'Procesa el primer octeto
            CheckMask = 1
            'Mascara no valida con el informe del KMMS
            Exit Function
        End If
        Do While (((Mid(sAux, iNum, 1) = "F")) And (iNum < 10))
            iNum = iNum + 1
        Loop
        If iNum > 8 Then
            CheckMask = 1
            'Mascara no valida con el informe del KMMS
        Else
            ' E, C and 8 are the only nibbles other than F and 0 whose set bits are contiguous
            ' from the top.
            If (Not (Mid(sAux, iNum, 1) = "E") And Not (Mid(sAux, iNum, 1) = "C") And Not (Mid(sAux, iNum, 1) = "8") And Not (Mid(sAux, iNum, 1) = "0")) Then
                CheckMask = 1
                'Mascara no valida con el informe del KMMS
            End If
            ' A zero at the boundary is not skipped, because the following loop consumes it as
            ' part of the zero run.
            If (Mid(sAux, iNum, 1) <> "0") Then iNum = iNum + 1
            Do While ((Mid(sAux, iNum, 1) = "0") And (iNum < 9))
                iNum = iNum + 1
            Loop
            If iNum <> 9 Then
                CheckMask = 1
                'Mascara no valida con el informe del KMMS
            End If
        End If
    End Function
    Private Function CheckInNet(ByVal bIPAddr1() As Byte, ByVal bIPAddr2() As Byte, ByVal bNetMask() As Byte) As Byte
        ' Se comprueba si bIPAddr1 pertence a la subred de bIpAddr2
        Dim iBucle As Integer

        CheckInNet = 0
        ' An all-zero second address means no gateway is set, and it passes with 0.
        If ((bIPAddr2(0) <> 0) Or (bIPAddr2(1) <> 0) Or (bIPAddr2(2) <> 0) Or (bIPAddr2(3) <> 0)) Then
            For iBucle = 0 To 3 'comprueba si estan en la misma subred
                If ((bIPAddr1(iBucle) And bNetMask(iBucle)) <> (bIPAddr2(iBucle) And bNetMask(iBucle))) Then
                    CheckInNet = 1
                    Exit Function
                End If

            Next iBucle
            For iBucle = 0 To 3 'En caso de que sean iguales por la mascara comprueba si son iguales por el resto de la direccion
                If (bIPAddr1(iBucle) <> bIPAddr2(iBucle)) Then
                    Exit Function
                End If
            Next iBucle
            CheckInNet = 2 'son identicas no se puede aceptar como pasarela
        End If
    End Function
    ''' <summary>
    ''' Result codes: 1 bad mask, 2 bad address, 4 bad gateway, 5 gateway outside the subnet or
    ''' equal to the address, 0 valid, 255 on any runtime error.
    ''' </summary>
    Private Function CheckCfgIP(ByVal bIPAddr() As Byte, ByVal bNetMask() As Byte, ByVal bGateWay() As Byte) As Byte
        ' A la entrada esta la configuracion IP en formato Bytes.
        ' bIpADDR , bNetMask y bGateWay son vectores de 4 posiciones cada uno

        On Error GoTo KError

        CheckCfgIP = 0

        'Se analiza la mascara
        If CheckNetMask(bNetMask) <> 0 Then
            CheckCfgIP = 1
            Exit Function
        End If
        'Se analiza la IP
        If CheckValIP(bIPAddr, bNetMask, False) <> 0 Then
            CheckCfgIP = 2
            Exit Function
        End If
        'Se analiza GateWay
        If CheckValIP(bGateWay, bNetMask, True) <> 0 Then
            CheckCfgIP = 4
            Exit Function
        End If

        'Se analiza si estan en la misma RED
        If CheckInNet(bIPAddr, bGateWay, bNetMask) <> 0 Then
            CheckCfgIP = 5
            Exit Function
        End If
        Exit Function

KError:
        CheckCfgIP = 255
    End Function
    Private Function IPstr2byte(ByVal sAddr As String, ByVal bIp() As Byte, ByVal bCheckValIP As Boolean, ByVal bValNull As Boolean) As Byte
        'bValNull--> True Acepta IP's a 00.00.00.00
        'bCheckValIP--> True Chequea dirección de red (Rango, subred, broadcast)
        '               False solo chequea que esté comprendida entre 255 y 0

        On Error GoTo KError

        Dim x As Integer
        Dim iValor As Integer
        Dim sOut() As String

        ' The limit of 5 keeps any extra text in a fifth element. With fewer than four parts,
        ' reading sOut(3) raises an error that ends in code 255.
        sOut = Split(sAddr, ".", 5)
        If (sOut(0) = "") Or (sOut(1) = "") Or (sOut(2) = "") Or (sOut(3) = "") Then
            IPstr2byte = 1
            Exit Function
        End If

        'Paso a bytes, al mismo tiempo que compruebo que no haya mas de 3 digitos

        For x = 0 To 3
            ' Val reads leading digits only, so non-numeric text counts as 0. A negative value
            ' makes CByte fail, which also ends in 255.
            iValor = Val(sOut(x))
            If iValor < 256 Then
                bIp(x) = CByte(iValor)
            Else
                IPstr2byte = 2 'No es un numero valido una de las octetos es mayor de 256
                Exit Function
            End If
        Next x

        If bCheckValIP = True Then
            If ((CDbl(sOut(0)) <> 0) Or (CDbl(sOut(1)) <> 0) Or (CDbl(sOut(2)) <> 0) Or (CDbl(sOut(3)) <> 0)) Then
                ' Only checked for a non-zero address: a first octet of 0, 127 (loopback) or 224
                ' and above (multicast and reserved) cannot be assigned.
                If (((CDbl(sOut(0)) = 0) Or (CDbl(sOut(0)) = 127) Or ((CDbl(sOut(0)) >= 224)))) Then
                    'Primer Octeto no válido para asignar direccion
                    IPstr2byte = 3
                    Exit Function
                End If
            Else 'Cuando la direccion no es especificada
                If bValNull = False Then
                    'Direccion no valida
                    IPstr2byte = 4
                    Exit Function
                End If

            End If

        End If


        IPstr2byte = 0
        Exit Function

KError:
        IPstr2byte = 255

    End Function
	Private Function Str2Cfg(ByVal sCad As String, ByVal pCFG As tCfgEquip, ByVal iPagina As Integer) As Integer
        If Mid(sCad, 1, 4) = "5211" Then
            If iPagina <> 1 Then GoTo KError
            terminalconfiguration(0) = LTrim(Str(Val("&H" + Mid(sCad, 5, 2)))) + "." + LTrim(Str(Val("&H" + Mid(sCad, 7, 2)))) + "." + LTrim(Str(Val("&H" + Mid(sCad, 9, 2)))) + "." + LTrim(Str(Val("&H" + Mid(sCad, 11, 2))))
            terminalconfiguration(1) = LTrim(Str(Val("&H" + Mid(sCad, 13, 2)))) + "." + LTrim(Str(Val("&H" + Mid(sCad, 15, 2)))) + "." + LTrim(Str(Val("&H" + Mid(sCad, 17, 2)))) + "." + LTrim(Str(Val("&H" + Mid(sCad, 19, 2))))
            terminalconfiguration(2) = LTrim(Str(Val("&H" + Mid(sCad, 21, 2)))) + "." + LTrim(Str(Val("&H" + Mid(sCad, 23, 2)))) + "." + LTrim(Str(Val("&H" + Mid(sCad, 25, 2)))) + "." + LTrim(Str(Val("&H" + Mid(sCad, 27, 2))))
            terminalconfiguration(3) = LTrim(Str(Val("&H" + Mid(sCad, 29, 2)))) + "." + LTrim(Str(Val("&H" + Mid(sCad, 31, 2)))) + "." + LTrim(Str(Val("&H" + Mid(sCad, 33, 2)))) + "." + LTrim(Str(Val("&H" + Mid(sCad, 35, 2))))
            bLoadCnf1 = False
        End If

        If Mid(sCad, 1, 4) = "5215" Then

            If iPagina <> 2 Then GoTo KError


            terminalconfiguration(4) = LTrim(Str(Val("&H" + Mid(sCad, 5, 2)))) + "." + LTrim(Str(Val("&H" + Mid(sCad, 7, 2)))) + "." + LTrim(Str(Val("&H" + Mid(sCad, 9, 2)))) + "." + LTrim(Str(Val("&H" + Mid(sCad, 11, 2))))
            terminalconfiguration(5) = LTrim(Str(Val("&H" + Mid(sCad, 13, 2)))) + "." + LTrim(Str(Val("&H" + Mid(sCad, 15, 2)))) + "." + LTrim(Str(Val("&H" + Mid(sCad, 17, 2)))) + "." + LTrim(Str(Val("&H" + Mid(sCad, 19, 2))))
            ' A 4-digit hex field is read as a single 16-bit number, and the 2-digit fields that
            ' follow are stored as raw hex text.
            terminalconfiguration(6) = LTrim(Str(Val("&H" + Mid(sCad, 21, 4))))
            terminalconfiguration(7) = (Mid(sCad, 25, 2))
            terminalconfiguration(8) = (Mid(sCad, 27, 2))
            terminalconfiguration(9) = (Mid(sCad, 29, 2))
            bLoadCnf2 = False
        End If

        If Mid(sCad, 1, 4) = "522D" Then

            If iPagina <> 3 Then GoTo KError

            terminalconfiguration(10) = LTrim(Str(Val("&H" + Mid(sCad, 5, 2)))) + "." + LTrim(Str(Val("&H" + Mid(sCad, 7, 2)))) + "." + LTrim(Str(Val("&H" + Mid(sCad, 9, 2)))) + "." + LTrim(Str(Val("&H" + Mid(sCad, 11, 2))))
            terminalconfiguration(11) = LTrim(Str(Val("&H" + Mid(sCad, 13, 4))))
            terminalconfiguration(12) = LTrim(Str(Val("&H" + Mid(sCad, 17, 4))))
            terminalconfiguration(13) = (Mid(sCad, 21, 2))

            bLoadCnf2 = False
        End If
        Str2Cfg = 0
        Exit Function
KError:
        Str2Cfg = 1

    End Function
    ''' <summary>
    ''' Scans column 4 of every grid row except the last. It returns False on the first match and
    ''' True when no row matches. With one row or none the loop never runs, and the default False is
    ''' returned.
    ''' </summary>
    Private Function checkip(ByRef ip As String) As Boolean
        Dim intfor As Integer
        For intfor = 0 To m_cFlexGrid1.Rows.Count - 2
            If ip <> m_cFlexGrid1.Item(4, intfor).Value.ToString Then
                checkip = True
            Else
                checkip = False
                Exit Function
            End If
        Next
    End Function
	Private Function Cfg2Str(ByVal iPagina As Integer) As String
		Dim iNum As Integer
		Cfg2Str = ""
        If iPagina = 1 Then
            Cfg2Str = ""

            Cfg2Str = Cfg2Str & Str2IP(eParIPAddr.Text)
            Cfg2Str = Cfg2Str & Str2IP(eParGateWay.Text)
            Cfg2Str = Cfg2Str & Str2IP(eParNetMask.Text)
            ' Page 1 is four addresses of 8 hex digits each, with the last one always zero. That
            ' is the same 32-digit layout that Str2Cfg reads for header 5211.
            Cfg2Str = Cfg2Str & Str2IP("0.0.0.0")

        ElseIf iPagina = 2 Then
            Cfg2Str = Cfg2Str & Str2IP(eParRemHost.Text)
            Cfg2Str = Cfg2Str & Str2IP("0.0.0.0")
            iNum = Val(eParRemUDP.Text)
            ' A port is split into a high and a low byte. Example: 5000 gives 13 and 88, so "1388"
            ' is sent.
            Cfg2Str = Cfg2Str & Strings.Right("00" & Hex(Fix(iNum / 256)), 2)
            Cfg2Str = Cfg2Str & Strings.Right("00" & Hex(iNum Mod 256), 2)
            iNum = &HFF
            ' The flag byte is FF by default and 7F when chkComAllHost is ticked.
            If chkComAllHost.Checked Then iNum = &H7F
            Cfg2Str = Cfg2Str & Strings.Right("00" & Hex(iNum), 2)
            iNum = 0
            If (opDinamicIP.Checked) = True Then iNum = &HFF
            Cfg2Str = Cfg2Str & Strings.Right("00" & Hex(iNum), 2)

            iNum = Val(eParTOutTCP.Text)
            ' Right keeps only the last two hex digits, so a value above 255 is sent modulo 256.
            ' For example, 300 is sent as "2C".
            Cfg2Str = Cfg2Str & Strings.Right("00" & Hex(iNum), 2)

        ElseIf iPagina = 3 Then

            Cfg2Str = Cfg2Str & Str2IP(eParBackUpHost.Text)
            iNum = Val(eParRemTCP.Text)
            Cfg2Str = Cfg2Str & Strings.Right("00" & Hex(Fix(iNum / 256)), 2)
            Cfg2Str = Cfg2Str & Strings.Right("00" & Hex(iNum Mod 256), 2)

            iNum = Val(eParRemKSP.Text)
            Cfg2Str = Cfg2Str & Strings.Right("00" & Hex(Fix(iNum / 256)), 2)
            Cfg2Str = Cfg2Str & Strings.Right("00" & Hex(iNum Mod 256), 2)

            iNum = Val(eParNodeID.Text)
            Cfg2Str = Cfg2Str & Strings.Right("00" & Hex(iNum), 2)

        End If
    End Function
    ''' <summary>
    ''' Each dotted part becomes two hex digits, and the result is padded to four octets with "00".
    ''' Example: "192.168.1" gives C0A801 plus 00. An empty string gives "00000000".
    ''' </summary>
    Private Function Str2IP(ByVal sCad As String) As String
        Dim indice As Integer
        Dim sAux As String
        Dim i As Integer

        i = 1
        Str2IP = ""
        sAux = sCad

        indice = InStr(1, sAux, ".")
        Do While indice <> 0
            ' Left includes the dot, but Val stops at it. Right keeps two digits, so 256 is
            ' written as "00".
            Str2IP = Str2IP & Strings.Right("00" & Hex(Val(Strings.Left(sAux, indice))), 2)
            sAux = Strings.Right(sAux, Len(sAux) - indice)
            indice = InStr(1, sAux, ".")

            i = i + 1
        Loop


        Str2IP = Str2IP & Strings.Right("00" & Hex(Val(sAux)), 2)
        i = i + 1
        ' i is one more than the number of parts. With four or more parts the padding loop does
        ' not run, and a fifth part makes the string longer than 8 digits.
        For i = i To 4
            Str2IP = Str2IP & "00"
        Next
    End Function

End Class
