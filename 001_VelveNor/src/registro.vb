' Runs the program's registration window, which activates a full licence or starts a trial period.
' It persists the entered data both to My.Settings and, through form1.insertar_Configuracion, to
' keyed configuration entries. Each outcome is reported through enviar_Email, and control is then
' handed back to form1.
Imports System.Management
Imports MySql.Data.MySqlClient
Imports System.Net.Sockets
Imports System.Windows.Forms
Imports System.Web.Mail


Public Class registro
    Dim obj As SmtpMail
    Dim Attachment As MailAttachment
    ''' <summary>
    ''' One message object is kept for the form's lifetime, so each enviar_Email call overwrites the
    ''' fields set by the previous call.
    ''' </summary>
    Dim Mailmsg As New MailMessage

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' form1.salir runs before End terminates the whole process.
        form1.salir()
        End
    End Sub

    Private Sub registro_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        form1.Hide()
        form1.VolumeSerialNumber()

    End Sub


    ''' <summary>
    ''' The checks run in order: required fields, then email, then the serial matched against
    ''' Label9.Text, then form1.EXISTE_licencia. The first check that fails stops the handler.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        If nserie.Text = "" Or nmaquina.Text = "" Or registradoa.Text = "" Then
            MsgBox("Por favor, rellene todos los campos.")
        Else
            If email.Text = "" Then
                MsgBox("Introduzca email, por favor.")
            Else
                If nserie.Text = Label9.Text Then
                    If form1.EXISTE_licencia(nmaquina.Text, nserie.Text, email.Text, registradoa.Text) = False Then


                        ' idioma selects the message language: "1" is Spanish, "2" French and "3"
                        ' English. Any other value falls back to the Spanish text.
                        Dim cadena As String = My.Settings.idioma
                        If cadena = "1" Then
                            MsgBox("Por favor revise los datos introducidos como Empresa, Numero de Serie, Email." + vbNewLine + vbNewLine + "No coinciden con ninguna de las licencias generadas." + vbNewLine + vbNewLine + " Necesita Conexion a Internet para ACTIVAR la licencia")

                        ElseIf cadena = "2" Then
                            MsgBox("S'il vous plaît vérifier votre saisie et de la société, numéro de série, e-mail." + vbNewLine + vbNewLine + "ne correspond à aucun des licences générés." + vbNewLine + vbNewLine + "Connexion à Internet requise pour activer la licence")

                        ElseIf cadena = "3" Then
                            MsgBox("Please check your input and Company, Serial Number, Email." + vbNewLine + vbNewLine + "do not match any of the licenses generated." + vbNewLine + vbNewLine + "Internet connection required to activate the license")

                        Else
                            MsgBox("Por favor revise los datos introducidos como Empresa, Numero de Serie, Email." + vbNewLine + vbNewLine + "No coinciden con ninguna de las licencias generadas." + vbNewLine + vbNewLine + " Necesita Conexion a Internet para ACTIVAR la licencia")
                        End If
                        Exit Sub
                    End If

                    ' The settings are saved first because the insertar_Configuracion calls below
                    ' read their values back from My.Settings.
                    My.Settings.empresa = registradoa.Text
                    My.Settings.email = email.Text
                    My.Settings.maquina = nmaquina.Text
                    My.Settings.n_serie = nserie.Text
                    My.Settings.registrado = "1"
                    My.Settings.id_iae = ""
                    My.Settings.Save()

                    form1.insertar_Configuracion("maq.dp", My.Settings.maquina, True)
                    form1.insertar_Configuracion("ns.dp", My.Settings.n_serie, True)
                    form1.insertar_Configuracion("emp.dp", My.Settings.empresa, True)
                    form1.insertar_Configuracion("reg.dp", My.Settings.registrado, True)

                    MsgBox("Programa Registrado, Gracias. Reinicie la aplicacion.")
                    enviar_Email("Programa Registrado con exito", email.Text & " - " & registradoa.Text & " - " & nmaquina.Text & " - " & nserie.Text)
                    form1.salir()
                    Me.Hide()
                    form1.Show()

                Else
                    ' A serial that does not match Label9.Text is still reported by email, with
                    ' the same fields that a successful registration sends.
                    enviar_Email("Intento fallido de Registro", email.Text & " - " & registradoa.Text & " - " & nmaquina.Text & " - " & nserie.Text)
                    MsgBox("Numero de serie incorrecto.")
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' The assignments sit inside Try; if one throws, enviado_Email becomes False and the subject
    ''' and body are kept in email_pendiente. The settings are saved on both paths.
    ''' </summary>
    Public Sub enviar_Email(ByVal tema As String, ByVal tema2 As String)

        Try
            SmtpMail.SmtpServer = "smtp.velnenix.example"
            Mailmsg.To = "info@velnenix.example"
            ' The sender display text is built from the company name and email typed on the form.
            Mailmsg.From = ("\" & registradoa.Text & " - " & email.Text & "\ < registro@velnenix.example >")
            Mailmsg.BodyFormat = MailFormat.Text
            Mailmsg.Subject = "GarriNo - " & tema
            Mailmsg.Body = tema2
            My.Settings.enviado_Email = True
        Catch ex As Exception
            My.Settings.enviado_Email = False
            My.Settings.email_pendiente = tema & " - " & tema2
        End Try
        My.Settings.Save()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        ' A trial needs only the email field. Serial and company are not checked here.
        If email.Text = "" Then
            MsgBox("Introduzca email, por favor.")
        Else
            My.Settings.prueba = "1"
            My.Settings.email = email.Text
            ' Stores today's date with no time component as the trial start.
            My.Settings.f_prueba = Now.Date
            My.Settings.maquina = nmaquina.Text
            My.Settings.Save()
            form1.insertar_Configuracion("pru.dp", My.Settings.prueba, True)
            form1.insertar_Configuracion("f_p.dp", My.Settings.f_prueba, True)
            ' emp.dp receives whatever empresa already holds, because this handler never assigns
            ' that setting.
            form1.insertar_Configuracion("emp.dp", My.Settings.empresa, True)
            form1.insertar_Configuracion("maq.dp", My.Settings.maquina, True)

            enviar_Email("Version de Prueba", "Version de Prueba " & email.Text)

            MsgBox("Dispone de 30 dias de prueba. Reinicie la aplicacion")
            form1.salir()

            Me.Hide()
            form1.Show()
        End If

    End Sub

End Class
