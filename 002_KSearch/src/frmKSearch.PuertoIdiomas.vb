' Validates the network settings, tracks the selected device row, opens and closes the m_oSLK
' port, fills the device grid, and loads and switches the per-language message tables. LoadMis
' reads each matching MisI0n.dat/MisI0n.bmp pair into a row of m_sMisApli and a flag button, then
' picks m_iNumIdioma from the UI culture. GetMis reads from that row, and IniMis and IniMisFlex
' push its strings onto the controls. AddInfoEquip moves device records onto the UI thread before
' AddInfo appends a grid row, which GetSelMAC later reads back by column index. ExeOpenPort and
' ExeClosePort keep m_bOpenCom in step, so an open port is not reopened.
Partial Public Class frmKSearch
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns 0 when the settings pass; otherwise it returns a code from 1 to 8 for the first
    ''' failed check. Every code except 6 also sets m_sError from the message table; code 6 leaves
    ''' m_sError untouched here.
    ''' </summary>
    Private Function CheckCFGNet() As Byte
        Dim bCheckVal As Byte
        ' Each buffer has five zero-filled bytes (indices 0 to 4). A field that is never parsed
        ' keeps its zeros into the later checks.
        Dim acIPAddr() As Byte = New Byte(4) {}
        Dim acNetMask() As Byte = New Byte(4) {}
        Dim acGateWay() As Byte = New Byte(4) {}
        Dim acRemHostIP() As Byte = New Byte(4) {}
        Dim acBackUpIP() As Byte = New Byte(4) {}
        Dim iNumMis As Short

        ' The device address, mask and gateway are parsed only in static mode. The first one that
        ' fails returns at once with code 1, 2 or 3.
        If opStaticIP.Checked Then
            If (IPstr2byte(eParIPAddr.Text, acIPAddr, True, True) <> 0) Then
                bCheckVal = 1
                iNumMis = 99
                m_sError = GetMis(iNumMis)
                Return bCheckVal
            ElseIf (IPstr2byte(eParNetMask.Text, acNetMask, False, True) <> 0) Then
                bCheckVal = 2
                iNumMis = 98
                m_sError = GetMis(iNumMis)
                Return bCheckVal
            ElseIf (IPstr2byte(eParGateWay.Text, acGateWay, True, True) <> 0) Then
                bCheckVal = 3
                iNumMis = 100
                m_sError = GetMis(iNumMis)
                Return bCheckVal
            End If
        End If
        ' The remote host is parsed in both modes.
        If (IPstr2byte(eParRemHost.Text, acRemHostIP, True, False) <> 0) Then
            bCheckVal = 4
            iNumMis = 101
            m_sError = GetMis(iNumMis)
        ElseIf terminalconfiguration(14) = VER_SLK_200 AndAlso IPstr2byte(eParBackUpHost.Text, acBackUpIP, True, True) <> 0 Then
            bCheckVal = 5
            iNumMis = 102
            m_sError = GetMis(iNumMis)
        Else
            ' Cross-field checks run only when every parse succeeded and static mode is on. In
            ' dynamic mode the function falls through and returns 0.
            If opStaticIP.Checked Then
                If CheckCfgIP(acIPAddr, acNetMask, acGateWay) <> 0 Then
                    bCheckVal = 6
                ElseIf CheckValIP(acRemHostIP, acNetMask, False) <> 0 Then
                    bCheckVal = 7
                    iNumMis = 101
                    m_sError = GetMis(iNumMis)
                ElseIf CheckValIP(acBackUpIP, acNetMask, True) <> 0 Then
                    bCheckVal = 7
                    iNumMis = 101
                    m_sError = GetMis(iNumMis)
                ElseIf acGateWay(0) = 0 And acGateWay(1) = 0 And acGateWay(2) = 0 And acGateWay(3) = 0 Then
                    If CheckInNet(acIPAddr, acRemHostIP, acNetMask) <> 0 Then
                        bCheckVal = 7
                        iNumMis = 101
                        m_sError = GetMis(iNumMis)
                    ElseIf CheckInNet(acIPAddr, acBackUpIP, acNetMask) <> 0 Then
                        bCheckVal = 8
                        iNumMis = 102
                        m_sError = GetMis(iNumMis)
                    End If
                End If
            End If
        End If

        Return bCheckVal

    End Function

    ''' <summary>
    ''' clickedrow holds the row index as text, and "" or "-1" means no selection. Column 5 is the
    ''' hardware address in AddInfo's layout. As a side effect, column 3 (the description) is stored
    ''' in terminaldescripton. The function returns "" and shows a message when nothing usable is
    ''' selected.
    ''' </summary>
    Private Function GetSelMAC() As String
        GetSelMAC = ""
        If (clickedrow <> "") And (clickedrow <> "-1") Then
            GetSelMAC = m_cFlexGrid1.Item(5, CInt(clickedrow)).Value
            terminaldescripton = m_cFlexGrid1.Item(3, CInt(clickedrow)).Value
            If GetSelMAC = "" Then
                MsgBox("Please select a device from the list!", MsgBoxStyle.Information)
            End If
        Else
            MsgBox("Please select a device from the list!", MsgBoxStyle.Information)
        End If
    End Function

    Private Sub ExeClosePort()
        Dim iError As Short, sMis As String

        ' OLE colors are in BGR order, so &HFF0000 shows as blue.
        SetStatus(GetMis(74), System.Drawing.ColorTranslator.FromOle(&HFF0000)) '"Desconectando el puerto de los Sistemas SLK")

        ' m_bOpenCom is cleared whatever ClosePort returns, so the next ExeOpenPort call always
        ' tries a fresh open.
        iError = m_oSLK.ClosePort()
        SetTextEnvStatus("ClosePort")
        m_bOpenCom = False
    End Sub

    ''' <summary>
    ''' This may be called from a worker thread. In that case it calls itself again on the UI thread
    ''' through Invoke, so AddInfo and EnableButtons only ever touch the grid from the UI thread.
    ''' </summary>
    Sub AddInfoEquip(ByVal pInfoEquip As tInfoEquip)

        If Not Me Is Nothing Then
            If m_cFlexGrid1.InvokeRequired Then
                Dim d As New AddInfoEquip_CallBack(AddressOf AddInfoEquip)
                Invoke(d, New Object() {pInfoEquip})
            Else
                AddInfo(pInfoEquip)
                EnableButtons()
            End If
        End If

    End Sub

    Private Sub AddInfo(ByVal pInfoEquip As tInfoEquip)
        Dim AddItem() As Object
        Dim sRow() As String

        m_cFlexGrid1.ClearSelection()

        ' iNumEquip counts rows added since IniFlexGrid last reset it.
        iNumEquip = iNumEquip + 1
        sRow = New String(5) {}
        sRow(0) = pInfoEquip.sModel
        sRow(1) = pInfoEquip.sVersio
        ' The first hex digit of sAddrCan plus 11 gives the prefix, and the next two hex digits in
        ' decimal, padded to three digits, give the suffix. Example: "A1F" gives &HA = 10, plus 11
        ' = 21, and &H1F = 31, giving "031", so the cell reads "21.031".
        sRow(2) = LTrim(11 + Val("&H" & Mid(pInfoEquip.sAddrCan, 1, 1))) & "." & Strings.Right("000" & Val("&H" & Mid(pInfoEquip.sAddrCan, 2, 2)), 3)
        sRow(3) = pInfoEquip.sDescrip
        sRow(4) = pInfoEquip.sIPAddr
        sRow(5) = pInfoEquip.sHWAddr
        ' Wrapping sRow in a one-element array makes the loop add exactly one row with six cells.
        AddItem = New Object() {sRow}
        For Each sAddItem As String() In AddItem
            m_cFlexGrid1.Rows.Add(sAddItem)
        Next

    End Sub

    ''' <summary>
    ''' Returns 0 when the port is already open or the open succeeds, and 1 when it fails. The
    ''' address comes from txtAddrIP and the port is fixed at 2001.
    ''' </summary>
    Private Function ExeOpenPort() As Byte
        Dim iError As Short, sMis As String, bOpenError As Byte = 0
        If m_bOpenCom = False Then

            SetStatus(GetMis(72), System.Drawing.ColorTranslator.FromOle(&HFF0000)) '"Obriendo el puerto COM para comunicarse con los Sistemas SLK")

            iError = m_oSLK.OpenPort(txtAddrIP.Text, 2001)
            SetTextEnvStatus("OpenPort[" + txtAddrIP.Text + ",2001]: " & CStr(iError))

            ' m_bOpenCom is set only on success, so a failed open leaves it False and the next
            ' call retries.
            If iError = 0 Then
                m_bOpenCom = True
            Else
                bOpenError = 1
                SetStatus(GetMis(71) + " " & CStr(iError) + " " + GetMis(73), System.Drawing.ColorTranslator.FromOle(&HFF&)) '"Se ha producido el error: "" se ha producido al abrir el puerto COM")
            End If
        End If

        ExeOpenPort = bOpenError
    End Function

    ''' <summary>
    ''' The rows and the counter are cleared together so iNumEquip matches the grid. The headers are
    ''' then reapplied in the current language.
    ''' </summary>
    Private Sub IniFlexGrid()
        iNumEquip = 0
        m_cFlexGrid1.Rows.Clear()
        IniMisFlex()
    End Sub

    Private Sub cmdClear_Click()

        SetStatus(GetMis(70), System.Drawing.ColorTranslator.FromOle(&H8000)) '"Pulse el boton Empezar Busqueda para buscar los Sistemas SLK en exteriores.")

    End Sub

    ''' <summary>
    ''' Every status change also re-evaluates the buttons through EnableButtons.
    ''' </summary>
    Sub SetStatus(ByRef sTextStatus As String, ByRef sColor As System.Drawing.Color)

        txtStatus.Text = sTextStatus
        txtStatus.ForeColor = sColor
        EnableButtons()

    End Sub

    Private Sub SetTextEnvStatus(ByRef sText As String)
    End Sub

    Private Sub SetTextEnvEvent(ByRef sText As String)
    End Sub

    Private Sub lBravero_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lBravero.Click
        Dim Success = ShellExecute(Me.Handle.ToInt32, "Open", "http://www.vendor.example", 0, 0, 1)
    End Sub

    ''' <summary>
    ''' Switches to table 1. If message 1 of that table is empty (a row LoadMis never filled), the
    ''' previous language is restored, and IniMis then relabels the form either way.
    ''' </summary>
    Private Sub cIdioma01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cIdioma01.Click
        Dim iNumIdioma As Integer

        iNumIdioma = m_iNumIdioma
        m_iNumIdioma = 1
        If GetMis(1) = "" Then
            m_iNumIdioma = iNumIdioma
        End If
        IniMis()

    End Sub

    ''' <summary>
    ''' Same guarded switch as cIdioma01_Click, for table 2. The handlers that follow repeat it for
    ''' tables 3 to 7.
    ''' </summary>
    Private Sub cIdioma02_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cIdioma02.Click
        Dim iNumIdioma As Integer

        iNumIdioma = m_iNumIdioma
        m_iNumIdioma = 2
        If GetMis(1) = "" Then
            m_iNumIdioma = iNumIdioma
        End If
        IniMis()

    End Sub

    Private Sub cIdioma03_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cIdioma03.Click
        Dim iNumIdioma As Integer

        iNumIdioma = m_iNumIdioma
        m_iNumIdioma = 3
        If GetMis(1) = "" Then
            m_iNumIdioma = iNumIdioma
        End If
        IniMis()

    End Sub

    Private Sub cIdioma04_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cIdioma04.Click
        Dim iNumIdioma As Integer

        iNumIdioma = m_iNumIdioma
        m_iNumIdioma = 4
        If GetMis(1) = "" Then
            m_iNumIdioma = iNumIdioma
        End If
        IniMis()

    End Sub

    Private Sub cIdioma05_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cIdioma05.Click

        Dim iNumIdioma As Integer

        iNumIdioma = m_iNumIdioma
        m_iNumIdioma = 5
        If GetMis(1) = "" Then
            m_iNumIdioma = iNumIdioma
        End If
        IniMis()

    End Sub

    Private Sub cIdioma06_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cIdioma06.Click

        Dim iNumIdioma As Integer

        iNumIdioma = m_iNumIdioma
        m_iNumIdioma = 6
        If GetMis(1) = "" Then
            m_iNumIdioma = iNumIdioma
        End If
        IniMis()

    End Sub

    Private Sub cIdioma07_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cIdioma07.Click

        Dim iNumIdioma As Integer

        iNumIdioma = m_iNumIdioma
        m_iNumIdioma = 7
        If GetMis(1) = "" Then
            m_iNumIdioma = iNumIdioma
        End If
        IniMis()

    End Sub

    ''' <summary>
    ''' Scans from MAX_IDIOMA down to 1 and loads only numbers whose .dat and .bmp files both exist.
    ''' Found pairs fill rows 0, 1, 2 and so on in scan order. For example, if only MisI03 and
    ''' MisI01 exist, MisI03 fills row 0 with its flag on cIdioma01, and MisI01 fills row 1 on
    ''' cIdioma02.
    ''' </summary>
    Private Sub LoadMis()
        Dim i As Short
        Dim iSFile As Short, iNumCar As Short, iCount As Short
        Dim sFileNameMis As String, sFileNameBmp As String, sPath As String
        Dim sCad As String, sCad1 As String

        Dim bm As Bitmap

        iSFile = 0

        sPath = My.Application.Info.DirectoryPath
        ' The separator is appended only to paths longer than three characters, so a
        ' three-character root such as C:\ is used as is.
        If Len(sPath) > 3 Then sPath = sPath & IO.Path.DirectorySeparatorChar

        For i = MAX_IDIOMA To 1 Step -1
            iNumCar = FreeFile()
            sFileNameMis = "MisI0" & LTrim(Str(i)) & ".dat"
            sFileNameBmp = "MisI0" & LTrim(Str(i)) & ".bmp"
            iCount = 1
            ' Dir returns the bare file name when the file exists, so both comparisons must match
            ' for the pair to load.
            If (sFileNameMis = Dir(sPath & sFileNameMis)) And (sFileNameBmp = Dir(sPath & sFileNameBmp)) Then

                FileOpen(iNumCar, sPath & sFileNameMis, OpenMode.Input)

                ' Messages are stored from index 1, so index 0 of each row is never filled.
                ' Reading stops at end of file or after 799 entries.
                Do Until EOF(iNumCar) Or iCount >= 800
                    sCad = LineInput(iNumCar)
                    ' A line ending in "~" continues onto the next line. After joining, every "~"
                    ' becomes CRLF. Example: "Line A~" followed by "Line B" becomes "Line A",
                    ' CRLF, "Line B".
                    Do While Strings.Right(sCad, 1) = "~"
                        sCad1 = LineInput(iNumCar)
                        sCad = sCad + sCad1
                    Loop
                    m_sMisApli(iSFile, iCount) = Replace(sCad, "~", vbCrLf)
                    iCount = iCount + 1
                Loop
                FileClose(iNumCar)

                bm = New Bitmap(sPath & sFileNameBmp)

                SetFlag(iSFile, bm)
                iSFile = iSFile + 1

            End If

        Next
        ' With no tables found, language 1 is selected, which points at row 0.
        If iSFile = 0 Then
            m_iNumIdioma = 1
        Else
            ' Keeps the first two characters of the culture name ("es-ES" becomes "es"). The loop
            ' stops at the language whose message 2 equals them. If none matches, the loop's last
            ' pass leaves m_iNumIdioma at 1.
            sCad = System.Threading.Thread.CurrentThread.CurrentUICulture.ToString()
            sCad = Mid(sCad, 1, 2)
            If sCad <> "" Then
                For i = MAX_IDIOMA To 1 Step -1
                    m_iNumIdioma = i
                    If GetMis(2) = sCad Then
                        Exit For
                    End If
                Next
            Else
                ' With an empty culture name, the language with the highest number loaded is used.
                m_iNumIdioma = iSFile
            End If

        End If
        Me.Refresh()

    End Sub

    ''' <summary>
    ''' Maps table row 0 to 6 onto the seven flag buttons. Any other index is ignored.
    ''' </summary>
    Sub SetFlag(ByVal iCount As Integer, ByVal bm As Bitmap)

        Select Case iCount
            Case 0
                cIdioma01.Image = bm
            Case 1
                cIdioma02.Image = bm
            Case 2
                cIdioma03.Image = bm
            Case 3
                cIdioma04.Image = bm
            Case 4
                cIdioma05.Image = bm
            Case 5
                cIdioma06.Image = bm
            Case 6
                cIdioma07.Image = bm
        End Select

    End Sub

    ''' <summary>
    ''' m_iNumIdioma is 1-based, so language n reads row n - 1 of m_sMisApli.
    ''' </summary>
    Function GetMis(ByRef iNumMis As Short) As String

        GetMis = m_sMisApli(m_iNumIdioma - 1, iNumMis)

    End Function

    Private Sub IniMis()

        ' Each flag's tooltip is message 1 of its own table, not of the current language.
        m_oToolTip.SetToolTip(cIdioma01, m_sMisApli(0, 1))
        m_oToolTip.SetToolTip(cIdioma02, m_sMisApli(1, 1))
        m_oToolTip.SetToolTip(cIdioma03, m_sMisApli(2, 1))
        m_oToolTip.SetToolTip(cIdioma04, m_sMisApli(3, 1))
        m_oToolTip.SetToolTip(cIdioma05, m_sMisApli(4, 1))
        m_oToolTip.SetToolTip(cIdioma06, m_sMisApli(5, 1))
        m_oToolTip.SetToolTip(cIdioma07, m_sMisApli(6, 1))

        Me.Text = GetMis(3)
        lLabel_0.Text = GetMis(5)
        lLabel_1.Text = GetMis(6)
        lLabel_2.Text = GetMis(7)
        lLabel_3.Text = GetMis(8)
        lLabel_4.Text = GetMis(9)
        lLabel_5.Text = GetMis(10)
        lLabel_6.Text = GetMis(11)
        lLabel_7.Text = GetMis(12)
        lLabel_8.Text = GetMis(13)
        lLabel_9.Text = GetMis(14)
        lLabel_10.Text = GetMis(15)
        lLabel_11.Text = GetMis(16)
        autofill.Text = GetMis(17)
        autoconfig.Text = GetMis(20)
        networkcards.Text = GetMis(21)
        chkBroadCast.Text = GetMis(25)
        opDinamicIP.Text = GetMis(26)
        opStaticIP.Text = GetMis(27)
        chkComAllHost.Text = GetMis(28)
        chkCheckCfg.Text = GetMis(29)
        SSTab1.TabPages.Item(0).Text = GetMis(35) 'TERMINAL LIST
        cFrame_0.Text = GetMis(40) 'SELECT TERMINAL TO CONFIGURE
        cFrame_1.Text = GetMis(41) '"Auto Configuration in 5 steps"
        cFrame_2.Text = GetMis(42) '"Configuration parameters"
        cFrame_3.Text = GetMis(43) '"Device configuration"
        cmdBuscar.Text = GetMis(50) 'START DISCOVERY
        cmdCancel.Text = GetMis(51) 'cancel discovery process"
        cmdLoadCFG.Text = GetMis(52) '"Load",
        cmdSaveCFG.Text = GetMis(53) '"Save",
        cmdFactoryCFG.Text = GetMis(54) '"Reset Settings",
        cmdAplica.Text = GetMis(55) '"Apply",

        'TOOL TIPS

        m_oToolTip.SetToolTip(cmdBuscar, GetMis(110))
        m_oToolTip.SetToolTip(cmdCancel, GetMis(111))
        m_oToolTip.SetToolTip(cmdLoadCFG, GetMis(112))
        m_oToolTip.SetToolTip(cmdSaveCFG, GetMis(113))
        m_oToolTip.SetToolTip(cmdFactoryCFG, GetMis(114))
        m_oToolTip.SetToolTip(cmdAplica, GetMis(115))
        m_oToolTip.SetToolTip(autofill, GetMis(17))
        m_oToolTip.SetToolTip(chkBroadCast, GetMis(120))
        m_oToolTip.SetToolTip(opDinamicIP, GetMis(121))
        m_oToolTip.SetToolTip(opStaticIP, GetMis(122))
        m_oToolTip.SetToolTip(chkComAllHost, GetMis(123))
        m_oToolTip.SetToolTip(chkCheckCfg, GetMis(124))
        m_oToolTip.SetToolTip(autoconfig, GetMis(125))
        m_oToolTip.SetToolTip(eParIPAddr, GetMis(130))
        m_oToolTip.SetToolTip(eParNetMask, GetMis(131))
        m_oToolTip.SetToolTip(eParGateWay, GetMis(132))
        m_oToolTip.SetToolTip(eParNodeID, GetMis(133))
        m_oToolTip.SetToolTip(eParDescrip, GetMis(134))
        m_oToolTip.SetToolTip(eParRemHost, GetMis(135))
        m_oToolTip.SetToolTip(eParBackUpHost, GetMis(136))
        m_oToolTip.SetToolTip(eParRemUDP, GetMis(137))
        m_oToolTip.SetToolTip(eParRemTCP, GetMis(138))
        m_oToolTip.SetToolTip(eParRemKSP, GetMis(139))
        m_oToolTip.SetToolTip(eParTOutTCP, GetMis(140))
        m_oToolTip.SetToolTip(m_cFlexGrid1, GetMis(142))

        ' The grid headers are relabeled along with the rest of the form.
        IniMisFlex()

    End Sub

    Private Sub IniMisFlex()
        m_cFlexGrid1.ClearSelection()
        m_cFlexGrid1.RowHeadersWidth = 24
        ' The header order matches the cell order that AddInfo writes into sRow.
        m_cFlexGrid1.Columns(0).HeaderText = GetMis(60)
        m_cFlexGrid1.Columns(1).HeaderText = GetMis(61)
        m_cFlexGrid1.Columns(2).HeaderText = GetMis(62)
        m_cFlexGrid1.Columns(3).HeaderText = GetMis(63)
        m_cFlexGrid1.Columns(4).HeaderText = GetMis(65)
        m_cFlexGrid1.Columns(5).HeaderText = GetMis(66)
    End Sub

    ''' <summary>
    ''' m_bEnable is stored before EnableButtons runs, so the new flag is in place when the buttons
    ''' are re-evaluated.
    ''' </summary>
    Private Sub SetEnableButton(ByRef bEnable As Boolean)
        m_bEnable = bEnable
        EnableButtons()

    End Sub

End Class
