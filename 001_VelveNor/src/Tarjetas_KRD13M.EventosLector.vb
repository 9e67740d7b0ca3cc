' Receives reader traffic from four sources: a serial port, a raw TCP client, and two driver
' objects, BioNET and BioKSP. Card data from all of them goes into one character-by-character
' frame assembler. OnRxChar collects STX-delimited frames, and RebTrama checks length and CRC and
' splits out the opcode and arguments. OnRxGeneric then stores the decoded answer in form fields
' and raises a matching flag. Driver status and error events are logged through thread-marshalling
' helpers and stamp the shared configuration fields with fixed error codes, while the address
' helpers decide which driver node counts as this reader.
Imports System.Threading
Imports System.Random
Imports System.Media
Imports System.Math
Imports System.Drawing.Imaging
Imports System.Security.Cryptography
Imports System.DirectoryServices
Imports System.Web.HttpUtility
Imports System.Net.Sockets
Imports KimLib02.DriverKNet
Imports MySql.Data.MySqlClient

Partial Public Class Tarjetas_KRD13M
    Inherits System.Windows.Forms.Form

#Region "Eventos COM"
    ''' <summary>
    ''' Serial data is used only when m_iPortType is 1. Each character is passed on its own to
    ''' OnRxChar, which keeps its frame state between calls, so a chunk may end anywhere inside a
    ''' frame.
    ''' </summary>
    Private Sub m_oSerialCom_DataReceived(ByVal sData As String) Handles m_oSerialCom.DataReceived
        If m_iPortType = 1 Then
            Dim i As Integer
            For i = 1 To Len(sData)
                OnRxChar(Mid(sData, i, 1))
            Next
        End If

    End Sub

    ''' <summary>
    ''' Gated on m_iPortType 2, so only the selected transport feeds the shared assembler and serial
    ''' and TCP bytes cannot mix inside one frame.
    ''' </summary>
    Private Sub m_oTCPclient_DataReceived(ByVal sData As String) Handles m_oTCPclient.DataReceived
        If m_iPortType = 2 Then
            Dim i As Integer
            For i = 1 To Len(sData)
                OnRxChar(Mid(sData, i, 1))
            Next
        End If
    End Sub

    Private Sub m_oTCPclient_TCPClose() Handles m_oTCPclient.TCPClose
        SetTextEvent_COM("TCPClose")
    End Sub

    Private Sub m_oTCPclient_TCPError(ByVal Number As Integer, ByVal Description As String) _
        Handles m_oTCPclient.TCPError
        SetTextEvent_COM("TCPError: " & Number & "-" & Description)
    End Sub
#End Region

#Region "Eventos BioNET"
    Private Sub BioNET_AnsTestNodeLink() Handles BioNET.AnsTestNodeLink
        SetTextEvent_COM("AnsTestNodeLink")
    End Sub

    Private Sub BioNET_AnsHotReset() Handles BioNET.AnsHotReset
        SetTextEvent_COM("AnsHotReset")
    End Sub

    Private Sub BioNET_AnsActivateDigitalOutput() Handles BioNET.AnsActivateDigitalOutput
        SetTextEvent_COM("AnsActivateDigitalOutput")
    End Sub

    Private Sub BioNET_AnsActivateRelay() Handles BioNET.AnsActivateRelay
        SetTextEvent_COM("AnsActivateRelay")
    End Sub

    Private Sub BioNET_OnDigitalInput(ByVal DigInput As Byte) Handles BioNET.OnDigitalInput
        SetTextEvent_COM("OnDigitalInput: " & Hex2(DigInput))
    End Sub

    ''' <summary>
    ''' Only answers from the UART chosen by m_iNumUART with direction "&gt;&gt;" are parsed.
    ''' Outside PAS_TRANSP mode the payload is wrapped in STX (Chr 2) and ETX (Chr 3) before
    ''' parsing. In PAS_TRANSP mode it is passed through unchanged, so it must already start with
    ''' STX for OnRxChar to open a frame.
    ''' </summary>
    Private Sub BioNET_AnsInputUART(ByVal NumUART As Byte, ByVal Ins As String, ByVal Data As String) _
        Handles BioNET.AnsInputUART
        If NumUART = m_iNumUART And Ins = ">>" Then
            If m_iTipPas <> PAS_TRANSP Then Data = Chr(2) & Data & Chr(3)
            Dim i As Short
            For i = 1 To Len(Data)
                OnRxChar(Mid(Data, i, 1))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Track data is always wrapped in STX/ETX, so OnRxChar reads its second character as the
    ''' opcode and its third as the frame length byte.
    ''' </summary>
    Private Sub BioNET_OnTrack(ByVal Track As String) Handles BioNET.OnTrack
        Track = Chr(2) & Track & Chr(3)
        Dim i As Short
        For i = 1 To Len(Track)
            OnRxChar(Mid(Track, i, 1))
        Next
    End Sub

    ''' <summary>
    ''' m_iTipHard defaults to 1 and becomes 2 or 3 only when the first code is 98 or 99. The
    ''' version text joins the codes with dots here, while the BioKSP handlers use slashes.
    ''' </summary>
    Private Sub BioNET_AnsGetFirmwareVersion(ByVal Code1 As Byte, ByVal Code2 As Byte) _
        Handles BioNET.AnsGetFirmwareVersion

        m_iTipHard = 1
        If Code1 = 98 Then m_iTipHard = 2
        If Code1 = 99 Then m_iTipHard = 3

        m_sFWVersion = Hex2(Code1) & "." & Hex2(Code2)
        SetTextEvent_COM("AnsGetFirmwareVersion: " & m_sFWVersion)

    End Sub

    ''' <summary>
    ''' Same hardware-type rule as the two-code answer, with the third code appended to
    ''' m_sFWVersion.
    ''' </summary>
    Private Sub BioNET_AnsGetFirmwareVersion3(ByVal Code1 As Byte, ByVal Code2 As Byte, ByVal Code3 As Byte) _
        Handles BioNET.AnsGetFirmwareVersion3

        m_iTipHard = 1
        If Code1 = 98 Then m_iTipHard = 2
        If Code1 = 99 Then m_iTipHard = 3

        m_sFWVersion = Hex2(Code1) & "." & Hex2(Code2) & "." & Hex2(Code3)
        SetTextEvent_COM("AnsGetFirmwareVersion3: " & m_sFWVersion)

    End Sub

    ''' <summary>
    ''' The echoed parameter number is kept so code waiting on a set-config answer can compare it
    ''' with the parameter it sent. The error handlers below overwrite this field with 252 to 255.
    ''' </summary>
    Private Sub BioNET_AnsSetConfig(ByVal Param As Byte) Handles BioNET.AnsSetConfig
        m_iSetConfig = Param
        SetTextEvent_COM("AnsSetConfig: P" & Hex2(Param))
    End Sub

    Private Sub BioNET_AnsSetConfigNet(ByVal Param As Byte) Handles BioNET.AnsSetConfigNet
        m_iSetConfigNet = Param
        SetTextEvent_COM("AnsSetConfigNet: P" & Hex2(Param))
    End Sub

    ''' <summary>
    ''' Parameter and value are kept apart. The error handlers reset m_iGetConfigParam but never
    ''' m_iGetConfigVal, so the value field keeps the last good answer after a failure.
    ''' </summary>
    Private Sub BioNET_AnsGetConfig(ByVal Param As Byte, ByVal ValPar As Byte) Handles BioNET.AnsGetConfig

        m_iGetConfigVal = ValPar
        m_iGetConfigParam = Param
        SetTextEvent_COM("AnsGetConfig: P" & Hex2(Param) & "=" & Hex2(ValPar))
    End Sub

    ''' <summary>
    ''' As with the byte answer, only the parameter field is reset by the error handlers;
    ''' m_sGetConfigNetVal keeps its last text.
    ''' </summary>
    Private Sub BioNET_AnsGetConfigNet(ByVal Param As Byte, ByVal ValPar As String) Handles BioNET.AnsGetConfigNet

        m_sGetConfigNetVal = ValPar
        m_iGetConfigNetParam = Param
        SetTextEvent_COM("AnsGetConfigNet: P" & Hex2(Param) & "=" & ValPar)
    End Sub

    ''' <summary>
    ''' Every config status field gets the same code, covering both the raw-protocol fields
    ''' (m_iSetCfgPar, m_iGetCfgPar, m_iGetCfgVal) and the driver fields, so whichever one is being
    ''' waited on sees the failure. The codes are 255 for NodeTimeOut, 252 for ErrOpCode, 253 for
    ''' FrameDelay and 254 for FrameError.
    ''' </summary>
    Private Sub BioNET_NodeTimeOut() Handles BioNET.NodeTimeOut
        m_iSetCfgPar = 255
        m_iGetCfgPar = 255
        m_iGetCfgVal = 255
        m_iSetConfig = 255
        m_iSetConfigNet = 255
        m_iGetConfigParam = 255
        m_iGetConfigNetParam = 255
        SetTextEvent_COM("NodeTimeOut")
    End Sub
    Private Sub BioNET_ErrOpCode() Handles BioNET.ErrOpCode
        m_iSetCfgPar = 252
        m_iGetCfgPar = 252
        m_iGetCfgVal = 252
        m_iSetConfig = 252
        m_iSetConfigNet = 252
        m_iGetConfigParam = 252
        m_iGetConfigNetParam = 252
        SetTextEvent_COM("ErrOpCode")
    End Sub
    Private Sub BioNET_FrameDelay() Handles BioNET.FrameDelay
        m_iSetCfgPar = 253
        m_iGetCfgPar = 253
        m_iGetCfgVal = 253
        m_iSetConfig = 253
        m_iSetConfigNet = 253
        m_iGetConfigParam = 253
        m_iGetConfigNetParam = 253
        SetTextEvent_COM("FrameDelay")
    End Sub
    Private Sub BioNET_FrameError() Handles BioNET.FrameError
        m_iSetCfgPar = 254
        m_iGetCfgPar = 254
        m_iGetCfgVal = 254
        m_iSetConfig = 254
        m_iSetConfigNet = 254
        m_iGetConfigParam = 254
        m_iGetConfigNetParam = 254
        SetTextEvent_COM("FrameError")
    End Sub

    Private Sub BioNET_TCPClose() Handles BioNET.TCPClose
        SetTextEvent_COM("TCPClose")
    End Sub

    Private Sub BioNET_TCPError(ByVal Number As Integer, ByVal Description As String) Handles BioNET.TCPError
        SetTextEvent_COM("TCPError: " & Number & "-" & Description)
    End Sub
#End Region

#Region "Metodos Eventos COM Thread "
    Delegate Sub SetTextEvent_COMCallBack(ByVal sTextEvent As String)

    ''' <summary>
    ''' Driver events may arrive off the UI thread. When listInfo needs marshalling, the method
    ''' calls itself again through the delegate with Me.Invoke, which blocks until the UI thread has
    ''' run it; that second call takes the direct branch.
    ''' </summary>
    Public Sub SetTextEvent_COM(ByVal sTextEvent As String)
        If Not Me Is Nothing Then
            If listInfo.InvokeRequired Then
                Dim d As New SetTextEvent_COMCallBack(AddressOf SetTextEvent_COM)
                Me.Invoke(d, New Object() {sTextEvent})
            Else
                SetTextEvent(sTextEvent)
            End If
        End If
    End Sub

