Partial Public Class Calendario_Laboral_2

    ' Pie de cada pagina impresa (PrintDocument1_PrintPage): fecha a la izquierda, pagina en el
    ' centro y usuario a la derecha, bajo el margen inferior.
    Private Sub DrawFooter(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal RowsPerPage As Integer)
        Dim sPageNo As String = nPageNo.ToString & " de " & Math.Ceiling(datagrid1.Rows.Count / Math.Max(RowsPerPage, 1)).ToString
        Dim nTop As Single = e.MarginBounds.Top + e.MarginBounds.Height + 7
        e.Graphics.DrawString(Now.ToLongDateString & " " & Now.ToShortTimeString, datagrid1.Font, Brushes.Black, e.MarginBounds.Left, nTop)
        e.Graphics.DrawString(sPageNo, datagrid1.Font, Brushes.Black, e.MarginBounds.Left + (e.MarginBounds.Width - e.Graphics.MeasureString(sPageNo, datagrid1.Font).Width) / 2, nTop)
        e.Graphics.DrawString(sUserName, datagrid1.Font, Brushes.Black, e.MarginBounds.Right - e.Graphics.MeasureString(sUserName, datagrid1.Font).Width, nTop)
    End Sub

    ' Pinta cada dia (columnas impares) con el color de su tipo: la columna siguiente (oculta) guarda
    ' el codigo "H" + sufijo del panel op_ que guardar lee; un codigo sin panel ("H ") queda en blanco.
    Public Sub colorear()
        For i As Integer = 0 To datagrid1.Rows.Count - 1
            For j As Integer = 1 To datagrid1.Columns.Count - 2 Step 2
                Dim op() As Control = Controls.Find("op_" & Mid(datagrid1.Rows(i).Cells(j + 1).Value & "", 2, 1), True)
                If op.Length > 0 Then
                    datagrid1.Rows(i).Cells(j).Style.BackColor = op(0).BackColor
                Else
                    datagrid1.Rows(i).Cells(j).Style.BackColor = Color.White
                End If
            Next
        Next
    End Sub

End Class
