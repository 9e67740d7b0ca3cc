' Provides the connection and command handlers for a reader test form, plus two helpers that save
' and load text settings under a fixed configuration folder. m_iPortType records which link is
' open: 0 none, 1 serial, 2 TCP, 11 to 13 BioNET over COM, TCP or UDP, 14 BioKSP over UDP, 15
' BioKSP TCP server. Every open handler exits unless m_iPortType is 0, and ExeClose resets it to
' 0. The open routines also set m_bUseBioNet, m_bSetUpRD and m_bSetUpBM, and m_bUseBioNet decides
' whether node commands go through BioNET or BioKSP. Reader commands go out through EnviaTrama,
' and some handlers then poll reply flags while pumping the message loop.
Option Strict Off
Option Explicit On

Partial Public Class Tarjetas_KRD13M
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaces the file archivo in the configuration folder with valor, encrypted by encriptador
    ''' unless encriptar is False. The text is written without a line break, so
    ''' extraer_Configuracion can read it back with one ReadLine. No handler is present, so a
    ''' missing folder or an open failure throws to the caller.
    ''' </summary>
    Public Sub insertar_Configuracion(ByVal archivo As String, ByVal valor As String, Optional ByVal encriptar As Boolean = True)
        Dim estado As Boolean = True
        Dim ec As New encriptador()
        Dim escritor As IO.StreamWriter
        Dim GrabarEscrit As IO.FileStream
        Dim texto_insertar As String
        Dim directorio As String = "c:\infokrdges\configuracion\" & archivo

        ' The old file is deleted first so the new text does not overlay longer old content. A
        ' failed delete is ignored and the write still goes ahead.
        If IO.File.Exists(directorio) Then
            Try
                IO.File.Delete(directorio)
            Catch ex As Exception

            End Try

        End If
        ' With encriptar False the raw valor is stored. Any other value stores the output of
        ' EncriptarCadena.
        Select Case encriptar
            Case False
                texto_insertar = valor
            Case True
                texto_insertar = ec.EncriptarCadena(valor)

        End Select

        ' StreamWriter owns the FileStream, so closing the writer also closes and flushes the
        ' file.
        GrabarEscrit = IO.File.Open(directorio, IO.FileMode.OpenOrCreate, IO.FileAccess.Write)
        escritor = New IO.StreamWriter(GrabarEscrit)


        escritor.Write(texto_insertar)

        escritor.Close()
    End Sub

    ''' <summary>
    ''' Reads back a value stored by insertar_Configuracion and decrypts it unless descencriptar is
    ''' False. Only the first line is returned, so an unencrypted value that held "a" &amp; vbCrLf
    ''' &amp; "b" comes back as "a".
    ''' </summary>
    Public Function extraer_Configuracion(ByVal archivo As String, Optional ByVal descencriptar As Boolean = True) As String
        Dim estado As Boolean = True

        Dim directorio As String = "c:\infokrdges\configuracion\" & archivo
        Dim texto_extraido As String
        Dim ec As New encriptador
        Dim LecturaEntrada As IO.FileStream
        ' OpenOrCreate creates an empty file when none exists instead of throwing, so a missing
        ' setting reads as empty.
        LecturaEntrada = IO.File.Open(directorio, IO.FileMode.OpenOrCreate, IO.FileAccess.Read)
        Dim srw As New IO.StreamReader(LecturaEntrada)
        ' For an empty or just-created file, ReadLine returns Nothing, and that Nothing is what
        ' gets returned or passed to DesEncriptarCadena.
        Dim texto As String = srw.ReadLine()
        srw.Close()

        Select Case descencriptar
            Case False
                texto_extraido = texto
            Case True
                texto_extraido = ec.DesEncriptarCadena(texto)
        End Select

        Return texto_extraido

    End Function
    ''' <summary>
    ''' Empty handler. The form setup lives in iniciar_todo, which this handler does not call.
    ''' </summary>
    Private Sub frmDemoKRD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    ''' <summary>
    ''' One-time setup. It creates the timer and driver objects, fills default control values,
    ''' resets the link state, loads messages, rebuilds the tabs for the current mode and fills the
    ''' COM list. Buttons stay disabled until this setup finishes.
    ''' </summary>
    Sub iniciar_todo()

        SetEnableButtons(False)

        m_oTimer = New System.Timers.Timer
        m_oTimer.Interval = 100
        m_oTimer.Enabled = True

        'Allocate new objects
        m_oSerialCom = New KNet.SerialCom
        m_oTCPclient = New KNet.TCPClient
        BioNET = New KNet.BioNet
        BioKSP = New KNet.BioKSP

        'Init form value
        txtTCPAddr.Text = "192.168.123.10"
        txtUDPAddr.Text = "192.168.123.10"
        ' The default baud rate must be in place before the COM scans below, because they build
        ' "9600,n,8,1" from this text.
        cSelBaudRate.Text = "9600"
        cSelBioPort.Text = "UART-1"
        cSelMode.Text = "0x4x > Reader Mode"

        cSelSector02.Text = "Sector 0"
        cSelPosKey.Text = "0"

        'Init Info Filename and Directory
        m_iInitialDir = My.Application.Info.DirectoryPath

        'Init Info Version
        cInfoCOM.Text = "SerialCOM - ver." & Replace(m_oSerialCom.GetVersion.ToString, "VER", "")
        ' The driver objects must already exist here, because their GetVersion results are shown
        ' in the info labels.
        cInfoTCP.Text = "TCPClient - ver." & Replace(m_oTCPclient.GetVersion.ToString, "VER", "")

        cInfoUDP.Text = "BioNet - ver." & Replace(BioNET.GetVersion.ToString, "VER", "")
        cInfoKSP.Text = "BioKSP - ver." & Replace(BioKSP.GetVersion.ToString, "VER", "")
        cInfoSVR.Text = "BioKSP - ver." & Replace(BioKSP.GetVersion.ToString, "VER", "")
        ' A relative name, so the assembly file is looked up against the process's current
        ' directory. A missing file throws.
        cInfoDLL.Text = "KNet.dll - ver. " & System.Reflection.AssemblyName.GetAssemblyName("KNet.dll").Version.ToString

        '-----

        'Init Var
        m_iExeBucle = 0
        ' No link is open at start. m_bUseBioNet False means node commands default to the BioKSP
        ' path.
        m_iPortType = 0
        m_bUseBioNet = False
        m_bSetUpRD = False
        m_bSetUpBM = False

        'Manager Sector/Block Combo
        IniSelSector(cSelSector01)
        ' Each sector combo is filled before its block combos, because IniSelBlock reads the
        ' chosen sector through GetSector.
        cSelSector01.Text = "Sector 1"
        cSelKeyType01.Text = "Key A"
        cSelKeyNum01.Text = "0"
        IniSelBlock(cSelRBlock01, GetSector(cSelSector01))
        IniSelBlock(cSelWBlock, GetSector(cSelSector01))
        IniSelBlock(cSelBOBlock, GetSector(cSelSector01))
        IniSelBlock(cSelBDBlock, GetSector(cSelSector01))
        cSelRBlock01.Text = "Block 0"
        cSelWBlock.Text = "Block 0"
        cSelBOBlock.Text = "Block 0"
        cSelBDBlock.Text = "Block 1"

        IniSelSector(cSelSector02)
        cSelSector02.Text = "Sector 1"
        cSelKeyType02.Text = "Key A"
        cSelKeyNum02.Text = "0"

        IniSelSector(cSelSector03)
        cSelSector03.Text = "Sector 1"
        cSelKeyType03.Text = "Key A"
        cSelKeyNum03.Text = "0"
        IniSelBlock(cSelRBlock03, GetSector(cSelSector03))
        IniSelBlock(cSelIOBlock, GetSector(cSelSector03))
        IniSelBlock(cSelIDBlock, GetSector(cSelSector03))
        IniSelBlock(cSelROBlock, GetSector(cSelSector03))
        IniSelBlock(cSelRDBlock, GetSector(cSelSector03))
        cSelIncDec.Text = "Increment"
        cSelRBlock03.Text = "Block 0"
        cSelIOBlock.Text = "Block 0"
        cSelIDBlock.Text = "Block 0"
        cSelROBlock.Text = "Block 1"
        cSelRDBlock.Text = "Block 0"

        'Init Var KeyPad 2
        m_ucKP2_Timeout = 0

        'ToolTip Message
        m_oToolTip = New ToolTip
        m_oToolTip.AutoPopDelay = 32000
        m_oToolTip.InitialDelay = 10
        m_oToolTip.ShowAlways = True
        m_oToolTip.ReshowDelay = 0

        'Load Mis
        LoadMis()

        'Init Mis variables
        IniMis()

        ' Buttons are re-enabled before the PerformClick calls, since a disabled button ignores
        ' PerformClick.
        SetEnableButtons(True)

        ' Runs the COM scan, clears the info list and builds the tab pages for the current
        ' chkBioMax2 state. scan_com then repeats the same port scan.
        cmdScanCOM.PerformClick()
        clear.PerformClick()
        ExeCheckedChanged()

        scan_com()
    End Sub
    ''' <summary>
    ''' Refills the four block combos of the first group from the newly chosen sector and resets
    ''' each selection. Only the balance-block combo goes back to "Block 1".
    ''' </summary>
    Private Sub cSelSector01_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cSelSector01.SelectedIndexChanged

        IniSelBlock(cSelRBlock01, GetSector(cSelSector01))
        IniSelBlock(cSelWBlock, GetSector(cSelSector01))
        IniSelBlock(cSelBOBlock, GetSector(cSelSector01))
        IniSelBlock(cSelBDBlock, GetSector(cSelSector01))

        cSelRBlock01.Text = "Block 0"
        cSelWBlock.Text = "Block 0"
        cSelBOBlock.Text = "Block 0"
        cSelBDBlock.Text = "Block 1"

    End Sub

    Private Sub cSelSector02_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cSelSector02.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Same rebuild for the third group's five block combos. The "RO" combo is reset to "Block 1"
    ''' and the rest to "Block 0".
    ''' </summary>
    Private Sub cSelSector03_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cSelSector03.SelectedIndexChanged

        IniSelBlock(cSelRBlock03, GetSector(cSelSector03))
        IniSelBlock(cSelIOBlock, GetSector(cSelSector03))
        IniSelBlock(cSelIDBlock, GetSector(cSelSector03))
        IniSelBlock(cSelROBlock, GetSector(cSelSector03))
        IniSelBlock(cSelRDBlock, GetSector(cSelSector03))

        cSelRBlock03.Text = "Block 0"
        cSelIOBlock.Text = "Block 0"
        cSelIDBlock.Text = "Block 0"
        cSelROBlock.Text = "Block 1"
        cSelRDBlock.Text = "Block 0"
    End Sub
    ''' <summary>
    ''' Stops the loops and balance operations by clearing their flags and fields. It then closes
    ''' the port recorded in m_iPortType and also closes every driver, whichever one is open.
    ''' </summary>
    Private Sub frmDemoKRD_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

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

        'Close All port
        ExeClose()
        ' These close calls run whatever ExeClose did, so a BioNET or BioKSP link left open
        ' outside m_iPortType is still released.
        BioNET.ClosePort()
        BioKSP.ClosePort()
        BioKSP.CloseServerTCP()
        m_oSerialCom.Disconnect()

    End Sub
    ''' <summary>
    ''' Final cleanup after closing. The timer is stopped before being released so its events stop
    ''' firing.
    ''' </summary>
    Private Sub frmDemoKRD_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        'Disable My Timer
        If m_oTimer.Enabled = True Then m_oTimer.Enabled = False
        m_oTimer = Nothing

        cmdStop.PerformClick()

        ' If FormClosing already closed the link, m_iPortType is 0 here and ExeClose reports
        ' "ClosePort:" with code 1.
        ExeClose()

        'Free objects
        BioKSP = Nothing
        BioNET = Nothing
        m_oSerialCom = Nothing
        m_oToolTip = Nothing

    End Sub
    Private Sub chkBioMax2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkBioMax2.CheckedChanged

        ExeCheckedChanged()

    End Sub
    ''' <summary>
    ''' Rebuilds both tab controls from scratch for the mode chosen by chkBioMax2. Clearing first
    ''' avoids duplicate pages, and the order of Add sets the tab order. BioMax2 mode adds the UDP,
    ''' KSP, server and Biomax pages; the other mode keeps only the COM/TCP and general/auto-run
    ''' pages.
    ''' </summary>
    Private Sub ExeCheckedChanged()
        If chkBioMax2.Checked = True Then
            'BioMax2 Mode
            cTabControl1.Controls.Clear()
            cTabControl1.Controls.Add(pCOM)
            cTabControl1.Controls.Add(pTCP)
            cTabControl1.Controls.Add(pUDP)
            cTabControl1.Controls.Add(pKSP)
            cTabControl1.Controls.Add(pSVR)

            cTabControl2.Controls.Clear()
            cTabControl2.Controls.Add(pGeneral)
            cTabControl2.Controls.Add(pAutoRun)
            cTabControl2.Controls.Add(pBiomax)
        Else

            'IDKRD Mode
            cTabControl1.Controls.Clear()
            cTabControl1.Controls.Add(pCOM)
            cTabControl1.Controls.Add(pTCP)

            cTabControl2.Controls.Clear()
            cTabControl2.Controls.Add(pGeneral)
            cTabControl2.Controls.Add(pAutoRun)
        End If
        ' Button states are refreshed after the tabs change.
        EnableButtons()
    End Sub
    Private Sub cKimaldi_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cKimaldi.Click

        ShellExecute(Me.Handle.ToInt32, "Open", "http://www.kimaldi.com", 0, 0, 1)

    End Sub
    ''' <summary>
    ''' Fills cSelCOM with every port from COM1 to COM64 that opens at the current baud rate and
    ''' selects the first one. If none open, the selection is set to an empty string.
    ''' </summary>
    Private Sub cmdScanCOM_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdScanCOM.Click
        Dim iReturnValue As Byte
        Dim iPort As Byte
        Dim sFirstPortAvailable As String = ""
        Dim sSettings As String

        '----- Init COM ComboBox -----
        cSelCOM.Items.Clear()

        ' Any open link is closed first, because GEN_OpenCom only connects while m_iPortType is 0.
        ExeClose()

        For iPort = 1 To 64
            sSettings = cSelBaudRate.Text & ",n,8,1"
            iReturnValue = GEN_OpenCom(iPort, sSettings)

            If iReturnValue = 0 Then
                cSelCOM.Items.Add("COM" & iPort)
                ' A successful probe sets m_iPortType to 1, so the port must be closed again here.
                ' Otherwise every later port would return 1 without being tried. Each close also
                ' logs a "ClosePort:" status.
                ExeClose()

                If sFirstPortAvailable = "" Then sFirstPortAvailable = "COM" & iPort
            End If
        Next iPort
        'Select the first port available
        cSelCOM.Text = sFirstPortAvailable
    End Sub

    ''' <summary>
    ''' Same scan as cmdScanCOM_Click, callable without the button.
    ''' </summary>
    Sub scan_com()
        Dim iReturnValue As Byte
        Dim iPort As Byte
        Dim sFirstPortAvailable As String = ""
        Dim sSettings As String

        '----- Init COM ComboBox -----
        cSelCOM.Items.Clear()

        ExeClose()

        For iPort = 1 To 64
            sSettings = cSelBaudRate.Text & ",n,8,1"
            iReturnValue = GEN_OpenCom(iPort, sSettings)

            If iReturnValue = 0 Then
                cSelCOM.Items.Add("COM" & iPort)
                ExeClose()

                If sFirstPortAvailable = "" Then sFirstPortAvailable = "COM" & iPort
            End If
        Next iPort
        'Select the first port available
        cSelCOM.Text = sFirstPortAvailable
    End Sub

    ''' <summary>
    ''' Opens the COM port named in cSelCOM. It uses the plain serial driver when chkBioMax2 is
    ''' unchecked and BioNET when it is checked, then reports the result code.
    ''' </summary>
    Private Sub cmdOpenCOM_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOpenCOM.Click
        Dim iReturnValue As Byte
        Dim iPORT As Byte
        Dim sSettings As String

        If m_iPortType <> 0 Then Exit Sub

        If chkBioMax2.CheckState = CheckState.Unchecked Then
            ' The port number is taken from the fourth character on. For example, "COM12" gives
            ' Mid "12", Val 12, CByte 12. An empty selection gives 0.
            iPORT = CByte(Val(Mid(cSelCOM.Text, 4)))
            sSettings = LTrim(cSelBaudRate.Text & ",n,8,1")
            iReturnValue = GEN_OpenCom(iPORT, sSettings)
        Else
            iPORT = CByte(Val(Mid(cSelCOM.Text, 4)))
            sSettings = LTrim(cSelBaudRate.Text & ",n,8,1")
            iReturnValue = BIO_OpenCom(iPORT, sSettings)
        End If

        IniTipPas()
        SetStatus("OpenPortCOM:", iReturnValue)
    End Sub
    ''' <summary>
    ''' Same open sequence as cmdOpenCOM_Click, callable without the button.
    ''' </summary>
    Sub abrir_com()
        Dim iReturnValue As Byte
        Dim iPORT As Byte
        Dim sSettings As String

        If m_iPortType <> 0 Then Exit Sub

        If chkBioMax2.CheckState = CheckState.Unchecked Then
            iPORT = CByte(Val(Mid(cSelCOM.Text, 4)))
            sSettings = LTrim(cSelBaudRate.Text & ",n,8,1")
            iReturnValue = GEN_OpenCom(iPORT, sSettings)
        Else
            iPORT = CByte(Val(Mid(cSelCOM.Text, 4)))
            sSettings = LTrim(cSelBaudRate.Text & ",n,8,1")
            iReturnValue = BIO_OpenCom(iPORT, sSettings)
        End If

        IniTipPas()
        SetStatus("OpenPortCOM:", iReturnValue)
    End Sub
    ''' <summary>
    ''' Connects m_oSerialCom when no link is open and marks it as type 1. It returns the driver
    ''' code (0 means success), 1 if a link was already open, and 255 if an error is raised. For
    ''' example, port 3 at "9600,n,8,1" is sent as "3,9600,n,8,1".
    ''' </summary>
    Private Function GEN_OpenCom(ByRef iCommPort As Byte, ByRef sSettings As String) As Byte

        On Error GoTo ErrorHandler

        Dim pExit As Byte

        pExit = 1

        If m_iPortType = 0 Then
            pExit = m_oSerialCom.Connect(iCommPort & "," & sSettings)
            If pExit = 0 Then
                m_iPortType = 1

                m_bUseBioNet = False
                m_bSetUpRD = True
                m_bSetUpBM = False
            End If
        End If

        GEN_OpenCom = pExit

        Exit Function

        'Error handler
