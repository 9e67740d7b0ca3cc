Public Class tarifas
    ' The exception day under its headings, after the week's lists: TPV and date, then one row per hour
    ' with the controls guardar_excep and modificar_excep read for it (tariff ComboBox385, then 360 down
    ' to 338; family ComboBox384 down to 361; discount TextBox192 down to 169); the days and buttons below.
    Private Sub tarifas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim y0 As Integer = ComboBox336.Bottom + 20
        Controls.Add(New Label With {.Text = "Excepción: TPV y Fecha", .Location = New Point(10, y0 + 3), .AutoSize = True})
        ComboBox49.Location = New Point(166, y0) : TextBox193.Location = New Point(322, y0)
        For i As Integer = 0 To 23
            Dim x As Integer = 10 + (i \ 12) * 540, y As Integer = y0 + 55 + (i Mod 12) * 27
            If i Mod 12 = 0 Then
                For c As Integer = 0 To 3
                    Controls.Add(New Label With {.Text = {"Hora", "Tarifa", "Familia", "Dto"}(c), .Location = New Point(x + {0, 50, 115, 370}(c), y - 22), .AutoSize = True})
                Next
            End If
            Controls.Add(New Label With {.Text = Format(i, "00") & ":00", .Location = New Point(x, y + 3), .AutoSize = True})
            Controls("ComboBox" & If(i = 0, 385, 361 - i)).SetBounds(x + 50, y, 60, 21)
            Controls("ComboBox" & (384 - i)).SetBounds(x + 115, y, 250, 21)
            Controls("TextBox" & (192 - i)).SetBounds(x + 370, y, 60, 20)
        Next
        y0 += 55 + 12 * 27 + 10
        DataGridView1.Location = New Point(10, y0) : Button1.Location = New Point(756, y0) : Button2.Location = New Point(912, y0)
        Label396.Location = New Point(756, y0 + 40) : Button3.Location = New Point(10, DataGridView1.Bottom + 6)
    End Sub

    ' The till is sent as its list position in ComboBox49, as guardar_excep stores it.
    Private Sub ComboBox49_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox49.SelectedIndexChanged
        form1.llenarexcep(CStr(ComboBox49.SelectedIndex))
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If e.RowIndex < 0 Then Exit Sub
        Label396.Text = Format(DataGridView1.Rows(e.RowIndex).Cells(0).Value, "yyyy/MM/dd")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If TextBox193.Text = "" Then MsgBox("Introduzca la fecha de la excepción") : Exit Sub
        form1.guardar_excep()
        form1.llenarexcep(CStr(ComboBox49.SelectedIndex))
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If Label396.Text = "" Then MsgBox("Seleccione una excepción") : Exit Sub
        form1.modificar_excep(CStr(ComboBox49.SelectedIndex))
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Hide()
    End Sub
End Class
