' Handles the balance-recharge part of the card form. Typing a recharge amount keeps the
' new-balance box at current balance plus recharge. Button14 refuses to run until a balance has
' been read, then stores the new balance, calls GetInfoSaldo and sets the block read/write, backup
' and key selectors before loading s1 into the write-block text. Validated handlers left-pad the
' c_ fields with zeros to fixed widths.
Imports System.IO.Ports
Imports System.Management
Imports System.Data.OleDb

Partial Public Class Tarjetas_KRD13M
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Button14 sets this True, and sets alta_saldo False, once a recharge has been prepared.
    ''' </summary>
    Public recargando As Boolean
    Public alta_saldo As Boolean
    Public saldo As String

    Private Sub s_r_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles s_r.TextChanged

        Try
            ' Val reads leading digits and gives 0 for non-numeric text, so s_a "10" and s_r "abc"
            ' yield "10". Any exception is swallowed and n_s keeps its old value.
            n_s.Text = Val(s_a.Text) + Val(s_r.Text)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub s_r_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles s_r.Validated

    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        ' A "-" in s_a means the card balance has not been read yet, so the recharge is refused.
        If s_a.Text = "-" Then
            MsgBox("Primero consulte el saldo de la tarjeta antes de recargar por favor")
        Else
            ' The sum is recomputed here rather than trusting the value left by TextChanged.
            n_s.Text = Val(s_a.Text) + Val(s_r.Text)
            txtsalval.Text = n_s.Text
            ' txtsalval is filled before this call.
            Call GetInfoSaldo()
            Me.chkWriteBlock.Checked = True
            Me.chkReadBlock01.Checked = True
            Me.cSelRBlock01.SelectedIndex = 1
            Me.cSelWBlock.SelectedIndex = 1
            Me.cSelBOBlock.SelectedIndex = 1
            Me.cSelBDBlock.SelectedIndex = 2
            Me.chkBackup.Checked = True
            alta_saldo = False
            Me.cSelKeyNum01.SelectedIndex = 0
            recargando = True
            ' This runs after GetInfoSaldo, so it copies whatever s1 holds once that call returns.
            txtWriteBlock.Text = s1.Text
        End If
    End Sub

    Private Sub Button10_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        list_reckrd13m.ShowDialog()

    End Sub

    Private Sub c_6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c_6.TextChanged

    End Sub

    Private Sub c_6_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c_6.Validated
        ' Prepends zeros until the text is three characters long, so "7" becomes "007" and empty
        ' text becomes "000". Longer text is left as it is.
        While Len(c_6.Text) < 3
            c_6.Text = "0" & c_6.Text
        End While
    End Sub
    Private Sub c_7_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c_7.Validated
        ' With width 1, only empty text changes, becoming "0".
        While Len(c_7.Text) < 1
            c_7.Text = "0" & c_7.Text
        End While
    End Sub
    Private Sub c_8_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c_8.Validated
        While Len(c_8.Text) < 3
            c_8.Text = "0" & c_8.Text
        End While
    End Sub
    Private Sub c_9_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c_9.Validated
        While Len(c_9.Text) < 1
            c_9.Text = "0" & c_9.Text
        End While
    End Sub
    Private Sub c_10_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c_10.Validated
        While Len(c_10.Text) < 3
            c_10.Text = "0" & c_10.Text
        End While
    End Sub
    Private Sub c_11_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c_11.Validated
        While Len(c_11.Text) < 2
            c_11.Text = "0" & c_11.Text
        End While
    End Sub
    Private Sub c_12_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c_12.Validated
        While Len(c_12.Text) < 2
            c_12.Text = "0" & c_12.Text

        End While
    End Sub
    Private Sub c_13_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c_13.Validated
        ' Pads to four characters, for example "12" becomes "0012".
        While Len(c_13.Text) < 4
            c_13.Text = "0" & c_13.Text

        End While
    End Sub

    'Public Delegate Sub AddInfoLine_CallBack(ByRef strLine As String)   ' repeat of Tarjetas_KRD13M.EventosLector.vb/.UtilidadesIdiomas.vb
    'Public Delegate Sub SetTextEvent_COMCallBack(ByVal sTextEvent As String)   ' repeat of Tarjetas_KRD13M.EventosLector.vb/.UtilidadesIdiomas.vb
    'Public Delegate Sub SetTextEvent_KSPCallBack(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal sTextEvent As String)   ' repeat of Tarjetas_KRD13M.EventosLector.vb/.UtilidadesIdiomas.vb

End Class
