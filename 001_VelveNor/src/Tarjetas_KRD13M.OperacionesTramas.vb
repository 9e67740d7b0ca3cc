' Sends single card commands to a reader and waits for each reply, one method per command. Each
' command method checks its hex input from the form, resets the shared m_iTimeOut and its own
' answer flag, and fills a 1-based argument buffer. It passes the buffer to EnviaTrama, which
' builds the opcode, count and argument bytes. SendTrama then adds the CRC and the &H02/&H03
' framing and writes the frame to the transport chosen by m_iPortType. The method pumps Windows
' messages until its answer flag is set, m_iTimeOut reaches zero or m_bFinBucle is raised, none of
' which its loop changes itself. It returns 0 on success, 1 on a timeout or a nonzero reply code,
' 2 on bad input and 255 when m_bFinBucle ended the wait.
Partial Public Class Tarjetas_KRD13M
    Inherits System.Windows.Forms.Form

    Private m_bAnsWrite As Boolean
    Private m_iAnsWriteArg As Byte

    Private m_bAnsIncrement As Boolean
    Private m_iAnsIncrementArg As Byte
    Private m_bAnsDecrement As Boolean
    Private m_iAnsDecrementArg As Byte

    Private m_bAnsBackUp As Boolean
    Private m_iAnsBackUpArg As Byte
    Private m_bAnsHalt As Boolean
    Private m_iAnsHaltArg As Byte
    Private m_bAnsWriteRead As Boolean
    Private m_iAnsWriteReadArg As Byte
    Private m_bAnsBackUpRead As Boolean
    Private m_iAnsBackUpReadArg As Byte
    Private m_bAnsRestore As Boolean
    Private m_iAnsRestoreArg As Byte

    ''' <summary>
    ''' Wait budget shared by every command. Each method sets it to 20 before sending and stops
    ''' waiting once it reads 0, so the count is lowered outside these loops.
    ''' </summary>
    Private m_iTimeOut As Int16
    ''' <summary>
    ''' When True, any waiting command stops at once and returns 255 without logging anything.
    ''' </summary>
    Private m_bFinBucle As Boolean
    ''' <summary>
    ''' Selects the transport in SendTrama: 1 serial, 2 Ethernet, 11 to 13 BioNET UART, and 14 or 15
    ''' BioKSP. Any other value makes SendTrama return 1 without sending.
    ''' </summary>
    Public m_iPortType As Byte
    Private m_iNumUART As Byte
    ''' <summary>
    ''' Compared with PAS_TRANSP in SendTrama; any other value strips the &amp;H02 and &amp;H03
    ''' frame bytes before a UART send.
    ''' </summary>
    Private m_iTipPas As Byte

    'Const PAS_TRANSP As Int32 = &H80   ' repeat of Tarjetas_KRD13M.UtilidadesIdiomas.vb
    'Const PAS_KPLUS2 As Int32 = &H20   ' repeat of Tarjetas_KRD13M.UtilidadesIdiomas.vb

    Private Function WriteSector() As Byte
        Dim TBuffer(48) As Byte
        Dim k As Int16
        Dim iRet As Byte

        ' Each of the three text boxes is checked with &H20, matching the 32 hex characters (16
        ' bytes) read from it below. Any failure returns 2 before anything is sent.
        If ChkValHex(txtWriteSector0.Text, &H20) = False Then
            AddInfoLine(GetMis(247))
            Return 2
        End If
        If ChkValHex(txtWriteSector1.Text, &H20) = False Then
            AddInfoLine(GetMis(247))
            Return 2
        End If
        If ChkValHex(txtWriteSector2.Text, &H20) = False Then
            AddInfoLine(GetMis(247))
            Return 2
        End If
        ' Both are reset before sending, so the wait below reacts only to a flag or count change
        ' made after this point.
        m_iTimeOut = 20
        m_bAnsWrite = False
        ' Bytes start at index 1 because EnviaTrama reads arguments from Arg(1). Pair k comes from
        ' characters 2k-1 and 2k, so k = 3 reads characters 5 and 6. The second box fills 17..32
        ' and the third fills 33..48.
        For k = 1 To 16
            TBuffer(k) = Val("&H" & Mid(txtWriteSector0.Text, 2 * k - 1, 2))
        Next
        For k = 1 To 16
            TBuffer(16 + k) = Val("&H" & Mid(txtWriteSector1.Text, 2 * k - 1, 2))
        Next
        For k = 1 To 16
            TBuffer(32 + k) = Val("&H" & Mid(txtWriteSector2.Text, 2 * k - 1, 2))
        Next

        ' Opcode &H5B with all 48 bytes; &H30 = 48 is the largest count EnviaTrama accepts.
        iRet = EnviaTrama(&H5B, &H30, TBuffer)
        ' The loop body only calls DoEvents, so the loop ends only through handlers that run while
        ' messages are pumped and change the reply flag, the timeout count or m_bFinBucle.
        Do
            Application.DoEvents()
        Loop Until m_bAnsWrite Or m_iTimeOut = 0 Or m_bFinBucle
        If m_bFinBucle Then Return 255

        If m_bAnsWrite = False Then
            AddInfoLine("AnsWriteSector: " & GetMis(240))
        Else
            ' A nonzero result code is logged with its value and falls through to return 1.
            If m_iAnsWriteArg Then
                AddInfoLine("AnsWriteSector: " & GetMis(241) & " - " & CStr(m_iAnsWriteArg))
            Else
                Return 0
            End If
        End If
        Return 1 'Error
    End Function

    Private Function WriteReadBlock() As Byte
        Dim TBuffer(17) As Byte
        Dim k As Int16
        Dim iRet As Byte

        If ChkValHex(txtWriteBlock.Text, &H20) = False Then
            AddInfoLine(GetMis(248))
            Return 2
        End If

        m_iTimeOut = 20
        m_bAnsWriteRead = False

        ' Block address is sector * 4 + block, so sector 5, block 2 gives 22. It precedes the 16
        ' data bytes, which makes the count &H11 = 17.
        TBuffer(1) = GetSector(cSelSector01) * 4 + GetBlock(cSelWBlock)
        For k = 1 To 16
            TBuffer(1 + k) = Val("&H" & Mid(txtWriteBlock.Text, 2 * k - 1, 2))
        Next

        iRet = EnviaTrama(&H28, &H11, TBuffer)
        Do
            Application.DoEvents()
        Loop Until m_bAnsWriteRead Or m_iTimeOut = 0 Or m_bFinBucle
        If m_bFinBucle Then Return 255

        If m_bAnsWriteRead = False Then
            AddInfoLine("AnsWriteRead: " & GetMis(240))
        Else
            If m_iAnsWriteReadArg Then
                ' Codes 1 to 3 get their own messages and other nonzero codes print the raw value;
                ' every nonzero code returns 1.
                Select Case m_iAnsWriteReadArg
                    Case 1
                        AddInfoLine(GetMis(249))
                    Case 2
                        AddInfoLine(GetMis(250))
                    Case 3
                        AddInfoLine(GetMis(251))
                    Case Else
                        AddInfoLine("AnsWrite: " & GetMis(241) & " - " & CStr(m_iAnsWriteReadArg))
                End Select
            Else
                Return 0
            End If
        End If
        Return 1 'Error
    End Function


    Private Function Backup() As Byte
        Dim TBuffer(17) As Byte
        Dim iRet As Byte

        m_iTimeOut = 20
        m_bAnsBackUp = False

        ' Origin and destination addresses both use the sector from cSelSector01, and only these
        ' two bytes are sent.
        TBuffer(1) = GetSector(cSelSector01) * 4 + GetBlock(cSelBOBlock)
        TBuffer(2) = GetSector(cSelSector01) * 4 + GetBlock(cSelBDBlock)

        iRet = EnviaTrama(&H26, &H2, TBuffer)
        Do
            Application.DoEvents()
        Loop Until m_bAnsBackUp Or m_iTimeOut = 0 Or m_bFinBucle
        If m_bFinBucle Then Return 255

        If m_bAnsBackUp = False Then
            AddInfoLine("AnsBackUp: " & GetMis(240))
        Else
            If m_iAnsBackUpArg Then
                AddInfoLine("AnsBackUp: " & GetMis(241) & " - " & CStr(m_iAnsBackUpArg))
            Else
                Return 0
            End If
        End If
        Return 1
    End Function

    Private Function BackupRead() As Byte
        Dim TBuffer(17) As Byte
        Dim iRet As Byte

        m_iTimeOut = 20
        m_bAnsBackUpRead = False

        TBuffer(1) = GetSector(cSelSector01) * 4 + GetBlock(cSelBOBlock)
        TBuffer(2) = GetSector(cSelSector01) * 4 + GetBlock(cSelBDBlock)

        ' Same two address bytes as Backup, sent with opcode &H29 instead of &H26.
        iRet = EnviaTrama(&H29, &H2, TBuffer)
        Do
            Application.DoEvents()
        Loop Until m_bAnsBackUpRead Or m_iTimeOut = 0 Or m_bFinBucle
        If m_bFinBucle Then Return 255

        If m_bAnsBackUpRead = False Then
            AddInfoLine("AnsBackUpRead: " & GetMis(240))
        Else
            If m_iAnsBackUpReadArg Then
                Select Case m_iAnsBackUpReadArg
                    Case 1
                        AddInfoLine(GetMis(252))
                    Case 2
                        AddInfoLine(GetMis(253))
                    Case 3
                        AddInfoLine(GetMis(254))
                    Case Else
                        AddInfoLine("AnsBackUpRead: " & GetMis(241) & " - " & CStr(m_iAnsBackUpReadArg))
                End Select
            Else
                Return 0
            End If
        End If
        Return 1
    End Function

    Private Function Increment() As Byte
        Dim TBuffer(17) As Byte
        Dim k As Int16
        Dim iRet As Byte

        ' The value is checked with 8, matching the 8 hex characters read as 4 bytes below.
        If ChkValHex(txtIncrValue.Text, 8) = False Then
            AddInfoLine(GetMis(255))
            Return 2
        End If

        m_iTimeOut = 20
        m_bAnsIncrement = False

        TBuffer(1) = GetSector(cSelSector03) * 4 + GetBlock(cSelIOBlock)
        ' Pairs are stored in reverse, so the last pair comes first. For example, "000001F4" gives
        ' TBuffer(2..5) = F4 01 00 00.
        For k = 1 To 4
            TBuffer(6 - k) = Val("&H" & Mid(txtIncrValue.Text, 2 * k - 1, 2))
        Next
        TBuffer(6) = GetSector(cSelSector03) * 4 + GetBlock(cSelIDBlock)

        ' When origin and destination are the same block, the count is 5 and TBuffer(6) is never
        ' sent. Otherwise the destination goes out as a sixth byte.
        If TBuffer(1) = TBuffer(6) Then
            iRet = EnviaTrama(&H24, &H5, TBuffer)
        Else
            iRet = EnviaTrama(&H24, &H6, TBuffer)
        End If

        Do
            Application.DoEvents()
        Loop Until m_bAnsIncrement Or m_iTimeOut = 0 Or m_bFinBucle
        If m_bFinBucle Then Return 255

        If m_bAnsIncrement = False Then
            AddInfoLine("AnsIncrement: " & GetMis(240))
        Else
            If m_iAnsIncrementArg Then
                Select Case m_iAnsIncrementArg
                    Case 2
                        AddInfoLine(GetMis(256))
                    Case Else
                        AddInfoLine("AnsIncrement: " & GetMis(241) & " - " & CStr(m_iAnsIncrementArg))
                End Select
            Else
                Return 0
            End If
        End If
        Return 1
    End Function

    ''' <summary>
    ''' Uses the same buffer layout and origin/destination rule as Increment, sent with opcode
    ''' &amp;H25 instead of &amp;H24. Reply code 2 has its own message.
    ''' </summary>
    Private Function Decrement() As Byte
        Dim TBuffer(17) As Byte
        Dim k As Int16
        Dim iRet As Byte

        If ChkValHex(txtIncrValue.Text, 8) = False Then
            AddInfoLine(GetMis(255))
            Return 2
        End If

        m_iTimeOut = 20
        m_bAnsDecrement = False

        TBuffer(1) = GetSector(cSelSector03) * 4 + GetBlock(cSelIOBlock)
        For k = 1 To 4
            TBuffer(6 - k) = Val("&H" & Mid(txtIncrValue.Text, 2 * k - 1, 2))
        Next
        TBuffer(6) = GetSector(cSelSector03) * 4 + GetBlock(cSelIDBlock)

        If TBuffer(1) = TBuffer(6) Then
            iRet = EnviaTrama(&H25, &H5, TBuffer)
        Else
            iRet = EnviaTrama(&H25, &H6, TBuffer)
        End If

        Do
            Application.DoEvents()
        Loop Until m_bAnsDecrement Or m_iTimeOut = 0 Or m_bFinBucle
        If m_bFinBucle Then Return 255

        If m_bAnsDecrement = False Then
            AddInfoLine("AnsDecrement: " & GetMis(240))
        Else
            If m_iAnsDecrementArg Then
                Select Case m_iAnsDecrementArg
                    Case 2
                        AddInfoLine(GetMis(257))
                    Case Else
                        AddInfoLine("AnsDecrement: " & GetMis(241) & " - " & CStr(m_iAnsDecrementArg))
                End Select
            Else
                Return 0
            End If
        End If
        Return 1 'Error
    End Function

    Private Function Restore() As Byte
        Dim TBuffer(17) As Byte
        Dim iRet As Byte

        m_iTimeOut = 20
        m_bAnsRestore = False

        ' Both addresses use the sector from cSelSector03, like Increment and Decrement, rather
        ' than cSelSector01 as Backup does.
        TBuffer(1) = GetSector(cSelSector03) * 4 + GetBlock(cSelROBlock)
        TBuffer(2) = GetSector(cSelSector03) * 4 + GetBlock(cSelRDBlock)


        iRet = EnviaTrama(&H2A, &H2, TBuffer)
        Do
            Application.DoEvents()
        Loop Until m_bAnsRestore Or m_iTimeOut = 0 Or m_bFinBucle
        If m_bFinBucle Then Return 255

        If m_bAnsRestore = False Then
            AddInfoLine("AnsRestore: " & GetMis(240))
        Else
            If m_iAnsRestoreArg Then
                Select Case m_iAnsRestoreArg
                    Case 2
                        AddInfoLine(GetMis(258))
                    Case Else
                        AddInfoLine("AnsRestore: " & GetMis(241) & " - " & CStr(m_iAnsRestoreArg))
                End Select
            Else
                Return 0
            End If
        End If
        Return 1
    End Function


    Private Function Halt() As Byte
        Dim TBuffer(17) As Byte
        Dim iRet As Byte

        m_iTimeOut = 20
        m_bAnsHalt = False

        ' Opcode &H12 with a count of 0, so none of TBuffer's contents are read.
        iRet = EnviaTrama(&H12, &H0, TBuffer)

        Do
            Application.DoEvents()
        Loop Until m_bAnsHalt Or m_iTimeOut = 0 Or m_bFinBucle
        If m_bFinBucle Then Return 255

        If m_bAnsHalt = False Then
            AddInfoLine("AnsHalt: " & GetMis(240))
        Else
            If m_iAnsHaltArg Then
                AddInfoLine("AnsHalt: " & GetMis(241) & " - " & CStr(m_iAnsHaltArg))
            Else
                Return 0
            End If
        End If
        Return 1
    End Function

    ''' <summary>
    ''' The frame is the opcode, the count and Arg(1) to Arg(NA), so Arg needs at least NA+1
    ''' elements. A count above 48 returns 2 without sending, and any runtime error, such as an Arg
    ''' too short for NA, returns 1. Otherwise the method returns SendTrama's result.
    ''' </summary>
    Public Function EnviaTrama(ByRef OpC As Byte, ByRef NA As Byte, ByRef Arg() As Byte) As Byte
        Dim k As Short, sTrama As String

        ' An error raised while building or sending the frame returns 1.
        On Error GoTo ErrEnvia

        If NA <= 48 Then
            sTrama = Chr(OpC) & Chr(NA)
            For k = 1 To NA
                sTrama = sTrama & Chr(Arg(k))
            Next k
            EnviaTrama = SendTrama(StrByte2StrHex(sTrama))
        Else
            EnviaTrama = 2
        End If
        Exit Function
