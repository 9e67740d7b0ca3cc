' Lets the user pick one of three modes for each of fifteen groups of three radio buttons, and
' shows each group's choice in that group's label as the code "ES", "E" or "S". Every handler in a
' group rebuilds its label from the checked state of two buttons in the group, not from the button
' that raised the event, so the label ends up correct whichever handler runs last. A separate
' checkbox enables or disables the fifteen option combo boxes together. Another checkbox writes a
' one-or-zero flag to the application settings and saves it at once. One button hides the form,
' and another passes a text box's contents to form1.leer_tarjeta_terminal1.
Partial Public Class parametros
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents is what lets the Handles clauses below attach to these buttons; if one of them is
    ''' declared without it, any handler that names it in a Handles clause fails to compile.
    ''' </summary>
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton14 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton15 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton17 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton18 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton20 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton21 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton23 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton24 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton26 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton27 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton29 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton30 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton32 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton33 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton35 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton36 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton38 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton39 As System.Windows.Forms.RadioButton

    Private Sub parametros_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' Hide only makes the form invisible, so the instance and the state of its radio buttons,
        ' checkboxes and combos stay as they were and reappear the next time the form is shown.
        Me.Hide()

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub Label16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label16.Click

    End Sub

    ''' <summary>
    ''' Moving a group's check from one button to another raises CheckedChanged twice: once for the
    ''' button losing the check and once for the button gaining it. Each handler reads the group's
    ''' state rather than the sender, so both calls compute the same code and their order does not
    ''' matter.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ' In group 1, RadioButton1 gives "ES" and RadioButton2 gives "E". For example, with
        ' RadioButton2 checked the first test fails, the second passes, and Group1Label reads "E".
        If RadioButton1.Checked = True Then
            Group1Label.Text = "ES"
        ElseIf RadioButton2.Checked = True Then
            Group1Label.Text = "E"
        Else
            Group1Label.Text = "S"
        End If
    End Sub

    ''' <summary>
    ''' Makes the same decision as the RadioButton1 handler; a change to the codes or to the button
    ''' roles must be made in all three handlers of the group, or the label would depend on which
    ''' button changed last.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton1.Checked = True Then
            Group1Label.Text = "ES"
        ElseIf RadioButton2.Checked = True Then
            Group1Label.Text = "E"
        Else
            Group1Label.Text = "S"
        End If
    End Sub

    ''' <summary>
    ''' RadioButton3 is never read. Checking it clears RadioButton1 and RadioButton2, so both tests
    ''' fail and the label gets "S" through the Else branch.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton1.Checked = True Then
            Group1Label.Text = "ES"
        ElseIf RadioButton2.Checked = True Then
            Group1Label.Text = "E"
        Else
            Group1Label.Text = "S"
        End If
    End Sub

    ''' <summary>
    ''' From group 2 on, the roles run in the opposite order to group 1: the highest-numbered button
    ''' of the three gives "ES", the middle one gives "E", and the lowest falls through to "S". Here
    ''' that means RadioButton6, RadioButton5 and RadioButton4.
    ''' </summary>
    Private Sub RadioButton6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged
        If RadioButton6.Checked = True Then
            Group2Label.Text = "ES"
        ElseIf RadioButton5.Checked = True Then
            Group2Label.Text = "E"
        Else
            Group2Label.Text = "S"
        End If
    End Sub

    ''' <summary>
    ''' With RadioButton5 checked and RadioButton6 clear, the first test fails and the second
    ''' passes, so Group2Label becomes "E".
    ''' </summary>
    Private Sub RadioButton5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        If RadioButton6.Checked = True Then
            Group2Label.Text = "ES"
        ElseIf RadioButton5.Checked = True Then
            Group2Label.Text = "E"
        Else
            Group2Label.Text = "S"
        End If
    End Sub

    ''' <summary>
    ''' RadioButton4 is not tested. Checking it leaves RadioButton5 and RadioButton6 clear, so
    ''' Group2Label receives "S".
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        If RadioButton6.Checked = True Then
            Group2Label.Text = "ES"
        ElseIf RadioButton5.Checked = True Then
            Group2Label.Text = "E"
        Else
            Group2Label.Text = "S"
        End If
    End Sub

    ''' <summary>
    ''' Groups 2 to 15 follow one rule: for group n, buttons 3n, 3n-1 and 3n-2 give "ES", "E" and
    ''' "S". For n = 3 that is RadioButton9, RadioButton8 and RadioButton7, shown in Group3Label.
    ''' </summary>
    Private Sub RadioButton9_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton9.CheckedChanged
        If RadioButton9.Checked = True Then
            Group3Label.Text = "ES"
        ElseIf RadioButton8.Checked = True Then
            Group3Label.Text = "E"
        Else
            Group3Label.Text = "S"
        End If
    End Sub

    ''' <summary>
    ''' Whether this runs for RadioButton8 being checked or unchecked, the result reflects whichever
    ''' of RadioButton9 or RadioButton8 now holds the check.
    ''' </summary>
    Private Sub RadioButton8_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton8.CheckedChanged
        If RadioButton9.Checked = True Then
            Group3Label.Text = "ES"
        ElseIf RadioButton8.Checked = True Then
            Group3Label.Text = "E"
        Else
            Group3Label.Text = "S"
        End If
    End Sub

    Private Sub RadioButton7_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton7.CheckedChanged
        If RadioButton9.Checked = True Then
            Group3Label.Text = "ES"
        ElseIf RadioButton8.Checked = True Then
            Group3Label.Text = "E"
        Else
            Group3Label.Text = "S"
        End If
    End Sub

    ''' <summary>
    ''' Group 4: with n = 4 the rule gives RadioButton12 for "ES", RadioButton11 for "E" and
    ''' RadioButton10 for "S", written to Group4Label.
    ''' </summary>
    Private Sub RadioButton12_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton12.CheckedChanged
        If RadioButton12.Checked = True Then
            Group4Label.Text = "ES"
        ElseIf RadioButton11.Checked = True Then
            Group4Label.Text = "E"
        Else
            Group4Label.Text = "S"
        End If
    End Sub

    Private Sub RadioButton11_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton11.CheckedChanged
        If RadioButton12.Checked = True Then
            Group4Label.Text = "ES"
        ElseIf RadioButton11.Checked = True Then
            Group4Label.Text = "E"
        Else
            Group4Label.Text = "S"
        End If
    End Sub

    Private Sub RadioButton10_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton10.CheckedChanged
        If RadioButton12.Checked = True Then
            Group4Label.Text = "ES"
        ElseIf RadioButton11.Checked = True Then
            Group4Label.Text = "E"
        Else
            Group4Label.Text = "S"
        End If
    End Sub

    ''' <summary>
    ''' Group 5 uses RadioButton15, RadioButton14 and RadioButton13 (3 × 5 = 15 down to 13) and
    ''' writes to Group5Label.
    ''' </summary>
    Private Sub RadioButton15_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton15.CheckedChanged
        If RadioButton15.Checked = True Then
            Group5Label.Text = "ES"
        ElseIf RadioButton14.Checked = True Then
            Group5Label.Text = "E"
        Else
            Group5Label.Text = "S"
        End If
    End Sub

    Private Sub RadioButton14_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton14.CheckedChanged
        If RadioButton15.Checked = True Then
            Group5Label.Text = "ES"
        ElseIf RadioButton14.Checked = True Then
            Group5Label.Text = "E"
        Else
            Group5Label.Text = "S"
        End If
    End Sub

    Private Sub RadioButton13_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton13.CheckedChanged
        If RadioButton15.Checked = True Then
            Group5Label.Text = "ES"
        ElseIf RadioButton14.Checked = True Then
            Group5Label.Text = "E"
        Else
            Group5Label.Text = "S"
        End If
    End Sub

    ''' <summary>
    ''' Group 6: RadioButton18 checked gives "ES", RadioButton17 gives "E", and RadioButton16 or no
    ''' selection gives "S" in Group6Label.
    ''' </summary>
    Private Sub RadioButton18_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton18.CheckedChanged
        If RadioButton18.Checked = True Then
            Group6Label.Text = "ES"
        ElseIf RadioButton17.Checked = True Then
            Group6Label.Text = "E"
        Else
            Group6Label.Text = "S"
        End If
    End Sub

    Private Sub RadioButton17_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton17.CheckedChanged
        If RadioButton18.Checked = True Then
            Group6Label.Text = "ES"
        ElseIf RadioButton17.Checked = True Then
            Group6Label.Text = "E"
        Else
            Group6Label.Text = "S"
        End If
    End Sub

    Private Sub RadioButton16_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton16.CheckedChanged
        If RadioButton18.Checked = True Then
            Group6Label.Text = "ES"
        ElseIf RadioButton17.Checked = True Then
            Group6Label.Text = "E"
        Else
            Group6Label.Text = "S"
        End If
    End Sub

    ''' <summary>
    ''' Group 7 maps RadioButton21, RadioButton20 and RadioButton19 to "ES", "E" and "S" in
    ''' Group7Label; its three handlers share one body.
    ''' </summary>
    Private Sub RadioButton21_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton21.CheckedChanged
        If RadioButton21.Checked = True Then
            Group7Label.Text = "ES"
        ElseIf RadioButton20.Checked = True Then
            Group7Label.Text = "E"
        Else
            Group7Label.Text = "S"
        End If
    End Sub

    Private Sub RadioButton20_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton20.CheckedChanged
        If RadioButton21.Checked = True Then
            Group7Label.Text = "ES"
        ElseIf RadioButton20.Checked = True Then
            Group7Label.Text = "E"
        Else
            Group7Label.Text = "S"
        End If
    End Sub

    Private Sub RadioButton19_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton19.CheckedChanged
        If RadioButton21.Checked = True Then
            Group7Label.Text = "ES"
        ElseIf RadioButton20.Checked = True Then
            Group7Label.Text = "E"
        Else
            Group7Label.Text = "S"
        End If
    End Sub

    ''' <summary>
    ''' Group 8: n = 8 gives buttons 24, 23 and 22, shown in Group8Label.
    ''' </summary>
    Private Sub RadioButton24_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton24.CheckedChanged
        If RadioButton24.Checked = True Then
            Group8Label.Text = "ES"
        ElseIf RadioButton23.Checked = True Then
            Group8Label.Text = "E"
        Else
            Group8Label.Text = "S"
        End If
    End Sub

    Private Sub RadioButton23_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton23.CheckedChanged
        If RadioButton24.Checked = True Then
            Group8Label.Text = "ES"
        ElseIf RadioButton23.Checked = True Then
            Group8Label.Text = "E"
        Else
            Group8Label.Text = "S"
        End If
    End Sub

    Private Sub RadioButton22_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton22.CheckedChanged
        If RadioButton24.Checked = True Then
            Group8Label.Text = "ES"
        ElseIf RadioButton23.Checked = True Then
            Group8Label.Text = "E"
        Else
            Group8Label.Text = "S"
        End If
    End Sub

    ''' <summary>
    ''' Group 9 reads RadioButton27 and RadioButton26 only; RadioButton25 reaches "S" through the
    ''' Else branch.
    ''' </summary>
    Private Sub RadioButton27_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton27.CheckedChanged
        If RadioButton27.Checked = True Then
            Group9Label.Text = "ES"
        ElseIf RadioButton26.Checked = True Then
            Group9Label.Text = "E"
        Else
            Group9Label.Text = "S"
        End If
    End Sub

    Private Sub RadioButton26_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton26.CheckedChanged
        If RadioButton27.Checked = True Then
            Group9Label.Text = "ES"
        ElseIf RadioButton26.Checked = True Then
            Group9Label.Text = "E"
        Else
            Group9Label.Text = "S"
        End If
    End Sub

    Private Sub RadioButton25_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton25.CheckedChanged
        If RadioButton27.Checked = True Then
            Group9Label.Text = "ES"
        ElseIf RadioButton26.Checked = True Then
            Group9Label.Text = "E"
        Else
            Group9Label.Text = "S"
        End If
    End Sub

    ''' <summary>
    ''' Group 10: RadioButton30 for "ES", RadioButton29 for "E", RadioButton28 for "S", written to
    ''' Group10Label.
    ''' </summary>
    Private Sub RadioButton30_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton30.CheckedChanged
        If RadioButton30.Checked = True Then
            Group10Label.Text = "ES"
        ElseIf RadioButton29.Checked = True Then
            Group10Label.Text = "E"
        Else
            Group10Label.Text = "S"
        End If
    End Sub

    Private Sub RadioButton29_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton29.CheckedChanged
        If RadioButton30.Checked = True Then
            Group10Label.Text = "ES"
        ElseIf RadioButton29.Checked = True Then
            Group10Label.Text = "E"
        Else
            Group10Label.Text = "S"
        End If
    End Sub

    Private Sub RadioButton28_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton28.CheckedChanged
        If RadioButton30.Checked = True Then
            Group10Label.Text = "ES"
        ElseIf RadioButton29.Checked = True Then
            Group10Label.Text = "E"
        Else
            Group10Label.Text = "S"
        End If
    End Sub

    ''' <summary>
    ''' Group 11 covers buttons 33, 32 and 31; for example, checking RadioButton31 leaves the first
    ''' two tests false and sets Group11Label to "S".
    ''' </summary>
    Private Sub RadioButton33_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton33.CheckedChanged
        If RadioButton33.Checked = True Then
            Group11Label.Text = "ES"
        ElseIf RadioButton32.Checked = True Then
            Group11Label.Text = "E"
        Else
            Group11Label.Text = "S"
        End If
    End Sub

    Private Sub RadioButton32_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton32.CheckedChanged
        If RadioButton33.Checked = True Then
            Group11Label.Text = "ES"
        ElseIf RadioButton32.Checked = True Then
            Group11Label.Text = "E"
        Else
            Group11Label.Text = "S"
        End If
    End Sub

    Private Sub RadioButton31_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton31.CheckedChanged
        If RadioButton33.Checked = True Then
            Group11Label.Text = "ES"
        ElseIf RadioButton32.Checked = True Then
            Group11Label.Text = "E"
        Else
            Group11Label.Text = "S"
        End If
    End Sub

    ''' <summary>
    ''' Group 12: n = 12 gives RadioButton36, RadioButton35 and RadioButton34, shown in
    ''' Group12Label.
    ''' </summary>
    Private Sub RadioButton36_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton36.CheckedChanged
        If RadioButton36.Checked = True Then
            Group12Label.Text = "ES"
        ElseIf RadioButton35.Checked = True Then
            Group12Label.Text = "E"
        Else
            Group12Label.Text = "S"
        End If
    End Sub

    Private Sub RadioButton35_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton35.CheckedChanged
        If RadioButton36.Checked = True Then
            Group12Label.Text = "ES"
        ElseIf RadioButton35.Checked = True Then
            Group12Label.Text = "E"
        Else
            Group12Label.Text = "S"
        End If
    End Sub

    Private Sub RadioButton34_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton34.CheckedChanged
        If RadioButton36.Checked = True Then
            Group12Label.Text = "ES"
        ElseIf RadioButton35.Checked = True Then
            Group12Label.Text = "E"
        Else
            Group12Label.Text = "S"
        End If
    End Sub

    ''' <summary>
    ''' Group 13 maps RadioButton39, RadioButton38 and RadioButton37 to Group13Label in the same
    ''' pattern.
    ''' </summary>
    Private Sub RadioButton39_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton39.CheckedChanged
        If RadioButton39.Checked = True Then
            Group13Label.Text = "ES"
        ElseIf RadioButton38.Checked = True Then
            Group13Label.Text = "E"
        Else
            Group13Label.Text = "S"
        End If
    End Sub

    Private Sub RadioButton38_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton38.CheckedChanged
        If RadioButton39.Checked = True Then
            Group13Label.Text = "ES"
        ElseIf RadioButton38.Checked = True Then
            Group13Label.Text = "E"
        Else
            Group13Label.Text = "S"
        End If
    End Sub

    Private Sub RadioButton37_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton37.CheckedChanged
        If RadioButton39.Checked = True Then
            Group13Label.Text = "ES"
        ElseIf RadioButton38.Checked = True Then
            Group13Label.Text = "E"
        Else
            Group13Label.Text = "S"
        End If
    End Sub

    ''' <summary>
    ''' Group 14: buttons 42, 41 and 40 feed Group14Label; as in every group, a label with no
    ''' checked button shows "S".
    ''' </summary>
    Private Sub RadioButton42_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton42.CheckedChanged
        If RadioButton42.Checked = True Then
            Group14Label.Text = "ES"
        ElseIf RadioButton41.Checked = True Then
            Group14Label.Text = "E"
        Else
            Group14Label.Text = "S"
        End If
    End Sub

    Private Sub RadioButton41_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton41.CheckedChanged
        If RadioButton42.Checked = True Then
            Group14Label.Text = "ES"
        ElseIf RadioButton41.Checked = True Then
            Group14Label.Text = "E"
        Else
            Group14Label.Text = "S"
        End If
    End Sub

    Private Sub RadioButton40_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton40.CheckedChanged
        If RadioButton42.Checked = True Then
            Group14Label.Text = "ES"
        ElseIf RadioButton41.Checked = True Then
            Group14Label.Text = "E"
        Else
            Group14Label.Text = "S"
        End If
    End Sub

    ''' <summary>
    ''' Group 15 is the last group: 3 × 15 gives RadioButton45 for "ES", RadioButton44 for "E" and
    ''' RadioButton43 for "S" in Group15Label.
    ''' </summary>
    Private Sub RadioButton45_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton45.CheckedChanged
        If RadioButton45.Checked = True Then
            Group15Label.Text = "ES"
        ElseIf RadioButton44.Checked = True Then
            Group15Label.Text = "E"
        Else
            Group15Label.Text = "S"
        End If
    End Sub

    Private Sub RadioButton44_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton44.CheckedChanged
        If RadioButton45.Checked = True Then
            Group15Label.Text = "ES"
        ElseIf RadioButton44.Checked = True Then
            Group15Label.Text = "E"
        Else
            Group15Label.Text = "S"
        End If
    End Sub

    Private Sub RadioButton43_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton43.CheckedChanged
        If RadioButton45.Checked = True Then
            Group15Label.Text = "ES"
        ElseIf RadioButton44.Checked = True Then
            Group15Label.Text = "E"
        Else
            Group15Label.Text = "S"
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged

    End Sub

    Private Sub CheckBox9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox9.CheckedChanged

    End Sub

    Private Sub CheckBox16_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox16.CheckedChanged


        ' The Enabled state of all fifteen option combos follows CheckBox16 directly: checked
        ' enables all of them and unchecked disables all of them.
        If CheckBox16.Checked = True Then


            ' Changing Enabled does not alter each combo's selected item or text; it only controls
            ' whether the user can edit it.
            Option1Combo.Enabled = True
            Option2Combo.Enabled = True
            Option3Combo.Enabled = True
            Option4Combo.Enabled = True
            Option5Combo.Enabled = True
            Option6Combo.Enabled = True
            Option7Combo.Enabled = True
            Option8Combo.Enabled = True
            Option9Combo.Enabled = True
            Option10Combo.Enabled = True
            Option11Combo.Enabled = True
            Option12Combo.Enabled = True
            Option13Combo.Enabled = True
            Option14Combo.Enabled = True
            Option15Combo.Enabled = True


        Else

            ' Disabled combos keep their current values, so anything that reads them later still
            ' sees the last choice made while they were enabled.
            Option1Combo.Enabled = False
            Option2Combo.Enabled = False
            Option3Combo.Enabled = False
            Option4Combo.Enabled = False
            Option5Combo.Enabled = False
            Option6Combo.Enabled = False
            Option7Combo.Enabled = False
            Option8Combo.Enabled = False
            Option9Combo.Enabled = False
            Option10Combo.Enabled = False
            Option11Combo.Enabled = False
            Option12Combo.Enabled = False
            Option13Combo.Enabled = False
            Option14Combo.Enabled = False
            Option15Combo.Enabled = False


        End If


    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' The text of TextBox5 is passed exactly as typed, including an empty string or
        ' surrounding spaces; this handler does no trimming or validation before the call.
        form1.leer_tarjeta_terminal1(TextBox5.Text)


    End Sub

    Private Sub ImportOption1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportOption1.CheckedChanged

    End Sub

    Private Sub CheckBox17_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox17.CheckedChanged
        ' The flag is held as text so that the values written below are the strings "1" and "0",
        ' not a Boolean.
        Dim limita_ As String

        ' For example, ticking CheckBox17 sets limita_ to "1"; clearing it sets "0". Each state
        ' change writes one of the two values.
        If CheckBox17.Checked = True Then
            limita_ = "1"
        Else
            limita_ = "0"
        End If


        ' Only this setting is changed here, and it is replaced on every change of the checkbox,
        ' not just when the form closes.
        My.Settings.limita_1_ticket_dia = limita_
        ' Save writes the user settings straight away, so each toggle persists even if the
        ' application ends before any later save; a series of quick toggles therefore writes the
        ' settings once per change.
        My.Settings.Save()
    End Sub
End Class
