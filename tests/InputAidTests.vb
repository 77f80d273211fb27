Imports System.Windows.Forms
Imports Xunit

' Job 14: status-bar help per field, Enter / Shift+Enter, Shift+click on the ID label, the
' details clear, waist on/off (DC-250) and the maternity inputs (MC-190).
Public Class InputAidTests

    ''' <summary>
    ''' Calls the form's protected OnKeyUp through reflection, as releasing the key would, so the
    ''' form's own Enter handling runs without a keyboard.
    ''' </summary>
    Private Shared Sub KeyUp(f As Form, key As Keys)
        f.GetType().GetMethod("OnKeyUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {New KeyEventArgs(key)})
    End Sub

    <Fact>
    Public Sub FieldHelpShowsInTheStatusBarAndEnterMovesTheFocus()
        ' Moving the focus to a field puts that field's hint in tsLabel1.
        Dim f = Start(4, 1, list:=False)
        Try
            Run(Sub()
                    f.ActiveControl = f.ID_No
                    Assert.Equal("ID番号を16桁以内の数字で入力してください。", f.tsLabel1.Text)
                    f.ActiveControl = f.Body_type
                    Assert.Equal("体型(スタンダード/アスリート/自動判定)を選択してください。", f.tsLabel1.Text)
                    f.ActiveControl = f.Cloth_Wei
                    Assert.Equal("着衣量(kg)を入力してください。", f.tsLabel1.Text)
                    ' Enter moves the focus forward from Cloth_Wei to Length, which also shows its
                    ' hint. Shift+Enter moves it back.
                    KeyUp(f, Keys.Enter)
                    Assert.Same(f.Length, f.ActiveControl)
                    Assert.Equal("身長(cm)を入力してください。", f.tsLabel1.Text)
                    KeyUp(f, Keys.Enter Or Keys.Shift)
                    Assert.Same(f.Cloth_Wei, f.ActiveControl)
                End Sub)
        Finally
            Close(f)
        End Try
    End Sub

    <Fact>
    Public Sub ShiftClickOnTheIdLabelResetsTheInputsAndClearEmptiesTheDetails()
        Dim f = Start(7, 1, list:=False)
        Try
            Run(Sub()
                    ' Non-default values let the reset be seen, and a plain click on Label2 must
                    ' keep them.
                    f.Length.Value = 150
                    f.Age.Value = 50
                    f.selSex.SelectedIndex = 0
                End Sub)
            Click(f.Label2)
            Run(Sub() Assert.Equal(150D, f.Length.Value))
            ' The click is raised through OnClick with no key information, so Shift is held on the
            ' real keyboard around it.
            Holding("shift", Sub() Click(f.Label2))
            Run(Sub()
                    ' Shift+click resets height to 170, age to 30 and clears the sex choice.
                    Assert.Equal(170D, f.Length.Value)
                    Assert.Equal(30D, f.Age.Value)
                    Assert.Equal(-1, f.selSex.SelectedIndex)
                    f.isWeight.Text = "60.4"
                    f.isOverWt.Text = "55.0"
                    ' DataClear empties the result fields, such as weight and isOverWt.
                    f.DataClear.PerformClick()
                    Assert.Equal("", f.isWeight.Text)
                    Assert.Equal("", f.isOverWt.Text)
                End Sub)
        Finally
            Close(f)
        End Try
    End Sub

    <Fact>
    Public Sub WaistCanBeSwitchedOffForDC250()
        ' For model 3 the waist input is enabled. WestOff disables it and saves Settings.West at
        ' once, and WestOn restores the setting.
        Dim f = Start(3, 1, list:=False)
        Try
            Run(Sub()
                    Assert.True(f.West.Enabled)
                    f.WestOff.Checked = True
                    Assert.False(f.West.Enabled)
                End Sub)
            Assert.False(Settings.West)
            Run(Sub() f.WestOn.Checked = True)
            Assert.True(Settings.West)
        Finally
            Close(f)
        End Try
    End Sub

    <Fact>
    Public Sub MaternityModeShowsItsInputsAndTheWeekAndDayInTheDetailsTitle()
        ' Model 1 in mode 2 shows Pnl_mater, limits body type to マタニティ and 産後, raises the age
        ' minimum to 16, and puts 0週 0日 in the details title before any measurement.
        Dim f = Start(1, 2, list:=False)
        Try
            Run(Sub()
                    Assert.True(f.Pnl_mater.Visible)
                    Assert.Equal({"マタニティ", "産後"}, f.Body_type.Items.Cast(Of String)().ToArray())
                    Assert.Equal(16D, f.Age.Minimum)
                    Assert.Equal("測定結果詳細 (0週 0日)", f.GB_DT_B.Text)
                    f.ActiveControl = f.Body_type
                    Assert.Equal("マタニティ(妊娠中)か産後かを選択してください。", f.tsLabel1.Text)
                    ' Choosing 産後 changes the date label to 出産日 when the Birthday field has the
                    ' focus.
                    f.Body_type.SelectedIndex = 1
                    f.ActiveControl = f.Birthday
                    Assert.Equal("出産日", f.Label43.Text)
                End Sub)
        Finally
            Close(f)
        End Try
    End Sub
End Class
