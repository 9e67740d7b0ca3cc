' Opens UDP links to up to fifteen biometric terminals and reconfigures them, one BioNet control
' per terminal slot numbered 1 to 15. A slot's IP and port come from the form's ipN and Puerto_T_N
' text boxes, and a slot is skipped when its IP box is empty. recuperar_confiterminales_fast goes
' through every slot in order, hot-resetting each configured terminal, pausing, reopening its
' port, configuring it and sounding it. recuperar_confiterminal_fast_solo_uno does the same for
' one slot but with no reset and no pause. Both rely on abrir_puerto_udp_lector, which updates the
' two shared flags after each open that succeeds.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.DirectoryServices
Imports System.Drawing.Imaging
Imports System.Management
Imports KNet
Partial Public Class form1

    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Form-wide flag set to True by abrir_puerto_udp_lector after any terminal's port opens
    ''' successfully; a failed open leaves it unchanged, so it shows that some open has succeeded,
    ''' not which terminal opened.
    ''' </summary>
    Private m_bOpenPort As Boolean
    ''' <summary>
    ''' Cleared by every successful port open, so a terminal just reconnected counts as not yet set
    ''' up until other code sets this flag again.
    ''' </summary>
    Private m_bSetUp As Boolean
    ''' <summary>
    ''' The BioNet controls for slots 8 to 15 are created with the form and declared WithEvents, so
    ''' handlers bound with Handles receive their events from the start; abrir_puerto_udp_lector
    ''' creates a new one only if a slot has been set to Nothing.
    ''' </summary>
    Friend WithEvents KBIOMAXctl8 As New KNet.BioNet
    Friend WithEvents KBIOMAXctl9 As New KNet.BioNet
    Friend WithEvents KBIOMAXctl10 As New KNet.BioNet
    Friend WithEvents KBIOMAXctl11 As New KNet.BioNet
    Friend WithEvents KBIOMAXctl12 As New KNet.BioNet
    Friend WithEvents KBIOMAXctl13 As New KNet.BioNet
    Friend WithEvents KBIOMAXctl14 As New KNet.BioNet
    Friend WithEvents KBIOMAXctl15 As New KNet.BioNet
    ''' <summary>
    ''' Opens the UDP port of the BioNet control for slot disp (1 to 15) toward ip; any other disp
    ''' value matches no Case, so nothing is opened and the flags stay as they were.
    ''' </summary>
    Private Sub abrir_puerto_udp_lector(ByVal ip As String, ByVal disp As Integer, ByVal puerto As String)
        ' Holds the status byte from OpenPortUDP; only 0 is treated as success.
        Dim nRet As Byte
        Select Case disp
            Case 1
                ' An empty or "0" port falls back to 5500 plus the slot number, e.g. slot 1 gets
                ' 5501 and slot 15 gets 5515. Any other text goes to CInt, which throws
                ' InvalidCastException if the text is not numeric.
                If puerto = "" Or puerto = "0" Then puerto = "5501"
                ' Every slot passes 5500 as the second argument and its own port as the third, so
                ' slots differ only in that last value.
                nRet = KBIOMAXctl1.OpenPortUDP(ip, 5500, CInt(puerto))
                ' Only a zero return marks the port as open and the terminal as needing setup
                ' again; on any other return the method ends silently and the caller still goes on
                ' to configure and beep.
                If (nRet = 0) Then
                    m_bOpenPort = True
                    m_bSetUp = False
                End If
            Case 2
                If puerto = "" Or puerto = "0" Then puerto = "5502"
                ' Creates the control again if the slot holds Nothing, so OpenPortUDP is not
                ' called on a null reference; slots 3 to 15 follow the same pattern.
                If KBIOMAXctl2 Is Nothing Then KBIOMAXctl2 = New KNet.BioNet
                nRet = KBIOMAXctl2.OpenPortUDP(ip, 5500, CInt(puerto))
                If (nRet = 0) Then
                    m_bOpenPort = True
                    m_bSetUp = False
                End If
            Case 3
                If puerto = "" Or puerto = "0" Then puerto = "5503"
                If KBIOMAXctl3 Is Nothing Then KBIOMAXctl3 = New KNet.BioNet
                nRet = KBIOMAXctl3.OpenPortUDP(ip, 5500, CInt(puerto))
                If (nRet = 0) Then
                    m_bOpenPort = True
                    m_bSetUp = False
                End If
            Case 4
                If puerto = "" Or puerto = "0" Then puerto = "5504"
                If KBIOMAXctl4 Is Nothing Then KBIOMAXctl4 = New KNet.BioNet
                nRet = KBIOMAXctl4.OpenPortUDP(ip, 5500, CInt(puerto))
                If (nRet = 0) Then
                    m_bOpenPort = True
                    m_bSetUp = False
                End If
            Case 5
                If puerto = "" Or puerto = "0" Then puerto = "5505"
                If KBIOMAXctl5 Is Nothing Then KBIOMAXctl5 = New KNet.BioNet
                nRet = KBIOMAXctl5.OpenPortUDP(ip, 5500, CInt(puerto))
                If (nRet = 0) Then
                    m_bOpenPort = True
                    m_bSetUp = False
                End If
            Case 6
                If puerto = "" Or puerto = "0" Then puerto = "5506"
                If KBIOMAXctl6 Is Nothing Then KBIOMAXctl6 = New KNet.BioNet
                nRet = KBIOMAXctl6.OpenPortUDP(ip, 5500, CInt(puerto))
                If (nRet = 0) Then
                    m_bOpenPort = True
                    m_bSetUp = False
                End If
            Case 7
                If puerto = "" Or puerto = "0" Then puerto = "5507"
                If KBIOMAXctl7 Is Nothing Then KBIOMAXctl7 = New KNet.BioNet
                nRet = KBIOMAXctl7.OpenPortUDP(ip, 5500, CInt(puerto))
                If (nRet = 0) Then
                    m_bOpenPort = True
                    m_bSetUp = False
                End If
            Case 8
                If puerto = "" Or puerto = "0" Then puerto = "5508"
                If KBIOMAXctl8 Is Nothing Then KBIOMAXctl8 = New KNet.BioNet
                nRet = KBIOMAXctl8.OpenPortUDP(ip, 5500, CInt(puerto))
                If (nRet = 0) Then
                    m_bOpenPort = True
                    m_bSetUp = False
                End If
            Case 9
                ' Slot 9 defaults to 5509; the same 5500-plus-slot rule gives 5510 to 5515 for
                ' slots 10 to 15 below.
                If puerto = "" Or puerto = "0" Then puerto = "5509"
                If KBIOMAXctl9 Is Nothing Then KBIOMAXctl9 = New KNet.BioNet
                nRet = KBIOMAXctl9.OpenPortUDP(ip, 5500, CInt(puerto))
                If (nRet = 0) Then
                    m_bOpenPort = True
                    m_bSetUp = False
                End If
            Case 10
                If puerto = "" Or puerto = "0" Then puerto = "5510"
                If KBIOMAXctl10 Is Nothing Then KBIOMAXctl10 = New KNet.BioNet
                nRet = KBIOMAXctl10.OpenPortUDP(ip, 5500, CInt(puerto))
                If (nRet = 0) Then
                    m_bOpenPort = True
                    m_bSetUp = False
                End If
            Case 11
                If puerto = "" Or puerto = "0" Then puerto = "5511"
                If KBIOMAXctl11 Is Nothing Then KBIOMAXctl11 = New KNet.BioNet
                nRet = KBIOMAXctl11.OpenPortUDP(ip, 5500, CInt(puerto))
                If (nRet = 0) Then
                    m_bOpenPort = True
                    m_bSetUp = False
                End If
            Case 12
                If puerto = "" Or puerto = "0" Then puerto = "5512"
                If KBIOMAXctl12 Is Nothing Then KBIOMAXctl12 = New KNet.BioNet
                nRet = KBIOMAXctl12.OpenPortUDP(ip, 5500, CInt(puerto))
                If (nRet = 0) Then
                    m_bOpenPort = True
                    m_bSetUp = False
                End If
            Case 13
                If puerto = "" Or puerto = "0" Then puerto = "5513"
                If KBIOMAXctl13 Is Nothing Then KBIOMAXctl13 = New KNet.BioNet
                nRet = KBIOMAXctl13.OpenPortUDP(ip, 5500, CInt(puerto))
                If (nRet = 0) Then
                    m_bOpenPort = True
                    m_bSetUp = False
                End If
            Case 14
                If puerto = "" Or puerto = "0" Then puerto = "5514"
                If KBIOMAXctl14 Is Nothing Then KBIOMAXctl14 = New KNet.BioNet
                nRet = KBIOMAXctl14.OpenPortUDP(ip, 5500, CInt(puerto))
                If (nRet = 0) Then
                    m_bOpenPort = True
                    m_bSetUp = False
                End If
            Case 15
                If puerto = "" Or puerto = "0" Then puerto = "5515"
                If KBIOMAXctl15 Is Nothing Then KBIOMAXctl15 = New KNet.BioNet
                nRet = KBIOMAXctl15.OpenPortUDP(ip, 5500, CInt(puerto))
                If (nRet = 0) Then
                    m_bOpenPort = True
                    m_bSetUp = False
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Resets and reconnects every terminal that has an IP, working through slots 1 to 15 one after
    ''' another in a single pass.
    ''' </summary>
    Public Sub recuperar_confiterminales_fast()
        Dim i As Integer
        Dim nRet As Byte
        ' The loop runs through the slots in order, and each terminal with an IP adds at least
        ' five seconds of waiting, so fifteen configured terminals take at least 75 seconds before
        ' this returns.
        For i = 1 To 15
            Select Case i
                Case 1
                    ' An empty IP box means no terminal in that slot; it is skipped without a
                    ' reset or a wait.
                    If ip1.Text <> "" Then
                        ' HotReset goes out on the control's current link before the port is
                        ' reopened; its return byte is stored but not checked.
                        nRet = KBIOMAXctl1.HotReset()
                        ' The five-second pause comes between the reset and reopening the port, so
                        ' the terminal is contacted again only after that delay.
                        WaitSeconds(5)
                        ' The slot's port text goes through the default rule in
                        ' abrir_puerto_udp_lector, so a blank Puerto_T_1 becomes 5501.
                        abrir_puerto_udp_lector(ip1.Text, i, Puerto_T_1.Text)
                        ' Configuration and the beep run next for this slot even if the port
                        ' failed to open, because the return of the open is not checked here.
                        configurar_lector_biomax(i)
                        pitido_lector(i)
                    End If
                Case 2
                    If ip2.Text <> "" Then
                        nRet = KBIOMAXctl2.HotReset()
                        WaitSeconds(5)
                        abrir_puerto_udp_lector(ip2.Text, i, Puerto_T_2.Text)
                        configurar_lector_biomax(i)
                        pitido_lector(i)
                    End If
                Case 3
                    If ip3.Text <> "" Then
                        nRet = KBIOMAXctl3.HotReset()
                        WaitSeconds(5)
                        abrir_puerto_udp_lector(ip3.Text, i, Puerto_T_3.Text)
                        configurar_lector_biomax(i)
                        pitido_lector(i)
                    End If
                Case 4
                    If ip4.Text <> "" Then
                        nRet = KBIOMAXctl4.HotReset()
                        WaitSeconds(5)
                        abrir_puerto_udp_lector(ip4.Text, i, Puerto_T_4.Text)
                        configurar_lector_biomax(i)
                        pitido_lector(i)
                    End If
                Case 5
                    If ip5.Text <> "" Then
                        nRet = KBIOMAXctl5.HotReset()
                        WaitSeconds(5)
                        abrir_puerto_udp_lector(ip5.Text, i, Puerto_T_5.Text)
                        configurar_lector_biomax(i)
                        pitido_lector(i)
                    End If
                Case 6
                    If ip6.Text <> "" Then
                        nRet = KBIOMAXctl6.HotReset()
                        WaitSeconds(5)
                        abrir_puerto_udp_lector(ip6.Text, i, Puerto_T_6.Text)
                        configurar_lector_biomax(i)
                        pitido_lector(i)
                    End If
                Case 7
                    If ip7.Text <> "" Then
                        nRet = KBIOMAXctl7.HotReset()
                        WaitSeconds(5)
                        abrir_puerto_udp_lector(ip7.Text, i, Puerto_T_7.Text)
                        configurar_lector_biomax(i)
                        pitido_lector(i)
                    End If
                ' Slots 8 to 15 use the controls declared at the top of this file; the sequence is
                ' the same as for slots 1 to 7.
                Case 8
                    If ip8.Text <> "" Then
                        nRet = KBIOMAXctl8.HotReset()
                        WaitSeconds(5)
                        abrir_puerto_udp_lector(ip8.Text, i, Puerto_T_8.Text)
                        configurar_lector_biomax(i)
                        pitido_lector(i)
                    End If
                Case 9
                    If ip9.Text <> "" Then
                        nRet = KBIOMAXctl9.HotReset()
                        WaitSeconds(5)
                        abrir_puerto_udp_lector(ip9.Text, i, Puerto_T_9.Text)
                        configurar_lector_biomax(i)
                        pitido_lector(i)
                    End If
                Case 10
                    If ip10.Text <> "" Then
                        nRet = KBIOMAXctl10.HotReset()
                        WaitSeconds(5)
                        abrir_puerto_udp_lector(ip10.Text, i, Puerto_T_10.Text)
                        configurar_lector_biomax(i)
                        pitido_lector(i)
                    End If
                Case 11
                    If ip11.Text <> "" Then
                        nRet = KBIOMAXctl11.HotReset()
                        WaitSeconds(5)
                        abrir_puerto_udp_lector(ip11.Text, i, Puerto_T_11.Text)
                        configurar_lector_biomax(i)
                        pitido_lector(i)
                    End If
                Case 12
                    If ip12.Text <> "" Then
                        nRet = KBIOMAXctl12.HotReset()
                        WaitSeconds(5)
                        abrir_puerto_udp_lector(ip12.Text, i, Puerto_T_12.Text)
                        configurar_lector_biomax(i)
                        pitido_lector(i)
                    End If
                Case 13
                    If ip13.Text <> "" Then
                        nRet = KBIOMAXctl13.HotReset()
                        WaitSeconds(5)
                        abrir_puerto_udp_lector(ip13.Text, i, Puerto_T_13.Text)
                        configurar_lector_biomax(i)
                        pitido_lector(i)
                    End If
                Case 14
                    If ip14.Text <> "" Then
                        nRet = KBIOMAXctl14.HotReset()
                        WaitSeconds(5)
                        abrir_puerto_udp_lector(ip14.Text, i, Puerto_T_14.Text)
                        configurar_lector_biomax(i)
                        pitido_lector(i)
                    End If
                Case 15
                    If ip15.Text <> "" Then
                        nRet = KBIOMAXctl15.HotReset()
                        WaitSeconds(5)
                        abrir_puerto_udp_lector(ip15.Text, i, Puerto_T_15.Text)
                        configurar_lector_biomax(i)
                        pitido_lector(i)
                    End If
            End Select

        Next i
    End Sub

    ''' <summary>
    ''' Reconnects and configures one terminal chosen by its slot number given as text, without the
    ''' hot reset and five-second pause of the full pass, so it returns after the open, configure
    ''' and beep calls alone.
    ''' </summary>
    Public Sub recuperar_confiterminal_fast_solo_uno(ByVal n_term As String)

        Dim i As Integer
        Dim nRet As Byte
        ' Int converts the text to a number and rounds down, so "3" and "3.9" both choose slot 3;
        ' text that is not numeric throws, and numbers outside 1 to 15 match no Case and do
        ' nothing.
        i = Int(n_term)

        Select Case i
            Case 1
                ' As in the full pass, the slot is left alone when its IP box is empty.
                If ip1.Text <> "" Then
                    ' Same order as the full pass: open the port first, then configure, then beep,
                    ' so configurar_lector_biomax works on a freshly opened link.
                    abrir_puerto_udp_lector(ip1.Text, i, Puerto_T_1.Text)
                    configurar_lector_biomax(i)
                    pitido_lector(i)
                End If
            Case 2
                If ip2.Text <> "" Then

                    abrir_puerto_udp_lector(ip2.Text, i, Puerto_T_2.Text)
                    configurar_lector_biomax(i)
                    pitido_lector(i)
                End If
            Case 3
                If ip3.Text <> "" Then
                    abrir_puerto_udp_lector(ip3.Text, i, Puerto_T_3.Text)
                    configurar_lector_biomax(i)
                    pitido_lector(i)
                End If
            Case 4
                If ip4.Text <> "" Then
                    abrir_puerto_udp_lector(ip4.Text, i, Puerto_T_4.Text)
                    configurar_lector_biomax(i)
                    pitido_lector(i)
                End If
            Case 5
                If ip5.Text <> "" Then
                    abrir_puerto_udp_lector(ip5.Text, i, Puerto_T_5.Text)
                    configurar_lector_biomax(i)
                    pitido_lector(i)
                End If
            Case 6
                If ip6.Text <> "" Then
                    abrir_puerto_udp_lector(ip6.Text, i, Puerto_T_6.Text)
                    configurar_lector_biomax(i)
                    pitido_lector(i)
                End If
            Case 7
                If ip7.Text <> "" Then

                    abrir_puerto_udp_lector(ip7.Text, i, Puerto_T_7.Text)
                    configurar_lector_biomax(i)
                    pitido_lector(i)
                End If
            Case 8
                If ip8.Text <> "" Then
                    abrir_puerto_udp_lector(ip8.Text, i, Puerto_T_8.Text)
                    configurar_lector_biomax(i)
                    pitido_lector(i)
                End If
            Case 9
                If ip9.Text <> "" Then
                    abrir_puerto_udp_lector(ip9.Text, i, Puerto_T_9.Text)
                    configurar_lector_biomax(i)
                    pitido_lector(i)
                End If
            Case 10
                If ip10.Text <> "" Then

                    abrir_puerto_udp_lector(ip10.Text, i, Puerto_T_10.Text)
                    configurar_lector_biomax(i)
                    pitido_lector(i)
                End If
            Case 11
                If ip11.Text <> "" Then
                    abrir_puerto_udp_lector(ip11.Text, i, Puerto_T_11.Text)
                    configurar_lector_biomax(i)
                    pitido_lector(i)
                End If
            Case 12
                If ip12.Text <> "" Then

                    ' Passing the literal 12 gives the same result as passing i, since this branch
                    ' runs only when i is 12.
                    abrir_puerto_udp_lector(ip12.Text, 12, Puerto_T_12.Text)
                    configurar_lector_biomax(i)
                    pitido_lector(i)
                End If
            Case 13
                If ip13.Text <> "" Then
                    abrir_puerto_udp_lector(ip13.Text, i, Puerto_T_13.Text)
                    configurar_lector_biomax(i)
                    pitido_lector(i)
                End If
            Case 14
                If ip14.Text <> "" Then
                    abrir_puerto_udp_lector(ip14.Text, i, Puerto_T_14.Text)
                    configurar_lector_biomax(i)
                    pitido_lector(i)
                End If
            Case 15
                ' Slot 15 is the last one handled; with a blank Puerto_T_15 the port defaults to
                ' 5515.
                If ip15.Text <> "" Then

                    abrir_puerto_udp_lector(ip15.Text, i, Puerto_T_15.Text)
                    configurar_lector_biomax(i)
                    pitido_lector(i)
                End If
        End Select

    End Sub

End Class
