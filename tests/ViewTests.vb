Imports Xunit

' Job 10: 個人詳細 / 集団一覧 and the column choices under 表示, kept in the settings.
Public Class ViewTests

    <Fact>
    Public Sub ViewsSwitchAndColumnChoicesAreKept()
        Dim f = Start(2, 1, list:=True)
        Try
            ' 個人詳細 shows the per-person panel, disables editing and removes the weight column
            ' choice from the menu.
            Run(Sub() f.個人詳細ToolStripMenuItem1.PerformClick())
            Run(Sub()
                    Assert.True(f.Pan_IDS.Visible)
                    Assert.False(f.Pnl_List.Visible)
                    Assert.False(f.集団一覧ToolStripMenuItem1.Checked)
                    Assert.False(f.編集EToolStripMenuItem1.Enabled)
                    Assert.False(f.体重ToolStripMenuItem1.Available)
                End Sub)
            ' Clicking 個人詳細 stores DspMd as False, and the view switches below store it as True
            ' again.
            Assert.False(Settings.DspMd)
            Run(Sub() f.集団一覧ToolStripMenuItem1.PerformClick())
            Run(Sub()
                    Assert.False(f.Pan_IDS.Visible)
                    Assert.True(f.Pnl_List.Visible)
                    Assert.True(f.編集EToolStripMenuItem1.Enabled)
                    Assert.True(f.Col_Wei.Visible)
                End Sub)
            Assert.True(Settings.DspMd)
            ' Clicking 体重 hides the weight column and keeps that choice in the settings as False.
            Run(Sub() f.体重ToolStripMenuItem1.PerformClick())
            Run(Sub() Assert.False(f.Col_Wei.Visible))
            Assert.False(Settings.体重)
        Finally
            Close(f)
        End Try
    End Sub
End Class
