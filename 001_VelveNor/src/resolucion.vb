Imports DxVBLib

Module resolucion

    Public DirectX As DirectX7
    Public DirectDraw As DirectDraw7
    Public Sub Main()
        DirectX = New DxVBLib.DirectX7
        DirectDraw = DirectX.DirectDrawCreate("")


        ' True selects 1024x600, False selects 1024x768, both in 32-bit colour.
        If My.Settings.resolucion = True Then
            ' A refresh rate of 0 keeps the adapter's default rate.
            DirectDraw.SetDisplayMode(1024, 600, 32, 0, CONST_DDSDMFLAGS.DDSDM_STANDARDVGAMODE)
        Else
            DirectDraw.SetDisplayMode(1024, 768, 32, 0, CONST_DDSDMFLAGS.DDSDM_STANDARDVGAMODE)
        End If
        Application.EnableVisualStyles()
        ' Under Mono a dialog that ends with Hide leaves the window that opened it disabled: once no
        ' dialog is open, every window can be used again.
        AddHandler Application.Idle, Sub()
                                         If Not Application.OpenForms.Cast(Of Form).Any(Function(f) f.Modal AndAlso f.Visible) Then
                                             For Each f As Form In Application.OpenForms
                                                 f.Enabled = True
                                             Next
                                         End If
                                     End Sub
        Application.Run(My.Forms.form1)

    End Sub

End Module
