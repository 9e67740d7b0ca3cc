' V14, V15, V22, V23, V24: catalogue, offers and stock, labels, card design, KRD13M module.
Public Class Catalogo
    <Fact>
    Public Sub Explorar()
        Dim f As form1 = F1()
        Dim salida As New List(Of String)
        For Each m As ToolStripMenuItem In {f.ListadoDeFamiliasToolStripMenuItem, f.GruposDeFamiliasToolStripMenuItem, f.NuevoArticuloToolStripMenuItem, f.ListadoDeArticulosToolStripMenuItem, f.BuscarArticuloPorCodigoDeBarrasToolStripMenuItem, f.NuevoIngredienteToolStripMenuItem, f.ListadoDeIngredientesToolStripMenuItem, f.NuevaOfertaToolStripMenuItem, f.AñadirStockDeIngredientesToolStripMenuItem, f.ToolStripMenuItem4, f.EtiquetasToolStripMenuItem, f.TarjetaDeusuariosToolStripMenuItem, f.ModuloTarjetasKRD13MToolStripMenuItem}
            Try
                Dim r = Responder(Sub() m.PerformClick(), Sub(d) If TypeOf d Is dise_tarj2 Then d.Hide())
                IO.File.AppendAllText("/tmp/g6/prog.txt", m.Name & vbLf) : salida.Add(m.Name & " OK: " & String.Join(" | ", r))
            Catch ex As Exception
                salida.Add(m.Name & " EXC: " & ex.ToString())
            End Try
        Next
        IO.File.WriteAllLines("/tmp/g6/explorar.txt", salida)
    End Sub
End Class
