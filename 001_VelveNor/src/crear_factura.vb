Public Class crear_factura
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        form1.Modificar_Factura(n_fact.Text)
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        form1.cerrar_Factura(n_fact.Text)
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Imprimir Factura: the invoice on the invoice printer the till keeps (the default one when none
    ''' is chosen), each field where the invoice design (dise_tarj) places it, in its font, unless the
    ''' design hides it (visi_ "0").
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim d As dise_tarj = dise_tarj
        d.cargar_posiciones()
        d.cargar_fuentes()
        Dim campos(,) As Object = {{d.empre, "empre", tpv.nempresa.Text}, {d.cif_empre, "cif_empre", tpv.nif.Text}, {d.tele_empre, "telefono_empre", tpv.telefono.Text}, {d.direcc_empre, "direcc_empre", tpv.direccion.Text},
            {d.nom_cli, "nom_cli", N_CLI.Text & " " & APE_CLI.Text}, {d.cif_cli, "cif_clie", DNI_CLI.Text}, {d.tele_cli, "telefono_cli", tel_cli.Text}, {d.direcc_cli, "direcc_cli", DIRECC_CLI.Text},
            {d.fecha, "fecha_hora", Format(Now, "dd/MM/yyyy HH:mm")}, {d.n_fact, "n_fact", n_fact.Text}, {d.loc, "loc", tpv.Nlocal.Text & " / " & tpv.Ntpv.Text}, {d.sala, "sala", comedor.Text & " / " & sala.Text}}
        Dim pd As New Printing.PrintDocument
        If tpv.impresora_facturas.Text <> "" Then pd.PrinterSettings.PrinterName = tpv.impresora_facturas.Text
        AddHandler pd.PrintPage, Sub(s As Object, ev As Printing.PrintPageEventArgs)
                                     For i As Integer = 0 To campos.GetUpperBound(0)
                                         Dim l As Label = campos(i, 0)
                                         If CStr(My.Settings.Item("visi_" & campos(i, 1))) <> "0" Then ev.Graphics.DrawString(campos(i, 2), l.Font, Brushes.Black, l.Left, l.Top)
                                     Next
                                 End Sub
        pd.Print()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.Hide()
    End Sub
End Class
