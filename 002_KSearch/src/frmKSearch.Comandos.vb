' Discovers devices and reads or writes their network configuration through m_oSLK, driven by the
' form's buttons and result grid. cmdBuscar opens the port and starts a 50-tick countdown in
' m_iTOBuscar. Timer1 advances the progress dialog from that count, and while it is nonzero each
' AnsSearch event adds a device to the grid. Load, save and factory reset send Configure requests
' to the selected MAC, then pump DoEvents until m_oSLK_AnsConfigure stores a reply with the prefix
' in m_sCmdEsp or NodeTimeOut sets bTimeOut. The third load reply sets terminalconfiguration(14)
' to VER_SLK_100 or VER_SLK_200, and that value decides whether the extended fields are used. Grid
' clicks record the row in clickedrow, which ShowCfgEquip and autoconfig read.
Option Strict Off
Option Explicit On
Imports KNet
Imports VB = Microsoft.VisualBasic
Partial Public Class frmKSearch
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recomputes control states from m_bEnable, m_bOpenCom and m_iTOBuscar; Timer1 calls it on
    ''' every tick so the buttons follow the search countdown.
    ''' </summary>
    Private Sub EnableButtons()

        ' While the form is disabled, every command button is off.
        ' Without an open port, only Cancel stays on.
        If Not m_bEnable Then
            cmdBuscar.Enabled = False
            cmdCancel.Enabled = False
            cmdLoadCFG.Enabled = False
            cmdSaveCFG.Enabled = False
            cmdAplica.Enabled = False
            cmdFactoryCFG.Enabled = False
        Else
            If Not m_bOpenCom Then
                cmdBuscar.Enabled = False
                cmdCancel.Enabled = True
                cmdLoadCFG.Enabled = False
                cmdSaveCFG.Enabled = False
                cmdAplica.Enabled = False
                cmdFactoryCFG.Enabled = False
            Else
                cmdLoadCFG.Enabled = True
                cmdSaveCFG.Enabled = True
                cmdAplica.Enabled = True
                cmdFactoryCFG.Enabled = True
                ' A nonzero m_iTOBuscar means a search window is running, so Search is locked and
                ' Cancel is the way out.
                If m_iTOBuscar = 0 Then
                    cmdBuscar.Enabled = True
                    cmdCancel.Enabled = False
                Else
                    cmdBuscar.Enabled = False
                    cmdCancel.Enabled = True
                End If
            End If
        End If
        ' Address, mask and gateway boxes are editable only while static IP is chosen.
        If opDinamicIP.Checked = False Then
            eParIPAddr.Enabled = True
            eParNetMask.Enabled = True
            eParGateWay.Enabled = True
        Else
            eParIPAddr.Enabled = False
            eParNetMask.Enabled = False
            eParGateWay.Enabled = False
        End If
        ' Devices marked VER_SLK_100 by the third load step have no extended block, so node ID,
        ' description, backup host and both remote ports are locked.
        If terminalconfiguration(14) = VER_SLK_100 Then
            lLabel_4.Enabled = False
            lLabel_5.Enabled = False
            lLabel_7.Enabled = False
            lLabel_9.Enabled = False
            lLabel_10.Enabled = False
            eParNodeID.Enabled = False
            eParDescrip.Enabled = False
            eParBackUpHost.Enabled = False
            eParRemTCP.Enabled = False
            eParRemKSP.Enabled = False
        Else
            lLabel_4.Enabled = True
            lLabel_5.Enabled = True
            lLabel_7.Enabled = True
            lLabel_9.Enabled = True
            lLabel_10.Enabled = True
            eParNodeID.Enabled = True
            eParDescrip.Enabled = True
            eParBackUpHost.Enabled = True
            eParRemTCP.Enabled = True
            eParRemKSP.Enabled = True
        End If

        ' cFrame_3 is hidden on every call.
        cFrame_3.Visible = False
    End Sub

    ''' <summary>
    ''' Puts "---" placeholders in every field and selects static IP, so a load that fails partway
    ''' shows no values left from a previously selected device.
    ''' </summary>
    Private Sub ClearCfgEquip()
        eParIPAddr.Text = "---"
        eParNetMask.Text = "---"
        eParGateWay.Text = "---"
        eParNodeID.Text = "---"
        eParDescrip.Text = "---"
        opDinamicIP.Checked = False
        opStaticIP.Checked = True
        eParRemHost.Text = "---"
        eParBackUpHost.Text = "---"
        eParRemUDP.Text = "---"
        eParRemTCP.Text = "---"
        eParRemKSP.Text = "---"
        eParTOutTCP.Text = "---"
        chkComAllHost.CheckState = System.Windows.Forms.CheckState.Unchecked
    End Sub

    ''' <summary>
    ''' Most values come from the shared terminalconfiguration array (gateway at index 1, mask at
    ''' index 2); only sEnDHCP is read from pCfgEquip.
    ''' </summary>
    Private Sub ShowCfgEquip(ByVal pCfgEquip As tCfgEquip)
        eParIPAddr.Text = terminalconfiguration(0)
        eParNetMask.Text = terminalconfiguration(2)
        eParGateWay.Text = terminalconfiguration(1)

        eParTOutTCP.Text = terminalconfiguration(9)

        ' sEnDHCP is parsed as hex: "00" gives 0 and selects static IP, while any nonzero value
        ' such as "01" selects dynamic IP.
        If Val("&H" & pCfgEquip.sEnDHCP) = 0 Then
            opDinamicIP.Checked = False
            opStaticIP.Checked = True
        Else
            opDinamicIP.Checked = True
            opStaticIP.Checked = False
        End If
        eParRemHost.Text = terminalconfiguration(4)
        eParRemUDP.Text = terminalconfiguration(6)
        ' Index 7 is parsed as hex and the box is checked when bit &H80 is clear; for example "7F"
        ' checks it and "80" clears it.
        If Val(CLng("&H" & terminalconfiguration(7)) And &H80) = 0 Then
            chkComAllHost.Checked = True
        Else
            chkComAllHost.Checked = False
        End If
        If terminalconfiguration(14) = VER_SLK_200 Then
            eParNodeID.Enabled = True
            eParBackUpHost.Enabled = True
            eParDescrip.Enabled = True
            eParRemTCP.Enabled = True
            eParRemKSP.Enabled = True
            Dim tx As String
            ' The node ID is the clicked row's column 2 text without its first three characters,
            ' so a cell "abc12" shows "12".
            tx = m_cFlexGrid1.Item(2, CInt(clickedrow)).Value
            eParNodeID.Text = Mid(tx, 4, tx.Length)
            eParBackUpHost.Text = terminalconfiguration(10)
            eParDescrip.Text = terminalconfiguration(15)
            eParRemTCP.Text = terminalconfiguration(11)
            eParRemKSP.Text = terminalconfiguration(12)
        Else
            eParNodeID.Enabled = False
            eParBackUpHost.Enabled = False
            eParDescrip.Enabled = False
            eParRemTCP.Enabled = False
            eParRemKSP.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Counts m_iTOBuscar down by one per tick, from the 50 set by cmdBuscar to 0; it does nothing
    ''' while the count is 0.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        If m_iTOBuscar <> 0 Then
            ' The count is still 50 only on the first tick of a search, so the dialog opens once
            ' per search.
            If m_iTOBuscar = 50 Then
                dialogprogress.Text = GetMis(21)
                dialogprogress.Show()
            End If
            ' Shows elapsed ticks as a percentage: a count of 50 gives 0, 25 gives 50 and 1 gives
            ' 98.
            dialogprogress.ProgressBar.Value = (50 - m_iTOBuscar) * 100 / 50

            m_iTOBuscar = CShort(m_iTOBuscar - 1)
            ' When the count reaches zero the search window closes: AnsSearch ignores any later
            ' replies and the grid is re-enabled.
            If m_iTOBuscar = 0 Then
                SetStatus(GetMis(96), System.Drawing.ColorTranslator.FromOle(&H8000))
                dialogprogress.Close()
                m_cFlexGrid1.Enabled = True
                EnableButtons()
                Refresh()
            Else
                EnableButtons()
            End If
        End If
    End Sub

    Private Sub m_oSLK_AnsSearch(ByVal sMod As String, ByVal sVer As String, ByVal sACan As String, ByVal sDes As String, ByVal sFab As String, ByVal sIPA As String, ByVal sMAC As String, ByVal iLocP As Integer, ByVal iRemP As Integer) Handles m_oSLK.AnsSearch
        Dim DataInfo As tInfoEquip
        Dim sData As String
        ' Replies that arrive after the countdown ends, or after Cancel zeroes it, are dropped.
        If m_iTOBuscar <> 0 Then
            sData = "AnsSearch [" & sMod & " " & sVer & " " & sACan & " " & sDes & " " & sFab & " " & sIPA & " " & sMAC & Str(iLocP) & Str(iRemP) & "]"
            SetTextEnvEvent(sData)
            DataInfo.sModel = sMod
            DataInfo.sVersio = sVer
            DataInfo.sAddrCan = sACan
            DataInfo.sDescrip = sDes
            DataInfo.sFabrica = sFab
            DataInfo.sIPAddr = sIPA
            DataInfo.sHWAddr = sMAC
            ' Ports are narrowed with CShort, so a value above 32767 raises an overflow.
            DataInfo.iLocalPort = CShort(iLocP)
            DataInfo.iRemotePort = CShort(iRemP)
            Call AddInfoEquip(DataInfo)
        End If
    End Sub

    Private Sub m_oSLK_AnsConfigure(ByVal sDatos As String) Handles m_oSLK.AnsConfigure
        ' Stores only replies that start with m_sCmdEsp and ignores all others, so the waiting
        ' loops keep waiting. With the prefix "52", both 522D and 52EE pass.
        If VB.Left(sDatos, Len(m_sCmdEsp)) = m_sCmdEsp Then
            m_sCfgEquip = sDatos
        End If
    End Sub

    Private Sub m_oSLK_NodeTimeOut() Handles m_oSLK.NodeTimeOut
        SetTextEnvEvent("NodeTimeOut")
        ' Setting bTimeOut ends whichever DoEvents wait loop is running.
        bTimeOut = True
    End Sub

    ''' <summary>
    ''' Clears the grid and the selection, reopens the port and starts a search. Only a zero result
    ''' from Search starts the countdown.
    ''' </summary>
    Private Sub cmdBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscar.Click
        Dim iResult As Short

        SetEnableButton(False)
        m_cFlexGrid1.Rows.Clear()

        dialogprogress.ProgressBar.Value = 0
        clickedrow = ""
        ' The port is closed before opening, so ExeOpenPort starts from a closed state.
        Call ExeClosePort()
        If ExeOpenPort() = 0 Then
            SetStatus(GetMis(77), System.Drawing.ColorTranslator.FromOle(&H8000))
            If chkBroadCast.CheckState = System.Windows.Forms.CheckState.Checked Then
                iResult = m_oSLK.Search(True)
                SetTextEnvStatus("Search[True]: " & iResult)
            Else
                iResult = m_oSLK.Search(False)
                SetTextEnvStatus("Search[False]: " & iResult)
            End If

            SetEnableButton(True)

            If iResult = 0 Then
                m_iTOBuscar = 50
                SetStatus(GetMis(75), System.Drawing.ColorTranslator.FromOle(&HFF0000))
            Else
                ' On failure the error code is shown and m_iTOBuscar is left unchanged.
                SetStatus(GetMis(71) & " " & iResult & " " & GetMis(76), System.Drawing.ColorTranslator.FromOle(&HFF))
            End If
        Else
            SetEnableButton(True)
        End If
    End Sub

    ''' <summary>
    ''' Zeroing m_iTOBuscar first makes AnsSearch drop further replies and stops Timer1 from
    ''' counting; the port is then closed and reopened.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        m_iTOBuscar = 0
        SetEnableButton(False)
        SetStatus(GetMis(97), System.Drawing.ColorTranslator.FromOle(&HFF0000))
        Call ExeClosePort()
        If ExeOpenPort() = 0 Then
            SetStatus(GetMis(77), System.Drawing.ColorTranslator.FromOle(&H8000))
        End If
        SetEnableButton(True)
        dialogprogress.Close()
    End Sub

    ''' <summary>
    ''' Runs three request and reply steps in a fixed order. Each step clears m_sCfgEquip, sets the
    ''' expected prefix, sends and waits. A send error, timeout, wrong prefix or Str2Cfg failure
    ''' returns without a message and leaves the "---" placeholders from ClearCfgEquip.
    ''' </summary>
    Private Sub cmdLoadCFG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLoadCFG.Click
        Dim sMACDest As String
        Dim iResult As Integer

        ClearCfgEquip()

        sMACDest = GetSelMAC()
        terminalconfiguration(15) = terminaldescripton
        If sMACDest = "" Then Exit Sub

        ' m_sCfgEquip must be empty before sending, or a stored reply from an earlier step would
        ' end the wait at once.
        m_sCfgEquip = ""
        m_sCmdEsp = "5211"
        iResult = m_oSLK.Configure(sMACDest, "5201")
        ' Any nonzero result from Configure ends the load.
        If iResult Then Exit Sub

        bTimeOut = False
        ' DoEvents lets the AnsConfigure and NodeTimeOut handlers run; the loop has no time limit
        ' of its own.
        Do While m_sCfgEquip = "" And bTimeOut = False
            System.Windows.Forms.Application.DoEvents()
        Loop
        If VB.Left(m_sCfgEquip, 4) <> m_sCmdEsp Then Exit Sub
        ' A True result from Str2Cfg ends the load; the last argument names the block being parsed
        ' (1, 2 or 3).
        If Str2Cfg(m_sCfgEquip, pCfgEquip, 1) Then Exit Sub

        m_sCfgEquip = ""
        m_sCmdEsp = "5215"
        iResult = m_oSLK.Configure(sMACDest, "5205")
        If iResult Then Exit Sub

        bTimeOut = False
        Do While m_sCfgEquip = "" And bTimeOut = False
            System.Windows.Forms.Application.DoEvents()
        Loop
        If VB.Left(m_sCfgEquip, 4) <> m_sCmdEsp Then Exit Sub
        If Str2Cfg(m_sCfgEquip, pCfgEquip, 2) Then Exit Sub

        m_sCfgEquip = ""
        ' The third step accepts any "52" prefix, so both possible replies are stored and the
        ' reply then sets the device version.
        m_sCmdEsp = "52"
        iResult = m_oSLK.Configure(sMACDest, "521D")
        If iResult Then Exit Sub

        bTimeOut = False
        Do While m_sCfgEquip = "" And bTimeOut = False
            System.Windows.Forms.Application.DoEvents()
        Loop
        ' A 52EE reply marks VER_SLK_100 and has no block to parse; a 522D reply marks VER_SLK_200
        ' and is parsed as block 3.
        If VB.Left(m_sCfgEquip, 4) <> "522D" Then
            If VB.Left(m_sCfgEquip, 4) <> "52EE" Then
                Exit Sub
            Else
                terminalconfiguration(14) = VER_SLK_100
            End If
        Else
            terminalconfiguration(14) = VER_SLK_200
            If Str2Cfg(m_sCfgEquip, pCfgEquip, 3) Then
                Exit Sub
            End If
        End If

        ShowCfgEquip(pCfgEquip)
        ' Load stays disabled after a successful read until a grid click enables it again.
        cmdLoadCFG.Enabled = False
    End Sub

    ''' <summary>
    ''' Follows the load sequence with 51xx commands and Cfg2Str blocks 1 and 2; block 3 and the
    ''' description are sent only for VER_SLK_200. Send and reply failures jump to ErrorSalida,
    ''' while a failed check or no selection jumps to Salida.
    ''' </summary>
    Private Sub cmdSaveCFG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveCFG.Click
        Dim sDatos As String
        Dim iResult As Integer
        Dim sMACDest As String
        Dim bCheck As Boolean

        SetEnableButton(False)
        SetStatus(GetMis(81), COLOR_DOING)

        ' When chkCheckCfg is checked, a nonzero CheckCFGNet stops the save before anything is
        ' sent and shows m_sError.
        If chkCheckCfg.Checked Then
            bCheck = (CheckCFGNet() <> 0)
            If bCheck = True Then
                SetStatus(m_sError, COLOR_ERR)
                GoTo Salida
            End If
        End If

        sMACDest = GetSelMAC()
        If sMACDest = "" Then GoTo Salida

        sDatos = Cfg2Str(1)
        m_sCfgEquip = ""
        m_sCmdEsp = "5111"
        iResult = m_oSLK.Configure(sMACDest, "5101" & sDatos)
        If iResult <> 0 Then GoTo ErrorSalida

        bTimeOut = False
        Do While m_sCfgEquip = "" And bTimeOut = False
            System.Windows.Forms.Application.DoEvents()
        Loop

        If VB.Left(m_sCfgEquip, 4) <> m_sCmdEsp Then GoTo ErrorSalida


        sDatos = Cfg2Str(2)
        m_sCfgEquip = ""
        m_sCmdEsp = "5115"
        iResult = m_oSLK.Configure(sMACDest, "5105" & sDatos)
        If iResult <> 0 Then GoTo ErrorSalida

        bTimeOut = False
        Do While m_sCfgEquip = "" And bTimeOut = False
            System.Windows.Forms.Application.DoEvents()
        Loop
        If VB.Left(m_sCfgEquip, 4) <> m_sCmdEsp Then GoTo ErrorSalida

        ' The version comes from the last load, so a VER_SLK_100 device never receives block 3.
        If terminalconfiguration(14) = VER_SLK_200 Then
            sDatos = Cfg2Str(3)
            m_sCfgEquip = ""
            m_sCmdEsp = "51"
            iResult = m_oSLK.Configure(sMACDest, "511D" & sDatos)
            If iResult <> 0 Then GoTo ErrorSalida

            bTimeOut = False
            Do While m_sCfgEquip = "" And bTimeOut = False
                System.Windows.Forms.Application.DoEvents()
            Loop
            ' A 51EE reply records the device as VER_SLK_100 and returns without showing the
            ' success status.
            If VB.Left(m_sCfgEquip, 4) <> "512D" Then
                If VB.Left(m_sCfgEquip, 4) <> "51EE" Then
                    GoTo ErrorSalida
                Else
                    terminalconfiguration(14) = VER_SLK_100
                    SetEnableButton(True)
                    Exit Sub
                End If
            Else
                ' bAnsWriteDesc is reset before WriteDescription, but only the send result is
                ' checked here.
                bAnsWriteDesc = False
                iResult = m_oSLK.WriteDescription(sMACDest, eParDescrip.Text)
                If iResult <> 0 Then
                    GoTo ErrorSalida
                End If
            End If

        End If

        SetStatus(GetMis(82), COLOR_OK)
        SetEnableButton(True)
        Exit Sub

' ErrorSalida falls through into Salida, so the buttons are re-enabled on every exit path.
ErrorSalida:
        SetStatus(GetMis(83), COLOR_ERR)
Salida:
        SetEnableButton(True)

    End Sub

    ''' <summary>
    ''' After OK is confirmed, sends 51FF to the selected MAC and waits for a 511F reply; choosing
    ''' Cancel only shows a status message.
    ''' </summary>
    Private Sub cmdFactoryCFG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFactoryCFG.Click
        Dim iResult As Integer
        Dim sMACDest As String

        SetEnableButton(False)
        SetStatus(GetMis(85), COLOR_DOING)


        If MsgBox(GetMis(89), MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then

            sMACDest = GetSelMAC()
            If sMACDest = "" Then GoTo Salida
            m_sCfgEquip = ""
            m_sCmdEsp = "511F"
            iResult = m_oSLK.Configure(sMACDest, "51FF")
            SetTextEnvStatus("Configure [51FF]: " & iResult)
            If iResult <> 0 Then GoTo ErrorSalida

            bTimeOut = False
            Do While m_sCfgEquip = "" And bTimeOut = False
                System.Windows.Forms.Application.DoEvents()
            Loop
            If VB.Left(m_sCfgEquip, 4) <> m_sCmdEsp Then GoTo ErrorSalida

            SetStatus(GetMis(86), COLOR_OK)

        Else
            SetStatus(GetMis(88), COLOR_OK)
        End If

        SetEnableButton(True)
        Exit Sub
ErrorSalida:
        SetStatus(GetMis(87), COLOR_ERR)
Salida:
        SetEnableButton(True)
    End Sub

    ''' <summary>
    ''' Sends HotReset to the selected MAC and records the result in applystatus. It then clears the
    ''' selection, the yellow highlights set by autoconfig and the row colours, and unlocks the grid
    ''' that autoconfig disabled.
    ''' </summary>
    Private Sub cmdAplica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAplica.Click
        Dim j As Integer
        Dim iResult As Integer
        Dim sMACDest As String

        SetEnableButton(False)
        SetStatus(GetMis(90), System.Drawing.ColorTranslator.FromOle(&HFF0000))
        sMACDest = GetSelMAC()
        If sMACDest = "" Then GoTo Salida

        iResult = m_oSLK.HotReset(sMACDest)
        SetTextEnvStatus("HotReset: " & iResult)
        If iResult = 0 Then
            SetStatus(GetMis(91), System.Drawing.ColorTranslator.FromOle(&H8000))
            applystatus = True
        Else
            SetStatus(GetMis(92), System.Drawing.ColorTranslator.FromOle(&HFF))
            applystatus = False
        End If

        clickedrow = ""
        eParRemHost.BackColor = System.Drawing.Color.White
        eParNetMask.BackColor = System.Drawing.Color.White
        eParIPAddr.BackColor = System.Drawing.Color.White
        eParIPAddr.BackColor = System.Drawing.Color.White
        eParGateWay.BackColor = System.Drawing.Color.White
        For j = 0 To m_cFlexGrid1.Rows.Count - 1
            m_cFlexGrid1.Rows(j).DefaultCellStyle.BackColor = System.Drawing.Color.White
        Next j
        m_cFlexGrid1.Enabled = True

Salida:
        SetEnableButton(True)
    End Sub

    ''' <summary>
    ''' No Handles clause is attached here, so this runs only if it is wired up elsewhere.
    ''' </summary>
    Private Sub cmdSendCFG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim iResult As Integer
        Dim sMACDest As String

        SetEnableButton(False)
        SetStatus(GetMis(93), System.Drawing.ColorTranslator.FromOle(&HFF0000))
        sMACDest = GetSelMAC()
        If sMACDest = "" Then GoTo Salida
        If iResult = 0 Then
            SetStatus(GetMis(94), System.Drawing.ColorTranslator.FromOle(&H8000))
        Else
            SetStatus(GetMis(95), System.Drawing.ColorTranslator.FromOle(&HFF))
        End If

Salida:
        SetEnableButton(True)

    End Sub

    ''' <summary>
    ''' Empties both the event log box and the status log box.
    ''' </summary>
    Private Sub cmdEnvClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SetTextEnvEvent("")
        SetTextEnvStatus("")
    End Sub

    ''' <summary>
    ''' With autofill checked, clicking a row loads its configuration at once through PerformClick
    ''' and highlights the row; without autofill the row is only highlighted in blue.
    ''' </summary>
    Private Sub cFlexGrid1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles m_cFlexGrid1.CellClick
        Dim i As Integer
        If autofill.CheckState = System.Windows.Forms.CheckState.Checked Then
            For i = 0 To m_cFlexGrid1.Rows.Count - 1
                m_cFlexGrid1.Rows(i).DefaultCellStyle.BackColor = System.Drawing.Color.White
            Next
            clickedrow = ""
            ' Header clicks report RowIndex -1 and are ignored.
            If e.RowIndex >= 0 And (CStr(e.RowIndex) <> "") Then
                Me.Refresh()
                ' clickedrow must be set before PerformClick because ShowCfgEquip reads the node
                ' ID from that row.
                clickedrow = CStr(e.RowIndex)
                cmdLoadCFG.PerformClick()
                ' Load is enabled again after PerformClick because a successful load disables it.
                cmdLoadCFG.Enabled = True
                m_cFlexGrid1.Rows(e.RowIndex).DefaultCellStyle.BackColor = System.Drawing.ColorTranslator.FromOle(&H8000)
                m_cFlexGrid1.Refresh()
            End If
        Else
            clickedrow = e.RowIndex
            cmdLoadCFG.Enabled = True
            For i = 0 To m_cFlexGrid1.Rows.Count - 1
                m_cFlexGrid1.Rows(i).DefaultCellStyle.BackColor = System.Drawing.Color.White
            Next

            clickedrow = ""
            If e.RowIndex >= 0 And (CStr(e.RowIndex) <> "") Then
                Me.Refresh()
                clickedrow = CStr(e.RowIndex)
                m_cFlexGrid1.Rows(e.RowIndex).DefaultCellStyle.BackColor = System.Drawing.Color.Blue
                m_cFlexGrid1.Refresh()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Fills the fields for the selected row using the laninterfaces and langateways arrays, which
    ''' are read after GetIPAddress and gatewaydefault run. The interface slots 0 to 49 are scanned.
    ''' </summary>
    Private Sub autoconfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles autoconfig.Click
        Dim tempint As Integer
        Dim tempcount As Integer
        Dim gateway As Boolean

        autoconfig.Enabled = False
        gateway = False

        If clickedrow <> "" Then
            cmdLoadCFG.Enabled = False
            gateway = GetIPAddress()
            gateway = gatewaydefault()
            networkcards.Items.Clear()
            tempcount = 0
            For tempint = 0 To 49
                If laninterfaces(tempint) <> "" Then
                    networkcards.Items.Add((laninterfaces(tempint)))
                    tempcount = tempcount + 1
                End If
            Next
            ' With two or more interfaces the networkcards list is shown and the method stops;
            ' autoconfig stays disabled in this branch.
            If tempcount >= 2 Then
                networkcards.Visible = True
                MsgBox("Detected more than one Network Interface!Please select one!", MsgBoxStyle.Information, "Network Interfaces")
            Else
                ' With a single interface, the description and IP address come from grid columns 3
                ' and 4, gateway and remote host from slot 0, and the ports are fixed. The edited
                ' fields turn yellow and the grid is locked until cmdAplica resets it.
                eParDescrip.Text = m_cFlexGrid1.Item(3, CInt(clickedrow)).Value.ToString
                eParGateWay.Text = langateways(0)
                eParRemHost.Text = laninterfaces(0)
                eParNetMask.Text = "0.0.0.0"
                eParBackUpHost.Text = "0.0.0.0"
                eParBackUpHost.Text = "0.0.0.0"
                eParRemUDP.Text = "5501"
                eParRemTCP.Text = "0"
                eParRemKSP.Text = "6001"
                eParIPAddr.Text = m_cFlexGrid1.Item(4, CInt(clickedrow)).Value.ToString
                eParRemHost.BackColor = System.Drawing.Color.Yellow
                eParNetMask.BackColor = System.Drawing.Color.Yellow
                eParIPAddr.BackColor = System.Drawing.Color.Yellow
                eParGateWay.BackColor = System.Drawing.Color.Yellow
                m_cFlexGrid1.Enabled = False
                autoconfig.Enabled = True
                cmdLoadCFG.Enabled = True
                networkcards.Enabled = True
            End If
        ElseIf clickedrow <> "" And (clickedrow <> "-1") Then
        Else
            ' Reached when no row is selected (clickedrow is empty).
            MsgBox("Please select a device before choose Autoload values!", MsgBoxStyle.Critical, "Error")
            autoconfig.Enabled = True
        End If
    End Sub
End Class