#End Region


#Region "Direccionamiento"

    ''' <summary>
    ''' Port type 15 reads the SVR text boxes and every other port type reads the KSP boxes. Val
    ''' parses the text and Mod 256 folds it into a byte, so "300" gives 44 and text not starting
    ''' with a number gives 0.
    ''' </summary>
    Public Sub GetAddress(ByRef uiAppId As Byte, ByRef uiNodeId As Byte)

        If m_iPortType = 15 Then
            uiAppId = Val(txtSVRAppId.Text) Mod 256
            uiNodeId = Val(txtSVRNodeId.Text) Mod 256
        Else
            uiAppId = Val(txtKSPAppId.Text) Mod 256
            uiNodeId = Val(txtKSPNodeId.Text) Mod 256
        End If

    End Sub

    ''' <summary>
    ''' AppId is shifted by PAS_LECTOR times (m_iNumUART + 1) when direct mode is ticked or bDirect
    ''' is passed, so with m_iNumUART 0 the shift is one PAS_LECTOR. NodeId is never changed.
    ''' </summary>
    Public Sub GetAddressReader(ByRef uiAppId As Byte, ByRef uiNodeId As Byte, _
        Optional ByRef bDirect As Boolean = False)

        GetAddress(uiAppId, uiNodeId)

        If chkDirectMode.Checked Or bDirect Then uiAppId = uiAppId + PAS_LECTOR * (m_iNumUART + 1)

    End Sub

#End Region

#Region "Eventos KSP Interface"
    ''' <summary>
    ''' The answer is taken when it comes from the reader address as the checkbox now selects it, or
    ''' from the forced direct address. It is rebuilt as hex text: opcode, count and arguments, the
    ''' CRC over those, then "02" and "03" around the whole. That text is turned back into bytes and
    ''' given to RebTrama, so driver answers get the same checks and decoding as serial frames.
    ''' </summary>
    Private Sub BioKSP_AnsSendTrama(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal OP As Byte, _
         ByVal NA As Integer, ByVal Arg() As Byte, ByVal iNumETB As Integer) Handles BioKSP.AnsSendTrama

        Dim uiAppIdRd As Byte
        Dim uiNodeIdRd As Byte
        Dim uiAppIdSim As Byte
        Dim uiNodeIdSim As Byte
        GetAddressReader(uiAppIdRd, uiNodeIdRd)
        GetAddressReader(uiAppIdSim, uiNodeIdSim, True)
        If (uiAppId = uiAppIdRd And uiNodeId = uiNodeIdRd) Or (uiAppId = uiAppIdSim And uiNodeId = uiNodeIdSim) Then
            Dim Trama As String
            Dim I As Byte
            Trama = Hex2(OP) & Hex2(NA)
            ' Arg from the driver is zero-based, hence I - 1, while the array RebTrama builds from
            ' this frame is one-based. When NA is 0 the loop is skipped and only opcode and count
            ' are sent.
            For I = 1 To NA
                Trama = Trama & Hex2(Arg(I - 1))
            Next I
            Trama = "02" & Trama & CalcCRC(Trama) & "03"
            RebTrama(StrHex2StrByte(Trama))
        End If

    End Sub

    ''' <summary>
    ''' The plain node address marks the Biomax2 side (m_bSetUpBM) and the reader address marks the
    ''' reader side (m_bSetUpRD). With direct mode off the two addresses are equal, so a matching
    ''' node sets both flags in the first branch; with it on they usually differ and one of the
    ''' later branches applies.
    ''' </summary>
    Private Sub BioKSP_NodeConnected(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal uiCode1 As Byte, _
        ByVal uiCode2 As Byte) Handles BioKSP.NodeConnected

        Dim uiAppIdRd As Byte
        Dim uiNodeIdRd As Byte
        Dim uiAppIdSim As Byte
        Dim uiNodeIdSim As Byte
        GetAddress(uiAppIdRd, uiNodeIdRd)
        GetAddressReader(uiAppIdSim, uiNodeIdSim)
        If uiAppId = uiAppIdRd And uiNodeId = uiNodeIdRd And uiAppId = uiAppIdSim And uiNodeId = uiNodeIdSim Then
            m_bSetUpBM = True
            m_bSetUpRD = True
            SetTextEvent_KSP(uiAppId, uiNodeId, "NodeConnected")
        ElseIf uiAppId = uiAppIdRd And uiNodeId = uiNodeIdRd Then
            m_bSetUpBM = True
            SetTextEvent_KSP(uiAppId, uiNodeId, "NodeConnected (Biomax2)")
        ElseIf uiAppId = uiAppIdSim And uiNodeId = uiNodeIdSim Then
            m_bSetUpRD = True
            SetTextEvent_KSP(uiAppId, uiNodeId, "NodeConnected (Reader)")
        End If
    End Sub

    Private Sub BioKSP_AnsTestNodeLink(ByVal uiAppId As Byte, ByVal uiNodeId As Byte) _
        Handles BioKSP.AnsTestNodeLink
        SetTextEvent_KSP(uiAppId, uiNodeId, "AnsTestNodeLink")
    End Sub

    Private Sub BioKSP_AnsHotReset(ByVal uiAppId As Byte, ByVal uiNodeId As Byte) _
        Handles BioKSP.AnsHotReset
        SetTextEvent_KSP(uiAppId, uiNodeId, "AnsHotReset ")
    End Sub

    Private Sub BioKSP_AnsActivateDigitalOutput(ByVal uiAppId As Byte, ByVal uiNodeId As Byte) _
        Handles BioKSP.AnsActivateDigitalOutput
        SetTextEvent_KSP(uiAppId, uiNodeId, "AnsActivateDigitalOutput")
    End Sub

    Private Sub BioKSP_AnsActivateRelay(ByVal uiAppId As Byte, ByVal uiNodeId As Byte) _
        Handles BioKSP.AnsActivateRelay
        SetTextEvent_KSP(uiAppId, uiNodeId, "AnsActivateRelay")
    End Sub

    Private Sub BioKSP_OnDigitalInput(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, _
        ByVal DigInput As Byte) Handles BioKSP.OnDigitalInput
        SetTextEvent_KSP(uiAppId, uiNodeId, "OnDigitalInput: " & Hex2(DigInput))
    End Sub

    ''' <summary>
    ''' Same rule as the BioNET UART handler. Only the UART number is checked; the event's node
    ''' address is ignored.
    ''' </summary>
    Private Sub BioKSP_AnsInputUART(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, _
        ByVal NumUART As Byte, ByVal Ins As String, ByVal Data As String) Handles BioKSP.AnsInputUART

        If NumUART = m_iNumUART And Ins = ">>" Then
            If m_iTipPas <> PAS_TRANSP Then Data = Chr(2) & Data & Chr(3)
            Dim i As Short
            For i = 1 To Len(Data)
                OnRxChar(Mid(Data, i, 1))
            Next
        End If
    End Sub

    Private Sub BioKSP_OnTrack(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal Track As String) _
        Handles BioKSP.OnTrack
        Track = Chr(2) & Track & Chr(3)
        Dim i As Short
        For i = 1 To Len(Track)
            OnRxChar(Mid(Track, i, 1))
        Next
    End Sub


    ''' <summary>
    ''' Same hardware-type rule as the BioNET handlers, with the codes joined by slashes.
    ''' </summary>
    Private Sub BioKSP_AnsGetFirmwareVersion(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, _
        ByVal Code1 As Byte, ByVal Code2 As Byte) Handles BioKSP.AnsGetFirmwareVersion

        m_iTipHard = 1
        If Code1 = 98 Then m_iTipHard = 2
        If Code1 = 99 Then m_iTipHard = 3
        m_sFWVersion = Hex2(Code1) & "/" & Hex2(Code2)
        SetTextEvent_KSP(uiAppId, uiNodeId, "AnsGetFirmwareVersion3: " & m_sFWVersion)
    End Sub

    Private Sub BioKSP_AnsGetFirmwareVersion3(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, _
        ByVal Code1 As Byte, ByVal Code2 As Byte, ByVal Code3 As Byte) Handles BioKSP.AnsGetFirmwareVersion3

        m_iTipHard = 1
        If Code1 = 98 Then m_iTipHard = 2
        If Code1 = 99 Then m_iTipHard = 3

        m_sFWVersion = Hex2(Code1) & "/" & Hex2(Code2) & "/" & Hex2(Code3)
        SetTextEvent_KSP(uiAppId, uiNodeId, "AnsGetFirmwareVersion3: " & m_sFWVersion)
    End Sub


    ''' <summary>
    ''' Logging comes first and, through the blocking Invoke, finishes before the fields change. The
    ''' BioNET handlers store first and log afterwards.
    ''' </summary>
    Private Sub BioKSP_AnsGetConfig(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal Param As Byte, _
        ByVal ValPar As Byte) Handles BioKSP.AnsGetConfig
        SetTextEvent_KSP(uiAppId, uiNodeId, "AnsGetConfig: P" & Hex2(Param) & "=" & Hex2(ValPar))
        m_iGetConfigVal = ValPar
        m_iGetConfigParam = Param
    End Sub


    Private Sub BioKSP_AnsGetConfigNet(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal Param As Byte, _
        ByVal ValPar As String) Handles BioKSP.AnsGetConfigNet
        SetTextEvent_KSP(uiAppId, uiNodeId, "AnsGetConfigNet: P" & Hex2(Param) & "=" & ValPar)
        m_sGetConfigNetVal = ValPar
        m_iGetConfigNetParam = Param
    End Sub

    Private Sub BioKSP_AnsSetConfig(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal Param As Byte) _
        Handles BioKSP.AnsSetConfig
        SetTextEvent_KSP(uiAppId, uiNodeId, "AnsSetConfig: P" & Hex2(Param))
        m_iSetConfig = Param
    End Sub

    Private Sub BioKSP_AnsSetConfigNet(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal Param As Byte) _
        Handles BioKSP.AnsSetConfigNet
        SetTextEvent_KSP(uiAppId, uiNodeId, "AnsSetConfigNet: P" & Hex2(Param))
        m_iSetConfigNet = Param
    End Sub

    ''' <summary>
    ''' Same codes as the BioNET handlers: 255 timeout, 253 frame delay, 254 frame error, 252 bad
    ''' opcode. m_iGetConfigVal and m_sGetConfigNetVal are left untouched.
    ''' </summary>
    Private Sub BioKSP_NodeTimeOut(ByVal uiAppId As Byte, ByVal uiNodeId As Byte) Handles BioKSP.NodeTimeOut
        SetTextEvent_KSP(uiAppId, uiNodeId, "NodeTimeOut")
        m_iSetCfgPar = 255
        m_iGetCfgPar = 255
        m_iGetCfgVal = 255
        m_iSetConfig = 255
        m_iSetConfigNet = 255
        m_iGetConfigParam = 255
        m_iGetConfigNetParam = 255
    End Sub

    Private Sub BioKSP_FrameDelay(ByVal uiAppId As Byte, ByVal uiNodeId As Byte) Handles BioKSP.FrameDelay
        SetTextEvent_KSP(uiAppId, uiNodeId, "FrameDelay")
        m_iSetCfgPar = 253
        m_iGetCfgPar = 253
        m_iGetCfgVal = 253
        m_iSetConfig = 253
        m_iSetConfigNet = 253
        m_iGetConfigParam = 253
        m_iGetConfigNetParam = 253
    End Sub

    Private Sub BioKSP_FrameError(ByVal uiAppId As Byte, ByVal uiNodeId As Byte) Handles BioKSP.FrameError
        SetTextEvent_KSP(uiAppId, uiNodeId, "FrameError")
        m_iSetCfgPar = 254
        m_iGetCfgPar = 254
        m_iGetCfgVal = 254
        m_iSetConfig = 254
        m_iSetConfigNet = 254
        m_iGetConfigParam = 254
        m_iGetConfigNetParam = 254
    End Sub

    Private Sub BioKSP_ErrOpCode(ByVal uiAppId As Byte, ByVal uiNodeId As Byte) Handles BioKSP.ErrOpCode
        SetTextEvent_KSP(uiAppId, uiNodeId, "ErrOpCode")
        m_iSetCfgPar = 252
        m_iGetCfgPar = 252
        m_iGetCfgVal = 252
        m_iSetConfig = 252
        m_iSetConfigNet = 252
        m_iGetConfigParam = 252
        m_iGetConfigNetParam = 252
    End Sub
