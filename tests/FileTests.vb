Imports System.IO
Imports System.Text
Imports System.Windows.Forms
Imports Xunit

' Job 8: 新規, 開く, 上書き保存, 名前を付けて保存, 閉じる and closing the window.
Public Class FileTests
    ''' <summary>
    ''' The program's CSV files and these test copies are read and written as Shift_JIS.
    ''' </summary>
    Private Shared ReadOnly ShiftJis As Encoding = Encoding.GetEncoding("Shift_JIS")

    <Fact>
    Public Sub SavedRecordsOpenAgainUnchanged()
        ' This path does not exist yet. 名前を付けて保存 creates it from the name given in the dialog.
        Dim saved As String = Path.Combine(Work, Guid.NewGuid().ToString("N") & ".csv")
        Dim f = Start(2, 1)
        Try
            Dim original As String = Data("DC-320.csv")
            Open(f, original)
            ' Both rows are captured before saving so the reopened file can be compared cell by
            ' cell.
            Dim before = {MeasureTests.Row(f, 0), MeasureTests.Row(f, 1)}
            Run(Sub() Assert.Equal("体組成計 接続ツール DC-320 PC接続体組成モード - " & Path.GetFileName(original), f.Text))
            Dim r = Begin(Sub() f.名前を付けて保存AToolStripMenuItem1.PerformClick())
            Answer(DialogResult.OK, saved)
            [End](r)
            ' Saving a file the program wrote must reproduce the same text, and the title then
            ' ends with the new file name.
            Assert.Equal(File.ReadAllText(original, ShiftJis), File.ReadAllText(saved, ShiftJis))
            Run(Sub()
                    Assert.EndsWith(Path.GetFileName(saved), f.Text)
                    ' 新規 clears the list, resets the ID field to 1 padded to ten digits, and drops
                    ' the file name from the title.
                    f.新規NToolStripMenuItem.PerformClick()
                    Assert.Equal(0, f.DtListView.RowCount)
                    Assert.Equal("0000000001", f.ID_No.Text)
                    Assert.Equal("0/0", f.Counter.Text)
                    Assert.Equal("体組成計 接続ツール DC-320 PC接続体組成モード", f.Text)
                End Sub)
            ' The stored ID stays the "1" that Start saved, so 新規 leaves the setting alone.
            Assert.Equal("1", Settings.ID_number)
            Open(f, saved)
            Assert.Equal(before(0), MeasureTests.Row(f, 0))
            Assert.Equal(before(1), MeasureTests.Row(f, 1))
        Finally
            Close(f)
        End Try
    End Sub

    ''' <summary>
    ''' Opens file through the dialog and answers the refusal message that follows. It checks that
    ''' the list stays empty and no file name is kept, and returns the message for the caller to
    ''' match.
    ''' </summary>
    Private Shared Function Refused(f As Global.QuaveLor.Form1, file As String) As String
        Dim r = Begin(Sub() f.開くOToolStripMenuItem1.PerformClick())
        Answer(DialogResult.OK, file)
        Dim message As String = Answer(DialogResult.OK)
        [End](r)
        Run(Sub()
                Assert.Equal(0, f.DtListView.RowCount)
                Assert.Equal("", f.ControlTable.FilNam)
            End Sub)
        Return message
    End Function

    <Fact>
    Public Sub OpenRefusesAnotherModelsFileAnEmptyFileAnEditedFileAndAnUnclosedQuote()
        ' Model 3 expects DC-250 files, so the DC-320 copy is refused by model. After the menu
        ' switches to DC-320, each later refusal comes from the content.
        Dim f = Start(3, 1)
        Try
            Dim other As String = Data("DC-320.csv")
            Assert.Equal("ファイル「" & Path.GetFileName(other) & "」は接続機種設定されている、DC-250で作成されたファイルではないので読み込めません。", Refused(f, other))
            Run(Sub() f.DC320ToolStripMenuItem.PerformClick())
            Dim lines = File.ReadAllLines(other, ShiftJis)
            Dim empty As String = Path.Combine(Work, "empty.csv")
            ' Only the header line is kept, so the file holds no records.
            File.WriteAllLines(empty, {lines(0)}, ShiftJis)
            Assert.Equal("このファイルには読み込み可能なデータがありません。", Refused(f, empty))
            Dim edited As String = Path.Combine(Work, "edited.csv")
            ' Every line, header included, is cut to its first 12 comma-separated fields, and this
            ' gives the edited-data refusal.
            File.WriteAllLines(edited, lines.Select(Function(l) String.Join(",", l.Split(","c).Take(12))), ShiftJis)
            Assert.Equal("編集、加工されたデータは本ソフトでは読み込めません。", Refused(f, edited))
            Dim unclosed As String = Path.Combine(Work, "unclosed.csv")
            ' A quote opened after "DC-320,," in the first record is never closed. This gives the
            ' no-data refusal, not the edited-data one.
            File.WriteAllLines(unclosed, {lines(0), lines(1).Replace("DC-320,,", "DC-320,,"""), lines(2)}, ShiftJis)
            Assert.Equal("このファイルには読み込み可能なデータがありません。", Refused(f, unclosed))
        Finally
            Close(f)
        End Try
    End Sub

    <Fact>
    Public Sub ARefusalAfterBrowsingLeavesAnEmptyListThatTakesTheNextMeasurement()
        ' After browsing to the second record of an opened file, a refused file must leave an
        ' empty list whose counter and arrows are reset.
        Using scale As New StandIn("DC-320")
            Dim f = Start(2, 1, scale.Port)
            Try
                MeasureTests.Connected(f)
                Open(f, Data("DC-320.csv"))
                Run(Sub() f.Bt_Up.PerformClick())
                ' The DC-270 file is refused because model 2 expects DC-320 files.
                Refused(f, Data("DC-270.csv"))
                Run(Sub()
                        Assert.Equal("0/0", f.Counter.Text)
                        Assert.False(f.Bt_Dwn.Enabled)
                        Assert.False(f.Bt_Up.Enabled)
                    End Sub)
                ' The next result must start the list again as record 1/1, not append after the
                ' browsed records.
                MeasureTests.StartMeasuring(f)
                MeasureTests.WaitForResult(f, 1)
                Run(Sub() Assert.Equal("1/1", f.Counter.Text))
            Finally
                Close(f)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ClosingAsksToSaveUnsavedRecordsAndCancelKeepsTheWindow()
        Dim f = Start(2, 1)
        Dim file As String = Data("DC-320.csv")
        Try
            Open(f, file)
            Run(Sub() f.DtListView.Rows(0).Selected = True)
            ' Deleting one of the two records marks the list modified, and the file on disk still
            ' holds both records.
            Dim r = Begin(Sub() f.Erase_Data.PerformClick())
            Answer(DialogResult.OK)
            [End](r)
            r = Begin(Sub() f.閉じるXToolStripMenuItem.PerformClick())
            ' Cancel on the save prompt keeps the window open with the deletion still unsaved.
            Assert.Equal("データが保存されていません。保存しますか？", Answer(DialogResult.Cancel))
            [End](r)
            Run(Sub()
                    Assert.True(f.Visible)
                    ' 上書き保存 writes the list back to the same file and clears fModify. The file's
                    ' two lines are the header plus the one record left.
                    f.上書き保存SToolStripMenuItem1.PerformClick()
                    Assert.False(f.ControlTable.fModify)
                End Sub)
            Assert.Equal(2, IO.File.ReadAllLines(file).Length)
            Run(Sub() f.DtListView.Rows(0).Selected = True)
            r = Begin(Sub() f.選択データの削除ToolStripMenuItem1.PerformClick())
            Answer(DialogResult.OK)
            [End](r)
            ' Closing the form itself prompts again, and No closes without saving. The form is
            ' disposed and the file keeps its two lines, so the second deletion is lost.
            r = Begin(Sub() f.Close())
            Answer(DialogResult.No)
            [End](r)
            Run(Sub() Assert.True(f.IsDisposed))
            Assert.Equal(2, IO.File.ReadAllLines(file).Length)
        Finally
            Close(f)
        End Try
    End Sub
End Class
