' Declares part of a Windows Forms class: the controls it binds with WithEvents, the KNet serial,
' TCP and biometric reader objects whose events it can handle, and two helpers that copy
' registration and trial values from application settings into class fields. Option Strict Off
' lets the assignments here rely on implicit conversions.
Option Strict Off
Option Explicit On

Imports System.Management
Imports MySql.Data.MySqlClient
Imports System.IO.Ports
Imports KNet
Imports NBioBSPCOMLib
Imports NITGEN.SDK.NBioBSP

Partial Public Class Tarjetas_KRD13M
    Inherits System.Windows.Forms.Form

    Friend WithEvents cInfoDLL As System.Windows.Forms.Label
    Public WithEvents listInfo As System.Windows.Forms.ListBox
    Public WithEvents cVersion As System.Windows.Forms.Label
    Public WithEvents Picture4 As System.Windows.Forms.PictureBox
    Public WithEvents cKimaldi As System.Windows.Forms.Label
    Public WithEvents Picture3 As System.Windows.Forms.Panel
    Public WithEvents cBravero As System.Windows.Forms.Label
    Public WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Public WithEvents TextBox1 As System.Windows.Forms.TextBox
    Public WithEvents s2 As System.Windows.Forms.TextBox
    Public WithEvents s1 As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents txtsalval As System.Windows.Forms.TextBox
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents id_tarj As System.Windows.Forms.Label
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents n_s As System.Windows.Forms.Label
    Friend WithEvents s_a As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Public WithEvents s_r As System.Windows.Forms.TextBox
    Friend WithEvents Label59 As System.Windows.Forms.Label

    ''' <summary>
    ''' The serial and TCP connection objects are declared WithEvents, so methods with matching
    ''' Handles clauses receive their events once an instance is assigned, and assigning Nothing
    ''' detaches them.
    ''' </summary>
    Private WithEvents m_oSerialCom As KNet.SerialCom
    Private WithEvents m_oTCPclient As KNet.TCPClient
    Public WithEvents BioKSP As KNet.BioKSP
    Public WithEvents BioNET As KNet.BioNet
    ''' <summary>
    ''' Unlike the Windows Forms timers above, a System.Timers.Timer raises Elapsed on a thread pool
    ''' thread unless its SynchronizingObject is set.
    ''' </summary>
    Private WithEvents m_oTimer As System.Timers.Timer

#Region "READERS"
    ''' <summary>
    ''' Copies the saved registration setting into regi on each call, so a later change to
    ''' My.Settings reaches regi only after another call.
    ''' </summary>
    Private Sub comprobar_registro()
        regi = My.Settings.registrado
    End Sub
    Private Sub comprobar_prueba()
        regipru = My.Settings.prueba
        ' Only f_prueba is guarded: if reading it throws, the exception is discarded and regipru2
        ' keeps its previous value, while a failure reading prueba above still propagates to the
        ' caller.
        Try
            regipru2 = My.Settings.f_prueba
        Catch
        End Try
    End Sub


#End Region

End Class
