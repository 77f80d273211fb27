' Drives the form's measurement workflow against the scale. setStartMode checks one start-mode
' menu item, reshapes the entry panel through updPanel_i, clears the inputs with EntInit and sends
' that mode's command. getDataAna then reads the first two characters of each received line in
' recieveText and picks a progress index for dspStaMsg and a status index for notStatus; error
' codes go to errStaDsp instead, and a finished measurement goes to NextEntry. These methods
' coordinate through shared ControlTable fields such as Mode, tScale, flDatAna, datRecMode, staSca
' and erDspCnt.
Imports System.Threading

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "リストビュー"
    ''' <summary>
    ''' Each results column follows its own boolean user setting; the form repaints only while
    ''' ControlTable.DspMd is set.
    ''' </summary>
    Private Sub updateLstView()
        Col_Date.Visible = My.Settings.測定日時
        Col_Body.Visible = My.Settings.体型
        Col_Sex.Visible = My.Settings.性別
        Col_Age.Visible = My.Settings.年令
        Col_Len.Visible = My.Settings.身長
        Col_Wei.Visible = My.Settings.体重
        Col_BFat.Visible = My.Settings.体脂肪率
        Col_Fat.Visible = My.Settings.脂肪量
        Col_Math.Visible = My.Settings.筋肉量
        Col_IBON.Visible = My.Settings.推定骨量
        Col_BWat.Visible = My.Settings.体水分量
        Col_Metabo.Visible = My.Settings.基礎代謝量
        If ControlTable.DspMd Then Me.Refresh()
    End Sub

    ''' <summary>
    ''' Shows or hides the separator and all twelve column-toggle menu items together.
    ''' </summary>
    Private Sub DspMenuItem(ByVal val As Boolean)
        DspMenuSep.Visible = val
        測定日時ToolStripMenuItem1.Visible = val
        体型ToolStripMenuItem1.Visible = val
        性別ToolStripMenuItem1.Visible = val
        年令ToolStripMenuItem1.Visible = val
        身長ToolStripMenuItem1.Visible = val
        体重ToolStripMenuItem1.Visible = val
        体脂肪率ToolStripMenuItem1.Visible = val
        脂肪量ToolStripMenuItem1.Visible = val
        筋肉量ToolStripMenuItem1.Visible = val
        推定骨量ToolStripMenuItem1.Visible = val
        体水分量ToolStripMenuItem1.Visible = val
        基礎代謝量ToolStripMenuItem1.Visible = val
    End Sub

#End Region

#Region "測定開始設定"

    ''' <summary>
    ''' The panel is hidden only for val 0; the print box appears only for tScale 2.
    ''' </summary>
    Private Sub updPanel_i(ByVal val As Short)
        If val = 0 Then
            Panel_i.Visible = False
        Else
            Panel_i.Visible = True
        End If
        tsLabel1.Text = tMesmd(val)
        If ControlTable.tScale = 2 Then
            PrintBox.Visible = True
        Else
            PrintBox.Visible = False
        End If
        ' This branch tests ControlTable.Mode, not val, so Mode must already hold the new mode
        ' before this call.
        If ControlTable.Mode = 2 Then   '<<マタニティー>>時
            Pnl_mater.Visible = True
            selSex.SelectedIndex = 1 '性別:女
            ' Minimum is set before Value because a NumericUpDown rejects a Value below its
            ' Minimum; lowering Minimum to 6 first is what lets Value = 6 be accepted.
            Age.Minimum = 16
            Age.Value = 16
            ' Clearing first keeps the previous mode's body types from staying in the list.
            Body_type.Items.Clear()
            Body_type.Items.Add("マタニティ")
            Body_type.Items.Add("産後")
        Else
            Pnl_mater.Visible = False
            Age.Minimum = 6
            Age.Value = 6
            Body_type.Items.Clear()
            Body_type.Items.Add("スタンダード")
            Body_type.Items.Add("アスリート")
            If ControlTable.tScale = 4 Then
                Body_type.Items.Add("自動判定")
            End If
        End If
        ' With val 3 the height label, height box and unit label are all disabled, so no height is
        ' entered.
        If val = 3 Then
            Label4.Enabled = False
            Length.Enabled = False
            Label9.Enabled = False
        Else
            Label4.Enabled = True
            Length.Enabled = True
            Label9.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Each case checks exactly one start-mode menu item and clears the other three. Modes 1 and 3
    ''' send the same cmdPCmd and differ only in the panel layout chosen by updPanel_i. A mode
    ''' outside 0 to 3 changes no menu and sends nothing, but the block after the Select still runs.
    ''' </summary>
    Private Sub setStartMode(ByVal mode As Short)
        Select Case mode
            Case 0 '通常測定モード
                通常モードToolStripMenuItem1.Checked = True
                PCToolStripMenuItem.Checked = False
                PCMaternityMenuItem.Checked = False
                PCLengthMode.Checked = False
                updPanel_i(0)
                EntInit()
                ForceSendCmd(cmdNPCmd)
                Mes_Start.Enabled = True
                Mes_Start.Focus()
            Case 1 'PCモード
                通常モードToolStripMenuItem1.Checked = False
                PCToolStripMenuItem.Checked = True
                PCMaternityMenuItem.Checked = False
                PCLengthMode.Checked = False
                updPanel_i(1)
                EntInit()
                ForceSendCmd(cmdPCmd)
                ID_No.Focus()
            Case 2 'Maternity
                通常モードToolStripMenuItem1.Checked = False
                PCToolStripMenuItem.Checked = False
                PCMaternityMenuItem.Checked = True
                PCLengthMode.Checked = False
                updPanel_i(2)
                EntInit()
                ForceSendCmd(cmdMTmd)
                ID_No.Focus()
            Case 3 'PC身長無し
                通常モードToolStripMenuItem1.Checked = False
                PCToolStripMenuItem.Checked = False
                PCMaternityMenuItem.Checked = False
                PCLengthMode.Checked = True
                updPanel_i(3)
                EntInit()
                ForceSendCmd(cmdPCmd)
                ID_No.Focus()
        End Select
        ' In maternity mode the detail caption carries the term, e.g. WeekNumber 20 and mDay 3
        ' give "測定結果詳細 (20週 3日)".
        If ControlTable.DspMd = False Then
            Pan_IDS.Visible = True
            If mode = 2 Then
                Pnl_Mat.Visible = True
                GB_DT_B.Text = "測定結果詳細 (" + CStr(WeekNumber) + "週 " + CStr(mDay) + "日)"
            Else
                Pnl_Mat.Visible = False
                GB_DT_B.Text = "測定結果詳細"
            End If
        End If
    End Sub
#End Region

#Region "データ解析"
    ''' <summary>
    ''' Returns 0 for an empty, ignored or error-code line, 1 when a measurement ends or its data
    ''' cannot be converted, and -1 for an unrecognised line. errNo indexes notStatus and Msgid
    ''' indexes dspStaMsg; both start at 0 when a case leaves them unset.
    ''' </summary>
    Private Function getDataAna() As Integer
        Dim errNo As Short
        Dim Msgid As Short
        Dim RetCd As Integer = 0

        If recieveText.Length = 0 Then
            Return 0
        End If
        Dim cmd As String = recieveText.Substring(0, 2)
        Debug.Print("getDataAna cmd = {0} : {1}", cmd, recieveText)

        Select Case cmd
            Case "z0" '//<<Z0コマンド受信>>
                errNo = 1
                Msgid = 0
            Case "z1" '//<<Z1コマンド受信>>
                errNo = 7
                Msgid = 1
            Case "Wn" '//<<Wコマンド受信>>
                ' The value starts after the third character, so a reading such as "Wn,65.2" is
                ' positive and gives errNo 2, while a zero weight gives errNo 7.
                If Val(recieveText.Substring(3, recieveText.Length - 3)) > 0 Then
                    errNo = 2
                Else
                    errNo = 7
                End If
                Msgid = 2
            Case "F0"
                errNo = 2
                Msgid = 3
            Case "I5"
                errNo = 2
                Msgid = 4
            Case "F5"
                errNo = 2
                Msgid = 5
            Case "I6"
                errNo = 2
                Msgid = 6
            Case "F6"
                errNo = 2
                Msgid = 7
            Case "{0"
                ' flDatAna blocks a second "{0" line from re-running the conversion until a
                ' completion or error code clears the flag.
                If ControlTable.flDatAna = True Then
                    Debug.Print("Data Ana Flag = " + CStr(ControlTable.flDatAna))
                    Return 0
                End If
                errNo = 3
                Msgid = 8
                '//<<複数行受信関連>>
                ControlTable.flDatAna = True
                Debug.Print("Data Ana Flag 1 = " + CStr(ControlTable.flDatAna))
                ' When rcvData2Arr reports failure, the menu is re-enabled and the re-read
                ' requests are skipped.
                If rcvData2Arr() = False Then
                    errNo = 6
                    RetCd = 1
                    MenuStrip1.Enabled = True
                    Exit Select
                End If
                ' Re-read requests are sent only in a non-zero mode on tScale 2.
                Select Case ControlTable.Mode
                    Case 0
                        Exit Select
                    Case Else '//<<計測データの再読込み>>
                        Select Case ControlTable.tScale
                            Case 2
                                SendCmd(cmdBZreq, sndDIRECT)
                                SendCmd(cmdDWreq, sndDIRECT)
                        End Select
                End Select
                Debug.Print("Data Ana Flag 2 = " + CStr(ControlTable.flDatAna))
            Case "F7"
                errNo = 2
                Msgid = 10
            Case "S6"
                errNo = 2
                Msgid = 8
            Case "S7"
                errNo = 3
                Msgid = 8
            Case "S8"
                errNo = 2
                Msgid = 9
            ' These codes end a measurement: the flag is cleared and NextEntry(False) readies the
            ' next entry without clearing the entered values.
            Case "S1", "S3", "F2"
                '//<<計測データの再読込み>>
                errNo = 6
                ' dspStaMsg ignores -1, so the progress label keeps its last text.
                Msgid = -1
                RetCd = 1
                ControlTable.flDatAna = False
                Debug.Print("Data Ana Flag 3 = " + CStr(ControlTable.flDatAna))
                NextEntry(False)
                Select Case ControlTable.tScale
                    Case 2
                        ' Sheet counts 1 or 2 switch on print mode and send cmdPTreq; the Print
                        ' button is enabled in every tScale 2 case.
                        ControlTable.cntPrt = PrintSheetCnt.SelectedIndex
                        If (ControlTable.cntPrt = 1) Or (ControlTable.cntPrt = 2) Then
                            ControlTable.printMode = True
                            SendCmd(cmdPTreq, sndDIRECT) '//<<P1リセット>>
                        End If
                        Print.Enabled = True
                End Select

            Case "E0", "E1", _
                 "E2", "E3", _
                 "E4", "E5", _
                 "E6", "E7", _
                 "E8", "E9", _
                 "EA"
                Debug.Print("Error Code Received : " + cmd)
                errStaDsp(cmd)
                If (ControlTable.tScale = 5) Or (ControlTable.tScale = 6) Then
                    System.Threading.Thread.Sleep(SLEEPTIME)
                End If
                ' Returning here skips dspStaMsg and notStatus, so the error text from errStaDsp
                ' stays as the visible status.
                EndProc(False)
                ControlTable.flDatAna = False
                Return 0
            ' After showing the message, control reaches the common tail with errNo and Msgid
            ' still 0.
            Case "EB"
                Thread.Sleep(SLEEPTIME)
                Debug.Print("Error Code Received : " + cmd)
                errStaDsp(cmd)
                recieveText = ""
                Exit Select
            Case Else
                If recieveText.Length = 0 Then
                    Return 0
                End If
                cmd = cmd.Substring(0, 1)
                Debug.Print("Case Else : " + recieveText)
                If (recieveText = "F2" & vbCr) Then
                    Debug.Print("F2きたよ！ : " + recieveText)
                End If
                ' Lines starting with "@" or "!" set datRecMode only when the last sent command
                ' was cmdDWreq.
                If (cmd = "@") Or (cmd = "!") Then
                    errNo = 6
                    Msgid = 8
                    ControlTable.datRecMode = False
                    If ControlTable.sndCmd = cmdDWreq Then 'データ待ちモードON
                        ControlTable.datRecMode = True
                        Debug.Print("データ待ちモードON")
                    End If
                Else
                    Debug.Print("Error : " + recieveText)
                    ' The status display is left unchanged for lines that match no case.
                    Return -1
                End If
        End Select
        ' This is reached only by cases that did not return early.
        dspStaMsg(Msgid)
        notStatus(errNo)
        Return RetCd
    End Function
