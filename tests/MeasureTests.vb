Imports System.IO
Imports System.Text
Imports System.Windows.Forms
Imports Xunit

' Jobs 2, 5, 6 and 7 with the stand-in scale on a pseudo-terminal: the connection, a measurement
' in a PC mode and in 通常モード, and printing on the DC-320.
Public Class MeasureTests

    ''' <summary>Fills the profile a person enters and presses 測定開始.</summary>
    Friend Shared Sub StartMeasuring(f As Global.QuaveLor.Form1, Optional id As String = "5")
        ' The whole profile is set in one UI call before Mes_Start. Index 0 for sex and body type
        ' appears in the row as 男 and ス.
        Run(Sub()
                f.ID_No.Text = id
                f.Cloth_Wei.Value = 1D
                f.Length.Value = 165D
                f.Age.Value = 40D
                f.selSex.SelectedIndex = 0
                f.Body_type.SelectedIndex = 0
                f.Mes_Start.PerformClick()
            End Sub)
    End Sub

    ''' <summary>Waits until the scale has answered the mode command and the reply is dealt with.</summary>
    Friend Shared Sub Connected(f As Global.QuaveLor.Form1)
        ' Con_St says the link is up. The wait also needs fDR to be clear before a test goes on to
        ' send more.
        WaitUntil(Function() f.ControlTable.Con_St AndAlso Not f.ControlTable.fDR)
    End Sub

    ''' <summary>Waits until the result is in the list and the next measurement can start.</summary>
    Friend Shared Sub WaitForResult(f As Global.QuaveLor.Form1, rows As Integer)
        ' Row count alone is not enough. The wait also needs Mes_Start enabled again and flDatAna
        ' clear, up to 60 seconds.
        WaitUntil(Function() f.DtListView.RowCount = rows AndAlso f.Mes_Start.Enabled AndAlso Not f.ControlTable.flDatAna, 60)
    End Sub

    Friend Shared Function Row(f As Global.QuaveLor.Form1, i As Integer) As String()
        Return Run(Function() f.DtListView.Rows(i).Cells.Cast(Of DataGridViewCell)().Select(Function(c) CStr(c.Value)).ToArray())
    End Function

    <Fact>
    Public Sub ConnectionDialogChoosesThePortAndTheScaleAnswers()
        ' Start keeps the default port /nonexistent, so the program starts disconnected with 未接続
        ' shown.
        Using scale As New StandIn("DC-320")
            Dim f = Start(2, 1)
            Try
                Run(Sub()
                        Assert.True(f.Status_Box.Visible)
                        Assert.Equal("未接続", f.Status_Box.Text)
                    End Sub)
                Dim r = Begin(Sub() f.通信の設定CToolStripMenuItem.PerformClick())
                ' The dialog's title comes back from Answer. The scale's port path is the answer
                ' given to it.
                Assert.Equal("通信の設定", Answer(DialogResult.OK, scale.Port))
                [End](r)
                ' M1 arriving at the scale shows the program opened the chosen port. The status
                ' box then hides, and the port is saved to Settings.Port.
                scale.WaitFor(Function(l) l = "<- M1")
                WaitUntil(Function() f.ControlTable.Con_St AndAlso Not f.Status_Box.Visible)
                Assert.Equal(scale.Port, Settings.Port)
            Finally
                Close(f)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ClickOnTheDisconnectedStatusReconnects()
        ' With start:=False socat has not run, so the port path does not exist yet and the program
        ' starts disconnected.
        Using scale As New StandIn("DC-320", start:=False)
            Dim f = Start(2, 1, scale.Port)
            Try
                Run(Sub() Assert.True(f.Status_Box.Visible))
                scale.Start()
                ' Once the scale is running, a click on the status box tries the port again and
                ' connects.
                Click(f.Status_Box)
                WaitUntil(Function() f.ControlTable.Con_St AndAlso Not f.Status_Box.Visible)
            Finally
                Close(f)
            End Try
        End Using
    End Sub

    ' One model of each kind of exchange: short replies (MC-780), comma replies with Z2/F2 and a
    ' printer (DC-320), waist (DC-250) and the S? query with no reply to G0 (DC-217), and a scale
    ' that takes longer than the program's pause between commands to answer each (DC-270).
    <Theory>
    <InlineData(2S, "DC-320", "DC320_FHead")>
    <InlineData(4S, "MC-780", "MC980_FHead")>
    <InlineData(3S, "DC-250", "DC250_FHead")>
    <InlineData(5S, "DC-217", "DC217_FHead")>
    <InlineData(7S, "DC-270", "DC270_FHead", 800)>
    Public Sub PcModeMeasurementAddsARowTheDetailsAndABackupLine(model As Short, name As String, header As String, Optional delay As Integer = 0)
        ' Only the DC-270 case passes a delay, 800 ms, which becomes the scale's last argument.
        Using scale As New StandIn(name, delay:=delay)
            Dim f = Start(model, 1, scale.Port)
            Try
                Connected(f)
                ' A start sends M1 twice; a slow scale still owes the second answer here.
                Threading.Thread.Sleep(2 * delay)
                StartMeasuring(f)
                ' Right after the click the status reads 測定準備中, and it reads 測定終了 once the row is
                ' in.
                Run(Sub() Assert.Equal("測定準備中", f.Com_Status.Text))
                WaitForResult(f, 1)
                Run(Sub() Assert.Equal("測定終了", f.Com_Status.Text))
                Dim cells = Row(f, 0)
                ' Models 2 and 3 pad the ID to 10 digits and the others to 16, so ID 5 becomes
                ' 0000000005 or 0000000000000005. The next ID, 6, is left in the field and saved
                ' to Settings.ID_number.
                Assert.Equal(If(model = 2S OrElse model = 3S, "0000000005", "0000000000000005"), cells(0))
                ' Weight 61.4 is 1.0 below the 62.4 the scale is given, the same as the clothing
                ' weight entered. Fat 21.5 is passed through unchanged.
                Assert.Equal({"ス", "男", "40", "165.0", "61.4", "21.5", "13.2"}, cells.Skip(2).Take(7).ToArray())
                Run(Sub()
                        Assert.Equal(If(model = 2S OrElse model = 3S, "0000000006", "0000000000000006"), f.ID_No.Text)
                        Assert.Equal("1/1", f.Counter.Text)
                        Assert.Equal("61.4", f.isWeight.Text)
                        Assert.Equal("21.5", f.isBodyFat.Text)
                    End Sub)
                Assert.Equal(Run(Function() f.ID_No.Text), Settings.ID_number)
                ' TflNam names the backup file this measurement was added to. It holds the model's
                ' header resource and one line that starts with the model name.
                Dim lines = File.ReadAllLines(Run(Function() f.ControlTable.TflNam), Encoding.GetEncoding("Shift_JIS"))
                Assert.Equal(2, lines.Length)
                Assert.Equal(Global.QuaveLor.My.Resources.ResourceManager.GetString(header), lines(0))
                Assert.StartsWith(name & ",", lines(1))
                Assert.Contains(",61.4,21.5,", lines(1))
                If model = 3S Then Assert.Contains(",85.0,", lines(1))
                ' The test checks this only for models 5 and 7 (DC-217 and DC-270): exactly one S?
                ' must reach the scale.
                If model >= 5S Then Assert.Equal(1, scale.Received().Where(Function(c) c = "S?").Count())
            Finally
                Close(f)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub MaternityMeasurementShowsTheWeekAndDay()
        Using scale As New StandIn("MC-190")
            Dim f = Start(1, 2, scale.Port, list:=False)
            ' A due date 100 days ahead gives 280 - 100 = 180 days, shown as 25週 5日.
            Dim due As Date = Date.Today.AddDays(100)
            Try
                Connected(f)
                Run(Sub()
                        f.ID_No.Text = "7"
                        f.Length.Value = 160D
                        f.Age.Value = 30D
                        f.Body_type.SelectedIndex = 0
                        f.Birthday.Value = due
                        f.Bf_Mater.Value = 55D
                        f.Emb_Weit.Value = 2500D
                        f.Mes_Start.PerformClick()
                    End Sub)
                WaitForResult(f, 1)
                Dim days As Integer = 280 - (due - Date.Today).Days
                Run(Sub()
                        Assert.Equal("測定結果詳細 (" & (days \ 7) & "週 " & (days Mod 7) & "日)", f.GB_DT_B.Text)
                        Assert.Equal("62.4", f.m_Weit.Text)
                        ' 7.4 is the scale's 62.4 minus the 55 entered in Bf_Mater.
                        Assert.Equal("7.4", f.m_AdWet.Text)
                        ' Sex was never chosen here, but maternity mode shows index 1, which the
                        ' row shows as 女.
                        Assert.Equal(1, f.selSex.SelectedIndex)
                        Assert.Equal(55D, f.Bf_Mater.Value)
                        Assert.Equal(2500D, f.Emb_Weit.Value)
                    End Sub)
                Assert.Equal("女", Row(f, 0)(3))
                ' The due date reaches the scale as D6 followed by its month and day as four
                ' digits.
                Assert.Contains("D6" & due.ToString("MMdd"), scale.Received())
            Finally
                Close(f)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub NormalModeReceivesAResultTheScaleSendsByItself()
        Using scale As New StandIn("DC-217")
            ' Mode 0 is 通常モード. After Mes_Start the program only waits, and Press makes the scale
            ' measure and send on its own.
            Dim f = Start(5, 0, scale.Port)
            Try
                Connected(f)
                Run(Sub() f.Mes_Start.PerformClick())
                Run(Sub()
                        Assert.False(f.Mes_Start.Enabled)
                        Assert.Equal("体重計での測定待ち", f.Com_Status.Text)
                    End Sub)
                scale.Press()
                WaitForResult(f, 1)
                Assert.Equal("62.4", Row(f, 0)(6))
                ' The result arrives unrequested, so no G0 must reach the scale.
                Assert.DoesNotContain("G0", scale.Received())
            Finally
                Close(f)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub DC320PrintsTheChosenNumberOfSheets()
        Using scale As New StandIn("DC-320")
            Dim f = Start(2, 1, scale.Port)
            ' Counts the P1 commands the scale has received. Sheet count index 2 should produce
            ' two per print.
            Dim prints = Function() scale.Received().Where(Function(c) c = "P1").Count()
            Try
                Connected(f)
                StartMeasuring(f)
                ' The sheet count is set while the measurement runs, so the automatic print after
                ' the result sends 2 P1. The Print button sends 2 more, 4 in all.
                Run(Sub() f.PrintSheetCnt.SelectedIndex = 2)
                WaitForResult(f, 1)
                WaitUntil(Function() prints() = 2 AndAlso Not f.ControlTable.printMode, 30)
                Run(Sub()
                        Assert.True(f.Print.Enabled)
                        f.Print.PerformClick()
                    End Sub)
                WaitUntil(Function() Not f.ControlTable.printMode, 30)
                Assert.Equal(4, prints())
            Finally
                Close(f)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub MeasuringAsksForSexAndBodyTypeFirst()
        Using scale As New StandIn("DC-320")
            Dim f = Start(2, 1, scale.Port)
            Try
                Connected(f)
                ' Without a sex, Mes_Start stops at a message. With sex but no body type, it stops
                ' at another.
                Dim r = Begin(Sub() f.Mes_Start.PerformClick())
                Assert.Equal("性別を選択してください。", Answer(DialogResult.OK))
                [End](r)
                r = Begin(Sub()
                              f.selSex.SelectedIndex = 1
                              f.Mes_Start.PerformClick()
                          End Sub)
                Assert.Equal("体型(スタンダード/アスリート)を選択してください。", Answer(DialogResult.OK))
                [End](r)
                ' After a second no G0 may have reached the scale, and Mes_Start must still be
                ' enabled.
                Threading.Thread.Sleep(1000)
                Assert.DoesNotContain("G0", scale.Received())
                Run(Sub() Assert.True(f.Mes_Start.Enabled))
            Finally
                Close(f)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ScaleErrorIsShownAndEndsTheMeasurement()
        ' Given 300, the scale answers with an overload error. The program shows it, re-enables
        ' Mes_Start, sends q and adds no row.
        Using scale As New StandIn("DC-320", weight:="300")
            Dim f = Start(2, 1, scale.Port)
            Try
                Connected(f)
                StartMeasuring(f)
                WaitUntil(Function() f.tsErrorMsg.Visible, 30)
                Run(Sub() Assert.Equal("体重計のオーバーロード", f.tsErrorMsg.Text))
                WaitUntil(Function() f.Mes_Start.Enabled AndAlso Not f.Mes_Stop.Enabled)
                scale.WaitFor(Function(l) l = "<- q")
                Run(Sub() Assert.Equal(0, f.DtListView.RowCount))
            Finally
                Close(f)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub MC980ErrorCodesEAAndEBShowTheirMessage()
        Using scale As New StandIn("MC-780")
            Dim f = Start(4, 0, scale.Port)
            Try
                Connected(f)
                Run(Sub() f.Mes_Start.PerformClick())
                ' Says writes EB onto the scale's end of the line. The program shows its waiting
                ' message, and EA then ends the measurement with its own message.
                scale.Says("EB")
                WaitUntil(Function() f.tsErrorMsg.Visible)
                Run(Sub() Assert.Equal("エラー復帰待ち", f.tsErrorMsg.Text))
                scale.Says("EA")
                WaitUntil(Function() f.Mes_Start.Enabled)
                Run(Sub() Assert.Equal("設定コマンドに指定されたパラメータフォーマットの異常", f.tsErrorMsg.Text))
            Finally
                Close(f)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ScaleThatDoesNotAnswerTheStatusQueryStartsNoMeasurement()
        Using scale As New StandIn("DC-217")
            Dim f = Start(5, 1, scale.Port)
            Try
                Connected(f)
                StartMeasuring(f)
                WaitForResult(f, 1)
                ' After one good measurement the scale process is killed but the line stays.
                ' StartMeasuring goes through Begin because the no-answer message box blocks the
                ' click.
                scale.Silence()
                Dim r = Begin(Sub() StartMeasuring(f))
                Assert.Equal("体重計から応答がありません。", Answer(DialogResult.OK))
                [End](r)
                Run(Sub()
                        Assert.True(f.Mes_Start.Enabled)
                        Assert.False(f.Mes_Stop.Enabled)
                    End Sub)
            Finally
                Close(f)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub StopEndsTheMeasurement()
        Using scale As New StandIn("DC-320")
            Dim f = Start(2, 1, scale.Port)
            Try
                Connected(f)
                StartMeasuring(f)
                ' While measuring, Mes_Stop is enabled and the menu is not. Stop sends q and
                ' restores both.
                Run(Sub()
                        Assert.True(f.Mes_Stop.Enabled)
                        Assert.False(f.MenuStrip1.Enabled)
                        f.Mes_Stop.PerformClick()
                    End Sub)
                scale.WaitFor(Function(l) l = "<- q")
                Run(Sub()
                        Assert.True(f.Mes_Start.Enabled)
                        Assert.False(f.Mes_Stop.Enabled)
                        Assert.True(f.MenuStrip1.Enabled)
                    End Sub)
            Finally
                Close(f)
            End Try
        End Using
    End Sub
End Class
