' Windows Forms window that holds a MySQL connection, byte buffers for card and configuration
' data, a table of strings per language and the firmware version text. The constructor only builds
' the designer controls, and Dispose releases the designer components before the base form.
Imports VelveNor.Procesos
Imports KRDxUSBEngineSample
Imports System
Imports MySql.Data.MySqlClient

Partial Public Class Tarjetas_KRD13M
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Created unopened with the form. Dispose below never closes it.
    ''' </summary>
    Public dbCon_ext As New MySqlConnection()
#Region "Variables "
    ' Variables Tab Read Write 
    Dim aREG As String = ""
    Dim SREG As String = ""
    Dim MREG As String = ""

    ' Variables Param Tab
    Dim arrATQA(2) As Byte
    ''' <summary>
    ''' Visual Basic bounds are inclusive upper limits, so arrUID(11) holds 12 bytes.
    ''' </summary>
    Dim arrUID(11) As Byte
    Dim arrBlock(64) As Byte
    Dim arrCFG(7) As Byte
    Dim arrCFGSec0(6) As Byte
    Dim arrCFGSec1(5) As Byte
    Dim arrCFGSec2(17) As Byte
    Dim arrCFGSec3(17) As Byte
    Dim arrCFGSec4(17) As Byte
    Dim arrCFGSec5(17) As Byte
    Dim arrCFGSec6(17) As Byte

    ' Variables Others Tab
    Dim MAX_IDIOMA As Short = 7
    ''' <summary>
    ''' With MAX_IDIOMA at 7 this gives rows 0 to 6 and columns 0 to 800, so 7 by 801 strings.
    ''' </summary>
    Dim m_sMisApli(MAX_IDIOMA - 1, 800) As String

    ' Variable with version of the firmware
    Public m_sFWVersion As String = ""
    ''' <summary>
    ''' Read once when the form is built, so later changes to the current directory are not seen.
    ''' </summary>
    Public AppPath As String = System.IO.Directory.GetCurrentDirectory

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form is disposed even if components.Dispose throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
