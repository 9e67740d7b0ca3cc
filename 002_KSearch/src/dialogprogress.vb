''' <summary>
''' The progress window frmKSearch shows, through its default instance, while a search runs.
''' </summary>
Public Class dialogprogress
    Inherits System.Windows.Forms.Form

    Public WithEvents ProgressBar As New ProgressBar With {.Dock = DockStyle.Fill}

    Public Sub New()
        ClientSize = New Size(300, 30)
        FormBorderStyle = FormBorderStyle.FixedToolWindow
        StartPosition = FormStartPosition.CenterScreen
        Controls.Add(ProgressBar)
    End Sub
End Class
