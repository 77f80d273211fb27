' Form1's startup, file menu, backup folder choice, scale and measurement-mode menus, and edit and
' view menus. State is shared through ControlTable, and csvRecords holds one record per DtListView
' row at the same index, so every delete, clear or load changes both together.
' ControlTable.fModify marks unsaved edits. Each action that would discard them first calls
' DataSaveProc and stops if it returns True. Form1_Load restores the scale, mode and display
' choices from My.Settings, then reopens the port and starts Timer1 after all flags are reset.
Imports System.Text

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loaded records. The first field of record 0 is checked by compSName when a file is opened.
    ''' Row i of DtListView shows record i, so removals use the same index in both.
    ''' </summary>
    Dim csvRecords As New ArrayList

    Dim rData As String = ""
    Dim bkrData As String = ""
    ''' <summary>
    ''' Lists of two-character codes, one per model named in the array name, and each one ends with
    ''' "CS". Codes differ only by letter case (for example "FW" and "fW"), so any lookup against
    ''' them must compare case-sensitively.
    ''' </summary>
    Dim Commands320() As String = {"MO", "SN", "ID", "DA", "TI", "Bt", "GE", "AG",
                              "Hm", "Pt", "Wk", "FW", "fW", "MW", "mW", "sW",
                              "bW", "wW", "MI", "Sw", "OV", "IF", "LP", "rB",
                              "rJ", "rA", "RO", "UF", "VF", "RF", "XF", "CS"}
    Dim Commands190() As String = {"MO", "ID", "St", "DA", "TI", "Bt", "GE", "AG",
                              "Hm", "Pt", "Wk", "FW", "fW", "MW", "mW", "sW",
                              "bW", "wW", "wI", "wO", "MI", "Sw", "OV", "IF",
                              "LP", "rB", "rJ", "RO", "nD", "nB", "nG", "nI",
                              "nC", "FR", "fR", "MR", "mR", "SR", "sR", "FL",
                              "fL", "ML", "mL", "SL", "sL", "Fr", "fr", "Mr",
                              "mr", "Sr", "sr", "Fl", "fl", "Ml", "ml", "Sl",
                              "sl", "FT", "fT", "MT", "mT", "ST", "sT", "GH",
                              "HH", "RH", "XH", "JH", "KH", "LH", "QH", "GR",
                              "HR", "RR", "XR", "JR", "KR", "LR", "QR", "GL",
                              "HL", "RL", "XL", "JL", "KL", "LL", "QL", "Gr",
                              "Hr", "Rr", "Xr", "Jr", "Kr", "Lr", "Qr", "Gl",
                              "Hl", "Rl", "Xl", "Jl", "Kl", "Ll", "Ql", "GF",
                              "HF", "RF", "XF", "JF", "KF", "LF", "QF", "CS"}
    Dim Commands250() As String = {"MO", "ID", "DA", "TI", "Bt", "GE", "AG", "Hm",
                              "hE", "Pt", "Wk", "FW", "fW", "MW", "mW", "sW",
                              "bW", "wW", "ww", "MI", "Sw", "OV", "IF", "LP",
                              "rB", "rJ", "rA", "RO", "UF", "VF", "RF", "XF",
                              "CS"}
    Dim Commands980() As String = {"MO", "ID", "St", "DT", "TI", "Bt", "GE", "AG",
                              "Hm", "Pt", "Wk", "FW", "fW", "MW", "mW", "sW",
                              "bW", "wW", "ww", "MI", "Sw", "OV", "Sf", "SM",
                              "IF", "LP", "rB", "rJ", "BA", "BF", "Ap", "gF",
                              "gW", "gf", "gt", "FR", "fR", "MR", "mR", "SR",
                              "sR", "FL", "fL", "ML", "mL", "SL", "sL", "Fr",
                              "fr", "Mr", "mr", "Sr", "sr", "Fl", "fl", "Ml",
                              "ml", "Sl", "sl", "FT", "fT", "MT", "mT", "ST",
                              "sT", "aH", "cH", "GH", "HH", "RH", "XH", "JH",
                              "KH", "LH", "QH", "iH", "jH", "aR", "cR", "GR",
                              "HR", "RR", "XR", "JR", "KR", "LR", "QR", "iR",
                              "jR", "aL", "cL", "GL", "HL", "RL", "XL", "JL",
                              "KL", "LL", "QL", "iL", "jL", "ar", "cr", "Gr",
                              "Hr", "Rr", "Xr", "Jr", "Kr", "Lr", "Qr", "ir",
                              "jr", "al", "cl", "Gl", "Hl", "Rl", "Xl", "Jl",
                              "Kl", "Ll", "Ql", "il", "jl", "aF", "cF", "GF",
                              "HF", "RF", "XF", "JF", "KF", "LF", "QF",
                              "iF", "jF", "pH", "pR", "pL", "pr", "pl",
                              "pF", "CS"}
    Dim Commands217() As String = {"MO", "ID", "DA", "TI", "Bt", "GE", "AG", "Hm",
                              "Pt", "Wk", "FW", "fW", "MW", "mW", "sW", "bW",
                              "wW", "MI", "Sw", "OV", "IF", "LP", "rB", "rJ",
                              "RO", "UF", "VF", "RF", "XF", "CS"}
    Dim Commands430() As String = {"MO", "ID", "DA", "TI", "Bt", "GE", "AG", "Hm",
                              "Pt", "Wk", "FW", "fW", "MW", "mW", "sW", "bW",
                              "wW", "ww", "MI", "Sw", "OV", "IF", "LP", "rB",
                              "rJ", "RO", "gF", "gW", "gf", "gt", "UF", "VF",
                              "RF", "XF", "CS"}
    Dim Commands270() As String = {"MO", "ID", "DA", "TI", "Bt", "GE", "AG", "Hm",
                              "Pt", "Wk", "FW", "fW", "MW", "mW", "sW", "bW",
                              "wW", "ww", "MI", "Sw", "OV", "IF", "LP", "rB",
                              "rJ", "RO", "UF", "VF", "RF", "XF", "CS"}

    ''' <summary>
    ''' Display names indexed by ControlTable.tScale, in the same 0 to 7 order as the
    ''' procSelectScale calls in the menu region.
    ''' </summary>
    Dim tSclName() As String = {My.Resources.sName0, My.Resources.sName1, My.Resources.sName2, My.Resources.sName3, My.Resources.sName4, My.Resources.sName5, My.Resources.sName6, My.Resources.sName7}
    Dim tMesmd() As String = {My.Resources.sMdName0, My.Resources.sMdName1, My.Resources.sMdName2, My.Resources.sMdName3}
    ''' <summary>
    ''' Header resources indexed by tScale. Indexes 0 and 1 share the same header resource.
    ''' </summary>
    Dim fHeader() As String = {My.Resources.MC190_FHead, My.Resources.MC190_FHead, My.Resources.DC320_FHead, My.Resources.DC250_FHead, My.Resources.MC980_FHead, My.Resources.DC217_FHead, My.Resources.DC430_FHead, My.Resources.DC270_FHead}
    ''' <summary>
    ''' Shift_JIS encoding for text exchanged over the serial port.
    ''' </summary>
    Dim SerialEncoding As Encoding = Encoding.GetEncoding("Shift_JIS")

    ''' <summary>
    ''' Week and day shown in the GB_DT_B title when Mode is 2. Both start at 0, so the title shows
    ''' zeros until they are set.
    ''' </summary>
    Dim WeekNumber As Short = 0
    Dim mDay As Short = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Fields of ControlTable that are not stored in My.Settings are reset before any UI call, so
    ''' redisplay code called later never sees stale flags from a previous run.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ControlTable.Con_St = False
        '       ----------- Restore from previos status ---------
        ControlTable.PortName = My.Settings.Port
        ControlTable.Mode = My.Settings.Mode
        ControlTable.DspMd = My.Settings.DspMd
        ControlTable.FilNam = ""
        ControlTable.TflNam = ""
        ControlTable.TflOut = False
        ControlTable.fDR = False
        ControlTable.sndCmd = ""
        ControlTable.chkDat = ""
        ControlTable.datRecMode = False
        ControlTable.printMode = False
        ControlTable.fModify = False
        ControlTable.tScale = My.Settings.tScale
        ControlTable.DflNam = ""
        ControlTable.autoMode = 0
        ' -1 is a starting value that differs from every valid scale index 0 to 7.
        ControlTable.staSca = -1
        ControlTable.flForSnd = False
        ControlTable.erDspCnt = 0
        ControlTable.flDatAna = False
        ControlTable.cntDsp = 0
        ControlTable.cntForeSnd = 0
        ' The three send queues must exist before OpenPort and Timer1 start, because those later
        ' steps may queue commands.
        SendQueue0 = New Queue
        SendQueue1 = New Queue
        SendQueue2 = New Queue
        ID_No.Text = My.Settings.ID_number

        ' The ID restored from settings is normalised by retrimID before anything else reads
        ' ID_No.
        retrimID()
        Print.Enabled = False
        DataClear.Enabled = False
        Erase_Data.Enabled = False
        setConnectedScale(ControlTable.tScale)
        redispScaleName(ControlTable.tScale)
        SetMenuItem()
        DspMenuItem(ControlTable.DspMd)
        clearData()
        updateLstView()
        ' DspMd True selects the list layout (Pnl_List, edit menu on), and False selects the
        ' single-record layout. The View menu handlers set the same pairs of states.
        If ControlTable.DspMd Then
            Erase_Data.Enabled = True
            Pnl_List.Visible = True
            Pan_IDS.Visible = False
            集団一覧ToolStripMenuItem1.Checked = True
            編集EToolStripMenuItem1.Enabled = True
        Else
            DataClear.Enabled = True
            Pnl_List.Visible = False
            Pan_IDS.Visible = True
            個人詳細ToolStripMenuItem1.Checked = True
            編集EToolStripMenuItem1.Enabled = False
            ' Only Mode 2 shows the extra panel Pnl_Mat and the week/day title.
            If ControlTable.Mode = 2 Then
                Pnl_Mat.Visible = True
                GB_DT_B.Text = "測定結果詳細 (" & CStr(WeekNumber) & "週 " & CStr(mDay) & "日)"
            Else
                GB_DT_B.Text = "測定結果詳細"
                Pnl_Mat.Visible = False
            End If
        End If
        '        Initial setting
        Debug.Print(vbCrLf & "Start debug  ------ " & CStr(Date.Now) & " ---------------")
        ' Closing first releases any port left open before OpenPort reopens it using the restored
        ' PortName.
        ClosePort()
        OpenPort()
        AddAccel()
        setStartMode(ControlTable.Mode)
        Mes_Stop.Enabled = False
        Mes_Start.Enabled = True

        ' The backup file name depends on the scale, so it is chosen only after setConnectedScale
        ' has run.
        ControlTable.TflNam = chkBupFile(ControlTable.tScale)

        Counter.Text = "0/0"
        Bt_Dwn.Enabled = False
        Bt_Up.Enabled = False
        ' The timer starts last, so its ticks only ever see fully initialised controls and queues.
        Timer1.Start()
        KeyPreview = True
        ' With KeyPreview on, the form gets KeyUp before the focused control, so Enter moves focus
        ' for every input.
        AddHandler KeyUp, AddressOf Form1_KeyUp
    End Sub

    Private Sub Form1_KeyUp(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            ' Enter moves to the next control in tab order, and Shift+Enter moves to the previous
            ' one.
            ProcessTabKey(Not e.Shift)
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Each NumericUpDownAcceleration(seconds, step) raises the step after the arrow is held that
    ''' long. For example, Cloth_Wei steps by 0.5 after 2 s and by 1 after 4 s.
    ''' </summary>
    Private Sub AddAccel()
        Cloth_Wei.Accelerations.Add(New System.Windows.Forms.NumericUpDownAcceleration(2, 0.5D))
        Cloth_Wei.Accelerations.Add(New System.Windows.Forms.NumericUpDownAcceleration(4, 1))

        Length.Accelerations.Add(New System.Windows.Forms.NumericUpDownAcceleration(2, 1))
        Length.Accelerations.Add(New System.Windows.Forms.NumericUpDownAcceleration(3, 5))
        Length.Accelerations.Add(New System.Windows.Forms.NumericUpDownAcceleration(4, 50))

        Age.Accelerations.Add(New System.Windows.Forms.NumericUpDownAcceleration(2, 5))
        Age.Accelerations.Add(New System.Windows.Forms.NumericUpDownAcceleration(5, 10))

        ' Adding a control to another Controls collection moves it out of its previous parent, so
        ' these inputs then show inside the given panels.
        Panel_i.Controls.Add(Cloth_Wei)
        Panel_i.Controls.Add(Length)
        Panel_i.Controls.Add(Age)

        Bf_Mater.Accelerations.Add(New System.Windows.Forms.NumericUpDownAcceleration(2, 1))
        Bf_Mater.Accelerations.Add(New System.Windows.Forms.NumericUpDownAcceleration(3, 5))
        Bf_Mater.Accelerations.Add(New System.Windows.Forms.NumericUpDownAcceleration(4, 50))

        Emb_Weit.Accelerations.Add(New System.Windows.Forms.NumericUpDownAcceleration(2, 10))
        Emb_Weit.Accelerations.Add(New System.Windows.Forms.NumericUpDownAcceleration(4, 100))
        Emb_Weit.Accelerations.Add(New System.Windows.Forms.NumericUpDownAcceleration(5, 500))
        Pnl_mater.Controls.Add(Bf_Mater)
        Pnl_mater.Controls.Add(Emb_Weit)

        West.Accelerations.Add(New System.Windows.Forms.NumericUpDownAcceleration(2, 1))
        West.Accelerations.Add(New System.Windows.Forms.NumericUpDownAcceleration(3, 5))
        West.Accelerations.Add(New System.Windows.Forms.NumericUpDownAcceleration(4, 50))
        WestEnt.Controls.Add(West)

        GoalFat.Accelerations.Add(New System.Windows.Forms.NumericUpDownAcceleration(2, 5))
        GoalFat.Accelerations.Add(New System.Windows.Forms.NumericUpDownAcceleration(4, 10))
        Pnl_980.Controls.Add(GoalFat)
    End Sub

    ''' <summary>
    ''' Asks whether to save before discarding data. True means the caller must abort: Cancel, a
    ''' cancelled save dialog, or a failed save. False means No (discard) or a successful save. This
    ''' method never clears fModify; the callers do that.
    ''' </summary>
    Private Function DataSaveProc() As Boolean
        Select Case MessageBox.Show(My.Resources.CnTxt2, My.Resources.CapT2, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
            Case DialogResult.Cancel
                Return True
            Case DialogResult.Yes
                SaveFileDialog1.FileName = ControlTable.FilNam
                If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                    ControlTable.FilNam = SaveFileDialog1.FileName
                    Try
                        saveGetData(ControlTable.FilNam, csvRecords)
                    Catch ex As Exception
                        MessageBox.Show(ControlTable.FilNam & My.Resources.cnTxt4, My.Resources.CapT4, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Return True
                    End Try
                Else
                    Return True
                End If
        End Select
        ' Reached on No, or after saveGetData succeeds.
        Return False
    End Function
    ''' <summary>
    ''' Only picks the file name and does not write anything. It returns True only when the dialog
    ''' is confirmed, and the caller then calls saveGetData.
    ''' </summary>
    Private Function FileSaveProc() As Boolean
        Dim result As String

        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            ControlTable.FilNam = SaveFileDialog1.FileName
            result = SaveFileDialog1.FileName
            ' Keeps the text after the last backslash. "C:\data\a.csv" gives "a.csv". With no
            ' backslash, LastIndexOf returns -1, so +1 gives 0 and the whole name is kept.
            ControlTable.DflNam = result.Substring(result.LastIndexOf("\") + 1)
            redispScaleName(ControlTable.tScale)
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Cancelling the close keeps the port and timer running when the user backs out of saving.
    ''' </summary>
    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If ControlTable.fModify Then
            If DataSaveProc() Then
                e.Cancel = True
                Return
            End If
        End If
        Timer1.Stop()
        ClosePort()
    End Sub

    ''' <summary>
    ''' Clearing fModify here means the FormClosing raised by Me.Close does not prompt a second
    ''' time. Timer1 and the port are then stopped again in FormClosing.
    ''' </summary>
    Private Sub 閉じるXToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 閉じるXToolStripMenuItem.Click
        If ControlTable.fModify Then
            If DataSaveProc() Then
                Return
            Else : ControlTable.fModify = False
            End If
        End If
        Timer1.Stop()
        ClosePort()
        Me.Close()
    End Sub

    Private Sub 開くOToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles 開くOToolStripMenuItem1.Click
        If ControlTable.fModify Then
            If DataSaveProc() Then
                Return
            Else : ControlTable.fModify = False
            End If
        End If

        ' csvRecords and the grid are emptied only after a file is chosen. Cancelling the dialog
        ' keeps the current data.
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            Dim sFileName As String
            ControlTable.FilNam = OpenFileDialog1.FileName
            sFileName = System.IO.Path.GetFileName(ControlTable.FilNam)
            ControlTable.DflNam = sFileName
            csvRecords.Clear()
            DtListView.Rows.Clear()
            ' The emptied list is left as 新規 leaves it; ReDspCtl sets these again when the file loads.
            ControlTable.cntDsp = 0
            Counter.Text = "0/0"
            Bt_Dwn.Enabled = False
            Bt_Up.Enabled = False
            Try
                ' An empty file has no csvRecords(0), and a line csvRead can't parse throws; both
                ' are caught below and reported as a file with no readable data.
                csvRead(ControlTable.FilNam, csvRecords, 1)
                ' The file is refused when its first field does not match the connected scale.
                ' Every failure path clears csvRecords, FilNam and DflNam, so no half-loaded file
                ' stays current.
                If Not compSName(csvRecords(0)(0), ControlTable.tScale) Then  '   File Check
                    Dim sMsg = "ファイル「" & ControlTable.DflNam & "」は接続機種設定されている、" & tSclName(ControlTable.tScale) & "で作成されたファイルではないので読み込めません。"
                    MessageBox.Show(sMsg, "File Open Error!!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    csvRecords.Clear()
                    ControlTable.FilNam = ""
                    ControlTable.DflNam = ""
                    Return
                End If

            Catch ex As Exception
                MessageBox.Show("このファイルには読み込み可能なデータがありません。", "File Open Error!!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                csvRecords.Clear()
                ControlTable.FilNam = ""
                ControlTable.DflNam = ""
                Return
            End Try
            Try
                ' A file that reads as CSV but fails setDataList or ReDspCtl is rejected, and the
                ' grid is emptied along with the records.
                setDataList(csvRecords, 0)
                ControlTable.cntDsp = 0
                ReDspCtl(0, DtListView.RowCount)
            Catch ex As Exception
                MessageBox.Show("編集、加工されたデータは本ソフトでは読み込めません。", "File Open Error!!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                csvRecords.Clear()
                DtListView.Rows.Clear()
                ControlTable.FilNam = ""
                ControlTable.DflNam = ""
                Return
            End Try
            ' Updates the displayed scale name after FilNam and DflNam change.
            redispScaleName(ControlTable.tScale)
            Print.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Saves to the current FilNam. With no name yet it asks for one first. fModify is cleared only
    ''' after saveGetData succeeds, so a failed write still counts as unsaved.
    ''' </summary>
    Private Sub 上書き保存SToolStripMenuItem1_Click_1(sender As Object, e As EventArgs) Handles 上書き保存SToolStripMenuItem1.Click
        If ControlTable.FilNam = "" Then
            If Not FileSaveProc() Then Return
        End If

        Try
            saveGetData(ControlTable.FilNam, csvRecords)
        Catch
            MessageBox.Show(ControlTable.FilNam & My.Resources.cnTxt4, My.Resources.CapT4, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End Try
        ControlTable.fModify = False
    End Sub

    ''' <summary>
    ''' Always asks for a name, starting from the current one. A failed write keeps fModify set, and
    ''' FilNam already holds the new name.
    ''' </summary>
    Private Sub 名前を付けて保存AToolStripMenuItem1_Click_1(sender As Object, e As EventArgs) Handles 名前を付けて保存AToolStripMenuItem1.Click
        SaveFileDialog1.FileName = ControlTable.FilNam
        If Not FileSaveProc() Then Return
        Try
            saveGetData(ControlTable.FilNam, csvRecords)
        Catch ex As Exception
            MessageBox.Show(ControlTable.FilNam & My.Resources.cnTxt4, My.Resources.CapT4, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End Try
        ControlTable.fModify = False
    End Sub
    '    ---- Create New File (Data clear) ------
    Private Sub 新規NToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 新規NToolStripMenuItem.Click
        ' After the unsaved-data check, resets the ID counter, file name, records, grid and entry
        ' fields to a blank session.
        If ControlTable.fModify Then
            If DataSaveProc() Then
                Return
            Else : ControlTable.fModify = False
            End If
        End If

        ' The stored counter restarts at "1", and the box shows the same value padded to ten
        ' digits.
        My.Settings.ID_number = "1"
        ID_No.Text = "0000000001"
        ControlTable.FilNam = ""
        ControlTable.DflNam = ""
        ControlTable.fModify = False
        retrimID()
        csvRecords.Clear()
        DtListView.Rows.Clear()
        redispScaleName(ControlTable.tScale)
        clearData()
        ' Then Cloth_Wei is cleared and focus goes to ID_No for the first entry.
        NextEntry(True)

        Cloth_Wei.Value = 0.0D
        ID_No.Focus()
        Print.Enabled = False
        ' -1 clears the selection in PrintSheetCnt.
        PrintSheetCnt.SelectedIndex = -1
        ControlTable.cntDsp = 0
        Counter.Text = "0/0"
        Bt_Dwn.Enabled = False
        Bt_Up.Enabled = False
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' No Handles clause here, so this runs only where it is wired up elsewhere. After an access
    ''' error it calls itself, which shows the folder dialog again until a usable folder is picked.
    ''' </summary>
    Private Sub Make_Folder_Click(sender As Object, e As EventArgs)
        Try
            Make_Folder_ClicMain(sender, e)
        Catch ex As UnauthorizedAccessException
            MessageBox.Show("アクセス権の無いフォルダです、保存フォルダを再設定して下さい。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Make_Folder_Click(sender, e)  '  Second time
        End Try
    End Sub

    ''' <summary>
    ''' Chooses the folder for automatic backups and a new backup file name. The folder goes to
    ''' My.Settings.BupDir only after it has been listed successfully.
    ''' </summary>
    Private Sub Make_Folder_ClicMain(sender As Object, e As EventArgs)
        Dim dTime As Date
        Dim sclName As String
        Dim bkFlName As String

        dTime = Date.Now
        sclName = tSclName(ControlTable.tScale)
        ' Scales 0 and 4 use separate name resources in the file name instead of their tSclName
        ' entries.
        If ControlTable.tScale = 0 Then
            sclName = My.Resources.sName_0
        End If
        If ControlTable.tScale = 4 Then
            sclName = My.Resources.sName_4
        End If
        ' The name is a 14-digit local timestamp (year, month, day, hour, minute, second), then
        ' the scale name, then ".csv".
        bkFlName = dTime.ToString("yyyyMMddHHmmss") & sclName & ".csv"
        Dim backupPath As String = My.Settings.BupDir
        ' The default folder under Documents is created only when no folder was saved before. A
        ' saved BupDir is offered as it is.
        If backupPath = "" Then
            backupPath = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & My.Resources.BackUpFolder
            If Not My.Computer.FileSystem.DirectoryExists(backupPath) Then

                My.Computer.FileSystem.CreateDirectory(backupPath)
            End If
        End If
        FB_Dia.SelectedPath = backupPath
        FB_Dia.Description = "自動バックアップファイルを保存するフォルダを選んでください。" & vbCrLf &
            "既定のフォルダは " & backupPath & " です。"

        If FB_Dia.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' SelectedPath has no trailing separator. One is added so that backupPath & bkFlName
            ' forms a path inside the folder.
            backupPath = FB_Dia.SelectedPath & "\"
            Debug.Print(backupPath & " : Setting Back Up Folder ! ")
        Else
            ' On cancel the offered folder is kept, and it is created if it no longer exists.
            If Not My.Computer.FileSystem.DirectoryExists(backupPath) Then

                My.Computer.FileSystem.CreateDirectory(backupPath)
            End If
        End If
        Dim oDInf As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(backupPath)
        ' Listing the folder raises UnauthorizedAccessException for a folder the process cannot
        ' open, before BupDir is stored, so that folder is never saved to the settings.
        oDInf.GetFileSystemInfos()
        My.Settings.BupDir = backupPath

        bkFlName = backupPath & bkFlName
        Debug.Print("Backup File : " & bkFlName)
        ' Two backups made within the same second would get the same timestamp name. The second
        ' one is given a different name here.
        If My.Computer.FileSystem.FileExists(bkFlName) Then
            ' GetTempFileName creates an empty file in the temp folder, which is deleted. Only its
            ' name is reused here, and that name is not checked again against the backup folder.
            Dim tmpFile As String = My.Computer.FileSystem.GetTempFileName
            My.Computer.FileSystem.DeleteFile(tmpFile)
            ' This replacement name keeps the ".tmp" extension of the temp file name, not ".csv".
            bkFlName = backupPath & System.IO.Path.GetFileName(tmpFile)
            Debug.Print("File exists <- " & bkFlName)
        End If

        ' A new backup file starts with its header, as after procSelectScale.
        ControlTable.TflOut = False
        ControlTable.TflNam = bkFlName
    End Sub

#Region "Set up Menu Bar"
    ''' <summary>
    ''' Each handler passes the scale index used by tSclName and fHeader: 0 MC180190, 1 MC190, 2
    ''' DC320, 3 DC250, 4 MC780980, 5 DC217, 6 DC430, 7 DC270.
    ''' </summary>
    Private Sub MC180190ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MC180190ToolStripMenuItem.Click
        procSelectScale(0)
    End Sub

    Private Sub MC190ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MC190ToolStripMenuItem.Click
        procSelectScale(1)
    End Sub

    Private Sub DC320ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DC320ToolStripMenuItem.Click
        procSelectScale(2)
    End Sub

    Private Sub DC250ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DC250ToolStripMenuItem.Click
        procSelectScale(3)
    End Sub

    Private Sub MC780980ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MC780980ToolStripMenuItem.Click
        procSelectScale(4)
    End Sub

    Private Sub DC217ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DC217ToolStripMenuItem.Click
        procSelectScale(5)
    End Sub

    Private Sub DC430ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DC430ToolStripMenuItem.Click
        procSelectScale(6)
    End Sub

    Private Sub DC270ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DC270ToolStripMenuItem.Click
        procSelectScale(7)
    End Sub
    ''' <summary>
    ''' True while analysis is running, automatic mode is nonzero, or any record is loaded.
    ''' Scale_Name_Click refuses to change the scale in these states.
    ''' </summary>
    Private Function sysActChk() As Boolean
        If ControlTable.flDatAna Then Return True
        ' autoMode is numeric. Any nonzero value converts to True.
        If ControlTable.autoMode Then Return True
        If csvRecords.Count <> 0 Then Return True
        Return False
    End Function

    ''' <summary>
    ''' The scale dialog opens only from a click on Scale_Name while both Ctrl and Shift are held,
    ''' and only when sysActChk reports no activity.
    ''' </summary>
    Private Sub Scale_Name_Click(sender As Object, e As EventArgs) Handles Scale_Name.Click
        ' Select Scale
        Dim fDlag As Dialog2
        Dim result As System.Windows.Forms.DialogResult
        Dim shft, ctrl As Boolean

        If sysActChk() Then Return
        ctrl = My.Computer.Keyboard.CtrlKeyDown
        shft = My.Computer.Keyboard.ShiftKeyDown

        ' The empty Then branch lets execution continue only when both keys are down. Any other
        ' combination returns.
        If ctrl And shft Then
        Else
            Return
        End If
        fDlag = New Dialog2
        result = fDlag.ShowDialog()
        fDlag.Dispose()
        If result = System.Windows.Forms.DialogResult.OK Then
            ' After OK, procSelectScale applies whatever ControlTable.tScale holds when the dialog
            ' returns.
            procSelectScale(ControlTable.tScale)
            Return
        Else
            Return
        End If
    End Sub

    Private Sub Status_Box_Click(sender As Object, e As EventArgs) Handles Status_Box.Click
        checkConnect()
    End Sub

    ''' <summary>
    ''' Modes are 0 (normal), 1, 2 and 3. Each handler stores the choice in My.Settings and applies
    ''' it through setStartMode. Choosing the active mode again only keeps its item checked.
    ''' </summary>
    Private Sub 通常モードToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles 通常モードToolStripMenuItem1.Click
        If ControlTable.Mode = 0 Then
            通常モードToolStripMenuItem1.Checked = True
        Else
            My.Settings.Mode = 0
            ControlTable.Mode = 0
            setStartMode(ControlTable.Mode)
            ' Only the switch to mode 0 re-enables Mes_Start here.
            Mes_Start.Enabled = True
            redispScaleName(ControlTable.tScale)
        End If
    End Sub

    Private Sub PCLengthMode_Click(sender As Object, e As EventArgs) Handles PCLengthMode.Click
        If ControlTable.Mode = 3 Then
            PCLengthMode.Checked = True
        Else
            My.Settings.Mode = 3
            ControlTable.Mode = 3
            setStartMode(ControlTable.Mode)
            redispScaleName(ControlTable.tScale)
            通常モードToolStripMenuItem1.Checked = False
        End If
    End Sub

    Private Sub PCToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PCToolStripMenuItem.Click
        If ControlTable.Mode = 1 Then
            PCToolStripMenuItem.Checked = True
        Else
            My.Settings.Mode = 1
            ControlTable.Mode = 1
            setStartMode(ControlTable.Mode)
            redispScaleName(ControlTable.tScale)
            通常モードToolStripMenuItem1.Checked = False
        End If
    End Sub

    Private Sub PCMaternityMenuItem_Click(sender As Object, e As EventArgs) Handles PCMaternityMenuItem.Click
        If ControlTable.Mode = 2 Then
            PCMaternityMenuItem.Checked = True
        Else
            My.Settings.Mode = 2
            ControlTable.Mode = 2
            setStartMode(ControlTable.Mode)
            redispScaleName(ControlTable.tScale)
            通常モードToolStripMenuItem1.Checked = False
        End If
    End Sub
#End Region

#Region "Edit Menu"
    ''' <summary>
    ''' Deletes the selected grid rows and their records after confirmation. ErrDisp(11) is shown
    ''' when there is no data.
    ''' </summary>
    Private Sub 選択データの削除ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles 選択データの削除ToolStripMenuItem1.Click
        Dim result As DialogResult
        Dim i As Integer

        If csvRecords.Count = 0 Then
            ErrDisp(11)
            Return
        End If
        result = MessageBox.Show(My.Resources.cnTxt3, My.Resources.CapT1, MessageBoxButtons.OKCancel, MessageBoxIcon.Information)
        If result = DialogResult.Cancel Then
            Return
        End If
        For Each row As DataGridViewRow In DtListView.SelectedRows
            Debug.Print("Delete Index = ", row.Index)
            ' row.Index is read before the row goes, and the record is removed at that same index
            ' first, so csvRecords stays aligned with the grid as later indices shift down.
            csvRecords.RemoveAt(row.Index)
            DtListView.Rows.RemoveAt(row.Index)
        Next
        ControlTable.fModify = True
        ' When rows remain, redisplays the record at the current cell. An empty grid has Y = -1
        ' and skips this.
        If DtListView.CurrentCellAddress.Y <> -1 Then
            i = DtListView.CurrentCell.RowIndex
            ControlTable.cntDsp = i
            ReDspCtl(i, DtListView.RowCount)
        End If
    End Sub
    Private Sub 全データの削除ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles 全データの削除ToolStripMenuItem1.Click
        Dim result As DialogResult

        If csvRecords.Count = 0 Then
            ErrDisp(11)
            Return
        End If
        result = MessageBox.Show(My.Resources.cnTxt1, My.Resources.CapT1, MessageBoxButtons.OKCancel, MessageBoxIcon.Information)
        If result = DialogResult.OK Then
            ' selDatClear removes records from 0 for the full count, then the detail fields and
            ' counter are reset to the empty state.
            selDatClear(0, csvRecords.Count)
            clearData()
            ControlTable.cntDsp = 0
            Counter.Text = "0/0"
            Bt_Dwn.Enabled = False
            Bt_Up.Enabled = False
        End If
    End Sub
#End Region

#Region " View Menu "
    ''' <summary>
    ''' Switches to the single-record layout and stores DspMd False. Clicking it again while active
    ''' only keeps its check mark.
    ''' </summary>
    Private Sub 個人詳細ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles 個人詳細ToolStripMenuItem1.Click
        If ControlTable.DspMd = False Then
            個人詳細ToolStripMenuItem1.Checked = True
            Return
        End If
        ControlTable.DspMd = False
        DspMenuItem(False)
        My.Settings.DspMd = False
        Pnl_List.Visible = ControlTable.DspMd
        Pan_IDS.Visible = True
        ' Like Form1_Load, only Mode 2 shows Pnl_Mat and the week/day title.
        If ControlTable.Mode = 2 Then
            Pnl_Mat.Visible = True
            GB_DT_B.Text = "測定結果詳細 (" & CStr(WeekNumber) & "週 " & CStr(mDay) & "日)"
        Else
            Pnl_Mat.Visible = False
            GB_DT_B.Text = "測定結果詳細"
        End If
        集団一覧ToolStripMenuItem1.Checked = False
        編集EToolStripMenuItem1.Enabled = False

        Erase_Data.Enabled = False
        DataClear.Enabled = True

        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Switches to the list layout and stores DspMd True. Pnl_Mat is always hidden here, whatever
    ''' the mode.
    ''' </summary>
    Private Sub 集団一覧ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles 集団一覧ToolStripMenuItem1.Click
        If ControlTable.DspMd Then
            集団一覧ToolStripMenuItem1.Checked = True
            Return
        End If
        ControlTable.DspMd = True
        DspMenuItem(True)
        My.Settings.DspMd = True
        Pnl_List.Visible = ControlTable.DspMd
        Pan_IDS.Visible = False
        個人詳細ToolStripMenuItem1.Checked = False
        編集EToolStripMenuItem1.Enabled = True
        Erase_Data.Enabled = True
        DataClear.Enabled = False
        Pnl_Mat.Visible = False
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Each column toggle stores the item's Checked state as it stands when the handler runs, then
    ''' updateLstView rebuilds the grid columns from the settings.
    ''' </summary>
    Private Sub 測定日時ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles 測定日時ToolStripMenuItem1.Click
        My.Settings.測定日時 = 測定日時ToolStripMenuItem1.Checked
        updateLstView()
    End Sub

    Private Sub 体型ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles 体型ToolStripMenuItem1.Click
        My.Settings.体型 = 体型ToolStripMenuItem1.Checked
        updateLstView()
    End Sub

    Private Sub 性別ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles 性別ToolStripMenuItem1.Click
        My.Settings.性別 = 性別ToolStripMenuItem1.Checked
        updateLstView()
    End Sub

    Private Sub 年令ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles 年令ToolStripMenuItem1.Click
        My.Settings.年令 = 年令ToolStripMenuItem1.Checked
        updateLstView()
    End Sub

    Private Sub 身長ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles 身長ToolStripMenuItem1.Click
        My.Settings.身長 = 身長ToolStripMenuItem1.Checked
        updateLstView()
    End Sub
#End Region
End Class
