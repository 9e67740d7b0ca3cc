' Form logic that sends command frames and waits for replies, writes log lines to listInfo,
' enables controls from connection and setup state, and loads language texts and flags.
' SendTrama_EspResp and the Elapsed handler of m_oTimer share m_iTimeOut. The handler lowers it by
' one each tick, while the sender pumps UI events until m_bGetAnswer is cleared or the count
' reaches zero. The same handler writes text gathered in m_sDataCom to the log through
' AddInfoLine, which moves the call to the UI thread when needed and then refreshes the controls
' through EnableButtons. LoadMis fills rows of m_sMisApli and sets m_iNumIdioma; GetMis and the
' language buttons read that number to look up or switch texts before IniMis applies them.
Partial Public Class Tarjetas_KRD13M
    Inherits System.Windows.Forms.Form

    '------------------------------------------------------
    '  VARIABLES PRIVADAS 
    '------------------------------------------------------
    Private m_iExeBucle As Byte
    ''' <summary>
    ''' With a port open, this enables the cTestLink to cWriteKey group; m_bSetUpBM does the same
    ''' for the cmdTestLink to cmdActivateRele group.
    ''' </summary>
    Public m_bSetUpRD As Boolean     ' Bandera Lector/Grabador
    Public m_bSetUpBM As Boolean     ' Bandera Modulo Biometrico

    ''' <summary>
    ''' The three modes are distinct single-bit values; IniTipPas stores one of them in m_iTipPas,
    ''' chosen from the cSelMode text.
    ''' </summary>
    Private Const PAS_TRANSP As Integer = 128
    Private Const PAS_LECTOR As Integer = 64
    Private Const PAS_KPLUS2 As Integer = 32
    ''' <summary>
    ''' Lowered once per timer tick; while it is nonzero, m_sDataCom is not written to the log.
    ''' </summary>
    Private m_ucKP2_Timeout As Short
    Private m_sDataCom As String
    Private m_sGetAnswer As String    ' Trama de Respuesta
    ''' <summary>
    ''' Set True when a wait starts; the wait keeps m_sGetAnswer as the reply only if this flag is
    ''' cleared before m_iTimeOut reaches zero.
    ''' </summary>
    Private m_bGetAnswer As Boolean
    Private m_bEnEspera As Boolean    ' Espera de respuesta en curso
    Public m_bEnableButtons As Boolean

    ''' <summary>
    ''' 1-based language number; GetMis reads row m_iNumIdioma - 1 of m_sMisApli.
    ''' </summary>
    Private m_iNumIdioma As Short
    '- - fi - -

#Region "Envia Trama y espera respuesta"

    ''' <summary>
    ''' Returns the reply frame, or "" when another wait is running, when SendTrama returns nonzero,
    ''' or when 20 ticks pass without the reply flag being cleared.
    ''' </summary>
    Function SendTrama_EspResp(ByVal sTrama As String) As String
        Dim sEspResp As String = ""
        Dim iRet As Short

        ' Sin envio mientras otra llamada espera respuesta
        If m_bEnEspera Then Return sEspResp
        ' enviar trama
        iRet = SendTrama(sTrama)
        If iRet = 0 Then
            ' Preparar la espera de 1 segundo de respuesta 
            m_bGetAnswer = True
            m_bEnEspera = True
            ' m_oTimer_Elapsed takes one off per tick, so the wait lasts 20 ticks.
            m_iTimeOut = 20     ' 1 segundo
            While m_bGetAnswer And m_iTimeOut > 0
                ' DoEvents lets queued UI events, including button clicks, run during the wait. A
                ' handler that calls here meanwhile gets an empty result without sending.
                Application.DoEvents()
            End While
            ' Si hubiera TimeOut entraría con return de mensaje vacio
            If Not m_bGetAnswer Then sEspResp = m_sGetAnswer
            ' Both flags are reset after a reply and after a timeout alike, so the next call can
            ' send again.
            m_bGetAnswer = False
            m_bEnEspera = False
        End If

        Return sEspResp
    End Function
#End Region


