' One test per KSearch job, through frmKSearch's own buttons and the KNet stand-in (stubs/KNet),
' against the stand-in terminal (stubs/Terminal) that each test starts and stops.
Public Class KSearchJobs
    Implements IDisposable

    Private ReadOnly m_oTerminal As Process
    Private ReadOnly f As frmKSearch

    Public Sub New()
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        m_oTerminal = Process.Start(New ProcessStartInfo("mono", "Terminal.exe --stdin") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardInput = True})
        Thread.Sleep(1000)
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext)
        f = New frmKSearch
        f.Show()
        ' As a user would: type the address, then Cancel reopens the port on it.
        f.txtAddrIP.Text = "127.0.0.1"
        f.cmdCancel.PerformClick()
    End Sub

    Private Sub WaitFor(ByVal bDone As Func(Of Boolean))
        Dim dEnd As Date = Now.AddSeconds(15)
        Do Until bDone() OrElse Now > dEnd
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    Private Sub Search()
        f.cmdBuscar.PerformClick()
        WaitFor(Function() f.txtStatus.Text = f.GetMis(96))
    End Sub

    Private Sub Read()
        f.clickedrow = "0"
        f.cmdLoadCFG.PerformClick()
    End Sub

    Private Function Cell(ByVal iCol As Integer) As String
        Return f.m_cFlexGrid1.Item(iCol, 0).Value
    End Function

    <Fact>
    Public Sub K1_SearchListsTheTerminal()
        Search()
        Assert.Equal({"SLK200", "V2.00", "11.031", "Stand-in terminal", "192.168.1.10", "00:0E:A0:00:00:01"}, Enumerable.Range(0, 6).Select(AddressOf Cell))
    End Sub

    <Fact>
    Public Sub K1_ARunningSearchCanBeCancelled()
        f.cmdBuscar.PerformClick()
        f.cmdCancel.PerformClick()
        Assert.True(f.cmdBuscar.Enabled)
    End Sub

    <Fact>
    Public Sub K2_ChangedPageAndDescriptionShowOnNextRead()
        Search()
        Read()
        Assert.Equal("192.168.1.10", f.eParIPAddr.Text)
        Assert.Equal("5501", f.eParRemUDP.Text)
        f.eParIPAddr.Text = "192.168.1.20"
        f.eParDescrip.Text = "Front door"
        f.cmdSaveCFG.PerformClick()
        Assert.Equal(f.GetMis(82), f.txtStatus.Text)
        Search()
        Read()
        Assert.Equal("192.168.1.20", f.eParIPAddr.Text)
        Assert.Equal("Front door", f.eParDescrip.Text)
    End Sub

    <Fact>
    Public Sub SearchWithTheTerminalStoppedEndsInTheTimeOutMessage()
        m_oTerminal.Kill()
        m_oTerminal.WaitForExit()
        Search()
        Assert.Equal("Search time is over: the list shows every terminal that answered.", f.txtStatus.Text)
        Assert.Equal(0, f.m_cFlexGrid1.Rows.Count - 1)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        f.Close()
        If Not m_oTerminal.HasExited Then m_oTerminal.Kill()
    End Sub
End Class
