' Stand-in for the network access terminals that KSearch and VelveNor drive through KNet.
' One program plays every role of the device, each on its own thread, on 127.0.0.1 only.
' Usage: mono Terminal.exe [address] [--stdin]   (the address defaults to 127.0.0.1; with --stdin it
' ends when its standard input closes, as the tests start it: so it goes when the process that started it does)
Module Program
    ''' <summary>The address every role listens on.</summary>
    Public Address As String = "127.0.0.1"
    ''' <summary>--stdin: the end of the console's input ends the terminal.</summary>
    Public QuitAtEndOfInput As Boolean

    ''' <summary>The roles the device plays. To add one, write its module with a Run sub and list it here.</summary>
    Public Roles As Action() = {AddressOf SearchDevice.Run, AddressOf AccessTerminal.Run, AddressOf SyrisTerminal.Run, AddressOf ModuloKRD13M.Run}

    Sub Main(ByVal args() As String)
        QuitAtEndOfInput = Array.IndexOf(args, "--stdin") >= 0
        If args.Length > 0 AndAlso args(0) <> "--stdin" Then Address = args(0)
        Dim oThreads As New List(Of Thread)
        For Each oRole As Action In Roles
            oThreads.Add(New Thread(Sub() oRole()))
            oThreads(oThreads.Count - 1).Start()
        Next
        Console.WriteLine("Terminal stand-in on " & Address & " (Ctrl+C ends it)")
        For Each oThread As Thread In oThreads
            oThread.Join()
        Next
    End Sub
End Module
