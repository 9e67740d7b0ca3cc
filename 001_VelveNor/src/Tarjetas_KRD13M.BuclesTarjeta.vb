' Drives a contactless card reader from a tabbed form, through relay and digital-output test
' buttons and a repeating card loop. The buttons call BioKSP with a host and bus from GetAddress,
' or BioNET when m_bUseBioNet is set. cmdStart picks loop type 1 to 3 from the selected tab and
' blocks inside ExeAutoLoop, which checks the link, starts up and reads configuration 7. It then
' repeats wait card, select, LED and the chosen ExeLoop steps until a step returns 255. Each
' reader request clears an m_bAns flag, sets the m_iTimeOut counter, sends a frame through
' EnviaTrama, then spins on Application.DoEvents until that flag is set, the counter reaches zero
' or cmdStop sets m_bFinBucle.
#Region "Imports"

Imports System.Drawing.Image
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D.LinearGradientBrush
Imports NITGEN.SDK.NBioBSP
Imports MySql.Data.MySqlClient
Imports KNet
#End Region
Partial Public Class Tarjetas_KRD13M

    Inherits System.Windows.Forms.Form

#Region "Tab TarjetasMifare - Controles tab - AutoRun "

    ''' <summary>
    ''' Activates digital output 0 with argument 2. In KSP mode the host and bus come from
    ''' GetAddress and the result byte goes to the KSP status line; otherwise BioNET is called and
    ''' the result goes to the plain status line.
    ''' </summary>
    Private Sub cmdActivate0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdActivate0.Click
        Dim bResult As Byte, bHost As Byte, bBus As Byte
        Dim msg As String
        If Not m_bUseBioNet Then
            GetAddress(bHost, bBus)
            bResult = BioKSP.ActivateDigitalOutput(bHost, bBus, 0, 2)
            SetTextStatusKSP(bHost, bBus, "ActivateDigitalOutput(0, 2): " & bResult)
        Else
            bResult = BioNET.ActivateDigitalOutput(0, 2)
            SetTextStatus("ActivateDigitalOutput(0, 2): " & bResult)
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as cmdActivate0_Click, for digital output 1.
    ''' </summary>
    Private Sub cmdActivate1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdActivate1.Click
        Dim bResult As Byte, bHost As Byte, bBus As Byte
        Dim msg As String
        If Not m_bUseBioNet Then
            GetAddress(bHost, bBus)
            bResult = BioKSP.ActivateDigitalOutput(bHost, bBus, 1, 2)
            SetTextStatusKSP(bHost, bBus, "ActivateDigitalOutput(1, 2): " & bResult)
        Else
            bResult = BioNET.ActivateDigitalOutput(1, 2)
            SetTextStatus("ActivateDigitalOutput(1, 2): " & bResult)
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as cmdActivate0_Click, for digital output 2.
    ''' </summary>
    Private Sub cmdActivate2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdActivate2.Click
        Dim bResult As Byte, bHost As Byte, bBus As Byte
        Dim msg As String
        If Not m_bUseBioNet Then
            GetAddress(bHost, bBus)
            bResult = BioKSP.ActivateDigitalOutput(bHost, bBus, 2, 2)
            SetTextStatusKSP(bHost, bBus, "ActivateDigitalOutput(2, 2): " & bResult)
        Else
            bResult = BioNET.ActivateDigitalOutput(2, 2)
            SetTextStatus("ActivateDigitalOutput(2, 2): " & bResult)
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as cmdActivate0_Click, for digital output 3.
    ''' </summary>
    Private Sub cmdActivate3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdActivate3.Click
        Dim bResult As Byte, bHost As Byte, bBus As Byte
        Dim msg As String
        If Not m_bUseBioNet Then
            GetAddress(bHost, bBus)
            bResult = BioKSP.ActivateDigitalOutput(bHost, bBus, 3, 2)
            SetTextStatusKSP(bHost, bBus, "ActivateDigitalOutput(3, 2): " & bResult)
        Else
            bResult = BioNET.ActivateDigitalOutput(3, 2)
            SetTextStatus("ActivateDigitalOutput(3, 2): " & bResult)
        End If
    End Sub
    ''' <summary>
    ''' Activates relay 0 with argument 10 over whichever transport m_bUseBioNet selects, and shows
    ''' the returned byte.
    ''' </summary>
    Private Sub cmdActivateRele_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdActivateRele.Click
        Dim bResult As Byte, bHost As Byte, bBus As Byte
        Dim msg As String
        If Not m_bUseBioNet Then
            GetAddress(bHost, bBus)
            bResult = BioKSP.ActivateRelay(bHost, bBus, 0, 10)
            SetTextStatusKSP(bHost, bBus, "ActivateRelay(0,10): " & bResult)
        Else
            bResult = BioNET.ActivateRelay(0, 10)
            SetTextStatus("ActivateRelay(0,10): " & bResult)
        End If
    End Sub
    ''' <summary>
    ''' Sends TxDigitalInput and shows only its immediate result byte.
    ''' </summary>
    Private Sub cmdTxDigitalInput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTxDigitalInput.Click
        Dim bResult As Byte, bHost As Byte, bBus As Byte
        Dim msg As String
        If Not m_bUseBioNet Then
            GetAddress(bHost, bBus)
            bResult = BioKSP.TxDigitalInput(bHost, bBus)
            SetTextStatusKSP(bHost, bBus, "TxDigitalInput: " & bResult)
        Else
            bResult = BioNET.TxDigitalInput()
            SetTextStatus("TxDigitalInput: " & bResult)
        End If
    End Sub
    ' Tab TarjetasMifare - Controles tab - AutoRun
    Private Sub cmdConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConfig.Click
    End Sub
    ''' <summary>
    ''' Runs the loop for the selected tab and does not return until ExeAutoLoop ends. Because
    ''' ExeAutoLoop pumps messages with DoEvents, the form stays responsive, so cmdStop can end the
    ''' loop.
    ''' </summary>
    Private Sub cmdStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStart.Click
        Dim iLoopType As Integer

        ' Write-block mode needs data first; m_bFinBucle is left set, the same state a stop leaves
        ' behind.
        If chkWriteBlock.Checked And txtWriteBlock.Text = "" Then
            MsgBox("Establezca los datos antes")
            m_bFinBucle = True
            Exit Sub
        End If

        ' Tab index is zero based, so the third tab (index 2) gives loop type 3 and runs
        ' ExeLoop03.
        iLoopType = tabAutoRun.SelectedIndex + 1

        If iLoopType = 1 Then 'Loop 01
            ' Removes the two panels of the other loop types, so only the running loop's panel
            ' remains while ExeAutoLoop runs.
            tabAutoRun.Controls.Remove(pSector)
            tabAutoRun.Controls.Remove(pValue)
        ElseIf iLoopType = 2 Then 'Loop 02
            tabAutoRun.Controls.Remove(pBlock)
            tabAutoRun.Controls.Remove(pValue)
        ElseIf iLoopType = 3 Then 'Loop 03
            tabAutoRun.Controls.Remove(pBlock)
            tabAutoRun.Controls.Remove(pSector)
        End If

        ExeAutoLoop(CByte(iLoopType))

        ' After the loop, all three panels are put back in a fixed order and the tab that ran is
        ' selected again.
        tabAutoRun.Controls.Clear()
        tabAutoRun.Controls.Add(pBlock)
        tabAutoRun.Controls.Add(pSector)
        tabAutoRun.Controls.Add(pValue)

        tabAutoRun.SelectedIndex = iLoopType - 1


    End Sub
    ''' <summary>
    ''' Setting m_bFinBucle ends every wait that polls it, so the running step returns 255 and
    ''' ExeAutoLoop exits. The remaining lines clear the recharge and balance state so a later run
    ''' writes no records.
    ''' </summary>
    Private Sub cmdStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStop.Click
        m_bFinBucle = True
        chkWriteBlock.Checked = False
        chkReadBlock01.Checked = False
        cSelRBlock01.SelectedIndex = 0
        cSelWBlock.SelectedIndex = 0
        con_Saldo = False
        consul_saldo.Text = ""
        n_saldo.Text = ""
        s_r.Text = ""
        Timer1.Enabled = False
        recargando = False
        alta_saldo = False


    End Sub

    ''' <summary>
    ''' Chains optional steps by bResult, so the first non-zero result skips all later steps. Login
    ''' targets the sector's first block, sector*4, so sector 3 gives block 12. Key type is 0 unless
    ''' the key-type text ends in "B", which gives 1.
    ''' </summary>
    Private Function ExeLoop01() As Byte

        Dim bResult As Byte = 0, bBlock As Byte, bKeyNum As Byte, bKeyType As Byte

        If bResult = 0 And chkLogin01.CheckState = CheckState.Checked Then
            bBlock = CByte(GetSector(cSelSector01) * 4)
            bKeyNum = CByte(Val(cSelKeyNum01.Text))
            bKeyType = 0
            If Microsoft.VisualBasic.Right(cSelKeyType01.Text, 1) = "B" Then bKeyType = 1
            bResult = LoginCard(bBlock, bKeyType, bKeyNum)
        End If


        If bResult = 0 And chkReadBlock01.CheckState = CheckState.Checked Then
            ' Absolute block = sector*4 + block index; sector 3 with block 2 gives block 14.
            bBlock = CByte(GetSector(cSelSector01) * 4 + GetBlock(cSelRBlock01))
            bResult = ReadBlock(bBlock)
        End If

        If bResult = 0 And chkWriteBlock.CheckState = CheckState.Checked Then
            bResult = WriteBlock()
        End If
        If bResult = 0 And chkWriteReadBlock.CheckState = CheckState.Checked Then
            bResult = WriteReadBlock()
        End If
        If bResult = 0 And chkBackup.CheckState = CheckState.Checked Then
            bResult = Backup()
        End If
        If bResult = 0 And chkBackupRead.CheckState = CheckState.Checked Then
            bResult = BackupRead()
        End If
        ' The recharge record is written only when every step above succeeded; the balance record
        ' is written on every pass while its flag is set, whatever bResult is.
        If recargando = True And bResult = 0 Then
            form1.añadir_recarga_kerd13m("Recarga", s_a.Text, s_r.Text, n_s.Text, id_tarj.Text)


        End If
        If alta_saldo = True Then
            form1.añadir_recarga_kerd13m("Alta_saldo", "-", txtsalval.Text, txtsalval.Text, id_tarj.Text)


        End If
        Return bResult

    End Function
    ''' <summary>
    ''' Same chaining as ExeLoop01, with login followed by whole-sector read and write.
    ''' </summary>
    Private Function ExeLoop02() As Byte

        Dim bResult As Byte = 0, bBlock As Byte, bKeyNum As Byte, bKeyType As Byte

        If bResult = 0 And chkLogin02.CheckState = CheckState.Checked Then
            bBlock = CByte(GetSector(cSelSector02) * 4)
            bKeyNum = CByte(Val(cSelKeyNum02.Text))
            bKeyType = 0
            If Microsoft.VisualBasic.Right(cSelKeyType02.Text, 1) = "B" Then bKeyType = 1
            bResult = LoginCard(bBlock, bKeyType, bKeyNum)
        End If


        If bResult = 0 And chkReadSector.CheckState = CheckState.Checked Then
            bResult = ReadSector()
        End If

        If bResult = 0 And chkWriteSector.CheckState = CheckState.Checked Then
            bResult = WriteSector()
        End If

        Return bResult

    End Function
    ''' <summary>
    ''' Same chaining, with a value step: the exact text "Increment" increments, and any other text
    ''' decrements.
    ''' </summary>
    Private Function ExeLoop03() As Byte

        Dim bResult As Byte = 0, bBlock As Byte, bKeyNum As Byte, bKeyType As Byte

        If bResult = 0 And chkLogin03.CheckState = CheckState.Checked Then
            bBlock = CByte(GetSector(cSelSector03) * 4)
            bKeyNum = CByte(Val(cSelKeyNum03.Text))
            bKeyType = 0
            If Microsoft.VisualBasic.Right(cSelKeyType03.Text, 1) = "B" Then bKeyType = 1
            bResult = LoginCard(bBlock, bKeyType, bKeyNum)
        End If


        If bResult = 0 And chkReadBlock03.CheckState = CheckState.Checked Then
            bBlock = CByte(GetSector(cSelSector03) * 4 + GetBlock(cSelRBlock03))
            bResult = ReadBlock(bBlock)
        End If

        If bResult = 0 And chkIncDec.CheckState = CheckState.Checked Then
            If cSelIncDec.Text = "Increment" Then
                bResult = Increment()
            Else
                bResult = Decrement()
            End If
        End If

        If bResult = 0 And chkRestore.CheckState = CheckState.Checked Then
            bResult = Restore()
        End If

        Return bResult

    End Function
    ''' <summary>
    ''' Entry point of the repeating loop; m_iExeBucle holds the running loop type and is reset to 0
    ''' on every exit path. arrSend slot 0 is never filled; payload bytes start at index 1.
    ''' </summary>
    Private Function ExeAutoLoop(ByVal bLoopType As Byte) As Byte

        Dim arrSend(17), bResult, bResult0 As Byte

        m_iExeBucle = bLoopType

        m_bFinBucle = False

        ' TestLink

        m_iTimeOut = 20
        m_bAnsTestLink = False
        ' Command 0 with no payload checks the link. This wait and the next two do not poll
        ' m_bFinBucle, so only a reply or the timeout ends them.
        EnviaTrama(0, 0, arrSend)

        Do
            Application.DoEvents()
        Loop While Not (m_bAnsTestLink Or m_iTimeOut = 0)

        If Not m_bAnsTestLink Then
            ' Setup failures jump to ExeAutoLoopEnd, which logs a separator and shows a message
            ' box.
            AddInfoLine("TestNodeLink: " & GetMis(240))
            GoTo ExeAutoLoopEnd
        End If

        'StartUp

        m_iTimeOut = 20
        m_bAnsStartUp = False
        ' Command &H1 with no payload starts the reader, and its wait uses the same 20-tick
        ' timeout.
        EnviaTrama(&H1, 0, arrSend)

        Do
            Application.DoEvents()
        Loop While Not (m_bAnsStartUp Or m_iTimeOut = 0)

        If Not m_bAnsStartUp Then
            AddInfoLine("StartUp" & GetMis(240))
            GoTo ExeAutoLoopEnd
        End If

        'GetCfgPar(7)

        m_iTimeOut = 20
        m_iGetCfgPar = 0
        ' Parameter number 7 goes in the single payload byte; the wait ends only when m_iGetCfgPar
        ' becomes 7.
        arrSend(1) = 7
        EnviaTrama(&H3A, 1, arrSend)

        Do
            Application.DoEvents()
        Loop While Not (m_iGetCfgPar = 7 Or m_iTimeOut = 0)

        If m_iGetCfgPar <> 7 Then
            AddInfoLine(GetMis(242))
            GoTo ExeAutoLoopEnd
        ElseIf m_iGetCfgVal <> 0 And m_iGetCfgVal <> PAS_KPLUS2 Then
            AddInfoLine(GetMis(243))
            GoTo ExeAutoLoopCfgEnd
        End If

        'Loop
ExeLoop:

        ' One pass per card. Only 255 leaves the loop; result 1 (device error or timeout) or 2
        ' (invalid data) is logged and the next card is awaited.
        bResult = WaitCard()

        If bResult = 0 Then  'Card Present
            bResult = SelectCard()
        End If

        If bResult = 0 Then
            ' Each step runs only if the previous one returned 0, so a stop or failure in WaitCard
            ' or SelectCard skips the LED and card steps.
            bResult = ExeLed(3, 100)
        End If

        If bResult = 0 Then

            If bLoopType = 1 Then
                bResult = ExeLoop01()
            ElseIf bLoopType = 2 Then
                bResult = ExeLoop02()
            ElseIf bLoopType = 3 Then
                bResult = ExeLoop03()
            End If

        End If

        ' Halt and the first 2-tick pause are skipped when the user stopped.
        If bResult <> 255 Then Halt()

        If bResult <> 255 Then
            m_iTimeOut = 2
            Do While Not (m_iTimeOut = 0)
                Application.DoEvents()
            Loop
        End If

        ' LED 0 for success and LED 1 for failure; after a stop both are sent in sequence.
        If bResult = 0 Then
            ExeLed(0, 100)
        ElseIf bResult = 255 Then
            ExeLed(0, 100)
            ExeLed(1, 100)
        Else
            ExeLed(1, 100)
        End If

        ' This second 2-tick pause runs on every outcome, including a stop.
        m_iTimeOut = 2
        Do While Not (m_iTimeOut = 0)
            Application.DoEvents()
        Loop

        ' Only success and failure write a result line; a stop writes none here.
        If bResult = 0 Then
            AddInfoLine(GetMis(274))
        ElseIf bResult <> 255 Then
            AddInfoLine(GetMis(275))
        End If

        ' Any value other than 255, including 1 and 2, starts another pass.
        If bResult <> 255 Then GoTo ExeLoop

        m_iExeBucle = 0
        AddInfoLine("-------------------------------------------------------------")

        Exit Function

' Setup failures end the same way as a normal stop, but also show a message box.
ExeAutoLoopEnd:

        m_iExeBucle = 0
        AddInfoLine("-------------------------------------------------------------")
        MsgBox(GetMis(271))
        Exit Function

ExeAutoLoopCfgEnd:

        m_iExeBucle = 0
        AddInfoLine("-------------------------------------------------------------")
        MsgBox(GetMis(272))
        Exit Function

    End Function
    ' Tab TarjetasMifare / Apartado código
    Private Function WaitCard() As Byte

        ' Has no timeout, so it waits until a UID reply flag is set or the user stops. On a reply
        ' it logs ATQA when one arrived and the UID, whose length depends on byCL.
        Dim msg As String
        Dim ind As Short

        m_bAnsGetUID = False

        AddInfoLine("--------------------- " & GetMis(270) & " ---------------------")

        Do
            Application.DoEvents()
        Loop While Not (m_bAnsGetUID Or m_bFinBucle)

        If m_bFinBucle Then GoTo WaitCardError

        msg = ""
        If m_bAnsGetATQA Then
            msg = "    ATQA: "
            msg = msg & " " & Hex2(arrATQA(1))
            msg = msg & " " & Hex2(arrATQA(2))
        End If

        msg = msg & "    UID: "

        Select Case byCL
            Case 1
                For ind = 1 To 4
                    ' UID bytes start at arrUID(2); level 1 logs indices 2 to 5, level 2 logs 2 to
                    ' 8, and level 3 logs 2 to 11.
                    msg = msg & " " & Hex2(arrUID(ind + 1))
                Next
                AddInfoLine(msg)
            Case 2
                For ind = 1 To 7
                    msg = msg & " " & Hex2(arrUID(ind + 1))
                Next
                AddInfoLine(msg)
            Case 3
                For ind = 1 To 10
                    msg = msg & " " & Hex2(arrUID(ind + 1))
                Next
                AddInfoLine(msg)
            Case Else
                ' An unknown level is logged but still returns 0, so the pass continues to
                ' SelectCard.
                AddInfoLine(GetMis(244)) 'SN Level desconocido
        End Select

WaitCardEnd:

        WaitCard = 0
        Exit Function

WaitCardError:

        WaitCard = 255

    End Function

    ' Tab TarjetasMifare / Apartado código
    Private Function SelectCard() As Byte

        ' Select gets a 40-tick timeout, twice that of the other commands. Reply argument 1 means
        ' selected, 0 logs no tag, and other values are logged with their code; it returns 1 on
        ' failure and 255 on stop.
        Dim arrSend(17) As Byte

        m_iTimeOut = 40
        m_bAnsSelect = False
        EnviaTrama(&H11, 0, arrSend)

        Do
            Application.DoEvents()
        Loop While Not (m_bAnsSelect Or m_iTimeOut = 0 Or m_bFinBucle)

        If m_bFinBucle Then GoTo SelectCardStop
        If Not m_bAnsSelect Then
            AddInfoLine("AnsSelect: " & GetMis(240))
            GoTo SelectCardError
        ElseIf m_iAnsSelectArg <> 1 Then
            If m_iAnsSelectArg = 0 Then
                AddInfoLine(GetMis(245)) ' NO_Tag
            Else
                AddInfoLine("AnsSelect: " & GetMis(241) & " - " & m_iAnsSelectArg)
            End If
            GoTo SelectCardError
        End If

SelectCardEnd:

        SelectCard = 0
        Exit Function

SelectCardError:

        SelectCard = 1
        Exit Function

SelectCardStop:

        SelectCard = 255
        Exit Function

    End Function
  
    ' Tab TarjetasMifare / Apartado código
    Private Function WriteKey() As Byte

        ' Loads a 6-byte key into the reader slot chosen by cSelPosKey. The text must pass
        ' ChkValHex with 12 characters, one hex pair per byte; otherwise nothing is sent and 2 is
        ' returned. Its wait does not poll m_bFinBucle, so it has no 255 result.
        Dim arrSend(17) As Byte
        Dim ind As Int16

        If Not ChkValHex(eValKey.Text, 12) Then
            AddInfoLine(GetMis(246)) ' Clave no válida
            GoTo WriteKeyInvalid
        End If

        m_iTimeOut = 20
        m_bAnsWriteKey = False
        arrSend(1) = CByte(Val(cSelPosKey.Text))
        For ind = 1 To 6
            ' Pair ind covers characters 2*ind-1 and 2*ind, so ind 1 reads characters 1 to 2 and
            ' ind 6 reads 11 to 12; key bytes go to arrSend(2) to arrSend(7).
            arrSend(1 + ind) = CByte(Val("&H" & Mid(eValKey.Text, 2 * ind - 1, 2)))
        Next
        EnviaTrama(&H20, 7, arrSend)

        Do
            Application.DoEvents()
        Loop While Not (m_bAnsWriteKey Or m_iTimeOut = 0)

        If Not m_bAnsWriteKey Then
            AddInfoLine("WriteKeyE2P: " & GetMis(240))
            GoTo WriteKeyError
        ElseIf m_iAnsWriteKeyArg <> 0 Then
            AddInfoLine("WriteKeyE2P: " & GetMis(241) & " - " & m_iAnsWriteKeyArg)
            GoTo WriteKeyError
        End If

        WriteKey = 0
        Exit Function

WriteKeyError:

        WriteKey = 1
        Exit Function

WriteKeyInvalid:

        WriteKey = 2
        Exit Function

    End Function
   
    ' Tab TarjetasMifare / Apartado código
    Private Function LoginCard(ByVal iBlock As Byte, ByVal iKeyType As Byte, ByVal iKeyNum As Byte) As Byte

        ' Payload is block, key type, key number in slots 1 to 3. A reply argument of 0 means
        ' success; any other value is logged and returns 1.
        Dim arrSend(17), bResult As Byte

        m_iTimeOut = 20
        m_bAnsLogin = False
        arrSend(1) = iBlock
        arrSend(2) = iKeyType
        arrSend(3) = iKeyNum
        EnviaTrama(&H21, 3, arrSend)

        Do
            Application.DoEvents()
        Loop While Not (m_bAnsLogin Or m_iTimeOut = 0 Or m_bFinBucle)

        If m_bFinBucle Then GoTo LoginCardStop
        If Not m_bAnsLogin Then
            AddInfoLine("Login: " & GetMis(240))
            GoTo LoginCardError
        ElseIf m_iAnsLoginArg <> 0 Then
            AddInfoLine("Login: " & GetMis(241) & " - " & m_iAnsLoginArg)
            GoTo LoginCardError
        End If

LoginCardEnd:

        LoginCard = 0
        Exit Function

LoginCardError:

        LoginCard = 1
        Exit Function

LoginCardStop:

        LoginCard = 255
        Exit Function

    End Function

    ' Tab TarjetasMifare / Apartado código
    Private Function ReadBlock(ByVal iNumBlock) As Byte

        ' The block number arrives unconverted and is turned into a byte by CByte. Here a reply
        ' argument of 0 counts as failure and any non-zero value is accepted.
        Dim arrSend(17) As Byte

        m_iTimeOut = 20
        m_bAnsRead = False
        arrSend(1) = CByte(iNumBlock)
        EnviaTrama(&H22, 1, arrSend)

        Do
            Application.DoEvents()
        Loop While Not (m_bAnsRead Or m_iTimeOut = 0 Or m_bFinBucle)

        If m_bFinBucle Then GoTo ReadBlockStop
        If Not m_bAnsRead Then
            AddInfoLine("Read: " & GetMis(240))
            GoTo ReadBlockError
        ElseIf m_iAnsReadArg = 0 Then
            AddInfoLine("Read: " & GetMis(241) & " - " & m_iAnsReadArg)
            GoTo ReadBlockError
        End If

ReadBlockEnd:

        ReadBlock = 0
        Exit Function

ReadBlockError:

        ReadBlock = 1
        Exit Function

ReadBlockStop:

        ReadBlock = 255
        Exit Function

    End Function
    ' Tab TarjetasMifare / Apartado código
    Private Function ReadSector() As Byte

        ' Shares m_bAnsRead and m_iAnsReadArg with ReadBlock, but succeeds only when the reply
        ' argument is exactly 48. No payload is sent, so the reader uses its own current sector.
        Dim arrSend(17) As Byte

        m_iTimeOut = 20
        m_bAnsRead = False
        EnviaTrama(&H5A, 0, arrSend)

        Do
            Application.DoEvents()
        Loop While Not (m_bAnsRead Or m_iTimeOut = 0 Or m_bFinBucle)

        If m_bFinBucle Then GoTo ReadSectorStop
        If Not m_bAnsRead Then
            AddInfoLine("ReadSector: " & GetMis(240))
            GoTo ReadSectorError
        ElseIf m_iAnsReadArg <> 48 Then
            AddInfoLine("ReadSector: " & GetMis(241) & " - " & m_iAnsReadArg)
            GoTo ReadSectorError
        End If

ReadSectorEnd:

        ReadSector = 0
        Exit Function

ReadSectorError:

        ReadSector = 1
        Exit Function

ReadSectorStop:

        ReadSector = 255
        Exit Function

    End Function

    ' Tab TarjetasMifare / Apartado código
    Private Function WriteBlock() As Byte

        ' Requires 32 hex characters (&H20), which are 16 data bytes. The target block is always
        ' computed from cSelSector01 and cSelWBlock, matching its only caller, ExeLoop01.
        Dim arrSend(17) As Byte
        Dim ind As Int16

        If Not ChkValHex(txtWriteBlock.Text, &H20) Then
            AddInfoLine(GetMis(247))
            GoTo WriteBlockInvalid
        End If

        m_iTimeOut = 20
        m_bAnsWrite = False
        ' Payload length 17 is one block-address byte plus 16 data bytes.
        arrSend(1) = CByte(GetSector(cSelSector01) * 4 + GetBlock(cSelWBlock))
        For ind = 1 To 16
            ' Pair 16 reads characters 31 to 32 into arrSend(17), the last slot of the array.
            arrSend(1 + ind) = CByte(Val("&H" & Mid(txtWriteBlock.Text, 2 * ind - 1, 2)))
        Next
        EnviaTrama(&H23, 17, arrSend)

        Do
            Application.DoEvents()
        Loop While Not (m_bAnsWrite Or m_iTimeOut = 0 Or m_bFinBucle)

        If m_bFinBucle Then GoTo WriteBlockStop
        ' A missing reply returns 1, as does a non-zero reply argument; a stop seen during the
        ' wait returns 255 before either check.
        If Not m_bAnsWrite Then
            AddInfoLine("AnsWrite: " & GetMis(240))
            GoTo WriteBlockError
        ElseIf m_iAnsWriteArg <> 0 Then
            AddInfoLine("AnsWrite: " & GetMis(241) & " - " & m_iAnsWriteArg)
            GoTo WriteBlockError
        End If

WriteBlockEnd:

        WriteBlock = 0
        Exit Function

WriteBlockError:

        WriteBlock = 1
        Exit Function

WriteBlockInvalid:

        WriteBlock = 2
        Exit Function

WriteBlockStop:

        WriteBlock = 255
        Exit Function

    End Function

#End Region '  Tab TarjetasMifare - Controles tab - AutoRun
End Class
