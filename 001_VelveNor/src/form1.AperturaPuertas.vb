' Triggers a relay for one of fifteen numbered doors on demand and marks the door as opened
' manually. For door N, it enables that door's timer on ventcontrol, writes "Apertura Manual" into
' that door's usu label there, and calls acc_man with N. It then reads three values from this
' form: the ippN Text picks which of the fifteen KBIOMAXctl objects gets the call, the rpN Text is
' reduced by one, and the segaper Text is multiplied by ten. A door number outside 1 to 15 does
' nothing at all. A controller number outside that range leaves the earlier steps done but makes
' no relay call. An exception from ActivateRelay is discarded, so the caller never sees it.
Partial Public Class form1
    Inherits Form

    ''' <summary>
    ''' id picks the door, and each door N owns its own set of controls: ippN, rpN and segaperN on
    ''' this form (door 1 uses segaper with no suffix), plus TimerN and usuN on ventcontrol. The
    ''' fifteen branches differ only in which set they read. Nothing is computed from id beyond
    ''' choosing the branch, so a new door needs a whole new branch with its own controls.
    ''' </summary>
    Public Sub apertura_puerta_manual(ByVal id As Integer)
        ' Only the whole numbers 1 to 15 match. An id of 0, a negative id, or 16 and above falls
        ' through every Case, and the call returns without touching ventcontrol, acc_man or any
        ' relay.
        Select Case id
            ' Door 1 enables its timer and sets its label before calling acc_man. Doors 2 to 4
            ' call acc_man first, and doors 5 to 15 use door 1's order. In every branch these
            ' steps finish before the relay call, so they stay in effect even if the relay call
            ' fails.
            Case 1
                ' Timer1 belongs to door 1 on ventcontrol. It is switched on here, before the
                ' relay is driven, and this method never switches it off.
                ventcontrol.Timer1.Enabled = True
                ' Every branch writes this same literal into its own usu label on ventcontrol. The
                ' label therefore records that the manual path ran for that door, not which
                ' controller or relay was used.
                ventcontrol.usu1.Text = "Apertura Manual"
                ' In this branch acc_man gets the door number as a literal equal to id, not id
                ' itself. A branch copied for a new door has to change this literal as well as
                ' every control suffix.
                acc_man(1)
                ' ipp1.Text is a String tested against Integer Case values, so Visual Basic
                ' compares them as numbers: "3" or "3.0" picks KBIOMAXctl3. A number outside 1 to
                ' 15 matches no Case, which leaves the timer, label and acc_man steps done but
                ' drives no relay.
                Select Case ipp1.Text
                    Case 1
                        ' Each Case body is its own block scope in Visual Basic. That is why nRet
                        ' can be declared again in each of the 225 controller branches of this
                        ' method.
                        Dim nRet As Byte
                        ' The Try wraps only the relay call, and its Catch has an empty body. Any
                        ' exception from ActivateRelay is discarded and the method returns
                        ' normally to its caller.
                        Try
                            ' Val reads the leading number of each Text and returns a Double. With
                            ' rp1 = "2" and segaper = "3", KBIOMAXctl1 receives 1 and 30. The
                            ' subtraction turns rp1's count, which starts at 1, into a value
                            ' starting at 0, and segaper is scaled by ten.
                            nRet = KBIOMAXctl1.ActivateRelay((Val(rp1.Text) - 1), (Val(segaper.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 2
                        Dim nRet As Byte
                        Try
                            ' The arguments are built exactly as in the controller-1 call; only
                            ' the target object changes. So rp1 names a relay on whichever
                            ' controller ipp1 chose, not a relay number shared across controllers.
                            nRet = KBIOMAXctl2.ActivateRelay((Val(rp1.Text) - 1), (Val(segaper.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 3
                        Dim nRet As Byte
                        Try
                            ' Val stops at the first character it cannot read as part of a number.
                            ' So rp1 = "4A" still gives 4, and KBIOMAXctl3 receives 3; segaper =
                            ' "2s" likewise gives 20.
                            nRet = KBIOMAXctl3.ActivateRelay((Val(rp1.Text) - 1), (Val(segaper.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 4
                        Dim nRet As Byte
                        Try
                            ' Fractions in segaper survive the Double arithmetic: "0.5" becomes 5
                            ' and "2.25" becomes 22.5 before reaching KBIOMAXctl4. Any narrowing
                            ' is left to the call's own parameter types.
                            nRet = KBIOMAXctl4.ActivateRelay((Val(rp1.Text) - 1), (Val(segaper.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 5
                        Dim nRet As Byte
                        Try
                            ' Val skips blanks anywhere in the text. So rp1 = " 3 " yields 3 and
                            ' KBIOMAXctl5 receives 2, while segaper = "1 2" reads as 12 and gives
                            ' 120.
                            nRet = KBIOMAXctl5.ActivateRelay((Val(rp1.Text) - 1), (Val(segaper.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 6
                        Dim nRet As Byte
                        Try
                            ' An empty or non-numeric rp1 makes Val return 0, so KBIOMAXctl6
                            ' receives -1 as its first argument. rp1 = "0" gives the same -1.
                            nRet = KBIOMAXctl6.ActivateRelay((Val(rp1.Text) - 1), (Val(segaper.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 7
                        Dim nRet As Byte
                        Try
                            ' Val uses a period as the decimal separator whatever the system
                            ' culture. So segaper = "1,5" reads only as 1 and sends 10 to
                            ' KBIOMAXctl7, not 15.
                            nRet = KBIOMAXctl7.ActivateRelay((Val(rp1.Text) - 1), (Val(segaper.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 8
                        Dim nRet As Byte
                        Try
                            ' rp1 = "16" gives 15 for KBIOMAXctl8. Val sets no upper bound, so any
                            ' relay number typed in rp1 is passed on minus one.
                            nRet = KBIOMAXctl8.ActivateRelay((Val(rp1.Text) - 1), (Val(segaper.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 9
                        Dim nRet As Byte
                        Try
                            ' Val also reads exponent notation, so segaper = "1E1" counts as 10
                            ' and KBIOMAXctl9 receives 100.
                            nRet = KBIOMAXctl9.ActivateRelay((Val(rp1.Text) - 1), (Val(segaper.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 10
                        Dim nRet As Byte
                        Try
                            ' rp1 = "1.5" gives 0.5 for KBIOMAXctl10, because Val keeps the
                            ' fraction and the subtraction keeps it too.
                            nRet = KBIOMAXctl10.ActivateRelay((Val(rp1.Text) - 1), (Val(segaper.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 11
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl11.ActivateRelay((Val(rp1.Text) - 1), (Val(segaper.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 12
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl12.ActivateRelay((Val(rp1.Text) - 1), (Val(segaper.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 13
                        Dim nRet As Byte
                        Try
                            ' Controllers 1 to 15 would all receive the same two values for door
                            ' 1. Only ipp1 decides which of them is called, and just one is
                            ' called.
                            nRet = KBIOMAXctl13.ActivateRelay((Val(rp1.Text) - 1), (Val(segaper.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 14
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl14.ActivateRelay((Val(rp1.Text) - 1), (Val(segaper.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 15
                        Dim nRet As Byte
                        Try
                            ' ipp1 = "15" reaches this last branch. With rp1 = "8" and segaper =
                            ' "4", KBIOMAXctl15 receives 7 and 40.
                            nRet = KBIOMAXctl15.ActivateRelay((Val(rp1.Text) - 1), (Val(segaper.Text) * 10))
                        Catch ex As Exception
                        End Try
                End Select

            ' Door 2 calls acc_man before enabling Timer2 and writing usu2, the reverse of door 1;
            ' doors 3 and 4 share this order. All three steps still come before the relay call.
            Case 2
                ' acc_man(2) runs first in this branch, so whatever it does happens before Timer2
                ' is enabled and before ipp2 is read.
                acc_man(2)
                ventcontrol.Timer2.Enabled = True
                ventcontrol.usu2.Text = "Apertura Manual"
                ' ipp2 is read on its own, apart from ipp1, so two doors may name the same
                ' controller and differ only by relay number. For example, ipp1 = ipp2 = "1" with
                ' rp1 = "1" and rp2 = "2" sends 0 and 1 to KBIOMAXctl1.
                Select Case ipp2.Text
                    Case 1
                        Dim nRet As Byte
                        Try
                            ' Door 2's arguments come from rp2 and segaper2: rp2 = "1" and
                            ' segaper2 = "6" give 0 and 60.
                            nRet = KBIOMAXctl1.ActivateRelay((Val(rp2.Text) - 1), (Val(segaper2.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 2
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl2.ActivateRelay((Val(rp2.Text) - 1), (Val(segaper2.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 3
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl3.ActivateRelay((Val(rp2.Text) - 1), (Val(segaper2.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 4
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl4.ActivateRelay((Val(rp2.Text) - 1), (Val(segaper2.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 5
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl5.ActivateRelay((Val(rp2.Text) - 1), (Val(segaper2.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 6
                        Dim nRet As Byte
                        Try
                            ' Val reads a leading minus. So rp2 = "-1" gives -2 and KBIOMAXctl6
                            ' receives that value; segaper2 = "-3" likewise gives -30.
                            nRet = KBIOMAXctl6.ActivateRelay((Val(rp2.Text) - 1), (Val(segaper2.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 7
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl7.ActivateRelay((Val(rp2.Text) - 1), (Val(segaper2.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 8
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl8.ActivateRelay((Val(rp2.Text) - 1), (Val(segaper2.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 9
                        Dim nRet As Byte
                        Try
                            ' Val reads a "&H" prefix as hexadecimal, so segaper2 = "&HA" counts
                            ' as 10 and KBIOMAXctl9 receives 100.
                            nRet = KBIOMAXctl9.ActivateRelay((Val(rp2.Text) - 1), (Val(segaper2.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 10
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl10.ActivateRelay((Val(rp2.Text) - 1), (Val(segaper2.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 11
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl11.ActivateRelay((Val(rp2.Text) - 1), (Val(segaper2.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 12
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl12.ActivateRelay((Val(rp2.Text) - 1), (Val(segaper2.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 13
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl13.ActivateRelay((Val(rp2.Text) - 1), (Val(segaper2.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 14
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl14.ActivateRelay((Val(rp2.Text) - 1), (Val(segaper2.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 15
                        Dim nRet As Byte
                        Try
                            ' This branch runs when ipp2 holds 15. No later Case exists, so "16"
                            ' or more picks no controller for door 2.
                            nRet = KBIOMAXctl15.ActivateRelay((Val(rp2.Text) - 1), (Val(segaper2.Text) * 10))
                        Catch ex As Exception
                        End Try
                End Select

            ' Door 3 pairs Timer3 and usu3 on ventcontrol with rp3, segaper3 and ipp3 here. If
            ' these suffixes and the Case number disagree, one door's relay is driven while
            ' another door's timer and label change.
            Case 3
                acc_man(3)
                ventcontrol.Timer3.Enabled = True
                ventcontrol.usu3.Text = "Apertura Manual"
                ' Because the comparison is numeric, ipp3 = "07" selects the same KBIOMAXctl7
                ' branch as "7".
                Select Case ipp3.Text
                    Case 1
                        Dim nRet As Byte
                        Try
                            ' rp3 = "3" and segaper3 = "2" send 2 and 20 to KBIOMAXctl1.
                            nRet = KBIOMAXctl1.ActivateRelay((Val(rp3.Text) - 1), (Val(segaper3.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 2
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl2.ActivateRelay((Val(rp3.Text) - 1), (Val(segaper3.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 3
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl3.ActivateRelay((Val(rp3.Text) - 1), (Val(segaper3.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 4
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl4.ActivateRelay((Val(rp3.Text) - 1), (Val(segaper3.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 5
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl5.ActivateRelay((Val(rp3.Text) - 1), (Val(segaper3.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 6
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl6.ActivateRelay((Val(rp3.Text) - 1), (Val(segaper3.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 7
                        Dim nRet As Byte
                        Try
                            ' An empty segaper3, or "0", sends 0 as the second argument to
                            ' KBIOMAXctl7, since Val of empty text is 0.
                            nRet = KBIOMAXctl7.ActivateRelay((Val(rp3.Text) - 1), (Val(segaper3.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 8
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl8.ActivateRelay((Val(rp3.Text) - 1), (Val(segaper3.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 9
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl9.ActivateRelay((Val(rp3.Text) - 1), (Val(segaper3.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 10
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl10.ActivateRelay((Val(rp3.Text) - 1), (Val(segaper3.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 11
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl11.ActivateRelay((Val(rp3.Text) - 1), (Val(segaper3.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 12
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl12.ActivateRelay((Val(rp3.Text) - 1), (Val(segaper3.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 13
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl13.ActivateRelay((Val(rp3.Text) - 1), (Val(segaper3.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 14
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl14.ActivateRelay((Val(rp3.Text) - 1), (Val(segaper3.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 15
                        Dim nRet As Byte
                        Try
                            ' In the last controller branch for door 3, rp3 = "5" with segaper3 =
                            ' "7" gives KBIOMAXctl15 the values 4 and 70.
                            nRet = KBIOMAXctl15.ActivateRelay((Val(rp3.Text) - 1), (Val(segaper3.Text) * 10))
                        Catch ex As Exception
                        End Try
                End Select

            ' Door 4 follows door 2's order: acc_man first, then Timer4 and usu4, and only then
            ' the controller lookup in ipp4.
            Case 4
                acc_man(4)
                ventcontrol.Timer4.Enabled = True
                ventcontrol.usu4.Text = "Apertura Manual"
                ' A fractional ipp4 such as "4.5" equals none of the whole-number Cases, so no
                ' relay is driven for door 4.
                Select Case ipp4.Text
                    Case 1
                        Dim nRet As Byte
                        Try
                            ' rp4 = "6" and segaper4 = "1" send 5 and 10 to KBIOMAXctl1.
                            nRet = KBIOMAXctl1.ActivateRelay((Val(rp4.Text) - 1), (Val(segaper4.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 2
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl2.ActivateRelay((Val(rp4.Text) - 1), (Val(segaper4.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 3
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl3.ActivateRelay((Val(rp4.Text) - 1), (Val(segaper4.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 4
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl4.ActivateRelay((Val(rp4.Text) - 1), (Val(segaper4.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 5
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl5.ActivateRelay((Val(rp4.Text) - 1), (Val(segaper4.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 6
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl6.ActivateRelay((Val(rp4.Text) - 1), (Val(segaper4.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 7
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl7.ActivateRelay((Val(rp4.Text) - 1), (Val(segaper4.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 8
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl8.ActivateRelay((Val(rp4.Text) - 1), (Val(segaper4.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 9
                        Dim nRet As Byte
                        Try
                            ' Large segaper4 values scale unchanged in Double arithmetic: "300"
                            ' sends 3000 to KBIOMAXctl9. Whether that fits depends on the call's
                            ' own parameter types.
                            nRet = KBIOMAXctl9.ActivateRelay((Val(rp4.Text) - 1), (Val(segaper4.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 10
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl10.ActivateRelay((Val(rp4.Text) - 1), (Val(segaper4.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 11
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl11.ActivateRelay((Val(rp4.Text) - 1), (Val(segaper4.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 12
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl12.ActivateRelay((Val(rp4.Text) - 1), (Val(segaper4.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 13
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl13.ActivateRelay((Val(rp4.Text) - 1), (Val(segaper4.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 14
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl14.ActivateRelay((Val(rp4.Text) - 1), (Val(segaper4.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 15
                        Dim nRet As Byte
                        Try
                            ' With ipp4 = "15", rp4 = "2" and segaper4 = "8", KBIOMAXctl15
                            ' receives 1 and 80.
                            nRet = KBIOMAXctl15.ActivateRelay((Val(rp4.Text) - 1), (Val(segaper4.Text) * 10))
                        Catch ex As Exception
                        End Try
                End Select

            ' From door 5 onwards each branch returns to door 1's order: Timer5, then usu5, then
            ' acc_man with 5, then the relay lookup through ipp5.
            Case 5
                ventcontrol.Timer5.Enabled = True
                ventcontrol.usu5.Text = "Apertura Manual"
                acc_man(5)
                ' Door 5's controller choice rests only on ipp5. Its value is not checked against
                ' the other doors' ipp values.
                Select Case ipp5.Text
                    Case 1
                        Dim nRet As Byte
                        Try
                            ' rp5 = "4" and segaper5 = "5" give KBIOMAXctl1 the arguments 3 and
                            ' 50.
                            nRet = KBIOMAXctl1.ActivateRelay((Val(rp5.Text) - 1), (Val(segaper5.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 2
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl2.ActivateRelay((Val(rp5.Text) - 1), (Val(segaper5.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 3
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl3.ActivateRelay((Val(rp5.Text) - 1), (Val(segaper5.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 4
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl4.ActivateRelay((Val(rp5.Text) - 1), (Val(segaper5.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 5
                        Dim nRet As Byte
                        Try
                            ' Here ipp5 equals 5, so the door and controller numbers coincide, but
                            ' nothing requires this. Door 5 could just as well use KBIOMAXctl1 or
                            ' KBIOMAXctl15.
                            nRet = KBIOMAXctl5.ActivateRelay((Val(rp5.Text) - 1), (Val(segaper5.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 6
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl6.ActivateRelay((Val(rp5.Text) - 1), (Val(segaper5.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 7
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl7.ActivateRelay((Val(rp5.Text) - 1), (Val(segaper5.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 8
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl8.ActivateRelay((Val(rp5.Text) - 1), (Val(segaper5.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 9
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl9.ActivateRelay((Val(rp5.Text) - 1), (Val(segaper5.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 10
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl10.ActivateRelay((Val(rp5.Text) - 1), (Val(segaper5.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 11
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl11.ActivateRelay((Val(rp5.Text) - 1), (Val(segaper5.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 12
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl12.ActivateRelay((Val(rp5.Text) - 1), (Val(segaper5.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 13
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl13.ActivateRelay((Val(rp5.Text) - 1), (Val(segaper5.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 14
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl14.ActivateRelay((Val(rp5.Text) - 1), (Val(segaper5.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 15
                        Dim nRet As Byte
                        Try
                            ' rp5 = "10" and segaper5 = "1.5" send 9 and 15 to KBIOMAXctl15.
                            nRet = KBIOMAXctl15.ActivateRelay((Val(rp5.Text) - 1), (Val(segaper5.Text) * 10))
                        Catch ex As Exception
                        End Try
                End Select

            ' Door 6 uses Timer6 and usu6 and passes 6 to acc_man. These steps run even when ipp6
            ' names no controller from 1 to 15.
            Case 6
                ventcontrol.Timer6.Enabled = True
                ventcontrol.usu6.Text = "Apertura Manual"
                acc_man(6)
                ' The Cases are distinct whole numbers, so at most one relay call is made per call
                ' of this method.
                Select Case ipp6.Text
                    Case 1
                        Dim nRet As Byte
                        Try
                            ' rp6 = "2" with segaper6 = "12" gives KBIOMAXctl1 the values 1 and
                            ' 120.
                            nRet = KBIOMAXctl1.ActivateRelay((Val(rp6.Text) - 1), (Val(segaper6.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 2
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl2.ActivateRelay((Val(rp6.Text) - 1), (Val(segaper6.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 3
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl3.ActivateRelay((Val(rp6.Text) - 1), (Val(segaper6.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 4
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl4.ActivateRelay((Val(rp6.Text) - 1), (Val(segaper6.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 5
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl5.ActivateRelay((Val(rp6.Text) - 1), (Val(segaper6.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 6
                        Dim nRet As Byte
                        Try
                            ' Here ipp6 equals 6; rp6 = "1" and segaper6 = "2" send 0 and 20 to
                            ' KBIOMAXctl6.
                            nRet = KBIOMAXctl6.ActivateRelay((Val(rp6.Text) - 1), (Val(segaper6.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 7
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl7.ActivateRelay((Val(rp6.Text) - 1), (Val(segaper6.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 8
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl8.ActivateRelay((Val(rp6.Text) - 1), (Val(segaper6.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 9
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl9.ActivateRelay((Val(rp6.Text) - 1), (Val(segaper6.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 10
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl10.ActivateRelay((Val(rp6.Text) - 1), (Val(segaper6.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 11
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl11.ActivateRelay((Val(rp6.Text) - 1), (Val(segaper6.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 12
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl12.ActivateRelay((Val(rp6.Text) - 1), (Val(segaper6.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 13
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl13.ActivateRelay((Val(rp6.Text) - 1), (Val(segaper6.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 14
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl14.ActivateRelay((Val(rp6.Text) - 1), (Val(segaper6.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 15
                        Dim nRet As Byte
                        Try
                            ' In door 6's last branch, rp6 = "7" and segaper6 = "3" give
                            ' KBIOMAXctl15 the values 6 and 30.
                            nRet = KBIOMAXctl15.ActivateRelay((Val(rp6.Text) - 1), (Val(segaper6.Text) * 10))
                        Catch ex As Exception
                        End Try
                End Select

            ' Door 7 repeats the pattern with its own suffix. A change to the argument formula has
            ' to be copied into all fifteen branches of this door and of every other door.
            Case 7
                ventcontrol.Timer7.Enabled = True
                ventcontrol.usu7.Text = "Apertura Manual"
                acc_man(7)
                ' ipp7 = "2" picks KBIOMAXctl2 for door 7 regardless of which controller door 2
                ' uses.
                Select Case ipp7.Text
                    Case 1
                        Dim nRet As Byte
                        Try
                            ' rp7 = "3" and segaper7 = "4" send 2 and 40 to KBIOMAXctl1.
                            nRet = KBIOMAXctl1.ActivateRelay((Val(rp7.Text) - 1), (Val(segaper7.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 2
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl2.ActivateRelay((Val(rp7.Text) - 1), (Val(segaper7.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 3
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl3.ActivateRelay((Val(rp7.Text) - 1), (Val(segaper7.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 4
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl4.ActivateRelay((Val(rp7.Text) - 1), (Val(segaper7.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 5
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl5.ActivateRelay((Val(rp7.Text) - 1), (Val(segaper7.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 6
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl6.ActivateRelay((Val(rp7.Text) - 1), (Val(segaper7.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 7
                        Dim nRet As Byte
                        Try
                            ' For door 7 on controller 7, rp7 = "9" and segaper7 = "2.5" give 8
                            ' and 25.
                            nRet = KBIOMAXctl7.ActivateRelay((Val(rp7.Text) - 1), (Val(segaper7.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 8
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl8.ActivateRelay((Val(rp7.Text) - 1), (Val(segaper7.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 9
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl9.ActivateRelay((Val(rp7.Text) - 1), (Val(segaper7.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 10
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl10.ActivateRelay((Val(rp7.Text) - 1), (Val(segaper7.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 11
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl11.ActivateRelay((Val(rp7.Text) - 1), (Val(segaper7.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 12
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl12.ActivateRelay((Val(rp7.Text) - 1), (Val(segaper7.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 13
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl13.ActivateRelay((Val(rp7.Text) - 1), (Val(segaper7.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 14
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl14.ActivateRelay((Val(rp7.Text) - 1), (Val(segaper7.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 15
                        Dim nRet As Byte
                        Try
                            ' rp7 = "12" and segaper7 = "5" send 11 and 50 to KBIOMAXctl15.
                            nRet = KBIOMAXctl15.ActivateRelay((Val(rp7.Text) - 1), (Val(segaper7.Text) * 10))
                        Catch ex As Exception
                        End Try
                End Select

            ' Door 8 enables Timer8 and writes usu8 on ventcontrol, calls acc_man(8), and then
            ' drives the relay chosen by ipp8, rp8 and segaper8.
            Case 8
                ventcontrol.Timer8.Enabled = True
                ventcontrol.usu8.Text = "Apertura Manual"
                acc_man(8)
                ' Only text that converts to a whole number from 1 to 15 leads to a relay call for
                ' door 8. Each of those fifteen values maps to the KBIOMAXctl object with the same
                ' number.
                Select Case ipp8.Text
                    Case 1
                        Dim nRet As Byte
                        Try
                            ' rp8 = "5" and segaper8 = "9" give KBIOMAXctl1 the values 4 and 90.
                            nRet = KBIOMAXctl1.ActivateRelay((Val(rp8.Text) - 1), (Val(segaper8.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 2
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl2.ActivateRelay((Val(rp8.Text) - 1), (Val(segaper8.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 3
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl3.ActivateRelay((Val(rp8.Text) - 1), (Val(segaper8.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 4
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl4.ActivateRelay((Val(rp8.Text) - 1), (Val(segaper8.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 5
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl5.ActivateRelay((Val(rp8.Text) - 1), (Val(segaper8.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 6
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl6.ActivateRelay((Val(rp8.Text) - 1), (Val(segaper8.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 7
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl7.ActivateRelay((Val(rp8.Text) - 1), (Val(segaper8.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 8
                        Dim nRet As Byte
                        Try
                            ' For door 8 on its matching controller, rp8 = "1" and segaper8 = "10"
                            ' send 0 and 100 to KBIOMAXctl8.
                            nRet = KBIOMAXctl8.ActivateRelay((Val(rp8.Text) - 1), (Val(segaper8.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 9
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl9.ActivateRelay((Val(rp8.Text) - 1), (Val(segaper8.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 10
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl10.ActivateRelay((Val(rp8.Text) - 1), (Val(segaper8.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 11
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl11.ActivateRelay((Val(rp8.Text) - 1), (Val(segaper8.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 12
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl12.ActivateRelay((Val(rp8.Text) - 1), (Val(segaper8.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 13
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl13.ActivateRelay((Val(rp8.Text) - 1), (Val(segaper8.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 14
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl14.ActivateRelay((Val(rp8.Text) - 1), (Val(segaper8.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 15
                        Dim nRet As Byte
                        Try
                            ' With ipp8 = "15", rp8 = "3" and segaper8 = "6" give KBIOMAXctl15 the
                            ' values 2 and 60.
                            nRet = KBIOMAXctl15.ActivateRelay((Val(rp8.Text) - 1), (Val(segaper8.Text) * 10))
                        Catch ex As Exception
                        End Try
                End Select

            ' Door 9's branch sets Timer9 and usu9 and passes 9 to acc_man before choosing a
            ' controller from ipp9.
            Case 9
                ventcontrol.Timer9.Enabled = True
                ventcontrol.usu9.Text = "Apertura Manual"
                acc_man(9)
                ' ipp9 = "11" sends door 9's relay call to KBIOMAXctl11. The rp9 and segaper9
                ' values go with it unchanged.
                Select Case ipp9.Text
                    Case 1
                        Dim nRet As Byte
                        Try
                            ' rp9 = "2" and segaper9 = "15" give KBIOMAXctl1 the values 1 and 150.
                            nRet = KBIOMAXctl1.ActivateRelay((Val(rp9.Text) - 1), (Val(segaper9.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 2
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl2.ActivateRelay((Val(rp9.Text) - 1), (Val(segaper9.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 3
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl3.ActivateRelay((Val(rp9.Text) - 1), (Val(segaper9.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 4
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl4.ActivateRelay((Val(rp9.Text) - 1), (Val(segaper9.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 5
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl5.ActivateRelay((Val(rp9.Text) - 1), (Val(segaper9.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 6
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl6.ActivateRelay((Val(rp9.Text) - 1), (Val(segaper9.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 7
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl7.ActivateRelay((Val(rp9.Text) - 1), (Val(segaper9.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 8
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl8.ActivateRelay((Val(rp9.Text) - 1), (Val(segaper9.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 9
                        Dim nRet As Byte
                        Try
                            ' rp9 = "4" and segaper9 = "2.5" send 3 and 25 to KBIOMAXctl9. Both
                            ' Texts are read at the moment of the call, first rp9 and then
                            ' segaper9.
                            nRet = KBIOMAXctl9.ActivateRelay((Val(rp9.Text) - 1), (Val(segaper9.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 10
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl10.ActivateRelay((Val(rp9.Text) - 1), (Val(segaper9.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 11
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl11.ActivateRelay((Val(rp9.Text) - 1), (Val(segaper9.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 12
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl12.ActivateRelay((Val(rp9.Text) - 1), (Val(segaper9.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 13
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl13.ActivateRelay((Val(rp9.Text) - 1), (Val(segaper9.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 14
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl14.ActivateRelay((Val(rp9.Text) - 1), (Val(segaper9.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 15
                        Dim nRet As Byte
                        Try
                            ' rp9 = "6" and segaper9 = "11" send 5 and 110 to KBIOMAXctl15.
                            nRet = KBIOMAXctl15.ActivateRelay((Val(rp9.Text) - 1), (Val(segaper9.Text) * 10))
                        Catch ex As Exception
                        End Try
                End Select

            ' Door 10 uses Timer10 and usu10 and passes 10 to acc_man. As in the other branches,
            ' these steps happen whether or not the relay call below succeeds.
            Case 10
                ventcontrol.Timer10.Enabled = True
                ventcontrol.usu10.Text = "Apertura Manual"
                acc_man(10)
                ' ipp10 = "10" selects KBIOMAXctl10 and "1" selects KBIOMAXctl1. The Case list is
                ' searched from the top, and the first equal Case runs.
                Select Case ipp10.Text
                    Case 1
                        Dim nRet As Byte
                        Try
                            ' rp10 = "7" and segaper10 = "2" send 6 and 20 to KBIOMAXctl1.
                            nRet = KBIOMAXctl1.ActivateRelay((Val(rp10.Text) - 1), (Val(segaper10.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 2
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl2.ActivateRelay((Val(rp10.Text) - 1), (Val(segaper10.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 3
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl3.ActivateRelay((Val(rp10.Text) - 1), (Val(segaper10.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 4
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl4.ActivateRelay((Val(rp10.Text) - 1), (Val(segaper10.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 5
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl5.ActivateRelay((Val(rp10.Text) - 1), (Val(segaper10.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 6
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl6.ActivateRelay((Val(rp10.Text) - 1), (Val(segaper10.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 7
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl7.ActivateRelay((Val(rp10.Text) - 1), (Val(segaper10.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 8
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl8.ActivateRelay((Val(rp10.Text) - 1), (Val(segaper10.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 9
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl9.ActivateRelay((Val(rp10.Text) - 1), (Val(segaper10.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 10
                        Dim nRet As Byte
                        Try
                            ' rp10 = "1" and segaper10 = "1" give KBIOMAXctl10 the values 0 and
                            ' 10.
                            nRet = KBIOMAXctl10.ActivateRelay((Val(rp10.Text) - 1), (Val(segaper10.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 11
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl11.ActivateRelay((Val(rp10.Text) - 1), (Val(segaper10.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 12
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl12.ActivateRelay((Val(rp10.Text) - 1), (Val(segaper10.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 13
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl13.ActivateRelay((Val(rp10.Text) - 1), (Val(segaper10.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 14
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl14.ActivateRelay((Val(rp10.Text) - 1), (Val(segaper10.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 15
                        Dim nRet As Byte
                        Try
                            ' rp10 = "4" and segaper10 = "13" send 3 and 130 to KBIOMAXctl15.
                            nRet = KBIOMAXctl15.ActivateRelay((Val(rp10.Text) - 1), (Val(segaper10.Text) * 10))
                        Catch ex As Exception
                        End Try
                End Select

            ' Door 11's branch touches only Timer11 and usu11 on ventcontrol, leaving every other
            ' door's timer and label as they were.
            Case 11
                ventcontrol.Timer11.Enabled = True
                ventcontrol.usu11.Text = "Apertura Manual"
                acc_man(11)
                ' ipp11 = "0" matches no Case, because the Cases start at 1.
                Select Case ipp11.Text
                    Case 1
                        Dim nRet As Byte
                        Try
                            ' rp11 = "8" and segaper11 = "3" give KBIOMAXctl1 the values 7 and 30.
                            nRet = KBIOMAXctl1.ActivateRelay((Val(rp11.Text) - 1), (Val(segaper11.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 2
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl2.ActivateRelay((Val(rp11.Text) - 1), (Val(segaper11.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 3
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl3.ActivateRelay((Val(rp11.Text) - 1), (Val(segaper11.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 4
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl4.ActivateRelay((Val(rp11.Text) - 1), (Val(segaper11.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 5
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl5.ActivateRelay((Val(rp11.Text) - 1), (Val(segaper11.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 6
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl6.ActivateRelay((Val(rp11.Text) - 1), (Val(segaper11.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 7
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl7.ActivateRelay((Val(rp11.Text) - 1), (Val(segaper11.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 8
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl8.ActivateRelay((Val(rp11.Text) - 1), (Val(segaper11.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 9
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl9.ActivateRelay((Val(rp11.Text) - 1), (Val(segaper11.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 10
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl10.ActivateRelay((Val(rp11.Text) - 1), (Val(segaper11.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 11
                        Dim nRet As Byte
                        Try
                            ' rp11 = "2" and segaper11 = "20" send 1 and 200 to KBIOMAXctl11.
                            nRet = KBIOMAXctl11.ActivateRelay((Val(rp11.Text) - 1), (Val(segaper11.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 12
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl12.ActivateRelay((Val(rp11.Text) - 1), (Val(segaper11.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 13
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl13.ActivateRelay((Val(rp11.Text) - 1), (Val(segaper11.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 14
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl14.ActivateRelay((Val(rp11.Text) - 1), (Val(segaper11.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 15
                        Dim nRet As Byte
                        Try
                            ' rp11 = "9" and segaper11 = "4" give KBIOMAXctl15 the values 8 and
                            ' 40.
                            nRet = KBIOMAXctl15.ActivateRelay((Val(rp11.Text) - 1), (Val(segaper11.Text) * 10))
                        Catch ex As Exception
                        End Try
                End Select

            ' Door 12 sets Timer12 and usu12, calls acc_man(12), and then reads ipp12, rp12 and
            ' segaper12 for the relay call.
            Case 12
                ventcontrol.Timer12.Enabled = True
                ventcontrol.usu12.Text = "Apertura Manual"
                acc_man(12)
                ' ipp12 = "3" routes door 12 to KBIOMAXctl3, which door 3 may also use with a
                ' different rp3.
                Select Case ipp12.Text
                    Case 1
                        Dim nRet As Byte
                        Try
                            ' rp12 = "1" and segaper12 = "7" send 0 and 70 to KBIOMAXctl1.
                            nRet = KBIOMAXctl1.ActivateRelay((Val(rp12.Text) - 1), (Val(segaper12.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 2
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl2.ActivateRelay((Val(rp12.Text) - 1), (Val(segaper12.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 3
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl3.ActivateRelay((Val(rp12.Text) - 1), (Val(segaper12.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 4
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl4.ActivateRelay((Val(rp12.Text) - 1), (Val(segaper12.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 5
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl5.ActivateRelay((Val(rp12.Text) - 1), (Val(segaper12.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 6
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl6.ActivateRelay((Val(rp12.Text) - 1), (Val(segaper12.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 7
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl7.ActivateRelay((Val(rp12.Text) - 1), (Val(segaper12.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 8
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl8.ActivateRelay((Val(rp12.Text) - 1), (Val(segaper12.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 9
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl9.ActivateRelay((Val(rp12.Text) - 1), (Val(segaper12.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 10
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl10.ActivateRelay((Val(rp12.Text) - 1), (Val(segaper12.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 11
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl11.ActivateRelay((Val(rp12.Text) - 1), (Val(segaper12.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 12
                        Dim nRet As Byte
                        Try
                            ' rp12 = "3" and segaper12 = "2" give KBIOMAXctl12 the values 2 and
                            ' 20.
                            nRet = KBIOMAXctl12.ActivateRelay((Val(rp12.Text) - 1), (Val(segaper12.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 13
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl13.ActivateRelay((Val(rp12.Text) - 1), (Val(segaper12.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 14
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl14.ActivateRelay((Val(rp12.Text) - 1), (Val(segaper12.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 15
                        Dim nRet As Byte
                        Try
                            ' rp12 = "11" and segaper12 = "6" send 10 and 60 to KBIOMAXctl15.
                            nRet = KBIOMAXctl15.ActivateRelay((Val(rp12.Text) - 1), (Val(segaper12.Text) * 10))
                        Catch ex As Exception
                        End Try
                End Select

            ' Door 13 follows the order timer, label, acc_man, relay, with the suffix 13
            ' throughout.
            Case 13
                ventcontrol.Timer13.Enabled = True
                ventcontrol.usu13.Text = "Apertura Manual"
                acc_man(13)
                ' Any ipp13 value above 15 leaves door 13 with its timer enabled and label set but
                ' no relay call.
                Select Case ipp13.Text
                    Case 1
                        Dim nRet As Byte
                        Try
                            ' rp13 = "6" and segaper13 = "8" give KBIOMAXctl1 the values 5 and 80.
                            nRet = KBIOMAXctl1.ActivateRelay((Val(rp13.Text) - 1), (Val(segaper13.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 2
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl2.ActivateRelay((Val(rp13.Text) - 1), (Val(segaper13.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 3
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl3.ActivateRelay((Val(rp13.Text) - 1), (Val(segaper13.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 4
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl4.ActivateRelay((Val(rp13.Text) - 1), (Val(segaper13.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 5
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl5.ActivateRelay((Val(rp13.Text) - 1), (Val(segaper13.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 6
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl6.ActivateRelay((Val(rp13.Text) - 1), (Val(segaper13.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 7
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl7.ActivateRelay((Val(rp13.Text) - 1), (Val(segaper13.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 8
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl8.ActivateRelay((Val(rp13.Text) - 1), (Val(segaper13.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 9
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl9.ActivateRelay((Val(rp13.Text) - 1), (Val(segaper13.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 10
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl10.ActivateRelay((Val(rp13.Text) - 1), (Val(segaper13.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 11
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl11.ActivateRelay((Val(rp13.Text) - 1), (Val(segaper13.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 12
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl12.ActivateRelay((Val(rp13.Text) - 1), (Val(segaper13.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 13
                        Dim nRet As Byte
                        Try
                            ' rp13 = "2" and segaper13 = "4" send 1 and 40 to KBIOMAXctl13.
                            nRet = KBIOMAXctl13.ActivateRelay((Val(rp13.Text) - 1), (Val(segaper13.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 14
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl14.ActivateRelay((Val(rp13.Text) - 1), (Val(segaper13.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 15
                        Dim nRet As Byte
                        Try
                            ' rp13 = "13" and segaper13 = "1" give KBIOMAXctl15 the values 12 and
                            ' 10.
                            nRet = KBIOMAXctl15.ActivateRelay((Val(rp13.Text) - 1), (Val(segaper13.Text) * 10))
                        Catch ex As Exception
                        End Try
                End Select

            ' Door 14 enables Timer14, writes usu14 and passes 14 to acc_man before its controller
            ' lookup.
            Case 14
                ventcontrol.Timer14.Enabled = True
                ventcontrol.usu14.Text = "Apertura Manual"
                acc_man(14)
                ' ipp14 = "14" matches only the Case 14 branch. "14.0" matches it too, since the
                ' comparison is numeric.
                Select Case ipp14.Text
                    Case 1
                        Dim nRet As Byte
                        Try
                            ' rp14 = "3" and segaper14 = "5" send 2 and 50 to KBIOMAXctl1.
                            nRet = KBIOMAXctl1.ActivateRelay((Val(rp14.Text) - 1), (Val(segaper14.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 2
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl2.ActivateRelay((Val(rp14.Text) - 1), (Val(segaper14.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 3
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl3.ActivateRelay((Val(rp14.Text) - 1), (Val(segaper14.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 4
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl4.ActivateRelay((Val(rp14.Text) - 1), (Val(segaper14.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 5
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl5.ActivateRelay((Val(rp14.Text) - 1), (Val(segaper14.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 6
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl6.ActivateRelay((Val(rp14.Text) - 1), (Val(segaper14.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 7
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl7.ActivateRelay((Val(rp14.Text) - 1), (Val(segaper14.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 8
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl8.ActivateRelay((Val(rp14.Text) - 1), (Val(segaper14.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 9
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl9.ActivateRelay((Val(rp14.Text) - 1), (Val(segaper14.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 10
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl10.ActivateRelay((Val(rp14.Text) - 1), (Val(segaper14.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 11
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl11.ActivateRelay((Val(rp14.Text) - 1), (Val(segaper14.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 12
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl12.ActivateRelay((Val(rp14.Text) - 1), (Val(segaper14.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 13
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl13.ActivateRelay((Val(rp14.Text) - 1), (Val(segaper14.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 14
                        Dim nRet As Byte
                        Try
                            ' rp14 = "5" and segaper14 = "3" give KBIOMAXctl14 the values 4 and
                            ' 30.
                            nRet = KBIOMAXctl14.ActivateRelay((Val(rp14.Text) - 1), (Val(segaper14.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 15
                        Dim nRet As Byte
                        Try
                            ' rp14 = "14" and segaper14 = "2" send 13 and 20 to KBIOMAXctl15.
                            nRet = KBIOMAXctl15.ActivateRelay((Val(rp14.Text) - 1), (Val(segaper14.Text) * 10))
                        Catch ex As Exception
                        End Try
                End Select

            ' Door 15 enables Timer15, writes usu15 and passes 15 to acc_man. It is the highest
            ' door this method handles.
            Case 15
                ventcontrol.Timer15.Enabled = True
                ventcontrol.usu15.Text = "Apertura Manual"
                acc_man(15)
                ' ipp15 picks among the same fifteen KBIOMAXctl objects as every other door, so
                ' door 15 has no controller of its own.
                Select Case ipp15.Text
                    Case 1
                        Dim nRet As Byte
                        Try
                            ' rp15 = "9" and segaper15 = "2" give KBIOMAXctl1 the values 8 and 20.
                            nRet = KBIOMAXctl1.ActivateRelay((Val(rp15.Text) - 1), (Val(segaper15.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 2
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl2.ActivateRelay((Val(rp15.Text) - 1), (Val(segaper15.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 3
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl3.ActivateRelay((Val(rp15.Text) - 1), (Val(segaper15.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 4
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl4.ActivateRelay((Val(rp15.Text) - 1), (Val(segaper15.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 5
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl5.ActivateRelay((Val(rp15.Text) - 1), (Val(segaper15.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 6
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl6.ActivateRelay((Val(rp15.Text) - 1), (Val(segaper15.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 7
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl7.ActivateRelay((Val(rp15.Text) - 1), (Val(segaper15.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 8
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl8.ActivateRelay((Val(rp15.Text) - 1), (Val(segaper15.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 9
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl9.ActivateRelay((Val(rp15.Text) - 1), (Val(segaper15.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 10
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl10.ActivateRelay((Val(rp15.Text) - 1), (Val(segaper15.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 11
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl11.ActivateRelay((Val(rp15.Text) - 1), (Val(segaper15.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 12
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl12.ActivateRelay((Val(rp15.Text) - 1), (Val(segaper15.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 13
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl13.ActivateRelay((Val(rp15.Text) - 1), (Val(segaper15.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 14
                        Dim nRet As Byte
                        Try
                            nRet = KBIOMAXctl14.ActivateRelay((Val(rp15.Text) - 1), (Val(segaper15.Text) * 10))
                        Catch ex As Exception
                        End Try
                    Case 15
                        Dim nRet As Byte
                        Try
                            ' For door 15 on controller 15, rp15 = "15" and segaper15 = "3" send
                            ' 14 and 30. No branch does anything after its relay call, so once the
                            ' call returns, or its exception is discarded, the method ends.
                            nRet = KBIOMAXctl15.ActivateRelay((Val(rp15.Text) - 1), (Val(segaper15.Text) * 10))
                        Catch ex As Exception
                        End Try
                End Select
        End Select
    End Sub

End Class
