' Shows a colored countdown notice window, then blocks the caller until that window sets its fin
' flag, pumping messages so the interface keeps responding meanwhile.
Imports System.Data.OleDb
Imports NBioBSPCOMLib
Imports System.IO.Ports
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports KnetResponse
Imports NITGEN.SDK.NBioBSP
Imports DxVBLib
Imports System.Management
Imports System.Security.Cryptography
Imports System.Windows.Forms

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    Dim n As Integer
    Public Sub Msg_temp(ByVal segundos As Integer, ByVal texto As String, Optional ByVal TEXTO_DESC As String = "", Optional ByVal tipo_aviso As Integer = 3)

        ' fin is reset first so the wait loop below does not exit at once because of a previous
        ' notice.
        msgbox_temp.fin = False
        msgbox_temp.n = segundos
        msgbox_temp.Label1.Text = texto

        ' A tipo_aviso other than 1, 2 or 3 matches no case and leaves the panel's earlier color.
        Select Case tipo_aviso
            Case 1
                msgbox_temp.Panel2.BackColor = Color.Green
            Case 2
                msgbox_temp.Panel2.BackColor = Color.Orange
            Case 3
                msgbox_temp.Panel2.BackColor = Color.Red

        End Select


        msgbox_temp.Label2.Text = "Esta ventana de cerrará automáticamente en " & CStr(segundos) & " segundos."
        msgbox_temp.Label3.Text = TEXTO_DESC
        msgbox_temp.Timer1.Enabled = True
        Try
            msgbox_temp.Show()
        Catch

        End Try
        Try
            msgbox_temp.TopMost = True
        Catch

        End Try


        ' Msg_temp returns only after fin becomes True.
        While msgbox_temp.fin = False
            System.Windows.Forms.Application.DoEvents()
        End While
        msgbox_temp.TopMost = False

    End Sub

End Class