ErrorHandler:
        GEN_OpenCom = 255
        Exit Function
    End Function

    ''' <summary>
    ''' Opens a COM link through BioNET and configures it as a Biomax2 with SetUpBiomax2(0). It does
    ''' not check m_iPortType itself and has no error handler, so the callers' guard and exception
    ''' flow apply.
    ''' </summary>
    Private Function BIO_OpenCom(ByRef iCommPort As Byte, ByRef sSettings As String) As Byte
        Dim pExit As Byte

        pExit = BioNET.OpenPortCom(iCommPort, sSettings)

        If pExit = 0 Then
            BioNET.SetUpBiomax2(0)
            m_iPortType = 11

            m_bUseBioNet = True
            m_bSetUpRD = True
            m_bSetUpBM = True
        End If

        BIO_OpenCom = pExit
    End Function

    Private Sub cmdCloseCOM_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCloseCOM.Click
        ExeClose()
    End Sub
    ''' <summary>
    ''' Opens TCP through BioNET or the plain TCP client, depending on chkBioMax2, to the address in
    ''' txtTCPAddr.
    ''' </summary>
    Private Sub cmdOpenTCP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOpenTCP.Click
        Dim iReturnValue As Byte

        If m_iPortType <> 0 Then Exit Sub

        If chkBioMax2.CheckState = Windows.Forms.CheckState.Checked Then
            iReturnValue = BIO_OpenTCP(txtTCPAddr.Text)
        Else
            iReturnValue = GEN_OpenTCP(txtTCPAddr.Text)
        End If

        IniTipPas()
        SetStatus("OpenPortTCP:", iReturnValue)
    End Sub
    Private Function GEN_OpenTCP(ByRef sIPAddress As String) As Byte

        On Error GoTo ErrorHandler

        Dim pExit As Byte

        pExit = 1

        If m_iPortType = 0 Then
            ' Connects on fixed port 1001, and marks the link as type 2 only on a 0 result.
            pExit = m_oTCPclient.Connect(sIPAddress, 1001, 0)
            If pExit = 0 Then
                m_iPortType = 2

                m_bUseBioNet = False
                m_bSetUpRD = True
                m_bSetUpBM = False
            End If
        End If

        GEN_OpenTCP = pExit
        Exit Function
        'Error handler
ErrorHandler:
        GEN_OpenTCP = 255
        Exit Function
    End Function

    ''' <summary>
    ''' BioNET version of the TCP open, on the same fixed port. It sets type 12 and both setup flags
    ''' on success.
    ''' </summary>
    Private Function BIO_OpenTCP(ByRef sIPAddress As String) As Byte
        Dim pExit As Byte

        pExit = BioNET.OpenPortTCP(sIPAddress, 1001, 0)

        If pExit = 0 Then
            BioNET.SetUpBiomax2(0)
            m_iPortType = 12

            m_bUseBioNet = True
            m_bSetUpRD = True
            m_bSetUpBM = True
        End If

        BIO_OpenTCP = pExit
    End Function

    Private Sub cmdCloseTCP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCloseTCP.Click
        ExeClose()
    End Sub
    ''' <summary>
    ''' Works only in BioMax2 mode. Otherwise it does nothing, not even report a status.
    ''' </summary>
    Private Sub cmdOpenUDP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOpenUDP.Click
        Dim iReturnValue As Byte
        Dim sErrorStr As String

        If m_iPortType <> 0 Then Exit Sub

        If chkBioMax2.CheckState = Windows.Forms.CheckState.Checked Then
            ' Fixed port numbers 5500 and 5501 are passed to BioNET. On success the link becomes
            ' type 13.
            iReturnValue = BioNET.OpenPortUDP(txtUDPAddr.Text, 5500, 5501)
            If iReturnValue = 0 Then
                BioNET.SetUpBiomax2(0)
                m_iPortType = 13

                m_bUseBioNet = True
                m_bSetUpRD = True
                m_bSetUpBM = True
            End If

            IniTipPas()
            SetStatus("OpenPortUDP:", iReturnValue)
        End If
    End Sub

    Private Sub cmdCloseUDP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCloseUDP.Click
        ExeClose()
    End Sub
    ''' <summary>
    ''' Works only in BioMax2 mode. It opens BioKSP over UDP using the local port typed in
    ''' sKSPLocPort, then configures both a Biomax2 node and a generic reader node at the addresses
    ''' picked on the form.
    ''' </summary>
    Private Sub cmdOpenKSP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOpenKSP.Click
        Dim iReturnValue As Byte
        Dim iAddr As Byte
        Dim iIdPort As Byte
        Dim bOnlyOne As Boolean
        Dim sErrorStr As String

        If m_iPortType <> 0 Then Exit Sub

        If chkBioMax2.CheckState = Windows.Forms.CheckState.Checked Then

            iReturnValue = BioKSP.OpenPortUDP(txtKSPAddr.Text, Val(sKSPLocPort.Text))

            If iReturnValue = 0 Then

                'Open Reader/Biomax
                GetAddress(iAddr, iIdPort)
                ' Uses the values GetAddress leaves in iAddr and iIdPort. The same variables are
                ' then reused for the reader address below.
                BioKSP.SetUpBiomax2(iAddr, iIdPort, 0, "")

                IniTipPas()

                GetAddressReader(iAddr, iIdPort, True)
                BioKSP.SetUpGeneric(iAddr, iIdPort, 0, "")

                m_iPortType = 14

                ' m_bUseBioNet stays False, so node commands such as TestNodeLink go to BioKSP
                ' with an address.
                m_bUseBioNet = False
                m_bSetUpRD = True
                m_bSetUpBM = True
            End If

            IniTipPas()
            SetStatus("OpenPortKSP:", iReturnValue)
        End If
    End Sub
    Private Sub cmdCloseKSP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCloseKSP.Click
        ExeClose()
    End Sub
    ''' <summary>
    ''' In BioMax2 mode, starts a BioKSP TCP server on the port in sSVRLocPort. On success only the
    ''' type (15) and m_bUseBioNet change; m_bSetUpRD and m_bSetUpBM keep their previous values.
    ''' </summary>
    Private Sub cmdOpenServer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOpenSVR.Click
        Dim iReturnValue As Byte
        Dim sErrorStr As String

        If m_iPortType <> 0 Then Exit Sub

        If chkBioMax2.CheckState = Windows.Forms.CheckState.Checked Then

            iReturnValue = BioKSP.OpenServerTCP(Val(sSVRLocPort.Text))

            If iReturnValue = 0 Then
                m_iPortType = 15
                m_bUseBioNet = False
            End If

            IniTipPas()
            SetStatus("OpenServerTCP:", iReturnValue)
        End If
    End Sub
    Private Sub cmdCloseServer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCloseSVR.Click
        ExeClose()
    End Sub
    ''' <summary>
    ''' Closes the link recorded in m_iPortType through the matching driver. It resets the type to
    ''' 0, clears both setup flags and reports "ClosePort:" with 0. With no known link it reports 1,
    ''' and a raised error reports 255.
    ''' </summary>
    Public Sub ExeClose()

        On Error GoTo ErrorHandler
        Dim sName As String
        Dim iReturnValue As Byte

        Select Case m_iPortType
            Case 1
                m_oSerialCom.Disconnect()

                m_iPortType = 0

                m_bSetUpRD = False
                m_bSetUpBM = False

                sName = "ClosePort:"
                iReturnValue = 0

                SetStatus(sName, iReturnValue)
            Case 2
                m_oTCPclient.Disconnect()

                m_iPortType = 0

                m_bSetUpRD = False
                m_bSetUpBM = False

                sName = "ClosePort:"
                iReturnValue = 0

                SetStatus(sName, iReturnValue)
            Case 11
                BioNET.ClosePort()

                m_iPortType = 0

                m_bSetUpRD = False
                m_bSetUpBM = False

                sName = "ClosePort:"
                iReturnValue = 0

                SetStatus(sName, iReturnValue)
            Case 12
                BioNET.ClosePort()

                m_iPortType = 0

                m_bSetUpRD = False
                m_bSetUpBM = False

                sName = "ClosePort:"
                iReturnValue = 0

                SetStatus(sName, iReturnValue)
            Case 13
                BioNET.ClosePort()

                m_iPortType = 0

                m_bSetUpRD = False
                m_bSetUpBM = False

                sName = "ClosePort:"
                iReturnValue = 0

                SetStatus(sName, iReturnValue)
            Case 14
                BioKSP.ClosePort()

                m_iPortType = 0

                m_bSetUpRD = False
                m_bSetUpBM = False

                sName = "ClosePort:"
                iReturnValue = 0

                SetStatus(sName, iReturnValue)
            Case 15
                BioKSP.CloseServerTCP()

                m_iPortType = 0

                m_bSetUpRD = False
                m_bSetUpBM = False

                sName = "ClosePort:"
                iReturnValue = 0

                SetStatus(sName, iReturnValue)
            ' Reached when m_iPortType is 0 or unknown, for example a second close in a row.
            Case Else
                sName = "ClosePort:"
                iReturnValue = 1

                SetStatus(sName, iReturnValue)
        End Select

        Exit Sub

        'Error handler
