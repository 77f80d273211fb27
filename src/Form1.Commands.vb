Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '========================================================================="
    '     GENERAL VBASIC CODE  IN This file   "
    '     Make Data to Send to AND Send                           V2.1x "
    '========================================================================="

#Region "送りコマンド"
    ' v0.92 当面国内仕様のみ考慮

    ' ========================================================================
    '                     コマンド設定

    Private Const cmdNPCmd As String = "M0" ' LCD測定後の返事待ち状態への遷移設定 v0.92b
    Private Const cmdMTmd As String = "M2"  ' pin入力モード設定

    ' for Send data
    ' D class
    Private Const cmdIDset As String = "D5"
    Private Const cmdPTset As String = "D0"
    Private Const cmdLENset As String = "D3"
    Private Const cmdSEXset As String = "D1"
    Private Const cmdAGEset As String = "D4"
    Private Const cmdBDYset As String = "D2"

    ' Z / ENU / U
    Private Const cmdBFWset As String = "D7"
    Private Const cmdEMWset As String = "D8"
    Private Const cmdWESset As String = "D9"

    ' for Request   返答要求
    ' for P class (product number)   日本仕様では使われない
    Private Const cmdPTreq As String = "P1"
    ' G class
    Private Const cmdMEreq As String = "G0"
    ' Z class
    Private Const cmdBZreq As String = "Z2"

    ' F class ( 機種により存在)
    Private Const cmdDWreq As String = "F2"

    ' for date and time send
    Private Const cmdTIME As String = "T0"
    Private Const cmdDATE As String = "T2"
    Private Const cmdDtTi As String = "T "  ' mini max    v1.23

    ' for Weight Send
    Private Const cmdWTEnt As String = "X1"
    Private Const cmdWTSkp As String = "X0"
    Private Const cmdLENEnt As String = "H0"
    Private Const cmdLENSkp As String = "H1"

    ' Set Quite mode   v0.92b
    Private Const cmdSTQ As String = "S?"

    ' ------ みぎの数字は送信後のスリープ時間  更新の注意 UpDnMsgの数値
    Private Const SLEEPTIME As Integer = 500
    ' 数字を直す場合は、UpDnMsg と合わせること、タイマーイベントの時間

