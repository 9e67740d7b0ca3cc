' Part of the stand-in for the NITGEN fingerprint SDK (NBioAPI.vb, NBioBSPCOMLib.vb): the USB
' reader and the template comparison they share.
' The reader: a finger lies on it while the file NBioBSP.finger in the temp folder exists; the file
' holds the finger's template (808 hex digits, as the stand-in terminal's "usb" command writes
' it). A capture reads the file and removes it (the finger is lifted).
' A template (a FIR, in its text form) is compared byte by byte with another: the score is the
' share of equal bytes in tenths, and security level n asks for a score of at least n.
Friend Module Huellas
    Public Const SIN_ERROR As UInteger = 0, CAPTURA_AGOTADA As UInteger = &H204, NO_ENCONTRADO As UInteger = &H1003
    Public Fichero As String = IO.Path.Combine(IO.Path.GetTempPath(), "NBioBSP.finger")
    ''' <summary>How long a capture waits for a finger, in ms.</summary>
    Public Espera As Integer = 10000

    Public Function HayDedo() As Boolean
        Return IO.File.Exists(Fichero)
    End Function

    ''' <summary>The template of the finger on the reader, or Nothing if none came in time.</summary>
    Public Function Capturar() As String
        Dim dFin As Date = Now.AddMilliseconds(Espera)
        Do Until HayDedo() OrElse Now > dFin
            Threading.Thread.Sleep(100)
        Loop
        If Not HayDedo() Then Return Nothing
        Dim sPlantilla As String = IO.File.ReadAllText(Fichero).Trim
        IO.File.Delete(Fichero)
        Return sPlantilla
    End Function

    Public Function Puntos(ByVal sA As String, ByVal sB As String) As Integer
        If sA = "" OrElse sB = "" Then Return 0
        Dim iIguales As Integer = 0, iBytes As Integer = Math.Max(sA.Length, sB.Length) \ 2
        For k As Integer = 0 To Math.Min(sA.Length, sB.Length) \ 2 - 1
            If String.Compare(sA, k * 2, sB, k * 2, 2, True) = 0 Then iIguales += 1
        Next
        Return iIguales * 10 \ iBytes
    End Function

    ''' <summary>Finds the key (oId) of the best template that reaches the security level; False if none does.</summary>
    Public Function Identificar(Of T)(ByVal oBase As IEnumerable(Of KeyValuePair(Of T, String)), ByVal sPlantilla As String, ByVal iNivel As Integer, ByRef oId As T) As Boolean
        Dim iMejor As Integer = -1
        For Each oPar As KeyValuePair(Of T, String) In oBase
            Dim iPuntos As Integer = Puntos(oPar.Value, sPlantilla)
            If iPuntos >= iNivel AndAlso iPuntos > iMejor Then iMejor = iPuntos : oId = oPar.Key
        Next
        Return iMejor >= 0
    End Function
End Module
