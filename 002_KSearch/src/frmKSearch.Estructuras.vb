' Partial form code that declares three records (device configuration, discovered-device details,
' network adapter details) and a callback delegate type that takes one discovered-device record.
' The handler here runs when a network card is chosen. It fills the parameter fields from the grid
' row in clickedrow and the matching gateway in langateways, then moves the form on to autoconfig.
Partial Public Class frmKSearch
    Inherits System.Windows.Forms.Form

    Private Structure tCfgEquip
        Public iNumVerSLK As Integer
        Public sIPConfig As String
        Public sNetMask As String
        Public sServer As String
        Public sGateway As String
        Public sRemoteHost As String
        Public sIPContext As String
        Public sRemoteUDP As String
        Public sSecurity As String
        Public sEnDHCP As String
        Public sToutTCP As String
        Public sBackUpHost As String
        Public sRemoteTCP As String
        Public sRemoteKSP As String
        Public sKSPAddress As String
        Public sDescrip As String
    End Structure
    Public Structure tInfoEquip
        Public sModel As String
        Public sVersio As String
        Public sAddrCan As String
        Public sDescrip As String
        Public sFabrica As String
        Public sIPAddr As String
        Public sHWAddr As String
        ''' <summary>
        ''' Ports are Short, so values above 32767 do not fit.
        ''' </summary>
        Public iLocalPort As Short
        Public iRemotePort As Short
    End Structure
    Public Structure pInfoNet
        Public sName As String
        Public sAddress As String
        Public sMask As String
        Public sGateWay As String
    End Structure
    Public Delegate Sub AddInfoEquip_CallBack(ByVal pInfoEquip As tInfoEquip)

    Private Sub networkcards_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' An empty selection only shows the message and changes no field.
        If Me.networkcards.Text = "" Then
            MsgBox("Please select one Networdboard!", MsgBoxStyle.Information, "Network config")
        Else
            Me.eParNetMask.Text = "0.0.0.0"
            ' Column 4 of the row indexed by clickedrow gives the address, so clickedrow must
            ' already be set.
            Me.eParIPAddr.Text = m_cFlexGrid1.Item(4, CInt(clickedrow)).Value.ToString


            Me.eParRemHost.Text = Me.networkcards.Text
            ' langateways is indexed by SelectedIndex, so it must list gateways in the same order
            ' as the networkcards items.
            Me.eParGateWay.Text = Me.langateways(Me.networkcards.SelectedIndex)

            Me.eParBackUpHost.Text = "0.0.0.0"
            Me.eParRemUDP.Text = "5501"
            Me.eParRemTCP.Text = "0"
            Me.eParRemKSP.Text = "6001"
            ' Only these four fields are highlighted; the fixed defaults above are not.
            Me.eParRemHost.BackColor = Color.Yellow
            Me.eParNetMask.BackColor = Color.Yellow
            Me.eParIPAddr.BackColor = Color.Yellow
            Me.eParGateWay.BackColor = Color.Yellow
            ' After a selection the grid is locked and the card list hidden, leaving autoconfig as
            ' the next step.
            Me.m_cFlexGrid1.Enabled = False
            Me.autoconfig.Enabled = True
            Me.networkcards.Visible = False
        End If
    End Sub

End Class
