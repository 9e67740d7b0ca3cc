' V24: the KRD13M card module (Tarjetas_KRD13M) on its TCP link (KNet's TCPClient) to the stand-in
' terminal (stubs/Terminal, TCP 1001). The test plays the reader behind it: it reads the frames the
' program sends (SendData lines on the terminal's console) and answers each on the control port
' ("data N <hex>"), as a KRD13M does: the command's opcode + 80h, a card's UID when one is waited for.
Public Class Tarjetas
    Inherits Prueba

    Private m_oTerminal As Process
    Private ReadOnly m_oLineas As New List(Of String)
    ' The balance on the card (block 4 of sector 1) and the frames the program wrote on it.
    Private ReadOnly m_iSaldo As Integer = 1000
    Private ReadOnly m_oEscritos As New List(Of String)

    ''' <summary>A reply frame: STX, opcode, argument count, arguments, checksum (sum mod 256), ETX, as hex.</summary>
    Private Shared Function Trama(ByVal ParamArray b() As Byte) As String
        Dim s As String = String.Join("", b.Select(Function(x) x.ToString("X2")))
        Return "02" & s & (b.Sum(Function(x) CInt(x)) Mod 256).ToString("X2") & "03"
    End Function

    ''' <summary>The terminal's console text of a frame (control bytes as <XX>) back to hex.</summary>
    Private Shared Function Bytes(ByVal s As String) As String
        Dim sb As New Text.StringBuilder, i As Integer = 0
        Do While i < s.Length
            If s(i) = "<"c AndAlso i + 3 < s.Length AndAlso s(i + 3) = ">"c Then
                sb.Append(s.Substring(i + 1, 2)) : i += 4
            Else
                sb.Append(AscW(s(i)).ToString("X2")) : i += 1
            End If
        Loop
        Return sb.ToString
    End Function

    ''' <summary>A click as the user makes it: the tab pages that hold the button brought to the front first.</summary>
    Private Shared Sub Pulsar(ByVal b As Button)
        Dim c As Control = b
        Do While c IsNot Nothing
            If TypeOf c Is TabPage Then CType(c.Parent, TabControl).SelectedTab = CType(c, TabPage)
            c = c.Parent
        Loop
        b.PerformClick()
    End Sub

    Private Sub Datos(ByVal iT As Integer, ByVal sHex As String)
        Using u As New Net.Sockets.UdpClient
            Dim b() As Byte = Text.Encoding.UTF8.GetBytes("data " & iT & " " & sHex)
            u.Send(b, b.Length, "127.0.0.1", 5599)
        End Using
    End Sub

    ''' <summary>The reader: answers every frame of terminal link iT; after a card's Halt it presses Stop on k.</summary>
    Private Sub Lector(ByVal k As Tarjetas_KRD13M, ByVal iT As Integer)
        Dim iVisto As Integer = 0
        Do
            Dim sLinea As String = Nothing
            SyncLock m_oLineas
                If iVisto < m_oLineas.Count Then sLinea = m_oLineas(iVisto) : iVisto += 1
            End SyncLock
            If sLinea Is Nothing Then Thread.Sleep(20) : Continue Do
            Dim p As Integer = sLinea.IndexOf("SendData <02>")
            If Not sLinea.StartsWith("[T" & iT & "]") OrElse p < 0 Then Continue Do
            Dim sTrama As String = Bytes(sLinea.Substring(p + 9))
            Dim iOp As Integer = Convert.ToInt32(sTrama.Substring(2, 2), 16)
            Select Case iOp
                Case &H3A : Datos(iT, Trama(&HBA, 2, 7, 0))
                    Thread.Sleep(500)
                    Datos(iT, Trama(&H90, 7, &HA4, 0, 4, &H11, &H22, &H33, &H44))  ' a card on the reader
                Case &H11 : Datos(iT, Trama(&H91, 1, 1))
                Case &H22
                    Dim b As New List(Of Byte) From {&HA2, 16}
                    b.AddRange(BitConverter.GetBytes(m_iSaldo)) : b.AddRange(BitConverter.GetBytes(Not m_iSaldo)) : b.AddRange(BitConverter.GetBytes(m_iSaldo)) : b.AddRange(New Byte() {6, &HF9, 6, &HF9})
                    Datos(iT, Trama(b.ToArray))
                Case &H23
                    SyncLock m_oEscritos
                        m_oEscritos.Add(sTrama)
                    End SyncLock
                    Datos(iT, Trama(&HA3, 1, 0))
                Case &H12
                    Datos(iT, Trama(&H92, 1, 0))
                    Thread.Sleep(300)
                    k.BeginInvoke(New Action(Sub() k.cmdStop.PerformClick()))
                Case &H21, &H26 : Datos(iT, Trama(CByte(iOp + &H80), 1, 0))
                Case Else : Datos(iT, Trama(CByte(iOp + &H80), 0))
            End Select
        Loop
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

    ' Consultar then Iniciar reads the card's balance; Recargar with 500 then Iniciar writes the new
    ' balance on the card (value, its complement, value) and records the recharge for the list.
    <Fact>
    Public Sub V24_ConsultaYRecargaDeSaldoEnElLector()
        Sql("DELETE FROM Recargas_KRD13M")
        Environment.CurrentDirectory = IO.Path.GetDirectoryName(GetType(Programa).Assembly.Location)
        ' The frames' bytes as they are printed: UTF-8 both ways.
        Dim oInicio As New ProcessStartInfo("mono", "Terminal.exe") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardInput = True, .StandardOutputEncoding = Text.Encoding.UTF8}
        oInicio.EnvironmentVariables("LANG") = "C.UTF-8"
        m_oTerminal = Process.Start(oInicio)
        AddHandler m_oTerminal.OutputDataReceived, Sub(s, e)
                                                       SyncLock m_oLineas
                                                           m_oLineas.Add(e.Data & "")
                                                       End SyncLock
                                                   End Sub
        m_oTerminal.BeginOutputReadLine()
        Thread.Sleep(1500)
        Dim sLeido As String = ""
        Try
            Responder(Sub() F1().ModuloTarjetasKRD13MToolStripMenuItem.PerformClick(), Sub(d)
                                                                                          Dim k = TryCast(d, Tarjetas_KRD13M)
                                                                                          If k Is Nothing Then Exit Sub
                                                                                          k.txtTCPAddr.Text = "127.0.0.1"
                                                                                          Pulsar(k.cmdOpenTCP)
                                                                                          Dim iT As Integer
                                                                                          Thread.Sleep(500)
                                                                                          SyncLock m_oLineas
                                                                                              iT = CInt(m_oLineas.Last(Function(x) x.EndsWith("] TCP link")).Split("]"c)(0).Substring(2))
                                                                                          End SyncLock
                                                                                          Dim oLector As New Thread(Sub() Lector(k, iT)) With {.IsBackground = True}
                                                                                          oLector.Start()
                                                                                          Pulsar(k.Button8)
                                                                                          Pulsar(k.cmdStart)
                                                                                          sLeido = k.s_a.Text
                                                                                          k.s_r.Text = "500"
                                                                                          Pulsar(k.Button14)
                                                                                          Pulsar(k.cmdStart)
                                                                                          Pulsar(k.Salir)
                                                                                      End Sub)
        Finally
            If Not m_oTerminal.HasExited Then m_oTerminal.Kill()
        End Try
        Assert.Equal("1000", sLeido)
        Assert.Contains("022311" & "05" & "DC05000023FAFFFFDC05000006F906F9", String.Join(",", m_oEscritos))
        Assert.Equal("1500", CStr(Valor("SELECT saldo_nuevo FROM Recargas_KRD13M WHERE tipo_movimiento = 'Recarga' AND saldo_anterior = '1000'")))
    End Sub
End Class
