' Saves the settings shown on this form: when Button1 is clicked, each input control's value is
' written to a numbered setting through form1.UPDATE_CONFIGURACION, whose second argument is the
' integer key of that setting. Several groups of values are also copied onto controls of form1, so
' that form's display matches the saved values without reloading them. Most settings come in sets
' of fifteen, usually with the first four members on low keys and the other eleven on a higher
' contiguous block. After all the writes, a notification is logged through
' form1.insertar_notificacion, a confirmation box is shown and the form is hidden.
Imports MySql.Data.MySqlClient
Partial Public Class parametros
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs every write in one fixed sequence, passing values exactly as the controls hold them; if
    ''' any call throws, the later writes, the notification, the message box and the Hide do not
    ''' run.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' ParamInput1 to ParamInput15 map in order onto keys 253 to 267 (key = 252 + n, so
        ' ParamInput9 goes to 261); their raw text is saved and is not mirrored onto form1 in this
        ' handler.
        form1.UPDATE_CONFIGURACION(ParamInput1.Text, 253)
        form1.UPDATE_CONFIGURACION(ParamInput2.Text, 254)
        form1.UPDATE_CONFIGURACION(ParamInput3.Text, 255)
        form1.UPDATE_CONFIGURACION(ParamInput4.Text, 256)
        form1.UPDATE_CONFIGURACION(ParamInput5.Text, 257)
        form1.UPDATE_CONFIGURACION(ParamInput6.Text, 258)
        form1.UPDATE_CONFIGURACION(ParamInput7.Text, 259)
        form1.UPDATE_CONFIGURACION(ParamInput8.Text, 260)
        form1.UPDATE_CONFIGURACION(ParamInput9.Text, 261)
        form1.UPDATE_CONFIGURACION(ParamInput10.Text, 262)
        form1.UPDATE_CONFIGURACION(ParamInput11.Text, 263)
        form1.UPDATE_CONFIGURACION(ParamInput12.Text, 264)
        form1.UPDATE_CONFIGURACION(ParamInput13.Text, 265)
        form1.UPDATE_CONFIGURACION(ParamInput14.Text, 266)
        form1.UPDATE_CONFIGURACION(ParamInput15.Text, 267)
        ' TextBox1 is member 1 of a fifteen-member text set and uses key 5 on its own, while
        ' TextBox2 to TextBox4 use keys 23 to 25 further down.
        form1.UPDATE_CONFIGURACION(TextBox1.Text, 5)
        ' SelectedIndex is a zero-based Integer and is -1 when nothing is selected, so -1 can be
        ' stored for an empty combo; ComboBox9 to ComboBox12 fill keys 6 to 9 as members 1 to 4 of
        ' a set.
        form1.UPDATE_CONFIGURACION(ComboBox9.SelectedIndex, 6)
        form1.UPDATE_CONFIGURACION(ComboBox10.SelectedIndex, 7)
        form1.UPDATE_CONFIGURACION(ComboBox11.SelectedIndex, 8)
        form1.UPDATE_CONFIGURACION(ComboBox12.SelectedIndex, 9)
        ' ItemComboBox5 to ItemComboBox15 continue that set on keys 35 to 45 (key = 30 + n); for
        ' example, ItemComboBox7 is stored under 37.
        form1.UPDATE_CONFIGURACION(ItemComboBox5.SelectedIndex, 35)
        form1.UPDATE_CONFIGURACION(ItemComboBox6.SelectedIndex, 36)
        form1.UPDATE_CONFIGURACION(ItemComboBox7.SelectedIndex, 37)
        form1.UPDATE_CONFIGURACION(ItemComboBox8.SelectedIndex, 38)
        form1.UPDATE_CONFIGURACION(ItemComboBox9.SelectedIndex, 39)
        form1.UPDATE_CONFIGURACION(ItemComboBox10.SelectedIndex, 40)
        form1.UPDATE_CONFIGURACION(ItemComboBox11.SelectedIndex, 41)
        form1.UPDATE_CONFIGURACION(ItemComboBox12.SelectedIndex, 42)
        form1.UPDATE_CONFIGURACION(ItemComboBox13.SelectedIndex, 43)
        form1.UPDATE_CONFIGURACION(ItemComboBox14.SelectedIndex, 44)
        form1.UPDATE_CONFIGURACION(ItemComboBox15.SelectedIndex, 45)
        ' Assigning an Integer to Text relies on Visual Basic's implicit conversion under Option
        ' Strict Off, so index 3 shows as "3"; estinip5 to estinip15 take ItemComboBox5 to 15, and
        ' estinip1 to 4 take ComboBox9 to 12 below.
        form1.estinip5.Text = ItemComboBox5.SelectedIndex
        form1.estinip6.Text = ItemComboBox6.SelectedIndex
        form1.estinip7.Text = ItemComboBox7.SelectedIndex
        form1.estinip8.Text = ItemComboBox8.SelectedIndex
        form1.estinip9.Text = ItemComboBox9.SelectedIndex
        form1.estinip10.Text = ItemComboBox10.SelectedIndex
        form1.estinip11.Text = ItemComboBox11.SelectedIndex
        form1.estinip12.Text = ItemComboBox12.SelectedIndex
        form1.estinip13.Text = ItemComboBox13.SelectedIndex
        form1.estinip14.Text = ItemComboBox14.SelectedIndex
        form1.estinip15.Text = ItemComboBox15.SelectedIndex
        ' segaper mirrors TextBox1 here, while segaper2 to segaper15 are set only after their own
        ' keys have been written.
        form1.segaper.Text = TextBox1.Text
        form1.estinip1.Text = ComboBox9.SelectedIndex
        form1.estinip2.Text = ComboBox10.SelectedIndex
        form1.estinip3.Text = ComboBox11.SelectedIndex
        form1.estinip4.Text = ComboBox12.SelectedIndex
        ' DtComboBox set: member 1 uses key 12, members 2 to 4 use keys 13 to 15 at the end of
        ' this block, and members 5 to 15 use keys 46 to 56 (key = 41 + n, so DtComboBox10 goes to
        ' 51).
        form1.UPDATE_CONFIGURACION(DtComboBox1.SelectedIndex, 12)
        form1.UPDATE_CONFIGURACION(DtComboBox5.SelectedIndex, 46)
        form1.UPDATE_CONFIGURACION(DtComboBox6.SelectedIndex, 47)
        form1.UPDATE_CONFIGURACION(DtComboBox7.SelectedIndex, 48)
        form1.UPDATE_CONFIGURACION(DtComboBox8.SelectedIndex, 49)
        form1.UPDATE_CONFIGURACION(DtComboBox9.SelectedIndex, 50)
        form1.UPDATE_CONFIGURACION(DtComboBox10.SelectedIndex, 51)
        form1.UPDATE_CONFIGURACION(DtComboBox11.SelectedIndex, 52)
        form1.UPDATE_CONFIGURACION(DtComboBox12.SelectedIndex, 53)
        form1.UPDATE_CONFIGURACION(DtComboBox13.SelectedIndex, 54)
        form1.UPDATE_CONFIGURACION(DtComboBox14.SelectedIndex, 55)
        form1.UPDATE_CONFIGURACION(DtComboBox15.SelectedIndex, 56)
        form1.UPDATE_CONFIGURACION(DtComboBox2.SelectedIndex, 13)
        form1.UPDATE_CONFIGURACION(DtComboBox3.SelectedIndex, 14)
        form1.UPDATE_CONFIGURACION(DtComboBox4.SelectedIndex, 15)
        ' ipp1 to ipp15 mirror DtComboBox1 to DtComboBox15 one to one and are written only after
        ' all fifteen keys have been saved.
        form1.ipp1.Text = DtComboBox1.SelectedIndex
        form1.ipp2.Text = DtComboBox2.SelectedIndex
        form1.ipp3.Text = DtComboBox3.SelectedIndex
        form1.ipp4.Text = DtComboBox4.SelectedIndex
        form1.ipp5.Text = DtComboBox5.SelectedIndex
        form1.ipp6.Text = DtComboBox6.SelectedIndex
        form1.ipp7.Text = DtComboBox7.SelectedIndex
        form1.ipp8.Text = DtComboBox8.SelectedIndex
        form1.ipp9.Text = DtComboBox9.SelectedIndex
        form1.ipp10.Text = DtComboBox10.SelectedIndex
        form1.ipp11.Text = DtComboBox11.SelectedIndex
        form1.ipp12.Text = DtComboBox12.SelectedIndex
        form1.ipp13.Text = DtComboBox13.SelectedIndex
        form1.ipp14.Text = DtComboBox14.SelectedIndex
        form1.ipp15.Text = DtComboBox15.SelectedIndex
        ' The third combo set follows the same pattern: ComboBox5 to ComboBox8 supply members 1 to
        ' 4 on keys 16 to 19, and RlComboBox5 to RlComboBox15 supply members 5 to 15 on keys 57 to
        ' 67 (key = 52 + n, so RlComboBox12 goes to 64).
        form1.UPDATE_CONFIGURACION(ComboBox5.SelectedIndex, 16)
        form1.UPDATE_CONFIGURACION(RlComboBox5.SelectedIndex, 57)
        form1.UPDATE_CONFIGURACION(RlComboBox6.SelectedIndex, 58)
        form1.UPDATE_CONFIGURACION(RlComboBox7.SelectedIndex, 59)
        form1.UPDATE_CONFIGURACION(RlComboBox8.SelectedIndex, 60)
        form1.UPDATE_CONFIGURACION(RlComboBox9.SelectedIndex, 61)
        form1.UPDATE_CONFIGURACION(RlComboBox10.SelectedIndex, 62)
        form1.UPDATE_CONFIGURACION(RlComboBox11.SelectedIndex, 63)
        form1.UPDATE_CONFIGURACION(RlComboBox12.SelectedIndex, 64)
        form1.UPDATE_CONFIGURACION(RlComboBox13.SelectedIndex, 65)
        form1.UPDATE_CONFIGURACION(RlComboBox14.SelectedIndex, 66)
        form1.UPDATE_CONFIGURACION(RlComboBox15.SelectedIndex, 67)
        form1.UPDATE_CONFIGURACION(ComboBox6.SelectedIndex, 17)
        form1.UPDATE_CONFIGURACION(ComboBox7.SelectedIndex, 18)
        form1.UPDATE_CONFIGURACION(ComboBox8.SelectedIndex, 19)
        ' rp1 to rp4 take ComboBox5 to ComboBox8, and rp5 to rp15 take the RlComboBox control with
        ' the same number.
        form1.rp1.Text = ComboBox5.SelectedIndex
        form1.rp2.Text = ComboBox6.SelectedIndex
        form1.rp3.Text = ComboBox7.SelectedIndex
        form1.rp4.Text = ComboBox8.SelectedIndex
        form1.rp5.Text = RlComboBox5.SelectedIndex
        form1.rp6.Text = RlComboBox6.SelectedIndex
        form1.rp7.Text = RlComboBox7.SelectedIndex
        form1.rp8.Text = RlComboBox8.SelectedIndex
        form1.rp9.Text = RlComboBox9.SelectedIndex
        form1.rp10.Text = RlComboBox10.SelectedIndex
        form1.rp11.Text = RlComboBox11.SelectedIndex
        form1.rp12.Text = RlComboBox12.SelectedIndex
        form1.rp13.Text = RlComboBox13.SelectedIndex
        form1.rp14.Text = RlComboBox14.SelectedIndex
        form1.rp15.Text = RlComboBox15.SelectedIndex
        ' The text set continues: TextBox2, TextBox3 and TextBox4 take keys 23, 24 and 25; member
        ' 5 is TextBox52 on key 68, and TextBox6 to TextBox15 take keys 69 to 78 (key = 63 + n, so
        ' TextBox9 goes to 72).
        form1.UPDATE_CONFIGURACION(TextBox2.Text, 23)
        form1.UPDATE_CONFIGURACION(TextBox3.Text, 24)
        form1.UPDATE_CONFIGURACION(TextBox52.Text, 68)
        form1.UPDATE_CONFIGURACION(TextBox6.Text, 69)
        form1.UPDATE_CONFIGURACION(TextBox7.Text, 70)
        form1.UPDATE_CONFIGURACION(TextBox8.Text, 71)
        form1.UPDATE_CONFIGURACION(TextBox9.Text, 72)
        form1.UPDATE_CONFIGURACION(TextBox10.Text, 73)
        form1.UPDATE_CONFIGURACION(TextBox11.Text, 74)
        form1.UPDATE_CONFIGURACION(TextBox12.Text, 75)
        form1.UPDATE_CONFIGURACION(TextBox13.Text, 76)
        form1.UPDATE_CONFIGURACION(TextBox14.Text, 77)
        form1.UPDATE_CONFIGURACION(TextBox15.Text, 78)
        form1.UPDATE_CONFIGURACION(TextBox4.Text, 25)
        ' segaper2 to segaper15 follow the member numbers of the set, so segaper5 below is filled
        ' from TextBox52 rather than from a TextBox5.
        form1.segaper2.Text = TextBox2.Text
        form1.segaper3.Text = TextBox3.Text
        form1.segaper4.Text = TextBox4.Text
        form1.segaper5.Text = TextBox52.Text
        form1.segaper6.Text = TextBox6.Text
        form1.segaper7.Text = TextBox7.Text
        form1.segaper8.Text = TextBox8.Text
        form1.segaper9.Text = TextBox9.Text
        form1.segaper10.Text = TextBox10.Text
        form1.segaper11.Text = TextBox11.Text
        form1.segaper12.Text = TextBox12.Text
        form1.segaper13.Text = TextBox13.Text
        form1.segaper14.Text = TextBox14.Text
        form1.segaper15.Text = TextBox15.Text
        ' Group1Label to Group15Label save their current Text on keys 101 to 115 (key = 100 + n)
        ' and are not mirrored onto form1 here.
        form1.UPDATE_CONFIGURACION(Group1Label.Text, 101)
        form1.UPDATE_CONFIGURACION(Group2Label.Text, 102)
        form1.UPDATE_CONFIGURACION(Group3Label.Text, 103)
        form1.UPDATE_CONFIGURACION(Group4Label.Text, 104)
        form1.UPDATE_CONFIGURACION(Group5Label.Text, 105)
        form1.UPDATE_CONFIGURACION(Group6Label.Text, 106)
        form1.UPDATE_CONFIGURACION(Group7Label.Text, 107)
        form1.UPDATE_CONFIGURACION(Group8Label.Text, 108)
        form1.UPDATE_CONFIGURACION(Group9Label.Text, 109)
        form1.UPDATE_CONFIGURACION(Group10Label.Text, 110)
        form1.UPDATE_CONFIGURACION(Group11Label.Text, 111)
        form1.UPDATE_CONFIGURACION(Group12Label.Text, 112)
        form1.UPDATE_CONFIGURACION(Group13Label.Text, 113)
        form1.UPDATE_CONFIGURACION(Group14Label.Text, 114)
        form1.UPDATE_CONFIGURACION(Group15Label.Text, 115)
        ' CheckState is passed as its enum value (Unchecked 0, Checked 1, Indeterminate 2);
        ' CheckBox1 to CheckBox15 use keys 116 to 130 (key = 115 + n).
        form1.UPDATE_CONFIGURACION(CheckBox1.CheckState, 116)
        form1.UPDATE_CONFIGURACION(CheckBox2.CheckState, 117)
        form1.UPDATE_CONFIGURACION(CheckBox3.CheckState, 118)
        form1.UPDATE_CONFIGURACION(CheckBox4.CheckState, 119)
        form1.UPDATE_CONFIGURACION(CheckBox5.CheckState, 120)
        form1.UPDATE_CONFIGURACION(CheckBox6.CheckState, 121)
        form1.UPDATE_CONFIGURACION(CheckBox7.CheckState, 122)
        form1.UPDATE_CONFIGURACION(CheckBox8.CheckState, 123)
        form1.UPDATE_CONFIGURACION(CheckBox9.CheckState, 124)
        form1.UPDATE_CONFIGURACION(CheckBox10.CheckState, 125)
        form1.UPDATE_CONFIGURACION(CheckBox11.CheckState, 126)
        form1.UPDATE_CONFIGURACION(CheckBox12.CheckState, 127)
        form1.UPDATE_CONFIGURACION(CheckBox13.CheckState, 128)
        form1.UPDATE_CONFIGURACION(CheckBox14.CheckState, 129)
        form1.UPDATE_CONFIGURACION(CheckBox15.CheckState, 130)
        ' ImportOption1 to ImportOption15 take keys 238 to 252 (key = 237 + n), ending just below
        ' the ParamInput block that starts at 253.
        form1.UPDATE_CONFIGURACION(ImportOption1.CheckState, 238)
        form1.UPDATE_CONFIGURACION(ImportOption2.CheckState, 239)
        form1.UPDATE_CONFIGURACION(ImportOption3.CheckState, 240)
        form1.UPDATE_CONFIGURACION(ImportOption4.CheckState, 241)
        form1.UPDATE_CONFIGURACION(ImportOption5.CheckState, 242)
        form1.UPDATE_CONFIGURACION(ImportOption6.CheckState, 243)
        form1.UPDATE_CONFIGURACION(ImportOption7.CheckState, 244)
        form1.UPDATE_CONFIGURACION(ImportOption8.CheckState, 245)
        form1.UPDATE_CONFIGURACION(ImportOption9.CheckState, 246)
        form1.UPDATE_CONFIGURACION(ImportOption10.CheckState, 247)
        form1.UPDATE_CONFIGURACION(ImportOption11.CheckState, 248)
        form1.UPDATE_CONFIGURACION(ImportOption12.CheckState, 249)
        form1.UPDATE_CONFIGURACION(ImportOption13.CheckState, 250)
        form1.UPDATE_CONFIGURACION(ImportOption14.CheckState, 251)
        form1.UPDATE_CONFIGURACION(ImportOption15.CheckState, 252)
        ' CheckBox16 stands alone on key 132; key 131 is not written by this handler.
        form1.UPDATE_CONFIGURACION(CheckBox16.CheckState, 132)
        ' Option1Combo to Option15Combo take keys 133 to 147 (key = 132 + n); like the check boxes
        ' and group labels, they are saved but not mirrored onto form1.
        form1.UPDATE_CONFIGURACION(Option1Combo.SelectedIndex, 133)
        form1.UPDATE_CONFIGURACION(Option2Combo.SelectedIndex, 134)
        form1.UPDATE_CONFIGURACION(Option3Combo.SelectedIndex, 135)
        form1.UPDATE_CONFIGURACION(Option4Combo.SelectedIndex, 136)
        form1.UPDATE_CONFIGURACION(Option5Combo.SelectedIndex, 137)
        form1.UPDATE_CONFIGURACION(Option6Combo.SelectedIndex, 138)
        form1.UPDATE_CONFIGURACION(Option7Combo.SelectedIndex, 139)
        form1.UPDATE_CONFIGURACION(Option8Combo.SelectedIndex, 140)
        form1.UPDATE_CONFIGURACION(Option9Combo.SelectedIndex, 141)
        form1.UPDATE_CONFIGURACION(Option10Combo.SelectedIndex, 142)
        form1.UPDATE_CONFIGURACION(Option11Combo.SelectedIndex, 143)
        form1.UPDATE_CONFIGURACION(Option12Combo.SelectedIndex, 144)
        form1.UPDATE_CONFIGURACION(Option13Combo.SelectedIndex, 145)
        form1.UPDATE_CONFIGURACION(Option14Combo.SelectedIndex, 146)
        form1.UPDATE_CONFIGURACION(Option15Combo.SelectedIndex, 147)
        ' The notification is logged once, after every write has been issued, with its second
        ' argument passed as the string "0".
        form1.insertar_notificacion("Guardados cambios en los parametros", "0")
        ' MsgBox blocks until it is dismissed, so this form stays visible until the user
        ' acknowledges the save.
        MsgBox("Datos Guardados")

        ' Hide leaves the form instance undisposed, so its controls still hold the values just
        ' saved if the same instance is shown again.
        Me.Hide()
    End Sub
End Class
