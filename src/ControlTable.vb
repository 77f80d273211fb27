''' <summary>
''' Groups a serial link's connection, mode, command and receive buffers, flags and counters in one
''' value type, so assigning it or passing it ByVal copies every field and changes must go to the
''' stored variable.
''' </summary>
Public Structure ctlTbl         '通信制御テーブル
    ''' <summary>
    ''' Dim fields in a Structure are Public, and a fresh value starts with False flags, Nothing
    ''' strings and zero counters.
    ''' </summary>
    Dim Con_St As Boolean       '接続状況
    Dim PortName As String      'ポート名
    ''' <summary>
    ''' Being a plain Short, it accepts values outside the documented 0 to 2 range.
    ''' </summary>
    Dim Mode As Short           '通信・解析モード(0=通信+解析,1=通信のみ,2=解析のみ(再:デバッグ用))
    Dim DspMd As Boolean        '表示モード
    Dim FilNam As String        'データ取り込み用ファイル名（拡張子なし）
    Dim TflNam As String        '変換テーブル保持用
    Dim TflOut As Boolean        '変換テーブル出力フラグ
    Dim fDR As Boolean          '1回目の受信データを捨てるためのフラグ
    Dim sndCmd As String        '通信コマンド出力バッファ
    ''' <summary>
    ''' Works with fDR to hold the first received data apart.
    ''' </summary>
    Dim chkDat As String        '1回目の受信データを保持するバッファ
    Dim datRecMode As Boolean   'データ受信モードへの遷移フラグ
    Dim printMode As Boolean    '印字モードへの遷移フラグ
    Dim fModify As Boolean      '変換テーブル変更フラグ
    ''' <summary>
    ''' As a Short, this counter tops out at 32767.
    ''' </summary>
    Dim cntPrt As Short         '通信ごとに印字するデータ取り込み用のカウンタ
    Dim tScale As Integer       '変換テーブル設定時のスケール
    Dim DflNam As String        '変換テーブル設定時のファイル名保持用
    Dim autoMode As Short       'オートモード時のモード（0=通常「データの取り込みボタンによる」,1=オート,2=デバッグ用）
    Dim staSca As Integer        '基準スケール保持
    Dim flForSnd As Boolean     'フォーシングコマンド送信フラグ(再測定時データクリアをしない)
    Dim erDspCnt As Integer

    'データ解析関連
    Dim flDatAna As Boolean     'データ解析中(待機中)フラグ
    Dim cntDsp As Integer       '表示データをカウントするカウンタ
    Dim cntForeSnd As Integer   'フォーシング操作をしていない時コマンド送信するためのカウンタ
End Structure


#Region "モジュール変数の定義（キー入力関連他）"
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


#Region "Define a delegate for passing status from COM port to UI thread"

    '/ COMポートからUIスレッドへデータを送るためのデリゲートの定義

    Public Delegate Sub Com_Status_Delegate(ByVal sz As String)

#End Region

End Class
#End Region
