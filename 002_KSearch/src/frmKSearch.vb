' Holds the designer-side state of the frmKSearch form. It disposes the designer component
' container and declares Win32 imports for sleeping and shell-launching files. It also keeps an
' SLK instance whose events the form can handle, buffers for equipment configuration and language
' texts, text index offsets and status colours. The only logic run here is the constructor calling
' InitializeComponent.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.VBMath
Imports System.Runtime.InteropServices
Imports System
Imports System.Diagnostics


Imports KNet
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmKSearch
	Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if releasing the component
        ' container throws.
        Try
            ' Managed components are released only on explicit disposal, when disposing is True;
            ' the finalizer path skips them.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    '----------- VARIABLES TEMPORIZADOR ---------------

    Private Declare Sub Sleep Lib "kernel32" (ByVal dwMilliseconds As Integer)
    '----------- VARIABLES ---------------
    Private Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hwnd As Integer, _
                                  ByVal lpOperation As String, _
                                  ByVal lpFile As String, _
                                  ByVal lpParameters As String, _
                                  ByVal lpDirectory As String, _
                                  ByVal nShowCmd As Integer) As Integer

    ''' <summary>
    ''' WithEvents lets Handles clauses on this form receive events raised by this instance, which
    ''' is created together with the form.
    ''' </summary>
    Public WithEvents m_oSLK As New SLK
    Dim sInfoEquip As String
    Dim pCfgEquip As tCfgEquip
    Dim m_sCfgEquip As String
    Dim m_sCmdEsp As String
    Dim bLoadCnf1 As Boolean, bLoadCnf2 As Boolean
    Dim bTimeOut As Boolean
    Dim iNumEquip As Short
    Dim bAnsWriteDesc As Boolean
    Public clickedrow As String = ""
    Public clickedcolum As Integer

    '----------- VARIABLES DEL COMBO DE EQUIPOS ----------------------
    Dim m_bEnable As Boolean
    Dim m_bOpenCom As Boolean
    Dim m_iTOBuscar As Short
    Dim m_sError As String

    ''' <summary>
    ''' Sixteen slots, indexes 0 through 15.
    ''' </summary>
    Public terminalconfiguration(0 To 15) As String

    '----------- CONSTANTES COMPROBACION DE VERSION ----------------

    Private Const VER_SLK_100 As String = "100"
    Private Const VER_SLK_200 As String = "200"
    ''' <summary>
    ''' This is a field, not a constant, but field initializers run in declaration order, so it is
    ''' already 7 when the array bound below is evaluated.
    ''' </summary>
    Private MAX_IDIOMA As Short = 7
    Const MAX_NUM_MIS As Short = 800
    ''' <summary>
    ''' Seven language rows (0 to 6) by 801 text entries (0 to 800).
    ''' </summary>
    Dim m_sMisApli(0 To MAX_IDIOMA - 1, 0 To MAX_NUM_MIS) As String
    Dim m_iNumIdioma As Short
    Public terminaldescripton As String = ""

    '----------- INICIOS DE LAS MISCELANIAS LLAMADO DESDE EL MODULO--------------
    '    - 0,   - 7 ----------- Reservado para nombre equipos
    '----------- INICIOS DE LAS MISCELANIAS LLAMADO DESDE FORMULARIO -----------
    Const INI_MIS_LABEL As Short = 5
    ''' <summary>
    ''' Starting indexes for the form's texts, grouped by control kind; labels start at 5, options
    ''' at 25, and so on.
    ''' </summary>
    Const INI_MIS_OPTION As Short = 25
    Const INI_MIS_TAB As Short = 35
    Const INI_MIS_FRAME As Short = 40
    Const INI_MIS_BUTTON As Short = 50
    Const INI_MIS_FLEX As Short = 60
    Const INI_MIS_INFO As Short = 70
    Const INI_MIS_TIP_BUT As Short = 110
    Const INI_MIS_TIP_OPTION As Short = 120
    Const INI_MIS_TIP_EDIT As Short = 130

    '----------- INICIOS DE MISCELANIA TTIMER-------------------
    Const TIME_BUSCAR As Short = 50

    '----------- INICIOS DE MISCELANIA COLORES-------------------
    Public COLOR_YELLOW As Integer = &HC0FFFF
    ''' <summary>
    ''' FromOle reads BGR integers, so 255 gives red, 16711680 (&amp;HFF0000) gives blue and 32768
    ''' (&amp;H8000) gives dark green; the Color values are stored boxed as Object.
    ''' </summary>
    Public COLOR_ERR As Object = System.Drawing.ColorTranslator.FromOle(255)
    Public COLOR_DOING As Object = System.Drawing.ColorTranslator.FromOle(16711680)
    Public COLOR_OK As Object = System.Drawing.ColorTranslator.FromOle(32768)
    Private Const SW_NORMAL As Short = 1
    Public applystatus As Boolean
    '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    'Nueva versión
    Public laninterfaces(0 To 50) As String
    ''' <summary>
    ''' 51 slots each, indexes 0 through 50, matching laninterfaces.
    ''' </summary>
    Public langateways(0 To 50) As String
    Private m_oToolTip As New ToolTip

    ''' <summary>
    ''' InitializeComponent must run first so the designer controls exist before any other code
    ''' touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
