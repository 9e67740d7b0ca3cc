' Routes replies from the KBIOMAXctl terminal controls to per-terminal handling, starts an
' identification on a terminal, and fills the incident grid on fich_man. A UART reply goes to
' gestion_lectura_tag when that terminal's rfact box reads "1"; otherwise it takes the same path
' as a plain reply, into TrataFPn. TrataFPn sends a successful FIM16 payload to
' identificar_huella_termN, keeps any other reply in a two-slot buffer, and shows FIM15 results in
' a message box. iniciar_identificacion_termN clears that terminal's user fields and the shared
' textcompro box, arms the shared bEspAnsDisOBar flag, calls DisableOptBar and then asks the
' terminal for a reading. showgridmanual_incidencias loads incidencias rows by date range and
' optional user code, then colours the open ones.
Imports BIOMINISDKClass
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports NITGEN.SDK.NBioBSP
Imports System.Data
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb


Partial Public Class form1
    Inherits System.Windows.Forms.Form


    ' Replies of terminals 8, 9, 10, 12, 13 and 14, as those of 11 and 15 (form1.CalendarioPorCodigo.vb, form1.Terminal15Lecturas.vb).
    Private Sub KBIOMAXctl8_AnsInputFP(ByVal Ins As String, ByVal Data As String) Handles KBIOMAXctl8.AnsInputFP
        ' Replies raised on this event skip the rfact_8 check and always go to TrataFP8.
        TrataFP8(Ins, Data)
    End Sub
    Private Sub KBIOMAXctl8_AnsInputUART(ByVal NumUART As Byte, ByVal Ins As String, ByVal Data As String) Handles KBIOMAXctl8.AnsInputUART
        ' DoEvents lets queued window messages run before this reply is handled, so other handlers
        ' on the form can run in between.
        Application.DoEvents()
        ' rfact_8 works as a mode switch. With the text "1", the UART data is read as a tag and
        ' passed on with z_rfid_8, IE_rfid_8 and the terminal number as a string. Any other text,
        ' including empty, handles the reply like a template reply.
        If rfact_8.Text = "1" Then
            gestion_lectura_tag(z_rfid_8.Text, Data, IE_rfid_8.Text, "8")
        Else
            TrataFP8(Ins, Data)
        End If
    End Sub
    Private Sub KBIOMAXctl9_AnsInputFP(ByVal Ins As String, ByVal Data As String) Handles KBIOMAXctl9.AnsInputFP
        TrataFP9(Ins, Data)
    End Sub
    Private Sub KBIOMAXctl9_AnsInputUART(ByVal NumUART As Byte, ByVal Ins As String, ByVal Data As String) Handles KBIOMAXctl9.AnsInputUART
        Application.DoEvents()
        ' Same switch as terminal 8, using terminal 9's controls and number.
        If rfact_9.Text = "1" Then
            gestion_lectura_tag(z_rfid_9.Text, Data, IE_rfid_9.Text, "9")
        Else
            TrataFP9(Ins, Data)
        End If
    End Sub
    Private Sub KBIOMAXctl10_AnsInputFP(ByVal Ins As String, ByVal Data As String) Handles KBIOMAXctl10.AnsInputFP
        TrataFP10(Ins, Data)
    End Sub
    Private Sub KBIOMAXctl10_AnsInputUART(ByVal NumUART As Byte, ByVal Ins As String, ByVal Data As String) Handles KBIOMAXctl10.AnsInputUART
        Application.DoEvents()
        ' Same switch, using terminal 10's controls. Each terminal's rfact box is checked on its
        ' own reply.
        If rfact_10.Text = "1" Then
            gestion_lectura_tag(z_rfid_10.Text, Data, IE_rfid_10.Text, "10")
        Else
            TrataFP10(Ins, Data)
        End If
    End Sub
    Private Sub KBIOMAXctl12_AnsInputFP(ByVal Ins As String, ByVal Data As String) Handles KBIOMAXctl12.AnsInputFP
        TrataFP12(Ins, Data)
    End Sub
    Private Sub KBIOMAXctl12_AnsInputUART(ByVal NumUART As Byte, ByVal Ins As String, ByVal Data As String) Handles KBIOMAXctl12.AnsInputUART
        Application.DoEvents()
        ' Same switch for terminal 12. There is no UART handler for terminal 11 in this file.
        If rfact_12.Text = "1" Then
            gestion_lectura_tag(z_rfid_12.Text, Data, IE_rfid_12.Text, "12")
        Else
            TrataFP12(Ins, Data)
        End If
    End Sub
    Private Sub KBIOMAXctl13_AnsInputFP(ByVal Ins As String, ByVal Data As String) Handles KBIOMAXctl13.AnsInputFP
        TrataFP13(Ins, Data)
    End Sub
    Private Sub KBIOMAXctl13_AnsInputUART(ByVal NumUART As Byte, ByVal Ins As String, ByVal Data As String) Handles KBIOMAXctl13.AnsInputUART
        Application.DoEvents()
        ' Same switch for terminal 13.
        If rfact_13.Text = "1" Then
            gestion_lectura_tag(z_rfid_13.Text, Data, IE_rfid_13.Text, "13")
        Else
            TrataFP13(Ins, Data)
        End If
    End Sub
    Private Sub KBIOMAXctl14_AnsInputFP(ByVal Ins As String, ByVal Data As String) Handles KBIOMAXctl14.AnsInputFP
        TrataFP14(Ins, Data)
    End Sub
    Private Sub KBIOMAXctl14_AnsInputUART(ByVal NumUART As Byte, ByVal Ins As String, ByVal Data As String) Handles KBIOMAXctl14.AnsInputUART
        Application.DoEvents()
        ' Same switch for terminal 14.
        If rfact_14.Text = "1" Then
            gestion_lectura_tag(z_rfid_14.Text, Data, IE_rfid_14.Text, "14")
        Else
            TrataFP14(Ins, Data)
        End If
    End Sub

    ''' <summary>
    ''' Each TrataFPn handles replies from terminal n. The methods differ only in their two template
    ''' slots and their identificar_huella_termN call, so a change to one usually belongs in all of
    ''' them.
    ''' </summary>
    Private Sub TrataFP7(ByVal Ins As String, ByVal Data As String)
        ' Data is read by 1-based position. Characters 1-8 must be "00000000" before a FIM16 or
        ' FIM15 reply is acted on, and characters 18 onward (up to 808) are the template. Only a
        ' successful FIM16 reaches identification. Every other reply, including a failed FIM16 and
        ' any FIM15, falls through to the slot branches below.
        If Ins = "FIM16" And Mid(Data, 1, 8) = "00000000" Then
            identificar_huella_term7(Mid(Data, 18, 808))

        ElseIf sHuellaBio17 <> "" And sHuellaBio27 <> "" Then
            sHuellaBio17 = Mid(Data, 18, 808)
            sHuellaBio27 = ""
        ElseIf sHuellaBio17 <> "" Then
            sHuellaBio27 = Mid(Data, 18, 808)
        Else
            ' If Data has fewer than 18 characters, Mid returns an empty string, so the slot stays
            ' empty and the next reply fills this slot again.
            sHuellaBio17 = Mid(Data, 18, 808)
        End If
        ' This runs after the slot step, so a FIM15 reply is also stored in a slot before its
        ' result is shown. Characters 10-17 equal to "00000001" report OK; any other value,
        ' including a Data too short to reach them, reports Fail.
        If Ins = "FIM15" And Mid(Data, 1, 8) = "00000000" Then
            If Mid(Data, 10, 8) = "00000001" Then
                MsgBox("InstantMatch: OK")
            Else
                MsgBox("InstantMatch: Fail")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reached from both KBIOMAXctl8 events whenever rfact_8 is not "1".
    ''' </summary>
    Private Sub TrataFP8(ByVal Ins As String, ByVal Data As String)
        If Ins = "FIM16" And Mid(Data, 1, 8) = "00000000" Then
            identificar_huella_term8(Mid(Data, 18, 808))

        ElseIf sHuellaBio18 <> "" And sHuellaBio28 <> "" Then
            sHuellaBio18 = Mid(Data, 18, 808)
            sHuellaBio28 = ""
        ElseIf sHuellaBio18 <> "" Then
            sHuellaBio28 = Mid(Data, 18, 808)
        Else
            sHuellaBio18 = Mid(Data, 18, 808)
        End If
        If Ins = "FIM15" And Mid(Data, 1, 8) = "00000000" Then
            If Mid(Data, 10, 8) = "00000001" Then
                MsgBox("InstantMatch: OK")
            Else
                MsgBox("InstantMatch: Fail")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reached from both KBIOMAXctl9 events whenever rfact_9 is not "1".
    ''' </summary>
    Private Sub TrataFP9(ByVal Ins As String, ByVal Data As String)
        If Ins = "FIM16" And Mid(Data, 1, 8) = "00000000" Then
            identificar_huella_term9(Mid(Data, 18, 808))

        ElseIf sHuellaBio19 <> "" And sHuellaBio29 <> "" Then
            sHuellaBio19 = Mid(Data, 18, 808)
            sHuellaBio29 = ""
        ElseIf sHuellaBio19 <> "" Then
            sHuellaBio29 = Mid(Data, 18, 808)
        Else
            sHuellaBio19 = Mid(Data, 18, 808)
        End If
        If Ins = "FIM15" And Mid(Data, 1, 8) = "00000000" Then
            If Mid(Data, 10, 8) = "00000001" Then
                MsgBox("InstantMatch: OK")
            Else
                MsgBox("InstantMatch: Fail")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reached from both KBIOMAXctl10 events whenever rfact_10 is not "1".
    ''' </summary>
    Private Sub TrataFP10(ByVal Ins As String, ByVal Data As String)
        If Ins = "FIM16" And Mid(Data, 1, 8) = "00000000" Then
            identificar_huella_term10(Mid(Data, 18, 808))

        ElseIf sHuellaBio110 <> "" And sHuellaBio210 <> "" Then
            sHuellaBio110 = Mid(Data, 18, 808)
            sHuellaBio210 = ""
        ElseIf sHuellaBio110 <> "" Then
            sHuellaBio210 = Mid(Data, 18, 808)
        Else
            sHuellaBio110 = Mid(Data, 18, 808)
        End If
        If Ins = "FIM15" And Mid(Data, 1, 8) = "00000000" Then
            If Mid(Data, 10, 8) = "00000001" Then
                MsgBox("InstantMatch: OK")
            Else
                MsgBox("InstantMatch: Fail")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Terminal 15 uses the slots sHuellaBio115 and sHuellaBio215. Don't confuse them with terminal
    ''' 5's sHuellaBio15 and sHuellaBio25, or terminal 1x's pattern.
    ''' </summary>
    Private Sub TrataFP15(ByVal Ins As String, ByVal Data As String)
        If Ins = "FIM16" And Mid(Data, 1, 8) = "00000000" Then
            identificar_huella_term15(Mid(Data, 18, 808))

        ElseIf sHuellaBio115 <> "" And sHuellaBio215 <> "" Then
            sHuellaBio115 = Mid(Data, 18, 808)
            sHuellaBio215 = ""
        ElseIf sHuellaBio115 <> "" Then
            sHuellaBio215 = Mid(Data, 18, 808)
        Else
            sHuellaBio115 = Mid(Data, 18, 808)
        End If
        If Ins = "FIM15" And Mid(Data, 1, 8) = "00000000" Then
            If Mid(Data, 10, 8) = "00000001" Then
                MsgBox("InstantMatch: OK")
            Else
                MsgBox("InstantMatch: Fail")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reached from both KBIOMAXctl14 events whenever rfact_14 is not "1".
    ''' </summary>
    Private Sub TrataFP14(ByVal Ins As String, ByVal Data As String)
        If Ins = "FIM16" And Mid(Data, 1, 8) = "00000000" Then
            identificar_huella_term14(Mid(Data, 18, 808))

        ElseIf sHuellaBio114 <> "" And sHuellaBio214 <> "" Then
            sHuellaBio114 = Mid(Data, 18, 808)
            sHuellaBio214 = ""
        ElseIf sHuellaBio114 <> "" Then
            sHuellaBio214 = Mid(Data, 18, 808)
        Else
            sHuellaBio114 = Mid(Data, 18, 808)
        End If
        If Ins = "FIM15" And Mid(Data, 1, 8) = "00000000" Then
            If Mid(Data, 10, 8) = "00000001" Then
                MsgBox("InstantMatch: OK")
            Else
                MsgBox("InstantMatch: Fail")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reached from both KBIOMAXctl13 events whenever rfact_13 is not "1".
    ''' </summary>
    Private Sub TrataFP13(ByVal Ins As String, ByVal Data As String)
        If Ins = "FIM16" And Mid(Data, 1, 8) = "00000000" Then
            identificar_huella_term13(Mid(Data, 18, 808))

        ElseIf sHuellaBio113 <> "" And sHuellaBio213 <> "" Then
            sHuellaBio113 = Mid(Data, 18, 808)
            sHuellaBio213 = ""
        ElseIf sHuellaBio113 <> "" Then
            sHuellaBio213 = Mid(Data, 18, 808)
        Else
            sHuellaBio113 = Mid(Data, 18, 808)
        End If
        If Ins = "FIM15" And Mid(Data, 1, 8) = "00000000" Then
            If Mid(Data, 10, 8) = "00000001" Then
                MsgBox("InstantMatch: OK")
            Else
                MsgBox("InstantMatch: Fail")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reached from both KBIOMAXctl12 events whenever rfact_12 is not "1".
    ''' </summary>
    Private Sub TrataFP12(ByVal Ins As String, ByVal Data As String)
        If Ins = "FIM16" And Mid(Data, 1, 8) = "00000000" Then
            identificar_huella_term12(Mid(Data, 18, 808))

        ElseIf sHuellaBio112 <> "" And sHuellaBio212 <> "" Then
            sHuellaBio112 = Mid(Data, 18, 808)
            sHuellaBio212 = ""
        ElseIf sHuellaBio112 <> "" Then
            sHuellaBio212 = Mid(Data, 18, 808)
        Else
            sHuellaBio112 = Mid(Data, 18, 808)
        End If
        If Ins = "FIM15" And Mid(Data, 1, 8) = "00000000" Then
            If Mid(Data, 10, 8) = "00000001" Then
                MsgBox("InstantMatch: OK")
            Else
                MsgBox("InstantMatch: Fail")
            End If
        End If
    End Sub
    Private Sub TrataFP11(ByVal Ins As String, ByVal Data As String)
        If Ins = "FIM16" And Mid(Data, 1, 8) = "00000000" Then
            identificar_huella_term11(Mid(Data, 18, 808))

        ElseIf sHuellaBio111 <> "" And sHuellaBio211 <> "" Then
            sHuellaBio111 = Mid(Data, 18, 808)
            sHuellaBio211 = ""
        ElseIf sHuellaBio111 <> "" Then
            sHuellaBio211 = Mid(Data, 18, 808)
        Else
            sHuellaBio111 = Mid(Data, 18, 808)
        End If
        If Ins = "FIM15" And Mid(Data, 1, 8) = "00000000" Then
            If Mid(Data, 10, 8) = "00000001" Then
                MsgBox("InstantMatch: OK")
            Else
                MsgBox("InstantMatch: Fail")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Terminal 5's slots are sHuellaBio15 and sHuellaBio25, a single digit after the slot number,
    ''' unlike terminals 10 to 15.
    ''' </summary>
    Private Sub TrataFP5(ByVal Ins As String, ByVal Data As String)
        If Ins = "FIM16" And Mid(Data, 1, 8) = "00000000" Then
            identificar_huella_term5(Mid(Data, 18, 808))
        ElseIf sHuellaBio15 <> "" And sHuellaBio25 <> "" Then
            sHuellaBio15 = Mid(Data, 18, 808)
            sHuellaBio25 = ""
        ElseIf sHuellaBio15 <> "" Then
            sHuellaBio25 = Mid(Data, 18, 808)
        Else
            sHuellaBio15 = Mid(Data, 18, 808)
        End If
        If Ins = "FIM15" And Mid(Data, 1, 8) = "00000000" Then
            If Mid(Data, 10, 8) = "00000001" Then
                MsgBox("InstantMatch: OK")
            Else
                MsgBox("InstantMatch: Fail")
            End If
        End If
    End Sub



    ''' <summary>
    ''' Only terminal 1 takes a UART argument, which is passed on to pedir_huella_term1. The other
    ''' variants call their own pedir_huella_termN without one.
    ''' </summary>
    Private Sub iniciar_identificacion_term1(ByVal disp As Integer, Optional ByVal UART As String = "1")
        ' textcompro is one box for all terminals, so starting any terminal clears what another
        ' terminal showed there.
        Me.textcompro.Text = ""
        ' Clearing the user id and name keeps values from this terminal's previous identification
        ' out of the next one.
        id_usu_term1 = ""
        nom_usu_term1 = ""
        ' bEspAnsDisOBar and tTOutFinMis have no terminal suffix, so starting any terminal resets
        ' them for all terminals.
        bEspAnsDisOBar = True
        tTOutFinMis = 60
        ' The returned byte is not checked, so the reading request below is sent whatever
        ' DisableOptBar returns.
        Dim ret As Byte = KBIOMAXctl1.DisableOptBar()
        ' Set again after the call, so the flag is True when pedir_huella_term1 runs, whatever
        ' happened to it during DisableOptBar.
        bEspAnsDisOBar = True
        ' UART is "1" when the caller omits it.
        pedir_huella_term1(UART)
    End Sub
    ''' <summary>
    ''' Same sequence as terminal 1, using KBIOMAXctl2 and the terminal 2 fields.
    ''' </summary>
    Private Sub iniciar_identificacion_term2(ByVal disp As Integer)
        Me.textcompro.Text = ""
        id_usu_term2 = ""
        nom_usu_term2 = ""
        bEspAnsDisOBar = True
        tTOutFinMis = 60
        Dim ret As Byte = KBIOMAXctl2.DisableOptBar()
        bEspAnsDisOBar = True
        pedir_huella_term2()
    End Sub
    Private Sub iniciar_identificacion_term6(ByVal disp As Integer)
        Me.textcompro.Text = ""
        id_usu_term6 = ""
        nom_usu_term6 = ""
        bEspAnsDisOBar = True
        tTOutFinMis = 60
        Dim ret As Byte = KBIOMAXctl6.DisableOptBar()
        bEspAnsDisOBar = True
        pedir_huella_term6()
    End Sub
    Private Sub iniciar_identificacion_term7(ByVal disp As Integer)
        Me.textcompro.Text = ""
        id_usu_term7 = ""
        nom_usu_term7 = ""
        bEspAnsDisOBar = True
        tTOutFinMis = 60
        Dim ret As Byte = KBIOMAXctl7.DisableOptBar()
        bEspAnsDisOBar = True
        pedir_huella_term7()
    End Sub
    Private Sub iniciar_identificacion_term8(ByVal disp As Integer)
        Me.textcompro.Text = ""
        id_usu_term8 = ""
        nom_usu_term8 = ""
        bEspAnsDisOBar = True
        tTOutFinMis = 60
        Dim ret As Byte = KBIOMAXctl8.DisableOptBar()
        bEspAnsDisOBar = True
        pedir_huella_term8()
    End Sub
    Private Sub iniciar_identificacion_term9(ByVal disp As Integer)
        Me.textcompro.Text = ""
        id_usu_term9 = ""
        nom_usu_term9 = ""
        bEspAnsDisOBar = True
        tTOutFinMis = 60
        Dim ret As Byte = KBIOMAXctl9.DisableOptBar()
        bEspAnsDisOBar = True
        pedir_huella_term9()
    End Sub
    Private Sub iniciar_identificacion_term10(ByVal disp As Integer)
        Me.textcompro.Text = ""
        id_usu_term10 = ""
        nom_usu_term10 = ""
        bEspAnsDisOBar = True
        tTOutFinMis = 60
        Dim ret As Byte = KBIOMAXctl10.DisableOptBar()
        bEspAnsDisOBar = True
        pedir_huella_term10()
    End Sub
    Private Sub iniciar_identificacion_term11(ByVal disp As Integer)
        Me.textcompro.Text = ""
        id_usu_term11 = ""
        nom_usu_term11 = ""
        bEspAnsDisOBar = True
        tTOutFinMis = 60
        Dim ret As Byte = KBIOMAXctl11.DisableOptBar()
        bEspAnsDisOBar = True
        pedir_huella_term11()
    End Sub
    Private Sub iniciar_identificacion_term12(ByVal disp As Integer)
        Me.textcompro.Text = ""
        id_usu_term12 = ""
        nom_usu_term12 = ""
        bEspAnsDisOBar = True
        tTOutFinMis = 60
        Dim ret As Byte = KBIOMAXctl12.DisableOptBar()
        bEspAnsDisOBar = True
        pedir_huella_term12()
    End Sub
    Private Sub iniciar_identificacion_term13(ByVal disp As Integer)
        Me.textcompro.Text = ""
        id_usu_term13 = ""
        nom_usu_term13 = ""
        bEspAnsDisOBar = True
        tTOutFinMis = 60
        Dim ret As Byte = KBIOMAXctl13.DisableOptBar()
        bEspAnsDisOBar = True
        pedir_huella_term13()
    End Sub
    Private Sub iniciar_identificacion_term14(ByVal disp As Integer)
        Me.textcompro.Text = ""
        id_usu_term14 = ""
        nom_usu_term14 = ""
        bEspAnsDisOBar = True
        tTOutFinMis = 60
        Dim ret As Byte = KBIOMAXctl14.DisableOptBar()
        bEspAnsDisOBar = True
        pedir_huella_term14()
    End Sub
    ''' <summary>
    ''' Terminal 15 follows the same sequence on its own control and fields.
    ''' </summary>
    Private Sub iniciar_identificacion_term15(ByVal disp As Integer)
        Me.textcompro.Text = ""
        id_usu_term15 = ""
        nom_usu_term15 = ""
        bEspAnsDisOBar = True
        tTOutFinMis = 60
        Dim ret As Byte = KBIOMAXctl15.DisableOptBar()
        bEspAnsDisOBar = True
        pedir_huella_term15()
    End Sub
    Private Sub iniciar_identificacion_term3(ByVal disp As Integer)
        Me.textcompro.Text = ""
        id_usu_term3 = ""
        nom_usu_term3 = ""
        bEspAnsDisOBar = True
        tTOutFinMis = 60
        Dim ret As Byte = KBIOMAXctl3.DisableOptBar()
        bEspAnsDisOBar = True
        pedir_huella_term3()
    End Sub
    Private Sub iniciar_identificacion_term4(ByVal disp As Integer)
        Me.textcompro.Text = ""
        id_usu_term4 = ""
        nom_usu_term4 = ""
        bEspAnsDisOBar = True
        tTOutFinMis = 60
        Dim ret As Byte = KBIOMAXctl4.DisableOptBar()
        bEspAnsDisOBar = True
        pedir_huella_term4()
    End Sub
    ''' <summary>
    ''' Terminal 5 follows the same sequence; the disp argument is accepted but not read by any of
    ''' these variants.
    ''' </summary>
    Private Sub iniciar_identificacion_term5(ByVal disp As Integer)
        Me.textcompro.Text = ""
        id_usu_term5 = ""
        nom_usu_term5 = ""
        bEspAnsDisOBar = True
        tTOutFinMis = 60
        Dim ret As Byte = KBIOMAXctl5.DisableOptBar()
        bEspAnsDisOBar = True
        pedir_huella_term5()
    End Sub

    ''' <summary>
    ''' Fills fich_man.DGinci from incidencias, filtered by the date range in fechalistados3 to
    ''' fechalistados4. Unless the first list entry is selected, it is also filtered by the user
    ''' code at the start of the selected entry.
    ''' </summary>
    Sub showgridmanual_incidencias()
        Dim usuariosel As String = ""


        Dim abd As New MySqlDataAdapter
        Dim dts As DataSet

        Dim i As Integer

        Dim comsql As New MySqlCommand
        Dim v As Integer
        Dim ur As Integer

        With fich_man
            ' Closes any open connection so Open starts from a closed state. The Finally block
            ' closes it again on every exit from the Try.
            If dbCon Is Nothing = False Then dbCon.Close()
            dbCon.Open()
            Try
            comsql.Connection = dbCon
            If .usuarioslistados.SelectedItem.ToString <> "" Then
                v = Len(.usuarioslistados.SelectedItem.ToString)
                ' The user code is the text before the first space. For "12 ABC", the space is at
                ' position 3, so ur = 2 and usuariosel = "12". With no space, usuariosel stays
                ' empty.
                For i = 1 To v
                    If Mid(.usuarioslistados.SelectedItem.ToString, i, 1) = " " Then
                        ur = i - 1
                        usuariosel = Mid(.usuarioslistados.SelectedItem.ToString, 1, ur)
                        Exit For
                    End If
                Next i
                ' Index 0 means all users: only the date range filters, and no @codusuario
                ' parameter is added.
                If .usuarioslistados.SelectedIndex = 0 Then
                    comsql.CommandText = "SELECT id,codusuario,usuario,fecha,hora_inicio,fecha_final, hora_final,incidencia FROM incidencias where fecha between @fecha1 And @fecha2"
                Else
                    comsql.CommandText = "SELECT id,codusuario,usuario,fecha,hora_inicio,fecha_final, hora_final,incidencia FROM incidencias where (codusuario = @codusuario)and (fecha between @fecha1 And @fecha2)"
                    comsql.Parameters.AddWithValue("@codusuario", usuariosel)
                End If
                ' The dates are bound as the raw text of the two boxes, so the comparison with
                ' fecha uses whatever those boxes contain.
                comsql.Parameters.AddWithValue("@fecha1", .fechalistados3.Text)
                comsql.Parameters.AddWithValue("@fecha2", .fechalistados4.Text)
                comsql.CommandType = CommandType.Text
                comsql.Connection = dbCon
                abd = New MySqlDataAdapter(comsql)
                dts = New DataSet
                Try
                    abd.Fill(dts)
                    ' The grid is bound to the DataView, so the cell edits in the loop below
                    ' change only the displayed table, never the database.
                    .DGinci.DataSource = dts.Tables(0).DefaultView

                    ' In the SELECT order, columns 0 and 1 are id and codusuario.
                    .DGinci.Columns(0).Width = 30
                    .DGinci.Columns(1).Width = 30

                Catch ex As Exception
                    ' If the query fails, the grid is unbound and the error text is shown. The
                    ' colouring loop still runs over whatever rows the grid then has.
                    .DGinci.DataSource = Nothing
                    MsgBox(ex.Message)
                End Try

                Dim f As Integer
                Dim l As Integer
                Dim incidencia As String

                ' l is the last row index. With RowCount 0 it is -1, and the loop body does not
                ' run.
                l = .DGinci.RowCount - 1
                For f = 0 To l
                    ' Cell 6 is hora_final. A database NULL becomes an empty string through
                    ' ToString, so NULL and empty both count as an open incident.
                    incidencia = .DGinci.Rows(f).Cells(6).Value.ToString

                    If incidencia = "" Then
                        ' An open incident overwrites fecha_final with "Incidencia" and hora_final
                        ' with "Abierta", shown as white text on red.
                        .DGinci.Rows(f).Cells(5).Value = "Incidencia"
                        .DGinci.Rows(f).Cells(6).Value = "Abierta"

                        .DGinci.Rows(f).DefaultCellStyle.BackColor = Color.Red
                        .DGinci.Rows(f).DefaultCellStyle.ForeColor = Color.White

                    Else
                        ' Rows with an end time get black on white explicitly, so every row gets a
                        ' defined style on each pass.
                        .DGinci.Rows(f).DefaultCellStyle.BackColor = Color.White
                        .DGinci.Rows(f).DefaultCellStyle.ForeColor = Color.Black

                    End If

                Next

                ' Finally also closes the connection when the selected entry text is empty or an
                ' exception leaves the block.
                dbCon.Close()
            End If
            Finally
                dbCon.Close()
            End Try
        End With
    End Sub


End Class
