' Stands in for the .NET face of the NITGEN fingerprint SDK (NITGEN.SDK.NBioBSP.NBioAPI): the USB
' reader (capture, enrol) and the index search (templates kept in memory, identified against a
' captured one). Written from VelveNor's calls only; the reader and the comparison are in Huellas.vb.
' Results are 0 when done, else an error code.
Namespace NITGEN.SDK.NBioBSP
    Public Class NBioAPI
        Public Class Type
            ''' <summary>A captured or enrolled fingerprint (FIR).</summary>
            Public Class HFIR
                Friend Plantilla As String
            End Class

            Public Class DEVICE_ID
                Public Const AUTO As Short = &HFF
            End Class
        End Class

        Public Function OpenDevice(ByVal nDeviceID As Short) As UInt32
            Return SIN_ERROR
        End Function

        Public Function CloseDevice(ByVal nDeviceID As Short) As UInt32
            Return SIN_ERROR
        End Function

        ''' <summary>Waits for a finger on the reader and returns its FIR.</summary>
        Public Function Capture(ByRef hCapturedFIR As Type.HFIR) As UInt32
            Dim sPlantilla As String = Capturar()
            If sPlantilla Is Nothing Then Return CAPTURA_AGOTADA
            hCapturedFIR = New Type.HFIR With {.Plantilla = sPlantilla}
            Return SIN_ERROR
        End Function

        Public Function Enroll(ByRef hEnrolledFIR As Type.HFIR, ByVal oPayload As Object) As UInt32
            Return Capture(hEnrolledFIR)
        End Function

        Public Class IndexSearch
            Public Structure FP_INFO
                Public ID As UInt32
                Public FingerID As Byte
                Public SampleNumber As Byte
            End Structure

            Public Structure CALLBACK_PARAM_0
                Public FpInfo As FP_INFO
            End Structure

            ''' <summary>Called by IdentifyData for each template it compares.</summary>
            Public Delegate Function INDEXSEARCH_CALLBACK(ByRef CallBackParam As CALLBACK_PARAM_0, ByVal UserCallBackParam As IntPtr) As UInt32

            Public Class CALLBACK_INFO_0
                Public CallBackFunction As INDEXSEARCH_CALLBACK
                Public UserCallBackParam As IntPtr
            End Class

            Private m_oBase As New Dictionary(Of UInt32, String)

            Public Sub New(ByVal oNBioAPI As NBioAPI)
            End Sub

            Public Function AddFIR(ByVal hFIR As Type.HFIR, ByVal nUserID As UInt32, ByRef fpInfo() As FP_INFO) As UInt32
                If hFIR Is Nothing Then Return NO_ENCONTRADO
                m_oBase(nUserID) = hFIR.Plantilla
                fpInfo = {New FP_INFO With {.ID = nUserID}}
                Return SIN_ERROR
            End Function

            Public Function GetDataCount(ByRef nDataCount As UInt32) As UInt32
                nDataCount = m_oBase.Count
                Return SIN_ERROR
            End Function

            ''' <summary>Finds the user whose template best matches hFIR at the security level (1-9).</summary>
            Public Function IdentifyData(ByVal hFIR As Type.HFIR, ByVal nSecuLevel As Integer, ByRef fpInfo As FP_INFO, ByVal oCallBack As CALLBACK_INFO_0) As UInt32
                If oCallBack IsNot Nothing AndAlso oCallBack.CallBackFunction IsNot Nothing Then
                    For Each nID As UInt32 In m_oBase.Keys.ToArray
                        oCallBack.CallBackFunction(New CALLBACK_PARAM_0 With {.FpInfo = New FP_INFO With {.ID = nID}}, oCallBack.UserCallBackParam)
                    Next
                End If
                Dim nUsuario As UInt32
                If hFIR Is Nothing OrElse Not Identificar(m_oBase, hFIR.Plantilla, nSecuLevel, nUsuario) Then Return NO_ENCONTRADO
                fpInfo = New FP_INFO With {.ID = nUsuario}
                Return SIN_ERROR
            End Function
        End Class
    End Class
End Namespace
