' Designer-side partial declaration of a Windows Forms form that holds menu, text box and button
' controls, plus Win32 style constants and user32 imports for reading and changing a window's
' style and refreshing its frame.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class dise_tarj2
    Inherits System.Windows.Forms.Form

    'Componentes principales
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events through Handles clauses.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem49 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator38 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem50 As ToolStripMenuItem
    Friend WithEvents ToolStripTextBox23 As ToolStripTextBox
    Friend WithEvents ToolStripMenuItem51 As ToolStripMenuItem
    Friend WithEvents ToolStripTextBox24 As ToolStripTextBox
    Friend WithEvents ToolStripMenuItem52 As ToolStripMenuItem
    Friend WithEvents Button3 As Button
    Friend WithEvents Button4 As Button

    Private DX As Integer
    Private DY As Integer
    ''' <summary>
    ''' Index that GetWindowLong and SetWindowLong use to select the window style value;
    ''' WS_THICKFRAME (0x40000) is the sizing-border bit in that style.
    ''' </summary>
    Private Const GWL_STYLE As Integer = -16
    Private Const WS_THICKFRAME As Integer = 262144
    ''' <summary>
    ''' These are SetWindowPos flags. OR-ing all four gives 32+2+1+4 = 39, which keeps position,
    ''' size and Z order and only redraws the frame.
    ''' </summary>
    Private Const SWP_DRAWFRAME As Integer = 32
    Private Const SWP_NOMOVE As Integer = 2
    Private Const SWP_NOSIZE As Integer = 1
    Private Const SWP_NOZORDER As Integer = 4
    Private n_campos As Integer

    ''' <summary>
    ''' Bound to the ANSI entry point, with the window handle passed as Integer.
    ''' </summary>
    Private Declare Function GetWindowLong Lib "user32" Alias "GetWindowLongA" (ByVal hwnd As Integer, ByVal nIndex As Integer) As Integer
    Private Declare Function SetWindowLong Lib "user32" Alias "SetWindowLongA" (ByVal hwnd As Integer, ByVal nIndex As Integer, ByVal dwNewLong As Integer) As Integer
    Private Declare Function SetWindowPos Lib "user32" (ByVal hwnd As Integer, ByVal hWndInsertAfter As Integer, ByVal X As Integer, ByVal Y As Integer, ByVal cX As Integer, ByVal cY As Integer, ByVal wFlags As Integer) As Integer
End Class
