' Settings form that stores printing and cash-drawer options in My.Settings as the strings "1" or
' "0" and manages a kitchen printer. Each check box handler turns its checked state into that
' string. Some handlers save at once and others only change the in-memory value, which Button3
' later saves. The kitchen printer is chosen through prtDialog, stored as impresora_cocina, and
' used by PrintDocument1, whose PrintPage handler draws a one-line test page. Check3 enables or
' disables the kitchen printer controls, and Button3 hides the form instead of closing it.
Partial Public Class opciones
    Inherits System.Windows.Forms.Form

    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents pdea As System.Windows.Forms.TextBox
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents pass As System.Windows.Forms.TextBox
    Friend WithEvents tp1 As System.Windows.Forms.TextBox
    Friend WithEvents tp8 As System.Windows.Forms.TextBox
    Friend WithEvents tp7 As System.Windows.Forms.TextBox
    Friend WithEvents tp6 As System.Windows.Forms.TextBox
    Friend WithEvents tp5 As System.Windows.Forms.TextBox
    Friend WithEvents tp4 As System.Windows.Forms.TextBox
    Friend WithEvents tp3 As System.Windows.Forms.TextBox
    Friend WithEvents tp2 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents CheckBox15 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox16 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox17 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox18 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox19 As System.Windows.Forms.CheckBox
    Friend WithEvents TaxRateBox As System.Windows.Forms.ComboBox
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents max_sanciones As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents seg_Act_pant As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents seg_Act_reservas As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents CheckBox20 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents rut_publi_pant As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents CheckBox21 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents rut_publi_pie As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents CheckBox22 As System.Windows.Forms.CheckBox
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents ruta_anexo As System.Windows.Forms.Label
    Friend WithEvents CheckBox23 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Writes the flag and saves it at once. It then passes the same string to
    ''' form1.insertar_Configuracion under the key "impr_t_auto.dp" with True, so that call receives
    ''' the value already persisted.
    ''' </summary>
    Private Sub Check1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check1.CheckedChanged
        Dim valor As String
        If Check1.Checked = True Then valor = "1" Else valor = "0"
        My.Settings.impr_ticket_auto = valor
        My.Settings.Save()
        form1.insertar_Configuracion("impr_t_auto.dp", My.Settings.impr_ticket_auto, True)
    End Sub

    ''' <summary>
    ''' Only sets cajon_conectado in memory without calling Save, so the change is kept only once a
    ''' later My.Settings.Save runs, for example from Button3.
    ''' </summary>
    Private Sub Check2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check2.CheckedChanged
        Dim valor As String
        If Check2.Checked = True Then valor = "1" Else valor = "0"
        My.Settings.cajon_conectado = valor
    End Sub

    ''' <summary>
    ''' Only an OK result changes anything, and a cancelled dialog leaves both PrintDocument1 and
    ''' the stored printer name as they were. On OK the printer goes onto PrintDocument1 for
    ''' immediate use, and its name is saved so later test prints can find it.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If prtDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PrintDocument1.PrinterSettings = prtDialog.PrinterSettings
            My.Settings.impresora_cocina = prtDialog.PrinterSettings.PrinterName
            My.Settings.Save()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' Reads the printer name back from settings rather than from the dialog, so the test goes
        ' to the last saved kitchen printer. Print then raises PrintDocument1_PrintPage.
        PrintDocument1.PrinterSettings.PrinterName = My.Settings.impresora_cocina
        PrintDocument1.Print()

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Draws a single bold line at (10, 20) on the page graphics. HasMorePages is never set, so the
    ''' job is exactly one page. The Using block disposes the font once drawing ends.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Using fuente As New Font("Tahoma", 10, FontStyle.Bold)
            e.Graphics.DrawString("Prueba Impresion Cocina: ", fuente, Brushes.Black, 10, 20)
        End Using

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PrintDocument1.PrinterSettings.PrinterName = My.Settings.impresora_cocina
        PrintDocument1.Print()
    End Sub

    ''' <summary>
    ''' Gates the kitchen printer controls. When checked, Check4 and Button1 become usable, but
    ''' Button2 is enabled only if a printer name is stored. For example, an empty impresora_cocina
    ''' leaves the test-print button disabled until a printer is chosen. When unchecked, all three
    ''' controls are disabled.
    ''' </summary>
    Private Sub Check3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check3.CheckedChanged
        Dim valor As String
        If Check3.Checked = True Then
            valor = "1"
            Check4.Enabled = True
            Button1.Enabled = True
            If My.Settings.impresora_cocina = "" Then Button2.Enabled = False Else Button2.Enabled = True
        Else
            valor = "0"
            Check4.Enabled = False
            Button1.Enabled = False
            Button2.Enabled = False
        End If
        ' Like Check2, this only changes the in-memory setting, so Button3's Save is what keeps
        ' it.
        My.Settings.tiene_impre_cocina = valor
    End Sub

    Private Sub Check4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check4.CheckedChanged
        Dim valor As String
        If Check4.Checked = True Then valor = "1" Else valor = "0"
        ' Unlike Check3, this saves immediately, so the auto-print choice survives even if the
        ' form is never confirmed.
        My.Settings.impr_cocina_Auto = valor
        My.Settings.Save()
    End Sub


    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Saves every pending setting, including those that Check2 and Check3 only set in memory.
        ' Hide keeps the instance and its control state alive for the next time it is shown.
        My.Settings.Save()
        Me.Hide()
    End Sub

    Private Sub opciones_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        My.Settings.Save()
    End Sub

    Private Sub opciones_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub


End Class
