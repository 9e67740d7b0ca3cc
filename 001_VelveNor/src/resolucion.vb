Imports DxVBLib

Module resolucion

    Public DirectX As DirectX7
    Public DirectDraw As DirectDraw7
    Public Sub Main()
        DirectX = New DxVBLib.DirectX7
        DirectDraw = DirectX.DirectDrawCreate("")


        ' True selects 1024x600, False selects 1024x768, both in 32-bit colour.
        If My.Settings.resolucion = True Then
            ' A refresh rate of 0 keeps the adapter's default rate.
            DirectDraw.SetDisplayMode(1024, 600, 32, 0, CONST_DDSDMFLAGS.DDSDM_DEFAULT)
        Else
            DirectDraw.SetDisplayMode(1024, 768, 32, 0, CONST_DDSDMFLAGS.DDSDM_DEFAULT)
        End If
        Mostrar_dias_calendarios()
        Application.EnableVisualStyles()
        Vigilar_dialogos()
        Application.Run(My.Forms.form1)

    End Sub

    ''' <summary>
    ''' Mono's MonthCalendar draws its days and day names with a copy of GenericTypographic, whose
    ''' LineLimit hides every text taller than its cell, as each day is under Mono: the pop-up
    ''' calendars showed only their header and "Today". Without it they show their day grid (each
    ''' calendar takes its copy when it is made, so this runs before any form).
    ''' </summary>
    Public Sub Mostrar_dias_calendarios()
        System.Drawing.StringFormat.GenericTypographic.FormatFlags = System.Drawing.StringFormat.GenericTypographic.FormatFlags And Not System.Drawing.StringFormatFlags.LineLimit
    End Sub

    ''' <summary>
    ''' A date box that takes its date from its pop-up calendar as yyyy-MM-dd, as listfich's do: a click
    ''' shows the calendar, a day chosen fills the box, typed keys are dropped, the calendar hides when
    ''' it loses the focus.
    ''' </summary>
    Public Sub Fecha_de_calendario(ByVal caja As TextBox, ByVal mc As MonthCalendar)
        AddHandler caja.Click, Sub() mc.Visible = True
        AddHandler caja.KeyPress, Sub(s As Object, e As KeyPressEventArgs) e.KeyChar = ""
        AddHandler mc.DateChanged, Sub(s As Object, e As DateRangeEventArgs) caja.Text = e.Start.ToString("yyyy-MM-dd")
        AddHandler mc.LostFocus, Sub() mc.Visible = False
    End Sub

    ' The modal dialogs shown, in the order they were opened.
    Private ReadOnly m_oDialogos As New List(Of Form)

    ''' <summary>
    ''' Under Mono a dialog that ends with Hide ends its ShowDialog, but the windows under it stay
    ''' disabled. A timer (it ticks in every message loop, DoEvents' too) enables again the
    ''' innermost dialog still shown, or every window once none is, and each dialog once it is hidden.
    ''' </summary>
    Public Sub Vigilar_dialogos()
        Dim t As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               ' A dialog hidden while a dialog of its own left it disabled is enabled for its next ShowDialog.
                               For Each f As Form In m_oDialogos.Where(Function(x) Not (x.Modal AndAlso x.Visible) AndAlso Not x.IsDisposed)
                                   f.Enabled = True
                               Next
                               m_oDialogos.RemoveAll(Function(f) Not (f.Modal AndAlso f.Visible))
                               m_oDialogos.AddRange(Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal AndAlso f.Visible AndAlso Not m_oDialogos.Contains(f)).ToList())
                               If m_oDialogos.Count > 0 Then
                                   m_oDialogos.Last().Enabled = True
                               Else
                                   For Each f As Form In Application.OpenForms
                                       f.Enabled = True
                                   Next
                               End If
                               ' Mono draws no Opacity without a compositor: a window faded out to 0 is hidden instead, at
                               ' full opacity for its next Show.
                               For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Visible AndAlso x.Opacity = 0).ToList()
                                   f.Hide()
                                   f.Opacity = 1
                               Next
                           End Sub
        t.Start()
    End Sub

End Module