#End Region

#Region "Metodos Eventos KSP Thread "
    Delegate Sub SetTextEvent_KSPCallBack(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, _
        ByVal sTextEvent As String)

    ''' <summary>
    ''' Marshals like SetTextEvent_COM, passing both address bytes through the delegate so the
    ''' logged line can name the node.
    ''' </summary>
    Public Sub SetTextEvent_KSP(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal sTextEvent As String)
        If Not Me Is Nothing Then
            If listInfo.InvokeRequired Then
                Dim d As New SetTextEvent_KSPCallBack(AddressOf SetTextEvent_KSP)
                Me.Invoke(d, New Object() {uiAppId, uiNodeId, sTextEvent})
            Else
                SetTextEvent("AppId: " & uiAppId & " NodeId: " & uiNodeId & ">>>" & sTextEvent)
            End If
        End If
    End Sub

#End Region

#Region "Metodos Eventos KSP Thread "
    ''' <summary>
    ''' All event text ends here with the "BM&gt;&gt;&gt; " prefix, and EnableButtons is called
    ''' after every line. Status text goes through SetTextStatus with "BM--- " instead.
    ''' </summary>
    Public Sub SetTextEvent(ByRef sTextEvent As String)
        AddInfoLine("BM>>> " & sTextEvent)
        EnableButtons()
    End Sub

    Public Sub SetTextStatusCOM(ByRef sTextStatus As String)
        SetTextStatus(sTextStatus)
    End Sub

    Public Sub SetTextStatusKSP(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByRef sTextStatus As String)
        SetTextStatus("AppId: " & uiAppId & "NodeId: " & uiNodeId & "---" & sTextStatus)
    End Sub

    Public Sub SetTextStatus(ByRef sTextStatus As String)
        AddInfoLine("BM--- " & sTextStatus)
        EnableButtons()
    End Sub
