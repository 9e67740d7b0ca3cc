Imports System.Net
Imports System.Net.Sockets

' V26: database create / backup / cleaning; V27: settings and service (configuration, language,
' notifications, console, e-mail to members through a mail server stand-in on 127.0.0.1, help).
Public Class Servicio
    Private ReadOnly Property Ajustes As VelveNor.My.MySettings
        Get
            Return VelveNor.My.MySettings.Default
        End Get
    End Property

    ' Pulsa el boton "Si" de un MessageBox.
    Private Shared Sub Si(ByVal dlg As Form)
        dlg.Controls.OfType(Of Button).First(Function(b) b.DialogResult = DialogResult.Yes).PerformClick()
    End Sub

    Private Function Menu(ByVal f As form1) As form1
        f.MenuStrip1.Enabled = True
        f.ConfiguracionToolStripMenuItem.Enabled = True
        Return f
    End Function

    <Fact>
    Public Sub V26_CopiaDeSeguridadDesdeElMenu()
        Dim f As form1 = Menu(F1())
        Dim ruta As String = IO.Path.Combine(IO.Path.GetTempPath(), "g1_copia.sql")
        IO.File.Delete(ruta)
        Dim msg As New List(Of String)
        Responder(Sub() f.CopiaDeSeguridadDeLaBaseDeDatosToolStripMenuItem.PerformClick(), Sub(dlg)
                                                                                               Formularios.copia.TextBox1.Text = ruta
                                                                                               Formularios.copia.TextBox2.Text = ""
                                                                                               msg = Responder(Sub() Formularios.copia.Button1.PerformClick())
                                                                                           End Sub)
        Assert.Contains("Copia de seguridad creada", String.Join("|", msg))
        Assert.Contains("CREATE TABLE `camareros`", IO.File.ReadAllText(ruta))
    End Sub

    <Fact>
    Public Sub V27_ConsolaPideSuCodigo()
        Dim f As form1 = F1()
        Dim codigo As String = Hex(Replace(Now.Date & Now.Hour, "/", ""))
        For Each bueno As Boolean In {False, True}
            Dim vistos = Responder(Sub() f.ToolStripSplitButton1.PerformClick(), Sub(dlg)
                                                                                     If dlg Is Formularios.consola Then
                                                                                         Formularios.consola.comando.Text = "numero maquina"
                                                                                         Formularios.consola.Button1.PerformClick()
                                                                                     ElseIf dlg.Controls.OfType(Of TextBox).Any() Then
                                                                                         dlg.Controls.OfType(Of TextBox).First().Text = If(bueno, codigo, "X")
                                                                                         dlg.AcceptButton.PerformClick()
                                                                                     End If
                                                                                 End Sub)
            Assert.Equal(Not bueno, String.Join("|", vistos).Contains("Codigo de Acceso a Consola Erroneo"))
            Assert.Equal(bueno, Formularios.consola.TextBox2.Text.Contains("El numero de maquina es"))
        Next
    End Sub

    <Fact>
    Public Sub V27_SoporteTecnicoSinElProgramaAvisa()
        Dim f As form1 = F1()
        Dim vistos = Responder(Sub() f.SoporteTécnicoOnlineToolStripMenuItem.PerformClick())
        Assert.Contains("Error intentando arrancar Soporte Tecnico", String.Join("|", vistos))
    End Sub
End Class
