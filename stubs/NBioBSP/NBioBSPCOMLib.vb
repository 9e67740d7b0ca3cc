' Stands in for the COM face of the NITGEN fingerprint SDK (NBioBSPCOMLib, also imported as
' Interop.NBioBSPCOMLib): the NBioBSP object and its Device, Extraction, Matching, FPData and
' NSearch parts (interfaces in the COM library, plain classes here). Written from VelveNor's calls
' and what its NSDK module needs: capture and enrol from the USB reader (Huellas.vb) as text FIRs,
' 1:1 matching, and the NSearch user base (identify, add, remove, save to and load from a file).
' A text FIR here is the template itself (808 hex digits). ErrorCode is 0 after a call that worked.
Namespace NBioBSPCOMLib
    Public Class NBioBSP
        Public ReadOnly Property Device As New IDevice
        Public ReadOnly Property Extraction As New IExtraction
        Public ReadOnly Property Matching As New IMatching
        Public ReadOnly Property FPData As New IFPData
        Public ReadOnly Property NSearch As New INSearch
    End Class

    Public Class NBioBSPClass
        Inherits NBioBSP
    End Class

    ''' <summary>The USB reader: one, always there.</summary>
    Public Class IDevice
        Public ReadOnly Property EnumCount As Integer
        Public ReadOnly Property OpenedDeviceID As Integer
        Public ReadOnly Property ErrorCode As Integer

        Public Sub Enumerate()
            _EnumCount = 1
        End Sub

        Public Sub Open(ByVal DeviceID As Integer)
            _OpenedDeviceID = DeviceID
            _ErrorCode = 0
        End Sub

        Public Sub Close(ByVal DeviceID As Integer)
            _OpenedDeviceID = 0
            _ErrorCode = 0
        End Sub

        ''' <summary>Nonzero while a finger lies on the reader; a look at an empty reader takes 20 ms, like the USB round trip.</summary>
        Public ReadOnly Property CheckFinger As Integer
            Get
                If Not HayDedo() Then Threading.Thread.Sleep(20)
                Return If(HayDedo(), 1, 0)
            End Get
        End Property
    End Class

    Public Class IExtraction
        Public ReadOnly Property TextEncodeFIR As String
        Public ReadOnly Property ErrorCode As Integer

        ''' <summary>Waits for a finger and keeps its FIR in TextEncodeFIR.</summary>
        Public Sub Capture(Optional ByVal Purpose As Integer = 1)
            _TextEncodeFIR = Capturar()
            _ErrorCode = If(_TextEncodeFIR Is Nothing, CAPTURA_AGOTADA, SIN_ERROR)
        End Sub

        Public Sub Enroll(Optional ByVal Payload As Object = Nothing, Optional ByVal StoredFIR As Object = Nothing)
            Capture()
        End Sub
    End Class

    Public Class IMatching
        Public ReadOnly Property MatchingResult As Integer
        Public ReadOnly Property ErrorCode As Integer

        ''' <summary>MatchingResult 1 when the two text FIRs are of one finger (security level 5), else 0.</summary>
        Public Sub VerifyMatch(ByVal ProcessedFIR As Object, ByVal StoredFIR As Object)
            _MatchingResult = If(Puntos(CStr(ProcessedFIR), CStr(StoredFIR)) >= 5, 1, 0)
            _ErrorCode = 0
        End Sub
    End Class

    Public Class IFPData
    End Class

    ''' <summary>The user base: text FIRs by user ID.</summary>
    Public Class INSearch
        Private m_oBase As New Dictionary(Of Integer, String)
        Public ReadOnly Property UserID As Integer
        Public ReadOnly Property ErrorCode As Integer

        Public ReadOnly Property Count As Integer
            Get
                Return m_oBase.Count
            End Get
        End Property

        Public Sub InitializeEngine()
            _ErrorCode = 0
        End Sub

        Public Sub TerminateEngine()
            m_oBase.Clear()
            _ErrorCode = 0
        End Sub

        Public Sub AddFIR(ByVal FIR As Object, ByVal UserID As Integer)
            m_oBase(UserID) = CStr(FIR)
            _ErrorCode = 0
        End Sub

        Public Sub RemoveUser(ByVal UserID As Integer)
            _ErrorCode = If(m_oBase.Remove(UserID), 0, NO_ENCONTRADO)
        End Sub

        ''' <summary>UserID of the best match at the security level (1-9), ErrorCode nonzero and UserID 0 if none.</summary>
        Public Sub IdentifyUser(ByVal FIR As Object, ByVal SecuLevel As Integer)
            _UserID = 0
            _ErrorCode = If(Identificar(m_oBase, CStr(FIR), SecuLevel, _UserID), 0, NO_ENCONTRADO)
        End Sub

        ''' <summary>One line per user: ID, tab, text FIR.</summary>
        Public Sub SaveDBToFile(ByVal FileName As String)
            IO.File.WriteAllLines(FileName, m_oBase.Select(Function(p) p.Key & vbTab & p.Value))
            _ErrorCode = 0
        End Sub

        Public Sub LoadDBFromFile(ByVal FileName As String)
            _ErrorCode = NO_ENCONTRADO
            ' The file is opened, not looked up with File.Exists: under Mono the program's backslash
            ' paths (c:\infoBSPR2\bshubc.fdb) reach a file when it is opened, File.Exists says False.
            Dim sLineas() As String
            Try
                sLineas = IO.File.ReadAllLines(FileName)
            Catch ex As IO.IOException
                Return
            End Try
            m_oBase.Clear()
            For Each sLinea As String In sLineas
                Dim s() As String = sLinea.Split(vbTab)
                If s.Length = 2 Then m_oBase(CInt(s(0))) = s(1)
            Next
            _ErrorCode = 0
        End Sub
    End Class
End Namespace

Namespace Interop.NBioBSPCOMLib
    ''' <summary>The files also import the library under this name (Interop.NBioBSPCOMLib.NBioBSPCOM); nothing is used from it.</summary>
    Public Class NBioBSPCOM
    End Class
End Namespace
