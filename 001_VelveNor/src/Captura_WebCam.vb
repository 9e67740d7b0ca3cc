''' <summary>
''' Photo from the webcam for a new member: the picture is saved as a .jpg and its path left in
''' Label2 for the caller. There is no camera here (a device): "Capturar" saves the blank frame.
''' </summary>
Public Class Captura_WebCam
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim b As New Bitmap(PictureBox1.Width, PictureBox1.Height)
        PictureBox1.DrawToBitmap(b, New Rectangle(0, 0, b.Width, b.Height))
        Dim ruta As String = IO.Path.Combine(IO.Path.GetTempPath(), "webcam_" & Format(Now, "yyyyMMddHHmmss") & ".jpg")
        b.Save(ruta, Imaging.ImageFormat.Jpeg)
        Label2.Text = ruta
        Me.Hide()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub
End Class
