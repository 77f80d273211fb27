Imports Xunit

' Job 4: the measuring mode sends its command to the scale; panels and title follow.
Public Class ModeTests

    <Fact>
    Public Sub ModeMenuSendsTheModeCommandAndPanelsAndTitleFollow()
        ' WaitFor blocks until a line from scale satisfies the lambda. Using disposes scale only
        ' after the Finally block has closed the form.
        Using scale As New StandIn("MC-190")
            Dim f = Start(1, 1, scale.Port, list:=False)
            Try
                ' Run calls Invoke on the UI thread and waits, so the click handler has finished
                ' when it returns. The command still has to reach the scale, so the test waits for
                ' that line before checking the form.
                Run(Sub() f.PCMaternityMenuItem.PerformClick())
                ' "<- M2" is the maternity mode command as the scale reports it. Normal mode below
                ' sends M0.
                scale.WaitFor(Function(l) l = "<- M2")
                Run(Sub()
                        Assert.Equal("体組成計 接続ツール MC-190 PC接続マタニティモード", f.Text)
                        Assert.True(f.Pnl_mater.Visible)
                        Assert.True(f.Pnl_Mat.Visible)
                        ' Maternity mode fixes sex at index 1 and locks the selector so it cannot
                        ' be changed.
                        Assert.Equal(1, f.selSex.SelectedIndex)
                        Assert.False(f.selSex.Enabled)
                    End Sub)
                ' Settings are read on the test thread after Run returns, because the handler has
                ' already stored the mode: 2 for maternity here, 0 for normal below.
                Assert.Equal(2S, Settings.Mode)
                Run(Sub() f.通常モードToolStripMenuItem1.PerformClick())
                scale.WaitFor(Function(l) l = "<- M0")
                Run(Sub()
                        Assert.Equal("体組成計 接続ツール MC-190 通常モード", f.Text)
                        ' Panel_i is hidden in normal mode, while the heightless mode test below
                        ' expects it to show.
                        Assert.False(f.Panel_i.Visible)
                        Assert.False(f.Pnl_Mat.Visible)
                    End Sub)
                Assert.Equal(0S, Settings.Mode)
            Finally
                Close(f)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub HeightlessModeDisablesHeightAndSendsM1()
        Using scale As New StandIn("DC-217")
            Dim f = Start(5, 0, scale.Port)
            Try
                Run(Sub() f.PCLengthMode.PerformClick())
                ' M1 is the heightless mode command; in that mode the height box is disabled and
                ' the check mark moves from 通常モード to PCLengthMode.
                scale.WaitFor(Function(l) l = "<- M1")
                Run(Sub()
                        Assert.True(f.Panel_i.Visible)
                        Assert.False(f.Length.Enabled)
                        Assert.True(f.PCLengthMode.Checked)
                        Assert.False(f.通常モードToolStripMenuItem1.Checked)
                    End Sub)
            Finally
                Close(f)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ModeThatTheNewModelLacksFallsBackToPcMode()
        ' No scale is attached here, so only the form state and the stored mode are checked, not a
        ' sent command.
        Dim f = Start(1, 2)
        Try
            Run(Sub() f.DC320ToolStripMenuItem.PerformClick())
            Run(Sub()
                    Assert.Equal("体組成計 接続ツール DC-320 PC接続体組成モード", f.Text)
                    Assert.False(f.Pnl_mater.Visible)
                    Assert.True(f.selSex.Enabled)
                    ' DC-320 has no maternity mode, so its menu item is disabled and the mode
                    ' falls back to PC mode, stored as 1.
                    Assert.False(f.PCMaternityMenuItem.Enabled)
                End Sub)
            Assert.Equal(1S, Settings.Mode)
        Finally
            Close(f)
        End Try
    End Sub
End Class