#End Region

#Region "設定データ消去"

    ''' <summary>
    ''' Resets every entry control to its default.
    ''' </summary>
    Private Sub EntInit()
        Length.Value = LENGTH_VALUE
        selSex.SelectedIndex = -1
        ' Index -1 clears the sex choice first; maternity mode then forces index 1 and locks the
        ' selector.
        If ControlTable.Mode = 2 Then
            selSex.SelectedIndex = 1
            selSex.Enabled = False
        Else
            selSex.Enabled = True
        End If
        Age.Value = AGE_VALUE
        Body_type.SelectedIndex = -1
        Birthday.Value = DateTime.Now
        Bf_Mater.Value = BF_MATER_VALUE
        Emb_Weit.Value = EMB_WEIT_VALUE
        West.Value = WEST_VALUE
        PrintSheetCnt.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Re-enables Start and disables Stop, hides the error text and resets staSca to -1 and
    ''' erDspCnt to 0. Inputs are fully cleared only when psw is True.
    ''' </summary>
    Private Sub NextEntry(ByVal psw As Boolean)
        'デフォルトの身長・ウェストを設定する
        '身長・ウェスト項目にフォーカスを移す
        MenuStrip1.Enabled = True
        Mes_Stop.Enabled = False
        Mes_Start.Enabled = True
        tsErrorMsg.Visible = False
        ControlTable.datRecMode = False
        ControlTable.staSca = -1
        ControlTable.erDspCnt = 0
        If psw Then EntInit()
        ' tScale 3 resets height and waist, while 5 and 7 reset height only.
        If ControlTable.tScale = 3 Then
            Length.Value = LENGTH_VALUE
            West.Value = WEST_VALUE
        End If
        If ControlTable.tScale = 5 Then
            Length.Value = LENGTH_VALUE
        End If
        If ControlTable.tScale = 7 Then
            Length.Value = LENGTH_VALUE
        End If
        ' Mode 3 moves the focus to the sex selector; every other mode focuses the height box.
        If ControlTable.Mode = 3 Then
            selSex.Focus()
        Else
            Length.Focus()
        End If
    End Sub

#End Region

#Region "体重計側のエラー表示"

    ''' <summary>
    ''' Esta1 has twelve entries and Esta2 ten, so "EB" reaches only Esta1.
    ''' </summary>
    Private Sub errStaDsp(ByVal emsg As String)

        Dim Esta1 As String() = New String() { _
          "内部通信異常", _
          "体重計のオーバーロード", _
          "インピーダンス測定エラー", _
          "体重計ゼロ点の異常", _
          "設定項目が未入力のまま、測定開始コマンドが送られた", _
          "体重計ゼロ点の未調整", _
          "設定データのパラメータが異常", _
          "脂肪率エラー", _
          "", _
          "", _
          "設定コマンドに指定されたパラメータフォーマットの異常", _
          "エラー復帰待ち"}

        Dim Esta2 As String() = New String() { _
          "内部通信異常", _
          "体重計のオーバーロード", _
          "インピーダンス測定エラー", _
          "体重計ゼロ点の異常", _
          "設定項目が未入力のまま、測定開始コマンドが送られた", _
          "プリンタエラー", _
          "設定データのパラメータが異常", _
          "脂肪率エラー", _
          "インピーダンス測定時間エラー", _
          "体重計のマイナスオーバーロード"}

        ' The hex digit after "E" picks the message. For example "E7" gives 7 and "EA" gives 10.
        ' Esta2 is used only when tScale is 4, for the codes it holds; EA and EB take Esta1's text.
        Dim xe As Integer = Convert.ToInt32(emsg.Substring(1), 16)
        tsErrorMsg.Visible = True
        If ControlTable.tScale = 4 And xe < Esta2.Length Then
            tsErrorMsg.Text = Esta2(xe)
        Else
            tsErrorMsg.Text = Esta1(xe)
        End If
        ' NextEntry clears this counter back to 0.
        ControlTable.erDspCnt = 150
    End Sub
