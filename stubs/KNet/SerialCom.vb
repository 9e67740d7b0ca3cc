' Stands in for KNet's SerialCom class: a plain serial line to a card reader (raw bytes both ways).
' Written from Tarjetas_KRD13M's calls only. It opens the machine's serial port COM<port>; where
' there is none, Connect returns nonzero. What the line receives comes as DataReceived on the
' thread that created or opened the object.
Public Class SerialCom
    Public Event DataReceived(ByVal sData As String)

    Private m_oEnlace As New Enlace(AddressOf Recibir, Sub(i, s) Return)

    Public ReadOnly Property GetVersion As String
        Get
            Return "VER" & GetType(SerialCom).Assembly.GetName().Version.ToString(3)
        End Get
    End Property

    ''' <summary>sPortSettings: "port,baud,parity,bits,stop", e.g. "3,9600,n,8,1". 0 = open.</summary>
    Public Function Connect(ByVal sPortSettings As String) As Byte
        Return m_oEnlace.AbrirSerie(sPortSettings, "")
    End Function

    Public Function Disconnect() As Byte
        m_oEnlace.Cerrar()
        Return 0
    End Function

    Public Function SendData(ByVal sData As String) As Byte
        If Not m_oEnlace.Abierto Then Return 1
        Return m_oEnlace.EnviarCrudo(sData)
    End Function

    Private Sub Recibir(ByVal s() As String)
        If s(0) = "DataReceived" Then RaiseEvent DataReceived(s(1))
    End Sub
End Class
