' Stands in for the network set-up side of a terminal, the part KNet's SLK class talks to: it
' answers a search with its identity and keeps its configuration pages and description, which
' can be read, written, reset to factory values and applied (hot reset). UDP port 2001.
' Requests and answers are text, fields split by tabs:
'   SEARCH <broadcast>      -> FOUND model version node description factory IP MAC localport remoteport
'   CFG <MAC> 52pp          -> CFG <MAC> 52(pp+10) & page pp      (read page 01, 05 or 1D)
'   CFG <MAC> 51pp<data>    -> CFG <MAC> 51(pp+10)                (write page pp)
'   CFG <MAC> 51FF          -> CFG <MAC> 511F                     (factory values)
'   DESC <MAC> <text>, RESET <MAC>: no answer
Module SearchDevice
    Public Const Port As Integer = 2001
    Public Model As String = "SLK200", Version As String = "V2.00", MAC As String = "00:0E:A0:00:00:01"
    Public Description As String = "Stand-in terminal"
    ''' <summary>Pages 01 (IP, gateway, mask), 05 (remote host, UDP port, all hosts, DHCP, TCP time-out), 1D (backup host, TCP port, KSP port, node).</summary>
    Public Pages As Dictionary(Of String, String) = Factory()

    Function Factory() As Dictionary(Of String, String)
        Return New Dictionary(Of String, String) From {
            {"01", "C0A8010AC0A80101FFFFFF0000000000"},
            {"05", "C0A8010200000000157D7F0005"},
            {"1D", "00000000000017711F"}}
    End Function

    Function IP(ByVal sHex As String) As String
        Return CInt("&H" & Mid(sHex, 1, 2)) & "." & CInt("&H" & Mid(sHex, 3, 2)) & "." & CInt("&H" & Mid(sHex, 5, 2)) & "." & CInt("&H" & Mid(sHex, 7, 2))
    End Function

    Function Answer(ByVal s() As String) As String
        If s(0) = "SEARCH" Then
            Return Join({"FOUND", Model, Version, "0" & Right(Pages("1D"), 2), Description, "Stand-in", IP(Pages("01")), MAC, Port, CInt("&H" & Mid(Pages("05"), 17, 4))}, vbTab)
        End If
        If s.Length < 2 OrElse s(1) <> MAC Then Return Nothing
        Select Case s(0)
            Case "DESC" : Description = s(2)
            Case "RESET" : Console.WriteLine("Hot reset: the set-up in use is now " & Join(Pages.Values.ToArray, " "))
            Case "CFG"
                Dim sCmd As String = Left(s(2), 2), sPage As String = Mid(s(2), 3, 2)
                If s(2) = "51FF" Then Pages = Factory() : Description = "Stand-in terminal" : Return "CFG" & vbTab & MAC & vbTab & "511F"
                If Not Pages.ContainsKey(sPage) Then Return "CFG" & vbTab & MAC & vbTab & sCmd & "EE"
                If sCmd = "51" Then Pages(sPage) = Mid(s(2), 5)
                Return "CFG" & vbTab & MAC & vbTab & sCmd & Hex(CInt("&H" & sPage) + &H10) & IIf(sCmd = "52", Pages(sPage), "")
        End Select
        Return Nothing
    End Function

    Sub Run()
        Dim oUdp As New UdpClient(New IPEndPoint(IPAddress.Parse(Program.Address), Port))
        Dim oFrom As IPEndPoint = Nothing
        Do
            Try
                Dim s() As String = Encoding.UTF8.GetString(oUdp.Receive(oFrom)).Split(vbTab)
                Console.WriteLine("<- " & Join(s, " "))
                Dim sAnswer As String = Answer(s)
                If sAnswer Is Nothing Then Continue Do
                Console.WriteLine("-> " & sAnswer.Replace(vbTab, " "))
                Dim bData() As Byte = Encoding.UTF8.GetBytes(sAnswer)
                oUdp.Send(bData, bData.Length, oFrom)
            Catch ex As SocketException
                ' An asker that went away before its answer: keep serving.
            End Try
        Loop
    End Sub
End Module