#End Region

#Region "ステータス表示"

    ''' <summary>
    ''' Any index outside the table, including -1, leaves both the label and staSca unchanged.
    ''' </summary>
    Private Sub dspStaMsg(ByVal idx As Short)
        Dim stMsg As String() = New String() { _
          "ゼロ点取得中", _
          "ゼロ点取得完了", _
          "体重測定中", _
          "体重確定", _
          "インピーダンス(50kHz)測定中", _
          "インピーダンス(50kHz)確定", _
          "インピーダンス(6.25kHz)測定中", _
          "インピーダンス(6.25kHz)確定", _
          " ", _
          "結果計算、出力中", _
          "身長測定中"}
        If idx < 0 Or idx >= stMsg.Length Then
            Return
        End If
        ControlTable.staSca = idx
        tsLabel1.Text = stMsg(idx)
        Debug.Print("ST:" + stMsg(idx))
    End Sub

#End Region

#Region "ステータス"

    ''' <summary>
    ''' There is no range check on no, so it must be 0 to 9. Indices 5, 7, 8 and 9 are shown in
    ''' green and the rest in red; for example, errNo 6 shows stMsg7 in red and errNo 7 shows stMsg8
    ''' in green.
    ''' </summary>
    Private Sub notStatus(ByVal no As Short)
        Dim stMsg As String() = New String() {My.Resources.stMsg1, My.Resources.stMsg2, My.Resources.stMsg3, _
                                              My.Resources.stMsg4, My.Resources.stMsg5, My.Resources.stMsg6, _
                                              My.Resources.stMsg7, My.Resources.stMsg8, My.Resources.stMsg9, _
                                              My.Resources.stMsgA}
        Dim cr As Color() = New Color() {Color.Red, Color.Red, Color.Red, Color.Red, Color.Red, _
                                         Color.Green, Color.Red, Color.Green, Color.Green, Color.Green}
        Com_Status.Text = stMsg(no)
        Com_Status.ForeColor = cr(no)
        Debug.Print("Status:" + stMsg(no))
    End Sub

#End Region

#Region "選択行の削除"

    ''' <summary>
    ''' Every grid row is removed whatever range is passed, and only the record list is trimmed to
    ''' the range.
    ''' </summary>
    Private Sub selDatClear(ByVal start_idx As Short, ByVal stop_idx As Short)

        Debug.Print("Start = " + CStr(start_idx) + " : Stop = " + CStr(stop_idx))
        Dim i As Integer
        ' Rows are removed from the last one down, so removing a row never shifts the index of a
        ' row that is still to be removed.
        For i = DtListView.RowCount - 1 To 0 Step -1
            DtListView.Rows.RemoveAt(i)
        Next
        ' RemoveRange takes a start index and a count, so stop_idx is a count: for example, (2, 3)
        ' removes records 2, 3 and 4.
        csvRecords.RemoveRange(start_idx, stop_idx)
        ControlTable.fModify = True
    End Sub

#End Region

End Class
