''' <summary>
''' Lets the user choose two dates from pop-up month calendars, run a search and export its results.
''' Clicking either date box shows its calendar (MC1 or MC2), picking a date writes it into that
''' box, and the calendar hides when it loses focus. Button1 calls form1 to fill the event listing
''' and log a notification, then enables Button2, which exports DataGrid4 through form1.
''' </summary>
Public Class Listado_Eventos_especiales

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub
    ''' <summary>
    ''' Only makes the calendar visible; MC1_LostFocus hides it again, so the two handlers toggle
    ''' it.
    ''' </summary>
    Private Sub fechalistados1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fechalistados1.Click
        MC1.Visible = True
    End Sub

    ''' <summary>
    ''' Overwrites the pressed key's character, so the box's text is meant to come from
    ''' MC1_DateChanged.
    ''' </summary>
    Private Sub fechalistados1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles fechalistados1.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub fechalistados1_SystemColorsChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fechalistados1.SystemColorsChanged

    End Sub

    Private Sub fechalistados1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fechalistados1.TextChanged

    End Sub
    ''' <summary>
    ''' e.Start is the first day of the selected range, written as a zero-padded, dash-separated
    ''' year-month-day string, for example four-digit year, two-digit month and two-digit day.
    ''' </summary>
    Private Sub MC1_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MC1.DateChanged

        fechalistados1.Text = e.Start.ToString("yyyy-MM-dd")

    End Sub
    ''' <summary>
    ''' Hides the calendar once focus moves elsewhere, so it does not stay over the form after a
    ''' pick.
    ''' </summary>
    Private Sub MC1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MC1.LostFocus
        MC1.Visible = False
    End Sub

    Private Sub MC2_DateChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MC2.DateChanged
        fechalistados2.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub

    Private Sub fechalistados2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fechalistados2.Click
        MC2.Visible = True
    End Sub

    Private Sub fechalistados2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles fechalistados2.KeyPress
        e.KeyChar = ""
    End Sub
    Private Sub fechalistados2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fechalistados2.TextChanged

    End Sub
    Private Sub MC2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MC2.LostFocus
        MC2.Visible = False
    End Sub
    ''' <summary>
    ''' Both calls go to form1; this form holds no data of its own.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        form1.showgrid_list_Eventos_Esp()
        form1.insertar_notificacion("Buscado listado de eventos especiales", "0")
        ' Export stays unavailable until at least one search has run.
        Button2.Enabled = True
    End Sub

    Private Sub usuarioslistados_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles usuarioslistados.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub usuarioslistados_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles usuarioslistados.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Passes DataGrid4 to form1, so export uses whatever that grid currently shows.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        form1.Exportar(DataGrid4)
    End Sub

    Private Sub Listado_Eventos_especiales_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub tipo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.KeyChar = ""
    End Sub

    Private Sub tipo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub DataGrid4_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        ' Hides rather than closes, so the form instance and its field values persist for the next
        ' Show.
        Me.Hide()
    End Sub
End Class
