Partial Public Class Tarjetas_KRD13M

    ' Banderas de respuesta del lector KRD13M (las pone el tratamiento de tramas, las esperan los bucles)
    Private m_bAnsActLed As Boolean
    Private m_bAnsGetATQA As Boolean
    Private m_bAnsGetFWVer As Boolean
    Private m_bAnsGetUID As Boolean
    Private m_bAnsLogin As Boolean
    Private m_iAnsLoginArg As Byte
    Private m_bAnsRead As Boolean
    Private m_iAnsReadArg As Byte
    Private m_bAnsSelect As Boolean
    Private m_iAnsSelectArg As Byte
    Private m_bAnsStartUp As Boolean
    Private m_bAnsTestLink As Boolean
    Private m_bAnsWriteKey As Boolean
    Private m_iAnsWriteKeyArg As Byte
    Private m_bFrameErr As Boolean
    Public m_bUseBioNet As Boolean
    Private m_iDataLen As Integer
    Private m_iGetCfgPar As Integer
    Private m_iGetCfgVal As Integer
    Private m_iSetCfgPar As Integer
    Private m_iGetConfigParam As Integer
    Private m_iGetConfigVal As Integer
    Private m_iGetConfigNetParam As Integer
    Private m_sGetConfigNetVal As String
    Private m_iSetConfig As Integer
    Private m_iSetConfigNet As Integer
    Private m_iTipHard As Integer
    Private m_iInitialDir As String
    Public m_oToolTip As ToolTip
    Private byCL As Byte

    ' Destino de la tarjeta leida (alta de usuario, listado de usuarios, recarga de saldo)
    Public alta_usu As Boolean
    Public list_usu As Boolean
    Public con_Saldo As Boolean
    Public tarj As String

    Private regi As String
    Private regipru As String
    Private regipru2 As String

    ' Abre el documento o la direccion con el programa asociado (en lugar de la llamada de Windows).
    Private Function ShellExecute(ByVal hwnd As Integer, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As Object, ByVal lpDirectory As Object, ByVal nShowCmd As Integer) As Integer
        Try
            Process.Start(lpFile)
            Return 33
        Catch
            Return 0
        End Try
    End Function

End Class
