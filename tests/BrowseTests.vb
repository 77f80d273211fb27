Imports System.Windows.Forms
Imports Xunit

' Job 11: < and > and a click on a row show that record's details and profile.
Public Class BrowseTests

    ''' <summary>
    ''' Opening the two-record DC-320 file shows record 1. Bt_Up and Bt_Dwn step between the
    ''' records, and a real pointer click on a grid row selects that record too.
    ''' </summary>
    <Fact>
    Public Sub ArrowsAndARowClickShowThatRecord()
        Dim f = Start(2, 1)
        Try
            Open(f, Data("DC-320.csv"))
            Run(Sub()
                    ' At 1/2 only Bt_Up can move, so Bt_Dwn is disabled.
                    Assert.Equal("1/2", f.Counter.Text)
                    Assert.False(f.Bt_Dwn.Enabled)
                    Assert.True(f.Bt_Up.Enabled)
                    Assert.Equal("61.4", f.isWeight.Text)
                    Assert.Equal("0000000005", f.ID_No.Text)
                    ' Stepping to 2/2 disables Bt_Up and fills both the results and the profile
                    ' inputs (sex, body type, age, height, clothing) from the second record.
                    f.Bt_Up.PerformClick()
                    Assert.Equal("2/2", f.Counter.Text)
                    Assert.False(f.Bt_Up.Enabled)
                    Assert.True(f.Bt_Dwn.Enabled)
                    Assert.Equal("54.5", f.isWeight.Text)
                    Assert.Equal("27.0", f.isBodyFat.Text)
                    Assert.Equal("0000000012", f.ID_No.Text)
                    Assert.Equal(1, f.selSex.SelectedIndex)
                    Assert.Equal(1, f.Body_type.SelectedIndex)
                    Assert.Equal(35D, f.Age.Value)
                    Assert.Equal(158D, f.Length.Value)
                    Assert.Equal(0.5D, f.Cloth_Wei.Value)
                    f.Bt_Dwn.PerformClick()
                    Assert.Equal("1/2", f.Counter.Text)
                    Assert.Equal("0000000005", f.ID_No.Text)
                End Sub)
            ' The point is the centre of row 1's first cell, taken on the UI thread and converted
            ' to screen coordinates for xdotool.
            Dim cell As Drawing.Point = Run(Function()
                                                Dim box = f.DtListView.GetCellDisplayRectangle(0, 1, False)
                                                Return f.DtListView.PointToScreen(New Drawing.Point(box.X + box.Width \ 2, box.Y + box.Height \ 2))
                                            End Function)
            ' The pointer click reaches the grid through the real input system and is handled
            ' later, so the counter is polled rather than read at once.
            Process.Start("xdotool", "mousemove " & cell.X & " " & cell.Y & " click 1").WaitForExit()
            WaitUntil(Function() f.Counter.Text = "2/2")
            Run(Sub() Assert.Equal("0000000012", f.ID_No.Text))
        Finally
            Close(f)
        End Try
    End Sub

    <Fact>
    Public Sub DC270RecordShowsBasalMetabolismInTheLastColumn()
        ' Model 7 is the DC-270 setting. Its record fills column 12 of the row, and isMetabo shows
        ' the same 1450.
        Dim f = Start(7, 1)
        Try
            Open(f, Data("DC-270.csv"))
            Assert.Equal("1450", MeasureTests.Row(f, 0)(12))
            Run(Sub()
                    Assert.Equal("1450", f.isMetabo.Text)
                    Assert.Equal("8", f.isKyaku.Text)
                    Assert.Equal("1.5", f.isOverWt.Text)
                End Sub)
        Finally
            Close(f)
        End Try
    End Sub
End Class
