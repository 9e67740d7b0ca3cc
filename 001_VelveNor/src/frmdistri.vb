''' <summary>
''' Distributor window (Ayuda > Distribuidor): shows the distributor of this installation.
''' </summary>
Public Class frmdistri
    Private Sub frmdistri_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label2.Text = My.Settings.empresa
        Label3.Text = My.Settings.email
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Hide()
    End Sub
End Class
