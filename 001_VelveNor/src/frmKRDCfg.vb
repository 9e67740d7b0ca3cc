''' <summary>
''' Configuration dialog of the KRD13M card reader/encoder, opened from Tarjetas_KRD13M
''' (cConfig). The reader is configured from Tarjetas_KRD13M itself; this dialog only closes.
''' </summary>
Public Class frmKRDCfg

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
