' Gathers settings for fifteen numbered entries from combo boxes, check boxes and text boxes, and
' saves them through form1 when Button1 is pressed. Each control's value goes to
' form1.UPDATE_CONFIGURACION along with a fixed slot number, so the pairing of control to number
' is what links this form to the stored configuration. The values of the first two groups are also
' copied straight into same-named controls on form1, so that form shows them without reading the
' configuration again. Button2 only hides the form, and the load and label handlers do nothing.
Partial Public Class tipo_term
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves each control in a fixed order, one call per control, passing values exactly as read.
    ''' An unselected combo box therefore sends -1 and an indeterminate check box sends 2. Nothing
    ''' is rolled back, so if a call throws partway, the earlier slots stay written and the
    ''' confirmation is not shown.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click


      
        form1.insertar_notificacion("Guardados cambios en tipos de cliente", "0")
        ' Slots 27 to 30 hold the first four combo boxes. Entries 5 to 15 continue in a separate
        ' run starting at 79, so no single formula covers all fifteen entries.
        form1.UPDATE_CONFIGURACION(ComboBox1.SelectedIndex, 27)
        form1.UPDATE_CONFIGURACION(ComboBox2.SelectedIndex, 28)
        form1.UPDATE_CONFIGURACION(ComboBox3.SelectedIndex, 29)
        form1.UPDATE_CONFIGURACION(ComboBox4.SelectedIndex, 30)
        '---------------------------------------------------------
        form1.UPDATE_CONFIGURACION(tt5.SelectedIndex, 79)
        ' For tt5 to tt15 the slot is 74 plus the entry number, for example tt10 goes to 84 and
        ' tt15 to 89.
        form1.UPDATE_CONFIGURACION(tt6.SelectedIndex, 80)
        form1.UPDATE_CONFIGURACION(tt7.SelectedIndex, 81)
        form1.UPDATE_CONFIGURACION(tt8.SelectedIndex, 82)
        form1.UPDATE_CONFIGURACION(tt9.SelectedIndex, 83)
        form1.UPDATE_CONFIGURACION(tt10.SelectedIndex, 84)
        form1.UPDATE_CONFIGURACION(tt11.SelectedIndex, 85)
        form1.UPDATE_CONFIGURACION(tt12.SelectedIndex, 86)
        form1.UPDATE_CONFIGURACION(tt13.SelectedIndex, 87)
        form1.UPDATE_CONFIGURACION(tt14.SelectedIndex, 88)
        form1.UPDATE_CONFIGURACION(tt15.SelectedIndex, 89)

        ' Copies each index into the matching control on form1. The implicit Integer-to-String
        ' conversion writes it as decimal text, so index 2 becomes "2" and no selection becomes
        ' "-1".
        form1.tt5.Text = tt5.SelectedIndex
        form1.tt6.Text = tt6.SelectedIndex
        form1.tt7.Text = tt7.SelectedIndex
        form1.tt8.Text = tt8.SelectedIndex
        form1.tt9.Text = tt9.SelectedIndex
        form1.tt10.Text = tt10.SelectedIndex
        form1.tt11.Text = tt11.SelectedIndex
        form1.tt12.Text = tt12.SelectedIndex
        form1.tt13.Text = tt13.SelectedIndex
        form1.tt14.Text = tt14.SelectedIndex
        form1.tt15.Text = tt15.SelectedIndex

        '----------------------------------------------------------
        form1.tt1.Text = ComboBox1.SelectedIndex
        ' The first four entries are mirrored the same way, into tt1 to tt4, after the others. The
        ' order does not matter because each target is a separate control.
        form1.tt2.Text = ComboBox2.SelectedIndex
        form1.tt3.Text = ComboBox3.SelectedIndex
        form1.tt4.Text = ComboBox4.SelectedIndex

        ' CheckState is sent as its enum value: 0 for unchecked, 1 for checked and 2 for
        ' indeterminate. Check boxes 1 to 4 use slots 31 to 34.
        form1.UPDATE_CONFIGURACION(CheckBox1.CheckState, 31)
        form1.UPDATE_CONFIGURACION(CheckBox2.CheckState, 32)
        form1.UPDATE_CONFIGURACION(CheckBox3.CheckState, 33)
        form1.UPDATE_CONFIGURACION(CheckBox4.CheckState, 34)

        ' ch5 to ch15 use slot 85 plus the entry number, for example ch5 goes to 90 and ch15 to
        ' 100. This leaves a gap after 34, just as the combo boxes leave one after 30.
        form1.UPDATE_CONFIGURACION(ch5.CheckState, 90)
        form1.UPDATE_CONFIGURACION(ch6.CheckState, 91)
        form1.UPDATE_CONFIGURACION(ch7.CheckState, 92)
        form1.UPDATE_CONFIGURACION(ch8.CheckState, 93)
        form1.UPDATE_CONFIGURACION(ch9.CheckState, 94)
        form1.UPDATE_CONFIGURACION(ch10.CheckState, 95)
        form1.UPDATE_CONFIGURACION(ch11.CheckState, 96)
        form1.UPDATE_CONFIGURACION(ch12.CheckState, 97)
        form1.UPDATE_CONFIGURACION(ch13.CheckState, 98)
        form1.UPDATE_CONFIGURACION(ch14.CheckState, 99)
        form1.UPDATE_CONFIGURACION(ch15.CheckState, 100)

        ' The check states are mirrored into form1's conv_hex_1 to conv_hex_15 as text, so a
        ' checked box gives "1".
        form1.conv_hex_1.Text = CheckBox1.CheckState
        form1.conv_hex_2.Text = CheckBox2.CheckState
        form1.conv_hex_3.Text = CheckBox3.CheckState
        form1.conv_hex_4.Text = CheckBox4.CheckState

        form1.conv_hex_5.Text = ch5.CheckState
        form1.conv_hex_6.Text = ch6.CheckState
        form1.conv_hex_7.Text = ch7.CheckState
        form1.conv_hex_8.Text = ch8.CheckState
        form1.conv_hex_9.Text = ch9.CheckState
        form1.conv_hex_10.Text = ch10.CheckState
        form1.conv_hex_11.Text = ch11.CheckState
        form1.conv_hex_12.Text = ch12.CheckState
        form1.conv_hex_13.Text = ch13.CheckState
        form1.conv_hex_14.Text = ch14.CheckState
        form1.conv_hex_15.Text = ch15.CheckState

        ' From here on, each group uses one unbroken run of fifteen slots in entry order and is
        ' not mirrored into form1. rfact_N goes to slot 147 plus N, which covers 148 to 162.
        form1.UPDATE_CONFIGURACION(rfact_1.CheckState, 148)
        form1.UPDATE_CONFIGURACION(rfact_2.CheckState, 149)
        form1.UPDATE_CONFIGURACION(rfact_3.CheckState, 150)
        form1.UPDATE_CONFIGURACION(rfact_4.CheckState, 151)
        form1.UPDATE_CONFIGURACION(rfact_5.CheckState, 152)
        form1.UPDATE_CONFIGURACION(rfact_6.CheckState, 153)
        form1.UPDATE_CONFIGURACION(rfact_7.CheckState, 154)
        form1.UPDATE_CONFIGURACION(rfact_8.CheckState, 155)
        form1.UPDATE_CONFIGURACION(rfact_9.CheckState, 156)
        form1.UPDATE_CONFIGURACION(rfact_10.CheckState, 157)
        form1.UPDATE_CONFIGURACION(rfact_11.CheckState, 158)
        form1.UPDATE_CONFIGURACION(rfact_12.CheckState, 159)
        form1.UPDATE_CONFIGURACION(rfact_13.CheckState, 160)
        form1.UPDATE_CONFIGURACION(rfact_14.CheckState, 161)
        form1.UPDATE_CONFIGURACION(rfact_15.CheckState, 162)

        ' z_rfid_N sends its selected index to slot 162 plus N, which covers 163 to 177.
        form1.UPDATE_CONFIGURACION(z_rfid_1.SelectedIndex, 163)
        form1.UPDATE_CONFIGURACION(z_rfid_2.SelectedIndex, 164)
        form1.UPDATE_CONFIGURACION(z_rfid_3.SelectedIndex, 165)
        form1.UPDATE_CONFIGURACION(z_rfid_4.SelectedIndex, 166)
        form1.UPDATE_CONFIGURACION(z_rfid_5.SelectedIndex, 167)
        form1.UPDATE_CONFIGURACION(z_rfid_6.SelectedIndex, 168)
        form1.UPDATE_CONFIGURACION(z_rfid_7.SelectedIndex, 169)
        form1.UPDATE_CONFIGURACION(z_rfid_8.SelectedIndex, 170)
        form1.UPDATE_CONFIGURACION(z_rfid_9.SelectedIndex, 171)
        form1.UPDATE_CONFIGURACION(z_rfid_10.SelectedIndex, 172)
        form1.UPDATE_CONFIGURACION(z_rfid_11.SelectedIndex, 173)
        form1.UPDATE_CONFIGURACION(z_rfid_12.SelectedIndex, 174)
        form1.UPDATE_CONFIGURACION(z_rfid_13.SelectedIndex, 175)
        form1.UPDATE_CONFIGURACION(z_rfid_14.SelectedIndex, 176)
        form1.UPDATE_CONFIGURACION(z_rfid_15.SelectedIndex, 177)

        ' IE_rfid_N sends its selected index to slot 177 plus N, which covers 178 to 192.
        form1.UPDATE_CONFIGURACION(IE_rfid_1.SelectedIndex, 178)
        form1.UPDATE_CONFIGURACION(IE_rfid_2.SelectedIndex, 179)
        form1.UPDATE_CONFIGURACION(IE_rfid_3.SelectedIndex, 180)
        form1.UPDATE_CONFIGURACION(IE_rfid_4.SelectedIndex, 181)
        form1.UPDATE_CONFIGURACION(IE_rfid_5.SelectedIndex, 182)
        form1.UPDATE_CONFIGURACION(IE_rfid_6.SelectedIndex, 183)
        form1.UPDATE_CONFIGURACION(IE_rfid_7.SelectedIndex, 184)
        form1.UPDATE_CONFIGURACION(IE_rfid_8.SelectedIndex, 185)
        form1.UPDATE_CONFIGURACION(IE_rfid_9.SelectedIndex, 186)
        form1.UPDATE_CONFIGURACION(IE_rfid_10.SelectedIndex, 187)
        form1.UPDATE_CONFIGURACION(IE_rfid_11.SelectedIndex, 188)
        form1.UPDATE_CONFIGURACION(IE_rfid_12.SelectedIndex, 189)
        form1.UPDATE_CONFIGURACION(IE_rfid_13.SelectedIndex, 190)
        form1.UPDATE_CONFIGURACION(IE_rfid_14.SelectedIndex, 191)
        form1.UPDATE_CONFIGURACION(IE_rfid_15.SelectedIndex, 192)

        ' r_rfid_N sends its check state to slot 192 plus N, which covers 193 to 207.
        form1.UPDATE_CONFIGURACION(r_rfid_1.CheckState, 193)
        form1.UPDATE_CONFIGURACION(r_rfid_2.CheckState, 194)
        form1.UPDATE_CONFIGURACION(r_rfid_3.CheckState, 195)
        form1.UPDATE_CONFIGURACION(r_rfid_4.CheckState, 196)
        form1.UPDATE_CONFIGURACION(r_rfid_5.CheckState, 197)
        form1.UPDATE_CONFIGURACION(r_rfid_6.CheckState, 198)
        form1.UPDATE_CONFIGURACION(r_rfid_7.CheckState, 199)
        form1.UPDATE_CONFIGURACION(r_rfid_8.CheckState, 200)
        form1.UPDATE_CONFIGURACION(r_rfid_9.CheckState, 201)
        form1.UPDATE_CONFIGURACION(r_rfid_10.CheckState, 202)
        form1.UPDATE_CONFIGURACION(r_rfid_11.CheckState, 203)
        form1.UPDATE_CONFIGURACION(r_rfid_12.CheckState, 204)
        form1.UPDATE_CONFIGURACION(r_rfid_13.CheckState, 205)
        form1.UPDATE_CONFIGURACION(r_rfid_14.CheckState, 206)
        form1.UPDATE_CONFIGURACION(r_rfid_15.CheckState, 207)

        ' n_r_rfid_N sends its selected index to slot 207 plus N, which covers 208 to 222.
        form1.UPDATE_CONFIGURACION(n_r_rfid_1.SelectedIndex, 208)
        form1.UPDATE_CONFIGURACION(n_r_rfid_2.SelectedIndex, 209)
        form1.UPDATE_CONFIGURACION(n_r_rfid_3.SelectedIndex, 210)
        form1.UPDATE_CONFIGURACION(n_r_rfid_4.SelectedIndex, 211)
        form1.UPDATE_CONFIGURACION(n_r_rfid_5.SelectedIndex, 212)
        form1.UPDATE_CONFIGURACION(n_r_rfid_6.SelectedIndex, 213)
        form1.UPDATE_CONFIGURACION(n_r_rfid_7.SelectedIndex, 214)
        form1.UPDATE_CONFIGURACION(n_r_rfid_8.SelectedIndex, 215)
        form1.UPDATE_CONFIGURACION(n_r_rfid_9.SelectedIndex, 216)
        form1.UPDATE_CONFIGURACION(n_r_rfid_10.SelectedIndex, 217)
        form1.UPDATE_CONFIGURACION(n_r_rfid_11.SelectedIndex, 218)
        form1.UPDATE_CONFIGURACION(n_r_rfid_12.SelectedIndex, 219)
        form1.UPDATE_CONFIGURACION(n_r_rfid_13.SelectedIndex, 220)
        form1.UPDATE_CONFIGURACION(n_r_rfid_14.SelectedIndex, 221)
        form1.UPDATE_CONFIGURACION(n_r_rfid_15.SelectedIndex, 222)

        ' Unlike every other group, these pass the raw Text, so the stored value is whatever was
        ' typed. The slots are 222 plus N, which covers 223 to 237.
        form1.UPDATE_CONFIGURACION(s_r_rfid_1.Text, 223)
        form1.UPDATE_CONFIGURACION(s_r_rfid_2.Text, 224)
        form1.UPDATE_CONFIGURACION(s_r_rfid_3.Text, 225)
        form1.UPDATE_CONFIGURACION(s_r_rfid_4.Text, 226)
        form1.UPDATE_CONFIGURACION(s_r_rfid_5.Text, 227)
        form1.UPDATE_CONFIGURACION(s_r_rfid_6.Text, 228)
        form1.UPDATE_CONFIGURACION(s_r_rfid_7.Text, 229)
        form1.UPDATE_CONFIGURACION(s_r_rfid_8.Text, 230)
        form1.UPDATE_CONFIGURACION(s_r_rfid_9.Text, 231)
        form1.UPDATE_CONFIGURACION(s_r_rfid_10.Text, 232)
        form1.UPDATE_CONFIGURACION(s_r_rfid_11.Text, 233)
        form1.UPDATE_CONFIGURACION(s_r_rfid_12.Text, 234)
        form1.UPDATE_CONFIGURACION(s_r_rfid_13.Text, 235)
        form1.UPDATE_CONFIGURACION(s_r_rfid_14.Text, 236)
        form1.UPDATE_CONFIGURACION(s_r_rfid_15.Text, 237)



        ' Reached only after every call above has returned without throwing.
        MsgBox("Configuración Memorizada.")

    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        ' Hide keeps this instance and its current control values alive, unlike Close, so if the
        ' same instance is shown again it presents the last choices made.
        Me.Hide()

    End Sub
    ''' <summary>
    ''' Empty handler, so clicking the label has no effect.
    ''' </summary>
    Private Sub Label13_Click(sender As System.Object, e As System.EventArgs) Handles Label13.Click

    End Sub


    ''' <summary>
    ''' Empty, so this handler neither reads the stored configuration back nor sets any control
    ''' values when the form loads.
    ''' </summary>
    Private Sub tipo_term_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
