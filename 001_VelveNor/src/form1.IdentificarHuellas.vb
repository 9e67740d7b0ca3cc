' Turns fingerprint replies from numbered biometric terminals into a welcome or unknown-user
' outcome on that terminal's display. A TrataFP method receives an instruction code and a data
' string. A successful FIM16 reply sends the template to identificar_huella_termN, and any other
' reply is kept in a two-slot capture buffer. identificar_huella_termN searches with
' NSDK.NDSK_BioMaxFP2NSearchFP, calls UserIdentifyN, then picks ShowWelcomeN or ShowNoUserN from
' id_usu_termN. ShowNoUserN shows the unknown-user text and returns that terminal's timer, busy
' flags and menu, door, type and user fields to idle. Each terminal keeps its own copies of that
' state, and all of them share tTOutFinMis.
Imports System.Runtime.InteropServices
Imports System.IO.Ports
Imports System.Drawing.Printing
Imports System.Security.Cryptography
Imports System.Data.Odbc
Imports System.Threading.Timer
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Management
Imports System.Math

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when terminal 1 returns a fingerprint. The screen message depends on id_usu_term1 as
    ''' UserIdentify leaves it, not on UserIdentify's return value. "----" means no user. If the
    ''' search returns non-zero, the miss is logged and the terminal 1 state is reset.
    ''' </summary>
    Private Sub identificar_huella_term1(ByVal sUserFP As String)
        ' Emptied before each search. It is the result argument of the SDK call below, and what it
        ' holds after a zero return is what UserIdentify receives.
        sUserFIRb = ""
        ' Only a return of zero counts as success. Any other value takes the Else branch as an
        ' unidentified finger.
        If (NSDK.NDSK_BioMaxFP2NSearchFP(sUserFP, sUserFIRb) = 0) Then

            insertar_notificacion("UserIdentify Iniciando - NDSK_BioMaxFP2NSearchFP = 0 : " + sUserFIRb, "0")

            Dim id_usuario As String = UserIdentify(sUserFIRb)

            id_usuario = id_usu_term1
            ' When sist_web_link is "1", the display is not written and no state is reset here,
            ' whatever id_usuario holds.
            If (My.Settings.sist_web_link <> "1") Then
                If (id_usuario <> "----") Then
                    ShowWelcome(id_usuario)
                Else
                    ShowNoUser()
                End If

            End If
        Else
            ' Unlike terminals 2 to 15, terminal 1 logs a failed search and resets its own state
            ' instead of returning silently.
            insertar_notificacion("UserIdentifyBiomax 2 - NDSK_BioMaxFP2NSearchFP <> 0 (Usuario NO identificado)", "0")
            ' tipo and puerta go back to their defaults on every failed search. The timer, menu,
            ' user and access-code resets below happen only when seg_fich is not "1".
            tipo = "Fichaje"
            puerta = "0"
            If seg_fich <> "1" Then
                ' Timer2 is also the timer ShowNoUser re-enables, but this path does not clear the
                ' enproceso busy flags that ShowNoUser clears.
                Timer2.Enabled = True
                num_menu_term_1 = "0"
                id_usu_term1 = "----"
                cod_acc_term_1 = ""
            Else
            End If


        End If

    End Sub
    ''' <summary>
    ''' Same flow as identificar_huella_term1, for terminal 2. There is no sist_web_link check, so the
    ''' display is always written after a successful search.
    ''' </summary>
    Private Sub identificar_huella_term2(ByVal sUserFP As String)
        sUserFIRb2 = ""
        ' A non-zero return ends the method with no log, no display write and no state reset for
        ' terminal 2.
        If (NSDK.NDSK_BioMaxFP2NSearchFP(sUserFP, sUserFIRb2) = 0) Then

            insertar_notificacion("UserIdentify2 Iniciando - NDSK_BioMaxFP2NSearchFP = 0 : " + sUserFIRb2, "0")
            Dim id_usuario As String = UserIdentify2(sUserFIRb2)
            id_usuario = id_usu_term2


            ' The branch tests id_usu_term2, copied in just above, so the value returned by
            ' UserIdentify2 does not decide what is shown.
            If (id_usuario) <> "----" Then
                ShowWelcome2(id_usuario)
            Else
                ShowNoUser2()
            End If
        End If

    End Sub
    ''' <summary>
    ''' The identificar_huella_termN methods (terminals 3 to 15) share the terminal 2 flow. Each uses
    ''' its own sUserFIRbN, UserIdentifyN, id_usu_termN and ShowWelcomeN/ShowNoUserN, so terminals
    ''' never share result buffers.
    ''' </summary>
    Private Sub identificar_huella_term6(ByVal sUserFP As String)
        sUserFIRb6 = ""
        If (NSDK.NDSK_BioMaxFP2NSearchFP(sUserFP, sUserFIRb6) = 0) Then

            Dim id_usuario As String = UserIdentify6(sUserFIRb6)
            id_usuario = id_usu_term6

            If (id_usuario) <> "----" Then
                ShowWelcome6(id_usuario)
            Else
                ShowNoUser6()
            End If
        End If

    End Sub
    Private Sub identificar_huella_term7(ByVal sUserFP As String)
        sUserFIRb7 = ""
        If (NSDK.NDSK_BioMaxFP2NSearchFP(sUserFP, sUserFIRb7) = 0) Then

            Dim id_usuario As String = UserIdentify7(sUserFIRb7)
            id_usuario = id_usu_term7

            If (id_usuario) <> "----" Then
                ShowWelcome7(id_usuario)
            Else
                ShowNoUser7()
            End If
        End If

    End Sub
    Private Sub identificar_huella_term8(ByVal sUserFP As String)
        sUserFIRb8 = ""
        If (NSDK.NDSK_BioMaxFP2NSearchFP(sUserFP, sUserFIRb8) = 0) Then

            Dim id_usuario As String = UserIdentify8(sUserFIRb8)
            id_usuario = id_usu_term8

            If (id_usuario) <> "----" Then
                ShowWelcome8(id_usuario)
            Else
                ShowNoUser8()
            End If
        End If

    End Sub
    Private Sub identificar_huella_term9(ByVal sUserFP As String)
        sUserFIRb9 = ""
        If (NSDK.NDSK_BioMaxFP2NSearchFP(sUserFP, sUserFIRb9) = 0) Then

            Dim id_usuario As String = UserIdentify9(sUserFIRb9)
            id_usuario = id_usu_term9

            If (id_usuario) <> "----" Then
                ShowWelcome9(id_usuario)
            Else
                ShowNoUser9()
            End If
        End If

    End Sub

    Private Sub identificar_huella_term10(ByVal sUserFP As String)
        sUserFIRb10 = ""
        If (NSDK.NDSK_BioMaxFP2NSearchFP(sUserFP, sUserFIRb10) = 0) Then

            Dim id_usuario As String = UserIdentify10(sUserFIRb10)
            id_usuario = id_usu_term10

            If (id_usuario) <> "----" Then
                ShowWelcome10(id_usuario)
            Else
                ShowNoUser10()
            End If
        End If

    End Sub
    Private Sub identificar_huella_term12(ByVal sUserFP As String)
        sUserFIRb12 = ""
        If (NSDK.NDSK_BioMaxFP2NSearchFP(sUserFP, sUserFIRb12) = 0) Then

            Dim id_usuario As String = UserIdentify12(sUserFIRb12)
            id_usuario = id_usu_term12

            If (id_usuario) <> "----" Then
                ShowWelcome12(id_usuario)
            Else
                ShowNoUser12()
            End If
        End If

    End Sub
    Private Sub identificar_huella_term13(ByVal sUserFP As String)
        sUserFIRb13 = ""
        If (NSDK.NDSK_BioMaxFP2NSearchFP(sUserFP, sUserFIRb13) = 0) Then

            Dim id_usuario As String = UserIdentify13(sUserFIRb13)
            id_usuario = id_usu_term13

            If (id_usuario) <> "----" Then
                ShowWelcome13(id_usuario)
            Else
                ShowNoUser13()
            End If
        End If

    End Sub
    Private Sub identificar_huella_term14(ByVal sUserFP As String)
        sUserFIRb14 = ""
        If (NSDK.NDSK_BioMaxFP2NSearchFP(sUserFP, sUserFIRb14) = 0) Then

            Dim id_usuario As String = UserIdentify14(sUserFIRb14)
            id_usuario = id_usu_term14

            If (id_usuario) <> "----" Then
                ShowWelcome14(id_usuario)
            Else
                ShowNoUser14()
            End If
        End If

    End Sub
    Private Sub identificar_huella_term15(ByVal sUserFP As String)
        sUserFIRb15 = ""
        If (NSDK.NDSK_BioMaxFP2NSearchFP(sUserFP, sUserFIRb15) = 0) Then

            Dim id_usuario As String = UserIdentify15(sUserFIRb15)
            id_usuario = id_usu_term15

            If (id_usuario) <> "----" Then
                ShowWelcome15(id_usuario)
            Else
                ShowNoUser15()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Terminal 11 follows terminal 15 here, and terminals 3 to 5 come last, so these methods are
    ''' not in numeric order. Each one still touches only its own numbered fields.
    ''' </summary>
    Private Sub identificar_huella_term11(ByVal sUserFP As String)
        sUserFIRb11 = ""
        If (NSDK.NDSK_BioMaxFP2NSearchFP(sUserFP, sUserFIRb11) = 0) Then

            Dim id_usuario As String = UserIdentify11(sUserFIRb11)
            id_usuario = id_usu_term11

            If (id_usuario) <> "----" Then
                ShowWelcome11(id_usuario)
            Else
                ShowNoUser11()
            End If
        End If

    End Sub
    Private Sub identificar_huella_term3(ByVal sUserFP As String)
        sUserFIRb3 = ""
        If (NSDK.NDSK_BioMaxFP2NSearchFP(sUserFP, sUserFIRb3) = 0) Then

            Dim id_usuario As String = UserIdentify3(sUserFIRb3)
            id_usuario = id_usu_term3

            If (id_usuario) <> "----" Then
                ShowWelcome3(id_usuario)
            Else
                ShowNoUser3()
            End If
        End If
    End Sub
    Private Sub identificar_huella_term4(ByVal sUserFP As String)
        sUserFIRb4 = ""
        If (NSDK.NDSK_BioMaxFP2NSearchFP(sUserFP, sUserFIRb4) = 0) Then

            Dim id_usuario As String = UserIdentify4(sUserFIRb4)
            id_usuario = id_usu_term4

            If (id_usuario) <> "----" Then
                ShowWelcome4(id_usuario)
            Else
                ShowNoUser4()
            End If
        End If

    End Sub
    Private Sub identificar_huella_term5(ByVal sUserFP As String)
        sUserFIRb5 = ""
        If (NSDK.NDSK_BioMaxFP2NSearchFP(sUserFP, sUserFIRb5) = 0) Then

            Dim id_usuario As String = UserIdentify5(sUserFIRb5)
            id_usuario = id_usu_term5

            If (id_usuario) <> "----" Then
                ShowWelcome5(id_usuario)
            Else
                ShowNoUser5()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Writes the unknown-user message on terminal 1 and returns the terminal to its idle state.
    ''' The flag resets and "----" must match what identificar_huella_term1 tests, or the next read is
    ''' treated as a known user. tarj is optional and only appended to the log text.
    ''' </summary>
    Private Sub ShowNoUser(Optional ByVal tarj As String = "")
        ' tTOutFinMis is one field shared by all terminals, so an unknown user on any terminal
        ' sets that same field to 10.
        tTOutFinMis = 10
        Dim ret As Byte
        Dim mensaje As String = "USUARIO DESCONOCIDO"
        ' The return code is stored in ret and never tested, so the resets below run whether or
        ' not the display write succeeded.
        ret = KBIOMAXctl1.WriteDisplay2(mensaje, &H23, 7)

        Timer2.Enabled = True
        ' All five busy flags of terminal 1 are cleared together. The other terminals clear the
        ' same five names with a bN prefix, so adding a flag means updating every ShowNoUser
        ' variant.
        enproceso2 = False
        enprocesoa2 = False
        enprocesoa3 = False
        enproceso = False
        enprocesoa = False
        tipo = "Fichaje"
        puerta = "0"
        id_usu_term1 = "----"
        num_menu_term_1 = "0"
        ' Logged with flag "1", while the trace messages in this file use "0". With the default
        ' empty tarj, the text ends right after the colon.
        insertar_notificacion("Terminal 1 - Usuario desconcocido: " + tarj, "1")
    End Sub
    Private Sub ShowNoUser4()
        tTOutFinMis = 10
        Dim ret As Byte
        Dim mensaje As String = "USUARIO DESCONOCIDO"
        tTOutFinMis = 10
        ret = KBIOMAXctl4.WriteDisplay2(mensaje, &H23, 7)
        ' Timer numbers do not match terminal numbers. Terminals 1 to 5 use Timer(N+1) and
        ' terminals 6 to 15 use Timer(N+6), so terminal 4 uses Timer5 and terminal 9 uses Timer15.
        Timer5.Enabled = True
        b4enproceso2 = False
        b4enproceso = False
        b4enprocesoa = False
        b4enprocesoa3 = False
        b4enprocesoa2 = False
        num_menu_term_4 = "0"
        puerta4 = "0"
        id_usu_term4 = "----"
        tipo4 = "Fichaje"
        insertar_notificacion("Terminal 4 - Usuario desconcocido", "1")
    End Sub
    Private Sub ShowNoUser5()
        tTOutFinMis = 10
        Dim ret As Byte
        Dim mensaje As String = "USUARIO DESCONOCIDO"
        tTOutFinMis = 10
        ret = KBIOMAXctl5.WriteDisplay2(mensaje, &H23, 7)
        Timer6.Enabled = True
        b5enproceso2 = False
        b5enproceso = False
        b5enprocesoa = False
        b5enprocesoa3 = False
        b5enprocesoa2 = False
        num_menu_term_5 = "0"
        puerta5 = "0"
        id_usu_term5 = "----"
        tipo5 = "Fichaje"
        insertar_notificacion("Terminal 5 - Usuario desconcocido", "1")
    End Sub

    ''' <summary>
    ''' Terminal 3 follows the naming every numbered terminal uses: bN busy flags plus
    ''' num_menu_term_N, puertaN, tipoN and id_usu_termN.
    ''' </summary>
    Private Sub ShowNoUser3()
        tTOutFinMis = 10
        Dim ret As Byte
        Dim mensaje As String = "USUARIO DESCONOCIDO"
        tTOutFinMis = 10
        ret = KBIOMAXctl3.WriteDisplay2(mensaje, &H23, 7)
        Timer4.Enabled = True
        b3enproceso2 = False
        b3enproceso = False
        b3enprocesoa = False
        b3enprocesoa2 = False
        b3enprocesoa3 = False
        num_menu_term_3 = "0"
        id_usu_term3 = "----"
        puerta3 = "0"
        tipo3 = "Fichaje"
        insertar_notificacion("Terminal 3 - Usuario desconcocido", "1")
    End Sub
    ''' <summary>
    ''' Terminals 2 to 15 take no card argument, so their log lines carry only the terminal number.
    ''' </summary>
    Private Sub ShowNoUser2()
        tTOutFinMis = 10
        Dim ret As Byte
        Dim mensaje As String = "USUARIO DESCONOCIDO"
        tTOutFinMis = 10
        ret = KBIOMAXctl2.WriteDisplay2(mensaje, &H23, 7)
        Timer3.Enabled = True
        b2enproceso2 = False
        b2enproceso = False
        b2enprocesoa = False
        b2enprocesoa2 = False
        b2enprocesoa3 = False
        tipo2 = "Fichaje"
        puerta2 = "0"
        id_usu_term2 = "----"
        num_menu_term_2 = "0"
        insertar_notificacion("Terminal 2 - Usuario desconcocido", "1")
    End Sub
    Private Sub ShowNoUser6()
        tTOutFinMis = 10
        Dim ret As Byte
        Dim mensaje As String = "USUARIO DESCONOCIDO"
        tTOutFinMis = 10
        ret = KBIOMAXctl6.WriteDisplay2(mensaje, &H23, 7)
        Timer12.Enabled = True
        b6enproceso2 = False
        b6enproceso = False
        b6enprocesoa = False
        b6enprocesoa2 = False
        b6enprocesoa3 = False
        puerta6 = "0"
        tipo6 = "Fichaje"
        id_usu_term6 = "----"
        num_menu_term_6 = "0"
        insertar_notificacion("Terminal 6 - Usuario desconcocido", "1")
    End Sub
    Private Sub ShowNoUser7()
        tTOutFinMis = 10
        Dim ret As Byte
        Dim mensaje As String = "USUARIO DESCONOCIDO"
        tTOutFinMis = 10
        ret = KBIOMAXctl7.WriteDisplay2(mensaje, &H23, 7)
        Timer13.Enabled = True
        b7enproceso2 = False
        b7enproceso = False
        b7enprocesoa = False
        b7enprocesoa2 = False
        b7enprocesoa3 = False
        puerta7 = "0"
        tipo7 = "Fichaje"
        id_usu_term7 = "----"
        num_menu_term_7 = "0"
        insertar_notificacion("Terminal 7 - Usuario desconcocido", "1")
    End Sub
    Private Sub ShowNoUser8()
        tTOutFinMis = 10
        Dim ret As Byte
        Dim mensaje As String = "USUARIO DESCONOCIDO"
        tTOutFinMis = 10
        ret = KBIOMAXctl8.WriteDisplay2(mensaje, &H23, 7)
        Timer14.Enabled = True
        b8enproceso2 = False
        b8enproceso = False
        b8enprocesoa = False
        b8enprocesoa2 = False
        b8enprocesoa3 = False
        puerta8 = "0"
        tipo8 = "Fichaje"
        id_usu_term8 = "----"
        num_menu_term_8 = "0"
        insertar_notificacion("Terminal 8 - Usuario desconcocido", "1")
    End Sub
    Private Sub ShowNoUser9()
        tTOutFinMis = 10
        Dim ret As Byte
        Dim mensaje As String = "USUARIO DESCONOCIDO"
        tTOutFinMis = 10
        ret = KBIOMAXctl9.WriteDisplay2(mensaje, &H23, 7)
        Timer15.Enabled = True
        b9enproceso2 = False
        b9enproceso = False
        b9enprocesoa = False
        b9enprocesoa2 = False
        b9enprocesoa3 = False
        puerta9 = "0"
        tipo9 = "Fichaje"
        id_usu_term9 = "----"
        num_menu_term_9 = "0"
        insertar_notificacion("Terminal 9 - Usuario desconcocido", "1")
    End Sub
    Private Sub ShowNoUser11()
        tTOutFinMis = 10
        Dim ret As Byte
        Dim mensaje As String = "USUARIO DESCONOCIDO"
        tTOutFinMis = 10
        ret = KBIOMAXctl11.WriteDisplay2(mensaje, &H23, 7)
        Timer17.Enabled = True
        b11enproceso2 = False
        b11enproceso = False
        b11enprocesoa = False
        b11enprocesoa2 = False
        b11enprocesoa3 = False
        puerta11 = "0"
        tipo11 = "Fichaje"
        id_usu_term11 = "----"
        num_menu_term_11 = "0"
        insertar_notificacion("Terminal 11 - Usuario desconcocido", "1")
    End Sub
    Private Sub ShowNoUser12()
        tTOutFinMis = 10
        Dim ret As Byte
        Dim mensaje As String = "USUARIO DESCONOCIDO"
        tTOutFinMis = 10
        ret = KBIOMAXctl12.WriteDisplay2(mensaje, &H23, 7)
        Timer18.Enabled = True
        b12enproceso2 = False
        b12enproceso = False
        b12enprocesoa = False
        b12enprocesoa2 = False
        b12enprocesoa3 = False
        puerta12 = "0"
        tipo12 = "Fichaje"
        id_usu_term12 = "----"
        num_menu_term_12 = "0"
        insertar_notificacion("Terminal 12 - Usuario desconcocido", "1")
    End Sub
    Private Sub ShowNoUser13()
        tTOutFinMis = 10
        Dim ret As Byte
        Dim mensaje As String = "USUARIO DESCONOCIDO"
        tTOutFinMis = 10
        ret = KBIOMAXctl13.WriteDisplay2(mensaje, &H23, 7)
        Timer19.Enabled = True
        b13enproceso2 = False
        b13enproceso = False
        b13enprocesoa = False
        b13enprocesoa2 = False
        b13enprocesoa3 = False
        puerta13 = "0"
        tipo13 = "Fichaje"
        id_usu_term13 = "----"
        num_menu_term_13 = "0"
        insertar_notificacion("Terminal 13 - Usuario desconcocido", "1")
    End Sub
    Private Sub ShowNoUser14()
        tTOutFinMis = 10
        Dim ret As Byte
        Dim mensaje As String = "USUARIO DESCONOCIDO"
        tTOutFinMis = 10
        ret = KBIOMAXctl14.WriteDisplay2(mensaje, &H23, 7)
        Timer20.Enabled = True
        b14enproceso2 = False
        b14enproceso = False
        b14enprocesoa = False
        b14enprocesoa2 = False
        b14enprocesoa3 = False
        puerta14 = "0"
        tipo14 = "Fichaje"
        id_usu_term14 = "----"
        num_menu_term_14 = "0"
        insertar_notificacion("Terminal 14 - Usuario desconcocido", "1")
    End Sub
    Private Sub ShowNoUser15()
        tTOutFinMis = 10
        Dim ret As Byte
        Dim mensaje As String = "USUARIO DESCONOCIDO"
        tTOutFinMis = 10
        ret = KBIOMAXctl15.WriteDisplay2(mensaje, &H23, 7)
        Timer21.Enabled = True
        b15enproceso2 = False
        b15enproceso = False
        b15enprocesoa = False
        b15enprocesoa2 = False
        b15enprocesoa3 = False
        puerta15 = "0"
        tipo15 = "Fichaje"
        id_usu_term15 = "----"
        num_menu_term_15 = "0"
        insertar_notificacion("Terminal 15 - Usuario desconcocido", "1")
    End Sub
    ''' <summary>
    ''' Terminal 10 uses Timer16, following the N+6 rule for terminals 6 to 15.
    ''' </summary>
    Private Sub ShowNoUser10()
        tTOutFinMis = 10
        Dim ret As Byte
        Dim mensaje As String = "USUARIO DESCONOCIDO"
        tTOutFinMis = 10
        ret = KBIOMAXctl10.WriteDisplay2(mensaje, &H23, 7)
        Timer16.Enabled = True
        b10enproceso2 = False
        b10enproceso = False
        b10enprocesoa = False
        b10enprocesoa2 = False
        b10enprocesoa3 = False
        puerta10 = "0"
        tipo10 = "Fichaje"
        id_usu_term10 = "----"
        num_menu_term_10 = "0"
        insertar_notificacion("Terminal 10 - Usuario desconcocido", "1")
    End Sub
    ''' <summary>
    ''' Splits one terminal 1 reply using its instruction code and the 8-character status at the
    ''' start of Data, where "00000000" means success. The template is read as Mid(Data, 18, 808),
    ''' which covers characters 18 to 825; Mid returns only what exists if Data is shorter. A
    ''' successful FIM16 goes to identification, anything else is stored as a capture, and a
    ''' successful FIM15 also reports an InstantMatch result.
    ''' </summary>
    Private Sub TrataFP(ByVal Ins As String, ByVal Data As String)
        ' Both conditions must hold. A FIM16 reply with a non-zero status falls through to the
        ' capture slots rather than to identification.
        If (Ins = "FIM16" And Mid(Data, 1, 8) = "00000000") Then
            insertar_notificacion("Trata FP (incio UserIdentifyBioMax2): Ins:" + Ins + " - Data: " + Data, "0")
            identificar_huella_term1(Mid(Data, 18, 808))

            insertar_notificacion("Trata FP (realizado UserIdentifyBioMax2)", "0")
        Else
            ' This branch runs for every reply except a successful FIM16, FIM15 replies included.
            ' Slots fill in turn and restart once both are full: empty/empty stores A in slot 1,
            ' A/empty stores B in slot 2, and A/B stores C in slot 1 and empties slot 2.
            If sHuellaBio1 <> "" And sHuellaBio2 <> "" Then
                sHuellaBio1 = Mid(Data, 18, 808)
                sHuellaBio2 = ""
            Else
                If sHuellaBio1 <> "" Then
                    sHuellaBio2 = Mid(Data, 18, 808)
                Else
                    sHuellaBio1 = Mid(Data, 18, 808)
                End If
            End If
        End If
        ' Checked separately from the branch above. Characters 10 to 17 carry the match result,
        ' and only "00000001" counts as OK. MsgBox is modal, so this handler waits until the box
        ' is closed.
        If (Ins = "FIM15" And Mid(Data, 1, 8) = "00000000") Then
            If Mid(Data, 10, 8) = "00000001" Then
                MsgBox("InstantMatch: OK")
            Else
                MsgBox("InstantMatch: Fail")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Terminal 2 copy of TrataFP. It uses capture slots sHuellaBio12 and sHuellaBio22 and sends
    ''' templates to identificar_huella_term2.
    ''' </summary>
    Private Sub TrataFP2(ByVal Ins As String, ByVal Data As String)
        If (Ins = "FIM16" And Mid(Data, 1, 8) = "00000000") Then
            insertar_notificacion("Trata FP2 (incio UserIdentifyBioMax2): Ins:" + Ins + " - Data: " + Data, "0")

            identificar_huella_term2(Mid(Data, 18, 808))
            insertar_notificacion("Trata FP (realizado UserIdentifyBioMax2)", "0")

        Else
            If sHuellaBio12 <> "" And sHuellaBio22 <> "" Then
                sHuellaBio12 = Mid(Data, 18, 808)
                sHuellaBio22 = ""
            Else
                If sHuellaBio12 <> "" Then
                    sHuellaBio22 = Mid(Data, 18, 808)
                Else
                    sHuellaBio12 = Mid(Data, 18, 808)
                End If
            End If
        End If
        If (Ins = "FIM15" And Mid(Data, 1, 8) = "00000000") Then
            If Mid(Data, 10, 8) = "00000001" Then
                MsgBox("InstantMatch: OK")
            Else
                MsgBox("InstantMatch: Fail")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Terminal 3 counterpart. Slots are sHuellaBio13 and sHuellaBio23, and identification goes
    ''' through identificar_huella_term3. The trace log calls of terminals 1 and 2 are not made here.
    ''' </summary>
    Private Sub TrataFP3(ByVal Ins As String, ByVal Data As String)
        If (Ins = "FIM16" And Mid(Data, 1, 8) = "00000000") Then
            identificar_huella_term3(Mid(Data, 18, 808))
        Else
            If sHuellaBio13 <> "" And sHuellaBio23 <> "" Then
                sHuellaBio13 = Mid(Data, 18, 808)
                sHuellaBio23 = ""
            Else
                If sHuellaBio13 <> "" Then
                    sHuellaBio23 = Mid(Data, 18, 808)
                Else
                    sHuellaBio13 = Mid(Data, 18, 808)
                End If
            End If
        End If
        If (Ins = "FIM15" And Mid(Data, 1, 8) = "00000000") Then
            If Mid(Data, 10, 8) = "00000001" Then
                MsgBox("InstantMatch: OK")
            Else
                MsgBox("InstantMatch: Fail")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Terminal 4 copy of TrataFP. It uses slots sHuellaBio14 and sHuellaBio24, feeds
    ''' identificar_huella_term4, and writes no trace log.
    ''' </summary>
    Private Sub TrataFP4(ByVal Ins As String, ByVal Data As String)
        If (Ins = "FIM16" And Mid(Data, 1, 8) = "00000000") Then
            identificar_huella_term4(Mid(Data, 18, 808))
        Else
            If sHuellaBio14 <> "" And sHuellaBio24 <> "" Then
                sHuellaBio14 = Mid(Data, 18, 808)
                sHuellaBio24 = ""
            Else
                If sHuellaBio14 <> "" Then
                    sHuellaBio24 = Mid(Data, 18, 808)
                Else
                    sHuellaBio14 = Mid(Data, 18, 808)
                End If
            End If
        End If
        If (Ins = "FIM15" And Mid(Data, 1, 8) = "00000000") Then
            If Mid(Data, 10, 8) = "00000001" Then
                MsgBox("InstantMatch: OK")
            Else
                MsgBox("InstantMatch: Fail")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Terminal 6 counterpart. Slots are sHuellaBio16 and sHuellaBio26, and identification goes
    ''' through identificar_huella_term6.
    ''' </summary>
    Private Sub TrataFP6(ByVal Ins As String, ByVal Data As String)
        If (Ins = "FIM16" And Mid(Data, 1, 8) = "00000000") Then
            identificar_huella_term6(Mid(Data, 18, 808))
        Else
            If sHuellaBio16 <> "" And sHuellaBio26 <> "" Then
                sHuellaBio16 = Mid(Data, 18, 808)
                sHuellaBio26 = ""
            Else
                If sHuellaBio16 <> "" Then
                    sHuellaBio26 = Mid(Data, 18, 808)
                Else
                    sHuellaBio16 = Mid(Data, 18, 808)
                End If
            End If
        End If
        ' Every TrataFP variant shares this step, so a successful FIM15 reply is both stored in
        ' the slots above and shown in a message box.
        If (Ins = "FIM15" And Mid(Data, 1, 8) = "00000000") Then
            If Mid(Data, 10, 8) = "00000001" Then
                MsgBox("InstantMatch: OK")
            Else
                MsgBox("InstantMatch: Fail")
            End If
        End If
    End Sub

End Class
