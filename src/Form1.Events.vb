' Handles Form1's user and SerialPort1 events for a measuring device: list menu toggles kept in
' My.Settings, help text for the input fields, record navigation and deletion, printing, and a
' measurement run. Mes_Start_Click clears three parallel queues (command, message, expected reply)
' and fills them through SendCmd. bgWorker1 then drains them one command at a time, using
' ControlTable.autoMode as a handshake. recSpData stores each received line in recieveText and
' raises ControlTable.fDR. Timer1_Tick, on the UI thread, compares that reply with
' ControlTable.chkDat, resends or finishes the pending command, and hands measurement data to
' getDataAna. ControlTable is the state that the UI thread, the serial event thread and the worker
' all read and write.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each of the seven toggle handlers here follows one pattern: the item's new Checked state
    ''' goes into the setting of the same name, then updateLstView redraws the list. SetMenuItem
    ''' does the reverse at load, so the menu and the stored choice stay in step.
    ''' </summary>
    Private Sub 体重ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 体重ToolStripMenuItem1.Click
        My.Settings.体重 = Me.体重ToolStripMenuItem1.Checked
        Me.updateLstView()
    End Sub
    Private Sub 体脂肪率ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 体脂肪率ToolStripMenuItem1.Click
        My.Settings.体脂肪率 = Me.体脂肪率ToolStripMenuItem1.Checked
        Me.updateLstView()
    End Sub

    Private Sub 脂肪量ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 脂肪量ToolStripMenuItem1.Click
        My.Settings.脂肪量 = Me.脂肪量ToolStripMenuItem1.Checked
        Me.updateLstView()
    End Sub

    Private Sub 筋肉量ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 筋肉量ToolStripMenuItem1.Click
        My.Settings.筋肉量 = Me.筋肉量ToolStripMenuItem1.Checked
        Me.updateLstView()
    End Sub

    Private Sub 推定骨量ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 推定骨量ToolStripMenuItem1.Click
        My.Settings.推定骨量 = Me.推定骨量ToolStripMenuItem1.Checked
        Me.updateLstView()
    End Sub

    Private Sub 体水分量ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 体水分量ToolStripMenuItem1.Click
        My.Settings.体水分量 = Me.体水分量ToolStripMenuItem1.Checked
        Me.updateLstView()

    End Sub

    Private Sub 基礎代謝量ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 基礎代謝量ToolStripMenuItem1.Click
        My.Settings.基礎代謝量 = Me.基礎代謝量ToolStripMenuItem1.Checked
        Me.updateLstView()


    End Sub

    ''' <summary>
    ''' The result is copied to fnRet before Dispose, so disposing the dialog first does not lose
    ''' it. checkConnect is retried only when the dialog closes with OK.
    ''' </summary>
    Private Sub 通信の設定CToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 通信の設定CToolStripMenuItem.Click

        Dim fnRet As DialogResult
        Dim fDlag As New Dialog1()
        fnRet = fDlag.ShowDialog()
        fDlag.Dispose()
        If fnRet = DialogResult.OK Then
            checkConnect()
        End If
    End Sub

    ''' <summary>
    ''' ControlTable.tScale is read only after the dialog has closed, so procSelectScale gets
    ''' whatever value is current at that moment.
    ''' </summary>
    Private Sub 機種選択ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 機種選択ToolStripMenuItem.Click
        Dim fnRet As DialogResult
        Dim fDlag As New Dialog2()
        fnRet = fDlag.ShowDialog()
        fDlag.Dispose()
        If fnRet = Windows.Forms.DialogResult.OK Then
            procSelectScale(Me.ControlTable.tScale)
        End If
    End Sub

    Private Sub ヴァージョン情報AToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ヴァージョン情報AToolStripMenuItem1.Click
        AboutBox1.Show()

    End Sub


    ''' <summary>
    ''' Runs on the serial port's event thread, not the UI thread. It hands each line to Timer1_Tick
    ''' through recieveText and ControlTable.fDR. On scales 5, 6 and 7 every line is also copied to
    ''' bkrData, which Mes_Start_Click polls while it waits for the cmdSTQ reply.
    ''' </summary>
    Private Sub recSpData(ByVal sender As System.Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived

        If ControlTable.tScale = 5 Or ControlTable.tScale = 6 Or ControlTable.tScale = 7 Then
            Try
                ' rData is cleared first, so a ReadLine that throws returns with rData empty,
                ' bkrData untouched and fDR unchanged.
                rData = ""
                rData = SerialPort1.ReadLine
                bkrData = ""
                bkrData = rData
            Catch ex As Exception
                Return
            End Try
            ' On these scales an EndBlockCommand line reaches only bkrData. It never reaches
            ' recieveText, and it raises no fDR, so Timer1_Tick does not process it.
            If rData = EndBlockCommand Then
                rData = ""
            Else
                recieveText = rData

                ' DumpStr writes the hex code of every character, so a trailing CR is visible in
                ' the debug output.
                Debug.Print("Data Received  <- " & recieveText.Length & ":" & DumpStr(recieveText))
                ControlTable.fDR = True
            End If
        Else

            ' On the other scales a failed read is swallowed. fDR keeps its earlier value, and
            ' recieveText keeps the last line read.
            Try
                recieveText = SerialPort1.ReadLine

                Debug.Print("Data Received  <- " & recieveText.Length & ":" & DumpStr(recieveText))
                ControlTable.fDR = True
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Any serial error report ends the session in a fixed order: show error 3, run EndProc(True),
    ''' then close the port.
    ''' </summary>
    Private Sub SpErr(ByVal sender As System.Object, ByVal e As System.IO.Ports.SerialErrorReceivedEventArgs) Handles SerialPort1.ErrorReceived
        ErrDisp(3)
        EndProc(True)
        ClosePort()


        Return

    End Sub
    ''' <summary>
    ''' While connected, a pin change is treated as a lost device only while certain commands are
    ''' pending. For scales other than 4 these are cmdMEreq and cmdSTOP. Scale 4 adds cmdPCmd and
    ''' cmdNPCmd. During any other command the change is ignored. While not connected, a pin change
    ''' simply retries checkConnect.
    ''' </summary>
    Private Sub SpErr_p(ByVal sender As System.Object, ByVal e As System.IO.Ports.SerialPinChangedEventArgs) Handles SerialPort1.PinChanged

        If ControlTable.Con_St = True Then
            If ControlTable.tScale <> 4 Then
                Select Case ControlTable.sndCmd
                    Case cmdMEreq, cmdSTOP
                        ErrDisp(4)
                        EndProc(True)
                        ClosePort()

                    Case Else

                End Select
            Else
                Select Case ControlTable.sndCmd
                    Case cmdMEreq, cmdSTOP, cmdPCmd, cmdNPCmd
                        ErrDisp(4)
                        EndProc(True)
                        ClosePort()

                    Case Else

                End Select
            End If
        Else

            checkConnect()

        End If
    End Sub

    ''' <summary>
    ''' Polls on the UI thread. It restarts the worker, updates the status display, times out the
    ''' error label and locks model selection. When ControlTable.fDR is set, it also processes the
    ''' latest reply.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim Ret As Integer
        ' VB's And evaluates both sides. Setting autoMode to 1 first lets the worker send its
        ' first queued command without waiting.
        If SendQueue0.Count <> 0 And bgWorker1.IsBusy = False Then
            ControlTable.autoMode = 1
            bgWorker1.RunWorkerAsync() 'バックグラウンド処理開始 
        End If
        '===============================================================
        If ControlTable.Con_St = True Then
            Colon.Visible = False
            Status_Box.Visible = False
        Else
            Colon.Visible = True
            Status_Box.Visible = True
        End If
        ' The label stays up while erDspCnt counts down. For example, 2 becomes 1, 0 and then -1
        ' on three ticks, and the fourth tick resets it to 0 and hides the label. After that the
        ' counter alternates between -1 and 0, hiding the label again every other tick.
        If ControlTable.erDspCnt >= 0 Then
            ControlTable.erDspCnt -= 1
        Else
            ControlTable.erDspCnt = 0
            tsErrorMsg.Visible = False
        End If
        ' The model menu is disabled while sysActChk reports activity, so the scale type cannot
        ' change mid-exchange.
        If sysActChk() = True Then
            機種選択ToolStripMenuItem.Enabled = False
        Else
            機種選択ToolStripMenuItem.Enabled = True
        End If
        If ControlTable.fDR Then
            '   前回がコマンド送信モードであれば処理
            If ControlTable.flForSnd Then
                Debug.Print("Forced Compare  '{0}' : '{1}' ", ControlTable.chkDat, recieveText)
                ' Only the first chkDat.Length - 1 characters of chkDat are compared with the
                ' start of the reply, so its last character is ignored. For a 4-character chkDat,
                ' 3 characters are compared.
                Ret = String.Compare(ControlTable.chkDat, 0, recieveText, 0, ControlTable.chkDat.Length - 1)
                Debug.Print("T F S [0]: ret = {0} / {1}", Ret, ControlTable.sndCmd)
                ' On a mismatch the same command is written again, with sndCmd as both command and
                ' message. cmdSTOP is resent without limit. Other commands give up when cntForeSnd
                ' passes 3, clearing the forced-send state and showing error 12 for cmdNPCmd or
                ' error 2 otherwise. fDR is left set, so the next tick compares again with
                ' whatever recieveText holds by then.
                If Ret <> 0 Then
                    Debug.Print("T F S [1]: ret = {0} / {1}", Ret, ControlTable.sndCmd)
                    serialWrite(ControlTable.sndCmd, ControlTable.sndCmd, ControlTable.chkDat)
                    If ControlTable.sndCmd <> cmdSTOP Then
                        ControlTable.cntForeSnd += 1
                        If ControlTable.cntForeSnd > 3 Then
                            EndProc(False)
                            ControlTable.chkDat = ""
                            ControlTable.fDR = False
                            ControlTable.cntForeSnd = 0
                            ControlTable.flForSnd = False
                            If ControlTable.sndCmd = cmdNPCmd Then
                                ErrDisp(12)
                            Else
                                ErrDisp(2)
                            End If
                        End If
                    End If
                Else
                    ' A matching reply ends forced-send mode and marks the link as connected.
                    ControlTable.cntForeSnd = 0
                    ControlTable.flForSnd = False
                    ControlTable.Con_St = True
                End If
            Else
                '           測定データ取り込み時の処理
                If ControlTable.datRecMode Then
                    ' getDataAna's result steers the tick. A value of 1 means the data is complete
                    ' and leaves record mode. A value of 0 returns with fDR still set, so the next
                    ' tick calls getDataAna again. Any other value is logged and falls through to
                    ' the print and compare handling below.
                    Ret = getDataAna()
                    Select Case Ret
                        Case 1
                            ControlTable.fDR = False
                            ControlTable.datRecMode = False
                            Return
                        Case 0
                            Return
                        Case Else
                            Debug.Print("getDataAna() return = {0}", Ret)
                    End Select
                End If
                ' In print mode every reply is consumed here. The pending state is cleared and the
                ' method returns, so such replies never reach the chkDat comparison below. A reply
                ' beginning "P1,1" also ends printing and shows error 8.
                If ControlTable.printMode Then
                    Ret = String.Compare("P1,0", 0, recieveText, 0, 4)
                    If Ret = 0 Then
                        ' cntPrt is a Short, hence the 1S literal. With two sheets chosen,
                        ' Print_Click sends the first request and cntPrt is 2. The first "P1,0"
                        ' leaves 1 and requests again. The second leaves 0 and ends print mode, so
                        ' two sheets are printed.
                        ControlTable.cntPrt -= 1S
                        If ControlTable.cntPrt > 0 Then
                            SendCmd(cmdPTreq, sndDIRECT)
                        Else
                            ControlTable.printMode = False
                        End If
                    End If

                    Ret = String.Compare("P1,1", 0, recieveText, 0, 4)
                    If Ret = 0 Then
                        ControlTable.printMode = False
                        ControlTable.fDR = False
                        ControlTable.sndCmd = ""
                        ControlTable.chkDat = ""
                        ErrDisp(8)
                    End If
                    ControlTable.fDR = False
                    ControlTable.sndCmd = ""
                    ControlTable.chkDat = ""
                    Return
                End If

                Debug.Print("Compare  '{0}' : '{1}' ", ControlTable.chkDat, recieveText)

                ' In Mode 0 any non-empty reply, and in every mode an EndBlockCommand reply, is
                ' only logged and dropped after a SLEEPTIME pause on the UI thread.
                If (recieveText.Length <> 0 And ControlTable.Mode = 0) Or recieveText = EndBlockCommand Then
                    System.Threading.Thread.Sleep(SLEEPTIME)
                    Debug.Print("Rec_Data = " & recieveText)
                    recieveText = ""
                    ControlTable.fDR = False
                Else
                    ' With no expected reply stored, the tick leaves data-record mode and returns
                    ' with fDR still set.
                    If ControlTable.chkDat.Length = 0 Then
                        Debug.Print(" Me.CTL.chkDat.length  = 0 ")
                        ControlTable.datRecMode = False
                        Return
                    End If
                    Ret = String.Compare(ControlTable.chkDat, 0, recieveText, 0, ControlTable.chkDat.Length - 1)
                    'Mode 3のときは応答が異なる。
                    If ControlTable.sndCmd <> cmdAGEset OrElse Not (ControlTable.tScale = 3 Or ControlTable.tScale = 5 Or ControlTable.tScale = 7) Then
                        ' A reply starting with "#" shows error 6 and then falls through, so error
                        ' 6 is shown again. A reply starting with "E6" shows error 5. On every
                        ' mismatch, sndCmd, chkDat and fDR stay set, and autoMode is not moved
                        ' back to 1.
                        If Ret <> 0 Then
                            Ret = String.Compare(recieveText, 0, "#", 0, 1)
                            If Ret = 0 Then
                                Debug.Print("Error : " & recieveText)
                                ErrDisp(6)
                            End If
                            Ret = String.Compare(recieveText, 0, "E6", 0, 2)
                            If Ret = 0 Then
                                ErrDisp(5)
                                Return
                            End If
                            Debug.Print("Error : " & recieveText)
                            ErrDisp(6)
                            Return
                        End If
                    End If

                    ' Putting autoMode back to 1 releases the worker's wait, so it sends the next
                    ' queued command.
                    If ControlTable.autoMode = 2 Then
                        ControlTable.autoMode = 1
                    End If
                    ' An accepted reply clears the pending command and expected text, and confirms
                    ' the connection.
                    ControlTable.fDR = False
                    ControlTable.sndCmd = ""
                    ControlTable.chkDat = ""
                    ControlTable.Con_St = True
                    ControlTable.flForSnd = False
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Each Enter handler shows the field's help string in tsLabel1, and the matching Validated
    ''' handler blanks it with a single space. The ID help differs between scales 4 to 7 and the
    ''' others.
    ''' </summary>
    Private Sub ID_No_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ID_No.Enter
        If ControlTable.tScale = 4 Or ControlTable.tScale = 5 Or ControlTable.tScale = 6 Or ControlTable.tScale = 7 Then
            tsLabel1.Text = My.Resources.stHelp01
        Else
            tsLabel1.Text = My.Resources.stHelp0

        End If

    End Sub
    Private Sub Cloth_Wei_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cloth_Wei.Enter
        tsLabel1.Text = My.Resources.stHelp1
    End Sub

    Private Sub Length_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Length.Enter

        tsLabel1.Text = My.Resources.stHelp2
    End Sub
    ''' <summary>
    ''' Mode 2 uses its own help strings for sex, age and body type.
    ''' </summary>
    Private Sub selSex_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles selSex.Enter
        If ControlTable.Mode = 2 Then
            tsLabel1.Text = My.Resources.stHelp31
        Else
            tsLabel1.Text = My.Resources.stHelp3
        End If

    End Sub

    Private Sub Age_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Age.Enter
        If ControlTable.Mode = 2 Then
            tsLabel1.Text = My.Resources.stHelp41
        Else
            tsLabel1.Text = My.Resources.stHelp4
        End If
    End Sub
    ''' <summary>
    ''' Mode 2 is checked before the scale, so on scale 4 in Mode 2 the Mode 2 text wins.
    ''' </summary>
    Private Sub Body_type_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Body_type.Enter
        If ControlTable.Mode = 2 Then
            tsLabel1.Text = My.Resources.stHelp51
        Else
            If ControlTable.tScale = 4 Then
                tsLabel1.Text = My.Resources.stHelp52
            Else
                tsLabel1.Text = My.Resources.stHelp5
            End If
        End If
    End Sub
    Private Sub PrintSheetCnt_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintSheetCnt.Enter
        tsLabel1.Text = My.Resources.stHelp6

    End Sub

    Private Sub Birthday_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Birthday.Enter
        tsLabel1.Text = My.Resources.stHelp7
    End Sub

    Private Sub Bf_Mater_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bf_Mater.Enter
        tsLabel1.Text = My.Resources.stHelp8
    End Sub
    Private Sub Emb_Weit_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Emb_Weit.Enter
        tsLabel1.Text = My.Resources.stHelp9
    End Sub
    Private Sub West_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles West.Enter
        tsLabel1.Text = My.Resources.stHelpA
    End Sub
    Private Sub GoalFat_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GoalFat.Enter
        tsLabel1.Text = My.Resources.stHelpB
    End Sub

    ''' <summary>
    ''' retrimID runs before the help text is cleared.
    ''' </summary>
    Private Sub ID_No_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ID_No.Validated
        retrimID()
        tsLabel1.Text = " "
    End Sub

    Private Sub Cloth_Wei_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cloth_Wei.Validated
        tsLabel1.Text = " "
        ' Rewriting Text from Value makes the box show the committed number, and Refresh repaints
        ' it at once. The other numeric fields below repeat this.
        Cloth_Wei.Text = Cloth_Wei.Value.ToString
        Cloth_Wei.Refresh()
    End Sub

    Private Sub Length_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Length.Validated
        tsLabel1.Text = " "
        Length.Text = Length.Value.ToString
        Length.Refresh()

    End Sub
    Private Sub selSex_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles selSex.Validated
        tsLabel1.Text = " "

    End Sub
    Private Sub Age_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Age.Validated
        tsLabel1.Text = " "
        Age.Text = Age.Value.ToString
        Age.Refresh()

    End Sub
    ''' <summary>
    ''' Only in Mode 2 does Label43 follow Body_type. Index 0 and index 1 each select a caption, and
    ''' any other index leaves the caption unchanged.
    ''' </summary>
    Private Sub Body_type_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Body_type.Validated
        If ControlTable.Mode = 2 Then
            If Body_type.SelectedIndex = 0 Then
                Label43.Text = "出産予定日"
            ElseIf Body_type.SelectedIndex = 1 Then
                Label43.Text = "出産日"
            End If
        End If
        tsLabel1.Text = " "

    End Sub
    Private Sub PrintSheetCnt_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintSheetCnt.Validated
        tsLabel1.Text = " "

    End Sub
    Private Sub Birthday_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Birthday.Validated
        tsLabel1.Text = " "

    End Sub


    Private Sub Bf_Mater_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bf_Mater.Validated
        tsLabel1.Text = " "
        Bf_Mater.Text = Bf_Mater.Value.ToString
        Bf_Mater.Refresh()

    End Sub
    Private Sub Emb_Weit_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Emb_Weit.Validated
        tsLabel1.Text = " "
        Emb_Weit.Text = Emb_Weit.Value.ToString
        Emb_Weit.Refresh()
    End Sub
    Private Sub West_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles West.Validated
        tsLabel1.Text = " "
        West.Text = West.Value.ToString
        West.Refresh()
    End Sub
    Private Sub GoalFat_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles GoalFat.Validated
        tsLabel1.Text = " "
        GoalFat.Text = GoalFat.Value.ToString
        GoalFat.Refresh()
    End Sub

    Private Sub DtListView_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DtListView.CellMouseClick
        Dim Y_s, Y_i As Integer
        ' A Y of -1 means there is no current cell, for example after a header click, so nothing
        ' is redisplayed.
        Y_s = DtListView.CurrentCellAddress.Y
        If Y_s = -1 Then
            Return
        End If
        Y_i = DtListView.CurrentCell.RowIndex
        Dim colIndex As Integer = DtListView.CurrentCell.ColumnIndex
        Debug.Print("CM: idx = {0} : Y = {1} ", Y_i, Y_s)
        Dim s As String = String.Format( _
                    "Row: {0}, Column: {1}", Y_i, colIndex)
        Debug.Print(s)
        ' Storing the row in cntDsp makes Bt_Up and Bt_Dwn move from the clicked record.
        ControlTable.cntDsp = Y_i
        ReDspCtl(Y_i, DtListView.RowCount)
    End Sub

    ''' <summary>
    ''' If not connected, it shows error 9 and retries checkConnect. In Mode 0 it only arms
    ''' data-record mode and waits for the device, queuing no commands. In other modes it requires
    ''' sex and body type, performs the cmdSTQ handshake on scales 5 to 7, queues the settings for
    ''' the chosen scale and starts the worker.
    ''' </summary>
    Private Sub Mes_Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mes_Start.Click 'ButtonMesStart
        Dim sMsg As String
        dspStaMsg(8)
        If ControlTable.Con_St = False Then
            ErrDisp(9)
            checkConnect()
        Else
            Print.Enabled = False
            If ControlTable.Mode = 0 Then
                Mes_Stop.Enabled = True
                Mes_Start.Enabled = False
                ControlTable.datRecMode = True
                notStatus(8)
                MenuStrip1.Enabled = False ' 測定中に弄って貰いたくない。

            Else
                ' Sex is checked before body type, and only the first missing choice is focused
                ' and reported on each click.
                If Me.selSex.SelectedIndex = -1 Then
                    Me.selSex.Focus()
                    ' Here the Mode 2 message is chosen only when tScale is also 1, whereas the
                    ' Enter handlers use it in Mode 2 on any scale.
                    If ControlTable.tScale = 1 And ControlTable.Mode = 2 Then
                        sMsg = My.Resources.stHelp31
                    Else
                        sMsg = My.Resources.stHelp3
                    End If
                    MessageBox.Show(sMsg, "性別", MessageBoxButtons.OK, _
                    MessageBoxIcon.Exclamation)
                ElseIf Me.Body_type.SelectedIndex = -1 Then
                    Me.Body_type.Focus()
                    If ControlTable.tScale = 1 And ControlTable.Mode = 2 Then
                        sMsg = My.Resources.stHelp51
                    Else
                        If ControlTable.tScale = 4 Then
                            sMsg = My.Resources.stHelp52
                        Else
                            sMsg = My.Resources.stHelp5
                        End If

                    End If
                    MessageBox.Show(sMsg, "体型", MessageBoxButtons.OK, _
                    MessageBoxIcon.Exclamation)
                Else


                    If ControlTable.tScale = 5 Or ControlTable.tScale = 6 Or ControlTable.tScale = 7 Then
                        ' The end of the last measurement left its "S1" here; only a new reply counts.
                        bkrData = ""
                        Call SendCmd(cmdSTQ, sndDIRECT)

                        Dim cntWait As Integer = 0
                        ' This loop blocks the UI thread and polls bkrData every 100 ms, so
                        ' Timer1_Tick does not run meanwhile. It ends on EndBlockCommand or on 3 s
                        ' with no reply (no measurement, Return), or on "S1"/"S2" plus CR. Any
                        ' other reply sends cmdSTQ again, with no limit on retries.
                        Do
                            System.Threading.Thread.Sleep(100)
                            If bkrData = EndBlockCommand Then
                                '?定を開始しません
                                Debug.Print("Response = {0}", bkrData)
                                bkrData = ""
                                '（エラー）という表題のダイアログボックスを表示する
                                '「OK」ボタンが選択された時は、DialogResult.OKが返される
                                MessageBox.Show(My.Resources.stHelpC, "エラー", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                Return
                            Else
                                If bkrData = "S1" & vbCr Or bkrData = "S2" & vbCr Then
                                    Debug.Print("Response = {0}", bkrData)
                                    bkrData = ""
                                    ' recSpData raised fDR for this same reply, so it is cleared
                                    ' to keep Timer1_Tick from comparing the handshake reply
                                    ' against chkDat.
                                    ControlTable.fDR = False
                                    Exit Do
                                ElseIf bkrData = "" Then
                                    cntWait += 1
                                    If cntWait = 30 Then
                                        ErrDisp(4)
                                        Return
                                    End If
                                Else
                                    Debug.Print("Response = {0}", bkrData)
                                    bkrData = ""
                                    cntWait = 0
                                    Call SendCmd(cmdSTQ, sndDIRECT)
                                End If
                            End If
                        Loop
                    End If
                    ' The worker dequeues one item from each queue per command, so the three
                    ' queues must be cleared and filled together to stay aligned.
                    SendQueue0.Clear() '一旦キューをクリアして以下追加
                    SendQueue1.Clear() '一旦キューをクリアして以下追加
                    SendQueue2.Clear() '一旦キューをクリアして以下追加
                    ' Mode 0 never reaches this point, so on scale 4 the Mode test always passes.
                    ' Scale 1, and any other scale value, gets no cmdPCmd.
                    If ControlTable.tScale = 2 Or ControlTable.tScale = 3 Or ControlTable.tScale = 5 Or ControlTable.tScale = 6 Or ControlTable.tScale = 7 Then
                        SendCmd(cmdPCmd, sndQUEUE)

                    ElseIf ControlTable.tScale = 4 Then
                        If Not ControlTable.Mode = 0 Then
                            SendCmd(cmdPCmd, sndQUEUE)
                        End If
                    End If
                    SendCmd(cmdPTset, sndQUEUE)
                    SendCmd(cmdSEXset, sndQUEUE)
                    SendCmd(cmdBDYset, sndQUEUE)
                    ' The length step depends on scale and mode. On scales 3 and 7, Mode 3 queues
                    ' the skip command and other modes queue entry plus value. On scale 5, Mode 3
                    ' queues nothing. Every other scale always queues the value.
                    If ControlTable.tScale = 3 Then
                        If ControlTable.Mode = 3 Then
                            SendCmd(cmdLENSkp, sndQUEUE)
                        Else
                            SendCmd(cmdLENEnt, sndQUEUE)
                            SendCmd(cmdLENset, sndQUEUE)
                        End If
                    ElseIf ControlTable.tScale = 5 Then
                        If ControlTable.Mode <> 3 Then
                            SendCmd(cmdLENset, sndQUEUE)
                        End If

                    ElseIf ControlTable.tScale = 7 Then
                        If ControlTable.Mode = 3 Then
                            SendCmd(cmdLENSkp, sndQUEUE)
                        Else
                            SendCmd(cmdLENEnt, sndQUEUE)
                            SendCmd(cmdLENset, sndQUEUE)
                        End If

                    Else
                        SendCmd(cmdLENset, sndQUEUE)
                    End If

                    SendCmd(cmdAGEset, sndQUEUE)
                    SendCmd(cmdIDset, sndQUEUE)
                    ' The ID is saved to settings as soon as it is queued, before any device
                    ' reply.
                    My.Settings.ID_number = Me.ID_No.Text

                    ' Scale 1 in Mode 2 adds the literal "D6" command and the two extra value
                    ' commands, and scale 4 adds the goal value instead.
                    If ControlTable.tScale = 1 And ControlTable.Mode = 2 Then
                        SendCmd("D6", sndQUEUE)
                        SendCmd(cmdBFWset, sndQUEUE)
                        SendCmd(cmdEMWset, sndQUEUE)

                    ElseIf ControlTable.tScale = 4 Then
                        SendCmd(cmdGFset, sndQUEUE)
                    End If
                    ' Only scale 3 sends waist data. My.Settings.West, kept by setWestEnt, chooses
                    ' between waist entry plus value and the waist skip.
                    If ControlTable.tScale = 3 Then
                        If My.Settings.West = True Then
                            SendCmd(cmdWTEnt, sndQUEUE)
                            SendCmd(cmdWESset, sndQUEUE)
                        Else
                            SendCmd(cmdWTSkp, sndQUEUE)
                        End If
                    End If
                    ' Only if cmdMEreq is queued does the UI switch to measuring. The bar's
                    ' maximum is the queue length here, while the worker reports the zero-based
                    ' index. With 8 commands queued, the bar reaches 7 of 8.
                    If SendCmd(cmdMEreq, sndQUEUE) Then
                        Mes_Stop.Enabled = True
                        Mes_Start.Enabled = False
                        ControlTable.autoMode = 1
                        tsProgBar.Minimum = 0
                        tsProgBar.Maximum = SendQueue0.Count
                        tsProgBar.Value = 0
                        tsProgBar.Visible = True
                        ' Timer1_Tick also starts the worker whenever the queue is not empty, and
                        ' RunWorkerAsync throws if the worker is already running, hence the IsBusy
                        ' check.
                        If bgWorker1.IsBusy = False Then
                            bgWorker1.RunWorkerAsync() 'バックグラウンド処理開始
                        End If

                        notStatus(1)
                        MenuStrip1.Enabled = False ' 測定中に弄って貰いたくない。
                    End If

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The same stop sequence is used when the progress bar update fails.
    ''' </summary>
    Private Sub Mes_Stop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mes_Stop.Click ' ButtonMesStop
        EndProc(False)
        tsErrorMsg.Visible = False
        NextEntry(False)
        ControlTable.fDR = False
    End Sub


    Private Sub Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Print.Click
        ' SelectedIndex -1 means no count is chosen. Otherwise each "P1,0" reply counts one sheet
        ' off cntPrt and asks for the next while any are left, so the chosen count is printed.
        ControlTable.cntPrt = CShort(PrintSheetCnt.SelectedIndex)
        If ControlTable.cntPrt = -1 Then
            ErrDisp(10)
        Else
            ControlTable.printMode = True
            SendCmd(cmdPTreq, sndDIRECT)
        End If
    End Sub
    Private Sub DataClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataClear.Click
        clearData()

    End Sub

    ''' <summary>
    ''' An empty csvRecords only shows error 11. Otherwise, after OK, each selected row is removed
    ''' at the same index from csvRecords and from the grid, keeping the two aligned, and the record
    ''' is marked modified.
    ''' </summary>
    Private Sub Erase_Data_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Erase_Data.Click

        Dim ret As DialogResult
        If csvRecords.Count = 0 Then
            ErrDisp(11)
        Else

            ' 「はい」が選択されたとき
            ret = MessageBox.Show(My.Resources.cnTxt3, My.Resources.CapT1,
                                  MessageBoxButtons.OKCancel, MessageBoxIcon.Information)
            If ret = Windows.Forms.DialogResult.OK Then
                For Each r As DataGridViewRow In DtListView.SelectedRows
                    Debug.Print("Delete Index = {0}", r.Index)
                    Me.csvRecords.RemoveAt(r.Index)
                    Me.DtListView.Rows.RemoveAt(r.Index)
                Next
                ControlTable.fModify = True
                Dim Y_i As Integer
                ' After deletion the display follows the grid's current row, if there still is
                ' one.
                If Not Me.DtListView.CurrentCellAddress.Y = -1 Then
                    Y_i = DtListView.CurrentCell.RowIndex
                    ControlTable.cntDsp = Y_i
                    ReDspCtl(Y_i, DtListView.RowCount)
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Moves to the previous record and stops at index 0. The current row is deselected first so
    ''' only the new one is highlighted.
    ''' </summary>
    Private Sub Bt_Dwn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_Dwn.Click
        If ControlTable.cntDsp > 0 Then
            Me.DtListView.Rows(ControlTable.cntDsp).Selected = False
            ControlTable.cntDsp -= 1
            ReDspCtl(ControlTable.cntDsp, DtListView.RowCount)
        End If
    End Sub

    Private Sub Bt_Up_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_Up.Click
        ' Moves to the next record, up to the last row at RowCount - 1.
        If ControlTable.cntDsp < DtListView.RowCount - 1 Then
            Me.DtListView.Rows(ControlTable.cntDsp).Selected = False
            ControlTable.cntDsp += 1
            ReDspCtl(ControlTable.cntDsp, DtListView.RowCount)
        End If
    End Sub

    Private Sub Label2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label2.Click
        ' Only a Shift+click re-initialises the entry fields. A plain click does nothing.
        If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then
            EntInit()
        End If
    End Sub

    Private Sub WestOn_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles WestOn.CheckedChanged
        Debug.Print("West(ON) = {0}", Me.West.Value)
        setWestEnt(True)
    End Sub

    Private Sub WestOff_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles WestOff.CheckedChanged
        Debug.Print("West(OFF) = {0}", Me.West.Value)
        setWestEnt(False)
    End Sub

    ''' <summary>
    ''' Enables or disables the waist field and its label, and stores the choice in
    ''' My.Settings.West, which Mes_Start_Click reads on scale 3.
    ''' </summary>
    Private Sub setWestEnt(ByVal mode As Boolean)

        Me.West.Enabled = mode
        Me.Label49.Enabled = mode
        My.Settings.West = mode
    End Sub

    'DoWorkイベントハンドラ 
    '※別スレッドで実行されます 
    Private Sub bgWorker1_DoWork(ByVal sender As Object, _
      ByVal e As System.ComponentModel.DoWorkEventArgs) Handles _
      bgWorker1.DoWork

        Dim i As Integer
        Dim sCMD As String
        Dim sMsg As String
        Dim sChk As String
        ' The count is taken once at start. Each pass sends only while autoMode is 1. A successful
        ' send sets it to 2, and Timer1_Tick sets it back to 1 once the matching reply arrives; the
        ' next pass waits for that, or for a stop. So one queued command is in flight at a time,
        ' with SLEEPTIME between passes.
        Dim cnt As Integer = SendQueue0.Count - 1

        For i = 0 To cnt
            ' Waits with 100 ms polls while the previous command is in flight, unless a cancel is
            ' requested.
            Do While Me.ControlTable.autoMode = 2 And Not Me.bgWorker1.CancellationPending
                System.Threading.Thread.Sleep(100)
            Loop
            ' If autoMode is not 1, for example 0 after a stop or still 2 after a cancel, the pass
            ' sends nothing but still counts. The loop can therefore end with items left in the
            ' queues.
            If Me.ControlTable.autoMode = 1 Then
                ' One item is taken from each queue, so command, message and expected reply always
                ' belong together.
                sCMD = CStr(SendQueue0.Dequeue)
                sMsg = CStr(SendQueue1.Dequeue)
                sChk = CStr(SendQueue2.Dequeue)
                Debug.Print("Data Send(Q)  -> " & sMsg)

                ' A failed write sets autoMode to 0 and cancels. RunWorkerCompleted then clears
                ' all three queues.
                If serialWrite(sCMD, sMsg, sChk) Then
                    Debug.Print("BG_Serial OK: i = {0} : CNT = {1} ", i, cnt)
                    Me.ControlTable.autoMode = 2
                    Me.bgWorker1.ReportProgress(i)
                Else
                    Debug.Print("BG_Serial NG: i = {0} : CNT = {1} ", i, cnt)
                    Me.ControlTable.autoMode = 0
                    e.Cancel = True
                    Return
                End If
                If Me.bgWorker1.CancellationPending = True Then
                    Debug.Print("BG_Serial Cancel: i = {0} : CNT = {1} ", i, cnt)
                    e.Cancel = True
                    Return
                End If


            End If
            System.Threading.Thread.Sleep(SLEEPTIME)
        Next

        ' Once the queue has been sent, autoMode 0 stops further sends.
        Me.ControlTable.autoMode = 0

        ' This loop body runs once and leaves datRecMode on, so Timer1_Tick passes the following
        ' replies to getDataAna.
        Do
            Me.ControlTable.datRecMode = True
            Debug.Print("データ待ちモードON")
            Debug.Print(ControlTable.datRecMode)

        Loop Until Me.ControlTable.datRecMode = True

    End Sub

    'ProgressChangedイベントハンドラ 
    '※UIスレッドで実行されます 
    Private Sub bgWorker1_ProgressChanged(ByVal sender As Object, _
        ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles _
        bgWorker1.ProgressChanged

        Try
            ' Setting a value outside the bar's range throws. That case is handled like a stop by
            ' the user.
            tsProgBar.Value = e.ProgressPercentage

        Catch ex As System.Exception
            Debug.Print("プログレスバーの例外発生")
            EndProc(False)
            tsErrorMsg.Visible = False
            NextEntry(False)
            ControlTable.fDR = False
        End Try

    End Sub

    'RunWorkerCompletedイベントハンドラ 
    '※処理が終了したとき、またはキャンセルされたとき、例外が 
    '　発生したときに呼ばれる 
    Private Sub bgWorker1_RunWorkerCompleted(ByVal sender As Object, _
        ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _
        bgWorker1.RunWorkerCompleted

        '例外が発生したか調べる 
        If e.Error IsNot Nothing Then
            '例外が発生したとき 
            Debug.Print("例外が発生しました")

        Else
            ' A run cancelled by a failed write or a stop drops every unsent command and resets
            ' the handshake. The bar is reset only when no exception occurred.
            If e.Cancelled Then
                'キャンセルされたとき 
                Debug.Print("キャンセルされました")
                SendQueue0.Clear()
                SendQueue1.Clear()
                SendQueue2.Clear()
                Me.ControlTable.autoMode = 0
            Else
                '成功したとき 
                Debug.Print("正常終了しました")
            End If
            '初期化する

            tsProgBar.Minimum = 0
            tsProgBar.Maximum = 1
            tsProgBar.Value = 0

            tsProgBar.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Input is discarded and recieveText is cleared first, so only a reply arriving within the 1 s
    ''' wait counts. The reply must be exactly "@" plus CR LF, which ReadLine gives without the LF.
    ''' </summary>
    Private Function serialPort1_Check() As Boolean
        Try
            SerialPort1.DiscardInBuffer()
            recieveText = ""
            ' The write and the one-second wait run on the calling thread, and recSpData fills
            ' recieveText meanwhile.
            SerialPort1.Write(cmdPCmd & vbCrLf)
            System.Threading.Thread.Sleep(1000)

        Catch ex As Exception
            ' A failed write reports the error and counts as no device.
            MessageBox.Show(My.Resources.Msg4, My.Resources.ErText0, MessageBoxButtons.OK, _
                             MessageBoxIcon.Exclamation)
            Return False
        End Try
        If recieveText = "@" & vbCr Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub serialPort1_DataReceived(ByVal sender As System.Object, _
        ByVal e As System.IO.Ports.SerialDataReceivedEventArgs)
        ' Runs on the serial event thread, so the label is updated through Invoke, which waits
        ' until the UI thread has run Com_Status_Invoke.
        Me.recieveText = SerialPort1.ReadLine()

        Com_Status.Invoke(New Com_Status_Delegate(AddressOf Com_Status_Invoke), New Object() {"OK"})

    End Sub
    Private Sub Com_Status_Invoke(ByVal sz As String)
        ' デリゲート先の実装
        Me.Com_Status.Text = sz
        ' Runs on the UI thread. Refresh repaints the whole form at once, not only the label.
        Me.Refresh()
    End Sub
    ''' <summary>
    ''' Formats a string for debug output as the hex code of each character, followed by the text
    ''' itself. "A" plus CR becomes two spaces, "41 D :: A" and then the CR. An empty string returns
    ''' a single space. Asc uses the system code page, so a non-ASCII character can show as a
    ''' multi-byte value.
    ''' </summary>
    Private Function DumpStr(ByVal dat As String) As String
        Dim reStr As String
        Dim idx As Integer
        reStr = " "
        If dat = "" Then  'Equalsでも可
            Return reStr
        End If
        For idx = 0 To dat.Length - 1
            reStr &= " " & Hex(Asc(dat.Chars(idx)))
        Next
        Return reStr & " :: " & dat

    End Function
    ''' <summary>
    ''' Copies the twelve saved list choices into the menu items' Checked state, so the menus match
    ''' the stored settings before any toggle handler writes them back.
    ''' </summary>
    Private Sub SetMenuItem()

        測定日時ToolStripMenuItem1.Checked = My.Settings.測定日時
        体型ToolStripMenuItem1.Checked = My.Settings.体型
        性別ToolStripMenuItem1.Checked = My.Settings.性別
        年令ToolStripMenuItem1.Checked = My.Settings.年令
        身長ToolStripMenuItem1.Checked = My.Settings.身長
        体重ToolStripMenuItem1.Checked = My.Settings.体重
        体脂肪率ToolStripMenuItem1.Checked = My.Settings.体脂肪率
        脂肪量ToolStripMenuItem1.Checked = My.Settings.脂肪量
        筋肉量ToolStripMenuItem1.Checked = My.Settings.筋肉量
        推定骨量ToolStripMenuItem1.Checked = My.Settings.推定骨量
        体水分量ToolStripMenuItem1.Checked = My.Settings.体水分量
        基礎代謝量ToolStripMenuItem1.Checked = My.Settings.基礎代謝量
    End Sub
End Class