#Region "Inicilizacion"

    ' Preguntar por el PORT de la tarjeta y elegir configuracion
    Private Function IniTipPas() As Boolean
        Dim bRet As Boolean

        ' Val reads the number that starts at the sixth character of the port text; if the text
        ' from the sixth character on is "3", the UART is 3, and text without a leading number
        ' gives 0.
        m_iNumUART = CByte(Val(Mid(cSelBioPort.Text, 6)))
        m_iTipPas = PAS_TRANSP
        ' Only the first three characters are compared; any other mode text keeps PAS_TRANSP.
        If Strings.Left(cSelMode.Text, 3) = "0x4" Then m_iTipPas = PAS_LECTOR
        If Strings.Left(cSelMode.Text, 3) = "0x2" Then m_iTipPas = PAS_KPLUS2
        Return bRet

    End Function

#End Region

#Region "Escribe en pantalla"

    ' - - icf - -
    '
    '  Funcion completada sólo si se puede enviar mensajes en hilos distintos a lo que el entorno permite
    '
    '
    Delegate Sub AddInfoLine_CallBack(ByRef strString As String)

    ''' <summary>
    ''' Can be called from any thread. When listInfo belongs to another thread, Me.Invoke runs this
    ''' same method again on the UI thread and blocks the caller until it finishes.
    ''' </summary>
    Public Sub AddInfoLine(ByRef strLine As String)

        If Not Me Is Nothing Then
            If listInfo.InvokeRequired Then
                Dim d As New AddInfoLine_CallBack(AddressOf AddInfoLine)
                Me.Invoke(d, New Object() {strLine})
            Else
                Call AddLine(strLine)
                EnableButtons()
            End If
        End If

    End Sub
    ' - - fcf - -


    Public Sub AddLine(ByVal sLine As String)
        Dim iSt As Integer
        Dim iPos As Integer

        iSt = 1
        iPos = 1   ' el return no encontrado hasta ahora

        ' Splits on CRLF, which is two characters, hence iSt = iPos + 2. For "A" & vbNewLine &
        ' "B", InStr finds 2, "A" is added, iSt becomes 4, the next InStr returns 0, and the line
        ' after the loop adds "B".
        While iPos <> 0
            iPos = InStr(iSt, sLine, vbNewLine)
            If iPos <> 0 Then
                listInfo.Items.Add(Mid$(sLine, iSt, iPos - iSt))
                ' Moving the selection down by one keeps the newest item selected; with no
                ' selection (-1), the first item becomes index 0.
                listInfo.SelectedIndex = listInfo.SelectedIndex + 1
                iSt = iPos + 2
            End If

        End While
        ' Adds the text after the last CRLF, so a string ending in a newline adds an empty item.
        listInfo.Items.Add(Mid$(sLine, iSt))
        listInfo.SelectedIndex = listInfo.SelectedIndex + 1

    End Sub
#End Region

