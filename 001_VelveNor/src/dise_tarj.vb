Imports MySql.Data.MySqlClient
''' <summary>
''' Invoice design: position (drag), font, size and visibility of the 13 invoice fields, kept in
''' My.Settings and saved as named designs in D_TAR (form1.nuevODISENO, guardardiseno,
''' llenardiseños). Each field row: label, settings suffix (visi_/t_fuen_/tama_fuen_), X/Y prefix,
''' Fuente item, Tamaño item, visibility item.
''' </summary>
Public Class dise_tarj
    Private campos()() As Object
    Private arrastre As Point

    Private Sub definir_campos()
        If campos IsNot Nothing Then Exit Sub
        campos = New Object()() {
            New Object() {empre, "empre", "empre", FuenteToolStripMenuItem, TamañoToolStripMenuItem, ToolStripMenuItem2},
            New Object() {cif_empre, "cif_empre", "cif_empre", ToolStripMenuItem12, ToolStripMenuItem13, ToolStripMenuItem1},
            New Object() {tele_empre, "telefono_empre", "telefono_empre", ToolStripMenuItem16, ToolStripMenuItem17, ToolStripMenuItem3},
            New Object() {direcc_empre, "direcc_empre", "direcc_empre", ToolStripMenuItem20, ToolStripMenuItem21, ToolStripMenuItem4},
            New Object() {nom_cli, "nom_cli", "nombre_cli", ToolStripMenuItem30, ToolStripMenuItem31, ToolStripMenuItem2c},
            New Object() {cif_cli, "cif_clie", "cif_clie", ToolStripMenuItem33, ToolStripMenuItem34, ToolStripMenuItem1c},
            New Object() {tele_cli, "telefono_cli", "telefono_cli", ToolStripMenuItem36, ToolStripMenuItem37, ToolStripMenuItem3c},
            New Object() {direcc_cli, "direcc_cli", "direcc_cli", ToolStripMenuItem39, ToolStripMenuItem40, ToolStripMenuItem4c},
            New Object() {fecha, "fecha_hora", "fecha_hora", ToolStripMenuItem6, ToolStripMenuItem7, ToolStripMenuItem2f},
            New Object() {n_fact, "n_fact", "n_fact", ToolStripMenuItem9, ToolStripMenuItem10, ToolStripMenuItem1f},
            New Object() {loc, "loc", "loc", ToolStripMenuItem14, ToolStripMenuItem15, ToolStripMenuItem3f},
            New Object() {sala, "sala", "sala", ToolStripMenuItem19, ToolStripMenuItem22, ToolStripMenuItem4f},
            New Object() {n_comen, "n_comen", "n_comen", ToolStripMenuItem8, ToolStripMenuItem11, ToolStripMenuItem6f}}
    End Sub

    Private Function ajuste(ByVal nombre As String) As String
        ' Nombre_cli_y is the only setting spelled with a capital.
        If nombre = "nombre_cli_y" Then nombre = "Nombre_cli_y"
        Return CStr(My.Settings.Item(nombre))
    End Function

    ''' <summary>Places every field where its settings say and shows or hides it.</summary>
    Public Sub cargar_posiciones()
        definir_campos()
        For Each c As Object() In campos
            Dim l As Label = c(0)
            If ajuste(c(2) & "_x") <> "" And ajuste(c(2) & "_y") <> "" Then l.Location = New Point(Int(Val(ajuste(c(2) & "_x"))), Int(Val(ajuste(c(2) & "_y"))))
            l.Visible = (ajuste("visi_" & c(1)) <> "0")
            CType(c(5), ToolStripMenuItem).Checked = l.Visible
        Next
        impresora.Text = My.Settings.impresora_facturas
    End Sub

    ''' <summary>Fills each field's font and size lists and applies the saved font and size.</summary>
    Public Sub cargar_fuentes()
        definir_campos()
        For Each c As Object() In campos
            Dim l As Label = c(0)
            Dim fuente As ToolStripMenuItem = c(3)
            Dim tamaño As ToolStripMenuItem = c(4)
            If fuente.DropDownItems.Count = 0 Then
                For Each f As FontFamily In FontFamily.Families
                    fuente.DropDownItems.Add(f.Name, Nothing, AddressOf elegir_fuente).Tag = c
                Next
                For t As Integer = 6 To 36 Step 2
                    tamaño.DropDownItems.Add(CStr(t), Nothing, AddressOf elegir_tamaño).Tag = c
                Next
            End If
            Try
                Dim nf As String = ajuste("t_fuen_" & c(1))
                Dim nt As Single = Val(ajuste("tama_fuen_" & c(1)))
                If nf = "" Then nf = l.Font.Name
                If nt <= 0 Then nt = l.Font.Size
                l.Font = New Font(nf, nt)
            Catch ex As Exception
            End Try
        Next
    End Sub

    Private Sub elegir_fuente(ByVal sender As Object, ByVal e As EventArgs)
        Dim c As Object() = CType(sender, ToolStripItem).Tag
        My.Settings.Item("t_fuen_" & c(1)) = CType(sender, ToolStripItem).Text
        cargar_fuentes()
    End Sub

    Private Sub elegir_tamaño(ByVal sender As Object, ByVal e As EventArgs)
        Dim c As Object() = CType(sender, ToolStripItem).Tag
        My.Settings.Item("tama_fuen_" & c(1)) = CType(sender, ToolStripItem).Text
        cargar_fuentes()
    End Sub

    Private Sub dise_tarj_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        definir_campos()
        For Each c As Object() In campos
            CType(c(5), ToolStripMenuItem).CheckOnClick = True
            AddHandler CType(c(5), ToolStripMenuItem).CheckedChanged, AddressOf visibilidad
            AddHandler CType(c(0), Label).MouseDown, AddressOf campo_MouseDown
            AddHandler CType(c(0), Label).MouseMove, AddressOf campo_MouseMove
        Next
        form1.llenardiseños()
    End Sub

    Private Sub visibilidad(ByVal sender As Object, ByVal e As EventArgs)
        For Each c As Object() In campos
            If c(5) Is sender Then
                CType(c(0), Label).Visible = CType(sender, ToolStripMenuItem).Checked
                My.Settings.Item("visi_" & c(1)) = IIf(CType(sender, ToolStripMenuItem).Checked, "1", "0")
            End If
        Next
    End Sub

    Private Sub campo_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        arrastre = e.Location
        lblStatus.Text = CType(sender, Label).Name
    End Sub

    Private Sub campo_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
        If e.Button <> MouseButtons.Left Then Exit Sub
        Dim l As Label = sender
        l.Location = New Point(l.Left + e.X - arrastre.X, l.Top + e.Y - arrastre.Y)
    End Sub

    ''' <summary>"Guardar posiciones": the current places go to the settings.</summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        For Each c As Object() In campos
            Dim y As String = c(2) & "_y"
            If y = "nombre_cli_y" Then y = "Nombre_cli_y"
            My.Settings.Item(c(2) & "_x") = CStr(CType(c(0), Label).Left)
            My.Settings.Item(y) = CStr(CType(c(0), Label).Top)
        Next
        My.Settings.Save()
        form1.insertar_notificacion("Diseño de factura - posiciones guardadas", "0")
    End Sub

    Private Sub SeleccionarImpresoraDeFacturasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeleccionarImpresoraDeFacturasToolStripMenuItem.Click
        If prtDialog.ShowDialog() = DialogResult.OK Then
            My.Settings.impresora_facturas = prtDialog.PrinterSettings.PrinterName
            My.Settings.Save()
            impresora.Text = My.Settings.impresora_facturas
        End If
    End Sub

    ''' <summary>Test print: each visible field at its place, with its name.</summary>
    Private Sub ImprimirPruebaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImprimirPruebaToolStripMenuItem.Click
        Dim pd As New Printing.PrintDocument
        If My.Settings.impresora_facturas <> "" Then pd.PrinterSettings.PrinterName = My.Settings.impresora_facturas
        AddHandler pd.PrintPage, Sub(s As Object, ev As Printing.PrintPageEventArgs)
                                     For Each c As Object() In campos
                                         Dim l As Label = c(0)
                                         If l.Visible Then ev.Graphics.DrawString(l.Text, l.Font, Brushes.Black, l.Left, l.Top)
                                     Next
                                 End Sub
        Try
            pd.Print()
        Catch ex As Exception
            MsgBox("Error de impresión: " & ex.Message)
        End Try
    End Sub

    ''' <summary>Loads the D_TAR design chosen in disenos ("id - nombre") into the settings.</summary>
    Private Sub CargarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CargarToolStripMenuItem.Click
        If disenos.SelectedIndex <= 0 Then Exit Sub
        Dim t As New DataTable
        If form1.dbCon IsNot Nothing Then form1.dbCon.Close()
        form1.dbCon.Open()
        Dim cmd As New MySqlCommand("SELECT * FROM D_TAR where id = @id", form1.dbCon)
        cmd.Parameters.AddWithValue("@id", Split(disenos.Text, " ")(0))
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(t)
        form1.dbCon.Close()
        If t.Rows.Count = 0 Then Exit Sub
        For Each c As Object() In campos
            Dim col As String = CType(c(0), Label).Name
            Dim y As String = c(2) & "_y"
            If y = "nombre_cli_y" Then y = "Nombre_cli_y"
            My.Settings.Item("visi_" & c(1)) = t.Rows(0)("VISI_" & col).ToString
            My.Settings.Item("t_fuen_" & c(1)) = t.Rows(0)("T_FUEN_" & col).ToString
            My.Settings.Item("tama_fuen_" & c(1)) = t.Rows(0)("TAMA_FUEN_" & col).ToString
            My.Settings.Item(c(2) & "_x") = t.Rows(0)(col & "_X").ToString
            My.Settings.Item(y) = t.Rows(0)(col & "_Y").ToString
        Next
        My.Settings.id_d_t = Split(disenos.Text, " ")(0)
        My.Settings.n_d_T = disenos.Text
        My.Settings.Save()
        n_d.Text = disenos.Text
        cargar_posiciones()
        cargar_fuentes()
    End Sub

    Private Sub GuardarDiseñoDeTarjetaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GuardarDiseñoDeTarjetaToolStripMenuItem.Click
        If disenos.SelectedIndex <= 0 Then MsgBox("Escoja Diseño") : Exit Sub
        form1.guardardiseno(Split(disenos.Text, " ")(0))
    End Sub

    Private Sub GuardarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GuardarToolStripMenuItem.Click
        If N_N_DISE.Text = "" Then MsgBox("Introduzca nombre del diseño") : Exit Sub
        form1.nuevODISENO()
        form1.llenardiseños()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Hide()
    End Sub
End Class
