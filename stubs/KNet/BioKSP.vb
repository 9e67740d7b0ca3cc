' Stands in for KNet's BioKSP class: the terminals of a KSP network, each addressed by AppId and
' NodeId, reached over UDP (the terminals' KSP port) or as a TCP server they connect to.
' Written from Tarjetas_KRD13M's calls only. Same text messages as BioNet (see BioNet.vb) with the
' AppId and NodeId as the first two arguments, both ways; events come on the opener's thread.
Public Class BioKSP
    Public Event AnsSendTrama(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal OP As Byte, ByVal NA As Integer, ByVal Arg() As Byte, ByVal iNumETB As Integer)
    Public Event NodeConnected(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal uiCode1 As Byte, ByVal uiCode2 As Byte)
    Public Event AnsTestNodeLink(ByVal uiAppId As Byte, ByVal uiNodeId As Byte)
    Public Event AnsHotReset(ByVal uiAppId As Byte, ByVal uiNodeId As Byte)
    Public Event AnsActivateDigitalOutput(ByVal uiAppId As Byte, ByVal uiNodeId As Byte)
    Public Event AnsActivateRelay(ByVal uiAppId As Byte, ByVal uiNodeId As Byte)
    Public Event OnDigitalInput(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal DigInput As Byte)
    Public Event AnsInputUART(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal NumUART As Byte, ByVal Ins As String, ByVal Data As String)
    Public Event OnTrack(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal Track As String)
    Public Event AnsGetFirmwareVersion(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal Code1 As Byte, ByVal Code2 As Byte)
    Public Event AnsGetFirmwareVersion3(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal Code1 As Byte, ByVal Code2 As Byte, ByVal Code3 As Byte)
    Public Event AnsGetConfig(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal Param As Byte, ByVal ValPar As Byte)
    Public Event AnsGetConfigNet(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal Param As Byte, ByVal ValPar As String)
    Public Event AnsSetConfig(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal Param As Byte)
    Public Event AnsSetConfigNet(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal Param As Byte)
    Public Event NodeTimeOut(ByVal uiAppId As Byte, ByVal uiNodeId As Byte)
    Public Event FrameDelay(ByVal uiAppId As Byte, ByVal uiNodeId As Byte)
    Public Event FrameError(ByVal uiAppId As Byte, ByVal uiNodeId As Byte)
    Public Event ErrOpCode(ByVal uiAppId As Byte, ByVal uiNodeId As Byte)

    ''' <summary>The UDP port the terminals listen on for KSP (the KSP port of their set-up page 1D).</summary>
    Public Shared KSPPort As Integer = 6001
    Private m_oEnlace As New Enlace(AddressOf Raise, Sub(i, s) Return) With {.Extra = 2}

    Public ReadOnly Property GetVersion As String
        Get
            Return "VER" & GetType(BioKSP).Assembly.GetName().Version.ToString(3)
        End Get
    End Property

    Public Function OpenPortUDP(ByVal sIP As String, ByVal iLocalPort As Integer) As Byte
        Return m_oEnlace.AbrirUDP(sIP, KSPPort, iLocalPort, "BioKSP")
    End Function

    Public Function OpenServerTCP(ByVal iLocalPort As Integer) As Byte
        Return m_oEnlace.AbrirServidor(iLocalPort)
    End Function

    Public Function ClosePort() As Byte
        m_oEnlace.Cerrar()
        Return 0
    End Function

    Public Function CloseServerTCP() As Byte
        m_oEnlace.Cerrar()
        Return 0
    End Function

    Public Function SetUpBiomax2(ByVal AppId As Byte, ByVal NodeId As Byte, ByVal bOpt As Byte, ByVal sOpt As String) As Byte
        Return m_oEnlace.Enviar("SetUpBiomax2", AppId, NodeId, bOpt, sOpt)
    End Function

    Public Function SetUpGeneric(ByVal AppId As Byte, ByVal NodeId As Byte, ByVal bOpt As Byte, ByVal sOpt As String) As Byte
        Return m_oEnlace.Enviar("SetUpGeneric", AppId, NodeId, bOpt, sOpt)
    End Function

    Public Function TestNodeLink(ByVal AppId As Byte, ByVal NodeId As Byte) As Byte
        Return m_oEnlace.Enviar("TestNodeLink", AppId, NodeId)
    End Function

    Public Function HotReset(ByVal AppId As Byte, ByVal NodeId As Byte) As Byte
        Return m_oEnlace.Enviar("HotReset", AppId, NodeId)
    End Function

    Public Function GetFirmwareVersion(ByVal AppId As Byte, ByVal NodeId As Byte) As Byte
        Return m_oEnlace.Enviar("GetFirmwareVersion", AppId, NodeId)
    End Function

    Public Function GetFirmwareVersion3(ByVal AppId As Byte, ByVal NodeId As Byte) As Byte
        Return m_oEnlace.Enviar("GetFirmwareVersion3", AppId, NodeId)
    End Function

    Public Function TxDigitalInput(ByVal AppId As Byte, ByVal NodeId As Byte) As Byte
        Return m_oEnlace.Enviar("TxDigitalInput", AppId, NodeId)
    End Function

    Public Function ActivateRelay(ByVal AppId As Byte, ByVal NodeId As Byte, ByVal Relay As Byte, ByVal Time As Byte) As Byte
        Return m_oEnlace.Enviar("ActivateRelay", AppId, NodeId, Relay, Time)
    End Function

    Public Function ActivateDigitalOutput(ByVal AppId As Byte, ByVal NodeId As Byte, ByVal Output As Byte, ByVal Time As Byte) As Byte
        Return m_oEnlace.Enviar("ActivateDigitalOutput", AppId, NodeId, Output, Time)
    End Function

    Public Function OutputUART(ByVal AppId As Byte, ByVal NodeId As Byte, ByVal NumUART As Byte, ByVal Ins As String, ByVal Data As String) As Byte
        Return m_oEnlace.Enviar("OutputUART", AppId, NodeId, NumUART, Ins, Data)
    End Function

    ''' <summary>A raw frame: class CLA, then LC argument bytes from Arg(1).</summary>
    Public Function SendTrama(ByVal AppId As Byte, ByVal NodeId As Byte, ByVal CLA As Byte, ByVal LC As Byte, ByVal Arg() As Byte, ByVal bOpt As Byte) As Byte
        Dim sArg As String = ""
        For k As Integer = 1 To LC
            sArg &= Arg(k).ToString("X2")
        Next
        Return m_oEnlace.Enviar("SendTrama", AppId, NodeId, CLA, LC, bOpt, sArg)
    End Function

    Private Sub Raise(ByVal s() As String)
        Dim a As Byte = CByte(s(1)), n As Byte = CByte(s(2))
        Select Case s(0)
            Case "AnsSendTrama"
                ' AnsSendTrama a n OP NA hexargs ETB: the event's arguments start at Arg(0).
                Dim bArg(Math.Max(Len(s(5)) \ 2 - 1, 0)) As Byte
                For k As Integer = 1 To Len(s(5)) \ 2
                    bArg(k - 1) = CByte("&H" & Mid(s(5), k * 2 - 1, 2))
                Next
                RaiseEvent AnsSendTrama(a, n, CByte(s(3)), CInt(s(4)), bArg, CInt(s(6)))
            Case "NodeConnected" : RaiseEvent NodeConnected(a, n, CByte(s(3)), CByte(s(4)))
            Case "AnsTestNodeLink" : RaiseEvent AnsTestNodeLink(a, n)
            Case "AnsHotReset" : RaiseEvent AnsHotReset(a, n)
            Case "AnsActivateDigitalOutput" : RaiseEvent AnsActivateDigitalOutput(a, n)
            Case "AnsActivateRelay" : RaiseEvent AnsActivateRelay(a, n)
            Case "OnDigitalInput" : RaiseEvent OnDigitalInput(a, n, CByte(s(3)))
            Case "AnsInputUART" : RaiseEvent AnsInputUART(a, n, CByte(s(3)), s(4), s(5))
            Case "OnTrack" : RaiseEvent OnTrack(a, n, s(3))
            Case "AnsGetFirmwareVersion" : RaiseEvent AnsGetFirmwareVersion(a, n, CByte(s(3)), CByte(s(4)))
            Case "AnsGetFirmwareVersion3" : RaiseEvent AnsGetFirmwareVersion3(a, n, CByte(s(3)), CByte(s(4)), CByte(s(5)))
            Case "AnsGetConfig" : RaiseEvent AnsGetConfig(a, n, CByte(s(3)), CByte(s(4)))
            Case "AnsGetConfigNet" : RaiseEvent AnsGetConfigNet(a, n, CByte(s(3)), s(4))
            Case "AnsSetConfig" : RaiseEvent AnsSetConfig(a, n, CByte(s(3)))
            Case "AnsSetConfigNet" : RaiseEvent AnsSetConfigNet(a, n, CByte(s(3)))
            Case "NodeTimeOut" : RaiseEvent NodeTimeOut(a, n)
            Case "FrameDelay" : RaiseEvent FrameDelay(a, n)
            Case "FrameError" : RaiseEvent FrameError(a, n)
            Case "ErrOpCode" : RaiseEvent ErrOpCode(a, n)
        End Select
    End Sub
End Class
