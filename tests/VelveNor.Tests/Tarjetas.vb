' V24: the KRD13M card module (Tarjetas_KRD13M) on its TCP link (KNet's TCPClient) to the stand-in
' terminal (stubs/Terminal, TCP 1001), which plays the module (ModuloKRD13M.vb) and keeps the card's
' blocks. The test puts the card on it as a person does at its console ("krd <uid>", here on its
' control port), once the form waits for a card, and presses Stop once the card is halted.
Public Class Tarjetas
    Inherits Prueba

    Private m_oTerminal As Process
    Private ReadOnly m_oLineas As New List(Of String)

    ''' <summary>A click as the user makes it: the tab pages that hold the button brought to the front first.</summary>
    Private Shared Sub Pulsar(ByVal b As Button)
        Dim c As Control = b
        Do While c IsNot Nothing
            If TypeOf c Is TabPage Then CType(c.Parent, TabControl).SelectedTab = CType(c, TabPage)
            c = c.Parent
        Loop
        b.PerformClick()
    End Sub

    ''' <summary>The lines of the stand-in's console that hold s.</summary>
    Private Function Vistas(ByVal s As String) As Integer
        SyncLock m_oLineas
            Return m_oLineas.Where(Function(x) x.Contains(s)).Count
        End SyncLock
    End Function

    ''' <summary>Iniciar; once the module has read its configuration (the form then waits for a card),
    ''' the console lines (a card put on, taken off); Stop once the module has halted a card.</summary>
    Private Sub Pasar(ByVal k As Tarjetas_KRD13M, ByVal ParamArray sLineas() As String)
        Dim iCfg As Integer = Vistas("KRD13M <- 3A"), iHalt As Integer = Vistas("KRD13M <- 12")
        Dim oMano As New Thread(Sub()
                                    Dim fin As Date = Now.AddSeconds(20)
                                    Do While Vistas("KRD13M <- 3A") = iCfg AndAlso Now < fin
                                        Thread.Sleep(50)
                                    Loop
                                    Thread.Sleep(500)
                                    For Each sLinea As String In sLineas
                                        Using u As New Net.Sockets.UdpClient
                                            Dim b() As Byte = Text.Encoding.UTF8.GetBytes(sLinea)
                                            u.Send(b, b.Length, "127.0.0.1", 5599)
                                        End Using
                                    Next
                                    Do While Vistas("KRD13M <- 12") = iHalt AndAlso Now < fin
                                        Thread.Sleep(50)
                                    Loop
                                    Thread.Sleep(500)
                                    k.BeginInvoke(New Action(Sub() k.cmdStop.PerformClick()))
                                End Sub) With {.IsBackground = True}
        oMano.Start()
        Pulsar(k.cmdStart)
        oMano.Join()
    End Sub

    ''' <summary>The stand-in terminal started, the module's window opened from the menu with its TCP
    ''' link to 127.0.0.1; hacer runs on it, then Salir; the window opened anew for each hacer given.</summary>
    Private Sub Modulo(ByVal ParamArray hacer() As Action(Of Tarjetas_KRD13M))
        Environment.CurrentDirectory = IO.Path.GetDirectoryName(GetType(Programa).Assembly.Location)
        Dim oInicio As New ProcessStartInfo("mono", "Terminal.exe --stdin") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardInput = True, .StandardOutputEncoding = Text.Encoding.UTF8}
        oInicio.EnvironmentVariables("LANG") = "C.UTF-8"
        m_oTerminal = Process.Start(oInicio)
        AddHandler m_oTerminal.OutputDataReceived, Sub(s, e)
                                                       SyncLock m_oLineas
                                                           m_oLineas.Add(e.Data & "")
                                                       End SyncLock
                                                   End Sub
        m_oTerminal.BeginOutputReadLine()
        Thread.Sleep(1500)
        Try
            For Each h As Action(Of Tarjetas_KRD13M) In hacer
                Responder(Sub() F1().ModuloTarjetasKRD13MToolStripMenuItem.PerformClick(), Sub(d)
                                                                                              Dim k = TryCast(d, Tarjetas_KRD13M)
                                                                                              If k Is Nothing Then Exit Sub
                                                                                              k.txtTCPAddr.Text = "127.0.0.1"
                                                                                              Pulsar(k.cmdOpenTCP)
                                                                                              Pulsar(k.clear)
                                                                                              h(k)
                                                                                              Pulsar(k.Salir)
                                                                                          End Sub)
            Next
        Finally
            If Not m_oTerminal.HasExited Then m_oTerminal.Kill()
        End Try
    End Sub

    ' V5 with the SDK's .NET face (Sistema_Huellas_nuevo "1"): a finger enrolled from the member's
    ' window (listusu, Button3) on the USB reader is found by the fingerprint check, laid a little apart.
    <Fact>
    Public Sub V5_HuellaDelSistemaNuevoSeReconoce()
        Dim sPlantilla As String = String.Concat(Enumerable.Repeat("2468ACE013579BDF", 51)).Substring(0, 808)
        Dim sDedo As String = IO.Path.Combine(IO.Path.GetTempPath(), "NBioBSP.finger") ' the reader (stubs/NBioBSP)
        Sql("DELETE FROM usuarios WHERE id = 7")
        Sql("INSERT INTO usuarios (id, nombre, apellidos, activo) VALUES (7, 'Eva', 'Sanz', 1)")
        VelveNor.My.MySettings.Default.Sistema_Huellas_nuevo = "1"
        Try
            IO.File.WriteAllText(sDedo, sPlantilla)
            Formularios.listusu.cod.Text = "7"
            Programa.Pulsar(Formularios.listusu.Button3)
            IO.File.WriteAllText(sDedo, "00000000" & sPlantilla.Substring(8))
            F1().ComprobacionDeHuellasToolStripMenuItem1.PerformClick()
            Assert.Equal("7", F1().textcompro.Text)
        Finally
            IO.File.Delete(sDedo)
        End Try
    End Sub

    ' A new card reads 0; Establecer 50 encodes it, read back 50; Recargar 10 writes 60 on the card and
    ' records the recharge; each read is the module's answer from the card's blocks.
    <Fact>
    Public Sub V24_SaldoEstablecidoYRecargadoEnLaTarjeta()
        Sql("DELETE FROM Recargas_KRD13M")
        Dim leidos As New List(Of String)
        Modulo(Sub(k)
                   Pulsar(k.Button8) : Pasar(k, "krd 11223344") : leidos.Add(k.s_a.Text)
                   k.txtsalval.Text = "50" : Pulsar(k.Button13) : Pasar(k, "krd 11223344")
                   Pulsar(k.Button8) : Pasar(k, "krd 11223344") : leidos.Add(k.s_a.Text)
                   k.s_r.Text = "10" : Pulsar(k.Button14) : Pasar(k, "krd 11223344")
                   Pulsar(k.Button8) : Pasar(k, "krd 11223344") : leidos.Add(k.s_a.Text)
               End Sub)
        Assert.Equal({"0", "50", "60"}, leidos)
        Assert.Equal("60", CStr(Valor("SELECT saldo_nuevo FROM Recargas_KRD13M WHERE tipo_movimiento = 'Recarga' AND saldo_anterior = '50'")))
    End Sub

    ' Recargar ticks Backup (the balance, block 5, copied to block 6); after Salir the window opens
    ' with its backup blocks back at 4 -> 5, and a Consultar there copies nothing: the balance stays.
    <Fact>
    Public Sub V38_SaldoRecargadoSigueTrasReabrirLaVentana()
        Dim leidos As New List(Of String), iCopias As Integer
        Modulo(Sub(k)
                   k.txtsalval.Text = "50" : Pulsar(k.Button13) : Pasar(k, "krd 04A1B2C3")
                   Pulsar(k.Button8) : Pasar(k, "krd 04A1B2C3")
                   iCopias = Vistas("KRD13M <- 26 02 05 06")
                   k.s_r.Text = "10" : Pulsar(k.Button14) : Pasar(k, "krd 04A1B2C3")
                   iCopias = Vistas("KRD13M <- 26 02 05 06") - iCopias
               End Sub, Sub(k)
                            Pulsar(k.Button8) : Pasar(k, "krd 04A1B2C3") : leidos.Add(k.s_a.Text)
                            Pulsar(k.Button8) : Pasar(k, "krd 04A1B2C3") : leidos.Add(k.s_a.Text)
                        End Sub)
        Assert.Equal(1, iCopias)
        Assert.Equal({"60", "60"}, leidos)
    End Sub

    ' Recargar 10 after a read, and the card presented is keyed for another installation (coded as a
    ' blank card with its key): the login fails, the card is not written and no recharge is recorded.
    <Fact>
    Public Sub V24_RecargaNoAnotadaSiLaTarjetaNoSeGraba()
        Sql("DELETE FROM Recargas_KRD13M")
        Modulo(Sub(k)
                   k.a_6.Text = "A1A2A3A4A5A6" : Pulsar(k.Button12) : Pasar(k, "krd 0A0B0C0D")
                   Pulsar(k.Button8) : Pasar(k, "krd 11223344")
                   k.s_r.Text = "10" : Pulsar(k.Button14) : Pasar(k, "krd 0A0B0C0D")
               End Sub)
        Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM Recargas_KRD13M WHERE tipo_movimiento = 'Recarga'")))
    End Sub

    ' The configuration block (Tarjeta Configuracion, Establecer) for settings whose first two bytes
    ' add past 255: built, its last byte the low byte of the sum of the settings' bytes.
    <Fact>
    Public Sub V24_BloqueDeConfiguracionConSumaAlta()
        Dim sBloque As String = ""
        Modulo(Sub(k)
                   k.c_6.Text = "0FF" : Pulsar(k.Button4) : sBloque = k.txtWriteBlock.Text
               End Sub)
        Dim iSuma As Integer = Enumerable.Range(5, 10).Sum(Function(i) Convert.ToInt32(sBloque.Substring(2 * i, 2), 16))
        Assert.Equal(32, sBloque.Length)
        Assert.Equal((iSuma Mod 256).ToString("X2"), sBloque.Substring(30))
    End Sub

    ' A card swept past the module: reported, gone when the form selects it (Select answers 0); the
    ' form logs its "no card" message (GetMis(245)) and reads nothing.
    <Fact>
    Public Sub V24_TarjetaRetiradaAntesDeLeerla()
        Dim lineas As New List(Of String), sSinTarjeta As String = Nothing
        Modulo(Sub(k)
                   Pulsar(k.Button8) : Pasar(k, "krd 11223344", "krd off")
                   lineas.AddRange(k.listInfo.Items.Cast(Of Object).Select(Function(o) CStr(o)))
                   sSinTarjeta = k.GetMis(245)
               End Sub)
        Assert.Equal(sSinTarjeta, lineas(lineas.IndexOf(">>> AnsSelect: 0x00") + 1))
        Assert.DoesNotContain(lineas, Function(x) x.StartsWith("--- ReadBlock"))
    End Sub
End Class
