Imports System.Windows.Forms
Imports Xunit

' Job 3: the connected model, from the 接続機種 menu, from 接続 > 機種選択 (Dialog2) and from a
' Ctrl+Shift+click on the model name; layout, title and backup file follow the model.
Public Class ModelTests

    <Fact>
    Public Sub ModelMenuSwitchesLayoutTitleAndBackupFile()
        Dim f = Start(2, 1, list:=False)
        Try
            ' Switching the model changes the title, the model label, the menu check marks and
            ' which panels and items show.
            Run(Sub() f.DC270ToolStripMenuItem.PerformClick())
            Run(Sub()
                    Assert.Equal("体組成計 接続ツール DC-270 PC接続体組成モード", f.Text)
                    Assert.Equal("DC-270", f.Scale_Name.Text)
                    Assert.True(f.DC270ToolStripMenuItem.Checked)
                    Assert.False(f.DC320ToolStripMenuItem.Checked)
                    Assert.False(f.PrintBox.Visible)
                    Assert.True(f.PCLengthMode.Enabled)
                    Assert.True(f.isOverWt.Visible)
                    ' The backup file is renamed after the new model, so its name now ends in
                    ' DC-270.csv.
                    Assert.EndsWith("DC-270.csv", f.ControlTable.TflNam)
                    Assert.False(f.ControlTable.TflOut)
                End Sub)
            ' The chosen model is kept in settings as a number, and DC-270 must store 7.
            Assert.Equal(7S, Settings.tScale)
        Finally
            Close(f)
        End Try
    End Sub

    <Fact>
    Public Sub ModelDialogAppliesTheChosenModel()
        Dim f = Start(2, 1, list:=False)
        Try
            ' Begin uses BeginInvoke because the menu opens Dialog2 modally. Run would block on
            ' Invoke until the dialog closed, which the test could then never do.
            Dim r = Begin(Sub() f.機種選択ToolStripMenuItem.PerformClick())
            ' Dialog polls Application.OpenForms for a visible modal form other than Form1. The
            ' cast throws if some other dialog appears instead.
            Dim d = CType(Dialog(), Global.QuaveLor.Dialog2)
            Run(Sub()
                    ' The dialog must open with Opt2 selected for the model the form started with.
                    ' Opt4 is then chosen before OK is pressed.
                    Assert.True(d.Opt2.Checked)
                    d.Opt4.Checked = True
                End Sub)
            ' Answer finds the OK button by its text and clicks it on the UI thread, which closes
            ' the modal dialog.
            Answer(DialogResult.OK)
            ' End waits up to 30 seconds for the menu handler to return after the dialog closes,
            ' so the assertions below see the applied model.
            [End](r)
            Run(Sub()
                    Assert.Equal("体組成計 接続ツール MC-780 PC接続体組成モード", f.Text)
                    Assert.True(f.Pnl_980.Visible)
                    Assert.True(f.GoalFat.Visible)
                    Assert.True(f.Tbl_Panel.Visible)
                    Assert.Contains("自動判定", f.Body_type.Items.Cast(Of String)())
                    Assert.EndsWith("MC-780_980.csv", f.ControlTable.TflNam)
                End Sub)
        Finally
            Close(f)
        End Try
    End Sub

    <Fact>
    Public Sub CtrlShiftClickOnTheModelNameOpensTheDialog()
        Dim f = Start(2, 1, list:=False)
        Try
            Click(f.Scale_Name)
            ' A plain click must not open the dialog, so only the main form may be open.
            Run(Sub() Assert.Equal(1, Application.OpenForms.Count))
            Dim r As IAsyncResult = Nothing
            Dim d As Global.QuaveLor.Dialog2 = Nothing
            ' The dialog is awaited inside the action, so ctrl+shift stays held until the modal
            ' dialog has appeared. Begin keeps the test thread free while that dialog runs.
            Holding("ctrl+shift", Sub()
                                      r = Begin(Sub() ClickNow(f.Scale_Name))
                                      d = CType(Dialog(), Global.QuaveLor.Dialog2)
                                  End Sub)
            Run(Sub() d.opt5.Checked = True)
            Answer(DialogResult.OK)
            [End](r)
            Run(Sub() Assert.Equal("DC-217", f.Scale_Name.Text))
        Finally
            Close(f)
        End Try
    End Sub

    <Fact>
    Public Sub ModelChangeIsRefusedWhileRecordsAreLoaded()
        Dim f = Start(2, 1)
        Try
            Open(f, Data("DC-320.csv"))
            ' WaitUntil polls until loading has disabled model selection. Only then does the
            ' Ctrl+Shift click below test the refusal.
            WaitUntil(Function() Not f.機種選択ToolStripMenuItem.Enabled)
            Holding("ctrl+shift", Sub() Click(f.Scale_Name))
            Run(Sub() Assert.Equal(1, Application.OpenForms.Count))
        Finally
            Close(f)
        End Try
    End Sub
End Class
