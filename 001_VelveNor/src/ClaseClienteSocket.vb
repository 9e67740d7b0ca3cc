Imports System.Net.Sockets

''' <summary>
''' TCP client to an RFID terminal (form1.socketCliente .. socketCliente_6). The terminal takes
''' text frames: the caller wraps each message in STX (Chr(2)) ... ETX (Chr(3)), as
''' form1.enviar_mensaje does, and the characters go out one byte each (Latin-1). No caller reads
''' an answer.
''' </summary>
Public Class ClaseClienteSocket
    Public IPDelHost As String = "127.0.0.1"
    Public PuertoDelHost As Integer = 9000
    Dim cliente As TcpClient

    Public Sub Conectar()
        cliente = New TcpClient()
        cliente.Connect(IPDelHost, PuertoDelHost)
    End Sub

    ''' <summary>Sends the text, connecting first if there is no connection yet.</summary>
    Public Sub EnviarDatos(ByVal datos As String)
        If cliente Is Nothing OrElse Not cliente.Connected Then Conectar()
        Dim bytes() As Byte = System.Text.Encoding.GetEncoding(28591).GetBytes(datos)
        cliente.GetStream().Write(bytes, 0, bytes.Length)
    End Sub
End Class
