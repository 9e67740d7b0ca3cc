' Stands in for KNet's SLK class: finds terminals on the network and reads and writes their set-up.
' Written from KSearch's calls only. It speaks plain text over UDP (fields split by tabs) with the
' stand-in terminal (stubs/Terminal); the answers come as events, on the caller's thread once it
' pumps messages again, so always after the call that asked for them has returned.
Public Class SLK
    Public Event AnsSearch(ByVal sMod As String, ByVal sVer As String, ByVal sACan As String, ByVal sDes As String, ByVal sFab As String, ByVal sIPA As String, ByVal sMAC As String, ByVal iLocP As Integer, ByVal iRemP As Integer)
    Public Event AnsConfigure(ByVal sDatos As String)
    Public Event NodeTimeOut()

    ''' <summary>Where a broadcast search goes: it stays on this machine.</summary>
    Public Shared BroadcastAddress As String = "127.0.0.1"
    ''' <summary>How long a Configure waits for its answer before NodeTimeOut, in ms.</summary>
    Public Shared TimeOutMs As Integer = 2000
    Private m_oUdp As UdpClient
    Private m_oDest As IPEndPoint
    Private m_oCtx As New SynchronizationContext
    Private m_oTimer As Timer

    Public Sub New()
        m_oTimer = New Timer(Sub() Post({"TIMEOUT"}), Nothing, Timeout.Infinite, Timeout.Infinite)
    End Sub

    Public ReadOnly Property GetVersion As String
        Get
            Return "VER" & GetType(SLK).Assembly.GetName().Version.ToString(3)
        End Get
    End Property

    Public Function OpenPort(ByVal sAddress As String, ByVal iPort As Integer) As Short
        Dim oIP As IPAddress = Nothing
        If sAddress = "255.255.255.255" Then sAddress = BroadcastAddress
        If m_oUdp IsNot Nothing OrElse Not IPAddress.TryParse(sAddress, oIP) Then Return 1
        m_oCtx = If(SynchronizationContext.Current, New SynchronizationContext)
        m_oDest = New IPEndPoint(oIP, iPort)
        Dim oUdp As New UdpClient(0) With {.EnableBroadcast = True}
        m_oUdp = oUdp
        Dim oThread As New Thread(Sub() Receive(oUdp)) With {.IsBackground = True}
        oThread.Start()
        Return 0
    End Function

    Public Function ClosePort() As Short
        If m_oUdp IsNot Nothing Then m_oUdp.Close()
        m_oUdp = Nothing
        Return 0
    End Function

    Public Function Search(ByVal bBroadcast As Boolean) As Short
        Return Send("SEARCH", IIf(bBroadcast, "1", "0"))
    End Function

    Public Function Configure(ByVal sMAC As String, ByVal sHexCmd As String) As Integer
        m_oTimer.Change(TimeOutMs, Timeout.Infinite)
        Return Send("CFG", sMAC, sHexCmd)
    End Function

    Public Function WriteDescription(ByVal sMAC As String, ByVal sText As String) As Integer
        Return Send("DESC", sMAC, sText)
    End Function

    Public Function HotReset(ByVal sMAC As String) As Integer
        Return Send("RESET", sMAC)
    End Function

    Private Function Send(ByVal ParamArray sFields() As String) As Short
        Try
            Dim bData() As Byte = Encoding.UTF8.GetBytes(Join(sFields, vbTab))
            m_oUdp.Send(bData, bData.Length, m_oDest)
            Return 0
        Catch
            Return 2
        End Try
    End Function

    Private Sub Receive(ByVal oUdp As UdpClient)
        Dim oFrom As IPEndPoint = Nothing
        ' Runs until ClosePort; an unreachable terminal only makes a receive fail.
        Do While oUdp Is m_oUdp
            Try
                Dim sFields() As String = Encoding.UTF8.GetString(oUdp.Receive(oFrom)).Split(vbTab)
                If sFields(0) = "CFG" Then m_oTimer.Change(Timeout.Infinite, Timeout.Infinite)
                Post(sFields)
            Catch
            End Try
        Loop
    End Sub

    Private Sub Post(ByVal sFields() As String)
        m_oCtx.Post(AddressOf Raise, sFields)
    End Sub

    Private Sub Raise(ByVal oFields As Object)
        Dim s() As String = oFields
        Select Case s(0)
            Case "FOUND" : RaiseEvent AnsSearch(s(1), s(2), s(3), s(4), s(5), s(6), s(7), CInt(s(8)), CInt(s(9)))
            Case "CFG" : RaiseEvent AnsConfigure(s(2))
            Case "TIMEOUT" : RaiseEvent NodeTimeOut()
        End Select
    End Sub
End Class
