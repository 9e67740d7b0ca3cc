' Lets the user pick a 'Desde' and 'Hasta' date, run a search and export the results grid. The two
' date boxes are filled only from their month calendars: clicking a box shows its calendar, and
' the calendar hides again when it loses focus. The search and export work is done by form1, while
' this form only checks the dates first and enables Button2 after a search.
Imports MySql.Data.MySqlClient
Public Class fichtotal
  Public calendariousu As String
  Public horas_calen_usu As DateTime

  Private Sub fechalistados1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fechalistadosemp1.Click
    ' The calendar opened here is hidden by MC1_LostFocus, so it shows only while the user is
    ' picking a date.
    MC1.Visible = True
  End Sub

  Private Sub fechalistados1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles fechalistadosemp1.KeyPress
    ' Replacing every typed key with Chr(0) discards it, so the box can only be filled by the
    ' calendar.
    e.KeyChar = Chr(0)
  End Sub

  Private Sub fechalistados1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fechalistadosemp1.TextChanged
  End Sub

  Private Sub fechalistados2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fechalistadosemp2.Click
    MC2.Visible = True
  End Sub

  Private Sub fechalistados2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles fechalistadosemp2.KeyPress
    e.KeyChar = Chr(0)
  End Sub

  Private Sub fechalistados2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fechalistadosemp2.TextChanged
  End Sub


  Private Sub MC1_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MC1.DateChanged
    ' e.Start is the first day of the selected range, written with a four-digit year and
    ' zero-padded month and day, so the text always has the same layout.
    fechalistadosemp1.Text = e.Start.ToString("yyyy-MM-dd")
  End Sub

  Private Sub MC2_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MC2.DateChanged
    fechalistadosemp2.Text = e.Start.ToString("yyyy-MM-dd")
  End Sub

  Private Sub MC1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MC1.LostFocus
    MC1.Visible = False
  End Sub

  Private Sub MC2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MC2.LostFocus
    MC2.Visible = False
  End Sub

  Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
    ' A single empty box is enough to stop here, before form1 is called or a notification is
    ' logged.
    If fechalistadosemp1.Text = "" Or fechalistadosemp2.Text = "" Then
      MsgBox("Por favor seleccione fecha 'Desde' y fecha 'Hasta'")

      Exit Sub
    End If

    ' The table is built first, then the search is logged, and only then is export enabled.
    form1.creartablatempfichajestotales()
    form1.insertar_notificacion("Buscados fichajes totales", "0")
    Button2.Enabled = True
  End Sub

  Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

  End Sub

  Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

  End Sub

  Private Sub DataGrid4_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

  End Sub

  Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

  End Sub

  Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
    form1.Exportar(DataGrid4)
  End Sub

  Private Sub fichtotal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

  End Sub

  Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
    ' Hide keeps this form instance, so the chosen dates are still there when the form is shown
    ' again.
    Me.Hide()
  End Sub

  Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

  End Sub

  Private Sub DataGrid4_CellContentClick_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellContentClick

  End Sub
End Class
