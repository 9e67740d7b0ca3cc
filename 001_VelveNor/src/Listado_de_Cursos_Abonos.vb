''' <summary>
''' Courses and passes sold (cursos), filtered by course type, member, dates, paid, renewal and
''' direct debit; and the printed list of direct-debit charges per member. The opener fills
''' ComboBox1 (form1.llenartipos_cursos_listado) and cliente (form1.llenartodos_usuarios).
''' </summary>
Public Class Listado_de_Cursos_Abonos
    Dim fila_impresa As Integer

    Private Sub Listado_de_Cursos_Abonos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For Each c As ComboBox In New ComboBox() {ComboBox2, ComboBox3, ComboBox4}
            c.Items.Clear()
            c.Items.AddRange(New Object() {"Todos", "Si", "No"})
            c.SelectedIndex = 0
        Next
        fechalistados1.Text = Format(Now.Date.AddMonths(-1), "yyyy-MM-dd")
        fechalistados2.Text = Format(Now.Date, "yyyy-MM-dd")
    End Sub

    ''' <summary>"Todos" is "T" (no filter), "Si" "1", "No" "0".</summary>
    Function filtro(ByVal c As ComboBox) As String
        Return Choose(c.SelectedIndex + 1, "T", "1", "0")
    End Function

    ''' <summary>The id before the first space of "id - descripcion", or "0" for "Todos".</summary>
    Function id_de(ByVal c As ComboBox) As String
        If c.SelectedIndex <= 0 Then Return "0"
        Return Split(c.SelectedItem.ToString, " ")(0)
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        form1.showgrid_list_cursos(id_de(ComboBox1), id_de(cliente), filtro(ComboBox2), filtro(ComboBox3), filtro(ComboBox4))
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Fills DataGrid1 with the report and prints it (IMPRIMIR).
        form1.buscar_list_cursos_domi_Apagar(filtro(ComboBox2), filtro(ComboBox3))
    End Sub

    ''' <summary>Prints the rows of DataGrid1, one line per row.</summary>
    Public Sub IMPRIMIR()
        fila_impresa = 0
        Dim prt As New Drawing.Printing.PrintDocument
        AddHandler prt.PrintPage, AddressOf prt_PrintPage
        prt.Print()
    End Sub

    Private Sub prt_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim fuente As New Font("Arial", 8, FontStyle.Regular)
        Dim y As Single = e.MarginBounds.Top
        Dim ancho As Single = e.MarginBounds.Width / Math.Max(DataGrid1.Columns.Count, 1)
        If fila_impresa = 0 Then
            e.Graphics.DrawString("Listado de Cursos / Abonos " & fechalistados1.Text & " - " & fechalistados2.Text, New Font("Arial", 10, FontStyle.Bold), Brushes.Black, e.MarginBounds.Left, y)
            y += 25
        End If
        While fila_impresa < DataGrid1.Rows.Count And y < e.MarginBounds.Bottom
            For c As Integer = 0 To DataGrid1.Columns.Count - 1
                e.Graphics.DrawString(CStr(DataGrid1.Rows(fila_impresa).Cells(c).Value & ""), fuente, Brushes.Black, e.MarginBounds.Left + c * ancho, y)
            Next
            y += fuente.GetHeight(e.Graphics)
            fila_impresa += 1
        End While
        e.HasMorePages = fila_impresa < DataGrid1.Rows.Count
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Hide()
    End Sub
End Class