ErrEnvia:
        EnviaTrama = 1
    End Function

    Private Function SendTrama(ByRef sTrama As String) As Byte
        Dim sTramaOUT As String = ""
        Dim Res As Byte

        ' CalcCRC's result is appended to the string made by StrByte2StrHex before StrHex2StrByte
        ' converts it back. The frame is then wrapped in &H02 and &H03, and sTramaOUT keeps this
        ' full framed copy.
        sTrama = sTrama & CalcCRC(sTrama)
        sTrama = StrHex2StrByte(sTrama)
        sTrama = Chr(&H2) & sTrama & Chr(&H3)
        sTramaOUT = sTrama

        Select Case m_iPortType
            Case 1 ' Puerto Serie
                m_oSerialCom.SendData(sTrama)
                Res = 0
            Case 2 ' Ethernet
                m_oTCPclient.SendData(sTrama)
                Res = 0
            Case 11 To 13
                If m_iTipPas <> PAS_TRANSP Then
                    ' Mid from character 2 with length Len-2 keeps everything between the &H02 and
                    ' &H03 bytes.
                    sTrama = Mid(sTrama, 2, Len(sTrama) - 2)
                End If
                Res = BioNET.OutputUART(m_iNumUART, ">>", sTrama)
            Case 14, 15
                If m_iTipPas <> PAS_TRANSP Then
                    sTrama = Mid(sTrama, 2, Len(sTrama) - 2)
                End If
                Dim bID As Byte
                Dim bADR As Byte
                ' bID and bADR are passed to GetAddressReader and then given as the first two
                ' arguments of either BioKSP call.
                GetAddressReader(bID, bADR, False)
                If chkDirectMode.Checked = False Then
                    Res = BioKSP.OutputUART(bID, bADR, m_iNumUART, ">>", sTrama)
                Else
                    ' Direct mode splits the string instead of sending it whole. The first
                    ' character becomes CLA, the second LC, and the next LC characters go into
                    ' Arg(1..LC), following the layout EnviaTrama built.
                    Dim Arg(48) As Byte
                    Dim CLA, LC, k As Byte
                    CLA = Asc(Mid(sTrama, 1, 1))
                    LC = Asc(Mid(sTrama, 2, 1))
                    For k = 1 To LC
                        Arg(k) = Asc(Mid(sTrama, 2 + k, 1))
                    Next
                    Res = BioKSP.SendTrama(bID, bADR, CLA, LC, Arg, &H0)
                End If
            Case Else
                Res = 1
        End Select

        Dim sTextCmd As String

        ' The log uses sTramaOUT, the framed string before any stripping, so it reads the same for
        ' every port type together with Res. Nothing is logged when GetTextCmd returns an empty
        ' string.
        sTextCmd = EvvetiaLib01.StrByte2StrHex(sTramaOUT)

        sTextCmd = GetTextCmd(sTextCmd)
        If sTextCmd <> "" Then
            AddInfoLine("--- " & sTextCmd & ": " & CStr(Res))
        End If

        Return Res
    End Function

End Class
