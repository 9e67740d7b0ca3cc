' Stands in for DirectX 7 for Visual Basic (DxVBLib), of which VelveNor uses only the screen mode:
' DirectX7.DirectDrawCreate and DirectDraw7.SetDisplayMode. The screen is left as it is; the mode
' asked for is kept in the DirectDraw7 object.
Namespace DxVBLib
    Public Enum CONST_DDSDMFLAGS
        DDSDM_DEFAULT = 0
        DDSDM_STANDARDVGAMODE = 1
    End Enum

    Public Class DirectX7
        Public Function DirectDrawCreate(ByVal guid As String) As DirectDraw7
            Return New DirectDraw7
        End Function
    End Class

    Public Class DirectDraw7
        Private m_iAncho, m_iAlto, m_iBits, m_iFrecuencia As Integer, m_eOpciones As CONST_DDSDMFLAGS

        Public Sub SetDisplayMode(ByVal w As Integer, ByVal h As Integer, ByVal bpp As Integer, ByVal ref As Integer, ByVal mode As CONST_DDSDMFLAGS)
            m_iAncho = w : m_iAlto = h : m_iBits = bpp : m_iFrecuencia = ref : m_eOpciones = mode
        End Sub
    End Class
End Namespace

Namespace Interop.DxVBLib
    ''' <summary>The files also import the library under this name (Interop.DxVBLib.StimulRSCOMLib); nothing is used from it.</summary>
    Public Class StimulRSCOMLib
    End Class
End Namespace