ErrorHandler:
        sName = "ClosePort:"
        iReturnValue = 255

        SetStatus(sName, iReturnValue)
        Exit Sub
    End Sub
    ''' <summary>
    ''' Sends the frame and ignores the return code. Unlike ExeLed, it does not wait for a reply.
    ''' </summary>
    Private Sub cTestLink_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cTestLink.Click
        Dim iBuff(1) As Byte
        Dim iRetErr As Byte

        iRetErr = EnviaTrama(0, 0, iBuff) 'PAS_CMD_TEST_LINK = 0

    End Sub

    Private Sub cStartUp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cStartUp.Click
        Dim iBuff(1) As Byte
        Dim iRetErr As Byte

        iRetErr = EnviaTrama(1, 0, iBuff) 'PAS_CMD_START_UP = 1

    End Sub
    ''' <summary>
    ''' Asks the reader for its firmware version and waits up to the m_iTimeOut budget for a reply.
    ''' If none arrives, it retries once with an empty payload and logs message 240 when that also
    ''' fails. Buttons are disabled meanwhile so the wait loop cannot be re-entered.
    ''' </summary>
    Private Sub cGetFWVersion_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cGetFWVersion.Click
        Dim iBuff(1) As Byte
        Dim iRetErr As Byte

        SetEnableButtons(False)

        ' The payload starts at index 1, and index 0 is not sent. Command 2 goes out with one data
        ' byte of value 4.
        iBuff(1) = 4

        'Init Flags
        m_bAnsGetFWVer = False
        m_bFrameErr = False

        'Start Time Out
        m_iTimeOut = 20

        iRetErr = EnviaTrama(2, 1, iBuff)

        If iRetErr = 0 Then

            'Wait for event
            Do
                ' DoEvents lets the handlers that set m_bAnsGetFWVer or m_bFrameErr run. The loop
                ' only ends on one of those flags or when m_iTimeOut reaches 0.
                System.Windows.Forms.Application.DoEvents()
            Loop Until m_bAnsGetFWVer = True Or m_bFrameErr = True Or m_iTimeOut = 0

            ' The retry runs whenever no version reply came, including after a frame error.
            If m_bAnsGetFWVer = False Then 'Try Any version !!!!

                m_iTimeOut = 20

                ' Length 0 means iBuff(1) is not sent in the retry.
                iRetErr = EnviaTrama(2, 0, iBuff)

                'Wait for event
                Do
                    ' This wait does not check m_bFrameErr, so only a reply or the timeout ends
                    ' it.
                    System.Windows.Forms.Application.DoEvents()
                Loop Until m_bAnsGetFWVer = True Or m_iTimeOut = 0

                If m_bAnsGetFWVer = False Then
                    AddInfoLine("AnsGetFWVer: " & GetMis(240))
                End If

            End If

        End If

        SetEnableButtons(True)

    End Sub
    Private Sub cShutDown_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cShutDown.Click
        Dim iBuff(1) As Byte

        ' Command 5 is sent with no payload, and its result is ignored.
        EnviaTrama(5, 0, iBuff)

    End Sub
    Private Sub cLedGreen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cLedGreen.Click

        SetEnableButtons(False)

        ExeLed(0, 100)

        SetEnableButtons(True)

    End Sub
    Private Sub cLedRed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cLedRed.Click

        SetEnableButtons(False)

        ExeLed(1, 100)

        SetEnableButtons(True)

    End Sub
    Private Sub cBeeper_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cBeeper.Click
        SetEnableButtons(False)

        ExeLed(3, 100)

        SetEnableButtons(True)
    End Sub
    ''' <summary>
    ''' Sends command 60 with two data bytes, Index and Temp, in iBuff(1) and iBuff(2), then waits
    ''' like cGetFWVersion. It returns 0 when m_bAnsActLed was set and 1 on send failure, frame
    ''' error or timeout. The buttons pass Index 0, 1 or 3 with Temp 100.
    ''' </summary>
    Private Function ExeLed(ByVal Index As Byte, ByVal Temp As Byte) As Byte
        Dim iBuff(2) As Byte
        Dim iRetErr As Byte
        Dim pExit As Byte

        pExit = 0

        iBuff(1) = Index
        iBuff(2) = Temp

        'Init Flags
        m_bAnsActLed = False
        m_bFrameErr = False

        'Start Time Out
        m_iTimeOut = 20

        iRetErr = EnviaTrama(60, 2, iBuff)

        If iRetErr = 0 Then

            'Wait for event
            Do
                System.Windows.Forms.Application.DoEvents()
            Loop Until m_bAnsActLed = True Or m_bFrameErr = True Or m_iTimeOut = 0

        End If

        ' A send failure also leaves m_bAnsActLed False, so it returns 1 as well.
        If m_bAnsActLed = False Then pExit = 1

        ExeLed = pExit
    End Function
    Private Sub cConfig_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cConfig.Click
        Dim conf_sect3 As New frmKRDCfg
        conf_sect3.ShowDialog()

    End Sub

    ''' <summary>
    ''' After WriteKey runs, the key text is copied into a_6 and saved in the user settings, so it
    ''' is still there on later runs.
    ''' </summary>
    Private Sub cWriteKey_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cWriteKey.Click

        WriteKey()

        a_6.Text = eValKey.Text
        My.Settings.Key_MifareKRD = a_6.Text
        My.Settings.Save()

    End Sub

    Private Sub cWakeUp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cWakeUp.Click
        Dim iBuff(1) As Byte

        ' Command 19 is sent with no payload, and its result is ignored.
        EnviaTrama(19, 0, iBuff)

    End Sub

    Private Sub cmdClear_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles clear.Click

        listInfo.Items.Clear()

    End Sub

    ''' <summary>
    ''' Tests the node link. The BioKSP path is addressed by the form's node selection, and the
    ''' BioNET path goes to the single open link. The result code goes to the matching status area.
    ''' </summary>
    Private Sub cmdTestNodeLink_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTestLink.Click
        Dim pExit As Byte
        Dim iAddr As Byte
        Dim iIdPort As Byte
        Dim sName As String

        ' m_bUseBioNet is True only after a BioNET open (types 11 to 13). With no link, or with
        ' the KSP or server link, this takes the BioKSP path.
        If m_bUseBioNet = False Then

            GetAddress(iAddr, iIdPort)

            pExit = BioKSP.TestNodeLink(iAddr, iIdPort)

            SetTextStatusKSP(iAddr, iIdPort, "TestNodeLink: " & pExit)

        Else

            pExit = BioNET.TestNodeLink()

            SetTextStatusCOM("TestNodeLink: " & pExit)

        End If

    End Sub
    Private Sub cmdHotReset_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHotReset.Click
        Dim pExit As Byte
        Dim iAddr As Byte
        Dim iIdPort As Byte
        Dim sName As String

        If m_bUseBioNet = False Then

            GetAddress(iAddr, iIdPort)

            pExit = BioKSP.HotReset(iAddr, iIdPort)

            SetTextStatusKSP(iAddr, iIdPort, "HotReset: " & pExit)

        Else

            pExit = BioNET.HotReset()

            SetTextStatusCOM("HotReset: " & pExit)

        End If

    End Sub

    ''' <summary>
    ''' Requests the firmware version through BioKSP or BioNET, chosen as in cmdTestNodeLink_Click.
    ''' chkCompletVersion picks the GetFirmwareVersion3 call over the plain one.
    ''' </summary>
    Private Sub cmdGetFrwVersion_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdGetFrwVersion.Click
        Dim pExit As Byte
        Dim iAddr As Byte
        Dim iIdPort As Byte
        Dim sName As String

        If m_bUseBioNet = False Then

            GetAddress(iAddr, iIdPort)

            If chkCompletVersion.CheckState <> CheckState.Checked Then
                pExit = BioKSP.GetFirmwareVersion(iAddr, iIdPort)

                SetTextStatusKSP(iAddr, iIdPort, "GetFirmwareVersion: " & pExit)
            Else
                pExit = BioKSP.GetFirmwareVersion3(iAddr, iIdPort)

                SetTextStatusKSP(iAddr, iIdPort, "GetFirmwareVersion3: " & pExit)
            End If

        Else

            If chkCompletVersion.CheckState <> CheckState.Checked Then
                pExit = BioNET.GetFirmwareVersion()

                SetTextStatusCOM("GetFirmwareVersion: " & pExit)
            Else
                pExit = BioNET.GetFirmwareVersion3()

                SetTextStatusCOM("GetFirmwareVersion3: " & pExit)
            End If
        End If

    End Sub

End Class
