''' <summary>
''' One disk drive: interface type and model (form1.ObtenerSerie sets both from WMI's
''' Win32_DiskDrive). Where there is no WMI, a new instance already holds what the running system
''' offers: the first disk Linux names under /sys/block/*/device/model, or else the first fixed
''' drive's file system and volume label.
''' </summary>
Public Class discoduro
    Public Tipo As String = ""
    Public Modelo As String = ""

    Public Sub New()
        If IO.Directory.Exists("/sys/block") Then
            For Each bloque As String In IO.Directory.GetDirectories("/sys/block")
                If IO.File.Exists(bloque & "/device/model") Then
                    Tipo = IO.Path.GetFileName(bloque)
                    Modelo = IO.File.ReadAllText(bloque & "/device/model").Trim()
                    If Modelo <> "" Then Exit Sub
                End If
            Next
        End If
        For Each d As IO.DriveInfo In IO.DriveInfo.GetDrives()
            If d.DriveType = IO.DriveType.Fixed AndAlso d.IsReady Then
                Tipo = d.DriveFormat
                Modelo = d.VolumeLabel
                Exit Sub
            End If
        Next
    End Sub
End Class
