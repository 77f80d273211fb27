Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ファイルFToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.新規NToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.開くOToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.上書き保存SToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.名前を付けて保存AToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.閉じるXToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.接続機種ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MC780980ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MC180190ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MC190ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DC320ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DC250ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DC217ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DC430ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DC270ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.測定モードMToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.通常モードToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.PCLengthMode = New System.Windows.Forms.ToolStripMenuItem
        Me.PCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PCMaternityMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.編集EToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.選択データの削除ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.全データの削除ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.表示VToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.個人詳細ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.集団一覧ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.DspMenuSep = New System.Windows.Forms.ToolStripSeparator
        Me.測定日時ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.体型ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.性別ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.年令ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.身長ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.体重ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.体脂肪率ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.脂肪量ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.筋肉量ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.推定骨量ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.体水分量ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.基礎代謝量ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.接続TToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.通信の設定CToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.機種選択ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ヘルプHToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ヴァージョン情報AToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ファイルFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.新規ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.開くOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.上書き保存SToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.名前を付けて保存AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.終了ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.測定モードMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.通常モードToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PC接続体組成モードToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.編集EToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.選択データの削除ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.全データの削除ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.表示VToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.個人詳細ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.集団一覧ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.測定日時ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.体型ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.性別ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.年令ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.身長ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.体重ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.体脂肪率ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.脂肪量ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.筋肉量ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.推定骨量ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.体水分量ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.基礎代謝量ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.接続TToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.通信の設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ヘルプHToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ヴァージョン情報AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.tsLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.tsProgBar = New System.Windows.Forms.ToolStripProgressBar
        Me.tsErrorMsg = New System.Windows.Forms.ToolStripStatusLabel
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.Panel_i = New System.Windows.Forms.Panel
        Me.Body_type = New System.Windows.Forms.ComboBox
        Me.selSex = New System.Windows.Forms.ComboBox
        Me.Pnl_250 = New System.Windows.Forms.Panel
        Me.WestEnt = New System.Windows.Forms.GroupBox
        Me.West = New System.Windows.Forms.NumericUpDown
        Me.WestOff = New System.Windows.Forms.RadioButton
        Me.WestOn = New System.Windows.Forms.RadioButton
        Me.Label49 = New System.Windows.Forms.Label
        Me.Pnl_mater = New System.Windows.Forms.Panel
        Me.Birthday = New System.Windows.Forms.DateTimePicker
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Emb_Weit = New System.Windows.Forms.NumericUpDown
        Me.Bf_Mater = New System.Windows.Forms.NumericUpDown
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Age = New System.Windows.Forms.NumericUpDown
        Me.Length = New System.Windows.Forms.NumericUpDown
        Me.Cloth_Wei = New System.Windows.Forms.NumericUpDown
        Me.ID_No = New System.Windows.Forms.MaskedTextBox
        Me.PrintBox = New System.Windows.Forms.GroupBox
        Me.PrintSheetCnt = New System.Windows.Forms.ComboBox
        Me.Print = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Pnl_980 = New System.Windows.Forms.Panel
        Me.Label71 = New System.Windows.Forms.Label
        Me.GoalFat = New System.Windows.Forms.NumericUpDown
        Me.Label70 = New System.Windows.Forms.Label
        Me.Mes_Start = New System.Windows.Forms.Button
        Me.Mes_Stop = New System.Windows.Forms.Button
        Me.DataClear = New System.Windows.Forms.Button
        Me.Erase_Data = New System.Windows.Forms.Button
        Me.GB_DT_B = New System.Windows.Forms.GroupBox
        Me.Pnl_Mat = New System.Windows.Forms.Panel
        Me.m_WatR = New System.Windows.Forms.TextBox
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.m_BfBMI = New System.Windows.Forms.TextBox
        Me.Label67 = New System.Windows.Forms.Label
        Me.m_BMI = New System.Windows.Forms.TextBox
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.m_Metabo = New System.Windows.Forms.TextBox
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.m_BdWat = New System.Windows.Forms.TextBox
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.m_Mas = New System.Windows.Forms.TextBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.m_Fat = New System.Windows.Forms.TextBox
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.m_AdWet = New System.Windows.Forms.TextBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.m_FatR = New System.Windows.Forms.TextBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.m_Weit = New System.Windows.Forms.TextBox
        Me.m_Length = New System.Windows.Forms.TextBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Tbl_Panel = New System.Windows.Forms.TableLayoutPanel
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.FatRateRightLegLabel = New System.Windows.Forms.Label
        Me.FatRateLeftLegLabel = New System.Windows.Forms.Label
        Me.FatRateRightArmLabel = New System.Windows.Forms.Label
        Me.FatRateLeftArmLabel = New System.Windows.Forms.Label
        Me.FatRateTrunkLabel = New System.Windows.Forms.Label
        Me.FatMassRightLegLabel = New System.Windows.Forms.Label
        Me.FatMassLeftLegLabel = New System.Windows.Forms.Label
        Me.FatMassRightArmLabel = New System.Windows.Forms.Label
        Me.FatMassLeftArmLabel = New System.Windows.Forms.Label
        Me.FatMassTrunkLabel = New System.Windows.Forms.Label
        Me.MuscleRightLegLabel = New System.Windows.Forms.Label
        Me.MuscleLeftLegLabel = New System.Windows.Forms.Label
        Me.MuscleRightArmLabel = New System.Windows.Forms.Label
        Me.MuscleLeftArmLabel = New System.Windows.Forms.Label
        Me.MuscleTrunkLabel = New System.Windows.Forms.Label
        Me.isAthIdx = New System.Windows.Forms.TextBox
        Me.isGoalFat = New System.Windows.Forms.TextBox
        Me.isOrgAge = New System.Windows.Forms.TextBox
        Me.isKyaku = New System.Windows.Forms.TextBox
        Me.isMetabo = New System.Windows.Forms.TextBox
        Me.isInfBone = New System.Windows.Forms.TextBox
        Me.isOverWt = New System.Windows.Forms.TextBox
        Me.isOrgFat = New System.Windows.Forms.TextBox
        Me.isBMI = New System.Windows.Forms.TextBox
        Me.isRegWet = New System.Windows.Forms.TextBox
        Me.isBdWat = New System.Windows.Forms.TextBox
        Me.isMass = New System.Windows.Forms.TextBox
        Me.isFat = New System.Windows.Forms.TextBox
        Me.isBodyFat = New System.Windows.Forms.TextBox
        Me.isWeight = New System.Windows.Forms.TextBox
        Me.isLength = New System.Windows.Forms.TextBox
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.Pan_IDS = New System.Windows.Forms.Panel
        Me.Pnl_List = New System.Windows.Forms.Panel
        Me.DtListView = New System.Windows.Forms.DataGridView
        Me.Col_ID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Col_Date = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Col_Body = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Col_Sex = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Col_Age = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Col_Len = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Col_Wei = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Col_BFat = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Col_Fat = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Col_Math = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Col_IBON = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Col_BWat = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Col_Metabo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Set_Inf = New System.Windows.Forms.GroupBox
        Me.Com_Status = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Scale_Name = New System.Windows.Forms.Label
        Me.Status_Box = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Colon = New System.Windows.Forms.Label
        Me.bgWorker1 = New System.ComponentModel.BackgroundWorker
        Me.Counter = New System.Windows.Forms.Label
        Me.Bt_Dwn = New System.Windows.Forms.Button
        Me.Bt_Up = New System.Windows.Forms.Button
        Me.FB_Dia = New System.Windows.Forms.FolderBrowserDialog
        ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel_i.SuspendLayout()
        Me.Pnl_250.SuspendLayout()
        Me.WestEnt.SuspendLayout()
        CType(Me.West, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pnl_mater.SuspendLayout()
        CType(Me.Emb_Weit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bf_Mater, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Age, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Length, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cloth_Wei, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PrintBox.SuspendLayout()
        Me.Pnl_980.SuspendLayout()
        CType(Me.GoalFat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GB_DT_B.SuspendLayout()
        Me.Pnl_Mat.SuspendLayout()
        Me.Tbl_Panel.SuspendLayout()
        Me.Pan_IDS.SuspendLayout()
        Me.Pnl_List.SuspendLayout()
        CType(Me.DtListView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Set_Inf.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Make_Folder
        '
        ToolStripMenuItem10.Image = Global.QuaveLor.My.Resources.Resources.gnome_fs_directory
        ToolStripMenuItem10.Name = "Make_Folder"
        ToolStripMenuItem10.Size = New System.Drawing.Size(320, 26)
        ToolStripMenuItem10.Text = "バックアップフォルダの設定 ..."
        AddHandler ToolStripMenuItem10.Click, AddressOf Me.Make_Folder_Click
        '
        'MenuStrip1
        '
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ファイルFToolStripMenuItem1, Me.接続機種ToolStripMenuItem, Me.測定モードMToolStripMenuItem1, Me.編集EToolStripMenuItem1, Me.表示VToolStripMenuItem1, Me.接続TToolStripMenuItem1, Me.ヘルプHToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(8, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(1000, 31)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ファイルFToolStripMenuItem1
        '
        Me.ファイルFToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.新規NToolStripMenuItem, Me.開くOToolStripMenuItem1, Me.上書き保存SToolStripMenuItem1, Me.名前を付けて保存AToolStripMenuItem1, Me.ToolStripMenuItem3, ToolStripMenuItem10, Me.ToolStripSeparator2, Me.閉じるXToolStripMenuItem})
        Me.ファイルFToolStripMenuItem1.Name = "ファイルFToolStripMenuItem1"
        Me.ファイルFToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.ファイルFToolStripMenuItem1.Size = New System.Drawing.Size(99, 27)
        Me.ファイルFToolStripMenuItem1.Text = "ファイル(&F)"
        '
        '新規NToolStripMenuItem
        '
        Me.新規NToolStripMenuItem.Image = Global.QuaveLor.My.Resources.Resources.gtk_new
        Me.新規NToolStripMenuItem.Name = "新規NToolStripMenuItem"
        Me.新規NToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.新規NToolStripMenuItem.Size = New System.Drawing.Size(320, 26)
        Me.新規NToolStripMenuItem.Text = "新規(&N)"
        '
        '開くOToolStripMenuItem1
        '
        Me.開くOToolStripMenuItem1.Image = Global.QuaveLor.My.Resources.Resources.gtk_open
        Me.開くOToolStripMenuItem1.Name = "開くOToolStripMenuItem1"
        Me.開くOToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.開くOToolStripMenuItem1.Size = New System.Drawing.Size(320, 26)
        Me.開くOToolStripMenuItem1.Text = "開く(&O)"
        '
        '上書き保存SToolStripMenuItem1
        '
        Me.上書き保存SToolStripMenuItem1.Image = Global.QuaveLor.My.Resources.Resources.gtk_save_as
        Me.上書き保存SToolStripMenuItem1.Name = "上書き保存SToolStripMenuItem1"
        Me.上書き保存SToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.上書き保存SToolStripMenuItem1.Size = New System.Drawing.Size(320, 26)
        Me.上書き保存SToolStripMenuItem1.Text = "上書き保存(&S)"
        '
        '名前を付けて保存AToolStripMenuItem1
        '
        Me.名前を付けて保存AToolStripMenuItem1.Image = Global.QuaveLor.My.Resources.Resources.gtk_revert_to_saved_rtl
        Me.名前を付けて保存AToolStripMenuItem1.Name = "名前を付けて保存AToolStripMenuItem1"
        Me.名前を付けて保存AToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.名前を付けて保存AToolStripMenuItem1.Size = New System.Drawing.Size(320, 26)
        Me.名前を付けて保存AToolStripMenuItem1.Text = "名前を付けて保存(&A)"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(317, 6)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(317, 6)
        '
        '閉じるXToolStripMenuItem
        '
        Me.閉じるXToolStripMenuItem.Image = Global.QuaveLor.My.Resources.Resources.gtk_quit
        Me.閉じるXToolStripMenuItem.Name = "閉じるXToolStripMenuItem"
        Me.閉じるXToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.閉じるXToolStripMenuItem.Size = New System.Drawing.Size(320, 26)
        Me.閉じるXToolStripMenuItem.Text = "閉じる(&X)"
        '
        '接続機種ToolStripMenuItem
        '
        Me.接続機種ToolStripMenuItem.CheckOnClick = True
        Me.接続機種ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MC780980ToolStripMenuItem, Me.MC180190ToolStripMenuItem, Me.MC190ToolStripMenuItem, Me.DC320ToolStripMenuItem, Me.DC250ToolStripMenuItem, Me.DC217ToolStripMenuItem, Me.DC430ToolStripMenuItem, Me.DC270ToolStripMenuItem})
        Me.接続機種ToolStripMenuItem.Enabled = False
        Me.接続機種ToolStripMenuItem.Name = "接続機種ToolStripMenuItem"
        Me.接続機種ToolStripMenuItem.Size = New System.Drawing.Size(121, 27)
        Me.接続機種ToolStripMenuItem.Text = "接続機種(&S)"
        Me.接続機種ToolStripMenuItem.Visible = False
        '
        'MC780980ToolStripMenuItem
        '
        Me.MC780980ToolStripMenuItem.Name = "MC780980ToolStripMenuItem"
        Me.MC780980ToolStripMenuItem.Size = New System.Drawing.Size(201, 26)
        Me.MC780980ToolStripMenuItem.Text = "MC-780/980"
        '
        'MC180190ToolStripMenuItem
        '
        Me.MC180190ToolStripMenuItem.Checked = True
        Me.MC180190ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MC180190ToolStripMenuItem.Name = "MC180190ToolStripMenuItem"
        Me.MC180190ToolStripMenuItem.Size = New System.Drawing.Size(201, 26)
        Me.MC180190ToolStripMenuItem.Text = "MC-180/190"
        '
        'MC190ToolStripMenuItem
        '
        Me.MC190ToolStripMenuItem.Name = "MC190ToolStripMenuItem"
        Me.MC190ToolStripMenuItem.Size = New System.Drawing.Size(201, 26)
        Me.MC190ToolStripMenuItem.Text = "MC-190EM"
        '
        'DC320ToolStripMenuItem
        '
        Me.DC320ToolStripMenuItem.Name = "DC320ToolStripMenuItem"
        Me.DC320ToolStripMenuItem.Size = New System.Drawing.Size(201, 26)
        Me.DC320ToolStripMenuItem.Text = "DC-320"
        '
        'DC250ToolStripMenuItem
        '
        Me.DC250ToolStripMenuItem.Name = "DC250ToolStripMenuItem"
        Me.DC250ToolStripMenuItem.Size = New System.Drawing.Size(201, 26)
        Me.DC250ToolStripMenuItem.Text = "DC-250"
        '
        'DC217ToolStripMenuItem
        '
        Me.DC217ToolStripMenuItem.Name = "DC217ToolStripMenuItem"
        Me.DC217ToolStripMenuItem.Size = New System.Drawing.Size(201, 26)
        Me.DC217ToolStripMenuItem.Text = "DC-217"
        '
        'DC430ToolStripMenuItem
        '
        Me.DC430ToolStripMenuItem.Name = "DC430ToolStripMenuItem"
        Me.DC430ToolStripMenuItem.Size = New System.Drawing.Size(201, 26)
        Me.DC430ToolStripMenuItem.Text = "DC-430"
        '
        'DC270ToolStripMenuItem
        '
        Me.DC270ToolStripMenuItem.Name = "DC270ToolStripMenuItem"
        Me.DC270ToolStripMenuItem.Size = New System.Drawing.Size(201, 26)
        Me.DC270ToolStripMenuItem.Text = "DC-270"
        '
        '測定モードMToolStripMenuItem1
        '
        Me.測定モードMToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.通常モードToolStripMenuItem1, Me.PCLengthMode, Me.PCToolStripMenuItem, Me.PCMaternityMenuItem})
        Me.測定モードMToolStripMenuItem1.Name = "測定モードMToolStripMenuItem1"
        Me.測定モードMToolStripMenuItem1.Size = New System.Drawing.Size(131, 27)
        Me.測定モードMToolStripMenuItem1.Text = "測定モード(&M)"
        '
        '通常モードToolStripMenuItem1
        '
        Me.通常モードToolStripMenuItem1.Name = "通常モードToolStripMenuItem1"
        Me.通常モードToolStripMenuItem1.Size = New System.Drawing.Size(283, 26)
        Me.通常モードToolStripMenuItem1.Text = "通常モード"
        '
        'PCLengthMode
        '
        Me.PCLengthMode.Enabled = False
        Me.PCLengthMode.Name = "PCLengthMode"
        Me.PCLengthMode.Size = New System.Drawing.Size(283, 26)
        Me.PCLengthMode.Text = "PC接続身長体組成モード"
        Me.PCLengthMode.Visible = False
        '
        'PCToolStripMenuItem
        '
        Me.PCToolStripMenuItem.Name = "PCToolStripMenuItem"
        Me.PCToolStripMenuItem.Size = New System.Drawing.Size(283, 26)
        Me.PCToolStripMenuItem.Text = "PC接続体組成モード"
        '
        'PCMaternityMenuItem
        '
        Me.PCMaternityMenuItem.Enabled = False
        Me.PCMaternityMenuItem.Name = "PCMaternityMenuItem"
        Me.PCMaternityMenuItem.Size = New System.Drawing.Size(283, 26)
        Me.PCMaternityMenuItem.Text = "PC接続マタニティモード"
        '
        '編集EToolStripMenuItem1
        '
        Me.編集EToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.選択データの削除ToolStripMenuItem1, Me.全データの削除ToolStripMenuItem1})
        Me.編集EToolStripMenuItem1.Name = "編集EToolStripMenuItem1"
        Me.編集EToolStripMenuItem1.Size = New System.Drawing.Size(110, 27)
        Me.編集EToolStripMenuItem1.Text = "編集(&E)"
        '
        '選択データの削除ToolStripMenuItem1
        '
        Me.選択データの削除ToolStripMenuItem1.Name = "選択データの削除ToolStripMenuItem1"
        Me.選択データの削除ToolStripMenuItem1.Size = New System.Drawing.Size(221, 26)
        Me.選択データの削除ToolStripMenuItem1.Text = "選択データの削除"
        '
        '全データの削除ToolStripMenuItem1
        '
        Me.全データの削除ToolStripMenuItem1.Name = "全データの削除ToolStripMenuItem1"
        Me.全データの削除ToolStripMenuItem1.Size = New System.Drawing.Size(221, 26)
        Me.全データの削除ToolStripMenuItem1.Text = "全データの削除"
        '
        '表示VToolStripMenuItem1
        '
        Me.表示VToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.個人詳細ToolStripMenuItem1, Me.集団一覧ToolStripMenuItem1, Me.DspMenuSep, Me.測定日時ToolStripMenuItem1, Me.体型ToolStripMenuItem1, Me.性別ToolStripMenuItem1, Me.年令ToolStripMenuItem1, Me.身長ToolStripMenuItem1, Me.体重ToolStripMenuItem1, Me.体脂肪率ToolStripMenuItem1, Me.脂肪量ToolStripMenuItem1, Me.筋肉量ToolStripMenuItem1, Me.推定骨量ToolStripMenuItem1, Me.体水分量ToolStripMenuItem1, Me.基礎代謝量ToolStripMenuItem1})
        Me.表示VToolStripMenuItem1.Name = "表示VToolStripMenuItem1"
        Me.表示VToolStripMenuItem1.Size = New System.Drawing.Size(86, 27)
        Me.表示VToolStripMenuItem1.Text = "表示(&V)"
        '
        '個人詳細ToolStripMenuItem1
        '
        Me.個人詳細ToolStripMenuItem1.CheckOnClick = True
        Me.個人詳細ToolStripMenuItem1.Name = "個人詳細ToolStripMenuItem1"
        Me.個人詳細ToolStripMenuItem1.Size = New System.Drawing.Size(182, 26)
        Me.個人詳細ToolStripMenuItem1.Text = "個人詳細"
        '
        '集団一覧ToolStripMenuItem1
        '
        Me.集団一覧ToolStripMenuItem1.CheckOnClick = True
        Me.集団一覧ToolStripMenuItem1.Name = "集団一覧ToolStripMenuItem1"
        Me.集団一覧ToolStripMenuItem1.Size = New System.Drawing.Size(182, 26)
        Me.集団一覧ToolStripMenuItem1.Text = "集団一覧"
        '
        'DspMenuSep
        '
        Me.DspMenuSep.Name = "DspMenuSep"
        Me.DspMenuSep.Size = New System.Drawing.Size(179, 6)
        '
        '測定日時ToolStripMenuItem1
        '
        Me.測定日時ToolStripMenuItem1.CheckOnClick = True
        Me.測定日時ToolStripMenuItem1.Name = "測定日時ToolStripMenuItem1"
        Me.測定日時ToolStripMenuItem1.Size = New System.Drawing.Size(182, 26)
        Me.測定日時ToolStripMenuItem1.Text = "測定日時"
        '
        '体型ToolStripMenuItem1
        '
        Me.体型ToolStripMenuItem1.CheckOnClick = True
        Me.体型ToolStripMenuItem1.Name = "体型ToolStripMenuItem1"
        Me.体型ToolStripMenuItem1.Size = New System.Drawing.Size(182, 26)
        Me.体型ToolStripMenuItem1.Text = "体型"
        '
        '性別ToolStripMenuItem1
        '
        Me.性別ToolStripMenuItem1.CheckOnClick = True
        Me.性別ToolStripMenuItem1.Name = "性別ToolStripMenuItem1"
        Me.性別ToolStripMenuItem1.Size = New System.Drawing.Size(182, 26)
        Me.性別ToolStripMenuItem1.Text = "性別"
        '
        '年令ToolStripMenuItem1
        '
        Me.年令ToolStripMenuItem1.CheckOnClick = True
        Me.年令ToolStripMenuItem1.Name = "年令ToolStripMenuItem1"
        Me.年令ToolStripMenuItem1.Size = New System.Drawing.Size(182, 26)
        Me.年令ToolStripMenuItem1.Text = "年令"
        '
        '身長ToolStripMenuItem1
        '
        Me.身長ToolStripMenuItem1.CheckOnClick = True
        Me.身長ToolStripMenuItem1.Name = "身長ToolStripMenuItem1"
        Me.身長ToolStripMenuItem1.Size = New System.Drawing.Size(182, 26)
        Me.身長ToolStripMenuItem1.Text = "身長"
        '
        '体重ToolStripMenuItem1
        '
        Me.体重ToolStripMenuItem1.CheckOnClick = True
        Me.体重ToolStripMenuItem1.Name = "体重ToolStripMenuItem1"
        Me.体重ToolStripMenuItem1.Size = New System.Drawing.Size(182, 26)
        Me.体重ToolStripMenuItem1.Text = "体重"
        '
        '体脂肪率ToolStripMenuItem1
        '
        Me.体脂肪率ToolStripMenuItem1.CheckOnClick = True
        Me.体脂肪率ToolStripMenuItem1.Name = "体脂肪率ToolStripMenuItem1"
        Me.体脂肪率ToolStripMenuItem1.Size = New System.Drawing.Size(182, 26)
        Me.体脂肪率ToolStripMenuItem1.Text = "体脂肪率"
        '
        '脂肪量ToolStripMenuItem1
        '
        Me.脂肪量ToolStripMenuItem1.CheckOnClick = True
        Me.脂肪量ToolStripMenuItem1.Name = "脂肪量ToolStripMenuItem1"
        Me.脂肪量ToolStripMenuItem1.Size = New System.Drawing.Size(182, 26)
        Me.脂肪量ToolStripMenuItem1.Text = "脂肪量"
        '
        '筋肉量ToolStripMenuItem1
        '
        Me.筋肉量ToolStripMenuItem1.CheckOnClick = True
        Me.筋肉量ToolStripMenuItem1.Name = "筋肉量ToolStripMenuItem1"
        Me.筋肉量ToolStripMenuItem1.Size = New System.Drawing.Size(182, 26)
        Me.筋肉量ToolStripMenuItem1.Text = "筋肉量"
        '
        '推定骨量ToolStripMenuItem1
        '
        Me.推定骨量ToolStripMenuItem1.CheckOnClick = True
        Me.推定骨量ToolStripMenuItem1.Name = "推定骨量ToolStripMenuItem1"
        Me.推定骨量ToolStripMenuItem1.Size = New System.Drawing.Size(182, 26)
        Me.推定骨量ToolStripMenuItem1.Text = "推定骨量"
        '
        '体水分量ToolStripMenuItem1
        '
        Me.体水分量ToolStripMenuItem1.CheckOnClick = True
        Me.体水分量ToolStripMenuItem1.Name = "体水分量ToolStripMenuItem1"
        Me.体水分量ToolStripMenuItem1.Size = New System.Drawing.Size(182, 26)
        Me.体水分量ToolStripMenuItem1.Text = "体水分量"
        '
        '基礎代謝量ToolStripMenuItem1
        '
        Me.基礎代謝量ToolStripMenuItem1.CheckOnClick = True
        Me.基礎代謝量ToolStripMenuItem1.Name = "基礎代謝量ToolStripMenuItem1"
        Me.基礎代謝量ToolStripMenuItem1.Size = New System.Drawing.Size(182, 26)
        Me.基礎代謝量ToolStripMenuItem1.Text = "基礎代謝量"
        '
        '接続TToolStripMenuItem1
        '
        Me.接続TToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.通信の設定CToolStripMenuItem, Me.機種選択ToolStripMenuItem})
        Me.接続TToolStripMenuItem1.Name = "接続TToolStripMenuItem1"
        Me.接続TToolStripMenuItem1.Size = New System.Drawing.Size(110, 27)
        Me.接続TToolStripMenuItem1.Text = "接続(&T)"
        '
        '通信の設定CToolStripMenuItem
        '
        Me.通信の設定CToolStripMenuItem.Image = Global.QuaveLor.My.Resources.Resources.RESOURCE
        Me.通信の設定CToolStripMenuItem.Name = "通信の設定CToolStripMenuItem"
        Me.通信の設定CToolStripMenuItem.Size = New System.Drawing.Size(231, 26)
        Me.通信の設定CToolStripMenuItem.Text = "通信の設定(&C) ..."
        '
        '機種選択ToolStripMenuItem
        '
        Me.機種選択ToolStripMenuItem.Image = Global.QuaveLor.My.Resources.Resources.gtk_execute
        Me.機種選択ToolStripMenuItem.Name = "機種選択ToolStripMenuItem"
        Me.機種選択ToolStripMenuItem.Size = New System.Drawing.Size(231, 26)
        Me.機種選択ToolStripMenuItem.Text = "機種選択 ..."
        '
        'ヘルプHToolStripMenuItem1
        '
        Me.ヘルプHToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ヴァージョン情報AToolStripMenuItem1})
        Me.ヘルプHToolStripMenuItem1.Name = "ヘルプHToolStripMenuItem1"
        Me.ヘルプHToolStripMenuItem1.Size = New System.Drawing.Size(95, 27)
        Me.ヘルプHToolStripMenuItem1.Text = "ヘルプ(&H)"
        '
        'ヴァージョン情報AToolStripMenuItem1
        '
        Me.ヴァージョン情報AToolStripMenuItem1.Image = Global.QuaveLor.My.Resources.Resources.gtk_help
        Me.ヴァージョン情報AToolStripMenuItem1.Name = "ヴァージョン情報AToolStripMenuItem1"
        Me.ヴァージョン情報AToolStripMenuItem1.Size = New System.Drawing.Size(223, 26)
        Me.ヴァージョン情報AToolStripMenuItem1.Text = "バージョン情報(&A)"
        '
        'ファイルFToolStripMenuItem
        '
        Me.ファイルFToolStripMenuItem.Name = "ファイルFToolStripMenuItem"
        Me.ファイルFToolStripMenuItem.Size = New System.Drawing.Size(66, 20)
        Me.ファイルFToolStripMenuItem.Text = "ファイル(&F)"
        '
        '新規ToolStripMenuItem
        '
        Me.新規ToolStripMenuItem.Image = Global.QuaveLor.My.Resources.Resources.gtk_new
        Me.新規ToolStripMenuItem.Name = "新規ToolStripMenuItem"
        Me.新規ToolStripMenuItem.ShortcutKeyDisplayString = ""
        Me.新規ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.新規ToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.新規ToolStripMenuItem.Text = "新規(&N)"
        '
        '開くOToolStripMenuItem
        '
        Me.開くOToolStripMenuItem.Image = Global.QuaveLor.My.Resources.Resources.gtk_open
        Me.開くOToolStripMenuItem.Name = "開くOToolStripMenuItem"
        Me.開くOToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.開くOToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.開くOToolStripMenuItem.Text = "開く(&O)"
        '
        '上書き保存SToolStripMenuItem
        '
        Me.上書き保存SToolStripMenuItem.Image = Global.QuaveLor.My.Resources.Resources.gtk_save_as
        Me.上書き保存SToolStripMenuItem.Name = "上書き保存SToolStripMenuItem"
        Me.上書き保存SToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.上書き保存SToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.上書き保存SToolStripMenuItem.Text = "上書き保存(&S)"
        '
        '名前を付けて保存AToolStripMenuItem
        '
        Me.名前を付けて保存AToolStripMenuItem.Image = Global.QuaveLor.My.Resources.Resources.gtk_revert_to_saved_rtl
        Me.名前を付けて保存AToolStripMenuItem.Name = "名前を付けて保存AToolStripMenuItem"
        Me.名前を付けて保存AToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.名前を付けて保存AToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.名前を付けて保存AToolStripMenuItem.Text = "名前を付けて保存(&A)"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(209, 6)
        '
        '終了ToolStripMenuItem
        '
        Me.終了ToolStripMenuItem.Image = Global.QuaveLor.My.Resources.Resources.gtk_quit
        Me.終了ToolStripMenuItem.Name = "終了ToolStripMenuItem"
        Me.終了ToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.終了ToolStripMenuItem.Text = "閉じる(&X)"
        '
        '測定モードMToolStripMenuItem
        '
        Me.測定モードMToolStripMenuItem.Name = "測定モードMToolStripMenuItem"
        Me.測定モードMToolStripMenuItem.Size = New System.Drawing.Size(86, 20)
        Me.測定モードMToolStripMenuItem.Text = "測定モード(&M)"
        '
        '通常モードToolStripMenuItem
        '
        Me.通常モードToolStripMenuItem.Name = "通常モードToolStripMenuItem"
        Me.通常モードToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.通常モードToolStripMenuItem.Text = "通常モード"
        '
        'PC接続体組成モードToolStripMenuItem
        '
        Me.PC接続体組成モードToolStripMenuItem.Name = "PC接続体組成モードToolStripMenuItem"
        Me.PC接続体組成モードToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.PC接続体組成モードToolStripMenuItem.Text = "PC接続体組成モード"
        '
        '編集EToolStripMenuItem
        '
        Me.編集EToolStripMenuItem.Name = "編集EToolStripMenuItem"
        Me.編集EToolStripMenuItem.Size = New System.Drawing.Size(56, 20)
        Me.編集EToolStripMenuItem.Text = "編集(&E)"
        '
        '選択データの削除ToolStripMenuItem
        '
        Me.選択データの削除ToolStripMenuItem.Name = "選択データの削除ToolStripMenuItem"
        Me.選択データの削除ToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.選択データの削除ToolStripMenuItem.Text = "選択データの削除"
        '
        '全データの削除ToolStripMenuItem
        '
        Me.全データの削除ToolStripMenuItem.Name = "全データの削除ToolStripMenuItem"
        Me.全データの削除ToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.全データの削除ToolStripMenuItem.Text = "全データの削除"
        '
        '表示VToolStripMenuItem
        '
        Me.表示VToolStripMenuItem.Name = "表示VToolStripMenuItem"
        Me.表示VToolStripMenuItem.Size = New System.Drawing.Size(57, 20)
        Me.表示VToolStripMenuItem.Text = "表示(&V)"
        '
        '個人詳細ToolStripMenuItem
        '
        Me.個人詳細ToolStripMenuItem.Name = "個人詳細ToolStripMenuItem"
        Me.個人詳細ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.個人詳細ToolStripMenuItem.Text = "個人詳細"
        '
        '集団一覧ToolStripMenuItem
        '
        Me.集団一覧ToolStripMenuItem.Name = "集団一覧ToolStripMenuItem"
        Me.集団一覧ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.集団一覧ToolStripMenuItem.Text = "集団一覧"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(149, 6)
        '
        '測定日時ToolStripMenuItem
        '
        Me.測定日時ToolStripMenuItem.CheckOnClick = True
        Me.測定日時ToolStripMenuItem.Name = "測定日時ToolStripMenuItem"
        Me.測定日時ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.測定日時ToolStripMenuItem.Text = "測定日時"
        '
        '体型ToolStripMenuItem
        '
        Me.体型ToolStripMenuItem.CheckOnClick = True
        Me.体型ToolStripMenuItem.Name = "体型ToolStripMenuItem"
        Me.体型ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.体型ToolStripMenuItem.Text = "体型"
        '
        '性別ToolStripMenuItem
        '
        Me.性別ToolStripMenuItem.CheckOnClick = True
        Me.性別ToolStripMenuItem.Name = "性別ToolStripMenuItem"
        Me.性別ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.性別ToolStripMenuItem.Text = "性別"
        '
        '年令ToolStripMenuItem
        '
        Me.年令ToolStripMenuItem.CheckOnClick = True
        Me.年令ToolStripMenuItem.Name = "年令ToolStripMenuItem"
        Me.年令ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.年令ToolStripMenuItem.Text = "年令"
        '
        '身長ToolStripMenuItem
        '
        Me.身長ToolStripMenuItem.CheckOnClick = True
        Me.身長ToolStripMenuItem.Name = "身長ToolStripMenuItem"
        Me.身長ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.身長ToolStripMenuItem.Text = "身長"
        '
        '体重ToolStripMenuItem
        '
        Me.体重ToolStripMenuItem.CheckOnClick = True
        Me.体重ToolStripMenuItem.Name = "体重ToolStripMenuItem"
        Me.体重ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.体重ToolStripMenuItem.Text = "体重"
        '
        '体脂肪率ToolStripMenuItem
        '
        Me.体脂肪率ToolStripMenuItem.CheckOnClick = True
        Me.体脂肪率ToolStripMenuItem.Name = "体脂肪率ToolStripMenuItem"
        Me.体脂肪率ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.体脂肪率ToolStripMenuItem.Text = "体脂肪率"
        '
        '脂肪量ToolStripMenuItem
        '
        Me.脂肪量ToolStripMenuItem.CheckOnClick = True
        Me.脂肪量ToolStripMenuItem.Name = "脂肪量ToolStripMenuItem"
        Me.脂肪量ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.脂肪量ToolStripMenuItem.Text = "脂肪量"
        '
        '筋肉量ToolStripMenuItem
        '
        Me.筋肉量ToolStripMenuItem.CheckOnClick = True
        Me.筋肉量ToolStripMenuItem.Name = "筋肉量ToolStripMenuItem"
        Me.筋肉量ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.筋肉量ToolStripMenuItem.Text = "筋肉量"
        '
        '推定骨量ToolStripMenuItem
        '
        Me.推定骨量ToolStripMenuItem.CheckOnClick = True
        Me.推定骨量ToolStripMenuItem.Name = "推定骨量ToolStripMenuItem"
        Me.推定骨量ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.推定骨量ToolStripMenuItem.Text = "推定骨量"
        '
        '体水分量ToolStripMenuItem
        '
        Me.体水分量ToolStripMenuItem.CheckOnClick = True
        Me.体水分量ToolStripMenuItem.Name = "体水分量ToolStripMenuItem"
        Me.体水分量ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.体水分量ToolStripMenuItem.Text = "体水分量"
        '
        '基礎代謝量ToolStripMenuItem
        '
        Me.基礎代謝量ToolStripMenuItem.CheckOnClick = True
        Me.基礎代謝量ToolStripMenuItem.Name = "基礎代謝量ToolStripMenuItem"
        Me.基礎代謝量ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.基礎代謝量ToolStripMenuItem.Text = "基礎代謝量"
        '
        '接続TToolStripMenuItem
        '
        Me.接続TToolStripMenuItem.Name = "接続TToolStripMenuItem"
        Me.接続TToolStripMenuItem.Size = New System.Drawing.Size(56, 20)
        Me.接続TToolStripMenuItem.Text = "接続(&T)"
        '
        '通信の設定ToolStripMenuItem
        '
        Me.通信の設定ToolStripMenuItem.Image = Global.QuaveLor.My.Resources.Resources.RESOURCE
        Me.通信の設定ToolStripMenuItem.Name = "通信の設定ToolStripMenuItem"
        Me.通信の設定ToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.通信の設定ToolStripMenuItem.Text = "通信の設定(&C) ..."
        '
        'ヘルプHToolStripMenuItem
        '
        Me.ヘルプHToolStripMenuItem.Name = "ヘルプHToolStripMenuItem"
        Me.ヘルプHToolStripMenuItem.Size = New System.Drawing.Size(62, 20)
        Me.ヘルプHToolStripMenuItem.Text = "ヘルプ(&H)"
        '
        'ヴァージョン情報AToolStripMenuItem
        '
        Me.ヴァージョン情報AToolStripMenuItem.Image = Global.QuaveLor.My.Resources.Resources.gtk_help
        Me.ヴァージョン情報AToolStripMenuItem.Name = "ヴァージョン情報AToolStripMenuItem"
        Me.ヴァージョン情報AToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.ヴァージョン情報AToolStripMenuItem.Text = "ヴァージョン情報(&A)"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsLabel1, Me.tsProgBar, Me.tsErrorMsg})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 694)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(2, 0, 18, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(1000, 23)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'tsLabel1
        '
        Me.tsLabel1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tsLabel1.ForeColor = System.Drawing.Color.RoyalBlue
        Me.tsLabel1.Name = "tsLabel1"
        Me.tsLabel1.Size = New System.Drawing.Size(129, 18)
        Me.tsLabel1.Text = "BRARAVIA PC tool"
        '
        'tsProgBar
        '
        Me.tsProgBar.Maximum = 15
        Me.tsProgBar.Name = "tsProgBar"
        Me.tsProgBar.Size = New System.Drawing.Size(134, 22)
        Me.tsProgBar.Step = 1
        Me.tsProgBar.Visible = False
        '
        'tsErrorMsg
        '
        Me.tsErrorMsg.ForeColor = System.Drawing.Color.Fuchsia
        Me.tsErrorMsg.Name = "tsErrorMsg"
        Me.tsErrorMsg.Size = New System.Drawing.Size(16, 23)
        Me.tsErrorMsg.Text = " "
        Me.tsErrorMsg.Visible = False
        '
        'SerialPort1
        '
        Me.SerialPort1.DiscardNull = True
        Me.SerialPort1.DtrEnable = True
        Me.SerialPort1.RtsEnable = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "CSV files (*.csv)|*.csv"
        Me.OpenFileDialog1.RestoreDirectory = True
        Me.OpenFileDialog1.Title = "開くファイルを選択してください"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Filter = "CSV files (*.csv)|*.csv"
        Me.SaveFileDialog1.RestoreDirectory = True
        Me.SaveFileDialog1.Title = "名前を付けて保存"
        '
        'Panel_i
        '
        Me.Panel_i.Controls.Add(Me.Body_type)
        Me.Panel_i.Controls.Add(Me.selSex)
        Me.Panel_i.Controls.Add(Me.Pnl_250)
        Me.Panel_i.Controls.Add(Me.Pnl_mater)
        Me.Panel_i.Controls.Add(Me.Label10)
        Me.Panel_i.Controls.Add(Me.Label9)
        Me.Panel_i.Controls.Add(Me.Label8)
        Me.Panel_i.Controls.Add(Me.Age)
        Me.Panel_i.Controls.Add(Me.Length)
        Me.Panel_i.Controls.Add(Me.Cloth_Wei)
        Me.Panel_i.Controls.Add(Me.ID_No)
        Me.Panel_i.Controls.Add(Me.PrintBox)
        Me.Panel_i.Controls.Add(Me.Label7)
        Me.Panel_i.Controls.Add(Me.Label6)
        Me.Panel_i.Controls.Add(Me.Label5)
        Me.Panel_i.Controls.Add(Me.Label4)
        Me.Panel_i.Controls.Add(Me.Label3)
        Me.Panel_i.Controls.Add(Me.Label2)
        Me.Panel_i.Controls.Add(Me.Pnl_980)
        Me.Panel_i.Location = New System.Drawing.Point(8, 22)
        Me.Panel_i.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Panel_i.Name = "Panel_i"
        Me.Panel_i.Size = New System.Drawing.Size(368, 462)
        Me.Panel_i.TabIndex = 0
        '
        'Body_type
        '
        Me.Body_type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Body_type.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Body_type.FormattingEnabled = True
        Me.Body_type.Items.AddRange(New Object() {"スタンダード", "アスリート"})
        Me.Body_type.Location = New System.Drawing.Point(188, 275)
        Me.Body_type.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Body_type.Name = "Body_type"
        Me.Body_type.Size = New System.Drawing.Size(110, 28)
        Me.Body_type.TabIndex = 6
        '
        'selSex
        '
        Me.selSex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.selSex.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selSex.FormattingEnabled = True
        Me.selSex.Items.AddRange(New Object() {"男", "女"})
        Me.selSex.Location = New System.Drawing.Point(186, 167)
        Me.selSex.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.selSex.Name = "selSex"
        Me.selSex.Size = New System.Drawing.Size(110, 31)
        Me.selSex.TabIndex = 4
        '
        'Pnl_250
        '
        Me.Pnl_250.Controls.Add(Me.WestEnt)
        Me.Pnl_250.Location = New System.Drawing.Point(10, 308)
        Me.Pnl_250.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Pnl_250.Name = "Pnl_250"
        Me.Pnl_250.Size = New System.Drawing.Size(350, 150)
        Me.Pnl_250.TabIndex = 911
        '
        'WestEnt
        '
        Me.WestEnt.Controls.Add(Me.West)
        Me.WestEnt.Controls.Add(Me.WestOff)
        Me.WestEnt.Controls.Add(Me.WestOn)
        Me.WestEnt.Controls.Add(Me.Label49)
        Me.WestEnt.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.WestEnt.Location = New System.Drawing.Point(14, 23)
        Me.WestEnt.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.WestEnt.Name = "WestEnt"
        Me.WestEnt.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.WestEnt.Size = New System.Drawing.Size(328, 115)
        Me.WestEnt.TabIndex = 0
        Me.WestEnt.TabStop = False
        Me.WestEnt.Text = "腹囲入力"
        '
        'West
        '
        Me.West.DecimalPlaces = 1
        Me.West.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.West.Location = New System.Drawing.Point(166, 72)
        Me.West.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.West.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.West.Minimum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.West.Name = "West"
        Me.West.Size = New System.Drawing.Size(112, 26)
        Me.West.TabIndex = 9
        Me.West.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.West.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'WestOff
        '
        Me.WestOff.AutoSize = True
        Me.WestOff.Location = New System.Drawing.Point(162, 32)
        Me.WestOff.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.WestOff.Name = "WestOff"
        Me.WestOff.Size = New System.Drawing.Size(77, 27)
        Me.WestOff.TabIndex = 8
        Me.WestOff.TabStop = True
        Me.WestOff.Text = "OFF"
        Me.WestOff.UseVisualStyleBackColor = True
        '
        'WestOn
        '
        Me.WestOn.AutoSize = True
        Me.WestOn.Location = New System.Drawing.Point(44, 32)
        Me.WestOn.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.WestOn.Name = "WestOn"
        Me.WestOn.Size = New System.Drawing.Size(66, 27)
        Me.WestOn.TabIndex = 7
        Me.WestOn.TabStop = True
        Me.WestOn.Text = "ON"
        Me.WestOn.UseVisualStyleBackColor = True
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label49.Location = New System.Drawing.Point(282, 75)
        Me.Label49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(39, 23)
        Me.Label49.TabIndex = 18
        Me.Label49.Text = "cm"
        '
        'Pnl_mater
        '
        Me.Pnl_mater.Controls.Add(Me.Birthday)
        Me.Pnl_mater.Controls.Add(Me.Label47)
        Me.Pnl_mater.Controls.Add(Me.Label46)
        Me.Pnl_mater.Controls.Add(Me.Emb_Weit)
        Me.Pnl_mater.Controls.Add(Me.Bf_Mater)
        Me.Pnl_mater.Controls.Add(Me.Label45)
        Me.Pnl_mater.Controls.Add(Me.Label44)
        Me.Pnl_mater.Controls.Add(Me.Label43)
        Me.Pnl_mater.Location = New System.Drawing.Point(14, 308)
        Me.Pnl_mater.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Pnl_mater.Name = "Pnl_mater"
        Me.Pnl_mater.Size = New System.Drawing.Size(350, 150)
        Me.Pnl_mater.TabIndex = 19
        '
        'Birthday
        '
        Me.Birthday.CalendarFont = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Birthday.CustomFormat = "MM月dd日"
        Me.Birthday.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Birthday.Location = New System.Drawing.Point(174, 23)
        Me.Birthday.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Birthday.MaxDate = New Date(2199, 12, 31, 0, 0, 0, 0)
        Me.Birthday.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.Birthday.Name = "Birthday"
        Me.Birthday.Size = New System.Drawing.Size(110, 27)
        Me.Birthday.TabIndex = 0
        Me.Birthday.Value = New Date(2008, 1, 1, 0, 0, 0, 0)
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label47.Location = New System.Drawing.Point(290, 117)
        Me.Label47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(21, 23)
        Me.Label47.TabIndex = 21
        Me.Label47.Text = "g"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label46.Location = New System.Drawing.Point(290, 72)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(32, 23)
        Me.Label46.TabIndex = 20
        Me.Label46.Text = "kg"
        '
        'Emb_Weit
        '
        Me.Emb_Weit.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Emb_Weit.Location = New System.Drawing.Point(174, 115)
        Me.Emb_Weit.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Emb_Weit.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.Emb_Weit.Name = "Emb_Weit"
        Me.Emb_Weit.Size = New System.Drawing.Size(112, 26)
        Me.Emb_Weit.TabIndex = 2
        Me.Emb_Weit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Bf_Mater
        '
        Me.Bf_Mater.DecimalPlaces = 2
        Me.Bf_Mater.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bf_Mater.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Bf_Mater.Location = New System.Drawing.Point(174, 67)
        Me.Bf_Mater.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Bf_Mater.Maximum = New Decimal(New Integer() {27000, 0, 0, 131072})
        Me.Bf_Mater.Minimum = New Decimal(New Integer() {2000, 0, 0, 131072})
        Me.Bf_Mater.Name = "Bf_Mater"
        Me.Bf_Mater.Size = New System.Drawing.Size(112, 26)
        Me.Bf_Mater.TabIndex = 1
        Me.Bf_Mater.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Bf_Mater.Value = New Decimal(New Integer() {4500, 0, 0, 131072})
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label45.Location = New System.Drawing.Point(6, 120)
        Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(106, 24)
        Me.Label45.TabIndex = 2
        Me.Label45.Text = "胎児体重"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label44.Location = New System.Drawing.Point(6, 72)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(130, 24)
        Me.Label44.TabIndex = 1
        Me.Label44.Text = "妊娠前体重"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label43.Location = New System.Drawing.Point(6, 25)
        Me.Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(130, 24)
        Me.Label43.TabIndex = 0
        Me.Label43.Text = "出産予定日"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(304, 227)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(33, 23)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "才"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(304, 120)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(39, 23)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "cm"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(304, 70)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(32, 23)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "kg"
        '
        'Age
        '
        Me.Age.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Age.Location = New System.Drawing.Point(188, 223)
        Me.Age.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Age.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.Age.Minimum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.Age.Name = "Age"
        Me.Age.Size = New System.Drawing.Size(112, 26)
        Me.Age.TabIndex = 5
        Me.Age.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Age.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'Length
        '
        Me.Length.DecimalPlaces = 1
        Me.Length.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Length.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Length.Location = New System.Drawing.Point(186, 117)
        Me.Length.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Length.Maximum = New Decimal(New Integer() {2499, 0, 0, 65536})
        Me.Length.Minimum = New Decimal(New Integer() {90, 0, 0, 0})
        Me.Length.Name = "Length"
        Me.Length.Size = New System.Drawing.Size(112, 26)
        Me.Length.TabIndex = 3
        Me.Length.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Length.Value = New Decimal(New Integer() {1651, 0, 0, 65536})
        '
        'Cloth_Wei
        '
        Me.Cloth_Wei.DecimalPlaces = 1
        Me.Cloth_Wei.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Cloth_Wei.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Cloth_Wei.Location = New System.Drawing.Point(186, 67)
        Me.Cloth_Wei.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Cloth_Wei.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Cloth_Wei.Name = "Cloth_Wei"
        Me.Cloth_Wei.Size = New System.Drawing.Size(112, 26)
        Me.Cloth_Wei.TabIndex = 2
        Me.Cloth_Wei.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ID_No
        '
        Me.ID_No.AsciiOnly = True
        Me.ID_No.BeepOnError = True
        Me.ID_No.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ID_No.Location = New System.Drawing.Point(114, 19)
        Me.ID_No.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ID_No.Mask = "9999999999999999"
        Me.ID_No.Name = "ID_No"
        Me.ID_No.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ID_No.RejectInputOnFirstFailure = True
        Me.ID_No.Size = New System.Drawing.Size(186, 26)
        Me.ID_No.TabIndex = 0
        Me.ID_No.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PrintBox
        '
        Me.PrintBox.Controls.Add(Me.PrintSheetCnt)
        Me.PrintBox.Controls.Add(Me.Print)
        Me.PrintBox.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.PrintBox.Location = New System.Drawing.Point(24, 335)
        Me.PrintBox.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.PrintBox.Name = "PrintBox"
        Me.PrintBox.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.PrintBox.Size = New System.Drawing.Size(340, 82)
        Me.PrintBox.TabIndex = 7
        Me.PrintBox.TabStop = False
        Me.PrintBox.Text = "測定結果 自動印刷"
        '
        'PrintSheetCnt
        '
        Me.PrintSheetCnt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PrintSheetCnt.FormattingEnabled = True
        Me.PrintSheetCnt.Items.AddRange(New Object() {"なし", "1枚", "2枚"})
        Me.PrintSheetCnt.Location = New System.Drawing.Point(44, 38)
        Me.PrintSheetCnt.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.PrintSheetCnt.Name = "PrintSheetCnt"
        Me.PrintSheetCnt.Size = New System.Drawing.Size(110, 31)
        Me.PrintSheetCnt.TabIndex = 12
        '
        'Print
        '
        Me.Print.Location = New System.Drawing.Point(214, 38)
        Me.Print.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Print.Name = "Print"
        Me.Print.Size = New System.Drawing.Size(100, 28)
        Me.Print.TabIndex = 11
        Me.Print.Text = "印刷"
        Me.Print.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(20, 275)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 24)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "体型"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(20, 225)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 24)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "年令"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(18, 175)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 24)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "性別"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(20, 125)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 24)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "身長"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(20, 75)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 24)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "着衣量"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(20, 18)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 24)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "ID No."
        '
        'Pnl_980
        '
        Me.Pnl_980.Controls.Add(Me.Label71)
        Me.Pnl_980.Controls.Add(Me.GoalFat)
        Me.Pnl_980.Controls.Add(Me.Label70)
        Me.Pnl_980.Location = New System.Drawing.Point(10, 308)
        Me.Pnl_980.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Pnl_980.Name = "Pnl_980"
        Me.Pnl_980.Size = New System.Drawing.Size(350, 57)
        Me.Pnl_980.TabIndex = 911
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label71.Location = New System.Drawing.Point(296, 17)
        Me.Label71.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(33, 23)
        Me.Label71.TabIndex = 19
        Me.Label71.Text = "％"
        '
        'GoalFat
        '
        Me.GoalFat.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GoalFat.Location = New System.Drawing.Point(178, 12)
        Me.GoalFat.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GoalFat.Maximum = New Decimal(New Integer() {55, 0, 0, 0})
        Me.GoalFat.Minimum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.GoalFat.Name = "GoalFat"
        Me.GoalFat.Size = New System.Drawing.Size(112, 26)
        Me.GoalFat.TabIndex = 8
        Me.GoalFat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.GoalFat.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label70.Location = New System.Drawing.Point(10, 18)
        Me.Label70.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(154, 24)
        Me.Label70.TabIndex = 7
        Me.Label70.Text = "目標体脂肪率"
        '
        'Mes_Start
        '
        Me.Mes_Start.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Mes_Start.Location = New System.Drawing.Point(38, 627)
        Me.Mes_Start.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Mes_Start.Name = "Mes_Start"
        Me.Mes_Start.Size = New System.Drawing.Size(140, 42)
        Me.Mes_Start.TabIndex = 10
        Me.Mes_Start.Text = "測定開始"
        Me.Mes_Start.UseVisualStyleBackColor = True
        '
        'Mes_Stop
        '
        Me.Mes_Stop.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Mes_Stop.Location = New System.Drawing.Point(252, 627)
        Me.Mes_Stop.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Mes_Stop.Name = "Mes_Stop"
        Me.Mes_Stop.Size = New System.Drawing.Size(140, 42)
        Me.Mes_Stop.TabIndex = 11
        Me.Mes_Stop.Text = "測定終了"
        Me.Mes_Stop.UseVisualStyleBackColor = True
        '
        'DataClear
        '
        Me.DataClear.Location = New System.Drawing.Point(434, 638)
        Me.DataClear.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.DataClear.Name = "DataClear"
        Me.DataClear.Size = New System.Drawing.Size(160, 28)
        Me.DataClear.TabIndex = 12
        Me.DataClear.Text = "測定結果の表示クリア"
        Me.DataClear.UseVisualStyleBackColor = True
        '
        'Erase_Data
        '
        Me.Erase_Data.Location = New System.Drawing.Point(642, 638)
        Me.Erase_Data.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Erase_Data.Name = "Erase_Data"
        Me.Erase_Data.Size = New System.Drawing.Size(154, 28)
        Me.Erase_Data.TabIndex = 13
        Me.Erase_Data.Text = "選択データの削除"
        Me.Erase_Data.UseVisualStyleBackColor = True
        '
        'GB_DT_B
        '
        Me.GB_DT_B.Controls.Add(Me.Pnl_Mat)
        Me.GB_DT_B.Controls.Add(Me.Tbl_Panel)
        Me.GB_DT_B.Controls.Add(Me.isAthIdx)
        Me.GB_DT_B.Controls.Add(Me.isGoalFat)
        Me.GB_DT_B.Controls.Add(Me.isOrgAge)
        Me.GB_DT_B.Controls.Add(Me.isKyaku)
        Me.GB_DT_B.Controls.Add(Me.isMetabo)
        Me.GB_DT_B.Controls.Add(Me.isInfBone)
        Me.GB_DT_B.Controls.Add(Me.isOverWt)
        Me.GB_DT_B.Controls.Add(Me.isOrgFat)
        Me.GB_DT_B.Controls.Add(Me.isBMI)
        Me.GB_DT_B.Controls.Add(Me.isRegWet)
        Me.GB_DT_B.Controls.Add(Me.isBdWat)
        Me.GB_DT_B.Controls.Add(Me.isMass)
        Me.GB_DT_B.Controls.Add(Me.isFat)
        Me.GB_DT_B.Controls.Add(Me.isBodyFat)
        Me.GB_DT_B.Controls.Add(Me.isWeight)
        Me.GB_DT_B.Controls.Add(Me.isLength)
        Me.GB_DT_B.Controls.Add(Me.Label72)
        Me.GB_DT_B.Controls.Add(Me.Label73)
        Me.GB_DT_B.Controls.Add(Me.Label1)
        Me.GB_DT_B.Controls.Add(Me.Label36)
        Me.GB_DT_B.Controls.Add(Me.Label31)
        Me.GB_DT_B.Controls.Add(Me.Label34)
        Me.GB_DT_B.Controls.Add(Me.Label32)
        Me.GB_DT_B.Controls.Add(Me.Label30)
        Me.GB_DT_B.Controls.Add(Me.Label29)
        Me.GB_DT_B.Controls.Add(Me.Label28)
        Me.GB_DT_B.Controls.Add(Me.Label27)
        Me.GB_DT_B.Controls.Add(Me.Label26)
        Me.GB_DT_B.Controls.Add(Me.Label25)
        Me.GB_DT_B.Controls.Add(Me.Label24)
        Me.GB_DT_B.Controls.Add(Me.Label23)
        Me.GB_DT_B.Controls.Add(Me.Label48)
        Me.GB_DT_B.Controls.Add(Me.Label22)
        Me.GB_DT_B.Controls.Add(Me.Label21)
        Me.GB_DT_B.Controls.Add(Me.Label20)
        Me.GB_DT_B.Controls.Add(Me.Label19)
        Me.GB_DT_B.Controls.Add(Me.Label18)
        Me.GB_DT_B.Controls.Add(Me.Label17)
        Me.GB_DT_B.Controls.Add(Me.Label16)
        Me.GB_DT_B.Controls.Add(Me.Label15)
        Me.GB_DT_B.Controls.Add(Me.Label14)
        Me.GB_DT_B.Controls.Add(Me.Label13)
        Me.GB_DT_B.Controls.Add(Me.Label12)
        Me.GB_DT_B.Controls.Add(Me.Label11)
        Me.GB_DT_B.Controls.Add(Me.Label74)
        Me.GB_DT_B.Controls.Add(Me.Label75)
        Me.GB_DT_B.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GB_DT_B.Location = New System.Drawing.Point(18, 3)
        Me.GB_DT_B.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GB_DT_B.Name = "GB_DT_B"
        Me.GB_DT_B.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GB_DT_B.Size = New System.Drawing.Size(534, 590)
        Me.GB_DT_B.TabIndex = 0
        Me.GB_DT_B.TabStop = False
        Me.GB_DT_B.Text = "測定結果詳細"
        '
        'Pnl_Mat
        '
        Me.Pnl_Mat.Controls.Add(Me.m_WatR)
        Me.Pnl_Mat.Controls.Add(Me.Label69)
        Me.Pnl_Mat.Controls.Add(Me.Label68)
        Me.Pnl_Mat.Controls.Add(Me.m_BfBMI)
        Me.Pnl_Mat.Controls.Add(Me.Label67)
        Me.Pnl_Mat.Controls.Add(Me.m_BMI)
        Me.Pnl_Mat.Controls.Add(Me.Label66)
        Me.Pnl_Mat.Controls.Add(Me.Label65)
        Me.Pnl_Mat.Controls.Add(Me.m_Metabo)
        Me.Pnl_Mat.Controls.Add(Me.Label64)
        Me.Pnl_Mat.Controls.Add(Me.Label63)
        Me.Pnl_Mat.Controls.Add(Me.m_BdWat)
        Me.Pnl_Mat.Controls.Add(Me.Label62)
        Me.Pnl_Mat.Controls.Add(Me.Label61)
        Me.Pnl_Mat.Controls.Add(Me.m_Mas)
        Me.Pnl_Mat.Controls.Add(Me.Label60)
        Me.Pnl_Mat.Controls.Add(Me.Label59)
        Me.Pnl_Mat.Controls.Add(Me.m_Fat)
        Me.Pnl_Mat.Controls.Add(Me.Label58)
        Me.Pnl_Mat.Controls.Add(Me.Label57)
        Me.Pnl_Mat.Controls.Add(Me.m_AdWet)
        Me.Pnl_Mat.Controls.Add(Me.Label56)
        Me.Pnl_Mat.Controls.Add(Me.Label55)
        Me.Pnl_Mat.Controls.Add(Me.m_FatR)
        Me.Pnl_Mat.Controls.Add(Me.Label54)
        Me.Pnl_Mat.Controls.Add(Me.m_Weit)
        Me.Pnl_Mat.Controls.Add(Me.m_Length)
        Me.Pnl_Mat.Controls.Add(Me.Label53)
        Me.Pnl_Mat.Controls.Add(Me.Label52)
        Me.Pnl_Mat.Controls.Add(Me.Label51)
        Me.Pnl_Mat.Controls.Add(Me.Label50)
        Me.Pnl_Mat.Location = New System.Drawing.Point(8, 27)
        Me.Pnl_Mat.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Pnl_Mat.Name = "Pnl_Mat"
        Me.Pnl_Mat.Size = New System.Drawing.Size(518, 357)
        Me.Pnl_Mat.TabIndex = 941
        '
        'm_WatR
        '
        Me.m_WatR.Location = New System.Drawing.Point(120, 268)
        Me.m_WatR.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.m_WatR.Name = "m_WatR"
        Me.m_WatR.ReadOnly = True
        Me.m_WatR.Size = New System.Drawing.Size(82, 26)
        Me.m_WatR.TabIndex = 53
        Me.m_WatR.TabStop = False
        Me.m_WatR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(210, 272)
        Me.Label69.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(22, 23)
        Me.Label69.TabIndex = 52
        Me.Label69.Text = "%"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(12, 273)
        Me.Label68.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(125, 23)
        Me.Label68.TabIndex = 51
        Me.Label68.Text = "水分脂肪比"
        '
        'm_BfBMI
        '
        Me.m_BfBMI.Location = New System.Drawing.Point(376, 217)
        Me.m_BfBMI.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.m_BfBMI.Name = "m_BfBMI"
        Me.m_BfBMI.ReadOnly = True
        Me.m_BfBMI.Size = New System.Drawing.Size(92, 26)
        Me.m_BfBMI.TabIndex = 50
        Me.m_BfBMI.TabStop = False
        Me.m_BfBMI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(266, 225)
        Me.Label67.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(117, 23)
        Me.Label67.TabIndex = 49
        Me.Label67.Text = "妊娠前BMI"
        '
        'm_BMI
        '
        Me.m_BMI.Location = New System.Drawing.Point(110, 220)
        Me.m_BMI.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.m_BMI.Name = "m_BMI"
        Me.m_BMI.ReadOnly = True
        Me.m_BMI.Size = New System.Drawing.Size(92, 26)
        Me.m_BMI.TabIndex = 48
        Me.m_BMI.TabStop = False
        Me.m_BMI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(12, 225)
        Me.Label66.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(48, 23)
        Me.Label66.TabIndex = 47
        Me.Label66.Text = "BMI"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(470, 175)
        Me.Label65.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(49, 23)
        Me.Label65.TabIndex = 46
        Me.Label65.Text = "kcal"
        '
        'm_Metabo
        '
        Me.m_Metabo.Location = New System.Drawing.Point(394, 172)
        Me.m_Metabo.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.m_Metabo.Name = "m_Metabo"
        Me.m_Metabo.ReadOnly = True
        Me.m_Metabo.Size = New System.Drawing.Size(74, 26)
        Me.m_Metabo.TabIndex = 45
        Me.m_Metabo.TabStop = False
        Me.m_Metabo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(266, 175)
        Me.Label64.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(125, 23)
        Me.Label64.TabIndex = 44
        Me.Label64.Text = "基礎代謝量"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(210, 175)
        Me.Label63.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(32, 23)
        Me.Label63.TabIndex = 43
        Me.Label63.Text = "kg"
        '
        'm_BdWat
        '
        Me.m_BdWat.Location = New System.Drawing.Point(110, 172)
        Me.m_BdWat.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.m_BdWat.Name = "m_BdWat"
        Me.m_BdWat.ReadOnly = True
        Me.m_BdWat.Size = New System.Drawing.Size(92, 26)
        Me.m_BdWat.TabIndex = 42
        Me.m_BdWat.TabStop = False
        Me.m_BdWat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(12, 175)
        Me.Label62.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(102, 23)
        Me.Label62.TabIndex = 41
        Me.Label62.Text = "体水分量"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(478, 122)
        Me.Label61.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(32, 23)
        Me.Label61.TabIndex = 40
        Me.Label61.Text = "kg"
        '
        'm_Mas
        '
        Me.m_Mas.Location = New System.Drawing.Point(376, 118)
        Me.m_Mas.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.m_Mas.Name = "m_Mas"
        Me.m_Mas.ReadOnly = True
        Me.m_Mas.Size = New System.Drawing.Size(92, 26)
        Me.m_Mas.TabIndex = 39
        Me.m_Mas.TabStop = False
        Me.m_Mas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(266, 125)
        Me.Label60.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(79, 23)
        Me.Label60.TabIndex = 38
        Me.Label60.Text = "筋肉量"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(210, 125)
        Me.Label59.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(32, 23)
        Me.Label59.TabIndex = 37
        Me.Label59.Text = "kg"
        '
        'm_Fat
        '
        Me.m_Fat.Location = New System.Drawing.Point(110, 122)
        Me.m_Fat.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.m_Fat.Name = "m_Fat"
        Me.m_Fat.ReadOnly = True
        Me.m_Fat.Size = New System.Drawing.Size(92, 26)
        Me.m_Fat.TabIndex = 36
        Me.m_Fat.TabStop = False
        Me.m_Fat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(12, 125)
        Me.Label58.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(79, 23)
        Me.Label58.TabIndex = 35
        Me.Label58.Text = "脂肪量"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(478, 73)
        Me.Label57.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(32, 23)
        Me.Label57.TabIndex = 34
        Me.Label57.Text = "kg"
        '
        'm_AdWet
        '
        Me.m_AdWet.Location = New System.Drawing.Point(376, 70)
        Me.m_AdWet.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.m_AdWet.Name = "m_AdWet"
        Me.m_AdWet.ReadOnly = True
        Me.m_AdWet.Size = New System.Drawing.Size(92, 26)
        Me.m_AdWet.TabIndex = 33
        Me.m_AdWet.TabStop = False
        Me.m_AdWet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(266, 75)
        Me.Label56.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(125, 23)
        Me.Label56.TabIndex = 32
        Me.Label56.Text = "体重増加量"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(210, 73)
        Me.Label55.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(22, 23)
        Me.Label55.TabIndex = 31
        Me.Label55.Text = "%"
        '
        'm_FatR
        '
        Me.m_FatR.Location = New System.Drawing.Point(110, 70)
        Me.m_FatR.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.m_FatR.Name = "m_FatR"
        Me.m_FatR.ReadOnly = True
        Me.m_FatR.Size = New System.Drawing.Size(92, 26)
        Me.m_FatR.TabIndex = 30
        Me.m_FatR.TabStop = False
        Me.m_FatR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(12, 75)
        Me.Label54.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(102, 23)
        Me.Label54.TabIndex = 29
        Me.Label54.Text = "体脂肪率"
        '
        'm_Weit
        '
        Me.m_Weit.Location = New System.Drawing.Point(376, 22)
        Me.m_Weit.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.m_Weit.Name = "m_Weit"
        Me.m_Weit.ReadOnly = True
        Me.m_Weit.Size = New System.Drawing.Size(92, 26)
        Me.m_Weit.TabIndex = 28
        Me.m_Weit.TabStop = False
        Me.m_Weit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'm_Length
        '
        Me.m_Length.Location = New System.Drawing.Point(110, 22)
        Me.m_Length.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.m_Length.Name = "m_Length"
        Me.m_Length.ReadOnly = True
        Me.m_Length.Size = New System.Drawing.Size(92, 26)
        Me.m_Length.TabIndex = 27
        Me.m_Length.TabStop = False
        Me.m_Length.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(478, 23)
        Me.Label53.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(32, 23)
        Me.Label53.TabIndex = 16
        Me.Label53.Text = "kg"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(210, 23)
        Me.Label52.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(39, 23)
        Me.Label52.TabIndex = 14
        Me.Label52.Text = "cm"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(266, 25)
        Me.Label51.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(56, 23)
        Me.Label51.TabIndex = 2
        Me.Label51.Text = "体重"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(12, 25)
        Me.Label50.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(56, 23)
        Me.Label50.TabIndex = 1
        Me.Label50.Text = "身長"
        '
        'Tbl_Panel
        '
        Me.Tbl_Panel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tbl_Panel.CausesValidation = False
        Me.Tbl_Panel.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.Tbl_Panel.ColumnCount = 6
        Me.Tbl_Panel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.Tbl_Panel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.Tbl_Panel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.Tbl_Panel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.Tbl_Panel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.Tbl_Panel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.Tbl_Panel.Controls.Add(Me.Label33, 1, 0)
        Me.Tbl_Panel.Controls.Add(Me.Label35, 2, 0)
        Me.Tbl_Panel.Controls.Add(Me.Label37, 3, 0)
        Me.Tbl_Panel.Controls.Add(Me.Label38, 4, 0)
        Me.Tbl_Panel.Controls.Add(Me.Label39, 5, 0)
        Me.Tbl_Panel.Controls.Add(Me.Label40, 0, 1)
        Me.Tbl_Panel.Controls.Add(Me.Label41, 0, 2)
        Me.Tbl_Panel.Controls.Add(Me.Label42, 0, 3)
        Me.Tbl_Panel.Controls.Add(Me.FatRateRightLegLabel, 1, 1)
        Me.Tbl_Panel.Controls.Add(Me.FatRateLeftLegLabel, 2, 1)
        Me.Tbl_Panel.Controls.Add(Me.FatRateRightArmLabel, 3, 1)
        Me.Tbl_Panel.Controls.Add(Me.FatRateLeftArmLabel, 4, 1)
        Me.Tbl_Panel.Controls.Add(Me.FatRateTrunkLabel, 5, 1)
        Me.Tbl_Panel.Controls.Add(Me.FatMassRightLegLabel, 1, 2)
        Me.Tbl_Panel.Controls.Add(Me.FatMassLeftLegLabel, 2, 2)
        Me.Tbl_Panel.Controls.Add(Me.FatMassRightArmLabel, 3, 2)
        Me.Tbl_Panel.Controls.Add(Me.FatMassLeftArmLabel, 4, 2)
        Me.Tbl_Panel.Controls.Add(Me.FatMassTrunkLabel, 5, 2)
        Me.Tbl_Panel.Controls.Add(Me.MuscleRightLegLabel, 1, 3)
        Me.Tbl_Panel.Controls.Add(Me.MuscleLeftLegLabel, 2, 3)
        Me.Tbl_Panel.Controls.Add(Me.MuscleRightArmLabel, 3, 3)
        Me.Tbl_Panel.Controls.Add(Me.MuscleLeftArmLabel, 4, 3)
        Me.Tbl_Panel.Controls.Add(Me.MuscleTrunkLabel, 5, 3)
        Me.Tbl_Panel.Location = New System.Drawing.Point(8, 387)
        Me.Tbl_Panel.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Tbl_Panel.Name = "Tbl_Panel"
        Me.Tbl_Panel.RowCount = 4
        Me.Tbl_Panel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.Tbl_Panel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.Tbl_Panel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.Tbl_Panel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.Tbl_Panel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tbl_Panel.Size = New System.Drawing.Size(518, 197)
        Me.Tbl_Panel.TabIndex = 940
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label33.Location = New System.Drawing.Point(116, 1)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(72, 48)
        Me.Label33.TabIndex = 0
        Me.Label33.Text = "右足"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label35.Location = New System.Drawing.Point(197, 1)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(72, 48)
        Me.Label35.TabIndex = 1
        Me.Label35.Text = "左足"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label37.Location = New System.Drawing.Point(278, 1)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(72, 48)
        Me.Label37.TabIndex = 2
        Me.Label37.Text = "右腕"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label38.Location = New System.Drawing.Point(359, 1)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(72, 48)
        Me.Label38.TabIndex = 3
        Me.Label38.Text = "左腕"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label39.Location = New System.Drawing.Point(440, 1)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(73, 48)
        Me.Label39.TabIndex = 4
        Me.Label39.Text = "体幹部"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label40.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label40.Location = New System.Drawing.Point(5, 50)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(102, 48)
        Me.Label40.TabIndex = 5
        Me.Label40.Text = "体脂肪率(%)"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label41.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label41.Location = New System.Drawing.Point(5, 99)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(102, 48)
        Me.Label41.TabIndex = 6
        Me.Label41.Text = "脂肪量(kg)"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label42.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label42.Location = New System.Drawing.Point(5, 148)
        Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(102, 48)
        Me.Label42.TabIndex = 7
        Me.Label42.Text = "筋肉量(kg)"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FatRateRightLegLabel
        '
        Me.FatRateRightLegLabel.AutoSize = True
        Me.FatRateRightLegLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FatRateRightLegLabel.Location = New System.Drawing.Point(116, 50)
        Me.FatRateRightLegLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FatRateRightLegLabel.Name = "FR"
        Me.FatRateRightLegLabel.Size = New System.Drawing.Size(72, 48)
        Me.FatRateRightLegLabel.TabIndex = 8
        Me.FatRateRightLegLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FatRateLeftLegLabel
        '
        Me.FatRateLeftLegLabel.AutoSize = True
        Me.FatRateLeftLegLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FatRateLeftLegLabel.Location = New System.Drawing.Point(197, 50)
        Me.FatRateLeftLegLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FatRateLeftLegLabel.Name = "FL"
        Me.FatRateLeftLegLabel.Size = New System.Drawing.Size(72, 48)
        Me.FatRateLeftLegLabel.TabIndex = 9
        Me.FatRateLeftLegLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FatRateRightArmLabel
        '
        Me.FatRateRightArmLabel.AutoSize = True
        Me.FatRateRightArmLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FatRateRightArmLabel.Location = New System.Drawing.Point(278, 50)
        Me.FatRateRightArmLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FatRateRightArmLabel.Name = "FR_a"
        Me.FatRateRightArmLabel.Size = New System.Drawing.Size(72, 48)
        Me.FatRateRightArmLabel.TabIndex = 10
        Me.FatRateRightArmLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FatRateLeftArmLabel
        '
        Me.FatRateLeftArmLabel.AutoSize = True
        Me.FatRateLeftArmLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FatRateLeftArmLabel.Location = New System.Drawing.Point(359, 50)
        Me.FatRateLeftArmLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FatRateLeftArmLabel.Name = "FL_a"
        Me.FatRateLeftArmLabel.Size = New System.Drawing.Size(72, 48)
        Me.FatRateLeftArmLabel.TabIndex = 11
        Me.FatRateLeftArmLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FatRateTrunkLabel
        '
        Me.FatRateTrunkLabel.AutoSize = True
        Me.FatRateTrunkLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FatRateTrunkLabel.Location = New System.Drawing.Point(440, 50)
        Me.FatRateTrunkLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FatRateTrunkLabel.Name = "FT"
        Me.FatRateTrunkLabel.Size = New System.Drawing.Size(73, 48)
        Me.FatRateTrunkLabel.TabIndex = 12
        Me.FatRateTrunkLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FatMassRightLegLabel
        '
        Me.FatMassRightLegLabel.AutoSize = True
        Me.FatMassRightLegLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FatMassRightLegLabel.Location = New System.Drawing.Point(116, 99)
        Me.FatMassRightLegLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FatMassRightLegLabel.Name = "RR"
        Me.FatMassRightLegLabel.Size = New System.Drawing.Size(72, 48)
        Me.FatMassRightLegLabel.TabIndex = 13
        Me.FatMassRightLegLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FatMassLeftLegLabel
        '
        Me.FatMassLeftLegLabel.AutoSize = True
        Me.FatMassLeftLegLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FatMassLeftLegLabel.Location = New System.Drawing.Point(197, 99)
        Me.FatMassLeftLegLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FatMassLeftLegLabel.Name = "RL"
        Me.FatMassLeftLegLabel.Size = New System.Drawing.Size(72, 48)
        Me.FatMassLeftLegLabel.TabIndex = 14
        Me.FatMassLeftLegLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FatMassRightArmLabel
        '
        Me.FatMassRightArmLabel.AutoSize = True
        Me.FatMassRightArmLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FatMassRightArmLabel.Location = New System.Drawing.Point(278, 99)
        Me.FatMassRightArmLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FatMassRightArmLabel.Name = "RR_a"
        Me.FatMassRightArmLabel.Size = New System.Drawing.Size(72, 48)
        Me.FatMassRightArmLabel.TabIndex = 15
        Me.FatMassRightArmLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FatMassLeftArmLabel
        '
        Me.FatMassLeftArmLabel.AutoSize = True
        Me.FatMassLeftArmLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FatMassLeftArmLabel.Location = New System.Drawing.Point(359, 99)
        Me.FatMassLeftArmLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FatMassLeftArmLabel.Name = "RL_a"
        Me.FatMassLeftArmLabel.Size = New System.Drawing.Size(72, 48)
        Me.FatMassLeftArmLabel.TabIndex = 16
        Me.FatMassLeftArmLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FatMassTrunkLabel
        '
        Me.FatMassTrunkLabel.AutoSize = True
        Me.FatMassTrunkLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FatMassTrunkLabel.Location = New System.Drawing.Point(440, 99)
        Me.FatMassTrunkLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FatMassTrunkLabel.Name = "RT"
        Me.FatMassTrunkLabel.Size = New System.Drawing.Size(73, 48)
        Me.FatMassTrunkLabel.TabIndex = 17
        Me.FatMassTrunkLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MuscleRightLegLabel
        '
        Me.MuscleRightLegLabel.AutoSize = True
        Me.MuscleRightLegLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MuscleRightLegLabel.Location = New System.Drawing.Point(116, 148)
        Me.MuscleRightLegLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.MuscleRightLegLabel.Name = "mR"
        Me.MuscleRightLegLabel.Size = New System.Drawing.Size(72, 48)
        Me.MuscleRightLegLabel.TabIndex = 18
        Me.MuscleRightLegLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MuscleLeftLegLabel
        '
        Me.MuscleLeftLegLabel.AutoSize = True
        Me.MuscleLeftLegLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.MuscleLeftLegLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MuscleLeftLegLabel.Location = New System.Drawing.Point(197, 148)
        Me.MuscleLeftLegLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.MuscleLeftLegLabel.Name = "mL"
        Me.MuscleLeftLegLabel.Size = New System.Drawing.Size(72, 48)
        Me.MuscleLeftLegLabel.TabIndex = 20
        Me.MuscleLeftLegLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MuscleRightArmLabel
        '
        Me.MuscleRightArmLabel.AutoSize = True
        Me.MuscleRightArmLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MuscleRightArmLabel.Location = New System.Drawing.Point(278, 148)
        Me.MuscleRightArmLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.MuscleRightArmLabel.Name = "mr_a"
        Me.MuscleRightArmLabel.Size = New System.Drawing.Size(72, 48)
        Me.MuscleRightArmLabel.TabIndex = 21
        Me.MuscleRightArmLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MuscleLeftArmLabel
        '
        Me.MuscleLeftArmLabel.AutoSize = True
        Me.MuscleLeftArmLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MuscleLeftArmLabel.Location = New System.Drawing.Point(359, 148)
        Me.MuscleLeftArmLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.MuscleLeftArmLabel.Name = "ml_a"
        Me.MuscleLeftArmLabel.Size = New System.Drawing.Size(72, 48)
        Me.MuscleLeftArmLabel.TabIndex = 22
        Me.MuscleLeftArmLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MuscleTrunkLabel
        '
        Me.MuscleTrunkLabel.AutoSize = True
        Me.MuscleTrunkLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MuscleTrunkLabel.Location = New System.Drawing.Point(440, 148)
        Me.MuscleTrunkLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.MuscleTrunkLabel.Name = "mT"
        Me.MuscleTrunkLabel.Size = New System.Drawing.Size(73, 48)
        Me.MuscleTrunkLabel.TabIndex = 23
        Me.MuscleTrunkLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'isAthIdx
        '
        Me.isAthIdx.Location = New System.Drawing.Point(402, 343)
        Me.isAthIdx.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.isAthIdx.Name = "isAthIdx"
        Me.isAthIdx.ReadOnly = True
        Me.isAthIdx.Size = New System.Drawing.Size(66, 26)
        Me.isAthIdx.TabIndex = 44
        Me.isAthIdx.TabStop = False
        Me.isAthIdx.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'isGoalFat
        '
        Me.isGoalFat.Location = New System.Drawing.Point(148, 345)
        Me.isGoalFat.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.isGoalFat.Name = "isGoalFat"
        Me.isGoalFat.ReadOnly = True
        Me.isGoalFat.Size = New System.Drawing.Size(54, 26)
        Me.isGoalFat.TabIndex = 41
        Me.isGoalFat.TabStop = False
        Me.isGoalFat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'isOrgAge
        '
        Me.isOrgAge.Location = New System.Drawing.Point(112, 345)
        Me.isOrgAge.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.isOrgAge.Name = "isOrgAge"
        Me.isOrgAge.ReadOnly = True
        Me.isOrgAge.Size = New System.Drawing.Size(92, 26)
        Me.isOrgAge.TabIndex = 38
        Me.isOrgAge.TabStop = False
        Me.isOrgAge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'isKyaku
        '
        Me.isKyaku.Location = New System.Drawing.Point(378, 292)
        Me.isKyaku.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.isKyaku.Name = "isKyaku"
        Me.isKyaku.ReadOnly = True
        Me.isKyaku.Size = New System.Drawing.Size(92, 26)
        Me.isKyaku.TabIndex = 37
        Me.isKyaku.TabStop = False
        Me.isKyaku.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'isMetabo
        '
        Me.isMetabo.Location = New System.Drawing.Point(130, 297)
        Me.isMetabo.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.isMetabo.Name = "isMetabo"
        Me.isMetabo.ReadOnly = True
        Me.isMetabo.Size = New System.Drawing.Size(74, 26)
        Me.isMetabo.TabIndex = 36
        Me.isMetabo.TabStop = False
        Me.isMetabo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'isInfBone
        '
        Me.isInfBone.Location = New System.Drawing.Point(378, 242)
        Me.isInfBone.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.isInfBone.Name = "isInfBone"
        Me.isInfBone.ReadOnly = True
        Me.isInfBone.Size = New System.Drawing.Size(92, 26)
        Me.isInfBone.TabIndex = 35
        Me.isInfBone.TabStop = False
        Me.isInfBone.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'isOverWt
        '
        Me.isOverWt.Location = New System.Drawing.Point(112, 345)
        Me.isOverWt.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.isOverWt.Name = "isOverWt"
        Me.isOverWt.ReadOnly = True
        Me.isOverWt.Size = New System.Drawing.Size(92, 26)
        Me.isOverWt.TabIndex = 944
        Me.isOverWt.TabStop = False
        Me.isOverWt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'isOrgFat
        '
        Me.isOrgFat.Location = New System.Drawing.Point(148, 242)
        Me.isOrgFat.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.isOrgFat.Name = "isOrgFat"
        Me.isOrgFat.ReadOnly = True
        Me.isOrgFat.Size = New System.Drawing.Size(54, 26)
        Me.isOrgFat.TabIndex = 34
        Me.isOrgFat.TabStop = False
        Me.isOrgFat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'isBMI
        '
        Me.isBMI.Location = New System.Drawing.Point(378, 187)
        Me.isBMI.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.isBMI.Name = "isBMI"
        Me.isBMI.ReadOnly = True
        Me.isBMI.Size = New System.Drawing.Size(92, 26)
        Me.isBMI.TabIndex = 33
        Me.isBMI.TabStop = False
        Me.isBMI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'isRegWet
        '
        Me.isRegWet.Location = New System.Drawing.Point(110, 190)
        Me.isRegWet.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.isRegWet.Name = "isRegWet"
        Me.isRegWet.ReadOnly = True
        Me.isRegWet.Size = New System.Drawing.Size(92, 26)
        Me.isRegWet.TabIndex = 32
        Me.isRegWet.TabStop = False
        Me.isRegWet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'isBdWat
        '
        Me.isBdWat.Location = New System.Drawing.Point(378, 142)
        Me.isBdWat.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.isBdWat.Name = "isBdWat"
        Me.isBdWat.ReadOnly = True
        Me.isBdWat.Size = New System.Drawing.Size(92, 26)
        Me.isBdWat.TabIndex = 31
        Me.isBdWat.TabStop = False
        Me.isBdWat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'isMass
        '
        Me.isMass.Location = New System.Drawing.Point(112, 142)
        Me.isMass.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.isMass.Name = "isMass"
        Me.isMass.ReadOnly = True
        Me.isMass.Size = New System.Drawing.Size(92, 26)
        Me.isMass.TabIndex = 30
        Me.isMass.TabStop = False
        Me.isMass.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'isFat
        '
        Me.isFat.Location = New System.Drawing.Point(378, 97)
        Me.isFat.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.isFat.Name = "isFat"
        Me.isFat.ReadOnly = True
        Me.isFat.Size = New System.Drawing.Size(92, 26)
        Me.isFat.TabIndex = 29
        Me.isFat.TabStop = False
        Me.isFat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'isBodyFat
        '
        Me.isBodyFat.Location = New System.Drawing.Point(112, 97)
        Me.isBodyFat.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.isBodyFat.Name = "isBodyFat"
        Me.isBodyFat.ReadOnly = True
        Me.isBodyFat.Size = New System.Drawing.Size(92, 26)
        Me.isBodyFat.TabIndex = 28
        Me.isBodyFat.TabStop = False
        Me.isBodyFat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'isWeight
        '
        Me.isWeight.Location = New System.Drawing.Point(378, 45)
        Me.isWeight.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.isWeight.Name = "isWeight"
        Me.isWeight.ReadOnly = True
        Me.isWeight.Size = New System.Drawing.Size(92, 26)
        Me.isWeight.TabIndex = 27
        Me.isWeight.TabStop = False
        Me.isWeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'isLength
        '
        Me.isLength.Location = New System.Drawing.Point(112, 47)
        Me.isLength.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.isLength.Name = "isLength"
        Me.isLength.ReadOnly = True
        Me.isLength.Size = New System.Drawing.Size(92, 26)
        Me.isLength.TabIndex = 26
        Me.isLength.TabStop = False
        Me.isLength.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(480, 347)
        Me.Label72.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(33, 23)
        Me.Label72.TabIndex = 43
        Me.Label72.Text = "点"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(282, 348)
        Me.Label73.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(139, 23)
        Me.Label73.TabIndex = 42
        Me.Label73.Text = "アスリート指数"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(214, 348)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(22, 23)
        Me.Label1.TabIndex = 40
        Me.Label1.Text = "%"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(214, 348)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(33, 23)
        Me.Label36.TabIndex = 25
        Me.Label36.Text = "才"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(480, 297)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(33, 23)
        Me.Label31.TabIndex = 39
        Me.Label31.Text = "点"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(214, 302)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(49, 23)
        Me.Label34.TabIndex = 23
        Me.Label34.Text = "kcal"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(478, 247)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(32, 23)
        Me.Label32.TabIndex = 21
        Me.Label32.Text = "kg"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(214, 197)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(32, 23)
        Me.Label30.TabIndex = 19
        Me.Label30.Text = "kg"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(480, 150)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(32, 23)
        Me.Label29.TabIndex = 18
        Me.Label29.Text = "kg"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(214, 348)
        Me.Label75.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(22, 23)
        Me.Label75.TabIndex = 943
        Me.Label75.Text = "%"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(214, 147)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(32, 23)
        Me.Label28.TabIndex = 17
        Me.Label28.Text = "kg"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(480, 100)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(32, 23)
        Me.Label27.TabIndex = 16
        Me.Label27.Text = "kg"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(480, 50)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(32, 23)
        Me.Label26.TabIndex = 15
        Me.Label26.Text = "kg"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(214, 100)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(22, 23)
        Me.Label25.TabIndex = 14
        Me.Label25.Text = "%"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(214, 47)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(39, 23)
        Me.Label24.TabIndex = 13
        Me.Label24.Text = "cm"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(14, 348)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(102, 23)
        Me.Label23.TabIndex = 12
        Me.Label23.Text = "体内年令"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(14, 350)
        Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(148, 23)
        Me.Label48.TabIndex = 39
        Me.Label48.Text = "目標体脂肪率"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(280, 300)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(56, 23)
        Me.Label22.TabIndex = 11
        Me.Label22.Text = "脚点"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(14, 300)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(125, 23)
        Me.Label21.TabIndex = 10
        Me.Label21.Text = "基礎代謝量"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(280, 247)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(102, 23)
        Me.Label20.TabIndex = 9
        Me.Label20.Text = "推定骨量"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(14, 250)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(157, 23)
        Me.Label19.TabIndex = 8
        Me.Label19.Text = "内臓脂肪レベル"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(280, 193)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(48, 23)
        Me.Label18.TabIndex = 7
        Me.Label18.Text = "BMI"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(14, 193)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(102, 23)
        Me.Label17.TabIndex = 6
        Me.Label17.Text = "標準体重"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(280, 147)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(102, 23)
        Me.Label16.TabIndex = 5
        Me.Label16.Text = "体水分量"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(14, 148)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(79, 23)
        Me.Label15.TabIndex = 4
        Me.Label15.Text = "筋肉量"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(280, 100)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(79, 23)
        Me.Label14.TabIndex = 3
        Me.Label14.Text = "脂肪量"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(14, 100)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(102, 23)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "体脂肪率"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(280, 50)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(56, 23)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "体重"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(14, 50)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 23)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "身長"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(14, 348)
        Me.Label74.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(79, 23)
        Me.Label74.TabIndex = 942
        Me.Label74.Text = "肥満度"
        '
        'Pan_IDS
        '
        Me.Pan_IDS.Controls.Add(Me.GB_DT_B)
        Me.Pan_IDS.Location = New System.Drawing.Point(408, 33)
        Me.Pan_IDS.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Pan_IDS.Name = "Pan_IDS"
        Me.Pan_IDS.Size = New System.Drawing.Size(572, 597)
        Me.Pan_IDS.TabIndex = 10
        '
        'Pnl_List
        '
        Me.Pnl_List.Controls.Add(Me.DtListView)
        Me.Pnl_List.Location = New System.Drawing.Point(406, 33)
        Me.Pnl_List.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Pnl_List.Name = "Pnl_List"
        Me.Pnl_List.Size = New System.Drawing.Size(578, 597)
        Me.Pnl_List.TabIndex = 11
        '
        'DtListView
        '
        Me.DtListView.AllowUserToAddRows = False
        Me.DtListView.AllowUserToOrderColumns = True
        Me.DtListView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DtListView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_ID, Me.Col_Date, Me.Col_Body, Me.Col_Sex, Me.Col_Age, Me.Col_Len, Me.Col_Wei, Me.Col_BFat, Me.Col_Fat, Me.Col_Math, Me.Col_IBON, Me.Col_BWat, Me.Col_Metabo})
        Me.DtListView.Location = New System.Drawing.Point(18, 17)
        Me.DtListView.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.DtListView.Name = "DtListView"
        Me.DtListView.ReadOnly = True
        Me.DtListView.RowHeadersVisible = False
        Me.DtListView.RowTemplate.Height = 21
        Me.DtListView.Size = New System.Drawing.Size(550, 577)
        Me.DtListView.TabIndex = 0
        '
        'Col_ID
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Col_ID.DefaultCellStyle = DataGridViewCellStyle1
        Me.Col_ID.Frozen = True
        Me.Col_ID.HeaderText = "ID"
        Me.Col_ID.Name = "Col_ID"
        Me.Col_ID.ReadOnly = True
        '
        'Col_Date
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Col_Date.DefaultCellStyle = DataGridViewCellStyle2
        Me.Col_Date.HeaderText = "測定日時"
        Me.Col_Date.Name = "Col_Date"
        Me.Col_Date.ReadOnly = True
        '
        'Col_Body
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Col_Body.DefaultCellStyle = DataGridViewCellStyle3
        Me.Col_Body.HeaderText = "体型"
        Me.Col_Body.Name = "Col_Body"
        Me.Col_Body.ReadOnly = True
        '
        'Col_Sex
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Col_Sex.DefaultCellStyle = DataGridViewCellStyle4
        Me.Col_Sex.HeaderText = "性別"
        Me.Col_Sex.Name = "Col_Sex"
        Me.Col_Sex.ReadOnly = True
        '
        'Col_Age
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Col_Age.DefaultCellStyle = DataGridViewCellStyle5
        Me.Col_Age.HeaderText = "年令"
        Me.Col_Age.Name = "Col_Age"
        Me.Col_Age.ReadOnly = True
        '
        'Col_Len
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Col_Len.DefaultCellStyle = DataGridViewCellStyle6
        Me.Col_Len.HeaderText = "身長"
        Me.Col_Len.Name = "Col_Len"
        Me.Col_Len.ReadOnly = True
        '
        'Col_Wei
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Col_Wei.DefaultCellStyle = DataGridViewCellStyle7
        Me.Col_Wei.HeaderText = "体重"
        Me.Col_Wei.Name = "Col_Wei"
        Me.Col_Wei.ReadOnly = True
        '
        'Col_BFat
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Col_BFat.DefaultCellStyle = DataGridViewCellStyle8
        Me.Col_BFat.HeaderText = "体脂肪率"
        Me.Col_BFat.Name = "Col_BFat"
        Me.Col_BFat.ReadOnly = True
        '
        'Col_Fat
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Col_Fat.DefaultCellStyle = DataGridViewCellStyle9
        Me.Col_Fat.HeaderText = "脂肪量"
        Me.Col_Fat.Name = "Col_Fat"
        Me.Col_Fat.ReadOnly = True
        '
        'Col_Math
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Col_Math.DefaultCellStyle = DataGridViewCellStyle10
        Me.Col_Math.HeaderText = "筋肉量"
        Me.Col_Math.Name = "Col_Math"
        Me.Col_Math.ReadOnly = True
        '
        'Col_IBON
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Col_IBON.DefaultCellStyle = DataGridViewCellStyle11
        Me.Col_IBON.HeaderText = "推定骨量"
        Me.Col_IBON.Name = "Col_IBON"
        Me.Col_IBON.ReadOnly = True
        '
        'Col_BWat
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Col_BWat.DefaultCellStyle = DataGridViewCellStyle12
        Me.Col_BWat.HeaderText = "体水分量"
        Me.Col_BWat.Name = "Col_BWat"
        Me.Col_BWat.ReadOnly = True
        '
        'Col_Metabo
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Col_Metabo.DefaultCellStyle = DataGridViewCellStyle13
        Me.Col_Metabo.HeaderText = "基礎代謝量"
        Me.Col_Metabo.Name = "Col_Metabo"
        Me.Col_Metabo.ReadOnly = True
        '
        'Set_Inf
        '
        Me.Set_Inf.Controls.Add(Me.Com_Status)
        Me.Set_Inf.Controls.Add(Me.Panel_i)
        Me.Set_Inf.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Set_Inf.Location = New System.Drawing.Point(12, 82)
        Me.Set_Inf.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Set_Inf.Name = "Set_Inf"
        Me.Set_Inf.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Set_Inf.Size = New System.Drawing.Size(384, 537)
        Me.Set_Inf.TabIndex = 0
        Me.Set_Inf.TabStop = False
        Me.Set_Inf.Text = "測定者情報"
        '
        'Com_Status
        '
        Me.Com_Status.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Com_Status.ForeColor = System.Drawing.Color.Red
        Me.Com_Status.Location = New System.Drawing.Point(22, 488)
        Me.Com_Status.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Com_Status.Name = "Com_Status"
        Me.Com_Status.Size = New System.Drawing.Size(338, 38)
        Me.Com_Status.TabIndex = 910
        Me.Com_Status.Text = "切断中"
        Me.Com_Status.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Scale_Name
        '
        Me.Scale_Name.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Scale_Name.ForeColor = System.Drawing.Color.Blue
        Me.Scale_Name.Location = New System.Drawing.Point(26, 12)
        Me.Scale_Name.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Scale_Name.Name = "Scale_Name"
        Me.Scale_Name.Size = New System.Drawing.Size(160, 25)
        Me.Scale_Name.TabIndex = 900
        Me.Scale_Name.Text = "MC-180/190"
        Me.Scale_Name.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Status_Box
        '
        Me.Status_Box.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Status_Box.ForeColor = System.Drawing.Color.Red
        Me.Status_Box.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Status_Box.Location = New System.Drawing.Point(214, 17)
        Me.Status_Box.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Status_Box.Name = "Status_Box"
        Me.Status_Box.Size = New System.Drawing.Size(166, 22)
        Me.Status_Box.TabIndex = 901
        Me.Status_Box.Text = "未接続"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Colon)
        Me.GroupBox4.Controls.Add(Me.Status_Box)
        Me.GroupBox4.Controls.Add(Me.Scale_Name)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 37)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupBox4.Size = New System.Drawing.Size(384, 42)
        Me.GroupBox4.TabIndex = 902
        Me.GroupBox4.TabStop = False
        '
        'Colon
        '
        Me.Colon.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Colon.Location = New System.Drawing.Point(190, 15)
        Me.Colon.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Colon.Name = "Colon"
        Me.Colon.Size = New System.Drawing.Size(24, 22)
        Me.Colon.TabIndex = 902
        Me.Colon.Text = ":"
        '
        'bgWorker1
        '
        Me.bgWorker1.WorkerReportsProgress = True
        Me.bgWorker1.WorkerSupportsCancellation = True
        '
        'Counter
        '
        Me.Counter.AutoSize = True
        Me.Counter.Location = New System.Drawing.Point(854, 645)
        Me.Counter.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Counter.Name = "Counter"
        Me.Counter.Size = New System.Drawing.Size(63, 15)
        Me.Counter.TabIndex = 903
        Me.Counter.Text = "999/999"
        Me.Counter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Bt_Dwn
        '
        Me.Bt_Dwn.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bt_Dwn.Location = New System.Drawing.Point(920, 638)
        Me.Bt_Dwn.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Bt_Dwn.Name = "Bt_Dwn"
        Me.Bt_Dwn.Size = New System.Drawing.Size(32, 28)
        Me.Bt_Dwn.TabIndex = 904
        Me.Bt_Dwn.Text = "<"
        Me.Bt_Dwn.UseVisualStyleBackColor = True
        '
        'Bt_Up
        '
        Me.Bt_Up.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Bt_Up.Location = New System.Drawing.Point(952, 638)
        Me.Bt_Up.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Bt_Up.Name = "Bt_Up"
        Me.Bt_Up.Size = New System.Drawing.Size(32, 28)
        Me.Bt_Up.TabIndex = 905
        Me.Bt_Up.Text = ">"
        Me.Bt_Up.UseVisualStyleBackColor = True
        '
        'FB_Dia
        '
        Me.FB_Dia.Description = "自動バックアップファイルを保存するフォルダを選んでください。"
        Me.FB_Dia.RootFolder = System.Environment.SpecialFolder.Desktop
        Me.FB_Dia.SelectedPath = CType(System.Environment.SpecialFolder.Personal, String)
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(1000, 717)
        Me.Controls.Add(Me.Bt_Up)
        Me.Controls.Add(Me.Bt_Dwn)
        Me.Controls.Add(Me.Pnl_List)
        Me.Controls.Add(Me.Counter)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.Set_Inf)
        Me.Controls.Add(Me.Pan_IDS)
        Me.Controls.Add(Me.Erase_Data)
        Me.Controls.Add(Me.DataClear)
        Me.Controls.Add(Me.Mes_Stop)
        Me.Controls.Add(Me.Mes_Start)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", Global.QuaveLor.My.MySettings.Default, "pos", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = Global.QuaveLor.My.MySettings.Default.pos
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "BRARAVIA Connect Tool"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel_i.ResumeLayout(False)
        Me.Panel_i.PerformLayout()
        Me.Pnl_250.ResumeLayout(False)
        Me.WestEnt.ResumeLayout(False)
        Me.WestEnt.PerformLayout()
        CType(Me.West, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pnl_mater.ResumeLayout(False)
        Me.Pnl_mater.PerformLayout()
        CType(Me.Emb_Weit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bf_Mater, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Age, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Length, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cloth_Wei, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PrintBox.ResumeLayout(False)
        Me.Pnl_980.ResumeLayout(False)
        Me.Pnl_980.PerformLayout()
        CType(Me.GoalFat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GB_DT_B.ResumeLayout(False)
        Me.GB_DT_B.PerformLayout()
        Me.Pnl_Mat.ResumeLayout(False)
        Me.Pnl_Mat.PerformLayout()
        Me.Tbl_Panel.ResumeLayout(False)
        Me.Tbl_Panel.PerformLayout()
        Me.Pan_IDS.ResumeLayout(False)
        Me.Pnl_List.ResumeLayout(False)
        CType(Me.DtListView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Set_Inf.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
