' Partial form class holding a calendar window's controls and working fields, with a MySQL
' connection exposed as a public field. The constructor builds the controls through
' InitializeComponent, and Dispose releases the designer component container before handing off to
' the base Form. The remaining fields hold string formats, sample control references and row, page
' and header values.
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Calendario_Laboral
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Public so a caller can assign the connection; Dispose below never closes or disposes it.
    ''' </summary>
    Public dbCon As MySql.Data.MySqlClient.MySqlConnection

    ''' <summary>
    ''' InitializeComponent must run before any declared control is touched, since until then those
    ''' fields are Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Form still disposes even if releasing the component
        ' container throws.
        Try
            ' When disposing is False the call comes from finalization, so managed components are
            ' left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers attach to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents Button37 As System.Windows.Forms.Button
    Friend WithEvents desc_op_p As System.Windows.Forms.Label
    Friend WithEvents op_p As System.Windows.Forms.Panel
    Friend WithEvents Button38 As System.Windows.Forms.Button
    Friend WithEvents desc_op_q As System.Windows.Forms.Label
    Friend WithEvents op_q As System.Windows.Forms.Panel
    Friend WithEvents Button39 As System.Windows.Forms.Button
    Friend WithEvents desc_op_r As System.Windows.Forms.Label
    Friend WithEvents op_r As System.Windows.Forms.Panel
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents aaa As System.Windows.Forms.Label
    Friend WithEvents dd As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label

    ''' <summary>
    ''' These format and control references start as Nothing and must be assigned before use.
    ''' </summary>
    Dim oStringFormat As StringFormat
    Dim oStringFormatComboBox As StringFormat
    Dim oButton As Button
    Dim oCheckbox As CheckBox
    Dim oComboBox As ComboBox


    ''' <summary>
    ''' Int16 caps these counters and positions at 32767.
    ''' </summary>
    Dim nTotalWidth As Int16
    Dim nRowPos As Int16
    Dim NewPage As Boolean

    Dim nPageNo As Int16
    ''' <summary>
    ''' Starts with a fixed default text until some code replaces it.
    ''' </summary>
    Dim Header As String = "Header Test"

    Dim sUserName As String = "Jordan"
End Class