#Region "Gestion de botones"

    ''' <summary>
    ''' Str puts a leading space before a non-negative number, so ("Test", 3) logs "Test ERROR( 3)",
    ''' while 0 logs "Test OK".
    ''' </summary>
    Private Sub SetStatus(ByRef sText As String, ByRef iVal As Byte)
        Dim sTxIn As String

        If iVal = 0 Then
            sTxIn = sText & " OK"
        Else
            sTxIn = sText & " ERROR(" & Str(iVal) & ")"
        End If
        AddInfoLine(sTxIn)
        EnableButtons()

    End Sub
    ''' <summary>
    ''' Adds each two-digit hex pair modulo 256. For "0102FF": 1 + 2 + 255 = 258, and 258 mod 256 =
    ''' 2, so "02". With an odd length, the last single digit counts alone.
    ''' </summary>
    Private Function CalcCRC(ByRef sTrama As String) As String
        Dim iStep As Short
        Dim ucCRC As Short
        Dim iLen As Short

        ucCRC = 0
        iLen = Len(sTrama)
        iStep = 1
        While iStep <= iLen
            ucCRC = (ucCRC + Val("&H" & Mid$(sTrama, iStep, 2))) Mod 256
            iStep = iStep + 2
        End While

        ' Padding with "00" and keeping the right two characters always gives two uppercase hex
        ' digits.
        Return Strings.Right("00" & Hex$(ucCRC), 2)

    End Function


    Private Sub SetEnableButtons(ByVal bEnBut As Boolean)
        m_bEnableButtons = bEnBut
        EnableButtons()
    End Sub

    Private Sub EnableButtons()
        Dim bConfig As Boolean
        Dim bLect As Boolean
        Dim bGrab As Boolean
        Dim bPasTransp As Boolean
        Dim bPasNoTransp As Boolean

        ' With the master switch off, every group is disabled whatever the port state.
        If Not m_bEnableButtons Then
            cmdStart.Enabled = False
            cmdStop.Enabled = False
            clear.Enabled = False
            cConfig.Enabled = False
            cmdConfig.Enabled = False
            bPasTransp = False
            bPasNoTransp = False

            bLect = False
            bGrab = False
            bConfig = False
        Else
            clear.Enabled = True
            cConfig.Enabled = True
            cmdConfig.Enabled = True

            ' m_iPortType 0: only the connection-opening controls are enabled, and the UDP/KSP/SVR
            ' group only when chkBioMax2 is checked.
            If m_iPortType = 0 Then
                bLect = False
                bGrab = False
                bPasTransp = True
                bPasNoTransp = False
                If chkBioMax2.CheckState = CheckState.Checked Then
                    bPasNoTransp = True
                End If
                bConfig = False
                cmdStart.Enabled = False
                cmdStop.Enabled = False
            Else
                ' A port is open: the close buttons are always enabled, and the two command groups
                ' follow the setup flags.
                bConfig = m_bSetUpRD
                bGrab = m_bSetUpBM
                bPasTransp = False
                bPasNoTransp = False
                bLect = True

                If m_iExeBucle = 0 Then
                    cmdStart.Enabled = True
                    cmdStop.Enabled = False
                Else
                    cmdStart.Enabled = False
                    cmdStop.Enabled = True
                End If

            End If

        End If

        cmdOpenCOM.Enabled = bPasTransp
        cmdOpenTCP.Enabled = bPasTransp
        cmdScanCOM.Enabled = bPasTransp
        cSelCOM.Enabled = bPasTransp
        cSelBaudRate.Enabled = bPasTransp
        txtTCPAddr.Enabled = bPasTransp
        chkBioMax2.Enabled = bPasTransp

        cmdOpenUDP.Enabled = bPasNoTransp
        cmdOpenKSP.Enabled = bPasNoTransp
        cmdOpenSVR.Enabled = bPasNoTransp
        txtUDPAddr.Enabled = bPasNoTransp
        txtKSPAddr.Enabled = bPasNoTransp
        sKSPLocPort.Enabled = bPasNoTransp
        txtKSPAppId.Enabled = bPasNoTransp
        txtKSPNodeId.Enabled = bPasNoTransp
        sSVRLocPort.Enabled = bPasNoTransp
        txtSVRAppId.Enabled = bPasNoTransp
        txtSVRNodeId.Enabled = bPasNoTransp
        cSelBioPort.Enabled = bPasNoTransp
        cSelMode.Enabled = bPasNoTransp
        ' chkDirectMode can be used only in "0x2" mode; in any other mode each refresh unchecks
        ' it.
        If Strings.Left(cSelMode.Text, 3) = "0x2" Then
            chkDirectMode.Enabled = bPasNoTransp
        Else
            chkDirectMode.CheckState = CheckState.Unchecked
            chkDirectMode.Enabled = False
        End If


        cLabel_11.Enabled = bPasNoTransp
        cLabel_12.Enabled = bPasNoTransp

        cmdCloseCOM.Enabled = bLect
        cmdCloseTCP.Enabled = bLect
        cmdCloseUDP.Enabled = bLect
        cmdCloseKSP.Enabled = bLect
        cmdCloseSVR.Enabled = bLect

        cTestLink.Enabled = bConfig
        cStartUp.Enabled = bConfig
        cGetFWVersion.Enabled = bConfig
        cShutDown.Enabled = bConfig
        cLedGreen.Enabled = bConfig
        cLedRed.Enabled = bConfig
        cBeeper.Enabled = bConfig
        cWriteKey.Enabled = bConfig

        cmdTestLink.Enabled = bGrab
        cmdHotReset.Enabled = bGrab
        cmdGetFrwVersion.Enabled = bGrab
        cmdTxDigitalInput.Enabled = bGrab
        cmdActivate0.Enabled = bGrab
        cmdActivate1.Enabled = bGrab
        cmdActivate2.Enabled = bGrab
        cmdActivate3.Enabled = bGrab
        cmdActivateRele.Enabled = bGrab


        ' cWakeUp is hidden on every refresh.
        cWakeUp.Visible = False

    End Sub

