' Dialogs under Mono, as the start watches them (resolucion.Vigilar_dialogos).
Public Class Dialogos
    Inherits Prueba

    ' A one-shot timer: accion runs after ms, in the message loop that is running then.
    Private Sub Luego(ByVal ms As Integer, ByVal accion As Action)
        Dim t As New System.Windows.Forms.Timer With {.Interval = ms}
        AddHandler t.Tick, Sub()
                               t.Stop()
                               accion()
                           End Sub
        t.Start()
    End Sub

    <Fact>
    Public Sub V14_PosfamOcultoDevuelveNuevaFamilia()
        F1()
        resolucion.Vigilar_dialogos()
        Dim a = Formularios.altafamilia, vistos As New List(Of String)
        ' Nueva Familia (ShowDialog) → its page box opens Posfam (ShowDialog) → Posfam's Aceptar hides it.
        Luego(500, Sub()
                       Pulsar(a.pag)
                       vistos.Add("Posfam devuelto")
                   End Sub)
        Luego(1000, Sub()
                        Formularios.Posfam.pag.Text = "3"
                        Formularios.Posfam.Button1.PerformClick()
                    End Sub)
        ' Nueva Familia takes input again: its Cancelar hides it.
        Luego(1500, Sub()
                        vistos.Add("Nueva Familia " & a.Enabled)
                        a.Button3.PerformClick()
                    End Sub)
        Luego(3000, Sub() a.Hide())
        a.ShowDialog()
        vistos.Add("Nueva Familia devuelta")
        Assert.Equal({"Posfam devuelto", "Nueva Familia True", "Nueva Familia devuelta"}, vistos)
        Assert.Equal("3", a.pag.Text)
    End Sub
End Class
