Imports System.Windows.Forms
Imports Xunit

' Job 9: 選択データの削除 (menu and button) and 全データの削除.
Public Class DeleteTests

    <Fact>
    Public Sub SelectedRecordsGoWithTheirRows()
        ' Only row 0 is selected, so the first record (ID 0000000005) is deleted and the second
        ' moves up to row 0.
        Dim f = Start(2, 1)
        Try
            Open(f, Data("DC-320.csv"))
            Run(Sub()
                    f.DtListView.ClearSelection()
                    f.DtListView.Rows(0).Selected = True
                End Sub)
            Dim r = Begin(Sub() f.選択データの削除ToolStripMenuItem1.PerformClick())
            Assert.Equal("選択したデータを削除します。よろしいですか？", Answer(DialogResult.OK))
            [End](r)
            ' The remaining record becomes 1/1 in the details, and fModify marks the list as
            ' changed but not saved.
            Assert.Equal("0000000012", MeasureTests.Row(f, 0)(0))
            Run(Sub()
                    Assert.Equal(1, f.DtListView.RowCount)
                    Assert.Equal("1/1", f.Counter.Text)
                    Assert.Equal("54.5", f.isWeight.Text)
                    Assert.True(f.ControlTable.fModify)
                    f.DtListView.Rows(0).Selected = True
                End Sub)
            ' Erase_Data asks the same confirmation as the menu item: Cancel keeps the row and OK
            ' removes it.
            r = Begin(Sub() f.Erase_Data.PerformClick())
            Answer(DialogResult.Cancel)
            [End](r)
            Run(Sub() Assert.Equal(1, f.DtListView.RowCount))
            r = Begin(Sub() f.Erase_Data.PerformClick())
            Answer(DialogResult.OK)
            [End](r)
            Run(Sub() Assert.Equal(0, f.DtListView.RowCount))
        Finally
            Close(f)
        End Try
    End Sub

    <Fact>
    Public Sub AllRecordsGoAndWithNoneEachSaysSo()
        Dim f = Start(2, 1)
        Try
            Open(f, Data("DC-320.csv"))
            ' After one confirmation 全データの削除 empties the list and resets the counter to 0/0 with
            ' both arrows off.
            Dim r = Begin(Sub() f.全データの削除ToolStripMenuItem1.PerformClick())
            Assert.Equal("全てのデータを削除します。よろしいですか？", Answer(DialogResult.OK))
            [End](r)
            Run(Sub()
                    Assert.Equal(0, f.DtListView.RowCount)
                    Assert.Equal("0/0", f.Counter.Text)
                    Assert.False(f.Bt_Up.Enabled)
                End Sub)
            ' With no rows left, each of the three delete commands shows only データがありません。 and no
            ' confirmation, so a single OK finishes each one.
            For Each item As Action In {Sub() f.全データの削除ToolStripMenuItem1.PerformClick(),
                                        Sub() f.選択データの削除ToolStripMenuItem1.PerformClick(),
                                        Sub() f.Erase_Data.PerformClick()}
                r = Begin(item)
                Assert.Equal("データがありません。", Answer(DialogResult.OK))
                [End](r)
            Next
        Finally
            Close(f)
        End Try
    End Sub
End Class
