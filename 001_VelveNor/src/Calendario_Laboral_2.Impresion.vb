' Prints the calendar grid datagrid1 as a table, with one grid row per month and an hours total
' for that month at the end of each row. The PrintPage handler runs once for each page. On the
' first page it measures the columns into Static lists that later pages reuse. It then draws rows
' from the shared nRowPos onward until the page is full. At that point it draws the footer,
' advances nPageNo, sets NewPage and asks for another page. NewPage makes the next page begin with
' the title and a column header strip.
Imports System.Data.SqlClient
Imports System.Drawing.Printing


Partial Public Class Calendario_Laboral_2
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Relies on nPageNo being 1, nRowPos pointing at the first row to print and NewPage being set
    ''' when a job begins, since this handler only ever advances them.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        ' Starts at zero on each call, so it counts only the rows drawn on the current page.
        Dim nCurrentRow As Int16
        Static oColumnLefts As New ArrayList
        Static oColumnWidths As New ArrayList
        Static oColumnTypes As New ArrayList
        Static nHeight As Int16

        Dim i, nWidth, nLeftMargin, nTopMargin As Int16
        Dim oColumn As DataGridViewColumn
        Dim oCell As DataGridViewCell
        Dim Row As DataGridViewRow
        Dim Bmp As Bitmap
        Dim bmCombo As Bitmap
        Dim total_horas As Date

        Dim texto_horas, horas_Str, minutos_Str, segundos_Str As String

        ' The title joins the calendar code and name and is rebuilt on every page.
        Header = Me.cod_calendario.Text + " " + Me.calendario.Text


        nTopMargin = e.MarginBounds.Top
        nLeftMargin = e.MarginBounds.Left

        ' Column positions, widths and types are measured only on the first page. The Static lists
        ' and nHeight keep them for later pages, which is why the lists are cleared only here.
        If nPageNo = 1 Then
            oColumnLefts.Clear()
            oColumnWidths.Clear()
            oColumnTypes.Clear()

            For Each oColumn In datagrid1.Columns

                ' Scales the on-screen width to the printable width. The expression reduces to
                ' Width * MarginBounds.Width / nTotalWidth, so a 40-wide column with nTotalWidth
                ' 800 on a 600-wide margin prints 30 wide.
                nWidth = CType(Math.Floor(oColumn.Width / nTotalWidth * nTotalWidth * (e.MarginBounds.Width / nTotalWidth)), Int16)

                ' nHeight is overwritten for every column, so it ends as the header height
                ' measured for the last column. Every header and row box below is drawn nHeight -
                ' 45 tall.
                nHeight = e.Graphics.MeasureString(oColumn.HeaderText, oColumn.InheritedStyle.Font, nWidth).Height


                ' Save width and height of headers

                oColumnLefts.Add(nLeftMargin)
                oColumnWidths.Add(nWidth)
                oColumnTypes.Add(oColumn.GetType)
                nLeftMargin += nWidth


            Next

        End If


        ' The loop continues from wherever the previous page stopped, because nRowPos lives
        ' outside this method.
        Do While nRowPos < datagrid1.Rows.Count

            Row = datagrid1.Rows(nRowPos)

            ' Breaks the page when the next row would reach the bottom margin. Returning with
            ' HasMorePages set makes the print system call the handler again.
            If nTopMargin + nHeight >= e.MarginBounds.Height + e.MarginBounds.Top Then

                DrawFooter(e, nCurrentRow)

                NewPage = True
                nPageNo += 1
                e.HasMorePages = True
                Exit Sub

            Else

                ' NewPage marks that the title and header strip still have to be drawn on this
                ' page; it is cleared once they are.
                If NewPage Then

                    ' Draw Header


                    Using hFont As New Font(datagrid1.Font, FontStyle.Bold)
                        ' The title sits above the top margin, raised by its own measured height
                        ' plus 13 units.
                        e.Graphics.DrawString(Header, hFont, Brushes.Black, e.MarginBounds.Left, e.MarginBounds.Top - _
                            e.Graphics.MeasureString(Header, hFont, e.MarginBounds.Width).Height - 13)
                    End Using

                    ' Draw Columns
                    nTopMargin = e.MarginBounds.Top
                    i = 0
                    For Each oColumn In datagrid1.Columns


                        If i = 0 Then

                            ' The first column's label is fixed text. String + 40 is evaluated
                            ' numerically, so the black fill runs 40 units wider than the outlined
                            ' cell.
                            e.Graphics.FillRectangle(Brushes.Black, New Rectangle(oColumnLefts(i), nTopMargin, CType(oColumnWidths(i), String) + 40, nHeight - 45))

                            e.Graphics.DrawRectangle(Pens.Black, New Rectangle(oColumnLefts(i), nTopMargin, oColumnWidths(i), nHeight - 45))

                            Using oBrush As New SolidBrush(oColumn.InheritedStyle.ForeColor)
                                e.Graphics.DrawString("Mes \ Dia", oColumn.InheritedStyle.Font, oBrush, New RectangleF(oColumnLefts(i), nTopMargin, oColumnWidths(i), nHeight - 45), oStringFormat)
                            End Using


                        Else

                            e.Graphics.FillRectangle(Brushes.Black, New Rectangle(oColumnLefts(i), nTopMargin, oColumnWidths(i), nHeight - 45))

                            e.Graphics.DrawRectangle(Pens.Black, New Rectangle(oColumnLefts(i), nTopMargin, oColumnWidths(i), nHeight - 45))

                            ' Other headers show only the first character of their text.
                            ' Even-indexed columns take desc_op_1's text colour, and odd ones take
                            ' the column's own.
                            If (i Mod 2) = 0 Then

                                Using oBrush As New SolidBrush(desc_op_1.ForeColor)
                                    e.Graphics.DrawString(Mid(oColumn.HeaderText, 1, 1), oColumn.InheritedStyle.Font, oBrush, New RectangleF(oColumnLefts(i), nTopMargin, oColumnWidths(i), nHeight - 45), oStringFormat)
                                End Using

                            Else

                                Using oBrush As New SolidBrush(oColumn.InheritedStyle.ForeColor)
                                    e.Graphics.DrawString(Mid(oColumn.HeaderText, 1, 1), oColumn.InheritedStyle.Font, oBrush, New RectangleF(oColumnLefts(i), nTopMargin, oColumnWidths(i), nHeight - 45), oStringFormat)
                                End Using

                            End If


                        End If


                        i += 1

                    Next


                    Using oBrush As New SolidBrush(desc_op_1.ForeColor)
                        ' After the loop i equals the column count, so i - 1 is the last column
                        ' and the label starts 20 units into it.
                        e.Graphics.DrawString("Nº Horas", desc_op_1.Font, oBrush, New RectangleF(oColumnLefts(i - 1) + 20, nTopMargin + 5, 250, 20), oStringFormat)
                    End Using

                    NewPage = False

                End If

                ' Moving down before drawing places the first row one row-height below the margin
                ' top, beneath the header strip drawn there.
                nTopMargin += (nHeight - 45)
                i = 0

                For Each oCell In Row.Cells

                    ' On a white background, a value shorter than three characters is drawn in
                    ' white and does not show on paper, while longer values use the cell's fore
                    ' colour. Coloured cells are filled with their back colour before the text is
                    ' drawn.
                    If oColumnTypes(i) Is GetType(DataGridViewTextBoxColumn) Or oColumnTypes(i) Is GetType(DataGridViewLinkColumn) Then
                        If (oCell.InheritedStyle.BackColor) = Drawing.Color.White Then
                            If Len(oCell.Value.ToString) < 3 Then
                                e.Graphics.DrawString(oCell.Value.ToString, oCell.InheritedStyle.Font, Brushes.White, New RectangleF(oColumnLefts(i), nTopMargin, oColumnWidths(i), nHeight - 45), oStringFormat)
                            Else
                                Using oBrush As New SolidBrush(oCell.InheritedStyle.ForeColor)
                                    e.Graphics.DrawString(oCell.Value.ToString, oCell.InheritedStyle.Font, oBrush, New RectangleF(oColumnLefts(i), nTopMargin, oColumnWidths(i), nHeight - 45), oStringFormat)
                                End Using
                            End If
                        Else
                            Using oBackBrush As New SolidBrush(oCell.InheritedStyle.BackColor)
                                e.Graphics.FillRectangle(oBackBrush, New Rectangle(oColumnLefts(i), nTopMargin, oColumnWidths(i), nHeight - 45))
                            End Using
                            Using oBrush As New SolidBrush(oCell.InheritedStyle.ForeColor)
                                e.Graphics.DrawString(oCell.Value.ToString, oCell.InheritedStyle.Font, oBrush, New RectangleF(oColumnLefts(i), nTopMargin, oColumnWidths(i), nHeight - 45), oStringFormat)
                            End Using
                        End If


                    ElseIf oColumnTypes(i) Is GetType(DataGridViewButtonColumn) Then
                        ' Button cells reuse the shared oButton control, sized to the cell and
                        ' rendered to a temporary bitmap that is drawn and then disposed.
                        oButton.Text = oCell.Value.ToString
                        oButton.Size = New Size(oColumnWidths(i), nHeight - 45)
                        Bmp = New Bitmap(oButton.Width, oButton.Height)
                        oButton.DrawToBitmap(Bmp, New Rectangle(0, 0, Bmp.Width, Bmp.Height))
                        e.Graphics.DrawImage(Bmp, New Point(oColumnLefts(i), nTopMargin))
                        Bmp.Dispose()

                    ElseIf oColumnTypes(i) Is GetType(DataGridViewCheckBoxColumn) Then
                        ' The check box is rendered at 14 by 14, centred on a white cell-sized
                        ' bitmap; for a 30 by 20 cell the offset is (8, 3).
                        oCheckbox.Size = New Size(14, 14)
                        oCheckbox.Checked = CType(oCell.Value, Boolean)
                        Dim bmCheckBox As Bitmap = New Bitmap(oColumnWidths(i), nHeight - 45)
                        Dim gr_obj As Graphics = Graphics.FromImage(bmCheckBox)
                        gr_obj.FillRectangle(Brushes.White, New Rectangle(0, 0, bmCheckBox.Width, bmCheckBox.Height))
                        oCheckbox.DrawToBitmap(bmCheckBox, New Rectangle(CType((bmCheckBox.Width - oCheckbox.Width) / 2, Int32), CType((bmCheckBox.Height - oCheckbox.Height) / 2, Int32), oCheckbox.Width, oCheckbox.Height))
                        e.Graphics.DrawImage(bmCheckBox, New Point(oColumnLefts(i), nTopMargin))
                        gr_obj.Dispose()
                        bmCheckBox.Dispose()

                    ElseIf oColumnTypes(i) Is GetType(DataGridViewComboBoxColumn) Then

                        ' The combo image is drawn without the cell value. The value is then
                        ' written over it, 1 unit in from the left and 16 units narrower than the
                        ' cell, keeping the text off the right-hand end of the box.
                        oComboBox.Size = New Size(oColumnWidths(i), nHeight - 45)
                        bmCombo = New Bitmap(oComboBox.Width, oComboBox.Height)
                        oComboBox.DrawToBitmap(bmCombo, New Rectangle(0, 0, bmCombo.Width, bmCombo.Height))
                        e.Graphics.DrawImage(bmCombo, New Point(oColumnLefts(i), nTopMargin))
                        bmCombo.Dispose()
                        Using oBrush As New SolidBrush(oCell.InheritedStyle.ForeColor)
                            e.Graphics.DrawString(oCell.Value.ToString, oCell.InheritedStyle.Font, oBrush, New RectangleF(CType(oColumnLefts(i), String) + 1, nTopMargin, CType(oColumnWidths(i), String) - 16, nHeight - 45), oStringFormatComboBox)
                        End Using

                    ElseIf oColumnTypes(i) Is GetType(DataGridViewImageColumn) Then
                        ' Image cells are centred, so a 16-wide image in a 30-wide cell starts 7
                        ' units in, and the same is done vertically.
                        Dim aViewRect = New Rectangle(oColumnLefts(i), nTopMargin, oColumnWidths(i), nHeight - 45)
                        Dim aCellSize As Size = CType(oCell.Value, Image).Size
                        e.Graphics.DrawImage(oCell.Value, New Rectangle(CType(oColumnLefts(i), String) + CType((CType(aViewRect.Width, String) - aCellSize.Width) / 2, Int32), nTopMargin + CType((aViewRect.Height - aCellSize.Height) / 2, Int32), CType(oCell.Value, Image).Width, CType(oCell.Value, Image).Height))

                    End If


                    ' Every cell gets a black outline whatever its column type.
                    e.Graphics.DrawRectangle(Pens.Black, New Rectangle(oColumnLefts(i), nTopMargin, oColumnWidths(i), nHeight - 45))

                    i += 1


                Next

                ' The row index picks the month, from 0 for January to 11 for December. The dates
                ' are built as day/month/year strings for CDate, so they rely on the current
                ' culture reading the day first. Rows past index 11 match no case and keep the
                ' earlier value of total_horas.
                Select Case nRowPos

                    Case 0
                        total_horas = form1.retorna_calcular_horas_calendario(CDate("01/01/" + año_Calendario.Text), CDate("31/01/" + año_Calendario.Text), cod_calendario.Text)

                    Case 1
                        Try
                            ' In a year without 29 February CDate throws, and the catch uses the
                            ' 28th as the month's last day.
                            total_horas = form1.retorna_calcular_horas_calendario(CDate("01/02/" + año_Calendario.Text), CDate("29/02/" + año_Calendario.Text), cod_calendario.Text)
                        Catch
                            total_horas = form1.retorna_calcular_horas_calendario(CDate("01/02/" + año_Calendario.Text), CDate("28/02/" + año_Calendario.Text), cod_calendario.Text)
                        End Try


                    Case 2
                        total_horas = form1.retorna_calcular_horas_calendario(CDate("01/03/" + año_Calendario.Text), CDate("31/03/" + año_Calendario.Text), cod_calendario.Text)


                    Case 3
                        total_horas = form1.retorna_calcular_horas_calendario(CDate("01/04/" + año_Calendario.Text), CDate("30/04/" + año_Calendario.Text), cod_calendario.Text)


                    Case 4
                        total_horas = form1.retorna_calcular_horas_calendario(CDate("01/05/" + año_Calendario.Text), CDate("31/05/" + año_Calendario.Text), cod_calendario.Text)


                    Case 5
                        total_horas = form1.retorna_calcular_horas_calendario(CDate("01/06/" + año_Calendario.Text), CDate("30/06/" + año_Calendario.Text), cod_calendario.Text)

                    Case 6
                        total_horas = form1.retorna_calcular_horas_calendario(CDate("01/07/" + año_Calendario.Text), CDate("31/07/" + año_Calendario.Text), cod_calendario.Text)

                    Case 7
                        total_horas = form1.retorna_calcular_horas_calendario(CDate("01/08/" + año_Calendario.Text), CDate("31/08/" + año_Calendario.Text), cod_calendario.Text)


                    Case 8
                        total_horas = form1.retorna_calcular_horas_calendario(CDate("01/09/" + año_Calendario.Text), CDate("30/09/" + año_Calendario.Text), cod_calendario.Text)


                    Case 9
                        total_horas = form1.retorna_calcular_horas_calendario(CDate("01/10/" + año_Calendario.Text), CDate("31/10/" + año_Calendario.Text), cod_calendario.Text)


                    Case 10
                        total_horas = form1.retorna_calcular_horas_calendario(CDate("01/11/" + año_Calendario.Text), CDate("30/11/" + año_Calendario.Text), cod_calendario.Text)


                    Case 11
                        total_horas = form1.retorna_calcular_horas_calendario(CDate("01/12/" + año_Calendario.Text), CDate("31/12/" + año_Calendario.Text), cod_calendario.Text)

                End Select


                texto_horas = "0"
                horas_Str = "0"
                minutos_Str = "0"
                segundos_Str = "0"

                ' total_horas carries a duration as a date, and each day past day 1 adds 24 hours.
                ' Day 8 with Hour 4 therefore gives 24 * 7 + 4 = 172.
                horas_Str = 24 * (total_horas.Day - 1)
                horas_Str = Int(horas_Str) + total_horas.Hour

                ' Pads one-digit values to two, so 5 becomes 05. Minutes and seconds are padded
                ' the same way, giving text such as 172:05:00.
                If Len(horas_Str) = 1 Then
                    horas_Str = "0" + horas_Str
                End If


                minutos_Str = total_horas.Minute
                If Len(minutos_Str) = 1 Then
                    minutos_Str = "0" + minutos_Str
                End If

                segundos_Str = total_horas.Second
                If Len(segundos_Str) = 1 Then
                    segundos_Str = "0" + segundos_Str
                End If

                texto_horas = horas_Str + ":" + minutos_Str + ":" + segundos_Str


                Using oBrush As New SolidBrush(desc_op_1.ForeColor)
                    ' Draws the total at the same position as the Nº Horas label, 5 units below
                    ' the row's top; here i equals the cell count.
                    e.Graphics.DrawString(texto_horas, desc_op_1.Font, oBrush, New RectangleF(oColumnLefts(i - 1) + 20, nTopMargin + 5, 250, 20), oStringFormat)
                End Using


                ' nRowPos persists across pages, while nCurrentRow is what DrawFooter receives for
                ' this page.
                nRowPos = nRowPos + 1
                nCurrentRow += 1

            End If

        Loop

        ' All rows have been printed, so the last page gets its footer and the job ends.
        DrawFooter(e, nCurrentRow)


        e.HasMorePages = False


    End Sub


End Class
