''' <summary>
''' Distributor window (Ayuda > Distribuidor): shows the distributor that the start loads (configuration 2 and 3).
''' </summary>
Public Class frmdistri
    Private Sub frmdistri_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label2.Text = form1.distri.Text
        Label3.Text = form1.distrib
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Hide()
    End Sub
End Class