#End Region

#Region "Control Timers"
    ''' <summary>
    ''' Log output goes through AddInfoLine, which moves the write to the UI thread if this handler
    ''' runs on another thread.
    ''' </summary>
    Private Sub m_oTimer_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles m_oTimer.Elapsed
        Dim sTxIn As String

        ' Stops at zero, which is the value SendTrama_EspResp takes as a timeout.
        If m_iTimeOut > 0 Then m_iTimeOut -= 1

        If m_ucKP2_Timeout <> 0 Then
            m_ucKP2_Timeout -= 1     ' Decrementar el temporizador kermit plus 2
        Else
            ' Gathered text is written only once m_ucKP2_Timeout has counted down to zero;
            ' clearing it afterwards means each piece is logged once.
            If m_sDataCom <> "" Then
                sTxIn = ">>> " & m_sDataCom
                AddInfoLine(sTxIn)
            End If
            m_sDataCom = ""
        End If

    End Sub

#End Region

#Region "Multi Idioma"

    ''' <summary>
    ''' m_iNumIdioma is 1-based and the first array dimension is 0-based. A value of 0 or above the
    ''' loaded range throws. Without the language file (MisI01.dat) every text is empty.
    ''' </summary>
    Public Function GetMis(ByRef iNumMis As Short) As String
        ' Joining with "" turns an unset element (Nothing) into "", so callers can compare the
        ' result with "".
        Return m_sMisApli(m_iNumIdioma - 1, iNumMis) & ""
    End Function

    ''' <summary>
    ''' Switches to language 1 only if its entry 1 is not empty; otherwise the previous number is
    ''' restored. IniMis runs in both cases. The other six handlers repeat this with their own
    ''' numbers.
    ''' </summary>
    Private Sub cIdioma01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cIdioma01.Click
        Dim iOldIdi As Integer
        iOldIdi = m_iNumIdioma
        m_iNumIdioma = 1
        If GetMis(1) = "" Then m_iNumIdioma = iOldIdi
        IniMis()
    End Sub

    Private Sub cIdioma02_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cIdioma02.Click
        Dim iOldIdi As Integer
        iOldIdi = m_iNumIdioma
        m_iNumIdioma = 2
        If GetMis(1) = "" Then m_iNumIdioma = iOldIdi
        IniMis()
    End Sub

    Private Sub cIdioma03_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cIdioma03.Click
        Dim iOldIdi As Integer
        iOldIdi = m_iNumIdioma
        m_iNumIdioma = 3
        If GetMis(1) = "" Then m_iNumIdioma = iOldIdi
        IniMis()
    End Sub

    Private Sub cIdioma04_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cIdioma04.Click
        Dim iOldIdi As Integer
        iOldIdi = m_iNumIdioma
        m_iNumIdioma = 4
        If GetMis(1) = "" Then m_iNumIdioma = iOldIdi
        IniMis()
    End Sub

    Private Sub cIdioma05_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cIdioma05.Click
        Dim iOldIdi As Integer
        iOldIdi = m_iNumIdioma
        m_iNumIdioma = 5
        If GetMis(1) = "" Then m_iNumIdioma = iOldIdi
        IniMis()
    End Sub

    Private Sub cIdioma06_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cIdioma06.Click
        Dim iOldIdi As Integer
        iOldIdi = m_iNumIdioma
        m_iNumIdioma = 6
        If GetMis(1) = "" Then m_iNumIdioma = iOldIdi
        IniMis()
    End Sub

    Private Sub cIdioma07_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cIdioma07.Click
        Dim iOldIdi As Integer
        iOldIdi = m_iNumIdioma
        m_iNumIdioma = 7
        If GetMis(1) = "" Then m_iNumIdioma = iOldIdi
        IniMis()
    End Sub
    'fi - - - - - - - - - - - - - - - - - - - - - - - - - - - -

    Private Sub LoadMis()
        Dim iIdi As Short
        Dim iCol As Short
        Dim iCountLang As Short
        Dim sTxLine As String

        ' declaraciones adicionales para el cambio de idioma
        Dim sPath As String
        Dim iF1 As Short
        Dim sTxMis As String
        Dim sFileC As String
        Dim sFileB As String
        Dim oImg As System.Drawing.Bitmap

        sPath = My.Application.Info.DirectoryPath

        iCountLang = 0
        ' A root path such as "C:\" already ends in a backslash. The system's separator: the flag is
        ' opened as a Bitmap, which takes no backslash path under Mono.
        If Len(sPath) > 3 Then sPath = sPath & IO.Path.DirectorySeparatorChar

        ' The loop runs once, for language 1, so only MisI01.dat and MisI01.bmp are probed.
        For iIdi = 1 To 1 Step -1
            iF1 = FreeFile()
            sFileC = "MisI0" & LTrim$(Str$(iIdi)) & ".dat"
            sFileB = "MisI0" & LTrim$(Str$(iIdi)) & ".bmp"

            iCol = 1
            ' Both files must exist: Dir$ returns the file name when it finds the file and "" when
            ' it does not.
            If sFileC = Dir$(sPath & sFileC) And sFileB = Dir$(sPath & sFileB) Then

                FileOpen(iF1, sPath & sFileC, OpenMode.Input)
                ' Reads at most entries 1 to 799; later lines are ignored.
                While Not EOF(iF1) And iCol < 800
                    sTxLine = LineInput(iF1)
                    ' A line ending in "~" continues on the next line. "Hola~" followed by "mundo"
                    ' becomes "Hola~mundo", and Replace then turns it into "Hola", a newline, and
                    ' "mundo".
                    Do Until Strings.Right(sTxLine, 1) <> "~"
                        sTxMis = LineInput(iF1)
                        sTxLine = sTxLine & sTxMis
                    Loop
                    ' The row is iCountLang, which is 0-based and counts only loaded languages, so
                    ' rows stay packed.
                    m_sMisApli(iCountLang, iCol) = Replace(sTxLine, "~", vbNewLine)
                    iCol = iCol + 1
                End While
                FileClose(iF1)

                oImg = New System.Drawing.Bitmap(sPath & sFileB)
                Call SetFlag(iCountLang, oImg)
                iCountLang += 1
            End If

        Next iIdi

        ' With no language loaded, number 1 makes GetMis read row 0.
        If iCountLang = 0 Then
            m_iNumIdioma = 1
        Else
            ' Buscar el lenguaje de Windows
            sTxLine = Mid$(System.Threading.Thread.CurrentThread.CurrentUICulture.ToString(), 1, 2)

            If sTxLine <> "" Then
                ' Entry 2 of each language is compared with that code. If none matches, the loop
                ' ends with m_iNumIdioma = 1, the last value it set.
                For iIdi = MAX_IDIOMA To 1 Step -1
                    m_iNumIdioma = iIdi
                    If GetMis(2) = sTxLine Then Exit For
                Next
            Else
                ' An empty culture name (the invariant culture) selects the last loaded language.
                m_iNumIdioma = iCountLang
            End If
        End If

        Me.Refresh()
    End Sub

    Sub SetFlag(ByVal iCount As Integer, ByVal bm As System.Drawing.Bitmap)
        ' Rows 0 to 6 map to cIdioma01 to cIdioma07; any other count sets no flag.
        Select Case iCount
            Case 0
                cIdioma01.Image = bm
                Exit Select
            Case 1
                cIdioma02.Image = bm
                Exit Select
            Case 2
                cIdioma03.Image = bm
                Exit Select
            Case 3
                cIdioma04.Image = bm
                Exit Select
            Case 4
                cIdioma05.Image = bm
                Exit Select
            Case 5
                cIdioma06.Image = bm
                Exit Select
            Case 6
                cIdioma07.Image = bm
                Exit Select
        End Select
    End Sub

#End Region


End Class
