Imports System.Net.NetworkInformation
''' <summary>
''' Reachability of a terminal: test pings its address (1 s timeout).
''' </summary>
Module reconexion
    Public Function test(ByVal ip As String) As Boolean
        Try
            Return New Ping().Send(ip, 1000).Status = IPStatus.Success
        Catch ex As Exception
            Return False
        End Try
    End Function
End Module