#End Region

#Region "Rutinas Rx KRD-13M"

    ''' <summary>
    ''' Builds frames one character at a time. A non-zero m_ucKP2_Timeout means a frame is open, and
    ''' an STX starts a new frame only when none is open, so an STX inside a frame is kept as data.
    ''' </summary>
    Private Sub OnRxChar(ByRef sData As String)
        If sData = Chr(2) And m_ucKP2_Timeout = 0 Then  'BuscaSTX
            m_sDataCom = sData
            ' Placeholder only: the real length replaces it at the third character, before the
            ' completion test could ever pass with it.
            m_iDataLen = 4
            ' In this file the counter is only compared with zero. Clearing it when a frame ends
            ' lets the next STX open a new one.
            m_ucKP2_Timeout = 5
        Else
            m_sDataCom = m_sDataCom & sData
        End If
        If m_ucKP2_Timeout <> 0 Then 'Trama incompleta
            If Len(m_sDataCom) = 3 Then 'Tenemos la longitud de la trama
                ' The third character is the argument count. Count + 3 covers STX, opcode, count
                ' and the arguments, and the + 2 below adds CRC and ETX. For example, two
                ' arguments give 2 + 3 + 2 = 7 characters.
                m_iDataLen = Asc(sData) + 3
            End If
            If Len(m_sDataCom) >= m_iDataLen + 2 Then  'Trama Completa
                RebTrama(m_sDataCom)
                m_sDataCom = ""
                m_ucKP2_Timeout = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns 0 when the frame was valid and decoded, 1 when it is too short, 2 on a bad CRC or
    ''' argument count, and OnRxGeneric's 4 for an unknown opcode. sData is ByRef and is replaced by
    ''' its hex text.
    ''' </summary>
    Private Function RebTrama(ByRef sData As String) As Byte

        Dim arg() As Byte, opc As Byte
        Dim I As Short
        Dim no_args As Byte, crcsim As String
        Dim sTmp As String
        RebTrama = 0

        sData = StrByte2StrHex(sData)

        ' Si tamanio menor 10 bytes mal
        If Len(sData) < 10 Then
            ' Ten hex characters is five bytes (STX, opcode, count, CRC, ETX), the smallest
            ' possible frame.
            RebTrama = 1
            Exit Function
        End If

        ' Calculo de trama
        crcsim = CalcCRC(Mid$(sData, 3, Len(sData) - 6))
        ' Test crc
        If crcsim <> Mid$(sData, Len(sData) - 3, 2) Then
            ' The CRC covers the hex from the opcode to the last argument, skipping the
            ' two-character STX and the last four characters (CRC and ETX). It must equal the two
            ' characters just before ETX.
            RebTrama = 2
            Exit Function
        End If

        ' The count is the byte after the opcode, at hex positions 5 and 6.
        no_args = Val("&H" & Mid$(sData, 5, 2))
        ' Numero de argumentos mal
        If (no_args * 2) <> Len(sData) - 10 Then
            ' The hex length must be exactly 10 plus two per argument, so two arguments need 14
            ' characters.
            RebTrama = 2
            Exit Function
        End If

        ' The command text is logged before decoding; when GetTextCmd returns empty text, nothing
        ' is logged.
        sTmp = GetTextCmd(sData)
        If sTmp <> "" Then AddInfoLine(">>> " & sTmp)

        ' Extramos los datos
        opc = Val("&H" & Mid$(sData, 3, 2))
        ReDim arg(no_args)
        For I = 1 To no_args
            arg(I) = Val("&H" & Mid$(sData, 5 + (I * 2), 2))
        Next I

        'ANALIZA trama
        RebTrama = OnRxGeneric(opc, no_args, arg)
        ' One-shot capture: once m_bGetAnswer is set, the hex of the next valid frame's opcode,
        ' count and arguments goes to m_sGetAnswer and the flag is cleared. This happens after
        ' OnRxGeneric has run, even when the opcode is unknown.
        If m_bGetAnswer = True Then
            m_sGetAnswer = Mid$(sData, 3, Len(sData) - 6)
            m_bGetAnswer = False
        End If
    End Function

    ''' <summary>
    ''' Dispatches on the opcode, stores the answer in form fields and raises the matching m_bAns
    ''' flag. Returns 0 for any known opcode, even when an unexpected count meant nothing was
    ''' stored, and 4 otherwise.
    ''' </summary>
    Private Function OnRxGeneric(ByRef OpC As Byte, ByRef NA As Byte, ByRef Arg() As Byte) As Byte
        Dim Cont As Byte
        OnRxGeneric = 0 'Todo Ok
        ' Opcodes 128, 129, 130 and 188 only raise flags. 186 stores the parameter and value from
        ' the first two arguments and 187 the parameter only. 143 and 254 write 254 into the
        ' config fields, as a frame error does.
        Select Case OpC
            Case 128
                m_bAnsTestLink = True
            Case 129
                m_bAnsStartUp = True
            Case 130
                m_bAnsGetFWVer = True
            Case 143
                m_iSetCfgPar = 254
                m_iGetCfgPar = 254
            Case 186
                m_iGetCfgPar = Arg(1)
                m_iGetCfgVal = Arg(2)
            Case 187
                m_iSetCfgPar = Arg(1)
            Case 188
                m_bAnsActLed = True

            Case 144
                ' The ATQA flag is cleared first so an answer without ATQA does not leave an older
                ' one marked valid. The argument count picks the UID length and byCL; counts 2, 5,
                ' 8 and 11 hold UID bytes only.
                m_bAnsGetATQA = False
                Select Case NA
                    Case 2 'NO COLISION (Mifare)
                        byCL = 0
                        m_bAnsGetUID = True
                        For Cont = 1 To 2
                            arrUID(Cont) = Arg(Cont)
                        Next Cont

                    Case 5 'NO COLISION (DESFire)
                        byCL = 1
                        m_bAnsGetUID = True
                        For Cont = 1 To 5
                            arrUID(Cont) = Arg(Cont)
                        Next Cont

                    ' Counts 7, 10 and 13 carry two ATQA bytes in arguments 2 and 3. The first UID
                    ' byte is argument 1 minus &HA0, and the rest follow the ATQA. For 7 arguments
                    ' this gives arrUID(1) = Arg(1) - &HA0 and arrUID(2..5) = Arg(4..7).
                    Case 7  'NO COLISION (DESFire)
                        byCL = 1
                        m_bAnsGetATQA = True
                        arrATQA(1) = Arg(2)
                        arrATQA(2) = Arg(3)
                        m_bAnsGetUID = True
                        arrUID(1) = Arg(1) - &HA0
                        For Cont = 2 To 5
                            arrUID(Cont) = Arg(Cont + 2)
                        Next Cont
                    Case 8     'NO COLISION (ULTRALIGHT)
                        byCL = 2
                        m_bAnsGetUID = True
                        For Cont = 1 To 8
                            arrUID(Cont) = Arg(Cont)
                        Next Cont
                    Case 10
                        byCL = 2
                        m_bAnsGetATQA = True
                        arrATQA(1) = Arg(2)
                        arrATQA(2) = Arg(3)
                        m_bAnsGetUID = True
                        arrUID(1) = Arg(1) - &HA0
                        For Cont = 2 To 8
                            arrUID(Cont) = Arg(Cont + 2)
                        Next Cont
                    Case 11 'NO COLISION (PARKME CLS:3)
                        byCL = 3
                        m_bAnsGetUID = True
                        For Cont = 1 To 11
                            arrUID(Cont) = Arg(Cont)
                        Next Cont

                    Case 13  'NO COLISION (PARKME CLS:3)
                        byCL = 3
                        m_bAnsGetATQA = True
                        arrATQA(1) = Arg(2)
                        arrATQA(2) = Arg(3)
                        m_bAnsGetUID = True
                        arrUID(1) = Arg(1) - &HA0
                        For Cont = 2 To 11
                            arrUID(Cont) = Arg(Cont + 2)
                        Next Cont
                    ' Any other count is logged as corrupt. m_bAnsGetUID is not raised, and
                    ' m_bAnsGetATQA has already been cleared.
                    Case Else
                        AddInfoLine(">>> AnsGetUID: Corrupt UID")

                End Select
            ' This single-status answer, like the ones after it, is accepted only with exactly one
            ' argument. Otherwise the frame is dropped without a flag and still returns 0.
            Case 145
                If NA = 1 Then
                    m_iAnsSelectArg = Arg(1)
                    m_bAnsSelect = True
                End If

            Case 146
                If NA = 1 Then
                    m_iAnsHaltArg = Arg(1)
                    m_bAnsHalt = True
                End If
            Case 160
                If NA = 1 Then
                    m_iAnsWriteKeyArg = Arg(1)
                    m_bAnsWriteKey = True
                End If
            Case 161
                If NA = 1 Then
                    m_iAnsLoginArg = Arg(1)
                    m_bAnsLogin = True
                End If
            ' m_bAnsRead is always raised with the count in m_iAnsReadArg, but arrBlock is filled
            ' only when all 16 bytes came. m_iAnsReadArg therefore shows whether arrBlock was
            ' refreshed.
            Case 162
                If NA = 16 Then
                    For Cont = 1 To 16
                        arrBlock(Cont) = Arg(Cont)
                    Next Cont
                End If
                m_iAnsReadArg = NA
                m_bAnsRead = True
            Case 163
                If NA = 1 Then
                    m_iAnsWriteArg = Arg(1)
                    m_bAnsWrite = True
                End If
            Case 164
                If NA = 1 Then
                    m_iAnsIncrementArg = Arg(1)
                    m_bAnsIncrement = True
                End If
            Case 165
                If NA = 1 Then
                    m_iAnsDecrementArg = Arg(1)
                    m_bAnsDecrement = True
                End If
            Case 166
                If NA = 1 Then
                    m_iAnsBackUpArg = Arg(1)
                    m_bAnsBackUp = True
                End If
            Case 168
                If NA = 1 Then
                    m_iAnsWriteReadArg = Arg(1)
                    m_bAnsWriteRead = True
                End If
            Case 169
                If NA = 1 Then
                    m_iAnsBackUpReadArg = Arg(1)
                    m_bAnsBackUpRead = True
                End If
            Case 170
                If NA = 1 Then
                    m_iAnsRestoreArg = Arg(1)
                    m_bAnsRestore = True
                End If
            ' Same handling for 48 bytes, sharing arrBlock, m_iAnsReadArg and m_bAnsRead with
            ' opcode 162, so only the stored count tells the two read answers apart.
            Case 218
                If NA = 48 Then
                    For Cont = 1 To 48
                        arrBlock(Cont) = Arg(Cont)
                    Next Cont
                End If
                m_iAnsReadArg = NA
                m_bAnsRead = True
            Case 219
                If NA = 1 Then
                    m_iAnsWriteArg = Arg(1)
                    m_bAnsWrite = True
                End If

            ' Besides the 254 error code in the config fields, this opcode raises m_bFrameErr.
            Case 254
                m_iSetCfgPar = 254
                m_iGetCfgPar = 254
                m_bFrameErr = True
            Case Else
                OnRxGeneric = 4 'Opcode desconocido
        End Select
        Exit Function

    End Function


#End Region


End Class
