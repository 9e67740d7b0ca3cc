' Turns one hexadecimal frame string sent to or received from a reader into a readable line that
' names the command or answer and shows its payload split into hexadecimal fields. The two
' characters at positions 3 and 4 pick the case in a single ElseIf chain. The payload is
' everything after the sixth character, up to but not including the last four. In every listed
' pair, a request code and its answer code differ by 0x80. Two answers also write to state shared
' with the rest of the form: the 90 payload goes to tarj, and to the altausuario card box when
' alta_usu is set, and the A2 payload goes to saldo when con_Saldo is set.
Imports VelveNor.cmn
Imports VelveNor.usofunc
Imports VelveNor.ctmk
Imports VelveNor.cls
Imports VelveNor.lang
Imports System.Management
Imports System.Security.Principal
Imports System.IO.File
Imports System.DirectoryServices
Imports System.Data.SqlClient
Imports Microsoft.Win32
Imports System.Drawing.Imaging
Imports NITGEN.SDK.NBioBSP
Imports System.Net.Mail
Imports MySql.Data.MySqlClient
Imports System.Management.ManagementObjectSearcher
Imports System.Management.ManagementObject
Imports KNet
Imports System.Math
Imports System.Web


Partial Public Class Tarjetas_KRD13M
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The comparisons are case sensitive, so a lowercase code such as 3a matches no case. Codes 40
    ''' to 43 and C0 to C3 produce an empty string rather than a label.
    ''' </summary>
    Function GetTextCmd(ByVal sTrama As String) As String

        Dim textcmd As String
        Dim data As String
        Dim cmd As String

        ' The raw frame is loaded first, so a code that matches no branch is returned exactly as
        ' received.
        textcmd = sTrama
        ' For the 14-character frame aa3Bbb0A05cccc, cmd is 3B and data is 0A05, so the result is
        ' WriteCfgByte(&H0A, &H05). Mid gets a length of Len - 10, so a frame shorter than 10
        ' characters makes it negative and Mid throws an ArgumentException. Callers must pass at
        ' least 10 characters, and exactly 10 gives an empty payload.
        data = Mid(sTrama, 7, Len(sTrama) - 10)
        cmd = Mid(sTrama, 3, 2)

        If cmd = "00" Then
            textcmd = "TestLink"
        ElseIf cmd = "01" Then
            textcmd = "StartUp"
        ElseIf cmd = "02" Then
            textcmd = "GetFirmwareVersion"
        ElseIf cmd = "3A" Then
            textcmd = "ReadCfgByte(&H" + data + ")"
        ElseIf cmd = "3B" Then
            ' Two-argument commands show the first payload byte (two hex characters) and the
            ' second byte. Any characters after the fourth are not shown.
            textcmd = "WriteCfgByte(&H" + Mid(data, 1, 2) + ", &H" + Mid(data, 3, 2) + ")"
        ElseIf cmd = "08" Then
            textcmd = "FactoryCfg"
        ElseIf cmd = "39" Then
            textcmd = "ApplyCfg"
        ElseIf cmd = "0F" Then
            textcmd = "Secure AutomaticCFG(&H" + Mid(data, 1, 2) + ", &H" + Mid(data, 3, 2) + ")"
        ElseIf cmd = "05" Then
            textcmd = "ShutDown"
        ElseIf cmd = "3C" Then
            textcmd = "ActivateDigOut(&H" + Mid(data, 1, 2) + ", &H" + Mid(data, 3, 2) + ")"
        ElseIf cmd = "3D" Then
            textcmd = "SwitchDigOut(&H" + Mid(data, 1, 2) + ", &H" + Mid(data, 3, 2) + ")"
        ElseIf cmd = "3E" Then
            textcmd = "ActivateRele(&H" + Mid(data, 1, 2) + ", &H" + Mid(data, 3, 2) + ")"
        ElseIf cmd = "3F" Then
            textcmd = "SwitchRele(&H" + Mid(data, 1, 2) + ", &H" + Mid(data, 3, 2) + ")"
        ElseIf cmd = "11" Then
            textcmd = "Select"
        ElseIf cmd = "12" Then
            textcmd = "Halt"
        ElseIf cmd = "13" Then
            textcmd = "WakeUp"
        ElseIf cmd = "15" Then
            textcmd = "ShowATQA"
        ElseIf cmd = "20" Then
            ' Here the second argument is Mid(data, 3) with no length, so it carries the whole
            ' rest of the payload. For example, data 0A112233 shows WriteKeyE2P(&H0A, &H112233).
            textcmd = "WriteKeyE2P(&H" + Mid(data, 1, 2) + ", &H" + Mid(data, 3) + ")"
        ElseIf cmd = "21" Then
            ' Login splits the payload into three fields: the first byte, the second byte, and
            ' everything from the fifth character on.
            textcmd = "Login(&H" + Mid(data, 1, 2) + ", &H" + Mid(data, 3, 2) + ", &H" + Mid(data, 5) + ")"
        ElseIf cmd = "22" Then
            textcmd = "ReadBlock(&H" + data + ")"
        ElseIf cmd = "23" Then
            textcmd = "WriteBlock(&H" + Mid(data, 1, 2) + ", &H" + Mid(data, 3) + ")"
        ElseIf cmd = "28" Then
            textcmd = "WriteBlockRead(&H" + Mid(data, 1, 2) + ", &H" + Mid(data, 3) + ")"
        ElseIf cmd = "24" Then
            textcmd = "Increment(&H" + Mid(data, 1, 2) + ", &H" + Mid(data, 3) + ")"
        ElseIf cmd = "25" Then
            textcmd = "Decrement(&H" + Mid(data, 1, 2) + ", &H" + Mid(data, 3) + ")"
        ElseIf cmd = "26" Then
            textcmd = "BackUp(&H" + Mid(data, 1, 2) + ", &H" + Mid(data, 3) + ")"
        ElseIf cmd = "29" Then
            textcmd = "BackUpRead(&H" + Mid(data, 1, 2) + ", &H" + Mid(data, 3) + ")"
        ElseIf cmd = "2A" Then
            textcmd = "Restore(&H" + Mid(data, 1, 2) + ", &H" + Mid(data, 3) + ")"
        ElseIf cmd = "56" Then
            textcmd = "SetPointer(&H" + data + ")"
        ElseIf cmd = "57" Then
            textcmd = "GetPointer"
        ElseIf cmd = "5A" Then
            textcmd = "ReadSector(&H" + data + ")"
        ElseIf cmd = "59" Then
            textcmd = "ReadNextSector(&H" + data + ")"
        ElseIf cmd = "5B" Then
            ' The payload is shown as three 32-character (16-byte) blocks starting at characters
            ' 1, 33 and 65. There is no length check: a shorter payload gives truncated or empty
            ' block texts because Mid returns only what is left, and characters past the 96th are
            ' dropped.
            textcmd = "WriteSector(" + vbCrLf + _
                      "          Block0 - 0x" + Mid(data, 1, 32) + vbCrLf + _
                      "          Block1 - 0x" + Mid(data, 33, 32) + vbCrLf + _
                      "          Block2 - 0x" + Mid(data, 65, 32) + ")"
        ElseIf cmd = "03" Then
            textcmd = "ReadCFG"
        ElseIf cmd = "04" Then
            textcmd = "WriteCFG(&H" + data + ")"
        ElseIf cmd = "09" Then
            textcmd = "ReadAutomaticCFG(&H" + data + ")"
        ElseIf cmd = "0A" Then
            textcmd = "WriteAutomaticCFG(&H" + data + ")"
        ElseIf cmd = "06" Then
            textcmd = "ActivateLed(&H" + data + ")"
        ElseIf cmd = "07" Then
            textcmd = "SwitchLed(&H" + data + ")"
        ElseIf cmd = "40" Then
            ' Codes 40 to 43, like their answers C0 to C3, map to an empty label rather than the
            ' raw frame.
            textcmd = ""
        ElseIf cmd = "41" Then
            textcmd = ""
        ElseIf cmd = "42" Then
            textcmd = ""
        ElseIf cmd = "43" Then
            textcmd = ""
            'A continuación vienen las respuestas
        ElseIf cmd = "80" Then
            ' Each answer code is its request code plus 0x80, for example 00 to 80 and 3A to BA.
            ' Code 90 has no matching request case in this method, and FE reports a frame error.
            textcmd = "AnsTestLink"
        ElseIf cmd = "81" Then
            textcmd = "AnsStartUp"
        ElseIf cmd = "82" Then
            textcmd = "AnsGetFWVersion: 0x" + data
        ElseIf cmd = "BA" Then
            textcmd = "AnsReadCfgByte: 0x" + Mid(data, 1, 2) + ", &H" + Mid(data, 3, 2)
        ElseIf cmd = "BB" Then
            textcmd = "AnsWriteCfgByte: 0x" + data
        ElseIf cmd = "88" Then
            textcmd = "AnsFactoryCfg"
        ElseIf cmd = "B9" Then
            textcmd = "AnsApplyCfg"
        ElseIf cmd = "8F" Then
            textcmd = "AnsSecure AutomaticCFG: 0x" + data
        ElseIf cmd = "85" Then
            textcmd = "AnsShutDown"
        ElseIf cmd = "BC" Then
            textcmd = "AnsActivateDigOut"
        ElseIf cmd = "BD" Then
            textcmd = "AnsSwitchDigOut"
        ElseIf cmd = "BE" Then
            textcmd = "AnsActivateRele"
        ElseIf cmd = "BF" Then
            textcmd = "AnsSwitchRele"
        ElseIf cmd = "90" Then 'Aqui es donde se aplica el UID
            Try
                ' The answer 90 payload is stored in tarj before any use. tarj therefore keeps the
                ' last value seen even when alta_usu is false.
                tarj = data
            Catch ex As Exception

            End Try

            ' The Ntarjeta box on altausuario is overwritten with that payload only while alta_usu
            ' is true.
            If alta_usu Then
                altausuario.Ntarjeta.Text = tarj
            End If

            If list_usu Then

            End If


            textcmd = "AnsGetUID: 0x" + data

        ElseIf cmd = "91" Then
            textcmd = "AnsSelect: 0x" + data
        ElseIf cmd = "92" Then
            textcmd = "AnsHalt: 0x" + data
        ElseIf cmd = "93" Then
            textcmd = "AnsWakeUp: 0x" + data
        ElseIf cmd = "95" Then
            textcmd = "AnsShowATQA: 0x" + data
        ElseIf cmd = "A0" Then
            textcmd = "AnsWriteKeyE2P: 0x" + data
        ElseIf cmd = "A1" Then
            textcmd = "AnsLogin: 0x" + data
        ElseIf cmd = "A2" Then

            'Lee saldo

            If con_Saldo Then
                ' The A2 payload is kept in saldo only while con_Saldo is true. The label below is
                ' built the same way in either case.
                Try
                    saldo = data
                Catch ex As Exception
                End Try
            End If

            textcmd = "AnsReadBlock: 0x" + data
        ElseIf cmd = "A3" Then
            textcmd = "AnsWriteBlock: 0x" + data
        ElseIf cmd = "A8" Then
            textcmd = "AnsWriteBlockRead: 0x" + data
        ElseIf cmd = "A4" Then
            textcmd = "AnsIncrement: 0x" + data
        ElseIf cmd = "A5" Then
            textcmd = "AnsDecrement: 0x" + data
        ElseIf cmd = "A6" Then
            textcmd = "AnsBackUp: 0x" + data
        ElseIf cmd = "A9" Then
            textcmd = "AnsBackUpRead: 0x" + data
        ElseIf cmd = "AA" Then
            textcmd = "AnsRestore: 0x" + data
        ElseIf cmd = "D6" Then
            textcmd = "AnsSetPointer: 0x" + data
        ElseIf cmd = "D7" Then
            textcmd = "AnsGetPointer: 0x" + data
        ElseIf cmd = "DA" Then
            ' The three-block layout is used only when the payload is exactly 96 hex characters
            ' (48 bytes). Any other length is printed in one piece, whereas the WriteSector
            ' request splits its payload without checking the length.
            If Len(data) = 96 Then
                textcmd = "AnsReadSector: " + _
                    vbCrLf + "          Block0 - 0x" + Mid(data, 1, 32) + _
                    vbCrLf + "          Block1 - 0x" + Mid(data, 33, 32) + _
                    vbCrLf + "          Block2 - 0x" + Mid(data, 65, 32)
            Else
                textcmd = "AnsReadSector: 0x" + data
            End If
        ElseIf cmd = "D9" Then
            textcmd = "AnsReadNextSector: 0x" + data
        ElseIf cmd = "DB" Then
            textcmd = "AnsWriteSector: 0x" + data
        ElseIf cmd = "83" Then
            textcmd = "AnsReadCFG: 0x" + data
        ElseIf cmd = "84" Then
            textcmd = "AnsWriteCFG"
        ElseIf cmd = "89" Then
            textcmd = "AnsReadAutomaticCFG: 0x" + data
        ElseIf cmd = "8A" Then
            textcmd = "AnsWriteAutomaticCFG: 0x" + data
        ElseIf cmd = "86" Then
            textcmd = "AnsActivateLed: 0x" + data
        ElseIf cmd = "87" Then
            textcmd = "AnsSwitchLed: 0x" + data
        ElseIf cmd = "C0" Then
            textcmd = ""
        ElseIf cmd = "C1" Then
            textcmd = ""
        ElseIf cmd = "C2" Then
            textcmd = ""
        ElseIf cmd = "C3" Then
            textcmd = ""
        ElseIf cmd = "FE" Then
            ' FE is the last case. Any other unmatched code leaves textcmd holding the raw frame
            ' set at the start.
            textcmd = "FrameError"
        End If

        ' The result is the built label, the raw frame, or an empty string. Only the 90 and A2
        ' branches change anything outside this method.
        GetTextCmd = textcmd
    End Function

End Class
