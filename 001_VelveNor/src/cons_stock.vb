' Shows a stock query form whose search text refreshes a grid through form1, and prints that grid
' page by page on the invoice printer named in My.Settings. The print button saves the grid's row
' and column counts in fields. PrintDocument then calls prt_PrintPage once per page. Each call
' draws a header with the logo and the empresa form's company data, then draws grid rows from the
' shared row index f until the page is full. The fields f and pagina carry the position from one
' page call to the next. They are reset only after Print returns, so each print starts from row 0
' and page 1.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System
Imports System.Drawing.Printing

Public Class cons_stock

    ''' <summary>
    ''' Index of the next grid row to print. It persists across PrintPage calls, so each page
    ''' continues where the previous one stopped.
    ''' </summary>
    Dim f As Integer
    Dim c As Integer
    Dim ft As Integer
    Dim ct As Integer
    ''' <summary>
    ''' Grid size saved by Button2_Click before printing; prt_PrintPage loops over these rather than
    ''' the live grid.
    ''' </summary>
    Dim Filas As Integer
    Dim Columnas As Integer
    Dim datgr As DataGridView
    ''' <summary>
    ''' Page number shown in the footer. prt_PrintPage advances it when another page follows.
    ''' </summary>
    Dim pagina As Integer = 1

    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        form1.showgridbus_compro_stock(que.Text)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Hide()
    End Sub

    Private Sub prt_PrintPage(ByVal sender As System.Object, _
  ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim useFont As Font
        Dim myImage As Image = Nothing

        Dim topMargin As Single = e.MarginBounds.Top
        Dim leftMargin As Single = e.MarginBounds.Left
        Dim lines As Single
        Dim counter As Integer = pagina
        Dim pt As New PointF()
        useFont = New Font("Arial", 14, FontStyle.Bold)

        Dim useFont2 As Font = New Font("Arial", 8, FontStyle.Bold)

        ' A missing or unreadable logo file is ignored, and the page is printed without the image.
        Try
            myImage = Image.FromFile(Application.StartupPath + "\logotipo2.jpg")
        Catch ex As Exception

        End Try
        pt.X = 15
        pt.Y = 15
        If myImage IsNot Nothing Then
            e.Graphics.DrawImage(myImage, pt)
            myImage.Dispose()
        End If
        e.Graphics.DrawString("D-TPV - Listado de Stock", useFont, Brushes.Black, 130, 120)
        topMargin += useFont.GetHeight(e.Graphics)

        topMargin += lines

        Dim useFont3 As Font = New Font("Arial", 8, FontStyle.Regular)
        e.Graphics.DrawString(empresa.nempresa.Text, useFont3, Brushes.Black, 500, 35)
        topMargin += useFont3.GetHeight(e.Graphics)

        topMargin += lines
        e.Graphics.DrawString(empresa.nif.Text, useFont3, Brushes.Black, 500, 50)
        topMargin += useFont3.GetHeight(e.Graphics)

        topMargin += lines
        e.Graphics.DrawString(empresa.direccion.Text, useFont3, Brushes.Black, 500, 65)
        topMargin += useFont3.GetHeight(e.Graphics)

        topMargin += lines
        e.Graphics.DrawString(empresa.telefono.Text, useFont3, Brushes.Black, 500, 80)
        topMargin += useFont3.GetHeight(e.Graphics)

        topMargin += lines


        Dim k As Integer = 0
        Dim Marg = 175
        Dim MargEnc As Single = 175
        ' Running x position of the current column. It advances 30 after column 0, 270 after
        ' column 1 and 50 after every later column, so columns start at x 10, 40, 310, 360, 410
        ' and so on.
        Dim Inc As Integer = 10

        'Fin encabezado

        'Imprimiendo celdas de grilla
        For c = 0 To Columnas - 1
            e.Graphics.DrawString(datgr.Columns(c).Name, useFont2, Brushes.Black, Inc, MargEnc)
            If c = 0 Then
                Inc = Inc + 30
            ElseIf c = 1 Then
                Inc = Inc + 270
            ElseIf c = 2 Then
                Inc = Inc + 50
            Else
                Inc = Inc + 50
            End If
        Next

        ' Data rows start one text line below the header row at y 175.
        MargEnc = MargEnc + useFont3.GetHeight(e.Graphics)


        Marg = Marg + 15
        Inc = 10
        Dim mystring() As String = Nothing
        ' Rows are drawn until every row is printed or y reaches 1020. This leaves room for the
        ' footer drawn at y 1085.
        While f < Filas And MargEnc < 1020


            For c = 0 To Columnas - 1
                e.Graphics.DrawString(CStr(datgr.Item(c, f).Value), useFont3, Brushes.Black, Inc, MargEnc)
                If c = 0 Then
                    Inc = Inc + 30
                ElseIf c = 1 Then
                    Inc = Inc + 270
                ElseIf c = 2 Then
                    Inc = Inc + 50
                Else
                    Inc = Inc + 50
                End If
            Next

            MargEnc = MargEnc + useFont3.GetHeight(e.Graphics)
            k = k + 1
            Marg = Marg + 15
            mystring = Nothing
            ' Back to the left edge before the next row, matching the header layout.
            Inc = 10
            f = f + 1
        End While

        'Imprimiendo Footer
        MargEnc = MargEnc + lines
        MargEnc = MargEnc + lines

        e.Graphics.DrawString("Informe Generado por D-TPV el dia: " + Now.ToString + " - Pag. " + CStr(counter), useFont3, Brushes.Black, 10, 1085)
        MargEnc = MargEnc + useFont3.GetHeight(e.Graphics)
        MargEnc = MargEnc + lines
        ' While rows remain, HasMorePages makes PrintDocument call this handler again, and pagina
        ' keeps the next page number for that call.
        If f < Filas Then
            e.HasMorePages = True
            counter = counter + 1
            pagina = counter
        Else
            e.HasMorePages = False
        End If

        ' Runs at the end of every page call, so one notification is logged per printed page.
        form1.insertar_notificacion("Consultado stock " + que.Text, "0")

        useFont.Dispose()
        useFont2.Dispose()
        useFont3.Dispose()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        If My.Settings.impresora_facturas = "" Or My.Settings.impresora_facturas = "Ninguna" Then
            MsgBox("Por favor, primero seleccione impresora")
        Else
            ' Saves the grid and its size for prt_PrintPage to read during printing.
            datgr = DataGrid5

            Filas = datgr.RowCount
            Columnas = datgr.ColumnCount

            Dim prt As New PrintDocument()
            prt.PrinterSettings.PrinterName = My.Settings.impresora_facturas
            ' The handler is attached to a new PrintDocument on each click, so it serves only this
            ' print job.
            AddHandler prt.PrintPage, AddressOf prt_PrintPage

            Try
                prt.Print()
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
            form1.insertar_notificacion("Imprimida consulta de stock", "0")
            ' The row index and page number are reset after Print returns, so the next print
            ' starts from the first row on page 1.
            f = 0
            pagina = 1
        End If
    End Sub

    Private Sub que_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles que.TextChanged
        ' The search runs on every keystroke, the same call Button22 makes on demand.
        form1.showgridbus_compro_stock(que.Text)
    End Sub
End Class
