''' <summary>
''' Lets the user choose which entries of the main form's menu are shown. Each check box toggles one
''' menu item on form1 and stores its state in application settings as the string "1" or "0". Each
''' handler calls My.Settings.Save right away, so a choice persists even if Button1 is never
''' pressed. CheckBox4 governs a group box of further options; unchecking it hides that group here
''' and on two other forms, and clears six dependent boxes, whose own handlers then hide their menu
''' items and store "0". Button1 marks the adaptation as done and hides the form rather than closing
''' it.
''' </summary>
Public Class adap_22
    Private Sub v_u_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles v_u.CheckedChanged
        Dim v As String
        ' Checked maps to "1" and a visible Usuarios menu item; unchecked maps to "0" and a hidden
        ' item. The handlers below follow the same mapping for their own item and setting.
        If v_u.Checked = True Then
            v = "1"
            form1.UsuariosToolStripMenuItem1.Visible = True
        Else
            form1.UsuariosToolStripMenuItem1.Visible = False
            v = "0"
        End If

        ' Saving inside the handler means every single toggle is written at once, not batched
        ' until the form is dismissed.
        My.Settings.v_usuarios = v
        My.Settings.Save()

    End Sub

    Private Sub v_ds_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles v_ds.CheckedChanged
        Dim v As String
        If v_ds.Checked = True Then
            v = "1"
            form1.DepartamentosToolStripMenuItem1.Visible = True
        Else
            form1.DepartamentosToolStripMenuItem1.Visible = False
            v = "0"
        End If

        My.Settings.v_depa = v
        My.Settings.Save()

    End Sub


    Private Sub v_lf_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles v_lf.CheckedChanged
        Dim v As String
        If v_lf.Checked = True Then
            v = "1"
            form1.FichajesToolStripMenuItem1.Visible = True
        Else
            form1.FichajesToolStripMenuItem1.Visible = False
            v = "0"
        End If

        My.Settings.v_lista_fich = v
        My.Settings.Save()

    End Sub

    Private Sub v_li_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles v_li.CheckedChanged

        Dim v As String
        If v_li.Checked = True Then
            v = "1"
            form1.IncidenciasToolStripMenuItem1.Visible = True
        Else
            form1.IncidenciasToolStripMenuItem1.Visible = False
            v = "0"
        End If

        My.Settings.v_lista_inci = v
        My.Settings.Save()

    End Sub

    Private Sub v_la_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles v_la.CheckedChanged
        Dim v As String
        If v_la.Checked = True Then
            v = "1"
            form1.ListadoDeAccesosToolStripMenuItem.Visible = True
        Else
            form1.ListadoDeAccesosToolStripMenuItem.Visible = False
            v = "0"
        End If

        My.Settings.v_lista_Acc = v
        My.Settings.Save()
    End Sub

    Private Sub v_hc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles v_hc.CheckedChanged
        Dim v As String
        If v_hc.Checked = True Then
            v = "1"
            form1.HorariosToolStripMenuItem1.Visible = True
        Else
            form1.HorariosToolStripMenuItem1.Visible = False
            v = "0"
        End If

        My.Settings.v_ho_cal = v
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Governs form1.ToolStripMenuItem9 and the v_cod_acc_Temp setting.
    ''' </summary>
    Private Sub v_cat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles v_cat.CheckedChanged
        Dim v As String
        If v_cat.Checked = True Then
            v = "1"
            form1.ToolStripMenuItem9.Visible = True
        Else
            form1.ToolStripMenuItem9.Visible = False
            v = "0"
        End If

        ' The flag is saved under v_cod_acc_Temp, so code that reads this choice must use that
        ' setting name.
        My.Settings.v_cod_acc_Temp = v
        My.Settings.Save()
    End Sub
    ''' <summary>
    ''' This box and the five handlers after it belong to the group controlled by CheckBox4, which
    ''' clears them when it is unchecked.
    ''' </summary>
    Private Sub v_fa_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles v_fa.CheckedChanged
        Dim v As String
        If v_fa.Checked = True Then
            v = "1"
            form1.FamiliasToolStripMenuItem.Visible = True
        Else
            form1.FamiliasToolStripMenuItem.Visible = False
            v = "0"
        End If

        My.Settings.v_fam_art = v
        My.Settings.Save()

    End Sub

    Private Sub v_os_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles v_os.CheckedChanged
        Dim v As String
        If v_os.Checked = True Then
            v = "1"
            form1.OfertasStockToolStripMenuItem.Visible = True
        Else
            form1.OfertasStockToolStripMenuItem.Visible = False
            v = "0"
        End If

        My.Settings.v_of_sto = v
        My.Settings.Save()

    End Sub

    Private Sub v_rc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles v_rc.CheckedChanged
        Dim v As String
        If v_rc.Checked = True Then
            v = "1"
            form1.ReservasToolStripMenuItem.Visible = True
        Else
            form1.ReservasToolStripMenuItem.Visible = False
            v = "0"
        End If

        My.Settings.v_reser = v
        My.Settings.Save()
    End Sub

    Private Sub v_va_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles v_va.CheckedChanged
        Dim v As String
        If v_va.Checked = True Then
            ' The order here differs from the other handlers, with visibility set before v, but
            ' the stored result is the same.
            form1.VentasToolStripMenuItem.Visible = True
            v = "1"
        Else
            form1.VentasToolStripMenuItem.Visible = False
            v = "0"
        End If

        My.Settings.v_ventas = v
        My.Settings.Save()


    End Sub

    Private Sub v_lt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles v_lt.CheckedChanged
        Dim v As String
        If v_lt.Checked = True Then
            v = "1"
            form1.LocalesYTPVsToolStripMenuItem.Visible = True
        Else
            form1.LocalesYTPVsToolStripMenuItem.Visible = False
            v = "0"
        End If

        My.Settings.v_local = v
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Governs form1.ToolStripMenuItem2 and the v_confi_tpv setting.
    ''' </summary>
    Private Sub v_ct_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles v_ct.CheckedChanged
        Dim v As String
        If v_ct.Checked = True Then
            v = "1"
            form1.ToolStripMenuItem2.Visible = True
        Else
            form1.ToolStripMenuItem2.Visible = False
            v = "0"
        End If

        My.Settings.v_confi_tpv = v
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' When checked, this only reveals GroupBox8 and leaves the dependent boxes as they were. It
    ''' does not restore boxes that an earlier uncheck cleared.
    ''' </summary>
    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        Dim v As String
        If CheckBox4.Checked = True Then
            v = "1"
            GroupBox8.Visible = True
        Else
            GroupBox8.Visible = False
            ' The matching group boxes on listcama and altacama are hidden here, but checking
            ' CheckBox4 again does not show them.
            listcama.GroupBox8.Visible = False
            altacama.GroupBox8.Visible = False
            ' A change to Checked raises each box's CheckedChanged, so every dependent box that
            ' was ticked hides its menu item and saves "0". A box that is already unchecked raises
            ' nothing and is left alone.
            v_fa.Checked = False
            v_os.Checked = False
            v_rc.Checked = False
            v_va.Checked = False
            v_lt.Checked = False

            v_ct.Checked = False
            v = "0"
        End If

        ' The flag is saved locally first, and the freshly saved value is then passed on.
        My.Settings.usar_tpv = v
        My.Settings.Save()
        ' Sends the same "1"/"0" value to form1.insertar_Configuracion under the key "us_tpv.dp",
        ' with True as the third argument.
        form1.insertar_Configuracion("us_tpv.dp", My.Settings.usar_tpv, True)

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Marks the adaptation as completed in settings. The individual visibility flags were
        ' already saved by their handlers.
        My.Settings.adaptado_22 = "1"
        My.Settings.Save()
        ' Hide keeps this instance alive, so its check box states remain when it is shown again.
        Me.Hide()
    End Sub
End Class
