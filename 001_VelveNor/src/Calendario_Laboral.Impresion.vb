' Prints the calendar grid as a table, one grid row per month with that month's total hours beside
' it. BeginPrint sums the column widths and resets the paging fields. PrintPage then scales the
' columns to the page's margin width on the first page. It draws the title and header row on each
' new page, and draws each row's cells according to the column's type. The fields nTotalWidth,
' nPageNo, nRowPos and NewPage carry state between the two handlers and across pages. When the
' next row would not fit, PrintPage draws the footer, sets HasMorePages and returns, so the same
' row starts the following page.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Partial Public Class Calendario_Laboral
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts each print job as PrintDocument1_PrintPage expects it: page 1, first row, header to draw,
    ''' and the grid's total column width to scale the columns by.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' nTotalWidth is a field that keeps its value between jobs, so it must be zeroed here;
        ' otherwise the page-1 scaling in PrintPage would shrink every column on each reprint.
        nTotalWidth = 0
        For Each oColumn As DataGridViewColumn In datagrid1.Columns
            nTotalWidth += oColumn.Width
            ' The grid's cell style, which Windows' column InheritedStyle carries and Mono's leaves out (no font).
            oColumn.DefaultCellStyle = datagrid1.DefaultCellStyle.Clone()
        Next
        nPageNo = 1
        nRowPos = 0
        NewPage = True
    End Sub

    ''' <summary>
    ''' Called once per page until HasMorePages is False. It resumes at nRowPos, the first grid row
    ''' not yet printed, and lays rows down from the top margin.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' These Static lists outlive each call, so the column layout computed on page 1 is reused
        ' on every later page and is rebuilt only when a new job starts at page 1.
        Static nColPos As New ArrayList
        Static nColWid As New ArrayList
        Static ColTypes As New ArrayList
        Static nHeight As Short
        ' nTopMargin is a local, so each page restarts at MarginBounds.Top. nLeftMargin is only
        ' advanced while the column positions are built.
        Dim nTopMargin, nLeftMargin As Short
        Dim Count As Short
        ' nRow counts only the rows drawn in this call, and is what DrawFooter receives for this
        ' page.
        Dim nRow As Short
        ' Holds the month's total as a Date, read below as a duration. If no month case matches,
        ' it keeps its earlier value from this call, or the Date default on the first row.
        Dim total_horas As Date
        Header = Me.cod_calendario.Text + " " + Me.calendario.Text
        nTopMargin = e.MarginBounds.Top
        nLeftMargin = e.MarginBounds.Left

        ' nPageNo is 1 only after BeginPrint, so the column geometry is computed exactly once per
        ' job.
        If nPageNo = 1 Then
            nColPos.Clear()
            nColWid.Clear()
            ColTypes.Clear()
            For Each oColumn As DataGridViewColumn In datagrid1.Columns
                ' Dividing by nTotalWidth and multiplying back by it cancels out, so nPercent
                ' equals the column's own grid width.
                Dim nPercent As Double = ((oColumn.Width) / CDbl(nTotalWidth)) * nTotalWidth
                ' Scales each column proportionally to the printable width. For example, a
                ' 100-wide column in an 800 total on a 640-wide margin gives Int(100 * 0.8) = 80.
                Dim nWidth As Short = Int(nPercent * (e.MarginBounds.Width / nTotalWidth))

                ' Overwritten for every column, so the row height comes from the header text of
                ' the last column in the grid.
                nHeight = e.Graphics.MeasureString(oColumn.HeaderText, _
                    oColumn.InheritedStyle.Font, nWidth).Height

                ' Columns are laid left to right from the left margin, each starting where the
                ' previous one ended.
                nColPos.Add(nLeftMargin)
                nColWid.Add(nWidth)
                ' Stores the column class so the cell loop can choose how to render each cell,
                ' matched by index with Count.
                ColTypes.Add(oColumn.GetType)
                nLeftMargin += nWidth
            Next
        End If


        '======================================================
        '# Loop till all Rows in Gridview is printed
        '======================================================
        Dim valor_devolver As String
        Dim horas_Str As String
        Dim minute_Str As String
        Dim seconds_Str As String
        ' nRowPos is a field, so after a page break this loop resumes at the row that did not fit.
        While nRowPos < (datagrid1.Rows.Count)
            '======================================================
            '# Represents a Row
            '======================================================
            Dim oRow As DataGridViewRow = datagrid1.Rows(nRowPos)

            '======================================================
            '# Draw footer if new page
            '======================================================
            If nTopMargin + nHeight >= e.MarginBounds.Height + e.MarginBounds.Top Then
                ' The break test uses the full nHeight, while rows advance by only nHeight - 45,
                ' so a page ends once less than nHeight remains above the bottom margin. The
                ' current row is not counted and is printed first on the next page.
                DrawFooter(e, nRow)
                NewPage = True
                nPageNo += 1
                e.HasMorePages = True
                Exit Sub
            Else
                If NewPage Then

                    '======================================================
                    '# Draw Header
                    '======================================================
                    Using oHeaderFont As New Font(datagrid1.Font, FontStyle.Bold)
                        ' The title is placed above the top margin, raised by its own measured
                        ' height plus 13.
                        e.Graphics.DrawString(Header, oHeaderFont, Brushes.Black, e.MarginBounds.Left, e.MarginBounds.Top - _
                            e.Graphics.MeasureString(Header, oHeaderFont, _
                            e.MarginBounds.Width).Height - 13)
                    End Using

                    '======================================================
                    '# Draw Columns
                    '====================================================== 
                    nTopMargin = e.MarginBounds.Top
                    Count = 0
                    For Each oColumn As DataGridViewColumn In datagrid1.Columns
                        If Count = 0 Then

                            ' The first column's black fill is 40 units wider than its cell. Its
                            ' text is the fixed label "Mes \ Dia" rather than the column's header.
                            e.Graphics.FillRectangle(Brushes.Black, New Rectangle(nColPos(Count), nTopMargin, CStr(nColWid(Count)) + 40, nHeight - 45))
                            e.Graphics.DrawRectangle(Pens.Black, New Rectangle(nColPos(Count), nTopMargin, nColWid(Count), nHeight - 45))
                            Using oBrush As New SolidBrush(oColumn.InheritedStyle.ForeColor)
                                e.Graphics.DrawString("Mes \ Dia", oColumn.InheritedStyle.Font, oBrush, New RectangleF(nColPos(Count), nTopMargin, nColWid(Count), nHeight - 45), oStringFormat)
                            End Using

                        Else
                            e.Graphics.FillRectangle(Brushes.Black, New Rectangle(nColPos(Count), nTopMargin, nColWid(Count), nHeight - 45))
                            e.Graphics.DrawRectangle(Pens.Black, New Rectangle(nColPos(Count), nTopMargin, nColWid(Count), nHeight - 45))
                            ' Even-indexed day columns use desc_op_1's text colour and odd ones
                            ' use the column's own colour. In both cases only the first character
                            ' of the header is printed.
                            If Count Mod 2 = 0 Then
                                Using oBrush As New SolidBrush(Me.desc_op_1.ForeColor)
                                    e.Graphics.DrawString(Mid(oColumn.HeaderText, 1, 1), oColumn.InheritedStyle.Font, oBrush, New RectangleF(nColPos(Count), nTopMargin, nColWid(Count), nHeight - 45), oStringFormat)
                                End Using
                            Else
                                Using oBrush As New SolidBrush(oColumn.InheritedStyle.ForeColor)
                                    e.Graphics.DrawString(Mid(oColumn.HeaderText, 1, 1), oColumn.InheritedStyle.Font, oBrush, New RectangleF(nColPos(Count), nTopMargin, nColWid(Count), nHeight - 45), oStringFormat)
                                End Using
                            End If

                        End If
                        Count += 1
                    Next
                    ' Count now equals the number of columns, so Count - 1 is the last column. The
                    ' "Nº Horas" label starts 20 units right of that column's left edge, in a 250
                    ' by 20 box.
                    Using oBrush As New SolidBrush(Me.desc_op_1.ForeColor)
                        e.Graphics.DrawString("Nº Horas", Me.desc_op_1.Font, oBrush, New RectangleF(nColPos(Count - 1) + 20, nTopMargin + 5, 250, 20), oStringFormat)
                    End Using
                    ' Cleared so the title and header row are drawn once per page. The page-break
                    ' branch sets it back to True.
                    NewPage = False
                End If
            End If

            ' Moves down one row height before the cells, so the first data row sits under the
            ' header row drawn at the same top.
            nTopMargin += nHeight - 45
            Count = 0

            '======================================================
            '# Draw Columns Contents
            '======================================================

            'DataGrid Type Check 
            Dim oCell As DataGridViewCell
            For Each oCell In oRow.Cells
                ' Text and link cells call Value.ToString, so these cells need a Value that is not
                ' Nothing.
                If ColTypes(Count) Is GetType(DataGridViewTextBoxColumn) OrElse ColTypes(Count) Is GetType(DataGridViewLinkColumn) Then

                    If oCell.InheritedStyle.BackColor = Drawing.Color.White Then
                        ' On a white cell, values under three characters are drawn with a white
                        ' brush, so they leave no visible mark on white paper. Longer values use
                        ' the cell's text colour.
                        If Len(oCell.Value.ToString) < 3 Then
                            e.Graphics.DrawString(oCell.Value.ToString, _
                            oCell.InheritedStyle.Font, Brushes.White, _
                            New RectangleF(nColPos(Count), nTopMargin, nColWid(Count), nHeight - 45), _
                            oStringFormat)
                        Else
                            Using oBrush As New SolidBrush(oCell.InheritedStyle.ForeColor)
                                e.Graphics.DrawString(oCell.Value.ToString, _
                                oCell.InheritedStyle.Font, oBrush, _
                                New RectangleF(nColPos(Count), nTopMargin, nColWid(Count), nHeight - 45), _
                                oStringFormat)
                            End Using
                        End If
                    Else
                        ' Cells with any other background get a filled rectangle in that colour
                        ' before their text is drawn.
                        Using oBackBrush As New SolidBrush(oCell.InheritedStyle.BackColor)
                            e.Graphics.FillRectangle(oBackBrush, New Rectangle(nColPos(Count), nTopMargin, nColWid(Count), nHeight - 45))
                        End Using
                        Using oBrush As New SolidBrush(oCell.InheritedStyle.ForeColor)
                            e.Graphics.DrawString(oCell.Value.ToString, _
                                oCell.InheritedStyle.Font, oBrush, _
                                New RectangleF(nColPos(Count), nTopMargin, nColWid(Count), nHeight - 45), _
                                oStringFormat)
                        End Using

                    End If


                ElseIf ColTypes(Count) Is GetType(DataGridViewButtonColumn) Then
                    ' Reuses the single oButton control for every button cell, resizing it to the
                    ' cell and copying its rendering to a bitmap.
                    oButton.Text = oCell.Value.ToString
                    oButton.Size = New Size(nColWid(Count), nHeight - 45)
                    Dim bmpButton As New Bitmap(oButton.Width, oButton.Height)
                    oButton.DrawToBitmap(bmpButton, New Rectangle(0, 0, bmpButton.Width, bmpButton.Height))
                    e.Graphics.DrawImage(bmpButton, New Point(nColPos(Count), nTopMargin))
                    bmpButton.Dispose()
                ElseIf ColTypes(Count) Is GetType(DataGridViewCheckBoxColumn) Then
                    oCheckbox.Size = New Size(14, 14)
                    oCheckbox.Checked = CType(oCell.Value, Boolean)
                    ' The checkbox bitmap is painted white, then the 14 by 14 box is drawn centred
                    ' in it. For an 80 by 20 cell, the box lands at (33, 3).
                    Dim bmpCheckBox As New Bitmap(nColWid(Count), nHeight - 45)
                    Dim TmpGraph As Graphics = Graphics.FromImage(bmpCheckBox)
                    TmpGraph.FillRectangle(Brushes.White, New Rectangle(0, 0, bmpCheckBox.Width, bmpCheckBox.Height))
                    TmpGraph.Dispose()
                    oCheckbox.DrawToBitmap(bmpCheckBox, New Rectangle((bmpCheckBox.Width - oCheckbox.Width) / 2, (bmpCheckBox.Height - oCheckbox.Height) / 2, oCheckbox.Width, oCheckbox.Height))
                    e.Graphics.DrawImage(bmpCheckBox, New Point(nColPos(Count), nTopMargin))
                    bmpCheckBox.Dispose()
                ElseIf ColTypes(Count) Is GetType(DataGridViewComboBoxColumn) Then
                    oComboBox.Size = New Size(nColWid(Count), nHeight - 45)
                    Dim bmpCombo As New Bitmap(oComboBox.Width, oComboBox.Height)
                    oComboBox.DrawToBitmap(bmpCombo, New Rectangle(0, 0, bmpCombo.Width, bmpCombo.Height))
                    e.Graphics.DrawImage(bmpCombo, New Point(nColPos(Count), nTopMargin))
                    bmpCombo.Dispose()
                    Using oBrush As New SolidBrush(oCell.InheritedStyle.ForeColor)
                        ' The value is drawn over the rendered combo box, starting 1 unit in and
                        ' 16 units narrower than the cell. The CStr results are added numerically.
                        e.Graphics.DrawString(oCell.Value.ToString, _
                        oCell.InheritedStyle.Font, oBrush, _
                        New RectangleF(CStr(nColPos(Count)) + 1, nTopMargin, CStr(nColWid(Count)) - 16, nHeight - 45), oStringFormatComboBox)
                    End Using
                ElseIf ColTypes(Count) Is GetType(DataGridViewImageColumn) Then
                    Dim oCellSize As Rectangle = New Rectangle(nColPos(Count), nTopMargin, nColWid(Count), nHeight - 45)
                    Dim oImageSize As Size = CType(oCell.Value, Image).Size
                    ' Centres the image at its natural size. A 16-wide image in an 80-wide cell
                    ' starts 32 units from the cell's left edge.
                    e.Graphics.DrawImage(oCell.Value, _
                    New Rectangle(CStr(nColPos(Count)) + CInt((CStr(oCellSize.Width) - oImageSize.Width) / 2), _
                        nTopMargin + CInt((oCellSize.Height - oImageSize.Height) / 2), _
                        CType(oCell.Value, Image).Width, CType(oCell.Value, Image).Height))
                End If
                ' Every cell gets a black border, whatever its type.
                e.Graphics.DrawRectangle(Pens.Black, New Rectangle(nColPos(Count), nTopMargin, nColWid(Count), nHeight - 45))
                Count += 1
            Next
            ' Grid rows 0 to 11 are read as January to December. Each asks
            ' form1.retorna_calcular_horas_calendario for the month's first to last day under this
            ' calendar code. The date strings are day/month/year, so CDate must parse them in that
            ' order under the current culture.
            Select Case nRowPos
                Case 0
                    total_horas = My.Forms.form1.retorna_calcular_horas_calendario(CDate("01/01/" + Me.año_Calendario.Text), CDate("31/01/" + Me.año_Calendario.Text), Me.cod_calendario.Text)
                Case 1
                    ' "29/02" is tried first; in a non-leap year CDate throws, and the Catch
                    ' retries with the 28th. The Catch also catches any exception thrown by the
                    ' calculation itself.
                    Try
                        total_horas = My.Forms.form1.retorna_calcular_horas_calendario(CDate("01/02/" + Me.año_Calendario.Text), CDate("29/02/" + Me.año_Calendario.Text), Me.cod_calendario.Text)
                    Catch
                        total_horas = My.Forms.form1.retorna_calcular_horas_calendario(CDate("01/02/" + Me.año_Calendario.Text), CDate("28/02/" + Me.año_Calendario.Text), Me.cod_calendario.Text)
                    End Try
                Case 2
                    total_horas = My.Forms.form1.retorna_calcular_horas_calendario(CDate("01/03/" + Me.año_Calendario.Text), CDate("31/03/" + Me.año_Calendario.Text), Me.cod_calendario.Text)
                Case 3
                    total_horas = My.Forms.form1.retorna_calcular_horas_calendario(CDate("01/04/" + Me.año_Calendario.Text), CDate("30/04/" + Me.año_Calendario.Text), Me.cod_calendario.Text)
                Case 4
                    total_horas = My.Forms.form1.retorna_calcular_horas_calendario(CDate("01/05/" + Me.año_Calendario.Text), CDate("31/05/" + Me.año_Calendario.Text), Me.cod_calendario.Text)
                Case 5
                    total_horas = My.Forms.form1.retorna_calcular_horas_calendario(CDate("01/06/" + Me.año_Calendario.Text), CDate("30/06/" + Me.año_Calendario.Text), Me.cod_calendario.Text)
                Case 6
                    total_horas = My.Forms.form1.retorna_calcular_horas_calendario(CDate("01/07/" + Me.año_Calendario.Text), CDate("31/07/" + Me.año_Calendario.Text), Me.cod_calendario.Text)
                Case 7
                    total_horas = My.Forms.form1.retorna_calcular_horas_calendario(CDate("01/08/" + Me.año_Calendario.Text), CDate("31/08/" + Me.año_Calendario.Text), Me.cod_calendario.Text)
                Case 8
                    total_horas = My.Forms.form1.retorna_calcular_horas_calendario(CDate("01/09/" + Me.año_Calendario.Text), CDate("30/09/" + Me.año_Calendario.Text), Me.cod_calendario.Text)
                Case 9
                    total_horas = My.Forms.form1.retorna_calcular_horas_calendario(CDate("01/10/" + Me.año_Calendario.Text), CDate("31/10/" + Me.año_Calendario.Text), Me.cod_calendario.Text)
                Case 10
                    total_horas = My.Forms.form1.retorna_calcular_horas_calendario(CDate("01/11/" + Me.año_Calendario.Text), CDate("30/11/" + Me.año_Calendario.Text), Me.cod_calendario.Text)
                Case 11
                    total_horas = My.Forms.form1.retorna_calcular_horas_calendario(CDate("01/12/" + Me.año_Calendario.Text), CDate("31/12/" + Me.año_Calendario.Text), Me.cod_calendario.Text)
            End Select
            valor_devolver = "0"
            horas_Str = "0"
            minute_Str = "0"
            seconds_Str = "0"
            ' Only Day and time of day are read from the Date: each day beyond the first adds 24
            ' hours. For example, day 3 at 05:30:00 gives 48 + 5 = 53, printed as "53:30:00".
            horas_Str = 24 * (total_horas.Day - 1)
            horas_Str = Int(horas_Str) + total_horas.Hour
            ' Pads hours, minutes and seconds to at least two digits. Hours of 100 or more print
            ' with three digits.
            If Len(horas_Str) = 1 Then
                horas_Str = "0" + horas_Str
            End If
            minute_Str = total_horas.Minute
            If Len(minute_Str) = 1 Then
                minute_Str = "0" + minute_Str
            End If
            seconds_Str = total_horas.Second
            If Len(seconds_Str) = 1 Then
                seconds_Str = "0" + seconds_Str
            End If
            valor_devolver = horas_Str + ":" + minute_Str + ":" + seconds_Str
            ' The total goes in the same 250-wide box as the "Nº Horas" label, 5 units below this
            ' row's top.
            Using oBrush As New SolidBrush(Me.desc_op_1.ForeColor)
                e.Graphics.DrawString(valor_devolver, Me.desc_op_1.Font, oBrush, _
                    New RectangleF(nColPos(Count - 1) + 20, nTopMargin + 5, 250, 20), oStringFormat)
            End Using
            ' Advances the field-level cursor only after the row is fully drawn, so a page break
            ' never skips a row.
            nRowPos += 1
            nRow += 1
        End While

        ' Reached only when every row has been printed, so this footer ends the job.
        DrawFooter(e, nRow)
        e.HasMorePages = False


    End Sub

End Class