#End Region

    Private Function SendCmd(ByVal cmd As String, ByVal mode As Boolean) As Boolean
        Dim sndcmd, datbit As String   ' datbit 送信データビット
        sndcmd = cmd
        datbit = ""
        ' A command not listed falls through with sndcmd equal to cmd and an empty expected reply.
        Select Case cmd
            Case cmdPCmd, cmdNPCmd, cmdMTmd, cmdPTreq, cmdBZreq, cmdDWreq, cmdWTEnt, cmdWTSkp, cmdLENEnt, cmdLENSkp, cmdSTQ
                datbit = "@" & vbCr & vbLf
            Case cmdMEreq
                datbit = "@" & vbCr & vbLf
                ' tScale 0, 1 and 4 send "G". 3 sends "G" with no reply check. 5 and 7 send "G0"
                ' with none. Any other value sends "G0" and expects "@".
                Select Case ControlTable.tScale
                    Case 0, 1, 4
                        sndcmd = "G"
                    Case 3
                        sndcmd = "G"
                        datbit = ""
                    Case 5 ' v1.30  ' v1.40 cc
                        datbit = "" ' v1.26
                    Case 7      ' v2.0
                        datbit = ""
                End Select
            Case cmdSTOP    ' Quite mode
                datbit = "@" & vbCr & vbLf
                ' Lowercase "q" is sent as is when tScale is 2 or Mode is not 0.
                If ControlTable.tScale <> 2 And ControlTable.Mode = 0 Then sndcmd = "Q"
            Case cmdIDset
                retrimID()
                datbit = ID_No.Text
                Select Case ControlTable.tScale
                    Case 0, 1
                        Dim id As Double = Val(ID_No.Text)
                        sndcmd = cmd & datbit
                        datbit = cmd & vbCr & vbLf           ' v102g
                        ' Val yields 0 for an ID with no leading digits as well as for an all-zero
                        ' ID. Both expect "D5!" instead of "D5".
                        If id = 0 Then datbit = cmd & "!" & vbCr & vbLf
                    Case 2, 3, 5 To 7
                        datbit = """" & datbit & """"
                        sndcmd = cmd & datbit
                        datbit = cmd & ",ID," & datbit
                    Case 4
                        ' Parse throws on an empty, non-digit or over-range ID, and the exception
                        ' leaves SendCmd before anything is queued.
                        UInt64.Parse(ID_No.Text)    ' v1.22
                        sndcmd = cmd & datbit  ' v1.22
                        datbit = cmd & vbCr & vbLf           ' v102g
                End Select
            Case cmdPTset
                Select Case ControlTable.tScale
                    Case 0, 1   ' v1.24
                        ' 1.5 gives "D0001.50" here and "D001.5" for the other scales. For 2, 3
                        ' and 5 to 7 the reply is "D0,Pt,1.5". Any other tScale sends bare "D0"
                        ' with no reply.
                        datbit = Format$(Cloth_Wei.Value, "0##.00")
                        sndcmd = cmd & datbit
                        datbit = cmd & vbCr & vbLf
                    Case 2, 3, 5 To 7 'bb,cc,dd
                        datbit = Format$(Cloth_Wei.Value, "0#.0")
                        sndcmd = cmd & datbit
                        datbit = Format$(Cloth_Wei.Value, "#0.0")
                        datbit = cmd & ",Pt," & datbit
                    Case 4   ' Mini v1.22
                        datbit = Format$(Cloth_Wei.Value, "0#.0")
                        sndcmd = cmd & datbit
                        datbit = cmd & vbCr & vbLf
                End Select
            Case cmdLENset
                ' Command and reply use different patterns. 95.0 is sent as "D3095.0", but for
                ' tScale 2, 3 and 5 to 7 the reply checked is "D3,Hm,95.0".
                datbit = Format$(Length.Value, "0##.0")
                sndcmd = cmd & datbit
                Select Case ControlTable.tScale
                    Case 0, 1, 4    ' v1.22
                        datbit = cmd & vbCr & vbLf
                    Case 2, 3, 5 To 7  ' bb, cc
                        datbit = Format$(Length.Value, "##0.0")
                        datbit = cmd & ",Hm," & datbit
                End Select

            Case cmdSEXset
                If selSex.SelectedIndex = 0 Then datbit = "1" Else datbit = "2"
                sndcmd = cmd & datbit
                Select Case ControlTable.tScale
                    Case 0, 4   ' v1.22
                        datbit = cmd & vbCr & vbLf

                    Case 1 'greater kk
                        datbit = cmd & vbCr & vbLf   ' v102g
                        ' Exit Function returns False before anything is queued or written, so sex
                        ' is never sent for tScale 1 in Mode 2.
                        If ControlTable.Mode = 2 Then Exit Function ' not kk v102g

                    Case 2 To 3, 5 To 7  ' Bb, Cc     ' v1.26
                        datbit = cmd & ",GE," & datbit

                End Select
            Case cmdAGEset
                ' Age 8 is sent as "D408", and the comma-form reply uses "8".
                datbit = Format$(Age.Value, "0#")
                sndcmd = cmd & datbit
                Select Case ControlTable.tScale
                    Case 0, 1, 4    ' v1.22
                        datbit = cmd & vbCr & vbLf
                    Case 2, 3, 5 To 7  ' bb, cc
                        datbit = Format$(Age.Value, "#0")
                        datbit = cmd & ",AG," & datbit
                End Select
            Case cmdBDYset
                Select Case Body_type.SelectedIndex
                    Case 0
                        datbit = "0"    ' 標準体型
                    Case 1
                        datbit = "2"    ' 応用体型
                    Case Else
                        datbit = "5"    ' オーダー　'ee
                End Select
                Select Case ControlTable.tScale
                    Case 0, 4   ' v1.22
                        sndcmd = cmd & datbit
                        datbit = cmd & vbCr & vbLf
                    Case 1 'gg kk
                        If ControlTable.Mode = 2 Then
                            ' In Mode 2, standard maps to "3" and every other selection to "4",
                            ' replacing 0/2/5.
                            If Body_type.SelectedIndex = 0 Then datbit = "3" Else datbit = "4"
                        End If
                        sndcmd = cmd & datbit
                        datbit = cmd & vbCr & vbLf   ' v102g
                    Case 2 To 3  ' Bb, Cc
                        sndcmd = cmd & datbit
                        datbit = cmd & ",Bt," & datbit
                    Case 5 To 7  ' ee     ' kk version check      ' v1.26
                        Dim ageVal As Integer = Integer.Parse(CStr(Age.Value))
                        ' For tScale 5 to 7 and an age under 18, applied type "2" is replaced by
                        ' "0" and the combo box is reset to match, so sending changes the form.
                        If ageVal < 18 And datbit = "2" Then
                            Body_type.SelectedIndex = 0
                            datbit = "0"
                            sndcmd = cmd & datbit
                            datbit = cmd & ",Bt," & datbit
                        Else
                            sndcmd = cmd & datbit
                            datbit = cmd & ",Bt," & datbit
                        End If
                End Select
            Case "D6"
                If ControlTable.tScale = 1 Then
                    ' March 7 gives "D60307". For a tScale other than 1 or 4, "D6" is sent bare
                    ' with no expected reply.
                    datbit = Format$(Birthday.Value.Month, "0#") & Format$(Birthday.Value.Day, "0#")
                    sndcmd = cmd & datbit
                    datbit = cmd & vbCr & vbLf

                ElseIf ControlTable.tScale = 4 Then  ' v1.22
                    datbit = Format$(GoalFat.Value, "0#") ' v1.30'cc
                    sndcmd = cmd & datbit
                    datbit = cmd & vbCr & vbLf  ' +bb
                End If

            Case cmdBFWset
                datbit = Format$(Bf_Mater.Value, "0##.00")
                sndcmd = cmd & datbit
                datbit = cmd & vbCr & vbLf

            Case cmdEMWset
                ' 50 is sent as "D80050".
                datbit = Format$(Emb_Weit.Value, "0##0")
                sndcmd = cmd & datbit
                datbit = cmd & vbCr & vbLf

                If ControlTable.tScale = 1 And ControlTable.Mode = 2 Then
                    ' added ST-Kk Version       ' v1.25
                    If Body_type.SelectedIndex = 1 Then
                        datbit = cmd & "!"
                        ' Returns False with nothing queued or sent. The "!" reply set just above
                        ' is discarded.
                        Exit Function
                    End If
                End If

            Case cmdWESset
                ' Unlike the other D commands, the comma-form reply is used for every tScale. 75.5
                ' goes out as "D9075.5" with reply "D9,hE,75.5".
                datbit = Format$(West.Value, "00#.0")   ' v1.30 added '0'
                sndcmd = cmd & datbit
                datbit = Format$(West.Value, "##0.0")   ' v1.30 added '0'
                datbit = cmd & ",hE," & datbit

            Case cmdTIME
                ' The invariant culture keeps ":" as the separator on every system.
                datbit = Date.Now.ToString("HH:mm:ss", Globalization.CultureInfo.InvariantCulture)  ' v1.23
                datbit = """" & datbit & """"
                sndcmd = cmd & datbit
                datbit = "@" & vbCr & vbLf

            Case cmdDATE
                ' The invariant culture keeps "/" as the separator on every system.
                datbit = Date.Now.ToString("yy/MM/dd", Globalization.CultureInfo.InvariantCulture)  ' v1.23
                datbit = """" & datbit & """"
                sndcmd = cmd & datbit
                datbit = "@" & vbCr & vbLf

            Case cmdDtTi    ' 'bb,cc
                ' Ten digits with no separators, so culture does not change the text.
                datbit = Date.Now.ToString("yyMMddHHmm")  ' v1.23 '년월일_時分
                sndcmd = cmd & datbit
                datbit = "@" & vbCr & vbLf
        End Select

        ' sndQUEUE queues the command and sndDIRECT writes it at once. ForceSendCmd passes
        ' sndQUEUE, so its fallback always queues.
        If mode = sndQUEUE Then
            ' When the connection is down nothing is queued. Error 9 is shown and the port closed.
            If Not ControlTable.Con_St Then
                ErrDisp(9)
                ClosePort()
                Return False
            End If
            Debug.Print("Queue : {0}/{1}/{2}", cmd, sndcmd, datbit)
            ' The three queues are filled together in this order. A consumer must dequeue all
            ' three at once, or key, text and expected reply drift apart.
            SendQueue0.Enqueue(cmd)
            SendQueue1.Enqueue(sndcmd)
            SendQueue2.Enqueue(datbit)
        Else
            Debug.Print("Data Send(D)  -> " & sndcmd)
            If serialWrite(cmd, sndcmd, datbit) Then
                ' Blocks the calling thread for SLEEPTIME after each successful direct write.
                Threading.Thread.Sleep(SLEEPTIME)
            Else
                Return False
            End If
        End If
        Return True
    End Function

    Private Function ForceSendCmd(ByVal cmd As String) As Boolean
        ' This Function is used on Format Alkon at Initio Stage Only 
        ' so be carefully
        Dim sndcmd, datbit As String
        sndcmd = cmd
        datbit = ""
        ' Any queued commands are discarded from all three queues together, and autoMode is
        ' cleared before the forced send.
        If ControlTable.autoMode <> 0 Then
            Debug.Print("AutoMode = " & ControlTable.autoMode)
            SendQueue0.Clear()
            SendQueue1.Clear()
            SendQueue2.Clear()
            ControlTable.autoMode = 0
            Threading.Thread.Sleep(SLEEPTIME)
        End If
        Select Case cmd
            Case cmdPCmd, cmdNPCmd, cmdMTmd  ' v0.92b
                datbit = "@" & vbCr & vbLf
            Case cmdSTOP    ' Quite mode
                datbit = "@" & vbCr & vbLf
                If ControlTable.tScale <> 2 And ControlTable.Mode = 0 Then sndcmd = "Q"
            Case Else
                ' Other commands go through SendCmd in queued mode, so they are not written now
                ' and flForSnd is left unchanged.
                Return SendCmd(cmd, sndQUEUE)  ' Call Send Command
        End Select
        Debug.Print("Data Force Send(D)  -> " & sndcmd)

        If serialWrite(cmd, sndcmd, datbit) Then
            ' flForSnd records whether the last forced write succeeded.
            ControlTable.flForSnd = True
            Threading.Thread.Sleep(SLEEPTIME)   ' 500 または SleepTimeの順番
        Else
            ControlTable.flForSnd = False
            Return False
        End If
        Return True
    End Function

    Private Function serialWrite(ByVal id As String, ByVal cmd As String, ByVal resp As String) As Boolean
        Try
            ' Both buffers and recieveText are emptied so the reply check starts with nothing left
            ' over from an earlier exchange.
            SerialPort1.DiscardOutBuffer()   ' OutBufferクリア
            SerialPort1.DiscardInBuffer()
            recieveText = ""

            ' CR LF is always appended here, so sndcmd strings carry no terminator.
            SerialPort1.Write(cmd & vbCrLf)
        Catch ex As Exception
            ' Error 2 is shown only on the first failure while connected. Later failures return
            ' False silently.
            If ControlTable.Con_St Then
                ControlTable.Con_St = False  ' v1.22
                ErrDisp(2)
            End If
            Return False    ' v1.22 ' for Alkon Mini 2011 out
        End Try
        ' Updated only after a successful write, so on failure sndCmd and chkDat keep the previous
        ' command's values.
        ControlTable.sndCmd = id
        ControlTable.chkDat = resp
        Return True
    End Function

    '    Serail Communications funciton    "
    '=========================================================================
    '     i=OpenPORT() as Boolean
    '           Turn true when Port open OK else false
    '     i=ClosePort()
    '           vERR No
    '1-unable open port    2-fault to sent data to Alkon    3-unknown sending err
    '4-time out error      5-error on sending unexpected   6-Retrying 3 time error
    '=========================================================================
    Private Function OpenPort() As Boolean
        Try
            ' Setting PortName on an open port throws, which lands in Catch and closes the port.
            ' Success does not set Con_St, and failure shows no message.
            SerialPort1.PortName = ControlTable.PortName
            SerialPort1.Open()
        Catch ex As Exception
            ControlTable.Con_St = False  ' v1.22
            SerialPort1.Close()
            Return False    ' v1.22
        End Try
        Return True
    End Function

    Private Sub ClosePort()
        ' Closes when either the flag or the port reports open, and always clears Con_St.
        If ControlTable.Con_St Or SerialPort1.IsOpen Then SerialPort1.Close()
        ControlTable.Con_St = False
    End Sub

    Private Sub ErrDisp(ByVal eno As Integer)
        ' Alkonからの内容確認エラーは含まない
        Dim str1, str2 As String
        Select Case eno
            Case 1  ' Open Port Err
                str1 = My.Resources.Msg5
                str2 = My.Resources.ErText0
            Case 2, 3
                str1 = My.Resources.Msg4
                str2 = My.Resources.ErText0
            Case 4  ' Data send time out
                str1 = My.Resources.Msg3
                str2 = My.Resources.ErText0
            Case 5  ' Data check invaliu
                str1 = My.Resources.Msg7
                str2 = My.Resources.ErText0     ' v1.22
            Case 6  ' 3回やっても ERることがあり   '応答がありませんが
                ' Error 6 appends the last received text, clears it, calls EndProc(False) and clears
                ' fDR. The other cases only show the message.
                str1 = My.Resources.Msg6 & recieveText
                str2 = My.Resources.ErText0
                recieveText = ""
                EndProc(False)
                ControlTable.fDR = False
            Case 7  ' Alkon　Not Connected
                str1 = My.Resources.Msg2
                str2 = My.Resources.ErText0
            Case 8  ' fault on M1
                str1 = My.Resources.Msg8
                str2 = My.Resources.ErText0
            Case 9  ' Connection goes down
                str1 = My.Resources.Msg9
                str2 = My.Resources.ErText0
            Case 10  ' F-Help disp         Msg A ' v2.03
                ' Cases 10 to 12 use the CapT2 caption instead of ErText0.
                str1 = My.Resources.stHelp6
                str2 = My.Resources.CapT2
            Case 11     ' not Select S ' v m2.03
                str1 = My.Resources.MsgA
                str2 = My.Resources.CapT2
            Case 12     ' Need Select S or Finish more 1 min ' v m2.03
                str1 = My.Resources.MsgB
                str2 = My.Resources.CapT2
            Case Else
                str1 = "Error Happen Eno = " & eno
                str2 = "Error box"
                ' shou not Happen
        End Select
        MessageBox.Show(Me.Owner, str1, str2, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub
End Class
