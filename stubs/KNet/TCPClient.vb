' Stands in for KNet's TCPClient class: a TCP link to a card reader behind a network adapter.
' Written from Tarjetas_KRD13M's calls only. It connects to the address the program gives (the
' stand-in terminal, stubs/Terminal, listens on TCP port 1001); data goes as the text message
' "SendData<tab>data" and comes back as "DataReceived<tab>data" (see BioNet.vb), raised as
' DataReceived on the thread that created or connected the object. A lost link raises TCPClose,
' a failed read TCPError.
Public Class TCPClient
    Public Event DataReceived(ByVal sData As String)
    Public Event TCPClose()
    Public Event TCPError(ByVal Number As Integer, ByVal Description As String)

    Private m_oEnlace As New Enlace(AddressOf Recibir, AddressOf Cerrado)
    ' The program's data holds one byte a character in the ANSI code page, as it makes and reads it
    ' (Chr, Asc); on the link each byte is the character of the same code, as the terminal sends it.
    Private Shared ReadOnly m_oAnsi As Text.Encoding = Text.Encoding.GetEncoding(Globalization.CultureInfo.CurrentCulture.TextInfo.ANSICodePage)
    Private Shared ReadOnly m_oByte As Text.Encoding = Text.Encoding.GetEncoding(28591)

    Public ReadOnly Property GetVersion As String
        Get
            Return "VER" & GetType(TCPClient).Assembly.GetName().Version.ToString(3)
        End Get
    End Property

    Public Function Connect(ByVal sIP As String, ByVal iPort As Integer, ByVal iOpt As Integer) As Byte
        Return m_oEnlace.AbrirTCP(sIP, iPort, "TCPClient")
    End Function

    Public Function Disconnect() As Byte
        m_oEnlace.Cerrar()
        Return 0
    End Function

    Public Function SendData(ByVal sData As String) As Byte
        Return m_oEnlace.Enviar("SendData", m_oByte.GetString(m_oAnsi.GetBytes(sData)))
    End Function

    Private Sub Cerrado(ByVal iNumero As Integer, ByVal sDescripcion As String)
        If iNumero = 0 Then RaiseEvent TCPClose() Else RaiseEvent TCPError(iNumero, sDescripcion)
    End Sub

    Private Sub Recibir(ByVal s() As String)
        If s(0) = "DataReceived" Then RaiseEvent DataReceived(m_oAnsi.GetString(m_oByte.GetBytes(s(1))))
    End Sub
End Class
