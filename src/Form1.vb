<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public and left Nothing until some other code assigns it, so any use before that assignment
    ''' throws a NullReferenceException.
    ''' </summary>
    Public ControlTable As ctlTbl
    ''' <summary>
    ''' Starts as Nothing; VB's &amp; operator treats Nothing as an empty string, so text can be
    ''' appended to it without first setting it to "".
    ''' </summary>
    Dim recieveText As String
    ''' <summary>
    ''' The command text ends with a carriage return (vbCr) and no line feed, so a receiver that
    ''' waits for CR sees this as one complete command.
    ''' </summary>
    Public Const EndBlockCommand As String = "EB" & vbCr
    ''' <summary>
    ''' cmdPCmd and cmdRESET are both "M1", and cmdBIDset and cmdGFset are both "D6", so the command
    ''' text alone can't tell either pair apart. Changing one constant of a pair doesn't change the
    ''' other.
    ''' </summary>
    Const cmdPCmd As String = "M1"	'Pc 接続コマンド
    Const cmdSTOP As String = "q"	'集団データ要求コマンド
    Const cmdBIDset As String = "D6"	'バックアップＩＤのセット
    Const cmdRESET As String = "M1"	'ダイレクトコマンド
    Const cmdGFset As String = "D6"
    ''' <summary>
    ''' These two are the opposite Boolean values of one flag, so a True/False argument can be
    ''' written with a readable name instead of a bare literal.
    ''' </summary>
    Const sndDIRECT As Boolean = True
    Const sndQUEUE As Boolean = False
    ''' <summary>
    ''' These are compile-time constants, so VB copies their values into the code that uses them;
    ''' changing one means rebuilding every place that reads it.
    ''' </summary>
    Const LENGTH_VALUE As Integer = 170
    Const AGE_VALUE As Integer = 30
    Const WEST_VALUE As Integer = 85
    Const BF_MATER_VALUE As Integer = 45
    Const EMB_WEIT_VALUE As Integer = 0
    ''' <summary>
    ''' The three queues are declared but not created here, so each stays Nothing until it is
    ''' assigned with New Queue. The non-generic Queue holds Object items, so each dequeued item
    ''' must be cast back to its real type.
    ''' </summary>
    Dim SendQueue0 As Queue       '送信キュー
    Dim SendQueue1 As Queue       '送信キュー
    Dim SendQueue2 As Queue       '送信キュー

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With Friend WithEvents, methods elsewhere in the class can attach to these controls through
    ''' Handles clauses, and assigning a new object to a field moves those handlers to the new
    ''' object.
    ''' </summary>
    Friend WithEvents 体水分量ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 基礎代謝量ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 接続TToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 通信の設定CToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ヘルプHToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ヴァージョン情報AToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Set_Inf As System.Windows.Forms.GroupBox
    Friend WithEvents tsLabel1 As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' A Windows.Forms.Timer raises Tick on the form's UI thread, so its handlers can update labels
    ''' and the grid directly without Invoke.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    ''' <summary>
    ''' The Col_ fields are separate column objects; their left-to-right order in the grid depends
    ''' on how they are added to it, not on the order they are declared here.
    ''' </summary>
    Friend WithEvents Col_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Body As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Sex As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Age As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Len As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Wei As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_BFat As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Fat As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Math As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_IBON As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_BWat As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Metabo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents 接続機種ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MC180190ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MC190ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DC320ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DC250ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Scale_Name As System.Windows.Forms.Label
    Friend WithEvents Status_Box As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Colon As System.Windows.Forms.Label
    Friend WithEvents Com_Status As System.Windows.Forms.Label
    Friend WithEvents PCMaternityMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Tbl_Panel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    ''' <summary>
    ''' There are five labels in each of the FatRate, FatMass and Muscle groups, one for each of
    ''' RightLeg, LeftLeg, RightArm, LeftArm and Trunk, so one value per body part in each group has
    ''' a label.
    ''' </summary>
    Friend WithEvents FatRateRightLegLabel As System.Windows.Forms.Label
    Friend WithEvents FatRateLeftLegLabel As System.Windows.Forms.Label
    Friend WithEvents FatRateRightArmLabel As System.Windows.Forms.Label
    Friend WithEvents FatRateLeftArmLabel As System.Windows.Forms.Label
    Friend WithEvents FatRateTrunkLabel As System.Windows.Forms.Label
    Friend WithEvents FatMassRightLegLabel As System.Windows.Forms.Label
    Friend WithEvents FatMassLeftLegLabel As System.Windows.Forms.Label
    Friend WithEvents FatMassRightArmLabel As System.Windows.Forms.Label
    Friend WithEvents FatMassLeftArmLabel As System.Windows.Forms.Label
    Friend WithEvents FatMassTrunkLabel As System.Windows.Forms.Label
    Friend WithEvents MuscleRightLegLabel As System.Windows.Forms.Label
    Friend WithEvents MuscleLeftLegLabel As System.Windows.Forms.Label
    Friend WithEvents MuscleRightArmLabel As System.Windows.Forms.Label
    Friend WithEvents MuscleLeftArmLabel As System.Windows.Forms.Label
    Friend WithEvents MuscleTrunkLabel As System.Windows.Forms.Label
    Friend WithEvents Pnl_mater As System.Windows.Forms.Panel
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    ''' <summary>
    ''' A NumericUpDown keeps its Value between Minimum and Maximum, so code that sets Value outside
    ''' that range gets an ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents Bf_Mater As System.Windows.Forms.NumericUpDown
    Friend WithEvents Birthday As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Emb_Weit As System.Windows.Forms.NumericUpDown
    Friend WithEvents DC270ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    ''' <summary>
    ''' Because isOverWt is a TextBox, its Text is always a string, so code must parse it before
    ''' using it as a number.
    ''' </summary>
    Friend WithEvents isOverWt As System.Windows.Forms.TextBox

End Class
